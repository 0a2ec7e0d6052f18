''' <summary>
''' Runs a copy, move or duplicate operation over the file paths listed in Form4.Sammelkorb_work,
''' showing progress and allowing pause and cancel. initForm sets the window title from its mode
''' argument and starts Timer1, whose single tick does the work; the title text, not a separate
''' field, decides which branch runs. The work loop yields with DoEvents after each file, so
''' Button1, Button2 and closing the window can change the shared fields pause and abbruch while it
''' runs, and the loop reads them between files. The inside field stays 1 during the run, so closing
''' the window becomes a cancel request instead.
''' </summary>
Public Class Form15
    ''' <summary>
    ''' abbruch holds the outcome: 0 for a normal run, 1 for a cancel by the user, 2 after a failed
    ''' move. inside is 1 while an operation runs, and pause is 1 while the loop is held between
    ''' files. All three are untyped and compared against integers.
    ''' </summary>
    Dim abbruch, inside, pause

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabled first so the timer fires once per initForm call; the whole operation then runs
        ' inside this one tick.
        Timer1.Enabled = False
        If Form4.Location.Text = "Suchergebnis" Then
        Else
            Form3.secPathCheck()
        End If
        Cursor = Cursors.WaitCursor
        Dim gefunden As Integer
        Dim inn As Integer
        Dim zuF As Integer
        Dim zuFgesamt As Long
        Dim zielverzeichnis As String
        Dim abbruch_flag
        Dim i As Integer
        Dim dateigroesse_gesamt As Long
        Dim n
        Dim ue As Integer
        Dim ue1 As String
        Dim failFlag As Integer
        ' The destination comes from Form3's folder dialog. Copy and move append file names to it
        ' directly, hence the trailing backslash; duplicate ignores it and writes next to each
        ' source file.
        zielverzeichnis = Form3.FolderBrowserDialog1.SelectedPath
        If Not Strings.Right(zielverzeichnis, 1) = "\" Then zielverzeichnis = zielverzeichnis + "\"
        Form3.startExtSignals()
        ProgressBar1.Maximum = Form4.Sammelkorb_work.Items.Count - 1
        ' gefunden counts overwrite confirmations. Starting at 5, the third Yes pushes it past 7
        ' and triggers the overwrite-all question; the value -99 means overwrite without asking.
        gefunden = 5
        failFlag = 0
        zuF = 0
        dateigroesse_gesamt = 0
        zuFgesamt = 0
        For i = 0 To Form4.Sammelkorb_work.Items.Count - 1
            dateigroesse_gesamt = dateigroesse_gesamt + FileLen(Form4.Sammelkorb_work.Items(i).ToString)
        Next
        ' The bar counts units of 100000 bytes of total source size, not files. Example: files of
        ' 250000 and 150000 bytes give a maximum of 4; after the first file the value is
        ' Fix(250000/100000) = 2, after the second 4.
        ProgressBar1.Maximum = Fix(dateigroesse_gesamt / 100000)
        ProgressBar1.Value = 0
        ' The mode is read here from the title that initForm set.
        If Me.Text = "Duplizieren" Or Me.Text = "Duplicate" Then
            For i = 0 To Form4.Sammelkorb_work.Items.Count - 1
                zuF = FileLen(Form4.Sammelkorb_work.Items(i).ToString)
                If Form4.lang.Text = "1" Then
                    Label1.Text = "Duplicating " + Form4.Sammelkorb_work.Items(i).ToString + "..."
                Else
                    Label1.Text = "Dupliziere " + Form4.Sammelkorb_work.Items(i).ToString + "..."
                End If
                Refresh()
                Dim zuN As String
                Dim k As Integer
                Dim dateiname As String
                Dim fehler_zuN As Integer
                zuN = ""
                zuN = Form4.Sammelkorb_work.Items(i).ToString
                fehler_zuN = 0

                k = 1
                ' The parenthesis is searched in the whole path; without one, the suffix scan is
                ' skipped and fehler_zuN stays 0. Otherwise k ends at the position of the last
                ' backslash.
                If InStr(1, zuN, "(") > 1 Then
                    k = Len(zuN)
                    Do While k >= 1
                        If Strings.Right(Strings.Left(zuN, k), 1) = "\" Then
                            Exit Do
                        End If
                        k = k - 1
                    Loop
                Else
                    GoTo 2
                End If
                ' Looks for an existing " (n)" suffix at or after the last backslash. Duplicating
                ' "Urlaub (2).jpg" then yields "Urlaub (3).jpg" instead of "Urlaub (2) (2).jpg".
                ' The first n found is stripped below if it ends the stem.
                For n = 2 To 99999
                    ue = 0
                    ' Str adds a leading blank for positive numbers, which Right removes, so n =
                    ' 12 gives " (12)". A space is prepended to zuN so a suffix can be matched
                    ' with its leading blank. If no n matches, the loop leaves n at 100000 and
                    ' fehler_zuN at 0.
                    ue = InStr(k, " " & zuN, " (" & Strings.Right(Str(n), Len(Str(n)) - 1) & ")")
                    If ue > 0 Then
                        fehler_zuN = 1
                        Exit For
                    End If
                Next n
