' Loads a delimited text file into DataGridView1 and runs the editor window's search, replace and
' go-to panel, its colour scheme, its toolbar icon sizes and three view toggles. loadCSV reads the
' file twice: the first pass picks the delimiter and the column count, and the second fills the
' rows. It then sets the title and fonts and calls convertToCSV. loadDesign combines colours from
' the stored settings with the eye-friendly palette and the Form60 state, runs its design-name
' part only on the first call through loadDesignDone, and calls resizeSyms to fit the icons to
' ToolStrip1. Suchen, Ersetzen and GeheZu open one panel on different tabs and, like
' TabControl1_SelectedIndexChanged, choose the Accept and Cancel buttons for the tab shown, while
' the toggles store their state in the settings and redraw through Resizing, updateStatus or
' syntaxHervorhebung.
Option Explicit On
Option Strict Off

Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Partial Public Class Form2
    Inherits Form

    ''' <summary>
    ''' Fills DataGridView1 from the file dn, with one grid row per non-empty line and one column
    ''' per field, and then makes the grid the visible view.
    ''' </summary>
    Public Sub loadCSV(ByVal dn As String)
        ' Any failing statement is skipped. Only the failures of FileOpen and of the second pass's
        ' LineInput are checked through Err, and they lead to the error message at the end.
        On Error Resume Next
        '---------------------------------------Check ersten Zeile---------------------------------
        Dim Marker As Integer = 0
        Dim spalten As Integer = 0
        Dim trennen As String
        Dim zeile As Integer, trennInd As Integer
        Dim zeileZ As Integer
        ' The columns are cleared first, so columns from an earlier file don't stay behind when
        ' the new file has fewer fields.
        DataGridView1.Columns.Clear()
        spalten = 0
        ' A comma is the delimiter unless the first line proves otherwise.
        trennen = ","
        ' zeile = 1 means the first line hasn't been read yet, so the delimiter check runs once.
        zeile = 1

        Err.Clear()
        ' Both passes use file number 1, so it must be closed before the second pass opens it
        ' again.
        FileOpen(1, dn, OpenMode.Input)
        ' If the file can't be opened, the jump skips every grid and title step and only shows the
        ' message.
        If Err.Number <> 0 Then
            Marker = 1
            GoTo 40
        End If
        Dim ausText$
        Dim ausgabe As String = ""
        Dim i As Integer, k As Integer
        ' 1 inside a quoted field, whose delimiters are text.
        Dim zitat As Integer = 0
        ' The first pass only counts fields, so the grid has enough columns before any row is
        ' filled.
        While Not EOF(1)
            spalten = 0

            ausText = LineInput(1)
            If zeile = 1 Then
                zeile = 0
                ' Each character of the first line is checked. Any ';' in it, even one inside
                ' quotes, makes ';' the delimiter for the whole file: "a,b;c" gives ';', while
                ' "a,b" keeps ','.
                For trennInd = 1 To Len(ausText)
                    Select Case Strings.Right(Strings.Left(ausText, trennInd), 1)
                        Case ";"
                            trennen = ";"
                    End Select
                Next
            End If
            ' A line that doesn't end in the delimiter gets one, so its last field is closed like
            ' the others. "a,b," and "a,b" both count 2 fields, and an empty line becomes "," and
            ' counts as 1.
            Select Case Strings.Right(ausText, 1)
                Case trennen
                Case Else
                    ausText = ausText + trennen
            End Select
            For i = 1 To Len(ausText)
                Select Case Strings.Right(Strings.Left(ausText, i), 1)
                    Case trennen
                        ' The line's last delimiter always ends the field, so an unclosed quote
                        ' runs to the end of its line.
                        If zitat = 0 Or i = Len(ausText) Then
                            spalten = spalten + 1
                            zitat = 0
                        End If
                    Case """"
                        ' The same quote rules as in the pass below.
                        If zitat = 1 And Strings.Mid(ausText, i + 1, 1) = """" Then
                            i = i + 1
                        ElseIf zitat = 1 Then
                            zitat = 0
                        ElseIf i = 1 OrElse Strings.Mid(ausText, i - 1, 1) = trennen Then
                            zitat = 1
                        End If
                End Select
            Next
            ' The column count only grows, so it ends at the largest field count of any line. For
            ' lines of 2, 4 and 3 fields the grid gets 4 columns.
            If spalten > DataGridView1.ColumnCount Then
                DataGridView1.ColumnCount = spalten
            End If
            For i = 0 To spalten - 1
                ' The headers are the numbers 1, 2, 3 and so on. Str puts a leading space before a
                ' positive number, which Trim removes.
                DataGridView1.Columns(i).Name = Trim(Str(i + 1))
                DataGridView1.Columns(i).Width = Form3.dpiMeasure.Width
            Next
        End While
        FileClose(1)
        '----------------------------------Dateiinhalt auswerten---------------------------------
        zeileZ = 0
        ' The second pass reads the file again from its start, now with the known delimiter.
        FileOpen(1, dn, OpenMode.Input)
        While Not EOF(1)
            spalten = 0
            Err.Clear()
            ausText = LineInput(1)
            ' A read error only sets Marker; the loop goes on and the message appears after
            ' loading.
            If Err.Number > 0 Then
                Marker = 1
            End If
            ' Empty lines add no row, so zeileZ counts only the non-empty lines.
            If ausText = "" Then
            Else
                Select Case Strings.Right(ausText, 1)
                    Case trennen
                    Case Else
                        ausText = ausText + trennen
                End Select


                ' The new row is filled through zeileZ, which is advanced once the line is done.
                DataGridView1.Rows.Add()
                ' Worked example with the delimiter ';' and the line a;"b;c";"d""e", which becomes
                ' a;"b;c";"d""e"; after a delimiter is added. Cell 0 gets a. The quote after ';'
                ' opens a field, so b;c keeps its ';' and goes to cell 1. In "d""e" the doubled
                ' quote adds one quote, so cell 2 gets d"e.
                For i = 1 To Len(ausText)
                    Select Case Strings.Right(Strings.Left(ausText, i), 1)
                        Case trennen
                            ' Inside quotes a delimiter is text, except the line's final
                            ' delimiter, which always ends the field.
                            If zitat = 1 And i < Len(ausText) Then
                                ausgabe = ausgabe & trennen
                            Else
                                ' Each delimiter outside a quoted field writes the collected text
                                ' into the current column. Because every line now ends in a
                                ' delimiter, ausgabe is always empty again when the next line starts.
                                DataGridView1.CurrentCell = DataGridView1.Item(spalten, zeileZ)
                                DataGridView1.CurrentCell.Value = ausgabe
                                ausgabe = ""
                                spalten = spalten + 1
                                zitat = 0
                            End If
                        Case """"
                            ' A quote opens a quoted field only at the field's start. Inside it ""
                            ' stands for one quote, and a single quote closes it.
                            If zitat = 1 And Strings.Mid(ausText, i + 1, 1) = """" Then
                                ausgabe = ausgabe & """"
                                ' The loop variable is advanced past the second quote of the pair,
                                ' so that quote isn't read again as one that closes the field.
                                i = i + 1
                            ElseIf zitat = 1 Then
                                zitat = 0
                            ElseIf i = 1 OrElse Strings.Mid(ausText, i - 1, 1) = trennen Then
                                zitat = 1
                            Else
                                ' A quote inside an unquoted field is kept as text: ab"c stays
                                ' ab"c.
                                ausgabe = ausgabe & """"
                            End If
                        Case Else
                            ' Strings.Right(Strings.Left(ausText, i), 1) is the i-th character of
                            ' the line.
                            ausgabe = ausgabe & Strings.Right(Strings.Left(ausText, i), 1)
                    End Select
