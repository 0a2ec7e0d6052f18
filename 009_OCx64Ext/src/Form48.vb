''' <summary>
''' Dialog for red, green and blue correction values. initForm localizes the texts, applies Form60's
''' colour and loads the three trackbars from Korrektur_R, Korrektur_G and Korrektur_B, each
''' defaulting to 0. The OK button saves all three and refreshes Form29's preview, while Cancel only
''' sets the dialog result.
''' </summary>
Public Class Form48

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Color Correction"
            Label1.Text = "Red:"
            Label2.Text = "Green:"
            Label3.Text = "Blue:"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        ' A stored value outside the trackbar's range throws; Resume Next skips the line and the
        ' bar keeps its value.
        TrackBar1.Value = GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_R", 0)
        TrackBar2.Value = GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_G", 0)
        TrackBar3.Value = GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_B", 0)
    End Sub

    ''' <summary>
    ''' Each channel is later multiplied by 1 + value / 25.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "Korrektur_R", TrackBar1.Value)
        SaveSetting("Operation Center x64 Platform", "Settings", "Korrektur_G", TrackBar2.Value)
        SaveSetting("Operation Center x64 Platform", "Settings", "Korrektur_B", TrackBar3.Value)
        ' The modal dialog closes only after this handler returns, so the preview call below still
        ' runs.
        DialogResult = DialogResult.OK
        Form29.showPreview()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        DialogResult = DialogResult.Cancel
    End Sub
End Class
