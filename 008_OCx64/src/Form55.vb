''' <summary>
''' Runs once on its first timer tick: reinitialises and hides Form9, restarts its timer, shows it
''' modally, then closes itself.
''' </summary>
Public Class Form55

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Form9.Close()
        Form9.initForm()
        Form9.Opacity = 0
        Form9.Timer1.Enabled = False
        Form9.Timer1.Enabled = True
        Form9.ShowDialog()
        Me.Close()
    End Sub
End Class