2:
                dateiname = zuN
                ue1 = ""

                ' Splits at the last dot in the path into stem and extension ue1, using the n left
                ' by the scan for the strip. Example: C:\Bilder\Haus.jpg has no parenthesis, so
                ' dateiname becomes C:\Bilder\Haus and ue1 becomes jpg.
                k = Len(zuN)
                Do While k >= 1
                    If Strings.Right(Strings.Left(zuN, k), 1) = "." Then
                        dateiname = Strings.Left(zuN, k - 1)
                        If fehler_zuN = 1 AndAlso dateiname.EndsWith(" (" & Strings.Right(Str(n), Len(Str(n)) - 1) & ")", StringComparison.Ordinal) Then
                            dateiname = Strings.Left(dateiname, Len(dateiname) - Len(" (" & Strings.Right(Str(n), Len(Str(n)) - 1) & ")"))
                        End If
                        ue1 = Strings.Right(zuN, Len(zuN) - k)
                        GoTo 3
                    End If
                    k = k - 1
                Loop
                ' Reached only when the path has no dot, so the whole path is the stem and no
                ' extension is appended.
                If fehler_zuN = 1 AndAlso dateiname.EndsWith(" (" & Strings.Right(Str(n), Len(Str(n)) - 1) & ")", StringComparison.Ordinal) Then
                    dateiname = Strings.Left(dateiname, Len(dateiname) - Len(" (" & Strings.Right(Str(n), Len(Str(n)) - 1) & ")"))
                Else
                    n = 2
                End If
