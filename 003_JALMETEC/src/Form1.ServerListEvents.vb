' Runs the server-side list (ListView2) of a two-pane file window and the delete, copy, rename and
' new-folder actions shared by both panes. Shared state is kept in Form3 text boxes: Fenster holds
' the active pane ("1" local list, "2" server list), locationServer and locationLocal hold the
' current paths, lang "1" selects English, and isOptical is filled by checkIfOptical. Focus, mouse
' and key handlers set Fenster first, so later actions know which pane they act on. Actions copy
' Fenster into Fenster_Copy, call prepareFileOPsMini, check the selection, then open Form6 or
' Form7 modally with mode 1 for the server pane and 0 for the local one. A timer polls drives and
' display settings and refreshes the form when they change.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks which pane a drag started from. MouseDown on this list sets it to "2", and
    ''' ListView2_DragDrop copies only when it holds "1".
    ''' </summary>
    Dim ddStartFenster$
    ''' <summary>
    ''' Drive signature that Timer8_Tick compares with a freshly built one. A mismatch triggers
    ''' EinlesenLaufwerke.
    ''' </summary>
    Dim laufwerksListe$

    ''' <summary>
    ''' Keeps columns 4 to 6 collapsed and, once startup is done, saves the widths of the visible
    ''' columns to the registry through SaveSetting.
    ''' </summary>
    Private Sub ListView2_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView2.ColumnWidthChanged
        On Error Resume Next

        ' If any of the three hidden columns has a width above 0, the column just resized is
        ' forced back to 0, so a user drag cannot expose them.
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            If ListView2.Columns(4).Width > 0 Or ListView2.Columns(5).Width > 0 Or ListView2.Columns(6).Width > 0 Then ListView2.Columns(e.ColumnIndex).Width = 0
        End If

        ' Widths set while the form is loading are not written, so the stored values are not
        ' overwritten during setup.
        If startUpCompleted = 0 Then Exit Sub

        ' A change to column 0, 1, 2 or 3 writes all four widths, 0 to 3, together.
        If e.ColumnIndex <= 3 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col0", ListView2.Columns(0).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col1", ListView2.Columns(1).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col2", ListView2.Columns(2).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col3", ListView2.Columns(3).Width)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same collapse rule while the column border is still being dragged, so a hidden
    ''' column snaps back at once instead of only after the drag ends.
    ''' </summary>
    Private Sub ListView2_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView2.ColumnWidthChanging
        On Error Resume Next
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            If ListView2.Columns(4).Width > 0 Or ListView2.Columns(5).Width > 0 Or ListView2.Columns(6).Width > 0 Then ListView2.Columns(e.ColumnIndex).Width = 0
        End If
    End Sub

    ''' <summary>
    ''' Acts only when exactly one row is selected. ".." goes up one level, a folder goes down, and
    ''' a file does nothing.
    ''' </summary>
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        On Error Resume Next
        If ListView2.SelectedItems.Count <> 1 Then Exit Sub
        Dim selectionText = ListView2.SelectedItems(0).Text

        If selectionText = ".." Then
            ' Walks back from the second-to-last character to find the previous "/", skipping the
            ' trailing one. For "/pub/docs/" (length 10) the search stops at i=5 and the path
            ' becomes "/pub/". For the root "/" the loop has no steps and nothing changes.
            For i = Len(Form3.locationServer.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form3.locationServer.Text, i), 1) = "/" Then
                    Form3.locationServer.Text = Strings.Left(Form3.locationServer.Text, i)
                    EinlesenServer()
                    Exit For
                End If
            Next i
        ElseIf ListView2.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(0).SubItems(2).Text = "Folder" Then
            Form3.locationServer.Text = Form3.locationServer.Text + selectionText + "/"
            EinlesenServer()
        Else
        End If
    End Sub

    ''' <summary>
    ''' A drop copies the dragged selection into this pane by calling the copy menu handler. Drops
    ''' of items dragged from this same list are ignored.
    ''' </summary>
    Private Sub ListView2_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView2.DragDrop
        On Error Resume Next
        ' ListView2_ItemDrag sets startDragIn to 2, so a value of 2 here means the drag began in
        ' this list. The flag is cleared and nothing is copied.
        If startDragIn = 2 Then
            startDragIn = 0
            Exit Sub
        End If

        ' Cleared on every other path too, so a stale value cannot block the next drop.
        startDragIn = 0

        If ddStartFenster = "1" Then
            'Auf anderem Fenster gestartet, die Rechte aktivieren
        Else
            Exit Sub
        End If
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ListView2_DragEnter(sender As Object, e As DragEventArgs) Handles ListView2.DragEnter
        On Error Resume Next
        ' Accepts only the custom format name that the ItemDrag handlers put on the DataObject.
        ' The payload itself is an empty string.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move

            ' The enter sound plays only while the local pane is active. playDragLeaveSound arms
            ' the matching sound in ListView2_DragLeave.
            If Form3.Fenster.Text = "1" Then
                playDragLeaveSound = 1
                dragEnterSound()
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListView2_DragLeave(sender As Object, e As EventArgs) Handles ListView2.DragLeave
        On Error Resume Next
        ' The leave sound needs both the armed flag and the local pane still active. If the active
        ' pane has changed, the flag is disarmed instead.
        If playDragLeaveSound = 1 Then
            If Form3.Fenster.Text = "1" Then
                dragLeavingSound()
            Else
                playDragLeaveSound = 0
            End If
        End If
    End Sub

    Private Sub ListView2_GotFocus(sender As Object, e As EventArgs) Handles ListView2.GotFocus
        On Error Resume Next

        ' Timer3 is restarted, by switching it off and on, only when focus arrives from the other
        ' pane. Refocusing the same pane leaves the running interval alone.
        If Form3.Fenster.Text = "2" Then
            'Bereits beim Fenster 2 gewesen
        Else
            Timer3.Enabled = False
            Timer3.Enabled = True
        End If

        Form3.Fenster.Text = "2"
        ' Greys the local header and highlights the server header. A darker highlight is used when
        ' highContrast is 1.
        HeaderTitle1.BackColor = Color.FromArgb(180, 188, 196)

        If highContrast = 1 Then
            HeaderTitle2.BackColor = Color.FromArgb(109, 140, 170)
        Else
            HeaderTitle2.BackColor = Color.FromArgb(143, 168, 193)
        End If
    End Sub

    Private Sub ListView2_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView2.ItemDrag
        On Error Resume Next
        ' Marks the drag as started in this list, so a drop back onto it is ignored by
        ' ListView2_DragDrop.
        startDragIn = 2
        ' sender is typed Object, so DoDragDrop is bound late. Only the format name matters to the
        ' DragEnter checks.
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", ""), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Taste holds the modifier state: 0 none, 1 Alt (Keys.Menu), 2 Shift or Ctrl, reset in
    ''' ListView2_KeyUp. A modifier is recorded at the end, so the key that sets Taste is itself
    ''' handled with the old state.
    ''' </summary>
    Private Sub ListView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView2.KeyDown
        On Error Resume Next
        Form3.Fenster.Text = "2"

        ' Enter without a modifier behaves like a double-click on the selected row.
        If Taste = 0 And e.KeyCode = Keys.Enter Then ListView2_DoubleClick(Me, e)

        If Taste = 1 Then
            ' With Alt held, F1 or F2 opens the left or right navigation and moves focus to
            ' ToolStrip2. navOpenedByKey = 1 stops Form1_MouseMove from closing it right away.
            If e.KeyCode = Keys.F1 Then
                navOpenedByKey = 1
                showNavLeft()
                ToolStrip2.Focus()
            End If

            If e.KeyCode = Keys.F2 Then
                navOpenedByKey = 1
                showNavRight()
                ToolStrip2.Focus()
            End If
        Else
            If e.KeyCode = Keys.Back Then
                ' A path of length 1, the server root, has no parent, so Backspace does nothing.
                ' Otherwise the same parent search as for ".." runs.
                If Len(Form3.locationServer.Text) = 1 Then Exit Sub
                For i = Len(Form3.locationServer.Text) - 1 To 1 Step -1
                    If Strings.Right(Strings.Left(Form3.locationServer.Text, i), 1) = "/" Then
                        Form3.locationServer.Text = Strings.Left(Form3.locationServer.Text, i)
                        EinlesenServer()
                        Exit For
                    End If
                Next i
            End If

            If e.KeyCode = Keys.ShiftKey Or e.KeyCode = Keys.ControlKey Then Taste = 2
            If e.KeyCode = Keys.Menu Then Taste = 1
        End If
    End Sub

    ''' <summary>
    ''' Only the left button deletes. Open menus are closed first.
    ''' </summary>
    Private Sub buttonDelete_MouseDown(sender As Object, e As MouseEventArgs) Handles buttonDelete.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        hideMenus()
        Löschen()
    End Sub

    ''' <summary>
    ''' Deletes the selection of the active pane after checks and a confirmation. It is shared by
    ''' the delete button and both delete menu items.
    ''' </summary>
    Sub Löschen()
        On Error Resume Next
        Form3.Fenster_Copy.Text = Form3.Fenster.Text

        Dim i, i2 As Integer
        prepareFileOPsMini()

        ' ".." is deselected so it can never be deleted. If nothing remains selected, the method
        ' exits without a prompt.
        If Form3.Fenster.Text = "2" Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(i).Text = ".." Then
                    ListView2.SelectedItems(i).Selected = False
                End If
            Next
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
        Else
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(i).Text = ".." Then
                    ListView1.SelectedItems(i).Selected = False
                End If
            Next
            If ListView1.SelectedItems.Count = 0 Then Exit Sub

            'Optical Check
            checkIfOptical(Strings.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Delete")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Löschen")
                End If
                Exit Sub
            End If
        End If

        Dim checkError
        i2 = 0
        ' Only local items are checked. Each selected name must still exist as a file or a folder
        ' under locationLocal. The first missing one sets i2 = 1 and ends the loop.
        If Form3.Fenster.Text = "1" Then
            For i = 0 To ListView1.SelectedItems.Count - 1
                checkError = 0
                If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(i).Text) = True Then checkError = 1
                If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(i).Text) = True Then checkError = 1

                If checkError = 0 Then
                    i2 = 1
                    Exit For
                End If
            Next
        End If

        ' One missing object cancels the whole delete, not just that item.
        If i2 = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("At least one of the selected objects does not exist anymore. The process was canceled.", MsgBoxStyle.Critical, "Delete")
            Else
                MsgBox("Mindestens eines der ausgewählten Objekte existiert nicht mehr. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, "Löschen")
            End If
            Exit Sub
        End If

        Dim ordnerCount, dateierCount, forCounter As Integer
        Dim Objektarray(30000) As String
        Dim totalFiles = 0
        Dim str, caption As String

        If Form3.Fenster.Text = "2" Then
            ' FTP-Aktion
            If Form3.lang.Text = "1" Then
                caption = "Delete"
                str = "Do you want to delete "

                ' One item is named in quotes, and several are given as a count, for example
                ' "these 3 Objects?".
                If ListView2.SelectedItems.Count = 1 Then
                    str = str & Chr(34) & ListView2.SelectedItems(0).Text & Chr(34) & "?" & vbNewLine & "Recovering from the Recycle Bin is not possible."
                Else
                    str = str & "these " & ListView2.SelectedItems.Count.ToString() & " Objects?" & vbNewLine & "Recovering from the Recycle Bin is not possible."
                End If
            Else
                caption = "Löschen"
                str = "Möchten Sie "

                If ListView2.SelectedItems.Count = 1 Then
                    str = str & Chr(34) & ListView2.SelectedItems(0).Text & Chr(34) & " löschen?" & vbNewLine & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                Else
                    str = str & "diese " & ListView2.SelectedItems.Count.ToString() & " Objekte löschen?" & vbNewLine & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                End If
            End If

            'MsgBox-Abfrage
            Dim response As MsgBoxResult
            response = MsgBox(str, MsgBoxStyle.YesNo + MsgBoxStyle.Question, caption)

            ' Anything but No, here only Yes, opens Form7 modally in server mode 1, which takes
            ' the action from there.
            If response = MsgBoxResult.No Then
                Exit Sub
            Else
                Form7.initForm(1)
                Form7.ShowDialog()
            End If
        Else
            'lokale Aktion
            If Form3.lang.Text = "1" Then
                caption = "Delete"
                str = "Do you want to delete "

                If ListView1.SelectedItems.Count = 1 Then
                    str = str & Chr(34) & ListView1.SelectedItems(0).Text & Chr(34) & "?" & vbNewLine & "Recovering from the Recycle Bin is not possible."
                Else
                    str = str & "these " & ListView1.SelectedItems.Count.ToString() & " Objects?" & vbNewLine & "Recovering from the Recycle Bin is not possible."
                End If
            Else
                caption = "Löschen"
                str = "Möchten Sie "

                If ListView1.SelectedItems.Count = 1 Then
                    str = str & Chr(34) & ListView1.SelectedItems(0).Text & Chr(34) & " löschen?"
                Else
                    str = str & "diese " & ListView1.SelectedItems.Count.ToString() & " Objekte löschen?"
                End If
            End If

            'MsgBox-Abfrage
            Dim response As MsgBoxResult
            response = MsgBox(str, MsgBoxStyle.YesNo + MsgBoxStyle.Question, caption)

            If response = MsgBoxResult.No Then
                Exit Sub
            Else
                ' Local deletes open Form7 in mode 0, so Form7 is told which pane the selection
                ' belongs to.
                Form7.initForm(0)
                Form7.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking the bare form closes any open menu.
    ''' </summary>
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next

        hideMenus()
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        On Error Resume Next
        ' Moving the mouse closes menus unless they were opened by F1 or F2, so a keyboard-opened
        ' menu stays until dismissed some other way.
        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub


    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        Dim totalWidth As Integer
        ' Splits the combined width of the two panes evenly. Fix truncates, so 801 pixels gives
        ' 400 each and the odd pixel is dropped.
        totalWidth = Dateifenster1.Width + Dateifenster2.Width
        Dateifenster1.Width = Fix(totalWidth / 2)
        Dateifenster2.Width = Fix(totalWidth / 2)
    End Sub

    ''' <summary>
    ''' Polls for drive, font-size and contrast changes made outside this form and refreshes only
    ''' what differs.
    ''' </summary>
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        On Error Resume Next
        Dim laufwerksListe2$
        Dim meinDrive$

        laufwerksListe2 = ""

        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' Each drive adds its first two characters, plus " [label]" when it has a volume
            ' label. The parts are joined without a separator, for example "C: [System]D:".
            meinDrive = Strings.Left(My.Computer.FileSystem.Drives.Item(i).ToString, 2)
            If My.Computer.FileSystem.Drives.Item(i).VolumeLabel = "" Then
            Else
                meinDrive = meinDrive & " [" & My.Computer.FileSystem.Drives.Item(i).VolumeLabel & "]"
            End If

            laufwerksListe2 = laufwerksListe2 & meinDrive
        Next

        If laufwerksListe2 = laufwerksListe Then
            'Laufwerke stimmen noch überein
        Else
            'Laufwerksliste neu einlesen - stimmt nicht mehr
            EinlesenLaufwerke()
        End If

        ' The font size is read from the registry with a default of "8" and applied through
        ' setFontArt only when it differs from lastFontSize.
        If lastFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8") Then
        Else
            setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8"))
        End If

        ' High_Contrast defaults to "0". On a mismatch with highContrast, updateContrastSetting
        ' applies the stored value.
        If GetSetting("Operation Center x64 Platform", "Settings", "High_Contrast", "0") = highContrast Then
        Else
            updateContrastSetting()
        End If
    End Sub

    ''' <summary>
    ''' Left-click makes the local pane active and jumps to the drive root. The first two characters
    ''' of the button text, for example "C:" from "C: [System]", become "C:\" before the list is
    ''' re-read.
    ''' </summary>
    Private Sub nav1A_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1A.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(nav1A.Text, 2) & "\"
        Call EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Same jump-to-root action as nav1A, using this button's text.
    ''' </summary>
    Private Sub nav1B_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1B.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(nav1B.Text, 2) & "\"
        Call EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Same jump-to-root action as nav1A, using this button's text.
    ''' </summary>
    Private Sub nav1C_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1C.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(nav1C.Text, 2) & "\"
        Call EinlesenLokal()
    End Sub

    Private Sub NeuerOrdnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuerOrdnerToolStripMenuItem.Click
        On Error Resume Next

        ' The read-only drive check runs only for the local pane. In the server pane Form4 opens
        ' without it.
        If Form3.Fenster.Text = "1" Then

            checkIfOptical(Strings.Left(Form3.locationLocal.Text, 2))

            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Rename")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Umbenennen")
                End If

                Exit Sub
            End If
        End If
        Form4.initForm()
        Form4.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies the selection of the active pane through Form6. ListView2_DragDrop calls it directly
    ''' to copy dropped items. Only files are allowed, and a selection that includes a folder is
    ''' rejected as a whole.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        Dim i, objCount As Integer

        Form3.Fenster_Copy.Text = Form3.Fenster.Text
        prepareFileOPsMini()

        If Form3.Fenster.Text = "2" Then
            ' FTP-Aktion
            objCount = 0
            For i = 0 To ListView2.SelectedItems.Count - 1
                ' Only the first ".." found is deselected, and the loop stops there.
                If ListView2.SelectedItems(i).Text = ".." Then
                    ListView2.SelectedItems(i).Selected = False
                    Exit For
                End If
            Next

            For i = 0 To ListView2.SelectedItems.Count - 1
                ' Server folders are detected by the German or English type text in sub-item 2.
                ' Any folder sets objCount to 1.
                If ListView2.SelectedItems(i).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    objCount = 1
                End If
            Next

            If ListView2.SelectedItems.Count = 0 Then Exit Sub

            'Optical Check
            checkIfOptical(Strings.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Copy")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Kopieren")
                End If

                Exit Sub
            End If
        Else
            'lokale Aktion
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(i).Text = ".." Then
                    ListView1.SelectedItems(i).Selected = False
                    Exit For
                End If
            Next

            For i = 0 To ListView1.SelectedItems.Count - 1
                ' Local folders are detected on disk by DirectoryExists on the current path plus
                ' the item name.
                If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(i).Text) = True Then objCount = 1
            Next

            If ListView1.SelectedItems.Count = 0 Then Exit Sub
        End If

        If objCount = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Only files can be copied, no folders.", MsgBoxStyle.Information, "Copy")
            Else
                MsgBox("Es können nur Dateien kopiert werden, keine Ordner.", MsgBoxStyle.Information, "Kopieren")
            End If
            Exit Sub
        End If

        ' Form6 receives mode 1 for the server pane and 0 for the local pane, matching the modes
        ' Löschen passes to Form7.
        If Form3.Fenster.Text = "2" Then
            Form6.initForm(1)
            Form6.ShowDialog()
        Else
            Form6.initForm(0)
            Form6.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Both delete menu items go through Löschen, so the checks and prompt are the same for each.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        Löschen()
    End Sub

    Private Sub LöschenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem1.Click
        On Error Resume Next
        Löschen()
    End Sub

    ''' <summary>
    ''' Renaming is done in place with BeginEdit on the single selected row. More than one selection
    ''' only shows a message.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        prepareFileOPsMini()

        If Form3.Fenster.Text = "2" Then
            'FTP-Aktion
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then
                MsgBox("In der FTP-Funktion kann nur eine Datei gleichzeitig umbenannt werden.", MsgBoxStyle.Information, Me.Text)
            Else
                ListView2.SelectedItems(0).BeginEdit()
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub

            ' Only the local pane checks for a read-only drive before renaming.
            checkIfOptical(Strings.Left(Form3.locationLocal.Text, 2))

            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Rename")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Umbenennen")
                End If
                Exit Sub
            End If

            If ListView1.SelectedItems.Count > 1 Then
                MsgBox("In der FTP-Funktion kann nur eine Datei gleichzeitig umbenannt werden.", MsgBoxStyle.Information, Me.Text)
            Else
                ListView1.SelectedItems(0).BeginEdit()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Releasing Shift, Ctrl or Alt clears Taste, ending the state set in ListView2_KeyDown.
    ''' </summary>
    Private Sub ListView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView2.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.ShiftKey Then Taste = 0
        If e.KeyCode = Keys.ControlKey Then Taste = 0
        If e.KeyCode = Keys.Menu Then Taste = 0
    End Sub

    Private Sub ListView2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDown
        On Error Resume Next
        hideMenus()
        ' Marks this list as the drag source and the active pane before any setting is read.
        ddStartFenster = "2"
        Form3.Fenster.Text = "2"
        ' Folder_Single_Click defaults to "0", which keeps single clicks inert. Otherwise a left
        ' click starts Timer6, but only while Timer7 is not running.
        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", "0") = 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If Timer7.Enabled = True Then Exit Sub
        Timer6.Enabled = True
    End Sub

End Class
