' Shows help topics from an encoded help package that sits next to the executable, and offers a
' title search over that package. Every topic request goes through Hilfethema as an id string. The
' id can come from the topic links and pictures, from the search result list, or from the
' command-line argument. Hilfethema reads and decodes the matching entry into RichTextBox1, then
' applies font sizes, indents and fixed clickable ranges; ids N1 and N2 instead download an RTF
' document, and ids 24 and 54 open a PDF. Several members share form-level state: currID tells
' RichTextBox1_MouseDown which link ranges apply, lastfontart carries the font-size tier between
' Form1_Load, Timer3 and Hilfethema, and noCommand decides whether "back" returns to the topic
' panel or exits. Form3.lang.Text = "1" selects English throughout, and Form2.isOn.Text = "1"
' selects the alternate color scheme.
Option Explicit On
Imports System.IO
Public Class Form1
    ''' <summary>
    ''' Left clicks counted in RichTextBox1 during one Timer4 window; Timer4_Tick treats three or
    ''' more as a request to go back.
    ''' </summary>
    Dim clickCnt
    ''' <summary>
    ''' Id of the topic Hilfethema last finished. It is cleared to "" at the start of each load, so
    ''' RichTextBox1_MouseDown only matches link ranges for a topic whose formatting has completed.
    ''' </summary>
    Dim currID As String
    ''' <summary>
    ''' Font-size tier: 1 when the Font_Size setting is 9 or more, otherwise 0. Hilfethema adds one
    ''' point to every topic size when it is 1, and Timer3 compares against it to detect a change.
    ''' </summary>
    Dim lastfontart
    ''' <summary>
    ''' Becomes 1 when the form starts without a command-line argument, or after the Home menu is
    ''' used. Button1_Click returns to the topic panel only when it is 1; otherwise it ends the
    ''' application.
    ''' </summary>
    Dim noCommand = 0

    ''' <summary>
    ''' Loads topic id into RichTextBox1. Because of On Error Resume Next, a failing step (missing
    ''' file, failed download) is skipped and the method carries on, so a failure ends up as empty
    ''' text, which the check near the end reports as "not found".
    ''' </summary>
    Public Sub Hilfethema(id As String)
        On Error Resume Next
        ' The quick-reference ids, with or without EN, only open the PDF through openRef; the text
        ' box and currID are left as they were.
        If id = "24" Or id = "24EN" Then
            openRef()
            Exit Sub
        End If

        If id = "54" Or id = "54EN" Then
            openRef()
            Exit Sub
        End If

