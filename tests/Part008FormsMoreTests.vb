' Jobs 008.200-008.255 not covered in Part008FormsTests, driven like a user on a private display with its helpers.
' Each scratch HOME has its own TMPDIR (the single-instance pipe), so these run beside Part008FormsTests.
Public Class Part008FormsMoreTests
    ' 008.201 File hashes: at the first start of a build the self-test values are length + 7 * (3i + the character
    ' codes of the file's MD5 as upper-case hex), here for OCx64-x86.exe (i = 0).
    <Fact>
    Public Sub Hashes_SelfTestValueFromMD5()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Part008FormsTests.StartOC(s)
            Dim f As String = Path.Combine(s.Home, "bin", "OCx64-x86.exe")
            Dim hex As String
            Using m = Security.Cryptography.MD5.Create(), st = File.OpenRead(f)
                hex = BitConverter.ToString(m.ComputeHash(st)).Replace("-", "")
            End Using
            Dim expected As Long = New FileInfo(f).Length + 7 * hex.Sum(Function(c) AscW(c))
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Selfdiag", "Val_0") = expected.ToString(), 10000))
        End Using
    End Sub

    ' 008.217 Remove description: only the selected file's pair leaves Descriptions.oc.
    <Fact>
    Public Sub Description_Removed()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Part008FormsTests.Links(s, "a.txt", "b.txt")
            Dim d As String = Path.Combine(s.Home, "links", "Descriptions.oc")
            File.WriteAllText(d, "a.txt" & vbCrLf & "Rechnung" & vbCrLf & "b.txt" & vbCrLf & "Brief" & vbCrLf)
            Part008FormsTests.StartOC(s)
            Part008FormsTests.Click(s, 50, 219)
            Part008FormsTests.Menu(s, 185, 79)
            Assert.NotNull(s.WaitWindow("^Beschreibung bearbeiten$"))
            ' The task link of the same name is a window too: the dialog is the top-level one.
            Part008FormsTests.ClickIn(s, s.Xdo("search --onlyvisible --maxdepth 1 --name ""^Beschreibung bearbeiten$"""), 55, 135)
            Assert.True(Scratch.WaitFor(Function() Not File.ReadAllText(d).Contains("Rechnung"), 10000))
            Assert.Contains("Brief", File.ReadAllText(d))
        End Using
    End Sub

    ' 008.217 Remove description in a folder without descriptions (pane 2's rechts, after a removal in links):
    ' nothing is written there, and the removal's temp file is gone.
    <Fact>
    Public Sub Description_RemovedWhereNoneAreWritesNothing()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Part008FormsTests.Links(s, "a.txt", "b.txt")
            File.WriteAllText(Path.Combine(s.Home, "links", "Descriptions.oc"), "a.txt" & vbCrLf & "Rechnung" & vbCrLf & "b.txt" & vbCrLf & "Brief" & vbCrLf)
            Directory.CreateDirectory(Path.Combine(s.Home, "rechts"))
            File.WriteAllText(Path.Combine(s.Home, "rechts", "c.txt"), "c.txt")
            Part008FormsTests.StartOC(s)
            Dim dialog As String = "search --onlyvisible --maxdepth 1 --name ""^Beschreibung bearbeiten$"""
            For Each x As Integer In {50, Part008MainTests.Pane2X}
                Part008FormsTests.Click(s, x, 219)
                Part008FormsTests.Menu(s, 185, 79)
                Assert.NotNull(s.WaitWindow("^Beschreibung bearbeiten$"))
                Part008FormsTests.ClickIn(s, s.Xdo(dialog), 55, 135)
                Assert.True(Scratch.WaitFor(Function() s.Xdo(dialog) = "", 10000))
                Assert.False(File.Exists(Path.Combine(s.User, "descrip.tmp")))
            Next
            Assert.Contains("Brief", File.ReadAllText(Path.Combine(s.Home, "links", "Descriptions.oc")))
            Assert.False(File.Exists(Path.Combine(s.Home, "rechts", "Descriptions.oc")))
        End Using
    End Sub

    ' 008.217 Remove description in a folder without descriptions while an older run's descrip.tmp is left in the
    ' user folder: nothing is written there.
    <Fact>
    Public Sub Description_RemovedWhereNoneAreLeavesOldTempAside()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Part008FormsTests.Links(s, "a.txt")
            File.WriteAllText(Path.Combine(s.User, "descrip.tmp"), "x.txt" & vbCrLf & "Alt" & vbCrLf)
            Part008FormsTests.StartOC(s)
            Dim dialog As String = "search --onlyvisible --maxdepth 1 --name ""^Beschreibung bearbeiten$"""
            Part008FormsTests.Click(s, 50, 219)
            Part008FormsTests.Menu(s, 185, 79)
            Assert.NotNull(s.WaitWindow("^Beschreibung bearbeiten$"))
            Part008FormsTests.ClickIn(s, s.Xdo(dialog), 55, 135)
            Assert.True(Scratch.WaitFor(Function() s.Xdo(dialog) = "", 10000))
            Assert.False(File.Exists(Path.Combine(s.Home, "links", "Descriptions.oc")))
        End Using
    End Sub

    ' Starts with a.txt and b.txt, selects both, F2; returns the "Umbenennen" window.
    Private Shared Function OpenRename(s As Scratch) As String
        Part008FormsTests.Links(s, "a.txt", "b.txt")
        Part008FormsTests.StartOC(s)
        Part008FormsTests.Click(s, 50, 219)
        Part008FormsTests.Keys(s, "ctrl+a", "F2")
        Dim w As String = s.WaitWindow("^Umbenennen$")
        Assert.NotNull(w)
        Return w
    End Function

    ' Opens "Umbenennen", picks the rename mode whose option sits at height y, OK.
    Private Shared Sub RenameSeveral(s As Scratch, y As Integer)
        Part008FormsTests.ClickIn(s, OpenRename(s), 20, y)
        Part008FormsTests.Keys(s, "Return")
    End Sub

    ' 008.219 Rename several: case; the stored choice "all upper case" applies to every selected file.
    <Fact>
    Public Sub MultiRename_UpperCase()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            RenameSeveral(s, 146)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(s.Home, "links", "A.TXT")) And File.Exists(Path.Combine(s.Home, "links", "B.TXT")), 10000))
            Assert.Equal("1", s.GetSetting("Settings", "Multi_Rename_Option"))
        End Using
    End Sub

    ' 008.253 Gesture note: a window pushed far off the left edge snaps back and the note shows, once; its link
    ' switches the snapping off.
    <Fact>
    Public Sub GestureNote_LinkSwitchesSnappingOff()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Part008FormsTests.StartOC(s)
            s.Xdo("windowmove -- " & s.Xdo("search --onlyvisible --maxdepth 1 --name ""^Operation Center$""") & " -500 10")
            Dim w As String = s.WaitWindow("^Form56$", 10000)
            Assert.NotNull(w)
            Assert.Equal("1", s.GetSetting("Settings", "Gesture_Note"))
            Part008FormsTests.ClickIn(s, w, 60, 105)
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "Move_Resize") = "0", 10000))
        End Using
    End Sub

    ' 008.215 Pack into ZIP: a bare archive name lands in the pane's folder; OCCmpr packs the staged file.
    <Fact>
    Public Sub Zip_PackedIntoThePanesFolder()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Part008FormsTests.Links(s, "a.txt", "b.txt")
            Part008FormsTests.StartOC(s)
            Part008FormsTests.Click(s, 50, 219)
            Part008FormsTests.Menu(s, 46, 194)
            Assert.NotNull(s.WaitWindow("^In ZIP-Archiv packen$"))
            s.Xdo("type arch")
            Part008FormsTests.Keys(s, "Return")
            Dim z As String = Path.Combine(s.Home, "links", "arch.zip")
            Assert.True(Scratch.WaitFor(Function()
                                            Try
                                                Using a = IO.Compression.ZipFile.OpenRead(z)
                                                    Return a.Entries.Select(Function(x) x.Name).SequenceEqual({"a.txt"})
                                                End Using
                                            Catch ex As Exception
                                                Return False
                                            End Try
                                        End Function, 30000))
        End Using
    End Sub

    ' 008.242 External editor: with "use the internal editor" off, the program picked in the file dialog is kept on OK.
    <Fact>
    Public Sub Options_ExternalEditorChosen()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Part008FormsTests.StartOC(s)
            Dim w As String = Part008FormsTests.Options(s, "A")
            Part008FormsTests.ClickIn(s, w, 192, 48)
            Part008FormsTests.ClickIn(s, w, 600, 110)
            Assert.NotNull(s.WaitWindow("ffnen$"))
            Dim exe As String = Path.Combine(s.Home, "bin", "OCEdit.exe")
            s.Xdo("type " & exe)
            Part008FormsTests.Keys(s, "Return")
            Threading.Thread.Sleep(1000)
            Part008FormsTests.ClickIn(s, w, 442, 405)
            Assert.True(Scratch.WaitFor(Function() s.GetSetting("Settings", "Individual_Editor") = exe, 10000))
        End Using
    End Sub

    ' 008.220 Individual rename: one name edited in the list, the other left, OK renames only that file.
    <Fact>
    Public Sub MultiRename_Individual()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            RenameSeveral(s, 210)
            Dim w As String = s.WaitWindow("^Individuell umbenennen$")
            Assert.NotNull(w)
            Part008FormsTests.ClickIn(s, w, 40, 60)
            Part008FormsTests.Keys(s, "F2", "ctrl+a")
            s.Xdo("type c.txt")
            Part008FormsTests.Keys(s, "Return")
            Part008FormsTests.ClickIn(s, w, 585, 311)
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(s.Home, "links", "c.txt")), 10000))
            Assert.False(File.Exists(Path.Combine(s.Home, "links", "a.txt")))
            Assert.True(File.Exists(Path.Combine(s.Home, "links", "b.txt")))
        End Using
    End Sub

    ' A bookmark file for a.txt whose checksum line is wrong; "Lesezeichen verwalten" opened with it selected.
    Private Shared Function ManageBookmarks(s As Scratch) As String
        File.WriteAllText(Path.Combine(s.User, "a.txt.Bookmark"), Path.Combine(s.Home, "links", "a.txt") & vbCrLf & "0" & vbCrLf)
        Part008FormsTests.Links(s, "a.txt")
        Part008FormsTests.StartOC(s)
        Part008FormsTests.Click(s, 50, 219)
        Part008FormsTests.Keys(s, "alt+l")
        ' The bookmark menu takes a click only on an item the mouse already rests on.
        s.Xdo("mousemove 1000 138")
        Threading.Thread.Sleep(1500)
        Part008FormsTests.Click(s, 1000, 138)
        Dim w As String = s.WaitWindow("^Lesezeichen verwalten$")
        Assert.NotNull(w)
        Part008FormsTests.ClickIn(s, w, 50, 30)
        Return w
    End Function

    ' 008.228 List and delete bookmarks: the listed bookmark is deleted after the question (no checksum needed).
    <Fact>
    Public Sub Bookmark_Deleted()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Dim w As String = ManageBookmarks(s)
            Part008FormsTests.ClickIn(s, w, 306, 189)
            Assert.NotNull(s.WaitWindow("^Lesezeichen entfernen$"))
            Part008FormsTests.Keys(s, "Return")
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(Path.Combine(s.User, "a.txt.Bookmark")), 10000))
        End Using
    End Sub

    ' 008.229 Rename bookmark: a bookmark whose checksum does not hold is called manipulated and not renamed.
    <Fact>
    Public Sub Bookmark_RenameRefusedWhenManipulated()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Dim w As String = ManageBookmarks(s)
            Part008FormsTests.ClickIn(s, w, 222, 189)
            Assert.True(s.Shown("manipulieren", 10000))
            Assert.Null(s.WaitWindow("^Lesezeichen umbenennen$", 2000))
        End Using
    End Sub

    ' A JPEG of 8x8 pixels whose EXIF block names the camera maker "Testkamera".
    Private Shared ReadOnly Jpeg As Byte() = Convert.FromBase64String("/9j/4QAtRXhpZgAASUkqAAgAAAABAA8BAgALAAAAGgAAAAAAAABUZXN0a2FtZXJhAP/gABBKRklGAAEBAAABAAEAAP/bAEMAEAsMDgwKEA4NDhIREBMYKBoYFhYYMSMlHSg6Mz08OTM4N0BIXE5ARFdFNzhQbVFXX2JnaGc+TXF5cGR4XGVnY//AAAsIAAgACAEBEQD/xAAUAAEAAAAAAAAAAAAAAAAAAAAH/8QAFBABAAAAAAAAAAAAAAAAAAAAAP/aAAgBAQAAPwBAf//Z")

    ' Selects the pane's first row and clicks the point until the top-level window shows; returns it. The preview
    ' and task links follow the selection with a delay, so a click may come too early; it is repeated only after a
    ' long wait, since a second Show of a shown preview leaves it without the keyboard.
    Private Shared Function ClickUntil(s As Scratch, x As Integer, y As Integer, pattern As String) As String
        Dim w As String = ""
        Scratch.WaitFor(Function()
                            Part008FormsTests.Click(s, 50, 219)
                            Threading.Thread.Sleep(1500)
                            Part008FormsTests.Click(s, x, y)
                            Scratch.WaitFor(Function()
                                                w = s.Xdo("search --onlyvisible --maxdepth 1 --name """ & pattern & """")
                                                Return w <> ""
                                            End Function, 10000)
                            Return w <> ""
                        End Function, 40000)
        Assert.NotEqual("", w)
        Return w
    End Function

    ' 008.202 Recursive search: turning the apps bar on searches the Start Menu folders for *.lnk into ~apps.tmp.
    ' Under Mono the code's user Start Menu (the folder above Documents + "AppData\...") is the relative
    ' "AppData\Roaming\Microsoft\Windows\Start Menu\" in the working folder (HOME): Directory.Exists and the hit's
    ' FileExists take that name literally, while DirectoryInfo.GetFiles walks its "\" as folders; so both are laid out.
    <Fact>
    Public Sub RecursiveSearch_StartMenuLinksIntoAppsList()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Dim m As String = "AppData\Roaming\Microsoft\Windows\Start Menu\"
            Dim folders As String = Path.Combine(s.Home, "AppData", "Roaming", "Microsoft", "Windows", "Start Menu")
            Directory.CreateDirectory(s.Home & "/" & m)
            Directory.CreateDirectory(folders)
            For Each n As String In {"Rechner.lnk", "Notiz.txt"}
                File.WriteAllText(Path.Combine(folders, n), n)
                File.WriteAllText(s.Home & "/" & m & n, n)
            Next
            s.SetSetting("Settings", "Left_Bar", "1")
            Part008FormsTests.StartOC(s)
            Dim apps As String = Path.Combine(s.User, "~apps.tmp")
            Assert.True(Scratch.WaitFor(Function() File.Exists(apps) AndAlso File.ReadAllText(apps) = m & "Rechner.lnk" & vbCrLf, 20000))
        End Using
    End Sub

    ' 008.206 EXIF data: the task link of a selected JPEG lists its camera maker. libgdiplus takes "\" literally, so
    ' Image.FromFile of the pane's "<HOME>/links\foto.jpg" opens a file of that name beside the folder.
    <Fact>
    Public Sub Exif_TaskLinkListsTheCameraMaker()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Directory.CreateDirectory(Path.Combine(s.Home, "links"))
            File.WriteAllBytes(Path.Combine(s.Home, "links", "foto.jpg"), Jpeg)
            File.WriteAllBytes(s.Home & "/links\foto.jpg", Jpeg)
            Part008FormsTests.StartOC(s, trace:="M:System.Windows.Forms.ListControl:GetItemText")
            ClickUntil(s, 1160, 614, "^EXIF-Daten$")
            Assert.True(s.Shown("Kamerahersteller: Testkamera", 10000))
        End Using
    End Sub

    ' 008.207 WAV preview: a click on the wave picture plays the selected file (ALSA's null device here) in the
    ' preview window; Esc closes it and stops the sound.
    <Fact>
    Public Sub WavPreview_PlaysAndStopsOnEsc()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Directory.CreateDirectory(Path.Combine(s.Home, "links"))
            ' 10 s of silence, 8 kHz mono 8 bit.
            Dim header As Byte() = Convert.FromBase64String("UklGRqQ4AQBXQVZFZm10IBAAAAABAAEAQB8AAEAfAAABAAgAZGF0YYA4AQA=")
            File.WriteAllBytes(Path.Combine(s.Home, "links", "ton.wav"), header.Concat(Enumerable.Repeat(CByte(128), 80000)).ToArray())
            Part008FormsTests.StartOC(s, trace:="M:System.Media.SoundPlayer:Play,M:System.Media.SoundPlayer:Stop")
            ClickUntil(s, 1181, 352, "^Vorschau$")
            Assert.True(s.Shown("LEAVE: System.Media.SoundPlayer:Play", 10000))
            Part008FormsTests.Keys(s, "Escape")
            Assert.True(Scratch.WaitFor(Function() s.Xdo("search --onlyvisible --maxdepth 1 --name ""^Vorschau$""") = "", 10000))
            Assert.True(s.Shown("LEAVE: System.Media.SoundPlayer:Stop", 10000))
        End Using
    End Sub

    ' The rename dialog with the base name "Foto", then its individual order dialog.
    Private Shared Function OpenOrder(s As Scratch) As String
        Dim w As String = OpenRename(s)
        Part008FormsTests.ClickIn(s, w, 134, 66)
        s.Xdo("type Foto")
        Part008FormsTests.ClickIn(s, w, 40, 110)
        Dim o As String = s.WaitWindow("^Individuelle Reihenfolge festlegen$")
        Assert.NotNull(o)
        Return o
    End Function

    ' 008.221 Individual order: with a base name, the order dialog numbers the files in the pane's order; b.txt
    ' moved up (Button3) becomes number 1.
    <Fact>
    Public Sub MultiRename_IndividualOrder()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Dim o As String = OpenOrder(s)
            Part008FormsTests.ClickIn(s, o, 40, 78)
            Part008FormsTests.ClickIn(s, o, 52, 311)
            Part008FormsTests.ClickIn(s, o, 585, 311)
            Dim f As String = Path.Combine(s.Home, "links", "Foto (1).txt")
            Assert.True(Scratch.WaitFor(Function() File.Exists(f), 10000))
            Assert.Equal("b.txt", File.ReadAllText(f))
        End Using
    End Sub

    ' 008.221 Individual order: a file without an extension gets none; c after a.txt and b.txt becomes "Foto (3)".
    <Fact>
    Public Sub MultiRename_IndividualOrderNoExtension()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Part008FormsTests.Links(s, "c")
            Dim o As String = OpenOrder(s)
            Part008FormsTests.ClickIn(s, o, 585, 311)
            Dim f As String = Path.Combine(s.Home, "links", "Foto (3)")
            Assert.True(Scratch.WaitFor(Function() File.Exists(f), 10000))
            Assert.Equal("c", File.ReadAllText(f))
        End Using
    End Sub

    ' 008.226 View a file from a USB device: a picture picked in the dialog opens in the viewer (Form1.Betrachten),
    ' any other file in OCEdit's view mode. (Mono lists "/" only, so no drive matches the picked path's "/t" and the
    ' USB check does not apply.)
    <Fact>
    Public Sub UsbView_PictureInTheViewerTextInOCEdit()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Part008FormsTests.Links(s, "a.txt")
            File.WriteAllBytes(Path.Combine(s.Home, "links", "bild.jpg"), Jpeg)
            Part008FormsTests.StartOC(s)
            Part008FormsTests.Menu(s, 421, 203)
            Assert.NotNull(s.WaitWindow("USB-Ger"))
            Dim w As String = s.Xdo("search --onlyvisible --maxdepth 1 --name ""USB-Ger""")
            For Each n As String In {"bild.jpg", "a.txt"}
                Part008FormsTests.ClickIn(s, w, 40, 140)
                Assert.NotNull(s.WaitWindow("^Datei betrachten$"))
                Threading.Thread.Sleep(1000)
                s.Xdo("type " & Path.Combine(s.Home, "links", n))
                Part008FormsTests.Keys(s, "Return")
                If n = "bild.jpg" Then
                    Assert.NotNull(s.WaitWindow("^bild.jpg - Betrachten$"))
                    Part008FormsTests.Keys(s, "Escape")
                    Assert.True(Scratch.WaitFor(Function() s.Xdo("search --onlyvisible --name ""^bild.jpg - Betrachten$""") = "", 10000))
                End If
            Next
            Assert.True(s.Shown("OCEdit.exe"" " & Path.Combine(s.Home, "links", "a.txt") & "/v", 10000))
        End Using
    End Sub

    ' 008.223 Label a volume, store edition: a drive that refuses the label (Mono cannot set one) gets the message;
    ' the elevated helper OCx64-x86-A.exe is asked only for C: and without is_ws (Form38.vb:41-44).
    <Fact>
    Public Sub LabelVolume_RefusedLabelIsReported()
        Using s As New Scratch(True), e As New Part008FormsTests.Ender(s)
            Part008FormsTests.StartOC(s, True, drive:=True)
            Part008FormsTests.CloseTrialNotice(s)
            Part008FormsTests.Menu(s, 263, 125)
            Dim w As String = s.WaitWindow("^Laufwerk benennen$")
            Assert.NotNull(w)
            Part008FormsTests.ClickIn(s, w, 100, 130)
            Part008FormsTests.Keys(s, "ctrl+a")
            s.Xdo("type Daten")
            Part008FormsTests.ClickIn(s, w, 278, 22)
            Assert.True(s.Shown("Die Laufwerksbezeichnung konnte nicht zugewiesen werden", 10000))
            Assert.DoesNotContain("OCx64-x86-A.exe", s.WindowsPrograms())
        End Using
    End Sub

End Class
