' Lets the user mark files and folders in the active pane with one of four colour codes, or clear
' those marks, and stores them in a hidden Categorization.oc file inside the shown folder. It also
' lets the window be resized by dragging a top strip. The clear handler and setKateg follow the
' same path. prepareFileOPs collects the selected paths into Form2.DateiOps, and the existing file
' is read into Form2.Temp_List, keeping only lines whose target still exists. Entries for the
' selection are then removed, and the list is written to a temporary file in Form2.WorkDir and
' copied over the original. Form2.Fenster.Text picks the pane: "2" means ListView2 with
' Form2.Location_b, anything else means ListView1 with Form2.Location.
Imports System.IO
Imports Microsoft.Win32
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the colour mark of every selected entry in the active pane and refuses on drives
    ''' reported as optical. It then rewrites the folder's categorization file and calls
    ''' EinlesenLokal.
    ''' </summary>
    Private Sub ToolStripButton31_Click(sender As Object, e As EventArgs) Handles ToolStripButton31.Click
        On Error Resume Next
        Dim FensterTemp As String
        ' The pane value is saved before the main menu is hidden and written back afterwards, so
        ' the pane checks below use the pane that was active at the click; leaveQuickview is 1
        ' only while the menu is being hidden.
        FensterTemp = Form2.Fenster.Text
        leaveQuickview = 1
        Me.MainMenu.Visible = False
        Form2.Fenster.Text = FensterTemp
        If FensterTemp = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If
        leaveQuickview = 0
        prepareFileOPs()
        ' With nothing selected, the categorization file is left untouched.
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub

        If Form2.Fenster.Text = "2" Then
            ' Only the first two characters of the folder path, the drive part such as "D:", go to
            ' checkIfOptical, whose answer is read back from Form2.isOptical.
            checkIfOptical(Strings.Left(Form2.Location_b.Text, 2))
        Else
            checkIfOptical(Strings.Left(Form2.Location.Text, 2))
        End If

        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Categorise")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Kategorisieren")
            End If
            Exit Sub
        End If

        ' hasCateg records whether the folder already has a categorization file; anzahl is reused
        ' below as a write-failure flag, not as a count.
        Dim i, anzahl, hasCateg As Integer
        Dim f As String
        hasCateg = 0

        If Form2.Fenster.Text = "2" Then
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "Categorization.oc") Then
                hasCateg = 1
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & "Categorization.oc") Then
                hasCateg = 1
            End If
        End If

        ' Temp_List is shared scratch storage on Form2, so it must be emptied before this folder's
        ' lines are loaded into it.
        Form2.Temp_List.Items.Clear()

        If hasCateg = 1 Then
            'If file content is already sorted to query if a file is linked, all files on the current folder will be checked
            Err.Clear()
            If Form2.Fenster.Text = "2" Then
                FileOpen(1, Form2.Location_b.Text & "Categorization.oc", OpenMode.Input)
            Else
                FileOpen(1, Form2.Location.Text & "Categorization.oc", OpenMode.Input)
            End If
            ' If the file cannot be opened, nothing is changed.
            If Err.Number <> 0 Then Exit Sub
            While EOF(1) = False
                ' Each line is an entry name followed by a single code character.
                f = LineInput(1)
                ' A read error closes file number 1 before leaving, so the channel is not left
                ' open for the next call.
                If Err.Number <> 0 Then
                    FileClose(1)
                    Exit Sub
                End If
                If Form2.Fenster.Text = "2" Then
                    ' Dropping the last character yields the entry name: with folder "D:\Photos\"
                    ' and line "beach.jpgg" the check is on "D:\Photos\beach.jpg". A line is kept
                    ' only if that path exists as a folder or file, so marks for deleted or
                    ' renamed entries are pruned whenever the file is rewritten.
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left((Form2.Location_b.Text & f), Len(Form2.Location_b.Text & f) - 1)) Then
                        Form2.Temp_List.Items.Add(f)
                    End If
                    If My.Computer.FileSystem.FileExists(Strings.Left((Form2.Location_b.Text & f), Len(Form2.Location_b.Text & f) - 1)) Then
                        Form2.Temp_List.Items.Add(f)
                    End If
                Else
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left((Form2.Location.Text & f), Len(Form2.Location.Text & f) - 1)) Then
                        Form2.Temp_List.Items.Add(f)
                    End If
                    If My.Computer.FileSystem.FileExists(Strings.Left((Form2.Location.Text & f), Len(Form2.Location.Text & f) - 1)) Then
                        Form2.Temp_List.Items.Add(f)
                    End If
                End If
            End While
            FileClose(1)
        End If

        For i = 0 To Form2.DateiOps.Items.Count - 1
            ' Folder paths end in a backslash, which is cut off so that Dir names the folder
            ' itself. With these attributes Dir also matches hidden, system and read-only entries
            ' and returns only the name: "D:\Photos\Trip\" gives "Trip", so "Tripr", "Tripy",
            ' "Tripg" and "Tripc" are removed.
            If Strings.Right(Form2.DateiOps.Items(i).ToString, 1) = "\" Then
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "r")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "y")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "g")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "c")
            Else
                ' Files are looked up the same way without trimming; all four codes are tried
                ' because the entry's current code is not known here.
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "r")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "y")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "g")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "c")
            End If
        Next

        ' The list is staged in a temporary file in the work folder and then copied, so the
        ' folder's own file is only touched once the new content is complete.
        FileOpen(2, Form2.WorkDir.Text & "categorization.tmp", OpenMode.Output)
        For i = 0 To Form2.Temp_List.Items.Count - 1
            PrintLine(2, Form2.Temp_List.Items(i).ToString)
        Next
        FileClose(2)

        'save new categorization entrys
        anzahl = 0
        ' Err is reset here so that only failures while clearing attributes, copying or re-hiding
        ' count as a write failure.
        Err.Clear()
        If Form2.Fenster.Text = "2" Then
            ' The hidden attribute is cleared first because copying over a hidden file fails; the
            ' new copy is hidden again afterwards.
            If File.Exists(Form2.Location_b.Text & "Categorization.oc") Then File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", 0)
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location_b.Text & "Categorization.oc")
            File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", vbHidden)
        Else
            If File.Exists(Form2.Location.Text & "Categorization.oc") Then File.SetAttributes(Form2.Location.Text & "Categorization.oc", 0)
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location.Text & "Categorization.oc")
            File.SetAttributes(Form2.Location.Text & "Categorization.oc", vbHidden)
        End If
        If Err.Number > 0 Then anzahl = 1
        ' The temporary file is deleted in both the success and the failure case.
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "categorization.tmp")

        If anzahl = 1 Then
            If anzahl = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The categorisation could not be lifted because the folder is read-only.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Die Kategorisierung konnte nicht aufgehoben werden, weil der Ordner schreibgeschützt ist.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If

            Exit Sub
        End If

        ' Reached only after a successful write.
        EinlesenLokal()
    End Sub


    ''' <summary>
    ''' Each colour handler reacts only to the left button and passes its one-letter code to
    ''' setKateg.
    ''' </summary>
    Private Sub kategRed_MouseDown(sender As Object, e As MouseEventArgs) Handles kategRed.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        setKateg("r")
    End Sub


    ''' <summary>
    ''' Gives every selected entry in the active pane the code c ("r", "y", "g" or "c" from the
    ''' colour handlers), replacing any code it had, and rewrites the folder's categorization file.
    ''' Unlike the clear handler, it does not test for optical drives or an empty selection. With
    ''' nothing selected the file is still rewritten, which only prunes lines for missing entries.
    ''' </summary>
    Public Sub setKateg(c As String)
        On Error Resume Next
        prepareFileOPs()

        Dim FensterTemp As String
        Dim x, hasCateg, i As Integer
        Dim f As String

        hasCateg = 0
        If Form2.Fenster.Text = "2" Then
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "Categorization.oc") Then
                hasCateg = 1
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & "Categorization.oc") Then
                hasCateg = 1
            End If
        End If

        Form2.Temp_List.Items.Clear()

        If hasCateg = 1 Then
            'If file content is already sorted to query if a file is linked, all files on the current folder will be checked
            Err.Clear()
            If Form2.Fenster.Text = "2" Then
                FileOpen(1, Form2.Location_b.Text & "Categorization.oc", OpenMode.Input)
            Else
                FileOpen(1, Form2.Location.Text & "Categorization.oc", OpenMode.Input)
            End If
            If Err.Number <> 0 Then Exit Sub
            While EOF(1) = False
                f = LineInput(1)
                If Err.Number <> 0 Then
                    FileClose(1)
                    Exit Sub
                End If
                If Form2.Fenster.Text = "2" Then
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left((Form2.Location_b.Text & f), Len(Form2.Location_b.Text & f) - 1)) Then
                        Form2.Temp_List.Items.Add(f)
                    End If
                    If My.Computer.FileSystem.FileExists(Strings.Left((Form2.Location_b.Text & f), Len(Form2.Location_b.Text & f) - 1)) Then
                        Form2.Temp_List.Items.Add(f)
                    End If
                Else
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left((Form2.Location.Text & f), Len(Form2.Location.Text & f) - 1)) Then
                        Form2.Temp_List.Items.Add(f)
                    End If
                    If My.Computer.FileSystem.FileExists(Strings.Left((Form2.Location.Text & f), Len(Form2.Location.Text & f) - 1)) Then
                        Form2.Temp_List.Items.Add(f)
                    End If
                End If
            End While
            FileClose(1)
        End If

        'remove all old colors
        For i = 0 To Form2.DateiOps.Items.Count - 1
            ' Removing every old code first means an entry that changes colour does not end up
            ' with two lines.
            If Strings.Right(Form2.DateiOps.Items(i).ToString, 1) = "\" Then
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "r")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "y")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "g")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "c")
            Else
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "r")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "y")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "g")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "c")
            End If
        Next

        If Form2.Fenster.Text = "2" Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                ' The key written is the item text plus c, so "beach.jpg" with "y" gives
                ' "beach.jpgy". The text has to match the name Dir yields for the same entry, or
                ' the old-code removal and the existence filter will not find it later.
                Form2.Temp_List.Items.Add(ListView2.SelectedItems.Item(i).Text & c)
            Next
        Else
            For i = 0 To ListView1.SelectedItems.Count - 1
                Form2.Temp_List.Items.Add(ListView1.SelectedItems.Item(i).Text & c)
            Next
        End If


        FileOpen(2, Form2.WorkDir.Text & "categorization.tmp", OpenMode.Output)
        For i = 0 To Form2.Temp_List.Items.Count - 1
            PrintLine(2, Form2.Temp_List.Items(i).ToString)
        Next
        FileClose(2)

        'save new categorization entrys
        x = 0
        ' Only errors raised from here on, during the attribute change, copy and re-hide, set the
        ' failure flag x.
        Err.Clear()
        If Form2.Fenster.Text = "2" Then
            If System.IO.File.Exists(Form2.Location_b.Text & "Categorization.oc") Then System.IO.File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", 0)
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location_b.Text & "Categorization.oc")
            File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", vbHidden)
        Else
            If System.IO.File.Exists(Form2.Location.Text & "Categorization.oc") Then System.IO.File.SetAttributes(Form2.Location.Text & "Categorization.oc", 0)
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location.Text & "Categorization.oc")
            File.SetAttributes(Form2.Location.Text & "Categorization.oc", vbHidden)
        End If
        If Err.Number > 0 Then x = 1
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "categorization.tmp")

        If x = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The categorisation could not be allocated because the folder is read-only.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die Kategorisierung konnte nicht zugewiesen werden, weil der Ordner schreibgeschützt ist.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If

        ' The colour selector closes whether or not the write worked; on failure hideMenus is
        ' called and the list is not reloaded.
        kategSelector.Visible = False
        If x = 1 Then
            hideMenus()
            Exit Sub
        End If

        'reload and get all new codes for each file
        FensterTemp = Form2.Fenster.Text
        ' The pane is saved and restored as in the clear handler, but here leaveQuickview goes
        ' back to 0 right after the menu is hidden, before focus moves.
        leaveQuickview = 1
        Me.MainMenu.Visible = False
        leaveQuickview = 0

        Form2.Fenster.Text = FensterTemp
        If FensterTemp = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If
        EinlesenLokal()
    End Sub

    Private Sub kategYellow_MouseDown(sender As Object, e As MouseEventArgs) Handles kategYellow.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        setKateg("y")
    End Sub

    Private Sub kategGreen_MouseDown(sender As Object, e As MouseEventArgs) Handles kategGreen.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        setKateg("g")
    End Sub

    Private Sub kategCyan_MouseDown(sender As Object, e As MouseEventArgs) Handles kategCyan.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        setKateg("c")
    End Sub

    ''' <summary>
    ''' Starts a drag-resize on the strip. The press position is stored in oldY for the move handler
    ''' to measure against, and Panel27's background image is removed.
    ''' </summary>
    Private Sub Mover_T_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_T.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        oldY = e.Y
        Panel27.BackgroundImage = Nothing

    End Sub

    Private Sub Mover_T_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_T.MouseMove
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ' The top moves by the pointer offset and the height shrinks by the same amount, so the
        ' bottom edge stays put. For example, oldY 4 and e.Y 14 move the top down 10 pixels and
        ' make the form 10 pixels shorter. oldY is not updated while dragging, because the offset
        ' is taken in the strip's own coordinates, which move with the form.
        Me.Top = CInt(Me.Top + (e.Y - oldY))
        Me.Height = CInt(Me.Height - (e.Y - oldY))
    End Sub


End Class
