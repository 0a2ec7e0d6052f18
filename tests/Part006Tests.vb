''' <summary>
''' Runs the preview helper's XML-document conversion on small ZIP packages and checks the RTF it
''' writes and the settings it leaves behind. Convert builds the package, passes its path and mode
''' through two Temporary settings, runs OCPreviewExt.exe /xmldoc_preview, and reads ~preview.tmp
''' from the User folder, or returns Nothing if that file is missing. The tests check that text and
''' whether the request setting is removed or set to "no", which depends on the mode.
''' </summary>
Public Class Part006Tests

    Private Shared Function Convert(s As Scratch, name As String, part As String, xml As String, mode As String) As String
        Dim doc As String = Path.Combine(s.Home, name)
        ' The writer is listed last, so it is disposed first and flushes the entry before the
        ' archive is closed and written.
        Using z = ZipFile.Open(doc, ZipArchiveMode.Create), w As New StreamWriter(z.CreateEntry(part).Open())
            w.Write(xml)
        End Using
        s.SetSetting("Temporary", "xmldoc_preview", doc)
        s.SetSetting("Temporary", "xmldoc_preview_mode", mode)
        s.Run("OCPreviewExt.exe", "/xmldoc_preview")
        Dim rtf As String = Path.Combine(s.User, "~preview.tmp")
        Return If(File.Exists(rtf), File.ReadAllText(rtf), Nothing)
    End Function

    <Fact>
    Public Sub Docx_BecomesRtfWithItsFormattingAndTheRequestIsCleared()
        Using s As New Scratch()
            Dim rtf As String = Convert(s, "t.docx", "word/document.xml", "<w:document><w:body><w:p><w:r><w:rPr><w:b/></w:rPr><w:t>Fett Größe</w:t></w:r></w:p><w:p><w:r><w:t>Zweite</w:t></w:r></w:p></w:body></w:document>", "0")
            ' Bold becomes \b, and ö and ß are written as the RTF hex escapes \'f6 and \'df of
            ' their code points.
            Assert.Contains("\b Fett Gr\'f6\'dfe", rtf, StringComparison.OrdinalIgnoreCase)
            Assert.Contains("\par", rtf)
            Assert.Null(s.GetSetting("Temporary", "xmldoc_preview"))
            Assert.False(Directory.Exists(Path.Combine(s.User, "Preview")))
        End Using
    End Sub

    <Fact>
    Public Sub Odt_SpanGetsOneSpace()
        Using s As New Scratch()
            Dim rtf As String = Convert(s, "t.odt", "content.xml", "<office:text><text:p>Hallo<text:span>Welt</text:span></text:p></office:text>", "1")
            Assert.Contains("Hallo Welt", rtf)
        End Using
    End Sub

    <Fact>
    Public Sub NoDocumentPart_QuickViewGetsNo_FullModeGetsTheDelete()
        Using s As New Scratch()
            Assert.Null(Convert(s, "a.zip", "a.txt", "x", "1"))
            Assert.Equal("no", s.GetSetting("Temporary", "xmldoc_preview"))
            ' The second run in the same Scratch replaces the "no" left by the first, because mode
            ' 0 removes the setting.
            Assert.Null(Convert(s, "b.zip", "a.txt", "x", "0"))
            Assert.Null(s.GetSetting("Temporary", "xmldoc_preview"))
        End Using
    End Sub

End Class
