' Opens saved bookmarks, lets the user drag the divider between the two file panes, handles the
' minimize, close and full-screen title buttons, and switches between two tabs of the first pane.
' Across the file, Form2.Fenster.Text marks the active pane: "2" means ListView2 with
' Form2.Location_b, and anything else means ListView1 with Form2.Location. Each Fav menu item
' passes its own Text to openFav. openFav reads the matching .Bookmark file from Form2.WorkDir,
' checks it, and then routes the target by its kind. The tab code stores each pane's folder,
' selection and focused item in two form-level slots and restores them by item name after
' EinlesenLokal has listed the folder again.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub openFav(ByVal dn As String)
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' The bookmark file holds two lines, the target and then the stored checksum. File number
        ' 1 is used and closed again before any branch can exit.
        FileOpen(1, Form2.WorkDir.Text & dn & ".Bookmark", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Dim Item As String
        Item = LineInput(1)

        Dim PrüfSumme2 As Integer, PrüfSumme, Daten As String
        PrüfSumme = LineInput(1)
        FileClose(1)

        ' The checksum input joins fixed text with the target, its first 11 characters and the
        ' bookmark name. A changed target or a renamed bookmark file therefore gives a different
        ' sum.
        Daten = "000080300000005760000932j" & Item & Strings.Left(Item, 11) & "604339000" & dn & "0400021700800"
        ' The sum starts at 12 and adds the character code of each character of Daten in turn. For
        ' the text "AB", the sum would be 12 + 65 + 66 = 143.
        PrüfSumme2 = 12
        Dim Anzahl As Integer
        For Anzahl = 1 To Len(Daten)
            PrüfSumme2 = PrüfSumme2 + Asc(Strings.Right(Strings.Left(Daten, Anzahl), 1))
        Next Anzahl
        ' The comparison is done as text, with the computed Integer against the second line as
        ' read. Any mismatch, including a missing second line, stops here with the
        ' damaged-bookmark message.
        If PrüfSumme2.ToString = PrüfSumme Then
        Else
            Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This Bookmark is damaged or it was tried to be manipulated. Please delete it and create it again.", vbCritical, "Bookmarks")
            Else
                MsgBox("Dieses Lesezeichen ist beschädigt oder es wurde zu manipulieren versucht. Bitte löschen Sie es und erstellen Sie es neu.", vbCritical, "Lesezeichen")
            End If
            Exit Sub
        End If

        If LCase(Strings.Left(Item, 6)) = "ftp://" Then

            ' The running-client check happens only when no external FTP program is configured. If
            ' a jalmetec process already exists, the jump to label 20 skips the launch but still
            ' hides the menu and resets the cursor.
            If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP") = "" Then
                Dim prüf As Integer = 0
                Dim pp As Process
                For Each pp In Process.GetProcesses
                    If LCase(pp.ProcessName) = "jalmetec" Then
                        prüf = 1
                        Exit For
                    End If
                Next
                If prüf = 1 Then
                    Cursor = Cursors.Arrow
                    If Form2.lang.Text = "1" Then
                        MsgBox("The FTP client is already running. Connect to this server there.", MsgBoxStyle.Information, "Bookmarks")
                    Else
                        MsgBox("Der FTP-Klient wird bereits ausgeführt. Verbinden Sie sich dort mit diesem Server.", MsgBoxStyle.Information, "Lesezeichen")
                    End If
                    GoTo 20
                End If
            End If


            ' A configured FTP program that exists on disk is started without the bookmark target,
            ' and the method returns early. In that case FavMenu stays visible. An empty setting
            ' fails FileExists and falls through to the bundled client.
            If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP")) Then
                Shell(Chr(34) & GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP") & Chr(34), vbNormalFocus)
                Cursor = Cursors.Arrow
                Exit Sub
            End If

            ' The active pane's current folder is saved as LastDirectory_FTP before the bundled
            ' JALMETEC.exe is started with the target as its argument.
            If Form2.Fenster.Text = "2" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location_b.Text)
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location.Text)
            End If
            Shell(Chr(34) & My.Application.Info.DirectoryPath & "\JALMETEC.exe" & Chr(34) & " " & Item, vbNormalFocus)
        End If

        If LCase(Strings.Left(Item, 7)) = "http://" Or LCase(Strings.Left(Item, 8)) = "https://" Or LCase(Strings.Left(Item, 4)) = "tel:" Then
            Shell("explorer " & Chr(34) & Replace(Item, Chr(34), "") & Chr(34), vbNormalFocus)

        Else

            If LCase(Strings.Left(Item, 6)) = "ftp://" Then
            ElseIf FileIO.FileSystem.DirectoryExists(Item) Then


                ' Folder paths are stored with a trailing backslash. The list code elsewhere in
                ' this form joins Location with an item name directly.
                If Strings.Right(Item, 1) = "\" Then
                Else
                    Item = Item + "\"
                End If


                ' The folder opens in whichever pane is active, and EinlesenLokal then lists it.
                If Form2.Fenster.Text = "2" Then
                    Form2.Location_b.Text = Item
                Else
                    Form2.Location.Text = Item
                End If

                EinlesenLokal()


            ElseIf FileIO.FileSystem.FileExists(Item) Then

                Shell("explorer " & Chr(34) & Replace(Item, Chr(34), "") & Chr(34), vbNormalFocus)

            Else
                ' The target is no longer a folder or a file. The user may delete the bookmark,
                ' after which EinlesenFavoriten runs again so the menu no longer offers it.
                Dim Antwort
                If Form2.lang.Text = "1" Then
                    Antwort = MsgBox("The object this bookmark refers to does not exist anymore. Do you want to remove the bookmark?", MsgBoxStyle.Question Xor MsgBoxStyle.YesNo, "Bookmarks")
                Else
                    Antwort = MsgBox("Das Objekt, auf welches das Lesezeichen verweist, existiert nicht mehr. Möchten Sie das Lesezeichen entfernen?", MsgBoxStyle.Question Xor MsgBoxStyle.YesNo, "Lesezeichen")
                End If
                If Antwort = vbYes Then

                    ' The attributes are reset before DeleteFile is called, so that a read-only or
                    ' hidden flag on the bookmark file does not get in the way of the delete.
                    IO.File.SetAttributes(Form2.WorkDir.Text & dn & ".Bookmark", CType(0, IO.FileAttributes))
                    My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & dn & ".Bookmark")

                    EinlesenFavoriten()

                End If
            End If
        End If
