' The last jobs of 008.1-008.84 (navigation and view), driven like a user through the start and helpers of
' Part008MainTests: the store edition's scratch copy of bin/, pane 1 on A (Sub1, text1.txt, text2.txt), pane 2 on B.
Public Class Part008MainLastTests

    Private Const RowX As Integer = Part008MainTests.RowX

    Private Shared Sub Click(s As Scratch, x As Integer, y As Integer)
        Part008MainTests.Click(s, x, y)
    End Sub

    Private Shared Sub Keys(s As Scratch, ParamArray k() As String)
        Part008MainTests.Keys(s, k)
    End Sub

    ' F7 on the given row of pane 1 or 2 makes folder name in the folder that pane shows.
    Private Shared Sub NewFolder(s As Scratch, x As Integer, y As Integer, name As String)
        Assert.NotNull(Part008MainTests.KeyFor(s, x, y, "F7", "^Neuer Ordner$"))
        s.Xdo("type " & name)
        Keys(s, "Return")
    End Sub

    ' 008.17 Path copy/paste (CMS2/CMS3 on the path bars): pane 2 takes pane 1's folder.
    <Fact>
    Public Sub Path_CopyFromPaneOnePasteIntoPaneTwo()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            s.Xdo("mousemove 200 155 click 3")
            Threading.Thread.Sleep(1000)
            Click(s, 300, 168)
            s.Xdo("mousemove 750 155 click 3")
            Threading.Thread.Sleep(1000)
            Click(s, 918, 192)
            NewFolder(s, Part008MainTests.Pane2X, Part008MainTests.Row2, "Eingefuegt")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(Part008MainTests.A(s), "Eingefuegt")), 10000))
        End Using
    End Sub

    ' 008.18 Tabs: Ctrl+T opens a second tab, which goes into Sub1; tab 1 still shows A.
    <Fact>
    Public Sub Tabs_CtrlT_SecondTabKeepsTheFirstFolder()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, RowX, Part008MainTests.Row1)
            Keys(s, "ctrl+t", "Return")
            NewFolder(s, RowX, 200, "InSub")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(Part008MainTests.A(s), "Sub1", "InSub")), 10000))
            Click(s, 466, 135)
            NewFolder(s, RowX, Part008MainTests.Row2, "InA")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(Part008MainTests.A(s), "InA")), 10000))
        End Using
    End Sub

    ' 008.19 History (Alt+V): after going into Sub1, the oldest entry (A) lists A again.
    <Fact>
    Public Sub History_AltV_GoesBackToTheStartFolder()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, RowX, Part008MainTests.Row1)
            Keys(s, "Return", "alt+v")
            Threading.Thread.Sleep(1000)
            Click(s, 948, 159)
            NewFolder(s, RowX, Part008MainTests.Row2, "Vorher")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(Part008MainTests.A(s), "Vorher")), 10000))
        End Using
    End Sub

    ' A 1x1 PNG picture in A, listed after Sub1 (row 2); the program is started and the picture selected.
    Private Shared Sub StartWithBildSelected(s As Scratch)
        Directory.CreateDirectory(Part008MainTests.A(s))
        File.WriteAllBytes(Path.Combine(Part008MainTests.A(s), "a-bild.png"), Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mNk+M9QDwADhgGAWjR9awAAAABJRU5ErkJggg=="))
        Part008MainTests.StartOC(s)
        Click(s, RowX, Part008MainTests.Row2)
    End Sub

    ' 008.79 Preview: a selected picture is shown with its size in pixels.
    <Fact>
    Public Sub Preview_PictureShowsItsSize()
        Using s As New Scratch(True)
            StartWithBildSelected(s)
            Assert.NotNull(s.WaitWindow("1x1 Pixel$", 10000))
        End Using
    End Sub

    ' 008.80 Quick tasks: with nothing selected, "Neuen Ordner erstellen" makes the folder in pane 1's folder.
    <Fact>
    Public Sub QuickTask_NewFolder()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, 1167, 509)
            Assert.NotNull(s.WaitWindow("^Neuer Ordner$", 10000))
            s.Xdo("type Aufgabe")
            Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(Part008MainTests.A(s), "Aufgabe")), 10000))
        End Using
    End Sub

    ' 008.80 Quick tasks: with a picture selected, "Als Desktophintergrund" writes it as the PNG in User, which
    ' 009's /wallpaper hands to reg.exe.
    <Fact>
    Public Sub QuickTask_Wallpaper()
        Using s As New Scratch(True)
            StartWithBildSelected(s)
            Threading.Thread.Sleep(2000)
            Click(s, 1167, 592)
            Assert.True(Scratch.WaitFor(Function() s.WindowsPrograms().Contains("RUNDLL32"), 20000))
            Assert.True(File.Exists(Path.Combine(s.User, "Operation Center Wallpaper.png")))
            Assert.Contains("/d " & s.Home & "\Operation Center x64 Platform\User\Operation Center Wallpaper.png /f", s.WindowsPrograms())
        End Using
    End Sub

    ' 008.80 "Als Desktophintergrund" on a picture that cannot be read: the wallpaper written before stays and 009 is
    ' not asked to set a missing file.
    <Fact>
    Public Sub QuickTask_Wallpaper_UnreadablePictureKeepsTheOldOne()
        Using s As New Scratch(True)
            Directory.CreateDirectory(Part008MainTests.A(s))
            File.WriteAllText(Path.Combine(Part008MainTests.A(s), "a-bild.bmp"), "kein Bild")
            Dim alt As String = Path.Combine(s.User, "Operation Center Wallpaper.png")
            File.WriteAllText(alt, "alt")
            Part008MainTests.StartOC(s)
            Click(s, RowX, Part008MainTests.Row2)
            Assert.NotNull(s.WaitWindow("^Als Desktophintergrund$", 10000))
            Click(s, 1167, 592)
            Assert.False(s.Shown("/wallpaper", 15000))
            Assert.Equal("alt", File.ReadAllText(alt))
        End Using
    End Sub

    ' 008.80 Quick tasks follow the selection: after the picture, a contact card offers copy and move, no longer the
    ' picture's "Als Desktophintergrund".
    <Fact>
    Public Sub QuickTask_ContactAfterPicture_OffersItsOwnTasks()
        Using s As New Scratch(True)
            Directory.CreateDirectory(Part008MainTests.A(s))
            File.WriteAllText(Path.Combine(Part008MainTests.A(s), "b-kontakt.vcf"), "BEGIN:VCARD" & vbCrLf & "VERSION:3.0" & vbCrLf & "N:Muster;Erika;;;" & vbCrLf & "FN:Erika Muster" & vbCrLf & "END:VCARD" & vbCrLf)
            StartWithBildSelected(s)
            Assert.NotNull(s.WaitWindow("^Als Desktophintergrund$", 10000))
            Click(s, RowX, Part008MainTests.Row3)
            Assert.NotNull(s.WaitWindow("^In anderes Fenster kopieren$", 10000))
            Assert.True(Scratch.WaitFor(Function() s.Xdo("search --onlyvisible --name ""^Als Desktophintergrund$""") = "", 10000))
        End Using
    End Sub

    ' 008.81 Resize: dragging the divider between the panes to the left widens pane 2 and keeps its share.
    <Fact>
    Public Sub Resize_DividerDragWidensPaneTwo()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            s.Xdo("mousemove 545 500 mousedown 1 mousemove 520 500 mousemove 480 500 mousemove 445 500")
            Threading.Thread.Sleep(500)
            s.Xdo("mouseup 1")
            Assert.True(Scratch.WaitFor(Function() Double.Parse(If(s.GetSetting("Settings", "Dateifenster_Breite"), "0"), Globalization.CultureInfo.InvariantCulture) > 0.55, 10000))
        End Using
    End Sub

    ' 008.82 A double-click on the preview picture opens the file.
    <Fact>
    Public Sub Preview_DoubleClickOpensThePicture()
        Using s As New Scratch(True)
            StartWithBildSelected(s)
            Threading.Thread.Sleep(2000)
            s.Xdo("mousemove 1181 352 click --repeat 2 --delay 80 1")
            Assert.True(Scratch.WaitFor(Function() s.WindowsPrograms().Contains("explorer.exe " & Part008MainTests.A(s) & "\a-bild.png"), 10000))
        End Using
    End Sub

    ' 008.41 Extract (quick task): the archive's own folder is not empty; "No" extracts there through OCCmpr.
    <Fact>
    Public Sub Extract_QuickTaskHandsOverToOCCmpr()
        Using s As New Scratch(True)
            Directory.CreateDirectory(Part008MainTests.A(s))
            Using z As IO.Compression.ZipArchive = IO.Compression.ZipFile.Open(Path.Combine(Part008MainTests.A(s), "a.zip"), IO.Compression.ZipArchiveMode.Create)
                z.CreateEntry("in.txt")
            End Using
            Part008MainTests.StartOC(s)
            Click(s, RowX, Part008MainTests.Row2)
            Threading.Thread.Sleep(2000)
            Click(s, 1166, 550)
            Assert.NotNull(s.WaitWindow("^Browse For Folder$", 10000))
            Click(s, 650, 633)
            Assert.True(s.Shown("Der ausgewählte Zielordner ist nicht leer", 10000))
            Click(s, 640, 535)
            Assert.True(s.Shown("OCCmpr.exe"" /unzip", 20000))
        End Using
    End Sub

    ' 008.59 Print by Ctrl+P (in the trial): the text file goes to 009's print window.
    <Fact>
    Public Sub Print_CtrlP_InTheTrial_HandsOverTo009()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s, True)
            ' The first click gives the keyboard to the preview, whose text box takes Ctrl+P for itself; a second click gives it to the list.
            Click(s, RowX, Part008MainTests.Row2)
            Click(s, RowX, Part008MainTests.Row2)
            Keys(s, "ctrl+p")
            Assert.True(s.Shown("OCx64-x86-Ext.exe"" /md5", 20000))
        End Using
    End Sub

    ' 008.53 Simplified selection (file-list menu, with Allow_Single_Selection): the ticked items become the selection.
    <Fact>
    Public Sub SimplifiedSelection_TickedItemsAreSelected()
        Using s As New Scratch(True)
            s.SetSetting("Settings", "Allow_Single_Selection", "1")
            Part008MainTests.StartOC(s)
            Click(s, RowX, Part008MainTests.Row2)
            s.Xdo("mousemove 200 500 click 3")
            Threading.Thread.Sleep(1000)
            Click(s, 320, 591)
            Assert.NotNull(s.WaitWindow("^Vereinfachte Auswahl$", 10000))
            Click(s, 106, 355)
            Click(s, 106, 369)
            Click(s, 255, 668)
            Assert.NotNull(s.WaitWindow("^2 Objekte ausgew", 10000))
        End Using
    End Sub

    ' 008.61 Bookmarks: with the bookmarks bar shown (V), its menu (CMS8) opens the bookmark manager (Form27).
    <Fact>
    Public Sub Bookmarks_BarMenuOpensTheManager()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, RowX, Part008MainTests.Row2)
            Click(s, 113, 53)
            Click(s, 224, 125)
            Click(s, 600, 700)
            s.Xdo("mousemove 84 450 click 3")
            Threading.Thread.Sleep(1000)
            Click(s, 200, 496)
            Assert.NotNull(s.WaitWindow("^Lesezeichen verwalten$", 10000))
        End Using
    End Sub

    ' 008.73 Sort: a click on pane 2's name column sorts it descending and keeps that.
    <Fact>
    Public Sub Sort_ColumnClickInPaneTwo_SortsDescending()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, 600, 180)
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "Sort2") = "5", 10000))
        End Using
    End Sub

    ' 008.75 Swap panes (V): pane 1 then shows B, where F7 makes the folder.
    <Fact>
    Public Sub SwapPanes_PaneOneShowsTheOtherFolder()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, RowX, Part008MainTests.Row2)
            Click(s, 113, 53)
            Click(s, 198, 373)
            Threading.Thread.Sleep(2000)
            NewFolder(s, RowX, 200, "Getauscht")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(Part008MainTests.B(s), "Getauscht")), 10000))
        End Using
    End Sub

    ' 008.76 Full screen (F11) hides the key bar; F11 again brings it back.
    <Fact>
    Public Sub FullScreen_F11_TogglesTheBars()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, RowX, Part008MainTests.Row2)
            Keys(s, "F11")
            Assert.True(Scratch.WaitFor(Function() s.Xdo("search --onlyvisible --name ""^F1: Hilfe""") = "", 10000))
            Keys(s, "F11")
            Assert.NotNull(s.WaitWindow("^F1: Hilfe", 10000))
        End Using
    End Sub

    ' 008.77 Key bar (Layout panel, T41): switched off and remembered.
    <Fact>
    Public Sub KeyBar_LayoutPanelSwitchesItOff()
        Using s As New Scratch(True)
            Part008MainTests.StartOC(s)
            Click(s, RowX, Part008MainTests.Row1)
            Keys(s, "alt+y")
            Click(s, 256, 269)
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "Show_Keys") = "0", 10000))
            Assert.Equal("", s.Xdo("search --onlyvisible --name ""^F1: Hilfe"""))
        End Using
    End Sub

End Class
