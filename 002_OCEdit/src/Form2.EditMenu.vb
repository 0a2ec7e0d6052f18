' Handles Form2's Edit-menu commands and a polling timer. The menu commands act on RichTextBox1,
' on one of four TextBoxes or on the CSV grid, or they open a modal dialog (Form7, Form4, Form6)
' after calling its initForm. Shared flags choose which control or output format a command uses:
' isRichtext, pasteIn and isCSV. Values pass between this form, other forms and a helper program
' through GetSetting/SaveSetting entries under "Operation Center x64 Platform". Every handler uses
' On Error Resume Next, so a failing step is skipped and the rest still runs.
Option Strict Off
Option Explicit On
Partial Public Class Form2
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Timer4_Tick reads these three fields. When moveResize is 0 the timer skips its repositioning
	''' step. When it does reposition the form, standardWidth and standardHeight give the window
	''' size.
	''' </summary>
	Dim moveResize As Object
	Dim standardWidth As Object
	Dim standardHeight As Object
	Private Sub AbsatzToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbsatzToolStripMenuItem.Click
		Dim faktor As Double
		Dim ichx As Object
		On Error Resume Next
		checkHideMenu()
		Form7.Close()
		Dim measure As Object
		' The setting defaults to 1, so the cm labels and divisor apply unless the value 0 has
		' been stored to choose inches.
		measure = GetSetting("Operation Center x64 Platform", "Settings", "measure", 1)
		If measure = 1 Then
			Form7.Label5.Text = "cm"
			Form7.Label6.Text = "cm"
			Form7.Label8.Text = "cm"
		End If
		If measure = 0 Then
			Form7.Label5.Text = "inch"
			Form7.Label6.Text = "inch"
			Form7.Label8.Text = "inch"
		End If
		faktor = 1
		' faktor scales only when dpiMeasure is wider than 105; a width of 120 gives faktor 1.2,
		' while 100 or 105 leave it at 1.
		If Form3.dpiMeasure.Width > 105 Then
			faktor = Form3.dpiMeasure.Width / 100
		End If
		If measure = 1 Then
			' The indents come in pixels. For example, an indent of 378 with faktor 1 becomes 378
			' / 37.8 = 10 cm; with faktor 1.2 it becomes 8.333….
			Form7.DomainUpDown1.Text = RichTextBox1.SelectionIndent / 37.8 / faktor
			Form7.DomainUpDown4.Text = RichTextBox1.SelectionHangingIndent / 37.8 / faktor
			Form7.DomainUpDown2.Text = RichTextBox1.SelectionRightIndent / 37.8 / faktor
		End If
		If measure = 0 Then
			Form7.DomainUpDown1.Text = RichTextBox1.SelectionIndent / 95.93908629441624 / faktor
			Form7.DomainUpDown4.Text = RichTextBox1.SelectionHangingIndent / 95.93908629441624 / faktor
			Form7.DomainUpDown2.Text = RichTextBox1.SelectionRightIndent / 95.93908629441624 / faktor
		End If
		' Form7.TextBox1 is used as a scratch buffer. At the first "," or "." the loop deletes
		' everything after the second decimal digit, so "8.333333" becomes "8.33". Text with no
		' separator passes through unchanged.
		Form7.TextBox1.Text = Form7.DomainUpDown1.Text
		For ichx = 0 To Len(Form7.TextBox1.Text)
			Form7.TextBox1.SelectionStart = ichx
			Form7.TextBox1.SelectionLength = 1
			If Form7.TextBox1.SelectedText = "," Or Form7.TextBox1.SelectedText = "." Then
				Form7.TextBox1.SelectionStart = ichx + 3
				Form7.TextBox1.SelectionLength = Len(Form7.TextBox1.Text) - ichx - 3
				Form7.TextBox1.SelectedText = ""
				Exit For
			End If
		Next ichx
		Form7.DomainUpDown1.Text = Form7.TextBox1.Text
		' If the text is longer than 3 characters and ends in "0" not directly after the
		' separator, that zero is dropped, so "2.50" becomes "2.5". "3.00" becomes "3.0" and is
		' then handled by the next check.
		If Len(Form7.DomainUpDown1.Text) > 3 And Microsoft.VisualBasic.Right(Form7.DomainUpDown1.Text, 1) = "0" Then
			If Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Form7.DomainUpDown1.Text, 2), 1) = "." Or Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Form7.DomainUpDown1.Text, 2), 1) = "," Then
			Else
				Form7.DomainUpDown1.Text = Microsoft.VisualBasic.Left(Form7.DomainUpDown1.Text, Len(Form7.DomainUpDown1.Text) - 1)
			End If
		End If
		' A remaining ",0" or ".0" ending is removed, so "3.0" shows as "3".
		If Microsoft.VisualBasic.Right(Form7.DomainUpDown1.Text, 2) = ",0" Or Microsoft.VisualBasic.Right(Form7.DomainUpDown1.Text, 2) = ".0" Then
			Form7.DomainUpDown1.Text = Microsoft.VisualBasic.Left(Form7.DomainUpDown1.Text, Len(Form7.DomainUpDown1.Text) - 2)
		End If
		' The same truncation and zero trimming are repeated for the right indent (DomainUpDown2)
		' and then for the hanging indent (DomainUpDown4).
		Form7.TextBox1.Text = Form7.DomainUpDown2.Text
		For ichx = 0 To Len(Form7.TextBox1.Text)
			Form7.TextBox1.SelectionStart = ichx
			Form7.TextBox1.SelectionLength = 1
			If Form7.TextBox1.SelectedText = "," Or Form7.TextBox1.SelectedText = "." Then
				Form7.TextBox1.SelectionStart = ichx + 3
				Form7.TextBox1.SelectionLength = Len(Form7.TextBox1.Text) - ichx - 3
				Form7.TextBox1.SelectedText = ""
				Exit For
			End If
		Next ichx
		Form7.DomainUpDown2.Text = Form7.TextBox1.Text
		If Len(Form7.DomainUpDown2.Text) > 3 And Microsoft.VisualBasic.Right(Form7.DomainUpDown2.Text, 1) = "0" Then
			If Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Form7.DomainUpDown2.Text, 2), 1) = "." Or Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Form7.DomainUpDown2.Text, 2), 1) = "," Then
			Else
				Form7.DomainUpDown2.Text = Microsoft.VisualBasic.Left(Form7.DomainUpDown2.Text, Len(Form7.DomainUpDown2.Text) - 1)
			End If
		End If
		If Microsoft.VisualBasic.Right(Form7.DomainUpDown2.Text, 2) = ",0" Or Microsoft.VisualBasic.Right(Form7.DomainUpDown2.Text, 2) = ".0" Then
			Form7.DomainUpDown2.Text = Microsoft.VisualBasic.Left(Form7.DomainUpDown2.Text, Len(Form7.DomainUpDown2.Text) - 2)
		End If
		Form7.TextBox1.Text = Form7.DomainUpDown4.Text
		For ichx = 0 To Len(Form7.TextBox1.Text)
			Form7.TextBox1.SelectionStart = ichx
			Form7.TextBox1.SelectionLength = 1
			If Form7.TextBox1.SelectedText = "," Or Form7.TextBox1.SelectedText = "." Then
				Form7.TextBox1.SelectionStart = ichx + 3
				Form7.TextBox1.SelectionLength = Len(Form7.TextBox1.Text) - ichx - 3
				Form7.TextBox1.SelectedText = ""
				Exit For
			End If
		Next ichx
		Form7.DomainUpDown4.Text = Form7.TextBox1.Text
		If Len(Form7.DomainUpDown4.Text) > 3 And Microsoft.VisualBasic.Right(Form7.DomainUpDown4.Text, 1) = "0" Then
			If Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Form7.DomainUpDown4.Text, 2), 1) = "." Or Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Form7.DomainUpDown4.Text, 2), 1) = "," Then
			Else
				Form7.DomainUpDown4.Text = Microsoft.VisualBasic.Left(Form7.DomainUpDown4.Text, Len(Form7.DomainUpDown4.Text) - 1)
			End If
		End If
		If Microsoft.VisualBasic.Right(Form7.DomainUpDown4.Text, 2) = ",0" Or Microsoft.VisualBasic.Right(Form7.DomainUpDown4.Text, 2) = ".0" Then
			Form7.DomainUpDown4.Text = Microsoft.VisualBasic.Left(Form7.DomainUpDown4.Text, Len(Form7.DomainUpDown4.Text) - 2)
		End If
		' The character offset is copied raw, with no unit conversion or trimming.
		Form7.DomainUpDown3.Text = RichTextBox1.SelectionCharOffset
		' initForm runs only after every field has been filled, and ShowDialog blocks until Form7
		' closes.
		Form7.initForm()
		Form7.ShowDialog()
	End Sub
	''' <summary>
	''' Marks the document as modified and as rich text, so later saves and printing treat it as
	''' formatted.
	''' </summary>
	Sub setRTFandChanged()
		On Error Resume Next
		changed = 1
		isRichtext = 1
	End Sub
	Private Sub AuswahlvorÄnderungenSchützenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuswahlvorÄnderungenSchützenToolStripMenuItem.Click
		On Error Resume Next
		Me.Cursor = Cursors.WaitCursor
		checkHideMenu()
		' Toggles protection on the current selection. Because protection is formatting, the
		' document is then flagged as rich text.
		If RichTextBox1.SelectionProtected = True Then
			RichTextBox1.SelectionProtected = False
		Else
			RichTextBox1.SelectionProtected = True
		End If
		isRichtext = 1
		Me.Cursor = Cursors.Arrow
	End Sub
	''' <summary>
	''' Runs each time the Edit menu opens, so undo, redo and the protection check mark reflect the
	''' current RichTextBox1 state.
	''' </summary>
	Private Sub BearbeitenToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem.DropDownOpening
		On Error Resume Next
		If RichTextBox1.CanUndo Then
			RückgängigToolStripMenuItem1.Enabled = True
		Else
			RückgängigToolStripMenuItem1.Enabled = False
		End If
		If RichTextBox1.CanRedo Then
			WiederholenToolStripMenuItem.Enabled = True
		Else
			WiederholenToolStripMenuItem.Enabled = False
		End If
		If RichTextBox1.SelectionProtected = True Then
			AuswahlvorÄnderungenSchützenToolStripMenuItem.Checked = True
		Else
			AuswahlvorÄnderungenSchützenToolStripMenuItem.Checked = False
		End If
		' This only ever enables the item; it is never disabled here when isRichtext is not 1.
		If isRichtext = 1 Then OhneFormatierungToolStripMenuItem.Enabled = True
	End Sub
	Private Sub AllesmarkierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllesmarkierenToolStripMenuItem.Click
		On Error Resume Next
		checkHideMenu()
		' pasteIn values 1 to 4 select the matching TextBox; any other value falls back to
		' RichTextBox1.
		If pasteIn = 1 Then
			TextBox1.SelectAll()
		ElseIf pasteIn = 2 Then
			TextBox2.SelectAll()
		ElseIf pasteIn = 3 Then
			TextBox3.SelectAll()
		ElseIf pasteIn = 4 Then
			TextBox4.SelectAll()
		Else
			RichTextBox1.SelectAll()
		End If
	End Sub

	Private Sub DruckenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem1.Click
		On Error Resume Next
		Dim ichy, ichx As Integer
		Dim dat As Object
		Dim datstring As String
		Dim ordnerString As String
		checkHideMenu()
		' Output goes to a fixed "~print" file in the user's documents folder, overwriting any
		' earlier one.
		ordnerString = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
		Me.Cursor = Cursors.WaitCursor
		If isCSV = 1 Then
			FileOpen(1, ordnerString & "~print.txt", OpenMode.Output)
			For ichy = 0 To DataGridView1.Rows.Count - 1
				datstring = ""
				dat = 1
				For ichx = 0 To DataGridView1.Columns.Count - 1
					' Each cell is followed by ";", so a 3-column row "a","b","" is written as
					' "a;b;;".
					datstring = datstring + DataGridView1.Rows(ichy).Cells(ichx).Value + ";"
					If Len(DataGridView1.Rows(ichy).Cells(ichx).Value) > 0 Then dat = 0
				Next ichx
				' The last grid row is skipped only when all of its cells are empty, which drops
				' the grid's blank final row; empty rows elsewhere are still written.
				If ichy = DataGridView1.Rows.Count - 1 And dat = 1 Then GoTo 10
				PrintLine(1, datstring)
10:
			Next ichy
			FileClose(1)
		ElseIf isRichtext = 1 Then
			RichTextBox1.SaveFile(ordnerString & "~print.rtf", RichTextBoxStreamType.RichText)
		Else
			' Plain text is written with the system default encoding, replacing the file.
			My.Computer.FileSystem.WriteAllText(ordnerString & "~print.txt", RichTextBox1.Text, False, System.Text.Encoding.Default)
		End If
		' The parameter is stored before the helper starts, because the helper is launched with
		' only "/md5" on its command line. Shell returns without waiting for it to finish.
		SaveSetting("Operation Center x64 Platform", "Temporary", "md5_param", 3)
		Call Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /md5", AppWinStyle.NormalFocus)
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Click
		On Error Resume Next
		checkHideMenu()
		Form4.initForm()
		' Form4's timer is enabled before ShowDialog so that it is already running when the modal
		' dialog appears.
		Form4.Timer1.Enabled = True
		Form4.ShowDialog()
	End Sub

	Private Sub ZeichenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeichenToolStripMenuItem.Click
		On Error Resume Next
		checkHideMenu()
		Form6.initForm()
		Form6.ShowDialog()
	End Sub

	Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
		On Error Resume Next
		' Polls a shared setting on each tick; once it equals 1, the timer stops and this form
		' closes.
		If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
			Timer4.Enabled = False
			Me.Close()
		End If
		If moveResize = 0 Then Exit Sub
		Dim breite As Integer = 0
		' A Left below -200 counts as off-screen. The form is then centred in the screen's working
		' area at the standard size. For example, with a working area 1920 wide and a standard
		' width of 800, Left becomes 960 - 400 = 560.
		If Me.Left < -200 Then
			breite = 1
		End If
		If breite = 1 Then
			Dim p1x, p1y As Object
			p1x = standardWidth
			p1y = standardHeight
			Me.Left = (My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width / 2) - p1x / 2
			Me.Width = p1x
			Me.Top = (My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height / 2) - p1y / 2
			Me.Height = p1y
		End If
	End Sub

End Class
