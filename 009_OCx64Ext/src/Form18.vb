''' <summary>
''' Shows a captured screen image held in PictureBox2 and offers link actions for it: save it as a
''' file, copy it to the clipboard, discard it and capture again through Form17, close the
''' application, open it in an external editor, or print it. Texts come out in English when
''' Form1.lang.Text is "1" and in German otherwise, and a dark colour scheme is applied when
''' Form60.isOn.Text is "1". Choices such as JPEG quality and print orientation are kept with
''' SaveSetting/GetSetting under the "Operation Center x64 Platform" key. Closing this form ends the
''' whole application, with quitNow guarding against a second pass. Every handler runs under On
''' Error Resume Next, so a failing statement is skipped; only the save handler checks Err and the
''' written file afterwards.
''' </summary>
Public Class Form18
    ''' <summary>
    ''' Untyped field that stays Nothing until the first FormClosing sets it to 1.
    ''' </summary>
    Dim quitNow

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next

        ' Only a left click acts; any other button leaves the handler at once.
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Me.Opacity = 1
        SaveFileDialog1.DefaultExt = "*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png"

        ' The filter entries are in the same order in both languages, so only the captions differ.
        If Form1.lang.Text = "1" Then
            SaveFileDialog1.Filter = "All Supported Graphics Formats|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG Files (*.jpg,*.jpe;*.jpeg)|*.jpg;*.jpe;*.jpeg|PNG Files (*.png)|*.png|All Files (*.*)|*.*"
        Else
            SaveFileDialog1.Filter = "Alle unterstützten Grafikformate|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG-Dateien (*.jpg,*.jpe;*.jpeg)|*.jpg;*.jpe;*.jpeg|PNG-Dateien (*.png)|*.png|Alle Dateien (*.*)|*.*"
        End If

        ' Cleared so the dialog opens without a proposed name from an earlier save.
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim bmp As Bitmap
            bmp = New Bitmap(PictureBox2.Image)
            ' Errors raised before this point, during dialog setup or the Bitmap copy, are cleared
            ' so that they are not reported as a save failure further down.
            Err.Clear()
            Cursor = Cursors.WaitCursor
            ' The format comes from the lowercased extension, so "Shot.PNG" saves as PNG. A name
            ' matching no branch writes nothing, and the checks below report an error.
            If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".bmp" Or LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".dib" Then
                bmp.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
            End If
            ' ".jpeg" has five characters, so it is tested with Right(..., 5) while the other
            ' extensions use four.
            If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".jpg" Or LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".jpe" Or LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".jpeg" Then
                ' The cancel flag is preset to 1 and read back after Form23 closes; unless it
                ' holds another value by then, the JPEG save is abandoned without writing a file
                ' or showing an error.
                SaveSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel", 1)
                Form23.initForm()
                Form23.ShowDialog()
                If GetSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel", 0) = 1 Then
                    Cursor = Cursors.Arrow
                    Exit Sub
                End If
                Dim qualityEnc As System.Drawing.Imaging.Encoder
                Dim qualityEncParam As System.Drawing.Imaging.EncoderParameter
                Dim JPEGenc As System.Drawing.Imaging.ImageCodecInfo
                Dim encoderParams As System.Drawing.Imaging.EncoderParameters
                Dim q As String
                ' The codec used for the quality-controlled save is taken from Form1.JPEGenc for
                ' the JPEG format.
                JPEGenc = Form1.JPEGenc(System.Drawing.Imaging.ImageFormat.Jpeg)
                qualityEnc = System.Drawing.Imaging.Encoder.Quality
                encoderParams = New System.Drawing.Imaging.EncoderParameters(1)
                ' The stored quality comes back as a string with a default of 90; the comparisons
                ' below convert it to a number, so a stored "85" matches q = 85.
                q = GetSetting("Operation Center x64 Platform", "Temporary", "Quality", 90)
                ' 90 is the fallback: only 100, 95, 85, 80, 75 and 70 replace it, so any other
                ' stored value, for example 60, still saves at quality 90.
                qualityEncParam = New System.Drawing.Imaging.EncoderParameter(qualityEnc, 90)
                If q = 100 Then
                    qualityEncParam = New System.Drawing.Imaging.EncoderParameter(qualityEnc, 100)
                End If
                If q = 95 Then
                    qualityEncParam = New System.Drawing.Imaging.EncoderParameter(qualityEnc, 95)
                End If
                If q = 85 Then
                    qualityEncParam = New System.Drawing.Imaging.EncoderParameter(qualityEnc, 85)
                End If
                If q = 80 Then
                    qualityEncParam = New System.Drawing.Imaging.EncoderParameter(qualityEnc, 80)
                End If
                If q = 75 Then
                    qualityEncParam = New System.Drawing.Imaging.EncoderParameter(qualityEnc, 75)
                End If
                If q = 70 Then
                    qualityEncParam = New System.Drawing.Imaging.EncoderParameter(qualityEnc, 70)
                End If
                ' The parameter set has exactly one slot, which carries the quality setting.
                encoderParams.Param(0) = qualityEncParam
                bmp.Save(SaveFileDialog1.FileName, JPEGenc, encoderParams)
            End If
            If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".png" Then
                bmp.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png)
            End If
            Cursor = Cursors.Arrow
            bmp.Dispose()
            Dim ErrX2 As Integer
            ErrX2 = 0
            ' Any error raised during the save since Err.Clear, such as a locked or read-only
            ' target, marks failure.
            If Err.Number > 0 Then ErrX2 = 1
            ' A name with none of the handled extensions, for example "shot.gif", got no file
            ' written above, so it is counted as failure.
            If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) <> ".bmp" And LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) <> ".dib" And LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) <> ".jpg" And LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) <> ".jpe" And LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) <> ".jpeg" And LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) <> ".png" Then ErrX2 = 1
            ' If the file is missing, FileLen below raises an error that Resume Next skips; ErrX2
            ' is already 1 by then.
            If Not My.Computer.FileSystem.FileExists(SaveFileDialog1.FileName) Then ErrX2 = 1
            ' A file that exists but is empty also counts as a failed save.
            If FileLen(SaveFileDialog1.FileName) = 0 Then ErrX2 = 1
            If ErrX2 = 1 Then
                If Form1.lang.Text = "1" Then
                    MsgBox("An error occurred while saving the photo.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Screen Capture")
                Else
                    MsgBox("Beim Speichern des Fotos trat ein Fehler auf.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Screen Capture")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Walks the array returned by ImageCodecInfo.GetImageDecoders and returns the first entry
    ''' whose FormatID equals the Guid of the given format, or Nothing when no entry matches.
    ''' </summary>
    Private Function JPEGenc(
        ByVal format As System.Drawing.Imaging.ImageFormat) _
        As System.Drawing.Imaging.ImageCodecInfo
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next
        Dim x As Imaging.ImageCodecInfo
        Dim local_array() As Imaging.ImageCodecInfo
        local_array = System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders
        Dim i As Integer
        For i = 0 To local_array.Length - 1
            x = local_array(i)
            If x.FormatID = format.Guid Then
                Return x
            End If
        Next i
        Return Nothing
    End Function

    ''' <summary>
    ''' Closing this form in any way, including Button1, ends the whole application.
    ''' </summary>
    Private Sub Form18_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next
        ' Under Mono, Application.Exit raises this event again; the second pass ends here.
        If quitNow = 1 Then Exit Sub
        ' Set before Application.Exit so that a repeated closing event returns at the check above.
        quitNow = 1
        Application.Exit()
    End Sub

    Private Sub Form18_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next
        ' English texts are set only for language "1"; otherwise the texts already on the controls
        ' stay.
        If Form1.lang.Text = "1" Then
            LinkLabel1.Text = "Save as file"
            LinkLabel2.Text = "Copy to clipboard"
            LinkLabel3.Text = "Discard and capture again"
            LinkLabel4.Text = "Discard and close"
            LinkLabel5.Text = "Edit using editor"
            LinkLabel6.Text = "Send to printer"
            SaveFileDialog1.Title = "Save As"
        End If

        ' The same light colour is used for the normal, active and visited states of all six
        ' links, so a clicked link looks no different on the dark background.
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        ' The form takes the main form's icon, so both windows show the same icon.
        Me.Icon = Form1.Icon
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next

        If Not e.Button = MouseButtons.Left Then Exit Sub
        Cursor = Cursors.WaitCursor
        ' Places the image currently in PictureBox2 on the clipboard.
        Clipboard.SetImage(PictureBox2.Image)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next

        If Not e.Button = MouseButtons.Left Then Exit Sub
        ' Ends the application directly, without closing this form first.
        Application.Exit()
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next

        If Not e.Button = MouseButtons.Left Then Exit Sub
        ' Hiding and showing Form17 again, at full opacity, starts a new capture; this form is
        ' hidden rather than closed, so its closing handler does not end the application.
        Form17.Hide()
        Form17.Opacity = 1
        Form17.Show()
        Me.Hide()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' The path is quoted so that an application folder containing spaces still works; the
        ' argument 18 is passed to ochelp.exe.
        Shell("""" & My.Application.Info.DirectoryPath & "\ochelp.exe"" 18", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next
        ' Triggers Form18_FormClosing, which exits the application.
        Me.Close()
    End Sub

    Private Sub LinkLabel6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next

        If Not e.Button = MouseButtons.Left Then Exit Sub

        PageSetupDialog1.Document = PrintDocument1
        ' With no stored value the default is 1, so the first print proposes landscape.
        If GetSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", 1) = 1 Then
            PageSetupDialog1.PageSettings.Landscape = True
        Else
            PageSetupDialog1.PageSettings.Landscape = False
        End If
        If PageSetupDialog1.ShowDialog = DialogResult.OK Then
            If PrintDialog1.ShowDialog = DialogResult.OK Then
                ' The orientation is stored only after both dialogs are confirmed, so cancelling
                ' either one leaves the saved choice unchanged.
                If PageSetupDialog1.PageSettings.Landscape = True Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", 1)
                Else
                    SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", 0)
                End If
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
                ' Only the printer name is copied from the print dialog; page layout comes from
                ' the page setup dialog.
                PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                PrintDocument1.Print()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Centres the image on the page at 85% of the page width, or of the page height when the
    ''' scaled image would be too tall. For a 1100 x 850 page and a 1920 x 1080 image: width 1100 -
    ''' 165 = 935, height 935 / 1.78 = 526, left 550 - 467 = 83; since 526 is not above 850 - 166 =
    ''' 684, top is 425 - 263 = 162.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next
        Dim CHeight As Integer
        Dim CWidth As Integer
        Dim TopPos As Integer
        Dim LeftPos As Integer
        CWidth = PageSetupDialog1.PageSettings.Bounds.Width - Fix(PageSetupDialog1.PageSettings.Bounds.Width * 0.15)
        CHeight = CWidth / (PictureBox2.Image.Width / PictureBox2.Image.Height)
        LeftPos = PageSetupDialog1.PageSettings.Bounds.Width / 2 - Fix(CWidth / 2)
        ' The vertical limit reuses the horizontal margin LeftPos * 2. Example: on an 850 x 1100
        ' page, a 1080 x 1920 image first gets 723 x 1285; 1285 exceeds 1100 - 128 = 972, so it
        ' becomes 935 high and 526 wide, at left 162.
        If CHeight > PageSetupDialog1.PageSettings.Bounds.Height - LeftPos * 2 Then
            CHeight = PageSetupDialog1.PageSettings.Bounds.Height - Fix(PageSetupDialog1.PageSettings.Bounds.Height * 0.15)
            CWidth = CHeight / (PictureBox2.Image.Height / PictureBox2.Image.Width)
            LeftPos = PageSetupDialog1.PageSettings.Bounds.Width / 2 - Fix(CWidth / 2)
        End If
        TopPos = PageSetupDialog1.PageSettings.Bounds.Height / 2 - Fix(CHeight / 2)
        e.Graphics.DrawImage(PictureBox2.Image, LeftPos, TopPos, CWidth, CHeight)
    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next
        Dim CurrPath As String
        ' The stored program folder may lack a trailing backslash; one is appended so the
        ' executable name can be joined directly.
        CurrPath = GetSetting("Operation Center x64 Platform", "boot", "Dir", "")
        If Microsoft.VisualBasic.Right(CurrPath, 1) <> "\" Then CurrPath = CurrPath & "\"
        Dim tDir As String
        ' The temporary image goes into the user's Documents folder, under "Operation Center x64
        ' Platform\User".
        tDir = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        Cursor = Cursors.WaitCursor
        ' The image is written under a fixed name, replacing the previous one, before the external
        ' program is started with /peditorsc.
        ' Through a stream, as GDI+ under Mono takes no Windows path.
        Dim ms As New IO.MemoryStream
        PictureBox2.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
        IO.File.WriteAllBytes(tDir & "~scedit.png", ms.ToArray())
        ' The path is quoted so that a folder containing spaces still works, and the editor is
        ' started with /peditorsc.
        Shell("""" & CurrPath & "OCx64-x86-Ext.exe"" /peditorsc", vbNormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Allgemeine Fehlerbehandlung einschalten
        On Error Resume Next
        ' Disabled first so the timer fires only once; the tick then brings this form to the front
        ' and moves focus to Panel1.
        Timer1.Enabled = False
        Activate()
        Panel1.Focus()
    End Sub
End Class
