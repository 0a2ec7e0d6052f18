' Lays out the editor window, handles the text box's events, runs the find and go-to panel, and
' copies text. Each Resize event restarts Timer1, and its tick calls Resizing once. Button3_Click,
' TextChanged and the panel-closing buttons reuse that same layout path. Shared fields carry state
' between handlers: isCSV switches find, go-to and copy between DataGridView1 and RichTextBox1,
' pasteIn picks the text box that Kopieren copies from, and noSyntaxUpdateNeeded decides on key
' release whether Timer2 is restarted. convertToViewOnly makes the window read-only by hiding or
' disabling editing commands.
Partial Public Class Form2
    Inherits Form


    Sub convertToViewOnly()
        On Error Resume Next

        ' The box becomes read-only first, so typing is blocked even if a later step fails and On
        ' Error Resume Next skips it.
        RichTextBox1.ReadOnly = True


        SpeichernToolStripMenuItem1.Visible = False
        SpeichernunterToolStripMenuItem.Visible = False
        RückgängigToolStripMenuItem1.Visible = False
        WiederholenToolStripMenuItem.Visible = False
        AusschneidenToolStripMenuItem1.Visible = False
        LöschenToolStripMenuItem1.Visible = False
        EinfügenToolStripMenuItem1.Visible = False
        ErsetzenToolStripMenuItem1.Visible = False
        EinfügenToolStripMenuItem2.Visible = False
        OhneFormatierungToolStripMenuItem.Visible = False
        ToolStripMenuItem8.Visible = False


        FormatToolStripMenuItem.Visible = False

        AnomalienKorrigierenToolStripMenuItem.Visible = False
        HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Visible = False
        ' The tab is removed by key rather than hidden. If no page has the key "TabPage2", nothing
        ' is removed.
        TabControl1.TabPages.RemoveByKey("TabPage2")
        ToolStripMenuItem1.Visible = False

        ToolStripMenuItem3.Visible = False
        SortierenToolStripMenuItem.Visible = False

        AuswahlvorÄnderungenSchützenToolStripMenuItem.Visible = False
        ProfessionelleBearbeitungToolStripMenuItem.Visible = False
        AufOffeneKlammernPrüfenToolStripMenuItem.Visible = False


        ' These three toolbar buttons are disabled rather than hidden, so they stay in place but
        ' cannot be clicked.
        ToolStripButton3.Enabled = False
        ToolStripButton4.Enabled = False
        ToolStripButton20.Enabled = False


        RückgängigToolStripMenuItem.Visible = False
        WiederholenToolStripMenuItem1.Visible = False
        ToolStripMenuItem9.Visible = False

        ToolStripMenuItem3.Visible = False
        AusschneidenToolStripMenuItem.Visible = False
        LöschenToolStripMenuItem.Visible = False
        EinfügenToolStripMenuItem.Visible = False

        ' When both registry values meet this condition (the "$$$" entry equals its own default
        ' and Day is above 21), four extra tool menus are disabled as well.
        If (GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21) Then
            ASCIICodeTabelleToolStripMenuItem.Enabled = False
            SymboleUndEmojisToolStripMenuItem.Enabled = False
            ErweiterteZwischenablageToolStripMenuItem.Enabled = False
            TextbausteineToolStripMenuItem.Enabled = False
        End If

        ' After the change, focus goes to the control that shows the document: the grid for CSV
        ' files, the text box otherwise.
        If (isCSV = 1) Then
            DataGridView1.Focus()
        Else
            RichTextBox1.Focus()
        End If

    End Sub

    Private Sub Form2_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        ' Toggling the timer off and on restarts its countdown. A stream of Resize events
        ' therefore leads to a single Resizing call, once Timer1's interval passes with no further
        ' Resize.
        Timer1.Enabled = False
        Timer1.Enabled = True

    End Sub

    Sub Resizing()
        On Error Resume Next

        Dim bez As Integer
        bez = Panel1.Width
        ' With the page-width limit on (the default is 1), the text box is centred at
        ' Form3.maxWidthMeasure.Width. It falls back to full width when the panel is narrower than
        ' 0.8185 of that width, or too narrow to centre it. Example: panel 1000, max 800 gives
        ' 1000 ≥ 654 and 500 − 400 = 100 ≥ 0, so width 800, Left 100, and the limiters sit at 100
        ' − their width and at 900.
        If (GetSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 1) = 1) Then
            If (bez < Fix(Form3.maxWidthMeasure.Width * 0.8185)) Then
                RichTextBox1.Width = Panel1.Width
                RichTextBox1.Left = 0
            ElseIf ((Panel1.Width / 2) - Fix(Form3.maxWidthMeasure.Width / 2) < 0) Then
                RichTextBox1.Width = Panel1.Width
                RichTextBox1.Left = 0
            Else
                RichTextBox1.Width = Form3.maxWidthMeasure.Width
                RichTextBox1.Left = ((Panel1.Width / 2) - Fix(Form3.maxWidthMeasure.Width / 2))
                ' The limiter controls are moved only in the centred case. In the full-width cases
                ' they keep their last position.
                limiterLeft.Left = RichTextBox1.Left - limiterLeft.Width
                limiterRight.Left = RichTextBox1.Left + RichTextBox1.Width
            End If
        Else
            RichTextBox1.Width = Panel1.Width
            RichTextBox1.Left = 0
        End If

        ' The UTF-8 label takes space below the text only while it is visible. Example: panel 600,
        ' Abstand_unten 20, label 25 gives a height of 555.
        Dim dif As Integer = 0
        If (u8Label.Visible = True) Then
            dif = u8Label.Height
        End If
        RichTextBox1.Height = Panel1.Height - Abstand_unten.Height - dif

        RichTextBox1.Refresh()

        ViewMenu.Height = ToolStrip6.Height - 10

        Line3.Left = professionalBar.Width - 1
        ' PictureBox9 sits one and a half of its widths in from the bar's right edge. Example:
        ' width 20 gives Left = bar width − 30.
        PictureBox9.Left = professionalBar.Width - Fix(PictureBox9.Width * 1.5)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling first makes the tick one-shot, so Resizing runs once per restart from
        ' Form2_Resize or Button3_Click.
        Timer1.Enabled = False
        Resizing()
    End Sub

    Private Sub RichTextBox1_GotFocus(sender As Object, e As EventArgs) Handles RichTextBox1.GotFocus
        On Error Resume Next
        ' pasteIn = 0 sends Kopieren to the editor instead of one of the find or go-to text boxes.
        pasteIn = 0
        Button3_Click(Me, e)
    End Sub

    Private Sub RichTextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyDown
        On Error Resume Next

        ' Insert toggles insertOn between 0 and 1. This happens before the menu check, so the
        ' toggle runs even while MenuStrip1 is visible.
        If (e.KeyCode = Keys.Insert) Then
            If (insertOn = 1) Then
                insertOn = 0
            Else
                insertOn = 1
            End If
        End If

        ' While the menu bar is shown, keys are not passed on to Button3_Click or Form2_KeyDown,
        ' so the menu is not hidden again by the keystroke.
        If (MenuStrip1.Visible = True) Then
            Exit Sub
        End If
        Button3_Click(Me, e)
        Form2_KeyDown(Me, e)

        ' Alt (Keys.Menu) closes any open menus and then shows the menu bar.
        If (e.KeyCode = Keys.Menu) Then
            hideMenus()
            MenuStrip1.Visible = True

        End If

    End Sub

    Private Sub RichTextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyUp
        On Error Resume Next

        ' noSyntaxUpdateNeeded is 2 while a selection exists. Letters, Enter and Space clear that
        ' 2. Navigation, modifier and digit keys 1 and 3–7 leave the value unchanged, and any
        ' other key sets it to 0.
        If ((e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z)) Then
            If (noSyntaxUpdateNeeded = 2) Then
                noSyntaxUpdateNeeded = 0
            End If
        ElseIf (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.ShiftKey Or e.KeyCode = Keys.ControlKey Or e.KeyCode = Keys.Menu Or e.KeyCode = Keys.CapsLock Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.End Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.D1 Or e.KeyCode = Keys.D3 Or e.KeyCode = Keys.D4 Or e.KeyCode = Keys.D5 Or e.KeyCode = Keys.D6 Or e.KeyCode = Keys.D7) Then
            If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space) Then
                If (noSyntaxUpdateNeeded = 2) Then
                    noSyntaxUpdateNeeded = 0
                End If
            End If

        Else
            noSyntaxUpdateNeeded = 0
        End If

        ' A selection always ends with 2, whatever key was released, so highlighting is not
        ' rescheduled while text is selected.
        If (RichTextBox1.SelectionLength > 0) Then
            noSyntaxUpdateNeeded = 2
        End If

        updateStatus()

        If (SyntaxHervorhebungToolStripButton.Checked = True) Then
            ' Timer2 is stopped on every key release and re-enabled only when noSyntaxUpdateNeeded
            ' is 0. Steady typing keeps pushing its tick further back.
            Timer2.Enabled = False
            If (noSyntaxUpdateNeeded > 0) Then
                Exit Sub
            End If
            Timer2.Enabled = True
        End If


    End Sub

    Private Sub RichTextBox1_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles RichTextBox1.LinkClicked
        On Error Resume Next
        Dim awnser As Object
        ' Form3.lang.Text = "1" selects English prompts, and any other value selects German. The
        ' same test is used by the find and count messages below.
        If (Form3.lang.Text = "1") Then
            awnser = MsgBox("Do you want to visit """ & e.LinkText & """ now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Open Link")
        Else
            awnser = MsgBox("Möchten Sie """ & e.LinkText & """ jetzt besuchen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Link öffnen")
        End If

        If (awnser = MsgBoxResult.Yes) Then


            Cursor = Cursors.WaitCursor


            Dim s As String
            s = e.LinkText
            If (Strings.Left(s, 6) = "ftp://") Then
            ElseIf (Strings.Left(s, 7) = "http://") Then
            ElseIf (Strings.Left(s, 8) = "https://") Then
            Else
                s = "http://" & s
                GoTo 10
            End If

10:
            ' Quotes are removed so the link cannot break out of the quoted argument passed to
            ' explorer.
            s = Replace(s, """", "")
            Shell("explorer " & """" & s & """", vbNormalFocus, False)


            Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub RichTextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles RichTextBox1.MouseDown
        On Error Resume Next
        hideMenus()
        Button3_Click(Me, e)

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        ' With Show_Menu_always off (the default 0), a visible menu bar is hidden and the method
        ' returns early, skipping the ViewMenu and timer steps. Otherwise the bar is forced
        ' visible and Panel3 shifts left by one toolstripLeft width.
        If (GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0) Then
            Panel3.Left = Form3.toolstripLeft.Width * 2
            If (MenuStrip1.Visible = True) Then
                MenuStrip1.Visible = False
                Exit Sub
            End If
        Else
            MenuStrip1.Visible = True
            Panel3.Left = Form3.toolstripLeft.Width
        End If
        ViewMenu.Visible = False
        ' Restarting Timer1 schedules a Resizing pass, because the Panel3 position may have
        ' changed.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click, Button8.Click
        On Error Resume Next
        ' Closing the find panel clears the Enter shortcut, gives Escape to Button10 and re-lays
        ' out the text box to the freed space.
        Me.AcceptButton = Nothing
        Panel2.Visible = False
        Resizing()
        RichTextBox1.Focus()
        Me.CancelButton = Button10
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        On Error Resume Next
        Me.AcceptButton = Nothing
        Panel2.Visible = False
        Resizing()
        RichTextBox1.Focus()
        Me.CancelButton = Button10
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        On Error Resume Next
        Dim k As Integer
        ' An empty box does nothing. Non-numeric text makes the conversions fail, and On Error
        ' Resume Next skips past them.
        If (TextBox4.Text = "") Then
            Exit Sub
        End If
        ' In CSV mode the 1-based row number is clamped to 1..Rows.Count, and column 0 of that row
        ' is selected. Example: 0 selects row 0, and 999 in a 50-row grid selects the last row.
        If (isCSV = 1) Then
            If (CInt(TextBox4.Text) > DataGridView1.Rows.Count) Then
                DataGridView1.CurrentCell = DataGridView1.Item(0, DataGridView1.Rows.Count - 1)
                DataGridView1.Focus()
            ElseIf (CInt(TextBox4.Text) < 1) Then

                DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                DataGridView1.Focus()
            Else

                DataGridView1.CurrentCell = DataGridView1.Item(0, CInt(TextBox4.Text) - 1)
                DataGridView1.Focus()
            End If
            Exit Sub
        End If

        RichTextBox1.SelectionLength = 0
        ' Position mode treats the number as a 1-based character position, so 5 puts the caret at
        ' index 4. Values below 1 go to index 0.
        If (ComboBox1.Text = "Position") Then
            If (CLng(TextBox4.Text) < 1) Then
                RichTextBox1.SelectionStart = 0
            ElseIf (CLng(TextBox4.Text) > RichTextBox1.SelectionStart) Then
                RichTextBox1.SelectionStart = CLng(TextBox4.Text) - 1
            Else
                RichTextBox1.SelectionStart = CLng(TextBox4.Text) - 1
            End If
        Else
            If (CLng(TextBox4.Text) <= 1) Then
                RichTextBox1.SelectionStart = 0
            Else
                ' Line mode scans character indexes from 1 and stops at the first one whose
                ' 0-based line + 1 equals the target. Example: target 3 stops at the first index
                ' on line index 2. If no index matches, the caret goes to the end of the text.
                For k = 1 To Len(RichTextBox1.Text)
                    If (RichTextBox1.GetLineFromCharIndex(k) + 1L = CLng(TextBox4.Text)) Then
                        RichTextBox1.SelectionStart = k
                        RichTextBox1.Focus()
                        ' The jump skips the end-of-text fallback at the next step after the loop.
                        GoTo 10
                    End If
                Next
                RichTextBox1.SelectionStart = Len(RichTextBox1.Text)
            End If
        End If
10:
        updateStatus()
        RichTextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If (TextBox1.Text = "") Then
            Exit Sub
        End If
        Dim tp As Integer, c As Integer
        Dim i As Integer, k As Integer, awnser As Object
        ' CSV search starts at the row after the current cell's row and checks every column in
        ' each row. CheckBox2 switches between a case-sensitive (Binary) and a case-insensitive
        ' (Text) compare.
        If (isCSV = 1) Then
5:
            c = DataGridView1.CurrentCell.RowIndex
6:
            For i = c + 1 To DataGridView1.Rows.Count - 1
                For k = 0 To DataGridView1.Columns.Count - 1

                    tp = 0
                    If (CheckBox2.Checked = True) Then
                        ' The cell value is prefixed with a space, and InStr is always called from
                        ' position 1, so any match returns a value above 0.
                        tp = InStr(1, " " + DataGridView1.Rows(i).Cells(k).Value, TextBox1.Text, CompareMethod.Binary)
                    Else
                        tp = InStr(1, " " + DataGridView1.Rows(i).Cells(k).Value, TextBox1.Text, CompareMethod.Text)
                    End If

                    If (tp > 0) Then

                        DataGridView1.CurrentCell = DataGridView1.Item(k, i)
                        c = i
                        Exit Sub
                    End If
                Next
            Next
            If (Form3.lang.Text = "1") Then
                awnser = MsgBox("The end of the document has been reached. Do you want to continue from the beginning of the document?", vbQuestion + vbYesNo, "Find")
            Else
                awnser = MsgBox("Das Dokumentenende ist erreicht. Möchten Sie am Anfang des Dokuments fortfahren?", vbQuestion + vbYesNo, "Suchen")
            End If
            If (awnser = MsgBoxResult.Yes) Then

                DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                ' Setting c to −1 makes the jump back restart the row loop at row 0.
                c = -1
                tp = 0
                GoTo 6
            End If

            Exit Sub
        End If
        ' A caret at index 0 with no selection searches from the start. Otherwise the search
        ' starts at 1-based SelectionStart + 2, one character past the current selection start.
        ' Example: a selection at index 10 gives nstart 12, so the next match begins at index 11
        ' or later.
        Dim nstart As Integer = RichTextBox1.SelectionStart + RichTextBox1.SelectionLength
        If (nstart <> 0) Then
            nstart = RichTextBox1.SelectionStart + 2
        End If

10:
        tp = 0
        If (nstart = 0) Then
            If (CheckBox2.Checked = True) Then
                ' Four spaces are prepended, so InStr's 1-based result is offset by 5. Example: a
                ' match at index 0 returns 5, and 5 − 5 = 0.
                tp = InStr(1, "    " & RichTextBox1.Text, TextBox1.Text, CompareMethod.Binary)
            Else
                ' Case-insensitive search lowercases both strings and then compares in Binary
                ' mode.
                tp = InStr(1, "    " & LCase(RichTextBox1.Text), LCase(TextBox1.Text), CompareMethod.Binary)
            End If
            If (tp <> 0) Then
                RichTextBox1.SelectionStart = tp - 5
                RichTextBox1.SelectionLength = Len(TextBox1.Text)
            End If
        Else
            If (CheckBox2.Checked = True) Then
                tp = InStr(nstart, RichTextBox1.Text, TextBox1.Text, CompareMethod.Binary)
            Else
                tp = InStr(nstart, LCase(RichTextBox1.Text), LCase(TextBox1.Text), CompareMethod.Binary)
            End If
            If (tp <> 0) Then
                If (tp <> 0) Then
                    ' Without the padding, InStr's 1-based result minus 1 is the 0-based selection
                    ' start.
                    RichTextBox1.SelectionStart = tp - 1
                    RichTextBox1.SelectionLength = Len(TextBox1.Text)
                End If
            End If
        End If
        If (tp = 0) Then
            If (Form3.lang.Text = "1") Then
                awnser = MsgBox("The end of the document has been reached. Do you want to continue from the beginning of the document?", vbQuestion + vbYesNo, "Find")
            Else
                awnser = MsgBox("Das Dokumentenende ist erreicht. Möchten Sie am Anfang des Dokuments fortfahren?", vbQuestion + vbYesNo, "Suchen")
            End If

            ' On wrap, a match at index 0 is checked directly first. The retry then starts at
            ' 1-based position 2, which skips index 0 so that it is not found twice.
            If (awnser = MsgBoxResult.Yes) Then
                RichTextBox1.SelectionStart = 0
                RichTextBox1.SelectionLength = 0
                If (CheckBox2.Checked = True) Then
                    If (Strings.Left(RichTextBox1.Text, Len(TextBox1.Text)) = TextBox1.Text) Then
                        RichTextBox1.SelectionLength = Len(TextBox1.Text)
                        Exit Sub
                    End If
                Else
                    If (LCase(Strings.Left(RichTextBox1.Text, Len(TextBox1.Text))) = LCase(TextBox1.Text)) Then
                        RichTextBox1.SelectionLength = Len(TextBox1.Text)
                        Exit Sub
                    End If
                End If
                nstart = 2
                GoTo 10
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        On Error Resume Next
        If (TextBox1.Text = "") Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Dim cc As Object
        If (CheckBox2.Checked = True) Then
            ' The count comes from how much the text shrinks when every occurrence is removed,
            ' divided by the search length. Example: "abcabc" with "bc" gives (6 − 2) / 2 = 2.
            ' Replace removes non-overlapping matches, so "aa" in "aaa" counts 1.
            cc = (RichTextBox1.Text.Length - RichTextBox1.Text.Replace(TextBox1.Text, "").Length) / TextBox1.Text.Length
        Else
            cc = (RichTextBox1.Text.Length - LCase(RichTextBox1.Text).Replace(LCase(TextBox1.Text), "").Length) / TextBox1.Text.Length
        End If
        Cursor = Cursors.Arrow
        If (Form3.lang.Text = "1") Then
            If (cc = 0) Then
                MsgBox("No appearances were found.", vbInformation, "Count all appearances")
            ElseIf (cc = 1) Then
                MsgBox("1 appearance was found.", vbInformation, "Count all appearances")
            ElseIf (cc > 1) Then
                MsgBox(cc.ToString & " appearances were found.", vbInformation, "Count all appearances")
            End If
        Else
            If (cc = 0) Then
                MsgBox("Es wurden keine Vorkommen gefunden.", vbInformation, "Vorkommen zählen")
            ElseIf (cc = 1) Then
                MsgBox("Es wurde 1 Vorkommen gefunden.", vbInformation, "Vorkommen zählen")
            ElseIf (cc > 1) Then
                MsgBox("Es wurden" & Str(cc) & " Vorkommen gefunden.", vbInformation, "Vorkommen zählen")
            End If
        End If

    End Sub

    Private Sub RichTextBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RichTextBox1.MouseUp
        On Error Resume Next
        updateStatus()
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
        On Error Resume Next
        ' Any edit marks the document changed and no longer a fresh window.
        changed = 1
        freshWindow = 0
        ' The UTF-8 label is hidden on the first edit, and Resizing is called to give its height
        ' back to the text box.
        If (u8Label.Visible = True) Then
            u8Label.Visible = False
            Resizing()
        End If
    End Sub

    Public Sub Kopieren()
        On Error Resume Next
        ' pasteIn values 1–4 send the copy to TextBox1–TextBox4. RichTextBox1_GotFocus sets it to
        ' 0, so the editor is used again.
        If (pasteIn = 1) Then
            TextBox1.Copy()
            Exit Sub
        ElseIf (pasteIn = 2) Then
            TextBox2.Copy()
            Exit Sub
        ElseIf (pasteIn = 3) Then
            TextBox3.Copy()
            Exit Sub
        ElseIf (pasteIn = 4) Then
            TextBox4.Copy()
            Exit Sub
        End If
        hideMenus()
        ' In CSV mode the current cell's value is copied, whether or not a selection exists.
        If (isCSV = 1) Then
            Clipboard.SetText(DataGridView1.CurrentCell.Value)
        Else
            If (RichTextBox1.SelectionLength > 0) Then

                ' For rich-text documents the RTF markup of the selection is placed on the
                ' clipboard as plain text. With no selection, nothing is copied.
                If (isRichtext = 1) Then
                    Clipboard.SetText(RichTextBox1.SelectedRtf)
                Else
                    Clipboard.SetText(RichTextBox1.SelectedText)
                End If
            End If
        End If
    End Sub


End Class