3:
                Dim s As String
                s = ""
                ' Tries stem (2), stem (3) and so on, stopping at the first name that is neither
                ' an existing file nor a directory. Example: if Haus (2).jpg exists, s becomes
                ' C:\Bilder\Haus (3).jpg. If every number up to 99999 is taken, the application
                ' exits instead of copying.
                For n = 2 To 100000
                    If n > 99999 Then
                        If Form4.lang.Text = "1" Then
                            MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
                        Else
                            MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
                        End If
                        Application.Exit()
                        Exit Sub
                    End If
                    s = dateiname + " (" + Strings.Right(Str(n), Len(Str(n)) - 1) + ")"
                    If Len(ue1) > 0 Then s = s + "." + ue1

                    Dim flag
                    flag = 0
                    If My.Computer.FileSystem.FileExists(s) Then
                        flag = 1
                    End If
                    If My.Computer.FileSystem.DirectoryExists(s) Then
                        flag = 1
                    End If
                    If flag = 0 Then Exit For
                Next n
                Err.Clear()
                ' Copies without overwriting; under On Error Resume Next a failed copy only sets
                ' failFlag, and the loop continues with the next file.
                FileIO.FileSystem.CopyFile(Form4.Sammelkorb_work.Items(i).ToString, s)
                If Err.Number > 0 Then
                    failFlag = 1
                End If
                ' Progress is added after each attempt, whether or not the copy succeeded.
                zuFgesamt = zuFgesamt + zuF
                ProgressBar1.Value = Fix(zuFgesamt / 100000)
                My.Application.DoEvents()
                ' Holds here between files while paused. DoEvents keeps the form responsive so
                ' Button1, Button2 or closing the window can reset pause to 0. A cancel also
                ' clears pause, which is why the abbruch check follows.
                If pause = 1 Then
                    Do While True
                        My.Application.DoEvents()
                        If pause = 0 Then Exit Do
                    Loop
                End If

                If abbruch = 1 Then GoTo 20
            Next i
        Else
            For i = 0 To Form4.Sammelkorb_work.Items.Count - 1
                zuF = FileLen(Form4.Sammelkorb_work.Items(i).ToString)
                If Me.Text = "Verschieben" Or Me.Text = "Move" Then
                    If Form4.lang.Text = "1" Then
                        Label1.Text = "Moving " + Form4.Sammelkorb_work.Items(i).ToString + " to " + zielverzeichnis + "..."
                    Else
                        Label1.Text = "Verschiebe " + Form4.Sammelkorb_work.Items(i).ToString + " nach " + zielverzeichnis + "..."
                    End If
                Else
                    If Form4.lang.Text = "1" Then
                        Label1.Text = "Copying " + Form4.Sammelkorb_work.Items(i).ToString + " to " + zielverzeichnis + "..."
                    Else
                        Label1.Text = "Kopiere " + Form4.Sammelkorb_work.Items(i).ToString + " nach " + zielverzeichnis + "..."
                    End If
                End If
                Refresh()
                Dim dateiname As String
                dateiname = ""
                ' Takes everything after the last backslash as the bare file name to append to the
                ' target folder.
                For inn = Len(Form4.Sammelkorb_work.Items(i).ToString) To 1 Step -1
                    If Strings.Right(Strings.Left(Form4.Sammelkorb_work.Items(i).ToString, inn), 1) = "\" Then
                        dateiname = Strings.Right(Form4.Sammelkorb_work.Items(i).ToString, Len(Form4.Sammelkorb_work.Items(i).ToString) - inn)
                        Exit For
                    End If
                Next inn