2:
        ' Mono keeps the formatting below only once the box has its window handle.
        Dim rtbHandle = RichTextBox1.Handle
        ' Turns URL detection on for each load so addresses in a topic become links for
        ' RichTextBox1_LinkClicked; the N1 branch near the end turns it off again after bolding.
        RichTextBox1.DetectUrls = True
        currID = ""
        Dim MyData, LastMyData As String
        Dim a, b, col As Integer
        ' N1 and N2 are documents downloaded on demand. A Longer_Timeout setting of 9 means the
        ' program's Internet access is switched off, so only a short message is shown.
        If id = "N1" Or id = "N2" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                If Form3.lang.Text = "1" Then
                    RichTextBox1.Text = vbCrLf & "The software´s internal access to the Internet is disabled at the moment." & vbCrLf & vbCrLf & "You can re-enable it under ""Extras - Options - Internet Access""."
                Else
                    RichTextBox1.Text = vbCrLf & "Der programminterne Internet-Zugriff ist zurzeit deaktiviert." & vbCrLf & vbCrLf & "Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren."
                End If
            Else
                Me.Cursor = Cursors.WaitCursor
                ' Download timeout in milliseconds, taken from Longer_Timeout: 7000 by default,
                ' 12000 for 1 and 20000 for 2.
                Dim wmt As Integer
                wmt = 7000
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
                    wmt = 12000
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
                    wmt = 20000
                End If
                ' The old temp copy is deleted first. If the download then fails, LoadFile finds
                ' no file, the box stays empty after Clear, and the empty-text check reports the
                ' topic as missing instead of showing a stale document.
                My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp")
                If id = "N1" Then
                    If Form3.lang.Text = "1" Then
                        ' No credentials and no progress UI; the timeout is wmt, and the last
                        ' argument allows overwriting.
                        My.Computer.Network.DownloadFile("http://www.oc-downloads.example/data/OCx64_FAQ_en.rtf", FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp", "", "", False, wmt, True)
                    Else
                        My.Computer.Network.DownloadFile("http://www.oc-downloads.example/data/OCx64_FAQ.rtf", FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp", "", "", False, wmt, True)
                    End If
                End If
                If id = "N2" Then
                    If Form3.lang.Text = "1" Then
                        My.Computer.Network.DownloadFile("http://www.oc-downloads.example/data/OCx64_Dev_en.rtf", FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp", "", "", False, wmt, True)
                    Else
                        My.Computer.Network.DownloadFile("http://www.oc-downloads.example/data/OCx64_Dev.rtf", FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp", "", "", False, wmt, True)
                    End If
                End If
                RichTextBox1.Clear()
                RichTextBox1.LoadFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp", RichTextBoxStreamType.RichText)
                ' Only N2 restores the cursor here; N1 keeps the wait cursor until its bolding
                ' loop below has finished.
                If id = "N2" Then
                    Me.Cursor = Cursors.Arrow
                End If
            End If
        Else
            ' a will hold the length of the topic title, which the heading formatting below
            ' enlarges.
            a = 0
            b = 0
            RichTextBox1.Clear()
            ' The package starts with a plain header line and then an encoded line that must
            ' decode to "Decoder_Check". After that, each entry is an encoded "#e" marker, an
            ' encoded id line, a title line and body lines up to the next marker.
            FileOpen(1, My.Application.Info.DirectoryPath & "\OCx64-x86.och", OpenMode.Input)
            LastMyData = LineInput(1)
            Dim suchString = LineInput(1)
            MyData = Decode(suchString)
            ' The same two-line check guards Form1_Load and Button2_Click; on a mismatch the file
            ' is closed and the whole application ends.
            If LastMyData = "#Operation_Center_x64_x86_Platform_Help_Package" And MyData = "Decoder_Check" Then

            Else
                FileClose(1)
                MsgBox("Die Hilfedatei ist beschädigt oder fehlt.", MsgBoxStyle.Critical, Me.Text)
                Application.Exit()
                Exit Sub
            End If
            ' Scans marker by marker until a marker is followed by the requested id.
            Do While Not EOF(1) 'Bis zum Ende der Datei
                LastMyData = LineInput(1)
                MyData = Decode(LastMyData)
                If MyData = "#e" Then
                    LastMyData = LineInput(1)
                    MyData = Decode(LastMyData)
                    If MyData = id Then
                        LastMyData = LineInput(1)
                        MyData = Decode(LastMyData)
                        ' For these ids the raw line is shown without Decode, so those entries are
                        ' stored as plain text.
                        If id = "24" Or id = "24EN" Or id = "54" Or id = "54EN" Then
                            ' The text starts with a line break, so the title begins at character
                            ' index 1. The formatting below relies on this: index 0 gets size2,
                            ' and indexes 1 to a get size3.
                            RichTextBox1.Text = vbCrLf & LastMyData & vbCrLf & vbCrLf
                        Else
                            RichTextBox1.Text = vbCrLf & MyData & vbCrLf & vbCrLf
                        End If
                        ' For example, a title "The Editor" gives a = 10, so characters 1 through
                        ' 10 are enlarged later.
                        a = Len(MyData)
                        Do While Not EOF(1)    'Bis zum Ende der Datei
                            LastMyData = LineInput(1)
                            MyData = Decode(LastMyData)
                            ' The next entry marker ends this topic; the jump leaves both loops at
                            ' once and closes the file.
                            If MyData = "#e" Then GoTo 10
                            If id = "24" Or id = "24EN" Or id = "54" Or id = "54EN" Then
                                RichTextBox1.Text = RichTextBox1.Text & LastMyData & vbCrLf
                            Else
                                ' In these topics "#TAB#" stands for a tab character; for 74 the
                                ' tabs line up with the tab stops set after the loop.
                                If id = "63" Or id = "63EN" Or id = "74" Or id = "74EN" Then
                                    MyData = MyData.Replace("#TAB#", vbTab)
                                End If
                                RichTextBox1.Text = RichTextBox1.Text & MyData & vbCrLf
                            End If
                        Loop
                    End If
                End If
            Loop
10:
            FileClose(1)
            ' Sets three tab stops at one, two and three times Form3.tabstopDPIMeasure.Width over
            ' the whole text; for example, a width of 40 gives stops at 40, 80 and 120.
            If id = "24" Or id = "24EN" Or id = "54" Or id = "54EN" Or id = "74" Or id = "74EN" Then
                RichTextBox1.SelectAll()
                RichTextBox1.SelectionTabs = New Integer() {Form3.tabstopDPIMeasure.Width, Form3.tabstopDPIMeasure.Width * 2, Form3.tabstopDPIMeasure.Width * 3}
            End If
        End If
20:
        ' Downloaded documents set no title length, so a gets a fixed value per language for the
        ' heading enlarged below.
        If id = "N1" Then
            If Form3.lang.Text = "1" Then
                a = 32
            Else
                a = 29
            End If
        End If
        If id = "N2" Then
            If Form3.lang.Text = "1" Then
                a = 26
            Else
                a = 28
            End If
        End If
        ' size1 is the body text, size2 the leading line break at index 0, and size3 the title.
        Dim size1, size2, size3 As Integer
        size1 = 10
        size2 = 12
        size3 = 18
        If lastfontart = 1 Then
            size1 = 11
            size2 = 13
            size3 = 19
        End If
        ' The order matters: the whole text first gets the body size, then index 0 and the title
        ' are overridden. Applying SelectionFont to everything also replaces the fonts of a loaded
        ' RTF document.
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = Len(RichTextBox1.Text)
        RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, size1)
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 1
        RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, size2)
        If id = "N1" Or id = "N2" Then
            ' The offline message has no title to enlarge, so that step is skipped.
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then GoTo 25
        End If
        RichTextBox1.SelectionStart = 1
        RichTextBox1.SelectionLength = a
        RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, size3)
25:
        ' Indents all text left and right by Form3.indentMeasure.Width, then leaves the caret at
        ' index 1 with nothing selected.
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = Len(RichTextBox1.Text)
        RichTextBox1.SelectionIndent = Form3.indentMeasure.Width
        RichTextBox1.SelectionRightIndent = Form3.indentMeasure.Width
        RichTextBox1.SelectionStart = 1
        RichTextBox1.SelectionLength = 0
        ' Fixed character ranges of particular topic texts are styled as links.
        ' RichTextBox1_MouseDown tests the same numbers, so both places must change together
        ' whenever the topic text changes. For example, "00" styles 26 characters from index 1248,
        ' and MouseDown accepts 1248 through 1274.
        If id = "00" Then
            RichTextBox1.SelectionStart = 1248
            RichTextBox1.SelectionLength = 26
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, size1, FontStyle.Underline)
            ' The light color is used in the mode where Form1_Load copies Form2's background
            ' colors; otherwise the link is blue.
            If Form2.isOn.Text = "1" Then
                RichTextBox1.SelectionColor = Color.FromArgb(224, 224, 255)
            Else
                RichTextBox1.SelectionColor = Color.FromArgb(0, 52, 216)
            End If
        End If
        If id = "00EN" Then
            RichTextBox1.SelectionStart = 1019
            RichTextBox1.SelectionLength = 24
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, size1, FontStyle.Underline)
            If Form2.isOn.Text = "1" Then
                RichTextBox1.SelectionColor = Color.FromArgb(224, 224, 255)
            Else
                RichTextBox1.SelectionColor = Color.FromArgb(0, 52, 216)
            End If
        End If
        If id = "59EN" Then
            RichTextBox1.SelectionStart = 363
            RichTextBox1.SelectionLength = 25
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, size1, FontStyle.Underline)
            If Form2.isOn.Text = "1" Then
                RichTextBox1.SelectionColor = Color.FromArgb(224, 224, 255)
            Else
                RichTextBox1.SelectionColor = Color.FromArgb(0, 52, 216)
            End If
            RichTextBox1.SelectionStart = 535
            RichTextBox1.SelectionLength = 30
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, size1, FontStyle.Underline)
            If Form2.isOn.Text = "1" Then
                RichTextBox1.SelectionColor = Color.FromArgb(224, 224, 255)
            Else
                RichTextBox1.SelectionColor = Color.FromArgb(0, 52, 216)
            End If
        End If
        ' Walks every character position of the FAQ and bolds the labels "Question:"/"Answer:"
        ' (English) or "Frage:"/"Antwort:". At each position the first label length is tried, then
        ' the second. For example, at "Answer: yes" the 9-character selection "Answer: y" fails
        ' and the 7-character "Answer:" matches. Name and size are kept, so only the style
        ' changes.
        If id = "N1" Then
            For col = 1 To Len(RichTextBox1.Text)
                If Form3.lang.Text = "1" Then
                    RichTextBox1.SelectionStart = col
                    RichTextBox1.SelectionLength = 9
                    If RichTextBox1.SelectedText = "Question:" Then
                        RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont.Name, RichTextBox1.SelectionFont.Size, FontStyle.Bold)
                    Else
                        RichTextBox1.SelectionLength = 7
                        If RichTextBox1.SelectedText = "Answer:" Then
                            RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont.Name, RichTextBox1.SelectionFont.Size, FontStyle.Bold)
                        End If
                    End If
