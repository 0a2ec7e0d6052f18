' Runs a data recovery wizard: after the user ticks the notice checkbox and picks a source drive,
' they browse its folders and copy chosen files, or every file on the drive, into a folder on
' another drive. Continue leaves Panel1 for the file list in Panel2, and both save paths switch to
' Panel3 for progress. Copies run on the UI thread in 500-byte chunks, or byte by byte with read
' retries when CheckBox2 is checked, and call DoEvents so the Cancel link or closing the form can
' set the shared CancelSaving flag. The whole-drive save starts Form3's search and waits for
' Form3.GoOn, then reads full source paths back from ~save.tmp in WorkDir and rebuilds their
' folders under the target. Timers rebuild the drive list when drives change, follow the font
' setting, open folders on a single click and keep a per-minute timestamp in the settings that a
' second start checks.
Imports System.IO

Public Class Form9
    ''' <summary>
    ''' Set to 1 by the first FormClosing pass, so that the repeated event raised by
    ''' Application.Exit returns at once.
    ''' </summary>
    Dim quitNow
    ''' <summary>
    ''' Shared stop flag: the save loops clear it before they start and test it after each DoEvents;
    ''' LinkLabel2 (Cancel) and FormClosing set it to 1.
    ''' </summary>
    Dim CancelSaving = 0
    ''' <summary>
    ''' Concatenation of every drive entry as shown in ComboBox1, for example "C: [System]D:", which
    ''' Timer1 compares with a fresh scan to detect added, removed or relabelled drives.
    ''' </summary>
    Dim DriveWatcher As String
    ''' <summary>
    ''' Folder currently listed in ListView1, always ending in "\"; a root such as "D:\" has length
    ''' 3, which the ".." and Backspace logic treat as the top.
    ''' </summary>
    Dim DirLocation As String
    ''' <summary>
    ''' Relative folder chain last created under the target in the whole-drive save, so that
    ''' consecutive files in the same folder skip recreating it.
    ''' </summary>
    Dim lastMkDir As String
    ''' <summary>
    ''' 1 when ListView1 uses 9 point, 0 when it uses 8 point; Timer2 compares it with the Font_Size
    ''' setting.
    ''' </summary>
    Dim lastFontArt
    ''' <summary>
    ''' Set to 1 in Form9_Load when a matching timestamp makes this start exit, so that FormClosing
    ''' leaves the stored stamp in place.
    ''' </summary>
    Dim lastTS0
    ''' <summary>
    ''' Last "HH:mm" written by Timer3_Tick, so the setting is rewritten only when the minute
    ''' changes.
    ''' </summary>
    Dim lastTS As String

    ''' <summary>
    ''' Folder that holds the ~save.tmp path list of the whole-drive save.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' Stops the timestamp timer, ends any running copy, removes the temporary list and, unless
    ''' this start ended early, deletes the dguard stamp, then exits the whole application.
    ''' </summary>
    Private Sub Form9_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono, Application.Exit raises this event again; the second pass ends here.
        If quitNow = 1 Then Exit Sub
        Timer3.Enabled = False
        ' A copy loop still running inside DoEvents sees this flag at its next check and stops, so
        ' closing mid-save does not leave a loop running.
        CancelSaving = 1
        ' File number 9 is closed before the delete, since the whole-drive save may still hold
        ' ~save.tmp open; with On Error Resume Next a missing file just skips these steps.
        FileClose(9)
        ' Resetting the attributes first lets the delete succeed even if the file was left
        ' read-only or hidden.
        File.SetAttributes(WorkDir + "~save.tmp", FileAttribute.Normal)
        My.Computer.FileSystem.DeleteFile(WorkDir + "~save.tmp")

        ' Only a window that owned the stamp removes it; a start that found the current minute
        ' already stamped leaves the other window's value untouched.
        If lastTS0 = 1 Then
            ' Continue
        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "dguard")
        End If

        quitNow = 1
        ' Ends the application, not just this form, and raises FormClosing again, which the
        ' quitNow check above absorbs.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Applies the timestamp guard, font, DPI, language, grid and selection settings, fills the
    ''' drive list and starts the drive and timestamp timers.
    ''' </summary>
    Private Sub Form9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon


        ' TimeString is "HH:mm:ss", so Left 5 gives a minute such as "14:07". If dguard already
        ' holds the current minute, which Timer3 keeps up to date while a window is open, this
        ' start quits before showing anything.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "dguard", "") = Microsoft.VisualBasic.Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
            Return
        End If


        ' Any Font_Size of 9 or more selects 9 point; everything below, including the default 8,
        ' selects 8 point, and lastFontArt records the choice for Timer2.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListView1.Font = New Font(ListView1.Font.Name, 9)
            lastFontArt = 1
        Else
            ListView1.Font = New Font(ListView1.Font.Name, 8)
            lastFontArt = 0
        End If


        ' dpiMeasure.Width is treated as a percentage: at 150 a 200-pixel column becomes 200 * 150
        ' / 100 = 300 pixels; at 100 or below the designer widths stay.
        If Form1.dpiMeasure.Width > 100 Then
            For z = 0 To 1
                ListView1.Columns(z).Width = ListView1.Columns(z).Width * (Form1.dpiMeasure.Width / 100)
            Next
        End If


        ' When lang is "1" every visible text is switched to English; in all later handlers the
        ' same test picks between English and German messages.
        If Form1.lang.Text = "1" Then
            Me.Text = "Data Recovery"
            Button1.Text = "Save now..."
            CheckBox1.Text = "Apply file filter:"
            CheckBox2.Text = "Very detailed"
            CheckBox3.Text = "I have read and understood the above notice"

            Label1.Text = "The Data Recovery Wizard helps you rescue data from corrupted storage media. It is " +
                "particularly suitable for optical storage media (CD, DVD and Blu-ray), where the data usu" +
                "ally can not be damaged during the rescue attempt." +
                ChrW(13) + ChrW(10) + ChrW(13) + ChrW(10) + "For all other t" +
                "ypes of media (hard drives, memory cards, etc.), we recommend that you contact a data re" +
                "covery company. The Data Recovery Wizard only reads out the data and does not change it" +
                ". However, if the storage media is physically damaged (such as the hard disk read head" +
                "), it may cause further damage and render the data unusable."

            Label2.Text = "Select a drive:"
            Label3.Text = "Select the file(s) you want to save:"
            Label5.Text = "Alternatively, you can save all files on the drive that can be saved:"
            Label6.Text = "(much slower than normal saving, only recommended for very important files)"
            LinkLabel1.Text = "Continue"
            LinkLabel2.Text = "Cancel"
            LinkLabel3.Text = "Save whole drive"
            FolderBrowserDialog1.Description = "Where should the files be saved?"
        End If


        ' Grid_Lines and Larger_Selection each count only when they are exactly 1; any other
        ' stored value turns the feature off.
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

        ' The drive list must exist before Timer1 starts, since its first tick compares against
        ' the DriveWatcher string built here.
        EinlesenLaufwerke()

        ' Timer3_Tick is called directly so that dguard holds the current minute immediately
        ' instead of after the first timer interval.
        Timer1.Enabled = True
        Timer3.Enabled = True
        Timer3_Tick(Me, e)

        Me.Opacity = 1


        ' When Form60.isOn is "1" the form takes Form60's background and all three links use the
        ' light color (224, 224, 255) in every link state.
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
    End Sub


    ''' <summary>
    ''' Rebuilds ComboBox1 from the current drive list and records the same entries in DriveWatcher;
    ''' called from Load and by Timer1 whenever the drive signature changes.
    ''' </summary>
    Public Sub EinlesenLaufwerke()
        On Error Resume Next
        Dim LW As String
        ' Only the drive letter part, such as "D:", is kept, so a changed volume label still
        ' counts as the same drive when reselecting below.
        Dim lastLW As String = Microsoft.VisualBasic.Strings.Left(ComboBox1.Text, 2)
        DriveWatcher = ""
        ComboBox1.Items.Clear()

        For n = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' Drives(n).ToString gives the root name, for example "D:\", from which the first two
            ' characters "D:" are taken.
            LW = Microsoft.VisualBasic.Strings.Left(My.Computer.FileSystem.Drives(n).ToString, 2)

            ' A drive without a label is shown as just "D:"; with one it becomes "D: [DVD]", and
            ' the label is part of the DriveWatcher signature too.
            If Len(My.Computer.FileSystem.Drives(n).VolumeLabel) > 0 Then
                LW = LW + " [" + My.Computer.FileSystem.Drives(n).VolumeLabel + "]"
            End If

            DriveWatcher = DriveWatcher + LW
            ComboBox1.Items.Add(LW)
        Next

        ' After a rebuild, including rebuilds triggered by Timer1, the previously selected drive
        ' stays selected if it is still present; otherwise the first drive is selected.
        ComboBox1.SelectedIndex = 0
        For z = 0 To ComboBox1.Items.Count - 1
            If Len(lastLW) > 0 And Microsoft.VisualBasic.Strings.Left(ComboBox1.Items(z).ToString, 2) = lastLW Then
                ComboBox1.SelectedIndex = z
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rescans the drives each tick into the same format as EinlesenLaufwerke and rebuilds the
    ''' combo box only when the concatenated signature differs, for example after a disc with a new
    ''' label is inserted.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim LW As String
        Dim nDriveWatcher As String = ""

        For n = 0 To My.Computer.FileSystem.Drives.Count - 1
            LW = Microsoft.VisualBasic.Strings.Left(My.Computer.FileSystem.Drives(n).ToString, 2)

            If Len(My.Computer.FileSystem.Drives(n).VolumeLabel) > 0 Then
                LW = LW + " [" + My.Computer.FileSystem.Drives(n).VolumeLabel + "]"
            End If

            nDriveWatcher = nDriveWatcher + LW
        Next

        If DriveWatcher = nDriveWatcher Then
            'Continue
        Else
            EinlesenLaufwerke()
        End If
    End Sub

    ''' <summary>
    ''' Moves from the drive choice to the file browser for the chosen drive, after warning when the
    ''' drive is not an optical one.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left click counts; the Enabled test also blocks activation while CheckBox3 is
        ' unticked.
        If Not e.Button = MouseButtons.Left Then Exit Sub
        If LinkLabel1.Enabled = False Then Exit Sub


        Dim vfBea As Object
        Dim Drives1() As DriveInfo = DriveInfo.GetDrives


        For Each Drive1 In Drives1
            ' Drives are matched by their first two characters, case-insensitively, so "d:\"
            ' matches the combo entry "D: [DVD]".
            If LCase(Microsoft.VisualBasic.Strings.Left(Drive1.ToString, 2)) = LCase(Microsoft.VisualBasic.Strings.Left(ComboBox1.Text, 2)) Then

                ' Any drive type other than CDRom triggers the Yes/No warning; answering No stays
                ' on the drive choice.
                If Not Drive1.DriveType = DriveType.CDRom Then
                    If Form1.lang.Text = "1" Then
                        vfBea = MsgBox("WARNING: You have selected a non-optical drive. In the course of the data recovery attempt further damage to the data carrier and the data can be done. Do you want to continue anyway?", vbExclamation + vbYesNo, Me.Text)
                    Else
                        vfBea = MsgBox("ACHTUNG: Sie haben ein nicht-optisches Laufwerk ausgewählt. Im Zuge des Datenrettungsversuch kann eine weitere Beschädigung des Datenträgers und der Daten nicht ausgeschlossen werden. Möchten Sie trotzdem fortfahren?", vbExclamation + vbYesNo, Me.Text)
                    End If

                    If vfBea = vbNo Then Exit Sub
                End If
            End If
        Next

        ' Enter no longer triggers a default button while browsing, so Enter in ListView1 reaches
        ' the KeyDown handler that opens folders.
        AcceptButton = Nothing
        Panel1.Visible = False
        Panel2.Visible = True

        CancelButton = Button2 ' Wegen "Zurück" bei Fehlermeldung

        ' Repaints the new panel before the listing below, which may take a while on a slow or
        ' damaged medium.
        Me.Refresh()


        ' The first two characters of the combo text, for example "D:" from "D: [DVD]", plus "\"
        ' give the root that browsing starts from. Under Mono "/e" gives "/e\", while the root "/"
        ' stays "/", since "/\" would be read as a network path.
        DirLocation = Replace(Trim(Microsoft.VisualBasic.Strings.Left(ComboBox1.Text, 2)) + "\", "/\", "/")
        ' Lists the root of the chosen drive into ListView1.
        EinlesenLokal()

        ListView1.Focus()

        ' When the root lists nothing, both save paths and their options are disabled, leaving
        ' only navigation and Back.
        If ListView1.Items.Count = 0 Then
            Button1.Enabled = False
            CheckBox1.Enabled = False
            CheckBox2.Enabled = False
            Label5.Enabled = False
            Label6.Enabled = False
            LinkLabel3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lists DirLocation into ListView1: ".." when below the root, then all folders, then all
    ''' files, each row with a type subitem "Ordner" or "Datei" that Button1 and the navigation rely
    ''' on.
    ''' </summary>
    Sub EinlesenLokal()
        On Error Resume Next
        Dim Verzeichnis As String
        ' The wait cursor covers the listing, which can be slow on a damaged drive; it is reset at
        ' the end.
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ListView1.Items.Clear()
        ListView1.Refresh()

        ' The two hidden list boxes collect folders and files separately so that all folders can
        ' be shown before all files.
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ' The attribute flags make Dir also return read-only, hidden and system entries and
        ' folders, not just normal files.
        Verzeichnis = Dir(DirLocation & "*.*", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or
                      FileAttribute.Directory)

        While Verzeichnis <> ""
            ' The "." and ".." entries Dir returns are skipped; a single ".." row is added later
            ' only when below the root.
            If Verzeichnis = "." Or Verzeichnis = ".." Then
                ' Continue
            ElseIf My.Computer.FileSystem.DirectoryExists(DirLocation + Verzeichnis) Then
                ListBox1.Items.Add(Verzeichnis)
            Else
                ListBox2.Items.Add(Verzeichnis)
            End If

            Verzeichnis = Dir()
        End While

        ' Len greater than 3 means below the root: "D:\" (3) gets no "..", "D:\Data\" (8) does.
        If Len(DirLocation) > 3 Then
            ListView1.Items.Add("..")
        End If


        Dim LVi As ListViewItem
        For cnt = 0 To ListBox1.Items.Count() - 1
            LVi = ListView1.Items.Add(ListBox1.Items(cnt).ToString())
            LVi.SubItems.Add("Ordner")
        Next


        Dim LVi2 As ListViewItem
        For cnt = 0 To ListBox2.Items.Count() - 1
            ' Files larger than 500,000,000 bytes get the suffix " [Sicherung nicht möglich]",
            ' which Button1 recognises by its last 25 characters and skips.
            If FileLen(DirLocation + ListBox2.Items(cnt).ToString) > 500000000 Then
                LVi2 = ListView1.Items.Add(ListBox2.Items(cnt).ToString() + " [Sicherung nicht möglich]")
                LVi2.SubItems.Add("Datei")
            Else
                Dim LVi3 As ListViewItem
                LVi3 = ListView1.Items.Add(ListBox2.Items(cnt).ToString())
                LVi3.SubItems.Add("Datei")
            End If
        Next


        Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies the selected files flat into a folder on another drive, in 500-byte chunks or, with
    ''' CheckBox2, byte by byte with read retries.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' If the Boot "$$$" setting holds either of two fixed values, a one-time-use notice is
        ' shown, worded by which value matched, and the save is refused once DrCnt0 is already 1.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Or
        GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                If Form1.lang.Text = "1" Then
                    MsgBox("This function can only be used one time in the SE version.", vbInformation + vbOKOnly, Me.Text)
                Else
                    MsgBox("Diese Funktion kann in der SE-Version nur 1x verwendet werden.", vbInformation + vbOKOnly, Me.Text)
                End If
            Else

                If Form1.lang.Text = "1" Then
                    MsgBox("This function can only be used one time in the demo version.", vbInformation + vbOKOnly, "Demo Version")
                Else
                    MsgBox("Diese Funktion kann in der Demoversion nur 1x verwendet werden.", vbInformation + vbOKOnly, "Demoversion")
                End If
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "DrCnt0", 0) = 1 Then Exit Sub
        End If

        ' Nothing selected means nothing to copy, so the user is told and no target dialog
        ' appears.
        If ListView1.SelectedItems.Count = 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox("You must select at least one file.", vbInformation + vbOKOnly, Me.Text)
            Else
                MsgBox("Sie müssen mindestens eine Datei auswählen.", vbInformation + vbOKOnly, Me.Text)
            End If

            Exit Sub
        End If


        ' A row whose type subitem is "Ordner" is a folder, which this flat copy cannot handle;
        ' the message points to the whole-drive save.
        For n = 0 To ListView1.SelectedItems.Count - 1
            If ListView1.SelectedItems.Item(n).SubItems.Item(1).Text = "Ordner" Then
                If Form1.lang.Text = "1" Then
                    MsgBox("Only files can be selected, no folders. Use ""Save whole drive"" instead.", vbCritical + vbOKOnly, Me.Text)
                Else
                    MsgBox("Es können keine kompletten Ordner ausgewählt werden. Verwenden Sie stattdessen die Funktion ""Gesamtes Laufwerk sichern"".", vbCritical + vbOKOnly, Me.Text)
                End If

                Exit Sub
            End If
        Next


ResetSave:
        ' ResetSave is the retry point: a read-only target sends the user back to this dialog,
        ' while cancelling the dialog ends the save.
        If FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Target and source are compared by their first two characters, case-insensitively, so
            ' "d:\Out" is refused when the source entry is "D: [DVD]".
            If LCase(Microsoft.VisualBasic.Strings.Left(FolderBrowserDialog1.SelectedPath, 2)) = LCase(Microsoft.VisualBasic.Strings.Left(ComboBox1.Text, 2)) Then
                If Form1.lang.Text = "1" Then
                    MsgBox("You must select a different destination drive.", vbCritical + vbOKOnly, Me.Text)
                Else
                    MsgBox("Sie müssen ein anderes Ziel-Laufwerk auswählen.", vbCritical + vbOKOnly, Me.Text)
                End If

                Exit Sub
            End If


            ' checkIfOptical is called with the target's drive part and its answer is read from
            ' Form1.isOptical right after; "1" means the target cannot be written.
            Form1.checkIfOptical(Microsoft.VisualBasic.Strings.Left(FolderBrowserDialog1.SelectedPath, 2))

            If Form1.isOptical.Text = "1" Then
                Cursor = System.Windows.Forms.Cursors.Arrow

                If Form1.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", vbInformation + vbOKOnly, Me.Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbInformation + vbOKOnly, Me.Text)
                End If

                GoTo ResetSave
            End If
        Else
            Exit Sub
        End If


        ' Under the same two Boot values, DrCnt0 is set to 1 only once a valid target was chosen,
        ' which makes the check at the top refuse later saves.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Or
        GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "DrCnt0", 0) = 0 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "DrCnt0", 1)
            End If
        End If

        Cursor = System.Windows.Forms.Cursors.AppStarting

        ' startExtSignals is called before copying begins, and extSignalAuswertung(1) only after a
        ' save that ran to its end.
        Form1.startExtSignals()


        If Form1.lang.Text = "1" Then
            Label4.Text = "The saving is being prepared..."
        Else
            Label4.Text = "Die Sicherung wird vorbereitet..."
        End If

        Panel2.Visible = False
        Panel3.Visible = True

        Dim vfBea As Object
        Dim cnt, cnt2 As Long
        Dim FSrc, FDest As FileStream
        Dim sTemp As String
        Dim Verzeichnis As String

        ' The chosen path gets a trailing "\" when it lacks one, so "E:\Out" becomes "E:\Out\" and
        ' file names can be appended directly.
        Dim sTgPath As String = FolderBrowserDialog1.SelectedPath
        Dim lastChar As String = Microsoft.VisualBasic.Strings.Right(sTgPath, 1)

        If lastChar = "\" Then
            ' Continue
        Else
            sTgPath = sTgPath + "\"
        End If

        ' n2 becomes 1 at the first entry other than "." or ".." and the scan stops there; it only
        ' tells empty from non-empty.
        Dim n2 As Integer = 0
        Verzeichnis = Dir(sTgPath & "*.*", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or
                              FileAttribute.Directory)

        While Verzeichnis <> ""
            If Verzeichnis = "." Or Verzeichnis = ".." Then
                ' Continue
            Else
                n2 = n2 + 1
                Exit While
            End If

            Verzeichnis = Dir()
        End While

        ' A non-empty target gets an overwrite prompt, since each copy uses FileMode.Create and
        ' replaces files of the same name.
        If n2 = 1 Then
            Cursor = System.Windows.Forms.Cursors.Arrow
            If Form1.lang.Text = "1" Then
                vfBea = MsgBox("The selected folder already contains files. Existing files with the same name will be overwritten. Do you want to continue?", vbQuestion + vbYesNo, Me.Text)
                ' Declining returns from the progress panel to the file list.
                If vfBea = vbNo Then Panel3.Visible = False : Panel2.Visible = True : Exit Sub
            Else
                vfBea = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Etwaige vorhandene Dateien mit gleichem Namen werden überschrieben. Möchten Sie fortfahren?", vbQuestion + vbYesNo, Me.Text)
                If vfBea = vbNo Then Panel3.Visible = False : Panel2.Visible = True : Exit Sub
            End If
            Cursor = System.Windows.Forms.Cursors.AppStarting
        End If


        ' During the copy Escape activates LinkLabel2, whose text is "Cancel" or "Abbrechen" at
        ' this point and so sets CancelSaving.
        CancelButton = LinkLabel2
        CancelSaving = 0


        For n = 0 To ListView1.SelectedItems.Count() - 1
            ' Source path built from the current folder and the row text, for example "D:\Data\" +
            ' "a.txt".
            sTemp = DirLocation + ListView1.SelectedItems.Item(n).Text

            ' The 25 characters compared are exactly the size-limit suffix added by EinlesenLokal;
            ' such rows jump to label 20 without opening any file.
            If Microsoft.VisualBasic.Strings.Right(sTemp, 25) = "[Sicherung nicht möglich]" Then
                GoTo 20
            End If


            ' Err is cleared so that the test below reflects only this open, not an earlier error
            ' ignored by On Error Resume Next.
            Err.Clear()
            FSrc = New FileStream(sTemp, FileMode.Open, FileAccess.Read)
            ' A file that cannot be opened gets no (empty) copy; the user is told and the next
            ' file is saved.
            If Err.Number <> 0 Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The file " + sTemp + " could not be read.", vbCritical + vbOKOnly, Me.Text)
                Else
                    MsgBox("Die Datei " + sTemp + " konnte nicht gelesen werden.", vbCritical + vbOKOnly, Me.Text)
                End If

                Continue For
            End If
            ' The target name is the row text alone, so all selected files land directly in the
            ' chosen folder, overwriting files of the same name.
            FDest = New FileStream(sTgPath + ListView1.SelectedItems.Item(n).Text, FileMode.Create)
            ' cnt2 is the source length in bytes; a zero-length file skips either copy loop and
            ' leaves an empty target file.
            cnt2 = FileLen(sTemp)


            ' Detailed mode reads and writes one byte per iteration and retries failed reads,
            ' which is much slower but keeps going past unreadable bytes.
            If CheckBox2.Checked = True Then
                For cnt = 1 To cnt2
                    ' vfBea counts failed reads of the current byte and starts at zero for each
                    ' byte.
                    vfBea = 0
5:
                    If Form1.lang.Text = "1" Then
                        ' The progress shows whole kilobytes via Fix: at byte 3,000 of a
                        ' 10,000-byte file it reads 2 KB/9 KB.
                        Label4.Text = "Saving " + sTemp + " to " + sTgPath + " –" + Str(Fix(cnt / 1024)) + " KB/" + Str(Fix(cnt2 / 1024)) +
                    " KB completed..."
                    Else
                        Label4.Text = "Sichere " + sTemp + " nach " + sTgPath + " –" + Str(Fix(cnt / 1024)) + " KB/" + Str(Fix(cnt2 / 1024)) +
                    " KB abgeschlossen..."
                    End If


                    ' DoEvents keeps the window responsive and lets a click on LinkLabel2, or
                    ' closing the form, set CancelSaving during the loop.
                    My.Application.DoEvents()

                    ' On cancel the jump to label 10 closes both streams before the cancel message
                    ' at label 20.
                    If CancelSaving = 1 Then GoTo 10

                    ' The buffer has FSrc.Length + 1 elements, since VB array bounds are
                    ' inclusive, so byte index cnt from 1 to the file length fits.
                    Dim Dummy(FSrc.Length) As Byte

                    Err.Clear()
                    ' Read takes the next byte from the stream position and stores it at index
                    ' cnt, and the Write below sends that same index, keeping source and target in
                    ' order.
                    FSrc.Read(Dummy, cnt, 1)

                    ' A failed read raises vfBea and jumps back to label 5 to try again; a
                    ' successful one skips straight to the write at label 7.
                    If Err.Number > 0 Then
                        vfBea += 1
                    Else
                        GoTo 7
                    End If

                    If vfBea <= 3 Then GoTo 5 ' Limit to 3 Times on Error
7:
                    ' After the fourth failed attempt vfBea is 4 and the code falls through to
                    ' here, writing whatever the buffer holds at index cnt for that byte.
                    FDest.Write(Dummy, cnt, 1)
                Next
            Else
                Const InterStep As Integer = 500
                ' Trace for a 1,200-byte file: cnt runs 1, 501, 1001; the first two steps copy 500
                ' bytes each and the last copies 1200 - 1001 + 1 = 200, so offsets end at index
                ' 1200, the buffer's last element.
                For cnt = 1 To cnt2 Step InterStep
                    If Form1.lang.Text = "1" Then
                        Label4.Text = "Saving " + sTemp + " to " + sTgPath + " –" + Str(Fix(cnt / 1024)) + " KB/" + Str(Fix(cnt2 / 1024)) +
                        " KB completed..."
                    Else
                        Label4.Text = "Sichere " + sTemp + " nach " + sTgPath + " –" + Str(Fix(cnt / 1024)) + " KB/" + Str(Fix(cnt2 / 1024)) +
                    " KB abgeschlossen..."
                    End If


                    My.Application.DoEvents()

                    If CancelSaving = 1 Then Exit For

                    Dim Dummy(FSrc.Length) As Byte
                    ' The step lands past the end when fewer than 500 bytes remain, so only the
                    ' remaining FileLen - cnt + 1 bytes are read and written.
                    If cnt + 500 > FileLen(sTemp) Then
                        FSrc.Read(Dummy, cnt, FileLen(sTemp) - cnt + 1)
                        FDest.Write(Dummy, cnt, FileLen(sTemp) - cnt + 1)
                    Else
                        FSrc.Read(Dummy, cnt, InterStep)
                        FDest.Write(Dummy, cnt, InterStep)
                    End If


                Next
            End If

10:
            ' Label 10 is reached both after a complete copy and from the detailed loop's cancel
            ' jump, so both streams are closed in every case.
            FDest.Close()
            FSrc.Close()

20:
            ' Label 20 also receives the oversize rows; a cancel restores the file list, puts
            ' Escape back on Button2 and ends the whole save, leaving later selected files
            ' uncopied.
            If CancelSaving = 1 Then
                Cursor = System.Windows.Forms.Cursors.Arrow

                If Form1.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", vbCritical + vbOKOnly, "Saving")
                Else
                    MsgBox("Abbruch durch Nutzer.", vbCritical + vbOKOnly, "Sichern")
                End If

                Panel3.Visible = False
                Panel2.Visible = True
                CancelButton = Button2 ' Wegen "Zurück" bei Fehlermeldung

                Exit Sub
            End If


            ' After each file the progress shows its full size twice, for example 9 KB/9 KB,
            ' before the next file begins.
            If Form1.lang.Text = "1" Then
                Label4.Text = "Saving " + DirLocation + ListView1.SelectedItems.Item(n).Text + " to " + sTgPath + " –" + Str(Fix(cnt2 / 1024)) + " KB/" + Str(Fix(cnt2 / 1024)) +
                " KB completed..."
            Else
                Label4.Text = "Sichere " + DirLocation + ListView1.SelectedItems.Item(n).Text + " nach " + sTgPath + " –" + Str(Fix(cnt2 / 1024)) + " KB/" + Str(Fix(cnt2 / 1024)) +
                " KB abgeschlossen..."
            End If

            Label4.Refresh()
        Next


        ' Renaming LinkLabel2 to "Continue" or "Weiter" switches its handler from cancelling to
        ' returning to the file list.
        If Form1.lang.Text = "1" Then
            Label4.Text = "Saving completed."
            LinkLabel2.Text = "Continue"
        Else
            Label4.Text = "Sicherung abgeschlossen."
            LinkLabel2.Text = "Weiter"
        End If

        ' Enter now activates the Continue link.
        AcceptButton = LinkLabel2
        Form1.extSignalAuswertung(1)

        Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the double-clicked folder or, for "..", goes one level up; file rows are ignored
    ''' because the existence test fails for them.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        If Not ListView1.SelectedItems.Count = 1 Then Exit Sub
        Dim Entry As String = ListView1.SelectedItems.Item(0).Text

        If Entry = ".." Then
            ' Searches backward from the character before the trailing "\": for "D:\Data\Sub\" (12
            ' characters) the first "\" found is at position 8, giving "D:\Data\".
            For z = Len(DirLocation) - 1 To 1 Step -1
                If Microsoft.VisualBasic.Strings.Right(Microsoft.VisualBasic.Strings.Left(DirLocation, z), 1) = "\" Then
                    DirLocation = Microsoft.VisualBasic.Strings.Left(DirLocation, z)
                    EinlesenLokal()
                    Exit For
                End If
            Next
        Else
            ' Only existing folders are entered, and DirLocation keeps its trailing "\" after the
            ' name is added.
            If My.Computer.FileSystem.DirectoryExists(DirLocation + Entry + "\") = True Then
                DirLocation = DirLocation + Entry + "\"
                EinlesenLokal()
            End If
        End If
    End Sub

    ''' <summary>
    ''' LinkLabel2's text is its state: "Cancel" or "Abbrechen" stops a running save, while
    ''' "Continue" or "Weiter" after a finished save returns to the file list and resets the text.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub

        If LinkLabel2.Text = "Abbrechen" Or LinkLabel2.Text = "Cancel" Then
            CancelSaving = 1
        End If

        ' The text checks must stay in step with the texts set in Load, Button1_Click and
        ' LinkLabel3_LinkClicked, or clicks stop doing anything.
        If LinkLabel2.Text = "Weiter" Or LinkLabel2.Text = "Continue" Then
            Panel3.Visible = False
            Panel2.Visible = True
            AcceptButton = Nothing
            CancelButton = Button2

            If Form1.lang.Text = "1" Then
                LinkLabel2.Text = "Cancel"
            Else
                LinkLabel2.Text = "Abbrechen"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves every file of the selected drive, optionally filtered, into the target folder while
    ''' recreating the drive's folder structure beneath it.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub

        ' Same two-value gate as in Button1_Click, but counted with the separate DrCnt setting, so
        ' each save type has its own single use.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Or
        GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                If Form1.lang.Text = "1" Then
                    MsgBox("This function can only be used one time in the SE version.", vbInformation + vbOKOnly, Me.Text)
                Else
                    MsgBox("Diese Funktion kann in der SE-Version nur 1x verwendet werden.", vbInformation + vbOKOnly, Me.Text)
                End If
            Else

                If Form1.lang.Text = "1" Then
                    MsgBox("This function can only be used one time in the demo version.", vbInformation + vbOKOnly, "Demo Version")
                Else
                    MsgBox("Diese Funktion kann in der Demoversion nur 1x verwendet werden.", vbInformation + vbOKOnly, "Demoversion")
                End If
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "DrCnt", 0) = 1 Then Exit Sub
        End If


        Dim n As Integer
        Dim Verzeichnis As String

        ' Any ";" in the filter is rejected, since exactly one ";" is appended when the filter is
        ' passed to Form3.txtSearchSpec below.
        If CheckBox1.Checked = True Then
            For n = 1 To Len(TextBox1.Text)
                If Microsoft.VisualBasic.Strings.Right(Microsoft.VisualBasic.Strings.Left(TextBox1.Text, n), 1) = ";" Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("The specified file filter is not valid.", vbCritical + vbOKOnly, Me.Text)
                    Else
                        MsgBox("Der angegebene Dateifilter ist ungültig.", vbCritical + vbOKOnly, Me.Text)
                    End If

                    Exit Sub
                End If
            Next
        End If

        Dim sTgPath As String

        Dim vfBea As Object

