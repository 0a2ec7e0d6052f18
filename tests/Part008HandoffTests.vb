' Jobs 008.91-008.161 of the main program: the menus and panel buttons that hand a tool to another part
' (009 switches, 005) or to a Windows program (the stand-in's log). Started as in Part008MainTests (store
' edition copy of bin/, scratch HOME); the trial's jobs (‡) start within the trial.
Public Class Part008HandoffTests

    ' Menu bar entries (x on the bar at y 53) and the x of their items.
    Private Const Extras As Integer = 185, ExtrasItem As Integer = 295
    Private Const Laufwerk As Integer = 262, LaufwerkItem As Integer = 320
    Private Const Fotos As Integer = 336, FotosItem As Integer = 383
    Private Const Assistenten As Integer = 420, AssistentenItem As Integer = 480
    Private Const Wechseln As Integer = 530, WechselnItem As Integer = 560
    Private Const Hilfe As Integer = 602, HilfeItem As Integer = 730

    Private Shared Sub Menu(s As Scratch, menuX As Integer, itemX As Integer, itemY As Integer)
        Part008MainTests.Click(s, menuX, 53)
        Part008MainTests.Click(s, itemX, itemY)
    End Sub

    ' The part 009 program was started with the switch.
    Private Shared Function Ext(s As Scratch, switch As String, Optional timeoutMs As Integer = 20000) As Boolean
        Return s.Shown("OCx64-x86-Ext.exe"" " & switch, timeoutMs)
    End Function

    Private Shared Function Logged(s As Scratch, line As String) As Boolean
        Return Scratch.WaitFor(Function() s.WindowsPrograms().Contains(line), 20000)
    End Function

    ' A scratch HOME where the program was started (trial: within the trial) and the menu item clicked.
    Private Shared Function Open(trial As Boolean, menuX As Integer, itemX As Integer, itemY As Integer) As Scratch
        Dim s As New Scratch(True)
        Try
            Part008MainTests.StartOC(s, trial)
            Menu(s, menuX, itemX, itemY)
        Catch
            s.Dispose()
            Throw
        End Try
        Return s
    End Function

    ' The item started 009 with the switch, and 009 shows the window (title pattern; Nothing: none checked).
    Private Shared Sub ExtJob(trial As Boolean, menuX As Integer, itemX As Integer, itemY As Integer, switch As String, title As String)
        Using s As Scratch = Open(trial, menuX, itemX, itemY)
            Assert.True(Ext(s, switch))
            If title IsNot Nothing Then Assert.NotNull(s.WaitWindow(title, 20000))
        End Using
    End Sub

    ' The item showed the window of its own form.
    Private Shared Sub WindowJob(trial As Boolean, menuX As Integer, itemX As Integer, itemY As Integer, title As String)
        Using s As Scratch = Open(trial, menuX, itemX, itemY)
            Assert.NotNull(s.WaitWindow(title, 20000))
        End Using
    End Sub

    ' The item ended at the Windows program stand-in with this line.
    Private Shared Sub LogJob(trial As Boolean, menuX As Integer, itemX As Integer, itemY As Integer, line As String)
        Using s As Scratch = Open(trial, menuX, itemX, itemY)
            Assert.True(Logged(s, line))
        End Using
    End Sub

    ' The Suchen panel (Alt+S, its toolbar ToolStrip4) and one of its buttons (y), hovered before the
    ' click; under Mono the first click on the panel may only close it, so it is opened again.
    Private Shared Sub SearchJob(y As Integer, switch As String)
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            Part008MainTests.Click(s, Part008MainTests.RowX, Part008MainTests.Row1)
            Dim started As Boolean = False
            For i As Integer = 1 To 4
                If s.Xdo("search --onlyvisible --name ""^ToolStrip4$""") = "" Then Part008MainTests.Keys(s, "alt+s")
                Threading.Thread.Sleep(600)
                s.Xdo("mousemove 190 " & y)
                Threading.Thread.Sleep(800)
                s.Xdo("click 1")
                started = Ext(s, switch, 5000)
                If started Then Exit For
            Next
            Assert.True(started)
            Assert.NotNull(s.WaitWindow("^Suche$", 20000))
        End Using
    End Sub

    ' 008.91 Search in descriptions (T17).
    <Fact>
    Public Sub Search_Descriptions_Opens009Search()
        SearchJob(139, "/search1")
    End Sub

    ' 008.92 Indexed search (T22).
    <Fact>
    Public Sub Search_Indexed_Opens009Search()
        SearchJob(159, "/search3")
    End Sub

    ' 008.93 Search for applications (T29).
    <Fact>
    Public Sub Search_Applications_Opens009Search()
        SearchJob(179, "/search2")
    End Sub

    ' 008.100 Tree view: Form16.
    <Fact>
    Public Sub Extras_TreeView_ShowsForm16()
        WindowJob(False, Extras, ExtrasItem, 113, "^Baumansicht$")
    End Sub

    ' 008.101 ASCII table.
    <Fact>
    Public Sub Extras_Ascii_Opens009Table()
        ExtJob(True, Extras, ExtrasItem, 191, "/ascii", "^ASCII-Code-Tabelle$")
    End Sub

    ' 008.102 Symbols and emojis.
    <Fact>
    Public Sub Extras_Symbols_Opens009Symbols()
        ExtJob(True, Extras, ExtrasItem, 214, "/symbole", "^Symbole und Emojis$")
    End Sub

    ' 008.103 Extended clipboard.
    <Fact>
    Public Sub Extras_Clipboard_Opens009Clipboard()
        ExtJob(True, Extras, ExtrasItem, 237, "/eclp", "^Erweiterte Zwischenablage$")
    End Sub

    ' 008.108 Options: Form25.
    <Fact>
    Public Sub Extras_Options_ShowsForm25()
        WindowJob(False, Extras, ExtrasItem, 371, "^Optionen$")
    End Sub

    ' ‡ after the trial: the ASCII table and the drive check are off.
    <Fact>
    Public Sub TrialEntries_AfterTheTrial_AreOff()
        Using s As Scratch = Open(False, Extras, ExtrasItem, 191)
            Part008MainTests.Keys(s, "Escape", "Escape")
            Menu(s, Laufwerk, LaufwerkItem, 150)
            Assert.False(Ext(s, "/ascii", 5000))
            Assert.False(Ext(s, "/checkdrive", 1000))
        End Using
    End Sub

    ' 008.110 Drive copy: Form20.
    <Fact>
    Public Sub Drive_Copy_ShowsForm20()
        WindowJob(True, Laufwerk, LaufwerkItem, 81, "^Laufwerk kopieren$")
    End Sub

    ' 008.111 Format: Form37, confirmed, ends at the format command.
    <Fact>
    Public Sub Drive_Format_ConfirmedRunsFormat()
        Using s As Scratch = Open(True, Laufwerk, LaufwerkItem, 104)
            Assert.NotNull(s.WaitWindow("^Laufwerk formatieren$", 20000))
            Part008MainTests.Click(s, 669, 534)
            Assert.True(s.Shown("gehen verloren. Fortfahren?", 10000))
            Part008MainTests.Click(s, 594, 524)
            Assert.True(Logged(s, "cmd.exe /k format "))
        End Using
    End Sub

    ' 008.112 Label: Form38.
    <Fact>
    Public Sub Drive_Label_ShowsForm38()
        WindowJob(True, Laufwerk, LaufwerkItem, 127, "^Laufwerk benennen$")
    End Sub

    ' 008.113 Check: 009 runs the check program on the pane's drive.
    <Fact>
    Public Sub Drive_Check_Runs009sCheck()
        Using s As Scratch = Open(True, Laufwerk, LaufwerkItem, 150)
            Assert.True(Ext(s, "/checkdrive"))
            Assert.True(Logged(s, "cmd.exe /k chkdsk "))
        End Using
    End Sub

    ' 008.114 Clean up.
    <Fact>
    Public Sub Drive_CleanUp_Opens009CleanUp()
        ExtJob(True, Laufwerk, LaufwerkItem, 182, "/bereinigen", "^Laufwerk bereinigen$")
    End Sub

    ' 008.115 Usage.
    <Fact>
    Public Sub Drive_Usage_Opens009Usage()
        ExtJob(True, Laufwerk, LaufwerkItem, 205, "/speicherbelegung", "^Speicherbelegung$")
    End Sub

    ' 008.116 Folder as drive: Form44 hands the pane's folder to subst.
    <Fact>
    Public Sub Drive_FolderAsDrive_RunsSubst()
        Using s As Scratch = Open(True, Laufwerk, LaufwerkItem, 228)
            Assert.NotNull(s.WaitWindow("^Diesen Ordner als Laufwerk", 20000))
            Part008MainTests.Click(s, 562, 67)
            Assert.True(Logged(s, "subst A: " & Part008MainTests.A(s)))
        End Using
    End Sub

    ' 008.117 Network drive.
    <Fact>
    Public Sub Drive_NetworkDrive_RunsConnect()
        LogJob(False, Laufwerk, LaufwerkItem, 259, "RUNDLL32.EXE Shell32,SHHelpShortcuts_RunDLL Connect")
    End Sub

    ' 008.118 Safe removal.
    <Fact>
    Public Sub Drive_SafeRemoval_RunsHotplug()
        LogJob(False, Laufwerk, LaufwerkItem, 282, "RUNDLL32.EXE Shell32,Control_RunDLL hotplug.dll")
    End Sub

    ' 008.119 Optimise.
    <Fact>
    Public Sub Drive_Optimise_RunsDfrgui()
        LogJob(False, Laufwerk, LaufwerkItem, 305, "System32\dfrgui.exe")
    End Sub

    ' 008.120 Slide show: with one item selected, the pane's pictures are listed and 009 shows them.
    <Fact>
    Public Sub Photos_SlideShow_ShowsThePanesPicturesIn009()
        Using s As New Scratch(True)
            Directory.CreateDirectory(Part008MainTests.A(s))
            File.WriteAllBytes(Path.Combine(Part008MainTests.A(s), "a-bild.png"), Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mNk+M9QDwADhgGAWjR9awAAAABJRU5ErkJggg=="))
            Part008MainTests.StartOC(s, True)
            Part008MainTests.Click(s, Part008MainTests.RowX, Part008MainTests.Row2)
            Menu(s, Fotos, FotosItem, 81)
            Assert.True(Ext(s, "/slideshow"))
            Dim liste As String = File.ReadAllText(Path.Combine(s.User, "~slideshow.tmp"))
            Assert.Contains("a-bild.png", liste)
            Assert.DoesNotContain("text1.txt", liste)
            Assert.NotNull(s.WaitWindow("^Dia-Schau - a-bild.png$", 30000))
        End Using
    End Sub

    ' 008.122 Photo manager: part 005 opens the pane's folder.
    <Fact>
    Public Sub Photos_PhotoManager_Opens005()
        Using s As Scratch = Open(True, Fotos, FotosItem, 136)
            Assert.True(s.Shown("OCPhoto.exe"" " & Part008MainTests.A(s), 20000))
            Assert.NotNull(s.WaitWindow("Fotoverwaltung$", 30000))
        End Using
    End Sub

    ' 008.130 Data recovery.
    <Fact>
    Public Sub Assistants_DataRecovery_Opens009()
        ExtJob(True, Assistenten, AssistentenItem, 81, "/datenrettung", "^Datenrettung$")
    End Sub

    ' 008.131 Units: Form53.
    <Fact>
    Public Sub Assistants_Units_ShowsForm53()
        WindowJob(True, Assistenten, AssistentenItem, 104, "^Datenmengen umrechnen$")
    End Sub

    ' 008.132 Downloads.
    <Fact>
    Public Sub Assistants_Downloads_Opens009()
        ExtJob(True, Assistenten, AssistentenItem, 127, "/download", "^Download-Manager$")
    End Sub

    ' 008.133 Export list of the pane's folder.
    <Fact>
    Public Sub Assistants_ExportList_Opens009WithTheFolder()
        Using s As Scratch = Open(True, Assistenten, AssistentenItem, 159)
            Assert.True(Ext(s, "/export" & Part008MainTests.A(s)))
            Assert.NotNull(s.WaitWindow("^Dateiliste exportieren$", 20000))
        End Using
    End Sub

    ' 008.134 Duplicates in the pane's folder.
    <Fact>
    Public Sub Assistants_Duplicates_Opens009WithTheFolder()
        Using s As Scratch = Open(True, Assistenten, AssistentenItem, 182)
            Assert.True(Ext(s, "/multiplefiles" & Part008MainTests.A(s)))
            Assert.NotNull(s.WaitWindow("^Mehrfach vorhandene Dateien$", 20000))
        End Using
    End Sub

    ' 008.135 USB download: Form32.
    <Fact>
    Public Sub Assistants_UsbDownload_ShowsForm32()
        WindowJob(False, Assistenten, AssistentenItem, 205, "^Dateien von USB-Ger.*t herunterladen$")
    End Sub

    ' 008.136 Colour value.
    <Fact>
    Public Sub Assistants_ColourValue_Opens009()
        ExtJob(True, Assistenten, AssistentenItem, 237, "/color", "^Farbwert ermitteln$")
    End Sub

    ' 008.137 Website download.
    <Fact>
    Public Sub Assistants_Website_Opens009()
        ExtJob(True, Assistenten, AssistentenItem, 260, "/website", "^Website herunterladen$")
    End Sub

    ' 008.138 Audio recording.
    <Fact>
    Public Sub Assistants_Audio_Opens009()
        ExtJob(True, Assistenten, AssistentenItem, 283, "/audiorec", "^Audioaufnahme$")
    End Sub

    ' 008.139 Screen capture.
    <Fact>
    Public Sub Assistants_ScreenCapture_Opens009()
        ExtJob(True, Assistenten, AssistentenItem, 306, "/capture", "^Bildschirmfoto$")
    End Sub

    ' 008.140 Command prompt: the batch file opens cmd in the pane's folder; it runs through cmd.exe.
    <Fact>
    Public Sub System_CommandPrompt_RunsCmdInThePanesFolder()
        Using s As Scratch = Open(False, Wechseln, WechselnItem, 259)
            Assert.True(Logged(s, "cmd.exe /c " & Path.Combine(s.User, "~runcmd.bat")))
            Dim bat As String = File.ReadAllText(Path.Combine(s.User, "~runcmd.bat"))
            Assert.Contains("@chdir """ & Part008MainTests.A(s), bat)
            Assert.Contains("@cmd", bat)
        End Using
    End Sub

    ' 008.141 Uninstall and 008.142 control panel: outside Windows 7/8 both write ~runsettings.bat with
    ' the settings app's page and run it through cmd.exe.
    <Fact>
    Public Sub System_UninstallAndControlPanel_OpenTheSettingsPages()
        Using s As Scratch = Open(False, Wechseln, WechselnItem, 290)
            Dim zeile As String = "cmd.exe /c " & Path.Combine(s.User, "~runsettings.bat")
            Assert.True(Logged(s, zeile))
            Assert.Equal("@start ms-settings:appsfeatures", File.ReadAllText(Path.Combine(s.User, "~runsettings.bat")).Trim())
            Menu(s, Wechseln, WechselnItem, 313)
            Assert.True(Scratch.WaitFor(Function() s.WindowsPrograms().Split({zeile}, StringSplitOptions.None).Length = 3, 20000))
            Assert.Equal("@start ms-settings:", File.ReadAllText(Path.Combine(s.User, "~runsettings.bat")).Trim())
        End Using
    End Sub

    ' 008.151 Updates in the store edition: the store note.
    <Fact>
    Public Sub Help_Updates_StoreEditionPointsToTheStore()
        Using s As Scratch = Open(False, Hilfe, HilfeItem, 104)
            Assert.True(s.Shown("über den Microsoft Store ab.", 20000))
        End Using
    End Sub

    ' 008.152 Web page.
    <Fact>
    Public Sub Help_WebPage_OpensThePage()
        LogJob(False, Hilfe, HilfeItem, 126, "explorer https://www.softwarehaus.example/operationcenter/")
    End Sub

    ' 008.153 Privacy statement.
    <Fact>
    Public Sub Help_Privacy_OpensThePage()
        LogJob(False, Hilfe, HilfeItem, 249, "explorer https://www.softwarehaus.example/datenschutz.php")
    End Sub

    ' 008.154 Newsletter.
    <Fact>
    Public Sub Help_Newsletter_OpensThePage()
        LogJob(False, Hilfe, HilfeItem, 217, "explorer https://www.softwarehaus.example/newsletter/")
    End Sub

    ' 008.155 Store rating.
    <Fact>
    Public Sub Help_StoreRating_OpensTheStore()
        LogJob(False, Hilfe, HilfeItem, 148, "explorer.exe ms-windows-store://pdp/")
    End Sub

    ' 008.156 Feedback.
    <Fact>
    Public Sub Help_Feedback_Opens009()
        ExtJob(False, Hilfe, HilfeItem, 171, "/feedback", "^Feedback$")
    End Sub

    ' 008.157 Recommend: a mail.
    <Fact>
    Public Sub Help_Recommend_WritesAMail()
        LogJob(False, Hilfe, HilfeItem, 194, "explorer.exe mailto:?subject=Empfehlung")
    End Sub

    ' 008.159 About: Form55.
    <Fact>
    Public Sub Help_About_ShowsForm55()
        WindowJob(False, Hilfe, HilfeItem, 272, "ber Operation Center$")
    End Sub

    ' 008.160 Buy code (the menu bar entry within the trial): the shop page.
    <Fact>
    Public Sub Help_BuyCode_InTheTrial_OpensTheShop()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            Part008MainTests.Click(s, 724, 53)
            Assert.True(Logged(s, "explorer https://www.brisario.example/operationcenter/kaufen.php"))
        End Using
    End Sub

    ' 008.161 Enter code: Form36.
    <Fact>
    Public Sub Help_EnterCode_ShowsForm36()
        WindowJob(False, Hilfe, HilfeItem, 295, "^Freischaltcode eingeben$")
    End Sub

End Class
