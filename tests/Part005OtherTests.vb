' 005 OCPhoto: desktop background, camera, EXIF, tree view, clipboard paths.
Public Class Part005OtherTests
    <Fact>
    Public Sub Wallpaper_005_27()
        Using f As New Part005Photo
            f.Open()
            ' Tile 3 is the fourth thumbnail, at 137 + 3 × 144 = 569.
            f.Tile(3)
            f.Opt(Part005Photo.Desktop)
            ' The assertion reads the helper's command line; the next one checks the picture
            ' prepared for it in the User folder.
            Assert.True(f.S.Shown("OCx64-x86-Ext.exe"" /wallpaper"))
            Assert.True(File.Exists(Path.Combine(f.S.User, "Operation Center Wallpaper.png")))
        End Using
    End Sub

    <Fact>
    Public Sub Camera_005_28()
        Using f As New Part005Photo
            f.Open()
            f.Opt(Part005Photo.Kamera)
            ' The camera opens through the microsoft.windows.camera: URI, which must appear in
            ' WindowsPrograms within 10 s.
            Assert.True(Scratch.WaitFor(Function() f.S.WindowsPrograms().Contains("microsoft.windows.camera:"), 10000))
        End Using
    End Sub

    <Fact>
    Public Sub Exif_005_29()
        Using f As New Part005Photo
            ' A JPEG whose EXIF block names maker, model and date; the list's lines show in Mono's trace.
            f.Bild("a1.jpg", "/9j/4QB0RXhpZgAASUkqAAgAAAADAA8BAgALAAAAMgAAABABAgAJAAAAPQAAAGmHBAABAAAARgAAAAAAAABUZXN0a2FtZXJhAE1vZGVsbCBYAAEAA5ACABQAAABYAAAAAAAAADIwMjA6MDU6MDYgMDc6MDg6MDkA/+AAEEpGSUYAAQEAAAEAAQAA/9sAQwADAgICAgIDAgICAwMDAwQGBAQEBAQIBgYFBgkICgoJCAkJCgwPDAoLDgsJCQ0RDQ4PEBAREAoMEhMSEBMPEBAQ/8AACwgACAAIAQERAP/EABQAAQAAAAAAAAAAAAAAAAAAAAP/xAAUEAEAAAAAAAAAAAAAAAAAAAAA/9oACAEBAAA/ACf/2Q==")
            f.Open(trace:="M:System.Windows.Forms.ListControl:GetItemText")
            ' Without a selection the program asks for one first.
            f.Opt(Part005Photo.Exif)
            Assert.True(f.S.Shown("Bitte wählen Sie zuerst mindestens ein Foto aus."))
            ' Return dismisses the message box so the tile click reaches the main window.
            f.Keys("Return")
            f.Tile(0)
            f.Opt(Part005Photo.Exif)
            Assert.True(f.Sees("^EXIF-Daten$"))
            Assert.True(f.S.Shown("Kamerahersteller: Testkamera"))
            Assert.True(f.S.Shown("Kameramodell: Modell X"))
            ' The date is shown as stored in EXIF, with colons between year, month and day.
            Assert.True(f.S.Shown("Aufnahmedatum: 2020:05:06 07:08:09"))
        End Using
    End Sub

    <Fact>
    Public Sub TreeView_005_30()
        Using f As New Part005Photo
            f.S.SetSetting("Settings", "Tree_Width", "400")
            f.Open()
            f.Keys("ctrl+F8")
            Dim t As String = f.S.WaitWindow("^Baumansicht$")
            Assert.NotNull(t)
        End Using
    End Sub

    <Fact>
    Public Sub CopyPath_005_31()
        Using f As New Part005Photo
            Dim zweiter As String = Path.Combine(f.S.Home, "zweiter")
            Directory.CreateDirectory(zweiter)
            f.Open()
            ' Nav bar shortcut menu: copy path; a second window pastes it and shows that folder.
            f.Click(290, 20, 3)
            f.Click(340, 33)
            ' f.P now refers to the second instance; nothing closes the first.
            f.P = f.S.Start("OCPhoto.exe", zweiter)
            Dim w2 As String = f.S.WaitWindow("zweiter", 60000)
            ' Moved to 0,0, the second window covers the first, so the same coordinates reach its
            ' nav bar.
            f.S.Xdo("windowmove " & w2 & " 0 0")
            Threading.Thread.Sleep(1500)
            f.Click(290, 20, 3)
            ' The entry at 340,56, one below copy, pastes the path, and the window title then
            ' starts with that folder.
            f.Click(340, 56)
            Assert.True(Scratch.WaitFor(Function() f.S.Xdo("getwindowname " & w2).StartsWith(f.Pics), 15000))
        End Using
    End Sub

    <Fact>
    Public Sub PastePath_005_32()
        Using f As New Part005Photo
            f.Open()
            f.Click(290, 20, 3)
            f.Click(340, 33)
            f.Click(290, 20, 3)
            f.Click(340, 56)
            Assert.True(Scratch.WaitFor(Function() f.S.Xdo("getwindowname " & f.W).StartsWith(f.Pics), 15000))
            ' A text that names no folder is refused.
            Directory.Delete(f.Pics, True)
            f.Click(290, 20, 3)
            f.Click(340, 56)
            Assert.True(f.S.Shown("Der eingefügte Pfad existiert nicht."))
        End Using
    End Sub
End Class
