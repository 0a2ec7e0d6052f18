''' <summary>
''' Shows a possible spelling mistake while the hit is selected in Form2's editor, with the
''' suggestion in Label3. initForm switches the captions to English and applies Form60's colour.
''' Replace writes the suggestion over the selection and calls Form4.setFoundSomething. Skip only
''' closes, and Cancel calls Form4.setAbbruch before closing.
''' </summary>
Public Class Form8
    Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Spelling Mistake Found"
            Label1.Text = "Possible spelling mistake. Replace with:"
            Button1.Text = "Replace"
            Button3.Text = "Skip"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The hit is selected in Form2's editor while this dialog shows.
        Form2.RichTextBox1.SelectedText = Label3.Text
        Form4.setFoundSomething()
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Form4.setAbbruch()
        Me.Close()
    End Sub
End Class
