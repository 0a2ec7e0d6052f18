''' <summary>
''' Shows a bottom-right notice that fades in and closes itself on dismissal or loss of focus.
''' initForm must run first: it hides the form, positions it, sets texts and font sizes by language
''' and setting, and starts both timers. Timer1's single tick makes the form visible at 0.97
''' opacity, while Timer2's single tick ends a grace period during which deactivation does not close
''' it.
''' </summary>
Public Class Form56
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Me.Opacity = 0.97
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then Exit Sub
        Me.Close()
    End Sub

    Public Sub initForm()
        On Error Resume Next
        Me.Opacity = 0

        ' Anchors the right and bottom edges to the working area; a 1920-wide area at Left 0 with
        ' a 400-wide form gives Left 1520.
        Me.Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Me.Width
        Me.Top = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height

        Dim ToolTip1 As New System.Windows.Forms.ToolTip
        ' Only lang "1" replaces the label texts; otherwise the designer texts stay and just the
        ' tooltip changes.
        If Form2.lang.Text = "1" Then
            Label1.Text = "Note"
            Label2.Text = "With this gesture you optimise the size of the application window."
            LinkLabel1.Text = "Drag to the second screen instead"
            ToolTip1.SetToolTip(PictureBox1, "Close")
        Else
            ToolTip1.SetToolTip(PictureBox1, "Schließen")
        End If

        ' A missing Font_Size reads as 8, which picks the smaller sizes.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Me.Label1.Font = New Font(Label1.Font.Name, 15)
            Me.Label2.Font = New Font(Label1.Font.Name, 10)
            Me.LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 10)
        Else
            Me.Label1.Font = New Font(Label1.Font.Name, 14)
            Me.Label2.Font = New Font(Label1.Font.Name, 9)
            Me.LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 9)
        End If

        Me.Timer1.Enabled = True
        Me.Timer2.Enabled = True

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then Exit Sub

        ' Stores Move_Resize as 0, then has Form1 reread its settings before this notice closes.
        SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 0)
        Form1.updateSomeSettings()
        Me.Close()
    End Sub

    Private Sub Form56_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        On Error Resume Next
        ' Ignored while Timer2 has not yet ticked, so a focus change right after opening does not
        ' dismiss the notice.
        If Timer2.Enabled Then Exit Sub
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Form1.OperationCenterHilfeToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Form56_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
