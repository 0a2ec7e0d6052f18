' Handles the second file pane (ListView2): column sizing and sorting, opening folders and files
' by double-click or Enter, drag and drop from the other pane with optional sounds, focus changes,
' and the keyboard shortcuts shared with the first pane. The handlers share form state.
' Form2.Fenster.Text records the active pane ("1" or "2"). Form2.Location_b.Text holds pane 2's
' folder with a trailing backslash. LastColumn2/LastColumnSO2 record the sort column and
' direction, and Taste records a pressed Shift (1) or Ctrl (2). Path and sort changes usually end
' in a call to EinlesenLokal, and sort choices and column widths are stored with SaveSetting.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.FileIO
Imports System.ComponentModel
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports Microsoft
Imports Microsoft.Win32
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns 5 to 8 hold sort data (subitems 5, 6 and 8 serve as comparer keys below) and are
    ''' kept collapsed: while any of them is wider than zero, the column being dragged is forced
    ''' back to width 0.
    ''' </summary>
    Private Sub ListView2_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles ListView2.ColumnWidthChanging
        ' If the list has fewer than nine columns, Columns(5..8) raises an error, and this handler
        ' then skips that step instead of failing.
        On Error Resume Next
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView2.Columns(5).Width > 0 Or ListView2.Columns(6).Width > 0 Or ListView2.Columns(7).Width > 0 Or ListView2.Columns(8).Width > 0 Then
                ListView2.Columns(e.ColumnIndex).Width = 0
            End If
        End If
    End Sub

    Private Sub ListView2_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView2.ColumnClick
        'click on columns to sort entries, as ListView1_ColumnClick with the keys of pane 2
        On Error Resume Next

        If NavContainer.Visible = True Then NavContainer.Visible = False : ListView2.Focus()

        Form2.Fenster.Text = "2"

        ' Name column: if it is already the sort column, clicks toggle between Descending (stored
        ' as Sort2 = 5, LastColumnSO2 = 1) and None (Sort2 = 0, LastColumnSO2 = 2). If another
        ' column was the sort column, the first click only resets to the unsorted state.
        If e.Column = 0 Then
            If LastColumn2 = 0 Then
                If ListView2.Sorting = SortOrder.Descending Then
                    ListView2.Sorting = SortOrder.None
                    ' EinlesenLokal runs after clearing the sort, because setting Sorting to None
                    ' does not move the items back.
                    EinlesenLokal()
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 0)
                    LastColumnSO2 = 2
                Else
                    ListView2.Sorting = SortOrder.Descending
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 5)
                    LastColumnSO2 = 1
                End If
            Else
                LastColumn2 = 0
                LastColumnSO2 = 0
                ListView2.Sorting = SortOrder.None
                SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 0)
                EinlesenLokal()
            End If
            Exit Sub
        End If

        ' A second click on the sort column reverses the current order (see ListView1_ColumnClick).
        If e.Column = LastColumn2 Then
            ' Each item gets its position counted from the end, padded to 20 digits so that text
            ' order matches numeric order. With 3 items, rows 0, 1 and 2 receive …002, …001 and
            ' …000. Sorting on subitem 8 therefore flips the list whatever key produced its order.
            For i As Integer = 0 To ListView2.Items.Count - 1
                ListView2.Items.Item(i).SubItems(8).Text = (ListView2.Items.Count - 1 - i).ToString("D20")
            Next
            ListView2.ListViewItemSorter = New ListViewItemComparer(8)
            ' 99 marks the list as currently reversed, and every other value becomes 99. Repeated
            ' clicks alternate between 99 and 0.
            If LastColumnSO2 = 99 Then LastColumnSO2 = 0 Else LastColumnSO2 = 99
            Exit Sub
        End If
        ' A newly chosen column always starts in normal direction.
        LastColumnSO2 = 0

        ' Column 1 sorts by subitem 5, 2 by 2, 3 by 6, 4 by 4.
        Dim sortKey() As Integer = {0, 5, 2, 6, 4}
        ' Column 0 has already returned, so sortKey(0) is never used. Columns above 4 are ignored.
        ' Assigning a new ListViewItemSorter makes the ListView re-sort at once, and the stored
        ' Sort2 value (1 to 4) is the column number.
        If e.Column >= 1 And e.Column <= 4 Then
            LastColumn2 = e.Column
            ListView2.ListViewItemSorter = New ListViewItemComparer(sortKey(e.Column))
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", e.Column)
        End If
    End Sub

    ''' <summary>
    ''' Repeats the collapse of columns 5 to 8 after the width change, then stores widths.
    ''' </summary>
    Private Sub ListView2_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView2.ColumnWidthChanged
        'store new column width settings
        On Error Resume Next

        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView2.Columns(5).Width > 0 Or ListView2.Columns(6).Width > 0 Or ListView2.Columns(7).Width > 0 Or ListView2.Columns(8).Width > 0 Then
                ListView2.Columns(e.ColumnIndex).Width = 0
            End If
        End If

        ' Widths applied while startUpCompleted is still 0 are not written back to the settings.
        If startUpCompleted = 0 Then Exit Sub
        ' Only a change in columns 0 to 3 writes widths. Column 4 is saved together with them.
        If e.ColumnIndex >= 4 Then Exit Sub

        For c As Integer = 0 To 3
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col" & c, ListView2.Columns(c).Width)
        Next
        ' A collapsed column 4 (width 0) keeps its last stored width instead of overwriting it
        ' with 0.
        If ListView2.Columns(4).Width > 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col4", ListView2.Columns(4).Width)
        End If
    End Sub
    Private Sub ListView2_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView2.DoubleClick
        On Error Resume Next
        Dim i, i2 As Object
        Dim X As String
        ' Acts only when exactly one item is selected.
        If ListView2.SelectedItems.Count <> 1 Then Exit Sub
        X = ListView2.SelectedItems(0).Text
        If X = ".." Then
            ' Walks left from the character before the trailing backslash to the previous
            ' backslash. For "C:\a\b\" (length 7), i = 6 gives "C:\a\b" and i = 5 gives "C:\a\",
            ' which becomes the new path.
            For i = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form2.Location_b.Text, i), 1) = "\" Then
                    Form2.Location_b.Text = Strings.Left(Form2.Location_b.Text, i)
                    EinlesenLokal()
                    Exit Sub
                End If
            Next
        Else
            ' The selected name is appended to the current path. Folders are entered with a
            ' trailing backslash added, and anything else is launched.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & X) Then
                Form2.Location_b.Text = Form2.Location_b.Text & X & "\"
                EinlesenLokal()
            Else
                Me.Cursor = Cursors.WaitCursor
                If LCase$(Strings.Right(X, 4)) = ".bat" Then 'Batchdatei hat anderes Verhalten als EXE (statt dort auszuführen immer von System32 aus ausführen)
                    ' ChDrive receives the first two characters (for example "C:"), and ChDir sets
                    ' the pane folder as the working directory before the batch file starts.
                    ChDrive(Strings.Left(Form2.Location_b.Text, 2))
                    ChDir(Form2.Location_b.Text)
                    Shell(Chr(34) & Form2.Location_b.Text & X & Chr(34), AppWinStyle.NormalFocus) 'NICHT i2!
                Else
                    ' Other files go to explorer.exe as a quoted path, so spaces in names survive.
                    Shell("explorer.exe " & Chr(34) & Form2.Location_b.Text & X & Chr(34), AppWinStyle.NormalFocus) 'NICHT i2!
                End If

                ' Shell does not wait for the started program, so the wait cursor lasts only while
                ' the call is made.
                Me.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    Private Sub ListView2_DragDrop(sender As Object, e As DragEventArgs) Handles ListView2.DragDrop
        On Error Resume Next
        ' Drag and drop works only while the second file window is switched on.
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub
        ' startDragIn = 2 means the drag began in this pane (see ListView2_ItemDrag), so a drop
        ' onto itself is ignored and the flag cleared.
        If startDragIn = 2 Then startDragIn = 0 : Exit Sub
        startDragIn = 0
        If ddStartFenster = "1" Then
        Else
            Exit Sub
        End If
        ' Nothing is offered when both panes show the same folder.
        If Form2.Location.Text = Form2.Location_b.Text Then Exit Sub 'nur in?

        ' e.X/e.Y are screen coordinates. Subtracting the form position makes them form-relative,
        ' and the menu is offset up and left of the pointer. A drop at 500,300 with the form at
        ' 100,50 places it at 380,240.
        DragDropMenu.Left = e.X - 20 - Me.Left
        DragDropMenu.Top = e.Y - 10 - Me.Top
        DragDropMenu.Visible = True
        DragDropMenu.Focus()
    End Sub
    Private Sub ListView2_DragEnter(sender As Object, e As DragEventArgs) Handles ListView2.DragEnter
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub
        ' Only the format name written by ItemDrag is accepted, so files dragged in from outside
        ' are refused.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
            ' The enter sound plays only when pane 1 is active, that is, when the drag comes from
            ' the other pane. playDragLeaveSound arms the matching leave sound.
            If Form2.Fenster.Text = "1" Then
                playDragLeaveSound = 1
                dragEnterSound()
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub ListView2_DragLeave(sender As Object, e As EventArgs) Handles ListView2.DragLeave
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub
        ' The leave sound plays only for a drag that played the enter sound. If pane 2 has become
        ' active meanwhile, the flag is just cleared.
        If playDragLeaveSound = 1 Then
            If Form2.Fenster.Text = "1" Then
                dragLeavingSound()
            Else
                playDragLeaveSound = 0
            End If
        End If
    End Sub
    Sub dragEnterSound()
        On Error Resume Next
        ' Both "Sound" and "Sound_DragDrop" default to 1, and either set to 0 silences the sound.
        ' A missing sound file next to the program is passed over by On Error Resume Next.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 0 Then Exit Sub
        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Enter")
    End Sub
    Sub dragLeavingSound()
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 0 Then Exit Sub
        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Leave")
    End Sub
    Sub ListView2_GotFocus(sender As Object, e As System.EventArgs) Handles ListView2.GotFocus
        On Error Resume Next
        hideMenus()
        ' Timer11 is restarted (disabled, then enabled) only when focus arrives from the other
        ' pane.
        If Form2.Fenster.Text = "2" Then Else Timer11.Enabled = False : Timer11.Enabled = True
        Form2.Fenster.Text = "2"
        ' Dims the pane 1 header and highlights pane 2's, using a darker colour when highContrast
        ' is 1.
        HeaderTitle1.BackColor = Color.FromArgb(180, 188, 196) '"&HFFB4BCC4"
        If highContrast = 1 Then HeaderTitle2.BackColor = Color.FromArgb(109, 140, 170) Else HeaderTitle2.BackColor = Color.FromArgb(143, 168, 193)
        ' Clears the arrow-key flag set in ListView2_KeyDown and restarts Timer37.
        scrollViaKeys = 0 : Timer37.Enabled = False : Timer37.Enabled = True
    End Sub
    Private Sub ListView2_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles ListView2.ItemDrag
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub
        ' Set before DoDragDrop, which blocks until the drag ends, so this pane's own DragDrop
        ' sees it.
        startDragIn = 2
        ' The payload is an empty string. Only its format name is checked by DragEnter.
        Dim DataObj As New DataObject("System.Windows.Forms.ListViewItem()", "")
        sender.DoDragDrop(DataObj, DragDropEffects.Move)
    End Sub
    Private Sub ListView2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ListView2.KeyDown
        On Error Resume Next
        Dim i As Integer
        Form2.Fenster.Text = "2"
        ' Backspace: go up one folder.
        If e.KeyCode = Keys.Back Then
            ' Backspace stops at a drive root such as "C:\" (length 3) and inside the OneDrive
            ' view. Otherwise it uses the same walk-up as ".." in ListView2_DoubleClick.
            If Len(Form2.Location_b.Text) = 3 Then Exit Sub
            If HeaderTitle2.Text = "OneDrive\" Then Exit Sub
            For i = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form2.Location_b.Text, i), 1) = "\" Then
                    Form2.Location_b.Text = Strings.Left(Form2.Location_b.Text, i)
                    EinlesenLokal()
                    Exit Sub
                End If
            Next
            Exit Sub
        End If

        ' Enter opens the item only while no Shift or Ctrl is recorded.
        If Taste = 0 Then
            If e.KeyCode = Keys.Enter Then
                ' Enter reuses the double-click handler, which reads only the selection.
                ListView2_DoubleClick(Me, e)
            End If
        End If

        ' Alt shows the menu strip unless the form is in full-screen mode.
        If e.KeyCode = Keys.Menu Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And MenuStrip1.Visible = True Then Exit Sub 'May already be displayed
            If GanzerBildschirmToolStripMenuItem.Checked = False Then
                If MenuStrip1.Visible = True Then Exit Sub
                hideMenus()
                ' The form width is captured before the menu strip is shown and then restored. The
                ' SendToBack calls reorder the docked controls so the strip takes its place at the
                ' top.
                i = Me.Width
                MenuStrip1.Visible = True
                MenuStrip1.SendToBack()
                Header.SendToBack()
                Mover_T.SendToBack()
                Mover_L.SendToBack()
                Mover_R.SendToBack()
                Me.Width = i
            End If

        End If
        ' Arrow keys set scrollViaKeys to 1, and ListView2_GotFocus resets it to 0.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then scrollViaKeys = 1
        If insideQuitting = 1 Then Exit Sub
        ' Both handlers see every key, including Shift and Ctrl themselves.
        hotkey(e.KeyCode)
        hotkeyInFileWindow(e.KeyCode)
    End Sub
    Sub hotkey(v As Object)
        On Error Resume Next
        ' Key codes 16 and 17 are Shift and Ctrl. They only set Taste here, but hotkeyInFileWindow
        ' still runs with them, so pressing Ctrl at once fills Label3 with the Ctrl shortcut list.
        If v = 16 Then Taste = 1 : Exit Sub
        If v = 17 Then Taste = 2 : Exit Sub

        If Taste = 2 Then
            If v = 70 Then ' "STRG+F"
                NormaleSuche()
                SearchMenu.Visible = False
            End If
            If v = 79 Then ' "STRG+O"
                ToolStripTextBox1.Focus()
            End If
        End If
    End Sub
    Sub hotkeyInFileWindow(v As Object)
        On Error Resume Next

        If Taste = 0 Then
            ' Without modifiers, Delete (46) and F8 both call Löschen, numeric keypad plus (107)
            ' and minus (109) change the group selection, and 112 to 120 are F1 to F9.
            If v = 46 Then Löschen()

            If v = 107 Then GruppeAuswählen()
            If v = 109 Then GruppenauswahlAufheben()

            If v = 112 Then OperationCenterHilfeToolStripMenuItem_Click(Me, EventArgs.Empty) 'F1
            If v = 113 Then Umbenennen() 'F2
            If v = 114 Then Betrachten("") 'F3
            If v = 115 Then Bearbeiten() 'F4
            If v = 116 Then Kopieren() 'F5
            If v = 117 Then Verschieben() 'F6
            If v = 118 Then OrdnerToolStripMenuItem_Click(Me, EventArgs.Empty) 'F7
            If v = 119 Then Löschen() 'F8
            If v = 120 Then OCFV() 'F9

        End If
        If Taste = 1 Then
            If v = 116 Then 'F5
                ' Shift+F5 clears Taste before Duplizieren, so the next F5 counts as plain F5
                ' again.
                Taste = 0 : Duplizieren()

                Exit Sub
            End If
        End If

        If Taste = 2 Then
            ' With Ctrl held, Label3 lists the Ctrl shortcuts. The description entry appears only
            ' while column 4 of the active pane is visible, as Ctrl+F7 below requires.
            Dim descrSichtbar As Boolean = If(Form2.Fenster.Text = "2", ListView2, ListView1).Columns(4).Width > 1
            ' Form2.lang.Text "1" selects the English labels, and anything else the German ones.
            If Form2.lang.Text = "1" Then
                If descrSichtbar Then Label3.Text = "Ctrl+F1: List     Ctrl+F2: Details     Ctrl+F3 Sort by Name     Ctrl+F4 Sort by Size     Ctrl+F5 Sort by Type     Ctrl+F6 Sort by Date     Ctrl+F7 Sort by Description" Else Label3.Text = "Ctrl+F1: List     Ctrl+F2: Details     Ctrl+F3 Sort by Name     Ctrl+F4 Sort by Size     Ctrl+F5 Sort by Type     Ctrl+F6 Sort by Date"
            Else
                If descrSichtbar Then Label3.Text = "Strg+F1: Liste     Strg+F2: Details     Strg+F3 Sortieren nach Name     Strg+F4 Sortieren nach Größe     Strg+F5 Sortieren nach Typ     Strg+F6 Sortieren nach Datum     Strg+F7 Sortieren nach Beschreibung" Else Label3.Text = "Strg+F1: Liste     Strg+F2: Details     Strg+F3 Sortieren nach Name     Strg+F4 Sortieren nach Größe     Strg+F5 Sortieren nach Typ     Strg+F6 Sortieren nach Datum"
            End If
            ' Ctrl+A, Ctrl+C and Ctrl+X are key codes 65, 67 and 88.
            If v = 65 Then
                AllesMarkieren() : Exit Sub
            End If
            If v = 67 Then
                Kopieren() : Exit Sub
            End If
            If v = 88 Then
                Verschieben() : Exit Sub
            End If
            If v = 112 Then 'F1 bis F4
                Liste()
            End If
            If v = 113 Then 'F1 bis F4
                Details()
            End If
            If v = 114 Then 'F1 bis F4
                If Form2.Fenster.Text = "2" Then
                    ' Ctrl+F3 does nothing when the pane is already unsorted (column 0, direction
                    ' 0). Otherwise it clears the items, sets Sorting several times ending on
                    ' None, and calls EinlesenLokal.
                    If LastColumn2 = 0 And LastColumnSO2 = 0 Then
                    Else
                        LastColumn2 = 0 'nur dann markieren, wenn nicht nach Schlüsselspalte sortiert!
                        ListView2.Items.Clear()
                        ListView2.Sorting = SortOrder.None
                        ListView2.Sorting = SortOrder.Descending
                        ListView2.Sorting = SortOrder.None
                        ListView2.Sorting = SortOrder.Descending
                        ListView2.Sorting = SortOrder.None
                        EinlesenLokal()
                        Exit Sub
                    End If
                Else
                    If LastColumn = 0 And LastColumnSO = 0 Then
                    Else
                        LastColumn = 0
                        ListView1.Sorting = SortOrder.None
                        ListView1.Items.Clear()
                        ListView1.Sorting = SortOrder.None
                        ListView1.Sorting = SortOrder.Descending
                        ListView1.Sorting = SortOrder.None
                        ListView1.Sorting = SortOrder.Descending
                        ListView1.Sorting = SortOrder.None
                        EinlesenLokal()
                        Exit Sub
                    End If
                End If
            End If
            If v = 115 Then 'F1 bis F4
                If Form2.Fenster.Text = "2" Then
                    ' Ctrl+F4 to Ctrl+F7 follow the header clicks: size uses subitem 5, type 2,
                    ' date 6 and description 4. If that column is already sorted with direction 0,
                    ' nothing happens. A reversed list (99) is re-sorted in normal order, and the
                    ' view scrolls to the first item.
                    If LastColumn2 = 1 And LastColumnSO2 = 0 Then
                        Exit Sub
                    ElseIf LastColumn2 = 1 And LastColumnSO2 = 1 Then
                        LastColumnSO2 = 0
                        ListView2.EnsureVisible(0)
                    End If
                    LastColumn2 = 1
                    ListView2.ListViewItemSorter = New ListViewItemComparer(5)
                    ListView2.EnsureVisible(0)
                    LastColumnSO2 = 0
                Else
                    If LastColumn = 1 And LastColumnSO = 0 Then
                        Exit Sub
                    ElseIf LastColumn = 1 And LastColumnSO = 1 Then
                        LastColumnSO = 0
                        ListView1.EnsureVisible(0)
                    End If
                    LastColumn = 1
                    ListView1.ListViewItemSorter = New ListViewItemComparer(5)
                    ListView1.EnsureVisible(0)
                    LastColumnSO = 0
                End If
            End If
            If v = 116 Then 'F4 bis F7
                If Form2.Fenster.Text = "2" Then
                    If LastColumn2 = 2 And LastColumnSO2 = 0 Then
                        Exit Sub
                    ElseIf LastColumn2 = 2 And LastColumnSO2 = 1 Then
                        LastColumnSO2 = 0
                        ListView2.EnsureVisible(0)
                    End If
                    LastColumn2 = 2
                    ListView2.ListViewItemSorter = New ListViewItemComparer(2)
                    ListView2.EnsureVisible(0)
                    LastColumnSO2 = 0
                Else
                    If LastColumn = 2 And LastColumnSO = 0 Then
                        Exit Sub
                    ElseIf LastColumn = 2 And LastColumnSO = 1 Then
                        LastColumnSO = 0
                        ListView1.EnsureVisible(0)
                    End If
                    LastColumn = 2
                    ListView1.ListViewItemSorter = New ListViewItemComparer(2)
                    ListView1.EnsureVisible(0)
                    LastColumnSO = 0
                End If
            End If
            If v = 117 Then 'F4 bis F7
                If Form2.Fenster.Text = "2" Then
                    If LastColumn2 = 3 And LastColumnSO2 = 0 Then
                        Exit Sub
                    ElseIf LastColumn2 = 3 And LastColumnSO2 = 1 Then
                        LastColumnSO2 = 0
                        ListView2.EnsureVisible(0)
                    End If
                    LastColumn2 = 3
                    ListView2.ListViewItemSorter = New ListViewItemComparer(6)
                    ListView2.EnsureVisible(0)
                    LastColumnSO2 = 0
                Else
                    If LastColumn = 3 And LastColumnSO = 0 Then
                        Exit Sub
                    ElseIf LastColumn = 3 And LastColumnSO = 1 Then
                        LastColumnSO = 0
                        ListView1.EnsureVisible(0)
                    End If
                    LastColumn = 3
                    ListView1.ListViewItemSorter = New ListViewItemComparer(6)
                    ListView1.EnsureVisible(0)
                    LastColumnSO = 0
                End If
            End If
            If v = 118 Then 'F4 bis F7
                If Form2.Fenster.Text = "2" Then
                    ' Sorting by description needs column 4 to be visible (wider than 1 pixel),
                    ' the same test that decides whether Label3 lists Ctrl+F7.
                    If ListView2.Columns(4).Width > 1 Then
                        If LastColumn2 = 4 And LastColumnSO2 = 0 Then
                            Exit Sub
                        ElseIf LastColumn2 = 4 And LastColumnSO2 = 1 Then
                            LastColumnSO2 = 0
                            ListView2.EnsureVisible(0)
                        End If
                        LastColumn2 = 4
                        ListView2.ListViewItemSorter = New ListViewItemComparer(4)
                        ListView2.EnsureVisible(0)
                        LastColumnSO2 = 0
                    End If
                Else
                    If ListView1.Columns(4).Width > 1 Then
                        If LastColumn = 4 And LastColumnSO = 0 Then
                            Exit Sub
                        ElseIf LastColumn = 4 And LastColumnSO = 1 Then
                            LastColumnSO = 0
                            ListView1.EnsureVisible(0)
                        End If
                        LastColumn = 4
                        ListView1.ListViewItemSorter = New ListViewItemComparer(4)
                        ListView1.EnsureVisible(0)
                        LastColumnSO = 0
                    End If
                End If
            End If
        End If
    End Sub

End Class
