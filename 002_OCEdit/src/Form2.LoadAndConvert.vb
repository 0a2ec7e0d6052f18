' Sets up the editor window at startup and switches it between plain-text, rich-text and CSV
' modes. Form2_Load runs a fixed sequence: hand-off to another program, the quit flag, language,
' startup checks, folders, view-only detection, plain-text conversion, loading the command-line
' file, English labels and finally the timers. Several form-level flags are shared by all four
' methods: isViewOnly, isRichtext, isCSV, changed, commandCopy and freshWindow. convertToText runs
' during load before any file is opened, and each conversion method ends with convertToViewOnly
' when isViewOnly is 1.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs under On Error Resume Next, so any failing statement is skipped and the next one runs.
    ''' For example, if OCx64-x86.inf cannot be read, aus stays Nothing, and the comparison that
    ''' follows still treats it as a mismatch.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' An empty Individual_Editor setting falls through to normal startup. A non-empty one may
        ' hand the launch to that program instead.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "") = "" Then
        Else
            ' A command line ending in "/v" (any case) marks a view-only launch, and view-only
            ' launches are never handed off.
            If LCase(Microsoft.VisualBasic.Right(Command, 2)) <> "/v" Then
                If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "")) = True Then
                    Me.Cursor = Cursors.WaitCursor
                    ' The stored path is quoted and the whole command line is passed to it
                    ' unchanged. This instance then exits, so only the other program handles the
                    ' file. If the stored path does not exist, loading continues here.
                    Shell(Chr(34) + GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "") + Chr(34) + " " + Command, AppWinStyle.NormalFocus)
                    Me.Cursor = Cursors.Arrow
                    Application.Exit()
                    Exit Sub
                End If
            End If
        End If

        ' Quit_all is read from the Temporary section. A value of 1 closes the editor before
        ' anything else is set up.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            Exit Sub
        End If

        ' Only the exact value "EN" switches Form3.lang to "1". Every later language branch tests
        ' that text, so any other value leaves the German texts.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language") = "EN" Then Form3.lang.Text = "1"

        Dim Count As Integer = 0
        Dim drives() As DriveInfo
        Dim drive As DriveInfo

        ' Array für alle Laufwerke abrufen
        drives = DriveInfo.GetDrives

        ' Bei jedem Laufwerk...
        Dim aus As String

        For Each drive In drives
            ' Only the first two characters (drive letter and colon) of each drive are compared
            ' with the program folder. Count becomes 1 when the program runs from a drive that is
            ' not DriveType.Fixed.
            If LCase(Microsoft.VisualBasic.Left(drive.Name, 2)) = LCase(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 2)) Then
                If drive.DriveType <> DriveType.Fixed Then
                    Count = 1
                End If
            End If
        Next
        If Count = 1 Then
            ' File number 19 is opened, only its first line is read, and the file is closed
            ' straight away.
            FileOpen(19, My.Application.Info.DirectoryPath + "\OCx64-x86.inf", OpenMode.Input)
            aus = LineInput(19)
            FileClose(19)
            ' Any line other than the expected fixed string ends the process with End.
            If aus <> "6400000008020400800000000105a_00000000ccccc813000000000007800" Then
                Application.Exit()
                End
            End If
        Else
            ' Both settings use defaults, so a missing "$$$" value equals its default, and a
            ' missing Day is read as 22, which is greater than 21. With neither key present, the
            ' condition is true and the expiry message is shown.
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
                ' View-only launches skip the expiry message and exit.
                If LCase(Microsoft.VisualBasic.Right(Command, 2)) <> "/v" Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", vbCritical, "Operation Center")
                    Else
                        MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", vbInformation, "Operation Center")
                    End If
                    Application.Exit()
                    End
                End If
            End If
        End If
