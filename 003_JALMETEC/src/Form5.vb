Public Class Form5

    Dim isMouseVisible
    Dim menuOpen
    Dim t
    Dim oldX
    Dim oldY

    Public Sub initForm()
        On Error Resume Next

        Me.Icon = Form1.Icon
        isMouseVisible = 1
        menuOpen = 0
        oldX = 0
        oldY = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then
            t = 0
            Me.Opacity = 0
            Timer1.Enabled = True
        Else
            t = 1
            Me.Opacity = 1
        End If
        ' Turning the timer off and on again restarts the 3500 ms idle countdown.
        Timer3.Enabled = False
        Timer3.Enabled = True

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        On Error Resume Next
        If t = 0 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "0") = "1" Then
                sizeOrig()
            ElseIf GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "0") = "2" Then
                sizeFull()
            Else
                sizeFit()
            End If
        End If
        ' Ten additions of 0.1 come to just under 1, so the fade-in takes an eleventh tick of 20
        ' ms. t then ends near 1.1 and opacity is clamped to 1.
        t = t + 0.1
        Me.Opacity = t
        If t >= 1 Then
            Me.Opacity = 1
            Timer1.Enabled = False
        End If

    End Sub

    Private Sub InDieZwischenablagekopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InDieZwischenablagekopierenToolStripMenuItem.Click

        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        Clipboard.SetImage(PictureBox1.Image)
        menuOpen = 0

        Me.Cursor = Cursors.Arrow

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
        ' Fit is the mode used when the key is missing, because it reads as "0", so deleting the
        ' key stores it.
        DeleteSetting("Operation Center x64 Platform", "Settings", "View_Viewmode")
        ' Only pictures larger than the window in either direction are scaled down. Smaller ones
        ' stay at their own size, centred.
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

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The left click that dismisses the context menu only clears the flag, so it does not
            ' also close the window.
            If menuOpen = 1 Then
                menuOpen = 0
            Else
                Timer2.Enabled = True
            End If
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            menuOpen = 1
        End If
    End Sub

    Private Sub Form5_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 0 Then
            Timer2.Enabled = False
            Timer3.Enabled = False
            ' Cursor.Show is called only if this form hid the pointer, which keeps the show and
            ' hide calls balanced after closing.
            If isMouseVisible = 0 Then
                Cursor.Show()
            End If
            Me.Close()
            Exit Sub
        End If

        ' Fade-out waits until fade-in has stopped, so the two timers never change t at the same
        ' time.
        If Timer1.Enabled = True Then
            Exit Sub
        End If

        t = t - 0.1
        Me.Opacity = t
        If t <= 0 Then
            Timer2.Enabled = False
            Timer3.Enabled = False
            Me.Opacity = 0
            If isMouseVisible = 0 Then
                Cursor.Show()
            End If
            Me.Close()
        End If
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' The timer runs once. Mouse movement or opening the menu starts it again.
        Timer3.Enabled = False
        If menuOpen = 1 Then
            Exit Sub
        End If
        If isMouseVisible = 0 Then
            Exit Sub
        End If
        Cursor.Hide()
        isMouseVisible = 0
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        On Error Resume Next
        If menuOpen = 1 Then Exit Sub

        Dim flag As Integer
        flag = 0


        ' Moves of 8 pixels or less on both axes are ignored as jitter. The old position is
        ' updated on every event, so a slow drift of at most 8 pixels per event never shows the
        ' pointer.
        If e.X - oldX < -8 Or e.X - oldX > 8 Then
            flag = 1
        End If

        If e.Y - oldY < -8 Or e.Y - oldY > 8 Then
            flag = 1
        End If

        If flag = 1 Then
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

    Private Sub InDieZwischenablagekopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InDieZwischenablagekopierenToolStripMenuItem1.Click
        On Error Resume Next
        ' The hidden menu item exists only to carry the Ctrl+C shortcut.
        InDieZwischenablagekopierenToolStripMenuItem_Click(Me, e)
    End Sub


    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        Timer3.Enabled = False
        Timer3.Enabled = True
        If isMouseVisible = 0 Then
            Cursor.Show()
            isMouseVisible = 1
        End If
    End Sub

End Class
