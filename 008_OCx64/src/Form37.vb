Public Class Form37

    ''' <summary>Lists every ready drive except the one Windows runs from.</summary>
    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        ComboBox1.Items.Clear()
        For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
            If d.IsReady And LCase(Strings.Left(d.Name, 2)) <> LCase(Strings.Left(Form2.WinDir.Text, 2)) Then
                If d.DriveType = IO.DriveType.Removable Or d.DriveType = IO.DriveType.Fixed Then ComboBox1.Items.Add(Strings.Left(d.Name, 2) & " [" & d.VolumeLabel & "]")
            End If
        Next
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
        If Form2.lang.Text = "1" Then
            Me.Text = "Format Drive"
            Label1.Text = "Drive:"
            Button1.Text = "Format"
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If ComboBox1.Text = "" Then Exit Sub
        Dim lw As String = Strings.Left(ComboBox1.Text, 2)
        Dim antwort As MsgBoxResult
        If Form2.lang.Text = "1" Then
            antwort = MsgBox("All data on drive " & lw & " will be lost. Continue?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Me.Text)
        Else
            antwort = MsgBox("Alle Daten auf Laufwerk " & lw & " gehen verloren. Fortfahren?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Me.Text)
        End If
        If antwort <> MsgBoxResult.Yes Then Exit Sub
        ' Windows' own format command asks once more in its window before it starts.
        Shell("cmd.exe /k format " & lw & " /q", AppWinStyle.NormalFocus)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
