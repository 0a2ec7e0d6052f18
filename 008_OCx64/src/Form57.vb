''' <summary>
''' Shows a note with an OK button that stays disabled during a countdown. initForm must run first:
''' it sets the counter to 3 and shows it on the button. Each Timer1 tick lowers the counter, and at
''' zero the timer stops and OK unlocks. OK calls Form1.unsetLater and, with the box ticked, stores
''' Activation_Window = 1 in the program's settings.
''' </summary>
Public Class Form57
    Dim sekunden As Integer

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' With 3 the button reads "OK (3)", then "OK (2)", "OK (1)", and on the third tick plain
        ' "OK".
        sekunden = 3
        Button1.Enabled = False
        If Form2.lang.Text = "1" Then
            Me.Text = "Activation"
            Label1.Text = "This copy of Operation Center has been activated. Thank you for your purchase!"
            CheckBox1.Text = "Do not show this note again"
        Else
            Label1.Text = "Diese Kopie von Operation Center wurde aktiviert. Vielen Dank für Ihren Kauf!"
        End If
        Button1.Text = "OK (" & sekunden & ")"
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The note can be closed after a short countdown.
        sekunden = sekunden - 1
        Button1.Text = "OK (" & sekunden & ")"
        ' With <= instead of =, OK still unlocks if the counter has already dropped below zero.
        If sekunden <= 0 Then
            Timer1.Enabled = False
            Button1.Text = "OK"
            Button1.Enabled = True
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Form1.unsetLater()
        If CheckBox1.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Activation_Window", 1)
        Me.Close()
    End Sub

End Class
