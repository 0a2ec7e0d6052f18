''' <summary>
''' Runs the FTP client's login dialog against a local FTP server that the Part003Ftp fixture sets
''' up and the Using block disposes. Each test seeds the local or server folder, starts the client,
''' and then acts through pointer clicks, typing and keys. It checks the result in the text shown,
''' the server's log, the host files in the user folder or the programs the client starts. Most
''' assertions pass f.Names() as their message, so a failure reports it.
''' </summary>
Public Class Part003LoginTests

    <Fact>
    Public Sub StartWithQuotedAddress_PrefillsTheServer()
        Using f As New Part003Ftp()
            File.WriteAllText(Path.Combine(f.Srv, "s.txt"), "s")
            ' The URL is passed with a literal double quote on each side, and the login has to
            ' succeed all the same.
            f.Start("""" & f.Url & """")
            Assert.True(f.Login(), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Connect_WithAWrongPasswordShowsAMessageThenTheLoginAgain()
        Using f As New Part003Ftp()
            File.WriteAllText(Path.Combine(f.Local, "l.txt"), "l")
            f.Start()
            f.Login(f.Url, "wrong", False)
            ' The server log must record the rejected attempt before OK dismisses the message.
            Assert.True(Scratch.WaitFor(Function() f.FtpLog().Contains("failed login")), f.Names())
            f.Press("OK")
            File.WriteAllText(Path.Combine(f.Srv, "s.txt"), "s")
            ' s.txt is created only after the failed attempt, so it is the second login that has
            ' to list it.
            Assert.True(f.Login(f.Url), f.Names())
            ' Row 1 of the left pane is l.txt, the only local file, so one selected object is
            ' reported.
            f.SelectRows(Part003Ftp.LeftX, 1)
            Assert.True(f.Shown("^1 Objekt ausgew"), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub CancelLogin_Exits()
        Using f As New Part003Ftp()
            f.Start()
            Assert.True(f.Shown("FTP-Server"))
            Threading.Thread.Sleep(1500)
            ' This point must end the program within 90 seconds, with nothing filled in.
            f.Click(531, 82)
            Assert.True(f.Exited(90000), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub SaveAndRemoveLogin_WriteAndDeleteTheHostFile()
        Using f As New Part003Ftp()
            f.Start()
            f.Fill(f.Url)
            ' The saved host file is named after host and port, in the user folder.
            Dim host As String = Path.Combine(f.S.User, "127.0.0.1:" & f.Port & ".FTP")
            f.Click(136, 230)
            Assert.True(Scratch.WaitFor(Function() File.Exists(host)), f.Names())
            Assert.Equal("user", File.ReadAllLines(host)(0))
            f.Click(340, 230)
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(host)), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub LoadSavedLogin_FillsTheUserName()
        Using f As New Part003Ftp()
            File.WriteAllText(Path.Combine(f.Srv, "s.txt"), "s")
            Dim url As String = f.Url
            Dim soll As String = "0540000362910000m" & url & "" & url.Substring(6) & Strings.Right(url, 23) & "user" & "user" & "0820000777" & "" & "99800007600b"
            ' The file's name matches the one SaveAndRemoveLogin_WriteAndDeleteTheHostFile checks.
            ' Its fourth line is 17 plus the sum of the character codes of soll, a string that
            ' joins the URL, parts of it and fixed text.
            File.WriteAllLines(Path.Combine(f.S.User, url.Substring(6) & ".FTP"), {"user", "", "", (17 + soll.Sum(Function(c) AscW(c))).ToString()})
            f.Start()
            Assert.True(f.Shown("FTP-Server"))
            Threading.Thread.Sleep(1500)
            f.Click(441, 45)
            f.Click(300, 64)
            ' Only the password is typed, at the point where TestLogin_SendsALoginToTheServer also
            ' types it, so the user name must come from the saved file.
            f.Click(306, 130)
            f.Type("pass")
            f.Keys("Return")
            Assert.True(f.Shown(Part003Ftp.ServerListed), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub TestLogin_SendsALoginToTheServer()
        Using f As New Part003Ftp()
            f.Start(f.Url)
            Assert.True(f.Shown("FTP-Server"))
            Threading.Thread.Sleep(1500)
            f.Click(306, 102)
            f.Type("user")
            f.Click(306, 130)
            f.Type("pass")
            f.Click(96, 197)
            Assert.True(Scratch.WaitFor(Function() f.FtpLog().Contains("USER 'user' logged in")), f.Names())
            ' Testing logs in on the server but leaves the login dialog open.
            Assert.True(f.Shown("^Zugangsdaten testen$"))
        End Using
    End Sub

    <Fact>
    Public Sub TestLogin_UsesThePortOfThePortField()
        Using f As New Part003Ftp()
            f.Start()
            f.Fill("ftp://127.0.0.1")
            ' The address has no port, so only the port typed here can reach the server.
            f.Click(200, 74)
            f.Type(f.Port.ToString())
            f.Click(96, 197)
            Assert.True(Scratch.WaitFor(Function() f.FtpLog().Contains("USER 'user' logged in")), f.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Help_F1StartsTheHelpOnTopic10()
        Using f As New Part003Ftp()
            f.Start()
            Assert.True(f.Shown("FTP-Server"))
            Threading.Thread.Sleep(1500)
            f.Click(306, 102)
            f.Keys("F1")
            ' Started returns an empty string until the help program is launched; after that, its
            ' text carries topic 10.
            Assert.True(Scratch.WaitFor(Function() f.Started("OCHelp.exe") <> ""), f.Names())
            Assert.Contains("OCHelp.exe 10", f.Started("OCHelp.exe"))
        End Using
    End Sub
End Class
