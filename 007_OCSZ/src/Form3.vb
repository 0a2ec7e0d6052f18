Imports System.IO
''' <summary>
''' Popup window that lists recently changed document, text and image files found under the parent
''' folder of My Documents, or the saved bookmark files, and opens the chosen entry. ListView2 is a
''' hidden history of (Unix-seconds timestamp, full path) rows: the file watcher adds rows and
''' Timer1 removes old ones. ListView1 is the visible list, rebuilt by showDocs or showBookmarks.
''' Timer2 delays opening the selection until after a mouse press, and hideMe fades the window out.
''' </summary>
Public Class Form3
    ''' <summary>
    ''' Folder that holds the .Bookmark files. The trailing backslash lets a bookmark name plus
    ''' extension be appended directly.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    ''' <summary>
    ''' Set to 1 just before hideMe to skip the swipe sound once. hideMe resets it to 0.
    ''' </summary>
    Dim doNotPlaySound = 0
    ''' <summary>
    ''' 1 while ListView1 shows bookmarks and 0 while it shows documents. Timer2_Tick uses it to
    ''' decide whether the selected text is a bookmark name or a file path.
    ''' </summary>
    Dim isBookmarks
    ''' <summary>
    ''' Path of the previous watcher event. Repeated Changed events for the same path are ignored
    ''' until a different path fires.
    ''' </summary>
    Dim lastFile As String
    ''' <summary>
    ''' When 1, FormClosing lets the form really close instead of hiding it.
    ''' </summary>
    Dim quitting = 0
    ''' <summary>
    ''' Watches the parent folder of My Documents. The loop scans backwards for the last slash or
    ''' backslash and keeps the path up to and including it, e.g. C:\Users\Name\Documents becomes
    ''' C:\Users\Name\. If no separator is found, the sub exits and the watcher and pruning timer
    ''' stay off.
    ''' </summary>
    Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        Dim WatchPath As String
        WatchPath = FileIO.SpecialDirectories.MyDocuments
        For i = Len(WatchPath) To 1 Step -1
            If Strings.Right(Strings.Left(WatchPath, i), 1) = "\" Or Strings.Right(Strings.Left(WatchPath, i), 1) = "/" Then
                WatchPath = Strings.Left(WatchPath, i)
                GoTo 10
            End If
        Next
        Exit Sub
