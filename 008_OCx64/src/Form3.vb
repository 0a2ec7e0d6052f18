''' <summary>
''' Searches a folder tree for files matching a ";"-separated pattern list in two phases run by
''' cmdSearch0. First ListBox1 is filled as a breadth-first queue: ScanDir reads one folder's direct
''' subfolders, AddAndScan appends those under the root, and cmdSearch0 scans queued entries until
''' none remain. SecondB then lists each queued folder's files per pattern and writes matching paths
''' to file number 9, while addFilesizes routes folder counts and file sizes to Form5, Form6 or
''' Form21. CancelSearch "1" stops the run at the next check, and GoOn is set to "1" when the run
''' ends.
''' </summary>
Public Class Form3
    Dim cumulatedSize = 0
    Dim ImportCnt = 0
    Sub ScanDir(p As String)
        On Error Resume Next
        If p = "" Then
            Exit Sub
        End If
        ConversionField.Text = p
        ' ConversionField is used as scratch: selecting its last character tests for a trailing
        ' "\", so "C:\Data" becomes "C:\Data\" before child names are joined to it.
        ConversionField.SelectionStart = Len(ConversionField.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else
            p += "\"
        End If
        ConversionField.Text = p
        ConversionField.SelectionStart = 0
        ConversionField.SelectionLength = 2

        ' For Action 1 or 2 each scanned folder is written to file number 10, which must already
        ' be open; otherwise the write error is skipped.
        If Action.Text = "1" Then
            PrintLine(10, p)
        End If
        If Action.Text = "2" Then
            PrintLine(10, p)
        End If
        Dim di1 As IO.DirectoryInfo = New IO.DirectoryInfo(p)
        Dim diar1 As IO.DirectoryInfo() = di1.GetDirectories("*", IO.SearchOption.TopDirectoryOnly)
        Dim dra As IO.DirectoryInfo
        Dim tempString As String
        For Each dra In diar1
            tempString = p & dra.Name
            If Microsoft.VisualBasic.Right(tempString, 1) = "\" Then
            Else
                tempString += "\"
            End If
            ' Comparing the last 14 characters in lower case skips "$Recycle.Bin" at any depth and
            ' in any capitals.
            If Microsoft.VisualBasic.Right(LCase(tempString), 14) = "\$recycle.bin\" Then
            Else
                If My.Computer.FileSystem.DirectoryExists(tempString) Then
                Else
                    GoTo 20
                End If
                If My.Computer.FileSystem.DirectoryExists(tempString) Then
                    AddAndScan(tempString)
                    Application.DoEvents()
10:             End If
            End If
20:     Next
    End Sub
    Sub AddAndScan(tempvar As String)
        On Error Resume Next
        ConversionField.Text = tempvar
        ConversionField.SelectionStart = 0
        ' Only paths starting with dirPath.Text, ignoring case, are queued: with dirPath
        ' "C:\Data\", "c:\DATA\Sub\" passes.
        ConversionField.SelectionLength = Len(dirPath.Text)
        If LCase(ConversionField.SelectedText) = LCase(dirPath.Text) Then
        Else
            Exit Sub
        End If
        ConversionField.Text = tempvar
        ConversionField.SelectionStart = Len(ConversionField.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else
            tempvar += "\"
        End If

        ' Appending at the end makes the walk breadth-first, since cmdSearch0 reads the entries in
        ' order.
        ListBox1.Items.Add(tempvar)
        ' addFilesizes 1, 2 or 3 raises the folder count on Form5, Form6 or Form21; any other
        ' value counts nothing.
        If addFilesizes.Text = "1" Then
            Form5.incrDirCnt()
        End If
        If addFilesizes.Text = "2" Then
            Form6.incrDirCnt()
        End If
        If addFilesizes.Text = "3" Then
            Form21.incrDirCnt()
        End If
    End Sub
    Sub SecondB()
        On Error Resume Next
        Dim FileName As String
        Dim IncrP As Double = 100 / (ListBox1.Items.Count - 1)

        Dim tempchar As String
        Dim h2 As Object = 0
        For i As Object = 0 To ListBox1.Items.Count - 1
            On Error Resume Next
            ' The pattern list is copied afresh for each folder because the split below consumes
            ' TextBox1.
            TextBox1.Text = txtSearchSpec.Text
            TextBox1.Refresh()
            Do
5:              If TextBox1.Text = "" Then
                    Exit Do
                End If
                For h As Object = 1 To Len(TextBox1.Text)
                    ConversionField.Text = TextBox1.Text

                    ConversionField.SelectionStart = h - 1
                    ConversionField.SelectionLength = 1

                    ' At the first ";" the text before it becomes tempchar and is deleted along
                    ' with the ";": "*.txt;*.log" yields "*.txt", then "*.log", and then the empty
                    ' box ends the Do loop.
                    If ConversionField.SelectedText = ";" Then
                        TextBox1.SelectionStart = 0
                        TextBox1.SelectionLength = h - 1
                        tempchar = TextBox1.SelectedText
                        TextBox1.SelectionLength = TextBox1.SelectionLength + 1
                        TextBox1.SelectedText = ""

                        GoTo 10
                    End If
                Next h
                tempchar = TextBox1.Text
                TextBox1.Text = ""
10:             If tempchar = "" Then
                    ' An empty piece ends this folder's list, so "*.txt;;*.log" searches "*.txt"
                    ' only.
                    Exit Do
                End If
                ' A folder that cannot be listed resumes through 900 at the cancel check and moves
                ' to the next folder, skipping its remaining patterns.
                On Error GoTo 900
                Dim di1 As IO.DirectoryInfo = New IO.DirectoryInfo(ListBox1.Items.Item(i).ToString)
                ' Each pattern is listed separately, so a file matching two patterns is handled
                ' once per pattern.
                Dim diar1 As IO.FileInfo() = di1.GetFiles(tempchar)
                Dim dra As IO.FileInfo

                For Each dra In diar1

                    FileName = dra.Name
                    ' An error on one file resumes through 910 at the cancel check, losing only
                    ' that file.
                    On Error GoTo 910
                    If FileName = "" Then
                    Else
                        ' Both actions write the path to file number 9; the size goes to Form6 for
                        ' Action 1 with addFilesizes 2, and for Action 2 to Form5 (1) or Form21
                        ' (3).
                        If Action.Text = "1" Then
                            If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(i).ToString & FileName) Then
                                PrintLine(9, ListBox1.Items.Item(i).ToString & FileName)
                                If addFilesizes.Text = "2" Then
                                    Form6.addToFilesizeInsg(FileLen(ListBox1.Items.Item(i).ToString & FileName))
                                End If

                            End If

                        End If
                        If Action.Text = "2" Then
                            If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(i).ToString & FileName) Then
                                PrintLine(9, ListBox1.Items.Item(i).ToString & FileName)
                                If addFilesizes.Text = "1" Then
                                    Form5.addToFilesizeInsg(FileLen(ListBox1.Items.Item(i).ToString & FileName))
                                End If
                                If addFilesizes.Text = "3" Then
                                    Form21.addToFilesizeInsg(FileLen(ListBox1.Items.Item(i).ToString & FileName))
                                End If
                            End If
                        End If
                    End If
15:                 If CancelSearch.Text = "1" Then
                        GoOn.Text = "1"
                        Exit Sub
                    Else
                        GoTo 16
                    End If
910:                Resume 15
16:                 h2 += 1
                    ' h2 runs 1, 2, 0, so DoEvents fires on every third file.
                    If h2 = 3 Then
                        h2 = 0
                    End If
                    If h2 = 0 Then
                        Application.DoEvents()
                    End If
                Next dra
            Loop
20:         If CancelSearch.Text = "1" Then
                GoOn.Text = "1"
                Exit Sub
            Else
                GoTo 21
            End If
900:        Resume 20
21:         Application.DoEvents()
        Next i
        CancelSearch.Text = "1"
        GoOn.Text = "1"
    End Sub


    Sub cmdSearch0()
        On Error Resume Next
        CancelSearch.Text = "0"
        lstFoundFiles.Items.Clear()
        ' dirPath itself gets the trailing "\" because AddAndScan uses it as the prefix test for
        ' every subfolder.
        ConversionField.Text = dirPath.Text
        ConversionField.SelectionStart = Len(dirPath.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else
            dirPath.Text += "\"
        End If
        ' A leading ";" is dropped, since an empty first pattern would end SecondB's split before
        ' any search.
        txtSearchSpec.SelectionStart = 0
        txtSearchSpec.SelectionLength = 1

        If txtSearchSpec.SelectedText = ";" Then
            txtSearchSpec.SelectedText = ""
        End If

        txtSearchSpec.SelectionLength = 0
        ListBox1.Items.Clear()
        If My.Computer.FileSystem.DirectoryExists(dirPath.Text) Then
        Else
            GoOn.Text = "1"
            Exit Sub
        End If
        ListBox1.Items.Add(dirPath.Text)
        If addFilesizes.Text = "1" Then
            Form5.incrDirCnt()
        End If
        If addFilesizes.Text = "2" Then
            Form6.incrDirCnt()
        End If
        If addFilesizes.Text = "3" Then
            Form21.incrDirCnt()
        End If
        Dim AddPath As String = dirPath.Text
        ScanDir(AddPath)
        Dim i1 = 0

        ' i1 is the queue's read position, and the end test runs after each scan, so folders
        ' appended meanwhile are still visited. Root R with A and B, and A holding A1: scanning A
        ' appends A1, then B is scanned, then A1 at i1 = 3 = Count − 1 stops the loop. With no
        ' subfolders, Item(1) fails, the error is skipped, and 1 ≥ 0 stops the loop.
        Do
10:         Application.DoEvents()
            i1 += 1
            ScanDir(ListBox1.Items.Item(i1).ToString)
            Application.DoEvents()
            If CancelSearch.Text = "1" Then
                GoOn.Text = "1"
                Exit Sub
            End If
            If i1 >= ListBox1.Items.Count - 1 Then Exit Do
        Loop
20:     SecondB()
    End Sub
    Sub cmdSearch_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearch.Click
        On Error Resume Next
        cmdSearch0()
    End Sub

    Private Sub Form3_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
