' The helper's switches 009.40-009.52, each started as its caller in 008 or 002 starts it, on a private display.
Public Class Part009SwitchTests

    ''' <summary>
    ''' Xvfb gives each test a display of its own, so window searches and xdotool input reach only
    ''' the windows it starts; Day in Settings is "1" before any program starts.
    ''' </summary>
    Private Shared Function Neu() As Scratch
        Dim s As New Scratch(ownDisplay:=True)
        s.SetSetting("Settings", "Day", "1")
        Return s
    End Function

    ' The control window whose name is exactly text (xdotool's pattern does not take every symbol).
    Private Shared Function Fenster(s As Scratch, text As String) As String
        Dim id As String = Nothing
        Scratch.WaitFor(Function()
                            ' Asks xdotool for the name of each visible window and keeps the first
                            ' that equals text; id is overwritten on every poll, so after 30 s
                            ' without a match the result is Nothing.
                            id = s.Xdo("search --onlyvisible --name .").Split({CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(Function(w) s.Xdo("getwindowname " & w) = text)
                            Return id IsNot Nothing
                        End Function, 30000)
        Return id
    End Function

    Private Shared Sub Klick(s As Scratch, text As String)
        ' Clicks 10,10 inside the control; the 700 ms pause lets the program handle the click
        ' before the next step.
        s.Xdo("mousemove --window " & Fenster(s, text) & " 10 10 click 1")
        Threading.Thread.Sleep(700)
    End Sub

    <Fact>
    Public Sub Ascii_ShowsTheCodeTable()
        Using s = Neu()
            s.Start("OCx64-x86-Ext.exe", "/ascii")
            ' Start does not wait; WaitWindow polls up to 30 s for the window with exactly this
            ' name.
            Assert.NotNull(s.WaitWindow("^ASCII-Code-Tabelle$"))
        End Using
    End Sub

    <Fact>
    Public Sub Eclp_KeepsWhatIsCopied_InTheUserFolder()
        Using s = Neu()
            ' Seeded with the line "alt", so a new entry at the front can be told from what was
            ' kept.
            Dim f As String = Path.Combine(s.User, "Clipboard.ls")
            File.WriteAllText(f, "alt" & vbLf)
            s.Start("OCx64-x86-Ext.exe", "/eclp")
            s.Xdo("windowmove " & s.WaitWindow("^Erweiterte Zwischenablage$") & " 0 0")
            s.Start("OCx64-x86-Ext.exe", "/symbole")
            s.Xdo("windowmove " & s.WaitWindow("^Symbole und Emojis$") & " 700 0")
            Threading.Thread.Sleep(1000)
            Klick(s, "👍")
            ' Polls up to 10 s until the file begins with the clicked symbol, its text serving as
            ' the failure message; the older line must remain.
            Assert.True(Scratch.WaitFor(Function() File.ReadAllText(f).StartsWith("👍"), 10000), File.ReadAllText(f))
            Assert.Contains("alt", File.ReadAllText(f))
        End Using
    End Sub

    <Fact>
    Public Sub Pc_ListsThisPc()
        Using s = Neu()
            s.Start("OCx64-x86-Ext.exe", "/pc")
            Assert.NotNull(s.WaitWindow("^Informationen zu diesem PC$"))
        End Using
    End Sub

    <Fact>
    Public Sub Speicherbelegung_ShowsUsedAndFreeOfTheDrive()
        Using s = Neu()
            ' 008 sends the first letter of the folder shown: "/" here.
            s.Start("OCx64-x86-Ext.exe", "/speicherbelegung/")
            ' Only the label's shape is fixed, so the drive's figures do not matter.
            Assert.NotNull(s.WaitWindow("^Belegt: .* GB \("))
            Assert.NotNull(s.WaitWindow("^Frei: .* GB \("))
        End Using
    End Sub

    <Fact>
    Public Sub Notizzettel_KeepsNotesAndToDos()
        Using s = Neu()
            ' The seeded entry must stay first after the typed one is added as "0|Brot".
            File.WriteAllText(Path.Combine(s.User, "ToDo.ls"), "1|Milch" & vbLf)
            s.Start("OCx64-x86-Ext.exe", "/notizzettel")
            Assert.NotNull(s.WaitWindow("^Notizzettel / To-dos$"))
            Threading.Thread.Sleep(1000)
            ' Relies on focus order: the first text goes into the note, saved as exactly "Hallo",
            ' and two Tabs reach the to-do field.
            s.Xdo("type --delay 50 Hallo")
            s.Xdo("key Tab Tab")
            s.Xdo("type --delay 50 Brot")
            s.Xdo("key Return")
            Assert.True(Scratch.WaitFor(Function() File.ReadAllText(Path.Combine(s.User, "ToDo.ls")).Contains("0|Brot"), 10000))
            Assert.StartsWith("1|Milch", File.ReadAllText(Path.Combine(s.User, "ToDo.ls")))
            Assert.Equal("Hallo", File.ReadAllText(Path.Combine(s.User, "Notes.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub Restart_StartsTheMainProgramAgain()
        Using s = Neu()
            ' It waits while a main program runs (at most 30 s; other tests may run one).
            Dim p As Process = s.Start("OCx64-x86-Ext.exe", "/restart")
            ' The trailing quote matches OCx64-x86.exe only as the end of a quoted path in a Shell
            ' call; 45 s leaves room beyond that wait for start-up, and the helper must then end
            ' within 20 s.
            Assert.True(s.Shown("/OCx64-x86.exe""", 45000))
            Assert.True(p.WaitForExit(20000))
        End Using
    End Sub

    <Fact>
    Public Sub Color_ShowsTheColourUnderThePointer()
        Using s = Neu()
            s.Start("OCx64-x86-Ext.exe", "/color")
            Dim w As String = s.WaitWindow("^Farbwert ermitteln$")
            ' Within 10 s of the pointer resting at 250,20 in the window, a window must carry the
            ' HTML value #F8F8F8.
            s.Xdo("mousemove --window " & w & " 250 20")
            Assert.NotNull(s.WaitWindow("^HTML: #F8F8F8$", 10000))
        End Using
    End Sub

    <Fact>
    Public Sub Feedback_HandsTheMessageToTheMailProgram()
        Using s = Neu()
            s.Start("OCx64-x86-Ext.exe", "/feedback")
            Assert.NotNull(s.WaitWindow("^Senden$"))
            Threading.Thread.Sleep(1000)
            ' The space and the ampersand must reach the mailto line as %20 and %26.
            s.Xdo("type --delay 50 ""Gut & schnell""")
            Klick(s, "Senden")
            Assert.True(Scratch.WaitFor(Function() s.WindowsPrograms().Contains("explorer.exe mailto:?subject=Feedback%20Operation%20Center&body=Gut%20%26%20schnell"), 10000), s.WindowsPrograms())
        End Using
    End Sub

    <Theory>
    <InlineData("/power", "powershell.exe -WindowStyle Hidden")>
    <InlineData("/checkdriveC", "cmd.exe /k chkdsk C:")>
    Public Sub HiddenJob_CallsItsWindowsProgram(switch As String, aufruf As String)
        Using s = Neu()
            Assert.Equal(0, s.Run("OCx64-x86-Ext.exe", switch))
            Assert.Contains(aufruf, s.WindowsPrograms())
        End Using
    End Sub

    <Fact>
    Public Sub Wallpaper_SetsTheFileThatTheMainProgramWrote()
        Using s = Neu()
            ' Only the path matters, not the content; the reg call must name it as Home followed
            ' by backslash-separated parts.
            File.WriteAllText(Path.Combine(s.User, "Operation Center Wallpaper.jpg"), "x")
            Assert.Equal(0, s.Run("OCx64-x86-Ext.exe", "/wallpaper"))
            Assert.Contains("/v Wallpaper /t REG_SZ /d " & s.Home & "\Operation Center x64 Platform\User\Operation Center Wallpaper.jpg /f", s.WindowsPrograms())
            Assert.Contains("RUNDLL32.EXE user32.dll,UpdatePerUserSystemParameters", s.WindowsPrograms())
        End Using
    End Sub

    <Fact>
    Public Sub Download_SavesTheUrlIntoTheFolder()
        Using s = Neu()
            Dim www As String = Path.Combine(s.Home, "www")
            Directory.CreateDirectory(www)
            File.WriteAllText(Path.Combine(www, "datei.txt"), "Inhalt")
            Dim frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            frei.Start()
            ' Port 0 makes the system pick a free port; the listener is stopped so the server can
            ' bind it.
            Dim port As Integer = CType(frei.LocalEndpoint, Net.IPEndPoint).Port
            frei.Stop()
            Using server As Process = Process.Start(New ProcessStartInfo("python3", "-m http.server " & port & " --bind 127.0.0.1 --directory """ & www & """") With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
                Try
                    s.Start("OCx64-x86-Ext.exe", "/download")
                    Assert.NotNull(s.WaitWindow("^Download-Manager$"))
                    Threading.Thread.Sleep(1500)
                    s.Xdo("type --delay 30 http://127.0.0.1:" & port & "/datei.txt")
                    s.Xdo("key Return")
                    ' The download must land directly in Home under the file's name, with the
                    ' served text.
                    Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(s.Home, "datei.txt")) AndAlso File.ReadAllText(Path.Combine(s.Home, "datei.txt")) = "Inhalt", 20000))
                Finally
                    server.Kill()
                End Try
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Symbole_IsInsertedIntoTheEditor_InItsSymbolFont()
        Using s = Neu()
            s.SetSetting("Settings", "Show_Menu_always", "1")
            Dim f As String = Path.Combine(s.Home, "a.txt")
            File.WriteAllText(f, "x")
            s.Start("OCEdit.exe", """" & f & """")
            ' The editor gets up to 60 s to appear.
            Dim editor As String = s.WaitWindow(".* Bearbeiten$", 60000)
            s.Xdo("windowmove " & editor & " 0 0")
            s.Start("OCx64-x86-Ext.exe", "/symbole")
            s.Xdo("windowmove " & s.WaitWindow("^Symbole und Emojis$") & " 800 500")
            Threading.Thread.Sleep(1000)
            Klick(s, "👍")
            ' Focus returns to the editor, and after a click at 95,80 ctrl+v pastes;
            ' --clearmodifiers lifts held modifier keys for the keystroke.
            s.Xdo("windowfocus " & editor)
            s.Xdo("mousemove 95 80 click 1")
            s.Xdo("key --clearmodifiers ctrl+v")
            Threading.Thread.Sleep(1000)
            s.Xdo("mousemove 20 51 click 1")
            ' Only a pasted symbol of the editor's list is set in its symbol font, which makes the text rich text.
            Assert.True(s.Shown("Richtext-Format", 20000), s.Output.ToString())
        End Using
    End Sub

End Class
