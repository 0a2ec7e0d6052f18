' Event handlers for an options dialog that manages plug-ins, clears the thumbnail cache, starts
' helper programs, tests the Internet connection and applies a touch layout to Form1. Plug-in
' state lives in descriptor files in the user's Plug-Ins folder, where the extension ".ocpl" marks
' an active plug-in and ".ocpl_dea" a deactivated one. The second line of each descriptor holds
' the name shown in ListBox2, and the fourth line holds a screenshot path. Each scan loop pairs
' Dir with file number 1 and closes the file before fetching the next name. The shared flags
' reloadPlugins, cacheEmptied, thumbCacheUpdate and makeTouchOptNow are left for other code to
' read, and every handler runs under On Error Resume Next, so a failed step is skipped silently.
Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation, then looks for the descriptor whose name line equals the ListBox2
    ''' selection and deletes both that descriptor and the screenshot file it names.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        On Error Resume Next
        Dim Antwort
        Dim thumbactive$, thumbdir$, A$

        'Plugin entfernen
        If Form2.lang.Text = "1" Then
            Antwort = MsgBox("Do you want to remove this plug in?", MsgBoxStyle.Question + vbYesNo, "Remove Plug-In")
        Else
            Antwort = MsgBox("Möchten Sie dieses Plug-In entfernen?", MsgBoxStyle.Question + vbYesNo, "Plug-In entfernen")
        End If

        If Antwort = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            thumbdir = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
            ' The pattern "*.ocpl*" matches active and deactivated descriptors alike, e.g.
            ' "tool.ocpl" and "tool.ocpl_dea", so a plug-in can be removed in either state.
            A$ = Dir(thumbdir + "*.ocpl*")
            Do Until A$ = ""
                FileOpen(1, thumbdir & A$, OpenMode.Input)
                thumbactive = LineInput(1)
                ' The first line is read and discarded; only the second, the display name, is
                ' compared with the selection.
                thumbactive = LineInput(1)
                If ListBox2.Text = thumbactive Then
                    thumbactive = LineInput(1)
                    thumbactive = LineInput(1) 'Pfad zur Screenshot-Datei
                    ' The descriptor is closed before deletion, because an open handle would make
                    ' DeleteFile fail.
                    FileClose(1)
                    ' Attribute value 0 drops flags such as read-only on both files, so the
                    ' deletes that follow are not refused.
                    IO.File.SetAttributes(thumbdir + A$, 0)
                    IO.File.SetAttributes(thumbactive, 0)
                    My.Computer.FileSystem.DeleteFile(thumbdir + A$)
                    My.Computer.FileSystem.DeleteFile(thumbactive)
                    ' The list is rebuilt at once, and reloadPlugins = 1 leaves a mark for the
                    ' other form that shows plug-ins.
                    Call loadPlugInList()
                    reloadPlugins = 1 ' Nach Änderungen aller Plug-Ins im Verzeichnis die Plugin-Liste neu laden, sobald auf das entsprechende Form gewechselt wird
                    Me.Cursor = Cursors.Arrow
                    ' Only the first matching descriptor is removed, so a second plug-in with the
                    ' same name would stay.
                    Exit Sub
                End If
                ' Closing here lets the next loop pass reopen file number 1 on the next
                ' descriptor.
                FileClose(1)
                A$ = Dir()
            Loop
            Me.Cursor = Cursors.Arrow
        End If

    End Sub

    ''' <summary>
    ''' Sets the plug-in buttons from the state of the selected entry: Button6 is enabled only for
    ''' an active (.ocpl) plug-in, Button5 only for a deactivated (.ocpl_dea) one, and Button7 for
    ''' both. If no descriptor matches, the buttons keep their previous state.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        On Error Resume Next
        Dim thumbreadtmp$, thumbdir$, A$

        thumbdir = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
        ' Active descriptors are checked first, and the handler stops at the first name match.
        A$ = Dir(thumbdir + "*.ocpl")
        Do Until A$ = ""
            FileOpen(1, thumbdir & A$, OpenMode.Input)
            thumbreadtmp = LineInput(1)
            thumbreadtmp = LineInput(1) 'Name verwenden
            FileClose(1)
            If ListBox2.Text = thumbreadtmp Then
                Button5.Enabled = False
                Button6.Enabled = True
                Button7.Enabled = True
                Exit Sub
            End If
            A$ = Dir()
        Loop
        ' This second pass runs only when no active descriptor matched the selection.
        A$ = Dir(thumbdir + "*.ocpl_dea")
        Do Until A$ = ""
            FileOpen(1, thumbdir & A$, OpenMode.Input)
            thumbreadtmp = LineInput(1)
            thumbreadtmp = LineInput(1) 'Name verwenden
            FileClose(1)
            If ListBox2.Text = thumbreadtmp Then
                Button5.Enabled = True
                Button6.Enabled = False
                Button7.Enabled = True
                Exit Sub
            End If
            A$ = Dir()
        Loop
    End Sub

    ''' <summary>
    ''' Clears the thumbnail cache. Each "*.info" file is paired with a thumbnail whose name is the
    ''' info name without its five-character ".info" ending. For example, "pic.jpg.info" has length
    ''' 12, and Left takes 12 - 5 = 7 characters, which gives "pic.jpg".
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        On Error Resume Next
        Dim thumbdir$, A$

        Me.Cursor = Cursors.WaitCursor
        thumbdir = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Thumbnails\"
        A$ = Dir(thumbdir + "*.info")
        Do Until A$ = ""
            My.Computer.FileSystem.DeleteFile(thumbdir + A$)
            My.Computer.FileSystem.DeleteFile(thumbdir + Strings.Left(A$, Len(A$) - 5))
            A$ = Dir()
        Loop
        ' cacheEmptied is set before calcCache is called, so that call already sees the emptied
        ' state.
        cacheEmptied = 1
        Call calcCache()
        Label17.Visible = True
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Works as a one-shot timer: it disables itself first, so ListBox1 gets the focus only once
    ''' for each time the timer is started.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Like the other simple option handlers here, a change only re-enables Button3.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox6.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox5.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub


    Private Sub CheckBox2_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Warns when the program's drive is not a fixed disk, then starts OCSZ.exe in either case.
    ''' Only the warning depends on the drive check.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Dim lwfnotinstalled As Integer
        Dim DR As System.IO.DriveInfo

        'Prüfen, ob das Programmlaufwerk nicht als Festplatte formatiert ist. Dann kann nicht gestartet werden, da das Autostart-Programm auf Festplatten beschränkt ist.
        lwfnotinstalled = 0
        Dim Drives() As System.IO.DriveInfo = System.IO.DriveInfo.GetDrives()
        For Each DR In Drives
            ' Drives are matched by their first two characters, lowercased. For example, "C:\" and
            ' "c:\Apps\..." both give "c:".
            If LCase(Strings.Left(DR.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                If DR.DriveType = IO.DriveType.Fixed Then
                    'Festplatte
                ElseIf DR.DriveType = IO.DriveType.Removable Then
                    'USB
                    lwfnotinstalled = 1
                ElseIf DR.DriveType = IO.DriveType.CDRom Then
                    'CD/DVD
                    lwfnotinstalled = 1
                Else
                    'Sonstiges
                    lwfnotinstalled = 1
                End If
            End If
        Next DR
        If lwfnotinstalled = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Operation Center is not installed on the hard disk of this PC, so automatic execution is not possible when starting Windows.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Operation Center ist nicht auf der Festplatte dieses PCs installiert, weshalb die automatische Ausführung beim Start von Windows nicht möglich ist.", MsgBoxStyle.Information, Me.Text)
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The OCSZ_Quick value is written before the helper is started, so it is already in place
        ' when the helper launches.
        SaveSetting("Operation Center x64 Platform", "Temporary", "OCSZ_Quick", 1)
        Shell("""" + My.Application.Info.DirectoryPath + "\OCSZ.exe""", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Tests Internet access by downloading a small file and comparing its first line with an
    ''' expected marker, then reports the result in Label8.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next

        Dim antwortZeile$

        ' A stored Longer_Timeout value of 9 is treated as "internet access switched off": the
        ' user is told how to re-enable it, and no download takes place.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Label8.Text = ""

        'Alte Testdatei entfernen
        IO.File.Delete(FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\~chkconn")
        'Testdatei laden
        My.Computer.Network.DownloadFile("http://www.connection-check.example/data/chkconn?p=" + Now.Hour.ToString + Now.Day.ToString + Now.Minute.ToString + Now.Millisecond.ToString, FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\~chkconn", "", "", False, 15000, True)
        'Testdatei öffnen
        FileOpen(1, FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~chkconn", OpenMode.Input)
        'In Variable speichern
        antwortZeile = LineInput(1)
        'Testdatei schließen
        FileClose(1)

        Me.Cursor = Cursors.Arrow

        'Prüfen, ob diese erfolgreich heruntergeladen wurde
        If antwortZeile = "#SELRINO#Check-Connection_success" Then
            If Form2.lang.Text = "1" Then
                Label8.Text = "The Internet was successfully accessed."
            Else
                Label8.Text = "Es wurde erfolgreich auf das Internet zugegriffen."
            End If

        Else

            If Form2.lang.Text = "1" Then
                Label8.Text = "It was not possible to access the Internet. Either there is no connection at the moment or it is very slow."
            Else
                Label8.Text = "Es war nicht möglich, auf das Internet zuzugreifen. Entweder besteht derzeit keine Verbindung oder sie ist sehr langsam."
            End If

        End If

    End Sub

    ''' <summary>
    ''' Resets through OCFix.exe. When CheckBox7 is checked, "/resetall" is passed and the license
    ''' is reset as well; otherwise "/reset" is passed. Both branches ask for confirmation and give
    ''' the restart warning in the same way.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        On Error Resume Next
        Dim msb As System.Diagnostics.Process
        Dim processchck As Integer
        Dim Antwortt

        If CheckBox7.Checked = True Then
            If Form2.lang.Text = "1" Then
                Antwortt = MsgBox("Resetting the settings and the license now. Do you want to continue?", MsgBoxStyle.Question + vbYesNo, "Restore Basic Settings")
            Else
                Antwortt = MsgBox("Die Einstellungen und die Lizenz werden jetzt zurückgesetzt. Möchten Sie fortfahren?", MsgBoxStyle.Question + vbYesNo, "Grundeinstellungen wiederherstellen")
            End If

            ' Comparing the MsgBox result with DialogResult.Yes works because both enumerations
            ' give Yes the value 6.
            If Antwortt = DialogResult.Yes Then
                processchck = 0
                ' Process names are compared in lowercase against five companion names, and the
                ' search stops at the first hit. If none is running, OCFix.exe starts without the
                ' restart warning.
                For Each msb In Process.GetProcesses
                    If LCase(msb.ProcessName) = "occmpr" Then
                        processchck = 1
                        Exit For

                    ElseIf LCase(msb.ProcessName) = "ocedit" Then
                        processchck = 1
                        Exit For

                    ElseIf LCase(msb.ProcessName) = "jalmetec" Then
                        processchck = 1
                        Exit For

                    ElseIf LCase(msb.ProcessName) = "ocphoto" Then
                        processchck = 1
                        Exit For

                    ElseIf LCase(msb.ProcessName) = "ocx64-x86-ext" Then
                        processchck = 1
                        Exit For

                    End If
                Next

                If processchck = 1 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("Operation Center will be restarted now. Please save your work before proceeding.", MsgBoxStyle.Exclamation, "Restore Basic Settings")
                    Else
                        MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.", MsgBoxStyle.Exclamation, "Grundeinstellungen wiederherstellen")
                    End If
                End If

                Shell("""" + My.Application.Info.DirectoryPath + "\OCFix.exe""" + " /resetall", AppWinStyle.NormalFocus)
            End If
        Else
            If Form2.lang.Text = "1" Then
                Antwortt = MsgBox("Resetting the settings now. Do you want to continue?", MsgBoxStyle.Question + vbYesNo, "Restore Basic Settings")
            Else
                Antwortt = MsgBox("Die Einstellungen werden jetzt zurückgesetzt. Möchten Sie fortfahren?", MsgBoxStyle.Question + vbYesNo, "Grundeinstellungen wiederherstellen")
            End If

            If Antwortt = DialogResult.Yes Then
                processchck = 0
                For Each msb In Process.GetProcesses
                    If LCase(msb.ProcessName) = "occmpr" Then
                        processchck = 1
                        Exit For

                    ElseIf LCase(msb.ProcessName) = "ocedit" Then
                        processchck = 1
                        Exit For

                    ElseIf LCase(msb.ProcessName) = "jalmetec" Then
                        processchck = 1
                        Exit For

                    ElseIf LCase(msb.ProcessName) = "ocphoto" Then
                        processchck = 1
                        Exit For

                    ElseIf LCase(msb.ProcessName) = "ocx64-x86-ext" Then
                        processchck = 1
                        Exit For

                    End If
                Next

                If processchck = 1 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("Operation Center will be restarted now. Please save your work before proceeding.", MsgBoxStyle.Exclamation, "Restore Basic Settings")
                    Else
                        MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.", MsgBoxStyle.Exclamation, "Grundeinstellungen wiederherstellen")
                    End If
                End If

                Shell("""" + My.Application.Info.DirectoryPath + "\OCFix.exe""" + " /reset", AppWinStyle.NormalFocus)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens Explorer on the working folder from Form2, for the left mouse button only. The quotes
    ''' keep a path with spaces as one argument.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next

        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Shell("explorer.exe """ + Form2.WorkDir.Text + """", AppWinStyle.NormalFocus)

    End Sub


    ''' <summary>
    ''' Besides enabling Button3, this sets thumbCacheUpdate and shows Label17, as clearing the
    ''' cache with Button8 also does.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox8.CheckedChanged
        On Error Resume Next
        thumbCacheUpdate = 1
        Label17.Visible = True
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Lets the user pick a program for TextBox1. FileName is cleared first, so the previous choice
    ''' is not preselected. If the dialog is cancelled, the text box keeps its value.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next

        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        OpenFileDialog1.FileName = ""
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Filter = "Applications (*.exe)|*.exe|All Files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Anwendungen (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
        End If
        OpenFileDialog1.DefaultExt = "*.exe"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub


    ''' <summary>
    ''' When checked, the row with Label12, LinkLabel4 and TextBox1 is disabled, so no custom path
    ''' can be entered; when unchecked, it is enabled again. CheckBox10 and CheckBox11 do the same
    ''' for the second and third rows.
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox9.CheckedChanged
        On Error Resume Next
        If CheckBox9.Checked = True Then
            Label12.Enabled = False
            LinkLabel4.Enabled = False
            TextBox1.Enabled = False
        Else
            Label12.Enabled = True
            LinkLabel4.Enabled = True
            TextBox1.Enabled = True
        End If
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox10.CheckedChanged
        On Error Resume Next
        If CheckBox10.Checked = True Then
            Label13.Enabled = False
            LinkLabel5.Enabled = False
            TextBox2.Enabled = False
        Else
            Label13.Enabled = True
            LinkLabel5.Enabled = True
            TextBox2.Enabled = True
        End If
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox11_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox11.CheckedChanged
        On Error Resume Next
        If CheckBox11.Checked = True Then
            Label15.Enabled = False
            LinkLabel6.Enabled = False
            TextBox3.Enabled = False
        Else
            Label15.Enabled = True
            LinkLabel6.Enabled = True
            TextBox3.Enabled = True
        End If
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Works the same way as LinkLabel4, but writes to TextBox2.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        OpenFileDialog1.FileName = ""
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Filter = "Applications (*.exe)|*.exe|All Files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Anwendungen (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
        End If
        OpenFileDialog1.DefaultExt = "*.exe"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox2.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as LinkLabel4, but writes to TextBox3.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        OpenFileDialog1.FileName = ""
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Filter = "Applications (*.exe)|*.exe|All Files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Anwendungen (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
        End If
        OpenFileDialog1.DefaultExt = "*.exe"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox3.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Applies a touch-friendly layout to Form1: the window is maximized, the menu bar is kept
    ''' visible, ToolStripButton34 is switched on, the font size is set to 14, the preview width to
    ''' 0.2, and single selection is enabled. Both file windows are then read in again.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next

        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        ' If font size 14, the visible menu bar and single selection are already set, and the
        ' window is maximized or full-screen, the preset is in place and nothing is done. VB's
        ' And/Or evaluate every GetSetting call here.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 14 And Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = True And GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0) = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then
                Exit Sub
            End If
        End If

        Call Form1.maximizeWindow()

        If Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 1)
            Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = True
            Form1.MenuStrip1.Visible = True
        End If

        If Form1.ToolStripButton34.Checked = False Then
            ' The button's click handler is called directly, so it runs only when the button is
            ' still unchecked and is not toggled off again.
            Form1.ToolStripButton34_Click(Me, e)
        End If

        SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 14)
        Form1.setFontArt(14)
        ' 20 / 100 stores the preview width as the fraction 0.2.
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 20 / 100)
        Call Form1.resizing(2)

        ' Form2.Fenster.Text is set just before each EinlesenLokal call: to "2" only while the
        ' second file window is enabled, and to "1" last, so it ends at "1".
        If Form1.ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            Form2.Fenster.Text = "2"
            Form1.EinlesenLokal()
        End If

        Form2.Fenster.Text = "1"
        Call Form1.EinlesenLokal()

        ' makeTouchOptNow stays 1 only while the option list is updated in code below and is reset
        ' to 0 afterwards.
        makeTouchOptNow = 1
        SaveSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 1)

        For i = 0 To CheckedListBox1.Items.Count - 1
            ' The item is matched by both its German and its English text, so the checkmark is set
            ' whichever language filled the list.
            If CheckedListBox1.Items.Item(i).ToString = "Vereinfachte Auswahl von Objekten aktivieren" Or CheckedListBox1.Items.Item(i).ToString = "Enable simplified selection of objects" Then
                CheckedListBox1.SetItemChecked(i, True)
            End If
        Next i

        makeTouchOptNow = 0

    End Sub

    ''' <summary>
    ''' Any change of the selection in ComboBox3 enables Button3.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox12_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox12.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

End Class
