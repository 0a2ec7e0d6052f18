' Lays out the main window's controls on each resize, using stored settings read with GetSetting
' as ratios and switches. resizing re-fits the window after a minimize, sizes the side containers
' and file panes, and sets which panels show for the stored Layout value. It calls resizingTabs
' and resizingQuickview once pane sizes are known, and saves the window geometry once
' startUpCompleted is 1. Form2 supplies reference controls whose sizes serve as measures, and its
' Location, Location_b and Fenster fields hold the folder state that Übergeordnet and Stammordner
' rewrite before reloading through EinlesenLokal. Every method runs under On Error Resume Next, so
' a failing statement is skipped and the rest still runs.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' The intensive level picks how much work is done: 0 does only the cheap layout; any value
    ''' above 0 also recomputes pane sizes and panel visibility; 2 also reorders the z-order with
    ''' SendToBack; 1 also re-checks the year label and repaints the edge movers.
    ''' </summary>
    Sub resizing(ByVal intensive As Integer)

        ' An error in any statement, such as a stored setting that does not convert to a number,
        ' skips only that statement, so layout continues with the old value.
        On Error Resume Next

        'drop out if minimized
        If WindowState = FormWindowState.Minimized Then
            ' The flag is read on the next call that is not minimized, which then fits the window
            ' to the screen again.
            minimizedLast = 1
            Exit Sub
        End If

        '.the window
        If minimizedLast = 1 Then
            'adjust to valid screen size
            If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
                ' Fullscreen takes the whole screen only when No_Taskbar_Cover is 0; its default
                ' of 1 sends fullscreen to the working area like a maximized window.
                If GanzerBildschirmToolStripMenuItem.Checked = True And GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 0 Then 'for fullscreen
                    Left = 0
                    Width = My.Computer.Screen.Bounds.Width
                    Top = 0
                    Height = My.Computer.Screen.Bounds.Height
                Else 'for all other modes
                    ' The working area leaves out the taskbar.
                    Left = My.Computer.Screen.WorkingArea.Left
                    Width = My.Computer.Screen.WorkingArea.Width
                    Top = My.Computer.Screen.WorkingArea.Top
                    Height = My.Computer.Screen.WorkingArea.Height
                End If

                ' Hiding the edge movers while the window fills the screen also gives their height
                ' back, because later steps subtract only visible movers.
                Mover_T.Visible = False
                Mover_R.Visible = False
                Mover_B.Visible = False
                Mover_L.Visible = False

            End If
        End If

        'inform
        If AufgabenVorschauToolStripMenuItem.Checked = True Then
            ' With the task preview checked, Line2 shrinks to 1 pixel; otherwise it takes the
            ' width of Form2's lineMeasure reference control.
            Line2.Width = 1
        Else
            Line2.Width = Form2.lineMeasure.Width
        End If

        If BatteriestandToolStripMenuItem.Checked = True Then
            ' Form33 is shown again on every resize while battery display is checked, and Form52
            ' while offerOpen is 1.
            Form33.Show()
        End If

        If offerOpen = 1 Then
            Form52.Show()
        End If

        ' Geometry is saved only after startup, so layout passes during loading do not overwrite
        ' the stored bounds; nothing is saved in fullscreen.
        If startUpCompleted = 1 Then

            'remember window size
            If Not GanzerBildschirmToolStripMenuItem.Checked Then
                ' When maximized only the flag is written, so the last normal bounds stay stored.
                If isMaximized = 1 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 1)
                Else
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Left)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Top)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Width)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Height)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)
                End If
            End If
        End If

        '.Location of main components

        'adjust bookmark width
        Dim bookmarksWidth = GetSetting("Operation Center x64 Platform", "Settings", "Bookmarks_Width", 0.12)
        ' The bookmark width is a ratio of screen width, capped at 40 percent of the window.
        ' Example: screen 1920 and ratio 0.12 give 230.4, below a 400 cap for a 1000-wide window,
        ' so the width is 230.
        If My.Computer.Screen.Bounds.Width * bookmarksWidth > Fix(Width * 0.4) Then
            leftContainer.Width = Fix(Width * 0.4)
        Else
            leftContainer.Width = My.Computer.Screen.Bounds.Width * bookmarksWidth
        End If

        ' Keeps PictureBox9 right-aligned inside Panel6, inside its right padding.
        PictureBox9.Left = Panel6.Width - PictureBox9.Width - Panel6.Padding.Right

        'adjust preview width
        Dim quickviewWidth = GetSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.15)
        ' The preview width is a ratio of screen width capped at half the window. Example: 1920 ×
        ' 0.15 = 288, but a 500-wide window caps it at 250.
        If My.Computer.Screen.Bounds.Width * quickviewWidth > Fix(Width / 2) Then
            rightContainer.Width = Fix(Width / 2)
        Else
            rightContainer.Width = My.Computer.Screen.Bounds.Width * quickviewWidth
        End If

        '.quickinfo
        PictureBox11.Left = rightContainer.Width - Fix(PictureBox11.Width * 1.65)

        If intensive > 0 Then

            ' setLeft holds the space left for the file panes: a height when the second pane is
            ' docked at the bottom, a width when the panes sit side by side.
            Dim setLeft As Object, setRight As Integer
            ' Height starts from the window height, less each visible bar stacked above or below
            ' the panes.
            If Dateifenster2.Dock = DockStyle.Bottom Then
                setLeft = Height
                If Header.Visible Then setLeft = setLeft - Header.Height
                If MenuStrip1.Visible Then setLeft = setLeft - MenuStrip1.Height
                If Nav.Visible Then setLeft = setLeft - Nav.Height
                If Tastenbelegung.Visible Then setLeft = setLeft - Tastenbelegung.Height
                If Mover_T.Visible Then setLeft = setLeft - Mover_T.Height
                If Mover_B.Visible Then setLeft = setLeft - Mover_B.Height
                Dim pH As String

                ' The second pane gets the stored ratio of that height, capped at 0.97. Example:
                ' 600 available and 0.5 give 300.
                If GetSetting("Operation Center x64 Platform", "Settings", "2nd", 1) = 1 Then
                    pH = GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
                    If pH > 0.97 Then pH = 0.97
                    Dateifenster2.Height = setLeft * pH
                Else
                    Dateifenster1.Height = setLeft * 2
                End If
            Else
                ' Side by side, Layouts 1 and 2 start from the Nav width less the preview
                ' container and Panel3; any other layout uses the full Nav width.
                setLeft = Nav.Width - rightContainer.Width - Panel3.Width

                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then
                Else
                    setLeft = Nav.Width
                End If

                ' setRight adds up the space taken on the left: half of Panel3 when the second
                ' pane is on, the bookmark container when Left_Bar is 1, and the spacer when
                ' visible.
                setRight = 0

                'calculte measure to add from left menu bar
                If ZweitesDateifensterToolStripMenuItem1.Checked Then setRight = setRight + Fix(Panel3.Width / 2)
                If GetSetting("Operation Center x64 Platform", "Settings", "Left_Bar", 0) = 1 Then setRight = setRight + leftContainer.Width
                If leftSpacer.Visible Then setRight = setRight + leftSpacer.Width

                ' Example: 1600 − 288 − 10 = 1302; less a 230 bookmark container leaves 1072, and
                ' a 0.5 ratio makes Dateifenster2 536 wide.
                setLeft = setLeft - setRight

                Dim pW As String


                If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                    pW = GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
                    Dateifenster2.Width = setLeft * pW
                Else
                    Dateifenster1.Width = setLeft * 2
                End If
            End If


            ' Dateifenster2 is shown only while the 2nd setting is 1.
            If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                Dateifenster2.Visible = True
            Else : Dateifenster2.Visible = False
            End If

            'preview container width
            resizingTabs()
            ' Reads rightContainer.Width, so it must run after the preview width is set above.
            resizingQuickview()

            ' BV becomes 1 when a layout with the preview (1 or 2) is active; the rightContainer
            ' and spacer visibility below depend on it.
            Dim BV As Integer
            BV = 0
            ' In Layout 0, the separator panel (Panel5 for a bottom-docked pane, Panel3 for side
            ' by side) shows only while the second pane is on.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 0 Then
                If Dateifenster2.Dock = DockStyle.Bottom Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                        Panel5.Visible = True
                    Else : Panel5.Visible = False
                    End If
                Else
                    If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                        Panel3.Visible = True

                    Else : Panel3.Visible = False
                    End If

                End If
            End If

            'preview visible
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then
                BV = 1
                Vorschau.Visible = True

                'order folders if above each other
                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then
                    ' Layout 2 treats the separator the same way as Layout 0.
                    If Dateifenster2.Dock = DockStyle.Bottom Then
                        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                            Panel5.Visible = True
                        Else : Panel5.Visible = False
                        End If
                    Else
                        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                            Panel3.Visible = True

                        Else : Panel3.Visible = False
                        End If
                    End If

                Else
                    ' Layout 1 hides the separator.
                    If Dateifenster2.Dock = DockStyle.Bottom Then
                        Panel5.Visible = False
                    Else
                        Panel3.Visible = False
                    End If

                    ' Each SendToBack puts a control behind those sent before it, and WinForms
                    ' docks back-most controls first, so Line9 docks outermost, then
                    ' Dateifenster2, Panel3 and Dateifenster1.
                    If intensive = 2 Then
                        Dateifenster1.SendToBack()
                        Panel3.SendToBack()
                        Dateifenster2.SendToBack()
                        Line9.SendToBack()
                    End If

                End If


                If intensive = 2 Then
                    ' When Mover_T, Header, MenuStrip1 and Nav already run top to bottom the order
                    ' is kept; otherwise Layout 1 re-sends them so Mover_T docks topmost and Nav
                    ' innermost.
                    If Nav.Top > MenuStrip1.Top And MenuStrip1.Top > Header.Top And Header.Top > Mover_T.Top Then
                    Else
                        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                            Line1.SendToBack()
                            Nav.SendToBack()
                            showMenuBar.SendToBack()
                            MenuStrip1.SendToBack()
                            Header.SendToBack()

                            Mover_T.SendToBack()

                            ' In this reorder, the menu bar stays visible only when
                            ' Show_Menu_always is 1.
                            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
                            Else
                                MenuStrip1.Visible = False
                            End If

                        End If
                    End If

                    ' The bottom key bar and the bottom and side movers go to the back last, so
                    ' they dock before all other controls along the window edges.
                    Tastenbelegung.SendToBack()
                    Mover_B.SendToBack()
                    Mover_L.SendToBack()
                    Mover_R.SendToBack()
                End If

            Else
                ' Layouts other than 1 and 2 show no preview.
                Vorschau.Visible = False

            End If

            ' In Layout 2 the spacer stands in for the bookmark container only while that
            ' container is hidden; Layout 1 never shows it.
            If BV = 1 Then
                rightContainer.Visible = True

                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                    leftSpacer.Visible = False
                Else
                    If leftContainer.Visible = False Then
                        leftSpacer.Visible = True
                    Else
                        leftSpacer.Visible = False
                    End If
                End If

            Else
                rightContainer.Visible = False
                leftSpacer.Visible = False
            End If
        End If

        '.fonts >
        EinlesenLaufwerke()

        ' Each menu is kept 10 pixels shorter than its toolstrip, or 12 for the drag-and-drop
        ' menu.
        MainMenu.Height = ToolStrip5.Height - 10
        ViewMenu.Height = ToolStrip9.Height - 10
        SearchMenu.Height = ToolStrip4.Height - 10
        DragDropMenu.Height = ToolStrip3.Height - 12

        'adjust drapdown menu width
        If Form2.lang.Text = "1" Then
            ' Language "1" uses 0.8 of the reference width, or 0.9 at font size 9 or more; other
            ' languages use the full width, or 1.2 at larger fonts. Example: a 200 reference gives
            ' 160 for language "1" at the default size 8.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                DragDropMenu.Width = Fix(Form2.ddMenuWidth.Width * 0.9)
            Else
                DragDropMenu.Width = Fix(Form2.ddMenuWidth.Width * 0.8)
            End If
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                DragDropMenu.Width = Fix(Form2.ddMenuWidth.Width * 1.2)
            Else
                DragDropMenu.Width = Form2.ddMenuWidth.Width
            End If
        End If

        ' Line10 runs along the top of Dateifenster2 at Line4's height; Line5 and Line6 mark the
        ' right edge of the preview container and the bottom of the second pane.
        Line10.Top = Line4.Top
        Line10.Left = Dateifenster2.Left
        Line10.Width = Dateifenster2.Width

        Line5.Left = rightContainer.Width - 1
        Line6.Top = Dateifenster2.Height - 1

        'windowpanel
        windowPanel.Left = Nav.Width - Fix(windowPanel.Width * 1.06)
        ' windowPanel0 shares windowPanel's left edge, and the year label ends 70 percent of the
        ' way across PictureBox4.
        windowPanel0.Left = windowPanel.Left
        Jahreszahl.Left = windowPanel0.Left + PictureBox4.Left + Fix(PictureBox4.Width * 0.7) - Jahreszahl.Width

        'margins info and quickview
        If Panel7.Top + Panel6.Height > leftContainer.Height - Fix(Label5.Height / 2) Then
            ' Panel7 is cut short so its bottom stays half a Label5 height above the container's
            ' bottom; otherwise it matches Panel6.
            Panel7.Height = leftContainer.Height - Fix(Label5.Height / 2) - Panel7.Top
        Else
            Panel7.Height = Panel6.Height
        End If


        ' Panel10 fills Panel8 to the right of Label7.
        Panel10.Left = Label7.Width
        Panel10.Width = Panel8.Width - Panel10.Left

        'Search toolbar
        Dim newW As Object
        ' The search box gets the width left after the preview container and the fixed toolbar
        ' items, using the window width when maximized or fullscreen and the header width
        ' otherwise, never below 200. Example: 1600 − 288 − 700 = 612.
        If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
            newW = Width - rightContainer.Width - (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width)
            If newW < 200 Then newW = 200
            ToolStripTextBox1.Width = newW
            ' Only in maximized or fullscreen mode is monitorOffField moved to the right edge of
            ' Nav.
            monitorOffField.Left = Nav.Width - monitorOffField.Width
        Else
            newW = Header.Width - rightContainer.Width - (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width)
            If newW < 200 Then newW = 200
            ToolStripTextBox1.Width = newW
        End If

        'year info
        If intensive = 1 Then
            ' The year label hides when the toolbar's end, plus a third of the reference width,
            ' would reach it, and in fullscreen; otherwise it shows if the year or battery status
            ' is on, with a hand cursor only for the year. With neither on, its visibility is left
            ' unchanged.
            If (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton21.Margin.Left + Fix(Form2.jahreszahlWidth.Width / 3)) > Jahreszahl.Left Then
                Jahreszahl.Visible = False
            ElseIf GanzerBildschirmToolStripMenuItem.Checked = True Then
                Jahreszahl.Visible = False
            ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then

                Jahreszahl.Visible = True
                If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Then
                    Jahreszahl.Cursor = Cursors.Hand
                Else : Jahreszahl.Cursor = Cursors.Default
                End If

            End If
        End If

        'metadata panel
        ListView3.Columns(0).Width = ListView3.Width - Fix(Form2.vscrollWidthMeasure.Width * 1.5)
        ' The single column fills the list less 1.5 scrollbar widths, so no horizontal scrollbar
        ' appears.
        ListView4.Columns(0).Width = ListView4.Width - Fix(Form2.vscrollWidthMeasure.Width * 1.5)

        If intensive = 1 Then
            ' Repaints the movers and key bar so they show the new size at once.
            Mover_R.Refresh()
            Mover_B.Refresh()
            If Tastenbelegung.Visible Then
                Tastenbelegung.Refresh()
                Line4.Refresh()
            End If
        End If

        ' Turning the timer off and on restarts its interval, so Timer34 ticks one interval after
        ' the last resize instead of during a series of them.
        Timer34.Enabled = False
        Timer34.Enabled = True

    End Sub

    ''' <summary>
    ''' On each panel, a tab showing "Tab +" is right-aligned alone; otherwise its companion "b" tab
    ''' is right-aligned and the main tab sits just left of it.
    ''' </summary>
    Public Sub resizingTabs()

        On Error Resume Next

        If Tab1.Text = "Tab +" Then
            Tab1.Left = Panel14.Width - Tab1.Width
        Else
            Tab1.Left = Panel14.Width - Tab1.Width - Tab1b.Width
            Tab1b.Left = Panel14.Width - Tab1b.Width
        End If

        If Tab2.Text = "Tab +" Then
            Tab2.Left = Panel15.Width - Tab2.Width
        Else
            Tab2.Left = Panel15.Width - Tab2.Width - Tab2b.Width
            Tab2b.Left = Panel15.Width - Tab2b.Width
        End If

        Panel14.Refresh()
        Panel15.Refresh()

    End Sub

    ''' <summary>
    ''' Sets the preview height from its width at a 1 to 0.72 ratio, times 1.5 when stacked, then
    ''' limits it to the space above Panel11 but never below Form2's previewMinHeight. Example:
    ''' width 288 gives 400, which fits in 700 of space, so the height is 400; stacked it would be
    ''' 600.
    ''' </summary>
    Public Sub resizingQuickview()

        On Error Resume Next

        Dim stacked As Integer = 0
        ' Stacking applies only with panes above each other in Layout 2 on a screen taller than
        ' wide.
        Dim horiz As Boolean = DateifensterÜbereinanderToolStripMenuItem.Checked And GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2
        If horiz And My.Computer.Screen.Bounds.Height > My.Computer.Screen.Bounds.Width Then stacked = 1

        If stacked = 1 Then
            If rightContainer.Width / 0.72 * 1.5 > (rightContainer.Height - Panel11.Height) Then
                If rightContainer.Height - Panel11.Height < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = rightContainer.Height - Panel11.Height
                End If
            Else
                If rightContainer.Width / 0.72 * 1.5 < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = rightContainer.Width / 0.72 * 1.5
                End If
            End If
        Else
            If rightContainer.Width / 0.72 > (rightContainer.Height - Panel11.Height) Then
                If rightContainer.Height - Panel11.Height < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = rightContainer.Height - Panel11.Height
                End If
            Else
                If rightContainer.Width / 0.72 < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = rightContainer.Width / 0.72
                End If
            End If
        End If

        ' Border lines follow the preview's right and bottom edges, and Panel11 starts 1 pixel
        ' below the preview.
        Line14.Left = Vorschau.Width - 1
        Line12.Top = Vorschau.Height - 1
        Panel11.Top = Vorschau.Top + Vorschau.Height + 1
        Line5.Left = rightContainer.Width - 1

        rightContainer.Refresh()

    End Sub

    ''' <summary>
    ''' Moves the active pane, chosen by Form2.Fenster, to its parent folder by cutting the path
    ''' after the last backslash before the final character. Example: "C:\Users\Docs\" becomes
    ''' "C:\Users\". A root such as "C:\" has no earlier backslash, so nothing changes and nothing
    ''' is reloaded.
    ''' </summary>
    Sub Übergeordnet()

        On Error Resume Next
        Dim i As Integer
        If Form2.Fenster.Text = "2" Then


            ' Starting at length − 1 skips the trailing backslash of the current folder.
            For i = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form2.Location_b.Text, i), 1) = "\" Then
                    Form2.Location_b.Text = Strings.Left(Form2.Location_b.Text, i)
                    EinlesenLokal()
                    Exit For

                End If
            Next


        Else
            For i = Len(Form2.Location.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form2.Location.Text, i), 1) = "\" Then
                    Form2.Location.Text = Strings.Left(Form2.Location.Text, i)
                    EinlesenLokal()
                    Exit For
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Sets the active pane to its root folder and always reloads.
    ''' </summary>
    Sub Stammordner()
        On Error Resume Next
        ' Under the OneDrive header the root is the OneDrive folder, otherwise the drive root.
        Dim UOne As String = Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9) & "OneDrive" & "\"
        If Form2.Fenster.Text = "2" Then
            If Strings.Left(HeaderTitle2.Text, 9) = "OneDrive\" Then
                Form2.Location_b.Text = UOne
            Else
                ' The drive root is the first two characters plus a backslash, so "D:\Data\"
                ' becomes "D:\".
                Form2.Location_b.Text = Strings.Left(Form2.Location_b.Text, 2) & "\"
            End If
        Else
            If Strings.Left(HeaderTitle1.Text, 9) = "OneDrive\" Then
                Form2.Location.Text = UOne
            Else
                Form2.Location.Text = Strings.Left(Form2.Location.Text, 2) & "\"
            End If
        End If
        EinlesenLokal()
    End Sub

End Class
