' Handles the list's sort menu, the indexed file search and a few panel and checkbox events.
' Label15 switches the form into search mode. Typing or toggling a search option sets abbruchIndex
' to cancel any running fill and restarts Timer4. Timer4's tick reads the two-line records of
' ~indexedsearch.tmp in WorkDir and adds each matching, existing file to ListView1, with hidden
' sort keys in subitems 6 and 7 that the size and date sort items hand to ListViewItemComparer.
' Once a fill starts, ProgressBar1 stays visible until Timer5 hides it, and while it shows,
' sorting and the context menu are refused.
Imports System.IO

Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sorts by file size via subitem 6, where the size is zero-padded to 20 digits so its text
    ''' order matches numeric order, e.g. 950 and 1200 become "...0950" and "...1200". The
    ''' LastColumn/LastColumnSO check skips resorting when size is already the active column with
    ''' flag 0; assigning ListViewItemSorter makes the ListView sort at once.
    ''' </summary>
    Private Sub GrößeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next

        ' Ignored while a fill runs or its progress bar is still shown, so the list is not
        ' re-sorted under the loop.
        If ProgressBar1.Visible = True Then
            Exit Sub
        End If

        If LastColumn = 2 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 2

        ListView1.ListViewItemSorter = New ListViewItemComparer(6)
        ListView1.EnsureVisible(0)

        LastColumnSO = 0
    End Sub

    ''' <summary>
    ''' Sorts by the type text in subitem 3, e.g. "PDF file" or "Application", with the same repeat
    ''' guard under LastColumn 3.
    ''' </summary>
    Private Sub TypToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then
            Exit Sub
        End If

        If LastColumn = 3 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 3

        ListView1.ListViewItemSorter = New ListViewItemComparer(3)
        ListView1.EnsureVisible(0)

        LastColumnSO = 0
    End Sub

    ''' <summary>
    ''' Sorts by last-write time using subitem 7, the yyyyMMddHHmmss stamp, not the display date in
    ''' subitem 4, whose culture-formatted text need not sort chronologically; LastColumn 4 marks
    ''' this column.
    ''' </summary>
    Private Sub ZuletztGeändertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click


        On Error Resume Next

        If ProgressBar1.Visible = True Then
            Exit Sub
        End If

        If LastColumn = 4 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 4

        ListView1.ListViewItemSorter = New ListViewItemComparer(7)
        ListView1.EnsureVisible(0)

        LastColumnSO = 0
    End Sub

    Private Sub BeschreibungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeschreibungToolStripMenuItem.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then
            Exit Sub
        End If

        ' A column 5 width of 1 or less counts as hidden, so sorting on it is refused.
        If ListView1.Columns(5).Width <= 1 Then
            Exit Sub
        End If

        If LastColumn = 5 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 5

        ListView1.ListViewItemSorter = New ListViewItemComparer(5)
        ListView1.EnsureVisible(0)

        LastColumnSO = 0
    End Sub

    ''' <summary>
    ''' One-shot: disables itself and hides the info panel.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next

        Timer3.Enabled = False
        infoPanel.Visible = False
    End Sub

    Private Sub Label15_MouseDown(sender As Object, e As MouseEventArgs) Handles Label15.MouseDown
        On Error Resume Next

        If e.Button <> MouseButtons.Left Then Exit Sub
        If ProgressBar1.Visible = True Then Exit Sub

        ' A registry value under Boot decides the branch; on a match only a notice is shown and
        ' possibly a web page opened, and search mode is never entered.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            Randomize(Now.Millisecond + Now.Second + Now.Day + Now.Hour)
            ' secCount is a random 10-digit number from 2000000000 up to 2999999999.
            Dim secCount As Long = 2000000000 + Fix(Rnd() * 1000000000)
            ' secStatus joins the third digit of secCount, its last digit and a trailing 1, reads
            ' that as a number and adds 15; e.g. 2345678901 gives "411", then 426.
            Dim secStatus = Int(Strings.Right(Strings.Left(secCount.ToString, 3), 1) & Strings.Right(secCount.ToString, 1) & "1")
            secStatus = secStatus + 15

            ' Language EN selects the English notice; any other value takes the German branch.
            If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                MsgBox("This function is not available in the SE version.", MsgBoxStyle.Information, "Show Photos")

                ' A Longer_Timeout value of 9 stops after the notice, so no page is opened.
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Exit Sub


                Cursor = Cursors.WaitCursor
                ' Both numbers go as query parameters to a page opened through explorer; the wait
                ' cursor only covers the Shell call.
                Shell("explorer ""https://www.vendor.example/operationcenter/upgradeoffer.php?update=" & secCount.ToString & "&sec=" & secStatus.ToString & """", vbNormalFocus)
                Cursor = Cursors.Arrow
            Else
                MsgBox("Diese Funktion ist in der SE-Version nicht verfügbar.", MsgBoxStyle.Information, "Fotoverwaltung")
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Exit Sub


                Cursor = Cursors.WaitCursor
                Shell("explorer ""https://www.vendor.example/operationcenter/upgradeangebot.php?update=" & secCount.ToString & "&sec=" & secStatus.ToString & """", vbNormalFocus)
                Cursor = Cursors.Arrow
            End If
            Exit Sub
        End If

        ÖffnenmitToolStripMenuItem.Visible = True
        ' Entering search mode: file-operation menu items are shown, shortcut and bookmark items
        ' hidden, and the other controls hidden so only indexPanel remains in use.
        KopierenToolStripMenuItem.Visible = True
        LöschenToolStripMenuItem.Visible = True
        UmbenennenToolStripMenuItem.Visible = True
        VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = False
        AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Visible = False
        infoPanel.Visible = False

        Button1.Visible = False
        Button2.Visible = False
        CheckBox1.Visible = False
        CheckBox2.Visible = False
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False
        indexPanel.Visible = True
        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = Panel1.BackColor
        ' Label15 gets the active colour while Label1, Label2 and Label13 take the panel colour.
        Label15.BackColor = activeColor
        indexPanel.Enabled = True
        ' The list is emptied and hidden behind searchBackground until a fill starts.
        ListView1.Items.Clear()
        ListView1.Visible = False

        searchBackground.Visible = True

        ' Panel height is derived from heightReduced; e.g. a height of 40 gives Fix(112.0) = 112.
        Panel1.Height = Fix(heightReduced.Height * 2.8)

        makeFieldsVisible()

        Me.AcceptButton = Button2

        search3()

        ' If a term is already present, Timer4 is restarted so the search runs again for it.
        If Len(TextBox5.Text) > 0 Then
            Timer4.Enabled = False
            Timer4.Enabled = True
        End If
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next

        ' One-shot per trigger; the handlers that change the term or options re-enable it.
        Timer4.Enabled = False

        If TextBox5.Text = "" Then Exit Sub

        Cursor = Cursors.AppStarting

        ' Fast_read = 1 gives every row the generic "Datei" icon; Full_Date = 1 shows dates as
        ' dd/MM/yyyy, where "/" is the culture's date separator.
        Dim schnell As Integer = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then
            schnell = 1
        End If

        Dim ganzesDatum As Integer = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then
            ganzesDatum = 1
        End If

        ' The current match options are persisted under Settings; an unchecked box removes its
        ' value rather than storing 0.
        If CheckBox3.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_begin", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_begin")
        End If

        If CheckBox4.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_Folders", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_Folders")
        End If

        searchBackground.Visible = False
        ListView1.Visible = True

        Dim zgpfad As String
        Dim letzterTick As Double
        Dim zgpfad1 As String
        Dim digging As Object
        Dim chk As Integer = 0
        ' First pass only counts records to size the progress bar. Each record is two lines,
        ' folder then file name, and the full path is their plain concatenation, so the folder
        ' line must end with a separator. Without an index file the scan is skipped.
        Err.Clear()
        FileOpen(9, WorkDir & "~indexedsearch.tmp", OpenMode.Input)
        If Err.Number <> 0 Then GoTo 50
        Do Until EOF(9)
            zgpfad = LineInput(9)
            zgpfad1 = LineInput(9)
            chk = chk + 1
        Loop

        Dim fileIcon As Icon
        Dim breite As String
        Dim sortdat As String
        Dim k As Integer
        Dim Typ As String
        Dim gr As String
        Dim xgr As Object
        Dim kb As String
        Dim sortnr As String
        Dim sortdat2 As String

        FileClose(9)
        ' Maximum equals the record count, so the value set per record in the second pass ends
        ' exactly at Maximum.
        ProgressBar1.Maximum = chk
        ProgressBar1.Value = 0
        Timer5.Enabled = False
        Label17.Visible = False
        ProgressBar1.Visible = True
        Refresh()
        ListView1.Items.Clear()

        ListView1.View = View.Details
        ' Scrolling stays off during the fill and is restored at the end.
        ListView1.Scrollable = False
        ImageList2.ColorDepth = ColorDepth.Depth32Bit
        ListView1.SmallImageList = ImageList2
        ' Icons are sized to Form1's measure divided by 1.2; e.g. 30 gives 25 by 25.
        ImageList2.ImageSize = New System.Drawing.Size(Fix(Form1.iconSizeMeasure.Height / 1.2), Fix(Form1.iconSizeMeasure.Height / 1.2))
        ' The generic icon comes from a File_ext file in the application folder and is stored
        ' under key "Datei", the key used for extensionless files and fast mode.
        fileIcon = Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
        ImageList2.Images.Add("Datei", fileIcon)

        ' Milliseconds since a fixed reference instant; only differences matter, so DoEvents runs
        ' at most once per second.
        letzterTick = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        ' Reset before the loop; a TextChanged or checkbox handler processed during DoEvents sets
        ' it to 1, ending this fill, and Timer4 then runs a fresh one.
        abbruchIndex = 0
        chk = 0

        FileOpen(9, WorkDir & "~indexedsearch.tmp", OpenMode.Input)
        Do Until EOF(9)
            zgpfad = LineInput(9)
            zgpfad1 = LineInput(9)
            chk = chk + 1
            ProgressBar1.Value = chk

            If letzterTick + 1000 <= (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                My.Application.DoEvents()
                letzterTick = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            End If

            If abbruchIndex = 1 Then Exit Do

            digging = 0
            ' With CheckBox4 the term may occur anywhere in folder plus name, whatever CheckBox3
            ' says; with only CheckBox3 the name must start with the term; with neither it may
            ' occur anywhere in the name. The leading space lets a term beginning with a space
            ' match the start of a name, e.g. " rep" matches "report.txt".
            If CheckBox3.Checked = True Then
                If CheckBox4.Checked = True Then
                    If InStr(" " & LCase(zgpfad & zgpfad1), LCase(TextBox5.Text), CompareMethod.Text) > 0 Then
                        digging = 1
                    End If
                Else
                    If LCase(Strings.Left(zgpfad1, Len(TextBox5.Text))) = LCase(TextBox5.Text) Then digging = 1
                End If
            Else
                If CheckBox4.Checked = True Then
                    If InStr(" " & LCase(zgpfad & zgpfad1), LCase(TextBox5.Text), CompareMethod.Text) > 0 Then
                        digging = 1
                    End If
                Else
                    If InStr(" " & LCase(zgpfad1), LCase(TextBox5.Text), CompareMethod.Text) > 0 Then digging = 1
                End If
            End If
            If digging = 1 Then
                ' Entries whose file no longer exists are dropped; the attribute read that then
                ' fails is passed over by On Error Resume Next and leaves digging at 0. Unless
                ' CheckBox5 is checked, hidden files are dropped too.
                If My.Computer.FileSystem.FileExists(zgpfad & zgpfad1) = False Then digging = 0
                If CheckBox5.Checked = False Then
                    If (File.GetAttributes(zgpfad & zgpfad1) And FileAttributes.Hidden) = FileAttributes.Hidden Then digging = 0
                End If
            End If

            If digging = 1 Then
                Dim FileInfoObj As System.IO.FileInfo
                FileInfoObj = My.Computer.FileSystem.GetFileInfo(zgpfad & zgpfad1)

                ' Type text is the extension without its dot, upper-cased, plus a language suffix,
                ' e.g. ".pdf" gives "PDF file" or "PDF-Datei"; Form1.lang "1" selects English.
                If FileInfoObj.Extension = "" Then
                    If Form1.lang.Text = "1" Then
                        Typ = "File"
                    Else
                        Typ = "Datei"
                    End If
                Else
                    If Form1.lang.Text = "1" Then
                        Typ = UCase(Strings.Right(FileInfoObj.Extension, Len(FileInfoObj.Extension) - 1)) & " file"
                    Else
                        Typ = UCase(Strings.Right(FileInfoObj.Extension, Len(FileInfoObj.Extension) - 1)) & "-Datei"
                    End If
                End If

                If Form1.lang.Text = "1" Then
                    If Typ = "TXT file" Then Typ = "Text file"
                    If Typ = "EXE file" Then Typ = "Application"
                    If Typ = "LNK file" Then Typ = "Shortcut"
                Else
                    If Typ = "TXT-Datei" Then Typ = "Textdatei"
                    If Typ = "EXE-Datei" Then Typ = "Anwendung"
                    If Typ = "LNK-Datei" Then Typ = "Verknüpfung"
                End If

                breite = FileInfoObj.Length.ToString
                For k = 1 To 20 - Len(breite)
                    breite = "0" & breite
                Next
                ' gr is the size with group separators for display, sortnr the same size as 20
                ' digits for sorting, and sortdat2 a timestamp whose text order is chronological.
                gr = FileInfoObj.Length.ToString("n0")
                xgr = 0
                sortnr = FileInfoObj.Length.ToString("D20")
                sortdat = FormatDateTime(FileInfoObj.LastWriteTime, vbShortDate) & " " & FormatDateTime(FileInfoObj.LastWriteTime, vbShortTime)
                If ganzesDatum = 1 Then sortdat = FileInfoObj.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(FileInfoObj.LastWriteTime, vbShortTime)
                sortdat2 = FileInfoObj.LastWriteTime.ToString("yyyyMMddHHmmss")

                ' Each extension's icon is extracted once, from the first matching file, and
                ' cached in ImageList2 under the lower-case extension.
                If ImageList2.Images.ContainsKey(FileInfoObj.Extension.ToLower) = False Then
                    fileIcon = Drawing.Icon.ExtractAssociatedIcon(FileInfoObj.FullName)
                    ImageList2.Images.Add(FileInfoObj.Extension.ToLower, fileIcon)
                End If

                If schnell = 1 Then
                    ' Subitem order matters: 0 name, 1 folder, 2 size text, 3 type, 4 display
                    ' date, 6 and 7 the sort keys the sort menu handlers use.
                    ListView1.Items.Add(New ListViewItem(New String() {zgpfad1, zgpfad, gr, Typ, sortdat, kb, sortnr, sortdat2, ""}, "Datei"))
                Else
                    If FileInfoObj.Extension = "" Then
                        ListView1.Items.Add(New ListViewItem(New String() {zgpfad1, zgpfad, gr, Typ, sortdat, kb, sortnr, sortdat2, ""}, "Datei"))
                    Else
                        ListView1.Items.Add(New ListViewItem(New String() {zgpfad1, zgpfad, gr, Typ, sortdat, kb, sortnr, sortdat2, ""}, FileInfoObj.Extension.ToLower))
                    End If
                End If
            End If
        Loop
50:
        ' Reached after a full read, a cancelled read or a missing index; Timer5 later hides the
        ' progress bar, and LastColumnSO goes back to 0 for the new rows.
        FileClose(9)

        searchBackground.Visible = False

        ListView1.Visible = True
        ListView1.Scrollable = True
        Timer5.Enabled = True
        LastColumnSO = 0
        Cursor = Cursors.Arrow
    End Sub

    Private Sub TextBox5_GotFocus(sender As Object, e As EventArgs) Handles TextBox5.GotFocus
        On Error Resume Next

        ' Selecting all text on focus lets a new term replace the old one by typing.
        TextBox5.SelectAll()
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        On Error Resume Next

        ' Cancels a running fill and restarts Timer4, so fast typing runs one search only after a
        ' pause.
        abbruchIndex = 1

        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next

        If e.Button <> MouseButtons.Left Then Exit Sub

        ' Search_Index_Date is removed before Form53 is shown modally; once the dialog closes, the
        ' search is rerun against the index file as it then stands.
        DeleteSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date")

        Form53.initForm()
        Form53.Timer1.Enabled = True

        Form53.ShowDialog()


        TextBox5_TextChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Same cancel-and-restart as a text change.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        On Error Resume Next

        abbruchIndex = 1

        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        On Error Resume Next

        abbruchIndex = 1
        ' CheckBox3 is disabled while CheckBox4 is checked, since the match rules then ignore it.
        If CheckBox4.Checked = True Then
            CheckBox3.Enabled = False
        Else
            CheckBox3.Enabled = True
        End If
        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        On Error Resume Next

        ' CheckBox5 and CheckBox2 mirror each other; setting one raises the other's event, and
        ' insideHiddenChange stops that echo. Only a change made on CheckBox5 restarts the search,
        ' because the echo from CheckBox2 exits here.
        If insideHiddenChange = 1 Then Exit Sub
        insideHiddenChange = 1
        CheckBox2.Checked = CheckBox5.Checked
        insideHiddenChange = 0
        abbruchIndex = 1

        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next

        If insideHiddenChange = 1 Then Exit Sub
        insideHiddenChange = 1
        CheckBox5.Checked = CheckBox2.Checked
        insideHiddenChange = 0
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next

        ' Hides the progress bar after a fill, which lifts the block on sorting and the context
        ' menu.
        Timer5.Enabled = False
        ProgressBar1.Visible = False
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next

        ' The menu is refused during a fill.
        If ProgressBar1.Visible = True Then
            e.Cancel = True
            Exit Sub
        End If

        Dim testValue As String = ""

        ' With nothing selected the indexing throws, On Error Resume Next skips the assignment,
        ' and testValue stays empty, disabling the open item.
        testValue = ListView1.SelectedItems(0).Text
        If testValue = "" Then
            ÖffnenToolStripMenuItem.Enabled = False
        Else
            ÖffnenToolStripMenuItem.Enabled = True
        End If

        If ListView1.View = View.Details Then
            ' In details view the type subitem decides; folder rows disable open-with, copy,
            ' delete and rename.
            If ListView1.SelectedItems(0).SubItems(3).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(3).Text = "Folder" Then
                ÖffnenmitToolStripMenuItem.Enabled = False
                KopierenToolStripMenuItem.Enabled = False
                LöschenToolStripMenuItem.Enabled = False
                UmbenennenToolStripMenuItem.Enabled = False
            Else
                ÖffnenmitToolStripMenuItem.Enabled = True
                KopierenToolStripMenuItem.Enabled = True
                LöschenToolStripMenuItem.Enabled = True
                UmbenennenToolStripMenuItem.Enabled = True
            End If
        End If
    End Sub

    Private Sub Label14_MouseDown(sender As Object, e As MouseEventArgs) Handles Label14.MouseDown
        On Error Resume Next

        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Closes the info panel on a left click.
        infoPanel.Visible = False
    End Sub
End Class
