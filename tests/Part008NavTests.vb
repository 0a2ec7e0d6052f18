' Navigation and extension jobs of the main program (008.10, 008.13, 008.14, 008.62, 008.63, 008.121), driven like a user
' on a private display through the store edition's start of Part008MainTests (scratch copy of bin/ with is_ws).
' The drive jobs run in a private mount namespace with a small ext2 image mounted at /e, which Mono lists as a
' second drive "/e" (label "/e [/e]"); its root holds lost+found, Ordner\Tief and w1-w3.txt.
Public Class Part008NavTests

    ' The status line of a pane that lists the root of /e.
    Private Const RootOfE As String = "^5 Objekte, darunter 2 Ordner und 3 Dateien"

    ' How many visible windows (panes' status lines) match the pattern.
    Private Shared Function Count(s As Scratch, pattern As String) As Integer
        Return s.Xdo("search --onlyvisible --name """ & pattern & """").Split({CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries).Length
    End Function

    ' Starts the store edition in its own mount namespace with the image mounted at /e; the panes show the given
    ' folders. The mount ends with the program (Scratch.Dispose), the image with the scratch HOME.
    Private Shared Function StartOnDrive(s As Scratch, links As String, rechts As String) As Process
        Dim bin As String = Part008MainTests.CopyBin(s)
        Dim inhalt As String = Path.Combine(s.Home, "e")
        Directory.CreateDirectory(Path.Combine(inhalt, "Ordner", "Tief"))
        For Each n In {"w1.txt", "w2.txt", "w3.txt"}
            File.WriteAllText(Path.Combine(inhalt, n), "")
        Next
        s.SetSetting("Settings", "Feedback_Reminder", "0")
        s.SetSetting("Settings", "Path_Left", links)
        s.SetSetting("Settings", "Path_Right", rechts)
        Dim p As Process = s.Start(Path.Combine(bin, "OCx64-x86.exe"), "", "", s.Drive(inhalt))
        Assert.NotNull(s.WaitWindow("^Operation Center \[64-Bit-Modus\]$", 60000))
        Threading.Thread.Sleep(3000)
        Return p
    End Function

    ' 008.14 Drive labels: "/e [/e]" (nav1B, nav2B) lists the root of /e in its pane; nav1A ("/ [/]") takes the
    ' label's first two characters, "/ ", as the drive and says that "/ \" is not found.
    <Fact>
    Public Sub DriveLabels_ListTheRootOfTheDrive()
        Using s As New Scratch(True)
            Directory.CreateDirectory(Part008MainTests.A(s))
            Directory.CreateDirectory(Part008MainTests.B(s))
            StartOnDrive(s, Part008MainTests.A(s) & "\", Part008MainTests.B(s) & "\")
            Part008MainTests.Click(s, 70, 132)
            Assert.NotNull(s.WaitWindow(RootOfE, 15000))
            Part008MainTests.Click(s, 609, 132)
            Assert.True(Scratch.WaitFor(Function() Count(s, RootOfE) = 2, 15000))
            Part008MainTests.Click(s, 35, 132)
            Assert.True(s.Shown("Der Pfad ""/ \"" wurde nicht gefunden.", 15000))
        End Using
    End Sub

    ' 008.13 Root: from /e/Ordner/Tief, "Wechseln zu > Stammordner" (pane 1) and the run box "\" (pane 2) list /e.
    <Fact>
    Public Sub Root_FromAFolderOnTheDriveListsItsRoot()
        Using s As New Scratch(True)
            StartOnDrive(s, "/e/Ordner/Tief\", "/e/Ordner/Tief\")
            Assert.Equal(0, Count(s, RootOfE))
            Part008MainTests.Click(s, Part008MainTests.RowX, 200)
            Part008MainTests.Click(s, 531, 53)
            Part008MainTests.Click(s, 564, 102)
            Assert.NotNull(s.WaitWindow(RootOfE, 15000))
            Part008MainTests.Click(s, Part008MainTests.Pane2X, 200)
            Part008MainTests.Keys(s, "ctrl+o", "backslash", "Return")
            Assert.True(Scratch.WaitFor(Function() Count(s, RootOfE) = 2, 15000))
        End Using
    End Sub

    ' 008.121 Webcam (Fotos, in the trial): with Internet features off it says so; with the world map that the data
    ' file (008.10) left this month, Form34 opens without fetching anything.
    <Fact>
    Public Sub Webcam_ShowsTheWorldMapOfThisMonth()
        Using s As New Scratch(True)
            File.WriteAllBytes(Path.Combine(s.User, "Worldmap"), Gif)
            s.SetSetting("Temporary", "Update_Worldmap", Now.Month.ToString())
            Part008MainTests.StartOC(s, True)
            s.SetSetting("Settings", "Longer_Timeout", "9")
            Part008MainTests.Click(s, 336, 53)
            Part008MainTests.Click(s, 427, 102)
            Assert.True(s.Shown("Der programminterne Internet-Zugriff ist zurzeit deaktiviert", 15000))
            Part008MainTests.Keys(s, "Return")
            s.SetSetting("Settings", "Longer_Timeout", "0")
            Part008MainTests.Click(s, 336, 53)
            Part008MainTests.Click(s, 427, 102)
            Assert.NotNull(s.WaitWindow("^Webcam betrachten$", 15000))
            Assert.False(File.Exists(Path.Combine(s.User, "~OCx64-x86.data")))
            Assert.Equal(Now.Month.ToString(), s.GetSetting("Temporary", "Update_Worldmap"))
        End Using
    End Sub

    ' A 1x1 GIF, the world map.
    Private Shared ReadOnly Gif As Byte() = Convert.FromBase64String("R0lGODlhAQABAIAAAAAAAP///yH5BAEAAAAALAAAAAABAAEAAAIBRAA7")

    ' Serves HOME/www with the world map as worldmap_v17.gif and points Settings\Data_File_URL at its OC64_data_file.
    Private Shared Function DataServer(s As Scratch) As String
        Directory.CreateDirectory(Path.Combine(s.Home, "www"))
        File.WriteAllBytes(Path.Combine(s.Home, "www", "worldmap_v17.gif"), Gif)
        Dim web As String = s.Web(Path.Combine(s.Home, "www"))
        s.SetSetting("Settings", "Data_File_URL", web & "OC64_data_file")
        Return web
    End Function

    ' The data file as getDataFile reads it: header, update line, #s.. flags, date, two unused lines, INFO:, the world
    ' map's address, lines up to the third "#", packer0 and packer1.
    Private Shared Sub DataFile(s As Scratch, web As String, kopf As String, update As String)
        File.WriteAllText(Path.Combine(s.Home, "www", "OC64_data_file"), String.Join(vbCrLf, kopf, update, "#s01 #s03", "Stand 14.12.2026", "-", "-", "INFO:Neuigkeit|News", web & "worldmap_v12.gif", "#", "#", "#", "packer-a", "packer-b") & vbCrLf)
    End Sub

    ' 008.10 + 008.121 Webcam without a world map (in the trial): the data file comes from Settings\Data_File_URL.
    ' One whose first line is wrong gives the error; the right one stores s01/s03 (s02 and s04 go), Curr_Info and
    ' packer0/1, and the world map from the address on its 8th line (v12 asked for as v17), and Form34 opens.
    <Fact>
    Public Sub Webcam_FetchesTheDataFileAndTheWorldMap()
        Using s As New Scratch(True)
            Dim web As String = DataServer(s)
            DataFile(s, web, "#Operation Center x64 Platform - Daten", "-")
            s.SetSetting("Temporary", "s02", "1")
            Part008MainTests.StartOC(s, True)
            Part008MainTests.Click(s, 336, 53)
            Part008MainTests.Click(s, 427, 102)
            Assert.True(s.Shown("Fehler beim Abruf von Daten.", 30000))
            Part008MainTests.Keys(s, "Return")
            Assert.False(File.Exists(Path.Combine(s.User, "Worldmap")))
            DataFile(s, web, "#Operation Center x64 Platform - Data File", "-")
            Part008MainTests.Click(s, 336, 53)
            Part008MainTests.Click(s, 427, 102)
            Assert.NotNull(s.WaitWindow("^Webcam betrachten$", 30000))
            Assert.Equal(Gif, File.ReadAllBytes(Path.Combine(s.User, "Worldmap")))
            Assert.Equal(Now.Month.ToString(), s.GetSetting("Temporary", "Update_Worldmap"))
            Assert.Equal({"1", Nothing, "1", Nothing}, {"s01", "s02", "s03", "s04"}.Select(Function(k) s.GetSetting("Temporary", k)))
            Assert.Equal("Neuigkeit|News", s.GetSetting("Temporary", "Curr_Info"))
            Assert.Equal({"packer-a", "packer-b"}, {"packer0", "packer1"}.Select(Function(k) s.GetSetting("Temporary", k)))
            Assert.False(File.Exists(Path.Combine(s.User, "~OCx64-x86.data")))
        End Using
    End Sub

    ' 008.10 A data file that names an urgent update for every version: Urgent_v<Version> is set and the program
    ' restarts through 009 (/restart) before it stores the rest or fetches the world map.
    <Fact>
    Public Sub Webcam_UrgentUpdateInTheDataFileRestarts()
        Using s As New Scratch(True)
            DataFile(s, DataServer(s), "#Operation Center x64 Platform - Data File", "URGENT_ALL")
            Dim p As Process = Part008MainTests.StartOC(s, True)
            Part008MainTests.Click(s, 336, 53)
            Part008MainTests.Click(s, 427, 102)
            Assert.True(s.Shown("OCx64-x86-Ext.exe"" /restart", 30000))
            Assert.True(p.WaitForExit(30000))
            Assert.Equal("1", s.GetSetting("Settings", "Urgent_v" & s.GetSetting("Boot", "Version")))
            Assert.Null(s.GetSetting("Temporary", "Curr_Info"))
            Assert.False(File.Exists(Path.Combine(s.User, "Worldmap")))
        End Using
    End Sub

    ' 008.62 Apps bar (Left_Bar 1): the list as the Start Menu search leaves it in User\~apps.tmp, filtered by the
    ' search box; double-click opens the app, CMS7 copies it to the desktop and keeps it as a bookmark.
    <Fact>
    Public Sub AppsBar_OpenCopyToDesktopAndBookmark()
        Using s As New Scratch(True)
            Dim app As String = Path.Combine(s.Home, "Rechner.lnk")
            File.WriteAllText(app, "lnk")
            Directory.CreateDirectory(Path.Combine(s.Home, "Desktop"))
            s.SetSetting("Settings", "Left_Bar", "1")
            Part008MainTests.StartOC(s)
            File.WriteAllText(Path.Combine(s.User, "~apps.tmp"), app & vbCrLf)
            Part008MainTests.Click(s, 110, 580)
            s.Xdo("type Rech")
            Threading.Thread.Sleep(2000)
            Assert.True(Scratch.WaitFor(Function()
                                            s.Xdo("mousemove 50 608 click --repeat 2 --delay 80 1")
                                            Return s.WindowsPrograms().Contains("explorer " & app)
                                        End Function, 20000))
            s.Xdo("mousemove 50 608 click 3")
            Threading.Thread.Sleep(1000)
            Part008MainTests.Click(s, 150, 654)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(s.Home, "Desktop", "Rechner.lnk")), 10000))
            s.Xdo("mousemove 50 608 click 3")
            Threading.Thread.Sleep(1000)
            Part008MainTests.Click(s, 150, 677)
            Dim bm As String = Path.Combine(s.User, "Rechner.Bookmark")
            Assert.True(Scratch.WaitFor(Function() File.Exists(bm), 10000))
            Assert.Equal(app, File.ReadAllLines(bm)(0))
        End Using
    End Sub

    ' 008.63 Plug-ins: Probe.ocpl (Datei and context menu) gets both selected files in Plug-Ins\Temp\Probe.tmp and
    ' is started (it copies that file); Kaputt.ocpl (Extras) names a missing program and is refused.
    <Fact>
    Public Sub PlugIns_HandTheSelectionOverAndRefuseAMissingOne()
        Using s As New Scratch(True)
            Dim pl As String = Path.Combine(s.Home, "Operation Center x64 Platform", "Plug-Ins")
            Directory.CreateDirectory(pl)
            Dim sh As String = Path.Combine(s.Home, "plugin.sh")
            File.WriteAllText(sh, "#!/bin/sh" & vbLf & "cp ""$HOME/Operation Center x64 Platform/Plug-Ins/Temp/Probe.tmp"" ""$HOME/seen.txt""" & vbLf)
            Process.Start("chmod", "+x " & sh).WaitForExit()
            File.WriteAllText(Path.Combine(pl, "Probe.ocpl"), String.Join(vbCrLf, "#Operation Center Plug-In/Platform x64", "1", "Probe-Plugin", sh, "Menue_File=True", "Menue_Context = True", "x") & vbCrLf)
            File.WriteAllText(Path.Combine(pl, "Kaputt.ocpl"), String.Join(vbCrLf, "#Operation Center Plug-In/Platform x64", "1", "Kaputt-Plugin", sh & ".fehlt", "Menue_Extras=True", "x", "x") & vbCrLf)
            Part008MainTests.StartOC(s)
            Part008MainTests.Click(s, Part008MainTests.RowX, Part008MainTests.Row2)
            s.Xdo("keydown ctrl mousemove " & Part008MainTests.RowX & " " & Part008MainTests.Row3 & " click 1 keyup ctrl")
            Part008MainTests.Click(s, 46, 53)
            Part008MainTests.Click(s, 102, 382)
            Dim seen As String = Path.Combine(s.Home, "seen.txt")
            Assert.True(Scratch.WaitFor(Function() File.Exists(seen), 15000))
            Assert.Equal({"#Operation Center Plug-In/Platform x64 -- Information Transfer File", Part008MainTests.A(s) & "\", "text1.txt", "text2.txt", "#End_of_File"}, File.ReadAllLines(seen))
            Part008MainTests.Click(s, 185, 53)
            Part008MainTests.Click(s, 240, 369)
            Assert.True(s.Shown("Das Plug-In konnte nicht aufgerufen werden.", 15000))
        End Using
    End Sub

End Class
