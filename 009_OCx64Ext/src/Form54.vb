''' <summary>
''' Builds a semicolon-separated or plain list of files from one folder, optionally with subfolders,
''' and writes it to a file the user picks in a save dialog. initForm must run first: it restores
''' the last choices from the registry, sets the label language and starts the timers. LinkLabel2
''' then saves those choices, collects full paths into ~export.tmp in WorkDir, and turns each line
''' into an output row. Timer1 and the FormClosing handler share a minute stamp in the registry;
''' initForm quits at once when that stamp matches the current minute. A finished export opens the
''' result and ends the application.
''' </summary>
Public Class Form54
  ''' <summary>
  ''' Set to 1 once the closing handler has run, so a repeated FormClosing returns at its guard.
  ''' </summary>
  Dim quitNow
  ''' <summary>
  ''' Last HH:MM written by Timer1, so the registry is written only when the minute changes.
  ''' </summary>
  Private lastTS As String
  ''' <summary>
  ''' Set to 1 when initForm found a matching stamp and quit; FormClosing then leaves the stamp in
  ''' place.
  ''' </summary>
  Private lastTS0
  ''' <summary>
  ''' Ends in a backslash, so ~export.tmp is appended with no separator.
  ''' </summary>
  Private WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

  Public Sub initForm()
    On Error Resume Next
    ' TimeString gives "HH:mm:ss", so Left 5 is for example "14:07". A stored stamp equal to the
    ' current minute means Timer1 wrote it during this minute, so this run sets lastTS0 and exits
    ' without showing the form.
    If GetSetting("Operation Center x64 Platform", "Timestamp", "export", "") = Strings.Left(TimeString, 5) Then
      lastTS0 = 1
      Me.Opacity = 0
      Application.Exit()
      Exit Sub
    End If

    Me.Icon = Form1.Icon
    ' The list is cleared before items are added, so a second call does not duplicate them. Only
    ' the second entry is localized; the first label is the same in both languages, and later code
    ' compares against "Comma Separated Values" directly.
    ComboBox1.Items.Clear()
    ComboBox1.Items.Add("Comma Separated Values")
    If Form1.lang.Text = "1" Then
      ComboBox1.Items.Add("Pure text list")
    Else
      ComboBox1.Items.Add("Reine Textliste")
    End If

    If GetSetting("Operation Center x64 Platform", "Settings", "Export_Pfad", "") = "" Then
      ' With no saved path, the command line minus its first seven characters becomes the folder.
      ' For example, a 20-character command line yields its last 13 characters. Seven or fewer
      ' characters fall back to Documents.
      If Len(Command$) > 7 Then
        TextBox1.Text = Strings.Right(Command$, Len(Command$) - 7)
      Else
        TextBox1.Text = FileIO.SpecialDirectories.MyDocuments & "\"
      End If
    Else
      TextBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Export_Pfad", FileIO.SpecialDirectories.MyDocuments & "\")
    End If
    ' A saved or passed folder that no longer exists gets the same fallback; the command-line tail
    ' used here is not itself checked for existence.
    If Not System.IO.Directory.Exists(TextBox1.Text) Then
      If Len(Command$) > 7 Then
        TextBox1.Text = Strings.Right(Command$, Len(Command$) - 7)
      Else
        TextBox1.Text = FileIO.SpecialDirectories.MyDocuments & "\"
      End If
    End If
    TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Export_Filter", "*.*")
    ' The stored output label may be in the other language; the two lines below map it to this
    ' language's list entry.
    ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Export_Output", "Comma Separated Values")
    If Form1.lang.Text = "1" Then
      If GetSetting("Operation Center x64 Platform", "Settings", "Export_Output", "Comma Separated Values") = "Reine Textliste" Then ComboBox1.Text = "Pure text list"
    Else
      If GetSetting("Operation Center x64 Platform", "Settings", "Export_Output", "Comma Separated Values") = "Pure text list" Then ComboBox1.Text = "Reine Textliste"
    End If

    ' Settings come back as strings and are compared numerically with 1; a missing key defaults to
    ' 0 and leaves the box unchecked.
    If GetSetting("Operation Center x64 Platform", "Settings", "Export_Subfolders", 0) = 1 Then CheckBox1.Checked = True
    If GetSetting("Operation Center x64 Platform", "Settings", "Export_Col1", 0) = 1 Then CheckBox2.Checked = True
    If GetSetting("Operation Center x64 Platform", "Settings", "Export_Col2", 0) = 1 Then CheckBox3.Checked = True
    If GetSetting("Operation Center x64 Platform", "Settings", "Export_Col3", 0) = 1 Then CheckBox4.Checked = True
    If GetSetting("Operation Center x64 Platform", "Settings", "Export_Col4", 0) = 1 Then CheckBox5.Checked = True
    If GetSetting("Operation Center x64 Platform", "Settings", "Export_Col5", 0) = 1 Then CheckBox6.Checked = True

    ' Only the English texts are set here; for any other language the designer texts stay.
    If Form1.lang.Text = "1" Then
      Me.Text = "Export File List"
      CheckBox1.Text = "Include &subfolders"
      CheckBox2.Text = "Separate &path"
      CheckBox3.Text = "Si&ze"
      CheckBox4.Text = "&Type"
      CheckBox5.Text = "&Last modified"
      CheckBox6.Text = "&Description"
      Label1.Text = "This wizard allows you to export a list of files."
      Label2.Text = "Search this folder:"
      Label3.Text = "Output Format:"
      Label4.Text = "&File filter:"
      Label5.Text = "Fields:"
      LinkLabel1.Text = "select"
      LinkLabel2.Text = "Start export"
      SaveFileDialog1.Title = "Save As"
    End If

    ' When Form60 reports "1", the form takes Form60's back colour, and all three colour states of
    ' both links get the same light colour.
    If Form60.isOn.Text = "1" Then
      Me.BackColor = Form60.BackColor
      LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
      LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
      LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
      LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
      LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
      LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
    End If

    ' Timer1 starts stamping the minute; Timer2 fires once to move focus.
    Timer1.Enabled = True
    Timer2.Enabled = True

  End Sub
  Private Sub Form54_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    On Error Resume Next
    ' Under Mono, Application.Exit raises this event again; the second pass ends here.
    If quitNow = 1 Then Exit Sub

    Timer1.Enabled = False
    ' A run that quit on a matching stamp did not write that stamp, so it leaves it in place.
    If lastTS0 = 1 Then
      'do nothing
    Else
      DeleteSetting("Operation Center x64 Platform", "Timestamp", "export")
    End If
    ' Set before Application.Exit so that a re-entry stops at the guard above.
    quitNow = 1
    Application.Exit()
  End Sub
  Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    On Error Resume Next
    If Form1.lang.Text = "1" Then
      FolderBrowserDialog1.Description = "Where do you want to start? Select a drive or folder:"
    Else
      FolderBrowserDialog1.Description = "Wo möchten Sie beginnen? Wählen Sie ein Laufwerk oder einen Ordner aus:"
    End If
    ' The current folder is preselected only if it exists. The chosen path always gets a trailing
    ' backslash, so folder and filter can be joined directly during the export.
    If Len(TextBox1.Text) > 0 And System.IO.Directory.Exists(TextBox1.Text) Then
      FolderBrowserDialog1.SelectedPath = TextBox1.Text
    End If
    If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
      Dim folder As String = FolderBrowserDialog1.SelectedPath
      If Strings.Right(folder, 1) = "\" Then
      Else
        folder = folder & "\"
      End If
      TextBox1.Text = folder
    End If

  End Sub
  Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
    On Error Resume Next
    ' Only a left click starts an export. Step0 is disabled while an export runs, which blocks a
    ' second start.
    If e.Button <> MouseButtons.Left Then Exit Sub
    If Not Step0.Enabled Then Exit Sub
    Dim Full_Date As Integer = 0
    If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then Full_Date = 1

    ' The column flags are deleted and then rewritten only for checked boxes, so an unchecked box
    ' leaves no key and reads back as 0.
    DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Col1")
    DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Col2")
    DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Col3")
    DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Col4")
    DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Col5")

    If CheckBox2.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Export_Col1", 1)
    If CheckBox3.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Export_Col2", 1)
    If CheckBox4.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Export_Col3", 1)
    If CheckBox5.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Export_Col4", 1)
    If CheckBox6.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Export_Col5", 1)

    ' An empty filter becomes *.*, and that value is what gets saved below.
    If TextBox2.Text = "" Then TextBox2.Text = "*.*"
    ' The dialog filter follows the output format; any format other than the CSV label gets .txt.
    If Form1.lang.Text = "1" Then
      If ComboBox1.Text = "Comma Separated Values" Then
        SaveFileDialog1.Filter = "CSV Files (*.csv)|*.csv|All Files (*.*)|*.*"
      Else
        SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
      End If
    Else
      If ComboBox1.Text = "Comma Separated Values" Then
        SaveFileDialog1.Filter = "CSV-Dateien (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
      Else
        SaveFileDialog1.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*"
      End If
    End If

    ' The remaining settings are saved only when the user confirms the dialog; cancelling keeps
    ' the earlier values.
    If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
      Me.Cursor = Cursors.WaitCursor
      SaveSetting("Operation Center x64 Platform", "Settings", "Export_Pfad", TextBox1.Text)
      SaveSetting("Operation Center x64 Platform", "Settings", "Export_Filter", TextBox2.Text)
      If CheckBox1.Checked Then
        SaveSetting("Operation Center x64 Platform", "Settings", "Export_Subfolders", 1)
      Else
        DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Subfolders")
      End If
      SaveSetting("Operation Center x64 Platform", "Settings", "Export_Output", ComboBox1.Text)

      Dim Ffile, i As Integer
      Dim contDir, contFile, extFile, resultFile, ExportFile, SEPloc As String
      Dim myFile As System.IO.FileInfo
      ' Form3 is closed before its fields are filled with the folder and the filter.
      Form3.Close()
      Form3.dirPath.Text = TextBox1.Text
      Form3.txtSearchSpec.Text = TextBox2.Text

      If CheckBox1.Checked Then
        '####################### Unterordner
        Form3.Action.Text = "3"
        ' Channel 9 stays open across Form3's search call; whatever is in the temp file after
        ' FileClose becomes the list read below.
        FileOpen(9, WorkDir & "~export.tmp", OpenMode.Output)
        Form3.cmdSearch_Click(Me, e)
        FileClose(9)
        '################################

      Else
        '#######################
        sortList.Items.Clear()
        ' Besides normal files, read-only, hidden and system files are listed. Folder and filter
        ' are joined with no separator, so a backslash is added when TextBox1 ends in no separator.
        If TextBox1.Text <> "" And Strings.Right(TextBox1.Text, 1) <> "\" And Strings.Right(TextBox1.Text, 1) <> "/" Then TextBox1.Text = TextBox1.Text & "\"
        ' Dir$ with a pattern starts the enumeration, Dir$() with no argument returns the next
        ' match, and "" ends it. Each result is a bare name, so the folder prefix is added to it.
        resultFile = Dir$(TextBox1.Text & TextBox2.Text, FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)
        Do While resultFile <> ""
          sortList.Items.Add(TextBox1.Text & resultFile)
          resultFile = Dir$()
        Loop

        FileOpen(9, WorkDir & "~export.tmp", OpenMode.Output)
        For i = 0 To sortList.Items.Count - 1
          PrintLine(9, sortList.Items.Item(i).ToString)
        Next
        FileClose(9)
        '#################################
      End If

      ' An empty temp file means nothing matched; the message is shown and the form stays open.
      If FileLen(WorkDir & "~export.tmp") = 0 Then
        'nothing was found
        Me.Cursor = Cursors.Arrow
        If Form1.lang.Text = "1" Then
          MsgBox("No files were found.", MsgBoxStyle.Information, Me.Text)
        Else
          MsgBox("Es wurden keine Dateien gefunden.", MsgBoxStyle.Information, Me.Text)
        End If
      Else
        ' Step0 is disabled from here on and re-enabled only when the output file fails to open,
        ' since a successful export ends the process.
        Step0.Enabled = False
        FileOpen(9, WorkDir & "~export.tmp", OpenMode.Input)
        ' Under On Error Resume Next a failed open does not stop execution. Clearing Err first
        ' makes Err.Number reflect only this FileOpen; on failure the temp channel is closed and
        ' Step0 re-enabled.
        Err.Clear()
        FileOpen(10, SaveFileDialog1.FileName, OpenMode.Output)
        If Err.Number <> 0 Then
          Me.Cursor = Cursors.Arrow
          MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
          FileClose(9)
          Step0.Enabled = True
          Exit Sub
        End If

        ' For a plain text list under either language's label, the header is skipped and each line
        ' is copied as is, so the field boxes have no effect.
        If ComboBox1.Text = "Reine Textliste" Or ComboBox1.Text = "Pure text list" Then
          'nothing
        Else
          'first row
          If CheckBox2.Checked Then
            If Form1.lang.Text = "1" Then
              ExportFile = "File Name;Path;"
            Else
              ExportFile = "Dateiname;Pfad;"
            End If
          Else
            ExportFile = "Name;"
          End If
          If CheckBox3.Checked Then
            If Form1.lang.Text = "1" Then
              ExportFile = ExportFile & "Size;"
            Else
              ExportFile = ExportFile & "Größe;"
            End If
          End If
          If CheckBox4.Checked Then
            If Form1.lang.Text = "1" Then
              ExportFile = ExportFile & "Type;"
            Else
              ExportFile = ExportFile & "Typ;"
            End If
          End If
          If CheckBox5.Checked Then
            If Form1.lang.Text = "1" Then
              ExportFile = ExportFile & "Last modified;"
            Else
              ExportFile = ExportFile & "Zuletzt geändert;"
            End If
          End If
          If CheckBox6.Checked Then
            If Form1.lang.Text = "1" Then
              ExportFile = ExportFile & "Description;"
            Else
              ExportFile = ExportFile & "Beschreibung;"
            End If
          End If
          PrintLine(10, ExportFile)
        End If

        Do Until EOF(9)
          contFile = LineInput(9)
          If ComboBox1.Text = "Reine Textliste" Or ComboBox1.Text = "Pure text list" Then
            PrintLine(10, contFile)
          Else
            ' FileInfo is read once per line for the size, extension and write time used below.
            myFile = My.Computer.FileSystem.GetFileInfo(contFile)
            ExportFile = ""
            extFile = ";"
            SEPloc = ""

            ' Scans backward to the last backslash; SEPloc holds the folder with its trailing
            ' backslash. For "C:\Docs\a.txt", SEPloc is "C:\Docs\" and the name is "a.txt". With
            ' no backslash, SEPloc stays empty and the name is the whole line. GoTo 10 leaves the
            ' loop at the first hit.
            For Ffile = Len(contFile) To 1 Step -1
              If Strings.Right(Strings.Left(contFile, Ffile), 1) = "\" Then
                SEPloc = Strings.Left(contFile, Ffile)
                GoTo 10
              End If
            Next Ffile
