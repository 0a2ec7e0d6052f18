''' <summary>
''' Batch conversion: format, target folder and size; Form12 converts Sammelkorb_work.
''' </summary>
Public Class Form14
    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Batch Conversion"
            Label2.Text = "Destination folder:"
            RadioButton1.Text = "&Keep size"
            RadioButton2.Text = "Size in &percent:"
            RadioButton3.Text = "&Fit into (width × height):"
            LinkLabel1.Text = "select"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        If ComboBox1.SelectedIndex < 0 Then ComboBox1.SelectedIndex = 1
        If TextBox1.Text = "" Then TextBox1.Text = Form4.Location.Text
        ComboBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "50 %")
        If ComboBox2.SelectedIndex < 0 Then ComboBox2.SelectedIndex = 1
        Dim opt = GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0)
        RadioButton1.Checked = opt = 0
        RadioButton2.Checked = opt = 1
        RadioButton3.Checked = opt = 2
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Form12 saves to this folder by file name, which Mono's GDI+ takes literally, so the folder
        ' ends in the system's own separator ("\" on Windows).
        If Strings.Right(TextBox1.Text, 1) = "\" Then TextBox1.Text = Strings.Left(TextBox1.Text, Len(TextBox1.Text) - 1)
        TextBox1.Text = TextBox1.Text & IO.Path.DirectorySeparatorChar
        If Not IO.Directory.Exists(TextBox1.Text) Then
            If Form4.lang.Text = "1" Then MsgBox("The selected destination folder does not exist.", MsgBoxStyle.Information, Me.Text) Else MsgBox("Der ausgewählte Ziel-Ordner existiert nicht.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If RadioButton3.Checked And Not (IsNumeric(TextBox2.Text) And IsNumeric(TextBox3.Text)) Then
            If Form4.lang.Text = "1" Then MsgBox("Please enter width and height as numbers.", MsgBoxStyle.Information, Me.Text) Else MsgBox("Bitte geben Sie Breite und Höhe als Zahlen ein.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If RadioButton1.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0)
        If RadioButton2.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 1)
        If RadioButton3.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 2)
        SaveSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", ComboBox2.Text)
        Me.Hide()
        Form12.initForm()
        If Form4.lang.Text = "1" Then
            Form12.Text = "Batch Conversion"
            Form12.Label1.Text = "Batch conversion is being prepared..."
        Else
            Form12.Text = "Stapelumwandlung"
            Form12.Label1.Text = "Stapelumwandlung wird vorbereitet..."
        End If
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Form3.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then TextBox1.Text = Form3.FolderBrowserDialog1.SelectedPath
    End Sub
End Class
