Public Class Form12
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim i As Integer
        Dim modus As Integer
        Dim auswahl As String
        ' The caller sets the caption; it tells which of the three jobs is wanted.
        If InStr(Me.Text, "Zeilenumbrüche") > 0 Or InStr(Me.Text, "Line Breaks") > 0 Then
            modus = 3
        ElseIf InStr(Me.Text, "Anfang") > 0 Or InStr(Me.Text, "Beginning") > 0 Then
            modus = 1
        Else
            modus = 2
        End If
        Me.Cursor = Cursors.WaitCursor
        If Form2.RichTextBox1.SelectionLength = 0 Then
            ' With no selection the whole text is processed.
            Form2.RichTextBox1.SelectAll()
        End If
        auswahl = Replace(Form2.RichTextBox1.SelectedText, vbCr, "")
        Form3.editField.Clear()
        Form3.editField.Rtf = Form2.RichTextBox1.SelectedRtf
        ' Positions are taken from the selected text, as the RTF copy may end with one more line
        ' break. Runs from the end, so the positions still ahead are not moved by the insertions.
        If modus = 2 And Strings.Right(auswahl, 1) <> vbLf Then
            Form3.editField.Select(Len(auswahl), 0)
            Form3.editField.SelectedText = TextBox1.Text
        End If
        For i = Len(auswahl) - 1 To 0 Step -1
            If Mid(auswahl, i + 1, 1) = vbLf Then
                If modus = 1 And i + 1 < Len(auswahl) Then
                    Form3.editField.Select(i + 1, 0)
                    Form3.editField.SelectedText = TextBox1.Text
                End If
                If modus = 2 Then
                    Form3.editField.Select(i, 0)
                    Form3.editField.SelectedText = TextBox1.Text
                End If
                If modus = 3 Then
                    Form3.editField.Select(i, 1)
                    Form3.editField.SelectedText = TextBox1.Text
                End If
            End If
        Next i
        If modus = 1 Then
            Form3.editField.Select(0, 0)
            Form3.editField.SelectedText = TextBox1.Text
        End If
        Form2.RichTextBox1.SelectedRtf = Form3.editField.Rtf
        Form2.RichTextBox1.SelectionStart = 0
        Form2.RichTextBox1.SelectionLength = 0
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Fires once after the form appears.
        Timer1.Enabled = False
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        TextBox1.Focus()
    End Sub
End Class
