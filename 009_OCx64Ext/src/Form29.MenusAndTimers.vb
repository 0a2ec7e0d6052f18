' Event handlers for a form that shows an image and offers effects from a list. LinkLabel1 opens
' Form35 as a themed modal preview, and the three category buttons fill ListBox1 with effect names
' in English or German. Several timers are one-shot: each disables itself before it moves focus or
' calls a button handler, which runs that action after the current event has finished. TrackBar2
' and Timer1 share the BlockThisTime flag, and Timer4 uses lastFontArt to remember the font size
' it last applied. Every handler uses On Error Resume Next, so a failing statement is skipped and
' the next one runs.
Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    Private Sub LinkLabel1_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left-button click opens the preview.
        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim strB0, strG0, strR0, strB3, strG3, strR3 As String

            ' Positioning
            Form35.Left = My.Computer.Screen.WorkingArea.Left + (My.Computer.Screen.WorkingArea.Width * 0.05)
            Form35.Top = My.Computer.Screen.WorkingArea.Top + (My.Computer.Screen.WorkingArea.Height * 0.05)
            Form35.Width = My.Computer.Screen.WorkingArea.Width * 0.9
            Form35.Height = My.Computer.Screen.WorkingArea.Height * 0.9

            Form35.PictureBox1.Image = PictureBox2.Image
            Form35.PictureBox1.Width = PictureBox1.Image.Width
            Form35.PictureBox1.Height = PictureBox1.Image.Height

            ' Theme colours are read from the stored application settings as decimal strings. Both
            ' colour sets default to R 40, G 36, B 36.
            strB0 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", CStr(CInt(&H24))) 'theme
            strG0 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", CStr(CInt(&H24))) 'theme
            strR0 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", CStr(CInt(&H28))) 'theme

            strB3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", CStr(CInt(&H24))) 'theme
            strG3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", CStr(CInt(&H24))) 'theme
            strR3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", CStr(CInt(&H28))) 'theme


            ' Panel7 is assigned here and again below, so it ends with the set-0 colour. If a
            ' stored value is not numeric, CInt fails, that assignment is skipped, and the control
            ' keeps its previous colour.
            Form35.Panel1.BackColor = Color.FromArgb(CInt(strR3), CInt(strG3), CInt(strB3))
            Form35.Panel2.BackColor = Color.FromArgb(CInt(strR3), CInt(strG3), CInt(strB3))
            Form35.Panel7.BackColor = Color.FromArgb(CInt(strR3), CInt(strG3), CInt(strB3))
            Form35.TrackBar1.BackColor = Color.FromArgb(CInt(strR3), CInt(strG3), CInt(strB3))

            Form35.Panel6.BackColor = Color.FromArgb(CInt(strR0), CInt(strG0), CInt(strB0))
            Form35.Panel7.BackColor = Color.FromArgb(CInt(strR0), CInt(strG0), CInt(strB0))

            ' Resizing and initForm run before ShowDialog, which blocks until Form35 closes.
            Form35.Resizing()
            Form35.initForm()
            Form35.ShowDialog()
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' Starts ochelp.exe from the application folder with the argument 19. The path is quoted
        ' so that folders containing spaces still work. Because Wait is False, Shell returns at
        ' once and the cursor is reset immediately.
        Shell("""" + My.Application.Info.DirectoryPath + "\ochelp.exe"" 19", AppWinStyle.NormalFocus, False)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next

        ' While Button2 is visible and enabled, Button3 performs Button2's action instead of
        ' closing the form. Because And is not short-circuiting, both conditions are always
        ' evaluated.
        If Button2.Visible = True And _
           Button2.Enabled = True Then
            Button2_Click(Me, e)
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Disabled first so the timer acts only once per start.
        Timer3.Enabled = False
        focusPanel.Focus()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        On Error Resume Next
        Speichern()
    End Sub

    Private Sub TrackBar2_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar2.ValueChanged
        On Error Resume Next
        ' Debounce: each change stops Timer1 and starts it again, so Timer1 ticks only after the
        ' slider has stayed still for its interval. When BlockThisTime is 1, one change is
        ' consumed without restarting Timer1, and the flag is cleared.
        Timer1.Enabled = False

        If BlockThisTime = 1 Then
            BlockThisTime = 0
            Exit Sub
        End If

        ' The AppStarting cursor signals that work is pending until Timer1 runs.
        Cursor = Cursors.AppStarting
        Timer1.Enabled = True
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next

        ' GetSetting returns a string, which is compared as a number here. lastFontArt is 1 after
        ' 9 pt was applied and 0 after 8 pt. For example, a setting of "10" with lastFontArt 1
        ' exits without changes, while "8" with lastFontArt 1 falls through and switches the fonts
        ' back to 8 pt. Only a value of 8 or of at least 9 can match these exits; any other value
        ' falls through and reapplies 8 pt on every tick.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8") >= 9 And lastFontArt = 1 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8") = 8 And lastFontArt = 0 Then Exit Sub

        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8") >= 9 Then
            ' New Font(name, size) keeps the font family but uses the regular style.
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 9)

            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 9)
            Label9.Font = New Font(Label9.Font.Name, 9)

            ListBox1.Font = New Font(ListBox1.Font.Name, 9)

            lastFontArt = 1
        Else
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 8)

            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 8)
            Label9.Font = New Font(Label9.Font.Name, 8)

            ListBox1.Font = New Font(ListBox1.Font.Name, 8)

            lastFontArt = 0
        End If

    End Sub

    ''' <summary>
    ''' Each category button replaces the list's contents, so only one category is shown at a time.
    ''' A language value of "1" selects English and any other value selects German.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        On Error Resume Next
        ListBox1.Items.Clear()
        If Form1.lang.Text = "1" Then
            ListBox1.Items.Add("Painting")    'Gemälde
            ListBox1.Items.Add("Mosaic")      'Mosaik
            ListBox1.Items.Add("Open mosaic") 'Offenes Mosaik
            ListBox1.Items.Add("Noise")       'Rauschen
            ListBox1.Items.Add("Noise (strong)") 'Rauschen (stark)
            ListBox1.Items.Add("Video lines")    'Videozeilen
            ListBox1.Items.Add("Freezing")       'Vereisung
            ListBox1.Items.Add("Drawing")     'Zeichnung
        Else
            ListBox1.Items.Add("Gemälde")   'Painting
            ListBox1.Items.Add("Mosaik")    'Mosaic
            ListBox1.Items.Add("Offenes Mosaik") 'Open mosaic
            ListBox1.Items.Add("Rauschen")       'Noise
            ListBox1.Items.Add("Rauschen (stark)") 'Noise (strong)
            ListBox1.Items.Add("Videozeilen")      'Video lines
            ListBox1.Items.Add("Vereisung")        'Freezing
            ListBox1.Items.Add("Zeichnung")   'Drawing
        End If
        ' Moves focus to the list so an effect can be chosen with the keyboard straight away.
        ListBox1.Focus()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        On Error Resume Next
        ListBox1.Items.Clear()
        If Form1.lang.Text = "1" Then
            ListBox1.Items.Add("Old photo") 'Altes Foto
            ListBox1.Items.Add("Reduce number of colors") 'Farbanzahl reduzieren
            ' The English list puts "Color correction..." before "Invert colors", but the German
            ' list has them the other way round. So selection indices 4 and 5 refer to different
            ' effects depending on the language.
            ListBox1.Items.Add("Change colors") 'Farben tauschen
            ListBox1.Items.Add("Change colors (variation 2)") 'Farben tauschen (Variante 2)
            ListBox1.Items.Add("Color correction...") 'Farbkorrektur...
            ListBox1.Items.Add("Invert colors") 'Farben umkehren
            ListBox1.Items.Add("Greyscale") 'Graustufen
            ListBox1.Items.Add("Greyscale (cold)") 'Graustufen (kalt)
            ListBox1.Items.Add("Greyscale (yellowed)") 'Graustufen (vergilbt)
            ListBox1.Items.Add("Change channels (green and blue)") 'Kanäle tauschen (grün und blau)
            ListBox1.Items.Add("Change channels (red and blue)") 'Kanäle tauschen (rot und blau)
            ListBox1.Items.Add("Change channels (red and green)") 'Kanäle tauschen (rot und grün)
            ListBox1.Items.Add("Increase contrast") 'Kontrast erhöhen
            ListBox1.Items.Add("Increase contrast (only dark areas)") 'Kontrast erhöhen (nur dunkle Bereiche)
        Else
            ListBox1.Items.Add("Altes Foto") 'Old photo
            ListBox1.Items.Add("Farbanzahl reduzieren") 'Reduce number of colors
            ListBox1.Items.Add("Farben tauschen") 'Change colors
            ListBox1.Items.Add("Farben tauschen (Variante 2)") 'Change colors (variation 2)
            ListBox1.Items.Add("Farben umkehren") 'Invert colors
            ListBox1.Items.Add("Farbkorrektur...") 'Color correction...
            ListBox1.Items.Add("Graustufen") 'Greyscale
            ListBox1.Items.Add("Graustufen (kalt)") 'Greyscale (cold)
            ListBox1.Items.Add("Graustufen (vergilbt)") 'Greyscale (yellowed)
            ListBox1.Items.Add("Kanäle tauschen (grün und blau)") 'Change channels (green and blue)
            ListBox1.Items.Add("Kanäle tauschen (rot und blau)") 'Change channels (red and blue)
            ListBox1.Items.Add("Kanäle tauschen (rot und grün)") 'Change channels (red and green)
            ListBox1.Items.Add("Kontrast erhöhen") 'Increase contrast
            ListBox1.Items.Add("Kontrast erhöhen (nur dunkle Bereiche)") 'Increase contrast (only dark areas)
        End If
        ListBox1.Focus()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        On Error Resume Next
        ListBox1.Items.Clear()
        If Form1.lang.Text = "1" Then
            ListBox1.Items.Add("Mirror horizontal") 'Horizontal spiegeln
            ListBox1.Items.Add("Mirror vertical") 'Vertikal spiegeln
            ListBox1.Items.Add("Mirror left half") 'Linke Hälfte spiegeln
            ListBox1.Items.Add("Mirror right half") 'Rechte Hälfte spiegeln
            ListBox1.Items.Add("Mirror top half") 'Obere Hälfte spiegeln
            ListBox1.Items.Add("Mirror bottom half") 'Untere Hälfte spiegeln
        Else
            ListBox1.Items.Add("Horizontal spiegeln") 'Mirror horizontal
            ListBox1.Items.Add("Vertikal spiegeln") 'Mirror vertical
            ListBox1.Items.Add("Linke Hälfte spiegeln") 'Mirror left half
            ListBox1.Items.Add("Rechte Hälfte spiegeln") 'Mirror right half
            ListBox1.Items.Add("Obere Hälfte spiegeln") 'Mirror top half
            ListBox1.Items.Add("Untere Hälfte spiegeln") 'Mirror bottom half
        End If
        ListBox1.Focus()
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next

        ' Runs Button1's action once, after the event that started this timer has finished.
        Timer5.Enabled = False
        Button1_Click(Me, e)

    End Sub

    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        On Error Resume Next

        Timer6.Enabled = False

        ' The delayed Button2 action is skipped if Button2 has been disabled in the meantime.
        If Button2.Enabled = True Then
            Button2_Click(Me, e)
        End If

    End Sub

    Private Sub InDieZwischenablageKopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InDieZwischenablageKopierenToolStripMenuItem.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor
        ' If PictureBox1 has no image, the resulting error is skipped and only the cursor is
        ' reset.
        Clipboard.SetImage(PictureBox1.Image)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next

        ' Cancelling the Opening event suppresses the context menu while Button1 is enabled. The
        ' menu can open only when Button1 is disabled.
        If Button1.Enabled = True Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

End Class
