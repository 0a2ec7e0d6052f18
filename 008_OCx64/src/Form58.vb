''' <summary>
''' Shows an information dialog whose text in Label2 comes from the caller; initForm sets only the
''' icon, the English titles and the dark background.
''' </summary>
Public Class Form58

    ''' <summary>Label2 holds the current information, set by Form1 before initForm.</summary>
    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form2.lang.Text = "1" Then
            Me.Text = "Current Information"
            Label1.Text = "Current Information"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
