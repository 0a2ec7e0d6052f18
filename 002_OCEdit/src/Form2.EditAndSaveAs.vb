' Refreshes the status bar and runs interactive and bulk find-and-replace, undo, redo, select-all,
' cut, delete and Save As for an editor form. The form shows either a RichTextBox for text or RTF,
' or a DataGridView when isCSV = 1. Form-level flags (isCSV, isRichtext, isUTF8, isViewOnly,
' changed, pasteIn, insertOn) steer each routine, and English is chosen when Form3.lang.Text =
' "1", German otherwise. Cut and delete set changed = 1, and the save routines clear it only after
' a successful write and then call updateStatus. Every routine runs under On Error Resume Next, so
' a failing statement is skipped and the next one runs.
Imports System.IO
Imports System.Text
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates the status bar with the current cursor position and keyboard status
    ''' </summary>
    Public Sub updateStatus()
        ' A throwing statement, such as reading CurrentCell when no grid cell is current, is
        ' skipped whole, so the status label keeps its previous text.
        On Error Resume Next

        ' In grid mode the alignment menu entries are left untouched and only the status text is
        ' rebuilt.
        If isCSV = 1 Then GoTo csvCellSelect

        ' All three are cleared first so only the entry matching the current SelectionAlignment
        ' ends up checked.
        LinksbündigToolStripMenuItem.Checked = False
        RechtsbündigToolStripMenuItem.Checked = False
        ZentriertToolStripMenuItem.Checked = False

        If RichTextBox1.SelectionAlignment = HorizontalAlignment.Left Then LinksbündigToolStripMenuItem.Checked = True
        If RichTextBox1.SelectionAlignment = HorizontalAlignment.Right Then RechtsbündigToolStripMenuItem.Checked = True
        If RichTextBox1.SelectionAlignment = HorizontalAlignment.Center Then ZentriertToolStripMenuItem.Checked = True

csvCellSelect:
        ' The alignment marks above are refreshed even when the status display toggle is off.
        If Not StatusanzeigeToolStripButton.Checked Then Exit Sub

        Dim lockStatus As String = ""

        ' Each active key adds its label plus five spaces, so with only Num Lock on the prefix is
        ' "NUM LOCK     ". insertOn is a form flag, not read from the keyboard.
        If Form3.lang.Text = "1" Then
            If My.Computer.Keyboard.CapsLock = True Then lockStatus = "CAPS LOCK     "
            If My.Computer.Keyboard.NumLock = True Then lockStatus &= "NUM LOCK     "
            If insertOn = 1 Then lockStatus &= "INSERT     "
        Else
            If My.Computer.Keyboard.CapsLock = True Then lockStatus = "FESTSTELLTASTE     "
            If My.Computer.Keyboard.NumLock = True Then lockStatus &= "NUM LOCK     "
            If insertOn = 1 Then lockStatus &= "EINFÜGEN     "
        End If

        Dim saveStatus As String = ""

        ' In view-only mode the "*" marker is never shown, even when changed is 1.
        If isViewOnly = 1 Then GoTo readStatusEnd
        If changed = 1 Then saveStatus = "*"
readStatusEnd:

        If Form3.lang.Text = "1" Then
            If isCSV = 1 Then
                statusLabel.Text = lockStatus & "Line " & (DataGridView1.CurrentCell.RowIndex + 1).ToString & "  –  Column " & (DataGridView1.CurrentCell.ColumnIndex + 1).ToString & " " & saveStatus
            Else
                statusLabel.Text = lockStatus & "Line " & (RichTextBox1.GetLineFromCharIndex(RichTextBox1.SelectionStart) + 1).ToString & "  –  Pos " & (RichTextBox1.SelectionStart + 1).ToString & "/" & (Len(RichTextBox1.Text) + 1).ToString & " " & saveStatus
            End If
        Else
            If isCSV = 1 Then
                statusLabel.Text = lockStatus & "Zeile " & (DataGridView1.CurrentCell.RowIndex + 1).ToString & "  –  Spalte " & (DataGridView1.CurrentCell.ColumnIndex + 1).ToString & " " & saveStatus
            Else
                statusLabel.Text = lockStatus & "Zeile " & (RichTextBox1.GetLineFromCharIndex(RichTextBox1.SelectionStart) + 1).ToString & "  –  Pos " & (RichTextBox1.SelectionStart + 1).ToString & "/" & (Len(RichTextBox1.Text) + 1).ToString & " " & saveStatus
            End If
        End If
    End Sub

    ''' <summary>
    ''' Interactive replace: each match is selected and the user answers Yes (replace), No (skip) or
    ''' Cancel. After the first end of the document the user may wrap to the start, and a second end
    ''' stops the search.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        On Error Resume Next
        If TextBox2.Text = "" Then Exit Sub 'Abbruchkriterium
        Dim dokEndeUnerreicht, InStrPosie, startPos As Integer
        dokEndeUnerreicht = 0
        Dim erlaubungNaechsterDurchgang As Integer = 0
Weiter: 'nochmal von vorne starten
        ' InStr is 1-based and SelectionStart 0-based, so + 2 starts one character after the
        ' selection start: a match at index 10 gives startPos 12, which is index 11. With the
        ' caret at 0 and no selection, startPos keeps its last value, which is 0 on entry and
        ' after a wrap.
        If RichTextBox1.SelectionStart + RichTextBox1.SelectionLength <> 0 Then startPos = RichTextBox1.SelectionStart + 2
        Do
            InStrPosie = 0
            If startPos = 0 Then
                ' InStr needs a start of at least 1, so this branch searches a copy prefixed with
                ' four spaces. With CheckBox1 unchecked both sides are lowercased, so case is
                ' ignored.
                If CheckBox1.Checked = True Then InStrPosie = InStr(1, "    " & RichTextBox1.Text, TextBox2.Text) Else InStrPosie = InStr(1, "    " & LCase(RichTextBox1.Text), LCase(TextBox2.Text))
                ' Subtracting 5 removes the four-space prefix and the 1-based offset: "b" in "
                ' abc" is at 6, and 6 - 5 = 1 is its index in "abc".
                If InStrPosie <> 0 Then RichTextBox1.SelectionStart = InStrPosie - 5 : RichTextBox1.SelectionLength = Len(TextBox2.Text)
            Else
                If CheckBox1.Checked = True Then InStrPosie = InStr(startPos, RichTextBox1.Text, TextBox2.Text) Else InStrPosie = InStr(startPos, LCase(RichTextBox1.Text), LCase(TextBox2.Text))
                If InStrPosie <> 0 Then
                    RichTextBox1.SelectionStart = InStrPosie - 1
                    RichTextBox1.SelectionLength = Len(TextBox2.Text)
                End If
            End If
            ' A match at index 0 lies before startPos and is never found by the search, so once
            ' the wrap below has selected it, this flag counts the pass as a hit.
            If erlaubungNaechsterDurchgang = 1 Then InStrPosie = 1 'unendliche Schleifen vermeiden
            If InStrPosie = 0 Then 'wenn der Text nicht gefunden wird...
                ' dokEndeUnerreicht is set to 1 once the wrap has been offered, so the next miss
                ' ends the search with this message.
                If dokEndeUnerreicht = 1 Then
                    If Form3.lang.Text = "1" Then MsgBox("The end of the document has been reached.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Replace") Else MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Ersetzen")
                    Exit Sub 'Abbruchkriterium
                Else
                    Dim antwort
                    If Form3.lang.Text = "1" Then antwort = MsgBox("The end of the document has been reached. Do you want to continue from the beginning of the document?", MsgBoxStyle.Question + vbYesNo, "Replace") Else antwort = MsgBox("Das Dokumentenende ist erreicht. Möchten Sie am Anfang des Dokuments fortfahren?", MsgBoxStyle.Question + vbYesNo, "Ersetzen")
                    dokEndeUnerreicht = 1
                    If antwort = MsgBoxResult.Yes Then
                        RichTextBox1.SelectionStart = 0
                        RichTextBox1.SelectionLength = 0
                        If CheckBox1.Checked = True Then
                            ' If the document begins with the search text, it is selected here and
                            ' the flag is set. Otherwise control jumps to reset startPos to 0 and
                            ' searches from the top.
                            If Strings.Left(RichTextBox1.Text, Len(TextBox2.Text)) = TextBox2.Text Then
                                RichTextBox1.SelectionLength = Len(TextBox2.Text)
                                erlaubungNaechsterDurchgang = 1
                            Else
                                GoTo Erster_Durchlauf 'Vom Dokumentanfang wiederholen!
                            End If
                        Else
                            If LCase(Strings.Left(RichTextBox1.Text, Len(TextBox2.Text))) = LCase(TextBox2.Text) Then
                                RichTextBox1.SelectionLength = Len(TextBox2.Text)
                                erlaubungNaechsterDurchgang = 1
                            Else
                                GoTo Erster_Durchlauf 'Vom Dokumentanfang wiederholen!
                            End If
                        End If
                    Else
                        Exit Sub
                    End If
                End If
            Else
                GoTo ende_finde
            End If
        Loop
Erster_Durchlauf:
        startPos = 0
        GoTo Weiter
ende_finde:
        If erlaubungNaechsterDurchgang = 1 Then erlaubungNaechsterDurchgang = 0
        Dim TextGefunden As Object
        ' OkCancel (1) plus AbortRetryIgnore (2) gives style 3, YesNoCancel. No falls through and
        ' searches on from the current match.
        If Form3.lang.Text = "1" Then TextGefunden = MsgBox("Do you want to replace this appearance?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "Replace") Else TextGefunden = MsgBox("Möchten Sie dieses Vorkommen ersetzen?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "Ersetzen")
        If TextGefunden = MsgBoxResult.Yes Then
            If RichTextBox1.SelectionProtected = True Then
                If Form3.lang.Text = "1" Then MsgBox("This section is protected from changes.", MsgBoxStyle.Critical, "Replace") Else MsgBox("Dieser Abschnitt ist gegen Änderungen geschützt.", MsgBoxStyle.Critical, "Ersetzen")
            Else
                Dim i = RichTextBox1.SelectionStart
                RichTextBox1.SelectedText = TextBox3.Text
                ' The caret at i + Len(replacement) - 1 makes the next pass's SelectionStart + 2
                ' land just after the inserted text. Replacing a match at 10 with "xyz" gives
                ' SelectionStart 12 and startPos 14, which is index 13.
                RichTextBox1.SelectionStart = i + Len(TextBox3.Text) - 1
            End If
        End If
        If TextGefunden = MsgBoxResult.Cancel Then Exit Sub
        GoTo Weiter
    End Sub

    ''' <summary>
    ''' Replaces every occurrence without prompting in one forward scan from the start. Protected
    ''' matches stay, and there is no wrap or closing message.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        On Error Resume Next
        If TextBox2.Text = "" Then Exit Sub 'Abbruchkriterium
        Dim startPos As Integer = 1
