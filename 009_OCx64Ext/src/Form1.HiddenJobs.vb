Partial Class Form1

    ''' <summary>
    ''' The hidden jobs of /restart, /power, /wallpaper and /checkdrive&lt;letter&gt;; the program
    ''' ends after each.
    ''' </summary>
    Sub zusatzJob(Parameter As String)
        On Error Resume Next
        Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        If Parameter = "/restart" Then
            ' The main program is single-instance: it is started again only once the ending one,
            ' whose process id it hands over in OCx64_PID, is gone (at most 30 seconds).
            Dim alt As Process = Process.GetProcessById(Environ("OCx64_PID"))
            Dim warten As Integer = 0
            Do While warten < 300 AndAlso alt IsNot Nothing AndAlso Not alt.HasExited
                Threading.Thread.Sleep(100)
                warten += 1
            Loop
            Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86.exe""", AppWinStyle.NormalFocus)
        End If

        If Parameter = "/power" Then
            ' SC_MONITORPOWER (0xF170) with 1 = low power, broadcast to all windows.
            Shell("powershell.exe -WindowStyle Hidden -Command ""(Add-Type '[DllImport(\""user32.dll\"")] public static extern int SendMessage(int h, int m, int w, int l);' -Name Monitor -PassThru)::SendMessage(0xFFFF, 0x0112, 0xF170, 1)""", AppWinStyle.Hide)
        End If

        If Parameter = "/wallpaper" Then
            ' The main program has just written one of the two files.
            Dim bild As String = WorkDir & "Operation Center Wallpaper.png"
            If My.Computer.FileSystem.FileExists(bild) = False Then bild = WorkDir & "Operation Center Wallpaper.jpg"
            Shell("reg.exe add ""HKCU\Control Panel\Desktop"" /v Wallpaper /t REG_SZ /d """ & bild & """ /f", AppWinStyle.Hide, True)
            Shell("RUNDLL32.EXE user32.dll,UpdatePerUserSystemParameters", AppWinStyle.Hide, True)
        End If

        If Strings.Left(Parameter, 11) = "/checkdrive" Then
            ' The console stays open, so the result of the check can be read.
            Shell("cmd.exe /k chkdsk " & UCase(Strings.Mid(Parameter, 12, 1)) & ":", AppWinStyle.NormalFocus)
        End If
    End Sub
End Class
