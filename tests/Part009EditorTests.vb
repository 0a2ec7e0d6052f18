' The helper program's photo editor, screen capture, audio recording, text modules and slide show, each
' started with the switch its callers send and driven with xdotool on a private display.
Public Class Part009EditorTests

    ''' <summary>A 24-bit bitmap file of w x h pixels; colour(x, y) gives R, G, B.</summary>
    Private Shared Function Bmp(w As Integer, h As Integer, colour As Func(Of Integer, Integer, Integer())) As Byte()
        ' Each pixel row is padded up to a multiple of four bytes, as the bitmap format requires:
        ' 30 pixels give 90 bytes, rounded to 92; 4 pixels give exactly 12; 2 pixels give 6,
        ' rounded to 8.
        Dim row As Integer = ((w * 3 + 3) \ 4) * 4
        ' The bound is the last index, hence the -1; the file is a 54-byte header (14 file bytes
        ' and 40 info bytes) plus padded rows, so 30x20 makes 54 + 92 * 20 = 1894 bytes.
        Dim b(54 + row * h - 1) As Byte
        ' Writes the four bytes of a 32-bit value at offset o in BitConverter's byte order, which
        ' is little-endian on x86/x64 as the format expects.
        Dim put = Sub(o As Integer, v As Integer) BitConverter.GetBytes(v).CopyTo(b, o)
        ' Fills the standard header fields: the "BM" signature, the file size, pixel data at
        ' offset 54, an info header of 40 bytes, width, height, 1 plane and 24 bits per pixel. All
        ' other fields stay 0.
        b(0) = 66 : b(1) = 77 : put(2, b.Length) : put(10, 54) : put(14, 40) : put(18, w) : put(22, h) : b(26) = 1 : b(28) = 24
        For y As Integer = 0 To h - 1
            For x As Integer = 0 To w - 1
                ' Bitmap rows are stored bottom-up, so file row y holds picture row h-1-y; colour
                ' therefore sees y = 0 as the top row.
                Dim c As Integer() = colour(x, h - 1 - y)
                ' Each pixel is stored as blue, green, red, so the R, G, B triple is written in
                ' reverse.
                b(54 + y * row + x * 3) = CByte(c(2)) : b(55 + y * row + x * 3) = CByte(c(1)) : b(56 + y * row + x * 3) = CByte(c(0))
            Next
        Next
        Return b
    End Function

    ''' <summary>R, G, B of the bottom-left pixel of a saved bitmap file.</summary>
    Private Shared Function FirstPixel(file As String) As Integer()
        Dim b As Byte() = IO.File.ReadAllBytes(file)
        ' The pixel data offset is read from the header instead of assuming 54, so files saved by
        ' the editor with a different header layout still work; a 24-bit layout is still assumed.
        Dim o As Integer = BitConverter.ToInt32(b, 10)
        ' The first stored pixel is the bottom-left one because rows run bottom-up; its B, G, R
        ' bytes are returned as R, G, B.
        Return {b(o + 2), b(o + 1), b(o)}
    End Function

    ''' <summary>Opens the picture in the editor (as 003/008 do with /peditor&lt;file&gt;).</summary>
    Private Shared Function Editor(x As Part009Ext, w As Integer, h As Integer, colour As Func(Of Integer, Integer, Integer()), Optional trace As String = "") As String
        Dim f As String = Path.Combine(x.S.Home, "bild.bmp")
        File.WriteAllBytes(f, Bmp(w, h, colour))
        x.Start("/peditor" & f, trace)
        ' The size label shows that the picture is loaded; the window names are the failure
        ' message.
        Assert.True(x.Shown(w & "x" & h & " Pixel"), x.Names())
        Threading.Thread.Sleep(1500)
        Return f
    End Function

    ''' <summary>Apply, then Save As under the name; waits for the file.</summary>
    Friend Shared Sub ApplyAndSaveAs(x As Part009Ext, f As String)
        ' The pauses let the editor finish its preview before Apply and then Save As are clicked.
        ' This helper only sends the name, so callers must wait for the file themselves.
        Threading.Thread.Sleep(1500)
        x.ClickOn("^Anwenden$")
        Threading.Thread.Sleep(1500)
        x.ClickOn("^Speichern unter...$")
        Assert.True(x.Shown("^File name:$"), x.Names())
        x.Type(f)
        x.Xdo("key Return")
    End Sub

    <Fact>
    Public Sub PEditor_GreyFilterFromTheList_IsSaved()
        Using x As New Part009Ext()
            Editor(x, 30, 20, Function(a, b) {255, 0, 0})
            ' Clicks one entry in the filter list. Pure red can only pass the check below once R
            ' equals G, and the limit under 200 rules out white.
            x.Click(977, 211)
            Dim neu As String = Path.Combine(x.S.Home, "grau.bmp")
            ApplyAndSaveAs(x, neu)
            Assert.True(Scratch.WaitFor(Function() File.Exists(neu), 15000), x.Names())
            Dim p As Integer() = FirstPixel(neu)
            Assert.True(p(0) = p(1) AndAlso p(0) < 200, String.Join(",", p))
        End Using
    End Sub

    <Fact>
    Public Sub PEditor_BrightnessSliderLightensThePicture()
        Using x As New Part009Ext()
            Editor(x, 30, 20, Function(a, b) {100, 100, 100})
            ' The click puts the brightness slider above 0; the mid-grey 100 must come back with a
            ' red value above 100.
            x.Click(1180, 310)
            Threading.Thread.Sleep(1500)
            x.ClickOn("^Anwenden$")
            Threading.Thread.Sleep(1500)
            x.ClickOn("^Speichern unter...$")
            ' Apply sets the slider back to 0, which starts one more (unchanged) preview, so Save As
            ' asks to apply it; No saves the applied picture.
            Assert.True(x.Shown("^No$"), x.Names())
            x.ClickOn("^No$")
            Assert.True(x.Shown("^File name:$"), x.Names())
            Dim neu As String = Path.Combine(x.S.Home, "hell.bmp")
            x.Type(neu)
            x.Xdo("key Return")
            Assert.True(Scratch.WaitFor(Function() File.Exists(neu), 15000), x.Names())
            Assert.True(FirstPixel(neu)(0) > 100, String.Join(",", FirstPixel(neu)))
        End Using
    End Sub

    ''' <summary>Rotates to the right (the ↻ button) and applies.</summary>
    Private Shared Sub RotateRight(x As Part009Ext)
        ' Screen position of the rotate-right button in the editor window.
        x.Click(1016, 457)
        Threading.Thread.Sleep(1500)
        x.ClickOn("^Anwenden$")
    End Sub

    <Fact>
    Public Sub PEditor_RotateRight_SwapsTheSides()
        Using x As New Part009Ext()
            Editor(x, 30, 20, Function(a, b) {255, 0, 0})
            RotateRight(x)
            ' A 30x20 picture turned a quarter turn reports its sides swapped.
            Assert.True(x.Shown("^20x30 Pixel"), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub PEditor_MirrorHorizontally_PutsTheRightHalfLeft()
        Using x As New Part009Ext()
            ' The left two columns are red and the right two blue, so after a horizontal mirror
            ' the bottom-left pixel must be blue.
            Editor(x, 4, 2, Function(a, b) If(a < 2, {255, 0, 0}, {0, 0, 255}))
            x.ClickOn("^Spiegeln$")
            Threading.Thread.Sleep(1000)
            x.Click(998, 114)
            Dim neu As String = Path.Combine(x.S.Home, "spiegel.bmp")
            ApplyAndSaveAs(x, neu)
            Assert.True(Scratch.WaitFor(Function() File.Exists(neu), 15000), x.Names())
            Assert.Equal({0, 0, 255}, FirstPixel(neu))
        End Using
    End Sub

    <Fact>
    Public Sub PEditor_MirrorRightHalf_FillsTheLeftEdge()
        Using x As New Part009Ext()
            ' The column index a picks red, green, blue or white; mirroring the right half onto
            ' the left puts white column 3 at column 0.
            Editor(x, 4, 2, Function(a, b) {({255, 0, 0}), ({0, 255, 0}), ({0, 0, 255}), ({255, 255, 255})}(a))
            x.ClickOn("^Spiegeln$")
            Threading.Thread.Sleep(1000)
            x.Click(998, 156)
            Dim neu As String = Path.Combine(x.S.Home, "rechts.bmp")
            ApplyAndSaveAs(x, neu)
            Assert.True(Scratch.WaitFor(Function() File.Exists(neu), 15000), x.Names())
            Assert.Equal({255, 255, 255}, FirstPixel(neu))
        End Using
    End Sub

    <Fact>
    Public Sub PEditor_ColourCorrection_RaisesTheStoredChannel()
        Using x As New Part009Ext()
            ' The stored green correction is set before the start so the Farbkorrektur dialog
            ' opens with it and OK applies it to the grey 100,100,100 picture.
            x.S.SetSetting("Settings", "Korrektur_G", "10")
            Editor(x, 30, 20, Function(a, b) {100, 100, 100})
            x.Click(977, 183)
            Assert.True(x.Shown("^Farbkorrektur$"), x.Names())
            x.ClickOn("^OK$")
            Dim neu As String = Path.Combine(x.S.Home, "gruen.bmp")
            ApplyAndSaveAs(x, neu)
            Assert.True(Scratch.WaitFor(Function() File.Exists(neu), 15000), x.Names())
            Dim p As Integer() = FirstPixel(neu)
            Assert.True(p(1) > p(0) + 20, String.Join(",", p))
        End Using
    End Sub

    <Fact>
    Public Sub PEditor_ContextMenuCopiesThePicture()
        Using x As New Part009Ext()
            ' The trace argument asks the start to report calls to Clipboard.SetImage, which Sees
            ' then looks for.
            Editor(x, 30, 20, Function(a, b) {255, 0, 0}, "M:System.Windows.Forms.Clipboard:SetImage")
            ' Right-clicks the picture, then clicks a point just below and to the right, where the
            ' menu entry opens.
            x.Xdo("mousemove 400 400 click 3 sleep 1 mousemove 420 412 click 1")
            Assert.True(x.Sees("Clipboard:SetImage"), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub PEditor_SaveAsJpeg_AsksTheQuality()
        Using x As New Part009Ext()
            Editor(x, 30, 20, Function(a, b) {255, 0, 0})
            x.ClickOn("^Speichern unter...$")
            Assert.True(x.Shown("^File name:$"), x.Names())
            Dim jpg As String = Path.Combine(x.S.Home, "neu.jpg")
            x.Type(jpg)
            x.Xdo("key Return")
            ' The .* stands in for the umlaut, so the pattern does not depend on how the title's
            ' characters are matched.
            Assert.True(x.Shown("^JPEG-Qualit.*t$"), x.Names())
            x.ClickOn("^OK$")
            Assert.True(Scratch.WaitFor(Function() File.Exists(jpg) AndAlso New FileInfo(jpg).Length > 0, 15000), x.Names())
            ' Every JPEG file begins with the byte 0xFF of its start marker.
            Assert.Equal(&HFF, File.ReadAllBytes(jpg)(0))
        End Using
    End Sub

    <Fact>
    Public Sub PEditor_SaveAsAnUnknownType_ReportsTheError_AndCloseStillAsks()
        Using x As New Part009Ext()
            Editor(x, 30, 20, Function(a, b) {255, 0, 0})
            Dim gif As String = Path.Combine(x.S.Home, "alt.gif")
            ' An existing file under the chosen name makes the dialog ask to replace it.
            File.WriteAllText(gif, "alt")
            ' Rotating leaves an unsaved change, so closing still has to ask at the end.
            RotateRight(x)
            Threading.Thread.Sleep(1500)
            x.ClickOn("^Speichern unter...$")
            Assert.True(x.Shown("^File name:$"), x.Names())
            x.Type(gif)
            x.Xdo("key Return")
            ' The file exists: replace it?
            Assert.True(x.Shown("^OK$"), x.Names())
            x.ClickOn("^OK$")
            Threading.Thread.Sleep(2000)
            ' No format is written for this type, so the save reports its error and the change stays unsaved.
            Assert.True(x.Shown("^OK$"), x.Names())
            x.ClickOn("^OK$")
            Threading.Thread.Sleep(1000)
            ' The .* stands in for the ß in Schließen.
            x.ClickOn("^Schlie.*en$")
            Assert.True(x.Shown("^No$"), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub PEditor_CloseAfterAChange_AsksToSave_AndNoEnds()
        Using x As New Part009Ext()
            Editor(x, 30, 20, Function(a, b) {255, 0, 0})
            RotateRight(x)
            Threading.Thread.Sleep(1500)
            x.ClickOn("^Schlie.*en$")
            Assert.True(x.Shown("^No$"), x.Names())
            x.ClickOn("^No$")
            ' Answering No discards the change and the helper program exits.
            Assert.True(x.App.WaitForExit(15000), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Capture_EditOpensTheShotInTheEditor()
        Using x As New Part009Ext()
            ' Sets boot\Dir to the test bin directory with a trailing slash before the shot is
            ' taken.
            x.S.SetSetting("boot", "Dir", Scratch.BinDir & "/")
            Directory.CreateDirectory(x.S.User)
            x.AreaShot()
            x.ClickOn("^Im Editor bearbeiten$")
            ' The longer wait covers the editor starting with the shot; the shot is kept as
            ' ~scedit.png in the user folder.
            Assert.True(x.Shown("^200x150 Pixel", 40000), x.Names())
            Assert.True(File.Exists(Path.Combine(x.S.User, "~scedit.png")))
        End Using
    End Sub

    <Fact>
    Public Sub Capture_CopyPutsTheShotOnTheClipboard()
        Using x As New Part009Ext()
            x.AreaShot("M:System.Windows.Forms.Clipboard:SetImage")
            x.ClickOn("^In die Zwischenablage kopieren$")
            Assert.True(x.Sees("Clipboard:SetImage"), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Capture_PrintSendsAJob()
        Using x As New Part009Ext()
            x.AreaShot()
            x.PrintsThrough("^Auf Drucker ausgeben$")
        End Using
    End Sub

    <Fact>
    Public Sub Capture_DiscardAndAgain_ShowsTheStartWindow_DiscardAndClose_Ends()
        Using x As New Part009Ext()
            x.AreaShot()
            x.ClickOn("^Verwerfen und neue Aufnahme$")
            Assert.True(x.Shown("^&Ganzer Bildschirm$"), x.Names())
            Threading.Thread.Sleep(1000)
            x.ClickOn("^&Bildausschnitt$")
            Threading.Thread.Sleep(1000)
            ' Drags from (200,200) to (400,350), an area of 200x150 pixels.
            x.Xdo("mousemove 200 200 sleep 0.3 mousedown 1 sleep 0.3 mousemove 400 350 sleep 0.3 mouseup 1")
            Assert.True(x.Shown("^Verwerfen und schlie.*en$"), x.Names())
            Threading.Thread.Sleep(1000)
            x.ClickOn("^Verwerfen und schlie.*en$")
            Assert.True(x.App.WaitForExit(15000), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Capture_AFlatDragCountsAsAClick_AndTheWholeScreenIsSaved()
        Using x As New Part009Ext()
            x.StartAndClick("/capture", "^&Bildausschnitt$", "Bildausschnitt oder klicken")
            Threading.Thread.Sleep(1000)
            ' The drag ends at the same height it started, so the area has no height and counts as
            ' a click, which captures the whole screen.
            x.Xdo("mousemove 200 200 sleep 0.3 mousedown 1 sleep 0.3 mousemove 300 200 sleep 0.3 mousemove 400 200 sleep 0.3 mouseup 1")
            SaveCaptureOfTheWholeScreen(x, "flach.png")
        End Using
    End Sub

    ' Saves the shown capture as a PNG through "In Datei speichern" and checks that it has the screen's width.
    Private Shared Sub SaveCaptureOfTheWholeScreen(x As Part009Ext, name As String)
        Assert.True(x.Shown("^In Datei speichern$"), x.Names())
        Threading.Thread.Sleep(1000)
        x.ClickOn("^In Datei speichern$")
        Assert.True(x.Shown("^File name:$"), x.Names())
        Dim png As String = Path.Combine(x.S.Home, name)
        x.Type(png)
        x.Xdo("key Return")
        ' A PNG needs more than 24 bytes to hold its signature and the width and height of its
        ' IHDR chunk.
        Assert.True(Scratch.WaitFor(Function() File.Exists(png) AndAlso New FileInfo(png).Length > 24, 15000), x.Names())
        Dim b As Byte() = File.ReadAllBytes(png)
        ' The width is big-endian at bytes 16-19; only the low two bytes are read, which is enough
        ' for any width under 65536.
        Assert.Equal(1280, b(18) * 256 + b(19))
    End Sub

    <Fact>
    Public Sub Capture_DelayIsKept_AndTheWholeScreenIsSaved()
        Using x As New Part009Ext()
            x.StartAndClick("/capture", "^Verz.*gerung...$", "^Verz.*gerung festlegen$")
            ' Down moves the delay list one step, so OK stores 1 as Capture_Delay at once.
            x.Xdo("key Down")
            x.ClickOn("^Ok$")
            Assert.Equal("1", x.S.GetSetting("Settings", "Capture_Delay"))
            x.ClickOn("^&Ganzer Bildschirm$")
            SaveCaptureOfTheWholeScreen(x, "ganz.png")
        End Using
    End Sub

    <Fact>
    Public Sub AudioRec_RecordAndStop_RunToTheSaveCall()
        Using x As New Part009Ext()
            ' The third pattern waits until the timer shows at least one second, so the recording
            ' is running before REC is clicked again.
            x.StartAndClick("/audiorec", "^REC$", "^00:00:0[1-9]$")
            x.ClickOn("^REC$")
            Assert.True(x.Shown("^File name:$"), x.Names())
            x.Type(Path.Combine(x.S.Home, "aufnahme.wav"))
            x.Xdo("key Return")
            ' Without Windows' multimedia library no file is written, so the save reports its error.
            Assert.True(x.Shown("^Speichern unter$"), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub AudioRec_MicrophoneTest_RunsToTheRecordCall()
        Using x As New Part009Ext()
            Directory.CreateDirectory(x.S.User)
            Dim wav As String = Path.Combine(x.S.User, "~mictest.wav")
            ' A stale test file exists before the start; its removal is what the test waits for.
            File.WriteAllText(wav, "alt")
            x.StartAndClick("/audiorec", "^Aufnahmequalit.*t w.*hlen$", "^Mikrofon testen...$")
            x.ClickOn("^Mikrofon testen...$")
            Assert.True(x.Shown("^Test$"), x.Names())
            x.ClickOn("^Test$")
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(wav), 10000), x.Names())
        End Using
    End Sub

    ''' <summary>Text_Modules.ls as Form13 writes it: header, checksum, one module a line.</summary>
    Private Shared Sub Modules(x As Part009Ext, ParamArray texts As String())
        Dim out As String = ""
        For i As Integer = 0 To texts.Length - 1
            ' Each module appends its own text, the first 19 characters of what was built so far,
            ' its index times 7 and a fixed tail. For one module the middle part is empty and the
            ' index part is "0".
            out = out & texts(i) & Strings.Left(out, 19) & i * 7 & "993000320q"
        Next
        ' Only the total of 23 and the character codes of the built text is written; the built
        ' text itself never goes into the file.
        Dim check As Integer = 23 + out.Sum(Function(c) AscW(c))
        Directory.CreateDirectory(x.S.User)
        File.WriteAllLines(Path.Combine(x.S.User, "Text_Modules.ls"), {"#Operation Center Platform -- Editor", check.ToString()}.Concat(texts))
    End Sub

    Private Shared Function CloseModules(x As Part009Ext) As String()
        ' Escape closes the window; the file is read only after the process has ended, so all
        ' writes are done by then.
        x.Xdo("search --onlyvisible --name ^Textbausteine$ windowfocus --sync key Escape")
        Assert.True(x.App.WaitForExit(15000), x.Names())
        Return File.ReadAllLines(Path.Combine(x.S.User, "Text_Modules.ls"))
    End Function

    <Fact>
    Public Sub TextModules_AddIsKeptInTheFile()
        Using x As New Part009Ext()
            x.StartAndClick("/textbausteine", "^Hinzuf.*gen$", "^Textbaustein hinzuf.*gen$")
            x.Type("Hallo Welt")
            x.ClickOn("^OK$")
            Threading.Thread.Sleep(1000)
            Assert.Equal("Hallo Welt", CloseModules(x)(2))
        End Using
    End Sub

    <Fact>
    Public Sub TextModules_EditReplacesTheModule_WithItsLineBreak()
        Using x As New Part009Ext()
            Modules(x, "Eins")
            x.Start("/textbausteine")
            Assert.True(x.Shown("^Bearbeiten$"), x.Names())
            Threading.Thread.Sleep(1000)
            ' Clicks near the top left of the Textbausteine window to select the first module
            ' before Bearbeiten.
            x.Xdo("search --onlyvisible --name ^Textbausteine$ mousemove --window %1 30 60 click 1")
            x.ClickOn("^Bearbeiten$")
            Assert.True(x.Shown("^Textbaustein bearbeiten$"), x.Names())
            x.Xdo("key ctrl+a")
            x.Type("Zeile1")
            x.Xdo("key Return")
            x.Type("Zeile2")
            x.ClickOn("^OK$")
            Threading.Thread.Sleep(1000)
            ' VB strings have no escapes, so "\n" here is a backslash and an n: the typed line
            ' break is expected in the file as those two characters, keeping one module per line.
            Assert.Equal({"Zeile1\nZeile2"}, CloseModules(x).Skip(2))
        End Using
    End Sub

    <Fact>
    Public Sub TextModules_DeleteRemovesTheModule()
        Using x As New Part009Ext()
            Modules(x, "Eins", "Zwei")
            x.Start("/textbausteine")
            Assert.True(x.Shown("^L.*schen$"), x.Names())
            Threading.Thread.Sleep(1000)
            x.Xdo("search --onlyvisible --name ^Textbausteine$ mousemove --window %1 30 60 click 1")
            x.ClickOn("^L.*schen$")
            Assert.True(x.Shown("^Yes$"), x.Names())
            x.ClickOn("^Yes$")
            Threading.Thread.Sleep(1000)
            Assert.Equal({"Zwei"}, CloseModules(x).Skip(2))
        End Using
    End Sub

    <Fact>
    Public Sub TextModules_DoubleClickCopies()
        Using x As New Part009Ext()
            ' The module holds a literal backslash and n, which stands for a line break in the
            ' file's one-line form.
            Modules(x, "a\nb")
            x.Start("/textbausteine", "M:System.Windows.Forms.Clipboard:SetText")
            Assert.True(x.Shown("^Bearbeiten$"), x.Names())
            Threading.Thread.Sleep(1000)
            x.Xdo("search --onlyvisible --name ^Textbausteine$ mousemove --window %1 30 60 click --repeat 2 --delay 80 1")
            Assert.True(x.Sees("Clipboard:SetText"), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub SlideShow_StepsThroughTheListOf008_AndEndsAfterTheCountdown()
        Using x As New Part009Ext()
            Directory.CreateDirectory(x.S.User)
            File.WriteAllBytes(Path.Combine(x.S.Home, "a.bmp"), Bmp(4, 2, Function(a, b) {255, 0, 0}))
            File.WriteAllBytes(Path.Combine(x.S.Home, "b.bmp"), Bmp(2, 4, Function(a, b) {0, 0, 255}))
            ' The list holds one full path per CRLF line, and the first entry names the first
            ' slide's title.
            File.WriteAllText(Path.Combine(x.S.User, "~slideshow.tmp"), x.S.Home & "/a.bmp" & vbCrLf & x.S.Home & "/b.bmp" & vbCrLf)
            x.Start("/slideshow")
            Assert.True(x.Shown("^Dia-Schau - a.bmp$"), x.Names())
            Assert.True(x.Shown("^Linke Maustaste"), x.Names())
            Threading.Thread.Sleep(1500)
            ' Sends space and, a second later, Right to the show window; the title must then name
            ' the second picture.
            x.Xdo("search --onlyvisible --name ""^Dia-Schau - "" windowfocus --sync key space sleep 1 key Right")
            Assert.True(x.Shown("^Dia-Schau - b.bmp$"), x.Names())
            x.Xdo("search --onlyvisible --name ""^Dia-Schau - "" windowfocus --sync key Escape")
            ' After Escape the countdown text appears, and the program must end without further
            ' input.
            Assert.True(x.Shown("^Eingabetaste dr"), x.Names())
            Assert.True(x.App.WaitForExit(15000), x.Names())
        End Using
    End Sub

End Class
