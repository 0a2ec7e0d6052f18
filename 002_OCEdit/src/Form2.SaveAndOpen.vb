' Saving and opening for the editor form. saveCSV writes the grid as semicolon-separated lines.
' Speichern writes the rich text box as RTF, as UTF-8 without BOM, or as default-encoded plain
' text. Öffnen picks a file and either loads it into this window or starts another OCEdit process
' for it. Both save paths clear the file's attributes before writing, restore them afterwards, and
' detect failure only through Err.Number under On Error Resume Next. On failure they restore the
' changed flag and show a message in the language chosen by Form3.lang.Text.
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Sub saveCSV(dn As String)
        ' Failing statements are skipped, so the only failure check is Err.Number after FileClose;
        ' Err.Clear at the open step drops errors from the attribute handling.
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        hideMenus()
        'Schreibschutzattribut temporär aufheben...
        Dim restoreAttr, fehler As Integer
        restoreAttr = 0
        Dim attr As Integer
        fehler = 0
        ' The old attributes are remembered and reset to normal so a read-only file can be
        ' overwritten, then set back after writing, even when the write failed.
        If System.IO.File.Exists(dn) = True Then
            restoreAttr = 1
            attr = GetAttr(dn)
            SetAttr(dn, vbNormal)
        End If
        '################
        fehler = 0
        Err.Clear()
        ' Output mode truncates the file, and file number 1 is shared with the PrintLine and
        ' FileClose calls below.
        FileOpen(1, dn, OpenMode.Output)

        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim line As String = ""
            ' Stays 1 only while every cell of the row has zero length.
            Dim allEmpty As Object = 1
            For n As Integer = 0 To DataGridView1.Columns.Count - 1
                ' Every cell is followed by a semicolon, including the last one, so cells "a",
                ' "b", "c" are written as "a;b;c;". A cell holding ";" or starting with a quote
                ' is written in quotes, its quotes doubled, so that loadCSV reads it as one cell.
                Dim zelle As String = DataGridView1.Rows.Item(i).Cells(n).Value + ""
                ' For example, a;b is written as "a;b" and "x as """x", while say "hi" stays
                ' unchanged because it neither contains a semicolon nor starts with a quote.
                If InStr(zelle, ";") > 0 Or Strings.Left(zelle, 1) = """" Then zelle = """" & Replace(zelle, """", """""") & """"
                line = line + zelle + ";"
                If Len(DataGridView1.Rows.Item(i).Cells(n).Value) > 0 Then allEmpty = 0
            Next
            ' Only an all-empty last row, such as the grid's blank entry row, is left out; empty
            ' rows elsewhere are kept, as ";;;" for three columns.
            If i = DataGridView1.Rows.Count - 1 And allEmpty = 1 Then
            Else
                PrintLine(1, line)
            End If

        Next
        FileClose(1)
        If Err.Number > 0 Then fehler = 1

        '################
        'Gibt es diese Datei zuvor?
        If restoreAttr = 1 Then
            SetAttr(dn, attr)
        End If

        ' The old changed value is kept so that a failed save leaves the document marked as
        ' modified.
        Dim c = changed
        changed = 0
        Cursor = Cursors.Arrow

        If fehler = 1 Then
            changed = c
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred while saving. Please save this file in a different location to avoid data loss.", vbCritical + vbOKOnly, "Save As")
            Else
                MsgBox("Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.", vbCritical + vbOKOnly, "Speichern unter")
            End If

        End If
        updateStatus()

    End Sub

    ''' <summary>
    ''' Clicking the panel closes the view menu.
    ''' </summary>
    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown
        hideMenus()
    End Sub
    ''' <summary>
    ''' View-only windows never save. CSV documents go to saveCSV, or to save-as when no file name
    ''' exists yet; everything else is written from the rich text box.
    ''' </summary>
    Public Sub Speichern()
        On Error Resume Next
        If isViewOnly = 1 Then
            Exit Sub
        End If
        hideMenus()
        Dim speicherCursor As Integer = 0

        If isCSV = 1 Then

            If dateiName = "" Then
                saveCSVas()
                Exit Sub
            Else
                saveCSV(dateiName)
            End If
        Else

            ' .rtf names and Word documents skip the question; a rich text document with a non-RTF
            ' name asks whether to keep its formatting.
            If LCase(Strings.Right(dateiName, 4)) = ".rtf" Or isDocx = 1 Then
            ElseIf isRichtext = 1 And Len(dateiName) > 0 Then
                'Frage, ob Text als Richtext gespeichert werden soll
                Dim msg
                If Form3.lang.Text = "1" Then
                    ' The flags 2 + 1 add up to vbYesNoCancel, so the answer is Yes, No or Cancel.
                    msg = MsgBox("This document contains formatted text or graphics. You must save it in Richtext format to keep these elements. Save in Richtext format now?", vbQuestion + vbAbortRetryIgnore + vbOKCancel, "Save")
                Else
                    msg = MsgBox("In diesem Dokument sind formatierter Text oder Grafiken enthalten. Sie müssen es im Richtext-Format speichern, damit diese Elemente erhalten bleiben. Jetzt im Richtext-Format speichern?", vbQuestion + vbAbortRetryIgnore + vbOKCancel, "Speichern")
                End If

                If msg = vbCancel Then Exit Sub
                ' No drops the formatting and saves as plain text; speicherCursor makes the box
                ' reload that text afterwards, so it shows exactly what was written.
                If msg = vbNo Then
                    isRichtext = 0
                    speicherCursor = 1
                End If
                ' Yes lets the user choose a new name for the rich text file.
                If msg = vbYes Then
                    speichernUnter()
                    Exit Sub
                End If
            End If

            'Gibt es den Pfad zuvor?
            If dateiName = "" Then
                speichernUnter()
            Else
                Dim fehler, restoreAttr, attr As Integer
                fehler = 0
                restoreAttr = 0
                If System.IO.File.Exists(dateiName) = True Then
                    restoreAttr = 1
                    attr = GetAttr(dateiName)
                    SetAttr(dateiName, vbNormal)
                End If

                Cursor = Cursors.WaitCursor
                Err.Clear()
                ' Only the .rtf extension decides rich text output here; other names are written
                ' as plain text.
                If LCase(Strings.Right(dateiName, 4)) = ".rtf" Then
                    RichTextBox1.SaveFile(dateiName, System.Windows.Forms.RichTextBoxStreamType.RichText)
                Else
                    If isUTF8 = 1 Then
                        Dim utf8WithoutBOM As New System.Text.UTF8Encoding(False)
                        ' False overwrites instead of appending, and the encoding object writes no
                        ' byte order mark.
                        Dim writer As New StreamWriter(dateiName, False, utf8WithoutBOM)
                        writer.Write(RichTextBox1.Text)
                        writer.Close()
                    Else
                        ' Writes in the platform's default encoding rather than UTF-8.
                        My.Computer.FileSystem.WriteAllText(dateiName, RichTextBox1.Text, False, System.Text.Encoding.Default)
                    End If

                End If

                If Err.Number > 0 Then fehler = 1

                '################
                'Gibt es diese Datei zuvor?

                If restoreAttr = 1 Then
                    SetAttr(dateiName, attr)
                End If

                'Cursor speichern
                If speicherCursor = 1 And fehler = 0 Then
                    ' Replacing the text resets the selection, so its start and length are saved
                    ' first and put back after the reload.
                    Dim hier, neben As Integer
                    hier = RichTextBox1.SelectionStart
                    neben = RichTextBox1.SelectionLength

                    If isUTF8 = 1 Then
                        Dim utf8WithoutBOM As New System.Text.UTF8Encoding(False)
                        RichTextBox1.Text = File.ReadAllText(dateiName, utf8WithoutBOM)
                    Else
                        RichTextBox1.LoadFile(dateiName, System.Windows.Forms.RichTextBoxStreamType.PlainText)
                    End If

                    RichTextBox1.SelectionStart = hier
                    RichTextBox1.SelectionLength = neben
                End If

                '################
                Dim c = changed
                changed = 0
                Cursor = Cursors.Arrow

                If fehler = 1 Then
                    changed = c
                    If Form3.lang.Text = "1" Then
                        MsgBox("An error occurred while saving. Please save this file in a different location to avoid data loss.", vbCritical + vbOKOnly, "Save")
                    Else
                        MsgBox("Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.", vbCritical + vbOKOnly, "Speichern")
                    End If

                End If
                updateStatus()

            End If
        End If
    End Sub
    Public Sub hideMenus()
        On Error Resume Next
        ' 0 converts to False.
        ViewMenu.Visible = 0
    End Sub
    ''' <summary>
    ''' Menu handlers call this first so the menu bar opened with Alt and the view menu are closed
    ''' before the action runs.
    ''' </summary>
    Sub checkHideMenu()
        On Error Resume Next
        ' The menu bar shown by Alt is hidden again after a menu command, unless it is kept.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
            MenuStrip1.Visible = False
        End If
        hideMenus()
    End Sub
    Private Sub NeuToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem1.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' Starts a second editor process from the application folder with no file argument and
        ' does not wait for it.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe""", AppWinStyle.NormalFocus, False)
        Cursor = Cursors.Arrow
    End Sub
    Private Sub ÖffnenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripMenuItem1.Click
        On Error Resume Next
        checkHideMenu()
        Öffnen()
    End Sub
    Private Sub SpeichernunterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeichernunterToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        speichernUnter()
    End Sub
    Public Sub Öffnen()
        On Error Resume Next
        hideMenus()

        ' Clearing the name keeps the previous choice out of the dialog.
        OpenFileDialog1.FileName = ""
        If Form3.lang.Text = "1" Then
            OpenFileDialog1.Filter = "Supported Formats|*.txt;*.rtf;*.docx;*.odt;*.csv|Text Files (*.txt)|*.txt|Text Files UTF-8 encoded (*.txt)|*.txt|Richtext Documents (*.rtf)|*.rtf|Word Documents (*.docx)|*.docx|CSV Files (*.csv)|*.csv|All Files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Unterstützte Formate|*.txt;*.rtf;*.docx;*.odt;*.csv|Textdateien (*.txt)|*.txt|Textdateien UTF-8-codiert (*.txt)|*.txt|Richtext-Dokumente (*.rtf)|*.rtf|Word-Dokumente (*.docx)|*.docx|CSV-Dateien (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
        End If

        If Form3.lang.Text = "1" Then
            OpenFileDialog1.Title = "Open"
        Else
            OpenFileDialog1.Title = "Öffnen"
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' FilterIndex counts from 1, so 3 is the UTF-8 text entry; the choice is stored in the
            ' registry before the file is opened.
            If OpenFileDialog1.FilterIndex = 3 Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 1)
            End If

            ' Only a fresh window loads the file itself; any other window hands the file to a new
            ' process.
            If freshWindow = 1 Then
                'load in normal window
                Cursor = Cursors.WaitCursor
                loadAtStart(OpenFileDialog1.FileName)
                Cursor = Cursors.Arrow
                ' Files other than .txt, .rtf and .csv get syntax highlighting started through
                ' Timer6 when the setting is on.
                If LCase(Strings.Right(dateiName, 4)) = ".txt" Or LCase(Strings.Right(dateiName, 4)) = ".rtf" Or LCase(Strings.Right(dateiName, 4)) = ".csv" Then
                Else
                    If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 0) = 1 Then
                        SyntaxHervorhebungToolStripButton.Checked = 1
                        Timer6.Enabled = 1

                    End If

                End If
            ElseIf isViewOnly = 1 Then
                ' From a view-only window, the new process receives the chosen path directly
                ' followed by "/v".
                Shell("""" + My.Application.Info.DirectoryPath + "\OCEdit.exe"" " + OpenFileDialog1.FileName + "/v", AppWinStyle.NormalFocus)
            Else
                Shell("""" + My.Application.Info.DirectoryPath + "\OCEdit.exe"" " + OpenFileDialog1.FileName, AppWinStyle.NormalFocus)
            End If
        End If

    End Sub
End Class
