''' <summary>
''' Dialog that removes repeated spaces and blank lines from the rich text in Form2.RichTextBox1.
''' Labels and background colour are applied only when initForm is called, and that call also starts
''' a one-shot timer. On confirm, the RTF is passed as plain text through Form3.ndaField into
''' Form3.editField and cleaned there. The result then returns to Form2 the same way before the
''' dialog closes.
''' </summary>
Public Class Form1

    Public Sub initForm()

        On Error Resume Next

        If Form3.lang.Text = "1" Then
            Me.Text = "Remove Anomalies"
            CheckBox1.Text = "Remove multiple space characters"
            CheckBox2.Text = "Remove empty lines"
            Button2.Text = "Cancel"
        End If


        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If

        ' The timer is switched off on its first tick, so it only moves focus to the first option
        ' once.
        Timer1.Enabled = True

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        On Error Resume Next

        Dim n As Object

        Form3.ndaField.Clear()  '' RÜCKSICHERUNG IN FORM3.ndaFIELD
        ' The RTF markup is held as plain text so each en dash control word can be swapped for the
        ' literal character before the working copy parses it.
        Form3.ndaField.Text = Form2.RichTextBox1.Rtf
        Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")

        Form3.editField.Clear()
        Form3.editField.Rtf = Form3.ndaField.Text  '' ARBEITSKOPIE

        If CheckBox1.Checked Then
            Dim xl As Integer = 1
10:
            ' InStr gives a one-based position, so SelectionStart = n starts at the second space
            ' of the pair. For example, in "a   b" n is 2, and each pass deletes index 2 until
            ' only "a b" is left.
            n = InStr(xl, Form3.editField.Text, "  ", CompareMethod.Text)
            If n > 0 Then
                Form3.editField.SelectionStart = n
                Form3.editField.SelectionLength = 2
                ' A match that touches an embedded object is left in place, and the search start
                ' moves one character further.
                If Form3.editField.SelectionType = (RichTextBoxSelectionTypes.Object Or RichTextBoxSelectionTypes.Text) Then
                    xl += 1
                ElseIf Form3.editField.SelectionType = (RichTextBoxSelectionTypes.Object Or RichTextBoxSelectionTypes.MultiObject) Then
                    xl += 1
                Else
                    Form3.editField.SelectionLength = 1
                    Dim lenBefore As Integer = Len(Form3.editField.Text)
                    Form3.editField.SelectedText = ""
                    ' Protected text refuses the deletion; the search then continues after this match.
                    If Len(Form3.editField.Text) = lenBefore Then xl = n + 1
                End If
                GoTo 10

            End If

        End If

        If CheckBox2.Checked Then
            Dim yl As Integer = 1
20:
            n = InStr(yl, Form3.editField.Text, vbLf & vbLf, CompareMethod.Text)

            If n > 0 Then
                ' n - 1 is the zero-based start of the first line feed; each pair becomes one
                ' until none remain outside protected text.
                Form3.editField.SelectionStart = n - 1
                Form3.editField.SelectionLength = 2
                Dim lenBefore As Integer = Len(Form3.editField.Text)
                Form3.editField.SelectedText = vbLf
                If Len(Form3.editField.Text) = lenBefore Then yl = n + 1
                GoTo 20
            End If

            ' After the pairs are collapsed, only one leading and one trailing line feed are
            ' removed.
            Form3.editField.SelectionStart = 0
            Form3.editField.SelectionLength = 1
            If Form3.editField.SelectedText = vbLf Then
                Form3.editField.SelectedText = ""
            End If

            Form3.editField.SelectionStart = Len(Form3.editField.Text) - 1
            Form3.editField.SelectionLength = 1
            If Form3.editField.SelectedText = vbLf Then
                Form3.editField.SelectedText = ""
            End If

        End If

        Form3.ndaField.Clear()

        ' The cleaned RTF replaces Form2's content by the same route, and the caret is then set to
        ' the start.
        Form3.ndaField.Text = Form3.editField.Rtf
        Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")

        Form2.RichTextBox1.Clear()
        Form2.RichTextBox1.Rtf = Form3.ndaField.Text
        Form3.ndaField.Clear()
        Form2.RichTextBox1.SelectionStart = 0
        Form2.RichTextBox1.SelectionLength = 0

        Me.Close()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form3.lang.Text = "1" Then
            ' The help program is started from the application folder with argument 44, with EN
            ' appended for the English interface.
            Call Shell("""" & My.Application.Info.DirectoryPath & "\" & "OCHelp.exe"" 44EN", AppWinStyle.NormalFocus)
        Else
            Call Shell("""" & My.Application.Info.DirectoryPath & "\" & "OCHelp.exe"" 44", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        CheckBox1.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Closing here leaves Form2's text untouched.
        Me.Close()

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
