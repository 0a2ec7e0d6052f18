Public Class Form14

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            If Me.Text = "Textbaustein hinzufügen" Then Me.Text = "Add Text Module"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Adds the text as a new module, or replaces the selected one when opened for editing. Column 0
    ''' shows line breaks as two spaces, column 1 keeps them as "\n".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If TextBox1.Text = "" Then Exit Sub
        Dim Zeile As String = TextBox1.Text.Replace(vbCrLf, "\n").Replace(vbLf, "\n")
        If Me.Text = "Edit Text Module" Or Me.Text = "Textbaustein bearbeiten" Then
            Dim row As ListViewItem = Form13.ListView1.Items.Item(Form13.ListView1.SelectedIndices(0))
            row.Text = Zeile.Replace("\n", "  ")
            row.SubItems(1).Text = Zeile
        Else
            If Form13.ListView1.Items.Count >= 64 Then Exit Sub
            Dim row = Form13.ListView1.Items.Add(Zeile.Replace("\n", "  "))
            row.SubItems.Add(Zeile)
        End If
        Form13.updateList()
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Close()
    End Sub
End Class
