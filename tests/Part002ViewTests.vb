' 002 OCEdit: view jobs (002.27-002.32); Layout = toolbar button at 245,51 opening the view panel.
Public Class Part002ViewTests

    ''' <summary>
    ''' The second click picks a panel entry by height; the tests use 80, 100, 120 and 150.
    ''' </summary>
    Private Shared Sub Layout(e As Part002Editor, y As Integer)
        e.Click(245, 51)
        e.Click(230, y)
    End Sub

    <Fact>
    Public Sub J27_LimitPageWidth_IsSwitchedOff()
        Using e As New Part002Editor()
            e.Open()
            Layout(e, 80)
            Assert.Equal("0", e.S.GetSetting("Settings", "Editor_Seitenbreite_begrenzen"))
        End Using
    End Sub

    <Fact>
    Public Sub J28_StatusLine_IsHiddenAndKept()
        Using e As New Part002Editor()
            e.Open()
            Assert.True(e.Sees("^Zeile 1"))
            Layout(e, 100)
            Assert.Equal("0", e.S.GetSetting("Settings", "Editor_Statusanzeige"))
            ' The status line must stay absent for 2 s after being switched off.
            Assert.False(e.Sees("^Zeile 1", 2000))
        End Using
    End Sub

    <Fact>
    Public Sub J29_SyntaxHighlighting_ColoursButSavesPlainText()
        Using e As New Part002Editor()
            Dim f = e.Datei_("m.vb", "Dim a = ""s"" ' c")
            e.Open(f)
            Layout(e, 120)
            Assert.Equal("1", e.S.GetSetting("Settings", "Editor_Syntaxhervorhebung"))
            e.Keys("ctrl+Home")
            e.Type("x")
            Threading.Thread.Sleep(2000)            ' coloured again 1.5 s after typing
            ' After typing and recolouring, the save must hold the typed x plus the original line,
            ' with no colour markup.
            Assert.Equal("xDim a = ""s"" ' c", e.SaveAndRead(f))
        End Using
    End Sub

    <Fact>
    Public Sub J30_ProfessionalBar_IsShownAndKept()
        Using e As New Part002Editor()
            e.Open()
            Layout(e, 150)
            Assert.Equal("1", e.S.GetSetting("Settings", "Editor_Prof"))
            Assert.True(e.Sees("^ToolStrip2$"))
        End Using
    End Sub

    <Fact>
    Public Sub J31_ReadingMode_ShowsAndEscCloses()
        Using e As New Part002Editor()
            Dim f = e.Datei_("r.txt", "lesen")
            e.Open(f)
            e.Menu(Part002Editor.Ansicht, 1)
            Assert.True(e.Dialog("^Lesemodus$"))
            e.Keys("Escape")
            Assert.False(e.Sees("^Lesemodus$", 2000))
        End Using
    End Sub

    <Fact>
    Public Sub J32_MenuBar_ShowsOnTheLeftStrip()
        ' With the menu not always shown, MenuStrip2 must stay away for 1 s and appear after a
        ' click at the top-left corner.
        Using e As New Part002Editor(menuAlways:=False)
            e.Open()
            Assert.False(e.Sees("^MenuStrip2$", 1000))
            e.Click(5, 15)
            Assert.True(e.Sees("^MenuStrip2$"))
        End Using
    End Sub
End Class
