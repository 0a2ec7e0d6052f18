' The helper's result actions, data rescue and drive cleanup, each started with the switch its callers send.
Public Class Part009MoreTests

    ''' <summary>Starts /sysclean with two new files in the Temp folder and lets it analyse them (all ages).</summary>
    Friend Shared Sub AnalyseTemp(x As Part009Ext)
        ' Both files are new, so the later expectation of 2 files holds only if the click on the
        ' three-day option lifts that restriction.
        File.WriteAllText(Path.Combine(x.Temp, "alt.tmp"), "abc")
        File.WriteAllText(Path.Combine(x.Temp, "b.dat"), "def")
        x.Start("/sysclean")
        Assert.True(x.Shown("^Weiter$"), x.Names())
        Threading.Thread.Sleep(1000)
        x.ClickOn("^Nur Dateien ber.*drei Tage sind$")
        x.ClickOn("^Weiter$")
    End Sub

    <Fact>
    Public Sub SysClean_OffersTheFolderCategories_AndListsTheTempFiles()
        Using x As New Part009Ext()
            AnalyseTemp(x)
            ' The two files total six bytes, which shows as 0 MB. The anchored pattern also
            ' requires exactly 2 files.
            Assert.True(x.Shown("^0 MB in 2 Dateien$"), x.Names())
        End Using
    End Sub

    ''' <summary>/search0 for "bild" in the user's files: two pictures, a/bild.png and b/bild.png; selects the first row.</summary>
    Private Shared Sub SearchPictures(x As Part009Ext)
        ' The same picture goes into two folders, so the search for "bild" finds two hits with one
        ' name.
        For Each d As String In {"a", "b"}
            Directory.CreateDirectory(Path.Combine(x.S.Home, d))
            File.WriteAllBytes(Path.Combine(x.S.Home, d, "bild.png"), Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mP8z8DwHwAFBQIAX8jx0gAAAABJRU5ErkJggg=="))
        Next
        x.Start("/search0")
        Assert.True(x.Shown("^Suche starten$"), x.Names())
        Threading.Thread.Sleep(1000)
        ' Click and Type use fixed points on the 1280x1024 Xvfb screen. They fit only the current
        ' layout of the form, so moving its controls breaks them.
        x.Click(250, 298)
        x.Type("bild")
        x.Click(471, 344)
        x.Click(1008, 364)
        Assert.True(x.Shown("^Zur.*ck$"), x.Names())
        ' The pause gives the result list time to fill before the first row is clicked.
        Threading.Thread.Sleep(3000)
        x.Click(150, 298)
    End Sub

    <Fact>
    Public Sub View_F3ShowsTheSelectedPicture()
        Using x As New Part009Ext()
            SearchPictures(x)
            ' F3 acts on the row that SearchPictures selected with its last click.
            x.Xdo("key F3")
            Assert.True(x.Shown("^bild.png - Betrachten$"), x.Names())
        End Using
    End Sub

    <Fact>
    Public Sub Edit_F4OpensThePictureInThePhotoEditor()
        Using x As New Part009Ext()
            SearchPictures(x)
            x.Xdo("key F4")
            Assert.True(x.Shown("^bild.png .* Bearbeiten$"), x.Names())
        End Using
    End Sub

    ''' <summary>/multiplefiles on a folder with a/gleich.txt and b/gleich.txt of the given contents; waits for Form51.</summary>
    Private Shared Function Duplicates(x As Part009Ext, inA As String, inB As String) As String
        Dim root As String = Path.Combine(x.S.Home, "d")
        Directory.CreateDirectory(Path.Combine(root, "a"))
        Directory.CreateDirectory(Path.Combine(root, "b"))
        ' The program's User folder under HOME is created before the search starts.
        Directory.CreateDirectory(Path.Combine(x.S.Home, "Operation Center x64 Platform", "User"))
        File.WriteAllText(Path.Combine(root, "a", "gleich.txt"), inA)
        File.WriteAllText(Path.Combine(root, "b", "gleich.txt"), inB)
        Part009WindowTests.SearchSameNames(x, root)
        Return root
    End Function

    ''' <summary>Opens the first row of Form51 by double-click; gives the log of started programs.</summary>
    Private Shared Function OpenFirstRow(x As Part009Ext) As String
        ' The double-click opens the first row. OpenFirstRow then waits until the log of started
        ' programs names gleich.txt, and the path in that log shows which folder's file came
        ' first.
        x.Click(60, 287, 2)
        Assert.True(Scratch.WaitFor(Function() x.S.WindowsPrograms().Contains("gleich.txt"), 10000), x.S.WindowsPrograms())
        Return x.S.WindowsPrograms()
    End Function

    <Fact>
    Public Sub Rename_FromTheContextMenuRenamesTheFile()
        Using x As New Part009Ext()
            ' The files share a name but differ in content, 1 byte in a and 2 bytes in b.
            Dim root As String = Duplicates(x, "1", "22")
            x.Click(60, 287)
            ' The right-click opens the row's context menu. The entry at 157,401 is the rename
            ' entry this test relies on.
            x.Xdo("mousemove 60 287 click 3 sleep 1 mousemove 157 401 click 1")
            Assert.True(x.Shown("^Neuer Dateiname:$"), x.Names())
            x.Type("neu.txt")
            x.ClickOn("^Ok$")
            ' The renamed file is expected in folder a, so a/gleich.txt is the first row in the
            ' unsorted list.
            Assert.True(Scratch.WaitFor(Function() File.Exists(Path.Combine(root, "a", "neu.txt")), 10000), x.Names())
            Assert.False(File.Exists(Path.Combine(root, "a", "gleich.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub Sort_SizeColumnPutsTheSmallerFileFirst()
        Using x As New Part009Ext()
            ' Here a holds 2 bytes and b holds 1 byte. After the size header at 742,266 is
            ' clicked, b's file must come first.
            Duplicates(x, "22", "1")
            x.Click(742, 266)
            ' The program logs its paths with backslashes, so the expected text uses one.
            Assert.Contains("b\gleich.txt", OpenFirstRow(x))
        End Using
    End Sub

    <Fact>
    Public Sub Hashes_OfAllFilesCanBeSortedByMD5()
        Using x As New Part009Ext()
            ' The MD5 of "22" (B6D7...) is below that of "1" (C4CA...).
            Duplicates(x, "1", "22")
            ' The context-menu entry at 250,478 computes the hashes. The 3 seconds let them finish
            ' before the MD5 column header at 1238,266 is clicked.
            x.Xdo("mousemove 60 287 click 3 sleep 1 mousemove 250 478 click 1 sleep 3")
            x.Click(1238, 266)
            Assert.Contains("b\gleich.txt", OpenFirstRow(x))
        End Using
    End Sub

    <Fact>
    Public Sub Rescue_CopiesTheSelectedFilesIntoTheChosenFolder()
        ' The drive list starts at "/"; the files lie in a short path below it, reached by typing names into the list.
        Dim src As String = "/dev/shm/ocx9-" & Guid.NewGuid().ToString("N")
        ' The folder name carries a fresh GUID, so runs do not collide. The Using sits inside the
        ' Try, so the program is killed before Finally deletes the folder.
        Directory.CreateDirectory(src)
        Try
            File.WriteAllText(Path.Combine(src, "r1.txt"), "eins")
            File.WriteAllText(Path.Combine(src, "r2.txt"), "zwei")
            Using x As New Part009Ext()
                x.Start("/datenrettung")
                Assert.True(x.Shown("^Weiter$"), x.Names())
                Threading.Thread.Sleep(1000)
                x.ClickOn("^Ich habe den vorstehenden Hinweis gelesen und verstanden$")
                x.ClickOn("^Weiter$")
                Assert.True(x.Shown("^Jetzt sichern...$"), x.Names())
                x.Click(400, 370)
                ' Each name typed into the drive list followed by Return steps one folder deeper,
                ' ending at the GUID-named folder.
                For Each d As String In {"dev", "shm", Path.GetFileName(src)}
                    x.Type(d)
                    x.Xdo("sleep 1 key Return sleep 2")
                Next
                x.Click(312, 385)
                ' Shift-clicking the second row extends the selection from the first, so both
                ' r1.txt and r2.txt are rescued.
                x.Xdo("keydown shift mousemove 312 400 click 1 keyup shift sleep 0.3")
                x.ClickOn("^Jetzt sichern...$")
                ' The demo version tells that it rescues once, then the folder dialog: Personal is HOME.
                x.Xdo("sleep 2 key Return")
                Assert.True(x.Shown("^Browse For Folder$"), x.Names())
                x.Click(575, 423)
                x.ClickOn("^OK$")
                ' HOME holds files already: overwrite?
                Assert.True(x.Shown("^Yes$"), x.Names())
                x.ClickOn("^Yes$")
                Assert.True(x.Shown("^Sicherung abgeschlossen.$"), x.Names())
                ' The files land directly in HOME, without a subfolder.
                Assert.Equal("eins", File.ReadAllText(Path.Combine(x.S.Home, "r1.txt")))
                Assert.Equal("zwei", File.ReadAllText(Path.Combine(x.S.Home, "r2.txt")))
            End Using
        Finally
            Directory.Delete(src, True)
        End Try
    End Sub
End Class

''' <summary>
''' xUnit runs test classes of the same named collection one after another. This class is therefore
''' never run in parallel with others in "AllUsersApplicationData".
''' </summary>
<Collection("AllUsersApplicationData")>
Public Class Part009MoreCleanTests

    <Fact>
    Public Sub CleanNow_HandsTheListToTheCleaner_WhichDeletesTheFiles()
        Using x As New Part009Ext()
            Part009MoreTests.AnalyseTemp(x)
            Assert.True(x.Shown("^Bereinigung jetzt durchf.*hren$"), x.Names())
            x.ClickOn("^Bereinigung jetzt durchf.*hren$")
            ' Both files must disappear within 30 seconds. This is checked through the file
            ' system, not through the program's windows.
            Assert.True(Scratch.WaitFor(Function() Not File.Exists(Path.Combine(x.Temp, "alt.tmp")) AndAlso Not File.Exists(Path.Combine(x.Temp, "b.dat")), 30000), x.Names())
        End Using
    End Sub
End Class
