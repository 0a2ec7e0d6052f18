' Records microphone audio through the winmm MCI waveaudio device under the alias capture, saves
' it as a WAV file and plays it back, with labels switched between English and German by
' Form1.lang. Button1 toggles recording: starting opens and configures the device and starts
' Timer1, which counts elapsed seconds into Label1; stopping saves through SaveFileDialog1 and
' keeps the path in lastDN for playback by LinkLabel1, whose elapsed time Timer2 shows in the
' title until it reaches countSec. Timer3 writes the current hour and minute to the registry, Load
' exits the application when it finds the stamp of the current minute, and FormClosing deletes the
' stamp unless Load did that exit.
Imports System.Media
Imports System.Text

Public Class Form37
    ''' <summary>
    ''' Set to 1 once closing has begun, so a repeated FormClosing returns at once.
    ''' </summary>
    Dim quitNow
    ''' <summary>
    ''' Sends a text command to Windows MCI; every call here passes no return buffer and ignores the
    ''' returned error code.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("winmm.dll")> Private Shared Function mciSendString(ByVal command As String, ByVal buffer As StringBuilder, ByVal bufferSize As Integer, ByVal hwndCallback As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Whole seconds recorded, raised by Timer1 and used by Timer2 to know when playback should be
    ''' over.
    ''' </summary>
    Dim countSec
    ''' <summary>
    ''' Value of Now.Second at the last count, so Timer1 counts only when the wall-clock second
    ''' changes.
    ''' </summary>
    Dim countSecLast
    ''' <summary>
    ''' Next playback second to show in the title.
    ''' </summary>
    Dim countSecPlay
    ''' <summary>
    ''' Now.Second at the last title update; 99 forces the first Timer2 tick to update, since a
    ''' second is never 99.
    ''' </summary>
    Dim countSecPlayLast
    Dim recordingNow
    ''' <summary>
    ''' Path of the last saved recording, played back by LinkLabel1.
    ''' </summary>
    Dim lastDN As String
    ''' <summary>
    ''' 1 when Load found the current minute's stamp and exited; it keeps FormClosing from deleting
    ''' that stamp.
    ''' </summary>
    Dim lastTS0
    ''' <summary>
    ''' Last "HH:mm" stamp written by Timer3, so the registry is written only when the minute
    ''' changes.
    ''' </summary>
    Dim lastTS As String

    Private Sub Form37_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono, Application.Exit raises this event again; the second pass ends here.
        If quitNow = 1 Then Exit Sub
        ' Closing during a recording needs confirmation; answering No cancels the close and leaves
        ' the recording running.
        If recordingNow = 1 Then
            Dim ans 'Yes/No-Variable initialisieren
            If Form1.lang.Text = "1" Then
                ans = MsgBox("A recording is in progress. If you want to quit however?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            Else
                ans = MsgBox("Zurzeit läuft eine Aufnahme. Möchten Sie trotzdem beenden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            End If
            If ans = MsgBoxResult.Yes Then
            Else
                e.Cancel = True
                Exit Sub
            End If
            recordingNow = 0
        End If
        ' Stopping Timer3 first keeps it from writing the stamp again after it is deleted below.
        Timer3.Enabled = False
        If lastTS0 = 1 Then
        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "audiorec")
        End If
        quitNow = 1
        Application.Exit()
    End Sub

    Private Sub Form37_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next

        ' TimeString is "HH:mm:ss", so Left 5 is "HH:mm"; a stored stamp equal to it was written
        ' within this minute by Timer3, and this launch exits instead of showing the form.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "audiorec", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
            Exit Sub
        End If

        ' Scales the square background by dpiMeasure.Width as a percentage, e.g. 125 gives 625 by
        ' 625 pixels.
        BackgroundImage = New Bitmap(BackgroundImage, Fix(500 * (dpiMeasure.Width / 100)), Fix(500 * (dpiMeasure.Width / 100)))

        Icon = Form1.Icon
        Timer3.Enabled = True
        ' Only English needs texts set here; otherwise the form keeps the texts it already has.
        If Form1.lang.Text = "1" Then
            Me.Text = "Audio Recording"
            LinkLabel1.Text = "Playback recording"
            LinkLabel2.Text = "Create another recording"
            LinkLabel3.Text = "Select recording quality"
            SaveFileDialog1.Title = "Save As"
        End If
        resizing()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' A click while recording stops and saves it; otherwise the code after this block starts a
        ' new recording.
        If recordingNow = 1 Then
            Timer1.Enabled = False
            recordingNow = 0
            mciSendString("stop capture", Nothing, 0, 0)
10:
            If Form1.lang.Text = "1" Then
                SaveFileDialog1.Filter = "Wave Audio (*.wav)|*.wav|All Files (*.*)|*.*"
            Else
                SaveFileDialog1.Filter = "Wave-Audio (*.wav)|*.wav|Alle Dateien (*.*)|*.*"
            End If
            SaveFileDialog1.DefaultExt = "*.wav"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                lastDN = SaveFileDialog1.FileName
                ' Success is judged by the file on disk rather than by the MCI return value.
                mciSendString("save capture """ & lastDN & """", Nothing, 0, 0)
                Dim saveStatus As Integer = 0
                If Not IO.File.Exists(lastDN) Then
                    saveStatus = 1
                Else
                    ' A canonical PCM WAV header is 44 bytes, so a file this small holds no
                    ' samples.
                    If FileLen(lastDN) <= 44 Then
                        saveStatus = 2
                    End If
                End If
                If saveStatus = 1 Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("An error occurred while saving. Please save this file in a different location to avoid data loss.", MsgBoxStyle.Critical, "Save As")
                    Else
                        MsgBox("Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.", MsgBoxStyle.Critical, "Speichern unter")
                    End If
                    GoTo 10
                End If
                ' The device is closed only once a file exists; a missing file jumps back before
                ' this so the capture can be saved elsewhere.
                mciSendString("close capture", Nothing, 0, 0)
                If saveStatus = 2 Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("An error occurred while recording.", MsgBoxStyle.Critical, "Save As")
                    Else
                        MsgBox("Bei der Aufnahme trat ein Fehler auf.", MsgBoxStyle.Critical, "Speichern unter")
                    End If
                    newRecording()
                    Exit Sub
                End If
                resizing()
                Label1.Text = ""
                ' Recording stays disabled until LinkLabel2 calls newRecording.
                Button1.Enabled = False
                LinkLabel1.Visible = True
                LinkLabel2.Visible = True
                LinkLabel3.Visible = False
                Exit Sub
            Else
                ' Cancelling the dialog asks whether to discard; No reopens the dialog.
                Dim ans 'Yes/No-Variable initialisieren
                If Form1.lang.Text = "1" Then
                    ans = MsgBox("Do you really want to discard the recording?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
                Else
                    ans = MsgBox("Möchten Sie die Aufnahme wirklich verwerfen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
                End If
                If ans = MsgBoxResult.Yes Then
                    LinkLabel3.Visible = True
                Else
                    GoTo 10
                End If
            End If

            ' Reached only after discarding, so the capture is closed without saving.
            mciSendString("close capture", Nothing, 0, 0)
            Label1.Text = "00:00:00"
            Exit Sub
        End If
        LinkLabel3.Visible = False
        recordingNow = 1
        ' Compared case-insensitively below; empty selects 48 kHz, while any other unmatched text
        ' sends no set command and leaves the format the device opened with.
        Dim recQuality As String = GetSetting("Operation Center x64 Platform", "Settings", "Rec_Quality", "")
        mciSendString("open new type waveaudio alias capture", Nothing, 0, 0)
        If LCase(recQuality) = "11.025 khz, 8 bit, mono" Then
            mciSendString("set capture alignment 1 bitspersample 8 samplespersec 11025 channels 1 bytespersec 11025 time format milliseconds format tag pcm", Nothing, 0, 0)
        End If
        If LCase(recQuality) = "32.000 khz, 16 bit, stereo" Then
            ' Alignment is channels times bitspersample over 8, 2 × 16 / 8 = 4, and bytespersec is
            ' samplespersec times alignment, 32000 × 4 = 128000.
            mciSendString("set capture alignment 4 bitspersample 16 samplespersec 32000 channels 2 bytespersec 128000 time format milliseconds format tag pcm", Nothing, 0, 0)
        End If
        If LCase(recQuality) = "44.100 khz, 16 bit, stereo" Then
            mciSendString("set capture alignment 4 bitspersample 16 samplespersec 44100 channels 2 bytespersec 176400 time format milliseconds format tag pcm", Nothing, 0, 0)
        End If
        If recQuality = "" Or LCase(recQuality) = "48.000 khz, 16 bit, stereo" Then
            mciSendString("set capture alignment 4 bitspersample 16 samplespersec 48000 channels 2 bytespersec 192000 time format milliseconds format tag pcm", Nothing, 0, 0)
        End If
        mciSendString("record capture", Nothing, 0, 0)
        ' Seconds restart at 0, counted from the current wall-clock second.
        countSec = 0
        countSecLast = Now.Second
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Counts once per change of the clock second, so Timer1 must tick at least once a second
        ' or seconds are lost; e.g. countSecLast 15 and a tick at second 16 give countSec 1.
        If countSecLast = Now.Second Then Exit Sub
        countSec = countSec + 1
        countSecLast = Now.Second

        Dim t As System.TimeSpan = System.TimeSpan.FromSeconds(countSec)
        ' Turning the span into a Date lets HH:mm:ss format it, e.g. 3725 seconds shows 01:02:05;
        ' from 24 hours on the hours wrap to 00.
        Dim d As Date = New Date(t.Ticks)
        Label1.Text = d.ToString("HH:mm:ss")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ' The link text itself holds the playing state, checked in both languages.
        If LinkLabel1.Text = "Stop playback" Or LinkLabel1.Text = "Wiedergabe beenden" Then
            Timer2.Enabled = False
            My.Computer.Audio.Stop()
            If Form1.lang.Text = "1" Then
                Me.Text = "Audio Recording"
                LinkLabel1.Text = "Playback recording"
            Else
                Me.Text = "Audioaufnahme"
                LinkLabel1.Text = "Aufnahme anhören"
            End If
            resizing()
            Exit Sub
        End If
        If Form1.lang.Text = "1" Then
            LinkLabel1.Text = "Stop playback"
        Else
            LinkLabel1.Text = "Wiedergabe beenden"
        End If
        resizing()
        ' Playback counting starts at second 1, which the first tick shows.
        countSecPlay = 1
        countSecPlayLast = 99
        If Form1.lang.Text = "1" Then
            Me.Text = "Audio Recording - 00:00:00"
        Else
            Me.Text = "Audioaufnahme - 00:00:00"
        End If
        ' Play with a path returns at once and plays in the background, so Timer2 tracks time by
        ' the clock, not by the end of playback.
        My.Computer.Audio.Play(lastDN)
        Timer2.Enabled = True
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        newRecording()
    End Sub

    Sub newRecording()
        On Error Resume Next
        ' Stops playback and its timer before returning the form to its ready state with Button1
        ' enabled and focused.
        My.Computer.Audio.Stop()
        Timer2.Enabled = False
        If Form1.lang.Text = "1" Then
            Me.Text = "Audio Recording"
            LinkLabel1.Text = "Playback recording"
        Else
            Me.Text = "Audioaufnahme"
            LinkLabel1.Text = "Aufnahme anhören"
        End If
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        LinkLabel3.Visible = True
        Button1.Enabled = True
        Label1.Text = "00:00:00"
        Button1.Focus()
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' While recording, Button2 stops and saves like Button1 instead of closing.
        If recordingNow = 1 Then
            Button1_Click(Me, e)
            Exit Sub
        End If
        ' Closing runs FormClosing, which exits the application.
        Me.Close()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If countSecPlayLast = Now.Second Then Exit Sub
        Dim t As System.TimeSpan = System.TimeSpan.FromSeconds(countSecPlay)
        Dim d As Date = New Date(t.Ticks)
        If Form1.lang.Text = "1" Then
            Me.Text = "Audio Recording - " & d.ToString("HH:mm:ss")
        Else
            Me.Text = "Audioaufnahme - " & d.ToString("HH:mm:ss")
        End If
        countSecPlay = countSecPlay + 1
        countSecPlayLast = Now.Second
        ' Ends when the counter passes countSec + 1; with countSec 3 the title shows 00:00:01 to
        ' 00:00:03, and on the next changed second 00:00:04 is set and at once replaced by the
        ' plain title.
        If countSecPlay > countSec + 1 Then
            Timer2.Enabled = False
            If Form1.lang.Text = "1" Then
                Me.Text = "Audio Recording"
                LinkLabel1.Text = "Playback recording"
            Else
                Me.Text = "Audioaufnahme"
                LinkLabel1.Text = "Aufnahme anhören"
            End If
            resizing()
        End If
    End Sub

    Sub resizing()
        On Error Resume Next
        ' Centres each control in widthMeasure.Width, e.g. width 400 and a 100-wide button give
        ' Left 150; callers run this after link texts change so the new widths are used.
        Button1.Left = (widthMeasure.Width / 2) - (Button1.Width / 2)
        Label1.Left = (widthMeasure.Width / 2) - (Label1.Width / 2)
        LinkLabel1.Left = (widthMeasure.Width / 2) - (LinkLabel1.Width / 2)
        LinkLabel2.Left = (widthMeasure.Width / 2) - (LinkLabel2.Width / 2)
        LinkLabel3.Left = (widthMeasure.Width / 2) - (LinkLabel3.Width / 2)
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ' initForm runs before the modal dialog opens; Button1 reads Rec_Quality only when the
        ' next recording starts.
        Form38.initForm()
        Form38.ShowDialog() 'Audio-Qualitätseinstellungen aufrufen
        Button1.Focus()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' Starts OCHelp.exe from the application folder with argument 48; the wait cursor shows
        ' only until Shell returns.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 48", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Writes the stamp only when the "HH:mm" part of the time changes, which is what Load
        ' compares against in a new launch.
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "audiorec", lastTS)
    End Sub
End Class
