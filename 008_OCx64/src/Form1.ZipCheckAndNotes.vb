' Event handlers for the main window's menus, toolbar buttons, labels and timers, plus a helper
' that hands an archive path to an external checker. Almost every handler first reads
' Form2.Fenster.Text to find the active pane: "2" means ListView2 with its folder in
' Form2.Location_b, and any other value means ListView1 with Form2.Location. Persistent options
' live in the VB registry settings under one application key, read with GetSetting defaults, so a
' missing value counts as the default. Every routine runs under On Error Resume Next, so a failing
' statement is skipped and execution continues.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub VideosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VideosToolStripMenuItem.Click
        On Error Resume Next
        Dim nc As String
        ' The Videos folder is taken as a sibling of MyDocuments, because there is no Videos entry
        ' in SpecialDirectories here.
        checkHideMenu()
        nc = FileIO.SpecialDirectories.MyDocuments
        If Strings.Right(nc, 1) = "\" Then
            'Nix
        Else
            nc = nc & "\"
        End If
        ' Starting at Len-1 skips the trailing backslash, so the loop finds the separator before
        ' the last folder. For example, "C:\Users\X\Documents\" is cut after "X\", which gives
        ' "C:\Users\X\Videos\".
        For i = Len(nc) - 1 To 1 Step -1
            If Strings.Right(Strings.Left(nc, i), 1) = "\" Then
                nc = Strings.Left(nc, i) & "Videos\"
                Exit For
            End If
        Next i
