''' <summary>
''' Full-screen viewer that steps through the pictures listed on Form4, using the work basket when
''' it holds more than one entry and the file list otherwise. NextImage is the one place pictures
''' are loaded: the arrow keys, the slideshow timer, the public step methods and deleteFile all end
''' in it, and it leaves bildPos one past the picture it showed. Before a JPEG, PNG or TIFF is
''' shown, a helper program reports through the registry how to turn it. The form fades in through
''' Timer5 and fades out through Timer6, which ends in closeMe and hands control back to Form3,
''' while Timer3 and the mouse-move handler hide an idle cursor.
''' </summary>
Public Class Form5
    ''' <summary>
    ''' Index into the browsed list of the picture NextImage loads next; while a picture is on
    ''' screen it sits at bildPos - 1.
    ''' </summary>
    Dim bildPos = 0
    ''' <summary>
    ''' Path of the picture last chosen by NextImage or passed to initForm; Delete and F4 act on it.
    ''' </summary>
    Dim curFile As String
    ''' <summary>
    ''' Set to 1 by deleteFile so that closeMe has Form3 reread its file list.
    ''' </summary>
    Dim fileDeleted
    ''' <summary>
    ''' Set to 1 by setGotoEdit; closeMe then starts Form3.Timer8.
    ''' </summary>
    Dim gotoEdit
    ''' <summary>
    ''' 1 while the cursor is shown, 0 after Timer3 hid it, so Cursor.Show and Cursor.Hide are
    ''' called only when the state changes.
    ''' </summary>
    Dim isMouseVisible
    ''' <summary>
    ''' 1 after a right click opened the context menu; the next left click only clears it instead of
    ''' closing the viewer, and cursor hiding waits meanwhile.
    ''' </summary>
    Dim menuOpen
    Dim nextEffekt As String
    ''' <summary>
    ''' Opacity step from 0 to 10; Timer5 counts it up and Timer6 counts it down, with opacity set
    ''' to t / 10.
    ''' </summary>
    Dim t
    ''' <summary>
    ''' Last mouse position seen by PictureBox1_MouseMove, used to ignore small jitter.
    ''' </summary>
    Dim oldX
    Dim oldY
    '***************************************************************************************************************
    '*** Subroutine:    Methoden zur Verarbeitung von Form5
    '***************************************************************************************************************
    Public Sub setGotoEdit()
        On Error Resume Next
        ' The current file goes to Form3 before the flag is set; the flag takes effect only when
        ' closeMe runs, as it does after F4.
        Form3.setFileToEdit(curFile)
        gotoEdit = 1
    End Sub
    Public Sub setBildPos(p)
        On Error Resume Next
        bildPos = p
    End Sub
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        ' A left click starts the fade-out close through Timer6, unless it is the click that
        ' dismisses an open context menu.
        If e.Button = MouseButtons.Left Then
            If menuOpen = 1 Then
                menuOpen = 0
                Exit Sub
            End If
            Timer6.Enabled = True
        End If
        ' A right click opens the context menu, so menuOpen is marked for the next left click and
        ' for Timer3.
        If e.Button = MouseButtons.Right Then
            menuOpen = 1
        End If
    End Sub
    Public Sub Form5_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            Timer1.Enabled = False
            Timer6.Enabled = True
        End If
        If e.KeyCode = Keys.Delete Then
            Dim ffs As String
            ' Font size comes from the settings, default 8, and is capped at 9 for the label on
            ' Form7.
            ffs = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
            Dim ffs1, ffs2 As String
            ffs1 = ffs
            ffs2 = ffs
            If ffs > 11 Then ffs1 = 11
            If ffs > 9 Then ffs2 = 9
            Form7.Label1.Font = New System.Drawing.Font(Form3.ToolStripButton7.Font.Name, ffs2)
            Form7.Label1.Text = curFile
            ' Form7 is shown maximized and invisible so its full width can be read, then set to
            ' Normal with that width kept; its Timer1 is restarted by switching it off and on.
            Form7.WindowState = FormWindowState.Maximized
            Form7.Opacity = 0
            Form7.Show()
            Dim width As String
            width = Form7.Width
            Form7.WindowState = FormWindowState.Normal
            Form7.Width = width
            Form7.Timer1.Enabled = False
            Form7.Timer1.Enabled = True
            Dim fragen
            ' The prompt is in English when Form4.lang holds "1" and in German otherwise; Form7 is
            ' closed whatever the answer.
            If Form4.lang.Text = "1" Then
                fragen = MsgBox("Do you want to delete the selected photo?" + Chr(13) + Chr(10) + "Recovering from the Recycle Bin is not possible.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete")
            Else
                fragen = MsgBox("Soll das ausgewählte Foto gelöscht werden?" + Chr(13) + Chr(10) + "Eine Wiederherstellung über den Papierkorb ist nicht möglich.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen")
            End If
            Form7.Close()
            If fragen = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
            deleteFile()
        End If
        ' Left steps back one picture: bildPos is one past the shown index, so subtracting 2 makes
        ' NextImage load the previous one. Example: index 3 shown, bildPos 4 becomes 2, index 2 is
        ' shown and bildPos is 3. At the first picture (bildPos 1) nothing happens.
        If e.KeyCode = Keys.Left Then
            If bildPos < 2 Then Exit Sub
            bildPos = bildPos - 2
            NextImage()
        End If
        If e.KeyCode = Keys.Right Then
            ' Right stops at the last picture: with 5 pictures and index 4 shown, bildPos is 5 and
            ' equals the count.
            If bildPos >= bildAnzahl() Then Exit Sub
            NextImage()
        End If
        ' F4 leaves the viewer to edit the current file.
        If e.KeyCode = Keys.F4 Then
            setGotoEdit()
            closeMe()
        End If
        Exit Sub
    End Sub
    Public Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Timer1 is one-shot: each tick switches it off before advancing.
        Timer1.Enabled = False
        NextImage()
    End Sub
    Public Sub NextImage()
        On Error Resume Next
        Timer1.Enabled = False
        Dim exitSub
        exitSub = 0
        ' The work basket is browsed only when it has more than one entry. Past the end of the
        ' list, the picture and infoDisplay are hidden and nothing is loaded.
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            If bildPos >= Form4.Sammelkorb_work.Items.Count Then
                exitSub = 1
            End If
        Else
            If bildPos >= Form4.Dateien.Items.Count Then
                exitSub = 1
            End If
        End If
        If exitSub = 1 Then
            PictureBox1.Visible = False
            infoDisplay.Visible = False
            Exit Sub
        End If
        PictureBox1.Visible = True
        Dim file As String
        Dim dateicount As String
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            file = Form4.Sammelkorb_work.Items(bildPos).ToString
            dateicount = Str(Form4.Sammelkorb_work.Items.Count)
        Else
            file = Form4.Dateien.Items(bildPos).ToString
            dateicount = Str(Form4.Dateien.Items.Count)
        End If
        curFile = file
        Dim orientation As Integer
        Dim rotiert As Integer
        Dim dimResultTime As Double
        Dim startDate As DateTime
        Dim elapsed As TimeSpan
        orientation = 1
        rotiert = 0
        ' Only names ending in the JPEG, PNG and TIFF extensions, compared in lower case, get an
        ' orientation check; other files keep rotiert 0 and are shown as stored.
        If LCase(Strings.Right(file, 4)) = ".jpg" Or LCase(Strings.Right(file, 4)) = ".jpe" Or LCase(Strings.Right(file, 5)) = ".jpeg" Or LCase(Strings.Right(file, 4)) = ".png" Or LCase(Strings.Right(file, 4)) = ".tif" Or LCase(Strings.Right(file, 5)) = ".tiff" Then
            ' The request goes through the registry: the old result is deleted so it cannot be
            ' taken for this file's, the path is written, and the helper in the application folder
            ' is started hidden without waiting for it.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
            SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", file)
            Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe"" /chkorientation", AppWinStyle.Hide, False)
            ' Elapsed time is counted in milliseconds from a fixed point so that the loop below
            ' can stop after 5000 ms.
            startDate = New DateTime(2016, 1, 1, 0, 0, 0)
            elapsed = DateTime.UtcNow - startDate
            dimResultTime = elapsed.TotalMilliseconds
            ' Polls until the helper writes a result; 99999 is the default returned while the
            ' value is absent. After 5 seconds the loop gives up, the read below then yields 0,
            ' and no turn is applied.
            While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999
                elapsed = DateTime.UtcNow - startDate
                If dimResultTime + 5000 < elapsed.TotalMilliseconds Then Exit While
            End While
            rotiert = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
        End If

        ' The pictures shown before are released first, so a file that cannot be read leaves the
        ' view empty instead of showing the last picture under this file's name.
        Form4.tempField.Image.Dispose()
        Form4.tempField.Image = Nothing
        Dim altesBild As Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        ' Form4.Clear.Image is the shared image that closeMe puts in the box, so it is not
        ' disposed; any other previous picture was this form's own bitmap.
        If altesBild IsNot Form4.Clear.Image Then altesBild.Dispose()
        ' The image is decoded from a stream that is closed right away, so no open handle is kept
        ' on the file that Delete would later remove. The decoder may still read from its stream,
        ' so a copy made before closing it is kept.
        Dim sr As New System.IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read)
        Dim bild As Image = Image.FromStream(sr)
        Form4.tempField.Image = New Bitmap(bild)
        bild.Dispose()
        sr.Close()
        ' perf stays 1 when no turn is needed. The box then gets a clone, so tempField can be
        ' disposed on the next call without touching the display.
        Dim perf = 1
        ' DrawImage maps the source's upper-left, upper-right and lower-left corners to the three
        ' points. Here they go to (W,H), (0,H) and (W,0), which turns the picture half a turn in a
        ' bitmap of the same size.
        If rotiert = 3 Then
            Dim facesPoint As Point()
            ReDim facesPoint(2)
            facesPoint(0) = New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
            facesPoint(1) = New Point(0, Form4.tempField.Image.Height)
            facesPoint(2) = New Point(Form4.tempField.Image.Width, 0)
            Dim imageInput As Bitmap
            Dim gfx As Graphics
            imageInput = New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
            gfx = Graphics.FromImage(imageInput)
            gfx.DrawImage(Form4.tempField.Image, facesPoint)
            gfx.Dispose()
            PictureBox1.Image = imageInput
            perf = 0
        End If
        ' The corners go to (H,0), (H,W) and (0,0) in an H by W bitmap, so the top edge becomes
        ' the right edge: a quarter turn clockwise. Example: a 4000 by 3000 picture becomes 3000
        ' by 4000.
        If rotiert = 6 Then
            Dim facesPoint As Point()
            ReDim facesPoint(2)
            facesPoint(0) = New Point(Form4.tempField.Image.Height, 0)
            facesPoint(1) = New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
            facesPoint(2) = New Point(0, 0)
            Dim imageInput As Bitmap
            Dim gfx As Graphics
            imageInput = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
            gfx = Graphics.FromImage(imageInput)
            gfx.DrawImage(Form4.tempField.Image, facesPoint)
            gfx.Dispose()
            PictureBox1.Image = imageInput
            perf = 0
        End If
        ' The corners go to (0,W), (0,0) and (H,W), so the top edge becomes the left edge running
        ' upward: a quarter turn counter-clockwise, again into an H by W bitmap.
        If rotiert = 8 Or rotiert = 9 Then
            Dim facesPoint As Point()
            ReDim facesPoint(2)
            facesPoint(0) = New Point(0, Form4.tempField.Image.Width)
            facesPoint(1) = New Point(0, 0)
            facesPoint(2) = New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
            Dim imageInput As Bitmap
            Dim gfx As Graphics
            imageInput = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
            gfx = Graphics.FromImage(imageInput)
            gfx.DrawImage(Form4.tempField.Image, facesPoint)
            gfx.Dispose()
            PictureBox1.Image = imageInput
            perf = 0
        End If
        If perf = 1 Then
            PictureBox1.Image = Form4.tempField.Image.Clone
        End If
        ' Fit mode decides for each picture whether it is larger than the form, as sizeFit does.
        If AnBildschirmAnpassenToolStripMenuItem.Checked Then PictureBox1.SizeMode = IIf(PictureBox1.Image.Width > Me.Width Or PictureBox1.Image.Height > Me.Height, PictureBoxSizeMode.Zoom, PictureBoxSizeMode.CenterImage)
        ' Leaves bildPos one past the picture just shown, which the step and delete logic rely on.
        bildPos = bildPos + 1
    End Sub
    '***************************************************************************************************************
    '*** Subroutine:    Methoden zur Verarbeitung von Form5
    '***************************************************************************************************************
    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Sizes the picture box to the form when the form loads.
        Form5_Resize(Me, e)
    End Sub
    Private Sub Form5_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        On Error Resume Next
        ' Clicks on the form outside the picture box are handled like clicks on the picture.
        PictureBox1_MouseDown(Me, e)
    End Sub
    Private Sub Form5_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        On Error Resume Next
        ' Releasing the left button on the form starts the fade-out close.
        If e.Button <> MouseButtons.Left Then Exit Sub
        Timer6.Enabled = True
    End Sub
    Private Sub Form5_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        PictureBox1.Width = Me.Width
        PictureBox1.Height = Me.Height
    End Sub
    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs)
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Pressing on Label1 pauses the slideshow timer, and releasing the button starts the
        ' fade-out close.
        Timer1.Enabled = False
    End Sub
    Private Sub Label1_MouseUp(sender As Object, e As MouseEventArgs)
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        Timer6.Enabled = True
    End Sub
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        On Error Resume Next
        If menuOpen = 1 Then
            Exit Sub
        End If
        Dim ok = 0
        ' A move of 8 pixels or less on both axes since the last event counts as jitter: it
        ' neither shows the cursor nor restarts the hide delay. oldX and oldY are updated on every
        ' event.
        If e.X - oldX < -8 Or e.X - oldX > 8 Then ok = 1
        If e.Y - oldY < -8 Or e.Y - oldY > 8 Then ok = 1
        If ok = 1 Then
            ' Restarting Timer3 postpones hiding the cursor until the mouse rests for one full
            ' interval.
            Timer3.Enabled = False
            Timer3.Enabled = True
            If isMouseVisible = 0 Then
                Cursor.Show()
                isMouseVisible = 1
            End If
        End If
        oldX = e.X
        oldY = e.Y
    End Sub
    Public Sub initForm(p As String)
        On Error Resume Next
        isMouseVisible = 1
        menuOpen = 0
        oldX = 0
        oldY = 0
        PictureBox1.Visible = True
        bildPos = 0
        fileDeleted = 0
        t = 0
        ' An empty path keeps the previous curFile. The view mode from the settings is 0 for fit,
        ' 1 for original size and 2 for fill, with 2 as the default; the chosen method stores the
        ' mode back.
        If Len(p) > 0 Then curFile = p
        If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2") = "0" Then
            sizeFit()
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2") = "1" Then
            sizeOrig()
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2") = "2" Then
            sizeFull()
        End If
        ' Starts the idle delay after which Timer3 hides the cursor.
        Timer3.Enabled = False
        Timer3.Enabled = True
    End Sub
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        ' With the transparency setting on, each tick raises opacity by 0.1 until t reaches 10;
        ' with it off, the form becomes opaque at once.
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then
            If t = 10 Then
                Timer5.Enabled = False
                Exit Sub
            End If
            t = t + 1
            Me.Opacity = t / 10
        Else
            Timer5.Enabled = False
            t = 10
            Me.Opacity = 1
        End If
    End Sub
    Public Sub closeMe()
        On Error Resume Next
        ' Puts the shared blank image in the box, which NextImage takes care not to dispose.
        PictureBox1.Image = Form4.Clear.Image
        Cursor.Show()
        Form3.Show()
        ' Form3 rereads its list only after a deletion, and Form3.Timer8 is started only after
        ' setGotoEdit.
        If fileDeleted = 1 Then
            Form3.EinlesenLokal()
        End If
        If gotoEdit = 1 Then
            Form3.Timer8.Enabled = True
        End If
        Me.Close()
    End Sub
    Public Sub deleteFile()
        On Error Resume Next
        ' Attributes are cleared first so that a read-only file can be deleted. The lists change
        ' only if the file is really gone.
        System.IO.File.SetAttributes(curFile, 0)
        My.Computer.FileSystem.DeleteFile(curFile)
        If System.IO.File.Exists(curFile) = False Then
            Form4.Dateien.Items.Remove(curFile)
            ' Browsed from the work basket, the entry leaves it too. With one entry left, the file
            ' list is shown from that entry on, as when viewing starts (bildPos is then one past it).
            If Form4.Sammelkorb_work.Items.Count > 1 Then
                Form4.Sammelkorb_work.Items.Remove(curFile)
                If Form4.Sammelkorb_work.Items.Count = 1 Then bildPos = Form4.Dateien.Items.IndexOf(Form4.Sammelkorb_work.Items(0)) + 1
            End If
        End If
        fileDeleted = 1
        ' bildPos moves back one so NextImage loads the entry that slid into the deleted one's
        ' place. Example: index 2 of 5 shown (bildPos 3); after removal bildPos 2 shows the former
        ' index 3. Had the last one been shown (bildPos 5), 4 equals the new count and drops to 3,
        ' showing the new last picture. If the file was not removed, the same picture is shown
        ' again.
        bildPos = bildPos - 1
        ' With no files left, the viewer closes instead of loading.
        If Form4.Dateien.Items.Count = 0 Then
            closeMe()
            Exit Sub
        End If
        If bildPos >= bildAnzahl() Then bildPos = bildPos - 1
        NextImage()
    End Sub
    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        Timer1.Enabled = False
        ' Stops the slideshow and starts the fade-out close.
        Timer6.Enabled = True
    End Sub
    Public Sub geheZurück()
        On Error Resume Next
        ' Same step-back and step-forward logic as the Left and Right keys.
        If bildPos < 2 Then Exit Sub
        bildPos = bildPos - 2
        NextImage()
    End Sub
    ''' <summary>
    ''' The number of pictures that NextImage browses: the work basket's when it holds more than one
    ''' entry, else the file list's.
    ''' </summary>
    Private Function bildAnzahl() As Integer
        If Form4.Sammelkorb_work.Items.Count > 1 Then Return Form4.Sammelkorb_work.Items.Count
        Return Form4.Dateien.Items.Count
    End Function
    Public Sub geheVorwärts()
        On Error Resume Next
        If bildPos >= bildAnzahl() Then Exit Sub
        NextImage()
    End Sub
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        On Error Resume Next
        ' Waits while a fade-in is still running. It then lowers opacity by 0.1 each tick and
        ' calls closeMe at 0, or closes at once when the transparency setting is off.
        If Timer5.Enabled = True Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then
            If t = 0 Then
                Timer6.Enabled = False
                closeMe()
                Exit Sub
            End If
            t = t - 1
            Me.Opacity = t / 10
        Else
            t = 0
            Timer6.Enabled = False
            closeMe()
        End If
    End Sub
    Private Sub AnBildschirmAnpassenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnBildschirmAnpassenToolStripMenuItem.Click
        On Error Resume Next
        sizeFit()
    End Sub
    Private Sub BildfüllendToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BildfüllendToolStripMenuItem.Click
        On Error Resume Next
        sizeFull()
    End Sub
    Private Sub OriginalgrößeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OriginalgrößeToolStripMenuItem.Click
        On Error Resume Next
        sizeOrig()
    End Sub
    Public Sub sizeFit()
        On Error Resume Next
        AnBildschirmAnpassenToolStripMenuItem.Checked = True
        BildfüllendToolStripMenuItem.Checked = False
        OriginalgrößeToolStripMenuItem.Checked = False
        ' Each size method stores its mode for the next initForm and clears menuOpen, since it is
        ' chosen from the context menu.
        SaveSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "0")
        ' Zoom is used only for pictures larger than the form; smaller ones are centred at
        ' original size. NextImage repeats this check for each new picture.
        If PictureBox1.Image.Width > Me.Width Or PictureBox1.Image.Height > Me.Height Then
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        Else
            PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        End If
        menuOpen = 0
    End Sub
    Public Sub sizeFull()
        On Error Resume Next
        AnBildschirmAnpassenToolStripMenuItem.Checked = False
        BildfüllendToolStripMenuItem.Checked = True
        OriginalgrößeToolStripMenuItem.Checked = False
        SaveSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2")
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        menuOpen = 0
    End Sub
    Public Sub sizeOrig()
        On Error Resume Next
        AnBildschirmAnpassenToolStripMenuItem.Checked = False
        BildfüllendToolStripMenuItem.Checked = False
        OriginalgrößeToolStripMenuItem.Checked = True
        SaveSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "1")
        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        menuOpen = 0
    End Sub
    Private Sub InDieZwischenablagekopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InDieZwischenablagekopierenToolStripMenuItem1.Click
        On Error Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Copies the picture as displayed, including any turn applied by NextImage.
        Clipboard.SetImage(PictureBox1.Image)
        menuOpen = 0
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub InDieZwischenablagekopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InDieZwischenablagekopierenToolStripMenuItem.Click
        On Error Resume Next
        ' A second menu entry for the same copy action.
        InDieZwischenablagekopierenToolStripMenuItem1_Click(Me, e)
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        ' Hides the cursor once per idle period, but not while the context menu is marked open.
        If isMouseVisible = 0 Then
            Exit Sub
        End If
        If menuOpen = 1 Then
            Exit Sub
        End If
        Cursor.Hide()
        isMouseVisible = 0
    End Sub
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        ' Opening the context menu shows the cursor and restarts the idle delay.
        Timer3.Enabled = False
        Timer3.Enabled = True
        If isMouseVisible = 0 Then
            Cursor.Show()
            isMouseVisible = 1
        End If
    End Sub
End Class
