' Implements part of Form2's menu handling: toolbar and status font sizing, colouring of the strip
' that reveals the hidden menu bar, the Sort entry point, and lower/upper case conversion of
' RichTextBox1 text. The case conversion round-trips the selection's RTF through two helper
' controls on Form3. ndaField holds the raw RTF as plain text, and editField is edited character
' by character. The result is then pasted back as RTF. Colours come from registry values read with
' GetSetting, and Form3.lang "1" switches message text to English. Most handlers use On Error
' Resume Next, so a failing statement is skipped silently.
Imports System.IO.StringReader

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' f is the requested point size. Toolbar items are capped at 11 and status-area items at 9,
    ''' e.g. f=12 gives 11 and 9, while f=8 gives 8 for both.
    ''' </summary>
    Public Sub setFontArt(f)

On Error Resume Next

' Copied before f is capped, so the status size is capped independently from the original value.
Dim f_status = f
Dim f_std = f

If f > 11 Then f = 11
If f_status > 9 Then f_status = 9
statusLabel.Font = New Font(statusLabel.Font.Name, f_status)
ToolStripLabel2.Font = New Font(ToolStripLabel2.Font.Name, f)
ToolStripLabel3.Font = New Font(ToolStripLabel3.Font.Name, f)
ToolStripButton2.Font = New Font(ToolStripButton2.Font.Name, f_status)
ToolStripButton5.Font = New Font(ToolStripButton5.Font.Name, f_status)
ToolStripButton5.Font = New Font(ToolStripButton5.Font.Name, f)

ToolStripButton6.Font = New Font(ToolStripButton6.Font.Name, f)
ToolStripButton7.Font = New Font(ToolStripButton7.Font.Name, f)
ToolStripButton8.Font = New Font(ToolStripButton8.Font.Name, f)
ToolStripButton9.Font = New Font(ToolStripButton9.Font.Name, f)
ToolStripButton10.Font = New Font(ToolStripButton10.Font.Name, f)
ToolStripButton11.Font = New Font(ToolStripButton11.Font.Name, f)
ToolStripButton12.Font = New Font(ToolStripButton12.Font.Name, f)
ToolStripButton13.Font = New Font(ToolStripButton13.Font.Name, f)
ToolStripButton14.Font = New Font(ToolStripButton14.Font.Name, f)
ToolStripButton16.Font = New Font(ToolStripButton16.Font.Name, f)
ToolStripButton17.Font = New Font(ToolStripButton17.Font.Name, f)
ToolStripButton18.Font = New Font(ToolStripButton18.Font.Name, f)
' Form3.profBarWidth acts as a measuring control. It takes the toolbar font and the caption of
' button 9 (English) or 18 before its width is read below.
Form3.profBarWidth.Font = New Font(ToolStripButton18.Font.Name, f)

If Form3.lang.Text = "1" Then
Form3.profBarWidth.Text = ToolStripButton9.Text
Else
Form3.profBarWidth.Text = ToolStripButton18.Text
End If

' The bar gets the measured width plus 8.5 percent, truncated, e.g. a width of 100 gives
' Fix(108.5) = 108.
professionalBar.Width = Fix(Form3.profBarWidth.Width * 1.085)

SeitenbreiteBegrenzenToolStripMenuItem.Font = New Font(SeitenbreiteBegrenzenToolStripMenuItem.Font.Name, f)

StatusanzeigeToolStripButton.Font = New Font(StatusanzeigeToolStripButton.Font.Name, f)

SyntaxHervorhebungToolStripButton.Font = New Font(SyntaxHervorhebungToolStripButton.Font.Name, f)

statusLabel.Font = New Font(statusLabel.Font.Name, f_status)

ToolStripButton15.Font = New Font(ToolStripButton15.Font.Name, f_status)

LinkLabel1.Font = New Font(LinkLabel1.Font.Name, f_status)
' Only when the status size hit the cap of 9, LinkLabel1 is centred on half of TextBox3's height
' below TextBox2's top. It is then raised by a fiftieth of Form3.dpiMeasure's height.
If f_status = 9 Then LinkLabel1.Top = TextBox2.Top + Fix((TextBox3.Height) / 2) - Fix(LinkLabel1.Height / 2) - Fix((Form3.dpiMeasure.Height) / 50)

