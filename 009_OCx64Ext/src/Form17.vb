''' <summary>
''' Starts a screenshot. The full-screen and area buttons set Modus and call Aufnehmen, which hides
''' the window and starts Timer1 after the chosen delay. The tick grabs the primary screen into
''' Form19's background image. Full-screen mode then hands over to Form20.EndVerarbeitung, while
''' area mode prepares Form20 and opens it as a dialog over Form19. The serial capture button hides
''' this window and shows Form21 instead. Closing this window ends the whole application.
''' </summary>
Public Class Form17
    ''' <summary>
    ''' 0 whole screen, 1 area; read by Timer1 once the window is out of the way.
    ''' </summary>
    Dim Modus As Integer
    ''' <summary>
    ''' Untyped flag that stays empty until the first FormClosing sets it to 1.
    ''' </summary>
    Dim lastTS0

    Private Sub Form17_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Screen Capture"
            Label1.Text = "What do you want to capture?"
            Button1.Text = "&Full screen"
            Button2.Text = "&Area"
            Button3.Text = "&Serial capture..."
            LinkLabel1.Text = "Delay..."
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        Timer4.Enabled = True
    End Sub

    Private Sub Form17_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Guard as in Form29: Application.Exit raises FormClosing again.
        If lastTS0 = 1 Then Exit Sub
        lastTS0 = 1
        Application.Exit()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Modus = 0
        Aufnehmen()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Modus = 1
        Aufnehmen()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        ' Hide rather than Close, since closing this form runs Application.Exit.
        Hide()
        Form21.Show()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Form64.initForm()
        Form64.ShowDialog()
    End Sub

    ''' <summary>
    ''' Hides the window and waits Settings\Capture_Delay (list position 0-5 = 0, 1, 2, 3, 5, 10 s).
    ''' </summary>
    Sub Aufnehmen()
        On Error Resume Next
        Dim Sekunden() As Integer = {0, 1, 2, 3, 5, 10}
        ' Opacity 0 together with Hide keeps this window out of the screenshot.
        Opacity = 0
        Hide()
        ' The stored list position picks the delay: position 3 gives 300 + 1000 * 3 = 3300 ms. A
        ' position outside 0-5 fails, and On Error Resume Next then leaves the interval as it was.
        Timer1.Interval = 300 + 1000 * Sekunden(CInt(GetSetting("Operation Center x64 Platform", "Settings", "Capture_Delay", 0)))
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabled first so each Aufnehmen call leads to exactly one capture.
        Timer1.Enabled = False
        Dim sc As New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
        Using gr As Graphics = Graphics.FromImage(sc)
            ' Copies from screen origin 0,0 at the primary screen's size, so other monitors are
            ' not included.
            gr.CopyFromScreen(0, 0, 0, 0, sc.Size)
        End Using
        Form19.BackgroundImage = sc
        If Modus = 0 Then
            Form20.EndVerarbeitung()
            Exit Sub
        End If
        Form20.Init()
        If Form1.lang.Text = "1" Then
            Form20.Label1.Text = "Make a selection or click into the image to use the full capture. "
        Else
            Form20.Label1.Text = "Wählen Sie einen Bildausschnitt oder klicken Sie in das Bild, um keinen Ausschnitt zu verwenden. "
        End If
        ' Form20's layout handler is run directly after the label text changes and before the
        ' dialog opens.
        Form20.Form20_Resize(Me, e)
        Form19.Show()
        ' Form20 starts transparent with its Timer2 running, and ShowDialog holds this tick until
        ' Form20 closes.
        Form20.Opacity = 0
        Form20.Timer2.Enabled = True
        Form20.ShowDialog()
    End Sub

    ''' <summary>
    ''' Brings the start window to the front once it is shown again.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        ' The timer is enabled only in Load, so this runs once after the window first appears.
        Timer4.Enabled = False
        Opacity = 1
        Activate()
    End Sub
End Class
