' Handles the left file list: opening entries, walking up folders, drag and drop from the second
' list, focus and keyboard handling. It also covers handing a ZIP extraction to OCCmpr.exe, laying
' out the drive buttons and storing self-test values for the program files. Form2's text fields
' act as shared state: Location and Location_b hold the two folder paths, each ending in a
' backslash, and Fenster holds "1" or "2" for the active list. Handlers set Fenster and the drag
' and key flags before any later step reads them, so the order of events matters. EinlesenLokal is
' called after every change to Location.Text to reload the list.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        If ListView1.SelectedItems.Count <> 1 Then Return
        Dim dn = ListView1.SelectedItems(0).Text
        Dim i
        If dn = ".." Then
            ' Location.Text always ends in "\", so the search starts one character before it and
            ' finds the previous backslash. For example, "C:\Data\Sub\" (12 characters) is cut at
            ' i = 8 to give "C:\Data\". At a root such as "C:\", no earlier backslash exists and
            ' the path stays unchanged.
            For i = Len(Form2.Location.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form2.Location.Text, i), 1) = "\" Then
                    Form2.Location.Text = Strings.Left(Form2.Location.Text, i)
                    EinlesenLokal()
                    Return
                End If
            Next
            Return
        End If
        ' Folder names are joined straight onto Location.Text, which relies on its trailing
        ' backslash; the new path gets its own "\" so later joins keep working.
        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text + dn) Then
            Form2.Location.Text = Form2.Location.Text + dn + "\"
            EinlesenLokal()
        Else
            Me.Cursor = Cursors.WaitCursor
            ' A .bat file is started with the current drive and folder set to the listed folder,
            ' so the batch runs there. Any other file is passed to explorer.exe, which opens it
            ' with its associated program.
            If LCase(Strings.Right(dn, 4)) = ".bat" Then
                ChDrive(Strings.Left(Form2.Location.Text, 2))
                ChDir(Form2.Location.Text)
                Shell("""" + Form2.Location.Text + dn + """", AppWinStyle.NormalFocus)
            Else
                Shell("explorer.exe """ + Form2.Location.Text + dn + """", AppWinStyle.NormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Sub extrahiereZIP(ByVal dn As String)
        On Error Resume Next
        prepareFileOPs()
        ' prepareFileOPs fills DateiOps, and extraction goes on only when exactly one entry is
        ' there.
        If Form2.DateiOps.Items.Count <> 1 Then Return
10:
        ' The dialog starts in the active window's folder, but only while the second file window
        ' is shown. Otherwise it keeps its previous SelectedPath.
        If Dateifenster2.Visible Then
            If Form2.Fenster.Text = "2" Then
                FolderBrowserDialog1.SelectedPath = Form2.Location_b.Text
            Else
                FolderBrowserDialog1.SelectedPath = Form2.Location.Text
            End If
        End If
        If Form2.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Select the destination path where you want the files to be extracted."
        Else
            FolderBrowserDialog1.Description = "Wählen Sie den Zielordner aus, in welchen die Dateien extrahiert werden sollen."
        End If
        If FolderBrowserDialog1.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Return
        Dim Destin As String = FolderBrowserDialog1.SelectedPath
        ' A trailing backslash is added so the Dir search below and the stored destination use the
        ' same form as the rest of the program's paths.
        If Strings.Right(Destin, 1) <> "\" Then
            Destin = Destin & "\"
        End If
        Dim Datum As String
        Dim files As Integer = 0
        ' Dir lists every entry, including hidden, system and folder entries. Anything other than
        ' "." and ".." marks the folder as not empty.
        Datum = Dir(Destin, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)
        Do Until Datum = ""
            If Datum = "." Or Datum = ".." Then
            Else
                files = 1
            End If
            Datum = Dir()
        Loop
        If files = 1 Then
            Dim Rueckgabe
            If Form2.lang.Text = "1" Then
                Rueckgabe = MsgBox("The selected destination folder is not empty. Existing files will not be replaced." + vbNewLine + vbNewLine + "Do you want to select another destination folder now?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "Extract")
            Else
                Rueckgabe = MsgBox("Der ausgewählte Zielordner ist nicht leer. Bereits vorhandene Dateien werden nicht überschrieben." + vbNewLine + vbNewLine + "Möchten Sie einen anderen Zielordner auswählen?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "Extrahieren")
            End If
            ' Cancel ends the extraction, and the Yes result returns to the folder dialog at label
            ' 10. Any other result goes on and extracts into the non-empty folder.
            If Rueckgabe = vbCancel Then Return
            If Rueckgabe = vbYes Then GoTo 10
        End If
        Me.Cursor = Cursors.WaitCursor
        If Form2.Fenster.Text = "2" Then
            ' The source is the selected item of the active list, joined to that list's folder.
            ' The source and destination are handed over through the "Temporary" settings before
            ' OCCmpr.exe is started with /unzip.
            SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", Form2.Location_b.Text & ListView2.SelectedItems(0).Text)
        Else
            SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", Form2.Location.Text & ListView1.SelectedItems(0).Text)
        End If
        SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination", Destin)
        Err.Clear()
        Shell("""" + My.Application.Info.DirectoryPath + "\OCCmpr.exe"" /unzip", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ListView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Return
        ' ItemDrag sets startDragIn to 1 before the drag begins. A drop that arrives with it still
        ' set started in this same list and is ignored, and the flag is cleared either way.
        If startDragIn = 1 Then
            startDragIn = 0
            Return
        End If
        startDragIn = 0
        ' ListView2 is expected to set ddStartFenster to "2" on mouse down, as ListView1_MouseDown
        ' sets "1", so only drags begun in the other list pass.
        If ddStartFenster = "2" Then ' Is it a drag&drop task coming from the other file window?
        Else
            Return
        End If
        If Form2.Location.Text = Form2.Location_b.Text Then Return ' Prevents an unallowed action when selecting quickly a file and DragDrop it immediately to the same file window.
        ' DragEventArgs X and Y are screen coordinates. Subtracting the form position places the
        ' drop menu just up and left of the pointer.
        DragDropMenu.Left = e.X - 20 - Me.Left
        DragDropMenu.Top = e.Y - 10 - Me.Top
        DragDropMenu.Visible = True
        DragDropMenu.Focus()
    End Sub

    Private Sub ListView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragEnter
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Return
        ' Only the format written by ItemDrag is accepted, so drags from outside the program show
        ' no drop effect.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") = True Then
            e.Effect = DragDropEffects.Move
            ' Fenster is still "2" when the drag began in the other list. Only then is the enter
            ' sound played, and the leave sound is armed for DragLeave.
            If Form2.Fenster.Text = "2" Then
                playDragLeaveSound = 1
                dragEnterSound()
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListView1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DragLeave
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Return
        If playDragLeaveSound = 1 Then
            If Form2.Fenster.Text = "2" Then
                dragLeavingSound()
            Else
                playDragLeaveSound = 0
            End If
        End If
    End Sub

    Public Sub ListView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.GotFocus
        On Error Resume Next
        hideMenus()
        ' Timer11 is restarted only when focus moves here from the other list. Turning Enabled off
        ' and on resets its interval.
        If Form2.Fenster.Text = "1" Then
        Else
            Timer11.Enabled = False
            Timer11.Enabled = True
        End If
        Form2.Fenster.Text = "1"
        ' The active list's header gets the stronger blue, in a darker shade in high-contrast
        ' mode, while the other header is set to grey.
        If highContrast = 1 Then
            HeaderTitle1.BackColor = Color.FromArgb(109, 140, 170)
        Else
            HeaderTitle1.BackColor = Color.FromArgb(143, 168, 193)
        End If
        HeaderTitle2.BackColor = Color.FromArgb(180, 188, 196)
        scrollViaKeys = 0
        Timer37.Enabled = False
        Timer37.Enabled = True
    End Sub

    Private Sub ListView1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView1.ItemDrag
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Return
        startDragIn = 1
        ' DoDragDrop does not return until the drag ends, so startDragIn is still 1 when this
        ' list's own DragDrop runs.
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", ""), DragDropEffects.Move)
    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        Form2.Fenster.Text = "1"
        If e.KeyCode = Keys.Back Then
            ' A length of 3 is a drive root such as "C:\", where Backspace does nothing. Otherwise
            ' the same backslash search as for ".." moves up one folder.
            If Len(Form2.Location.Text) = 3 Then Return
            If HeaderTitle1.Text = "OneDrive\" Then Return
            For i = Len(Form2.Location.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form2.Location.Text, i), 1) = "\" Then
                    Form2.Location.Text = Strings.Left(Form2.Location.Text, i)
                    EinlesenLokal()
                    Return
                End If
            Next
            Return
        End If
        ' Taste is reset to 0 in KeyUp when Shift, Ctrl or Alt is released, so Enter opens an
        ' entry only without a held modifier.
        If Taste = 0 And e.KeyCode = Keys.Enter Then
            ListView1_DoubleClick(Me, e)
        End If
        ' Alt shows the hidden menu bar outside full-screen mode. The form width is saved and
        ' written back so the layout changes leave it as it was.
        If e.KeyCode = Keys.[Menu] Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And MenuStrip1.Visible = True Then Return
            If GanzerBildschirmToolStripMenuItem.Checked = False Then
                If MenuStrip1.Visible Then Return
                Dim Breiteneinstellung As Integer = Me.Width
                hideMenus()
                MenuStrip1.Visible = True
                MenuStrip1.SendToBack()
                Header.SendToBack()
                Mover_T.SendToBack()
                Mover_L.SendToBack()
                Mover_R.SendToBack()
                Me.Width = Breiteneinstellung
            End If
        End If
        ' Arrow keys set scrollViaKeys so that KeyUp checks the newly selected entry.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then scrollViaKeys = 1
        ' Once insideQuitting is set, no hotkeys are dispatched.
        If insideQuitting = 1 Then Return
        hotkey(e.KeyCode)
        hotkeyInFileWindow(e.KeyCode)
    End Sub

    Private Sub ListView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp
        On Error Resume Next
        If scrollViaKeys = 1 Then
            scrollViaKeys = 0
            Dim ScrollValue As Integer = 0
            ' An entry that is not "..", not an existing folder and not an existing file means the
            ' list no longer matches the disk, so it is reloaded.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text + ListView1.SelectedItems(0).Text) Then
                ScrollValue = 1
            End If
            If My.Computer.FileSystem.FileExists(Form2.Location.Text + ListView1.SelectedItems(0).Text) Then
                ScrollValue = 1
            End If
            If ListView1.SelectedItems(0).Text = ".." Then
                ScrollValue = 1
            End If
            If ScrollValue = 0 Then
                EinlesenLokal()
                Return
            End If
        End If
        If e.KeyCode = Keys.ShiftKey Then
            Taste = 0
        End If
        ' Releasing Ctrl or Alt restores Label3 from tbCopy.
        If e.KeyCode = Keys.ControlKey Then
            Taste = 0
            Label3.Text = tbCopy
        End If
        If e.KeyCode = Keys.[Menu] Then
            Taste = 0
            Label3.Text = tbCopy
        End If
    End Sub

    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        On Error Resume Next
        ' Marks this list as the drag origin, which DragDrop in the other list relies on.
        ddStartFenster = "1"
        Form2.Fenster.Text = "1"
        hideMenus()
        ' The timers are started only when the single-click folder setting is on and the left
        ' button is pressed. Timer12 is not started while Timer33 is running.
        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0) = 0 Then Return
        If e.Button <> System.Windows.Forms.MouseButtons.Left Then Return
        If Timer33.Enabled = False Then Timer12.Enabled = True
    End Sub

    Sub hideMenus()
        On Error Resume Next
        ' dontHideMainBarNow spares the menu bar for one call only and is cleared here.
        If dontHideMainBarNow = 1 Then
            dontHideMainBarNow = 0
        ElseIf MenuStrip1.Visible And GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
            MenuStrip1.Visible = False
            hideMenus()
            Return
        End If
