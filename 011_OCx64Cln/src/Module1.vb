''' <summary>
''' OCx64-x86-Cln.exe, started by the cleanup of OCx64-x86-Ext.exe ("Jetzt bereinigen"). It deletes
''' the files listed in ~cleanup.tmp when ~cleanupc.tmp holds the unlock line written at most 180
''' seconds ago, then removes both lists; the caller waits for ~cleanup.tmp to go.
''' </summary>
Module Module1

    Sub Main()
        On Error Resume Next

        Dim ALLUSERPROFILE = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
        Dim freigabe() As String = IO.File.ReadAllLines(ALLUSERPROFILE & "~cleanupc.tmp")
        Dim jetzt = Fix((Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds)

        If freigabe(0) = "UNLOCK_CLN" And jetzt - CLng(freigabe(1)) <= 180 Then
            For Each datei As String In IO.File.ReadAllLines(ALLUSERPROFILE & "~cleanup.tmp")
                IO.File.SetAttributes(datei, IO.FileAttributes.Normal)
                IO.File.Delete(datei)
            Next
        End If

        IO.File.Delete(ALLUSERPROFILE & "~cleanupc.tmp")
        IO.File.Delete(ALLUSERPROFILE & "~cleanup.tmp")
    End Sub

End Module
