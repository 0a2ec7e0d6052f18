''' <summary>
''' Shows an "EXIF Data" window. initForm sets the title language, the ListBox1 font size and the
''' optional Form64 background color. It then starts a one-shot timer that moves focus to ListBox1.
''' The Help menu starts OCHelp.exe with topic 77.
''' </summary>
Public Class Form62
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            ' The quotes keep the executable path one argument when the application folder
            ' contains spaces; "EN" selects the English topic.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" " & "77EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" " & "77", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "EXIF Data"
        End If
        ' Font_Size defaults to 8 when unset; any stored value of 9 or more gives size 9, e.g. 12
        ' gives 9 and 8 gives 8.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListBox1.Font = New Font(ListBox1.Font.Name, 9)
        Else
            ListBox1.Font = New Font(ListBox1.Font.Name, 8)
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ListBox1.Focus()
    End Sub
    Private Sub Form62_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
