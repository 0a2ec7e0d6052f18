' Deletes the items selected in one of Form1's two list views, either on an FTP server or on the
' local disk, while showing progress and letting the user pause or cancel. A caller passes the
' direction to initForm, which resets the state and starts Timer1; the deletion then runs once
' inside Timer1's tick. The loop yields with DoEvents after each item, so Button1, Button2 and
' closing the window act by changing the shared fields pause and abbruch, which the loop polls. At
' the end the matching Form1 Einlesen method is called, messages appear in English or German
' depending on Form3.lang, and the form closes itself.
Imports System.IO
Imports System.Windows.Forms.Application
Imports System.Net

Public Class Form7
    ''' <summary>
    ''' Untyped fields, so each holds an Object. abbruch is 0 while running, 1 after a cancel
    ''' request and 2 when a server delete raised an error; direction is 1 for server and 0 for
    ''' local; inside is 1 while Timer1_Tick is working; pause is 1 while paused.
    ''' </summary>
    Private abbruch, direction, inside, pause

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Failing statements are skipped rather than thrown, so failed deletes are detected
        ' afterwards through Err.Number or by checking what still exists.
        On Error Resume Next
        ' Disabled first so the handler runs only once per initForm.
        Timer1.Enabled = False

        'secPathCheck
        Form1.secPathCheck()

        'Sicherheitsabfrage Copy-Fenster
        If Form3.Fenster_Copy.Text = Form3.Fenster.Text Then
        Else
            End
        End If

        'Load external signals
        Form1.startExtSignals()

        'Abbruchflag
        inside = 1

        'Werte
        Dim i, j, k, c As Integer
        ' c_Array records each name a server delete was attempted for, with cArrayPointer as the
        ' next free slot.
        Dim c_Array(30000) As String
        Dim cArrayPointer As Integer
        Dim ord, odlCount As Integer
        ' err_flag becomes 1 once a branch has reloaded its own listing, so the end of the handler
        ' does not reload it again.
        Dim err_flag As Integer
        ' Set when any FTP request raised an error; it later turns into abbruch = 2.
        Dim inactive As Integer
        Dim failedName As String = ""

        ' In the server branch c counts names still listed after the reload; in the local branch
        ' it only serves as a failure flag.
        c = 0
        ord = 0
        err_flag = 0
        inactive = 0

        'Lösch-Aktion
        'Lösche Server
        If direction = 1 Then
            'FTP Delete
            ProgressBar1.Maximum = Form1.ListView2.SelectedItems.Count - 1
            ProgressBar1.Value = 0
            For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                If Form3.lang.Text = "1" Then
                    Label1.Text = "Deleting " & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text & "..."
                Else
                    Label1.Text = "Lösche " & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text & "..."
                End If
                Refresh()
                ' Cleared per item so the check below reflects only this item's request.
                Err.Clear()
                ' The third column holds the type: folders get RMD, everything else DELE. The URL
                ' joins the server prefix from Form2.ComboBox1, the current server path and the
                ' item name as they are, with no separator added.
                If Form1.ListView2.SelectedItems(i).SubItems(2).Text = "Ordner" Or Form1.ListView2.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    Dim folder As FtpWebRequest = DirectCast(FtpWebRequest.Create(Form2.ComboBox1.Text & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text), FtpWebRequest)
                    folder.Credentials = New NetworkCredential(Form2.TextBox2.Text, Form2.TextBox4.Text)
                    folder.Method = "RMD"
                    Dim response As FtpWebResponse = DirectCast(folder.GetResponse(), FtpWebResponse)
                    response.Close()
                Else
                    Dim reqServerFile As FtpWebRequest = DirectCast(FtpWebRequest.Create(Form2.ComboBox1.Text & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text), FtpWebRequest)
                    reqServerFile.Credentials = New NetworkCredential(Form2.TextBox2.Text, Form2.TextBox4.Text)
                    reqServerFile.Method = "DELE"
                    Dim resp As FtpWebResponse = DirectCast(reqServerFile.GetResponse(), FtpWebResponse)
                    resp.Close()
                End If
                ' A rejected FTP command raises an error in GetResponse; under On Error Resume
                ' Next it only shows up here.
                If Err.Number > 0 Then
                    inactive = 1
                End If
                ' Recorded whether or not the request failed; success is judged later against the
                ' reloaded listing.
                c_Array(cArrayPointer) = Form1.ListView2.SelectedItems(i).Text
                cArrayPointer = cArrayPointer + 1
                ' Maximum is count - 1, so Value = i fills the bar at the last item.
                ProgressBar1.Value = i
                ' Lets button clicks and close requests run; they are the only way pause or
                ' abbruch change during the loop.
                My.Application.DoEvents()
                If pause = 1 Then
                    ' Waits while paused; Button2 and FormClosing clear pause, so a cancel during
                    ' a pause leaves this wait and is then caught by the abbruch check.
                    Do
                        My.Application.DoEvents()
                        If pause = 0 Then Exit Do
                    Loop
                End If
                ' Jumps past the result messages and the reload; err_flag stays 0, so the listing
                ' is reloaded at the end instead.
                If abbruch = 1 Then GoTo 20
            Next

            ' Called before the check below, which looks for attempted names still present in
            ' ListView2.
            Form1.EinlesenServer()
            err_flag = 1

            'DeleteFehler
            'aufgetretene Fehler auf Plausibilität untersuchen
            For j = 0 To cArrayPointer - 1
                If c_Array(j) = "" Then Continue For
                ' Example: a.txt, b and c.txt were selected and afterwards only folder b is
                ' listed, so c = 1, failedName = "b" and ord = 1, giving the folder message naming
                ' b. With two names left, c = 2 and the generic message appears, still mentioning
                ' folders if any remaining one is a folder.
                For k = 0 To Form1.ListView2.Items.Count - 1
                    If c_Array(j) = Form1.ListView2.Items(k).Text Then
                        c = c + 1
                        failedName = c_Array(j)
                        If Form1.ListView2.Items(k).SubItems(2).Text = "Ordner" Or Form1.ListView2.Items(k).SubItems(2).Text = "Folder" Then ord = 1
                    End If
                Next
            Next
10:
            If Form3.lang.Text = "1" Then
                If c > 0 Then
                    If c = 1 Then
                        If ord = 1 Then
                            ' MsgBox style 16 shows the critical icon with an OK button.
                            MsgBox("The folder """ & failedName & """ could not be deleted. Folders must not contain files to be deleted.", 16, "Delete")
                        Else
                            MsgBox("The file """ & failedName & """ could not be deleted.", 16, "Delete")
                        End If
                    Else
                        If ord = 1 Then
                            MsgBox("At least one object could not be deleted. Folders must not contain files to be deleted.", 16, "Delete")
                        Else
                            MsgBox("At least one object could not be deleted.", 16, "Delete")
                        End If
                    End If
                End If
            Else
                If c > 0 Then
                    If c = 1 Then
                        If ord = 1 Then
                            MsgBox("Der Ordner """ & failedName & """ konnte nicht gelöscht werden. Ordner dürfen keine Dateien enthalten, um gelöscht werden zu können.", 16, "Löschen")
                        Else
                            MsgBox("Die Datei """ & failedName & """ konnte nicht gelöscht werden.", 16, "Löschen")
                        End If
                    Else
                        If ord = 1 Then
                            MsgBox("Mindestens ein Objekt konnte nicht gelöscht werden. Ordner dürfen keine Dateien enthalten, um gelöscht werden zu können.", 16, "Löschen")
                        Else
                            MsgBox("Mindestens ein Objekt konnte nicht gelöscht werden.", 16, "Löschen")
                        End If
                    End If
                End If
            End If
        End If

        'Lösche Client

        If direction = 0 Then
            ProgressBar1.Maximum = Form1.ListView1.SelectedItems.Count - 1
            ProgressBar1.Value = 0
            'Lokales Löschen

            For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                If Form3.lang.Text = "1" Then
                    Label1.Text = "Deleting " & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & "..."
                Else
                    Label1.Text = "Lösche " & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & "..."
                End If
                Refresh()

                If Form1.ListView1.SelectedItems(i).SubItems(2).Text = "Ordner" Or Form1.ListView1.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    ' Attributes are reset first so read-only or similar flags do not block
                    ' removal.
                    File.SetAttributes(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text, vbNormal)
                    ' RmDir only removes an empty folder; if the folder still exists afterwards
                    ' the code below works out which message to show.
                    RmDir(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text)
                    If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text) = True Then
                        Dim folderDirEntry As String
                        odlCount = 0
                        ' Counts entries including hidden, system, read-only ones and subfolders,
                        ' skipping . and ..; Dir() without arguments returns the next match. A
                        ' count above zero gives the "not empty" message, zero the plain failure
                        ' message.
                        folderDirEntry = Dir$(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & "\" & "*.*", vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)
                        While folderDirEntry <> ""
                            If folderDirEntry = "." Or folderDirEntry = ".." Then
                            Else
                                odlCount = odlCount + 1
                            End If
                            folderDirEntry = Dir()
                        End While
                        If Form3.lang.Text = "1" Then
                            If odlCount > 0 Then
                                MsgBox("The folder """ & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & """ could not be deleted because it is not empty.", 16, "Delete")
                            Else
                                MsgBox("The folder """ & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & """ could not be deleted.", 16, "Delete")
                            End If
                        Else
                            If odlCount > 0 Then
                                MsgBox("Der Ordner """ & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & """ konnte nicht gelöscht werden, weil er nicht leer ist.", 16, "Delete")
                            Else
                                MsgBox("Der Ordner """ & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & """ konnte nicht gelöscht werden.", 16, "Delete")
                            End If
                        End If
                    End If
                Else
                    File.SetAttributes(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text, vbNormal)
                    Err.Clear()
                    ' A failed delete only sets c = 1, so one summary message follows the loop
                    ' instead of one per file.
                    My.Computer.FileSystem.DeleteFile(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text)
                    If Err.Number > 0 Then
                        c = 1
                    End If
                End If
                ProgressBar1.Value = i
                My.Application.DoEvents()
                If pause = 1 Then
                    Do
                        My.Application.DoEvents()
                        If pause = 0 Then Exit Do
                    Loop
                End If
                If abbruch = 1 Then
                    GoTo 20
                End If
            Next

            If c = 1 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("At least one file or one folder could not be deleted.", 16, "Delete")
                Else
                    MsgBox("Mindestens eine Datei oder ein Ordner konnte nicht gelöscht werden.", 16, "Löschen")
                End If
            End If

            'abschliessen
            Form1.EinlesenLokal()
            err_flag = 1
        End If

        ' Forces a full bar; with a single item Maximum is 0, so both are raised to 1 to show it
        ' filled.
        ProgressBar1.Value = ProgressBar1.Maximum
        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If
        ' Keeps processing messages until Timer2's first tick disables it, so the finished state
        ' stays visible for one Timer2 interval.
        Timer2.Enabled = True
        Do
            Application.DoEvents()
        Loop While Timer2.Enabled = True
        ' Reached only on normal completion, so a cancel click during the wait is ignored.
        abbruch = 0

        'Schleifen verlassen
20:
        ' A server error outranks a cancel: abbruch becomes 2 and the cancel message below is
        ' skipped.
        If inactive = 1 Then abbruch = 2

        'Abbruch durch Nutzer
        inside = 0

        If abbruch = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Cancelled by user.", 16, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", 16, Me.Text)
            End If
        End If

        'starte externe Signalverarbeitung
        If abbruch = 0 Then Form1.extSignalAuswertung(1)

        ' On the error outcome extSignalAuswertung gets 0; normal completion passes 1 and a cancel
        ' calls neither.
        If abbruch = 2 Then
            Form1.extSignalAuswertung(0)
            If Form3.lang.Text = "1" Then
                MsgBox("At least one file or one folder could not be deleted.", 16, "Delete")
            Else
                MsgBox("Mindestens eine Datei oder ein Ordner konnte nicht gelöscht werden.", 16, "Löschen")
            End If
        End If

        ' After a cancel jump err_flag is still 0, so the listing for direction is reloaded here;
        ' any direction other than 1 reloads the local one.
        If err_flag = 0 Then
            If direction = 1 Then
                Form1.EinlesenServer()
            Else
                Form1.EinlesenLokal()
            End If
        End If

        'close form
        Close()

    End Sub

    ''' <summary>
    ''' Resets pause and cancel state, stores direction and starts Timer1, whose tick does the
    ''' deletion, so this returns before any item is deleted. If Form3's two window texts differ it
    ''' shows an error and exits the application instead.
    ''' </summary>
    Sub initForm(p)
        On Error Resume Next
        abbruch = 0
        pause = 0
        direction = p
        'Sicherheitsabfrage Copy-Fenster
        If Form3.Fenster_Copy.Text = Form3.Fenster.Text Then
        Else
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred. Operation Center must be closed as a precaution.", 16, Me.Text)
            Else
                MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", 16, Me.Text)
            End If
            Application.Exit()
            Exit Sub
        End If
        ' Button1_Click relies on the title being exactly "Delete" or "Löschen".
        If Form3.lang.Text = "1" Then
            Me.Text = "Delete"
            Button2.Text = "Cancel"
        End If
        If Form10.isOn.Text = "1" Then Me.BackColor = Form10.BackColor
        ' Timer3 moves focus to focusPanel once, after initForm has returned.
        Timer3.Enabled = True

        Timer1.Enabled = True
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        focusPanel.Focus()
    End Sub

    Private Sub Form7_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' While the loop runs, closing becomes a cancel request and is refused; the loop then
        ' jumps to label 20, clears inside and calls Close itself.
        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Timer2's only job is to end the wait loop near the end of Timer1_Tick.
        Timer2.Enabled = False
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Also clears pause so a paused loop can exit, and clears inside so a later close request
        ' is not refused.
        abbruch = 1
        pause = 0
        inside = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Toggles pause and adds or removes the paused suffix; a title matching neither language's
        ' text stays unchanged while pause still toggles.
        If pause = 1 Then
            pause = 0
            If Me.Text = "Löschen (pausiert)" Then Me.Text = "Löschen"
            If Me.Text = "Delete (paused)" Then Me.Text = "Delete"
        Else
            pause = 1
            If Me.Text = "Löschen" Then Me.Text = "Löschen (pausiert)"
            If Me.Text = "Delete" Then Me.Text = "Delete (paused)"
        End If
    End Sub
End Class
