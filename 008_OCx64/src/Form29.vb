''' <summary>
''' Lets the user assign a new name to each of a batch of files or folders in a two-column list,
''' then performs the renames. updateEntries builds each new name as the text of Form42.TextBox1, a
''' bracketed sequence number and the old name's extension, and the Up and Down buttons swap old
''' names between rows so a file receives a different number. After a label edit, Timer1 rechecks
''' the list for new names that match case-insensitively, tints those rows and sets
''' duplicateNamesFound, which Button1 reads before renaming. Form2 supplies the language flag, the
''' folder paths and a pane selector, and Form42 is notified once renaming ends.
''' </summary>
Public Class Form29
    ''' <summary>
    ''' Holds 1 after Timer1 finds at least one pair of new names that match ignoring case,
    ''' otherwise 0; it is declared without a type, so it is an Object.
    ''' </summary>
    Private duplicateNamesFound
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next

        Me.Close()

    End Sub

    Public Sub initForm()
        On Error Resume Next

        ' Only the value "1" switches the captions to English; otherwise the designer captions
        ' stay unchanged.
        If Form2.lang.Text = "1" Then

            Me.Text = "Individual Rename"

            Button2.Text = "Cancel"
            Button3.Text = "Up"
            Button4.Text = "Down"

            ListView1.Columns(0).Text = "New Filename"
            ListView1.Columns(1).Text = "Old Filename"

            Label1.Text = "Set a new file name for each file you want to rename." & vbNewLine & "Click on an entry or press the space bar to edit it:"

        End If

        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If

        ' Scales both columns by the DPI ratio, so a measured width of 150 multiplies each column
        ' by 1.5.
        If Form2.dpiMeasure.Width > 100 Then
            For i = 0 To 1
                ListView1.Columns(i).Width = ListView1.Columns(i).Width * (Form2.dpiMeasure.Width / 100)
            Next
        End If

        ' The stored font size is compared only against 9: any saved value of 9 or more gives the
        ' list a 9-point font, and anything smaller gives 8 points.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListView1.Font = New Font(ListView1.Font.Name, 9)
        Else
            ListView1.Font = New Font(ListView1.Font.Name, 8)
        End If

        ' Splits the list width, minus one and a half scrollbar widths, evenly between the two
        ' columns; for a 600-pixel list and a 17-pixel scrollbar, Fix(25.5) is 25, leaving 575, so
        ' each column gets Fix(287.5) = 287.
        Dim tmpListWidth As Double = (ListView1.Width - Fix(Form2.vscrollWidthMeasure.Width * 1.5))

        ListView1.Columns(0).Width = Fix((tmpListWidth / 2))
        ListView1.Columns(1).Width = Fix((tmpListWidth / 2))

        ' Focus is moved by Timer2 on a later tick instead of here, so the list receives it once
        ' the form is shown.
        Timer2.Enabled = True

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        ' Which option value is stored depends on the form's current caption text.
        If Me.Text = "Individuelle Reihenfolge festlegen" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", "0")
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", "2")
        End If

        ' Answering Yes puts the first tinted row into edit mode and leaves without renaming
        ' anything; answering No continues, and the target-exists check below then skips any entry
        ' whose new name already exists on disk.
        If duplicateNamesFound = 1 Then

            Dim title, Fehler, style

            If Form2.lang.Text = "1" Then

                title = "Individual Rename"
                style = MsgBoxStyle.YesNo + MsgBoxStyle.Question
                Fehler = MsgBox("Some files were assigned an identical new file name. Do you want to correct these entries now? If not, these entries will be ignored during renaming.", style, title)

            Else

                title = "Individuell umbenennen"
                style = MsgBoxStyle.YesNo + MsgBoxStyle.Question
                Fehler = MsgBox("Einigen Dateien wurde ein identischer neuer Dateiname zugewiesen. Möchten Sie diese Einträge jetzt korrigieren? Falls nicht, werden diese Einträge bei der Umbenennung ignoriert.", style, title)

            End If

            If Fehler = vbYes Then

                For i = 0 To ListView1.Items.Count - 1

                    If ListView1.Items(i).BackColor = Color.FromArgb(255, 128, 128) Then
                        ListView1.Items(i).BeginEdit()
                        Exit Sub
                    End If

                Next

            End If

        End If

        ' Clears earlier errors so that Err.Number after the loop reflects only what happened
        ' during renaming.
        Err.Clear()
        For j = 0 To ListView1.Items.Count - 1

            ' The value "2" in Form2.Fenster makes Location_b the folder prefix; any other value
            ' uses Location. Both branches are otherwise identical.
            If Form2.Fenster.Text = "2" Then

                If Not ListView1.Items(j).SubItems(1).Text = ListView1.Items(j).Text Then

                    ' When the old and new paths differ only in letter case, the existence checks
                    ' are skipped, because the target would be found as the source itself. For
                    ' example, "report.TXT" to "Report.txt" goes straight to the rename.
                    If LCase(Form2.Location_b.Text + ListView1.Items(j).SubItems(1).Text) = LCase(Form2.Location_b.Text + ListView1.Items(j).Text) Then
                    Else

                        If Not My.Computer.FileSystem.FileExists(Form2.Location_b.Text + ListView1.Items(j).SubItems(1).Text) And Not My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text + ListView1.Items(j).SubItems(1).Text) Then
                            ' Err.Raise records the skipped entry for the summary message while On
                            ' Error Resume Next keeps the loop running; the GoTo jumps past both
                            ' Rename calls.
                            Err.Raise(5)
                            GoTo 10
                        End If

                        If My.Computer.FileSystem.FileExists(Form2.Location_b.Text + ListView1.Items(j).Text) Or My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text + ListView1.Items(j).Text) Then
                            Err.Raise(5)
                            GoTo 10
                        End If

                    End If

                    ' The rename runs in two steps through a name with "_RENAME" appended, so
                    ' neither step has a destination equal to its source path, even when only the
                    ' case changes.
                    FileSystem.Rename(Form2.Location_b.Text + ListView1.Items(j).SubItems(1).Text, Form2.Location_b.Text + ListView1.Items(j).SubItems(1).Text + "_RENAME")
                    FileSystem.Rename(Form2.Location_b.Text + ListView1.Items(j).SubItems(1).Text + "_RENAME", Form2.Location_b.Text + ListView1.Items(j).Text)

10:

                End If

            Else

                If Not ListView1.Items(j).SubItems(1).Text = ListView1.Items(j).Text Then

                    If LCase(Form2.Location.Text + ListView1.Items(j).SubItems(1).Text) = LCase(Form2.Location.Text + ListView1.Items(j).Text) Then
                    Else

                        If Not My.Computer.FileSystem.FileExists(Form2.Location.Text + ListView1.Items(j).SubItems(1).Text) And Not My.Computer.FileSystem.DirectoryExists(Form2.Location.Text + ListView1.Items(j).SubItems(1).Text) Then
                            Err.Raise(5)
                            GoTo 20
                        End If

                        If My.Computer.FileSystem.FileExists(Form2.Location.Text + ListView1.Items(j).Text) Or My.Computer.FileSystem.DirectoryExists(Form2.Location.Text + ListView1.Items(j).Text) Then
                            Err.Raise(5)
                            GoTo 20
                        End If

                    End If

                    FileSystem.Rename(Form2.Location.Text + ListView1.Items(j).SubItems(1).Text, Form2.Location.Text + ListView1.Items(j).SubItems(1).Text + "_RENAME")
                    FileSystem.Rename(Form2.Location.Text + ListView1.Items(j).SubItems(1).Text + "_RENAME", Form2.Location.Text + ListView1.Items(j).Text)

20:

                End If

            End If

        Next

        ' One message covers every failure in the loop, whether it came from Err.Raise or from a
        ' failed Rename.
        If Err.Number > 0 Then

            If Form2.lang.Text = "1" Then
                MsgBox("Not all objects could be renamed.", vbCritical + vbOKOnly, Me.Text)
            Else
                MsgBox("Es konnten nicht alle Objekte umbenannt werden.", vbCritical + vbOKOnly, Me.Text)
            End If

        End If

        Form42.unsetAbortIndv()

        Me.Close()

    End Sub

    Private Sub ListView1_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView1.AfterLabelEdit
        On Error Resume Next

        ' Turning Timer1 off and on restarts its interval, so the duplicate check runs once after
        ' the last edit. Because AfterLabelEdit fires before the item's Text is updated, the check
        ' also sees the new label.
        Timer1.Enabled = False

        Timer1.Enabled = True

    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next

        ' The extension test ignores case and looks only at the last four characters of the old
        ' name.
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).SubItems(1).Text, 4)) = ".zip" Then

            If Form2.Fenster.Text = "2" Then
                Form1.extrahiereZIP(Form2.Location_b.Text + ListView1.SelectedItems(0).SubItems(1).Text)
            Else
                Form1.extrahiereZIP(Form2.Location.Text + ListView1.SelectedItems(0).SubItems(1).Text)
            End If

        Else

            If Form2.Fenster.Text = "2" Then
                Shell("explorer.exe " + Chr(34) + Form2.Location_b.Text + ListView1.SelectedItems(0).SubItems(1).Text + Chr(34))
            Else
                Shell("explorer.exe " + Chr(34) + Form2.Location.Text + ListView1.SelectedItems(0).SubItems(1).Text + Chr(34))
            End If

        End If

    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.F2 Then
            ' With no row selected, SelectedItems(0) throws, and On Error Resume Next turns the
            ' key press into a no-op.
            ListView1.SelectedItems(0).BeginEdit()
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        Timer1.Enabled = False
        ' Every row is reset to white first, so rows whose duplicates have since been corrected
        ' lose their tint.
        duplicateNamesFound = 0

        For i = 0 To ListView1.Items.Count - 1
            ListView1.Items(i).BackColor = Color.White
        Next

        ' Compares every pair of rows case-insensitively, so both members of a matching pair get
        ' tinted. For new names "A.txt", "a.TXT" and "b.txt", rows 0 and 1 turn red and row 2
        ' stays white. A row that is already tinted is not compared again.
        For i = 0 To ListView1.Items.Count - 1
            For j = 0 To ListView1.Items.Count - 1
                If j = i Then
                Else
                    If ListView1.Items(i).BackColor = Color.FromArgb(255, 128, 128) Then
                    Else
                        If LCase(ListView1.Items(i).Text) = LCase(ListView1.Items(j).Text) Then
                            ListView1.Items(i).BackColor = Color.FromArgb(255, 128, 128)
                            duplicateNamesFound = 1
                        End If
                    End If
                End If

            Next
        Next

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next

        ' Only the old-filename cells of the selected row and the row above are swapped.
        ' updateEntries then regenerates every new name from its position, so the moved file takes
        ' the lower sequence number.
        If ListView1.SelectedItems(0).Index > 0 Then

            Dim tmpIndex As Integer = ListView1.SelectedItems(0).Index - 1
            Dim tmp_old_filename_up As String
            Dim tmp_old_filename_dn As String

            If tmpIndex < 0 Then
                tmpIndex = 0
            End If

            tmp_old_filename_up = ListView1.Items(ListView1.SelectedItems(0).Index - 1).SubItems(1).Text
            tmp_old_filename_dn = ListView1.Items(ListView1.SelectedItems(0).Index).SubItems(1).Text

            ListView1.Items(ListView1.SelectedItems(0).Index - 1).SubItems(1).Text = tmp_old_filename_dn
            ListView1.Items(ListView1.SelectedItems(0).Index).SubItems(1).Text = tmp_old_filename_up
            ListView1.Items(ListView1.SelectedItems(0).Index - 1).Selected = True

            ' updateEntries clears the selection on every row, so the moved row is selected again
            ' afterwards through tmpIndex.
            updateEntries()

            ListView1.Items(tmpIndex).Selected = True

        End If

        ListView1.Focus()

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next

        ' Mirrors Button3: the guard excludes the last row, and the old filename is swapped with
        ' the row below.
        If ListView1.SelectedItems(0).Index < ListView1.Items.Count - 1 Then

            Dim tmpIndex As Integer = ListView1.SelectedItems(0).Index + 1
            Dim tmp_old_filename_up As String
            Dim tmp_old_filename_dn As String

            If tmpIndex > ListView1.Items.Count - 1 Then
                tmpIndex = ListView1.Items.Count - 1
            End If

            tmp_old_filename_up = ListView1.Items(ListView1.SelectedItems(0).Index).SubItems(1).Text
            tmp_old_filename_dn = ListView1.Items(ListView1.SelectedItems(0).Index + 1).SubItems(1).Text

            ListView1.Items(ListView1.SelectedItems(0).Index + 1).SubItems(1).Text = tmp_old_filename_up
            ListView1.Items(ListView1.SelectedItems(0).Index).SubItems(1).Text = tmp_old_filename_dn
            ListView1.Items(ListView1.SelectedItems(0).Index + 1).Selected = True

            updateEntries()

            ListView1.Items(tmpIndex).Selected = True

        End If

        ListView1.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the new-name column for every row from Form42's base text, the 1-based row position
    ''' and the old name's extension, and clears all row selections.
    ''' </summary>
    Public Sub updateEntries()
        On Error Resume Next

        Dim dotfound As String = ""

        For x = 0 To ListView1.Items.Count - 1
            dotfound = ""
            ' Scans the old name from its end for the last dot and keeps it plus everything after
            ' it. "a.b.txt" gives ".txt", and a name without a dot gives no extension.
            For i = Len(ListView1.Items(x).SubItems(1).Text) To 1 Step -1

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ListView1.Items(x).SubItems(1).Text, i), 1) = "." Then
                    dotfound = "." + Microsoft.VisualBasic.Right(ListView1.Items(x).SubItems(1).Text, Len(ListView1.Items(x).SubItems(1).Text) - i)
                    Exit For
                End If

            Next

20:

            Dim tmpNumberClassyfication As String = ""

            ' When Form42.CheckBox1 is checked, the number is zero-padded to the digit count of
            ' the number of items selected in Form1's active list. With 150 selected, "D3" turns
            ' row 7 into "(007)". Fewer than 10 selected, or more than nine digits, leaves the
            ' format empty, so the number is not padded.
            If Form42.CheckBox1.Checked = True Then

                If Form2.Fenster.Text = "2" Then

                    If Len((Form1.ListView2.SelectedItems.Count).ToString) = 2 Then
                        tmpNumberClassyfication = "D2"
                    End If
                    If Len((Form1.ListView2.SelectedItems.Count).ToString) = 3 Then
                        tmpNumberClassyfication = "D3"
                    End If
                    If Len((Form1.ListView2.SelectedItems.Count).ToString) = 4 Then
                        tmpNumberClassyfication = "D4"
                    End If
                    If Len((Form1.ListView2.SelectedItems.Count).ToString) = 5 Then
                        tmpNumberClassyfication = "D5"
                    End If
                    If Len((Form1.ListView2.SelectedItems.Count).ToString) = 6 Then
                        tmpNumberClassyfication = "D6"
                    End If
                    If Len((Form1.ListView2.SelectedItems.Count).ToString) = 7 Then
                        tmpNumberClassyfication = "D7"
                    End If
                    If Len((Form1.ListView2.SelectedItems.Count).ToString) = 8 Then
                        tmpNumberClassyfication = "D8"
                    End If
                    If Len((Form1.ListView2.SelectedItems.Count).ToString) = 9 Then
                        tmpNumberClassyfication = "D9"
                    End If

                Else

                    If Len((Form1.ListView1.SelectedItems.Count).ToString) = 2 Then
                        tmpNumberClassyfication = "D2"
                    End If
                    If Len((Form1.ListView1.SelectedItems.Count).ToString) = 3 Then
                        tmpNumberClassyfication = "D3"
                    End If
                    If Len((Form1.ListView1.SelectedItems.Count).ToString) = 4 Then
                        tmpNumberClassyfication = "D4"
                    End If
                    If Len((Form1.ListView1.SelectedItems.Count).ToString) = 5 Then
                        tmpNumberClassyfication = "D5"
                    End If
                    If Len((Form1.ListView1.SelectedItems.Count).ToString) = 6 Then
                        tmpNumberClassyfication = "D6"
                    End If
                    If Len((Form1.ListView1.SelectedItems.Count).ToString) = 7 Then
                        tmpNumberClassyfication = "D7"
                    End If
                    If Len((Form1.ListView1.SelectedItems.Count).ToString) = 8 Then
                        tmpNumberClassyfication = "D8"
                    End If
                    If Len((Form1.ListView1.SelectedItems.Count).ToString) = 9 Then
                        tmpNumberClassyfication = "D9"
                    End If

                End If

            End If

            ' The result has the form base + " (" + number + ")" + extension, so with base
            ' "Photo", row 0 and old name "x.jpg" it is "Photo (1).jpg".
            ListView1.Items(x).Text = Form42.TextBox1.Text + " (" + (x + 1).ToString(tmpNumberClassyfication) + ")" + dotfound
            ListView1.Items(x).Selected = False

        Next

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next

        ' Runs once: the timer disables itself before giving the list focus.
        Timer2.Enabled = False
        ListView1.Focus()

    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor
        ' Starts the help program from the application folder, passing a topic argument that gets
        ' "EN" appended when the English interface is active; the wait cursor covers only the
        ' launch.
        If Form2.lang.Text = "1" Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 32EN")
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 32")
        End If
        Cursor = Cursors.Arrow

    End Sub

    Private Sub Form29_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

End Class
