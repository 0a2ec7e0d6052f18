''' <summary>
''' A dialog in which the user picks a source volume and a destination folder, checks that the pair
''' is usable, and then hands the copy over to Form21. Callers must run initForm before showing it.
''' initForm sets the interface language, fills the drive list through EinlesenLaufwerke, preselects
''' the drive of the active pane, restores the last destination and starts both timers. Timer1 keeps
''' re-reading the drives while the dialog is open. The driveSelected flag links the list's
''' selection events to the checks in Button1_Click. On success, the root entries of the volume and
''' the destination path are written into Form2 controls before Form21 opens.
''' </summary>
Public Class Form20
    ''' <summary>
    ''' Holds 0 until the ListBox selection changes, then 1. EinlesenLaufwerke resets it to 0
    ''' whenever it rebuilds the list, so Button1_Click refuses to start until a drive is chosen
    ''' again. It has no declared type, so it is an Object.
    ''' </summary>
    Dim driveSelected
    ''' <summary>
    ''' Signature of the drive list as last shown: every entry joined with no separator.
    ''' EinlesenLaufwerke compares against it to decide whether a rebuild is needed.
    ''' </summary>
    Dim lastDrives As String

    Public Sub initForm()
        On Error Resume Next

        ' Lang "1" switches the labels to English. The other branch sets only TextBox2, so every
        ' other control keeps the text it already has.
        If Form2.lang.Text = "1" Then
            Me.Text = "Copy Volume"
            Button2.Text = "Cancel"
            Label1.Text = "Select the volume you want to copy:"
            Label2.Text = "Copy to:"
            LinkLabel1.Text = "select"
            ' Recomputed after the text change so the link's right edge stays flush with
            ' TextBox1's right edge.
            LinkLabel1.Left = TextBox1.Left + TextBox1.Width - LinkLabel1.Width
            TextBox2.Text = "If you are using this function for the first time, you should read the notes found in the help article for this function." & vbCrLf & vbCrLf &
            "Press F1 to display the help now."
        Else
            TextBox2.Text = "Wenn Sie diese Funktion zum ersten Mal verwenden, sollten Sie die Hinweise lesen, die Sie in der Hilfe zu dieser Funktion finden." & vbCrLf & vbCrLf &
            "Drücken Sie jetzt F1, um die Hilfe anzuzeigen."
        End If


        ' Emptying the signature guarantees that the next call rebuilds the list, even if the
        ' drives have not changed since the dialog was last used.
        lastDrives = ""
        Call EinlesenLaufwerke()

        driveSelected = 0
        ' Selects the first entry whose drive letter and colon match the active pane's location,
        ' ignoring case. Fenster "2" means Location_b is used. Setting SelectedIndex raises
        ' SelectedIndexChanged, which sets driveSelected to 1. If nothing matches, it stays 0.
        For i = 0 To ListBox1.Items.Count - 1
            If Form2.Fenster.Text = "2" Then
                If LCase(Strings.Left(Form2.Location_b.Text, 2)) = LCase(Strings.Left(ListBox1.Items(i).ToString, 2)) Then
                    ListBox1.SelectedIndex = i
                    Exit For
                End If
            Else
                If LCase(Strings.Left(Form2.Location.Text, 2)) = LCase(Strings.Left(ListBox1.Items(i).ToString, 2)) Then
                    ListBox1.SelectedIndex = i
                    Exit For
                End If
            End If
        Next

        Dim pfad As String

        ' The saved destination wins. Only when none is saved does the active pane's location
        ' serve as the default. Either way, the path is shown only if the folder still exists;
        ' otherwise the box is left empty.
        pfad = GetSetting("Operation Center x64 Platform", "Settings", "Copy_Drive_Pfad", "")
        If pfad = "" Then
            If Form2.Fenster.Text = "2" Then
                pfad = Form2.Location_b.Text
            Else
                pfad = Form2.Location.Text
            End If
        End If
        If My.Computer.FileSystem.DirectoryExists(pfad) = True Then
            TextBox1.Text = pfad
        Else
            TextBox1.Text = ""
        End If

        ' The setting comes back as a string and is compared with 9 by late-bound conversion. For
        ' example, "10" gives 9 pt and "8" gives 8 pt, so only these two sizes are ever applied.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8") >= 9 Then
            TextBox2.Font = New Font(TextBox2.Font.Name, 9)
            ListBox1.Font = New Font(ListBox1.Font.Name, 9)
        Else
            TextBox2.Font = New Font(TextBox2.Font.Name, 8)
            ListBox1.Font = New Font(ListBox1.Font.Name, 8)
        End If

        ' When Form64.isOn is "1", the form and the notes box take Form64's background color, and
        ' all link states get the same light color.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            TextBox2.BackColor = Form64.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' Timer1 polls the drive list repeatedly. Timer2 fires once to move the focus to the list.
        Timer1.Enabled = True
        Timer2.Enabled = True

    End Sub

    Sub EinlesenLaufwerke()
        On Error Resume Next

        'Laufwerksliste auslesen (neu)
        Dim tmp As String
        Dim ldString As String = ""
        Dim Drive As String
        ldString = ""
        ' The first pass only builds the signature, without touching the list. Each drive adds
        ' "X:", plus " [label]" when its label is not empty. For example, C: labelled System and
        ' an unlabelled D: give "C: [System]D:".
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            Drive = Strings.Left(My.Computer.FileSystem.Drives(i).ToString(), 2)
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
            Else
                Drive &= " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
            End If

            tmp = Drive
            ldString &= tmp
        Next
        ' The list is rebuilt only when the signature differs. Rebuilding drops the current
        ' selection, so driveSelected goes back to 0 and the user has to choose again.
        If lastDrives <> ldString Then
            lastDrives = ""
            ListBox1.Items.Clear()
            driveSelected = 0
            For i = 0 To My.Computer.FileSystem.Drives.Count - 1
                Drive = Strings.Left(My.Computer.FileSystem.Drives(i).ToString(), 2)
                If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
                Else
                    Drive &= " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
                End If

                tmp = Drive

                lastDrives &= tmp
                ListBox1.Items.Add(tmp)
            Next
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' The poll timer is stopped before closing so that no tick runs on a closing form.
        Timer1.Enabled = False
        Me.Close()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        ' The checks run in a fixed order: a drive is chosen, the destination is not a UNC path,
        ' the two drives differ, and the destination is not empty. The first one that fails shows
        ' its message and ends the click.
        If driveSelected = 0 Then

            If Form2.lang.Text = "1" Then
                MsgBox("Please select a drive first.", vbInformation, Me.Text)
            Else
                MsgBox("Sie müssen ein Laufwerk auswählen.", vbInformation, Me.Text)
            End If
            Exit Sub

        ElseIf Strings.Left(TextBox1.Text, 2) = "\\" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Assign a drive letter to a network drive via ""Drive – Connect to Network Drive..."" and use it to address it.", vbInformation, Me.Text)
            Else
                MsgBox("Weisen Sie einem Netzlaufwerk mit der Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu und sprechen Sie es darüber an.", vbInformation, Me.Text)
            End If
            Exit Sub

        ElseIf LCase(Strings.Left(ListBox1.Text, 2)) = LCase(Strings.Left(TextBox1.Text, 2)) Then
            If Form2.lang.Text = "1" Then
                MsgBox("Source and destination drive must not be identical. Select an other destination folder.", vbInformation, Me.Text)
            Else
                MsgBox("Quell- und Ziellaufwerk dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", vbInformation, Me.Text)
            End If
            Exit Sub

        ElseIf TextBox1.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select a destination path first.", vbInformation, Me.Text)
            Else
                MsgBox("Sie müssen einen Zielordner auswählen.", vbInformation, Me.Text)
            End If
            Exit Sub
        End If

        If My.Computer.FileSystem.DirectoryExists(TextBox1.Text) = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The destination folder does not exist.", vbInformation, Me.Text)
            Else
                MsgBox("Der Zielordner existiert nicht.", vbInformation, Me.Text)
            End If
            Exit Sub
        End If

        Dim dirInfo As System.IO.DriveInfo
        Dim dirInfoZiel As System.IO.DriveInfo
        dirInfo = My.Computer.FileSystem.GetDriveInfo(Strings.Left(ListBox1.Text, 2))
        dirInfoZiel = My.Computer.FileSystem.GetDriveInfo(Strings.Left(TextBox1.Text, 2))

        ' And does not short-circuit, so IsReady is read on both drives before the result is
        ' combined.
        If Not (dirInfo.IsReady And dirInfoZiel.IsReady) Then
            If Form2.lang.Text = "1" Then
                MsgBox("The selected drive is not ready.", vbCritical, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk ist nicht bereit.", vbCritical, Me.Text)
            End If
            Exit Sub
        End If

        Dim totalSize As Long = 0, freeSpace As Long = 0
        ' The space needed is the source's used bytes. For example, a 500 GB volume with 120 GB
        ' free needs 380 GB. If the destination has 300 GB free, the limit is exceeded. With
        ' Prevent_Space_Block set to 1, this is only a warning and the copy goes on; with any
        ' other value, the click stops.
        totalSize = dirInfo.TotalSize - dirInfo.TotalFreeSpace
        freeSpace = dirInfoZiel.TotalFreeSpace
        If totalSize > freeSpace Then
            If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Prevent_Space_Block", "0")) = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The destination drive does not have enough space", vbExclamation, Me.Text)
                Else
                    MsgBox("Das Ziellaufwerk verfügt nicht über ausreichend Speicherplatz.", vbExclamation, Me.Text)
                End If
            Else
                If Form2.lang.Text = "1" Then
                    MsgBox("The destination drive does not have enough space", vbCritical, Me.Text)
                Else
                    MsgBox("Das Ziellaufwerk verfügt nicht über ausreichend Speicherplatz.", vbCritical, Me.Text)
                End If
                Exit Sub
            End If
        End If


        Form2.DateiOps.Items.Clear()
        Dim ops As String
        ' Lists the source root, including hidden, read-only, system and directory entries. Each
        ' entry is added to Form2.DateiOps as a full path, such as "D:\Folder".
        ops = Dir(Strings.Left(ListBox1.Text, 2) & "\*.*", FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System Or FileAttribute.Directory)
        Do While ops <> ""
            Form2.DateiOps.Items.Add(Strings.Left(ListBox1.Text, 2) & "\" & ops)
            ops = Dir()
        Loop

        Form2.DateiOpsZielpfad.Text = TextBox1.Text
        ' A trailing backslash is appended so that "*.*" can be added below, and so that the saved
        ' setting always ends in one. For example, "E:\Backup" becomes "E:\Backup\".
        If Strings.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then
        Else
            Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
        End If
        SaveSetting("Operation Center x64 Platform", "Settings", "Copy_Drive_Pfad", Form2.DateiOpsZielpfad.Text)

        Dim Wert As String
        Dim Zaehler As Integer

        ' The loop stops at the first entry other than "." or "..". Zaehler can therefore only be
        ' 0 or 1, and 1 means the folder is not empty, which triggers the overwrite question.
        Wert = Dir(Form2.DateiOpsZielpfad.Text & "*.*", FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System Or FileAttribute.Directory)
        Zaehler = 0
        Do While Wert <> ""
            If Wert = "." Or Wert = ".." Then
            Else
                Zaehler = Zaehler + 1
            End If
            If Zaehler > 0 Then Exit Do
            Wert = Dir()
        Loop

        If Zaehler = 1 Then
            Dim question As String = "Der Zielordner ist nicht leer. Bereits vorhandene Dateien werden überschrieben. Möchten Sie trotzdem fortfahren?"
            If Form2.lang.Text = "1" Then
                question = "The selected destination folder is not empty. Existing files will be replaced. Do you want to continue?"
            End If
            Dim result As MsgBoxResult
            result = MsgBox(question, vbQuestion + vbYesNo, Me.Text)
            If result = vbNo Then
                Exit Sub
            End If
        End If


        ' Polling stops before the hand-off so the list no longer changes. Form21 is initialised
        ' before it is shown modally, and this dialog closes only after Form21 returns.
        Timer1.Enabled = False
        Me.Hide()

        Form1.Activate()

        Form21.initForm()
        Form21.ShowDialog()


        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left click opens the folder browser.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        If Form2.lang.Text = "1" Then
            Form1.FolderBrowserDialog1.Description = "Select a destination folder:"
        Else
            Form1.FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
        End If

        ' The browser starts at the current destination if it exists, otherwise at the desktop.
        If My.Computer.FileSystem.DirectoryExists(TextBox1.Text) = True Then
            Form1.FolderBrowserDialog1.SelectedPath = TextBox1.Text
        Else
            Form1.FolderBrowserDialog1.SelectedPath = FileIO.SpecialDirectories.Desktop
        End If

        Dim ordner As String

        ' The browser reopens until the chosen folder is not on an optical drive or the user
        ' cancels. checkIfOptical reports its result through Form2.isOptical. Cancelling leaves
        ' TextBox1 unchanged.
        Do

ops1:       If Form1.FolderBrowserDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ordner = Form1.FolderBrowserDialog1.SelectedPath
            If Strings.Right(ordner, 1) = "\" Then
            Else
                ordner = ordner & "\"
            End If

            Form1.checkIfOptical(Strings.Left(ordner, 2))
            If Form2.isOptical.Text = "1" Then

                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", vbInformation, Me.Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbInformation, Me.Text)
                End If

            Else : Exit Do
            End If

        Loop Until Form2.isOptical.Text <> "1"

        TextBox1.Text = ordner

    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' Selecting all the text on focus lets a typed path replace the old one in a single step.
        TextBox1.SelectAll()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            ' Starts the help program from the application folder with the topic argument "30".
            ' The suffix "EN" asks for the English text.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 30EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 30", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub


    Private Sub Form20_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Call EinlesenLaufwerke()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' A one-shot timer: it disables itself first, then focuses the list once the form is
        ' visible.
        Timer2.Enabled = False
        ListBox1.Focus()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next
        ' Any change of selection counts as a choice. Nothing here sets the flag back to 0; only a
        ' rebuild of the list does.
        driveSelected = 1
    End Sub

    Private Sub Form20_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