20:
        ' Every path that reaches this label, including the GoTo taken when the FTP client is
        ' already running, closes the bookmark menu and restores the arrow cursor.
        FavMenu.Visible = False
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Fav1_Click(sender As Object, e As EventArgs) Handles Fav1.Click
        On Error Resume Next
        ' The menu item's caption is the bookmark name, and openFav appends ".Bookmark" to it. The
        ' other Fav handlers below follow the same pattern.
        openFav(Fav1.Text)
    End Sub

    Private Sub Fav10_Click(sender As Object, e As EventArgs) Handles Fav10.Click
        On Error Resume Next
        openFav(Fav10.Text)
    End Sub

    Private Sub Fav11_Click(sender As Object, e As EventArgs) Handles Fav11.Click
        On Error Resume Next
        openFav(Fav11.Text)
    End Sub

    Private Sub Fav12_Click(sender As Object, e As EventArgs) Handles Fav12.Click
        On Error Resume Next
        openFav(Fav12.Text)
    End Sub

    Private Sub Fav13_Click(sender As Object, e As EventArgs) Handles Fav13.Click
        On Error Resume Next
        openFav(Fav13.Text)
    End Sub

    Private Sub Fav14_Click(sender As Object, e As EventArgs) Handles Fav14.Click
        On Error Resume Next
        openFav(Fav14.Text)
    End Sub

    Private Sub Fav15_Click(sender As Object, e As EventArgs) Handles Fav15.Click
        On Error Resume Next
        openFav(Fav15.Text)
    End Sub

    Private Sub Fav16_Click(sender As Object, e As EventArgs) Handles Fav16.Click
        On Error Resume Next
        openFav(Fav16.Text)
    End Sub

    Private Sub Fav17_Click(sender As Object, e As EventArgs) Handles Fav17.Click
        On Error Resume Next
        openFav(Fav17.Text)
    End Sub

    Private Sub Fav18_Click(sender As Object, e As EventArgs) Handles Fav18.Click
        On Error Resume Next
        openFav(Fav18.Text)
    End Sub

    Private Sub Fav19_Click(sender As Object, e As EventArgs) Handles Fav19.Click
        On Error Resume Next
        openFav(Fav19.Text)
    End Sub

    Private Sub Fav2_Click(sender As Object, e As EventArgs) Handles Fav2.Click
        On Error Resume Next
        openFav(Fav2.Text)
    End Sub

    Private Sub Fav3_Click(sender As Object, e As EventArgs) Handles Fav3.Click
        On Error Resume Next
        openFav(Fav3.Text)
    End Sub

    Private Sub Fav4_Click(sender As Object, e As EventArgs) Handles Fav4.Click
        On Error Resume Next
        openFav(Fav4.Text)
    End Sub

    Private Sub Fav5_Click(sender As Object, e As EventArgs) Handles Fav5.Click
        On Error Resume Next
        openFav(Fav5.Text)
    End Sub

    Private Sub Fav6_Click(sender As Object, e As EventArgs) Handles Fav6.Click
        On Error Resume Next
        openFav(Fav6.Text)
    End Sub

    Private Sub Fav7_Click(sender As Object, e As EventArgs) Handles Fav7.Click
        On Error Resume Next
        openFav(Fav7.Text)
    End Sub

    Private Sub Fav8_Click(sender As Object, e As EventArgs) Handles Fav8.Click
        On Error Resume Next
        openFav(Fav8.Text)
    End Sub

    Private Sub Fav9_Click(sender As Object, e As EventArgs) Handles Fav9.Click
        On Error Resume Next
        openFav(Fav9.Text)
    End Sub

    Private Sub LesezeichenVerwaltenToolStripButton_Click(sender As Object, e As EventArgs) Handles LesezeichenVerwaltenToolStripButton.Click
        On Error Resume Next
        ' The active pane marker is copied before the menu is hidden and written back afterwards.
        ' The same pane then gets focus again before the management dialog opens.
        Dim netSender2 As String = Form2.Fenster.Text
        FavMenu.Visible = False
        Form2.Fenster.Text = netSender2
        If netSender2 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form27.initForm()
        Form27.ShowDialog()
        ' Form27 is shown modally, so the favorites are read again only after the dialog has
        ' closed and any changes made in it have been saved.
        EinlesenFavoriten()
    End Sub

    Private Sub PictureBox6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        ' The window position and size are stored only while the form is in a normal,
        ' non-maximized, non-full-screen state. This keeps a full-screen or maximized size from
        ' being saved as the normal bounds.
        If WindowState = FormWindowState.Normal And isMaximized = 0 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Left)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Top)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Height)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)
        End If
        ' The battery window and Form52 are hidden together with the main window when it is
        ' minimized.
        If BatteriestandToolStripMenuItem.Checked Then
            Form33.Hide()
        End If
        If offerOpen = 1 Then
            Form52.Hide()
        End If
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub PictureBox4_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox4.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Ende()
    End Sub

    Private Sub PictureBox7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        ' The full-screen button reuses the menu item's click handler, passing this form as the
        ' sender.
        GanzerBildschirmToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ToolStripButton3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton3.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        ' Focus goes back to the active pane before Löschen runs, so that pane is the focused one
        ' when the delete starts.
        Dim netSender2 As String = Form2.Fenster.Text
        hideMenus()
        If netSender2 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Löschen()


    End Sub

    Private Sub ListView1_MouseUp(sender As Object, e As MouseEventArgs) Handles ListView1.MouseUp
        On Error Resume Next
        ' A click that leaves nothing selected in the first list clears the quick view.
        If ListView1.SelectedItems.Count = 0 Then Quickview("", 1)
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next
        ' Timer9 is restarted on each selection change, because turning it off and on resets its
        ' countdown. It fires only after the selection has stayed the same for one interval.
        ' Key-driven scrolling skips the existence checks and goes straight to the restart.
        Timer37.Enabled = False
        Dim nschauen As Integer = 0
        If scrollViaKeys = 1 Then GoTo 10
        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then
            nschauen = 1
        End If
        If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then
            nschauen = 1
        End If
        If ListView1.SelectedItems(0).Text = ".." Then
            nschauen = 1
        End If
        ' The selected name is neither "..", nor a folder, nor a file under Location. The folder
        ' is listed again, and the timer is not restarted.
        If nschauen = 0 Then
            EinlesenLokal()
            Exit Sub
        End If
