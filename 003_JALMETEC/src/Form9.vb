Public Class Form9

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim i As Integer
        ' Checklist index i is list item i of the active pane, so the checks become its selection.
        If Form3.Fenster.Text = "2" Then
            For i = 0 To CheckedListBox1.Items.Count - 1
                Form1.ListView2.Items(i).Selected = CheckedListBox1.GetItemChecked(i)
            Next
        Else
            For i = 0 To CheckedListBox1.Items.Count - 1
                Form1.ListView1.Items(i).Selected = CheckedListBox1.GetItemChecked(i)
            Next
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Sub initForm()
        On Error Resume Next
        ' The designer texts are German, so only English needs overriding here.
        If Form3.lang.Text = "1" Then
            Me.Text = "Simplified selection"
            Button2.Text = "Cancel"
        End If
        If Form10.isOn.Text = "1" Then
            Me.BackColor = Form10.BackColor
        End If
    End Sub
End Class