End Sub

''' <summary>
''' Reacts to the left button only, and only while MenuStrip1 is hidden. It closes other menus,
''' shows the menu strip and paints a pressed colour.
''' </summary>
Private Sub showMenuBar_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles showMenuBar.MouseDown

On Error Resume Next

If e.Button <> MouseButtons.Left Then Exit Sub
If MenuStrip1.Visible = True Then Exit Sub
hideMenus()
MenuStrip1.Visible = True

' In the "Schwarz" design (default "Dunkelgrau"), No_Blue_Borders 0, 1 or 2 selects a fixed
' colour. Any other value leaves the colour unchanged, and Exit Sub skips the scaled colour below.
If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then

If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
showMenuBar.BackColor = Color.FromArgb(14, 43, 14)
End If

If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
showMenuBar.BackColor = Color.FromArgb(43, 29, 0)
End If

If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
showMenuBar.BackColor = Color.FromArgb(18, 21, 54)
End If

Exit Sub
End If

' Other designs brighten backCol3 by 1.5 per channel, e.g. (40,40,40) becomes (60,60,60). A
' channel above 170 would exceed 255, so FromArgb throws and the error handler keeps the previous
' colour.
showMenuBar.BackColor = Color.FromArgb(Fix(Form3.backCol3.BackColor.R * 1.5), Fix(Form3.backCol3.BackColor.G * 1.5), Fix(Form3.backCol3.BackColor.B * 1.5))

End Sub

''' <summary>
''' Hover colour, applied only while the menu is hidden. The black-design colours are darker than
''' the pressed ones, and other designs scale by 1.25 instead of 1.5.
''' </summary>
Private Sub showMenuBar_MouseEnter(sender As Object, e As System.EventArgs) Handles showMenuBar.MouseEnter

On Error Resume Next

If MenuStrip1.Visible = True Then Exit Sub

If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then

If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
showMenuBar.BackColor = Color.FromArgb(6, 36, 8)
End If

If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
showMenuBar.BackColor = Color.FromArgb(36, 24, 0)
End If

If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
showMenuBar.BackColor = Color.FromArgb(12, 18, 47)
End If

Exit Sub
End If

' E.g. a channel of 40 becomes 50; any channel above 204 would exceed 255 and the colour stays
' unchanged.
showMenuBar.BackColor = Color.FromArgb(Fix(Form3.backCol3.BackColor.R * 1.25), Fix(Form3.backCol3.BackColor.G * 1.25), Fix(Form3.backCol3.BackColor.B * 1.25))

End Sub

Private Sub showMenuBar_MouseLeave(sender As Object, e As System.EventArgs) Handles showMenuBar.MouseLeave

On Error Resume Next

' Restores the base colour on every leave, whether or not the menu was opened.
showMenuBar.BackColor = Form3.backCol3.BackColor

End Sub

Private Sub EinfügenToolStripMenuItem1_DropDownOpening(sender As Object, e As System.EventArgs) Handles EinfügenToolStripMenuItem1.DropDownOpening

On Error Resume Next

hideMenus()

' Mirrors the bullet state of the current selection in the menu check mark. Exit Sub keeps the
' next line from clearing it again.
If RichTextBox1.SelectionBullet = True Then AufzählungszeichenToolStripMenuItem.Checked = True : Exit Sub
AufzählungszeichenToolStripMenuItem.Checked = False

End Sub

Private Sub SortierenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SortierenToolStripMenuItem.Click

On Error Resume Next

checkHideMenu()

' Case 1: no selection in a rich-text document gets one combined warning about scope and lost
' formatting.
If RichTextBox1.SelectionLength = 0 And isRichtext = 1 Then

