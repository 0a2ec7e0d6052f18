' Downloads files from one web site in three steps shown as panels. First the user enters a domain
' address. Then the form reads robots.txt and crawls up to 300 pages of that domain, collecting
' same-domain link and image addresses into a checked list. Finally the checked files are saved
' under a chosen folder, mirroring the site's paths. Crawl state lives in Form41: listBlocked
' holds Disallow paths, listHTML is the queue of pages to read, listDone holds pages already read,
' and RichTextBox1 holds the current page text. Timer1 keeps an hour:minute timestamp in the
' registry so another start within the same minute quits, and closing removes it again.
Option Explicit On
Imports System.IO
Imports System.Net
Public Class Form40
    ''' <summary>
    ''' Set to 1 once the closing cleanup has run, so a repeated FormClosing returns at once.
    ''' </summary>
    Dim quitNow
    ''' <summary>
    ''' Set to 1 when Form40_Load finds another instance's timestamp for the current minute, just
    ''' before the application exits.
    ''' </summary>
    Dim lastTS0
    ''' <summary>
    ''' The "HH:mm" value last written by Timer1_Tick, so the registry is written only when the
    ''' minute changes.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' Folder for the temporary files ~website.tmp (current page) and ~website_r.tmp (robots.txt).
    ''' It ends with a backslash, so file names are appended directly.
    ''' </summary>
    Dim WorkDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    ''' <summary>
    ''' Cancel flag polled by the loops. LinkLabel6 sets it to 1 during the crawl, and LinkLabel7
    ''' sets it to 2 during the file download.
    ''' </summary>
    Dim abbruch = 0
    ''' <summary>
    ''' Number of queued pages read in the current crawl; the crawl loop stops at 300.
    ''' </summary>
    Dim anzahlDateien
    ''' <summary>
    ''' Set to 1 when the download starts, so another click on LinkLabel4 during the DoEvents calls
    ''' in its loop returns at once.
    ''' </summary>
    Dim insideDownload = 0
    ''' <summary>
    ''' 1 while CheckedListBox1 uses size 9, 0 for size 8; Timer2 compares it with the Font_Size
    ''' setting.
    ''' </summary>
    Dim lastFontArt
    ''' <summary>
    ''' Result of checkForRobotsDisallow. That method only ever sets it to 1, so each caller resets
    ''' it to 0 first.
    ''' </summary>
    Dim RobotsDisallow
    Dim thisDomain As String

    Private Sub Form40_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono, Application.Exit raises this event again; the second pass ends here.
        If quitNow = 1 Then Exit Sub
        ' Timer1 is stopped first so no later tick can write the timestamp again after it is
        ' deleted below.
        Timer1.Enabled = False
        ' Attributes are reset so read-only temp files can be deleted. On Error Resume Next lets a
        ' missing file pass silently.
        File.SetAttributes(WorkDir & "~website.tmp", vbNormal)
        File.SetAttributes(WorkDir & "~website_r.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website.tmp")
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website_r.tmp")
        ' Removing the timestamp lets a new start pass the single-instance check in Form40_Load
        ' without waiting for the minute to change.
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "website")
        quitNow = 1
        Application.Exit()
    End Sub

    Private Sub Form40_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        Icon = Form1.Icon
        ' Form1.lang "1" selects the English texts; otherwise the designer texts stay in place.
        If Form1.lang.Text = "1" Then
            Text = "Download Website"
            Label1.Text = "Enter the internet address of the web site from which you want to download files."
            Label2.Text = "Internet address:"
            LinkLabel1.Text = "Select all"
            LinkLabel2.Text = "Unselect all"
            LinkLabel3.Text = "Continue"
            LinkLabel4.Text = "Begin download"
            LinkLabel5.Text = "select"
            LinkLabel6.Text = "Cancel"
            LinkLabel7.Text = "Cancel"
            Label4.Text = "What do you want to download?"
            Label6.Text = "Destination folder:"
        End If
        Dim StandardDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If Strings.Right(StandardDir, 1) = "\" Then

        Else
            StandardDir &= "\"
        End If
        Dim ROOTispErg = ""
        ' Starting one character before the end skips the trailing backslash added just above.
        For i = Len(StandardDir) - 1 To 1 Step -1
            If Strings.Right(Strings.Left(StandardDir, i), 1) = "\" Then
                ROOTispErg = Strings.Left(StandardDir, i)
                Exit For
            End If
        Next
        ROOTispErg &= "Downloads\"
        ' The saved folder is used only while it still exists; otherwise the derived default
        ' replaces it.
        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Website_Pfad", ROOTispErg)
        If System.IO.Directory.Exists(TextBox2.Text) = False Then
            TextBox2.Text = ROOTispErg
        End If

        ' Single-instance check: a running form rewrites this value every minute through
        ' Timer1_Tick. A match with the current "HH:mm" means another instance is active, so this
        ' one quits before writing its own timestamp.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "website", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
            Exit Sub
        End If
        ' Longer_Timeout value 9 means internet access is turned off. Load returns after the
        ' message, before Timer1 starts, so this instance never writes a timestamp.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", 64)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", 64)
            End If
            Exit Sub
        End If

        ' The list font follows the Font_Size setting (9 or more gives 9, else 8), and lastFontArt
        ' records the choice for Timer2.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            CheckedListBox1.Font = New Font(CheckedListBox1.Font.Name, 9)
            lastFontArt = 1
        Else
            CheckedListBox1.Font = New Font(CheckedListBox1.Font.Name, 8)
            lastFontArt = 0
        End If

        ' When Form60.isOn is "1", the form takes Form60's back color and every state of all seven
        ' link labels gets the color (224, 224, 255).
        If Form60.isOn.Text = "1" Then
            BackColor = Form60.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' Calling the tick handler directly writes the timestamp now instead of after the first
        ' timer interval.
        Timer1_Tick(Me, e)

        Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        ' Ends the whole application, not just this form.
        Application.Exit()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        Close()
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' Selecting the whole address lets typing replace it in one go.
        TextBox1.SelectAll()
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        ' An empty address does nothing, and the form stays on the first step.
        If TextBox1.Text = "" Then
            Exit Sub
        End If
        If LCase(Strings.Left(TextBox1.Text, 7)) = "http://" Or LCase(Strings.Left(TextBox1.Text, 8)) = "https://" Then

        Else
            TextBox1.Text = "http://" & TextBox1.Text
        End If

        Dim ankerls = 0
        For i = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "/" Then
                ankerls += 1
            End If
        Next
        If ankerls = 2 Then
            TextBox1.Text = TextBox1.Text & "/"
        End If

        ' One request with redirects turned off shows whether the server forwards the address. The
        ' response is closed at once because only its status code and headers are read.
        Dim myWebRequest = DirectCast(HttpWebRequest.Create(TextBox1.Text), HttpWebRequest)
        myWebRequest.AllowAutoRedirect = False
        Dim myhttpWebResponse = DirectCast(myWebRequest.GetResponse, HttpWebResponse)
        myhttpWebResponse.Close()
        ' The numeric status code is compared as text, so any code starting with "30", e.g. 301 or
        ' 302, counts as a redirect.
        If Strings.Left(CInt(myhttpWebResponse.StatusCode), 2) = "30" Then
            Dim locationis = ""
            ' The Location header is taken only when it is an absolute http or https address; a
            ' relative target is cleared, and then no redirect is offered.
            For a = 0 To myhttpWebResponse.Headers.Keys.Count - 1
                If LCase(myhttpWebResponse.Headers.Keys(a).ToString) = "location" Then
                    locationis = myhttpWebResponse.Headers.Item(a).ToString
                    If LCase(Strings.Left(locationis, 7)) = "http://" Or LCase(Strings.Left(locationis, 8)) = "https://" Then

                    Else
                        locationis = ""
                    End If
                End If
            Next
            If Len(locationis) > 0 Then
                If Form1.lang.Text = "1" Then
                    Dim antw = MsgBox("The specified URL """ & TextBox1.Text & """ is redirected to """ & locationis & """." & vbNewLine & vbNewLine & "Do you want to continue?", 4 + 32, Me.Text)
                    If antw = MsgBoxResult.No Then Exit Sub
                Else
                    Dim antw = MsgBox("Die eingegebene URL """ & TextBox1.Text & """ wird weitergeleitet auf """ & locationis & """." & vbNewLine & vbNewLine & "Möchten Sie fortfahren?", 4 + 32, Me.Text)
                    If antw = MsgBoxResult.No Then Exit Sub
                End If
                ' After the user accepts, the redirect target replaces the address and the same
                ' trailing-slash rule is applied to it.
                TextBox1.Text = locationis
                ankerls = 0
                For i = 1 To Len(TextBox1.Text)
                    If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "/" Then
                        ankerls += 1
                    End If
                Next
                If ankerls = 2 Then
                    TextBox1.Text = TextBox1.Text & "/"
                End If
            End If
        End If

        ' Clears Form41's page text and its three lists so nothing from an earlier crawl carries
        ' over.
        Form41.RichTextBox1.Text = ""
        Form41.listBlocked.Items.Clear()
        Form41.listDone.Items.Clear()
        Form41.listHTML.Items.Clear()

        ' This test runs after redirect handling, so a redirect to an ftp address is refused too.
        If LCase(Strings.Left(TextBox1.Text, 6)) = "ftp://" Then
            If Form1.lang.Text = "1" Then
                MsgBox("FTP is not allowed here. Use the FTP function instead.", 16, Me.Text)
            Else
                MsgBox("FTP hier nicht erlaubt. Verwenden Sie stattdessen die FTP-Funktion.", 16, Me.Text)
            End If
            Exit Sub
        End If
        ankerls = 0
        For i = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "/" Then
                ankerls += 1
            End If
        Next
        If ankerls > 3 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Please enter the Domain without subfolders. For example:" & vbNewLine & vbNewLine & "https://www.example.com", 64, Me.Text)
            Else
                MsgBox("Bitte geben Sie die Domain ohne Unterordner ein. Zum Beispiel:" & vbNewLine & vbNewLine & "https://www.example.com", 64, Me.Text)
            End If
            Exit Sub
        End If
        ' During the crawl, Escape triggers LinkLabel6 (cancel) and Enter no longer activates a
        ' button.
        AcceptButton = Nothing
        CancelButton = LinkLabel6
        Cursor = Cursors.AppStarting
        Form1.startExtSignals()

        Dim rootDisallow = 0
        Dim robotsUrl As String
        ankerls = 0
        For i = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "/" Then
                ankerls += 1
            End If
            If ankerls = 3 Then
                robotsUrl = Strings.Left(TextBox1.Text, i) & "robots.txt"
                thisDomain = Strings.Left(TextBox1.Text, i)
                Exit For
            End If
        Next
        ' Connection timeout in milliseconds for robots.txt: 5000 by default, 10000 for
        ' Longer_Timeout 1, and 20000 for 2.
        Dim maxExpected = 5000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
            maxExpected = 10000
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
            maxExpected = 20000
        End If
        ' An old copy is removed so the existence test below only sees a file from this download.
        File.SetAttributes(WorkDir & "~website_r.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website_r.tmp")
        ' Err is cleared first so only a failure of this download can trigger the retry. On error
        ' number 5 the process-wide protocol is set to TLS 1.2 and the download is tried again;
        ' the setting stays in force for later downloads in this process.
        Err.Clear()
        My.Computer.Network.DownloadFile(robotsUrl, WorkDir & "~website_r.tmp", "", "", False, maxExpected, True)
        If Err.Number = 5 Then
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            My.Computer.Network.DownloadFile(robotsUrl, WorkDir & "~website_r.tmp", "", "", False, maxExpected, True)
        End If
        ' Without a downloaded robots.txt no rules are collected, and the crawl proceeds
        ' unrestricted by it.
        If My.Computer.FileSystem.FileExists(WorkDir & "~website_r.tmp") Then
            ' 1 while the current group's User-agent is "*" or "operation center platform". Lines
            ' are trimmed and lowercased, and 0 to 10 spaces after the colon are matched. Any
            ' other User-agent line resets it to 0, so only Disallow lines of matching groups are
            ' collected.
            Dim AutoDetectThisUserAgentIsDenied = 0
            FileOpen(1, WorkDir & "~website_r.tmp", OpenMode.Input)
            Dim thisLine As String
            Do Until EOF(1)  ' gesamte Datei einlesen.
                thisLine = LineInput(1)
                thisLine = Trim(thisLine)
                If LCase(thisLine) = "user-agent:*" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent: *" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:  *" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:   *" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:    *" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:     *" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:      *" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:       *" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:        *" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:         *" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:          *" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent: operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:  operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:   operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:    operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:     operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:      operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:       operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:        operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:         operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf LCase(thisLine) = "user-agent:          operation center platform" Then
                    AutoDetectThisUserAgentIsDenied = 1
                ElseIf Strings.Left(LCase(thisLine), 11) = "user-agent:" Then
                    AutoDetectThisUserAgentIsDenied = 0
                End If
5:
                ' Disallow lines are taken only inside a matching group.
                If AutoDetectThisUserAgentIsDenied = 1 Then
                    If LCase(Strings.Left(thisLine, 9)) = "disallow:" Then
                        ' poi1 is the first non-space after "disallow:" and poi2 the last
                        ' non-space. For "Disallow: /private/", poi1 is 11 and poi2 is 19, giving
                        ' the 9-character value "/private/".
                        Dim poi1 = 0
                        Dim poi2 = 0
                        For startat = 10 To Len(thisLine)
                            If Strings.Right(Strings.Left(thisLine, startat), 1) = " " Then
                                Continue For
                            End If
                            poi1 = startat
                            Exit For
                        Next
                        For back = Len(thisLine) To 1 Step -1
                            If Strings.Right(Strings.Left(thisLine, back), 1) = " " Then
                                Continue For
                            End If
                            poi2 = back
                            Exit For
                        Next
                        Dim disallowIsThis = ""
                        disallowIsThis = Strings.Right(Strings.Left(thisLine, poi2), poi2 - poi1 + 1)
                        If Strings.Right(disallowIsThis, 2) = "/*" Then
                            disallowIsThis = Strings.Left(disallowIsThis, Len(disallowIsThis) - 1)
                        End If
                        If Strings.Right(disallowIsThis, 1) = "$" Then
                            disallowIsThis = Strings.Left(disallowIsThis, Len(disallowIsThis) - 1)
                        End If
                        Form41.listBlocked.Items.Add(disallowIsThis)
                        ' Disallow "/" in a matching group bars the whole site.
                        If disallowIsThis = "/" Then
                            rootDisallow = 1
                        End If
                    End If
                End If
            Loop
            FileClose(1)  ' Datei schließen.
            File.SetAttributes(WorkDir & "~website_r.tmp", vbNormal)
            My.Computer.FileSystem.DeleteFile(WorkDir & "~website_r.tmp")
            ' A site barred at the root ends this run. The timestamp is deleted before the
            ' companion executable starts with "/website", so a process opening this form in the
            ' same minute is not refused by the check in Form40_Load.
            If rootDisallow = 1 Then
                Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("The policies of this web site do not allow automated access.", 16, Me.Text)
                Else
                    MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", 16, Me.Text)
                End If
                Timer1.Enabled = False
                DeleteSetting("Operation Center x64 Platform", "Timestamp", "website")
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /website", 1, False, -1)
                Application.Exit()
                Exit Sub
            End If
        End If

        ' The start address itself is tested against the collected rules before any page is read.
        RobotsDisallow = 0
        Call checkForRobotsDisallow(TextBox1.Text)
        If RobotsDisallow = 1 Then
            Cursor = Cursors.Arrow
            If Form1.lang.Text = "1" Then
                MsgBox("The policies of this web site do not allow automated access.", 16, Me.Text)
            Else
                MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", 16, Me.Text)
            End If
            Timer1.Enabled = False
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "website")
            Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /website", 1, False, -1)
            Application.Exit()
            Exit Sub
        End If

        ' Switches from the address panel to the progress panel; Refresh and DoEvents paint it
        ' before the blocking reads begin.
        Step0.Visible = False
        If Form1.lang.Text = "1" Then
            Label3.Text = "Reading " & TextBox1.Text & "..."
        Else
            Label3.Text = "Einlesen von " & TextBox1.Text & "..."
        End If
        Label3.Refresh()
        Label7.Text = ""
        Step1.Visible = True
        Application.DoEvents()

        Dim intervall As String
        ' The start page is read first; it fills listHTML with same-domain links and
        ' CheckedListBox1 with candidate files.
        anzahlDateien = 0
        Call readURL(TextBox1.Text)
10:
        ' The loop top drops a queue head that is already in listDone and checks again, so each
        ' round starts with an unread page.
        If Form41.listHTML.Items.Count > 0 Then
            If Form41.listDone.Items.Contains(Form41.listHTML.Items.Item(0).ToString) Then
                Form41.listHTML.Items.Remove(Form41.listHTML.Items.Item(0).ToString)
                GoTo 10
            End If
        End If
        If Form1.lang.Text = "1" Then
            Label3.Text = "Reading " & Form41.listHTML.Items.Item(0).ToString & "..."
        Else
            Label3.Text = "Einlesen von " & Form41.listHTML.Items.Item(0).ToString & "..."
        End If
        Label3.Refresh()
        ' readURL adds the address to listDone when it finishes, so the check at the loop top
        ' drops this head on the next round.
        Call readURL(Form41.listHTML.Items.Item(0).ToString)
        anzahlDateien += 1
        ' The progress maximum is the queue length, capped at 300 to match the page limit.
        ' Example: 50 queued pages with 12 read shows "12/50".
        intervall = Form41.listHTML.Items.Count.ToString.ToString
        If Form41.listHTML.Items.Count > 300 Then
            intervall = "300"
        End If
        ProgressBar1.Maximum = intervall
        ProgressBar1.Value = anzahlDateien
        If Form1.lang.Text = "1" Then
            Label7.Text = anzahlDateien.ToString & "/" & intervall & " read"
        Else
            Label7.Text = anzahlDateien.ToString & "/" & intervall & " eingelesen"
        End If
        Application.DoEvents()
        ' The crawl ends on cancel, after 300 pages, or when the queue is empty; otherwise it
        ' loops back.
        If abbruch = 1 Then
        ElseIf anzahlDateien >= 300 Then
        ElseIf Form41.listHTML.Items.Count > 0 Then
            GoTo 10
        End If
20:
        Cursor = Cursors.Arrow
        If abbruch = 1 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", 16, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", 16, Me.Text)
            End If
        End If
        Step1.Visible = False
        ' With nothing collected the run ends the same way as a barred site: the timestamp is
        ' removed, the companion executable starts, and the application exits.
        If CheckedListBox1.CheckedItems.Count = 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The web site could not be read.", 64, Me.Text)
            Else
                MsgBox("Die Website konnte nicht eingelesen werden.", 64, Me.Text)
            End If
            Timer1.Enabled = False
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "website")
            Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /website", 1, False, -1)
            Application.Exit()
        Else
            ' Timer2 starts following font changes. In the selection step Enter starts the
            ' download and Escape closes the form.
            Timer2.Enabled = True
            Step2.Visible = True
            AcceptButton = LinkLabel4
            CancelButton = Button1
            Call updateStatus()
            Call Form1.extSignalAuswertung(1)
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only left clicks act, here and in the other link handlers.
        If e.Button <> MouseButtons.Left Then Exit Sub
        For i = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, True)
        Next
        ' Refreshes the selection count and the state of the download link after the bulk change.
        Call updateStatus()
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        For i = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, False)
        Next
        Call updateStatus()
    End Sub
    ''' <summary>
    ''' Shows the number of checked files and enables the download link only when at least one is
    ''' checked. The plural suffix is "en" (German) or "s" (English), and none for exactly 1, e.g.
    ''' "0 Files selected" but "1 File selected".
    ''' </summary>
    Sub updateStatus()
        On Error Resume Next
        Dim pluralis = "en"
        If Form1.lang.Text = "1" Then pluralis = "s"
        If CheckedListBox1.CheckedItems.Count = 1 Then pluralis = ""
        If Form1.lang.Text = "1" Then
            Label5.Text = CheckedListBox1.CheckedItems.Count.ToString & " File" & pluralis & " selected"
        Else
            Label5.Text = CheckedListBox1.CheckedItems.Count.ToString & " Datei" & pluralis & " ausgewählt"
        End If
        If CheckedListBox1.CheckedItems.Count = 0 Then
            LinkLabel4.Enabled = False
        Else
            LinkLabel4.Enabled = True
        End If
    End Sub
    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Form1.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Select a destination folder:"
        Else
            FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
        End If
        ' A folder picked here gets a trailing backslash, so file paths can be appended to it
        ' directly.
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim StandardDir As String = FolderBrowserDialog1.SelectedPath
            If Strings.Right(StandardDir, 1) = "\" Then

            Else
                StandardDir &= "\"
            End If
            TextBox2.Text = StandardDir
        End If
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Writes the registry only when the minute changes, even though the timer fires more
        ' often; other instances read this value in Form40_Load.
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "website", lastTS)
    End Sub
    ''' <summary>
    ''' Sets RobotsDisallow to 1 when adr matches any entry of Form41.listBlocked; it never sets it
    ''' back to 0. Both the address path and each rule are split into slash-ended segments. Each
    ''' rule segment is split again at "*" into pieces, and every piece must occur, ignoring case,
    ''' in the address segment at the same index.
    ''' </summary>
    Public Sub checkForRobotsDisallow(adr As String)
        On Error Resume Next

        Dim myDomain As String
        ' A full address is cut after its third slash, the domain part. An address that already
        ' starts with "/" is treated as a bare path.
        If Strings.Left(adr, 1) = "/" Then
        Else
            myDomain = ""
            Dim slashCount = 0
            For j = 1 To Len(adr)
                If Strings.Right(Strings.Left(adr, j), 1) = "/" Then
                    slashCount += 1
                End If
                If slashCount = 3 Then
                    myDomain = Strings.Left(adr, j)
                    Exit For
                End If
            Next
        End If
