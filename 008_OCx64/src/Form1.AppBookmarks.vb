' Form1 event handlers for a two-pane file manager: saving the selected ListView4 entry as a
' bookmark file, and tooltips over the tab headers. Also pasting paths from the clipboard, opening
' links from RichTextBox1, and jumping the active pane to user folders. Form2's hidden text boxes
' hold shared state: Fenster is "2" when the second pane is active, lang "1" selects English, and
' Location and Location_b hold the pane paths. Most handlers begin with On Error Resume Next, so a
' failing call is skipped and the statements after it still run. Tooltip handlers share
' lastTabinfoTimer, and the calendar and symbol items share execStr with Timer3.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32
Imports System.IO
Imports System.ComponentModel
Imports SearchOption = Microsoft.VisualBasic.FileIO.SearchOption

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "UI events part 6"

    ''' <summary>
    ''' Writes one text file per bookmark into Form2.WorkDir, named after the selected ListView4
    ''' item plus ".Bookmark". Replacing an existing name skips the count limit; a new name is
    ''' refused once 35 bookmark files exist.
    ''' </summary>
    Private Sub AnwendungAlsLesezeichenSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Click

        On Error Resume Next
        Dim FileLength As Integer
        Dim Results, Counter As Integer
        Dim SecureStr As String
        ' FileLen throws for a missing file; under Resume Next the assignment is skipped, so this
        ' preset 0 is what marks "no such bookmark yet".
        FileLength = 0
        FileLength = FileLen(Form2.WorkDir.Text & ListView4.SelectedItems(0).Text & ".Bookmark")
        If FileLength > 0 Then
            If Form2.lang.Text = "1" Then
                Results = MsgBox("A bookmark using this name already exists. Do you want to replace the existing bookmark?", vbYesNo + vbQuestion, "Add Bookmark")
            Else
                Results = MsgBox("Es existiert bereits ein Lesezeichen mit diesem Namen. Soll das vorhandene durch das neue ersetzt werden?", vbYesNo + vbQuestion, "Lesezeichen hinzufügen")
            End If
            If Results = vbNo Then
                Exit Sub
            Else
                ' Jumps to label 10, past the count check, so overwriting never counts against the
                ' limit.
                GoTo 10
            End If
        Else
            'maximal zulässige anzahl von verknüpfungen ermitteln
            Dim tmp As String
            Counter = 0
            tmp = ""
            ' Dir with a pattern starts the listing and each argument-less Dir() returns the next
            ' match until it yields an empty string. Counter ends as the number of matching files.
            tmp = Dir(Form2.WorkDir.Text & "*.Bookmark", vbNormal)
            While tmp <> ""
                Counter = Counter + 1
                tmp = Dir()
            End While
            If Counter >= 35 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The maximum number of bookmarks has been reached. Delete another bookmark to add a new one.", vbInformation, "Add Bookmark")
                Else
                    MsgBox("Die maximale Anzahl an Lesezeichen ist erreicht. Löschen Sie ein bestehendes Lesezeichen, um ein neues hinzufügen zu können.", vbInformation, "Lesezeichen hinzufügen")
                End If
                Exit Sub
            End If
        End If
10:
        ' Label 10 above is the common write path for both new and replaced bookmarks.
        Cursor = Cursors.WaitCursor
        SecureStr = ""
        ' OpenMode.Output truncates any existing file, so a replaced bookmark keeps no old
        ' content.
        FileOpen(1, Form2.WorkDir.Text & ListView4.SelectedItems(0).Text & ".Bookmark", OpenMode.Output)
        ' First line of the file is the text of the item's second column.
        PrintLine(1, ListView4.SelectedItems(0).SubItems(1).Text)
        ' The checked string is built from fixed text around the column text, its first 11
        ' characters (all of it if shorter) and the item name. Any change to that column text or
        ' the name changes the sum.
        SecureStr = "000080300000005760000932j" & ListView4.SelectedItems(0).SubItems(1).Text & Microsoft.VisualBasic.Left(ListView4.SelectedItems(0).SubItems(1).Text, 11) & "604339000" & ListView4.SelectedItems(0).Text & "0400021700800"
        Results = 12
        ' Right(Left(s, Counter), 1) is the Counter-th character, so each character's code is
        ' added to the starting 12. For example, the characters "A" and "b" alone would add 65 +
        ' 98, giving 175.
        For Counter = 1 To Len(SecureStr)
            Results = Results + Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(SecureStr, Counter), 1))
        Next
        ' Print, unlike PrintLine, writes the sum with no line break after it, so it is the last
        ' thing in the file.
        Print(1, Results.ToString)
        FileClose(1)

        ' Rebuilds the bookmark list after the file is written, then restores the cursor.
        EinlesenFavoriten()
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Both file lists close any open custom menus on mouse down.
    ''' </summary>
    Private Sub ListView3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView3.MouseDown
        'auf klick auf dateiliste reagieren
        On Error Resume Next
            hideMenus()
    End Sub
    Private Sub ListView4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView4.MouseDown
        'auf klick auf dateiliste reagieren
        On Error Resume Next
            hideMenus()
    End Sub
    Private Sub PictureBox11_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox11.MouseDoubleClick

    End Sub
    ''' <summary>
    ''' A left click on the preview picture focuses the list of the active pane and then runs the
    ''' preview menu handler. Other buttons do nothing.
    ''' </summary>
    Private Sub PictureBox11_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox11.MouseDown 'für vorschaubildchen: öffne datei
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        Else
            Dim qu As String = Form2.Fenster.Text
            hideMenus()
            If qu = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            AufgabenVorschauToolStripMenuItem_Click(Me, e)
        End If
    End Sub
    Private Sub PictureBox9_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox9.MouseDown
        On Error Resume Next
        ' Only the left button opens the application bookmarks menu.
        If e.Button <> System.Windows.Forms.MouseButtons.Left Then Exit Sub
            LesezeichenAnwendungenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub kategYellow_Click(sender As Object, e As EventArgs) Handles kategYellow.Click
    End Sub

    ''' <summary>
    ''' The paste-path item is switched off first and switched on only when the clipboard holds
    ''' non-empty text.
    ''' </summary>
    Private Sub ContextMenuStrip2_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        On Error Resume Next
            PfadAusZwischenablageeinfügenToolStripMenuItem.Enabled = False
            If Len(Clipboard.GetText) > 0 Then
                PfadAusZwischenablageeinfügenToolStripMenuItem.Enabled = True
            End If
    End Sub
    ''' <summary>
    ''' Same clipboard check as ContextMenuStrip2, for the paste-path item of the other context
    ''' menu.
    ''' </summary>
    Private Sub ContextMenuStrip3_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip3.Opening
        On Error Resume Next
        PfadAusZwischenablageeinfügenToolStripMenuItem1.Enabled = False
        If Len(Clipboard.GetText) > 0 Then
            PfadAusZwischenablageeinfügenToolStripMenuItem1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Asks before opening a clicked link, then hands it to explorer in a new process.
    ''' </summary>
    Private Sub RichTextBox1_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles RichTextBox1.LinkClicked
        On Error Resume Next
        Dim url As String
        Dim Results As Object
        If Form2.lang.Text = "1" Then
            Results = MsgBox("Do you want to visit " & Chr(34) & e.LinkText & Chr(34) & " now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Open Link")
        Else
            Results = MsgBox("Möchten Sie " & Chr(34) & e.LinkText & Chr(34) & " jetzt besuchen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Link öffnen")
        End If
        If Results = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            url = e.LinkText
            If Microsoft.VisualBasic.Left(url, 6) = "ftp://" Then
            ElseIf Microsoft.VisualBasic.Left(url, 7) = "http://" Then
            ElseIf Microsoft.VisualBasic.Left(url, 8) = "https://" Then
            Else
                url = "http://" & url
            End If
10:
            ' Double quotes are removed because the URL is wrapped in quotes on the command line,
            ' and an embedded quote would split the argument.
            url = Replace(url, Chr(34), "")
            Shell("explorer " & Chr(34) & url & Chr(34), 1, False, -1)
            Cursor = Cursors.Arrow
        End If
    End Sub
    ''' <summary>
    ''' Tooltip handlers share lastTabinfoTimer, milliseconds since a fixed epoch. An enter event
    ''' within 100 ms of the last shown or skipped tooltip returns early without updating the
    ''' timestamp.
    ''' </summary>
    Private Sub Tab2_MouseEnter(sender As Object, e As EventArgs) Handles Tab2.MouseEnter
        'wandert die maus in den bereich, so zeige die datei an
        On Error Resume Next
        'entspricht der verzögerung der tooltipps
        If lastTabinfoTimer + 100 > DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Sub
        ' The "Tab +" header has no path to show, but the jump still refreshes the timestamp.
        If Tab2.Text = "Tab +" Then GoTo 10
        ' When tab2_tab is 1 this header belongs to the tab on screen, so the live path is shown;
        ' otherwise the path stored for the background tab.
        If tab2_tab = 1 Then
            tabInfo2.Text = Form2.Location_b.Text
        Else
            tabInfo2.Text = tab2_location0
        End If
        ' Right-aligns the tooltip with the tab header's right edge. For example, a tab at 100
        ' with width 80, tooltip width 150 and padding 3 gives Left = 100 + 80 - 150 + 3 = 33.
        tabInfo2.Left = Tab2.Left + Tab2.Width - tabInfo2.Width + Dateifenster2.Padding.Left
        tabInfo2.Visible = True
