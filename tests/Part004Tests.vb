' 004 OCHelp, the help viewer (jobs 004.1-004.15), driven as a user does on its own X display. Besides message
' boxes and Shell calls, the trace shows the topic text (RichTextBox.Text), the clipboard, fonts and the search list.
Public Class Part004Help
    Implements IDisposable
    ''' <summary>
    ''' Scratch supplies the private home, user folder, settings and X display that the help process
    ''' runs against.
    ''' </summary>
    Public ReadOnly S As New Scratch(True)
    Public P As Process
    ''' <summary>
    ''' X window id of the help window, set by Open; Find crops to it, and J10 and J11 move the
    ''' pointer relative to it.
    ''' </summary>
    Public W As String
    ''' <summary>
    ''' Standard output and error of the process, appended line by line by the handlers in Open and
    ''' searched by Sees.
    ''' </summary>
    Private ReadOnly log As New Text.StringBuilder()

    Public Sub New(Optional english As Boolean = False)
        ' The language is set here, before Open starts the process, which is how J07 gets the
        ' English texts.
        If english Then S.SetSetting("Boot", "Language", "EN")
    End Sub

    ' Starts OCHelp.exe (with a topic id or none) and waits for its window.
    Public Sub Open(Optional args As String = "")
        ' Mono runs OCHelp.exe with --trace limited to the listed methods, so each such call
        ' reaches the output that Sees searches; args follows the quoted program path.
        Dim psi As New ProcessStartInfo("mono", "--trace=M:System.Windows.Forms.MessageBox:Show,M:Microsoft.VisualBasic.Interaction:Shell,M:System.Windows.Forms.RichTextBox:set_Text,M:System.Windows.Forms.Clipboard:SetText,M:System.Drawing.Font:.ctor,M:ObjectCollection:Add """ & Path.Combine(Scratch.BinDir, "OCHelp.exe") & """ " & args)
        psi.UseShellExecute = False
        psi.WorkingDirectory = S.Home
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        ' HOME and the working directory point into the scratch home and DISPLAY points to its X
        ' display. MONO_IOMAP=all lets Mono resolve Windows-style paths regardless of case and
        ' separator. StubBin comes first on PATH, so its programs are found before those of the
        ' system.
        psi.EnvironmentVariables("HOME") = S.Home
        psi.EnvironmentVariables("DISPLAY") = S.Display
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("PATH") = Scratch.StubBin & ":" & Environment.GetEnvironmentVariable("PATH")
        P = Process.Start(psi)
        ' Both handlers are attached before the asynchronous reads begin; they can run on other
        ' threads, hence the lock, and they skip the Nothing that marks a closed stream.
        AddHandler P.OutputDataReceived, Sub(o, e) If e.Data IsNot Nothing Then SyncLock log : log.AppendLine(e.Data) : End SyncLock
        AddHandler P.ErrorDataReceived, Sub(o, e) If e.Data IsNot Nothing Then SyncLock log : log.AppendLine(e.Data) : End SyncLock
        P.BeginOutputReadLine()
        P.BeginErrorReadLine()
        ' Waits up to 60 seconds for the German or English title.
        W = S.WaitWindow("^Operation Center (Hilfe|Help)$", 60000)
        Assert.NotNull(W)
        ' keys go to the window under the pointer (no window manager)
        S.Xdo("mousemove --window " & W & " 700 150")
        Threading.Thread.Sleep(1500)
    End Sub

    ' True once the trace holds the text.
    Public Function Sees(text As String, Optional ms As Integer = 15000) As Boolean
        ' The log only grows, so a text once seen stays seen; a short ms, such as J01's 500, keeps
        ' a negative check brief.
        Return Scratch.WaitFor(Function()
                                   SyncLock log
                                       Return log.ToString().Contains(text)
                                   End SyncLock
                               End Function, ms)
    End Function

    ' The start page is up while its search button is mapped.
    Public Function StartPage(Optional ms As Integer = 10000) As Boolean
        Return S.WaitWindow("^(Suchen|Search)$", ms) IsNot Nothing
    End Function

    ' Clicks the link label whose window bears the name; bottom labels hit low (their top padding).
    Public Sub ClickLabel(name As String, Optional y As Integer = 18)
        Dim id As String = S.WaitWindow(name, 10000)
        Assert.NotNull(id)
        ' The click lands 20 pixels in from the label's left edge, at height y.
        S.Xdo("mousemove --window " & id & " 20 " & y & " click 1")
        Threading.Thread.Sleep(1000)
    End Sub

    Public Sub Keys(ParamArray k As String())
        For Each key As String In k
            ' --clearmodifiers releases held modifiers for the press, and the 700 ms pause lets
            ' each key take effect before the next one.
            S.Xdo("key --clearmodifiers " & key)
            Threading.Thread.Sleep(700)
        Next
    End Sub

    ' The screen point of the first pixel of the colour (e.g. "#0034D8", a link) in the window, or Nothing.
    Public Function Find(colour As String) As Drawing.Point?
        ' getwindowgeometry --shell prints KEY=VALUE lines; splitting on '=' and keeping two-part
        ' lines turns, for example, X=100 into the entry ("X", 100).
        Dim g = S.Xdo("getwindowgeometry --shell " & W).Split({CChar(vbLf)}).Select(Function(l) l.Split("="c)).Where(Function(a) a.Length = 2).ToDictionary(Function(a) a(0), Function(a) CInt(a(1)))
        ' import writes the window's screen rectangle as text, one pixel per line, with its
        ' coordinates before the colon and its hex colour between spaces.
        Dim psi As New ProcessStartInfo("import", "-display " & S.Display & " -window root -crop " & g("WIDTH") & "x" & g("HEIGHT") & "+" & g("X") & "+" & g("Y") & " -depth 8 txt:-")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using shot As Process = Process.Start(psi)
            Dim hit As String = Nothing
            ' The whole output is read even after a hit, so import is not left blocked on a full
            ' pipe before WaitForExit.
            Do
                Dim line As String = shot.StandardOutput.ReadLine()
                If line Is Nothing Then Exit Do
                If hit Is Nothing AndAlso line.Contains(" " & colour & " ") Then hit = line.Split(":"c)(0)
            Loop
            shot.WaitForExit()
            If hit Is Nothing Then Return Nothing
            ' The hit is relative to the crop, so the window origin is added: a hit "10,5" in a
            ' window at X=100, Y=50 gives (110, 55).
            Return New Drawing.Point(g("X") + CInt(hit.Split(","c)(0)), g("Y") + CInt(hit.Split(","c)(1)))
        End Using
    End Function

    ' Clicks the first pixel of the colour in the window's text; False if none shows.
    Public Function ClickColour(colour As String) As Boolean
        Dim pt As Drawing.Point? = Find(colour)
        If pt Is Nothing Then Return False
        S.Xdo("mousemove " & pt.Value.X & " " & (pt.Value.Y + 1) & " click 1")
        Threading.Thread.Sleep(1500)
        Return True
    End Function

    Public Function Exited(Optional ms As Integer = 10000) As Boolean
        ' True if the process ends within ms milliseconds.
        Return P.WaitForExit(ms)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        S.Dispose()
    End Sub
End Class

Public Class Part004Tests
    ''' <summary>
    ''' German text shown for a topic that cannot be found; J01 and J05 look for it.
    ''' </summary>
    Private Const NotFound As String = "Das ausgewählte Hilfethema konnte nicht gefunden werden."

    <Fact>
    Public Sub J01_TopicById_ShowsTitleAndText_UnknownIdSaysSo()
        Using h As New Part004Help()
            ' The EN suffix selects the English topic, whose title is followed by a line feed in
            ' the text set on the RichTextBox.
            h.Open("10EN")
            Assert.True(h.Sees("Connect to an FTP Server" & vbLf))
            Assert.True(h.Sees("This topic describes: Connect to an FTP Server."))
            ' No message box may appear; half a second suffices for this negative check.
            Assert.False(h.Sees("MessageBox:Show", 500))
        End Using
        Using h As New Part004Help()
            h.Open("99")
            Assert.True(h.Sees(NotFound))
        End Using
    End Sub

    <Fact>
    Public Sub J01_EveryCallersIdHasATopic()
        Using h As New Part004Help()
            h.Open()
            h.Keys("space", "Return")
            ' Each id must appear in the trace as "#id]" within 3 seconds, the way list entries
            ' such as "Der Editor#44]" end.
            For Each id As String In "00 00EN 01 01EN 06 09 10 10EN 14 18 19 22 22EN 23 26 26EN 30 30EN 31 32 32EN 33 38 38EN 39 39EN 40 40EN 41 43 44 44EN 45 46 47 47EN 48 50 50EN 55 58 59 59EN 61 61EN 62 62EN 64 65 65EN 68 69 69EN 71 71EN 74 74EN 77 77EN 24 24EN 54 54EN".Split(" "c)
                Assert.True(h.Sees("#" & id & "]", 3000), id)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub J02_NoArgument_StartPageWithTheCaretInTheSearchBox()
        Using h As New Part004Help()
            h.Open()
            Assert.True(h.StartPage())
            ' The typing goes straight into the search box, since the caret starts there.
            h.S.Xdo("type editor")
            h.Keys("Return")
            Assert.True(h.Sees("Der Editor#44]"))
        End Using
    End Sub

    <Fact>
    Public Sub J03_TopicLink_OpensItsTopic()
        Using h As New Part004Help()
            h.Open()
            h.ClickLabel("^Der Editor$", 8)
            Assert.True(h.Sees("Dieses Thema beschreibt: Der Editor."))
        End Using
    End Sub

    <Fact>
    Public Sub J04_Search_ListsSortedHitsOpensOne_NoHitSaysSo()
        Using h As New Part004Help()
            h.Open()
            h.S.Xdo("type fotos")
            h.Keys("Return")
            Assert.True(h.Sees("Fotos von einer Webseite importieren#06]"))
            h.Keys("Down", "Return")
            Assert.True(h.Sees("Dieses Thema beschreibt: Fotos importieren."))
            ' Here Escape leaves the topic for the start page; on the start page itself it ends
            ' the program, as J10 shows.
            h.Keys("Escape")
            Assert.True(h.StartPage())
            h.S.Xdo("type qqq")
            h.Keys("Return")
            Assert.True(h.Sees("Es wurden keine passenden Hilfethemen gefunden."))
        End Using
    End Sub

    <Fact>
    Public Sub J05_Faq_FailedDownloadSaysNotFound()
        Using h As New Part004Help()
            h.Open()
            h.ClickLabel("^H.+ufig gestellte Fragen .FAQ.$")
            ' The failed download may take a while, hence the 30 seconds.
            Assert.True(h.Sees(NotFound, 30000))
        End Using
    End Sub

    <Fact>
    Public Sub J06_DeveloperNotes_InternetOff_SaysSo()
        Using h As New Part004Help()
            h.S.SetSetting("Settings", "Longer_Timeout", "9")
            h.Open()
            h.ClickLabel("^Informationen f.+r Entwickler$")
            Assert.True(h.Sees("Der programminterne Internet-Zugriff ist zurzeit deaktiviert."))
        End Using
    End Sub

    <Fact>
    Public Sub J07_Eula_English_ItsLinkOpensTheGermanOne()
        Using h As New Part004Help(True)
            h.Open()
            h.ClickLabel("^End-User License Agreement$")
            Assert.True(h.Sees("Only the German-language agreement is legally binding."))
            ' #0034D8 is the link colour in the topic text, and ClickColour clicks its first
            ' pixel.
            Assert.True(h.ClickColour("#0034D8"))
            Assert.True(h.Sees("Endbenutzer-Lizenzvertrag" & vbLf))
        End Using
    End Sub

    <Fact>
    Public Sub J08_QuickReference_GoesToExplorer()
        Using h As New Part004Help()
            h.Open()
            h.ClickLabel("^Operation Center Schnellreferenz$")
            Assert.True(Scratch.WaitFor(Function() h.S.WindowsPrograms().Contains("Operation Center Schnellreferenz.pdf"), 10000))
            ' The recorded program must start with explorer.exe, not merely mention the PDF.
            Assert.StartsWith("explorer.exe ", h.S.WindowsPrograms())
        End Using
    End Sub

    <Fact>
    Public Sub J09_LinksInTheText_GoToExplorer()
        Using h As New Part004Help()
            h.Open("00")
            Assert.True(h.ClickColour("#0034D8"))
            Assert.True(Scratch.WaitFor(Function() h.S.WindowsPrograms().Contains("explorer.exe http://goto.oc-links.example/092.html"), 10000))
            ' The text holds links in two colours, and each leads to its own command: explorer.exe
            ' for #0034D8 and explorer for #0000FF.
            Assert.True(h.ClickColour("#0000FF"))
            Assert.True(Scratch.WaitFor(Function() h.S.WindowsPrograms().Contains("explorer http://www.oc-links.example/hilfe"), 10000))
        End Using
    End Sub

    <Fact>
    Public Sub J10_F1GoesHome_BackspaceBack_EscExits_TripleClickExits()
        Using h As New Part004Help()
            h.Open("44")
            h.Keys("F1")
            Assert.True(h.StartPage())
            h.ClickLabel("^Wartung des PCs$", 8)
            Assert.True(h.Sees("Dieses Thema beschreibt: Wartung des PCs."))
            h.Keys("BackSpace")
            Assert.True(h.StartPage())
            h.Keys("Escape")
            Assert.True(h.Exited())
        End Using
        Using h As New Part004Help()
            h.Open("44")
            ' Three clicks 150 ms apart inside the window must end the program as well.
            h.S.Xdo("mousemove --window " & h.W & " 500 400 click --repeat 3 --delay 150 1")
            Assert.True(h.Exited())
        End Using
    End Sub

    <Fact>
    Public Sub J11_Copy_PutsTheTopicOnTheClipboard()
        Using h As New Part004Help()
            h.Open("44")
            ' the context menu opens at the pointer; its one item is "Kopieren"
            h.S.Xdo("mousemove --window " & h.W & " 500 400 click 3")
            Threading.Thread.Sleep(1000)
            ' The item is reached 40 pixels right of and 12 below the point where the menu opened.
            h.S.Xdo("mousemove_relative 40 12 click 1")
            Assert.True(h.Sees("Clipboard:SetText"))
            Assert.True(h.Sees("Dieses Thema beschreibt: Der Editor."))
        End Using
    End Sub

    <Fact>
    Public Sub J12_Closing_DeletesTheTempFile()
        Using h As New Part004Help()
            Dim tmp As String = Path.Combine(h.S.User, "~help.tmp")
            ' The file exists before the help starts, so its absence afterwards shows that closing
            ' deleted it.
            File.WriteAllText(tmp, "x")
            h.Open("44")
            h.Keys("Escape")
            Assert.True(h.Exited())
            Assert.False(File.Exists(tmp))
        End Using
    End Sub

    <Fact>
    Public Sub J13_QuitAll_EndsARunningHelp()
        Using h As New Part004Help()
            h.Open("44")
            ' The setting changes while the help runs, so the program must notice it within 5
            ' seconds.
            h.S.SetSetting("Temporary", "Quit_all", "1")
            Assert.True(h.Exited(5000))
        End Using
    End Sub

    <Fact>
    Public Sub J14_FontSize_EnlargesLinksAndText_PolledWhileRunning()
        Using h As New Part004Help()
            h.S.SetSetting("Settings", "Font_Size", "9")
            h.Open("44")
            ' With Font_Size 9 the trace must show fonts of size 19 and 9, and switching the
            ' setting to 8 while running must yield a size-8 font within 12 seconds.
            Assert.True(h.Sees(", 19.000000)"))
            Assert.True(h.Sees(", 9.000000)"))
            h.S.SetSetting("Settings", "Font_Size", "8")
            Assert.True(h.Sees(", 8.000000)", 12000))
        End Using
    End Sub

    <Fact>
    Public Sub J15_LightSystemColour_KeepsTheLightLinks()
        ' Under Mono the system Control colour is always light, so the dark branch stays off here.
        Using h As New Part004Help()
            h.Open()
            ' The light link colour shows, and the other colour does not appear at all.
            Assert.NotNull(h.Find("#0034D8"))
            Assert.Null(h.Find("#E0E0FF"))
        End Using
    End Sub
End Class
