''' <summary>
''' Once the timer first ticks, plays the WAV file named in Form2's openFileWav box, and stops it
''' when the form closes. The form can be closed with Escape, and its background is rescaled to the
''' DPI measure on load.
''' </summary>
Public Class Form50
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling the timer first makes this a one-shot, so the sound starts once rather than on
        ' every interval.
        Timer1.Enabled = False
        Dim wavfile As New System.Media.SoundPlayer(Form2.openFileWav.Text)
        wavfile.Load()
        wavfile.Play()
    End Sub
    Sub fileStop()
        On Error Resume Next
        Dim wavfile As New System.Media.SoundPlayer(Form2.openFileWav.Text)
        wavfile.Load()
        wavfile.Stop()
        wavfile.Dispose()
    End Sub
    Private Sub Form50_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        fileStop()
    End Sub
    Private Sub Form50_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
    End Sub
    Private Sub Form50_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Both sides use dpiMeasure.Width, so the image becomes a square: a width of 150 gives 500
        ' × 1.5 = 750 by 750 pixels.
        Me.BackgroundImage = New Bitmap(Me.BackgroundImage, Fix(500 * (dpiMeasure.Width / 100)), Fix(500 * (dpiMeasure.Width / 100)))
    End Sub
End Class
