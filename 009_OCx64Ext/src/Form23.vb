''' <summary>
''' JPEG quality dialog. Before opening it, Form29's save sets JPEG_cancel to 1. OK stores the
''' chosen quality and resets JPEG_cancel to 0, while Cancel leaves both values untouched, so the
''' save is dropped.
''' </summary>
Public Class Form23

    ''' <summary>
    ''' Offers the JPEG qualities 100 to 70 and preselects Temporary\Quality.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "JPEG Quality"
            Label1.Text = "Quality:"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        ComboBox1.Items.Clear()
        For Each q As String In New String() {"100", "95", "90", "85", "80", "75", "70"}
            ComboBox1.Items.Add(q)
        Next
        ' A stored value that is in the list selects that entry. Any other value, for example
        ' "60", leaves SelectedIndex at -1, and the next line then picks index 2, which is "90".
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Temporary", "Quality", "90")
        If ComboBox1.SelectedIndex < 0 Then ComboBox1.SelectedIndex = 2
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Temporary", "Quality", ComboBox1.Text)
        ' Only this reset lets Form29 go on with the JPEG save.
        SaveSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel", 0)
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Close()
    End Sub
End Class
