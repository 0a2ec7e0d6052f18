' Lets the user preview, apply and save edits to an image held in two picture boxes: PictureBox1
' shows the current preview and PictureBox2 holds the image that gets restored and saved.
' Brightness, rotation and list-selected filters all set the shared FilterSelected and Vorschau
' fields, then call ApplyFilter. Brightness changes are debounced through Timer1, and the
' BlockThisTime flag lets an undo reset the track bar without starting a new preview. Saving
' writes PictureBox2's image in a format chosen by the file extension, checks the written file,
' and clears Changes only on success. Every text shown to the user is picked by Form1.lang.Text,
' where "1" selects the English strings and anything else the German ones.
Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    Public Sub updateInfo()
        On Error Resume Next
        ' With the /peditorsc switch the title has no file name; otherwise Dir() supplies just the
        ' name part of Dateiname.Text as the title prefix.
        If LCase(Microsoft.VisualBasic.Command) = "/peditorsc" Then
            If Form1.lang.Text = "1" Then
                Me.Text = "Edit"
                ' Str() puts a leading space before non-negative numbers, and Right(..., Len - 1)
                ' strips it; for example, 1920x1080 gives "1920x1080 pixels" and 2073600 / 1000000
                ' = 2.0736, shown as "2.07 megapixels".
                Label9.Text = Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " pixels" + vbNewLine + Format((PictureBox1.Image.Width * PictureBox1.Image.Height) / 1000000, "0.##") & " megapixels"
            Else
                Me.Text = "Bearbeiten"
                Label9.Text = Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " Pixel" + vbNewLine + Format((PictureBox1.Image.Width * PictureBox1.Image.Height) / 1000000, "0.##") & " Megapixel"
            End If
        Else
            If Form1.lang.Text = "1" Then
                Me.Text = Dir(Dateiname.Text, vbHidden Or vbReadOnly Or vbSystem) & " – Edit"
                Label9.Text = Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " pixels" + vbNewLine + Format((PictureBox1.Image.Width * PictureBox1.Image.Height) / 1000000, "0.##") & " megapixels"
            Else
                Me.Text = Dir(Dateiname.Text, vbHidden Or vbReadOnly Or vbSystem) & " – Bearbeiten"
                Label9.Text = Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " Pixel" + vbNewLine + Format((PictureBox1.Image.Width * PictureBox1.Image.Height) / 1000000, "0.##") & " Megapixel"
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'Rückgängig
        On Error Resume Next
        ' Discards the preview by showing PictureBox2's image again.
        PictureBox1.Image = PictureBox2.Image
        ' The flag is set only when both track bars are nonzero. Resetting TrackBar1 then fires
        ' its ValueChanged, which uses up the flag instead of starting a preview.
        If TrackBar1.Value = 0 Or TrackBar2.Value = 0 Then Else BlockThisTime = 1
        TrackBar1.Value = 0
        TrackBar2.Value = 0
        Button1.BackColor = Color.Transparent
        Panel1.Enabled = False
    End Sub

    Private Sub TrackBar1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar1.ValueChanged
        'Vorschau
        On Error Resume Next
        ' Each new value restarts Timer1, so the filter runs only once the bar has stayed still
        ' for a full timer interval.
        Timer1.Enabled = False
        ' Skips exactly one change after an undo and clears the flag, so the next real move
        ' previews normally.
        If BlockThisTime = 1 Then BlockThisTime = 0 : Exit Sub
        Me.Cursor = Cursors.AppStarting
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Timer1
        On Error Resume Next
        ' Stopped first so the tick acts once per debounce rather than repeating.
        Timer1.Enabled = False
        FilterSelected = "Helligkeit"
        Vorschau = 1
        ApplyFilter()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        'Schließen
        On Error Resume Next
        ' Closes only when Button1 is hidden or disabled; otherwise this undoes the pending
        ' preview through Button2_Click and leaves the form open.
        If Button1.Visible = False Or Button1.Enabled = False Then Me.Close() : Exit Sub
        Button2_Click(Me, e)
    End Sub

    Public Sub setChanges()
        ' Speichern sets this back to 0 after a verified save.
        Changes = 1
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button16.Click
        'Speichern
        On Error Resume Next
        Call Speichern()
    End Sub

    Public Sub Speichern()
        On Error Resume Next
        Dim result
        ' Label7 being enabled marks a change that has not been applied yet. The style adds up to
        ' 32 + 2 + 1 = 35, which is the same as vbQuestion + vbYesNoCancel, so the buttons are
        ' Yes, No and Cancel.
        If Label7.Enabled = True Then
            If Form1.lang.Text = "1" Then
                result = MsgBox("The change was not yet applied. Apply now?", vbQuestion + vbAbortRetryIgnore + vbOKCancel, "Edit")
            Else
                result = MsgBox("Die Änderung wurde noch nicht angewendet. Jetzt anwenden?", vbQuestion + vbAbortRetryIgnore + vbOKCancel, "Bearbeiten")
            End If
            ' Cancel aborts the save, Yes applies first, and No saves PictureBox2's image without
            ' the pending change.
            If result = MsgBoxResult.Cancel Then Exit Sub
            If result = MsgBoxResult.Yes Then Call JetztAnwenden()
        End If

        SaveFileDialog1.DefaultExt = "*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png"
        If Form1.lang.Text = "1" Then
            SaveFileDialog1.Title = "Save As"
            SaveFileDialog1.Filter = "All Supported Graphics Formats|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG Files (*.jpg,*.jpe;*.jpeg)|*.jpg;*.jpe;*.jpeg|PNG Files (*.png)|*.png|All Files (*.*)|*.*"
        Else
            SaveFileDialog1.Title = "Speichern unter"
            SaveFileDialog1.Filter = "Alle unterstützten Grafikformate|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG-Dateien (*.jpg,*.jpe;*.jpeg)|*.jpg;*.jpe;*.jpeg|PNG-Dateien (*.png)|*.png|Alle Dateien (*.*)|*.*"
        End If

        SaveFileDialog1.FileName = Dateiname.Text

        ' In /peditorsc mode no initial directory is worked out.
        If LCase(Microsoft.VisualBasic.Command) = "/peditorsc" Then GoTo 10
        Dim i As Integer
        Dim ExtractDirectory As String
        ' Drops the first eight characters of the command line, then walks backwards to the last
        ' backslash; a remainder "C:\Pics\a.png" gives "C:\Pics\". If there is no backslash,
        ' InitialDirectory stays unchanged.
        ExtractDirectory = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Command, Len(Microsoft.VisualBasic.Command) - 8)
        For i = Len(ExtractDirectory) To 1 Step -1
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ExtractDirectory, i), 1) = "\" Then SaveFileDialog1.InitialDirectory = Microsoft.VisualBasic.Left(ExtractDirectory, i) : Exit For
        Next i

