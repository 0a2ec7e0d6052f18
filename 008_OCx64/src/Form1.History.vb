' Handles toolbar, menu, mouse and timer events on the main form that act on one of two file list
' views: ListView2 when Form2.Fenster.Text is "2", and ListView1 otherwise. Two buttons take a
' single selected item and add to the selection every item in the same list that shares its
' extension or the first eight characters of its column 6. showVerlaufMenu fills up to 20 fixed
' menu items from the end of Form2.verlaufsListe, and a click on one goes through openVerlauf,
' which writes that text into the active pane's location box and calls EinlesenLokal. Several
' handlers save Form2.Fenster.Text before hiding menus and write it back afterwards, so the pane
' choice survives that step. Timers defer work: Timer29 builds execStr and enables Timer3, Timer31
' runs EinlesenLokal once, and Timer30 refits the window when the primary screen's size changes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds to the active list's selection every item whose name ends with the same extension as
    ''' the one selected item, ignoring case. Nothing changes when no item or more than one item is
    ''' selected, or when the selected name is a directory under the pane's location. Items that
    ''' were already selected stay selected.
    ''' </summary>
    Private Sub ToolStripButton36_Click(sender As Object, e As EventArgs) Handles ToolStripButton36.Click
        On Error Resume Next
        Dim type As String
        Dim Fenster As String
        Dim i As Integer
        Dim a As Integer
        Dim z As Integer
        Dim b As Integer
        ' The pane marker is read before MainMenu is hidden and written back afterwards, so the
        ' branch below tests the value from before the menu closed.
        Fenster = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = Fenster
        type = ""
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
            If (ListView2.SelectedItems.Count = 0) Then Exit Sub
            If (ListView2.SelectedItems.Count > 1) Then Exit Sub
            ' The path is built by plain concatenation with no separator inserted, so the
            ' directory test only matches when Location_b.Text already ends with one.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Scans the name from its end toward its start, so the first dot found is the last
            ' one. Example: for "archive.tar.gz" (14 characters), i = 12 is the first index where
            ' Left ends in ".", and type becomes "." & Right(name, 14 - 12) = ".gz".
            For i = Microsoft.VisualBasic.Len(ListView2.SelectedItems(0).Text) To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ListView2.SelectedItems(0).Text(), i), 1) = "." Then
                    type = "." & Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text(), Microsoft.VisualBasic.Len(ListView2.SelectedItems(0).Text) - i)
                    GoTo 10
                End If
            Next
            ' A name with no dot leaves type empty, and a trailing dot ("name.") makes Right take
            ' 0 characters and gives "." alone. Both cases restore the cursor and stop. A
            ' leading-dot name such as ".profile" yields the whole name as its type.
            If type = "" Or type = "." Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
10:
            ' Only the ending of each item's text is compared, in lower case, so "b.GZ" matches
            ' ".gz". The originally selected item matches as well.
            For a = 0 To ListView2.Items.Count - 1
                If LCase(Microsoft.VisualBasic.Right(ListView2.Items(a).Text, Microsoft.VisualBasic.Len(type))) = LCase(type) Then
                    ListView2.Items(a).Selected = True
                End If
            Next
        Else
            ' Same procedure as the ListView2 branch, run against ListView1 and Form2.Location.
            ListView1.Focus()
            If (ListView1.SelectedItems.Count = 0) Then Exit Sub
            If (ListView1.SelectedItems.Count > 1) Then Exit Sub
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Backward scan for the last dot, as in the loop over ListView2.
            For z = Microsoft.VisualBasic.Len(ListView1.SelectedItems(0).Text) To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ListView1.SelectedItems(0).Text(), z), 1) = "." Then
                    type = "." & Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text(), Microsoft.VisualBasic.Len(ListView1.SelectedItems(0).Text) - z)
                    GoTo 20
                End If
            Next
            If type = "" Or type = "." Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
