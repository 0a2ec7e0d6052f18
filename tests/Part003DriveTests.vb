' 003.13 with a second drive: a small ext2 image mounted at /e in the client's own mount namespace, which Mono lists
' as the drive "/e" (label "/e [/e]"). The image lies in the scratch HOME and goes with it.
Public Class Part003DriveTests

    <Fact>
    Public Sub DriveLabel_ClickListsTheRootOfThatDrive()
        Using f As New Part003Ftp()
            Dim src As String = Path.Combine(f.S.Home, "drive")
            Directory.CreateDirectory(Path.Combine(src, "ordner"))
            File.WriteAllText(Path.Combine(src, "a.txt"), "a")
            File.WriteAllText(Path.Combine(src, "b.txt"), "b")
            f.Drive = f.S.Drive(src)
            Assert.True(f.Ready({}, {"s.txt"}), f.Names())
            Assert.True(f.Shown("^/e \[/e\]$"), f.Names())
            ' lost+found, ordner, a.txt, b.txt and no ".." at a drive root.
            Assert.True(Scratch.WaitFor(Function()
                                            f.Xdo("search --onlyvisible --name ""^/e \[/e\]$"" mousemove --window %1 10 6 click 1")
                                            Return f.Shown("^4 Objekte, darunter 2 Ordner und 2 Dateien .*frei\.$", 10000)
                                        End Function, 40000), f.Names())
            Assert.True(f.Shown("^/e.$"), f.Names())
        End Using
    End Sub
End Class
