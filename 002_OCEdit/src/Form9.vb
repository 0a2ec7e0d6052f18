Public Class Form9
    Sub initForm()
        On Error Resume Next
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim zeilen() As String
        Dim umbruch As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' Without a selection the whole text is sorted; the caller has warned that formatting is
        ' lost, so the lines go back as plain text.
        If Form2.RichTextBox1.SelectionLength = 0 Then
            Form2.RichTextBox1.SelectAll()
        End If
        zeilen = Split(Replace(Form2.RichTextBox1.SelectedText, vbCr, ""), vbLf)
        ' A selection that ends with a line break keeps it at the end instead of sorting an empty
        ' line to the top.
        If Strings.Right(Form2.RichTextBox1.SelectedText, 1) = vbLf Then
            umbruch = vbLf
            ReDim Preserve zeilen(UBound(zeilen) - 1)
        End If
        Array.Sort(zeilen)
        If RadioButton2.Checked Then
            Array.Reverse(zeilen)
        End If
        Form2.RichTextBox1.SelectedText = Join(zeilen, vbLf) & umbruch
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
