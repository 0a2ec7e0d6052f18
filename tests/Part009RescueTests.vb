' Data rescue of a whole drive (009.13) from a real second drive: a small ext2 image, mounted at /e only in the
' program's own mount namespace, which Mono lists as the Fixed drive "/e [/e]".
Public Class Part009RescueTests

    ''' <summary>Waits for the control or window whose name matches and clicks into it.</summary>
    Private Shared Sub ClickOn(s As Scratch, pattern As String)
        Assert.True(s.WaitWindow(pattern, 60000) IsNot Nothing, pattern & " not in: " & s.Xdo("search --onlyvisible --name . getwindowname %@").Replace(vbLf, " | "))
        s.Xdo("sleep 0.5 search --onlyvisible --name """ & pattern & """ mousemove --window %1 5 5 sleep 0.3 click 1 sleep 0.5")
    End Sub

    <Fact>
    Public Sub WholeDrive_CopiesItsFilesWithTheirFolders_ButNoneOver500MB()
        Using s As New Scratch(ownDisplay:=True)
            Dim src As String = Path.Combine(s.Home, "src")
            Directory.CreateDirectory(Path.Combine(src, "Fotos", "2010"))
            Directory.CreateDirectory(Path.Combine(src, "Leer"))
            File.WriteAllText(Path.Combine(src, "top.txt"), "eins")
            File.WriteAllText(Path.Combine(src, "Fotos", "2010", "a.txt"), "zwei")
            Using f As New FileStream(Path.Combine(src, "Fotos", "gross.bin"), FileMode.Create)
                f.SetLength(500000001) ' sparse
            End Using
            s.SetSetting("Settings", "Day", "1")
            ' Mono traces the strings given to Strings.Left, the drive list's text among them.
            s.Start("OCx64-x86-Ext.exe", "/datenrettung", "M:Microsoft.VisualBasic.Strings:Left", s.Drive(src))
            Assert.NotNull(s.WaitWindow("^Datenrettung$", 60000))
            ClickOn(s, "^Ich habe den vorstehenden Hinweis gelesen und verstanden$")
            ' The drive list (centred form), now enabled: "/" then "/e [/e]".
            Threading.Thread.Sleep(1000)
            s.Xdo("mousemove 380 515 click 1 sleep 1 key Down sleep 0.5 key Return sleep 0.5")
            ClickOn(s, "^Weiter$")
            ' Only the image is rescued, never the machine's "/": Weiter read the drive list's text "/e [/e]".
            Assert.True(s.Shown(":/e [/e]]"), "drive /e not chosen")
            ClickOn(s, "^Yes$") ' not an optical drive: continue anyway
            ClickOn(s, "^Gesamtes Laufwerk sichern$")
            ClickOn(s, "^OK$") ' the demo version rescues a whole drive once
            Assert.NotNull(s.WaitWindow("^Browse For Folder$", 60000))
            Threading.Thread.Sleep(1000)
            s.Xdo("mousemove 575 423 click 1 sleep 0.5") ' Personal = HOME
            ClickOn(s, "^OK$")
            ClickOn(s, "^Yes$") ' HOME holds files already: overwrite?
            Assert.NotNull(s.WaitWindow("^Sicherung abgeschlossen.$", 60000))
            Assert.Equal("eins", File.ReadAllText(Path.Combine(s.Home, "top.txt")))
            Assert.Equal("zwei", File.ReadAllText(Path.Combine(s.Home, "Fotos", "2010", "a.txt")))
            Assert.False(File.Exists(Path.Combine(s.Home, "Fotos", "gross.bin")))
            Assert.False(Directory.Exists(Path.Combine(s.Home, "Leer")))
        End Using
    End Sub

    ' 009.12 A chosen drive ("/e [/e]") is listed from its own root, not from the machine's "/".
    <Fact>
    Public Sub ChosenDrive_ListsThatDrive_NotTheMachinesRoot()
        Using s As New Scratch(ownDisplay:=True)
            Dim src As String = Path.Combine(s.Home, "src")
            Directory.CreateDirectory(Path.Combine(src, "Fotos"))
            File.WriteAllText(Path.Combine(src, "top.txt"), "eins")
            s.SetSetting("Settings", "Day", "1")
            ' Mono traces what Dir returns: the names that the file list is built from.
            s.Start("OCx64-x86-Ext.exe", "/datenrettung", "M:Microsoft.VisualBasic.FileSystem:Dir", s.Drive(src))
            Assert.NotNull(s.WaitWindow("^Datenrettung$", 60000))
            ClickOn(s, "^Ich habe den vorstehenden Hinweis gelesen und verstanden$")
            Threading.Thread.Sleep(1000)
            s.Xdo("mousemove 380 515 click 1 sleep 1 key Down sleep 0.5 key Return sleep 0.5")
            ClickOn(s, "^Weiter$")
            ClickOn(s, "^Yes$") ' not an optical drive: continue anyway
            Assert.True(s.Shown(":top.txt]") AndAlso s.Shown(":Fotos]"), "/e not listed")
            Assert.False(s.Shown(":boot]", 0), "/ listed instead of /e")
        End Using
    End Sub
End Class