20:
                Next
                ' The grid grows here too if this line counts more fields than there are columns.
                If spalten > DataGridView1.ColumnCount Then
                    DataGridView1.ColumnCount = spalten
                End If
                For k = 0 To spalten - 1
                    DataGridView1.Columns(k).Name = Trim(Str(k + 1))
                    DataGridView1.Columns(k).Width = Form3.dpiMeasure.Width
                Next
                zeileZ = zeileZ + 1
            End If
            '-------------------------------------------------------------------------------------
30:
        End While
        FileClose(1)

        ' Selecting the top-left cell needs at least one row and one column; for an empty file the
        ' error is skipped.
        DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
        DataGridView1.Visible = True
        DataGridView1.BringToFront()
        ' dateiName keeps the full path, and the title shows only the name that Dir returns for
        ' it.
        dateiName = dn
        ' The language flag "1" picks English captions, anything else German ones. The attributes
        ' passed to Dir let hidden, system and read-only files still yield their name.
        If Form3.lang.Text = "1" Then
            If isViewOnly = 1 Then
                Me.Text = Dir(dateiName, FileAttribute.Normal + _
                    FileAttribute.System + _
                    FileAttribute.ReadOnly + FileAttribute.Hidden) & " – View"
            Else
                Me.Text = Dir(dateiName, FileAttribute.Normal + _
                    FileAttribute.System + _
                    FileAttribute.ReadOnly + FileAttribute.Hidden) & " – Edit"
            End If
        Else
            If isViewOnly = 1 Then
                Me.Text = Dir(dateiName, FileAttribute.Normal + _
                    FileAttribute.System + _
                    FileAttribute.ReadOnly + FileAttribute.Hidden) & " – Betrachten"
            Else
                Me.Text = Dir(dateiName, FileAttribute.Normal + _
                    FileAttribute.System + _
                    FileAttribute.ReadOnly + FileAttribute.Hidden) & " – Bearbeiten"
            End If
        End If
        ' The text box and the grid take the font size of this menu item and keep their own font
        ' names.
        RichTextBox1.Font = New Font(RichTextBox1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size)
        DataGridView1.Font = New Font(DataGridView1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size)
        convertToCSV()
        ' Delete is bound to this menu item once the grid is loaded.
        LöschenToolStripMenuItem1.ShortcutKeys = Keys.Delete
