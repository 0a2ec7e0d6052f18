' 002 OCEdit: link, UTF-8 reopen and help (002.56-002.58).
Public Class Part002OtherTests

    <Fact>
    Public Sub J56_Link_AsksAndOpensWithTheScheme()
        Using e As New Part002Editor()
            Dim f = e.Datei_("l.txt", "siehe www.example.com hier")
            e.Open(f)
            e.Click(150, 80)
            Assert.True(e.Dialog("^Link"))
            e.Keys("Return")
            Assert.True(Scratch.WaitFor(Function() e.S.WindowsPrograms().Contains("explorer http://www.example.com"), 10000))
        End Using
    End Sub

    <Fact>
    Public Sub J57_Utf8File_OffersToReopenAsUtf8()
        Using e As New Part002Editor()
            ' UTF-8 read as ANSI shows as "Ã¼"; Mono reads files as UTF-8, so the file holds those two characters
            Dim f = e.Datei_("u.txt", "Gr" & ChrW(&HC3) & ChrW(&HBC) & "sse")
            e.Open(f)
            Dim link = e.S.WaitWindow("UTF-8 ")
            Assert.NotNull(link)
            e.S.Xdo("mousemove --window " & link & " 20 5 click 1")
            Assert.True(e.Shelled("OCEdit.exe " & f))
            Assert.True(e.Exited())
        End Using
    End Sub

    <Fact>
    Public Sub J58_F1_OpensTheEditorHelpTopic()
        Using e As New Part002Editor()
            e.Open()
            e.Keys("F1")
            Assert.True(e.Shelled("OCHelp.exe 44"))
        End Using
    End Sub
End Class
