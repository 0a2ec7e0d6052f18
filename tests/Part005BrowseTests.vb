' 005 OCPhoto: open, refresh, layout, zoom, cache, full screen, nav bar, select, view, slide show, options, help.
Public Class Part005BrowseTests
    <Fact>
    Public Sub OpenFolder_005_1()
        Using f As New Part005Photo
            f.Open()
            Assert.StartsWith(f.Pics & "\", f.S.Xdo("getwindowname " & f.W))
            Assert.True(Scratch.WaitFor(Function() Directory.GetFiles(Path.Combine(f.S.User, "Thumbnails"), "*.info").Length = 5, 10000))
            ' A folder that does not exist is reported, not shown.
            f.P = f.S.Start("OCPhoto.exe", Path.Combine(f.S.Home, "fehlt"))
            Assert.True(f.S.Shown("Der Ordner existiert nicht."))
        End Using
    End Sub

    <Fact>
    Public Sub Refresh_005_2()
        Using f As New Part005Photo
            f.Open()
            Dim tn As String = Path.Combine(f.S.User, "Thumbnails")
            Assert.True(Scratch.WaitFor(Function() Directory.GetFiles(tn, "*.info").Length = 5, 10000))
            File.Copy(f.Datei("c.gif"), f.Datei("c2.gif"))
            f.Keys("ctrl+r")
            Assert.True(Scratch.WaitFor(Function() Directory.GetFiles(tn, "*.info").Length = 6, 10000))
        End Using
    End Sub

    <Fact>
    Public Sub Layout_005_3()
        Using f As New Part005Photo
            f.Open()
            f.Click(158, 20)
            f.Click(100, 102)
            Assert.True(Scratch.WaitFor(Function() f.S.GetSetting("Settings", "Fotoverwaltung_Statusleiste") = "0", 10000))
            Assert.Equal("1", f.S.GetSetting("Settings", "Fotoverwaltung_Gitter"))
        End Using
    End Sub

    <Fact>
    Public Sub Zoom_005_4()
        Using f As New Part005Photo
            f.Open()
            f.Click(67, 20)
            f.Click(163, 527)
            Assert.True(Scratch.WaitFor(Function() f.S.GetSetting("Settings", "Fotoverwaltung_Zoom") = "158", 10000))
        End Using
    End Sub

    <Fact>
    Public Sub ThumbnailCache_005_5()
        Using f As New Part005Photo
            f.Open()
            Dim tn As String = Path.Combine(f.S.User, "Thumbnails")
            Assert.True(Scratch.WaitFor(Function() Directory.GetFiles(tn, "*.info").Length = 5, 10000))
            f.Opt(Part005Photo.Cache)
            Assert.True(Scratch.WaitFor(Function() f.S.GetSetting("Settings", "No_TnCache") = "1", 10000))
            Assert.Empty(Directory.GetFiles(tn))
        End Using
    End Sub

    <Fact>
    Public Sub FullScreen_005_6()
        Using f As New Part005Photo
            f.Open()
            f.Keys("F11")
            Assert.True(Scratch.WaitFor(Function() f.S.Xdo("getwindowgeometry " & f.W).Contains("1280x1024"), 10000))
        End Using
    End Sub

    <Fact>
    Public Sub NavBar_005_7()
        Using f As New Part005Photo
            f.Open()
            Assert.True(f.Sees("^ToolStrip4$"))
            f.Keys("alt+F1")
            Assert.True(Scratch.WaitFor(Function() f.S.Xdo("search --onlyvisible --name ""^ToolStrip4$""") = "", 10000))
        End Using
    End Sub

    <Fact>
    Public Sub Select_005_8()
        Using f As New Part005Photo
            f.Open()
            f.Tile(0)
            f.Tile(2, True)
            f.Keys("Delete")
            Assert.True(f.S.Shown("Sollen die 2 ausgewählten Fotos"))
        End Using
    End Sub

    <Fact>
    Public Sub View_005_9()
        Using f As New Part005Photo
            f.Open()
            f.Tile(0)
            f.Keys("F3")
            Assert.True(f.S.Shown("/chkorientation"))
            Threading.Thread.Sleep(6000)
            ' Del in the viewer asks, then deletes the photo shown.
            f.Keys("Delete")
            Assert.True(f.S.Shown("Soll das ausgewählte Foto gelöscht werden?"))
            Threading.Thread.Sleep(2000)
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(f.Datei("a1.jpg")), 10000))
        End Using
    End Sub

    <Fact>
    Public Sub SlideShow_005_10()
        Using f As New Part005Photo
            f.Open()
            f.Opt(Part005Photo.Dia)
            ' Every jpg/png shown asks for its orientation: the show has moved on to the third picture.
            Assert.True(Scratch.WaitFor(Function() f.Ausgabe().Split({"/chkorientation"}, StringSplitOptions.None).Length > 3, 40000))
        End Using
    End Sub

    <Fact>
    Public Sub OptionsPanel_005_33()
        Using f As New Part005Photo
            f.Open()
            f.Click(67, 20)
            Assert.True(f.Sees("^ToolStrip1$"))
            f.Click(67, 20)
            Assert.True(Scratch.WaitFor(Function() f.S.Xdo("search --onlyvisible --name ""^ToolStrip1$""") = "", 10000))
        End Using
    End Sub

    <Fact>
    Public Sub Help_005_34()
        Using f As New Part005Photo
            f.Open()
            f.Keys("F1")
            Assert.True(f.S.Shown("OCHelp.exe"" 09"))
        End Using
    End Sub
End Class
