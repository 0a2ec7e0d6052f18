' Handles Form1's view menu, mainly switching a full-screen mode on and off, but also laying out
' or swapping the two file panes, jumping the active pane to another folder, and reloading
' options. Full screen hides the header, the menu strip and the four Mover edges, and restoring
' brings them back. Window bounds and flags go through VB's GetSetting/SaveSetting under
' "Operation Center x64 Platform". The active pane is read from Form2.Fenster.Text: "2" means the
' second pane (ListView2, path in Form2.Location_b), and anything else means the first (ListView1,
' Form2.Location). Most handlers call checkHideMenu first to close open menus and EinlesenLokal
' afterwards to reread the active pane, and every method runs under On Error Resume Next, so a
' failing statement is skipped and the rest still runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles full screen, using the checked state of GanzerBildschirmToolStripMenuItem as the
    ''' record of which mode is current; the window bounds are saved on the way in and read back on
    ''' the way out.
    ''' </summary>
    Public Sub vollbildModus()
        On Error Resume Next
        Panel27.BackgroundImage = Nothing 'fix for: Display Adapter flickering [image background on unfocused list]
        checkHideMenu()
        MainMenu.Visible = False
        ViewMenu.Visible = False
        SearchMenu.Visible = False
        Dim Tops As Integer
        Dim Wids As Integer
        Dim Wind_hei As String
        Dim Wind_lef As Double
        Dim Wind_top As Double
        Dim Wind_wid As String
        ' Checked means full screen is active now, so this branch leaves it; the Else branch
        ' enters it.
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            GanzerBildschirmToolStripMenuItem.Checked = False
            windowPanel.Visible = False
            Panel4.Refresh()
            ' A stored Window_maximized of 1 fills the working area; otherwise the saved normal
            ' bounds are restored.
            If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Then
                isMaximized = 1
                Left = My.Computer.Screen.WorkingArea.Left
                Width = My.Computer.Screen.WorkingArea.Width
                Top = My.Computer.Screen.WorkingArea.Top
                Height = My.Computer.Screen.WorkingArea.Height
            Else
                isMaximized = 0
                Wids = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
                Tops = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
                ' The defaults leave a 0.5% margin: for a working area at 0 with width 1920, Wids
                ' is 1920, so the left edge defaults to 9.6 and the width to 1920 - 19.2 = 1900.8,
                ' which become 10 and 1901 when assigned to the integer properties.
                Wind_lef = GetSetting("Operation Center x64 Platform", "Settings", "Window_left", My.Computer.Screen.WorkingArea.Left + Wids * 0.005)
                Wind_top = GetSetting("Operation Center x64 Platform", "Settings", "Window_top", My.Computer.Screen.WorkingArea.Top + Tops * 0.005)
                Wind_wid = GetSetting("Operation Center x64 Platform", "Settings", "Window_width", My.Computer.Screen.WorkingArea.Width - Wids * 0.01)
                Wind_hei = GetSetting("Operation Center x64 Platform", "Settings", "Window_height", My.Computer.Screen.WorkingArea.Height - Tops * 0.01)
                Left = Wind_lef
                Top = Wind_top
                Width = Wind_wid
                Height = Wind_hei
            End If
            Header.Visible = True
            MenuStrip1.Enabled = True
            ' SendToBack changes the docking order, since the back-most docked control is placed
            ' outermost: Mover_T ends up on the outside, then Header, then MenuStrip1. The width
            ' is read before the reordering and written back after it.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
                Dim currentWidth As Integer = Me.Width
                MenuStrip1.Visible = True
                MenuStrip1.SendToBack()
                Header.SendToBack()
                Mover_T.SendToBack()
                Me.Width = currentWidth
            End If
            If (GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", "1") = "1") Then
                Tastenbelegung.Visible = True
            End If
            ToolStripButton13.Visible = False
            Timer13.Enabled = False
            Timer14.Enabled = False
            ' Nav goes back to its normal height navHeight0, and Panel4 is placed below it plus
            ' navHeight.
            Nav.Height = navHeight0
            Panel4.Top = Nav.Height + navHeight
            monitorOffField.Visible = False
            ' The Mover edges are shown only for a non-maximized window and are sent to the back
            ' so they dock at the outer edge.
            If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Then
                Mover_T.Visible = False
                Mover_R.Visible = False
                Mover_B.Visible = False
                Mover_L.Visible = False
            Else
                Mover_T.Visible = True
                Mover_R.Visible = True
                Mover_B.Visible = True
                Mover_L.Visible = True
                Mover_T.SendToBack()
                Mover_R.SendToBack()
                Mover_B.SendToBack()
                Mover_L.SendToBack()
            End If

            ' The search box gets whatever header width the fixed toolbar items and their margins
            ' leave, with a minimum of 200. With a header of 1600, a rightContainer of 300 and
            ' fixed items of 900, it gets 400; if the fixed items take 1200, the result of 100 is
            ' raised to 200.
            Dim tmpw As Integer = Header.Width - rightContainer.Width
            Dim tmpw0 As Integer 'calculation for allowed width in Menu [Form must be maximized]
            tmpw0 = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width +
            ToolStripButton1.Margin.Left + ToolStripButton1.Width +
            ToolStripButton20.Width + ToolStripButton3.Width +
            ToolStripButton32.Width + ToolStripButton33.Width +
            ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left +
            ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width
            Dim tmpw1 As Integer
            tmpw1 = tmpw - tmpw0
            If tmpw1 < 200 Then
                tmpw1 = 200
            End If
            ToolStripTextBox1.Width = tmpw1

            ' Jahreszahl is shown when either the year or the battery status setting is on.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Or
            GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then
                Jahreszahl.Visible = True
            End If

            resizing(1)
        Else
            ' Entering full screen: the bounds are stored only for a non-maximized window, so a
            ' maximized one doesn't overwrite the saved normal bounds.
            If isMaximized = 0 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Me.Left)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Me.Top)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Me.Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Me.Height)
            End If
            Jahreszahl.Visible = False
            Panel4.Refresh()
            windowPanel.Visible = True
            GanzerBildschirmToolStripMenuItem.Checked = True
            monitorOffField.Visible = True
            Header.Visible = False
            Mover_T.Visible = False
            Mover_R.Visible = False
            Mover_B.Visible = False
            Mover_L.Visible = False
            MenuStrip1.Visible = False
            MenuStrip1.Enabled = False
            Tastenbelegung.Visible = False
            ' Keeps Window_maximized at 1 so the restore branch picks the maximized layout again.
            If isMaximized = 1 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 1)
            End If
            ToolStripButton13.Visible = True
            ' Unless the nav should always show in full screen, Timer14 is restarted with a 500 ms
            ' interval; disabling it first resets a countdown that is already running.
            If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 0) = 0 Then
                Timer14.Enabled = False
                Timer14.Interval = 500
                Timer14.Enabled = True
            End If
            ' The form is put in the Normal state before the explicit bounds below are set.
            WindowState = FormWindowState.Normal
            ' No_Taskbar_Cover defaults to 1, which fills only the working area and leaves the
            ' taskbar visible; 0 covers the whole screen from 0,0.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 1 Then
                Left = My.Computer.Screen.WorkingArea.Left
                Width = My.Computer.Screen.WorkingArea.Width
                Top = My.Computer.Screen.WorkingArea.Top
                Height = My.Computer.Screen.WorkingArea.Height
            Else
                Left = 0
                Width = My.Computer.Screen.Bounds.Width
                Top = 0
                Height = My.Computer.Screen.Bounds.Height
            End If

            ' Same search box calculation as in the restore branch, but based on Me.Width because
            ' Header is hidden in full screen.
            Dim tmpw As Integer = Me.Width - rightContainer.Width
            Dim tmpw0 As Integer 'calculation for allowed width in Menu [Form isn't maximized]
            tmpw0 = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width +
            ToolStripButton1.Margin.Left + ToolStripButton1.Width +
            ToolStripButton20.Width + ToolStripButton3.Width +
            ToolStripButton32.Width + ToolStripButton33.Width +
            ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left +
            ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width
            Dim tmpw1 As Integer
            tmpw1 = tmpw - tmpw0
            If tmpw1 < 200 Then
                tmpw1 = 200
            End If
            ToolStripTextBox1.Width = tmpw1
        End If
        ' Runs after both branches.
        showColorGradientAgain()
    End Sub

    ''' <summary>
    ''' Gives both file panes equal size; it does nothing unless the second pane is enabled.
    ''' </summary>
    Private Sub DateifensterAusrichtenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateifensterAusrichtenToolStripMenuItem.Click
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub
        checkHideMenu()
        Dim tmph0
        Dim tmpw0
        Dim tmpw1 As Integer
        ' Panes stacked with Dock Bottom share their total height, truncated by Fix: 301 + 500
        ' gives 400 each.
        If Dateifenster2.Dock = DockStyle.Bottom Then
            tmph0 = Fix((Dateifenster1.Height + Dateifenster2.Height) / 2)
            Dateifenster1.Height = tmph0
            Dateifenster2.Height = tmph0
        Else
            tmpw1 = 0
            ' Side by side, the width is Nav minus the left bar (if Left_Bar is on) and, when the
            ' task preview is shown, minus rightContainer and Panel3. For example, (1600 - 300 -
            ' 200 - 100) / 2 gives 500 each.
            If (GetSetting("Operation Center x64 Platform", "Settings", "Left_Bar", 0) = 1) Then
                tmpw1 = leftContainer.Width
            End If
            If AufgabenVorschauToolStripMenuItem.Checked = True Then
                tmpw0 = Fix((Nav.Width - rightContainer.Width - tmpw1 - Panel3.Width) / 2)
            Else
                tmpw0 = Fix((Nav.Width - tmpw1) / 2)
            End If
            Dateifenster1.Width = tmpw0
            Dateifenster2.Width = tmpw0
        End If
        ' Stores the half-and-half ratio so later layouts keep the equal split.
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)

        ' Layout defaults to 2. Only layout 1 restacks the docked bars and pads the bottom of
        ' Dateifenster2 by Line10's height, keeping the form width as in vollbildModus; other
        ' layouts go through resizing(2).
        If (GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1) Then
            Dim currentWidth As Integer = Me.Width
            Line1.SendToBack()
            Nav.SendToBack()
            showMenuBar.SendToBack()
            MenuStrip1.SendToBack()
            Header.SendToBack()
            Mover_T.SendToBack()
            If (GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1) Then
            Else
                MenuStrip1.Visible = False
            End If
            Dateifenster2.Padding = New System.Windows.Forms.Padding(Dateifenster1.Padding.Left, Dateifenster1.Padding.Top, Dateifenster1.Padding.Right, Dateifenster1.Padding.Bottom + Line10.Height)
            Line10.Visible = True
            Mover_L.SendToBack()
            Mover_R.SendToBack()
            Me.Width = currentWidth
        Else
            resizing(2)
        End If
    End Sub

    ''' <summary>
    ''' Swaps the folders shown in the two panes. It records each pane's selected indexes, exchanges
    ''' the paths, reloads both panes, and then re-applies each old selection to the other pane by
    ''' position.
    ''' </summary>
    Private Sub DateifenstertauschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateifenstertauschenToolStripMenuItem.Click
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        Dim akt_w As String
        Dim akt_wb As String
        Dim akt_wbb As String
        Dim lv1max As Integer
        Dim lv2max As Integer

        akt_w = Form2.Fenster.Text
        akt_wb = Form2.Location.Text
        akt_wbb = Form2.Location_b.Text

        ' Selection flags are held for item indexes 0 to 99999.
        Dim tSelection1(99999)
        Dim tSelection2(99999)
        ' The item counts are taken before the reload, because EinlesenLokal repopulates both
        ' lists.
        lv1max = ListView1.Items.Count - 1
        lv2max = ListView2.Items.Count - 1
        For cD As Integer = 0 To ListView1.Items.Count - 1
            If ListView1.Items(cD).Selected Then tSelection1(cD) = 1
        Next
        For cD As Integer = 0 To ListView2.Items.Count - 1
            If ListView2.Items(cD).Selected Then tSelection2(cD) = 1
        Next

        ' secPath0 receives the path the first pane will now show, and secPath1 the path of the
        ' second.
        secPath0 = akt_wbb
        secPath1 = akt_wb

        Form2.Location.Text = akt_wbb
        Form2.Location_b.Text = akt_wb
        ' EinlesenLokal reads the pane named by Fenster, so setting "2" and then "1" reloads both,
        ' leaving the first pane active.
        Form2.Fenster.Text = "2"
        EinlesenLokal()
        Form2.Fenster.Text = "1"
        EinlesenLokal()

        For cD As Integer = 0 To lv1max
            If tSelection1(cD) = 1 Then ListView2.Items(cD).Selected = True
        Next
        For cD As Integer = 0 To lv2max
            If tSelection2(cD) = 1 Then ListView1.Items(cD).Selected = True
        Next
        ' Focus follows the folder that was active: if it was in pane 2, it is now in ListView1.
        If akt_w = "2" Then ListView1.Focus() Else ListView2.Focus()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ÜbergeordneterOrdnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜbergeordneterOrdnerToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Übergeordnet()
    End Sub

    Private Sub StammordnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StammordnerToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Stammordner()
    End Sub

    ''' <summary>
    ''' Points the active pane at the Desktop folder and adds a trailing backslash if one is
    ''' missing, so the path can be prefixed to file names.
    ''' </summary>
    Private Sub DesktopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesktopToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = FileIO.SpecialDirectories.Desktop
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Location.Text = FileIO.SpecialDirectories.Desktop
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Acts only when the nav was opened by key (navOpenedByKey = 1).
    ''' </summary>
    Private Sub NavCDrv0_Click(sender As Object, e As EventArgs) Handles NavCDrv0.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv0cl()
        End If
    End Sub

    ''' <summary>
    ''' Same as the Desktop handler, but for the Documents folder.
    ''' </summary>
    Private Sub DokumenteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DokumenteToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = FileIO.SpecialDirectories.MyDocuments
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Location.Text = FileIO.SpecialDirectories.MyDocuments
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If
        EinlesenLokal()
    End Sub

    Private Sub SchließenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchließenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Reacts to the left button only, and focuses the active pane's list before calling
    ''' Verschieben.
    ''' </summary>
    Private Sub ToolStripButton20_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton20.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim akt_w As String
        akt_w = Form2.Fenster.Text
        hideMenus()
        If akt_w = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Verschieben()
    End Sub

    ''' <summary>
    ''' Rereads the active pane and then calls Quickview with an empty path.
    ''' </summary>
    Private Sub NeuEinlesenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        EinlesenLokal()
        Quickview("", 0)
    End Sub

    ''' <summary>
    ''' Runs after the modal options dialog closes, so the new values are applied at once.
    ''' </summary>
    Private Sub OptionenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form25.initForm()
        Form25.ShowDialog()
        updateSomeSettings()
    End Sub

    ''' <summary>
    ''' Resets every flag to 0 and then turns on each flag whose setting is 1; Preview_Limit and
    ''' Move_Resize default to on, and the others default to off.
    ''' </summary>
    Sub updateSomeSettings()
        On Error Resume Next
        MoveResize = 0
        quickviewPreviewLimit = 0
        quickviewOn2ndScreen = 0
        showOldLoc = 0
        showBattStatus = 0
        showYear = 0
        fullDate = 0

        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1) = 1 Then
            quickviewPreviewLimit = 1
        End If

        ' Activate2ndScreen is called only when the setting is on; turning it off only clears the
        ' flag.
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0) = 1 Then
            quickviewOn2ndScreen = 1
            Activate2ndScreen()
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then
            showBattStatus = 1
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 0) = 1 Then
            showOldLoc = 1
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Then
            showYear = 1
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then
            MoveResize = 1
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then
            fullDate = 1
        End If

        ' The contrast is refreshed first, then the header info.
        updateContrastSetting()
        updateHeaderInfos()

    End Sub

    Sub updateContrastSetting()

        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0) = 1 Then
            highContrast = 1
        Else
            highContrast = 0
        End If

        ' Only the active pane's title bar is recolored, with a darker blue in high contrast mode.
        If Form2.Fenster.Text = "2" Then
            If highContrast = 1 Then
                HeaderTitle2.BackColor = Color.FromArgb(109, 140, 170)
            Else
                HeaderTitle2.BackColor = Color.FromArgb(143, 168, 193)
            End If
        Else
            If highContrast = 1 Then
                HeaderTitle1.BackColor = Color.FromArgb(109, 140, 170)
            Else
                HeaderTitle1.BackColor = Color.FromArgb(143, 168, 193)
            End If
        End If

    End Sub

    Sub checkHideMenu()
        On Error Resume Next
        'hide special menu windows - this sub is called in many other subs
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
            MenuStrip1.Visible = False
        End If
        MainMenu.Visible = False
        ViewMenu.Visible = False
        FavMenu.Visible = False
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' One-shot timer that disables itself and previews the first selected item of the active pane.
    ''' With nothing selected, the path assignment fails and is skipped, so Quickview receives a
    ''' Nothing path.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        On Error Resume Next
        Timer9.Enabled = False
        Dim akt_p As String
        If Form2.Fenster.Text = "2" Then
            akt_p = Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text
        Else
            akt_p = Form2.Location.Text & ListView1.SelectedItems.Item(0).Text
        End If
        Quickview(akt_p, 0)
    End Sub

    ''' <summary>
    ''' Sets the wasShown flag to 1.
    ''' </summary>
    Sub setShown()
        On Error Resume Next
        wasShown = 1
    End Sub

End Class
