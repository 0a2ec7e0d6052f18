' Handles the Extras menu, several tool entries and three toolbar buttons of the two-pane file
' window. Each action first reads Form2.Fenster to pick the active pane: "2" means ListView2 with
' the folder in Form2.Location_b, and any other value means ListView1 with Form2.Location. State
' passes between forms through Form2's text and list controls. Actions either open another form
' after its initForm, store a command line in execStr and enable Timer3, or start a program
' directly with Shell. Every method except setFolderSizesCancel runs under On Error Resume Next,
' so a failing step is skipped and the next one still runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens Form24 to edit the stored description of the selected entry, prefilled from
    ''' Descriptions.oc in the active folder when a matching entry exists.
    ''' </summary>
    Private Sub BeschreibungBearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeschreibungBearbeitenToolStripMenuItem.Click

        On Error Resume Next

        checkHideMenu()

        Form24.Close()

        Dim DatName As String
        Dim DatDesc As String
        Dim ploc As String
        Dim i As Integer

        ' i ends up as the number of selected items in the active pane, and ploc as that pane's
        ' folder path.
        i = 0
        If Form2.Fenster.Text = "2" Then
            i = ListView2.SelectedItems.Count
            ploc = Form2.Location_b.Text
        Else
            i = ListView1.SelectedItems.Count
            ploc = Form2.Location.Text
        End If

        ' With nothing selected no dialog opens. A single ".." (parent) entry also exits, since it
        ' has no description of its own.
        If i = 0 Then Exit Sub

        If i = 1 Then
            If Form2.Fenster.Text = "2" Then
                If ListView2.SelectedItems(0).Text = ".." Then Exit Sub
            Else
                If ListView1.SelectedItems(0).Text = ".." Then Exit Sub
            End If
        End If

        ' With more than one selection, Temp is set to "multi" and Form24 shows CheckBox1 and
        ' Label2. With one selection, Temp is cleared and both are hidden, so Form24 can tell the
        ' two cases apart.
        If i > 1 Then
            Form2.Temp.Text = "multi"
            prepareFileOPs()
            Form24.CheckBox1.Visible = True
            Form24.Label2.Visible = True
        Else
            Form2.Temp.Text = ""
            Form24.CheckBox1.Visible = False
            Form24.Label2.Visible = False
        End If


        ' Only the first two characters are checked, the drive such as "E:" from "E:\Photos\". A
        ' drive reported optical (isOptical "1") gets a read-only message in the UI language and
        ' no dialog.
        checkIfOptical(Strings.Left(ploc, 2))


        If Form2.isOptical.Text = "1" Then

            Me.Cursor = Cursors.Arrow

            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbInformation + vbOKOnly, "Edit Description")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbInformation + vbOKOnly, "Beschreibung bearbeiten")
            End If

            Exit Sub

        End If

        ' If the folder has no Descriptions.oc, reading is skipped and control jumps to label 10,
        ' so the dialog still opens with whatever TextBox1 already holds.
        If Form2.Fenster.Text = "2" Then
            If Not System.IO.File.Exists(Form2.Location_b.Text & "Descriptions.oc") Then GoTo 10
            Microsoft.VisualBasic.FileSystem.FileOpen(1, Form2.Location_b.Text & "Descriptions.oc", OpenMode.Input)
        Else
            If Not System.IO.File.Exists(Form2.Location.Text & "Descriptions.oc") Then GoTo 10
            Microsoft.VisualBasic.FileSystem.FileOpen(1, Form2.Location.Text & "Descriptions.oc", OpenMode.Input)
        End If


        Dim strFilename As String

        ' The file is read as pairs of lines, a name followed by its description. An empty file,
        ' or a final name with no description line, ends the loop.
        Do Until EOF(1)

            If LOF(1) = 0 Then Exit Do

            DatName = LineInput(1)
            If EOF(1) Then Exit Do
            DatDesc = LineInput(1)

            ' The compared path always uses the first selected item, even in a multi selection.
            If Form2.Fenster.Text = "2" Then
                strFilename = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
            Else
                strFilename = Form2.Location.Text & ListView1.SelectedItems(0).Text
            End If

            ' Dir returns the bare name as found on disk, including read-only, hidden, system and
            ' directory entries, and the comparison ignores case. For example, "Report.TXT"
            ' matches a stored "report.txt". If several pairs match, the last one wins.
            If LCase(Dir(strFilename, vbReadOnly + vbHidden + vbSystem + vbDirectory)) = LCase(DatName) Then Form24.TextBox1.Text = DatDesc

        Loop

        FileClose(1)

