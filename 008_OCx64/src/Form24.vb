''' <summary>
''' Edits the per-folder description list Descriptions.oc for the selected file or folder, or for
''' each entry of Form2.DateiOps when Form2.Temp holds "multi". The list is a hidden text file of
''' line pairs, a name followed by its description, kept in Form2.Location or, when Form2.Fenster is
''' "2", in Form2.Location_b. Button1_Click writes TextBox1 into the matching pair by replacing or
''' appending, and Button3_Click drops that pair. Both rebuild the list through descrip.tmp in
''' Form2.WorkDir and then copy it back. initForm sets the language and colour and starts a one-shot
''' timer that focuses the text box.
''' </summary>
Public Class Form24

    ''' <summary>
    ''' Closes the dialog without touching the description list.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next

        Close()
    End Sub

    ''' <summary>
    ''' Saves TextBox1 as the description of each target. For every target it first scans the list
    ''' to set s. Then it either rewrites the list through the temp file (s = 1) or, when there is
    ''' no list or no usable entry, writes a new list holding only this one pair. A failed write
    ''' shows a read-only message, sets abbr and stops the loop; On Error Resume Next passes over
    ''' errors elsewhere.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        Dim ende As Integer = 0
        ' Set to 1 when a write fails, which suppresses the Quickview refresh at the end.
        Dim abbr As Integer
        Dim ziel As String
        Dim excl As String

        abbr = 0

        If Form2.Temp.Text = "multi" Then
            ' A count of 3 gives ende = 2 and three passes. A multi list with one item gives ende
            ' = 0, so it is treated as a single target taken from the ListView.
            ende = Form2.DateiOps.Items.Count - 1
        End If

        Dim i As Integer

        For i = 0 To ende
            ' In single mode this still reads item 0 of DateiOps, but ziel is used only when ende
            ' > 0.
            ziel = Form2.DateiOps.Items.Item(i).ToString

            ' The trailing backslash is dropped so that Dir, further on, returns the folder's own
            ' name ("C:\a\b" gives "b") rather than an entry inside it.
            If Microsoft.VisualBasic.Right(ziel, 1) = "\" Then
                ziel = Microsoft.VisualBasic.Left(ziel, Len(ziel) - 1)
            End If

            ' s becomes 1 when the existing list is to be merged rather than replaced. It stays 0
            ' if the list is missing or empty, or if it holds no pair whose check passes.
            Dim s As Integer = 0

            If Form2.Fenster.Text = "2" Then
                ' The list path is Location plus the file name, so Location is expected to end
                ' with a path separator.
                If System.IO.File.Exists(Form2.Location_b.Text + "Descriptions.oc") = True Then
                    FileOpen(1, Form2.Location_b.Text + "Descriptions.oc", OpenMode.Input)
                Else
                    ' With no list, s stays 0, so the jump lands in the branch that creates a
                    ' fresh list.
                    GoTo gleich
                End If
            Else
                If System.IO.File.Exists(Form2.Location.Text + "Descriptions.oc") = True Then
                    FileOpen(1, Form2.Location.Text + "Descriptions.oc", OpenMode.Input)
                Else
                    GoTo gleich
                End If
            End If

            Do While Not EOF(1)
                ' An empty file ends the scan with s still 0, so the list is later overwritten.
                If LOF(1) = 0 Then
                    Exit Do
                End If
                excl = LineInput(1)

                ' A name at the end of the file with no description line after it is not counted.
                If EOF(1) Then Exit Do
                Dim eing As String
                eing = LineInput(1)

                ' In multi mode the check is on the target itself, not on excl. Any complete pair
                ' in the list sets s, as long as the target exists and is not "..".
                If ende > 0 Then
                    If My.Computer.FileSystem.FileExists(ziel) Then
                        s = 1
                    End If

                    If My.Computer.FileSystem.DirectoryExists(ziel) Then
                        s = 1
                    End If

                    If ziel = ".." Then
                        s = 0
                    End If
                ElseIf Form2.Fenster.Text = "2" Then
                    ' A ".." entry, always an existing folder, is skipped: it neither sets s nor resets
                    ' it when an earlier pair had set it.
                    If excl = ".." Then
                        Continue Do
                    End If

                    ' In single mode s is set when at least one listed name still exists in the
                    ' folder. A list whose entries all point to removed items counts as unusable
                    ' and is replaced.
                    If My.Computer.FileSystem.FileExists(Form2.Location_b.Text + excl) Then
                        s = 1
                    End If

                    If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text + excl) Then
                        s = 1
                    End If
                Else
                    If excl = ".." Then
                        Continue Do
                    End If

                    If My.Computer.FileSystem.FileExists(Form2.Location.Text + excl) Then
                        s = 1
                    End If

                    If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text + excl) Then
                        s = 1
                    End If
                End If
            Loop


            ' Closing here lets the merge branch reopen the list from its first line.
            FileClose(1)

gleich:
            If s = 1 Then
                If Form2.Fenster.Text = "2" Then
                    FileOpen(1, Form2.Location_b.Text + "Descriptions.oc", OpenMode.Input)
                Else
                    FileOpen(1, Form2.Location.Text + "Descriptions.oc", OpenMode.Input)
                End If

                Dim bapp As Integer = 0

                ' The temp file's attributes are reset first, so a leftover hidden or read-only
                ' copy does not block opening it for output.
                System.IO.File.SetAttributes(Form2.WorkDir.Text + "descrip.tmp", FileAttribute.Normal)
                FileOpen(2, Form2.WorkDir.Text + "descrip.tmp", OpenMode.Output)

                ' Copies every pair to the temp file and changes only the pair whose name equals
                ' the target's on-disk name, compared without case.
                Do While Not EOF(1)

                    excl = LineInput(1)
                    Dim eing As String
                    eing = LineInput(1)

                    If ende > 0 Then
                        If CheckBox1.Checked = True Then
                            ' Dir with the System, ReadOnly, Hidden and Directory flags returns
                            ' the name part of the target even when it is hidden, a system item or
                            ' a folder, so that name can be compared with excl.
                            If LCase(excl) = LCase(FileSystem.Dir(ziel, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory)) Then
                                ' Appending joins with a comma and cuts the result to 256
                                ' characters: "old" plus "new" gives "old, new".
                                eing = Microsoft.VisualBasic.Left(eing + ", " + TextBox1.Text, 256)
                                ' bapp marks that the target already had a pair, so no new pair is
                                ' added after the loop.
                                bapp = 1
                            End If
                        Else
                            If LCase(excl) = LCase(FileSystem.Dir(ziel, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory)) Then
                                eing = TextBox1.Text
                                bapp = 1
                            End If
                        End If
                    Else
                        ' For a single target the name comes from the selected item of ListView2
                        ' when Fenster is "2", otherwise from ListView1, joined to the matching
                        ' folder.
                        If Form2.Fenster.Text = "2" Then
                            If CheckBox1.Checked = True Then
                                If LCase(excl) = LCase(FileSystem.Dir(Form2.Location_b.Text + Form1.ListView2.SelectedItems(0).Text, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory)) Then
                                    eing = Microsoft.VisualBasic.Left(eing + ", " + TextBox1.Text, 256)
                                    bapp = 1
                                End If
                            Else
                                If LCase(excl) = LCase(FileSystem.Dir(Form2.Location_b.Text + Form1.ListView2.SelectedItems(0).Text, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory)) Then
                                    eing = TextBox1.Text
                                    bapp = 1
                                End If
                            End If
                        Else
                            If CheckBox1.Checked = True Then
                                If LCase(excl) = LCase(FileSystem.Dir(Form2.Location.Text + Form1.ListView1.SelectedItems(0).Text, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory)) Then
                                    eing = Microsoft.VisualBasic.Left(eing + ", " + TextBox1.Text, 256)
                                    bapp = 1
                                End If
                            Else
                                If LCase(excl) = LCase(FileSystem.Dir(Form2.Location.Text + Form1.ListView1.SelectedItems(0).Text, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory)) Then
                                    eing = TextBox1.Text
                                    bapp = 1
                                End If
                            End If
                        End If
                    End If

                    ' A pair whose description is empty is left out, so replacing with an empty
                    ' TextBox1 removes the entry.
                    If eing = "" Then
                    Else
                        PrintLine(2, excl)
                        PrintLine(2, eing)
                    End If
60:
                Loop

                ' The target had no pair, so a new one is added at the end. Its name is the
                ' on-disk name in multi mode and the ListView text otherwise.
                If bapp = 0 Then
                    If ende > 0 Then
                        PrintLine(2, FileSystem.Dir(ziel, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory))
                    Else
                        If Form2.Fenster.Text = "2" Then
                            PrintLine(2, Form1.ListView2.SelectedItems(0).Text)
                        Else
                            PrintLine(2, Form1.ListView1.SelectedItems(0).Text)
                        End If
                    End If
                    PrintLine(2, TextBox1.Text)
                End If

                FileClose(1)
                FileClose(2)

                ' The list's attributes are reset to Normal so FileCopy can overwrite a hidden or
                ' read-only list.
                If Form2.Fenster.Text = "2" Then
                    System.IO.File.SetAttributes(Form2.Location_b.Text + "Descriptions.oc", FileAttribute.Normal)
                    FileCopy(Form2.WorkDir.Text + "descrip.tmp", Form2.Location_b.Text + "Descriptions.oc")
                Else
                    System.IO.File.SetAttributes(Form2.Location.Text + "Descriptions.oc", FileAttribute.Normal)
                    FileCopy(Form2.WorkDir.Text + "descrip.tmp", Form2.Location.Text + "Descriptions.oc")
                End If

                Dim l As Integer = 0
                Dim l2 As Integer = 0

                ' Comparing the lengths of the temp file and the list detects a failed copy,
                ' because a failing FileCopy leaves the old list in place. For example, 120 bytes
                ' in the temp file against 80 in the list shows the read-only message.
                l = FileLen(Form2.WorkDir.Text + "descrip.tmp")

                If Form2.Fenster.Text = "2" Then
                    l2 = FileLen(Form2.Location_b.Text + "Descriptions.oc")
                    ' An empty list is deleted rather than kept; a nonempty one is hidden again.
                    If FileLen(Form2.Location_b.Text + "Descriptions.oc") = 0 Then
                        My.Computer.FileSystem.DeleteFile(Form2.Location_b.Text + "Descriptions.oc")
                    Else
                        System.IO.File.SetAttributes(Form2.Location_b.Text + "Descriptions.oc", IO.FileAttributes.Hidden)
                    End If
                Else
                    l2 = FileLen(Form2.Location.Text + "Descriptions.oc")
                    If FileLen(Form2.Location.Text + "Descriptions.oc") = 0 Then
                        My.Computer.FileSystem.DeleteFile(Form2.Location.Text + "Descriptions.oc")
                    Else
                        System.IO.File.SetAttributes(Form2.Location.Text + "Descriptions.oc", IO.FileAttributes.Hidden)
                    End If
                End If

                My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "descrip.tmp")


                If l <> l2 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("The description could not be edited because the folder is read-only.", MsgBoxStyle.Critical, Me.Text)
                        abbr = 1
                        ' Exit For skips the remaining targets; the dialog still closes below.
                        Exit For
                    Else
                        MsgBox("Die Beschreibung konnte nicht bearbeitet werden, weil der Ordner schreibgeschützt ist.", MsgBoxStyle.Critical, Me.Text)
                        abbr = 1
                        Exit For
                    End If

                End If
            Else
                ' With an empty text nothing is written. Otherwise the list is replaced by one
                ' holding only the target's pair, which drops any stale entries.
                If TextBox1.Text = "" Then
                Else
                    If Form2.Fenster.Text = "2" Then
                        System.IO.File.SetAttributes(Form2.Location_b.Text + "Descriptions.oc", FileAttribute.Normal)

                        ' Output mode truncates the old list before the single pair is written.
                        FileOpen(1, Form2.Location_b.Text + "Descriptions.oc", OpenMode.Output)
                        If ende > 0 Then
                            PrintLine(1, FileSystem.Dir(ziel, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory))
                        Else
                            PrintLine(1, Form1.ListView2.SelectedItems(0).Text)
                        End If
                    Else
                        System.IO.File.SetAttributes(Form2.Location.Text + "Descriptions.oc", FileAttribute.Normal)

                        FileOpen(1, Form2.Location.Text + "Descriptions.oc", OpenMode.Output)
                        If ende > 0 Then
                            PrintLine(1, FileSystem.Dir(ziel, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory))
                        Else
                            PrintLine(1, Form1.ListView1.SelectedItems(0).Text)
                        End If
                    End If

                    PrintLine(1, TextBox1.Text)

                    FileClose(1)

                    Dim l As Integer = 0

                    If Form2.Fenster.Text = "2" Then
                        System.IO.File.SetAttributes(Form2.Location_b.Text + "Descriptions.oc", IO.FileAttributes.Hidden)
                        ' If opening or writing failed, FileLen either returns 0 or fails and
                        ' leaves l at 0. Either way the read-only message follows.
                        l = FileLen(Form2.Location_b.Text + "Descriptions.oc")
                    Else
                        System.IO.File.SetAttributes(Form2.Location.Text + "Descriptions.oc", IO.FileAttributes.Hidden)
                        l = FileLen(Form2.Location.Text + "Descriptions.oc")
                    End If

                    If l = 0 Then
                        If Form2.lang.Text = "1" Then
                            MsgBox("The description could not be edited because the folder is read-only.", MsgBoxStyle.Critical, Me.Text)
                            abbr = 1
                            Exit For
                        Else
                            MsgBox("Die Beschreibung konnte nicht bearbeitet werden, weil der Ordner schreibgeschützt ist.", MsgBoxStyle.Critical, Me.Text)
                            abbr = 1
                            Exit For
                        End If
                    End If
                End If
65:
            End If
70:
        Next
80:
        ' The dialog closes before the preview refresh, and the handler keeps running after Close.
        Close()

        ' The preview is refreshed only when the preview menu item is checked, no write failed and
        ' exactly one item is selected. The second argument, 2 or 1, follows the active pane.
        If Form1.AufgabenVorschauToolStripMenuItem.Checked = True And abbr = 0 Then
            If Form2.Fenster.Text = "2" Then
                If Form1.ListView2.SelectedItems.Count = 1 Then
                    Form1.Quickview(Form1.ListView2.SelectedItems(0).Text, 2)
                End If
            Else
                If Form1.ListView1.SelectedItems.Count = 1 Then
                    Form1.Quickview(Form1.ListView1.SelectedItems(0).Text, 1)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Removes the target's pair by copying every other pair to the temp file and copying that
    ''' back; a list left empty is deleted. In multi mode the target is the i-th selected ListView
    ''' item, not the DateiOps entry that Button1_Click uses.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        On Error Resume Next

        Dim ende As Integer = 0
        Dim excl As String

        If Form2.Temp.Text = "multi" Then
            ende = Form2.DateiOps.Items.Count - 1
        End If

        Dim i As Integer


        For i = 0 To ende
            ' Clearing Err lets the check after the open see only the error from that open.
            Err.Clear()
            If Form2.Fenster.Text = "2" Then
                If System.IO.File.Exists(Form2.Location_b.Text + "Descriptions.oc") = True Then
                    FileOpen(1, Form2.Location_b.Text + "Descriptions.oc", OpenMode.Input)
                Else
                    GoTo gleich
                End If
            Else
                If System.IO.File.Exists(Form2.Location.Text + "Descriptions.oc") = True Then
                    FileOpen(1, Form2.Location.Text + "Descriptions.oc", OpenMode.Input)
                Else
                    GoTo gleich
                End If
            End If
            ' A list that cannot be opened is left as it is, like a missing one.
            If Err.Number <> 0 Then GoTo gleich

            Dim bapp As Integer = 0

            FileOpen(2, Form2.WorkDir.Text + "descrip.tmp", OpenMode.Output)

            Do While Not EOF(1)

                excl = LineInput(1)
                Dim eing As String
                eing = LineInput(1)

                ' excl is compared without case against the target's on-disk name. A match jumps
                ' past the PrintLine calls, so only that pair is dropped.
                If ende > 0 Then
                    If Form2.Fenster.Text = "2" Then
                        If LCase(excl) = LCase(FileSystem.Dir(Form2.Location_b.Text + Form1.ListView2.SelectedItems(i).Text, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory)) Then
                            GoTo skip
                        End If
                    Else
                        If LCase(excl) = LCase(FileSystem.Dir(Form2.Location.Text + Form1.ListView1.SelectedItems(i).Text, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory)) Then
                            GoTo skip
                        End If
                    End If
                Else
                    If Form2.Fenster.Text = "2" Then
                        If LCase(excl) = LCase(FileSystem.Dir(Form2.Location_b.Text + Form1.ListView2.SelectedItems(0).Text, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory)) Then
                            GoTo skip
                        End If
                    Else
                        If LCase(excl) = LCase(FileSystem.Dir(Form2.Location.Text + Form1.ListView1.SelectedItems(0).Text, FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.Directory)) Then
                            GoTo skip
                        End If
                    End If
                End If
                PrintLine(2, excl)
                PrintLine(2, eing)
skip:
            Loop

            FileClose(1)
            FileClose(2)

            If Form2.Fenster.Text = "2" Then
                System.IO.File.SetAttributes(Form2.Location_b.Text + "Descriptions.oc", FileAttribute.Normal)
                FileCopy(Form2.WorkDir.Text + "descrip.tmp", Form2.Location_b.Text + "Descriptions.oc")
                ' A list that held only this pair ends up empty and is deleted; otherwise it is
                ' hidden again.
                If FileLen(Form2.Location_b.Text + "Descriptions.oc") = 0 Then
                    My.Computer.FileSystem.DeleteFile(Form2.Location_b.Text + "Descriptions.oc")
                Else
                    System.IO.File.SetAttributes(Form2.Location_b.Text + "Descriptions.oc", IO.FileAttributes.Hidden)
                End If
            Else
                System.IO.File.SetAttributes(Form2.Location.Text + "Descriptions.oc", FileAttribute.Normal)
                FileCopy(Form2.WorkDir.Text + "descrip.tmp", Form2.Location.Text + "Descriptions.oc")
                If FileLen(Form2.Location.Text + "Descriptions.oc") = 0 Then
                    My.Computer.FileSystem.DeleteFile(Form2.Location.Text + "Descriptions.oc")
                Else
                    System.IO.File.SetAttributes(Form2.Location.Text + "Descriptions.oc", IO.FileAttributes.Hidden)
                End If
            End If

' A folder without a readable Descriptions.oc jumps here, past the copy, so no temp file is copied into it.
gleich:
            ' As in Button1_Click, the temp file does not outlive this pass.
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "descrip.tmp")

            Me.Close()

        Next

        ' No abort flag is kept here, so the refresh depends only on the menu item and on a single
        ' selection.
        If Form1.AufgabenVorschauToolStripMenuItem.Checked = True Then
            If Form2.Fenster.Text = "2" Then
                If Form1.ListView2.SelectedItems.Count = 1 Then
                    Form1.Quickview(Form1.ListView2.SelectedItems(0).Text, 2)
                End If
            Else
                If Form1.ListView1.SelectedItems.Count = 1 Then
                    Form1.Quickview(Form1.ListView1.SelectedItems(0).Text, 1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting all the text on focus lets typing replace the shown description at once.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Starts the help program from the application folder with argument 41. The path is quoted so
    ''' spaces in it do not split the command. The wait cursor shows only while Shell starts it.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        Call Shell("""" + My.Application.Info.DirectoryPath + "\OCHelp.exe"" 41", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Prepares the dialog before it is shown. With lang "1", English captions replace the
    ''' designer's texts. The background follows Form64 when its isOn is "1", and Timer1 is started
    ''' to focus the text box.
    ''' </summary>
    Public Sub initForm() 'init Formularbasis
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Edit Description"
            CheckBox1.Text = "Append to &existing descriptions"
            Label1.Text = "Description:"
            Label2.Text = "ATTENTION: You have selected several objects. Existing descriptions will be overwritten or extended!"
            Button2.Text = "Cancel"
            Button3.Text = "Remove"
        End If

        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Disables itself on the first tick, so TextBox1 is focused once, on a tick after initForm
    ''' rather than inside it.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub Form24_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