10:
        Timer9.Enabled = False
        Timer9.Enabled = True
    End Sub

    Private Sub Panel5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel5.MouseDown
        On Error Resume Next
        Dim netSender2 As String = Form2.Fenster.Text
        hideMenus()
        If netSender2 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        ' A left press records its Y position in the oldX field, the same field Panel3 uses for X.
        ' The following drag measures its distance from this value.
        If e.Button = MouseButtons.Left Then oldX = e.Y
    End Sub

    Private Sub Panel5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel5.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Dragging up makes oldX - e.Y positive, which grows the second pane. For a press at
            ' Y=10 and a move to Y=4, Dateifenster2 gains 6 pixels, unless the first pane's height
            ' minus 6 would drop below zero.
            If Dateifenster1.Height - (oldX - e.Y) < 0 Then Exit Sub
            Dateifenster2.Height = Dateifenster2.Height + (oldX - e.Y)
        End If
    End Sub

    Private Sub Panel5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel5.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Dim p As Double
            Dim nges As Integer
            nges = Dateifenster1.Height + Dateifenster2.Height
            ' The stored value is the second pane's share of the combined height. With heights of
            ' 300 and 100 it is 100 / 400 = 0.25. It goes to the same Dateifenster_Breite key that
            ' Panel3 writes.
            p = Dateifenster2.Height / nges
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", p)
        End If
    End Sub

    Private Sub Panel3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseDown
        On Error Resume Next
        Dim netSender3 As String = Form2.Fenster.Text
        hideMenus()
        If netSender3 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        ' Here oldX takes the X position, and Panel3_MouseMove measures its horizontal drag from
        ' it.
        If e.Button = MouseButtons.Left Then oldX = e.X
    End Sub

    Private Sub Panel3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' The divider between the panes: the horizontal distance since the press is added to
            ' the second pane, as long as the first keeps a width.
            If Dateifenster1.Width - (oldX - e.X) < 0 Then Exit Sub
            Dateifenster2.Width = Dateifenster2.Width + (oldX - e.X)
        End If
    End Sub

    Private Sub Panel3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' The second pane's share of both widths, as Panel5 stores its share of the heights.
            Dim p As Double = Dateifenster2.Width / (Dateifenster1.Width + Dateifenster2.Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", p)
        End If
    End Sub

    ''' <summary>
    ''' Slot 0 is the state of tab "Tab 1" and slot 1 is the state of the second tab. Each slot
    ''' holds the folder, the focused item's name and the names of the selected items.
    ''' </summary>
    Sub tab1Save(ByVal idx)
        On Error Resume Next
        If idx = 0 Then
            tab1_location0 = Form2.Location.Text
            tab1_index = ListView1.FocusedItem.Text
            Dim ii2 As Integer
            ' Entries 0 to 30000 are blanked first, so that names left over from an earlier,
            ' larger selection cannot be selected again on load.
            For ii2 = 0 To 30000
                tab1_contents0(ii2) = ""
            Next
            Dim ii As Integer
            For ii = 0 To ListView1.SelectedItems.Count - 1
                tab1_contents0(ii) = ListView1.SelectedItems(ii).Text
            Next
            ' The stored value is the last used index, not the count. Three selected items give 2,
            ' and an empty selection gives -1, which makes the restore loop in tab1Load run zero
            ' times.
            tab1_max0 = ListView1.SelectedItems.Count - 1
        End If
        If idx = 1 Then
            tab1_location = Form2.Location.Text
            tab1_indexb = ListView1.FocusedItem.Text
            Dim ii2 As Integer
            For ii2 = 0 To 30000
                tab1_contents(ii2) = ""
            Next
            Dim ii As Integer
            For ii = 0 To ListView1.SelectedItems.Count - 1
                tab1_contents(ii) = ListView1.SelectedItems(ii).Text
            Next
            tab1_max = ListView1.SelectedItems.Count - 1
        End If
    End Sub

    Sub tab1Load(ByVal idx)
        On Error Resume Next
        ' Fenster is set to "1" before anything else, so that the rest of this form treats the
        ' first pane as active while its folder is listed again.
        Form2.Fenster.Text = "1"
        If idx = 0 Then
            Form2.Location.Text = tab1_location0
            EinlesenLokal()
            Dim ii As Integer
            ' Selection is restored by name against the freshly listed items. Each item is
            ' compared with every saved name, and a name that no longer exists is simply not
            ' selected.
            For ii = 0 To ListView1.Items.Count - 1
                Dim ll As Integer
                For ll = 0 To tab1_max0
                    If ListView1.Items(ii).Text = tab1_contents0(ll) Then
                        ListView1.Items(ii).Selected = True
                    End If
                Next
            Next
            ' The focus goes back to the item whose name matches the saved focused name. If
            ' several items share that name, the last one wins.
            Dim ii2 As Integer
            For ii2 = 0 To ListView1.Items.Count - 1
                If ListView1.Items(ii2).Text = tab1_index Then
                    ListView1.FocusedItem = ListView1.Items(ii2)
                End If
            Next
        End If
        If idx = 1 Then
            Form2.Location.Text = tab1_location
            EinlesenLokal()
            Dim ii As Integer
            For ii = 0 To ListView1.Items.Count - 1
                Dim ll As Integer
                For ll = 0 To tab1_max
                    If ListView1.Items(ii).Text = tab1_contents(ll) Then
                        ListView1.Items(ii).Selected = True
                    End If
                Next
            Next
            Dim ii2 As Integer
            For ii2 = 0 To ListView1.Items.Count - 1
                If ListView1.Items(ii2).Text = tab1_indexb Then
                    ListView1.FocusedItem = ListView1.Items(ii2)
                End If
            Next
        End If
    End Sub
    
    ''' <summary>
    ''' This mirrors tab1Save for the second pane, using Location_b and ListView2, with the same two
    ''' slots and the same clearing of entries 0 to 30000.
    ''' </summary>
    Sub tab2Save(ByVal idx)
        On Error Resume Next
        If idx = 0 Then
            tab2_location0 = Form2.Location_b.Text
            tab2_index = ListView2.FocusedItem.Text
            Dim ii2 As Integer
            For ii2 = 0 To 30000
                tab2_contents0(ii2) = ""
            Next
            Dim ii As Integer
            For ii = 0 To ListView2.SelectedItems.Count - 1
                tab2_contents0(ii) = ListView2.SelectedItems(ii).Text
            Next
            ' The value is -1 when nothing is selected, so tab2Load then selects nothing.
            tab2_max0 = ListView2.SelectedItems.Count - 1
        End If
        If idx = 1 Then
            tab2_location = Form2.Location_b.Text
            tab2_indexb = ListView2.FocusedItem.Text
            Dim ii2 As Integer
            For ii2 = 0 To 30000
                tab2_contents(ii2) = ""
            Next
            Dim ii As Integer
            For ii = 0 To ListView2.SelectedItems.Count - 1
                tab2_contents(ii) = ListView2.SelectedItems(ii).Text
            Next
            tab2_max = ListView2.SelectedItems.Count - 1
        End If
    End Sub

    Sub tab2Load(ByVal idx)
        On Error Resume Next
        ' Fenster is set to "2", so the second pane is the active one while Location_b is listed
        ' again and its selection is restored by name.
        Form2.Fenster.Text = "2"
        If idx = 0 Then
            Form2.Location_b.Text = tab2_location0
            EinlesenLokal()
            Dim ii As Integer
            For ii = 0 To ListView2.Items.Count - 1
                Dim ll As Integer
                For ll = 0 To tab2_max0
                    If ListView2.Items(ii).Text = tab2_contents0(ll) Then
                        ListView2.Items(ii).Selected = True
                    End If
                Next
            Next
            Dim ii2 As Integer
            For ii2 = 0 To ListView2.Items.Count - 1
                If ListView2.Items(ii2).Text = tab2_index Then
                    ListView2.FocusedItem = ListView2.Items(ii2)
                End If
            Next
        End If
        If idx = 1 Then
            Form2.Location_b.Text = tab2_location
            EinlesenLokal()
            Dim ii As Integer
            For ii = 0 To ListView2.Items.Count - 1
                Dim ll As Integer
                For ll = 0 To tab2_max
                    If ListView2.Items(ii).Text = tab2_contents(ll) Then
                        ListView2.Items(ii).Selected = True
                    End If
                Next
            Next
            Dim ii2 As Integer
            For ii2 = 0 To ListView2.Items.Count - 1
                If ListView2.Items(ii2).Text = tab2_indexb Then
                    ListView2.FocusedItem = ListView2.Items(ii2)
                End If
            Next
        End If
    End Sub

    Private Sub Tab1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tab1.MouseDown
        On Error Resume Next
        ' The flag is set for every mouse button before the button check, while only a left press
        ' goes on to switch tabs.
        tab1_tab2close = 1
        If Not e.Button = MouseButtons.Left Then Exit Sub
        tab1click()
    End Sub

    Sub tab1click()
        On Error Resume Next
        ' tab1_tab holds the tab currently displayed in the first pane: 1 for Tab1 and 2 for
        ' Tab1b. Clicking the tab already displayed only activates and focuses the pane.
        If tab1_tab = 1 Then
            hideMenus()
            Form2.Fenster.Text = "1"
            ListView1.Focus()
            Exit Sub
        End If

        ' c2 marks the displayed tab and c1 the other one. Both start from Form2's colour samples
        ' and are replaced below according to the Design setting. That setting defaults to
        ' "Dunkelgrau" when none is stored, and "Schwarz", for example, sets both colours.
        Dim c1 As Color = Form2.backCol2.BackColor
        Dim c2 As Color = Form2.backCol3.BackColor

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
            c2 = Color.FromArgb(68, 70, 73)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            c1 = Color.FromArgb(24, 24, 24)
            c2 = Color.FromArgb(48, 48, 48)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            c1 = Color.FromArgb(110, 125, 173)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Then
            c1 = Color.FromArgb(237, 231, 225)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            c1 = Color.FromArgb(237, 231, 225)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            c1 = Color.FromArgb(244, 244, 244)
        End If

        ' The first click on "Tab +" copies the current state into both slots, shows Tab1b and
        ' renames this tab to "Tab 1". The pane stays as it is, and Tab1b is marked as the
        ' displayed tab.
        If Tab1.Text = "Tab +" Then
            tab1Save(0)
            tab1Save(1)
            Tab1b.Top = Tab1.Top
            Tab1b.Visible = True
            Tab1.Text = "Tab 1"

            resizingTabs()

            Tab1.BackColor = c1
            Tab1b.BackColor = c2
            hideMenus()
            Form2.Fenster.Text = "1"
            ListView1.Focus()
            tab1_tab = 2
            Exit Sub
        End If
        ' The state being left is saved into slot 1 before slot 0 is loaded. Loading replaces
        ' Location and the list contents, so saving afterwards would lose the second tab's state.
        tab1Save(1)
        tab1Load(0)
        Tab1.BackColor = c2
        Tab1b.BackColor = c1
        hideMenus()
        Form2.Fenster.Text = "1"
        ListView1.Focus()
        tab1_tab = 1

    End Sub


End Class
