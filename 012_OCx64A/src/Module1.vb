''' <summary>
''' OCx64-x86-A.exe, the administrator helper of OCx64-x86.exe ("Als Administrator ausführen", and
''' labelling drive C: when the label needs more rights). It carries out the request in
''' ~exec_as_admin.tmp written at most 60 seconds ago: line 1 "#LabelDrvEN:"/"#LabelDrvDE:" and a
''' label for C:, or a file to run; line 2 the time. Elevation is Windows' own: here the label goes
''' to the Windows "label" command and the file is started as it is.
''' </summary>
Module Module1

    Sub Main()
        On Error Resume Next

        Dim tmp As String = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
        Dim auftrag() As String = IO.File.ReadAllLines(tmp & "~exec_as_admin.tmp")
        IO.File.Delete(tmp & "~exec_as_admin.tmp")
        Dim jetzt = Fix((Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds)
        If jetzt - CLng(auftrag(1)) > 60 Then End

        If auftrag(0).StartsWith("#LabelDrvEN:") Or auftrag(0).StartsWith("#LabelDrvDE:") Then
            Shell("label C: " & auftrag(0).Substring(12), AppWinStyle.Hide)
        ElseIf LCase(IO.Path.GetExtension(auftrag(0))) = ".exe" Then
            Shell("""" & auftrag(0) & """", AppWinStyle.NormalFocus)
        Else
            Shell("explorer.exe """ & auftrag(0) & """", AppWinStyle.NormalFocus)
        End If
    End Sub

End Module
