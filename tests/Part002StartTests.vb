' 002 OCEdit: start, window and file jobs (002.1-002.16).
Public Class Part002StartTests

    <Fact>
    Public Sub J01_NoArguments_ShowsAnUntitledWindow()
        Using e As New Part002Editor()
            ' An empty path starts the editor with no file. The title pattern is anchored at both
            ' ends, so it must begin with the untitled name and end in " Bearbeiten".
            e.Open("", "^unbenannt.* Bearbeiten$")
        End Using
    End Sub

    <Fact>
    Public Sub J01_ExpiredTrial_SaysSoAndEnds()
        Using s As New Scratch(True)
            s.Start("OCEdit.exe")
            Assert.True(s.Shown("Die Testphase ist abgelaufen"))
        End Using
    End Sub

    <Fact>
    Public Sub J02_File_IsLoadedAndNamedInTheTitle_CsvInTheGrid()
        Using e As New Part002Editor()
            ' Two rows of two fields, split by ";" with CRLF line ends.
            Dim f = e.Datei_("a.csv", "x;y" & vbCrLf & "1;2" & vbCrLf)
            e.Open(f, "^a.csv.* Bearbeiten$")
            ' the status line counts rows and columns in CSV
            Assert.True(e.Sees("Zeile 1.*Spalte 1"))
        End Using
    End Sub

    <Fact>
    Public Sub J02_CsvQuotedField_IsOneCell_AndSavedBackQuoted()
        Using e As New Part002Editor()
            ' VB doubles quotes in literals, so the file reads """q"",r",s CRLF a,"b,c",d. With
            ' "," as separator, the first row's quoted field is "q",r followed by s, and the
            ' second row is a | b,c | d.
            Dim f = e.Datei_("q.csv", """""""q"""",r"",s" & vbCrLf & "a,""b,c"",d" & vbCrLf)
            e.Open(f, "^q.csv.* Bearbeiten$")
            ' The save uses ";" and LF line ends, and each saved row carries three ";". The field
            ' holding quotes is written quoted with its quotes doubled, while b,c stays bare
            ' because "," no longer separates fields.
            Assert.Equal("""""""q"""",r"";s;;" & vbLf & "a;b,c;d;" & vbLf, e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J02_MissingFile_SaysSoAndEnds()
        Using e As New Part002Editor()
            ' The path names a file that was never written, so the editor must report it and end.
            e.P = e.S.Start("OCEdit.exe", Path.Combine(e.S.Home, "fehlt.txt"))
            Assert.True(e.S.Shown("existiert nicht mehr"))
        End Using
    End Sub

    <Fact>
    Public Sub J03_Docx_IsHandedToThePreviewConverter()
        Using e As New Part002Editor()
            ' Only the two bytes "PK" are written, enough for the .docx name to pick the preview
            ' hand-off.
            Dim f = e.Datei_("b.docx", "PK")
            e.P = e.S.Start("OCEdit.exe", f)
            Assert.True(e.Shelled("OCPreviewExt.exe /xmldoc_preview"))
        End Using
    End Sub

    <Fact>
    Public Sub J04_ViewOnly_IgnoresTypingAndClosesWithoutQuestion()
        Using e As New Part002Editor()
            Dim f = e.Datei_("v.txt", "lesen")
            ' "/v" after the path asks for view-only, and the title check matches just the file
            ' name.
            e.Open(f & "/v", "v.txt")
            e.Type("neu")
            ' In view mode, ctrl+s must write nothing and Escape must close with no question. The
            ' file keeps "lesen", and no message box may show within 500 ms.
            e.Keys("ctrl+s", "Escape")
            Assert.True(e.Exited())
            Assert.Equal("lesen", File.ReadAllText(f))
            Assert.False(e.S.Shown("MessageBox:Show", 500))
        End Using
    End Sub

    <Fact>
    Public Sub J05_OwnEditor_GetsTheArgumentsAndThisEnds()
        Using e As New Part002Editor()
            Dim f = e.Datei_("c.txt", "c")
            ' The own-editor setting names a scratch file called myeditor. Starting with a file
            ' must shell it with that path and then end this editor.
            e.S.SetSetting("Settings", "Individual_Editor", e.Datei_("myeditor", ""))
            e.P = e.S.Start("OCEdit.exe", f)
            Assert.True(e.Shelled("myeditor " & f))
            Assert.True(e.Exited())
        End Using
    End Sub

    <Fact>
    Public Sub J06_QuitAll_EndsAtStart()
        Using e As New Part002Editor()
            ' Quit_all is set to "1" before the start, so the editor must exit by itself.
            e.S.SetSetting("Temporary", "Quit_all", "1")
            e.P = e.S.Start("OCEdit.exe")
            Assert.True(e.Exited())
        End Using
    End Sub

    <Fact>
    Public Sub J07_WindowFarOffTheLeft_IsCentredAgain()
        Using e As New Part002Editor()
            e.S.SetSetting("Settings", "Move_Resize", "1")
            e.Open()
            ' The window is moved 600 pixels past the left edge. The wait reads the second line of
            ' xdotool's shell output, X=..., and passes once X is above -200 within 5 s.
            e.S.Xdo("windowmove " & e.W & " -600 0")
            Assert.True(Scratch.WaitFor(Function() CInt(e.S.Xdo("getwindowgeometry --shell " & e.W).Split({CChar(vbLf)})(1).Split("="c)(1)) > -200, 5000))
        End Using
    End Sub

    <Fact>
    Public Sub J08_DesignColours_PaintTheToolbar()
        Using e As New Part002Editor()
            ' The suffixes "", 0, 2, 3 and 4 set each of these colour keys to 200,0,0.
            For Each n As String In {"", "0", "2", "3", "4"}
                e.S.SetSetting("Settings", "gui_colorR" & n, "200")
                e.S.SetSetting("Settings", "gui_colorG" & n, "0")
                e.S.SetSetting("Settings", "gui_colorB" & n, "0")
            Next
            e.Open()
            ' ImageMagick grabs the single root pixel at 700,50 as text. It must be the red set
            ' above, so the toolbar must cover that spot.
            Using shot As Process = Process.Start(New ProcessStartInfo("import", "-display " & e.S.Display & " -window root -crop 1x1+700+50 txt:-") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim px As String = shot.StandardOutput.ReadToEnd()
                shot.WaitForExit()
                Assert.Contains("srgb(200,0,0)", px)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub J09_EyeFriendlyPalette_IsSaved()
        Using e As New Part002Editor()
            e.Open()
            e.Menu(Part002Editor.Ansicht, 0)
            ' The setting is polled for up to 5 s after the first View item is chosen.
            Assert.True(Scratch.WaitFor(Function() e.S.GetSetting("Settings", "Editor_Augenschonend") = "1", 5000))
        End Using
    End Sub

    <Fact>
    Public Sub J10_CloseChanged_AsksAndNoDiscards()
        Using e As New Part002Editor()
            Dim f = e.Datei_("d.txt", "d")
            e.Open(f)
            e.Type("x")
            e.Menu(Part002Editor.Datei, 6, 2)
            Assert.True(e.S.Shown("seit dem letzten Speichern"))
            Assert.True(e.Dialog("^Bearbeiten$"))
            ' Tab moves from the first button to the next, and Return presses it. The editor must
            ' then exit with the file still holding "d", so that button discards the change.
            e.Keys("Tab", "Return")
            Assert.True(e.Exited())
            Assert.Equal("d", File.ReadAllText(f))
        End Using
    End Sub

    <Fact>
    Public Sub J11_New_StartsAnotherEditor()
        Using e As New Part002Editor()
            e.Open()
            e.Keys("ctrl+n")
            ' ctrl+n must shell another OCEdit.exe, not clear this window.
            Assert.True(e.Shelled("OCEdit.exe"))
        End Using
    End Sub

    <Fact>
    Public Sub J12_Open_LoadsTheFileIntoAFreshWindow()
        Using e As New Part002Editor()
            Dim f = e.Datei_("o.txt", "o")
            e.Open()
            e.Keys("ctrl+o")
            ' Only the end of the dialog title is matched, so the umlaut before "ffnen" need not
            ' match.
            Assert.True(e.Dialog("ffnen$"))
            e.Type(f)
            e.Keys("Return")
            Assert.True(e.Sees("^o.txt.* Bearbeiten$"))
        End Using
    End Sub

    <Fact>
    Public Sub J13_Save_WritesThePlainText()
        Using e As New Part002Editor()
            ' The text holds umlauts, ß and a trailing space. After typing at the end, the file
            ' must equal "Grüße neu" exactly within 10 s, so the non-ASCII characters must survive
            ' the save.
            Dim f = e.Datei_("s.txt", "Grüße ")
            e.Open(f)
            e.Keys("ctrl+End")
            e.Type("neu")
            e.Keys("ctrl+s")
            Assert.True(Scratch.WaitFor(Function() File.ReadAllText(f) = "Grüße neu", 10000))
        End Using
    End Sub

    <Fact>
    Public Sub J14_SaveAs_WritesTheNewFileAndRenamesTheWindow()
        Using e As New Part002Editor()
            e.Open(e.Datei_("a.txt", "Grüße"))
            e.Menu(Part002Editor.Datei, 3)
            Assert.True(e.Dialog("^Speichern unter$"))
            e.Type("neu.txt")
            e.Keys("Return")
            Assert.True(e.Sees("^neu.txt.* Bearbeiten$"))
            ' The bare name neu.txt lands in the home folder, and Trim allows a trailing line end.
            Assert.Equal("Grüße", File.ReadAllText(Path.Combine(e.S.Home, "neu.txt")).Trim())
        End Using
    End Sub

    <Fact>
    Public Sub J14_SaveAsOfAGrid_WhereNoFileCanBeMade_KeepsTheFileAndTheUnsavedMarker()
        Using e As New Part002Editor()
            e.Open(e.Datei_("a.csv", "x;y" & vbCrLf), "^a.csv.* Bearbeiten$")
            e.Click(95, 105)
            e.Keys("Delete")                             ' empties the cell
            e.Menu(Part002Editor.Datei, 3)
            ' This save dialog carries the English title, while the error box after it carries the
            ' German one.
            Assert.True(e.Dialog("^Save As$"))
            ' Nothing can be created under /proc, so the save must fail.
            e.Type("/proc/neu.csv")
            e.Keys("Return")
            Assert.True(e.Dialog("^Speichern unter$"))   ' the error
            e.Keys("Return")
            ' After the error, the window keeps its old name, and closing must still ask about
            ' unsaved changes.
            Assert.True(e.Sees("^a.csv.* Bearbeiten$"))
            e.Menu(Part002Editor.Datei, 6, 2)
            Assert.True(e.S.Shown("seit dem letzten Speichern"))
        End Using
    End Sub

    <Fact>
    Public Sub J15_Print_WritesThePrintFileAndStartsTheExtension()
        Using e As New Part002Editor()
            Dim f = e.Datei_("p.txt", "Grüße drucken")
            e.Open(f)
            e.Keys("ctrl+p")
            ' Printing writes ~print.txt in the user folder, sets md5_param to "3" and shells the
            ' extension with /md5.
            Assert.True(e.Shelled("OCx64-x86-Ext.exe /md5"))
            Assert.Equal("3", e.S.GetSetting("Temporary", "md5_param"))
            Assert.Contains("Grüße drucken", File.ReadAllText(Path.Combine(e.S.User, "~print.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub J16_Properties_CountWordsAndLines()
        Using e As New Part002Editor()
            ' "eins zwei" and "drei" make three words on two lines.
            Dim f = e.Datei_("w.txt", "eins zwei" & vbLf & "drei")
            e.Open(f)
            e.Menu(Part002Editor.Datei, 5, 1)
            Assert.True(e.Sees("^Eigenschaften$"))
            ' Sees matches a window name, so each count must be a window named just that number.
            Assert.True(e.Sees("^3$"))   ' words
            Assert.True(e.Sees("^2$"))   ' lines
        End Using
    End Sub
End Class
