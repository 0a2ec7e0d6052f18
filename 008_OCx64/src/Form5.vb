Public Class Form5
    Dim abbruch, dirCnt As Integer
    Dim filesizeInsg As Long

    ''' <summary>
    ''' The mode is the window title set by the caller: Kopieren/Copy, Verschieben/Move,
    ''' Duplizieren/Duplicate or "In ZIP-Archiv packen"/"Pack in ZIP Archive". The entries of
    ''' Form2.DateiOps (full paths, folders end in "\") go into Form2.DateiOpsZielpfad.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        abbruch = 0
        dirCnt = 0
        filesizeInsg = 0
        ProgressBar1.Value = 0
        If Form2.lang.Text = "1" Then
            Button2.Text = "Cancel"
            CheckBox1.Text = "Replace existing files"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        Timer1.Enabled = True
    End Sub

    ''' <summary>Called by Form3 for every folder it counts (addFilesizes "1").</summary>
    Public Sub incrDirCnt()
        dirCnt = dirCnt + 1
    End Sub

    ''' <summary>Called by Form3 with the length of every file it counts (addFilesizes "1").</summary>
    Public Sub addToFilesizeInsg(ByVal b)
        filesizeInsg = filesizeInsg + b
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        abbruch = 1
    End Sub

    Private Sub Form5_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' While the run lasts, closing only asks it to stop after the current entry.
        If Timer1.Tag = "1" Then abbruch = 1 : e.Cancel = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Timer1.Tag = "1"
        Form1.startExtSignals()

        Dim verschieben As Boolean = (Me.Text = "Verschieben" Or Me.Text = "Move")
        Dim packen As Boolean = (Me.Text = "In ZIP-Archiv packen" Or Me.Text = "Pack in ZIP Archive")
        Dim fehler As Integer = 0
        Dim ziel As String = Form2.DateiOpsZielpfad.Text
        If Strings.Right(ziel, 1) <> "\" Then ziel = ziel & "\"

        ' Counting: folders through Form3 (channel 9 files, 10 folders), files by their length.
        Form3.addFilesizes.Text = "1"
        Form3.Action.Text = "2"
        Form3.txtSearchSpec.Text = "*"
        FileOpen(9, Form2.WorkDir.Text & "~dateiops0.tmp", OpenMode.Output)
        FileOpen(10, Form2.WorkDir.Text & "~dateiops1.tmp", OpenMode.Output)
        For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
            Dim q As String = Form2.DateiOps.Items(i).ToString
            If My.Computer.FileSystem.DirectoryExists(q) Then
                Form3.dirPath.Text = q
                Form3.cmdSearch0()
            Else
                addToFilesizeInsg(FileLen(q))
            End If
            If Form2.lang.Text = "1" Then Label2.Text = dirCnt & " folders, " & filesizeInsg.ToString("n0") & " bytes" Else Label2.Text = dirCnt & " Ordner, " & filesizeInsg.ToString("n0") & " Bytes"
            Application.DoEvents()
        Next
        FileClose(9)
        FileClose(10)
        Form3.addFilesizes.Text = ""
        Kill(Form2.WorkDir.Text & "~dateiops0.tmp")
        Kill(Form2.WorkDir.Text & "~dateiops1.tmp")

        ' The bar counts in steps of 100000 bytes, as in Form45.
        ProgressBar1.Maximum = Fix(filesizeInsg / 100000) + Form2.DateiOps.Items.Count
        Dim erledigt As Long = 0
        For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
            If abbruch = 1 Then Exit For
            Dim q As String = Form2.DateiOps.Items(i).ToString
            Dim n As String = IO.Path.GetFileName(q.TrimEnd("\"c))
            If Form2.lang.Text = "1" Then Label1.Text = n & " ..." Else Label1.Text = n & " ..."
            Application.DoEvents()
            Err.Clear()
            If My.Computer.FileSystem.DirectoryExists(q) Then
                If verschieben Then
                    My.Computer.FileSystem.MoveDirectory(q, ziel & n, CheckBox1.Checked)
                Else
                    My.Computer.FileSystem.CopyDirectory(q, ziel & n, CheckBox1.Checked)
                End If
            Else
                erledigt = erledigt + FileLen(q)
                If verschieben Then
                    My.Computer.FileSystem.MoveFile(q, ziel & n, CheckBox1.Checked)
                Else
                    My.Computer.FileSystem.CopyFile(q, ziel & n, CheckBox1.Checked Or packen)
                End If
            End If
            If Err.Number > 0 Then fehler = 1
            ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, Fix(erledigt / 100000) + i + 1)
        Next
        ProgressBar1.Value = ProgressBar1.Maximum
        Timer1.Tag = ""

        ' ZIP: the staged folder goes to OCCmpr, which packs it into Settings\ZIP_Pfad.
        If packen And abbruch = 0 And fehler = 0 Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCCmpr.exe"" /zip", AppWinStyle.NormalFocus)
        End If

        If abbruch = 1 Then
            If Form2.lang.Text = "1" Then MsgBox("Cancelled by user.", vbCritical, Me.Text) Else MsgBox("Abbruch durch Nutzer.", vbCritical, Me.Text)
        ElseIf fehler = 1 Then
            Form1.extSignalAuswertung(0)
            If Form2.lang.Text = "1" Then MsgBox("At least one object could not be processed.", vbCritical, Me.Text) Else MsgBox("Mindestens ein Objekt konnte nicht verarbeitet werden.", vbCritical, Me.Text)
        Else
            Form1.extSignalAuswertung(1)
        End If

        ' Duplicating reads its pane at the end of Form45, whose loop still goes through the pane's selection.
        If Me.Text = "Duplizieren" Or Me.Text = "Duplicate" Then Me.Close() : Exit Sub
        ' Both panes are read again; the pane active before stays active.
        Dim f As String = Form2.Fenster.Text
        If Form1.Dateifenster2.Visible Then
            If f = "2" Then Form2.Fenster.Text = "1" Else Form2.Fenster.Text = "2"
            Form1.EinlesenLokal()
        End If
        Form2.Fenster.Text = f
        Form1.EinlesenLokal()
        Me.Close()
    End Sub

End Class
