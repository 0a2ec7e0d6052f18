' Loads a file given by path into the editor form and picks a route by its extension: .csv goes to
' loadCSV, and .docx and .odt are turned into RTF by an external OCPreviewExt.exe. Files ending in
' .rtf are read as RTF, and all other files as plain text, either as UTF-8 or through
' RichTextBox.LoadFile. The helper is coordinated through settings under "Operation Center x64
' Platform\Temporary": the path and options are written first, then the method polls until the
' xmldoc_preview value reads empty. Because On Error Resume Next is active, read errors are not
' raised; they are recorded in fehlerBeimLaden and reported once at the end. After loading, the
' changed flag, dateiName, window title and dialog start folders are set from the path.
Imports System.Text

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each extension test compares the lowercased tail of dn, so the checks ignore case:
    ''' "Report.DOCX" takes the document route.
    ''' </summary>
    Public Sub loadAtStart(dn As String)
        ' A failing statement is skipped and execution goes on, so each read below clears Err
        ' first and checks Err.Number right after it to notice a failure.
        On Error Resume Next
        If Not My.Computer.FileSystem.FileExists(dn) Then
            ' A Form3.lang.Text of "1" selects English messages and titles, and any other value
            ' selects German; the same test recurs throughout the method.
            If Form3.lang.Text = "1" Then
                MsgBox("The file """ + dn + """ does not exist anymore.", MsgBoxStyle.Critical, "Edit")
            Else
                MsgBox("Die Datei """ + dn + """ existiert nicht mehr.", MsgBoxStyle.Critical, "Bearbeiten")
            End If
            ' Resets the modified flag before leaving, so a missing file does not leave the editor
            ' marked as changed.
            changed = 0
            Exit Sub
        End If
        Dim fehlerBeimLaden As Integer = 0
        ' loadCSV handles CSV files entirely, so the title, dateiName and error report below are
        ' never reached for them.
        If LCase(Strings.Right(dn, 4)) = ".csv" Then
            loadCSV(dn)
            Exit Sub
        End If
        If LCase(Strings.Right(dn, 5)) = ".docx" Or LCase(Strings.Right(dn, 4)) = ".odt" Then
            ' The helper's output is read from ~preview.tmp in this folder under My Documents.
            Dim currentUserPath As String = FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\"
            ' These settings pass the source path and mode 0 to the helper started below, and the
            ' xmldoc_preview value is also the one polled afterwards.
            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", dn)
            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview_mode", 0)
            ' Above 105, the limit is divided by dpiMeasure's width over 100: a width of 150 gives
            ' a factor of 1.5, so a maxImageWidth of 600 becomes 400. At 105 or below the width is
            ' passed unchanged.
            If Form3.dpiMeasure.Width > 105 Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", Form3.maxImageWidth.Width / (Form3.dpiMeasure.Width / 100))
            Else
                SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", Form3.maxImageWidth.Width)
            End If
            Err.Clear()
            ' Shell starts the helper hidden and does not wait for it; if the start fails, Err is
            ' set and the wait loop is skipped.
            Shell("""" + My.Application.Info.DirectoryPath + "\OCPreviewExt.exe"" /xmldoc_preview", AppWinStyle.Hide)
            Dim previewFehler As Integer = 0
            If Err.Number <> 0 Then
                previewFehler = 1
                GoTo 8
            End If
            ' Milliseconds since a fixed point in time; only the difference to later readings is
            ' used.
            Dim previewTimer As Double = ((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)
            ' Polls without sleeping until the xmldoc_preview setting reads empty; if 60000 ms
            ' (one minute) pass first, the load counts as failed.
            Do While GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "") <> ""
                If ((previewTimer + 60000) <= ((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)) Then
                    previewFehler = 1
                    GoTo 8
                End If
            Loop
            ' Reached only when polling ended normally, not after a timeout or a failed start.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview")
8:          Err.Clear()
            ' Both the normal path and the GoTo 8 jumps arrive here, so the temporary file is read
            ' even after a failure, and previewFehler decides below whether the result is kept.
            ' Form3.ndaField serves as a scratch text buffer and is cleared once the RTF is handed
            ' over.
            Form3.ndaField.Clear()
            Form3.ndaField.Text = My.Computer.FileSystem.ReadAllText(currentUserPath + "~preview.tmp", Encoding.ASCII)
            If Err.Number > 0 Then fehlerBeimLaden = 1
            ' Turns the RTF control word \endash into a literal en dash before the text is
            ' assigned as RTF.
            Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")
            RichTextBox1.Clear()
            RichTextBox1.Rtf = Form3.ndaField.Text
            Form3.ndaField.Clear()
            If previewFehler = 1 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("The file """ + dn + """ could not be loaded.", MsgBoxStyle.Critical, "View")
                Else
                    MsgBox("Die Datei """ + dn + """ konnte nicht geladen werden.", MsgBoxStyle.Critical, "Betrachten")
                End If
                ' A failed conversion ends the whole application instead of leaving the editor
                ' open.
                Application.Exit()
                Exit Sub
            End If
            ' isDocx marks the content as coming from a document, and the temporary file is
            ' deleted once its text is in the editor.
            isDocx = 1
            convertToRichtext()
            My.Computer.FileSystem.DeleteFile(currentUserPath + "~preview.tmp")
        ElseIf LCase(Strings.Right(dn, 4)) = ".rtf" Then
            ' Here the editor is switched to rich text before the read, while the document branch
            ' switches after loading; the file is read as ASCII and assigned to RichTextBox1.Rtf
            ' unchanged.
            convertToRichtext()
            Err.Clear()
            Form3.ndaField.Clear()
            Form3.ndaField.Text = My.Computer.FileSystem.ReadAllText(dn, Encoding.ASCII)
            If Err.Number > 0 Then fehlerBeimLaden = 1
            Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")
            RichTextBox1.Clear()
            RichTextBox1.Rtf = Form3.ndaField.Text
            Form3.ndaField.Clear()
        Else
            ' Plain text takes its font size from SeitenbreiteBegrenzenToolStripMenuItem, applied
            ' to both the text box and DataGridView1.
            RichTextBox1.Font = New Font(RichTextBox1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size)
            DataGridView1.Font = New Font(DataGridView1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size)
            convertToText()
            ' The is_UTF8 setting, which defaults to 0, selects an explicit UTF-8 read; otherwise
            ' LoadFile reads the file as plain text.
            If GetSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 0) = 1 Then
                isUTF8 = 1
                Err.Clear()
                RichTextBox1.Text = My.Computer.FileSystem.ReadAllText(dn, Encoding.UTF8)
                If Err.Number > 0 Then fehlerBeimLaden = 1
                ' With everything selected, the font reset applies to the whole text, and so do
                ' the 76-pixel left and right indents when the command line ends in /v; the
                ' selection is then collapsed.
                RichTextBox1.SelectAll()
                RichTextBox1.Font = New Font(RichTextBox1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size)
                If LCase(Strings.Right(Command(), 2)) = "/v" Then
                    RichTextBox1.SelectionIndent = 76
                    RichTextBox1.SelectionRightIndent = 76
                End If
                RichTextBox1.SelectionLength = 0
            Else
                Err.Clear()
                RichTextBox1.LoadFile(dn, RichTextBoxStreamType.PlainText)
                If Err.Number > 0 Then fehlerBeimLaden = 1
                ' dateityp2 is set when the name ends in one of the listed extensions, and only
                ' then is the loaded text scanned. Each test compares a tail of the exact length,
                ' so ".c" checks the last two characters and ".html" the last five.
                Dim dateityp As Integer = 0
                Dim dateityp2 As Integer = 0
                If LCase(Strings.Right(dn, 4)) = ".asm" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".asp" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".bas" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".bat" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 2)) = ".c" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".cpp" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 3)) = ".cs" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".css" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".diz" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 5)) = ".html" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".htm" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".inf" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".ini" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".log" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 5)) = ".java" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".jsp" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 3)) = ".js" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".nfo" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".php" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 3)) = ".py" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".pyw" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".reg" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".rtf" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".sql" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".txt" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".url" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 3)) = ".vb" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".vbs" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".yml" Then dateityp2 = 1
                If LCase(Strings.Right(dn, 4)) = ".xml" Then dateityp2 = 1
                If dateityp2 = 1 Then
                    ' The ElseIf chain stops at the first listed character sequence found anywhere
                    ' in the text, and any single hit makes u8Label visible. Text with none of
                    ' them leaves the label as it was.
                    If InStr(RichTextBox1.Text, "Ã¤") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã¶") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã¼") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã„") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã–") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ãœ") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "ÃŸ") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã¡") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã¢") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã©") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ãª") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã¨") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã" + ChrW(173)) > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã®") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã¬") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã³") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã´") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã²") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ãº") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã»") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã¹") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã‚") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã€") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã‰") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "ÃŠ") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ãˆ") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "ÃŽ") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "ÃŒ") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã’") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ãš") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã›") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "Ã™") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "â€ž") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "â€œ") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "â€") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "â€¢") > 0 Then
                        dateityp = 1
                    ElseIf InStr(RichTextBox1.Text, "â€" + Chr(147)) > 0 Then
                        dateityp = 1
                    End If
9:                  If dateityp = 1 Then
                        u8Label.Visible = True
                    End If
                End If
            End If
        End If
10:     changed = 0
        ' Marks the freshly loaded content as unmodified and ties it to dn.
        dateiName = dn
        ' When the command line ends in /v, the document reset is skipped and the real file name
        ' is kept. Otherwise .docx and .odt content is shown as untitled, and GoTo 11 skips the
        ' title and folder setup.
        If LCase(Strings.Right(Command(), 2)) = "/v" Then
        ElseIf LCase(Strings.Right(dn, 5)) = ".docx" Or LCase(Strings.Right(dn, 4)) = ".odt" Then
            dateiName = ""
            If Form3.lang.Text = "1" Then
                Text = "untitled – Edit"
            Else
                Text = "unbenannt – Bearbeiten"
            End If
            GoTo 11
        End If
        If Form3.lang.Text = "1" Then
            If isViewOnly = 1 Then
                ' With these attribute flags, Dir returns only the file name, also for read-only,
                ' hidden or system files, so the title shows the name without its folder;
                ' isViewOnly picks View over Edit.
                Text = Dir(dateiName, vbReadOnly Or vbHidden Or vbSystem) + " – View"
            Else
                Text = Dir(dateiName, vbReadOnly Or vbHidden Or vbSystem) + " – Edit"
            End If
        Else
            If isViewOnly = 1 Then
                Text = Dir(dateiName, vbReadOnly Or vbHidden Or vbSystem) + " – Betrachten"
            Else
                Text = Dir(dateiName, vbReadOnly Or vbHidden Or vbSystem) + " – Bearbeiten"
            End If
        End If
        Dim dateiname2 As String = ""
        ' Scans backwards for the last backslash to find the containing folder: "C:\Docs\a.txt"
        ' yields "C:\Docs\", where both file dialogs then start. A name without any backslash
        ' leaves the dialogs unchanged.
        For i As Integer = Len(dateiName) To 1 Step -1
            If Strings.Right(Strings.Left(dateiName, i), 1) = "\" Then
                dateiname2 = Strings.Left(dateiName, i)
                OpenFileDialog1.InitialDirectory = dateiname2
                SaveFileDialog1.InitialDirectory = dateiname2
                Exit For
            End If
        Next
11:     If fehlerBeimLaden = 1 Then
            ' A read failure recorded in any branch is reported once here, after the title and
            ' folders have already been set.
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred while reading the file.", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("Beim Lesen der Datei trat ein Fehler auf.", MsgBoxStyle.Critical, "Fehler")
            End If
        End If
    End Sub

End Class