ResetSaveAll:
        ' ResetSaveAll is the retry point for a read-only target; cancelling the dialog ends
        ' without changes.
        If FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            sTgPath = FolderBrowserDialog1.SelectedPath

            Dim lastChar As String = Microsoft.VisualBasic.Strings.Right(sTgPath, 1)
            If lastChar = "\" Then
                ' Continue
            Else
                sTgPath = sTgPath + "\"
            End If


            ' Source and target must differ in their first two characters, compared
            ' case-insensitively, as in Button1_Click.
            If LCase(Microsoft.VisualBasic.Strings.Left(FolderBrowserDialog1.SelectedPath, 2)) = LCase(Microsoft.VisualBasic.Strings.Left(ComboBox1.Text, 2)) Then
                If Form1.lang.Text = "1" Then
                    MsgBox("You must select a different destination drive.", vbCritical + vbOKOnly, Me.Text)
                Else
                    MsgBox("Sie müssen ein anderes Ziel-Laufwerk auswählen.", vbCritical + vbOKOnly, Me.Text)
                End If

                Exit Sub
            End If

            Form1.checkIfOptical(Microsoft.VisualBasic.Strings.Left(FolderBrowserDialog1.SelectedPath, 2))

            If Form1.isOptical.Text = "1" Then
                Cursor = System.Windows.Forms.Cursors.Arrow

                If Form1.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", vbInformation + vbOKOnly, Me.Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbInformation + vbOKOnly, Me.Text)
                End If

                GoTo ResetSaveAll
            End If
        Else
            Exit Sub
        End If


        ' n2 becomes 1 at the first real entry, which triggers the overwrite prompt below; the
        ' panels have not switched yet, so declining needs no restore.
        Dim n2 As Integer = 0
        Verzeichnis = Dir(sTgPath & "*.*", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or
                      FileAttribute.Directory)

        While Verzeichnis <> ""
            If Verzeichnis = "." Or Verzeichnis = ".." Then
                ' Continue
            Else
                n2 = n2 + 1
                Exit While
            End If

            Verzeichnis = Dir()
        End While


        If n2 = 1 Then
            If Form1.lang.Text = "1" Then
                vfBea = MsgBox("The selected folder already contains files. Existing files with the same name will be overwritten. Do you want to continue?", vbQuestion + vbYesNo, Me.Text)
                If vfBea = vbNo Then Exit Sub
            Else
                vfBea = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Etwaige vorhandene Dateien mit gleichem Namen werden überschrieben. Möchten Sie fortfahren?", vbQuestion + vbYesNo, Me.Text)
                If vfBea = vbNo Then Exit Sub
            End If
        End If

        ' DrCnt is set only after a target was accepted, so cancelling any dialog above does not
        ' use up the single run.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Or
        GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "DrCnt", 0) = 0 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "DrCnt", 1)
            End If
        End If

        Cursor = System.Windows.Forms.Cursors.AppStarting
        CancelSaving = 0

        CancelButton = LinkLabel2

        ' Form3 is closed first and then receives the action "3", the drive root such as "D:\",
        ' and the file filter before its search starts.
        Form3.Close()
        Form3.Action.Text = "3"
        Form3.dirPath.Text = Microsoft.VisualBasic.Strings.Left(ComboBox1.Text, 2) + "\"

        If CheckBox1.Checked = True Then
            ' With no filter every file is searched with "*.*"; with one, for example "*.doc",
            ' Form3 gets "*.doc;".
            Form3.txtSearchSpec.Text = TextBox1.Text + ";"
        Else
            Form3.txtSearchSpec.Text = "*.*"
        End If

        If Form1.lang.Text = "1" Then
            Label4.Text = "Reading folder structure from drive " + UCase(Microsoft.VisualBasic.Strings.Left(ComboBox1.Text, 2)) + "..."
            LinkLabel2.Text = "Cancel"
        Else
            Label4.Text = "Die Ordnerstruktur von Laufwerk " + UCase(Microsoft.VisualBasic.Strings.Left(ComboBox1.Text, 2)) + " wird eingelesen..."
            LinkLabel2.Text = "Abbrechen"
        End If

        Panel2.Visible = False
        Panel3.Visible = True

        ' A leftover list from an earlier run is made normal and deleted before file number 9 is
        ' reopened for output.
        File.SetAttributes(WorkDir + "~save.tmp", FileAttribute.Normal)
        My.Computer.FileSystem.DeleteFile(WorkDir + "~save.tmp")

        FileOpen(9, WorkDir + "~save.tmp", OpenMode.Output)
        ' cmdSearch_Click is called with file 9 open for output, and the lines read back from that
        ' file below are taken as full source paths.
        Form3.cmdSearch_Click(Me, e)

        ' Waits, pumping messages, until Form3 sets GoOn to "1"; a user cancel sets
        ' Form3.CancelSearch to "1" and leaves the wait at once.
        While True
            If CancelSaving = 1 Then
                Form3.CancelSearch.Text = "1"
                Exit While
            End If

            My.Application.DoEvents()
            If Form3.GoOn.Text = "1" Then Exit While
        End While

