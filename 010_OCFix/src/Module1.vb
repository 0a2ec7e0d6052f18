''' <summary>
''' OCFix.exe, started by the options dialog of OCx64-x86.exe ("Grundeinstellungen wiederherstellen").
''' /reset returns the settings to their defaults; descriptions, bookmarks, FTP logins, text modules,
''' notes and to-dos are files under User\ and stay. /resetall also returns the licence to unlicensed.
''' The trial and licence values are never reset by /reset, so a reset passes no check.
''' </summary>
Module Module1

    Sub Main()
        On Error Resume Next

        Dim aufruf As String = LCase(Command())
        If aufruf <> "/reset" And aufruf <> "/resetall" Then End

        ' Every running part of the suite polls Quit_all and ends; they poll every five seconds.
        SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
        Threading.Thread.Sleep(6000)

        Dim bleiben() As String = {"Day", "Last_Use", "Last_Free_Notice", "No_Buy_Window_Today", "Performance_Index", "Activation_Window"}
        Dim werte(,) As String = GetAllSettings("Operation Center x64 Platform", "Settings")
        For i As Integer = 0 To UBound(werte, 1)
            Dim name As String = werte(i, 0)
            If Array.IndexOf(bleiben, name) < 0 And Not name.StartsWith("Block_v") And Not name.StartsWith("Urgent_v") Then
                DeleteSetting("Operation Center x64 Platform", "Settings", name)
            End If
        Next
        DeleteSetting("Operation Center x64 Platform", "Temporary")

        If aufruf = "/resetall" Then
            DeleteSetting("Operation Center x64 Platform", "Boot", "$$$")
            DeleteSetting("Operation Center x64 Platform", "Boot", "fingerprint")
        End If

        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86.exe""", AppWinStyle.NormalFocus)
    End Sub

End Module
