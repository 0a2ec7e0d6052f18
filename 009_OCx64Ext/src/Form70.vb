''' <summary>
''' /notizzettel: free notes (WorkDir Notes.txt) and a to-do list (WorkDir ToDo.ls, one entry a
''' line as "1|text" for done or "0|text"); both are written at every change.
''' </summary>
Public Class Form70
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    ''' <summary>
    ''' Stays 0 while Load fills the boxes, so the change events this raises write nothing back; it
    ''' is set to 1 at the end of Load.
    ''' </summary>
    Dim geladen As Integer = 0

    Private Sub Form70_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Notes / To-dos"
            Label1.Text = "Notes:"
            Button1.Text = "Add"
            Button2.Text = "Remove done"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            TextBox1.BackColor = Form60.BackColor
            CheckedListBox1.BackColor = Form60.BackColor
        End If

        If My.Computer.FileSystem.FileExists(WorkDir & "Notes.txt") Then TextBox1.Text = IO.File.ReadAllText(WorkDir & "Notes.txt")
        If My.Computer.FileSystem.FileExists(WorkDir & "ToDo.ls") Then
            For Each eintrag As String In IO.File.ReadAllLines(WorkDir & "ToDo.ls")
                ' Each line is "1|" or "0|" followed by the text: "1|Call back" adds "Call back"
                ' checked.
                CheckedListBox1.Items.Add(Mid(eintrag, 3), Strings.Left(eintrag, 1) = "1")
            Next
        End If
        geladen = 1
    End Sub

    Sub todosSpeichern()
        On Error Resume Next
        Dim zeilen As New List(Of String)
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            ' Writes each entry back in the same form, with its current check state first.
            zeilen.Add(IIf(CheckedListBox1.GetItemChecked(i), "1|", "0|") & CheckedListBox1.Items(i).ToString)
        Next
        ' The whole file is rewritten each time, so its order follows the list.
        IO.File.WriteAllLines(WorkDir & "ToDo.ls", zeilen.ToArray)
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        If geladen = 0 Then Exit Sub
        ' The notes are saved at every keystroke, the whole text each time.
        IO.File.WriteAllText(WorkDir & "Notes.txt", TextBox1.Text)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Blank input is ignored; the entry is stored trimmed.
        If Trim(TextBox2.Text) = "" Then Exit Sub
        CheckedListBox1.Items.Add(Trim(TextBox2.Text))
        TextBox2.Text = ""
        ' Saved right away; a new entry starts unchecked.
        todosSpeichern()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Walks backwards so that removing an item does not shift the ones still to be checked.
        For i As Integer = CheckedListBox1.Items.Count - 1 To 0 Step -1
            If CheckedListBox1.GetItemChecked(i) Then CheckedListBox1.Items.RemoveAt(i)
        Next
        todosSpeichern()
    End Sub

    Private Sub CheckedListBox1_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        On Error Resume Next
        ' Checks set during Load are not saved, as they came from the file.
        If geladen = 0 Then Exit Sub
        ' ItemCheck comes before the box changes: the list is written once the change is in.
        BeginInvoke(New MethodInvoker(AddressOf todosSpeichern))
    End Sub

    Private Sub Form70_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Form1.Close()
    End Sub
End Class