10:

        ' Reached both after reading and through GoTo 10 when no description file exists.
        Form24.initForm()
        Form24.ShowDialog()

    End Sub

    Private Sub OrdnergrößenBerechnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdnergrößenBerechnenToolStripMenuItem.Click
        On Error Resume Next

        ' Called with 0 from the menu, so a single selected folder is still widened to all
        ' folders.
        ordnergrößenBerechnen(0)

    End Sub

    ''' <summary>
    ''' Selects the folders whose sizes Form11 will calculate, then opens Form11 modally with its
    ''' Timer1 running. Parameter p decides whether a lone selected folder is kept on its own.
    ''' </summary>
    Public Sub ordnergrößenBerechnen(p)

        On Error Resume Next

        checkHideMenu()

        prepareFileOPsMini()

        Dim iDirs As Integer
        Dim i As Integer
        Dim j As Integer
        Dim F As Integer

        iDirs = 0
        F = 0
        ' A row counts as a folder when its third column reads "Ordner" or "Folder", which covers
        ' both UI languages.
        If Form2.Fenster.Text = "2" Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(i).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    iDirs = iDirs + 1
                End If
            Next
            ' With zero or one selected folders F becomes 1, and every folder row is then selected
            ' in addition to the current selection. With p = 1 and exactly one selected folder, F
            ' drops back to 0 and the selection stays. For example, p = 0 with one folder selected
            ' selects all folders, while p = 1 keeps only that folder. Two or more selected
            ' folders are never widened.
            If iDirs <= 1 Then F = 1
            If iDirs = 1 And p = 1 Then F = 0
            If F = 1 Then
                For j = 0 To ListView2.Items.Count - 1
                    If ListView2.Items(j).SubItems(2).Text = "Ordner" Or ListView2.Items(j).SubItems(2).Text = "Folder" Then
                        ' The ".." row is skipped so this loop does not add the parent folder to
                        ' the calculation.
                        If ListView2.Items(j).Text = ".." Then GoTo 2
                        ListView2.Items(j).Selected = True
2:
                    End If
                Next
            End If
        Else
            ' Same selection rules as above, applied to ListView1.
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(i).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    iDirs = iDirs + 1
                End If
            Next
            If iDirs <= 1 Then F = 1
            If iDirs = 1 And p = 1 Then F = 0
            If F = 1 Then
                For j = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(j).SubItems(2).Text = "Ordner" Or ListView1.Items(j).SubItems(2).Text = "Folder" Then
                        If ListView1.Items(j).Text = ".." Then GoTo 3
                        ListView1.Items(j).Selected = True
