''' <summary>
''' Keeps a list of up to 64 one-line text modules, reading them at load from Text_Modules.ls in the
''' user folder under My Documents and writing them back when the form closes. Each module is stored
''' as one file line, with the two characters \n marking a line break. The list shows a flattened
''' copy, and double-click or Enter puts the expanded text on the clipboard. Load and save build the
''' same additive checksum; a mismatch warns at startup. A timer stamps the current hour and minute
''' in the settings store, and a later load that finds the stamp equal to the current minute quits
''' without saving.
''' </summary>
Public Class Form13
    Dim quitNow
    ''' <summary>
    ''' Set to 1 when closing must skip writing the file, after a timestamp clash or a declined
    ''' checksum warning.
    ''' </summary>
    Dim doNotSave = 0
    ''' <summary>
    ''' Font tier last applied by Timer1_Tick: 1 for size 9, 0 for size 8.
    ''' </summary>
    Dim lastFontArt
    ''' <summary>
    ''' Set to 1 by Load on a timestamp clash so closing leaves the stored stamp in place.
    ''' </summary>
    Dim lastTS0
    Dim lastTS As String
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' Edit and Delete work only when there are rows. An empty list makes Add the Enter-key button.
    ''' </summary>
    Public Sub updateList()
        On Error Resume Next

        If ListView1.Items.Count > 0 Then
            Button2.Enabled = True
            Button3.Enabled = True
        Else
            Button2.Enabled = False
            Button3.Enabled = False
        End If

        If ListView1.Items.Count = 0 Then
            Me.AcceptButton = Button4
        Else
            Me.AcceptButton = Nothing
        End If

    End Sub

    Private Sub Form13_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' Under Mono, Application.Exit raises this event again; the second pass ends here.
        If quitNow = 1 Then Exit Sub

        ' Jumping to 10 skips the file write but still stops the timer and handles the timestamp.
        If doNotSave = 1 Then
            GoTo 10
        End If

        Dim out As String = ""
        For i = 0 To ListView1.Items.Count - 1
            ' This checksum input must match the one Load builds. Each row adds its raw text, the
            ' first 19 characters of the input built so far, the row index times 7, and a fixed
            ' suffix.
            out = out & ListView1.Items.Item(i).SubItems(1).Text & Strings.Left(out, 19) & i * 7 & "993000320q"
        Next

        ' The checksum starts at 23 and adds the character code of each character in turn. For the
        ' input "AB" it is 23 + 65 + 66 = 154.
        Dim check As Integer = 23
        For i = 1 To Len(out)
            check += Asc(Strings.Right(Strings.Left(out, i), 1))
        Next

        ' The file is rewritten whole: a header line, the checksum line, then one raw line per
        ' module in list order.
        FileOpen(1, WorkDir & "Text_Modules.ls", OpenMode.Output)
        PrintLine(1, "#Operation Center Platform -- Editor")
        PrintLine(1, check.ToString)
        For i = 0 To ListView1.Items.Count - 1
            PrintLine(1, ListView1.Items.Item(i).SubItems(1).Text)
        Next
        FileClose(1)

10:

        Timer1.Enabled = False

        ' A copy that quit on a clash does not delete the timestamp.
        If lastTS0 = 1 Then GoTo 20

        DeleteSetting("Operation Center x64 Platform", "Timestamp", "textbausteine")

