' Handles the main form's file-list context menu and sort drop-down: it opens files and folders,
' creates an empty ZIP from a template file stored beside the program, hands ZIP extraction to an
' external helper, and copies paths to the clipboard. Most handlers combine the current local
' folder in Form3.locationLocal with the text of ListView1's first selected item, so each action
' applies to that entry in that folder. The Opening handler decides which entries are enabled or
' visible before the menu appears, and the click handlers rely on that filtering. The sort
' handlers store the chosen key in the registry settings FTP_Sort or FTP_Sort2, and
' DropDownOpening reads them back to tick the matching entry; when navContainerFenster is 2, the
' server-side ListView2 is used instead of ListView1.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub DateiMitEditorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateiMitEditorToolStripMenuItem.Click
        ' Under On Error Resume Next, a failing statement is skipped rather than thrown, so a
        ' missing editor executable only means nothing starts.
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' The path is wrapped in quotes because the install directory may contain spaces; Wait=0
        ' makes Shell return at once, so the wait cursor is shown only briefly.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe""", AppWinStyle.NormalFocus, 0)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ZIPArchivToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZIPArchivToolStripMenuItem.Click
        On Error Resume Next
        Dim tt As Integer = 0
        ' If the template file is missing, FileLen raises an error, the assignment is skipped, and
        ' tt keeps 0, which also fails the size check below.
        tt = FileLen(My.Application.Info.DirectoryPath & "\zip")
        ' The template must be exactly 22 bytes long; any other size, including a missing file,
        ' aborts with a repair message.
        If tt <> 22 Then
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred. Please repair this installation of Operation Center.", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("Ein Fehler trat auf. Bitte reparieren Sie diese Installation von Operation Center.", MsgBoxStyle.Critical, "Fehler")
            End If
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim tv As String = "Neues ZIP-Archiv"
        If Form3.lang.Text = "1" Then
            tv = "New ZIP archive"
        End If

        ' Initialised to -1 because a missing file makes FileLen fail and leave the variable
        ' untouched, so -1 means "free name" and any value of 0 or more means the file exists.
        Dim targetEx As Integer = -1
        targetEx = FileLen(Form3.locationLocal.Text & tv & ".zip")
        If targetEx >= 0 Then
            Dim tt2 As Integer = -1
            ' Tries numbered names 1 to 99 until one is free, for example "New ZIP archive
            ' (3).zip" when the plain name and numbers 1 and 2 are taken. If all 99 are taken, tv
            ' ends as the base name, which exists, and the check below reports failure.
            For i As Integer = 1 To 99
                tv = "Neues ZIP-Archiv"
                If Form3.lang.Text = "1" Then
                    tv = "New ZIP archive"
                End If

                tt2 = -1
                ' Str(i) adds a leading space for positive numbers, so Right(..., Len-1) removes
                ' it: for i = 3, Str gives " 3", its length is 2, and Right keeps "3".
                tt2 = FileLen(Form3.locationLocal.Text & tv & " (" & Microsoft.VisualBasic.Right(Str(i), Len(Str(i)) - 1) & ").zip")
                If tt2 = -1 Then
                    tv = tv & " (" & Microsoft.VisualBasic.Right(Str(i), Len(Str(i)) - 1) & ")"
                    Exit For
                End If
            Next
        End If
        tv = tv & ".zip"

        Dim targetEx2 As Integer = -1
        ' Checks again that the final name is free; the copy runs only while FileLen still leaves
        ' -1.
        targetEx2 = FileLen(Form3.locationLocal.Text & tv)
        If targetEx2 = -1 Then
            Dim filename = Form3.locationLocal.Text & tv
            ' Creates the new archive by copying the template's bytes into a file with the chosen
            ' name.
            Dim finp As New FileStream(My.Application.Info.DirectoryPath & "\zip", FileMode.Open, FileAccess.Read)
            Dim fout As New FileStream(filename, FileMode.Create)
            Dim buff As Byte() = New Byte(1 + finp.Length - 1) {}
            finp.Read(buff, 1, FileLen(My.Application.Info.DirectoryPath & "\zip"))
            fout.Write(buff, 1, FileLen(My.Application.Info.DirectoryPath & "\zip"))
            finp.Close()
            fout.Close()
        Else
            Me.Cursor = Cursors.Arrow
            If Form3.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.", MsgBoxStyle.Critical, "Create new ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.", MsgBoxStyle.Critical, "Neues ZIP-Archiv erstellen")
            End If
            Exit Sub
        End If
        Dim val As Integer = 0
        ' Confirms that the copy really produced the file, since errors during the stream work
        ' were skipped silently.
        If Not My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & tv) Then
            val = 1
        End If
        If val = 1 Then
            Me.Cursor = Cursors.Arrow
            If Form3.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.", MsgBoxStyle.Critical, "Create new ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.", MsgBoxStyle.Critical, "Neues ZIP-Archiv erstellen")
            End If
            Exit Sub
        End If

        ' After EinlesenLokal, the list is searched for the new name, then scrolled to it and
        ' selected, so the user sees the new archive.
        EinlesenLokal()

        For j As Integer = 0 To ListView1.Items.Count - 1
            If ListView1.Items(j).Text = tv Then
                ListView1.EnsureVisible(j)
                ListView1.Items(j).Selected = True
                Exit For
            End If
        Next

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Gives this menu entry the same behaviour as the main Kopieren command by forwarding the
    ''' event.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem2.Click
        On Error Resume Next
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Forwards to the main Löschen handler so both entries delete in the same way.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem3.Click
        On Error Resume Next
        LöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ÖffnenMitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenMitToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).Text = "" Then
            Exit Sub
        End If

        ' Folders are detected by the type column (index 2), whose text is "Ordner" or "Folder"
        ' depending on the UI language.
        If ListView1.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(2).Text = "Folder" Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' OpenAs_RunDLL in shell32 opens the Windows "Open with" dialog for the given file path.
        Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus, 0)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ÖffnenUndParameterÜbergebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenUndParameterÜbergebenToolStripMenuItem.Click
        On Error Resume Next
        ' initform prepares Form8 before it is shown modally, so this handler waits until that
        ' dialog closes.
        Form8.initform()
        Form8.ShowDialog()
    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).Text = "" Then
            Exit Sub
        End If
        ' Opening works only with exactly one selected entry.
        If ListView1.SelectedItems.Count <> 1 Then
            Exit Sub
        End If
        If ListView1.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(2).Text = "Folder" Then
            ' The ".." entry goes up one level through Übergeordnet.
            If ListView1.SelectedItems(0).Text = ".." Then
                Übergeordnet()
            Else
                ' Any other folder is entered by appending its name and a trailing backslash to
                ' the local path, then reloading the list; the path must keep ending in "\"
                ' because every later step simply appends a name to it.
                Form3.locationLocal.Text = Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & "\"

                EinlesenLokal()
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Files are passed in quotes to explorer, which opens them with their associated program.
        Shell("explorer " & Chr(34) & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus, 0)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        ' The registry value defaults to 0; the extra selection entries are shown only when it is
        ' exactly 1.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0)) = 1 Then
            ToolStripMenuItem6.Visible = True
            VereinfachteAuswahlToolStripMenuItem.Visible = True
        Else
            ToolStripMenuItem6.Visible = False
            VereinfachteAuswahlToolStripMenuItem.Visible = False
        End If
        ÖffnenMitToolStripMenuItem.Enabled = False
        ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = False
        ' All selection-dependent entries are reset first, so an empty or multiple selection
        ' leaves them disabled or hidden when the method exits early.
        EntpackenToolStripMenuItem.Visible = False
        TestenToolStripMenuItem.Visible = False
        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If ListView1.SelectedItems.Count > 1 Then
            Exit Sub
        End If

        ' "Open with" is enabled only when the selected name is not an existing directory.
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) Then
        Else
            ÖffnenMitToolStripMenuItem.Enabled = True

        End If

        ' Passing parameters makes sense only for executables, judged by a case-insensitive ".exe"
        ' suffix.
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".exe" Then
            ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = True
        End If

        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".zip" Then
            EntpackenToolStripMenuItem.Visible = True
            TestenToolStripMenuItem.Visible = True
        End If

        Dim packers, packers2() As String
        ' Each packer setting holds pipe-separated fields (extension|folder|executable). Appending
        ' "|||||" makes Split return at least six elements, so indexes 1 and 2 exist even when the
        ' setting is empty.
        packers = GetSetting("Operation Center x64 Platform", "Temporary", "packer0", "") & "|||||"
        packers2 = packers.Split("|"c)

        Dim packers3, packers4() As String
        packers3 = GetSetting("Operation Center x64 Platform", "Temporary", "packer1", "") & "|||||"
        packers4 = packers3.Split("|"c)

        ' For a setting such as "ext|Dir|Tool.exe", a name ending in "ext" shows the extract
        ' entries only if "C:\Program Files\Dir\Tool.exe" or the same path under "Program Files
        ' (x86)" exists.
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, Len(packers2(0)))) = LCase(packers2(0)) Then
            If File.Exists("C:\Program Files\" & packers2(1) & "\" & packers2(2)) Or File.Exists("C:\Program Files (x86)\" & packers2(1) & "\" & packers2(2)) Then
                EntpackenToolStripMenuItem.Visible = True
                TestenToolStripMenuItem.Visible = True
            End If
        End If

        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, Len(packers4(0)))) = LCase(packers4(0)) Then
            If File.Exists("C:\Program Files\" & packers4(1) & "\" & packers4(2)) Or File.Exists("C:\Program Files (x86)\" & packers4(1) & "\" & packers4(2)) Then
                EntpackenToolStripMenuItem.Visible = True
                TestenToolStripMenuItem.Visible = True
            End If
        End If
    End Sub

    Private Sub NameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NameToolStripMenuItem.Click
        On Error Resume Next
        ' navContainerFenster = 2 selects the server list and its setting FTP_Sort2; any other
        ' value uses the local list and FTP_Sort.
        If navContainerFenster = 2 Then
            ' Sorting by name is stored as 0. The list is cleared, left with Sorting = None and
            ' reloaded, so the order comes from the reload itself rather than from a comparer.
            LastColumn2 = 0
            ListView2.Items.Clear()
            ListView2.Sorting = SortOrder.None
            ListView2.Sorting = SortOrder.Descending
            ListView2.Sorting = SortOrder.None
            ListView2.Sorting = SortOrder.Descending
            ListView2.Sorting = SortOrder.None
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0)
            EinlesenServer()
        Else
            LastColumn = 0
            ListView1.Items.Clear()
            ListView1.Sorting = SortOrder.None
            ListView1.Sorting = SortOrder.Descending
            ListView1.Sorting = SortOrder.None
            ListView1.Sorting = SortOrder.Descending
            ListView1.Sorting = SortOrder.None
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0)
            EinlesenLokal()
        End If
    End Sub

    Private Sub GrößeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next

        If navContainerFenster = 2 Then
            ' Nothing is done when size sorting (LastColumn 1 with LastColumnSO 0) is already
            ' active. Otherwise column 4 is given to ListViewItemComparer and 1 is stored.
            If Not (LastColumn2 = 1 And LastColumnSO2 = 0) Then
                LastColumn2 = 1
                ListView2.ListViewItemSorter = New ListViewItemComparer(4)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 1)
                LastColumnSO2 = 0
            End If
        Else

            If Not (LastColumn = 1 And LastColumnSO = 0) Then
                LastColumn = 1
                ListView1.ListViewItemSorter = New ListViewItemComparer(4)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 1)
                LastColumnSO = 0
            End If
        End If


    End Sub

    Private Sub TypToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next
        If navContainerFenster = 2 Then
            ' Type sorting uses column 2 and is stored as 2, and is skipped when it is already
            ' active with LastColumnSO 0.
            If Not (LastColumn2 = 2 And LastColumnSO2 = 0) Then
                LastColumn2 = 2
                ListView2.ListViewItemSorter = New ListViewItemComparer(2)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 2)
                LastColumnSO2 = 0
            End If
        Else

            If Not (LastColumn = 2 And LastColumnSO = 0) Then
                LastColumn = 2
                ListView1.ListViewItemSorter = New ListViewItemComparer(2)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 2)
                LastColumnSO = 0
            End If
        End If


    End Sub

    Private Sub ZuletztGeändertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        On Error Resume Next
        ' The server list has no modification-date sorting, so this entry is disabled there and
        ' ignored here.
        If navContainerFenster = 2 Then
            Exit Sub
        Else
            If Not (LastColumn = 3 And LastColumnSO = 0) Then
                LastColumn = 3
                ' Date sorting uses column 5 and is stored as 3, matching the value that
                ' DropDownOpening checks.
                ListView1.ListViewItemSorter = New ListViewItemComparer(5)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 3)
                LastColumnSO = 0
            End If
        End If
    End Sub

    Private Sub ToolStripDropDownButton1_DropDownOpening(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1.DropDownOpening
        On Error Resume Next
        ' All check marks are cleared first, so only the entry that matches the stored sort value
        ' ends up ticked.
        NameToolStripMenuItem.Checked = False
        GrößeToolStripMenuItem.Checked = False
        TypToolStripMenuItem.Checked = False
        ZuletztGeändertToolStripMenuItem.Checked = False

        If navContainerFenster = 2 Then
            ZuletztGeändertToolStripMenuItem.Enabled = False
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 0 Then
                NameToolStripMenuItem.Checked = True
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 1 Then
                GrößeToolStripMenuItem.Checked = True
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 2 Then
                TypToolStripMenuItem.Checked = True
            End If
            ' A stored value of 5 is shown as name sorting as well.
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 5 Then
                NameToolStripMenuItem.Checked = True
            End If
            Exit Sub
        End If

        ' The date entry is enabled again for the local list after the server view disabled it.
        ZuletztGeändertToolStripMenuItem.Enabled = True
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 0 Then
            NameToolStripMenuItem.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 1 Then
            GrößeToolStripMenuItem.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 2 Then
            TypToolStripMenuItem.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 3 Then
            ZuletztGeändertToolStripMenuItem.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 5 Then
            NameToolStripMenuItem.Checked = True
        End If
    End Sub

    Private Sub nav2F_Click(sender As Object, e As EventArgs) Handles nav2F.Click

    End Sub

    Private Sub EntpackenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntpackenToolStripMenuItem.Click
        On Error Resume Next
        ' Passes the full path of the selected entry; extraction itself reads the selection again
        ' when it stores the source path.
        extrahiereZIP(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text)
    End Sub

    Public Sub extrahiereZIP(ByVal dn As String)
        On Error Resume Next

        ' Extraction needs exactly one selected entry.
        If ListView1.SelectedItems.Count <> 1 Then
            Exit Sub
        End If

10:         FolderBrowserDialog1.SelectedPath = Form3.locationLocal.Text
        ' Execution returns to this point (label 10) when the user chooses another folder after
        ' the non-empty warning; the dialog starts in the current local folder each time.
        If Form3.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Select the destination path where you want the files to be extracted."
        Else
            FolderBrowserDialog1.Description = "Wählen Sie den Zielordner aus, in welchen die Dateien extrahiert werden sollen."
        End If
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim p As String
            p = FolderBrowserDialog1.SelectedPath
            ' A trailing backslash is added so that the Dir listing and the stored destination
            ' work as a folder prefix.
            If Not Microsoft.VisualBasic.Right(p, 1) = "\" Then
                p = p & "\"
            End If

            Dim f2 As String = ""
            Dim val As Integer = 0
            ' Lists every entry in the folder, including hidden, system and subdirectory entries;
            ' any name other than "." or ".." marks the folder as non-empty.
            f2 = Dir(p, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)

            While f2 <> ""
                If f2 = "." Or f2 = ".." Then
                Else
                    val = 1
                End If
                f2 = Dir()
            End While


            If val = 1 Then
                Dim Ans As Object
                If Form3.lang.Text = "1" Then
                    ' OkCancel (1) ORed with AbortRetryIgnore (2) gives the value of YesNoCancel
                    ' (3), so the dialog shows Yes, No and Cancel.
                    Ans = MsgBox("The selected destination folder is not empty. Existing files will not be replaced." & vbNewLine & vbNewLine & "Do you want to select another destination folder now?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel,
                        "Extract")
                Else
                    Ans = MsgBox("Der ausgewählte Zielordner ist nicht leer. Bereits vorhandene Dateien werden nicht überschrieben." & vbNewLine & vbNewLine & "Möchten Sie einen anderen Zielordner auswählen?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel,
                        "Extrahieren")
                End If

                ' Cancel stops, Yes goes back to choose another folder, and No extracts into the
                ' non-empty folder anyway.
                If Ans = vbCancel Then
                    Exit Sub
                Else
                    If Ans = vbYes Then
                        GoTo 10
                    End If
                End If


            End If

            Me.Cursor = Cursors.WaitCursor

            ' The source and destination are handed to the helper through registry settings, so
            ' they must be written before the helper starts.
            SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", Form3.locationLocal.Text & ListView1.SelectedItems(0).Text)
            SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination", p)
            Err.Clear()

            ' OCCmpr.exe runs with /unzip and without waiting, so the list is not reloaded here
            ' after extraction.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCCmpr.exe"" /unzip", AppWinStyle.NormalFocus, 0)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Clipboard.SetText throws for an empty string; with errors skipped, an empty server path
        ' leaves the clipboard unchanged.
        Clipboard.SetText(Form3.locationServer.Text)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub PfadInZwischenablageKopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PfadInZwischenablageKopierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Copies the local folder path, which ends in a backslash after folder navigation.
        Clipboard.SetText(Form3.locationLocal.Text)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BearbeitenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem1.Click
        On Error Resume Next
        ' Forwards to the main Bearbeiten handler so both menu entries behave the same.
        BearbeitenToolStripMenuItem_Click(Me, e)
    End Sub
End Class
