''' <summary>
''' Offers a word count through Form2.wordCount under a wait cursor, and on its first timer tick
''' takes Form60's background colour when isOn reads "1".
''' </summary>
Public Class Form11
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Errors are skipped, so the arrow cursor comes back even if the count fails.
        Form2.wordCount()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Fires once after the form appears.
        Timer1.Enabled = False
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        Button2.Focus()
    End Sub
End Class
