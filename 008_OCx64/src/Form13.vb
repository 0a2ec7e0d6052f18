Public Class Form13
    Dim abbild As String

    ''' <summary>p is the full path of the .iso file to open as a drive.</summary>
    Public Sub initForm(p As String)
        On Error Resume Next
        Me.Icon = Form1.Icon
        abbild = p
        If Form2.lang.Text = "1" Then
            Me.Text = "Open Image as Drive"
            Button1.Text = "Open"
            Button2.Text = "Cancel"
            Label1.Text = """" & Dir(p, vbReadOnly Or vbHidden Or vbSystem) & """ is opened as a drive. The new drive appears in the drive list."
        Else
            Label1.Text = """" & Dir(p, vbReadOnly Or vbHidden Or vbSystem) & """ wird als Laufwerk geöffnet. Das neue Laufwerk erscheint in der Laufwerksliste."
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Windows mounts a disc image as a drive when it is opened.
        Me.Cursor = Cursors.WaitCursor
        Shell("explorer.exe """ & abbild & """", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
