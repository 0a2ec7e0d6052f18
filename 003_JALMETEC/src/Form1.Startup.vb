' Prepares the main form with two file-list panels, applying start-up checks and then saved
' registry settings before the form is shown and its timers start. Form1_Load first decides
' whether to end the application at once. It then restores language, view, sort order, design,
' last folder, column widths and list options, switching the shared Form3.Fenster and
' navContainerFenster selectors between panel 2 and panel 1 as it goes. Only after an optional
' fade-in loop does it set startUpCompleted and enable Timer1 and Timer2. updateContrastSetting
' reloads the contrast flag and recolours the header of whichever panel Form3.Fenster marks as
' current.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
1:
        ' With Resume Next, any failing statement is skipped and loading goes on, so a missing
        ' control, file or unconvertible setting never stops the form from opening.
        On Error Resume Next

        ' A Quit_all value of 1 ends the application before anything else is read or shown.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            Exit Sub
        End If

        Dim myDrive As DriveInfo
        Dim hide  As Integer = 0
        Dim drives = DriveInfo.GetDrives()

        ' A drive counts as the program's drive when the first two characters match
        ' case-insensitively, e.g. "E:\" against "E:\Tools". A UNC start path such as "\\server"
        ' matches no drive, so hide stays 0.
        For Each myDrive In drives   'Durchsuche alle Laufwerke
            If LCase(Strings.Left(myDrive.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                ' Running from any drive type other than Fixed selects the file-based check below
                ' instead of the registry-based one.
                If myDrive.DriveType <> DriveType.Fixed Then
                    hide = 1
                End If
            End If
        Next

        If hide = 1 Then
            ' A missing or unreadable file makes these calls fail under Resume Next and leaves ABC
            ' unset, so the comparison below fails and the application ends.
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64-x86.inf", OpenMode.Input)
            Dim ABC As String = LineInput(19)
            FileClose(19)

            ' Only an exact match of the file's first line with this literal lets loading
            ' continue. Any other content calls Application.Exit and then End, which stops the
            ' process immediately.
            If ABC = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then
            Else
                Application.Exit()
                End
            End If
        Else
            ' The default passed to GetSetting equals the literal it is compared with, so an
            ' absent "$$$" value counts as a match. The Day test then applies, and a missing Day
            ' defaults to 22, which is above 21 and ends the application.
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
                    Application.Exit()
                    End
                End If
            End If
        End If

10:     If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            ' Form3.lang holds the language flag read later in this method. "1" selects the
            ' English texts further down.
            Form3.lang.Text = "1"
        End If

        ' GetSetting returns a string. This comparison and the numeric comparisons that follow
        ' rely on VB's implicit conversion between strings and numbers.
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))

        If GetSetting("Operation Center x64 Platform", "Settings", "Window1_List_FTP", 1) = 0 Then
            ListView1.View = View.List
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Window2_List_FTP", 1) = 0 Then
            ListView2.View = View.List
        End If

        ' Panel 2's sort setting is applied while both selectors name window 2, and panel 1's
        ' while they name window 1. Because of this order, window 1 is left as the current panel.
        ' Values 1 to 3 call the matching menu handlers, and 5 only sets descending order on that
        ' panel's list.
        Form3.Fenster.Text = "2"
        navContainerFenster = 2
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 1 Then
            GrößeToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 2 Then
            TypToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 3 Then
            ZuletztGeändertToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 5 Then
            ListView2.Sorting = Windows.Forms.SortOrder.Descending
        End If
        Form3.Fenster.Text = "1"
        navContainerFenster = 1
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 1 Then
            GrößeToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 2 Then
            TypToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 3 Then
            ZuletztGeändertToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 5 Then
            ListView1.Sorting = Windows.Forms.SortOrder.Descending
        End If

        ' Contrast and design are loaded before the folder and drive lists are filled.
        Form10.checkContrast()
        loadDesign()

        ' The saved folder is used only if it still exists. A path starting with "\\" is replaced
        ' by "C:\" whether it exists or not.
        If Len(GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", "")) > 0 Then
            If My.Computer.FileSystem.DirectoryExists(GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", "")) Then
                Form3.locationLocal.Text = GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", "")
            End If
            If Strings.Left(GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", ""), 2) = "\\" Then
                Form3.locationLocal.Text = "C:\"
            End If
        End If

        EinlesenLaufwerke()

        Dim ToolTip1 = New ToolTip()

        ' Only the English case sets menu, column and navigation texts. Otherwise only the three
        ' button tooltips are set here.
        If Form3.lang.Text = "1" Then

            nav1F.Text = "Further options"
            nav2F.Text = "Further options"
            NavCDrv1.Text = "Documents"
            NavCDrv3.Text = "Pictures"

            ToolTip1.SetToolTip(Me.buttonUpload, "Upload")
            ToolTip1.SetToolTip(Me.buttonDownload, "Download")
            ToolTip1.SetToolTip(Me.buttonDelete, "Delete")

            ToolStripButton10.ToolTipText = "Up one Level"
            ToolStripButton11.ToolTipText = "Root Folder"
            ToolStripButton18.ToolTipText = "Simple List"
            ToolStripButton19.ToolTipText = "Detailed List"
            ToolStripDropDownButton1.ToolTipText = "Sort by"

            networkLink.Text = "Connect to Network Drive"

            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenMitToolStripMenuItem.Text = "Open &with..."
            ÖffnenUndParameterÜbergebenToolStripMenuItem.Text = "Open and &pass Parameters..."
            VereinfachteAuswahlToolStripMenuItem.Text = "&Simplified Selection..."
            VereinfachteAuswahlToolStripMenuItem1.Text = "&Simplified Selection..."
            EntpackenToolStripMenuItem.Text = "E&xtract..."
            TestenToolStripMenuItem.Text = "&Test"
            KopierenToolStripMenuItem1.Text = "&Copy"
            LöschenToolStripMenuItem2.Text = "&Delete..."
            UmbenennenToolStripMenuItem1.Text = "&Rename"
            UmbenennenToolStripMenuItem2.Text = "&Rename"
            NeuToolStripMenuItem.Text = "&New"
            NeuToolStripMenuItem1.Text = "&New"
            OrdnerToolStripMenuItem.Text = "&Folder..."
            OrdnerToolStripMenuItem1.Text = "&Folder..."
            DateiMitEditorToolStripMenuItem.Text = "File in &Editor"
            ZIPArchivToolStripMenuItem.Text = "&ZIP Archive"
            BearbeitenToolStripMenuItem1.Text = "&Edit"
            NeuEinlesenToolStripMenuItem2.Text = "Re&fresh"
            NeuEinlesenToolStripMenuItem3.Text = "Re&fresh"
            KopierenToolStripMenuItem2.Text = "&Copy"
            LöschenToolStripMenuItem3.Text = "&Delete..."
            PfadInZwischenablageKopierenToolStripMenuItem.Text = "Copy &Path to Clipboard"
            PfadAusZwischenablageeinfügenToolStripMenuItem.Text = "&Insert Path from Clipboard"
            ToolStripMenuItem3.Text = "Copy &Path to Clipboard"
            PfadAusZwischenablageeinfügenToolStripMenuItem1.Text = "&Insert Path from Clipboard"

            ListView1.Columns(1).Text = "Size"
            ListView1.Columns(2).Text = "Type"
            ListView1.Columns(3).Text = "Last modified"

            ListView2.Columns(1).Text = "Size"
            ListView2.Columns(2).Text = "Type"
            ListView2.Columns(3).Text = "Last modified"

            NameToolStripMenuItem.Text = "&Name"
            GrößeToolStripMenuItem.Text = "&Size"
            TypToolStripMenuItem.Text = "&Type"
            ZuletztGeändertToolStripMenuItem.Text = "&Last modified"
            NeueinlesenToolStripMenuItem1.Text = "&Refresh"
        Else
            ToolTip1.SetToolTip(Me.buttonUpload, "Hochladen")
            ToolTip1.SetToolTip(Me.buttonDownload, "Herunterladen")
            ToolTip1.SetToolTip(Me.buttonDelete, "Löschen")
        End If

        ' At 100x100 the toolbar icons just fit their buttons. At any other DPI each image is
        ' redrawn at 53% of the strip height, keeping its width-to-height ratio. Example: a
        ' 40-pixel strip and a 16x16 icon give Fix(21.2) = 21, so 21x21.
        If Form3.dpiMeasure.Width = 100 And Form3.dpiMeasure.Height = 100 Then
            ToolStripButton10.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton11.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton18.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton19.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripDropDownButton1.ImageScaling = ToolStripItemImageScaling.SizeToFit
        Else
            Dim stripHeight As Integer = ToolStrip8.Height

            Dim originalRatio As Object = ToolStripButton10.Image.Width / ToolStripButton10.Image.Height
            ToolStripButton10.Image = New Bitmap(ToolStripButton10.Image, Fix(stripHeight * 0.53 * originalRatio), Fix(stripHeight * 0.53))

            originalRatio = ToolStripButton11.Image.Width / ToolStripButton11.Image.Height
            ToolStripButton11.Image = New Bitmap(ToolStripButton11.Image, Fix(stripHeight * 0.53 * originalRatio), Fix(stripHeight * 0.53))

            originalRatio = ToolStripButton18.Image.Width / ToolStripButton18.Image.Height
            ToolStripButton18.Image = New Bitmap(ToolStripButton18.Image, Fix(stripHeight * 0.53 * originalRatio), Fix(stripHeight * 0.53))

            originalRatio = ToolStripButton19.Image.Width / ToolStripButton19.Image.Height
            ToolStripButton19.Image = New Bitmap(ToolStripButton19.Image, Fix(stripHeight * 0.53 * originalRatio), Fix(stripHeight * 0.53))

            ' The drop-down button has no ratio of its own and copies the size just given to
            ' ToolStripButton11.
            ToolStripDropDownButton1.Image = New Bitmap(ToolStripDropDownButton1.Image, ToolStripButton11.Image.Width, ToolStripButton11.Image.Height)

        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 0 Then
            Status1.Visible = False
            Status2.Visible = False
        End If

        ' This scaling runs once. While the flag is 1, column widths are multiplied by DPI/100,
        ' e.g. 200 at 150 becomes 300, and saved. The flag is then stored as 0 even when DPI is
        ' 100 or less, so later starts skip this block.
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Windows_Col_DPI", 1) = 1 Then
            If Form3.dpiMeasure.Width > 100 Then
                For i As Integer = 0 To 3
                    ListView1.Columns(i).Width = ListView1.Columns(i).Width * (Form3.dpiMeasure.Width / 100)
                    ListView2.Columns(i).Width = ListView2.Columns(i).Width * (Form3.dpiMeasure.Width / 100)
                Next

                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col0", ListView1.Columns(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col1", ListView1.Columns(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col2", ListView1.Columns(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col3", ListView1.Columns(3).Width)

                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col0", ListView2.Columns(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col1", ListView2.Columns(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col2", ListView2.Columns(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col3", ListView2.Columns(3).Width)

            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Windows_Col_DPI", 0)
        End If

        ' Saved widths default to 0, and only values above 0 replace a column's current width.
        ' Columns never saved keep their designer or just-scaled width.
        Dim cv0 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col0", 0)
        Dim cv1 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col1", 0)
        Dim cv2 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col2", 0)
        Dim cv3 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col3", 0)

        If cv0 > 0 Then
            ListView1.Columns(0).Width = cv0
        End If
        If cv1 > 0 Then
            ListView1.Columns(1).Width = cv1
        End If
        If cv2 > 0 Then
            ListView1.Columns(2).Width = cv2
        End If
        If cv3 > 0 Then
            ListView1.Columns(3).Width = cv3
        End If

        Dim cvv0 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col0", 0)
        Dim cvv1 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col1", 0)
        Dim cvv2 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col2", 0)
        Dim cvv3 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col3", 0)

        If cvv0 > 0 Then
            ListView2.Columns(0).Width = cvv0
        End If
        If cvv1 > 0 Then
            ListView2.Columns(1).Width = cvv1
        End If
        If cvv2 > 0 Then
            ListView2.Columns(2).Width = cvv2
        End If
        If cvv3 > 0 Then
            ListView2.Columns(3).Width = cvv3
        End If

        ' Both lists always get the same grid-line and full-row-select state, set explicitly in
        ' both cases.
        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
            ListView1.GridLines = True
            ListView2.GridLines = True
        Else
            ListView1.GridLines = False
            ListView2.GridLines = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
            ListView1.FullRowSelect = True
            ListView2.FullRowSelect = True
        Else
            ListView1.FullRowSelect = False
            ListView2.FullRowSelect = False
        End If

        ' On Vista, 7 or 8 nothing happens here. On any other OS the last 9 characters are cut
        ' from the Documents path, e.g. "C:\Users\name\Documents" becomes "C:\Users\name\", and
        ' "OneDrive\" is added. NavCDrv30 is shown only if that folder exists.
        If InStr(" " + My.Computer.Info.OSFullName, "Windows Vista", CompareMethod.Text) > 0 Or InStr(" " + My.Computer.Info.OSFullName, "Windows 7", CompareMethod.Text) > 0 Or InStr(" " + My.Computer.Info.OSFullName, "Windows 8", CompareMethod.Text) > 0 Then
        Else
            If Directory.Exists(Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9) & "OneDrive\") Then
                NavCDrv30.Visible = True
            End If
        End If

        ' Layout is recalculated once after all widths and visibility changes, before the form
        ' appears.
        Form1_Resize(Me, e)

        ' Without fading, opacity is set directly, to 0.99 for the transparent option or 1
        ' otherwise.
        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Opacity = 0.99
            Else
                Opacity = 1
            End If
        Else
            ' With fading, the form is shown and Timer9 is enabled. The loop pumps messages until
            ' Timer9 is disabled, so Load does not return, and the timers below do not start,
            ' until then.
            Show()
            Application.DoEvents()
            Timer9.Enabled = True
            Do
                Application.DoEvents()
                If Timer9.Enabled = False Then
                    Exit Do
                End If
            Loop
        End If
20:
        ' startUpCompleted is set only after all settings are applied and the form is visible, and
        ' Timer1 and Timer2 are enabled last.
        startUpCompleted = 1

        Timer1.Enabled = True
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' The High_Contrast setting is mapped to 1 or 0 and copied into highContrastOld, so both flags
    ''' agree after this call. Only the header of the panel named by Form3.Fenster is recoloured,
    ''' darker when high contrast is on. The other panel's header keeps its colour.
    ''' </summary>
    Sub updateContrastSetting()
1:
        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0) = 1 Then
            highContrast = 1
        Else
            highContrast = 0
        End If

        highContrastOld = highContrast

        If Form3.Fenster.Text = "2" Then
            If highContrast = 1 Then
                HeaderTitle2.BackColor = Color.FromArgb(109, 140, 170)
            Else
                HeaderTitle2.BackColor = Color.FromArgb(143, 168, 193)
            End If
        Else
            If highContrast = 1 Then
                HeaderTitle1.BackColor = Color.FromArgb(109, 140, 170)
            Else
                HeaderTitle1.BackColor = Color.FromArgb(143, 168, 193)
            End If
        End If
    End Sub

End Class
