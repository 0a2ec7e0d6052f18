''' <summary>
''' Memory-card import: source, target, prefix and "today only"; Form8 copies, Form12 shows the run.
''' </summary>
Public Class Form11
    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Import from a Memory Card"
            Label1.Text = "Memory card (source folder):"
            Label2.Text = "Import to:"
            Label3.Text = "Labelling:"
            CheckBox1.Text = "Import only &today's photos"
            LinkLabel1.Text = "select"
            LinkLabel2.Text = "select"
            Button1.Text = "Import"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        If TextBox3.Text = "" Then TextBox3.Text = Form4.Location.Text
        If TextBox2.Text = "" Then
            If Form4.lang.Text = "1" Then TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", "Imported_") Else TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", "Importiert_")
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If Not IO.Directory.Exists(TextBox1.Text) Or Not IO.Directory.Exists(TextBox3.Text) Then
            If Form4.lang.Text = "1" Then MsgBox("The selected folder does not exist.", MsgBoxStyle.Information, Me.Text) Else MsgBox("Der ausgewählte Ordner existiert nicht.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Form8.Dispose()
        Form8.dirPath.Text = TextBox1.Text
        Form8.TempField.Text = TextBox3.Text
        If Strings.Right(Form8.TempField.Text, 1) <> "\" Then Form8.TempField.Text = Form8.TempField.Text & "\"
        Form8.MinSizeX.Text = "0"
        Form8.MinSizeY.Text = "0"
        Form8.MaxSizeX.Text = "99999"
        Form8.MaxSizeY.Text = "99999"
        Form8.SelColor.Text = ""
        Form8.Action.Text = "2"
        Me.Hide()
        Form12.initForm()
        If Form4.lang.Text = "1" Then
            Form12.Text = "Import Photos"
            Form12.Label1.Text = "Importing is being prepared..."
        Else
            Form12.Text = "Fotos importieren"
            Form12.Label1.Text = "Importieren wird vorbereitet..."
        End If
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked, LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Form3.FolderBrowserDialog1.ShowDialog <> DialogResult.OK Then Exit Sub
        If sender Is LinkLabel1 Then TextBox1.Text = Form3.FolderBrowserDialog1.SelectedPath Else TextBox3.Text = Form3.FolderBrowserDialog1.SelectedPath
    End Sub
End Class
