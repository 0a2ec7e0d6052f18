''' <summary>
''' Collects a ZIP archive path and a compression level, stores both as registry settings, then
''' hides itself and runs Form1.addToZIP. The text box and the Browse link both write the target
''' path into Form1.SaveFileDialog1.FileName, and Button1 reads it from there. initForm is meant to
''' run before the form is shown: it resets both flags, switches captions to English when Form2.lang
''' is "1", and restores the saved compression choice. overwriteOk holds the path picked through
''' Browse, and that exact path skips the overwrite prompt.
''' </summary>
Public Class Form60
    ''' <summary>
    ''' noRefreshNow is 1 only while the Browse handler fills TextBox1, so TextChanged leaves the
    ''' file name alone.
    ''' </summary>
    Dim noRefreshNow As Object, overwriteOk As String
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' An empty name shows the English message when lang is "1" and the German one otherwise,
        ' and stops in both cases.
        If TextBox1.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("You must specify an archive name.", 16, Me.Text)
                Exit Sub
            End If
            MsgBox("Sie müssen einen Archivnamen angeben.", 16, Me.Text)
            Exit Sub
        End If
        ' A path taken unchanged from the Browse dialog skips the existence check and jumps
        ' straight to saving.
        If overwriteOk = Form1.SaveFileDialog1.FileName Then
            GoTo 10
        End If
        If My.Computer.FileSystem.FileExists(Form1.SaveFileDialog1.FileName) Then
            Dim answer
            If Form2.lang.Text = "1" Then
                ' Style 36 is Yes/No buttons (4) plus the question icon (32), and any answer but
                ' Yes aborts.
                answer = MsgBox("A file with the name """ & Form1.SaveFileDialog1.FileName & """ already exists. Do you want to overwrite it?", 36, "File already exists")
            Else
                answer = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form1.SaveFileDialog1.FileName & """. Soll sie überschrieben werden?", 36, "Datei existiert bereits")
            End If
            If answer = vbYes Then
                GoTo 10
            End If
            Exit Sub
        End If
10:
        SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", Form1.SaveFileDialog1.FileName)
        ' The old value is deleted first so that choosing the third option writes nothing, and
        ' GetSetting's default of 2 then selects "best" next time.
        DeleteSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level")
        If RadioButton1.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 0)
        If RadioButton2.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 1)
        ' The dialog stays hidden while addToZIP runs and is closed only after addToZIP returns.
        Me.Hide()
        Form1.Activate()
        Form1.addToZIP()
        Me.Close()
    End Sub
    Public Sub initForm()
        On Error Resume Next
        noRefreshNow = 0
        overwriteOk = ""
        If Form2.lang.Text = "1" Then
            Me.Text = "Pack in ZIP Archive"
            Button2.Text = "Cancel"
            Label1.Text = "Archive name:"
            Label2.Text = "Compression:"
            RadioButton1.Text = "&none"
            RadioButton2.Text = "&fast"
            RadioButton3.Text = "&best"
            LinkLabel1.Text = "Browse..."
        End If
        ' With no stored value the default 2 applies, so only RadioButton3 gets checked.
        If GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 0 Then RadioButton1.Checked = True
        If GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 1 Then RadioButton2.Checked = True
        If GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 2 Then RadioButton3.Checked = True
        ' When Form64.isOn is "1", the form copies Form64's background and all link states use one
        ' light color.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left click opens the save dialog.
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Form2.lang.Text = "1" Then
            Form1.SaveFileDialog1.Title = "Pack in ZIP Archive"
            Form1.SaveFileDialog1.Filter = "ZIP Archives (*.zip)|*.zip|All Files (*.*)|*.*"
        Else
            Form1.SaveFileDialog1.Title = "In ZIP-Archiv packen"
            Form1.SaveFileDialog1.Filter = "ZIP-Archive (*.zip)|*.zip|Alle Dateien (*.*)|*.*"
        End If
        If Form1.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            noRefreshNow = 1
            TextBox1.Text = Form1.SaveFileDialog1.FileName
            overwriteOk = Form1.SaveFileDialog1.FileName
            noRefreshNow = 0
        End If
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        If noRefreshNow = 1 Then Exit Sub
        Dim archiveName As String = TextBox1.Text
        ' "backup" becomes "backup.zip", while "a.ZIP" is kept, because the check ignores case.
        If LCase(Strings.Right(archiveName, 4)) <> ".zip" Then archiveName = archiveName & ".zip"
        ' A name with a backslash is taken as a full path; otherwise it is appended directly to
        ' Form2.Location_b (Fenster "2") or Form2.Location, with no separator added.
        If InStr(archiveName, "\", CompareMethod.Text) > 0 Then
            Form1.SaveFileDialog1.FileName = archiveName
            Exit Sub
        End If
        If Form2.Fenster.Text = "2" Then
            Form1.SaveFileDialog1.FileName = Form2.Location_b.Text & archiveName
            Exit Sub
        End If
        Form1.SaveFileDialog1.FileName = Form2.Location.Text & archiveName
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            ' OCHelp.exe is launched from the application folder with window style 1, normal with
            ' focus; the argument carries an EN suffix only for English.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 71EN", 1)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 71", 1)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Form60_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
