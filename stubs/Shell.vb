' Stand-in for the Visual Basic runtime's Shell under Mono: Windows paths ("\" and any case of the
' file name) are turned into the program file that exists here, then Interaction.Shell starts it;
' a batch file goes to the command interpreter, cmd.exe.
Module ShellStandIn

    Public Function Shell(ByVal PathName As String, Optional ByVal Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional ByVal Wait As Boolean = False, Optional ByVal Timeout As Integer = -1) As Integer
        Dim prog As String = PathName
        Dim rest As String = ""
        If PathName.StartsWith("""") AndAlso PathName.IndexOf("""", 1) > 0 Then
            prog = PathName.Substring(1, PathName.IndexOf("""", 1) - 1)
            rest = PathName.Substring(PathName.IndexOf("""", 1) + 1)
        Else
            Dim i As Integer = PathName.IndexOf(" ")
            Do While i > 0 AndAlso FindProgram(PathName.Substring(0, i)) = ""
                i = PathName.IndexOf(" ", i + 1)
            Loop
            If i < 0 AndAlso FindProgram(PathName) = "" Then i = PathName.IndexOf(" ")
            If i > 0 Then
                prog = PathName.Substring(0, i)
                rest = PathName.Substring(i)
            End If
        End If
        Dim found As String = FindProgram(prog)
        If found = "" Then found = prog.Replace("\", "/")
        ' As on Windows, a batch file runs through the command interpreter.
        If found.ToLower().EndsWith(".bat") Or found.ToLower().EndsWith(".cmd") Then Return Interaction.Shell("cmd.exe /c """ & found & """" & rest, Style, Wait, Timeout)
        Return Interaction.Shell("""" & found & """" & rest, Style, Wait, Timeout)
    End Function

    Private Function FindProgram(ByVal prog As String) As String
        Dim p As String = prog.Replace("\", "/")
        If IO.File.Exists(p) Then Return p
        Dim dir As String = IO.Path.GetDirectoryName(p)
        If dir = "" OrElse Not IO.Directory.Exists(dir) Then Return ""
        For Each f As String In IO.Directory.GetFiles(dir)
            If String.Equals(IO.Path.GetFileName(f), IO.Path.GetFileName(p), StringComparison.OrdinalIgnoreCase) Then Return f
        Next
        Return ""
    End Function

End Module
