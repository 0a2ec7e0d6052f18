''' <summary>
''' Small window placed near Form1's bottom-right corner that shows an image read from a file in the
''' user's Documents folder, plus a link that calls Form1.gotoOffer. Pressing the left button on the
''' form, Label1, Leinwand or Panel1 records a grab point in oldX/oldY, and dragging moves the
''' window by the cursor's offset from it. The close button waits in a DoEvents loop until Timer1's
''' tick switches the timer off, then calls Form1.unsetOfferOpen and closes.
''' </summary>
Public Class Form52
    ''' <summary>
    ''' Untyped grab point: MouseDown sets it, and MouseMove reads it during a drag.
    ''' </summary>
    Dim oldX, oldY
    Private Sub Form52_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        Me.BackColor = Form2.backCol3.BackColor
        closeButton.BackColor = Form2.backCol3.BackColor
        closeButton.BackgroundImage = Form1.PictureBox2.Image
        ' Decoding from an in-memory copy of the bytes keeps the file itself from being held open
        ' while the image is shown.
        Leinwand.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(Microsoft.VisualBasic.FileIO.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform" & "\User\OC2024-x64-x86-Package")))
        ' The light designs get dark text. Any other value, including the Dunkelgrau default when
        ' nothing is stored, gets light text.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            Label1.ForeColor = Color.Black
            Linklabel1.ForeColor = Color.FromArgb(0, 52, &HD8)
        Else
            Label1.ForeColor = Color.White
            Linklabel1.ForeColor = Color.FromArgb(&HE0, &HE0, &HFF)
        End If
        Dim closeToolTip As New ToolTip(Me.components)
        ' A lang value of "1" selects English, and any other value falls back to German.
        If Form2.lang.Text = "1" Then
            closeToolTip.SetToolTip(Me.closeButton, "Close")
        Else
            closeToolTip.SetToolTip(Me.closeButton, "Schließen")
        End If
        ' With a posMeasure.Width of 100, this is Form1's right edge minus 120 plus 108, so this
        ' form's right edge sits 12 pixels inside Form1's.
        Me.Left = Form1.Left + Form1.Width - Fix(posMeasure.Width * 1.2) - Me.Width + Fix(posMeasure.Width * 1.08)
        ' With a posMeasure.Height of 100, this is 150 minus 101, so the bottom edge sits 49
        ' pixels above Form1's.
        Me.Top = Form1.Top + Form1.Height - Fix(posMeasure.Height * 1.5) - Me.Height + Fix(posMeasure.Height * 1.01)
    End Sub

    Private Sub Form52_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        If Leinwand.Image IsNot Nothing Then Leinwand.Image.Dispose() : Leinwand.Image = Nothing
    End Sub

    Private Sub Linklabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Linklabel1.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        Form1.gotoOffer()
        Form1.Activate()
    End Sub
    Private Sub Form52_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        Form1.Activate()
        oldX = e.X
        oldY = e.Y
    End Sub

    Private Sub Form52_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        Form1.Activate()
        ' Child handlers pass coordinates relative to the pressed control, which works because
        ' only the difference from the press point is used.
        Me.Left += e.X - oldX
        Me.Top += e.Y - oldY
    End Sub
    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        Form52_MouseDown(Me, e)
    End Sub
    Private Sub Label1_MouseMove(sender As Object, e As MouseEventArgs) Handles Label1.MouseMove
        On Error Resume Next
        Form52_MouseMove(Me, e)
    End Sub
    Private Sub Leinwand_MouseDown(sender As Object, e As MouseEventArgs) Handles Leinwand.MouseDown
        On Error Resume Next
        Form52_MouseDown(Me, e)
    End Sub
    Private Sub Leinwand_MouseMove(sender As Object, e As MouseEventArgs) Handles Leinwand.MouseMove
        On Error Resume Next
        Form52_MouseMove(Me, e)
    End Sub
    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown
        On Error Resume Next
        Form52_MouseDown(Me, e)
    End Sub
    Private Sub Panel1_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel1.MouseMove
        On Error Resume Next
        Form52_MouseMove(Me, e)
    End Sub
    Private Sub closeButton_MouseDown(sender As Object, e As MouseEventArgs) Handles closeButton.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        ' The busy cursor, the disabled link and Label2 mark the pending close during the wait.
        Me.Cursor = Cursors.AppStarting : Linklabel1.Enabled = False : Label2.Visible = True
        ' When the s03 setting is 1, the wait becomes 2500 ms. Otherwise Timer1 keeps its set
        ' interval.
        If GetSetting("Operation Center x64 Platform", "Temporary", "s03", 0) = 1 Then Timer1.Interval = 2500
        ' Pumps messages until Timer1_Tick turns the timer off, so the form keeps painting during
        ' the wait.
        Timer1.Enabled = True : While True : Application.DoEvents() : If Timer1.Enabled = False Then Exit While
        End While
        Form1.unsetOfferOpen() : Form1.Activate() : Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Switching the timer off is what ends the wait loop in closeButton_MouseDown.
        Timer1.Enabled = False
    End Sub
End Class
