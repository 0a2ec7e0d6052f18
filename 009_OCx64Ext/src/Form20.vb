''' <summary>
''' Lets the user drag a rectangle over a full-screen image and turns it into either a cropped
''' picture or a saved capture area. Mouse handlers on the form and on both labels record the drag
''' start and end in form coordinates. Timer1 repaints the dark background with the current
''' rectangle and its size, and a left-button release calls EndVerarbeitung. EndVerarbeitung crops
''' Form19's background image into Form18.PictureBox2. Then, depending on whether Label1's text
''' starts with a space, it either saves or clears the capture-area settings and reshows Form21, or
''' builds a shadowed preview for Form18. Init resets the rectangle and the redraw delay before a
''' new selection.
''' </summary>
Public Class Form20
    ''' <summary>
    ''' Drag corners in this form's client coordinates; the label handlers add the label's Left and
    ''' Top so all four stay in one space. Init sets them to -99, and Enter sets them to 0 so the
    ''' selection collapses to an empty one.
    ''' </summary>
    Dim beginX, beginY, endX, endY As Integer
    ''' <summary>
    ''' Number of Timer1 ticks with a non-empty drag to skip before the rectangle is first drawn;
    ''' Init sets it to 3.
    ''' </summary>
    Dim ignoreFirstMouseMove As Integer
    ''' <summary>
    ''' Shared so the tooltip from the previous preview can be disposed when a new one replaces it,
    ''' even though each finished selection closes this form.
    ''' </summary>
    Private Shared vorschauTipp As ToolTip

    Private Sub Form20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Enter zeroes the drag so EndVerarbeitung takes the small-selection path and uses the
        ' whole Form19 image.
        If e.KeyCode = Keys.Enter Then
            beginX = 0
            beginY = 0
            endX = 0
            endY = 0
            EndVerarbeitung()
        End If
        If e.KeyCode = Keys.Escape Then
            Hide()
            Form19.Hide()
            ' A leading space in Label1 marks capture-area mode, the same test EndVerarbeitung
            ' uses; cancelling there unchecks Form21's box instead of returning to Form17.
            If Strings.Left(Label1.Text, 1) = " " Then
                Form21.CheckBox1.Checked = False
                Form21.Hide()
                Form21.Show()
            Else
                Form17.Hide() : Form17.Opacity = 1.0 : Form17.Show() : Form17.Timer4.Enabled = True
            End If
            Close()
        End If
    End Sub

    Private Sub Form20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            beginX = e.X
            beginY = e.Y
        End If
    End Sub

    Private Sub Form20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        On Error Resume Next
        ' Moves without the left button held are ignored, so hovering never changes the selection.
        If e.Button = MouseButtons.Left Then
            endX = e.X
            endY = e.Y
        End If
    End Sub

    Private Sub Form20_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            endX = e.X
            endY = e.Y
            EndVerarbeitung()
        End If
    End Sub

    Public Sub EndVerarbeitung()
        On Error Resume Next
        ' The Sound setting defaults to 1 when missing, so the swipe sound plays unless it has
        ' been set to another number.
        If CDbl(GetSetting(appname:="Operation Center x64 Platform", section:="Settings", key:="Sound", Default:=1)) = 1 Then
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Swipe", AudioPlayMode.Background)
        End If

        Dim ablageX As Integer
        Dim ablageW As Integer
        Dim ablageY As Integer
        Dim ablageH As Integer

        ' Normalizes the drag so X/Y is the top-left corner and W/H are non-negative whichever way
        ' the user dragged; for example a drag from (100,50) to (40,200) gives X=40, W=60, Y=50,
        ' H=150.
        ablageX = beginX
        ablageW = endX - beginX
        ablageY = beginY
        ablageH = endY - beginY
        If endX < beginX Then
            ablageX = endX
            ablageW = beginX - endX
        End If
        If endY < beginY Then
            ablageY = endY
            ablageH = beginY - endY
        End If
        ' A drag with no width or no height counts as a click.
        If ablageW = 0 Or ablageH = 0 Then ablageW = 0 : ablageH = 0

        ' Selections under 10 pixels in both directions count as a click and take the whole Form19
        ' image; a 5 by 200 strip is still cropped, while a 300 by 0 line was already turned into
        ' 0 by 0 above.
        If (ablageW > -10 And ablageW < 10 And ablageH > -10 And ablageH < 10) Then
            Form18.PictureBox2.Image = Form19.BackgroundImage
        Else
            Dim srcBM As New Bitmap(Form19.BackgroundImage)
            Dim destBM As New Bitmap(ablageW, ablageH)
            Dim noflikergrafix As Graphics
            noflikergrafix = Graphics.FromImage(destBM)
            Using (noflikergrafix)
                ' Drawing the source at the negated corner shifts it so the source pixel at (X,Y)
                ' lands on the destination's origin and everything outside the W by H bitmap is
                ' clipped; in the example above, source (40,50) becomes (0,0) of a 60 by 150 crop.
                noflikergrafix.DrawImage(srcBM, 0 - ablageX, 0 - ablageY)
            End Using
            srcBM.Dispose()
            Form18.PictureBox2.Image = destBM
        End If

        Hide()
        Form19.Hide()

        ' Capture-area mode: a click clears the four stored area keys and unchecks
        ' Form21.CheckBox1, while a real selection stores it.
        If Strings.Left(Label1.Text, 1) = " " Then
            If (ablageW > -10 And ablageW < 10 And ablageH > -10 And ablageH < 10) Then
                Form21.CheckBox1.Checked = False
                DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X1")
                DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X2")
                DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y1")
                DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y2")
            Else
                ' X2 and Y2 receive the width and height rather than the far corner, so code
                ' reading these keys has to treat them as sizes.
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X1", CStr(ablageX))
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y1", CStr(ablageY))
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X2", CStr(ablageW))
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y2", CStr(ablageH))
            End If
            Form21.Hide() : Form21.Show()
        Else
            ' Preview mode: the old shared tooltip is disposed before the new one is kept, and the
            ' tooltip shows the chosen image's size, worded according to Form1.lang.
            Dim targetJob As New ToolTip
            If vorschauTipp IsNot Nothing Then vorschauTipp.Dispose()
            vorschauTipp = targetJob
            If Form1.lang.Text = "1" Then
                targetJob.SetToolTip(Form18.PictureBox1, Form18.PictureBox2.Image.Width.ToString & "x" & Form18.PictureBox2.Image.Height.ToString & " pixels")
            Else
                targetJob.SetToolTip(Form18.PictureBox1, Form18.PictureBox2.Image.Width.ToString & "x" & Form18.PictureBox2.Image.Height.ToString & " Pixel")
            End If

            Dim dickFarbe As Bitmap
            Dim bitmapDick As Graphics
            ' The canvas is 2.6 percent taller than the image so the shadow can show below it; a
            ' 1000 by 500 image gets a 1000 by 513 canvas.
            dickFarbe = New Bitmap(Form18.PictureBox2.Image.Width, CInt(Form18.PictureBox2.Image.Height * 1.026))
            bitmapDick = Graphics.FromImage(dickFarbe)

            Using (bitmapDick)
                bitmapDick.Clear(Color.Transparent)
                ' Thirteen nearly transparent rectangles, each starting 0.2 percent further right
                ' and down and 0.4 percent narrower, stack up so the overlap gets darker toward
                ' the middle; for 1000 by 500 the first spans x 20 to 980 ending at row 501 and
                ' the last x 44 to 956 ending at row 513.
                Using schatten As New SolidBrush(Color.FromArgb(6, 0, 0, 0))
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.02), CInt(Form18.PictureBox2.Image.Height * 0.002), CInt(Form18.PictureBox2.Image.Width * 0.96), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.022), CInt(Form18.PictureBox2.Image.Height * 0.004), CInt(Form18.PictureBox2.Image.Width * 0.956), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.024), CInt(Form18.PictureBox2.Image.Height * 0.006), CInt(Form18.PictureBox2.Image.Width * 0.952), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.026), CInt(Form18.PictureBox2.Image.Height * 0.008), CInt(Form18.PictureBox2.Image.Width * 0.948), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.028), CInt(Form18.PictureBox2.Image.Height * 0.01), CInt(Form18.PictureBox2.Image.Width * 0.944), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.03), CInt(Form18.PictureBox2.Image.Height * 0.012), CInt(Form18.PictureBox2.Image.Width * 0.94), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.032), CInt(Form18.PictureBox2.Image.Height * 0.014), CInt(Form18.PictureBox2.Image.Width * 0.936), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.034), CInt(Form18.PictureBox2.Image.Height * 0.016), CInt(Form18.PictureBox2.Image.Width * 0.932), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.036), CInt(Form18.PictureBox2.Image.Height * 0.018), CInt(Form18.PictureBox2.Image.Width * 0.928), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.038), CInt(Form18.PictureBox2.Image.Height * 0.02), CInt(Form18.PictureBox2.Image.Width * 0.924), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.04), CInt(Form18.PictureBox2.Image.Height * 0.022), CInt(Form18.PictureBox2.Image.Width * 0.92), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.042), CInt(Form18.PictureBox2.Image.Height * 0.024), CInt(Form18.PictureBox2.Image.Width * 0.916), Form18.PictureBox2.Image.Height)
                bitmapDick.FillRectangle(schatten, CInt(Form18.PictureBox2.Image.Width * 0.044), CInt(Form18.PictureBox2.Image.Height * 0.026), CInt(Form18.PictureBox2.Image.Width * 0.912), Form18.PictureBox2.Image.Height)
                End Using
                ' The image is painted last at the origin, covering the rectangles wherever it is
                ' opaque, so in the 1000 by 500 example the shadow shows in the strip of rows 500
                ' to 512 beneath it.
                bitmapDick.DrawImage(Form18.PictureBox2.Image, 0, 0)
            End Using

            ' PictureBox1 gets a clone so the working bitmap can be disposed right away; Form18's
            ' Timer1 is started only after the form is reshown.
            Form18.PictureBox1.Image = CType(dickFarbe.Clone, Image)
            dickFarbe.Dispose()
            Form18.Hide() : Form18.Show() : Form18.Timer1.Enabled = True
        End If
        Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim finalBG As Bitmap
        Dim activeX, activeY, activeW, activeH As Integer

        ' Uses the same normalization as EndVerarbeitung, drawing each tick into a fresh bitmap
        ' that replaces the background in one step.
        activeX = beginX
        activeW = endX - beginX
        activeY = beginY
        activeH = endY - beginY

        finalBG = New Bitmap(Width, Height)
        Dim bg As Graphics
        bg = Graphics.FromImage(finalBG)
        Using (bg)
            bg.Clear(Color.FromArgb(18, 18, 18))

            Using rot As New Pen(Color.White, dpiMeasure.Width)

            If endX < beginX Then
                activeX = endX
                activeW = beginX - endX
            End If
            If endY < beginY Then
                activeY = endY
                activeH = beginY - endY
            End If

            ' With no selection yet (after Init all corners are -99, so both sizes are 0) the
            ' frame stays plain dark and Label2 is left unchanged.
            If activeW = 0 And activeH = 0 Then GoTo ausgang

            ' The countdown only runs on ticks with a non-empty selection; with Init's value of 3
            ' the rectangle first appears on the third such tick.
            If ignoreFirstMouseMove > 0 Then ignoreFirstMouseMove -= 1

            If ignoreFirstMouseMove = 0 Then
                bg.DrawRectangle(rot, activeX, activeY, activeW, activeH)
                If Form1.lang.Text = "1" Then
                    Label2.Text = activeW.ToString & " x " & activeH.ToString & " pixels"
                Else
                    Label2.Text = activeW.ToString & " x " & activeH.ToString & " Pixel"
                End If
            End If
            End Using
        End Using

ausgang:
        ' The new background is assigned before the old one is disposed, so the form never holds a
        ' disposed image.
        Dim altesBG As Image = BackgroundImage
        BackgroundImage = finalBG
        If altesBG IsNot Nothing Then altesBG.Dispose()
        Refresh()
    End Sub

    Public Sub Form20_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        ' Keeps both labels centered horizontally whenever the form size changes.
        Label1.Left = CInt(Width / 2 - Label1.Width / 2)
        Label2.Left = CInt(Width / 2 - Label2.Width / 2)
    End Sub

    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Label coordinates are shifted by the label's position so a drag that starts or
            ' passes over a label lines up with drags on the form itself.
            beginX = Label1.Left + e.X
            beginY = Label1.Top + e.Y
        End If
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            endX = Label1.Left + e.X
            endY = Label1.Top + e.Y
        End If
    End Sub

    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            endX = Label1.Left + e.X
            endY = Label1.Top + e.Y
            EndVerarbeitung()
        End If
    End Sub

    Public Sub Init()
        On Error Resume Next
        BackgroundImage = Nothing
        ' -99 in all four corners gives a zero-size selection, which Timer1 treats as nothing to
        ' draw.
        beginX = -99 : beginY = -99 : endX = -99 : endY = -99
        ignoreFirstMouseMove = 3
        Label2.Text = ""
    End Sub

    Private Sub Label2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            beginX = Label2.Left + e.X
            beginY = Label2.Top + e.Y
        End If
    End Sub

    Private Sub Label2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            endX = Label2.Left + e.X
            endY = Label2.Top + e.Y
        End If
    End Sub

    Private Sub Label2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            endX = Label2.Left + e.X
            endY = Label2.Top + e.Y
            EndVerarbeitung()
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' One-shot: the timer switches itself off and leaves the form at 82 percent opacity.
        Timer2.Enabled = False
        Opacity = 0.82
    End Sub

    Private Sub Form20_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
