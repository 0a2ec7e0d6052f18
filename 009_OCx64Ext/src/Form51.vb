' Shows a list of files with name, folder, size, type and last-modified columns, plus columns for
' MD5 and SHA-256 and hidden sort-key columns, and runs actions on the selected row: open, open
' with, copy, delete, rename, view, edit and hash. Every file action builds the full path by
' joining subitem 1 (folder) and the item text (file name). Sorting goes through
' ListViewItemComparer, with LastColumn and LastColumnSO recording the current key and direction.
' initForm applies language, colours and font from the registry and starts Timer2 to follow later
' font changes. While the form is open Timer1 writes the current minute to the registry, and
' closing the form deletes that value and ends the whole application.
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO.FileSystem
Public Class Form51
    ''' <summary>
    ''' Set to 1 by the closing handler before it calls Application.Exit, so a second pass through
    ''' that handler returns at once.
    ''' </summary>
    Dim quitNow
    'Create object inheriting IComparere interface 
    Public Class ListViewItemComparer
        Implements IComparer

        ''' <summary>
        ''' Subitem index used as the sort key. Index 0 is the item's own text, the file name.
        ''' </summary>
        Private col As Integer

        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer)
            col = column
        End Sub

        ''' <summary>
        ''' Compares the two rows' subitem texts with String.Compare, so numbers sort as text unless
        ''' they are padded to equal width. An argument that is not a ListViewItem, or a row with
        ''' fewer than col + 1 subitems, raises an exception.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return [String].Compare((DirectCast(x, ListViewItem)).SubItems(col).Text, (DirectCast(y, ListViewItem)).SubItems(col).Text)
        End Function
    End Class

    Dim col As Object = 0
    ''' <summary>
    ''' Header index (0 to 7) of the column the list is currently sorted by. The size and date
    ''' headers map to hidden key subitems 8 and 9, but this field holds the header index.
    ''' </summary>
    Dim LastColumn As Object = 0
    ''' <summary>
    ''' 0 means the current sort is in its first (ascending) state, 1 means the last header click
    ''' reversed it. The sort menu items use it to skip a re-sort that would change nothing.
    ''' </summary>
    Dim LastColumnSO As Object = 0

    ''' <summary>
    ''' Font_Size value last applied. Timer2 compares the registry value against it to detect
    ''' changes.
    ''' </summary>
    Dim lastFontArt As Object
    ''' <summary>
    ''' Last "HH:MM" string written to the Timestamp/multiple value, so Timer1 writes only when the
    ''' minute changes.
    ''' </summary>
    Dim lastTS As String

    ''' <summary>
    ''' Per-user folder below My Documents, built once when the form is created.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Sub initForm() 'Initialisieren (in Form1 aufgerufen)
        On Error Resume Next
        ' Labels are switched to English only when the language flag is "1". In any other case the
        ' designer texts stay.
        If Form1.lang.Text = "1" Then
            Me.Text = "Find Multiple Existing Files"
            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenmitToolStripMenuItem.Text = "Open &with..."
            KopierenToolStripMenuItem.Text = "&Copy..."
            LöschenToolStripMenuItem.Text = "&Delete..."
            UmbenennenToolStripMenuItem.Text = "&Rename..."
            MD5ZeigenToolStripMenuItem.Text = "Show MD&5"
            SHA256ZeigenToolStripMenuItem.Text = "Show SHA&256"
            MD5SHA256AllerDateienZeigenToolStripMenuItem.Text = "Show MD5 && SHA25&6 (all files)"
            ListView1.Columns(0).Text = "File name"
            ListView1.Columns(1).Text = "Folder"
            ListView1.Columns(2).Text = "Size"
            ListView1.Columns(3).Text = "Type"
            ListView1.Columns(4).Text = "Last modified"
        End If
        ' Font_Size defaults to 8. setFontArt adds 2, so a default install shows the list at 10
        ' pt.
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))

        ' GetSetting returns strings. Color.FromArgb receives them through implicit conversion, so
        ' each stored value must be a whole number from 0 to 255.
        Dim iR As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim iG As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim iB As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)
        Dim iR2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", 38)
        Dim iG2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", 38)
        Dim iB2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", 42)
        Dim iR3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim iG3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim iB3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)
        Dim iR0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim iG0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim iB0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)

        ' Set 3 colours the form, the plain set colours the list background, and set 0 colours the
        ' four border lines.
        Me.BackColor = Color.FromArgb(iR3, iG3, iB3)
        ListView1.BackColor = Color.FromArgb(iR, iG, iB)
        Line1.BackColor = Color.FromArgb(iR0, iG0, iB0)
        Line2.BackColor = Color.FromArgb(iR0, iG0, iB0)
        Line3.BackColor = Color.FromArgb(iR0, iG0, iB0)
        Line4.BackColor = Color.FromArgb(iR0, iG0, iB0)


        ' The Design value is read up to three times here, each time with "Dunkelgrau" as the
        ' default. Any other design leaves the list's ForeColor unchanged.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                ' For the "Schwarz" design, No_Blue_Borders chooses the text colour: 2 gives
                ' green, 1 gives orange and 0 gives blue. Any other value leaves the colour
                ' unchanged.
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then ListView1.ForeColor = System.Drawing.Color.FromArgb(16, 201, 47)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then ListView1.ForeColor = System.Drawing.Color.FromArgb(234, 148, 49)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then ListView1.ForeColor = System.Drawing.Color.FromArgb(73, 134, 255)
            Else
                ' For "Dunkelgrau", No_Blue_Borders = 1 gives pure white, and every other value
                ' gives a near-white (248, 248, 255).
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then ListView1.ForeColor = Color.White Else ListView1.ForeColor = Color.FromArgb(248, 248, 255)
            End If
        End If

        Line1.Height = Form1.lineMeasure.Height
        Line2.Height = Form1.lineMeasure.Height
        Line3.Height = Form1.lineMeasure.Width
        Line4.Height = Form1.lineMeasure.Width

        Dim ifa As String = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        ListView1.Font = New System.Drawing.Font(ListView1.Font.Name, CDbl(ifa) + 2)

        ' Storing the current size here makes Timer2 react only to changes made after initForm.
        lastFontArt = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)


        Me.Icon = Form1.Icon
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Clicking a new header sorts ascending by that column's key. Clicking the same header again
    ''' reverses the order. Column 0 uses the built-in Sorting property for this, and every other
    ''' column uses the key written into subitem 11.
    ''' </summary>
    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        On Error Resume Next
        ' LastColumn changes only for headers 0 to 7. A click on any higher header leaves the
        ' previous sort state as it was.
        If e.Column = LastColumn Then
            If e.Column = 0 Then
                If LastColumnSO = 1 Then
                    ListView1.Sorting = SortOrder.Ascending
                    LastColumnSO = 0
                Else
                    ' Sorting is set to None first and then to Descending, so the property really
                    ' changes and the list is re-sorted.
                    ListView1.Sorting = SortOrder.None
                    ListView1.Sorting = SortOrder.Descending
                    LastColumnSO = 1
                End If
            Else
                If e.Column = LastColumn Then
                    ' Writes each row's position counted from the end, padded to 20 digits so that
                    ' text order matches number order. With rows A, B, C shown in that order, A
                    ' gets 2, B gets 1 and C gets 0, so sorting ascending on subitem 11 shows C,
                    ' B, A. Each further click reverses the order shown at that moment again.
                    For i = 0 To ListView1.Items.Count - 1
                        ListView1.Items(i).SubItems(11).Text = (ListView1.Items.Count - 1 - i).ToString("D20")
                    Next
                    ' Create an instance of a column sorter and assign it 
                    ' to the ListView control.
                    Me.ListView1.ListViewItemSorter = New ListViewItemComparer(11)
                    LastColumnSO = 1
                End If
            End If
        Else
            ' A new column always starts in ascending order.
            LastColumnSO = 0
            If e.Column = 0 Then
                ListView1.Sorting = SortOrder.Ascending
            End If
            If e.Column = 0 Then
                LastColumn = 0
                ' Create an instance of a column sorter and assign it 
                ' to the ListView control.
                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(0)
            End If
            If e.Column = 1 Then
                LastColumn = 1
                ' Create an instance of a column sorter and assign it 
                ' to the ListView control.
                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(1)
            End If
            ' The size header sorts by hidden subitem 8 rather than by its displayed text.
            If e.Column = 2 Then
                LastColumn = 2
                ' Create an instance of a column sorter and assign it 
                ' to the ListView control.
                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(8)
            End If
            If e.Column = 3 Then
                LastColumn = 3
                ' Create an instance of a column sorter and assign it 
                ' to the ListView control.
                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(3)
            End If
            ' The last-modified header sorts by hidden subitem 9 rather than by its displayed
            ' text.
            If e.Column = 4 Then
                LastColumn = 4
                ' Create an instance of a column sorter and assign it 
                ' to the ListView control.
                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(9)
            End If
            If e.Column = 5 Then
                LastColumn = 5
                ' Create an instance of a column sorter and assign it 
                ' to the ListView control.
                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            End If
            If e.Column = 6 Then
                LastColumn = 6
                ' Create an instance of a column sorter and assign it 
                ' to the ListView control.
                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(6)
            End If
            If e.Column = 7 Then
                LastColumn = 7
                ' Create an instance of a column sorter and assign it 
                ' to the ListView control.
                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(7)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Columns 8 to 11 hold sort keys. A width change on one of them is undone by setting its width
    ''' to 0, but only while at least one of columns 6 to 9 is wider than 0.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        On Error Resume Next
        If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Or e.ColumnIndex = 10 Or e.ColumnIndex = 11 Then
            If ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Or ListView1.Columns(9).Width > 0 Then ListView1.Columns(e.ColumnIndex).Width = 0
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as the width-changed handler while a drag is still in progress.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        On Error Resume Next
        If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Or e.ColumnIndex = 10 Or e.ColumnIndex = 11 Then
            If ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Or ListView1.Columns(9).Width > 0 Then ListView1.Columns(e.ColumnIndex).Width = 0
        End If
    End Sub

    ''' <summary>
    ''' With no row selected, SelectedItems.Item(0) raises an error that On Error Resume Next skips,
    ''' so no program is started.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        ' The path is the plain join of folder and name, so the folder text must end with a
        ' backslash. A row whose joined text is empty is ignored.
        If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Batch files are started directly. The process first changes to the file's drive (the
        ' first two characters of the folder, e.g. "C:") and to its folder, so the batch runs with
        ' its own folder as the working directory.
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".bat" Then
            ChDrive(Strings.Left(ListView1.SelectedItems.Item(0).SubItems(1).Text, 2)) : ChDir(ListView1.SelectedItems.Item(0).SubItems(1).Text)
            Shell(Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & Chr(34), AppWinStyle.NormalFocus)
        Else
            ' Every other file is passed, quoted, to explorer, which opens it with its associated
            ' program.
            Shell("explorer " & Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & Chr(34), AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        ' Enter opens any file through explorer. Unlike the double-click, it has no special case
        ' for batch files.
        If e.KeyCode = Keys.Enter Then
            If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Shell("explorer " & Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & Chr(34), AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
        ' Closing this form also ends the application, through the FormClosing handler.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Shell("explorer " & Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & Chr(34), AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub

        ' Deleting is not offered in the large-icon view.
        If ListView1.View = View.LargeIcon Then Exit Sub

        Dim d1 As String : Dim d2 As String
        If Form1.lang.Text = "1" Then
            d1 = "Delete"
            d2 = "Do you want to delete this file?" & vbCrLf & "Recovering from the Recycle Bin is not possible." & vbCrLf & vbCrLf & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text
        Else
            d1 = "Löschen"
            d2 = "Möchten Sie diese Datei löschen?" & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich." & vbCrLf & vbCrLf & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text
        End If

        ' d2 includes the full path so the user can see exactly which file will be removed.
        Dim q = MsgBox(d2, vbQuestion + vbYesNo, d1)
        If q = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            ' Attributes are reset to Normal first, so read-only files can be deleted too.
            IO.File.SetAttributes(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, FileAttribute.Normal)
            ' My.Computer.FileSystem.DeleteFile called with only a path deletes permanently, which
            ' matches the warning that the Recycle Bin cannot be used.
            My.Computer.FileSystem.DeleteFile(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text)
            Me.Cursor = Cursors.Arrow
            ' An error from the delete is skipped, so success is judged only by whether the file
            ' still exists. The row is removed from the list only when the file is gone.
            If My.Computer.FileSystem.FileExists(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text) Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be deleted.", vbCritical, "Delete")
                Else
                    MsgBox("Die Datei konnte nicht gelöscht werden.", vbCritical, "Löschen")
                End If
            Else
                ListView1.SelectedItems.Item(0).Remove()
            End If
        End If

    End Sub

    Private Sub UmbenennenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
        ' The current name goes into both text boxes, and the dialog's Timer1 is switched off and
        ' on again before the dialog opens modally.
        Form52.initForm()
        Form52.TextBox1.Text = ListView1.SelectedItems.Item(0).Text
        Form52.TextBox2.Text = ListView1.SelectedItems.Item(0).Text
        Form52.Timer1.Enabled = False
        Form52.Timer1.Enabled = True
        Form52.ShowDialog()
    End Sub

    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        Dim q As Object

        If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub

        ' The folder dialog belongs to Form49 and is reused here, so only its description text is
        ' changed.
        If Form1.lang.Text = "1" Then
            Form49.FolderBrowserDialog1.Description = "Where do you want to copy this file?"
        Else
            Form49.FolderBrowserDialog1.Description = "Wohin möchten Sie diese Datei kopieren?"
        End If
        If Form49.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim t As String = Form49.FolderBrowserDialog1.SelectedPath
            ' Adds a backslash when the chosen path lacks one, e.g. "D:\Backup" becomes
            ' "D:\Backup\" while "D:\" stays as it is. This matches the folder format in subitem 1
            ' and lets the name be joined directly.
            If Strings.Right(t, 1) = "\" Then
            Else
                t = t & "\"
            End If
            ' A copy into the file's own folder would overwrite the file with itself, so it is
            ' refused.
            If ListView1.SelectedItems.Item(0).SubItems(1).Text = t Then
                If Form1.lang.Text = "1" Then
                    MsgBox("Source and destination path must not be identical. Select an other destination folder.", vbInformation, "Copy")
                Else
                    MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", vbInformation, "Kopieren")
                End If
                Exit Sub
            End If
            If My.Computer.FileSystem.FileExists(t & ListView1.SelectedItems.Item(0).Text) Then
                If Form1.lang.Text = "1" Then
                    q = MsgBox("A file with the name " & Chr(34) & t & ListView1.SelectedItems.Item(0).Text & Chr(34) & " already exists. Do you want to overwrite it?", vbQuestion + vbYesNo, "File already exists")
                Else
                    q = MsgBox("Es existiert bereits eine Datei mit dem Namen " & Chr(34) & t & ListView1.SelectedItems.Item(0).Text & Chr(34) & ". Soll sie überschrieben werden?", vbQuestion + vbYesNo, "Datei existiert bereits")
                End If
                If q = vbYes Then
                    ' The existing target's attributes are cleared so that a read-only target can
                    ' be overwritten.
                    IO.File.SetAttributes(t & ListView1.SelectedItems.Item(0).Text, FileAttribute.Normal)
                Else
                    Exit Sub
                End If
            End If
            Me.Cursor = Cursors.WaitCursor
            ' The overwrite flag is True because any existing target has already been confirmed
            ' above. The source's attributes are then copied onto the new file.
            My.Computer.FileSystem.CopyFile(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, t & ListView1.SelectedItems.Item(0).Text, True)
            IO.File.SetAttributes(t & ListView1.SelectedItems.Item(0).Text, IO.File.GetAttributes(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text))
            Me.Cursor = Cursors.Arrow
            ' Success is judged only by whether a file with the target name exists afterwards.
            If My.Computer.FileSystem.FileExists(t & ListView1.SelectedItems.Item(0).Text) = False Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be copied.", vbCritical, "Copy")
                Else
                    MsgBox("Die Datei konnte nicht kopiert werden.", vbCritical, "Kopieren")
                End If
            End If
        Else
        End If
    End Sub

    Private Sub ÖffnenmitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenmitToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Opens the Windows "Open with" chooser for the file through shell32's OpenAs_RunDLL entry
        ' point.
        Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Starts the help program from the application folder with the argument 46.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 46", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The context-menu entries ending in 1 forward to the matching main handlers, so both menus
    ''' behave the same.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub LöschenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem1.Click
        On Error Resume Next
        LöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub UmbenennenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem1.Click
        On Error Resume Next
        UmbenennenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Image files open in Form2 as a picture viewer, with their orientation corrected when needed.
    ''' All other files are passed to OCEdit.exe.
    ''' </summary>
    Private Sub BetrachtenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BetrachtenToolStripMenuItem.Click
        On Error Resume Next
        Dim iconType As Integer = 0

        ' Only the file name's extension is tested, and case does not matter. A name such as
        ' "a.JPEG" matches through the five-character checks.
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".bmp" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".dib" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".gif" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".jpg" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".jpe" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".jpeg" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".png" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".tif" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 5)) = ".tiff" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".wmf" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".rle" Then iconType = 1

        If iconType = 1 Then
            Dim orient As Integer = 0
            ' Only JPEG, PNG and TIFF files are checked for orientation.
            If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".jpg" Or LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".jpe" Or LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 5)) = ".jpeg" Or LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".png" Or LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".tif" Or LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 5)) = ".tiff" Then
                ' Deleting the old result first means the polling loop below waits for a fresh
                ' answer rather than reading one left over from an earlier file.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text)
                ' The path is handed to the helper through the registry value written just above.
                ' The helper runs hidden and writes its answer to Check_Orientation_res.
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /chkorientation", AppWinStyle.Hide)

                ' Milliseconds since a fixed moment, used only as a start time for the timeout.
                Dim ts As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                ' Busy-waits while the result is still missing and reads as the 99999 default, and
                ' gives up after 5 seconds. If the helper never answers, orient falls back to 0
                ' and the image is shown unrotated.
                Do While CDbl(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999)) = 99999
                    If ts + 5000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Do
                Loop

                orient = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
            End If

            ' The image is loaded from a stream opened for reading only.
            Dim FS1 As New System.IO.FileStream(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim src As System.Drawing.Image = System.Drawing.Image.FromStream(FS1)
            Dim nP As New Bitmap(src.Width, src.Height)
            ' A GIF is first drawn into a new bitmap and that copy is cloned, so the image shown
            ' no longer depends on the GIF object, which is disposed straight away.
            If LCase(Strings.Right(ListView1.SelectedItems.Item(0).Text, 4)) = ".gif" Then
                Using g As Graphics = Graphics.FromImage(nP)
                    g.DrawImage(src, 0, 0, nP.Width, nP.Height)
                End Using
                Form2.PictureBox1.Image = nP.Clone
                src.Dispose()
            Else
                Form2.PictureBox1.Image = src
            End If
            nP.Dispose()
            FS1.Close()

            ' Orientation 3 maps the source's top-left corner to the bottom-right, which turns the
            ' picture by 180 degrees at the same size.
            If orient = 3 Then
                ' Transformationspunkte definieren - obere linke, obere rechte, untere linke Ecke
                Dim points As Point() = {New Point(Form2.PictureBox1.Image.Width, Form2.PictureBox1.Image.Height), New Point(0, Form2.PictureBox1.Image.Height), New Point(Form2.PictureBox1.Image.Width, -1)}
                Dim newImage As New Bitmap(Form2.PictureBox1.Image.Width, Form2.PictureBox1.Image.Height)
                Using g As Graphics = Graphics.FromImage(newImage)
                    g.DrawImage(Form2.PictureBox1.Image, points)
                End Using
                Form2.PictureBox1.Image.Dispose()
                Form2.PictureBox1.Image = newImage
            End If
            ' Orientation 6 turns the picture a quarter turn clockwise. Width and height swap,
            ' e.g. a 400×300 picture becomes 300×400 with its top-left corner at (300, 0).
            If orient = 6 Then
                ' Transformationspunkte definieren - obere linke, obere rechte, untere linke Ecke
                Dim points As Point() = {New Point(Form2.PictureBox1.Image.Height, 0), New Point(Form2.PictureBox1.Image.Height, Form2.PictureBox1.Image.Width), New Point(0, 0)}
                Dim newImage As New Bitmap(Form2.PictureBox1.Image.Height, Form2.PictureBox1.Image.Width)
                Using g As Graphics = Graphics.FromImage(newImage)
                    g.DrawImage(Form2.PictureBox1.Image, points)
                End Using
                ' The unrotated image is disposed before it is replaced, which frees its memory.
                Form2.PictureBox1.Image.Dispose()
                Form2.PictureBox1.Image = newImage
            End If
            ' Orientations 8 and 9 turn the picture a quarter turn counter-clockwise. The source's
            ' top-left corner goes to (0, width) in a height × width bitmap.
            If orient = 8 Or orient = 9 Then
                ' Transformationspunkte definieren - obere linke, obere rechte, untere linke Ecke
                Dim points As Point() = {New Point(0, Form2.PictureBox1.Image.Width), New Point(0, 0), New Point(Form2.PictureBox1.Image.Height, Form2.PictureBox1.Image.Width)}
                Dim newImage As New Bitmap(Form2.PictureBox1.Image.Height, Form2.PictureBox1.Image.Width)
                Using g As Graphics = Graphics.FromImage(newImage)
                    g.DrawImage(Form2.PictureBox1.Image, points)
                End Using
                Form2.PictureBox1.Image.Dispose()
                Form2.PictureBox1.Image = newImage
            End If

            Form2.initForm()
            ' Dir with the ReadOnly, Hidden and System flags returns the bare file name even for
            ' hidden or system files. The window title uses that name.
            Form2.Text = Dir(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, FileAttribute.ReadOnly + vbHidden + vbSystem) & " - Betrachten"
            Me.Cursor = Cursors.Arrow
            Form2.ShowDialog()
        Else
            Me.Cursor = Cursors.WaitCursor
            Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & "/v", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        End If

    End Sub

    ''' <summary>
    ''' Unlike the viewer, the extension is tested on the full path.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        Dim iconType As Integer = 0

        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".bmp" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".dib" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".gif" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".jpg" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".jpe" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 5)) = ".jpeg" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".png" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".tif" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 5)) = ".tiff" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".wmf" Then iconType = 1
        If LCase(Strings.Right(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, 4)) = ".rle" Then iconType = 1

        Me.Cursor = Cursors.WaitCursor
        ' Internal_Editor defaults to 1. With 1, images go to the helper's picture editor and
        ' other files to OCEdit.exe. Any other value opens the file through explorer.
        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            If iconType = 1 Then
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /peditor" & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus)
            Else
                Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus)
            End If
        Else
            Shell("explorer.exe " & Chr(34) & ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text & Chr(34), AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets the list font to the given size plus 2 points, e.g. 8 gives 10 pt. It also gives the
    ''' same font to Form1's measuring control.
    ''' </summary>
    Public Sub setFontArt(f)
        On Error Resume Next
        Dim fa As Object = f
        ListView1.Font = New System.Drawing.Font(ListView1.Font.Name, fa + 2)

        Form1.iconSizeMeasure.Font = ListView1.Font
    End Sub

    ''' <summary>
    ''' The sort menu items do the same as a header click on a new column. They return early if that
    ''' column is already sorted ascending, and they scroll back to the first row.
    ''' </summary>
    Private Sub DateinameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateinameToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 0 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 0
        ' Create an instance of a column sorter and assign it 
        ' to the ListView control.
        Me.ListView1.ListViewItemSorter = New ListViewItemComparer(0)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub GrößeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 2 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 2
        ' Create an instance of a column sorter and assign it 
        ' to the ListView control.
        Me.ListView1.ListViewItemSorter = New ListViewItemComparer(8)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub TypToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 3 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 3
        ' Create an instance of a column sorter and assign it 
        ' to the ListView control.
        Me.ListView1.ListViewItemSorter = New ListViewItemComparer(3)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub ZuletztGeändertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 4 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 4
        ' Create an instance of a column sorter and assign it 
        ' to the ListView control.
        Me.ListView1.ListViewItemSorter = New ListViewItemComparer(9)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub BeschreibungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeschreibungToolStripMenuItem.Click
        On Error Resume Next
        ' The description column sorts only while it is visible, that is, wider than 1 pixel.
        If ListView1.Columns(5).Width <= 1 Then Exit Sub
        If LastColumn = 5 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 5
        ' Create an instance of a column sorter and assign it 
        ' to the ListView control.
        Me.ListView1.ListViewItemSorter = New ListViewItemComparer(5)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    ''' <summary>
    ''' Closing this form ends the whole application. Timer1 is stopped first so it cannot write the
    ''' timestamp again after it has been deleted.
    ''' </summary>
    Private Sub Form51_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' Under Mono, Application.Exit raises this event again; the second pass ends here.
        If quitNow = 1 Then Exit Sub
        Timer1.Enabled = False
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "multiple")
        quitNow = 1
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub Form51_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' TimeString has the form "HH:mm:ss", so its first five characters give hours and minutes,
        ' e.g. "14:05".
        lastTS = Strings.Left(DateAndTime.TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)


        ' Scales the first five columns when the DPI measure is above 100. For example, a measure
        ' of 150 turns a 120-pixel column into 180 pixels.
        If Form1.dpiMeasure.Width > 100 Then
            For i = 0 To 4
                ListView1.Columns(i).Width = ListView1.Columns(i).Width * (Form1.dpiMeasure.Width / 100)
            Next
        End If

        ' Grid_Lines and Larger_Selection default to 0, and only the value 1 turns on grid lines
        ' or full-row selection.
        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then ListView1.GridLines = True Else ListView1.GridLines = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then ListView1.FullRowSelect = True Else ListView1.FullRowSelect = False

        ' Sorting starts ascending by file name, which matches LastColumn = 0 and LastColumnSO =
        ' 0.
        ListView1.Sorting = SortOrder.Ascending

        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Writes only when the minute changes, e.g. from "14:05" to "14:06". How often the timer
        ' fires does not affect how often the value is written.
        If lastTS = Strings.Left(DateAndTime.TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(DateAndTime.TimeString, 5)

        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Reapplies the font only when Font_Size in the registry differs from the last value
        ' applied, so font changes made elsewhere show up while the form is open.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = lastFontArt Then Exit Sub
        Dim fa As String
        fa = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)

        ListView1.Font = New System.Drawing.Font(ListView1.Font.Name, CDbl(fa) + 2)

        Form1.iconSizeMeasure.Font = ListView1.Font

        lastFontArt = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
    End Sub

    ''' <summary>
    ''' Hashes the selected file and shows the hex digest in subitem 6. Each byte becomes two
    ''' uppercase hex digits, giving 32 characters for MD5.
    ''' </summary>
    Private Sub MD5ZeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MD5ZeigenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim MD5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
        ' The file is opened with FileShare.Read, so other programs can still read it while it is
        ' being hashed.
        Dim FS1 As New FileStream(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, FileMode.Open, FileAccess.Read, FileShare.Read)
        MD5.ComputeHash(FS1)
        FS1.Close()
        Dim HashValue() As Byte = MD5.Hash
        Dim b As Byte
        Dim b1 As New StringBuilder
        For Each b In HashValue
            b1.Append(String.Format("{0:X2}", b))
        Next b
        ListView1.SelectedItems.Item(0).SubItems(6).Text = b1.ToString
        ' The MD5 column is hidden at width 0 until the first hash is shown. It is then opened to
        ' the width of the colMeasure control.
        If ListView1.Columns(6).Width = 0 Then ListView1.Columns(6).Width = colMeasure.Width
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works like the MD5 item but uses SHA-256, giving 64 hex characters in subitem 7.
    ''' </summary>
    Private Sub SHA256ZeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SHA256ZeigenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim MD5 As SHA256CryptoServiceProvider = New SHA256CryptoServiceProvider()
        Dim FS1 As New FileStream(ListView1.SelectedItems.Item(0).SubItems(1).Text & ListView1.SelectedItems.Item(0).Text, FileMode.Open, FileAccess.Read, FileShare.Read)
        MD5.ComputeHash(FS1)
        FS1.Close()
        Dim HashValue() As Byte = MD5.Hash
        Dim b As Byte
        Dim b1 As New StringBuilder
        For Each b In HashValue
            b1.Append(String.Format("{0:X2}", b))
        Next b
        ListView1.SelectedItems.Item(0).SubItems(7).Text = b1.ToString
        ' The SHA-256 column is made 1.8 times the measured width, truncated to whole pixels, e.g.
        ' 200 becomes 360.
        If ListView1.Columns(7).Width = 0 Then ListView1.Columns(7).Width = Fix(colMeasure.Width * 1.8)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub MD5SHA256AllerDateienZeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MD5SHA256AllerDateienZeigenToolStripMenuItem.Click
        On Error Resume Next
        ' Hashing every file is done in Form65, which is set up and then shown modally.
        Form65.initForm()
        Form65.ShowDialog()
    End Sub

    Private Sub MD5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MD5ToolStripMenuItem.Click
        On Error Resume Next
        ' The MD5 column can be sorted only after it has been made visible by showing a hash.
        If ListView1.Columns(6).Width = 0 Then Exit Sub
        If LastColumn = 6 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 6
        ' Create an instance of a column sorter and assign it 
        ' to the ListView control.
        Me.ListView1.ListViewItemSorter = New ListViewItemComparer(6)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub SHA256ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SHA256ToolStripMenuItem.Click
        On Error Resume Next
        ' The SHA-256 column can be sorted only after it has been made visible by showing a hash.
        If ListView1.Columns(7).Width = 0 Then Exit Sub
        If LastColumn = 7 And LastColumnSO = 0 Then Exit Sub
        LastColumn = 7
        ' Create an instance of a column sorter and assign it 
        ' to the ListView control.
        Me.ListView1.ListViewItemSorter = New ListViewItemComparer(7)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

End Class
