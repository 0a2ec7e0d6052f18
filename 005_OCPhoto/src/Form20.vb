''' <summary>
''' Batch-renames every path listed in Form4.Sammelkorb_work to one base name plus a running number,
''' keeping each file's folder and extension. initForm must be called before the form is used: it
''' sets the captions, restores the leading-zeros choice, draws the first preview and starts a
''' one-shot timer that focuses the name box. showPreview runs again whenever the name or either
''' checkbox changes. Button1 checks the input, saves the leading-zeros choice, renames the files in
''' list order, then hands control back to Form3 so it can re-read its listing.
''' </summary>
Public Class Form20
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' An empty name is blocked only when bracket numbering is on; without brackets an empty
        ' name gives files named by the number alone, such as "1.jpg".
        If TextBox2.Text = "" And CheckBox1.Checked = True Then
            If Form4.lang.Text = "1" Then
                MsgBox("You must fill the field ""New file name"" before you can continue.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If

        ' The setting is deleted first and rewritten only when the box is checked, so "unchecked"
        ' is stored as the setting being absent, which initForm reads back as its default 0.
        DeleteSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros")
        If CheckBox2.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros", 1)
        End If

        Dim errFlag As Integer
        Dim FormatString As String = ""
        Dim file_ext As String
        Dim di_path As String
        If CheckBox2.Checked = True Then
            ' The padding width is the number of digits in the item count: 150 items gives "150",
            ' length 3, so "D3", and item 7 becomes "007". A one-digit count leaves FormatString
            ' empty, which gives the plain number.
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 2 Then
                FormatString = "D2"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 3 Then
                FormatString = "D3"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 4 Then
                FormatString = "D4"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 5 Then
                FormatString = "D5"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 6 Then
                FormatString = "D6"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 7 Then
                FormatString = "D7"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 8 Then
                FormatString = "D8"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 9 Then
                FormatString = "D9"
            End If
        End If

        errFlag = 0
        ' Numbering is i + 1, so the first item in the list gets 1.
        For i = 0 To Form4.Sammelkorb_work.Items.Count - 1
            file_ext = ""
            ' Scans backward for the last "." after the last "\", and the text after it becomes
            ' the extension. For "C:\a\b.c.jpg" it stops at the dot before "jpg". If a "\" comes
            ' first, or there is no dot, file_ext stays empty.
            For m = Len(Form4.Sammelkorb_work.Items(i).ToString) To 1 Step -1
                If Strings.Right(Strings.Left(Form4.Sammelkorb_work.Items(i).ToString, m), 1) = "\" Then Exit For
                If Strings.Right(Strings.Left(Form4.Sammelkorb_work.Items(i).ToString, m), 1) = "." Then
                    file_ext = Strings.Right(Form4.Sammelkorb_work.Items(i).ToString, Len(Form4.Sammelkorb_work.Items(i).ToString) - m)
                    Exit For
                End If
            Next
            ' Keeps everything up to and including the last "\" as the folder, e.g. "C:\a\b.jpg"
            ' gives "C:\a\". A path with no "\" never reaches label 10; it shows the error and
            ' exits the application.
            For m = Len(Form4.Sammelkorb_work.Items(i).ToString) To 1 Step -1
                If Strings.Right(Strings.Left(Form4.Sammelkorb_work.Items(i).ToString, m), 1) = "\" Then
                    di_path = Strings.Left(Form4.Sammelkorb_work.Items(i).ToString, m)
                    GoTo 10
                End If
            Next
            If Form4.lang.Text = "1" Then
                MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, Me.Text)
            End If
            Application.Exit()
