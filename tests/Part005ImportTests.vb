' 005 OCPhoto: search (twice in one run), memory-card import, web page import, image from a URL, batch conversion.
Public Class Part005ImportTests
    <Fact>
    Public Sub Search_005_11()
        Using f As New Part005Photo
            Directory.CreateDirectory(Path.Combine(f.Pics, "tief"))
            File.Copy(f.Datei("c.gif"), Path.Combine(f.Pics, "tief", "e.gif"))
            f.Farbe("gross.png", 600, "red")
            f.Farbe("gross2.png", 600, "blue")
            f.Open()
            f.Opt(Part005Photo.Suchen)
            Assert.True(f.Sees("^Fotos suchen$"))
            f.Keys("Return")
            Assert.True(f.Sees("^Suchergebnis"))
            ' The seven pictures of the folder and the one in its subfolder.
            Assert.True(f.Status("^Das Suchergebnis.* 8 Fotos"))
            ' A second search in the same run must not end the program.
            f.Opt(Part005Photo.Suchen)
            Assert.True(f.Sees("^Fotos suchen$"))
            ' At least 500 x 500 and red: only gross.png. Both minimum fields "0" become "500" (Mono's text box puts the
            ' caret of a click past its text, so Home first); in the opened colour list "rot" is five down, Return takes
            ' it and confirms the dialog.
            For Each t As String In f.S.Xdo("search --onlyvisible --name ""^0$""").Split({CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries)
                f.ClickIn(t, 10, 8)
                f.Keys("Home")
                f.Type("50")
            Next
            f.ClickIn(f.S.WaitWindow("beliebig"), 10, 8)
            f.Keys("Down", "Down", "Down", "Down", "Down", "Return")
            Threading.Thread.Sleep(8000)
            Assert.False(f.P.HasExited)
            Assert.True(f.Sees("^Suchergebnis"))
            Assert.True(f.Status("^Das Suchergebnis.* 1 Foto,"))
        End Using
    End Sub

    <Fact>
    Public Sub CardImport_005_12()
        Using f As New Part005Photo
            Dim karte As String = Path.Combine(f.S.Home, "karte")
            Directory.CreateDirectory(karte)
            File.Copy(f.Datei("a1.jpg"), Path.Combine(karte, "IMG_1.jpg"))
            File.Copy(f.Datei("c.gif"), Path.Combine(karte, "IMG_2.gif"))
            ' Subfolders of the card are imported too.
            Directory.CreateDirectory(Path.Combine(karte, "DCIM"))
            File.Copy(f.Datei("a1.jpg"), Path.Combine(karte, "DCIM", "IMG_4.jpg"))
            f.Open()
            f.Opt(Part005Photo.Importieren)
            f.Press("^Von einer Speicherkarte$")
            Assert.True(f.Sees("^Von einer Speicherkarte importieren$"))
            f.Type(karte)
            f.Press("^Importieren$")
            Assert.True(Scratch.WaitFor(Function() Directory.GetFiles(f.Pics).Count(Function(x) Path.GetFileName(x).StartsWith("Importiert_0000")) = 3, 30000))
        End Using
    End Sub

    <Fact>
    Public Sub WebPageImport_005_13()
        Using f As New Part005Photo
            Dim site As String = Path.Combine(f.S.Home, "site")
            Directory.CreateDirectory(site)
            File.Copy(f.Datei("a1.jpg"), Path.Combine(site, "bild.jpg"))
            File.Copy(f.Datei("c.gif"), Path.Combine(site, "anders.gif"))
            Dim url As String = f.Web(site)
            ' The first picture is on another host name (the same server): not listed, so bild.jpg gets number 00001.
            File.WriteAllText(Path.Combine(site, "index.html"), "<html><body><img src=""" & url.Replace("127.0.0.1", "localhost") & "anders.gif""><img src=""bild.jpg""></body></html>")
            Dim ziel As String = Path.Combine(f.S.Home, "ziel")
            Directory.CreateDirectory(ziel)
            f.S.SetSetting("Settings", "Importieren_Pfad", ziel & "\")
            f.Open()
            f.Opt(Part005Photo.Importieren)
            f.Press("^Von einer Webseite$")
            Assert.NotNull(f.Dialog("^Fotos von einer Webseite importieren$"))
            ' The address field has the focus; Return reads the page (Einlesen), which lists its photo checked. The
            ' program takes the click on Ok only after that, as it handles keys and clicks in the order they came.
            f.Type(url & "index.html")
            f.Keys("Return")
            f.Press("^Ok$")
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(ziel, "Importiert_00001.jpg")), 60000))
            Assert.Equal("Importiert_", f.S.GetSetting("Settings", "Importieren_Bezeichnung"))
        End Using
    End Sub

    <Fact>
    Public Sub ImageFromUrl_005_14()
        Using f As New Part005Photo
            Dim web As String = Path.Combine(f.S.Home, "web")
            Directory.CreateDirectory(web)
            File.Copy(f.Datei("c.gif"), Path.Combine(web, "foto.gif"))
            Dim url As String = f.Web(web)
            f.Open()
            f.Opt(Part005Photo.Importieren)
            f.Press("^Einzelnes Foto von einer URL$")
            ' The dialog's title is the link's text: only the top-level window is the dialog.
            Assert.NotNull(f.Dialog("^Einzelnes Foto von einer URL$"))
            f.Type(url & "foto.gif")
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() File.Exists(f.Datei("foto.gif")), 60000))
        End Using
    End Sub

    <Fact>
    Public Sub BatchConversion_005_15()
        Using f As New Part005Photo
            f.Open()
            f.Tile(0)
            f.Tile(3, True)
            f.Opt(Part005Photo.Stapel)
            Assert.True(f.Sees("^Stapelumwandlung$"))
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() File.Exists(f.Datei("a1.jpg.jpg")) AndAlso File.Exists(f.Datei("c.gif.jpg")), 30000))
            Assert.Equal("0", f.S.GetSetting("Settings", "Stapelumwandung_Option"))
        End Using
    End Sub
End Class

