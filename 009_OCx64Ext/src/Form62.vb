''' <summary>
''' Shows a centered overlay that lists the slide show's mouse and key controls, and closes on any
''' key or click. initForm fills in English text when Form1.lang is "1", adjusts fonts, and keeps
''' the form at zero opacity before starting Timer2. Timer2 raises the opacity and starts Timer1,
''' whose tick lays out and reveals Panel1; until then Timer1 stays enabled and every close handler
''' returns early. Closing waits for one Timer3 tick while pumping messages.
''' </summary>
Public Class Form62

    Private Sub Form62_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' DoEvents keeps messages flowing, and the loop exits only once Timer3's tick disables it,
        ' delaying the close by one Timer3 interval.
        Timer3.Enabled = True
        Do
            Application.DoEvents()
            If Timer3.Enabled = False Then Exit Sub
        Loop
    End Sub

    Private Sub Form62_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Ignoring input while Timer1 runs keeps the overlay from closing before Panel1 has been
        ' positioned and shown.
        If Timer1.Enabled = True Then Exit Sub
        Me.Close()
    End Sub

    ''' <summary>
    ''' The other mouse-down handlers forward here, so a click anywhere on the overlay passes the
    ''' same Timer1 check before closing.
    ''' </summary>
    Private Sub Panel2_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel2.MouseDown
        On Error Resume Next
        If Timer1.Enabled = True Then Exit Sub
        Me.Close()
    End Sub

    Private Sub Label2_MouseDown(sender As Object, e As MouseEventArgs) Handles Label2.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub


    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub Label3_MouseDown(sender As Object, e As MouseEventArgs) Handles Label3.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub Label4_MouseDown(sender As Object, e As MouseEventArgs) Handles Label4.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub Form62_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown
        On Error Resume Next
        Panel2_MouseDown(Me, e)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ' Label2 is placed to the right of Label1, leaving a gap as wide as Label5.
        Label2.Left = Label1.Left + Label1.Width + Label5.Width
        ' Centers Panel1 using truncated halves, e.g. form width 1000 and panel width 401 give
        ' Left = 500 - 200 = 300.
        Panel1.Left = ((Fix(Me.Width / 2)) - Fix((Panel1.Width / 2)))
        Panel1.Top = ((Fix(Me.Height / 2)) - Fix((Panel1.Height / 2)))
        Panel1.Visible = True
    End Sub

    Public Sub initForm()
        On Error Resume Next
        If Form1.lang.Text = "1" Then
            Label3.Text = "How to Control the Slide Show"
            Label1.Text = "Left mouse button" & Chr(13) & Chr(10) & "Middle mouse button" & Chr(13) & Chr(10) & "Right mouse button" & Chr(13) & Chr(10) & _
            Chr(13) & Chr(10) & "→" & Chr(13) & Chr(10) & "←" & Chr(13) & Chr(10) & _
            Chr(13) & Chr(10) & "R" & Chr(13) & Chr(10) & "L" & Chr(13) & Chr(10) & _
            Chr(13) & Chr(10) & "ESC"
            Label2.Text = "Next image" & Chr(13) & Chr(10) & "Previous image" & Chr(13) & Chr(10) & "Quit slide show" & _
            Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Next image" & Chr(13) & Chr(10) & "Previous image" & _
            Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Rotate image 90 degrees" & Chr(13) & Chr(10) & "Rotate image by -90 °" & Chr(13) & Chr(10) & _
            Chr(13) & Chr(10) & "Quit slide show"
            Label4.Text = "Press any key to continue." & Chr(13) & Chr(10) & "Press F1 at any time to access this overview."
        End If
        ' Bottom-aligns PictureBox1 with Panel2, letting it extend 4 pixels below Panel2's lower
        ' edge.
        PictureBox1.Top = Panel2.Top + Panel2.Height - PictureBox1.Height + 4
        ' Font_Size defaults to 8 when unset, so only a stored size of 9 or more enlarges the
        ' fonts.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Label3.Font = New Font(Label3.Font.Name, 20)
            Label1.Font = New Font(Label1.Font.Name, 12)
            Label2.Font = New Font(Label2.Font.Name, 12)
            Label4.Font = New Font(Label4.Font.Name, 12)
        End If
        Me.Opacity = 0
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Me.Opacity = 0.95
        Timer1.Enabled = True
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
    End Sub
End Class
