''' <summary>
''' Collects image addresses from a web page and hands the chosen ones to an import dialog, after
''' honouring the site's robots.txt and robots meta tags. Button3_Click does the fetch. It
''' normalises the URL, optionally follows one redirect, and stores the applicable Disallow paths in
''' Form41.listBlocked. It then calls checkForRobotsDisallow and readURL, which use Form41's
''' RichTextBox1 and listAll as scratch space for the page text and the unique image URLs.
''' thisDomain, set in Button3_Click, has to be in place before readURL resolves paths and filters
''' hosts. Button1_Click validates the destination folder, saves the settings and shows Form12
''' modally.
''' </summary>
Public Class Form2

    Dim thisDomain As String
    ''' <summary>
    ''' Ends in a backslash so temp file names such as "~website_r.tmp" can be appended directly.
    ''' </summary>
    Dim WorkDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    Dim abbruch
    Dim anzahlDateien
    ''' <summary>
    ''' Set to 1 by checkForRobotsDisallow when the address matches a blocked path; that method
    ''' never sets it back, so each caller resets it to 0 before checking.
    ''' </summary>
    Dim RobotsDisallow

    ''' <summary>
    ''' Resets the form for a new import. Texts switch to English when Form4.lang is "1", the last
    ''' destination folder and label prefix come back from the registry, earlier results are
    ''' cleared, and Button3 stays disabled until TextBox1 has text. With On Error Resume Next any
    ''' failing step is skipped silently.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next

        'Every sentence text-sensitive: Check language
        If Form4.lang.Text = "1" Then
            Me.Text = "Import Photos from Web Page"
            Button2.Text = "Cancel"
            Button3.Text = "Read in"

            Label1.Text = "Import from:"
            Label2.Text = "Import to:"
            Label3.Text = "The following photos were found:"
            Label4.Text = "Labelling:"

            LinkLabel1.Text = "select"
            ' Right-aligns the link with TextBox2's right edge; it runs after the text change so
            ' the link's current width is used.
            LinkLabel1.Left = TextBox2.Left + TextBox2.Width - LinkLabel1.Width

            LinkLabel2.Text = "Select all"
            LinkLabel3.Text = "Select nothing"
        Else
            'already in German
        End If

        ' The stored folder falls back to Form4.Location.Text when the setting is missing or the
        ' folder no longer exists, e.g. after it was deleted.
        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Pfad", Form4.Location.Text)
        If Not System.IO.Directory.Exists(TextBox2.Text) Then
            TextBox2.Text = Form4.Location.Text
        End If

        If Form4.lang.Text = "1" Then
            ' Only the default differs by language; both branches read the same key, so once a
            ' prefix has been saved it is used in either language.
            TextBox3.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", "Imported_")
        Else
            TextBox3.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", "Importiert_")
        End If

        ' Any stored font size of 9 or more gives 9 points, anything smaller gives 8; e.g. a
        ' stored 12 still yields 9.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            CheckedListBox1.Font = New Font(CheckedListBox1.Font.Name, 9)
        Else
            CheckedListBox1.Font = New Font(CheckedListBox1.Font.Name, 8)
        End If
        CheckedListBox1.Items.Clear()
        TextBox1.Text = ""
        ' Enter starts the read-in while the URL is being typed; Button3 is re-enabled by
        ' TextBox1_TextChanged once text is present.
        Me.AcceptButton = Button3
        Button3.Enabled = False

        ' When Form60.isOn is "1", the form takes Form60's back color and all three link labels
        ' get the same light link color in every link state.
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' Timer1_Tick disables the timer on its first tick, so this only moves focus into TextBox1
        ' once, after the form is up.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Read-in handler. It normalises and checks the URL, collects robots.txt rules, tests the page
    ''' against them, and fills CheckedListBox1 through readURL. The import controls are enabled
    ''' only when at least one image was found.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        ' Clears the scratch text, image list and disallow list on Form41, so rules or URLs from
        ' an earlier page cannot leak into this read.
        Form41.RichTextBox1.Text = ""
        Form41.listAll.Items.Clear()
        Form41.listBlocked.Items.Clear()

        If LCase(Strings.Left(TextBox1.Text, 6)) = "ftp://" Then
            If Form4.lang.Text = "1" Then
                MsgBox("FTP transmission is not allowed here.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("FTP-Übertragung hier nicht erlaubt.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If

        ' Each early exit below sets the cursor back to Arrow before leaving.
        Cursor = Cursors.WaitCursor

        If LCase(Strings.Left(TextBox1.Text, 7)) = "http://" Or LCase(Strings.Left(TextBox1.Text, 8)) = "https://" Then
        Else
            TextBox1.Text = "http://" & TextBox1.Text
        End If

        Dim robotsAdr As String
        Dim slashCount As Integer = 0
        For i = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "/" Then
                slashCount += 1
            End If
        Next
        If slashCount = 2 Then TextBox1.Text &= "/"

        ' Automatic redirects are off, so a 3xx answer comes back as is and the user can confirm
        ' the new target instead of it being followed silently.
        Dim request As Net.HttpWebRequest = Net.WebRequest.Create(TextBox1.Text)
        request.AllowAutoRedirect = False
        Dim response As Net.HttpWebResponse = request.GetResponse()
        ' VB converts the status enum to its number text, so any code whose text starts with "30"
        ' (300 to 309) counts as a redirect.
        If Strings.Left(response.StatusCode, 2) = "30" Then
            Dim redirect As String = ""
            ' Looks for the Location header case-insensitively; only absolute http or https
            ' targets are kept, and a relative Location is cleared so the original address stays
            ' in use.
            For i = 0 To response.Headers.Keys.Count - 1
                If LCase(response.Headers.Keys(i).ToString()) = "location" Then
                    redirect = response.Headers(i).ToString
                    If LCase(Strings.Left(redirect, 7)) = "http://" Or LCase(Strings.Left(redirect, 8)) = "https://" Then
                    Else
                        redirect = ""
                    End If
                End If
            Next
            ' Only this one hop is examined. If the user agrees, the target replaces TextBox1's
            ' text and all later steps work on it.
            If Len(redirect) > 0 Then
                Cursor = Cursors.Arrow
                Dim ret
                If Form4.lang.Text = "1" Then
                    ret = MsgBox("The specified URL """ + TextBox1.Text + """ is redirected to """ & redirect & """." & vbCrLf & vbCrLf & "Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                Else
                    ret = MsgBox("Die eingegebene URL """ + TextBox1.Text + """ wird weitergeleitet auf """ & redirect & """." & vbCrLf & vbCrLf & "Möchten Sie fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                End If
                If ret = MsgBoxResult.No Then Exit Sub
                Cursor = Cursors.WaitCursor
                TextBox1.Text = redirect
            End If
        End If

        slashCount = 0
        For i = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "/" Then
                slashCount += 1
            End If
            If slashCount = 3 Then
                robotsAdr = Strings.Left(TextBox1.Text, i) & "robots.txt"
                thisDomain = Strings.Left(TextBox1.Text, i)
                Exit For
            End If
        Next

        ' Clears attributes and deletes the old copy first, so the FileExists test below only sees
        ' a file from this download; if the file is absent the errors are ignored.
        SetAttr(WorkDir & "~website_r.tmp", vbNormal)
        Kill(WorkDir & "~website_r.tmp")

        ' Timeout in milliseconds: 5 s by default, 10 s for Longer_Timeout 1, 20 s for 2.
        Dim timeOutValue As Integer = 5000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then timeOutValue = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then timeOutValue = 20000
        ' Err is cleared so the test below reflects only this download. On error number 5 it
        ' retries once after setting TLS 1.2 in ServicePointManager, which is process-wide and so
        ' also applies to later requests.
        Err.Clear()
        My.Computer.Network.DownloadFile(robotsAdr, WorkDir & "~website_r.tmp", "", "", False, timeOutValue, True, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
        If Err.Number = 5 Then
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            My.Computer.Network.DownloadFile(robotsAdr, WorkDir & "~website_r.tmp", "", "", False, timeOutValue, True, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
        End If
        ' Without a downloaded robots.txt no rules are collected, listBlocked stays empty, and the
        ' later checks let every path through.
        If My.Computer.FileSystem.FileExists(WorkDir & "~website_r.tmp") Then
            Dim foundRobotsDisallowForAll As Integer = 0
            Dim foundUserAgentOCP As Integer = 0
            Dim begDis As Integer
            Dim endDis As Integer
            ' File number 1 stays open until FileClose after the loop.
            FileOpen(1, WorkDir & "~website_r.tmp", OpenMode.Input)
            While Not EOF(1)
                Dim readln As String = LineInput(1)
                ' Lines are trimmed, then compared in lower case. "*" or the application's own
                ' agent name, with up to ten spaces after the colon, opens a group that applies
                ' here. Any other User-agent line closes it, e.g. "User-agent: SomeBot" sets the
                ' flag to 0 and that group's Disallow lines are skipped.
                readln = Trim(readln)
                If LCase(readln) = "user-agent:*" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent: *" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:  *" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:   *" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:    *" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:     *" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:      *" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:       *" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:        *" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:         *" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:          *" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent: operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:  operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:   operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:    operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:     operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:      operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:       operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:        operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:         operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf LCase(readln) = "user-agent:          operation center platform" Then
                    foundUserAgentOCP = 1
                ElseIf Strings.Left(LCase(readln), 11) = "user-agent:" Then
                    foundUserAgentOCP = 0
                End If
                'if we have a "Disallow" but is preceded by a UserAgent spider item for us
10:             If foundUserAgentOCP = 1 Then
                    ' begDis is the first non-space after the colon (position 10 onward) and
                    ' endDis the last non-space. E.g. "Disallow:  /private/" gives begDis 12,
                    ' endDis 20 and the value "/private/".
                    If LCase(Strings.Left(readln, 9)) = "disallow:" Then
                        begDis = 0
                        endDis = 0
                        For i = 10 To Len(readln)
                            If Strings.Right(Strings.Left(readln, i), 1) = " " Then
                            Else
                                begDis = i
                                Exit For
                            End If
                        Next
                        For i = Len(readln) To 1 Step -1
                            If Strings.Right(Strings.Left(readln, i), 1) = " " Then
                            Else
                                endDis = i
                                Exit For
                            End If
                        Next
                        Dim disallowed As String = ""
                        disallowed = Strings.Right(Strings.Left(readln, endDis), endDis - begDis + 1)
                        If Strings.Right(disallowed, 2) = "/*" Then disallowed = Strings.Left(disallowed, Len(disallowed) - 1)
                        If Strings.Right(disallowed, 1) = "$" Then disallowed = Strings.Left(disallowed, Len(disallowed) - 1)
                        ' Stored for checkForRobotsDisallow, which matches addresses against every
                        ' entry of this list.
                        Form41.listBlocked.Items.Add(disallowed)
                        ' "Disallow: /" in an applicable group marks the whole site as blocked;
                        ' the rest of the file is still read and closed before the message.
                        If disallowed = "/" Then foundRobotsDisallowForAll = 1
                    End If
                End If
            End While
            FileClose(1)
            If foundRobotsDisallowForAll = 1 Then
                Cursor = Cursors.Arrow
                If Form4.lang.Text = "1" Then
                    MsgBox("The policies of this web site do not allow automated access.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
        End If

        ' Tests the page address itself against the collected rules before anything is downloaded.
        RobotsDisallow = 0
        checkForRobotsDisallow(TextBox1.Text)
        If RobotsDisallow = 1 Then
            Cursor = Cursors.Arrow
            If Form4.lang.Text = "1" Then
                MsgBox("The policies of this web site do not allow automated access.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If

        ' readURL repeats the robots test for the same address and then fills CheckedListBox1 with
        ' the collected image URLs.
        anzahlDateien = 0
        readURL(TextBox1.Text)

        Cursor = Cursors.Arrow
        ' Also reached when readURL stopped early because of a robots rule or a noindex tag, since
        ' the list stays empty in those cases too.
        If CheckedListBox1.Items.Count = 0 Then
            If Form4.lang.Text = "1" Then
                MsgBox("No photos were found on the specified page.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Auf der angegebenen Seite wurden keine Bilder gefunden.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If

        ' Enables the controls for choosing photos, folder and label, and Enter now starts the
        ' import through Button1.
        CheckedListBox1.Enabled = True
        Label2.Enabled = True
        Label3.Enabled = True
        Label4.Enabled = True
        TextBox2.Enabled = True
        TextBox3.Enabled = True
        Button1.Enabled = True
        LinkLabel1.Enabled = True
        LinkLabel2.Enabled = True
        LinkLabel3.Enabled = True
        Me.AcceptButton = Button1

    End Sub

    ''' <summary>
    ''' Tests adr against every listBlocked entry. Both paths are split into slash-delimited
    ''' segments and compared left to right, with "*" splitting a rule segment into pieces that must
    ''' each occur in the matching address segment. Any full match sets RobotsDisallow to 1.
    ''' </summary>
    Public Sub checkForRobotsDisallow(adr As String)
        On Error Resume Next
        Dim domainBasis As String
        If Strings.Left(adr, 1) = "/" Then
            'ignore
        Else
            domainBasis = ""
            Dim i
            Dim slashCount As Integer = 0
            For i = 1 To Len(adr)
                If Strings.Right(Strings.Left(adr, i), 1) = "/" Then
                    slashCount += 1
                End If
                If slashCount = 3 Then
                    domainBasis = Strings.Left(adr, i)
                    Exit For
                End If
            Next
        End If

2:      Dim checkArr(99999) As String
        For rd = 0 To Form41.listBlocked.Items.Count - 1
            ' Each rule starts as a match (1); a single missing piece sets it to 0 for that rule
            ' only.
            Dim foundSomeilligalDisallow As Object = 1
            Dim associatedDirArr(100) As String
            Dim curDirArr(100) As String
            Dim foundActualDir As Object = 0
            Dim fileNameOfCandidate As String
            If Strings.Left(adr, 1) = "/" Then
                fileNameOfCandidate = adr
            Else
                fileNameOfCandidate = Strings.Right(adr, Len(adr) - Len(domainBasis) + 1)
            End If
            Dim foundDisallow As String = Form41.listBlocked.Items(rd).ToString
            ' Both strings get a leading slash so the segment loops below always start after
            ' position 1.
            If Strings.Left(fileNameOfCandidate, 1) = "/" Then
            Else
                fileNameOfCandidate = "/" & fileNameOfCandidate
            End If
            If Strings.Left(foundDisallow, 1) = "/" Then
            Else
                foundDisallow = "/" & foundDisallow
            End If
            Dim associatedCount As Object = 0
            Dim i, j
            ' Each segment gets a leading slash and keeps its own trailing slash. E.g. "/a/b.jpg"
            ' splits into "/a/" and "/b.jpg", with associatedCount 2. A final piece without a
            ' trailing slash is added when the loop reaches the last character.
            Dim lastJ As Object = 1
            'Now split the full path up into a number of elements 
            'and count them
            For j = 2 To Len(fileNameOfCandidate)
                If Strings.Right(Strings.Left(fileNameOfCandidate, j), 1) = "/" Then
                    associatedDirArr(associatedCount) = "/" & Strings.Right(Strings.Left(fileNameOfCandidate, j), j - lastJ)
                    lastJ = j
                    associatedCount += 1
                End If
                If j = Len(fileNameOfCandidate) Then
                    If Strings.Right(Strings.Left(fileNameOfCandidate, j), 1) = "/" Then
                    Else
                        associatedDirArr(associatedCount) = "/" & Strings.Right(Strings.Left(fileNameOfCandidate, j), j - lastJ)
                        associatedCount += 1
                    End If
                End If
            Next j
            'now for the disallow string, do the same :-)
            foundActualDir = 0
            lastJ = 1
            ' The rule is split the same way into curDirArr, with foundActualDir as its segment
            ' count; e.g. "/private/" yields the single segment "/private/".
            For j = 2 To Len(foundDisallow)
                If Strings.Right(Strings.Left(foundDisallow, j), 1) = "/" Then
                    curDirArr(foundActualDir) = "/" & Strings.Right(Strings.Left(foundDisallow, j), j - lastJ)
                    lastJ = j
                    foundActualDir += 1
                End If
                If j = Len(foundDisallow) Then
                    If Strings.Right(Strings.Left(foundDisallow, j), 1) = "/" Then
                    Else
                        curDirArr(foundActualDir) = "/" & Strings.Right(Strings.Left(foundDisallow, j), j - lastJ)
                        foundActualDir += 1
                    End If
                End If
            Next j
            ' there. we have split both the disallow string and the candidate file
            ' into two arrays (in curDirArr* and associatedDirArr*). 
            ' get the count of both
            ' now compare both string by string from left to right
            Dim unterstrichLeer As Object
            Dim instrStatus As Object
            Dim withExtension As Object
            ' withExtension marks a rule ending in "/"; it is left unset otherwise, and an unset
            ' Object does not equal 1.
            If Strings.Right(foundDisallow, 1) = "/" Then
                withExtension = 1
            End If
            For j = 0 To foundActualDir - 1
                unterstrichLeer = 0
                For x = 1 To Len(curDirArr(j))
                    If Strings.Right(Strings.Left(curDirArr(j), x), 1) = "*" Then
                        unterstrichLeer += 1
                    Else
                        checkArr(unterstrichLeer) = checkArr(unterstrichLeer) & Strings.Right(Strings.Left(curDirArr(j), x), 1)
                    End If
                Next
                ' Rules ending in "/" test every piece of each segment. Otherwise the last piece
                ' of each segment is left out here, and the block after the loop tests the full
                ' piece set against the address segment at index foundActualDir.
                If withExtension = 1 Then
                    For i = 0 To unterstrichLeer
                        instrStatus = 0
                        instrStatus = InStr(1, " " & associatedDirArr(j), checkArr(i), CompareMethod.Text)
                        If instrStatus = 0 Then
                            foundSomeilligalDisallow = 0
                        End If
                    Next
                Else
                    For i = 0 To unterstrichLeer - 1
                        instrStatus = 0
                        instrStatus = InStr(1, " " & associatedDirArr(j), checkArr(i), CompareMethod.Text)
                        If instrStatus = 0 Then
                            foundSomeilligalDisallow = 0
                        End If
                    Next
                End If
            Next
            If withExtension = 1 Then
            Else
                j = foundActualDir
                For i = 0 To unterstrichLeer
                    instrStatus = 0
                    instrStatus = InStr(1, " " & associatedDirArr(j), checkArr(i), CompareMethod.Text)
                    If instrStatus = 0 Then
                        foundSomeilligalDisallow = 0
                    End If
                Next
            End If
            ' E.g. rule "/private/" against "/private/x.jpg": the piece "/private/" occurs in "
            ' /private/", so the flag stays 1 and the address is blocked.
            If foundSomeilligalDisallow = 1 Then RobotsDisallow = 1
        Next
    End Sub

    ''' <summary>
    ''' Downloads the page, stops on a robots rule or robots meta tag, and walks every "&lt;img" tag
    ''' through the GoTo 20 loop. Each tag's first quoted src value is resolved to an absolute URL,
    ''' kept if it is on thisDomain and not yet listed, and finally shown checked in
    ''' CheckedListBox1.
    ''' </summary>
    Sub readURL(adr As String)
        On Error Resume Next
        ' On a block it returns before clearing CheckedListBox1 or downloading anything.
        RobotsDisallow = 0
        checkForRobotsDisallow(adr)
        If RobotsDisallow = 1 Then Exit Sub

        CheckedListBox1.Items.Clear()

        ' The old page copy is deleted first so a failed download cannot reload a previous page's
        ' text.
        SetAttr(WorkDir & "~website.tmp", vbNormal)
        Kill(WorkDir & "~website.tmp")
        Dim lookString As String
        Dim startPos As Integer
        Dim endPos
        Dim startPosHWS
        Dim i
        ' Timeout in milliseconds: 7 s by default, 12 s for Longer_Timeout 1, 20 s for 2.
        Dim TimeOutValue As Integer = 7000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then TimeOutValue = 12000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then TimeOutValue = 20000
        My.Computer.Network.DownloadFile(adr, WorkDir & "~website.tmp", "", "", False, TimeOutValue, True)
        ' Loaded as plain text so the markup itself can be searched.
        Form41.RichTextBox1.LoadFile(WorkDir & "~website.tmp", RichTextBoxStreamType.PlainText)

        ' startPos is where the next "<img" search begins; GoTo 20 jumps back to the label just
        ' above, so every pass searches from the tag after the last one handled.
        startPos = 1
20:     startPosHWS = 0
        ' The search is case-insensitive, so "<IMG" is found as well.
        startPosHWS = InStr(startPos, Form41.RichTextBox1.Text, "<img", CompareMethod.Text)

        Dim foundNoindex As Integer = 0
        Dim removeSpaces As String
        ' Spaces are removed and double quotes become single quotes, so differently formatted
        ' robots meta tags fall into the fixed patterns below. E.g. <meta name="robots"
        ' content="noindex, follow"> becomes <metaname='robots'content='noindex,follow'>, which
        ' matches the first pattern.
        removeSpaces = Form41.RichTextBox1.Text.Replace(" ", "")
        removeSpaces = removeSpaces.Replace(Chr(34), "'")
        ' A hit zeroes startPosHWS, so no image is taken and the loop ends. These checks run again
        ' on each GoTo 20 pass, but they only fire for a page that has such a tag.
        If InStr(1, removeSpaces, "<metaname='robots'content='noindex") > 0 Then
            startPosHWS = 0
            foundNoindex = 1
        End If
        If InStr(1, removeSpaces, "<metaname='robots'content='nofollow,noindex") > 0 Then
            startPosHWS = 0
            foundNoindex = 1
        End If
        If InStr(1, removeSpaces, "<metacontent='noindex'name='robots'") > 0 Then
            startPosHWS = 0
            foundNoindex = 1
        End If
        If InStr(1, removeSpaces, "<metacontent='noindex,nofollow'name='robots'") > 0 Then
            startPosHWS = 0
            foundNoindex = 1
        End If
        If InStr(1, removeSpaces, "<metacontent='nofollow,noindex'name='robots'") > 0 Then
            startPosHWS = 0
            foundNoindex = 1
        End If
        If foundNoindex = 1 Then
            If Form4.lang.Text = "1" Then
                MsgBox("The policies of this web site do not allow automated access.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If


        ' endPos is the first ">" after the tag start. lookString holds the tag from "img" through
        ' ">" with two spaces in front; startPos moves just past this tag for the next pass.
        If startPosHWS > 0 Then
            endPos = InStr(startPosHWS + 1, Form41.RichTextBox1.Text, ">", CompareMethod.Text)
            lookString = "  " & Strings.Right(Strings.Left(Form41.RichTextBox1.Text, endPos), endPos - startPosHWS)
            startPos = startPosHWS + 1

            Dim foundSrc
            foundSrc = 0
            ' The leading space makes src start an attribute name, so "data-src" does not match.
            foundSrc = InStr(1, lookString, " src", CompareMethod.Text)
            If foundSrc > 0 Then
                Dim foundStatus
                foundStatus = 0
                Dim gotAfile As String = ""
                ' foundStatus flips on each single or double quote. Characters between the first
                ' pair after src are collected into gotAfile, and the closing quote triggers
                ' processing of that value only.
                For i = foundSrc To Len(lookString)
                    If foundStatus = 1 Then
                        If Strings.Right(Strings.Left(lookString, i), 1) = Chr(34) Or Strings.Right(Strings.Left(lookString, i), 1) = "'" Then
                        Else
                            gotAfile = gotAfile & Strings.Right(Strings.Left(lookString, i), 1)
                        End If
                    End If
                    If Strings.Right(Strings.Left(lookString, i), 1) = Chr(34) Or Strings.Right(Strings.Left(lookString, i), 1) = "'" Then
                        If foundStatus = 0 Then
                            foundStatus = 1
                        Else
                            foundStatus = 0
                            ' Empty values and values starting with "#" or "&" are skipped and the
                            ' next tag is searched.
                            If gotAfile = "" Or Strings.Left(gotAfile, 1) = "#" Or Strings.Left(gotAfile, 1) = "&" Then
                                GoTo 20
                            End If
                            'check for "?" in file name and cut everyting behind
                            Dim foundQuest
                            foundQuest = 0
                            ' Query and fragment are cut off, e.g. "pic.jpg?w=200#top" becomes
                            ' "pic.jpg".
                            foundQuest = InStr(1, gotAfile, "?", CompareMethod.Text)
                            If foundQuest > 0 Then
                                gotAfile = Strings.Left(gotAfile, foundQuest - 1)
                            End If
                            'check for "#" in file name and cut everyting behind
                            foundQuest = 0
                            foundQuest = InStr(1, gotAfile, "#", CompareMethod.Text)
                            If foundQuest > 0 Then
                                gotAfile = Strings.Left(gotAfile, foundQuest - 1)
                            End If

                            If Strings.Left(gotAfile, 9) = "../../../" Then
                                Dim countDashs
                                countDashs = 0
                                gotAfile = Strings.Right(gotAfile, Len(gotAfile) - 9)
                                Dim removeTail As String
                                removeTail = ""
                                For pos = Len(adr) To 1 Step -1
                                    If Strings.Right(Strings.Left(adr, pos), 1) = "/" Then
                                        countDashs += 1
                                        If countDashs = 4 Then
                                            removeTail = Strings.Left(adr, pos)
                                            gotAfile = removeTail & gotAfile & "/"
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            ' Same resolution for two levels up, using the third slash from the
                            ' end of adr, e.g. "../img/x.jpg" on ".../a/b/page.html" style paths
                            ' minus one more level.
                            If Strings.Left(gotAfile, 6) = "../../" Then
                                Dim countDashs
                                countDashs = 0
                                gotAfile = Strings.Right(gotAfile, Len(gotAfile) - 6)
                                Dim removeTail As String
                                removeTail = ""
                                For pos = Len(adr) To 1 Step -1
                                    If Strings.Right(Strings.Left(adr, pos), 1) = "/" Then
                                        countDashs = countDashs + 1
                                        If countDashs = 3 Then
                                            removeTail = Strings.Left(adr, pos)
                                            gotAfile = removeTail & gotAfile & "/"
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If Strings.Left(gotAfile, 3) = "../" Then
                                Dim countDashs
                                countDashs = 0
                                gotAfile = Strings.Right(gotAfile, Len(gotAfile) - 3)
                                Dim removeTail As String
                                removeTail = ""
                                For pos = Len(adr) To 1 Step -1
                                    If Strings.Right(Strings.Left(adr, pos), 1) = "/" Then
                                        countDashs = countDashs + 1
                                        If countDashs = 2 Then
                                            removeTail = Strings.Left(adr, pos)
                                            gotAfile = removeTail & gotAfile & "/"
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            ' "./x.jpg" becomes "x.jpg", which the page-relative step below
                            ' completes.
                            If Strings.Left(gotAfile, 2) = "./" Then
                                gotAfile = Strings.Right(gotAfile, Len(gotAfile) - 2)
                            End If
                            ' A protocol-relative value such as "//host/x.jpg" takes the page's
                            ' own scheme.
                            If Strings.Left(gotAfile, 2) = "//" Then
                                If LCase(Strings.Left(adr, 7)) = "http://" Then gotAfile = "http:" & gotAfile
                                If LCase(Strings.Left(adr, 8)) = "https://" Then gotAfile = "https:" & gotAfile
                            End If
                            If Strings.Left(gotAfile, 1) = "/" Then
                                gotAfile = Strings.Left(thisDomain, Len(thisDomain) - 1) & gotAfile
                            End If
                            If LCase(Strings.Left(gotAfile, 7)) = "http://" Or LCase(Strings.Left(gotAfile, 8)) = "https://" Or LCase(Strings.Left(gotAfile, 6)) = "ftp://" Then
                            Else
                                'now let's see if we should add the parent path from the request
                                Dim adrPar As String = ""
                                If Strings.Right(gotAfile, 1) = "/" Then
                                    'is always a path
                                    adrPar = Strings.Left(adr, InStrRev(adr, "/"))
                                Else
                                    For pos = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, pos), 1) = "/" Then
                                            adrPar = Strings.Left(adr, pos)
                                            Exit For
                                        End If
                                    Next
                                End If
                                If Len(adrPar) > 0 Then
                                    If Strings.Right(adrPar, 1) = "/" Then
                                        adrPar = Strings.Left(adrPar, Len(adrPar) - 1)
                                    End If
                                    gotAfile = adrPar & "/" & gotAfile
                                End If
                            End If
                            ' Only URLs starting with thisDomain, compared case-insensitively, are
                            ' kept, so images on other hosts are left out. Contains compares exact
                            ' text, so each address is listed once.
                            If LCase(Strings.Left(gotAfile, Len(thisDomain))) = LCase(thisDomain) Then
                                If Form41.listAll.Items.Contains(gotAfile) Then
                                Else
                                    Form41.listAll.Items.Add(gotAfile)
                                End If
                            End If

                            ' Continues with the next "<img" after this one.
                            GoTo 20
                        End If
                    End If
                Next i
            End If
            ' Also reached when a tag has no src or no closing quote, so the scan moves on to the
            ' next tag.
            GoTo 20

        Else
            'No <img>
        End If

        ' Every collected address is added already checked.
        For idx = 0 To Form41.listAll.Items.Count - 1
            CheckedListBox1.Items.Add(Form41.listAll.Items(idx).ToString, True)
        Next
        ' The page text is dropped once the list has been built.
        Form41.RichTextBox1.Clear()

    End Sub

    ''' <summary>
    ''' Starts OCHelp.exe from the application folder with the argument shown; if it cannot start,
    ''' the error is ignored.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 06", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot: the timer turns itself off, then focuses the URL box.
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' Selecting all lets new typing replace the old address; Enter is pointed back at the
        ' read-in button while the URL is edited.
        TextBox1.SelectAll()
        Me.AcceptButton = Button3
    End Sub

    ''' <summary>
    ''' Import handler. It checks that items exist, that at least one is checked, and that the
    ''' folder is set, exists and is not on an optical drive, and asks before using a folder that
    ''' already has files. It then saves the settings and runs Form12 modally while this form is
    ''' hidden.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If CheckedListBox1.Items.Count = 0 Then Exit Sub
        If CheckedListBox1.CheckedItems.Count = 0 Then
            If Form4.lang.Text = "1" Then
                MsgBox("You must select at least one file to be imported.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen mindestens eine Datei zum Importieren auswählen.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            If Form4.lang.Text = "1" Then
                MsgBox("You must select a destination folder before you can begin.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen einen Ziel-Ordner auswählen, bevor Sie beginnen können.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        If Not System.IO.Directory.Exists(TextBox2.Text) Then
            If Form4.lang.Text = "1" Then
                MsgBox("The selected destination folder does not exist anymore. Please select an other one.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der ausgewählte Ziel-Ordner existiert nicht mehr. Bitte wählen Sie einen anderen aus.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        ' Passes the drive part, e.g. "D:" from "D:\Photos\"; Form3.checkIfOptical reports its
        ' result through Form4.isOptical.
        Form3.checkIfOptical(Strings.Left(TextBox2.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        'Check if destination is empty
        Dim destFileCheck As String = Dir(TextBox2.Text + "*.*", vbHidden Or vbReadOnly Or vbSystem)
        ' Dir includes hidden, read-only and system files, so a non-empty result means at least
        ' one file is already there.
        If Len(destFileCheck) > 0 Then
            Dim ret
            If Form4.lang.Text = "1" Then
                ret = MsgBox("The selected destination folder already contains files. Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
            Else
                ret = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Möchten Sie fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
            End If
            If ret = MsgBoxResult.No Then Exit Sub
        End If

        ' Folder and prefix are stored only when an import actually starts.
        SaveSetting("Operation Center x64 Platform", "Settings", "Importieren_Pfad", TextBox2.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", TextBox3.Text)

        ' Hidden while Form12 runs; ShowDialog blocks until Form12 closes, and only then is this
        ' form closed.
        Me.Hide()

        Form3.Activate()
        Form12.initForm()
        'Every sentence text-sensitive: Check language
        If Form4.lang.Text = "1" Then
            Form12.Text = "Import Photos "
            Form12.Label1.Text = "Importing is being prepared..."
        Else
            Form12.Text = "Fotos importieren "
            Form12.Label1.Text = "Importieren wird vorbereitet..."
        End If

        ' Form12's timer is switched on before the modal call, because code after ShowDialog only
        ' runs once Form12 has closed.
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens Form3's folder dialog at the current folder if it exists, otherwise at the Desktop,
    ''' and accepts only a folder that is not on an optical drive.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        If TextBox2.Text = "" Then
            Form3.FolderBrowserDialog1.SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
        Else
            If My.Computer.FileSystem.DirectoryExists(TextBox2.Text) Then
                Form3.FolderBrowserDialog1.SelectedPath = TextBox2.Text
            Else
                Form3.FolderBrowserDialog1.SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
            End If
        End If

        'Every sentence text-sensitive: Check language
        If Form4.lang.Text = "1" Then
            Form3.FolderBrowserDialog1.Description = "Select a destination folder:"
        Else
            Form3.FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
        End If

3:      If Form3.FolderBrowserDialog1.ShowDialog <> DialogResult.OK Then Exit Sub

        Dim chosenFolder As String = Form3.FolderBrowserDialog1.SelectedPath
        ' A trailing backslash lets file patterns such as "*.*" be appended directly in
        ' Button1_Click.
        If Strings.Right(chosenFolder, 1) <> "\" Then chosenFolder = chosenFolder & "\"
        'check again if optical (CD-DVD), if so, then don't accept the folder:
        Form3.checkIfOptical(Strings.Left(chosenFolder, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, Me.Text)
            End If
            ' Jumps back to reopen the dialog, so it repeats until a writable folder is chosen or
            ' the dialog is cancelled.
            GoTo 3
        End If

        TextBox2.Text = chosenFolder
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        ' Only a left click checks every item.
        If e.Button <> MouseButtons.Left Then Exit Sub
        For i = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        ' Only a left click unchecks every item.
        If e.Button <> MouseButtons.Left Then Exit Sub
        For i = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, False)
        Next
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        On Error Resume Next
        ' Escape closes the form. Any key also makes Enter start the read-in again, since the user
        ' is editing the URL.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        Me.AcceptButton = Button3
    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        On Error Resume Next
        ' Enter goes back to the import button only once results exist.
        If CheckedListBox1.Items.Count > 0 Then Me.AcceptButton = Button1
    End Sub

    Private Sub TextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles TextBox1.MouseDown
        On Error Resume Next
        Me.AcceptButton = Button3
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        ' An empty URL box keeps the read-in button disabled.
        If TextBox1.Text = "" Then
            Button3.Enabled = False
        Else
            Button3.Enabled = True
        End If
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
