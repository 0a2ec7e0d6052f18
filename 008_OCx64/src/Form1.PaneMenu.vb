' Menu, timer and mouse handlers for the two-pane file window: sorting, folder compare, bookmarks,
' drive cleanup and check, ZIP actions, the feedback prompt and the purchase or upgrade pages.
' Nearly every handler reads Form2.Fenster.Text to decide whether it acts on ListView2 (value "2")
' or ListView1 (anything else), and reads Form2.lang.Text ("1" for English, otherwise German) to
' choose message text. Sort choices are kept in LastColumn or LastColumn2, and the sort submenu
' reads them back when it opens to set its check marks. The TimerNN handlers are one-shot: each
' turns itself off first, then runs its deferred action once.
Imports System
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Imports System.ComponentModel
Imports System.Runtime.CompilerServices




Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Folder comparison needs both panes, so it stops here when the second file window is switched
    ''' off.
    ''' </summary>
    Private Sub OrdnervergleichenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrdnervergleichenToolStripMenuItem.Click
        ' On Error Resume Next

        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The second file window must be activated to compare folders.", MsgBoxStyle.Critical, "Compare Folders")
            Else
                MsgBox("Das zweite Dateifenster muss eingeschaltet sein, um Ordner vergleichen zu können.", MsgBoxStyle.Critical, "Ordner vergleichen")
            End If
            Exit Sub
        End If

        ' Comparing a folder with itself is refused. The English branch exits inside the inner If,
        ' so the German message is only reached when the language is not "1".
        If Form2.Location.Text = Form2.Location_b.Text Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select different folders.", MsgBoxStyle.Information, "Compare Folders")
                Exit Sub
            End If

            MsgBox("Bitte wählen Sie unterschiedliche Ordner aus.", MsgBoxStyle.Information, "Ordner vergleichen")
            Exit Sub
        End If

        ' The active-pane marker is saved before the dialog and written back after it. This way,
        ' whatever the dialog leaves in Fenster, focus returns to the pane that was active before.
        Dim tmpst As String = Form2.Fenster.Text
        Call Form61.initForm()
        Call Form61.ShowDialog()
        Form2.Fenster.Text = tmpst
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sorting by name is the plain listing order. LastColumn is reset to 0, the items are cleared
    ''' and the folder is read again through EinlesenLokal, rather than a comparer being installed.
    ''' </summary>
    Private Sub NameToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameToolStripMenuItem.Click
        ' On Error Resume Next

        Call checkHideMenu()

        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 0
            ListView2.Items.Clear()
            ' Sorting is cycled through None and Descending and ends on None, so the pane is left
            ' with no sort order before it is refilled.
            ListView2.Sorting = SortOrder.None
            ListView2.Sorting = SortOrder.Descending
            ListView2.Sorting = SortOrder.None
            ListView2.Sorting = SortOrder.Descending
            ListView2.Sorting = SortOrder.None
            ' Each pane has its own persisted value, "Sort2" for the second and "Sort" for the
            ' first; "0" stands for name order.
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", "0")
            Call EinlesenLokal()
        Else
            LastColumn = 0
            ListView1.Items.Clear()
            ListView1.Sorting = SortOrder.None
            ListView1.Sorting = SortOrder.Descending
            ListView1.Sorting = SortOrder.None
            ListView1.Sorting = SortOrder.Descending
            ListView1.Sorting = SortOrder.None
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", "0")
            Call EinlesenLokal()
        End If
    End Sub

    ''' <summary>
    ''' The menu index stored in LastColumn and the comparer column differ: size is menu index 1 but
    ''' comparer column 5.
    ''' </summary>
    Private Sub GrößeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrößeToolStripMenuItem.Click
        ' On Error Resume Next

        Call checkHideMenu()

        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 1
            ' Assigning a new ListViewItemSorter makes the ListView re-sort at once, so no reload
            ' is needed, unlike name sorting.
            ListView2.ListViewItemSorter = New ListViewItemComparer(5)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", "1")
        Else
            LastColumn = 1
            ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", "1")
        End If
    End Sub

    ''' <summary>
    ''' Type is menu index 2 and also comparer column 2.
    ''' </summary>
    Private Sub TypToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypToolStripMenuItem.Click
        ' On Error Resume Next

        Call checkHideMenu()

        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 2
            ListView2.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", "2")
        Else
            LastColumn = 2
            ListView1.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", "2")
        End If
    End Sub

    ''' <summary>
    ''' Last-modified is menu index 3, sorted with comparer column 6.
    ''' </summary>
    Private Sub ZuletztGeändertToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        ' On Error Resume Next

        Call checkHideMenu()

        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 3
            ListView2.ListViewItemSorter = New ListViewItemComparer(6)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", "3")
        Else
            LastColumn = 3
            ListView1.ListViewItemSorter = New ListViewItemComparer(6)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", "3")
        End If
    End Sub

    Private Sub SortierenNachToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortierenNachToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Check marks are rebuilt on every opening: all five are cleared, then at most one is set from
    ''' the active pane's LastColumn value. For example, LastColumn2 = 3 with pane 2 active checks
    ''' only the last-modified item.
    ''' </summary>
    Private Sub SortierenNachToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortierenNachToolStripMenuItem.DropDownOpening
        ' On Error Resume Next

        NameToolStripMenuItem.Checked = False
        GrößeToolStripMenuItem.Checked = False
        TypToolStripMenuItem.Checked = False
        ZuletztGeändertToolStripMenuItem.Checked = False
        BeschreibungToolStripMenuItem.Checked = False

        If Form2.Fenster.Text = "2" Then
            If LastColumn2 = 0 Then NameToolStripMenuItem.Checked = True
            If LastColumn2 = 1 Then GrößeToolStripMenuItem.Checked = True
            If LastColumn2 = 2 Then TypToolStripMenuItem.Checked = True
            If LastColumn2 = 3 Then ZuletztGeändertToolStripMenuItem.Checked = True
            If LastColumn2 = 4 Then BeschreibungToolStripMenuItem.Checked = True

            ' The description choice is enabled only while column 4 is wider than one pixel, so a
            ' collapsed description column cannot be chosen as the sort key.
            If ListView2.Columns.Item(4).Width > 1 Then
                BeschreibungToolStripMenuItem.Enabled = True
            Else
                BeschreibungToolStripMenuItem.Enabled = False
            End If
        Else
            If LastColumn = 0 Then NameToolStripMenuItem.Checked = True
            If LastColumn = 1 Then GrößeToolStripMenuItem.Checked = True
            If LastColumn = 2 Then TypToolStripMenuItem.Checked = True
            If LastColumn = 3 Then ZuletztGeändertToolStripMenuItem.Checked = True
            If LastColumn = 4 Then BeschreibungToolStripMenuItem.Checked = True

            If ListView1.Columns.Item(4).Width > 1 Then
                BeschreibungToolStripMenuItem.Enabled = True
            Else
                BeschreibungToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Context-menu duplicates forward to their main-menu handlers with Me as sender, so both
    ''' entries share one implementation.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem1.Click
        ' On Error Resume Next

        Call BearbeitenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub AttributeÄndernToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttributeÄndernToolStripMenuItem1.Click
        ' On Error Resume Next

        Call AttributeÄndernToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub DuplizierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DuplizierenToolStripMenuItem.Click
        ' On Error Resume Next

        Call DuplizierenToolStripMenuItem1_Click(Me, e)
    End Sub

    Private Sub SicherLöschenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SicherLöschenToolStripMenuItem1.Click
        ' On Error Resume Next

        Call SicherLöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub OrdnerToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrdnerToolStripMenuItem1.Click
        ' On Error Resume Next

        Call OrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub DateiMitEditorToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateiMitEditorToolStripMenuItem1.Click
        ' On Error Resume Next

        Call DateiMitEditorToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ZIPArchivToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZIPArchivToolStripMenuItem1.Click
        ' On Error Resume Next

        Call ZIPArchivToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' One-shot timer: disabled first so the folder action runs only once per start.
    ''' </summary>
    Private Sub Timer23_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer23.Tick
        ' On Error Resume Next

        Timer23.Enabled = False
        Call OrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Copies the file named in column 1 of the selected ListView4 row to the desktop. The target
    ''' name comes from Dir, which returns only the file name. The Hidden, ReadOnly and System flags
    ''' make Dir also match files with those attributes. With no selected row, SelectedItems(0)
    ''' throws.
    ''' </summary>
    Private Sub VerknüpfungAufDemDesktopErstellenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Click
        ' On Error Resume Next

        Cursor = Cursors.WaitCursor
        My.Computer.FileSystem.CopyFile(ListView4.SelectedItems(0).SubItems(1).Text, FileIO.SpecialDirectories.Desktop & "\" & Dir(ListView4.SelectedItems.Item(0).SubItems(1).Text, FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System))
        Cursor = Cursors.Arrow
    End Sub

    Private Sub LesezeichenverwaltenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LesezeichenverwaltenToolStripMenuItem.Click
        ' On Error Resume Next

        Call LesezeichenVerwaltenToolStripButton_Click(Me, e)
    End Sub

    Private Sub ÖffnenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem1.Click
        ' On Error Resume Next

        If ListView4.SelectedItems.Item(0).SubItems(1).Text & ListView4.SelectedItems.Item(0).Text = "" Then Exit Sub

        Cursor = Cursors.WaitCursor
        ' The path is wrapped in quotes so that paths with spaces reach explorer as one argument.
        Call Shell("explorer """ & ListView4.SelectedItems.Item(0).SubItems(1).Text & """", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ÖffnenToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem2.Click
        ' On Error Resume Next

        Call ListView3_DoubleClick(Me, e)
    End Sub

    Private Sub BereinigenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BereinigenToolStripMenuItem.Click
        ' On Error Resume Next

        Cursor = Cursors.WaitCursor
        Call checkHideMenu()
        Dim tmp As String = ""

        ' Only the drive letter of the active pane's location is passed. For example, a location
        ' of "D:\Data\" gives "D", and the command ends in "/bereinigenD".
        If Form2.Fenster.Text = "2" Then tmp = Microsoft.VisualBasic.Left(Form2.Location_b.Text, 1) Else tmp = Microsoft.VisualBasic.Left(Form2.Location.Text, 1)
        ' The command is only stored in execStr and Timer3 is enabled. Nothing in this handler
        ' launches the helper directly.
        execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /bereinigen" & tmp
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Description is menu index 4, sorted with comparer column 4. No sort setting is written here.
    ''' </summary>
    Private Sub BeschreibungToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeschreibungToolStripMenuItem.Click
        ' On Error Resume Next

        Call checkHideMenu()

        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 4
            ListView2.ListViewItemSorter = New ListViewItemComparer(4)
        Else
            LastColumn = 4
            ListView1.ListViewItemSorter = New ListViewItemComparer(4)
        End If
    End Sub

    ''' <summary>
    ''' Only a left click edits the description. The active pane is read before hideMenus runs, so
    ''' focus can be put back on that pane before the edit handler is called.
    ''' </summary>
    Private Sub editDescrLabel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles editDescrLabel.MouseDown
        ' On Error Resume Next

        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        Dim actF As String = Form2.Fenster.Text
        Call hideMenus()

        If actF = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        Call BeschreibungBearbeitenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Timer24_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer24.Tick
        ' On Error Resume Next

        Timer24.Enabled = False
        Call ZIPArchivToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' A new tab is opened only when the active pane's tab label reads "Tab +".
    ''' </summary>
    Private Sub NeuerTabToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NeuerTabToolStripMenuItem.Click
        ' On Error Resume Next

        If Form2.Fenster.Text = "2" Then
            If Tab2.Text = "Tab +" Then tab2click()
        Else
            If Tab1.Text = "Tab +" Then tab1click()
        End If
    End Sub

    ''' <summary>
    ''' Disabling and then re-enabling Timer25 restarts its interval, so the drag-drop menu hides
    ''' one full interval after the most recent focus loss.
    ''' </summary>
    Private Sub DragDropMenu_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DragDropMenu.LostFocus
        ' On Error Resume Next

        Timer25.Enabled = False
        Timer25.Enabled = True
    End Sub

    Private Sub Timer25_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer25.Tick
        ' On Error Resume Next

        Timer25.Enabled = False
        DragDropMenu.Visible = False
    End Sub

    ''' <summary>
    ''' The reminder flag is cleared before any check, so it is reset even when the prompt is then
    ''' skipped.
    ''' </summary>
    Private Sub Timer26_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer26.Tick
        ' On Error Resume Next

        Timer26.Enabled = False
        SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", "0")

        ' GetSetting returns a string that VB converts for the numeric comparison. A
        ' "Longer_Timeout" of 9 or a "Do_not_ask_for_Feedback" of 1 ends the reminder silently.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", "0") = 9 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Do_not_ask_for_Feedback", "0") = 1 Then Exit Sub
        ' If the marker file "is_ws" exists next to the executable, a store review is offered
        ' instead of the feedback helper, and the helper is never started in that case.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
            Dim im As Object
            If Form2.lang.Text = "1" Then
                im = MsgBox("Do you like this program? Support us by leaving a review in the Microsoft Store!", vbQuestion + MsgBoxStyle.OkCancel, "Review")
            Else
                im = MsgBox("Gefällt Ihnen dieses Programm? Unterstützen Sie uns, indem Sie im Microsoft Store eine Bewertung abgeben!", vbQuestion + vbOKCancel, "Bewertung")
            End If
            ' The store page opens only when the user confirms with OK; Cancel just ends the
            ' handler.
            If im = vbOK Then Call Shell("explorer.exe ""ms-windows-store://pdp/?productid=YOUR_PRODUCT_ID""", AppWinStyle.NormalFocus)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Call Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /feedback", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The drive check uses the same first-letter rule as cleanup. For example, "C:\Users\" gives
    ''' "/checkdriveC". The helper is launched directly here rather than through execStr.
    ''' </summary>
    Private Sub PrüfenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrüfenToolStripMenuItem.Click
        ' On Error Resume Next

        Cursor = Cursors.WaitCursor
        Dim tmp As String = ""
        If Form2.Fenster.Text = "2" Then tmp = Microsoft.VisualBasic.Left(Form2.Location_b.Text, 1) Else tmp = Microsoft.VisualBasic.Left(Form2.Location.Text, 1)

        Call Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /checkdrive" & tmp, AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Location text and item name are joined directly, so the location is expected to end with a
    ''' path separator. With no selected item, SelectedItems(0) throws.
    ''' </summary>
    Private Sub EntpackenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EntpackenToolStripMenuItem.Click
        ' On Error Resume Next

        If Form2.Fenster.Text = "2" Then
            Call extrahiereZIP(Form2.Location_b.Text & ListView2.SelectedItems(0).Text)
        Else
            Call extrahiereZIP(Form2.Location.Text & ListView1.SelectedItems(0).Text)
        End If
    End Sub

    ''' <summary>
    ''' Releasing any of the Mover_* handles below calls showColorGradientAgain once the drag ends.
    ''' </summary>
    Private Sub Mover_Bb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Bb.MouseUp
        ' On Error Resume Next
        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_BL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_BL2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL2.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_BL2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL2b.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_BLb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BLb.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_BR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_BR2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR2.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_BR2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR2b.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_BRb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BRb.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    ''' <summary>
    ''' Same mouse-up handling as the other mover handles.
    ''' </summary>
    Private Sub Mover_L_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_L.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_Lb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Lb.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_R_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_R.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_Rb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Rb.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_Tb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Tb.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_TL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL.MouseUp
        ' On Error Resume Next
        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_TL2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL2.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_TL2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL2b.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_TLb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TLb.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    ''' <summary>
    ''' Same mouse-up handling as the other mover handles.
    ''' </summary>
    Private Sub Mover_TR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_TR2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR2.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_TR2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR2b.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    Private Sub Mover_TRb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TRb.MouseUp
        ' On Error Resume Next

        Call showColorGradientAgain()
    End Sub

    ''' <summary>
    ''' One-shot timer that runs layout1Correction once and stays off until it is started again.
    ''' </summary>
    Private Sub Timer27_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer27.Tick
        ' On Error Resume Next

        Timer27.Enabled = False
        Call layout1Correction()
    End Sub

    Private Sub FreischaltcodekaufenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FreischaltcodekaufenToolStripMenuItem.Click
        ' On Error Resume Next

        Call checkHideMenu()

        ' When the menu shows the upgrade text, a numbered upgrade page is opened instead of the
        ' purchase page, and offerShown is set to 1.
        If FreischaltcodekaufenToolStripMenuItem1.Text = "&Upgradeangebot" Or FreischaltcodekaufenToolStripMenuItem.Text = "&Upgrade Offer" Then
            Cursor = Cursors.WaitCursor

            offerShown = 1
            ' The seed is mixed from the current millisecond, second, day and hour, so repeated
            ' clicks give different numbers.
            Randomize(Now.Millisecond + Now.Second + Now.Day + Now.Hour)
            ' tmpnr lies between 2000000000 and 2999999999. Long is needed because values above
            ' 2147483647 overflow Integer.
            Dim tmpnr As Long = 2000000000 + Fix(Rnd() * 1000000000)
            ' "sec" is built from the third digit and the last digit of tmpnr, followed by "1",
            ' then 15 is added. For example, tmpnr 2473810596 gives "7" and "6", so "761" and then
            ' 776.
            Dim tmp As Object = Int(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(tmpnr.ToString, 3), 1) & Microsoft.VisualBasic.Right(tmpnr.ToString, 1) & "1")
            tmp += 15

            If Form2.lang.Text = "1" Then
                ' Both numbers go into the query string of the language-specific upgrade page,
                ' which is opened through explorer.
                Call Shell("explorer ""https://www.brisario.example/operationcenter/upgradeoffer.php?update=" & tmpnr.ToString & "&sec=" & tmp.ToString & """", AppWinStyle.NormalFocus)
            Else
                Call Shell("explorer ""https://www.brisario.example/operationcenter/upgradeangebot.php?update=" & tmpnr.ToString & "&sec=" & tmp.ToString & """", AppWinStyle.NormalFocus)
            End If

            Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' Without the upgrade text, the plain purchase page for the current language is opened.
        Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Call Shell("explorer ""https://www.brisario.example/operationcenter/buy.php""", AppWinStyle.NormalFocus)
        Else
            Call Shell("explorer ""https://www.brisario.example/operationcenter/kaufen.php""", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The deferred pane alignment runs only if its menu item is still enabled when the timer
    ''' fires.
    ''' </summary>
    Private Sub Timer28_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer28.Tick
        ' On Error Resume Next

        Timer28.Enabled = False

        If Not DateifensterAngleichenToolStripMenuItem.Enabled Then Exit Sub

        DateifensterAngleichenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Releasing the mouse on either header title cancels a pending Timer28, so the alignment does
    ''' not run.
    ''' </summary>
    Private Sub HeaderTitle1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HeaderTitle1.MouseUp
        ' On Error Resume Next

        Timer28.Enabled = False
    End Sub

    Private Sub HeaderTitle2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HeaderTitle2.MouseUp
        ' On Error Resume Next

        Timer28.Enabled = False
    End Sub

    ''' <summary>
    ''' leaveQuickview is 1 only while SearchMenu is hidden, then back to 0. The active-pane marker
    ''' saved before is written back afterwards, so the indexed search runs against the pane that
    ''' was active.
    ''' </summary>
    Private Sub ToolStripButton22_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton22.Click
        ' On Error Resume Next

        Dim actF As String = Form2.Fenster.Text
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = actF

        If actF = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        Call SucheMitIndexierung()
    End Sub

    ''' <summary>
    ''' Packing needs at least one selected item in the active pane. The save dialog starts in that
    ''' pane's folder.
    ''' </summary>
    Private Sub InZIPArchivPackenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InZIPArchivPackenToolStripMenuItem.Click
        ' On Error Resume Next

        Call checkHideMenu()

        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            SaveFileDialog1.InitialDirectory = Form2.Location_b.Text
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            SaveFileDialog1.InitialDirectory = Form2.Location.Text
        End If

        ' Form60 is closed before initForm and ShowDialog, so every packing run starts from a
        ' freshly set up dialog.
        Call Form60.Close()
        Call Form60.initForm()
        Call Form60.ShowDialog()
    End Sub
End Class
