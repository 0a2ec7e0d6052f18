Public Class Form34

    ''' <summary>
    ''' Lists what can be shown: the first entry is the prompt, then the world map that
    ''' Form1.getDataFile keeps in User\Worldmap. With only the prompt, Form1 does not show the form.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        ComboBox1.Items.Clear()
        PictureBox1.Image = Nothing
        If Form2.lang.Text = "1" Then
            Me.Text = "Show Webcam"
            ComboBox1.Items.Add("Please select...")
            If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "Worldmap") Then ComboBox1.Items.Add("World map (day and night)")
        Else
            ComboBox1.Items.Add("Bitte auswählen...")
            If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "Worldmap") Then ComboBox1.Items.Add("Weltkarte (Tag und Nacht)")
        End If
        ComboBox1.SelectedIndex = 0
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        PictureBox1.Image = Nothing
        If ComboBox1.SelectedIndex = 1 Then
            Dim fs As New IO.FileStream(Form2.WorkDir.Text & "Worldmap", IO.FileMode.Open, IO.FileAccess.Read)
            PictureBox1.Image = New Bitmap(Image.FromStream(fs))
            fs.Close()
        End If
    End Sub

End Class
