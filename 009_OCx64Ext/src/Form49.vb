''' <summary>
''' Start dialog for a search for duplicate files that ends the whole application when closed. Load
''' exits at once if the stored Timestamp\multiple value equals the current hour and minute.
''' Otherwise it localizes the texts and prefills the folder from the command line. The Start button
''' checks the folder, defaults the pattern, hides the form, shows Form50 modally and then closes.
''' </summary>
Public Class Form49
    ''' <summary>
    ''' Untyped exit marker: 1 for the early exit in Load and 2 once FormClosing has called
    ''' Application.Exit.
    ''' </summary>
    Dim lastTS0

    Private Sub Form49_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' A search already running this minute keeps its window; this start gives way.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "multiple", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Me.Opacity = 0
            ' Opacity 0 keeps the window from showing while the application shuts down.
            Application.Exit()
            Exit Sub
        End If
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Find Multiple Existing Files"
            Label1.Text = "Folder:"
            Label2.Text = "File names (e.g. ""*.*"", ""*.jpg""):"
            Button1.Text = "&Start"
            Button2.Text = "Cancel"
            Button3.Text = "&Path..."
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        ' The folder follows the switch: "/multiplefiles<folder>".
        If Len(Command()) > 14 Then
            ' "/multiplefiles" has 14 characters, so "/multiplefilesC:\Data" yields "C:\Data".
            TextBox1.Text = Strings.Right(Command(), Len(Command()) - 14)
        Else
            TextBox1.Text = FileIO.SpecialDirectories.MyDocuments & "\"
        End If
    End Sub

    Private Sub Form49_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Application.Exit closes this form again, so the marker stops a second Exit call.
        If lastTS0 = 2 Then Exit Sub
        lastTS0 = 2
        Application.Exit()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        If Form1.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Where do you want to start? Select a drive or folder:"
        Else
            FolderBrowserDialog1.Description = "Wo möchten Sie beginnen? Wählen Sie ein Laufwerk oder einen Ordner aus:"
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TextBox1.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If Not IO.Directory.Exists(TextBox1.Text) Then
            If Form1.lang.Text = "1" Then
                MsgBox("The selected path does not exist.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der ausgewählte Pfad existiert nicht.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        ' An empty pattern becomes "*.*", which matches every file.
        If TextBox2.Text = "" Then TextBox2.Text = "*.*"
        Hide()
        Form50.initForm()
        Form50.Timer1.Enabled = True
        Form50.ShowDialog()
        ' This runs only after Form50 closes, and the resulting FormClosing exits the application.
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Close()
    End Sub
End Class
