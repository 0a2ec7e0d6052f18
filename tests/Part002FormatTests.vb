' 002 OCEdit: insert and format jobs (002.41-002.48).
Public Class Part002FormatTests

    <Fact>
    Public Sub J41_Bullets_MakeTheTextFormatted()
        Using e As New Part002Editor()
            Dim f = e.Datei_("b.txt", "punkt")
            e.Open(f)
            ' Einfuegen item 0 sets bullets. Saving then shows the Richtext-Format message.
            e.Menu(Part002Editor.Einfuegen, 0)
            e.Keys("ctrl+s")
            Assert.True(e.S.Shown("Richtext-Format"))
        End Using
    End Sub

    <Fact>
    Public Sub J42_DateAndTime_IsInserted()
        Using e As New Part002Editor()
            Dim f = e.Datei_("d.txt", "")
            e.Open(f)
            e.Menu(Part002Editor.Einfuegen, 1)
            Assert.True(e.Dialog("Datum"))
            ' Down picks an entry in the list before Return inserts it.
            e.Keys("Down", "Return")
            ' Day and month appear without leading zeros, each followed by a dot.
            Assert.Contains(Now.Day & "." & Now.Month & ".", e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J42_DateAndTime_NothingChosen_KeepsTheSelection()
        Using e As New Part002Editor()
            Dim f = e.Datei_("d.txt", "bleibt")
            e.Open(f)
            e.Keys("ctrl+End")
            ' The typed "!" makes the file differ from the original, so SaveAndRead's wait for a
            ' change can end.
            e.Type("!")
            e.Keys("ctrl+a")
            e.Menu(Part002Editor.Einfuegen, 1)
            Assert.True(e.Dialog("Datum"))
            ' Return with nothing chosen must leave the selected text in place.
            e.Keys("Return")
            Assert.Equal("bleibt!", e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J43_Picture_AsksTheExtensionForItsOrientation()
        Using e As New Part002Editor()
            Dim png = Path.Combine(e.S.Home, "p.png")
            ' Writes the picture file from the bytes given.
            File.WriteAllBytes(png, Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mP8z8BQDwAEhQGAhKmMIQAAAABJRU5ErkJggg=="))
            e.Open()
            e.Menu(Part002Editor.Einfuegen, 2)
            Assert.True(e.Dialog("^Bild einf"))
            e.Type(png)
            e.Keys("Return")
            Assert.True(e.Shelled("OCx64-x86-Ext.exe /chkorientation"))
            ' The program stores the picture's path in Check_Orientation_of for the extension it
            ' starts.
            Assert.Equal(png, e.S.GetSetting("Temporary", "Check_Orientation_of"))
        End Using
    End Sub

    <Fact>
    Public Sub J44_SpecialCharacter_IsInserted()
        Using e As New Part002Editor()
            Dim f = e.Datei_("z.txt", "")
            e.Open(f)
            e.Menu(Part002Editor.Einfuegen, 3)
            Assert.True(e.Dialog("Sonderzeichen"))
            ' Only a non-empty file is checked, not which character was inserted.
            e.Keys("Down", "Return")
            Assert.NotEqual("", e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J45_Font_OpensTheFontDialog()
        Using e As New Part002Editor()
            e.Open()
            e.Menu(Part002Editor.Format, 0)
            ' The dialog title may be English or German.
            Assert.True(e.Sees("^(Font|Schriftart)$"))
        End Using
    End Sub

    <Fact>
    Public Sub J46_Paragraph_MarksTheTextFormatted()
        Using e As New Part002Editor()
            Dim f = e.Datei_("a.txt", "absatz")
            e.Open(f)
            e.Menu(Part002Editor.Format, 1)
            Assert.True(e.Dialog("^Absatz$"))
            ' Delete clears the field before 2 is typed.
            e.Keys("Delete", "2", "Return")          ' left indent 2 cm
            ' Mono draws no indents; what shows is that the text now counts as formatted and changed
            e.Click(20, 51)
            Assert.True(e.S.Shown("Richtext-Format"))
        End Using
    End Sub

    <Fact>
    Public Sub J47_Centre_MovesTheLineToTheMiddle()
        Using e As New Part002Editor()
            Dim f = e.Datei_("c.txt", "mitte")
            e.Open(f)
            ' Dark is true when the darkest pixel in the area is below 0.5 brightness. Before
            ' centring, the text covers x 92 to 122 near the left.
            Assert.True(e.Dark(92, 75, 30, 15))
            e.Menu(Part002Editor.Format, 2)
            ' Format item 2 opens a submenu, and "zentriert" is clicked at 820,135.
            e.Click(820, 135)                         ' zentriert
            ' After centring, the left area must be blank and dark pixels must show in x 560 to
            ' 760.
            Assert.True(Scratch.WaitFor(Function() Not e.Dark(92, 75, 30, 15) AndAlso e.Dark(560, 75, 200, 15), 5000))
        End Using
    End Sub

    <Fact>
    Public Sub J48_Case_UpperFromTheProfessionalBar()
        Using e As New Part002Editor()
            ' Editor_Prof is set before Open, so the window starts with the professional bar.
            e.S.SetSetting("Settings", "Editor_Prof", "1")
            Dim f = e.Datei_("g.txt", "gross")
            e.Open(f)
            e.Keys("ctrl+a")
            e.Click(60, 167)
            Assert.Equal("GROSS", e.SaveAndRead(f).TrimEnd(CChar(vbLf)))
        End Using
    End Sub

    <Fact>
    Public Sub J48_Case_FirstLetterAfterABracketOrHyphen()
        Using e As New Part002Editor()
            e.S.SetSetting("Settings", "Editor_Prof", "1")
            Dim f = e.Datei_("k.txt", "(hallo welt) e-mail")
            e.Open(f)
            e.Keys("ctrl+a")
            ' Expected output capitalises the first letter after "(" and "-" as well as after a
            ' space.
            e.Click(60, 187)
            Assert.Equal("(Hallo Welt) E-Mail", e.SaveAndRead(f).TrimEnd(CChar(vbLf)))
        End Using
    End Sub
End Class