10:
        kategSelector.Visible = False
        NavContainer.Visible = False
        MainMenu.Visible = False
        ViewMenu.Visible = False
        SearchMenu.Visible = False
        FavMenu.Visible = False
        VerlaufMenu.Visible = False
    End Sub

    Private Sub ListView1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.MouseLeave
        On Error Resume Next
        playDragLeaveSound = 0
    End Sub

    Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        On Error Resume Next
        ' A navigation panel opened from the keyboard stays open while the mouse moves over the
        ' list.
        If navOpenedByKey = 1 Then Return
        NavContainer.Visible = False
    End Sub

    Sub EinlesenLaufwerke()
        On Error Resume Next
        ' Milliseconds since a fixed start date are taken here and again at the end. A difference
        ' over 10000 ms counts as a slow drive refresh.
        Dim today As DateTime = DateTime.UtcNow
        Dim oneSec As DateTime = New DateTime(2016, 1, 1)
        Dim diff As TimeSpan = today.Subtract(oneSec)
        Dim deltaT As Double = diff.TotalMilliseconds()
        Dim Zugang As Double
        Dim actualLeft As Integer
        ' maxW is the narrower of the two panels' usable widths, so the same number of drive
        ' buttons fits in both rows. For example, Panel14 800 wide with Tab1 40 wide gives 800 -
        ' 90 = 710.
        Dim maxW As Double = Panel14.Width - (Tab1.Width * 2.25)
        If maxW > Panel15.Width - (Tab2.Width * 2.25) Then maxW = Panel15.Width - (Tab2.Width * 2.25)
        Dim maxI As Integer = My.Computer.FileSystem.Drives.Count - 1
        ' Only five button pairs exist, from A to E, so at most drives 0 to 4 get a button. Every
        ' drive still goes into laufwerksListe.
        If maxI > 4 Then maxI = 4
        ' Zugang, half of Panel14's left offset, is the gap placed between buttons.
        Zugang = Fix(Panel14.Left / 2)
        actualLeft = 0
        Dim LWString As String
        laufwerksListe = ""
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' The label is the drive letter and colon, such as "C:", followed by " [label]" when
            ' the volume has a name.
            LWString = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If Not My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
                LWString = LWString & " [" + My.Computer.FileSystem.Drives(i).VolumeLabel + "]"
            End If
            laufwerksListe = laufwerksListe & LWString
            If i = 0 And maxI >= 0 Then nav1A.Text = LWString
            If i = 0 And maxI >= 0 Then nav2A.Text = LWString
            If i = 1 And maxI >= 1 Then nav1B.Text = LWString
            If i = 1 And maxI >= 1 Then nav2B.Text = LWString
            If i = 2 And maxI >= 2 Then nav1C.Text = LWString
            If i = 2 And maxI >= 2 Then nav2C.Text = LWString
            If i = 3 And maxI >= 3 Then nav1D.Text = LWString
            If i = 3 And maxI >= 3 Then nav2D.Text = LWString
            If i = 4 And maxI >= 4 Then nav1E.Text = LWString
            If i = 4 And maxI >= 4 Then nav2E.Text = LWString
        Next
