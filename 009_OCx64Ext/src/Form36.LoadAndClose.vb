' Sets up the search window, starts a file or description search, and handles closing. The load
' handler localizes the texts, applies stored settings and DPI scaling, sets selPath to the
' Documents folder, and arms Timer2 when a search switch was passed on the command line. Button2's
' click handler checks the input and hides the form's controls. It then hands the search to Form3
' by setting Form3's text fields and calling cmdSearch_Click, and waits until Form3.GoOn reads
' "1". The closing handler uses the index date setting and the quitNow flag to decide whether to
' clear index data and exit the whole application.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Partial Public Class Form36
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays empty until the closing handler sets it to 1 just before Application.Exit, so a
    ''' repeated FormClosing pass returns at once.
    ''' </summary>
    Dim quitNow

    Private Sub Form36_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are skipped, so a missing temp file or setting does not stop the handler.
        On Error Resume Next
        ' Under Mono, Application.Exit raises this event again; the second pass ends here.
        If quitNow = 1 Then Exit Sub
        ' Set before the date check, so it is set on every close, including when the handler
        ' returns early.
        abbruchIndex = 1
        ' If the index date stored today equals the current DateString, the form just closes.
        ' Otherwise the date setting and the temp index file are removed and the whole application
        ' exits.
        If GetSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date", "") = DateString Then Exit Sub
        DeleteSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date")
        My.Computer.FileSystem.DeleteFile(WorkDir & "~indexedsearch.tmp")
        ' Must be set before Application.Exit, or the re-raised FormClosing would run the deletes
        ' and the exit again.
        quitNow = 1
        Application.Exit()
    End Sub

    Private Sub Form36_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' selPath always ends up with a trailing backslash, for example "...\Documents" becomes
        ' "...\Documents\". Button2 later passes it as Form3.dirPath.
        selPath = FileIO.SpecialDirectories.MyDocuments
        If Strings.Right(selPath, 1) = "\" Then
        Else
            selPath = selPath & "\"
        End If

        loadDesign()
        EinlesenLaufwerke()
        ' GetSetting returns a string, and the comparison with 1 coerces it. A missing setting
        ' defaults to 0, so hidden files stay unchecked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            CheckBox2.Checked = True
            CheckBox5.Checked = True
        End If
        ' At a DPI width of 120 the factor is 1.2, so a 100-pixel column becomes 120. Only columns
        ' 0 to 4 are scaled, and column 5 keeps its width.
        If Form1.dpiMeasure.Width > 100 Then
            For intI = 0 To 4
                ListView1.Columns(intI).Width = ListView1.Columns(intI).Width * (Form1.dpiMeasure.Width / 100)
            Next
        End If
        ' A language value of "1" replaces the designer texts with English ones. Any other value
        ' leaves the designer texts as they are.
        If Form1.lang.Text = "1" Then
            Me.Text = "Search"
            Label1.Text = "Normal Search"
            Label2.Text = "Search inside Descriptions"
            Label3.Text = "File name contains (e.g. ""Vacation"", ""*.txt""):"
            Label4.Text = "Text inside the file (optional):"
            Label5.Text = "Search in:"
            Label6.Text = "Last changed:"
            Label7.Text = "Size:"
            Label9.Text = ""
            Label11.Text = "Cancel"
            Label12.Text = "Back"
            Label13.Text = "Applications"
            Label15.Text = "Search using Indexing"
            Label16.Text = "Enter at least the first two letters of the file name:"
            Label17.Text = "The search index is updated once a day. Choose ""Update index now"" to update it manually."
            Button1.Text = "&Path..."
            Button2.Text = "Begin search"
            LinkLabel2.Text = "Documents"
            LinkLabel3.Text = "Update index now"
            CheckBox1.Text = "&Match case"
            CheckBox2.Text = "Include &hidden files"
            CheckBox3.Text = "&Name starts with the entered string"
            CheckBox4.Text = "&Also consider folder names"
            CheckBox5.Text = "Include &hidden files"
            ' Recomputed because the English CheckBox3 text changes its width. For example, Left
            ' 10, Width 150 and indexPanel.Left 20 put CheckBox4 at 180.
            CheckBox4.Left = CheckBox3.Left + CheckBox3.Width + indexPanel.Left
            ListView1.Columns(0).Text = "File name"
            ListView1.Columns(1).Text = "Folder"
            ListView1.Columns(2).Text = "Size"
            ListView1.Columns(3).Text = "Type"
            ListView1.Columns(4).Text = "Last modified"
            ListView1.Columns(5).Text = "Description"
            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenmitToolStripMenuItem.Text = "Open &with..."
            KopierenToolStripMenuItem.Text = "&Copy..."
            LöschenToolStripMenuItem.Text = "&Delete..."
            UmbenennenToolStripMenuItem.Text = "&Rename..."
            VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "&Create shortcut on Desktop"
            AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Text = "Save &application as bookmark"
        End If
        ' When Form60.isOn is "1", all three link labels use the same light color in every link
        ' state.
        If Form60.isOn.Text = "1" Then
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

        ' Cleared first so a repeated load does not add the date options twice. The first item,
        ' meaning no limit, is preselected.
        ComboBox2.Items.Clear()
        If Form1.lang.Text = "1" Then
            ComboBox2.Items.Add("No limitation")
            ComboBox2.Items.Add("today")
            ComboBox2.Items.Add("yesterday")
            ComboBox2.Items.Add("in the last 3 days")
            ComboBox2.Items.Add("in the last 7 days")
            ComboBox2.Items.Add("in the last 30 days")
            ComboBox2.Items.Add("this year")
            ComboBox2.Items.Add("last year")
            ComboBox2.Text = "No limitation"
        Else
            ComboBox2.Items.Add("Keine Einschränkung")
            ComboBox2.Items.Add("heute")
            ComboBox2.Items.Add("gestern")
            ComboBox2.Items.Add("in den letzten 3 Tagen")
            ComboBox2.Items.Add("in den letzten 7 Tagen")
            ComboBox2.Items.Add("in den letzten 30 Tagen")
            ComboBox2.Items.Add("in diesem Jahr")
            ComboBox2.Items.Add("im letzten Jahr")
            ComboBox2.Text = "Keine Einschränkung"
        End If

        ' The font size setting defaults to 8 when it is absent.
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
        If GetSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_begin", 0) = 1 Then
            CheckBox3.Checked = 1
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_Folders", 0) = 1 Then
            CheckBox4.Checked = 1
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
            ListView1.GridLines = True
        Else
            ListView1.GridLines = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
            ListView1.FullRowSelect = True
        Else
            ListView1.FullRowSelect = False
        End If
        ' The labels are disabled when the Boot value still equals its own default string and Day
        ' is above 21. An absent Day defaults to 22, which counts.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
            Label2.Enabled = False
            Label13.Enabled = False
            Label15.Enabled = False


        End If


        ListView1.Sorting = SortOrder.Ascending

        Timer1.Enabled = True
        'Wenn die Parameter die Suche bereits enthalten:
        If LCase(Command()) = "/search1" Or LCase(Command()) = "/search2" Or LCase(Command()) = "/search3" Then
            Timer2.Enabled = True
        End If
    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next

        'Unzulässige Eingaben abfangen
        If Not TextBox1.Text = "" Then
        Else
            If Form1.lang.Text = "1" Then
                MsgBox("Enter a search criteria.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Geben Sie ein Suchkriterium ein.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If


        ' selPath can change after load, so it is checked again here before any search starts.
        If Not IO.Directory.Exists(selPath) Then
            If Form1.lang.Text = "1" Then
                MsgBox("The selected path does not exist anymore. Please select another path.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der ausgewählte Pfad existiert nicht mehr. Bitte wählen Sie einen anderen Pfad.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If


        ' A disabled TextBox2 marks the description search, which skips the size check.
        If TextBox2.Enabled = False Then GoTo continue2
        ' The size check runs only when both size fields hold text. Val turns non-numeric text
        ' into 0, so "abc" counts as 0.
        If Not (Len(TextBox3.Text) > 0 And Len(TextBox4.Text) > 0) Then GoTo continue2
        'Unzulässige Eingaben abfangen

        If Val(TextBox3.Text) > Val(TextBox4.Text) Then
            If Form1.lang.Text = "1" Then
                MsgBox("Incorrect Input: The maximum size must not be less than the minimum size.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Fehlerhafte Eingabe: Die maximale Größe darf nicht kleiner als die minimale Größe sein.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
continue2:
        Me.Cursor = Cursors.WaitCursor
        Label1.Visible = False
        Label2.Visible = False
        Label13.Visible = False
        Label15.Visible = False
        Label11.Visible = True
        Button1.Visible = False
        Button2.Visible = False
        CheckBox1.Visible = False
        CheckBox2.Visible = False
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False

        ' Shrinks the panel to Label2's height plus its top margin on both sides, for example top
        ' 8 and height 20 give 36.
        Panel1.Height = Label2.Height + Label2.Top * 2
        searchBackground.Refresh()

        ListView1.Items.Clear()
        ListView1.View = View.Details

        'Suche!
        If TextBox2.Enabled = False Then
            ' abbruch is reset before each search and read after Form3 signals completion. A value
            ' of 1 leads to the cancel message and backButton.
            abbruch = 0
            Form3.CancelSearch.Text = "0"
            ListView1.Items.Clear()
            Form3.Close()
            ' Action 9 together with the fixed search spec "Descriptions.oc" asks Form3 for the
            ' description search. Action 8 below is the file-name search.
            Form3.Action.Text = "9"
            Form3.dirPath.Text = selPath
            Form3.txtSearchSpec.Text = "Descriptions.oc"
            Form3.cmdSearch_Click(Me, e)
            ' Waits until Form3.GoOn becomes "1". DoEvents keeps this form responsive meanwhile,
            ' and the loop has no timeout.
            Do Until Form3.GoOn.Text = "1"
                My.Application.DoEvents()
            Loop
            If abbruch = 1 Then
                Me.Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
                End If
                ' backButton is called on cancel instead of showing the empty result list.
                backButton()
                Exit Sub
            End If

            Label11.Visible = False
            Label12.Visible = True
            searchBackground.Visible = False
            ListView1.Visible = True


        Else

            abbruch = 0
            Form3.CancelSearch.Text = "0"
            ListView1.Items.Clear()
            Form3.Close()
            Form3.Action.Text = "8"
            Form3.dirPath.Text = selPath
            Form3.txtSearchSpec.Text = TextBox1.Text
            ' Appends a wildcard unless one ends the text already, so "Vacation" becomes
            ' "Vacation*" and "*.txt" stays as it is.
            If Strings.Right(Form3.txtSearchSpec.Text, 1) = "*" Then
            Else
                Form3.txtSearchSpec.Text = Form3.txtSearchSpec.Text & "*"
            End If

            Form3.cmdSearch_Click(Me, e)

            Do Until Form3.GoOn.Text = "1"
                My.Application.DoEvents()
            Loop
            If abbruch = 1 Then
                Me.Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
                End If
                backButton()
                Exit Sub
            End If


            Label11.Visible = False
            Label12.Visible = True
            searchBackground.Visible = False
            ListView1.Visible = True


            ListView1.Focus()
        End If
        ' Cleared after a finished search, so pressing Enter no longer triggers Button2. A
        ' cancelled search returns before this line and keeps the accept button.
        AcceptButton = Nothing
        Me.Cursor = Cursors.Arrow
    End Sub


End Class