40:     If Marker = 1 Then
            ' Reached by the jump after a failed FileOpen or by falling through after loading. The
            ' message appears only when Marker is 1.
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred while reading the file.", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("Beim Lesen der Datei trat ein Fehler auf.", MsgBoxStyle.Critical, "Fehler")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the search tab (index 0) of the find panel and makes Button1 and Button2 its Enter and
    ''' Escape buttons.
    ''' </summary>
    Public Sub Suchen()
        On Error Resume Next

        hideMenus()
        Panel2.BringToFront()
        ' Panel1 is brought to the front last, so it ends up above Panel2.
        Panel1.BringToFront()
        Panel2.Visible = True
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        Me.CancelButton = Button2
        Me.AcceptButton = Button1
        TextBox1.Focus()
        Timer1.Enabled = False
        ' Switching Timer1 off and on again restarts its interval from zero.
        Timer1.Enabled = True

    End Sub
    Public Sub Ersetzen()
        On Error Resume Next

        ' In view-only or CSV mode there is no replace, so the call does nothing.
        If isViewOnly = 1 Or isCSV = 1 Then
            Exit Sub
        End If
        hideMenus()
        Panel2.BringToFront()
        Panel1.BringToFront()
        Panel2.Visible = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        Me.CancelButton = Button8
        Me.AcceptButton = Button9
        TextBox2.Focus()
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub
    Public Sub GeheZu()
        On Error Resume Next

        hideMenus()
        Panel2.BringToFront()
        Panel1.BringToFront()
        Panel2.Visible = True
        ' In view-only or CSV mode the go-to tab has index 1, otherwise 2, the same mapping that
        ' TabControl1_SelectedIndexChanged uses.
        If isViewOnly = 1 Or isCSV = 1 Then
            TabControl1.SelectedTab = TabControl1.TabPages(1)
        Else
            TabControl1.SelectedTab = TabControl1.TabPages(2)
        End If
        Me.CancelButton = Button5
        Me.AcceptButton = Button6
        TextBox4.Focus()

        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Applies the window's colours: stored colour sets, then the eye-friendly palette, then on the
    ''' first call only the icon choices for the chosen design, and on every call the Form60
    ''' overrides.
    ''' </summary>
    Public Sub loadDesign()
        On Error Resume Next
        ' Each colour channel is read as a string from the "Settings" section, with 38, 38, 42 as
        ' the default set. With Option Strict Off the strings are converted when they reach
        ' Color.FromArgb; a value outside 0–255 makes FromArgb throw, and that statement is then
        ' skipped, so the control keeps its colour.
        Dim bgR As String = GetSetting("Operation Center x64 Platform", _
       "Settings", "gui_colorR", 38)
        Dim bgG As String = GetSetting("Operation Center x64 Platform", _
        "Settings", "gui_colorG", 38)
        Dim bgB As String = GetSetting("Operation Center x64 Platform", _
        "Settings", "gui_colorB", 42)

        ' The set with the suffix 0 colours Form3.lineCol, which Line1 copies.
        Dim cols0 As String = GetSetting("Operation Center x64 Platform", _
        "Settings", "gui_colorR0", 38)
        Dim colg0 As String = GetSetting("Operation Center x64 Platform", _
        "Settings", "gui_colorG0", 38)
        Dim colb0 As String = GetSetting("Operation Center x64 Platform", _
       "Settings", "gui_colorB0", 42)

        Dim bg2R As String = GetSetting("Operation Center x64 Platform", _
        "Settings", "gui_colorR2", 38)
        Dim bg2G As String = GetSetting("Operation Center x64 Platform", _
        "Settings", "gui_colorG2", 38)
        Dim bg2B As String = GetSetting("Operation Center x64 Platform", _
        "Settings", "gui_colorB2", 42)

        Dim bg3R As String = GetSetting("Operation Center x64 Platform", _
       "Settings", "gui_colorR3", 38)
        Dim bg3G As String = GetSetting("Operation Center x64 Platform", _
        "Settings", "gui_colorG3", 38)
        Dim bg3B As String = GetSetting("Operation Center x64 Platform", _
       "Settings", "gui_colorB3", 42)

        Dim bg4R As String = GetSetting("Operation Center x64 Platform", _
       "Settings", "gui_colorR4", 38)
        Dim bg4G As String = GetSetting("Operation Center x64 Platform", _
        "Settings", "gui_colorG4", 38)
        Dim bg4B As String = GetSetting("Operation Center x64 Platform", _
       "Settings", "gui_colorB4", 42)
        'latte
        If AugenschonendeFarbpaletteToolStripMenuItem.Checked = True Then
            ' The eye-friendly palette replaces every stored set with 211, 216, 197.
            bgR = 211
            bgG = 216
            bgB = 197
            bg2R = 211
            bg2G = 216
            bg2B = 197
            bg3R = 211
            bg3G = 216
            bg3B = 197
            bg4R = 211
            bg4G = 216
            bg4B = 197
            cols0 = 211
            colg0 = 216
            colb0 = 197

            If Form60.isOn.Text = "1" Then
                ' With Form60 on, the third set gets 51, 46, 41 instead, which reaches backCol3,
                ' Nav and ToolStrip1 below.
                bg3R = 51
                bg3G = 46
                bg3B = 41

            End If
            ' The text area, panel and grid get a light tint here, or plain white when the palette
            ' is off.
            Panel1.BackColor = Color.FromArgb(243, 248, 227)
            RichTextBox1.BackColor = Color.FromArgb(243, 248, 227)
            DataGridView1.BackColor = Color.FromArgb(243, 248, 227)

            SeitenbreiteBegrenzenToolStripMenuItem.ForeColor = Color.Black
            StatusanzeigeToolStripButton.ForeColor = Color.Black
            SyntaxHervorhebungToolStripButton.ForeColor = Color.Black
            ' Black text and the inverted icons go with the light palette. resizeSyms is called
            ' because the images were just replaced.
            ToolStripButton11.ForeColor = Color.Black
            ToolStripButton15.ForeColor = Color.Black
            ToolStripButton15.Image = Form3.Layout_inv.Image
            ToolStripButton2.Image = Form3.icon0_inv.Image
            ToolStripButton20.Image = Form3.icon2_inv.Image
            ToolStripButton3.Image = Form3.deleteDark.Image
            resizeSyms()
        Else
            Panel1.BackColor = Color.White
            RichTextBox1.BackColor = Color.White
            DataGridView1.BackColor = Color.White
        End If
        ' The colours are held on Form3's backCol1–3 and lineCol, and Line1, Nav and ToolStrip1
        ' copy them from there.
        Form3.backCol1.BackColor = Color.FromArgb(bgR, bgG, bgB)
        Form3.backCol2.BackColor = Color.FromArgb(bg2R, bg2G, bg2B)
        Form3.backCol3.BackColor = Color.FromArgb(bg3R, bg3G, bg3B)
        MenuStrip1.BackColor = Color.FromArgb(bg4R, bg4G, bg4B)
        Form3.lineCol.BackColor = Color.FromArgb(cols0, colg0, colb0)
        Line1.BackColor = Form3.lineCol.BackColor
        Nav.BackColor = Form3.backCol3.BackColor

        ' These menus, bars and labels get a fixed light grey whatever the stored colours are.
        ViewMenu.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip1.BackColor = Form3.backCol3.BackColor
        ToolStrip6.BackColor = Color.FromArgb(249, 249, 249)
        Abstand_unten.BackColor = RichTextBox1.BackColor
        professionalBar.BackColor = MenuStrip1.BackColor
        ToolStrip2.BackColor = Color.FromArgb(249, 249, 249)
        ToolStripLabel2.BackColor = Color.FromArgb(249, 249, 249)
        ToolStripLabel3.BackColor = Color.FromArgb(249, 249, 249)
        PictureBox9.BackColor = Color.FromArgb(249, 249, 249)
        Line1.Height = Form3.lineMeasure.Height
        Line3.Width = 1

        ' The design-name part runs only on the first call; later calls go straight to the Form60
        ' step.
        If loadDesignDone = 1 Then GoTo 20
        ' The design name is read once per comparison, with "Dunkelgrau" as the default. The four
        ' light designs get black text and the inverted icons; every other design gets white text
        ' on ToolStripButton15.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Or _
            GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Or _
            GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or _
            GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" _
            Then
            SeitenbreiteBegrenzenToolStripMenuItem.ForeColor = Color.Black
            StatusanzeigeToolStripButton.ForeColor = Color.Black
            SyntaxHervorhebungToolStripButton.ForeColor = Color.Black
            ToolStripButton11.ForeColor = Color.Black
            ToolStripButton15.ForeColor = Color.Black
            ToolStripButton15.Image = Form3.Layout_inv.Image
            ToolStripButton2.Image = Form3.icon0_inv.Image
            ToolStripButton20.Image = Form3.icon2_inv.Image
        Else
            ToolStripButton15.ForeColor = Color.White
        End If
        ' The design "Blau" uses the deleteHeller image for ToolStripButton3; every other design
        ' uses deleteNorm.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            ToolStripButton3.Image = Form3.deleteHeller.Image
        Else
            ToolStripButton3.Image = Form3.deleteNorm.Image
        End If
        ' The icons are rescaled after the images are swapped, so the new images fit the toolbar.
        resizeSyms()

        '#############################################################################

20:
        ' Runs on every call. With Form60 on, its background colour replaces the colours set
        ' above, and the text and link colours are lightened to match.
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            Panel1.BackColor = Form60.BackColor
            MenuStrip1.BackColor = Form60.BackColor
            RichTextBox1.BackColor = Form60.BackColor
            ViewMenu.BackColor = Form60.BackColor
            Abstand_unten.BackColor = Form60.BackColor
            ToolStrip6.BackColor = Form60.BackColor
            ToolStrip2.BackColor = Form60.BackColor
            ToolStripLabel2.BackColor = Form60.BackColor
            ToolStripLabel3.BackColor = Form60.BackColor
            PictureBox9.BackColor = Form60.BackColor

            StatusanzeigeToolStripButton.ForeColor = Color.White
            StatusanzeigeToolStripMenuItem.ForeColor = Color.White
            SyntaxHervorhebungToolStripButton.ForeColor = Color.White
            ProfessionelleBearbeitungToolStripMenuItem.ForeColor = Color.White
            ToolStripLabel2.ForeColor = Color.White
            ToolStripLabel3.ForeColor = Color.White
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
        Else
            PictureBox9.Image = Form3.wpanelSym2.Image
        End If
        ' Marks the one-time design step as done for later calls.
        loadDesignDone = 1

    End Sub

    ''' <summary>
    ''' Scales six toolbar icons to 53% of ToolStrip1's height and keeps each image's aspect ratio.
    ''' Example: with a height of 40, an icon is Fix(21.2) = 21 pixels high; a 32×32 image becomes
    ''' 21×21, and a 64×32 image becomes Fix(42.4) = 42 pixels wide by 21 high.
    ''' </summary>
    Public Sub resizeSyms()
        On Error Resume Next
        Dim bZ0 As Integer
        Dim diff As Object

        bZ0 = ToolStrip1.Height
        ' diff is width divided by height, so multiplying the target height by it keeps the
        ' proportions.
        diff = ToolStripButton1.Image.Width / ToolStripButton1.Image.Height
        ToolStripButton1.Image = New Bitmap(ToolStripButton1.Image, Fix(bZ0 * 0.53 * diff), Fix(bZ0 * 0.53))

        diff = ToolStripButton2.Image.Width / ToolStripButton2.Image.Height
        ToolStripButton2.Image = New Bitmap(ToolStripButton2.Image, Fix(bZ0 * 0.53 * diff), Fix(bZ0 * 0.53))

        diff = ToolStripButton3.Image.Width / ToolStripButton3.Image.Height
        ToolStripButton3.Image = New Bitmap(ToolStripButton3.Image, Fix(bZ0 * 0.53 * diff), Fix(bZ0 * 0.53))

        diff = ToolStripButton4.Image.Width / ToolStripButton4.Image.Height
        ToolStripButton4.Image = New Bitmap(ToolStripButton4.Image, Fix(bZ0 * 0.53 * diff), Fix(bZ0 * 0.53))

        diff = ToolStripButton15.Image.Width / ToolStripButton15.Image.Height
        ToolStripButton15.Image = New Bitmap(ToolStripButton15.Image, Fix(bZ0 * 0.53 * diff), Fix(bZ0 * 0.53))

        diff = ToolStripButton20.Image.Width / ToolStripButton20.Image.Height
        ToolStripButton20.Image = New Bitmap(ToolStripButton20.Image, Fix(bZ0 * 0.53 * diff), Fix(bZ0 * 0.53))
    End Sub


    '##############################################################################
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Sets the Enter and Escape buttons and the focused box for the tab just chosen. Index 1
        ' is go-to in view-only or CSV mode and replace otherwise, and index 2 is go-to.
        On Error Resume Next
        If TabControl1.SelectedIndex = 0 Then
            Me.CancelButton = Button2
            Me.AcceptButton = Button1
            TextBox1.Focus()
        End If
        If isViewOnly = 1 Or isCSV = 1 Then
            ' _____________Betrachten_______________
            If TabControl1.SelectedIndex = 1 Then
                Me.CancelButton = Button5
                Me.AcceptButton = Button6
                TextBox4.Focus()
            End If
        Else
            '_____________Bearbeiten______________
            If TabControl1.SelectedIndex = 1 Then
                Me.CancelButton = Button8
                Me.AcceptButton = Button9
                TextBox2.Focus()
            End If
            If TabControl1.SelectedIndex = 2 Then
                Me.CancelButton = Button5
                Me.AcceptButton = Button6
                TextBox4.Focus()
            End If
        End If
    End Sub


    'ViewED___________________________________________________________________
    Private Sub SeitenbreiteBegrenzenToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles SeitenbreiteBegrenzenToolStripMenuItem.Click
        On Error Resume Next

        ViewMenu.Visible = False
        ' A missing setting counts as 1, so the first click switches page-width limiting off.
        ' Resizing then lays out the text area again with the new state.
        If GetSetting("Operation Center x64 Platform", _
       "Settings", "Editor_Seitenbreite_begrenzen", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", _
           "Settings", "Editor_Seitenbreite_begrenzen", 0)
            SeitenbreiteBegrenzenToolStripMenuItem.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", _
           "Settings", "Editor_Seitenbreite_begrenzen", 1)
            SeitenbreiteBegrenzenToolStripMenuItem.Checked = True
        End If
        Resizing()
        RichTextBox1.Focus()
    End Sub


    Private Sub StatusanzeigeToolStripButton_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles StatusanzeigeToolStripButton.Click
        On Error Resume Next

        ViewMenu.Visible = False
        ' A missing setting counts as 1, so the first click turns the status line off.
        If GetSetting("Operation Center x64 Platform", _
       "Settings", "Editor_Statusanzeige", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", _
           "Settings", "Editor_Statusanzeige", 0)
            StatusanzeigeToolStripButton.Checked = False
            statusLabel.Visible = False
        Else
            SaveSetting("Operation Center x64 Platform", _
           "Settings", "Editor_Statusanzeige", 1)
            StatusanzeigeToolStripButton.Checked = True
            statusLabel.Visible = True
        End If
        Resizing()
        updateStatus()
    End Sub

    ''' <summary>
    ''' Switches syntax highlighting, which is off when the setting is missing, and stores the new
    ''' state.
    ''' </summary>
    Private Sub SyntaxHervorhebungToolStripButton_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles SyntaxHervorhebungToolStripButton.Click
        On Error Resume Next

        ViewMenu.Visible = False
        ' changed is restored at the end, so recolouring the text doesn't alter its value.
        Dim changedAlt = changed
        If GetSetting("Operation Center x64 Platform", _
       "Settings", "Editor_Syntaxhervorhebung", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", _
           "Settings", "Editor_Syntaxhervorhebung", 0)
            SyntaxHervorhebungToolStripButton.Checked = False
            ' Only plain text is coloured, so its colours are cleared again.
            If isRichtext = 0 And isCSV = 0 Then
                RichTextBox1.SelectAll()
                RichTextBox1.SelectionColor = RichTextBox1.ForeColor
                ' After SelectAll the selection starts at 0, so a length of 0 leaves only the
                ' caret at the start of the text.
                RichTextBox1.SelectionLength = 0
            End If
        Else
            SaveSetting("Operation Center x64 Platform", _
           "Settings", "Editor_Syntaxhervorhebung", 1)
            SyntaxHervorhebungToolStripButton.Checked = True
            noSyntaxUpdateNeeded = 0
            ' Turning highlighting on colours the text at once through syntaxHervorhebung.
            syntaxHervorhebung()
        End If
        changed = changedAlt
        RichTextBox1.Focus()
    End Sub

End Class
