' Searches the quick-view text or grid, keeps a semicolon-separated copy of the selected grid
' rows, and opens, views or copies the path of the selected file in whichever of the two file
' panes is active. Form2.Fenster holds "1" for ListView1 with folder Form2.Location, or "2" for
' ListView2 with folder Form2.Location_b, and most handlers branch on it. Grid search, CellEnter
' and quickviewUpdateCSV share quickviewCurrRow and the grid selection, and Timer7 delays the CSV
' rebuild until a selection change settles. Timer8 polls registry values under "Operation Center
' x64 Platform" to quit or raise this window, rebuilds the drive list when drives or labels
' change, and refreshes the battery/year label. Every handler begins with On Error Resume Next, so
' a failing statement is skipped and the next one still runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Find-next for the quick view: the text box and the grid are searched separately, and if both
    ''' are visible both blocks run in turn.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' An empty search text would match everywhere, so focus goes back to the search box
        ' instead.
        If TextBox1.Text = "" Then
            TextBox1.Focus()
            Exit Sub
        End If
        Dim Startwert As Integer = 0
        Dim SearchPos As Integer = 0
        If RichTextBox1.Visible = True Then
            ' Nothing selected subtracts 1, so the search starts at the caret and a word right
            ' after the caret is found. With a selection it starts one past the selection start.
            ' For example, caret at 10 gives Startwert 9 and a search from 1-based position 11,
            ' which is 0-based index 10.
            Startwert = RichTextBox1.SelectionStart - If(RichTextBox1.SelectionLength = 0, 1, 0)
            SearchPos = 0
            If CheckBox1.Checked = True Then
                ' InStr counts from 1 but SelectionStart counts from 0, so adding 2 starts one
                ' character past the start of the current selection, or at the caret when nothing
                ' is selected. Repeated clicks then step to the next match instead of finding the
                ' same one again.
                SearchPos = InStr(Startwert + 2, RichTextBox1.Text, TextBox1.Text, CompareMethod.Binary)
            Else
                ' CompareMethod.Text ignores case, so the unchecked box means a case-insensitive
                ' search.
                SearchPos = InStr(Startwert + 2, RichTextBox1.Text, TextBox1.Text, CompareMethod.Text)
            End If
            If SearchPos > 0 Then
                ' InStr returns a 1-based position, so a match found at 5 becomes SelectionStart
                ' 4, and the whole match is selected.
                RichTextBox1.SelectionStart = SearchPos - 1
                RichTextBox1.SelectionLength = Len(TextBox1.Text)
            Else
                ' Form2.lang "1" selects English; any other value shows the German text.
                If Form2.lang.Text = "1" Then
                    MsgBox("The end of the document has been reached.", MsgBoxStyle.Information, "Search")
                Else
                    MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.Information, "Suchen")
                End If
            End If
        End If
        If DataGridView1.Visible = True Then
            ' Scanning starts at the row after quickviewCurrRow, so each click moves on to a later
            ' row. Within a row, columns are tested left to right and the first hit wins.
            For ir As Object = quickviewCurrRow + 1 To DataGridView1.Rows.Count - 1 Step 1
                For ic As Integer = 0 To DataGridView1.Columns.Count - 1 Step 1
                    SearchPos = 0
                    If CheckBox1.Checked = True Then
                        ' Only SearchPos > 0 is tested, so the added leading space shifts
                        ' positions without harm. It also lets a search text that begins with a
                        ' space match at the start of a cell.
                        SearchPos = InStr(1, " " + DataGridView1.Rows(ir).Cells(ic).Value, TextBox1.Text, CompareMethod.Binary)
                    Else
                        SearchPos = InStr(1, " " + DataGridView1.Rows(ir).Cells(ic).Value, TextBox1.Text, CompareMethod.Text)
                    End If
                    If SearchPos > 0 Then
                        ' Moving the current cell raises CellEnter, which sets quickviewCurrRow
                        ' and rebuilds the CSV text at once.
                        DataGridView1.CurrentCell = DataGridView1.Item(ic, ir)
                        quickviewCurrRow = ir
                        Exit Sub
                    End If
                Next
            Next
            'end of DataGridView content
            If Form2.lang.Text = "1" Then
                ' This is reached only when no row after quickviewCurrRow contains the search
                ' text.
                MsgBox("The end of the document has been reached.", MsgBoxStyle.Information, "Search")
            Else
                MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.Information, "Suchen")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The cell that was entered is handled at once, so a pending delayed update from Timer7 is
    ''' cancelled.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        On Error Resume Next
        Timer7.Enabled = False
        quickviewCurrRow = e.RowIndex
        quickviewUpdateCSV()
    End Sub
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        On Error Resume Next
        ' Switching the timer off and on again restarts its interval. A burst of SelectionChanged
        ' events while dragging therefore ends in a single quickviewUpdateCSV call on the next
        ' Timer7 tick.
        Timer7.Enabled = False
        Timer7.Enabled = True
    End Sub
    ''' <summary>
    ''' Builds quickviewCurrCellContent as one line per selected row, with every column's value
    ''' followed by ";". The outer loop walks rows by index, so lines come out in grid order
    ''' whatever the order of selection. myRow skips the other selected cells of a row already
    ''' written. For example, cells (row 2, col 0), (row 2, col 1) and (row 5, col 0) give two
    ''' lines, row 2 and then row 5.
    ''' </summary>
    Public Sub quickviewUpdateCSV()
        On Error Resume Next
        quickviewCurrCellContent = ""
        Dim myRow As Integer = -99
        Dim getOut As String
        For ir As Integer = 0 To DataGridView1.Rows.Count - 1 Step 1
            'if there are multiple rows selected
            For adjustSelect As Integer = 0 To DataGridView1.SelectedCells.Count - 1 Step 1
                If ir = DataGridView1.SelectedCells(adjustSelect).RowIndex Then
                    If myRow <> DataGridView1.SelectedCells(adjustSelect).RowIndex Then
                        getOut = ""
                        For ics As Integer = 0 To DataGridView1.Columns.Count - 1 Step 1
                            ' The whole row is copied, including columns that contain no selected
                            ' cell.
                            quickviewCurrCellContent = quickviewCurrCellContent + DataGridView1.Rows(DataGridView1.SelectedCells(adjustSelect).RowIndex).Cells(ics).Value + ";"
                        Next
                        quickviewCurrCellContent += vbNewLine
                        myRow = DataGridView1.SelectedCells(adjustSelect).RowIndex
                    End If
                End If
            Next
        Next
    End Sub
    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        On Error Resume Next
        ' Disabled first so the timer acts as a one-shot that fires once per restart.
        Timer7.Enabled = False
        quickviewUpdateCSV()
    End Sub
    ''' <summary>
    ''' Opens the selected file of the active pane for editing. Pane 2 is handled first and returns;
    ''' the code after it runs only for pane 1.
    ''' </summary>
    Public Sub Bearbeiten()
        On Error Resume Next
        Dim istBild As Integer = 0
        If Form2.Fenster.Text = "2" Then
            ' Nothing happens for an empty name, a multiple selection, the ".." parent entry or a
            ' folder.
            If ListView2.SelectedItems(0).Text = "" Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then Exit Sub
            If ListView2.SelectedItems(0).Text = ".." Then Exit Sub
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text + ListView2.SelectedItems(0).Text) Then Exit Sub
            ' The menu item's disabled state doubles as the expired-trial flag.
            If BearbeitenToolStripMenuItem.Enabled = False Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
                Else
                    MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center")
                End If
                Exit Sub
            End If
            ' The extension test ignores case through LCase. Five-character suffixes are checked
            ' for .jpeg and .tiff.
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".bmp" Then istBild = 1
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".dib" Then istBild = 1
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".gif" Then istBild = 1
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".jpg" Then istBild = 1
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".jpe" Then istBild = 1
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 5)) = ".jpeg" Then istBild = 1
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".png" Then istBild = 1
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".tif" Then istBild = 1
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 5)) = ".tiff" Then istBild = 1
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".wmf" Then istBild = 1
            If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".rle" Then istBild = 1
            Me.Cursor = Cursors.WaitCursor
            ' The default of 1 means the built-in tools are used unless a different value has been
            ' stored.
            If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
                If istBild = 1 Then
                    ' "/peditor" is followed directly by the folder and file name, with no
                    ' separator between them.
                    Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe"" /peditor" + Form2.Location_b.Text + ListView2.SelectedItems(0).Text, AppWinStyle.NormalFocus)
                Else
                    Shell("""" + My.Application.Info.DirectoryPath + "\OCEdit.exe"" " + Form2.Location_b.Text + ListView2.SelectedItems(0).Text, AppWinStyle.NormalFocus)
                End If
            Else
                ' Explorer receives the quoted path, so the file opens with the program Windows
                ' associates with it.
                Shell(("explorer.exe " + Chr(34) + Form2.Location_b.Text + ListView2.SelectedItems(0).Text + Chr(34)), AppWinStyle.NormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        ' The same checks and launch as the pane-2 block, but using ListView1 and Form2.Location.
        If ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If ListView1.SelectedItems.Count > 1 Then Exit Sub
        If ListView1.SelectedItems(0).Text = ".." Then Exit Sub
        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text + ListView1.SelectedItems(0).Text) Then Exit Sub
        If BearbeitenToolStripMenuItem.Enabled = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center")
            End If
            Exit Sub
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then istBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then istBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then istBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then istBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then istBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then istBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then istBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then istBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then istBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then istBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then istBild = 1
        Me.Cursor = Cursors.WaitCursor
        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            If istBild = 1 Then
                Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe"" /peditor" + Form2.Location.Text + ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            Else
                Shell("""" + My.Application.Info.DirectoryPath + "\OCEdit.exe"" " + Form2.Location.Text + ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            End If
        Else
            Shell(("explorer.exe " + Chr(34) + Form2.Location.Text + ListView1.SelectedItems(0).Text + Chr(34)), AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies pane 1's current folder, not the selected file.
    ''' </summary>
    Private Sub PfadInZwischenablageKopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PfadInZwischenablageKopierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Clipboard.SetText(Form2.Location.Text)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub HeaderTitle1_DoubleClick(sender As Object, e As EventArgs) Handles HeaderTitle1.DoubleClick
        On Error Resume Next
        ' Pane 1 is marked active before ToolStripButton25_Click runs, so that handler sees pane 1
        ' as the active pane.
        Form2.Fenster.Text = "1"
        ToolStripButton25_Click(Me, e)
        ListView1.Focus()
    End Sub
    Private Sub HeaderTitle1_MouseDown(sender As Object, e As MouseEventArgs) Handles HeaderTitle1.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Off then on restarts Timer28's interval on every left press.
        Timer28.Enabled = False
        Timer28.Enabled = True
        ListView1.Focus()
    End Sub
    Private Sub HeaderTitle2_DoubleClick(sender As Object, e As EventArgs) Handles HeaderTitle2.DoubleClick
        On Error Resume Next
        ' Pane 2 is marked active before ToolStripButton25_Click runs, so that handler sees pane 2
        ' as the active pane.
        Form2.Fenster.Text = "2"
        ToolStripButton25_Click(Me, e)
        ListView2.Focus()
    End Sub
    Private Sub HeaderTitle2_MouseDown(sender As Object, e As MouseEventArgs) Handles HeaderTitle2.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        Timer28.Enabled = False
        Timer28.Enabled = True
        ListView2.Focus()
    End Sub
    Private Sub PfadInZwischenablageKopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PfadInZwischenablageKopierenToolStripMenuItem1.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Copies pane 2's current folder.
        Clipboard.SetText(Form2.Location_b.Text)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub ToolStripTextBox1_GotFocus(sender As Object, e As EventArgs) Handles ToolStripTextBox1.GotFocus
        On Error Resume Next
        hideMenus()
        ' Button1 is the form's AcceptButton only while this box has focus; LostFocus clears it
        ' again.
        Me.AcceptButton = Button1
        ToolStripTextBox1.SelectAll()
    End Sub
    Private Sub ToolStripTextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ToolStripTextBox1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.ControlKey Then
            ' The menu strip stays disabled while Ctrl is held; KeyUp or LostFocus enables it
            ' again.
            MenuStrip1.Enabled = False
        End If
        ' Under Mono the tool strip keeps Enter from the form's AcceptButton.
        If e.KeyCode = Keys.Enter Then Button1.PerformClick()
        hotkey(e.KeyCode)
    End Sub
    Private Sub ToolStripTextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles ToolStripTextBox1.KeyUp
        On Error Resume Next
        MenuStrip1.Enabled = True
        ' Key releases are passed on to ListView1_KeyUp, so they are handled as if the file list
        ' had received them.
        ListView1_KeyUp(Me, e)
    End Sub
    Private Sub ToolStripTextBox1_LostFocus(sender As Object, e As EventArgs) Handles ToolStripTextBox1.LostFocus
        On Error Resume Next
        MenuStrip1.Enabled = True
        Me.AcceptButton = Nothing
    End Sub
    Private Sub Label15_MouseDown1(sender As Object, e As MouseEventArgs) Handles nav1C.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        hideMenus()
        Me.Refresh()
        Form2.Fenster.Text = "1"
        ' The first two characters of the drive label are the drive letter and colon, so "C:
        ' [System]" becomes "C:\". The pane and folder must be set before EinlesenLokal runs.
        Form2.Location.Text = Strings.Left(nav1C.Text, 2) & "\"
        EinlesenLokal()
    End Sub
    Private Sub Label18_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2C.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        hideMenus()
        Me.Refresh()
        Form2.Fenster.Text = "2"
        ' Same as the pane-1 drive label, but sets pane 2 and Form2.Location_b.
        Form2.Location_b.Text = Strings.Left(nav2C.Text, 2) & "\"
        EinlesenLokal()
    End Sub

    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        On Error Resume Next
        'kommunikation zw_ oc's?
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", "0") = 1 Then
            Application.Exit()
            Exit Sub
        End If
        Dim temp1 = ""
        ' Builds a signature of every drive letter plus its label, for example "C: [System]D:".
        ' EinlesenLaufwerke is called only when the signature differs from laufwerksListe.
        For lw As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1 Step 1
            Dim temp2 = Strings.Left(My.Computer.FileSystem.Drives(lw).ToString(), 2)
            If My.Computer.FileSystem.Drives(lw).VolumeLabel = "" Then
            Else
                temp2 = temp2 & " [" & My.Computer.FileSystem.Drives(lw).VolumeLabel & "]"
            End If
            temp1 = temp1 + temp2
        Next
        If temp1 = laufwerksListe Then
        Else
            EinlesenLaufwerke()
        End If
        updateHeaderInfos()
        If quickviewOn2ndScreen = 1 Then
            ' A position of 0,0 is taken to mean the second screen is gone, so the quick-view
            ' window is closed and the flag is cleared.
            If Form23.Left = 0 And Form23.Top = 0 Then
                quickviewOn2ndScreen = 0
                Form23.Close()
            End If
        End If
        If GetSetting("Operation Center x64 Platform", "Temporary", "OC_on_Top", "0") = 1 Then
            ' The request is deleted before it is acted on, so each one raises the window only
            ' once.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "OC_on_Top")
            If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
            Me.Activate()
        End If
    End Sub
    ''' <summary>
    ''' Sets Jahreszahl to the battery percent and/or the current year. The percent is shown only
    ''' when running on battery, never on mains or an unknown power state.
    ''' </summary>
    Public Sub updateHeaderInfos()
        On Error Resume Next
        Dim txtOutput = ""
        If showBattStatus = 1 Then
            ' The fraction is turned into whole percent by truncation, so 0.734 gives 73 and the
            ' label text "73%".
            Dim pers As Single = Fix(SystemInformation.PowerStatus.BatteryLifePercent * 100)
            txtOutput = pers.ToString() + "%"
            If SystemInformation.PowerStatus.PowerLineStatus = PowerLineStatus.Online Then
                txtOutput = ""
            End If
            If SystemInformation.PowerStatus.PowerLineStatus = PowerLineStatus.Unknown Then
                txtOutput = ""
            End If
        End If
        If showYear = 1 Then
            If txtOutput = "" Then
            Else
                txtOutput = txtOutput + " "
            End If
            txtOutput = txtOutput + Now.Year.ToString()
        End If
        ' If the text is unchanged, the label is not moved again.
        If txtOutput = Jahreszahl.Text Then Exit Sub
        Jahreszahl.Text = txtOutput
        ' Puts the label's right edge at 70% of PictureBox4's width, measured relative to
        ' windowPanel0. With a width of 200 the right edge is 140 pixels past the picture's left
        ' edge.
        Jahreszahl.Left = windowPanel0.Left + PictureBox4.Left + Fix(PictureBox4.Width * 0.7) - (Jahreszahl.Width)
    End Sub
    Private Sub ToolStripButton21_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton21.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        showFavMenu()
    End Sub

    ''' <summary>
    ''' dn = "" views the selected file of the active pane. Pictures open in Form35 through
    ''' Timer5, every other file read-only in OCEdit.
    ''' </summary>
    Public Sub Betrachten(ByVal dn As String)
        On Error Resume Next
        ' An empty dn takes the file from the active pane, and nothing happens unless exactly one
        ' item is selected.
        If dn = "" Then
            If Form2.Fenster.Text = "2" Then
                If ListView2.SelectedItems.Count <> 1 Then Exit Sub
                dn = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
            Else
                If ListView1.SelectedItems.Count <> 1 Then Exit Sub
                dn = Form2.Location.Text & ListView1.SelectedItems(0).Text
            End If
        End If
        ' FileExists is false for folders as well, so a selected folder also ends here.
        If My.Computer.FileSystem.FileExists(dn) = False Then Exit Sub

        Dim istBild As Integer = 0
        If LCase(Strings.Right(dn, 4)) = ".bmp" Then istBild = 1
        If LCase(Strings.Right(dn, 4)) = ".dib" Then istBild = 1
        If LCase(Strings.Right(dn, 4)) = ".gif" Then istBild = 1
        If LCase(Strings.Right(dn, 4)) = ".jpg" Then istBild = 1
        If LCase(Strings.Right(dn, 4)) = ".jpe" Then istBild = 1
        If LCase(Strings.Right(dn, 5)) = ".jpeg" Then istBild = 1
        If LCase(Strings.Right(dn, 4)) = ".png" Then istBild = 1
        If LCase(Strings.Right(dn, 4)) = ".tif" Then istBild = 1
        If LCase(Strings.Right(dn, 5)) = ".tiff" Then istBild = 1
        If LCase(Strings.Right(dn, 4)) = ".wmf" Then istBild = 1
        If LCase(Strings.Right(dn, 4)) = ".rle" Then istBild = 1
        ' .ico counts as a picture here, in addition to the extensions Bearbeiten accepts.
        If LCase(Strings.Right(dn, 4)) = ".ico" Then istBild = 1

        If istBild = 1 Then
            ' The picture is copied, so the file is not kept open while it is shown.
            Dim fs As New System.IO.FileStream(dn, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Form35.PictureBox1.Image = New Bitmap(Image.FromStream(fs))
            fs.Close()
            If Form2.lang.Text = "1" Then
                ' Dir with these attribute flags returns only the file name, even for hidden,
                ' system or read-only files, for use in the window title.
                Form35.Text = Dir(dn, vbReadOnly Or vbHidden Or vbSystem) & " - View"
            Else
                Form35.Text = Dir(dn, vbReadOnly Or vbHidden Or vbSystem) & " - Betrachten"
            End If
            Timer5.Enabled = True
        Else
            ' "/v" is appended directly after the path, with no space, and the path is not quoted.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & dn & "/v", AppWinStyle.NormalFocus)
        End If
    End Sub

End Class
