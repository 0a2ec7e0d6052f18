' Handles the result list of a file and application search: sorting, opening, renaming, copying
' and deleting the selected entry, and switching between the search fields and the result view.
' For a file entry, column 1 holds the folder and the item text holds the name, and handlers join
' them with no separator. LastColumn and LastColumnSO record the current sort column and direction
' across clicks. backButton and gotoBack return to the search fields, while search2 hides them and
' switches to the large-icon application list. Most handlers return early while ProgressBar1 is
' visible. Errors are suppressed throughout, so failures are detected by checking the result
' afterwards.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.ComponentModel

Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Visible columns map to sort keys: columns 0, 1, 3 and 5 sort on themselves, while columns 2
    ''' and 4 sort on the hidden columns 6 and 7. A repeated click on the same column reverses the
    ''' order, and a click on a new column sets LastColumnSO back to 0.
    ''' </summary>
    Private Sub ListView1_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        If e.Column = LastColumn Then
            If e.Column = 0 Then
                ' LastColumnSO = 1 means the name column is currently descending, so this click
                ' switches it to ascending.
                If LastColumnSO = 1 Then
                    ListView1.Sorting = Windows.Forms.SortOrder.Ascending
                    LastColumnSO = 0
                Else
                    ' Passing through None makes the Descending assignment a real change even when
                    ' Sorting already holds Descending.
                    ListView1.Sorting = Windows.Forms.SortOrder.None
                    ListView1.Sorting = Windows.Forms.SortOrder.Descending
                    LastColumnSO = 1
                End If
            ElseIf e.Column = LastColumn Then
                ' The current order is reversed through hidden column 8. Each row gets its
                ' reversed position, zero-padded to 20 digits so that text order matches numeric
                ' order. With 3 items, the first row gets 2, the middle row 1 and the last row 0,
                ' each padded to twenty digits.
                For i = 0 To ListView1.Items.Count - 1
                    ListView1.Items(i).SubItems(8).Text = (ListView1.Items.Count - 1 - i).ToString("D20")
                Next i
                ListView1.ListViewItemSorter = New ListViewItemComparer(8)
                LastColumnSO = 1
            End If
        Else
            LastColumnSO = 0
            If e.Column = 0 Then
                LastColumn = 0
                ListView1.ListViewItemSorter = New ListViewItemComparer(0)
            End If
            If e.Column = 1 Then
                LastColumn = 1
                ListView1.ListViewItemSorter = New ListViewItemComparer(1)
            End If
            If e.Column = 2 Then
                LastColumn = 2
                ListView1.ListViewItemSorter = New ListViewItemComparer(6)
            End If
            If e.Column = 3 Then
                LastColumn = 3
                ListView1.ListViewItemSorter = New ListViewItemComparer(3)
            End If
            If e.Column = 4 Then
                LastColumn = 4
                ListView1.ListViewItemSorter = New ListViewItemComparer(7)
            End If
            If e.Column = 5 Then
                LastColumn = 5
                ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Columns 6 to 8 carry sort keys only and are kept hidden. If the user drags one of them open,
    ''' its width is forced back to 0 after the change.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(sender As Object, e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        On Error Resume Next
        If e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Then ListView1.Columns(e.ColumnIndex).Width = 0
        End If
    End Sub
    ''' <summary>
    ''' Applies the same rule as ColumnWidthChanged while the drag is in progress, so a hidden
    ''' column does not show during resizing.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(sender As Object, e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        On Error Resume Next
        If e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Then ListView1.Columns(e.ColumnIndex).Width = 0
        End If
    End Sub

    ''' <summary>
    ''' In large-icon view, column 1 alone is passed to explorer. In other views, .bat files are run
    ''' directly after the current drive and directory are set to their folder, so relative paths
    ''' inside the batch resolve there. Every other file is handed to explorer.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        If (ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) = "" Then Exit Sub
        Cursor = Cursors.WaitCursor
        If ListView1.View = View.LargeIcon Then
            Shell("explorer """ & ListView1.SelectedItems(0).SubItems(1).Text & """", AppWinStyle.NormalFocus, False, -1)
        Else
            If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".bat" Then
                ' The first two characters of the folder text are taken as the drive, for example
                ' "C:".
                ChDrive(Strings.Left(ListView1.SelectedItems(0).SubItems(1).Text, 2))
                ChDir(ListView1.SelectedItems(0).SubItems(1).Text)
                Shell("""" & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & """", AppWinStyle.NormalFocus, False, -1)
            Else
                Shell("explorer """ & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & """", AppWinStyle.NormalFocus, False, -1)
            End If
        End If
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Enter opens the selection like a double-click but without the .bat special case. Batch files
    ''' go to explorer here.
    ''' </summary>
    Private Sub ListView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            If (ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) = "" Then Exit Sub
            Cursor = Cursors.WaitCursor
            If ListView1.View = View.LargeIcon Then
                Shell("explorer """ & ListView1.SelectedItems(0).SubItems(1).Text & """", AppWinStyle.NormalFocus, False, -1)
            Else
                Shell("explorer """ & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & """", AppWinStyle.NormalFocus, False, -1)
            End If
            Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Works as a layered Back button. It closes the info panel first, otherwise cancels, otherwise
    ''' leaves the result view, and exits the application only when none of those states is active.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        If infoPanel.Visible = True Then
            infoPanel.Visible = False
        ElseIf Label11.Visible = True Then
            gotoCancel()
        ElseIf Label12.Visible = True Then
            backButton()
        Else
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Looks up a description in "Descriptions.oc" inside folder path, which must end with a
    ''' separator because the file name is appended directly. The file alternates a name line and a
    ''' description line. The first pair whose name matches dn, ignoring case, supplies the result,
    ''' for example the lines "Tools" and "Utility tools" with dn "tools" return "Utility tools".
    ''' The return type is Object because none is declared.
    ''' </summary>
    Public Function getDescrFromFile(ByVal path As String, ByVal dn As String)
        On Error Resume Next
        Dim descr As String = ""
        ' A missing file jumps past FileClose straight to the return, since nothing was opened.
        If My.Computer.FileSystem.FileExists(path & "Descriptions.oc") = False Then
            GoTo 20
        End If
        ' File number 1 is fixed, so this method must not run while another routine holds file
        ' number 1 open.
        FileOpen(1, path & "Descriptions.oc", OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        Do While EOF(1) = False
            If LOF(1) = 0 Then Exit Do
            Dim l As String = LineInput(1)
            ' A trailing name line with no description line ends the search without a match.
            If EOF(1) = True Then Exit Do
            descr = LineInput(1)
            If LCase(l) = LCase(dn) Then
                GoTo Cont
            End If
        Loop
        ' Reached only when no name matched, so the description read from the last pair is
        ' discarded.
        descr = ""
Cont:
10:     FileClose(1)
20:     Return descr
    End Function

    ''' <summary>
    ''' Deletes the selected file after a localized confirmation. Form1.lang.Text "1" selects
    ''' English and anything else selects German. Folders are excluded by their type text in Details
    ''' view, and large-icon application entries are excluded entirely.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        If (ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) = "" Then Exit Sub
        If ListView1.View = View.LargeIcon Then Exit Sub
        If ListView1.View = View.Details Then
            If ListView1.SelectedItems(0).SubItems(3).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(3).Text = "Folder" Then Exit Sub
        End If
        Dim s, t As String
        If Form1.lang.Text = "1" Then
            s = "Delete"
            t = "Do you want to delete this file?" & Chr(13) & Chr(10) & "Recovering from the Recycle Bin is not possible." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text
        Else
            s = "Löschen"
            t = "Möchten Sie diese Datei löschen?" & Chr(13) & Chr(10) & "Eine Wiederherstellung über den Papierkorb ist nicht möglich." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text
        End If
        Dim res As Microsoft.VisualBasic.MsgBoxResult = MsgBox(t, vbQuestion + vbYesNo, s)
        If res = vbYes Then
            Cursor = Cursors.WaitCursor
            ' Clearing all attributes removes read-only and similar flags, so they cannot block
            ' the delete.
            File.SetAttributes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, CType(0, FileAttributes))
            My.Computer.FileSystem.DeleteFile(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text)
            Cursor = Cursors.Arrow
            ' Because errors are suppressed, success is judged by whether the file still exists,
            ' and the list entry is removed only when it is gone.
            If My.Computer.FileSystem.FileExists(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be deleted.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Delete")
                Else
                    MsgBox("Die Datei konnte nicht gelöscht werden.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Löschen")
                End If
            Else
                ListView1.SelectedItems(0).Remove()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pre-fills both text boxes of Form12 with the current file name and opens it modally. The
    ''' rename itself is handled by Form12.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        If (ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) = "" Then Exit Sub
        If ListView1.View = View.Details Then
            If ListView1.SelectedItems(0).SubItems(3).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(3).Text = "Folder" Then Exit Sub
        End If
        Form12.TextBox1.Text = ListView1.SelectedItems(0).Text
        Form12.TextBox2.Text = ListView1.SelectedItems(0).Text
        Form12.initForm()
        Form12.ShowDialog()
    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        If (ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) = "" Then Exit Sub
        Cursor = Cursors.WaitCursor
        If ListView1.View = View.LargeIcon Then
            Shell("explorer """ & ListView1.SelectedItems(0).SubItems(1).Text & """", AppWinStyle.NormalFocus, False, -1)
        Else
            Shell("explorer """ & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & """", AppWinStyle.NormalFocus, False, -1)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies the selected file into a folder chosen in a dialog, keeping its name. The same-folder
    ''' check compares the normalized destination with column 1 text, so it matches only when both
    ''' end in a backslash.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        If (ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) = "" Then Exit Sub
        If ListView1.View = View.Details Then
            If ListView1.SelectedItems(0).SubItems(3).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(3).Text = "Folder" Then Exit Sub
        End If
        If Form1.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Where do you want to copy this file?"
        Else
            FolderBrowserDialog1.Description = "Wohin möchten Sie diese Datei kopieren?"
        End If
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim q
            Dim zielpfad As String = FolderBrowserDialog1.SelectedPath
            ' Normalizes the destination to end in a backslash, since the file name is appended
            ' directly. A drive root such as "D:\" already has one.
            If Strings.Right(zielpfad, 1) = "\" Then
            Else
                zielpfad = zielpfad & "\"
            End If
            If ListView1.SelectedItems(0).SubItems(1).Text = zielpfad Then
                If Form1.lang.Text = "1" Then
                    MsgBox("Source and destination path must not be identical. Select an other destination folder.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Copy")
                Else
                    MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Kopieren")
                End If : Exit Sub
            End If
            If My.Computer.FileSystem.FileExists(zielpfad & ListView1.SelectedItems(0).Text) Then
                If Form1.lang.Text = "1" Then
                    q = MsgBox("A file with the name """ & zielpfad & ListView1.SelectedItems(0).Text & """ already exists. Do you want to overwrite it?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "File already exists")
                Else
                    q = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & zielpfad & ListView1.SelectedItems(0).Text & """. Soll sie überschrieben werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Datei existiert bereits")
                End If
                ' Clears the existing target's attributes before the overwriting copy, so a
                ' read-only target does not make the copy fail.
                If q = MsgBoxResult.Yes Then
                    File.SetAttributes(zielpfad & ListView1.SelectedItems(0).Text, CType(0, FileAttributes))
                Else
                    Exit Sub
                End If
            End If
            Cursor = Cursors.WaitCursor
            My.Computer.FileSystem.CopyFile(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, zielpfad & ListView1.SelectedItems(0).Text, True)
            ' After copying, the source's attributes are applied to the new file.
            System.IO.File.SetAttributes(zielpfad & ListView1.SelectedItems(0).Text, System.IO.File.GetAttributes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text))
            Cursor = Cursors.Arrow
            ' The copy is judged only by whether the target exists afterwards, because errors are
            ' suppressed.
            If My.Computer.FileSystem.FileExists(zielpfad & ListView1.SelectedItems(0).Text) = False Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be copied.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Copy")
                Else
                    MsgBox("Die Datei konnte nicht kopiert werden.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Kopieren")
                End If
            End If
        End If
    End Sub

    Private Sub ÖffnenmitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ÖffnenmitToolStripMenuItem.Click
        On Error Resume Next
        If (ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) = "" Then Exit Sub
        Cursor = Cursors.WaitCursor
        ' Opens the Windows "Open with" dialog through shell32. The path is not quoted.
        Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus, False, -1)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The context-menu variants of rename, copy and delete add the progress and large-icon guards,
    ''' then delegate to the main handlers.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles UmbenennenToolStripMenuItem1.Click
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        If ListView1.View = View.LargeIcon Then Exit Sub
        UmbenennenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub KopierenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        If ListView1.View = View.LargeIcon Then Exit Sub
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub LöschenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles LöschenToolStripMenuItem1.Click
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        If ListView1.View = View.LargeIcon Then Exit Sub
        LöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Label12_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label12.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        backButton()
    End Sub
    ''' <summary>
    ''' Restores every search input hidden by search2 and the full panel height. It then calls
    ''' makeFieldsVisible and gotoBack to hide the result list.
    ''' </summary>
    Public Sub backButton()
        On Error Resume Next
        If ListView1.Visible = True Then ListView1.Focus()
        Button1.Visible = True
        Button2.Visible = True
        CheckBox1.Visible = True
        CheckBox2.Visible = True
        ComboBox1.Visible = True
        ComboBox2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        LinkLabel1.Visible = True
        LinkLabel2.Visible = True
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        TextBox4.Visible = True
        indexPanel.Visible = False
        Panel1.Height = heightFull.Height
        makeFieldsVisible()
        gotoBack()
    End Sub
    ''' <summary>
    ''' Shows the search background and the mode labels instead of the result list, and hides the
    ''' Back label.
    ''' </summary>
    Public Sub gotoBack()
        On Error Resume Next
        indexPanel.Visible = False
        ListView1.Visible = False
        searchBackground.Visible = True
        Label12.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label13.Visible = True
        Label15.Visible = True
    End Sub

    Private Sub Label13_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label13.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If ProgressBar1.Visible = True Then Exit Sub
        abbruchIndex = 1
        search2()
    End Sub
    ''' <summary>
    ''' Switches to the application list in large-icon view. The first call ever shows a one-time
    ''' notice and records that in the registry, so later calls skip it.
    ''' </summary>
    Public Sub search2()
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "App_Notice_Done", 0) = 0 Then
            If Form1.lang.Text = "1" Then
                ' The German notice text is the label's existing text, so only English needs to be
                ' set.
                Label14.Text = "Type the first letter of an applications name to find it faster."
            End If
            infoPanel.Visible = True
            Timer3.Enabled = True
            SaveSetting("Operation Center x64 Platform", "Settings", "App_Notice_Done", 1)
        End If
        indexPanel.Visible = False
        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = Panel1.BackColor
        ' Marks Label13 as the active mode by its colour and resets the other mode labels to the
        ' panel colour.
        Label13.BackColor = activeColor
        Label15.BackColor = Panel1.BackColor
        ListView1.Items.Clear()
        ListView1.View = View.LargeIcon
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
        Panel1.Height = heightReduced.Height
        If Form1.lang.Text = "1" Then
            Form28.Text = "Updating Applications List"
            Form28.Label1.Text = "The list of applications is being updated..."
        End If
        ' Form28 is shown modally with its timer running, so the steps below wait until that
        ' dialog closes.
        Form28.Timer1.Enabled = True
        Form28.ShowDialog()
        ÖffnenmitToolStripMenuItem.Visible = False
        KopierenToolStripMenuItem.Visible = False
        LöschenToolStripMenuItem.Visible = False
        UmbenennenToolStripMenuItem.Visible = False
        VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = True
        AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Visible = True
        searchBackground.Visible = False
        ListView1.Visible = True
        ' With no default button, Enter reaches ListView1_KeyDown and opens the selected
        ' application.
        AcceptButton = Nothing
        ListView1.Focus()
    End Sub

    ''' <summary>
    ''' Sets the list font to the given size plus 2 points, so a setting of 8 gives 10 points. It
    ''' records the raw value in lastFontSize for Timer1, and Form1.iconSizeMeasure gets the same
    ''' font.
    ''' </summary>
    Public Sub setFontArt(ByVal f)
        On Error Resume Next
        Dim fnt As System.Drawing.Font
        lastFontSize = f
        Dim fs As Object = f
        fnt = New System.Drawing.Font(ListView1.Font.Name, fs + 2)
        ListView1.Font = fnt
        Form1.iconSizeMeasure.Font = ListView1.Font
    End Sub
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Polls the stored font size, default 8, and rebuilds the font only when it differs from
        ' the last one applied.
        If lastFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) Then Exit Sub
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Disabled first so the command-line mode is acted on only once. The argument is matched
        ' case-insensitively against "/search1" to "/search3".
        Timer2.Enabled = False
        If LCase(Command) = "/search1" Then search1()
        If LCase(Command) = "/search2" Then search2()
        If LCase(Command) = "/search3" Then search3()
    End Sub

    ''' <summary>
    ''' Focusing any search input selects its text and makes Button2 the default button, so Enter
    ''' starts the search. search2 clears this default again.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
        AcceptButton = Button2
    End Sub
    Private Sub TextBox2_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
        AcceptButton = Button2
    End Sub
    Private Sub TextBox3_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox3.GotFocus
        On Error Resume Next
        TextBox3.SelectAll()
        AcceptButton = Button2
    End Sub
    Private Sub TextBox4_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox4.GotFocus
        On Error Resume Next
        TextBox4.SelectAll()
        AcceptButton = Button2
    End Sub

    Private Sub CheckBox1_GotFocus(sender As Object, e As System.EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next
        AcceptButton = Button2
    End Sub
    Private Sub CheckBox2_GotFocus(sender As Object, e As System.EventArgs) Handles CheckBox2.GotFocus
        On Error Resume Next
        AcceptButton = Button2
    End Sub

    Private Sub ComboBox2_GotFocus(sender As Object, e As System.EventArgs) Handles ComboBox2.GotFocus
        On Error Resume Next
        AcceptButton = Button2
    End Sub

    ''' <summary>
    ''' Copies the application entry's file, whose full path is in column 1, onto the Desktop under
    ''' its own name. Dir extracts that name, and its attribute flags let hidden, read-only and
    ''' system files match too. Overwrite is not requested, so an existing Desktop file of the same
    ''' name is left as it is.
    ''' </summary>
    Private Sub VerknüpfungAufDemDesktopErstellenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        My.Computer.FileSystem.CopyFile(ListView1.SelectedItems(0).SubItems(1).Text, Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop & "\" & Microsoft.VisualBasic.FileSystem.Dir(ListView1.SelectedItems(0).SubItems(1).Text, FileAttribute.Hidden + FileAttribute.ReadOnly + FileAttribute.System))
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Restores ascending sort by name. It does nothing when that order is already active, and
    ''' scrolls back to the first item otherwise.
    ''' </summary>
    Private Sub DateinameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DateinameToolStripMenuItem.Click
        On Error Resume Next
        If ProgressBar1.Visible = True Then Exit Sub
        If LastColumn = 0 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 0
        ListView1.ListViewItemSorter = New ListViewItemComparer(0)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub
End Class
