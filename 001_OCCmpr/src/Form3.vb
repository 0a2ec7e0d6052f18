' Tests an archive whose path was left in the registry setting ZIP_Pfad, and runs once from a
' timer tick. If the file name ends with the extension of one of two configured external packers,
' and that packer's program exists under Program Files, it writes a coloured batch file that runs
' the packer, starts it and quits. Otherwise a .gz file is fully decompressed, or every entry of a
' .zip file is extracted to a scratch file, and the outcome is reported in English or German. The
' Cancel button and the first close request set a shared flag, and the zip loop checks it between
' entries.
Imports System.IO
Imports System.IO.Compression


Public Class Form3

    ''' <summary>
    ''' Holds 0 while the test runs and 1 once the user cancels. The button and the first close
    ''' request set it; the zip loop and the final report read it.
    ''' </summary>
    Dim abbruch = 0

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Abbruch ist "1"
        On Error Resume Next

        abbruch = 1


    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Fehler: 0 (kein Fehler) 1 (Fehler/nicht OK)
        On Error Resume Next
        ' Stops the timer so the test runs only once.
        Timer1.Enabled = False
        Dim arc = GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", "")
        ' Deleting the setting consumes the path, so a later start without a new path finds it
        ' empty and ends at once.
        DeleteSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad") 'Pfad löschen
        If arc = "" Then GoTo Ende
        Dim pfadWork = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        Dim Result = 0

        ' Each packer setting is pipe-separated: extension, folder under Program Files,
        ' executable, a field not read here, and a parameter template containing #arc#. Appending
        ' five pipes makes sure indexes 0 to 4 exist even when the setting is empty.
        Dim temppacker0 = GetSetting("Operation Center x64 Platform", "Temporary", "packer0", "") & "|||||"
        Dim packer0() As String = temppacker0.Split("|")
        Dim temppacker1 = GetSetting("Operation Center x64 Platform", "Temporary", "packer1", "") & "|||||"
        Dim packer1() As String = temppacker1.Split("|")

        ' Case-insensitive suffix test. For example, extension ".rar" and path "D:\x\Y.RAR" both
        ' give ".rar".
        If LCase(Strings.Right(arc, Len(packer0(0)))) = LCase(packer0(0)) Then


            If (File.Exists("C:\Program Files\" & packer0(1) & "\" & packer0(2)) Or File.Exists("C:\Program Files (x86)\" & packer0(1) & "\" & packer0(2))) Then
                Dim Para As String = packer0(4)
                ' The archive path is quoted and made literal for a batch line before it replaces
                ' the placeholder.
                Para = Para.Replace("#arc#", """" & BatchLiteral(arc) & """")


                FileOpen(1, pfadWork & "~extract.bat", OpenMode.Output)
                PrintLine(1, "@echo off")

                ' Dunkelgrau gives the grey scheme 8F. Schwarz picks 09, 06 or 0A for
                ' No_Blue_Borders 0, 1 or 2. Any other design gives F0.
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                        If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                            PrintLine(1, "color 0A")
                        End If
                        If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                            PrintLine(1, "color 06")
                        End If
                        If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                            PrintLine(1, "color 09")
                        End If
                    Else
                        PrintLine(1, "color 8F")
                    End If
                Else
                    PrintLine(1, "color F0")
                End If

                PrintLine(1, "cls")
                ' When both copies exist, the one in the 64-bit Program Files folder is used.
                If File.Exists("C:\Program Files\" & packer0(1) & "\" & packer0(2)) Then
                    PrintLine(1, """C:\Program Files\" & packer0(1) & "\" & packer0(2) & """ " & Para)
                Else
                    PrintLine(1, """C:\Program Files (x86)\" & packer0(1) & "\" & packer0(2) & """ " & Para)
                End If

                PrintLine(1, "@echo.")
                PrintLine(1, "@pause")
                PrintLine(1, "cls")


                FileClose(1)

                ' Shell does not wait, so the batch window keeps running and pausing after this
                ' program ends at Ende.
                Shell(pfadWork & "~extract.bat", AppWinStyle.NormalFocus, False)
                GoTo Ende


            End If
        End If

        ' The second packer is tried only if the first one's extension did not match or its
        ' program was not found.
        If LCase(Strings.Right(arc, Len(packer1(0)))) = LCase(packer1(0)) Then


            If LCase(Strings.Right(arc, Len(packer1(0)))) = LCase(packer1(0)) Then


                If (File.Exists("C:\Program Files\" & packer1(1) & "\" & packer1(2)) Or File.Exists("C:\Program Files (x86)\" & packer1(1) & "\" & packer1(2))) Then
                    Dim Para As String = packer1(4)
                    Para = Para.Replace("#arc#", """" & BatchLiteral(arc) & """")


                    FileOpen(1, pfadWork & "~extract.bat", OpenMode.Output)
                    PrintLine(1, "@echo off")

                    If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                                PrintLine(1, "color 0A")
                            End If
                            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                                PrintLine(1, "color 06")
                            End If
                            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                                PrintLine(1, "color 09")
                            End If
                        Else
                            PrintLine(1, "color 8F")
                        End If
                    Else
                        PrintLine(1, "color F0")
                    End If

                    PrintLine(1, "cls")
                    If File.Exists("C:\Program Files\" & packer1(1) & "\" & packer1(2)) Then
                        PrintLine(1, """C:\Program Files\" & packer1(1) & "\" & packer1(2) & """ " & Para)
                    Else
                        PrintLine(1, """C:\Program Files (x86)\" & packer1(1) & "\" & packer1(2) & """ " & Para)
                    End If

                    PrintLine(1, "@echo.")
                    PrintLine(1, "@pause")
                    PrintLine(1, "cls")


                    FileClose(1)

                    Shell(pfadWork & "~extract.bat", AppWinStyle.NormalFocus, False)
                    GoTo Ende


                End If
            End If
        End If

        If LCase(Strings.Right(arc, 3)) = ".gz" Then

            ' Shows the form fully opaque while the archive is tested.
            Me.Opacity = 1

            Using fs As FileStream = File.Open(arc, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

                Using writeStream As FileStream = System.IO.File.Create(pfadWork & "_zip_test")
                    Using decompStream As New GZipStream(fs, CompressionMode.Decompress)
                        decompStream.CopyTo(writeStream)
                    End Using
                End Using
            End Using


            ' An archive over 29 bytes that decompresses to nothing counts as faulty, and so does
            ' any pending error.
            If FileLen(arc) > 29 And FileLen(pfadWork & "_zip_test") = 0 Then
                Result = 1
            Else
                If Err.Number > 0 Then
                    Result = 1
                Else
                    Application.DoEvents()
                End If

            End If


        End If

        If LCase(Strings.Right(arc, 4)) = ".zip" Then


            Me.Opacity = 1
            ' An archive that does not open resumes after End Using, so it counts as faulty too.
            Result = 1
            Using zip As ZipArchive = ZipFile.OpenRead(arc)
                Result = 0

                ' Every entry is extracted to the same scratch file, so the previous copy is
                ' removed first, because ExtractToFile will not overwrite an existing file.
                For Each entry As ZipArchiveEntry In zip.Entries
                    If File.Exists(pfadWork & "_zip_test") Then
                        ' Clearing attributes such as read-only lets Delete succeed.
                        File.SetAttributes(pfadWork & "_zip_test", 0)
                        File.Delete(pfadWork & "_zip_test")
                    End If

                    ' Clears earlier errors so that only this entry's extraction decides the
                    ' result.
                    Err.Clear()
                    ' An error here resumes after End Using, so the flag is set before and cleared after.
                    Result = 1
                    entry.ExtractToFile(pfadWork & "_zip_test")
                    Result = 0
                    If Err.Number > 0 Then
                        Result = 1
                        Exit For
                    End If


                    ' Handles pending clicks and close requests, so a cancel takes effect before
                    ' the next entry.
                    Application.DoEvents()
                    If abbruch = 1 Then Exit For
                Next

            End Using

        End If

        ' Removes the scratch file left by either test; errors from a missing file are ignored.
        File.SetAttributes(pfadWork & "_zip_test", 0)
        File.Delete(pfadWork & "_zip_test")

        ' Cancellation outranks errors in the report. Style 16 shows the stop icon and 64 the
        ' information icon, and lang "1" selects English.
        If abbruch = 1 Then
            If Form1.lang.Text = "1" Then MsgBox("Cancelled by user.", 16, Me.Text) Else MsgBox("Abbruch durch Nutzer.", 16, Me.Text)
        ElseIf Result = 1 Then
            If Form1.lang.Text = "1" Then MsgBox("Errors were found in the archive.", 16, Me.Text) Else MsgBox("Es wurden Fehler im Archiv festgestellt.", 16, Me.Text)
        Else
            If Form1.lang.Text = "1" Then MsgBox("No errors were found.", 64, Me.Text) Else MsgBox("Es wurden keine Fehler gefunden.", 64, Me.Text)
        End If


Ende:

        ' Hides the form and ends the whole process, including after the packer batch was started.
        Me.Hide()
        End
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Makes text usable inside a quoted batch argument. Quotes and line breaks are dropped and
    ''' percent signs are doubled so cmd does not expand them; for example, 100%.zip becomes
    ''' 100%%.zip.
    ''' </summary>
    Private Shared Function BatchLiteral(value As String) As String
        'Inhalt für eine Zeile in Anführungszeichen einer Batch-Datei
        Return value.Replace("""", "").Replace("%", "%%").Replace(vbCr, "").Replace(vbLf, "")
    End Function

    Private Sub Form3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' The first close request only sets the cancel flag and keeps the form open, so the
        ' running test can stop and report. A later request, with the flag already 1, closes
        ' normally.
        If abbruch = 0 Then abbruch = 1 : e.Cancel = True
    End Sub

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Takes Form4's background colour when Form4 has marked it as dark.
        If Form4.isOn.Text = "1" Then Me.BackColor = Form4.BackColor
    End Sub
End Class
