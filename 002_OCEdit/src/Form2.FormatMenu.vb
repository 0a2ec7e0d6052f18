' Menu handlers for the editor form. They insert images into RichTextBox1, set paragraph
' alignment, font and bullets, start helper programs and close the form. Every handler first calls
' checkHideMenu and runs under On Error Resume Next, so a failing step is skipped rather than
' stopping the handler. Hidden controls on Form3 act as shared storage: lang picks English or
' German texts, while TempField, oldClipboard and maxImageWidth carry images and limits. Image
' insertion goes from file dialog to orientation check, then into TempField, through the
' clipboard, and into the editor by pasting.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub BildToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BildToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.DefaultExt = "*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png;*.tif;*.tiff"
        ' A lang value of "1" selects the English texts; any other value gives German.
        If Form3.lang.Text = "1" Then
            OpenFileDialog1.Filter = "All Supported Graphics Formats|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png;*.tif;*.tiff|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG Files (*.jpg,*.jpe;*.jpeg)|*.jpg;*.jpe;*.jpeg|PNG Files (*.png)|*.png|TIFF Files (*.tif,*.tiff)|*.tif;*.tiff|All Files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Alle unterstützten Grafikformate|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png;*.tif;*.tiff|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG-Dateien (*.jpg,*.jpe;*.jpeg)|*.jpg;*.jpe;*.jpeg|PNG-Dateien (*.png)|*.png|TIFF-Dateien (*.tif,*.tiff)|*.tif;*.tiff|Alle Dateien (*.*)|*.*"
        End If
        If Form3.lang.Text = "1" Then
            OpenFileDialog1.Title = "Insert Image"
        Else
            OpenFileDialog1.Title = "Bild einfügen"
        End If
        ' Cancelling the dialog leaves the document and clipboard untouched.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            Dim oldClipboard = 0
            ' A clipboard image is saved here because the insert path overwrites and clears the
            ' clipboard; only an image is restored at the end.
            If Clipboard.ContainsImage = True Then
                oldClipboard = 1
                Form3.oldClipboard.Image = Clipboard.GetImage
            End If
            Dim exifOrientate = 0
            ' The extension check ignores case; .bmp and .dib skip the orientation check, so
            ' exifOrientate stays 0 and no rotation is applied.
            If LCase(Strings.Right(OpenFileDialog1.FileName, 4)) = ".jpg" Or LCase(Strings.Right(OpenFileDialog1.FileName, 4)) = ".jpe" Or LCase(Strings.Right(OpenFileDialog1.FileName, 5)) = ".jpeg" Or LCase(Strings.Right(OpenFileDialog1.FileName, 4)) = ".png" Or LCase(Strings.Right(OpenFileDialog1.FileName, 4)) = ".tif" Or LCase(Strings.Right(OpenFileDialog1.FileName, 5)) = ".tiff" Then
                ' The old result is removed first so the loop below can only end on a value
                ' written after this request.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", OpenFileDialog1.FileName)
                ' The file path is handed over through the settings store, and the helper is
                ' started hidden and not waited on; the answer is read back by polling the same
                ' settings key.
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe""" & " /chkorientation", AppWinStyle.Hide)
                Dim tmrstart As Double = Date.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                ' The loop busy-waits while the key still yields the 99999 default, and gives up
                ' after 5000 ms measured from a fixed epoch; the UI thread is blocked meanwhile.
                Do Until CDbl(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999)) <> 99999
                    If tmrstart + 5000 < Date.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Do
                Loop
                ' If the helper never answered, the default 0 leaves the image unrotated.
                exifOrientate = CInt(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0))
            End If
            Dim fs As System.IO.FileStream
            ' The image is copied into a new Bitmap so that the source image and stream can be
            ' released and the file is not held open.
            fs = New System.IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open, IO.FileAccess.Read)
            ' Clearing first matters: if loading fails, the error is skipped and TempField.Image
            ' stays Nothing, which the check below catches.
            Form3.TempField.Image = Nothing
            Dim srcImg As Image = Image.FromStream(fs)
            Form3.TempField.Image = New Bitmap(srcImg)
            srcImg.Dispose()
            fs.Close()
            If Form3.TempField.Image Is Nothing Then
                Cursor = Cursors.Arrow
                If Form3.lang.Text = "1" Then
                    MsgBox("The image could not be opened.", MsgBoxStyle.Exclamation, "Insert Image")
                Else
                    MsgBox("Das Bild konnte nicht geöffnet werden.", MsgBoxStyle.Exclamation, "Bild einfügen")
                End If
                Exit Sub
            End If
            Dim correctPaste = 1
            ' DrawImage with three points maps the source's upper-left, upper-right and lower-left
            ' corners. Here they go to (W,H), (0,H) and (W,-1), turning the image upside down at
            ' the same size.
            If exifOrientate = 3 Then 'Rotate 180°
                Dim buildImg As Drawing.Bitmap
                Dim imgArray(2) As Drawing.Point
                imgArray(0) = New Point(Form3.TempField.Image.Width, Form3.TempField.Image.Height)
                imgArray(1) = New Point(0, Form3.TempField.Image.Height)
                imgArray(2) = New Point(Form3.TempField.Image.Width, -1)
                buildImg = New Bitmap(Form3.TempField.Image.Width, Form3.TempField.Image.Height)
                Using g As Graphics = Graphics.FromImage(buildImg)
                    g.DrawImage(Form3.TempField.Image, imgArray)
                End Using
                Clipboard.SetImage(buildImg)
                correctPaste = 0
            End If
            ' The target is H by W, so a 400x300 source gives a 300x400 bitmap. Upper-left goes to
            ' the top-right (H,0), upper-right to the bottom-right (H,W) and lower-left to (0,0),
            ' turning the image a quarter clockwise.
            If exifOrientate = 6 Then 'Rotate 90° clockwise
                Dim buildImg As Drawing.Bitmap
                Dim imgArray(2) As Drawing.Point
                imgArray(0) = New Point(Form3.TempField.Image.Height, 0)
                imgArray(1) = New Point(Form3.TempField.Image.Height, Form3.TempField.Image.Width)
                imgArray(2) = New Point(0, 0)
                buildImg = New Bitmap(Form3.TempField.Image.Height, Form3.TempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(buildImg)
                    g.DrawImage(Form3.TempField.Image, imgArray)
                End Using
                Clipboard.SetImage(buildImg)
                correctPaste = 0
            End If
            ' Values 8 and 9 share this branch. Upper-left goes to the bottom-left (0,W),
            ' upper-right to (0,0) and lower-left to (H,W), again giving an H by W bitmap.
            If exifOrientate = 8 Or exifOrientate = 9 Then 'Rotate 90° counter-clockwise
                Dim buildImg As Drawing.Bitmap
                Dim imgArray(2) As Drawing.Point
                imgArray(0) = New Point(0, Form3.TempField.Image.Width)
                imgArray(1) = New Point(0, 0)
                imgArray(2) = New Point(Form3.TempField.Image.Height, Form3.TempField.Image.Width)
                buildImg = New Bitmap(Form3.TempField.Image.Height, Form3.TempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(buildImg)
                    g.DrawImage(Form3.TempField.Image, imgArray)
                End Using
                Clipboard.SetImage(buildImg)
                correctPaste = 0
            End If
            ' When a rotation ran, its result is already on the clipboard; any other orientation
            ' value puts the unrotated copy there instead.
            If correctPaste = 1 Then
                Clipboard.SetImage(Form3.TempField.Image.Clone)
            End If
            If Clipboard.GetImage.Width > Form3.maxImageWidth.Width Then
                Cursor = Cursors.Arrow
                Dim resizeimage
                If Form3.lang.Text = "1" Then
                    resizeimage = MsgBox("The image to be inserted is very large. Do you want to downsize it?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Insert Image")
                Else
                    resizeimage = MsgBox("Das einzufügende Bild ist sehr groß. Möchten Sie es verkleinern?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Bild einfügen")
                End If
                Cursor = Cursors.WaitCursor
                If resizeimage = MsgBoxResult.Yes Then
                    Cursor = Cursors.WaitCursor
                    Dim clpImg = Clipboard.GetImage
                    ' The height keeps the aspect ratio. For example, a 4000x3000 image with a
                    ' limit of 800 becomes 800 by 800/(4000/3000) = 600.
                    Dim newImg As New Drawing.Bitmap(clpImg, Form3.maxImageWidth.Width, Form3.maxImageWidth.Width / (clpImg.Width / clpImg.Height))
                    Clipboard.SetImage(newImg)
                End If
            End If
            ' Pasting the clipboard image is how the picture enters the rich text at the caret.
            RichTextBox1.Paste()
            ' After the clipboard is cleared, an image saved at the start is put back; other
            ' clipboard content is lost.
            Clipboard.Clear()
            isRichtext = 1
            If oldClipboard = 1 Then
                Clipboard.SetImage(Form3.oldClipboard.Image)
            End If
            Cursor = Cursors.Arrow
        End If
    End Sub
    Private Sub LinksbündigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LinksbündigToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' Alignment applies to the paragraphs touched by the selection; the change is flagged and
        ' the status refreshed.
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
        changed = 1
        isRichtext = 1
        updateStatus()
        Cursor = Cursors.Arrow
    End Sub
    Private Sub RechtsbündigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechtsbündigToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Right
        changed = 1
        isRichtext = 1
        updateStatus()
        Cursor = Cursors.Arrow
    End Sub
    Private Sub ZentriertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZentriertToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
        changed = 1
        isRichtext = 1
        updateStatus()
        Cursor = Cursors.Arrow
    End Sub
    Private Sub ErweiterteZwischenablageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErweiterteZwischenablageToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The helper is started visible with /eclp, and the editor does not wait for it.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe""" & " /eclp", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub
    Private Sub OperationCenterHilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OperationCenterHilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form3.lang.Text = "1" Then
            ' The helper program gets 44EN for English and 44 otherwise.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 44EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 44", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub
    Private Sub SchließenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchließenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Me.Close()
    End Sub
    Private Sub SchriftartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchriftartToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' The dialog starts with the selection's current font and colour, so confirming unchanged
        ' values keeps the look.
        FontDialog1.Font = RichTextBox1.SelectionFont
        FontDialog1.Color = RichTextBox1.SelectionColor
        ' Cancelling keeps the selection as it was; unlike the alignment handlers, this path
        ' neither sets changed nor calls updateStatus.
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RichTextBox1.SelectionFont = FontDialog1.Font
            RichTextBox1.SelectionColor = FontDialog1.Color
            isRichtext = 1
        End If
    End Sub
    Private Sub AufzählungszeichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufzählungszeichenToolStripMenuItem.Click
        On Error Resume Next
        isRichtext = 1
        checkHideMenu()
        ' Bullets are toggled from the selection's current state, so a second click removes them
        ' again.
        If RichTextBox1.SelectionBullet = True Then
            RichTextBox1.SelectionBullet = False
        Else
            RichTextBox1.SelectionBullet = True
        End If
        updateStatus()
    End Sub
End Class