2:
        ' Holds the star-separated pieces of one rule segment; it is cleared for each segment.
        Dim myBlocked(99999) As String
        For rb = 0 To Form41.listBlocked.Items.Count - 1
            ' probe starts at 1 for each rule, and any missing piece sets it to 0; a rule that
            ' ends with 1 marks the address as blocked.
            Dim probe = 1
            Dim hits(100) As String
            Dim miss(100) As String
            Dim hitCount = 0

            Dim adrCut, adrCut2 As String
            If Strings.Left(adr, 1) = "/" Then
                adrCut = adr
            Else
                adrCut = Strings.Right(adr, Len(adr) - Len(myDomain) + 1)
            End If

            adrCut2 = Form41.listBlocked.Items.Item(rb).ToString

            ' Both the address path and the rule get a leading slash so their segments line up.
            If Strings.Left(adrCut, 1) = "/" Then
            Else
                adrCut = "/" & adrCut
            End If
            If Strings.Left(adrCut2, 1) = "/" Then
            Else
                adrCut2 = "/" & adrCut2
            End If

            Dim missCount = 0
            Dim pChar = 1
            ' Splits the address path into hits, each segment with its leading slash and any
            ' trailing slash. "/docs/x.html" gives hits(0) = "/docs/" and hits(1) = "/x.html",
            ' with missCount 2.
            For n = 2 To Len(adrCut)
                If Strings.Right(Strings.Left(adrCut, n), 1) = "/" Then
                    hits(missCount) = "/" & Strings.Right(Strings.Left(adrCut, n), n - pChar)
                    pChar = n
                    missCount += 1
                    Continue For
                End If
                If n = Len(adrCut) Then
                    If Strings.Right(Strings.Left(adrCut, n), 1) = "/" Then
                        Continue For
                    End If
                    hits(missCount) = "/" & Strings.Right(Strings.Left(adrCut, n), n - pChar)
                    missCount += 1
                End If
            Next

            hitCount = 0
            pChar = 1
            ' Splits the rule the same way into miss, with hitCount segments; "/docs/" gives
            ' miss(0) = "/docs/" and hitCount 1.
            For n = 2 To Len(adrCut2)
                If Strings.Right(Strings.Left(adrCut2, n), 1) = "/" Then
                    miss(hitCount) = "/" & Strings.Right(Strings.Left(adrCut2, n), n - pChar)
                    pChar = n
                    hitCount += 1
                    Continue For
                End If
                If n = Len(adrCut2) Then
                    If Strings.Right(Strings.Left(adrCut2, n), 1) = "/" Then
                        Continue For
                    End If
                    miss(hitCount) = "/" & Strings.Right(Strings.Left(adrCut2, n), n - pChar)
                    hitCount += 1
                End If
            Next

            Dim adrCut2EndsWithSlash
            ' A rule ending in "/" is checked segment by segment. Otherwise the last pieces also
            ' take part in the check after the loop.
            If Strings.Right(adrCut2, 1) = "/" Then
                adrCut2EndsWithSlash = 1
            End If

            Dim charCount
            Dim i1
            For i1 = 0 To hitCount - 1
                charCount = 0
                Array.Clear(myBlocked, 0, myBlocked.Length)
                ' Each "*" starts a new piece, so "/a*b/" gives "/a" and "b/" with charCount 1.
                For i2 = 1 To Len(miss(i1))
                    If Strings.Right(Strings.Left(miss(i1), i2), 1) = "*" Then
                        charCount += 1
                    Else
                        myBlocked(charCount) &= Strings.Right(Strings.Left(miss(i1), i2), 1)
                    End If
                Next
                If adrCut2EndsWithSlash = 1 Then
                    For j = 0 To charCount
                        ' The leading space keeps InStr from treating a found match at position 1
                        ' specially. An empty piece, as between two stars, counts as found because
                        ' InStr returns the start position for an empty search string.
                        Dim p = InStr(1, " " & hits(i1), myBlocked(j), vbTextCompare)
                        If p = 0 Then
                            probe = 0
                        End If
                    Next
                Else
                    For j = 0 To charCount - 1
                        Dim p = InStr(1, " " & hits(i1), myBlocked(j), vbTextCompare)
                        If p = 0 Then
                            probe = 0
                        End If
                    Next
                End If
            Next
            If adrCut2EndsWithSlash = 1 Then

            Else
                ' For rules without a trailing slash, the pieces left from the last rule segment
                ' are tested against hits at index hitCount.
                i1 = hitCount
                For j = 0 To charCount
                    Dim p = InStr(1, " " & hits(i1), myBlocked(j), vbTextCompare)
                    If p = 0 Then
                        probe = 0
                    End If
                Next
            End If
            If probe = 1 Then
                RobotsDisallow = 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reads one page and harvests its links and images. Same-domain link targets go to listHTML
    ''' (unless already done) and, checked, to CheckedListBox1. Same-domain image sources go only to
    ''' CheckedListBox1. The page text sits in Form41.RichTextBox1 while it is scanned.
    ''' </summary>
    Public Sub readURL(adr As String)
        On Error Resume Next
        RobotsDisallow = 0
        ' A page barred by robots rules is not downloaded and is not added to listDone.
        Call checkForRobotsDisallow(adr)
        If RobotsDisallow = 1 Then
            Exit Sub
        End If
        File.SetAttributes(WorkDir & "~website.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website.tmp")
        ' Connection timeout in milliseconds for a page: 7000 by default, 12000 for Longer_Timeout
        ' 1, and 20000 for 2.
        Dim maxExpected = 7000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
            maxExpected = 12000
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
            maxExpected = 20000
        End If
        ' The temp file is loaded as plain text and deleted at once; only RichTextBox1 keeps the
        ' content.
        My.Computer.Network.DownloadFile(adr, WorkDir & "~website.tmp", "", "", False, maxExpected, True)
        Form41.RichTextBox1.LoadFile(WorkDir & "~website.tmp", RichTextBoxStreamType.PlainText)
        File.SetAttributes(WorkDir & "~website.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website.tmp")

        Dim inhalt As String
        Dim probe = 1
        Dim p As Integer
        Dim pos1 As Integer
        Dim pos2 As Integer

        ' Milliseconds since a fixed reference time. DoEvents runs at most once per 3000 ms, so
        ' the cancel link can be clicked during long scans.
        Dim vor = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Do
10:
            If (vor + 3000) < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                vor = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                Application.DoEvents()
            End If
            If abbruch = 1 Then
                Exit Sub
            End If
            pos1 = 0
            ' probe is where the next case-insensitive search for "<a" starts; each found tag
            ' moves it one past that tag's start.
            pos1 = InStr(probe, Form41.RichTextBox1.Text, "<a", vbTextCompare)
            ' The page is compared with spaces removed and double quotes turned into single ones.
            ' For example <meta name="robots" content="noindex"> becomes
            ' <metaname='robots'content='noindex'>. Any of these case-sensitive patterns sets pos1
            ' to 0, which ends link harvesting for the page.
            inhalt = Form41.RichTextBox1.Text.Replace(" ", "")
            inhalt = inhalt.Replace(Chr(34), "'")
            If InStr(1, inhalt, "<metaname='robots'content='noindex", vbBinaryCompare) > 0 Then pos1 = 0
            If InStr(1, inhalt, "<metaname='robots'content='nofollow,noindex", vbBinaryCompare) > 0 Then pos1 = 0
            If InStr(1, inhalt, "<metacontent='noindex'name='robots'", vbBinaryCompare) > 0 Then pos1 = 0
            If InStr(1, inhalt, "<metacontent='noindex,nofollow'name='robots'", vbBinaryCompare) > 0 Then pos1 = 0
            If InStr(1, inhalt, "<metacontent='nofollow,noindex'name='robots'", vbBinaryCompare) > 0 Then pos1 = 0

            If pos1 > 0 Then
                ' The tag text runs from just after "<" to the next ">", prefixed by two spaces.
                ' "<a href='x'>" becomes "  a href='x'>", so " href" is found even right after the
                ' tag name.
                pos2 = InStr(pos1 + 1, Form41.RichTextBox1.Text, ">", vbTextCompare)
                inhalt = "  " & Strings.Right(Strings.Left(Form41.RichTextBox1.Text, pos2), pos2 - pos1)
                probe = pos1 + 1
                p = 0
                p = InStr(1, inhalt, " href", vbTextCompare)
                If p > 0 Then
                    Dim anfString = 0
                    Dim href As String = ""
                    ' Collects the characters between the first quote after " href" and the next
                    ' quote of either kind, so only the first quoted value is used.
                    For i = p To Len(inhalt)
                        If anfString = 1 Then
                            If Strings.Right(Strings.Left(inhalt, i), 1) = Chr(34) Or Strings.Right(Strings.Left(inhalt, i), 1) = Chr(39) Then
                            Else
                                href &= Strings.Right(Strings.Left(inhalt, i), 1)
                            End If
                        End If

                        href = href.Replace("\/", "/")
                        If Strings.Right(href, 1) = "\" Then
                            href = Strings.Left(href, Len(href) - 1)
                        End If

                        If Strings.Right(Strings.Left(inhalt, i), 1) = Chr(34) Or Strings.Right(Strings.Left(inhalt, i), 1) = Chr(39) Then
                            If anfString = 0 Then
                                anfString = 1
                            Else
                                anfString = 0
                                ' Empty targets, in-page anchors, values starting with "&", mailto
                                ' and javascript addresses are skipped. GoTo 10 leaves the
                                ' character loop and searches for the next "<a".
                                If href = "" Or Strings.Left(href, 1) = "#" Or Strings.Left(href, 1) = "&" Or LCase(Strings.Left(href, 7)) = "mailto:" Or InStr(" " & href, "javascript:", vbTextCompare) > 0 Then
                                    GoTo 10
                                End If
                                Dim pEI = 0
                                ' Query and fragment are cut off, so "page.html?x=1#top" becomes
                                ' "page.html" and variants of one page count once.
                                pEI = InStr(1, href, "?", vbTextCompare)
                                If pEI > 0 Then
                                    href = Strings.Left(href, pEI - 1)
                                End If
                                pEI = 0
                                pEI = InStr(1, href, "#", vbTextCompare)
                                If pEI > 0 Then
                                    href = Strings.Left(href, pEI - 1)
                                End If
                                If Strings.Left(href, 9) = "../../../" Then
                                    Dim slashzahl = 0
                                    href = Strings.Right(href, Len(href) - 9)
                                    Dim defURL = ""
                                    For n = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, n), 1) = "/" Then
                                            slashzahl += 1
                                            If slashzahl = 4 Then
                                                defURL = Strings.Left(adr, n)
                                                href = defURL & href
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                                If Strings.Left(href, 6) = "../../" Then
                                    Dim slashzahl = 0
                                    href = Strings.Right(href, Len(href) - 6)
                                    Dim defURL = ""
                                    For n = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, n), 1) = "/" Then
                                            slashzahl += 1
                                            If slashzahl = 3 Then
                                                defURL = Strings.Left(adr, n)
                                                href = defURL & href
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                                If Strings.Left(href, 3) = "../" Then
                                    Dim slashzahl = 0
                                    href = Strings.Right(href, Len(href) - 3)
                                    Dim defURL = ""
                                    For n = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, n), 1) = "/" Then
                                            slashzahl += 1
                                            If slashzahl = 2 Then
                                                defURL = Strings.Left(adr, n)
                                                href = defURL & href
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If

                                ' A "./" prefix is dropped, and the rest is resolved below as
                                ' relative to the page's folder.
                                If Strings.Left(href, 2) = "./" Then
                                    href = Strings.Right(href, Len(href) - 2)
                                End If

                                ' Protocol-relative addresses take the scheme of the page that
                                ' links them.
                                If Strings.Left(href, 2) = "//" Then
                                    If LCase(Strings.Left(adr, 7)) = "http://" Then
                                        href = "http:" & href
                                    End If
                                    If LCase(Strings.Left(adr, 8)) = "https://" Then
                                        href = "https:" & href
                                    End If
                                End If

                                If Strings.Left(href, 1) = "/" Then
                                    href = Strings.Left(thisDomain, Len(thisDomain) - 1) & href
                                End If

                                If LCase(Strings.Left(href, 7)) = "http://" Or LCase(Strings.Left(href, 8)) = "https://" Or LCase(Strings.Left(href, 6)) = "ftp://" Then
                                Else
                                    Dim defURL = ""
                                    If Strings.Right(href, 1) = "/" Then
                                        defURL = Strings.Left(adr, InStrRev(adr, "/"))
                                    Else
                                        For n = Len(adr) To 1 Step -1
                                            If Strings.Right(Strings.Left(adr, n), 1) = "/" Then
                                                defURL = Strings.Left(adr, n)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                    If Len(defURL) > 0 Then
                                        If Strings.Right(defURL, 1) = "/" Then
                                            defURL = Strings.Left(defURL, Len(defURL) - 1)
                                        End If
                                        href = defURL & "/" & href
                                    End If
                                End If
                                ' An address that starts with any listBlocked entry, ignoring
                                ' case, is skipped.
                                For n = 0 To Form41.listBlocked.Items.Count - 1
                                    If LCase(Strings.Left(href, Len(Form41.listBlocked.Items.Item(n).ToString))) = LCase(Form41.listBlocked.Items.Item(n).ToString) Then
                                        GoTo 10
                                    End If
                                Next
                                ' Only addresses starting with thisDomain, ignoring case, are
                                ' kept. Pages not yet read join the crawl queue, and every kept
                                ' address is listed once, checked.
                                If LCase(Strings.Left(href, Len(thisDomain))) = LCase(thisDomain) Then
                                    If Form41.listDone.Items.Contains(href) = False Then
                                        Form41.listHTML.Items.Add(href)
                                    End If
                                    If CheckedListBox1.Items.Contains(href) = False Then
                                        CheckedListBox1.Items.Add(href, True)
                                    End If
                                Else

                                End If
                                ' After one target is handled, the search continues with the next
                                ' "<a" tag.
                                GoTo 10
                            End If
                        End If
                    Next
                End If
            Else
                Exit Do
            End If
        Loop

        ' Image sources are harvested the same way but from " src" in "<img" tags. Unlike links,
        ' they skip no mailto or javascript values, get no unescaping, no listBlocked or noindex
        ' test, and are never queued for reading.
        probe = 1
        Do
20:
            pos1 = 0
            pos1 = InStr(probe, Form41.RichTextBox1.Text, "<img", vbTextCompare)
            If pos1 > 0 Then
                pos2 = InStr(pos1 + 1, Form41.RichTextBox1.Text, ">", vbTextCompare)
                inhalt = "  " & Strings.Right(Strings.Left(Form41.RichTextBox1.Text, pos2), pos2 - pos1)
                probe = pos1 + 1
                p = 0
                p = InStr(1, inhalt, " src", vbTextCompare)
                If p > 0 Then
                    Dim anfString = 0
                    Dim href As String = ""
                    For i = p To Len(inhalt)
                        If anfString = 1 Then
                            If Strings.Right(Strings.Left(inhalt, i), 1) = Chr(34) Or Strings.Right(Strings.Left(inhalt, i), 1) = Chr(39) Then
                            Else
                                href &= Strings.Right(Strings.Left(inhalt, i), 1)
                            End If
                        End If
                        If Strings.Right(Strings.Left(inhalt, i), 1) = Chr(34) Or Strings.Right(Strings.Left(inhalt, i), 1) = Chr(39) Then
                            If anfString = 0 Then
                                anfString = 1
                            Else
                                anfString = 0
                                If href = "" Or Strings.Left(href, 1) = "#" Or Strings.Left(href, 1) = "&" Then
                                    GoTo 20
                                End If
                                Dim pEI = 0
                                pEI = InStr(1, href, "?", vbTextCompare)
                                If pEI > 0 Then
                                    href = Strings.Left(href, pEI - 1)
                                End If
                                pEI = 0
                                pEI = InStr(1, href, "#", vbTextCompare)
                                If pEI > 0 Then
                                    href = Strings.Left(href, pEI - 1)
                                End If
                                If Strings.Left(href, 9) = "../../../" Then
                                    Dim slashzahl = 0
                                    href = Strings.Right(href, Len(href) - 9)
                                    Dim defURL = ""
                                    For n = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, n), 1) = "/" Then
                                            slashzahl += 1
                                            If slashzahl = 4 Then
                                                defURL = Strings.Left(adr, n)
                                                href = defURL & href
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                                If Strings.Left(href, 6) = "../../" Then
                                    Dim slashzahl = 0
                                    href = Strings.Right(href, Len(href) - 6)
                                    Dim defURL = ""
                                    For n = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, n), 1) = "/" Then
                                            slashzahl += 1
                                            If slashzahl = 3 Then
                                                defURL = Strings.Left(adr, n)
                                                href = defURL & href
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                                If Strings.Left(href, 3) = "../" Then
                                    Dim slashzahl = 0
                                    href = Strings.Right(href, Len(href) - 3)
                                    Dim defURL = ""
                                    For n = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, n), 1) = "/" Then
                                            slashzahl += 1
                                            If slashzahl = 2 Then
                                                defURL = Strings.Left(adr, n)
                                                href = defURL & href
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If

                                If Strings.Left(href, 2) = "./" Then
                                    href = Strings.Right(href, Len(href) - 2)
                                End If

                                If Strings.Left(href, 2) = "//" Then
                                    If LCase(Strings.Left(adr, 7)) = "http://" Then
                                        href = "http:" & href
                                    End If
                                    If LCase(Strings.Left(adr, 8)) = "https://" Then
                                        href = "https:" & href
                                    End If
                                End If

                                If Strings.Left(href, 1) = "/" Then
                                    href = Strings.Left(thisDomain, Len(thisDomain) - 1) & href
                                End If

                                If LCase(Strings.Left(href, 7)) = "http://" Or LCase(Strings.Left(href, 8)) = "https://" Or LCase(Strings.Left(href, 6)) = "ftp://" Then
                                Else
                                    Dim defURL = ""
                                    If Strings.Right(href, 1) = "/" Then
                                        defURL = Strings.Left(adr, InStrRev(adr, "/"))
                                    Else
                                        For n = Len(adr) To 1 Step -1
                                            If Strings.Right(Strings.Left(adr, n), 1) = "/" Then
                                                defURL = Strings.Left(adr, n)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                    If Len(defURL) > 0 Then
                                        If Strings.Right(defURL, 1) = "/" Then
                                            defURL = Strings.Left(defURL, Len(defURL) - 1)
                                        End If
                                        href = defURL & "/" & href
                                    End If
                                End If

                                If LCase(Strings.Left(href, Len(thisDomain))) = LCase(thisDomain) Then
                                    If CheckedListBox1.Items.Contains(href) = False Then
                                        CheckedListBox1.Items.Add(href, True)
                                    End If
                                Else

                                End If
                                GoTo 20
                            End If
                        End If
                    Next
                End If
            Else
                Exit Do
            End If
        Loop
        ' The early returns for robots rules and cancel come before this line, so only pages
        ' scanned to the end are recorded as done.
        Form41.listDone.Items.Add(adr)
    End Sub
    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        On Error Resume Next
        ' Selection changes update the count only in the selection step.
        If Step2.Visible = True Then
        Else
            Exit Sub
        End If
        Call updateStatus()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 58", 1, False, -1)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        On Error Resume Next
        ' The crawl loops poll this flag. Disabling the link keeps it from being clicked again
        ' while the loops wind down.
        abbruch = 1
        LinkLabel6.Enabled = False
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        ' Guards against a second start while the DoEvents calls in the download loop let clicks
        ' through.
        If insideDownload = 1 Then
            Exit Sub
        End If
        If CheckedListBox1.CheckedItems.Count = 0 Then
            Exit Sub
        End If
        ' The folder is saved before the checks, so the next start proposes it even if a check
        ' below fails.
        SaveSetting("Operation Center x64 Platform", "Settings", "Website_Pfad", TextBox2.Text)
        ' CreateDirectory errors are ignored under On Error Resume Next, so a second existence
        ' test decides whether to stop.
        If My.Computer.FileSystem.DirectoryExists(TextBox2.Text) = False Then
            My.Computer.FileSystem.CreateDirectory(TextBox2.Text)
            If My.Computer.FileSystem.DirectoryExists(TextBox2.Text) = False Then
                If Form1.lang.Text = "1" Then
                    MsgBox("An error occured.", 16, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", 16, Me.Text)
                End If
                Exit Sub
            End If
        End If
        Dim oeffnen As String
        Dim ZielOrdnerChk = TextBox2.Text
        If Strings.Right(ZielOrdnerChk, 1) = "\" Then
        Else
            ZielOrdnerChk = ZielOrdnerChk & "\"
        End If
        ' The first two characters, the drive such as "C:", go to Form1.checkIfOptical, which
        ' reports the result through Form1.isOptical.
        Form1.checkIfOptical(Strings.Left(ZielOrdnerChk, 2))
        If Form1.isOptical.Text = "1" Then
            If Form1.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", 64, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", 64, Me.Text)
            End If
            Exit Sub
        End If
        Dim anz = 0
        ' Dir lists hidden, system and folder entries too. anz becomes 1 at the first entry other
        ' than "." and "..", and the user must then confirm overwriting.
        oeffnen = Dir(ZielOrdnerChk & "*.*", vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)
        Do While oeffnen <> ""
            If oeffnen = "." Or oeffnen = ".." Then
            Else
                anz += 1
                Exit Do
            End If
            oeffnen = Dir()
        Loop
        If anz = 1 Then
            If Form1.lang.Text = "1" Then
                Dim antw = MsgBox("The selected folder already contains files. Existing files with the same name will be overwritten. Do you want to continue?", 4 + 32, Me.Text)
                If antw = MsgBoxResult.No Then Exit Sub
            Else
                Dim antw = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Etwaige vorhandene Dateien mit gleichem Namen werden überschrieben. Möchten Sie fortfahren?", 4 + 32, Me.Text)
                If antw = MsgBoxResult.No Then Exit Sub
            End If
        End If
        Cursor = Cursors.AppStarting
        insideDownload = 1
        Form1.startExtSignals()
        CancelButton = LinkLabel7
        Step2.Visible = False
        Label9.Text = ""
        Step3.Visible = True

        ' The same timeouts as for reading pages apply to each file.
        Dim maxExpected = 7000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
            maxExpected = 12000
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
            maxExpected = 20000
        End If
        ' The maximum is one less than the file count because the loop sets the value to the
        ' zero-based index, which reaches the maximum at the last file.
        ProgressBar2.Maximum = CheckedListBox1.CheckedItems.Count - 1
        For i = 0 To CheckedListBox1.CheckedItems.Count - 1
            If Form1.lang.Text = "1" Then
                Label9.Text = "Downloading " + CheckedListBox1.CheckedItems(i) + "..."
            Else
                Label9.Text = "Herunterladen von " + CheckedListBox1.CheckedItems(i) + "..."
            End If
            Refresh()
            Dim Otherpart = Strings.Right(CheckedListBox1.CheckedItems(i).ToString, Len(CheckedListBox1.CheckedItems(i).ToString) - Len(thisDomain)).Replace("/", "\")
            ' Files whose resolved path would fall outside the destination folder, e.g. through
            ' ".." segments, are skipped.
            If IsInsideFolder(TextBox2.Text, TextBox2.Text & Otherpart) = False Then
                Continue For
            End If
            ' Creates the folder part of the target path, up to its last backslash, before the
            ' download writes into it.
            For a = Len(TextBox2.Text & Otherpart) To 1 Step -1
                If Strings.Right(Strings.Left(TextBox2.Text & Otherpart, a), 1) = "\" Then
                    My.Computer.FileSystem.CreateDirectory(Strings.Left(TextBox2.Text & Otherpart, a))
                    Exit For
                End If
            Next
10:
            If Strings.Right(Otherpart, "1") = "\" Then
                Otherpart &= "index.html"
            End If
            If Otherpart = "" Then
                Otherpart = "index.html"
            End If
            ' In a folder that already had content, attributes are reset first so read-only files
            ' can be overwritten.
            If anz = 1 Then
                File.SetAttributes(TextBox2.Text & Otherpart, vbNormal)
            End If
            My.Computer.Network.DownloadFile(CheckedListBox1.CheckedItems.Item(i).ToString, TextBox2.Text & Otherpart, "", "", False, maxExpected, True)
            ProgressBar2.Value = i
            My.Application.DoEvents()
            ' LinkLabel7 sets abbruch to 2 while the download runs; it is checked after each file.
            If abbruch = 2 Then
                Exit For
            End If
        Next
        Cursor = Cursors.Arrow
        ' A cancelled download ends the application after the message.
        If abbruch = 2 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", 16, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", 16, Me.Text)
            End If
            Application.Exit()
            Exit Sub
        End If
        ' With a single file the maximum was 0, so it is raised to 1 and the bar can be shown
        ' full.
        If ProgressBar2.Maximum = 0 Then ProgressBar2.Maximum = 1
        ProgressBar2.Value = ProgressBar2.Maximum
        If Form1.lang.Text = "1" Then
            ' The new text lets LinkLabel7 close the form on its next click instead of cancelling.
            LinkLabel7.Text = "Done"
            Label9.Text = "Download completed."
        Else
            LinkLabel7.Text = "Fertig"
            Label9.Text = "Download abgeschlossen."
        End If
        If abbruch = 2 Then
            AcceptButton = Nothing
        Else
            AcceptButton = LinkLabel7
        End If
        CancelButton = Button1
        ' Paired with the Form1.startExtSignals call made when the download began.
        Call Form1.extSignalAuswertung(1)
    End Sub

    ''' <summary>
    ''' Resolves both paths to full form and compares them as a case-insensitive prefix. For example
    ''' base "D:\Web\" and target "D:\Web\..\x.png" resolves to "D:\x.png" and fails. Any exception
    ''' while resolving, e.g. from invalid characters, returns False, so the item is skipped.
    ''' </summary>
    Private Function IsInsideFolder(baseDir As String, target As String) As Boolean
        Try
            Dim basePath = Path.GetFullPath(baseDir)
            Dim fullTarget = Path.GetFullPath(target)
            Return fullTarget.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
        Catch
            Return False
        End Try
    End Function

    Private Sub LinkLabel7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next
        ' The same link cancels while the download runs and closes the form once its text has been
        ' switched to "Done" or "Fertig".
        If LinkLabel7.Text = "Fertig" Or LinkLabel7.Text = "Done" Then
            Close()
        Else
            abbruch = 2
        End If
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Closing runs the FormClosing cleanup of temp files and the timestamp.
        Close()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' The list font is rebuilt only when the setting and lastFontArt disagree, e.g. setting 9
        ' while lastFontArt is 0 gives size 9 and sets lastFontArt to 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 Then
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            CheckedListBox1.Font = New Font(CheckedListBox1.Font.Name, 9)
            lastFontArt = 1
        Else
            CheckedListBox1.Font = New Font(CheckedListBox1.Font.Name, 8)
            lastFontArt = 0
        End If
    End Sub

End Class
