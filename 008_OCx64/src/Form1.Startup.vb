Imports System.Threading
Imports System.Timers
Imports System.ComponentModel
Imports System
Imports System.IO
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer handler that runs the startup sequence. It shows the activation and welcome dialogs,
    ''' then chooses a license mode in xSetting (0, 1 or 2). After that it handles urgent updates,
    ''' the monthly update prompt, the feedback reminder and the current-info notice. Many branches
    ''' end with Exit Sub, so a later step runs only when every earlier one falls through.
    ''' </summary>
    Private Sub Timer6_Tick(sender As System.Object, e As System.EventArgs) Handles Timer6.Tick

        ' A failing statement is skipped and the next one runs. For example, if OCx64-x86.inf
        ' cannot be opened, str stays "" and xSetting stays 0.
        On Error Resume Next

        ' The timer is switched off before any dialog opens. The modal dialogs below keep the
        ' message loop running, and this stops the handler from starting again while they are
        ' open.
        Timer6.Enabled = False


        If quickviewOn2ndScreen = 1 Then
            Form23.PictureBox2.Visible = False
        End If

        ' An empty string here means no fingerprint was ever saved. The value is only compared
        ' inside the xSetting 1 branch.
        Dim fingerprint As String = GetSetting("Operation Center x64 Platform", "boot", "fingerprint", "")
        Dim activationShown As Integer
        activationShown = 0

        ' The GetSetting default differs from the compared value, so a missing $$$ key never
        ' matches. The same value also selects xSetting 2 below. The activation window opens only
        ' when Activation_Window is 0 or missing.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Activation_Window", 0) = 0 Then
                Form57.initForm()
                Form57.Timer1.Enabled = True
                Form57.ShowDialog()
                ' later is shared with the dialog forms. If it is already 1 when Form57 closes,
                ' the program quits. Otherwise it is set to 1, so the welcome check below also
                ' quits unless later changes in between.
                If later = 1 Then
                    Application.Exit()
                    Exit Sub
                Else
                    later = 1
                End If
                ' Remembered so the Form52 offer in the xSetting 2 branch is not shown in the same
                ' start.
                activationShown = 1
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Welcome_Window", 0) = 0 Then
            Form54.ShowDialog()
            If later = 1 Then
                Application.Exit()
                Exit Sub
            End If
            ' Timer20 starts only if the welcome dialog was shown and the program did not quit.
            Timer20.Enabled = True
        End If

        ' Restart_OCSZ is a one-shot flag. It is deleted before OCSZ.exe is launched, so the
        ' launch happens once. OCSZ_Quick is left set.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Restart_OCSZ", 0) = 1 Then
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Restart_OCSZ")
            SaveSetting("Operation Center x64 Platform", "Temporary", "OCSZ_Quick", 1)
            ' The path is quoted so spaces in the install folder stay part of one argument.
            Shell("""" + My.Application.Info.DirectoryPath + "\OCSZ.exe""", AppWinStyle.NormalFocus)
        End If


        ' foundBootable becomes 1 when the drive holding the program folder is not Fixed, for
        ' example a removable drive.
        Dim foundBootable, xSetting As Integer
        foundBootable = 0
        Dim d As System.IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
        Dim s As System.IO.DriveInfo
        For Each s In d
            ' Only the first two characters are compared, in lower case. For example, drive "E:\"
            ' and folder "e:\Tools" both give "e:".
            If LCase(Microsoft.VisualBasic.Left(s.Name, 2)) = LCase(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 2)) Then
                If s.DriveType <> System.IO.DriveType.Fixed Then
                    foundBootable = 1
                End If
            End If
        Next
        Dim str, str1 As String
        str = ""
        str1 = ""
        xSetting = 0
        ' On a non-fixed drive, the first line of OCx64-x86.inf next to the program chooses the
        ' mode. On a fixed drive, the registry value Boot/$$$ chooses it. Each source has its own
        ' value for mode 1 and mode 2; anything else leaves 0. str1 is read but not used here.
        If foundBootable = 1 Then
            FileOpen(19, My.Application.Info.DirectoryPath + "\OCx64-x86.inf", OpenMode.Input)
            str = LineInput(19)
            str1 = LineInput(19)
            FileClose(19)
            If str = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then
                xSetting = 1
            End If
            If str = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                xSetting = 2
            End If
        Else
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then
                xSetting = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                xSetting = 2
            End If
        End If


        ' Mode 1 checks the saved fingerprint. Each expiring branch resets $$$ to the GetSetting
        ' default value, calls Ende() and leaves.
        If xSetting = 1 Then


            Dim nowRunning As Integer
            nowRunning = 1
            ' nowRunning is 0 only during the first six months of the year named in the check. In
            ' every other month it stays 1.
            If Now.Year = 2022 Then
                If Now.Month < 7 Then
                    nowRunning = 0
                End If
            End If
            If nowRunning = 1 Then
                ' The variable is set before Shell because the started helper inherits this
                ' process's environment. It can only see the PID if the variable already exists.
                If fingerprint = "2222000161514" Or fingerprint = "1b5a81dce4301989258ffd63df980098dd4af4afe8227c324fc6f4826f3879953a72e984241f638f976ce54963a6b0cdcb2ffae488f24397efe9d0ce00e4255c" Then
                    SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                    Environment.SetEnvironmentVariable("OCx64_PID", Process.GetCurrentProcess.Id) ' OCx64-x86-Ext.exe /restart waits for this process to end
                    Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe""" + " /restart", AppWinStyle.NormalFocus)
                    Application.Exit()
                    Exit Sub
                End If
            End If

            ' This is a prefix match: any fingerprint starting with these seven characters is
            ' caught. Expiry applies once the current year is past the year in the check.
            If Microsoft.VisualBasic.Left(fingerprint, 7) = "9898922" Then
                If Now.Year > 2018 Then
                    ' result is an Object holding a MsgBoxResult. MsgBoxResult.Yes and
                    ' DialogResult.Yes are both 6, so the comparison below holds.
                    Dim result As Object
                    If Form2.lang.Text = "1" Then
                        result = MsgBox("Your license has expired. Please buy a new code if you want to continue using Operation Center. Do you want to be redirected to our website now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "License expired")
                    Else
                        result = MsgBox("Ihre Lizenz ist abgelaufen. Bitte kaufen Sie einen neuen Code, wenn Sie Operation Center weiterin nutzen zu können. Möchten Sie jetzt zu unserer Website weitergeleitet werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Lizenz abgelaufen")
                    End If
                    If result = System.Windows.Forms.DialogResult.Yes Then
                        If Form2.lang.Text = "1" Then
                            Shell("explorer " + Chr(34) + "https://www.brisario.com/operationcenter/en.php" + Chr(34), AppWinStyle.NormalFocus)
                        Else
                            Shell("explorer " + Chr(34) + "https://www.brisario.com/operationcenter/" + Chr(34), AppWinStyle.NormalFocus)
                        End If
                    End If
                    ' Resetting $$$ to the default value means the registry no longer selects mode
                    ' 1 on the next start. When the program runs from a non-fixed drive, the .inf
                    ' file still decides.
                    SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                    Ende()
                    Exit Sub
                End If
            End If

            ' Same as the prefix check above, with a later expiry year.
            If Microsoft.VisualBasic.Left(fingerprint, 7) = "1819009" Then
                If Now.Year > 2019 Then
                    Dim result As Object
                    If Form2.lang.Text = "1" Then
                        result = MsgBox("Your license has expired. Please buy a new code if you want to continue using Operation Center. Do you want to be redirected to our website now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "License expired")
                    Else
                        result = MsgBox("Ihre Lizenz ist abgelaufen. Bitte kaufen Sie einen neuen Code, wenn Sie Operation Center weiterin nutzen zu können. Möchten Sie jetzt zu unserer Website weitergeleitet werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Lizenz abgelaufen")
                    End If
                    If result = System.Windows.Forms.DialogResult.Yes Then
                        If Form2.lang.Text = "1" Then
                            Shell("explorer " + Chr(34) + "https://www.brisario.com/operationcenter/en.php" + Chr(34), AppWinStyle.NormalFocus)
                        Else
                            Shell("explorer " + Chr(34) + "https://www.brisario.com/operationcenter/" + Chr(34), AppWinStyle.NormalFocus)
                        End If
                    End If
                    SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                    Ende()
                    Exit Sub
                End If
            End If


            ' These four full fingerprints expire with no date condition. The flag collects them
            ' so one dialog serves all four.
            Dim lookForInvalid As Integer
            lookForInvalid = 0

            If fingerprint = "032a5efa1ce0d3493c00b85fc57b2408d7f8e403fefe7b1f92f43abea5f29105763ba77403c4bdb4f98b2dac50e910b71b63801d275b153adc3303cfccf6b9b2" Then
                lookForInvalid = 1
            End If
            If fingerprint = "544b882b38361d80431dbdbe094f663bed3de0e7945f7e3c9aa8b16b29fe43699f23129ab80624fa5c1f5d00480d548be61aac0a665abca8da0d474604a11634" Then
                lookForInvalid = 1
            End If
            If fingerprint = "3fa223e4e58b6283cf448d7cf5a92a00068d1ec2bea7b709aadf8638b92c7d46026deca423c4cce94bb8827897a4b9d054685ebe37b6921d7fa97f5919ba0cc7" Then
                lookForInvalid = 1
            End If
            If fingerprint = "95cdbca7e2d49eaaeb42f93fccc62105fc1b2af6aea9cc8c21fe20968ff471dbcaf4a9d34205b9d0def476f018b11c87b99877aa07f8e4e1077840b12314ad39" Then
                lookForInvalid = 1
            End If
            If lookForInvalid = 1 Then
                Dim result As Object
                If Form2.lang.Text = "1" Then
                    result = MsgBox("Your license has expired. Please buy a new code if you want to continue using Operation Center. Do you want to be redirected to our website now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "License expired")
                Else
                    result = MsgBox("Ihre Lizenz ist abgelaufen. Bitte kaufen Sie einen neuen Code, wenn Sie Operation Center weiterin nutzen zu können. Möchten Sie jetzt zu unserer Website weitergeleitet werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Lizenz abgelaufen")
                End If
                If result = System.Windows.Forms.DialogResult.Yes Then
                    If Form2.lang.Text = "1" Then
                        Shell("explorer " + Chr(34) + "https://www.brisario.com/operationcenter/en.php" + Chr(34), AppWinStyle.NormalFocus)
                    Else
                        Shell("explorer " + Chr(34) + "https://www.brisario.com/operationcenter/" + Chr(34), AppWinStyle.NormalFocus)
                    End If
                End If
                SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                Ende()
                Exit Sub
            End If

            ' Expires once the year passes the one in the check. The January right after that year
            ' is still allowed.
            If fingerprint = "f5f17132c5387f5a7a7bbf0a0cf11b69847e4e8eeadfef0888bba5928e4a002b91572df8c0fbe355eda4e0522827b3f03d7b9c0d42eddb92c884d7fb050fa112" Then
                If Now.Year > 2020 Then
                    If Not (Now.Year = 2021 And Now.Month = 1) Then
                        Dim result As Object
                        If Form2.lang.Text = "1" Then
                            result = MsgBox("Your license has expired. Please buy a new code if you want to continue using Operation Center. Do you want to be redirected to our website now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "License expired")
                        Else
                            result = MsgBox("Ihre Lizenz ist abgelaufen. Bitte kaufen Sie einen neuen Code, wenn Sie Operation Center weiterin nutzen zu können. Möchten Sie jetzt zu unserer Website weitergeleitet werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Lizenz abgelaufen")
                        End If
                        If result = System.Windows.Forms.DialogResult.Yes Then
                            If Form2.lang.Text = "1" Then
                                Shell("explorer " + Chr(34) + "https://www.brisario.com/operationcenter/en.php" + Chr(34), AppWinStyle.NormalFocus)
                            Else
                                Shell("explorer " + Chr(34) + "https://www.brisario.com/operationcenter/" + Chr(34), AppWinStyle.NormalFocus)
                            End If
                        End If
                        SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                        Ende()
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Mode 0 means neither source held a recognised value. This section runs the buy or
        ' enter-code loop.
        If xSetting = 0 Then
5:
            ' Day defaults to 22, so a missing key counts as above 21. The buy window is skipped
            ' only if No_Buy_Window_Today also equals today's DateString. In that case the
            ' enter-code menu item is shown instead.
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 And GetSetting("Operation Center x64 Platform", "Settings", "No_Buy_Window_Today", "") = DateString Then
                wasShown = 1
                order = 0
                FreischaltcodeeingebenToolStripMenuItem.Visible = True
            Else
                FreischaltcodekaufenToolStripMenuItem1.Visible = True
                ' Form39's timers are enabled before ShowDialog so they are already running while
                ' the modal window is open.
                Form39.Timer2.Enabled = True
                Form39.Timer3.Enabled = True
                Form39.ShowDialog()
            End If


8:
            ' While Quit_all is not 1 and order is 1, control jumps back to the label above and
            ' the window opens again. The loop ends once order is not 1 or Quit_all becomes 1.
            If Not GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
                If order = 1 Then
                    GoTo 5
                End If
            End If


            ' Nothing is counted when the window was skipped. Otherwise Performance_Index goes up
            ' by one for each showing.
            If wasShown = 1 Then
            Else
                Dim recalc As String
                recalc = (GetSetting("Operation Center x64 Platform", "Settings", "Performance_Index", 0))
                ' recalc is a String. Adding 1 converts it to a number, so "0" becomes 1. With the
                ' default of 0, seven showings store 1 to 7, and the eighth reaches 8. At 8 the
                ' value is not stored; instead the quit and uninstall flags are set.
                recalc = recalc + 1
                If recalc < 8 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Performance_Index", recalc)
                End If
                If recalc >= 8 Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
                    If Form2.lang.Text = "1" Then
                        MsgBox("The license information is damaged or invalid. Please reinstall Operation Center.", MsgBoxStyle.Critical, "Error")
                    Else
                        MsgBox("Die Lizenzinformationen sind beschädigt oder ungültig. Bitte installieren Sie Operation Center neu.", MsgBoxStyle.Critical, "Fehler")
                    End If
                    Application.Exit()
                    Exit Sub
                End If
            End If


            ' setF is called only when Day is above 21 or missing.
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
                setF()
            End If

        End If


        If xSetting = 2 Then
            ' When Temporary/s01 is 1, the Form52 offer is skipped, but setSE still runs.
            If GetSetting("Operation Center x64 Platform", "Temporary", "s01", 0) = 1 Then


            Else

                If Not activationShown = 1 Then
                    ' Form52 opens modelessly, so startup continues past it. Me.Activate brings
                    ' the main form back to the front.
                    If File.Exists(FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\" + "OC2024-x64-x86-Package") = True Then
                        offerOpen = 1
                        Form52.Show()
                        Me.Activate()
                    End If
                End If

            End If


            setSE()
        End If


        ' For example, Version "5.1" gives the key "Urgent_v5.1". An empty version gives
        ' "Urgent_v".
        Dim v As String = GetSetting("Operation Center x64 Platform", "Boot", "Version", "")

        If GetSetting("Operation Center x64 Platform", "Settings", "Urgent_v" + v, 0) = 1 Then
            ' Storing the current month here keeps the monthly update prompt from also appearing
            ' this month.
            SaveSetting("Operation Center x64 Platform", "Settings", "Month_Update", (Now.Month.ToString))
            Dim result5 As Object
            If Form2.lang.Text = "1" Then
                ' Style 49 is OKCancel (1) plus Exclamation (48). Only OK opens the page, but both
                ' answers lead to the quit below.
                result5 = MsgBox("An important update is available for this version. You will be redirected to the update page now. Please save your work before proceeding.", 49, "Check for Updates")
            Else
                result5 = MsgBox("Für diese Version ist ein wichtiges Update erhältlich. Sie werden jetzt zur Update-Seite weitergeleitet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.", 49, "Auf Aktualisierungen prüfen")
            End If
            If result5 = MsgBoxResult.Ok Then
                If Form2.lang.Text = "1" Then
                    Shell("explorer.exe " + Chr(34) + "http://goto.brisario.com/115.html" + Chr(34), AppWinStyle.NormalFocus)
                Else
                    Shell("explorer.exe " + Chr(34) + "http://goto.brisario.com/114.html" + Chr(34), AppWinStyle.NormalFocus)

                End If
            End If
            ' Either answer sets Quit_all and Start_Uninst and then closes the program.
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
            Application.Exit()
            Exit Sub
        End If

        ' Wait_Updating counts down 2, 1, 0, and a missing key counts as 2. The first two starts
        ' at 2 and 1 skip the update check by jumping to the label below. From 0 on, the monthly
        ' check can run.
        If GetSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 2) = 2 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 1)
            GoTo 10
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 2) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 0)
            GoTo 10
        End If

        ' If an is_ws file exists in the program folder, the monthly update check is skipped
        ' entirely.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath + "\" + "is_ws") = True Then
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 1) = 1 Then
                Dim seekMonth As String
                seekMonth = GetSetting("Operation Center x64 Platform", "Settings", "Month_Update", "")

                ' The month is stored as text, for example "7", so the prompt appears at most once
                ' per month. Days 1 and 2 are skipped.
                If seekMonth = Now.Month.ToString Then
                Else
                    If Now.Day = 1 Or Now.Day = 2 Then
                    Else
                        ' The month is saved before Form12 opens, so quitting from that dialog
                        ' does not bring the prompt back this month. Exit Sub leaves the feedback
                        ' and info steps for a later start.
                        SaveSetting("Operation Center x64 Platform", "Settings", "Month_Update", (Now.Month.ToString))
                        Form12.initForm()
                        Form12.ShowDialog()
                        Exit Sub
                    End If
                End If
            End If
        End If

10:
        Dim val As String
        ' Feedback_Reminder defaults to 10 and drops by one each start. At 1 it starts Timer26 and
        ' returns without lowering the value, so later starts take the same path. At 0 or below,
        ' neither action runs.
        val = GetSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", 10)

        If val > 0 Then
            If val = 1 Then
                Timer26.Enabled = True
                Exit Sub
            Else
                val = val - 1
                SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", val)
            End If
        End If


        ' With the default of 10, val first drops below 4 after seven starts (10 down to 3). The
        ' notice opens only when Curr_Info differs from Curr_Info_Seen, and two missing keys both
        ' give "".
        If val < 4 Then
            If GetSetting("Operation Center x64 Platform", "Temporary", "Curr_Info", "") = GetSetting("Operation Center x64 Platform", "Temporary", "Curr_Info_Seen", "") Then
                Exit Sub
            End If

            Dim curr_info As String, ar() As String

            curr_info = GetSetting("Operation Center x64 Platform", "Temporary", "Curr_Info", "")

            If Len(curr_info) > 1 Then
                ' The text is split on "|". Part 0 is German and part 1 is English (lang "1"), so
                ' "Hinweis|Notice" shows "Notice" in English. Without a "|", ar(1) fails, the line
                ' is skipped, and the label keeps its old text.
                ar = curr_info.Split("|")

                If Form2.lang.Text = "1" Then
                    Form58.Label2.Text = ar(1)
                Else
                    Form58.Label2.Text = ar(0)
                End If

                Form58.initForm()
                Form58.ShowDialog()
                ' Saved only after the dialog closes, so each new notice text is shown once.
                SaveSetting("Operation Center x64 Platform", "Temporary", "Curr_Info_Seen", curr_info)
            End If

        End If

    End Sub

End Class
