' Helpers of the FTP client's tests: a scratch HOME within the trial, a pyftpdlib server on 127.0.0.1 (free port,
' user "user", password "pass"), a private Xvfb display, and JALMETEC.exe started there and driven with xdotool.
Public Class Part003Ftp
    Implements IDisposable

    Public ReadOnly S As New Scratch()
    Public ReadOnly Srv As String
    Public ReadOnly Local As String
    Public ReadOnly Port As Integer
    Private ReadOnly display As String
    ' What the client printed; with TraceShell set before Start, Mono traces its Interaction.Shell calls with their arguments.
    Public ReadOnly Output As New Text.StringBuilder()
    Public TraceShell As Boolean
    ' An image of Scratch.Drive that the client sees as the drive /e (Part003DriveTests).
    Public Drive As String
    Private ReadOnly helpers As New List(Of Process)
    Public App As Process

    ' Rows of the two lists and the login fields, in screen pixels of the private display (no window manager).
    Public Const LeftX As Integer = 96, RightX As Integer = 704

    ''' <summary>Status line of a server listing with files (a local one ends in "frei."/"free.").</summary>
    Public Const ServerListed As String = "bje.*B.\.$", LocalListed As String = "bje.*(frei|free)\.$"

    Public Shared Function Row(i As Integer) As Integer
        Return 264 + 19 * i
    End Function

    Public Sub New(Optional english As Boolean = False)
        Srv = Path.Combine(S.Home, "srv")
        Local = Path.Combine(S.Home, "local")
        Directory.CreateDirectory(Srv)
        Directory.CreateDirectory(Local)
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim py As String = If(File.Exists("/usr/bin/python3"), "/usr/bin/python3", "python3")
        helpers.Add(Process.Start(New ProcessStartInfo("sh", "-c 'exec " & py & " -m pyftpdlib -i 127.0.0.1 -p " & Port & " -w -d """ & Srv & """ -u user -P pass 2>""" & S.Home & "/ftpd.log""'") With {.UseShellExecute = False}))
        Dim n As Integer = 200 + New Random().Next(3000)
        Do While File.Exists("/tmp/.X11-unix/X" & n) OrElse File.Exists("/tmp/.X" & n & "-lock")
            n += 1
        Loop
        display = ":" & n
        helpers.Add(Process.Start(New ProcessStartInfo("Xvfb", display & " -screen 0 1280x1024x24 -nolisten tcp -noreset") With {.UseShellExecute = False, .RedirectStandardError = True}))
        S.SetSetting("Settings", "Day", "1")
        S.SetSetting("Settings", "LastDirectory_FTP", LocalWin)
        If english Then S.SetSetting("Boot", "Language", "EN")
        Scratch.WaitFor(Function() File.Exists("/tmp/.X11-unix/X" & n), 10000)
    End Sub

    ''' <summary>The local folder as the program writes it: "\" joins, ending in "\".</summary>
    Public ReadOnly Property LocalWin As String
        Get
            Return Local.Replace("/", "\") & "\"
        End Get
    End Property

    Public ReadOnly Property Url As String
        Get
            Return "ftp://127.0.0.1:" & Port
        End Get
    End Property

    ''' <summary>Starts JALMETEC.exe on the private display and waits for the login dialog.</summary>
    Public Sub Start(Optional args As String = "")
        Dim psi As ProcessStartInfo = Scratch.Mono(If(TraceShell, "--trace=M:Microsoft.VisualBasic.Interaction:Shell ", "") & """" & Path.Combine(Scratch.BinDir, "JALMETEC.exe") & """ " & args, Drive)
        psi.UseShellExecute = False
        psi.WorkingDirectory = S.Home
        psi.EnvironmentVariables("HOME") = S.Home
        psi.EnvironmentVariables("DISPLAY") = display
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("PATH") = Scratch.StubBin & ":" & Environment.GetEnvironmentVariable("PATH")
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        App = Process.Start(psi)
        ' Mono's messages are read away, so a full pipe never blocks the client.
        Dim keep As DataReceivedEventHandler = Sub(o, e)
                                                   SyncLock Output
                                                       Output.AppendLine(e.Data)
                                                   End SyncLock
                                               End Sub
        AddHandler App.OutputDataReceived, keep
        AddHandler App.ErrorDataReceived, keep
        App.BeginOutputReadLine()
        App.BeginErrorReadLine()
    End Sub

    Public Function Xdo(args As String) As String
        Return Run("xdotool", args)
    End Function

    ''' <summary>Runs an X tool (xdotool, xprop, convert) on the private display and returns its output.</summary>
    Public Function Run(tool As String, args As String) As String
        Dim psi As New ProcessStartInfo(tool, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        psi.EnvironmentVariables("DISPLAY") = display
        Using p As Process = Process.Start(psi)
            Dim o As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit(10000)
            Return o.Trim()
        End Using
    End Function

    ''' <summary>Waits until a window (Mono names controls by their text) matches the pattern.</summary>
    Public Function Shown(pattern As String, Optional timeoutMs As Integer = 30000) As Boolean
        Return Scratch.WaitFor(Function() Xdo("search --onlyvisible --name """ & pattern & """") <> "", timeoutMs)
    End Function

    ''' <summary>The names of the visible windows, for failure messages.</summary>
    Public Function Names() As String
        If Environment.GetEnvironmentVariable("P003SHOT") <> "" Then
            Dim psi As New ProcessStartInfo("import", "-window root " & Environment.GetEnvironmentVariable("P003SHOT") & Now.Ticks & ".png") With {.UseShellExecute = False}
            psi.EnvironmentVariables("DISPLAY") = display
            Process.Start(psi).WaitForExit(10000)
        End If
        Return Xdo("search --onlyvisible --name . getwindowname %@").Replace(vbLf, " | ") & " || " & FtpLog()
    End Function

    Public Function FtpLog() As String
        Try
            Using r As New StreamReader(New FileStream(Path.Combine(S.Home, "ftpd.log"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                Return r.ReadToEnd()
            End Using
        Catch
            Return ""
        End Try
    End Function

    Public Sub Click(x As Integer, y As Integer, Optional button As Integer = 1)
        Xdo("mousemove " & x & " " & y & " sleep 0.3 click " & button & " sleep 0.5")
        FocusHere()
    End Sub

    Public Sub DoubleClick(x As Integer, y As Integer)
        Xdo("mousemove " & x & " " & y & " sleep 0.3 click --repeat 2 --delay 40 1 sleep 0.5")
    End Sub

    ''' <summary>Gives the X focus to the window under the pointer (the private display has no window manager to do it).</summary>
    Public Sub FocusHere()
        Dim w As String = Xdo("getmouselocation --shell").Split(CChar(vbLf)).First(Function(l) l.StartsWith("WINDOW=")).Substring(7)
        Xdo("windowfocus " & w)
        Threading.Thread.Sleep(200)
    End Sub

    ''' <summary>Moves the pointer into the window named by the pattern, at x,y of it, and clicks there if asked.</summary>
    Public Sub Over(pattern As String, x As Integer, y As Integer, Optional click As Boolean = False)
        Shown(pattern)
        Threading.Thread.Sleep(500)
        Xdo("search --onlyvisible --name """ & pattern & """ mousemove --window %1 " & x & " " & y & If(click, " click 1", ""))
        Threading.Thread.Sleep(500)
    End Sub

    Public Sub Keys(ks As String)
        FocusHere()
        Xdo("key --delay 100 " & ks)
        Threading.Thread.Sleep(500)
    End Sub

    Public Sub Type(text As String)
        FocusHere()
        Xdo("type --delay 40 """ & text & """")
        Threading.Thread.Sleep(300)
    End Sub

    ''' <summary>Fills the login dialog (at 22,22: server, user, password).</summary>
    Public Sub Fill(server As String, Optional password As String = "pass")
        Shown("FTP-Server|FTP server")
        Threading.Thread.Sleep(1500)
        If server IsNot Nothing Then
            Click(303, 46)
            Keys("ctrl+a")
            Type(server)
        End If
        Click(306, 102)
        Keys("ctrl+a")
        Type("user")
        Click(306, 130)
        Keys("ctrl+a")
        Type(password)
    End Sub

    ''' <summary>Fills the login dialog and presses Enter; waits for the server listing.</summary>
    Public Function Login(Optional server As String = Nothing, Optional password As String = "pass", Optional wait As Boolean = True) As Boolean
        Fill(server, password)
        Keys("Return")
        Return Not wait OrElse Shown(ServerListed)
    End Function

    ''' <summary>Clicks the button (a window named by its text, e.g. "Yes") of the open dialog.</summary>
    Public Sub Press(name As String)
        Shown("^" & name & "$")
        Xdo("search --onlyvisible --name ""^" & name & "$"" mousemove --window %1 10 10 click 1")
        Threading.Thread.Sleep(500)
    End Sub

    ''' <summary>Selects rows of a list (x = LeftX or RightX): first by click, the others by Ctrl+click.</summary>
    Public Sub SelectRows(x As Integer, ParamArray rows As Integer())
        Click(x, Row(rows(0)))
        For Each r As Integer In rows.Skip(1)
            Xdo("keydown ctrl mousemove " & x & " " & Row(r) & " sleep 0.3 click 1 sleep 0.3 keyup ctrl sleep 0.3")
        Next
    End Sub

    ''' <summary>Opens the context menu of row r (after a pause, so it is no double click) and clicks the item dy pixels below.</summary>
    Public Sub Menu(x As Integer, r As Integer, dy As Integer, Optional dx As Integer = 80)
        Threading.Thread.Sleep(1200)
        Click(x, Row(r), 3)
        Threading.Thread.Sleep(500)
        Click(x + dx, Row(r) + dy)
    End Sub

    ''' <summary>Starts the client on a local folder with the given files, logs in, and returns when both lists are shown.</summary>
    Public Function Ready(localFiles As String(), srvFiles As String()) As Boolean
        For Each n As String In localFiles
            If n.EndsWith("/") Then Directory.CreateDirectory(Path.Combine(Local, n)) Else File.WriteAllText(Path.Combine(Local, n), n)
        Next
        For Each n As String In srvFiles
            If n.EndsWith("/") Then Directory.CreateDirectory(Path.Combine(Srv, n)) Else File.WriteAllText(Path.Combine(Srv, n), n)
        Next
        Start()
        Return Login(Url)
    End Function

    Public Function Exited(Optional timeoutMs As Integer = 20000) As Boolean
        Return App.WaitForExit(timeoutMs)
    End Function

    ''' <summary>"pid cmdline" of a process started by the client (mono X.exe args) with this HOME.</summary>
    Public Function Started(exe As String) As String
        For Each d As String In Directory.GetDirectories("/proc")
            Try
                Dim env As String = File.ReadAllText(Path.Combine(d, "environ"))
                Dim cmd As String = File.ReadAllText(Path.Combine(d, "cmdline")).Replace(ChrW(0), " ")
                If env.Contains("HOME=" & S.Home & ChrW(0)) AndAlso cmd.Contains(exe) Then Return Path.GetFileName(d) & " " & cmd
            Catch
            End Try
        Next
        Return ""
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each d As String In Directory.GetDirectories("/proc")
            Try
                If File.ReadAllText(Path.Combine(d, "environ")).Contains("HOME=" & S.Home & ChrW(0)) Then Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
            Catch
            End Try
        Next
        For Each p As Process In helpers
            Try
                ' TERM, so that Xvfb removes its lock and socket.
                Process.Start("kill", p.Id.ToString()).WaitForExit(5000)
                If Not p.WaitForExit(5000) Then p.Kill()
            Catch
            End Try
        Next
        S.Dispose()
    End Sub
End Class
