Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    Friend WithEvents Dateiname As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Line1 As System.Windows.Forms.Panel
    Friend WithEvents Line2 As System.Windows.Forms.Panel
    Friend WithEvents Line3 As System.Windows.Forms.Panel
    Friend WithEvents Line5 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tempField As System.Windows.Forms.PictureBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Line4 As System.Windows.Forms.Panel
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents focusPanel As System.Windows.Forms.Panel
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents buttonSize As System.Windows.Forms.PictureBox
    Friend WithEvents minSize As System.Windows.Forms.Panel
    Friend WithEvents dpiMeasure As System.Windows.Forms.Panel
    Friend WithEvents panel1DPI As System.Windows.Forms.PictureBox
    Friend WithEvents dpiMargin As System.Windows.Forms.PictureBox
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InDieZwischenablageKopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Untyped, so it holds an Object that starts as Nothing; it is set to 1 only just before
    ''' Application.Exit, and the closing handler compares it with 1 to skip the prompt and the
    ''' setting writes on the repeat pass.
    ''' </summary>
    Dim quitNow

    ''' <summary>
    ''' Runs on every close request: it asks about unsaved changes when Changes is 1, stores the
    ''' window state and bounds, then ends the whole application.
    ''' </summary>
    Private Sub Form29_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' With Resume Next, a failing MsgBox, Speichern or SaveSetting call does not stop the
        ' handler, so quitNow is still set and Application.Exit still reached.
        On Error Resume Next
        If quitNow = 1 Then
            ' Under Mono, Application.Exit raises this event again; the second pass ends here.
            Exit Sub
        Else
            ' Any value of Changes other than 1, including Nothing, skips the prompt.
            If Changes = 1 Then
                Dim var As Object

                ' The text of the lang label picks the prompt language: "1" gives English, any
                ' other value German.
                If Form1.lang.Text = "1" Then
                    ' The button constants add up: vbOKCancel (1) plus vbAbortRetryIgnore (2) is
                    ' 3, the value of vbYesNoCancel, and vbQuestion adds 32 for the icon, so the
                    ' box offers Yes, No and Cancel.
                    var = MsgBox("Do you want to save changes you have made?", vbOKCancel + vbQuestion + vbAbortRetryIgnore, "Edit")
                Else
                    var = MsgBox("Möchten Sie das geänderte Foto speichern?", vbOKCancel + vbQuestion + vbAbortRetryIgnore, "Bearbeiten")
                End If
                ' No drops the changes and falls through to the setting writes and the exit.
                If var = vbNo Then

                ElseIf var = vbCancel Then
                    e.Cancel = True
                    Exit Sub
                Else
                    ' Yes, the only remaining result, calls Speichern and then also cancels the
                    ' close, so the form stays open and nothing below runs on this pass.
                    Call Speichern()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
10:

            ' Skipping the minimized case means posp_windowstate only ever receives Normal (0) or
            ' Maximized (2).
            If Me.WindowState <> FormWindowState.Minimized Then

                SaveSetting("Operation Center x64 Platform", "Settings", "posp_windowstate", Me.WindowState)
                ' now save form bounds only if the window is not maximized
                If Me.WindowState = FormWindowState.Normal Then
                    ' Bounds are written only in the normal state, so closing while maximized
                    ' leaves the last normal-state bounds stored.
                    SaveSetting("Operation Center x64 Platform", "Settings", "posp_left", Me.Left)
                    SaveSetting("Operation Center x64 Platform", "Settings", "posp_top", Me.Top)
                    SaveSetting("Operation Center x64 Platform", "Settings", "posp_width", Me.Width)
                    SaveSetting("Operation Center x64 Platform", "Settings", "posp_height", Me.Height)
                End If
            End If
        End If
20:
        ' The flag has to be set before Exit, because Exit re-enters this handler and that pass
        ' must find it.
        quitNow = 1
        ' Application.Exit closes every open form of the application, not only this one.
        Application.Exit()
    End Sub
End Class
