''' <summary>
''' checkContrast sets isOn to "1" only when the R, G and B values of BackColor are all below 128;
''' for example (40,40,40) sets it and (200,40,40) does not.
''' </summary>
Public Class Form64

    Public Sub checkContrast()
        On Error Resume Next
        If Me.BackColor.R < 128 And Me.BackColor.G < 128 And Me.BackColor.B < 128 Then isOn.Text = "1"
    End Sub

    Private Sub Form64_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
