''' <summary>
''' A dialog that lists the current date, with or without the time, in several formats, and inserts
''' the chosen entry into Form2.RichTextBox1. initForm must run before the form is shown: it fills
''' ListBox1, switches captions and month names to English when Form3.lang.Text is "1", sizes the
''' list font from a stored setting, and starts Timer1. Button1 or a double-click inserts the entry
''' and closes the form, while Button2 only closes it.
''' </summary>
Public Class Form5
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' When nothing is selected (index -1), the form closes without inserting. Setting
        ' SelectedText replaces the current selection, or inserts at the caret if nothing is
        ' selected.
        If ListBox1.SelectedIndex <> -1 Then Form2.RichTextBox1.SelectedText = ListBox1.Text
        Me.Close()
    End Sub
    Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Insert Date & Time"
            Button2.Text = "Cancel"
        End If
        Dim monthstring As String
        Dim timeSuffix As String = ""
        ListBox1.Items.Clear()
        Dim i As Integer
        ' Each of the three passes adds the same four formats with a different suffix: none,
        ' hours:minutes, or the full time. That gives twelve entries in total.
        For i = 1 To 3
            If i = 2 Then
                ' TimeString is "HH:mm:ss", so its first five characters are hours and minutes.
                timeSuffix = ", " & Strings.Left(TimeString, 5)
            End If
            If i = 3 Then
                timeSuffix = ", " & TimeString
            End If
            ' Day and month have no leading zeros. Strings.Right(year, 2) keeps the last two
            ' digits, so 2024 becomes "24".
            ListBox1.Items.Add(Now.Day.ToString & "." & Now.Month.ToString & "." & Strings.Right(Now.Year.ToString, 2) & timeSuffix)
            ListBox1.Items.Add(Now.Day.ToString & "." & Now.Month.ToString & "." & Now.Year.ToString & timeSuffix)
            If Form3.lang.Text = "1" Then
                If Now.Month = 1 Then monthstring = "January"
                If Now.Month = 2 Then monthstring = "February"
                If Now.Month = 3 Then monthstring = "March"
                If Now.Month = 4 Then monthstring = "April"
                If Now.Month = 5 Then monthstring = "May"
                If Now.Month = 6 Then monthstring = "June"
                If Now.Month = 7 Then monthstring = "July"
                If Now.Month = 8 Then monthstring = "August"
                If Now.Month = 9 Then monthstring = "September"
                If Now.Month = 10 Then monthstring = "October"
                If Now.Month = 11 Then monthstring = "November"
                If Now.Month = 12 Then monthstring = "December"
            Else
                ' When the language is not "1", German month names are used.
                If Now.Month = 1 Then monthstring = "Januar"
                If Now.Month = 2 Then monthstring = "Februar"
                If Now.Month = 3 Then monthstring = "März"
                If Now.Month = 4 Then monthstring = "April"
                If Now.Month = 5 Then monthstring = "Mai"
                If Now.Month = 6 Then monthstring = "Juni"
                If Now.Month = 7 Then monthstring = "Juli"
                If Now.Month = 8 Then monthstring = "August"
                If Now.Month = 9 Then monthstring = "September"
                If Now.Month = 10 Then monthstring = "Oktober"
                If Now.Month = 11 Then monthstring = "November"
                If Now.Month = 12 Then monthstring = "Dezember"
            End If
            If Form3.lang.Text = "1" Then
                ListBox1.Items.Add(Now.Day.ToString & " " & monthstring & " " & Strings.Right(Now.Year.ToString, 2) & timeSuffix)
                ListBox1.Items.Add(Now.Day.ToString & " " & monthstring & " " & Now.Year.ToString & timeSuffix)
            Else
                ' The German style puts a period after the day number.
                ListBox1.Items.Add(Now.Day.ToString & ". " & monthstring & " " & Strings.Right(Now.Year.ToString, 2) & timeSuffix)
                ListBox1.Items.Add(Now.Day.ToString & ". " & monthstring & " " & Now.Year.ToString & timeSuffix)
            End If
        Next
        ' GetSetting returns 8 when the key is missing. Any stored size of 9 or more gives a
        ' 9-point list font; anything smaller gives 8.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListBox1.Font = New Font(ListBox1.Font.Name, 9)
        Else
            ListBox1.Font = New Font(ListBox1.Font.Name, 8)
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        ' Focusing the list is left to the timer's first tick, after the form has appeared. The
        ' tick disables the timer, so it runs only once.
        Timer1.Enabled = True
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form3.lang.Text = "1" Then
            ' The path is quoted so that spaces in the folder survive Shell. The English help gets
            ' the "EN" suffix on its argument.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 44EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 44", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        On Error Resume Next
        ' A double-click reuses Button1's insert-and-close logic.
        Button1_Click(Me, e)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ListBox1.Focus()
    End Sub

    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
