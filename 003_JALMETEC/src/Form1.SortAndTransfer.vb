' Extends the main form with handlers for its menus, navigation buttons, timers and its two file
' panes: ListView1 shows local folders and ListView2 shows server folders. Form3.Fenster holds
' which pane is active ("1" or "2"), and most handlers branch on it. Many menu items only forward
' to another Click handler, after setting navContainerFenster or the focus so that handler acts on
' the right pane. Selection changes, folder opening and the fade-in run through timers that switch
' themselves off when they fire. Most handlers run under On Error Resume Next, so a failing
' statement is skipped and the next one runs.
Imports System.IO
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sorts ListView items in ascending order by the text of one column. The order is textual and
    ''' culture-sensitive, and it applies to every column.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        ''' <summary>
        ''' Index into SubItems. Every item being sorted must have a subitem at this index, where
        ''' subitem 0 is the item's own text.
        ''' </summary>
        Private col As Integer

        ''' <summary>
        ''' Defaults to column 0, the item text.
        ''' </summary>
        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer)
            col = column
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' Both arguments are cast to ListViewItem, so the comparer only works for ListView
            ' sorting. String.Compare returns a negative, zero or positive value, which sets the
            ' order of the two items.
            Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class


    ''' <summary>
    ''' Sort-by-name entry for the active pane. Column index 0 is the name column in these handlers.
    ''' </summary>
    Private Sub NameToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NameToolStripMenuItem1.Click
        On Error Resume Next
        ' Records the active pane in navContainerFenster before delegating. If that pane's last
        ' sort column is already this one and its LastColumnSO value is 0, the handler exits and
        ' does not sort again.
        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
            If LastColumn2 = 0 And LastColumnSO2 = 0 Then
                Exit Sub
            End If
        Else
            navContainerFenster = 1
            If LastColumn = 0 And LastColumnSO = 0 Then
                Exit Sub
            End If
        End If
        NameToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Sort-by-size entry. It uses column index 1 and follows the same early-exit test as the name
    ''' handler.
    ''' </summary>
    Private Sub GrößeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles GrößeToolStripMenuItem1.Click
        On Error Resume Next

        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
            If LastColumn2 = 1 And LastColumnSO2 = 0 Then
                Exit Sub
            End If
        Else
            navContainerFenster = 1
            If LastColumn = 1 And LastColumnSO = 0 Then
                Exit Sub
            End If
        End If
        ' After sorting, the first row is scrolled into view in the active pane so the list is
        ' shown from its top.
        GrößeToolStripMenuItem_Click(Me, e)
        If Form3.Fenster.Text = "2" Then
            ListView2.EnsureVisible(0)
        Else
            ListView1.EnsureVisible(0)
        End If

    End Sub

    ''' <summary>
    ''' Sort-by-type entry. It uses column index 2; the early exit and the scroll to row 0 work as
    ''' in the size handler.
    ''' </summary>
    Private Sub TypToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TypToolStripMenuItem1.Click
        On Error Resume Next

        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
            If LastColumn2 = 2 And LastColumnSO2 = 0 Then
                Exit Sub
            End If
        Else
            navContainerFenster = 1
            If LastColumn = 2 And LastColumnSO = 0 Then
                Exit Sub
            End If
        End If
        TypToolStripMenuItem_Click(Me, e)
        If Form3.Fenster.Text = "2" Then
            ListView2.EnsureVisible(0)
        Else
            ListView1.EnsureVisible(0)
        End If

    End Sub

    ''' <summary>
    ''' Sort-by-last-modified entry. It uses column index 3 and follows the same pattern as the
    ''' other sort handlers.
    ''' </summary>
    Private Sub ZuletztGeändertToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ZuletztGeändertToolStripMenuItem1.Click
        On Error Resume Next
        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
            If LastColumn2 = 3 And LastColumnSO2 = 0 Then
                Exit Sub
            End If
        Else
            navContainerFenster = 1
            If LastColumn = 3 And LastColumnSO = 0 Then
                Exit Sub
            End If
        End If
        ZuletztGeändertToolStripMenuItem_Click(Me, e)
        If Form3.Fenster.Text = "2" Then
            ListView2.EnsureVisible(0)
        Else
            ListView1.EnsureVisible(0)
        End If

    End Sub

    Private Sub KopierenToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem3.Click
        On Error Resume Next

        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' While navOpenedByKey is 0, moving the mouse over any of these buttons or panes hides the
    ''' menus. While it is nonzero, the menus stay open.
    ''' </summary>
    Private Sub buttonDelete_MouseMove(sender As Object, e As MouseEventArgs) Handles buttonDelete.MouseMove
        On Error Resume Next

        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub buttonDownload_MouseMove(sender As Object, e As MouseEventArgs) Handles buttonDownload.MouseMove
        On Error Resume Next

        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub buttonUpload_MouseMove(sender As Object, e As MouseEventArgs) Handles buttonUpload.MouseMove
        On Error Resume Next

        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub buttonMD_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub buttonDelete_Click(sender As Object, e As EventArgs) Handles buttonDelete.Click

    End Sub

    Private Sub buttonDownload_Click(sender As Object, e As EventArgs) Handles buttonDownload.Click

    End Sub

    Private Sub buttonUpload_Click(sender As Object, e As EventArgs) Handles buttonUpload.Click

    End Sub

    ''' <summary>
    ''' A click in a pane's surrounding area closes the menus and gives the focus to that pane's
    ''' list.
    ''' </summary>
    Private Sub Dateifenster2_MouseDown(sender As Object, e As MouseEventArgs) Handles Dateifenster2.MouseDown
        On Error Resume Next

        hideMenus()
        ListView2.Focus()
    End Sub

    Private Sub Dateifenster2_MouseMove(sender As Object, e As MouseEventArgs) Handles Dateifenster2.MouseMove
        On Error Resume Next

        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub


    Private Sub Dateifenster1_MouseDown(sender As Object, e As MouseEventArgs) Handles Dateifenster1.MouseDown
        On Error Resume Next

        hideMenus()
        ListView1.Focus()
    End Sub

    Private Sub Dateifenster1_MouseMove(sender As Object, e As MouseEventArgs) Handles Dateifenster1.MouseMove
        On Error Resume Next

        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    ''' <summary>
    ''' Delays reacting to selection changes. Each change stops Timer5 and starts it again, so
    ''' objSelected runs only once after the selection has stopped changing for one timer interval.
    ''' When the selection becomes empty, objSelected runs at once.
    ''' </summary>
    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged
        On Error Resume Next

        Timer5.Enabled = False
        If ListView2.SelectedItems.Count = 0 Then
            objSelected()
            Exit Sub
        End If
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Fires once: the timer turns itself off before calling objSelected.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next

        Timer5.Enabled = False
        objSelected()
    End Sub

    ''' <summary>
    ''' Opens a local folder from the clipboard text. If the text is empty or is not an existing
    ''' directory, an error message appears, in English when Form3.lang is "1" and in German
    ''' otherwise, and nothing changes.
    ''' </summary>
    Private Sub PfadAusZwischenablageeinfügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PfadAusZwischenablageeinfügenToolStripMenuItem.Click
        On Error Resume Next

        If IO.Directory.Exists(Clipboard.GetText()) = False Then
            If Form3.lang.Text = "1" Then
                MsgBox("The inserted path does not exist.", MsgBoxStyle.Critical, "Open")
            Else
                MsgBox("Der eingefügte Pfad existiert nicht.", MsgBoxStyle.Critical, "Öffnen")
            End If
            Exit Sub
        End If

        ' Makes the local pane active and repaints the form before the folder is read.
        Form3.Fenster.Text = "1"
        ListView1.Focus()
        Me.Refresh()

        Form3.locationLocal.Text = Clipboard.GetText()
        ' Adds a trailing backslash because paths are later built by plain concatenation with item
        ' names, as in Timer6 and the ZIP test. Example: "C:\Data" becomes "C:\Data\".
        If Strings.Right(Form3.locationLocal.Text, 1) <> "\" Then
            Form3.locationLocal.Text &= "\"
        End If

        EinlesenLokal()

    End Sub

    ''' <summary>
    ''' Opens a server path from the clipboard. serverFail is set to 1 before EinlesenServer runs.
    ''' If it reads 2 afterwards, the path counts as failed: the message is shown and the pane
    ''' reloads the root "/".
    ''' </summary>
    Private Sub PfadAusZwischenablageeinfügenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PfadAusZwischenablageeinfügenToolStripMenuItem1.Click
        On Error Resume Next
        serverFail = 1
        Form3.Fenster.Text = "2"
        ListView2.Focus()
        Me.Refresh()
        Form3.locationServer.Text = Clipboard.GetText()
        EinlesenServer()
        If serverFail = 2 Then
            HeaderTitle2.Text = "/"
            If Form3.lang.Text = "1" Then
                MsgBox("The inserted path does not exist.", MsgBoxStyle.Critical, "Open")
            Else
                MsgBox("Der eingefügte Pfad existiert nicht.", MsgBoxStyle.Critical, "Öffnen")
            End If
            serverFail = 0
            Form3.Fenster.Text = "2"
            ListView2.Focus()
            Me.Refresh()
            Form3.locationServer.Text = "/"
            EinlesenServer()
        End If
        ' Reset on both paths, so each paste starts from the same state.
        serverFail = 0
    End Sub

    ''' <summary>
    ''' The paste item is enabled only while the clipboard holds text. Len of an empty string is 0.
    ''' </summary>
    Private Sub ContextMenuStrip3_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip3.Opening
        On Error Resume Next

        PfadAusZwischenablageeinfügenToolStripMenuItem.Enabled = False
        If Len(Clipboard.GetText) > 0 Then
            PfadAusZwischenablageeinfügenToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub ContextMenuStrip4_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip4.Opening
        On Error Resume Next

        PfadAusZwischenablageeinfügenToolStripMenuItem1.Enabled = False
        If Len(Clipboard.GetText) > 0 Then
            PfadAusZwischenablageeinfügenToolStripMenuItem1.Enabled = True
        End If
    End Sub

    Private Sub NavCDrv28_Click(sender As Object, e As EventArgs) Handles NavCDrv28.Click
        On Error Resume Next
        NavCDrv28cl()
    End Sub

    Private Sub NavCDrv29_Click(sender As Object, e As EventArgs) Handles NavCDrv29.Click
        On Error Resume Next
        NavCDrv29cl()
    End Sub

    ''' <summary>
    ''' When the menus were opened by mouse (navOpenedByKey is 0), only the left button acts. When
    ''' they were opened by key, any button passes through to NavCDrv28cl.
    ''' </summary>
    Private Sub NavCDrv28_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv28.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv28cl()
    End Sub

    Private Sub NavCDrv29_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv29.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv29cl()
    End Sub

    Private Sub NavCDrv30_Click(sender As Object, e As EventArgs) Handles NavCDrv30.Click
        On Error Resume Next
        NavCDrv30cl()
    End Sub

    Private Sub NavCDrv30_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv30.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv30cl()
    End Sub

    ''' <summary>
    ''' Starts in-place renaming of the first selected server item. With nothing selected, the
    ''' indexer fails and the error is skipped.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem2.Click
        On Error Resume Next
        ListView2.SelectedItems(0).BeginEdit()
    End Sub

    Private Sub OrdnerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles OrdnerToolStripMenuItem1.Click
        On Error Resume Next
        NeuerOrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Focuses the pane recorded in navContainerFenster so the shared reload handler acts on it.
    ''' </summary>
    Private Sub NeueinlesenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NeueinlesenToolStripMenuItem1.Click
        On Error Resume Next

        If navContainerFenster = 2 Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        NeuEinlesenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Opens the single selected entry when it is a folder or "..". In the server pane, a folder is
    ''' recognised by its type column text, "Ordner" or "Folder" depending on the language. In the
    ''' local pane, it is recognised by checking that the joined path exists as a directory.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        On Error Resume Next
        Timer6.Enabled = False
        If Form3.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count <> 1 Then
                Exit Sub
            End If
            If ListView2.SelectedItems(0).Text = ".." Or ListView2.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(0).SubItems(2).Text = "Folder" Then
                ListView2_DoubleClick(Me, e)
                ' Turning Timer7 off and on restarts its interval from zero, so Timer7 stays
                ' enabled for one full interval after each opening.
                Timer7.Enabled = False
                Timer7.Enabled = True
            End If
        Else
            If ListView1.SelectedItems.Count <> 1 Then
                Exit Sub
            End If
            If ListView1.SelectedItems(0).Text = ".." Or Directory.Exists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) Then
                ListView1_DoubleClick(Me, e)
                Timer7.Enabled = False
                Timer7.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only switches itself off, so while Timer7 is enabled it marks that a folder was opened
    ''' within the last interval.
    ''' </summary>
    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        On Error Resume Next
        Timer7.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the simplified selection dialog. Form9's checked list is rebuilt with one entry per
    ''' item of the active pane, in list order, and an entry is checked where its item is selected.
    ''' </summary>
    Private Sub VereinfachteAuswahlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VereinfachteAuswahlToolStripMenuItem.Click
        On Error Resume Next
        Dim i, j As Integer


        Form9.CheckedListBox1.Items.Clear()

        If Form3.Fenster.Text = "2" Then

            For i = 0 To ListView2.Items.Count - 1
                If ListView2.Items(i).Selected = True Then
                    Form9.CheckedListBox1.Items.Add(ListView2.Items(i).Text, True)
                Else
                    Form9.CheckedListBox1.Items.Add(ListView2.Items(i).Text, False)
                End If

            Next
        Else
            For j = 0 To ListView1.Items.Count - 1
                If ListView1.Items(j).Selected = True Then
                    Form9.CheckedListBox1.Items.Add(ListView1.Items(j).Text, True)
                Else
                    Form9.CheckedListBox1.Items.Add(ListView1.Items(j).Text, False)
                End If

            Next
        End If

        If Form3.Fenster.Text = "2" Then
            ' Centres Form9 horizontally over the active pane and vertically over the main form.
            ' Example for pane 1: with Me.Left 100, ListView1.Width 600 and Form9.Width 300, Left
            ' is 100 + 300 - 150 = 250. Pane 2 also adds ListView1.Width + ListView2.Left.
            Form9.Left = Me.Left + ListView1.Width + ListView2.Left + Fix(ListView2.Width / 2) - Form9.Width / 2
            Form9.Top = Me.Top + Fix(Me.Height / 2 - Form9.Height / 2)
        Else
            Form9.Left = Me.Left + Fix(ListView1.Width / 2) - Form9.Width / 2
            Form9.Top = Me.Top + Fix(Me.Height / 2 - Form9.Height / 2)
        End If

        ' The list is filled and the position set before initForm runs. ShowDialog then blocks
        ' until Form9 closes.
        Form9.initForm()

        Form9.ShowDialog()

    End Sub

    Private Sub ContextMenuStrip2_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip2.Opening
        On Error Resume Next

        ' Reads Allow_Single_Selection from the registry under the application key. The default 0
        ' hides the two simplified-selection menu items.
        If GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0) = 1 Then
            'MenüEinträge Anzeigen
            ToolStripMenuItem7.Visible = True
            VereinfachteAuswahlToolStripMenuItem1.Visible = True
        Else
            'MenüEinträge verstecken
            ToolStripMenuItem7.Visible = False
            VereinfachteAuswahlToolStripMenuItem1.Visible = False
        End If

    End Sub

    Private Sub VereinfachteAuswahlToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles VereinfachteAuswahlToolStripMenuItem1.Click
        On Error Resume Next

        VereinfachteAuswahlToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub TestenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestenToolStripMenuItem.Click
        On Error Resume Next

        ' Builds the archive path from the local folder, which ends in a backslash, and the first
        ' selected item's name.
        testZIP(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text)
    End Sub

    ''' <summary>
    ''' Sends the archive path to OCCmpr.exe through the ZIP_Pfad registry setting rather than on
    ''' the command line. The program is then started hidden with /test.
    ''' </summary>
    Public Sub testZIP(dn As String)
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", dn)
        Me.Cursor = Cursors.WaitCursor
        ' The quotes around the path handle folders with spaces. Because Wait is False, Shell
        ' returns right after the launch, so the wait cursor is shown only while the process
        ' starts.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCCmpr.exe"" /test", vbHide, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fades the form in. Each tick raises mft by 1 and sets the opacity to mft / 10, for example
    ''' 0.5 at mft 5.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        On Error Resume Next

        mft = mft + 1

        ' At step 10, the form becomes fully opaque unless Main_Windows_transparent is 1, in which
        ' case it stops at 0.99. The timer then stops.
        If mft = 10 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Me.Opacity = 0.99
            Else
                Me.Opacity = mft / 10
            End If
        Else
            Me.Opacity = mft / 10
        End If

        If mft = 10 Then
            Timer9.Enabled = False
        End If
    End Sub

    Private Sub NeuEinlesenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem2.Click
        On Error Resume Next
        NeuEinlesenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub NeuEinlesenToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem3.Click
        On Error Resume Next
        NeuEinlesenToolStripMenuItem_Click(Me, e)
    End Sub

End Class
