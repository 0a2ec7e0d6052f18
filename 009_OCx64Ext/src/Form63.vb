' Shows a countdown notice that fades in and then closes the form, while letting the user cancel
' instead. initForm resets the counter and starts Timer2, whose single tick shows the form and
' starts the one-second Timer1. Each Timer1 tick, or each Button1 click, steps the count down
' until the form closes. quit is set to "1" on load and becomes "0" only when the link is clicked.
Imports System.Windows.Forms

Public Class Form63
    Dim cnt
    Sub initForm()
        On Error Resume Next
        ' cnt runs one ahead of the number shown, so 4 goes with the label "3".
        cnt = 4
        Label2.Text = "3"
        ' Stays invisible until Timer2 fires and the countdown begins.
        Opacity = 0
        Timer2.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        cnt = cnt - 1
        ' Starting from 4, the ticks show 2, 1 and 0, and the tick that brings cnt to 0 closes the
        ' form.
        Label2.Text = (cnt - 1).ToString
        ' Only the final wait, after 0 is shown, is shortened to half a second.
        If cnt = 1 Then Timer1.Interval = 500
        If cnt > 0 Then Exit Sub
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Clicks with any button other than the left one are ignored.
        If e.Button <> MouseButtons.Left Then Exit Sub
        quit.Text = "0"
        Me.Close()
    End Sub

    Private Sub Form63_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Stopping both timers keeps any tick from running while the form closes.
        Timer1.Enabled = False
        Timer2.Enabled = False
    End Sub

    Private Sub Form63_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        quit.Text = "1"
        ' Without a stored value this reads as 8, so the larger set of fonts is used only for 9 or
        ' more.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 Then
            Label1.Font = New Font(Label1.Font.Name, 15)
            Label2.Font = New Font(Label1.Font.Name, 19)
            Label3.Font = New Font(Label1.Font.Name, 10)
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 10)
        Else
            Label1.Font = New Font(Label1.Font.Name, 14)
            Label2.Font = New Font(Label1.Font.Name, 18)
            Label3.Font = New Font(Label1.Font.Name, 9)
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 9)
        End If
        ' "1" switches the captions to English; otherwise the existing texts stay.
        If Form1.lang.Text = "1" Then
            Label1.Text = "Closing the" & vbCrLf & "slide show"
            Label3.Text = "Press Enter to" & vbCrLf & "quit immediately"
            LinkLabel1.Text = "Don´t close"
        End If
        ' Centring runs after the fonts and texts are set, because both can change the widths it
        ' uses.
        Label1.Left = Fix(Me.Width / 2) - Fix(Label1.Width / 2)
        Label2.Left = Fix(Me.Width / 2) - Fix(Label2.Width / 2)
        Label3.Left = Fix(Me.Width / 2) - Fix(Label3.Width / 2)
        LinkLabel1.Left = Fix(Me.Width / 2) - Fix(LinkLabel1.Width / 2)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Each click moves the countdown on by exactly one tick.
        Timer1_Tick(Me, e)
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Me.Opacity = 0.97
        ' With the focus on Button1, pressing Enter clicks it.
        Me.Button1.Focus()
        Timer1.Interval = 1000
        Timer1.Enabled = True
    End Sub

End Class
