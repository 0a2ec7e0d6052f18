' Runs a drive-cleanup dialog. The user picks a volume and cleanup categories, and the form
' gathers candidate files into CheckedListBox2 by loading Form3's text fields, starting its search
' and polling Form3.GoOn until it turns "1". Cleanup writes the checked paths to a list file in
' the all-users data folder, launches an external cleaner executable, waits for that file to
' disappear, and reports the space freed. Choices persist through SaveSetting/GetSetting as
' one-character codes. A per-minute timestamp stops a second instance from starting. The
' /sysclean0 switch runs a windowless measurement that stores the total size and exits, and
' /sysclean preselects the home drive. The visible page moves from Panel1 (options) to Panel2
' (scanning), Panel3 (results) and Panel5 (cleaning).
Imports Microsoft.VisualBasic.FileIO.SpecialDirectories
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class Form4
    ''' <summary>
    ''' Set to 1 once closing has begun. The FormClosing handler checks it first, so the second pass
    ''' raised by Application.Exit returns at once.
    ''' </summary>
    Dim quitNow
    ''' <summary>
    ''' Cancel flag, 0 or 1. Button4 and FormClosing set it to 1. The Next handler and Back reset it
    ''' to 0, and the Next handler reads it only after every search has finished.
    ''' </summary>
    Dim abbruch = 0
    ''' <summary>
    ''' Concatenation of every drive entry as last shown in ComboBox1, for example "C: [System]D:".
    ''' Timer1 rebuilds the same string and compares it with this one to detect changes.
    ''' </summary>
    Dim DriveWatcher As String
    ''' <summary>
    ''' 1 while the 9-point list font is applied and 0 for 8-point, so Timer3 re-creates fonts only
    ''' when the stored size crosses that threshold.
    ''' </summary>
    Dim lastFontArt
    ''' <summary>
    ''' Dialog size captured at load. Back restores it after the results page has made the form
    ''' sizable and possibly maximised.
    ''' </summary>
    Dim standardWidth
    Dim standardHeight
    ''' <summary>
    ''' Set to 1 only when Load finds another instance's timestamp for the current minute.
    ''' FormClosing then leaves that stored timestamp in place.
    ''' </summary>
    Dim lastTS0
    ''' <summary>
    ''' Last "HH:mm" value that Timer2 wrote, so the setting is written at most once per minute.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' Never assigned here. Event handlers' own e parameters shadow it, so it is only used inside
    ''' Analysieren, which passes it (still Nothing) to Form3.cmdSearch_Click.
    ''' </summary>
    Private Property e As EventArgs

    ''' <summary>
    ''' Rebuilds the volume list. Each entry is the first two characters of the drive's root, such
    ''' as "C:", plus " [label]" when the volume label is non-empty, for example "D: [Data]".
    ''' DriveWatcher is rebuilt in the same order, so Timer1 sees no difference until the drives
    ''' change.
    ''' </summary>
    Public Sub EinlesenLaufwerke()
        On Error Resume Next
        DriveWatcher = ""
        ComboBox1.Items.Clear()
        Dim i1 As Integer
        For i1 = 0 To My.Computer.FileSystem.Drives.Count - 1
            Dim Laufwerk = Strings.Left(My.Computer.FileSystem.Drives(i1).ToString, 2)
            If Len(My.Computer.FileSystem.Drives(i1).VolumeLabel) > 0 Then Laufwerk += " [" & My.Computer.FileSystem.Drives(i1).VolumeLabel & "]"
            DriveWatcher += Laufwerk
            ComboBox1.Items.Add(Laufwerk)
        Next i1
        ' Changing the index from -1 after Clear raises ComboBox1_SelectedIndexChanged, which
        ' refills the category list for the first drive.
        ComboBox1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Polls the mounted drives and their labels. The list is rebuilt only when the concatenated
    ''' string differs, for example when a stick is plugged in or a label is renamed. A rebuild
    ''' resets the selection to the first drive. The Next handler turns this timer off so a scan is
    ''' not disturbed.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim Laufwerk As String
        Dim DriveWatcher0 = ""
        Dim i As Integer
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            Laufwerk = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If Len(My.Computer.FileSystem.Drives(i).VolumeLabel) > 0 Then Laufwerk += " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
            DriveWatcher0 += Laufwerk
        Next i
        If DriveWatcher = DriveWatcher0 Then Exit Sub
        EinlesenLaufwerke()
    End Sub

    ''' <summary>
    ''' Stops everything before exiting. The cancel flags of both this form and Form3 break any
    ''' running search loop, and the timestamp timers stop so the setting is not rewritten after it
    ''' is deleted.
    ''' </summary>
    Private Sub Form4_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono, Application.Exit raises this event again; the second pass ends here.
        If quitNow = 1 Then Exit Sub
        abbruch = 1
        Form3.CancelSearch.Text = "1"
        Timer2.Enabled = False
        Timer3.Enabled = False
        ' The empty Then branch means the timestamp is deleted only when this instance owns it. An
        ' instance that was refused at load leaves the other instance's stamp alone.
        If lastTS0 = 1 Then Else DeleteSetting("Operation Center x64 Platform", "Timestamp", "bereinigen")
        ' Must be set before Application.Exit, because that call raises this handler again.
        quitNow = 1
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Encodes the checked categories as characters. Drive-wide ones (browser caches 0, downloads
    ''' 1, temp folder 2, ChkDsk fragments A) go into Bereinigen_List0, and extensions .$$$ through
    ''' .tmp (3 to 9) go into Bereinigen_List. For example, Downloads plus .log gives "1" and "5".
    ''' German and English labels map to the same codes, so stored choices survive a language
    ''' switch.
    ''' </summary>
    Sub saveList()
        On Error Resume Next
        ' The windowless measurement builds its list from these settings and must not write them
        ' back.
        If LCase(Command()) = "/sysclean0" Then Exit Sub
        Dim Bereinigen_List0 As String = ""
        Dim Bereinigen_List As String = ""
        For index = 0 To CheckedListBox1.CheckedItems.Count - 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Browsercaches" Then Bereinigen_List0 += "0" '"Browser caches"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Downloads" Then Bereinigen_List0 += "1" '"Downloads"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Temp-Ordner" Then Bereinigen_List0 += "2" '"Temp folder"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "ChkDsk-Dateifragmente" Then Bereinigen_List0 += "A" '"ChkDsk file fragments"

            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .$$$" Then Bereinigen_List += "3" ' "Files with the extension .$$$"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .bak" Then Bereinigen_List += "4" ' "Files with the extension .bak"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .log" Then Bereinigen_List += "5" ' "Files with the extension .log"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .log1" Then Bereinigen_List += "6" ' "Files with the extension .log1"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .log2" Then Bereinigen_List += "7" ' "Files with the extension .log2"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .old" Then Bereinigen_List += "8" ' "Files with the extension .old"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .tmp" Then Bereinigen_List += "9" ' "Files with the extension .tmp"

            If CheckedListBox1.CheckedItems.Item(index).ToString = "Browser caches" Then Bereinigen_List0 += "0"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Downloads" Then Bereinigen_List0 += "1"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Temp folder" Then Bereinigen_List0 += "2"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "ChkDsk file fragments" Then Bereinigen_List0 += "A"

            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .$$$" Then Bereinigen_List += "3"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .bak" Then Bereinigen_List += "4"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .log" Then Bereinigen_List += "5"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .log1" Then Bereinigen_List += "6"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .log2" Then Bereinigen_List += "7"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .old" Then Bereinigen_List += "8"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .tmp" Then Bereinigen_List += "9"
        Next
        ' Finds the home drive. It defaults to the root of the temp folder, such as "c:", then
        ' walks up to 255 indexed environment entries and takes the last two characters of
        ' HOMEDRIVE, so "HOMEDRIVE=C:" gives "C:". Indexes past the last variable return an empty
        ' string and never match.
        Dim HDPath As String = LCase(Strings.Left(Path.GetPathRoot(My.Computer.FileSystem.SpecialDirectories.Temp), 2))
        Dim x As Integer
        For x = 1 To 255
            If LCase(Strings.Left(Environ(x), 10)) = "homedrive=" Then HDPath = Strings.Right(Environ(x), 2)
        Next
        ' Trim plus the two-character prefix turns "C: [System]" into "c:". Bereinigen_List0 is
        ' stored only for the home drive, because other drives do not offer the first three items.
        ' Choices made there keep the stored drive-wide codes, including A, unchanged.
        If LCase(Trim(Strings.Left(ComboBox1.Text, 2))) = LCase(HDPath) Then SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List0", Bereinigen_List0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List", Bereinigen_List)
    End Sub

    ''' <summary>
    ''' Prepares the dialog. Load refuses a second instance, clears a leftover list file, restores
    ''' options, fills the drive list and applies command-line selections, font size, language and
    ''' colours, then starts the timestamp and font timers.
    ''' </summary>
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        'Aktivierung eines weiteren parallelen Nutzer-Prozesses:
        If GetSetting("Operation Center x64 Platform", "Timestamp", "bereinigen") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
            Exit Sub
        End If
        Icon = Form1.Icon

        ' Ausnahmeregelung:
        Dim ALLUSERPROFILE = SpecialDirectories.AllUsersApplicationData & "\"
        ' Attributes are reset first so that a read-only or hidden copy of the old list file can
        ' also be deleted.
        File.SetAttributes(ALLUSERPROFILE & "~cleanup.tmp", FileAttribute.Normal)
        My.Computer.FileSystem.DeleteFile(ALLUSERPROFILE & "~cleanup.tmp")

        ' Captured before the results page switches to a sizable border, so Back can restore the
        ' original dialog size.
        standardWidth = Width
        standardHeight = Height

        ' A missing setting reads as 1, so both options start checked on first run. The stored
        ' value is 1 or 0, as the Next handler writes it.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op2", 1)) = 1 Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op3", 1)) = 1 Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If

        ' The empty Then branch skips the drive list and the change watcher in /sysclean0 mode. In
        ' that mode ComboBox1 is filled by initFormSysClean0 with the home drive only.
        If LCase(Command()) = "/sysclean0" Then
        Else
            EinlesenLaufwerke()
            Timer1.Enabled = True
        End If
        ' With /sysclean the home drive is preselected by comparing the first two characters of
        ' each entry case-insensitively. If several entries match, the last one wins.
        If LCase(Command()) = "/sysclean" Then
            Dim HDPath As String = LCase(Strings.Left(Path.GetPathRoot(My.Computer.FileSystem.SpecialDirectories.Temp), 2))
            Dim x As Integer
            For x = 1 To 255
                If LCase(Strings.Left(Environ(x), 10)) = "homedrive=" Then HDPath = Strings.Right(Environ(x), 2)
            Next
            Dim n As Integer
            For n = 0 To ComboBox1.Items.Count - 1
                If LCase(Trim(Strings.Left(ComboBox1.Items.Item(n).ToString, 2))) = LCase(Strings.Left(HDPath, 2)) Then ComboBox1.SelectedIndex = n
            Next n
        End If

        Opacity = 1
        ' Font_Size defaults to 8. Any value of 9 or more gives 9-point lists, and anything else
        ' gives 8-point. Both lists take their font family from CheckedListBox2.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 Then
            CheckedListBox1.Font = New Font(CheckedListBox2.Font.Name, 9)
            CheckedListBox2.Font = New Font(CheckedListBox2.Font.Name, 9)
            lastFontArt = 1
        Else
            CheckedListBox1.Font = New Font(CheckedListBox2.Font.Name, 8)
            CheckedListBox2.Font = New Font(CheckedListBox2.Font.Name, 8)
            lastFontArt = 0
        End If

        ' "1" selects English texts. Otherwise the texts set in the designer stay.
        If Form1.lang.Text = "1" Then
            Text = "Drive Cleanup"
            Label1.Text = "Select a volume:"
            Label2.Text = "What do you want to clean?"
            Label3.Text = "It is recommended to close other applications before you continue. Before cleaning starts you have the possibility to check the list of found files."
            Button4.Text = "Cancel"
            CheckBox2.Text = "Only include files aged three days ore more"
            CheckBox3.Text = "Only scan specific areas (faster)"
            LinkLabel1.Text = "Next"
            Label6.Text = "The following files are purpose for cleanup:"
            Label7.Text = "Ready to Cleanup"
            Label9.Text = "Please wait a moment..."
            Label10.Text = "Cleanup in progress"
            LinkLabel2.Text = "Cleanup now"
            LinkLabel3.Text = "Select all"
            LinkLabel4.Text = "Unselect all"
            LinkLabel5.Text = "Back"
        End If

        ' A command line longer than 11 characters selects the first entry whose letter equals the
        ' last character. For example, "/sysclean /e" (12 characters) selects "E: ...". If nothing
        ' matches, the selection stays as it is.
        If Len(Command()) > 11 Then
            Dim n As Integer
            For n = 0 To ComboBox1.Items.Count - 1
                If LCase(Strings.Left(ComboBox1.Items.Item(n).ToString, 1)) = LCase(Strings.Right(Command(), 1)) Then
                    ComboBox1.SelectedIndex = n
                    Exit For
                End If
            Next
        End If

        ' When Form60's isOn field is "1", the form takes Form60's background colour and sets all
        ' three colours of the five link labels to the same light tone.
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
        End If

        ' Timer2 is ticked once by hand so that the timestamp exists immediately, not only after
        ' the first interval. Timer3 then follows later font-size changes.
        Timer2.Enabled = True
        Timer2_Tick(Me, e)
        Timer3.Enabled = True

    End Sub

    ''' <summary>
    ''' Sets up the windowless /sysclean0 run: option 2 is restored, the home drive becomes the only
    ''' entry, and only the four drive-wide categories are listed, checked according to the stored
    ''' codes. The default "012" checks browser caches, downloads and the temp folder but not ChkDsk
    ''' fragments.
    ''' </summary>
    Sub initFormSysClean0()
        On Error Resume Next
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op2", 1)) = 1 Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If
        ComboBox1.Items.Clear()
        ' Unlike the other home-drive lookups, this one takes the first two characters of the temp
        ' path directly instead of its path root.
        Dim HDPath As String = LCase(Strings.Left(My.Computer.FileSystem.SpecialDirectories.Temp, 2))
        Dim x As Integer
        For x = 1 To 255
            If LCase(Strings.Left(Environ(x), 10)) = "homedrive=" Then HDPath = Strings.Right(Environ(x), 2)
        Next
        ComboBox1.Items.Add(HDPath)
        ' Selecting the only entry fires ComboBox1_SelectedIndexChanged, which fills
        ' CheckedListBox1 with the full list. The Clear calls below then replace it with the four
        ' drive-wide items, so the order of these steps matters.
        ComboBox1.SelectedIndex = 0
        Dim Bereinigen_List0 As String
        CheckedListBox1.Items.Clear()
        ' Both stored strings are joined so that a single InStr test per code covers them. For
        ' example, "02" and "59" give "0259".
        Bereinigen_List0 = GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List0", "012") & GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List", "")
        CheckedListBox1.Items.Clear()
        If Form1.lang.Text = "1" Then
            If InStr(Bereinigen_List0, "0") > 0 Then CheckedListBox1.Items.Add("Browser caches", True) Else CheckedListBox1.Items.Add("Browser caches", False)
            If InStr(Bereinigen_List0, "1") > 0 Then CheckedListBox1.Items.Add("Downloads", True) Else CheckedListBox1.Items.Add("Downloads", False)
            If InStr(Bereinigen_List0, "2") > 0 Then CheckedListBox1.Items.Add("Temp folder", True) Else CheckedListBox1.Items.Add("Temp folder", False)
            If InStr(Bereinigen_List0, "A") > 0 Then CheckedListBox1.Items.Add("ChkDsk file fragments", True) Else CheckedListBox1.Items.Add("ChkDsk file fragments", False)
        Else
            If InStr(Bereinigen_List0, "0") > 0 Then CheckedListBox1.Items.Add("Browsercaches", True) Else CheckedListBox1.Items.Add("Browsercaches", False)
            If InStr(Bereinigen_List0, "1") > 0 Then CheckedListBox1.Items.Add("Downloads", True) Else CheckedListBox1.Items.Add("Downloads", False)
            If InStr(Bereinigen_List0, "2") > 0 Then CheckedListBox1.Items.Add("Temp-Ordner", True) Else CheckedListBox1.Items.Add("Temp-Ordner", False)
            If InStr(Bereinigen_List0, "A") > 0 Then CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", True) Else CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", False)
        End If
    End Sub

    ''' <summary>
    ''' Resets the cancel flag. It is declared as a public Sub, unlike the private event handlers.
    ''' </summary>
    Sub unSetAbbruch()
        abbruch = 0
    End Sub

    ''' <summary>
    ''' Next button. It rejects a read-only drive, stores the choices, sets one flag per category
    ''' group and switches to the scanning panel. It then runs Analysieren for the drive-wide
    ''' categories and a Form3 pattern search over the whole volume for the extension categories.
    ''' Afterwards it shows either the cancellation message with the options page again, or the
    ''' results page with its size summary.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left-button click proceeds.
        If Not e.Button = MouseButtons.Left Then Exit Sub
        ' Stopping the drive watcher prevents a list rebuild from resetting ComboBox1 and the
        ' categories while the scan reads them.
        Timer1.Enabled = False
        ' Form1.checkIfOptical reports its result through Form1.isOptical, which is read on the
        ' next line.
        Form1.checkIfOptical(Strings.Left(ComboBox1.Text, 2))
        If Form1.isOptical.Text = "1" Then
            If Form1.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", vbInformation, Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbInformation, Text)
            End If
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        saveList()

        '1. Anlauf: Temp-Dateien (shared) + Browsercache:
        Dim Temp As Integer = 0
        Dim c1 As Integer = 0
        Dim c2 As Integer = 0
        Dim c3 As Integer = 0
        Dim c4 As Integer = 0
        For index = 0 To CheckedListBox1.CheckedItems.Count - 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Browsercaches" Then Temp = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Downloads" Then c1 = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Temp-Ordner" Then c4 = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "ChkDsk-Dateifragmente" Then c2 = 1

            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .$$$" Then c3 = 1 ' "Files with the extension .$$$"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .bak" Then c3 = 1 ' "Files with the extension .bak"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .log" Then c3 = 1 ' "Files with the extension .log"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .log1" Then c3 = 1 ' "Files with the extension .log1"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .log2" Then c3 = 1 ' "Files with the extension .log2"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .old" Then c3 = 1 ' "Files with the extension .old"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .tmp" Then c3 = 1 ' "Files with the extension .tmp"

            If CheckedListBox1.CheckedItems.Item(index).ToString = "Browser caches" Then Temp = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Downloads" Then c1 = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Temp folder" Then c4 = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "ChkDsk file fragments" Then c2 = 1

            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .$$$" Then c3 = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .bak" Then c3 = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .log" Then c3 = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .log1" Then c3 = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .log2" Then c3 = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .old" Then c3 = 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .tmp" Then c3 = 1

        Next

        abbruch = 0

        ' Stored as 1 or 0, matching what Load and initFormSysClean0 read back.
        If CheckBox2.Checked = True Then SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op2", 1) Else SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op2", 0)
        If CheckBox3.Checked = True Then SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op3", 1) Else SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op3", 0)

        ' Builds a semicolon-terminated pattern list for Form3. For example, checking .bak and
        ' .tmp gives "*.bak;*.tmp;".
        Dim options As String = ""
        For index = 0 To CheckedListBox1.CheckedItems.Count - 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .$$$" Then options += "*.$$$;" '"Files with the extension .$$$"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .bak" Then options += "*.bak;" '"Files with the extension .bak"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .log" Then options += "*.log;" '"Files with the extension .log"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .log1" Then options += "*.log1;" '"Files with the extension .log1"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .log2" Then options += "*.log2;" '"Files with the extension .log2"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .old" Then options += "*.old;" '"Files with the extension .old"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Dateien mit der Endung .tmp" Then options += "*.tmp;" '"Files with the extension .tmp"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .$$$" Then options += "*.$$$;"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .bak" Then options += "*.bak;"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .log" Then options += "*.log;"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .log1" Then options += "*.log1;"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .log2" Then options += "*.log2;"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .old" Then options += "*.old;"
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Files with the extension .tmp" Then options += "*.tmp;"
        Next
        ' Emptied so the results page shows only this scan's files. Its items are full paths,
        ' which updateStatus and the cleanup pass to FileLen.
        CheckedListBox2.Items.Clear()

        If CheckedListBox2.Items.Count = 0 Then
            Dim Von = 0
            If Form1.lang.Text = "1" Then
                If Von = 1 Then
                    Cursor = Cursors.Arrow
                    MsgBox("You must select at least one cleaning option.", vbInformation, Text)
                    Exit Sub
                End If
            Else
                If Von = 1 Then
                    Cursor = Cursors.Arrow
                    MsgBox("Sie müssen mindestens eine Option zum Bereinigen auswählen.", vbInformation, Text)
                    Exit Sub
                End If
            End If
        End If

        If Form1.lang.Text = "1" Then
            Label5.Text = "Scanning Volume " & Strings.Left(ComboBox1.Text, 2)
        Else
            Label5.Text = "Laufwerk " & Strings.Left(ComboBox1.Text, 2) & " wird durchsucht"
        End If
        Panel1.Visible = False
        Label4.Text = ""
        Panel2.Visible = True
        ' Esc now triggers Button4, which cancels the running scan.
        CancelButton = Button4
        If Temp = 1 Or c1 = 1 Or c4 = 1 Or c2 = 1 Then
            Analysieren()
        End If
        If c3 = 1 Then
            Form3.CancelSearch.Text = "0"
            Form3.Action.Text = "2"
            Form3.txtSearchSpec.Text = options
            ' The extension search starts at the volume root, such as "D:\", and uses Form3's mode
            ' value "2".
            Form3.dirPath.Text = Strings.Left(ComboBox1.Text, 2) & "\"
            Form3.cmdSearch_Click(Me, e)
            ' DoEvents keeps the window responsive and lets Button4 set the cancel flags. The loop
            ' ends only when Form3.GoOn becomes "1", and it has no timeout.
            Do
                My.Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop
        End If
10:
        ' Cancellation is checked once, after all searches have finished. It returns to the
        ' options page with its default and cancel buttons restored.
        If abbruch = 1 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", vbCritical, Text)
            Else
                MsgBox("Abbruch durch Nutzer.", vbCritical, Text)
            End If
            Panel2.Visible = False
            CancelButton = Button5
            AcceptButton = LinkLabel1
            Panel1.Visible = True
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        Panel2.Visible = False
        CancelButton = Nothing
        ' The results page can be resized and maximised. Back puts the fixed dialog border back.
        FormBorderStyle = FormBorderStyle.Sizable
        MaximizeBox = True
        updateStatus()
        ' With no results, Cleanup, Select all and Unselect all are disabled, and Esc is not
        ' mapped to Back.
        If CheckedListBox2.Items.Count = 0 Then
            LinkLabel2.Enabled = False
            LinkLabel3.Enabled = False
            LinkLabel4.Enabled = False
        Else
            LinkLabel2.Enabled = True
            LinkLabel3.Enabled = True
            LinkLabel4.Enabled = True
        End If
        Panel3.Visible = True
        If CheckedListBox2.Items.Count = 0 Then
            CancelButton = Nothing
        Else
            CancelButton = LinkLabel5
        End If
        AcceptButton = Nothing
        ' The list is refitted to Panel3 now that it is visible, since the form may have been
        ' resized while the panel was hidden.
        Form4_Resize(Me, e)
        CheckedListBox2.Focus()
        If abbruch = 0 Then Form1.extSignalAuswertung(1)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs the drive-wide searches. It derives the profile folder as the parent of Documents and
    ''' sets one flag per checked category, all four being forced on in /sysclean0. It then hands
    ''' each location to Form3 in turn (browser cache folders, Downloads, temp, FOUND.nnn folders)
    ''' and waits for each search to finish. In /sysclean0 it stores the total size of the checked
    ''' results and ends the program.
    ''' </summary>
    Sub Analysieren()
        On Error Resume Next
        Dim Laufwerk1 As String = ""
        Dim path2 As String = SpecialDirectories.MyDocuments
        ' The trailing separator is ensured so that the backward scan skips it and finds the
        ' separator before the last folder name.
        If Strings.Right(path2, 1) = "\" Then Else path2 = path2 & "\"
        Dim i3 As Integer
        For i3 = Len(path2) - 1 To 1 Step -1
            If InStr("\/", Strings.Right(Strings.Left(path2, i3), 1)) > 0 Then
                Laufwerk1 = Strings.Left(path2, i3)
                GoTo 20
            End If
        Next i3
        If Form1.lang.Text = "1" Then
            MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Text)
        Else
            MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Text)
        End If
        Application.Exit()
        Exit Sub
