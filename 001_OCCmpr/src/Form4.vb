''' <summary>
''' Sets isOn to 1 when all colour channels are below 128, and Form3 reads it.
''' </summary>
Public Class Form4

    Sub checkContrast()
        On Error Resume Next
        If Me.BackColor.R < 128 And Me.BackColor.G < 128 And Me.BackColor.B < 128 Then Me.isOn.Text = 1
    End Sub

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub
End Class
