''' <summary>
''' Shows the program version and, in English mode, an English title, and takes Form64's background
''' colour when Form64.isOn is "1". Timer1 raises the opacity in steps of 0.1 and turns itself off
''' once it reaches full opacity.
''' </summary>
Public Class Form9

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ' Form55 startet Timer1 vor ShowDialog, das Fenster wird dann bis zur vollen Deckkraft eingeblendet.
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If Me.Opacity >= 1 Then
            Timer1.Enabled = False
            Exit Sub
        End If
        Me.Opacity = Me.Opacity + 0.1
    End Sub

    Public Sub initForm()
        On Error Resume Next

        ' The stored Boot\Version value wins, and the assembly version is used only when that key
        ' is absent.
        Label2.Text = "Version " + GetSetting("Operation Center x64 Platform", "Boot", "Version", My.Application.Info.Version.ToString)

        If Form2.lang.Text = "1" Then
            Me.Text = "About Operation Center"
        End If

        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
    End Sub

End Class
