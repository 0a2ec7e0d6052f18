Imports System.IO

Public Class Form30
    ''' <summary>
    ''' Counts Timer2 ticks during the fade-in; each tick adds 1 and the form's opacity becomes t /
    ''' 10, so the fade finishes after ten ticks.
    ''' </summary>
    Dim t = 0

    ''' <summary>
    ''' Receives the text that decpats produces; Timer1 accepts the license file only if this text
    ''' ends with "PA_OK".
    ''' </summary>
    Dim pats_chk As String
    ''' <summary>
    ''' Set to 1 by the Escape key or a left click on PictureBox1; Timer1 checks it after each
    ''' Application.DoEvents and, when it is 1, exits the application instead of opening Form1.
    ''' </summary>
    Dim quitOnStartup = 0

    ''' <summary>
    ''' Runs the whole startup sequence once, after Timer2 has finished the fade-in: it checks the
    ''' OS and install state, validates the license, configures Form1 from saved settings and
    ''' finally shows Form1 and starts its timers.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' With Resume Next, a failing statement is skipped and execution continues. For example,
        ' if the .pa file cannot be opened, vspr_h is never assigned, decpats yields an empty
        ' string, and pa_get ends up as 3.
        On Error Resume Next
        ' Disabled first so the handler runs only once and is not entered again by later ticks
        ' while DoEvents pumps messages.
        Timer1.Enabled = False

        ' Only the start of the version string is tested. "6.1.7601..." passes, while
        ' "6.0.6002..." or any 5.x or 4.x version shows the message and exits.
        If Strings.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Strings.Left(My.Computer.Info.OSVersion.ToString, 2) = "5." Or Strings.Left(My.Computer.Info.OSVersion.ToString, 2) = "4." Then
            If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                MsgBox("Operation Center requires Windows 7 or higher to be executed.", vbCritical, "Error")
            Else
                MsgBox("Operation Center benötigt Windows 7 oder höher um ausgeführt zu werden.", vbCritical, "Fehler")
            End If
            Application.Exit()
            Exit Sub
        End If

        Dim dInfo As System.IO.DriveInfo

        Dim drv_rem = 0

        ' drv_rem becomes 1 when the drive whose first two characters (e.g. "E:") match the
        ' application folder, compared case-insensitively, is not a Fixed drive. A UNC folder such
        ' as "\\server" matches no drive, so drv_rem stays 0.
        Dim drives As System.IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
        For Each dInfo In drives
            If LCase(Strings.Left(dInfo.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                If Not dInfo.DriveType = System.IO.DriveType.Fixed Then
                    drv_rem = 1
                End If
            End If
        Next dInfo

        ' Lets a pending Escape key or click be processed so that quitOnStartup can take effect
        ' before the next step.
        Application.DoEvents()
        If quitOnStartup = 1 Then
            Application.Exit()
            Exit Sub
        End If

        Dim ildt = ""
        Dim vldt = ""
        Dim verLC = ""
        Dim vspr As String = ""
        Dim vspr_h As String
        Dim updt As String

        If drv_rem = 1 Then
            ' When run from a non-fixed drive, the .inf file beside the program is created if
            ' missing. Its first line is a fixed code, the second is empty, and the next three are
            ' the stored Version, Update and Language settings.
            If Not My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\OCx64-x86.inf") Then
                FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64-x86.inf", OpenMode.Output)
                PrintLine(19, "6400000008020400000000000103a_00000000ccccc813000000000007800")
                PrintLine(19, "")
                PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Version", ""))
                PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Update", ""))
                PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Language", ""))
                FileClose(19)
            End If

            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64-x86.inf", OpenMode.Input)
            ildt = LineInput(19)
            vldt = LineInput(19)
            verLC = LineInput(19)
            updt = LineInput(19)
            vspr = LineInput(19)
            FileClose(19)
            SaveSetting("Operation Center x64 Platform", "Boot", "Version", verLC)
            SaveSetting("Operation Center x64 Platform", "Boot", "Update", updt)
            SaveSetting("Operation Center x64 Platform", "Boot", "Language", vspr)
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64-x86.inf", OpenMode.Output)
            PrintLine(19, ildt)
            PrintLine(19, vldt)
            PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Version", ""))
            PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Update", ""))
            PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Language", ""))
            FileClose(19)
        End If

        Dim get_version As String = GetSetting("Operation Center x64 Platform", "Boot", "Version", "")

        ' When an "is_ws" file exists next to the program, the version check is skipped. Otherwise
        ' the stored Version must be exactly "17.5".
        If File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
        Else
            If Not get_version = "17.5" Then
                ' Quit_all and Start_Uninst are stored as 1 before exiting. The same pair is
                ' written on the license and block failures below.
                SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
                SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
                ' Admin_Rights only chooses which message is shown and is removed afterwards. It
                ' is also deleted after a successful check.
                If GetSetting("Operation Center x64 Platform", "Temporary", "Admin_Rights", 0) = 1 Then
                    If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                        MsgBox("This version of Operation Center must also be installed under the user account of the administrator if you want to execute it with administrator rights.", vbCritical, "Error")
                    Else
                        MsgBox("Diese Version von Operation Center muss auch unter dem Benutzerkonto des Administrators installiert sein, damit Sie es mit Administrator-Rechten ausführen können.", vbCritical, "Fehler")
                    End If
                    DeleteSetting("Operation Center x64 Platform", "Temporary", "Admin_Rights")
                Else
                    If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                        MsgBox("This installation is damaged. Please run Setup again.", vbCritical, "Error")
                    Else
                        MsgBox("Diese Installation ist beschädigt. Bitte führen Sie Setup erneut aus.", vbCritical, "Fehler")
                    End If
                End If
                Application.Exit()

                Exit Sub
            End If
        End If
20:     DeleteSetting("Operation Center x64 Platform", "Temporary", "Admin_Rights")

        ' pa_get starts at 3. Each source below can set it to 0, 1 or 2 only by matching one of
        ' its three fixed codes exactly; an unmatched code leaves 3.
        Dim pa_get = 3
        If drv_rem = 1 Then
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64-x86.inf", OpenMode.Input)
            ildt = LineInput(19)
            vldt = LineInput(19)
            FileClose(19)
            If ildt = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
                pa_get = 0
            End If
            If ildt = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then
                pa_get = 1
            End If
            If ildt = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                pa_get = 2
            End If
        Else
            ' A missing "$$$" setting returns the first code as its default, so an unset key gives
            ' pa_get 0.
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
                pa_get = 0
            End If
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then
                pa_get = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                pa_get = 2
            End If
        End If

        If File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
            pa_get = 1
        Else
            ' Without "is_ws", the first line of the .pa file is decoded by decpats. Any result
            ' not ending in "PA_OK" forces pa_get to 3, which shows the message and exits,
            ' whatever the earlier code gave.
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64-x86.pa", OpenMode.Input)
            vspr_h = LineInput(19)
            FileClose(19)

            decpats(vspr_h)
            If Strings.Right(pats_chk, 5) = "PA_OK" Then
            Else
                pa_get = 3
            End If

            If pa_get = 3 Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
                SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
                If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                    MsgBox("The license information is damaged or invalid. Please reinstall Operation Center.", vbCritical, "Error")
                Else
                    MsgBox("Die Lizenzinformationen sind beschädigt oder ungültig. Bitte installieren Sie Operation Center neu.", vbCritical, "Fehler")
                End If
                Application.Exit()
                Exit Sub
            End If
        End If

10:     If GetSetting("Operation Center x64 Platform", "Settings", "Block_v" & get_version, 0) = 1 Then
            ' This branch runs when the setting "Block_v" plus the version (e.g. "Block_v17.5")
            ' under Settings is 1.
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
            MsgBox("Die Ausführung dieser Anwendung wurde verweigert. Besuchen Sie www.vendor.example, um weitere Informationen zu erhalten. / The execution of this application was denied. Visit www.vendor.example to get further information.", vbExclamation, "Operation Center")
            Application.Exit()
            Exit Sub
        End If

        ' A space is prefixed so that a match always returns a position above 0. OS names
        ' containing Vista, 7 or 8 skip the OneDrive check.
        If InStr(" " & My.Computer.Info.OSFullName, "Windows Vista", CompareMethod.Text) > 0 Or _
           InStr(" " & My.Computer.Info.OSFullName, "Windows 7", CompareMethod.Text) > 0 Or _
           InStr(" " & My.Computer.Info.OSFullName, "Windows 8", CompareMethod.Text) > 0 Then
        Else
            ' The last nine characters of the Documents path are dropped before "OneDrive\" is
            ' appended. For example, "C:\Users\<user>\Documents" becomes
            ' "C:\Users\<user>\OneDrive\".
            If System.IO.Directory.Exists(Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9) & "OneDrive\") Then
                Form1.NavCDrv30.Visible = True
            End If
        End If

        DeleteSetting("Operation Center x64 Platform", "Temporary", "OC_on_Top")

        ' A value of 2 is only the default for a missing setting, so an unset Show_Menu_always is
        ' saved as 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 2) = 2 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 1)
        End If

        Application.DoEvents()
        If quitOnStartup = 1 Then
            Application.Exit()
            Exit Sub
        End If

        ' Form1 is prepared in this fixed order before it is shown: initRes, checkContrast,
        ' loadDesign, LoadPlugins.
        Form2.initRes()

        Application.DoEvents()
        If quitOnStartup = 1 Then
            Application.Exit()
            Exit Sub
        End If

        Form64.checkContrast()

        Form1.loadDesign()

        Form1.LoadPlugins()

        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
            Form1.ListView1.FullRowSelect = True
            Form1.ListView2.FullRowSelect = True
        Else
            Form1.ListView1.FullRowSelect = False
            Form1.ListView2.FullRowSelect = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
            Form1.ListView1.GridLines = True
            Form1.ListView2.GridLines = True
        Else
            Form1.ListView1.GridLines = False
            Form1.ListView2.GridLines = False
        End If

        ' Only pa_get values 1 and 2 reach this point alongside 0, because 3 has already exited.
        ' Values 1 and 2 hide this menu item.
        If pa_get = 1 Or pa_get = 2 Then
            Form1.FreischaltcodekaufenToolStripMenuItem.Visible = False
        End If

        Application.DoEvents()
        If quitOnStartup = 1 Then
            Application.Exit()
            Exit Sub
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Left_Bar", 0) = 1 Then
            Form1.LesezeichenAnwendungenToolStripMenuItem_Click(Me, e)
            Application.DoEvents()
            If quitOnStartup = 1 Then
                Application.Exit()
                Exit Sub
            End If
        End If

        ' Without fading, Form1's opacity is set before it is shown: 0.99 when transparency is on,
        ' otherwise 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Form1.Opacity = 0.99
            Else
                Form1.Opacity = 1
            End If
        End If

        Me.Hide()
        Form1.Show()

        ' Layout defaults to 2 when unset, so resizing(1) is called only for an explicit 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            Form1.resizing(1)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) = 1 Then
            Form1.Timer1.Enabled = True
            Form1.Timer17.Enabled = True
            Form1.Timer6.Enabled = True
        Else
            Application.DoEvents()
            ' Messages are pumped in a loop until Form1.Timer35 is disabled again. Timers 1, 17
            ' and 6 start only after that.
            Form1.Timer35.Enabled = True
60:         Application.DoEvents()
            If Form1.Timer35.Enabled = True Then
                GoTo 60
            End If
            Form1.Timer1.Enabled = True
            Form1.Timer17.Enabled = True
            Form1.Timer6.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Escape only sets the flag; the running startup stops at its next check.
    ''' </summary>
    Private Sub Form30_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            quitOnStartup = 1
        End If


    End Sub

    Private Sub Form30_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' TimeString is "HH:mm:ss", so the application exits when the stored value equals the
        ' current hour and minute.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "oc", "") = Strings.Left(TimeString, 5) Then
            Application.Exit()
            Exit Sub
        End If

        ' An Update setting of "failed" shows the damaged-install message. Opacity is set to 0
        ' before exiting.
        If GetSetting("Operation Center x64 Platform", "Boot", "Update", "-") = "failed" Then
            If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                MsgBox("This installation is damaged. Please run Setup again.", vbCritical, "Error")
            Else
                MsgBox("Diese Installation ist beschädigt. Bitte führen Sie Setup erneut aus.", vbCritical, "Fehler")
            End If
            Me.Opacity = 0
            Application.Exit()
            Exit Sub
        End If

        ' The logo dialog is shown once: the flag is deleted before Form65 is opened modally.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Show_Logo", 0) = 1 Then
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Show_Logo")
            Form65.Timer1.Enabled = True
            Form65.ShowDialog()
        End If

        If Not GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
        Else
            Label2.Text = "The application is being started..."
        End If


        ' Timer2 fades the form in; Timer1 is enabled only when that fade completes.
        Timer2.Enabled = True

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next

        t = t + 1

        ' t runs from 1 to 10, giving opacities of 0.1 to 1.0. At 10, Timer2 stops and hands over
        ' to Timer1.
        Me.Opacity = t / 10
        If t = 10 Then
            Timer2.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Builds pats_chk from selected characters of ipats, alternately adding 1 to and subtracting 1
    ''' from each character code. The gaps between selected characters grow, so positions 1, 3, 6,
    ''' 10, 15, 28, 42, 57 are read. An empty input gives an empty result.
    ''' </summary>
    Sub decpats(ipats As String)
        On Error Resume Next
        Dim toggle_it = 0
        Dim opats As String
        Dim move_space As Integer
        Dim space_move As Integer

        opats = ""
        move_space = 0
        ' The loop variable is advanced inside the body as well as by Next, so each step jumps by
        ' move_space, plus 7 or 12 more. The upper bound Len(ipats) is fixed when the loop starts.
        For val As Integer = 1 To Len(ipats)
            space_move = 0
            If toggle_it = 1 Then
                opats = opats & Chr(Asc(Strings.Right(Strings.Left(ipats, val), 1)) - 1)
                move_space = move_space + 1
                val = val + move_space
                ' Once more than four characters have been taken, each step skips 7 extra
                ' positions; after more than eight, it skips 12. The second test overrides the
                ' first.
                If move_space > 4 Then
                    space_move = 7
                End If
                If move_space > 8 Then
                    space_move = 12
                End If
                val = val + space_move
                toggle_it = 0
            Else
                opats = opats & Chr(Asc(Strings.Right(Strings.Left(ipats, val), 1)) + 1)
                move_space = move_space + 1
                val = val + move_space
                If move_space > 4 Then
                    space_move = 7
                End If
                If move_space > 8 Then
                    space_move = 12
                End If
                val = val + space_move
                toggle_it = 1
            End If
        Next val

        pats_chk = opats
    End Sub

    ''' <summary>
    ''' Only a left button press sets the quit flag; other buttons are ignored.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then
            Exit Sub
        End If
        quitOnStartup = 1
    End Sub
End Class