5:
                ' An existing target leads to the overwrite prompt unless overwrite-all is active.
                ' Cancel ends the run, No skips this file without adding its size to the progress
                ' total, and Yes counts toward gefunden.
                If IO.File.Exists(zielverzeichnis & dateiname) Then
                    If Not gefunden = -99 Then
                        Cursor = Cursors.Arrow
                        If Form4.lang.Text = "1" Then
                            abbruch_flag = MsgBox("A file with the name """ + zielverzeichnis + dateiname + """ already exists. Do you want to overwrite it?", 3 + 32, "File already exists")
                        Else
                            abbruch_flag = MsgBox("Es existiert bereits eine Datei mit dem Namen """ + zielverzeichnis + dateiname + """. Soll sie überschrieben werden?", 3 + 32, "Datei existiert bereits")
                        End If
                        Cursor = Cursors.WaitCursor
                        If abbruch_flag = MsgBoxResult.Cancel Then
                            abbruch = 1
                            GoTo 20
                        ElseIf abbruch_flag = MsgBoxResult.No Then
                            GoTo 10
                        End If
                        gefunden = gefunden + 1
                        ' Asked after the third Yes from the start value 5, and after eight
                        ' further Yes answers once reset to 0. Yes switches to -99, No keeps the
                        ' per-file prompt, and Cancel ends the run.
                        If gefunden > 7 Then
                            gefunden = 0
                            If Form4.lang.Text = "1" Then
                                abbruch_flag = MsgBox("Do you want to overwrite all other files?", 3 + 32, "File already exists")
                            Else
                                abbruch_flag = MsgBox("Sollen alle weiteren Dateien überschrieben werden?", 3 + 32, "Datei existiert bereits")
                            End If
                            If abbruch_flag = MsgBoxResult.Cancel Then
                                abbruch = 1
                                GoTo 20
                            ElseIf abbruch_flag = MsgBoxResult.Yes Then
                                gefunden = -99
                            End If
                        End If
                        ' Resetting attributes to Normal keeps a read-only target from blocking
                        ' the overwriting call below.
                        IO.File.SetAttributes((zielverzeichnis + dateiname), FileAttribute.Normal)
                    End If
                End If
                ' In overwrite-all mode the prompt block is skipped, so the attribute reset
                ' happens here instead.
                If gefunden = -99 Then
                    IO.File.SetAttributes((zielverzeichnis + dateiname), FileAttribute.Normal)
                End If
                Err.Clear()
                ' A failed move ends the whole run with abbruch = 2, while a failed copy only sets
                ' failFlag.
                If Me.Text = "Verschieben" Or Me.Text = "Move" Then
                    FileIO.FileSystem.MoveFile(Form4.Sammelkorb_work.Items(i).ToString, zielverzeichnis & dateiname, True)
                    If Err.Number > 0 Then
                        abbruch = 2
                        GoTo 20
                    End If
                Else
                    FileIO.FileSystem.CopyFile(Form4.Sammelkorb_work.Items(i).ToString, zielverzeichnis & dateiname, True)
                    If Err.Number > 0 Then
                        failFlag = 1
                    End If
                End If
                zuFgesamt = zuFgesamt + zuF
                ProgressBar1.Value = Fix(zuFgesamt / 100000)
                My.Application.DoEvents()
                If pause = 1 Then
                    Do While True
                        My.Application.DoEvents()
                        If pause = 0 Then Exit Do
                    Loop
                End If

                If abbruch = 1 Then GoTo 20
10:
                ProgressBar1.Refresh()
            Next i
        End If
15:
        ' Skipped files never add to zuFgesamt, so the bar is set full here. If the total size is
        ' under 100000 bytes the maximum is 0, so the bar becomes 1 of 1 to show as full.
        ProgressBar1.Value = ProgressBar1.Maximum
        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If
        ' Timer2 switches itself off on its first tick, so this loop waits one Timer2 interval and
        ' the full bar stays visible before the form closes.
        Timer2.Enabled = True
        Do
            System.Windows.Forms.Application.DoEvents()
        Loop Until Timer2.Enabled = False
        ' Reached only when no jump to label 20 happened, so the run counts as successful even if
        ' Cancel was clicked during the wait above.
        abbruch = 0
20:
        Cursor = Cursors.Arrow
        ' Form3.extSignalAuswertung receives 1 after success and 0 after a failed move; after a
        ' cancel it is not called.
        If abbruch = 0 Then Form3.extSignalAuswertung(1)
        If abbruch = 1 Then
            If Form4.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        If abbruch = 2 Then
            Form3.extSignalAuswertung(0)
            If Form4.lang.Text = "1" Then
                MsgBox("An error occurred. The process is aborted.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Es trat ein Fehler auf. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        ' The failure message is chosen by the title, with or without the paused suffix.
        If Me.Text.StartsWith("Kopieren") And failFlag = 1 Then MsgBox("Mindestens eine Datei konnte nicht kopiert werden.", 16, "Kopieren")
        If Me.Text.StartsWith("Copy") And failFlag = 1 Then MsgBox("At least one file could not be copied.", 16, "Copy")
        If Me.Text.StartsWith("Duplizieren") And failFlag = 1 Then MsgBox("Mindestens eine Datei konnte nicht dupliziert werden.", 16, "Duplizieren")
        If Me.Text.StartsWith("Duplicate") And failFlag = 1 Then MsgBox("At least one file could not be duplicated.", 16, "Duplicate")
        ' inside is cleared before Close so Form15_FormClosing lets the window close instead of
        ' treating it as a cancel.
        inside = 0
        Me.Hide()
        Form3.Activate()
        Me.Close()
    End Sub

    ''' <summary>
    ''' p selects the mode: 0 copy, 1 duplicate, 2 move. Any other value keeps the previous title,
    ''' which then decides the mode. Button2 is relabelled only for English. Timer1 is enabled last,
    ''' so the work begins on its first tick after this returns.
    ''' </summary>
    Sub initForm(p)
        On Error Resume Next
        abbruch = 0
        inside = 1

        If p = 0 Then
            If Form4.lang.Text = "1" Then
                Me.Text = "Copy"
                Label1.Text = "Copying is being prepared..."
                Button2.Text = "Cancel"
            Else
                Me.Text = "Kopieren"
                Label1.Text = "Kopieren wird vorbereitet..."
            End If
        End If
        If p = 1 Then
            If Form4.lang.Text = "1" Then
                Me.Text = "Duplicate"
                Label1.Text = "Duplicating is being prepared..."
                Button2.Text = "Cancel"
            Else
                Me.Text = "Duplizieren"
                Label1.Text = "Duplizieren wird vorbereitet..."
            End If
        End If
        If p = 2 Then
            If Form4.lang.Text = "1" Then
                Me.Text = "Move"
                Label1.Text = "Moving is being prepared..."
                Button2.Text = "Cancel"
            Else
                Me.Text = "Verschieben"
                Label1.Text = "Verschieben wird vorbereitet..."
            End If
        End If

        ProgressBar1.Value = 0
        pause = 0
        ' The background color follows Form60 only when its isOn field reads 1.
        If Form60.isOn.Text = "1" Then
            BackColor = Form60.BackColor
        End If
        Timer3.Enabled = True
        Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Clearing pause releases the pause loop so the worker reaches its abbruch check after the
        ' current file, and clearing inside lets the window close afterwards.
        abbruch = 1
        pause = 0
        inside = 0
    End Sub

    Private Sub Form15_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' While running, closing is refused and turned into a cancel; the worker finishes the
        ' current file, jumps to label 20 and closes the form itself.
        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Disabling the timer is what ends the wait loop in Timer1_Tick.
        Timer2.Enabled = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Toggles pause and adds or removes the paused suffix on the title. The move branch
        ' compares the exact title for each file, and the loop holds until pause is 0, so unless
        ' the run was cancelled the plain title is back before the next file starts.
        If pause = 1 Then
            pause = 0
            If Me.Text = "Kopieren (pausiert)" Then Me.Text = "Kopieren"
            If Me.Text = "Copy (paused)" Then Me.Text = "Copy"
            If Me.Text = "Duplizieren (pausiert)" Then Me.Text = "Duplizieren"
            If Me.Text = "Duplicate (paused)" Then Me.Text = "Duplicate"
            If Me.Text = "Verschieben (pausiert)" Then Me.Text = "Verschieben"
            If Me.Text = "Move (paused)" Then Me.Text = "Move"
        Else
            pause = 1
            If Me.Text = "Kopieren" Then Me.Text = "Kopieren (pausiert)"
            If Me.Text = "Copy" Then Me.Text = "Copy (paused)"
            If Me.Text = "Duplizieren" Then Me.Text = "Duplizieren (pausiert)"
            If Me.Text = "Duplicate" Then Me.Text = "Duplicate (paused)"
            If Me.Text = "Verschieben" Then Me.Text = "Verschieben (pausiert)"
            If Me.Text = "Move" Then Me.Text = "Move (paused)"

        End If
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        ' Runs once after initForm, moving focus to focusPanel.
        focusPanel.Focus()
    End Sub

    Private Sub Form15_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

End Class
