' Extracts an archive whose source and destination paths another part of the program leaves in the
' registry settings, then reports the result to Form1 and ends the application. Timer1_Tick does
' the whole run: it reads and removes the paths and looks for a configured external packer that
' matches the file extension. If that packer's executable is installed, it writes and launches a
' batch file; otherwise it unpacks .gz or .zip itself with System.IO.Compression. Timer2 gives a
' short pause once the bar is full, Timer3 lets a shared Quit_all setting stop the process, and
' loading takes Form4's background colour.
Imports System.Runtime.InteropServices.Marshal
Imports System.IO
Imports System.IO.Compression
Public Class Form2
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim CP As String
        Dim Extern As Boolean = False
        ' Any failing step below jumps to Fehler, which shows the error message and exits
        ' without the completion report.
        On Error GoTo Fehler
        ' Disabled first so the tick runs once; otherwise the DoEvents loop further down could let
        ' another tick start the extraction again.
        Timer1.Enabled = False
        Form1.startExtSignals()

        If Form1.lang.Text = "1" Then
            Label1.Text = "Extracting files..."
        Else
            Label1.Text = "Dateien werden extrahiert..."
        End If

        Dim Quelle = GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", "")
        Dim Ziel = GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination", "")

        ' The paths are removed right after reading, so each stored pair serves one run only, even
        ' when the extraction later fails.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination")

        If Quelle = "" Or Ziel = "" Then
            If Form1.lang.Text = "1" Then MsgBox("An error occurred while extracting. The process is aborted.", MsgBoxStyle.Critical, Me.Text) Else MsgBox("Beim Extrahieren trat ein Fehler auf. Der Vorgang wird abgebrochen.", MsgBoxStyle.Critical, Me.Text)
            System.Windows.Forms.Application.Exit()
            Exit Sub
        End If


        ' Each packer setting is read as extension|folder|executable|argument template. The
        ' appended bars ensure Split yields at least six fields, so indexes 0 to 3 exist even for
        ' an empty or short setting; an empty setting gives six empty strings.
        Dim ZIPCMD As String = GetSetting("Operation Center x64 Platform", "Temporary", "packer0", "") & "|||||"
        Dim GZCMD As String = GetSetting("Operation Center x64 Platform", "Temporary", "packer1", "") & "|||||"


        Dim CmdZip = ZIPCMD.Split("|"c)
        Dim CmdGz = GZCMD.Split("|"c)

        ' The trailing backslash lets the batch file name be appended directly.
        Dim BATFD As String = FileIO.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform" & "\" & "User" & "\"


        'ZIP?
        If LCase(Microsoft.VisualBasic.Right(Quelle, Len(CmdZip(0)))) = LCase(CmdZip(0)) Then

            ' An empty extension field matches every source, since Right with length 0 returns an
            ' empty string. The path then names only a folder, File.Exists returns False, and the
            ' built-in extraction is used instead.
            If File.Exists("C:\Program Files" & "\" & CmdZip(1) & "\" & CmdZip(2)) = True Or File.Exists("C:\Program Files (x86)" & "\" & CmdZip(1) & "\" & CmdZip(2)) = True Then

                CP = CmdZip(3)
                ' The #arc# and #dest# placeholders become the quoted and escaped source and
                ' destination paths.
                CP = CP.Replace("#arc#", BatchArgument(Quelle))
                CP = CP.Replace("#dest#", BatchArgument(Ziel))

                ' Output mode replaces any batch file left from an earlier run.
                FileOpen(1, BATFD & "~extract.bat", OpenMode.Output)
                PrintLine(1, "@echo off")

                ' The Design setting defaults to Dunkelgrau, which gives 8F, and any other design
                ' gives F0. Schwarz picks 09, 06 or 0A for No_Blue_Borders 0, 1 or 2, and writes
                ' no colour line for other values; the stored strings are compared with the
                ' numbers by late conversion.
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                        If (GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2) Then
                            PrintLine(1, "color 0A")
                        End If
                        If (GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1) Then
                            PrintLine(1, "color 06")
                        End If
                        If (GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0) Then
                            PrintLine(1, "color 09")
                        End If
                    Else
                        PrintLine(1, "color 8F")
                    End If
                Else
                    PrintLine(1, "color F0")
                End If

                PrintLine(1, "cls")

                ' The Program Files copy is preferred when the executable exists under both roots.
                If File.Exists("C:\Program Files" & "\" & CmdZip(1) & "\" & CmdZip(2)) Then
                    PrintLine(1, """" & "C:\Program Files" & "\" & CmdZip(1) & "\" & CmdZip(2) & """" & " " & CP)
                Else
                    PrintLine(1, """" & "C:\Program Files (x86)" & "\" & CmdZip(1) & "\" & CmdZip(2) & """" & " " & CP)
                End If

                PrintLine(1, "@echo.")

                ' The pause keeps the console open so the packer's output can be read.
                PrintLine(1, "@pause")

                PrintLine(1, "cls")

                FileClose(1)
                ' With Wait set to False this returns at once; the built-in extraction below
                ' is then skipped.
                Shell(BATFD & "~extract.bat", AppWinStyle.NormalFocus, False)
                ' Extern makes the later built-in branches skip this archive. The batch is not
                ' awaited, so completion is reported once it has started, not when it ends.
                Extern = True
            End If

        End If

        'GZ?
        If LCase(Microsoft.VisualBasic.Right(Quelle, Len(CmdGz(0)))) = LCase(CmdGz(0)) Then

            ' Same test as for ZIP, using the second packer setting.
            If LCase(Microsoft.VisualBasic.Right(Quelle, Len(CmdGz(0)))) = LCase(CmdGz(0)) Then

                If File.Exists("C:\Program Files" & "\" & CmdGz(1) & "\" & CmdGz(2)) = True Or File.Exists("C:\Program Files (x86)" & "\" & CmdGz(1) & "\" & CmdGz(2)) = True Then

                    CP = CmdGz(3)
                    CP = CP.Replace("#arc#", BatchArgument(Quelle))
                    CP = CP.Replace("#dest#", BatchArgument(Ziel))
                    FileOpen(1, BATFD & "~extract.bat", OpenMode.Output)
                    PrintLine(1, "@echo off")

                    If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                            If (GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2) Then
                                PrintLine(1, "color 0A")
                            End If
                            If (GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1) Then
                                PrintLine(1, "color 06")
                            End If
                            If (GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0) Then
                                PrintLine(1, "color 09")
                            End If
                        Else
                            PrintLine(1, "color 8F")
                        End If
                    Else
                        PrintLine(1, "color F0")
                    End If

                    PrintLine(1, "cls")

                    If File.Exists("C:\Program Files" & "\" & CmdGz(1) & "\" & CmdGz(2)) Then
                        PrintLine(1, """" & "C:\Program Files" & "\" & CmdGz(1) & "\" & CmdGz(2) & """" & " " & CP)
                    Else
                        PrintLine(1, """" & "C:\Program Files (x86)" & "\" & CmdGz(1) & "\" & CmdGz(2) & """" & " " & CP)
                    End If

                    PrintLine(1, "@echo.")

                    PrintLine(1, "@pause")

                    PrintLine(1, "cls")

                    FileClose(1)
                    Shell(BATFD & "~extract.bat", AppWinStyle.NormalFocus, False)
                    Extern = True
                End If

            End If

        End If

        ' For example, a source of C:\in\data.tar.gz with destination D:\out\ writes
        ' D:\out\data.tar, dropping the last three characters of the file name.
        If Not Extern AndAlso LCase(Microsoft.VisualBasic.Right(Quelle, 3)) = ".gz" Then

            ' FileShare.ReadWrite lets the archive be opened even while other processes hold it
            ' open for reading or writing.
            Using zipToOpen As FileStream = File.Open(Quelle, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                ' The destination is joined without a separator, so it must already end with one.
                ' Dir with these attributes also finds read-only, hidden and system files, and
                ' File.Create overwrites an existing output file.
                Using unzip As FileStream = File.Create(Ziel & Microsoft.VisualBasic.Left(Dir(Quelle, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System), Len(Dir(Quelle, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)) - 3))
                    Using decompress As New GZipStream(zipToOpen, CompressionMode.Decompress)
                        decompress.CopyTo(unzip)
                    End Using
                End Using
            End Using

        End If

        If Not Extern AndAlso LCase(Microsoft.VisualBasic.Right(Quelle, 4)) = ".zip" Then
            ' This throws if a target file already exists. Fehler then handles it.
            System.IO.Compression.ZipFile.ExtractToDirectory(Quelle, Ziel)
        End If

        ' The loop keeps the message pump running, so the full bar is drawn, until Timer2's first
        ' tick turns the timer off; the wait lasts about one Timer2 interval.
        ProgressBar1.Value = ProgressBar1.Maximum
        Timer2.Enabled = True
        While (True)
            Application.DoEvents()
            If Timer2.Enabled = False Then Exit While
        End While
        ' Reached only on success; the error path below exits without this report.
        Form1.extSignalAuswertung(1)
        Application.Exit()
        Exit Sub
' Reached through On Error GoTo from any step after it was set, including file, batch and
' decompression errors.
Fehler:
        If Form1.lang.Text = "1" Then MsgBox("An error occurred while extracting. The process is aborted.", MsgBoxStyle.Critical, Me.Text) Else MsgBox("Beim Extrahieren trat ein Fehler auf. Der Vorgang wird abgebrochen.", MsgBoxStyle.Critical, Me.Text)
        System.Windows.Forms.Application.Exit()
    End Sub

    ''' <summary>
    ''' Wraps a path in quotes for the batch file after removing quotes and doubling percent signs,
    ''' so C:\100%\a becomes "C:\100%%\a" and cmd reads it back as the original path.
    ''' </summary>
    Private Shared Function BatchArgument(ByVal value As String) As String
        ' Pfade enthalten keine Anführungszeichen; Prozentzeichen werden für die Batchdatei verdoppelt.
        Return """" & value.Replace("""", "").Replace("%", "%%") & """"
    End Function

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Turning itself off ends the wait loop in Timer1_Tick.
        Timer2.Enabled = False
    End Sub

    Private Sub Form2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' Closing this window ends the whole application, even during an extraction.
        Application.Exit()
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' When the shared Quit_all setting is 1, End stops the process at once after the exit
        ' request; the default of 0 keeps it running while the setting is absent.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then Application.Exit() : End
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        ' The background colour follows Form4 only while its isOn label reads 1.
        If Form4.isOn.Text = "1" Then Me.BackColor = Form4.BackColor
    End Sub

End Class
