''' <summary>
''' Flags a dark background: checkContrast writes 1 into isOn when each color channel of BackColor
''' is below 128.
''' </summary>
Public Class Form10


    Public Sub checkContrast()
        On Error Resume Next

        If Me.BackColor.R < 128 And Me.BackColor.G < 128 And Me.BackColor.B < 128 Then
            isOn.Text = 1
        End If
    End Sub


    Private Sub Form10_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