3:
                    End If
                Next
            End If
        End If

        Form11.initForm()
        ' Timer1 is enabled before the modal ShowDialog call, which blocks until Form11 closes.
        Form11.Timer1.Enabled = True
        Form11.ShowDialog()


    End Sub

    ''' <summary>
    ''' Sets the shared cancelFolderSizes flag to 1; this method never clears it.
    ''' </summary>
    Public Sub setFolderSizesCancel()

        cancelFolderSizes = 1

    End Sub


    ''' <summary>
    ''' Shows Form16 as a folder tree rooted at the drive of the active pane.
    ''' </summary>
    Private Sub BaumansichtToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BaumansichtToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        Form16.TreeView1.Nodes.Clear()

        Dim x As New TreeNode

        If Form2.Fenster.Text = "2" Then
            ' The first three characters give the drive root, e.g. "C:\" from "C:\Users\Docs\".
            ' The same string goes into Tag as the node's path.
            x.Text = Strings.Left(Form2.Location_b.Text, 3)
            x.Tag = Strings.Left(Form2.Location_b.Text, 3)
        Else
            x.Text = Strings.Left(Form2.Location.Text, 3)
            x.Tag = Strings.Left(Form2.Location.Text, 3)
        End If

        ' An empty child node makes the root expandable before its real subfolders are loaded, so
        ' Expand below has something to open.
        x.Nodes.Add("")

        Form16.TreeView1.Nodes.Add(x)

        Form16.TreeView1.Nodes(0).Expand()

        ' Disabling and re-enabling Timer19 restarts its interval from zero, even if it was
        ' already running.
        Timer19.Enabled = False
        Timer19.Enabled = True

        ' Form16 is hidden before initForm and then shown modeless, so the main window stays
        ' usable.
        Form16.Hide()
        Form16.initForm()
        Form16.Show()

    End Sub

    Private Sub ASCIICodeTabelleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ASCIICodeTabelleToolStripMenuItem.Click
        On Error Resume Next

        ' These launcher handlers only store a command line in execStr and enable Timer3. Nothing
        ' in them starts the process or restores the cursor.
        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        ' The program path is wrapped in double quotes so a directory containing spaces stays one
        ' argument. The /ascii switch follows the quotes.
        execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /ascii"

        Timer3.Enabled = True

    End Sub

    Private Sub ErweiterteZwischenablageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErweiterteZwischenablageToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /eclp"

        Timer3.Enabled = True

    End Sub

    Private Sub IPAdresseUndStandortErmittelnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IPAdresseUndStandortErmittelnToolStripMenuItem.Click
        On Error Resume Next

        ' A stored Longer_Timeout setting of 9 is treated as internet access switched off. The
        ' user gets a message in the UI language and nothing is launched.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", vbInformation + vbOKOnly, "Determine IP Address and Location")
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", vbInformation + vbOKOnly, "IP-Adresse und Standort ermitteln")
            End If
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor


        checkHideMenu()

        ' The page is opened through explorer.exe, with an English query parameter when lang is
        ' "1".
        If Form2.lang.Text = "1" Then
            execStr = "explorer.exe ""https://www.vendor.example/app/location/?lang=en"""
        Else
            execStr = "explorer.exe ""https://www.vendor.example/app/location/"""
        End If

        Timer3.Enabled = True


    End Sub

    Private Sub InformationenZuDiesemPCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformationenZuDiesemPCToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /pc"

        Timer3.Enabled = True


    End Sub

    Private Sub KopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next

        checkHideMenu()

        Form20.initForm()
        Form20.ShowDialog()

    End Sub

    Private Sub FormatierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormatierenToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        Form37.initForm()
        Form37.ShowDialog()


    End Sub

    Private Sub BenennenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BenennenToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        Form38.initForm()
        Form38.ShowDialog()

    End Sub

    Private Sub SpeicherbelegungAnalysierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeicherbelegungAnalysierenToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        Dim pdrive As String = ""

        ' Only the drive letter is taken and appended directly to the switch, so location
        ' "D:\Data\" yields "/speicherbelegungD".
        If Form2.Fenster.Text = "2" Then
            pdrive = Strings.Left(Form2.Location_b.Text, 1)
        Else
            pdrive = Strings.Left(Form2.Location.Text, 1)
        End If

        execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /speicherbelegung" & pdrive

        Timer3.Enabled = True


    End Sub

    Private Sub NetzlaufwerkVerbindenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NetzlaufwerkVerbindenToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        ' Opens the shell's Map Network Drive dialog through RUNDLL32.
        execStr = "RUNDLL32.EXE Shell32,SHHelpShortcuts_RunDLL Connect"

        Timer3.Enabled = True


    End Sub

    Private Sub OptimierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptimierenToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        ' WinDir.Text is concatenated without a separator, so it must end with a backslash.
        execStr = "explorer " & Form2.WinDir.Text & "System32\dfrgui.exe"

        Timer3.Enabled = True


    End Sub

    Private Sub DiaSchauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiaSchauToolStripMenuItem.Click
        On Error Resume Next
        Diaschau()
    End Sub

    ''' <summary>
    ''' Writes a list of image files to ~slideshow.tmp in WorkDir and starts the helper with
    ''' /slideshow. A disabled DiaSchau menu item blocks this with a trial-expired message.
    ''' </summary>
    Public Sub Diaschau()
        On Error Resume Next

        If Not DiaSchauToolStripMenuItem.Enabled Then
            If Form2.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", vbOKOnly + vbCritical, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", vbOKOnly + vbCritical, "Operation Center")
            End If
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        prepareFileOPs()

        Dim strFilename As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer

        ' With more than one entry, each entry that is a directory has its files appended. The For
        ' bound is fixed when the loop starts, so appended files are not expanded again and only
        ' one folder level is read. Dir with no attributes returns normal files only, not
        ' subfolders.
        If Form2.DateiOps.Items.Count > 1 Then
            For l = 0 To Form2.DateiOps.Items.Count - 1
                If System.IO.Directory.Exists(Form2.DateiOps.Items(l).ToString) Then
                    strFilename = Dir(Form2.DateiOps.Items(l).ToString & "\*.*")
                    While strFilename <> ""
                        Form2.DateiOps.Items.Add(Form2.DateiOps.Items(l).ToString & "\" & strFilename)
                        strFilename = Dir$()
                    End While
                End If
            Next
        End If

        ' Zero or one entry is not treated as a selection. The list is rebuilt from every row of
        ' the active pane except "..", so the slideshow covers the whole current folder.
        If Form2.DateiOps.Items.Count <= 1 Then
            Form2.DateiOps.Items.Clear()
            If Form2.Fenster.Text = "2" Then
                For j = 0 To ListView2.Items.Count - 1
                    If ListView2.Items(j).Text = ".." Then GoTo 3
                    Form2.DateiOps.Items.Add(Form2.Location_b.Text & ListView2.Items(j).Text)
3:
                Next
            Else
                For k = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(k).Text = ".." Then GoTo 4
                    Form2.DateiOps.Items.Add(Form2.Location.Text & ListView1.Items(k).Text)
4:
                Next
            End If
        End If

        ' File number 2 is opened for output, replacing any earlier list, and each matching path
        ' is written on its own line.
        FileOpen(2, Form2.WorkDir.Text & "~slideshow.tmp", OpenMode.Output)


        For i = 0 To Form2.DateiOps.Items.Count - 1

            ' The extension check ignores case and compares the last four or five characters, so
            ' "Holiday.JPEG" matches ".jpeg". Folders and other file types are left out.
            If LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".bmp" Or
               LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".dib" Or
               LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".gif" Or
               LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".jpg" Or
               LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".jpe" Or
               LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 5)) = ".jpeg" Or
               LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".png" Or
               LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 4)) = ".tif" Or
               LCase(Strings.Right(Form2.DateiOps.Items(i).ToString, 5)) = ".tiff" Then PrintLine(2, Form2.DateiOps.Items(i).ToString)

        Next

        FileClose(2)

        ' Shell starts the helper and returns without waiting, so the list file has to be closed
        ' before this call.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /slideshow", AppWinStyle.NormalFocus)

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub WebcamBetrachtenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebcamBetrachtenToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        ' Same internet switch check as for the IP address entry.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", vbInformation + vbOKOnly, "Show Webcam")
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", vbInformation + vbOKOnly, "Webcam betrachten")
            End If
            Exit Sub
        End If

        ' The world map data is downloaded with getDataFile(1) when the file is missing. It is
        ' also downloaded when the month stored under Update_Worldmap differs from the current
        ' month number. For example, a stored "3" skips the download during March and triggers it
        ' from April on.
        If Not My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") Then
            Me.Cursor = Cursors.WaitCursor
            getDataFile(1)
            Me.Cursor = Cursors.Arrow
        ElseIf My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") Then
            Dim cloudTs As String = GetSetting("Operation Center x64 Platform", "Temporary", "Update_Worldmap", "")
            Dim currentDate As DateTime = Now
            Dim monthNumber As Integer = currentDate.Month
            If cloudTs = CStr(monthNumber) Then GoTo 10
            Me.Cursor = Cursors.WaitCursor
            getDataFile(1)
            Me.Cursor = Cursors.Arrow
        End If