10:     If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The name is taken before the write, so it stays even when the save then fails.
            Dateiname.Text = SaveFileDialog1.FileName
            Dim ok As Integer
            ok = 0
            ' Clears errors that earlier statements left behind under On Error Resume Next, so
            ' only errors from this save set ok.
            Err.Clear()
            ' The image is copied into a new Bitmap before saving, and the copy is then disposed.
            If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".bmp" Or LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".dib" Then Me.Cursor = Cursors.WaitCursor : Dim Bitmap As New Bitmap(PictureBox2.Image) : Bitmap.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Bmp) : Bitmap.Dispose()

            If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".jpg" Or LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".jpe" Or LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".jpeg" Then
                ' Stores 1 before Form23 opens; unless Form23 stores something else, the save is
                ' abandoned after the dialog.
                SaveSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel", 1)
                Form23.initForm()
                Form23.ShowDialog()
                If GetSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel", 0) = 1 Then Me.Cursor = Cursors.Arrow : Exit Sub
                Me.Cursor = Cursors.WaitCursor
                Dim jgpEncoder As Imaging.ImageCodecInfo = Form1.JPEGenc(Imaging.ImageFormat.Jpeg)
                Dim myEncoder As System.Drawing.Imaging.Encoder  'Don't modify!
                Dim qualityParameter As System.Drawing.Imaging.EncoderParameter  'Don't modify!
                Dim myEncoderParameters As System.Drawing.Imaging.EncoderParameters
                myEncoder = System.Drawing.Imaging.Encoder.Quality
                myEncoderParameters = New System.Drawing.Imaging.EncoderParameters(1)
                Dim JPEGquality As String
                ' Only 100, 95, 85, 80, 75 and 70 are recognised; any other stored value, or none,
                ' uses quality 90.
                JPEGquality = GetSetting("Operation Center x64 Platform", "Temporary", "Quality", 90)
                qualityParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 90) 'Standard quality 90
                If JPEGquality = 100 Then qualityParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 100)
                If JPEGquality = 95 Then qualityParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 95)
                If JPEGquality = 85 Then qualityParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 85)
                If JPEGquality = 80 Then qualityParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 80)
                If JPEGquality = 75 Then qualityParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 75)
                If JPEGquality = 70 Then qualityParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, 70)
                myEncoderParameters.Param(0) = qualityParameter
                Dim Bitmap As New Bitmap(PictureBox2.Image)
                Bitmap.Save(SaveFileDialog1.FileName, jgpEncoder, myEncoderParameters)
                Bitmap.Dispose()
            End If
            If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".png" Then Me.Cursor = Cursors.WaitCursor : Dim Bitmap As New Bitmap(PictureBox2.Image) : Bitmap.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png) : Bitmap.Dispose()
            ' Checked before the extension and file checks below, so an error raised by FileLen on
            ' a missing file does not matter, since FileExists has already set ok.
            If Err.Number > 0 Then ok = 1
            ' An extension outside the supported list writes nothing, so it counts as a failure.
            If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) <> ".bmp" And LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) <> ".dib" And LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) <> ".jpg" And LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) <> ".jpe" And LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) <> ".jpeg" And LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) <> ".png" Then ok = 1
            If My.Computer.FileSystem.FileExists(SaveFileDialog1.FileName) = False Then ok = 1
            ' An empty file counts as a failed save.
            If FileLen(SaveFileDialog1.FileName) = 0 Then ok = 1
            Me.Cursor = Cursors.Arrow
            If ok = 1 Then
                If Form1.lang.Text = "1" Then
                    MsgBox("An error occurred while saving. Please save this file in a different location to avoid data loss.", vbCritical, "Save As")
                Else
                    MsgBox("Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.", vbCritical, "Speichern unter")
                End If
            Else
                ' Only here is Changes cleared; the title then shows the new file name, even in
                ' /peditorsc mode.
                Changes = 0
                If Form1.lang.Text = "1" Then
                    Me.Text = Dir(Dateiname.Text, vbHidden Or vbReadOnly Or vbSystem) & " – Edit"
                    Label9.Text = Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " pixels" + vbNewLine + Format((PictureBox1.Image.Width * PictureBox1.Image.Height) / 1000000, "0.##") & " megapixels"
                Else
                    Me.Text = Dir(Dateiname.Text, vbHidden Or vbReadOnly Or vbSystem) & " – Bearbeiten"
                    Label9.Text = Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Width), Len(Str(PictureBox1.Image.Width)) - 1) & "x" & Microsoft.VisualBasic.Right(Str(PictureBox1.Image.Height), Len(Str(PictureBox1.Image.Height)) - 1) & " Pixel" + vbNewLine + Format((PictureBox1.Image.Width * PictureBox1.Image.Height) / 1000000, "0.##") & " Megapixel"
                End If
            End If

        End If
        ' Reached after a cancelled file dialog too, but not after the early exits for Cancel or
        ' an abandoned JPEG.
        focusPanel.Focus()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        'Linksdrehung
        On Error Resume Next
        ' Rotations preview through ApplyFilter like any other filter.
        FilterSelected = "-90°"
        Vorschau = 1
        ApplyFilter()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        'Rechtsdrehung
        On Error Resume Next
        FilterSelected = "90°"
        Vorschau = 1
        ApplyFilter()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        'UpDown
        On Error Resume Next
        FilterSelected = "180°"
        Vorschau = 1
        ApplyFilter()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        ' Drops any unapplied preview so Form33 is set up from PictureBox2's image.
        PictureBox1.Image = PictureBox2.Image
        ' Each scroll range is a third of the matching dimension; a width of 1920 gives a maximum
        ' of 640.
        Form33.HScrollBar1.Maximum = Fix(PictureBox1.Image.Width / 3)
        Form33.HScrollBar2.Maximum = Fix(PictureBox1.Image.Width / 3)
        Form33.HScrollBar3.Maximum = Fix(PictureBox1.Image.Height / 3)
        Form33.HScrollBar4.Maximum = Fix(PictureBox1.Image.Height / 3)
        ' LargeChange is 1% of the maximum, with 2 as the lowest value: 640 gives 6, while 100
        ' gives 1, which is raised to 2.
        Form33.HScrollBar1.LargeChange = Fix(Form33.HScrollBar1.Maximum / 100)
        Form33.HScrollBar2.LargeChange = Fix(Form33.HScrollBar2.Maximum / 100)
        Form33.HScrollBar3.LargeChange = Fix(Form33.HScrollBar3.Maximum / 100)
        Form33.HScrollBar4.LargeChange = Fix(Form33.HScrollBar4.Maximum / 100)
        If Form33.HScrollBar1.LargeChange < 2 Then Form33.HScrollBar1.LargeChange = 2
        If Form33.HScrollBar2.LargeChange < 2 Then Form33.HScrollBar2.LargeChange = 2
        If Form33.HScrollBar3.LargeChange < 2 Then Form33.HScrollBar3.LargeChange = 2
        If Form33.HScrollBar4.LargeChange < 2 Then Form33.HScrollBar4.LargeChange = 2

        ' Form33 is laid out from the sizes of this form's measuring controls, so its layout
        ' follows this form's scaling.
        Form33.Panel1.Left = dpiMargin.Width
        Form33.Panel1.Top = dpiMargin.Height
        Form33.Panel1.Width = panel1DPI.Width
        Form33.Panel1.Height = panel1DPI.Height
        Form33.HScrollBar1.Width = panel1DPI.Width
        Form33.HScrollBar2.Width = panel1DPI.Width
        Form33.HScrollBar3.Width = panel1DPI.Width
        Form33.HScrollBar4.Width = panel1DPI.Width
        Form33.HScrollBar1.Height = dpiMeasure.Height
        Form33.HScrollBar2.Height = dpiMeasure.Height
        Form33.HScrollBar3.Height = dpiMeasure.Height
        Form33.HScrollBar4.Height = dpiMeasure.Height
        If Form33.Width < minSize.Width Then Form33.Width = minSize.Width
        If Form33.Height < minSize.Height Then Form33.Height = minSize.Height

        Form33.Button1.Size = buttonSize.Size
        Form33.Button6.Size = buttonSize.Size
        ' Buttons sit right of the panel with a gap 0.9 times the left margin.
        Form33.Button1.Left = Form33.Panel1.Width + Fix(Form33.Panel1.Left * 1.9)
        Form33.Button6.Left = Form33.Panel1.Width + Fix(Form33.Panel1.Left * 1.9)
        Form33.Button6.Top = dpiMargin.Height
        ' Button1 goes under Button6 with half a margin between them.
        Form33.Button1.Top = Form33.Button6.Top + Form33.Button6.Height + Fix(dpiMargin.Height / 2)

        ' initForm runs after all sizing, then the dialog is shown modally and closed before this
        ' form is shown again.
        Form33.initForm()
        Form33.ShowDialog()
        Form33.Close()
        Me.Show()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        'Auswahl
        On Error Resume Next
        ' Items are matched by their visible text in both languages. With no item selected,
        ' ToString fails and FilterSelected keeps its previous value.
        FilterSelected = ListBox1.SelectedItem.ToString
        ' Colour correction is handled wholly in Form48, and no preview runs here.
        If FilterSelected = "Farbkorrektur..." Or FilterSelected = "Color correction..." Then Form48.Close() : Form48.initForm() : Form48.ShowDialog() : Exit Sub
        If FilterSelected = "Mosaik" Or FilterSelected = "Mosaic" Then Form30.Close() : Form30.initForm() : Form30.ShowDialog()
        ' Open mosaic shares Form30 but raises TrackBar1's minimum to 4 before initForm.
        If FilterSelected = "Offenes Mosaik" Or FilterSelected = "Open mosaic" Then Form30.Close() : Form30.TrackBar1.Minimum = 4 : Form30.initForm() : Form30.ShowDialog() : Me.Show() : Me.Show()
        If FilterSelected = "Mosaik" Or FilterSelected = "Mosaic" Or FilterSelected = "Offenes Mosaik" Or FilterSelected = "Open mosaic" Then
            ' When Form30's title is exactly "Mosaik " or "Mosaic ", with the trailing space, the
            ' preview is skipped.
            If Form30.Text = "Mosaik " Or Form30.Text = "Mosaic " Then Exit Sub
        End If
        Vorschau = 1
        ApplyFilter()
    End Sub

    ''' <summary>
    ''' Lets other forms rerun the preview with whatever FilterSelected holds.
    ''' </summary>
    Public Sub showPreview()
        On Error Resume Next
        Vorschau = 1
        ApplyFilter()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        'Timer2
        On Error Resume Next
        ' One-shot, so the form is closed once.
        Timer2.Enabled = False
        Me.Close()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        'Schließen
        On Error Resume Next
        ' Closing is deferred to Timer2's tick rather than done inside the menu click handler.
        Timer2.Enabled = True
    End Sub
End Class
