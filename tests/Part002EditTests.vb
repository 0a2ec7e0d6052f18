' 002 OCEdit: edit and search jobs (002.17-002.26).
Public Class Part002EditTests

    <Fact>
    Public Sub J17_UndoFromTheMenu()
        Using e As New Part002Editor()
            Dim f = e.Datei_("u.txt", "eins")
            e.Open(f)
            e.Keys("ctrl+End")
            e.Type("zwei")
            ' Bearbeiten item 0 sits at y 41. Undo takes back the typed "zwei".
            e.Menu(Part002Editor.Bearbeiten, 0)
            ' The expected "eins" is also the original text, so a wait for a change from it would
            ' time out. With "x" as before, the wait ends at once and the file is read after the
            ' fixed pauses.
            Assert.Equal("eins", e.SaveAndRead(f, "x"))
        End Using
    End Sub

    <Fact>
    Public Sub J18_CutPasteFromMenuAndToolbar()
        Using e As New Part002Editor()
            Dim f = e.Datei_("c.txt", "ab")
            e.Open(f)
            e.Keys("ctrl+a")
            ' Item 2 after one separator lies at y 41 + 2·23 + 9 = 96. Cutting leaves the text
            ' empty.
            e.Menu(Part002Editor.Bearbeiten, 2, 1)   ' Ausschneiden
            ' The toolbar row is at y 51. The toolbar paste and then ctrl+v each insert "ab",
            ' giving "abab".
            e.Click(85, 51)                           ' toolbar paste
            e.Keys("ctrl+v")
            Assert.Equal("abab", e.SaveAndRead(f, "x"))
        End Using
    End Sub

    <Fact>
    Public Sub J18_DeleteFromTheToolbar()
        Using e As New Part002Editor()
            Dim f = e.Datei_("l.txt", "weg")
            e.Open(f)
            e.Keys("ctrl+a")
            ' The toolbar button at x 120 deletes the selection, so the saved file becomes empty.
            e.Click(120, 51)
            Assert.Equal("", e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J19_CopyInTheSearchField_CopiesTheField()
        Using e As New Part002Editor()
            Dim f = e.Datei_("k.txt", "text")
            e.Open(f)
            e.Keys("ctrl+f")
            e.Type("feld")
            ' ctrl+a and ctrl+c act on the search field, so the clipboard holds "feld". Escape
            ' closes the search, and the paste then goes to the document end.
            e.Keys("ctrl+a", "ctrl+c", "Escape", "ctrl+End", "ctrl+v")
            Assert.Equal("textfeld", e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J20_PasteWithoutFormatting()
        Using e As New Part002Editor()
            ' offered for formatted documents only
            Dim f = e.Datei_("o.rtf", "{\rtf1 {\b ab}\par}")
            e.Open(f)
            e.Keys("ctrl+a", "ctrl+c", "ctrl+End")
            ' y = 41 + 6·23 + 2·9 = 197.
            e.Menu(Part002Editor.Bearbeiten, 6, 2)        ' Ohne Formatierung
            e.Click(450, 220)                             ' its Einfuegen
            ' The saved RTF must hold "ab" twice, as the original and as the pasted copy.
            Assert.Equal(2, Text.RegularExpressions.Regex.Matches(e.SaveAndRead(f, "x"), "ab").Count)
        End Using
    End Sub

    <Fact>
    Public Sub J21_SelectAllAndOverwrite()
        Using e As New Part002Editor()
            Dim f = e.Datei_("a.txt", "alles")
            e.Open(f)
            e.Keys("ctrl+a")
            e.Type("x")
            Assert.Equal("x", e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J22_ProtectSelection_MarksTheTextFormatted()
        Using e As New Part002Editor()
            ' Mono keeps no protection; what shows is that the text now counts as formatted
            Dim f = e.Datei_("p.txt", "schutz")
            e.Open(f)
            e.Keys("ctrl+a")
            ' y = 41 + 8·23 + 3·9 = 252.
            e.Menu(Part002Editor.Bearbeiten, 8, 3)
            e.Keys("ctrl+s")
            ' Saving a .txt whose text now counts as formatted brings up a message naming
            ' Richtext-Format.
            Assert.True(e.S.Shown("Richtext-Format"))
        End Using
    End Sub

    <Fact>
    Public Sub J23_CtrlY_DeletesTheLine()
        Using e As New Part002Editor()
            Dim f = e.Datei_("y.txt", "eins" & vbLf & "zwei" & vbLf & "drei")
            e.Open(f)
            e.Keys("ctrl+Home", "Down", "ctrl+y")
            Assert.Equal("eins" & vbLf & "drei", e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J24_Find_SelectsTheHit()
        Using e As New Part002Editor()
            Dim f = e.Datei_("f.txt", "a" & vbLf & "b" & vbLf & "ziel")
            e.Open(f)
            e.Click(160, 51)                         ' toolbar search
            e.Type("ziel")
            e.Keys("Return", "Escape")
            Assert.True(e.Sees("^Zeile 3.*Pos"))
        End Using
    End Sub

    <Fact>
    Public Sub J24_FindInCsv_ContinuedFromTheStart_SearchesTheFirstRow()
        Using e As New Part002Editor()
            Dim f = e.Datei_("t.csv", "a;ziel" & vbCrLf & "b;c" & vbCrLf)
            e.Open(f, "^t.csv.* Bearbeiten$")
            e.Click(160, 51)                         ' toolbar search
            e.Type("ziel")
            e.Keys("Return")
            Assert.True(e.Dialog("^Suchen$"))
            Dim asked = Function()
                            ' Locks S.Output while reading it, as Shelled does.
                            SyncLock e.S.Output
                                Return Text.RegularExpressions.Regex.Matches(e.S.Output.ToString(), "Dokumentenende").Count
                            End SyncLock
                        End Function
            Dim once As Integer = asked()
            e.Keys("Return")                         ' Ja: continue from the beginning, where the hit is
            Threading.Thread.Sleep(3000)
            ' The count of "Dokumentenende" must not grow. Continuing from the start finds the hit
            ' in the first row, so there is no second question about the document end.
            Assert.Equal(once, asked())
        End Using
    End Sub

    <Fact>
    Public Sub J24_EmptySearch_DoesNothing()
        Using e As New Part002Editor()
            Dim f = e.Datei_("g.txt", "a" & vbLf & "b")
            e.Open(f)
            e.Keys("ctrl+f", "Return", "Escape")
            Assert.True(e.Sees("^Zeile 1.*Pos 1/"))
        End Using
    End Sub

    <Fact>
    Public Sub J25_ReplaceAll()
        Using e As New Part002Editor()
            Dim f = e.Datei_("r.txt", "a-b-c")
            e.Open(f)
            e.Keys("ctrl+h")
            e.Type("-")
            ' Tab moves from the search field to the replace field.
            e.Keys("Tab")
            e.Type("+")
            Assert.True(e.Sees("Alle ersetzen$"))
            ' The button is clicked through a window search, at 5,5 inside the matched window.
            e.S.Xdo("search --onlyvisible --name ""Alle ersetzen$"" mousemove --window %1 5 5 click 1")
            Threading.Thread.Sleep(1000)
            e.Keys("Escape")
            Assert.Equal("a+b+c", e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J26_GoToLine()
        Using e As New Part002Editor()
            Dim f = e.Datei_("z.txt", "a" & vbLf & "b" & vbLf & "c")
            e.Open(f)
            e.Keys("ctrl+g")
            e.Keys("5")                              ' position 5 is on line 3
            ' Ok clicked: Mono moves the focus off the field on Enter, and its LostFocus clears the AcceptButton
            Assert.True(e.Sees("^Ok$"))
            e.S.Xdo("search --onlyvisible --name ""^Ok$"" mousemove --window %1 5 5 click 1")
            Assert.True(e.Sees("^Zeile 3.*Pos"))
        End Using
    End Sub
End Class
