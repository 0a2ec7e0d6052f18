' Duplicates the entries selected in one of Form1's two list views into the same folder, each
' under the first free name with a " (n)" suffix, while showing progress and allowing pause and
' cancel. initForm resets the flags and enables Timer1, whose single tick runs the whole job. That
' tick sums sizes for the progress bar, then for each entry strips any existing " (n)" suffix and
' extension, searches for a free name, and copies the file. For a folder it instead hands Form2
' fields to Form5, shown modally. The buttons and FormClosing only set the pause and cancel flags,
' which the loop reads between DoEvents calls.
Imports System.IO

Public Class Form45
    ''' <summary>
    ''' abbruch is 0 while running, 1 on a user cancel and 2 after setAbbruch; pause is 1 while
    ''' paused; inside is 1 from initForm until the tick finishes, and blocks closing meanwhile.
    ''' </summary>
    Dim abbruch, pause, inside

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Any failing statement is skipped silently; copy failures are detected only through
        ' Err.Number after Err.Clear further down.
        On Error Resume Next
        Dim intFeedback As Integer, lngGesamtGroesse, lngKopiert As Long, y

        ' Disabled first so the DoEvents calls inside the loop cannot let this tick start a second
        ' run.
        Timer1.Enabled = False
        Form1.secPathCheck()
        Form1.startExtSignals()

        Dim iLast As Integer = -1
        Dim copy_target As String
        ' Fenster "2" selects the second pane (ListView2, Location_b), anything else the first;
        ' item names are appended directly, so the location text must already end with a
        ' separator.
        If Form2.Fenster.Text = "2" Then
            iLast = Form1.ListView2.SelectedItems.Count - 1
            copy_target = Form2.Location_b.Text
        Else
            iLast = Form1.ListView1.SelectedItems.Count - 1
            copy_target = Form2.Location.Text
        End If

        intFeedback = 0
        lngGesamtGroesse = 0
        lngKopiert = 0

        For i = 0 To iLast
            If Form2.Fenster.Text = "2" Then
                lngGesamtGroesse = lngGesamtGroesse + FileLen(Form2.Location_b.Text & Form1.ListView2.SelectedItems(i).Text)
            Else
                lngGesamtGroesse = lngGesamtGroesse + FileLen(Form2.Location.Text & Form1.ListView1.SelectedItems(i).Text)
            End If
        Next

        ' Sizes are counted in units of 100,000 bytes, e.g. 1,250,000 bytes total gives a maximum
        ' of 12; totals under 100,000 give 0, which is handled after the loop.
        ProgressBar1.Maximum = Fix(lngGesamtGroesse / 100000)
        ProgressBar1.Value = 0

        ' Fenster_Copy differing from Fenster ends the whole application at once through End.
        Form1.secPathCheck()
        'Prüfung ob zwei Fenster geöffnet sind unterbrechen
        If Form2.Fenster_Copy.Text = Form2.Fenster.Text Then
        Else
            End
        End If

        For i = 0 To iLast
            Dim Destcopy As String
            If Form2.Fenster.Text = "2" Then
                Destcopy = Form2.Location_b.Text & Form1.ListView2.SelectedItems(i).Text
            Else
                Destcopy = Form2.Location.Text & Form1.ListView1.SelectedItems(i).Text
            End If
            'Existiert das Ergebnis schon?
            Dim x = 0
            Dim Dateiname = Dir(Destcopy, vbReadOnly + vbHidden + vbSystem + vbDirectory)
            For y = 2 To 99999
                Dim aa = 0
                ' Str(3) gives " 3" and Right drops the leading space, so "Report (3).txt" matches
                ' " (3)", leaving x = 1 and y = 3; the leading " " added to the name also lets a
                ' name that starts with "(3)" match.
                aa = InStr(1, " " & Dateiname, " (" & Microsoft.VisualBasic.Right(Str(y), Len(Str(y)) - 1) & ")")
                If aa > 0 Then
                    x = 1
                    Exit For
                End If
            Next

