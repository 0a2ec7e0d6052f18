' OCEdit driven as a user does: own X display, trial day set, menu bar kept visible (Show_Menu_always), window at 0,0.
' Menu items are clicked by position: menu bar at y 15, items 23 px apart, separators 9 px.
Public Class Part002Editor
    Implements IDisposable
    Public ReadOnly S As New Scratch(True)
    Public P As Process
    Public W As String
    ' the window that gets the keys: Mono under a bare X server leaves no focus once a dialog closes
    Public Target As String
    Private focused As String
    ' x of the menu bar entries
    Public Const Datei = 37, Bearbeiten = 118, Suchen = 205, Ansicht = 280, Extras = 351, Einfuegen = 427, Format = 505, Hilfe = 557

    Public Sub New(Optional menuAlways As Boolean = True)
        S.SetSetting("Settings", "Day", "1")
        If menuAlways Then S.SetSetting("Settings", "Show_Menu_always", "1")
    End Sub

    ' Writes a file into the scratch HOME and returns its path.
    Public Function Datei_(name As String, text As String) As String
        Dim f As String = Path.Combine(S.Home, name)
        File.WriteAllText(f, text, New Text.UTF8Encoding(False))
        Return f
    End Function

    ' Starts OCEdit.exe and waits for its window (title pattern); returns the window id.
    Public Function Open(Optional args As String = "", Optional title As String = ".* Bearbeiten$") As String
        P = S.Start("OCEdit.exe", args)
        W = S.WaitWindow(title, 60000)
        Assert.NotNull(W)
        S.Xdo("windowmove " & W & " 0 0")
        Threading.Thread.Sleep(1500)
        Target = W
        Click(95, 80)
        Return W
    End Function

    ' Gives the keyboard to Target once; focusing again would move it off the field that has it.
    Private Sub FocusTarget()
        If focused = Target Then Return
        S.Xdo("windowfocus " & Target)
        focused = Target
    End Sub

    Public Sub Click(x As Integer, y As Integer)
        S.Xdo("mousemove " & x & " " & y & " click 1")
        Threading.Thread.Sleep(700)
    End Sub

    Public Sub Keys(ParamArray k As String())
        FocusTarget()
        For Each key As String In k
            S.Xdo("key --clearmodifiers " & key)
            Threading.Thread.Sleep(400)
        Next
    End Sub

    Public Sub Type(text As String)
        FocusTarget()
        S.Xdo("type --delay 30 """ & text & """")
        Threading.Thread.Sleep(500)
    End Sub

    ' Opens a menu of the menu bar and clicks its item number i, after seps separators.
    Public Sub Menu(top As Integer, i As Integer, Optional seps As Integer = 0)
        Click(top, 15)
        Click(top + 20, 41 + 23 * i + 9 * seps)
    End Sub

    ' Waits for a dialog window and sends the following keys to it.
    Public Function Dialog(pattern As String) As Boolean
        Dim d As String = Nothing
        Scratch.WaitFor(Function()
                            ' top-level windows only, and no tool tips (their text starts with blanks)
                            d = S.Xdo("search --maxdepth 1 --onlyvisible --name """ & pattern & """").Split({CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries).LastOrDefault(Function(w) Not S.Xdo("getwindowname " & w).StartsWith(" "))
                            Return d IsNot Nothing
                        End Function, 20000)
        If d Is Nothing Then Return False
        Threading.Thread.Sleep(1000)
        Target = d
        Return True
    End Function

    ' True when the screen area holds dark pixels (text).
    Public Function Dark(x As Integer, y As Integer, w As Integer, h As Integer) As Boolean
        Dim psi As New ProcessStartInfo("import", "-display " & S.Display & " -window root -crop " & w & "x" & h & "+" & x & "+" & y & " -format %[fx:minima] info:")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim o As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return Double.Parse(o.Trim(), Globalization.CultureInfo.InvariantCulture) < 0.5
        End Using
    End Function

    ' True once a window whose name matches the pattern shows.
    Public Function Sees(pattern As String, Optional ms As Integer = 15000) As Boolean
        Return S.WaitWindow(pattern, ms) IsNot Nothing
    End Function

    ' Saves with the toolbar button (keys find no focus after a dialog under a bare X server) and returns the file's
    ' text once it has changed from before.
    Public Function SaveAndRead(f As String, Optional before As String = Nothing) As String
        Dim old As String = If(before, File.ReadAllText(f))
        Threading.Thread.Sleep(1000)
        Target = W
        Click(20, 51)
        Scratch.WaitFor(Function() File.ReadAllText(f) <> old, 10000)
        Return File.ReadAllText(f).Replace(vbCr, "")
    End Function

    ' True once the program has started another one (Shell) with text in its command line; quotes are left out.
    Public Function Shelled(text As String, Optional ms As Integer = 15000) As Boolean
        Return Scratch.WaitFor(Function()
                                   SyncLock S.Output
                                       Return S.Output.ToString().Replace("""", "").Split({CChar(vbLf)}).Any(Function(l) l.Contains("Interaction:Shell") AndAlso l.Contains(text))
                                   End SyncLock
                               End Function, ms)
    End Function

    Public Function Exited(Optional ms As Integer = 20000) As Boolean
        Return P.WaitForExit(ms)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        S.Dispose()
    End Sub
End Class
