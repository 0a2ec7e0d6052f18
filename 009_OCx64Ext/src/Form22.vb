''' <summary>
''' Serial capture. Button1 or F8 makes the window transparent and starts Timer1. The tick grabs the
''' primary screen, restores the opacity, and optionally cuts the image to the stored area. It then
''' saves the shot with a timestamp name into the chosen folder and format, and Label2 shows how
''' many shots have been taken. Closing the window ends the application, and lastTS0 stops the
''' nested FormClosing from calling Application.Exit again.
''' </summary>
Public Class Form22
    ''' <summary>
    ''' Shots taken since this window opened, shown in Label2.
    ''' </summary>
    Dim Anzahl As Integer = 0
    Dim lastTS0

    Private Sub Form22_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Serial Capture"
            Label1.Text = "Serial capture is running. Press F8 or Capture to save a screenshot."
            Button1.Text = "&Capture"
            Button2.Text = "&Finish"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub

    Private Sub Form22_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If lastTS0 = 1 Then Exit Sub
        lastTS0 = 1
        Application.Exit()
    End Sub

    Private Sub Form22_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' F8 takes the same path as the Capture button, with the key arguments passed on as
        ' EventArgs.
        If e.KeyCode = Keys.F8 Then Button1_Click(Me, e)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The capture is put off to Timer1 so the now transparent window is not in the shot.
        Opacity = 0
        Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Close()
    End Sub

    ''' <summary>
    ''' Saves one shot into Screen_Capture_Dir in Screen_Capture_Format, cut to the stored area
    ''' (X1/Y1 left/top, X2/Y2 width/height) when Screen_Capture_Ausschnitt is 1.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Dim sc As New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
        Using gr As Graphics = Graphics.FromImage(sc)
            gr.CopyFromScreen(0, 0, 0, 0, sc.Size)
        End Using
        ' Opacity is restored right after the grab, before cropping and saving.
        Opacity = 1
        If GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Ausschnitt", 0) = 1 Then
            ' For example, X1 100, Y1 50, X2 800 and Y2 600 keep an 800 x 600 block starting at
            ' (100, 50). A rectangle that reaches past the capture makes Clone throw, and sc then
            ' stays the full screen.
            sc = sc.Clone(New Rectangle(GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X1", 0), GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y1", 0), GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X2", sc.Width), GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y2", sc.Height)), sc.PixelFormat)
        End If
        ' The file name is appended directly, so a stored folder must end with "\", as the Desktop
        ' default does.
        Dim Ordner As String = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Dir", FileIO.SpecialDirectories.Desktop & "\")
        Dim Format As String = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Format", "")
        ' The name changes only once per second, so two shots within the same second get the same
        ' name.
        Dim Name As String = Ordner & "Screenshot " & Now.ToString("yyyy-MM-dd HH-mm-ss")
        ' The format is matched by substring: text containing "JPEG" gives .jpg, "Bitmap" gives
        ' .bmp, and anything else, including the empty default, gives .png.
        If InStr(Format, "JPEG") > 0 Then
            Dim Parameter As New Imaging.EncoderParameters(1)
            ' The same Temporary\Quality key that Form23 writes, with 90 as the default.
            Parameter.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CLng(GetSetting("Operation Center x64 Platform", "Temporary", "Quality", 90)))
            sc.Save(Name & ".jpg", Form1.JPEGenc(Imaging.ImageFormat.Jpeg), Parameter)
        ElseIf InStr(Format, "Bitmap") > 0 Then
            sc.Save(Name & ".bmp", Imaging.ImageFormat.Bmp)
        Else
            sc.Save(Name & ".png", Imaging.ImageFormat.Png)
        End If
        Anzahl += 1
        Label2.Text = Anzahl.ToString
    End Sub
End Class