10:
        lastTabinfoTimer = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub
    Private Sub Tab2b_MouseEnter(sender As Object, e As EventArgs) Handles Tab2b.MouseEnter
        'wandert die maus in den bereich, so zeige die datei an
        On Error Resume Next
        'entspricht der verzögerung der tooltipps
        If lastTabinfoTimer + 100 > DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Sub
        ' Second tab of the right pane: tab2_tab = 2 means it is the shown tab, so the live
        ' Location_b path is used.
        If tab2_tab = 2 Then
            tabInfo2.Text = Form2.Location_b.Text
        Else
            tabInfo2.Text = tab2_location
        End If
        tabInfo2.Left = Tab2b.Left + Tab2b.Width - tabInfo2.Width + Dateifenster2.Padding.Left
        tabInfo2.Visible = True
10:
        lastTabinfoTimer = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub
    Private Sub Tab1b_MouseEnter(sender As Object, e As EventArgs) Handles Tab1b.MouseEnter
        'wandert die maus in den bereich, so zeige die datei an
        On Error Resume Next
        'entspricht der verzögerung der tooltipps
        If lastTabinfoTimer + 100 > DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Sub
        ' Second tab of the left pane uses the live Location path when tab1_tab is 2, else the
        ' stored tab1_location.
        If tab1_tab = 2 Then
            tabInfo1.Text = Form2.Location.Text
        Else
            tabInfo1.Text = tab1_location
        End If
        tabInfo1.Left = Tab1b.Left + Tab1b.Width - tabInfo1.Width + Dateifenster2.Padding.Left
        tabInfo1.Visible = True
