''' <summary>
''' Search criteria: folder, file patterns, size limits and colour; Form3 hands them to Form8.
''' </summary>
Public Class Form9
    ''' <summary>
    ''' Fills only empty fields, so when the dialog is opened again it shows the last criteria. The
    ''' folder defaults to Form4's current folder if it exists, otherwise My Pictures.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Search Photos"
            Label1.Text = "Search in:"
            Label2.Text = "Files:"
            Label3.Text = "Minimum size (width × height in pixels):"
            Label4.Text = "Maximum size (width × height in pixels):"
            Label5.Text = "Predominant colour:"
            LinkLabel1.Text = "select"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        If TextBox1.Text = "" Then
            If IO.Directory.Exists(Form4.Location.Text) Then TextBox1.Text = Form4.Location.Text Else TextBox1.Text = My.Computer.FileSystem.SpecialDirectories.MyPictures
        End If
        ' The patterns are separated by semicolons.
        If TextBox2.Text = "" Then TextBox2.Text = "*.bmp;*.dib;*.gif;*.jpg;*.jpe;*.jpeg;*.png;*.tif;*.tiff;"
        ' Index 0 is chosen when no colour has been picked yet.
        If ComboBox1.SelectedIndex < 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' A failed check returns without setting DialogResult, so the dialog stays open for
        ' correction.
        If Not IO.Directory.Exists(TextBox1.Text) Then
            If Form4.lang.Text = "1" Then MsgBox("The selected folder does not exist.", MsgBoxStyle.Information, Me.Text) Else MsgBox("Der ausgewählte Ordner existiert nicht.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' All four size fields must pass IsNumeric; an empty field fails it.
        If Not (IsNumeric(TextBox3.Text) And IsNumeric(TextBox4.Text) And IsNumeric(TextBox5.Text) And IsNumeric(TextBox6.Text)) Then
            If Form4.lang.Text = "1" Then MsgBox("Please enter the sizes as numbers.", MsgBoxStyle.Information, Me.Text) Else MsgBox("Bitte geben Sie die Größen als Zahlen ein.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If TextBox2.Text = "" Then TextBox2.Text = "*.bmp;*.dib;*.gif;*.jpg;*.jpe;*.jpeg;*.png;*.tif;*.tiff;"
        ' Setting DialogResult closes the modal dialog and hands OK to its caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Preselects the current folder in the dialog when that folder exists.
        If IO.Directory.Exists(TextBox1.Text) Then Form3.FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If Form3.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then TextBox1.Text = Form3.FolderBrowserDialog1.SelectedPath
    End Sub
End Class
