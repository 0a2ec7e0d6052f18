' Builds a formatted rich-text preview of a word-processing document without an office suite, then
' writes it as RTF to ~preview.tmp in a per-user folder. When started with /xmldoc_preview, it
' unzips the archive whose path is in the registry and reads word\document.xml or content.xml as
' one string. Three stages follow. String replacements turn the properties to keep (bold, italic,
' underline, strike, size, color, font, alignment, pictures, run and paragraph bounds, heading
' styles) into 13-character "###???" markers and [break]/[headingnext] labels. A scan then drops
' everything inside angle brackets. Finally a walk over the RichTextBox text reads the markers in
' order, applies fonts, colors, alignment and pasted images to the runs, and deletes the markers.
' In mode "1" each stage stops after a time budget or length limit and an end note is added. The
' extracted folder, clipboard and registry values are cleaned up both after a finished preview and
' when no document part is found.
Option Explicit On

Imports System.IO.Compression
Imports System.IO

''' <summary>
''' Load ends the process with End, so the form does not stay open after the preview is written;
''' RichTextBox1 is the working surface, and wordPics and oldClipboard hold images.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' All the work runs here. Because of On Error Resume Next, any failing statement is skipped
    ''' and the next one runs, so missing files, unreadable images or invalid color values do not
    ''' stop the preview.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Dokumentenansicht für XML-Docs ohne Office

        '################################################

        On Error Resume Next

        Dim aufruf As String

        ' Command() returns the whole argument string, so lowercasing makes the switch
        ' case-insensitive, but any extra argument makes the comparison fail.
        aufruf = LCase(Command())

        ' Any other argument closes the application before files, clipboard or registry are
        ' touched.
        If aufruf = "/xmldoc_preview" Then
            'Aufgerufene Funktion vorhanden, fortfahren
        Else
            Application.Exit()
            Exit Sub
        End If

        Dim i As Integer

        Dim iB As Integer
        Dim iI As Integer
        Dim iU As Integer
        Dim [iS] As Integer

        Dim sword As String

        ' tX serves three roles: closing-tag position in the offset removal, bracket state in the
        ' tag scan, and size counter in the final cleanup.
        Dim tX As Integer

        ' itx3 is the moving cursor (1-based) in every scan; stx3 collects the text found outside
        ' tags.
        Dim itx3 As Integer
        Dim stx3 As String

        ' iterC is 1 while the first-word scan is inside a tag; itx5 holds the latest search
        ' result.
        Dim iterC As Integer
        Dim itx5 As Integer

        ' sColor holds six hex digits taken after a C marker, without '#'; sFont holds a font name
        ' taken after an F marker.
        Dim sColor As String
        Dim sFont As String

        ' iFontSize is an explicit point size from an X marker, iLSizeDefault a heading size that
        ' stays set until a paragraph end, and iSizeNow the size actually applied.
        Dim iFontSize As Integer
        Dim iSizeNow As Integer
        Dim iLSizeDefault As Integer

        Dim sTags() As String
        Dim iTag As Integer

        'zwischenablage sichern
        Dim iOldClip As Integer = 0

        ' Pictures are inserted by pasting them through the clipboard. An image already on the
        ' clipboard is therefore kept in oldClipboard and put back at the end; other clipboard
        ' formats are not saved.
        If Clipboard.ContainsImage() Then
            iOldClip = 1
            oldClipboard.Image = Clipboard.GetImage()
        End If

        '########################################

        Dim iexistpic As Integer
        ' Index n of the next file image{n} tried under word\media; it grows by one per picture
        ' marker.
        Dim spicfile As Integer

        spicfile = 0

        'Bildbreite bei DOCX begrenzen
        Dim sPicW As String

        ' 1 after a raster image was loaded, 2 after a WMF file.
        Dim sformat As Integer

        Dim AppFolder As String

        ' Working folder under My Documents. Preview receives the unpacked archive, and
        ' ~preview.tmp receives the finished RTF.
        AppFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\" & "User\"

        ' Set to 1 only when an image file was loaded for the current picture marker.
        Dim iClip As Integer

        Dim scliptemp As String

        ' Path of the archive to preview, read from the registry. On exit the value is deleted, or
        ' set to "no" in the quick-view case with nothing to show.
        scliptemp = GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "")

        ' Defaults to 0. The value "1" turns on the time and length limits; later tests like sMode
        ' = 1 convert the string to a number.
        Dim sMode As String = GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview_mode", 0)

        ' existalignment is the position of the paragraph-end marker that bounds an alignment;
        ' iRunEnd is the next run end inside that range.
        Dim existalignment As Integer
        Dim iRunEnd As Integer

        ' Removes leftovers of an earlier run: folders with all their contents, and files after
        ' SetAttr clears read-only and hidden so DeleteFile accepts them. ExtractToDirectory
        ' throws when a target file already exists, so this clearing must come before extraction.
        sword = Dir(AppFolder & "Preview\", FileAttribute.Directory + FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden) ' gibt den ersten Dateinamen zurück

        While sword <> "" ' fortsetzen, bis kein weiterer Dateiname gefunden wird
            If My.Computer.FileSystem.DirectoryExists(AppFolder & "Preview\" & sword) = True Then
                My.Computer.FileSystem.DeleteDirectory(AppFolder & "Preview\" & sword, FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            If My.Computer.FileSystem.FileExists(AppFolder & "Preview\" & sword) = True Then
                SetAttr(AppFolder & "Preview\" & sword, vbNormal)
                My.Computer.FileSystem.DeleteFile(AppFolder & "Preview\" & sword)
            End If

            sword = Dir() ' den nächsten gefundenen Dateinamen ermitteln
        End While

        'egal ob etwas gelöscht wurde
        'löschen von temporär entpacktem Inhalt

        SetAttr(AppFolder & "~preview.tmp", vbNormal)

        ' Drops the previous result so an earlier preview is not left in place; if the file is
        ' absent, the error is ignored.
        My.Computer.FileSystem.DeleteFile(AppFolder & "~preview.tmp")

        ' DOCX and OpenDocument files are ZIP archives, so their XML parts appear as ordinary
        ' files under Preview.
        ZipFile.ExtractToDirectory(scliptemp, AppFolder & "Preview")

        Dim sFileDirect As String

        'Format feststellen, weitere Formatparameter hinzufügen

        sFileDirect = "Preview\word\document.xml"

        ' The DOCX main part is tried first, then OpenDocument content.xml. If neither exists,
        ' nothing is rendered and control jumps to the cleanup.
        If My.Computer.FileSystem.FileExists(AppFolder & sFileDirect) = True Then
        Else

            sFileDirect = "Preview\content.xml"

            If My.Computer.FileSystem.FileExists(AppFolder & sFileDirect) = True Then
            Else
                ' The quick view (mode 1) waits for "no" when there is nothing to show.
                If sMode = "1" Then scliptemp = "no"
                ' In the other modes scliptemp keeps the path, so the registry value is deleted at
                ' the end instead of set to "no".
                GoTo Skip2
            End If
        End If

        Dim ssave As String

        Dim rightmargin As Integer

        ' Ten leading spaces keep every real tag or marker past position 10. Later loops treat an
        ' InStr result above 1 as a hit, look back 14 characters before a marker, and finally cut
        ' exactly ten characters from the start.
        ssave = Space(10)

        FileOpen(1, AppFolder & sFileDirect, OpenMode.Input)  ' Nummer des Kanals  ' Datei zum Lesen öffnen.

        If EOF(1) Then

        Else
            Do While Not EOF(1)
                ' LineInput drops line endings, so the XML becomes one string, and text split
                ' across source lines is joined without a space.
                ssave = ssave & LineInput(1)
            Loop
        End If

        FileClose(1)

        ' Maximum picture width in pixels: 970 unless the registry holds another value.
        sPicW = GetSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", 970)

        While 1

            rightmargin = 0

            ' Position offsets are numbers between tags, and the tag scan would keep them as
            ' visible text, so each whole offset element is cut out first.
            rightmargin = InStr(ssave, "<wp:posOffset>", CompareMethod.Text)

            If rightmargin > 0 Then

                tX = 0
                tX = InStr(rightmargin, ssave, "</wp:posOffset>", CompareMethod.Text)

                ' Left(ssave, tX + 14) ends on the last character of the 15-character closing tag,
                ' and Right takes tX + 15 - rightmargin characters, spanning opening to closing
                ' tag. For example, with the opening tag at 5 and the closing tag at 30, it takes
                ' the 40 characters 5 to 44. Replace removes every identical copy at once, and the
                ' loop repeats until none is left.
                ssave = ssave.Replace(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ssave, tX + 14), tX + 15 - rightmargin), "")

            Else
                Exit While
            End If

        End While


        'text anfangen mit besonderen Zeichen ersetzen
        iterC = 0
        sword = ""

        ' Collects the first three non-space characters that lie outside angle brackets; the
        ' padding and all text in declarations and tags are skipped. For "<w:t>Hello</w:t>" this
        ' yields "Hel". sword is compared with the start of the finished text at the end.
        For itx5 = 1 To Len(ssave)
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ssave, itx5), 1) = "<" Then
                iterC = 1
            End If
            If iterC = 0 Then
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ssave, itx5), 1) = " " Then
                Else
                    sword = sword & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ssave, itx5), 1)

                    If Len(sword) = 3 Then
                        Exit For
                    End If
                End If
            End If

            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ssave, itx5), 1) = ">" Then
                iterC = 0
            End If
        Next


        'Werte aufspüren, die erhalten bleiben sollen

        ssave = ssave.Replace("<pic:cNvPr", "###???P???°°°<pic:cNvPr")
        ssave = ssave.Replace("<v:imagedata ", "###???P???°°°<v:imagedata ")
        ssave = ssave.Replace("<w:b />", "###???B???°°°<w:b />")
        ssave = ssave.Replace("<w:i />", "###???I???°°°<w:i />")
        ssave = ssave.Replace("<w:u />", "###???U???°°°<w:u />")
        ssave = ssave.Replace("<w:strike />", "###???S???°°°<w:strike />")

        ' The three spellings of each property (" />", "/>", and with attributes) cover the
        ' spacing variants in the XML.
        ssave = ssave.Replace("<w:b/>", "###???B???°°°<w:b/>")
        ssave = ssave.Replace("<w:i/>", "###???I???°°°<w:i/>")
        ssave = ssave.Replace("<w:u/>", "###???U???°°°<w:u/>")
        ssave = ssave.Replace("<w:strike/>", "###???S???°°°<w:strike/>")

        ssave = ssave.Replace("<w:b ", "###???B???°°°<w:b ")
        ssave = ssave.Replace("<w:i ", "###???I???°°°<w:i ")
        ssave = ssave.Replace("<w:u ", "###???U???°°°<w:u ")
        ssave = ssave.Replace("<w:strike ", "###???S???°°°<w:strike ")

        ' D goes after <w:t>, or in front of a <w:t> that has attributes; either way it ends up
        ' directly ahead of the run text once tags are dropped. E follows each run end.
        ssave = ssave.Replace("<w:t>", "<w:t>###???D???°°°")
        ssave = ssave.Replace("<w:t ", "###???D???°°°<w:t ")
        ssave = ssave.Replace("</w:t>", "</w:t>###???E???°°°")


        ' Line breaks and paragraph starts become [break], turned into CRLF later. For "<w:p " and
        ' "<w:pPr" a "<" is kept so the remaining attributes still form a tag and are stripped.
        ssave = ssave.Replace("<w:br/>", "[break]")
        ssave = ssave.Replace("<w:p>", "[break]")
        ssave = ssave.Replace("<w:p ", "[break]<")
        ssave = ssave.Replace("<w:pPr", "[break]<")

        ' Title, subtitle and heading level 1 to 4 style names in several spellings become
        ' [headingnext] plus a level. The D and C handlers read this label from the 14 characters
        ' before a marker and choose 18, 16 or 14 points.
        ssave = ssave.Replace("<w:pStyle w:val=""Subtitle""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""Title""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Titel""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Tittel""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Titre""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Titolo""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Titulo""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Ttulo""/>", "[headingnext]1")

        ssave = ssave.Replace("<w:pStyle w:val=""para1""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""para2""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""para3""/>", "[headingnext]3")
        ssave = ssave.Replace("<w:pStyle w:val=""para4""/>", "[headingnext]4")

        ssave = ssave.Replace("<w:pStyle w:val=""Heading1""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Heading2""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""Heading3""/>", "[headingnext]3")
        ssave = ssave.Replace("<w:pStyle w:val=""Heading4""/>", "[headingnext]4")

        ssave = ssave.Replace("<w:pStyle w:val=""berschrift1""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""berschrift2""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""berschrift3""/>", "[headingnext]3")
        ssave = ssave.Replace("<w:pStyle w:val=""berschrift4""/>", "[headingnext]4")


        ssave = ssave.Replace("<w:pStyle w:val=""Berschrift1""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Berschrift2""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""Berschrift3""/>", "[headingnext]3")
        ssave = ssave.Replace("<w:pStyle w:val=""Berschrift4""/>", "[headingnext]4")

        ssave = ssave.Replace("<w:pStyle w:val=""Titulo1""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Titulo2""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""Titulo3""/>", "[headingnext]3")
        ssave = ssave.Replace("<w:pStyle w:val=""Titulo4""/>", "[headingnext]4")

        ssave = ssave.Replace("<w:pStyle w:val=""Ttulo1""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Ttulo2""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""Ttulo3""/>", "[headingnext]3")
        ssave = ssave.Replace("<w:pStyle w:val=""Ttulo4""/>", "[headingnext]4")

        ssave = ssave.Replace("<w:pStyle w:val=""Titre1""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Titre2""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""Titre3""/>", "[headingnext]3")
        ssave = ssave.Replace("<w:pStyle w:val=""Titre4""/>", "[headingnext]4")

        ssave = ssave.Replace("<w:pStyle w:val=""Kop1""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Kop2""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""Kop3""/>", "[headingnext]3")
        ssave = ssave.Replace("<w:pStyle w:val=""Kop4""/>", "[headingnext]4")

        ssave = ssave.Replace("<w:pStyle w:val=""Titolo1""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Titolo2""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""Titolo3""/>", "[headingnext]3")
        ssave = ssave.Replace("<w:pStyle w:val=""Titolo4""/>", "[headingnext]4")

        ssave = ssave.Replace("<w:pStyle w:val=""Overskrift1""/>", "[headingnext]1")
        ssave = ssave.Replace("<w:pStyle w:val=""Overskrift2""/>", "[headingnext]2")
        ssave = ssave.Replace("<w:pStyle w:val=""Overskrift3""/>", "[headingnext]3")
        ssave = ssave.Replace("<w:pStyle w:val=""Overskrift4""/>", "[headingnext]4")

        ' Paragraph ends become L markers. They clear the heading size and bound the range an
        ' alignment is applied to.
        ssave = ssave.Replace("</w:p>", "###???L???°°°")
        ssave = ssave.Replace("</w:p >", "###???L???°°°")

        ' OpenDocument paragraphs also start with a break; the space before each span keeps text
        ' from adjacent spans apart once tags are gone.
        ssave = ssave.Replace("<text:p", "[break]<")
        ssave = ssave.Replace("<text:span", " <text:span")


        ' Automatic colors are removed, so they produce no C marker. For other colors, and for
        ' fonts, everything up to the opening quote becomes the marker, so the value directly
        ' follows it.
        ssave = ssave.Replace("<w:color w:val=""auto"" />", "")
        ssave = ssave.Replace("<w:color w:val=""auto""/>", "")
        ssave = ssave.Replace("<w:color w:val=""", "###???C???°°°")
        ssave = ssave.Replace("<w:rFonts w:ascii=""", "###???F???°°°")

        ' Center and right alignment each become a marker; other justifications leave no marker.
        ssave = ssave.Replace("<w:jc w:val=""center""/>", "###???N???°°°")
        ssave = ssave.Replace("<w:jc w:val=""right""/>", "###???R???°°°")
        ssave = ssave.Replace("<w:jc w:val=""center"" />", "###???N???°°°")
        ssave = ssave.Replace("<w:jc w:val=""right"" />", "###???R???°°°")
        ' An OpenDocument space element becomes a literal space.
        ssave = ssave.Replace("<text:s/>", " ")

        'crashblocker
        ssave = ssave.Replace("â€ž", Chr(132))
        ssave = ssave.Replace("â€œ", Chr(147))

        ' w:sz holds half-points. Value i becomes the single character Chr(40 + Fix(i / 2)), so
        ' w:sz 24 gives Chr(52), and the X handler later computes 52 - 40 = 12 points. The quote
        ' after the number keeps "2" from matching "24". Values 1 to 220 are covered, and the
        ' marker still totals 13 characters.
        For i = 1 To 220
            ssave = ssave.Replace("<w:sz w:val=""" & i.ToString & """", "###???X" & Chr(40 + Fix(i / 2)) & "??°°°" & "<w:sz w:val=""" & i.ToString & """")
        Next i

        'timer

        Dim StartTime As Double = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

        i = 1

        tX = 0
        itx3 = 1

        iexistpic = 0

        stx3 = Space(10)

        ' Two-state scan: with tX = 1 it finds the '>' closing the current tag; with tX = 0 it
        ' finds the next '<' and appends the text between the two. The first '<' is only located
        ' (i = 1), so nothing before it is kept, and text after the last '>' is not appended
        ' either.
        While 1
            If tX = 1 Then
                itx5 = InStr(itx3 + 1, ssave, ">", CompareMethod.Binary)
                If itx5 > 1 Then
                    itx3 = itx5
                    tX = 0
                Else
                    ' Running out of tags after the 800 ms budget still marks the preview as cut
                    ' short.
                    If ((sMode = 1) And (StartTime + 800 < DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)) Then
                        iexistpic = 1
                    End If
                    Exit While
                End If
            Else
                ' In mode 1, more than 40000 collected characters or more than 800 ms stop the
                ' scan. iexistpic = 1 marks the text as truncated, which later adds the end note.
                If sMode = 1 Then
                    If Len(stx3) > 40000 Then
                        iexistpic = 1
                        Exit While
                    End If
                    If (StartTime + 800 < DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds) Then
                        iexistpic = 1
                        Exit While
                    End If
                End If

                itx5 = InStr(itx3 + 1, ssave, "<", CompareMethod.Binary)

                If i = 1 Then
                    If itx5 > 1 Then
                        itx3 = itx5
                        i = 0
                        tX = 1
                    Else
                        Exit While
                    End If
                Else
                    If itx5 > 1 Then
                        ' Right(Left(ssave, itx5 - 1), itx5 - itx3 - 1) is the text strictly
                        ' between '>' at itx3 and '<' at itx5. For example, '>' at 10 and '<' at
                        ' 13 gives positions 11 and 12.
                        stx3 = stx3 & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ssave, itx5 - 1), itx5 - itx3 - 1)
                        itx3 = itx5
                        tX = 1
                    Else
                        Exit While
                    End If
                End If
            End If
        End While


        ' A break right after the ten padding spaces (10 + 7 = 17 characters) is dropped so the
        ' preview does not begin with an empty line.
        Select Case Microsoft.VisualBasic.Left(stx3, 17)
            Case Space(10) & "[break]"
                stx3 = Space(10) & Microsoft.VisualBasic.Right(stx3, Len(stx3) - 17)
        End Select

        'Sonderzeichen ersetzen
        stx3 = stx3.Replace("â€" & Chr(147), "–")

        ' Each multi-character sequence is mapped to the single character on the right. The same
        ' table is applied to stx3 and to sword so the final comparison of the two matches.
        stx3 = stx3.Replace("Ã„", "Ä")
        stx3 = stx3.Replace("Ã–", "Ö")
        stx3 = stx3.Replace("Ãœ", "Ü")
        stx3 = stx3.Replace("Ã¤", "ä")
        stx3 = stx3.Replace("Ã¶", "ö")
        stx3 = stx3.Replace("Ã¼", "ü")
        stx3 = stx3.Replace("ÃŸ", "ß")
        stx3 = stx3.Replace("Ã£", "ã")
        stx3 = stx3.Replace("Ã¢", "â")
        stx3 = stx3.Replace("Ã¡", "á")
        stx3 = stx3.Replace("Ãª", "ê")
        stx3 = stx3.Replace("Ãª", "ê")

        stx3 = stx3.Replace("Ã©", "é")
        stx3 = stx3.Replace("Ã¨", "è")
        stx3 = stx3.Replace("Ã«", "ë")
        stx3 = stx3.Replace("Ã¯", "ï")
        stx3 = stx3.Replace("Ã¬", "ì")
        stx3 = stx3.Replace("Ã" & ChrW(173), "í")
        stx3 = stx3.Replace("Ã®", "î")
        stx3 = stx3.Replace("Ãµ", "õ")
        stx3 = stx3.Replace("Ã²", "ò")
        stx3 = stx3.Replace("Ã³", "ó")
        stx3 = stx3.Replace("Ã´", "ô")
        stx3 = stx3.Replace("Ã»", "û")
        stx3 = stx3.Replace("Ãº", "ú")
        stx3 = stx3.Replace("Ã¹", "ù")

        stx3 = stx3.Replace("Ãƒ", "Ã")
        stx3 = stx3.Replace("Ã‚", "Â")
        stx3 = stx3.Replace("Ã" & ChrW(129), "Á")
        stx3 = stx3.Replace("Ã€", "À")
        stx3 = stx3.Replace("ÃŠ", "Ê")
        stx3 = stx3.Replace("ÃŠ", "Ê")
        stx3 = stx3.Replace("Ã‰", "É")
        stx3 = stx3.Replace("Ãˆ", "È")
        stx3 = stx3.Replace("Ã‹", "Ë")
        stx3 = stx3.Replace("Ã" & ChrW(143), "Ï")
        stx3 = stx3.Replace("ÃŒ", "Ì")
        stx3 = stx3.Replace("Ã" & ChrW(141), "Í")
        stx3 = stx3.Replace("ÃŽ", "Î")
        stx3 = stx3.Replace("Ã•", "Õ")
        stx3 = stx3.Replace("Ã’", "Ò")
        stx3 = stx3.Replace("Ã›", "Û")
        stx3 = stx3.Replace("Ãš", "Ú")
        stx3 = stx3.Replace("Ã™", "Ù")

        stx3 = stx3.Replace("â€™s", "’s")
        stx3 = stx3.Replace("â€™", "´")
        stx3 = stx3.Replace("â€¦", "…")
        stx3 = stx3.Replace("Â´", "´")
        stx3 = stx3.Replace("â€š", "‚")
        stx3 = stx3.Replace("Â·", "·")
        stx3 = stx3.Replace("Â§", "§")
        stx3 = stx3.Replace("Â²", "²")
        stx3 = stx3.Replace("Â³", "³")
        stx3 = stx3.Replace("â‚¬", "€")

        sword = sword.Replace("â€" & Chr(147), "–")

        ' Same mapping for sword, so it compares equal with the converted text start.
        sword = sword.Replace("Ã„", "Ä")
        sword = sword.Replace("Ã–", "Ö")
        sword = sword.Replace("Ãœ", "Ü")
        sword = sword.Replace("Ã¤", "ä")
        sword = sword.Replace("Ã¶", "ö")
        sword = sword.Replace("Ã¼", "ü")
        sword = sword.Replace("ÃŸ", "ß")
        sword = sword.Replace("Ã£", "ã")
        sword = sword.Replace("Ã¢", "â")
        sword = sword.Replace("Ã¡", "á")
        sword = sword.Replace("Ãª", "ê")
        sword = sword.Replace("Ãª", "ê")

        sword = sword.Replace("Ã©", "é")
        sword = sword.Replace("Ã¨", "è")
        sword = sword.Replace("Ã«", "ë")
        sword = sword.Replace("Ã¯", "ï")
        sword = sword.Replace("Ã¬", "ì")
        sword = sword.Replace("Ã" & ChrW(173), "í")
        sword = sword.Replace("Ã®", "î")
        sword = sword.Replace("Ãµ", "õ")
        sword = sword.Replace("Ã²", "ò")
        sword = sword.Replace("Ã³", "ó")
        sword = sword.Replace("Ã´", "ô")
        sword = sword.Replace("Ã»", "û")
        sword = sword.Replace("Ãº", "ú")
        sword = sword.Replace("Ã¹", "ù")

        sword = sword.Replace("Ãƒ", "Ã")
        sword = sword.Replace("Ã‚", "Â")
        sword = sword.Replace("Ã" & ChrW(129), "Á")
        sword = sword.Replace("Ã€", "À")
        sword = sword.Replace("ÃŠ", "Ê")
        sword = sword.Replace("ÃŠ", "Ê")
        sword = sword.Replace("Ã‰", "É")
        sword = sword.Replace("Ãˆ", "È")
        sword = sword.Replace("Ã‹", "Ë")
        sword = sword.Replace("Ã" & ChrW(143), "Ï")
        sword = sword.Replace("ÃŒ", "Ì")
        sword = sword.Replace("Ã" & ChrW(141), "Í")
        sword = sword.Replace("ÃŽ", "Î")
        sword = sword.Replace("Ã•", "Õ")
        sword = sword.Replace("Ã’", "Ò")
        sword = sword.Replace("Ã›", "Û")
        sword = sword.Replace("Ãš", "Ú")
        sword = sword.Replace("Ã™", "Ù")

        sword = sword.Replace("â€™s", "’s")
        sword = sword.Replace("â€™", "´")
        sword = sword.Replace("â€¦", "…")
        sword = sword.Replace("Â´", "´")
        sword = sword.Replace("â€š", "‚")
        sword = sword.Replace("Â·", "·")
        sword = sword.Replace("Â§", "§")
        sword = sword.Replace("Â²", "²")
        sword = sword.Replace("Â³", "³")

        ' Only &amp; is unescaped here; other entities stay as written.
        stx3 = stx3.Replace("&amp;", "&")

        ' RichTextBox keeps each line break as a single line feed in Text, so later positions
        ' count one character per break, and a leading empty line appears as Chr(10).
        stx3 = stx3.Replace("[break]", vbCrLf)
        stx3 = Replace(stx3, "HYPERLINK """, "Link: """)

        ' From here on, all positions refer to RichTextBox1.Text, and formatting is applied by
        ' selecting ranges in the control.
        RichTextBox1.Text = stx3

        iB = 0
        [iS] = 0
        iU = 0
        iI = 0
        sFont = ""
        iFontSize = 0
        iSizeNow = 0
        sColor = ""
        spicfile = 0
        sformat = 0
        itx3 = 1

        'timer

        StartTime = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

        ' Each pass finds the next marker after itx3, reads its 13 characters, and either updates
        ' state or formats text; itx3 then moves to the handled marker. Searching from itx3 + 5
        ' starts inside that marker's "???" and so skips past it.
        While 1

            itx5 = 1
            itx5 = InStr(itx3 + 5, RichTextBox1.Text, "###???", CompareMethod.Binary)

            If itx5 > Len(RichTextBox1.Text) Then
                itx3 = 1
                StartTime = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                GoTo scan2
            Else

                ' In mode 1, after 1300 ms everything from this marker to the end is deleted and
                ' the text is marked truncated. Control jumps straight to the marker removal,
                ' keeping pictures already pasted.
                If ((sMode = 1) And (StartTime + 1300 < DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)) Then

                    RichTextBox1.SelectionStart = itx5 - 1
                    RichTextBox1.SelectionLength = Len(RichTextBox1.Text) - itx5 + 1
                    RichTextBox1.SelectedText = ""
                    iexistpic = 1
                    itx3 = 1

                    StartTime = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

                    GoTo scan2 'bilder werden sonst entfernt

                End If

                'aussteigen, wenn Timer abgelaufen ist

            End If

            itx5 = 1
            itx5 = InStr(itx3 + 5, RichTextBox1.Text, "###???", CompareMethod.Binary)

            RichTextBox1.SelectionLength = 0
            ' InStr positions are 1-based and SelectionStart is 0-based, hence itx5 - 1.
            RichTextBox1.SelectionStart = itx5 - 1
            RichTextBox1.SelectionLength = 5

            ' If the five characters read back begin one position late, the selection start moves
            ' back by one.
            If RichTextBox1.SelectedText = "##???" Then
                RichTextBox1.SelectionStart = itx5 - 2
            End If

            ' Thirteen characters cover a whole marker, so the comparisons below match exact
            ' marker texts.
            RichTextBox1.SelectionLength = 13

            ' A run end drops all pending formatting so it does not carry past the run; only the
            ' heading size survives.
            If itx5 > 1 And RichTextBox1.SelectedText = "###???E???°°°" Then
                'reset fontstate
                iB = 0
                [iS] = 0
                iU = 0
                iI = 0
                iFontSize = 0
                sFont = ""
                sColor = ""

                itx3 = itx5
            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???D???°°°" Then
                ' The run text lies between this marker and the next E marker: SelectionStart + 13
                ' skips the marker, and the length stops one character before E. A heading label
                ' matches either directly before the marker or followed by one '#'.
                itx3 = itx5

                'Daten holen
                'Size holen
                itx5 = InStr(itx5, RichTextBox1.Text, "###???E???°°°", CompareMethod.Binary)

                RichTextBox1.SelectionStart = RichTextBox1.SelectionStart + 13
                RichTextBox1.SelectionLength = itx5 - RichTextBox1.SelectionStart - 1

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "[headingnext]1" Then
                    iLSizeDefault = 18
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "headingnext]1#" Then
                    iLSizeDefault = 18
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "[headingnext]2" Then
                    iLSizeDefault = 16
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "headingnext]2#" Then
                    iLSizeDefault = 16
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "[headingnext]3" Then
                    iLSizeDefault = 14
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "headingnext]3#" Then
                    iLSizeDefault = 14
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "[headingnext]4" Then
                    iLSizeDefault = 14
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "headingnext]4#" Then
                    iLSizeDefault = 14
                End If


                ' Without an F marker the run keeps its current font name. The size is the X value
                ' if set, else the heading size, else the current size. For example, a level-1
                ' heading run gets 18, but with w:sz 28 it gets 14.
                If sFont = "" Then
                    sFont = RichTextBox1.SelectionFont.Name
                End If

                iSizeNow = RichTextBox1.SelectionFont.Size

                If iFontSize > 0 Then
                    iSizeNow = iFontSize
                ElseIf iLSizeDefault > 0 Then
                    iSizeNow = iLSizeDefault
                End If

                'change font size
                Dim ChangeFont As Font

                ChangeFont = New Font(sFont, iSizeNow)

                RichTextBox1.SelectionFont = ChangeFont

                iFontSize = 0

                '##########################################

                If sColor = "" Then
                    'kein Farbeneintrag vorhanden
                Else
                    ' FromHtml expects "#RRGGBB", and the stored value has no '#'.
                    RichTextBox1.SelectionColor = ColorTranslator.FromHtml("#" & sColor)
                End If

                sColor = ""

                ' The style is rebuilt from Regular. Each of the 15 non-zero flag combinations has
                ' its own branch, mapping iB to Bold, [iS] to Italic, iU to Underline and iI to
                ' Strikeout; with all flags zero it stays Regular.
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)

                If iB = 1 And [iS] = 0 And iU = 0 And iI = 0 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold)
                ElseIf iB = 1 And [iS] = 1 And iU = 0 And iI = 0 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic)
                ElseIf iB = 1 And [iS] = 1 And iU = 1 And iI = 0 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
                ElseIf iB = 1 And [iS] = 1 And iU = 1 And iI = 1 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout)
                ElseIf iB = 0 And [iS] = 0 And iU = 0 And iI = 1 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Strikeout)
                ElseIf iB = 0 And [iS] = 0 And iU = 1 And iI = 1 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Underline Or FontStyle.Strikeout)
                ElseIf iB = 0 And [iS] = 1 And iU = 1 And iI = 1 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout)
                ElseIf iB = 0 And [iS] = 1 And iU = 0 And iI = 0 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic)
                ElseIf iB = 0 And [iS] = 1 And iU = 1 And iI = 0 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic Or FontStyle.Underline)
                ElseIf iB = 0 And [iS] = 1 And iU = 0 And iI = 1 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Italic Or FontStyle.Strikeout)
                ElseIf iB = 1 And [iS] = 1 And iU = 0 And iI = 1 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout)
                ElseIf iB = 1 And [iS] = 0 And iU = 1 And iI = 0 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Underline)
                ElseIf iB = 1 And [iS] = 0 And iU = 1 And iI = 1 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout)
                ElseIf iB = 1 And [iS] = 0 And iU = 0 And iI = 1 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Bold Or FontStyle.Strikeout)
                ElseIf iB = 0 And [iS] = 0 And iU = 1 And iI = 0 Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Underline)
                End If

                ' The flags apply to one run only; iLSizeDefault stays until a paragraph end.
                iB = 0
                [iS] = 0
                iU = 0
                iI = 0
                iFontSize = 0
                sFont = ""
                sColor = ""

            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???B???°°°" Then
                ' These flags only take effect at the next D marker.
                itx3 = itx5
                iB = 1
            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???I???°°°" Then
                itx3 = itx5
                [iS] = 1
            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???S???°°°" Then
                itx3 = itx5
                iI = 1
                'Strike
            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???U???°°°" Then
                itx3 = itx5
                iU = 1

            ElseIf itx5 > 1 And Microsoft.VisualBasic.Left(RichTextBox1.SelectedText, 7) = "###???X" Then
                ' The eighth character minus 40 gives points, e.g. Chr(52) gives 12. itx3 is set
                ' afterwards, so the next search still starts past this marker.
                iFontSize = Asc(Microsoft.VisualBasic.Right((Microsoft.VisualBasic.Left(RichTextBox1.SelectedText, 8)), 1)) - 40
                itx3 = itx5
                'size

            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???C???°°°" Then
                ' The heading lookback is repeated for color markers, so a label directly ahead of
                ' one still sets the heading size.
                itx3 = itx5

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "[headingnext]1" Then
                    iLSizeDefault = 18
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "headingnext]1#" Then
                    iLSizeDefault = 18
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "[headingnext]2" Then
                    iLSizeDefault = 16
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "headingnext]2#" Then
                    iLSizeDefault = 16
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "[headingnext]3" Then
                    iLSizeDefault = 14
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "headingnext]3#" Then
                    iLSizeDefault = 14
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "[headingnext]4" Then
                    iLSizeDefault = 14
                End If

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, itx3 - 1), 14) = "headingnext]4#" Then
                    iLSizeDefault = 14
                End If

                ' itx5 + 12 is the 0-based position of the first character after the 13-character
                ' marker; its six characters are the hex color.
                RichTextBox1.SelectionStart = itx5 + 12
                RichTextBox1.SelectionLength = 6

                sColor = RichTextBox1.SelectedText

                ' Deletes the rest of the color element, from the hex value through the first '/'
                ' plus one character. For FF0000"/> that is 9 characters: hex digits, quote, slash
                ' and '>'. The marker itself stays and is removed later.
                itx5 = InStr(itx3 + 2, RichTextBox1.Text, "/", CompareMethod.Binary)
                RichTextBox1.SelectionLength = itx5 - RichTextBox1.SelectionStart + 1

                RichTextBox1.SelectedText = ""

            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???F???°°°" Then
                itx3 = itx5
                RichTextBox1.SelectionStart = itx5 + 12
                RichTextBox1.SelectionLength = 6

                sColor = RichTextBox1.SelectedText

                ' The font name runs up to the next quote. For Arial" w:hAnsi="Arial"/> the
                ' selection is Arial, and the deletion below then removes everything through "/>".
                itx5 = InStr(itx3 + 2, RichTextBox1.Text, Chr(34), CompareMethod.Binary)
                RichTextBox1.SelectionLength = itx5 - RichTextBox1.SelectionStart - 1

                sFont = RichTextBox1.SelectedText

                itx5 = InStr(itx3 + 2, RichTextBox1.Text, "/", CompareMethod.Binary)

                RichTextBox1.SelectionLength = itx5 - RichTextBox1.SelectionStart + 1

                RichTextBox1.SelectedText = ""

            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???P???°°°" Then
                'Bilder
                itx3 = itx5

                ' The caret is collapsed at the marker, so the pasted picture lands in front of
                ' it.
                RichTextBox1.SelectionStart = itx5 - 1
                RichTextBox1.SelectionLength = 0

                While 1

                    iClip = 0

                    ' Each extension is tried for the same index. When several files exist, the
                    ' last match loaded wins: sformat 1 for raster files, 2 for WMF.
                    If System.IO.File.Exists(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".bmp") = True Then
                        wordPics.Image = System.Drawing.Image.FromFile(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".bmp")
                        sformat = 1 'Format
                        iClip = 1

                    End If
                    If System.IO.File.Exists(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".dib") = True Then
                        wordPics.Image = System.Drawing.Image.FromFile(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".dib")
                        sformat = 1 'Format
                        iClip = 1
                    End If

                    If System.IO.File.Exists(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".jpg") = True Then
                        wordPics.Image = System.Drawing.Image.FromFile(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".jpg")
                        sformat = 1 'Format
                        iClip = 1
                    End If
                    If System.IO.File.Exists(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".jpe") = True Then
                        wordPics.Image = System.Drawing.Image.FromFile(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".jpe")
                        sformat = 1 'Format
                        iClip = 1
                    End If
                    If System.IO.File.Exists(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".jpeg") = True Then
                        wordPics.Image = System.Drawing.Image.FromFile(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".jpeg")
                        sformat = 1 'Format
                        iClip = 1
                    End If
                    If System.IO.File.Exists(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".png") = True Then
                        wordPics.Image = System.Drawing.Image.FromFile(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".png")
                        sformat = 1 'Format
                        iClip = 1
                    End If

                    If System.IO.File.Exists(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".tif") = True Then
                        wordPics.Image = System.Drawing.Image.FromFile(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".tif")
                        sformat = 1 'Format
                        iClip = 1
                    End If

                    If System.IO.File.Exists(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".tiff") = True Then
                        wordPics.Image = System.Drawing.Image.FromFile(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".tiff")
                        sformat = 1 'Format
                        iClip = 1
                    End If

                    If System.IO.File.Exists(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".wmf") = True Then
                        wordPics.Image = System.Drawing.Image.FromFile(AppFolder & "Preview\word\media\image" & spicfile.ToString & ".wmf")
                        sformat = 2 'Format
                        iClip = 1
                    End If

                    ' Repeats only while spicfile and sformat are both 0. The first picture
                    ' therefore tries index 0 and then 1; later pictures try their current index
                    ' once.
                    If Not (spicfile = 0 And sformat = 0) Then
                        Exit While 'Bild wurde gefunden und wird eingefügt
                    End If

                    'Bilder ernsthaft nur JPG oder BMP,keine GIF (enormer Rechenaufwand zu wenig App-Arbeit)

                    spicfile = spicfile + 1

                End While

                ' Wider pictures are scaled to the limit with the aspect ratio kept; for example,
                ' 1940 x 1000 with limit 970 becomes 970 x 500. WMF files are turned into a bitmap
                ' before going to the clipboard.
                If wordPics.Image.Width > sPicW Then
                    wordPics.Image = New Bitmap(wordPics.Image, sPicW, sPicW / (wordPics.Image.Width / wordPics.Image.Height))
                ElseIf sformat = 2 Then
                    wordPics.Image = New Bitmap(wordPics.Image)
                End If

                ' A picture is pasted only if a file was loaded for this marker; spicfile advances
                ' either way.
                If iClip = 1 Then
                    Clipboard.SetImage(wordPics.Image)
                    RichTextBox1.Paste()
                End If
                spicfile = spicfile + 1

            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???N???°°°" Then
                'alignment center
                itx3 = itx5
                ' Alignment applies to the paragraph holding the caret, so it is set at the marker
                ' first.
                RichTextBox1.SelectionStart = itx5 - 1
                RichTextBox1.SelectionLength = 0
                RichTextBox1.SelectionAlignment = HorizontalAlignment.Center

                existalignment = 0

                existalignment = InStr(itx3, RichTextBox1.Text, "###???L???°°°", CompareMethod.Binary)

                If existalignment > 0 Then

                    iLSizeDefault = 0 '-> end found

                    ' Moves through the range up to the paragraph's L marker three characters at a
                    ' time, jumping to just before a run end found inside it, and sets the same
                    ' alignment at each caret. This way following lines of the paragraph also get
                    ' it. Finding L also clears the heading size.
                    For itx5 = itx3 + 1 To existalignment - 2 Step 3
                        iRunEnd = 0
                        iRunEnd = InStr(itx5 + 1, RichTextBox1.Text, "###???E???°°°", CompareMethod.Binary)

                        If iRunEnd > 0 And iRunEnd < existalignment - 1 Then
                            itx5 = iRunEnd - 2
                        End If

                        RichTextBox1.SelectionStart = itx5
                        RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
                    Next

                End If

            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???R???°°°" Then
                'alignment right
                itx3 = itx5

                ' Same procedure as for center, with right alignment.
                RichTextBox1.SelectionStart = itx5 - 1
                RichTextBox1.SelectionLength = 0
                RichTextBox1.SelectionAlignment = HorizontalAlignment.Right

                existalignment = 0
                existalignment = InStr(itx3, RichTextBox1.Text, "###???L???°°°", CompareMethod.Binary)

                If existalignment > 0 Then

                    iLSizeDefault = 0 '-> end found

                    For itx5 = itx3 + 1 To existalignment - 2 Step 3
                        iRunEnd = 0
                        iRunEnd = InStr(itx5 + 1, RichTextBox1.Text, "###???E???°°°", CompareMethod.Binary)

                        If iRunEnd > 0 And iRunEnd < existalignment - 1 Then
                            itx5 = iRunEnd - 2
                        End If

                        RichTextBox1.SelectionStart = itx5
                        RichTextBox1.SelectionAlignment = HorizontalAlignment.Right
                    Next

                End If


            ElseIf itx5 > 1 And RichTextBox1.SelectedText = "###???L???°°°" Then

                ' A paragraph end clears the heading size so it does not reach the next paragraph.
                iLSizeDefault = 0 '-> end found
                itx3 = itx5

            Else

                ' Any other text at the found position, or no marker at all, ends the formatting
                ' pass.
                Exit While

            End If

        End While


        itx3 = 1

        StartTime = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

        While 1

            'aussteigen, wenn Timer abgelaufen ist
            If ((sMode = 1) And (StartTime + 800 < DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)) Then

                ' In mode 1 the text past the current position is cut once 800 ms have passed.
                RichTextBox1.SelectionStart = itx5
                RichTextBox1.SelectionLength = Len(RichTextBox1.Text) - itx5

                RichTextBox1.SelectedText = ""

                Exit While

            End If

            'Tags entfernen für Sortierung nach Zeichen
            'Existenzbestimmung der Tags

            itx5 = 1

            ' Cuts each 14-character pair of size-marker heads. itx3 is set 5 before the cut, so
            ' the next search restarts exactly at the cut point.
            itx5 = InStr(itx3 + 5, RichTextBox1.Text, "###???X###???X", CompareMethod.Binary)

            If itx5 > Len(RichTextBox1.Text) Then
                Exit While
            Else

                If itx5 > 1 Then
                    itx3 = itx5 - 5
                    RichTextBox1.SelectionStart = itx5 - 1
                    RichTextBox1.SelectionLength = 14
                    RichTextBox1.SelectedText = ""
                Else
                    Exit While
                End If

            End If

        End While


        itx3 = 1

        StartTime = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

scan2:

        ' Deletes every 13-character segment that starts with "###???", size markers included,
        ' i.e. all markers the formatting pass left behind. StartTime is reset after each cut, so
        ' in mode 1 the 1300 ms limit applies to each search, not to the whole loop.
        While 1    'immer Suche vonvorn

            itx5 = 1
            itx5 = InStr(itx3 + 5, RichTextBox1.Text, "###???", CompareMethod.Binary)

            If itx5 > Len(RichTextBox1.Text) Then
                Exit While
            Else

                If ((sMode = 1) And (StartTime + 1300 < DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)) Then

                    RichTextBox1.SelectionStart = itx5
                    RichTextBox1.SelectionLength = Len(RichTextBox1.Text) - itx5
                    RichTextBox1.SelectedText = ""
                    Exit While
                End If

                If itx5 > 1 Then

                    itx3 = itx5 - 5

                    RichTextBox1.SelectionStart = itx5 - 1
                    RichTextBox1.SelectionLength = 13
                    RichTextBox1.SelectedText = ""
                    StartTime = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                Else
                    Exit While
                End If

            End If

        End While

        'Tags aus Text entfernen
        'egal ob später sortierung noch ansteht = keine Bilder

        RichTextBox1.SelectionStart = 0
        ' Removes the ten padding spaces added at the start.
        RichTextBox1.SelectionLength = 10
        RichTextBox1.SelectedText = ""

        RichTextBox1.SelectionLength = 0
        RichTextBox1.SelectionStart = Len(RichTextBox1.Text)

        ' The end note appears only for a truncated quick view. "EN" in the Boot language setting
        ' gives English; any other value gives German.
        If ((sMode = 1) And (iexistpic = 1)) Then

            If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                RichTextBox1.SelectedText = vbCrLf & "[Preview ends here]"
            Else
                RichTextBox1.SelectedText = vbCrLf & "[Vorschau endet hier]"
            End If

        End If

        ' A leading line feed is an empty first line and is removed.
        If Microsoft.VisualBasic.Left(RichTextBox1.Text, 1) = Chr(10) Then
            RichTextBox1.SelectionStart = 0
            RichTextBox1.SelectionLength = 1
            RichTextBox1.SelectedText = ""
        End If

        tX = 1

        ' Removes leftover size pieces of the form "??X", number, "??°°°" for numbers 1 to 220.
        ' Each piece is Len(number) + 8 characters long (10 for 12) and is removed until absent
        ' before the next number is tried.
        While 1
            itx5 = 0
            itx5 = InStr(RichTextBox1.Text, "??X" & tX.ToString & "??°°°")

            If itx5 > 0 Then
                RichTextBox1.SelectionStart = itx5 - 1
                RichTextBox1.SelectionLength = Len(tX.ToString) + 8
                RichTextBox1.SelectedText = ""
            Else
                tX = tX + 1
                If tX > 220 Then
                    Exit While
                End If
            End If

        End While

        'Restliche Tags löschen

        sTags = {"###???P???°°°", "###???B???°°°", "###???I???°°°", "###???P???°°°", "###???U???°°°",
                 "###???S???°°°", "###???D???°°°", "###???E???°°°", "###???C???°°°", "###???F???°°°",
                 "???P???°°°", "???B???°°°", "???I???°°°", "???P???°°°", "???U???°°°",
                 "???S???°°°", "???D???°°°", "???E???°°°", "???C???°°°", "???F???°°°",
                 "??P???°°°", "??B???°°°", "??I???°°°", "??P???°°°", "??U???°°°",
                 "??S???°°°", "??D???°°°", "??E???°°°", "??C???°°°", "??F???°°°",
                 "?P???°°°", "?B???°°°", "?I???°°°", "?P???°°°", "?U???°°°",
                 "?S???°°°", "?D???°°°", "?E???°°°", "?C???°°°", "?F???°°°",
                 "P???°°°", "B???°°°", "I???°°°", "P???°°°", "U???°°°",
                 "S???°°°", "D???°°°", "E???°°°", "C???°°°", "F???°°°",
                 "L???°°°", "R???°°°", "N???°°°", "???°°°", "??°°°", "?°°°", "°°°",
                 "[headingnext]1", "[headingnext]1#", "[headingnext]2", "[headingnext]2#",
                 "[headingnext]3", "[headingnext]3#", "[headingnext]4", "[headingnext]4#"}

        ' sTags lists 65 leftovers, from full marker texts down to a bare "°°°", plus the heading
        ' labels. Each is removed until absent, then the next, up to index 64. The longer pieces
        ' come first, so the short ones only catch remnants.
        iTag = 0

        While 1
            itx5 = 0
            itx5 = InStr(RichTextBox1.Text, sTags(iTag))

            If itx5 > 0 Then
                RichTextBox1.SelectionStart = itx5 - 1
                RichTextBox1.SelectionLength = Len(sTags(iTag))
                RichTextBox1.SelectedText = ""
            Else
                iTag = iTag + 1
                If iTag > 64 Then
                    Exit While
                End If
            End If

        End While

        ' If the text does not begin with the first three visible source characters, one leading
        ' character is dropped; for example, with sword "Hel" and text "xHello", the result is
        ' "Hello". With sword empty, a leading "C" is dropped instead.
        If Len(sword) > 0 Then

            RichTextBox1.SelectionStart = 0
            RichTextBox1.SelectionLength = Len(sword)
            If RichTextBox1.SelectedText = sword Then
            Else

                RichTextBox1.SelectionStart = 0
                RichTextBox1.SelectionLength = 1
                RichTextBox1.SelectedText = ""

            End If
        Else
            If Microsoft.VisualBasic.Left(RichTextBox1.Text, 1) = "C" Then

                RichTextBox1.SelectionStart = 0
                RichTextBox1.SelectionLength = 1
                RichTextBox1.SelectedText = ""

            End If
        End If


        ' The finished preview is written as RTF; it is deleted again at the start of the next
        ' run.
        RichTextBox1.SaveFile(AppFolder & "~preview.tmp", RichTextBoxStreamType.RichText)

' Reached both after saving and when the archive held no known document part.
Skip2:

        'löschen von temporär entpacktem Inhalt


        sword = Dir(AppFolder & "Preview\", FileAttribute.Directory + FileAttribute.System + FileAttribute.ReadOnly + FileAttribute.Hidden) ' gibt den ersten Dateinamen zurück

        ' Clears the unpacked archive the same way as at the start.
        While sword <> "" ' fortsetzen, bis kein weiterer Dateiname gefunden wird
            If My.Computer.FileSystem.DirectoryExists(AppFolder & "Preview\" & sword) = True Then
                My.Computer.FileSystem.DeleteDirectory(AppFolder & "Preview\" & sword, FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            If My.Computer.FileSystem.FileExists(AppFolder & "Preview\" & sword) = True Then
                SetAttr(AppFolder & "Preview\" & sword, vbNormal)
                My.Computer.FileSystem.DeleteFile(AppFolder & "Preview\" & sword)
            End If

            sword = Dir() ' den nächsten gefundenen Dateinamen ermitteln
        End While

        ' The folder itself can be removed only once empty; an error here is ignored.
        My.Computer.FileSystem.DeleteDirectory(AppFolder & "Preview\", FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)

        'zwischenablage wieder herstellen

        Clipboard.Clear()

        ' Clear drops the last pasted picture; only an image saved at the start is restored.
        If iOldClip = 1 Then
            Clipboard.SetImage(oldClipboard.Image)
        End If

        ' "no" is written back only for a quick view with nothing to show; otherwise the path is
        ' removed. The mode value is removed in every case reaching here.
        If scliptemp = "no" Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "no")
        Else
            DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview")
        End If
        DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview_mode")

        End
        Application.Exit()

    End Sub
End Class