28:
                Else
                    RichTextBox1.SelectionStart = col
                    RichTextBox1.SelectionLength = 6
                    If RichTextBox1.SelectedText = "Frage:" Then
                        RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont.Name, RichTextBox1.SelectionFont.Size, FontStyle.Bold)
                    Else
                        RichTextBox1.SelectionLength = 8
                        If RichTextBox1.SelectedText = "Antwort:" Then
                            RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont.Name, RichTextBox1.SelectionFont.Size, FontStyle.Bold)
                        End If
                    End If
30:
                End If
            Next
            RichTextBox1.DetectUrls = False
            Me.Cursor = Cursors.Arrow
        End If

        If id = "24" Or id = "24EN" Or id = "54" Or id = "54EN" Then
            Exit Sub
        End If
        ' Puts the caret back at index 1, shows the topic and hides the topic panel Panel8.
        RichTextBox1.SelectionStart = 1
        RichTextBox1.SelectionLength = 0
        RichTextBox1.Visible = True
        If id = "24" Or id = "24EN" Or id = "54" Or id = "54EN" Then
        Else
            Panel8.Visible = False
        End If
        RichTextBox1.Focus()
        ' Empty text means no package entry matched the id, or the download or load failed. Any
        ' search results are closed, the error is shown, focus goes back to the search box, and
        ' the topic panel returns.
        If RichTextBox1.Text = "" Then
            hideSearchRes()
            If Form3.lang.Text = "1" Then
                MsgBox("The selected help topic could not be found.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das ausgewählte Hilfethema konnte nicht gefunden werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Timer1_Tick(Me, EventArgs.Empty)
            RichTextBox1.Visible = False
            Panel8.Visible = True
        End If

        ' currID is set last, so it also holds the id after a "not found" result.
        currID = id
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' Resets the attributes to none before deleting, so an attribute such as read-only does
        ' not block the delete; errors such as a missing file are ignored.
        File.SetAttributes(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp", CType(0, FileAttributes))
        My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp")
    End Sub

    ''' <summary>
    ''' Form setup: language, labels, a package check, link fonts, the initial topic and colors.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' A Quit_all value of 1 in the temporary settings asks every window to close, so the form
        ' exits before doing any setup.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            Exit Sub
        End If
        ' The boot language "EN" becomes Form3.lang.Text = "1", which every language check in this
        ' form reads.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            Form3.lang.Text = "1"
        End If
        ' Called before Form2.isOn.Text is read further down.
        Form2.checkContrast()
        If Form3.lang.Text = "1" Then
            Me.Text = "Operation Center Help"
            Button2.Text = "Search"
            KopierenToolStripMenuItem.Text = "&Copy"
            Label1.Text = "Enter a search term or choose a topic:"
            LinkLabel6.Text = "Introduction to Operation Center"
            LinkLabel7.Text = "Copy and move Objects"
            LinkLabel8.Text = "Working with Tabs"
            LinkLabel9.Text = "The Editor"
            LinkLabel10.Text = "Maintenance of the PC"
            LinkLabel11.Text = "Show Photos"
            LinkLabel12.Text = "Working with Files and Folders"
            LinkLabel2.Text = "Frequently Asked Questions (FAQ)"
            LinkLabel3.Text = "Information for Developers"
            LinkLabel4.Text = "End-User License Agreement"
            LinkLabel5.Text = "Operation Center Quick Reference"
        End If

        Dim MyData As String
        Dim suchString, MyData2 As String

        ' Checks the package once at startup, so a missing or damaged file ends the application
        ' before any topic is requested.
        FileOpen(1, My.Application.Info.DirectoryPath & "\OCx64-x86.och", OpenMode.Input)
        MyData = LineInput(1)
        suchString = LineInput(1)
        MyData2 = Decode(suchString)

        FileClose(1)
        If MyData = "#Operation_Center_x64_x86_Platform_Help_Package" And MyData2 = "Decoder_Check" Then

        Else
            MsgBox("Die Hilfedatei ist beschädigt oder fehlt.", MsgBoxStyle.Critical, Me.Text)
            Application.Exit()
            Exit Sub
        End If

        ' A Font_Size of 9 or more gives 9-point links and tier 1; anything lower, or the default
        ' 8 when unset, gives 8-point links and tier 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            LinkLabel2.Font = New Font(LinkLabel2.Font.Name, 9)
            LinkLabel3.Font = New Font(LinkLabel3.Font.Name, 9)
            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 9)
            LinkLabel5.Font = New Font(LinkLabel5.Font.Name, 9)
            lastfontart = 1
        Else
            LinkLabel2.Font = New Font(LinkLabel2.Font.Name, 8)
            LinkLabel3.Font = New Font(LinkLabel3.Font.Name, 8)
            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 8)
            LinkLabel5.Font = New Font(LinkLabel5.Font.Name, 8)
            lastfontart = 0
        End If
        ' Fits the flow panel to Panel2 once before the first paint.
        Form1_Resize(Me, e)

        ' A command-line argument is treated as a topic id and shown immediately. noCommand then
        ' stays 0, so back or Backspace closes the window. Without an argument, Timer1 later puts
        ' focus in the search box.
        If Command() = "" Then
            noCommand = 1
            Timer1.Enabled = True
        Else
            Hilfethema(Command())
        End If
        ' Alternate color scheme: the panels take Form2's background, and every link state uses
        ' the same light color as the styled links in Hilfethema.
        If Form2.isOn.Text = "1" Then
            Me.BackColor = Form2.BackColor
            RichTextBox1.BackColor = Form2.BackColor
            Panel1.BackColor = Form2.BackColor
            Panel2.BackColor = Form2.BackColor
            Panel8.BackColor = Form2.BackColor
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
            LinkLabel8.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel8.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel8.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel11.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel11.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel11.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        ' Starts the polling that follows Font_Size changes made elsewhere.
        Timer3.Enabled = True
    End Sub
    ''' <summary>
    ''' Reverses the package's per-character shift. Characters at odd positions (1st, 3rd, ...) are
    ''' lowered by 3 code points, and those at even positions by 1. For example, "Ij" becomes "Fi".
    ''' An empty string returns "".
    ''' </summary>
    Function Decode(s As String)
        On Error Resume Next
        Dim c, d As Integer
        Dim m2 As String
        c = 0
        m2 = ""
        For d = 1 To Len(s)
            If c = 1 Then
                ' Right of Left(s, d) with length 1 is the d-th character of s.
                m2 = m2 & Chr(Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(s, d), 1)) - 1)
                c = 0
            Else
                m2 = m2 & Chr(Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(s, d), 1)) - 3)
                c = 1
            End If
        Next
        Decode = m2
    End Function
    ''' <summary>
    ''' On left click, shows topic 61 in the current language, the same topic as LinkLabel8 and
    ''' PictureBox3.
    ''' </summary>
    Private Sub Panel7_MouseDown(sender As Object, e As MouseEventArgs)
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("61EN")
        Else
            Hilfethema("61")
        End If
    End Sub
    ''' <summary>
    ''' Keeps equal margins on both sides of the flow panel and fills down to Panel2's bottom. For
    ''' example, a Panel2 width of 600 and Left of 12 give a width of 576.
    ''' </summary>
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        FlowLayoutPanel1.Width = Panel2.Width - (FlowLayoutPanel1.Left * 2)
        FlowLayoutPanel1.Height = Panel2.Height - (FlowLayoutPanel1.Top)
        Refresh()
    End Sub
    ''' <summary>
    ''' Back/close button. An open result list is closed first. A topic shown in a window opened
    ''' without an argument returns to the topic panel; any other case ends the application.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If searchResult.Visible Then
            searchResult.Visible = False
            TextBox1.Focus()
            Exit Sub
        End If
        ' Hides the text box and brings back the topic panel, with focus in the search box.
        If RichTextBox1.Visible And noCommand = 1 Then
            Timer1_Tick(Me, e)
            FlowLayoutPanel1.Visible = False
            RichTextBox1.Visible = False
            Refresh()
            Panel8.Visible = True
            FlowLayoutPanel1.Visible = True
            TextBox1.Focus()
        Else
            Application.Exit()
        End If
    End Sub
    ''' <summary>
    ''' One-shot timer: it disables itself and puts focus in the search box. It is also called
    ''' directly to refocus after returning to the panel.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Polls the shared Quit_all setting so the form closes when another part of the program asks
    ''' all windows to quit.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Timer2.Enabled = False
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Setting noCommand to 1 lets even a window opened with an argument return to the topic panel
    ''' instead of exiting.
    ''' </summary>
    Private Sub HomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HomeToolStripMenuItem.Click
        On Error Resume Next
        If RichTextBox1.Visible Then
            Me.Cursor = Cursors.WaitCursor
            noCommand = 1
            Button1_Click(Me, e)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub
    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        openRef()
    End Sub
    ''' <summary>
    ''' Minimizes the help window and opens the quick-reference PDF for the current language from
    ''' the application folder; the path is quoted because it contains spaces.
    ''' </summary>
    Sub openRef()
        On Error Resume Next
        hideSearchRes()
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        If Form3.lang.Text = "1" Then
            Shell("explorer.exe """ & My.Application.Info.DirectoryPath & "\Operation Center Quick Reference.pdf""")
        Else
            Shell("explorer.exe """ & My.Application.Info.DirectoryPath & "\Operation Center Schnellreferenz.pdf""")
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Searches topic titles only, not body text. Matches go into two parallel lists: ListBox1
    ''' shows the title, and ListBox2 at the same index holds "title#id" for ListBox1_DoubleClick.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        Dim suchString As String
        Dim myData, lastMyData As String
        Dim ckData As Object
        Dim count = 0

        FileOpen(1, My.Application.Info.DirectoryPath & "\OCx64-x86.och", OpenMode.Input)
        lastMyData = LineInput(1)
        Dim mysString = LineInput(1)
        myData = Decode(mysString)
        If lastMyData = "#Operation_Center_x64_x86_Platform_Help_Package" And myData = "Decoder_Check" Then

        Else
            FileClose(1)
            MsgBox("Die Hilfedatei ist beschädigt oder fehlt.", MsgBoxStyle.Critical, Me.Text)
            Application.Exit()
            Exit Sub
        End If

        ' When an entry has no title and its next line is already the following marker, that line
        ' is kept for the next pass. Without this, the following entry would be skipped.
        Dim reuseLine As Boolean = False
        Do While Not EOF(1) 'Bis zum Ende der Datei
            If reuseLine Then
                reuseLine = False
            Else
                lastMyData = LineInput(1)
                myData = Decode(lastMyData)
            End If
            If myData = "#e" Then

                Dim myThma = LineInput(1)
                suchString = Decode(myThma)

                lastMyData = LineInput(1)
                myData = Decode(lastMyData)

                ckData = 0

                ' A marker in place of a title means the entry has no title to match.
                If lastMyData = "#e" Or myData = "#e" Then
                    reuseLine = (myData = "#e")
                Else
                    If suchString = "24" Or suchString = "24EN" Or suchString = "54" Or suchString = "54EN" Then
                        ' Both sides are lowercased. The space added in front means a term that
                        ' starts with a space matches a title's first word: " ed" finds "editor".
                        ' These entries are plain, so their raw line is used.
                        ckData = InStr(" " & LCase(lastMyData), LCase(TextBox1.Text), CompareMethod.Text)
                        If ckData > 0 Then
                            ListBox1.Items.Add(lastMyData)
                            ListBox2.Items.Add(lastMyData & "#" & suchString)
                        End If
                    Else
                        ckData = InStr(" " & LCase(myData), LCase(TextBox1.Text), CompareMethod.Text)
                        If ckData > 0 Then
                            ListBox1.Items.Add(myData)
                            ListBox2.Items.Add(myData & "#" & suchString)
                        End If
                    End If
                End If
            End If
        Loop
        FileClose(1)

        ' With no match, only a message appears. Otherwise the first result is selected and
        ' focused, so Enter opens it.
        If ListBox1.Items.Count = 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("No matching help topics were found.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Es wurden keine passenden Hilfethemen gefunden.", MsgBoxStyle.Critical, Me.Text)
            End If
        Else
            searchResult.Visible = True
            ListBox1.SelectedIndex = 0
            ListBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Backspace while reading a topic works like the back button.
    ''' </summary>
    Private Sub RichTextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Back Then
            Button1_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Quote characters are removed so the link text stays a single quoted argument to explorer.
    ''' </summary>
    Private Sub RichTextBox1_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles RichTextBox1.LinkClicked
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell("explorer """ & e.LinkText.Replace("""", "") & """")
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' The first click in a window starts Timer4 and resets the count; each left click adds one.
    ''' The caret position is then tested against the link ranges styled for the current topic.
    ''' </summary>
    Private Sub RichTextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles RichTextBox1.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        If Not Timer4.Enabled Then
            clickCnt = 0
            Timer4.Enabled = True
        End If
        clickCnt += 1

        If currID = "00" Then
            If RichTextBox1.SelectionStart >= 1248 And RichTextBox1.SelectionStart <= 1274 Then
                Me.Cursor = Cursors.WaitCursor
                ' Opens the link address of the introduction topic through explorer.
                Shell("explorer.exe ""http://goto.oc-links.example/092.html""")
                Me.Cursor = Cursors.Arrow
            End If
        End If
        If currID = "00EN" Then
            If RichTextBox1.SelectionStart >= 1019 And RichTextBox1.SelectionStart <= 1043 Then
                Me.Cursor = Cursors.WaitCursor
                Shell("explorer.exe ""http://goto.oc-links.example/093.html""")
                Me.Cursor = Cursors.Arrow
            End If
        End If
        If currID = "59EN" Then
            ' Either styled range in the English topic 59EN opens the topic "59".
            If RichTextBox1.SelectionStart >= 363 And RichTextBox1.SelectionStart <= 388 Or RichTextBox1.SelectionStart >= 535 And RichTextBox1.SelectionStart <= 565 Then
                RichTextBox1.Visible = False
                Hilfethema("59")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gets the id from the end of the hidden "title#id" entry: the last two characters, or the
    ''' last four when those end in "EN". For example, "The Editor#44EN" gives "44EN", and "The
    ''' Editor#44" gives "44".
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        On Error Resume Next
        Dim myStr As String
        myStr = Microsoft.VisualBasic.Right(ListBox2.Items.Item(ListBox1.SelectedIndex).ToString, 2)
        If myStr = "EN" Then
            myStr = Microsoft.VisualBasic.Right(ListBox2.Items.Item(ListBox1.SelectedIndex).ToString, 4)
        End If
        Hilfethema(myStr)
        searchResult.Visible = False
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' While the search box has focus, Enter runs the search.
        Me.AcceptButton = Button2
        TextBox1.SelectAll()
    End Sub
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus, Button2.LostFocus
        On Error Resume Next
        ' Mono makes the accept button active on Enter before it clicks it, so it stays until Button2 loses focus.
        If Me.ActiveControl IsNot Button2 Then Me.AcceptButton = Nothing
    End Sub
    ''' <summary>
    ''' The search button stays disabled while the search box is empty.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        If TextBox1.Text = "" Then
            Button2.Enabled = False
        Else
            Button2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in the result list opens the selected topic, like a double click.
    ''' </summary>
    Private Sub ListBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListBox1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            ListBox1_DoubleClick(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Left click shows topic 59, with the EN suffix in English.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("59EN")
        Else
            Hilfethema("59")
        End If
    End Sub

    ''' <summary>
    ''' Developer information is the N2 download.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        Hilfethema("N2")
    End Sub

    ''' <summary>
    ''' The FAQ is the N1 download.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        Hilfethema("N1")
    End Sub

    ''' <summary>
    ''' Reapplies the link font size only when the Font_Size tier differs from lastfontart. A value
    ''' below 8 is not caught by the early exits, so it re-applies 8 points on every tick. A topic
    ''' already shown keeps its sizes until the next Hilfethema call.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastfontart = 1 Then
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastfontart = 0 Then
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            LinkLabel2.Font = New Font(LinkLabel2.Font.Name, 9)
            LinkLabel3.Font = New Font(LinkLabel3.Font.Name, 9)
            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 9)
            LinkLabel5.Font = New Font(LinkLabel5.Font.Name, 9)
            lastfontart = 1
        Else
            LinkLabel2.Font = New Font(LinkLabel2.Font.Name, 8)
            LinkLabel3.Font = New Font(LinkLabel3.Font.Name, 8)
            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 8)
            LinkLabel5.Font = New Font(LinkLabel5.Font.Name, 8)
            lastfontart = 0
        End If
    End Sub

    ''' <summary>
    ''' Clicking an empty part of the topic panel closes the search results.
    ''' </summary>
    Private Sub FlowLayoutPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles FlowLayoutPanel1.MouseDown
        On Error Resume Next
        hideSearchRes()
    End Sub

    Private Sub Panel8_MouseDown1(sender As Object, e As MouseEventArgs) Handles Panel8.MouseDown
        On Error Resume Next
        hideSearchRes()
    End Sub
    ''' <summary>
    ''' Closes the result list if it is open and returns focus to the search box; it does nothing
    ''' when the list is hidden.
    ''' </summary>
    Sub hideSearchRes()
        On Error Resume Next
        If searchResult.Visible Then
            searchResult.Visible = False
            TextBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Copies the selection, or the whole topic text when nothing is selected.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        If RichTextBox1.SelectionLength > 0 Then
            Clipboard.Clear()
            Clipboard.SetText(RichTextBox1.SelectedText)
        Else
            Clipboard.Clear()
            Clipboard.SetText(RichTextBox1.Text)
        End If
    End Sub
    ''' <summary>
    ''' Left click shows the introduction topic 00 in the current language.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("00EN")
        Else
            Hilfethema("00")
        End If
    End Sub
    ''' <summary>
    ''' Left click shows topic 01 in the current language.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("01EN")
        Else
            Hilfethema("01")
        End If
    End Sub
    ''' <summary>
    ''' Left click shows topic 61 in the current language.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("61EN")
        Else
            Hilfethema("61")
        End If
    End Sub
    ''' <summary>
    ''' Left click shows topic 62 in the current language.
    ''' </summary>
    Private Sub LinkLabel10_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("62EN")
        Else
            Hilfethema("62")
        End If
    End Sub
    ''' <summary>
    ''' Left click shows topic 44 in the current language.
    ''' </summary>
    Private Sub LinkLabel9_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("44EN")
        Else
            Hilfethema("44")
        End If
    End Sub
    ''' <summary>
    ''' Left click shows topic 50 in the current language.
    ''' </summary>
    Private Sub LinkLabel11_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("50EN")
        Else
            Hilfethema("50")
        End If
    End Sub
    ''' <summary>
    ''' The pictures repeat their links: this one shows topic 00.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("00EN")
        Else
            Hilfethema("00")
        End If
    End Sub
    ''' <summary>
    ''' Shows topic 01, like LinkLabel7.
    ''' </summary>
    Private Sub PictureBox2_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox2.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("01EN")
        Else
            Hilfethema("01")
        End If
    End Sub
    ''' <summary>
    ''' Shows topic 61, like LinkLabel8.
    ''' </summary>
    Private Sub PictureBox3_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("61EN")
        Else
            Hilfethema("61")
        End If
    End Sub
    ''' <summary>
    ''' Shows topic 44, like LinkLabel9.
    ''' </summary>
    Private Sub PictureBox4_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox4.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("44EN")
        Else
            Hilfethema("44")
        End If
    End Sub
    ''' <summary>
    ''' Shows topic 50, like LinkLabel11.
    ''' </summary>
    Private Sub PictureBox5_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox5.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("50EN")
        Else
            Hilfethema("50")
        End If
    End Sub
    ''' <summary>
    ''' Shows topic 62, like LinkLabel10.
    ''' </summary>
    Private Sub PictureBox6_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox6.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("62EN")
        Else
            Hilfethema("62")
        End If
    End Sub

    ''' <summary>
    ''' The click window ends here: three or more left clicks while a topic was shown act as back.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        If RichTextBox1.Visible And clickCnt >= 3 Then
            Button1_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Topic 74 is the one whose "#TAB#" placeholders and tab stops Hilfethema handles.
    ''' </summary>
    Private Sub LinkLabel12_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("74EN")
        Else
            Hilfethema("74")
        End If
    End Sub

    ''' <summary>
    ''' Shows topic 74, like LinkLabel12.
    ''' </summary>
    Private Sub PictureBox8_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox8.MouseDown
        On Error Resume Next
        If Not e.Button = Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        hideSearchRes()
        If Form3.lang.Text = "1" Then
            Hilfethema("74EN")
        Else
            Hilfethema("74")
        End If
    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged
    End Sub

End Class
