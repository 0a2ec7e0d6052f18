' OCPhoto driven as a user does: own X display, a folder of small pictures (jpg, two numbered png, gif, bmp) in the
' scratch HOME, window moved to 0,0. Nav bar at y 20 (Optionen x 67, Layout x 158); the Optionen panel lists its
' entries from y 53, 24 px apart (see Opt); the first thumbnail is at 137,117, tiles 144 px apart.
Public Class Part005Photo
    Implements IDisposable
    Public ReadOnly S As New Scratch(True)
    Public ReadOnly Pics As String
    Public P As Process
    Public W As String
    Public Const Dia = 53, Loeschen = 228, Suchen = 77, Importieren = 101, Stapel = 125, Zip = 149, Beschreibung = 387, Desktop = 417, Kamera = 448, Exif = 472, Cache = 504

    Public Sub New()
        Pics = Path.Combine(S.Home, "pics")
        Directory.CreateDirectory(Pics)
        Bild("a1.jpg", "/9j/4AAQSkZJRgABAQAAAQABAAD/2wBDAAMCAgICAgMCAgIDAwMDBAYEBAQEBAgGBgUGCQgKCgkICQkKDA8MCgsOCwkJDRENDg8QEBEQCgwSExIQEw8QEBD/2wBDAQMDAwQDBAgEBAgQCwkLEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBD/wAARCAAGAAgDAREAAhEBAxEB/8QAFAABAAAAAAAAAAAAAAAAAAAACP/EABQQAQAAAAAAAAAAAAAAAAAAAAD/xAAVAQEBAAAAAAAAAAAAAAAAAAAHCf/EABQRAQAAAAAAAAAAAAAAAAAAAAD/2gAMAwEAAhEDEQA/ADoDFU3/2Q==")
        For Each n In {"b (10).png", "b (2).png"}
            Bild(n, "iVBORw0KGgoAAAANSUhEUgAAAAYAAAAIAQMAAADgCBx7AAAAA1BMVEUAAP+KeNJXAAAAC0lEQVQI12NgQAUAABAAAaHFIcEAAAAASUVORK5CYII=")
        Next
        Bild("c.gif", "R0lGODlhCAAIAPAAAP//AAAAACH5BAAAAAAALAAAAAAIAAgAAAIHhI+py+1dAAA7")
        Bild("d.bmp", "Qk1GAAAAAAAAADYAAAAoAAAAAgAAAAIAAAABABgAAAAAABAAAAAAAAAAAAAAAAAAAAAAAAAA////////AAD///////8AAA==")
        File.WriteAllText(Path.Combine(Pics, "notes.txt"), "no photo")
    End Sub

    Public Sub Bild(name As String, b64 As String)
        File.WriteAllBytes(Path.Combine(Pics, name), Convert.FromBase64String(b64))
    End Sub

    ' Starts OCPhoto.exe on a folder (default: the pictures) and waits for its window.
    Public Function Open(Optional ordner As String = Nothing, Optional title As String = "Fotoverwaltung", Optional trace As String = "") As String
        P = S.Start("OCPhoto.exe", If(ordner, Pics), trace)
        ' Under load the start can take long; a program that ended instead shows its last output.
        W = S.WaitWindow(title, 120000)
        If W Is Nothing Then Assert.True(False, "display " & S.Display & " (" & S.Xdo("getdisplaygeometry") & "): " & If(P.HasExited, "OCPhoto ended: " & Strings.Right(Ausgabe(), 1500), "no window in 120 s"))
        S.Xdo("windowmove " & W & " 0 0")
        Threading.Thread.Sleep(1500)
        S.Xdo("windowfocus " & W)
        Click(1200, 700)
        Return W
    End Function

    ' What the program printed so far, read under the lock that the output handlers take while they append.
    Public Function Ausgabe() As String
        SyncLock S.Output
            Return S.Output.ToString()
        End SyncLock
    End Function

    Public Sub Click(x As Integer, y As Integer, Optional button As Integer = 1)
        S.Xdo("mousemove " & x & " " & y & " click " & button)
        Threading.Thread.Sleep(700)
    End Sub

    ' Clicks inside another window (a dialog), relative to its corner.
    Public Sub ClickIn(win As String, x As Integer, y As Integer)
        S.Xdo("mousemove --window " & win & " " & x & " " & y & " click 1")
        Threading.Thread.Sleep(700)
    End Sub

    ' Presses a button or link of a dialog or message box by its text (pattern), e.g. "^(Yes|Ja)$", in the window
    ' that Mono gives each control.
    Public Sub Press(pattern As String)
        Dim b As String = S.WaitWindow(pattern, 30000)
        Assert.NotNull(b)
        ClickIn(b, 10, 8)
        S.Xdo("windowfocus " & W)
    End Sub

    Public Sub Tile(i As Integer, Optional ctrl As Boolean = False)
        If ctrl Then S.Xdo("keydown ctrl")
        Click(137 + 144 * i, 117)
        If ctrl Then S.Xdo("keyup ctrl")
    End Sub

    ' An entry of the Optionen panel, by its y.
    Public Sub Opt(y As Integer)
        Click(67, 20)
        ' The panel's strip takes a click only once the pointer has moved onto it, so the move waits until it shows.
        Assert.NotNull(S.WaitWindow("^ToolStrip1$", 30000))
        S.Xdo("mousemove 100 " & y)
        Threading.Thread.Sleep(500)
        Click(100, y)
    End Sub

    ' The window of a form (top level, so not a control with the same text) whose title matches; it gets the keyboard.
    Public Function Dialog(pattern As String, Optional ms As Integer = 60000) As String
        Dim id As String = Nothing
        Scratch.WaitFor(Function()
                            id = S.Xdo("search --maxdepth 1 --onlyvisible --name """ & pattern & """").Split({CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries).LastOrDefault()
                            Return id IsNot Nothing
                        End Function, ms)
        If id IsNot Nothing Then S.Xdo("windowfocus " & id)
        Return id
    End Function

    Public Sub Keys(ParamArray k As String())
        For Each key As String In k
            S.Xdo("key --clearmodifiers " & key)
            Threading.Thread.Sleep(500)
        Next
    End Sub

    Public Sub Type(text As String)
        S.Xdo("type --delay 30 """ & text & """")
        Threading.Thread.Sleep(500)
    End Sub

    ' True once a window whose name matches shows; it then gets the keyboard (no window manager gives it).
    Public Function Sees(pattern As String, Optional ms As Integer = 20000) As Boolean
        Dim id As String = S.WaitWindow(pattern, ms)
        If id Is Nothing Then Return False
        S.Xdo("windowfocus " & id)
        Threading.Thread.Sleep(300)
        Return True
    End Function

    ' A square picture of one colour in the folder, made by ImageMagick.
    Public Sub Farbe(name As String, groesse As Integer, farbe As String)
        Using c As Process = Process.Start(New ProcessStartInfo("convert", "-size " & groesse & "x" & groesse & " xc:" & farbe & " """ & Datei(name) & """") With {.UseShellExecute = False})
            c.WaitForExit()
        End Using
    End Sub

    ' True once the status bar (a window named by its text, not a visible one to xdotool) matches the pattern.
    Public Function Status(pattern As String, Optional ms As Integer = 20000) As Boolean
        Return Scratch.WaitFor(Function() S.Xdo("search --name """ & pattern & """") <> "", ms)
    End Function

    Public Function Datei(name As String) As String
        Return Path.Combine(Pics, name)
    End Function

    ' A web server on 127.0.0.1 for a folder of this HOME; returns its address ending in "/".
    Public Function Web(ordner As String) As String
        Return S.Web(ordner)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        S.Dispose()
    End Sub
End Class