10:     setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))

        ' MkDir raises an error when the folder already exists. On Error Resume Next swallows it,
        ' so later starts continue normally.
        MkDir(SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\")
        MkDir(SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\")
        If LCase(Microsoft.VisualBasic.Right(Command, 2)) = "/v" Then
            isViewOnly = 1
            ' Only the last two characters are removed. Everything before "/v" is kept as the path
            ' to open.
            commandCopy = Microsoft.VisualBasic.Left(Command, Len(Command) - 2)
        Else
            commandCopy = Command()
        End If
        Form60.checkContrast()
        loadDesign()

        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Augenschonend", 0) = 1 Then
            AugenschonendeFarbpaletteToolStripMenuItem_Click(Me, e)
        End If

        '--------------------

        With ComboBox1
            .Items.Clear()
            .Items.Add("Position")

            If Form3.lang.Text = "1" Then
                .Items.Add("Line")
            Else
                .Items.Add("Zeile")
            End If
            .Text = "Position"
        End With

        ' In view mode every paragraph gets a 76-pixel indent on both sides. The selection is then
        ' collapsed to length 0 so nothing stays highlighted.
        If LCase(Microsoft.VisualBasic.Right(Command, 2)) = "/v" Then
            RichTextBox1.SelectAll()
            RichTextBox1.SelectionIndent = 76
            RichTextBox1.SelectionRightIndent = 76
            RichTextBox1.SelectionLength = 0
        End If

        ' Clears the undo history, so the setup changes made above cannot be undone by the user.
        RichTextBox1.ClearUndo()

        changed = 0
        If isViewOnly = 1 Then
            If Form3.lang.Text = "1" Then
                Me.Text = "untitled – View"
            Else
                Me.Text = "unbenannt – Betrachten"
            End If
        Else
            If Form3.lang.Text = "1" Then
                Me.Text = "untitled – Edit"
            Else
                Me.Text = "unbenannt – Bearbeiten"
            End If
        End If
        updateStatus()

        ' A stored 0 is first rewritten as 1, and then the menu click handler is invoked. The
        ' status display setting below follows the same pattern.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 1) = 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 1)
            SeitenbreiteBegrenzenToolStripMenuItem_Click(Me, e)
        End If

        ' Runs before any file is loaded, so the empty box already carries Form3.fontTemplate's
        ' font and isRichtext is 0.
        convertToText()

        ' With no command-line argument, the window is marked fresh. Both the text box and the
        ' grid take their font size from SeitenbreiteBegrenzenToolStripMenuItem.
        If commandCopy = "" Then
            freshWindow = 1
            RichTextBox1.Font = New Font(RichTextBox1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size)
            DataGridView1.Font = New Font(DataGridView1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size)

        Else
            If My.Computer.FileSystem.FileExists((commandCopy)) = True Then
                loadAtStart(commandCopy)
            Else
                ' The missing-file message is titled View or Edit (Betrachten or Bearbeiten) to
                ' match the launch mode. The editor then exits instead of opening empty.
                If LCase(Microsoft.VisualBasic.Right(Command, 2)) = "/v" Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("The file " + Chr(34) + commandCopy + Chr(34) + " does not exist anymore.", vbCritical, "View")
                    Else
                        MsgBox("Die Datei " + Chr(34) + commandCopy + Chr(34) + " existiert nicht mehr.", vbCritical, "Betrachten")
                    End If
                Else
                    If Form3.lang.Text = "1" Then
                        MsgBox("The file " + Chr(34) + commandCopy + Chr(34) + " does not exist anymore.", vbCritical, "Edit")
                    Else
                        MsgBox("Die Datei " + Chr(34) + commandCopy + Chr(34) + " existiert nicht mehr.", vbCritical, "Bearbeiten")
                    End If
                End If
                ' changed is cleared before Application.Exit, so the form closes with no pending
                ' change.
                changed = 0
                Application.Exit()
                Exit Sub
            End If
        End If
        ' Reset after loading, so text placed into the editor by loading does not count as a user
        ' edit.
        changed = 0

        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", 1) = 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", 1)
            StatusanzeigeToolStripButton_Click(Me, e)
        Else
            updateStatus()
        End If

        'viewOnly
        'Jegliche Formatierungsmöglichkeit nehmen'
        If isViewOnly = 1 Then
            ' View-only mode hides the professional-editing button. The Editor_Prof setting is
            ' consulted only for editable windows.
            ToolStripButton11.Visible = False
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Prof", 0) = 1 Then
                professionalBar.Visible = True
                ToolStripButton11.Checked = True
            End If
        End If

        ' Panel3 is offset by one toolstripLeft width when the menu is always shown, and by two
        ' widths otherwise.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            MenuStrip1.Visible = True
            Panel3.Left = Form3.toolstripLeft.Width
        Else
            Panel3.Left = Form3.toolstripLeft.Width * 2
        End If

        ' Only the English case relabels controls. In the German case the existing texts are kept.
        If Form3.lang.Text = "1" Then
            DateiToolStripMenuItem.Text = "&File"
            BearbeitenToolStripMenuItem.Text = "&Edit"
            SuchenToolStripMenuItem1.Text = "&Search"
            ExtrasToolStripMenuItem.Text = "E&xtras"
            EinfügenToolStripMenuItem1.Text = "&Insert"
            FormatToolStripMenuItem.Text = "Forma&t"

            NeuToolStripMenuItem1.Text = "&New"
            ÖffnenToolStripMenuItem1.Text = "&Open..."
            SpeichernToolStripMenuItem1.Text = "&Save"
            SpeichernunterToolStripMenuItem.Text = "S&ave As..."
            DruckenToolStripMenuItem1.Text = "&Print..."
            EigenschaftenToolStripMenuItem.Text = "P&roperties"
            SchließenToolStripMenuItem.Text = "&Close"

            'Bearbeiten
            RückgängigToolStripMenuItem1.Text = "&Undo"
            WiederholenToolStripMenuItem1.Text = "&Redo"
            AusschneidenToolStripMenuItem1.Text = "Cu&t"
            EinfügenToolStripMenuItem2.Text = "&Paste"
            KopierenToolStripMenuItem1.Text = "&Copy"
            LöschenToolStripMenuItem1.Text = "&Delete"
            OhneFormatierungToolStripMenuItem.Text = "&Without Formatting"
            KopierenToolStripMenuItem2.Text = "&Copy"
            EinfügenToolStripMenuItem3.Text = "&Paste"
            AllesmarkierenToolStripMenuItem.Text = "Select &All"
            AuswahlvorÄnderungenSchützenToolStripMenuItem.Text = "&Protect Selection from Changes"
            SuchenToolStripMenuItem2.Text = "&Find..."
            ErsetzenToolStripMenuItem1.Text = "&Replace..."
            GeheZuToolStripMenuItem1.Text = "&Go To..."
            AnsichtToolStripMenuItem.Text = "&View"
            AugenschonendeFarbpaletteToolStripMenuItem.Text = "&Eye-Friendly Color Palette"
            LesemodusToolStripMenuItem.Text = "&Reading Mode"

            'Format
            AufzählungszeichenToolStripMenuItem.Text = "&Bullet Points"
            DatumUhrzeitToolStripMenuItem.Text = "&Date && Time..."
            BildToolStripMenuItem.Text = "&Image..."
            ZeichenToolStripMenuItem.Text = "&Special Character..."
            SchriftartToolStripMenuItem.Text = "&Font..."
            AbsatzToolStripMenuItem.Text = "&Paragraph..."
            AusrichtungToolStripMenuItem.Text = "&Aligmnent"
            LinksbündigToolStripMenuItem.Text = "&Left"
            RechtsbündigToolStripMenuItem.Text = "&Right"
            ZentriertToolStripMenuItem.Text = "&Center"

            'Extras
            GroßUndKleinschreibungToolStripMenuItem.Text = "&Upper and Lower Case"
            InGroßbuchstabenUmwandelnToolStripMenuItem.Text = "Convert to &Upper Case"
            InKleinbuchstabenUmwandelnToolStripMenuItem.Text = "Convert to &Lower Case"
            DenErstenBuchstabenGroßschreibenToolStripMenuItem.Text = "Convert &First Letter to Upper Case"
            AnomalienKorrigierenToolStripMenuItem.Text = "Remove &Anomalies..."
            HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Text = "&Find Frequent Spelling Mistakes..."
            AufOffeneKlammernPrüfenToolStripMenuItem.Text = "Check for Open &Brackets"

            SortierenToolStripMenuItem.Text = "S&ort..."
            ASCIICodeTabelleToolStripMenuItem.Text = "&ASCII Code Table"
            SymboleUndEmojisToolStripMenuItem.Text = "&Symbols and Emojis"
            TextbausteineToolStripMenuItem.Text = "&Text Modules"
            ErweiterteZwischenablageToolStripMenuItem.Text = "E&xtended Clipboard"
            OperationCenterHilfeToolStripMenuItem.Text = "Operation Center &Help"

            SeitenbreiteBegrenzenToolStripMenuItem.Text = "&Limit Page Width"
            StatusanzeigeToolStripButton.Text = "&Status Display"

            ToolStripLabel2.Text = "   Upper and Lower Case:"
            ToolStripButton7.Text = "   Convert to &Lower Case"
            ToolStripButton8.Text = "   Convert to &Upper Case"
            ToolStripButton6.Text = "   Convert &First Letter to Upper Case"
            ToolStripButton5.Text = "   Sort..."
            ToolStripButton9.Text = "   Add Text at the Beginning of Every Line..."
            ToolStripButton10.Text = "   Add Text at the End of Every Line..."
            ToolStripButton12.Text = "   Remove Duplicates..."
            ToolStripButton13.Text = "   Select All"
            ToolStripButton14.Text = "   Remove Line Breaks"
            ToolStripButton16.Text = "   Replace Line Breaks with Text..."

            ToolStripLabel3.Text = "   Editing Lists:"
            ToolStripButton17.Text = "   Remove Empty Lines"
            ToolStripButton18.Text = "   Remove Multiple Space Characters"

            ToolStripButton11.Text = "&Professional Editing"
            SyntaxHervorhebungToolStripButton.Text = "Syntax &Highlighting"
            ToolStripButton11.Text = "&Professional Editing"

            'Rechtsklickmenü
            RückgängigToolStripMenuItem.Text = "&Undo"
            WiederholenToolStripMenuItem.Text = "&Redo"
            AusschneidenToolStripMenuItem.Text = "Cu&t"
            EinfügenToolStripMenuItem.Text = "&Paste"
            KopierenToolStripMenuItem.Text = "&Copy"
            LöschenToolStripMenuItem.Text = "&Delete"
            SuchenToolStripMenuItem.Text = "&Find..."
            ErsetzenToolStripMenuItem.Text = "&Replace..."
            GeheZuToolStripMenuItem.Text = "&Go To..."

            ToolStripButton1.ToolTipText = "Copy"
            ToolStripButton2.ToolTipText = "Search"
            ToolStripButton20.ToolTipText = "Paste"
            ToolStripButton3.ToolTipText = "Delete"

            'Bar unten
            StatusanzeigeToolStripMenuItem.Text = "&Status Display"
            ProfessionelleBearbeitungToolStripMenuItem.Text = "&Professional Editing"

            'NEU (englisch)
            TabPage1.Text = "Find"
            TabPage2.Text = "Replace"
            TabPage3.Text = "Go To"
            Button2.Text = "Cancel"
            Button5.Text = "Cancel"
            Button8.Text = "Cancel"
            Button7.Text = "&Count all appearances"
            Button9.Text = "&Replace"
            Button4.Text = "Replace &all"
            LinkLabel1.Text = "Clear both input fields"
            Label1.Text = "Find what:"
            CheckBox1.Text = "&Match case"
            CheckBox2.Text = "&Match case"
            Label2.Text = "Find what:"
            Label3.Text = "Replace with:"
            Label5.Text = "Unit:"
            Label4.Text = "Value:"
            ToolStripButton4.ToolTipText = "Save"

            ToolStripButton1.ToolTipText = "Copy"
            ToolStripButton20.ToolTipText = "Paste"
            ToolStripButton3.ToolTipText = "Delete"
            ToolStripButton2.ToolTipText = "Search"

            Label14.Text = "Apparently, this file is UTF-8 encoded, which can lead to display errors with special characters."
            LinkLabel2.Text = "Open this file with UTF-8 now"

        End If

        ' Positioned after the label texts are set, so Label14's current width is used. The gap
        ' equals Label14.Left; for example, Left 10 and Width 300 give LinkLabel2.Left = 320.
        LinkLabel2.Left = (Label14.Left * 2) + Label14.Width

        ' When the "$$$" setting equals a second fixed string, the Extended Clipboard and Text
        ' Modules items are hidden and ToolStrip2 is disabled.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then

            ErweiterteZwischenablageToolStripMenuItem.Visible = False
            TextbausteineToolStripMenuItem.Visible = False
            ToolStrip2.Enabled = False

        End If
        Dim tt As New ToolTip()
        If Form3.lang.Text = "1" Then
            tt.SetToolTip(PictureBox9, "Close")
        Else
            tt.SetToolTip(PictureBox9, "Schließen")
        End If

        Dim bbb As Integer = 0

        ' Syntax highlighting from the settings is applied only when dateiName does not end in
        ' .txt, .rtf or .csv (any case). bbb remembers this so Timer6 can be started at the very
        ' end.
        If LCase(Microsoft.VisualBasic.Right(dateiName, 4)) = ".txt" Or LCase(Microsoft.VisualBasic.Right(dateiName, 4)) = ".rtf" Or LCase(Microsoft.VisualBasic.Right(dateiName, 4)) = ".csv" Then
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 0) = 1 Then
                SyntaxHervorhebungToolStripButton.Checked = True
                bbb = 1
            End If
        End If

        limiterLeft.Width = 1
        limiterRight.Width = 1
        ' Records the form size as it stands after all the setup above.
        standardWidth = Me.Width
        standardHeight = Me.Height

        ' Runs Timer5's handler once immediately, so its work is done before the timer itself is
        ' enabled below.
        Timer5_Tick(Me, e)

        ' DeleteSetting raises an error if the key is absent. On Error Resume Next ignores that.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "is_UTF8")

        'Fenster ein Stück weit einblenden, dann die weitere Schritte ausführen
        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) = 1 Then
            ' Without fading, a transparent look is set as opacity 0.99, otherwise the form is
            ' fully opaque.
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Opacity = 0.99
            Else
                Opacity = 1
            End If
        Else
            ' With fading, the form is shown and Timer8 is started. The loop pumps messages until
            ' Timer8.Enabled becomes False, so the timers below start only after that.
            Me.Show()
            Application.DoEvents()
            Timer8.Enabled = True 'Timer, der wartet, bis die Form eingeblendet ist
            Do
                Application.DoEvents()
                If Timer8.Enabled = False Then Exit Do
            Loop
        End If
