' Sets isOn's Text to "1" when the background's red, green and blue values are all below 128, and
' otherwise leaves it unchanged.
Imports System.Windows.Forms
Public Class Form2
    Sub checkContrast()
        On Error Resume Next
        If Me.BackColor.R < 128 And Me.BackColor.G < 128 And Me.BackColor.B < 128 Then isOn.Text = "1"
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
