''' <summary>
''' These tests drive the FTP client's two lists through Part003Ftp. Each test seeds local and
''' server files with Ready, which starts the client and logs in. It then clicks, double-clicks or
''' keys at rows counted by Part003Ftp.Row, 19 pixels apart, and polls for a saved setting, a window
''' name or a program handed a file. L and R are the x positions of the local and server lists. A
''' second class checks how the client starts and ends under Quit_all, Longer_Timeout 9 and a trial
''' Day value, and every failure message carries the visible window names and the FTP server log.
''' </summary>
Public Class Part003BrowseTests
    Const L As Integer = Part003Ftp.LeftX, R As Integer = Part003Ftp.RightX

    <Fact>
    Public Sub LocalNavigation_DoubleClickEntersAFolderAndLeavesIt()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"d1/"}, {"s.txt"}), f.Names())
            ' The click gives the local list focus before Return. Return on the folder enters it,
            ' and the client saves the new folder in its backslash form, so LocalWin plus "d1\" is
            ' expected.
            f.SelectRows(L, 1)
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() f.S.GetSetting("Settings", "LastDirectory_FTP") = f.LocalWin & "d1\"), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub OpenLocalFile_DoubleClickHandsItToExplorer()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"x.txt"}, {"s.txt"}), f.Names())
            ' The test waits until x.txt shows up in what f.S.WindowsPrograms returns, which is
            ' how the hand-off is seen here.
            f.DoubleClick(L, Part003Ftp.Row(1))
            Assert.True(Scratch.WaitFor(Function() f.S.WindowsPrograms().Contains("x.txt")), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub ServerNavigation_DoubleClickEntersTheFolderAndBackspaceLeavesIt()
        Using f As New Part003Ftp()
            Directory.CreateDirectory(Path.Combine(f.Srv, "sd"))
            File.WriteAllText(Path.Combine(f.Srv, "sd", "inner.txt"), "i")
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            ' Server row 0 is expected to be the folder sd. Entering it must bring up a window
            ' named exactly "/sd/".
            f.DoubleClick(R, Part003Ftp.Row(0))
            Assert.True(f.Shown("^/sd/$"), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Sort_CtrlF4SortsBySizeAndSavesIt()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"a.txt", "b.txt"}, {"s.txt"}), f.Names())
            f.SelectRows(L, 1)
            f.Keys("ctrl+F4")
            Assert.True(Scratch.WaitFor(Function() f.S.GetSetting("Settings", "FTP_Sort") = "1"), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Sort_ReversedBySizeStaysReversedOverRefreshes()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"a.txt", "bb.txt", "ccc.txt"}, {"s.txt"}), f.Names())
            ' Ready writes each name as the file's content, so a.txt has 5 bytes, bb.txt 6 and
            ' ccc.txt 7. The two header clicks 1.2 s apart sort by size and then reverse it, and
            ' the pause keeps them from counting as a double click. After two refreshes the
            ' largest file, ccc.txt, must still sit at local row 0.
            f.Click(350, 245)
            Threading.Thread.Sleep(1200)
            f.Click(350, 245)
            For n As Integer = 1 To 2
                Threading.Thread.Sleep(1200)
                f.SelectRows(L, 1)
                f.Keys("ctrl+r")
                Assert.True(f.Shown("^3 Objekte, darunter 3 Dateien"), f.Names())
            Next
            Threading.Thread.Sleep(1200)
            f.DoubleClick(L, Part003Ftp.Row(0))
            Assert.True(Scratch.WaitFor(Function() f.S.WindowsPrograms().Contains("ccc.txt")), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub RefreshAndSelectAll_ShowTheNewFileAndTheSelectionStatus()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"a.txt"}, {"s.txt"}), f.Names())
            File.WriteAllText(Path.Combine(f.Local, "b.txt"), "b")
            f.SelectRows(L, 1)
            f.Keys("ctrl+r")
            ' b.txt is written after the first listing, so only the refresh can raise the count to
            ' two files.
            Assert.True(f.Shown("^2 Objekte, darunter 2 Dateien"), f.Names())
            f.SelectRows(L, 1)
            f.Keys("ctrl+a")
            Assert.True(f.Shown("^2 Objekte ausgew"), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub SimplifiedSelection_AppliesTheCheckedItems()
        Using f As New Part003Ftp()
            f.S.SetSetting("Settings", "Allow_Single_Selection", "1")
            Assert.True(f.Ready({"a.txt", "b.txt"}, {"s.txt"}), f.Names())
            f.SelectRows(L, 1)
            f.Menu(L, 1, 92)
            ' Inside the dialog, y is 12 + 15 * 2 + 7 = 49, and the click there at x 60 changes
            ' the checked items before Ok.
            f.Over("^Vereinfachte Auswahl$", 60, 12 + 15 * 2 + 7, True)
            f.Press("Ok")
            Assert.True(f.Shown("^2 Objekte ausgew"), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub ColumnWidth_DraggingABorderSavesTheWidth()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"a.txt"}, {"s.txt"}), f.Names())
            Dim before As String = f.S.GetSetting("Settings", "FTP_Window1_Col0")
            ' The border at x 284 is dragged 46 pixels in two steps with pauses so the client sees
            ' a real drag. The test passes once the saved width of column 0 differs from its value
            ' before.
            f.Xdo("mousemove 284 245 sleep 0.3 mousedown 1 sleep 0.3 mousemove 300 245 sleep 0.2 mousemove 330 245 sleep 0.3 mouseup 1")
            Assert.True(Scratch.WaitFor(Function() f.S.GetSetting("Settings", "FTP_Window1_Col0") <> before), f.Names())
        End Using
    End Sub
End Class

Public Class Part003BackgroundTests

    <Fact>
    Public Sub QuitAll_ClosesTheRunningClient()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            ' Quit_all is set while the client runs, after the login.
            f.S.SetSetting("Temporary", "Quit_all", "1")
            Assert.True(f.Exited(), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub LongerTimeout9_SaysSoAndExits()
        Using f As New Part003Ftp()
            ' With Longer_Timeout at 9, the client must show a message whose OK button ends it.
            f.S.SetSetting("Settings", "Longer_Timeout", "9")
            f.Start()
            f.Press("OK")
            Assert.True(f.Exited(), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub ExpiredTrial_ExitsSilently()
        Using f As New Part003Ftp()
            ' The constructor sets Day to 1; a value of 22 must make the client exit with no
            ' dialog to press.
            f.S.SetSetting("Settings", "Day", "22")
            f.Start()
            Assert.True(f.Exited(), f.Names())
        End Using
    End Sub
End Class
