' The three programs that the suite starts and that no other part holds: OCFix.exe, OCx64-x86-Cln.exe, OCx64-x86-A.exe.
' Their hand-over files lie in the one AllUsersApplicationData folder of the suite, so these tests do not run side by side.
<Collection("AllUsersApplicationData")>
Public Class Part010To012Tests

    ''' <summary>
    ''' The hand-over folder shared by these tests; the trailing "/" lets file names be appended by
    ''' concatenation.
    ''' </summary>
    Private Shared ReadOnly AllUsers As String = "/usr/share/Operation Center x64 Platform/Operation Center x64 Platform/1.0.0/"

    Private Shared Function Seconds(Optional ago As Integer = 0) As String
        ' Whole seconds since the code's fixed start in UTC, minus ago, as text; ago = 600 yields
        ' a stamp ten minutes old.
        Return CStr(Fix((Date.UtcNow - New DateTime(2016, 1, 1)).TotalSeconds) - ago)
    End Function

    <Fact>
    Public Sub OCFix_ResetKeepsTrialAndLicence_ResetAllReturnsTheLicence()
        Using s As New Scratch()
            s.SetSetting("Settings", "Design", "Schwarz")
            s.SetSetting("Settings", "Day", "5")
            s.SetSetting("Boot", "$$$", "paid")
            s.SetSetting("Boot", "Version", "17.5")
            s.SetSetting("Temporary", "ZIP_Preview", "x")
            ' /reset must drop Design and Temporary values but keep Day and the Boot value, and
            ' start the main program.
            s.Run("OCFix.exe", "/reset")
            Assert.Null(s.GetSetting("Settings", "Design"))
            Assert.Equal("5", s.GetSetting("Settings", "Day"))
            Assert.Equal("paid", s.GetSetting("Boot", "$$$"))
            Assert.Null(s.GetSetting("Temporary", "ZIP_Preview"))
            Assert.True(s.Shown("OCx64-x86.exe"))

            ' /resetall then removes the Boot value $$$ while Version stays.
            s.Run("OCFix.exe", "/resetall")
            Assert.Null(s.GetSetting("Boot", "$$$"))
            Assert.Equal("17.5", s.GetSetting("Boot", "Version"))
        End Using
    End Sub

    <Fact>
    Public Sub Cleaner_DeletesTheListedFilesOnlyWithAFreshUnlockLine()
        Using s As New Scratch()
            Dim a As String = Path.Combine(s.Home, "a.tmp"), b As String = Path.Combine(s.Home, "b.tmp")
            File.WriteAllText(a, "a")
            File.WriteAllText(b, "b")
            Directory.CreateDirectory(AllUsers)
            File.WriteAllLines(AllUsers & "~cleanup.tmp", {a})
            ' The unlock word with a current stamp lets the cleaner delete the listed file.
            File.WriteAllLines(AllUsers & "~cleanupc.tmp", {"UNLOCK_CLN", Seconds()})
            s.Run("OCx64-x86-Cln.exe")
            Assert.False(File.Exists(a))
            Assert.False(File.Exists(AllUsers & "~cleanup.tmp"))

            File.WriteAllLines(AllUsers & "~cleanup.tmp", {b})
            ' With a stamp 600 s old the listed file must stay, though the list file is still
            ' removed.
            File.WriteAllLines(AllUsers & "~cleanupc.tmp", {"UNLOCK_CLN", Seconds(600)})
            s.Run("OCx64-x86-Cln.exe")
            Assert.True(File.Exists(b))
            Assert.False(File.Exists(AllUsers & "~cleanup.tmp"))
        End Using
    End Sub

    <Fact>
    Public Sub AdminHelper_LabelsDriveCOrOpensTheFile_AndIgnoresAStaleRequest()
        Using s As New Scratch()
            Directory.CreateDirectory(AllUsers)
            ' A request line and a current stamp; the helper must log the label command for C:.
            File.WriteAllLines(AllUsers & "~exec_as_admin.tmp", {"#LabelDrvDE:System", Seconds()})
            s.Run("OCx64-x86-A.exe")
            Assert.True(WaitForLog(s, "label C: System"))
            File.WriteAllLines(AllUsers & "~exec_as_admin.tmp", {"C:\Users\x\Brief.txt", Seconds()})
            s.Run("OCx64-x86-A.exe")
            Assert.True(WaitForLog(s, "explorer.exe C:\Users\x\Brief.txt"))
            ' A request 600 s old must not be carried out, yet the request file is removed.
            File.WriteAllLines(AllUsers & "~exec_as_admin.tmp", {"#LabelDrvEN:Old", Seconds(600)})
            s.Run("OCx64-x86-A.exe")
            Threading.Thread.Sleep(1000)
            Assert.DoesNotContain("Old", s.WindowsPrograms())
            Assert.False(File.Exists(AllUsers & "~exec_as_admin.tmp"))
        End Using
    End Sub

    Private Shared Function WaitForLog(s As Scratch, line As String) As Boolean
        Return Scratch.WaitFor(Function() s.WindowsPrograms().Contains(line), 10000)
    End Function

End Class
