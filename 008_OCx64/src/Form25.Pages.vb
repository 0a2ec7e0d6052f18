' A settings dialog that shows one of ten option panels for the entry picked in a German or
' English page list, previews colour themes, reports the thumbnail cache size and turns plug-ins
' on or off by renaming their files. Most option handlers do their own work and then enable
' Button3, whose click calls Apply, so any edit marks the dialog as having pending changes.
' Handlers share a few form-level fields: a key-sequence counter, a one-shot cache-cleared flag,
' an item index handed to Timer2 and a touch-mode flag that picks message wording. Every procedure
' starts with On Error Resume Next, so a failing statement is skipped and the rest still runs.
Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Step1 As System.Windows.Forms.Panel
    Friend WithEvents Step3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Step2 As System.Windows.Forms.Panel
    Friend WithEvents Step4 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Step5 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Step6 As System.Windows.Forms.Panel
    Friend WithEvents Step7 As System.Windows.Forms.Panel
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Step8 As System.Windows.Forms.Panel
    Friend WithEvents Step9 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Step10 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

    ''' <summary>
    ''' One-shot flag: when it equals 1, calcCache reports that the cache was cleared instead of
    ''' saying it has no elements, then resets the flag to 0.
    ''' </summary>
    Private cacheEmptied
    ''' <summary>
    ''' Untyped counter for the hidden key sequence in ListBox1_KeyDown; it holds 0 to 6, the number
    ''' of sequence keys typed in order so far.
    ''' </summary>
    Dim dscnt
    ''' <summary>
    ''' Index of the CheckedListBox1 item whose change the user answered No to, stored just before
    ''' Timer2 is enabled.
    ''' </summary>
    Dim indexVal As Integer
    ''' <summary>
    ''' When 1, the simplified-selection hint is worded for tap-and-hold instead of right-click.
    ''' </summary>
    Dim makeTouchOptNow

    ''' <summary>
    ''' Matches the chosen theme by its German or English name and colours Panel2 as a preview. The
    ''' dark themes give PictureBox1 its own accent colour, and the others give it the same colour
    ''' as Panel2. A name that matches no branch leaves the colours unchanged but still enables
    ''' Button3.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        If ComboBox1.Text = "Blau" Or ComboBox1.Text = "Blue" Then
            Panel2.BackColor = Color.FromArgb(75, 83, 131)
            PictureBox1.BackColor = Panel2.BackColor
        End If
        If ComboBox1.Text = "Dunkelgrau" Or ComboBox1.Text = "Dark Grey" Then
            Panel2.BackColor = Color.FromArgb(39, 45, 51)
            PictureBox1.BackColor = Color.FromArgb(24, 110, 255)
        End If
        If ComboBox1.Text = "Dunkelgrau 2" Or ComboBox1.Text = "Dark Grey 2" Then
            Panel2.BackColor = Color.FromArgb(39, 45, 51)
            PictureBox1.BackColor = Panel2.BackColor
        End If
        If ComboBox1.Text = "Hellgrau" Or ComboBox1.Text = "Light Grey" Then
            Panel2.BackColor = Color.FromArgb(192, 192, 192)
            PictureBox1.BackColor = Panel2.BackColor
        End If
        If ComboBox1.Text = "Pastellfarben" Or ComboBox1.Text = "Pastel Colors" Then
            Panel2.BackColor = Color.FromArgb(224, 163, 161)
            PictureBox1.BackColor = Panel2.BackColor
        End If
        If ComboBox1.Text = "Sandstein" Or ComboBox1.Text = "Sandstone" Then
            Panel2.BackColor = Color.FromArgb(239, 222, 206)
            PictureBox1.BackColor = Panel2.BackColor
        End If
        If ComboBox1.Text = "Schwarz" Or ComboBox1.Text = "Black" Then
            Panel2.BackColor = Color.FromArgb(10, 15, 51)
            PictureBox1.BackColor = Color.FromArgb(45, 66, 206)
        End If
        If ComboBox1.Text = "Schwarz 2" Or ComboBox1.Text = "Black 2" Then
            Panel2.BackColor = Color.FromArgb(29, 18, 0)
            PictureBox1.BackColor = Color.FromArgb(230, 138, 0)
        End If
        If ComboBox1.Text = "Schwarz 3" Or ComboBox1.Text = "Black 3" Then
            Panel2.BackColor = Color.FromArgb(0, 29, 6)
            PictureBox1.BackColor = Color.FromArgb(10, 198, 42)
        End If
        If ComboBox1.Text = "Weiß" Or ComboBox1.Text = "White" Then
            Panel2.BackColor = Color.FromArgb(242, 245, 249)
            PictureBox1.BackColor = Panel2.BackColor
        End If
        Button3.Enabled = True
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        ' Any error raised inside Apply is swallowed by the On Error line above, so the click
        ' gives no error feedback.
        Apply()
    End Sub

    Private Sub ListBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListBox1.KeyDown
        On Error Resume Next

        ' Each matching key moves dscnt on by one and returns, so P, R, I, V, 0, 0, 0 must be
        ' typed in order. After P, R, I, V, 0, 0 the counter is 6, and only a third 0 falls
        ' through to the code below.
        If e.KeyCode = Keys.P And dscnt = 0 Then dscnt = 1 : Exit Sub
        If e.KeyCode = Keys.R And dscnt = 1 Then dscnt = 2 : Exit Sub
        If e.KeyCode = Keys.I And dscnt = 2 Then dscnt = 3 : Exit Sub
        If e.KeyCode = Keys.V And dscnt = 3 Then dscnt = 4 : Exit Sub
        If e.KeyCode = Keys.D0 And dscnt = 4 Then dscnt = 5 : Exit Sub
        If e.KeyCode = Keys.D0 And dscnt = 5 Then dscnt = 6 : Exit Sub
        ' Any key that does not continue the sequence resets dscnt to 0 and exits, so a wrong key
        ' midway means starting again from P. The completing 0 also resets it, so the next attempt
        ' starts fresh.
        If e.KeyCode = Keys.D0 And dscnt = 6 Then
            dscnt = 0
        Else : dscnt = 0 : Exit Sub
        End If

        Dim pastr As String

        ' If an is_ws file sits beside the executable, the string comes from the registry settings
        ' under Boot/WS_PA, with an empty default. Otherwise it is the first line of OCx64-x86.pa
        ' in the same folder.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
            pastr = GetSetting("Operation Center x64 Platform", "Boot", "WS_PA", "")
        Else
            FileOpen(1, My.Application.Info.DirectoryPath & "\OCx64-x86.pa", OpenMode.Input)
            pastr = LineInput(1)
            FileClose(1)
        End If

        ' If the file read fails, the error is skipped and pastr is still Nothing when it is
        ' passed on.
        decpats(pastr)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next

        ' All ten panels are hidden first, so at most one page shows; an unmatched entry leaves
        ' none visible.
        Step1.Visible = False
        Step2.Visible = False
        Step3.Visible = False
        Step4.Visible = False
        Step5.Visible = False
        Step6.Visible = False
        Step7.Visible = False
        Step8.Visible = False
        Step9.Visible = False
        Step10.Visible = False

        ' These are the German entry names. The English block below maps to the same panels, and
        ' "Look & Feel" and "Plug-Ins" are identical in both languages.
        If ListBox1.Text = "Allgemein" Then Step1.Visible = True
        If ListBox1.Text = "Aktualisierungen" Then Step2.Visible = True
        If ListBox1.Text = "Anwendungen" Then Step9.Visible = True
        If ListBox1.Text = "Grundeinstellungen" Then Step8.Visible = True
        ' Label7 is cleared and the form repainted before calcCache scans the folder, so the old
        ' figure is not shown during the scan.
        If ListBox1.Text = "Fotoverwaltung" Then Label7.Text = "" : Step7.Visible = True : Refresh() : calcCache()
        If ListBox1.Text = "Internet-Zugriff" Then Label8.Text = "" : Step4.Visible = True
        If ListBox1.Text = "Look & Feel" Then Step3.Visible = True
        If ListBox1.Text = "Programmstart" Then Step10.Visible = True
        If ListBox1.Text = "Plug-Ins" Then Step5.Visible = True
        If ListBox1.Text = "Sprache" Then Step6.Visible = True

        If ListBox1.Text = "General" Then Step1.Visible = True
        If ListBox1.Text = "Default Settings" Then Step8.Visible = True
        If ListBox1.Text = "Updates" Then Step2.Visible = True
        If ListBox1.Text = "Applications" Then Step9.Visible = True
        If ListBox1.Text = "Show Photos" Then Label7.Text = "" : Step7.Visible = True : Refresh() : calcCache()
        If ListBox1.Text = "Internet Access" Then Label8.Text = "" : Step4.Visible = True
        If ListBox1.Text = "Look & Feel" Then Step3.Visible = True
        If ListBox1.Text = "Program Start" Then Step10.Visible = True
        If ListBox1.Text = "Plug-Ins" Then Step5.Visible = True
        If ListBox1.Text = "Language" Then Step6.Visible = True
    End Sub

    ''' <summary>
    ''' Counts each *.info file in the Thumbnails folder and adds its size plus that of the file
    ''' with the same name minus the 5-character ".info" suffix. For example, "a.jpg.info" adds its
    ''' own length and that of "a.jpg". If the partner file is missing, that FileLen error is
    ''' skipped, so only the .info size is added but the pair is still counted.
    ''' </summary>
    Sub calcCache()
        On Error Resume Next
        Dim bytes As Long = 0
        Dim datei As String, datei2 As String
        Dim cachecnt As Integer = 0

        datei2 = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Thumbnails\"

        datei = Dir(datei2 & "*.info")

        Do Until datei = ""

            bytes = bytes + FileLen(datei2 & datei)

            bytes = bytes + FileLen(datei2 & Strings.Left(datei, Len(datei) - 5))

            cachecnt = cachecnt + 1

            ' Dir() with no argument returns the next match for the pattern given above, and an
            ' empty string ends the loop.
            datei = Dir()

        Loop

        Dim msgstr As String

        ' Bytes are divided by 1024^2 and shown with one decimal. For example, 1,572,864 bytes
        ' over 3 pairs gives "1.5 MB in 3 elements" when Form2.lang.Text is "1" (English),
        ' otherwise "... 3 Elementen".
        msgstr = Format(bytes / 1024 ^ 2, "0.0") & " MB in "
        msgstr = msgstr & cachecnt.ToString

        ' Exactly one pair takes the singular word.
        If cachecnt = 1 Then
            If Form2.lang.Text = "1" Then msgstr = msgstr & " element" Else msgstr = msgstr & " Element"
        Else
            If Form2.lang.Text = "1" Then msgstr = msgstr & " elements" Else msgstr = msgstr & " Elementen"
        End If

        ' An empty cache replaces the whole text. Right after a clear (cacheEmptied = 1) it is
        ' replaced again with the cleared message, and the flag is reset whether or not the cache
        ' turned out empty.
        If cachecnt = 0 Then
            If Form2.lang.Text = "1" Then msgstr = "The cache contains no elements" Else msgstr = "Der Cache enthält keine Elemente"
        End If

        If cacheEmptied = 1 Then
            If cachecnt = 0 Then
                If Form2.lang.Text = "1" Then msgstr = "The cache has been cleared" Else msgstr = "Der Cache wurde geleert"
            End If

            cacheEmptied = 0
        End If

        ' Button8 is enabled only while the cache holds at least one pair.
        If cachecnt = 0 Then
            Button8.Enabled = False
        Else
            Button8.Enabled = True
        End If

        Label7.Text = msgstr
    End Sub

    ''' <summary>
    ''' CheckBox3 gates its three dependent boxes, enabling or disabling them together; their
    ''' checked states are left as they are.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True

        If CheckBox3.Checked = True Then
            CheckBox13.Enabled = True
            CheckBox4.Enabled = True
            CheckBox2.Enabled = True
        Else
            CheckBox13.Enabled = False
            CheckBox4.Enabled = False
            CheckBox2.Enabled = False
        End If

        Button3.Enabled = True
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox1_CheckedChanged_1(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the state changes, so e.CurrentValue is the old state. The item is
    ''' identified by its selected text, in either language.
    ''' </summary>
    Private Sub CheckedListBox1_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        On Error Resume Next
        Button3.Enabled = True

        If CheckedListBox1.SelectedItem.ToString = Nothing Then Exit Sub

        If CheckedListBox1.SelectedItem.ToString = "Vereinfachte Auswahl von Objekten aktivieren" Or CheckedListBox1.SelectedItem.ToString = "Enable simplified selection of objects" Then
            ' An old value of Unchecked means simplified selection is being switched on. A hint
            ' then shows where the option lives, worded for touch when makeTouchOptNow is 1, and
            ' in English when Form2.lang.Text is "1".
            If e.CurrentValue = CheckState.Unchecked Then
                Dim checkMsg As String = ""
                If Form2.lang.Text = "1" Then
                    If makeTouchOptNow = 1 Then
                        checkMsg = "The settings has been optimised for touch operation." & vbCrLf & vbCrLf & "Tap in a file window and hold for a second to open its context menu." & vbCrLf & vbCrLf & "There you will find the option ""Simplified Selection"", with which you can optionally select files and folders by checking a box."
                    Else
                        checkMsg = "Right-click in a file window to open its context menu." & vbCrLf & vbCrLf & "There you will find the option ""Simplified Selection"", with which you can optionally select files and folders by checking a box."
                    End If

                    MsgBox(checkMsg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Else
                    If makeTouchOptNow = 1 Then
                        checkMsg = "Die Einstellungen wurden für Touch-Bedienung optimiert." & vbCrLf & vbCrLf & "Tippen Sie in ein Dateifenster und halten Sie dies für eine Sekunde, um dessen Kontextmenü zu öffnen." & vbCrLf & vbCrLf & "Darin finden Sie die Option ""Vereinfachte Auswahl"", mit der Sie optional Dateien und Ordner durch das Setzen von Häkchen auswählen können."
                    Else
                        checkMsg = "Klicken Sie mit der rechten Maustaste in ein Dateifenster, um dessen Kontextmenü zu öffnen." & vbCrLf & vbCrLf & "Darin finden Sie die Option ""Vereinfachte Auswahl"", mit der Sie optional Dateien und Ordner durch das Setzen von Häkchen auswählen können."
                    End If

                    MsgBox(checkMsg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If
        End If

        If CheckedListBox1.SelectedItem.ToString = "Dateien > 10 MB nicht als Vorschau anzeigen" Or CheckedListBox1.SelectedItem.ToString = "Do not show files > 10 MB as preview" Then
            ' An old value of Checked means the 10 MB preview limit is being switched off, so the
            ' user is asked to confirm. A No answer stores the item index and enables Timer2; the
            ' check change itself is not cancelled here.
            If e.CurrentValue = CheckState.Checked Then
                Dim msg
                If Form2.lang.Text = "1" Then
                    msg = MsgBox("Are you sure that you want to disable the preview size limit? Loading the preview can lead to long waiting times for particularly large files.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Preview")
                Else
                    msg = MsgBox("Möchten Sie die Größenbeschränkung für die Vorschau wirklich aufheben? Das Laden der Vorschau kann bei besonders großen Dateien zu langen Wartezeiten führen.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Vorschau")
                End If
                If msg = vbNo Then indexVal = e.Index : Timer2.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts OCHelp.exe from the program folder with argument 40, plus "EN" for English; the path
    ''' is quoted so that spaces in it work. The wait cursor is shown only while Shell launches the
    ''' process.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 40EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 40", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next
        ' Form1.getPackage runs first, then Form10 is initialised before it is shown modally.
        Form1.getPackage()
        Form10.initForm()
        Form10.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows a description for each connection choice in the entry's own language; an entry that
    ''' matches nothing leaves Label4 unchanged.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        On Error Resume Next

        If ComboBox2.Text = "Normale Internet-Verbindungen" Then Label4.Text = "Wählen Sie diese Einstellung, wenn Sie eine normale Internet-Verbindung nutzen, beispielsweise über ein Netzwerkkabel, WLAN oder LTE."
        If ComboBox2.Text = "Langsamere oder mobile Internet-Verbindungen" Then Label4.Text = "Wählen Sie diese Einstellung, wenn Sie eine langsamere Internet-Verbindung nutzen, beispielsweise über ein Modem oder eine mobile Verbindung ohne LTE."
        If ComboBox2.Text = "Sehr langsame Internet-Verbindungen" Then Label4.Text = "Wählen Sie diese Einstellung, wenn Sie eine sehr langsamere Internet-Verbindung nutzen, beispielsweise über eine gedrosselte mobile Verbindung."
        If ComboBox2.Text = "Internet-Funktionen deaktivieren" Then Label4.Text = "Wählen Sie diese Einstellung, wenn Sie keine Internet-Funktionen nutzen möchten."

        If ComboBox2.Text = "Normal Internet connections" Then Label4.Text = "Select this setting when you use a normal Internet connection, for example via network cable, WiFi or LTE."
        If ComboBox2.Text = "Slow or mobile Internet connections" Then Label4.Text = "Select this setting when you use a slow Internet connection, for example via modem or a mobile connection without LTE."
        If ComboBox2.Text = "Very slow Internet connections" Then Label4.Text = "Select this setting when you use a very slow Internet connection, for example a restricted mobile connection."
        If ComboBox2.Text = "Disable Internet features" Then Label4.Text = "Select this setting if you do not want to use Internet features."

        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Deactivates the plug-in selected in ListBox2 by appending "_dea" to every *.ocpl file whose
    ''' second line equals its text, so "x.ocpl" becomes "x.ocpl_dea". The files keep the name so
    ''' they can be found again.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        Dim pluginstr As String, datei2 As String
        Dim firstLine As String

        datei2 = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"

        pluginstr = Dir(datei2 & "*.ocpl")

        Do Until pluginstr = ""

            FileOpen(1, datei2 & pluginstr, OpenMode.Input)

            ' The first LineInput discards line one, so only the second line is compared with the
            ' selection.
            firstLine = LineInput(1)
            firstLine = LineInput(1)
            FileClose(1)

            If ListBox2.Text = firstLine Then
                Rename(datei2 & pluginstr, datei2 & pluginstr & "_dea")
                reloadPlugins = 1
            End If

            pluginstr = Dir()

        Loop

        ' reloadPlugins is set to 1 even if no file matched, and the two buttons swap so only
        ' reactivation is offered.
        reloadPlugins = 1
        Button5.Enabled = True
        Button6.Enabled = False
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reverses Button6 by scanning *.ocpl_dea files with a matching second line and dropping the
    ''' last four characters. For example, "x.ocpl_dea" (10 characters) is cut to Left 6, giving
    ''' "x.ocpl".
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        Dim pluginstr As String, datei2 As String
        Dim firstLine As String

        datei2 = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"

        pluginstr = Dir(datei2 & "*.ocpl_dea")

        Do Until pluginstr = ""

            FileOpen(1, datei2 & pluginstr, OpenMode.Input)

            firstLine = LineInput(1)
            firstLine = LineInput(1)
            FileClose(1)

            If ListBox2.Text = firstLine Then
                Rename(datei2 & pluginstr, datei2 & Strings.Left(pluginstr, Len(pluginstr) - 4))
                reloadPlugins = 1
            End If

            pluginstr = Dir()

        Loop

        ' As in Button6_Click, the reload flag is set whether or not a match was found, and the
        ' buttons swap back.
        reloadPlugins = 1
        Button5.Enabled = False
        Button6.Enabled = True
        Cursor = Cursors.Arrow
    End Sub

End Class
