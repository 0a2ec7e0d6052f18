' Handles the editor form's toolbar buttons and context menu: title-casing a selection, the cut,
' copy, paste, undo, search and save commands, a plain-text copy and paste, the properties dialog
' with its counts, and the dialog that adds text to every line. Text is reworked in hidden rich
' text fields on Form3 (ndaField, editField, wordCntField, insertField), and RichTextBox1 is
' written back in one step at the end. GotFocus and LostFocus handlers move the form's
' AcceptButton so Enter presses the button that belongs to the focused field. A timer polls the
' registry settings to apply font size and move/resize changes. Every handler runs under On Error
' Resume Next, so a failing statement is skipped and the next one runs.
Imports System.IO
Imports System.Math
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Capitalizes the first letter of each word and lowercases the rest, keeping formatting by
    ''' working on RTF. With no selection it asks, in English when Form3.lang is "1" and in German
    ''' otherwise, and then works on the whole text. Example: "mY fRIEND-kID" becomes "My
    ''' Friend-Kid", because the hyphen also starts a new word.
    ''' </summary>
    Private Sub DenErstenBuchstabenGroßschreibenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DenErstenBuchstabenGroßschreibenToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()
        Dim i As Integer
        Dim n As Integer
        Dim lastRepl As Integer
        ' Without a selection the command applies to the whole document, but only after the user
        ' confirms.
        If RichTextBox1.SelectionLength = 0 Then
            If Form3.lang.Text = "1" Then
                Dim x = MsgBox("Do you want to apply this change to the complete text?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Upper and Lower Case")
                If x = vbNo Then
                    Exit Sub
                End If
            Else
                Dim x = MsgBox("Möchten Sie diese Änderung auf den gesamten Text anwenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                               "Groß- und Kleinschreibung")
                If x = vbNo Then
                    Exit Sub
                End If
            End If

            RichTextBox1.SelectAll()
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The flag i marks that the next letter starts a word. It begins at 1 so the very first
        ' letter is uppercased.
        i = 1
        ' The start and length of the range are saved so the same range can be found and
        ' reselected after its RTF has been replaced.
        lastRepl = RichTextBox1.SelectionStart
        n = RichTextBox1.SelectionLength
        Form3.ndaField.Clear()
        ' The selection's RTF is passed as plain text through ndaField so the "\endash " control
        ' word can be replaced by a literal en dash before the RTF is loaded into editField for
        ' character-by-character editing.
        Form3.ndaField.Text = RichTextBox1.SelectedRtf
        Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")
        Form3.editField.Clear()
        Form3.editField.Rtf = Form3.ndaField.Text
        ' Each character is selected in turn and replaced in place, so its formatting runs stay
        ' intact.
        For k = 0 To Len(Form3.editField.Text) - 1
            Form3.editField.SelectionStart = k
            Form3.editField.SelectionLength = 1
            If Asc(Form3.editField.SelectedText) = 32 Then
                i = 1
            End If
            If Form3.editField.SelectedText = "." Then
                i = 1
            End If
            If Form3.editField.SelectedText = ":" Then
                i = 1
            End If
            If Form3.editField.SelectedText = "," Then
                i = 1
            End If
            If Form3.editField.SelectedText = ";" Then
                i = 1
            End If
            If Form3.editField.SelectedText = "-" Then
                i = 1
            End If
            If Form3.editField.SelectedText = "!" Then
                i = 1
            End If
            If Form3.editField.SelectedText = "?" Then
                i = 1
            End If
            If Form3.editField.SelectedText = "(" Then
                i = 1
            End If
            If Form3.editField.SelectedText = "[" Then
                i = 1
            End If
            If Form3.editField.SelectedText = vbLf Then
                i = 1
            End If
            If Form3.editField.SelectedText = Chr(34) Then
                i = 1
            End If
            ' CR (13) is skipped here without setting i, while LF, space and the listed marks both
            ' set i and are skipped.
            If Asc(Form3.editField.SelectedText) = 10 Or Asc(Form3.editField.SelectedText) = 13 Or Asc(Form3.editField.SelectedText) = 32 Or
               InStr(".:,;-!?([" & Chr(34), Form3.editField.SelectedText) > 0 Then
                GoTo weiterC
            End If

            ' A space, CR, LF or one of the marks above jumps past this test without touching i,
            ' so the flag carries to the next other character. Every other character takes the
            ' upper or lower branch and clears or keeps i at 0.
            If i = 1 Then
                Form3.editField.SelectedText = Form3.editField.SelectedText.ToUpper
                i = 0
            Else
                Form3.editField.SelectedText = Form3.editField.SelectedText.ToLower
            End If
weiterC:
        Next k

        ' The edited RTF takes the same en dash replacement before it is written back over the
        ' original selection in RichTextBox1.
        Form3.editField.SelectAll()
        Form3.ndaField.Clear()
        Form3.ndaField.Text = Form3.editField.Rtf
        Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")
        RichTextBox1.SelectedRtf = Form3.ndaField.Text
        Form3.ndaField.Clear()
        ' Inserting RTF can leave a paragraph break after the range. If the last character of the
        ' range is not a line feed, the character just after the range is deleted.
        RichTextBox1.SelectionStart = lastRepl + n - 1
        RichTextBox1.SelectionLength = 1
        If Asc(RichTextBox1.SelectedText) = 10 Then

        Else

            RichTextBox1.SelectionStart = lastRepl + n
            RichTextBox1.SelectionLength = 1
            RichTextBox1.SelectedText = ""

        End If
        ' The same range as before is reselected, so the user sees what was changed.
        RichTextBox1.SelectionStart = lastRepl
        RichTextBox1.SelectionLength = n
        Form3.editField.Clear()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Polls the registry on each tick. lastFontArt remembers which font style was last applied (1
    ''' for a size of 9 or more, 0 for size 8), so setFontArt runs only when that changes.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then
            moveResize = 1
        Else
            moveResize = 0
        End If
        ' The two empty branches are the "nothing changed" cases. A size below 8 does not match
        ' either one, so with lastFontArt at 0 it reaches the Else and calls setFontArt on every
        ' tick.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 Then

        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then

        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
            lastFontArt = 1
        Else
            setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
            lastFontArt = 0
        End If

    End Sub

    ''' <summary>
    ''' Each menu item below, together with its duplicate and its toolbar button, forwards to one
    ''' shared routine, so all three entry points behave the same.
    ''' </summary>
    Private Sub AusschneidenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AusschneidenToolStripMenuItem.Click, AusschneidenToolStripMenuItem1.Click
        On Error Resume Next
        Ausschneiden()
    End Sub

    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click, KopierenToolStripMenuItem1.Click, ToolStripButton1.Click
        On Error Resume Next
        Kopieren()
    End Sub

    Private Sub EinfügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinfügenToolStripMenuItem.Click, EinfügenToolStripMenuItem2.Click, ToolStripButton20.Click
        On Error Resume Next
        Einfügen()
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click, LöschenToolStripMenuItem1.Click, ToolStripButton3.Click
        On Error Resume Next
        Löschen()
    End Sub

    Private Sub RückgängigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RückgängigToolStripMenuItem.Click, RückgängigToolStripMenuItem1.Click
        On Error Resume Next
        Rückgängig()
    End Sub

    Private Sub SuchenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuchenToolStripMenuItem.Click, SuchenToolStripMenuItem2.Click, ToolStripButton2.Click
        On Error Resume Next
        Suchen()
    End Sub

    ''' <summary>
    ''' Enables Undo and Redo in the context menu from the RichTextBox's current undo state each
    ''' time the menu opens.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next

        If RichTextBox1.CanUndo = True Then
            RückgängigToolStripMenuItem.Enabled = True
        Else
            RückgängigToolStripMenuItem.Enabled = False
        End If
        If RichTextBox1.CanRedo = True Then
            WiederholenToolStripMenuItem1.Enabled = True
        Else
            WiederholenToolStripMenuItem1.Enabled = False
        End If
        ' In view-only mode the Replace item is hidden.
        If isViewOnly = 1 Then
            ErsetzenToolStripMenuItem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the View drop-down panel. A second click hides it again and returns focus to the
    ''' editor.
    ''' </summary>
    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click
        On Error Resume Next
        If ViewMenu.Visible = True Then
            ViewMenu.Visible = False
            RichTextBox1.Focus()
        Else
            checkHideMenu()
            If isRichtext = 1 Then
                SyntaxHervorhebungToolStripButton.Enabled = False
            End If
            ' The panel's left edge is placed just past the toolbar buttons that come before
            ' ToolStripButton15, by adding up their widths and margins.
            ViewMenu.Left = (Panel3.Left + ToolStripButton1.Width + ToolStripButton2.Width + ToolStripButton20.Width +
                             ToolStripButton3.Width + ToolStripButton4.Width) + ToolStripButton4.Margin.Left + ToolStripButton1.Margin.Left +
                            ToolStripButton2.Margin.Left + ToolStripButton15.Margin.Left
            ' When the menu bar is always shown it sits above Nav, so its height is added.
            ' Example: Nav 40 and button 30 give Fix(10 / 2) = 5, so the top is 35, level with the
            ' bottom of a vertically centred button.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
                ViewMenu.Top = MenuStrip1.Height + Nav.Height - Fix((Nav.Height - ToolStripButton15.Height) / 2)
            Else
                ViewMenu.Top = Nav.Height - Fix((Nav.Height - ToolStripButton15.Height) / 2)
            End If
            ViewMenu.BringToFront()
            ViewMenu.Height = ToolStrip6.Height - 10
            ViewMenu.Visible = True
            ToolStrip6.Focus()
        End If

    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click, SpeichernToolStripMenuItem1.Click
        On Error Resume Next

        Speichern()

    End Sub

    ''' <summary>
    ''' While this check box has focus, Enter presses Button1. Leaving it clears AcceptButton, so
    ''' Enter elsewhere presses nothing.
    ''' </summary>
    Private Sub CheckBox2_GotFocus(sender As Object, e As EventArgs) Handles CheckBox2.GotFocus
        On Error Resume Next
        AcceptButton = Button1
    End Sub

    Private Sub CheckBox2_LostFocus(sender As Object, e As EventArgs) Handles CheckBox2.LostFocus
        On Error Resume Next
        AcceptButton = Nothing
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' Copy, cut, paste and select all act on this field while it has the focus.
        pasteIn = 1
        AcceptButton = Button1
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        ' Copy, cut, paste and select all act on this field while it has the focus.
        pasteIn = 2
        AcceptButton = Button9
    End Sub

    Private Sub TextBox3_GotFocus(sender As Object, e As EventArgs) Handles TextBox3.GotFocus
        On Error Resume Next
        ' Copy, cut, paste and select all act on this field while it has the focus.
        pasteIn = 3
        AcceptButton = Button9
    End Sub

    Private Sub TextBox4_GotFocus(sender As Object, e As EventArgs) Handles TextBox4.GotFocus
        On Error Resume Next
        ' Copy, cut, paste and select all act on this field while it has the focus.
        pasteIn = 4
        AcceptButton = Button6
    End Sub

    Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus
        On Error Resume Next
        AcceptButton = Nothing
    End Sub

    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus
        On Error Resume Next
        AcceptButton = Nothing
    End Sub

    ''' <summary>
    ''' Mirrors CheckBox1 into CheckBox2. The notNow flag blocks re-entry while CheckBox2 changes,
    ''' so a handler that copies the value back cannot loop.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        If notNow = 1 Then
            Exit Sub
        End If
        notNow = 1
        CheckBox2.Checked = CheckBox1.Checked
        notNow = 0
    End Sub

    Private Sub CheckBox1_GotFocus(sender As Object, e As EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next
        AcceptButton = Button9
    End Sub

    Private Sub CheckBox1_LostFocus(sender As Object, e As EventArgs) Handles CheckBox1.LostFocus
        On Error Resume Next
        AcceptButton = Nothing
    End Sub

    Private Sub ComboBox1_GotFocus(sender As Object, e As EventArgs) Handles ComboBox1.GotFocus
        On Error Resume Next
        AcceptButton = Button6
    End Sub

    Private Sub ComboBox1_LostFocus(sender As Object, e As EventArgs) Handles ComboBox1.LostFocus
        On Error Resume Next
        AcceptButton = Nothing
    End Sub


    Private Sub TextBox4_LostFocus(sender As Object, e As EventArgs) Handles TextBox4.LostFocus
        On Error Resume Next
        AcceptButton = Nothing
    End Sub

    ''' <summary>
    ''' Fills and shows the modal properties dialog Form11 with the document type, path, file size
    ''' and counts. English label texts are set only when Form3.lang is "1"; otherwise the dialog
    ''' keeps its own texts.
    ''' </summary>
    Private Sub EigenschaftenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EigenschaftenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()

        If Form3.lang.Text = "1" Then
            If isRichtext = 1 Then
                Form11.Label6.Text = "Richtext document"
            Else
                Form11.Label6.Text = "text based or binary"
            End If
        Else
            If isRichtext = 1 Then
                Form11.Label6.Text = "Richtext-Dokument"
            Else
                Form11.Label6.Text = "textbasiert oder binär"
            End If
        End If
        ' A CSV file overrides the rich text or plain text type chosen above.
        If isCSV = 1 Then
            If Form3.lang.Text = "1" Then
                Form11.Label6.Text = "CSV file"
            Else
                Form11.Label6.Text = "CSV-Datei"
            End If
        End If

        Dim ohneLeerzeichen As String
        ohneLeerzeichen = RichTextBox1.Text
        ' Only ordinary spaces are removed for the second count, so tabs and line breaks still
        ' count as characters.
        ohneLeerzeichen = Replace(ohneLeerzeichen, " ", "")
        Form11.Label8.Text = Len(RichTextBox1.Text).ToString("n0")
        Form11.Label9.Text = Len(ohneLeerzeichen).ToString("n0")
        ' The line count is the zero-based line index of the last character plus one, so an empty
        ' text shows 1 line.
        Form11.Label12.Text = (RichTextBox1.GetLineFromCharIndex(Len(RichTextBox1.Text)) + 1).ToString("n0")
        If dateiName = "" Then
            If Form3.lang.Text = "1" Then
                Form11.TextBox1.Text = "Not saved yet"
            Else
                Form11.TextBox1.Text = "Noch nicht gespeichert"
            End If
            Form11.Label7.Text = "–"
        Else
            Form11.TextBox1.Text = dateiName
            Form11.Label7.Text = "–"
            If Form3.lang.Text = "1" Then
                ' FileLen reads the size of the saved file on disk, not the size of the current,
                ' possibly unsaved, text.
                Form11.Label7.Text = FileLen(dateiName).ToString("n0") & " bytes"
            Else
                Form11.Label7.Text = FileLen(dateiName).ToString("n0") & " Bytes"
            End If
        End If

        If Form3.lang.Text = "1" Then
            Form11.Text = "Properties"
            Form11.Label1.Text = "Path:"
            Form11.Label2.Text = "Document type:"
            Form11.Label3.Text = "File size:"
            Form11.Label4.Text = "Number of characters:"
            Form11.Label5.Text = "Number of characters" & vbCrLf & "(without spaces):"
            Form11.Label10.Text = "Number of words:"
            Form11.Label13.Text = "Number of lines:"
            Form11.LinkLabel1.Text = "Count now"
            Form11.Button2.Text = "Close"
        End If
        ' Counting words selects each character in a text box, which is slow. Texts over 32768
        ' characters show a link instead, so the count runs only on request.
        If Len(RichTextBox1.Text) > 32768 Then
            Form11.Label11.Visible = False
            Form11.LinkLabel1.Visible = True
        Else
            wordCount()
        End If

        ' For CSV files the character and word rows are hidden, leaving only the path, type, size
        ' and line count.
        If isCSV = 1 Then
            Form11.Label4.Visible = False
            Form11.Label5.Visible = False
            Form11.Label8.Visible = False
            Form11.Label9.Visible = False
            Form11.Label10.Visible = False
            Form11.Label11.Visible = False
            Form11.LinkLabel1.Visible = False
        End If

        Me.Cursor = Cursors.Arrow
        ' The dialog's timer is started before ShowDialog, because ShowDialog blocks until the
        ' dialog closes.
        Form11.Timer1.Enabled = True
        Form11.ShowDialog()
    End Sub

    ''' <summary>
    ''' Counts words as runs of non-space text and writes the result to Form11.Label11, swapping the
    ''' "count now" link for the number.
    ''' </summary>
    Sub wordCount()
        On Error Resume Next
        Dim count As Object
        Dim lastStr As String
        ' Entries 1 to 37 hold symbols that are not counted as words when they stand alone between
        ' spaces. Index 0 is unused.
        Dim sonstZ(37) As String
        Dim anzahl As Integer
        sonstZ(1) = "-"
        sonstZ(2) = "."
        sonstZ(3) = ":"
        sonstZ(4) = "!"
        sonstZ(5) = "?"
        sonstZ(6) = ";"
        sonstZ(7) = ","
        sonstZ(8) = "_"
        sonstZ(9) = "+"
        sonstZ(10) = "/"
        sonstZ(11) = "\"
        sonstZ(12) = "*"
        sonstZ(13) = "#"
        sonstZ(14) = "("
        sonstZ(15) = ")"
        sonstZ(16) = "["
        sonstZ(17) = "]"
        sonstZ(18) = "{"
        sonstZ(19) = "}"
        sonstZ(20) = "("
        sonstZ(21) = """"
        sonstZ(22) = "§"
        sonstZ(23) = "$"
        sonstZ(24) = "€"
        sonstZ(25) = "@"
        sonstZ(26) = "µ"
        sonstZ(27) = "&"
        sonstZ(28) = "="
        sonstZ(29) = "´"
        sonstZ(30) = "`"
        sonstZ(31) = "'"
        sonstZ(32) = "~"
        sonstZ(33) = "<"
        sonstZ(34) = ">"
        sonstZ(35) = "|"
        sonstZ(36) = "^"
        sonstZ(37) = "°"

        Dim xtext As String
        ' A trailing space is added so the last word also ends in a space. Line breaks become
        ' spaces, so words are split only at spaces.
        xtext = RichTextBox1.Text & " "
        xtext = xtext.Replace(vbLf & vbLf, " ")
        xtext = xtext.Replace(vbCrLf, " ")
        xtext = xtext.Replace(vbLf, " ")
        xtext = xtext.Replace(vbCr, " ")
        Form3.wordCntField.Text = xtext
10:     For x = 1 To 37
            count = 0

            count = InStr(1, Form3.wordCntField.Text, " " & sonstZ(x) & " ")
            If count > 0 Then
                Form3.wordCntField.SelectionStart = count - 1
                Form3.wordCntField.SelectionLength = 3
                Form3.wordCntField.SelectedText = " "
                GoTo 10
            End If
        Next
        ' Each space that does not follow another space ends a word. Example: "Hello - world"
        ' becomes "Hello world ", which has spaces at indexes 5 and 11, so the count is 2.
        anzahl = 0
        For i = 1 To Len(Form3.wordCntField.Text)
            ' SelectionStart is zero-based, so the loop reads indexes 1 to Len. The first
            ' character is never read, and the last pass selects nothing.
            Form3.wordCntField.SelectionStart = i
            Form3.wordCntField.SelectionLength = 1
            If Form3.wordCntField.SelectedText = " " Then
                If lastStr = " " Then
                    GoTo weiterY
                End If
                anzahl = anzahl + 1
            End If
weiterY:
            lastStr = Form3.wordCntField.SelectedText
        Next i
        ' A text that starts with a space and a line break produces a leading space the loop
        ' counts as a word end, so one is subtracted.
        If Microsoft.VisualBasic.Left(RichTextBox1.Text, 2) = " " & vbLf Then
            anzahl = anzahl - 1
        End If
        If Microsoft.VisualBasic.Left(RichTextBox1.Text, 2) = " " & vbCr Then
            anzahl = anzahl - 1
        End If
        ' The count is clamped so it never shows a negative number.
        If anzahl < 0 Then
            anzahl = 0
        End If
        If Form3.wordCntField.Text = "" Then
            anzahl = 0
        End If
        Form11.Label11.Text = anzahl.ToString("n0")

        Form11.LinkLabel1.Visible = False
        Form11.Label11.Visible = True
    End Sub

    ''' <summary>
    ''' Copies the selection as plain text only, so no formatting reaches the clipboard.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem2.Click
        On Error Resume Next
        checkHideMenu()
        If RichTextBox1.SelectionLength > 0 Then
            Clipboard.SetText(RichTextBox1.SelectedText)
        End If
    End Sub

    ''' <summary>
    ''' Pastes plain text. Clipboard text that begins with "{\rtf" (any case) is RTF source, so it
    ''' is loaded into insertField and only that field's plain Text is inserted.
    ''' </summary>
    Private Sub EinfügenToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles EinfügenToolStripMenuItem3.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Form3.insertField.Clear()
        If LCase(Microsoft.VisualBasic.Left(Clipboard.GetText, 5)) = "{\rtf" Then
            Form3.insertField.Rtf = Clipboard.GetText
            RichTextBox1.SelectedText = Form3.insertField.Text
        Else
            RichTextBox1.SelectedText = Clipboard.GetText
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs)
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' These toolbar buttons call the matching menu handlers directly, so the button and the menu
    ''' item run the same code.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        On Error Resume Next
        SortierenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        On Error Resume Next
        InKleinbuchstabenUmwandelnToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        On Error Resume Next
        InGroßbuchstabenUmwandelnToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ToolStripButton6_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        On Error Resume Next
        DenErstenBuchstabenGroßschreibenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Opens Form12 with a cleared input. The English title also gets an English Cancel caption.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Form12.Text = "Add Text at the Beginning of Every Line"
            Form12.Button2.Text = "Cancel"
        Else
            Form12.Text = "Text am Anfang jeder Zeile einfügen"
        End If
        Form12.TextBox1.Text = ""
        ' Disabling and then re-enabling the timer restarts its interval before the dialog opens.
        Form12.Timer1.Enabled = False
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the same Form12 dialog as the button above, but titled for adding text at the end of
    ''' every line.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Form12.Text = "Add Text at the End of Every Line"
            Form12.Button2.Text = "Cancel"
        Else
            Form12.Text = "Text am Ende jeder Zeile einfügen"
        End If
        Form12.TextBox1.Text = ""
        Form12.Timer1.Enabled = False
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
    End Sub
End Class