20:
            For b = 0 To ListView1.Items.Count - 1
                If LCase(Microsoft.VisualBasic.Right(ListView1.Items(b).Text, Microsoft.VisualBasic.Len(type))) = LCase(type) Then
                    ListView1.Items(b).Selected = True
                End If
            Next
        End If
        ' This line is reached after both loops, and also after any error skipped by On Error
        ' Resume Next, so the wait cursor does not stay on.
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Adds to the selection every item whose column 6 text begins with the same eight characters
    ''' as the one selected item, ignoring case. Example: "abcdefghij" gives the key "abcdefgh".
    ''' Left returns shorter texts whole, so a 5-character value only matches items whose first
    ''' eight characters are exactly those five. Unlike the extension button, this has no directory
    ''' check, so a directory can serve as the anchor.
    ''' </summary>
    Private Sub ToolStripButton37_Click(sender As Object, e As EventArgs) Handles ToolStripButton37.Click
        On Error Resume Next
        Dim Type As String
        Dim Fenster As String
        Dim i As Integer
        Dim z As Integer
        Fenster = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = Fenster
        Type = ""
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
            If (ListView2.SelectedItems.Count = 0) Then Exit Sub
            If (ListView2.SelectedItems.Count > 1) Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' The key is computed once from the anchor item, and every item in the list, including
            ' the anchor, is then compared against it.
            Type = LCase(Microsoft.VisualBasic.Left(ListView2.SelectedItems(0).SubItems(6).Text, 8))
            For i = 0 To ListView2.Items.Count - 1
                If LCase(Microsoft.VisualBasic.Left(ListView2.Items(i).SubItems(6).Text, 8)) = Type Then
                    ListView2.Items(i).Selected = True
                End If
            Next
        Else
            ListView1.Focus()
            If (ListView1.SelectedItems.Count = 0) Then Exit Sub
            If (ListView1.SelectedItems.Count > 1) Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Type = LCase(Microsoft.VisualBasic.Left(ListView1.SelectedItems(0).SubItems(6).Text, 8))
            For z = 0 To ListView1.Items.Count - 1
                If LCase(Microsoft.VisualBasic.Left(ListView1.Items(z).SubItems(6).Text, 8)) = Type Then
                    ListView1.Items(z).Selected = True
                End If
            Next
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Form32.initForm runs before each ShowDialog, so every modal opening starts from whatever
    ''' initForm sets up.
    ''' </summary>
    Private Sub DateienVonUSBGerätHerunterladenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateienVonUSBGerätHerunterladenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form32.initForm()
        Form32.ShowDialog()
    End Sub
    ''' <summary>
    ''' Turning Timer29 off and on restarts its interval, so the export runs on a later tick rather
    ''' than inside the click. Repeated clicks before that tick only push it back and give a single
    ''' run.
    ''' </summary>
    Private Sub DateilisteExportierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateilisteExportierenToolStripMenuItem.Click
        On Error Resume Next
        Timer29.Enabled = False
        Timer29.Enabled = True
    End Sub

    ''' <summary>
    ''' Timer29 turns itself off first, so each enable produces exactly one run.
    ''' </summary>
    Private Sub Timer29_Tick(sender As Object, e As EventArgs) Handles Timer29.Tick
        On Error Resume Next
        Timer29.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The location is appended directly after "/export" with no space. Example: app folder
        ' C:\App and location D:\Data\ give "C:\App\OCx64-x86-Ext.exe" /exportD:\Data\ with the
        ' exe path in quotes. execStr is assigned before Timer3 is enabled.
        If Form2.Fenster.Text = "2" Then
            execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /export" & Form2.Location_b.Text
        Else
            execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /export" & Form2.Location.Text
        End If
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Acts as a toggle driven by the item's Checked state. Turning it on calls initForm, runs one
    ''' Timer1_Tick straight away so values appear before the first interval passes, then starts the
    ''' timer and shows Form33 without blocking. Turning it off removes Show_Batt and closes Form33.
    ''' DeleteSetting raises an error when the key does not exist, and On Error Resume Next carries
    ''' on to Close.
    ''' </summary>
    Private Sub BatteriestandToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BatteriestandToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If BatteriestandToolStripMenuItem.Checked = False Then
            BatteriestandToolStripMenuItem.Checked = True
            Form33.initForm()
            Form33.Timer1_Tick(Me, e)
            Form33.Timer1.Enabled = True
            Form33.Show()
        Else
            BatteriestandToolStripMenuItem.Checked = False
            DeleteSetting(AppName:="Operation Center x64 Platform", Section:="Settings", Key:="Show_Batt")
            Form33.Close()
        End If
    End Sub
    ''' <summary>
    ''' Writes the settings for a two-pane layout with a preview. The Layout value is read before it
    ''' is overwritten: if it was 1, the app restarts once the new settings are stored. Otherwise
    ''' the running window is rearranged in place. A missing key reads as the default 2, so it does
    ''' not trigger a restart.
    ''' </summary>
    Public Sub Layout5ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout5ToolStripButton.Click
        On Error Resume Next
        Dim restart As Integer
        restart = 0
        If GetSetting(AppName:="Operation Center x64 Platform", Section:="Settings", Key:="Layout", [Default]:=2) = 1 Then
            restart = 1
        End If
        Dim awsBefore As Integer

        ' awsBefore records whether the second pane was off before this handler changes anything.
        ' The block near the end uses it to fill and align that pane only when it is newly shown.
        awsBefore = 0
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then
            awsBefore = 1
        End If
        ' These values are saved before the restart check, so a restarted app starts from them.
        SaveSetting(AppName:="Operation Center x64 Platform", Section:="Settings", Key:="Layout", Setting:=2)
        SaveSetting(AppName:="Operation Center x64 Platform", Section:="Settings", Key:="Preview_Width", Setting:=0.33)
        SaveSetting(AppName:="Operation Center x64 Platform", Section:="Settings", Key:="2nd", Setting:=1)
        ' The handler is invoked only when the stored value is 0 or absent.
        If GetSetting(AppName:="Operation Center x64 Platform", Section:="Settings", Key:="Dateifenster_übereinander", [Default]:=0) = 0 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If
        If restart = 1 Then
            restartApp()
            Exit Sub
        End If
        If quickviewOn2ndScreen = 1 Then
            Activate2ndScreen()
        End If
        ' Uses the same 0.33 ratio saved as Preview_Width, applied to the full screen width: 1920
        ' * 0.33 = 633.6, and Fix gives 633.
        rightContainer.Width = CInt(Fix(My.Computer.Screen.Bounds.Width * 0.33))
        Line2.Visible = True
        ZweitesDateifensterToolStripMenuItem1.Checked = True
        AufgabenVorschauToolStripMenuItem.Checked = True
        SaveSetting(AppName:="Operation Center x64 Platform", Section:="Settings", Key:="Dateifenster_Breite", Setting:=0.5)

        ' Each BringToFront call moves a control to the top of the z-order, so the order matters:
        ' FavMenu, called last, ends up on top of all six.
        MainMenu.BringToFront()
        DragDropMenu.BringToFront()
        SearchMenu.BringToFront()
        NavContainer.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()
        resizing(2)
        ' Fenster is set to "2" so EinlesenLokal and the alignment handler both target the second
        ' pane. It is set again after EinlesenLokal so the alignment handler still sees "2", and
        ' then it is returned to "1".
        If awsBefore = 1 Then
            Form2.Fenster.Text = "2"
            EinlesenLokal()
            Form2.Fenster.Text = "2"
            DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            Form2.Fenster.Text = "1"
        End If
        ' Focus follows Fenster as it stands now, which is "1" whenever the awsBefore block above
        ' has run.
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Polls for changes in the primary screen's size only while the window is maximized or in full
    ''' screen. The signature string joins four numbers with no separator; for example, a 1920x1080
    ''' screen with a 1920x1040 working area gives "1920108019201040". The first tick only records
    ''' this baseline.
    ''' </summary>
    Private Sub Timer30_Tick(sender As Object, e As EventArgs) Handles Timer30.Tick
        On Error Resume Next
        If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked Then
            If oldScreenBounds = "" Then
                oldScreenBounds = My.Computer.Screen.Bounds.Width.ToString & My.Computer.Screen.Bounds.Height.ToString & My.Computer.Screen.WorkingArea.Width.ToString & My.Computer.Screen.WorkingArea.Height.ToString
            End If
            If oldScreenBounds <> My.Computer.Screen.Bounds.Width.ToString & My.Computer.Screen.Bounds.Height.ToString & My.Computer.Screen.WorkingArea.Width.ToString & My.Computer.Screen.WorkingArea.Height.ToString Then
                ' No_Taskbar_Cover defaults to 1, which fits the form to the working area. Any
                ' other value fits it to the full screen bounds at 0,0.
                If GetSetting(AppName:="Operation Center x64 Platform", Section:="Settings", Key:="No_Taskbar_Cover", [Default]:=1) = 1 Then
                    Me.Left = My.Computer.Screen.WorkingArea.Left
                    Me.Width = My.Computer.Screen.WorkingArea.Width
                    Me.Top = My.Computer.Screen.WorkingArea.Top
                    Me.Height = My.Computer.Screen.WorkingArea.Height
                Else
                    Me.Left = 0
                    Me.Width = My.Computer.Screen.Bounds.Width
                    Me.Top = 0
                    Me.Height = My.Computer.Screen.Bounds.Height
                End If
                ' The new signature is stored after resizing, so each change in screen size causes
                ' one resize rather than one on every tick.
                oldScreenBounds = My.Computer.Screen.Bounds.Width.ToString & My.Computer.Screen.Bounds.Height.ToString & My.Computer.Screen.WorkingArea.Width.ToString & My.Computer.Screen.WorkingArea.Height.ToString
            End If
        End If
    End Sub

    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub Dateifenster1_MouseDown(sender As Object, e As MouseEventArgs) Handles Dateifenster1.MouseDown
        On Error Resume Next
        hideMenus()
        ListView1.Focus()
    End Sub

    ''' <summary>
    ''' A navigation panel opened from the keyboard (navOpenedByKey = 1) stays open. Otherwise,
    ''' moving the mouse over the pane hides it.
    ''' </summary>
    Private Sub Dateifenster1_MouseMove(sender As Object, e As MouseEventArgs) Handles Dateifenster1.MouseMove
        On Error Resume Next
        If navOpenedByKey = 1 Then Exit Sub
        NavContainer.Visible = False
    End Sub

    Private Sub Dateifenster2_MouseDown(sender As Object, e As MouseEventArgs) Handles Dateifenster2.MouseDown
        On Error Resume Next
        hideMenus()
        ListView2.Focus()
    End Sub

    ''' <summary>
    ''' Same rule as for the first pane.
    ''' </summary>
    Private Sub Dateifenster2_MouseMove(sender As Object, e As MouseEventArgs) Handles Dateifenster2.MouseMove
        On Error Resume Next
        If navOpenedByKey = 1 Then Exit Sub
        NavContainer.Visible = False
    End Sub

    Private Sub ToolStripButton38_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton38.MouseDown
        On Error Resume Next
        ' Only the left button opens the menu; other buttons are ignored.
        If e.Button <> MouseButtons.Left Then Exit Sub
        showVerlaufMenu()
    End Sub

    ''' <summary>
    ''' Works as a toggle. If VerlaufMenu is already visible, it is hidden, focus goes back to the
    ''' active list, and the method returns. Otherwise, other menus are hidden while the pane marker
    ''' is preserved, the menu is sized to its widest entry, placed under the toolbar, filled from
    ''' the end of Form2.verlaufsListe, and shown. leaveQuickview is 1 throughout and is reset to 0
    ''' on both exit paths.
    ''' </summary>
    Public Sub showVerlaufMenu()
        On Error Resume Next
        Dim fStr As String
        Dim wi As Integer
        Dim w As Integer
        Dim i As Integer
        leaveQuickview = 1
        If VerlaufMenu.Visible = True Then
            fStr = Form2.Fenster.Text
            VerlaufMenu.Visible = False
            If fStr = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            leaveQuickview = 0
            Exit Sub
        End If
        fStr = Form2.Fenster.Text
        hideMenus()
        Form2.Fenster.Text = fStr
        w = 0
        wi = 0
        ' The measuring control takes ToolStripButton39's font, and its Width is read after each
        ' Text assignment. The result therefore depends on that control resizing to fit its text.
        Form2.verlaufWidthMeasure.Font = ToolStripButton39.Font
        ' Measures at most the last 20 entries. Example: with 35 items, indices 34 down to 15 are
        ' measured, matching the entries that the fill loop below shows.
        For i = Form2.verlaufsListe.Items.Count - 1 To 0 Step -1
            Form2.verlaufWidthMeasure.Text = Form2.verlaufsListe.Items(i).ToString
            If Form2.verlaufWidthMeasure.Width > wi Then wi = Form2.verlaufWidthMeasure.Width
            w = w + 1
            If w >= 20 Then Exit For
        Next i
        Form2.verlaufWidthMeasure.Text = ToolStripButton39.Text
        If Form2.verlaufWidthMeasure.Width > wi Then wi = Form2.verlaufWidthMeasure.Width
        ' The button's own text is measured as well, so the menu is never narrower than the
        ' button. Example: entries measuring 180 and a button text measuring 120 give a width of
        ' 190.
        VerlaufMenu.Width = wi + 10
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            ' Subtracting the menu's width from the summed toolbar offsets puts the menu's right
            ' edge at the right edge of ToolStripButton38's margin. Outside full screen,
            ' Mover_L.Width is added to that offset.
            VerlaufMenu.Left = posOrg.Left + ToolStripButton14.Width _
                                                   + ToolStripButton2.Width _
                                                   + ToolStripButton15.Width _
                                                   + ToolStripButton1.Margin.Left _
                                                   + ToolStripButton1.Width _
                                                   + ToolStripButton20.Width _
                                                   + ToolStripButton3.Width _
                                                   + ToolStripButton32.Width _
                                                   + ToolStripButton33.Width _
                                                   + ToolStripLabel1.Width _
                                                   + ToolStripTextBox1.Margin.Left _
                                                   + ToolStripTextBox1.Width _
                                                   + ToolStripTextBox1.Margin.Right _
                                                   + ToolStripButton38.Margin.Left _
                                                   + ToolStripButton38.Width _
                                                   + ToolStripButton38.Margin.Right _
                                                   - VerlaufMenu.Width
        Else
            VerlaufMenu.Left = posOrg.Left + ToolStripButton14.Width _
                                                   + ToolStripButton2.Width _
                                                   + ToolStripButton15.Width _
                                                   + ToolStripButton1.Margin.Left _
                                                   + ToolStripButton1.Width _
                                                   + ToolStripButton20.Width _
                                                   + ToolStripButton3.Width _
                                                   + ToolStripButton32.Width _
                                                   + ToolStripButton33.Width _
                                                   + ToolStripLabel1.Width _
                                                   + ToolStripTextBox1.Margin.Left _
                                                   + ToolStripTextBox1.Width _
                                                   + ToolStripTextBox1.Margin.Right _
                                                   + ToolStripButton38.Margin.Left _
                                                   + ToolStripButton38.Width _
                                                   + ToolStripButton38.Margin.Right _
                                                   + Mover_L.Width _
                                                   - VerlaufMenu.Width
        End If
        ' MenuStrip1's height is added only when Show_Menu_always is 1 and the window is not in
        ' full screen.
        If GetSetting(AppName:="Operation Center x64 Platform", Section:="Settings", Key:="Show_Menu_always", [Default]:=0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            VerlaufMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
        Else
            VerlaufMenu.Top = Header.Height + Nav.Height
        End If
        ' In full screen, this overrides both branches above and places the menu directly under
        ' Nav.
        If GanzerBildschirmToolStripMenuItem.Checked Then
            VerlaufMenu.Top = Nav.Height
        End If
        ' All 20 slots are hidden first, so a shorter list does not leave text from an earlier
        ' opening visible.
        Verlauf0.Visible = False
        Verlauf1.Visible = False
        Verlauf2.Visible = False
        Verlauf3.Visible = False
        Verlauf4.Visible = False
        Verlauf5.Visible = False
        Verlauf6.Visible = False
        Verlauf7.Visible = False
        Verlauf8.Visible = False
        Verlauf9.Visible = False
        Verlauf10.Visible = False
        Verlauf11.Visible = False
        Verlauf12.Visible = False
        Verlauf13.Visible = False
        Verlauf14.Visible = False
        Verlauf15.Visible = False
        Verlauf16.Visible = False
        Verlauf17.Visible = False
        Verlauf18.Visible = False
        Verlauf19.Visible = False
        w = 0
        ' Slot w receives item Count-1-w. Example: with 3 items, Verlauf0, Verlauf1 and Verlauf2
        ' show indices 2, 1 and 0, and Verlauf3 through Verlauf19 stay hidden.
        For i = Form2.verlaufsListe.Items.Count - 1 To 0 Step -1
            If w = 0 Then
                Verlauf0.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf0.Visible = True
            End If
            If w = 1 Then
                Verlauf1.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf1.Visible = True
            End If
            If w = 2 Then
                Verlauf2.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf2.Visible = True
            End If
            If w = 3 Then
                Verlauf3.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf3.Visible = True
            End If
            If w = 4 Then
                Verlauf4.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf4.Visible = True
            End If
            If w = 5 Then
                Verlauf5.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf5.Visible = True
            End If
            If w = 6 Then
                Verlauf6.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf6.Visible = True
            End If
            If w = 7 Then
                Verlauf7.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf7.Visible = True
            End If
            If w = 8 Then
                Verlauf8.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf8.Visible = True
            End If
            If w = 9 Then
                Verlauf9.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf9.Visible = True
            End If
            If w = 10 Then
                Verlauf10.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf10.Visible = True
            End If
            If w = 11 Then
                Verlauf11.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf11.Visible = True
            End If
            If w = 12 Then
                Verlauf12.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf12.Visible = True
            End If
            If w = 13 Then
                Verlauf13.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf13.Visible = True
            End If
            If w = 14 Then
                Verlauf14.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf14.Visible = True
            End If
            If w = 15 Then
                Verlauf15.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf15.Visible = True
            End If
            If w = 16 Then
                Verlauf16.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf16.Visible = True
            End If
            If w = 17 Then
                Verlauf17.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf17.Visible = True
            End If
            If w = 18 Then
                Verlauf18.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf18.Visible = True
            End If
            If w = 19 Then
                Verlauf19.Text = Form2.verlaufsListe.Items(i).ToString
                Verlauf19.Visible = True
            End If
            w = w + 1
            If w >= 20 Then Exit For
        Next i
        ' w is the number of slots filled. With an empty list, ToolStripButton39 is disabled and
        ' its top margin shrinks to 1; in both cases the bottom margin stays at 12.
        If w > 0 Then
            ToolStripButton39.Margin = New Padding(0, 12, 0, 12)
            ToolStripButton39.Enabled = True
        Else
            ToolStripButton39.Margin = New Padding(0, 1, 0, 12)
            ToolStripButton39.Enabled = False
        End If
        ' The menu's height is taken from ToolStrip6 minus the button's bottom margin, which is 12
        ' in both branches above.
        VerlaufMenu.Height = ToolStrip6.Height - ToolStripButton39.Margin.Bottom
        VerlaufMenu.Height = ToolStrip6.Height - ToolStripButton39.Margin.Bottom
        VerlaufMenu.Visible = True
        ' ToolStrip6 is focused last, so it holds keyboard focus when the method returns.
        If fStr = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        ToolStrip6.Focus()
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Timer31 turns itself off before reading, so each enable triggers exactly one EinlesenLokal.
    ''' </summary>
    Private Sub Timer31_Tick(sender As Object, e As EventArgs) Handles Timer31.Tick
        On Error Resume Next
        Timer31.Enabled = False
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Each slot's click handler passes that slot's current text to openVerlauf.
    ''' </summary>
    Private Sub Verlauf0_Click(sender As Object, e As EventArgs) Handles Verlauf0.Click
        On Error Resume Next
        openVerlauf(Verlauf0.Text)
    End Sub
    ''' <summary>
    ''' The chosen path p goes into whichever pane Fenster marks as active. Fenster is saved and
    ''' restored around hideMenus, so the choice made before the menu closed still applies. p is
    ''' used as given, with no existence check, and EinlesenLokal then reads from it.
    ''' </summary>
    Public Sub openVerlauf(ByVal p As String)
        On Error Resume Next
        Dim fStr As String
        fStr = Form2.Fenster.Text
        hideMenus()
        Form2.Fenster.Text = fStr
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = p
        Else
            Form2.Location.Text = p
        End If
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Clears the whole of Form2.verlaufsListe, not only the entries shown. The next
    ''' showVerlaufMenu then fills no slots and disables this button.
    ''' </summary>
    Private Sub ToolStripButton39_Click(sender As Object, e As EventArgs) Handles ToolStripButton39.Click
        On Error Resume Next
        Form2.verlaufsListe.Items.Clear()
        Dim fStr As String
        fStr = Form2.Fenster.Text
        hideMenus()
        Form2.Fenster.Text = fStr
    End Sub

    Private Sub Verlauf1_Click(sender As Object, e As EventArgs) Handles Verlauf1.Click
        On Error Resume Next
        openVerlauf(Verlauf1.Text)
    End Sub

    ''' <summary>
    ''' Verlauf10 shows the 11th entry counted from the end, index Count-11.
    ''' </summary>
    Private Sub Verlauf10_Click(sender As Object, e As EventArgs) Handles Verlauf10.Click
        On Error Resume Next
        openVerlauf(Verlauf10.Text)
    End Sub

    Private Sub Verlauf11_Click(sender As Object, e As EventArgs) Handles Verlauf11.Click
        On Error Resume Next
        openVerlauf(Verlauf11.Text)
    End Sub

    Private Sub Verlauf12_Click(sender As Object, e As EventArgs) Handles Verlauf12.Click
        On Error Resume Next
        openVerlauf(Verlauf12.Text)
    End Sub

    Private Sub Verlauf13_Click(sender As Object, e As EventArgs) Handles Verlauf13.Click
        On Error Resume Next
        openVerlauf(Verlauf13.Text)
    End Sub

    Private Sub Verlauf14_Click(sender As Object, e As EventArgs) Handles Verlauf14.Click
        On Error Resume Next
        openVerlauf(Verlauf14.Text)
    End Sub

    Private Sub Verlauf15_Click(sender As Object, e As EventArgs) Handles Verlauf15.Click
        On Error Resume Next
        openVerlauf(Verlauf15.Text)
    End Sub

    Private Sub Verlauf16_Click(sender As Object, e As EventArgs) Handles Verlauf16.Click
        On Error Resume Next
        openVerlauf(Verlauf16.Text)
    End Sub

    Private Sub Verlauf17_Click(sender As Object, e As EventArgs) Handles Verlauf17.Click
        On Error Resume Next
        openVerlauf(Verlauf17.Text)
    End Sub

    Private Sub Verlauf18_Click(sender As Object, e As EventArgs) Handles Verlauf18.Click
        On Error Resume Next
        openVerlauf(Verlauf18.Text)
    End Sub

    Private Sub Verlauf19_Click(sender As Object, e As EventArgs) Handles Verlauf19.Click
        On Error Resume Next
        openVerlauf(Verlauf19.Text)
    End Sub

    Private Sub Verlauf2_Click(sender As Object, e As EventArgs) Handles Verlauf2.Click
        On Error Resume Next
        openVerlauf(Verlauf2.Text)
    End Sub

    Private Sub Verlauf3_Click(sender As Object, e As EventArgs) Handles Verlauf3.Click
        On Error Resume Next
        openVerlauf(Verlauf3.Text)
    End Sub

    Private Sub Verlauf4_Click(sender As Object, e As EventArgs) Handles Verlauf4.Click
        On Error Resume Next
        openVerlauf(Verlauf4.Text)
    End Sub

    Private Sub Verlauf5_Click(sender As Object, e As EventArgs) Handles Verlauf5.Click
        On Error Resume Next
        openVerlauf(Verlauf5.Text)
    End Sub

    ''' <summary>
    ''' Verlauf6 holds index Count-7; with 10 items that is index 3.
    ''' </summary>
    Private Sub Verlauf6_Click(sender As Object, e As EventArgs) Handles Verlauf6.Click
        On Error Resume Next
        openVerlauf(Verlauf6.Text)
    End Sub

End Class
