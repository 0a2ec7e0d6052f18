' Verifies copied files by comparing MD5 hashes of each source and destination pair and shows the
' results in a text box in English or German. The pairs come from a temporary list file named with
' a number stored in the registry. A timer starts one pass over that list; each path goes through
' the shared MD5_Path and MD5_Return fields into Calculate_MD5. When the form closes, the list
' file and its registry value are removed and the application ends.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class Form7
    ''' <summary>
    ''' Input path for Calculate_MD5, and the current line read from the list file.
    ''' </summary>
    Dim MD5_Path As String
    ''' <summary>
    ''' Output of Calculate_MD5: 32 uppercase hex characters, two per byte of the 16-byte digest.
    ''' </summary>
    Dim MD5_Return As String

    ''' <summary>
    ''' Folder holding the "~md5_verify_&lt;number&gt;.tmp" list file that Timer1_Tick and
    ''' Form7_FormClosing both open and delete.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' F1 opens the help program with topic argument 23, located under the install folder read from
    ''' the registry.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F1 Then
            Dim SysPath As String = GetSetting("Operation Center x64 Platform", "boot", "Dir")
            ' Adds a trailing backslash only when it is missing, so the appended "Platform\App"
            ' path stays valid.
            If Microsoft.VisualBasic.Right(SysPath, 1) = "\" Then
            Else
                SysPath = SysPath & "\"
            End If
            Shell("""" & SysPath & "Platform\App\ochelp.exe""" & " " & "23", AppWinStyle.NormalFocus)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Cleanup runs here too, so closing mid-check still releases file number 1 and deletes the
    ''' list; End then stops the whole application, not just this form.
    ''' </summary>
    Private Sub Form7_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Dim ParamNumber As String = GetSetting("Operation Center x64 Platform", "Temporary", "md5_param2")
        FileClose(1)
        File.SetAttributes(WorkDir & "~md5_verify_" & ParamNumber & ".tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~md5_verify_" & ParamNumber & ".tmp")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "md5_param2")
        End
    End Sub

    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' The font-size setting defaults to 8; any stored value of 9 or more is capped at 9.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 Then
            TextBox1.Font = New Font(TextBox1.Font.Name, 9)
        Else
            TextBox1.Font = New Font(TextBox1.Font.Name, 8)
        End If
        If Form1.lang.Text = "1" Then
            Me.Text = "Verify Copied Files"
            Button1.Text = "Cancel"
        End If

        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            TextBox1.BackColor = Form60.BackColor
        End If

        ' Called directly so the button is placed before the first user resize.
        Form7_Resize(Me, e)
    End Sub

    Private Sub Form7_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        ' Right-aligns the button with a right margin equal to its top offset. For example, panel
        ' width 400, button width 75 and top 8 give Left 317.
        Button1.Left = Panel1.Width - Button1.Width - Button1.Top
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabled first so the verification runs only once per tick chain.
        Timer1.Enabled = False
        Me.TopMost = False
        Dim ParamNumber As String = GetSetting("Operation Center x64 Platform", "Temporary", "md5_param2")
        Dim has_error As Integer = 0
        FileOpen(1, WorkDir & "~md5_verify_" & ParamNumber & ".tmp", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Dim RuntimeMD5Path As String
        Dim RuntimeMD5 As String
        Dim RuntimeMD5Dest As String
        ' The list alternates lines: source path, then destination path. Each pair yields one
        ' result entry.
        Do While Not EOF(1)
            MD5_Path = LineInput(1)
            MD5_Return = ""
            Calculate_MD5()
            Select Case MD5_Path
                ' A blank source line equals Nothing in VB string comparison, so it ends the loop.
                Case Is = Nothing
                    Exit Do
            End Select
            RuntimeMD5 = MD5_Return
            MD5_Path = LineInput(1)
            Calculate_MD5()
            RuntimeMD5Path = MD5_Path
            RuntimeMD5Dest = MD5_Return
            ' Equal but very short hashes mean neither file produced a 32-character digest, so the
            ' pair is reported as inaccessible rather than OK.
            If RuntimeMD5 = RuntimeMD5Dest Then
                If Len(RuntimeMD5Dest) < 5 Then
                    has_error = 1
                    If Form1.lang.Text = "1" Then
                        TextBox1.Text = TextBox1.Text & RuntimeMD5Path & " [ERROR]" & vbCrLf & "    The file could not be accessed" & vbCrLf
                    Else
                        TextBox1.Text = TextBox1.Text & RuntimeMD5Path & " [FEHLER]" & vbCrLf & "    Auf die Datei konnte nicht zugegriffen werden" & vbCrLf
                    End If
                Else
                    If RuntimeMD5Dest = "00" Then RuntimeMD5Dest = "–"
                    TextBox1.Text = TextBox1.Text & RuntimeMD5Path & " [OK], MD5: " & RuntimeMD5Dest & vbCrLf
                End If
            Else
                has_error = 1
                If RuntimeMD5 = "00" Then RuntimeMD5 = "–"
                If RuntimeMD5Dest = "00" Then RuntimeMD5Dest = "–"
                If Form1.lang.Text = "1" Then
                    TextBox1.Text = TextBox1.Text & RuntimeMD5Path & " [ERROR]" & vbCrLf & "    MD5 (source): " & RuntimeMD5 & ", MD5 (destination): " & RuntimeMD5Dest & vbCrLf
                Else
                    TextBox1.Text = TextBox1.Text & RuntimeMD5Path & " [FEHLER]" & vbCrLf & "    MD5 (Quelle): " & RuntimeMD5 & ", MD5 (Ziel): " & RuntimeMD5Dest & vbCrLf
                End If
            End If
            ' Keeps the newest entry visible. DoEvents lets the text box repaint between
            ' potentially slow hashes.
            TextBox1.SelectionStart = Len(TextBox1.Text)
            TextBox1.ScrollToCaret()
            Application.DoEvents()
        Loop
        FileClose(1)
        ' Resets the attributes to normal so a read-only or hidden attribute does not block the
        ' deletion.
        File.SetAttributes(WorkDir & "~md5_verify_" & ParamNumber & ".tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~md5_verify_" & ParamNumber & ".tmp")
        TextBox1.Text = TextBox1.Text & vbCrLf
        If Form1.lang.Text = "1" Then
            If has_error = 1 Then
                TextBox1.Text = TextBox1.Text & "WARNING: Possible differences were found. Please check the list!"
            Else
                TextBox1.Text = TextBox1.Text & "No differences were found."
            End If
        Else
            If has_error = 1 Then
                TextBox1.Text = TextBox1.Text & "ACHTUNG: Es wurden mögliche Unterschiede festgestellt. Bitte überprüfen Sie die Liste!"
            Else
                TextBox1.Text = TextBox1.Text & "Es wurden keine Unterschiede festgestellt."
            End If
        End If
        TextBox1.SelectionStart = Len(TextBox1.Text)
        TextBox1.ScrollToCaret()
        If Form1.lang.Text = "1" Then
            Button1.Text = "Close"
        Else
            Button1.Text = "Schließen"
        End If
    End Sub

    ''' <summary>
    ''' Streams the file at MD5_Path through MD5 with read sharing, so files already open elsewhere
    ''' for reading can still be hashed. The hex result is written to MD5_Return.
    ''' </summary>
    Sub Calculate_MD5()
        On Error Resume Next
        Dim MyMD5 As New MD5CryptoServiceProvider()
        Dim MyFileStream As New FileStream(MD5_Path, FileMode.Open, FileAccess.Read, FileShare.Read)
        MyMD5.ComputeHash(MyFileStream)
        MyFileStream.Close()
        Dim MD5_Hash As Byte() = MyMD5.Hash
        Dim MD5_StringBuilder As New StringBuilder()
        For Each bByte As Byte In MD5_Hash
            MD5_StringBuilder.Append(String.Format("{0:X2}", bByte))
        Next
        MD5_Return = MD5_StringBuilder.ToString()
    End Sub

    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F1 Then
            Dim SysPath As String = GetSetting("Operation Center x64 Platform", "boot", "Dir")
            If Microsoft.VisualBasic.Right(SysPath, 1) = "\" Then
            Else
                SysPath = SysPath & "\"
            End If
            Shell("""" & SysPath & "Platform\App\ochelp.exe""" & " " & "23", AppWinStyle.NormalFocus)
        End If
    End Sub

End Class