5:
        ' File 9 must be closed before it is reopened for input below, whether the search finished
        ' or was cancelled.
        FileClose(9)

        ' A cancel during the search restores the drive's file list and stops before any file is
        ' copied.
        If CancelSaving = 1 Then
            Cursor = System.Windows.Forms.Cursors.Arrow

            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", vbCritical + vbOKOnly, "Saving")
            Else
                MsgBox("Abbruch durch Nutzer.", vbCritical + vbOKOnly, "Sichern")
            End If

            Panel3.Visible = False
            Panel2.Visible = True

            CancelButton = Button2 ' Wegen "Zurück" bei Fehlermeldung

            Exit Sub
        End If


        Dim sTemp As String, FSrc, FDest As FileStream
        Dim n3 As Integer
        Dim cnt, cnt2 As Long
        Dim sAttr As String
        Dim vfAttr As Object

        ' Each line of ~save.tmp is one full source path such as "D:\Dir\Sub\a.txt"; the loop ends
        ' at end of file or on a cancel.
        FileOpen(9, WorkDir + "~save.tmp", OpenMode.Input)

        While Not EOF(9)
            sTemp = LineInput(9)
            ' Files larger than 500,000,000 bytes are passed over silently, matching the limit in
            ' EinlesenLokal.
            If FileLen(sTemp) <= 500000000 Then
                ' Drops the drive root, for example "D:\", and scans the rest backward for the
                ' last "\": "Dir\Sub\a.txt" yields sAttr "Dir\Sub\".
                For n3 = Len(Microsoft.VisualBasic.Strings.Right(sTemp, Len(sTemp) - 3)) To 1 Step -1
                    If Microsoft.VisualBasic.Strings.Right(Microsoft.VisualBasic.Strings.Left(Microsoft.VisualBasic.Strings.Right(sTemp, Len(sTemp) - 3), n3), 1) = "\" Then
                        sAttr = Microsoft.VisualBasic.Strings.Left(Microsoft.VisualBasic.Strings.Right(sTemp, Len(sTemp) - 3), n3)
                        Exit For
                    End If
                Next

