Public Class Form23

    ''' <summary>
    ''' Preview on a second screen. Form1 fills the controls; activating Form1 brings this window
    ''' forward (Timer2 guards against a loop) and Timer1 then gives the focus back to Form1.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Form1.Activate()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    Private Sub Form23_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Closed by the user while the preview runs: only hidden, the preview keeps using it.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True : Me.Hide()
    End Sub

End Class