8:
            'Endung ermitteln und von Dateinamen abtrennen (nur wenn Endung vorhanden ist)
            Dim outputFN As String
            outputFN = Destcopy
            Dim endung As String = ""
            ' For an existing file, the scan runs backward and stops at "\", so only a dot in the
            ' last path part counts: "C:\a\Report (3).txt" gives endung "txt" and, once the suffix
            ' is cut, outputFN "C:\a\Report"; it then jumps past the folder case.
            If File.Exists(Destcopy) = True Then
                For l As Integer = Len(Destcopy) To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Destcopy, l), 1) = "\" Then Exit For
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Destcopy, l), 1) = "." Then
                        outputFN = Microsoft.VisualBasic.Left(Destcopy, l - 1)
                        If x = 1 AndAlso outputFN.EndsWith(" (" & Microsoft.VisualBasic.Right(Str(y), Len(Str(y)) - 1) & ")", StringComparison.Ordinal) Then
                            outputFN = Microsoft.VisualBasic.Left(outputFN, Len(outputFN) - (Len(" (" & Microsoft.VisualBasic.Right(Str(y), Len(Str(y)) - 1) & ")")))
                        End If
                        endung = Microsoft.VisualBasic.Right(Destcopy, Len(Destcopy) - l)
                        GoTo 10
                    End If
                Next l
            End If
            ' Folders and files without a dot get the same suffix removal here; without a match
            ' outputFN stays the full source path.
            If x = 1 AndAlso outputFN.EndsWith(" (" & Microsoft.VisualBasic.Right(Str(y), Len(Str(y)) - 1) & ")", StringComparison.Ordinal) Then
                outputFN = Microsoft.VisualBasic.Left(outputFN, Len(outputFN) - (Len(" (" & Microsoft.VisualBasic.Right(Str(y), Len(Str(y)) - 1) & ")")))
            Else
                y = 2
            End If

