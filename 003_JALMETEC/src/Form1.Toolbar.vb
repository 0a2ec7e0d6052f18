Imports System.IO
Imports System.Security.Cryptography
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menus opened from the keyboard (navOpenedByKey not 0) stay open while the mouse moves over
    ''' pane 2; otherwise any movement closes them.
    ''' </summary>
    Private Sub ListView2_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView2.MouseMove
        On Error Resume Next
        If navOpenedByKey = 0 Then hideMenus()
    End Sub

    ''' <summary>
    ''' Works only on pane 1 (local files); with pane 2 current it returns at once. The file path is
    ''' the current local folder plus the selected item's name, so locationLocal is expected to end
    ''' with "\", as the navigation methods below leave it.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        If Form3.Fenster.Text = "2" Then Exit Sub
        If ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If ListView1.SelectedItems.Count > 1 Then Exit Sub
        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) = False Then Exit Sub
        Dim iseInternalType As Integer = 0
        ' Each test lowercases the last 4 or 5 characters, so "Photo.JPEG" matches ".jpeg". Any
        ' listed image extension routes the file to the image editor instead of the text editor.
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then iseInternalType = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then iseInternalType = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then iseInternalType = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then iseInternalType = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then iseInternalType = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then iseInternalType = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then iseInternalType = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then iseInternalType = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then iseInternalType = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then iseInternalType = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then iseInternalType = 1
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Internal_Editor defaults to 1. When it is on, images go to OCx64-x86-Ext.exe with the
        ' path appended directly after /peditor, and every other file goes to OCEdit.exe. When it
        ' is off, explorer.exe is given the quoted path.
        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            If iseInternalType = 1 Then
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /peditor" & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            Else
                Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            End If
        Else
            Shell("explorer.exe " & Chr(34) & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the selected file in the internal viewer if it is an image, otherwise in OCEdit. For
    ''' pane 2 the remote file is first downloaded into the temp folder, and the rest of the method
    ''' works on that local copy.
    ''' </summary>
    Private Sub BetrachtenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BetrachtenToolStripMenuItem.Click
        On Error Resume Next
        Dim location As String
        If Form3.Fenster.Text = "2" Then
            If ListView2.SelectedItems(0).Text = "" Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then Exit Sub
            Dim tempTarget As String = Nothing
            ' The temp path is resolved in full and must sit directly in the temp folder. An item
            ' name such as "..\x" resolves to the parent folder and ends the method before any
            ' file is touched.
            tempTarget = Path.GetFullPath(Path.Combine(FileIO.SpecialDirectories.Temp, ListView2.SelectedItems(0).Text))
            If tempTarget Is Nothing Then Exit Sub
            If Not String.Equals(Path.GetDirectoryName(tempTarget), Path.GetFullPath(FileIO.SpecialDirectories.Temp).TrimEnd("\"c), StringComparison.OrdinalIgnoreCase) Then Exit Sub
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' An older copy with the same name is made writable and deleted first; if none exists,
            ' the failures are skipped. Err.Clear then leaves only a download failure to be seen
            ' by the check below.
            SetAttr(FileIO.SpecialDirectories.Temp & "\" & ListView2.SelectedItems(0).Text, vbNormal)
            My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.Temp & "\" & ListView2.SelectedItems(0).Text)
            Err.Clear()
            ' The source address is the text of Form2.ComboBox1, then the server folder, then the
            ' item name. The user name and password come from Form2's TextBox2 and TextBox4.
            My.Computer.Network.DownloadFile(Form2.ComboBox1.Text & Form3.locationServer.Text & ListView2.SelectedItems(0).Text, FileIO.SpecialDirectories.Temp & "\" & ListView2.SelectedItems(0).Text, Form2.TextBox2.Text, Form2.TextBox4.Text)
            If Err.Number > 0 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("An error occurred.", MsgBoxStyle.Critical, "View")
                Else
                    MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, "Betrachten")
                End If
                Exit Sub
            End If
            location = FileIO.SpecialDirectories.Temp & "\" & ListView2.SelectedItems(0).Text
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Else
            If ListView1.SelectedItems(0).Text = "" Then Exit Sub
            If ListView1.SelectedItems.Count > 1 Then Exit Sub
            If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) = False Then Exit Sub
            location = Form3.locationLocal.Text & ListView1.SelectedItems(0).Text
        End If
        Dim iseInternalType As Integer = 0
        If LCase(Strings.Right(location, 4)) = ".bmp" Then iseInternalType = 1
        If LCase(Strings.Right(location, 4)) = ".dib" Then iseInternalType = 1
        If LCase(Strings.Right(location, 4)) = ".gif" Then iseInternalType = 1
        If LCase(Strings.Right(location, 4)) = ".jpg" Then iseInternalType = 1
        If LCase(Strings.Right(location, 4)) = ".jpe" Then iseInternalType = 1
        If LCase(Strings.Right(location, 5)) = ".jpeg" Then iseInternalType = 1
        If LCase(Strings.Right(location, 4)) = ".png" Then iseInternalType = 1
        If LCase(Strings.Right(location, 4)) = ".tif" Then iseInternalType = 1
        If LCase(Strings.Right(location, 5)) = ".tiff" Then iseInternalType = 1
        If LCase(Strings.Right(location, 4)) = ".wmf" Then iseInternalType = 1
        If LCase(Strings.Right(location, 4)) = ".rle" Then iseInternalType = 1
        If iseInternalType = 1 Then
            Dim tpath As String
            If Form3.Fenster.Text = "2" Then
                tpath = FileIO.SpecialDirectories.Temp & "\" & ListView2.SelectedItems(0).Text
            Else
                tpath = Form3.locationLocal.Text & ListView1.SelectedItems(0).Text
            End If
            Dim tmFileType As Integer = 0
            Dim t1 As Double
            ' Orientation is only asked for JPEG, PNG and TIFF files, so other images keep
            ' tmFileType 0 and are shown unrotated.
            If LCase(Strings.Right(tpath, 4)) = ".jpg" Or LCase(Strings.Right(tpath, 4)) = ".jpe" Or LCase(Strings.Right(tpath, 5)) = ".jpeg" Or LCase(Strings.Right(tpath, 4)) = ".png" Or LCase(Strings.Right(tpath, 4)) = ".tif" Or LCase(Strings.Right(tpath, 5)) = ".tiff" Then
                ' The old result is deleted before the helper starts, so the 99999 default below
                ' can only mean "no answer yet" and not a stale value from an earlier file.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", tpath)
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /chkorientation", AppWinStyle.Hide)
                ' The helper reports back through the Temporary settings, and the loop polls until
                ' it does. It stops after 5000 ms; in that case the read below falls back to 0,
                ' and no rotation is applied.
                t1 = (System.DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                Do While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999
                    If t1 + 5000 < (System.DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Do
                Loop
                tmFileType = CInt(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0))
            End If
            Dim fs As FileStream = New FileStream(tpath, FileMode.Open, FileAccess.Read)
            Dim bmp As New Bitmap(Image.FromStream(fs).Width, Image.FromStream(fs).Height)
            ' A GIF is drawn onto a fresh bitmap of the same size and the copy is kept. Other
            ' formats keep the decoded image itself.
            If LCase(Strings.Right(tpath, 4)) = ".gif" Then
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.DrawImage(Image.FromStream(fs), 0, 0, bmp.Width, bmp.Height)
                End Using
                Form3.tempField.Image = CType(bmp.Clone(), Image)
            Else
                Form3.tempField.Image = Image.FromStream(fs)
            End If
            fs.Close()
            Dim internalViewRotate As Integer = 1
            ' DrawImage maps the source's upper-left, upper-right and lower-left corners to the
            ' three points. Here they go to (W,H), (0,H) and (W,0), which turns the image half a
            ' turn on a canvas of the same size.
            If tmFileType = 3 Then 'Im Original gedrehtes Bild (180°) entspricht Originalbild (üblich)
                Dim param As Point() = {New Point(Form3.tempField.Image.Width, Form3.tempField.Image.Height), New Point(0, Form3.tempField.Image.Height), New Point(Form3.tempField.Image.Width, 0)}
                Dim canvasImage As New Bitmap(Form3.tempField.Image.Width, Form3.tempField.Image.Height)
                Using g As Graphics = Graphics.FromImage(canvasImage)
                    g.DrawImage(Form3.tempField.Image, param)
                End Using
                Form5.PictureBox1.Image = canvasImage
                internalViewRotate = 0
            End If
            ' Corners go to (H,0), (H,W) and (0,0) on an H-wide, W-high canvas, so the image is
            ' turned a quarter turn clockwise. For example, a 400 by 300 image becomes 300 by 400.
            If tmFileType = 6 Then 'Im Original um 90 Grad gedrehtes Bild (üblich)
                Dim param As Point() = {New Point(Form3.tempField.Image.Height, 0), New Point(Form3.tempField.Image.Height, Form3.tempField.Image.Width), New Point(0, 0)}
                Dim canvasImage As New Bitmap(Form3.tempField.Image.Height, Form3.tempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(canvasImage)
                    g.DrawImage(Form3.tempField.Image, param)
                End Using
                Form5.PictureBox1.Image = canvasImage
                internalViewRotate = 0
            End If
            ' Corners go to (0,W), (0,0) and (H,W), which turns the image a quarter turn
            ' counterclockwise with width and height swapped. Results 8 and 9 are handled alike.
            If tmFileType = 8 Or tmFileType = 9 Then 'Im Original um 270 Grad gedrehtes Bild (üblich)
                Dim param As Point() = {New Point(0, Form3.tempField.Image.Width), New Point(0, 0), New Point(Form3.tempField.Image.Height, Form3.tempField.Image.Width)}
                Dim canvasImage As New Bitmap(Form3.tempField.Image.Height, Form3.tempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(canvasImage)
                    g.DrawImage(Form3.tempField.Image, param)
                End Using
                Form5.PictureBox1.Image = canvasImage
                internalViewRotate = 0
            End If
            ' If no rotation case matched, the viewer gets a clone of the loaded image instead.
            If internalViewRotate = 1 Then Form5.PictureBox1.Image = CType(Form3.tempField.Image.Clone(), Image)
            Form5.initForm()
            If Form3.lang.Text = "1" Then
                ' Dir, with hidden, system and read-only files included, yields just the file name
                ' for the viewer's title.
                Form5.Text = Dir(tpath, vbReadOnly Or vbHidden Or vbSystem) & " - View"
                Form5.InDieZwischenablagekopierenToolStripMenuItem.Text = "&Copy to Clipboard"
                Form5.OriginalgrößeToolStripMenuItem.Text = "&Original Size"
                Form5.BildfüllendToolStripMenuItem.Text = "&Fill"
                Form5.AnBildschirmAnpassenToolStripMenuItem.Text = "&Autosize"
            Else
                Form5.Text = Dir(tpath, vbReadOnly Or vbHidden Or vbSystem) & " - Betrachten"
            End If
            Form5.ShowDialog()
        Else
            ' Non-image files open in OCEdit, with "/v" appended to the path.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & location & "/v", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' navContainerFenster picks the pane, and Fenster is set to match before navigating. The
    ''' server branch moves up to the previous "/". For "/a/b/" it scans lengths 4 then 3 and stops
    ''' at "/a/". Once it navigates it exits early, so the NavContainer line is reached only in the
    ''' local branch or when no "/" is found.
    ''' </summary>
    Private Sub ToolStripButton10_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton10.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form3.Fenster.Text = "1"
            Übergeordnet()
        Else
            ListView2.Focus()
            Form3.Fenster.Text = "2"
            For laenge = Len(Form3.locationServer.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form3.locationServer.Text, laenge), 1) = "/" Then
                    Form3.locationServer.Text = Strings.Left(Form3.locationServer.Text, laenge)
                    EinlesenServer()
                    Exit Sub
                End If
            Next
        End If
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Goes to the root: "/" on the server, or the local root chosen by Stammordner.
    ''' </summary>
    Private Sub ToolStripButton11_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton11.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form3.Fenster.Text = "1"
            Stammordner()
        Else
            ListView2.Focus()
            Form3.Fenster.Text = "2"
            Form3.locationServer.Text = "/"
            EinlesenServer()
        End If
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Scans backwards from the second-to-last character, so a trailing separator is skipped. For
    ''' example, "C:\a\b\" becomes "C:\a\". A root like "C:\" finds no earlier "\" and is left
    ''' unchanged, with no reload.
    ''' </summary>
    Sub Übergeordnet()
        On Error Resume Next
        If Form3.Fenster.Text = "2" Then
            For laenge = Len(Form3.locationServer.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form3.locationServer.Text, laenge), 1) = "\" Then
                    Form3.locationServer.Text = Strings.Left(Form3.locationServer.Text, laenge)
                    EinlesenServer()
                    Exit Sub
                End If
            Next
        Else
            For laenge = Len(Form3.locationLocal.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form3.locationLocal.Text, laenge), 1) = "\" Then
                    Form3.locationLocal.Text = Strings.Left(Form3.locationLocal.Text, laenge)
                    EinlesenLokal()
                    Exit Sub
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The root is the first two characters plus "\", so "D:\x\y\" becomes "D:\". A pane-1 header
    ''' starting with "OneDrive\" instead goes to the OneDrive folder beside Documents, found by
    ''' cutting the 9 characters "Documents" from its path.
    ''' </summary>
    Sub Stammordner()
        On Error Resume Next
        If Form3.Fenster.Text = "2" Then
            Form3.locationServer.Text = Strings.Left(Form3.locationServer.Text, 2) & "\"
        Else
            If Strings.Left(HeaderTitle1.Text, 9) = "OneDrive\" Then
                Dim UOne As String = Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9)
                Form3.locationLocal.Text = UOne & "OneDrive" & "\"
                EinlesenLokal()
                Exit Sub
            Else
                Form3.locationLocal.Text = Strings.Left(Form3.locationLocal.Text, 2) & "\"
            End If
        End If
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Stores 0 in Window1_List_FTP or Window2_List_FTP, which Form1_Load reads to restore the
    ''' simple list view at the next start.
    ''' </summary>
    Private Sub ToolStripButton18_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton18.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form3.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form3.Fenster.Text = "2"
        End If
        If Form3.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List_FTP", 0)
            ListView2.View = System.Windows.Forms.View.List
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List_FTP", 0)
            ListView1.View = System.Windows.Forms.View.List
        End If
    End Sub

    ''' <summary>
    ''' Stores 1, the default, so the next start keeps the designer's view. It also makes the column
    ''' headers clickable, for sorting by column.
    ''' </summary>
    Private Sub ToolStripButton19_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton19.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form3.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form3.Fenster.Text = "2"
        End If
        If Form3.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List_FTP", 1)
            ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Clickable
            ListView2.View = System.Windows.Forms.View.Details
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List_FTP", 1)
            ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Clickable
            ListView1.View = System.Windows.Forms.View.Details
        End If
    End Sub

    Sub hideMenus()
        NavContainer.Visible = False
    End Sub

    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click

    End Sub

End Class
