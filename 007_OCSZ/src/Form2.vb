''' <summary>
''' Settings dialog that reads the program's stored options from the registry through GetSetting,
''' shows them in its controls, and on confirmation validates and writes them back with SaveSetting.
''' initForm has to run before the dialog is shown, because it fills the controls and takes the
''' oldURL snapshot that Button1_Click later compares against. Saving also pushes the changes
''' straight into Form1: it reloads settings, restarts or stops timers, toggles the world-time
''' labels and calls tick handlers directly. Choosing the placeholder entry in the RSS combo
''' downloads a feed list file, parses it into Form5's two list boxes and opens Form5 modally.
''' </summary>
Public Class Form2
    ''' <summary>
    ''' RSS URL as stored when initForm ran; Button1_Click enables Form1.Timer3 only when the saved
    ''' URL differs from it.
    ''' </summary>
    Dim oldURL As String

    ''' <summary>
    ''' Ends in a backslash, so file names such as OCSZ.data and OC64_data_file are appended
    ''' directly.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform" & "\User\"

    ''' <summary>
    ''' Closes without writing anything, so edits made in the controls are dropped until initForm
    ''' reloads the stored values.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Only the exact one-character strings "2" to "9" pass, so "10", "05" or " 5" are rejected
        ' and focus goes back to the field.
        If TextBox2.Text = "2" Or TextBox2.Text = "3" Or TextBox2.Text = "4" Or TextBox2.Text = "5" Or TextBox2.Text = "6" Or TextBox2.Text = "7" Or TextBox2.Text = "8" Or TextBox2.Text = "9" Then
        Else
            If Form1.lang.Text = "1" Then
                MsgBox("Please fill the field ""Show next news message after"" with a value from 2 to 9.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Bitte geben Sie im Feld ""Nächste Nachricht zeigen nach"" einen Wert zwischen 2 und 9 ein.", MsgBoxStyle.Information, Me.Text)
            End If
            TextBox2.Focus()
            Exit Sub
        End If
        If CheckBox2.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Analoguhr", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Analoguhr", 0)
        End If
        If CheckBox3.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Systemparameter", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Systemparameter", 0)
        End If
        If CheckBox4.Checked = True Then
            Dim rst As Integer = 0
            ' The default of 1 means rst becomes 1 only when Bereinigung was explicitly stored as
            ' 0, so the cleanup state is reset only when the option is switched back on, not on
            ' every save.
            If GetSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 1) = 0 Then rst = 1
            SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 1)

            If rst = 1 Then
                ' Timer9 is stopped while setCleanRepeats runs and Can_Clean_Msg is deleted, then
                ' started again.
                Form1.Timer9.Enabled = False
                Call Form1.setCleanRepeats()
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Can_Clean_Msg")
                Form1.Timer9.Enabled = True
            End If
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 0)
            ' Turning the option off also stops Timer9 at once.
            Form1.Timer9.Enabled = False
        End If
        If CheckBox5.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Cities", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Cities", 0)
        End If
        If CheckBox6.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Vollmond", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Vollmond", 0)
        End If
        ' Runs after the five flags above are written but before Weltzeit and the RSS values are
        ' saved.
        Form1.loadSettings()
        If CheckBox1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Weltzeit", 1)
            ' The flag is saved as 1 even when OCSZ.data is missing, but the nine world-time
            ' labels are shown only if that file exists in WorkDir.
            If My.Computer.FileSystem.FileExists(WorkDir & "OCSZ.data") = True Then
                Form1.WeltzeitANC.Visible = True
                Form1.WeltzeitKAP.Visible = True
                Form1.WeltzeitLAN.Visible = True
                Form1.WeltzeitLND.Visible = True
                Form1.WeltzeitMOS.Visible = True
                Form1.WeltzeitNYC.Visible = True
                Form1.WeltzeitPEK.Visible = True
                Form1.WeltzeitRIO.Visible = True
                Form1.WeltzeitSYD.Visible = True
                Form1.Timer6_Tick(Me, e)
            Else
                Form1.WeltzeitANC.Visible = False
                Form1.WeltzeitKAP.Visible = False
                Form1.WeltzeitLAN.Visible = False
                Form1.WeltzeitLND.Visible = False
                Form1.WeltzeitMOS.Visible = False
                Form1.WeltzeitNYC.Visible = False
                Form1.WeltzeitPEK.Visible = False
                Form1.WeltzeitRIO.Visible = False
                Form1.WeltzeitSYD.Visible = False
            End If
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Weltzeit", 0)
            Form1.WeltzeitANC.Visible = False
            Form1.WeltzeitKAP.Visible = False
            Form1.WeltzeitLAN.Visible = False
            Form1.WeltzeitLND.Visible = False
            Form1.WeltzeitMOS.Visible = False
            Form1.WeltzeitNYC.Visible = False
            Form1.WeltzeitPEK.Visible = False
            Form1.WeltzeitRIO.Visible = False
            Form1.WeltzeitSYD.Visible = False
        End If
        ' The empty text and both placeholder texts skip the prefix and are saved unchanged as
        ' RSS_URL.
        If ComboBox2.Text = "" Then GoTo 20
        If ComboBox2.Text = "Interessante RSS-Feeds..." Then GoTo 20
        If ComboBox2.Text = "Interesting RSS feeds..." Then GoTo 20
        If LCase(Microsoft.VisualBasic.Left(ComboBox2.Text, 7)) = "http://" Or LCase(Microsoft.VisualBasic.Left(ComboBox2.Text, 8)) = "https://" Then GoTo 20
        ComboBox2.Text = "http://" & ComboBox2.Text
20:
        SaveSetting("Operation Center x64 Platform", "Settings", "RSS_URL", ComboBox2.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "RSS_next", TextBox2.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", ComboBox1.Text)
        Dim var_RSS As Integer
        ' Reads back the value just saved, with 5 as the default; after validation it is 2 to 9,
        ' so "5" gives a Timer2 interval of 5000 ms.
        var_RSS = GetSetting("Operation Center x64 Platform", "Settings", "RSS_next", 5)
        Form1.Timer2.Interval = var_RSS * 1000
        If oldURL = ComboBox2.Text Then
        Else
            Form1.Timer3.Enabled = True
        End If
        ' The tick handlers are called directly so Form1 refreshes now instead of waiting for the
        ' next tick.
        Form1.Timer6_Tick(Me, e)
        Form1.Timer7_Tick(Me, e)
        Form1.Timer8_Tick(Me, e)
        Me.Close()
    End Sub

    Public Sub initForm()
        On Error Resume Next
        ' Must be read here, before any edits, because Button1_Click compares the saved URL
        ' against this snapshot.
        oldURL = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
        ' Every flag defaults to 1 when unset except Weltzeit, which defaults to 0; the stored
        ' string is converted implicitly for the comparison with 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Cities", 1) = 1 Then CheckBox5.Checked = True Else CheckBox5.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Analoguhr", 1) = 1 Then CheckBox2.Checked = True Else CheckBox2.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Weltzeit", 0) = 1 Then CheckBox1.Checked = True Else CheckBox1.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Vollmond", 1) = 1 Then CheckBox6.Checked = True Else CheckBox6.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Systemparameter", 1) = 1 Then CheckBox3.Checked = True Else CheckBox3.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 1) = 1 Then CheckBox4.Checked = True Else CheckBox4.Checked = False
        ' Fixed refresh choices in minutes; ComboBox1.Text is set afterwards from RSS_refresh,
        ' default "15", so a stored value outside this list still appears.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("10")
        ComboBox1.Items.Add("15")
        ComboBox1.Items.Add("20")
        ComboBox1.Items.Add("30")
        ComboBox1.Items.Add("60")
        ComboBox2.Items.Clear()
        ' A non-empty saved URL is listed first, ahead of the placeholder entry.
        If Len(GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")) > 0 Then
            ComboBox2.Items.Add(GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", ""))
        End If
        ' When the stored Boot "$$$" value equals this fixed string, the placeholder entry is
        ' skipped, so the feed list in SelectedIndexChanged cannot be reached from the combo.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            GoTo 30
        End If
        If Form1.lang.Text = "1" Then
            ComboBox2.Items.Add("Interesting RSS feeds...")
        Else
            ComboBox2.Items.Add("Interessante RSS-Feeds...")
        End If
30:
        ComboBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "RSS_next", "5")
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "15")
        ' English texts are set only for lang "1"; otherwise the texts from the designer stay.
        If Form1.lang.Text = "1" Then
            Me.Text = "Settings"
            CheckBox1.Text = "Show world time"
            CheckBox2.Text = "Analog clock"
            CheckBox3.Text = "Show free space"
            CheckBox4.Text = "Recommend cleanup"
            CheckBox5.Text = "Show city names (only in enlarged map)"
            CheckBox6.Text = "Show full moon"
            Label1.Text = "URL of the RSS feed:"
            Label2.Text = "Show next news message after"
            Label3.Text = "seconds."
            Label4.Text = "minutes."
            Label5.Text = "Update feed every"
            Label6.Text = "Many news sites and Internet portals offer RSS feeds. Get the latest news or other up-to-date information appear directly in the quick access window. All you need is to specify the URL of the RSS feed in the text field below, or select an RSS feed under ""Interesting RSS feeds""."
        End If
        ' Disabling then enabling restarts the countdown, so Timer1 fires once after each initForm
        ' and moves focus to CheckBox2.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        ' Selecting the whole text on focus lets typing replace the old value; ComboBox2 does the
        ' same.
        TextBox2.SelectionStart = 0
        TextBox2.SelectionLength = Len(TextBox2.Text)
    End Sub

    Private Sub ComboBox2_GotFocus(sender As Object, e As EventArgs) Handles ComboBox2.GotFocus
        On Error Resume Next
        ComboBox2.SelectionStart = 0
        ComboBox2.SelectionLength = Len(ComboBox2.Text)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        On Error Resume Next
        ' A stored Longer_Timeout of 9 blocks the download and only shows the message.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, Form1.Text)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, Form1.Text)
            End If
            Exit Sub
        End If
        ' Only the placeholder entry triggers the download; picking the saved URL does nothing
        ' here.
        If ComboBox2.Text = "Interessante RSS-Feeds..." Or ComboBox2.Text = "Interesting RSS feeds..." Then
            Me.Cursor = Cursors.WaitCursor
            Form5.ListBox1.Items.Clear()
            Form5.ListBox2.Items.Clear()
            ' Waits up to 30000 ms and overwrites any earlier copy of the file. Settings\Data_File_URL
            ' can point the download at another server.
            My.Computer.Network.DownloadFile(GetSetting("Operation Center x64 Platform", "Settings", "Data_File_URL", "http://www.feedsource.example/data/OC64_data_file"), WorkDir & "OC64_data_file", "", "", False, 30000, True)
            ' The first line must be the header; lines are then read one by one until two "#"
            ' lines have passed, and after that each record is four lines (data, country,
            ' province, city) until a third "#" or end of file.
            FileOpen(1, WorkDir & "OC64_data_file", OpenMode.Input, OpenAccess.Default)
            Dim varx As String = LineInput(1), data, country, province, city, favs As String
            Dim loops As Integer = 0
            If varx = "#Operation Center x64 Platform - Data File" Then
                Do Until EOF(1)
                    If loops = 2 Then
                        data = LineInput(1)
                        If data = "#" Then loops = loops + 1 : Exit Do
                        country = LineInput(1)
                        province = LineInput(1)
                        city = LineInput(1)
                        Form5.ListBox1.Items.Add(data)
                        ' With the record lines "A", "DE", "BY" and "X", ListBox1 gets "A" and
                        ' ListBox2 gets "A}DE}BY}X".
                        Form5.ListBox2.Items.Add(data & "}" & country & "}" & province & "}" & city)
                    Else
                        data = LineInput(1)
                        If data = "#" Then loops = loops + 1
                    End If
                Loop
            Else
                ' On a header mismatch the file is closed and deleted before the error message, so
                ' the next attempt downloads again.
                FileClose(1)
                My.Computer.FileSystem.DeleteFile(WorkDir & "OC64_data_file")
                Me.Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("The list of interesting RSS feeds could not be loaded. Make sure that an active Internet connection exists.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Die Liste interessanter RSS-Feeds konnte nicht geladen werden. Stellen Sie sicher, dass eine Verbindung mit dem Internet besteht.", MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
10:
            ' Reached both after the third "#" and at end of file; the file is deleted after every
            ' successful parse.
            FileClose(1)
            My.Computer.FileSystem.DeleteFile(WorkDir & "OC64_data_file")
            ' Form5 is filled and initialized before ShowDialog, which is modal, so the lines
            ' below run only after Form5 closes.
            Form5.initForm()
            Me.Cursor = Cursors.Arrow
            Form5.ShowDialog()
            Dim found As Integer = 0
            ' Exact, case-sensitive match against RSS_URL as stored after Form5 closes; the URL is
            ' added only if no item matches.
            For idx As Integer = 0 To ComboBox2.Items.Count - 1
                If ComboBox2.Items(idx).ToString = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "") Then
                    found = 1
                End If
            Next
            If found = 0 Then
                ComboBox2.Items.Add(GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", ""))
            End If
            ' The combo shows whatever RSS_URL holds now; it is written to settings again only if
            ' the user confirms with Button1.
            ComboBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot: the timer turns itself off on its first tick.
        Timer1.Enabled = False
        CheckBox2.Focus()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' The path is wrapped in quotes so spaces in the application folder work; Shell does not
        ' wait for the help program, so the cursor is reset right away.
        Shell("""" & My.Application.Info.DirectoryPath & "\" & "OCHelp.exe""", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
