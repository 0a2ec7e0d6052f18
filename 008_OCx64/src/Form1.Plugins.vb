' Support routines for the main window: start-menu shortcut listing, plugin menu setup, temp-file
' checks, description lookup, external sound signals, second-monitor probing and the startup
' timer. Nearly every routine starts with On Error Resume Next, so a failing statement is skipped
' and execution carries on with the next one instead of aborting. State is shared through other
' forms' text fields, above all Form2.WorkDir for temp files, Form2.lang for the message language
' and Form2.Fenster for the target window, and through settings read with GetSetting. The external
' signal pair depends on order: startExtSignals stamps the time that extSignalAuswertung later
' measures against.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the Form3 shortcut search twice, first on the all-users start menu and then on the
    ''' current user's one, with Timer15 paused and ListView4 emptied beforehand.
    ''' </summary>
    Sub updateApps()

        On Error Resume Next

        Timer15.Enabled = False
        ListView4.Items.Clear()

        ' Form3 is closed and its fields are reset before each search so that no values from an
        ' earlier run carry over; Action "2" and the empty addFilesizes are passed to cmdSearch0
        ' as they stand.
        Form3.Close()
        Form3.dirPath.Text = "C:\ProgramData\Microsoft\Windows\Start Menu\"
        Form3.txtSearchSpec.Text = "*.lnk"
        Form3.Action.Text = "2"
        Form3.addFilesizes.Text = ""

        ' File number 9 stays open across both cmdSearch0 calls and is closed only after the
        ' second one, so both searches run while "~apps.tmp" in the work directory is open for
        ' output.
        FileOpen(9, Form2.WorkDir.Text & "~apps.tmp", OpenMode.Output)

        Form3.cmdSearch0()

        Dim FS2Dir0 As String = FileIO.SpecialDirectories.MyDocuments

        ' A trailing backslash is ensured so that the backward scan below always starts just
        ' before the final separator.
        If Microsoft.VisualBasic.Right(FS2Dir0, 1) = "\" Then
        Else
            FS2Dir0 = FS2Dir0 & "\"
        End If

        Dim FS2Dir As String = ""

        For j As Integer = Len(FS2Dir0) - 1 To 1 Step -1
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(FS2Dir0, j), 1) = "\" Then
                FS2Dir = Microsoft.VisualBasic.Left(FS2Dir0, j)
                Exit For
            End If
        Next
        FS2Dir = FS2Dir & "AppData\Roaming\Microsoft\Windows\Start Menu\"

        Form3.Close()
        Form3.dirPath.Text = FS2Dir
        Form3.txtSearchSpec.Text = "*.lnk"
        Form3.Action.Text = "2"
        Form3.addFilesizes.Text = ""
        Form3.cmdSearch0()

        FileClose(9)

        TextBox2.Text = ""

        ' Timer15 is restarted with a 1 ms interval, so its tick follows almost at once after this
        ' returns.
        Timer15.Interval = 1
        Timer15.Enabled = True

    End Sub


    Sub LoadPlugins()

        On Error Resume Next

        Dim hfile As String

        Dim ocpl_file, ocpl_content, ocpl_name, ocpl_title, ocpl_info, ocpl_supported, ocpl_supportedw, ocpl_supportedc As String

        Dim cnt1 As Integer = 1
        Dim cnt2 As Integer = 1
        Dim cnt4 As Integer = 1

        ' Every slot and separator is hidden first, so a second call rebuilds the menus from
        ' scratch rather than adding to them.
        PluginD1ToolStripMenuItem.Visible = False
        PluginD2ToolStripMenuItem.Visible = False
        PluginD3ToolStripMenuItem.Visible = False
        PluginD4ToolStripMenuItem.Visible = False
        PluginD5ToolStripMenuItem.Visible = False

        PluginE1ToolStripMenuItem.Visible = False
        PluginE2ToolStripMenuItem.Visible = False
        PluginE3ToolStripMenuItem.Visible = False
        PluginE4ToolStripMenuItem.Visible = False
        PluginE5ToolStripMenuItem.Visible = False

        PluginK1ToolStripMenuItem.Visible = False
        PluginK2ToolStripMenuItem.Visible = False
        PluginK3ToolStripMenuItem.Visible = False
        PluginK4ToolStripMenuItem.Visible = False
        PluginK5ToolStripMenuItem.Visible = False

        ToolStripMenuItem8.Visible = False
        ToolStripMenuItem10.Visible = False
        ToolStripMenuItem12.Visible = False
        ToolStripMenuItem17.Visible = False
        ToolStripMenuItem23.Visible = False

        ' Both the plug-in folder and its Temp subfolder are created if they are missing, so the
        ' Dir scan always has a folder to read.
        ocpl_file = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"

        If My.Computer.FileSystem.DirectoryExists(ocpl_file) = False Then
            My.Computer.FileSystem.CreateDirectory(ocpl_file)
        End If

        If My.Computer.FileSystem.DirectoryExists(ocpl_file & "Temp\") = False Then
            My.Computer.FileSystem.CreateDirectory(ocpl_file & "Temp\")
        End If

        ' Dir with a pattern returns the first match and Dir() with no argument returns the next
        ' one; an empty string ends the loop.
        hfile = Dir(ocpl_file & "*.ocpl")

        While hfile <> ""

            ' The fields are cleared per file because a file with fewer than seven lines makes
            ' LineInput fail, the error is skipped, and the field would otherwise keep the
            ' previous plugin's value.
            ocpl_content = ""
            ocpl_name = ""
            ocpl_title = ""
            ocpl_info = ""
            ocpl_supported = ""
            ocpl_supportedw = ""
            ocpl_supportedc = ""
            FileOpen(1, ocpl_file & hfile, OpenMode.Input)
            ocpl_content = LineInput(1)
            ocpl_name = LineInput(1)
            ocpl_title = LineInput(1)
            ocpl_info = LineInput(1)
            ocpl_supported = LineInput(1)
            ocpl_supportedw = LineInput(1)
            ocpl_supportedc = LineInput(1)
            FileClose(1)

            ' Files whose first line is not exactly the expected header are skipped without a
            ' message.
            If ocpl_content <> "#Operation Center Plug-In/Platform x64" Then GoTo 10

            ' Spaces are removed and the comparison is case-insensitive, so "Menue_File = TRUE"
            ' still matches "menue_file=true".
            ocpl_supported = ocpl_supported.Replace(" ", "")
            ocpl_supportedw = ocpl_supportedw.Replace(" ", "")
            ocpl_supportedc = ocpl_supportedc.Replace(" ", "")

            ' All limit checks run before any slot is filled, so a plugin that is over the limit
            ' in one menu is rejected for every menu. For example, a sixth file-menu plugin finds
            ' cnt1 = 6, the message is shown and the whole file is skipped.
            If LCase(ocpl_supported) = "menue_file=true" Or LCase(ocpl_supportedw) = "menue_file=true" Or LCase(ocpl_supportedc) = "menue_file=true" Then
                ' Form2.lang "1" selects the English message; any other value selects the German
                ' one.
                If Form2.lang.Text = "1" Then
                    If cnt1 > 5 Then
                        MsgBox("The following plugin could not be loaded:" & vbCrLf & ocpl_name & vbCrLf & vbCrLf & "The number of maximum possible plugins has been reached.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                Else
                    If cnt1 > 5 Then
                        MsgBox("Das folgende Plug-In konnte nicht geladen werden:" & vbCrLf & ocpl_name & vbCrLf & vbCrLf & "Die Anzahl der maximal möglichen Plug-Ins ist erreicht.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                End If
            End If

            If LCase(ocpl_supported) = "menue_extras=true" Or LCase(ocpl_supportedw) = "menue_extras=true" Or LCase(ocpl_supportedc) = "menue_extras=true" Then
                If Form2.lang.Text = "1" Then
                    If cnt2 > 5 Then
                        MsgBox("The following plugin could not be loaded:" & vbCrLf & ocpl_name & vbCrLf & vbCrLf & "The number of maximum possible plugins has been reached.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                Else
                    If cnt2 > 5 Then
                        MsgBox("Das folgende Plug-In konnte nicht geladen werden:" & vbCrLf & ocpl_name & vbCrLf & vbCrLf & "Die Anzahl der maximal möglichen Plug-Ins ist erreicht.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                End If
            End If

            If LCase(ocpl_supported) = "menue_context=true" Or LCase(ocpl_supportedw) = "menue_context=true" Or LCase(ocpl_supportedc) = "menue_context=true" Then
                If Form2.lang.Text = "1" Then
                    If cnt4 > 5 Then
                        MsgBox("The following plugin could not be loaded:" & vbCrLf & ocpl_name & vbCrLf & vbCrLf & "The number of maximum possible plugins has been reached.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                Else
                    If cnt4 > 5 Then
                        MsgBox("Das folgende Plug-In konnte nicht geladen werden:" & vbCrLf & ocpl_name & vbCrLf & vbCrLf & "Die Anzahl der maximal möglichen Plug-Ins ist erreicht.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                End If
            End If

            ' cnt1 is the next free slot number (1 to 5); it is raised after each assignment, so
            ' after the loop it equals the number of file-menu plugins plus one.
            If LCase(ocpl_supported) = "menue_file=true" Or LCase(ocpl_supportedw) = "menue_file=true" Or LCase(ocpl_supportedc) = "menue_file=true" Then
                If cnt1 = 1 Then
                    PluginD1ToolStripMenuItem.Text = ocpl_title
                    PluginD1ToolStripMenuItem.Visible = True
                End If
                If cnt1 = 2 Then
                    PluginD2ToolStripMenuItem.Text = ocpl_title
                    PluginD2ToolStripMenuItem.Visible = True
                End If
                If cnt1 = 3 Then
                    PluginD3ToolStripMenuItem.Text = ocpl_title
                    PluginD3ToolStripMenuItem.Visible = True
                End If
                If cnt1 = 4 Then
                    PluginD4ToolStripMenuItem.Text = ocpl_title
                    PluginD4ToolStripMenuItem.Visible = True
                End If
                If cnt1 = 5 Then
                    PluginD5ToolStripMenuItem.Text = ocpl_title
                    PluginD5ToolStripMenuItem.Visible = True
                End If
                cnt1 += 1
                ' ToolStripMenuItem17 is shown here as soon as a file-menu plugin is placed; the
                ' other separators are handled after the loop.
                ToolStripMenuItem17.Visible = True

            End If
            If LCase(ocpl_supported) = "menue_extras=true" Or LCase(ocpl_supportedw) = "menue_extras=true" Or LCase(ocpl_supportedc) = "menue_extras=true" Then
                If cnt2 = 1 Then
                    PluginE1ToolStripMenuItem.Text = ocpl_title
                    PluginE1ToolStripMenuItem.Visible = True
                End If
                If cnt2 = 2 Then
                    PluginE2ToolStripMenuItem.Text = ocpl_title
                    PluginE2ToolStripMenuItem.Visible = True
                End If
                If cnt2 = 3 Then
                    PluginE3ToolStripMenuItem.Text = ocpl_title
                    PluginE3ToolStripMenuItem.Visible = True
                End If
                If cnt2 = 4 Then
                    PluginE4ToolStripMenuItem.Text = ocpl_title
                    PluginE4ToolStripMenuItem.Visible = True
                End If
                If cnt2 = 5 Then
                    PluginE5ToolStripMenuItem.Text = ocpl_title
                    PluginE5ToolStripMenuItem.Visible = True
                End If
                cnt2 += 1
            End If
            If LCase(ocpl_supported) = "menue_context=true" Or LCase(ocpl_supportedw) = "menue_context=true" Or LCase(ocpl_supportedc) = "menue_context=true" Then
                If cnt4 = 1 Then
                    PluginK1ToolStripMenuItem.Text = ocpl_title
                    PluginK1ToolStripMenuItem.Visible = True
                End If
                If cnt4 = 2 Then
                    PluginK2ToolStripMenuItem.Text = ocpl_title
                    PluginK2ToolStripMenuItem.Visible = True
                End If
                If cnt4 = 3 Then
                    PluginK3ToolStripMenuItem.Text = ocpl_title
                    PluginK3ToolStripMenuItem.Visible = True
                End If
                If cnt4 = 4 Then
                    PluginK4ToolStripMenuItem.Text = ocpl_title
                    PluginK4ToolStripMenuItem.Visible = True
                End If
                If cnt4 = 5 Then
                    PluginK5ToolStripMenuItem.Text = ocpl_title
                    PluginK5ToolStripMenuItem.Visible = True
                End If
                cnt4 += 1
            End If

10:         hfile = Dir()

        End While

        ' A counter above 1 means at least one plugin went into that menu, so its separator is
        ' shown.
        If cnt1 > 1 Then
            ToolStripMenuItem8.Visible = True
        End If
        If cnt2 > 1 Then
            ToolStripMenuItem10.Visible = True
        End If
        If cnt4 > 1 Then
            ToolStripMenuItem23.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' If either file-operation temp file is left in the work directory, both are deleted; if
    ''' either still exists afterwards, the user is told and the application exits. A delete of a
    ''' missing file fails silently under Resume Next.
    ''' </summary>
    Sub fileOpSecurity()

        On Error Resume Next

        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~fileop0.tmp") Or
            My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~fileop.tmp") Then
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~fileop0.tmp")
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~fileop.tmp")
            If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~fileop0.tmp") Or
            My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~fileop.tmp") Then
                If Form2.lang.Text = "1" Then
                    MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
                End If
                Application.Exit()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads Descriptions.oc in the given folder as alternating name and description lines and
    ''' returns the description whose name equals dn, ignoring case, or "" when there is none. The
    ''' return type is not declared, so the result is an Object.
    ''' </summary>
    Function getDescrFromFile(path As String, dn As String)

        On Error Resume Next

        Dim descr As String = ""

        ' A missing file jumps straight to the return, so file number 1 is never opened.
        If My.Computer.FileSystem.FileExists(path & "Descriptions.oc") = False Then GoTo 20

        Dim aktZev As String

        FileOpen(1, path & "Descriptions.oc", OpenMode.Input)

        While Not EOF(1)

            If LOF(1) = 0 Then
                Exit While
            End If

            aktZev = LineInput(1)

            ' A name on the last line with no description after it ends the search and the result
            ' is cleared to "".
            If EOF(1) Then
                Exit While
            End If

            descr = LineInput(1)

            ' On a match the jump skips the reset below and keeps descr. For example, the lines
            ' "Report.txt" and "Totals" with dn "report.TXT" return "Totals".
            If LCase(aktZev) = LCase(dn) Then
                GoTo 10
            End If

        End While
        ' Reached only when the loop ends without a match, so the last description read is not
        ' returned by mistake.
        descr = ""
10:     FileClose(1)

20:     Return descr

    End Function

    ''' <summary>
    ''' Stores the current time in milliseconds since a fixed epoch; extSignalAuswertung compares
    ''' against this value.
    ''' </summary>
    Sub startExtSignals()

        startExtSignalTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

    End Sub

    ''' <summary>
    ''' Starts the external helper with /msge when p is 1 and with /msgf when p is 0; any other
    ''' value does nothing. Both the Sound and Sound_Ext settings (default 1) must be non-zero.
    ''' </summary>
    Sub extSignalAuswertung(p)

        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 0 Then Exit Sub

        ' Signals are sent only once more than 7000 ms have passed since startExtSignals. A call
        ' 5000 ms after the start does nothing, while one at 7001 ms launches the helper hidden.
        If startExtSignalTimer + 7000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            If p = 1 Then Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /msge", AppWinStyle.Hide)
            If p = 0 Then Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /msgf", AppWinStyle.Hide)
        End If

    End Sub

    ''' <summary>
    ''' Finds a second monitor by placing the invisible Form23 beyond each edge of the primary
    ''' screen and maximizing it, which moves the form onto whichever screen holds it. A result of
    ''' Left = 0 and Top = 0 is treated as no screen on that side.
    ''' </summary>
    Sub Activate2ndScreen()

        On Error Resume Next

        ' Opacity 0 keeps the probing moves from being seen; it is raised to 1 only once a screen
        ' has been found.
        Form23.Opacity = 0
        Form23.WindowState = FormWindowState.Normal
        Form23.Icon = Icon
        Form23.Show()
        ' The first attempt is to the right: with a primary width of 1920, Left becomes 2340 at
        ' Top 300. After that come left, above and below, each tried only while the form is still
        ' at the origin.
        Form23.Left = My.Computer.Screen.Bounds.Width + 420
        Form23.Top = 300
        Form23.WindowState = FormWindowState.Maximized

        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.WindowState = FormWindowState.Normal
            Form23.Left = -420
            Form23.WindowState = FormWindowState.Maximized
        End If

        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.WindowState = FormWindowState.Normal
            Form23.Left = 420
            Form23.Top = -300
            Form23.WindowState = FormWindowState.Maximized
        End If

        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.WindowState = FormWindowState.Normal
            Form23.Left = 420
            Form23.Top = My.Computer.Screen.Bounds.Height + 300
            Form23.WindowState = FormWindowState.Maximized
        End If

        ' All four sides failed, so the form is hidden, quickviewOn2ndScreen is reset to 0 and the
        ' local controls are left as they are.
        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.Hide()
            quickviewOn2ndScreen = 0
            Exit Sub
        End If

        Form23.Opacity = 1
        ' When a second screen is found, the quick-view controls on this form are hidden and the
        ' monitor symbol is copied from Form23.
        DataGridView1.Visible = False
        PictureBox1.Visible = False
        RichTextBox1.Visible = False
        qTaskSel0.Visible = False
        qTaskSel1.Visible = False
        SecondMonitorSymbolDisplay.Image = Form23.SecondMonitorSymbol.Image

    End Sub

    ''' <summary>
    ''' Stores m in the maskSlot field; On Error Resume Next means a failed assignment is skipped
    ''' without any message.
    ''' </summary>
    Sub setMaskSlot(m As String)

        On Error Resume Next

        maskSlot = m

    End Sub

    ''' <summary>
    ''' Runs once at startup: the timer disables itself first, then the sort and view settings are
    ''' applied and EinlesenLokal is run for window 1 and, if enabled, for window 2.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next

        Timer1.Enabled = False

        ' The battery display is shown only when Show_Batt is 1; the default is 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt", 0) = 1 Then
            BatteriestandToolStripMenuItem_Click(Me, e)
            Form33.Refresh()
        End If

        Form2.Fenster.Text = "1"

        ' Sort 1, 2 and 3 call the size, type and last-modified menu handlers, 5 sets descending
        ' order, and any other value leaves the default sort.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 1 Then GrößeToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 2 Then TypToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 3 Then ZuletztGeändertToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 5 Then ListView1.Sorting = SortOrder.Descending
        If GetSetting("Operation Center x64 Platform", "Settings", "Window1_List", 1) = 0 Then ListView1.View = View.List
        ' noRefreshSoundNow is set to 1 for both loads and reset to 0 afterwards.
        noRefreshSoundNow = 1

        EinlesenLokal()

        ' The "2nd" setting defaults to 1, so the second window is loaded unless it is turned off.
        ' The same handlers and EinlesenLokal are used again; only the Fenster value "2", the
        ' Sort2 and Window2_List settings and ListView2 differ.
        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", 1) = 1 Then
            ListView1.Refresh()
            Status1.Refresh()
            Form2.Fenster.Text = "2"
            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 1 Then GrößeToolStripMenuItem_Click(Me, e)
            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 2 Then TypToolStripMenuItem_Click(Me, e)
            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 3 Then ZuletztGeändertToolStripMenuItem_Click(Me, e)
            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 5 Then ListView2.Sorting = SortOrder.Descending
            If GetSetting("Operation Center x64 Platform", "Settings", "Window2_List", 1) = 0 Then ListView2.View = View.List
            EinlesenLokal()
        End If
        noRefreshSoundNow = 0

        ' Fenster goes back to "1" so that later actions target the first window, which also gets
        ' the focus.
        Form2.Fenster.Text = "1"
        ListView1.Focus()

        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            ' The ready sound plays only when Sound is on (default 1) and Sound_onInit is 1
            ' (default 0).
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound_onInit", 0) = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Ready")
        End If

    End Sub

End Class