5:
        ' Each button after A is placed one gap to the right of the previous one's right edge.
        ' actualLeft ends at the right edge of the last button within maxI.
        For i = 0 To 4
            If i = 0 And maxI >= 0 Then actualLeft = nav1A.Left + nav1A.Width
            If i = 0 And maxI >= 0 Then nav1A.Visible = True
            If i = 0 And maxI >= 0 Then nav2A.Visible = True
            If i = 1 And maxI >= 1 Then nav1B.Left = actualLeft + Zugang
            If i = 1 And maxI >= 1 Then nav2B.Left = actualLeft + Zugang
            If i = 1 And maxI >= 1 Then actualLeft = nav1B.Left + nav1B.Width
            If i = 1 And maxI >= 1 Then nav1B.Visible = True
            If i = 1 And maxI >= 1 Then nav2B.Visible = True
            If i = 2 And maxI >= 2 Then nav1C.Left = actualLeft + Zugang
            If i = 2 And maxI >= 2 Then nav2C.Left = actualLeft + Zugang
            If i = 2 And maxI >= 2 Then actualLeft = nav1C.Left + nav1C.Width
            If i = 2 And maxI >= 2 Then nav1C.Visible = True
            If i = 2 And maxI >= 2 Then nav2C.Visible = True
            If i = 3 And maxI >= 3 Then nav1D.Left = actualLeft + Zugang
            If i = 3 And maxI >= 3 Then nav2D.Left = actualLeft + Zugang
            If i = 3 And maxI >= 3 Then actualLeft = nav1D.Left + nav1D.Width
            If i = 3 And maxI >= 3 Then nav1D.Visible = True
            If i = 3 And maxI >= 3 Then nav2D.Visible = True
            If i = 4 And maxI >= 4 Then nav1E.Left = actualLeft + Zugang
            If i = 4 And maxI >= 4 Then nav2E.Left = actualLeft + Zugang
            If i = 4 And maxI >= 4 Then actualLeft = nav1E.Left + nav1E.Width
            If i = 4 And maxI >= 4 Then nav1E.Visible = True
            If i = 4 And maxI >= 4 Then nav2E.Visible = True
        Next
        ' If the last button in range plus three gaps and the nav1F button would pass maxW, maxI
        ' drops by one and the layout is redone at label 5. This repeats until the row fits, or
        ' until maxI is -1 and no drive button is left.
        If maxI >= 4 And nav1E.Left + (Zugang * 3) + nav1E.Width + nav1F.Width > maxW Then
            maxI = 3
        ElseIf maxI >= 3 And nav1D.Left + (Zugang * 3) + nav1D.Width + nav1F.Width > maxW Then
            maxI = 2
        ElseIf maxI >= 2 And nav1C.Left + (Zugang * 3) + nav1C.Width + nav1F.Width > maxW Then
            maxI = 1
        ElseIf maxI >= 1 And nav1B.Left + (Zugang * 3) + nav1B.Width + nav1F.Width > maxW Then
            maxI = 0
        ElseIf maxI >= 0 And nav1A.Left + (Zugang * 3) + nav1A.Width + nav1F.Width > maxW Then
            maxI = -1
        Else
            GoTo 10
        End If
        GoTo 5