4:
                ' Files in the same folder as the previous file skip the folder step, since the
                ' paths are processed one after another.
                If lastMkDir = sAttr Then
                    ' Continue

                Else
                    ' Each "\" in sAttr marks one level: "Dir\Sub\" creates target "Dir\" and then
                    ' "Dir\Sub\", copying each source folder's attributes.
                    For n3 = 1 To Len(sAttr)
                        If Microsoft.VisualBasic.Strings.Right(Microsoft.VisualBasic.Strings.Left(sAttr, n3), 1) = "\" Then

                            My.Computer.FileSystem.CreateDirectory(sTgPath + Microsoft.VisualBasic.Strings.Left(sAttr, n3))
                            vfAttr = 0

                            ' GetAttr reads the matching folder on the source drive, for example
                            ' "D:\Dir\"; the 16 subtracted below is the Directory bit, which
                            ' GetAttr reports for a folder.
                            vfAttr = GetAttr(Microsoft.VisualBasic.Strings.Left(sTemp, 3) + Microsoft.VisualBasic.Strings.Left(sAttr, n3))
                        End If

                        File.SetAttributes(sTgPath + Microsoft.VisualBasic.Strings.Left(sAttr, n3), vfAttr - 16)
                    Next

                    ' Recorded only after the whole chain was handled, so the next file in the
                    ' same folder skips this step.
                    lastMkDir = sAttr
                End If


                ' Err is cleared so the test below reflects only this open.
                Err.Clear()
                FSrc = New FileStream(sTemp, FileMode.Open, FileAccess.Read)
                ' A file that cannot be opened gets no (empty) copy; the user is told and the
                ' rescue goes on with the next file.
                If Err.Number <> 0 Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("The file " + sTemp + " could not be read.", vbCritical + vbOKOnly, Me.Text)
                    Else
                        MsgBox("Die Datei " + sTemp + " konnte nicht gelesen werden.", vbCritical + vbOKOnly, Me.Text)
                    End If

                    ' Jumps to label 20 at the end of the loop body, so the failed file is left
                    ' out and the next path is read.
                    GoTo 20
                End If
                ' The target keeps the source path below the root: "D:\Dir\Sub\a.txt" becomes
                ' target folder + "Dir\Sub\a.txt", overwriting any existing file.
                FDest = New FileStream(sTgPath + Microsoft.VisualBasic.Strings.Right(sTemp, Len(sTemp) - 3), FileMode.Create)
                cnt2 = FileLen(sTemp)

                ' Same 500-byte chunking as the normal mode of Button1_Click: a 1,200-byte file is
                ' copied as 500, 500 and 200 bytes; there is no byte-by-byte mode here.
                Const InterStep As Integer = 500
                For cnt = 1 To cnt2 Step InterStep
                    If Form1.lang.Text = "1" Then
                        Label4.Text = "Saving " + sTemp + " to " + sTgPath + " –" + Str(Fix(cnt / 1024)) + " KB/" + Str(Fix(cnt2 / 1024)) +
                        " KB completed..."
                    Else
                        Label4.Text = "Sichere " + sTemp + " nach " + sTgPath + " –" + Str(Fix(cnt / 1024)) + " KB/" + Str(Fix(cnt2 / 1024)) +
                    " KB abgeschlossen..."
                    End If


                    My.Application.DoEvents()

                    ' Leaving the chunk loop still closes both streams below before the cancel is
                    ' reported.
                    If CancelSaving = 1 Then Exit For

                    Dim Dummy(FSrc.Length) As Byte
                    If cnt + 500 > FileLen(sTemp) Then
                        FSrc.Read(Dummy, cnt, FileLen(sTemp) - cnt + 1)
                        FDest.Write(Dummy, cnt, FileLen(sTemp) - cnt + 1)
                    Else
                        FSrc.Read(Dummy, cnt, InterStep)
                        FDest.Write(Dummy, cnt, InterStep)
                    End If


                Next

