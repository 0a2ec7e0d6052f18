''' <summary>
''' The slide show window (/slideshow): shows the pictures that the file manager lists in WorkDir
''' ~slideshow.tmp, one per line, full screen. Form62 shows the controls, Form63 asks before
''' the show ends.
''' </summary>
Public Class Form75
    Dim Bilder As New List(Of String)
    Dim Nr As Integer

    Public Sub initForm()
        On Error Resume Next
        Dim Zeile As String
        FileOpen(3, FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~slideshow.tmp", OpenMode.Input)
        Do While Not EOF(3)
            Zeile = LineInput(3)
            If Zeile <> "" Then Bilder.Add(Zeile)
        Loop
        FileClose(3)
        If Bilder.Count = 0 Then End
        Nr = 0
        zeigeBild()
    End Sub

    Sub zeigeBild()
        On Error Resume Next
        PictureBox1.Image = Nothing
        Dim bild As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Bilder(Nr))))
        PictureBox1.Image = New Bitmap(bild)
        If Form1.lang.Text = "1" Then Me.Text = "Slide Show - " & IO.Path.GetFileName(Bilder(Nr)) Else Me.Text = "Dia-Schau - " & IO.Path.GetFileName(Bilder(Nr))
    End Sub

    ''' <summary>Steps forwards (+1) or back (-1), from the last picture on to the first and back.</summary>
    Sub blaettern(Schritt As Integer)
        On Error Resume Next
        Nr = (Nr + Schritt + Bilder.Count) Mod Bilder.Count
        zeigeBild()
    End Sub

    Sub drehen(Art As RotateFlipType)
        On Error Resume Next
        PictureBox1.Image.RotateFlip(Art)
        PictureBox1.Refresh()
    End Sub

    Sub hilfe()
        On Error Resume Next
        Form62.initForm()
        Form62.ShowDialog()
    End Sub

    ''' <summary>Form63 counts down; its quit stays "1" unless "Don't close" was clicked.</summary>
    Sub beenden()
        On Error Resume Next
        Form63.initForm()
        Form63.Left = Fix(Me.Width / 2) - Fix(Form63.Width / 2)
        Form63.Top = Fix(Me.Height / 2) - Fix(Form63.Height / 2)
        Form63.ShowDialog()
        If Form63.quit.Text = "1" Then End
    End Sub

    Private Sub Form75_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        On Error Resume Next
        hilfe()
    End Sub

    Private Sub Form75_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Right Then blaettern(1)
        If e.KeyCode = Keys.Left Then blaettern(-1)
        If e.KeyCode = Keys.R Then drehen(RotateFlipType.Rotate90FlipNone)
        If e.KeyCode = Keys.L Then drehen(RotateFlipType.Rotate270FlipNone)
        If e.KeyCode = Keys.F1 Then hilfe()
        If e.KeyCode = Keys.Escape Then beenden()
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then blaettern(1)
        If e.Button = MouseButtons.Middle Then blaettern(-1)
        If e.Button = MouseButtons.Right Then beenden()
    End Sub
End Class
