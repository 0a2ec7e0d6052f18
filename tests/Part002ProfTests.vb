' 002 OCEdit: professional bar jobs (002.49-002.55), bar on the left (Editor_Prof = 1).
Public Class Part002ProfTests

    ''' <summary>
    ''' Opens a file holding text with the professional bar shown, clicks the bar button at x 60, y.
    ''' If a prompt is given, types it into the dialog asking for text per line or in place of
    ''' breaks. Returns the saved text with trailing line feeds trimmed.
    ''' </summary>
    Private Shared Function Bar(text As String, y As Integer, Optional prompt As String = Nothing) As String
        Using e As New Part002Editor()
            e.S.SetSetting("Settings", "Editor_Prof", "1")
            Dim f = e.Datei_("p.txt", text)
            e.Open(f)
            e.Click(60, y)
            If prompt IsNot Nothing Then
                Assert.True(e.Dialog("jeder Zeile|durch Text"))
                e.Type(prompt)
                e.Keys("Return")
            End If
            Return e.SaveAndRead(f).TrimEnd(CChar(vbLf))
        End Using
    End Function

    <Fact>
    Public Sub J49_RemoveMultipleSpaces()
        Assert.Equal("a b", Bar("a   b", 214))
    End Sub

    <Fact>
    Public Sub J50_RemoveEmptyLines()
        ' The leading break and the run of empty lines both go.
        Assert.Equal("a" & vbLf & "b", Bar(vbLf & "a" & vbLf & vbLf & vbLf & "b", 234))
    End Sub

    <Fact>
    Public Sub J51_RemoveLineBreaks()
        Assert.Equal("ab", Bar("a" & vbLf & "b", 261))
    End Sub

    <Fact>
    Public Sub J52_RemoveDuplicateLines()
        Using e As New Part002Editor()
            e.S.SetSetting("Settings", "Editor_Prof", "1")
            Dim f = e.Datei_("d.txt", "c" & vbLf & "d" & vbLf & "c")
            e.Open(f)
            ' The first "c" is removed and the last kept, so "c d c" becomes "d c".
            e.Click(60, 373)
            Assert.True(e.Dialog("^Duplikate entfernen$"))
            e.Keys("Return")
            Assert.Equal("d" & vbLf & "c", e.SaveAndRead(f).TrimEnd(CChar(vbLf)))
        End Using
    End Sub

    <Fact>
    Public Sub J53_ReplaceLineBreaksWithText()
        Assert.Equal("a, b", Bar("a" & vbLf & "b", 281, ", "))
        ' A CRLF break must count as one break, giving "a, b, c", not an extra separator per
        ' break.
        Assert.Equal("a, b, c", Bar("a" & vbCrLf & "b" & vbCrLf & "c", 281, ", "))
    End Sub

    <Fact>
    Public Sub J54_TextAtStartOfEveryLine()
        Assert.Equal("> a" & vbLf & "> b", Bar("a" & vbLf & "b", 308, "> "))
        ' With CRLF input every line still gets exactly one prefix.
        Assert.Equal("> a" & vbLf & "> b" & vbLf & "> c", Bar("a" & vbCrLf & "b" & vbCrLf & "c", 308, "> "))
    End Sub

    <Fact>
    Public Sub J55_TextAtEndOfEveryLine()
        Assert.Equal("a;" & vbLf & "b;", Bar("a" & vbLf & "b", 328, ";"))
        ' With CRLF input the ";" goes after each line's text, not after a stray carriage return.
        Assert.Equal("a;" & vbLf & "b;" & vbLf & "c;", Bar("a" & vbCrLf & "b" & vbCrLf & "c", 328, ";"))
    End Sub
End Class
