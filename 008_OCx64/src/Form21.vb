''' <summary>
''' Copies the entries of Form2.DateiOps into Form2.DateiOpsZielpfad and shows progress. initForm
''' resets the counters and restarts Timer1, whose tick does the work in two phases. First it
''' collects paths into two temporary lists, with folders searched through Form3 and plain files
''' written directly. Then it recreates the folders, copies the files while advancing the progress
''' bar, and deletes the lists. incrDirCnt and addToFilesizeInsg update the counts shown in Label2
''' while the collection runs.
''' </summary>
Public Class Form21

    Dim dirCnt As Long = 0
    Dim fileCnt As Long = 0
    ''' <summary>
    ''' Stored as a Double so the byte total can be divided directly for the MB display and the
    ''' percentage.
    ''' </summary>
    Dim filesizeInsg As Double = 0
    Dim abbruch = 0

    Public Sub incrDirCnt()
        dirCnt = dirCnt + 1
        ' The label is refreshed on every count, so it grows live during the collection phase.
        showCnt()
    End Sub

    Public Sub addToFilesizeInsg(ByVal bytes)
        fileCnt = fileCnt + 1
        filesizeInsg = filesizeInsg + bytes
        showCnt()
    End Sub

    Sub showCnt()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            ' Megabytes are bytes divided by 1024^2, for example 5,242,880 bytes shows as "5.0
            ' MB".
            Label2.Text = fileCnt.ToString & " files in " & dirCnt.ToString & " folders (" & Format(filesizeInsg / 1024 ^ 2, "0.0") & " MB)"
        Else
            Label2.Text = fileCnt.ToString & " Dateien in " & dirCnt.ToString & " Ordnern (" & Format(filesizeInsg / 1024 ^ 2, "0.0") & " MB)"
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        abbruch = 1
        ' Form3.CancelSearch is also set, so a folder search that is running stops as well as the
        ' copy loops.
        Form3.CancelSearch.Text = "1"
    End Sub

    Public Sub initForm()
        On Error Resume Next
        dirCnt = 0
        fileCnt = 0
        filesizeInsg = 0
        abbruch = 0
        Label2.Text = ""
        ProgressBar1.Value = 0
        If Form2.lang.Text = "1" Then
            Me.Text = "Copy Drive"
            Label1.Text = "Copying is being prepared..."
            Button2.Text = "Cancel"
        Else
            Label1.Text = "Kopieren wird vorbereitet..."
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        Timer1.Enabled = False
        ' Turning the timer off and on again makes a fresh interval start before the work begins.
        Timer1.Enabled = True
    End Sub

    ' Jeder Eintrag von DateiOps ist "X:\Name"; Ordner werden mit Form3 durchsucht (Ordner auf Kanal 10,
    ' Dateien auf Kanal 9), dann wird alles unter dem Namen ohne "X:\" in den Zielpfad kopiert.
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot: the timer is stopped so the copy runs only once per initForm.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim eintrag As String, ziel As String, zeile As String
        ' Both lists are opened for Output, which empties any earlier content. They stay open
        ' while Form3 searches each folder.
        FileOpen(9, Form2.WorkDir.Text & "~drvcopy.tmp", OpenMode.Output)
        FileOpen(10, Form2.WorkDir.Text & "~drvcopy2.tmp", OpenMode.Output)
        For Each eintrag In Form2.DateiOps.Items
            If My.Computer.FileSystem.DirectoryExists(eintrag) Then
                Form3.Close()
                ' Form3 is set up again for each folder, with "*" as the pattern so that every
                ' entry is found.
                Form3.dirPath.Text = eintrag
                Form3.txtSearchSpec.Text = "*"
                Form3.Action.Text = "2"
                Form3.addFilesizes.Text = "3"
                Form3.cmdSearch0()
            ElseIf My.Computer.FileSystem.FileExists(eintrag) Then
                PrintLine(9, eintrag)
                addToFilesizeInsg(FileLen(eintrag))
            End If
            ' Cancel is checked after each entry, so the current folder search finishes first.
            If abbruch = 1 Then Exit For
        Next
        FileClose(9)
        FileClose(10)

        ' After a cancel nothing is created or copied, but the temporary lists are still deleted
        ' below.
        If abbruch = 0 Then
            FileOpen(10, Form2.WorkDir.Text & "~drvcopy2.tmp", OpenMode.Input)
            Do While Not EOF(10)
                zeile = LineInput(10)
                ' The part up to and including the first backslash is dropped, for example
                ' "D:\Fotos\Urlaub" becomes "Fotos\Urlaub" under the target. Folders are created
                ' before any file is copied into them.
                My.Computer.FileSystem.CreateDirectory(Form2.DateiOpsZielpfad.Text & Mid(zeile, InStr(zeile, "\") + 1))
            Loop
            FileClose(10)

            Dim kopiert As Double = 0
            FileOpen(9, Form2.WorkDir.Text & "~drvcopy.tmp", OpenMode.Input)
            Do While Not EOF(9)
                zeile = LineInput(9)
                ziel = Form2.DateiOpsZielpfad.Text & Mid(zeile, InStr(zeile, "\") + 1)
                If Form2.lang.Text = "1" Then
                    Label1.Text = "Copying " & zeile & "..."
                Else
                    Label1.Text = "Kopiere " & zeile & "..."
                End If
                ' Versteckte und schreibgeschützte Ziele werden ersetzt
                If My.Computer.FileSystem.FileExists(ziel) Then System.IO.File.SetAttributes(ziel, IO.FileAttributes.Normal)
                ' True overwrites an existing target file.
                My.Computer.FileSystem.CopyFile(zeile, ziel, True)
                kopiert = kopiert + FileLen(zeile)
                ' The percentage is copied bytes over total bytes, for example 30 MB of 120 MB
                ' gives Fix(25) = 25. A total of 0 leaves the bar unchanged.
                If filesizeInsg > 0 Then ProgressBar1.Value = Fix(kopiert / filesizeInsg * 100)
                ' Message pumping lets a Cancel click set abbruch between files.
                Application.DoEvents()
                If abbruch = 1 Then Exit Do
            Loop
            FileClose(9)
        End If

        ' Both temporary lists are deleted on every path, including a cancel.
        Kill(Form2.WorkDir.Text & "~drvcopy.tmp")
        Kill(Form2.WorkDir.Text & "~drvcopy2.tmp")
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub

End Class
