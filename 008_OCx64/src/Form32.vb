''' <summary>
''' Copies files picked from a removable drive, or from under the user's appdata folder, into a
''' destination folder, and also lets the user view one such file or choose another destination.
''' initForm must run first: it takes the destination from the active pane of Form2 (Location or
''' Location_b, chosen by Fenster), applies language and color settings, and resets the state the
''' handlers share. The download link checks that the destination drive is writable;
''' downloadProcedure then opens the file dialog, rejects non-removable drives, copies each file
''' with overwrite prompts, and may reopen itself for one-at-a-time picking. Done reloads Form1's
''' local listing through EinlesenLokal when files landed in the current folder.
''' </summary>
Public Class Form32

    ''' <summary>
    ''' Target folder prefix; file names are appended to it directly, so a folder chosen through
    ''' LinkLabel3 always gets a trailing backslash. It stays blank until initForm runs.
    ''' </summary>
    Dim destFolder As String = ""

    ''' <summary>
    ''' 1 once a copy has been attempted into the folder shown in the active pane; Button1 uses it
    ''' to decide whether that listing must be reloaded.
    ''' </summary>
    Dim filesDownloaded

    ''' <summary>
    ''' 0 = no appdata source seen yet, 1 = seen but the user is not yet warned, 2 = warned. Both
    ''' the view and the download paths set it, so a view can trigger the warning on the next
    ''' download.
    ''' </summary>
    Dim noMultiSelect
    ''' <summary>
    ''' Number shown in the dialog title during one-at-a-time picking. Any value above 1 turns
    ''' Multiselect off.
    ''' </summary>
    Dim noMultiSelectCnt
    ''' <summary>
    ''' 0 until a first file has been accepted; until then the dialog opens at the fixed shell path,
    ''' and after that InitialDirectory is cleared.
    ''' </summary>
    Dim selectedOnce

    ''' <summary>
    ''' Prepares the form for another run. It picks destFolder from the active pane, resets the
    ''' picking state, applies texts and colors, and starts Timer1 to move the focus.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            destFolder = Form2.Location_b.Text
        Else
            destFolder = Form2.Location.Text
        End If

        noMultiSelect = 0
        selectedOnce = 0

        ' English texts are set only when lang is "1"; otherwise the texts already on the controls
        ' stay in place.
        If Form2.lang.Text = "1" Then
            Me.Text = "Download Files from USB Device"
            Button1.Text = "Done"

            Label1.Text = "This wizards assists you to download files from a USB device" & vbCrLf & "(e. g. from a smartphone oder music player)"
            Label3.Text = "The files will be downloaded into the current folder."
            Label4.Text = "Press F1 to learn more about this wizard. Under ""Extras – Options""" & vbCrLf & "you can specify that the folder ""This PC"" should be opened instead."

            Label5.Text = "Successfully downloaded."

            LinkLabel1.Text = "Select files to download now"
            LinkLabel2.Text = "View a file"
            LinkLabel3.Text = "Select other folder"
        End If

        ' When Form64.isOn is "1", the form takes Form64's back color, and every link state of all
        ' three link labels is set to the same light color (224, 224, 255).
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor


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

        ' Puts the success label just right of LinkLabel1, with a gap of 10% of its width. For
        ' example, Left 20 and Width 185 give 20 + Fix(203.5) = 223.
        Label5.Left = LinkLabel1.Left + Fix(LinkLabel1.Width * 1.1)

        Label5.Visible = False

        ' filesDownloaded is reset here, so Done reloads the listing only for copies made in this
        ' run.
        filesDownloaded = 0

        Timer1.Enabled = True
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        ' Only a left click acts; other buttons return at once.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

100:
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Title = "View File"
        Else
            OpenFileDialog1.Title = "Datei betrachten"
        End If

        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.FileName = ""
        ' The first pick starts at the fixed shell location. Later picks clear InitialDirectory.
        If selectedOnce = 0 Then
            OpenFileDialog1.InitialDirectory = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
        Else
            OpenFileDialog1.InitialDirectory = ""
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            '******************************************
            '    Check if file is located on a USB Device
            '

            Dim drives() As IO.DriveInfo
            ' Only the first selected path is checked. Its first two characters, such as "E:", are
            ' matched against each drive's name.
            drives = IO.DriveInfo.GetDrives()
            For Each drive As IO.DriveInfo In drives
                If LCase(Microsoft.VisualBasic.Left(drive.Name, 2)) = LCase(Microsoft.VisualBasic.Left(OpenFileDialog1.FileNames(0).ToString, 2)) Then
                    ' A path under HomePath\appdata\ bypasses the removable-drive test but marks
                    ' noMultiSelect; checking stops there.
                    If LCase(Form2.HomePath.Text & "appdata\") = LCase(Microsoft.VisualBasic.Left(OpenFileDialog1.FileNames(0).ToString, Len(Form2.HomePath.Text & "appdata\"))) Then
                        If noMultiSelect = 0 Then noMultiSelect = 1
                        Exit For
                    Else
                        If drive.DriveType <> IO.DriveType.Removable Then
                            If Form2.lang.Text = "1" Then
                                MsgBox("The selected drive is not an supported USB device.", vbInformation, Me.Text)
                            Else
                                MsgBox("Das ausgewählte Laufwerk ist kein unterstütztes USB-Gerät.", vbInformation, Me.Text)
                            End If

                            ' For a drive that is not Removable, the dialog is shown again after
                            ' the message instead of opening the file.
                            GoTo 100
                        End If
                    End If
                End If
            Next drive

            selectedOnce = 1

            Me.Cursor = Cursors.WaitCursor

            Dim extension As Integer = 2
            Dim betrachtenText As String

            ' Suffixes are compared in lower case, so "a.JPEG" matches through Right(..., 5) =
            ' ".jpeg". A match sends the file to Form1.Betrachten; any other file goes to
            ' OCEdit.exe with "/v".
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".bmp" Then extension = 1
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".dib" Then extension = 1
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".gif" Then extension = 1

            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".jpg" Then extension = 1
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".jpe" Then extension = 1
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 5)) = ".jpeg" Then extension = 1

            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".png" Then extension = 1
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".tif" Then extension = 1
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 5)) = ".tiff" Then extension = 1
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".wmf" Then extension = 1
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".rle" Then extension = 1
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".ico" Then extension = 1

            If extension = 2 Then
                Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & OpenFileDialog1.FileName & "/v", 1)
            Else
                betrachtenText = "Betrachten"
                If Form2.lang.Text = "1" Then
                    betrachtenText = "View"
                End If

                Call Form1.Betrachten(OpenFileDialog1.FileName)
            End If

            Me.Cursor = Cursors.Arrow
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a new destination. It loops back to the folder dialog while the chosen
    ''' drive is reported read-only, and stops quietly when the dialog is cancelled.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        If Form2.lang.Text = "1" Then
            Form1.FolderBrowserDialog1.Description = "Select a destination folder:"
        Else
            Form1.FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
        End If

100:
        If Form1.FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        destFolder = Form1.FolderBrowserDialog1.SelectedPath

        ' Adds the missing trailing backslash so that destFolder & zielFile forms a valid path; a
        ' root such as "D:\" already ends with one.
        If Microsoft.VisualBasic.Right(destFolder, 1) = "\" Then
        Else
            destFolder = destFolder & "\"
        End If

        ' checkIfOptical reports through Form2.isOptical, which is read right after. Only the
        ' drive letter and colon are passed.
        Form1.checkIfOptical(Microsoft.VisualBasic.Left(Form1.FolderBrowserDialog1.SelectedPath, 2))

        If Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", vbInformation, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbInformation, Me.Text)
            End If
            GoTo 100

        End If

        ' Label3 shows the current-folder text only when the choice equals the active pane's
        ' location; otherwise Label2 shows the path. Button1 compares Label3 against these exact
        ' strings, so they must stay identical in both places.
        If Form2.Fenster.Text = "2" Then
            If destFolder = Form2.Location_b.Text Then

                If Form2.lang.Text = "1" Then
                    Label3.Text = "The files will be downloaded into the current folder."
                Else
                    Label3.Text = "Die Dateien werden in den aktuellen Ordner heruntergeladen."
                End If
                Label2.Text = ""
            Else
                If Form2.lang.Text = "1" Then
                    Label3.Text = "The files will be downloaded into:"
                Else
                    Label3.Text = "Die Dateien werden heruntergeladen nach:"
                End If
                Label2.Text = destFolder
            End If

        Else
            If destFolder = Form2.Location.Text Then
                If Form2.lang.Text = "1" Then
                    Label3.Text = "The files will be downloaded into the current folder."
                Else
                    Label3.Text = "Die Dateien werden in den aktuellen Ordner heruntergeladen."
                End If
                Label2.Text = ""
            Else
                If Form2.lang.Text = "1" Then
                    Label3.Text = "The files will be downloaded into:"
                Else
                    Label3.Text = "Die Dateien werden heruntergeladen nach:"
                End If
                Label2.Text = destFolder
            End If
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        ' The listing is reloaded only when a copy went into the active pane's folder and the
        ' destination was not changed afterwards, which the Label3 text reflects.
        If filesDownloaded = 1 Then
            If Label3.Text = "The files will be downloaded into the current folder." Or Label3.Text = "Die Dateien werden in den aktuellen Ordner heruntergeladen." Then
                Call Form1.EinlesenLokal()
            End If
        End If

        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        ' Checks the current destination's drive first. A read-only drive opens the folder picker
        ' instead of the file dialog, passing on the same left-click args so its button check
        ' passes.
        Form1.checkIfOptical(Microsoft.VisualBasic.Left(destFolder, 2))

        If Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbInformation, Me.Text)
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbInformation, Me.Text)
            End If
            LinkLabel3_LinkClicked(Me, e)
            Exit Sub
        End If

        ' Starting at 1 keeps Multiselect on for the first dialog.
        noMultiSelectCnt = 1

        Call downloadProcedure()
    End Sub

    ''' <summary>
    ''' Shows the download dialog, checks the source drive, and copies each selected file into
    ''' destFolder. It calls itself again after an unsupported drive, or for the next single file
    ''' once a device source is marked. Each round ends only when the dialog is cancelled, Cancel is
    ''' chosen in an overwrite prompt, or one-at-a-time picking is not in effect.
    ''' </summary>
    Public Sub downloadProcedure()
        On Error Resume Next

        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Multiselect = True
            OpenFileDialog1.Title = "Download Files"
            ' From the second one-at-a-time round on, only one file can be picked, and the title
            ' carries its running number, such as "File 2".
            If noMultiSelectCnt > 1 Then
                OpenFileDialog1.Multiselect = False
                OpenFileDialog1.Title = "Download Files (File " & noMultiSelectCnt.ToString & ")"
            End If
        Else
            OpenFileDialog1.Multiselect = True
            OpenFileDialog1.Title = "Datei herunterladen"
            If noMultiSelectCnt > 1 Then
                OpenFileDialog1.Multiselect = False
                OpenFileDialog1.Title = "Datei herunterladen (Datei " & noMultiSelectCnt.ToString & ")"
            End If
        End If

        OpenFileDialog1.FileName = ""
        If selectedOnce = 0 Then
            OpenFileDialog1.InitialDirectory = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
        Else
            OpenFileDialog1.InitialDirectory = ""
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            '******************************************
            '    Check if file is located on a USB Device
            '
            Dim drives() As IO.DriveInfo
            drives = IO.DriveInfo.GetDrives()
            For Each drive As IO.DriveInfo In drives
                If LCase(Microsoft.VisualBasic.Left(drive.Name, 2)) = LCase(Microsoft.VisualBasic.Left(OpenFileDialog1.FileNames(0).ToString, 2)) Then
                    If LCase(Form2.HomePath.Text & "appdata\") = LCase(Microsoft.VisualBasic.Left(OpenFileDialog1.FileNames(0).ToString, Len(Form2.HomePath.Text & "appdata\"))) Then
                        If noMultiSelect = 0 Then noMultiSelect = 1
                        Exit For
                    Else
                        ' An unsupported drive restarts the whole procedure with an unchanged
                        ' noMultiSelectCnt, then returns so this call copies nothing.
                        If drive.DriveType <> IO.DriveType.Removable Then
                            If Form2.lang.Text = "1" Then
                                MsgBox("The selected drive is not an supported USB device.", vbInformation, Me.Text)
                            Else
                                MsgBox("Das ausgewählte Laufwerk ist kein unterstütztes USB-Gerät.", vbInformation, Me.Text)
                            End If
                            downloadProcedure()
                            Exit Sub
                        End If
                    End If
                End If
            Next drive

            selectedOnce = 1

            Me.Cursor = Cursors.WaitCursor

            Dim cancelled As Integer = 0
            ' Counter for the overwrite prompts: starting at 5, the third Yes takes it past 7 and
            ' brings up the "overwrite all" question. The value -99 means every later existing
            ' file is overwritten without asking.
            Dim counter As Integer = 5
            Dim zeichen As Integer
            Dim zielFile As String
            Dim result

            ' When Multiselect is off, FileNames holds one entry, so this runs once.
            For stCnt = 0 To OpenFileDialog1.FileNames.Count - 1

                zielFile = ""

                ' Scans back to the last "\" or "/" (the separator under Mono) to get the bare file
                ' name. For example, "E:\DCIM\a.jpg" has 13 characters with its last "\" at 8, giving
                ' Right(..., 5) = "a.jpg".
                For zeichen = Len(OpenFileDialog1.FileNames(stCnt).ToString) To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(OpenFileDialog1.FileNames(stCnt).ToString, zeichen), 1) Like "[\/]" Then
                        zielFile = Microsoft.VisualBasic.Right(OpenFileDialog1.FileNames(stCnt).ToString, Len(OpenFileDialog1.FileNames(stCnt).ToString) - zeichen)

                        GoTo 150
                    End If
                Next zeichen

                ' The message and the application exit apply only when a path has no separator at
                ' all.
                If Form2.lang.Text = "1" Then
                    MsgBox("An error occurred.", vbCritical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", vbCritical, Me.Text)
                End If
                Application.Exit()

150:
                If IO.File.Exists(destFolder & zielFile) Then
                    If counter <> -99 Then
                        Me.Cursor = Cursors.Arrow
                        If Form2.lang.Text = "1" Then
                            ' vbOKCancel (1) plus vbAbortRetryIgnore (2) gives 3, the
                            ' Yes/No/Cancel button set. Cancel ends the loop, No skips this file,
                            ' and Yes falls through to the counter.
                            result = MsgBox("A file with the name """ & destFolder & zielFile & """ already exists. Do you want to overwrite it?", vbOKCancel + vbAbortRetryIgnore + vbQuestion, "File already exists")
                        Else
                            result = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & destFolder & zielFile & """. Soll sie überschrieben werden?", vbOKCancel + vbAbortRetryIgnore + vbQuestion, "Datei existiert bereits")
                        End If

                        Me.Cursor = Cursors.WaitCursor

                        If result = MsgBoxResult.Cancel Then
                            cancelled = 1
                            GoTo 300
                        ElseIf result = MsgBoxResult.No Then
                            GoTo 200
                        Else
                            counter += 1
                            ' After the question, counter is 0. No skips this file and needs eight
                            ' more Yes answers before the question returns; Cancel stops
                            ' everything; Yes sets -99.
                            If counter > 7 Then
                                counter = 0
                                If Form2.lang.Text = "1" Then
                                    result = MsgBox("Do you want to overwrite all other files?", vbOKCancel + vbAbortRetryIgnore + vbQuestion, "File already exists")
                                Else
                                    result = MsgBox("Sollen alle weiteren Dateien überschrieben werden?", vbOKCancel + vbAbortRetryIgnore + vbQuestion, "Datei existiert bereits")
                                End If

                                If result = MsgBoxResult.No Then GoTo 200

                                If result = MsgBoxResult.Cancel Then
                                    cancelled = 1
                                    GoTo 300
                                End If

                                counter = -99
                            End If
                        End If

                    End If

                    ' Clears read-only and other attributes so the overwriting copy is not
                    ' refused, also when counter is -99 and the prompt is skipped.
                    IO.File.SetAttributes(destFolder & zielFile, CType(0, IO.FileAttributes))
                End If

                ' Under On Error Resume Next, an earlier failure such as the attribute reset would
                ' otherwise leave Err.Number set and be reported as a failed copy.
                Err.Clear()
                ' The final True lets CopyFile replace an existing target.
                My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileNames(stCnt).ToString, destFolder & zielFile, True)
                If Err.Number > 0 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("This file could not downloaded.", vbCritical, Me.Text)
                    Else
                        MsgBox("Die Datei konnte nicht heruntergeladen werden.", vbCritical, Me.Text)
                    End If
                Else
                    ' Restarting Timer2 by turning it off and on again keeps the success label
                    ' visible for one full interval after the latest copy.
                    Label5.Visible = True
                    Timer2.Enabled = False
                    Timer2.Enabled = True
                End If

                ' The flag is compared against the location of whichever pane Fenster marks as
                ' active, after every attempted copy.
                If Form2.Fenster.Text = "1" Then
                    If destFolder = Form2.Location.Text Then filesDownloaded = 1
                Else
                    If destFolder = Form2.Location_b.Text Then filesDownloaded = 1
                End If

200:
            Next stCnt

            ' The multi-file warning appears once, moving the state from 1 to 2.
            If noMultiSelect = 1 Then
                noMultiSelect = 2

                If Form2.lang.Text = "1" Then
                    MsgBox("The USB device does possibly not support downloading several files at once. If you want to download more than one file select the files one by one.", vbInformation, Me.Text)
                Else
                    MsgBox("Das USB-Gerät unterstützt möglicherweise nicht das gleichzeitige Herunterladen mehrerer Dateien auf einmal. Wenn Sie mehrere Dateien herunterladen möchten, wählen Sie diese nach und nach aus.", vbInformation, Me.Text)
                End If
            End If

            ' With a device source marked and a single file picked, the dialog reopens for the
            ' next file with the number raised. This chain ends only when the user cancels the
            ' dialog.
            If OpenFileDialog1.FileNames.Count = 1 And noMultiSelect > 0 Then
                Me.Cursor = Cursors.Arrow
                noMultiSelectCnt = noMultiSelectCnt + 1
                downloadProcedure()
                Exit Sub
            End If

        End If

300:
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs once after initForm to move the focus to focusPanel, then stops itself.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        focusPanel.Focus()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        ' The help topic argument gets the "EN" suffix for English.
        If Form2.lang.Text = "1" Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 65EN", 1)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 65", 1)
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A left click on the hint label hides it for the rest of the run.
    ''' </summary>
    Private Sub Label4_MouseDown(sender As Object, e As MouseEventArgs) Handles Label4.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Label4.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the success label one interval after the latest copy restarted the timer.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Label5.Visible = False
    End Sub

    ''' <summary>
    ''' Stops Timer2 so it does not tick after the form closes.
    ''' </summary>
    Private Sub Form32_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    Private Sub Form32_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
