''' <summary>
''' Name banner over the viewer while it asks before deleting; fades in like Form5.
''' </summary>
Public Class Form7
    Dim t = 0

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then
            If t >= 10 Then
                Timer1.Enabled = False
                Exit Sub
            End If
            t = t + 1
            Me.Opacity = t / 10
        Else
            Timer1.Enabled = False
            t = 10
            Me.Opacity = 1
        End If
    End Sub
End Class
