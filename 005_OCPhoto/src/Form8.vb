' Collects a folder tree and then either lists the matching files in Form4.Dateien (Action "1") or
' copies them into a numbered import folder (Action "2"). cmdSearch is the entry point: it seeds
' ListBox1 with dirPath and repeatedly calls ScanDir, which appends each folder's children through
' AddAndScan, and then hands the finished folder list to SecondB. SecondB walks every folder once
' for each pattern in txtSearchSpec, applies the size, colour and hidden-file filters, and
' afterwards rewrites the found paths so numbers in parentheses are padded while
' Form4.Dateien_Sort holds them. State is shared through controls on this and other forms:
' ConversionField and TextBox1 serve as scratch buffers for string slicing, and CancelSearch.Text
' = "1" stops either phase, which then sets GoOn and calls Form3.SetCrawlingDone.
Imports System.IO

Public Class Form8
    ''' <summary>
    ''' Running number for imported copies. cmdSearch raises it to the highest number already in the
    ''' target folder, and each copy increments it first, so numbering resumes after existing files.
    ''' </summary>
    Dim ImportCnt = 0
    ''' <summary>
    ''' failCnt counts consecutive copies whose target file did not appear; a successful copy resets
    ''' it to 0.
    ''' </summary>
    Dim DirCnt, DelCntV, failCnt As Object
    ''' <summary>
    ''' Adds a folder to ListBox1 only when its path starts with dirPath (case-insensitive), always
    ''' storing it with a trailing "\". Despite the name it does not scan; cmdSearch's loop later
    ''' calls ScanDir on each added entry.
    ''' </summary>
    Sub AddAndScan(tempvar As String)
        On Error Resume Next
        ConversionField.Text = tempvar
        ConversionField.SelectionStart = 0
        ' Example: dirPath "C:\Photos\" selects the first 10 characters, so "C:\Photos\2020"
        ' matches and is added as "C:\Photos\2020\".
        ConversionField.SelectionLength = Len(dirPath.Text)
        If LCase(ConversionField.SelectedText) = LCase(dirPath.Text) Then
        Else : Exit Sub
        End If
        ConversionField.Text = tempvar
        ' Selects the last character to test for a trailing backslash, so paths are stored in a
        ' single form.
        ConversionField.SelectionStart = Len(ConversionField.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else : tempvar = tempvar & "\"
        End If
        ListBox1.Items.Add(tempvar)
    End Sub
    ''' <summary>
    ''' Appends the direct subfolders of p to ListBox1, skipping the recycle bin, the fwz_cache temp
    ''' folder, the program's thumbnail folder and anything that no longer exists. An empty p does
    ''' nothing.
    ''' </summary>
    Sub ScanDir(p As String)
        Dim subDirs As System.IO.DirectoryInfo()
        Dim dir As System.IO.DirectoryInfo
        Dim SearchResult As String
        On Error Resume Next
        If p = "" Then Exit Sub
        ' During import the status window shows each folder being scanned, in English when
        ' Form4.lang is "1", otherwise in German.
        If Action.Text = "2" Then
            If Form4.lang.Text = "1" Then
                Form12.Label1.Text = "Scanning " & p & "..."
            Else
                Form12.Label1.Text = "Durchsuche " & p & "..."
            End If
        End If
        ' p is given a trailing "\" so that appending a child name below forms a full path.
        ConversionField.Text = p
        ConversionField.SelectionStart = Len(ConversionField.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else : p = p & "\"
        End If
        ConversionField.Text = p

        ConversionField.SelectionStart = 0
        ConversionField.SelectionLength = 2
        Dim DirInfo As New System.IO.DirectoryInfo(p)

        ' Only one level is read here; deeper levels are reached because cmdSearch later calls
        ' ScanDir on the children added now.
        subDirs = DirInfo.GetDirectories("*", System.IO.SearchOption.TopDirectoryOnly)
        For Each dir In subDirs
            ' The folder's own path plus the name, not FullName (under Mono joined with "/"), so that
            ' every entry begins with dirPath and sorts after its parent.
            SearchResult = p & dir.Name
            If Strings.Right(SearchResult, 1) = "\" Then
            Else : SearchResult = SearchResult & "\"
            End If
            ' Comparisons use the lower-cased path with its trailing "\", so a folder named
            ' "$Recycle.Bin" at any depth is skipped.
            If Strings.Right(LCase(SearchResult), 14) = "\$recycle.bin\" Then
                GoTo 20
            Else
                If LCase(SearchResult) = LCase(FileIO.SpecialDirectories.Temp) & "\fwz_cache\" Then GoTo 20
                If LCase(SearchResult) = LCase(FileIO.SpecialDirectories.MyDocuments) & "\operation center x64 platform\user\thumbnails\" Then GoTo 20
                If My.Computer.FileSystem.DirectoryExists(SearchResult) Then
                Else : GoTo 20
                End If
            End If
            ' AddAndScan still applies the dirPath prefix check, so a subfolder is listed only if
            ' it passes both this existence test and that check.
            If My.Computer.FileSystem.DirectoryExists(SearchResult) Then
                AddAndScan(SearchResult)
                My.Application.DoEvents()
10:         End If
20:     Next
    End Sub
    ''' <summary>
    ''' Second phase: for each folder in ListBox1 and each ";"-separated pattern, enumerates
    ''' matching files and either lists or imports them, then reorders the result list and signals
    ''' completion.
    ''' </summary>
    Sub SecondB()
        On Error Resume Next
        Dim datei1 As String
        Dim datei2, Position As Object
        Dim datei3 As String
        Dim datei4, datei5 As Object
        Dim datei6 As String
        Dim StartPos, EndPos As Object
        Dim NumberPart As String
        Dim tempsteps = 100 / (ListBox1.Items.Count - 1)
        Dim SearchResult As String
        Dim CheckHidden = 0
        ' Hidden files are included only when the stored Show_Hidden setting equals 1; otherwise
        ' each candidate's Hidden attribute is checked before it is listed.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            CheckHidden = 1
        End If

        Dim AzCheck As Object = 0
        ' Position indexes ListBox1; the numbered labels inside jump back to 5 for the next
        ' pattern and on to 20 or 21 when the folder is done.
        For Position = 0 To ListBox1.Items.Count - 1
            On Error Resume Next
            ' The pattern list is reloaded for every folder because the loop below consumes
            ' TextBox1 as it goes.
            TextBox1.Text = txtSearchSpec.Text
5:          On Error Resume Next
            If TextBox1.Text = "" Then GoTo 20
            ' Takes the text before the first ";" as the pattern and cuts it plus the ";" from
            ' TextBox1. Example: "*.jpg;*.png" yields "*.jpg" and leaves "*.png"; the next pass
            ' yields "*.png" and clears TextBox1.
            For i = 1 To Len(TextBox1.Text)
                ConversionField.Text = TextBox1.Text
                ConversionField.SelectionStart = i - 1
                ConversionField.SelectionLength = 1
                If ConversionField.SelectedText = ";" Then
                    TextBox1.SelectionStart = 0
                    TextBox1.SelectionLength = i - 1
                    SearchResult = TextBox1.SelectedText
                    TextBox1.SelectionLength = TextBox1.SelectionLength + 1
                    TextBox1.SelectedText = ""
                    GoTo 10
                End If
            Next
            SearchResult = TextBox1.Text
            TextBox1.Text = ""
10:         If SearchResult = "" Then GoTo 20
            datei4 = 0
            datei5 = 0
            ' datei4 = 1 turns on the size filter when any bound differs from its default of 0 or
            ' 99999.
            If MinSizeX.Text = "0" Then
            Else : datei4 = 1
            End If
            If MinSizeY.Text = "0" Then
            Else : datei4 = 1
            End If
            If MaxSizeX.Text = "99999" Then
            Else : datei4 = 1
            End If
            If MaxSizeY.Text = "99999" Then
            Else : datei4 = 1
            End If
            ' datei5 = 1 turns on the colour filter whenever a colour name is selected.
            If SelColor.Text = "" Then
            Else
                datei5 = 1
            End If
            ' If the folder cannot be read, handler 900 resumes at 20, which skips to the cancel
            ' check and the next folder.
            On Error GoTo 900
            Dim tempdirinfo As New System.IO.DirectoryInfo(ListBox1.Items.Item(Position).ToString)
            Dim tempfiles() As System.IO.FileInfo
            Dim tempdel As System.IO.FileInfo
            tempfiles = tempdirinfo.GetFiles(SearchResult)
            For Each tempdel In tempfiles
                datei1 = tempdel.Name()
                ' Any failure on one file goes to 910, which resumes at 15, so that file is
                ' dropped and the loop goes on with the next one.
                On Error GoTo 910
                If Action.Text = "1" Then
                    If Form4.lang.Text = "1" Then
                        Form12.Label1.Text = "Scanning " & ListBox1.Items.Item(Position).ToString
                    Else
                        Form12.Label1.Text = "Durchsuche " & ListBox1.Items.Item(Position).ToString
                    End If
                    ' tempz1 marks the file as already added to Form4.Dateien; tempz11 marks that
                    ' it passed the size and hidden checks but still awaits the colour test.
                    Dim tempz1 = 0
                    Dim tempz11 = 0
                    If datei4 = 1 Then
                        ' Read through a stream: under Mono, a file name skips the path mapping of "\".
                        PreChecker.Image = Image.FromStream(New IO.FileStream(ListBox1.Items.Item(Position).ToString & datei1, IO.FileMode.Open, IO.FileAccess.Read))
                        ' Both bounds are inclusive: a 1920×1080 image passes Min 1920/1080 and
                        ' Max 1920/1080.
                        If PreChecker.Image.Width >= Int(MinSizeX.Text) And PreChecker.Image.Height >= Int(MinSizeY.Text) Then
                            If PreChecker.Image.Width <= Int(MaxSizeX.Text) And PreChecker.Image.Height <= Int(MaxSizeY.Text) Then
                                ' When the colour filter is also on, adding is deferred to the
                                ' colour section through tempz11.
                                If CheckHidden = 1 Then
                                    If datei5 = 1 Then
                                        tempz11 = 1
                                    Else
                                        Form4.Dateien.Items.Add(ListBox1.Items.Item(Position).ToString & datei1)
                                        tempz1 = 1
                                    End If
                                Else
                                    If (File.GetAttributes(ListBox1.Items.Item(Position).ToString & datei1) And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                                        If datei5 = 1 Then
                                            tempz11 = 1
                                        Else
                                            Form4.Dateien.Items.Add(ListBox1.Items.Item(Position).ToString & datei1)
                                            tempz1 = 1
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If datei5 = 1 Then
                        Dim A As Integer = 0
                        Dim Az As Integer = 0
                        Dim Ap As Integer = 0
                        Dim Au As Integer = 0
                        ' The image is scaled to 100×100 and pixels 1 to 99 on each axis are
                        ' summed, so Au ends at 99×99 = 9801 and A/Au, Az/Au and Ap/Au are the
                        ' mean red, green and blue.
                        Dim oImage As New Bitmap(Image.FromStream(New IO.FileStream(ListBox1.Items.Item(Position).ToString & datei1, IO.FileMode.Open, IO.FileAccess.Read)), 100, 100)
                        Using oGraphic As Graphics = Graphics.FromImage(oImage)
                            Dim colretour As Object
                            For ScanY = 1 To 99 Step 1
                                For ScanX = 1 To 99 Step 1
                                    Au = Au + 1
                                    colretour = oImage.GetPixel(ScanX, ScanY)
                                    A = A + colretour.R
                                    Az = Az + colretour.G
                                    Ap = Ap + colretour.B
                                Next
                            Next
                        End Using
                        Dim tempcol1 As String = ""
                        Dim tempcol2 As String = ""
                        Dim tempcol3 As String = ""
                        Dim tempcolcount As Integer = 0
                        ' Records every channel whose truncated mean is at least 100, from highest
                        ' mean to lowest, with ties in red-green-blue order. Example: means R 180,
                        ' G 120, B 60 give "rot", "grün", "" for tempcol1, tempcol2 and tempcol3.
                        For i2 = 255 To 100 Step -1
                            If i2 = Fix((A) / (Au)) Then
                                If tempcolcount = 0 Then tempcol1 = "rot"
                                If tempcolcount = 1 Then tempcol2 = "rot"
                                If tempcolcount = 2 Then tempcol3 = "rot"
                                tempcolcount = tempcolcount + 1
                            End If
                            If i2 = Fix((Az) / (Au)) Then
                                If tempcolcount = 0 Then tempcol1 = "grün"
                                If tempcolcount = 1 Then tempcol2 = "grün"
                                If tempcolcount = 2 Then tempcol3 = "grün"
                                tempcolcount = tempcolcount + 1
                            End If
                            If i2 = Fix((Ap) / (Au)) Then
                                If tempcolcount = 0 Then tempcol1 = "blau"
                                If tempcolcount = 1 Then tempcol2 = "blau"
                                If tempcolcount = 2 Then tempcol3 = "blau"
                                tempcolcount = tempcolcount + 1
                            End If
                        Next
                        Dim t As Integer = 1
                        ' White and dark use the untruncated means: all three above 184, or all
                        ' three below 72.
                        If SelColor.Text = "weiß" Then
                            If ((A) / (Au)) > 184 And ((Az) / (Au)) > 184 And ((Ap) / (Au)) > 184 Then
                            Else
                                t = 0
                            End If
                        End If
                        If SelColor.Text = "dunkler" Then
                            If ((A) / (Au)) < 72 And ((Az) / (Au)) < 72 And ((Ap) / (Au)) < 72 Then
                            Else
                                t = 0
                            End If
                        End If
                        ' Each named colour accepts only specific rankings of the bright channels;
                        ' a SelColor value that matches none of the names leaves t at 1, so the
                        ' colour test passes.
                        If SelColor.Text = "grün" Then
                            If (tempcol1 = "grün" And tempcol2 = "" And tempcol3 = "") Then
                            Else
                                If (tempcol1 = "grün" And tempcol2 = "blau" And tempcol3 = "") Then
                                Else
                                    If (tempcol1 = "grün" And tempcol2 = "rot" And tempcol3 = "") Then
                                    Else
                                        t = 0
                                    End If
                                End If
                            End If
200:                    End If
                        If SelColor.Text = "gelb" Then
                            If (tempcol1 = "rot" And tempcol2 = "grün" And tempcol3 = "") Then
                            Else
                                If (tempcol1 = "grün" And tempcol2 = "rot" And tempcol3 = "") Then
                                Else
                                    t = 0
                                End If
                            End If
210:                    End If
                        If SelColor.Text = "rot" Then
                            If (tempcol1 = "rot" And tempcol2 = "" And tempcol3 = "") Then
                            Else
                                If (tempcol1 = "rot" And tempcol2 = "blau" And tempcol3 = "") Then
                                Else
                                    If (tempcol1 = "blau" And tempcol2 = "rot" And tempcol3 = "") Then
                                    Else
                                        t = 0
                                    End If
                                End If
                            End If
220:                    End If
                        If SelColor.Text = "blau" Then
                            If (tempcol1 = "blau" And tempcol2 = "" And tempcol3 = "") Then
                            Else
                                If (tempcol1 = "blau" And tempcol2 = "grün" And tempcol3 = "") Then
                                Else
                                    If (tempcol1 = "grün" And tempcol2 = "blau" And tempcol3 = "") Then
                                    Else
                                        t = 0
                                    End If
                                End If
                            End If
230:                    End If
                        If SelColor.Text = "orange" Then
                            If (tempcol1 = "rot" And tempcol2 = "grün" And tempcol3 = "") Then
                            Else
                                If (tempcol1 = "grün" And tempcol2 = "rot" And tempcol3 = "") Then
                                Else
                                    t = 0
                                End If
                            End If
240:                    End If
                        If SelColor.Text = "cyan" Then
                            If (tempcol1 = "blau" And tempcol2 = "grün" And tempcol3 = "") Then
                            Else
                                If (tempcol1 = "grün" And tempcol2 = "blau" And tempcol3 = "") Then
                                Else
                                    t = 0
                                End If
                            End If
250:                    End If
                        If SelColor.Text = "violett" Then
                            If (tempcol1 = "rot" And tempcol2 = "blau" And tempcol3 = "") Then
                            Else
                                If (tempcol1 = "blau" And tempcol2 = "rot" And tempcol3 = "") Then
                                Else
                                    t = 0
                                End If
                            End If
260:                    End If

                        ' With the size filter on, a colour match is added only if the size and
                        ' hidden checks already set tempz11; otherwise the hidden check is applied
                        ' here.
                        If t = 1 And tempz1 = 0 Then
                            If datei4 = 1 Then
                                If tempz11 = 1 Then
                                    Form4.Dateien.Items.Add(ListBox1.Items.Item(Position).ToString & datei1)
                                    tempz1 = 1
                                End If
                            Else
                                If CheckHidden = 1 Then
                                    Form4.Dateien.Items.Add(ListBox1.Items.Item(Position).ToString & datei1)
                                    tempz1 = 1
                                Else
                                    If (File.GetAttributes(ListBox1.Items.Item(Position).ToString & datei1) And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                                        Form4.Dateien.Items.Add(ListBox1.Items.Item(Position).ToString & datei1)
                                        tempz1 = 1
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' With no filter active, every enumerated file goes through the hidden check
                    ' alone.
                    If datei4 = 1 Or datei5 = 1 Then
                    Else
                        If tempz1 <> 1 Then
                            If CheckHidden = 1 Then
                                Form4.Dateien.Items.Add(ListBox1.Items.Item(Position).ToString & datei1)
                            Else
                                If (File.GetAttributes(ListBox1.Items.Item(Position).ToString & datei1) And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                                    Form4.Dateien.Items.Add(ListBox1.Items.Item(Position).ToString & datei1)
                                End If
                            End If
                        End If
                    End If
18:             End If
                ' Import mode: when Form11.CheckBox1 is checked, only files whose modification
                ' date (FileDateTime) is today are announced and copied.
                If Action.Text = "2" Then
                    If Form11.CheckBox1.Checked = True Then
                        If (DateAndTime.Day(FileSystem.FileDateTime(ListBox1.Items.Item(Position).ToString & datei1)) = DateAndTime.Day(Today)) And (Month(FileSystem.FileDateTime(ListBox1.Items.Item(Position).ToString & datei1)) = Month(Today)) And (Year(FileSystem.FileDateTime(ListBox1.Items.Item(Position).ToString & datei1)) = Year(Today)) Then
                            If Form4.lang.Text = "1" Then
                                Form12.Label1.Text = "Importing " & ListBox1.Items.Item(Position).ToString & datei1 & "..."
                            Else
                                Form12.Label1.Text = "Importiere " & ListBox1.Items.Item(Position).ToString & datei1 & "..."
                            End If
                            Form12.Refresh()
                        End If
                    Else
                        If Form4.lang.Text = "1" Then
                            Form12.Label1.Text = "Importing " & ListBox1.Items.Item(Position).ToString & datei1 & "..."
                        Else
                            Form12.Label1.Text = "Importiere " & ListBox1.Items.Item(Position).ToString & datei1 & "..."
                        End If
                        Form12.Refresh()
                    End If
                    Dim d1 As String = ""
                    ' Scans backwards for the last "." to take the extension. Example: "IMG.1.JPG"
                    ' gives "JPG"; a name without a dot gives "", so the copy ends in ".".
                    For d = Len(datei1) To 1 Step -1
                        If Strings.Right(Strings.Left(datei1, d), 1) = "." Then
                            d1 = Strings.Right(datei1, Len(datei1) - d)
                            Exit For
                        End If

                    Next
                    ' Copy errors are not sent to 910 here; they surface through the existence
                    ' check after the copy.
                    On Error Resume Next
                    If Form11.CheckBox1.Checked = True Then
                        If (DateAndTime.Day(FileSystem.FileDateTime(ListBox1.Items.Item(Position).ToString & datei1)) = DateAndTime.Day(Today)) And (Month(FileSystem.FileDateTime(ListBox1.Items.Item(Position).ToString & datei1)) = Month(Today)) And (Year(FileSystem.FileDateTime(ListBox1.Items.Item(Position).ToString & datei1)) = Year(Today)) Then
                            ImportCnt = ImportCnt + 1
                            ' The target is TempField plus the Form11.TextBox2 prefix plus a
                            ' five-digit number, overwriting any file of that name. Example:
                            ' ImportCnt 42 and extension "jpg" give prefix & "00042.jpg".
                            FileIO.FileSystem.CopyFile(ListBox1.Items.Item(Position).ToString & datei1, TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & d1, True)
                            ' A missing target counts as a failure and is reported through
                            ' Form12.setFehler; any success resets the run of failures.
                            If IO.File.Exists(TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & d1) = False Then
                                failCnt = failCnt + 1
                                Form12.setFehler()
                            Else
                                failCnt = 0
                            End If
                        End If
                    Else
                        ImportCnt = ImportCnt + 1
                        FileIO.FileSystem.CopyFile(ListBox1.Items.Item(Position).ToString & datei1, TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & d1, True)
                        If IO.File.Exists(TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & d1) = False Then
                            failCnt = failCnt + 1
                            Form12.setFehler()
                        Else
                            failCnt = 0
                        End If
                    End If
                    ' After seven consecutive failures, and for each further failure,
                    ' Form12.setFehler2 is called as well.
                    If failCnt >= 7 Then
                        Form12.setFehler2()
                    End If
                    On Error GoTo 910
                End If
15:             If CancelSearch.Text = "1" Then
                    GoOn.Text = "1"
                    Form3.SetCrawlingDone()
                    Exit Sub
                End If
                GoTo 16
910:            Resume 15
16:             AzCheck = AzCheck + 1
                If AzCheck = 3 Then AzCheck = 0
                If AzCheck = 0 Then
                    My.Application.DoEvents()
                End If
            Next
            ' After the files for one pattern, control returns to 5 to take the next pattern from
            ' TextBox1.
            GoTo 5
20:         If CancelSearch.Text = "1" Then
                GoOn.Text = "1"
                Form3.SetCrawlingDone()
                Exit Sub
            End If
            GoTo 21
900:        Resume 20
21:         My.Application.DoEvents()
        Next
        ' Rewrites each found path so the number inside the first "(" and the following ")" of the
        ' file name is left-padded with "?" to 20 characters while it is held in Dateien_Sort.
        Form4.Dateien_Sort.Items.Clear()
        For i = 0 To Form4.Dateien.Items.Count - 1
            datei6 = Form4.Dateien.Items(i).ToString
            datei2 = InStrRev(datei6, "\")
            ' Only names with "(" followed by a digit are rewritten; StartPos searches from the
            ' last "\", so parentheses in folder names are not used.
            If InStr(datei2, datei6, "(0", CompareMethod.Text) > 0 Or InStr(datei6, "(1", CompareMethod.Text) > 0 Or InStr(datei6, "(2", CompareMethod.Text) > 0 Or InStr(datei6, "(3", CompareMethod.Text) > 0 Or InStr(datei6, "(4", CompareMethod.Text) > 0 Or InStr(datei6, "(5", CompareMethod.Text) > 0 Or InStr(datei6, "(6", CompareMethod.Text) > 0 Or InStr(datei6, "(7", CompareMethod.Text) > 0 Or InStr(datei6, "(8", CompareMethod.Text) > 0 Or InStr(datei6, "(9", CompareMethod.Text) > 0 Then
                StartPos = 0
                StartPos = InStr(datei2, datei6, "(", CompareMethod.Text)
                EndPos = 0
                EndPos = InStr(StartPos, datei6, ")", CompareMethod.Text)
                If StartPos > 0 And EndPos > 0 And EndPos > StartPos Then
                    ' Example: "C:\a\b (12).jpg" becomes "C:\a\b (" + 18 "?" + "12).jpg". A number
                    ' part of 20 or more characters is left unpadded.
                    datei3 = Strings.Left(datei6, StartPos)
                    NumberPart = Strings.Right(Strings.Left(datei6, EndPos - 1), EndPos - StartPos - 1)
                    For i2 = 1 To 20 - Len(NumberPart)
                        NumberPart = "?" & NumberPart
                    Next
                    datei6 = datei3 & NumberPart & Strings.Right(datei6, Len(datei6) - EndPos + 1)
                End If
            End If
            Form4.Dateien_Sort.Items.Add(datei6)
        Next
        Form4.Dateien.Items.Clear()
        ' Form4.Dateien is refilled from Dateien_Sort with every "?" removed, which restores the
        ' padded names to their stored form.
        For i = 0 To Form4.Dateien_Sort.Items.Count - 1
            datei6 = Form4.Dateien_Sort.Items.Item(i).ToString
            datei6 = datei6.Replace("?", "")
            Form4.Dateien.Items.Add(datei6)
        Next
        ' Setting CancelSearch to "1" also marks the search as finished for callers that check it.
        CancelSearch.Text = "1"
        Form3.SetCrawlingDone()
    End Sub
    ''' <summary>
    ''' Entry point: prepares the counters, builds the folder list under dirPath and then runs
    ''' SecondB. It does nothing but close Form3 when ListBox1, ListBox2 or lstFoundFiles still hold
    ''' items.
    ''' </summary>
    Public Sub cmdSearch()
        Dim dirListing As String
        Dim d2 As String
        Dim i As Object
        On Error Resume Next
        CancelSearch.Text = "0"

        If Action.Text = "2" Then
            ' When the target folder already holds files with the prefix, every number 00000 to
            ' 99999 is probed and ImportCnt ends at the highest one found. Example: an existing
            ' prefix & "00003.jpg" makes the next copy 00004.
            Dim ImportCheck = Dir(TempField.Text & Form11.TextBox2.Text & "*.*", FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)
            If Len(ImportCheck) > 0 Then
                For I7 = 0 To 99999
                    d2 = ""
                    d2 = Dir(TempField.Text & Form11.TextBox2.Text & Format(I7, "00000") & "*.*", FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)
                    If Len(d2) > 0 Then
                        ImportCnt = I7
                    End If
                Next
            End If
        End If
        Form4.Dateien.Items.Clear()
        DirCnt = 0
        DelCntV = 0
        DelCnt.Text = "0"
        failCnt = 0
        If ListBox1.Items.Count > 0 Then
            Form3.Close()
            Exit Sub
        End If
        If ListBox2.Items.Count > 0 Then
            Form3.Close()
            Exit Sub
        End If
        If lstFoundFiles.Items.Count > 0 Then
            Form3.Close()
            Exit Sub
        End If
        ' Waits one Timer1 interval while keeping the UI responsive; Timer1_Tick clears Enabled,
        ' which ends the loop.
        Timer1.Enabled = True
        Do
            My.Application.DoEvents()
        Loop While Timer1.Enabled = True
        ' dirPath gets a trailing "\" because AddAndScan compares prefixes against it and folder
        ' names are appended to it.
        ConversionField.Text = dirPath.Text
        ConversionField.SelectionStart = Len(dirPath.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else : dirPath.Text = dirPath.Text & "\"
        End If
        ' A single leading ";" is removed so SecondB's first pattern is not empty.
        txtSearchSpec.SelectionStart = 0
        txtSearchSpec.SelectionLength = 1
        If txtSearchSpec.SelectedText = ";" Then
            txtSearchSpec.SelectedText = ""
        End If
        txtSearchSpec.SelectionLength = 0
        ' ListBox1 is emptied and seeded with the root, so SecondB also searches dirPath itself.
        ListBox1.Items.Clear()
        ListBox1.Items.Add(dirPath.Text)
        dirListing = dirPath.Text
        ScanDir(dirListing)
        ' ScanDir appends to ListBox1 while i walks it, so folders are visited breadth-first until
        ' i reaches the last entry.
        i = 0
        Do
10:         i = i + 1
            ' If the root has no subfolders, index 1 does not exist; On Error Resume Next skips
            ' this call and the loop condition ends the walk.
            ScanDir(ListBox1.Items.Item(i).ToString)
            My.Application.DoEvents()
            If CancelSearch.Text = "1" Then
                GoOn.Text = "1"
                Form3.SetCrawlingDone()
                Exit Sub
            End If
        Loop Until i >= ListBox1.Items.Count - 1
20:     SecondB()
    End Sub

    ''' <summary>
    ''' Disabling the timer on its first tick ends the waiting loop in cmdSearch.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
    End Sub

    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
