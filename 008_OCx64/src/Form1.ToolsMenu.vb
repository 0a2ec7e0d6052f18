' Menu, navigation-button and timer handlers for the main form, most of which act on one of two
' file panes. The active pane is kept as the text "1" or "2" in Form2.Fenster, and its path is
' kept in Form2.Location or Form2.Location_b. Drive buttons and the drive container write a drive
' root such as "C:\" into the right location field and then call EinlesenLokal. Tool entries
' either open modal forms, after calling their initForm, or start external programs through Shell
' without waiting. Every routine uses On Error Resume Next, so a failing statement is skipped and
' the next one runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the pane chosen by navContainerFenster into Form2.Fenster, so that the branch below
    ''' and later readers of Form2.Fenster agree on the target. It then writes the drive root taken
    ''' from NavCDrv27's caption into that pane's location, reloads the pane and hides the drive
    ''' container.
    ''' </summary>
    Public Sub NavCDrv27cl()
        On Error Resume Next
        ' Any value other than 2, including 0, sends the drive to pane 1.
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            ' Strings.Left keeps the first two characters of the caption, for example "D: Data"
            ' becomes "D:" and then "D:\". A caption shorter than two characters is used whole.
            Form2.Location_b.Text = Strings.Left(NavCDrv27.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv27.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Follows the same sequence as NavCDrv27cl, but reads the drive from NavCDrv28's caption.
    ''' </summary>
    Public Sub NavCDrv28cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv28.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv28.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Follows the same sequence as NavCDrv27cl, but reads the drive from NavCDrv29's caption.
    ''' </summary>
    Public Sub NavCDrv29cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv29.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv29.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub DuplizierenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DuplizierenToolStripMenuItem1.Click
        On Error Resume Next
        Call checkHideMenu()
        Call Duplizieren()
    End Sub

    ''' <summary>
    ''' Prepares the duplicate dialog for the active pane. It records the pane in Form2.Fenster_Copy
    ''' before any checks. It stops if nothing is selected or if the only selected entry is the
    ''' parent entry "..". It then refuses drives reported as read-only through checkIfOptical.
    ''' Otherwise it sets up Form45 and shows it modally.
    ''' </summary>
    Public Sub Duplizieren()
        On Error Resume Next
        ' The pane is recorded even when one of the exits below is taken.
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                Exit Sub
            ElseIf ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems.Item(0).Text = ".." Then
                Exit Sub
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                Exit Sub
            ElseIf ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems.Item(0).Text = ".." Then
                Exit Sub
            End If
        End If
        Dim testLocation As String
        If Form2.Fenster.Text = "2" Then
            testLocation = Form2.Location_b.Text
        Else
            testLocation = Form2.Location.Text
        End If
        ' checkIfOptical receives only the drive part, such as "E:", and reports its result
        ' through Form2.isOptical, where "1" means the drive cannot be written.
        Call checkIfOptical(Strings.Left(testLocation, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", vbInformation, "Duplicate")
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbInformation, "Duplizieren")
            End If
            Exit Sub
        End If
        ' Only English ("1") overwrites the dialog texts. For any other value, Form45 keeps the
        ' texts it already has.
        If Form2.lang.Text = "1" Then
            Form45.Text = "Duplicate"
            Form45.Label1.Text = "Duplicating is being prepared..."
            Form45.Button2.Text = "Cancel"
        End If
        Form45.PictureBox1.Image = Form2.copySym.Image
        ' initForm runs before ShowDialog, so the dialog opens in its prepared state. The call
        ' returns only after the dialog closes.
        Call Form45.initForm()
        Form45.ShowDialog()
    End Sub

    Private Sub DatenrettungToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatenrettungToolStripMenuItem.Click
        On Error Resume Next
        Call checkHideMenu()
        Cursor = Cursors.WaitCursor
        ' The path is wrapped in quotes so that an application directory containing spaces still
        ' launches. The switch after the path chooses the helper's function. Because Wait is
        ' False, Shell returns at once, so the wait cursor shows only briefly.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /datenrettung", AppWinStyle.NormalFocus, False)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Resets Form53 through initForm before showing it modally.
    ''' </summary>
    Private Sub DatenmengenUmrechnenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatenmengenUmrechnenToolStripMenuItem.Click
        On Error Resume Next
        Call checkHideMenu()
        Call Form53.initForm()
        Form53.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts the same helper executable as the other tool entries, this time with the /download
    ''' switch.
    ''' </summary>
    Private Sub DownloadManagerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownloadManagerToolStripMenuItem.Click
        On Error Resume Next
        Call checkHideMenu()
        Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /download", AppWinStyle.NormalFocus, False)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Starts the helper with the /audiorec switch, without waiting for it.
    ''' </summary>
    Private Sub AudioAufzeichnenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AudioAufzeichnenToolStripMenuItem.Click
        On Error Resume Next
        Call checkHideMenu()
        Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /audiorec", AppWinStyle.NormalFocus, False)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Starts the helper with the /capture switch, without waiting for it.
    ''' </summary>
    Private Sub ScreenCaptureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScreenCaptureToolStripMenuItem.Click
        On Error Resume Next
        Call checkHideMenu()
        Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /capture", AppWinStyle.NormalFocus, False)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the installed-programs view that matches the operating system. On Windows 7 or 8 it
    ''' calls the classic control panel applet. On other versions it writes a one-line batch file
    ''' into Form2.WorkDir that starts the ms-settings apps page, then runs that file hidden.
    ''' </summary>
    Private Sub ProgrammDeinstallierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgrammDeinstallierenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Call checkHideMenu()
        ' The comparison uses CompareMethod.Text, so it ignores case; for example, "Microsoft
        ' Windows 7 Professional" matches. Any other name, including a newer Windows, takes the
        ' batch path.
        If InStr(My.Computer.Info.OSFullName, "windows 7", CompareMethod.Text) > 0 Or InStr(My.Computer.Info.OSFullName, "windows 8", CompareMethod.Text) > 0 Then
            Shell("rundll32.exe shell32.dll, Control_RunDLL appwiz.cpl,,0", AppWinStyle.NormalFocus)
        Else
            FileOpen(1, Form2.WorkDir.Text & "~runsettings.bat", OpenMode.Output)
            PrintLine(1, "@start ms-settings:appsfeatures")
            ' The file is closed before Shell runs, so the batch line is complete when it
            ' executes. The file number 1 is fixed.
            FileClose(1)
            Shell(Form2.WorkDir.Text & "~runsettings.bat", AppWinStyle.Hide, False)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Uses the same OS split and batch mechanism as the uninstall entry. Windows 7 and 8 get
    ''' control.exe, and later systems get the top-level ms-settings page.
    ''' </summary>
    Private Sub SystemsteuerungToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemsteuerungToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Call checkHideMenu()
        If InStr(My.Computer.Info.OSFullName, "windows 7", CompareMethod.Text) > 0 Or InStr(My.Computer.Info.OSFullName, "windows 8", CompareMethod.Text) > 0 Then
            Shell("control.exe", AppWinStyle.NormalFocus)
        Else
            FileOpen(1, Form2.WorkDir.Text & "~runsettings.bat", OpenMode.Output)
            PrintLine(1, "@start ms-settings:")
            FileClose(1)
            Shell(Form2.WorkDir.Text & "~runsettings.bat", AppWinStyle.Hide, False)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Public Sub DateiMitEditorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateiMitEditorToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Call checkHideMenu()
        ' Starts the editor executable from the application directory, quoting the path, without
        ' opening any file in it.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe""", AppWinStyle.NormalFocus, False)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub DateiinhaltToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateiinhaltToolStripMenuItem.Click
        On Error Resume Next
        ' Drucken runs without checkHideMenu, unlike the other entries.
        Call Drucken()
    End Sub

    ''' <summary>
    ''' Builds a fixed-width text listing of the active pane. It saves the listing as RTF in the
    ''' Courier New font to Form2.WorkDir, then hands it to the helper executable for printing.
    ''' </summary>
    Private Sub DateilisteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateilisteToolStripMenuItem.Click
        On Error Resume Next
        Call checkHideMenu()
        ' The description column, index 4, is counted as shown only when its width is above 1.
        ' This flag selects both the header variant and whether descriptions are appended.
        Dim OptLength As Integer = 0
        If Form2.Fenster.Text = "2" Then
            If ListView2.Columns.Item(4).Width > 1 Then OptLength = 1
        Else
            If ListView1.Columns.Item(4).Width > 1 Then OptLength = 1
        End If
        Dim TextzumDrucken As String
        If Form2.Fenster.Text = "2" Then
            TextzumDrucken = " " & HeaderTitle2.Text & vbCrLf & vbCrLf
        Else
            TextzumDrucken = " " & HeaderTitle1.Text & vbCrLf & vbCrLf
        End If
        If Form2.lang.Text = "1" Then
            If OptLength = 1 Then
                TextzumDrucken = TextzumDrucken & " Name                                      Size  Type                 Last modified     Description" & vbCrLf & vbCrLf
            Else
                TextzumDrucken = TextzumDrucken & " Name                                      Size  Type                 Last modified" & vbCrLf & vbCrLf
            End If
        Else
            If OptLength = 1 Then
                TextzumDrucken = TextzumDrucken & " Name                                     Größe  Typ                  Zuletzt geändert  Beschreibung" & vbCrLf & vbCrLf
            Else
                TextzumDrucken = TextzumDrucken & " Name                                     Größe  Typ                  Zuletzt geändert" & vbCrLf & vbCrLf
            End If
        End If
        ' In List view, the detailed header built above is thrown away and replaced by a
        ' "Name"-only header, because rows then print only the name.
        If Form2.Fenster.Text = "2" Then
            If ListView2.View = View.List Then
                TextzumDrucken = " " & HeaderTitle2.Text & vbCrLf & vbCrLf
                TextzumDrucken = TextzumDrucken & " Name" & vbCrLf & vbCrLf
            End If
        Else
            If ListView1.View = View.List Then
                TextzumDrucken = " " & HeaderTitle1.Text & vbCrLf & vbCrLf
                TextzumDrucken = TextzumDrucken & " Name" & vbCrLf & vbCrLf
            End If
        End If
        ' OptMode becomes 1 when more than one item is selected, and then only selected items
        ' print. With zero or one item selected, every item in the pane is printed.
        Dim OptMode As Integer = 0
        Dim lineEntry, lineSize, lineType, lineLastMod, lineAdd As String
        Dim i As Integer
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count > 1 Then OptMode = 1
            For i = 0 To ListView2.Items.Count - 1
                If ListView2.Items.Item(i).Selected Or OptMode = 0 Then
                    ' The name is padded or cut to 28 characters, so "readme.txt" gets 18 trailing
                    ' spaces. The size is right-aligned in 16 characters, so "12 KB" gets 11
                    ' leading spaces. Type and date get 19 and 16 characters.
                    lineEntry = Strings.Left(ListView2.Items.Item(i).Text & Space(28), 28)
                    lineSize = Strings.Right(Space(16) & ListView2.Items.Item(i).SubItems(1).Text, 16)
                    lineType = Strings.Left(ListView2.Items.Item(i).SubItems(2).Text & Space(19), 19)
                    lineLastMod = Strings.Left(ListView2.Items.Item(i).SubItems(3).Text & Space(16), 16)
                    If OptLength = 1 Then
                        lineAdd = ListView2.Items.Item(i).SubItems(4).Text
                    End If
                    ' A description longer than 20 characters is cut to 20 and followed by "...",
                    ' giving 23 characters at most.
                    If Len(lineAdd) > 20 Then lineAdd = Strings.Left(lineAdd, 20) & "..."
                    If ListView2.View = View.List Then
                        TextzumDrucken = TextzumDrucken & " " & lineEntry & vbCrLf
                    Else
                        TextzumDrucken = TextzumDrucken & " " & lineEntry & "  " & lineSize & "  " & lineType & "  " & lineLastMod & "  " & lineAdd & vbCrLf
                    End If
                End If
            Next
        Else
            For i = 0 To ListView1.Items.Count - 1
                ' This check runs on every pass. The selection does not change during the loop, so
                ' it gives the same result as the single check for pane 2.
                If ListView1.SelectedItems.Count > 1 Then OptMode = 1
                If ListView1.Items.Item(i).Selected Or OptMode = 0 Then
                    lineEntry = Strings.Left(ListView1.Items.Item(i).Text & Space(28), 28)
                    lineSize = Strings.Right(Space(16) & ListView1.Items.Item(i).SubItems(1).Text, 16)
                    lineType = Strings.Left(ListView1.Items.Item(i).SubItems(2).Text & Space(19), 19)
                    lineLastMod = Strings.Left(ListView1.Items.Item(i).SubItems(3).Text & Space(16), 16)
                    If OptLength = 1 Then
                        lineAdd = ListView1.Items.Item(i).SubItems(4).Text
                    End If
                    If Len(lineAdd) > 20 Then lineAdd = Strings.Left(lineAdd, 20) & "..."
                    If ListView1.View = View.List Then
                        TextzumDrucken = TextzumDrucken & " " & lineEntry & vbCrLf
                    Else
                        TextzumDrucken = TextzumDrucken & " " & lineEntry & "  " & lineSize & "  " & lineType & "  " & lineLastMod & "  " & lineAdd & vbCrLf
                    End If
                End If
            Next
        End If

        If OptLength = 1 Then
            ' The landscape hint appears only when the stored Print_Orientation is 0. If the
            ' setting is absent, the default 0 also triggers the hint.
            If GetSetting("Operation Center x64 Platform", "Settings", "Print_Orientation", 0) = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The list also includes a column with descriptions. It is therefore recommended to print it out in landscape format.", vbInformation, "Print File List")
                Else
                    MsgBox("Die Liste enthält auch eine Spalte mit Beschreibungen. Es wird deshalb empfohlen, sie im Querformat auszudrucken.", vbInformation, "Dateiliste drucken")
                End If
            End If
        End If

        Form2.printFileList.Text = TextzumDrucken
        Form2.printFileList.SelectAll()
        ' Selecting all text first makes Courier New 8 apply to the whole listing, so the padded
        ' columns line up.
        Form2.printFileList.SelectionFont = New System.Drawing.Font("Courier New", 8)
        Form2.printFileList.SaveFile(Form2.WorkDir.Text & "~print.rtf", RichTextBoxStreamType.RichText)

        ' The RTF file and the md5_param value of 3 are both written before the helper starts with
        ' /md5. The helper runs without waiting, so both must already exist when it starts.
        SaveSetting("Operation Center x64 Platform", "Temporary", "md5_param", 3)
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /md5", AppWinStyle.NormalFocus, False)
    End Sub

    ''' <summary>
    ''' Asks for confirmation in the active language. On Yes, it stores Quit_all = 1 under the
    ''' Temporary settings before calling Application.Exit. On No, nothing changes.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        On Error Resume Next
        Call checkHideMenu()
        Dim ask
        If Form2.lang.Text = "1" Then
            ask = MsgBox("Do you want to quit Operation Center and close all open program windows?", vbQuestion + vbYesNo, "Quit Operation Center")
        Else
            ask = MsgBox("Möchten Sie Operation Center und alle offenen Programmfenster schließen?", vbQuestion + vbYesNo, "Operation Center beenden")
        End If
        If ask = vbYes Then

            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)

            Windows.Forms.Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Responds only to the left button. It closes open menus and repaints before the possibly slow
    ''' reload. It makes pane 1 active and loads the drive root from the button's first two
    ''' characters.
    ''' </summary>
    Private Sub nav1D_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1D.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Call hideMenus()
        Refresh()
        Form2.Fenster.Text = "1"
        Form2.Location.Text = Strings.Left(nav1D.Text, 2) & "\"
        Call EinlesenLokal()
    End Sub

    ''' <summary>
    ''' This is the pane-2 counterpart of nav1D: it writes to Location_b and sets Fenster to "2".
    ''' </summary>
    Private Sub nav2D_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2D.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Call hideMenus()
        Refresh()
        Form2.Fenster.Text = "2"
        Form2.Location_b.Text = Strings.Left(nav2D.Text, 2) & "\"
        Call EinlesenLokal()
    End Sub

    Private Sub nav2F_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2F.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ' navOpenedByKey = 0 marks the navigation panel as opened by mouse rather than by keyboard
        ' before it is shown.
        navOpenedByKey = 0
        showNavRight()
    End Sub

    Private Sub nav2F_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2F.MouseMove
        On Error Resume Next
        ' Hovering opens the right navigation panel only when none of the five menus is open and
        ' Timer19 is not running. Otherwise the movement is ignored.
        If MainMenu.Visible Or SearchMenu.Visible Or ViewMenu.Visible Or VerlaufMenu.Visible Or FavMenu.Visible Then Exit Sub
        If Timer19.Enabled Then Exit Sub
        navOpenedByKey = 0
        showNavRight()
    End Sub
    ''' <summary>
    ''' This is the left-pane version of nav2F: a left click opens the left navigation panel as
    ''' mouse-opened.
    ''' </summary>
    Private Sub nav1F_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1F.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        navOpenedByKey = 0
        showNavLeft()
    End Sub
    Private Sub nav1F_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1F.MouseMove
        On Error Resume Next
        ' Uses the same hover guards as nav2F_MouseMove, but opens the left panel.
        If MainMenu.Visible Or SearchMenu.Visible Or ViewMenu.Visible Or VerlaufMenu.Visible Or FavMenu.Visible Then Exit Sub
        If Timer19.Enabled Then Exit Sub
        navOpenedByKey = 0
        showNavLeft()
    End Sub

    ''' <summary>
    ''' Does the same as nav1D, using the drive letter in nav1E's caption for pane 1.
    ''' </summary>
    Private Sub nav1E_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1E.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Call hideMenus()
        Refresh()
        Form2.Fenster.Text = "1"
        Form2.Location.Text = Strings.Left(nav1E.Text, 2) & "\"
        Call EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Does the same as nav2D, using the drive letter in nav2E's caption for pane 2.
    ''' </summary>
    Private Sub nav2E_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2E.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Call hideMenus()
        Refresh()
        Form2.Fenster.Text = "2"
        Form2.Location_b.Text = Strings.Left(nav2E.Text, 2) & "\"
        Call EinlesenLokal()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' The timer disables itself first, so each enable produces one run. The tabs are resized
        ' before the drive list is read again.
        Timer2.Enabled = False
        Call resizingTabs()
        Call EinlesenLaufwerke()
    End Sub

    ''' <summary>
    ''' Runs the self-diagnosis. It clears selfDiagError, prepares Form46, calls getPackage and
    ''' shows the dialog modally. While the dialog is open, setSelfDiagError can set the flag to 1.
    ''' After the dialog closes, a flag of 1 produces the reinstall warning, and 0 shows nothing.
    ''' </summary>
    Private Sub SelbstdiagnoseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelbstdiagnoseToolStripMenuItem.Click
        On Error Resume Next
        selfDiagError = 0
        Call hideMenus()
        Form46.initForm()
        Call getPackage()
        Form46.ShowDialog()
        If selfDiagError = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Errors were detected. To avoid possible malfunctions, you should immediately reinstall Operation Center.", vbCritical, "Self-Diagnosis")
            Else
                MsgBox("Es wurden Fehler festgestellt. Um mögliche Fehlfunktionen zu vermeiden, sollten Sie Operation Center umgehend neu installieren.", vbCritical, "Selbstdiagnose")
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is public so that code outside this handler, during the diagnosis, can report a
    ''' failure. Later calls keep the flag at 1 until the next run resets it.
    ''' </summary>
    Public Sub setSelfDiagError()
        selfDiagError = 1
    End Sub

    ''' <summary>
    ''' Opens the privacy page in the language chosen by Form2.lang, with English for "1" and German
    ''' otherwise. It passes the quoted address to explorer, which hands it to the default browser.
    ''' </summary>
    Private Sub DatenschutzerklärungToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatenschutzerklärungToolStripMenuItem.Click
        On Error Resume Next
        Call checkHideMenu()
        Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Shell("explorer " & Chr(34) & "https://www.softwarehaus.example/privacy.php" & Chr(34), AppWinStyle.NormalFocus)
        Else
            Shell("explorer " & Chr(34) & "https://www.softwarehaus.example/datenschutz.php" & Chr(34), AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the product web page in the matching language through explorer, the same way as the
    ''' privacy entry.
    ''' </summary>
    Private Sub OperationCenterImWebToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OperationCenterImWebToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Call checkHideMenu()
        If Form2.lang.Text = "1" Then
            Shell("explorer " & Chr(34) & "https://www.softwarehaus.example/operationcenter/en.php" & Chr(34), AppWinStyle.NormalFocus)
        Else
            Shell("explorer " & Chr(34) & "https://www.softwarehaus.example/operationcenter/" & Chr(34), AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the newsletter page through explorer. This page does not depend on the language
    ''' setting.
    ''' </summary>
    Private Sub NewsletterAbonnierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewsletterAbonnierenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Call checkHideMenu()
        Shell("explorer " & Chr(34) & "https://www.softwarehaus.example/newsletter/" & Chr(34), AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

End Class
