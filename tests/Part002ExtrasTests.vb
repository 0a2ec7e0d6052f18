' 002 OCEdit: Extras menu jobs (002.33-002.40).
Public Class Part002ExtrasTests

    <Fact>
    Public Sub J33_RemoveAnomalies()
        Using e As New Part002Editor()
            Dim f = e.Datei_("a.txt", "a  b" & vbLf & vbLf & "c")
            e.Open(f)
            ' Extras item 0 is at y 41.
            e.Menu(Part002Editor.Extras, 0)
            Assert.True(e.Dialog("^Anomalien"))
            e.Keys("Return")
            ' The double space and the empty line are both removed. The trailing line break is
            ' trimmed before comparing.
            Assert.Equal("a b" & vbLf & "c", e.SaveAndRead(f).TrimEnd(CChar(vbLf)))
        End Using
    End Sub

    <Fact>
    Public Sub J34_FrequentSpellingMistake_IsReplaced()
        Using e As New Part002Editor()
            Dim f = e.Datei_("s.txt", "Der author schreibt.")
            e.Open(f)
            e.Menu(Part002Editor.Extras, 1)
            Assert.True(e.Dialog("^Rechtschreibfehler gefunden$"))
            ' The suggestion "Autor" shows as a window of its own. Return accepts it.
            Assert.True(e.Sees("^Autor$"))
            e.Keys("Return")
            Assert.True(e.S.Shown("ist abgeschlossen"))
            ' A second dialog follows the completion message and is closed with Return.
            Assert.True(e.Dialog("ufige Rechtschreibfehler suchen$"))
            e.Keys("Return")
            Assert.Equal("Der Autor schreibt.", e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J35_OpenBrackets_AreCounted()
        Using e As New Part002Editor()
            Dim f = e.Datei_("k.txt", "((a) [b")
            e.Open(f)
            e.Menu(Part002Editor.Extras, 2)
            ' "((a) [b" has three opening brackets and one closing one. Only the message is
            ' checked.
            Assert.True(e.S.Shown("Auf offene Klammern"))
        End Using
    End Sub

    <Fact>
    Public Sub J36_SortLines()
        Using e As New Part002Editor()
            Dim f = e.Datei_("o.txt", "banane" & vbLf & "apfel" & vbLf & "kirsche")
            e.Open(f)
            e.Menu(Part002Editor.Extras, 3)
            Assert.True(e.Dialog("^Sortieren$"))   ' sort the whole text?
            e.Keys("Return")
            Threading.Thread.Sleep(1000)
            ' A second "Sortieren" dialog follows the first and is also confirmed.
            Assert.True(e.Dialog("^Sortieren$"))
            e.Keys("Return")
            Assert.Equal("apfel" & vbLf & "banane" & vbLf & "kirsche", e.SaveAndRead(f))
        End Using
    End Sub

    <Theory>
    <InlineData(4, "/ascii")>
    <InlineData(5, "/symbole")>
    <InlineData(6, "/eclp")>
    <InlineData(7, "/textbausteine")>
    Public Sub J37_J40_ExtensionWindows_AreStarted(item As Integer, switch As String)
        Using e As New Part002Editor()
            e.Open()
            ' Items 4 to 7 come after one separator, so item 4 lies at y 41 + 4·23 + 9 = 142.
            e.Menu(Part002Editor.Extras, item, 1)
            ' Shelled looks in the output for a Shell call carrying the switch.
            Assert.True(e.Shelled("OCx64-x86-Ext.exe " & switch))
        End Using
    End Sub
End Class