10:

        Form34.initForm()

        ' If initForm leaves ComboBox1 with one item or none, the dialog is not shown.
        If Form34.ComboBox1.Items.Count <= 1 Then Exit Sub

        Form34.ShowDialog()

    End Sub

    Sub OperationCenterHilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OperationCenterHilfeToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe""", AppWinStyle.NormalFocus)

        Me.Cursor = Cursors.Arrow


    End Sub

    Private Sub ÜberOperationCenterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜberOperationCenterToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        ' Opacity starts at 0 and Timer1 is restarted before the modal call, so the form opens
        ' fully transparent. From then on its visibility depends on Timer1.
        Form55.Opacity = 0
        Form55.Timer1.Enabled = False
        Form55.Timer1.Enabled = True

        Form55.ShowDialog()

    End Sub

    ''' <summary>
    ''' Copies from the toolbar. The active pane is recorded before MainMenu is hidden and written
    ''' back afterwards, so hiding the menu cannot change which pane Kopieren works on.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        On Error Resume Next

        Dim Active_Window As String
        Active_Window = Form2.Fenster.Text
        ' leaveQuickview is 1 only while MainMenu.Visible is set to False, and goes back to 0
        ' immediately after.
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = Active_Window
        If Active_Window = "2" Then
            ' Focus goes to the list of the recorded pane before the operation is called.
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Kopieren()

    End Sub

    ''' <summary>
    ''' Same sequence as ToolStripButton4, ending in Verschieben.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        On Error Resume Next

        Dim Active_Window As String
        Active_Window = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = Active_Window
        If Active_Window = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Verschieben()

    End Sub

    ''' <summary>
    ''' Same sequence as ToolStripButton4, ending in Löschen.
    ''' </summary>
    Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles ToolStripButton16.Click
        On Error Resume Next

        Dim Active_Window As String
        Active_Window = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = Active_Window
        If Active_Window = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Löschen()

    End Sub


End Class
