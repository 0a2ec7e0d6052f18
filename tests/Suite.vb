' Shared helpers of the suite's tests: a scratch HOME with its own settings store, the parts' executables from bin/,
' and optionally a private X display, so that the windows a test looks for are its own.
Public Class Scratch
    Implements IDisposable

    Public Shared ReadOnly BinDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "bin"))
    Public Shared ReadOnly StubBin As String = Path.GetFullPath(Path.Combine(BinDir, "..", "stubs", "bin"))
    Public ReadOnly Home As String
    Public ReadOnly Display As String = Environment.GetEnvironmentVariable("DISPLAY")
    ' What the started programs printed: Mono traces every MessageBox.Show and Interaction.Shell call with its arguments.
    Public ReadOnly Output As New Text.StringBuilder()
    Private ReadOnly xvfb As Process

    ' inOwnFolder: HOME lies in a folder of its own (007 watches the folder above the documents, i.e. above HOME).
    Public Sub New(Optional ownDisplay As Boolean = False, Optional inOwnFolder As Boolean = False)
        Home = Path.Combine(Path.GetTempPath(), "ocx-" & Guid.NewGuid().ToString("N"), If(inOwnFolder, "home", ""))
        Directory.CreateDirectory(Path.Combine(User, "ZIP"))
        ' Mono's SoundPlayer waits for ever without a sound device: the scratch HOME gets ALSA's null device.
        File.WriteAllText(Path.Combine(Home, ".asoundrc"), "pcm.!default { type null }" & vbLf)
        If ownDisplay Then
            Dim psi As New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1280x1024x24 -nolisten tcp -noreset")
            psi.UseShellExecute = False
            psi.RedirectStandardOutput = True
            psi.RedirectStandardError = True
            xvfb = Process.Start(psi)
            Display = ":" & xvfb.StandardOutput.ReadLine().Trim()
        End If
    End Sub

    ' MyDocuments\Operation Center x64 Platform\User (MyDocuments is HOME under Mono).
    Public ReadOnly Property User As String
        Get
            Return Path.Combine(Home, "Operation Center x64 Platform", "User")
        End Get
    End Property

    Private Function SectionFile(section As String) As String
        Return Path.Combine(Home, ".mono", "registry", "CurrentUser", "software", "vb and vba program settings", "operation center x64 platform", section.ToLowerInvariant(), "values.xml")
    End Function

    Public Sub SetSetting(section As String, key As String, value As String)
        Dim f As String = SectionFile(section)
        Dim doc As XDocument = If(File.Exists(f), XDocument.Load(f), New XDocument(New XElement("values")))
        doc.Root.Elements("value").Where(Function(v) String.Equals(v.@name, key, StringComparison.OrdinalIgnoreCase)).Remove()
        doc.Root.Add(New XElement("value", New XAttribute("name", key), New XAttribute("type", "string"), value))
        Directory.CreateDirectory(Path.GetDirectoryName(f))
        doc.Save(f)
    End Sub

    ' The setting's value, or Nothing where it is not set.
    Public Function GetSetting(section As String, key As String) As String
        Dim f As String = SectionFile(section)
        If Not File.Exists(f) Then Return Nothing
        Dim doc As XDocument
        Try
            doc = XDocument.Load(f)
        Catch ex As Xml.XmlException
            Return Nothing ' the program is writing the file at this moment
        End Try
        Dim v = doc.Root.Elements("value").FirstOrDefault(Function(e) String.Equals(e.@name, key, StringComparison.OrdinalIgnoreCase))
        Return If(v Is Nothing, Nothing, v.Value)
    End Function

    ' Starts bin/exe under Mono with this HOME and display; Dispose ends what still runs with this HOME.
    ' trace adds methods to Mono's trace; drive (an image of Drive) is mounted at /e in the program's own mount
    ' namespace, where Mono lists it as a second drive "/e" beside "/".
    Public Function Start(exe As String, Optional args As String = "", Optional trace As String = "", Optional drive As String = Nothing) As Process
        Dim cmd As String = "--trace=M:System.Windows.Forms.MessageBox:Show,M:Microsoft.VisualBasic.Interaction:Shell" & If(trace = "", "", "," & trace) & " """ & Path.Combine(BinDir, exe) & """ " & args
        Dim psi As ProcessStartInfo = Mono(cmd, drive)
        psi.UseShellExecute = False
        psi.WorkingDirectory = Home
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("HOME") = Home
        psi.EnvironmentVariables("TMPDIR") = Home ' the single-instance pipe of 008 lies in the temp folder
        psi.EnvironmentVariables("DISPLAY") = Display
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("PATH") = StubBin & ":" & Environment.GetEnvironmentVariable("PATH")
        Dim p As Process = Process.Start(psi)
        AddHandler p.OutputDataReceived, AddressOf Collect
        AddHandler p.ErrorDataReceived, AddressOf Collect
        p.BeginOutputReadLine()
        p.BeginErrorReadLine()
        Return p
    End Function

    ' A web server on 127.0.0.1 for a folder of this HOME; returns its address ending in "/".
    Public Function Web(ordner As String) As String
        ' A free port, so that tests running at the same time do not share one.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        ' Its log goes to /dev/null: a pipe to this process would close once the Process object is collected, and the
        ' server then drops every request it logs (the program saw "ReceiveFailure" and could not download).
        Dim psi As New ProcessStartInfo("sh", "-c ""exec python3 -m http.server " & port & " --bind 127.0.0.1 --directory '" & ordner & "' >/dev/null 2>&1""")
        psi.UseShellExecute = False
        psi.EnvironmentVariables("HOME") = Home
        Process.Start(psi)
        ' Ready once it answers a page request.
        Assert.True(WaitFor(Function()
                                Try
                                    Using c As New Net.WebClient()
                                        c.Proxy = Nothing
                                        c.DownloadString("http://127.0.0.1:" & port & "/")
                                    End Using
                                    Return True
                                Catch
                                    Return False
                                End Try
                            End Function, 30000))
        Return "http://127.0.0.1:" & port & "/"
    End Function

    ' Mono with these arguments; with drive (an image of Drive) in a mount namespace of its own with the image at /e.
    Public Shared Function Mono(args As String, drive As String) As ProcessStartInfo
        If drive Is Nothing Then Return New ProcessStartInfo("mono", args)
        Return New ProcessStartInfo("unshare", "-m sh -c 'mkdir -p /e && mount -o loop ""$0"" /e && exec mono ""$@""' """ & drive & """ " & args)
    End Function

    ' A small ext2 image in the scratch HOME holding a copy of the folder from (empty without it), for Start's drive.
    Public Function Drive(Optional from As String = Nothing) As String
        Dim img As String = Path.Combine(Home, "drive.img")
        Using mk As Process = Process.Start(New ProcessStartInfo("sh", "-c 'truncate -s 8M ""$0"" && mkfs.ext2 -q ${1:+-d ""$1""} ""$0""' """ & img & """ """ & from & """") With {.UseShellExecute = False})
            If Not mk.WaitForExit(60000) OrElse mk.ExitCode <> 0 Then Throw New IOException("mkfs.ext2 failed")
        End Using
        Return img
    End Function

    Private Sub Collect(sender As Object, e As DataReceivedEventArgs)
        If e.Data Is Nothing Then Return
        SyncLock Output
            Output.AppendLine(e.Data)
        End SyncLock
    End Sub

    ' Runs bin/exe to its end (at most timeoutMs) and returns its exit code.
    Public Function Run(exe As String, Optional args As String = "", Optional timeoutMs As Integer = 60000) As Integer
        Dim p As Process = Start(exe, args)
        If Not p.WaitForExit(timeoutMs) Then
            p.Kill()
            Throw New TimeoutException(exe & " " & args & " did not end")
        End If
        Return p.ExitCode
    End Function

    ' True once a started program has shown a message box, or made a Shell call, whose arguments contain text.
    Public Function Shown(text As String, Optional timeoutMs As Integer = 30000) As Boolean
        Return WaitFor(Function()
                           SyncLock Output
                               Return Output.ToString().Contains(text)
                           End SyncLock
                       End Function, timeoutMs)
    End Function

    ' Runs xdotool on this test's display, e.g. Xdo("key Return"), and returns what it printed.
    Public Function Xdo(args As String) As String
        Dim psi As New ProcessStartInfo("xdotool", args)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("DISPLAY") = Display
        Using p As Process = Process.Start(psi)
            Dim o As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return o.Trim()
        End Using
    End Function

    ' Waits for a visible window (form, control, message box) whose name matches the pattern; returns its id or Nothing.
    Public Function WaitWindow(pattern As String, Optional timeoutMs As Integer = 30000) As String
        Dim id As String = Nothing
        WaitFor(Function()
                    id = Xdo("search --onlyvisible --name """ & pattern & """").Split({CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries).LastOrDefault()
                    Return id IsNot Nothing
                End Function, timeoutMs)
        Return id
    End Function

    ' Waits until cond holds (polled every 200 ms) or timeoutMs passes.
    Public Shared Function WaitFor(cond As Func(Of Boolean), Optional timeoutMs As Integer = 30000) As Boolean
        Dim sw = Stopwatch.StartNew()
        Do
            If cond() Then Return True
            Threading.Thread.Sleep(200)
        Loop While sw.ElapsedMilliseconds < timeoutMs
        Return cond()
    End Function

    ' The lines that the Windows-program stand-in logged (name and arguments).
    Public Function WindowsPrograms() As String
        Dim f As String = Path.Combine(Home, "windows-programs.log")
        Return If(File.Exists(f), File.ReadAllText(f), "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Every process that runs with this HOME (the started ones and what they started in turn) is ended.
        For Each d As String In Directory.GetDirectories("/proc")
            Try
                If File.ReadAllText(d & "/environ").Contains("HOME=" & Home & vbNullChar) Then Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
            Catch
            End Try
        Next
        Try
            ' TERM, so that Xvfb removes its lock and socket.
            If xvfb IsNot Nothing Then Process.Start("kill", xvfb.Id.ToString()).WaitForExit(5000)
            If xvfb IsNot Nothing AndAlso Not xvfb.WaitForExit(5000) Then xvfb.Kill()
        Catch
        End Try
        Try
            Directory.Delete(If(Path.GetFileName(Home) = "home", Path.GetDirectoryName(Home), Home), True)
        Catch
        End Try
    End Sub
End Class