10:
                FDest.Close()
                FSrc.Close()

                ' On cancel file 9 is closed here because the normal close after the loop is
                ' skipped by Exit Sub.
                If CancelSaving = 1 Then
                    FileClose(9)
                    Cursor = System.Windows.Forms.Cursors.Arrow

                    If Form1.lang.Text = "1" Then
                        MsgBox("Cancelled by user.", vbCritical + vbOKOnly, "Saving")
                    Else
                        MsgBox("Abbruch durch Nutzer.", vbCritical + vbOKOnly, "Sichern")
                    End If

                    Panel3.Visible = False
                    Panel2.Visible = True

                    CancelButton = Button2 ' Wegen "Zurück" bei Fehlermeldung

                    Exit Sub
                End If


                ' After each file the progress shows its full size before the next path is read.
                If Form1.lang.Text = "1" Then
                    Label4.Text = "Saving " + sTemp + " to " + sTgPath + " –" + Str(Fix(cnt2 / 1024)) + " KB/" + Str(Fix(cnt2 / 1024)) +
                    " KB completed..."
                Else
                    Label4.Text = "Sichere " + sTemp + " nach " + sTgPath + " –" + Str(Fix(cnt2 / 1024)) + " KB/" + Str(Fix(cnt2 / 1024)) +
                    " KB abgeschlossen..."
                End If

                Label4.Refresh()
            End If

