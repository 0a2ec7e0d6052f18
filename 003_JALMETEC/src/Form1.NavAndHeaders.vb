' Handles drive navigation, select-all, the selection status line and the drive popup
' (NavContainer) shared by both file panes. Each navigation handler writes a path such as "E:\"
' into Form3.locationLocal.Text, sets Form3.Fenster.Text to "1" and calls EinlesenLokal.
' Form3.Fenster.Text decides which pane select-all and objSelected act on, so it must be set
' before calling them. showNavLeft and showNavRight fill the same drive buttons and record the
' owning pane in navContainerFenster. Persistent flags are read and written with
' GetSetting/SaveSetting under the "Operation Center x64 Platform" key.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the drive on NavCDrv29, which showNavLeft/showNavRight fill with the 26th drive (index
    ''' 25), then closes the popup.
    ''' </summary>
    Public Sub NavCDrv29cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        ' The button text starts with the drive letter and colon, e.g. "G: [Backup]", so the first
        ' two characters plus "\" give the root "G:\".
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv29.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv30cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Dim thisPathSh As String = Strings.Left(FileIO.SpecialDirectories.MyDocuments, Strings.Len(FileIO.SpecialDirectories.MyDocuments) - 9)
        Form3.locationLocal.Text = thisPathSh + "OneDrive\"
        EinlesenLokal()
        NavContainer.Visible = False
        ' Repaints first so the new listing and the closed popup show before the modal message box
        ' blocks the UI.
        Refresh()
        If GetSetting("Operation Center x64 Platform", "Settings", "OneDrive_Notice", 0) = 0 Then
            ' Form3.lang.Text "1" selects English; any other value gives the German text.
            If Form3.lang.Text = "1" Then
                MsgBox("Please make sure that you are logged in to OneDrive under Windows to synchronise your files. Please check after every synchronisation, if it was successful.", 64, "Note")
            Else
                MsgBox("Bitte stellen Sie sicher, dass Sie unter Windows bei OneDrive angemeldet sind, damit Ihre Dateien synchronisiert werden. Bitte pr" + ChrW(252) + "fen Sie nach jeder Synchronisation, ob diese erfolgreich war.", 64, "Hinweis")
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "OneDrive_Notice", 1)
        End If
    End Sub
    Private Sub NavCDrv1_Click(sender As Object, e As EventArgs) Handles NavCDrv1.Click
        On Error Resume Next
        NavCDrv1cl()
    End Sub
    Private Sub NavCDrv1_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv1.MouseDown
        On Error Resume Next
        ' When navOpenedByKey is not 0, any mouse button opens the first drive button; otherwise
        ' only the left button does. The nav1F/nav2F mouse handlers reset it to 0.
        If navOpenedByKey = 0 Then
            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv1cl()
    End Sub
    ''' <summary>
    ''' Compares only the first two characters, case-insensitively, so "d:" and "D:\Data" both match
    ''' drive D. Writes "1" to Form3.isOptical.Text when that drive is a CD-ROM drive, and "0" when
    ''' it is not or when no drive matches.
    ''' </summary>
    Public Sub checkIfOptical(drv As String)
        On Error Resume Next
        Dim thisBool As Integer = 0

        Dim allDrives() As DriveInfo
        allDrives = DriveInfo.GetDrives()

        Dim d As DriveInfo
        For Each d In allDrives
            If LCase(Strings.Left(d.Name, 2)) = LCase(Strings.Left(drv, 2)) Then
                If d.DriveType = DriveType.CDRom Then
                    thisBool = 1
                    Exit For
                End If

            End If
        Next
10:
        ' The result goes out as text rather than a return value, so callers must read
        ' Form3.isOptical.Text after the call.
        Form3.isOptical.Text = thisBool.ToString

    End Sub

    ''' <summary>
    ''' Polls the shared "Quit_all" flag. Disabling the timer before Close keeps further ticks from
    ''' calling Close again while the form shuts down.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Timer2.Enabled = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Selects every item in the pane named by Form3.Fenster.Text ("2" means ListView2, anything
    ''' else ListView1). The ".." parent entry is skipped, so it does not end up in a
    ''' multi-selection; if it was already selected, it stays selected.
    ''' </summary>
    Private Sub AllesMarkierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllesMarkierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        If Form3.Fenster.Text = "2" Then
            For i = 0 To ListView2.Items.Count - 1
                If ListView2.Items.Item(i).Text = ".." Then
                    Continue For
                End If
                ListView2.Items.Item(i).Selected = True

            Next
        Else

            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(i).Text = ".." Then
                    Continue For
                End If
                ListView1.Items.Item(i).Selected = True

            Next
        End If

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Fenster has to be set before the select-all call, because that handler picks its list from
    ''' Fenster alone.
    ''' </summary>
    Private Sub HeaderTitle1_DoubleClick(sender As Object, e As EventArgs) Handles HeaderTitle1.DoubleClick
        On Error Resume Next
        Form3.Fenster.Text = "1"
        AllesMarkierenToolStripMenuItem_Click(Me, e)
        ListView1.Focus()

    End Sub
    Private Sub HeaderTitle2_DoubleClick(sender As Object, e As EventArgs) Handles HeaderTitle2.DoubleClick
        On Error Resume Next
        Form3.Fenster.Text = "2"
        AllesMarkierenToolStripMenuItem_Click(Me, e)
        ListView2.Focus()

    End Sub

    ''' <summary>
    ''' One-shot timer: each tick only switches it off.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False

    End Sub

    ''' <summary>
    ''' Refreshes the status line of the active pane from its selection. For the left pane the line
    ''' shows the count and, when available, the total file size.
    ''' </summary>
    Public Sub objSelected()
        On Error Resume Next
        Dim exist As Integer = 0
        ' When scrollViaKeys is 1, the existence check is skipped and the method goes straight to
        ' the status text.
        If scrollViaKeys = 1 Then GoTo 5
        ' The existence check uses only the first selected item of ListView1, whichever pane is
        ' active. If that entry is neither a folder, a file nor "..", the listing is stale, so it
        ' is re-read and the status is not updated.
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text + ListView1.SelectedItems.Item(0).Text) = True Then
            exist = 1
        End If

        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text + ListView1.SelectedItems.Item(0).Text) = True Then
            exist = 1
        End If

        If ListView1.SelectedItems.Item(0).Text = ".." Then
            exist = 1
        End If
        If exist = 0 Then
            EinlesenLokal()
            Exit Sub
        End If

5:
        ' cursize holds the byte total of the selected files; ttab holds the start time in
        ' milliseconds since a fixed reference, for the time limit below.
        Dim cursize As Long = 0
        Dim sizeiec As String = ""
        Dim ttab As Double
        Dim Text As String

        If Form3.Fenster.Text = "2" Then
            ' With nothing selected, or only "..", the saved text in status2_copy is restored. The
            ' right pane shows a count only, never a size.
            If ListView2.SelectedItems.Count = 0 Then
                Status2.Text = status2_copy
            Else
                If ListView2.SelectedItems.Count = 1 Then
                    If ListView2.SelectedItems.Item(0).Text = ".." Then
                        Status2.Text = status2_copy
                        GoTo de3
                    End If
                End If
                ' One selected item takes the singular wording; every other count takes the
                ' plural.
                If ListView2.SelectedItems.Count = 1 Then
                    If Form3.lang.Text = "1" Then
                        Text = (ListView2.SelectedItems.Count).ToString() + " object selected"
                    Else
                        Text = (ListView2.SelectedItems.Count).ToString + " Objekt ausgew" + ChrW(228) + "hlt"
                    End If
                Else
                    If Form3.lang.Text = "1" Then
                        Text = (ListView2.SelectedItems.Count).ToString() + " objects selected"
                    Else
                        Text = (ListView2.SelectedItems.Count).ToString + " Objekte ausgew" + ChrW(228) + "hlt"
                    End If

                End If
                Status2.Text = Text
            End If
        Else
            ' The left pane follows the same rules with status1_copy, but also sums the sizes of
            ' the selected files.
            If ListView1.SelectedItems.Count = 0 Then
                Status1.Text = status1_copy
            Else
                If ListView1.SelectedItems.Count = 1 Then
                    If ListView1.SelectedItems.Item(0).Text = ".." Then
                        Status1.Text = status1_copy
                        GoTo de3
                    End If
                End If
                ' Sizes are summed only while the status label is visible, so a hidden label costs
                ' no disk access.
                If Status1.Visible = True Then
                    Me.Cursor = Cursors.AppStarting
                    Dim dateRef1 As New Date(2016, 1, 1, 0, 0, 0)
                    Dim timeDifference1 = DateTime.UtcNow - dateRef1
                    ttab = timeDifference1.TotalMilliseconds
                    For i = 0 To ListView1.SelectedItems.Count - 1
                        ' Only files add to the total. Folders fail File.Exists and contribute
                        ' nothing, so a selection of folders alone shows no size.
                        If File.Exists(Form3.locationLocal.Text + ListView1.SelectedItems.Item(i).Text) = True Then
                            cursize = cursize + FileLen(Form3.locationLocal.Text + ListView1.SelectedItems.Item(i).Text)
                        End If
                        Dim dateRef2 As New Date(2016, 1, 1, 0, 0, 0)
                        Dim timeDifference2 = DateTime.UtcNow - dateRef2
                        ' If summing takes longer than 5000 ms after the start time, the total is
                        ' reset to 0, so the status shows just the count instead of a partial
                        ' size.
                        If ttab + 5000 < timeDifference2.TotalMilliseconds Then
                            cursize = 0
                            Exit For
                        End If
                    Next
                    Me.Cursor = Cursors.Arrow
                End If
                If ListView1.SelectedItems.Count = 1 Then
                    If Form3.lang.Text = "1" Then
                        Text = (ListView1.SelectedItems.Count).ToString() + " object selected"
                    Else
                        Text = (ListView1.SelectedItems.Count).ToString + " Objekt ausgew" + ChrW(228) + "hlt"
                    End If
                Else
                    If Form3.lang.Text = "1" Then
                        Text = (ListView1.SelectedItems.Count).ToString() + " objects selected"
                    Else
                        Text = (ListView1.SelectedItems.Count).ToString + " Objekte ausgew" + ChrW(228) + "hlt"
                    End If
                End If
                ' Picks the largest unit that fits. Each threshold overwrites the previous text,
                ' e.g. 1,572,864 bytes first gives "1536 KB." and then "1.5 MB.". A total of 500
                ' bytes gives Fix(0.49) = 0, i.e. "0 KB.".
                If cursize > 0 Then
                    sizeiec = (Fix(cursize / 1024)).ToString() + " KB."

                    If cursize >= 1048576 Then
                        ' Format with "#.0" always keeps one decimal; MB and GB are only used for
                        ' values of at least 1, so the empty "#" never leaves out a leading digit.
                        sizeiec = Format((cursize / 1048576), "#.0").ToString() + " MB."
                    End If

                    If cursize >= 1073741824 Then
                        sizeiec = Format((cursize / 1073741824), "#.0").ToString() + " GB."
                    End If
                    ' E.g. two files totalling 1,572,864 bytes give "2 objects selected, 1.5 MB.".
                    Text = Text + ", " + sizeiec
                End If
                Status1.Text = Text

            End If
        End If

' Jump target for the ".."-only case, which skips the count text so the restored status stays.
de3:

10:

    End Sub
    ''' <summary>
    ''' Left button only: opens the root of the drive whose letter starts the text of nav1D, in the
    ''' left pane.
    ''' </summary>
    Private Sub nav1D_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1D.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(nav1D.Text, 2) + "\"
        EinlesenLokal()
    End Sub
    Private Sub nav1E_Click(sender As Object, e As EventArgs) Handles nav1E.Click

    End Sub
    ''' <summary>
    ''' Same as nav1D, but for the drive shown on nav1E.
    ''' </summary>
    Private Sub nav1E_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1E.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(nav1E.Text, 2) + "\"
        EinlesenLokal()
    End Sub
    ''' <summary>
    ''' A left click reuses the hover handler, so clicking and hovering open the same popup.
    ''' </summary>
    Private Sub nav1F_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1F.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        nav1F_MouseMove(Me, e)
    End Sub
    ''' <summary>
    ''' Same as nav1F_MouseDown, for the right pane's popup.
    ''' </summary>
    Private Sub nav2F_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2F.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        nav2F_MouseMove(Me, e)
    End Sub
    Private Sub nav2F_MouseMove(sender As Object, e As MouseEventArgs) Handles nav2F.MouseMove
        On Error Resume Next
        ' Returns while the popup is already open for the right pane, so repeated mouse-move
        ' events do not rebuild it. If it is open for the left pane, it is rebuilt for the right
        ' one.
        If NavContainer.Visible And navContainerFenster = 2 Then Exit Sub
        ' Marks the popup as opened by mouse, which sets the button filter in NavCDrv1_MouseDown.
        navOpenedByKey = 0
        showNavRight()
    End Sub
    ''' <summary>
    ''' Builds the drive popup for the right pane. The same 26 buttons are shared with showNavLeft,
    ''' so each call first hides all of them and then shows one per drive present.
    ''' </summary>
    Public Sub showNavRight()
        On Error Resume Next
        ' Records the owning pane; the mouse-move guards compare against this value.
        navContainerFenster = 2
        NavCDrv4.Visible = False
        NavCDrv5.Visible = False
        NavCDrv6.Visible = False
        NavCDrv7.Visible = False
        NavCDrv8.Visible = False
        NavCDrv9.Visible = False
        NavCDrv10.Visible = False
        NavCDrv11.Visible = False
        NavCDrv12.Visible = False
        NavCDrv13.Visible = False
        NavCDrv14.Visible = False
        NavCDrv15.Visible = False
        NavCDrv16.Visible = False
        NavCDrv17.Visible = False
        NavCDrv18.Visible = False
        NavCDrv19.Visible = False
        NavCDrv20.Visible = False
        NavCDrv21.Visible = False
        NavCDrv22.Visible = False
        NavCDrv23.Visible = False
        NavCDrv24.Visible = False
        NavCDrv25.Visible = False
        NavCDrv26.Visible = False
        NavCDrv27.Visible = False
        NavCDrv28.Visible = False
        NavCDrv29.Visible = False

        ' Drives map in enumeration order: index 0 to NavCDrv4, index 25 to NavCDrv29. A drive
        ' with an index above 25 gets no button.
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1

            ' Button text is the two-character drive prefix plus the volume label in brackets when
            ' it has one, e.g. "C:" or "D: [Data]". The drive handlers later read back only the
            ' first two characters.
            Dim txtTable As String = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
            Else
                txtTable = txtTable + " [" + My.Computer.FileSystem.Drives(i).VolumeLabel + "]"
            End If

            If i = 0 Then
                NavCDrv4.Text = txtTable
                NavCDrv4.Visible = True
            End If
            If i = 1 Then
                NavCDrv5.Text = txtTable
                NavCDrv5.Visible = True
            End If
            If i = 2 Then
                NavCDrv6.Text = txtTable
                NavCDrv6.Visible = True
            End If
            If i = 3 Then
                NavCDrv7.Text = txtTable
                NavCDrv7.Visible = True
            End If
            If i = 4 Then
                NavCDrv8.Text = txtTable
                NavCDrv8.Visible = True
            End If
            If i = 5 Then
                NavCDrv9.Text = txtTable
                NavCDrv9.Visible = True
            End If
            If i = 6 Then
                NavCDrv10.Text = txtTable
                NavCDrv10.Visible = True
            End If
            If i = 7 Then
                NavCDrv11.Text = txtTable
                NavCDrv11.Visible = True
            End If
            If i = 8 Then
                NavCDrv12.Text = txtTable
                NavCDrv12.Visible = True
            End If
            If i = 9 Then
                NavCDrv13.Text = txtTable
                NavCDrv13.Visible = True
            End If
            If i = 10 Then
                NavCDrv14.Text = txtTable
                NavCDrv14.Visible = True
            End If
            If i = 11 Then
                NavCDrv15.Text = txtTable
                NavCDrv15.Visible = True
            End If
            If i = 12 Then
                NavCDrv16.Text = txtTable
                NavCDrv16.Visible = True
            End If
            If i = 13 Then
                NavCDrv17.Text = txtTable
                NavCDrv17.Visible = True
            End If
            If i = 14 Then
                NavCDrv18.Text = txtTable
                NavCDrv18.Visible = True
            End If
            If i = 15 Then
                NavCDrv19.Text = txtTable
                NavCDrv19.Visible = True
            End If
            If i = 16 Then
                NavCDrv20.Text = txtTable
                NavCDrv20.Visible = True
            End If
            If i = 17 Then
                NavCDrv21.Text = txtTable
                NavCDrv21.Visible = True
            End If
            If i = 18 Then
                NavCDrv22.Text = txtTable
                NavCDrv22.Visible = True
            End If
            If i = 19 Then
                NavCDrv23.Text = txtTable
                NavCDrv23.Visible = True
            End If
            If i = 20 Then
                NavCDrv24.Text = txtTable
                NavCDrv24.Visible = True
            End If
            If i = 21 Then
                NavCDrv25.Text = txtTable
                NavCDrv25.Visible = True
            End If
            If i = 22 Then
                NavCDrv26.Text = txtTable
                NavCDrv26.Visible = True
            End If
            If i = 23 Then
                NavCDrv27.Text = txtTable
                NavCDrv27.Visible = True
            End If
            If i = 24 Then
                NavCDrv28.Text = txtTable
                NavCDrv28.Visible = True
            End If
            If i = 25 Then
                NavCDrv29.Text = txtTable
                NavCDrv29.Visible = True
            End If

        Next
        ToolStripButton10.Enabled = True
        ToolStripButton11.Enabled = True
        ' ToolStripButton10 and 11 are enabled by default and disabled when the right pane's
        ' server location is the root "/".
        If Form3.locationServer.Text = "/" Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If

        ' Positions the popup under the right pane's nav2F control, adding up the offsets of
        ' Dateifenster2 and Panel15.
        NavContainer.Left = Dateifenster2.Left + Panel15.Left + nav2F.Left
        ' On the right pane, ToolStrip2 and the network notice panel are disabled; showNavLeft
        ' enables them again.
        ToolStrip2.Enabled = False
        NavContainer.Top = Dateifenster2.Top + HeaderTitle2.Top - Line1.Height
        NavContainer.BringToFront()
        networkNoticePanel.Enabled = False
        NavContainer.Visible = True
        ' Height reaches the bottom of ToolStrip2 minus navSpacer and its margins, plus the
        ' network notice panel. It is set after the layout above so these measurements are
        ' current.
        NavContainer.Height = ((ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height) - navSpacer.Margin.Top) - navSpacer.Margin.Bottom + networkNoticePanel.Height

    End Sub

    ''' <summary>
    ''' Opens the popup for the left pane unless it is already open for it, and marks it as opened
    ''' by mouse.
    ''' </summary>
    Private Sub nav1F_MouseMove(sender As Object, e As MouseEventArgs) Handles nav1F.MouseMove
        On Error Resume Next
        If NavContainer.Visible And navContainerFenster = 1 Then Exit Sub

        navOpenedByKey = 0
        showNavLeft()
    End Sub

    ''' <summary>
    ''' Left-pane version of showNavRight. It differs only in the rules for the two toolbar buttons,
    ''' in its position, and in enabling ToolStrip2 and the network panel.
    ''' </summary>
    Public Sub showNavLeft()
        On Error Resume Next
        navContainerFenster = 1
        NavCDrv4.Visible = False
        NavCDrv5.Visible = False
        NavCDrv6.Visible = False
        NavCDrv7.Visible = False
        NavCDrv8.Visible = False
        NavCDrv9.Visible = False
        NavCDrv10.Visible = False
        NavCDrv11.Visible = False
        NavCDrv12.Visible = False
        NavCDrv13.Visible = False
        NavCDrv14.Visible = False
        NavCDrv15.Visible = False
        NavCDrv16.Visible = False
        NavCDrv17.Visible = False
        NavCDrv18.Visible = False
        NavCDrv19.Visible = False
        NavCDrv20.Visible = False
        NavCDrv21.Visible = False
        NavCDrv22.Visible = False
        NavCDrv23.Visible = False
        NavCDrv24.Visible = False
        NavCDrv25.Visible = False
        NavCDrv26.Visible = False
        NavCDrv27.Visible = False
        NavCDrv28.Visible = False
        NavCDrv29.Visible = False
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1

            Dim txtTable As String = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
            Else
                txtTable = txtTable + " [" + My.Computer.FileSystem.Drives(i).VolumeLabel + "]"
            End If

            If i = 0 Then
                NavCDrv4.Text = txtTable
                NavCDrv4.Visible = True
            End If
            If i = 1 Then
                NavCDrv5.Text = txtTable
                NavCDrv5.Visible = True
            End If
            If i = 2 Then
                NavCDrv6.Text = txtTable
                NavCDrv6.Visible = True
            End If
            If i = 3 Then
                NavCDrv7.Text = txtTable
                NavCDrv7.Visible = True
            End If
            If i = 4 Then
                NavCDrv8.Text = txtTable
                NavCDrv8.Visible = True
            End If
            If i = 5 Then
                NavCDrv9.Text = txtTable
                NavCDrv9.Visible = True
            End If
            If i = 6 Then
                NavCDrv10.Text = txtTable
                NavCDrv10.Visible = True
            End If
            If i = 7 Then
                NavCDrv11.Text = txtTable
                NavCDrv11.Visible = True
            End If
            If i = 8 Then
                NavCDrv12.Text = txtTable
                NavCDrv12.Visible = True
            End If
            If i = 9 Then
                NavCDrv13.Text = txtTable
                NavCDrv13.Visible = True
            End If
            If i = 10 Then
                NavCDrv14.Text = txtTable
                NavCDrv14.Visible = True
            End If
            If i = 11 Then
                NavCDrv15.Text = txtTable
                NavCDrv15.Visible = True
            End If
            If i = 12 Then
                NavCDrv16.Text = txtTable
                NavCDrv16.Visible = True
            End If
            If i = 13 Then
                NavCDrv17.Text = txtTable
                NavCDrv17.Visible = True
            End If
            If i = 14 Then
                NavCDrv18.Text = txtTable
                NavCDrv18.Visible = True
            End If
            If i = 15 Then
                NavCDrv19.Text = txtTable
                NavCDrv19.Visible = True
            End If
            If i = 16 Then
                NavCDrv20.Text = txtTable
                NavCDrv20.Visible = True
            End If
            If i = 17 Then
                NavCDrv21.Text = txtTable
                NavCDrv21.Visible = True
            End If
            If i = 18 Then
                NavCDrv22.Text = txtTable
                NavCDrv22.Visible = True
            End If
            If i = 19 Then
                NavCDrv23.Text = txtTable
                NavCDrv23.Visible = True
            End If
            If i = 20 Then
                NavCDrv24.Text = txtTable
                NavCDrv24.Visible = True
            End If
            If i = 21 Then
                NavCDrv25.Text = txtTable
                NavCDrv25.Visible = True
            End If
            If i = 22 Then
                NavCDrv26.Text = txtTable
                NavCDrv26.Visible = True
            End If
            If i = 23 Then
                NavCDrv27.Text = txtTable
                NavCDrv27.Visible = True
            End If
            If i = 24 Then
                NavCDrv28.Text = txtTable
                NavCDrv28.Visible = True
            End If
            If i = 25 Then
                NavCDrv29.Text = txtTable
                NavCDrv29.Visible = True
            End If

        Next
        ToolStripButton10.Enabled = True
        ToolStripButton11.Enabled = True
        ' A three-character path such as "C:\" is a drive root, so ToolStripButton10 and 11 are
        ' disabled there. They are also disabled when the header reads "OneDrive\".
        If Len(Form3.locationLocal.Text) = 3 Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If
        If HeaderTitle1.Text = "OneDrive\" Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If

        ' The left popup lines up with nav1F inside Panel14, with no extra pane offset.
        NavContainer.Left = Panel14.Left + nav1F.Left
        ToolStrip2.Enabled = True
        NavContainer.Top = Dateifenster1.Top + HeaderTitle1.Top - Line1.Height
        NavContainer.BringToFront()
        networkNoticePanel.Enabled = True

        NavContainer.Visible = True
        NavContainer.Height = ((ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height) - navSpacer.Margin.Top) - navSpacer.Margin.Bottom + networkNoticePanel.Height

    End Sub

    ''' <summary>
    ''' Plays Sound_Enter from the application folder. The global "Sound" switch and the
    ''' "Sound_DragDrop" switch both default to 1; either one set to 0 mutes it.
    ''' </summary>
    Public Sub dragEnterSound()
        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 0 Then Exit Sub
        My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\Sound_Enter")

    End Sub
    ''' <summary>
    ''' Same two switches as dragEnterSound, but plays Sound_Leave.
    ''' </summary>
    Public Sub dragLeavingSound()
        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 0 Then Exit Sub
        My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\Sound_Leave")

    End Sub

    ''' <summary>
    ''' Turning Timer5 off and on again restarts its interval on each selection change, so quick
    ''' changes are handled once after they settle. An empty selection updates the status at once,
    ''' without waiting.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next
        Timer5.Enabled = False
        If ListView1.SelectedItems.Count = 0 Then objSelected() : Exit Sub
        Timer5.Enabled = True

    End Sub

    ''' <summary>
    ''' Any press or movement over a pane's panel closes open menus; a press also moves keyboard
    ''' focus to that pane's list.
    ''' </summary>
    Private Sub Panel14_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel14.MouseDown
        On Error Resume Next
        hideMenus()
        ListView1.Focus()

    End Sub

    Private Sub Panel14_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel14.MouseMove
        On Error Resume Next
        hideMenus()
    End Sub
    Private Sub Panel15_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel15.MouseDown
        On Error Resume Next
        hideMenus()
        ListView2.Focus()

    End Sub
    Private Sub Panel15_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel15.MouseMove
        On Error Resume Next
        hideMenus()
    End Sub
    ''' <summary>
    ''' Left-clicking a header title moves focus to the matching list; other buttons do nothing
    ''' here.
    ''' </summary>
    Private Sub HeaderTitle1_MouseDown(sender As Object, e As MouseEventArgs) Handles HeaderTitle1.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then ListView1.Focus()
    End Sub
    Private Sub HeaderTitle2_MouseDown(sender As Object, e As MouseEventArgs) Handles HeaderTitle2.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then ListView2.Focus()

    End Sub
    ''' <summary>
    ''' Only hides the popup; navContainerFenster keeps its value.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' The wait cursor is set and the command is run from Timer4 on its next tick, so the cursor
    ''' change can appear before Shell runs.
    ''' </summary>
    Private Sub networkLink_MouseDown(sender As Object, e As MouseEventArgs) Handles networkLink.MouseDown
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        execStr = "RUNDLL32.EXE Shell32,SHHelpShortcuts_RunDLL Connect"
        Timer4.Enabled = True
    End Sub

    ''' <summary>
    ''' One-shot: the timer is disabled first. An empty execStr only restores the cursor.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        If execStr = "" Then Me.Cursor = Cursors.Arrow : Exit Sub
        ' Wait is False, so Shell returns right after starting the process and the cursor resets
        ' straight away.
        Shell(execStr, AppWinStyle.NormalFocus, False)
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' The four handlers below forward their menu items to the existing handlers for copy, delete,
    ''' rename and new folder, so each action runs the same code from both menus.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub LöschenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem2.Click
        On Error Resume Next
        LöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub UmbenennenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem1.Click
        On Error Resume Next
        UmbenennenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub OrdnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdnerToolStripMenuItem.Click
        On Error Resume Next
        NeuerOrdnerToolStripMenuItem_Click(Me, e)
    End Sub
End Class
