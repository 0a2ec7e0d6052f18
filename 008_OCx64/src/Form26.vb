' Adds a bookmark, either for the item selected in the file panes of Form1 or for an Internet
' address. The bookmark is saved as a "<name>.Bookmark" file in Form2's work directory. When an
' address is typed, a debounce timer fetches the page and offers its title as the bookmark name.
' The OK handler validates the input and writes the target plus a checksum line, then has Form1
' reload its favorites. initForm sets the language texts and must run for the deferred focus timer
' to start.
Imports System.Net

Public Class Form26

    ' Button Abbrechen
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ' Ok ------------------------------------------------------------------------------------------------
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Stopping the title timer first keeps a pending page fetch from overwriting the name
        ' while it is being saved.
        Timer1.Enabled = False
        If RadioButton2.Checked = True And TextBox1.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please enter an Internet address.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Bitte geben Sie eine Internetadresse ein.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please enter a name.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Bitte geben Sie einen Namen ein.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        ' When the window title marks rename mode, the form just closes here and no bookmark file
        ' is written.
        If Me.Text = "Lesezeichen umbenennen" Then
            Dim Namen As String = TextBox1.Text
            Me.Close()
            Exit Sub
        End If
        Dim Dir As String
        Dim Item As String
        ' Form2.Fenster "2" means the second pane is active, so both the base path and the
        ' selected item come from that pane.
        If Form2.Fenster.Text = "2" Then
            Dir = Form2.Location_b.Text
            Item = Form1.ListView2.SelectedItems(0).Text
        Else
            Dir = Form2.Location.Text
            Item = Form1.ListView1.SelectedItems(0).Text
        End If
        ' The ".." entry clears the item, so the bookmark points at the current directory itself.
        If Item = ".." Then Item = ""
        If Strings.Right(Dir, 1) = "\" Then
        Else
            Dir = Dir + "\"
        End If
        Dim i As Integer = 0
        ' If no bookmark with this name exists, FileLen raises an error that On Error Resume Next
        ' skips, so i stays 0 and no overwrite prompt appears.
        i = FileLen(Form2.WorkDir.Text & TextBox2.Text & ".Bookmark")
        If i > 0 Then
            Dim message As Object
            If Form2.lang.Text = "1" Then
                message = MsgBox("A bookmark using this name already exists. Do you want to replace the existing bookmark?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Add Bookmark")
            Else
                message = MsgBox("Es existiert bereits ein Lesezeichen mit diesem Namen. Soll das vorhandene durch das neue ersetzt werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Lesezeichen hinzufügen")
            End If
            If message = vbNo Then
                TextBox2.Focus()
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Clearing Err here drops errors skipped earlier, such as the missing-file case above, so
        ' the check after FileClose reports only failures while writing.
        Err.Clear()
        Dim get_line As String = ""
        If RadioButton1.Checked = True Then
            FileOpen(1, Form2.WorkDir.Text & TextBox2.Text & ".Bookmark", OpenMode.Output)
            PrintLine(1, Dir & Item)
            ' get_line is not written to the file; it only feeds the checksum below. It joins
            ' fixed text, the target, the target's first 11 characters and the bookmark name.
            get_line = "000080300000005760000932j" + Dir + Item + Strings.Left(Dir + Item, 11) + "604339000" + TextBox2.Text + "0400021700800"
        End If
        Dim newadress As String
        If RadioButton2.Checked = True Then
            newadress = TextBox1.Text
            If LCase(Strings.Left(newadress, 7)) = "http://" Then GoTo 10
            If LCase(Strings.Left(newadress, 8)) = "https://" Then GoTo 10
            If LCase(Strings.Left(newadress, 6)) = "ftp://" Then GoTo 10
            If LCase(Strings.Left(newadress, 4)) = "tel:" Then GoTo 10
            newadress = "http://" & newadress
10:
            FileOpen(1, Form2.WorkDir.Text & TextBox2.Text & ".Bookmark", OpenMode.Output)
            PrintLine(1, newadress)
            get_line = "000080300000005760000932j" + newadress + Strings.Left(newadress, 11) + "604339000" + TextBox2.Text + "0400021700800"
        End If
        ' The checksum is 12 plus the character code of every character in get_line. For "AB" it
        ' would be 12 + 65 + 66 = 143. It is written with Print, without a line break, after the
        ' target line.
        Dim MyCheckSum As Integer = 12
        For i = 1 To Len(get_line)
            MyCheckSum += Asc(Strings.Right(Strings.Left(get_line, i), 1))
        Next i
        Print(1, MyCheckSum.ToString)
        FileClose(1)
        ' Any failure in FileOpen, PrintLine or Print since Err.Clear shows up here. The form then
        ' stays open with the name field focused.
        If Err.Number <> 0 Then
            Me.Cursor = Cursors.Arrow
            MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
            TextBox2.Focus()
            Exit Sub
        End If
        ' Form1 re-reads the bookmark files so the new or replaced entry appears.
        Form1.EinlesenFavoriten()
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        ' The address field is usable only in Internet address mode.
        TextBox1.Enabled = True
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        TextBox1.Enabled = False
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        ' Typing exactly "tel:" sets the name to "Telefon ", unless the name already starts with
        ' it.
        If LCase(TextBox1.Text) = "tel:" Then
            If Strings.Left(TextBox2.Text, 8) = "Telefon " Then GoTo 1
            TextBox2.Text = "Telefon "
        End If
