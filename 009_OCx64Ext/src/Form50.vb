' Runs a duplicate-file search and shows the result in Form51. Timer1_Tick does the whole job in
' one pass. It calls Form3's search with the folder and pattern from Form49, then reads the
' name|path lines back from a temp file in WorkDir. It sorts them, keeps only entries whose file
' name occurs more than once, and fills Form51's list with size, type, date, description and icon.
' Button1 sets the shared abbruch flag, which Timer1_Tick checks between stages, while initForm,
' Timer2 and FormClosing keep and remove an HH:MM timestamp in the registry.
Imports System.IO

Public Class Form50
    ''' <summary>
    ''' Cancel flag: 0 while running, 1 once Button1 is clicked; initForm resets it and Timer1_Tick
    ''' checks it after each stage.
    ''' </summary>
    Dim abbruch = 0
    ''' <summary>
    ''' Last HH:MM value written to the registry, so Timer2 writes only when the minute changes.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' Ends in a backslash so the temp file names can be appended directly.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform" & "\" & "User" & "\"

    Public Sub initForm()
        abbruch = 0
        If Form1.lang.Text = "1" Then
            Me.Text = "Find Multiple Existing Files"
            Me.Button1.Text = "Cancel"
            Me.Label1.Text = "Scanning..."
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        ' The first five characters of TimeString give HH:MM, stored under Timestamp/multiple and
        ' refreshed later by Timer2.
        lastTS = Microsoft.VisualBasic.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)
    End Sub


    Sub fileOpSecurity()
        ' Delete errors are ignored; the second FileExists check is what catches a temp file that
        ' could not be removed.
        On Error Resume Next
        If My.Computer.FileSystem.FileExists(WorkDir & "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(WorkDir & "~fileop.tmp") Then
            My.Computer.FileSystem.DeleteFile(WorkDir & "~fileop0.tmp")
            My.Computer.FileSystem.DeleteFile(WorkDir & "~fileop.tmp")
            ' If either temp file survives deletion, the whole application is shut down instead of
            ' running the search against it.
            If My.Computer.FileSystem.FileExists(WorkDir & "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(WorkDir & "~fileop.tmp") Then
                If Form1.lang.Text = "1" Then
                    MsgBox("An error occurred. Operation Center must be closed as a precaution.", vbCritical + vbOKOnly, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", vbCritical + vbOKOnly, Me.Text)
                End If
                Application.Exit()
            End If
        End If
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim Ptype As String
        Dim Psize As String
        Dim Pfrm_date As String
        Dim pathEx As Integer
        Dim PDescr As String
        Dim tempvg As String
        Dim fps As String
        Dim maxi As Integer
        Dim fileIcon As System.Drawing.Icon
        Dim fastRead As Integer
        Dim fullDate As Integer
        Dim pathImage As ImageList
        Dim PSort As String
        Dim Pfrm_Order As String
        Dim file As IO.FileInfo
        Dim pathArr As Array
        Dim pathMult() As String
        Dim tempContent As String
        Dim anf As Integer
        Dim pathMultArr() As String
        Dim Lupath As String
        Dim LFName As String

        ' Timer1 disables itself so the scan runs once per enable, and Timer2 keeps the timestamp
        ' current while it runs.
        Timer1.Enabled = False
        Timer2.Enabled = True
        fileOpSecurity()
        ' DoEvents lets a Button1 click be processed; each abbruch check jumps to label 20, which
        ' reports the cancel and exits.
        Application.DoEvents
        If abbruch = 1 Then GoTo 20

        ' Channel 9 stays open for output across the Form3 search call, after the "_?????" line is
        ' written. Form3 gets the folder (forced to end in a backslash), the pattern and Action
        ' "10" before its search runs.
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Output)
            PrintLine(9, "_?????")
            Form3.Close()
            Form3.dirPath.Text = Form49.TextBox1.Text
            If Microsoft.VisualBasic.Right(Form3.dirPath.Text, 1) <> "\" Then
                Form3.dirPath.Text = (Form3.dirPath.Text & "\")
            End If
            Form3.txtSearchSpec.Text = Form49.TextBox2.Text
            Form3.Action.Text = "10"
            Call Form3.cmdSearch_Click(Me, e)
        FileClose(9)
        Application.DoEvents
        If abbruch = 1 Then GoTo 20

        ' This first pass only counts lines so the array can be sized.
        maxi = 0
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Input)
        Do While Not EOF(9)
            tempvg = LineInput(9)
            maxi = maxi + 1
        Loop
        FileClose(9)
        Application.DoEvents
        If abbruch = 1 Then GoTo 20

        ' ReDim gives maxi+1 slots (0 to maxi), while the second pass fills 0 to anf-1 from the
        ' same lines, so one slot stays Nothing.
        ReDim pathMult(maxi)
        anf = 0
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Input)
        Do While Not EOF(9)
            pathMult(anf) = LineInput(9)
            anf = anf + 1
        Loop
        FileClose(9)

        ' The Font_Size setting defaults to 8. A font two points larger sizes the measuring
        ' control, and the icons get its height divided by 1.2, e.g. 24 gives 20-pixel icons.
        fps = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        Form1.iconSizeMeasure.Font = New System.Drawing.Font(Form51.ListView1.Font.Name, fps + 2)

        pathImage = New ImageList
        pathImage.ColorDepth = ColorDepth.Depth32Bit
        Form51.ListView1.SmallImageList = pathImage
        pathImage.ImageSize = New System.Drawing.Size(Fix(Form1.iconSizeMeasure.Height / 1.2), Fix(Form1.iconSizeMeasure.Height / 1.2))

        If Form1.lang.Text = "1" Then
            Me.Label1.Text = "Creating the list of multiple existing files..."
        Else
            Me.Label1.Text = "Die Liste mehrfach vorhandener Dateien wird erstellt..."
        End If
        Application.DoEvents
        If abbruch = 1 Then GoTo 20

        ' Sorting the whole "name|path" strings puts entries with the same file name side by side,
        ' which the adjacent-pair loop below relies on.
        Array.Sort(pathMult)
        Application.DoEvents
        If abbruch = 1 Then GoTo 20

        tempContent = ""
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Output)
        ' Each entry is compared with the one before it by name, ignoring case. On a match, the
        ' previous entry is written unless LFName shows its group was already started, then the
        ' current one is written. Example: a|C:\, a|D:\, a|E:\ writes C and D at the first match,
        ' then only E.
        For vcZ = 1 To anf
            pathArr = pathMult(vcZ - 1).Split("|")
            pathMultArr = pathMult(vcZ).Split("|")
            If LCase(pathArr(0).ToString) = LCase(pathMultArr(0).ToString) Then
                If LCase(LFName) = LCase(pathMultArr(0).ToString) Then
                Else
                    PrintLine(9, pathArr(0).ToString + "|" + pathArr(1).ToString)
                End If
                LFName = pathMultArr(0).ToString
                ' For the first pair, the current entry is written only when the entry after it
                ' has the same name as well.
                If vcZ = 1 Then
                    If LCase(pathMult(1).Split("|")(0)) = LCase(pathMult(2).Split("|")(0)) Then
                    Else
                        GoTo 5
                    End If
                End If
                PrintLine(9, pathMultArr(0).ToString + "|" + pathMultArr(1).ToString)
