''' <summary>
''' Checks that the client lists the local folder's one file before login, lists the server's one
''' file after f.Login(f.Url), and stores Passive_FTP as "1".
''' </summary>
Public Class Part003StartTests

    <Fact>
    Public Sub Start_ListsTheLastLocalFolderThenLogsInAndListsTheServer()
        Using f As New Part003Ftp()
            File.WriteAllText(Path.Combine(f.Local, "l.txt"), "l")
            File.WriteAllText(Path.Combine(f.Srv, "s.txt"), "s")
            f.Start()
            Assert.True(f.Shown("^1 Objekt, darunter 1 Datei.*frei"), f.Names())
            Assert.True(f.Login(f.Url), f.Names())
            Assert.True(f.Shown("^1 Objekt, darunter 1 Datei .0 KB.\.$"), f.Names())
            Assert.Equal("1", f.S.GetSetting("Settings", "Passive_FTP"))
        End Using
    End Sub
End Class
