' Jobs 008.1-008.161 of the main program (start, Form1), driven like a user on a private display.
' Every start but the licence test is behind the licence check: a scratch copy of bin/ laid out as the store
' edition (is_ws) and a scratch HOME whose expired trial has its buy window put off for today (the code's own
' "not today" path, no key); the panes show two scratch folders, A (Sub1, text1.txt, text2.txt) and B.
Public Class Part008MainTests

    ' Pane rows and links on the 1280x1024 screen (Form1 fills it).
    Friend Const RowX As Integer = 69
    Friend Const Row1 As Integer = 218, Row2 As Integer = 238, Row3 As Integer = 257
    Friend Const Pane2X As Integer = 609

    Friend Shared Function A(s As Scratch) As String
        Return Path.Combine(s.Home, "A")
    End Function

    Friend Shared Function B(s As Scratch) As String
        Return Path.Combine(s.Home, "B")
    End Function

    ' The store edition's installation: a copy of bin/ with its is_ws marker.
    Friend Shared Function CopyBin(s As Scratch) As String
        Dim bin As String = Path.Combine(s.Home, "bin")
        Directory.CreateDirectory(bin)
        For Each f As String In Directory.GetFiles(Scratch.BinDir)
            File.Copy(f, Path.Combine(bin, Path.GetFileName(f)))
        Next
        File.WriteAllText(Path.Combine(bin, "is_ws"), "")
        s.SetSetting("Settings", "Welcome_Window", "1")
        s.SetSetting("Settings", "No_Buy_Window_Today", DateString)
        Return bin
    End Function

    ' backslashes: pane 1's path written with "\" as on Windows, for the jobs that walk the path by its "\".
    Friend Shared Function StartOC(s As Scratch, Optional trial As Boolean = False, Optional backslashes As Boolean = False) As Process
        Dim bin As String = CopyBin(s)
        If trial Then
            s.SetSetting("Settings", "Day", "3")
            s.SetSetting("Settings", "Last_Use", DateString)
        End If
        Directory.CreateDirectory(Path.Combine(A(s), "Sub1"))
        Directory.CreateDirectory(B(s))
        File.WriteAllText(Path.Combine(A(s), "text1.txt"), "hallo")
        File.WriteAllText(Path.Combine(A(s), "text2.txt"), "zwei")
        s.SetSetting("Settings", "Feedback_Reminder", "0")
        s.SetSetting("Settings", "Path_Left", If(backslashes, A(s).Replace("/", "\"), A(s)) & "\")
        s.SetSetting("Settings", "Path_Right", B(s) & "\")
        ' The program is single-instance: Mono finds the first instance by a pipe in the temp folder, so
        ' each start gets the scratch HOME as its temp folder and meets no other test's instance.
        Dim p As Process = s.Start(Path.Combine(bin, "OCx64-x86.exe"))
        Assert.NotNull(s.WaitWindow("^Operation Center \[64-Bit-Modus\]$", 60000))
        If trial Then
            ' Within the trial the notice (Form39) comes first; "Jetzt nicht" shows after its countdown.
            ' The link answers only once the countdown is over, so it is clicked until the notice closes.
            Assert.NotNull(s.WaitWindow("^Jetzt nicht$", 60000))
            Assert.True(Scratch.WaitFor(Function()
                                            Click(s, 205, 275)
                                            Return s.Xdo("search --onlyvisible --name ""^Unregistrierte Version$""") = ""
                                        End Function, 40000))
        End If
        Threading.Thread.Sleep(3000)
        Return p
    End Function


    Friend Shared Sub Click(s As Scratch, x As Integer, y As Integer)
        s.Xdo("mousemove " & x & " " & y & " click 1")
        Threading.Thread.Sleep(1000)
    End Sub

    ' Selects the row and presses the key until the window shows: under Mono the preview may take the
    ' keyboard focus just after a click.
    Friend Shared Function KeyFor(s As Scratch, x As Integer, y As Integer, key As String, pattern As String) As String
        For i As Integer = 1 To 3
            Click(s, x, y)
            Keys(s, key)
            Dim w As String = s.WaitWindow(pattern, 8000)
            If w IsNot Nothing Then Return w
        Next
        Return Nothing
    End Function

    Friend Shared Sub Keys(s As Scratch, ParamArray k() As String)
        For Each one As String In k
            s.Xdo("key " & one)
            Threading.Thread.Sleep(400)
        Next
    End Sub

    ' 008.1 Start: splash, Form1 with both panes, the start paths written.
    <Fact>
    Public Sub Start_ShowsMainWindowAndNotesItsFolders()
        Using s As New Scratch(True)
            StartOC(s)
            Assert.EndsWith("bin\", s.GetSetting("Boot", "Dir"))
            Assert.EndsWith("Operation Center x64 Platform\User\", s.GetSetting("Boot", "WorkDir"))
            Assert.True(Directory.Exists(s.User))
        End Using
    End Sub

    ' §5: the plain bin/ has no licence file and no installation: the program says so and ends.
    <Fact>
    Public Sub Start_WithoutInstallation_SaysSoAndEnds()
        Using s As New Scratch(True)
            s.Start("OCx64-x86.exe")
            Assert.True(s.Shown("Diese Installation ist beschädigt", 60000))
            Assert.Equal("1", s.GetSetting("Temporary", "Quit_all"))
        End Using
    End Sub

    ' 008.2 Cancel the start: Esc on the splash ends it before Form1 loads.
    <Fact>
    Public Sub Start_EscOnTheSplashEndsTheStart()
        Using s As New Scratch(True)
            s.Xdo("mousemove 640 512")
            Dim p As Process = s.Start(Path.Combine(CopyBin(s), "OCx64-x86.exe"))
            For i As Integer = 1 To 15
                s.Xdo("key Escape")
                Threading.Thread.Sleep(200)
            Next
            Assert.True(p.WaitForExit(30000))
            Assert.Null(s.GetSetting("Boot", "WorkDir"))
        End Using
    End Sub

    ' 008.1 with Show_Logo: the logo (Form65) is shown once and the request removed.
    <Fact>
    Public Sub Start_ShowsTheLogoOnce()
        Using s As New Scratch(True)
            s.SetSetting("Temporary", "Show_Logo", "1")
            StartOC(s)
            Assert.Null(s.GetSetting("Temporary", "Show_Logo"))
        End Using
    End Sub

    ' 008.6 Restart_OCSZ: quick access is started again.
    <Fact>
    Public Sub Start_RestartsQuickAccess()
        Using s As New Scratch(True)
            s.SetSetting("Temporary", "Restart_OCSZ", "1")
            StartOC(s)
            Assert.True(s.Shown("OCSZ.exe", 20000))
            Assert.Null(s.GetSetting("Temporary", "Restart_OCSZ"))
        End Using
    End Sub

    ' 008.8 Current information (Form58) is shown once and noted as seen.
    <Fact>
    Public Sub Start_ShowsTheCurrentInformation()
        Using s As New Scratch(True)
            s.SetSetting("Temporary", "Curr_Info", "Neuigkeit|News")
            StartOC(s)
            Assert.NotNull(s.WaitWindow("^Aktuelle Information$", 20000))
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Temporary", "Curr_Info_Seen") = "Neuigkeit|News", 10000))
        End Using
    End Sub

    ' 008.47 View (F3): a text file goes to OCEdit in view mode.
    <Fact>
    Public Sub View_F3_TextOpensInOCEditViewMode()
        Using s As New Scratch(True)
            StartOC(s)
            Click(s, RowX, Row2)
            Keys(s, "F3")
            Assert.True(s.Shown("OCEdit.exe"" " & A(s) & "\text1.txt/v", 20000))
        End Using
    End Sub

    ' 008.47 View (F3): a picture opens in the viewer (Form35).
    <Fact>
    Public Sub View_F3_PictureOpensInTheViewer()
        Using s As New Scratch(True)
            Directory.CreateDirectory(A(s))
            File.WriteAllBytes(Path.Combine(A(s), "a-bild.png"), Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mNk+M9QDwADhgGAWjR9awAAAABJRU5ErkJggg=="))
            StartOC(s)
            Click(s, RowX, Row2)
            Keys(s, "F3")
            Assert.NotNull(s.WaitWindow("^a-bild.png - Betrachten$", 20000))
        End Using
    End Sub

    ' 008.30 Copy: the quick task copies the selected file into the other pane (Form5).
    <Fact>
    Public Sub Copy_QuickTaskCopiesIntoTheOtherPane()
        Using s As New Scratch(True)
            StartOC(s)
            Click(s, RowX, Row2)
            Click(s, 1167, 509)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(B(s), "text1.txt")), 20000))
            Assert.True(File.Exists(Path.Combine(A(s), "text1.txt")))
        End Using
    End Sub

    ' 008.31 Move: the quick task moves the selected file into the other pane (Form5).
    <Fact>
    Public Sub Move_QuickTaskMovesIntoTheOtherPane()
        Using s As New Scratch(True)
            StartOC(s)
            Click(s, RowX, Row3)
            Click(s, 1167, 530)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(B(s), "text2.txt")), 20000))
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(Path.Combine(A(s), "text2.txt")), 5000))
        End Using
    End Sub

    ' 008.32 Delete (Del): Form7 asks, Form6 deletes for good.
    <Fact>
    Public Sub Delete_DelConfirmedDeletesForGood()
        Using s As New Scratch(True)
            StartOC(s)
            Assert.NotNull(KeyFor(s, RowX, Row2, "Delete", "^L.*schen$"))
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(Path.Combine(A(s), "text1.txt")), 20000))
        End Using
    End Sub

    ' 008.32 Delete cancelled: nothing is deleted.
    <Fact>
    Public Sub Delete_CancelKeepsTheFile()
        Using s As New Scratch(True)
            StartOC(s)
            Assert.NotNull(KeyFor(s, RowX, Row2, "Delete", "^L.*schen$"))
            Keys(s, "Escape")
            Threading.Thread.Sleep(2000)
            Assert.True(File.Exists(Path.Combine(A(s), "text1.txt")))
        End Using
    End Sub

    ' 008.34 Rename (F2): one item is renamed in place in pane 1.
    <Fact>
    Public Sub Rename_F2_RenamesInPlace()
        Using s As New Scratch(True)
            StartOC(s)
            Click(s, RowX, Row3)
            Keys(s, "F2", "ctrl+a")
            s.Xdo("type neu.txt")
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(A(s), "neu.txt")), 10000))
            Assert.False(File.Exists(Path.Combine(A(s), "text2.txt")))
        End Using
    End Sub

    ' 008.34 Rename in pane 2 (ListView2's label edit handlers); a name that exists is refused.
    <Fact>
    Public Sub Rename_InPaneTwo_RefusesAnExistingName()
        Using s As New Scratch(True)
            StartOC(s)
            File.WriteAllText(Path.Combine(B(s), "b1.txt"), "1")
            File.WriteAllText(Path.Combine(B(s), "b2.txt"), "2")
            Click(s, Pane2X, Row1)
            Keys(s, "ctrl+r")
            Click(s, Pane2X, Row2)
            Keys(s, "F2", "ctrl+a")
            s.Xdo("type b1.txt")
            Keys(s, "Return")
            Assert.True(s.Shown("Die Datei konnte nicht umbenannt werden.", 10000))
            Keys(s, "Return")
            Click(s, Pane2X, Row2)
            Keys(s, "F2", "ctrl+a")
            s.Xdo("type b3.txt")
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(B(s), "b3.txt")), 10000))
            Assert.True(File.Exists(Path.Combine(B(s), "b1.txt")))
        End Using
    End Sub

    ' 008.50 Group select (Num+, Form4): the mask adds both text files to the selection; the copy task takes them.
    <Fact>
    Public Sub GroupSelect_MaskSelectsTheTextFiles()
        Using s As New Scratch(True)
            StartOC(s)
            Assert.NotNull(KeyFor(s, RowX, Row1, "KP_Add", "^Gruppe ausw.*hlen$"))
            s.Xdo("type *.txt")
            Keys(s, "Return")
            Threading.Thread.Sleep(1500)
            Click(s, 1167, 509)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(B(s), "text1.txt")) And File.Exists(Path.Combine(B(s), "text2.txt")), 20000))
        End Using
    End Sub

    ' 008.11 Open (Enter) a folder, then 008.37 new folder (F7, Form40) lands in it.
    <Fact>
    Public Sub Open_EnterOnFolder_ThenNewFolderInIt()
        Using s As New Scratch(True)
            StartOC(s)
            Click(s, RowX, Row1)
            Keys(s, "Return")
            Threading.Thread.Sleep(1500)
            Keys(s, "F7")
            Assert.NotNull(s.WaitWindow("^Neuer Ordner$", 20000))
            s.Xdo("type Neu1")
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(A(s), "Sub1", "Neu1")), 10000))
        End Using
    End Sub

    ' 008.12 Parent (Backspace): the pane shows the parent folder, where F7 then makes the folder.
    <Fact>
    Public Sub Parent_Backspace_ThenNewFolderThere()
        Using s As New Scratch(True)
            StartOC(s, backslashes:=True)
            Click(s, RowX, Row2)
            Keys(s, "BackSpace")
            Threading.Thread.Sleep(2000)
            Assert.NotNull(KeyFor(s, RowX, 200, "F7", "^Neuer Ordner$"))
            s.Xdo("type Oben")
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(s.Home, "Oben")), 10000))
        End Using
    End Sub

    ' 008.150 Help (F1): OCHelp is started.
    <Fact>
    Public Sub Help_F1_StartsOCHelp()
        Using s As New Scratch(True)
            StartOC(s)
            Click(s, RowX, Row2)
            Keys(s, "F1")
            Assert.True(s.Shown("OCHelp.exe", 20000))
        End Using
    End Sub

    ' 008.90 Normal search (Ctrl+F): the search of 009 is started.
    <Fact>
    Public Sub Search_CtrlF_HandsOverTo009()
        Using s As New Scratch(True)
            StartOC(s)
            Click(s, RowX, Row2)
            Keys(s, "ctrl+f")
            Assert.True(s.Shown("OCx64-x86-Ext.exe"" /search0", 20000))
        End Using
    End Sub

    ' Extras menu entries that hand over through the Timer3 launcher (execStr); the Extras menu sits at x 185.
    Friend Shared Sub Extras(s As Scratch, y As Integer)
        Click(s, 185, 53)
        Click(s, 295, y)
    End Sub

    ' 008.104 IP location: the page goes to the browser (explorer stand-in).
    <Fact>
    Public Sub Extras_IpLocationOpensThePage()
        Using s As New Scratch(True)
            StartOC(s)
            Extras(s, 267)
            Assert.True(Scratch.WaitFor(Function() s.WindowsPrograms().Contains("explorer.exe https://www.vendor.example/app/location/"), 20000))
        End Using
    End Sub

    ' 008.105 PC information: 009 is started with /pc.
    <Fact>
    Public Sub Extras_PcInfoHandsOverTo009()
        Using s As New Scratch(True)
            StartOC(s)
            Extras(s, 290)
            Assert.True(s.Shown("OCx64-x86-Ext.exe"" /pc", 20000))
        End Using
    End Sub

    ' 008.106 Calendar: 009 is started with /calendar.
    <Fact>
    Public Sub Extras_CalendarHandsOverTo009()
        Using s As New Scratch(True)
            StartOC(s)
            Extras(s, 313)
            Assert.True(s.Shown("OCx64-x86-Ext.exe"" /calendar", 20000))
        End Using
    End Sub

    ' 008.107 Notes: 009 is started with /notizzettel.
    <Fact>
    Public Sub Extras_NotesHandOverTo009()
        Using s As New Scratch(True)
            StartOC(s)
            Extras(s, 336)
            Assert.True(s.Shown("OCx64-x86-Ext.exe"" /notizzettel", 20000))
        End Using
    End Sub

    ' 008.46 Edit (F4) is one of the trial's functions: after the trial it is refused.
    <Fact>
    Public Sub Edit_F4_AfterTheTrial_IsRefused()
        Using s As New Scratch(True)
            StartOC(s)
            ' The refusal is a message box titled "Operation Center"; OCEdit is not started.
            Assert.NotNull(KeyFor(s, RowX, Row2, "F4", "^Operation Center$"))
            Assert.False(s.Shown("OCEdit.exe"" " & A(s), 3000))
        End Using
    End Sub

    ' 008.46 Edit (F4) within the trial: the text file opens in OCEdit.
    <Fact>
    Public Sub Edit_F4_InTheTrial_OpensOCEdit()
        Using s As New Scratch(True)
            StartOC(s, True)
            Dim started As Boolean = False
            For i As Integer = 1 To 3
                Click(s, RowX, Row2)
                Keys(s, "F4")
                started = s.Shown("OCEdit.exe"" " & A(s) & "\text1.txt", 8000)
                If started Then Exit For
            Next
            Assert.True(started)
        End Using
    End Sub

    ' 008.33 Secure delete (Datei menu) within the trial: Form48 overwrites and deletes the file.
    <Fact>
    Public Sub SecureDelete_InTheTrial_DeletesTheFile()
        Using s As New Scratch(True)
            StartOC(s, True)
            Click(s, RowX, Row2)
            Click(s, 46, 53)
            Click(s, 115, 125)
            Assert.NotNull(s.WaitWindow("^Sicher l.*schen$", 20000))
            Click(s, 703, 539)
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(Path.Combine(A(s), "text1.txt")), 20000))
        End Using
    End Sub

End Class