10:
        ' Buttons beyond the number of drives are hidden, since earlier calls may have shown them.
        If My.Computer.FileSystem.Drives.Count - 1 = 0 Then
            nav1B.Visible = False
            nav2B.Visible = False
            nav1C.Visible = False
            nav2C.Visible = False
            nav1D.Visible = False
            nav2D.Visible = False
            nav1E.Visible = False
            nav2E.Visible = False
        ElseIf My.Computer.FileSystem.Drives.Count - 1 = 1 Then
            nav1C.Visible = False
            nav2C.Visible = False
            nav1D.Visible = False
            nav2D.Visible = False
            nav1E.Visible = False
            nav2E.Visible = False
        ElseIf My.Computer.FileSystem.Drives.Count - 1 = 2 Then
            nav1D.Visible = False
            nav2D.Visible = False
            nav1E.Visible = False
            nav2E.Visible = False
        ElseIf My.Computer.FileSystem.Drives.Count - 1 = 3 Then
            nav1E.Visible = False
            nav2E.Visible = False
        End If
        ' Buttons cut off by the width check are hidden, including any set visible by an earlier
        ' layout pass.
        If maxI = -1 Then
            nav1A.Visible = False
            nav1B.Visible = False
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
            nav2A.Visible = False
            nav2B.Visible = False
            nav2C.Visible = False
            nav2D.Visible = False
            nav2E.Visible = False
        End If
        If maxI = 0 Then
            nav1B.Visible = False
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
            nav2B.Visible = False
            nav2C.Visible = False
            nav2D.Visible = False
            nav2E.Visible = False
        End If
        If maxI = 1 Then
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
            nav2C.Visible = False
            nav2D.Visible = False
            nav2E.Visible = False
        End If
        If maxI = 2 Then
            nav1D.Visible = False
            nav1E.Visible = False
            nav2D.Visible = False
            nav2E.Visible = False
        End If
        If maxI = 3 Then
            nav1E.Visible = False
            nav2E.Visible = False
        End If
        ' nav1F follows the last shown drive button, or takes button A's place when none is shown.
        If maxI = -1 Then
            nav1F.Left = nav1A.Left
            nav2F.Left = nav2A.Left
        Else
            nav1F.Left = actualLeft + Zugang
            nav2F.Left = actualLeft + Zugang
        End If
        oneSec = New DateTime(2016, 1, 1)
        diff = DateTime.UtcNow.Subtract(oneSec)
        If deltaT + 10000 < diff.TotalMilliseconds() Then
            ' The network drive note is shown at most once, because the setting is saved after the
            ' first slow refresh whether or not a network drive was found.
            If GetSetting("Operation Center x64 Platform", "Settings", "Slow_Network_Drive_Note", 0) = 1 Then Return
            Dim addLag As Integer = 0
            For i = 0 To My.Computer.FileSystem.Drives.Count - 1
                If My.Computer.FileSystem.Drives(i).DriveType = IO.DriveType.Network Then
                    addLag = 1
                    Exit For
                End If
            Next
            If addLag = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Updating the drive list takes a long time because a network drive is not responding. Fix this issue if you continue to experience lag.", MsgBoxStyle.Information, "Note")
                Else
                    MsgBox("Das Aktualisieren der Laufwerksliste dauert sehr lange, weil ein Netzlaufwerk nicht reagiert. Beheben Sie dieses Problem, wenn weiterhin Verzögerungen auftreten.", MsgBoxStyle.Information, "Hinweis")
                End If
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Slow_Network_Drive_Note", 1)
        End If
    End Sub

    Public Sub updateSelftestValues()
        On Error Resume Next
        Dim files(25) As String
        Dim values(25)
        Dim tmp1 As Integer
        Dim tmp2 As Integer
        Dim tmp3 As String
        files(0) = "OCx64-x86.exe"
        files(1) = "OCx64-x86.exe.manifest"
        files(2) = "OCx64-x86-A.exe"
        files(3) = "OCx64-x86-A.exe.manifest"
        files(4) = "OCx64-x86-Ext.exe"
        files(5) = "OCx64-x86-Ext.exe.manifest"
        files(6) = "OCx64-x86-Cln.exe"
        files(7) = "OCx64-x86-Cln.exe.manifest"
        files(8) = "OCCmpr.exe"
        files(9) = "OCCmpr.exe.manifest"
        files(10) = "OCEdit.exe"
        files(11) = "OCEdit.exe.manifest"
        files(12) = "OCFix.exe"
        files(13) = "OCFix.exe.manifest"
        files(14) = "JALMETEC.exe"
        files(15) = "JALMETEC.exe.manifest"
        files(16) = "OCHelp.exe"
        files(17) = "OCHelp.exe.manifest"
        files(18) = "OCPhoto.exe"
        files(19) = "OCPhoto.exe.manifest"
        files(20) = "OCPreviewExt.exe"
        files(21) = "OCSZ.exe"
        files(22) = "OCSZ.exe.manifest"
        files(23) = "Maintenance.exe"
        files(24) = "zip"
        files(25) = "OCx64-x86.och"
        For i = 0 To 25
            ' The first value written is the file length alone, and the second write replaces it.
            ' If FileLen fails for a missing file, On Error Resume Next skips the whole statement
            ' and the stored value stays as it was.
            SaveSetting("Operation Center x64 Platform", "Selfdiag", "Val_" + i.ToString, FileLen(My.Application.Info.DirectoryPath + "\" + files(i)).ToString)
            Form2.CalculateMD5(My.Application.Info.DirectoryPath + "\" + files(i))
            ' The checksum value starts at three times the index and adds the character code of
            ' each character of the MD5 text. For example, with i = 2 and codes summing to 2000,
            ' tmp1 is 2006 and the stored value is the file length plus 14042.
            tmp1 = i * 3
            For tmp2 = 1 To Len(Form2.MD5.Text)
                tmp3 = Strings.Right(Strings.Left(Form2.MD5.Text, tmp2), 1)
                tmp1 = tmp1 + Asc(tmp3)
            Next
            SaveSetting("Operation Center x64 Platform", "Selfdiag", "Val_" + i.ToString, (FileLen(My.Application.Info.DirectoryPath + "\" + files(i)) + (tmp1 * 7)).ToString)
        Next
        ' The pending "Update" value is copied to "Last_Update", or "-" when none is stored.
        Dim Newest As String = GetSetting("Operation Center x64 Platform", "Boot", "Update", "-")
        SaveSetting("Operation Center x64 Platform", "Boot", "Last_Update", Newest)
    End Sub

End Class