10:         If CheckBox2.Checked Then
              ExportFile = csvField(Strings.Right(contFile, Len(contFile) - Len(SEPloc))) & ";" & csvField(SEPloc) & ";"
            Else
              ExportFile = csvField(contFile) & ";"
            End If
            If CheckBox3.Checked Then
              ' "n0" groups digits by the current culture with no decimals; for example, 1234567
              ' becomes "1,234,567" under en-US.
              ExportFile = ExportFile & myFile.Length.ToString("n0") & ";"
            End If
            If CheckBox4.Checked Then
              ' The type comes from the extension without its dot, upper-cased: ".txt" gives "TXT
              ' file", which is then renamed "Text file". No extension gives "File". Only TXT, EXE
              ' and LNK get special names.
              contDir = ""
              If myFile.Extension = "" Then
                If Form1.lang.Text = "1" Then
                  contDir = "File"
                Else
                  contDir = "Datei"
                End If
              Else
                If Form1.lang.Text = "1" Then
                  contDir = UCase(Strings.Right(myFile.Extension, Len(myFile.Extension) - 1)) & " file"
                Else
                  contDir = UCase(Strings.Right(myFile.Extension, Len(myFile.Extension) - 1)) & "-Datei"
                End If
              End If
              If Form1.lang.Text = "1" Then
                If contDir = "TXT file" Then contDir = "Text file"
                If contDir = "EXE file" Then contDir = "Application"
                If contDir = "LNK file" Then contDir = "Shortcut"
              Else
                If contDir = "TXT-Datei" Then contDir = "Textdatei"
                If contDir = "EXE-Datei" Then contDir = "Anwendung"
                If contDir = "LNK-Datei" Then contDir = "Verknüpfung"
              End If
              ExportFile = ExportFile & csvField(contDir) & ";"
            End If
            If CheckBox5.Checked Then
              ' In a custom format the slash is replaced by the current culture's date separator;
              ' the other branch uses the culture's short date.
              If Full_Date = 1 Then
                ExportFile = ExportFile & myFile.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(myFile.LastWriteTime, DateFormat.ShortTime) & ";"
              Else
                ExportFile = ExportFile & FormatDateTime(myFile.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(myFile.LastWriteTime, DateFormat.ShortTime) & ";"
              End If
            End If
            If CheckBox6.Checked Then
              ' The description is looked up by the folder and bare name split above, then quoted
              ' through csvField.
              extFile = Form36.getDescrFromFile(SEPloc, Strings.Right(contFile, Len(contFile) - Len(SEPloc)))
              ExportFile = ExportFile & csvField(extFile) & ";"
            End If
            PrintLine(10, ExportFile)
          End If
        Loop

        ' The output is closed before the temp file, then the temp file is deleted.
        FileClose(10)
        FileClose(9)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~export.tmp")

        ' The saved file's quoted path is passed to explorer.exe. The application then ends
        ' through Application.Exit followed by End, so the form never returns to the user.
        Shell("explorer.exe """ & SaveFileDialog1.FileName & """", AppWinStyle.NormalFocus)

        Application.Exit()
        End
      End If ' Filecount
    End If ' SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK

  End Sub
  Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
    On Error Resume Next
    ' The stamp is written only when the minute changes, and initForm compares against it.
    If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
    lastTS = Strings.Left(TimeString, 5)
    SaveSetting("Operation Center x64 Platform", "Timestamp", "export", lastTS)
  End Sub
  Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    On Error Resume Next
    ' The field boxes are enabled only for the CSV label; plain text rows carry only the path.
    If ComboBox1.Text = "Comma Separated Values" Then
      Label5.Enabled = True
      CheckBox2.Enabled = True
      CheckBox3.Enabled = True
      CheckBox4.Enabled = True
      CheckBox5.Enabled = True
      CheckBox6.Enabled = True
    Else
      Label5.Enabled = False
      CheckBox2.Enabled = False
      CheckBox3.Enabled = False
      CheckBox4.Enabled = False
      CheckBox5.Enabled = False
      CheckBox6.Enabled = False
    End If
  End Sub

  Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
    On Error Resume Next
    ' Closing runs FormClosing, which ends the whole application.
    Me.Close()
  End Sub

  Private Sub Label4_Click(sender As System.Object, e As System.EventArgs) Handles Label4.Click
    On Error Resume Next
    TextBox2.Focus()
  End Sub

  Private Sub TextBox2_GotFocus(sender As System.Object, e As System.EventArgs) Handles TextBox2.GotFocus
    On Error Resume Next
    TextBox2.SelectAll()
  End Sub

  Private Sub CheckBox5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox5.CheckedChanged

  End Sub

  Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
    On Error Resume Next
    Me.Cursor = Cursors.WaitCursor
    ' Starts ochelp.exe from the application folder with the argument 64; the path is quoted so
    ' spaces in it do not split it.
    Shell("""" & My.Application.Info.DirectoryPath & "\ochelp.exe"" 64", AppWinStyle.NormalFocus)
    Me.Cursor = Cursors.Arrow
  End Sub

  Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
    On Error Resume Next
    TextBox1.SelectAll()
  End Sub

  Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
    On Error Resume Next
    ' The timer disables itself first, so focus moves only once.
    Timer2.Enabled = False
    focusPanel.Focus()
  End Sub

  Private Sub Form54_Load(sender As Object, e As EventArgs) Handles Me.Load

  End Sub

  Private Function csvField(ByVal s As String) As String
    ' Fields containing ;, ", CR or LF are wrapped in quotes with inner quotes doubled; for
    ' example, a"b;c becomes "a""b;c". Any other text is returned unchanged.
    If InStr(s, ";") > 0 Or InStr(s, """") > 0 Or InStr(s, vbCr) > 0 Or InStr(s, vbLf) > 0 Then
      Return """" & Replace(s, """", """""") & """"
    End If
    Return s
  End Function
End Class
