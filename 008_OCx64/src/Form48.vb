Public Class Form48

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form2.lang.Text = "1" Then
            Me.Text = "Secure Delete"
            Button1.Text = "Secure Delete"
            Button2.Text = "Cancel"
            LinkLabel2.Text = "Show list"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Cancel is the preselected button, so Enter alone never deletes.
        Timer1.Enabled = False
        Button2.Focus()
    End Sub

    ''' <summary>
    ''' Every file of Form2.DateiOps (files only, SicherLöschen refuses folders) is overwritten
    ''' with zeros over its whole length before it is deleted.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim fehler As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
            Dim q As String = Form2.DateiOps.Items(i).ToString
            Err.Clear()
            SetAttr(q, vbNormal)
            Dim fs As New IO.FileStream(q, IO.FileMode.Open, IO.FileAccess.Write)
            Dim leer(65535) As Byte
            Dim rest As Long = fs.Length
            Do While rest > 0
                fs.Write(leer, 0, CInt(Math.Min(rest, leer.Length)))
                rest = rest - leer.Length
            Loop
            fs.Flush()
            fs.Close()
            My.Computer.FileSystem.DeleteFile(q)
            If Err.Number > 0 Or My.Computer.FileSystem.FileExists(q) Then fehler = 1
        Next
        Me.Cursor = Cursors.Arrow
        If fehler = 1 Then
            If Form2.lang.Text = "1" Then MsgBox("At least one file could not be secure deleted.", vbCritical, Me.Text) Else MsgBox("Mindestens eine Datei konnte nicht sicher gelöscht werden.", vbCritical, Me.Text)
        End If
        Form2.Fenster.Text = Form2.Fenster_Copy.Text
        Form1.EinlesenLokal()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        Form7.zeigeListe(Me.Text)
    End Sub

    Private Sub Form48_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        LinkLabel2.Visible = False
    End Sub

End Class
