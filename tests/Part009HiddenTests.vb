' The helper's jobs without a window of their own: EXIF orientation, completion sounds, size report, MD5, verify
' copy and printing (through CUPS where a printer is set up).
Public Class Part009HiddenTests

    ' A 40x20 JPEG whose EXIF orientation (tag 0x0112) is 6.
    Private Const Rotated6 As String = "/9j/4QAiRXhpZgAASUkqAAgAAAABABIBAwABAAAABgAAAAAAAAD/4AAQSkZJRgABAQAAAQABAAD/2wBDAAMCAgICAgMCAgIDAwMDBAYEBAQEBAgGBgUGCQgKCgkICQkKDA8MCgsOCwkJDRENDg8QEBEQCgwSExIQEw8QEBD/2wBDAQMDAwQDBAgEBAgQCwkLEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBAQEBD/wAARCAAUACgDAREAAhEBAxEB/8QAFQABAQAAAAAAAAAAAAAAAAAAAAj/xAAUEAEAAAAAAAAAAAAAAAAAAAAA/8QAFgEBAQEAAAAAAAAAAAAAAAAAAAcJ/8QAFBEBAAAAAAAAAAAAAAAAAAAAAP/aAAwDAQACEQMRAD8AnRDGqYAAAAAAAAAAAAAD/9k="

    ''' <summary>
    ''' The result setting is seeded with 99999 before each run, so each assertion passes only if
    ''' the helper wrote a fresh value. The second run checks that a missing file gets 1 rather than
    ''' leaving the seed in place.
    ''' </summary>
    <Fact>
    Public Sub ChkOrientation_AnswersTheExifTag_AndOneWithoutIt()
        ' The Using block gives Part009Ext ownership of the scratch HOME, the Xvfb display and the
        ' started program. Dispose kills the program and display and removes the scratch, even
        ' when an assertion throws.
        Using x As New Part009Ext()
            Dim jpg As String = Path.Combine(x.S.Home, "r.jpg")
            File.WriteAllBytes(jpg, Convert.FromBase64String(Rotated6))
            x.S.SetSetting("Temporary", "Check_Orientation_of", jpg)
            x.S.SetSetting("Temporary", "Check_Orientation_res", "99999")
            ' RunHidden kills the process and returns False if it has not exited within 5 seconds,
            ' so a hang fails here before the value is read.
            Assert.True(x.RunHidden("/chkorientation", 5000))
            Assert.Equal("6", x.S.GetSetting("Temporary", "Check_Orientation_res"))
            ' A missing file still answers, so the waiting callers go on.
            x.S.SetSetting("Temporary", "Check_Orientation_of", Path.Combine(x.S.Home, "fehlt.jpg"))
            x.S.SetSetting("Temporary", "Check_Orientation_res", "99999")
            Assert.True(x.RunHidden("/chkorientation", 5000))
            Assert.Equal("1", x.S.GetSetting("Temporary", "Check_Orientation_res"))
        End Using
    End Sub

    ''' <summary>
    ''' Nothing about the sound itself is asserted; both switches need only end within RunHidden's
    ''' default 30 seconds.
    ''' </summary>
    <Fact>
    Public Sub MsgeAndMsgf_PlayAndEnd()
        Using x As New Part009Ext()
            Assert.True(x.RunHidden("/msge"))
            Assert.True(x.RunHidden("/msgf"))
        End Using
    End Sub

    <Fact>
    Public Sub SysClean0_ReportsTheTempFilesOlderThanThreeDays()
        Using x As New Part009Ext()
            ' The sizes 1000 and 500 bytes keep the two files apart in the reported sum. Only
            ' alt.tmp is dated back ten days, so the expected Can_Clean is 1000, not 1500.
            File.WriteAllBytes(Path.Combine(x.Temp, "alt.tmp"), New Byte(999) {})
            File.WriteAllBytes(Path.Combine(x.Temp, "neu.tmp"), New Byte(499) {})
            File.SetLastWriteTime(Path.Combine(x.Temp, "alt.tmp"), Now.AddDays(-10))
            Assert.True(x.RunHidden("/sysclean0", 60000))
            Assert.Equal("1000", x.S.GetSetting("Temporary", "Can_Clean"))
            Assert.Equal("1", x.S.GetSetting("Temporary", "Check_Clean"))
        End Using
    End Sub

    <Fact>
    Public Sub Md5_HashOfTheFile_AndNothingForAMissingOne()
        Using x As New Part009Ext()
            Dim f As String = Path.Combine(x.S.Home, "f.txt")
            File.WriteAllText(f, "hallo")
            ' md5_param picks the job. In these tests, 1 hashes md5_file, 2 verifies a list, and 3
            ' and 4 print.
            x.S.SetSetting("Temporary", "md5_param", "1")
            x.S.SetSetting("Temporary", "md5_file", f)
            Assert.True(x.RunHidden("/md5"))
            ' The expected value is upper-case hex of the UTF-8 bytes WriteAllText stored, here
            ' the five bytes of "hallo".
            Assert.Equal("598D4C200461B81522A3328565C25F7C", x.S.GetSetting("Temporary", "md5"))
            ' The helper removes md5_param after the job, so GetSetting gives Nothing for it.
            Assert.Null(x.S.GetSetting("Temporary", "md5_param"))
            ' md5_param has to be set again because the first run removed it.
            x.S.SetSetting("Temporary", "md5_param", "1")
            x.S.SetSetting("Temporary", "md5_file", f & ".fehlt")
            Assert.True(x.RunHidden("/md5"))
            ' A file that cannot be read gives the "00" that Form7 shows as "-".
            Assert.Equal("00", x.S.GetSetting("Temporary", "md5"))
        End Using
    End Sub

    <Fact>
    Public Sub Md5_VerifyCopy_ChecksTheListToItsEndAndRemovesIt()
        Using x As New Part009Ext()
            Dim a As String = Path.Combine(x.S.Home, "a.txt"), b As String = Path.Combine(x.S.Home, "b.txt"), c As String = Path.Combine(x.S.Home, "c.txt")
            File.WriteAllText(a, "eins")
            File.WriteAllText(b, "eins")
            File.WriteAllText(c, "zwei")
            ' The list lies in S.User. The 7 in its file name matches the md5_param2 value set
            ' below.
            Dim list As String = Path.Combine(x.S.User, "~md5_verify_7.tmp")
            File.WriteAllLines(list, {a, b, a, c})
            x.S.SetSetting("Temporary", "md5_param", "2")
            x.S.SetSetting("Temporary", "md5_param2", "7")
            ' This job opens a window and does not end by itself, so it uses Start instead of
            ' RunHidden. The program is left running for Dispose to kill.
            x.Start("/md5")
            Assert.True(x.Shown("^Schlie.*en$"), x.Names())
            ' The list is checked only after the close button shows, so it must already be deleted
            ' by the time that window appears.
            Assert.False(File.Exists(list))
        End Using
    End Sub

    ''' <summary>Completed CUPS jobs, or -1 where no printer system runs.</summary>
    Public Shared Function Jobs() As Integer
        ' If lpstat is not installed, Process.Start throws. The Catch turns that into -1, the same
        ' as a non-zero exit, and callers skip the job check on -1.
        Try
            Using p As Process = Process.Start(New ProcessStartInfo("lpstat", "-W completed -o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim o As String = p.StandardOutput.ReadToEnd()
                ' ReadToEnd comes before WaitForExit so that lpstat is never stuck on a full pipe.
                ' If lpstat is still running after 10 seconds, ExitCode throws and the Catch
                ' answers -1.
                p.WaitForExit(10000)
                If p.ExitCode <> 0 Then Return -1
                ' Each completed job is one line. For example, three lines give 3, and empty
                ' output gives 0.
                Return o.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length
            End Using
        Catch
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' The two "3" cases write a text file and an RTF file into S.User. The "4" case writes a
    ''' picture into HOME and names it in printimg, so its content is empty.
    ''' </summary>
    <Theory>
    <InlineData("3", "~print.txt", "Zeile eins" & vbCrLf & "Zeile zwei")>
    <InlineData("3", "~print.rtf", "{\rtf1\ansi {\b Fett} normal\par Zweite\par}")>
    <InlineData("4", "bild.png", "")>
    Public Sub Md5_Print_SendsAJobAndEnds(param As String, name As String, content As String)
        Using x As New Part009Ext()
            If param = "4" Then
                File.WriteAllBytes(Path.Combine(x.S.Home, name), Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mP8z8DwHwAFBQIAX8jx0gAAAABJRU5ErkJggg=="))
                x.S.SetSetting("Temporary", "printimg", Path.Combine(x.S.Home, name))
            Else
                File.WriteAllText(Path.Combine(x.S.User, name), content)
            End If
            x.S.SetSetting("Temporary", "md5_param", param)
            ' The count is taken before the run. A count of -1 skips the job check, which leaves
            ' only the assertion that the helper ends within 60 seconds.
            Dim before As Integer = Jobs()
            Assert.True(x.RunHidden("/md5", 60000))
            ' Any growth in the completed count passes, so a job from another process could also
            ' satisfy it.
            If before >= 0 Then Assert.True(Scratch.WaitFor(Function() Jobs() > before, 20000), "no print job")
        End Using
    End Sub

End Class
