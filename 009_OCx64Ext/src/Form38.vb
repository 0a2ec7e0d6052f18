''' <summary>
''' Dialog for choosing the recording quality. initForm switches the texts to English when the
''' language flag is "1", takes Form60's back colour when its isOn is "1", and fills four formats
''' before selecting the stored Rec_Quality. The OK button stores the combo text, Cancel closes
''' without storing, and the link opens Form5 as a modal dialog.
''' </summary>
Public Class Form38

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Recording Quality"
            Label1.Text = "Quality:"
            LinkLabel1.Text = "Test microphone..."
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("11.025 kHz, 8 Bit, Mono")
        ComboBox1.Items.Add("32.000 kHz, 16 Bit, Stereo")
        ComboBox1.Items.Add("44.100 kHz, 16 Bit, Stereo")
        ComboBox1.Items.Add("48.000 kHz, 16 Bit, Stereo")
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Rec_Quality", "44.100 kHz, 16 Bit, Stereo")
        ' A stored text that matches no item leaves SelectedIndex at -1, so it falls back to item
        ' 2, the 44.100 kHz entry.
        If ComboBox1.SelectedIndex < 0 Then ComboBox1.SelectedIndex = 2
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "Rec_Quality", ComboBox1.Text)
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Form5.initForm()
        Form5.ShowDialog()
    End Sub
End Class
