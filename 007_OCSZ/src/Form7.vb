''' <summary>
''' A small notice window that sits in the bottom-right corner of the screen's working area, offers
''' a purchase link, and fades out when it closes. Clicking the link restarts Timer3, and its tick
''' opens a page chosen by Form1.lang and then closes the form. Timer2 closes the form when it
''' ticks, and moving the mouse over PictureBox7 restarts it. Every close goes through the
''' FormClosing fade, which Timer1 paces.
''' </summary>
Public Class Form7
    ''' <summary>
    ''' Starts at 0 and becomes 1 on the first FormClosing, so the Close() at the end of the fade
    ''' re-enters FormClosing, returns at once and lets the form close.
    ''' </summary>
    Dim inClosing = 0

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

            ' Clicks count only while Timer2 runs, and FormClosing switches Timer2 off, so clicks
            ' made during the fade do nothing.
            If Timer2.Enabled Then
                Cursor = Cursors.WaitCursor
                ' Turning the timer off and on again restarts Timer3's countdown from its full
                ' interval.
                Timer3.Enabled = False
                Timer3.Enabled = True
            End If

        End If
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        If Form1.lang.Text = "1" Then
            Shell("explorer ""https://www.vendor.example/operationcenter/16/buy.php""", AppWinStyle.NormalFocus)
        Else
            Shell("explorer ""https://www.vendor.example/operationcenter/16/kaufen.php""", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Close()
    End Sub


    Private Sub Form7_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        If inClosing = 1 Then Exit Sub
        inClosing = 1
        Timer2.Enabled = False

        Dim opaci As Double = 0.9

        ' Opacity steps down through 0.9, 0.85, 0.80 and so on, and each level holds until Timer1
        ' ticks and disables itself, which ends the inner DoEvents loop.
        Do
            Timer1.Enabled = True
            Opacity = opaci
            Do
                My.Application.DoEvents()
            Loop While Timer1.Enabled = True

            opaci -= 0.05
        Loop While opaci >= 0

        Opacity = 0
        Close()
    End Sub

    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Places the form flush with the right and bottom edges of the working area.
        Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Width
        Top = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Height
        ' GetSetting returns 8 when nothing is stored, so the link font changes only for a saved
        ' size of 9 or more.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            LinkLabel3.Font = Form1.mirror.Font
        End If
        If Form1.lang.Text = "1" Then Label13.Text = "You use the unregistered version of Operation Center. You must buy an unlock code if you want to use all features permanently." : LinkLabel3.Text = "Buy unlock code now"

        border_t.Height = 1
        border_b.Height = 1
        border_l.Width = 1
        border_r.Width = 1
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
    End Sub

    Private Sub PictureBox7_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox7.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Close()
        End If
    End Sub

    Private Sub PictureBox7_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox7.MouseMove
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Interval = 3000
        Timer2.Enabled = True
    End Sub

End Class
