''' <summary>
''' Compares the two files named in the text boxes and shows the result in Label3. Button1 first
''' checks that both files exist. It then compares their lengths and, only if they are equal, hashes
''' each file with Form2.CalculateMD5 and reads the result back from Form2.MD5.Text.
''' </summary>
Public Class Form18

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' Any result from an earlier comparison is cleared.
        Label3.Text = ""
        If Form2.lang.Text = "1" Then
            Me.Text = "Compare Files"
            Label1.Text = "First file:"
            Label2.Text = "Second file:"
            Button1.Text = "Compare"
            Button2.Text = "Close"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    ''' <summary>
    ''' Two files are equal when their lengths and MD5 hashes (Form2.CalculateMD5) agree.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If My.Computer.FileSystem.FileExists(TextBox1.Text) = False Or My.Computer.FileSystem.FileExists(TextBox2.Text) = False Then
            If Form2.lang.Text = "1" Then Label3.Text = "Both files must exist." Else Label3.Text = "Beide Dateien müssen existieren."
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Files of different length are reported as different at once, without hashing either of
        ' them.
        Dim gleich As Boolean = (FileLen(TextBox1.Text) = FileLen(TextBox2.Text))
        If gleich Then
            Form2.CalculateMD5(TextBox1.Text)
            ' The first hash is copied because the second call overwrites Form2.MD5.Text.
            Dim md5a As String = Form2.MD5.Text
            Form2.CalculateMD5(TextBox2.Text)
            ' An empty hash text never counts as a match, even when both results are empty.
            gleich = (md5a = Form2.MD5.Text And md5a <> "")
        End If
        Me.Cursor = Cursors.Arrow
        If gleich Then
            If Form2.lang.Text = "1" Then Label3.Text = "The files are identical." Else Label3.Text = "Die Dateien sind identisch."
        Else
            If Form2.lang.Text = "1" Then Label3.Text = "The files are different." Else Label3.Text = "Die Dateien sind unterschiedlich."
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