WeiterS: 'nochmal von vorne starten
        Dim dokEndeUnerreicht As Integer = 1
        Dim InStrPosie As Integer = 0
        If CheckBox1.Checked = True Then InStrPosie = InStr(startPos, RichTextBox1.Text, TextBox2.Text) Else InStrPosie = InStr(startPos, LCase(RichTextBox1.Text), LCase(TextBox2.Text))
        If InStrPosie > 0 Then
            RichTextBox1.SelectionStart = InStrPosie - 1
            RichTextBox1.SelectionLength = Len(TextBox2.Text)
            If RichTextBox1.SelectionProtected = True Then
                ' Stepping one character past a protected match lets the scan go on without
                ' changing it.
                startPos = InStrPosie + 1
            Else
                RichTextBox1.SelectedText = TextBox3.Text
                ' pos + Len(replacement) is the first character after the inserted text, so a
                ' replacement containing the search text is not matched again. Replacing "a" with
                ' "bb" in "aaa" hits 1, 3 and 5, then InStr from 7 returns 0, giving "bbbbbb".
                startPos = InStrPosie + Len(TextBox3.Text)
            End If
            GoTo WeiterS
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the RichTextBox has nothing to undo. Wiederholen below does the same for
    ''' redo.
    ''' </summary>
    Sub Rückgängig()
        On Error Resume Next
        If Not RichTextBox1.CanUndo Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        hideMenus()
        RichTextBox1.Undo()
        Me.Cursor = Cursors.Arrow
    End Sub

    Sub Wiederholen()
        On Error Resume Next
        If Not RichTextBox1.CanRedo Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        hideMenus()
        RichTextBox1.Redo()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Acts on the RichTextBox only, also while the grid is shown.
    ''' </summary>
    Sub AllesMarkieren()
        On Error Resume Next
        RichTextBox1.SelectAll()
    End Sub

    Sub Ausschneiden()
        On Error Resume Next

        ' pasteIn values 1 to 4 send the cut to TextBox1 to TextBox4 and return before the
        ' view-only check, so these cuts work in view-only mode too.
        If pasteIn = 1 Then
            TextBox1.Cut()
            Exit Sub
        End If
        If pasteIn = 2 Then
            TextBox2.Cut()
            Exit Sub
        End If
        If pasteIn = 3 Then
            TextBox3.Cut()
            Exit Sub
        End If
        If pasteIn = 4 Then
            TextBox4.Cut()
            Exit Sub
        End If

        If isViewOnly = 1 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        hideMenus()

        If isCSV = 1 Then
            ' Clipboard.SetText raises an error for an empty or Nothing value; that error is
            ' skipped and the cell or selection is still cleared. In rich-text mode, SelectedRtf
            ' puts the selection's RTF markup on the clipboard as text.
            Clipboard.SetText(DataGridView1.CurrentCell.Value)
            DataGridView1.CurrentCell.Value = ""
        Else
            If isRichtext = 1 Then
                Clipboard.SetText(RichTextBox1.SelectedRtf)
            Else
                Clipboard.SetText(RichTextBox1.SelectedText)
            End If
            RichTextBox1.SelectedText = ""
        End If

        ' Set even when nothing was cut, so the "*" marker appears after any cut.
        changed = 1
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works like Ausschneiden but uses no clipboard and no pasteIn routing.
    ''' </summary>
    Sub Löschen()
        On Error Resume Next
        If isViewOnly = 1 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        hideMenus()
        If isCSV = 1 Then
            DataGridView1.CurrentCell.Value = ""
        Else
            RichTextBox1.SelectedText = ""
        End If
        changed = 1
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub speichernUnter()
        On Error Resume Next
        If isViewOnly = 1 Then Exit Sub
        hideMenus()
        If isCSV = 1 Then
            saveCSVas()
            Exit Sub
        End If
        If Form3.lang.Text = "1" Then
            SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt|Text Files UTF-8 encoded (*.txt)|*.txt|Richtext Documents (*.rtf)|*.rtf|CSV Files (*.csv)|*.csv|All Files (*.*)|*.*"
        Else
            SaveFileDialog1.Filter = "Textdateien (*.txt)|*.txt|Textdateien UTF-8-codiert (*.txt)|*.txt|Richtext-Dokumente (*.rtf)|*.rtf|CSV-Dateien (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
        End If
        Dim fehler As Integer = 0
        ' Filter indices are 1 ANSI text, 2 UTF-8 text, 3 RTF, 4 CSV and 5 all files. An open
        ' UTF-8 plain-text document starts on index 2.
        SaveFileDialog1.FilterIndex = 1
        If isRichtext = 1 Then SaveFileDialog1.FilterIndex = 3
        If isCSV = 1 Then SaveFileDialog1.FilterIndex = 4
        If SaveFileDialog1.FilterIndex = 1 And isUTF8 = 1 Then SaveFileDialog1.FilterIndex = 2
        If Form3.lang.Text = "1" Then SaveFileDialog1.Title = "Save As" Else SaveFileDialog1.Title = "Speichern unter"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' Cleared here and set again only for the UTF-8 filter, so it matches the encoding of
            ' the file just written.
            isUTF8 = 0
            ' The extension, not the filter, selects RTF: "a.rtf" saved with the UTF-8 filter is
            ' still rich text, and every other name is written as plain text.
            If LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".rtf" Then
                convertToRichtext()
                ' Clearing Err right before each write means fehler reflects only that write.
                Err.Clear()
                RichTextBox1.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
                If Err.Number > 0 Then fehler = 1
            Else
                If isRichtext = 1 Then
                    Me.Cursor = Cursors.Arrow
                    Dim antwort As Object
                    If Form3.lang.Text = "1" Then antwort = MsgBox("Do you really want to save this document as a text file? All formatting and embedded objects, like images, will be lost.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Save As") Else antwort = MsgBox("Möchten Sie dieses Dokument wirklich im Textformat speichern? Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, gehen verloren.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Speichern unter")
                    ' No leaves the document unchanged and unsaved, with the arrow cursor already
                    ' restored.
                    If antwort = MsgBoxResult.No Then Exit Sub
                    Me.Cursor = Cursors.WaitCursor
                    convertToText()
                End If
                Err.Clear()
                If SaveFileDialog1.FilterIndex = 2 Then
                    isUTF8 = 1
                    ' False suppresses the byte order mark.
                    Dim utf8enc As UTF8Encoding = New UTF8Encoding(False)
                    Dim writer As StreamWriter = New StreamWriter(SaveFileDialog1.FileName, False, utf8enc)
                    writer.Write(RichTextBox1.Text)
                    writer.Close()
                Else
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, RichTextBox1.Text, False, Encoding.Default)
                End If
                If Err.Number > 0 Then fehler = 1
            End If
            ' dateiName and the title switch to the new name even if the write failed.
            dateiName = SaveFileDialog1.FileName
            If Form3.lang.Text = "1" Then
                If isViewOnly = 1 Then
                    ' With these attributes Dir also returns the bare name of read-only, hidden or
                    ' system files, giving titles like "a.txt – Edit".
                    Me.Text = Dir(dateiName, FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – View"
                Else
                    Me.Text = Dir(dateiName, FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – Edit"
                End If
            Else
                If isViewOnly = 1 Then
                    Me.Text = Dir(dateiName, FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – Betrachten"
                Else
                    Me.Text = Dir(dateiName, FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – Bearbeiten"
                End If
            End If
            Me.Cursor = Cursors.Arrow
            ' The old changed value is kept in i, so a failed write restores it and the "*" stays.
            Dim i = changed
            changed = 0
            If fehler = 1 Then
                changed = i
                If Form3.lang.Text = "1" Then
                    MsgBox("An error occurred while saving. Please save this file in a different location to avoid data loss.", MsgBoxStyle.Critical, "Save As")
                Else
                    MsgBox("Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.", MsgBoxStyle.Critical, "Speichern unter")
                End If
            End If
            updateStatus()
        End If
    End Sub

    ''' <summary>
    ''' Save As for grid documents. The dialog offers only CSV and all-files filters, and
    ''' speichernUnter calls it only after its own view-only check.
    ''' </summary>
    Sub saveCSVas()
        On Error Resume Next
        hideMenus()
        If Form3.lang.Text = "1" Then
            SaveFileDialog1.Filter = "CSV Files (*.csv)|*.csv|All Files (*.*)|*.*"
        Else
            SaveFileDialog1.Filter = "CSV-Dateien (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
        End If
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' Writing the grid is left to saveCSV, which reports a failed write itself and keeps
            ' the changed flag set; the window then stays on its old file.
            saveCSV(SaveFileDialog1.FileName)
            Me.Cursor = Cursors.Arrow
            If changed = 1 Then Exit Sub
            dateiName = SaveFileDialog1.FileName
            If Form3.lang.Text = "1" Then
                If isViewOnly = 1 Then
                    Me.Text = Dir(dateiName, FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – View"
                Else
                    Me.Text = Dir(dateiName, FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – Edit"
                End If
            Else
                If isViewOnly = 1 Then
                    Me.Text = Dir(dateiName, FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – Betrachten"
                Else
                    Me.Text = Dir(dateiName, FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – Bearbeiten"
                End If
            End If
            ' Reached only when saveCSV left changed at 0. updateStatus then drops the "*" from
            ' the status bar.
            changed = 0
            updateStatus()
        End If
    End Sub

End Class
