' OCEdit driven as a user does: own X display, trial day set, menu bar kept visible (Show_Menu_always), window at 0,0.
' Menu items are clicked by position: menu bar at y 15, items 23 px apart, separators 9 px.
Public Class Part002Editor
    Implements IDisposable
    Public ReadOnly S As New Scratch(True)
    Public P As Process
    Public W As String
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
    Public Function Open(Optional args As String = "", Optional title As String = " – Bearbeiten$") As String
        P = S.Start("OCEdit.exe", args)
        W = S.WaitWindow(title, 60000)
        Assert.NotNull(W)
        S.Xdo("windowmove " & W & " 0 0")
        Threading.Thread.Sleep(1500)
        Click(600, 300)
        Return W
    End Function

    Public Sub Click(x As Integer, y As Integer)
        S.Xdo("mousemove " & x & " " & y & " click 1")
        Threading.Thread.Sleep(700)
    End Sub

    Public Sub Keys(ParamArray k As String())
        For Each key As String In k
            S.Xdo("key --clearmodifiers " & key)
            Threading.Thread.Sleep(400)
        Next
    End Sub

    Public Sub Type(text As String)
        S.Xdo("type --delay 30 """ & text & """")
        Threading.Thread.Sleep(500)
    End Sub

    ' Opens a menu of the menu bar and clicks its item number i, after seps separators.
    Public Sub Menu(top As Integer, i As Integer, Optional seps As Integer = 0)
        Click(top, 15)
        Click(top + 20, 41 + 23 * i + 9 * seps)
    End Sub

    ' True once a window whose name matches the pattern shows.
    Public Function Sees(pattern As String, Optional ms As Integer = 15000) As Boolean
        Return S.WaitWindow(pattern, ms) IsNot Nothing
    End Function

    ' Saves with Ctrl+S and returns the file's text once it has changed from before.
    Public Function SaveAndRead(f As String, Optional before As String = Nothing) As String
        Dim old As String = If(before, File.ReadAllText(f))
        Keys("ctrl+s")
        Scratch.WaitFor(Function() File.ReadAllText(f) <> old, 10000)
        Return File.ReadAllText(f).Replace(vbCr, "")
    End Function

    Public Function Shelled(text As String) As Boolean
        Return S.Shown("Interaction:Shell") AndAlso S.Shown(text)
    End Function

    Public Function Exited(Optional ms As Integer = 20000) As Boolean
        Return P.WaitForExit(ms)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        S.Dispose()
    End Sub
End Class
