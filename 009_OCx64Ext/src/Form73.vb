''' <summary>
''' /download: downloads the file at the URL into the folder (Settings\Download_Dir, the
''' documents folder at first), one after another; ListBox1 lists each finished or failed one.
''' </summary>
Public Class Form73
    ''' <summary>
    ''' One WebClient serves the whole window; its IsBusy state limits it to one download at a time.
    ''' </summary>
    Dim WithEvents laden As New Net.WebClient
    ''' <summary>
    ''' Path of the running download, set at the start and read again when the download completes.
    ''' </summary>
    Dim zielDatei As String = ""

    Private Sub Form73_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Download Manager"
            Label1.Text = "Address (URL):"
            Label2.Text = "Save in:"
            Button2.Text = "Download"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            ListBox1.BackColor = Form60.BackColor
        End If
        ' The last folder used, kept under Settings\Download_Dir; the documents folder until one
        ' has been saved.
        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Download_Dir", FileIO.SpecialDirectories.MyDocuments)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        FolderBrowserDialog1.SelectedPath = TextBox2.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TextBox2.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Nothing starts on an empty address or while a download is running.
        If Trim(TextBox1.Text) = "" Or laden.IsBusy Then Exit Sub
        ' Longer_Timeout 9 means internet access is switched off.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", 64)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", 64)
            End If
            Exit Sub
        End If
        ' From here any error, such as an address that Uri cannot parse, jumps to 10 and is listed
        ' as failed.
        On Error GoTo 10
        Dim adresse As New Uri(Trim(TextBox1.Text))
        ' The file name is the decoded last path segment: "/files/my%20doc.pdf" gives "my
        ' doc.pdf"; a path ending in "/" gives "" and so index.html.
        Dim name As String = IO.Path.GetFileName(Uri.UnescapeDataString(adresse.AbsolutePath))
        If name = "" Then name = "index.html"
        ' Trailing separators are trimmed so that exactly one backslash joins folder and name.
        zielDatei = TextBox2.Text.TrimEnd("\", "/") & "\" & name
        ' The folder is remembered only once a download is about to start.
        SaveSetting("Operation Center x64 Platform", "Settings", "Download_Dir", TextBox2.Text)
        ProgressBar1.Value = 0
        ' Button2 stays off until the completion handler turns it on again.
        Button2.Enabled = False
        laden.DownloadFileAsync(adresse, zielDatei)
        Exit Sub
10:
        ListBox1.Items.Insert(0, IIf(Form1.lang.Text = "1", "Failed: ", "Fehler: ") & TextBox1.Text)
    End Sub

    Private Sub laden_DownloadProgressChanged(sender As Object, e As Net.DownloadProgressChangedEventArgs) Handles laden.DownloadProgressChanged
        On Error Resume Next
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    Private Sub laden_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles laden.DownloadFileCompleted
        On Error Resume Next
        Button2.Enabled = True
        If e.Error Is Nothing Then
            ProgressBar1.Value = 100
            ListBox1.Items.Insert(0, IIf(Form1.lang.Text = "1", "Done: ", "Fertig: ") & zielDatei)
            TextBox1.Text = ""
        Else
            ProgressBar1.Value = 0
            ' TextBox1 keeps the address after a failure so it can be tried again; it is cleared
            ' only on success.
            ListBox1.Items.Insert(0, IIf(Form1.lang.Text = "1", "Failed: ", "Fehler: ") & TextBox1.Text)
            ' A failed download leaves no part file behind.
            My.Computer.FileSystem.DeleteFile(zielDatei)
        End If
    End Sub

    Private Sub Form73_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' Closing the window stops a download that is still running.
        laden.CancelAsync()
        Form1.Close()
    End Sub
End Class
