' Event handlers on the main window that save splitter widths, launch helper programs, switch view
' options and configure context menus. Most handlers begin with On Error Resume Next, so a failing
' statement is skipped and the handler carries on. The handlers share the Form2.Fenster text,
' where "2" means the second file view (ListView2 and Location_b) and anything else means the
' first (ListView1 and Location). They also share the leaveQuickview and navOpenedByKey flags.
' Settings are read and written through the registry under "Operation Center x64 Platform".
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Permissions
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Dateiangaben der Elemente"

    ''' <summary>
    ''' When a drag on Panel16 ends, the left container's width is saved as a fraction of the screen
    ''' width. For example, 480 px on a 1920 px screen stores 0.25.
    ''' </summary>
    Private Sub Panel16_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel16.MouseUp
        On Error Resume Next

        If e.Button = MouseButtons.Left Then

            Dim y As Double = leftContainer.Width
            Dim z As Double = My.Computer.Screen.Bounds.Width
            Dim divi As Double = y / z
            SaveSetting("Operation Center x64 Platform", "Settings", "Bookmarks_Width", divi)

            ' With Layout set to 1, the file views are realigned before the general resize runs.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            End If

            Call resizing(0)

        End If

    End Sub

#End Region

#Region "Dateifenster"

    ''' <summary>
    ''' Opens a photo manager for the folder of the active file view, unless the menu item has been
    ''' disabled.
    ''' </summary>
    Public Sub OCFV()

        On Error Resume Next

        'Bei Unberechtigt Sprung nach unten
        If FotoverwaltungToolStripMenuItem.Enabled = False Then
            ' A lang text of "1" selects the English message; any other value shows the German
            ' one.
            If Form2.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", 16, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", 16, "Operation Center")
            End If

            Exit Sub

        End If

        Cursor = Cursors.WaitCursor

        ' An empty custom photo-manager path, or a path to a file that does not exist, falls
        ' through to the bundled OCPhoto.exe. An existing file is launched instead, and the
        ' handler returns early.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "") = "" Then

        ElseIf My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "")) = True Then
            Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", ""), vbNormalFocus)
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' The folder of whichever view is active is passed as the command-line argument.
        If Form2.Fenster.Text = "2" Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCPhoto.exe"" " & Form2.Location_b.Text, vbNormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCPhoto.exe"" " & Form2.Location.Text, vbNormalFocus)
        End If

        Cursor = Cursors.Arrow

    End Sub

    Private Sub FotoverwaltungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoverwaltungToolStripMenuItem.Click
        On Error Resume Next

        Call checkHideMenu()

        Call OCFV()

    End Sub

#End Region

#Region "Updates aufrufen"

    ''' <summary>
    ''' Turning the timer off first makes it a one-shot, so the update check runs once per enable.
    ''' </summary>
    Private Sub Timer18_Tick(sender As Object, e As EventArgs) Handles Timer18.Tick
        On Error Resume Next
        Timer18.Enabled = False
        Call AufAktualisierungenPrüfenToolStripMenuItem_Click(Me, e)

    End Sub

#End Region

#Region "Feedback senden"

    ''' <summary>
    ''' Launches the external helper's feedback mode, unless internet access is switched off in the
    ''' settings.
    ''' </summary>
    Private Sub FeedbackSendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FeedbackSendenToolStripMenuItem.Click
        On Error Resume Next

        'Menüs ausblenden
        Call checkHideMenu()

        ' A Longer_Timeout value of 9 is treated as internet access being disabled, as the message
        ' shown here says.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", 64, "Send Feedback")
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", 64, "Feedback senden")
            End If

            Exit Sub
        End If


        Cursor = Cursors.WaitCursor


        ' Feedback_Reminder is reset to 0 only when no is_ws file exists in the application
        ' folder.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", 0)
        End If

        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /feedback", vbNormalFocus)


        Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Binary Calculator"

    ''' <summary>
    ''' A click on the label moves keyboard focus into the text box next to it.
    ''' </summary>
    Private Sub ToolStripLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripLabel1.Click
        On Error Resume Next
        ToolStripTextBox1.Focus()

    End Sub

    Private Sub ToolStripLabel1_DoubleClick(sender As Object, e As EventArgs) Handles ToolStripLabel1.DoubleClick
        On Error Resume Next
        ToolStripTextBox1.Focus()

    End Sub

