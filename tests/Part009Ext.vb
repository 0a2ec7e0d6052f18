' Helpers of the helper program's tests: a scratch HOME within the trial (with its own TMPDIR), a private Xvfb
' display, and OCx64-x86-Ext.exe started there with a switch and driven with xdotool.
Public Class Part009Ext
    Implements IDisposable

    Public ReadOnly S As New Scratch()
    Private ReadOnly display As String
    Private ReadOnly helpers As New List(Of Process)
    Public App As Process
    Public ReadOnly Traced As New Text.StringBuilder

    Public Sub New()
        Dim n As Integer = 3300 + New Random().Next(3000)
        Do While File.Exists("/tmp/.X11-unix/X" & n) OrElse File.Exists("/tmp/.X" & n & "-lock")
            n += 1
        Loop
        display = ":" & n
        helpers.Add(Process.Start(New ProcessStartInfo("Xvfb", display & " -screen 0 1280x1024x24 -nolisten tcp -noreset") With {.UseShellExecute = False, .RedirectStandardError = True}))
        Directory.CreateDirectory(Temp)
        S.SetSetting("Settings", "Day", "1")
        Scratch.WaitFor(Function() File.Exists("/tmp/.X11-unix/X" & n), 10000)
    End Sub

    ''' <summary>The program's Temp folder (TMPDIR), inside the scratch HOME.</summary>
    Public ReadOnly Property Temp As String
        Get
            Return Path.Combine(S.Home, "tmp")
        End Get
    End Property

    ''' <summary>Starts OCx64-x86-Ext.exe with the switch on the private display; with trace, Mono traces
    ''' those methods (e.g. "M:System.Windows.Forms.Clipboard:SetText") into Traced.</summary>
    Public Function Start(switch As String, Optional trace As String = "") As Process
        Dim psi As New ProcessStartInfo("mono", If(trace = "", "", "--trace=" & trace & " ") & """" & Path.Combine(Scratch.BinDir, "OCx64-x86-Ext.exe") & """ " & switch)
        psi.RedirectStandardOutput = trace <> ""
        psi.UseShellExecute = False
        psi.WorkingDirectory = S.Home
        psi.EnvironmentVariables("HOME") = S.Home
        psi.EnvironmentVariables("TMPDIR") = Temp
        psi.EnvironmentVariables("DISPLAY") = display
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("PATH") = Scratch.StubBin & ":" & Environment.GetEnvironmentVariable("PATH")
        App = Process.Start(psi)
        If trace <> "" Then
            AddHandler App.OutputDataReceived, Sub(o, e)
                                                   SyncLock Traced
                                                       Traced.AppendLine(e.Data)
                                                   End SyncLock
                                               End Sub
            App.BeginOutputReadLine()
        End If
        Return App
    End Function

    ''' <summary>Waits until the traced output of Start names the text.</summary>
    Public Function Sees(text As String, Optional timeoutMs As Integer = 20000) As Boolean
        Return Scratch.WaitFor(Function()
                                   SyncLock Traced
                                       Return Traced.ToString().Contains(text)
                                   End SyncLock
                               End Function, timeoutMs)
    End Function

    ''' <summary>Runs a hidden job to its end; False when it did not end in time.</summary>
    Public Function RunHidden(switch As String, Optional timeoutMs As Integer = 30000) As Boolean
        Using p As Process = Start(switch)
            If p.WaitForExit(timeoutMs) Then Return True
            p.Kill()
            Return False
        End Using
    End Function

    Public Function Xdo(args As String) As String
        Dim psi As New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        psi.EnvironmentVariables("DISPLAY") = display
        Using p As Process = Process.Start(psi)
            Dim o As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit(10000)
            Return o.Trim()
        End Using
    End Function

    ''' <summary>Waits until a visible window (Mono names controls by their text) matches the pattern.</summary>
    ''' <remarks>xdotool gets the pattern in ASCII; stand '.*' for umlauts.</remarks>
    Public Function Shown(pattern As String, Optional timeoutMs As Integer = 30000) As Boolean
        Return Scratch.WaitFor(Function() Xdo("search --onlyvisible --name """ & pattern & """") <> "", timeoutMs)
    End Function

    Public Function Names() As String
        Return Xdo("search --onlyvisible --name . getwindowname %@").Replace(vbLf, " | ")
    End Function

    Public Sub Click(x As Integer, y As Integer, Optional count As Integer = 1)
        Xdo("mousemove " & x & " " & y & " sleep 0.3 click --repeat " & count & " --delay 60 1 sleep 0.5")
    End Sub

    ''' <summary>Clicks into the first visible window whose name matches (buttons, links).</summary>
    Public Sub ClickOn(pattern As String)
        Xdo("search --onlyvisible --name """ & pattern & """ mousemove --window %1 5 5 sleep 0.3 click 1 sleep 0.5")
    End Sub

    ''' <summary>Starts with the switch, clicks the control once shown and waits for what it opens.</summary>
    Public Sub StartAndClick(switch As String, pattern As String, opens As String, Optional trace As String = "")
        Start(switch, trace)
        Assert.True(Shown(pattern), Names())
        Threading.Thread.Sleep(1000)
        ClickOn(pattern)
        Assert.True(Shown(opens), Names())
    End Sub

    ''' <summary>/capture: an area shot of 200x150 pixels, up to the result window (Form18).</summary>
    Public Sub AreaShot(Optional trace As String = "")
        StartAndClick("/capture", "^&Bildausschnitt$", "Bildausschnitt oder klicken", trace)
        Threading.Thread.Sleep(1000)
        Xdo("mousemove 200 200 sleep 0.3 mousedown 1 sleep 0.3 mousemove 300 300 sleep 0.3 mousemove 400 350 sleep 0.3 mouseup 1")
        Assert.True(Shown("^In Datei speichern$"), Names())
        Threading.Thread.Sleep(1000)
    End Sub

    ''' <summary>Clicks the print link or button, confirms Page Setup and Print, and asserts a new CUPS job.</summary>
    Public Sub PrintsThrough(pattern As String)
        Dim before As Integer = Part009HiddenTests.Jobs()
        ClickOn(pattern)
        Assert.True(Shown("^Page Setup$"), Names())
        ClickOn("^OK$")
        Assert.True(Shown("^Print$"), Names())
        ClickOn("^OK$")
        If before >= 0 Then Assert.True(Scratch.WaitFor(Function() Part009HiddenTests.Jobs() > before, 20000), "no print job")
    End Sub

    Public Sub Type(text As String)
        Xdo("type --delay 50 """ & text & """")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If App IsNot Nothing AndAlso Not App.HasExited Then App.Kill()
        Catch
        End Try
        For Each p As Process In helpers
            Try
                p.Kill()
            Catch
            End Try
        Next
        S.Dispose()
    End Sub
End Class
