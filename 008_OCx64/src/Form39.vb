' Shows the trial-period reminder dialog, keeping a registry-backed "Day" counter that grows by
' one for each new calendar date on which the dialog loads. Form39_Load reads that counter,
' applies the colour theme, writes the remaining-days text and picks the countdown length cntDn.
' Timer2 fades the form in, Timer3 counts cntDn down until the "Not now" link is enabled, and
' Timer4 then hides the countdown label. Form39_FormClosing refuses to close until the fade and
' countdown have finished, then runs the removable-drive and expiry checks. The link handlers open
' the unlock dialog, open the purchase page, or force the counter into the expired state and
' restart.
Imports System.IO

Public Class Form39
    ''' <summary>
    ''' Number of Timer3 ticks before LinkLabel4 is enabled; Form39_Load overwrites the default of 2
    ''' unless the counter is exactly 21 or below 4.
    ''' </summary>
    Private cntDn = 2
    ''' <summary>
    ''' Fade-in progress in percent; Timer2 adds 10 per tick and FormClosing cancels while the
    ''' resulting opacity is below 1.
    ''' </summary>
    Private t = 0
    ''' <summary>
    ''' Set to 1 once the removable-drive message has run, so FormClosing shows it only once;
    ''' setUsbNoticeShown lets other forms suppress it entirely.
    ''' </summary>
    Private usbNoticeShown = 0
    ''' <summary>
    ''' Title-bar drag anchor, stored by Label1_MouseDown and read by Label1_MouseMove.
    ''' </summary>
    Private oldX = -99
    Private oldY = -99
    Public Sub setUsbNoticeShown()
        usbNoticeShown = 1
    End Sub
    ''' <summary>
    ''' LinkLabel4 is the "Not now" link; Form39_Load hides it while disabled, and Timer3_Tick
    ''' enables it when the countdown reaches its end.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If LinkLabel4.Enabled = False Then Exit Sub
        ' The close still goes through Form39_FormClosing, which can cancel it or exit the
        ' application.
        Me.closeMe()
    End Sub
    Public Sub closeMe()
        On Error Resume Next
        Me.Close()
    End Sub
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        ' Form36 is reset through initForm before being shown modally, so this form stays inactive
        ' until that dialog returns.
        Form36.initForm()
        Form36.ShowDialog()
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Today's date string is stored as Last_Free_Notice; FormClosing compares against it and
        ' skips the expiry message for the rest of the same day.
        SaveSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice", DateString)
        Form1.unsetOpenBuyPage()
        If Form2.lang.Text = "1" Then
            Shell("explorer " + Chr(34) + "https://www.software-vendor.example/operationcenter/buy.php" + Chr(34), AppWinStyle.NormalFocus)
        Else
            Shell("explorer " + Chr(34) + "https://www.software-vendor.example/operationcenter/kaufen.php" + Chr(34), AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Checks run in order, and each of the first three cancels the close: a running Timer1, an
    ''' unfinished fade-in, and a running countdown. Only after all three pass does the drive check
    ''' run, and then the expiry message.
    ''' </summary>
    Private Sub Form39_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Timer1 runs briefly after Button1 hid the info box, so a close request in that window
        ' only stops the timer and hides the box again.
        If Timer1.Enabled Then
            Timer1.Enabled = False
            infoBox.Visible = False
            e.Cancel = True
            Exit Sub
        End If
        If Me.Opacity <> 1 Then
            e.Cancel = True
            Exit Sub
        End If
        ' While the countdown is still running, closing is blocked, so the user has to wait for
        ' "Not now" to become available.
        If Timer3.Enabled = True Then
            e.Cancel = True
            Exit Sub
        End If
        Dim d As DriveInfo() = DriveInfo.GetDrives()
        For Each drive As DriveInfo In d
            ' Matches the drive by its first two characters (the drive letter and colon) against
            ' the application directory, ignoring case.
            If LCase(Microsoft.VisualBasic.Left(drive.Name, 2)) = LCase(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 2)) Then
                If drive.DriveType <> IO.DriveType.Fixed Then
                    ' When the notice was already shown, or setUsbNoticeShown was called, the
                    ' message box is skipped and execution jumps straight to the shutdown.
                    If usbNoticeShown = 1 Then GoTo 10
                    usbNoticeShown = 1
                    If Form2.lang.Text = "1" Then
                        MsgBox("Operation Center is installed on a removable drive. You need to unlock the software to use it this way.", MsgBoxStyle.Critical, Label1.Text)
                    Else
                        MsgBox("Operation Center ist auf einem Wechseldatenträger installiert. Sie müssen die Software freischalten," +
                               " um sie auf diese Weise nutzen zu können.", MsgBoxStyle.Critical, Label1.Text)
                    End If
10:                 Form1.unsetOrder()
                    ' Any drive type other than Fixed ends the whole process here, so the expiry
                    ' check below is never reached.
                    Application.Exit()
                    End
                End If
            End If
        Next
        ' The empty Then branch means the expiry message is skipped on the day the buy link was
        ' clicked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice", "") = DateString Then
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center")
            End If
        End If
        ' Stopping Timer4 keeps it from touching Label7 after a close has been accepted.
        Timer4.Enabled = False
        Form1.unsetOrder()
    End Sub
    Private Sub Form39_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        ' Theme colours depend on the Design setting, defaulting to "Dunkelgrau"; the border
        ' colour then also depends on No_Blue_Borders, where each value from 0 to 2 selects its
        ' own colour.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
            Me.BackColor = Color.FromArgb(49, 56, 63)
            Label1.BackColor = Color.FromArgb(35, 40, 45)
            Panel1.BackColor = Color.FromArgb(60, 69, 79)
            infoBox.BackColor = Color.FromArgb(60, 69, 79)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            borderBottom.BackColor = Color.FromArgb(150, 150, 150)
            borderLeft.BackColor = Color.FromArgb(150, 150, 150)
            borderTop.BackColor = Color.FromArgb(150, 150, 150)
            borderRight.BackColor = Color.FromArgb(150, 150, 150)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" And GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
            borderBottom.BackColor = Color.FromArgb(180, 112, 255)
            borderLeft.BackColor = Color.FromArgb(180, 112, 255)
            borderTop.BackColor = Color.FromArgb(180, 112, 255)
            borderRight.BackColor = Color.FromArgb(180, 112, 255)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" And GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
            borderBottom.BackColor = Color.FromArgb(24, 110, 255)
            borderLeft.BackColor = Color.FromArgb(24, 110, 255)
            borderTop.BackColor = Color.FromArgb(24, 110, 255)
            borderRight.BackColor = Color.FromArgb(24, 110, 255)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                borderLeft.BackColor = Color.FromArgb(0, 140, 48)
                borderRight.BackColor = Color.FromArgb(0, 140, 48)
                borderTop.BackColor = Color.FromArgb(0, 140, 48)
                borderBottom.BackColor = Color.FromArgb(0, 140, 48)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                borderLeft.BackColor = Color.FromArgb(178, 104, 0)
                borderRight.BackColor = Color.FromArgb(178, 104, 0)
                borderTop.BackColor = Color.FromArgb(178, 104, 0)
                borderBottom.BackColor = Color.FromArgb(178, 104, 0)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                borderLeft.BackColor = Color.FromArgb(118, 76, 255)
                borderRight.BackColor = Color.FromArgb(118, 76, 255)
                borderTop.BackColor = Color.FromArgb(118, 76, 255)
                borderBottom.BackColor = Color.FromArgb(118, 76, 255)
            End If
        End If
        ' Light themes share one grey body, and every light theme except "Blau" also overrides the
        ' border colour set above.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            Me.BackColor = Color.FromArgb(112, 112, 112)
            Label1.BackColor = Color.FromArgb(80, 80, 80)
            Panel1.BackColor = Color.FromArgb(96, 96, 96)
            infoBox.BackColor = Color.FromArgb(96, 96, 96)
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") <> "Blau" Then
                borderLeft.BackColor = Color.FromArgb(192, 128, 192)
                borderRight.BackColor = Color.FromArgb(192, 128, 192)
                borderTop.BackColor = Color.FromArgb(192, 128, 192)
                borderBottom.BackColor = Color.FromArgb(192, 128, 192)
            End If
            Label8.ForeColor = Color.FromArgb(72, 72, 72)
        End If
        DeleteSetting("Operation Center x64 Platform", "Settings", "Performance_Index")
        ' tage is a String, but "+ 1" and the numeric comparisons below coerce it; for example, a
        ' stored "7" becomes 8 and is saved back as "8".
        Dim tage As String = GetSetting("Operation Center x64 Platform", "Settings", "Day", 22)
        ' The counter moves only on the first load of each new date string, so opening the dialog
        ' several times on one day counts once.
        If GetSetting("Operation Center x64 Platform", "Settings", "Last_Use", "") = DateString Then
        Else
            tage = tage + 1
            SaveSetting("Operation Center x64 Platform", "Settings", "Day", tage)
            SaveSetting("Operation Center x64 Platform", "Settings", "Last_Use", DateString)
            ' setOpenBuyPage is requested only on the first load of counted days 4 and 15.
            If tage = 4 Then
                Form1.setOpenBuyPage()
            End If
            If tage = 15 Then
                Form1.setOpenBuyPage()
            End If
        End If
        ' The cases are day 21 as the last full day, above 21 as expired, and otherwise (22 -
        ' tage) days left; for example, tage = 16 shows "6 days" and sets cntDn to 5.
        If tage = 21 Then
            If Form2.lang.Text = "1" Then
                Label3.Text = "All features are still available today."
            Else
                Label3.Text = "Ihnen steht noch heute der vollständige Funktionsumfang zur Verfügung."
            End If
        ElseIf tage > 21 Then
            If Form2.lang.Text = "1" Then
                Label3.Text = "The trial period has expired."
            Else
                Label3.Text = "Die Testphase ist abgelaufen."
            End If
            LinkLabel6.Visible = False
            ' Expired counters get longer waits: tage 22 to 30 gives 6, for example 45 gives 7, 61
            ' to 90 gives 8, and above 90 gives 9.
            cntDn = 6
            If tage > 30 Then cntDn = 7
            If tage > 60 Then cntDn = 8
            If tage > 90 Then cntDn = 9
        Else
            If Form2.lang.Text = "1" Then
                Label3.Text = "The trial period is still running for " + (22 - tage).ToString + " days."
            Else
                Label3.Text = "Die Testphase läuft noch " + (22 - tage).ToString + " Tage."
            End If
            ' The running trial scales the wait from 3 to 5; tage 1 to 3 and exactly 21 keep the
            ' field default of 2.
            If tage > 3 Then cntDn = 3
            If tage > 7 Then cntDn = 4
            If tage > 14 Then cntDn = 5


        End If
        ' The German texts come from the designer, so only the English language setting ("1")
        ' rewrites the labels here.
        If Form2.lang.Text = "1" Then
            Label1.Text = "Unregistered Version"
            Label2.Text = "You use the unregistered version of Operation Center."
            Label4.Text = "With an unlock code you can use all functions permanently."
            Label5.Text = "Only the following features are still available after the expiration of the trial period:"
            Label6.Text = "• Copy, move, delete and rename files and folders" +
                                    Chr(13) + Chr(10) +
                          "• Change attributes, normal file search, create new folders" +
                                    Chr(13) + Chr(10) +
                          "• Create new ZIP archives && unpack ZIP archives" +
                                    Chr(13) + Chr(10) +
                          "• Information about this PC, download files from USB device" +
                                    Chr(13) + Chr(10) +
                          "• Determine IP address and location" +
                                    Chr(13) + Chr(10) +
                          "• Bookmarks, Notes && To-Do, Calendar"
            Label8.Text = "Not now"
            LinkLabel1.Text = "What does that mean?"
            LinkLabel2.Text = "Buy unlock code"
            LinkLabel3.Text = "Unlock Operation Center"
            LinkLabel4.Text = "Not now"
            LinkLabel5.Text = "Close"
            LinkLabel6.Text = "Change directly to Free Mode"
            ' Places LinkLabel6 the same distance from infoBox's right edge as LinkLabel5 sits
            ' from its left edge.
            LinkLabel6.Left = infoBox.Width - LinkLabel6.Width - LinkLabel5.Left
        End If

        ' Label7 sits to the right of LinkLabel4, with a vertical nudge of 1 to 4 pixels chosen by
        ' Form2.dpiMeasure.Width thresholds.
        Label7.Left = LinkLabel4.Left + Fix(LinkLabel4.Width * 1.2)
        If Form2.dpiMeasure.Width > 160 Then
            Label7.Top = LinkLabel4.Top + 2
            If Form2.dpiMeasure.Width = 183 Then Label7.Top = LinkLabel4.Top + 3
            If Form2.dpiMeasure.Width > 220 Then
                Label7.Top = LinkLabel4.Top + 2
                If Form2.dpiMeasure.Width > 249 Then
                    Label7.Top = LinkLabel4.Top + 2
                    If Form2.dpiMeasure.Width > 299 Then
                        Label7.Top = LinkLabel4.Top + 4
                    End If
                End If
            End If
        ElseIf Form2.dpiMeasure.Width > 110 Then
            Label7.Top = LinkLabel4.Top + 1
        End If
        ' For the first three days the countdown still runs in Timer3, but the label stays blank;
        ' Timer3_Tick checks for that empty text.
        If tage > 3 Then Label7.Text = cntDn.ToString Else Label7.Text = ""
        Label8.Left = LinkLabel4.Left
        Label8.Top = LinkLabel4.Top
        If LinkLabel4.Enabled = False Then
            LinkLabel4.Visible = False
            Label8.Visible = True
        End If
        Form1.setShown()
    End Sub
    ''' <summary>
    ''' Only a left click opens the explanatory info box, which is brought in front of the other
    ''' controls.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        infoBox.BringToFront()
        infoBox.Visible = True
    End Sub
    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        infoBox.Visible = False
    End Sub
    ''' <summary>
    ''' Forces the trial into the expired state after confirmation, then restarts the application.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Dim r
        If Form2.lang.Text = "1" Then
            r = MsgBox("You have the option to switch directly to Free Mode. Only the mentioned features will remain available then. Do you want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Change directly to Free Mode")
        Else
            r = MsgBox("Sie haben die Möglichkeit, direkt in den Free-Modus zu wechseln. Ihnen stehen dann nur noch die genannten Funktionen zur Verfügung. Möchten Sie fortfahren?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Direkt in den Free-Modus wechseln")
        End If
        If r = MsgBoxResult.Yes Then
            If Form2.lang.Text = "1" Then
                MsgBox("By purchasing an unlock code, you can use the full range of features at any time and without any time limit.", MsgBoxStyle.Information, "Note")
            Else
                MsgBox("Durch den Kauf eines Freischaltcodes können Sie jederzeit und ohne zeitliche Einschränkung den vollständigen Funktionsumfang nutzen.",
                       MsgBoxStyle.Information, "Hinweis")
            End If
            ' Day 21 combined with a past Last_Use date means the next Form39_Load sees a new
            ' date, raises the counter to 22 and shows the expired state.
            SaveSetting("Operation Center x64 Platform", "Settings", "Day", 21)
            SaveSetting("Operation Center x64 Platform", "Settings", "Last_Use", "2018-01-01")
            Dim cntQ As Integer = 0
            Dim P As System.Diagnostics.Process
            ' The restart warning appears only if at least one of the named companion processes is
            ' running; the first match ends the scan.
            For Each P In System.Diagnostics.Process.GetProcesses
                If LCase(P.ProcessName) = "occmpr" Then cntQ = 1 : Exit For
                If LCase(P.ProcessName) = "ocedit" Then cntQ = 1 : Exit For
                If LCase(P.ProcessName) = "jalmetec" Then cntQ = 1 : Exit For
                If LCase(P.ProcessName) = "ocphoto" Then cntQ = 1 : Exit For
                If LCase(P.ProcessName) = "ocx64-x86-ext" Then cntQ = 1 : Exit For
            Next
            If cntQ = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Operation Center will be restarted now. Please save your work before proceeding.", MsgBoxStyle.Exclamation, Me.Text)
                Else
                    MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If
            ' These Temporary flags are written before restartApp, so they are already stored when
            ' the restart runs.
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
            Form1.unsetOrder()
            Form1.restartApp()
        End If
    End Sub
    ''' <summary>
    ''' The first click only closes an open info box and restarts Timer1, because disabling and
    ''' re-enabling resets its interval; a later click closes the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If infoBox.Visible Then
            infoBox.Visible = False
            Timer1.Enabled = False
            Timer1.Enabled = True
            Exit Sub
        End If
        Me.closeMe()
    End Sub
    ''' <summary>
    ''' Timer1 acts as a one-shot guard; its only job is to stop, ending the window in which
    ''' FormClosing ignores a close.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Ten ticks fade the form from 0.1 to full opacity.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Only the first tick positions the form, and only if it is still at 0,0: centred on the
        ' screen when Form1 is minimized, otherwise centred over Form1.
        If t = 0 Then
            If Form1.WindowState = FormWindowState.Minimized Then
                If Me.Top = 0 And Me.Left = 0 Then
                    Me.Left = (My.Computer.Screen.Bounds.Width / 2) - (Me.Width / 2)
                    Me.Top = (My.Computer.Screen.Bounds.Height / 2) - (Me.Height / 2)
                End If
            Else
                If Me.Top = 0 And Me.Left = 0 Then
                    Me.Left = Form1.Left + ((Form1.Width / 2) - (Me.Width / 2))
                    Me.Top = Form1.Top + ((Form1.Height / 2) - (Me.Height / 2))
                End If
            End If
            LinkLabel2.Focus()
        End If
        t = t + 10
        Me.Opacity = t / 100
        If t >= 100 Then
            Timer2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' With cntDn = 3 the label shows 2, then 1, and the third tick shows "0" and enables the link;
    ''' each tick before the end lowers the count by one.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        If cntDn > 1 Then
            cntDn = cntDn - 1
            If Label7.Text = "" Then Exit Sub
            Label7.Text = cntDn.ToString
        Else
            Timer3.Enabled = False
            If Label7.Text <> "" Then Label7.Text = "0"
            LinkLabel4.Enabled = True
            LinkLabel4.Visible = True
            Label8.Visible = False
            ' Timer4 hides the "0" label after one interval.
            Timer4.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Timer4 is one-shot: it disables itself on its first tick.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        Label7.Visible = False
    End Sub
    ''' <summary>
    ''' Label1 acts as the title bar for dragging; the press point relative to the label is stored
    ''' as the anchor.
    ''' </summary>
    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form1.Activate()
            oldX = e.X
            oldY = e.Y
        End If
    End Sub
    Private Sub Label1_MouseMove(sender As Object, e As MouseEventArgs) Handles Label1.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Because the label moves with the form, the cursor's offset from the anchor is the
            ' distance to shift on each move event.
            Me.Left = Me.Left + (e.X - oldX)
            Me.Top = Me.Top + (e.Y - oldY)
        End If
    End Sub
    ''' <summary>
    ''' Focus goes back to the buy link after each drag.
    ''' </summary>
    Private Sub Label1_MouseUp(sender As Object, e As MouseEventArgs) Handles Label1.MouseUp
        On Error Resume Next
        LinkLabel2.Focus()
    End Sub
End Class
