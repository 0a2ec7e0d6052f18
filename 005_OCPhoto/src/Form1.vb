''' <summary>
''' Offers three ways to import photos: memory card, web page or a single image from a URL. Callers
''' run initForm before showing it; that sets English texts or dark-theme link colours and starts
''' Timer1, which focuses the first link. Each chosen link hides this form by setting its opacity to
''' 0, runs a follow-up dialog modally and then closes this form. The two Internet links first read
''' a registry setting and only show a message while Internet access is disabled.
''' </summary>
Public Class Form1
  Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
    On Error Resume Next
    ' Only left clicks act; other mouse buttons leave the dialog open.
    If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
    Me.Close()
  End Sub

  Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    On Error Resume Next
    If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
    ' Opacity 0 hides the chooser while the modal dialog runs, yet keeps it alive until ShowDialog
    ' returns and Me.Close runs.
    Me.Opacity = 0
    ' Form3 is blocked only for the length of the modal import. On Error Resume Next lets the
    ' unset call still run if showing Form11 raises an error.
    Form3.setBlockWhileSearch()
    Form11.initForm()
    Form11.ShowDialog()
    Form3.unsetBlockWhileSearch()
    Me.Close()
  End Sub

  Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
    On Error Resume Next
    If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
    ' Only the stored value 9 means Internet access is off. Any other value, including the default
    ' 0 when the key is missing, opens the web import.
    If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
      If Form4.lang.Text = "1" Then
        MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", vbInformation, MyBase.Text)
      Else
        MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", vbInformation, MyBase.Text)
      End If
    Else
      Me.Opacity = 0
      Form2.initForm()
      Form2.ShowDialog()
      Me.Close()
    End If
  End Sub

  Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
    On Error Resume Next
    If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
    If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
      ' The message is English when Form4.lang is "1" and German otherwise.
      If Form4.lang.Text = "1" Then
        MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", vbInformation, MyBase.Text)
      Else
        MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", vbInformation, MyBase.Text)
      End If
    Else
      Me.Opacity = 0
      Form6.initForm()
      ' The timer is enabled before ShowDialog so it ticks while the modal dialog is open.
      Form6.Timer1.Enabled = True
      Form6.ShowDialog()
      Me.Close()
    End If
  End Sub

  Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
    On Error Resume Next
    Cursor = Cursors.WaitCursor
    ' The path is quoted so a folder with spaces stays one argument, and 09 follows it. Shell
    ' returns once the helper starts, so the wait cursor shows only briefly.
    Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 09", AppWinStyle.NormalFocus)
    Cursor = Cursors.Arrow
  End Sub

  Public Sub initForm()
    On Error Resume Next
    ' Any value other than "1" keeps the designer texts.
    If Form4.lang.Text = "1" Then
      MyBase.Text = "Import Photos"
      Label1.Text = "From where do you want to import photos?"
      LinkLabel1.Text = "From a memory card"
      LinkLabel2.Text = "From a web page"
      LinkLabel3.Text = "Single image from a URL"
      LinkLabel4.Text = "Cancel"
    End If
    ' In the dark theme the links get a light colour so they stay readable on Form60's background.
    If Form60.isOn.Text = "1" Then
      Me.BackColor = Form60.BackColor
      ' All three link states share one colour, so a clicked or visited link keeps the light
      ' colour on the dark background.
      Me.LinkLabel1.ActiveLinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel1.VisitedLinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel1.LinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel2.ActiveLinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel2.VisitedLinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel2.LinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel3.ActiveLinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel3.VisitedLinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel3.LinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel4.ActiveLinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel4.VisitedLinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
      Me.LinkLabel4.LinkColor = Drawing.Color.FromArgb(&HE0, &HE0, &HFF)
    End If
    ' Focus is set by the timer's first tick rather than here, because initForm runs before the
    ' form is shown.
    Timer1.Enabled = True
  End Sub

  Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    On Error Resume Next
    ' Disabling first makes the timer fire once per initForm call.
    Timer1.Enabled = False
    Me.LinkLabel1.Focus()
  End Sub

  Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

  End Sub
End Class
