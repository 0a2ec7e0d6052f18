''' <summary>
''' Renames the file selected in Form36's list to the name typed in TextBox2, skipping the rename
''' when the new name matches the old one ignoring case and refusing it when a file with the new
''' name already exists. After a successful rename it updates the list item. When Form36's index
''' panel is visible, it also appends the new path to the indexed-search file unless that path is
''' already listed. Messages are English when Form1.lang is "1" and German otherwise. initForm must
''' run before showing the form so the labels, theme colour and focus timer are set.
''' </summary>
Public Class Form12
    ''' <summary>
    ''' Folder holding the ~indexedsearch.tmp index file that Button1_Click searches and appends to.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Close()
    End Sub

    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Enabled by initForm and turned off on its first tick, so focus moves to TextBox2 once, and
    ''' its GotFocus handler then selects the whole name.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        TextBox2.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If TextBox1.Text = TextBox2.Text Then
            GoTo 20
        End If
        ' A new name that differs from the old one only in letter case counts as unchanged, and
        ' the dialog just closes.
        If LCase(TextBox1.Text) = LCase(TextBox2.Text) Then
            GoTo 20
        End If
        ' Paths are built by joining the folder column (SubItems(1)) directly to the file name
        ' with no separator in between.
        If My.Computer.FileSystem.FileExists(Form36.ListView1.SelectedItems(0).SubItems(1).Text & TextBox2.Text) Then
            If Form1.lang.Text = "1" Then
                MsgBox("A file already exists with the name """ & Form36.ListView1.SelectedItems(0).SubItems(1).Text & TextBox2.Text & """", 64, "Rename")
            Else
                MsgBox("Es existiert bereits eine Datei mit dem Namen """ & Form36.ListView1.SelectedItems(0).SubItems(1).Text & TextBox2.Text & """", 64, "Umbenennen")
            End If
            Exit Sub
        End If
10:     Err.Clear()
        ' Err was cleared just before this, so under On Error Resume Next a nonzero Err.Number
        ' afterwards can only come from this Rename call.
        Rename(Form36.ListView1.SelectedItems(0).SubItems(1).Text & Form36.ListView1.SelectedItems(0).Text, Form36.ListView1.SelectedItems(0).SubItems(1).Text & TextBox2.Text)
        If Err.Number > 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The file could not be renamed.", 16, "Rename")
            Else
                MsgBox("Die Datei konnte nicht umbenannt werden.", 16, "Umbenennen")
            End If
        ElseIf My.Computer.FileSystem.FileExists(Form36.ListView1.SelectedItems(0).SubItems(1).Text & TextBox2.Text) Then
            ' The file is confirmed to exist under its new name before the list item takes that
            ' name.
            Form36.ListView1.SelectedItems(0).Text = TextBox2.Text
            If Form36.indexPanel.Visible Then
                Dim bFound As Integer = 0
                Err.Clear()
                ' The index stores each file as two lines, folder then name. The loop reads them
                ' in pairs and compares each pair, ignoring case, with the new path, for example
                ' "C:\Docs\" plus "b.txt". If the open fails, Err.Number stays nonzero and the
                ' loop never runs.
                FileOpen(1, WorkDir & "~indexedsearch.tmp", OpenMode.Input)
                While Err.Number = 0 AndAlso Not EOF(1)
                    Dim line As String = LineInput(1)
                    Dim line1 As String = LineInput(1)
                    If LCase(line & line1) = LCase(Form36.ListView1.SelectedItems(0).SubItems(1).Text & Form36.ListView1.SelectedItems(0).Text) Then
                        bFound = 1
                        Exit While
                    End If
                End While
                FileClose(1)
                ' The path is appended only when no match was found, so the same path is not added
                ' twice.
                If bFound = 0 Then
                    FileOpen(1, WorkDir & "~indexedsearch.tmp", OpenMode.Append)
                    PrintLine(1, Form36.ListView1.SelectedItems(0).SubItems(1).Text)
                    PrintLine(1, Form36.ListView1.SelectedItems(0).Text)
                    FileClose(1)
                End If
            End If
        Else
            If Form1.lang.Text = "1" Then
                MsgBox("The file could not be renamed.", 16, "Rename")
            Else
                MsgBox("Die Datei konnte nicht umbenannt werden.", 16, "Umbenennen")
            End If
        End If
20:
        Close()
    End Sub
    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        If Form1.lang.Text = "1" Then
            ' The English help call adds "EN" to the topic argument passed to OCHelp.exe.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 47EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 47", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Sub initForm()
        On Error Resume Next
        If Form1.lang.Text = "1" Then
            Me.Text = "Rename"
            Label1.Text = "Old file name:"
            Label2.Text = "New file name:"
            Button2.Text = "Cancel"
        End If
        ' The form takes Form60's background colour only while Form60.isOn reads "1".
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        Timer1.Enabled = True
    End Sub

End Class
