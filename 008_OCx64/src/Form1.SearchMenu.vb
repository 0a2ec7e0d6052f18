' Handles the showMenuBar strip, the SearchMenu panel, two menu drop-downs and the update-check
' item of the main form. Mouse handlers tint showMenuBar from Form2.backCol3's color, and a left
' click on it reveals MenuStrip1. showSearchMenu toggles and positions SearchMenu, and its two
' buttons hide it and launch OCx64-x86-Ext.exe with a search switch. Most handlers share one
' pattern: remember Form2.Fenster.Text, call hideMenus, restore the caption, then focus ListView2
' when it is "2" and ListView1 otherwise; On Error Resume Next in every routine makes a failing
' statement skipped rather than fatal.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reveals MenuStrip1 on a left click, unless it is already visible or GanzerBildschirm is
    ''' checked. The form width is saved first and reassigned afterwards, so showing the strip and
    ''' reordering the controls leave Me.Width at its earlier value.
    ''' </summary>
    Private Sub showMenuBar_MouseDown(sender As Object, e As MouseEventArgs) Handles showMenuBar.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then Exit Sub
        If MenuStrip1.Visible = True Then Exit Sub
        If GanzerBildschirmToolStripMenuItem.Checked = True Then Exit Sub

        If MenuStrip1.Visible = True Then Exit Sub
        Dim Width_Original As Integer = Me.Width
        Dim caption As String = Form2.Fenster.Text

        hideMenus()
        If caption = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        MenuStrip1.Visible = True
        ' SendToBack moves each control to the bottom of the z-order, which for docked controls
        ' also sets their layout order; because the calls run in this sequence, Mover_R ends
        ' lowest.
        MenuStrip1.SendToBack()
        Header.SendToBack()

        Mover_T.SendToBack()
        Mover_L.SendToBack()
        Mover_R.SendToBack()

        Me.Width = Width_Original

        ' For "Dunkelgrau", "Blau" and "Schwarz", and when Design is unset because "Dunkelgrau" is
        ' the default, the pressed color is lighter; any other design gets a darker one. Under
        ' "Schwarz" a No_Blue_Borders value of 0, 1 or 2 picks one of three fixed colors, and any
        ' other value leaves the color as it was.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then showMenuBar.BackColor = Color.FromArgb(14, 43, 14)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then showMenuBar.BackColor = Color.FromArgb(43, 29, 0)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then showMenuBar.BackColor = Color.FromArgb(21, 24, 58)
            Else
                ' Each channel of backCol3 is scaled by 1.5 and truncated by Fix, e.g. (40, 40,
                ' 40) becomes (60, 60, 60).
                showMenuBar.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 1.5), Fix(Form2.backCol3.BackColor.G * 1.5), Fix(Form2.backCol3.BackColor.B * 1.5))
            End If
        Else
            ' Scaling by 0.8 darkens, e.g. (200, 200, 200) becomes (160, 160, 160).
            showMenuBar.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.8), Fix(Form2.backCol3.BackColor.G * 0.8), Fix(Form2.backCol3.BackColor.B * 0.8))
        End If
    End Sub

    ''' <summary>
    ''' Hover tint, chosen by the same rules as the pressed tint but with the milder factors 1.25
    ''' and 0.9 and its own three fixed "Schwarz" colors; nothing changes while MenuStrip1 is shown
    ''' or GanzerBildschirm is checked.
    ''' </summary>
    Private Sub showMenuBar_MouseEnter(sender As Object, e As EventArgs) Handles showMenuBar.MouseEnter
        On Error Resume Next
        If MenuStrip1.Visible = True Then Exit Sub
        If GanzerBildschirmToolStripMenuItem.Checked = True Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then showMenuBar.BackColor = Color.FromArgb(12, 61, 15)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then showMenuBar.BackColor = Color.FromArgb(56, 39, 5)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then showMenuBar.BackColor = Color.FromArgb(23, 36, 89)
            Else
                ' With backCol3 at (40, 40, 40), Fix(50) gives 50 per channel.
                showMenuBar.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 1.25), Fix(Form2.backCol3.BackColor.G * 1.25), Fix(Form2.backCol3.BackColor.B * 1.25))
            End If
        Else
            showMenuBar.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.9), Fix(Form2.backCol3.BackColor.G * 0.9), Fix(Form2.backCol3.BackColor.B * 0.9))
        End If
    End Sub

    Private Sub showMenuBar_MouseLeave(sender As Object, e As EventArgs) Handles showMenuBar.MouseLeave
        On Error Resume Next
        ' Restores the base color unconditionally, undoing either tint even when the menu is
        ' already visible.
        showMenuBar.BackColor = Form2.backCol3.BackColor
    End Sub

    Private Sub ToolStripButton2_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton2.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then Exit Sub
        showSearchMenu()
    End Sub

    ''' <summary>
    ''' Toggles SearchMenu: a visible menu is hidden and focus goes back to the active list view;
    ''' otherwise other menus are closed, and SearchMenu is placed below the header and Nav bar and
    ''' shown. leaveQuickview stays 1 for the whole change and returns to 0 on both exit paths.
    ''' </summary>
    Public Sub showSearchMenu()
        On Error Resume Next
        leaveQuickview = 1

        If SearchMenu.Visible = True Then
            Dim caption As String = Form2.Fenster.Text
            SearchMenu.Visible = False
            If caption = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            leaveQuickview = 0
            Exit Sub
        End If

        Dim Caption_Original As String = Form2.Fenster.Text
        hideMenus()
        Form2.Fenster.Text = Caption_Original
        ' Left starts at posOrg.Left plus ToolStripButton14's width, plus Mover_L's width outside
        ' full screen. Example outside full screen with posOrg.Left 100, widths 30 and 5,
        ' Show_Menu_always 0, toolstripLeft 40 and the form maximized: 100+30+5 = 135, then +40 =
        ' 175, then -5 = 170.
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            SearchMenu.Left = posOrg.Left + ToolStripButton14.Width
        Else
            SearchMenu.Left = posOrg.Left + ToolStripButton14.Width + Mover_L.Width
        End If
        ' Top goes below MenuStrip1 only when Show_Menu_always is 1 and the form is not full
        ' screen; e.g. Header 30 and Nav 25 give 55, and a MenuStrip1 of height 24 makes it 79.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            SearchMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
        Else
            SearchMenu.Top = Header.Height + Nav.Height
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then SearchMenu.Left = SearchMenu.Left + Form2.toolstripLeft.Width
        If isMaximized = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then SearchMenu.Left = SearchMenu.Left - Mover_L.Width
        ' Full screen replaces the earlier Top with Nav's height alone; when maximized or full
        ' screen, Top is then raised by Mover_T's height.
        If GanzerBildschirmToolStripMenuItem.Checked = True Then SearchMenu.Top = Nav.Height
        If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then SearchMenu.Top = SearchMenu.Top - Mover_T.Height
        SearchMenu.Visible = True
        ' The list view gets focus first and ToolStrip4 last, so keyboard focus ends on
        ' ToolStrip4.
        If Caption_Original = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        ToolStrip4.Focus()
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Hides the search menu with leaveQuickview raised, restores the caption and list focus, then
    ''' starts the search; ToolStripButton29_Click repeats the same sequence.
    ''' </summary>
    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        On Error Resume Next
        Dim caption As String = Form2.Fenster.Text
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = caption
        If caption = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        SucheInBeschreibungen()
    End Sub

    ''' <summary>
    ''' Launches OCx64-x86-Ext.exe from the application folder with /search1, quoting the path so
    ''' spaces in the folder do not split the command line. Shell returns once the process has
    ''' started, without waiting for it, so the wait cursor only covers the launch.
    ''' </summary>
    Public Sub SucheInBeschreibungen()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /search1", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStripButton29_Click(sender As Object, e As EventArgs) Handles ToolStripButton29.Click
        On Error Resume Next
        Dim caption As String = Form2.Fenster.Text
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = caption
        If caption = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        SucheAnwendungen()
    End Sub

    ''' <summary>
    ''' Same launch as SucheInBeschreibungen, but with the /search2 switch.
    ''' </summary>
    Public Sub SucheAnwendungen()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /search2", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Before the drop-down opens, other menus are closed, the caption and focus are restored, and
    ''' the items are set from current state. dontHideMainBarNow is set to 1 here and not cleared in
    ''' this handler.
    ''' </summary>
    Private Sub AnsichtToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles AnsichtToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim caption As String = Form2.Fenster.Text
        hideMenus()
        If caption = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = caption
        leaveQuickview = 0
        ' The four arrangement items are usable only while ZweitesDateifensterToolStripMenuItem1
        ' is checked. With Layout stored as 1 (the default is 2), the Übereinander item stays
        ' disabled even then.
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then
            DateifensterÜbereinanderToolStripMenuItem.Enabled = False
            DateifensterAusrichtenToolStripMenuItem.Enabled = False
            DateifensterAngleichenToolStripMenuItem.Enabled = False
            DateifenstertauschenToolStripMenuItem.Enabled = False
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                DateifensterÜbereinanderToolStripMenuItem.Enabled = False
            Else
                DateifensterÜbereinanderToolStripMenuItem.Enabled = True
            End If
            DateifensterAusrichtenToolStripMenuItem.Enabled = True
            DateifensterAngleichenToolStripMenuItem.Enabled = True
            DateifenstertauschenToolStripMenuItem.Enabled = True
        End If

        ' Both view items are cleared, then exactly one is re-checked from the View of the list
        ' view chosen by Fenster.Text, so the pair acts as a single choice. Any view other than
        ' Details checks EinfacheListe.
        EinfacheListeToolStripMenuItem.Checked = False
        DetaillierteListeToolStripMenuItem.Checked = False

        If Form2.Fenster.Text = "2" Then
            If ListView2.View = View.Details Then
                DetaillierteListeToolStripMenuItem.Checked = True
            Else
                EinfacheListeToolStripMenuItem.Checked = True
            End If
        Else
            If ListView1.View = View.Details Then
                DetaillierteListeToolStripMenuItem.Checked = True
            Else
                EinfacheListeToolStripMenuItem.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the Stammordner and ÜbergeordneterOrdner items for the active pane. When
    ''' Fenster.Text is "2" the handler reads Location_b and HeaderTitle2, otherwise Location and
    ''' HeaderTitle1.
    ''' </summary>
    Private Sub WechselnZuToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles WechselnZuToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim caption As String = Form2.Fenster.Text
        hideMenus()
        If caption = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = caption
        leaveQuickview = 0
        If Form2.Fenster.Text = "2" Then
            ' A location of exactly three characters, such as "C:\", disables both items; any
            ' other length enables them.
            If Len(Form2.Location_b.Text) = 3 Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            Else
                StammordnerToolStripMenuItem.Enabled = True
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = True
            End If
            ' This runs after the length test, so a header title of "OneDrive\" disables both
            ' items whatever the length test set.
            If HeaderTitle2.Text = "OneDrive\" Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            End If
        Else
            If Len(Form2.Location.Text) = 3 Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            Else
                StammordnerToolStripMenuItem.Enabled = True
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = True
            End If
            If HeaderTitle1.Text = "OneDrive\" Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' When a file named is_ws exists in the application folder, only a message is shown: English
    ''' if Form2.lang.Text is "1", German otherwise. Otherwise getPackage runs, then Form10 is
    ''' initialised and shown modally, so this handler waits until Form10 closes.
    ''' </summary>
    Private Sub AufAktualisierungenPrüfenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufAktualisierungenPrüfenToolStripMenuItem.Click
        On Error Resume Next
        hideMenus()
        If File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please get updates for this product on the Microsoft Store.", MsgBoxStyle.Information, "Check for Updates")
            Else
                MsgBox("Bitte rufen Sie Aktualisierungen für dieses Produkt über den Microsoft Store ab.", MsgBoxStyle.Information, "Auf Aktualisierungen prüfen")
            End If
        Else
            getPackage()
            Form10.initForm()
            Form10.ShowDialog()
        End If
    End Sub

End Class
