' Runs a timed self-diagnosis of the program's installed files, then removes undersized data files
' from the user's Documents folder. initForm resets the cancel flag and starts Timer1, whose
' single tick does all the work. Pauses use Timer2 as a one-shot delay, spinning
' Application.DoEvents until its tick disables it, so the window stays responsive. Cancel and
' Escape set abbruch, which only the pauses before and during the file checks look at. The result
' is shown in English when Form2.lang holds "1", otherwise in German, and the form then closes
' itself.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Public Class Form46
    ''' <summary>
    ''' Timer1 is switched off first so the diagnosis runs exactly once per initForm call.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False

        ' Two back-to-back Timer2 pulses give an initial delay, and a Cancel click during it jumps
        ' straight to the cancel message at w70.
        For radi = 1 To 2
            Timer2.Enabled = False
            Timer2.Enabled = True
w4:
            Application.DoEvents()
            If abbruch = 1 Then GoTo w70
            If Timer2.Enabled = True Then GoTo w4
        Next

        ' Mark goes to 1 as soon as any listed file fails its check, and stays there for the rest
        ' of the loop.
        Dim SFID(25) As String, Mark, OS As Integer, teile(25) As Object, SFVal As String
        Mark = 0

        SFID(0) = "OCx64-x86.exe"
        SFID(1) = "OCx64-x86.exe.manifest"
        SFID(2) = "OCx64-x86-A.exe"
        SFID(3) = "OCx64-x86-A.exe.manifest"
        SFID(4) = "OCx64-x86-Ext.exe"
        SFID(5) = "OCx64-x86-Ext.exe.manifest"
        SFID(6) = "OCx64-x86-Cln.exe"
        SFID(7) = "OCx64-x86-Cln.exe.manifest"

        SFID(8) = "OCCmpr.exe"
        SFID(9) = "OCCmpr.exe.manifest"
        SFID(10) = "OCEdit.exe"
        SFID(11) = "OCEdit.exe.manifest"
        SFID(12) = "OCFix.exe"
        SFID(13) = "OCFix.exe.manifest"
        SFID(14) = "JALMETEC.exe"
        SFID(15) = "JALMETEC.exe.manifest"
        SFID(16) = "OCHelp.exe"
        SFID(17) = "OCHelp.exe.manifest"
        SFID(18) = "OCPhoto.exe"
        SFID(19) = "OCPhoto.exe.manifest"
        SFID(20) = "OCPreviewExt.exe"
        SFID(21) = "OCSZ.exe"
        SFID(22) = "OCSZ.exe.manifest"
        SFID(23) = "Maintenance.exe"
        SFID(24) = "zip"
        SFID(25) = "OCx64-x86.och"
        For i = 0 To 25

            If Form2.lang.Text = "1" Then
                Label1.Text = "Checking " & SFID(i) & "..."
            Else
                Label1.Text = "Prüfe " & SFID(i) & "..."
            End If

            Timer2.Enabled = False
            Timer2.Enabled = True