5:
            End If
        Next
        FileClose(9)
        Application.DoEvents
        If abbruch = 1 Then GoTo 20

        fullDate = 0
        ' Fast_read skips per-file icon extraction so rows use the "Datei" icon; Full_Date
        ' switches dates to dd/MM/yyyy.
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then fastRead = 1 Else fastRead = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then fullDate = 1

        If fastRead = 0 Then
            ' The File_ext icon serves as the generic "Datei" icon and for .ico, and File_ext.bmp
            ' for .bmp and .dib, so those types never extract from the listed files.
            fileIcon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath + "\File_ext")
            pathImage.Images.Add("Datei", fileIcon)
            pathImage.Images.Add(".ico", fileIcon)
            fileIcon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath + "\File_ext.bmp")
            pathImage.Images.Add(".bmp", fileIcon)
            pathImage.Images.Add(".dib", fileIcon)
        Else
            fileIcon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath + "\File_ext")
            pathImage.Images.Add("Datei", fileIcon)
        End If

        pathEx = 0
        ' The temp file now holds only duplicates; rows whose file no longer exists are skipped.
        Form51.ListView1.Items.Clear()
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Input)
        Do While Not EOF(9)
            tempContent = LineInput(9)
            pathMultArr = tempContent.Split("|")
            file = Nothing
            file = My.Computer.FileSystem.GetFileInfo(pathMultArr(1).ToString + pathMultArr(0).ToString)
            If file Is Nothing OrElse Not file.Exists Then Continue Do
            If file.Extension = "" Then
                If Form1.lang.Text = "1" Then Ptype = "File" Else Ptype = "Datei"
            Else
                ' The type is the extension without its dot, uppercased, e.g. ".txt" gives "TXT
                ' file", which the next lines turn into a friendlier name.
                If Form1.lang.Text = "1" Then Ptype = Microsoft.VisualBasic.UCase(Microsoft.VisualBasic.Right(file.Extension, Len(file.Extension) - 1)) + " file" Else Ptype = Microsoft.VisualBasic.UCase(Microsoft.VisualBasic.Right(file.Extension, Len(file.Extension) - 1)) + "-Datei"
            End If
            If Form1.lang.Text = "1" Then
                If Ptype = "TXT file" Then Ptype = "Text file"
                If Ptype = "EXE file" Then Ptype = "Application"
                If Ptype = "LNK file" Then Ptype = "Shortcut"
            Else
                If Ptype = "TXT-Datei" Then Ptype = "Textdatei"
                If Ptype = "EXE-Datei" Then Ptype = "Anwendung"
                If Ptype = "LNK-Datei" Then Ptype = "Verknüpfung"
            End If
            ' Size shows with thousands separators. PSort pads to 20 digits and Pfrm_Order uses
            ' yyyyMMddHHmmss so columns 8 and 9 sort correctly as text.
            Psize = file.Length.ToString("n0")
            PDescr = getDescrFromFile(pathMultArr(1).ToString, pathMultArr(0).ToString)
            ' Once any file has a description, pathEx stays 1 and decides at the end whether
            ' column 5 is shown.
            If Len(PDescr) > 0 Then pathEx = 1
            PSort = file.Length.ToString("D20")
            Pfrm_date = FormatDateTime(file.LastWriteTime, vbShortDate) + " " + FormatDateTime(file.LastWriteTime, vbShortTime)
            If fullDate = 1 Then Pfrm_date = file.LastWriteTime.ToString("dd/MM/yyyy") + " " + FormatDateTime(file.LastWriteTime, vbShortTime)
            Pfrm_Order = file.LastWriteTime.ToString("yyyyMMddHHmmss")
            Lupath = "app_"
            If fastRead = 0 Then
                ' .exe and .lnk icons are cached per file under prefix + name + full-path length,
                ' e.g. "app_setup.exe20"; other types share one icon per lowercase extension.
                If file.Extension.ToLower = ".exe" Or file.Extension.ToLower = ".lnk" Then
                    If file.Extension.ToLower = ".lnk" Then Lupath = "lnk_"
                    If Not pathImage.Images.ContainsKey(Lupath + file.Name + Len(file.FullName).ToString) Then
                        fileIcon = Icon.ExtractAssociatedIcon(file.FullName)
                        pathImage.Images.Add(Lupath + file.Name + Len(file.FullName).ToString, fileIcon)
                    End If
                Else
                    If Not pathImage.Images.ContainsKey(file.Extension.ToLower) Then
                        fileIcon = Icon.ExtractAssociatedIcon(file.FullName)
                        pathImage.Images.Add(file.Extension.ToLower, fileIcon)
                    End If
                End If
            End If
            ' The image key must match one added above; fast mode and files without an extension
            ' use "Datei".
            If fastRead = 1 Then
                Form51.ListView1.Items.Add(New ListViewItem({pathMultArr(0).ToString, pathMultArr(1).ToString, Psize, Ptype, Pfrm_date, PDescr, "", "", PSort, Pfrm_Order, "", ""}, "Datei"))
            ElseIf file.Extension = "" Then
                Form51.ListView1.Items.Add(New ListViewItem({pathMultArr(0).ToString, pathMultArr(1).ToString, Psize, Ptype, Pfrm_date, PDescr, "", "", PSort, Pfrm_Order, "", ""}, "Datei"))
            ElseIf file.Extension.ToLower = ".exe" Or file.Extension.ToLower = ".lnk" Then
                Form51.ListView1.Items.Add(New ListViewItem({pathMultArr(0).ToString, pathMultArr(1).ToString, Psize, Ptype, Pfrm_date, PDescr, "", "", PSort, Pfrm_Order, "", ""}, Lupath + file.Name + Len(file.FullName).ToString))
            Else
                Form51.ListView1.Items.Add(New ListViewItem({pathMultArr(0).ToString, pathMultArr(1).ToString, Psize, Ptype, Pfrm_date, PDescr, "", "", PSort, Pfrm_Order, "", ""}, file.Extension.ToLower))
            End If
        Loop
        FileClose(9)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~fileop.tmp")
        Application.DoEvents
        ' Clearing abbruch before label 20 lets a finished run fall through to the list display.
        abbruch = 0
