''' <summary>
''' Searches a folder tree for files matching a ";"-separated pattern list and hands each match to a
''' handler chosen by the Action text. cmdSearch0 normalises the root and fills ListBox1 as a
''' breadth-first queue, with ScanDir reading one folder's direct subfolders and AddAndScan
''' appending those under the root. SecondB then splits the pattern list for each queued folder and
''' matches files without regard to case through Dateien. It either writes their paths to file
''' number 9 or passes them to Aufnehmen, which feeds Form4's cleanup list, file 9, or Form36 rows
''' built by Eintragen. CancelSearch "1" stops the run at the next check; GoOn becomes "1" when it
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
        ' Selecting ConversionField's last character tests for a trailing "\"; "C:\Data" becomes
        ' "C:\Data\" so child names can be joined directly.
        ConversionField.SelectionStart = Len(ConversionField.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else
            p += "\"
        End If
        ConversionField.Text = p
        ConversionField.SelectionStart = 0
        ConversionField.SelectionLength = 2

        ' Only Actions 1 and 2 log each scanned folder to file number 10, which must already be
        ' open.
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
            ' The lower-cased last 14 characters catch "$Recycle.Bin" at any depth.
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
        ' The first Len(dirPath.Text) characters must equal dirPath, ignoring case, for the folder
        ' to be queued.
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

        ListBox1.Items.Add(tempvar)
    End Sub
    ''' <summary>
    ''' The folder's files whose names match the pattern without regard to case, as on Windows:
    ''' those GetFiles finds with it, and those whose name in lower case is Like the pattern in
    ''' lower case ("[" and "#" taken literally).
    ''' </summary>
    Function Dateien(di1 As IO.DirectoryInfo, Muster As String) As IO.FileInfo()
        ' Treffer holds the names GetFiles returns for Muster, so anything the file system itself
        ' matches is kept.
        Dim Treffer As New HashSet(Of String)(From f In di1.GetFiles(Muster) Select f.Name)
        ' Escaping "[" as "[[]" and "#" as "[#]" leaves "*" and "?" as wildcards in Like but makes
        ' those two literal: "v#1[a].txt" becomes "v[#]1[[]a].txt".
        Dim Wie As String = LCase(Replace(Replace(Muster, "[", "[[]"), "#", "[#]"))
        ' Filtering one full listing returns each file once, in listing order, even when both
        ' tests match.
        Return Array.FindAll(di1.GetFiles(), Function(f) Treffer.Contains(f.Name) Or LCase(f.Name) Like Wie)
    End Function
    Sub SecondB()
        On Error Resume Next
        Dim FileName As String
        Dim IncrP As Double = 100 / (ListBox1.Items.Count - 1)

        Dim tempchar As String
        Dim h2 As Object = 0
        For i As Object = 0 To ListBox1.Items.Count - 1
            On Error Resume Next
            ' TextBox1 gets a fresh copy per folder because the split consumes it.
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

                    ' Text before the first ";" becomes tempchar and is deleted along with the
                    ' ";", so "*.txt;*.log" yields "*.txt", then "*.log", and then the empty box
                    ' ends the Do loop; an empty piece, as in "*.txt;;*.log", ends it early.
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
                    Exit Do
                End If
                ' If the folder cannot be listed, the 900 handler resumes at the cancel check and
                ' moves to the next folder.
                On Error GoTo 900
                Dim di1 As IO.DirectoryInfo = New IO.DirectoryInfo(ListBox1.Items.Item(i).ToString)
                Dim diar1 As IO.FileInfo() = Dateien(di1, tempchar)
                Dim dra As IO.FileInfo

                For Each dra In diar1

                    FileName = dra.Name
                    ' Per-file errors resume through 910 at the cancel check, losing only that
                    ' file.
                    On Error GoTo 910
                    If FileName = "" Then
                    Else
                        If Action.Text = "1" Then
                            If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(i).ToString & FileName) Then
                                PrintLine(9, ListBox1.Items.Item(i).ToString & FileName)

                            End If

                        End If
                        ' Every Action other than 1, including 3, goes through Aufnehmen.
                        If Action.Text <> "1" Then
                            If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(i).ToString & FileName) Then
                                Aufnehmen(ListBox1.Items.Item(i).ToString, FileName)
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
                    ' DoEvents runs on every third file as h2 cycles 1, 2, 0.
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
        ' dirPath itself gets the trailing "\" since AddAndScan tests every subfolder against it
        ' as a prefix.
        ConversionField.Text = dirPath.Text
        ConversionField.SelectionStart = Len(dirPath.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else
            dirPath.Text += "\"
        End If
        ' One leading ";" is dropped; an empty first pattern would stop SecondB before any search.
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
        Dim AddPath As String = dirPath.Text
        ScanDir(AddPath)
        Dim i1 = 0

        ' ListBox1 is the queue and i1 its read position; testing after each scan lets folders
        ' appended meanwhile be visited. With no subfolders, Item(1) fails, the error is skipped,
        ' and 1 ≥ 0 ends the loop.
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
    ''' <summary>
    ''' Hands a found file to the caller by Action: 2 and 5 to 7 check it in Form4's cleanup list
    ''' (5 to 7 only inside SecurityField), 3 writes the path, 10 "name|folder" and 11 folder and name lines to file #9, 8 is
    ''' a row of Form36's name search and 9 reads a Descriptions.oc for Form36's description search.
    ''' </summary>
    Sub Aufnehmen(Ordner As String, Datei As String)
        On Error Resume Next
        If Action.Text = "2" Or Action.Text = "5" Or Action.Text = "6" Or Action.Text = "7" Then
            ' For 5 to 7 the folder must begin with SecurityField.Text, ignoring case; Action 2
            ' takes any folder.
            If Action.Text <> "2" And LCase(Strings.Left(Ordner, Len(SecurityField.Text))) <> LCase(SecurityField.Text) Then Exit Sub
            ' "Only files aged three days or more"
            If Form4.CheckBox2.Checked = True And FileDateTime(Ordner & Datei) > Now.AddDays(-3) Then Exit Sub
            ' Entries are added already checked; the age test above uses the last write time and a
            ' 72-hour window, not calendar days.
            Form4.CheckedListBox2.Items.Add(Ordner & Datei, True)
        ElseIf Action.Text = "3" Then
            PrintLine(9, Ordner & Datei)
        ElseIf Action.Text = "10" Then
            PrintLine(9, Datei & "|" & Ordner)
        ElseIf Action.Text = "11" Then
            PrintLine(9, Ordner)
            PrintLine(9, Datei)
        ElseIf Action.Text = "8" Then
            ' Hidden files pass only when Form36.CheckBox2 is checked.
            If Form36.CheckBox2.Checked = False And (IO.File.GetAttributes(Ordner & Datei) And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then Exit Sub
            Dim Info As New IO.FileInfo(Ordner & Datei)
            ' The size filter applies only when both bounds are filled; they are in KB and
            ' inclusive, so 10 and 20 keep 10,240 to 20,480 bytes.
            If Len(Form36.TextBox3.Text) > 0 And Len(Form36.TextBox4.Text) > 0 Then
                If Info.Length < CDbl(Form36.TextBox3.Text) * 1024 Or Info.Length > CDbl(Form36.TextBox4.Text) * 1024 Then Exit Sub
            End If
            ' Tage counts calendar days from the last write date to today, so a file written
            ' yesterday at 23:59 gives 1. ComboBox2 1 keeps today, 2 yesterday, 3 to 5 the last 3,
            ' 7 or 30 days, 6 this year and 7 last year; other indexes apply no date filter.
            Dim Tage As Integer = DateDiff(DateInterval.Day, Info.LastWriteTime.Date, Today)
            If Form36.ComboBox2.SelectedIndex = 1 And Tage <> 0 Then Exit Sub
            If Form36.ComboBox2.SelectedIndex = 2 And Tage <> 1 Then Exit Sub
            If Form36.ComboBox2.SelectedIndex = 3 And Tage > 2 Then Exit Sub
            If Form36.ComboBox2.SelectedIndex = 4 And Tage > 6 Then Exit Sub
            If Form36.ComboBox2.SelectedIndex = 5 And Tage > 29 Then Exit Sub
            If Form36.ComboBox2.SelectedIndex = 6 And Info.LastWriteTime.Year <> Today.Year Then Exit Sub
            If Form36.ComboBox2.SelectedIndex = 7 And Info.LastWriteTime.Year <> Today.Year - 1 Then Exit Sub
            ' The content filter reads the whole file as text; with CheckBox1 checked the match is
            ' case-sensitive.
            If Form36.TextBox2.Text <> "" Then
                If Form36.CheckBox1.Checked = True Then
                    If InStr(IO.File.ReadAllText(Ordner & Datei), Form36.TextBox2.Text, CompareMethod.Binary) = 0 Then Exit Sub
                Else
                    If InStr(IO.File.ReadAllText(Ordner & Datei), Form36.TextBox2.Text, CompareMethod.Text) = 0 Then Exit Sub
                End If
            End If
            Eintragen(Ordner, Datei, "")
        ElseIf Action.Text = "9" Then
            ' Lines are read in pairs, name then description, and a final name without a
            ' description is ignored. A pair becomes a row when its description contains
            ' Form36.TextBox1, ignoring case, and the named file exists in the same folder.
            FileOpen(8, Ordner & Datei, OpenMode.Input)
            Do While EOF(8) = False
                Dim Name As String = LineInput(8)
                If EOF(8) = True Then Exit Do
                Dim Beschreibung As String = LineInput(8)
                If InStr(Beschreibung, Form36.TextBox1.Text, CompareMethod.Text) > 0 And My.Computer.FileSystem.FileExists(Ordner & Name) Then Eintragen(Ordner, Name, Beschreibung)
            Loop
            ' Closing frees number 8 for the next matching file.
            FileClose(8)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Form36 row {name, folder\, size, type, date, "", size D20, yyyyMMddHHmmss,
    ''' description} with the icon of its extension.
    ''' </summary>
    Sub Eintragen(Ordner As String, Datei As String, Beschreibung As String)
        On Error Resume Next
        Dim Info As New IO.FileInfo(Ordner & Datei)
        Dim Typ As String
        ' Typ is the extension without its dot, in capitals: ".txt" gives "TXT file" when
        ' Form1.lang is 1 and "TXT-Datei" otherwise; no extension gives "File" or "Datei".
        If Info.Extension = "" Then
            If Form1.lang.Text = "1" Then Typ = "File" Else Typ = "Datei"
        Else
            If Form1.lang.Text = "1" Then
                Typ = UCase(Strings.Right(Info.Extension, Len(Info.Extension) - 1)) & " file"
            Else
                Typ = UCase(Strings.Right(Info.Extension, Len(Info.Extension) - 1)) & "-Datei"
            End If
        End If
        ' Icons are cached per lower-case extension, so the first file seen with an extension
        ' supplies the icon for all later ones.
        If Form36.ImageList2.Images.ContainsKey(Info.Extension.ToLower) = False Then
            Form36.ImageList2.Images.Add(Info.Extension.ToLower, Drawing.Icon.ExtractAssociatedIcon(Info.FullName))
        End If
        ' Size as D20 and time as yyyyMMddHHmmss compare as text in numeric and time order; for
        ' example, 1500 bytes becomes "00000000000000001500".
        Form36.ListView1.Items.Add(New ListViewItem(New String() {Datei, Ordner, Info.Length.ToString("n0"), Typ, FormatDateTime(Info.LastWriteTime, vbShortDate) & " " & FormatDateTime(Info.LastWriteTime, vbShortTime), "", Info.Length.ToString("D20"), Info.LastWriteTime.ToString("yyyyMMddHHmmss"), Beschreibung}, Info.Extension.ToLower))
    End Sub

    Sub cmdSearch_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearch.Click
        On Error Resume Next
        cmdSearch0()
    End Sub

    Private Sub Form3_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