10:
        lastTabinfoTimer = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub
    ''' <summary>
    ''' First tab of the left pane; mirrors Tab2_MouseEnter but reads Location, tab1_tab and
    ''' tab1_location0.
    ''' </summary>
    Private Sub Tab1_MouseEnter(sender As Object, e As EventArgs) Handles Tab1.MouseEnter
        'wandert die maus in den bereich, so zeige die datei an
        On Error Resume Next
        'entspricht der verzögerung der tooltipps
        If lastTabinfoTimer + 100 > DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Sub
        If Tab1.Text = "Tab +" Then GoTo 10
        If tab1_tab = 1 Then
            tabInfo1.Text = Form2.Location.Text
        Else
            tabInfo1.Text = tab1_location0
        End If
        tabInfo1.Left = Tab1.Left + Tab1.Width - tabInfo1.Width + Dateifenster2.Padding.Left
        tabInfo1.Visible = True
10:
        lastTabinfoTimer = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub
    ''' <summary>
    ''' Each MouseLeave hides the tooltip of its pane, whichever tab header of that pane the mouse
    ''' left.
    ''' </summary>
    Private Sub Tab1_MouseLeave(sender As Object, e As EventArgs) Handles Tab1.MouseLeave
        'tooltip verstecken
        On Error Resume Next
        tabInfo1.Visible = False
    End Sub
    Private Sub Tab1b_MouseLeave(sender As Object, e As EventArgs) Handles Tab1b.MouseLeave
        'tooltip verstecken
        On Error Resume Next
        tabInfo1.Visible = False
    End Sub
    Private Sub Tab2_MouseLeave(sender As Object, e As EventArgs) Handles Tab2.MouseLeave
        'tooltip verstecken
        On Error Resume Next
        tabInfo2.Visible = False
    End Sub
    Private Sub Tab2b_MouseLeave(sender As Object, e As EventArgs) Handles Tab2b.MouseLeave
        'tooltip verstecken
        On Error Resume Next
        tabInfo2.Visible = False
    End Sub
    ''' <summary>
    ''' Stores "0" for both the year and the battery-status settings under the application's
    ''' settings key, then hides Jahreszahl.
    ''' </summary>
    Private Sub AusblendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AusblendenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_Year", "0")
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", "0")
        Jahreszahl.Visible = False
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Passes the full path of the selected file in the active pane to a helper executable beside
    ''' the application. It writes the path to ~exec_as_admin.tmp in the all-users application data
    ''' folder, then starts the helper through explorer.
    ''' </summary>
    Private Sub AlsAdministratorAusführenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlsAdministratorAusführenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Dim tmp As String
        tmp = SpecialDirectories.AllUsersApplicationData & "\"
        If Form2.Fenster.Text = "2" Then
            FileOpen(1, tmp & "~exec_as_admin.tmp", OpenMode.Output)
            PrintLine(1, Form2.Location_b.Text & ListView2.SelectedItems(0).Text)
            ' Second line is whole seconds since a fixed epoch; Fix truncates the fraction.
            PrintLine(1, Fix(DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds).ToString)
            FileClose(1)
            Shell("explorer.exe " & Chr(34) & My.Application.Info.DirectoryPath & "\OCx64-x86-A.exe" & Chr(34), 1, False, -1)
        Else
            FileOpen(1, tmp & "~exec_as_admin.tmp", OpenMode.Output)
            PrintLine(1, Form2.Location.Text & ListView1.SelectedItems(0).Text)
            PrintLine(1, Fix(DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds).ToString)
            FileClose(1)
            Shell("explorer.exe " & Chr(34) & My.Application.Info.DirectoryPath & "\OCx64-x86-A.exe" & Chr(34), 1, False, -1)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Disabling the timer first makes each tick fire once. It then sounds the Hand system sound
    ''' and shows Form56 after initializing it.
    ''' </summary>
    Private Sub Timer32_Tick(sender As Object, e As EventArgs) Handles Timer32.Tick
        'spiele bei nachfolgender fehlermeldung immer wieder einen alarm-sound ab
        On Error Resume Next
        Timer32.Enabled = False
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
        Form56.initForm()
        Form56.Show()
    End Sub
    ''' <summary>
    ''' Opens Form19 modally with a localized title, but only when the active pane's list has at
    ''' least one selected item. Otherwise it shows a hint and returns.
    ''' </summary>
    Private Sub SHA256ZeigenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SHA256ZeigenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        prepareFileOPsMini()
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("First select a file or several files.", vbInformation, "Show SHA256")
                Else
                    MsgBox("Wählen Sie zuerst eine Datei oder mehrere Dateien aus.", vbInformation, "SHA256 zeigen")
                End If
                Exit Sub
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("First select a file or several files.", vbInformation, "Show SHA256")
                Else
                    MsgBox("Wählen Sie zuerst eine Datei oder mehrere Dateien aus.", vbInformation, "SHA256 zeigen")
                End If
                Exit Sub
            End If
        End If
        Form19.initForm()
        If Form2.lang.Text = "1" Then
            Form19.Text = "Show SHA256"
        Else
            Form19.Text = "SHA256 zeigen"
        End If
        Form19.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the command line in the shared execStr and enables Timer3 instead of starting the
    ''' program here.
    ''' </summary>
    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        ' kalender
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /calendar"
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Same pattern as the calendar item, with the /symbole argument.
    ''' </summary>
    Private Sub SymboleUndEmojisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymboleUndEmojisToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /symbole"
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' A click runs the NavCDrv30 action only when the menu was opened from the keyboard
    ''' (navOpenedByKey = 1).
    ''' </summary>
    Private Sub NavCDrv29_Click(sender As Object, e As EventArgs) Handles NavCDrv30.Click
        'aus menü irgendwas aufrufen, das bisher hoovern zeigte
        'Rufe wegen »tab+« normales verhalten auf
        On Error Resume Next
                If navOpenedByKey = 1 Then
                    NavCDrv30cl()
                End If
    End Sub
    ''' <summary>
    ''' On mouse down the button check applies only when navOpenedByKey is 0. After keyboard opening
    ''' any button runs NavCDrv30cl, and so may the following Click.
    ''' </summary>
    Private Sub NavCDrv29_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv30.MouseDown
        'rufe wegen »tab+« normales verhalten auf
        On Error Resume Next
                If navOpenedByKey = 0 Then
                    If e.Button <> System.Windows.Forms.MouseButtons.Left Then Exit Sub
                End If
                NavCDrv30cl()
    End Sub
    ''' <summary>
    ''' Same keyboard-only click rule as above, for NavCDrv29.
    ''' </summary>
    Private Sub NavCDrv29_Click_1(sender As Object, e As EventArgs) Handles NavCDrv29.Click
        'aus menü irgendwas aufrufen, das bisher hoovern zeigte
        'Rufe wegen »tab+« normales verhalten auf
        On Error Resume Next
                If navOpenedByKey = 1 Then
                    NavCDrv29cl()
                End If
    End Sub
    ''' <summary>
    ''' Same mouse-down rule as above, for NavCDrv29.
    ''' </summary>
    Private Sub NavCDrv29_MouseDown1(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv29.MouseDown
        'rufe wegen »tab+« normales verhalten auf
        On Error Resume Next
                If navOpenedByKey = 0 Then
                    If e.Button <> System.Windows.Forms.MouseButtons.Left Then Exit Sub
                End If
                NavCDrv29cl()
    End Sub
    ''' <summary>
    ''' Points the active pane at the Pictures folder, adds a trailing backslash if missing, and
    ''' reloads the listing through EinlesenLokal.
    ''' </summary>
    Private Sub BilderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BilderToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = SpecialDirectories.MyPictures
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) <> "\" Then Form2.Location_b.Text = Form2.Location_b.Text & "\"
        Else
            Form2.Location.Text = SpecialDirectories.MyPictures
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) <> "\" Then Form2.Location.Text = Form2.Location.Text & "\"
        End If
        EinlesenLokal()
    End Sub

    Private Sub DownloadsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownloadsToolStripMenuItem.Click
        'funktioniert nur im benutzerordner
        'in eltern hochklettern, bis man im benutzerordner ist, dann nach unten navigieren
        On Error Resume Next
        checkHideMenu()
        Dim tmp As String
        tmp = SpecialDirectories.MyDocuments
        ' Ensures a trailing backslash so the backward scan below starts inside the last folder
        ' name.
        If Microsoft.VisualBasic.Right(tmp, 1) = "\" Then Else tmp = tmp & "\"
        ' Scans backward from the character before the trailing backslash to the previous one,
        ' then swaps the last folder for Downloads. For example, C:\Users\x\Documents\ becomes
        ' C:\Users\x\Downloads\. If no backslash is found, tmp stays the Documents path.
        For i = Len(tmp) - 1 To 1 Step -1
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(tmp, i), 1) = "\" Then
                tmp = Microsoft.VisualBasic.Left(tmp, i) & "Downloads\"
                Exit For
            End If
        Next
10:
        ' The result goes to the active pane's path, with the usual trailing-backslash check,
        ' before the reload.
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = tmp
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) <> "\" Then Form2.Location_b.Text = Form2.Location_b.Text & "\"
        Else
            Form2.Location.Text = tmp
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) <> "\" Then Form2.Location.Text = Form2.Location.Text & "\"
        End If
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Same as the Pictures item, using the Music folder.
    ''' </summary>
    Private Sub MusikToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MusikToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = SpecialDirectories.MyMusic
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) <> "\" Then Form2.Location_b.Text = Form2.Location_b.Text & "\"
        Else
            Form2.Location.Text = SpecialDirectories.MyMusic
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) <> "\" Then Form2.Location.Text = Form2.Location.Text & "\"
        End If
        EinlesenLokal()
    End Sub

#End Region

End Class
