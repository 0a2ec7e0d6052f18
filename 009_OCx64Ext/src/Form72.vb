''' <summary>
''' /feedback: the message typed here is handed to the mail program as a new mail (mailto:,
''' started through explorer.exe as the other mail links of the suite); no address is named.
''' </summary>
Public Class Form72

    Private Sub Form72_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Label1.Text = "Your opinion, your wishes or a fault you have found – we look forward to your message:"
            Button1.Text = "Send"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            TextBox1.BackColor = Form60.BackColor
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If Trim(TextBox1.Text) = "" Then Exit Sub
        Cursor = Cursors.WaitCursor
        Shell("explorer.exe ""mailto:?subject=Feedback%20Operation%20Center&body=" & Uri.EscapeDataString(TextBox1.Text) & """", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Form72_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Form1.Close()
    End Sub
End Class
