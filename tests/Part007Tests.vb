' Tests of 007_OCSZ, the quick access window (OCSZ.exe): each starts the program on its own display in a scratch HOME,
' works it with xdotool (under Mono every control with a text is an X window of that name) and checks what the job leaves.

' A started quick access window and everything it needs around it.
Friend Class Part007Schnellzugriff
    Implements IDisposable

    Public ReadOnly S As New Scratch(True, True)
    Public Fenster As String
    Private http As System.Net.HttpListener

    ' The cleanup check (009 in the background) stays off unless a test wants it.
    Public Sub New(Optional bereinigung As Boolean = False)
        If Not bereinigung Then S.SetSetting("Settings", "Bereinigung", "0")
    End Sub

    Public Sub Starte()
        S.Start("OCSZ.exe")
        Fenster = S.WaitWindow("^Schnellzugriff$")
        Assert.NotNull(Fenster)
    End Sub

    ' Clicks into the visible control or window whose name matches, x/y from its top left corner.
    Public Sub Klick(muster As String, Optional x As Integer = 5, Optional y As Integer = 5)
        Dim id As String = S.WaitWindow(muster)
        Assert.NotNull(id)
        S.Xdo("mousemove --window " & id & " " & x & " " & y & " click 1")
    End Sub

    ' What the started programs printed so far (message boxes and Shell calls).
    Public Function Ausgabe() As String
        SyncLock S.Output
            Return S.Output.ToString()
        End SyncLock
    End Function

    Public Function Sichtbar(muster As String, Optional ms As Integer = 15000) As Boolean
        Return Scratch.WaitFor(Function() S.Xdo("search --onlyvisible --name """ & muster & """") <> "", ms)
    End Function

    Public Function Weg(muster As String, Optional ms As Integer = 15000) As Boolean
        Return Scratch.WaitFor(Function() S.Xdo("search --onlyvisible --name """ & muster & """") = "", ms)
    End Function

    ' Width and height of the quick access window.
    Public Function Groesse() As Integer()
        Dim m = Text.RegularExpressions.Regex.Match(S.Xdo("getwindowgeometry " & Fenster), "Geometry: (\d+)x(\d+)")
        Return {CInt(m.Groups(1).Value), CInt(m.Groups(2).Value)}
    End Function

    ' Opens the settings dialog from the quick access window.
    Public Sub Einstellungen()
        Klick("^&Einstellungen$")
        Assert.True(Sichtbar("^Einstellungen$"))
        Threading.Thread.Sleep(500)
    End Sub

    ' A local HTTP server on 127.0.0.1 that answers every path from the table; returns its base address.
    Public Function Server(seiten As Dictionary(Of String, String)) As String
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        http = New System.Net.HttpListener()
        http.Prefixes.Add("http://127.0.0.1:" & port & "/")
        http.Start()
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Do
                                                  Dim c = http.GetContext()
                                                  Dim b = Text.Encoding.UTF8.GetBytes(If(seiten.ContainsKey(c.Request.Url.AbsolutePath), seiten(c.Request.Url.AbsolutePath), ""))
                                                  c.Response.StatusCode = If(seiten.ContainsKey(c.Request.Url.AbsolutePath), 200, 404)
                                                  c.Response.OutputStream.Write(b, 0, b.Length)
                                                  c.Response.Close()
                                              Loop
                                          Catch
                                          End Try
                                      End Sub)
        t.IsBackground = True
        t.Start()
        Return "http://127.0.0.1:" & port
    End Function

    ' A bookmark as Operation Center writes it: target, then the check number over a salted string.
    Public Sub Lesezeichen(name As String, ziel As String, Optional verfaelscht As Integer = 0)
        Dim t As String = "000080300000005760000932j" & ziel & Strings.Left(ziel, 11) & "604339000" & name & "0400021700800"
        Dim summe As Integer = 12 + verfaelscht
        For Each c As Char In t
            summe += Asc(c)
        Next
        File.WriteAllText(Path.Combine(S.User, name & ".Bookmark"), ziel & vbCrLf & summe & vbCrLf)
    End Sub

    ' Ends the programs started on the way (help, FTP client, Operation Center, cleanup), then the scratch place.
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If http IsNot Nothing Then http.Close()
        Catch
        End Try
        For Each p As Process In Process.GetProcesses()
            Try
                If File.ReadAllText("/proc/" & p.Id & "/environ").Contains("HOME=" & S.Home & vbNullChar) Then p.Kill()
            Catch
            End Try
        Next
        S.Dispose()
    End Sub
End Class

Public Class Part007SettingsTests
    ' 007.1: OK in the settings saves every option and applies it.
    <Fact>
    Public Sub SettingsOkSavesTheOptions()
        Using q As New Part007Schnellzugriff()
            q.Starte()
            q.Einstellungen()
            q.S.Xdo("key Return")
            Assert.True(q.Weg("^Einstellungen$"))
            Assert.Equal("1", q.S.GetSetting("Settings", "Analoguhr"))
            Assert.Equal("0", q.S.GetSetting("Settings", "Weltzeit"))
            Assert.Equal("5", q.S.GetSetting("Settings", "RSS_next"))
            Assert.Equal("15", q.S.GetSetting("Settings", "RSS_refresh"))
        End Using
    End Sub

    ' 007.1: a "next message" value outside 2-9 is refused with a message and nothing is saved.
    <Fact>
    Public Sub SettingsOkRefusesANextMessageValueOutside2To9()
        Using q As New Part007Schnellzugriff()
            q.S.SetSetting("Settings", "RSS_next", "1")
            q.Starte()
            q.Einstellungen()
            q.S.Xdo("key Return")
            Assert.True(q.S.Shown("einen Wert zwischen 2 und 9"))
            Assert.Null(q.S.GetSetting("Settings", "Analoguhr"))
        End Using
    End Sub

    ' 007.2: Esc closes the settings without saving.
    <Fact>
    Public Sub SettingsCancelSavesNothing()
        Using q As New Part007Schnellzugriff()
            q.Starte()
            q.Einstellungen()
            q.S.Xdo("key Escape")
            Assert.True(q.Weg("^Einstellungen$"))
            Assert.Null(q.S.GetSetting("Settings", "Analoguhr"))
        End Using
    End Sub

    ' 007.3: "Interesting RSS feeds..." loads the list from the data file, and the chosen feed's address is kept.
    <Fact>
    Public Sub SuggestedFeedsFillTheListAndTheChoiceIsKept()
        Using q As New Part007Schnellzugriff()
            Dim basis As String = q.Server(New Dictionary(Of String, String) From {
                {"/data", "#Operation Center x64 Platform - Data File" & vbLf & "x" & vbLf & "#" & vbLf & "y" & vbLf & "#" & vbLf &
                          "Nachrichten" & vbLf & "http://127.0.0.1/nachrichten.xml" & vbLf & "DE" & vbLf & "-" & vbLf & "#" & vbLf}})
            q.S.SetSetting("Settings", "Data_File_URL", basis & "/data")
            q.Starte()
            q.Einstellungen()
            q.S.Xdo("key Tab Tab Tab Tab Tab Tab Down")
            Assert.True(q.Sichtbar("^Interessante RSS-Feeds$"))
            q.S.Xdo("key Return")
            Assert.True(Scratch.WaitFor(Function() q.S.GetSetting("Settings", "RSS_URL") = "http://127.0.0.1/nachrichten.xml"))
            Assert.False(File.Exists(Path.Combine(q.S.User, "OC64_data_file")))
        End Using
    End Sub

    ' 007.3: with the program's Internet access switched off, nothing is loaded.
    <Fact>
    Public Sub SuggestedFeedsSayWhenInternetAccessIsOff()
        Using q As New Part007Schnellzugriff()
            q.S.SetSetting("Settings", "Longer_Timeout", "9")
            q.Starte()
            q.Einstellungen()
            q.S.Xdo("key Tab Tab Tab Tab Tab Tab Down")
            Assert.True(q.S.Shown("Internet-Zugriff ist zurzeit deaktiviert"))
        End Using
    End Sub

    ' 007.4: F1 in the settings starts the help.
    <Fact>
    Public Sub F1InTheSettingsStartsTheHelp()
        Using q As New Part007Schnellzugriff()
            q.Starte()
            q.Einstellungen()
            q.S.Xdo("key F1")
            Assert.True(q.S.Shown("OCHelp.exe"))
        End Using
    End Sub
End Class

Public Class Part007OverlayTests
    ' 007.5: a text file changed after the start is listed under the recent documents and opens with a click. The watch
    ' covers the folder above HOME (its own here), where the program writes too, so the entries are tried one by one
    ' (chosen with the keys, opened with a click beside the list).
    <Fact>
    Public Sub RecentDocumentsListAChangedFileThatOpensOnClick()
        Using q As New Part007Schnellzugriff()
            Dim notiz As String = Path.Combine(q.S.Home, "..", "appdata", "Notiz.txt")
            Directory.CreateDirectory(Path.GetDirectoryName(notiz))
            q.Starte()
            Threading.Thread.Sleep(1000)
            ' A file under the profile's appdata folder, which would come first, is left out of the list.
            File.WriteAllText(notiz, "Hallo")
            File.AppendAllText(notiz, " Welt")
            Threading.Thread.Sleep(1100)
            Dim brief As String = Path.Combine(q.S.Home, "Brief.txt")
            File.WriteAllText(brief, "Hallo")
            File.AppendAllText(brief, " Welt")
            Threading.Thread.Sleep(1000)
            For eintrag As Integer = 0 To 9
                q.Klick("^&Dokumente$")
                Assert.True(q.Sichtbar("^Zuletzt bearbeitete Dateien$"))
                Threading.Thread.Sleep(1500)
                q.S.Xdo("key Home" & String.Concat(Enumerable.Repeat(" Down", eintrag)))
                Dim vorher As String = q.S.WindowsPrograms()
                q.Klick("^Zuletzt bearbeitete Dateien$", 10, 10)
                If Not Scratch.WaitFor(Function() q.S.WindowsPrograms() <> vorher, 5000) Then Exit For
                If q.S.WindowsPrograms().Contains("explorer.exe " & brief) Then Exit For
            Next
            Assert.Contains("explorer.exe " & brief, q.S.WindowsPrograms())
            Assert.DoesNotContain("Notiz.txt", q.S.WindowsPrograms())
        End Using
    End Sub

    ' 007.6: a folder bookmark hands the folder to Operation Center.
    <Fact>
    Public Sub FolderBookmarkOpensOperationCenterThere()
        Using q As New Part007Schnellzugriff()
            Directory.CreateDirectory(Path.Combine(q.S.Home, "Ablage"))
            q.Lesezeichen("Ablage", Path.Combine(q.S.Home, "Ablage"))
            q.Starte()
            q.Klick("^&Lesezeichen$")
            Threading.Thread.Sleep(1500)
            q.Klick("^Zuletzt bearbeitete Dateien$", 105, 70)
            ' A running Operation Center (any on this machine, by its process name) gets a message instead.
            Assert.True(Scratch.WaitFor(Function() q.Ausgabe().Contains("OCx64-x86.exe") OrElse q.Ausgabe().Contains("wird bereits ausgef")))
            If q.Ausgabe().Contains("OCx64-x86.exe") Then Assert.Equal(Path.Combine(q.S.Home, "Ablage") & "\", q.S.GetSetting("Settings", "LastDirectory"))
        End Using
    End Sub

    ' 007.6: an ftp:// bookmark starts the FTP client with the address.
    <Fact>
    Public Sub FtpBookmarkStartsTheFtpClient()
        Using q As New Part007Schnellzugriff()
            q.Lesezeichen("Server", "ftp://127.0.0.1:2121/")
            q.Starte()
            q.Klick("^&Lesezeichen$")
            Threading.Thread.Sleep(1500)
            q.Klick("^Zuletzt bearbeitete Dateien$", 105, 70)
            ' A running FTP client (any on this machine, by its process name) gets a message instead.
            Assert.True(Scratch.WaitFor(Function() q.Ausgabe().Contains("JALMETEC.exe"" ""ftp://127.0.0.1:2121/""") OrElse q.Ausgabe().Contains("FTP-Klient wird bereits")))
        End Using
    End Sub

    ' 007.6: a bookmark whose target is gone is removed when the user agrees.
    <Fact>
    Public Sub BookmarkWithAMissingTargetIsRemovedOnYes()
        Using q As New Part007Schnellzugriff()
            q.Lesezeichen("Alt", Path.Combine(q.S.Home, "gibt-es-nicht.txt"))
            q.Starte()
            q.Klick("^&Lesezeichen$")
            Threading.Thread.Sleep(1500)
            q.Klick("^Zuletzt bearbeitete Dateien$", 105, 70)
            Assert.True(q.S.Shown("existiert nicht mehr"))
            q.Klick("^(Yes|Ja)$")
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(Path.Combine(q.S.User, "Alt.Bookmark"))))
        End Using
    End Sub

    ' 007.6: a bookmark whose check number does not fit is refused.
    <Fact>
    Public Sub TamperedBookmarkIsRefused()
        Using q As New Part007Schnellzugriff()
            Directory.CreateDirectory(Path.Combine(q.S.Home, "Ablage"))
            q.Lesezeichen("Ablage", Path.Combine(q.S.Home, "Ablage"), 1)
            q.Starte()
            q.Klick("^&Lesezeichen$")
            Threading.Thread.Sleep(1500)
            q.Klick("^Zuletzt bearbeitete Dateien$", 105, 70)
            Assert.True(q.S.Shown("Dieses Lesezeichen ist besch"))
            Assert.Null(q.S.GetSetting("Settings", "LastDirectory"))
        End Using
    End Sub

    ' 007.7: Esc closes the overlay.
    <Fact>
    Public Sub EscClosesTheOverlay()
        Using q As New Part007Schnellzugriff()
            q.Starte()
            q.Klick("^&Lesezeichen$")
            Assert.True(q.Sichtbar("^Zuletzt bearbeitete Dateien$"))
            Threading.Thread.Sleep(1500)
            q.S.Xdo("key Escape")
            Assert.True(q.Weg("^Zuletzt bearbeitete Dateien$"))
        End Using
    End Sub

    ' 007.8: the unregistered version shows its note, whose buy link opens the buy page and closes it.
    <Fact>
    Public Sub UnregisteredNoteLinksToTheBuyPage()
        Using q As New Part007Schnellzugriff()
            q.Starte()
            q.Klick("^Jetzt Freischaltcode kaufen$")
            Assert.True(Scratch.WaitFor(Function() q.S.WindowsPrograms().Contains("kaufen.php")))
            Assert.True(q.Weg("^Sie verwenden die unregistrierte Version"))
        End Using
    End Sub

    ' 007.8: the note closes by itself after 15 s.
    <Fact>
    Public Sub UnregisteredNoteClosesByItself()
        Using q As New Part007Schnellzugriff()
            q.Starte()
            Assert.True(q.Sichtbar("^Sie verwenden die unregistrierte Version"))
            Assert.True(q.Weg("^Sie verwenden die unregistrierte Version", 25000))
        End Using
    End Sub
