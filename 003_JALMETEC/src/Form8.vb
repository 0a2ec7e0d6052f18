Public Class Form8

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The selected program of the local pane is started in quotes, the typed parameters follow
        ' after one space.
        Me.Cursor = Cursors.WaitCursor
        Shell(Chr(34) & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(0).Text & Chr(34) & " " & TextBox1.Text, AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Sub initform()
        On Error Resume Next
        ' The designer texts are German, so only English needs overriding here.
        If Form3.lang.Text = "1" Then
            Me.Text = "Open and pass parameters"
            Label1.Text = "Parameters:"
            Button2.Text = "Cancel"
        End If
        If Form10.isOn.Text = "1" Then
            Me.BackColor = Form10.BackColor
        End If
    End Sub
End Class
