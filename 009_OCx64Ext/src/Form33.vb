''' <summary>
''' Crops the picture held by Form29: initForm localises the texts and borrows Form60's background,
''' and OK cuts the four scrollbar margins off Form29.PictureBox2's image. The cropped bitmap goes
''' into PictureBox1, a clone into PictureBox2 and the same object into PictureBox3, then Form29
''' records the change and refreshes its info.
''' </summary>
Public Class Form33

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Crop"
            Label1.Text = "Left:"
            Label2.Text = "Right:"
            Label3.Text = "Top:"
            Label4.Text = "Bottom:"
            Button6.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Cuts the four margins off the applied picture and takes the result as the new one.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim Quelle As New Bitmap(Form29.PictureBox2.Image)
        ' Both side margins are subtracted, so an 800 pixel wide picture with left 100 and right
        ' 50 gives 650.
        Dim Breite As Integer = Quelle.Width - HScrollBar1.Value - HScrollBar2.Value
        Dim Hoehe As Integer = Quelle.Height - HScrollBar3.Value - HScrollBar4.Value
        Dim Ziel As Bitmap = Quelle.Clone(New Rectangle(HScrollBar1.Value, HScrollBar3.Value, Breite, Hoehe), Quelle.PixelFormat)
        Form29.PictureBox1.Image = Ziel
        Form29.PictureBox2.Image = Ziel.Clone
        Form29.PictureBox3.Image = Form29.PictureBox1.Image
        Form29.setChanges()
        Form29.updateInfo()
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        On Error Resume Next
        DialogResult = DialogResult.Cancel
    End Sub
End Class
