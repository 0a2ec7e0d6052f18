Imports System.Net
Imports System.IO
Imports System.Security.Permissions

Public Class Form2
    ''' <summary>
    ''' Folder holding one .FTP file per saved server, set in Form2_Load; every list, save, load and
    ''' delete path is built from it, so it must be set before einlesenEntries runs.
    ''' </summary>
    Dim WorkDir As String
    ''' <summary>
    ''' Set to 2 only while ComboBox1_SelectedIndexChanged writes asterisks into TextBox3, so
    ''' TextBox3_TextChanged leaves the real password in TextBox4 alone; otherwise 0 or empty.
    ''' </summary>
    Dim pwProtMode
    ''' <summary>
    ''' 1 once Button1 has started a connection; Form2_FormClosing reads it to decide between a
    ''' normal close and ending the whole program.
    ''' </summary>
    Dim wentThruOK

    ''' <summary>
    ''' Cancel leaves the application; with wentThruOK unset, the FormClosing handler that follows
    ''' also ends the process.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Application.Exit()
    End Sub

    Public Sub unsetWentThruOK()
        wentThruOK = 0
    End Sub

    ''' <summary>
    ''' Connects with the entered server: rejects FTPS, normalizes the address in ComboBox1 itself
    ''' and then hands over to Form1.EinlesenServer.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If ComboBox1.Text = "" Then Exit Sub

        If LCase(Strings.Left(ComboBox1.Text, 7)) = "ftps://" Then
            If Form3.lang.Text = "1" Then
                MsgBox("FTPS is not supported.", MsgBoxStyle.Critical, "FTP")
            Else
                MsgBox("FTPS wird nicht unterstützt.", MsgBoxStyle.Critical, "FTP")
            End If
            Exit Sub
        End If

        Form1.Cursor = Cursors.WaitCursor
        ' Set before Hide so that any close raised from here on is not treated as a cancel by
        ' Form2_FormClosing.
        wentThruOK = 1
        Hide()
        Form1.Activate()
        Form1.Refresh()

        If CheckBox2.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Passive_FTP", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Passive_FTP", 0)
        End If


        If LCase(Strings.Left(ComboBox1.Text, 6)) <> "ftp://" Then ComboBox1.Text = "ftp://" & ComboBox1.Text
        If Strings.Right(ComboBox1.Text, 1) = "/" Then ComboBox1.Text = Strings.Left(ComboBox1.Text, Len(ComboBox1.Text) - 1)
        If Len(TextBox1.Text) > 0 Then ComboBox1.Text = ComboBox1.Text & ":" & TextBox1.Text

        Form1.EinlesenServer()
        ' Under Mono, Hide alone ends ShowDialog but leaves the other windows blocked; after a
        ' successful login a DialogResult ends it fully.
        If Modal And wentThruOK = 1 Then DialogResult = DialogResult.OK
    End Sub

    Private Sub Form2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        ' Closing after a started connection is a normal close; any other close, such as the title
        ' bar or Cancel, falls through and ends the program.
        If wentThruOK = 1 Then Exit Sub

        ' Mono's Application.Exit raises this event again from here without end, and its quit message can get lost,
        ' which left the process running without a window; End quits at once.
        End
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' MkDir fails when a folder already exists; On Error Resume Next ignores that, so both
        ' calls are safe to repeat on every load.
        WorkDir = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        MkDir(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\")
        MkDir(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\")

        ' Only language "1" gets English captions; otherwise the designer's German texts stay.
        If Form3.lang.Text = "1" Then
            Me.Text = "Connect to FTP server"
            Label3.Text = "User name:"
            Label4.Text = "Password:"
            Button2.Text = "Cancel"
            Button3.Text = "Save these login details"
            Button4.Text = "Remove these login details"
            CheckBox1.Text = "Also save the password"
            CheckBox2.Text = "Use &passive mode"
            LinkLabel1.Text = "Check login details"
        End If

        If Form10.isOn.Text = "1" Then
            Me.BackColor = Form10.BackColor

            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' Must run after WorkDir is set, because the listing is built from it.
        einlesenEntries()

        ' A server address on the command line prefills the combo, with any double quotes
        ' stripped.
        If Len(Command()) > 0 Then
            ComboBox1.Text = Replace(Command(), Chr(34), "")
        End If

        ' The two reads use different defaults so a missing setting matches neither test: default
        ' 9 is not 0 and default 0 is not 1, leaving the designer's checkbox state unchanged.
        If GetSetting("Operation Center x64 Platform", "Settings", "Passive_FTP", 9) = 0 Then
            CheckBox2.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Passive_FTP", 0) = 1 Then
            CheckBox2.Checked = True
            CheckBox2.CheckState = CheckState.Checked
        End If


    End Sub

    Public Sub einlesenEntries()
        On Error Resume Next
        Dim eintrag As String

        ComboBox1.Items.Clear()
        eintrag = Dir(WorkDir & "*.FTP")

        While eintrag <> ""
            ComboBox1.Items.Add("ftp://" & Strings.Left(eintrag, Len(eintrag) - 4))
            eintrag = Dir()
        End While
    End Sub

    ''' <summary>
    ''' Saves the current login as WorkDir &amp; host &amp; ".FTP" with four lines: TextBox2,
    ''' encoded password, TextBox1 and a checksum. An existing file for the same host is
    ''' overwritten.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Dim i As Integer

        Dim eintrag As String
        Dim eintrag_s As String
        Dim einlesen As String

        Dim cpw As String
        Dim sterne As String

        Dim sw As Integer
        Dim checksum As Integer
        Dim eintragsSoll As String

        If ComboBox1.Text = "" Then
            MsgBox("Es wurde keine Serveradresse angegeben.", MsgBoxStyle.Critical, "FTP")
            Exit Sub
        End If

        If LCase(Strings.Left(ComboBox1.Text, 7)) = "ftps://" Then
            If Form3.lang.Text = "1" Then
                MsgBox("FTPS is not supported.", MsgBoxStyle.Critical, "FTP")
            Else
                MsgBox("FTPS wird nicht unterstützt.", MsgBoxStyle.Critical, "FTP")
            End If
            Exit Sub
        End If

        ' The password is kept aside because setting TextBox3 below copies asterisks into TextBox4
        ' through TextBox3_TextChanged.
        cpw = TextBox4.Text


        If LCase(Strings.Left(ComboBox1.Text, 6)) <> "ftp://" Then ComboBox1.Text = "ftp://" & ComboBox1.Text
        eintrag = ComboBox1.Text

        einlesen = ""

        If CheckBox1.Checked = True Then
            einlesen = TextBox4.Text
        End If

        ' The marker prefix tells the loader to use the matching decoding instead of the older
        ' one.
        eintrag_s = "#OCPv2__________"

        sw = 0
        Dim intensityPad
        ' Each character is shifted alternately by -1 and +1, starting with -1, and followed by i
        ' random characters, plus 2 more from the 4th character and 6 more from the 8th. For "abc"
        ' this gives "`", 1 filler, "c", 2 fillers, "b", 3 fillers: 9 characters after the marker.
        For i = 1 To Len(einlesen)
            If sw = 1 Then
                eintrag_s = eintrag_s & Chr(Asc(Strings.Right(Strings.Left(einlesen, i), 1)) + 1)
            Else
                eintrag_s = eintrag_s & Chr(Asc(Strings.Right(Strings.Left(einlesen, i), 1)) - 1)
            End If

            If sw = 0 Then sw = 1 Else sw = 0

            If i > 3 Then intensityPad = 2
            If i > 7 Then intensityPad = 6

            For b = 1 To i + intensityPad
                ' Fillers are drawn from character codes 65 to 122.
                eintrag_s = eintrag_s & Chr(65 + Fix(Rnd() * 58))
            Next
        Next
        einlesen = eintrag_s
        ' Without a saved password the second line is left empty instead of holding just the
        ' marker.
        If TextBox4.Text = "" Or Not CheckBox1.Checked Then einlesen = ""

        ' The checksum covers the combo text, TextBox1, the host part, its last 23 characters,
        ' TextBox2, its first 4 characters and the encoded password, between fixed strings;
        ' ComboBox1_SelectedIndexChanged rebuilds the same string from the file, so any change to
        ' this layout must be made in both places.
        eintragsSoll = "0540000362910000m" & ComboBox1.Text & TextBox1.Text & Strings.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) & Strings.Right(ComboBox1.Text, 23) & TextBox2.Text & Strings.Left(TextBox2.Text, 4) & "0820000777" & einlesen & "99800007600b"
        checksum = 17
        ' Checksum is 17 plus the sum of all character codes; for a string "AB" it would be 17 +
        ' 65 + 66 = 148.
        For i = 1 To Len(eintragsSoll)
            checksum = checksum + Asc(Strings.Right(Strings.Left(eintragsSoll, i), 1))
        Next

        ' Cleared so that the test below reflects only the FileOpen result under On Error Resume
        ' Next.
        Err.Clear()
        FileOpen(1, WorkDir & Strings.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) & ".FTP", OpenMode.Output)
        If Err.Number <> 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("The login details could not be saved.", MsgBoxStyle.Critical, "FTP")
            Else
                MsgBox("Die Zugangsdaten konnten nicht gespeichert werden.", MsgBoxStyle.Critical, "FTP")
            End If
            Exit Sub
        End If
        PrintLine(1, TextBox2.Text)
        PrintLine(1, einlesen)
        PrintLine(1, TextBox1.Text)
        PrintLine(1, checksum.ToString)
        FileClose(1)

        ' Same listing as einlesenEntries, refreshed so the new entry appears.
        ComboBox1.Items.Clear()
        eintrag_s = Dir(WorkDir & "*.FTP")

        While eintrag_s <> ""
            ComboBox1.Items.Add("ftp://" & Strings.Left(eintrag_s, Len(eintrag_s) - 4))
            eintrag_s = Dir()
        End While

        ' Restores the entry text after the list was rebuilt.
        ComboBox1.Text = eintrag

        sterne = ""
        For i = 1 To Len(cpw)
            sterne = sterne & "*"
        Next
        ' Writing TextBox3 overwrites TextBox4 with asterisks via TextBox3_TextChanged, so
        ' TextBox4 is restored afterwards.
        TextBox3.Text = sterne
        TextBox4.Text = cpw
        ' Re-enabled last, because setting the combo text above disabled it through
        ' ComboBox1_TextChanged.
        Button4.Enabled = True
    End Sub

    Private Sub ComboBox1_GotFocus(sender As Object, e As EventArgs) Handles ComboBox1.GotFocus
        On Error Resume Next
        ComboBox1.SelectAll()
    End Sub


    ''' <summary>
    ''' Loads the selected entry's file, decodes the password, checks the checksum and fills the
    ''' fields.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        Dim eintragR As String
        Dim checksum As Integer
        Dim eintragsSoll As String
        Dim eintragSZP As String

        Dim i As Integer

        Dim cpw As String

        Dim old_code As Integer
        Dim chGroupSiz As Integer

        Dim checksum_n As String

        Dim counterb As Integer
        Dim tPrecoder As String
        Dim tServer As String

        Dim l As String
        Dim intensityPad As Integer

        Dim tmp As String
        Dim antwort

        Dim eintraege As Integer = 0
        ' A missing file raises an error that is skipped, leaving the length 0, so a missing or
        ' empty file both end here without changing the fields.
        eintraege = FileLen(WorkDir & Strings.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) & ".FTP")


        If eintraege = 0 Then Exit Sub

        FileOpen(1, WorkDir & Strings.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) & ".FTP", OpenMode.Input)
        tServer = LineInput(1)

        tPrecoder = LineInput(1)
        eintragSZP = LineInput(1)
        checksum_n = LineInput(1)
        FileClose(1)

        ' The still-encoded line is kept because the checksum was computed over the encoded form.
        tmp = tPrecoder

        If Strings.Left(tPrecoder, 16) = "#OCPv2__________" Then
            eintragR = Strings.Right(tPrecoder, Len(tPrecoder) - 16)

            old_code = 0
            tPrecoder = ""
            chGroupSiz = 0
            ' Reverses the save encoding: the first character gets +1, the next -1, and so on, and
            ' the loop counter skips the fillers. After position 1 it adds 1 and Next adds 1,
            ' reaching position 3; after position 3 it adds 2, reaching 6, matching the save
            ' layout.
            For counterb = 1 To Len(eintragR)
                intensityPad = 0
                If old_code = 1 Then
                    tPrecoder = tPrecoder & Chr(Asc(Strings.Right(Strings.Left(eintragR, counterb), 1)) - 1)
                    chGroupSiz = chGroupSiz + 1
                    counterb = counterb + chGroupSiz
                    If chGroupSiz > 3 Then intensityPad = 2
                    If chGroupSiz > 7 Then intensityPad = 6

                    counterb = counterb + intensityPad
                    old_code = 0
                Else
                    tPrecoder = tPrecoder & Chr(Asc(Strings.Right(Strings.Left(eintragR, counterb), 1)) + 1)

                    chGroupSiz = chGroupSiz + 1
                    counterb = counterb + chGroupSiz
                    If chGroupSiz > 3 Then intensityPad = 2
                    If chGroupSiz > 7 Then intensityPad = 6

                    counterb = counterb + intensityPad

                    old_code = 1
                End If
            Next
        Else
            l = ""
            i = 0
            ' Older entries without the marker subtract 1, 2, 0, 1, 2, 0 ... from successive
            ' characters.
            For counterb = 1 To Len(tPrecoder)
                i = i + 1
                If i = 3 Then i = 0
                l = l & Chr(Asc(Strings.Right(Strings.Left(tPrecoder, counterb), 1)) - i)
            Next
            tPrecoder = l
        End If


        eintragsSoll = "0540000362910000m" & ComboBox1.Text & eintragSZP & Strings.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) & Strings.Right(ComboBox1.Text, 23) & tServer & Strings.Left(tServer, 4) & "0820000777" & tmp & "99800007600b"
        checksum = 17
        For i = 1 To Len(eintragsSoll)
            checksum = checksum + Asc(Strings.Right(Strings.Left(eintragsSoll, i), 1))
        Next

        ' On a mismatch the user can still choose to load the entry; No leaves the fields
        ' unchanged.
        If checksum.ToString = checksum_n Then
        Else
            If Form3.lang.Text = "1" Then
                antwort = MsgBox("This entry is damaged or it was tried to be manipulated. Please delete it and create it again." & vbNewLine & vbNewLine & "Do you want to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
            Else
                antwort = MsgBox("Dieser Eintrag ist beschädigt oder es wurde zu manipulieren versucht. Bitte löschen Sie ihn und erstellen Sie ihn neu." & vbNewLine & vbNewLine & "Möchten Sie dennoch fortfahren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
            End If
            If antwort = DialogResult.No Then Exit Sub
        End If

        TextBox1.Text = eintragSZP
        TextBox2.Text = tServer
        TextBox4.Text = tPrecoder

        cpw = ""
        For i = 1 To Len(TextBox4.Text)
            cpw = cpw & "*"
        Next

        ' The flag keeps TextBox3_TextChanged from replacing the decoded password in TextBox4 with
        ' the asterisks.
        pwProtMode = 2
        TextBox3.Text = cpw
        pwProtMode = 0

        ' Deleting is allowed only right after an entry was loaded or saved; any edit of the combo
        ' text disables it again.
        Button4.Enabled = True
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next
        ' Attributes are reset first so that a read-only entry file can still be deleted.
        System.IO.File.SetAttributes(WorkDir & Strings.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) & ".FTP", FileAttribute.Normal)
        My.Computer.FileSystem.DeleteFile(WorkDir & Strings.Right(ComboBox1.Text, Len(ComboBox1.Text) - 6) & ".FTP")
        einlesenEntries()
    End Sub

    ''' <summary>
    ''' Keeps Button4 from deleting a file that does not belong to the text now typed.
    ''' </summary>
    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ComboBox1.TextChanged
        Button4.Enabled = False
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub
    Private Sub TextBox3_GotFocus(sender As Object, e As EventArgs) Handles TextBox3.GotFocus
        On Error Resume Next
        TextBox3.SelectAll()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form3.lang.Text = "1" Then
            ' Opens the help program next to the executable with the English or German topic
            ' argument.
            Shell("""" & My.Application.Info.DirectoryPath & "\ochelp.exe"" 10EN", vbNormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\ochelp.exe"" 10", vbNormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' TextBox3 is the visible password field and TextBox4 holds the value that is used; typing
    ''' copies it over, including any asterisks still shown after a load.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        On Error Resume Next
        If pwProtMode = 2 Then Exit Sub
        TextBox4.Text = TextBox3.Text
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        ' The warning appears only once per user, on the first check or uncheck; the stored flag
        ' suppresses it afterwards.
        If GetSetting("Operation Center x64 Platform", "Settings", "Password_Warning", 0) = 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Saving the passwort is a security risk and not recommended.", MsgBoxStyle.Exclamation, "Note")
            Else
                MsgBox("Das Speichern des Passworts stellt ein Sicherheitsrisiko dar und wird nicht empfohlen.", MsgBoxStyle.Exclamation, "Hinweis")
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Password_Warning", 1)
        End If
    End Sub

    ''' <summary>
    ''' Tests the login by listing a directory on the server without changing ComboBox1 or closing
    ''' the dialog.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If ComboBox1.Text = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim request As Net.FtpWebRequest
        ' The URL is built in a local copy, so the combo text keeps no appended port.
        Dim serverUrl As String = ComboBox1.Text
        If Strings.Right(serverUrl, 1) = "/" Then serverUrl = Strings.Left(serverUrl, Len(serverUrl) - 1)
        If Len(TextBox1.Text) > 0 Then serverUrl = serverUrl & ":" & TextBox1.Text
        ' Form3.locationServer.Text is appended as the path to list.
        request = Net.WebRequest.Create(serverUrl & Form3.locationServer.Text)
        request.Credentials = New Net.NetworkCredential(TextBox2.Text, TextBox4.Text)
        request.Method = Net.WebRequestMethods.Ftp.ListDirectoryDetails
        If CheckBox2.Checked = False Then
            request.UsePassive = False
        Else
            request.UsePassive = True
        End If

        Dim readStream As StreamReader
        ' Any error from GetResponse or from opening the stream is skipped and left in Err, where
        ' the test below reports it as a failed connection.
        Err.Clear()
        Dim response As Net.WebResponse = Nothing
        response = request.GetResponse()
        readStream = New StreamReader(response.GetResponseStream())
        Me.Cursor = Cursors.Arrow

        If Err.Number > 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("A connection to the FTP server could not be established. Check the Internet connection and if the access detail is correct.", MsgBoxStyle.Critical, LinkLabel1.Text)
            Else
                MsgBox("Es konnte keine Verbindung mit dem FTP-Server hergestellt werden. Prüfen Sie, ob eine Internetverbindung besteht und die Zugangsdaten korrekt sind.", MsgBoxStyle.Critical, LinkLabel1.Text)
            End If
        Else
            If Form3.lang.Text = "1" Then
                MsgBox("A connection to the FTP server was successfully established.", MsgBoxStyle.Information, LinkLabel1.Text)
            Else
                MsgBox("Eine Verbindung mit dem FTP-Server wurde erfolgreich hergestellt.", MsgBoxStyle.Information, LinkLabel1.Text)
            End If
        End If

        ' After a failure either object can still be Nothing, so each is closed only if it exists.
        If readStream IsNot Nothing Then readStream.Close()
        If response IsNot Nothing Then response.Close()

    End Sub

End Class
