' Dispatches on the md5_param value in the app's stored settings, then either ends the process or
' hands control to another form. Value 1 computes an MD5 digest of the file named by md5_file and
' stores it as md5. Value 2 checks a copy-verification file chosen by md5_param2. Values 3 to 5
' call Form8.Drucken or Form8.DruckenImg, and any other value ends the process.
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

Public Class Form6

    Public Sub MD5SubArea()
        On Error Resume Next
        Me.Hide()
        ' Val of a missing or non-numeric setting is 0, which reaches End.
        If Val(GetSetting("Operation Center x64 Platform", "Temporary", "md5_param", "")) = 1 Then
            GoTo 20
        ElseIf Val(GetSetting("Operation Center x64 Platform", "Temporary", "md5_param", "")) = 2 Then
            GoTo 10
        ElseIf Val(GetSetting("Operation Center x64 Platform", "Temporary", "md5_param", "")) = 3 Then
            Form8.Drucken()
            Exit Sub
        ElseIf Val(GetSetting("Operation Center x64 Platform", "Temporary", "md5_param", "")) = 4 Then
            Form8.DruckenImg()
            Exit Sub
        ElseIf Val(GetSetting("Operation Center x64 Platform", "Temporary", "md5_param", "")) = 5 Then
            Form8.DruckenImg()
            Exit Sub
        Else
            End
        End If
10:     Dim ParamFile As String = GetSetting("Operation Center x64 Platform", "Temporary", "md5_param2", "")
        ' md5_param is deleted so a later launch does not repeat this check.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "md5_param")
        Dim path01 As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        ' An empty verification file is reported as a failure and ends the process; otherwise
        ' Form7 is shown with its timer running.
        If FileLen(path01 & "~md5_verify_" & ParamFile & ".tmp") = 0 Then
            DeleteSetting("Operation Center x64 Platform", "Temporary", "md5_param2")
            Me.Hide()
            If Form1.lang.Text = "1" Then
                MsgBox("An error occurred while verifying the copied files.", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, "Copy")
            Else
                MsgBox("Fehler bei der Verifikation der kopierten Dateien.", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, "Kopieren")
            End If
            End
            Exit Sub
        Else
            Form7.Timer1.Enabled = True
            Form7.Show()
            Exit Sub
        End If
20:     DeleteSetting("Operation Center x64 Platform", "Temporary", "md5_param")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "md5_param2")
        ' md5 is cleared before hashing, so it holds a new digest only if the hash completes.
        SaveSetting("Operation Center x64 Platform", "Temporary", "md5", "")
        Dim inputfile As String
        inputfile = GetSetting("Operation Center x64 Platform", "Temporary", "md5_file", "")
        Dim md84 As New Security.Cryptography.MD5CryptoServiceProvider
        Dim infile4 As New System.IO.FileStream(inputfile, System.IO.FileMode.Open, System.IO.FileAccess.Read, IO.FileShare.Read)
        md84.ComputeHash(infile4)
        infile4.Close()
        Dim hash01() As Byte
        hash01 = md84.Hash
        Dim buff As System.Text.StringBuilder = New System.Text.StringBuilder()
        Dim hashbyte2 As Byte
30:     For Each hashbyte2 In hash01
            buff.Append(String.Format("{0:X2}", hashbyte2))
        Next
        SaveSetting("Operation Center x64 Platform", "Temporary", "md5", buff.ToString)
        End

    End Sub
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
