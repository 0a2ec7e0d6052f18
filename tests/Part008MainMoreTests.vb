' More jobs of 008.1-008.84 (start, navigation, files, view), driven like a user on a private display through the
' start and helpers of Part008MainTests: the store edition's scratch copy of bin/, pane 1 on A (Sub1, text1.txt
' "hallo", text2.txt "zwei"), pane 2 on B.
Public Class Part008MainMoreTests

    Private Shared Function A(s As Scratch) As String
        Return Part008MainTests.A(s)
    End Function

    Private Shared Sub Click(s As Scratch, x As Integer, y As Integer)
        Part008MainTests.Click(s, x, y)
    End Sub

    Private Shared Sub Keys(s As Scratch, ParamArray k() As String)
        Part008MainTests.Keys(s, k)
    End Sub

    ' Selects text1.txt (or the given row) and picks an entry of a menu-bar menu at menu x, entry y.
    Private Shared Sub Menu(s As Scratch, menuX As Integer, y As Integer, Optional row As Integer = Part008MainTests.Row2)
        Click(s, Part008MainTests.RowX, row)
        Click(s, menuX, 53)
        Click(s, menuX + 80, y)
    End Sub

    ' Starts the store edition with the given settings ("Section/Key=Value") put in after the start's own.
    Private Shared Function StartSet(s As Scratch, ParamArray settings() As String) As Process
        Part008MainTests.CopyBin(s)
        For Each one As String In settings
            Dim k() As String = one.Split({"/"c, "="c}, 3)
            s.SetSetting(k(0), k(1), k(2))
        Next
        Return s.Start(Path.Combine(s.Home, "bin", "OCx64-x86.exe"))
    End Function

    ' A control of a dialog, clicked at its place in the dialog.
    Private Shared Sub ClickIn(s As Scratch, window As String, x As Integer, y As Integer)
        s.Xdo("mousemove --window " & window & " " & x & " " & y & " click 1")
        Threading.Thread.Sleep(1000)
    End Sub

    ' 008.4 Welcome: with Welcome_Window 0 the welcome window (Form54) comes up at the start.
    <Fact>
    Public Sub Start_WelcomeWindowOnFirstUse()
        Using s As New Scratch(True)
            StartSet(s, "Settings/Welcome_Window=0", "Settings/Feedback_Reminder=0")
            Assert.NotNull(s.WaitWindow("^Willkommen bei Operation Center$", 60000))
        End Using
    End Sub

    ' 008.9 Feedback reminder: at its last count the store edition asks for a review.
    <Fact>
    Public Sub Start_FeedbackReminderAsksForAReview()
        Using s As New Scratch(True)
            StartSet(s, "Settings/Feedback_Reminder=1")
            Assert.True(s.Shown("Unterstützen Sie uns", 60000))
            Assert.Equal("0", s.GetSetting("Settings", "Feedback_Reminder"))
        End Using
    End Sub

    ' 008.20 Run box (Ctrl+O): a keyword starts its Windows program.
    <Fact>
    Public Sub RunBox_CalcStartsTheCalculator()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, Part008MainTests.RowX, Part008MainTests.Row2)
            Keys(s, "ctrl+o")
            s.Xdo("type calc")
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() s.WindowsPrograms().Contains("calc.exe"), 20000))
        End Using
    End Sub

    ' 008.12 Parent from the run box: ".." lists the parent folder, where F7 then makes the folder.
    <Fact>
    Public Sub RunBox_DotDotGoesToTheParent()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, backslashes:=True)
            Click(s, Part008MainTests.RowX, Part008MainTests.Row2)
            Keys(s, "ctrl+o")
            s.Xdo("type ..")
            Keys(s, "Return")
            Threading.Thread.Sleep(2000)
            Assert.NotNull(Part008MainTests.KeyFor(s, Part008MainTests.RowX, 200, "F7", "^Neuer Ordner$"))
            s.Xdo("type Oben")
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(s.Home, "Oben")), 10000))
        End Using
    End Sub

    ' 008.21 Refresh (Ctrl+R): a file made after the listing shows up in the pane's count.
    <Fact>
    Public Sub Refresh_CtrlR_ListsANewFile()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            File.WriteAllText(Path.Combine(A(s), "neu.txt"), "")
            Click(s, Part008MainTests.RowX, Part008MainTests.Row1)
            Keys(s, "ctrl+r")
            Assert.NotNull(s.WaitWindow("^4 Objekte, darunter 1 Ordner und 3 Dateien", 10000))
        End Using
    End Sub

    ' 008.51 Select all (Ctrl+A): the status line counts every item.
    <Fact>
    Public Sub SelectAll_CtrlA_SelectsEveryItem()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, Part008MainTests.RowX, Part008MainTests.Row2)
            Keys(s, "ctrl+a")
            Assert.NotNull(s.WaitWindow("^3 Objekte ausgew", 10000))
        End Using
    End Sub

    ' 008.35 Attributes (Datei, Form17): "Schreibgeschützt" makes the file read-only.
    <Fact>
    Public Sub Attributes_ReadOnlyIsSet()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Menu(s, 46, 80)
            Dim w As String = s.WaitWindow("^Attribute .*ndern$", 20000)
            Assert.NotNull(w)
            ClickIn(s, w, 20, 51)
            ClickIn(s, w, 195, 245)
            ' Mono keeps "read-only" as the file's missing write permission.
            Assert.True(Scratch.WaitFor(Function()
                                            Using st As Process = Process.Start(New ProcessStartInfo("stat", "-c %A " & Path.Combine(A(s), "text1.txt")) With {.UseShellExecute = False, .RedirectStandardOutput = True})
                                                Return st.StandardOutput.ReadToEnd().Substring(2, 1) = "-"
                                            End Using
                                        End Function, 10000))
        End Using
    End Sub

    ' 008.39 New ZIP (Datei > Neu): a copy of the empty archive beside the exe.
    <Fact>
    Public Sub NewZip_CopiesTheEmptyArchive()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Menu(s, 46, 318)
            Click(s, 415, 366)
            Dim z As String = Path.Combine(A(s), "Neues ZIP-Archiv.zip")
            Assert.True(Scratch.WaitFor(Function() File.Exists(z), 10000))
            Assert.Equal(22L, New FileInfo(z).Length)
        End Using
    End Sub

    ' 008.40 Pack ZIP (Datei, Form60, Form5): OCCmpr packs the selected file into the named archive.
    <Fact>
    Public Sub PackZip_PacksTheSelectionThroughOCCmpr()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Menu(s, 46, 195)
            Assert.NotNull(s.WaitWindow("^In ZIP-Archiv packen$", 20000))
            s.Xdo("type arch")
            Keys(s, "Return")
            Dim z As String = Path.Combine(A(s), "arch.zip")
            Assert.True(Scratch.WaitFor(Function() File.Exists(z) AndAlso New FileInfo(z).Length > 22, 30000))
            Threading.Thread.Sleep(1000)
            Using zip As IO.Compression.ZipArchive = IO.Compression.ZipFile.OpenRead(z)
                Assert.Equal("text1.txt", zip.Entries.Single().FullName)
            End Using
        End Using
    End Sub

    ' 008.42 Test ZIP (quick task of a selected archive): OCCmpr tests it and finds no fault.
    <Fact>
    Public Sub TestZip_QuickTaskHandsOverToOCCmpr()
        Using s As New Scratch(True)
            Directory.CreateDirectory(A(s))
            Using z As IO.Compression.ZipArchive = IO.Compression.ZipFile.Open(Path.Combine(A(s), "a.zip"), IO.Compression.ZipArchiveMode.Create)
                z.CreateEntry("in.txt")
            End Using
            Part008MainTests.StartOC(s)
            Click(s, Part008MainTests.RowX, Part008MainTests.Row2)
            Threading.Thread.Sleep(2000)
            Click(s, 1166, 571)
            Assert.True(s.Shown("OCCmpr.exe"" /test", 20000))
        End Using
    End Sub

    ' 008.43 Open with (file menu): the Windows "open with" dialog gets the file.
    <Fact>
    Public Sub OpenWith_HandsTheFileToOpenAs()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, Part008MainTests.RowX, Part008MainTests.Row3)
            s.Xdo("mousemove " & Part008MainTests.RowX & " " & Part008MainTests.Row3 & " click 3")
            Threading.Thread.Sleep(1000)
            Click(s, Part008MainTests.RowX + 80, Part008MainTests.Row3 + 36)
            Assert.True(s.Shown("OpenAs_RunDLL " & A(s) & "\text2.txt", 20000))
        End Using
    End Sub

    ' 008.58 Storage need (Datei): bytes and count of the selection in a message.
    <Fact>
    Public Sub StorageNeed_TellsBytesOfTheSelection()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Menu(s, 46, 148)
            Assert.True(s.Shown("5 Bytes in 1 markierten Objekt.", 20000))
        End Using
    End Sub

    ' 008.58 with a folder: its size is worked out first (Form11), also when asked a second time.
    <Fact>
    Public Sub StorageNeed_FolderTwice()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            File.WriteAllText(Path.Combine(A(s), "Sub1", "f.txt"), "123456789")
            Menu(s, 46, 148, Part008MainTests.Row1)
            Assert.True(s.Shown("9 Bytes in 1 markierten Objekt.", 20000))
            Keys(s, "Return")
            File.WriteAllText(Path.Combine(A(s), "Sub1", "g.txt"), "1")
            Menu(s, 46, 148, Part008MainTests.Row1)
            Assert.True(s.Shown("10 Bytes in 1 markierten Objekt.", 20000))
        End Using
    End Sub

    ' 008.83 Standby (Datei): 009 switches the screen off.
    <Fact>
    Public Sub Standby_HandsOverTo009()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Menu(s, 46, 373)
            Assert.True(s.Shown("OCx64-x86-Ext.exe"" /power", 20000))
        End Using
    End Sub

    ' 008.84 Quit all (Datei > Beenden...): asked, then every part is told to end.
    <Fact>
    Public Sub QuitAll_AsksAndSetsQuitAll()
        Using s As New Scratch(True)
            Dim p As Process = Part008MainTests.StartOC(s)
            Menu(s, 46, 419)
            Assert.True(s.Shown("alle offenen Programmfenster", 20000))
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Temporary", "Quit_all") = "1", 10000))
            Assert.True(p.WaitForExit(20000))
        End Using
    End Sub

    ' 008.72 Battery (Ansicht): the battery window (Form33) opens and is kept for the next start.
    <Fact>
    Public Sub Battery_OpensForm33()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Menu(s, 113, 148)
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "Show_Batt") = "1", 20000))
        End Using
    End Sub

    ' 008.74 Font size (Ansicht, Form43).
    <Fact>
    Public Sub FontSize_OpensForm43()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Menu(s, 113, 295)
            Assert.NotNull(s.WaitWindow("^Schriftgr.*e$", 20000))
        End Using
    End Sub

    ' 008.70 Layout 0 (Layout panel): one pane with the preview, kept in the settings.
    <Fact>
    Public Sub Layout0_OnePaneWithPreview()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, 262, 89)
            Click(s, 400, 118)
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "2nd") = "0" And s.GetSetting("Settings", "Layout") = "2", 10000))
        End Using
    End Sub

    ' 008.54 MD5 (Datei, in the trial): Form19 shows the hash.
    <Fact>
    Public Sub Md5_InTheTrial_OpensForm19()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            Menu(s, 46, 218)
            Assert.NotNull(s.WaitWindow("^MD5 zeigen$", 20000))
        End Using
    End Sub

    ' 008.55 Compare files (Datei, in the trial): Form18.
    <Fact>
    Public Sub CompareFiles_InTheTrial_OpensForm18()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            Menu(s, 46, 172)
            Assert.NotNull(s.WaitWindow("^Dateien vergleichen$", 20000))
        End Using
    End Sub

    ' 008.36 Duplicate (Datei, in the trial): Form45 makes the copy beside the file.
    <Fact>
    Public Sub Duplicate_InTheTrial_CopiesBesideTheFile()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            Menu(s, 46, 103)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(A(s), "text1 (2).txt")), 20000))
        End Using
    End Sub

    ' 008.38 New file (Datei > Neu, in the trial): OCEdit is started.
    <Fact>
    Public Sub NewFile_InTheTrial_StartsOCEdit()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            Menu(s, 46, 318)
            Click(s, 415, 343)
            Assert.True(s.Shown("OCEdit.exe", 20000))
        End Using
    End Sub

    ' 008.59 Print (Datei > Drucken > Dateiinhalt, in the trial): a text file goes to 009's print window through ~print.
    <Fact>
    Public Sub Print_InTheTrial_HandsOverTo009()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            Menu(s, 46, 264)
            Click(s, 420, 265)
            Assert.True(s.Shown("OCx64-x86-Ext.exe"" /md5", 20000))
            Assert.True(File.Exists(Path.Combine(s.User, "~print.txt")))
        End Using
    End Sub

    ' 008.64 FTP (Datei, in the trial): the FTP client is started.
    <Fact>
    Public Sub Ftp_InTheTrial_StartsJALMETEC()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            Menu(s, 46, 295)
            Assert.True(s.Shown("JALMETEC.exe", 20000))
        End Using
    End Sub

    ' 008.60 Print list (Datei > Drucken > Dateiliste, in the trial): the list goes to 009 as ~print.rtf.
    <Fact>
    Public Sub PrintList_InTheTrial_HandsOverTo009()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            Menu(s, 46, 264)
            Click(s, 420, 288)
            Assert.True(s.Shown("OCx64-x86-Ext.exe"" /md5", 20000))
            Assert.True(File.Exists(Path.Combine(s.User, "~print.rtf")))
        End Using
    End Sub

    ' 008.84 Close (Datei > Schließen): the program ends.
    <Fact>
    Public Sub Close_EndsTheProgram()
        Using s As New Scratch(True)
            Dim p As Process = Part008MainTests.StartOC(s)
            Menu(s, 46, 396)
            Assert.True(p.WaitForExit(30000))
        End Using
    End Sub

    ' 008.56 Compare folders (Extras, in the trial): Form61.
    <Fact>
    Public Sub CompareFolders_InTheTrial_OpensForm61()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            Menu(s, 185, 157)
            Assert.NotNull(s.WaitWindow("^Ordner vergleichen$", 20000))
        End Using
    End Sub

    ' 008.56 Compare folders: of gleich.txt (same bytes) and Sub (other files inside) in both panes, only gleich.txt
    ' is marked. Pane 1's status line counts the marked objects and adds the size of the files among them; the
    ' folder Sub1 selected before the run gives "1 Objekt ausgewählt" without a size.
    <Fact>
    Public Sub CompareFolders_MarksOnlyTheEqualFile()
        Using s As New Scratch(True)
            For Each d As String In {A(s), Part008MainTests.B(s)}
                Directory.CreateDirectory(Path.Combine(d, "Sub"))
                File.WriteAllText(Path.Combine(d, "Sub", Path.GetFileName(d) & ".txt"), Path.GetFileName(d))
                File.WriteAllText(Path.Combine(d, "gleich.txt"), "gleich")
            Next
            Part008MainTests.StartOC(s, True)
            ' Rows: .., Sub, Sub1, gleich.txt, text1.txt, text2.txt.
            Menu(s, 185, 157, Part008MainTests.Row2)
            Assert.True(s.Shown("Offensichtlich identische Objekte wurden markiert.", 30000))
            Assert.NotNull(s.WaitWindow("^1 Objekt ausgew.*, 0 KB", 10000))
            Assert.Equal("", s.Xdo("search --onlyvisible --name ""^2 Objekte ausgew"""))
        End Using
    End Sub

    ' 008.48 Description (Extras): Form24 opens beside the preview's link of the same name.
    <Fact>
    Public Sub Description_OpensForm24()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Menu(s, 185, 80)
            Assert.True(Scratch.WaitFor(Function() s.Xdo("search --onlyvisible --name ""^Beschreibung bearbeiten$""").Split({CChar(vbLf)}).Length >= 2, 20000))
        End Using
    End Sub

    ' 008.78 Colour scheme (Layout panel): the options (Form25) open.
    <Fact>
    Public Sub ColourScheme_OpensTheOptions()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, 262, 89)
            Click(s, 400, 319)
            Assert.NotNull(s.WaitWindow("^Optionen$", 20000))
        End Using
    End Sub

    ' 008.49 Categorise (Organisieren > Kategorisieren, red): the folder's Categorization.oc tags the file.
    <Fact>
    Public Sub Categorise_TagsTheFileRed()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, Part008MainTests.RowX, Part008MainTests.Row2)
            Click(s, 86, 89)
            Click(s, 100, 208)
            Click(s, 265, 209)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(A(s), "Categorization.oc")) AndAlso File.ReadAllText(Path.Combine(A(s), "Categorization.oc")).StartsWith("text1.txtr"), 10000))
        End Using
    End Sub

    ' 008.52 Select by type (Organisieren > Nach Typ auswählen): every file of the selected file's type.
    <Fact>
    Public Sub SelectByType_SelectsBothTextFiles()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, Part008MainTests.RowX, Part008MainTests.Row2)
            Click(s, 86, 89)
            Click(s, 60, 369)
            Assert.NotNull(s.WaitWindow("^2 Objekte ausgew", 10000))
        End Using
    End Sub

    ' 008.71 Second pane (Ansicht > Zweites Dateifenster): switched off and kept so.
    <Fact>
    Public Sub SecondPane_SwitchedOff()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Menu(s, 113, 79)
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "2nd") = "0", 10000))
        End Using
    End Sub

    ' 008.44 Open with parameters (file menu of an .exe, Form22): the program is started with them.
    <Fact>
    Public Sub OpenWithParameters_StartsTheProgramWithThem()
        Using s As New Scratch(True)
            Directory.CreateDirectory(A(s))
            File.WriteAllText(Path.Combine(A(s), "tool.exe"), "x")
            Part008MainTests.StartOC(s)
            Click(s, Part008MainTests.RowX, 276)
            s.Xdo("mousemove " & Part008MainTests.RowX & " 276 click 3")
            Threading.Thread.Sleep(1000)
            Click(s, 240, 335)
            Assert.NotNull(s.WaitWindow("^Parameter:$", 20000))
            s.Xdo("type -- ""-a 1""")
            Keys(s, "Return")
            Assert.True(s.Shown("tool.exe"" -a 1", 20000))
        End Using
    End Sub

End Class
