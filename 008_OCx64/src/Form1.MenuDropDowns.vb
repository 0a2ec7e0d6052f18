' Event handlers for Form1's menu bar, its drop-down menus, the function-key hint label and a few
' clickable panels. Each one passes the user's action on to navigation or file routines elsewhere
' in Form1, or to other forms. The active file pane is shared through Form2.Fenster.Text ("1" or
' "2"), and most handlers set or restore it before focusing ListView1 or ListView2, so later file
' operations act on that pane. New folders are written into Form2.Location or Form2.Location_b and
' then loaded by calling EinlesenLokal. One-time notices are tracked with GetSetting/SaveSetting,
' English text is used when Form2.lang.Text is "1" and German otherwise, and every routine runs
' under On Error Resume Next, so a failing statement is skipped and the rest still runs.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The history entry's caption is what openVerlauf receives, so the menu text itself must be
    ''' the value to open; Verlauf8 and Verlauf9 follow the same rule.
    ''' </summary>
    Private Sub Verlauf7_Click(sender As Object, e As EventArgs) Handles Verlauf7.Click
        On Error Resume Next
        openVerlauf(Verlauf7.Text)
    End Sub

    Private Sub Verlauf8_Click(sender As Object, e As EventArgs) Handles Verlauf8.Click
        On Error Resume Next
        openVerlauf(Verlauf8.Text)
    End Sub

    Private Sub Verlauf9_Click(sender As Object, e As EventArgs) Handles Verlauf9.Click
        On Error Resume Next
        openVerlauf(Verlauf9.Text)
    End Sub

    Private Sub VerlaufToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerlaufToolStripMenuItem.Click
        On Error Resume Next
        showVerlaufMenu()
    End Sub

    Private Sub LesezeichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LesezeichenToolStripMenuItem.Click
        On Error Resume Next
        showFavMenu()
    End Sub

    ''' <summary>
    ''' Opening the File menu closes the other custom menus through hideMenus and gives focus back
    ''' to the active pane. Form2.Fenster.Text is saved first and written back last, so whatever
    ''' hideMenus or the Focus calls write to it, the recorded pane is unchanged. leaveQuickview is
    ''' 1 only during this sequence, while dontHideMainBarNow is left at 1.
    ''' </summary>
    Private Sub DateiToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles DateiToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim fensterx As String = Form2.Fenster.Text
        hideMenus()
        ' Any value other than "2", including an empty string, focuses ListView1.
        If fensterx = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = fensterx
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Same save, hideMenus, focus and restore sequence as the File menu handler, for this menu.
    ''' </summary>
    Private Sub ExtrasToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles ExtrasToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim fensterx As String = Form2.Fenster.Text
        hideMenus()
        If fensterx = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = fensterx
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Same sequence as the File menu handler; all six drop-down handlers must stay alike or menus
    ''' will leave the pane state differently.
    ''' </summary>
    Private Sub LaufwerkToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles LaufwerkToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim fensterx As String = Form2.Fenster.Text
        hideMenus()
        If fensterx = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = fensterx
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Same sequence as the File menu handler, for this menu.
    ''' </summary>
    Private Sub FotosToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles FotosToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim fensterx As String = Form2.Fenster.Text
        hideMenus()
        If fensterx = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = fensterx
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Same sequence as the File menu handler, for this menu.
    ''' </summary>
    Private Sub AssistentenToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles AssistentenToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim fensterx As String = Form2.Fenster.Text
        hideMenus()
        If fensterx = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = fensterx
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Same sequence as the File menu handler, for this menu.
    ''' </summary>
    Private Sub ToolStripMenuItem2_DropDownOpening(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim fensterx As String = Form2.Fenster.Text
        hideMenus()
        If fensterx = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = fensterx
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Forwards to the other ZIP packing handler with Me as sender, so both menu entries run the
    ''' same code.
    ''' </summary>
    Private Sub InZIPArchivPackenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InZIPArchivPackenToolStripMenuItem1.Click
        On Error Resume Next
        InZIPArchivPackenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' checkHideMenu runs first, and initForm is called before ShowDialog so the modal dialog opens
    ''' freshly initialised; this handler blocks until Form36 closes.
    ''' </summary>
    Private Sub FreischaltcodeeingebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FreischaltcodeeingebenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form36.initForm()
        Form36.ShowDialog()
    End Sub

    Private Sub USBLink_MouseDown(sender As Object, e As MouseEventArgs) Handles USBLink.MouseDown
        On Error Resume Next
        ' The expression groups as (e.Button = MouseButtons.Left) = False, so any button other
        ' than the left one exits.
        If e.Button = MouseButtons.Left = False Then
            Exit Sub
        End If
        ' navContainerFenster selects the pane: 2 makes pane 2 active, and any other value makes
        ' pane 1 active.
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            ListView2.Focus()
        Else
            Form2.Fenster.Text = "1"
            ListView1.Focus()
        End If
        checkHideMenu()
        ' Use_Internal_USB defaults to 1 when it was never saved, so the built-in download is used
        ' unless another value was stored. The notice flag shows Form32.Label4 only the first
        ' time, then stores 1 so later calls skip it.
        If GetSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1) = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB_Notice", 0) = 0 Then
                Form32.Label4.Visible = True
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB_Notice", 1)
            End If
            DateienVonUSBGerätHerunterladenToolStripMenuItem_Click(Me, e)
        Else
            ' With the internal path turned off, Explorer is started without waiting (Wait =
            ' False) at the shell folder named by the CLSID.
            Shell("explorer.exe ::{20d04fe0-3aea-1069-a2d8-08002b30309d}", AppWinStyle.NormalFocus, False)
        End If
    End Sub

    Private Sub wavePanel_MouseDown(sender As Object, e As MouseEventArgs) Handles wavePanel.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left = False Then
            Exit Sub
        End If
        ' Puts Form50 at Form1's bottom-right corner, inset by 5% of Form50's own size. With
        ' Form1.Left 100, Width 1000 and Form50.Width 300, Fix(315) is 315, so Form50.Left = 100 +
        ' 1000 - 315 = 785.
        Form50.Left = Me.Left + Me.Width - Fix(Form50.Width * 1.05)
        Form50.Top = Me.Top + Me.Height - Fix(Form50.Height * 1.05)
        ' Only the English texts are set here; in German the designer texts stay.
        If Form2.lang.Text = "1" Then
            Form50.Text = "Preview"
            Form50.Label1.Text = "Close this window" + vbNewLine + "to stop playback."
        End If
        ' Timer1 is enabled before Show, and Show is modeless, so this handler returns at once.
        Form50.Timer1.Enabled = True
        Form50.Show()
    End Sub

    Private Sub NavCDrv28_Click(sender As Object, e As EventArgs) Handles NavCDrv28.Click
        On Error Resume Next
        ' Click acts only when the navigation was opened by keyboard (navOpenedByKey = 1); mouse
        ' use is handled in MouseDown.
        If navOpenedByKey = 1 = True Then
            NavCDrv28cl()
        End If
    End Sub

    Private Sub NavCDrv28_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv28.MouseDown
        On Error Resume Next
        ' When navOpenedByKey is 0, only the left button calls NavCDrv28cl; with any other value,
        ' every button does.
        If navOpenedByKey = 0 = True Then
            If e.Button = MouseButtons.Left = False Then
                Exit Sub
            End If
        End If
        NavCDrv28cl()
    End Sub

    ''' <summary>
    ''' Points the active pane at the OneDrive folder next to the Documents folder, reloads it,
    ''' hides the navigation container and shows a sync notice once.
    ''' </summary>
    Sub NavCDrv30cl()

        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            Dim oneDriveDir As String = Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9)
            Form2.Location_b.Text = oneDriveDir & "OneDrive\"
        Else
            Form2.Fenster.Text = "1"
            Dim oneDriveDir As String = Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9)
            Form2.Location.Text = oneDriveDir & "OneDrive\"
        End If
        ' EinlesenLokal is called after both Fenster and the location box are set, the same order
        ' the clipboard handlers below use.
        EinlesenLokal()
        NavContainer.Visible = False
        Me.Refresh()
        ' OneDrive_Notice defaults to 0, so the message appears on first use only; once
        ' SaveSetting stores 1 it is skipped.
        If GetSetting("Operation Center x64 Platform", "Settings", "OneDrive_Notice", 0) = 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please make sure that you are logged in to OneDrive under Windows to synchronise your files. Please check after every synchronisation, if it was successful.", MsgBoxStyle.Information, "Note")
            Else
                MsgBox("Bitte stellen Sie sicher, dass Sie unter Windows bei OneDrive angemeldet sind, damit Ihre Dateien synchronisiert werden. Bitte prüfen Sie nach jeder Synchronisation, ob diese erfolgreich war.", MsgBoxStyle.Information, "Hinweis")
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "OneDrive_Notice", 1)
        End If

    End Sub

    Private Sub FreischaltcodekaufenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FreischaltcodekaufenToolStripMenuItem1.Click
        On Error Resume Next
        ' Forwards to the other purchase handler with Me as sender, so both menu entries behave
        ' the same.
        FreischaltcodekaufenToolStripMenuItem_Click(Me, e)
    End Sub


    ''' <summary>
    ''' Opens the upgrade offer page through explorer, choosing the English or German page by
    ''' language flag. It passes a random number and a check value derived from it as query
    ''' parameters, sets offerShown to 1 and shows a wait cursor while launching.
    ''' </summary>
    Sub gotoOffer()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        offerShown = 1
        Dim Fl2 As Object
        Dim Fl3 As Long
        ' Seeds Rnd from a sum of fields of the current time before drawing the number.
        Randomize(Now.Millisecond + Now.Second + Now.Day + Now.Hour)

        ' Rnd is below 1, so Fl3 lies between 2,000,000,000 and 2,999,999,999 and always has ten
        ' digits; this is beyond Integer range, hence Long. The digit picks below therefore always
        ' find characters.
        Fl3 = 2000000000 + Fix(Rnd() * 1000000000)

        ' The check value joins, as text, the third digit, the last digit and a literal "1",
        ' converts the result to a number and adds 15. For Fl3 = 2345678901, Left 3 gives "234",
        ' whose last character is "4", and the last digit is "1". So "411" becomes 411 and then
        ' 426.
        Fl2 = Int(Strings.Right(Strings.Left(Fl3, 3), 1) & Strings.Right(Fl3, 1) & "1")
        Fl2 += 15
        ' Both pages get the same parameters. Shell with style 1 and Wait False starts explorer
        ' with the quoted address and returns immediately.
        If Form2.lang.Text = "1" Then
            Shell("explorer " & Chr(34) & "https://www.brisario.example/operationcenter/upgradeoffer.php?update=" & Fl3 & "&sec=" & Fl2 & Chr(34), 1, False)
        Else
            Shell("explorer " & Chr(34) & "https://www.brisario.example/operationcenter/upgradeangebot.php?update=" & Fl3 & "&sec=" & Fl2 & Chr(34), 1, False)
        End If
        ' The cursor is reset even if an earlier step failed, because On Error Resume Next carries
        ' on to here.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Label3 shows all function-key hints on one line, and a left click on one hint runs that
    ''' key's action, found by hit-testing against Form2.Label3_Copy.
    ''' </summary>
    Private Sub Label3_MouseDown(sender As Object, e As MouseEventArgs) Handles Label3.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left = False Then
            Exit Sub
        End If
        ' When Taste is 2, clicks on the label are ignored.
        If Taste = 2 = True Then
            Exit Sub
        End If
        ' Fenster is read before hideMenus so that the matching list view gets focus afterwards.
        Dim fenster As String = Form2.Fenster.Text
        hideMenus()
        If fenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        ' Label3_Copy is rebuilt one entry per pass: a holds its width before entry i is added and
        ' Width holds it after, so entry i spans from a to the new width. This needs Label3_Copy
        ' to resize to its text with the same layout as Label3, and these strings must match
        ' Label3's text in both languages.
        Form2.Label3_Copy.Text = ""
        Dim a As Integer = 0
        For i = 1 To 9
            a = Form2.Label3_Copy.Width
            If Form2.lang.Text = "1" Then
                If i = 1 Then
                    Form2.Label3_Copy.Text = "F1: Help"
                End If
                If i = 2 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename"
                End If
                If i = 3 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View"
                End If
                If i = 4 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit"
                End If
                If i = 5 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy"
                End If
                If i = 6 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move"
                End If
                If i = 7 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder"
                End If
                If i = 8 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete"
                End If
                If i = 9 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete     F9: Show Photos"
                End If
            Else
                If i = 1 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe"
                End If
                If i = 2 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen"
                End If
                If i = 3 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen"
                End If
                If i = 4 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten"
                End If
                If i = 5 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren"
                End If
                If i = 6 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben"
                End If
                If i = 7 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner"
                End If
                If i = 8 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner     F8: Löschen"
                End If
                If i = 9 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner     F8: Löschen     F9: Fotoverwaltung"
                End If
            End If
            ' The range is widened on the left by a sixth of the left padding and trimmed on the
            ' right by a third. With Padding.Left = 12 and entry 1 spanning widths 12 to 70,
            ' clicks from X = 10 to 66 pick entry 1. Exit For ensures only one action runs.
            If e.X >= a - Fix(Form2.Label3_Copy.Padding.Left / 6) = True And e.X <= Form2.Label3_Copy.Width - Fix(Form2.Label3_Copy.Padding.Left / 3) = True Then
                If i = 1 Then
                    OperationCenterHilfeToolStripMenuItem_Click(Me, e)
                End If
                If i = 2 Then
                    Umbenennen()
                End If
                If i = 3 Then
                    Betrachten("")
                End If
                If i = 4 Then
                    Bearbeiten()
                End If
                If i = 5 Then
                    Kopieren()
                End If
                If i = 6 Then
                    Verschieben()
                End If
                If i = 7 Then
                    OrdnerToolStripMenuItem_Click(Me, e)
                End If
                If i = 8 Then
                    Löschen()
                End If
                If i = 9 Then
                    FotoverwaltungToolStripMenuItem_Click(Me, e)
                End If
                Exit For
            End If
            ' Five spaces are added after a miss so the next a includes the gap; clicks in most of
            ' a gap match no entry and do nothing.
            Form2.Label3_Copy.Text = Form2.Label3_Copy.Text & "     "
        Next
    End Sub

    ''' <summary>
    ''' MouseMove sets the cursor only while the pointer is over the label, so leaving it restores
    ''' the arrow.
    ''' </summary>
    Private Sub Label3_MouseLeave(sender As Object, e As EventArgs) Handles Label3.MouseLeave
        On Error Resume Next
        Label3.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs the same width walk as MouseDown, but only switches between a hand and an arrow cursor.
    ''' Both loops must stay in step, or the hand cursor and the click action will disagree.
    ''' </summary>
    Private Sub Label3_MouseMove(sender As Object, e As MouseEventArgs) Handles Label3.MouseMove
        On Error Resume Next
        Form2.Label3_Copy.Text = ""
        Dim a As Integer = 0
        For i = 1 To 9
            a = Form2.Label3_Copy.Width
            If Form2.lang.Text = "1" Then
                If i = 1 Then
                    Form2.Label3_Copy.Text = "F1: Help"
                End If
                If i = 2 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename"
                End If
                If i = 3 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View"
                End If
                If i = 4 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit"
                End If
                If i = 5 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy"
                End If
                If i = 6 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move"
                End If
                If i = 7 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder"
                End If
                If i = 8 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete"
                End If
                If i = 9 Then
                    Form2.Label3_Copy.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete     F9: Show Photos"
                End If
            Else
                If i = 1 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe"
                End If
                If i = 2 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen"
                End If
                If i = 3 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen"
                End If
                If i = 4 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten"
                End If
                If i = 5 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren"
                End If
                If i = 6 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben"
                End If
                If i = 7 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner"
                End If
                If i = 8 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner     F8: Löschen"
                End If
                If i = 9 Then
                    Form2.Label3_Copy.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Kopieren     F6: Verschieben     F7: Neuer Ordner     F8: Löschen     F9: Fotoverwaltung"
                End If
            End If
            If e.X >= a - Fix(Form2.Label3_Copy.Padding.Left / 6) = True And e.X <= Form2.Label3_Copy.Width - Fix(Form2.Label3_Copy.Padding.Left / 3) = True Then
                Label3.Cursor = Cursors.Hand
                Exit Sub
            End If
            Form2.Label3_Copy.Text = Form2.Label3_Copy.Text & "     "
        Next
        ' Reached when X lies past the last entry or inside a gap.
        Label3.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Opens the directory named by the clipboard text in pane 2; the handler below does the same
    ''' for pane 1.
    ''' </summary>
    Private Sub PfadAusZwischenablageeinfügenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PfadAusZwischenablageeinfügenToolStripMenuItem1.Click
        On Error Resume Next
        ' Empty clipboard text, or text that is not an existing directory, fails Directory.Exists
        ' and only produces the message.
        If Not Directory.Exists(Clipboard.GetText()) Then
            If Form2.lang.Text = "1" Then
                MsgBox("The inserted path does not exist.", MsgBoxStyle.Critical, "Open")
            Else
                MsgBox("Der eingefügte Pfad existiert nicht.", MsgBoxStyle.Critical, "Öffnen")
            End If
            Exit Sub
        End If
        Form2.Fenster.Text = "2"
        ListView2.Focus()
        Me.Refresh()
        Form2.Location_b.Text = Clipboard.GetText()
        ' Ensures a trailing backslash: "C:\Temp" becomes "C:\Temp\", while "C:\Temp\" is left as
        ' it is.
        If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
        Else
            Form2.Location_b.Text = Form2.Location_b.Text & "\"
        End If
        EinlesenLokal()
    End Sub

    Private Sub PfadAusZwischenablageeinfügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PfadAusZwischenablageeinfügenToolStripMenuItem.Click
        On Error Resume Next
        If Not Directory.Exists(Clipboard.GetText()) Then
            If Form2.lang.Text = "1" Then
                MsgBox("The inserted path does not exist.", MsgBoxStyle.Critical, "Open")
            Else
                MsgBox("Der eingefügte Pfad existiert nicht.", MsgBoxStyle.Critical, "Öffnen")
            End If
            Exit Sub
        End If
        ' Pane 1 counterpart: Fenster "1", ListView1 and Form2.Location take the place of their
        ' pane 2 versions.
        Form2.Fenster.Text = "1"
        ListView1.Focus()
        Me.Refresh()
        Form2.Location.Text = Clipboard.GetText()
        If Strings.Right(Form2.Location.Text, 1) = "\" Then
        Else
            Form2.Location.Text = Form2.Location.Text & "\"
        End If
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Timer19 switches itself off on its first tick, so enabling it lasts for a single interval.
    ''' </summary>
    Private Sub Timer19_Tick(sender As Object, e As EventArgs) Handles Timer19.Tick
        On Error Resume Next
        Timer19.Enabled = False
    End Sub
End Class
