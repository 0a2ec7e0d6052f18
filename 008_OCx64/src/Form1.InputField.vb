' Interprets the text typed into the toolbar input field when Start is clicked, and handles one
' navigation button click. Each test in the Start handler exits as soon as it matches, in this
' order: keywords that launch programs, console commands run through a generated batch file,
' parent-folder tokens, checks that reject relative paths, web and FTP addresses, and finally
' local paths. Which pane a path applies to is chosen by Form2.Fenster, where "2" selects
' Location_b and anything else selects Location. A directory is written back into that pane's
' location box before EinlesenLokal is called, while a file or web address is handed to
' explorer.exe.
#Disable Warning BC42016, BC42322, BC42105, BC42106, BC42353

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '######################################################################################################
    'E:
    'Start vom Eingabefeld
    '######################################################################################################

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click 'Start

        ' Any failing statement is skipped and the handler carries on with the next one, so when a
        ' Shell call cannot start a program, the following cursor reset and Exit Sub still run.
        On Error Resume Next

        ' Keyword entries are compared in lower case and must make up the whole entry, so "Calc"
        ' matches but "calc x" does not.
        If LCase(ToolStripTextBox1.Text) = "calc" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("calc.exe", vbNormalFocus)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' The words "cmd", "command" and "powershell" all take the same route: runCorrectCommand
        ' is set to 1 before the prompt menu handler is called, so that handler runs with the flag
        ' already set.
        If LCase(ToolStripTextBox1.Text) = "cmd" Or LCase(ToolStripTextBox1.Text) = "command" Then
            runCorrectCommand = 1
            EingabeaufforderungToolStripMenuItem_Click(Me, e)
            Exit Sub
        End If

        If LCase(ToolStripTextBox1.Text) = "powershell" Then
            runCorrectCommand = 1
            EingabeaufforderungToolStripMenuItem_Click(Me, e)
            Exit Sub
        End If

        If LCase(ToolStripTextBox1.Text) = "control" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("control.exe", vbNormalFocus)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        If LCase(ToolStripTextBox1.Text) = "exit" Then
            Call SchließenToolStripMenuItem_Click(Me, e)
            Exit Sub
        End If

        If LCase(ToolStripTextBox1.Text) = "explorer" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("explorer.exe", vbNormalFocus)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        If LCase(ToolStripTextBox1.Text) = "mspaint" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("mspaint.exe", vbNormalFocus)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        If LCase(ToolStripTextBox1.Text) = "notepad" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("notepad.exe", vbNormalFocus)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        If LCase(ToolStripTextBox1.Text) = "regedit" Then
            Me.Cursor = Cursors.WaitCursor
            ' Registry Editor is started by passing its full quoted path to explorer rather than
            ' by its bare name.
            Shell("explorer ""c:\windows\regedit.exe""", vbNormalFocus)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        If LCase(ToolStripTextBox1.Text) = "winword" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("winword.exe", vbNormalFocus)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        If LCase(ToolStripTextBox1.Text) = "write" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("write.exe", vbNormalFocus)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        'Mögliche Funktionen und DOS-Befehle

        'Dir
        'Attrib

        'Tree
        'Ping
        'Net

        If LCase(ToolStripTextBox1.Text) = "dir" Or LCase(Strings.Left(ToolStripTextBox1.Text, 4)) = "dir " Or LCase(ToolStripTextBox1.Text) = "attrib" Or LCase(Strings.Left(ToolStripTextBox1.Text, 7)) = "attrib " Or LCase(ToolStripTextBox1.Text) = "tree" Or LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "tree " Or LCase(ToolStripTextBox1.Text) = "ping" Or LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "ping " Or LCase(ToolStripTextBox1.Text) = "net" Or LCase(Strings.Left(ToolStripTextBox1.Text, 4)) = "net " Then
            ' The test above accepts a bare command word or the word followed by a space, so "dir
            ' /w" qualifies but "directory" does not. If a batch file with the fixed name is
            ' already present in the work directory, nothing is run and nothing is overwritten.
            If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~rundir.bat") = True Then
                Exit Sub
            End If

            ' File number 1 is used for writing and is released by FileClose once the batch
            ' content is complete.
            FileOpen(1, Form2.WorkDir.Text & "~rundir.bat", OpenMode.Output)
            PrintLine(1, "@echo off")

            If Form2.Fenster.Text = "2" Then
                ' The first two characters of the pane location, for example "D:" from "D:\data\",
                ' become a drive-switch line, and chdir follows, so the command runs in the folder
                ' the pane shows.
                PrintLine(1, "@" & Strings.Left(Form2.Location_b.Text, 2))
                PrintLine(1, "@chdir " & Form2.Location_b.Text)
            Else
                PrintLine(1, "@" & Strings.Left(Form2.Location.Text, 2))
                PrintLine(1, "@chdir " & Form2.Location.Text)
            End If

            PrintLine(1, "@cls")
            ' The entry is written exactly as typed, including its arguments, so "ping host" runs
            ' with its argument; pause keeps the window open until a key is pressed.
            PrintLine(1, "@" & ToolStripTextBox1.Text)
            PrintLine(1, "@echo.")
            PrintLine(1, "@pause")
            PrintLine(1, "cls")
            FileClose(1)

            ' Shell starts the batch and returns without waiting for it to finish.
            Shell(Form2.WorkDir.Text & "~rundir.bat", vbNormalFocus)

            Exit Sub
        End If


        ' The navigation tokens below are compared exactly. Each "..\" level adds one call to
        ' Übergeordnet, so "..\.." calls it twice, and up to ten levels are recognised.
        If ToolStripTextBox1.Text = "\" Then
            Call Stammordner()
            Exit Sub
        End If

        If ToolStripTextBox1.Text = ".." Then
            Call Übergeordnet()
            Exit Sub
        End If

        If ToolStripTextBox1.Text = "..\.." Then
            Call Übergeordnet()
            Call Übergeordnet()
            Exit Sub
        End If

        If ToolStripTextBox1.Text = "..\..\.." Then
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Exit Sub
        End If

        If ToolStripTextBox1.Text = "..\..\..\.." Then
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Exit Sub
        End If

        If ToolStripTextBox1.Text = "..\..\..\..\.." Then
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Exit Sub
        End If

        If ToolStripTextBox1.Text = "..\..\..\..\..\.." Then
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Exit Sub
        End If

        If ToolStripTextBox1.Text = "..\..\..\..\..\..\.." Then
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Exit Sub
        End If

        If ToolStripTextBox1.Text = "..\..\..\..\..\..\..\.." Then
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Exit Sub
        End If

        If ToolStripTextBox1.Text = "..\..\..\..\..\..\..\..\.." Then
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Exit Sub
        End If

        If ToolStripTextBox1.Text = "..\..\..\..\..\..\..\..\..\.." Then
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Call Übergeordnet()
            Exit Sub
        End If

        ' SchalterSLASH becomes 1 for any entry form that is treated as a relative or incomplete
        ' path, and such an entry is rejected with a message before anything is opened.
        Dim SchalterSLASH As Integer
        SchalterSLASH = 0

        ' A bare drive entry such as "d:" is completed to "d:\" here, so it later resolves as a
        ' drive root and is not rejected by the check for a colon without a backslash.
        If Len(ToolStripTextBox1.Text) = 2 Then
            If Strings.Right(ToolStripTextBox1.Text, 1) = ":" Then
                ToolStripTextBox1.Text = ToolStripTextBox1.Text & "\"
            End If
        End If

        If Len(ToolStripTextBox1.Text) > 2 Then
            ' The entry is rejected if it starts with ":\" or if its second character is a
            ' backslash, which covers "\\server" and "a\b", although "\folder" passes because its
            ' second character is "f".
            If Strings.Left(ToolStripTextBox1.Text, 2) = ":\" Then
                SchalterSLASH = 1
            End If
            If Strings.Right(Strings.Left(ToolStripTextBox1.Text, 2), 1) = "\" Then
                SchalterSLASH = 1
            End If
            ' A drive letter and colon that are not followed by a backslash, as in "d:docs", count
            ' as drive-relative and are rejected.
            If Strings.Right(Strings.Left(ToolStripTextBox1.Text, 2), 1) = ":" Then
                If Strings.Right(Strings.Left(ToolStripTextBox1.Text, 3), 1) = "\" Then
                Else
                    SchalterSLASH = 1
                End If
            End If


            ' Each prefix of the entry is examined in turn, so a ".." or "\.\" anywhere in entries
            ' longer than two characters triggers rejection. Shorter entries skip this scan.
            For b = 1 To Len(ToolStripTextBox1.Text) Step 1
                If Strings.Right(Strings.Left(ToolStripTextBox1.Text, b), 2) = ".." Then
                    SchalterSLASH = 1
                End If

                If Strings.Right(Strings.Left(ToolStripTextBox1.Text, b), 3) = "\.\" Then 'nicht sicher
                    SchalterSLASH = 1
                End If
            Next b

        End If

        ' A leading ".\" is rejected whatever the entry's length, since this check is placed
        ' outside the length condition.
        If Strings.Left(ToolStripTextBox1.Text, 2) = ".\" Then
            SchalterSLASH = 1
        End If

        If SchalterSLASH = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please enter the full path.", vbCritical, "Open")
            Else
                MsgBox("Bitte geben Sie den gesamten Pfad an.", vbCritical, "Öffnen")
            End If
            Exit Sub
        End If

        Dim SchalterWEB As Integer
        SchalterWEB = 0

        If LCase(Strings.Left(ToolStripTextBox1.Text, 4)) = "www." Then
            SchalterWEB = 2
        End If
        If LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "www0." Then
            SchalterWEB = 2
        End If
        If LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "www1." Then
            SchalterWEB = 2
        End If
        If LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "www2." Then
            SchalterWEB = 2
        End If
        If LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "www3." Then
            SchalterWEB = 2
        End If
        If LCase(Strings.Left(ToolStripTextBox1.Text, 2)) = "m." Then
            SchalterWEB = 2
        End If
        If LCase(Strings.Left(ToolStripTextBox1.Text, 6)) = "mobil." Then
            SchalterWEB = 2
        End If
        If LCase(Strings.Left(ToolStripTextBox1.Text, 7)) = "mobile." Then
            SchalterWEB = 2
        End If
        If LCase(Strings.Left(ToolStripTextBox1.Text, 7)) = "http://" Then
            SchalterWEB = 1
        End If
        If LCase(Strings.Left(ToolStripTextBox1.Text, 8)) = "https://" Then
            SchalterWEB = 1
        End If
        If LCase(Strings.Left(ToolStripTextBox1.Text, 4)) = "tel:" Then
            SchalterWEB = 1
        End If

        'JALMETEC//-------------------------------------------------------------------------------------
        'JALMETEC

        If LCase(Strings.Left(ToolStripTextBox1.Text, 6)) = "ftp://" Then

            Me.Cursor = Cursors.WaitCursor

            ' An existing Individual_FTP program is started without the address and skips saving
            ' LastDirectory_FTP; an empty setting or a missing file falls through to JALMETEC.exe.
            If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") = "" Then
            Else
                ' The stored program path is read three times, and it is launched only if the file
                ' it names exists at the time of the check.
                If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "")) = True Then
                    Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", ""), vbNormalFocus)
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If

            'saves the latest directory setting

            If Form2.Fenster.Text = "2" Then
                ' The location of whichever pane is active is stored under LastDirectory_FTP in
                ' the application's registry settings before the launch.
                SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location_b.Text)
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location.Text)
            End If

            ' The bundled program is looked up in the application's own directory. Its path is
            ' quoted to allow for spaces, and the ftp address is passed as its argument.
            Shell("""" & My.Application.Info.DirectoryPath & "\JALMETEC.exe"" " & ToolStripTextBox1.Text, vbNormalFocus)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        'JALMETEC//-------------------------------------------------------------------------------------
        'JALMETEC

        Me.Cursor = Cursors.WaitCursor

        If SchalterWEB = 2 Then
            ToolStripTextBox1.Text = "http://" & ToolStripTextBox1.Text
            SchalterWEB = 1
        End If

        Dim SchalterDATEI As Integer
        Dim Pfadangabe As String
        SchalterDATEI = 0

        ' Web addresses keep SchalterDATEI at 0, so they skip the existence, slash and directory
        ' steps and go straight to explorer.exe.
        If SchalterWEB = 1 Then
            Pfadangabe = ToolStripTextBox1.Text
        Else
            Pfadangabe = ToolStripTextBox1.Text

            ' A path whose second and third characters are ":\" is absolute; only its drive letter
            ' is upper-cased, so "c:\temp" becomes "C:\temp".
            If Strings.Right(Strings.Left(ToolStripTextBox1.Text, 3), 2) = ":\" Then
                Pfadangabe = UCase(Strings.Left(Pfadangabe, 1)) & Strings.Right(Pfadangabe, Len(Pfadangabe) - 1)
            Else

                If Form2.Fenster.Text = "2" Then

                    ' A leading backslash is joined to the pane's drive, so "\tools" with location
                    ' "D:\data\" gives "D:\tools". Any other relative name is appended to the
                    ' whole location, giving "D:\data\tools".
                    If Strings.Left(ToolStripTextBox1.Text, 1) = "\" Then
                        Pfadangabe = Strings.Left(Form2.Location_b.Text, 2) & ToolStripTextBox1.Text
                    Else
                        Pfadangabe = Form2.Location_b.Text & ToolStripTextBox1.Text
                    End If

                Else

                    If Strings.Left(ToolStripTextBox1.Text, 1) = "\" Then
                        Pfadangabe = Strings.Left(Form2.Location.Text, 2) & ToolStripTextBox1.Text
                    Else
                        Pfadangabe = Form2.Location.Text & ToolStripTextBox1.Text
                    End If

                End If

            End If

            ' The directory test runs second, so an existing directory ends with SchalterDATEI 2
            ' and a file with 1. If neither exists, the path is reported as not found.
            If My.Computer.FileSystem.FileExists(Pfadangabe) = True Then
                SchalterDATEI = 1
            End If

            If My.Computer.FileSystem.DirectoryExists(Pfadangabe) = True Then
                SchalterDATEI = 2
            End If

            If SchalterDATEI = 0 Then
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("The path """ & Pfadangabe & """ was not found.", vbCritical, "Open")
                Else
                    MsgBox("Der Pfad """ & Pfadangabe & """ wurde nicht gefunden.", vbCritical, "Öffnen")
                End If
                Exit Sub
            End If

        End If

        If SchalterDATEI = 1 Or SchalterDATEI = 2 Then

            ' Each character of a local path is checked, and a forward slash anywhere stops the
            ' open with a message.
            For b = 1 To Len(Pfadangabe) Step 1

                If Strings.Right(Strings.Left(Pfadangabe, b), 1) = "/" Then
                    Me.Cursor = Cursors.Arrow
                    If Form2.lang.Text = "1" Then
                        MsgBox("Slashes are not allowed in local path data. Use a backslash (\) to sign path data.", vbCritical, "Open")
                    Else
                        MsgBox("In lokalen Pfadangaben sind keine Schrägstriche erlaubt. Verwenden Sie einen Backslash (\), um Pfade zu kennzeichnen.", vbCritical, "Öffnen")
                    End If
                    Exit Sub
                End If

            Next b

        End If

        If SchalterDATEI = 2 Then

            ' A trailing backslash is added when missing, so directory locations stored in the
            ' pane end with "\" and later relative entries can be appended to them directly.
            If Strings.Right(Pfadangabe, 1) = "\" Then
                'nothing
            Else
                Pfadangabe = Pfadangabe & "\"
            End If

            If Form2.Fenster.Text = "2" Then
                Form2.Location_b.Text = Pfadangabe
            Else
                Form2.Location.Text = Pfadangabe
            End If
            ' EinlesenLokal is called only after the pane's location box holds the new directory.
            Call EinlesenLokal()

            Exit Sub
        End If

        ' Local files and web addresses alike reach this line, and each is passed in quotes to
        ' explorer.exe, which decides how it is opened.
        Shell("explorer.exe """ & Pfadangabe & """", vbNormalFocus)
        Me.Cursor = Cursors.Arrow

        Exit Sub

    End Sub

    '######################################################################################################
    'E:
    'Schaltfläche Navigationsbereich (danach Doppelklick)
    '######################################################################################################

    Private Sub NavCDrv4_Click(sender As Object, e As EventArgs) Handles NavCDrv4.Click 'Doppelklick-Sender

        On Error Resume Next

        ' The click is acted on only when navOpenedByKey is 1; for any other value the click does
        ' nothing.
        If navOpenedByKey = 1 Then
            Call NavCDrv4cl()
        End If

    End Sub

End Class
