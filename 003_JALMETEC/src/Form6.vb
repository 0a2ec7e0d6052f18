''' <summary>
''' Copies the files selected in one list between a local folder and a server path, uploading from
''' the local list or downloading from the server list through My.Computer.Network. It asks before
''' overwriting, shows progress and then closes. initForm stores the direction and enables the
''' timers; Timer1's first tick runs the whole copy on the UI thread, calling DoEvents so that
''' Button1, Button2 and closing the form stay responsive. Those handlers only set the shared fields
''' abbruch, pause and inside, which the loop checks after each file. At the end the result goes to
''' Form1.extSignalAuswertung and the listing on the destination side is reloaded.
''' </summary>
Public Class Form6


    ''' <summary>
    ''' Outcome of the run: 0 means finished, 1 means cancelled by the user, and 2 is set after the
    ''' loop when any download failed.
    ''' </summary>
    Private abbruch
    ''' <summary>
    ''' 0 uploads the local selection in ListView1 to the server; 1 downloads the ListView2
    ''' selection to the local folder.
    ''' </summary>
    Private direction
    ''' <summary>
    ''' 1 while the copy loop in Timer1_Tick runs, so that FormClosing can turn a close into a
    ''' cancel request.
    ''' </summary>
    Private inside
    ''' <summary>
    ''' While 1, the loop spins in DoEvents after the current file until Button1 or a cancel resets
    ''' it.
    ''' </summary>
    Private pause

    ''' <summary>
    ''' Enabling Timer1 here means the copy starts on its first tick after this call returns, not
    ''' inside initForm.
    ''' </summary>
    Sub initForm(p)
        On Error Resume Next

        abbruch = 0
        pause = 0
        direction = p


        ' If the two Form3 texts differ, the application exits before any timer is started.
        If Not Form3.Fenster_Copy.Text = Form3.Fenster.Text Then
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Application.Exit()
            Exit Sub
        End If


        ' Only the English texts are set here; otherwise the form keeps its designer texts.
        If Form3.lang.Text = "1" Then
            Me.Text = "Copy"

            Button2.Text = "Cancel"

        End If


        If Form10.isOn.Text = "1" Then
            Me.BackColor = Form10.BackColor
        End If

        Timer3.Enabled = True
        Timer1.Enabled = True
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' One-shot: it only moves the focus once after the form is shown.
        Timer3.Enabled = False
        focusPanel.Focus()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim i As Integer
        Dim done As Long
        Dim a As Integer
        Dim c As Integer
        Dim d As Integer
        Dim groesse As Integer
        Dim fehler As Integer

        ' Disabled first, so the DoEvents calls inside the loop cannot re-enter this handler.
        Timer1.Enabled = False

        Form1.secPathCheck()

        If Not Form3.Fenster_Copy.Text = Form3.Fenster.Text Then
            End
        End If

        inside = 1
        ' a counts confirmed overwrites from 5, so the third confirmation (6, 7, 8 > 7) brings up
        ' the overwrite-all question; -99 turns off further checks. If that question is answered
        ' No, a stays 0, and the question comes again only after eight more confirmations.
        a = 5
        fehler = 0

        Form1.startExtSignals()

        If direction = 0 Then
            groesse = 0
            d = 0
            done = 0

            ' Adds up the byte sizes of the selected local files. Progress is counted in
            ' 100000-byte units, so 250000 + 130000 = 380000 bytes gives Maximum 3.
            For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                d = d + FileLen(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text)
            Next

            ' Fix truncates, so a total under 100000 bytes gives Maximum 0, which is handled after
            ' the loops.
            ProgressBar1.Maximum = Fix(d / 100000)
            ProgressBar1.Value = 0

            For c = 0 To Form1.ListView1.SelectedItems.Count - 1
                groesse = FileLen(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(c).Text)

                If Form3.lang.Text = "1" Then
                    Label1.Text = "Copying " & Form1.ListView1.SelectedItems(c).Text & " to " & Form3.locationServer.Text & "..."
                Else
                    Label1.Text = "Kopiere " & Form1.ListView1.SelectedItems(c).Text & " nach " & Form3.locationServer.Text & "..."
                End If

                ' Update the GUI with the current text
                Me.Refresh()

                If a <> -99 Then
                    Dim x As Integer
                    x = 0

                    ' Checks whether the file exists on the server by a case-insensitive match
                    ' against the names in ListView2; the server itself is not queried.
                    For i = 0 To Form1.ListView2.Items.Count - 1
                        If LCase(Form1.ListView2.Items(i).Text) = LCase(Form1.ListView1.SelectedItems(c).Text) Then
                            x = 1
                            Exit For
                        End If
                    Next

                    If x = 1 Then

                        Dim mb
                        If Form3.lang.Text = "1" Then
                            mb = MsgBox("A file with the name """ & Form3.locationServer.Text & Form1.ListView1.SelectedItems(c).Text & """ already exists. Do you want to overwrite it?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "File already exists")
                        Else
                            mb = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form3.locationServer.Text & Form1.ListView1.SelectedItems(c).Text & """. Soll sie überschrieben werden?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Datei existiert bereits")
                        End If


                        ' No skips this file to jpfd, and its size still counts toward progress.
                        ' Cancel jumps straight to the end with abbruch 1. Any other answer goes
                        ' on to the upload.
                        If mb = MsgBoxResult.No Then
                            GoTo jpfd
                        Else
                            If mb = MsgBoxResult.Cancel Then
                                abbruch = 1
                                GoTo jabbruch
                            End If
                        End If

                        a = a + 1

                        If a > 7 Then
                            a = 0

                            If Form3.lang.Text = "1" Then
                                mb = MsgBox("Do you want to overwrite all other files?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "File already exists")
                            Else
                                mb = MsgBox("Sollen alle weiteren Dateien überschrieben werden?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Datei existiert bereits")
                            End If


                            If mb = MsgBoxResult.No Then
                                GoTo jpfd
                            Else
                                If mb = MsgBoxResult.Cancel Then
                                    abbruch = 1
                                    GoTo jabbruch
                                End If
                            End If

                            a = -99

                        End If
                    End If
                End If

                ' The target is ComboBox1's text, then the server path, then the file name;
                ' TextBox2 and TextBox4 are passed as the user name and password arguments.
                My.Computer.Network.UploadFile(
                               Form3.locationLocal.Text & Form1.ListView1.SelectedItems(c).Text,
                               Form2.ComboBox1.Text & Form3.locationServer.Text & Form1.ListView1.SelectedItems(c).Text, Form2.TextBox2.Text, Form2.TextBox4.Text)

jpfd:

                ' Skipped files also add their size, so the bar still reaches its end.
                done = done + groesse


                ProgressBar1.Value = Fix(done / 100000)


                My.Application.DoEvents()

                ' Busy-waits with DoEvents so that the pause and cancel buttons can still run.
                If pause = 1 Then
                    Do
                        My.Application.DoEvents()
                    Loop Until pause = 0
                End If

                If abbruch = 1 Then
                    GoTo jabbruch
                End If

            Next
        End If


        If direction = 1 Then

            ' Download progress counts files, not bytes: value i reaches Maximum on the last file,
            ' and a single file gives Maximum 0.
            ProgressBar1.Maximum = Form1.ListView2.SelectedItems.Count - 1
            ProgressBar1.Value = 0

            For i = 0 To Form1.ListView2.SelectedItems.Count - 1

                If Form3.lang.Text = "1" Then
                    Label1.Text = "Copying " & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text & " to " & Form3.locationLocal.Text & "..."
                Else
                    Label1.Text = "Kopiere " & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text & " nach " & Form3.locationLocal.Text & "..."
                End If

                ' Update the GUI with the current text
                Me.Refresh()

                If a <> -99 Then
                    ' For downloads, the local target is checked directly on disk.
                    If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & Form1.ListView2.SelectedItems(i).Text) Then
                        Dim mb
                        If Form3.lang.Text = "1" Then
                            mb = MsgBox("A file with the name """ & Form3.locationLocal.Text & Form1.ListView2.SelectedItems(i).Text & """ already exists. Do you want to overwrite it?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "File already exists")
                        Else
                            mb = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form3.locationLocal.Text & Form1.ListView2.SelectedItems(i).Text & """. Soll sie überschrieben werden?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Datei existiert bereits")
                        End If

                        If mb = MsgBoxResult.No Then
                            GoTo jhasfd
                        Else
                            If mb = MsgBoxResult.Cancel Then
                                abbruch = 1
                                GoTo jabbruch
                            End If
                        End If

                        a = a + 1

                        If a > 7 Then
                            a = 0

                            If Form3.lang.Text = "1" Then
                                mb = MsgBox("Do you want to overwrite all other files?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "File already exists")
                            Else
                                mb = MsgBox("Sollen alle weiteren Dateien überschrieben werden?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Datei existiert bereits")
                            End If

                            If mb = MsgBoxResult.No Then
                                GoTo jhasfd
                            Else
                                If mb = MsgBoxResult.Cancel Then
                                    abbruch = 1
                                    GoTo jabbruch
                                End If
                            End If

                            a = -99

                        End If
                    End If
                End If

                ' The existing local file is reset to normal attributes and deleted, because
                ' DownloadFile with these arguments does not overwrite. For a new file both calls
                ' raise errors, which Resume Next skips.
                SetAttr(Form3.locationLocal.Text & Form1.ListView2.SelectedItems(i).Text, vbNormal)
                My.Computer.FileSystem.DeleteFile(Form3.locationLocal.Text & Form1.ListView2.SelectedItems(i).Text)

                ' Clears any error from the delete, so the check below only sees errors from the
                ' download.
                Err.Clear()

                My.Computer.Network.DownloadFile(Form2.ComboBox1.Text & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text, Form3.locationLocal.Text & Form1.ListView2.SelectedItems(i).Text, Form2.TextBox2.Text, Form2.TextBox4.Text)

                ' A failed download marks the run as failed, but the loop goes on with the
                ' remaining files.
                If Err.Number > 0 Then
                    fehler = 1
                End If

jhasfd:

                ProgressBar1.Value = i

                My.Application.DoEvents()

                If pause = 1 Then
                    Do
                        My.Application.DoEvents()

                    Loop Until pause = 0
                End If

                If abbruch = 1 Then
                    GoTo jabbruch
                End If

            Next
        End If

        ProgressBar1.Value = ProgressBar1.Maximum

        ' With Maximum 0 the bar would show nothing, so it is set to 1 of 1 to show it as full.
        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If

        ' Waits, pumping messages, until Timer2's tick disables it, so the full bar stays visible
        ' briefly before the form closes.
        Timer2.Enabled = True

        Do
            Application.DoEvents()
        Loop Until Timer2.Enabled = False

        ' Only reached on the normal path; the cancel paths jump past it and keep abbruch at 1.
        abbruch = 0

jabbruch:

        ' A failed download overrides a cancel: with both, abbruch becomes 2, so the failure
        ' message is shown and the cancel message is not.
        If fehler = 1 Then
            abbruch = 2
        End If

        inside = 0

        If abbruch = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
            Else ' German
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If

        ' Success reports 1 and failure reports 0; a user cancel reports neither.
        If abbruch = 0 Then
            Form1.extSignalAuswertung(1)
        End If


        If abbruch = 2 Then
            Form1.extSignalAuswertung(0)
            If Form3.lang.Text = "1" Then
                MsgBox("At least one file could not be copied.", MsgBoxStyle.Critical, "Copy")
            Else ' German
                MsgBox("Mindestens eine Datei konnte nicht kopiert werden.", MsgBoxStyle.Critical, "Kopieren")
            End If
        End If


        ' Reloads the side that was written to: the local listing after a download, the server
        ' listing after an upload.
        If direction = 1 Then
            Form1.EinlesenLokal()
        Else
            Form1.EinlesenServer()
        End If

        ' inside is already 0 here, so FormClosing lets this close go through.
        Me.Close()

        Exit Sub
    End Sub

    Private Sub Form6_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' A close during the copy is vetoed and becomes a cancel; the loop sees abbruch after the
        ' current file and then closes the form itself.
        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Toggles pause; the title changes only when it exactly matches one of the German or
        ' English texts.
        If pause = 1 Then
            pause = 0
            If Me.Text = "Kopieren (pausiert)" Then
                Me.Text = "Kopieren"
            End If


            If Me.Text = "Copy (paused)" Then
                Me.Text = "Copy"
            End If
        Else
            pause = 1
            If Me.Text = "Kopieren" Then
                Me.Text = "Kopieren (pausiert)"
            End If
            If Me.Text = "Copy" Then
                Me.Text = "Copy (paused)"
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Clearing pause also frees a paused loop so that it reaches its abbruch check. With
        ' inside 0, a close during the current file is no longer vetoed.
        abbruch = 1
        pause = 0
        inside = 0
    End Sub


    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' One-shot: disabling it ends the wait loop that follows the copy.
        Timer2.Enabled = False
    End Sub

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub


End Class