10:
            Dim output As String = ""
            'Neuen Dateinamen bestimmen
            For y = 2 To 100000
                If y > 99999 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("An error occurred. Operation Center must be closed as a precaution.", vbCritical, Me.Text)
                    Else
                        MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", vbCritical, Me.Text)
                    End If
                    Application.Exit()
                    Exit Sub
                End If
                output = outputFN & " (" & Microsoft.VisualBasic.Right(Str(y), Len(Str(y)) - 1) & ")"
                If Len(endung) > 0 Then output = output & "." & endung
                Dim generateNew
                generateNew = 0
                If My.Computer.FileSystem.FileExists(output) Then generateNew = 1
                If My.Computer.FileSystem.DirectoryExists(output) Then generateNew = 1
                If generateNew = 0 Then Exit For
            Next y

            'Kopieren
            If Me.Text = "Duplizieren" Then Label1.Text = "Dupliziere " & Dir(Destcopy, vbReadOnly + vbHidden + vbSystem + vbDirectory) & " nach " & copy_target & "..."
            If Me.Text = "Duplicate" Then Label1.Text = "Duplicating " & Dir(Destcopy, vbReadOnly + vbHidden + vbSystem + vbDirectory) & " to " & copy_target & "..."
            ' Cleared so only an error raised by this CopyFile sets intFeedback.
            Err.Clear()
            If FileIO.FileSystem.FileExists(Destcopy) = True Then FileIO.FileSystem.CopyFile(Destcopy, output, True)
            If Err.Number > 0 Then
                intFeedback = 1
            End If

            'Ordner kopieren
            If FileIO.FileSystem.DirectoryExists(Destcopy) Then
                ' A folder gets an empty target first; Form5 then reads the target path, the list
                ' of direct children and the source path from Form2 fields, both paths with a
                ' trailing backslash.
                FileIO.FileSystem.CreateDirectory(output)

                Form2.DateiOpsZielpfad.Text = output
                ' The first Dir call with a pattern starts the listing, Dir() with no argument
                ' returns the next entry until it returns "", and "." and ".." are skipped.
                Dim FileInDirectory As String = Dir(Destcopy & "\*.*", vbNormal + vbReadOnly + vbHidden + vbSystem + vbDirectory)
                Form2.DateiOps.Items.Clear()
                While FileInDirectory <> ""
                    If FileInDirectory = "." Or FileInDirectory = ".." Then
                    Else
                        Form2.DateiOps.Items.Add(Destcopy & "\" & FileInDirectory)
                    End If
                    FileInDirectory = Dir()
                End While

                If Microsoft.VisualBasic.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then
                Else
                    Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
                End If
                Form2.duplicateSource.Text = Destcopy
                If Microsoft.VisualBasic.Right(Form2.duplicateSource.Text, 1) = "\" Then
                Else
                    Form2.duplicateSource.Text = Form2.duplicateSource.Text & "\"
                End If

                If Form2.lang.Text = "1" Then
                    Form5.Text = "Duplicate"
                    Form5.Label1.Text = "Duplicating is being prepared..."
                Else
                    Form5.Text = "Duplizieren"
                    Form5.Label1.Text = "Duplizieren wird vorbereitet..."
                End If
                Form5.PictureBox1.Image = PictureBox1.Image
                Form5.initForm()
                Form5.Label2.Text = ""
                Form5.CheckBox1.Visible = False
                ' ShowDialog blocks until Form5 closes, so each folder is finished before the next
                ' selected entry starts.
                Form5.ShowDialog()
            End If
            lngKopiert = lngKopiert + FileLen(Destcopy)

            ' Uses the same 100,000-byte unit as Maximum so the bar ends near full.
            ProgressBar1.Value = Fix(lngKopiert / 100000)
            My.Application.DoEvents()

            ' Busy-waits while pumping messages so Button1 or Button2 can change the flags;
            ' Button2 also clears pause, so a cancel ends this wait too.
            If pause = 1 Then
                Do
                    My.Application.DoEvents()
                    If pause = 0 Then Exit Do
                Loop
            End If

            ' Cancel is checked once per entry, after that entry is done, and skips the final
            ' Timer2 wait.
            If abbruch >= 1 Then GoTo 20
        Next

        ProgressBar1.Value = ProgressBar1.Maximum
        ' A zero maximum is raised to 1 so the bar still shows as full.
        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If
        ' Keeps the full bar visible until Timer2 ticks once and disables itself.
        Timer2.Enabled = True
        Do
            Application.DoEvents()
            If Timer2.Enabled = False Then Exit Do
        Loop

20:
        ' Drops the paused suffix from the title so the title checks below match.
        If Me.Text = "Duplizieren (pausiert)" Then Me.Text = "Duplizieren"
        If Me.Text = "Duplicate (paused)" Then Me.Text = "Duplicate"
        ' Only abbruch 1 shows the cancel message; 0 and 2 report the outcome to Form1, 0 for a
        ' failed copy and 1 for success.
        If abbruch = 1 Then
            If Me.Text = "Duplizieren" Then MsgBox("Abbruch durch Nutzer.", vbCritical, "Duplizieren")
            If Me.Text = "Duplicate" Then MsgBox("Cancelled by user.", vbCritical, "Duplicate")
        Else
            If intFeedback = 1 Then
                Form1.extSignalAuswertung(0)
            Else
                Form1.extSignalAuswertung(1)
            End If
        End If

        If Me.Text = "Duplizieren" And intFeedback = 1 Then MsgBox("Mindestens eine Datei konnte nicht dupliziert werden.", vbCritical, "Duplizieren")
        If Me.Text = "Duplicate" And intFeedback = 1 Then MsgBox("At least one file could not be duplicated.", vbCritical, "Duplicate")

        If Form2.Fenster.Text = "2" Then
            Form1.ListView2_GotFocus(Me, e)
        Else
            Form1.ListView1_GotFocus(Me, e)
        End If

        ' Cleared before Close so FormClosing lets the form close.
        inside = 0
        Form1.EinlesenLokal()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Must run before the job starts, since enabling Timer1 launches it; Timer3 moves the focus
    ''' once.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        abbruch = 0
        pause = 0
        inside = 1
        If Form2.lang.Text = "1" Then Button2.Text = "Cancel"
        ProgressBar1.Value = 0
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        Timer3.Enabled = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Also clears pause so a paused loop sees the cancel.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        abbruch = 1
        pause = 0
    End Sub

    ''' <summary>
    ''' Toggles pause and the title suffix; the German and English titles are kept apart.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If pause = 1 Then
            pause = 0
            If Me.Text = "Duplizieren (pausiert)" Then Me.Text = "Duplizieren"
            If Me.Text = "Duplicate (paused)" Then Me.Text = "Duplicate"
            Exit Sub
        End If
        pause = 1
        If Me.Text = "Duplizieren" Then Me.Text = "Duplizieren (pausiert)"
        If Me.Text = "Duplicate" Then Me.Text = "Duplicate (paused)"
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        focusPanel.Focus()
    End Sub

    ''' <summary>
    ''' Value 2 stops the loop after the current entry like a cancel, but shows no cancel message
    ''' and still reports the result.
    ''' </summary>
    Public Sub setAbbruch()
        abbruch = 2
    End Sub

    ''' <summary>
    ''' While the job runs, closing is refused and turned into a cancel; the tick closes the form
    ''' itself afterwards.
    ''' </summary>
    Private Sub Form45_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub

    Private Sub Form45_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
