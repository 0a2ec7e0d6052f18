' The helper's mode windows, each started with the switch its callers send.
Public Class Part009WindowTests

    ''' <summary>
    ''' /bereinigenc and /sysclean are expected to open the same window; ".*" matches any text where
    ''' a title has an umlaut, so the match does not depend on how it is encoded.
    ''' </summary>
    <Theory>
    <InlineData("/search0", "^Normale Suche$")>
    <InlineData("/search1", "^Beschreibung enth.*lt:$")>
    <InlineData("/search3", "^Index jetzt aktualisieren$")>
    <InlineData("/export{home}", "^Dateiliste exportieren$")>
    <InlineData("/multiplefiles{home}", "^Mehrfach vorhandene Dateien$")>
    <InlineData("/calendar", "^Kalender$")>
    <InlineData("/website", "^Website herunterladen$")>
    <InlineData("/datenrettung", "^Datenrettung$")>
    <InlineData("/bereinigenc", "^Laufwerk bereinigen$")>
    <InlineData("/sysclean", "^Laufwerk bereinigen$")>
    <InlineData("/capture", "^Bildschirmfoto$")>
    <InlineData("/audiorec", "^Audioaufnahme$")>
    <InlineData("/textbausteine", "^Textbausteine$")>
    Public Sub Switch_OpensItsWindow(switch As String, title As String)
        Using x As New Part009Ext()
            ' {home} becomes Home plus "/", written straight after the switch with no space, e.g.
            ' "/export" & Home & "/".
            x.Start(switch.Replace("{home}", x.S.Home & "/"))
            Assert.True(x.Shown(title), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub UnknownSwitch_Ends()
        Using x As New Part009Ext()
            ' An unknown switch must let RunHidden report True within 20 s.
            Assert.True(x.RunHidden("/unbekannt", 20000))
        End Using
    End Sub

    <Fact>
    Public Sub Search0_FindsTheNamedFile_AndOpensItByDoubleClick()
        Using x As New Part009Ext()
            Directory.CreateDirectory(Path.Combine(x.S.Home, "docs"))
            ' The capital U: the name search ignores case, as on Windows.
            File.WriteAllText(Path.Combine(x.S.Home, "docs", "Urlaub2.jpg"), "x")
            ' Does not match "urlaub"; the log must not name it after the double-click.
            File.WriteAllText(Path.Combine(x.S.Home, "docs", "anderes.txt"), "x")
            x.Start("/search0")
            Assert.True(x.Shown("^Suche starten$"), x.Names())
            Threading.Thread.Sleep(1000)
            x.Click(250, 298)
            x.Type("urlaub")
            x.Click(471, 344)
            x.Click(1008, 364)
            ' The Zurück button marks the result view; ".*" covers the umlaut.
            Assert.True(x.Shown("^Zur.*ck$"), x.Names())
            ' The list takes clicks once Timer5 has hidden the progress bar.
            Threading.Thread.Sleep(3000)
            ' The third argument 2 double-clicks at 150,298; the opened file must then appear in
            ' the log within 10 s.
            x.Click(150, 298, 2)
            Assert.True(Scratch.WaitFor(Function() x.S.WindowsPrograms().Contains("Urlaub2.jpg"), 10000), x.S.WindowsPrograms())
            Assert.DoesNotContain("anderes.txt", x.S.WindowsPrograms())
        End Using
    End Sub

    <Fact>
    Public Sub PEditor_ShowsThePictureWithItsSize_AndSavesItUnderANewName()
        Using x As New Part009Ext()
            Dim png As String = Path.Combine(x.S.Home, "b.png")
            ' The bytes are written as given; the editor must then report the picture as "1x1
            ' Pixel".
            File.WriteAllBytes(png, Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mP8z8DwHwAFBQIAX8jx0gAAAABJRU5ErkJggg=="))
            ' The path follows the switch directly, with no separator.
            x.Start("/peditor" & png)
            Assert.True(x.Shown("1x1 Pixel"), x.Names())
            Threading.Thread.Sleep(1000)
            x.ClickOn("^Speichern unter...$")
            ' "File name:" is the label of the save dialog.
            Assert.True(x.Shown("^File name:$"), x.Names())
            Dim neu As String = Path.Combine(x.S.Home, "neu.png")
            x.Type(neu)
            x.Xdo("key Return")
            ' The full path is typed and confirmed; the file must exist within 15 s and the
            ' editor's title then begin with the new name.
            Assert.True(Scratch.WaitFor(Function() File.Exists(neu), 15000), x.Names())
            Assert.True(x.Shown("^neu.png .* Bearbeiten$"), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Search1_FindsTheFileByItsDescription()
        Using x As New Part009Ext()
            Directory.CreateDirectory(Path.Combine(x.S.Home, "docs"))
            File.WriteAllText(Path.Combine(x.S.Home, "docs", "urlaub2.jpg"), "x")
            File.WriteAllText(Path.Combine(x.S.Home, "docs", "b.jpg"), "x")
            ' Descriptions.oc lies in the searched folder, a file name on one line and its
            ' description on the next; "strand" matches only the description of urlaub2.jpg.
            File.WriteAllText(Path.Combine(x.S.Home, "docs", "Descriptions.oc"), "urlaub2.jpg" & vbCrLf & "Strandbild Mallorca" & vbCrLf & "b.jpg" & vbCrLf & "Berge" & vbCrLf)
            x.Start("/search1")
            Assert.True(x.Shown("^Beschreibung enth.*lt:$"), x.Names())
            Threading.Thread.Sleep(1000)
            x.Click(250, 298)
            x.Type("strand")
            x.Click(471, 344)
            x.Click(1008, 364)
            Assert.True(x.Shown("^Zur.*ck$"), x.Names())
            Threading.Thread.Sleep(3000)
            x.Click(150, 298, 2)
            ' The double-click opens the found file, so the log must name urlaub2.jpg.
            Assert.True(Scratch.WaitFor(Function() x.S.WindowsPrograms().Contains("urlaub2.jpg"), 10000), x.S.WindowsPrograms())
        End Using
    End Sub

    <Fact>
    Public Sub Search2_ListsTheApplications_AndStartsOne()
        Using x As New Part009Ext()
            x.Start("/search2")
            ' Matched anywhere in a window name, since the pattern has no anchors.
            Assert.True(x.Shown("Anfangsbuchstaben"), x.Names())
            Threading.Thread.Sleep(2000)
            ' After a 2 s pause, the double-click at 130,277 must lead to a logged call containing
            ' "explorer".
            x.Click(130, 277, 2)
            Assert.True(Scratch.WaitFor(Function() x.S.WindowsPrograms().Contains("explorer"), 10000), x.S.WindowsPrograms())
        End Using
    End Sub

    <Fact>
    Public Sub Search3_BuildsTheIndexOfTheDay()
        Using x As New Part009Ext()
            Directory.CreateDirectory(Path.Combine(x.S.Home, "docs"))
            File.WriteAllText(Path.Combine(x.S.Home, "docs", "urlaub2.jpg"), "x")
            x.Start("/search3")
            Assert.True(x.Shown("^Index jetzt aktualisieren$"), x.Names())
            ' DateString is today's date in VB's format; the helper must store it as
            ' Search_Index_Date within 20 s, and its index file in the user folder must then name
            ' the created file.
            Assert.True(Scratch.WaitFor(Function() x.S.GetSetting("Settings", "Search_Index_Date") = DateString, 20000))
            Assert.Contains("urlaub2.jpg", File.ReadAllText(Path.Combine(x.S.User, "~indexedsearch.tmp")))
        End Using
    End Sub

    <Fact>
    Public Sub Calendar_SecondStartInTheSameMinute_GivesWay()
        Using x As New Part009Ext()
            ' Timestamp/cal gets the current hh:mm, the first 5 characters of TimeString, e.g.
            ' "14:07" of "14:07:33", so the start falls in the recorded minute and RunHidden must
            ' report True within 20 s.
            x.S.SetSetting("Timestamp", "cal", Strings.Left(TimeString, 5))
            Assert.True(x.RunHidden("/calendar", 20000))
        End Using
    End Sub

    ' Searches the folder for files of the same name.
    Friend Shared Sub SearchSameNames(x As Part009Ext, folder As String)
        ' The folder is written straight after the switch and ends in "/"; once the &Starten
        ' button is shown and 1 s passes, the click at 703,555 must lead to the search window.
        x.Start("/multiplefiles" & folder & "/")
        Assert.True(x.Shown("^&Starten$"), x.Names())
        Threading.Thread.Sleep(1000)
        x.Click(703, 555)
        Assert.True(x.Shown("^Mehrfach vorhandene Dateien auffinden$"), x.Names())
        ' Callers click the list next, so a 2 s pause follows the search window's appearance.
        Threading.Thread.Sleep(2000)
    End Sub

    ' Searches the folder for files of the same name and opens the first one listed.
    Private Shared Sub FindAndOpenTheFirst(x As Part009Ext, folder As String)
        SearchSameNames(x, folder)
        ' Double-click at 60,287 on the list left by SearchSameNames.
        x.Click(60, 287, 2)
    End Sub

    <Fact>
    Public Sub MultipleFiles_ListsTheSameNamesAndOpensOne()
        Using x As New Part009Ext()
            Directory.CreateDirectory(Path.Combine(x.S.Home, "a"))
            Directory.CreateDirectory(Path.Combine(x.S.Home, "b"))
            File.WriteAllText(Path.Combine(x.S.Home, "a", "gleich.txt"), "1")
            File.WriteAllText(Path.Combine(x.S.Home, "b", "gleich.txt"), "2")
            ' gleich.txt exists in a and b, einzeln.txt only once, so the opened file must be a
            ' gleich.txt.
            File.WriteAllText(Path.Combine(x.S.Home, "a", "einzeln.txt"), "3")
            FindAndOpenTheFirst(x, x.S.Home)
            Assert.True(Scratch.WaitFor(Function() x.S.WindowsPrograms().Contains("gleich.txt"), 10000), x.S.WindowsPrograms())
        End Using
    End Sub

    <Fact>
    Public Sub MultipleFiles_ListsBothFilesOfTheFirstPair()
        Using x As New Part009Ext()
            ' "(kopie).txt" sorts before every other line of the search list, so it is the first pair.
            Dim root As String = Path.Combine(x.S.Home, "d")
            Directory.CreateDirectory(Path.Combine(root, "a"))
            Directory.CreateDirectory(Path.Combine(root, "b"))
            File.WriteAllText(Path.Combine(root, "a", "(kopie).txt"), "1")
            File.WriteAllText(Path.Combine(root, "b", "(kopie).txt"), "2")
            FindAndOpenTheFirst(x, root)
            Assert.True(Scratch.WaitFor(Function() x.S.WindowsPrograms().Contains("(kopie).txt"), 10000), x.S.WindowsPrograms())
            ' The log must hold the copy in folder a with a backslash-separated path.
            Assert.Contains("a\(kopie).txt", x.S.WindowsPrograms())
        End Using
    End Sub

    <Fact>
    Public Sub Export_WritesTheListWithSubfoldersAndSizes_AndOpensIt()
        Using x As New Part009Ext()
            Directory.CreateDirectory(Path.Combine(x.S.Home, "d", "sub"))
            File.WriteAllText(Path.Combine(x.S.Home, "d", "a.txt"), "1")
            File.WriteAllText(Path.Combine(x.S.Home, "d", "sub", "b.txt"), "22")
            ' Contents of 1, 2 and 3 bytes give the sizes expected in the list.
            File.WriteAllText(Path.Combine(x.S.Home, "d", "x;y.txt"), "333")
            x.Start("/export" & x.S.Home & "/d/")
            Assert.True(x.Shown("^Export starten$"), x.Names())
            Threading.Thread.Sleep(1000)
            x.Click(306, 416)
            x.Click(595, 531)
            ' After three clicks at fixed points the save dialog for the list must open.
            x.Click(339, 604)
            Assert.True(x.Shown("^File name:$"), x.Names())
            Dim csv As String = Path.Combine(x.S.Home, "liste.csv")
            x.Type(csv)
            x.Xdo("key Return")
            ' Waits up to 15 s for the written list to be opened, i.e. logged.
            Assert.True(Scratch.WaitFor(Function() x.S.WindowsPrograms().Contains("liste.csv"), 15000), x.Names())
            Dim lines As String() = File.ReadAllLines(csv)
            Assert.Equal("Name;Größe;", lines(0))
            ' The file in the subfolder is listed with its relative path and its size of 2 bytes.
            Assert.Contains(lines, Function(l) l.EndsWith("sub\b.txt;2;"))
            ' A ";" in a name is kept inside a quoted field, not split into another column.
            Assert.Contains(lines, Function(l) l.StartsWith("""") AndAlso l.EndsWith("x;y.txt"";3;"))
            ' Header plus three files is 4 lines; the subfolder gets no line of its own.
            Assert.Equal(4, lines.Length)
        End Using
    End Sub

    <Fact>
    Public Sub Website_DownloadsThePagesAndPicturesFromALocalServer()
        Using x As New Part009Ext()
            ' site is served over HTTP; dl receives the download through Website_Pfad, set with a
            ' trailing "/".
            Dim site As String = Path.Combine(x.S.Home, "site"), dl As String = Path.Combine(x.S.Home, "dl")
            Directory.CreateDirectory(site)
            Directory.CreateDirectory(dl)
            ' The start page links one page, one folder and one picture; each must end up in dl.
            File.WriteAllText(Path.Combine(site, "index.html"), "<html><body><a href=""seite2.html"">2</a><a href=""sub/"">3</a><img src=""bild.png""></body></html>")
            File.WriteAllText(Path.Combine(site, "seite2.html"), "<html><body>zwei</body></html>")
            ' A link to a folder ("sub/") is read from that folder, and so are the links of its page.
            Directory.CreateDirectory(Path.Combine(site, "sub"))
            File.WriteAllText(Path.Combine(site, "sub", "index.html"), "<html><body><a href=""drei.html"">3</a></body></html>")
            File.WriteAllText(Path.Combine(site, "sub", "drei.html"), "<html><body>drei</body></html>")
            File.WriteAllBytes(Path.Combine(site, "bild.png"), Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mP8z8DwHwAFBQIAX8jx0gAAAABJRU5ErkJggg=="))
            Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            l.Start()
            Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
            l.Stop()
            Using srv As Process = Process.Start(New ProcessStartInfo("python3", "-m http.server " & port & " --bind 127.0.0.1 --directory """ & site & """") With {.UseShellExecute = False, .RedirectStandardError = True})
                Try
                    x.S.SetSetting("Settings", "Website_Pfad", dl & "/")
                    x.Start("/website")
                    Assert.True(x.Shown("^Weiter$"), x.Names())
                    Threading.Thread.Sleep(1000)
                    x.Click(460, 375)
                    ' The address goes into the field clicked at 460,375; the click at 317,412
                    ' must lead to the "Download starten" step.
                    x.Type("http://127.0.0.1:" & port & "/index.html")
                    x.Click(317, 412)
                    Assert.True(x.Shown("^Download starten$"), x.Names())
                    x.Click(349, 635)
                    Assert.True(x.Shown("^Download abgeschlossen.$"), x.Names())
                    Assert.True(File.Exists(Path.Combine(dl, "seite2.html")))
                    Assert.True(File.Exists(Path.Combine(dl, "bild.png")))
                    ' sub's linked page lands in dl/sub, so the folder structure of the site is
                    ' kept.
                    Assert.True(File.Exists(Path.Combine(dl, "sub", "drei.html")))
                Finally
                    ' The server is ended whether or not the assertions pass.
                    srv.Kill()
                End Try
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Capture_AreaGoesToTheResultWindow_AndIsSavedAsPng()
        Using x As New Part009Ext()
            x.AreaShot()
            x.ClickOn("^In Datei speichern$")
            Assert.True(x.Shown("^File name:$"), x.Names())
            Dim png As String = Path.Combine(x.S.Home, "shot.png")
            x.Type(png)
            x.Xdo("key Return")
            ' Both existence and a length above 0 are required, so an empty file fails.
            Assert.True(Scratch.WaitFor(Function() File.Exists(png) AndAlso New FileInfo(png).Length > 0, 15000), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Calendar_PrintsTheYear()
        Using x As New Part009Ext()
            x.Start("/calendar")
            Assert.True(x.Shown("^Drucken$"), x.Names())
            Threading.Thread.Sleep(1000)
            x.PrintsThrough("^Drucken$")
        End Using
    End Sub

    <Fact>
    Public Sub PEditor_CropCutsTheLeftMargin()
        Using x As New Part009Ext()
            Dim png As String = Path.Combine(x.S.Home, "r.png")
            ' The bytes are written as given; the editor must report the picture as 30x30.
            File.WriteAllBytes(png, Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAB4AAAAeAQMAAAAB/jzhAAAAA1BMVEX/AAAZ4gk3AAAADElEQVQI12NgGIwAAACWAAFiFg3SAAAAAElFTkSuQmCC"))
            x.Start("/peditor" & png)
            Assert.True(x.Shown("30x30 Pixel"), x.Names())
            Threading.Thread.Sleep(1000)
            x.ClickOn("^Bild zuschneiden$")
            Assert.True(x.Shown("^Zuschneiden$"), x.Names())
            Threading.Thread.Sleep(1000)
            ' The right arrow of the "left" bar, one pixel per click.
            x.Xdo("mousemove 786 378 click 1 sleep 0.3 click 1 sleep 0.3")
            x.ClickOn("^OK$")
            ' Each click takes one pixel off the left: two clicks make 30x30 into 28x30, height
            ' unchanged.
            Assert.True(x.Shown("28x30 Pixel"), x.Names())
            ' A filter after the crop keeps the cropped size.
            x.Click(977, 211)
            Dim neu As String = Path.Combine(x.S.Home, "c.bmp")
            Part009EditorTests.ApplyAndSaveAs(x, neu)
            Assert.True(Scratch.WaitFor(Function() File.Exists(neu), 15000), x.Names())
            Dim b As Byte() = File.ReadAllBytes(neu)
            ' In the saved BMP the width and height are read as 32-bit integers at offsets 18 and
            ' 22 of the header and joined as "WxH", which must be 28x30.
            Assert.Equal("28x30", BitConverter.ToInt32(b, 18) & "x" & BitConverter.ToInt32(b, 22))
        End Using
    End Sub

    <Fact>
    Public Sub AudioRec_QualityDialogKeepsTheChoice()
        Using x As New Part009Ext()
            x.StartAndClick("/audiorec", "^Aufnahmequalit.*t w.*hlen$", "^Mikrofon testen...$")
            x.ClickOn("^OK$")
            ' After OK the stored Rec_Quality must be exactly this text within 10 s.
            Assert.True(Scratch.WaitFor(Function() x.S.GetSetting("Settings", "Rec_Quality") = "44.100 kHz, 16 Bit, Stereo", 10000), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Capture_SerialShotGoesIntoTheChosenFolder()
        Using x As New Part009Ext()
            Dim shots As String = Path.Combine(x.S.Home, "shots")
            Directory.CreateDirectory(shots)
            ' The folder is set with a trailing "/" before the helper starts.
            x.S.SetSetting("Settings", "Screen_Capture_Dir", shots & "/")
            x.StartAndClick("/capture", "^&Serienaufnahme...$", "^Ok$")
            x.ClickOn("^Ok$")
            Assert.True(x.Shown("^&Aufnehmen$"), x.Names())
            x.ClickOn("^&Aufnehmen$")
            ' One shot must give exactly one PNG in that folder within 15 s.
            Assert.True(Scratch.WaitFor(Function() Directory.GetFiles(shots, "*.png").Length = 1, 15000), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Capture_SerialCancelReturnsToTheChoice()
        Using x As New Part009Ext()
            x.StartAndClick("/capture", "^&Serienaufnahme...$", "^Abbrechen$")
            x.ClickOn("^Abbrechen$")
            ' Cancel returns to the choice window, whose Serienaufnahme button must then open its
            ' dialog again.
            Assert.True(x.Shown("^&Serienaufnahme...$"), x.Names())
            Threading.Thread.Sleep(1000)
            x.ClickOn("^&Serienaufnahme...$")
            Assert.True(x.Shown("^Ok$"), x.Names())
        End Using
    End Sub

End Class
