' 005 OCPhoto: open, refresh, layout, zoom, cache, full screen, nav bar, select, view, slide show, options, help.
Public Class Part005BrowseTests
    <Fact>
    Public Sub OpenFolder_005_1()
        Using f As New Part005Photo
            f.Open()
            ' The window title starts with the Windows-style path of the picture folder.
            Assert.StartsWith(f.Pics & "\", f.S.Xdo("getwindowname " & f.W))
            ' One .info file per picture lands in the user's Thumbnails folder; adding c2.gif in
            ' Refresh_005_2 raises the count from 5 to 6.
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
            ' Ctrl+R reads the folder again, so the copy gets its own thumbnail info.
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
            ' The status bar setting must turn to "0" while the grid setting stays "1".
            Assert.True(Scratch.WaitFor(Function() f.S.GetSetting("Settings", "Fotoverwaltung_Statusleiste") = "0", 10000))
            Assert.Equal("1", f.S.GetSetting("Settings", "Fotoverwaltung_Gitter"))
        End Using
    End Sub

    <Fact>
    Public Sub Zoom_005_4()
        Using f As New Part005Photo
            f.Open()
            ' This is the point that opens the options panel, as OptionsPanel_005_33 shows.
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
            ' Switching the cache off also empties the Thumbnails folder.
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
            ' Alt+F1 hides the navigation bar, whose window is named ToolStrip4.
            Assert.True(Scratch.WaitFor(Function() f.S.Xdo("search --onlyvisible --name ""^ToolStrip4$""") = "", 10000))
        End Using
    End Sub

    <Fact>
    Public Sub Select_005_8()
        Using f As New Part005Photo
            f.Open()
            f.Tile(0)
            ' The second Tile call adds to the selection, so the delete prompt counts 2 photos.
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
            ' F3 opens tile 0, a1.jpg, in the viewer, as the /chkorientation trace shows.
            Assert.True(f.S.Shown("/chkorientation"))
            Threading.Thread.Sleep(6000)
            ' Del in the viewer asks, then deletes the photo shown.
            f.Keys("Delete")
            Assert.True(f.S.Shown("Soll das ausgewählte Foto gelöscht werden?"))
            Threading.Thread.Sleep(2000)
            ' Return confirms the question, and a1.jpg must vanish from disk.
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(f.Datei("a1.jpg")), 10000))
        End Using
    End Sub

    ' A folder of the scratch HOME with the pictures that ImageMagick makes from each pair's arguments, as BMP.
    Shared Function Farben(f As Part005Photo, ParamArray bilder As String()) As String
        ' Arguments come in pairs of file name and convert arguments: for i = 0, 2, …, bilder(i)
        ' names the BMP and bilder(i + 1) describes it, so an odd count throws at the last pair.
        Dim d As String = Path.Combine(f.S.Home, "farben")
        Directory.CreateDirectory(d)
        For i = 0 To bilder.Length - 1 Step 2
            ' Each convert is awaited, so every file exists before the folder is opened.
            Using c As Process = Process.Start(New ProcessStartInfo("convert", bilder(i + 1) & " -type TrueColor ""BMP3:" & Path.Combine(d, bilder(i)) & """") With {.UseShellExecute = False})
                c.WaitForExit()
            End Using
        Next
        Return d
    End Function

    ' The newest unnamed top-level window: the viewer, while it is open.
    Shared Function Viewer(f As Part005Photo) As String
        ' RemoveEmptyEntries drops the blank trailing line, and with no match the result is
        ' Nothing.
        Return f.S.Xdo("search --maxdepth 1 --onlyvisible --name ""^$""").Split({CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries).LastOrDefault()
    End Function

    ' The colour ("255,0,0") at a point of the viewer, given as parts of its width and height.
    Shared Function Farbe(f As Part005Photo, Optional x As Double = 0.5, Optional y As Double = 0.5) As String
        Dim v As String = Viewer(f)
        Dim g = f.S.Xdo("getwindowgeometry --shell " & v).Split({CChar(vbLf)}).Select(Function(l) l.Split("="c)).Where(Function(a) a.Length = 2).ToDictionary(Function(a) a(0), Function(a) CInt(a(1)))
        ' The crop point is a fraction of the viewer's size: in an 800x600 viewer, x 0.5 and y
        ' 0.05 give 1x1+400+30, and pure red prints as "255,0,0".
        Dim psi As New ProcessStartInfo("import", "-display " & f.S.Display & " -window " & v & " -crop 1x1+" & CInt(g("WIDTH") * x) & "+" & CInt(g("HEIGHT") * y) & " -format ""%[fx:int(255*r+0.5)],%[fx:int(255*g+0.5)],%[fx:int(255*b+0.5)]"" info:")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim o As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return o.Trim()
        End Using
    End Function

    <Fact>
    Public Sub ViewBrowse_005_9()
        Using f As New Part005Photo
            Dim d As String = Farben(f, "1.bmp", "-size 400x400 xc:red", "3.bmp", "-size 400x400 xc:blue", "4.bmp", "-size 400x400 xc:lime")
            ' In tile order the folder holds 1 (red), 2 (unreadable), 3 (blue) and 4 (lime), as
            ' the colours checked below confirm.
            File.WriteAllText(Path.Combine(d, "2.bmp"), "kein Bild")
            f.Open(d)
            f.Tile(0)
            f.Keys("F3")
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "255,0,0", 20000))
            ' A file that cannot be read shows no picture, not the one before under its name.
            f.Keys("Right")
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "0,0,0", 10000), Farbe(f))
            ' Focus then goes back to the main window W, so the later Tile and key calls reach it.
            f.ClickIn(Viewer(f), 100, 100)
            Threading.Thread.Sleep(3000)
            f.S.Xdo("windowfocus " & f.W)
            ' Several selected photos are browsed to the last of them, and no further.
            f.Tile(0)
            f.Tile(2, True)
            ' Tiles 0, 2 and 3 select red, blue and lime.
            f.Tile(3, True)
            f.Keys("F3")
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "255,0,0", 20000))
            ' Three steps right stop at lime, the last selected photo, and one step left returns
            ' to blue.
            f.Keys("Right", "Right", "Right")
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "0,255,0", 10000), Farbe(f))
            f.Keys("Left")
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "0,0,255", 10000), Farbe(f))
            ' A photo deleted there leaves the selection: the next selected one follows.
            f.Keys("Delete")
            Assert.NotNull(f.S.WaitWindow("^(Yes|Ja)$"))
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(Path.Combine(d, "3.bmp")), 10000))
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "0,255,0", 10000), Farbe(f))
            f.ClickIn(Viewer(f), 100, 100)
            Threading.Thread.Sleep(3000)
            f.S.Xdo("windowfocus " & f.W)
            ' With one selected photo left, the folder is browsed from that one on.
            f.Tile(0)
            ' With 3.bmp gone the folder holds 1, 2 and 4.bmp, so tile 2 is now lime 4.bmp.
            f.Tile(2, True)
            f.Keys("F3")
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "255,0,0", 20000))
            f.Keys("Right")
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "0,255,0", 10000), Farbe(f))
            f.Keys("Delete")
            Assert.NotNull(f.S.WaitWindow("^(Yes|Ja)$"))
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(Path.Combine(d, "4.bmp")), 10000))
            ' Once 4.bmp is deleted, only red 1.bmp stays selected.
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "255,0,0", 10000), Farbe(f))
        End Using
    End Sub

    <Fact>
    Public Sub ViewFit_005_9()
        Using f As New Part005Photo
            ' A 60x60 red photo and a 600x600 photo whose outer 100-pixel band is red around a
            ' lime square.
            Dim d As String = Farben(f, "1.bmp", "-size 60x60 xc:red", "2.bmp", "-size 600x600 xc:red -fill lime -draw ""rectangle 100,100 499,499""")
            ' View_Viewmode is stored before Open, so the viewer starts in that mode.
            f.S.SetSetting("Settings", "View_Viewmode", "0")
            f.Open(d)
            f.Tile(0)
            f.Keys("F3")
            ' Fitted, a small photo keeps its size and a large one is scaled down, its red frame in view.
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "255,0,0", 20000))
            Assert.Equal("0,0,0", Farbe(f, 0.5, 0.05))
            f.Keys("Right")
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "0,255,0", 10000), Farbe(f))
            ' The large photo's red band is its top 100 of 600 pixels, a sixth of its height, so
            ' once the photo is scaled to the view, the point at 5% of the height lies in the
            ' band.
            Assert.Equal("255,0,0", Farbe(f, 0.5, 0.05))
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
    Public Sub SlideShowBack_005_10()
        Using f As New Part005Photo
            f.Open(Farben(f, "1.bmp", "-size 400x400 xc:red", "2.bmp", "-size 400x400 xc:blue"))
            f.Opt(Part005Photo.Dia)
            ' After the last photo the view is empty; going back shows the photos again.
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "0,0,255", 20000))
            Assert.True(Scratch.WaitFor(Function() Farbe(f) = "0,0,0", 20000))
            f.Keys("Left")
            ' Left must bring back a photo, seen as any colour other than black.
            Assert.True(Scratch.WaitFor(Function() Farbe(f) <> "0,0,0", 5000))
        End Using
    End Sub

    <Fact>
    Public Sub OptionsPanel_005_33()
        Using f As New Part005Photo
            f.Open()
            f.Click(67, 20)
            Assert.True(f.Sees("^ToolStrip1$"))
            f.Click(67, 20)
            ' A second click at the same point hides ToolStrip1 again.
            Assert.True(Scratch.WaitFor(Function() f.S.Xdo("search --onlyvisible --name ""^ToolStrip1$""") = "", 10000))
        End Using
    End Sub

    <Fact>
    Public Sub Help_005_34()
        Using f As New Part005Photo
            f.Open()
            f.Keys("F1")
            ' Help starts with topic 09; the quote before it closes the quoted program path in the
            ' traced command.
            Assert.True(f.S.Shown("OCHelp.exe"" 09"))
        End Using
    End Sub
End Class
