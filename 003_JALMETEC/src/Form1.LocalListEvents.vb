' Handles mouse, keyboard, drag and label-edit events for two list views: ListView1 browses the
' local folder held in Form3.locationLocal, and ListView2 lists a server folder whose entries are
' renamed through FTP requests. Both panes share form-level state. Form3.Fenster records which
' pane acted last ("1" local, "2" server), Taste tracks held modifier keys, and LastColumn and
' LastColumnSO (and their "2" variants) remember the sort column and reversal state, which is also
' persisted with SaveSetting. Navigation rewrites the path text and then calls EinlesenLokal or
' EinlesenServer to refill the list, so any path change must end with that reload. Every handler
' runs under On Error Resume Next, so a failing step continues with the next line.
Imports System.Drawing
Imports System.Net
Imports System.Threading
Imports System.IO
Imports Microsoft.Win32
Imports System.Security.Permissions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rename in the local list is refused while Timer3 runs (ListView1_GotFocus restarts it when
    ''' focus arrives from the other pane) or while a file named ___RENAME___TEMP exists in the
    ''' current folder. Otherwise the current name is kept in labelEditOld so the after-edit handler
    ''' can compare against it.
    ''' </summary>
    Private Sub ListView1_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles ListView1.BeforeLabelEdit
        On Error Resume Next
        If Timer3.Enabled = True Then
            e.CancelEdit = True
            Exit Sub
        End If

        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & "___RENAME___TEMP") = True Then
            e.CancelEdit = True
            Exit Sub
        End If

        labelEditOld = ListView1.Items(e.Item).Text
    End Sub

    ''' <summary>
    ''' Column clicks set the sort of the local list and store the choice under FTP_Sort: 0 for
    ''' natural order, 5 for descending by name, and 1 to 4 for the clicked column.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        On Error Resume Next

        If NavContainer.Visible = True Then
            NavContainer.Visible = False
            ListView1.Focus()
        End If

        Form3.Fenster.Text = "1"

        ' Column 0 acts as a toggle. A repeated click flips between descending and natural order,
        ' and natural order is restored by reloading rather than by re-sorting. Clicking it after
        ' another column drops back to natural order by clearing and reloading the list.
        If e.Column = 0 Then
            If LastColumn = 0 Then
                If ListView1.Sorting = SortOrder.Descending Then
                    ListView1.Sorting = SortOrder.None
                    SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0)
                    EinlesenLokal()
                Else
                    ListView1.Sorting = SortOrder.Descending
                    SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 5)
                    LastColumnSO = 1
                End If
            Else
                LastColumn = 0
                ' Clearing first means the Sorting changes below act on an empty list, and the
                ' final None plus EinlesenLokal leaves the items in the order the reload adds
                ' them.
                ListView1.Items.Clear()
                ListView1.Sorting = SortOrder.None
                ListView1.Sorting = SortOrder.Descending
                ListView1.Sorting = SortOrder.None
                ListView1.Sorting = SortOrder.Descending
                ListView1.Sorting = SortOrder.None
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0)
                EinlesenLokal()
            End If
            Exit Sub
        End If

        ' Clicking the current sort column again reverses the visible order. Each row gets its
        ' reversed position written into subitem 6, padded to 20 digits so that text order matches
        ' numeric order, and the list is then sorted on that key. With three rows, row 0 gets
        ' ...0002 and row 2 gets ...0000, so the old last row comes first.
        If e.Column = LastColumn Then

            For i As Integer = 0 To ListView1.Items.Count - 1
                ListView1.Items.Item(i).SubItems.Item(6).Text = (ListView1.Items.Count - 1 - i).ToString("D20")
            Next

            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(6)

            ' LastColumnSO goes from 1 to 0 when reversing right after the descending-name mode,
            ' and is otherwise set to 99 on each reversal.
            If LastColumnSO = 1 Then
                LastColumnSO = 0
            Else
                LastColumnSO = 99
            End If

            Exit Sub
        End If

        ' A new column clears the reversal state. The comparer key is a subitem index that differs
        ' from the column index for columns 1, 3 and 4; for example, column 1 sorts on subitem 4.
        LastColumnSO = 0

        If e.Column = 1 Then
            LastColumn = 1
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(4)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 1)
        End If
        If e.Column = 2 Then
            LastColumn = 2
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 2)
        End If
        If e.Column = 3 Then
            LastColumn = 3
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 3)
        End If
        If e.Column = 4 Then
            LastColumn = 4
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(3)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 4)
        End If

    End Sub

    ''' <summary>
    ''' Columns 4 to 6 are kept at zero width: a change to any of them resets that column to 0 while
    ''' one of the three is visible. Widths of columns 0 to 3 are saved only once startUpCompleted
    ''' is set, so layout done during startup does not overwrite the stored values.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        On Error Resume Next
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            If ListView1.Columns(4).Width > 0 Or ListView1.Columns(5).Width > 0 Or ListView1.Columns(6).Width > 0 Then
                ListView1.Columns(e.ColumnIndex).Width = 0
            End If
        End If

        If startUpCompleted = 0 Then Exit Sub
        If e.ColumnIndex > 3 Then Exit Sub
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col0", ListView1.Columns(0).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col1", ListView1.Columns(1).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col2", ListView1.Columns(2).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col3", ListView1.Columns(3).Width)
    End Sub

    ''' <summary>
    ''' Applies the same zero-width rule while a column border is being dragged.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        On Error Resume Next
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            If ListView1.Columns(4).Width > 0 Or ListView1.Columns(5).Width > 0 Or ListView1.Columns(6).Width > 0 Then
                ListView1.Columns(e.ColumnIndex).Width = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click, or Enter from KeyDown, acts only on a single selected item. ".." moves to
    ''' the parent, a folder is entered, a .bat file is run with its folder as the working
    ''' directory, and any other file is handed to explorer.exe.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next

        If ListView1.SelectedItems.Count <> 1 Then
            Exit Sub
        End If

        Dim item As String
        item = ListView1.SelectedItems(0).Text

        If item = ".." Then
            ' Scans back from the character before the trailing backslash to find the previous
            ' one. For "C:\a\b\" (length 7), i=6 gives "C:\a\b", which ends in "b", and i=5 gives
            ' "C:\a\", which ends in "\", so the path becomes "C:\a\".
            For i = Len(Form3.locationLocal.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form3.locationLocal.Text, i), 1) = "\" Then
                    Form3.locationLocal.Text = Strings.Left(Form3.locationLocal.Text, i)
                    EinlesenLokal()
                    Exit For
                End If
            Next
            Exit Sub
        End If

        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & item) = True Then
            ' The new path ends with a backslash so that item names can be appended directly.
            Form3.locationLocal.Text = Form3.locationLocal.Text & item & "\"
            EinlesenLokal()
        Else
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            If LCase(Strings.Right(item, 4)) = ".bat" Then
                ' Drive and directory are switched so the batch file runs in its own folder. The
                ' first two characters of the path are taken as the drive, e.g. "C:".
                ChDrive(Strings.Left(Form3.locationLocal.Text, 2))
                ChDir(Form3.locationLocal.Text)
                Shell("""" & Form3.locationLocal.Text & item & """", AppWinStyle.NormalFocus)
            Else
                Shell("explorer.exe """ & Form3.locationLocal.Text & item & """", AppWinStyle.NormalFocus)
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End If

    End Sub

    ''' <summary>
    ''' A drop coming from this list's own ItemDrag (startDragIn still 1) is ignored. A drop is
    ''' handled only when ddStartFenster is "2", and then it runs the copy menu command.
    ''' </summary>
    Private Sub ListView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop
        On Error Resume Next

        If startDragIn = 1 Then
            startDragIn = 0
            Exit Sub
        End If

        startDragIn = 0

        If ddStartFenster = "2" Then

        Else
            Exit Sub
        End If

        KopierenToolStripMenuItem_Click(Me, e)

    End Sub

    Private Sub ListView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragEnter
        On Error Resume Next
        ' Only drags carrying the ListViewItem() format set in ItemDrag are accepted; the data
        ' object is just a marker with an empty payload. When the server pane was active, the
        ' enter sound plays and playDragLeaveSound arms the leave sound.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
            If Form3.Fenster.Text = "2" Then
                playDragLeaveSound = 1
                dragEnterSound()
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListView1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DragLeave
        On Error Resume Next
        ' The leave sound plays only if it was armed and the server pane is still active;
        ' otherwise the flag is cleared.
        If playDragLeaveSound = 1 Then

            If Form3.Fenster.Text = "2" Then
                dragLeavingSound()
            Else
                playDragLeaveSound = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' When focus comes from the other pane, Timer3 is restarted. Because BeforeLabelEdit cancels
    ''' while Timer3 runs, the click that switched panes cannot also start a label edit.
    ''' </summary>
    Private Sub ListView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.GotFocus
        On Error Resume Next
        If Form3.Fenster.Text = "1" Then

        Else
            Timer3.Enabled = False
            Timer3.Enabled = True
        End If


        Form3.Fenster.Text = "1"
        scrollViaKeys = 0
        ' Header colors mark the active pane: HeaderTitle1 gets the highlight, darker under
        ' highContrast, and HeaderTitle2 gets the neutral tone.
        If highContrast = 1 Then
            HeaderTitle1.BackColor = Color.FromArgb(109, 140, 170)
        Else
            HeaderTitle1.BackColor = Color.FromArgb(143, 168, 193)
        End If
        HeaderTitle2.BackColor = Color.FromArgb(180, 188, 196)
    End Sub

    Private Sub ListView1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView1.ItemDrag
        On Error Resume Next
        ' startDragIn lets DragDrop recognise a drop back onto the local list.
        startDragIn = 1

        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", ""), DragDropEffects.Move)

    End Sub

    ''' <summary>
    ''' Taste holds the modifier state: 0 for none, 2 for Shift or Ctrl, 1 for Alt. Enter with no
    ''' modifier opens the item. With Alt held, F1 and F2 open the navigation panels and leave
    ''' before any other key handling.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next

        Form3.Fenster.Text = "1"

        If Taste = 0 And e.KeyCode = Keys.Enter Then
            ListView1_DoubleClick(Me, e)
        End If

        If Taste = 1 Then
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
            Exit Sub
        Else

            ' Backspace goes to the parent folder, except at a drive root such as "C:\" (three
            ' characters) or when the header shows "OneDrive\". The parent is found with the same
            ' backward scan as "..".
            If e.KeyCode = Keys.Back Then
                If Len(Form3.locationLocal.Text) = 3 Then Exit Sub
                If HeaderTitle1.Text = "OneDrive\" Then Exit Sub
                For i = Len(Form3.locationLocal.Text) - 1 To 1 Step -1
                    If Strings.Right(Strings.Left(Form3.locationLocal.Text, i), 1) = "\" Then
                        Form3.locationLocal.Text = Strings.Left(Form3.locationLocal.Text, i)
                        EinlesenLokal()
                        Exit For
                    End If
                Next
            End If
        End If

        If e.KeyCode = Keys.ShiftKey Or e.KeyCode = Keys.ControlKey Then
            Taste = 2
        End If
        If e.KeyCode = Keys.Menu Then
            Taste = 1
        End If

        ' Arrow keys mark keyboard scrolling so that KeyUp can check the selection.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            scrollViaKeys = 1
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Releasing any modifier resets Taste to 0, even if another modifier is still held.
    ''' </summary>
    Private Sub ListView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.ShiftKey Then
            Taste = 0
        End If
        If e.KeyCode = Keys.ControlKey Then
            Taste = 0
        End If
        If e.KeyCode = Keys.Menu Then
            Taste = 0
        End If

        ' After arrow navigation, the list is reloaded to match the disk if the selected name is
        ' no longer "..", a folder or a file in the current path.
        If scrollViaKeys = 1 Then
            scrollViaKeys = 0
            Dim onfl = 0

            If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) = True Then
                onfl = 1
            End If

            If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) = True Then
                onfl = 1
            End If

            If ListView1.SelectedItems(0).Text = ".." Then
                onfl = 1
            End If

            If onfl = 0 Then
                EinlesenLokal()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Every click marks the local pane as both drag source and active pane. With the
    ''' Folder_Single_Click setting on, a left click starts Timer6 unless Timer7 is running.
    ''' </summary>
    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        On Error Resume Next
        hideMenus()

        ddStartFenster = "1"
        Form3.Fenster.Text = "1"
        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0) = 0 Then
            Exit Sub
        End If

        If e.Button <> System.Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        If Timer7.Enabled = True Then
            Exit Sub
        End If

        Timer6.Enabled = True
    End Sub

    Private Sub ListView1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView1.MouseMove
        On Error Resume Next
        ' Menus opened by keyboard stay open when the mouse moves; KeyDown sets navOpenedByKey for
        ' F1 and F2.
        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected server files into the local folder through Form6. The active pane is
    ''' saved to Fenster_Copy before hideMenus or the dialog can change it.
    ''' </summary>
    Private Sub buttonDownload_MouseDown(sender As Object, e As MouseEventArgs) Handles buttonDownload.MouseDown
        On Error Resume Next
        If e.Button <> System.Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        Form3.Fenster_Copy.Text = Form3.Fenster.Text
        hideMenus()

        Dim hasFolder As Integer = 0

        ' Deselects the ".." entry so it is neither counted nor copied. The loop stops there
        ' because deselecting changes SelectedItems.
        For i = 0 To ListView2.SelectedItems.Count - 1
            If ListView2.SelectedItems(i).Text = ".." Then
                ListView2.SelectedItems(i).Selected = False
                Exit For
            End If
        Next


        For i = 0 To ListView2.SelectedItems.Count - 1
            ' Folder rows are recognised by the type text in subitem 2, in either German or
            ' English.
            If ListView2.SelectedItems(i).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(i).SubItems(2).Text = "Folder" Then
                hasFolder = 1
            End If
        Next

        ' Checked after the deselection, so a selection of only ".." does nothing.
        If ListView2.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' The target drive is the first two characters of the local path, and checkIfOptical
        ' reports its result through Form3.isOptical.
        checkIfOptical(Strings.Left(Form3.locationLocal.Text, 2))
        If Form3.isOptical.Text = "1" Then

            ' Form3.lang "1" selects English messages; any other value selects German.
            If Form3.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbInformation, "Copy")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbInformation, "Kopieren")
            End If
            Exit Sub
        End If

        If hasFolder = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Only files can be copied, no folders.", vbInformation, "Copy")
            Else
                MsgBox("Es können nur Dateien kopiert werden, keine Ordner.", vbInformation, "Kopieren")
            End If
            Exit Sub
        End If


        ' Form6 is initialised with mode 1 and shown modally, so this handler waits until it
        ' closes.
        Form6.initForm(1)
        Form6.ShowDialog()

    End Sub

    ''' <summary>
    ''' Renames a server entry with an FTP RENAME request. An unchanged label cancels the edit. The
    ''' new name is compared case-insensitively with every row: a match with a folder refuses the
    ''' rename, and a match with a file asks before overwriting.
    ''' </summary>
    Private Sub ListView2_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles ListView2.AfterLabelEdit
        On Error Resume Next

        If labelEditOld = e.Label.ToString Then
            e.CancelEdit = True
            Exit Sub
        End If

        Dim ordnerexst As Integer = 0

        For i = 0 To (ListView2.Items.Count - 1)
            If LCase(ListView2.Items(i).Text) = LCase(e.Label) Then
                ordnerexst = 1
                If ListView2.Items(i).SubItems(2).Text = "Ordner" Or ListView2.Items(i).SubItems(2).Text = "Folder" Then
                    ordnerexst = 2
                End If
            End If
        Next

        If ordnerexst = 2 Then
            If Form3.lang.Text = "1" Then
                MsgBox("A folder using this name already exists.", vbInformation, "New Folder")
            Else
                MsgBox("Es existiert bereits ein Ordner mit diesem Namen.", vbInformation, "Neuer Ordner")
            End If
            e.CancelEdit = True
            Exit Sub
        End If


        If ordnerexst = 1 Then

            If Form3.lang.Text = "1" Then
                Dim st = MsgBox("A file with the name """ & Form3.locationServer.Text & e.Label & """ already exists. Do you want to overwrite it?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "File already exists")
                If st = vbNo Then
                    e.CancelEdit = True
                    Exit Sub
                End If
            Else
                Dim st = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form3.locationServer.Text & e.Label & """. Soll sie überschrieben werden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Datei existiert bereits")
                If st = vbNo Then
                    e.CancelEdit = True
                    Exit Sub
                End If
            End If

        End If

        Dim reqFTP As FtpWebRequest
        ' The request URI joins the server base text, the current server path and the selected
        ' item's current name. RenameTo receives only the new label.
        reqFTP = DirectCast(WebRequest.Create(Form2.ComboBox1.Text & Form3.locationServer.Text & ListView2.SelectedItems(0).Text), FtpWebRequest)
        reqFTP.Credentials = New NetworkCredential(Form2.TextBox2.Text, Form2.TextBox4.Text)
        reqFTP.Method = "RENAME"
        reqFTP.RenameTo = e.Label

        ' The response is closed at once; success is judged by reloading the list rather than by
        ' the status code.
        Dim response As FtpWebResponse = reqFTP.GetResponse()
        response.Close()

        ' Because errors are skipped, a failed request also reaches this point. If the reloaded
        ' list still contains the old name, the rename is reported as failed.
        EinlesenServer()

        Dim ordexst = 0
        For i = 0 To ListView2.Items.Count - 1
            If ListView2.Items(i).Text = labelEditOld Then
                ordexst = 1
            End If
        Next

        If ordexst = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("An Error occurred while renaming.", MsgBoxStyle.Critical, "Rename")
            Else
                MsgBox("Beim Umbenennen trat ein Fehler auf.", MsgBoxStyle.Critical, "Umbenennen")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Works like the local handler but without the temp-file check; the old name is saved for
    ''' AfterLabelEdit.
    ''' </summary>
    Private Sub ListView2_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles ListView2.BeforeLabelEdit
        On Error Resume Next
        If Timer3.Enabled = True Then
            e.CancelEdit = True
            Exit Sub
        End If

        labelEditOld = ListView2.Items(e.Item).Text
    End Sub

    ''' <summary>
    ''' Follows the same scheme as ListView1_ColumnClick for the server list, stored under FTP_Sort2
    ''' with LastColumn2 and LastColumnSO2. Column 3 is ignored entirely, and natural order comes
    ''' from EinlesenServer.
    ''' </summary>
    Private Sub ListView2_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView2.ColumnClick

        On Error Resume Next

        If NavContainer.Visible = True Then
            NavContainer.Visible = False
            ListView2.Focus()
        End If

        Form3.Fenster.Text = "2"

        If e.Column = 3 Then
            Exit Sub
        End If

        If e.Column = 0 Then
            If LastColumn2 = 0 Then
                LastColumn2 = 0
                If ListView2.Sorting = SortOrder.Descending Then
                    ListView2.Sorting = SortOrder.None
                    SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0)
                    EinlesenServer()
                Else
                    ListView2.Sorting = SortOrder.Descending
                    SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 5)
                    LastColumnSO2 = 1
                End If

            Else
                LastColumn2 = 0
                ListView2.Items.Clear()
                ListView2.Sorting = SortOrder.None
                ListView2.Sorting = SortOrder.Descending
                ListView2.Sorting = SortOrder.None
                ListView2.Sorting = SortOrder.Descending
                ListView2.Sorting = SortOrder.None
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0)
                EinlesenServer()
            End If
            Exit Sub
        End If


        If e.Column = LastColumn2 Then

            ' Reversal works as in the local list, using reversed row positions padded into
            ' subitem 6.
            For i As Integer = 0 To ListView2.Items.Count - 1
                ListView2.Items.Item(i).SubItems.Item(6).Text = (ListView2.Items.Count - 1 - i).ToString("D20")
            Next

            Me.ListView2.ListViewItemSorter = New ListViewItemComparer(6)

            If LastColumnSO2 = 1 Then
                LastColumnSO2 = 0
            Else
                LastColumnSO2 = 99
            End If

            Exit Sub
        End If

        LastColumnSO2 = 0

        If e.Column = 1 Then
            LastColumn2 = 1
            Me.ListView2.ListViewItemSorter = New ListViewItemComparer(4)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 1)
        End If
        If e.Column = 2 Then
            LastColumn2 = 2
            Me.ListView2.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 2)
        End If
        If e.Column = 4 Then
            LastColumn2 = 4
            Me.ListView2.ListViewItemSorter = New ListViewItemComparer(3)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 4)
        End If

    End Sub

End Class