10:
            If CheckBox1.Checked = True Then
                ' Example: name "Trip", the third of 12 items with leading zeros gives "C:\a\Trip
                ' (03).jpg", or "C:\a\Trip03.jpg" without brackets. An item with no extension
                ' still ends in ".".
                di_path = di_path & TextBox2.Text & " (" & (i + 1).ToString(FormatString) & ")." & file_ext
            Else
                di_path = di_path & TextBox2.Text & (i + 1).ToString(FormatString) & "." & file_ext
            End If

            ' Cleared so errFlag reflects setWaitAfterRefreshNow and Rename. A failing Rename sets
            ' errFlag, and the loop goes on with the next file.
            Err().Clear()
            Form3.setWaitAfterRefreshNow()
            If Err().Number > 0 Then errFlag = 1
            Rename(Form4.Sammelkorb_work.Items(i).ToString, di_path)
            If Err().Number > 0 Then errFlag = 1
        Next

        ' After the loop, a single message reports that at least one file failed, whichever files
        ' those were.
        If errFlag = 1 Then
            If Form4.lang.Text = "1" Then
                MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If

        ' The form is hidden before Form3 is activated and re-reads its listing with
        ' EinlesenLokal, and it is closed only after that.
        Me.Hide()
        Form3.Activate()
        Form3.EinlesenLokal()
        Me.Close()
    End Sub
    Private Sub TextBox2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        ' Selecting the whole name lets typing replace it at once.
        TextBox2.SelectAll()
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        On Error Resume Next
        showPreview()
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        showPreview()
    End Sub
    Sub showPreview()
        On Error Resume Next
        Dim FormatString As String = ""
        If CheckBox2.Checked = True Then
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 2 Then
                FormatString = "D2"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 3 Then
                FormatString = "D3"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 4 Then
                FormatString = "D4"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 5 Then
                FormatString = "D5"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 6 Then
                FormatString = "D6"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 7 Then
                FormatString = "D7"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 8 Then
                FormatString = "D8"
            End If
            If Len((Form4.Sammelkorb_work.Items.Count).ToString) = 9 Then
                FormatString = "D9"
            End If
        End If

        ' Uses the same padding rule as the rename but always shows ".jpg", whatever extensions
        ' the files really have, and only the first two numbers.
        If CheckBox1.Checked = True Then
            TextBox1.Text = TextBox2.Text & " (" & (1).ToString(FormatString) & ").jpg" & vbCrLf & TextBox2.Text & " (" & (2).ToString(FormatString) & ").jpg" & vbCrLf & "..."
        Else
            TextBox1.Text = TextBox2.Text & (1).ToString(FormatString) & ".jpg" & vbCrLf & TextBox2.Text & (2).ToString(FormatString) & ".jpg" & vbCrLf & "..."
        End If
    End Sub
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form4.lang.Text = "1" Then
            ' The help program is run from the application folder, with its path in quotes so that
            ' spaces in the path do no harm. The argument gets an "EN" suffix only for language
            ' "1".
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 50EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 50", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Sub initForm()
        On Error Resume Next
        ' Checking the box here raises CheckedChanged, which redraws the preview.
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros", 0) = 1 Then CheckBox2.Checked = True

        ' English captions are set only for language "1"; otherwise the captions set in the
        ' designer stay.
        If Form4.lang.Text = "1" Then
            Me.Text = "Rename"
            Button2.Text = "Cancel"
            Label2.Text = "New file name (without file extension):"
            Label3.Text = "Preview:"
            CheckBox1.Text = "&Numbering in brackets"
            CheckBox2.Text = "&Use leading zeros"
        End If

        ' A stored Font_Size of 9 or more gives the preview box a 9-point font, anything else 8
        ' points.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            TextBox1.Font = New Font(TextBox1.Font.Name, 9)
        Else
            TextBox1.Font = New Font(TextBox1.Font.Name, 8)
        End If

        ' The back colour is copied from Form60 only when its isOn text is "1".
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If

        showPreview()
        ' Focus is moved to the name box by the timer rather than directly here. The Tick handler
        ' disables the timer first, so it runs only once.
        Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        TextBox2.Focus()
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        showPreview()
    End Sub

    Private Sub Form20_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
