''' <summary>
''' Dialog that adds, replaces, extends or removes photo descriptions kept in a folder's
''' Descriptions.oc file, which holds alternating file-name and description lines. selectedFile
''' supplies the file name and folder that the buttons use when Form4.Sammelkorb_work holds at most
''' one item; otherwise every list item is processed. For each item the save and remove buttons
''' resolve its folder, rebuild the description file into descrip.tmp under Form4.Thumbnails.Text
''' and pass it to descriptionsZurueckschreiben to copy back. Both stop at the first folder where
''' that copy fails, then refresh Form3 and close the dialog.
''' </summary>
Public Class Form35

    ''' <summary>
    ''' selectedFile0 holds a bare file name and is overwritten for each list item; selectedFileDir
    ''' is read only when Form4 shows search results.
    ''' </summary>
    Dim selectedFile0 As String, selectedFileDir As String

    Public Sub selectedFile(dn As String, verz As String)
        On Error Resume Next
        selectedFile0 = dn
        selectedFileDir = verz
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim num As Integer = 0, count As Integer = 0, bak As String = "", xx As Integer = 0, desc As String = "", f As Integer = 0
        ' With zero or one list entry count stays 0, so the loop runs once and keeps the file name
        ' preset by selectedFile.
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            count = Form4.Sammelkorb_work.Items.Count - 1
        End If

        For num = 0 To count 'Anzahl Elemente im Nachbarliste
            If Form4.Sammelkorb_work.Items.Item(num).ToString = "ZZZZZZZ:END" Then
                Continue For
            Else
                If Form4.Sammelkorb_work.Items.Count > 1 Then
                    ' Dir returns only the name part of the path, so selectedFile0 becomes a bare
                    ' name comparable with the names stored in Descriptions.oc.
                    selectedFile0 = Dir(Form4.Sammelkorb_work.Items.Item(num).ToString, vbDirectory Or vbHidden Or vbSystem Or vbReadOnly)
                End If
                Dim fNam As String = Form4.Location.Text
                ' Search results span folders, so the folder comes from the item's path, or from
                ' selectedFileDir for a single item.
                If Form4.Location.Text = "Suchergebnis" Then
                    fNam = selectedFileDir
                    If Form4.Sammelkorb_work.Items.Count > 1 Then fNam = IO.Path.GetDirectoryName(Form4.Sammelkorb_work.Items.Item(num).ToString).TrimEnd("\"c) & "\"
                End If
                ' First pass: xx becomes 1 when any name listed in Descriptions.oc exists as a
                ' file in the folder, not only the selected one. An empty file, or a trailing name
                ' without its description line, ends the reading.
                xx = 0
                If IO.File.Exists(fNam & "Descriptions.oc") = True Then
                    FileOpen(1, fNam & "Descriptions.oc", OpenMode.Input)
                    Do While Not EOF(1)
                        If LOF(1) = 0 Then
                            Exit Do
                        Else
                            bak = LineInput(1)
                            If EOF(1) Then Exit Do
                            desc = LineInput(1)
                            If IO.File.Exists(fNam & bak) = True Then xx = 1
                        End If
                    Loop
                    FileClose(1)
                End If
                If xx = 1 Then  'description exist
                    If IO.File.Exists(fNam & "Descriptions.oc") = True Then
                        FileOpen(1, fNam & "Descriptions.oc", OpenMode.Input)
                        f = 0
                        ' The rebuilt pairs go to a temp file because the source file is still
                        ' open for input.
                        FileOpen(2, Form4.Thumbnails.Text & "\descrip.tmp", OpenMode.Output)
                        Do While Not EOF(1)
                            bak = LineInput(1)
                            If EOF(1) Then Exit Do
                            desc = LineInput(1)
                            If CheckBox1.Checked = True Then
                                ' Append mode: the matching entry gets ", " plus the new text, cut
                                ' to 256 characters; "Beach" plus "sunset" becomes "Beach,
                                ' sunset".
                                If LCase(bak) = LCase(Dir(fNam & selectedFile0, vbDirectory Or vbHidden Or vbSystem Or vbReadOnly)) Then
                                    desc = Microsoft.VisualBasic.Left(desc & ", " & TextBox1.Text, 256)
                                    f = 1
                                End If
                            Else
                                ' Replace mode: the matching entry's description is swapped for
                                ' the text box contents.
                                If LCase(bak) = LCase(Dir(fNam & selectedFile0, vbDirectory Or vbHidden Or vbSystem Or vbReadOnly)) Then
                                    desc = TextBox1.Text
                                    f = 1
                                End If
                            End If
                            ' Pairs whose description is empty are not copied, so clearing the
                            ' text in replace mode deletes that file's entry.
                            If desc = "" Then
                                GoTo final
                            Else
                                PrintLine(2, bak)
                                PrintLine(2, desc)
                            End If
final:
                        Loop
                        ' No existing entry matched, so the new pair is appended at the end unless
                        ' the text is empty.
                        If f = 0 And TextBox1.Text <> "" Then
                            PrintLine(2, selectedFile0)
                            PrintLine(2, TextBox1.Text)
                        End If
                        FileClose(1)
                        FileClose(2)
                    End If
                    Dim geschrieben As Boolean = descriptionsZurueckschreiben(fNam)
                    ' The temp file is deleted after each folder, whether or not the copy
                    ' succeeded.
                    My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & "\descrip.tmp")
                    If Not geschrieben Then
                        If Form4.lang.Text = "1" Then
                            MsgBox("The description could not be edited because the folder is read-only.", vbCritical, Me.Text)
                        Else
                            MsgBox("Die Beschreibung konnte nicht bearbeitet werden, weil der Ordner schreibgeschützt ist.", vbCritical, Me.Text)
                        End If
                        Exit For
                    End If
                Else 'no description exist
                    ' Empty text with no usable description file leaves the folder untouched and
                    ' moves to the next item.
                    If TextBox1.Text = "" Then GoTo schumm
                    ' The file is overwritten with this single pair, so earlier contents are lost;
                    ' the attribute is reset first so a hidden file can be opened for output.
                    IO.File.SetAttributes(fNam & "Descriptions.oc", vbNormal)
                    FileOpen(1, fNam & "Descriptions.oc", OpenMode.Output)
                    PrintLine(1, selectedFile0)
                    PrintLine(1, TextBox1.Text)
                    FileClose(1)
                    Dim ln As Integer = 0
                    IO.File.SetAttributes(fNam & "Descriptions.oc", vbHidden)
                    ' A zero-length file after writing means the pair never landed, which is
                    ' reported as a read-only folder.
                    ln = FileLen(fNam & "Descriptions.oc")
                    If ln = 0 Then
                        If Form4.lang.Text = "1" Then
                            MsgBox("The description could not be edited because the folder is read-only.", vbCritical, Me.Text)
                        Else
                            MsgBox("Die Beschreibung konnte nicht bearbeitet werden, weil der Ordner schreibgeschützt ist.", vbCritical, Me.Text)
                        End If
                        Exit For
                    End If
                End If
            End If
schumm:
        Next
        ' Reached after the loop or an early Exit For, so Form3's status is refreshed in both
        ' cases.
        Me.Close()
        Form3.updateStatus()
        Exit Sub
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Dim num As Integer = 0, count As Integer = 0, bak As String = "", xx As Integer = 0, desc As String = ""
        ' fNam is set once here and only replaced inside the loop for search results.
        Dim fNam As String = Form4.Location.Text
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            count = Form4.Sammelkorb_work.Items.Count - 1
        End If

        For num = 0 To count 'Anzahl Elemente im Nachbarliste
            If Form4.Sammelkorb_work.Items.Item(num).ToString = "ZZZZZZZ:END" Then
                Continue For
            Else
                If Form4.Sammelkorb_work.Items.Count > 1 Then
                    selectedFile0 = Dir(Form4.Sammelkorb_work.Items.Item(num).ToString, vbDirectory Or vbHidden Or vbSystem Or vbReadOnly)
                End If
                If Form4.Location.Text = "Suchergebnis" Then
                    fNam = selectedFileDir
                    If Form4.Sammelkorb_work.Items.Count > 1 Then fNam = IO.Path.GetDirectoryName(Form4.Sammelkorb_work.Items.Item(num).ToString).TrimEnd("\"c) & "\"
                End If
                If IO.File.Exists(fNam & "Descriptions.oc") = True Then
                    FileOpen(1, fNam & "Descriptions.oc", OpenMode.Input)
                    xx = 0
                    FileOpen(2, Form4.Thumbnails.Text & "\descrip.tmp", OpenMode.Output)
                    Do While Not EOF(1)
                        bak = LineInput(1)
                        If EOF(1) Then Exit Do
                        desc = LineInput(1)
                        ' The name is compared with selectedFile0 directly and case-insensitively;
                        ' every matching pair is skipped and so dropped from the rewritten file.
                        If LCase(bak) = LCase(selectedFile0) Then
                            GoTo schumm
                        Else
                            PrintLine(2, bak)
                            PrintLine(2, desc)
                        End If
schumm:
                    Loop
                    FileClose(1)
                    FileClose(2)
                    If Not descriptionsZurueckschreiben(fNam) Then
                        If Form4.lang.Text = "1" Then
                            MsgBox("The description could not be removed because the folder is read-only.", vbCritical, Me.Text)
                        Else
                            MsgBox("Die Beschreibung konnte nicht entfernt werden, weil der Ordner schreibgeschützt ist.", vbCritical, Me.Text)
                        End If
                        Exit For
                    End If
                End If
            End If
        Next
        ' Unlike Button1_Click, the temp file is deleted only once, after all folders are done.
        My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & "\descrip.tmp")
        Form3.updateStatus()
        Close()
    End Sub

    ' Copies descrip.tmp over the folder's Descriptions.oc. The hidden attribute is cleared before
    ' the overwrite and set again afterwards. Errors are suppressed, so a length mismatch between
    ' the temp file and the target is the only sign that the copy failed.
    Private Function descriptionsZurueckschreiben(fNam As String) As Boolean
        On Error Resume Next
        IO.File.SetAttributes(fNam & "Descriptions.oc", vbNormal)
        My.Computer.FileSystem.CopyFile(Form4.Thumbnails.Text & "\descrip.tmp", fNam & "Descriptions.oc", True)
        Dim la As Integer = 0, ln As Integer = 0
        la = FileLen(Form4.Thumbnails.Text & "\descrip.tmp")
        ln = FileLen(fNam & "Descriptions.oc")
        IO.File.SetAttributes(fNam & "Descriptions.oc", vbHidden)
        ' Equal byte counts count as success; a 120-byte temp file and a 120-byte target return
        ' True.
        Return la = ln
    End Function

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' Selecting the whole text lets typing replace an existing description at once.
        TextBox1.SelectAll()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' The help program is started from the application folder with 41 as its argument; the
        ' wait cursor shows only while Shell starts it.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 41", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub initForm()
        On Error Resume Next
        ' Captions switch to English only when lang is "1"; otherwise the designer captions stay.
        If Form4.lang.Text = "1" Then
            Me.Text = "Edit Description"
            Label1.Text = "Description:"
            Button2.Text = "Cancel"
            Button3.Text = "Remove"
            Label2.Text = "ATTENTION: You have selected more than one photo. Existing descriptions will be overwritten or extended!"
            CheckBox1.Text = "&Append to existing descriptions"
        End If
        ' The background follows Form60's colour only while Form60 marks itself as on.
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        Timer1.Enabled = True
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer fires once: it disables itself, then moves focus to the text box after the
        ' form has had time to appear.
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub Form35_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