20:
        ' Flags for browser caches (i15), downloads (i8), temp folder (i17) and ChkDsk fragments
        ' (i13). Each accepts both the German and the English label.
        Dim i13, i17, i15, i8 As Integer
        i15 = 0 : i8 = 0 : i17 = 0 : i13 = 0

        For index = 0 To CheckedListBox1.CheckedItems.Count - 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Browsercaches" Or CheckedListBox1.CheckedItems.Item(index).ToString = "Browser caches" Then i15 = 1
        Next

        For index = 0 To CheckedListBox1.CheckedItems.Count - 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Downloads" Then i8 = 1
        Next

        For index = 0 To CheckedListBox1.CheckedItems.Count - 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "Temp-Ordner" Or CheckedListBox1.CheckedItems.Item(index).ToString = "Temp folder" Then i17 = 1
        Next

        For index = 0 To CheckedListBox1.CheckedItems.Count - 1
            If CheckedListBox1.CheckedItems.Item(index).ToString = "ChkDsk-Dateifragmente" Or CheckedListBox1.CheckedItems.Item(index).ToString = "ChkDsk file fragments" Then i13 = 1
        Next

        If LCase(Command()) = "/sysclean0" Then
            i15 = 1
            i8 = 1
            i17 = 1
            i13 = 1
        End If
        ' Every cache location below follows the same steps: close Form3, set mode "7" and pattern
        ' "*.*", put the folder into both SecurityField and dirPath, start the search, and spin on
        ' GoOn. Refresh paints the status text first, because the following loops pump messages
        ' only through DoEvents.
        If i15 = 1 Then '(?) Browsercache.
            If Form1.lang.Text = "1" Then
                Label4.Text = "Scanning browser caches..."
            Else
                Label4.Text = "Durchsuche Browser-Caches..."
            End If
            Refresh()
            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            ' Folders are built relative to the profile's AppData\Local. Each browser cache folder
            ' gets its own search pass.
            path2 = Laufwerk1 & "AppData\Local\Microsoft\Windows\INetCache\IE\"
            Form3.SecurityField.Text = path2
            Form3.dirPath.Text = path2
            Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop
            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            path2 = Laufwerk1 & "AppData\Local\Packages\Microsoft.MicrosoftEdge_8wekyb3d8bbwe\AC\"
            Form3.SecurityField.Text = path2
            Form3.dirPath.Text = path2
            Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop
            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            path2 = Laufwerk1 & "AppData\Local\Microsoft\Edge\User Data\Default\Cache\"
            Form3.SecurityField.Text = path2
            Form3.dirPath.Text = path2
            Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop
            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            path2 = Laufwerk1 & "AppData\Local\Mozilla\Firefox\Profiles\"
            Form3.SecurityField.Text = path2
            Form3.dirPath.Text = path2
            Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop
            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            path2 = Laufwerk1 & "AppData\Local\Google\Chrome\User Data\Default\Cache\"
            Form3.SecurityField.Text = path2
            Form3.dirPath.Text = path2
            Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop
            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            path2 = Laufwerk1 & "AppData\Local\Google\Chrome\User Data\Default\GPUCache\"
            Form3.SecurityField.Text = path2
            Form3.dirPath.Text = path2
            Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop
            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            path2 = Laufwerk1 & "AppData\Local\Opera Software\Opera Stable\Cache\"
            Form3.SecurityField.Text = path2
            Form3.dirPath.Text = path2
            Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop
            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            path2 = Laufwerk1 & "AppData\Local\Opera Software\Opera Stable\Media Cache\"
            Form3.SecurityField.Text = path2
            Form3.dirPath.Text = path2
            Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop
        End If
        If i8 = 1 Then '(?) "Download"-Folder:
            If Form1.lang.Text = "1" Then
                Label4.Text = "Scanning downloads folder..."
            Else
                Label4.Text = "Durchsuche Downloads-Ordner..."
            End If
            Refresh()

            Form3.Close()
            ' The Downloads folder is searched with Form3's mode value "6".
            Form3.Action.Text = "6"
            Form3.txtSearchSpec.Text = "*.*"
            path2 = Laufwerk1 & "Downloads\"
            Form3.dirPath.Text = path2
            Form3.SecurityField.Text = path2
            Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop
        End If
        If i17 = 1 Then '(?) "Temp"-Folder:
            If Form1.lang.Text = "1" Then
                Label4.Text = "Scanning temp folder..."
            Else
                Label4.Text = "Durchsuche Temp-Ordner..."
            End If
            Refresh()
            Form3.Close()
            ' The temp folder uses mode "5". Its path comes from SpecialDirectories.Temp with a
            ' trailing separator ensured.
            Form3.Action.Text = "5"
            Form3.txtSearchSpec.Text = "*.*"
            path2 = SpecialDirectories.Temp

            If Strings.Right(path2, 1) = "\" Then Else path2 = path2 & "\"

            Form3.dirPath.Text = path2
            Form3.SecurityField.Text = path2
            Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit Do
            Loop

        End If

        If i13 = 1 Then '(?) ChkDsk-Dateifragmente.
            If Form1.lang.Text = "1" Then
                Label4.Text = "Searching for ChkDsk file framents..."
            Else
                Label4.Text = "Suche nach ChkDsk-Dateifragmenten..."
            End If
            Refresh()
            ' Probes FOUND.000 to FOUND.999 on the selected volume. "D3" pads the counter, so 7
            ' becomes "FOUND.007". Missing folders jump to label 10, which continues the loop, and
            ' each existing folder is searched for "file*.chk" in mode "2".
            For i3 = 0 To 999
                path2 = Strings.Left(ComboBox1.Text, 2) & "\FOUND." & i3.ToString("D3")
                ' Always appends the separator here, because the path ends in a digit.
                If Strings.Right(path2, 1) = "\" Then Else path2 = path2 & "\"
                If Not Directory.Exists(path2) Then GoTo 10
                Form2.Close()
                Form3.Action.Text = "2"
                Form3.txtSearchSpec.Text = "file*.chk"
                Form3.dirPath.Text = path2
                Form3.SecurityField.Text = path2
                Form3.cmdSearch_Click(Me, e)
                Do
                    Application.DoEvents()
                    If Form3.GoOn.Text = "1" Then Exit Do
                Loop
