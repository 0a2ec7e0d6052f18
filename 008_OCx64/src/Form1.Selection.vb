' Handles commands that act on the file selection in a two-pane file window: an EXIF summary for
' the selected image, a drive list placed under either pane, a dialog for selecting or unselecting
' items by mask, and selecting or clearing all entries. State is shared through text fields on
' Form2: Fenster holds the active pane ("2" or otherwise pane 1), lang is "1" for English, and
' Location and Location_b hold the two panes' paths. navContainerFenster records which pane the
' drive list currently serves. Each toolbar handler follows one order: remember the active pane,
' hide MainMenu while leaveQuickview is 1, restore the pane, focus its list, then run the command.
Imports Microsoft.Win32
Imports System.Security
Imports System.Runtime.InteropServices
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With On Error Resume Next a failing step is skipped and the method carries on. With no
    ''' selected item, SelectedItems(0) fails, no image is loaded and the method returns.
    ''' </summary>
    Sub showEXIF()
        On Error Resume Next
        ' Clearing first matters: if the load below fails and is skipped, the image stays Nothing
        ' and the check after it stops the method, rather than showing EXIF data from an earlier
        ' image.
        Form2.EXIF_Field.Image = Nothing

        If Form2.Fenster.Text = "2" Then
            'EXIF-Darstellung für 2 Fenster
            Form2.EXIF_Field.Image = Image.FromFile(Form2.Location_b.Text & ListView2.SelectedItems(0).Text)
        Else
            'EXIF-Darstellung für 1 Fenster
            Form2.EXIF_Field.Image = Image.FromFile(Form2.Location.Text & ListView1.SelectedItems(0).Text)
        End If
        ' Reached with Nothing when no item is selected or the file is not a readable image.
        If Form2.EXIF_Field.Image Is Nothing Then Exit Sub


        Form62.ListBox1.Items.Clear()

        Dim encoding As System.Text.Encoding
        Dim fid As String

        encoding = System.Text.Encoding.Default
        ' Indexes 1 to 7 hold one label each. Index 0 and indexes 8 to 10 are never filled.
        Dim wert1(10) As String


        If Form2.lang.Text = "1" Then
            ' English
            wert1(1) = "Camera manufacturer: "
            wert1(2) = "Camera model: "
            wert1(3) = "Software version: "
            wert1(4) = "Date: "
            wert1(5) = "Objective manufacturer: "
            wert1(6) = "Objective model: "
            wert1(7) = "Flash: "
        Else
            ' Deutsch
            wert1(1) = "Kamerahersteller: "
            wert1(2) = "Kameramodell: "
            wert1(3) = "Softwareversion: "
            wert1(4) = "Aufnahmedatum: "
            wert1(5) = "Objektivhersteller: "
            wert1(6) = "Objektivmodell: "
            wert1(7) = "Blitz: "
        End If

        ' Each EXIF tag is matched by its id in hexadecimal without leading zeros, so id 271
        ' becomes "10F". Its value is appended to the matching label. A label whose tag is absent
        ' is still listed later, with nothing after the colon.
        For Each pi As Imaging.PropertyItem In Form2.EXIF_Field.Image.PropertyItems
            fid = pi.Id.ToString("X")

            If fid = "10F" Then
                ' The length pi.Len - 1 drops the final byte, the null terminator of an ASCII EXIF
                ' value. A zero-length value makes GetString fail, that statement is skipped and
                ' the label stays bare.
                wert1(1) = wert1(1) & encoding.GetString(pi.Value, 0, pi.Len - 1)
            End If

            If fid = "110" Then
                wert1(2) = wert1(2) & encoding.GetString(pi.Value, 0, pi.Len - 1)
            End If

            If fid = "131" Then
                wert1(3) = wert1(3) & encoding.GetString(pi.Value, 0, pi.Len - 1)
            End If

            If fid = "A433" Then
                wert1(5) = wert1(5) & encoding.GetString(pi.Value, 0, pi.Len - 1)
            End If

            If fid = "A434" Then
                wert1(6) = wert1(6) & encoding.GetString(pi.Value, 0, pi.Len - 1)
            End If

            If fid = "9003" Then
                wert1(4) = wert1(4) & encoding.GetString(pi.Value, 0, pi.Len - 1)
            End If

            If fid = "9209" Then
                ' Only the first byte of the value is tested. For example, byte 0x19 gives Asc 25,
                ' Hex gives "19", it matches and "online" or "eingeschaltet" is appended. A value
                ' such as 0x10 gives "10", matches none and appends "not used".
                If Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "1" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "5" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "7" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "9" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "D" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "F" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "19" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "1D" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "1F" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "41" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "45" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "47" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "49" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "4D" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "4F" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "59" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "5D" Or
                    Hex(Asc(encoding.GetString(pi.Value, 0, 1))) = "5F" Then
                    If Form2.lang.Text = "1" Then
                        wert1(7) = wert1(7) & "online"
                    Else
                        wert1(7) = wert1(7) & "eingeschaltet"
                    End If
                Else
                    If Form2.lang.Text = "1" Then
                        wert1(7) = wert1(7) & "not used"
                    Else
                        wert1(7) = wert1(7) & "nicht verwendet"
                    End If
                End If
            End If

        Next

        Dim i2 As Integer

        ' Lines are always added in the fixed order 1 to 7, whatever order the tags appear in the
        ' file.
        For i2 = 1 To 7
            Form62.ListBox1.Items.Add(wert1(i2))
        Next

        ' Image.FromFile keeps the file open until the image is disposed. Disposing here frees the
        ' file before the modal dialog blocks this method.
        Form2.EXIF_Field.Image.Dispose()
        Form62.initForm()
        Form62.ShowDialog()


    End Sub

    Sub showNavRight()
        On Error Resume Next

        ' If the list is already open for pane 2, nothing is rebuilt. showNavLeft hides the list
        ' first so that this guard does not stop it from reusing this method for pane 1.
        If NavContainer.Visible And navContainerFenster = 2 Then
            Exit Sub
        End If

        Dim zuF As String


        ' The active pane is read before hideMenus runs, and it is used at the end to return focus
        ' to that pane's list.
        zuF = Form2.Fenster.Text

        navContainerFenster = 2

        hideMenus()


        ' All 26 drive buttons are hidden first so that buttons left over from drives that have
        ' since gone do not stay visible. Only the first 26 drives get a button (x = 0 maps to
        ' NavCDrv4, up to x = 25 on NavCDrv29), and any further drive is not shown.
        NavCDrv4.Visible = False
        NavCDrv5.Visible = False
        NavCDrv6.Visible = False
        NavCDrv7.Visible = False
        NavCDrv8.Visible = False
        NavCDrv9.Visible = False
        NavCDrv10.Visible = False
        NavCDrv11.Visible = False
        NavCDrv12.Visible = False
        NavCDrv13.Visible = False
        NavCDrv14.Visible = False
        NavCDrv15.Visible = False
        NavCDrv16.Visible = False
        NavCDrv17.Visible = False
        NavCDrv18.Visible = False
        NavCDrv19.Visible = False
        NavCDrv20.Visible = False
        NavCDrv21.Visible = False
        NavCDrv22.Visible = False
        NavCDrv23.Visible = False
        NavCDrv24.Visible = False
        NavCDrv25.Visible = False
        NavCDrv26.Visible = False
        NavCDrv27.Visible = False
        NavCDrv28.Visible = False
        NavCDrv29.Visible = False

        Dim x As Integer
        Dim txt As String
        Dim links As Integer
        Dim oben As Integer

        For x = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' Label text is the first two characters of the root plus any volume label. For
            ' example, root "C:\" with label "System" gives "C: [System]", and with an empty label
            ' just "C:".
            txt = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives(x).ToString(), 2)
            If My.Computer.FileSystem.Drives(x).VolumeLabel = "" Then
            Else
                txt = txt & " [" & My.Computer.FileSystem.Drives(x).VolumeLabel & "]"
            End If

            If x = 0 Then
                NavCDrv4.Text = txt
                NavCDrv4.Visible = True
            End If

            If x = 1 Then
                NavCDrv5.Text = txt
                NavCDrv5.Visible = True
            End If

            If x = 2 Then
                NavCDrv6.Text = txt
                NavCDrv6.Visible = True
            End If

            If x = 3 Then
                NavCDrv7.Text = txt
                NavCDrv7.Visible = True
            End If

            If x = 4 Then
                NavCDrv8.Text = txt
                NavCDrv8.Visible = True
            End If

            If x = 5 Then
                NavCDrv9.Text = txt
                NavCDrv9.Visible = True
            End If

            If x = 6 Then
                NavCDrv10.Text = txt
                NavCDrv10.Visible = True
            End If

            If x = 7 Then
                NavCDrv11.Text = txt
                NavCDrv11.Visible = True
            End If

            If x = 8 Then
                NavCDrv12.Text = txt
                NavCDrv12.Visible = True
            End If

            If x = 9 Then
                NavCDrv13.Text = txt
                NavCDrv13.Visible = True
            End If

            If x = 10 Then
                NavCDrv14.Text = txt
                NavCDrv14.Visible = True
            End If

            If x = 11 Then
                NavCDrv15.Text = txt
                NavCDrv15.Visible = True
            End If

            If x = 12 Then
                NavCDrv16.Text = txt
                NavCDrv16.Visible = True
            End If

            If x = 13 Then
                NavCDrv17.Text = txt
                NavCDrv17.Visible = True
            End If

            If x = 14 Then
                NavCDrv18.Text = txt
                NavCDrv18.Visible = True
            End If

            If x = 15 Then
                NavCDrv19.Text = txt
                NavCDrv19.Visible = True
            End If

            If x = 16 Then
                NavCDrv20.Text = txt
                NavCDrv20.Visible = True
            End If

            If x = 17 Then
                NavCDrv21.Text = txt
                NavCDrv21.Visible = True
            End If

            If x = 18 Then
                NavCDrv22.Text = txt
                NavCDrv22.Visible = True
            End If

            If x = 19 Then
                NavCDrv23.Text = txt
                NavCDrv23.Visible = True
            End If

            If x = 20 Then
                NavCDrv24.Text = txt
                NavCDrv24.Visible = True
            End If

            If x = 21 Then
                NavCDrv25.Text = txt
                NavCDrv25.Visible = True
            End If

            If x = 22 Then
                NavCDrv26.Text = txt
                NavCDrv26.Visible = True
            End If

            If x = 23 Then
                NavCDrv27.Text = txt
                NavCDrv27.Visible = True
            End If

            If x = 24 Then
                NavCDrv28.Text = txt
                NavCDrv28.Visible = True
            End If

            If x = 25 Then
                NavCDrv29.Text = txt
                NavCDrv29.Visible = True
            End If


        Next

        links = 0
        oben = 0

        ' When the panes are stacked, the list is pushed right by the bookmark panel when that
        ' panel is shown, and pushed down by pane 1 and Panel5 so that it sits over pane 2. Side
        ' by side, it is aligned to pane 2's left edge.
        If DateifensterÜbereinanderToolStripMenuItem.Checked = True Then
            If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
                links = leftContainer.Width
            End If

            NavContainer.Left = nav2F.Left + Dateifenster2.Padding.Left + links
            oben = Dateifenster1.Height + Panel5.Height
        Else
            NavContainer.Left = Dateifenster2.Left + nav2F.Left + Dateifenster2.Padding.Left
        End If

        NavContainer.BringToFront()

        Dim HPos As Integer = 0

        ' When the window is not maximized, the Mover_T bar occupies space at the top, so its
        ' height is added.
        If isMaximized = 0 Then
            HPos = Mover_T.Height
        End If

        ' The registry value Show_Menu_always, read with a default of 0, adds the menu strip
        ' height only outside full-screen mode.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And Not GanzerBildschirmToolStripMenuItem.Checked Then
            ' Menü-ToolBar zeigen
            NavContainer.Top = Header.Height + MenuStrip1.Height + Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + oben + HPos
        Else
            ' Menü-ToolBar verstecken
            NavContainer.Top = Header.Height + Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + oben + HPos
        End If


        ' Full screen overrides the position above. Header, menu and Mover_T heights are left out.
        If GanzerBildschirmToolStripMenuItem.Checked Then
            NavContainer.Top = Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + oben
        End If


        ' The height reaches the bottom of ToolStrip2, minus the spacer and its margins, plus the
        ' network notice panel.
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height

        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height


        NavContainer.Visible = True

        ' Buttons 10 and 11 are enabled by default and disabled for a three-character location
        ' such as "D:\", or when pane 2's header reads "OneDrive\".
        ToolStripButton10.Enabled = True
        ToolStripButton11.Enabled = True

        If Len(Form2.Location_b.Text) = 3 Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If

        If HeaderTitle2.Text = "OneDrive" & "\" Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If


        If zuF = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The drive list is the same for both panes: showNavRight builds and shows it, then it is
    ''' moved under pane 1's header and serves pane 1.
    ''' </summary>
    Sub showNavLeft()
        On Error Resume Next

        If NavContainer.Visible And navContainerFenster = 1 Then
            Exit Sub
        End If

        ' Hiding first lets showNavRight pass its guard even when the list is open for pane 2, so
        ' the list is always rebuilt and placed before it is moved.
        NavContainer.Visible = False
        showNavRight()
        ' Set after the call because showNavRight always leaves the value at 2.
        navContainerFenster = 1

        ' Stacked panes: pane 1 lies above pane 2, so the list moves up by pane 1 and Panel5.
        If DateifensterÜbereinanderToolStripMenuItem.Checked = True Then
            NavContainer.Top = NavContainer.Top - Dateifenster1.Height - Panel5.Height
        Else
            ' Side by side, only Left changes. Top from showNavRight already fits both panes.
            NavContainer.Left = Dateifenster1.Left + nav1F.Left + Dateifenster1.Padding.Left
        End If

        ' The buttons are re-evaluated against pane 1's location and header, replacing the state
        ' showNavRight derived from pane 2.
        ToolStripButton10.Enabled = True
        ToolStripButton11.Enabled = True

        If Len(Form2.Location.Text) = 3 Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If

        If HeaderTitle1.Text = "OneDrive" & "\" Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If

    End Sub

    Private Sub ToolStripButton23_Click(sender As Object, e As EventArgs) Handles ToolStripButton23.Click
        On Error Resume Next

        Dim x1 As String
        ' The active pane is saved because it is written back after MainMenu is hidden, so the
        ' command below acts on the pane that was active at the click.
        x1 = Form2.Fenster.Text

        ' leaveQuickview is 1 only while MainMenu is being hidden, and is reset straight after.
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0


        Form2.Fenster.Text = x1

        If x1 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        GruppeAuswählen()

    End Sub

    Sub GruppeAuswählen()
        On Error Resume Next

        checkHideMenu()

        ' The German title is the default. English text replaces it and the button and label
        ' captions only when lang is "1".
        Form4.Text = "Gruppe auswählen"

        If Form2.lang.Text = "1" Then
            Form4.Text = "Select Group"

            Form4.Button2.Text = "Cancel"

            Form4.Label1.Text = "Mask:"
        End If

        ' Stacked panes: the dialog is centred horizontally on pane 1's width, shifted by the
        ' bookmark panel when it is shown. Vertically it sits below header, nav bar and any
        ' visible menu strip. For example, with Me.Top 100, Header 40, Nav 30, hidden menu, pane 1
        ' height 300 and dialog height 100, pane 1 gives 100 + 40 + 30 + 150 - 50 = 270.
        If DateifensterÜbereinanderToolStripMenuItem.Checked = True Then
            Dim neuerHor As Double
            Dim neuerVert As Integer


            neuerHor = Me.Left + Dateifenster1.Width / 2 - Form4.Width / 2

            neuerVert = Me.Top + Header.Height + Nav.Height

            If MenuStrip1.Visible = True Then
                neuerVert = neuerVert + MenuStrip1.Height
            End If


            If Form2.Fenster.Text = "2" Then
                ' For pane 2, a further Dateifenster2 height plus Panel5 is added before centring.
                neuerVert = neuerVert + Dateifenster2.Height + Panel5.Height + Dateifenster1.Height / 2 - Form4.Height / 2
            Else
                neuerVert = neuerVert + Dateifenster1.Height / 2 - Form4.Height / 2
            End If

            If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
                neuerHor = neuerHor + leftContainer.Width
            End If

            Form4.Left = neuerHor
            Form4.Top = neuerVert
        Else
            ' Side by side, the dialog is always centred vertically on the whole window. Assigning
            ' the Double result to Top rounds it to a whole pixel.
            Form4.Top = Me.Top + Me.Height / 2 - Form4.Height / 2

            Dim neuerHor As Integer

            neuerHor = Me.Left

            If Form2.Fenster.Text = "2" Then
                If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
                    neuerHor = neuerHor + leftContainer.Width
                End If

                ' The registry Layout value, read with a default of 2, adds rightContainer's width
                ' only when it equals 1. With pane 1's width and the Panel3 splitter added, this
                ' moves the centre point into pane 2.
                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                    neuerHor = neuerHor + rightContainer.Width
                End If

                neuerHor = neuerHor + Dateifenster1.Width + Panel3.Width
                neuerHor = neuerHor + Dateifenster2.Width / 2 - Form4.Width / 2
            Else
                If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
                    neuerHor = neuerHor + leftContainer.Width
                End If

                neuerHor = neuerHor + Dateifenster1.Width / 2 - Form4.Width / 2
            End If

            Form4.Left = neuerHor

        End If


        ' The dialog opens with the last mask from maskSlot. Timer1 is switched on only when that
        ' mask is non-empty, while Timer2 is always switched on.
        Form4.TextBox1.Text = maskSlot
        Form4.Timer1.Enabled = False
        Form4.Label2.Text = ""

        If Form4.TextBox1.Text = "" Then
        Else
            Form4.Timer1.Enabled = True
        End If

        Form4.Timer2.Enabled = True

        ' Modal, so this method returns only after Form4 is closed.
        Form4.ShowDialog()
    End Sub

    Private Sub ToolStripButton24_Click(sender As Object, e As EventArgs) Handles ToolStripButton24.Click
        On Error Resume Next

        Dim x1 As String
        ' Same order as the other toolbar handlers: save the pane, hide MainMenu with
        ' leaveQuickview raised, restore the pane and focus its list.
        x1 = Form2.Fenster.Text

        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0


        Form2.Fenster.Text = x1

        If x1 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        GruppenauswahlAufheben()

    End Sub

    Sub GruppenauswahlAufheben()
        On Error Resume Next


        checkHideMenu()

        ' Placement and setup match GruppeAuswählen line for line. Only Form4's title differs
        ' here.
        Form4.Text = "Gruppenauswahl aufheben"

        If Form2.lang.Text = "1" Then
            Form4.Text = "Unselect Group"
            Form4.Button2.Text = "Cancel"
            Form4.Label1.Text = "Mask:"
        End If

        If DateifensterÜbereinanderToolStripMenuItem.Checked = True Then
            Dim neuerHor As Double
            Dim neuerVert As Integer

            neuerHor = Me.Left + Dateifenster1.Width / 2 - Form4.Width / 2
            neuerVert = Me.Top + Header.Height + Nav.Height

            If MenuStrip1.Visible = True Then
                neuerVert = neuerVert + MenuStrip1.Height
            End If

            ' For pane 2, the dialog is moved down past one pane height and Panel5 before
            ' centring.
            If Form2.Fenster.Text = "2" Then
                neuerVert = neuerVert + Dateifenster2.Height + Panel5.Height + Dateifenster1.Height / 2 - Form4.Height / 2
            Else
                neuerVert = neuerVert + Dateifenster1.Height / 2 - Form4.Height / 2
            End If

            If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
                neuerHor = neuerHor + leftContainer.Width
            End If

            Form4.Left = neuerHor
            Form4.Top = neuerVert
        Else
            Form4.Top = Me.Top + Me.Height / 2 - Form4.Height / 2

            Dim neuerHor As Integer

            neuerHor = Me.Left

            ' Side by side, the dialog is centred in pane 2 by adding the widths of the panels to
            ' its left and pane 1 plus the Panel3 splitter.
            If Form2.Fenster.Text = "2" Then
                If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
                    neuerHor = neuerHor + leftContainer.Width
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                    neuerHor = neuerHor + rightContainer.Width
                End If

                neuerHor = neuerHor + Dateifenster1.Width + Panel3.Width
                neuerHor = neuerHor + Dateifenster2.Width / 2 - Form4.Width / 2
            Else
                If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
                    neuerHor = neuerHor + leftContainer.Width
                End If

                neuerHor = neuerHor + Dateifenster1.Width / 2 - Form4.Width / 2
            End If

            Form4.Left = neuerHor

        End If


        ' Shares maskSlot with GruppeAuswählen, so both dialogs open with the same last mask.
        Form4.TextBox1.Text = maskSlot
        Form4.Timer1.Enabled = False
        Form4.Label2.Text = ""

        If Form4.TextBox1.Text = "" Then
        Else
            Form4.Timer1.Enabled = True
        End If

        Form4.Timer2.Enabled = True

        Form4.ShowDialog()

    End Sub

    Private Sub ToolStripButton25_Click(sender As Object, e As EventArgs) Handles ToolStripButton25.Click
        On Error Resume Next

        Dim x1 As String
        ' The pane is saved before MainMenu is hidden and written back afterwards.
        x1 = Form2.Fenster.Text

        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0


        Form2.Fenster.Text = x1

        If x1 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        AllesMarkieren()

    End Sub

    Sub AllesMarkieren()
        On Error Resume Next

        ' With On Error Resume Next, a failing step does not skip the reset to the arrow cursor at
        ' the end.
        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        Dim n As Integer
        Dim n2 As Integer

        If Form2.Fenster.Text = "2" Then
            For n = 0 To ListView2.Items.Count - 1
                ' The ".." entry is skipped, so it is never selected. Every other item in the
                ' active pane's list is selected, and the other pane is left unchanged.
                If ListView2.Items(n).Text = ".." Then

                Else
                    ListView2.Items(n).Selected = True
                End If
            Next
        Else
            For n2 = 0 To ListView1.Items.Count - 1
                If ListView1.Items(n2).Text = ".." Then

                Else
                    ListView1.Items(n2).Selected = True
                End If
            Next
        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub ToolStripButton26_Click(sender As Object, e As EventArgs) Handles ToolStripButton26.Click
        On Error Resume Next

        Dim x1 As String
        ' Same save, hide and restore order before the selection is cleared.
        x1 = Form2.Fenster.Text

        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0


        Form2.Fenster.Text = x1

        If x1 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        MarkierungAufheben()

    End Sub

    Sub MarkierungAufheben()
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        Dim n As Integer
        Dim n2 As Integer

        ' Unlike AllesMarkieren, this clears every item, the ".." entry included, and only in the
        ' active pane.
        If Form2.Fenster.Text = "2" Then
            For n = 0 To ListView2.Items.Count - 1
                ListView2.Items(n).Selected = False
            Next
        Else
            For n2 = 0 To ListView1.Items.Count - 1
                ListView1.Items(n2).Selected = False
            Next
        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub ToolStripButton27_Click(sender As Object, e As EventArgs) Handles ToolStripButton27.Click
        On Error Resume Next

        Dim x1 As String
        ' The pane is saved and restored around hiding MainMenu, and its list is focused before
        ' the selection is inverted.
        x1 = Form2.Fenster.Text

        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0


        Form2.Fenster.Text = x1

        If x1 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        MarkierungUmkehren()

    End Sub

End Class
