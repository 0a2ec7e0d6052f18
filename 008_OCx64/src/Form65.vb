Public Class Form65

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The logo is shown once for the timer's interval, then the start goes on.
        Timer1.Enabled = False
        Me.Close()
    End Sub

End Class
