Public Class Form6
    Dim dirCnt As Integer
    Dim filesizeInsg As Long

    ''' <summary>
    ''' Deletes every entry of Form2.DateiOps for good (not into the Recycle Bin), with progress.
    ''' Started by Form7 after its confirmation.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        dirCnt = 0
        filesizeInsg = 0
        ProgressBar1.Value = 0
        If Form2.lang.Text = "1" Then
            Me.Text = "Delete"
            Label1.Text = "Deleting is being prepared..."
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        Timer1.Enabled = True
    End Sub

    ''' <summary>Called by Form3 for every folder it counts (addFilesizes "2").</summary>
    Public Sub incrDirCnt()
        dirCnt = dirCnt + 1
    End Sub

    ''' <summary>Called by Form3 with the length of every file it counts (addFilesizes "2").</summary>
    Public Sub addToFilesizeInsg(ByVal b)
        filesizeInsg = filesizeInsg + b
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Dim fehler As Integer = 0

        ' Folders are counted through Form3 (Action "1": channel 9 files, 10 folders).
        Form3.addFilesizes.Text = "2"
        Form3.Action.Text = "1"
        Form3.txtSearchSpec.Text = "*"
        FileOpen(9, Form2.WorkDir.Text & "~dateiops0.tmp", OpenMode.Output)
        FileOpen(10, Form2.WorkDir.Text & "~dateiops1.tmp", OpenMode.Output)
        For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
            If My.Computer.FileSystem.DirectoryExists(Form2.DateiOps.Items(i).ToString) Then
                Form3.dirPath.Text = Form2.DateiOps.Items(i).ToString
                Form3.cmdSearch0()
            End If
        Next
        FileClose(9)
        FileClose(10)
        Form3.addFilesizes.Text = ""
        Kill(Form2.WorkDir.Text & "~dateiops0.tmp")
        Kill(Form2.WorkDir.Text & "~dateiops1.tmp")
        If Form2.lang.Text = "1" Then Label2.Text = dirCnt & " folders, " & filesizeInsg.ToString("n0") & " bytes in folders" Else Label2.Text = dirCnt & " Ordner, " & filesizeInsg.ToString("n0") & " Bytes in Ordnern"

        ProgressBar1.Maximum = Form2.DateiOps.Items.Count
        For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
            Dim q As String = Form2.DateiOps.Items(i).ToString
            Label1.Text = q
            Application.DoEvents()
            Err.Clear()
            If My.Computer.FileSystem.DirectoryExists(q) Then
                My.Computer.FileSystem.DeleteDirectory(q, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Else
                ' A read-only file is made normal first, so it can be deleted.
                SetAttr(q, vbNormal)
                My.Computer.FileSystem.DeleteFile(q)
            End If
            If Err.Number > 0 Then fehler = 1
            ProgressBar1.Value = i + 1
        Next

        If fehler = 1 Then
            If Form2.lang.Text = "1" Then MsgBox("At least one object could not be deleted.", vbCritical, "Delete") Else MsgBox("Mindestens ein Objekt konnte nicht gelöscht werden.", vbCritical, "Löschen")
        End If
        Me.Close()
    End Sub

End Class
