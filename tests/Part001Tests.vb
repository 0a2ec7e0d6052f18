Public Class Part001Tests

    <Fact>
    Public Sub Preview_ListsEntriesSortedAndSignalsDone()
        Using s As New Scratch()
            Dim zip As String = Path.Combine(s.Home, "t.zip")
            Using z = Compression.ZipFile.Open(zip, Compression.ZipArchiveMode.Create)
                z.CreateEntry("b/x.txt")
                z.CreateEntry("a.txt")
            End Using
            s.SetSetting("Temporary", "ZIP_Preview", zip)
            s.Run("OCCmpr.exe", "/preview")
            Assert.Equal("done", s.GetSetting("Temporary", "ZIP_Preview"))
            Assert.Equal({"a.txt", "b\x.txt"}, File.ReadAllLines(Path.Combine(s.User, "~zip_preview.tmp")))
        End Using
    End Sub

End Class
