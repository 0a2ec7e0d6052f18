' 005 OCPhoto: copy, move, duplicate, rename, delete photos, delete folder, new folder, description, edit, ZIP, print.
Public Class Part005FileTests
    <Fact>
    Public Sub Copy_005_16()
        Using f As New Part005Photo
            f.Open()
            ' Tile(0) clicks the first thumbnail at 137,117; the rename and description tests show
            ' it is a1.jpg.
            f.Tile(0)
            f.Keys("F5")
            Assert.True(f.Sees("Ziel-Ordner aus:"))
            ' The picker starts in the shown folder; copying there asks before overwriting.
            f.Keys("Return")
            Assert.True(f.S.Shown("Es existiert bereits eine Datei mit dem Namen"))
        End Using
    End Sub

    <Fact>
    Public Sub Move_005_17()
        Using f As New Part005Photo
            f.Open()
            f.Tile(0)
            ' Cut uses the same picker, and when confirmed in the current folder it must raise the
            ' same overwrite question as copy.
            f.Keys("ctrl+x")
            Assert.True(f.Sees("Ziel-Ordner aus:"))
            f.Keys("Return")
            Assert.True(f.S.Shown("Es existiert bereits eine Datei mit dem Namen"))
        End Using
    End Sub

    <Fact>
    Public Sub Duplicate_005_18()
        Using f As New Part005Photo
            f.Open()
            f.Tile(0)
            f.Keys("shift+F5")
            ' The duplicate keeps the stem and adds " (2)" before the extension; the file is
            ' polled for up to 20 s rather than checked once.
            Assert.True(Scratch.WaitFor(Function() File.Exists(f.Datei("a1 (2).jpg")), 20000))
        End Using
    End Sub

    <Fact>
    Public Sub Rename_005_19()
        Using f As New Part005Photo
            f.Open()
            f.Tile(0)
            ' The second tile sits at 137 + 144 = 281; holding ctrl adds it to the selection
            ' instead of replacing a1.jpg.
            f.Tile(1, True)
            f.Keys("F2")
            Assert.True(f.Sees("^Umbenennen$"))
            f.Type("Urlaub")
            f.Keys("Return")
            ' The typed text becomes a stem with a running number in tile order and each file's
            ' own extension: a1.jpg gives Urlaub1.jpg, and the second tile gives Urlaub2.png.
            Assert.True(Scratch.WaitFor(Function() File.Exists(f.Datei("Urlaub1.jpg")) AndAlso File.Exists(f.Datei("Urlaub2.png")), 20000))
            ' This holds only if tile 1 is b (2).png, so the thumbnails must order b (2) before b
            ' (10).
            Assert.False(File.Exists(f.Datei("b (2).png")))
        End Using
    End Sub

    <Fact>
    Public Sub DeletePhotos_005_20()
        Using f As New Part005Photo
            f.Open()
            f.Keys("ctrl+a", "Delete")
            Assert.True(f.S.Shown("Sollen die 5 ausgewählten Fotos gelöscht werden?"))
            f.Press("^(Yes|Ja)$")
            ' Of the six files, only notes.txt should remain, hence a length of 1.
            Assert.True(Scratch.WaitFor(Function() Directory.GetFiles(f.Pics).Length = 1, 20000))
            ' Nothing selected any more: the program says so.
            f.Opt(Part005Photo.Loeschen)
            Assert.True(f.S.Shown("Bitte wählen Sie zuerst mindestens ein Foto aus."))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteFolder_005_21()
        Using f As New Part005Photo
            Directory.CreateDirectory(Path.Combine(f.Pics, "alt"))
            ' Bild combines the name with Pics, so the relative path puts the picture inside the
            ' new subfolder.
            f.Bild(Path.Combine("alt", "x.gif"), "R0lGODlhCAAIAPAAAP//AAAAACH5BAAAAAAALAAAAAAIAAgAAAIHhI+py+1dAAA7")
            f.Open()
            f.Click(497, 14)
            ' Folder panel: ".." first, then "alt".
            f.Click(100, 76)
            ' The left click selects "alt"; button 3, the right button, then opens its shortcut
            ' menu at the same spot.
            f.Click(100, 76, 3)
            f.Click(200, 89)
            Assert.True(f.S.Shown("Soll der Ordner ""alt"" mit seinem gesamten Inhalt gelöscht werden?"))
            f.Press("^(Yes|Ja)$")
            Assert.True(Scratch.WaitFor(Function() Not Directory.Exists(Path.Combine(f.Pics, "alt")), 20000))
        End Using
    End Sub

    <Fact>
    Public Sub NewFolder_005_22()
        Using f As New Part005Photo
            f.Open()
            f.Keys("F7")
            Assert.True(f.Sees("^Neuer Ordner$"))
            ' ctrl+a selects the proposed name so that typing replaces it instead of appending to
            ' it.
            f.Keys("ctrl+a")
            f.Type("Sommer")
            f.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() Directory.Exists(Path.Combine(f.Pics, "Sommer")), 20000))
        End Using
    End Sub

    <Fact>
    Public Sub Description_005_23()
        Using f As New Part005Photo
            f.Open()
            f.Tile(0)
            f.Opt(Part005Photo.Beschreibung)
            Assert.True(f.Sees("^Beschreibung bearbeiten$"))
            f.Type("Am Strand")
            f.Keys("Return")
            Dim oc As String = f.Datei("Descriptions.oc")
            ' Descriptions.oc lies in the photo's own folder and keeps the file name with its
            ' description on the next line, joined by CR LF.
            Assert.True(Scratch.WaitFor(Function() File.Exists(oc) AndAlso File.ReadAllText(oc).Contains("a1.jpg" & vbCrLf & "Am Strand"), 20000))
            ' After the reload of the changed folder (Timer4, 1 s) the status bar still shows the selected photo's description.
            Threading.Thread.Sleep(3000)
            Assert.True(f.Status("Am Strand", 5000))
        End Using
    End Sub

    <Fact>
    Public Sub Description_SearchResultOfTwoFolders_005_23()
        Using f As New Part005Photo
            Directory.CreateDirectory(Path.Combine(f.Pics, "tief"))
            ' e.gif is a copy of c.gif one folder down, so the search finds the five photos of
            ' pics plus this one, six in all.
            File.Copy(f.Datei("c.gif"), Path.Combine(f.Pics, "tief", "e.gif"))
            f.Open()
            f.Opt(Part005Photo.Suchen)
            Assert.True(f.Sees("^Fotos suchen$"))
            f.Keys("Return")
            Assert.True(f.Status("^Das Suchergebnis.* 6 Fotos"))
            f.Tile(0)
            ' Tiles 1 to 5 lie at x 281 to 857; with ctrl held each joins the selection, so all
            ' six results get the description.
            For i As Integer = 1 To 5
                f.Tile(i, True)
            Next
            f.Opt(Part005Photo.Beschreibung)
            Assert.True(f.Sees("^Beschreibung bearbeiten$"))
            f.Type("Am Strand")
            f.Keys("Return")
            ' Each photo's description goes into the file of its own folder.
            Dim oc As String = f.Datei("Descriptions.oc")
            Dim ocTief As String = Path.Combine(f.Pics, "tief", "Descriptions.oc")
            Assert.True(Scratch.WaitFor(Function() File.Exists(ocTief) AndAlso File.ReadAllText(ocTief).Contains("e.gif" & vbCrLf & "Am Strand") AndAlso File.Exists(oc) AndAlso File.ReadAllText(oc).Contains("a1.jpg" & vbCrLf & "Am Strand"), 20000))
            ' The subfolder's photo must not be written into the parent folder's file.
            Assert.DoesNotContain("e.gif", File.ReadAllText(oc))
        End Using
    End Sub

    <Fact>
    Public Sub Edit_005_24()
        Using f As New Part005Photo
            f.Open()
            f.Tile(0)
            f.Keys("F4")
            ' The editor command has /peditor followed directly by the photo's full path, with no
            ' space in between.
            Assert.True(f.S.Shown("OCx64-x86-Ext.exe"" /peditor" & f.Pics & "\a1.jpg"))
        End Using
    End Sub

    <Fact>
    Public Sub Zip_005_25()
        Using f As New Part005Photo
            f.Open()
            f.Keys("ctrl+a")
            f.Opt(Part005Photo.Zip)
            Assert.True(f.Sees("Save|Speichern"))
            Threading.Thread.Sleep(1500)
            f.Type(Path.Combine(f.S.Home, "fotos.zip"))
            f.Keys("Return")
            Assert.True(f.S.Shown("OCCmpr.exe"" /zip"))
            ' OCCmpr packs the five photos copied to User\ZIP into the archive.
            Assert.True(Scratch.WaitFor(Function()
                                            Try
                                                Using z As ZipArchive = ZipFile.OpenRead(Path.Combine(f.S.Home, "fotos.zip"))
                                                    Return z.Entries.Count = 5
                                                End Using
                                            Catch
                                                Return False
                                            End Try
                                        End Function, 30000))
        End Using
    End Sub

    <Fact>
    Public Sub Print_005_26()
        Using f As New Part005Photo
            f.Open()
            f.Tile(0)
            f.Keys("ctrl+p")
            Assert.True(f.Sees("Page Setup|Seite einrichten"))
        End Using
    End Sub
End Class