Dim a
If Form3.lang.Text = "1" Then
a = MsgBox("You have not marked a section of text. If you continue the sort will be applied to the entire document. Portions of this document contain formatting. All formatting and embedded objects, like images, inside the selected section will be lost.", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Sort")
Else
a = MsgBox("Sie haben keinen Textabschnitt markiert. Wenn Sie fortfahren, wird die Sortierung auf das gesamte Dokument angewendet. Teile dieses Dokuments enthalten Formatierungen. Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, innerhalb des ausgewählten Abschnitts gehen verloren.", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Sortieren")
End If

If a = vbOK Then GoTo 10
Exit Sub
End If

' Case 2: no selection in a plain document warns about scope only.
If RichTextBox1.SelectionLength = 0 Then
Dim b
If Form3.lang.Text = "1" Then
b = MsgBox("You have not marked a section of text. If you continue the sort will be applied to the entire document.", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Sort")
Else
b = MsgBox("Sie haben keinen Textabschnitt markiert. Wenn Sie fortfahren, wird die Sortierung auf das gesamte Dokument angewendet.", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Sortieren")
End If
' Label 0 leads to the rich-text check, which cannot match on this path because case 1 already
' caught it. OK therefore reaches label 10.
If b = vbOK Then GoTo 0
Exit Sub
End If
0:

' Case 3: a selection in a rich-text document warns only about lost formatting. Cancel in any case
' exits without opening the dialog.
If isRichtext = 1 Then
Dim c
If Form3.lang.Text = "1" Then
c = MsgBox("Portions of this document contain formatting. All formatting and embedded objects, like images, inside the selected section will be lost.", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Sort")
Else
c = MsgBox("Teile dieses Dokuments enthalten Formatierungen. Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, innerhalb des ausgewählten Abschnitts gehen verloren.", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Sortieren")
End If
If c = vbOK Then GoTo 10
Exit Sub
End If

10:

' Form9's captions are overwritten only for English; otherwise its own text is kept. initForm runs
' before the modal ShowDialog.
If Form3.lang.Text = "1" Then
Form9.Text = "Sort"
Form9.Label1.Text = "In which order do you want to sort?"
Form9.RadioButton1.Text = "Ascending (A-Z)"
Form9.RadioButton2.Text = "Descending (Z-A)"
Form9.Button2.Text = "Cancel"
End If

Form9.initForm()
Form9.ShowDialog()

End Sub

''' <summary>
''' With an empty selection the user is asked first; Yes selects the whole text and No exits.
''' </summary>
Private Sub InKleinbuchstabenUmwandelnToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles InKleinbuchstabenUmwandelnToolStripMenuItem.Click

On Error Resume Next

checkHideMenu()

If RichTextBox1.SelectionLength = 0 Then
Dim a
If Form3.lang.Text = "1" Then
a = MsgBox("Do you want to apply this change to the complete text?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Upper and Lower Case")
Else
a = MsgBox("Möchten Sie diese Änderung auf den gesamten Text anwenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Groß- und Kleinschreibung")
End If

If a = vbNo Then Exit Sub
RichTextBox1.SelectAll()
End If

Cursor = Cursors.WaitCursor

' The range is saved because replacing SelectedRtf changes the selection. It is used both to
' repair the text after the range and to reselect it.
Dim PositionMemory As Integer
Dim SelLenMemory As Integer

PositionMemory = RichTextBox1.SelectionStart
SelLenMemory = RichTextBox1.SelectionLength

Form3.ndaField.Clear()
' The RTF is held as plain text so the "\endash " control word can be replaced by a literal dash
' before loading it into editField.
Form3.ndaField.Text = RichTextBox1.SelectedRtf
Form3.ndaField.Text = Replace$(Form3.ndaField.Text, "\endash ", "–")
Form3.editField.Clear()
Form3.editField.Rtf = Form3.ndaField.Text
' Each character is selected and replaced through SelectedText, so its own formatting run is kept.
' Line feeds, carriage returns and spaces are skipped.
For I = 0 To Len(Form3.editField.Text) - 1
        Form3.editField.SelectionStart = I
        Form3.editField.SelectionLength = 1

        If Asc(Form3.editField.SelectedText) = 10 Or Asc(Form3.editField.SelectedText) = 13 Or Asc(Form3.editField.SelectedText) = 32 Then GoTo 990
        Form3.editField.SelectedText = Form3.editField.SelectedText.ToLower()
990:
Next I

Form3.ndaField.Clear()
Form3.ndaField.Text = Form3.editField.Rtf
Form3.ndaField.Text = Replace$(Form3.ndaField.Text, "\endash ", "–")
' The converted RTF replaces the original selection, and ndaField is emptied afterwards.
RichTextBox1.SelectedRtf = Form3.ndaField.Text
Form3.ndaField.Clear()

' Looks at the last character of the original range. If it is not a line feed, the character just
' after the range is deleted. E.g. start 10 and length 5 checks index 14 and may remove index 15.
RichTextBox1.SelectionStart = PositionMemory + SelLenMemory - 1
RichTextBox1.SelectionLength = 1
If Asc(RichTextBox1.SelectedText) <> 10 Then
RichTextBox1.SelectionStart = PositionMemory + SelLenMemory
RichTextBox1.SelectionLength = 1
RichTextBox1.SelectedText = ""
End If

' Reselects exactly the converted range.
RichTextBox1.SelectionStart = PositionMemory
RichTextBox1.SelectionLength = SelLenMemory

Form3.editField.Clear()

Cursor = Cursors.Arrow

End Sub

''' <summary>
''' Same steps as the lower-case handler, using ToUpper on each character.
''' </summary>
Private Sub InGroßbuchstabenUmwandelnToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles InGroßbuchstabenUmwandelnToolStripMenuItem.Click

On Error Resume Next

checkHideMenu()

If RichTextBox1.SelectionLength = 0 Then
Dim a
If Form3.lang.Text = "1" Then
a = MsgBox("Do you want to apply this change to the complete text?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Upper and Lower Case")
Else
a = MsgBox("Möchten Sie diese Änderung auf den gesamten Text anwenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Groß- und Kleinschreibung")
End If
If a = vbNo Then Exit Sub
RichTextBox1.SelectAll()
End If

Cursor = Cursors.WaitCursor

Dim PositionMemory As Integer
Dim SelLenMemory As Integer

PositionMemory = RichTextBox1.SelectionStart
SelLenMemory = RichTextBox1.SelectionLength

Form3.ndaField.Clear()
Form3.ndaField.Text = RichTextBox1.SelectedRtf
Form3.ndaField.Text = Replace$(Form3.ndaField.Text, "\endash ", "–")
Form3.editField.Clear()
Form3.editField.Rtf = Form3.ndaField.Text
For I = 0 To Len(Form3.editField.Text) - 1
        Form3.editField.SelectionStart = I
        Form3.editField.SelectionLength = 1

        If Asc(Form3.editField.SelectedText) = 10 Or Asc(Form3.editField.SelectedText) = 13 Or Asc(Form3.editField.SelectedText) = 32 Then GoTo 990
        Form3.editField.SelectedText = Form3.editField.SelectedText.ToUpper()
990:
Next I

Form3.ndaField.Clear()
Form3.ndaField.Text = Form3.editField.Rtf
Form3.ndaField.Text = Replace$(Form3.ndaField.Text, "\endash ", "–")
RichTextBox1.SelectedRtf = Form3.ndaField.Text
Form3.ndaField.Clear()

' Same end-of-range check as in the lower-case handler, based on the saved start and length.
RichTextBox1.SelectionStart = PositionMemory + SelLenMemory - 1
RichTextBox1.SelectionLength = 1
If Asc(RichTextBox1.SelectedText) <> 10 Then
RichTextBox1.SelectionStart = PositionMemory + SelLenMemory
RichTextBox1.SelectionLength = 1
RichTextBox1.SelectedText = ""
End If

RichTextBox1.SelectionStart = PositionMemory
RichTextBox1.SelectionLength = SelLenMemory

Form3.editField.Clear()

Cursor = Cursors.Arrow

End Sub

End Class
