' Runs as a helper process with one command-line switch: /preview lists a ZIP archive's entries
' into a text file, /test shows a modal test dialog, /unzip shows a modal extract dialog, and /zip
' packs the staging folder Documents\...\User\ZIP\ into the archive path stored in the registry
' settings. Form1_Load checks the switch and dispatches to these paths. For /zip, Timer1_Tick does
' the packing once, unsetAttr clears file attributes so the staging folder can be deleted, and
' extSignalAuswertung runs an external helper afterwards. Timer3 polls a registry flag so another
' process can end this one.
Imports System.IO
Imports System.IO.Compression

Public Class Form1
    ''' <summary>
    ''' Set to 1 by Button2; Timer1_Tick reads it only once, when it starts, so a click counts only
    ''' if it comes before that tick.
    ''' </summary>
    Dim abbruch = 0
    ''' <summary>
    ''' While 1, Form1_FormClosing cancels any close request; unsetAttr raises it around its
    ''' DoEvents call.
    ''' </summary>
    Dim noCloseNow = 0
    ''' <summary>
    ''' Milliseconds since 2016-01-01 UTC, set by startExtSignals and compared in
    ''' extSignalAuswertung.
    ''' </summary>
    Dim startExtSignalTimer As Object

    Public Sub startExtSignals()
        On Error Resume Next
        ' Stores the start time as milliseconds from a fixed epoch, so it can be compared with the
        ' same formula later.
        startExtSignalTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub

    Public Sub extSignalAuswertung(p As Object)
        On Error Resume Next
        ' Either registry switch set to 0 turns off the external signal; both default to 1 (on).
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 0 Then Exit Sub

        ' The helper runs only if more than 7000 ms have passed since startExtSignals, e.g. start
        ' 1000, now 9500 runs it; now 5000 does not.
        If startExtSignalTimer + 7000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            ' p = 1 passes /msge and p = 0 passes /msgf; any other value runs nothing.
            If p = 1 Then Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe"" /msge", AppWinStyle.Hide)
            If p = 0 Then Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe"" /msgf", AppWinStyle.Hide)
        End If
    End Sub

    Public Sub createPreview()
        On Error Resume Next
        Err.Clear()
        Dim OC_Dir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        Dim zip_source = GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Preview", "")


        Dim start = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Dim z As Integer = 0
        Dim zcount As Integer = 0
        ' Lists entries with "/" turned into "\"; stops after 5 seconds or after index 10000 is
        ' added (10001 lines), setting zcount so "[...]" marks the cut.
        Using archive As ZipArchive = ZipFile.OpenRead(zip_source)
            For i As Integer = 0 To archive.Entries.Count - 1
                z = i
                ListBox1.Items.Add(archive.Entries(i).ToString().Replace("/", "\"))
                If start + 5000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then zcount = 1 : Exit For
                If i > 9999 Then zcount = 1 : Exit For
            Next
        End Using

        ' Writes the listed names, one per line, to a temp file in the user folder.
        FileOpen(1, OC_Dir & "\~zip_preview.tmp", OpenMode.Output)
        For z = 0 To ListBox1.Items.Count - 1
            PrintLine(1, ListBox1.Items.Item(z).ToString)
        Next
        If zcount = 1 Then
            PrintLine(1, "[...]")
        End If
        FileClose(1)

        ' With On Error Resume Next, an error from any earlier step stays in Err, so one failure
        ' exits without writing "done".
        If Err.Number <> 0 Then
            Application.Exit()
            End
        End If

        ' Replaces the source path with "done", signalling that the temp file is complete.
        SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Preview", "done")
        Application.Exit()
        End
    End Sub

    Public Sub testArchive()
        On Error Resume Next

        If lang.Text = "1" Then
            Form3.Text = "Test ZIP Archive"
            Form3.Label1.Text = "The ZIP archive is being tested..."
            Form3.Button1.Text = "Cancel"
        End If

        ' Compares the last four characters in lower case, so "a.ZIP" keeps Form3 visible while
        ' "a.7z" makes it fully transparent.
        If LCase(Microsoft.VisualBasic.Strings.Right(GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", ""), 4)) <> ".zip" Then
            Form3.Opacity = 0
        End If
        Form3.Timer1.Enabled = True
        ' ShowDialog blocks until Form3 closes; only then does the process exit.
        Form3.ShowDialog()

        Application.Exit()
        End
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Cancels closing while unsetAttr is running.
        If noCloseNow = 1 Then e.Cancel = True
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' The whole command line must equal one switch; extra arguments or none end the process.
        If LCase(Command()) = "/unzip" Or LCase(Command()) = "/zip" Or LCase(Command()) = "/preview" Or LCase(Command()) = "/test" Then
            'valide.
        Else
            Application.Exit()
            Exit Sub
        End If

        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            lang.Text = "1"
        End If

        ' Runs before dispatch so every path gets the contrast check.
        Form4.checkContrast()

        If LCase(Command()) = "/preview" Then
            createPreview()
            Exit Sub
        End If

        If LCase(Command()) = "/test" Then
            testArchive()
            Exit Sub
        End If


        If LCase(Command()) = "/unzip" Then
            If lang.Text = "1" Then
                Form2.Text = "Extracting"
                Form2.Button2.Text = "Cancel"
                Form2.Label1.Text = "Extracting is being prepared..."
            End If

            ' A source that does not end in ".zip" keeps Form2 open but invisible.
            If LCase(Microsoft.VisualBasic.Strings.Right(GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", ""), 4)) <> ".zip" Then
                Form2.Opacity = 0
            End If

            Form2.Timer1.Enabled = True
            Form2.Timer3.Enabled = True
            Form2.ShowDialog()
            Application.Exit()
            Exit Sub
        End If

        If lang.Text = "1" Then
            Me.Text = "Pack in ZIP Archive"
            Label1.Text = "Finishing the process..."
            Button2.Text = "Cancel"
        End If

        ' Only the /zip path reaches this point and shows this form.
        Me.Opacity = 1

        If Form4.isOn.Text = "1" Then
            Me.BackColor = Form4.BackColor
        End If

        ' Packing happens in Timer1_Tick, so the form can be drawn before the blocking work
        ' starts.
        Timer1.Enabled = True
        Timer3.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' Disabled first so the tick runs only once.
        Timer1.Enabled = False
        Dim OC_Dir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        startExtSignals()

        If abbruch = 1 Then
            'Abbruch
            If lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If

            ' Clears attributes before deleting the staging folder, then recreates it empty for
            ' later use.
            If My.Computer.FileSystem.DirectoryExists(OC_Dir + "ZIP\") Then
                unsetAttr()
                My.Computer.FileSystem.DeleteDirectory(OC_Dir + "ZIP\", FileIO.DeleteDirectoryOption.DeleteAllContents)
                MkDir(OC_Dir + "ZIP\")
            End If
            Application.Exit()
            End
        End If


        Dim src As String = OC_Dir + "ZIP\"
        If Not My.Computer.FileSystem.DirectoryExists(src) Then
            ' Removes the target path so a later run cannot reuse it.
            DeleteSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad")
            If lang.Text = "1" Then
                MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Ein Fehler trat auf.", MsgBoxStyle.Critical, Me.Text)
            End If
            Application.Exit()
            End
        End If

        Dim dst As String = GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", "")
        ' Read, then deleted at once, so each stored target is used by one run only.
        DeleteSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad")
        If dst = "" Then
            If My.Computer.FileSystem.DirectoryExists(OC_Dir + "ZIP\") Then
                unsetAttr()
                My.Computer.FileSystem.DeleteDirectory(OC_Dir + "ZIP\", FileIO.DeleteDirectoryOption.DeleteAllContents)
                MkDir(OC_Dir + "ZIP\")
            End If
            If lang.Text = "1" Then
                MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Ein Fehler trat auf.", MsgBoxStyle.Critical, Me.Text)
            End If
            Application.Exit()
            End
        End If

        ' CreateFromDirectory fails when the target exists, so an old file is made writable and
        ' removed.
        If My.Computer.FileSystem.FileExists(dst) Then
            System.IO.File.SetAttributes(dst, FileAttribute.Normal)
            My.Computer.FileSystem.DeleteFile(dst)
        End If

        Dim errz = 0

        Err.Clear()
        ' Each line reads the level again; the default 2 gives Optimal, 1 Fastest, 0
        ' NoCompression. False leaves out the folder's own name as a root entry.
        If GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 0 Then ZipFile.CreateFromDirectory(src, dst, CompressionLevel.NoCompression, False)
        If GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 1 Then ZipFile.CreateFromDirectory(src, dst, CompressionLevel.Fastest, False)
        If GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Compr_Level", 2) = 2 Then ZipFile.CreateFromDirectory(src, dst, CompressionLevel.Optimal, False)
        If Err.Number > 0 Then
            errz = 1
            ' On errors 57 or 61 the file at dst is deleted; other errors leave it there.
            If Err.Number = 57 Or Err.Number = 61 Then
                My.Computer.FileSystem.DeleteFile(dst)
            End If
        End If

        ' The staging folder is emptied whether packing worked or not.
        If My.Computer.FileSystem.DirectoryExists(OC_Dir + "ZIP\") Then
            unsetAttr()
            My.Computer.FileSystem.DeleteDirectory(OC_Dir + "ZIP\", FileIO.DeleteDirectoryOption.DeleteAllContents)
            MkDir(OC_Dir + "ZIP\")
        End If

        If errz = 1 Then
            ' 0 marks failure, 1 success, for the external signal.
            extSignalAuswertung(0)
            If lang.Text = "1" Then
                MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Ein Fehler trat auf.", MsgBoxStyle.Critical, Me.Text)
            End If
        Else
            extSignalAuswertung(1)
        End If

        Application.Exit()
        End

    End Sub

    Public Sub unsetAttr()
        On Error Resume Next
        'Die Anwendung kann oftmals nicht geschlossen werden, wenn der Prozess "blockiert"
        noCloseNow = 1

        If lang.Text = "1" Then
            Label1.Text = "Cleaning up..."
        Else
            Label1.Text = "Aufräumen..."
        End If
        ' Repaints the label, but also handles queued events such as a close request, which
        ' noCloseNow then blocks.
        Application.DoEvents()

        Dim fileNames, dirNames As String
        ' Makes every file below the staging folder Normal, so read-only or hidden files do not
        ' stop DeleteDirectory.
        Dim files As String() = Directory.GetFiles(FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\ZIP\", "*",
            System.IO.SearchOption.AllDirectories)

        For Each fileNames In files
            System.IO.File.SetAttributes(fileNames, FileAttribute.Normal)
        Next fileNames

        ' Does the same for every subfolder, at every depth.
        Dim Folders As String() = Directory.GetDirectories(FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\ZIP\", "*",
            System.IO.SearchOption.AllDirectories)

        For Each dirNames In Folders
            SetAttr(dirNames, FileAttribute.Normal)
        Next dirNames

        noCloseNow = 0
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Another process sets Quit_all to 1 to end this one; the default 0 keeps it running.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            End
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Takes effect only if Timer1_Tick has not started yet.
        abbruch = 1
    End Sub


End Class
