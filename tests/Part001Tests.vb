''' <summary>
''' Runs OCCmpr.exe under a Scratch environment with its /zip, /unzip, /test and /preview switches,
''' and checks the archives, files, settings and messages that follow. Each test writes the Settings
''' or Temporary keys the program reads, then either uses Run or uses Start and checks a message
''' text with Shown. MakeZip builds the input archives. Damaged ones come from zeroing the first
''' byte or cutting the file to half its length. Whether a setting is cleared afterwards, or set to
''' "done", is part of what is checked.
''' </summary>
Public Class Part001Tests

    Private Shared Function MakeZip(s As Scratch, name As String, ParamArray entries As String()) As String
        Dim zip As String = Path.Combine(s.Home, name)
        Using z = ZipFile.Open(zip, ZipArchiveMode.Create)
            For Each e As String In entries
                Using w As New StreamWriter(z.CreateEntry(e).Open())
                    w.Write(New String("x"c, 2000) & e)
                End Using
            Next
        End Using
        Return zip
    End Function

    <Fact>
    Public Sub Zip_PacksTheStagingFolderIntoTheTargetAndEmptiesIt()
        Using s As New Scratch()
            Directory.CreateDirectory(Path.Combine(s.User, "ZIP", "sub"))
            File.WriteAllText(Path.Combine(s.User, "ZIP", "a.txt"), "a")
            File.WriteAllText(Path.Combine(s.User, "ZIP", "sub", "b.txt"), "b")
            Dim target As String = Path.Combine(s.Home, "out.zip")
            File.WriteAllText(target, "old")
            s.SetSetting("Settings", "ZIP_Pfad", target)
            s.SetSetting("Settings", "ZIP_Compr_Level", "0")
            s.Run("OCCmpr.exe", "/zip")
            Using z = ZipFile.OpenRead(target)
                ' Entry names use "/" for the subfolder. They are sorted before comparing, so the
                ' packing order does not matter.
                Assert.Equal({"a.txt", "sub/b.txt"}, z.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n).ToArray())
            End Using
            ' Packing must leave the staging folder empty and remove ZIP_Pfad.
            Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(s.User, "ZIP")))
            Assert.Null(s.GetSetting("Settings", "ZIP_Pfad"))
        End Using
    End Sub

    <Fact>
    Public Sub Zip_WithoutTarget_ReportsAnError()
        Using s As New Scratch()
            s.SetSetting("Boot", "Language", "EN")
            ' No ZIP_Pfad is set, so there is no target. With Language EN the expected message is
            ' the English one.
            s.Start("OCCmpr.exe", "/zip")
            Assert.True(s.Shown("An error occurred."))
        End Using
    End Sub

    <Fact>
    Public Sub Unzip_ExtractsZipAndGzIntoTheDestination()
        Using s As New Scratch()
            ' The destination is given with a trailing separator.
            Dim dest As String = Path.Combine(s.Home, "dest") & "/"
            Directory.CreateDirectory(dest)
            s.SetSetting("Temporary", "ZIP_Source", MakeZip(s, "t.zip", "a.txt", "d/b.txt"))
            s.SetSetting("Temporary", "ZIP_Destination", dest)
            s.Run("OCCmpr.exe", "/unzip")
            ' The nested entry must land in subfolder d, with content ending in its entry name.
            Assert.True(File.ReadAllText(Path.Combine(dest, "d", "b.txt")).EndsWith("d/b.txt"))
            Assert.True(File.Exists(Path.Combine(dest, "a.txt")))
            Assert.Null(s.GetSetting("Temporary", "ZIP_Source"))

            ' The second round reuses the destination with a gzip file. The output name is the
            ' source name without ".gz", so note.txt.gz becomes note.txt.
            Dim gz As String = Path.Combine(s.Home, "note.txt.gz")
            Using g As New GZipStream(File.Create(gz), CompressionMode.Compress), w As New StreamWriter(g)
                w.Write("gzipped")
            End Using
            s.SetSetting("Temporary", "ZIP_Source", gz)
            s.SetSetting("Temporary", "ZIP_Destination", dest)
            s.Run("OCCmpr.exe", "/unzip")
            Assert.Equal("gzipped", File.ReadAllText(Path.Combine(dest, "note.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub Unzip_DamagedArchive_ReportsAnError()
        Using s As New Scratch()
            Dim dest As String = Path.Combine(s.Home, "dest") & "/"
            Directory.CreateDirectory(dest)
            Dim bad As String = MakeZip(s, "bad.zip", "a.txt")
            Dim bytes As Byte() = File.ReadAllBytes(bad)
            bytes(0) = 0 ' the entry's local header no longer reads
            File.WriteAllBytes(bad, bytes)
            s.SetSetting("Temporary", "ZIP_Source", bad)
            s.SetSetting("Temporary", "ZIP_Destination", dest)
            s.Start("OCCmpr.exe", "/unzip")
            ' No Language is set here, and the message checked is the German one. The output is
            ' passed as the failure text.
            Assert.True(s.Shown("Beim Extrahieren trat ein Fehler auf."), s.Output.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub Unzip_WithoutSource_ReportsAnError()
        Using s As New Scratch()
            ' Neither ZIP_Source nor ZIP_Destination is set.
            s.Start("OCCmpr.exe", "/unzip")
            Assert.True(s.Shown("Beim Extrahieren trat ein Fehler auf."))
        End Using
    End Sub

    <Fact>
    Public Sub Test_ReportsASoundArchiveAndADamagedOne()
        Using s As New Scratch()
            s.SetSetting("Settings", "ZIP_Pfad", MakeZip(s, "good.zip", "a.txt", "b.txt"))
            s.Start("OCCmpr.exe", "/test")
            Assert.True(s.Shown("Es wurden keine Fehler gefunden."))

            Dim bad As String = MakeZip(s, "bad.zip", "a.txt")
            Dim bytes As Byte() = File.ReadAllBytes(bad)
            bytes(0) = 0 ' the entry's local header no longer reads
            File.WriteAllBytes(bad, bytes)
            s.SetSetting("Settings", "ZIP_Pfad", bad)
            s.Start("OCCmpr.exe", "/test")
            Assert.True(s.Shown("Es wurden Fehler im Archiv festgestellt."), s.Output.ToString())

            ' An archive cut to half its length does not open at all.
            Dim cut As String = MakeZip(s, "cut.zip", "a.txt", "b.txt")
            bytes = File.ReadAllBytes(cut)
            File.WriteAllBytes(cut, bytes.Take(bytes.Length \ 2).ToArray())
            s.SetSetting("Settings", "ZIP_Pfad", cut)
            s.Start("OCCmpr.exe", "/test")
            ' The output now holds two hits for "Fehler im Archiv": one from the damaged archive
            ' and one from the cut one. Two hits split the text into 3 parts.
            Assert.True(Scratch.WaitFor(Function() s.Output.ToString().Split({"Fehler im Archiv"}, StringSplitOptions.None).Length = 3), s.Output.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub Preview_ListsEntriesSortedAndSignalsDone()
        Using s As New Scratch()
            ' Entries are given unsorted. The list file must be sorted and use "\" as the
            ' separator.
            s.SetSetting("Temporary", "ZIP_Preview", MakeZip(s, "t.zip", "b/x.txt", "a.txt"))
            s.Run("OCCmpr.exe", "/preview")
            Assert.Equal("done", s.GetSetting("Temporary", "ZIP_Preview"))
            Assert.Equal({"a.txt", "b\x.txt"}, File.ReadAllLines(Path.Combine(s.User, "~zip_preview.tmp")))

            ' An archive cut to half its length does not open: no "done", so no empty list is shown as its contents.
            Dim cut As String = MakeZip(s, "cut.zip", "a.txt", "b.txt")
            Dim bytes As Byte() = File.ReadAllBytes(cut)
            File.WriteAllBytes(cut, bytes.Take(bytes.Length \ 2).ToArray())
            s.SetSetting("Temporary", "ZIP_Preview", cut)
            s.Run("OCCmpr.exe", "/preview")
            ' A cut archive must not set "done", so a caller waiting for it never reads the list
            ' file.
            Assert.NotEqual("done", s.GetSetting("Temporary", "ZIP_Preview"))
        End Using
    End Sub

    <Fact>
    Public Sub QuitAll_EndsARunningUnzip()
        Using s As New Scratch()
            ' Quit_all is already 1 before the start. With no source, the unzip shows its error,
            ' and the process must then exit within 15000 ms.
            s.SetSetting("Temporary", "Quit_all", "1")
            Dim p As Process = s.Start("OCCmpr.exe", "/unzip")
            Assert.True(s.Shown("Beim Extrahieren"))
            Assert.True(p.WaitForExit(15000))
        End Using
    End Sub

End Class
