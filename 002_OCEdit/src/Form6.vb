''' <summary>
''' Presents a two-column list of special characters and their names for the user to pick one, then
''' inserts the chosen character's text in place of the current selection in Form2.RichTextBox1.
''' initForm rebuilds the list in English when Form3.lang.Text is "1" and in German otherwise, and
''' widens the name column. It also starts Timer1, whose single tick moves focus to the list. The
''' Load handler sizes the columns from the list width, picks an 8 or 9 point font from a stored
''' setting, and may copy Form60's background colour.
''' </summary>
Public Class Form6
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' With no item selected, SelectedItems(0) raises an error, On Error Resume Next skips this
        ' assignment, and the form still closes with the editor text unchanged.
        Form2.RichTextBox1.SelectedText = ListView1.SelectedItems(0).Text
        Me.Close()
    End Sub
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor

        If Form3.lang.Text = "1" Then
            ' The executable path is wrapped in literal quotes so a folder containing spaces stays
            ' one token, and the argument gets an EN suffix for the English interface.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 44EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 44", AppWinStyle.NormalFocus)
        End If

        Cursor = Cursors.Arrow

    End Sub
    Public Sub initForm()
        On Error Resume Next
        ' Clearing first lets repeated calls rebuild the list without duplicating entries.
        ListView1.Items.Clear()

        If Form3.lang.Text = "1" Then
            ListView1.Items.Add(New ListViewItem(New String() {"–", "Hyphen"}))
            ListView1.Items.Add(New ListViewItem(New String() {"¬", "Soft Hyphen"}))
            ListView1.Items.Add(New ListViewItem(New String() {"¶", "Paragraph Sign"}))
            ListView1.Items.Add(New ListViewItem(New String() {"©", "Copyright"}))
            ListView1.Items.Add(New ListViewItem(New String() {"®", "Registered Trademark"}))
            ListView1.Items.Add(New ListViewItem(New String() {"™", "Trademark"}))
            ListView1.Items.Add(New ListViewItem(New String() {"§", "Paragraph"}))
            ListView1.Items.Add(New ListViewItem(New String() {"...", "Ellipsis"}))
            ListView1.Items.Add(New ListViewItem(New String() {"./.", "Against"}))
            ListView1.Items.Add(New ListViewItem(New String() {"*", "Born"}))
            ListView1.Items.Add(New ListViewItem(New String() {"†", "Died"}))
            ListView1.Items.Add(New ListViewItem(New String() {"`", "Opening Quotation Mark"}))
            ListView1.Items.Add(New ListViewItem(New String() {"´", "Closing Quotation Mark"}))
            ListView1.Items.Add(New ListViewItem(New String() {"„", "Opening Double Quotation Mark"}))
            ' These two entries are built with Chr from character codes rather than typed as
            ' literals.
            ListView1.Items.Add(New ListViewItem(New String() {Chr(147), "Opening British Quotation Mark"}))
            ListView1.Items.Add(New ListViewItem(New String() {Chr(148), "Closing Double Quotation Mark"}))
        Else
            ListView1.Items.Add(New ListViewItem(New String() {"–", "Trennstrich"}))
            ListView1.Items.Add(New ListViewItem(New String() {"¬", "Bedingter Trennstrich"}))
            ListView1.Items.Add(New ListViewItem(New String() {"¶", "Absatzzeichen"}))
            ListView1.Items.Add(New ListViewItem(New String() {"©", "Copyright"}))
            ListView1.Items.Add(New ListViewItem(New String() {"®", "Eingetragene Marke"}))
            ListView1.Items.Add(New ListViewItem(New String() {"™", "Trademark"}))
            ListView1.Items.Add(New ListViewItem(New String() {"§", "Paragraph"}))
            ListView1.Items.Add(New ListViewItem(New String() {"...", "Auslassungspunkte"}))
            ListView1.Items.Add(New ListViewItem(New String() {"./.", "Gegen"}))
            ListView1.Items.Add(New ListViewItem(New String() {"*", "Geboren"}))
            ListView1.Items.Add(New ListViewItem(New String() {"†", "Gestorben"}))
            ListView1.Items.Add(New ListViewItem(New String() {"`", "Einfaches öffnendes Anführungszeichen"}))
            ListView1.Items.Add(New ListViewItem(New String() {"´", "Einfaches schließendes Anführungszeichen"}))
            ListView1.Items.Add(New ListViewItem(New String() {"„", "Öffnendes Anführungszeichen"}))
            ListView1.Items.Add(New ListViewItem(New String() {Chr(147), "Öffnendes britisches Anführungszeichen"}))
            ListView1.Items.Add(New ListViewItem(New String() {Chr(148), "Schließendes Anführungszeichen"}))
        End If

        ' The German caption and button texts come from the designer, so only English overrides
        ' them.
        If Form3.lang.Text = "1" Then
            MyBase.Text = "Insert Special Character"
            Button2.Text = "Cancel"
        End If

        ' The name column is raised to at least 60 percent of the list width; for a 400 pixel list
        ' it is set to 240 if it is narrower.
        If ColumnHeader2.Width < ListView1.Width * 0.6 Then
            ColumnHeader2.Width = Fix(ListView1.Width * 0.6)
        End If

        Timer1.Enabled = True

    End Sub
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        Button1_Click(Me, e)

    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling first makes the timer fire once per initForm call.
        Timer1.Enabled = False
        ListView1.Focus()

    End Sub

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' With a 400 pixel list and a 20 pixel scrollbar measure, hOc is 370, giving column widths
        ' Fix(85.45) = 85 and Fix(284.6) = 284.
        Dim hOc As Double = ListView1.Width - Fix(Form3.vscrollWidthMeasure.Width * 1.5)
        ListView1.Columns(0).Width = Fix(hOc / 4.33)
        ListView1.Columns(1).Width = Fix(hOc / 1.3)

        ' The stored size defaults to 8 when absent, and every value of 9 or more maps to 9
        ' points.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListView1.Font = New Font(ListView1.Font.Name, 9)
        Else
            ListView1.Font = New Font(ListView1.Font.Name, 8)
        End If

        If Form60.isOn.Text = "1" Then BackColor = Form60.BackColor
    End Sub

End Class
