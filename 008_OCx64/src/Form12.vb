''' <summary>
''' Monthly reminder dialog that offers an update check. initForm localizes and themes it, the OK
''' button can turn the reminder off, and the link runs the same OK path before opening the Form10
''' update dialog.
''' </summary>
Public Class Form12

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form2.lang.Text = "1" Then
            Me.Text = "Monthly Update"
            Label1.Text = "A new month has begun. Check now whether a new version of Operation Center is available."
            LinkLabel1.Text = "Check for updates now"
            CheckBox1.Text = "Do not remind me monthly"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            ' A light link color is used so the link stays readable on the dark background.
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Unchecking keeps the reminder (Monthly_Updates defaults to 1).
        If CheckBox1.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 0)
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Reusing the OK handler saves the checkbox choice and closes this form before the update
        ' dialog is shown.
        Button1_Click(Me, e)
        Form1.getPackage()
        Form10.initForm()
        Form10.ShowDialog()
    End Sub

End Class
