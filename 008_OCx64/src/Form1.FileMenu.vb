' Handlers for the file menu of a two-pane file window: inverting the selection, starting an FTP
' client, creating an empty ZIP archive, and opening the new-folder, attribute, MD5 and
' file-compare dialogs. Most handlers pick the active pane from Form2.Fenster.Text. "2" means
' ListView2 with the path in Form2.Location_b.Text, and anything else means ListView1 with
' Form2.Location.Text. Paths are built by plain concatenation of that location and an item text,
' so each location string must already end in a separator. Form2.lang.Text = "1" selects English
' messages, and any other value selects German. Each handler starts with On Error Resume Next, so
' a failing statement is skipped and the next one runs.
Imports System.IO
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inverts the selection of every item in the active pane, except the ".." entry, which is
    ''' always deselected. Example: "..", a (selected), b (not selected) becomes "..": off, a: off,
    ''' b: on.
    ''' </summary>
    Public Sub MarkierungUmkehren()
        On Error Resume Next
        ' The wait cursor is reset at the end even if a statement in between fails, because errors
        ' only skip to the next line.
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Dim i As Integer
        Dim j As Integer
        If Form2.Fenster.Text = "2" Then
            For i = 0 To ListView2.Items.Count - 1
                ' ".." is tested first, so it is deselected whatever its current state and never
                ' becomes part of an inverted selection.
                If ListView2.Items(i).Text = ".." Then
                    ListView2.Items(i).Selected = False
                ElseIf ListView2.Items(i).Selected = True Then
                    ListView2.Items(i).Selected = False
                Else
                    ListView2.Items(i).Selected = True
                End If
            Next
        Else
            For j = 0 To ListView1.Items.Count - 1
                If ListView1.Items(j).Text = ".." Then
                    ListView1.Items(j).Selected = False
                ElseIf ListView1.Items(j).Selected = True Then
                    ListView1.Items(j).Selected = False
                Else
                    ListView1.Items(j).Selected = True
                End If
            Next  'j
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Starts an external FTP program. A user-configured program from the Individual_FTP setting
    ''' takes precedence. If that setting is empty or names a file that does not exist, the handler
    ''' falls through to the bundled JALMETEC.exe.
    ''' </summary>
    Private Sub FTPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTPToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The empty branch means nothing happens for an empty setting; only a non-empty setting is
        ' checked for an existing file.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") = "" Then
        Else
            If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "")) = True Then
                ' The configured program is started and the handler returns at once, so
                ' LastDirectory_FTP is not updated in this case.
                Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", ""), AppWinStyle.NormalFocus)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
        End If
        ' The active pane's directory is stored before JALMETEC.exe starts, so it is in the settings
        ' when the client runs.
        If Form2.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location_b.Text)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location.Text)
        End If
        ' The path is wrapped in double quotes so an installation directory containing spaces is
        ' still passed as one program path.
        Shell("""" & My.Application.Info.DirectoryPath & "\JALMETEC.exe""", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies the template file "zip" from the application directory into the active pane's
    ''' directory under the first free name, such as "New ZIP archive.zip" or "New ZIP archive
    ''' (3).zip". It then calls EinlesenLokal and selects the new entry in the pane.
    ''' </summary>
    Public Sub ZIPArchivToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZIPArchivToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Dim archiveName As String
        Dim creationFailed As Integer
        Dim existingSize As Integer
        Dim templateSize As Integer
        templateSize = 0
        ' If the template is missing, FileLen raises an error that is skipped, so templateSize
        ' keeps its 0 and the repair message below is shown.
        templateSize = FileLen(My.Application.Info.DirectoryPath & "\zip")
        ' Only a template of exactly 22 bytes is accepted; any other length stops the handler
        ' before a file is written.
        If templateSize = 22 Then
        Else
            If Form2.lang.Text = "1" Then
                MsgBox("An error occurred. Please repair this installation of Operation Center.", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("Ein Fehler trat auf. Bitte reparieren Sie diese Installation von Operation Center.", MsgBoxStyle.Critical, "Fehler")
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        archiveName = "Neues ZIP-Archiv"
        If Form2.lang.Text = "1" Then
            archiveName = "New ZIP archive"
        End If
        ' -1 serves as the "does not exist" marker. FileLen fails on a missing file and the error
        ' is skipped, so the variable keeps -1, while any existing file, even an empty one, gives
        ' 0 or more.
        existingSize = 0 - 1
        If Form2.Fenster.Text = "2" Then
            existingSize = FileLen(Form2.Location_b.Text & archiveName & ".zip")
        Else
            existingSize = FileLen(Form2.Location.Text & archiveName & ".zip")
        End If
        If existingSize >= 0 Then
            Dim n As Integer
            ' Tries numbered names from 2 upward and stops at the first one whose FileLen leaves
            ' the -1 marker. Example: if "New ZIP archive.zip" and "New ZIP archive (2).zip"
            ' exist, n = 3 is the first free number.
            For n = 2 To 99999
                archiveName = "Neues ZIP-Archiv"
                If Form2.lang.Text = "1" Then
                    archiveName = "New ZIP archive"
                End If
                Dim numberedSize As Integer
                numberedSize = 0 - 1
                If Form2.Fenster.Text = "2" Then
                    ' Str(n) puts a leading space before a positive number, so Right(Str(n),
                    ' Len(Str(n)) - 1) strips it. Str(3) = " 3" becomes "3", giving " (3)".
                    numberedSize = FileLen(Form2.Location_b.Text & archiveName & " (" & Microsoft.VisualBasic.Strings.Right(Str(n), Len(Str(n)) - 1) & ")" & ".zip")
                Else
                    numberedSize = FileLen(Form2.Location.Text & archiveName & " (" & Microsoft.VisualBasic.Strings.Right(Str(n), Len(Str(n)) - 1) & ")" & ".zip")
                End If
                If numberedSize = 0 - 1 Then
                    ' The suffix is only appended when a free name is found. If all numbers up to
                    ' 99999 are taken, archiveName stays the base name, which exists, so the check
                    ' below reports failure.
                    archiveName = archiveName & " (" & Microsoft.VisualBasic.Strings.Right(Str(n), Len(Str(n)) - 1) & ")"
                    Exit For
                End If
            Next  'n
        End If
        archiveName = archiveName & ".zip"
        Dim targetSize As Integer
        targetSize = 0 - 1
        If Form2.Fenster.Text = "2" Then
            targetSize = FileLen(Form2.Location_b.Text & archiveName)
        Else
            targetSize = FileLen(Form2.Location.Text & archiveName)
        End If
        ' The final name is checked again right before writing. An existing file is never
        ' overwritten here; the failure message is shown instead.
        If targetSize = 0 - 1 Then
            Dim targetPath As String
            If Form2.Fenster.Text = "2" Then
                targetPath = Form2.Location_b.Text & archiveName
            Else
                targetPath = Form2.Location.Text & archiveName
            End If
            Dim templateStream As New FileStream(My.Application.Info.DirectoryPath & "\zip", FileMode.Open, FileAccess.Read)
            Dim targetStream As New FileStream(targetPath, FileMode.Create)
            Dim buffer As Byte()
            ' ReDim with upper bound Length allocates Length + 1 bytes. Reading and writing from
            ' offset 1 with a count of the file length therefore stays inside the array.
            ReDim buffer(templateStream.Length)
            templateStream.Read(buffer, 1, FileLen(My.Application.Info.DirectoryPath & "\zip"))
            targetStream.Write(buffer, 1, FileLen(My.Application.Info.DirectoryPath & "\zip"))
            ' Both streams are closed explicitly. If a read or write fails, the skipped error
            ' still lets these Close calls run.
            templateStream.Close()
            targetStream.Close()
        Else
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.", MsgBoxStyle.Critical, "Create new ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.", MsgBoxStyle.Critical, "Neues ZIP-Archiv erstellen")
            End If
            Exit Sub
        End If
        ' The copy itself reports no errors because of Resume Next, so success is judged only by
        ' whether the target file exists afterwards.
        creationFailed = 0
        If Form2.Fenster.Text = "2" Then
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & archiveName) = False Then
                creationFailed = 1
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & archiveName) = False Then
                creationFailed = 1
            End If
        End If
        If creationFailed = 1 Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.", MsgBoxStyle.Critical, "Create new ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.", MsgBoxStyle.Critical, "Neues ZIP-Archiv erstellen")
            End If
            Exit Sub
        End If
        ' EinlesenLokal runs before the search below, which compares item texts with archiveName
        ' including its ".zip" extension.
        EinlesenLokal()
        Dim k As Integer
        Dim l As Integer
        If Form2.Fenster.Text = "2" Then
            For k = 0 To ListView2.Items.Count - 1
                If ListView2.Items(k).Text = archiveName Then
                    ' The first matching item is scrolled into view and selected. Items that were
                    ' selected before are not deselected.
                    ListView2.EnsureVisible(k)
                    ListView2.Items(k).Selected = True
                    Exit For
                End If
            Next  'k
        Else
            For l = 0 To ListView1.Items.Count - 1
                If ListView1.Items(l).Text = archiveName Then
                    ListView1.EnsureVisible(l)
                    ListView1.Items(l).Selected = True
                    Exit For
                End If
            Next  'l
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens the new-folder dialog Form40 unless the active directory's drive is flagged by
    ''' checkIfOptical.
    ''' </summary>
    Sub OrdnerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdnerToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Dim folderPath As String
        If Form2.Fenster.Text = "2" Then
            folderPath = Form2.Location_b.Text
        Else
            folderPath = Form2.Location.Text
        End If
        ' Only the first two characters of the path are passed, e.g. "D:" from "D:\Data\", so the
        ' check is made per drive letter and result flag Form2.isOptical.
        checkIfOptical(Microsoft.VisualBasic.Strings.Left(folderPath, 2))
        If Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "New Folder")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Neuer Ordner")
            End If
            Exit Sub
        End If
        ' Form40 is closed before initForm and ShowDialog, so the dialog is set up again on every
        ' call.
        Form40.Close()
        Form40.initForm()
        Form40.ShowDialog()
    End Sub
    ''' <summary>
    ''' Prepares and shows the attribute dialog Form17. With exactly one selected item, its current
    ''' read-only, hidden, system and archive flags are preset in CheckBox1 to CheckBox4. With
    ''' several items, all boxes start unchecked.
    ''' </summary>
    Private Sub AttributeÄndernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttributeÄndernToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        prepareFileOPsMini()
        Dim itemPath As String
        Dim folderPath As String
        If Form2.Fenster.Text = "2" Then
            ' The dialog is not opened for an empty selection or when the only selected item is
            ' "..".
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems(0).Text = ".." Then Exit Sub
            folderPath = Form2.Location_b.Text
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems(0).Text = ".." Then Exit Sub
            folderPath = Form2.Location.Text
        End If
        ' Attribute changes are refused on a drive that checkIfOptical flags, using the drive
        ' letter of the active directory.
        checkIfOptical(Microsoft.VisualBasic.Strings.Left(folderPath, 2))
        If Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Change Attributes")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Attribute ändern")
            End If
            Exit Sub
        End If
        'Anzahl Objekte
        Dim selectedCount As Integer
        selectedCount = 0
        If Form2.Fenster.Text = "2" Then
            selectedCount = ListView2.SelectedItems.Count
            ' itemPath always uses the first selected item, but it is only read below when exactly
            ' one item is selected.
            itemPath = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
            If selectedCount = 1 Then
                If Form2.lang.Text = "1" Then
                    Form17.Label4.Text = "Selected object: " & ListView2.SelectedItems(0).Text
                Else
                    Form17.Label4.Text = "Ausgewähltes Objekt: " & ListView2.SelectedItems(0).Text
                End If
            End If
            If selectedCount > 1 Then
                If Form2.lang.Text = "1" Then
                    Form17.Label4.Text = selectedCount.ToString & " objects selected"
                Else
                    Form17.Label4.Text = selectedCount.ToString & " Objekte ausgewählt"
                End If
            End If
        Else
            selectedCount = ListView1.SelectedItems.Count
            itemPath = Form2.Location.Text & ListView1.SelectedItems(0).Text
            If selectedCount = 1 Then
                If Form2.lang.Text = "1" Then
                    Form17.Label4.Text = "Selected object: " & ListView1.SelectedItems(0).Text
                Else
                    Form17.Label4.Text = "Ausgewähltes Objekt: " & ListView1.SelectedItems(0).Text
                End If
            End If
            If selectedCount > 1 Then
                If Form2.lang.Text = "1" Then
                    Form17.Label4.Text = selectedCount.ToString & " objects selected"
                Else
                    Form17.Label4.Text = selectedCount.ToString & " Objekte ausgewählt"
                End If
            End If
        End If
        Dim attributes As Integer
        attributes = 0
        If selectedCount = 1 Then
            ' And 39 keeps only the bits 1, 2, 4 and 32. For example, a hidden archive file (34)
            ' stays 34, and a read-only directory (17) becomes 1.
            attributes = GetAttr(itemPath) And 39
            Dim var_archive As Integer
            Dim var_hidden As Integer
            Dim var_readonly As Integer
            Dim var_system As Integer
            var_archive = 0
            var_hidden = 0
            var_readonly = 0
            var_system = 0
            ' The GetAttr value is reduced to 1 read-only, 2 hidden, 4 system and 32 archive, and
            ' their sums are mapped. For example, 33 is archive plus read-only. Other flags, such as
            ' 16 directory, are ignored.
            If attributes = 1 Then
                var_readonly = 1
            End If
            If attributes = 2 Then
                var_hidden = 1
            End If
            If attributes = 3 Then
                var_readonly = 1
                var_hidden = 1
            End If
            If attributes = 4 Then
                var_system = 1
            End If
            If attributes = 5 Then
                var_system = 1
                var_readonly = 1
            End If
            If attributes = 6 Then
                var_system = 1
                var_hidden = 1
            End If
            If attributes = 7 Then
                var_system = 1
                var_readonly = 1
                var_hidden = 1
            End If
            If attributes = 17 Then
                var_readonly = 1
            End If
            If attributes = 18 Then
                var_hidden = 1
            End If
            If attributes = 19 Then
                var_readonly = 1
                var_hidden = 1
            End If
            If attributes = 20 Then
                var_system = 1
            End If
            If attributes = 21 Then
                var_system = 1
                var_readonly = 1
            End If
            If attributes = 22 Then
                var_system = 1
                var_hidden = 1
            End If
            If attributes = 23 Then
                var_system = 1
                var_readonly = 1
                var_hidden = 1
            End If
            If attributes = 32 Then
                var_archive = 1
            End If
            If attributes = 33 Then
                var_readonly = 1
                var_archive = 1
            End If
            If attributes = 34 Then
                var_hidden = 1
                var_archive = 1
            End If
            If attributes = 35 Then
                var_readonly = 1
                var_hidden = 1
                var_archive = 1
            End If
            If attributes = 36 Then
                var_system = 1
                var_archive = 1
            End If
            If attributes = 37 Then
                var_system = 1
                var_readonly = 1
                var_archive = 1
            End If
            If attributes = 38 Then
                var_system = 1
                var_hidden = 1
                var_archive = 1
            End If
            If attributes = 39 Then
                var_system = 1
                var_readonly = 1
                var_hidden = 1
                var_archive = 1
            End If
            ' All seven boxes are cleared first, so state from an earlier dialog call never
            ' remains. Only CheckBox1 to CheckBox4 are then set from the attributes, and CheckBox5
            ' to CheckBox7 are always left unchecked here.
            Form17.CheckBox1.Checked = False
            Form17.CheckBox2.Checked = False
            Form17.CheckBox3.Checked = False
            Form17.CheckBox4.Checked = False
            Form17.CheckBox5.Checked = False
            Form17.CheckBox6.Checked = False
            Form17.CheckBox7.Checked = False
            If var_readonly = 1 Then
                Form17.CheckBox1.Checked = True
            End If
            If var_hidden = 1 Then
                Form17.CheckBox2.Checked = True
            End If
            If var_system = 1 Then
                Form17.CheckBox3.Checked = True
            End If
            If var_archive = 1 Then
                Form17.CheckBox4.Checked = True
            End If
        Else
            ' With several items there is no single current state to show, so every box starts
            ' unchecked.
            Form17.CheckBox1.Checked = False
            Form17.CheckBox2.Checked = False
            Form17.CheckBox3.Checked = False
            Form17.CheckBox4.Checked = False
            Form17.CheckBox5.Checked = False
            Form17.CheckBox6.Checked = False
            Form17.CheckBox7.Checked = False
        End If
        ' initForm runs after the label and boxes are set, just before the dialog is shown
        ' modally.
        Form17.initForm()
        Form17.ShowDialog()
    End Sub

    Private Sub BearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' All of the work is done by Bearbeiten; this handler only hides the menu first.
        Bearbeiten()
    End Sub

    ''' <summary>
    ''' Opens the MD5 dialog Form19 only when the active pane has at least one selected item.
    ''' Otherwise a message asks for a selection and the handler returns.
    ''' </summary>
    Private Sub MD5ZeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MD5ZeigenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        prepareFileOPsMini()
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("First select a file or several files.", MsgBoxStyle.Information, "Show MD5")
                Else
                    MsgBox("Wählen Sie zuerst eine Datei oder mehrere Dateien aus.", MsgBoxStyle.Information, "MD5 zeigen")
                End If
                Exit Sub
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("First select a file or several files.", MsgBoxStyle.Information, "Show MD5")
                Else
                    MsgBox("Wählen Sie zuerst eine Datei oder mehrere Dateien aus.", MsgBoxStyle.Information, "MD5 zeigen")
                End If
                Exit Sub
            End If
        End If
        Form19.initForm()
        Form19.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills Form18's two path boxes for a file comparison and opens the dialog. Only paths that
    ''' exist as files are filled in, so a selected folder leaves its box empty.
    ''' </summary>
    Private Sub DateienvergleichenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateienvergleichenToolStripMenuItem.Click
        On Error Resume Next
        ' Both boxes are cleared first so paths from a previous comparison never carry over into
        ' this one.
        Form18.TextBox1.Text = ""
        Form18.TextBox2.Text = ""
        Dim pairFound As Integer
        pairFound = 0
        ' When the second file window is shown, two cases are handled. If the active pane has
        ' exactly two selected items and the other pane has none, both files come from the active
        ' pane. In every other case, the first selection of the left pane goes to TextBox1 and the
        ' first selection of the right pane goes to TextBox2.
        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            If Form2.Fenster.Text = "2" Then
                If ListView1.SelectedItems.Count = 0 And ListView2.SelectedItems.Count = 2 Then
                    If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then
                        Form18.TextBox1.Text = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
                    End If
                    If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(1).Text) Then
                        Form18.TextBox2.Text = Form2.Location_b.Text & ListView2.SelectedItems(1).Text
                    End If
                    pairFound = 1
                End If
            Else
                If ListView2.SelectedItems.Count = 0 And ListView1.SelectedItems.Count = 2 Then
                    If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then
                        Form18.TextBox1.Text = Form2.Location.Text & ListView1.SelectedItems(0).Text
                    End If
                    If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(1).Text) Then
                        Form18.TextBox2.Text = Form2.Location.Text & ListView1.SelectedItems(1).Text
                    End If
                    pairFound = 1
                End If
            End If
            ' If a pane has no selection, SelectedItems(0) raises an error that is skipped, so
            ' that box simply stays empty.
            If pairFound = 0 Then
                If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then
                    Form18.TextBox1.Text = Form2.Location.Text & ListView1.SelectedItems(0).Text
                End If
                If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then
                    Form18.TextBox2.Text = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
                End If
            End If
        Else
            ' With only one file window, the first and, if exactly two are selected, the second
            ' selection of ListView1 are used, whatever the value of Form2.Fenster.
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then
                Form18.TextBox1.Text = Form2.Location.Text & ListView1.SelectedItems(0).Text
            End If
            If ListView1.SelectedItems.Count = 2 Then
                If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(1).Text) Then
                    Form18.TextBox2.Text = Form2.Location.Text & ListView1.SelectedItems(1).Text
                End If
            End If
        End If
        ' Here checkHideMenu runs only after the paths are gathered, just before the dialog is set
        ' up and shown.
        checkHideMenu()
        Form18.initForm()
        Form18.ShowDialog()
    End Sub
End Class
