''' <summary>
''' Asks for a mosaic tile size: initForm sets the icon, an English or German caption and labels,
''' and takes Form60's background when its isOn text is "1". OK closes with DialogResult.OK, and
''' Cancel marks the caption before closing with DialogResult.Cancel.
''' </summary>
Public Class Form30

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Mosaic"
            Label1.Text = "Tile size:"
            Button2.Text = "Cancel"
        Else
            Me.Text = "Mosaik"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The trailing space in the caption tells Form29 that no mosaic is wanted.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Text = Me.Text & " "
        DialogResult = DialogResult.Cancel
    End Sub
End Class
