''' <summary>
''' A clone-stamp retouching window for the image shown in PictureBox1. A Shift+left click records a
''' sample point and loads a stamp mask into mxy from the mask image that TrackBar1 selects. Later
''' left presses and drags copy the masked pixels from the matching place around the sample, or,
''' with U held, fill the masked area with its average colour. Each new press saves the image into
''' PictureBox2 for a one-level undo and into bitmap0 as the read source. Every control's key events
''' are passed on to the form's handlers, so the Shift and U flags stay correct whichever control
''' has focus.
''' </summary>
Public Class Form35

    ''' <summary>
    ''' baseX/baseY hold the sample point and baseX2/baseY2 the first point of the current stroke;
    ''' their difference is the copy offset used during a drag.
    ''' </summary>
    Private baseX, baseY, baseX2, baseY2 As Object
    ''' <summary>
    ''' Set to 1 once a stroke has been painted; FormClosing asks before discarding when it is 1,
    ''' and changesOld holds the previous value so undo can restore it.
    ''' </summary>
    Private changes As Object = 0
    Private changesOld As Object = 0
    ''' <summary>
    ''' 1 while a left-button drag continues; MouseUp resets it so the next press takes a fresh
    ''' snapshot.
    ''' </summary>
    Private isMoving As Object = 0
    ''' <summary>
    ''' The stamp mask, indexed (x0 + a, y0 + a) with indices 0..60, enough for the largest radius
    ''' of 30; only cells with alpha above 0 and red below 128 belong to the stamp.
    ''' </summary>
    Private mxy(60, 60) As Color
    ''' <summary>
    ''' 0 means no sample yet, 1 means a sample was taken with Shift, and undo sets it to 2;
    ''' stamping is allowed for any value except 0.
    ''' </summary>
    Private sampleTaken As Object = 0
    Private shiftPressed As Object = 0
    ''' <summary>
    ''' Counts strokes since initForm; undo checks whether exactly one exists to decide if there is
    ''' still something to commit.
    ''' </summary>
    Private steps As Object
    Private uPressed As Object = 0
    ''' <summary>
    ''' Snapshot taken when a stroke starts; all reads during the stroke come from it, so pixels
    ''' stamped earlier in the same stroke are not sampled again.
    ''' </summary>
    Private bitmap0 As Bitmap

    Public Sub New()
        InitializeComponent()
        ' PictureBox1_MouseDown has no Handles clause, so it is wired here; MouseMove also calls
        ' it directly.
        AddHandler PictureBox1.MouseDown, AddressOf PictureBox1_MouseDown
    End Sub

    Public Sub updateStamp()
        On Error Resume Next
        ' A new array resets every cell to Color.Empty (alpha 0), so cells that are not filled
        ' from the mask image stay outside the stamp.
        mxy = New Color(60, 60) {}
        ' For each size value v from 2 to 6, a mask image is read with radius a = v*5, the same
        ' radius MouseDown uses; for example v = 3 gives a = 15 and reads a 31×31 square from the
        ' image's top-left corner. Any other value leaves the mask empty.
        If TrackBar1.Value = 2 Then
            Dim bitmap2 As Bitmap = New Bitmap(Matrix_20x20.Image), a = 10
            For y0 = -a To a
                For x0 = -a To a
                    mxy(x0 + a, y0 + a) = bitmap2.GetPixel(x0 + a, y0 + a)
                Next
            Next
            ' The temporary copy is released; mxy keeps plain Color values and does not depend on
            ' it.
            bitmap2.Dispose()
        End If
        If TrackBar1.Value = 3 Then
            Dim bitmap3 As Bitmap = New Bitmap(Matrix_30x30.Image), a = 15
            For y0 = -a To a
                For x0 = -a To a
                    mxy(x0 + a, y0 + a) = bitmap3.GetPixel(x0 + a, y0 + a)
                Next
            Next
            bitmap3.Dispose()
        End If
        If TrackBar1.Value = 4 Then
            Dim bitmap4 As Bitmap = New Bitmap(Matrix_40x40.Image), a = 20
            For y0 = -a To a
                For x0 = -a To a
                    mxy(x0 + a, y0 + a) = bitmap4.GetPixel(x0 + a, y0 + a)
                Next
            Next
            bitmap4.Dispose()
        End If
        If TrackBar1.Value = 5 Then
            Dim bitmap5 As Bitmap = New Bitmap(Matrix_50x50.Image), a = 25
            For y0 = -a To a
                For x0 = -a To a
                    mxy(x0 + a, y0 + a) = bitmap5.GetPixel(x0 + a, y0 + a)
                Next
            Next
            bitmap5.Dispose()
        End If
        If TrackBar1.Value = 6 Then
            Dim bitmap6 As Bitmap = New Bitmap(Matrix_60x60.Image), a = 30
            For y0 = -a To a
                For x0 = -a To a
                    mxy(x0 + a, y0 + a) = bitmap6.GetPixel(x0 + a, y0 + a)
                Next
            Next
            bitmap6.Dispose()
        End If
    End Sub

    Private Sub Form35_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' The dialog style 36 + 4096 is a Yes/No question shown system-modal; answering No cancels
        ' the close and keeps the edits. Button6 clears changes before it closes the form, so
        ' committing does not prompt.
        If changes = 1 Then
            Dim r
            If Form1.lang.Text = "1" Then
                r = MsgBox("Do you really want to discard the changes?", 36 + 4096, "Correction Stamp")
            Else
                r = MsgBox("Möchten Sie die Änderungen wirklich verwerfen?", 36 + 4096, "Korrekturstempel")
            End If
            If r = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        changes = 0 ' Änderungszähler zurücksetzen
        changesOld = 0
    End Sub

    ''' <summary>
    ''' These flags are read only by PictureBox1_MouseDown. Escape goes through Close and therefore
    ''' through the discard prompt.
    ''' </summary>
    Private Sub Form35_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.ShiftKey Then shiftPressed = 1
        If e.KeyCode = Keys.U Then uPressed = 1
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub Form35_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.ShiftKey Then shiftPressed = 0
        If e.KeyCode = Keys.U Then uPressed = 0
    End Sub

    Private Sub Form35_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Restores the stored stamp size, default 3. Setting Value in code does not raise Scroll,
        ' so the mask is not rebuilt here.
        TrackBar1.Value = GetSetting("Operation Center x64 Platform", "Settings", "Stamp_Size", 3)
        Me.Icon = Form1.Icon
    End Sub

    ''' <summary>
    ''' Shows each scrollbar only when the picture exceeds the window; veto counts hidden bars. For
    ''' example, a 500-high picture in an 800-high form with a 17-high horizontal bar gives 500 −
    ''' 800 + 34 = −266, so the vertical bar is hidden.
    ''' </summary>
    Public Sub Resizing()
        On Error Resume Next
        Dim veto = 0
        If PictureBox1.Height - Me.Height + HScrollBar1.Height * 2 < 0 Then VScrollBar1.Visible = False : veto += 1 Else VScrollBar1.Maximum = PictureBox1.Height - Panel1.Height + HScrollBar1.Height * 2 : VScrollBar1.Visible = True
        If ((PictureBox1.Width - Me.Width) + Panel1.Width) + VScrollBar1.Width * 2 < 0 Then HScrollBar1.Visible = False : veto += 1 Else HScrollBar1.Maximum = PictureBox1.Width - Panel5.Width + (VScrollBar1.Width * 2) : HScrollBar1.Visible = True
        ' When at least one bar is hidden, the corner filler Panel4 is hidden and the bars are
        ' stretched; otherwise Panel4 fills the corner where the two bars meet.
        If veto > 0 Then
            Panel4.Visible = False
            VScrollBar1.Height = Panel1.Height
            HScrollBar1.Left = 0
            HScrollBar1.Width = My.Computer.Screen.Bounds.Width - Panel1.Width
            HScrollBar1.Top = My.Computer.Screen.Bounds.Height - HScrollBar1.Height
        Else
            Panel4.Visible = True
            VScrollBar1.Height = Panel1.Height - HScrollBar1.Height
            HScrollBar1.Left = VScrollBar1.Width
            HScrollBar1.Width = Panel5.Width - VScrollBar1.Width
            HScrollBar1.Top = Panel1.Height - HScrollBar1.Height
            Panel4.Left = 0
            Panel4.Width = VScrollBar1.Width
            Panel4.Height = HScrollBar1.Height
            Panel4.Top = HScrollBar1.Top
        End If
        ' Scrolling restarts at the origin. A picture narrower than the window has its right edge
        ' placed at Panel5's width, a picture that is only shorter sits at 0, and otherwise it
        ' starts after the vertical bar.
        VScrollBar1.Value = 0
        HScrollBar1.Value = 0
        PictureBox1.Top = 0
        If PictureBox1.Width - Me.Width + Panel1.Width + VScrollBar1.Width * 2 < 0 Then PictureBox1.Left = Panel5.Width - PictureBox1.Width Else If PictureBox1.Height - Me.Height + HScrollBar1.Height * 2 < 0 Then PictureBox1.Left = 0 Else PictureBox1.Left = VScrollBar1.Width
        ' Turning the timer off and on restarts its interval; its Tick only switches it off again.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' All KeyDown/KeyUp handlers below pass the event to the form handlers so the modifier flags
    ''' update even when a child control has focus.
    ''' </summary>
    Private Sub HScrollBar1_KeyDown(sender As Object, e As KeyEventArgs) Handles HScrollBar1.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub HScrollBar1_KeyUp(sender As Object, e As KeyEventArgs) Handles HScrollBar1.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        On Error Resume Next
        ' Subtracting the scroll value moves the picture left; when both bars are shown, the
        ' vertical bar's width is kept as the left margin.
        If Panel4.Visible = True Then PictureBox1.Left = VScrollBar1.Width - HScrollBar1.Value Else PictureBox1.Left = 0 - HScrollBar1.Value
    End Sub

    Private Sub VScrollBar1_KeyDown(sender As Object, e As KeyEventArgs) Handles VScrollBar1.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub VScrollBar1_KeyUp(sender As Object, e As KeyEventArgs) Handles VScrollBar1.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Vertical scrolling moves the picture up by the scroll value.
        PictureBox1.Top = 0 - VScrollBar1.Value
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        On Error Resume Next
        ' Re-entering MouseDown with isMoving = 1 skips the snapshot step, so the offset from the
        ' stroke's first point is kept along the drag.
        If e.Button = MouseButtons.Left Then isMoving = 1 : PictureBox1_MouseDown(Me, e)
    End Sub

    Private Sub Button2_KeyDown(sender As Object, e As KeyEventArgs)
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub Button2_KeyUp(sender As Object, e As KeyEventArgs)
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        On Error Resume Next
        ' Clones are handed over so Form29 gets image objects separate from this form's picture.
        Form29.PictureBox2.Image = PictureBox1.Image.Clone
        Form29.PictureBox1.Image = PictureBox1.Image.Clone
        ' Clearing the flags before Close stops FormClosing from asking about discarding the
        ' committed result.
        changes = 0
        changesOld = 0
        Form29.setChanges()
        Form29.updateInfo()
        Hide()
        Form29.Hide()
        Form29.Hide()
        Form29.Show()
        Me.Close()
    End Sub

    Private Sub Button6_KeyDown(sender As Object, e As KeyEventArgs) Handles Button6.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub Button6_KeyUp(sender As Object, e As KeyEventArgs) Handles Button6.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub TrackBar1_KeyDown(sender As Object, e As KeyEventArgs) Handles TrackBar1.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub TrackBar1_KeyUp(sender As Object, e As KeyEventArgs) Handles TrackBar1.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    ''' <summary>
    ''' Persists the size, then restarts Timer2 so the mask is rebuilt only after the trackbar
    ''' settles; the AppStarting cursor marks the pending rebuild.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "Stamp_Size", TrackBar1.Value)
        If sampleTaken = 1 Then Cursor = Cursors.AppStarting
        Timer2.Enabled = False
        Timer2.Enabled = True
    End Sub

    Private Sub UndoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UndoToolStripMenuItem.Click
        On Error Resume Next
        ' Restores the snapshot from the start of the last stroke, so undo goes back one stroke
        ' only. sampleTaken = 2 still allows stamping but stops checkUpdateStamp from rebuilding
        ' the mask.
        changes = changesOld : PictureBox1.Image = PictureBox2.Image.Clone : sampleTaken = 2
        ' In a single-line If, every statement after Then is conditional: only undoing the sole
        ' stroke disables committing.
        If steps = 1 Then steps = 0 : Button6.Enabled = False : AcceptButton = Nothing
    End Sub

    ''' <summary>
    ''' Shift+click takes the sample point. A click copies the sample, shaped by the stamp matrix, to
    ''' the point; while dragging the offset between sample and first point is kept. With U held
    ''' the area under the stamp is obscured (filled with its mean colour). Each new click keeps an
    ''' undo snapshot in PictureBox2.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs)
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Shift+click only records the sample and reloads the mask; nothing is painted.
        If shiftPressed = 1 Then
            baseX = e.X : baseY = e.Y
            sampleTaken = 1
            updateStamp()
            Exit Sub
        End If
        If uPressed = 0 And sampleTaken = 0 Then Exit Sub
        ' The stamp radius; for example, size 4 gives a = 20, a 41×41 square around the cursor.
        Dim a As Integer = TrackBar1.Value * 5
        If isMoving = 0 Then
            PictureBox2.Image = PictureBox1.Image.Clone
            bitmap0 = New Bitmap(PictureBox1.Image)
            baseX2 = e.X : baseY2 = e.Y
            ' changesOld keeps the state from before this stroke so undo can put it back.
            changesOld = changes : changes = 1
            steps += 1
            Button6.Enabled = True : AcceptButton = Button6
        End If
        Dim bild As New Bitmap(PictureBox1.Image)
        Dim r, g, b, n As Integer
        ' First pass: sums the snapshot colours under the mask. The mean r/n, g/n, b/n is used
        ' only in U mode.
        For y0 = -a To a
            For x0 = -a To a
                If mxy(x0 + a, y0 + a).A > 0 And mxy(x0 + a, y0 + a).R < 128 Then
                    Dim farbe As Color = bitmap0.GetPixel(e.X + x0, e.Y + y0)
                    r += farbe.R : g += farbe.G : b += farbe.B : n += 1
                End If
            Next
        Next
        For y0 = -a To a
            For x0 = -a To a
                If mxy(x0 + a, y0 + a).A > 0 And mxy(x0 + a, y0 + a).R < 128 Then
                    If uPressed = 1 Then
                        bild.SetPixel(e.X + x0, e.Y + y0, Color.FromArgb(r / n, g / n, b / n))
                    Else
                        ' Source = sample + (current − stroke start) + cell offset. For example,
                        ' with sample (100,50), stroke start (300,200) and cursor (310,205), the
                        ' centre is read from (110,55). If a point falls outside the bitmap, the
                        ' call throws and On Error Resume Next leaves that pixel unchanged.
                        bild.SetPixel(e.X + x0, e.Y + y0, bitmap0.GetPixel(baseX + e.X - baseX2 + x0, baseY + e.Y - baseY2 + y0))
                    End If
                End If
            Next
        Next
        ' A new bitmap is assigned on each event, so the display updates during the drag.
        PictureBox1.Image = bild
    End Sub

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        On Error Resume Next
        isMoving = 0
    End Sub

    Public Sub initForm()
        On Error Resume Next
        ' Resets the session state so a reopened form starts with no sample, no changes and commit
        ' disabled.
        changes = 0 : changesOld = 0 : sampleTaken = 0 : steps = 0 : Button6.Enabled = False : AcceptButton = Nothing
        ' The default design value counts as dark, so the labels turn white unless another design
        ' is stored.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
        End If
        ' Texts are switched to English only when Form1.lang reads "1"; otherwise the designer
        ' texts remain.
        If Form1.lang.Text = "1" Then
            Label1.Text = "small"
            Label2.Text = "large"
            Label3.Text = "Size of the correction stamp:"
            Label4.Text = "Hold down the Shift key and click with the mouse on the area you want to copy. Release the Shift key and paste the copy anywhere you want by clicking with the mouse."
            Label5.Text = "Press Ctrl+Z to undo the last step."
            Label6.Text = "Press and hold the U key and draw into the image to obscure an area."
            Button6.Text = "Correction done"
            Button3.Text = "Cancel correction"
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Close()
    End Sub

    Private Sub Button3_KeyDown(sender As Object, e As KeyEventArgs) Handles Button3.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub Button3_KeyUp(sender As Object, e As KeyEventArgs) Handles Button3.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub Form35_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Resizing()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\ochelp.exe"" 19", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        checkUpdateStamp()
    End Sub

    Public Sub checkUpdateStamp()
        On Error Resume Next
        ' Runs only after a Shift sample. DoEvents processes pending messages before the blocking
        ' mask rebuild, with a wait cursor shown during the rebuild.
        If sampleTaken = 1 Then Application.DoEvents() : Cursor = Cursors.WaitCursor : updateStamp() : Cursor = Cursors.Arrow
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub
End Class
