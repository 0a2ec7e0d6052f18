''' <summary>
''' Passes every key press and release on this form to Form3's handlers, so Form3's keyboard
''' handling also works while this form has focus. Timer1 reactivates Form3 once and then stops.
''' </summary>
Public Class Form10

  Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

  End Sub

  Private Sub Panel27_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel27.Paint

  End Sub

  Private Sub Form10_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    On Error Resume Next
    Form3.Form3_KeyDown(Me, e)
  End Sub

  Private Sub Form10_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
    On Error Resume Next
    Form3.Form3_KeyUp(Me, e)
  End Sub

  Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    On Error Resume Next
    Timer1.Enabled = False
    Form3.Activate()
  End Sub

  Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
    On Error Resume Next
    ' The tick only switches the timer off, so it fires at most once per enable.
    Timer2.Enabled = False
  End Sub
End Class
