' Restores the main window at startup from per-user values that VB's GetSetting and SaveSetting
' keep under the "Operation Center x64 Platform" application name. The Load handler reads those
' values and fills path and flag fields on Form2 that later code reads. It then sizes lines,
' columns and the window, and applies saved options by calling the same click handlers the menus
' use. It translates texts when English is chosen and scales toolbar icons to the toolbar heights.
' Two flags, startUpCompleted and startUpFullyCompleted, mark how far startup has got, so other
' handlers can tell a load in progress from a finished one.
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports System.Threading.Thread
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Media
Imports System.Net.Mail

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every GetSetting below has the same application name, and values come back as strings.
    ''' Comparisons such as "= 1" or "&gt; 0" therefore depend on VB's implicit conversion of the
    ''' stored text to a number.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error makes execution go on with the next statement, so a bad stored value
        ' or a failing handler never stops the load. The property it would have set keeps its
        ' earlier value.
        On Error Resume Next
        ' The defaults differ ("-" against ""), so when neither key exists, as on a first start,
        ' the two values count as different and updateSelftestValues runs. It is skipped only when
        ' Update and Last_Update hold the same text.
        If GetSetting("Operation Center x64 Platform", "Boot", "Update", "-") = GetSetting("Operation Center x64 Platform", "Boot", "Last_Update", "") Then Else updateSelftestValues()
        ' These two Temporary keys are deleted at every start, so values written to them in an
        ' earlier run are never seen by this one.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst")
        ' The program folder and the per-user work folder under Documents are rewritten at every
        ' start, each with a trailing backslash, so readers of these keys can append file names
        ' directly.
        SaveSetting("Operation Center x64 Platform", "Boot", "Dir", My.Application.Info.DirectoryPath & "\")
        SaveSetting("Operation Center x64 Platform", "Boot", "WorkDir", FileIO.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform" & "\" & "User" & "\")
        ' Stored as width "x" height of the primary screen, for example "1920x1080".
        oldRes = Screen.PrimaryScreen.Bounds.Width.ToString & "x" & Screen.PrimaryScreen.Bounds.Height.ToString

        ' navHeight0 keeps Nav's own height, and navHeight keeps the gap from Panel4's top minus
        ' that height. With Panel4.Top 120 and Nav.Height 40, navHeight is 80. Both are read
        ' before any layout change below moves these controls.
        navHeight0 = Nav.Height
        navHeight = Panel4.Top - Nav.Height

        ' Form2.lang holding "1" is the switch that later branches test for English. Any other
        ' stored language leaves lang as it was.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language") = "EN" Then Form2.lang.Text = "1"
        Dim documentsPath As String = FileIO.SpecialDirectories.MyDocuments
        ' Adds a trailing backslash only when the Documents path lacks one, so the default start
        ' path always ends in "\".
        If Microsoft.VisualBasic.Right(documentsPath, 1) = "\" Then Else documentsPath = documentsPath & "\"
        ' Start paths are picked in order of priority. The left side uses Path_Left if it is
        ' non-empty, else LastDirectory, else Documents. The right side uses Path_Right, else
        ' LastDirectory0, else "C:\". An empty Path_Left or Path_Right is ignored, not applied.
        Form2.Location.Text = GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory", documentsPath)
        Form2.Location_b.Text = GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory0", "C:\")
        If Len(GetSetting("Operation Center x64 Platform", "Settings", "Path_Left", "")) > 0 Then Form2.Location.Text = GetSetting("Operation Center x64 Platform", "Settings", "Path_Left", "")
        If Len(GetSetting("Operation Center x64 Platform", "Settings", "Path_Right", "")) > 0 Then Form2.Location_b.Text = GetSetting("Operation Center x64 Platform", "Settings", "Path_Right", "")
        ' secPath0 and secPath1 keep copies of the two start paths as finally chosen.
        secPath0 = Form2.Location.Text
        secPath1 = Form2.Location_b.Text

        ' A stored value other than 1 runs the status-bar menu handler, so the status bar is
        ' switched through the same path a user click takes. A missing key counts as 1 and changes
        ' nothing.
        If GetSetting("Operation Center x64 Platform", "Settings", "Statusbar", 1) = 1 Then Else StatusleisteToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then Else Tastenbelegung.Visible = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then
        Else
            Status1.Visible = False
            Status2.Visible = False
        End If

        ' Layout 1 shows the extra lines and Panel12 and disables the stacked-windows item. A
        ' missing key defaults to layout 2, which leaves them as they are.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            Line5.Visible = True
            Line6.Visible = True
            Line9.Visible = True
            Line14.Visible = True
            Panel12.Visible = True
            DateifensterÜbereinanderToolStripMenuItem.Enabled = False
        End If

        updateSomeSettings()

        ' Finds the second backslash in the Desktop path, starting at character 4 so that the
        ' drive's backslash is skipped. For "C:\Users\demo\Desktop" the count reaches 1 at
        ' position 9 and 2 at position 14, giving "C:\Users\demo\". If the path has fewer
        ' backslashes, HomePath keeps its text.
        Dim sAnz2 As Integer = 0
        For i = 4 To Len(FileIO.SpecialDirectories.Desktop)
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.Desktop, i), 1) = "\" Then
                sAnz2 = sAnz2 + 1
            End If
            If sAnz2 = 2 Then
                ' The result includes the trailing backslash, because Left cuts at the position of
                ' the second counted "\".
                Form2.HomePath.Text = Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.Desktop, i)
                Exit For
            End If
        Next
        ' Looks through environment entries 1 to 255 for WINDIR and ignores case. If it is
        ' not found, WinDir keeps its previous text.
        For i = 1 To 255
            If Microsoft.VisualBasic.Left(LCase(Environ(i)), 7) = "windir=" Then
                ' Keeps everything after the 7-character "windir=" prefix. "windir=C:\Windows"
                ' becomes "C:\Windows", with the original case of the value kept.
                Form2.WinDir.Text = Microsoft.VisualBasic.Right(Environ(i), Len(Environ(i)) - 7)
                Exit For
            End If
        Next
        ' If the second character is not ":", the value has no drive. The first two characters of
        ' HomePath are put in front, so "\Windows" with HomePath "C:\Users\demo\" becomes
        ' "C:\Windows".
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.WinDir.Text, 2), 1) = ":" Then Else Form2.WinDir.Text = Microsoft.VisualBasic.Left(Form2.HomePath.Text, 2) & Form2.WinDir.Text
        ' The Windows folder always ends with a backslash after this step.
        If Microsoft.VisualBasic.Right(Form2.WinDir.Text, 1) = "\" Then Else Form2.WinDir.Text = Form2.WinDir.Text & "\"

        ' The form width is saved first and restored at the end of this block, so any width change
        ' while the menu strip is shown and hidden is undone.
        Dim changWidth As Integer = Width
        MenuStrip1.Visible = True
        ' Each SendToBack moves a control to the back of the z-order, so the order of calls
        ' matters: Mover_T ends furthest back, then Header, MenuStrip1, showMenuBar and Nav.
        ' MenuStrip1 is visible during the reorder and hidden again after it.
        Nav.SendToBack()
        showMenuBar.SendToBack()
        MenuStrip1.SendToBack()
        Header.SendToBack()
        Mover_T.SendToBack()
        MenuStrip1.Visible = False
        Width = changWidth

        Line1.Height = Form2.lineMeasure.Height
        Line2.Width = 1
        Line3.Width = Form2.lineMeasure.Width
        Line4.Height = Form2.lineMeasure.Height
        Line5.Width = 1
        Line6.Height = 1
        Line7.Width = Form2.lineMeasure.Width
        Line8.Width = Form2.lineMeasure.Width
        ' Only layout 1 gives Line9 the measured width. In every other layout it is one pixel
        ' wide.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then Line9.Width = Form2.lineMeasure.Width Else Line9.Width = 1
        Line10.Height = 1
        Line11.Height = 1
        Line12.Height = 1
        Line13.Width = 1
        Line14.Width = 1
        ' Shows the menu strip permanently when Show_Menu_always is 1. It was hidden a few steps
        ' above.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then MenuStrip1.Visible = True

        ' These are the right and bottom edges of the working area, not its size. The default
        ' position and size below are fractions of these edge values.
        Dim MainWindowXWidth As Integer = Screen.PrimaryScreen.WorkingArea.Left + Screen.PrimaryScreen.WorkingArea.Width
        Dim MainWindowYHeight As Integer = Screen.PrimaryScreen.WorkingArea.Top + Screen.PrimaryScreen.WorkingArea.Height
        ' Saved Window_left and Window_top are absolute screen positions (the form's Left and
        ' Top); only the defaults count from the working-area edge. With a working area at 0,0 of
        ' 1920x1040, the defaults give left 9.6, width 1900.8 and height 1029.6. Assigning these
        ' to the Integer form properties rounds them to 10, 1901 and 1030.
        Dim iMainLeft As Double = GetSetting("Operation Center x64 Platform", "Settings", "Window_left", Screen.PrimaryScreen.WorkingArea.Left + MainWindowXWidth * 0.005)
        Dim iMainTop As Double = GetSetting("Operation Center x64 Platform", "Settings", "Window_top", Screen.PrimaryScreen.WorkingArea.Top + MainWindowYHeight * 0.005)
        Dim iMainWidth As String = GetSetting("Operation Center x64 Platform", "Settings", "Window_width", Screen.PrimaryScreen.WorkingArea.Width - MainWindowXWidth * 0.01)
        Dim iMainHeight As String = GetSetting("Operation Center x64 Platform", "Settings", "Window_height", Screen.PrimaryScreen.WorkingArea.Height - MainWindowYHeight * 0.01)
        ' The restored bounds are applied first. A stored maximised state then overrides them,
        ' without changing the Window_* values that were read.
        Left = iMainLeft
        Top = iMainTop
        Width = iMainWidth
        Height = iMainHeight
        ' Maximising here sets the bounds to the full working area by hand and sets isMaximized to
        ' 1. It does not use the form's WindowState. The four Mover_ controls are hidden while the
        ' window fills the working area.
        If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Then
            isMaximized = 1
            Left = Screen.PrimaryScreen.WorkingArea.Left
            Width = Screen.PrimaryScreen.WorkingArea.Width
            Top = Screen.PrimaryScreen.WorkingArea.Top
            Height = Screen.PrimaryScreen.WorkingArea.Height
            Mover_T.Visible = False
            Mover_R.Visible = False
            Mover_B.Visible = False
            Mover_L.Visible = False
        End If
        ' Saved modes are applied by calling their menu handlers, so the same code runs as for a
        ' user click. Full screen is applied when Full_Screen is 1, the second file window is
        ' switched off when "2nd" is 0, and the tasks and preview handler runs for layout 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then GanzerBildschirmToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", 1) = 0 Then ZweitesDateifensterToolStripMenuItem1_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 0 Then AufgabenVorschauToolStripMenuItem_Click(Me, e)
        ' The battery and year flags are set before updateHeaderInfos runs, so the header is built
        ' with them.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then showBattStatus = 1
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Then showYear = 1
        updateHeaderInfos()
        ' Jahreszahl is shown only when the full-screen item is not checked and at least one of
        ' Show_Year and Show_Batt_Status is 1. The hand cursor is given only when the year is
        ' shown.
        If GanzerBildschirmToolStripMenuItem.Checked Then
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then
                Jahreszahl.Visible = True
                If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Then Jahreszahl.Cursor = Cursors.Hand Else Jahreszahl.Cursor = Cursors.Default
            End If
        End If

        ' At a dpiMeasure width above 100, Label3 keeps only its left padding. Top, right and
        ' bottom padding are set to 0.
        If Form2.dpiMeasure.Width > 100 Then Label3.Padding = New Padding(Label3.Padding.Left, 0, 0, 0)
        ' This runs once per user. While Windows_Col_DPI is 1 (a missing key counts as 1), columns
        ' 0 to 4 of both lists are scaled by dpiMeasure.Width / 100. The flag is then stored as
        ' "0" whether scaling happened or not, so later starts skip it.
        If GetSetting("Operation Center x64 Platform", "Settings", "Windows_Col_DPI", 1) = 1 Then
            If Form2.dpiMeasure.Width > 100 Then
                For i = 0 To 4
                    ' With dpiMeasure.Width 125, a 125-pixel column becomes 156.25. Assigning that
                    ' to the Integer Width rounds it to 156.
                    ListView1.Columns(i).Width = ListView1.Columns(i).Width * (Form2.dpiMeasure.Width / 100)
                    ListView2.Columns(i).Width = ListView2.Columns(i).Width * (Form2.dpiMeasure.Width / 100)
                Next
                ' The scaled widths of columns 0 to 3 of each list are stored. The code below
                ' reads them back, so they win over the design-time widths.
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col0", ListView1.Columns(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col1", ListView1.Columns(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col2", ListView1.Columns(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col3", ListView1.Columns(3).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col0", ListView2.Columns(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col1", ListView2.Columns(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col2", ListView2.Columns(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col3", ListView2.Columns(3).Width)
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Windows_Col_DPI", "0")
        End If

        ' A stored width of 0, or a missing key, which defaults to 0, leaves a column at its
        ' current width. Only a positive stored value replaces it.
        Dim win1Col0 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window1_Col0", 0)
        Dim win1Col1 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window1_Col1", 0)
        Dim win1Col2 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window1_Col2", 0)
        Dim win1Col3 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window1_Col3", 0)
        Dim win1Col4 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window1_Col4", 0)
        If win1Col0 > 0 Then ListView1.Columns(0).Width = win1Col0
        If win1Col1 > 0 Then ListView1.Columns(1).Width = win1Col1
        If win1Col2 > 0 Then ListView1.Columns(2).Width = win1Col2
        If win1Col3 > 0 Then ListView1.Columns(3).Width = win1Col3
        If win1Col4 > 0 Then ListView1.Columns(4).Width = win1Col4
        Dim win2Col0 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window2_Col0", 0)
        Dim win2Col1 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window2_Col1", 0)
        Dim win2Col2 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window2_Col2", 0)
        Dim win2Col3 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window2_Col3", 0)
        Dim win2Col4 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window2_Col4", 0)
        If win2Col0 > 0 Then ListView2.Columns(0).Width = win2Col0
        If win2Col1 > 0 Then ListView2.Columns(1).Width = win2Col1
        If win2Col2 > 0 Then ListView2.Columns(2).Width = win2Col2
        If win2Col3 > 0 Then ListView2.Columns(3).Width = win2Col3
        If win2Col4 > 0 Then ListView2.Columns(4).Width = win2Col4
        ' The stored flag is written back as 0 before the stacking handler runs. The next start
        ' therefore opens unstacked unless that handler stores the value again.
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0)
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If
        ' A missing Full_Screen_Show_Nav_Always key counts as 1, so ToolStripButton13 starts
        ' checked by default.
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 1) = 1 Then ToolStripButton13.Checked = True
        ' One ToolTip object carries the hints for all eight picture boxes. Only the language of
        ' the texts differs between the branches.
        Dim infoPOS As New ToolTip
        If Form2.lang.Text = "1" Then
            infoPOS.SetToolTip(PictureBox6, "Minimise")
            infoPOS.SetToolTip(PictureBox7, "Restore")
            infoPOS.SetToolTip(PictureBox4, "Close")
            infoPOS.SetToolTip(PictureBox5, "Minimise")
            infoPOS.SetToolTip(PictureBox3, "Restore")
            infoPOS.SetToolTip(PictureBox2, "Close")
            infoPOS.SetToolTip(PictureBox9, "Close")
            infoPOS.SetToolTip(PictureBox11, "Close")
        Else
            infoPOS.SetToolTip(PictureBox6, "Minimieren")
            infoPOS.SetToolTip(PictureBox7, "Verkleinern")
            infoPOS.SetToolTip(PictureBox4, "Schließen")
            infoPOS.SetToolTip(PictureBox5, "Minimieren")
            infoPOS.SetToolTip(PictureBox3, "Verkleinern")
            infoPOS.SetToolTip(PictureBox2, "Schließen")
            infoPOS.SetToolTip(PictureBox9, "Schließen")
            infoPOS.SetToolTip(PictureBox11, "Schließen")
        End If
        ' The font size is passed as read, with 8 when the key is missing.
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
        ' With the menu always shown, Panel4 starts one Form2.toolstripLeft width from the left
        ' and the menu item is checked. Otherwise Panel4 starts at twice that width.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then MenüleisteNichtAusblendenToolStripMenuItem.Checked = True : Panel4.Left = Form2.toolstripLeft.Width Else Panel4.Left = Form2.toolstripLeft.Width * 2
        ' startUpCompleted is set before the text and layout steps that follow.
        ' startUpFullyCompleted is set only at the very end of this method, so each flag marks a
        ' different stage of startup.
        startUpCompleted = 1
        ' The English branch replaces the texts of menus, buttons, labels and column headers. The
        ' other branch only sets the title label, so every other text keeps the value it had
        ' before this method.
        If Form2.lang.Text = "1" Then
            DateiToolStripMenuItem.Text = "&File"
            AnsichtToolStripMenuItem.Text = "&View"
            ExtrasToolStripMenuItem.Text = "E&xtras"
            LaufwerkToolStripMenuItem.Text = "&Drive"
            AssistentenToolStripMenuItem.Text = "&Wizards"
            WechselnZuToolStripMenuItem.Text = "&Go To"
            FotosToolStripMenuItem.Text = "&Photos"
            ToolStripButton14.Text = "&Organise"
            ToolStripButton2.Text = "&Search "
            nav1F.Text = "Further Options"
            nav2F.Text = "Further Options"
            NavCDrv1.Text = "Documents"
            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenmitToolStripMenuItem.Text = "Open &with..."
            ÖffnenUndParameterÜbergebenToolStripMenuItem.Text = "Open and &Pass Parameters..."
            AlsAdministratorAusführenToolStripMenuItem.Text = "R&un as Administrator..."
            VereinfachteAuswahlToolStripMenuItem.Text = "&Simplified Selection..."
            EntpackenToolStripMenuItem.Text = "E&xtract..."
            TestenToolStripMenuItem.Text = "&Test..."
            KopierenToolStripMenuItem.Text = "&Copy..."
            VerschiebenToolStripMenuItem.Text = "&Move..."
            LöschenToolStripMenuItem.Text = "&Delete..."
            UmbenennenToolStripMenuItem.Text = "&Rename"
            AttributeÄndernToolStripMenuItem1.Text = "Change &Attributes..."
            DuplizierenToolStripMenuItem.Text = "&Duplicate"
            SicherLöschenToolStripMenuItem1.Text = "&Secure Delete..."
            InZIPArchivPackenToolStripMenuItem1.Text = "Pack in &ZIP Archive..."
            NeuToolStripMenuItem2.Text = "&New"
            NeuEinlesenToolStripMenuItem1.Text = "Re&fresh"
            OrdnerToolStripMenuItem1.Text = "&Folder..."
            DateiMitEditorToolStripMenuItem1.Text = "File in &Editor"
            ZIPArchivToolStripMenuItem1.Text = "&ZIP Archive"
            BearbeitenToolStripMenuItem1.Text = "&Edit"
            ÖffnenToolStripMenuItem1.Text = "&Open"
            ÖffnenToolStripMenuItem2.Text = "&Open"
            LesezeichenverwaltenToolStripMenuItem.Text = "&Manage Bookmarks..."
            VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "&Create Shortcut on Desktop"
            AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Text = "Save &Application as Bookmark"
            ToolStripButton5.Text = "&Copy"
            ToolStripButton6.Text = "&Move"
            ToolStripButton7.Text = "Cancel"
            ToolStripButton4.Text = "&Copy..."
            ToolStripButton9.Text = "&Move..."
            ToolStripButton16.Text = "&Delete..."
            ToolStripButton28.Text = "&Rename"
            ToolStripButton30.Text = "Cat&egorise..."
            ToolStripButton31.Text = "Unca&tegorise"
            ToolStripButton23.Text = "Select &Group..."
            ToolStripButton24.Text = "&Unselect Group..."
            ToolStripButton25.Text = "Select &All"
            ToolStripButton26.Text = "U&nselect All"
            ToolStripButton27.Text = "&Invert Selection"
            ToolStripButton36.Text = "Select by T&ype"
            ToolStripButton37.Text = "&Select by Date"
            ToolStripButton12.Text = "&Normal Search"
            ToolStripButton17.Text = "Inside &Descriptions"
            ToolStripButton22.Text = "Using &Indexing"
            ToolStripButton29.Text = "&Applications"
            ToolStripButton10.ToolTipText = "Up one Level"
            ToolStripButton11.ToolTipText = "Root Folder"
            ToolStripButton13.ToolTipText = "Do not Hide this Bar"
            ToolStripButton14.ToolTipText = "Organise"
            ToolStripButton18.ToolTipText = "Simple List"
            ToolStripButton19.ToolTipText = "Detailed List"
            ToolStripButton42.ToolTipText = "Refresh"
            ToolStripButton1.ToolTipText = "Copy"
            ToolStripButton20.ToolTipText = "Move"
            ToolStripButton3.ToolTipText = "Delete"
            ToolStripButton32.ToolTipText = "Tree View"
            ToolStripButton38.ToolTipText = "History"
            ToolStripButton21.ToolTipText = "Bookmarks"
            ToolStripLabel1.Text = "Execute/www:"
            AttributeÄndernToolStripMenuItem.Text = "Change &Attributes..."
            DateienvergleichenToolStripMenuItem.Text = "&Compare Files..."
            DuplizierenToolStripMenuItem1.Text = "&Duplicate"
            SicherLöschenToolStripMenuItem.Text = "&Secure Delete..."
            SpeicherbedarfBerechnenToolStripMenuItem.Text = "Calculate &Occupied Space"
            NeuToolStripMenuItem.Text = "&New"
            OrdnerToolStripMenuItem.Text = "&Folder..."
            DateiMitEditorToolStripMenuItem.Text = "File in &Editor"
            ZIPArchivToolStripMenuItem.Text = "&ZIP Archive"
            DruckenToolStripMenuItem1.Text = "&Print"
            DateiinhaltToolStripMenuItem.Text = "&File Content"
            DateilisteToolStripMenuItem.Text = "File &List"
            BearbeitenToolStripMenuItem.Text = "&Edit"
            InZIPArchivPackenToolStripMenuItem.Text = "Pack in &ZIP Archive..."
            MD5ZeigenToolStripMenuItem.Text = "Show MD&5"
            SHA256ZeigenToolStripMenuItem.Text = "Show SHA&256"
            BildschirmAufStandbySchaltenToolStripMenuItem.Text = "Switch Monitor to Standb&y"
            SchließenToolStripMenuItem.Text = "&Close"
            BeendenToolStripMenuItem.Text = "&Quit..."
            ZweitesDateifensterToolStripMenuItem1.Text = "&Second File Window"
            AufgabenVorschauToolStripMenuItem.Text = "&Tasks && Preview"
            MenüleisteNichtAusblendenToolStripMenuItem.Text = "Do not Hide &Menu Bar"
            SchriftgrößeToolStripMenuItem.Text = "&Font Size..."
            SortierenNachToolStripMenuItem.Text = "&Sort by"
            GrößeToolStripMenuItem.Text = "&Size"
            TypToolStripMenuItem.Text = "&Type"
            ZuletztGeändertToolStripMenuItem.Text = "&Last Modifed"
            BeschreibungToolStripMenuItem.Text = "&Description"
            EinfacheListeToolStripMenuItem.Text = "S&imple List"
            DetaillierteListeToolStripMenuItem.Text = "&Detailed List"
            DateifensterÜbereinanderToolStripMenuItem.Text = "St&acked File Windows"
            GanzerBildschirmToolStripMenuItem.Text = "F&ull Screen"
            DateifensterAusrichtenToolStripMenuItem.Text = "&Order File Windows"
            DateifenstertauschenToolStripMenuItem.Text = "&Change File Windows"
            DateifensterAngleichenToolStripMenuItem.Text = "&Assimilate File Windows"
            LesezeichenAnwendungenToolStripMenuItem.Text = "&Bookmarks && Applications"
            BatteriestandToolStripMenuItem.Text = "Batt&ery Status"
            NeuEinlesenToolStripMenuItem.Text = "&Refresh"
            BeschreibungBearbeitenToolStripMenuItem.Text = "&Edit Description..."
            BaumansichtToolStripMenuItem.Text = "&Tree View"
            OrdnergrößenBerechnenToolStripMenuItem.Text = "&Calculate Folder Sizes"
            OrdnervergleichenToolStripMenuItem.Text = "Compare &Folders"
            ErweiterteZwischenablageToolStripMenuItem.Text = "E&xtended Clipboard"
            ToolStripMenuItem27.Text = "Ca&lendar"
            NotizzettelToDosToolStripMenuItem.Text = "Notes && To-&Do"
            ASCIICodeTabelleToolStripMenuItem.Text = "&ASCII Code Table"
            SymboleUndEmojisToolStripMenuItem.Text = "&Symbols and Emojis"
            IPAdresseUndStandortErmittelnToolStripMenuItem.Text = "Determine &IP Address and Location"
            InformationenZuDiesemPCToolStripMenuItem.Text = "I&nformation about this PC"
            OptionenToolStripMenuItem.Text = "&Options..."
            KopierenToolStripMenuItem1.Text = "&Copy..."
            FormatierenToolStripMenuItem.Text = "&Format..."
            BenennenToolStripMenuItem.Text = "&Label..."
            PrüfenToolStripMenuItem.Text = "C&heck..."
            SpeicherbelegungAnalysierenToolStripMenuItem.Text = "&Analyse Memory Allocation..."
            LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Text = "Open this Folder as &Drive..."
            NetzlaufwerkVerbindenToolStripMenuItem.Text = "Connect to &Network Drive..."
            SicherentfernenToolStripMenuItem.Text = "Safely &Remove..."
            BereinigenToolStripMenuItem.Text = "Clean&up..."
            OptimierenToolStripMenuItem.Text = "&Optimise..."
            DiaSchauToolStripMenuItem.Text = "S&lide Show..."
            FotoverwaltungToolStripMenuItem.Text = "Show &Photos"
            WebcamBetrachtenToolStripMenuItem.Text = "Show &Webcam..."
            DatenrettungToolStripMenuItem.Text = "&Data Recovery"
            DownloadManagerToolStripMenuItem.Text = "Do&wnload Manager"
            DatenmengenUmrechnenToolStripMenuItem.Text = "Data Volume &Calculator"
            DateilisteExportierenToolStripMenuItem.Text = "E&xport File List"
            MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Text = "&Find Multiple Existing Files"
            DateienVonUSBGerätHerunterladenToolStripMenuItem.Text = "Download Files from &USB Device"
            FarbwertErmittelnToolStripMenuItem.Text = "&Determine Color Value"
            AudioAufzeichnenToolStripMenuItem.Text = "&Audio Recording"
            WebsiteHerunterladenToolStripMenuItem.Text = "Down&load Website"
            ÜbergeordneterOrdnerToolStripMenuItem.Text = "&Up One Level"
            StammordnerToolStripMenuItem.Text = "&Root Folder"
            DokumenteToolStripMenuItem.Text = "D&ocuments"
            BilderToolStripMenuItem.Text = "&Pictures"
            WeitereBibliothekenToolStripMenuItem.Text = "&More Libraries"
            MusikToolStripMenuItem.Text = "&Music"
            VideosToolStripMenuItem.Text = "&Videos"
            EingabeaufforderungToolStripMenuItem.Text = "&Command Line"
            ProgrammDeinstallierenToolStripMenuItem.Text = "&Uninstall Apps"
            SystemsteuerungToolStripMenuItem.Text = "Con&trol Panel"
            OperationCenterHilfeToolStripMenuItem.Text = "Operation Center &Help"
            AufAktualisierungenPrüfenToolStripMenuItem.Text = "&Check for Updates"
            OperationCenterImWebToolStripMenuItem.Text = "Operation Center on the &Web"
            SelbstdiagnoseToolStripMenuItem.Text = "&Self-Diagnosis"
            FeedbackSendenToolStripMenuItem.Text = "Send &Feedback"
            WeiterempfehlenToolStripMenuItem.Text = "&Recommend"
            BewertungImMicrosoftStoreSchreibenToolStripMenuItem.Text = "&Rate in Microsoft Store"
            NewsletterAbonnierenToolStripMenuItem.Text = "Subscribe to &Newsletter"
            DatenschutzerklärungToolStripMenuItem.Text = "&Privacy Statement"
            ÜberOperationCenterToolStripMenuItem.Text = "&About Operation Center..."
            FreischaltcodekaufenToolStripMenuItem.Text = "&Buy Unlock Code"
            FreischaltcodeeingebenToolStripMenuItem.Text = "&Enter Unlock Code..."
            FreischaltcodekaufenToolStripMenuItem1.Text = "&Buy Unlock Code"
            Layout0ToolStripButton.Text = "&One File Window with Preview"
            Layout1ToolStripButton.Text = "&Two File Windows without Preview"
            Layout2ToolStripButton.Text = "Two File Windows with &Centered Preview"
            Layout3ToolStripButton.Text = "Two File Windows with &Right-Aligned Preview"
            Layout4ToolStripButton.Text = "Two File Windows with Right-Aligned &Small Preview"
            Layout5ToolStripButton.Text = "Two File Windows with Right-Aligned Preview (&Portrait Mode)"
            ' Form2.viewMenuMeasure gets the text of the longest layout entry, without the "&"
            ' access key.
            Form2.viewMenuMeasure.Text = "Two File windows with Right-Aligned Preview (Portrait Mode)"
            ToolStripButton34.Text = "&Enlarged Font Size"
            ToolStripButton35.Text = "Se&lect Color Scheme..."
            ToolStripButton40.Text = "St&atus Bar"
            ToolStripButton41.Text = "Assignment of &Keys"
            ' In English the history item's shortcut becomes Alt+H.
            VerlaufToolStripMenuItem.ShortcutKeys = Keys.H Or Keys.Alt
            ToolStripButton39.Text = "Clear &History"
            ToolStripMenuItem1.Text = "&Close Tab"
            TabschließenToolStripMenuItem.Text = "&Close Tab"
            qTaskSel0.Text = "Copy to clipboard"
            qTaskSel1.Text = "Search"
            Label10.Text = "Find what:"
            CheckBox1.Text = "Match case"
            LinkLabel7.Text = "Search"
            LinkLabel8.Text = "Close"
            Label5.Text = "Bookmarks"
            Label6.Text = "Applications"
            Label7.Text = "Search: "
            LesezeichenHinzufügenToolStripButton.Text = "&Add Bookmark..."
            LesezeichenVerwaltenToolStripButton.Text = "&Manage Bookmarks..."
            USBLink.Text = "Access to USB Device"
            networkLink.Text = "Connect to Network Drive"
            StatusToolStripMenuItem.Text = "&Status Bar"
            TastenbelegungToolStripMenuItem1.Text = "&Assignment of Keys"
            AusblendenToolStripMenuItem.Text = "&Hide"
            ' The three-line notice is built with vbNewLine. Label9 and Label11 are moved below it
            ' further down, because the English text changes the notice's height.
            sizeNotice.Text = "Files larger than 10 MB will not be displayed" & vbNewLine & "as preview. You can still display this file" & vbNewLine & "or deactivate the size limit in general."
            Label9.Text = "Show this file anyway"
            Label11.Text = "Disable the size limit"
            Label3.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete     F9: Show Photos"
            PfadInZwischenablageKopierenToolStripMenuItem.Text = "Copy &Path to Clipboard"
            PfadInZwischenablageKopierenToolStripMenuItem1.Text = "Copy &Path to Clipboard"
            PfadAusZwischenablageeinfügenToolStripMenuItem.Text = "&Insert Path from Clipboard"
            PfadAusZwischenablageeinfügenToolStripMenuItem1.Text = "&Insert Path from Clipboard"
            ListView1.Columns(1).Text = "Size"
            ListView1.Columns(2).Text = "Type"
            ListView1.Columns(3).Text = "Last modified"
            ListView1.Columns(4).Text = "Description"
            ListView2.Columns(1).Text = "Size"
            ListView2.Columns(2).Text = "Type"
            ListView2.Columns(3).Text = "Last modified"
            ListView2.Columns(4).Text = "Description"
            NavCDrv3.Text = "Pictures"
            editDescrLabel.Text = "Edit Description"
            ' The bit mode in the title comes from Environment.Is64BitProcess, so it reflects the
            ' running process and not the operating system.
            If Environment.Is64BitProcess Then Label2.Text = "Operation Center [64 Bit Mode]" Else Label2.Text = "Operation Center [32 Bit Mode]"
            ' Label9 is placed one of its own heights below the notice's bottom. Label11 goes 1.8
            ' Label9 heights below Label9's top, cut to a whole number: with Label9.Height 20,
            ' that is 36 pixels lower.
            Label9.Top = sizeNotice.Top + sizeNotice.Height + Label9.Height
            Label11.Top = Label9.Top + Fix(Label9.Height * 1.8)
        Else
            If Environment.Is64BitProcess Then Label2.Text = "Operation Center [64-Bit-Modus]" Else Label2.Text = "Operation Center [32-Bit-Modus]"
        End If
        ' When Hide_Bit_Mode is 1, this overrides either language's title and drops the bit-mode
        ' suffix.
        If GetSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 0) = 1 Then Label2.Text = "Operation Center"

        ' Whether a file named "is_ws" exists in the program folder picks the menu items to hide.
        ' If it exists, self-diagnosis and ToolStripMenuItem7 are hidden. If not, the store rating
        ' item is hidden.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\" & "is_ws") Then
            SelbstdiagnoseToolStripMenuItem.Visible = False
            ToolStripMenuItem7.Visible = False
        Else
            BewertungImMicrosoftStoreSchreibenToolStripMenuItem.Visible = False
        End If

        ' qTaskSel1 is placed after qTaskSel0 with the same gap as qTaskSel0's left offset. With
        ' Left 8 and Width 100, qTaskSel1.Left becomes 116.
        qTaskSel1.Left = qTaskSel0.Left * 2 + qTaskSel0.Width
        ' tbCopy takes Label3's text after the language step, so it holds the key line in the
        ' language in use.
        tbCopy = Label3.Text
        Dateifenster2.Padding = Dateifenster1.Padding
        ' The toolbar heights are read once, before any icon changes, and each icon is redrawn at
        ' 53% of its toolbar's height. h1 is used for ToolStrip1 buttons and h2 for ToolStrip8
        ' buttons.
        Dim h1 As Integer = ToolStrip1.Height
        Dim h2 As Integer = ToolStrip8.Height
        ' The aspect ratio keeps the icon's proportions. With h1 40, a 32x32 image gets height
        ' Fix(21.2) = 21 and width 21, and a 48x32 image gets width Fix(31.8) = 31.
        Dim ratio As Object = ToolStripButton1.Image.Width / ToolStripButton1.Image.Height
        ' New Bitmap draws the existing image at the new size, and the button's Image is replaced
        ' with that copy.
        ToolStripButton1.Image = New Bitmap(ToolStripButton1.Image, Fix((h1 * 0.53) * ratio), Fix(h1 * 0.53))
        ratio = ToolStripButton2.Image.Width / ToolStripButton2.Image.Height
        ToolStripButton2.Image = New Bitmap(ToolStripButton2.Image, Fix((h1 * 0.53) * ratio), Fix(h1 * 0.53))
        ratio = ToolStripButton3.Image.Width / ToolStripButton3.Image.Height
        ToolStripButton3.Image = New Bitmap(ToolStripButton3.Image, Fix((h1 * 0.53) * ratio), Fix(h1 * 0.53))
        ratio = ToolStripButton10.Image.Width / ToolStripButton10.Image.Height
        ToolStripButton10.Image = New Bitmap(ToolStripButton10.Image, Fix((h2 * 0.53) * ratio), Fix(h2 * 0.53))
        ratio = ToolStripButton11.Image.Width / ToolStripButton11.Image.Height
        ToolStripButton11.Image = New Bitmap(ToolStripButton11.Image, Fix((h2 * 0.53) * ratio), Fix(h2 * 0.53))
        ratio = ToolStripButton13.Image.Width / ToolStripButton13.Image.Height
        ToolStripButton13.Image = New Bitmap(ToolStripButton13.Image, Fix((h1 * 0.53) * ratio), Fix(h1 * 0.53))
        ratio = ToolStripButton14.Image.Width / ToolStripButton14.Image.Height
        ToolStripButton14.Image = New Bitmap(ToolStripButton14.Image, Fix((h1 * 0.53) * ratio), Fix(h1 * 0.53))
        ratio = ToolStripButton15.Image.Width / ToolStripButton15.Image.Height
        ToolStripButton15.Image = New Bitmap(ToolStripButton15.Image, Fix((h1 * 0.53) * ratio), Fix(h1 * 0.53))
        ratio = ToolStripButton18.Image.Width / ToolStripButton18.Image.Height
        ToolStripButton18.Image = New Bitmap(ToolStripButton18.Image, Fix((h2 * 0.53) * ratio), Fix(h2 * 0.53))
        ratio = ToolStripButton19.Image.Width / ToolStripButton19.Image.Height
        ToolStripButton19.Image = New Bitmap(ToolStripButton19.Image, Fix((h2 * 0.53) * ratio), Fix(h2 * 0.53))
        ratio = ToolStripButton20.Image.Width / ToolStripButton20.Image.Height
        ToolStripButton20.Image = New Bitmap(ToolStripButton20.Image, Fix((h1 * 0.53) * ratio), Fix(h1 * 0.53))
        ratio = ToolStripButton21.Image.Width / ToolStripButton21.Image.Height
        ToolStripButton21.Image = New Bitmap(ToolStripButton21.Image, Fix((h1 * 0.53) * ratio), Fix(h1 * 0.53))
        ratio = ToolStripButton32.Image.Width / ToolStripButton32.Image.Height
        ToolStripButton32.Image = New Bitmap(ToolStripButton32.Image, Fix((h2 * 0.53) * ratio), Fix(h2 * 0.53))
        ratio = ToolStripButton33.Image.Width / ToolStripButton33.Image.Height
        ToolStripButton33.Image = New Bitmap(ToolStripButton33.Image, Fix((h2 * 0.53) * ratio), Fix(h2 * 0.53))
        ratio = ToolStripButton38.Image.Width / ToolStripButton38.Image.Height
        ToolStripButton38.Image = New Bitmap(ToolStripButton38.Image, Fix((h1 * 0.53) * ratio), Fix(h1 * 0.53))
        ratio = ToolStripButton42.Image.Width / ToolStripButton42.Image.Height
        ToolStripButton42.Image = New Bitmap(ToolStripButton42.Image, Fix((h2 * 0.53) * ratio), Fix(h2 * 0.53))

        Mover_L.SendToBack()
        ' resizing(2) runs only after the icons, columns and texts are set, so it lays out the
        ' final sizes.
        resizing(2)
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then layout1Correction()
        ' The four menu panels are brought to the front after resizing, so they are drawn above
        ' the panels it has arranged.
        MainMenu.BringToFront()
        SearchMenu.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()
        ' When the tasks and preview item is unchecked, the four Mover_ controls are sent behind
        ' the other controls.
        If AufgabenVorschauToolStripMenuItem.Checked Then Else Mover_T.SendToBack() : Mover_B.SendToBack() : Mover_L.SendToBack() : Mover_R.SendToBack()
        ' For layout 1, layout1Correction runs again after the menus are reordered. When
        ' Full_Screen is also 1, the menu strip is hidden afterwards.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            layout1Correction()
            If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then MenuStrip1.Visible = False
        End If
        ' Tabs are resized after the window layout has its final bounds.
        resizingTabs()
        ' When quickviewOn2ndScreen is 1, Form23's PictureBox2 is placed at Panel27's padding
        ' offsets. Its width is 30% of Form23 and its height uses a 16:9 ratio: a Form23 width of
        ' 1000 gives 300 by 168.75, which rounds to 169 on assignment.
        If quickviewOn2ndScreen = 1 Then
            Form23.PictureBox2.Left = Form23.Panel27.Padding.Left
            Form23.PictureBox2.Top = Form23.Panel27.Padding.Top
            Form23.PictureBox2.Width = Form23.Width * 0.3
            Form23.PictureBox2.Height = Form23.PictureBox2.Width / 1.77778
            Form23.PictureBox2.Visible = True
        End If
        ' This is the last step of Load. startUpFullyCompleted is 1 only once every step above has
        ' run, including any that an error skipped.
        startUpFullyCompleted = 1
    End Sub
End Class