20:
        End While


        ' Reached only when every listed path was handled; file 9 is closed before the completion
        ' state is set.
        FileClose(9)


        If Form1.lang.Text = "1" Then
            Label4.Text = "Saving completed."
            LinkLabel2.Text = "Continue"
        Else
            Label4.Text = "Sicherung abgeschlossen."
            LinkLabel2.Text = "Weiter"
        End If

        ' As in Button1_Click, Enter activates LinkLabel2, now labelled "Continue" or "Weiter", to
        ' return to the file list.
        AcceptButton = LinkLabel2

        Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The filter text box can only be edited while the filter is switched on.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        If CheckBox1.Checked = True Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Starts ochelp.exe from the program folder with the argument 55 and does not wait for it to
    ''' end.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Shell("""" + My.Application.Info.DirectoryPath + "\ochelp.exe"" 55", AppWinStyle.NormalFocus, False)
        Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub HelpToolStripMenuItem2_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Shell("""" + My.Application.Info.DirectoryPath + "\ochelp.exe"" 55", AppWinStyle.NormalFocus, False)
        Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Follows the Font_Size setting while the form is open: a tick changes nothing while the
    ''' setting is 9 or more with lastFontArt 1, or exactly 8 with lastFontArt 0; otherwise the font
    ''' is rebuilt at 9 or 8 point.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 Then
            'Continue
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then
            'Continue
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                ListView1.Font = New Font(ListView1.Font.Name, 9)
                lastFontArt = 1
            Else
                ListView1.Font = New Font(ListView1.Font.Name, 8)
                lastFontArt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing this form runs FormClosing, which ends the whole application.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        MyBase.Close()
    End Sub

    ''' <summary>
    ''' Drive choice and Continue stay unusable until the user confirms having read the notice.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        On Error Resume Next
        If CheckBox3.Checked = True Then
            ComboBox1.Enabled = True
            LinkLabel1.Enabled = True
        Else
            ComboBox1.Enabled = False
            LinkLabel1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the current "HH:mm" to dguard once per new minute; Form9_Load compares this stamp at
    ''' start-up and FormClosing deletes it.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        If lastTS = Microsoft.VisualBasic.Strings.Left(TimeString, 5) Then
            Exit Sub
        Else
            lastTS = Microsoft.VisualBasic.Strings.Left(TimeString, 5)
        End If

        SaveSetting("Operation Center x64 Platform", "Timestamp", "dguard", lastTS)
    End Sub

    ''' <summary>
    ''' Backspace goes up one level only while below the root, using the same backward "\" search as
    ''' the ".." row; Enter acts like a double-click.
    ''' </summary>
    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Back Then
            If Len(DirLocation) > 3 Then
                For z = Len(DirLocation) - 1 To 1 Step -1
                    If Microsoft.VisualBasic.Strings.Right(Microsoft.VisualBasic.Strings.Left(DirLocation, z), 1) = "\" Then
                        DirLocation = Microsoft.VisualBasic.Strings.Left(DirLocation, z)
                        EinlesenLokal()
                        Exit For
                    End If
                Next
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ListView1_DoubleClick(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Folder_Single_Click of 0 keeps the normal double-click behaviour; otherwise a left click
    ''' starts Timer4, which opens the row after the selection has updated, unless Timer5 is still
    ''' running from the last such opening.
    ''' </summary>
    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0) = 0 Then Exit Sub
        If Not e.Button = MouseButtons.Left Then Exit Sub

        If Timer5.Enabled = True Then
            Exit Sub
        End If

        Timer4.Enabled = True
    End Sub

    ''' <summary>
    ''' Timer5 only marks a short period after a single-click opening; when it fires the period ends
    ''' and clicks are handled again.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs once per click: only a single selected ".." row or existing folder is opened, and
    ''' Timer5 is restarted so that the second click of a double-click does not open the next
    ''' listing too.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False

        If Not ListView1.SelectedItems.Count = 1 Then Exit Sub
        If ListView1.SelectedItems.Item(0).Text = ".." Or Directory.Exists(DirLocation + ListView1.SelectedItems.Item(0).Text) Then
            ListView1_DoubleClick(Me, e)
            Timer5.Enabled = False
            Timer5.Enabled = True
        End If
    End Sub
End Class