20:     Timer3.Enabled = True
        Timer4.Enabled = True
        Timer5.Enabled = True
        ' Timer6 is started only when syntax highlighting was switched on above.
        If bbb = 1 Then
            Timer6.Enabled = True
        End If


    End Sub
    ''' <summary>
    ''' Sets isRichtext to 1. Only in view-only mode does it call convertToViewOnly and swap the
    ''' paste menu items: it shows "Without Formatting" and ToolStripMenuItem8 and hides
    ''' EinfügenToolStripMenuItem3. In an editable window it only sets the flag.
    ''' </summary>
    Public Sub convertToRichtext()
        On Error Resume Next
        isRichtext = 1
        If isViewOnly = 1 Then
            convertToViewOnly()
            OhneFormatierungToolStripMenuItem.Visible = True
            EinfügenToolStripMenuItem3.Visible = False
            ToolStripMenuItem8.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Removes formatting by round-tripping the text through Form3.editField. The plain Text is
    ''' copied there, all of it gets the template font, and the resulting Rtf replaces
    ''' RichTextBox1's content.
    ''' </summary>
    Public Sub convertToText()
        On Error Resume Next
        isRichtext = 0

        SyntaxHervorhebungToolStripButton.Enabled = True

        ' The selection is saved because assigning Rtf replaces the content and loses the caret.
        ' It is restored afterwards at the same character offsets.
        Dim curStart As Integer
        Dim curLength As Integer
        curStart = RichTextBox1.SelectionStart
        curLength = RichTextBox1.SelectionLength
        Form3.editField.Text = RichTextBox1.Text
        Form3.editField.SelectAll()
        Form3.editField.SelectionFont = Form3.fontTemplate.Font
        RichTextBox1.Rtf = Form3.editField.Rtf
        RichTextBox1.SelectionStart = curStart
        RichTextBox1.SelectionLength = curLength

        ' Highlighting runs after the Rtf replacement, because the replacement discards any
        ' earlier colouring. View-only setup comes last for the same reason.
        syntaxHervorhebung()
        If isViewOnly = 1 Then
            convertToViewOnly()
        End If

    End Sub
    ''' <summary>
    ''' Sets isCSV to 1 and moves editing from RichTextBox1 to DataGridView1, which is shown on top
    ''' and focused. Features that only apply to running text are hidden or disabled: replace,
    ''' formatting, sorting, page width, syntax highlighting and ToolStrip2.
    ''' </summary>
    Public Sub convertToCSV()
        On Error Resume Next
        isCSV = 1
        SeitenbreiteBegrenzenToolStripMenuItem.Enabled = False
        SyntaxHervorhebungToolStripButton.Enabled = False
        EinfügenToolStripMenuItem1.Visible = False
        FormatToolStripMenuItem.Visible = False
        AnomalienKorrigierenToolStripMenuItem.Visible = False
        HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Visible = False
        ToolStripMenuItem1.Visible = False
        SortierenToolStripMenuItem.Visible = False
        DataGridView1.Visible = True
        DataGridView1.BringToFront()
        RichTextBox1.Visible = False
        DataGridView1.Focus()
        ToolStrip2.Enabled = False
        ErsetzenToolStripMenuItem1.Visible = False
        ErsetzenToolStripMenuItem.Visible = False
        ' Removes the Replace tab by its key, so only Find and Go To remain in TabControl1.
        TabControl1.TabPages.RemoveByKey("TabPage2")
        LesemodusToolStripMenuItem.Visible = False
        AllesmarkierenToolStripMenuItem.Enabled = False
        AuswahlvorÄnderungenSchützenToolStripMenuItem.Enabled = False
        AufOffeneKlammernPrüfenToolStripMenuItem.Visible = False
        Button7.Enabled = False
        ' Go To in grid mode offers only the Line unit. The Position entry added during load is
        ' cleared here.
        With ComboBox1
            .Items.Clear()
            If Form3.lang.Text = "1" Then
                .Items.Add("Line")
                .Text = "Line"
            Else
                .Items.Add("Zeile")
                .Text = "Zeile"
            End If

        End With


        ' View-only setup runs after the grid is in place, as the other conversion methods also
        ' do.
        If isViewOnly = 1 Then
            convertToViewOnly()
        End If

    End Sub
End Class
