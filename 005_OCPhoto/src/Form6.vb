''' <summary>
''' Single photo from a URL into a folder, timeout by Longer_Timeout.
''' </summary>
Public Class Form6
    ''' <summary>
    ''' Applies English texts only when Form4.lang is "1"; otherwise the designer texts stay. It
    ''' clears the URL and sets the destination to the folder Form4.Location shows, so a reopened
    ''' dialog starts fresh each time.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Single Image from a URL"
            Label1.Text = "URL of the photo:"
            Label2.Text = "Save in:"
            LinkLabel1.Text = "select"
            Button1.Text = "Import"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        TextBox1.Text = ""
        TextBox2.Text = Form4.Location.Text
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Switched off first so the tick runs only once and the focus is set once.
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim url As String = Trim(TextBox1.Text)
        Dim name As String = Mid(url, InStrRev(url, "/") + 1)
        If InStr(name, "?") > 0 Then name = Strings.Left(name, InStr(name, "?") - 1)
        If Not (LCase(Strings.Left(url, 7)) = "http://" Or LCase(Strings.Left(url, 8)) = "https://") Or name = "" Or InStr(url, "/", CompareMethod.Binary) = InStrRev(url, "/") - 1 Then
            If Form4.lang.Text = "1" Then MsgBox("Please enter the complete address of a photo (http://... or https://...).", MsgBoxStyle.Information, Me.Text) Else MsgBox("Bitte geben Sie die vollständige Adresse eines Fotos ein (http://... oder https://...).", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' A trailing backslash lets the file name be appended directly.
        If Strings.Right(TextBox2.Text, 1) <> "\" Then TextBox2.Text = TextBox2.Text & "\"
        If Not IO.Directory.Exists(TextBox2.Text) Then
            If Form4.lang.Text = "1" Then MsgBox("The selected destination folder does not exist.", MsgBoxStyle.Information, Me.Text) Else MsgBox("Der ausgewählte Ziel-Ordner existiert nicht.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The default wait is 7 s. Longer_Timeout 1 gives 12 s, 2 gives 20 s, and any other value
        ' keeps 7 s.
        Dim tvar As Integer = 7000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then tvar = 12000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then tvar = 20000
        Me.Cursor = Cursors.WaitCursor
        ' Under On Error Resume Next, Err must be cleared so that Err.Number below reflects only
        ' the download.
        Err.Clear()
        ' The last argument overwrites a file of the same name in the folder.
        My.Computer.Network.DownloadFile(url, TextBox2.Text & name, "", "", False, tvar, True)
        Me.Cursor = Cursors.Arrow
        If Err.Number > 0 Then
            If Form4.lang.Text = "1" Then MsgBox("The photo could not be downloaded.", MsgBoxStyle.Critical, Me.Text) Else MsgBox("Das Foto konnte nicht heruntergeladen werden.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Me.Hide()
        ' The photo list in Form3 is reloaded only when the photo went into the folder it shows;
        ' the comparison ignores case.
        If LCase(TextBox2.Text) = LCase(Form4.Location.Text) Then
            Form3.setWaitAfterRefreshNow()
            Form3.EinlesenLokal()
        End If
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Only left clicks act; the folder dialog is Form3's, shared with other dialogs.
        If Form3.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then TextBox2.Text = Form3.FolderBrowserDialog1.SelectedPath
    End Sub
End Class
