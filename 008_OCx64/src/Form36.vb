''' <summary>
''' Runs the unlock-code dialog for the program's license. initForm hides the input and starts
''' Timer1, and the first tick shows the prompt. TextChanged upper-cases the entry and shows a hint
''' about the characters the code excludes. Button1_Click waits about 2.3 seconds and then sorts the
''' code into one of three outcomes. Codes from the fixed list, or codes that the V11, L2018 or V64
''' check accepts, open an upgrade page in the browser. A code that V2022Check accepts is stored,
''' either in a file beside the program or as a hash in the registry, and the app is restarted. Any
''' other code counts as a wrong attempt, and the third one ends the process.
''' </summary>
Public Class Form36
    ''' <summary>
    ''' Flags shared between Button1_Click and the four check routines. A check sets its flag to 1
    ''' on a match, and the click handler sets each flag to 0 just before calling its check, so each
    ''' flag reflects only the current text.
    ''' </summary>
    Private L2018right As Object = 0
    Private V11right As Object = 0
    Private V64right As Object = 0
    Private V2022right As Object = 0
    ''' <summary>
    ''' Counts failed attempts in this session. initForm resets it to 0. If initForm was never
    ''' called it starts as Nothing, and under late binding Nothing + 1 gives 1, so counting still
    ''' works.
    ''' </summary>
    Private wrongCnt As Object

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Every failing statement in this handler is skipped silently and execution continues with
        ' the next line.
        On Error Resume Next

        ' Exactly one trailing space is removed, so "X " becomes "X". Two or more trailing spaces
        ' skip the trim and stay in the text, so the exact-match checks below reject the code.
        If Strings.Right(TextBox1.Text, 2) = "  " Then
            GoTo exstyle
        End If

        If Strings.Right(TextBox1.Text, 1) = " " Then
            TextBox1.Text = Strings.Left(TextBox1.Text, Len(TextBox1.Text) - 1)
        End If
exstyle:
        ' Empty input returns before the wait, and the cursor is left unchanged.
        If TextBox1.Text = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim ZZdate As DateTime = DateTime.UtcNow
        ' Both sides of the loop measure milliseconds from the same fixed epoch, so only their
        ' difference matters. The loop spins on the UI thread until 2300 ms have passed, which
        ' blocks the form for that time.
        Dim ZZtime As Double = (ZZdate - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

        Do While ZZtime + 2300 >= (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Loop

        ' Codes listed here are accepted for an upgrade only. UCase lets lower-case input match
        ' the upper-case entries.
        If UCase(TextBox1.Text) = "000896410-XRMMM" Or UCase(TextBox1.Text) = "000896409-MMRRR" Or UCase(TextBox1.Text) = "000891483-MMRRR" Or UCase(TextBox1.Text) = "000893091-DWWQQ" Or UCase(TextBox1.Text) = "000896399-UUQQQ" Or UCase(TextBox1.Text) = "000896389-UUQQQ" Or UCase(TextBox1.Text) = "000896385-MMRRR" Or UCase(TextBox1.Text) = "6400-2296-RDTT" Or UCase(TextBox1.Text) = "6400-3748-XFQQ" Or UCase(TextBox1.Text) = "6403-0459-XFVV" Or UCase(TextBox1.Text) = "6403-0505-XDRR" Or UCase(TextBox1.Text) = "6404-3757-QFVV" Or UCase(TextBox1.Text) = "6404-3899-VDVV" Or UCase(TextBox1.Text) = "6404-4516-XFTT" Or UCase(TextBox1.Text) = "6404-4865-XDRR" Or UCase(TextBox1.Text) = "6404-5404-PDQQ" Or UCase(TextBox1.Text) = "6404-5693-XDVV" Or UCase(TextBox1.Text) = "6404-3835-XDRR" Or UCase(TextBox1.Text) = "6404-3710-XFQQ" Or UCase(TextBox1.Text) = "6404-2152-TFTT" Or UCase(TextBox1.Text) = "6402-8580-TFQQ" Or UCase(TextBox1.Text) = "6402-5908-TDQQ" Or UCase(TextBox1.Text) = "6402-3458-VFQQ" Or UCase(TextBox1.Text) = "6401-2922-RFTT" Or UCase(TextBox1.Text) = "6401-3791-XDRR" Or UCase(TextBox1.Text) = "6400-2702-VDTT" Or UCase(TextBox1.Text) = "6400-2516-TFTT" Or UCase(TextBox1.Text) = "6401-2596-TDTT" Or UCase(TextBox1.Text) = "6402-6861-RDRR" Or UCase(TextBox1.Text) = "6403-5460-XDQQ" Or UCase(TextBox1.Text) = "6404-1264-VDQQ" Or UCase(TextBox1.Text) = "6404-5646-XFTT" Or UCase(TextBox1.Text) = "6404-4682-VFTT" Or UCase(TextBox1.Text) = "6402-6861-RDRR" Or UCase(TextBox1.Text) = "6404-1264-VDQQ" Or UCase(TextBox1.Text) = "6400-9811-TFRR" Or UCase(TextBox1.Text) = "6401-0240-TFQQ" Or UCase(TextBox1.Text) = "6401-5562-VDTT" Or UCase(TextBox1.Text) = "6402-0764-XDQQ" Or UCase(TextBox1.Text) = "6402-7899-VDVV" Or UCase(TextBox1.Text) = "6402-8477-PFVV" Or UCase(TextBox1.Text) = "6403-5400-XDQQ" Or UCase(TextBox1.Text) = "6404-0116-VFTT" Or UCase(TextBox1.Text) = "6404-5663-XDVV" Or UCase(TextBox1.Text) = "2500-0243-VFVV" Or UCase(TextBox1.Text) = "2500-1700-VDQQ" Or UCase(TextBox1.Text) = "2500-2501-XDZZ" Or UCase(TextBox1.Text) = "2500-3927-XFVV" Or UCase(TextBox1.Text) = "2500-5508-VDQQ" Or UCase(TextBox1.Text) = "2500-4824-XFQQ" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("The entered unlock code cannot be used for this version. However, you can upgrade to this version at a reduced price.", vbInformation, Me.Text)
            Else
                MsgBox("Der eingegebene Freischaltcode kann für diese Version nicht verwendet werden. Sie können jedoch zum vergünstigten Preis auf diese Version aktualisieren.", vbInformation, Me.Text)
            End If
            Me.Cursor = Cursors.WaitCursor

            Dim k1 As Object
            Dim upd As Long
            ' The seed is a sum of clock fields. upd falls in the range of about 2,000,000,000 to
            ' 3,000,000,000, so it always has 10 digits. k1 is the third digit of upd, then its
            ' last digit, then "1", read as a number plus 15. For example, upd = 2345678901 gives
            ' "4", "1" and "1", which makes 411, and 411 + 15 = 426.
            Randomize(CInt(Now.Millisecond) + CInt(Now.Second) + CInt(Now.Day) + CInt(Now.Hour))
            upd = CLng(CSng(2000000000.0#) + Fix(Rnd() * CSng(1000000000.0#)))
            k1 = Int(Strings.Right(Strings.Left(upd.ToString, 3), 1) & Strings.Right(upd.ToString, 1) & "1")

            k1 = k1 + 15
            If Form2.lang.Text = "1" Then
                ' Passing the URL to explorer opens it with the default handler. The language flag
                ' picks the English or German page, and both upd and the derived sec value go in
                ' the query string.
                Shell("explorer " & Chr(34) & "https://www.shop.example/operationcenter/buy.php?update=" & upd.ToString & "&" & "sec=" & k1.ToString & Chr(34), vbNormalFocus)
            Else
                Shell("explorer " & Chr(34) & "https://www.shop.example/operationcenter/kaufen.php?update=" & upd.ToString & "&" & "sec=" & k1.ToString & Chr(34), vbNormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
            ' The text is cleared before closing. Exit Sub stops the handler, so none of the
            ' validation below runs for a listed code.
            TextBox1.Text = ""
            Me.Close()
            Exit Sub
        Else
            ' Each flag is reset right before its check runs. V2022 is the edition this dialog
            ' accepts. The V64, V11 and L2018 results only decide whether the upgrade offer is
            ' shown.
            V2022right = 0
            Call V2022Check()

            V64right = 0
            Call V64Check()

            V11right = 0
            Call V11Check()

            L2018right = 0
            Call L2018Check()

            Me.Cursor = Cursors.Arrow
            ' A code from the V11, L2018 or V64 scheme gets the same upgrade message and shop page
            ' as the fixed list, and then the form closes.
            If V11right = 1 Or L2018right = 1 Or V64right = 1 Then
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("The entered unlock code cannot be used for this version. However, you can upgrade to this version at a reduced price.", vbInformation, Me.Text)
                Else
                    MsgBox("Der eingegebene Freischaltcode kann für diese Version nicht verwendet werden. Sie können jedoch zum vergünstigten Preis auf diese Version aktualisieren.", vbInformation, Me.Text)
                End If
                Me.Cursor = Cursors.WaitCursor

                Dim k1 As Object
                Dim upd As Long
                ' Same derivation of upd and k1 as the block above, with a new seed taken from the
                ' clock.
                Randomize(CInt(Now.Millisecond) + CInt(Now.Second) + CInt(Now.Day) + CInt(Now.Hour))
                upd = CLng(CSng(2000000000.0#) + Fix(Rnd() * CSng(1000000000.0#)))
                k1 = Int(Strings.Right(Strings.Left(upd.ToString, 3), 1) & Strings.Right(upd.ToString, 1) & "1")

                k1 = k1 + 15
                If Form2.lang.Text = "1" Then
                    Shell("explorer " & Chr(34) & "https://www.shop.example/operationcenter/buy.php?update=" & upd.ToString & "&" & "sec=" & k1.ToString & Chr(34), vbNormalFocus)
                Else
                    Shell("explorer " & Chr(34) & "https://www.shop.example/operationcenter/kaufen.php?update=" & upd.ToString & "&" & "sec=" & k1.ToString & Chr(34), vbNormalFocus)
                End If
                Me.Cursor = Cursors.Arrow
                TextBox1.Text = ""
                Me.Close()
                Exit Sub
            End If

            Dim itotal As Integer

            ' itotal starts at 1, meaning wrong, and drops to 0 when an accepted-edition flag is
            ' set. By this point V64right is already 0, so V2022right decides.
            itotal = 1
            If V64right = 1 Then itotal = 0
            If V2022right = 1 Then itotal = 0

            Me.Cursor = Cursors.Arrow

            If itotal = 0 Then
                Dim copied As String
                Dim ML As Object
                Dim temp As Integer
                Dim i As Integer
                Dim pos As Integer
                Dim tk As String
                Dim mydi As System.IO.DriveInfo()
                Dim dinfo As System.IO.DriveInfo
                Dim fixcode As String

                copied = TextBox1.Text
                temp = 0
                pos = 0

                ' ML is 10^(i-1), so the i-th character's digit lands in the (i-1)-th decimal
                ' place and temp holds the first nine digits in reverse order. pos is their digit
                ' sum, and characters that are not digits add nothing to either. For example,
                ' "250012345" gives temp = 543210052 and pos = 22. The largest possible temp is
                ' 999999999, which fits in an Integer.
                For i = 1 To 9
                    If i = 1 Then ML = 1
                    If i = 2 Then ML = 10
                    If i = 3 Then ML = 100
                    If i = 4 Then ML = 1000
                    If i = 5 Then ML = 10000
                    If i = 6 Then ML = 100000
                    If i = 7 Then ML = 1000000
                    If i = 8 Then ML = 10000000
                    If i = 9 Then ML = 100000000

                    If Strings.Right(Strings.Left(copied, i), 1) = "1" Then temp = temp + 1 * ML : pos = pos + 1
                    If Strings.Right(Strings.Left(copied, i), 1) = "2" Then temp = temp + 2 * ML : pos = pos + 2
                    If Strings.Right(Strings.Left(copied, i), 1) = "3" Then temp = temp + 3 * ML : pos = pos + 3
                    If Strings.Right(Strings.Left(copied, i), 1) = "4" Then temp = temp + 4 * ML : pos = pos + 4
                    If Strings.Right(Strings.Left(copied, i), 1) = "5" Then temp = temp + 5 * ML : pos = pos + 5
                    If Strings.Right(Strings.Left(copied, i), 1) = "6" Then temp = temp + 6 * ML : pos = pos + 6
                    If Strings.Right(Strings.Left(copied, i), 1) = "7" Then temp = temp + 7 * ML : pos = pos + 7
                    If Strings.Right(Strings.Left(copied, i), 1) = "8" Then temp = temp + 8 * ML : pos = pos + 8
                    If Strings.Right(Strings.Left(copied, i), 1) = "9" Then temp = temp + 9 * ML : pos = pos + 9
                Next i

                ' Str puts a leading space before a non-negative number, and Right(..., Len - 1)
                ' removes it. tk is temp, then pos, then the text length, joined as digit strings.
                ' For example, temp 543210052, pos 22 and a 14-character code give
                ' "5432100522214".
                tk = Strings.Right(Str(temp), Len(Str(temp)) - 1) & Strings.Right(Str(pos), Len(Str(pos)) - 1) & Strings.Right(Str(Len(copied)), Len(Str(Len(copied))) - 1)
                Dim keyadd As Integer
                Dim ii As Integer
                ii = 0
                ' ii becomes 1 when the drive holding the program folder is not a Fixed drive.
                ' Drives are matched on their first two characters, such as "E:", without regard
                ' to case.
                mydi = System.IO.DriveInfo.GetDrives()
                For Each dinfo In mydi
                    If LCase(Strings.Left(dinfo.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                        If dinfo.DriveType <> System.IO.DriveType.Fixed Then
                            ii = 1
                        End If
                    End If
                Next dinfo
                fixcode = ""
                keyadd = 0
                ' Codes that start with "6900" or "6950" get a fixed digit prefix followed by the
                ' first six characters of tk. Every other accepted code uses all of tk.
                If Strings.Left(copied, 4) = "6900" Then fixcode = "1819009" & Strings.Left(tk, 6) : keyadd = 1
                If Strings.Left(copied, 4) = "6950" Then fixcode = "1920010" & Strings.Left(tk, 6) : keyadd = 1
                If keyadd = 0 Then fixcode = tk

                If Form2.lang.Text = "1" Then
                    MsgBox("Thank you, Operation Center has been unlocked. Keep your unlock code carefully, because it is needed each time you reinstall the software!", vbInformation, Me.Text)
                Else
                    MsgBox("Vielen Dank, Operation Center wurde freigeschaltet. Bewahren Sie Ihren Freischaltcode sorgfältig auf, weil er bei jeder erneuten Installation der Software benötigt wird!", vbInformation, Me.Text)
                End If
                ' On a drive that is not Fixed, the unlock data goes to a file next to the
                ' executable instead of the registry. The file holds a fixed header line, fixcode,
                ' and three Boot values copied from the registry, with file number 19 held open
                ' only for these writes.
                If ii = 1 Then
                    FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64-x86.inf", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
                    PrintLine(19, "6400000008020400800000000105a_00000000ccccc813000000000007800")
                    PrintLine(19, fixcode)
                    PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Version", ""))
                    PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Update", ""))
                    PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Language", ""))
                    FileClose(19)
                    ' Form39.setUsbNoticeShown is called only on the file-based path.
                    Call Form39.setUsbNoticeShown()
                Else
                    Dim fpst As String
                    ' On a fixed drive, the registry receives a fixed marker string plus a SHA-512
                    ' fingerprint in place of the plain fixcode.
                    SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000105a_00000000ccccc813000000000007800")
                    ' fixcode is wrapped in a fixed prefix and suffix before hashing. Any code
                    ' that compares against the stored fingerprint must wrap the value the same
                    ' way, or the hashes will differ.
                    fixcode = "x00090063012" & fixcode & "9810"
                    fpst = ""
                    Dim sha As Security.Cryptography.SHA512CryptoServiceProvider = New Security.Cryptography.SHA512CryptoServiceProvider
                    Dim v() As Byte = System.Text.Encoding.ASCII.GetBytes(fixcode)
                    v = sha.ComputeHash(v)
                    ' Each of the 64 hash bytes becomes two lower-case hex digits, so fpst is 128
                    ' characters long.
                    For Each b In v
                        fpst = fpst + b.ToString("x2")
                    Next
                    SaveSetting("Operation Center x64 Platform", "Boot", "fingerprint", fpst)
                    ' DateString returns the current date as MM-dd-yyyy text.
                    SaveSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice", DateString)
                End If

                Dim ml1 As Integer
                ml1 = 0
                ' The loop stops at the first running process whose name matches one of the five
                ' names, ignoring case. A match only triggers the save-your-work warning, and the
                ' restart below runs whether or not one is found.
                For Each proc As Process In Process.GetProcesses
                    If LCase(proc.ProcessName) = "occmpr" Then
                        ml1 = 1
                        Exit For
                    End If
                    If LCase(proc.ProcessName) = "ocedit" Then
                        ml1 = 1
                        Exit For
                    End If
                    If LCase(proc.ProcessName) = "jalmetec" Then
                        ml1 = 1
                        Exit For
                    End If
                    If LCase(proc.ProcessName) = "ocphoto" Then
                        ml1 = 1
                        Exit For
                    End If
                    If LCase(proc.ProcessName) = "ocx64-x86-ext" Then
                        ml1 = 1
                        Exit For
                    End If
                Next
                If ml1 = 1 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("Operation Center will be restarted now. Please save your work before proceeding.", vbExclamation, Me.Text)
                    Else
                        MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.", vbExclamation, Me.Text)
                    End If
                End If

                ' Both Temporary flags are written before unsetOrder and restartApp run, so they
                ' are already in the registry when those calls read the state.
                SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", "1")
                SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", "1")
                Call Form1.unsetOrder()
                Call Form1.restartApp()
            Else
                If Form2.lang.Text = "1" Then
                    MsgBox("The entered unlock code is incorrect. Please check whether you have entered it correctly.", vbCritical, Me.Text)
                Else
                    MsgBox("Der eingegebene Freischaltcode ist falsch. Bitte prüfen Sie, ob Sie ihn korrekt eingegeben haben.", vbCritical, Me.Text)
                End If

                ' End follows Application.Exit and ends the process at once, so the third wrong
                ' code in a session never returns to the form.
                wrongCnt = wrongCnt + 1
                If wrongCnt >= 3 Then
                    System.Windows.Forms.Application.Exit()
                    End
                End If
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts codes of the form nine characters, "-", then four letters that derive from those
    ''' nine characters, and only when the code starts with "64". tempv is a weighted digit sum
    ''' whose 10-point band picks the first letter. The eighth digit picks D or F, and the ninth
    ''' digit picks a doubled letter. The flag is left for the caller to reset.
    ''' </summary>
    Public Sub V64Check()
        On Error Resume Next
        Dim codv1 As String
        Dim x As Integer
        Dim tempv As Integer
        Dim tempstr1 As String
        Dim tempstr2 As String
        Dim tempstr3 As String

        codv1 = Strings.Left(TextBox1.Text, 9)
        tempv = 0

        ' Each digit adds its weight, and any other character adds nothing. Nine 7s give the
        ' largest sum, 153.
        For x = 1 To Len(codv1)
            If Strings.Right(Strings.Left(codv1, x), 1) = "0" Then tempv = tempv + 5
            If Strings.Right(Strings.Left(codv1, x), 1) = "1" Then tempv = tempv + 4
            If Strings.Right(Strings.Left(codv1, x), 1) = "2" Then tempv = tempv + 1
            If Strings.Right(Strings.Left(codv1, x), 1) = "3" Then tempv = tempv + 9
            If Strings.Right(Strings.Left(codv1, x), 1) = "4" Then tempv = tempv + 12
            If Strings.Right(Strings.Left(codv1, x), 1) = "5" Then tempv = tempv + 10
            If Strings.Right(Strings.Left(codv1, x), 1) = "6" Then tempv = tempv + 5
            If Strings.Right(Strings.Left(codv1, x), 1) = "7" Then tempv = tempv + 17
            If Strings.Right(Strings.Left(codv1, x), 1) = "8" Then tempv = tempv + 2
            If Strings.Right(Strings.Left(codv1, x), 1) = "9" Then tempv = tempv + 6
        Next x

        ' Each test only overwrites the letter, so the highest threshold that is passed wins. The
        ' thresholds are strict, so tempv = 45 gives "T", 50 still gives "T", and 10 or less keeps
        ' "W".
        tempstr1 = "W"
        If tempv > 10 Then tempstr1 = "P"
        If tempv > 20 Then tempstr1 = "Q"
        If tempv > 30 Then tempstr1 = "R"
        If tempv > 40 Then tempstr1 = "T"
        If tempv > 50 Then tempstr1 = "V"
        If tempv > 60 Then tempstr1 = "X"
        If tempv > 70 Then tempstr1 = "P"
        If tempv > 80 Then tempstr1 = "Q"
        If tempv > 90 Then tempstr1 = "R"
        If tempv > 100 Then tempstr1 = "T"
        If tempv > 110 Then tempstr1 = "V"
        If tempv > 120 Then tempstr1 = "X"
        If tempv > 130 Then tempstr1 = "P"
        If tempv > 140 Then tempstr1 = "Q"
        If tempv > 150 Then tempstr1 = "R"

        ' A character that is not a digit, or text shorter than 8 characters, keeps the default
        ' "D".
        tempstr2 = "D"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "0" Then tempstr2 = "D"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "1" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "2" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "3" Then tempstr2 = "D"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "4" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "5" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "6" Then tempstr2 = "D"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "7" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "8" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "9" Then tempstr2 = "D"

        tempstr3 = "QQ"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "0" Then tempstr3 = "QQ"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "1" Then tempstr3 = "RR"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "2" Then tempstr3 = "TT"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "3" Then tempstr3 = "VV"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "4" Then tempstr3 = "QQ"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "5" Then tempstr3 = "RR"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "6" Then tempstr3 = "TT"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "7" Then tempstr3 = "VV"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "8" Then tempstr3 = "QQ"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "9" Then tempstr3 = "VV"

        ' The whole text must match, so a valid code is exactly 14 characters. Because TextChanged
        ' upper-cases the entry, typed lower-case letters still match.
        If TextBox1.Text = codv1 & "-" & tempstr1 & tempstr2 & tempstr3 Then V64right = 1

        ' The flag set above survives only for codes that start with "64". For every other code it
        ' is cleared again.
        If Strings.Left(TextBox1.Text, 2) = "64" Then Exit Sub

        V64right = 0

    End Sub

    ''' <summary>
    ''' Built the same way as V64Check, with its own digit weights, letter bands and final pairs,
    ''' and it requires the prefix "25". A match here is the only way the click handler reaches the
    ''' unlock branch. Nine 3s give the largest weighted sum, 171.
    ''' </summary>
    Public Sub V2022Check()
        On Error Resume Next
        Dim codv1 As String
        Dim x As Integer
        Dim tempv As Integer
        Dim tempstr1 As String
        Dim tempstr2 As String
        Dim tempstr3 As String

        codv1 = Strings.Left(TextBox1.Text, 9)
        tempv = 0

        For x = 1 To Len(codv1)
            If Strings.Right(Strings.Left(codv1, x), 1) = "0" Then tempv = tempv + 6
            If Strings.Right(Strings.Left(codv1, x), 1) = "1" Then tempv = tempv + 4
            If Strings.Right(Strings.Left(codv1, x), 1) = "2" Then tempv = tempv + 2
            If Strings.Right(Strings.Left(codv1, x), 1) = "3" Then tempv = tempv + 19
            If Strings.Right(Strings.Left(codv1, x), 1) = "4" Then tempv = tempv + 8
            If Strings.Right(Strings.Left(codv1, x), 1) = "5" Then tempv = tempv + 11
            If Strings.Right(Strings.Left(codv1, x), 1) = "6" Then tempv = tempv + 7
            If Strings.Right(Strings.Left(codv1, x), 1) = "7" Then tempv = tempv + 15
            If Strings.Right(Strings.Left(codv1, x), 1) = "8" Then tempv = tempv + 3
            If Strings.Right(Strings.Left(codv1, x), 1) = "9" Then tempv = tempv + 7
        Next x

        tempstr1 = "W"
        If tempv > 10 Then tempstr1 = "P"
        If tempv > 20 Then tempstr1 = "Q"
        If tempv > 30 Then tempstr1 = "R"
        If tempv > 40 Then tempstr1 = "X"
        If tempv > 50 Then tempstr1 = "V"
        If tempv > 60 Then tempstr1 = "X"
        If tempv > 70 Then tempstr1 = "P"
        If tempv > 80 Then tempstr1 = "Q"
        If tempv > 90 Then tempstr1 = "R"
        If tempv > 100 Then tempstr1 = "X"
        If tempv > 110 Then tempstr1 = "V"
        If tempv > 120 Then tempstr1 = "X"
        If tempv > 130 Then tempstr1 = "P"
        If tempv > 140 Then tempstr1 = "Q"
        If tempv > 150 Then tempstr1 = "R"

        tempstr2 = "D"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "0" Then tempstr2 = "D"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "1" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "2" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "3" Then tempstr2 = "D"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "4" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "5" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "6" Then tempstr2 = "D"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "7" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "8" Then tempstr2 = "F"
        If Strings.Right(Strings.Left(codv1, 8), 1) = "9" Then tempstr2 = "D"

        tempstr3 = "QQ"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "0" Then tempstr3 = "QQ"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "1" Then tempstr3 = "ZZ"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "2" Then tempstr3 = "TT"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "3" Then tempstr3 = "VV"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "4" Then tempstr3 = "QQ"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "5" Then tempstr3 = "ZZ"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "6" Then tempstr3 = "TT"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "7" Then tempstr3 = "VV"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "8" Then tempstr3 = "QQ"
        If Strings.Right(Strings.Left(codv1, 9), 1) = "9" Then tempstr3 = "VV"

        If TextBox1.Text = codv1 & "-" & tempstr1 & tempstr2 & tempstr3 Then V2022right = 1

        If Strings.Left(TextBox1.Text, 2) = "25" Then Exit Sub

        V2022right = 0

    End Sub

    ''' <summary>
    ''' Accepts a 15-character code with "-" at position 10. The digits at positions 7, 8 and 9 are
    ''' summed, and the five-letter suffix chosen from that sum's band must equal the last five
    ''' characters. For example, "000896410-XRMMM" has 4, 1 and 0 there, the sum is 5, and XRMMM is
    ''' the match. The flag is only ever set here, never cleared.
    ''' </summary>
    Public Sub V11Check()
        On Error Resume Next
        Dim errcnt As Integer
        Dim val1 As Object
        Dim val2 As Object
        Dim val3 As Object
        Dim val4 As Object
        Dim tempstr As String

        errcnt = 0
        If Len(TextBox1.Text) <> 15 Then errcnt = 1
        If Strings.Right(Strings.Left(TextBox1.Text, 10), 1) = "-" Then
        Else
            errcnt = 1
        End If
        ' For a 15-character text, Right(text, 9), Right(text, 8) and Right(text, 7) start at
        ' positions 7, 8 and 9.
        val1 = Int(Strings.Left(Strings.Right(TextBox1.Text, 9), 1))
        val2 = Int(Strings.Left(Strings.Right(TextBox1.Text, 8), 1))
        val3 = Int(Strings.Left(Strings.Right(TextBox1.Text, 7), 1))

        val4 = val1 + val2 + val3

        ' Sums of 0, 1 and 27 fall outside every band and keep "QQPPD".
        tempstr = "QQPPD"
        If val4 = 2 Then tempstr = "XRMMM"
        If val4 = 3 Then tempstr = "XRMMM"
        If val4 = 4 Then tempstr = "XRMMM"
        If val4 = 5 Then tempstr = "XRMMM"
        If val4 = 6 Then tempstr = "XRMMM"
        If val4 = 7 Then tempstr = "DWWQQ"
        If val4 = 8 Then tempstr = "DWWQQ"
        If val4 = 9 Then tempstr = "DWWQQ"
        If val4 = 10 Then tempstr = "DWWQQ"
        If val4 = 11 Then tempstr = "DWWQQ"
        If val4 = 12 Then tempstr = "QLLXX"
        If val4 = 13 Then tempstr = "QLLXX"
        If val4 = 14 Then tempstr = "QLLXX"
        If val4 = 15 Then tempstr = "QLLXX"
        If val4 = 16 Then tempstr = "QLLXX"

        ' This block runs after the QLLXX block and overwrites it, so sums from 12 to 16 end with
        ' "MMRRR".
        If val4 = 12 Then tempstr = "MMRRR"
        If val4 = 13 Then tempstr = "MMRRR"
        If val4 = 14 Then tempstr = "MMRRR"
        If val4 = 15 Then tempstr = "MMRRR"
        If val4 = 16 Then tempstr = "MMRRR"

        If val4 = 17 Then tempstr = "UUQQQ"
        If val4 = 18 Then tempstr = "UUQQQ"
        If val4 = 19 Then tempstr = "UUQQQ"
        If val4 = 20 Then tempstr = "UUQQQ"
        If val4 = 21 Then tempstr = "UUQQQ"
        If val4 = 22 Then tempstr = "CCYYQ"
        If val4 = 23 Then tempstr = "CCYYQ"
        If val4 = 24 Then tempstr = "CCYYQ"
        If val4 = 25 Then tempstr = "CCYYQ"
        If val4 = 26 Then tempstr = "CCYYQ"

        If tempstr = Strings.Right(TextBox1.Text, 5) Then

        Else
            errcnt = 1
        End If

        If errcnt = 0 Then V11right = 1

    End Sub

    ''' <summary>
    ''' Accepts a 15-character code that starts with "2018", has "-" at position 10, and ends with
    ''' "EEE". A weighted digit sum over the first nine characters, starting at 52, picks a letter
    ''' pair that must follow the dash.
    ''' </summary>
    Public Sub L2018Check()
        On Error Resume Next

        Dim tempstr As String
        Dim errcnt As Integer
        errcnt = 0

        If Len(TextBox1.Text) <> 15 Then errcnt = 1
        Dim val1 As Integer
        If Strings.Right(Strings.Left(TextBox1.Text, 10), 1) = "-" Then
        Else
            errcnt = 1
        End If

        val1 = 52

        Dim i As Integer
        ' The digits 0, 5 and 8 add nothing. The "2018" prefix alone adds 2 + 0 + 1 + 0 = 3, so
        ' val1 reaches 55 before positions 5 to 9 are counted.
        For i = 1 To 9
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "1" Then val1 = val1 + 1
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "2" Then val1 = val1 + 2
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "3" Then val1 = val1 + 5
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "4" Then val1 = val1 + 4
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "6" Then val1 = val1 + 9
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "7" Then val1 = val1 + 2
            If Strings.Right(Strings.Left(TextBox1.Text, i), 1) = "9" Then val1 = val1 + 7
        Next i

        Dim tempstr2 As String
        ' Only the last digit of the sum matters. Str's leading space is not reached because Right
        ' takes a single character.
        If Strings.Right(Str(val1), 1) = "0" Then tempstr2 = "QQ"
        If Strings.Right(Str(val1), 1) = "1" Then tempstr2 = "UU"
        If Strings.Right(Str(val1), 1) = "2" Then tempstr2 = "WW"
        If Strings.Right(Str(val1), 1) = "3" Then tempstr2 = "CC"
        If Strings.Right(Str(val1), 1) = "4" Then tempstr2 = "QQ"
        If Strings.Right(Str(val1), 1) = "5" Then tempstr2 = "XX"
        If Strings.Right(Str(val1), 1) = "6" Then tempstr2 = "WW"
        If Strings.Right(Str(val1), 1) = "7" Then tempstr2 = "CC"
        If Strings.Right(Str(val1), 1) = "8" Then tempstr2 = "XX"
        If Strings.Right(Str(val1), 1) = "9" Then tempstr2 = "ZZ"

        tempstr = tempstr & tempstr2 & "EEE"
        ' Compares the dash and the two letters at positions 10 to 12 with the chosen pair.
        If Strings.Left(Strings.Right(TextBox1.Text, 6), 3) = "-" & tempstr2 Then errcnt = 0
        If Strings.Right(TextBox1.Text, 3) = "EEE" Then
        Else
            errcnt = 1
        End If
        If Strings.Left(TextBox1.Text, 4) = "2018" Then
        Else
            errcnt = 1
        End If

        If errcnt = 0 Then L2018right = 1

    End Sub

    ''' <summary>
    ''' Upper-cases the text in place and restores the caret and selection, because assigning Text
    ''' moves the caret. It then checks four hint cases in a fixed order: a leading "A", the letter
    ''' O, the letter I, and any space. The first case that matches shows its message in Label2 and
    ''' returns. If none match, the label is hidden.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        Dim selstart As Integer
        Dim sellength As Integer
        selstart = TextBox1.SelectionStart
        sellength = TextBox1.SelectionLength
        TextBox1.Text = UCase(TextBox1.Text)
        TextBox1.SelectionStart = selstart
        TextBox1.SelectionLength = sellength

        If Strings.Left(TextBox1.Text, 1) = "A" Then
            If Form2.lang.Text = "1" Then
                Label2.Text = "This code is not valid here."
            Else
                Label2.Text = "Dieser Code gilt hierfür nicht."
            End If
            Label2.Visible = True
            Exit Sub
        Else
            Label2.Visible = False
        End If
        Dim pos As Integer
        pos = 0

        ' The two-character prefix only shifts the positions InStr reports, and only whether pos >
        ' 0 matters. The "--" prefix in the space check contains no space, so it cannot match
        ' itself.
        pos = InStr("  " & TextBox1.Text, "o", CompareMethod.Text)
        If pos > 0 Then
            If Form2.lang.Text = "1" Then
                Label2.Text = "Note: The letter " & Chr(34) & "O" & Chr(34) & " is not part of the unlock code." & vbNewLine & "Use the number zero instead."
            Else
                Label2.Text = "Hinweis: Der Buchstabe " & Chr(34) & "O" & Chr(34) & " ist im Freischaltcode nicht enthalten." & vbNewLine & "Verwenden Sie stattdessen die Zahl Null."
            End If
            Label2.Visible = True
            Exit Sub
        Else
            Label2.Visible = False
        End If

        pos = InStr("  " & TextBox1.Text, "i", CompareMethod.Text)
        If pos > 0 Then
            If Form2.lang.Text = "1" Then
                Label2.Text = "Note: The letter " & Chr(34) & "I" & Chr(34) & " is not part of the unlock code." & vbNewLine & "Use the number one instead."
            Else
                Label2.Text = "Hinweis: Der Buchstabe " & Chr(34) & "I" & Chr(34) & " ist im Freischaltcode nicht enthalten." & vbNewLine & "Verwenden Sie stattdessen die Zahl Eins."
            End If
            Label2.Visible = True
            Exit Sub
        Else
            Label2.Visible = False
        End If

        ' Spaces get only a hint here. Button1_Click itself removes just a single trailing space.
        pos = InStr("--" & TextBox1.Text, " ", CompareMethod.Text)
        If pos > 0 Then
            If Form2.lang.Text = "1" Then
                Label2.Text = "Note: Spaces are not part of the unlock code." & vbNewLine & "Please remove them."
            Else
                Label2.Text = "Hinweis: Leerzeichen sind ist im Freischaltcode nicht enthalten." & vbNewLine & "Bitte entfernen Sie diese."
            End If
            Label2.Visible = True
            Exit Sub
        Else
            Label2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The close is cancelled while Timer1 is still enabled, so Cancel has no effect before the
    ''' prompt appears.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Used as a one-shot timer. Disabling it first also lifts the close block in FormClosing, and
    ''' then the input controls and cursor are restored.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        If Form2.lang.Text = "1" Then
            Label1.Text = "Enter your unlock code:"
        Else
            Label1.Text = "Geben Sie Ihren Freischaltcode ein:"
        End If
        TextBox1.Visible = True
        Button1.Visible = True
        Button2.Visible = True
        Me.Cursor = Cursors.Arrow
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Must run before the form is shown. It resets wrongCnt, hides the input and buttons, and
    ''' starts Timer1, whose first tick reveals them. The English title and Cancel caption are set
    ''' only when the language flag is "1". Otherwise the captions set elsewhere stay.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        If Form2.lang.Text = "1" Then
            Me.Text = "Enter Unlock Code"
            Button2.Text = "Cancel"
            Label1.Text = "The preparation is in progress..."
        Else
            Label1.Text = "Die Vorbereitung läuft..."
        End If

        ' The background color is copied from Form64 only while its isOn flag reads "1".
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If

        TextBox1.Text = ""
        TextBox1.Visible = False
        Label2.Visible = False

        Button1.Visible = False
        Button2.Visible = False

        wrongCnt = 0
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Blocks every close, including the Cancel button, between initForm and the first Timer1 tick.
    ''' </summary>
    Private Sub Form36_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If Timer1.Enabled = True Then
            e.Cancel = True
        End If
    End Sub
End Class