End Class

Public Class Part007WindowTests
    ' 007.10: started from Operation Center, one copy runs, the flag is cleared, and Quit_all ends it.
    <Fact>
    Public Sub ResidentCopyIsAloneAndEndsOnQuitAll()
        Using q As New Part007Schnellzugriff()
            q.S.SetSetting("Temporary", "OCSZ_Quick", "1")
            q.Starte()
            Assert.Null(q.S.GetSetting("Temporary", "OCSZ_Quick"))
            Assert.Equal(0, q.S.Run("OCSZ.exe", "", 20000))
            q.S.SetSetting("Temporary", "Quit_all", "1")
            Assert.True(Scratch.WaitFor(Function() q.S.GetSetting("Temporary", "OCSZ_PID") Is Nothing AndAlso q.S.Xdo("search --name ""^Schnellzugriff$""") = ""))
        End Using
    End Sub

    ' 007.10: a Quit_all left over from an earlier session does not end a new start.
    <Fact>
    Public Sub LeftOverQuitAllDoesNotEndTheStart()
        Using q As New Part007Schnellzugriff()
            q.S.SetSetting("Temporary", "Quit_all", "1")
            q.Starte()
            Threading.Thread.Sleep(3000)
            Assert.True(q.Sichtbar("^Schnellzugriff$", 1000))
        End Using
    End Sub

    ' 007.11: a start from Operation Center registers the start at logon.
    <Fact>
    Public Sub StartFromOperationCenterRegistersTheLogonStart()
        Using q As New Part007Schnellzugriff()
            q.S.SetSetting("Temporary", "OCSZ_Quick", "1")
            q.Starte()
            Dim eintrag As String = Path.Combine(q.S.Home, ".config", "autostart", "OCSZ.desktop")
            Assert.True(Scratch.WaitFor(Function() File.Exists(eintrag)))
            Assert.Contains("OCSZ.exe", File.ReadAllText(eintrag))
        End Using
    End Sub

    ' 007.12: the analogue clock takes its place in the window, and Analoguhr 0 removes it.
    <Fact>
    Public Sub AnalogueClockFollowsItsSetting()
        Dim mitUhr, ohneUhr As Integer
        Using q As New Part007Schnellzugriff()
            q.Starte()
            mitUhr = q.Groesse()(1)
        End Using
        Using q As New Part007Schnellzugriff()
            q.S.SetSetting("Settings", "Analoguhr", "0")
            q.Starte()
            ohneUhr = q.Groesse()(1)
        End Using
        Assert.True(mitUhr > ohneUhr + 100, mitUhr & " / " & ohneUhr)
    End Sub

    ' 007.13: the world time shows with Weltzeit 1 and the user data file, and not without the file.
    <Fact>
    Public Sub WorldTimeNeedsItsSettingAndTheDataFile()
        Using q As New Part007Schnellzugriff()
            q.S.SetSetting("Settings", "Weltzeit", "1")
            q.Starte()
            Assert.False(q.Sichtbar("^Sydney:", 2000))
        End Using
        Using q As New Part007Schnellzugriff()
            q.S.SetSetting("Settings", "Weltzeit", "1")
            File.WriteAllBytes(Path.Combine(q.S.User, "OCSZ.data"), New Byte(280000) {})
            q.Starte()
            Assert.True(q.Sichtbar("^Sydney:"))
            Assert.True(q.Sichtbar("^London:"))
        End Using
    End Sub

    ' 007.14: the world map from the user folder is shown and a click enlarges it.
    <Fact>
    Public Sub WorldMapIsShownAndEnlargedOnClick()
        Using q As New Part007Schnellzugriff()
            ' A 4x2 GIF stands for the map that Operation Center fetches.
            File.WriteAllBytes(Path.Combine(q.S.User, "Worldmap"), Convert.FromBase64String("R0lGODlhBAACAPAAADNmmQAAACH5BAAAAAAALAAAAAAEAAIAAAIDhG8FADs="))
            q.Starte()
            Dim klein = q.Groesse()
            ' The map lies just above the free space line at the bottom.
            q.Klick("^Schnellzugriff$", 50, klein(1) - 60)
            Assert.True(Scratch.WaitFor(Function() q.Groesse()(0) > klein(0) + 200))
        End Using
    End Sub

    ' 007.15: the free space line follows Systemparameter.
    <Fact>
    Public Sub FreeSpaceFollowsItsSetting()
        Using q As New Part007Schnellzugriff()
            q.Starte()
            Assert.True(q.Sichtbar("^Freier Speicher \(/\): [0-9.,]+ GB von [0-9.,]+ GB$"))
        End Using
        Using q As New Part007Schnellzugriff()
            q.S.SetSetting("Settings", "Systemparameter", "0")
            q.Starte()
            Assert.False(q.Sichtbar("^Freier Speicher", 2000))
        End Using
    End Sub

    ' 007.16: with cleanup on, 009 is asked for the reclaimable size in the background.
    <Fact>
    Public Sub CleanupCheckAsksOperationCenterExt()
        Using q As New Part007Schnellzugriff(True)
            q.Starte()
            Assert.True(q.S.Shown(" /sysclean0]", 30000))
        End Using
    End Sub

    ' 007.16: a reclaimable size from 500 MB on is recommended once, and the link starts the cleanup.
    <Fact>
    Public Sub CleanupIsRecommendedAndStarted()
        Using q As New Part007Schnellzugriff(True)
            q.S.SetSetting("Temporary", "Check_Clean", "1")
            q.S.SetSetting("Temporary", "Can_Clean", "734003200")
            q.Starte()
            Assert.True(q.Sichtbar("^Bereinigung empfohlen: 700 MB", 30000))
            Assert.Equal("1", q.S.GetSetting("Temporary", "Can_Clean_Msg"))
            Assert.Null(q.S.GetSetting("Temporary", "Check_Clean"))
            q.Klick("^Bereinigung empfohlen")
            Assert.True(q.S.Shown("OCx64-x86-Ext.exe"" /sysclean]"))
        End Using
    End Sub

    ' 007.17: the ticker shows the feed's headlines one after the other.
    <Fact>
    Public Sub NewsTickerShowsTheFeedsHeadlines()
        Using q As New Part007Schnellzugriff()
            Dim basis As String = q.Server(New Dictionary(Of String, String) From {
                {"/feed.xml", "<?xml version=""1.0""?><rss version=""2.0""><channel><title>T</title>" &
                              "<item><title>Erste Nachricht</title><link>http://127.0.0.1/1</link></item>" &
                              "<item><title>Zweite Nachricht</title><link>http://127.0.0.1/2</link></item></channel></rss>"}})
            q.S.SetSetting("Settings", "RSS_URL", basis & "/feed.xml")
            q.S.SetSetting("Settings", "RSS_next", "2")
            q.Starte()
            Assert.True(q.Sichtbar("^Erste Nachricht$"))
            Assert.True(q.Sichtbar("^Zweite Nachricht$"))
        End Using
    End Sub

    ' 007.17: with the program's Internet access switched off, the feed is not loaded.
    <Fact>
    Public Sub NewsTickerStaysOffWithoutInternetAccess()
        Using q As New Part007Schnellzugriff()
            Dim basis As String = q.Server(New Dictionary(Of String, String) From {
                {"/feed.xml", "<rss version=""2.0""><channel><item><title>Erste Nachricht</title></item></channel></rss>"}})
            q.S.SetSetting("Settings", "RSS_URL", basis & "/feed.xml")
            q.S.SetSetting("Settings", "Longer_Timeout", "9")
            q.Starte()
            Assert.False(q.Sichtbar("^Erste Nachricht$", 4000))
        End Using
    End Sub
End Class
