' Lets the user pick a non-CD drive and assign it a new volume label, keeping the drive list
' current by polling. initForm must run first: it forces a fresh drive list, preselects the drive
' matching the main window's current location, and starts both timers. Timer1 keeps calling
' EinlesenLaufwerke, which rebuilds the list only when the drive/label signature stored in
' lastDrives changes. Button1 writes the label through DriveInfo. If writing to C: fails and no
' is_ws file sits beside the executable, the request is passed to a separate executable through a
' file instead.
Imports System.IO

Public Class Form38

    ''' <summary>
    ''' Concatenation of every listed entry, e.g. "C: [System]D:", compared on each poll to detect
    ''' drive or label changes.
    ''' </summary>
    Private lastDrives As String

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        ' Stops polling so a list rebuild cannot clear the selection or TextBox1 while the label
        ' is being written.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim drives() As DriveInfo = DriveInfo.GetDrives()
        Dim drive As DriveInfo
        Dim error_occured = 0
        Dim OldLabel As String
        For Each drive In drives
            ' Only the drive letter and colon are compared, case-insensitively, so the entry "D:
            ' [Backup]" matches drive "D:\".
            If LCase(Strings.Left(drive.Name, 2)) = LCase(Strings.Left(ListBox1.Text, 2)) Then
                OldLabel = drive.VolumeLabel
                ' On Error Resume Next swallows the exception, so Err is cleared first and read
                ' right after the assignment to tell whether this write failed.
                Err.Clear()
                drive.VolumeLabel = TextBox1.Text
                If Err.Number > 0 Then error_occured = 1
            End If
        Next
        ' A failed write is ignored when the label already equals the requested text, e.g. keeping
        ' "DATA" as "DATA" changes nothing.
        If OldLabel = TextBox1.Text Then error_occured = 0
        Me.Cursor = Cursors.Arrow
        If error_occured = 1 Then
            If LCase(Strings.Left(ListBox1.Text, 2)) = "c:" Then
                If File.Exists(My.Application.Info.DirectoryPath & "\is_ws") = False Then
                    Dim DD As String
                    DD = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
                    ' The request file holds a language-tagged command carrying the new label,
                    ' followed by the whole seconds elapsed since a fixed UTC reference time.
                    FileOpen(1, DD & "~exec_as_admin.tmp", OpenMode.Output)
                    If Form2.lang.Text = "1" Then
                        PrintLine(1, "#LabelDrvEN:" & TextBox1.Text)
                    Else
                        PrintLine(1, "#LabelDrvDE:" & TextBox1.Text)
                    End If
                    PrintLine(1, Fix((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds).ToString)
                    FileClose(1)
                    ' The helper executable is started through explorer.exe, and this form closes
                    ' without showing the error message.
                    Shell("explorer.exe """ & My.Application.Info.DirectoryPath & "\OCx64-x86-A.exe""", 1)
                    Me.Close()
                    Exit Sub
                End If
            End If
            If Form2.lang.Text = "1" Then
                MsgBox("The label could not be allocated. Run Operation Center as Administrator and try again.", 16, Me.Text)
            Else
                MsgBox("Die Laufwerksbezeichnung konnte nicht zugewiesen werden. Führen Sie Operation Center als Administrator aus und versuchen Sie es erneut.", 16, Me.Text)
            End If
        End If
        Me.Close()
    End Sub

    Private Sub Form38_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Stops polling once the form closes so no further rebuild runs.
        Timer1.Enabled = False
    End Sub

    Public Sub EinlesenLaufwerke()
        On Error Resume Next
        Dim str1 As String = ""
        Dim str2 As String
        Dim i As Integer
        ' First pass only builds the signature, so an unchanged drive set returns early and leaves
        ' the user's selection and typed label intact.
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            str2 = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            ' Unlabelled drives appear as just the letter, e.g. "E:", and labelled ones as "C:
            ' [System]".
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
            Else
                str2 = str2 & " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
            End If
            If My.Computer.FileSystem.Drives(i).DriveType <> DriveType.CDRom Then
                str1 = str1 + str2
            End If
        Next
        If lastDrives = str1 Then Exit Sub

        ' Rebuilds lastDrives alongside the list so both hold the same CD-excluding entries.
        lastDrives = ""
        ListBox1.Items.Clear()
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            str2 = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
            Else
                str2 = str2 & " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
            End If
            If My.Computer.FileSystem.Drives(i).DriveType <> DriveType.CDRom Then
                lastDrives = lastDrives + str2
                ListBox1.Items.Add(str2)
            End If
        Next
        ' A rebuild drops the selection, so the label box is emptied to avoid applying a stale
        ' label.
        TextBox1.Text = ""
    End Sub

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Label Volume"
            Label1.Text = "Select a volume:"
            Label2.Text = "Label:"
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        ' Clearing the signature forces EinlesenLaufwerke to fill the list even if it was filled
        ' before.
        lastDrives = ""
        EinlesenLaufwerke()
        Dim i As Integer
        For i = 0 To ListBox1.Items.Count - 1
            ' Form2.Fenster "2" makes the preselection use Location_b instead of Location, again
            ' matching on the first two characters.
            If Form2.Fenster.Text = "2" Then
                If LCase(Strings.Left(Form2.Location_b.Text, 2)) = LCase(Strings.Left(ListBox1.Items.Item(i).ToString, 2)) Then
                    ListBox1.SelectedIndex = i
                    Exit For
                End If
            Else
                If LCase(Strings.Left(Form2.Location.Text, 2)) = LCase(Strings.Left(ListBox1.Items.Item(i).ToString, 2)) Then
                    ListBox1.SelectedIndex = i
                    Exit For
                End If
            End If
        Next
        ' Any stored font size of 9 or more gives the list size 9, anything smaller size 8.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListBox1.Font = New Font(ListBox1.Font.Name, 9)
        Else
            ListBox1.Font = New Font(ListBox1.Font.Name, 8)
        End If
        Timer1.Enabled = True
        Timer2.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Call EinlesenLaufwerke()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next
        Dim i As Integer
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' Unlike the other drive matches, this comparison is case-sensitive.
            If Strings.Left(ListBox1.Text, 2) = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 2) Then
                If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
                    ' Copies the selected drive's current label into the edit box, so the user
                    ' edits the existing label.
                    TextBox1.Text = ""
                Else
                    TextBox1.Text = My.Computer.FileSystem.Drives(i).VolumeLabel
                End If
            End If
        Next
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 33", 1)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form38_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' One-shot timer: focuses the list once the form is shown, then stays off.
        Timer2.Enabled = False
        ListBox1.Focus()
    End Sub

End Class