10:
        ' The kept trailing separator lines the watcher path up with the appdata\ prefix that
        ' FileSystemWatcher1_Changed appends to it.
        FileSystemWatcher1.Path = WatchPath
        FileSystemWatcher1.EnableRaisingEvents = True
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Must be called before a real close, otherwise FormClosing cancels the close and hides the
    ''' form instead.
    ''' </summary>
    Sub quitForm()
        quitting = 1
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            hideMe()
        End If
    End Sub

    ''' <summary>
    ''' Prunes the history. Column 0 holds the event time in whole seconds since the Unix epoch, so
    ''' rows older than 3600 seconds are dropped, e.g. a row stamped 1000 goes once the current
    ''' value passes 4600. Walking backwards keeps the remaining indexes valid after each RemoveAt.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim p As Integer
        For p = ListView2.Items.Count - 1 To 0 Step -1
            If CLng(ListView2.Items(p).Text) + 3600 < CLng(Fix((DateTime.Now - New DateTime(1970, 1, 1, 0, 0, 0, 0)).TotalSeconds)) Then
                ListView2.Items.RemoveAt(p)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Records a changed file in ListView2 when its extension, compared case-insensitively, is one
    ''' of the office, text or image types tested below.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Changed
        On Error Resume Next
        Dim include = 0
        If LCase(Strings.Right(e.FullPath, 4)) = ".doc" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".xls" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".ppt" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".mdb" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".rtf" Then include = 1
        If LCase(Strings.Right(e.FullPath, 5)) = ".docx" Then include = 1
        If LCase(Strings.Right(e.FullPath, 5)) = ".xlsx" Then include = 1
        If LCase(Strings.Right(e.FullPath, 5)) = ".pptx" Then include = 1
        If LCase(Strings.Right(e.FullPath, 6)) = ".accdb" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".csv" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".txt" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".bmp" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".dib" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".jpg" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".jpe" Then include = 1
        If LCase(Strings.Right(e.FullPath, 5)) = ".jpeg" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".png" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".gif" Then include = 1
        If LCase(Strings.Right(e.FullPath, 4)) = ".tif" Then include = 1
        If LCase(Strings.Right(e.FullPath, 5)) = ".tiff" Then include = 1
        ' The duplicate test runs before the extension filter, so a file of an excluded type still
        ' replaces lastFile and re-arms the guard for the previous path.
        If lastFile = e.FullPath Then Exit Sub
        lastFile = e.FullPath
        If include = 0 Then Exit Sub
        ' Skips anything in the appdata folder directly under the watched folder. Both sides are
        ' lower-cased and slashes normalised, so the prefix compare ignores case and separator
        ' style.
        If LCase(Strings.Left(e.FullPath, Len(FileSystemWatcher1.Path & "appdata\"))).Replace("/", "\") = LCase(FileSystemWatcher1.Path & "appdata\").Replace("/", "\") Then Exit Sub

        Dim j As Integer
        ' Removes an earlier row for the same path so that the new timestamp replaces it.
        For j = 0 To ListView2.Items.Count - 1
            If ListView2.Items(j).SubItems(1).Text = e.FullPath Then
                ListView2.Items.RemoveAt(j)
            End If
        Next
        Dim i As Integer
        i = 0
10:
        If i > 900 Then Exit Sub
        ' Stores the row as (Unix seconds as text, full path). Timer1 reads column 0 and showDocs
        ' reads column 1.
        Dim sid = ListView2.Items.Add(New ListViewItem(New String() {CStr(Fix((DateTime.Now - New DateTime(1970, 1, 1, 0, 0, 0, 0)).TotalSeconds)), e.FullPath}))
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the history rows. Only office and text types are shown, so image
    ''' rows kept by the watcher are skipped here, as are paths that no longer exist.
    ''' </summary>
    Sub showDocs()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        isBookmarks = 0
        ' A fresh ImageList is assigned to the view before the old one is disposed. Icon size is
        ' the height of Form8's measuring control, which takes ListView1's font, divided by 1.2: a
        ' height of 24 gives 20x20.
        Dim iconSize As New ImageList
        Dim oldList As ImageList = ListView1.LargeImageList
        Form8.iconSizeMeasure.Font = ListView1.Font
        ListView1.LargeImageList = iconSize
        If oldList IsNot Nothing Then oldList.Dispose()
        iconSize.ImageSize = New Size(CInt(Fix(Form8.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form8.iconSizeMeasure.Height / 1.2)))
        Dim li As Icon
        ListView1.Items.Clear()
        Dim k As Integer, m As Integer
        For k = 0 To ListView2.Items.Count - 1
            m = 0
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 4)) = ".doc" Then m = 1
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 4)) = ".xls" Then m = 1
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 4)) = ".ppt" Then m = 1
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 4)) = ".mdb" Then m = 1
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 4)) = ".rtf" Then m = 1
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 5)) = ".docx" Then m = 1
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 5)) = ".xlsx" Then m = 1
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 5)) = ".pptx" Then m = 1
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 6)) = ".accdb" Then m = 1
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 4)) = ".csv" Then m = 1
            If LCase(Strings.Right(ListView2.Items(k).SubItems(1).Text, 4)) = ".txt" Then m = 1
            If m = 1 Then
                If File.Exists(ListView2.Items(k).SubItems(1).Text) Then
                    Dim File1 As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(ListView2.Items(k).SubItems(1).Text)
                    ' Icons are cached under the extension as key, so the associated icon is
                    ' extracted once per file type. Each item then refers to its icon by that same
                    ' key.
                    If iconSize.Images.ContainsKey(File1.Extension) = False Then
                        li = System.Drawing.Icon.ExtractAssociatedIcon(File1.FullName)
                        iconSize.Images.Add(File1.Extension, li)
                        li.Dispose()
                    End If
                    ListView1.Items.Add(New ListViewItem(New String() {ListView2.Items(k).SubItems(1).Text}, File1.Extension))
                End If
            End If
        Next
        If ListView1.Items.Count = 0 Then
            Label1.Visible = True
        Else
            Label1.Visible = False
        End If
        ' A lang text of "1" selects English and any other value German, here and in every other
        ' message of this form.
        If Form1.lang.Text = "1" Then
            Label1.Text = "No entries"
        Else
            Label1.Text = "Keine Einträge vorhanden"
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lists bookmark files from WorkDir by name and stops after 35 entries. Left(datei, Len - 9)
    ''' strips the nine-character .Bookmark suffix, so Work.Bookmark is shown as Work.
    ''' </summary>
    Sub showBookmarks()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        isBookmarks = 1
        Dim iconSize As New ImageList
        Dim oldList As ImageList = ListView1.LargeImageList
        Form8.iconSizeMeasure.Font = ListView1.Font
        ListView1.LargeImageList = iconSize
        If oldList IsNot Nothing Then oldList.Dispose()
        iconSize.ImageSize = New Size(CInt(Fix(Form8.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form8.iconSizeMeasure.Height / 1.2)))
        ListView1.Items.Clear()
        Dim datei As String
        Dim i As Integer
        i = 0
        datei = Dir(WorkDir & "*.Bookmark")
        Do Until datei = ""
            i = i + 1
            ListView1.Items.Add(Strings.Left(datei, Len(datei) - 9))
            If i >= 35 Then Exit Do
            datei = Dir()
        Loop
        If ListView1.Items.Count = 0 Then
            Label1.Visible = True
        Else
            Label1.Visible = False
        End If
        If Form1.lang.Text = "1" Then
            Label1.Text = "No bookmarks"
        Else
            Label1.Text = "Keine Lesezeichen vorhanden"
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fires once, one Timer2 interval after the last mouse press, when the ListView selection
    ''' already reflects the click. With nothing selected the index fails, On Error Resume Next
    ''' leaves itm empty, and the window just hides.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim itm As String = ""
        itm = ListView1.SelectedItems(0).Text
        If itm = "" Then hideMe() : Me.Cursor = Cursors.Arrow : Exit Sub

        ' Suppresses the swipe sound for this hide because an item is being opened.
        doNotPlaySound = 1
        hideMe()
        Dim pname1 As String
        If isBookmarks = 1 Then
            hideMe()
            ' A bookmark file holds the target path on its first line and a checksum on its
            ' second.
            FileOpen(1, WorkDir & itm & ".Bookmark", OpenMode.Input)
            Dim ipath As String = LineInput(1)
            Dim icheck As String = LineInput(1)
            Dim i1, icheck2 As Integer, tmp As String

            FileClose(1)
            ' The checksum is 12 plus the character codes of every character in a string built
            ' from fixed text, the path, the path's first 11 characters and the bookmark name.
            ' Changing the path, the name or the stored number makes the comparison below fail.
            tmp = "000080300000005760000932j" & ipath & Strings.Left(ipath, 11) & "604339000" & itm & "0400021700800"

            icheck2 = 12
            For i1 = 1 To Len(tmp)
                icheck2 = icheck2 + Asc(Strings.Right(Strings.Left(tmp, i1), 1))
            Next

            If icheck2.ToString = icheck Then
            Else
                Me.Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("This Bookmark is damaged or it was tried to be manipulated. Please delete it and create it again.", MsgBoxStyle.Critical, "Bookmarks")
                Else
                    MsgBox("Dieses Lesezeichen ist beschädigt oder es wurde zu manipulieren versucht. Bitte löschen Sie es und erstellen Sie es neu.", MsgBoxStyle.Critical, "Lesezeichen")
                End If
                Exit Sub
            End If
            ' FTP targets: if Individual_FTP is empty, the bundled client is started unless a
            ' process of that name is already running. If the setting names an existing file, that
            ' program starts instead. If it names a missing file, the bundled client starts
            ' without the running check.
            If LCase(Strings.Left(ipath, 6)) = "ftp://" Then
                'Ist das Programm bereits offen?
                If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP") = "" Then


                    'Standard-Version starten
                    Dim ftpLaeuft As Integer = 0
                    For Each testX As Process In Process.GetProcesses
                        If LCase(testX.ProcessName) = "jalmetec" Then
                            ftpLaeuft = 1
                            Exit For
                        End If
                    Next

                    If ftpLaeuft = 1 Then
                        Me.Cursor = Cursors.Arrow
                        If Form1.lang.Text = "1" Then
                            MsgBox("The FTP client is already running. Connect to this server there.", vbInformation + vbOKOnly, "Bookmarks")
                        Else
                            MsgBox("Der FTP-Klient wird bereits ausgeführt. Verbinden Sie sich dort mit diesem Server.", vbInformation + vbOKOnly, "Lesezeichen")
                        End If
                        Exit Sub
                    End If
                Else
                    'Individual-Version starten
                    If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP")) Then
                        Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP"), vbNormalFocus)
                        Me.Cursor = Cursors.Arrow
                        Exit Sub
                    End If
                End If


                ' Quotes are stripped from the path so that it stays a single quoted argument.
                Shell("""" & My.Application.Info.DirectoryPath & "\JALMETEC.exe"" """ & Replace(ipath, """", "") & """", vbNormalFocus)
            Else
                ' Web addresses, and later existing files, are passed to explorer, which opens
                ' them with their associated handler.
                If LCase(Strings.Left(ipath, 7)) = "http://" Or LCase(Strings.Left(ipath, 8)) = "https://" Then
                    Shell("explorer """ & Replace(ipath, """", "") & """", vbNormalFocus)
                Else
                    If LCase(Strings.Left(ipath, 6)) = "ftp://" Then
                    Else
                        ' Folders open in the companion executable in the application folder. It
                        ' receives the folder through the LastDirectory setting, not the command
                        ' line, after a trailing backslash is ensured. If it is already running,
                        ' the user is told to open the folder there.
                        If FileIO.FileSystem.DirectoryExists(ipath) Then

                            If Strings.Right(ipath, 1) = "\" Then
                            Else
                                ipath = ipath & "\"
                            End If

                            'Ist das Programm bereits offen?
                            Dim ftpLaeuft As Integer = 0
                            For Each testX As Process In Process.GetProcesses
                                If LCase(testX.ProcessName) = "ocx64-x86" Then
                                    ftpLaeuft = 1
                                    Exit For
                                End If
                            Next

                            If ftpLaeuft = 1 Then
                                Me.Cursor = Cursors.Arrow
                                If Form1.lang.Text = "1" Then
                                    MsgBox("""Operation Center"" is already running. Open this folder via the ""Bookmarks"" menu there.", vbInformation + vbOKOnly, "Bookmarks")
                                Else
                                    MsgBox("""Operation Center"" wird bereits ausgeführt. Öffnen Sie diesen Ordner dort über das Menü ""Lesezeichen"".", vbInformation + vbOKOnly, "Lesezeichen")
                                End If
                                Exit Sub
                            End If

                            'Ordner als letztes öffnen
                            SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory", ipath)
                            Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86.exe""", vbNormalFocus)
                        Else
                            If FileIO.FileSystem.FileExists(ipath) Then
                                Shell("explorer """ & Replace(ipath, """", "") & """", vbNormalFocus)
                            Else
                                ' The target is gone. On Yes the file attributes are reset to
                                ' Normal before deleting, and the list is rebuilt.
                                Dim erm
                                If Form1.lang.Text = "1" Then
                                    erm = MsgBox("The object this bookmark refers to does not exist anymore. Do you want to remove the bookmark?", vbYesNo + vbQuestion, "Bookmarks")
                                Else
                                    erm = MsgBox("Das Objekt, auf welches das Lesezeichen verweist, existiert nicht mehr. Möchten Sie das Lesezeichen entfernen?", vbYesNo + vbQuestion, "Lesezeichen")
                                End If
                                If erm = vbYes Then
                                    System.IO.File.SetAttributes(WorkDir & itm & ".Bookmark", FileAttribute.Normal)
                                    My.Computer.FileSystem.DeleteFile(WorkDir & itm & ".Bookmark")
                                    showBookmarks()
                                End If
                            End If
                        End If
                    End If
                End If
            End If
20:
        Else
            ' In document mode the item text is the full file path, which is opened through
            ' explorer.
            pname1 = itm
            Shell("explorer.exe """ & pname1 & """", vbNormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Disabling and then re-enabling Timer2 restarts its interval, so the open happens one
    ''' interval after the latest press.
    ''' </summary>
    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Closing only hides the form unless quitForm has set quitting.
    ''' </summary>
    Private Sub Form3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If quitting = 1 Then Exit Sub
        e.Cancel = True
        hideMe()
    End Sub

    Private Sub Form3_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Pads evenly on all sides so that the inner width is a whole multiple of 450. Example: width
    ''' 1000 gives Fix(500) minus Fix(2*450/2) = 500 - 450 = 50 padding, leaving 900. Below 450 the
    ''' padding is half the width.
    ''' </summary>
    Private Sub Form3_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        Dim oversized = Fix(Me.Width / 2) - Fix(Fix(Me.Width / 450) * 450 / 2)
        Me.Padding = New System.Windows.Forms.Padding(oversized, oversized, oversized, oversized)
    End Sub

    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' One-shot fade-in in ten opacity steps from 0 to 0.9. Each step waits until Timer4 fires and
    ''' turns itself off, while DoEvents keeps messages flowing.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        For i = 0 To 9
            Me.Opacity = i / 10
            Timer4.Enabled = True
            Do Until Timer4.Enabled = False
                Application.DoEvents()
            Loop
        Next
    End Sub

    ''' <summary>
    ''' One-shot delay for the fade loops: they enable the timer and spin until this handler
    ''' disables it.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
    End Sub

    ''' <summary>
    ''' Timer5 guards against re-entry: while it runs, further calls return at once, because the
    ''' fade loop pumps messages that could start another hide. The sub then fades from 0.9 down to
    ''' 0, hides the form and activates Form1.
    ''' </summary>
    Sub hideMe()
        On Error Resume Next
        If Timer5.Enabled = True Then Exit Sub
        Timer5.Enabled = True

        If doNotPlaySound = 1 Then
            doNotPlaySound = 0

        Else


            ' Sound defaults to 1 when the setting is missing.
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
                Dim sd As New Media.SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_Swipe")
                sd.Load()
                sd.Play()
            End If
        End If
10:
        For i = 9 To 0 Step -1
            Me.Opacity = i / 10
            Timer4.Enabled = True
            Do Until Timer4.Enabled = False
                Application.DoEvents()
            Loop
        Next
        Me.Opacity = 0
        Me.Hide()
        Form1.Activate()
    End Sub

    ''' <summary>
    ''' Ends the re-entry guard one interval after a hide started.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
    End Sub
End Class
