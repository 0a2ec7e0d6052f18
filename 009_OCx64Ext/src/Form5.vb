' Records a short clip from the microphone through the winmm MCI string interface, plays it back,
' then resets the window. Button1 opens the capture device, sets the sample format named in
' Form38's combo box, starts recording and starts Timer1. After 100 Timer1 ticks the clip is saved
' to a temporary wav in WorkDir and played, and Timer2 then re-enables the controls. A disabled
' Button1 is the shared busy flag that FormClosing checks.
Imports System.Text
Imports System.Runtime.InteropServices

Public Class Form5
    ' deklarations for play/record .wav
    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendString" (ByVal command As String,
                          ByVal buffer As StringBuilder,
                          ByVal bufferSize As Integer,
                          ByVal hwndCallback As IntPtr) As Integer

    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\"
    ''' <summary>
    ''' Counts Timer1 ticks since recording started; Button1 resets it to 0, and recording stops
    ''' when it reaches exactly 100.
    ''' </summary>
    Dim recordingCnt
    Dim recordingNow = 0

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        '  # -Timer to check wether recording has ended or not
        On Error Resume Next
        recordingCnt = recordingCnt + 1
        ' The bar rises one step per tick but stops at 81, while the tick count runs on to 100.
        If ProgressBar1.Value <= 80 Then ProgressBar1.Value = ProgressBar1.Value + 1
        If recordingCnt = 100 Then
            Timer1.Enabled = False
            ProgressBar1.Refresh()
            mciSendString("stop capture", Nothing, 0, 0)
            ' Chr(34) wraps the path in quotes so spaces in the Documents path do not split the
            ' MCI command.
            mciSendString("save capture " & Chr(34) & WorkDir + "~mictest.wav" & Chr(34), Nothing, 0, 0)
            mciSendString("close capture", Nothing, 0, 0)
            ' WaitToComplete holds this handler until playback ends, so Timer2 is enabled only
            ' after the clip has played.
            My.Computer.Audio.Play(WorkDir + "~mictest.wav", AudioPlayMode.WaitToComplete)
            Timer2.Enabled = True
        End If
    End Sub
    '
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' reset progress bar and delete test file
        On Error Resume Next
        ProgressBar1.Value = 0
        My.Computer.FileSystem.DeleteFile(WorkDir + "~mictest.wav")
        ' start record
        Me.Cursor = Cursors.WaitCursor
        Button1.Enabled = False
        Refresh()
        mciSendString("open new type waveaudio alias capture", Nothing, 0, 0)
        Dim TxBTK As String = Form38.ComboBox1.Text
        ' LCase makes the match case-insensitive; any other non-empty text sends no set command.
        Select Case LCase(TxBTK)
            Case "11.025 khz, 8 bit, mono"
                mciSendString("set capture alignment 1 bitspersample 8 samplespersec 11025 channels 1 bytespersec 11025 time format milliseconds format tag pcm", Nothing, 0, 0)
            Case "32.000 khz, 16 bit, stereo"
                mciSendString("set capture alignment 4 bitspersample 16 samplespersec 32000 channels 2 bytespersec 128000 time format milliseconds format tag pcm", Nothing, 0, 0)
            Case "44.100 khz, 16 bit, stereo"
                mciSendString("set capture alignment 4 bitspersample 16 samplespersec 44100 channels 2 bytespersec 176400 time format milliseconds format tag pcm", Nothing, 0, 0)
        End Select
        ' An empty selection falls back to 48 kHz. In every branch bytespersec is samplespersec
        ' times alignment, for example 48000 × 4 = 192000.
        If TxBTK = "" Or LCase(TxBTK) = "48.000 khz, 16 bit, stereo" Then
            mciSendString("set capture alignment 4 bitspersample 16 samplespersec 48000 channels 2 bytespersec 192000 time format milliseconds format tag pcm", Nothing, 0, 0)
        End If
        '
        mciSendString("record capture", Nothing, 0, 0)
        ' The count is reset before Timer1 starts so each test runs the full 100 ticks.
        recordingCnt = 0
        Timer1.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        '  # -Timer to check wether playback has ended or not
        On Error Resume Next
        Timer2.Enabled = False
        Button1.Enabled = True
        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form5_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' If playback or record in action, closing is cancelled
        On Error Resume Next
        ' Button1 stays disabled from the start of recording until Timer2 fires, so closing is
        ' refused during recording or playback.
        If Button1.Enabled = False Then
            e.Cancel = True
        Else
            My.Computer.FileSystem.DeleteFile(WorkDir + "~mictest.wav")
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        ' call help function
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' The quotes around the path keep spaces intact, and 48 is passed to the help program as
        ' its argument.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 48", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' close form
        On Error Resume Next
        Me.Close()
    End Sub

    Sub initForm()
        ' -> init form to show correct language and color (e.d night desighn)
        On Error Resume Next
        If Form1.lang.Text = "1" Then Me.Text = "Test Microphone"
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor

        ' # ->delete old file tasks and reset progressbar
        ProgressBar1.Value = 0
        ' A missing file raises an error that On Error Resume Next skips.
        My.Computer.FileSystem.DeleteFile(WorkDir + "~mictest.wav")

    End Sub

End Class
