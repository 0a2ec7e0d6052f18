' Handles the toolbar and menu events that switch the window layout, toggle the second file
' window, the task preview and stacked file windows, and run the preview's copy and search
' buttons. Layout state is kept in the per-user settings under "Operation Center x64
' Platform"/"Settings": "Layout" (0, 1 or 2, default 2), "Preview_Width", "2nd",
' "Dateifenster_übereinander" and "Dateifenster_Breite". Each handler writes these settings first
' and then applies them through resizing(2) and resizingTabs(). Any switch into or out of Layout 1
' ends in restartApp() instead. Form2.Fenster.Text ("1" or "2") records the active file window and
' decides which ListView gets focus. Every handler uses On Error Resume Next, so a failing step is
' skipped and the rest still runs.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports WMPLib
Imports Accessibility
Imports System.Media
Imports IWshRuntimeLibrary

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' leaveQuickview is 1 only while MainMenu is being hidden, so code that reacts to that change
    ''' can tell this exit path apart. Fenster.Text is saved beforehand and written back afterwards,
    ''' so the active window is unchanged even if hiding the menu altered it. Focus goes back to the
    ''' matching list before Umbenennen() runs.
    ''' </summary>
    Private Sub ToolStripButton28_Click(sender As Object, e As EventArgs) Handles ToolStripButton28.Click
        On Error Resume Next
        Dim origFenster As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = origFenster
        If origFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Umbenennen()
    End Sub
    ''' <summary>
    ''' Only a left-button press acts, and the button's own caption is passed to taskselExec as the
    ''' command to run; the other taskSel buttons work the same way.
    ''' </summary>
    Private Sub taskSel0_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel0.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        taskselExec(taskSel0.Text)
    End Sub

    Private Sub taskSel1_Click(sender As Object, e As EventArgs) Handles taskSel1.Click

    End Sub

    Private Sub taskSel1_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel1.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        taskselExec(taskSel1.Text)
    End Sub

    Private Sub taskSel2_Click(sender As Object, e As EventArgs) Handles taskSel2.Click

    End Sub

    Private Sub taskSel2_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel2.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        taskselExec(taskSel2.Text)
    End Sub

    Private Sub taskSel3_Click(sender As Object, e As EventArgs) Handles taskSel3.Click

    End Sub

    Private Sub taskSel3_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel3.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        taskselExec(taskSel3.Text)
    End Sub

    ''' <summary>
    ''' Copies whatever the preview is showing. The RichTextBox gives its selection, or all of its
    ''' text when nothing is selected. The grid gives quickviewCurrCellContent and the picture box
    ''' gives its image. If more than one is visible, the later SetText/SetImage call overwrites the
    ''' clipboard.
    ''' </summary>
    Private Sub qTaskSel0_MouseDown(sender As Object, e As MouseEventArgs) Handles qTaskSel0.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim origFenster As String = Form2.Fenster.Text
        hideMenus()
        If origFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        If RichTextBox1.Visible = True Then
            If RichTextBox1.SelectionLength = 0 Then
                System.Windows.Forms.Clipboard.SetText(RichTextBox1.Text)
            Else
                System.Windows.Forms.Clipboard.SetText(RichTextBox1.SelectedText)
            End If
        End If
        If DataGridView1.Visible = True Then
            System.Windows.Forms.Clipboard.SetText(quickviewCurrCellContent)
        End If
        If PictureBox1.Visible = True Then
            System.Windows.Forms.Clipboard.SetImage(PictureBox1.Image)
        End If
        ' Because errors resume at the next line, the cursor is reset here even when a clipboard
        ' call fails.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Toggles the search box above the preview's button strip; the menus are closed and focus is
    ''' returned to the active list first.
    ''' </summary>
    Private Sub qTaskSel1_MouseDown(sender As Object, e As MouseEventArgs) Handles qTaskSel1.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If

        Dim origFenster As String = Form2.Fenster.Text
        hideMenus()
        If origFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        If suchContainer.Visible = True Then
            suchContainer.Visible = False
        Else
            ' The three offsets are summed to get qTaskSel1's position within the form, and the
            ' box is raised so its bottom sits 5 px above it. Example: Vorschau.Top 100,
            ' Panel9.Top 400, qTaskSel1.Top 10, height 60 gives 100+400+10-60-5 = 455.
            suchContainer.Top = Vorschau.Top + Panel9.Top + qTaskSel1.Top - suchContainer.Height - 5
            suchContainer.Visible = True
            TextBox1.Focus()
            ' The GotFocus handler is also called directly, so its setup runs even if the control
            ' already had focus.
            TextBox1_GotFocus(Me, e)
        End If
    End Sub
    ''' <summary>
    ''' Sets Layout 2 with a 45% preview and no second file window.
    ''' </summary>
    Public Sub Layout0ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout0ToolStripButton.Click
        On Error Resume Next
        Dim page1Size As Integer = 0
        ' The old layout is read before it is overwritten, because leaving Layout 1 cannot be done
        ' in place and needs a restart.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then page1Size = 1
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", 2)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.45)
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", 0)
        ' The stacking handler flips the setting, so calling it only when the setting is 1 always
        ' leaves the file windows side by side.
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If

        If page1Size = 1 Then restartApp() : Exit Sub
        If quickviewOn2ndScreen = 1 Then Activate2ndScreen()

        ' The preview width is a fraction of the full screen width, truncated by Fix; for example
        ' 1920 * 0.45 = 864.
        rightContainer.Width = CInt(Fix(My.Computer.Screen.Bounds.Width * 0.45))
        Line2.Visible = True
        ZweitesDateifensterToolStripMenuItem1.Checked = False
        AufgabenVorschauToolStripMenuItem.Checked = True

        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
        resizing(2)
        resizingTabs()
        ListView1.Focus()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Sets Layout 0, with no task preview and both file windows.
    ''' </summary>
    Public Sub Layout1ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout1ToolStripButton.Click
        On Error Resume Next
        Dim page1Size As Integer = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then page1Size = 1
        Dim page2disabled As Integer = 0
        ' Whether the second window was off is recorded before it is turned on, so its contents
        ' can be loaded below.
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then page2disabled = 1
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", 1)
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If
        If page1Size = 1 Then restartApp() : Exit Sub
        Line2.Visible = True
        ZweitesDateifensterToolStripMenuItem1.Checked = True
        AufgabenVorschauToolStripMenuItem.Checked = False
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
        ' Each BringToFront puts the control on top, so the menus end up above the file windows
        ' and FavMenu ends up topmost.
        MainMenu.BringToFront()
        DragDropMenu.BringToFront()
        SearchMenu.BringToFront()
        NavContainer.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()
        resizing(2)
        resizingTabs()
        ' EinlesenLokal loads into the window named by Fenster.Text, so the text is briefly set to
        ' "2" to fill the newly shown window and then set back to "1".
        If page2disabled = 1 Then Form2.Fenster.Text = "2" : EinlesenLokal() : Form2.Fenster.Text = "1"

        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Switches to Layout 1 with a 28% preview, side-by-side windows and the second window on.
    ''' </summary>
    Public Sub Layout2ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout2ToolStripButton.Click
        On Error Resume Next
        ' page1Size starts at 1, so every switch into this layout ends in restartApp() once the
        ' settings are saved.
        Dim page1Size As Integer = 1
        ' If Layout 1 is already active, nothing is changed; the jump skips straight to restoring
        ' focus.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then GoTo 10

        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", 1)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.28)
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", 1)

        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If
        If page1Size = 1 Then restartApp() : Exit Sub

        resizing(2)
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            layout1Correction()
            layout1Correction()
        End If

10:
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Sets Layout 2 with a 28% preview and both file windows; with a 1920 px screen, 1920 * 0.28 =
    ''' 537.6 is truncated to 537.
    ''' </summary>
    Public Sub Layout3ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout3ToolStripButton.Click
        On Error Resume Next
        Dim page1Size As Integer = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then page1Size = 1
        Dim page2disabled As Integer = 0
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then page2disabled = 1
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", 2)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.28)
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", 1)
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If
        If page1Size = 1 Then restartApp() : Exit Sub
        ' When the preview is shown on a second screen, it is reactivated there before the main
        ' window is resized.
        If quickviewOn2ndScreen = 1 Then Activate2ndScreen()

        rightContainer.Width = CInt(Fix(My.Computer.Screen.Bounds.Width * 0.28))
        Line2.Visible = True
        ZweitesDateifensterToolStripMenuItem1.Checked = True
        AufgabenVorschauToolStripMenuItem.Checked = True
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
        MainMenu.BringToFront()
        DragDropMenu.BringToFront()
        SearchMenu.BringToFront()
        NavContainer.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()
        resizing(2)
        resizingTabs()
        If page2disabled = 1 Then Form2.Fenster.Text = "2" : EinlesenLokal() : Form2.Fenster.Text = "1"

        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same steps as the 28% layout with a 17% preview; with a 1920 px screen, 1920 * 0.17 = 326.4
    ''' becomes 326.
    ''' </summary>
    Public Sub Layout4ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout4ToolStripButton.Click
        On Error Resume Next
        Dim page1Size As Integer = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then page1Size = 1
        Dim page2disabled As Integer = 0
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then page2disabled = 1
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", 2)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.17)
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", 1)
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If
        If page1Size = 1 Then restartApp() : Exit Sub
        If quickviewOn2ndScreen = 1 Then Activate2ndScreen()

        rightContainer.Width = CInt(Fix(My.Computer.Screen.Bounds.Width * 0.17))
        Line2.Visible = True
        ZweitesDateifensterToolStripMenuItem1.Checked = True
        AufgabenVorschauToolStripMenuItem.Checked = True
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
        MainMenu.BringToFront()
        DragDropMenu.BringToFront()
        SearchMenu.BringToFront()
        NavContainer.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()
        resizing(2)
        resizingTabs()
        If page2disabled = 1 Then Form2.Fenster.Text = "2" : EinlesenLokal() : Form2.Fenster.Text = "1"

        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Toggles the second file window, using the menu item's Checked state as the current state.
    ''' </summary>
    Private Sub ZweitesDateifensterToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ZweitesDateifensterToolStripMenuItem1.Click
        On Error Resume Next
        checkHideMenu()
        Dim resize As Integer = 0
        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "2nd", 0)
            ZweitesDateifensterToolStripMenuItem1.Checked = False
            resizing(2)
            ' Turning the second window off while in Layout 1 requests a switch to Layout 2 with a
            ' 45% preview, and a restart applies it.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then resize = 1
            ListView1.Focus()
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "2nd", 1)
            ZweitesDateifensterToolStripMenuItem1.Checked = True
            ' Setting Fenster.Text to "2" before aligning and EinlesenLokal() makes the second
            ' window active and loaded.
            Form2.Fenster.Text = "2"
            MainMenu.BringToFront()
            DragDropMenu.BringToFront()
            SearchMenu.BringToFront()
            NavContainer.BringToFront()
            ViewMenu.BringToFront()
            FavMenu.BringToFront()
            DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            If DateifensterÜbereinanderToolStripMenuItem.Checked = True Then DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            EinlesenLokal()
        End If
        ' During startup no restart is triggered, even when Layout 1 would otherwise call for one.
        If startUpCompleted = 0 Then resize = 0
        If resize = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Layout", 2)
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.45)
            restartApp()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Toggles the task preview. Turning it off first calls Quickview with an empty name for the
    ''' active window and stores Layout 0. Turning it on stores Layout 2 and shows the preview
    ''' again.
    ''' </summary>
    Private Sub AufgabenVorschauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufgabenVorschauToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Panel27.BackgroundImage = Nothing
        Dim resize As Integer = 0
        If AufgabenVorschauToolStripMenuItem.Checked = True Then
            If Form2.Fenster.Text = "2" Then
                Quickview("", 2)
            Else
                Quickview("", 1)
            End If
            ' Leaving Layout 1 needs a restart, and Line2 is hidden right away until that happens.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                resize = 1
                Line2.Visible = False
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Layout", 0)
            AufgabenVorschauToolStripMenuItem.Checked = False
            ' When the preview lives on a second screen, the form holding it is closed along with
            ' it, and lastQuickviewDn is cleared.
            If quickviewOn2ndScreen = 1 Then Form23.Close()
            lastQuickviewDn = ""
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Layout", 2)
            AufgabenVorschauToolStripMenuItem.Checked = True

            If quickviewOn2ndScreen = 1 Then
                Activate2ndScreen()
            Else
                showColorGradientAgain()
            End If
        End If
        resizing(2)
        If resize = 1 Then
            restartApp()
        Else
            ' Disabling and re-enabling Timer2 restarts its interval, so its next tick comes a
            ' full period after this change.
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Acts as a toggle: the stored setting is read first and the opposite arrangement is applied.
    ''' When stacked, Dateifenster2 docks to the bottom, Line7 and Panel5 are shown and Panel3 is
    ''' hidden. When side by side, it docks right and the panels swap back. The layout handlers rely
    ''' on this flip to force the side-by-side arrangement.
    ''' </summary>
    Private Sub DateifensterÜbereinanderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateifensterÜbereinanderToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then
            Dateifenster2.Dock = DockStyle.Right
            Line7.Visible = False
            Panel3.Visible = True
            Panel5.Visible = False
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0)
            DateifensterÜbereinanderToolStripMenuItem.Checked = False
        Else
            Dateifenster2.Dock = DockStyle.Bottom
            Line7.Visible = True
            Panel3.Visible = False
            Panel5.Visible = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 1)
            DateifensterÜbereinanderToolStripMenuItem.Checked = True
        End If
        resizing(2)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Full-screen mode is handled entirely by vollbildModus().
    ''' </summary>
    Private Sub GanzerBildschirmToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GanzerBildschirmToolStripMenuItem.Click
        On Error Resume Next
        vollbildModus()
        Exit Sub
    End Sub
End Class
