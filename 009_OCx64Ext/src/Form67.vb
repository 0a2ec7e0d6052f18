''' <summary>
''' /eclp: every text put on the clipboard while the window is open is kept, newest first, in
''' WorkDir Clipboard.ls (one entry a line, breaks as "\n", at most 50); a double-click or
''' Button1 puts the entry back on the clipboard.
''' </summary>
Public Class Form67
    ''' <summary>
    ''' Clipboard.ls is read and written under this folder; the trailing backslash lets file names
    ''' be appended directly.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    ''' <summary>
    ''' Last clipboard text seen, with real line breaks; the timer records only a text that differs
    ''' from it.
    ''' </summary>
    Dim lastClip As String = ""

    Private Sub Form67_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Extended Clipboard"
            Label1.Text = "Copied texts are collected here. A double-click puts an entry back on the clipboard."
            Button1.Text = "To Clipboard"
            Button2.Text = "Remove"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            ListBox1.BackColor = Form60.BackColor
        End If

        If My.Computer.FileSystem.FileExists(WorkDir & "Clipboard.ls") Then
            For Each eintrag As String In IO.File.ReadAllLines(WorkDir & "Clipboard.ls")
                ListBox1.Items.Add(eintrag)
            Next
        End If
        ' Seeding lastClip with the newest saved entry, turned back from "\n" to CRLF, keeps the
        ' first tick from moving a text that is still copied.
        If ListBox1.Items.Count > 0 Then lastClip = ListBox1.Items(0).ToString.Replace("\n", vbCrLf)
        Timer1.Enabled = True
    End Sub

    Sub speichern()
        On Error Resume Next
        Dim zeilen As New List(Of String)
        For Each eintrag As Object In ListBox1.Items
            zeilen.Add(eintrag.ToString)
        Next
        IO.File.WriteAllLines(WorkDir & "Clipboard.ls", zeilen.ToArray)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim neu As String = Clipboard.GetText()
        ' Empty text, as when the clipboard holds no text, and an unchanged text are both ignored.
        If neu = "" Or neu = lastClip Then Exit Sub
        lastClip = neu
        ' CRLF is replaced before a lone LF or CR, so one break becomes one "\n": "a" CRLF "b"
        ' gives "a\nb" and keeps each entry on one file line.
        Dim eintrag As String = neu.Replace(vbCrLf, "\n").Replace(vbLf, "\n").Replace(vbCr, "\n")
        ' A text copied again moves to the top instead of standing twice.
        ListBox1.Items.Remove(eintrag)
        ListBox1.Items.Insert(0, eintrag)
        ' Entries beyond 50 are cut from the bottom, so the oldest go first.
        Do While ListBox1.Items.Count > 50
            ListBox1.Items.RemoveAt(50)
        Loop
        speichern()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        On Error Resume Next
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        ' lastClip is set before SetText so the next tick sees no change and does not move the
        ' entry to the top.
        lastClip = ListBox1.SelectedItem.ToString.Replace("\n", vbCrLf)
        Clipboard.SetText(lastClip)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        speichern()
    End Sub

    Private Sub Form67_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Timer1.Enabled = False
        Form1.Close()
    End Sub
End Class