#End Region

#Region "Detailansicht an/aus"

    ''' <summary>
    ''' Toggles the font size between 8 and 9. Any stored size of 9 or more counts as on and is
    ''' switched back to 8.
    ''' </summary>
    Public Sub ToolStripButton34_Click(sender As Object, e As EventArgs) Handles ToolStripButton34.Click

        On Error Resume Next


        ' The active view is captured before hideMenus runs, so focus can return to the list that
        ' was active when the button was clicked.
        Dim a1 = Form2.Fenster.Text

        ' leaveQuickview stays 1 for the whole handler and is reset to 0 at the end. Other
        ' handlers can check it while the work is in progress.
        leaveQuickview = 1
        Call hideMenus()


        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
            Call setFontArt(8)
            ToolStripButton34.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 9)
            Call setFontArt(9)
            ToolStripButton34.Checked = True
        End If


        ' The layout is recalculated after the font change so the controls fit the new text size.
        Call resizing(0)


        If a1 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        leaveQuickview = 0


    End Sub

#End Region

#Region "Diagramme Vorschau"

    ''' <summary>
    ''' Hides the view menu, returns focus to the active list, then opens Form25 as a modal dialog
    ''' with a preset list entry selected.
    ''' </summary>
    Private Sub ToolStripButton35_Click(sender As Object, e As EventArgs) Handles ToolStripButton35.Click

        On Error Resume Next

        'Menüs ausblenden
        Dim a1 = Form2.Fenster.Text

        leaveQuickview = 1
        ViewMenu.Visible = False

        ' Form2.Fenster is written back to the value captured before the menu was hidden, so the
        ' active view stays the same.
        Form2.Fenster.Text = a1

        If a1 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        leaveQuickview = 0

        Form25.initForm()

        ' The preselected entry depends on the is_ws file: index 4 if it exists, otherwise 5.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") = True Then
            Form25.ListBox1.SelectedIndex = 4
        Else
            Form25.ListBox1.SelectedIndex = 5
        End If

        Form25.ShowDialog()


    End Sub

#End Region

#Region "Navigator Rechtsklick-Menü Laufwerkswechsel via Tastatur"

    ''' <summary>
    ''' This item only acts when the drive navigator was opened from the keyboard. The two
    ''' drive-change menu handlers below set navOpenedByKey to 1 for that.
    ''' </summary>
    Private Sub NavCDrv2_Click(sender As Object, e As EventArgs) Handles NavCDrv2.Click

        On Error Resume Next
        If navOpenedByKey = 1 Then
            Call NavCDrv2cl()
        End If

    End Sub

#End Region

#Region "Navigator Rechtsklick-Menü Laufwerkswechsel via Tastatur"

    Private Sub FavMenu_Paint(sender As Object, e As PaintEventArgs) Handles FavMenu.Paint

    End Sub

#End Region

#Region "Programm schließen"

    ''' <summary>
    ''' insideQuitting is set to 1 before the close handler runs, so that handler sees the flag
    ''' during the shutdown it performs.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem1.Click

        On Error Resume Next

        insideQuitting = 1

        Call SchließenToolStripMenuItem_Click(Me, e)

    End Sub

#End Region

#Region "Laufwerkswechsel über Menüs links oder rechts"

    ''' <summary>
    ''' navOpenedByKey is set before the navigator opens, so that NavCDrv2_Click accepts the
    ''' keyboard-driven selection. Focus then moves to ToolStrip2 so arrow keys work at once.
    ''' </summary>
    Private Sub LaufwerkWechselnLinksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaufwerkWechselnLinksToolStripMenuItem.Click
        On Error Resume Next

        navOpenedByKey = 1

        Call showNavLeft()

        ToolStrip2.Focus()

    End Sub

    Private Sub LaufwerkWechselnRechtsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaufwerkWechselnRechtsToolStripMenuItem.Click
        On Error Resume Next

        navOpenedByKey = 1

        Call showNavRight()

        ToolStrip2.Focus()

    End Sub

#End Region

#Region "Menüs einblenden"

    ''' <summary>
    ''' Each of these three items opens its matching menu.
    ''' </summary>
    Private Sub SuchenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuchenToolStripMenuItem.Click
        On Error Resume Next
        Call showSearchMenu()

    End Sub

    Private Sub OrganisierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrganisierenToolStripMenuItem.Click
        On Error Resume Next
        Call showMainMenu()

    End Sub

    Private Sub LayoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LayoutToolStripMenuItem.Click
        On Error Resume Next
        Call showLayoutMenu()

    End Sub

