' Lists an FTP directory into ListView2 with item counts and a size summary, starts an upload of
' the local files selected in ListView1, and renames local items edited in place in ListView1.
' EinlesenServer records the server path in secPath1 before it sends the request and calls
' secPathCheck at the end, which closes the application if either displayed path no longer matches
' its recorded value. Sort state is shared through LastColumn2, LastColumnSO2 and the FTP_Sort2
' setting, and connection state through serverFail and connectionWasHere. Every procedure uses On
' Error Resume Next, so a failing statement is skipped instead of ending the routine.
Imports System.IO
Imports System.Net
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub buttonUpload_MouseDown(sender As Object, e As MouseEventArgs) Handles buttonUpload.MouseDown
        On Error Resume Next
        ' Only the left button starts an upload, so a right-click can open a menu without starting
        ' a transfer.
        If e.Button <> MouseButtons.Left Then Exit Sub
        hideMenus()
        Form3.Fenster_Copy.Text = Form3.Fenster.Text
        Dim FoldersInSelection As Integer = 0
        Dim chkNr As Integer
        ' Clears the selection on the ".." parent entry so it is never sent to the upload dialog;
        ' Exit For is safe because the list holds only one such entry, and removing it shrinks
        ' SelectedItems.
        For chkNr = 0 To ListView1.SelectedItems.Count - 1
            If ListView1.SelectedItems.Item(chkNr).Text = ".." Then
                ListView1.SelectedItems.Item(chkNr).Selected = False
                Exit For
            End If
        Next chkNr
        For chkNr = 0 To ListView1.SelectedItems.Count - 1
            ' Each selected name is joined directly to the local path, so locationLocal is
            ' expected to already end with a separator.
            If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems.Item(chkNr).Text) = True Then
                FoldersInSelection = 1
            End If
        Next chkNr
        ' The count is checked after ".." was deselected, so selecting only ".." ends here without
        ' a message.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        If FoldersInSelection = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Only files can be copied, no folders.", MsgBoxStyle.Information, "Copy")
            Else
                MsgBox("Es können nur Dateien kopiert werden, keine Ordner.", MsgBoxStyle.Information, "Kopieren")
            End If
            Exit Sub
        End If
        ' Form6 is set up in mode 0 before ShowDialog, so the upload runs modally and this handler
        ' waits until the dialog closes.
        Form6.initForm(0)
        Form6.ShowDialog()
    End Sub
    Public Sub EinlesenServer()
        On Error Resume Next
        Dim TotalSize As String
        Dim FolderCounter As Integer = 0
        Dim FileCounter As Integer = 0
        Dim FileSizeTemp As Long = 0
        Dim FileSizeTemp2 As String = 0
        Dim FileSizeTempTotal As Long = 0
        Dim temp As String
        Dim strDuration As String
        Dim Folder As String
        Dim SortCol2 As Boolean
        Dim Splitstr() As String
        Dim Anzahl As Long
        Me.Cursor = Cursors.WaitCursor
        ' The path is stored before the request so that secPathCheck at the end can detect a
        ' change to locationServer during the listing.
        secPath1 = Form3.locationServer.Text
        HeaderTitle2.Text = Form3.locationServer.Text
        HeaderTitle2.Refresh()
        Status2.Text = ""
        Status2.Refresh()
        Dim il As New ImageList
        il.ColorDepth = ColorDepth.Depth32Bit
        ' A fresh ImageList is attached first and the old one is disposed afterwards, so ListView2
        ' never points at a disposed list.
        Dim oldIl As ImageList = ListView2.SmallImageList
        ListView2.SmallImageList = il
        If oldIl IsNot Nothing AndAlso oldIl IsNot il Then oldIl.Dispose()
        Form3.iconSizeMeasure.Font = ListView2.Font
        ' Icon size follows the list font: a measured label height of 24 pixels gives 24 / 1.2 =
        ' 20, so the icons are 20 by 20.
        il.ImageSize = New Size(CInt(Fix(Form3.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form3.iconSizeMeasure.Height / 1.2)))
        Dim ico As System.Drawing.Icon
        ico = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\Folder.ico")
        il.Images.Add("Ordner", ico)
        ico.Dispose()
        ico = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
        il.Images.Add("Datei", ico)
        ico.Dispose()
        ListView2.Items.Clear()
        ' The header and scrolling stay off while the list is filled and are turned back on near
        ' the end.
        If ListView2.View = View.Details Then
            ListView2.HeaderStyle = ColumnHeaderStyle.None
        End If
        ListView2.Scrollable = False
        ListView2.Refresh()
        Dim CMD As Integer
        CMD = 0
        ' A value of 99 marks a reversed order; in that case CMD is set so that the reversal is
        ' reapplied after the new items are loaded.
        If LastColumnSO2 = 99 Then
            'from backwards to normal
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 1 Then
                LastColumnSO2 = 0
                LastColumn2 = 1
                ListView2.ListViewItemSorter = New ListViewItemComparer(4)
                CMD = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 2 Then
                LastColumnSO2 = 0
                LastColumn2 = 2
                ListView2.ListViewItemSorter = New ListViewItemComparer(2)
                CMD = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 4 Then
                LastColumnSO2 = 0
                LastColumn2 = 4
                ListView2.ListViewItemSorter = New ListViewItemComparer(3)
                CMD = 1
            End If
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 1 Then
                LastColumn2 = 1
                ListView2.ListViewItemSorter = New ListViewItemComparer(4)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 2 Then
                LastColumn2 = 2
                ListView2.ListViewItemSorter = New ListViewItemComparer(2)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 4 Then
                LastColumn2 = 4
                ListView2.ListViewItemSorter = New ListViewItemComparer(3)
            End If
        End If
        Dim request As FtpWebRequest
        request = WebRequest.Create(Form2.ComboBox1.Text & Form3.locationServer.Text)
        request.Credentials = New NetworkCredential(Form2.TextBox2.Text, Form2.TextBox4.Text)
        request.Method = WebRequestMethods.Ftp.ListDirectoryDetails

        If Form2.CheckBox2.Checked = False Then
            request.UsePassive = False
        Else
            request.UsePassive = True
        End If
        ' Err is cleared just before the request, so Err.Number afterwards reflects only
        ' GetResponse and the stream setup.
        Err.Clear()
        Dim response As WebResponse = request.GetResponse()
        Dim reader As StreamReader = New StreamReader(response.GetResponseStream())
        If Err.Number > 0 Then
            ' After one failure has been flagged through serverFail, later failures exit silently
            ' without another message.
            If serverFail = 1 Then
                serverFail = 2
            End If
            If serverFail = 2 Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            Else
                Me.Cursor = Cursors.Arrow
                ' connectionWasHere is set only after a listing succeeds, so it separates a
                ' dropped connection from a first connection that never worked.
                If connectionWasHere = 1 Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("The connection to the FTP server was interrupted. Check your Internet connection.", MsgBoxStyle.Critical, Me.Text)
                    Else
                        MsgBox("Die Verbindung zum FTP-Server wurde unterbrochen. Prüfen Sie Ihre Internetverbindung.", MsgBoxStyle.Critical, Me.Text)
                    End If
                    Exit Sub
                Else
                    If Form3.lang.Text = "1" Then
                        MsgBox("A connection to the FTP server could not be established. Check the Internet connection and if the access detail is correct.", MsgBoxStyle.Critical, Me.Text)
                    Else
                        MsgBox("Es konnte keine Verbindung zum FTP-Server hergestellt werden. Prüfen Sie, ob eine Internetverbindung besteht und die Zugangsdaten korrekt sind.", MsgBoxStyle.Critical, Me.Text)
                    End If
                End If
                If Len(Form2.TextBox1.Text) > 0 And Strings.Right(Form2.ComboBox1.Text, Len(Form2.TextBox1.Text) + 1) = (":" & Form2.TextBox1.Text) Then
                    Form2.ComboBox1.Text = Strings.Left(Form2.ComboBox1.Text, Len(Form2.ComboBox1.Text) - Len(Form2.TextBox1.Text) - 1)
                End If
                Form2.unsetWentThruOK()
                Form2.Show()
                Exit Sub
            End If
        End If

        Dim line As String
        Dim Zeilen As New List(Of String)
        ' All lines are read into Zeilen first, so the response can be closed before any parsing
        ' starts.
        line = reader.ReadLine()
        While (line IsNot Nothing)
            Zeilen.Add(line)
            line = reader.ReadLine()
        End While
        reader.Close()
        response.Close()
        Dim x, y, z As Integer
        ' A ".." entry is added for any server path longer than one character, meaning every level
        ' below the root.
        If Len(Form3.locationServer.Text) > 1 Then
            If Form3.lang.Text = "1" Then
                ListView2.Items.Add(New ListViewItem(New String() _
                {"..", "", "Folder", "", "", "", ""}, "Ordner"))
            Else
                ListView2.Items.Add(New ListViewItem(New String() _
                {"..", "", "Ordner", "", "", "", ""}, "Ordner"))
            End If
        End If
        FolderCounter = 0
        FileCounter = 0
        FileSizeTemp = 0
        FileSizeTempTotal = 0
        Dim All As Array
        All = Zeilen.ToArray
        Dim DateCount As Integer = 0
        connectionWasHere = 1
        ' Folders are added in a first pass and files in a second, so folders always come before
        ' files in the unsorted list.
        For x = 0 To All.Length - 1
            All(x) = All(x).ToString.Replace(Chr(10), Chr(32))
            ' Eighty passes that each replace double spaces with single ones collapse the column
            ' padding, so Split(" ") puts the fields at fixed positions: field 4 is the size and
            ' the name starts at field 8.
            For y = 1 To 80
                All(x) = All(x).ToString.Replace(Chr(32) & Chr(32), Chr(32))
            Next
            Splitstr = All(x).ToString.Split(" ")
            Folder = Splitstr(8).ToString
            ' The name is rebuilt from field 8 onward until an empty token, so a name containing
            ' spaces is kept, with each run of spaces reduced to one.
            For y = 9 To Splitstr.Length - 1
                If Len(Splitstr(y).ToString) > 0 Then
                    Folder = Folder & " " & Splitstr(y).ToString
                Else
                    Exit For
                End If
            Next y
            ' Rows whose second field is "2" are listed as folders; the second loop lists rows
            ' where it is "1" as files, and rows with other values are skipped.
            If Splitstr(1).ToString = "2" Then
                If Form3.lang.Text = "1" Then
                    ListView2.Items.Add(New ListViewItem(New String() _
                    {Folder, "", "Folder", "", "", "", ""}, "Ordner"))
                Else
                    ListView2.Items.Add(New ListViewItem(New String() _
                    {Folder, "", "Ordner", "", "", "", ""}, "Ordner"))
                End If
                FolderCounter = FolderCounter + 1
            End If
        Next x
        For z = 0 To All.Length - 1
            All(z) = All(z).ToString.Replace(Chr(10), Chr(32))
            For y = 1 To 80
                All(z) = All(z).ToString.Replace(Chr(32) & Chr(32), Chr(32))
            Next
            Splitstr = All(z).ToString.Split(" ")
            FileSizeTemp2 = ""
            If Splitstr(1).ToString = "1" Then
                Form3.Temp.Text = ""
                ' The size is read only when field 5 is present; otherwise the size columns stay
                ' empty and the file adds nothing to the total.
                If Len(Splitstr(5).ToString) > 0 Then
                    FileSizeTemp = Splitstr(4)
                    Anzahl = Splitstr(4)
                    FileSizeTemp2 = Anzahl.ToString("n0")
                    ' The size is also stored zero-padded to 20 digits in column 4, so text
                    ' sorting orders by number: 1500 becomes "00000000000000001500".
                    Form3.Temp.Text = FileSizeTemp.ToString("D20")
                    FileSizeTempTotal = FileSizeTempTotal + Int(Form3.Temp.Text)
                End If
                Folder = Splitstr(8).ToString
                For y = 9 To Splitstr.Length - 1
                    If Len(Splitstr(y).ToString) > 0 Then
                        Folder = Folder & " " & Splitstr(y).ToString
                    Else
                        Exit For
                    End If
                Next y
                If Form3.lang.Text = "1" Then
                    ListView2.Items.Add(New ListViewItem(New String() _
                    {Folder, FileSizeTemp2, "File", "", Form3.Temp.Text, "", ""}, "Datei"))
                Else
                    ListView2.Items.Add(New ListViewItem(New String() _
                    {Folder, FileSizeTemp2, "Datei", "", Form3.Temp.Text, "", ""}, "Datei"))
                End If
                FileCounter = FileCounter + 1
            End If
        Next z
        FileSizeTemp2 = FileSizeTemp.ToString("n0")
        If Form3.lang.Text = "1" Then
            If FolderCounter + FileCounter = 1 Then
                TotalSize = Trim(Str(FolderCounter + FileCounter)) & " object, including"
            Else
                TotalSize = Trim(Str(FolderCounter + FileCounter)) & " objects, including"
            End If
        Else
            If FolderCounter + FileCounter = 1 Then
                TotalSize = Trim(Str(FolderCounter + FileCounter)) & " Objekt, darunter"
            Else
                TotalSize = Trim(Str(FolderCounter + FileCounter)) & " Objekte, darunter"
            End If
        End If
        Dim displayCalcDivider As Double
        If FileSizeTempTotal > 0 Then
            ' Totals below 1024 bytes show as "0 KB"; 2,500,000 bytes is at least 1048576, so it
            ' gives 2500000 / 1048576 ≈ 2.38, formatted as "2.4 MB".
            displayCalcDivider = Fix(FileSizeTempTotal / 1024)
            strDuration = displayCalcDivider.ToString & " KB"
            If FileSizeTempTotal >= 1048576 Then
                strDuration = Format((FileSizeTempTotal / 1048576), "#.0").ToString() & " MB"
            End If
            If FileSizeTempTotal >= 1073741824 Then
                strDuration = Format((FileSizeTempTotal / 1073741824), "#.0").ToString() & " GB"
            End If
        End If
        ' Str adds a leading space to positive numbers, which separates the count from "including"
        ' or "darunter" in the summary text.
        If FolderCounter <> 0 Then
            If Form3.lang.Text = "1" Then
                If FolderCounter = 1 Then
                    TotalSize = TotalSize & Str(FolderCounter) & " folder"
                Else
                    TotalSize = TotalSize & Str(FolderCounter) & " folders"
                End If
            Else
                TotalSize = TotalSize & Str(FolderCounter) & " Ordner"
            End If
        End If
        If FolderCounter <> 0 AndAlso FileCounter <> 0 Then
            If Form3.lang.Text = "1" Then
                TotalSize = TotalSize & " and"
            Else
                TotalSize = TotalSize & " und"
            End If
        End If
        ' With no folders or files the summary is replaced completely; with folders only, no file
        ' clause is appended.
        If FolderCounter + FileCounter = 0 Then
            If Form3.lang.Text = "1" Then
                TotalSize = "No objects found."
            Else
                TotalSize = "Keine Objekte gefunden."
            End If
        Else
            If FileCounter = 1 Then
                If Form3.lang.Text = "1" Then
                    TotalSize = TotalSize & Str(FileCounter) & " file (" & strDuration & ")."
                Else
                    TotalSize = TotalSize & Str(FileCounter) & " Datei (" & strDuration & ")."
                End If
            Else
                If FileCounter > 0 Then
                    If Form3.lang.Text = "1" Then
                        TotalSize = TotalSize & Str(FileCounter) & " files (" & strDuration & ")."
                    Else
                        TotalSize = TotalSize & Str(FileCounter) & " Dateien (" & strDuration & ")."
                    End If
                End If
            End If
        End If
        setLastOpenedFolder()
        ' Reapplies a reversed order: each item gets a countdown in column 6 (with 3 items: 2, 1,
        ' 0, padded to 20 digits) and the list is sorted on that column, then the 99 marker is
        ' restored.
        If CMD = 1 Then  'from backwards to normal
            Dim iCount As Integer
            For iCount = 0 To ListView2.Items.Count - 1
                ListView2.Items(iCount).SubItems(6).Text = (ListView2.Items.Count - 1 - iCount).ToString("D20")
            Next
            ListView2.ListViewItemSorter = New ListViewItemComparer(6)
            LastColumnSO2 = 99
        End If
        If ListView2.View = View.Details Then
            ListView2.HeaderStyle = ColumnHeaderStyle.Clickable
        End If
        ListView2.Scrollable = True
        ListView2.Focus()
        Status2.Text = TotalSize
        status2_copy = TotalSize
        ' Without a pending reversal, the reversed marker is reset to 0 so the next refresh starts
        ' in normal order.
        If CMD <> 1 Then LastColumnSO2 = 0
        ' Setting noRefreshSoundNow to 1 skips the sound; otherwise it plays when the Sound
        ' setting is 1, which is also the default.
        If noRefreshSoundNow = 1 Then
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_ChDir")
            End If
        End If
        ListView2.FocusedItem = ListView2.Items(0)
        ListView2.Focus()
        ' Runs after the list is built, so a path that changed during the FTP request ends the
        ' application.
        secPathCheck()
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Compares both displayed paths with the values recorded in secPath0 and secPath1; any
    ''' mismatch shows a message and calls Application.Exit, while matching paths return at once.
    ''' </summary>
    Public Sub secPathCheck()
        On Error Resume Next
        Dim problem As Integer = 0
        If secPath0 = Form3.locationLocal.Text Then
            '// noProblem
        Else
            problem = 1
        End If
        If secPath1 = Form3.locationServer.Text Then
            '// noProblem
        Else
            problem = 1
        End If
        If problem = 0 Then
            Exit Sub
        End If
        If Form3.lang.Text = "1" Then
            MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
        End If
        Application.Exit()
    End Sub
    Private Sub ListView1_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles ListView1.AfterLabelEdit
        On Error Resume Next
        ' An unchanged name cancels the edit without touching the file system.
        If labelEditOld = e.Label.ToString Then
            e.CancelEdit = True
            Exit Sub
        End If
        Dim anotherFileExists As Integer = 0
        Dim anotherFolderExists As Integer = 0
        ' anotherFolderExists marks the old name as a folder, while anotherFileExists marks the
        ' new name as already used by either a file or a folder.
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & labelEditOld) = True Then
            anotherFolderExists = 1
        End If
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & e.Label.ToString) = True Then
            anotherFileExists = 1
        End If
        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & e.Label.ToString) = True Then
            anotherFileExists = 1
        End If

        ' Nothing is renamed when the target name is taken, so the old name still exists and the
        ' checks below report the failure.
        If anotherFileExists = 0 Then
            ' Renaming goes through a temporary name in two steps; if the temporary name still
            ' exists afterwards, the second step failed and the item is moved back to its old
            ' name.
            Rename(Form3.locationLocal.Text & labelEditOld, Form3.locationLocal.Text & "___RENAME___TEMP")
            Rename(Form3.locationLocal.Text & "___RENAME___TEMP", Form3.locationLocal.Text & e.Label.ToString)
            If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & "___RENAME___TEMP") = True Or My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & "___RENAME___TEMP") = True Then
                Rename(Form3.locationLocal.Text & "___RENAME___TEMP", Form3.locationLocal.Text & labelEditOld)
            End If
        End If
        ' For a folder the result is judged only by whether the old path still exists; the method
        ' exits here in both outcomes, so the file check below is never reached.
        If anotherFolderExists = 1 Then
            If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & labelEditOld) = True Then
                e.CancelEdit = True
                If Form3.lang.Text = "1" Then
                    MsgBox("The folder could not be renamed.", MsgBoxStyle.Critical, "Rename")
                Else
                    MsgBox("Der Ordner konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                End If
            End If
            Exit Sub
        End If
        ' For a file, a surviving old path means the rename did not happen, so the edit is
        ' cancelled and the list keeps the old label.
        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & labelEditOld) = True Then
            e.CancelEdit = True
            If Form3.lang.Text = "1" Then
                MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
            Else
                MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
            End If
        End If
    End Sub
End Class