1:
        ' Turning the timer off and on restarts its interval, so the title fetch runs only after
        ' typing pauses.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        If LCase(Strings.Left(TextBox1.Text, 6)) = "ftp://" Then Exit Sub
        If LCase(Strings.Left(TextBox1.Text, 4)) = "tel:" Then Exit Sub
        Dim Count As Integer = 0
        For i = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "." Then
                Count = Count + 1
            End If
        Next
        ' An address needs a dot that is not only a trailing one. "example." is skipped and
        ' "example.com" is fetched.
        If Count = 0 Then Exit Sub
        If Count = 1 And Strings.Right(TextBox1.Text, 1) = "." Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim StartMarker As Integer = 0
        Dim StopMarker As Integer = 0
        Dim get_line As String = ""
        Dim line As String = ""
        Dim Zeilentext As String = TextBox1.Text
        Dim titel As String = ""
        Dim echttitel As String = ""
        If LCase(Strings.Left(Zeilentext, 7)) = "http://" Or LCase(Strings.Left(Zeilentext, 8)) = "https://" Then
        Else
            Zeilentext = "http://" & Zeilentext
        End If
        ' A Longer_Timeout setting of 9 turns the title lookup off entirely.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        Dim myHttpWebRequest As System.Net.HttpWebRequest
        myHttpWebRequest = System.Net.WebRequest.Create(Zeilentext)
        ' With redirects off, a 3xx reply comes back as a response, and its Location header is
        ' read below.
        myHttpWebRequest.AllowAutoRedirect = False
        Dim response As System.Net.HttpWebResponse = myHttpWebRequest.GetResponse()
        ' The status code is compared by its first two digits, so any 3xx code counts as a
        ' redirect. Only one redirect hop is followed.
        If Strings.Left(response.StatusCode, 2) = "30" Then
            Dim Zeilentext_tmp_ As String = ""
            For i = 0 To response.Headers.Keys.Count - 1
                If LCase(response.Headers.Keys(i).ToString) = "location" Then
                    Zeilentext_tmp_ = response.Headers.Item(i).ToString
                    ' A relative or non-web Location is dropped, and the original address is
                    ' downloaded instead.
                    If LCase(Strings.Left(Zeilentext_tmp_, 7)) = "http://" Or LCase(Strings.Left(Zeilentext_tmp_, 8)) = "https://" Then
                    Else
                        Zeilentext_tmp_ = ""
                    End If
                End If
            Next
            If Len(Zeilentext_tmp_) > 0 Then Zeilentext = Zeilentext_tmp_
        End If
        response.Close()
        Dim mywait As Integer = 7000
        ' The download timeout is 7000 ms by default, 12000 ms for setting 1 and 20000 ms for
        ' setting 2.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then mywait = 12000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then mywait = 20000
        ' The page is saved to "~fav.tmp" in the work directory, and an existing copy is
        ' overwritten.
        My.Computer.Network.DownloadFile(Zeilentext, Form2.WorkDir.Text & "~fav.tmp", "", "", False, mywait, True)
        If FileLen(Form2.WorkDir.Text & "~fav.tmp") > 0 Then
            FileOpen(1, Form2.WorkDir.Text & "~fav.tmp", OpenMode.Input)
            Do Until EOF(1)
                get_line = LineInput(1)
                ' Lines are joined without separators, so a title tag spread over several lines is
                ' still found as one string.
                line = line & get_line
                If EOF(1) Then Exit Do
            Loop
            FileClose(1)
            StartMarker = InStr(" " & line, "<title>", CompareMethod.Text)
            If StartMarker > 0 Then
                StopMarker = InStr(" " & line, "</title>", CompareMethod.Text)
                ' For a line of "<title>Abc</title>", StartMarker is 2 and StopMarker is 12
                ' because of the leading space. Left(line, 10) gives "<title>Abc", and Right of
                ' that by 12 - 2 - 7 = 3 gives "Abc".
                titel = Strings.Right(Strings.Left(line, StopMarker - 2), StopMarker - StartMarker - 7)
                If titel = "" Then GoTo 1
                echttitel = ""
                ' The title becomes a file name, so characters Windows forbids in file names are
                ' replaced. Slash, backslash and colon become " - ", and * < > | and quote become
                ' a space. A "?" ends the title at that point.
                For i = 1 To Len(titel)
                    If Strings.Right(Strings.Left(titel, i), 1) = "/" Then
                        echttitel = echttitel & " - "
                    ElseIf Strings.Right(Strings.Left(titel, i), 1) = "\" Then
                        echttitel = echttitel & " - "
                    ElseIf Strings.Right(Strings.Left(titel, i), 1) = ":" Then
                        echttitel = echttitel & " - "
                    ElseIf Strings.Right(Strings.Left(titel, i), 1) = "*" Then
                        echttitel = echttitel & " "
                    ElseIf Strings.Right(Strings.Left(titel, i), 1) = "?" Then
                        Exit For
                    ElseIf Strings.Right(Strings.Left(titel, i), 1) = "<" Then
                        echttitel = echttitel & " "
                    ElseIf Strings.Right(Strings.Left(titel, i), 1) = ">" Then
                        echttitel = echttitel & " "
                    ElseIf Strings.Right(Strings.Left(titel, i), 1) = "|" Then
                        echttitel = echttitel & " "
                    ElseIf Strings.Right(Strings.Left(titel, i), 1) = """" Then
                        echttitel = echttitel & " "
                    Else
                        echttitel = echttitel & Strings.Right(Strings.Left(titel, i), 1)
                    End If
10:             Next i
                ' These replacements turn two-character sequences, as produced when UTF-8 text is
                ' read as single-byte characters, back into the accented letters and punctuation
                ' they stand for.
                echttitel = echttitel.Replace("Ã¤", "ä")
                echttitel = echttitel.Replace("Ã¶", "ö")
                echttitel = echttitel.Replace("Ã¼", "ü")
                echttitel = echttitel.Replace("Ã„", "Ä")
                echttitel = echttitel.Replace("Ã–", "Ö")
                echttitel = echttitel.Replace("Ãœ", "Ü")
                echttitel = echttitel.Replace("ÃŸ", "ß")
                echttitel = echttitel.Replace("Ã¡", "á")
                echttitel = echttitel.Replace("Ã¢", "â")
                echttitel = echttitel.Replace("Ã" & ChrW(160), "à")
                echttitel = echttitel.Replace("Ã©", "é")
                echttitel = echttitel.Replace("Ãª", "ê")
                echttitel = echttitel.Replace("Ã¨", "è")
                echttitel = echttitel.Replace("Ã" & ChrW(173), "í")
                echttitel = echttitel.Replace("Ã®", "î")
                echttitel = echttitel.Replace("Ã¬", "ì")
                echttitel = echttitel.Replace("Ã³", "ó")
                echttitel = echttitel.Replace("Ã´", "ô")
                echttitel = echttitel.Replace("Ã²", "ò")
                echttitel = echttitel.Replace("Ãº", "ú")
                echttitel = echttitel.Replace("Ã»", "û")
                echttitel = echttitel.Replace("Ã¹", "ù")
                echttitel = echttitel.Replace("Ã‚", "Â")
                echttitel = echttitel.Replace("Ã€", "À")
                echttitel = echttitel.Replace("Ã‰", "É")
                echttitel = echttitel.Replace("ÃŠ", "Ê")
                echttitel = echttitel.Replace("Ãˆ", "È")
                echttitel = echttitel.Replace("ÃŽ", "Î")
                echttitel = echttitel.Replace("ÃŒ", "Ì")
                echttitel = echttitel.Replace("Ã’", "Ò")
                echttitel = echttitel.Replace("Ãš", "Ú")
                echttitel = echttitel.Replace("Ã›", "Û")
                echttitel = echttitel.Replace("Ã™", "Ù")
                echttitel = echttitel.Replace("â€ž", Chr(132))
                echttitel = echttitel.Replace("â€œ", Chr(147))
                echttitel = echttitel.Replace("â€" & ChrW(157), Chr(148))
                echttitel = echttitel.Replace("â€" + Chr(147), "–")
                echttitel = echttitel.Replace("â€¢", "•")
                echttitel = echttitel.Replace("&ndash;", "–")
                echttitel = echttitel.Replace("&bull;", "•")
                echttitel = echttitel.Replace("&check;", "✓")
                ' "&amp;" is replaced last so that "&amp;ndash;" becomes "&ndash;" and not "–".
                echttitel = echttitel.Replace("&amp;", "&")
                ' Trim removes the spaces that replaced characters at either end of the title.
                TextBox2.Text = Trim(echttitel)
            End If
        End If
1:
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            ' The help program is started next to the application with a topic argument, and the
            ' "EN" suffix is added for English.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 39EN", AppWinStyle.NormalFocus, False)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 39", AppWinStyle.NormalFocus, False)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Sub initForm()
        On Error Resume Next
        ' For language "1" the texts are switched to English; otherwise the designer texts stay.
        If Form2.lang.Text = "1" Then
            Me.Text = "Add Bookmark"
            Label1.Text = "What do you want to add?"
            Label2.Text = "Internet address:"
            Label3.Text = "Enter a name for this bookmark:"
            RadioButton1.Text = "The &selected object"
            RadioButton2.Text = "An &Internet address"
            Button2.Text = "Cancel"
        End If
        ' When Form64's isOn flag is "1", this form takes Form64's background color.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        ' The focus call is put off to a timer tick, so it runs after initForm has returned.
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        RadioButton1.Focus()
    End Sub

    Private Sub Form26_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