20:
        ' Cancelling ends the whole application, not just this form.
        If abbruch = 1 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", vbCritical + vbOKOnly, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", vbCritical + vbOKOnly, Me.Text)
            End If
            Application.Exit()
            Exit Sub
        End If

        ' Column 5 gets 300 pixels scaled by dpiMeasure width / 100 when above 100 (150 gives
        ' 450). Otherwise it is hidden and its space goes to the name and path columns.
        If pathEx = 1 Then
            Form51.ListView1.Columns(5).Width = 300
            If Form1.dpiMeasure.Width > 100 Then Form51.ListView1.Columns(5).Width *= (Form1.dpiMeasure.Width / 100)
        Else
            Form51.ListView1.Columns(0).Width = Form51.ListView1.Columns(0).Width + 100
            Form51.ListView1.Columns(1).Width = Form51.ListView1.Columns(1).Width + 100
            Form51.ListView1.Columns(5).Width = 0
        End If
        Me.Hide()
        Timer2.Enabled = False
        ' With no results, the file actions in Form51's menu are disabled before it opens modally.
        If Form51.ListView1.Items.Count = 0 Then
            Form51.ÖffnenToolStripMenuItem.Enabled = False
            Form51.ÖffnenmitToolStripMenuItem.Enabled = False
            Form51.KopierenToolStripMenuItem.Enabled = False
            Form51.LöschenToolStripMenuItem.Enabled = False
            Form51.UmbenennenToolStripMenuItem.Enabled = False
        End If
        Form51.initForm()
        Form51.ShowDialog()
    End Sub

    Private Sub Form50_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
        Timer2.Enabled = False
        ' Removes the timestamp value that initForm and Timer2 maintain.
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "multiple")
    End Sub

    Private Sub Form50_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
        ' Also raises Form3's own CancelSearch flag, not only the stage checks here.
        Form3.CancelSearch.Text = "1"
    End Sub

    ''' <summary>
    ''' Descriptions.oc in the folder holds alternating name and description lines. The function
    ''' returns the description whose name matches dn ignoring case, or "" if the file is missing,
    ''' empty or has no match. path must end in a backslash.
    ''' </summary>
    Public Function getDescrFromFile(path As String, dn As String)
        On Error Resume Next
        Dim Descr As String
        Dim Ftemp As String
        Descr = ""
        If My.Computer.FileSystem.FileExists(path + "Descriptions.oc") = False Then Return (Descr)
        FileOpen(1, path + "Descriptions.oc", OpenMode.Input)
        Do While Not EOF(1)
            If LOF(1) = 0 Then Exit Do
            Ftemp = LineInput(1)
            ' A final name line with no description after it ends the scan.
            If EOF(1) Then Exit Do
            Descr = LineInput(1)
            If LCase(Ftemp) = LCase(dn) Then GoTo 10
        Loop
        ' Reached only without a match, so the last description read is discarded.
        Descr = ""
10:
        FileClose(1)
20:
        Return (Descr)
    End Function

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Writes only when HH:MM changes, so the registry is touched at most once a minute.
        If lastTS = Microsoft.VisualBasic.Left(TimeString, 5) Then Exit Sub
        lastTS = Microsoft.VisualBasic.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)
    End Sub

End Class
