' Event handlers of the editor form for a bracket-balance check, a fade-in timer, reopening the
' current file in a new editor process, deleting whole selected lines, and a few small click and
' checkbox handlers. The bracket check moves a selection over a copy of the editor text in Form3's
' field and reports the result in English or German, depending on Form3.lang. The fade-in uses the
' shared counter mft, and reopening relies on the fields dateiName, isViewOnly and changed. The
' flag notNow keeps the two checkboxes in step without letting them update each other in a loop.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Keeps one running count per bracket kind: an opening bracket adds one and a closing bracket
    ''' subtracts one. Only the net difference is reported, not the position or order of the
    ''' brackets.
    ''' </summary>
    Private Sub AufOffeneKlammernPrüfenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AufOffeneKlammernPrüfenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Dim w As Integer
        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        Dim txt As String
        z = 0
        w = 0
        x = 0
        y = 0
        ' The text is copied into Form3's field so the selection can be moved one character at a
        ' time without changing the selection in RichTextBox1.
        Form3.bracketCheckField.Text = RichTextBox1.Text
        ' The loop runs up to and including Len. At that last index the selection is empty, so it
        ' matches no bracket.
        For z = 0 To Len(Form3.bracketCheckField.Text)
            Form3.bracketCheckField.SelectionStart = z
            Form3.bracketCheckField.SelectionLength = 1
            If Form3.bracketCheckField.SelectedText = "(" Then
                y = y + 1
            End If
            If Form3.bracketCheckField.SelectedText = "{" Then
                x = x + 1
            End If
            If Form3.bracketCheckField.SelectedText = "[" Then
                w = w + 1
            End If
            If Form3.bracketCheckField.SelectedText = ")" Then
                y = y - 1
            End If
            If Form3.bracketCheckField.SelectedText = "}" Then
                x = x - 1
            End If
            If Form3.bracketCheckField.SelectedText = "]" Then
                w = w - 1
            End If
        Next
        Form3.bracketCheckField.Text = ""
        Cursor = Cursors.Arrow
        txt = ""
        ' The sign is dropped, so surplus closing brackets are reported the same way as surplus
        ' opening ones. For example, "(()" leaves y=1 and "())" leaves y=-1, and both report 1.
        If y < 0 Then
            y = 0 - y
        End If
        If x < 0 Then
            x = 0 - x
        End If
        If w < 0 Then
            w = 0 - w
        End If
        ' Each kind that is out of balance adds its own line, such as "(  ) – 2", after the
        ' heading chosen below.
        If y > 0 Then
            txt = txt & vbNewLine & "(" + Space(2) + ") – " & y.ToString
        End If
        If x > 0 Then
            txt = txt & vbNewLine & "{" + Space(2) + "} – " & x.ToString
        End If
        If w > 0 Then
            txt = txt & vbNewLine & "[" + Space(2) + "] – " & w.ToString
        End If
        ' A language value of "1" selects the English texts. Any other value shows the German
        ' texts.
        If Form3.lang.Text = "1" Then
            If txt = "" Then
                txt = "No open brackets were found."
            Else
                txt = "Open brackets were found:" & txt
            End If
            MsgBox(txt, MsgBoxStyle.Information, "Check for Open Brackets")
        Else
            If txt = "" Then
                txt = "Es wurden keine offenen Klammern gefunden."
            Else
                txt = "Es wurden offene Klammern gefunden:" & txt
            End If
            MsgBox(txt, MsgBoxStyle.Information, "Auf offene Klammern prüfen")
        End If
    End Sub

    Private Sub Timer8_Tick(sender As System.Object, e As System.EventArgs) Handles Timer8.Tick
        On Error Resume Next
        ' Each tick raises the opacity by a tenth, so the fifth tick sets 0.5.
        mft = mft + 1
        If mft = 10 Then
            ' On the tenth tick the stored setting decides the final opacity: 0.99 if
            ' Main_Windows_transparent is 1, otherwise 1.0. The timer then stops.
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Opacity = 0.99
            Else
                Opacity = mft / 10
            End If
        Else
            Opacity = mft / 10
        End If
        If mft = 10 Then
            Timer8.Enabled = False
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left click clears the two text boxes.
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        TextBox2.Text = ""
        TextBox3.Text = ""
    End Sub

    Private Sub statusLabel_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles statusLabel.MouseDown
        On Error Resume Next
        ' Clicking the status label runs the same code as the editor gaining focus. The
        ' Abstand_unten handler below does the same.
        RichTextBox1_GotFocus(Me, e)
    End Sub

    Private Sub Abstand_unten_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Abstand_unten.MouseDown
        On Error Resume Next
        RichTextBox1_GotFocus(Me, e)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        ' The temporary flag is written before the new process is started.
        SaveSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 1)
        If isViewOnly = 1 Then
            ' The new instance gets the same file name, with "/v" appended while in view-only
            ' mode.
            Shell(("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" ") + dateiName + "/v", AppWinStyle.NormalFocus)
        Else
            Shell(("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" ") + dateiName, AppWinStyle.NormalFocus)
        End If
        ' The change marker is reset, and End then stops this process at once, leaving the new
        ' instance open.
        changed = 0
        End
    End Sub

    Private Sub Label14_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label14.MouseDown
        On Error Resume Next
        u8Label.Visible = False
    End Sub

    Private Sub WeitersuchenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WeitersuchenToolStripMenuItem.Click
        On Error Resume Next
        ' With no search text, this opens the search. Otherwise it repeats the search through
        ' Button1.
        If TextBox1.Text = "" Then
            SuchenToolStripMenuItem_Click(Me, e)
        Else
            Button1_Click(Me, e)
        End If
    End Sub

    Private Sub StrgYToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StrgYToolStripMenuItem.Click
        On Error Resume Next
        ' Cuts every line the selection touches. Nothing happens in read-only or CSV mode.
        If RichTextBox1.ReadOnly = True Then
            Exit Sub
        End If
        If isCSV = 1 Then
            Exit Sub
        End If
        Dim start1, line1 As Object, end1 As Integer, line2, length1 As Object
        Dim acl, n As Object
        Dim start1a

        start1 = RichTextBox1.SelectionStart
        line1 = RichTextBox1.GetLineFromCharIndex(RichTextBox1.SelectionStart)
        ' This is the index of the last selected character. With no selection it would be one
        ' before the caret, so it is clamped to the caret.
        end1 = RichTextBox1.SelectionStart + RichTextBox1.SelectionLength - 1
        If end1 < RichTextBox1.SelectionStart Then
            end1 = RichTextBox1.SelectionStart
        End If
        line2 = RichTextBox1.GetLineFromCharIndex(end1)
        length1 = RichTextBox1.SelectionLength
        acl = Len(RichTextBox1.Text)

        ' Finds the first character index on the first selected line.
        For n = 0 To Len(RichTextBox1.Text)
            If RichTextBox1.GetLineFromCharIndex(n) = line1 Then
                RichTextBox1.SelectionStart = n
                start1a = n
                Exit For
            End If
        Next
        ' Moves n to the first index past the last selected line. For "ab", newline, "cd",
        ' newline, "ef" with "b", newline, "c" selected (start 1, length 3), line1=0 and line2=1,
        ' so n stops at 6 and both full lines with their newlines are selected.
        For n = RichTextBox1.SelectionStart To Len(RichTextBox1.Text)
            If RichTextBox1.GetLineFromCharIndex(n) > line2 Then
                Exit For
            End If
        Next
        RichTextBox1.SelectionLength = n - start1a

        Ausschneiden()

        ' If the cut removed nothing, the original selection is put back.
        If Len(RichTextBox1.Text) = acl Then
            RichTextBox1.SelectionStart = start1
            RichTextBox1.SelectionLength = length1
        End If
    End Sub

    Private Sub u8Label_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles u8Label.MouseDown
        On Error Resume Next
        u8Label.Visible = False
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        ' notNow is raised while CheckBox1 is set, so any handler that checks the same flag
        ' returns early instead of copying the change back.
        If notNow = 1 Then
            Exit Sub
        End If
        notNow = 1
        CheckBox1.Checked = CheckBox2.Checked
        notNow = 0
    End Sub

End Class
