' Code in this part of Form1 does four jobs. It restricts the menus: setF disables entries and
' setSE hides them and shows the upgrade and code-entry items. It opens a command shell in the
' current folder through a generated batch file, and it opens the font-size and folder-as-drive
' dialogs. It also handles the drive buttons of NavContainer. Shared state lives in Form2's text
' boxes: lang "1" selects English texts, Fenster "2" selects the second pane (Location_b) and any
' other value the first (Location). Each drive button has three handlers that feed one routine
' (NavCDrvNNcl), which sets the pane, writes the drive root, calls EinlesenLokal and hides the
' container.
Imports System
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Security.Permissions
Imports Microsoft.VisualBasic
Imports System.Net.NetworkInformation
Imports System.Media
Imports System.Data.SqlTypes
Imports System.Random
Imports System.Windows.Forms


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disables, but leaves visible, this fixed set of menu entries and three toolbar buttons; On
    ''' Error Resume Next lets the remaining assignments run even if one setter raises.
    ''' </summary>
    Public Sub setF()
        On Error Resume Next

        DuplizierenToolStripMenuItem.Enabled = False
        DuplizierenToolStripMenuItem1.Enabled = False
        DatenrettungToolStripMenuItem.Enabled = False

        DatenmengenUmrechnenToolStripMenuItem.Enabled = False

        DownloadManagerToolStripMenuItem.Enabled = False
        MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Enabled = False

        AudioAufzeichnenToolStripMenuItem.Enabled = False
        ScreenCaptureToolStripMenuItem.Enabled = False
        WebsiteHerunterladenToolStripMenuItem.Enabled = False
        FarbwertErmittelnToolStripMenuItem.Enabled = False

        DiaSchauToolStripMenuItem.Enabled = False

        WebcamBetrachtenToolStripMenuItem.Enabled = False
        FotoverwaltungToolStripMenuItem.Enabled = False

        KopierenToolStripMenuItem1.Enabled = False
        FormatierenToolStripMenuItem.Enabled = False
        BenennenToolStripMenuItem.Enabled = False
        LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Enabled = False

        OrdnervergleichenToolStripMenuItem.Enabled = False


        ErweiterteZwischenablageToolStripMenuItem.Enabled = False

        ASCIICodeTabelleToolStripMenuItem.Enabled = False
        SymboleUndEmojisToolStripMenuItem.Enabled = False
        SpeicherbelegungAnalysierenToolStripMenuItem.Enabled = False
        DateilisteExportierenToolStripMenuItem.Enabled = False


        MD5ZeigenToolStripMenuItem.Enabled = False
        SHA256ZeigenToolStripMenuItem.Enabled = False
        DateienvergleichenToolStripMenuItem.Enabled = False
        DateiinhaltToolStripMenuItem.Enabled = False

        DateilisteToolStripMenuItem.Enabled = False

        SicherLöschenToolStripMenuItem.Enabled = False
        SicherLöschenToolStripMenuItem1.Enabled = False
        FTPToolStripMenuItem.Enabled = False

        BearbeitenToolStripMenuItem.Enabled = False
        BearbeitenToolStripMenuItem1.Enabled = False
        DateiMitEditorToolStripMenuItem.Enabled = False
        DateiMitEditorToolStripMenuItem1.Enabled = False

        PrüfenToolStripMenuItem.Enabled = False
        BereinigenToolStripMenuItem.Enabled = False


        ToolStripButton17.Enabled = False
        ToolStripButton22.Enabled = False
        ToolStripButton29.Enabled = False


    End Sub


    ''' <summary>
    ''' Resets the offerOpen flag to 0.
    ''' </summary>
    Public Sub unsetOfferOpen()

        offerOpen = 0

    End Sub


    ''' <summary>
    ''' Hides menu entries, some of which setF only disables, then shows the two upgrade-offer
    ''' entries and the code-entry entry; each assignment stands alone under On Error Resume Next.
    ''' </summary>
    Public Sub setSE()
        On Error Resume Next
        WebcamBetrachtenToolStripMenuItem.Visible = False
        ToolStripMenuItem14.Visible = False
        FotoverwaltungToolStripMenuItem.Visible = False

        DateilisteToolStripMenuItem.Visible = False
        DateilisteExportierenToolStripMenuItem.Visible = False
        ErweiterteZwischenablageToolStripMenuItem.Visible = False
        KopierenToolStripMenuItem1.Visible = False

        MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Visible = False
        SpeicherbelegungAnalysierenToolStripMenuItem.Visible = False
        LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Visible = False
        DownloadManagerToolStripMenuItem.Visible = False
        AudioAufzeichnenToolStripMenuItem.Visible = False
        WebsiteHerunterladenToolStripMenuItem.Visible = False
        FarbwertErmittelnToolStripMenuItem.Visible = False
        ' The label language follows Form2.lang: "1" gives English, any other value German; the
        ' ampersand makes U the access key in both.
        If Form2.lang.Text = "1" Then
            FreischaltcodekaufenToolStripMenuItem1.Text = "&Upgrade Offer"
            FreischaltcodekaufenToolStripMenuItem.Text = "&Upgrade Offer"
        Else
            FreischaltcodekaufenToolStripMenuItem1.Text = "&Upgradeangebot"
            FreischaltcodekaufenToolStripMenuItem.Text = "&Upgradeangebot"
        End If
        FreischaltcodekaufenToolStripMenuItem1.Visible = True
        FreischaltcodekaufenToolStripMenuItem.Visible = True
        FreischaltcodeeingebenToolStripMenuItem.Visible = True
    End Sub

    ''' <summary>
    ''' Writes ~runcmd.bat into Form2.WorkDir so that the shell starts in the active pane's folder,
    ''' then launches that batch with Shell.
    ''' </summary>
    Private Sub EingabeaufforderungToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EingabeaufforderungToolStripMenuItem.Click
        On Error Resume Next


        ' An existing batch blocks a new one while canDeleteCmdProcess is 0; the handler goes on
        ' only when no batch exists or the flag is non-zero. VB's And evaluates both operands,
        ' which is harmless here.
        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~runcmd.bat") And canDeleteCmdProcess = 0 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor


        ' Removes the old batch; when the file does not exist the error is skipped by On Error
        ' Resume Next and FileOpen below creates it fresh.
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~runcmd.bat")

        ' Clearing the flag means a later call is blocked again for as long as the new batch file
        ' still exists.
        canDeleteCmdProcess = 0
        checkHideMenu()

        ' File number 1 in Output mode truncates or creates the file; it must be closed by
        ' FileClose before Shell runs it.
        FileOpen(1, Form2.WorkDir.Text & "~runcmd.bat", OpenMode.Output)
        PrintLine(1, "@cls")


        ' The first two characters of the path are the drive, such as "D:". Writing "@D:" switches
        ' drive first, because chdir alone does not change the current drive in cmd. For the path
        ' D:\Daten\100% the output is "@D:" and then @chdir "D:\Daten\100%%". Percent signs are
        ' doubled because the batch interpreter would otherwise read %...% as variables.
        If Form2.Fenster.Text = "2" Then
            PrintLine(1, "@" & Strings.Left(Form2.Location_b.Text, 2))
            PrintLine(1, "@chdir """ & Replace(Form2.Location_b.Text, "%", "%%") & """")
        Else
            PrintLine(1, "@" & Strings.Left(Form2.Location.Text, 2))
            PrintLine(1, "@chdir """ & Replace(Form2.Location.Text, "%", "%%") & """")
        End If
        PrintLine(1, "cls")

        ' runCorrectCommand is a one-shot request: it is reset at once, and the toolbar text box
        ' decides. "powershell" in any letter case starts PowerShell; any other text starts cmd.
        If runCorrectCommand = 1 Then
            runCorrectCommand = 0

            If LCase(ToolStripTextBox1.Text) = "powershell" Then
                PrintLine(1, "@powershell")
            Else
                PrintLine(1, "@cmd")
            End If

        Else
            ' Without the one-shot request, the registry setting Use_PowerShell under "Operation
            ' Center x64 Platform"/"Settings" decides, defaulting to "0". The returned string is
            ' compared with the number 1 by implicit conversion, so "1" selects PowerShell.
            If GetSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", "0") = 1 Then
                PrintLine(1, "@powershell")
            Else

                PrintLine(1, "@cmd")
            End If
        End If

        PrintLine(1, "cls")
        ' Closing here flushes the lines to disk before the batch is started.
        FileClose(1)

        ' Shell starts the batch in a normal, focused window and returns without waiting, so the
        ' wait cursor is shown only while the file is written.
        Shell(Form2.WorkDir.Text & "~runcmd.bat", AppWinStyle.NormalFocus)

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Resets the order field to 0.
    ''' </summary>
    Public Sub unsetOrder()

        order = 0

    End Sub


    ''' <summary>
    ''' Opens Form43 modelessly with its track bar preset from the stored font size; setOnLoad runs
    ''' before the value is set, and UpdateStatus and initForm run after it.
    ''' </summary>
    Private Sub SchriftgrößeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SchriftgrößeToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        Form43.setOnLoad()
        ' Fix truncates before CInt, so a ToolStripButton14 width of 45 gives Left 27 (from 27.0)
        ' and a toolbar height of 25 gives Top 50.
        Form43.Left = CInt(Fix(ToolStripButton14.Width * 0.6))
        Form43.Top = ToolStrip1.Height * 2
        ' The stored Font_Size defaults to "8". A stored value outside the track bar's range
        ' raises on assignment; Resume Next then skips it and the bar keeps its previous value.
        Form43.TrackBar1.Value = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8")
        Form43.UpdateStatus()
        Form43.initForm()
        Form43.Show()

    End Sub


    ''' <summary>
    ''' Offers the active pane's folder to Form44 as a new drive, but only if initForm left at least
    ''' one entry in ComboBox1.
    ''' </summary>
    Private Sub LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form44.initForm()
        ' An empty ComboBox1 after initForm is treated as "no drive letter free": an error box in
        ' the current language is shown and Form44 is closed instead of opened.
        If Form44.ComboBox1.Items.Count = 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("All drive letters are already taken. Another drive cannot be created the moment.", MsgBoxStyle.Critical, Form44.Text)
            Else
                MsgBox("Es sind bereits alle Laufwerksbuchstaben vergeben. Ein weiteres Laufwerk kann daher zurzeit nicht erstellt werden.", MsgBoxStyle.Critical, Form44.Text)
            End If
            Form44.Close()
        Else
            ' Label3 shows the folder of whichever pane Fenster selects, prefixed in the current
            ' language; ShowDialog then blocks until Form44 closes.
            If Form2.lang.Text = "1" Then
                If Form2.Fenster.Text = "2" Then
                    Form44.Label3.Text = "Folder:" & vbCrLf & Form2.Location_b.Text
                Else
                    Form44.Label3.Text = "Folder:" & vbCrLf & Form2.Location.Text
                End If
            Else
                If Form2.Fenster.Text = "2" Then
                    Form44.Label3.Text = "Ordner:" & vbCrLf & Form2.Location_b.Text
                Else
                    Form44.Label3.Text = "Ordner:" & vbCrLf & Form2.Location.Text
                End If
            End If
            Form44.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Click acts only while navOpenedByKey is 1, the case where keyboard activation raises Click
    ''' without a MouseDown; in mouse mode MouseDown has already navigated.
    ''' </summary>
    Private Sub NavCDrv15_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv15.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv15cl()
        End If
    End Sub


    ''' <summary>
    ''' Same Click guard as NavCDrv15_Click, for NavCDrv17.
    ''' </summary>
    Private Sub NavCDrv17_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv17.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv17cl()
        End If
    End Sub

    ''' <summary>
    ''' Navigates on press, not release. In mouse mode only the left button counts; when the
    ''' container was opened by key, any button is accepted.
    ''' </summary>
    Private Sub NavCDrv17_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv17.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv17cl()
    End Sub

    ''' <summary>
    ''' Copies navContainerFenster into Form2.Fenster: 2 gives "2" and any other value gives "1".
    ''' Re-testing Fenster below then picks Location_b or Location.
    ''' </summary>
    Public Sub NavCDrv17cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        ' The button text must begin with the drive letter and colon: a text of "E: (USB)" gives
        ' "E:\". EinlesenLokal is called only after the location is written, and the container is
        ' hidden last.
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv17.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv17.Text, 2) & "\"
        End If
        EinlesenLokal()

        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' Keyboard-only Click guard for NavCDrv18, as for NavCDrv15.
    ''' </summary>
    Private Sub NavCDrv18_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv18.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv18cl()
        End If
    End Sub

    ''' <summary>
    ''' Left-button-or-keyboard MouseDown filter, as for NavCDrv17.
    ''' </summary>
    Private Sub NavCDrv18_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv18.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv18cl()
    End Sub

    ''' <summary>
    ''' Same steps as NavCDrv17cl, taking the drive root from NavCDrv18's text.
    ''' </summary>
    Public Sub NavCDrv18cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv18.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv18.Text, 2) & "\"
        End If
        EinlesenLokal()

        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' Keyboard-only Click guard for NavCDrv19.
    ''' </summary>
    Private Sub NavCDrv19_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv19.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv19cl()
        End If
    End Sub

    Private Sub NavCDrv19_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv19.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv19cl()
    End Sub

    ''' <summary>
    ''' Same steps as NavCDrv17cl for NavCDrv19: set the pane, write the root, call EinlesenLokal,
    ''' hide the container.
    ''' </summary>
    Public Sub NavCDrv19cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv19.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv19.Text, 2) & "\"
        End If
        EinlesenLokal()

        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' Keyboard-only Click guard for NavCDrv20.
    ''' </summary>
    Private Sub NavCDrv20_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv20.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv20cl()
        End If
    End Sub

    Private Sub NavCDrv20_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv20.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv20cl()
    End Sub

    ''' <summary>
    ''' Same steps as NavCDrv17cl for NavCDrv20; a text such as "G:" yields "G:\".
    ''' </summary>
    Public Sub NavCDrv20cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv20.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv20.Text, 2) & "\"
        End If
        EinlesenLokal()

        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' Keyboard-only Click guard for NavCDrv21.
    ''' </summary>
    Private Sub NavCDrv21_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv21.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv21cl()
        End If
    End Sub

    Private Sub NavCDrv21_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv21.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv21cl()
    End Sub

    ''' <summary>
    ''' Same steps as NavCDrv17cl for NavCDrv21.
    ''' </summary>
    Public Sub NavCDrv21cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv21.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv21.Text, 2) & "\"
        End If
        EinlesenLokal()

        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' Keyboard-only Click guard for NavCDrv22.
    ''' </summary>
    Private Sub NavCDrv22_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv22.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv22cl()
        End If
    End Sub

    Private Sub NavCDrv22_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv22.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv22cl()
    End Sub

    ''' <summary>
    ''' Same steps as NavCDrv17cl for NavCDrv22.
    ''' </summary>
    Public Sub NavCDrv22cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv22.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv22.Text, 2) & "\"
        End If
        EinlesenLokal()

        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' Keyboard-only Click guard for NavCDrv23.
    ''' </summary>
    Private Sub NavCDrv23_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv23.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv23cl()
        End If
    End Sub

    Private Sub NavCDrv23_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv23.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv23cl()
    End Sub

    ''' <summary>
    ''' Same steps as NavCDrv17cl for NavCDrv23.
    ''' </summary>
    Public Sub NavCDrv23cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv23.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv23.Text, 2) & "\"
        End If
        EinlesenLokal()

        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' Keyboard-only Click guard for NavCDrv24.
    ''' </summary>
    Private Sub NavCDrv24_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv24.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv24cl()
        End If
    End Sub

    Private Sub NavCDrv24_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv24.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv24cl()
    End Sub

    ''' <summary>
    ''' Same steps as NavCDrv17cl for NavCDrv24.
    ''' </summary>
    Public Sub NavCDrv24cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv24.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv24.Text, 2) & "\"
        End If
        EinlesenLokal()

        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' Keyboard-only Click guard for NavCDrv25.
    ''' </summary>
    Private Sub NavCDrv25_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv25.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv25cl()
        End If
    End Sub

    Private Sub NavCDrv25_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv25.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv25cl()
    End Sub

    ''' <summary>
    ''' Same steps as NavCDrv17cl for NavCDrv25.
    ''' </summary>
    Public Sub NavCDrv25cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv25.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv25.Text, 2) & "\"
        End If
        EinlesenLokal()

        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' Keyboard-only Click guard for NavCDrv26.
    ''' </summary>
    Private Sub NavCDrv26_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv26.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv26cl()
        End If
    End Sub

    Private Sub NavCDrv26_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv26.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv26cl()
    End Sub

    ''' <summary>
    ''' Same steps as NavCDrv17cl for NavCDrv26.
    ''' </summary>
    Public Sub NavCDrv26cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv26.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv26.Text, 2) & "\"
        End If
        EinlesenLokal()

        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' Keyboard-only Click guard for NavCDrv27.
    ''' </summary>
    Private Sub NavCDrv27_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv27.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv27cl()
        End If
    End Sub

    ''' <summary>
    ''' Left-button-or-keyboard MouseDown filter for NavCDrv27, passing on to NavCDrv27cl.
    ''' </summary>
    Private Sub NavCDrv27_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv27.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
        End If
        NavCDrv27cl()
    End Sub

End Class
