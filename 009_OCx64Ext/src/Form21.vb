' Collects the screen-capture options (target folder, image format, and whether only an area is
' captured), saves them with SaveSetting under "Operation Center x64 Platform\Settings", then
' hides this form and shows Form22. Ticking the area option starts Timer1, which copies the
' primary screen into Form19's background and opens Form20 modally over it. The screen resolution
' is stored at each capture and compared on Next, so a changed resolution can send the user
' through the selection again via Timer3. Flag fields keep handlers from reacting to events that
' Load itself raises.
Imports System.Runtime.InteropServices


Public Class Form21
    ''' <summary>
    ''' Set to 1 by Cancel before Close, so FormClosing does not end the application.
    ''' </summary>
    Dim quitNow

    ''' <summary>
    ''' Stays 1 until Load has restored the checkbox, so restoring a saved "area" setting does not
    ''' start a capture.
    ''' </summary>
    Dim AusschnittNow = 1
    ''' <summary>
    ''' Starts at 1 so that the first format-change event is swallowed instead of opening the JPEG
    ''' dialog. Load raises that event when it restores the saved format.
    ''' </summary>
    Dim JPEGqualNow = 1

    Private Sub Form21_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono, Application.Exit raises this event again; the second pass ends here, as does
        ' Cancel, which returns to Form17.
        If quitNow = 1 Then Exit Sub
        ' Closing this form by any other route ends the whole application.
        quitNow = 1
        Application.Exit()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

            'Ziel auswählen
            If Form1.lang.Text = "1" Then
                FolderBrowserDialog1.Description = "Select a destination folder:"
            Else
                FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
            End If
            Dim selPath As String
10:
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                'Pfad gültig?
                selPath = FolderBrowserDialog1.SelectedPath
                ' A trailing backslash is added so that TextBox1 always holds a folder ending in
                ' "\".
                If Strings.Right(selPath, 1) = "\" Then
                Else
                    selPath &= "\"
                End If

                'Beschreibbar?
                Form1.checkIfOptical(Strings.Left(selPath, 2))
                ' checkIfOptical receives only the drive part, e.g. "D:" from "D:\Images\", and
                ' reports its result through Form1.isOptical.
                If Form1.isOptical.Text = "1" Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("The selected drive is read-only.", MsgBoxStyle.Information, Me.Text)
                    Else
                        MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, Me.Text)
                    End If
                    ' Reopens the folder dialog until a writable drive is picked or the dialog is
                    ' cancelled. Cancelling exits and leaves TextBox1 unchanged.
                    GoTo 10
                End If
            Else
                Exit Sub
            End If
            TextBox1.Text = selPath
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Hide()

        Form17.Show()

        quitNow = 1
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' When no resolution is stored, GetSetting returns the current one as its default, so the
        ' comparison succeeds and no question is asked.
        If CheckBox1.Checked Then

            'Abfrage, ob die Auflösung gleich geblieben ist

            If (GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Cur_res", My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString)) = (My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString) Then
            Else

                ' Example: stored "1920x1080", screen now "2560x1440". The new value is stored
                ' first, so the question appears only once per change.
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Cur_res", My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString)

                'Auflösung seit letztem Mal geändert -> Im Zweifel Ausschnitt neu festlegen lassen
                Dim res
                If Form1.lang.Text = "1" Then

                    res = MsgBox("The option ""Capture a specific area"" is activated. The screen resolution has been changed since the last use, so that the selected area may no longer be correct. Would you like to redefine the selection?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                Else
                    res = MsgBox("Die Option ""Einen bestimmten Ausschnitt aufnehmen"" ist aktiviert. Seit der letzten Verwendung wurde die Bildschirmauflösung geändert, so dass der Ausschnitt möglicherweise nicht mehr gültig ist. Möchten Sie den Ausschnitt neu festlegen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                End If
                ' On Yes, nothing is saved yet. The box is unticked here and ticked again by
                ' Timer3, which makes CheckedChanged start Timer1 and the selection.
                If res = MsgBoxResult.Yes Then
                    CheckBox1.Checked = False
                    Me.Enabled = False
                    ' Switching the timer off and on restarts its interval. The form stays
                    ' disabled until Timer3 fires.
                    Timer3.Enabled = False
                    Timer3.Enabled = True
                    Exit Sub
                End If


            End If
        Else

            'sonst AUflösung löschen
            DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Cur_res")

        End If

        'Speichern
        SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Dir", TextBox1.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Format", ComboBox1.Text)
        If CheckBox1.Checked Then
            ' Only the ticked state is stored. Unticking deletes the key, which Load then reads
            ' back as its default of 0.
            SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Ausschnitt", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Ausschnitt")
        End If

        'Weiter
        Me.Hide()

        Form22.Show()

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        ' Unticking always stops a pending Timer1, so a capture runs only while the box is ticked.
        If AusschnittNow = 1 Then Exit Sub
        Timer1.Enabled = False
        If CheckBox1.Checked = True Then
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        If JPEGqualNow = 1 Then
            JPEGqualNow = 0
            Exit Sub
        End If
        ' The match is on the exact item text added in Load. Only JPEG opens Form23, after
        ' initForm has prepared it.
        If ComboBox1.Text = "JPEG (*.jpg,*.jpe,*.jpeg)" Then
            Form23.initForm()
            Form23.ShowDialog()
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Starts ochelp.exe from the application folder with the argument 18. The path is quoted
        ' so that folders containing spaces work.
        Shell("""" & My.Application.Info.DirectoryPath & "\ochelp.exe"" 18", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Fires once per tick of the box, because the timer stops itself.
        Timer1.Enabled = False

        'Auflösung einstellen
        SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Cur_res", My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString)

        'Screenshot aufnehmen
        Dim sc As New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)

        Using gr As Graphics = Graphics.FromImage(sc)
            ' Copies the top-left region of the screen, as large as the primary screen's bounds,
            ' into the bitmap.
            gr.CopyFromScreen(0, 0, 0, 0, sc.Size)
        End Using

        ' Form19 shows the frozen screen image, and Form20 is layered above it for the area
        ' selection.
        Form19.BackgroundImage = sc

        'Form20 initialisieren
        Form20.Init()

        If Form1.lang.Text = "1" Then
            Form20.Label1.Text = " Make a selection or click into the image to use the full capture. "
        Else
            Form20.Label1.Text = " Wählen Sie einen Bildausschnitt oder klicken Sie in das Bild, um keinen Ausschnitt zu verwenden. "
        End If

        ' The resize handler is called directly, so Form20's layout is computed before it is
        ' shown.
        Form20.Form20_Resize(Me, e)

        Form19.Show()

        ' Form20 is opened fully transparent with its Timer2 running, and ShowDialog blocks this
        ' tick until Form20 closes.
        Form20.Opacity = 0
        Form20.Timer2.Enabled = True
        Form20.ShowDialog()

    End Sub


    Private Sub Form21_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next

        Icon = Form1.Icon 'Formular-Icon = Box-Icon

        'Rechts unten auf Monitor
        Me.Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Me.Width - 40
        ' Places the form in the bottom-right of the working area with a 40-pixel margin. Example:
        ' left 0, width 1920, form width 400 gives Left = 1480.
        Me.Top = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height - 40

        'Comboboxen füllen
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Bitmap (*.bmp)")
        ComboBox1.Items.Add("JPEG (*.jpg,*.jpe,*.jpeg)")
        ComboBox1.Items.Add("PNG (*.png)")

        'Settings laden
        TextBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Dir", Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop & "\")
        ' Setting the text selects the matching item, which raises the one change event that
        ' JPEGqualNow skips.
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Format", "PNG (*.png)")

        ' The stored string "1" is compared with the number 1. A missing key yields the default 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Ausschnitt", 0) = 1 Then
            CheckBox1.Checked = True
        End If

        'Language setzen
        If Form1.lang.Text = "1" Then
            Label1.Text = "Save images in this folder:"
            Label2.Text = "File format:"
            CheckBox1.Text = "Capture a specific area"
            LinkLabel1.Text = "select"
            Button2.Text = "Cancel"
        End If

        'Einstellungen übernehmen
        If Form60.isOn.Text = "1" Then

            'Color Theme 
            Me.BackColor = Form60.BackColor

            'Link Label colors
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)

        End If

        ' From here on, ticking the box starts a capture.
        AusschnittNow = 0

        ' Focus is moved to focusPanel on the first Timer2 tick, after Load has finished.
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        focusPanel.Focus()
    End Sub

    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        Me.Enabled = True
        ' Because AusschnittNow is 0 by now, this raises CheckedChanged, which starts Timer1.
        CheckBox1.Checked = True
    End Sub

End Class