10:
            Next i3
        End If
        ' Windowless measurement: the sizes of the checked results are summed, the byte total is
        ' stored as Temporary/Can_Clean, and Check_Clean is set to 1. End then terminates the
        ' process immediately, so nothing after this call runs.
        If LCase(Command()) = "/sysclean0" Then
            Dim x1, x2 As Long
            x1 = 0
            x2 = 0
            Dim i30 As Integer
            For i30 = 0 To CheckedListBox2.CheckedItems.Count - 1
                ' Resetting before FileLen means a file that has vanished adds 0 instead of the
                ' previous file's size, because the failed assignment is skipped under Resume
                ' Next.
                x2 = 0
                x2 = FileLen(CheckedListBox2.CheckedItems.Item(i30).ToString)
                x1 = x1 + x2
            Next
            SaveSetting("Operation Center x64 Platform", "Temporary", "Can_Clean", x1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Clean", 1)
            Application.Exit()
            End
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the category list from the stored codes. The home drive gets all eleven items and
    ''' enables CheckBox3. Any other drive gets only ChkDsk fragments and the seven extensions, and
    ''' CheckBox3 is disabled. For example, stored codes "02" and "59" check browser caches, temp
    ''' folder, .log and .tmp on the home drive.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        Dim HDPath As String = LCase(Strings.Left(Path.GetPathRoot(My.Computer.FileSystem.SpecialDirectories.Temp), 2))
        Dim x As Integer
        For x = 1 To 255
            If LCase(Strings.Left(Environ(x), 10)) = "homedrive=" Then HDPath = Strings.Right(Environ(x), 2)
        Next
        Dim Bereinigen_List0 As String
        Bereinigen_List0 = GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List0", "012") & GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List", "")
        ' The comparison uses the same two-character, lower-case form as saveList, so "C:
        ' [System]" matches a home drive of "C:".
        If LCase(Trim(Strings.Left(ComboBox1.Text, 2))) = LCase(HDPath) Then
            CheckedListBox1.Items.Clear()
            If Form1.lang.Text = "1" Then
                If InStr(Bereinigen_List0, "0") > 0 Then CheckedListBox1.Items.Add("Browser caches", True) Else CheckedListBox1.Items.Add("Browser caches", False)
                If InStr(Bereinigen_List0, "1") > 0 Then CheckedListBox1.Items.Add("Downloads", True) Else CheckedListBox1.Items.Add("Downloads", False)
                If InStr(Bereinigen_List0, "2") > 0 Then CheckedListBox1.Items.Add("Temp folder", True) Else CheckedListBox1.Items.Add("Temp folder", False)
                If InStr(Bereinigen_List0, "A") > 0 Then CheckedListBox1.Items.Add("ChkDsk file fragments", True) Else CheckedListBox1.Items.Add("ChkDsk file fragments", False)
                If InStr(Bereinigen_List0, "3") > 0 Then CheckedListBox1.Items.Add("Files with the extension .$$$", True) Else CheckedListBox1.Items.Add("Files with the extension .$$$", False)
                If InStr(Bereinigen_List0, "4") > 0 Then CheckedListBox1.Items.Add("Files with the extension .bak", True) Else CheckedListBox1.Items.Add("Files with the extension .bak", False)
                If InStr(Bereinigen_List0, "5") > 0 Then CheckedListBox1.Items.Add("Files with the extension .log", True) Else CheckedListBox1.Items.Add("Files with the extension .log", False)
                If InStr(Bereinigen_List0, "6") > 0 Then CheckedListBox1.Items.Add("Files with the extension .log1", True) Else CheckedListBox1.Items.Add("Files with the extension .log1", False)
                If InStr(Bereinigen_List0, "7") > 0 Then CheckedListBox1.Items.Add("Files with the extension .log2", True) Else CheckedListBox1.Items.Add("Files with the extension .log2", False)
                If InStr(Bereinigen_List0, "8") > 0 Then CheckedListBox1.Items.Add("Files with the extension .old", True) Else CheckedListBox1.Items.Add("Files with the extension .old", False)
                If InStr(Bereinigen_List0, "9") > 0 Then CheckedListBox1.Items.Add("Files with the extension .tmp", True) Else CheckedListBox1.Items.Add("Files with the extension .tmp", False)
            Else
                If InStr(Bereinigen_List0, "0") > 0 Then CheckedListBox1.Items.Add("Browsercaches", True) Else CheckedListBox1.Items.Add("Browsercaches", False)
                If InStr(Bereinigen_List0, "1") > 0 Then CheckedListBox1.Items.Add("Downloads", True) Else CheckedListBox1.Items.Add("Downloads", False)
                If InStr(Bereinigen_List0, "2") > 0 Then CheckedListBox1.Items.Add("Temp-Ordner", True) Else CheckedListBox1.Items.Add("Temp-Ordner", False)
                If InStr(Bereinigen_List0, "A") > 0 Then CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", True) Else CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", False)
                If InStr(Bereinigen_List0, "3") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .$$$", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .$$$", False)
                If InStr(Bereinigen_List0, "4") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .bak", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .bak", False)
                If InStr(Bereinigen_List0, "5") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .log", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .log", False)
                If InStr(Bereinigen_List0, "6") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .log1", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .log1", False)
                If InStr(Bereinigen_List0, "7") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .log2", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .log2", False)
                If InStr(Bereinigen_List0, "8") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .old", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .old", False)
                If InStr(Bereinigen_List0, "9") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .tmp", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .tmp", False)
            End If
            CheckBox3.Enabled = True
            Exit Sub
        End If
        CheckedListBox1.Items.Clear()
        If Form1.lang.Text = "1" Then
            If InStr(Bereinigen_List0, "A") > 0 Then CheckedListBox1.Items.Add("ChkDsk file fragments", True) Else CheckedListBox1.Items.Add("ChkDsk file fragments", False)
            If InStr(Bereinigen_List0, "3") > 0 Then CheckedListBox1.Items.Add("Files with the extension .$$$", True) Else CheckedListBox1.Items.Add("Files with the extension .$$$", False)
            If InStr(Bereinigen_List0, "4") > 0 Then CheckedListBox1.Items.Add("Files with the extension .bak", True) Else CheckedListBox1.Items.Add("Files with the extension .bak", False)
            If InStr(Bereinigen_List0, "5") > 0 Then CheckedListBox1.Items.Add("Files with the extension .log", True) Else CheckedListBox1.Items.Add("Files with the extension .log", False)
            If InStr(Bereinigen_List0, "6") > 0 Then CheckedListBox1.Items.Add("Files with the extension .log1", True) Else CheckedListBox1.Items.Add("Files with the extension .log1", False)
            If InStr(Bereinigen_List0, "7") > 0 Then CheckedListBox1.Items.Add("Files with the extension .log2", True) Else CheckedListBox1.Items.Add("Files with the extension .log2", False)
            If InStr(Bereinigen_List0, "8") > 0 Then CheckedListBox1.Items.Add("Files with the extension .old", True) Else CheckedListBox1.Items.Add("Files with the extension .old", False)
            If InStr(Bereinigen_List0, "9") > 0 Then CheckedListBox1.Items.Add("Files with the extension .tmp", True) Else CheckedListBox1.Items.Add("Files with the extension .tmp", False)
        Else
            If InStr(Bereinigen_List0, "A") > 0 Then CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", True) Else CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", False)
            If InStr(Bereinigen_List0, "3") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .$$$", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .$$$", False)
            If InStr(Bereinigen_List0, "4") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .bak", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .bak", False)
            If InStr(Bereinigen_List0, "5") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .log", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .log", False)
            If InStr(Bereinigen_List0, "6") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .log1", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .log1", False)
            If InStr(Bereinigen_List0, "7") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .log2", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .log2", False)
            If InStr(Bereinigen_List0, "8") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .old", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .old", False)
            If InStr(Bereinigen_List0, "9") > 0 Then CheckedListBox1.Items.Add("Dateien mit der Endung .tmp", True) Else CheckedListBox1.Items.Add("Dateien mit der Endung .tmp", False)
        End If
        CheckBox3.Enabled = False
    End Sub

    ''' <summary>
    ''' Select all. SetItemChecked does not raise SelectedIndexChanged, so the summary is refreshed
    ''' explicitly.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Dim index As Integer
        For index = 0 To CheckedListBox2.Items.Count - 1
            CheckedListBox2.SetItemChecked(index, True)
        Next
        updateStatus()
    End Sub

    ''' <summary>
    ''' Unselect all. The summary is refreshed explicitly here too and drops to "0 MB in 0 files".
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Dim index As Integer
        For index = 0 To CheckedListBox2.Items.Count - 1
            CheckedListBox2.SetItemChecked(index, False)
        Next
        updateStatus()
    End Sub

    Private Sub Form4_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        Resizing()
    End Sub
    ''' <summary>
    ''' Keeps equal side margins and stops above Panel4. For example, a Panel3 width of 600 with the
    ''' list's Left at 10 gives a width of 580.
    ''' </summary>
    Sub Resizing()
        On Error Resume Next
        CheckedListBox2.Width = Panel3.Width - (CheckedListBox2.Left * 2)
        CheckedListBox2.Height = Panel3.Height - Panel4.Height - CheckedListBox2.Top
    End Sub

    ''' <summary>
    ''' Cleanup. It writes every checked path that still exists to the list file and sums their
    ''' sizes in s0, writes a control file, and starts the cleaner. It then waits until the list
    ''' file is gone or 180 seconds have passed, and re-measures what is left in s. It reports the
    ''' freed space with a note if any file remains, then exits the application.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Dim ALLUSERPROFILE = SpecialDirectories.AllUsersApplicationData & "\"
        Cursor = Cursors.WaitCursor
        Panel5.Refresh()
        Panel3.Visible = False
        Panel5.Visible = True
        Refresh()

        ' Old list and control files are removed so the cleaner sees only this run's data.
        File.SetAttributes(ALLUSERPROFILE & "~cleanup.tmp", FileAttribute.Normal)
        File.SetAttributes(ALLUSERPROFILE & "~cleanupc.tmp", FileAttribute.Normal)
        File.Delete(ALLUSERPROFILE & "~cleanup.tmp")
        File.Delete(ALLUSERPROFILE & "~cleanupc.tmp")
        Dim i, i2, x2 As Integer
        Dim s, s0, s1 As Long
        s0 = 0
        FileOpen(1, ALLUSERPROFILE & "~cleanup.tmp", OpenMode.Output)
        For i = 0 To CheckedListBox2.CheckedItems.Count - 1
            If File.Exists(CheckedListBox2.CheckedItems.Item(i).ToString) Then
                PrintLine(1, CheckedListBox2.CheckedItems.Item(i).ToString)
                s1 = 0
                s1 = FileLen((CheckedListBox2.CheckedItems.Item(i).ToString))
                If s1 > 0 Then s0 = s0 + s1
            End If
        Next i
        FileClose(1)
        FileOpen(1, ALLUSERPROFILE & "~cleanupc.tmp", OpenMode.Output)
        PrintLine(1, "UNLOCK_CLN")
        ' The second line holds whole seconds elapsed since a fixed UTC reference instant.
        PrintLine(1, Fix((Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds))
        FileClose(1)
        ' If an is_ws file exists beside the program, the cleaner is started directly. Otherwise
        ' it is started through explorer.exe.
        If File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Cln.exe""", AppWinStyle.NormalFocus)
        Else
            Shell("explorer.exe """ & My.Application.Info.DirectoryPath & "\OCx64-x86-Cln.exe""", AppWinStyle.NormalFocus)
        End If
        Panel5.Refresh()
        x2 = 0
        ' Uses the same seconds count as the control file. The loop ends when the cleaner removes
        ' the list file or after 180 seconds. It has no DoEvents, so the window does not repaint
        ' while it waits.
        Dim zeit = Fix((Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds)
        Do
            If File.Exists(ALLUSERPROFILE & "~cleanup.tmp") Then
                If (zeit + 180) < Fix((Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds) Then Exit Do
            Else
                Exit Do
            End If
        Loop
        x2 = 0
        s = 0
        ' Re-measures the checked files that still exist. x2 becomes 1 if any of them remains,
        ' which adds the "not all cleaned" note.
        For i2 = 0 To CheckedListBox2.CheckedItems.Count - 1
            If File.Exists(CheckedListBox2.CheckedItems.Item(i2).ToString) Then
                s1 = 0
                s1 = FileLen((CheckedListBox2.CheckedItems.Item(i2).ToString))
                If s1 > 0 Then s = s + s1
                x2 = 1
            End If
        Next i2
        Cursor = Cursors.Arrow
        ' If the remaining files are larger than before, both sums are zeroed so the message shows
        ' 0 MB instead of a negative value.
        If (s0 - s) < 0 Then s0 = 0 : s = 0
        Dim notAll As String = ""
        If Form1.lang.Text = "1" Then
            If x2 = 1 Then notAll = vbCrLf & "Not all selected files could be cleaned. See the help for possible solutions."
            ' Freed bytes are shown in MB with at most one decimal. For example, 42,467,328 bytes
            ' freed shows "40.5 MB".
            MsgBox("Cleared space: " & Format(((s0 - s) / (1024 * 1024)), "0.#") & " MB" & notAll, vbInformation, Text)
        Else
            If x2 = 1 Then notAll = vbCrLf & "Nicht alle ausgewählten Dateien konnten bereinigt werden. Lösungsmöglichkeiten finden Sie in der Hilfe."
            MsgBox("Freigegebener Speicher: " & Format(((s0 - s) / (1024 * 1024)), "0.#") & " MB" & notAll, vbInformation, Text)
        End If
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Cancel during a scan. Both flags are needed: Form3's field stops its search so GoOn can turn
    ''' "1", and abbruch makes the Next handler show the cancellation message afterwards.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next
        abbruch = 1
        Form3.CancelSearch.Text = "1"
    End Sub

    ''' <summary>
    ''' Back from the results page. It clears the results, shows the options again, restores the
    ''' default and cancel buttons, and returns to the normal fixed-size dialog captured at load.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        abbruch = 0
        CheckedListBox2.Items.Clear()
        Panel3.Visible = False
        Panel1.Visible = True
        CancelButton = Button5
        AcceptButton = LinkLabel1
        MaximizeBox = False
        WindowState = FormWindowState.Normal
        Width = standardWidth
        Height = standardHeight
        FormBorderStyle = FormBorderStyle.FixedDialog
    End Sub

    ''' <summary>
    ''' Starts the help program with topic argument "22", with "EN" appended for English.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        If Form1.lang.Text = "1" Then
            Shell("""" & My.Application.Info.DirectoryPath & "\ochelp.exe"" 22EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\ochelp.exe"" 22", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Closing runs Form4_FormClosing, which ends the whole application.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        On Error Resume Next
        Close()
    End Sub

    ''' <summary>
    ''' The summary is recomputed only while the results page is visible, so no size sweep runs
    ''' while results are being gathered.
    ''' </summary>
    Private Sub CheckedListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox2.SelectedIndexChanged
        On Error Resume Next
        If Panel3.Visible = False Then Exit Sub
        updateStatus()
    End Sub

    ''' <summary>
    ''' Sums FileLen over the checked results. s is reset for each item, so a missing file counts as
    ''' 0. For example, three files totalling 1,572,864 bytes show "1.5 MB in 3 files". Str adds the
    ''' leading space before the count, and the plural ending is dropped when exactly one file is
    ''' checked.
    ''' </summary>
    Sub updateStatus()
        On Error Resume Next
        Dim i As Integer
        Dim ss As Long
        ss = 0
        Dim s As Long
        s = 0
        For i = 0 To CheckedListBox2.CheckedItems.Count - 1
            s = 0
            s = FileLen((CheckedListBox2.CheckedItems.Item(i).ToString))
            ss = ss + s
        Next
        Dim dateien As String
        If Form1.lang.Text = "1" Then
            dateien = "s"
            If CheckedListBox2.CheckedItems.Count = 1 Then dateien = ""
            Label8.Text = Trim(Format(((ss / (1024 * 1024))), "0.#")) & " MB in" & Str(CheckedListBox2.CheckedItems.Count) & " file" & dateien
        Else
            dateien = "en"
            If CheckedListBox2.CheckedItems.Count = 1 Then dateien = ""
            Label8.Text = Trim(Format(((ss / (1024 * 1024))), "0.#")) & " MB in" & Str(CheckedListBox2.CheckedItems.Count) & " Datei" & dateien
        End If
    End Sub

    ''' <summary>
    ''' Writes the current "HH:mm" once per new minute. Load compares against this value to refuse a
    ''' second instance.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "bereinigen", lastTS)
    End Sub

    ''' <summary>
    ''' Re-applies the list font only when the stored size crosses the 9-point threshold. A stored
    ''' value such as 8.5 passes neither early exit and sets 8-point fonts again on every tick.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 And lastFontArt = 1 Then Exit Sub
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) = 8 And lastFontArt = 0 Then Exit Sub
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 Then
            CheckedListBox1.Font = New Font(CheckedListBox2.Font.Name, 9)
            CheckedListBox2.Font = New Font(CheckedListBox2.Font.Name, 9)
            lastFontArt = 1
            Exit Sub
        End If
        CheckedListBox1.Font = New Font(CheckedListBox2.Font.Name, 8)
        CheckedListBox2.Font = New Font(CheckedListBox2.Font.Name, 8)
        lastFontArt = 0
    End Sub
End Class
