' Handles two Form1 events: resizing and shutdown. Resizing is passed to resizing(1), but only
' once startup has finished. Ende does the shutdown work. It clears and deletes the work-directory
' temp files, removes older md5 verification files and a stale search index, and saves the window
' placement. Depending on stored settings it may open a web page in the browser, and it then
' pauses briefly and exits the application.
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next

        ' Resize also fires while the form is still being built, so layout is skipped until
        ' startUpFullyCompleted is nonzero.
        If startUpFullyCompleted = 0 Then Exit Sub

        resizing(1)

    End Sub

    Sub Ende()
        ' Every step below relies on this line: if a file is missing or locked, its SetAttributes
        ' or DeleteFile error is skipped and the next file is still handled.
        On Error Resume Next

        Dim dirresult As String
        Dim pffile As String = SpecialDirectories.AllUsersApplicationData & "\"
        Dim Result As String
        Dim counter As Single

        ' Attributes are reset to 0 first because DeleteFile throws on a read-only file. That
        ' throw would be skipped silently and the file would be left behind.
        IO.File.SetAttributes(Form2.WorkDir.Text & "~apps.tmp", 0)
        IO.File.SetAttributes(Form2.WorkDir.Text & "~webcam.tmp", 0)
        ' This one file lives in the all-users application data folder rather than WorkDir; pffile
        ' already ends with a backslash.
        IO.File.SetAttributes(pffile & "~exec_as_admin.tmp", 0)
        IO.File.SetAttributes(Form2.WorkDir.Text & "~runcmd.tmp", 0)
        IO.File.SetAttributes(Form2.WorkDir.Text & "~rundir.bat", 0)
        IO.File.SetAttributes(Form2.WorkDir.Text & "~runsettings.bat", 0)
        IO.File.SetAttributes(Form2.WorkDir.Text & "~zip_preview.tmp", 0)

        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~apps.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~webcam.tmp")
        My.Computer.FileSystem.DeleteFile(pffile & "~exec_as_admin.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~runcmd.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~rundir.bat")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~runsettings.bat")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~zip_preview.tmp")

        ' These two batch files are removed only when no process named cmd is running, because
        ' such a process could still be executing them.
        If Process.GetProcessesByName("cmd").Count = 0 Then
            IO.File.SetAttributes(Form2.WorkDir.Text & "~extract.bat", 0)
            IO.File.SetAttributes(Form2.WorkDir.Text & "~checkdrive.bat", 0)
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~extract.bat")
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~checkdrive.bat")
        End If

        ' The attribute mask makes Dir also match hidden, read-only and system files, and Dir()
        ' continues the listing until it returns "". A file whose last-write date is today or
        ' yesterday is kept. For example, on the 10th, files from the 10th and 9th stay and one
        ' from the 8th is deleted.
        dirresult = Dir(Form2.WorkDir.Text & "~md5_verify_*.tmp", vbReadOnly Or vbHidden Or vbSystem)
        Do Until dirresult = ""
            If Not (FileDateTime(Form2.WorkDir.Text & dirresult).ToShortDateString = Date.Today.ToShortDateString Or FileDateTime(Form2.WorkDir.Text & dirresult).ToShortDateString = Date.Today.AddDays(-1).ToShortDateString) Then
                IO.File.SetAttributes(Form2.WorkDir.Text & dirresult, 0)
                My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & dirresult)
            End If
            dirresult = Dir()
        Loop

        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~indexedsearch.tmp") Then
            ' The index is dropped when its stored date differs from today's DateString. The date
            ' setting is removed with it, so the next index starts with no date.
            If GetSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date", "") <> DateString Then
                DeleteSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date")
                My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~indexedsearch.tmp")
            End If
        End If

        ' Window placement is saved only when not in full screen. When maximized, only the flag is
        ' saved, so the earlier normal bounds are kept. A minimized window saves nothing.
        If GanzerBildschirmToolStripMenuItem.Checked Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0)
            If isMaximized = 1 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 1)
            Else
                If Me.WindowState = FormWindowState.Normal Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Me.Left)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Me.Top)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Me.Width)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Me.Height)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)
                End If
            End If
        End If

        ' Longer_Timeout = 9 skips both browser branches. The stored Boot value's default differs
        ' from the compared string, so a missing value falls through to the isRestarting branch.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
        ElseIf GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            ' SE_ShowOffer cycles 1,2,3,4,0, so the page opens in one of five sessions. For
            ' example, stored 3 becomes 4 and the page opens, while stored 4 becomes 5 and is
            ' reset to 0.
            If GetSetting("Operation Center x64 Platform", "Temporary", "s02", 0) = 1 And SE_NoticeThisSessionSet = 0 Then
                Result = GetSetting("Operation Center x64 Platform", "Temporary", "SE_ShowOffer", 0)
                Result = Result + 1
                If Result >= 5 Then Result = 0
                SaveSetting("Operation Center x64 Platform", "Temporary", "SE_ShowOffer", Result)
                SE_NoticeThisSessionSet = 1
                If Result = 4 And offerShown = 0 Then
                    Me.Cursor = Cursors.WaitCursor

                    Dim RanZahl As Long
                    Dim Nr As Object

                    Randomize((Now.Millisecond + Now.Second + Now.Day + Now.Hour))
                    ' Rnd is below 1, so RanZahl lies from 2,000,000,000 up to 2,999,999,999; Long
                    ' is needed because this exceeds Int32.
                    RanZahl = CSng(2000000000 + Fix(Rnd() * 1000000000))
                    ' Nr joins RanZahl's third digit, its last digit and "1", then adds 15. For
                    ' example, 2,345,678,912 gives "421", and 421 + 15 = 436.
                    Nr = Int(Strings.Right(Strings.Left(RanZahl.ToString, 3), 1) & Strings.Right(RanZahl.ToString, 1) & "1") + 15

                    ' A lang value of "1" picks the first page; any other value picks the second.
                    If Form2.lang.Text = "1" Then
                        Shell("explorer ""https://www.vendor.example/operationcenter/upgradeoffer.php?update=" & RanZahl.ToString & "&sec=" & Nr.ToString & """", vbNormalFocus, False, -1)
                    Else
                        Shell("explorer ""https://www.vendor.example/operationcenter/upgradeangebot.php?update=" & RanZahl.ToString & "&sec=" & Nr.ToString & """", vbNormalFocus, False, -1)
                    End If

                    Me.Cursor = Cursors.Arrow
                End If
            End If
        ElseIf isRestarting = 0 Then
            ' This branch runs at most once per day. The date is stored before the page opens, and
            ' openBuyPage = 1 chooses the page without the free parameter.
            If GetSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice", "") <> DateString Then
                If DateiinhaltToolStripMenuItem.Enabled = False Or openBuyPage = 1 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice", DateString)
                    If openBuyPage = 1 Then
                        If Form2.lang.Text = "1" Then
                            Shell("explorer ""https://www.vendor.example/operationcenter/buy.php""", vbNormalFocus, False, -1)
                        Else
                            Shell("explorer ""https://www.vendor.example/operationcenter/kaufen.php""", vbNormalFocus, False, -1)
                        End If
                    Else
                        If Form2.lang.Text = "1" Then
                            Shell("explorer ""https://www.vendor.example/operationcenter/buy.php?free=1""", vbNormalFocus, False, -1)
                        Else
                            Shell("explorer ""https://www.vendor.example/operationcenter/kaufen.php?free=1""", vbNormalFocus, False, -1)
                        End If
                    End If
                End If
            End If
        End If

        ' The counter takes the values 0.1, 0.15 and 0.2, so the sleeps are about 100, 150 and 200
        ' ms, roughly 450 ms before exit.
        For counter = 0.1 To 0.2 Step 0.05
            System.Threading.Thread.Sleep(1000 * counter)
        Next counter

        Application.Exit()

    End Sub

End Class
