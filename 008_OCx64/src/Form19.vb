''' <summary>
''' Lists an MD5 or SHA256 hash for each item selected in a list view of Form1, one line per item,
''' and marks folders instead of hashing them. initForm sets the captions from Form2.lang, picks the
''' font size from a saved setting, optionally copies Form64's colors, and then starts both timers.
''' Timer1 fills the text box and Timer2 moves focus to it. The hash type is read from the window
''' caption, and initForm always sets an MD5 caption. A SHA256 list therefore needs its caption
''' changed after initForm and before Timer1 ticks.
''' </summary>
Public Class Form19
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Close()
    End Sub

    Sub initForm()
        On Error Resume Next

        If Form2.lang.Text = "1" Then
            Text = "Show MD5"
            Button1.Text = "Close"
        Else
            Text = "MD5 zeigen"
        End If

        TextBox1.Text = ""
        ' Keeps the button at the right edge of Panel1; the Resize handler repeats this so it
        ' stays there.
        Button1.Left = Panel1.Width - Button1.Width

        Me.Icon = Form1.Icon

        ' The saved size comes from the registry with "8" as the default. Any value of 9 or more
        ' gives 9 points and anything lower gives 8, so "12" yields 9.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8")) >= 9 Then
            TextBox1.Font = New Font(TextBox1.Font.Name, 9)
        Else
            TextBox1.Font = New Font(TextBox1.Font.Name, 8)
        End If

        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor : TextBox1.BackColor = Form64.BackColor

        ' The timers postpone the hashing and focusing until the form's message loop runs, so the
        ' window can appear before the slow work starts.
        Timer1.Enabled = True
        Timer2.Enabled = True

    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Turns itself off first so the list is built once for each initForm call.
        Timer1.Enabled = False
        Cursor = Cursors.AppStarting

        TextBox1.Text = ""
        Dim i As Int32
        ' Fenster "2" makes it read ListView2 with the Location_b folder; any other value reads
        ' ListView1 with the Location folder. Each full path is the folder text followed by the
        ' item text.
        If Form2.Fenster.Text = "2" Then
            'MD5-Zeichenfolgen anzeigen, wenn sie über Datei=> MD5 erstellen aufgerufen wurde
            For i = 0 To (Form1.ListView2.SelectedItems.Count - 1)
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text) Then
                    If Form2.lang.Text = "1" Then
                        TextBox1.Text = TextBox1.Text & Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text & ": [Folder]" & vbCrLf
                    Else
                        TextBox1.Text = TextBox1.Text & Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text & ": [Ordner]" & vbCrLf
                    End If
                Else

                    ' The caption alone decides between SHA256 and MD5, so the English and German
                    ' SHA256 captions must match exactly.
                    If Me.Text = "SHA256 zeigen" Or Me.Text = "Show SHA256" Then
                        Form2.CalculateSHA256(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text)
                    Else
                        Form2.CalculateMD5(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text)
                    End If

                    ' Both Calculate methods leave their result in Form2.MD5, which is read back
                    ' here; a result of "00" is shown as a dash.
                    If Form2.MD5.Text = "00" Then Form2.MD5.Text = "–"
                    TextBox1.Text = TextBox1.Text & Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text & ": " & Form2.MD5.Text & vbCrLf
                End If
                ' Lets the window repaint and take input between hashes, so lines appear one at a
                ' time during long runs.
                Application.DoEvents()
            Next i
        Else
            'MD5-Zeichenfolgen anzeigen, wenn sie aus der MainForm aufgerufen wurde
            For i = 0 To (Form1.ListView1.SelectedItems.Count - 1)
                If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text) Then
                    If Form2.lang.Text = "1" Then
                        TextBox1.Text = TextBox1.Text & Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text & ": [Folder]" & vbCrLf
                    Else
                        TextBox1.Text = TextBox1.Text & Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text & ": [Ordner]" & vbCrLf
                    End If
                Else


                    If Me.Text = "SHA256 zeigen" Or Me.Text = "Show SHA256" Then
                        Form2.CalculateSHA256(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text)
                    Else
                        Form2.CalculateMD5(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text)
                    End If

                    If Form2.MD5.Text = "00" Then Form2.MD5.Text = "–"

                    TextBox1.Text = TextBox1.Text & Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text & ": " & Form2.MD5.Text & vbCrLf

                End If
                Application.DoEvents()
            Next i
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Form19_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        Button1.Left = Panel1.Width - Button1.Width
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        ' The help topic follows the same caption test. The executable path is quoted so a folder
        ' with spaces still works, and the topic number is passed as an argument.
        If Me.Text = "SHA256 zeigen" Or Me.Text = "Show SHA256" Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 68", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 43", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        TextBox1.Focus() 'Fokus setzen
    End Sub

    Private Sub Form19_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
