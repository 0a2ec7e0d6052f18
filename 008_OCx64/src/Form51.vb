''' <summary>
''' A form class whose Load handler is wired up but has an empty body.
''' </summary>
Public Class Form51
    Private Sub Form51_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
