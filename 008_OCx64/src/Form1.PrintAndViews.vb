' Prints the one file selected in the active pane, and shows, places and toggles the main and
' layout drop-down menus, the status bar, the list views and pane navigation. Form2 holds state
' shared across the form: Fenster.Text "2" means ListView2 is active and any other value means
' ListView1, and lang.Text "1" picks English messages over German. Drucken hands the selected file
' to external helper programs through registry values written with SaveSetting, then starts the
' helper. Menu routines save Form2.Fenster before calling hideMenus and write it back afterwards,
' so the pane that was active stays active. leaveQuickview is set to 1 while a menu routine runs
' and back to 0 when it ends.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Error Resume Next means a failing step, such as FileLen or LoadFile on a bad path, is
    ''' skipped and the method goes on with the next statement.
    ''' </summary>
    Public Sub Drucken()
        On Error Resume Next
        checkHideMenu()
        ' A disabled file-content menu item is taken as the trial-expired state, and printing
        ' stops here.
        If DateiinhaltToolStripMenuItem.Enabled = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center")
            End If
            Exit Sub
        End If
        Dim drucker_auswahl As Object
        ' drucker_zahl is reused as a flag: 1 means several items are selected, and 2 means the
        ' selection is a folder.
        Dim drucker_zahl As Integer = 0
        Dim drucker_pfad_ueberpruefung As String
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems().Count = 0 Then
                Exit Sub
            End If
            If ListView2.SelectedItems().Count > 1 Then
                drucker_zahl = 1
            End If
            ' No separator is inserted, so the pane's location text has to end with one for this
            ' to be a valid path.
            drucker_pfad_ueberpruefung = Form2.Location_b.Text + ListView2.SelectedItems(0).Text
        Else
            If ListView1.SelectedItems().Count = 0 Then
                Exit Sub
            End If
            If ListView1.SelectedItems().Count > 1 Then
                drucker_zahl = 1
            End If
            drucker_pfad_ueberpruefung = Form2.Location.Text + ListView1.SelectedItems(0).Text
        End If
        ' Only the first selected item is ever used, so a selection of more than one is refused.
        If drucker_zahl = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Only one file can be printed at once. Use ""Show Photos"" if you want to print several photos.", MsgBoxStyle.Information, "Print")
            Else
                MsgBox("Es kann nur eine Datei gleichzeitig gedruckt werden. Nutzen Sie die Fotoverwaltung, wenn Sie mehrere Fotos drucken möchten.", MsgBoxStyle.Information, "Drucken")
            End If
            Exit Sub
        Else
            If My.Computer.FileSystem.DirectoryExists(drucker_pfad_ueberpruefung) = True Then
                drucker_zahl = 2
            End If
            If drucker_zahl = 2 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Folders cannot be printed.", MsgBoxStyle.Information, "Print")
                Else
                    MsgBox("Ordner können nicht gedruckt werden.", MsgBoxStyle.Information, "Drucken")
                End If
            Else
                ' bildformat becomes 1 if any image extension matches. The match is
                ' case-insensitive on the last 4 or 5 characters, so "A.JPEG" matches through the
                ' 5-character ".jpeg" test.
                Dim bildformat As Integer = 0
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".bmp" Then
                    bildformat = 1
                End If
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".dib" Then
                    bildformat = 1
                End If
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".gif" Then
                    bildformat = 1
                End If
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".jpg" Then
                    bildformat = 1
                End If
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".jpe" Then
                    bildformat = 1
                End If
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 5)) = ".jpeg" Then
                    bildformat = 1
                End If
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".png" Then
                    bildformat = 1
                End If
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".tif" Then
                    bildformat = 1
                End If
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 5)) = ".tiff" Then
                    bildformat = 1
                End If
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".wmf" Then
                    bildformat = 1
                End If
                If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".rle" Then
                    bildformat = 1
                End If
                ' Image path: the draft setting is removed, md5_param 4 and the file path in
                ' printimg are stored, then the helper is started with /md5 in a normal, focused
                ' window.
                If bildformat = 1 Then
                    DeleteSetting("Operation Center x64 Platform", "Settings", "Print_as_draft")
                    SaveSetting("Operation Center x64 Platform", "Temporary", "md5_param", 4)
                    SaveSetting("Operation Center x64 Platform", "Temporary", "printimg", drucker_pfad_ueberpruefung)
                    Call Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe"" /md5", 1)
                Else
                    Dim drucker_start As Integer
                    Dim drucker_text_pruefung As Integer
                    ' drucker_start 1 means a plain file that is copied as text. RTF, ODT and DOCX
                    ' set it to 0 and are measured by the length of their rich text.
                    drucker_start = 1
                    If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".rtf" Then
                        drucker_start = 0
                    End If
                    If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".odt" Then drucker_start = 0
                    If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 5)) = ".docx" Then
                        drucker_start = 0
                    End If
                    drucker_text_pruefung = 0
                    If drucker_start = 1 Then
                        drucker_text_pruefung = CInt(FileLen(drucker_pfad_ueberpruefung))
                    Else
                        ' ODT and DOCX are passed to the preview helper through xmldoc_preview
                        ' (the file path), xmldoc_preview_mode 0 and an image width limit.
                        If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".odt" Or LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 5)) = ".docx" Then
                            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", drucker_pfad_ueberpruefung)
                            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview_mode", 0)
                            ' The width limit is scaled down on high-DPI screens. For example, a
                            ' dpiMeasure width of 150 and a maxImageWidth of 800 give 800 / 1.5 ≈
                            ' 533. At 105 or below the width is stored unscaled.
                            If Form2.dpiMeasure.Width > 105 Then
                                SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", Form2.maxImageWidth.Width / (Form2.dpiMeasure.Width / 100))
                            Else
                                SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", Form2.maxImageWidth.Width)
                            End If
                            ' The preview helper is started with a hidden window (style 0). It
                            ' runs alongside, so the loop below waits for it.
                            Call Shell("""" + My.Application.Info.DirectoryPath + "\OCPreviewExt.exe"" /xmldoc_preview", 0)
                            Dim xmldoc_preview_wait As Integer = 0
                            Dim sglUhrTicks As Double
                            ' Start time in milliseconds since a fixed epoch. The loop compares
                            ' against it to stop waiting after 60000 ms.
                            sglUhrTicks = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
startpreview:
                            ' The setting is read again and again with no pause until the helper
                            ' empties xmldoc_preview. On timeout, xmldoc_preview_wait is set and
                            ' control jumps to label 8 without deleting the key.
                            If GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "") <> "" Then
                                If sglUhrTicks + 60000 <= (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                                    xmldoc_preview_wait = 1
                                    GoTo 8
                                End If
                                GoTo startpreview
                            Else
                                DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview")
                            End If
8:
                            ' The converted output is expected as ~preview.tmp in the work
                            ' directory. It is renamed to ~print.rtf and loaded so its length can
                            ' be measured; the timeout path also reaches this rename.
                            Rename(Form2.WorkDir.Text + "~preview.tmp", Form2.WorkDir.Text + "~print.rtf")
                            Form2.printFileList.LoadFile(Form2.WorkDir.Text + "~print.rtf", RichTextBoxStreamType.RichText)
                        Else
                            Form2.printFileList.LoadFile(drucker_pfad_ueberpruefung, RichTextBoxStreamType.RichText)
                        End If
                        ' The length is counted in characters of the loaded text. The control is
                        ' then cleared so it holds nothing after the check.
                        drucker_text_pruefung = Len(Form2.printFileList.Text)
                        Form2.printFileList.Clear()
                    End If
                    ' The 102400 limit counts bytes for plain files and characters for rich
                    ' documents. The user must confirm with Yes to go on.
                    If drucker_text_pruefung > 102400 Then
                        If Form2.lang.Text = "1" Then
                            drucker_auswahl = MsgBox("The selected file is very large. Do you want to continue anyway?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Print")
                        Else
                            drucker_auswahl = MsgBox("Die ausgewählte Datei ist sehr groß. Möchten Sie trotzdem fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Drucken")
                        End If
                        If drucker_auswahl = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                    ' Plain files are copied to ~print.txt and RTF to ~print.rtf. ODT and DOCX
                    ' already sit in ~print.rtf after the rename, which is why their branch is
                    ' empty.
                    If drucker_start = 1 Then
                        Call FileCopy(drucker_pfad_ueberpruefung, Form2.WorkDir.Text + "~print.txt")
                    Else
                        If LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 4)) = ".odt" Or LCase(Microsoft.VisualBasic.Right(drucker_pfad_ueberpruefung, 5)) = ".docx" Then
                        Else
                            Call FileCopy(drucker_pfad_ueberpruefung, Form2.WorkDir.Text + "~print.rtf")
                        End If
                    End If
                    ' md5_param 3 marks the text and RTF case for the helper, as 4 marks the image
                    ' case above.
                    SaveSetting("Operation Center x64 Platform", "Temporary", "md5_param", 3)
                    Call Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe"" /md5", 1)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The menu item's Checked state decides the direction. Both status panels are switched
    ''' together and the Statusbar setting is saved as 0 or 1.
    ''' </summary>
    Private Sub StatusleisteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusleisteToolStripMenuItem.Click
        On Error Resume Next
        If StatusleisteToolStripMenuItem.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Statusbar", 0)
            Status1.Visible = False
            Status2.Visible = False
            StatusleisteToolStripMenuItem.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Statusbar", 1)
            Status1.Visible = True
            Status2.Visible = True
            StatusleisteToolStripMenuItem.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Only the left mouse button opens the menu.
    ''' </summary>
    Private Sub ToolStripButton14_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton14.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Call showMainMenu()
    End Sub

    ''' <summary>
    ''' Works as a toggle. If the main menu is already visible it is hidden, focus goes back to the
    ''' active pane, and the method returns.
    ''' </summary>
    Sub showMainMenu()
        On Error Resume Next

        leaveQuickview = 1

        If MainMenu.Visible = True Then
            Dim aktfenster As String = Form2.Fenster.Text
            MainMenu.Visible = False
            If aktfenster = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            leaveQuickview = 0
            Exit Sub
        End If

        Dim aktfensterOriginal As String = Form2.Fenster.Text
        hideMenus()

        Form2.Fenster.Text = aktfensterOriginal
        ' Worked position: not full screen, not maximized, Show_Menu_always 0 gives Left =
        ' posOrg.Left + Mover_L.Width + toolstripLeft.Width and Top = Header.Height + Nav.Height.
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            MainMenu.Left = posOrg.Left
        Else
            MainMenu.Left = posOrg.Left + Mover_L.Width
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            MainMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
        Else
            MainMenu.Top = Header.Height + Nav.Height
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then MainMenu.Left += Form2.toolstripLeft.Width
        ' When maximized, the Mover_L width added above is taken away again, and the Mover_T
        ' height is taken from Top below.
        If isMaximized = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            MainMenu.Left -= Mover_L.Width
        End If
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            MainMenu.Top = Nav.Height
        End If
        If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
            MainMenu.Top -= Mover_T.Height
        End If
        ' Buttons 36 and 37 stay enabled only when exactly one item is selected in the active
        ' pane.
        ToolStripButton36.Enabled = True
        ToolStripButton37.Enabled = True
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems().Count = 0 Or ListView2.SelectedItems().Count > 1 Then
                ToolStripButton36.Enabled = False
                ToolStripButton37.Enabled = False
            End If
        Else
            If ListView1.SelectedItems().Count = 0 Or ListView1.SelectedItems().Count > 1 Then
                ToolStripButton36.Enabled = False
                ToolStripButton37.Enabled = False
            End If
        End If
        MainMenu.Visible = True
        ' Focus goes first to the pane, then to ToolStrip5, so keyboard input reaches the menu's
        ' tool strip.
        If aktfensterOriginal = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        ToolStrip5.Focus()
        leaveQuickview = 0
    End Sub
    Private Sub ToolStripButton15_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton15.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Call showLayoutMenu()
    End Sub
    ''' <summary>
    ''' Follows the same toggle and placement steps as showMainMenu, but for ViewMenu.
    ''' </summary>
    Sub showLayoutMenu()
        On Error Resume Next

        leaveQuickview = 1

        If ViewMenu.Visible = True Then
            Dim curWin As String = Form2.Fenster.Text
            ViewMenu.Visible = False
            If curWin = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            leaveQuickview = 0
            Exit Sub
        End If

        Dim aktfensterOriginal As String = Form2.Fenster.Text
        hideMenus()

        Form2.Fenster.Text = aktfensterOriginal
        ' The button check states mirror the saved settings. Show_Status and Show_Keys default to
        ' 1, and a Font_Size of 9 or more (default 8) checks button 34.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then
            ToolStripButton40.Checked = True
        Else
            ToolStripButton40.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then
            ToolStripButton41.Checked = True
        Else
            ToolStripButton41.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ToolStripButton34.Checked = True
        Else
            ToolStripButton34.Checked = False
        End If

        ' The layout menu is moved further right by the widths of buttons 14 and 2, so it opens
        ' under its own button rather than under the main menu's.
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            ViewMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width
        Else
            ViewMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + Mover_L.Width
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            ViewMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
        Else
            ViewMenu.Top = Header.Height + Nav.Height
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then ViewMenu.Left += Form2.toolstripLeft.Width

        If isMaximized = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            ViewMenu.Left -= Mover_L.Width
        End If

        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            ViewMenu.Top = Nav.Height
        End If
        If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
            ViewMenu.Top -= Mover_T.Height
        End If
        ' The width is 3% above the measured width, truncated by Fix; for example, 200 gives 206.
        ViewMenu.Width = Fix(Form2.viewMenuMeasure.Width * 1.03)
        ViewMenu.Visible = True
        If aktfensterOriginal = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        ToolStrip9.Focus()
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Goes up to the parent folder in the pane the navigation container belongs to. Nothing
    ''' happens when that pane's header title is the fixed "OneDrive\" label.
    ''' </summary>
    Private Sub ToolStripButton10_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton10.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        If navContainerFenster = 1 Then
            If HeaderTitle1.Text = "OneDrive\" Then Exit Sub
            ListView1.Focus()
            ' Fenster is set before the call, so the chosen pane is the active one while
            ' Übergeordnet runs. The navigation container is hidden afterwards.
            Form2.Fenster.Text = "1"
        Else
            If HeaderTitle2.Text = "OneDrive\" Then Exit Sub
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If
        Call Übergeordnet()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Same pane selection as the parent-folder handler, but it goes to the root folder with
    ''' Stammordner and has no header-title check.
    ''' </summary>
    Private Sub ToolStripButton11_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton11.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If
        Call Stammordner()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Switches the container's pane to list view. Unlike the navigation buttons, it leaves the
    ''' navigation container visible.
    ''' </summary>
    Private Sub ToolStripButton18_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton18.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If
        Call Liste()
    End Sub

    ''' <summary>
    ''' Saves 0 in the active pane's WindowN_List setting. Details saves 1 there, so the two
    ''' routines share the same key.
    ''' </summary>
    Public Sub Liste()
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List", 0)
            ListView2.View = View.List
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List", 0)
            ListView1.View = View.List
        End If
    End Sub

    Public Sub Details()
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List", 1)
            ' Column headers are made clickable only when changing to details view.
            ListView2.HeaderStyle = ColumnHeaderStyle.Clickable
            ListView2.View = View.Details
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List", 1)
            ListView1.HeaderStyle = ColumnHeaderStyle.Clickable
            ListView1.View = View.Details
        End If
    End Sub

    ''' <summary>
    ''' Menus are hidden first, and focus goes to the pane captured before hideMenus, before
    ''' Kopieren runs.
    ''' </summary>
    Private Sub ToolStripButton1_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton1.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub

        Dim aktfensterOriginal As String = Form2.Fenster.Text
        hideMenus()

        If aktfensterOriginal = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Call Kopieren()
    End Sub

    ''' <summary>
    ''' While LinkLabel7 has focus, Enter triggers LinkLabel7 and Escape triggers LinkLabel8 through
    ''' the form's accept and cancel buttons.
    ''' </summary>
    Private Sub LinkLabel7_GotFocus(sender As Object, e As EventArgs) Handles LinkLabel7.GotFocus
        On Error Resume Next
        AcceptButton = LinkLabel7
        CancelButton = LinkLabel8
    End Sub
End Class
