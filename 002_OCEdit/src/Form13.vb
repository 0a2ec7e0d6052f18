Public Class Form13
    Dim mft = 0

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The first tick takes over the document, the next ones fade the window in by a tenth,
        ' as Form2's Timer8 does.
        If mft = 0 Then
            RichTextBox1.Rtf = Form2.RichTextBox1.Rtf
            RichTextBox1.BackColor = Form2.RichTextBox1.BackColor
            Me.BackColor = Form2.RichTextBox1.BackColor
            RichTextBox1.Focus()
        End If
        mft = mft + 1
        Opacity = mft / 10
        If mft = 10 Then
            Timer1.Enabled = False
            mft = 0
        End If
    End Sub

    Private Sub Form13_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            Timer1.Enabled = False
            mft = 0
            Me.Close()
        End If
    End Sub
End Class
