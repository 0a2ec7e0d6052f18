' Builds the image-editing window and applies the chosen filter. Me_Load fills the filter list in
' the language given by Form1.lang, colours and sizes controls from saved settings, restores the
' window bounds, and starts two timers. Clicking Apply runs JetztAnwenden, which calls ApplyFilter
' and copies PictureBox1's image into the two other picture boxes. It then resets both sliders,
' hides the Apply and Cancel buttons, and sets Changes. The untyped fields are form-wide flags
' that these routines set; Vorschau is cleared before each apply, and lastFontArt records which
' font size was chosen.
Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    Dim BlockThisTime
    Dim Changes
    Dim FilterSelected As String
    Dim lastFontArt
    Dim Vorschau

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any failing statement below, such as a stored colour that is not a number or lies
        ' outside 0 to 255, is skipped and loading carries on with the next one.
        On Error Resume Next

        Me.Icon = My.Forms.Form1.Icon

        Me.ListBox1.Items.Clear()
        ' The two lists are not in the same order: at positions 4 and 5, English has colour
        ' correction then invert, while German has invert then colour correction.
        If My.Forms.Form1.lang.Text = "1" Then
            Me.ListBox1.Items.Add("Old photo")
            Me.ListBox1.Items.Add("Reduce number of colors")
            Me.ListBox1.Items.Add("Change colors")
            Me.ListBox1.Items.Add("Change colors (variation 2)")
            Me.ListBox1.Items.Add("Color correction...")
            Me.ListBox1.Items.Add("Invert colors")
            Me.ListBox1.Items.Add("Greyscale")
            Me.ListBox1.Items.Add("Greyscale (cold)")
            Me.ListBox1.Items.Add("Greyscale (yellowed)")
            Me.ListBox1.Items.Add("Change channels (green and blue)")
            Me.ListBox1.Items.Add("Change channels (red and blue)")
            Me.ListBox1.Items.Add("Change channels (red and green)")
            Me.ListBox1.Items.Add("Increase contrast")
            Me.ListBox1.Items.Add("Increase contrast (only dark areas)")
        Else
            Me.ListBox1.Items.Add("Altes Foto")
            Me.ListBox1.Items.Add("Farbanzahl reduzieren")
            Me.ListBox1.Items.Add("Farben tauschen")
            Me.ListBox1.Items.Add("Farben tauschen (Variante 2)")
            Me.ListBox1.Items.Add("Farben umkehren")
            Me.ListBox1.Items.Add("Farbkorrektur...")
            Me.ListBox1.Items.Add("Graustufen")
            Me.ListBox1.Items.Add("Graustufen (kalt)")
            Me.ListBox1.Items.Add("Graustufen (vergilbt)")
            Me.ListBox1.Items.Add("Kanäle tauschen (grün und blau)")
            Me.ListBox1.Items.Add("Kanäle tauschen (rot und blau)")
            Me.ListBox1.Items.Add("Kanäle tauschen (rot und grün)")
            Me.ListBox1.Items.Add("Kontrast erhöhen")
            Me.ListBox1.Items.Add("Kontrast erhöhen (nur dunkle Bereiche)")
        End If


        Dim DesRf As String
        Dim DesGf As String
        Dim DesBf As String
        Dim DesHintergrundColorR As String
        Dim DesHintergrundColorG As String
        Dim DesHintergrundColorB As String
        ' GetSetting returns strings, which Color.FromArgb converts to numbers. Colour set 0
        ' paints the separator lines and colour set 3 paints the background, each defaulting to
        ' 40, 36, 36.
        DesRf = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 40)
        DesGf = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 36)
        DesBf = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 36)
        DesHintergrundColorR = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 40)
        DesHintergrundColorG = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 36)
        DesHintergrundColorB = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 36)

        Panel1.BackColor = Color.FromArgb(DesHintergrundColorR, DesHintergrundColorG, DesHintergrundColorB)
        Panel11.BackColor = Color.FromArgb(DesHintergrundColorR, DesHintergrundColorG, DesHintergrundColorB)

        Me.ListBox1.BackColor = Color.FromArgb(DesHintergrundColorR, DesHintergrundColorG, DesHintergrundColorB)

        ' The designs Dunkelgrau, Blau and Schwarz have dark backgrounds, so their labels and list
        ' text turn white. Any other design keeps its text colours and gets blue links instead.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            Me.Label1.ForeColor = Color.White : Me.Label2.ForeColor = Color.White : Me.Label5.ForeColor = Color.White : Me.Label6.ForeColor = Color.White : Me.Label7.ForeColor = Color.White : Me.Label9.ForeColor = Color.White : Me.ListBox1.ForeColor = Color.White
        Else
            Me.LinkLabel1.ActiveLinkColor = Color.FromArgb(0, 52, 216)
            Me.LinkLabel4.ActiveLinkColor = Color.FromArgb(0, 52, 216)
            Me.LinkLabel1.LinkColor = Color.FromArgb(0, 52, 216)
            Me.LinkLabel4.LinkColor = Color.FromArgb(0, 52, 216)
            Me.LinkLabel1.VisitedLinkColor = Color.FromArgb(0, 52, 216)
            Me.LinkLabel4.VisitedLinkColor = Color.FromArgb(0, 52, 216)
        End If

        Panel1.BackColor = Color.FromArgb(DesHintergrundColorR, DesHintergrundColorG, DesHintergrundColorB)
        Panel11.BackColor = Color.FromArgb(DesHintergrundColorR, DesHintergrundColorG, DesHintergrundColorB)

        Line1.BackColor = Color.FromArgb(DesRf, DesGf, DesBf)
        Line2.BackColor = Color.FromArgb(DesRf, DesGf, DesBf)
        Line3.BackColor = Color.FromArgb(DesRf, DesGf, DesBf)
        Line4.BackColor = Color.FromArgb(DesRf, DesGf, DesBf)
        Line5.BackColor = Color.FromArgb(DesRf, DesGf, DesBf)

        Line4.BackColor = Color.FromArgb(DesRf, DesGf, DesBf)

        Line1.Height = 1
        Line2.Height = 1
        Line3.Height = 1
        Line4.Width = 1
        Line5.Height = 1


        ' The tooltip is created only inside this routine; SetToolTip ties it to Button16.
        Dim ToolTipLine As New ToolTip

        If My.Forms.Form1.lang.Text = "1" Then
            ToolTipLine.SetToolTip(Button16, "Save As")
        Else
            ToolTipLine.SetToolTip(Button16, "Speichern unter")
        End If

        ' Only English replaces the control texts. For any other language value, the texts already
        ' on the controls stay.
        If My.Forms.Form1.lang.Text = "1" Then
            Me.LinkLabel1.Text = "Correction Stamp"
            Me.LinkLabel4.Text = "Crop Image"
            Me.Label7.Text = "Preview"
            Me.Label6.Text = "This is a preview. ""Apply"" applies the change in high quality."
            Me.Label1.Text = "Brightness"
            Me.Label2.Text = "Contrast"
            Me.Label5.Text = "Rotate"
            Me.Button2.Text = "Cancel"
            Me.Button1.Text = "Apply"
            Me.Button12.Text = "Colors"
            Me.Button13.Text = "Effects"
            Me.Button11.Text = "Mirroring"
            Me.SaveFileDialog1.Title = "Save As"
            Me.InDieZwischenablageKopierenToolStripMenuItem.Text = "&Copy to Clipboard"
        End If


        ' Any saved size of 9 or more is capped at 9 point for these four controls. lastFontArt
        ' records the choice: 1 for enlarged, 0 for unchanged.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then

            Me.LinkLabel1.Font = New System.Drawing.Font(Me.LinkLabel1.Font.Name, 9)
            Me.LinkLabel4.Font = New System.Drawing.Font(Me.LinkLabel4.Font.Name, 9)
            Me.Label9.Font = New System.Drawing.Font(Me.Label9.Font.Name, 9)
            Me.ListBox1.Font = New System.Drawing.Font(Me.ListBox1.Font.Name, 9)
            Me.lastFontArt = 1


        Else

            Me.lastFontArt = 0

        End If

        'WindowState
        Dim PosXPicEdit As String
        Dim PosYPicEdit As String
        Dim PosBreitePicEdit As String
        Dim PosHoehePicEdit As String
        Dim WindowStatePicEdit As String
        ' With no saved bounds, the window is inset 3% from the working area and takes 94% of its
        ' size. For a working area 1920 wide starting at 0, the left edge is 57.6 and the width
        ' 1804.8, which become 58 and 1805 when assigned.
        PosXPicEdit = GetSetting("Operation Center x64 Platform", "Settings", "posp_left", My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width * 0.03)
        PosYPicEdit = GetSetting("Operation Center x64 Platform", "Settings", "posp_top", My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height * 0.03)
        PosBreitePicEdit = GetSetting("Operation Center x64 Platform", "Settings", "posp_width", My.Computer.Screen.WorkingArea.Width * 0.94)
        PosHoehePicEdit = GetSetting("Operation Center x64 Platform", "Settings", "posp_height", My.Computer.Screen.WorkingArea.Height * 0.94)
        ' The default of 2 is FormWindowState.Maximized, so on first use the window opens
        ' maximised over the default bounds.
        WindowStatePicEdit = GetSetting("Operation Center x64 Platform", "Settings", "posp_windowstate", 2)


        Me.Left = PosXPicEdit          ' Position der linken Fensterkante
        Me.Top = PosYPicEdit          ' Position der oberen Fensterkante
        Me.Width = PosBreitePicEdit         ' Breite
        Me.Height = PosHoehePicEdit        ' Höhe
        Me.WindowState = WindowStatePicEdit


        ' The timers start only after the position, size and state are set.
        Me.Timer3.Enabled = True
        Me.Timer4.Enabled = True


    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        On Error Resume Next


            JetztAnwenden()

    End Sub
    Sub JetztAnwenden()

        ' A failure inside ApplyFilter or updateInfo does not stop the rest. The sliders are still
        ' reset and the buttons still hidden.
        On Error Resume Next

        Vorschau = 0

        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor

        ApplyFilter()

        ' Only these two FilterSelected values call updateInfo. A quarter turn swaps the image's
        ' width and height.
        If FilterSelected = "-90°" Or FilterSelected = "90°" Then
            updateInfo()
        End If


        Me.Cursor = Cursors.Arrow
        Me.Cursor = Cursors.Arrow


        ' Both boxes get the same Image object as PictureBox1, not copies of it.
        PictureBox2.Image = PictureBox1.Image
        PictureBox3.Image = PictureBox1.Image


        ' BlockThisTime becomes 1 only when both sliders are off zero, for example brightness 10
        ' and contrast -5. If either slider is at 0, the flag keeps its earlier value.
        If TrackBar1.Value = 0 Or TrackBar2.Value = 0 Then
        Else
            BlockThisTime = 1
        End If

        ' da aktuelles Bild in das PictureBox-Steuerelement geladen wurde schon mal die Trackbars zurücksetzen...
        TrackBar1.Value = 0
        TrackBar2.Value = 0
        ' After applying, Apply and Cancel are hidden and Panel1 is disabled. Changes = 1 marks
        ' that the picture now differs from what was loaded.
        Button1.Visible = 0
        Button2.Visible = 0
        Button1.BackColor = Color.Transparent
        Me.Panel1.Enabled = 0
        Changes = 1


    End Sub


End Class