#End Region

#Region "Neu-Menüs nach Rechtsklick Verzeichnis erstellen und Dateien"

    ''' <summary>
    ''' tbCopy is copied into Label3 before Form15 is initialised and shown without blocking this
    ''' window.
    ''' </summary>
    Private Sub NeuToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem1.Click
        On Error Resume Next
        Label3.Text = tbCopy
        Form15.initForm()


        Form15.Show()

    End Sub

#End Region

#Region "Öffnen und Parameter übergeben"

    ''' <summary>
    ''' Form22 is reinitialised on every call and then shown modally.
    ''' </summary>
    Private Sub ÖffnenUndParameterÜbergebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenUndParameterÜbergebenToolStripMenuItem.Click
        On Error Resume Next

        Form22.initform()
        Form22.ShowDialog()

    End Sub

#End Region

#Region "Rechtsklick-Menü variables 2.0 - jetzt komplett aktualisiert"

    ''' <summary>
    ''' Configures the file context menu for the single selected item in the active view.
    ''' </summary>
    Private Sub ContextMenuStrip6_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip6.Opening
        On Error Resume Next

        ' Each packer setting is split on "|". The extra "|||||" makes sure indices 0 to 2 exist
        ' even for a short or missing value. For example, ".abc|ToolDir|tool.exe" gives the
        ' extension, the program folder and the executable name.
        Dim sprache0 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "packer0", "") & "|||||").Split("|"c)
        Dim sprache1 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "packer1", "") & "|||||").Split("|"c)


        ÖffnenmitToolStripMenuItem.Enabled = False
        ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = False


        ' Every conditional item is reset to disabled or hidden first. An early exit for zero or
        ' several selected items therefore leaves them off.
        AlsAdministratorAusführenToolStripMenuItem.Visible = False
        EntpackenToolStripMenuItem.Visible = False
        TestenToolStripMenuItem.Visible = False

        ' The simplified-selection entries depend only on the setting, so they are set before any
        ' selection check can end the handler.
        If GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0) = 1 Then
            ToolStripMenuItem31.Visible = True
            VereinfachteAuswahlToolStripMenuItem.Visible = True
        Else
            ToolStripMenuItem31.Visible = False
            VereinfachteAuswahlToolStripMenuItem.Visible = False
        End If


        ' Both branches apply the same rules, one to ListView2 with Location_b and the other to
        ' ListView1 with Location.
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If ListView2.SelectedItems.Count > 1 Then
                Exit Sub
            End If

            ' The view's folder text is joined directly with the item name. "Open with" is enabled
            ' only when that path is not an existing directory.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) = True Then
            Else
                ÖffnenmitToolStripMenuItem.Enabled = True
            End If

            ' An extension test compares the last 4 characters in lower case, so "SETUP.EXE" also
            ' matches. "Run as administrator" additionally requires that no is_ws file exists.
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".exe" Then
                ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = True

                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") = True Then
                Else
                    AlsAdministratorAusführenToolStripMenuItem.Visible = True
                End If
            End If
            ' .gz and .zip files always get the extract and test entries.
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 3)) = ".gz" Or LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".zip" Then
                EntpackenToolStripMenuItem.Visible = True
                TestenToolStripMenuItem.Visible = True
            End If


            ' An item whose name ends with the packer's extension gets the extract and test
            ' entries only if the packer's executable is found under Program Files or Program
            ' Files (x86) on drive C.
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, Len(sprache0(0)))) = LCase(sprache0(0)) Then
                If System.IO.File.Exists("C:" & "\Program Files\" & sprache0(1) & "\" & sprache0(2)) = True Or System.IO.File.Exists("C:" & "\Program Files (x86)\" & sprache0(1) & "\" & sprache0(2)) = True Then
                    EntpackenToolStripMenuItem.Visible = True
                    TestenToolStripMenuItem.Visible = True
                End If
            End If

            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, Len(sprache1(0)))) = LCase(sprache1(0)) Then
                If System.IO.File.Exists("C:" & "\Program Files\" & sprache1(1) & "\" & sprache1(2)) = True Or System.IO.File.Exists("C:" & "\Program Files (x86)\" & sprache1(1) & "\" & sprache1(2)) = True Then
                    EntpackenToolStripMenuItem.Visible = True
                    TestenToolStripMenuItem.Visible = True
                End If
            End If

        Else

            ' Any number of selected items other than exactly one ends the handler, leaving the
            ' reset state from above.
            If ListView1.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If ListView1.SelectedItems.Count > 1 Then
                Exit Sub
            End If

            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) = True Then
            Else
                ÖffnenmitToolStripMenuItem.Enabled = True
            End If

            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".exe" Then
                ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = True

                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") = True Then
                Else
                    AlsAdministratorAusführenToolStripMenuItem.Visible = True
                End If
            End If
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 3)) = ".gz" Or LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".zip" Then
                EntpackenToolStripMenuItem.Visible = True
                TestenToolStripMenuItem.Visible = True
            End If

            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, Len(sprache0(0)))) = LCase(sprache0(0)) Then
                If System.IO.File.Exists("C:" & "\Program Files\" & sprache0(1) & "\" & sprache0(2)) = True Or System.IO.File.Exists("C:" & "\Program Files (x86)\" & sprache0(1) & "\" & sprache0(2)) = True Then
                    EntpackenToolStripMenuItem.Visible = True
                    TestenToolStripMenuItem.Visible = True
                End If
            End If

            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, Len(sprache1(0)))) = LCase(sprache1(0)) Then
                If System.IO.File.Exists("C:" & "\Program Files\" & sprache1(1) & "\" & sprache1(2)) = True Or System.IO.File.Exists("C:" & "\Program Files (x86)\" & sprache1(1) & "\" & sprache1(2)) = True Then
                    EntpackenToolStripMenuItem.Visible = True
                    TestenToolStripMenuItem.Visible = True
                End If
            End If

        End If

    End Sub

#End Region

#Region "network Link"

    ''' <summary>
    ''' A left click on the network link makes the view that owns the navigator active and focused.
    ''' It then opens the network-drive dialog.
    ''' </summary>
    Private Sub networkLink_MouseDown(sender As Object, e As MouseEventArgs) Handles networkLink.MouseDown
        On Error Resume Next


        If e.Button <> MouseButtons.Left Then Exit Sub


        ' A navContainerFenster value of 2 selects the second view; any other value selects the
        ' first.
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            ListView2.Focus()
        Else
            Form2.Fenster.Text = "1"
            ListView1.Focus()
        End If

        Call NetzlaufwerkVerbindenToolStripMenuItem_Click(Me, e)

    End Sub

#End Region

#Region "Label mit Mouse-Down verschieben"

    ''' <summary>
    ''' Leaving Label2 is handled the same way as leaving the menu bar area.
    ''' </summary>
    Private Sub Label2_MouseLeave(sender As Object, e As EventArgs) Handles Label2.MouseLeave

        On Error Resume Next

        Call showMenuBar_MouseLeave(Me, e)

    End Sub

#End Region

#Region "Label mit Mouse-Down verschieben"

    ''' <summary>
    ''' Panel12 and Panel2 share these drag handlers for resizing the right container. Mouse down
    ''' records the start X, hides menus and returns focus to the active view.
    ''' </summary>
    Private Sub Panel12_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel12.MouseDown, Panel2.MouseDown
        On Error Resume Next


        If e.Button = MouseButtons.Left Then
            ' oldX is the reference point for every later MouseMove during this drag.
            oldX = e.X
            Dim fenster = Form2.Fenster.Text
            Call hideMenus()
            If fenster = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            ' Panel27's background image is cleared during the drag. The mouse-up handler calls
            ' showColorGradientAgain once the drag ends.
            Panel27.BackgroundImage = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Each move compares the pointer with the X recorded on mouse down, not with the previous
    ''' move.
    ''' </summary>
    Private Sub Panel12_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel12.MouseMove, Panel2.MouseMove
        On Error Resume Next


        If e.Button = MouseButtons.Left Then

            ' The step is clamped to ±4 px. For example, oldX 100 and e.X 92 give 8, which is
            ' clamped to 4, so on Panel12 the width shrinks by 4.
            Dim difX = oldX - e.X
            If difX < -4 Then difX = -4
            If difX > 4 Then difX = 4
            ' Panel2 is the container's left edge, so a move to the left widens it.
            If sender Is Panel2 Then difX = -difX

            ' Differences of 2 px or less are ignored, so only steps of 3 or 4 px resize the
            ' container.
            If difX < -2 Or difX > 2 Then
                ' The width never drops below four toolbar-button widths. With a 25 px button the
                ' floor is 100 px, and the width snaps to it only if it is not there already.
                If (rightContainer.Width - difX) < Fix(ToolStripButton1.Width * 4) Then
                    If rightContainer.Width <> Fix(ToolStripButton1.Width * 4) Then
                        rightContainer.Width = Fix(ToolStripButton1.Width * 4)
                        Call resizingQuickview()
                    End If
                Else
                    rightContainer.Width = (rightContainer.Width - difX)
                    Call resizingQuickview()
                End If
            End If

            ' PictureBox11 is kept near the right edge. With a width of 300 and a 20 px picture,
            ' Fix(33) gives Left = 267.
            PictureBox11.Left = (rightContainer.Width - Fix(PictureBox11.Width * 1.65))
        End If


    End Sub

    ''' <summary>
    ''' When the drag ends, the right container's width is saved as a screen fraction, the layout is
    ''' rebuilt and the gradient is redrawn.
    ''' </summary>
    Private Sub Panel12_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel12.MouseUp, Panel2.MouseUp

        On Error Resume Next

        If e.Button = MouseButtons.Left Then

            ' The width is saved as a ratio. For example, 384 px on a 1920 px screen stores 0.2 as
            ' Preview_Width.
            Dim y As Double = rightContainer.Width
            Dim z As Double = My.Computer.Screen.Bounds.Width
            Dim divi As Double = y / z
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", divi)

            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            End If

            Call resizing(0)


            ' In layout 1, both movers are sent behind the other controls and the tabs are resized
            ' after the general resize.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                Mover_L.SendToBack()
                Mover_R.SendToBack()
                Call resizingTabs()
            End If


            Call showColorGradientAgain()

        End If


    End Sub


#End Region

#Region "Mover Timer Welcome"

    ''' <summary>
    ''' Runs once, then records Welcome_Window as 1.
    ''' </summary>
    Private Sub Timer20_Tick(sender As Object, e As EventArgs) Handles Timer20.Tick
        On Error Resume Next
        Timer20.Enabled = False

        SaveSetting("Operation Center x64 Platform", "Settings", "Welcome_Window", 1)

    End Sub

#End Region

#Region "Label im Datei-Info-Fenster für eine Quick-Selection"

    ''' <summary>
    ''' A left click passes the label's own text to taskselExec.
    ''' </summary>
    Private Sub taskSel4_MouseDown(sender As Object, e As MouseEventArgs) Handles taskSel4.MouseDown

        On Error Resume Next

        If e.Button <> MouseButtons.Left Then Exit Sub

        Call taskselExec(taskSel4.Text)

    End Sub


#End Region

#Region "Bildschirm aufschalten"

    ''' <summary>
    ''' Starts the external helper in power mode, minimised, to switch the monitor to standby.
    ''' </summary>
    Private Sub BildschirmAufStandbySchaltenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BildschirmAufStandbySchaltenToolStripMenuItem.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor

        'Menüs ausblenden
        Call checkHideMenu()

        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /power", vbMinimizedFocus)


        Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Bildschirm aufschalten Timer"

    ''' <summary>
    ''' First stage of the hover countdown. It plays the power-off sound if Sound is 1, then arms
    ''' Timer22 for the actual switch.
    ''' </summary>
    Private Sub Timer21_Tick(sender As Object, e As EventArgs) Handles Timer21.Tick
        On Error Resume Next

        Timer21.Enabled = False

        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Monitor_Power_Off")
        Timer22.Enabled = True
    End Sub

    ''' <summary>
    ''' Disabling and re-enabling Timer21 restarts its countdown, and any pending Timer22 stage is
    ''' cancelled.
    ''' </summary>
    Private Sub monitorOffField_MouseEnter(sender As Object, e As EventArgs) Handles monitorOffField.MouseEnter
        On Error Resume Next


        Timer21.Enabled = False
        Timer22.Enabled = False
        Timer21.Enabled = True


    End Sub

    ''' <summary>
    ''' Leaving the field cancels both stages, so standby only happens if the pointer stays until
    ''' Timer22 fires.
    ''' </summary>
    Private Sub monitorOffField_MouseLeave(sender As Object, e As EventArgs) Handles monitorOffField.MouseLeave
        On Error Resume Next

        Timer21.Enabled = False
        Timer22.Enabled = False

    End Sub

    ''' <summary>
    ''' Second stage. It runs once and triggers the same standby action as the menu item.
    ''' </summary>
    Private Sub Timer22_Tick(sender As Object, e As EventArgs) Handles Timer22.Tick
        On Error Resume Next

        Timer22.Enabled = False
        Call BildschirmAufStandbySchaltenToolStripMenuItem_Click(Me, e)
    End Sub

#End Region

#Region "Dateifenster angleichen für 2. Dateiansicht"

    ''' <summary>
    ''' Makes the inactive view show the active view's folder and copies the selection across by
    ''' item index. It only works while the second file view is switched on.
    ''' </summary>
    Private Sub DateifensterAngleichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateifensterAngleichenToolStripMenuItem.Click
        On Error Resume Next

        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        'Menüs ausblenden
        Call checkHideMenu()


        ' Selection is recorded by position, with a 1 at each selected index. The copy therefore
        ' assumes both lists list the same folder in the same order.
        Dim selectedList(99999) As Object
        Dim aa As Integer


        ' When the second view is active, its folder is copied to the first view. Fenster is
        ' switched to "1" before EinlesenLokal runs, so the reload happens with the first view
        ' marked as active.
        If Form2.Fenster.Text = "2" Then
            For aa = 0 To ListView2.Items.Count - 1
                If ListView2.Items(aa).Selected = True Then
                    selectedList(aa) = 1
                End If
            Next
            Form2.Location.Text = Form2.Location_b.Text
            Form2.Fenster.Text = "1"

            Call EinlesenLokal()


            Dim bb As Integer
            ' The loop is bounded by the source list's count, and each marked index is selected in
            ' the other list.
            For bb = 0 To ListView2.Items.Count - 1
                If selectedList(bb) = 1 Then
                    ListView1.Items(bb).Selected = True
                End If
            Next

        Else
            For aa = 0 To ListView1.Items.Count - 1
                If ListView1.Items(aa).Selected = True Then
                    selectedList(aa) = 1
                End If
            Next
            Form2.Location_b.Text = Form2.Location.Text
            Form2.Fenster.Text = "2"

            Call EinlesenLokal()


            Dim bb As Integer
            For bb = 0 To ListView1.Items.Count - 1
                If selectedList(bb) = 1 Then
                    ListView2.Items(bb).Selected = True
                End If
            Next

        End If


        Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Download einer Website / Downloadtool"

    ''' <summary>
    ''' Launches the external helper in website-download mode with normal focus.
    ''' </summary>
    Private Sub WebsiteHerunterladenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebsiteHerunterladenToolStripMenuItem.Click
        On Error Resume Next

        'Menüs ausblenden
        Call checkHideMenu()

        Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /website", vbNormalFocus)

        Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Diverse Rechner-Aktionen"


#End Region


    ''' <summary>
    ''' lastQuickviewDn holds the path of the file last shown in the preview. Nothing happens if
    ''' that file no longer exists.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox1.DoubleClick
        On Error Resume Next
        ' Opens the previewed file with its associated program, as a double-click in the list does.
        If My.Computer.FileSystem.FileExists(lastQuickviewDn) = False Then Exit Sub
        ' The path is wrapped in quotes so explorer.exe receives it as one argument even when it
        ' contains spaces.
        Shell("explorer.exe """ & lastQuickviewDn & """", AppWinStyle.NormalFocus)
    End Sub
End Class
