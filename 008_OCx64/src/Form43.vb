Public Class Form43
    Dim onLoad As Integer

    ''' <summary>The next value set by Form1 only shows the stored size, it applies nothing.</summary>
    Public Sub setOnLoad()
        onLoad = 1
    End Sub

    Public Sub UpdateStatus()
        On Error Resume Next
        If Form2.lang.Text = "1" Then Label1.Text = "Font size: " & TrackBar1.Value Else Label1.Text = "Schriftgröße: " & TrackBar1.Value
        onLoad = 0
    End Sub

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form2.lang.Text = "1" Then Me.Text = "Font Size"
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    Private Sub TrackBar1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar1.ValueChanged
        On Error Resume Next
        If onLoad = 1 Then Exit Sub
        SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", TrackBar1.Value)
        Form1.setFontArt(TrackBar1.Value)
        UpdateStatus()
    End Sub

    Private Sub Form43_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        On Error Resume Next
        Me.Close()
    End Sub

End Class