10:     If Form2.Fenster.Text = "2" Then
            ' The path goes into the active pane's location field. Later code joins that field
            ' directly with item names, so the trailing backslash is enforced.
            Form2.Location_b.Text = nc
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
                'Nix
            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Location.Text = nc
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
                'Nix
            Else
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If
        ' EinlesenLokal is called only after the location field has been set.
        EinlesenLokal()
    End Sub

    Private Sub ToolStripButton40_Click(sender As Object, e As EventArgs) Handles ToolStripButton40.Click
        On Error Resume Next
        Dim focusStr As String
        ' The active pane is recorded first, so focus can be returned to the same list after the
        ' menus are hidden and the layout is redone.
        focusStr = Form2.Fenster.Text
        leaveQuickview = 1
        hideMenus()
        ' Showing the bar deletes the setting rather than writing 1. Because reads default to 1, a
        ' missing value still means shown.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Status", 0)
            ToolStripButton40.Checked = False
            Status1.Visible = False
            Status2.Visible = False
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Show_Status")
            ToolStripButton40.Checked = True
            Status1.Visible = True
            Status2.Visible = True
        End If
        ' Layout is recomputed after the visibility change, so the other controls take up or give
        ' back the status rows.
        resizing(0)
        If focusStr = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        leaveQuickview = 0
    End Sub

    Private Sub ToolStripButton41_Click(sender As Object, e As EventArgs) Handles ToolStripButton41.Click
        On Error Resume Next
        Dim focusStr As String
        focusStr = Form2.Fenster.Text
        leaveQuickview = 1
        hideMenus()
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 0)
            ToolStripButton41.Checked = False
            ' In full-screen mode only the setting and the button state change. The key panel is
            ' left as it is.
            If GanzerBildschirmToolStripMenuItem.Checked = False Then
                Tastenbelegung.Visible = False
            End If
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Show_Keys")
            ToolStripButton41.Checked = True
            If GanzerBildschirmToolStripMenuItem.Checked = False Then
                Tastenbelegung.Visible = True
            End If
        End If
        resizing(0)
        If focusStr = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        leaveQuickview = 0
    End Sub

    Private Sub ToolStripButton42_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton42.MouseDown
        On Error Resume Next
        ' Only a left click acts. The pane chosen comes from navContainerFenster, not from the
        ' current Fenster value.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If
        ' The re-read handler runs after Fenster has been set, so it works on the pane just
        ' chosen.
        NeuEinlesenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ToolStripButton19_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton19.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If
        Details()
    End Sub

    Private Sub BewertungImMicrosoftStoreSchreibenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BewertungImMicrosoftStoreSchreibenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' A Longer_Timeout value of 9 blocks this action, and the message shown names it as
        ' internet access being disabled. Fenster-like flag lang "1" selects the English texts.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, "Rate in Microsoft Store")
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, "Im Microsoft Store bewerten")
            End If
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Feedback_Reminder is cleared before the Store page is opened.
        SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", 0)
        Shell("explorer.exe ""ms-windows-store://pdp/?productid=PRODUCT_ID_PLACEHOLDER""", vbNormalFocus)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The archive path reaches OCCmpr.exe only through the ZIP_Pfad setting, not the command line.
    ''' The setting must therefore be saved before the process starts.
    ''' </summary>
    Sub testZIP(dn As String)
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", dn)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Shell returns without waiting for the checker to finish, so the wait cursor only covers
        ' the launch.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCCmpr.exe"" /test", vbHide)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub TestenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestenToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            ' The full path is the active folder plus the first selected item's name. With nothing
            ' selected, Item(0) raises an error, the statement is skipped, and testZIP is not
            ' called.
            testZIP(Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text)
        Else
            testZIP(Form2.Location.Text & ListView1.SelectedItems.Item(0).Text)
        End If
    End Sub

    Private Sub Timer12_Tick(sender As Object, e As EventArgs) Handles Timer12.Tick
        On Error Resume Next
        ' The timer runs once per start because it switches itself off first.
        Timer12.Enabled = False
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count <> 1 Then Exit Sub
            ' The handler acts only for exactly one selection that is ".." or an existing folder.
            ' Plain files are ignored.
            If ListView2.SelectedItems.Item(0).Text = ".." Or System.IO.Directory.Exists(Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text) Then
                ListView2_DoubleClick(Me, e)
                ' Disabling and then re-enabling restarts Timer33's interval from zero.
                Timer33.Enabled = False
                Timer33.Enabled = True
            End If
        Else
            If ListView1.SelectedItems.Count <> 1 Then Exit Sub
            If ListView1.SelectedItems.Item(0).Text = ".." Or System.IO.Directory.Exists(Form2.Location.Text & ListView1.SelectedItems.Item(0).Text) Then
                ListView1_DoubleClick(Me, e)
                Timer33.Enabled = False
                Timer33.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The tick only stops the timer, so Timer33 being enabled marks a period of one interval after
    ''' a folder was opened by Timer12.
    ''' </summary>
    Private Sub Timer33_Tick(sender As Object, e As EventArgs) Handles Timer33.Tick
        On Error Resume Next
        Timer33.Enabled = False
    End Sub

    Private Sub Label11_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label11.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        hideMenus()
        Dim antw As Object
        If Form2.lang.Text = "1" Then antw = MsgBox("Are you sure that you want to disable the preview size limit? Loading the preview can lead to long waiting times for particularly large files.", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), "Preview") Else antw = MsgBox("Möchten Sie die Größenbeschränkung für die Vorschau wirklich aufheben? Das Laden der Vorschau kann bei besonders großen Dateien zu langen Wartezeiten führen.", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), "Vorschau")
        ' A YesNo box returns only Yes or No, so anything other than No goes on to lift the limit.
        If antw = MsgBoxResult.No Then Exit Sub
        If Form2.lang.Text = "1" Then
            MsgBox("You can reactivate the size limit at any time under ""Extras - Options"".", MsgBoxStyle.Information, "Preview")
        Else
            MsgBox("Unter ""Extras - Optionen"" können Sie die Größenbeschränkung jederzeit wieder aktivieren.", MsgBoxStyle.Information, "Vorschau")
        End If
        ' The limit is removed both in the stored setting and in the in-memory value that is in
        ' use now.
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 0)
        quickviewPreviewLimit = 0
        Dim tempStr As String
        tempStr = lastQuickviewDn
        ' Colon and question mark cannot appear in a Windows path, so lastQuickviewDn no longer
        ' equals the name passed to Quickview just below.
        lastQuickviewDn = ":/?"
        Quickview(tempStr, 0)
    End Sub

    Private Sub Label9_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label9.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        hideMenus()
        ' Unlike Label11, this changes only the in-memory limit and saves nothing, so the choice
        ' lasts until the value is set again.
        quickviewPreviewLimit = 2
        Dim tempStr As String
        tempStr = lastQuickviewDn
        lastQuickviewDn = ":/?"
        Quickview(tempStr, 0)
    End Sub

    Private Sub taskSel5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles taskSel5.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ' The label's own text is what gets passed to taskselExec.
        taskselExec(taskSel5.Text)
    End Sub

    Private Sub VereinfachteAuswahlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VereinfachteAuswahlToolStripMenuItem.Click
        On Error Resume Next
        Dim j As Integer
        ' The list is rebuilt from scratch each time. Each item of the active pane is added in
        ' list order, with its check mark copied from its selection state.
        Form63.CheckedListBox1.Items.Clear()
        If Form2.Fenster.Text = "2" Then
            For i = 0 To ListView2.Items.Count - 1
                If ListView2.Items.Item(i).Selected Then
                    Form63.CheckedListBox1.Items.Add(ListView2.Items.Item(i).Text, True)
                Else
                    Form63.CheckedListBox1.Items.Add(ListView2.Items.Item(i).Text, False)
                End If
            Next i
        Else
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(i).Selected Then
                    Form63.CheckedListBox1.Items.Add(ListView1.Items.Item(i).Text, True)
                Else
                    Form63.CheckedListBox1.Items.Add(ListView1.Items.Item(i).Text, False)
                End If
            Next i
        End If
        j = 0
        ' When the bookmarks panel is shown, its width is added so the dialog is centred over the
        ' list and not over the whole window.
        If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then j = leftContainer.Width
        If Form2.Fenster.Text = "2" Then
            If DateifensterÜbereinanderToolStripMenuItem.Checked = True Then
                ' With stacked panes, both lists share ListView1's horizontal span, so the dialog
                ' is centred over ListView1 even for pane 2.
                Form63.Left = j + Me.Left + Fix(ListView1.Width / 2) - (Form63.Width / 2)
                Form63.Top = Me.Top + Fix((Me.Height / 2) - (Form63.Height / 2))
            ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 And AufgabenVorschauToolStripMenuItem.Checked = True Then
                ' In layout 1 with task preview, rightContainer's width is added and the right
                ' edge is clamped to the working area. The other branches clamp the left edge
                ' instead.
                Form63.Left = j + Me.Left + ListView1.Width + ListView2.Left + Fix(ListView2.Width / 2) - (Form63.Width / 2) + rightContainer.Width
                If Form63.Left + Form63.Width > My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width Then Form63.Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Form63.Width
                Form63.Top = Me.Top + Fix((Me.Height / 2) - (Form63.Height / 2))
            Else
                Form63.Left = j + Me.Left + ListView1.Width + ListView2.Left + Fix(ListView2.Width / 2) - (Form63.Width / 2)
                If Form63.Left < My.Computer.Screen.WorkingArea.Left Then Form63.Left = My.Computer.Screen.WorkingArea.Left
                Form63.Top = Me.Top + Fix((Me.Height / 2) - (Form63.Height / 2))
            End If
        Else
            ' As an example, Me.Left 100, j 0, ListView1.Width 800 and Form63.Width 300 give 100 +
            ' 400 - 150 = 350. Form63.Width / 2 is not truncated, so an odd width is rounded when
            ' the value is stored.
            Form63.Left = j + Me.Left + Fix(ListView1.Width / 2) - (Form63.Width / 2)
            If Form63.Left < My.Computer.Screen.WorkingArea.Left Then Form63.Left = My.Computer.Screen.WorkingArea.Left
            Form63.Top = Me.Top + Fix((Me.Height / 2) - (Form63.Height / 2))
        End If
        ' initForm runs before the modal ShowDialog, and this handler resumes only after the
        ' dialog is closed.
        Form63.initForm()
        Form63.ShowDialog()
    End Sub

    Private Sub SicherentfernenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SicherentfernenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        checkHideMenu()
        ' This is the Windows Safely Remove Hardware dialog. The command is only stored in execStr
        ' and Timer3 is enabled; nothing here launches it or restores the cursor.
        execStr = "RUNDLL32.EXE Shell32,Control_RunDLL hotplug.dll"
        Timer3.Enabled = True
    End Sub

    Private Sub NotizzettelToDosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotizzettelToDosToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        checkHideMenu()
        ' The executable path is quoted so that an install folder containing spaces stays one
        ' argument.
        execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /notizzettel"
        Timer3.Enabled = True
    End Sub

    Private Sub StatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusToolStripMenuItem.Click
        On Error Resume Next
        ' This does the same toggle as ToolStripButton40, but it writes 1 explicitly. It also
        ' syncs both the menu check and the toolbar button, and it leaves focus and leaveQuickview
        ' alone.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Status", 0)
            StatusToolStripMenuItem.Checked = False
            ToolStripButton40.Checked = False
            Status1.Visible = False
            Status2.Visible = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1)
            StatusToolStripMenuItem.Checked = True
            ToolStripButton40.Checked = True
            Status1.Visible = True
            Status2.Visible = True
        End If
        resizing(0)
    End Sub

    Private Sub TastenbelegungToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TastenbelegungToolStripMenuItem1.Click
        On Error Resume Next
        ' This mirrors ToolStripButton41, with the same full-screen rule for the key panel.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 0)
            TastenbelegungToolStripMenuItem1.Checked = False
            If GanzerBildschirmToolStripMenuItem.Checked = False Then
                Tastenbelegung.Visible = False
            End If
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1)
            TastenbelegungToolStripMenuItem1.Checked = True
            If GanzerBildschirmToolStripMenuItem.Checked = False Then
                Tastenbelegung.Visible = True
            End If
        End If
        resizing(0)
    End Sub

    Private Sub ContextMenuStrip10_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip10.Opening
        On Error Resume Next
        ' Both checks are cleared and then re-derived from the settings on every opening. With
        ' default 1, a deleted setting shows as checked.
        StatusToolStripMenuItem.Checked = False
        TastenbelegungToolStripMenuItem1.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then StatusToolStripMenuItem.Checked = True
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then TastenbelegungToolStripMenuItem1.Checked = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If Taste = 1 Then
            ' Bounds are saved only in the normal, non-maximized, non-full-screen state, so a
            ' maximized or full-screen size never replaces the remembered window size.
            If Me.WindowState = FormWindowState.Normal And isMaximized = 0 And GanzerBildschirmToolStripMenuItem.Checked = False Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Me.Left)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Me.Top)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Me.Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Me.Height)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)
            End If
            ' The window is minimized even when the bounds were not saved.
            Me.WindowState = FormWindowState.Minimized
        ElseIf DragDropMenu.Visible = True Then
            closeDropDownMenu()
        Else
            hideMenus()
        End If
    End Sub

    Private Sub EinfacheListeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinfacheListeToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
            ' The active pane stays as it is. The line only refocuses its list and rewrites the
            ' same Fenster value before the view mode is changed.
            Form2.Fenster.Text = "2"
        Else
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        End If
        Liste()
    End Sub

    Private Sub DetaillierteListeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetaillierteListeToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' This follows the same refocus pattern as EinfacheListe before Details is called.
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        Else
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        End If
        Details()
    End Sub

    Private Sub Timer34_Tick(sender As System.Object, e As System.EventArgs) Handles Timer34.Tick
        On Error Resume Next
        ' The timer runs once per start.
        Timer34.Enabled = False
        ' The stored value is width x height, but it is compared against height x width, so it
        ' matches only when the two dimensions have swapped places. For example, a stored
        ' "1920x1080" matches after rotation to 1080 wide by 1920 high, oldRes becomes "1080x1920"
        ' and the layout is redone. Other resolution changes do nothing.
        If oldRes = My.Computer.Screen.Bounds.Height.ToString + "x" + My.Computer.Screen.Bounds.Width.ToString Then
            oldRes = My.Computer.Screen.Bounds.Width.ToString + "x" + My.Computer.Screen.Bounds.Height.ToString
            resizing(1)
            Me.Refresh()
        End If
    End Sub

    Private Sub WeiterempfehlenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WeiterempfehlenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        checkHideMenu()
        ' A mailto URI is opened through explorer, so the default mail program starts with a
        ' subject and body in the language chosen by lang.
        If Form2.lang.Text = "1" Then Shell("explorer.exe ""mailto:?subject=Recommendation&body=Hello, I recommend the file manager 'Operation Center': https://www.filetools-vendor.example/operationcenter/en.php""", vbNormalFocus) Else Shell("explorer.exe ""mailto:?subject=Empfehlung&body=Hallo, ich empfehle den Dateimanager 'Operation Center': https://www.filetools-vendor.example/operationcenter/""", vbNormalFocus)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub ToolStripButton14_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton14.MouseEnter
        On Error Resume Next
        ' The hover colour change applies only on Windows 11 and only while Form64.isOn.Text is
        ' "0". The leading space makes any match position at least 2.
        If InStr(" " + My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            ' An unset Design setting counts as "Dunkelgrau". For the three listed designs the
            ' text turns black while the pointer is over the button.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then ToolStripButton14.ForeColor = Color.Black
        End If
    End Sub

    Private Sub ToolStripButton14_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton14.MouseLeave
        On Error Resume Next
        If InStr(" " + My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then
            ' On leave, the same designs get white text back, which undoes the MouseEnter change.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then ToolStripButton14.ForeColor = Color.White
        End If
    End Sub

End Class
