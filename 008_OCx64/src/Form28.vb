Public Class Form28

    Dim alterName As String = ""

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ' Ok: Lesezeichen-Datei unter neuem Namen schreiben, die Prüfsumme enthält den Namen
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        If TextBox1.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please enter a name.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Bitte geben Sie einen Namen ein.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        If TextBox1.Text = alterName Then Me.Close() : Exit Sub
        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & TextBox1.Text & ".Bookmark") Then
            If Form2.lang.Text = "1" Then
                MsgBox("A bookmark using this name already exists.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Es existiert bereits ein Lesezeichen mit diesem Namen.", MsgBoxStyle.Critical, Me.Text)
            End If
            TextBox1.Focus()
            Exit Sub
        End If

        Dim line As String
        FileOpen(1, Form2.WorkDir.Text & alterName & ".Bookmark", OpenMode.Input)
        line = LineInput(1)
        FileClose(1)

        Dim get_line As String = "000080300000005760000932j" + line + Strings.Left(line, 11) + "604339000" + TextBox1.Text + "0400021700800"
        Dim MyCheckSum As Integer = 12
        Dim i As Integer
        For i = 1 To Len(get_line)
            MyCheckSum += Asc(Strings.Right(Strings.Left(get_line, i), 1))
        Next i

        FileOpen(1, Form2.WorkDir.Text & TextBox1.Text & ".Bookmark", OpenMode.Output)
        PrintLine(1, line)
        Print(1, MyCheckSum.ToString)
        FileClose(1)
        ' Die alte Datei erst löschen, wenn die neue geschrieben ist
        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & TextBox1.Text & ".Bookmark") Then
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & alterName & ".Bookmark")
        End If

        Form27.EinlesenLesezeichen()
        Form1.EinlesenFavoriten()
        Me.Close()
    End Sub

    Public Sub initForm(ByVal Lesezeichen As String)
        On Error Resume Next

        alterName = Lesezeichen
        TextBox1.Text = Lesezeichen
        If Form2.lang.Text = "1" Then
            Me.Text = "Rename Bookmark"
            Label1.Text = "New name:"
            Button2.Text = "Cancel"
        End If

        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        TextBox1.SelectAll()
    End Sub

End Class
