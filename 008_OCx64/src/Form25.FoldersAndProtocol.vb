Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    Private Sub LinkLabel8_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        FolderBrowserDialog1.SelectedPath = TextBox4.Text
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim folderName = FolderBrowserDialog1.SelectedPath
            If Microsoft.VisualBasic.Right(folderName, 1) = "\" Then
            Else
                folderName = folderName & "\"
            End If
            If Microsoft.VisualBasic.Left(folderName, 2) = "\\" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Direct access to a network is not possible. Assign a drive letter to network drives via ""Drive – Connect to Network Drive..."".", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Der direkte Zugriff auf ein Netzwerk ist nicht möglich. Weisen Sie Netzlaufwerken über die Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu.", MsgBoxStyle.Critical, Me.Text)
                End If
                folderName = ""
            End If
            TextBox4.Text = folderName
            Button3.Enabled = True
        End If
    End Sub
    Private Sub LinkLabel9_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        FolderBrowserDialog1.SelectedPath = TextBox5.Text
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim folderName = FolderBrowserDialog1.SelectedPath
            If Microsoft.VisualBasic.Right(folderName, 1) = "\" Then
            Else
                folderName = folderName & "\"
            End If
            If Microsoft.VisualBasic.Left(folderName, 2) = "\\" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Direct access to a network is not possible. Assign a drive letter to network drives via ""Drive – Connect to Network Drive..."".", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Der direkte Zugriff auf ein Netzwerk ist nicht möglich. Weisen Sie Netzlaufwerken über die Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu.", MsgBoxStyle.Critical, Me.Text)
                End If
                folderName = ""
            End If
            TextBox5.Text = folderName
            Button3.Enabled = True
        End If
    End Sub
    Private Sub LinkLabel10_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        TextBox4.Text = ""
        TextBox5.Text = ""
        Button3.Enabled = True
        Me.Cursor = Cursors.Arrow
    End Sub
    Public Sub decpats(ByVal ipats As String)
        On Error Resume Next
        Dim mode As Integer
        Dim i As Integer
        Dim h As Integer
        Dim temp As String
        Dim elz As Integer
        mode = 0
        temp = ""
        elz = 0
        For i = 1 To Len(ipats)
            h = 0

            If mode = 1 Then
                temp = temp & Chr(Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ipats, i), 1)) - 1)
                elz = elz + 1
                i = i + elz
                If elz > 4 Then h = 7
                If elz > 8 Then h = 12
                i = i + h
                mode = 0
            Else
                temp = temp & Chr(Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ipats, i), 1)) + 1)
                elz = elz + 1
                i = i + elz
                If elz > 4 Then h = 7
                If elz > 8 Then h = 12
                i = i + h
                mode = 1
            End If
        Next
        MsgBox(Microsoft.VisualBasic.Left(temp, Len(temp) - 5), MsgBoxStyle.Information, "Protocol")
    End Sub
    Private Sub CheckBox13_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox13.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub
    Private Sub CheckBox14_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox14.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        CheckedListBox1.SetItemChecked(indexVal, True)
    End Sub
    Private Sub LinkLabel12_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Shell("explorer.exe ""https://www.vendor.example/operationcenter/plug-ins.php?lang=en""", AppWinStyle.NormalFocus)
        Else
            Shell("explorer.exe ""https://www.vendor.example/operationcenter/plug-ins.php?lang=de""", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
