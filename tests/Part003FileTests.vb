''' <summary>
''' These tests cover the FTP client's file jobs through Part003Ftp. They copy each way and delete,
''' rename and make folders on both lists, then view, edit, handle archives and open with other
''' programs on the local list. Each test seeds files with Ready and selects rows. It then sends a
''' key, or opens a row's context menu and clicks the item a given number of pixels below. Success
''' is judged by polling the local or server folder, a window name, or the command line of a program
''' the client started. Offsets such as 13, 37, 60, 83, 92, 106 and 169 pick menu items by height,
''' so they follow the menu layout.
''' </summary>
Public Class Part003FileTests
    Const L As Integer = Part003Ftp.LeftX, R As Integer = Part003Ftp.RightX

    <Fact>
    Public Sub Upload_F5CopiesTheSelectedLocalFilesToTheServer()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"l1.txt", "l2.txt"}, {"s.txt"}), f.Names())
            ' Local rows 1 and 2 are expected to hold l1.txt and l2.txt, and F5 sends both to the
            ' server folder.
            f.SelectRows(L, 1, 2)
            f.Keys("F5")
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(f.Srv, "l1.txt")) AndAlso File.Exists(Path.Combine(f.Srv, "l2.txt"))), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Download_ContextCopyOnTheServerListFetchesTheSelectedFiles()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({}, {"s1.txt", "s2.txt"}), f.Names())
            f.SelectRows(R, 0, 1)
            ' The copy item lies 13 pixels below server row 1, and both files must arrive in the
            ' local folder.
            f.Menu(R, 1, 13)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(f.Local, "s1.txt")) AndAlso File.Exists(Path.Combine(f.Local, "s2.txt"))), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Delete_OnBothSidesAfterYes()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"l1.txt", "l2.txt", "l3.txt"}, {"s1.txt", "s2.txt", "s3.txt"}), f.Names())
            f.SelectRows(L, 1, 2)
            f.Keys("Delete")
            f.Press("Yes")
            ' Two of the three local files are selected, so exactly one file must remain. The
            ' server side repeats this through the menu item 37 below, and s3.txt, the unselected
            ' one, must survive.
            Assert.True(Scratch.WaitFor(Function() Directory.GetFiles(f.Local).Length = 1), f.Names())
            f.SelectRows(R, 0, 1)
            f.Menu(R, 1, 37)
            f.Press("Yes")
            Assert.True(Scratch.WaitFor(Function() Directory.GetFiles(f.Srv).Length = 1), f.Names())
            Assert.True(File.Exists(Path.Combine(f.Srv, "s3.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub Rename_OnBothSides()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"l1.txt"}, {"s1.txt"}), f.Names())
            f.SelectRows(L, 1)
            ' The pause parts the click from F2. Ctrl+a then selects the old name in the edit box,
            ' so the typed text replaces it.
            Threading.Thread.Sleep(1500)
            f.Keys("F2")
            f.Keys("ctrl+a")
            f.Type("neu.txt")
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(f.Local, "neu.txt"))), f.Names())
            f.SelectRows(R, 0)
            ' On the server, renaming is the menu item 60 pixels below row 0 instead of F2.
            f.Menu(R, 0, 60)
            f.Keys("ctrl+a")
            f.Type("srv.txt")
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(f.Srv, "srv.txt"))), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub NewFolder_OnBothSides()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"l1.txt"}, {"s1.txt"}), f.Names())
            f.SelectRows(L, 1)
            f.Keys("F7")
            ' The name box is clicked at 200,35 inside the "Neuer Ordner" window before the name
            ' is typed.
            f.Over("^Neuer Ordner$", 200, 35, True)
            f.Type("nl")
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(f.Local, "nl"))), f.Names())
            f.SelectRows(R, 0)
            f.Menu(R, 0, 92)
            ' On the server side, the item 92 below row 0 opens a submenu, and its entry lies 250
            ' right and 95 below the row.
            f.Click(R + 250, Part003Ftp.Row(0) + 95)
            f.Over("^Neuer Ordner$", 200, 35, True)
            f.Type("ns")
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(f.Srv, "ns"))), f.Names())
        End Using
    End Sub

End Class

Public Class Part003ViewTests
    Const L As Integer = Part003Ftp.LeftX

    <Fact>
    Public Sub View_F3OpensTextInTheEditorAndImagesInTheViewer()
        Using f As New Part003Ftp()
            ' A 1x1 24-bit BMP.
            File.WriteAllBytes(Path.Combine(f.Local, "b.bmp"), Convert.FromBase64String("Qk06AAAAAAAAADYAAAAoAAAAAQAAAAEAAAABABgAAAAAAAQAAAAAAAAAAAAAAAAAAAAAAAAAAAD/AA=="))
            Assert.True(f.Ready({"a.txt"}, {"s.txt"}), f.Names())
            f.SelectRows(L, 1)
            f.Keys("F3")
            ' A text file must reach OCEdit.exe with "/v" right after its path.
            Assert.True(Scratch.WaitFor(Function() f.Started("OCEdit.exe").Contains("a.txt/v")), f.Names())
            ' Started returns "pid cmdline", so the first word is the pid; that editor is ended
            ' before the image is tried.
            Process.GetProcessById(CInt(f.Started("OCEdit.exe").Split(" "c)(0))).Kill()
            Threading.Thread.Sleep(1000)
            f.SelectRows(L, 2)
            f.Keys("F3")
            ' An image must open a window titled "b.bmp - Betrachten" instead of the editor.
            Assert.True(Scratch.WaitFor(Function() f.Xdo("search --name ""b.bmp - Betrachten""") <> ""), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Edit_F4StartsTheEditorWithTheFile()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"a.txt"}, {"s.txt"}), f.Names())
            f.SelectRows(L, 1)
            f.Keys("F4")
            Assert.True(Scratch.WaitFor(Function() f.Started("OCEdit.exe").Contains("a.txt")), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub NewFileInEditor_StartsTheEditor()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"a.txt"}, {"s.txt"}), f.Names())
            f.Click(L, Part003Ftp.Row(1))
            f.Menu(L, 1, 169)
            ' Item 169 opens the "new" submenu, and its entry for a new text file sits 447 right
            ' and 196 below the row.
            f.Click(L + 447, Part003Ftp.Row(1) + 196)
            Assert.True(Scratch.WaitFor(Function() f.Started("OCEdit.exe") <> ""), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub NewZip_CopiesTheEmptyArchiveTwice()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"a.txt"}, {"s.txt"}), f.Names())
            f.Click(L, Part003Ftp.Row(1))
            f.Menu(L, 1, 169)
            f.Click(L + 425, Part003Ftp.Row(1) + 219)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(f.Local, "Neues ZIP-Archiv.zip"))), f.Names())
            ' An empty ZIP archive is just its 22-byte end-of-central-directory record, so this
            ' length shows that nothing else was written.
            Assert.Equal(22, New FileInfo(Path.Combine(f.Local, "Neues ZIP-Archiv.zip")).Length)
        End Using
    End Sub

    <Fact>
    Public Sub ExtractZip_AsksTheTargetAndHandsTheArchiveToOCCmpr()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"a.zip"}, {"s.txt"}), f.Names())
            f.Click(L, Part003Ftp.Row(1))
            f.Menu(L, 1, 83)
            f.Press("OK")
            ' An overwrite question may or may not come up; it is answered No when it shows within
            ' 5 s.
            If f.Shown("^No$", 5000) Then f.Press("No")
            Assert.True(Scratch.WaitFor(Function() f.Started("OCCmpr.exe").Contains("/unzip")), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub TestZip_HandsTheArchiveToOCCmpr()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"a.zip"}, {"s.txt"}), f.Names())
            f.Click(L, Part003Ftp.Row(1))
            f.Menu(L, 1, 106)
            Assert.True(Scratch.WaitFor(Function() f.Started("OCCmpr.exe").Contains("/test")), f.Names())
        End Using
    End Sub

End Class

Public Class Part003OpenTests
    Const L As Integer = Part003Ftp.LeftX

    <Fact>
    Public Sub OpenWith_CallsTheWindowsDialog()
        Using f As New Part003Ftp()
            Assert.True(f.Ready({"a.txt"}, {"s.txt"}), f.Names())
            f.Click(L, Part003Ftp.Row(1))
            f.Menu(L, 1, 37)
            Assert.True(Scratch.WaitFor(Function() f.S.WindowsPrograms().Contains("OpenAs_RunDLL")), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub OpenWithParameters_RunsTheProgramWithTheTypedParameters()
        Using f As New Part003Ftp()
            Dim prog As String = Path.Combine(f.Local, "p.exe")
            ' p.exe is a shell script that writes its arguments to the file args in the local
            ' folder, and chmod makes it runnable. Ready gets no local files because p.exe is
            ' already there, so it is expected at row 1.
            File.WriteAllText(prog, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & f.Local & "/args""" & vbLf)
            Process.Start("chmod", "+x """ & prog & """").WaitForExit()
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            f.Click(L, Part003Ftp.Row(1))
            f.Menu(L, 1, 60)
            f.Over("und Parameter", 200, 35, True)
            f.Type("eins zwei")
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(f.Local, "args"))), f.Names())
            ' The typed "eins zwei" must arrive as arguments. echo joins them with one space, and
            ' Trim drops its line end.
            Assert.Equal("eins zwei", File.ReadAllText(Path.Combine(f.Local, "args")).Trim())
        End Using
    End Sub
End Class