20:
        quitNow = 1
        Application.Exit()

    End Sub

    Private Sub Form13_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        ' A minimized window reports position and size values that are not useful to keep, so the
        ' last saved ones stay.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        SaveSetting("Operation Center x64 Platform", "Settings", "textbausteine_l", Me.Left)
        SaveSetting("Operation Center x64 Platform", "Settings", "textbausteine_t", Me.Top)

        SaveSetting("Operation Center x64 Platform", "Settings", "textbausteine_w", Me.Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "textbausteine_h", Me.Height)

    End Sub

    Private Sub Form13_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim firstLine As String
        On Error Resume Next

        ' TimeString is HH:mm:ss, so the first five characters give hours and minutes. The stamp
        ' matches only if Timer1 wrote it within the current minute.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "textbausteine", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            doNotSave = 1
            Application.Exit()
            Exit Sub
        End If

        Me.Icon = Form1.Icon

        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 Then
            ListView1.Font = New Font(ListView1.Font.Name, 9)
        Else
            ListView1.Font = New Font(ListView1.Font.Name, 8)
        End If

        Dim currLine As String
        Dim textOut As String
        Dim textToAdd As String = ""

        ListView1.Items.Clear()

        ' Without a file the list stays empty and the checksum check is skipped.
        If My.Computer.FileSystem.FileExists(WorkDir & "Text_Modules.ls") = False Then
            GoTo 20
        End If

        FileOpen(1, WorkDir & "Text_Modules.ls", OpenMode.Input)

        '  Line 1 (Richtungskennung)
        '
        currLine = LineInput(1)

        ' On a wrong header, reading stops at once. firstLine stays empty while the check value is
        ' 23, so the damage warning appears.
        If currLine <> "#Operation Center Platform -- Editor" Then
            GoTo 10
        End If

        '  Line 2 (Prüfsumme)
        '
        firstLine = LineInput(1)

        Dim i As Integer = 0
        Do While Not EOF(1)
            '  Line 3 und mehrere
            '
            currLine = LineInput(1)

            ' Column 0 shows each \n marker as two spaces. SubItems(1) keeps the raw line for
            ' copying, editing and saving.
            textOut = currLine.Replace("\n", "  ")
            Dim row = ListView1.Items.Add(textOut)

            row.SubItems.Add(currLine)

            ' This builds the same input as FormClosed, so an unchanged file yields a matching
            ' checksum.
            textToAdd = textToAdd + currLine + Strings.Left(textToAdd, 19) + (i * 7).ToString() + "993000320q"

            i = i + 1

        Loop
