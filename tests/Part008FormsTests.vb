' Jobs 008.200-008.255: the main program's dialogs, driven like a user on a private display.
' Every start is behind the licence check: a scratch copy of bin/ laid out as the store edition (is_ws) and a
' scratch HOME whose trial is on day 3 (the trial notice shows) or over and already noticed today (no notice,
' trial-only items disabled), with the welcome window already seen.
Public Class Part008FormsTests

    ' OCx64-x86.exe runs as a single instance: Mono's VB runtime keeps its pipe in TMPDIR, and a second copy of the
    ' same build hands over to the first and ends, so the tests that start it take turns through this lock file.
    Friend Shared Function Lock008() As FileStream
        Dim f As String = Path.Combine(Path.GetTempPath(), "ocx64-x86.lock")
        Dim fs As FileStream = Nothing
        Scratch.WaitFor(Function()
                            Try
                                fs = New FileStream(f, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.None)
                                Return True
                            Catch ex As IOException
                                Return False
                            End Try
                        End Function, 900000)
        Return fs
    End Function

    ' trace: methods that Mono also traces into s.Output; drive: the image of Scratch.Drive at /e, shown in pane 1,
    ' holding the scratch HOME's folder e where there is one.
    Friend Shared Function StartOC(s As Scratch, Optional trial As Boolean = False, Optional lastUse As String = Nothing, Optional welcome As Boolean = False, Optional trace As String = "", Optional drive As Boolean = False) As Process
        Dim b As String = Part008MainTests.CopyBin(s)
        s.SetSetting("Settings", "Welcome_Window", If(welcome, "0", "1"))
        Directory.CreateDirectory(Path.Combine(s.Home, "links"))
        Directory.CreateDirectory(Path.Combine(s.Home, "rechts"))
        s.SetSetting("Settings", "LastDirectory", If(drive, "/e/", Path.Combine(s.Home, "links")) & "\")
        s.SetSetting("Settings", "LastDirectory0", Path.Combine(s.Home, "rechts") & "\")
        If trial Then
            s.SetSetting("Settings", "Day", "3")
            s.SetSetting("Settings", "Last_Use", If(lastUse, DateString))
            s.SetSetting("Settings", "Main_Windows_no_Fading", "1")
        Else
            s.SetSetting("Settings", "Day", "22")
        End If
        Dim p As Process = s.Start(Path.Combine(b, "OCx64-x86.exe"), "", trace, If(drive, s.Drive(If(Directory.Exists(Path.Combine(s.Home, "e")), Path.Combine(s.Home, "e"), Nothing)), Nothing))
        If welcome Then Return p
        Assert.NotNull(s.WaitWindow("^Operation Center \[64-Bit-Modus\]$", 60000))
        Threading.Thread.Sleep(3000)
        Return p
    End Function

    ' Closes the trial notice with "Jetzt nicht" once its countdown allows it.
    Friend Shared Sub CloseTrialNotice(s As Scratch)
        Assert.NotNull(s.WaitWindow("^Unregistrierte Version$"))
        Threading.Thread.Sleep(6500)
        Click(s, 205, 275)
        Assert.True(Scratch.WaitFor(Function() s.Xdo("search --onlyvisible --name ""^Unregistrierte Version$""") = "", 10000))
    End Sub

    ' Ends, before the scratch HOME goes, the programs that the tried program started itself from the scratch copy
    ' (a restart, OCFix), which Scratch does not know.
    Friend Class Ender
        Implements IDisposable
        Private ReadOnly s As Scratch
        Public Sub New(s As Scratch)
            Me.s = s
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            For Each p As Process In Process.GetProcesses()
                Try
                    If File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(s.Home) Then p.Kill()
                Catch
                End Try
            Next
        End Sub
    End Class

    Friend Shared Sub Click(s As Scratch, x As Integer, y As Integer)
        s.Xdo("mousemove " & x & " " & y & " click 1")
        Threading.Thread.Sleep(800)
    End Sub

    ' Opens a main-menu item: the menu title at (x, 53), then the item at height y.
    Friend Shared Sub Menu(s As Scratch, x As Integer, y As Integer)
        Click(s, x, 53)
        Click(s, x + 40, y)
    End Sub

    Friend Shared Sub Keys(s As Scratch, ParamArray k() As String)
        For Each one As String In k
            s.Xdo("key " & one)
            Threading.Thread.Sleep(300)
        Next
    End Sub

    ' Clicks a point given in a dialog's designer coordinates: Mono scales the 6x13 designer font to 7x14.
    Friend Shared Sub ClickIn(s As Scratch, win As String, x As Integer, y As Integer)
        Dim g As String = s.Xdo("getwindowgeometry --shell " & win)
        Dim wx As Integer = CInt(g.Split({CChar(vbLf)}).First(Function(l) l.StartsWith("X=")).Substring(2))
        Dim wy As Integer = CInt(g.Split({CChar(vbLf)}).First(Function(l) l.StartsWith("Y=")).Substring(2))
        Click(s, wx + x * 7 \ 6, wy + y * 14 \ 13)
    End Sub

    ' Extras > Optionen, then the page whose name starts with the letter; returns the dialog's window.
    Friend Shared Function Options(s As Scratch, page As String) As String
        Menu(s, 185, 368)
        Dim w As String = s.WaitWindow("^Optionen$")
        Assert.NotNull(w)
        Keys(s, page)
        Return w
    End Function

    ' 008.230 Apply/OK (the year switch on Look & Feel), 008.232 language, 008.233 Internet off: a page value
    ' changed by keyboard and OK stores it.
    <Theory>
    <InlineData("L", "Tab Tab space", "Settings", "Show_Year", "1")>
    <InlineData("S", "Tab Down", "Boot", "Language", "EN")>
    <InlineData("I", "Tab End", "Settings", "Longer_Timeout", "9")>
    Public Sub Options_PageValueStoredOnOk(page As String, k As String, section As String, name As String, value As String)
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s)
            Options(s, page)
            Keys(s, k.Split(" "c))
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() s.GetSetting(section, name) = value, 10000))
        End Using
    End Sub

    ' 008.230 OK with a change that needs a restart (here the theme): the program ends and a new main window comes.
    <Fact>
    Public Sub Options_RestartBringsANewMainWindow()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Dim p As Process = StartOC(s)
            Options(s, "L")
            Keys(s, "Tab", "Down", "Return")
            Assert.True(p.WaitForExit(30000))
            Assert.NotNull(s.WaitWindow("^Operation Center \[64-Bit-Modus\]$", 60000))
        End Using
    End Sub

    ' 008.231 Theme: the next theme in the list is stored as its base name and border level.
    <Fact>
    Public Sub Options_ThemeIsStored()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s)
            Options(s, "L")
            Keys(s, "Tab", "Down", "Return")
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "No_Blue_Borders") = "1", 10000))
            Assert.Equal("Dunkelgrau", s.GetSetting("Settings", "Design"))
        End Using
    End Sub

    ' 008.235 Plug-ins: the selected plug-in is disabled by its _dea name.
    <Fact>
    Public Sub Options_PluginDisabled()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Dim pl As String = Path.Combine(s.Home, "Operation Center x64 Platform", "Plug-Ins")
            Directory.CreateDirectory(pl)
            File.WriteAllText(Path.Combine(pl, "a.ocpl"), "x" & vbCrLf & "Mein Plug-In" & vbCrLf)
            StartOC(s)
            Dim w As String = Options(s, "P")
            ClickIn(s, w, 190, 34)
            ClickIn(s, w, 584, 75)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(pl, "a.ocpl_dea")), 10000))
        End Using
    End Sub

    ' 008.236 Download plug-ins opens the vendor page.
    <Fact>
    Public Sub Options_DownloadPlugins()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s)
            Dim w As String = Options(s, "P")
            ClickIn(s, w, 200, 336)
            Assert.True(Scratch.WaitFor(Function() s.WindowsPrograms().Contains("plug-ins.php"), 10000))
        End Using
    End Sub

    ' 008.237 Thumbnail cache: Clear deletes the cached pairs.
    <Fact>
    Public Sub Options_ThumbnailCacheCleared()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Dim t As String = Path.Combine(s.User, "Thumbnails")
            Directory.CreateDirectory(t)
            File.WriteAllText(Path.Combine(t, "a.jpg"), "x")
            File.WriteAllText(Path.Combine(t, "a.jpg.info"), "x")
            StartOC(s)
            Dim w As String = Options(s, "F")
            ClickIn(s, w, 250, 70)
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(Path.Combine(t, "a.jpg")) And Not File.Exists(Path.Combine(t, "a.jpg.info")), 10000))
        End Using
    End Sub

    ' 008.238 Restore basic settings: asks, then OCFix.exe /reset clears the settings but keeps the trial counter.
    <Fact>
    Public Sub Options_RestoreBasicSettings()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            s.SetSetting("Settings", "Calc_Unit", "MB")
            StartOC(s)
            Dim w As String = Options(s, "G")
            ClickIn(s, w, 290, 105)
            Assert.True(s.Shown("Die Einstellungen werden jetzt", 10000))
            Assert.NotNull(s.WaitWindow("^Grundeinstellungen wiederherstellen$"))
            s.Xdo("search --onlyvisible --name ""^Grundeinstellungen wiederherstellen$"" mousemove --window %1 30 30")
            Keys(s, "Return")
            ' While any OCEdit, OCCmpr, JALMETEC, OCPhoto or OCx64-x86-Ext runs on the machine (other tests start
            ' them), a second box of the same title warns of the restart, and OCFix starts only once it is confirmed.
            ' OCFix rewrites the settings file while this reads it, so a read may meet a half-written file.
            Assert.True(Scratch.WaitFor(Function()
                                            If s.Xdo("search --onlyvisible --maxdepth 1 --name ""^Grundeinstellungen wiederherstellen$""") <> "" Then
                                                s.Xdo("search --onlyvisible --maxdepth 1 --name ""^Grundeinstellungen wiederherstellen$"" mousemove --window %1 30 30")
                                                Keys(s, "Return")
                                            End If
                                            Try
                                                Return s.GetSetting("Settings", "Calc_Unit") Is Nothing
                                            Catch ex As Xml.XmlException
                                                Return False
                                            End Try
                                        End Function, 30000))
            Assert.Equal("22", s.GetSetting("Settings", "Day"))
        End Using
    End Sub

    ' 008.240 Connection check with Internet features off: the dialog says so and downloads nothing.
    <Fact>
    Public Sub Options_ConnectionCheckWhileOff()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            s.SetSetting("Settings", "Longer_Timeout", "9")
            StartOC(s)
            Dim w As String = Options(s, "I")
            ClickIn(s, w, 220, 120)
            Assert.True(s.Shown("deaktiviert", 10000))
        End Using
    End Sub

    ' 008.241 Open the settings folder.
    <Fact>
    Public Sub Options_OpenSettingsFolder()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s)
            Dim w As String = Options(s, "A")
            Keys(s, "Home")
            ClickIn(s, w, 220, 304)
            Assert.True(Scratch.WaitFor(Function() s.WindowsPrograms().Contains("User"), 10000))
        End Using
    End Sub

    ' 008.243 Start folders: "forget" clears both stored start paths on OK.
    <Fact>
    Public Sub Options_StartFoldersCleared()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            s.SetSetting("Settings", "Path_Left", s.Home)
            StartOC(s)
            Dim w As String = Options(s, "P")
            Keys(s, "P")
            ClickIn(s, w, 230, 164)
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "Path_Left") Is Nothing, 10000))
        End Using
    End Sub

    ' 008.244 Touch settings.
    <Fact>
    Public Sub Options_TouchSettings()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s)
            Dim w As String = Options(s, "A")
            Keys(s, "Home")
            ClickIn(s, w, 240, 349)
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "Font_Size") = "14", 10000))
            Assert.Equal("1", s.GetSetting("Settings", "Allow_Single_Selection"))
        End Using
    End Sub

    ' 008.245 Protocol display: P R I V 0 0 0 on the page list shows the decoded protocol line of the store edition.
    <Fact>
    Public Sub Options_ProtocolKeys()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            s.SetSetting("Boot", "WS_PA", New String("b"c, 50))
            StartOC(s)
            Options(s, "A")
            Keys(s, "p", "r", "i", "v", "0", "0", "0")
            Assert.True(s.Shown("Protocol", 10000))
        End Using
    End Sub

    ' 008.200 The hidden service form makes the user folders and the File_ext marker beside the program.
    <Fact>
    Public Sub Start_MakesUserFolders()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s)
            Assert.True(Directory.Exists(Path.Combine(s.User, "Eclpb")))
            Assert.True(File.Exists(Path.Combine(s.Home, "bin", "File_ext")))
        End Using
    End Sub

    ' 008.247 Trial notice: a new day of use counts the trial on and the notice shows the days left.
    <Fact>
    Public Sub TrialNotice_CountsANewDay()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s, True, DateAndTime.Today.AddDays(-1).ToString("MM-dd-yyyy"))
            Assert.NotNull(s.WaitWindow("^Unregistrierte Version$"))
            Assert.Equal("4", s.GetSetting("Settings", "Day"))
        End Using
    End Sub

    ' 008.248 Buy: the shop page opens and today is noted.
    <Fact>
    Public Sub TrialNotice_BuyLink()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s, True)
            Assert.NotNull(s.WaitWindow("^Unregistrierte Version$"))
            Click(s, 248, 214)
            Assert.True(Scratch.WaitFor(Function() s.WindowsPrograms().Contains("kaufen.php"), 10000))
            Assert.Equal(DateString, s.GetSetting("Settings", "Last_Free_Notice"))
        End Using
    End Sub

    ' 008.249 Free mode: after two questions the trial is set to its last day, in the past.
    <Fact>
    Public Sub TrialNotice_FreeMode()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s, True)
            Assert.NotNull(s.WaitWindow("^Unregistrierte Version$"))
            Click(s, 221, 133)
            Click(s, 636, 333)
            Assert.True(s.Shown("Sie haben die M", 10000))
            Keys(s, "Return")
            Assert.True(s.Shown("Durch den Kauf", 10000))
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "Day") = "21", 10000))
            Assert.Equal("2018-01-01", s.GetSetting("Settings", "Last_Use"))
        End Using
    End Sub

    ' 008.246 Unlock code: a wrong code is refused and nothing is unlocked; after the third the program ends.
    <Fact>
    Public Sub UnlockCode_WrongCodeIsRefused()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Dim p As Process = StartOC(s, True)
            Assert.NotNull(s.WaitWindow("^Unregistrierte Version$"))
            Click(s, 256, 237)
            Dim w As String = s.WaitWindow("^Freischaltcode eingeben$")
            Assert.NotNull(w)
            Threading.Thread.Sleep(3000)
            For i As Integer = 1 To 3
                Dim n As Integer = i
                ClickIn(s, w, 100, 35)
                Keys(s, "ctrl+a")
                s.Xdo("type 123456789-ABCD")
                Keys(s, "Return")
                Assert.True(Scratch.WaitFor(Function()
                                                SyncLock s.Output
                                                    Return s.Output.ToString().Split({"Der eingegebene Freischaltcode ist falsch"}, StringSplitOptions.None).Length > n
                                                End SyncLock
                                            End Function, 15000))
                Keys(s, "Return")
            Next
            Assert.Null(s.GetSetting("Boot", "$$$"))
            Assert.Null(s.GetSetting("Boot", "fingerprint"))
            Assert.True(p.WaitForExit(20000))
        End Using
    End Sub

    ' 008.252 About: the invisible backdrop opens the about window.
    <Fact>
    Public Sub About_Shows()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s)
            Menu(s, 602, 273)
            Assert.NotNull(s.WaitWindow("ber Operation Center$"))
        End Using
    End Sub

    ' 008.255 Data volume calculator: the unit is kept; a decimal number is refused.
    <Fact>
    Public Sub Calculator_KeepsTheUnitAndRefusesDecimals()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s, True)
            CloseTrialNotice(s)
            Menu(s, 421, 102)
            Dim w As String = s.WaitWindow("^Datenmengen umrechnen$")
            Assert.NotNull(w)
            ClickIn(s, w, 40, 20)
            s.Xdo("type 1.5")
            Assert.True(s.Shown("ganze Zahlen", 10000))
            Assert.Equal("Byte", s.GetSetting("Settings", "Calc_Unit"))
        End Using
    End Sub

    ' 008.209 Battery gauge: shown and remembered.
    <Fact>
    Public Sub Battery_ShownAndRemembered()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s)
            Menu(s, 113, 148)
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "Show_Batt") = "1", 10000))
        End Using
    End Sub

    ' 008.203 Tree view opens.
    <Fact>
    Public Sub TreeView_Opens()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s)
            Menu(s, 185, 111)
            Assert.NotNull(s.WaitWindow("^Baumansicht$"))
        End Using
    End Sub

    ' 008.225 USB download: two files picked in the dialog land in the pane's folder; the same file again asks
    ' before overwriting. (Mono lists "/" only, so no drive matches the picked path's "/t" and the USB check does not apply.)
    <Fact>
    Public Sub UsbDownload_CopiesThePickedFilesAndAsksBeforeOverwriting()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Dim k As String = Path.Combine(s.Home, "Kamera")
            Directory.CreateDirectory(k)
            File.WriteAllText(Path.Combine(k, "a.txt"), "a")
            File.WriteAllText(Path.Combine(k, "b.txt"), "b")
            StartOC(s)
            Menu(s, 421, 203)
            Assert.NotNull(s.WaitWindow("USB-Ger"))
            Dim w As String = s.Xdo("search --onlyvisible --maxdepth 1 --name ""USB-Ger""")
            ' The dialog's name box takes several files as quoted names.
            Dim q As String = "\"""
            For Each n As String In {"""" & q & Path.Combine(k, "a.txt") & q & " " & q & Path.Combine(k, "b.txt") & q & """", Path.Combine(k, "a.txt")}
                ClickIn(s, w, 40, 113)
                Assert.NotNull(s.WaitWindow("^Datei herunterladen$"))
                Threading.Thread.Sleep(1000)
                s.Xdo("type " & n)
                Keys(s, "Return")
                If n.StartsWith("""") Then
                    Assert.NotNull(s.WaitWindow("^Erfolgreich heruntergeladen.$", 10000))
                    Assert.Equal("b", File.ReadAllText(Path.Combine(s.Home, "links", "b.txt")))
                    Assert.Equal("a", File.ReadAllText(Path.Combine(s.Home, "links", "a.txt")))
                End If
            Next
            Assert.True(s.Shown("Es existiert bereits eine Datei", 10000))
        End Using
    End Sub

    ' 008.222 Copy a volume: OK without a source drive is refused.
    <Fact>
    Public Sub CopyVolume_NeedsADrive()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s, True)
            CloseTrialNotice(s)
            Menu(s, 263, 79)
            Assert.NotNull(s.WaitWindow("^Laufwerk kopieren$"))
            Keys(s, "Return")
            Assert.True(s.Shown("Sie m", 10000))
        End Using
    End Sub

    ' 008.222 Copy a volume: the drive's whole tree lands in the target (the space check only warns).
    <Fact>
    Public Sub CopyVolume_WholeTree()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Directory.CreateDirectory(Path.Combine(s.Home, "e", "Bilder", "2023"))
            File.WriteAllText(Path.Combine(s.Home, "e", "Bilder", "2023", "nordsee.jpg"), "x")
            s.SetSetting("Settings", "Copy_Drive_Pfad", Path.Combine(s.Home, "rechts") & "\")
            s.SetSetting("Settings", "Prevent_Space_Block", "1")
            StartOC(s, True, drive:=True)
            CloseTrialNotice(s)
            Menu(s, 263, 79)
            Assert.NotNull(s.WaitWindow("^Laufwerk kopieren$"))
            Keys(s, "Return")
            If s.Shown("Speicherplatz", 3000) Then Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(s.Home, "rechts", "Bilder", "2023", "nordsee.jpg")), 15000))
        End Using
    End Sub

    ' 008.222 Copy a volume: a target folder gone before OK is reported, and the program stays open.
    <Fact>
    Public Sub CopyVolume_TargetGoneIsReported()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Dim z As String = Path.Combine(s.Home, "ziel")
            Directory.CreateDirectory(z)
            s.SetSetting("Settings", "Copy_Drive_Pfad", z & "\")
            Dim p As Process = StartOC(s, True, drive:=True)
            CloseTrialNotice(s)
            Menu(s, 263, 79)
            Assert.NotNull(s.WaitWindow("^Laufwerk kopieren$"))
            Directory.Delete(z)
            Keys(s, "Return")
            Assert.True(s.Shown("Der Zielordner existiert nicht", 10000))
            Assert.False(p.HasExited)
        End Using
    End Sub

    ' 008.223 Label a volume opens.
    <Fact>
    Public Sub LabelVolume_Opens()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s, True)
            CloseTrialNotice(s)
            Menu(s, 263, 125)
            Assert.NotNull(s.WaitWindow("^Laufwerk benennen$"))
        End Using
    End Sub

    ' 008.224 Folder as drive: subst with a free letter and the pane's folder.
    <Fact>
    Public Sub FolderAsDrive_Subst()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s, True)
            CloseTrialNotice(s)
            Menu(s, 263, 226)
            Assert.NotNull(s.WaitWindow("als Laufwerk"))
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() s.WindowsPrograms().Contains("subst"), 10000))
        End Using
    End Sub

    ' 008.211 New folder from the task link; a name with ":" is refused first.
    <Fact>
    Public Sub NewFolder_MadeAfterABadName()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            StartOC(s)
            Click(s, 1103, 509)
            Dim w As String = s.WaitWindow("^Neuer Ordner$")
            Assert.NotNull(w)
            s.Xdo("type a*b")
            Keys(s, "Return")
            Assert.True(s.Shown("nicht erlaubte Zeichen", 10000))
            Keys(s, "Return")
            ClickIn(s, w, 300, 34)
            Keys(s, "End", "BackSpace", "BackSpace", "BackSpace")
            s.Xdo("type neu")
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(s.Home, "links", "neu")), 10000))
        End Using
    End Sub

    ' Puts files into the left pane's folder before the start.
    Friend Shared Sub Links(s As Scratch, ParamArray names() As String)
        Directory.CreateDirectory(Path.Combine(s.Home, "links"))
        For Each n As String In names
            File.WriteAllText(Path.Combine(s.Home, "links", n), n)
        Next
    End Sub

    ' 008.212 Copy to a folder: the other pane's folder is offered; a target without a drive letter is refused
    ' (the dialog takes only "X:\" paths, so the copy itself runs on Windows only).
    <Fact>
    Public Sub Copy_TargetWithoutDriveIsRefused()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Links(s, "a.txt", "b.txt")
            StartOC(s)
            Click(s, 50, 219)
            s.Xdo("keydown ctrl")
            Click(s, 50, 238)
            s.Xdo("keyup ctrl")
            Keys(s, "F5")
            Assert.NotNull(s.WaitWindow("^Kopieren$"))
            Keys(s, "Return")
            Assert.True(s.Shown("Bitte geben Sie einen vollst", 10000))
            Assert.False(File.Exists(Path.Combine(s.Home, "rechts", "a.txt")))
        End Using
    End Sub

    ' 008.214 Duplicate: "name (2).ext" beside the file, "Fotos (2)" with its files beside a folder selected with it.
    <Fact>
    Public Sub Duplicate_File()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Links(s, "a.txt")
            Directory.CreateDirectory(Path.Combine(s.Home, "links", "Fotos"))
            File.WriteAllText(Path.Combine(s.Home, "links", "Fotos", "b.jpg"), "b")
            StartOC(s, True)
            CloseTrialNotice(s)
            Click(s, 50, 219)
            s.Xdo("keydown ctrl")
            Click(s, 50, 238)
            s.Xdo("keyup ctrl")
            Menu(s, 46, 102)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(s.Home, "links", "a (2).txt")), 15000))
            Assert.True(File.Exists(Path.Combine(s.Home, "links", "Fotos (2)", "b.jpg")))
            Assert.False(Directory.Exists(Path.Combine(s.Home, "links", "Fotos (3)")))
        End Using
    End Sub

    ' 008.214 Duplicate: a " (n)" inside the name stays, so "Bild (3) x.txt" gives "Bild (3) x (2).txt".
    <Fact>
    Public Sub Duplicate_NumberInsideTheNameKept()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Links(s, "Bild (3) x.txt")
            StartOC(s, True)
            CloseTrialNotice(s)
            Click(s, 50, 219)
            Menu(s, 46, 102)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(s.Home, "links", "Bild (3) x (2).txt")), 15000))
        End Using
    End Sub

    ' Starts the file manager, selects the first entry of pane 1 and gives it the description "Rechnung".
    Private Shared Sub WriteDescription(s As Scratch)
        StartOC(s)
        Click(s, 50, 219)
        Menu(s, 185, 79)
        Dim w As String = s.WaitWindow("^Beschreibung bearbeiten$")
        Assert.NotNull(w)
        ClickIn(s, w, 100, 30)
        s.Xdo("type Rechnung")
        Keys(s, "Return")
    End Sub

    ' 008.216 Description: written into the folder's hidden Descriptions.oc.
    <Fact>
    Public Sub Description_Written()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Links(s, "a.txt")
            WriteDescription(s)
            Dim d As String = Path.Combine(s.Home, "links", "Descriptions.oc")
            Assert.True(Scratch.WaitFor(Function() File.Exists(d) AndAlso File.ReadAllText(d).Contains("Rechnung"), 10000))
            Assert.Contains("a.txt", File.ReadAllText(d))
        End Using
    End Sub

    ' 008.216 Description: a ".." pair after the others in Descriptions.oc keeps them; the new pair is added.
    <Fact>
    Public Sub Description_WrittenBesideParentPair()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Links(s, "a.txt", "b.txt")
            Dim d As String = Path.Combine(s.Home, "links", "Descriptions.oc")
            File.WriteAllText(d, "b.txt" & vbCrLf & "Brief" & vbCrLf & ".." & vbCrLf & "Oben" & vbCrLf)
            WriteDescription(s)
            Assert.True(Scratch.WaitFor(Function() File.ReadAllText(d).Contains("Rechnung"), 10000))
            Assert.Contains("Brief", File.ReadAllText(d))
        End Using
    End Sub

    ' 008.204 / 008.205 MD5 and SHA256 of the selected file.
    <Fact>
    Public Sub Hashes_Open()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Links(s, "a.txt")
            StartOC(s, True)
            CloseTrialNotice(s)
            Click(s, 50, 219)
            Menu(s, 46, 217)
            Assert.NotNull(s.WaitWindow("^MD5 zeigen$"))
            Keys(s, "Escape")
            Click(s, 50, 219)
            Menu(s, 46, 240)
            Assert.NotNull(s.WaitWindow("^SHA256"))
        End Using
    End Sub

    ' 008.208 Compare folders opens with two panes.
    <Fact>
    Public Sub CompareFolders_Opens()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Links(s, "a.txt")
            StartOC(s, True)
            CloseTrialNotice(s)
            Menu(s, 185, 158)
            Assert.NotNull(s.WaitWindow("^Ordner vergleichen$"))
        End Using
    End Sub

    ' 008.251 Welcome window at the first start.
    <Fact>
    Public Sub Welcome_AtFirstStart()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            s.SetSetting("Settings", "Main_Windows_no_Fading", "1")
            StartOC(s, welcome:=True)
            Assert.NotNull(s.WaitWindow("^Willkommen bei Operation Center$"))
        End Using
    End Sub

    ' 008.218 Rename several: one name, numbered.
    <Fact>
    Public Sub MultiRename_Numbered()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Links(s, "a.txt", "b.txt")
            StartOC(s)
            Click(s, 50, 219)
            Keys(s, "ctrl+a", "F2")
            Dim w As String = s.WaitWindow("^Umbenennen$")
            Assert.NotNull(w)
            ClickIn(s, w, 134, 66)
            s.Xdo("type Foto")
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(s.Home, "links", "Foto (1).txt")) And File.Exists(Path.Combine(s.Home, "links", "Foto (2).txt")), 10000))
        End Using
    End Sub

    ' 008.227 Add bookmark: the selected file under its own name, with the checksum line.
    <Fact>
    Public Sub Bookmark_AddForTheSelectedFile()
        Using l As FileStream = Lock008(), s As New Scratch(True), e As New Ender(s)
            Links(s, "a.txt")
            StartOC(s)
            Click(s, 50, 219)
            Keys(s, "alt+l")
            Click(s, 1000, 118)
            Assert.NotNull(s.WaitWindow("^Lesezeichen hinzu"))
            Keys(s, "Return")
            Dim b As String = Path.Combine(s.User, "a.txt.Bookmark")
            Assert.True(Scratch.WaitFor(Function() File.Exists(b), 10000))
            Assert.Equal(2, File.ReadAllLines(b).Length)
        End Using
    End Sub

End Class
