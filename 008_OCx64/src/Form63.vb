''' <summary>
''' Turns the ticks of its CheckedListBox into the selection of the pane named by Form2.Fenster; OK
''' applies them and Cancel closes without changes.
''' </summary>
Public Class Form63

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form2.lang.Text = "1" Then
            Me.Text = "Simplified Selection"
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    ''' <summary>The ticked entries become the selection of the active pane, in list order.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim lv As ListView = Form1.ListView1
        If Form2.Fenster.Text = "2" Then lv = Form1.ListView2
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            ' Box entry i sets the selection of pane item i, so the box must list the pane's items
            ' in the same order.
            lv.Items(i).Selected = CheckedListBox1.GetItemChecked(i)
        Next
        Me.Close()
        ' Focus goes back to the pane after this dialog closes.
        lv.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