10:
        FileClose(1)

        updateList()

        Dim check As Integer = 23
        For i = 1 To Len(textToAdd)
            check += Asc(Strings.Right(Strings.Left(textToAdd, i), 1))
        Next

        ' Answering No sets doNotSave before exiting, so the doubtful file is not overwritten.
        If check.ToString <> firstLine Then
            If Form1.lang.Text = "1" Then
                Dim doLoad As Object = MsgBox("The text modules file is damaged or it was tried to be manipulated." + vbCrLf + vbCrLf + "Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                If doLoad = DialogResult.No Then doNotSave = 1 : Application.Exit() : Exit Sub
            Else
                Dim doLoad As Object = MsgBox("Die Textbausteine-Datei ist beschädigt oder sie wurde zu manipulieren versucht." + vbCrLf + vbCrLf + "Möchten Sie dennoch fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                If doLoad = DialogResult.No Then doNotSave = 1 : Application.Exit() : Exit Sub
            End If
        End If
20:
        ' By default the form sits at the right edge of the working area, centred vertically. A
        ' stored width or height of -99 counts as unset.
        Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_l", My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Me.Width)
        Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_t", My.Computer.Screen.WorkingArea.Top + (My.Computer.Screen.WorkingArea.Height / 2) - (Me.Height / 2))

        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_w", -99)) = -99 Then Else Me.Width = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_w", -99)
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_h", -99)) = -99 Then Else Me.Height = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_h", -99)

        ' A position that leaves less than a tenth of the form on screen is discarded. With Width
        ' 400 and Left -370, -370 + 400 = 30 < 40, so left and width are deleted.
        If (Me.Left + Me.Width) < (Me.Width / 10) Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_l")
            DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_w")
        End If

        If (Me.Top + Me.Height) < (Me.Height / 10) Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_t")
            DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_h")
        End If

        If Me.Left > (My.Computer.Screen.Bounds.Width - (Me.Width / 10)) Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_l")
            DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_w")
        End If

        If Me.Top > (My.Computer.Screen.Bounds.Height - (Me.Height / 10)) Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_t")
            DeleteSetting("Operation Center x64 Platform", "Settings", "textbausteine_h")
        End If

        ' Applying the settings again puts the defaults in place of any values deleted just above.
        Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_l", My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Me.Width)
        Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_t", My.Computer.Screen.WorkingArea.Top + (My.Computer.Screen.WorkingArea.Height / 2) - (Me.Height / 2))

        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_w", -99)) = -99 Then Else Me.Width = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_w", -99)
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_h", -99)) = -99 Then Else Me.Height = GetSetting("Operation Center x64 Platform", "Settings", "textbausteine_h", -99)

        If Form1.lang.Text = "1" Then
            Me.Text = "Text Modules"
            Label1.Text = "Double-click on a text module to copy it to the Windows Clipboard."
            Button2.Text = "&Edit"
            Button3.Text = "&Delete"
            Button4.Text = "&Add"
        End If

        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            Button2.BackColor = Color.FromArgb(64, 64, 64)
            Button3.BackColor = Color.FromArgb(64, 64, 64)
            Button4.BackColor = Color.FromArgb(64, 64, 64)
        End If

        ' The column is narrowed by one and a half widths of the vscrollWidthMeasure control, then
        ' truncated to a whole number.
        Dim bBoxWidth = ListView1.Width - Fix(vscrollWidthMeasure.Width * 1.5)

        ListView1.Columns(0).Width = Fix(bBoxWidth)

        Timer1.Enabled = True
        ' Calling the tick now writes the timestamp at once instead of after the first interval.
        Timer1_Tick(Me, e)
        Form13_Resize(Me, e)

        Me.Opacity = 1

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next

        ' Sixty-four modules is the cap. At the cap, Add only shows a message.
        If ListView1.Items.Count >= 64 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The maximum number of text modules has been reached.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Add Text Module")
            Else
                MsgBox("Die maximale Anzahl an Textbausteinen ist erreicht.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Textbaustein hinzufügen")
            End If
            Exit Sub
        End If

        ' Form14 is closed before initForm and ShowDialog, so every dialog starts from a fresh
        ' call.
        Form14.Close()
        Form14.initForm()
        Form14.ShowDialog()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next

        If ListView1.SelectedItems().Item(0).Text = "" Then Exit Sub

        Form14.Close()


        ' The raw text of the selected row is expanded to real line breaks before it goes into the
        ' editor box.
        Dim temp As String = ListView1.Items.Item(ListView1.SelectedIndices(0)).SubItems(1).Text
        temp = temp.Replace("\n", vbCrLf)
        Form14.TextBox1.Text = temp

        If Form1.lang.Text = "1" Then
            Form14.Text = "Edit Text Module"
        Else
            Form14.Text = "Textbaustein bearbeiten"
        End If

        Form14.initForm()
        Form14.ShowDialog()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next

        If ListView1.SelectedItems().Item(0).Text = "" Then Exit Sub

        Dim delEntry As Object
        If Form1.lang.Text = "1" Then
            delEntry = MsgBox("Do you want to delete this text module?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Text Module")
        Else
            delEntry = MsgBox("Möchten Sie diesen Textbaustein löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Textbaustein löschen")
        End If

        ' Only a Yes answer removes the row. The file changes only when the form closes.
        If delEntry = MsgBoxResult.Yes Then
            ListView1.Items.RemoveAt(ListView1.SelectedIndices(0))
            updateList()
        End If

    End Sub

    Private Sub Form13_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        ' Edit and Delete each take half the panel width less a quarter of the panel's left
        ' offset. With Width 300 and Left 8 that gives 150 - 2 = 148.
        Button2.Width = (Panel1.Width / 2) - (Panel1.Left / 4)
        Button3.Width = (Panel1.Width / 2) - (Panel1.Left / 4)
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' The help program is started from the application folder with argument 14. The path is
        ' quoted so spaces in the folder name survive.
        Shell("""" + My.Application.Info.DirectoryPath + "\ochelp.exe"" 14", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next

        If ListView1.SelectedItems.Count = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Clipboard.Clear()

        ' The \n markers become CRLF pairs so the pasted text keeps its line breaks.
        Dim temp As String = ListView1.Items.Item(ListView1.SelectedIndices(0)).SubItems(1).Text
        temp = temp.Replace("\n", vbCrLf)
        Clipboard.SetText(temp)

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' The font is rebuilt only when the stored size crosses the 9-point tier. After that, the
        ' tick goes straight to the timestamp update.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 And lastFontArt = 1 Then GoTo 20
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) = 8 And lastFontArt = 0 Then GoTo 20

        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 Then
            ListView1.Font = New Font(ListView1.Font.Name, 9)
            lastFontArt = 1
        Else
            ListView1.Font = New Font(ListView1.Font.Name, 8)
            lastFontArt = 0
        End If
20:
        ' The setting is written at most once per minute. The stamp is refreshed while the form
        ' stays open, and it is what a later Load compares against.
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(TimeString, 5)

        SaveSetting("Operation Center x64 Platform", "Timestamp", "textbausteine", lastTS)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        ' Enter copies the selected module just as a double-click does.
        If e.KeyCode = Keys.Return Then ListView1_DoubleClick(Me, e)
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub
End Class