w9:
            Application.DoEvents()
            If abbruch = 1 Then GoTo w70
            If Timer2.Enabled = True Then GoTo w9
            Form2.CalculateMD5(My.Application.Info.DirectoryPath & "\" & SFID(i))

            ' OS is the file index times 3 plus the character codes of every character of the MD5
            ' text, taken one at a time. For index 2 and hash characters whose codes sum to 100,
            ' OS = 106, so a 500-byte file must have the stored value 500 + 106 * 7 = 1242.
            OS = i * 3
            For ft = 1 To Len(Form2.MD5.Text)
                OS = OS + Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.MD5.Text, ft), 1))
            Next
            ' A missing setting comes back as "0", which does not match the expected value of any
            ' file with content, so that file is marked.
            SFVal = GetSetting("Operation Center x64 Platform", "Selfdiag", "Val_" & i.ToString(), 0)
            If SFVal.ToString = (FileLen(My.Application.Info.DirectoryPath & "\" & SFID(i)) + OS * 7).ToString Then
            Else
                Mark = 1
            End If
            ' A missing file sets Mark whatever the comparison above gave.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & SFID(i)) Then
            Else
                Mark = 1
            End If
        Next


        If Form2.lang.Text = "1" Then
            Label1.Text = "Finishing the self diagnosis..."
        Else
            Label1.Text = "Die Selbstdiagnose wird abgeschlossen..."
        End If

        ' These pauses and those below do not check abbruch, so Cancel has no effect once the file
        ' loop has finished.
        For radi = 1 To 2
            Timer2.Enabled = False
            Timer2.Enabled = True
w58:
            Application.DoEvents()
            If Timer2.Enabled = True Then GoTo w58
        Next

        Dim repair As Integer
        repair = 0

        ' Each user data file that exists but is smaller than its size threshold is deleted and
        ' counts as a repair. The Boxshot image was already read from the package file in
        ' Form46_Load, before this point.
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\OC2024-x64-x86-Package") Then
            If FileLen(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\OC2024-x64-x86-Package") < 24000 Then
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\OC2024-x64-x86-Package")
                repair = 1
            End If
        End If
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\OCSZ.data") Then
            If FileLen(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\OCSZ.data") < 280000 Then
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\OCSZ.data")
                repair = 1
            End If
        End If
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\Worldmap") Then
            If FileLen(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\Worldmap") < 42000 Then
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\Worldmap")
                repair = 1
            End If
        End If

        ' A changed file takes precedence over a repair in both the message shown and the error
        ' flag passed to Form1.
        If Mark = 1 Then
            Form1.setSelfDiagError()
            If Form2.lang.Text = "1" Then
                Label1.Text = "At least one corrupted or changed file was found."
            Else
                Label1.Text = "Es wurde mindestens eine beschädigte oder veränderte Datei gefunden."
            End If
        ElseIf repair = 1 Then
            If Form2.lang.Text = "1" Then
                Label1.Text = "A repair was made."
            Else
                Label1.Text = "Es wurde eine Reparatur vorgenommen."
            End If
        Else
            If Form2.lang.Text = "1" Then
                Label1.Text = "No problems were found."
            Else
                Label1.Text = "Es wurden keine Probleme festgestellt."
            End If
        End If

        For radi = 1 To 2
            Timer2.Enabled = False
            Timer2.Enabled = True
w71:
            Application.DoEvents()
            If Timer2.Enabled = True Then GoTo w71
        Next

        Me.Close()

        Exit Sub
' Cancel path: shows the message for five Timer2 intervals, then closes without reporting any
' result.
w70:
        If Form2.lang.Text = "1" Then
            Label1.Text = "Cancelled by user."
        Else
            Label1.Text = "Abbruch durch Nutzer."
        End If

        For radi = 1 To 5
            Timer2.Enabled = False
            Timer2.Enabled = True
w72:
            Application.DoEvents()
            If Timer2.Enabled = True Then GoTo w72
        Next
        Me.Close()

    End Sub

    ''' <summary>
    ''' Must be called to start the diagnosis, since it is the only place Timer1 is enabled and
    ''' abbruch is cleared.
    ''' </summary>
    Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Label1.Text = "Initialising the self diagnosis..."
        Else
            Label1.Text = "Die Selbstdiagnose wird vorbereitet..."
        End If
        Label2.Text = ""
        Timer1.Enabled = True
        abbruch = 0
    End Sub

    Private Sub Form46_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Escape does the same thing as clicking Cancel.
        If e.KeyCode = Keys.Escape Then Button1_Click(Me, e)
    End Sub

    Private Sub Form46_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' If the package file is missing or unreadable, On Error Resume Next leaves Boxshot
        ' unchanged.
        Boxshot.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform\User\OC2024-x64-x86-Package")))
        If Form2.lang.Text = "1" Then
            Me.Text = "Self-Diagnosis"
            Button1.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Turning itself off ends the current wait loop in Timer1_Tick.
        Timer2.Enabled = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
    End Sub

    ''' <summary>
    ''' Holds 0 after initForm and 1 after Cancel.
    ''' </summary>
    Dim abbruch
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then Button1_Click(Me, e)
    End Sub
End Class
