''' <summary>
''' Dialog that creates a folder, optionally nested through backslashes, under a base path held on
''' Form2, then refreshes the listing through Form1.EinlesenLokal. Form2.Fenster picks the base: "2"
''' means Location_b, any other value means Location. Button1_Click validates the name, rejects
''' existing folders, creates each backslash-ended prefix and then the full path, and judges success
''' by DirectoryExists rather than by errors, which On Error Resume Next discards. Form2.lang "1"
''' selects English texts, anything else German. initForm is meant to run before showing; it
''' localizes labels, copies Form64's colour and starts the one-shot focus timer.
''' </summary>
Public Class Form40
    ''' <summary>
    ''' Selecting the whole text on focus lets a typed name replace the default or a rejected one.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        ' A leading backslash would make the name absolute rather than relative to the base path,
        ' so it is refused.
        If Microsoft.VisualBasic.Left(TextBox1.Text, 1) = "\" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Invalid specification.", 16, "New Folder")
            Else
                MsgBox("Ungültige Angabe.", 16, "Neuer Ordner")
            End If
            Exit Sub
        End If
        ' Takes the second character, e.g. "C:\x" gives Left "C:" and then ":", so drive-qualified
        ' input is rejected with the generic message before the character scan.
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(TextBox1.Text, 2), 1) = ":" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Invalid specification.", 16, "New Folder")
            Else
                MsgBox("Ungültige Angabe.", 16, "Neuer Ordner")
            End If
            Exit Sub
        End If

        Dim i As Integer
        Dim j As Integer
        Dim strUngueltig As Integer
        Dim Ergebnis As Object
        Dim Ergebnis1 As Integer

        ' Starting at i = 0 is harmless: Left(text, 0) is empty, so Right of it never equals "/".
        For i = 0 To Len(TextBox1.Text)
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(TextBox1.Text, i), 1) = "/" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Forward slashes (/) are not allowed." + vbNewLine + "Please use a backslash instead (\).", 64, "New Folder")
                Else
                    MsgBox("Schrägstriche (/) sind nicht erlaubt." + vbNewLine + "Bitte verwenden Sie stattdessen einen Backslash (\).", 64, "Neuer Ordner")
                End If
                Exit Sub
            End If
        Next

        ' strUngueltig becomes 1 if any of / : * ? < > | appears; e.g. "a*b" becomes " a*b", InStr
        ' finds "*" at 3, and the dialog stays open.
        strUngueltig = 0
        Ergebnis = 0
        ' The leading space only shifts positions by one, so any hit still returns a value above
        ' zero, and empty input returns 0.
        Ergebnis = InStr(" " & TextBox1.Text, "/", CompareMethod.Text)
        If Ergebnis > 0 Then
            strUngueltig = 1
        End If
        Ergebnis = 0
        Ergebnis = InStr(" " & TextBox1.Text, ":", CompareMethod.Text)
        If Ergebnis > 0 Then
            strUngueltig = 1
        End If
        Ergebnis = 0
        Ergebnis = InStr(" " & TextBox1.Text, "*", CompareMethod.Text)
        If Ergebnis > 0 Then
            strUngueltig = 1
        End If
        Ergebnis = 0
        Ergebnis = InStr(" " & TextBox1.Text, "?", CompareMethod.Text)
        If Ergebnis > 0 Then
            strUngueltig = 1
        End If
        Ergebnis = 0
        Ergebnis = InStr(" " & TextBox1.Text, "<", CompareMethod.Text)
        If Ergebnis > 0 Then
            strUngueltig = 1
        End If
        Ergebnis = 0
        Ergebnis = InStr(" " & TextBox1.Text, ">", CompareMethod.Text)
        If Ergebnis > 0 Then
            strUngueltig = 1
        End If
        Ergebnis = 0
        Ergebnis = InStr(" " & TextBox1.Text, "|", CompareMethod.Text)
        If Ergebnis > 0 Then
            strUngueltig = 1
        End If
        If strUngueltig = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The name contains characters that are not allowed.", 16, Me.Text)
            Else
                MsgBox("Der Name enthält nicht erlaubte Zeichen.", 16, Me.Text)
            End If
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Ergebnis1 = 0
        ' Both the existence test and the later MkDir calls must use the same base chosen here,
        ' since the base is concatenated directly and must already end with a backslash.
        If Form2.Fenster.Text = "2" Then
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & TextBox1.Text) Then
                Ergebnis1 = 1
            End If
        Else
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & TextBox1.Text) Then
                Ergebnis1 = 1
            End If
        End If
        If Ergebnis1 = 1 Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("A folder using this name already exists.", 64, "New Folder")
            Else
                MsgBox("Es existiert bereits ein Ordner mit diesem Namen.", 64, "Neuer Ordner")
            End If
            ' Reselecting and refocusing lets the user edit the name in place instead of reopening
            ' the dialog.
            TextBox1.SelectAll()
            TextBox1.Focus()
            Exit Sub
        End If

        If Form2.Fenster.Text = "2" Then
            ' Each prefix ending in a backslash is created first; with base "D:\Data\" and "a\b\c"
            ' this makes "D:\Data\a\" and "D:\Data\a\b\" before "D:\Data\a\b\c". A parent that
            ' already exists raises an error that On Error Resume Next skips.
            For j = 1 To Len(TextBox1.Text)
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(TextBox1.Text, j), 1) = "\" Then
                    MkDir(Form2.Location_b.Text & Microsoft.VisualBasic.Left(TextBox1.Text, j))
                End If
            Next
            MkDir(Form2.Location_b.Text & TextBox1.Text)
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & TextBox1.Text) Then
                If CheckBox1.Checked = True Then
                    ' Appending the trailing backslash keeps the base in the form the
                    ' concatenations above expect, so later creations under the new folder build
                    ' correct paths.
                    Form2.Location_b.Text = Form2.Location_b.Text & TextBox1.Text & "\"
                End If
                ' The listing is refreshed after any base change, so it shows the new folder or,
                ' with CheckBox1 set, its contents.
                Form1.EinlesenLokal()
            Else
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("The folder could not be created.", 16, Me.Text)
                Else
                    MsgBox("Der Ordner konnte nicht erstellt werden.", 16, Me.Text)
                End If
                TextBox1.SelectAll()
                TextBox1.Focus()
                Exit Sub
            End If
        Else
            ' Same prefix creation as the Location_b branch, but against Form2.Location.
            For j = 1 To Len(TextBox1.Text)
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(TextBox1.Text, j), 1) = "\" Then
                    MkDir(Form2.Location.Text & Microsoft.VisualBasic.Left(TextBox1.Text, j))
                End If
            Next
            MkDir(Form2.Location.Text & TextBox1.Text)
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & TextBox1.Text) Then
                If CheckBox1.Checked = True Then
                    ' Keeps Location ending in a backslash, like the Location_b branch.
                    Form2.Location.Text = Form2.Location.Text & TextBox1.Text & "\"
                End If
                Form1.EinlesenLokal()
            Else
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("The folder could not be created.", 16, Me.Text)
                Else
                    MsgBox("Der Ordner konnte nicht erstellt werden.", 16, Me.Text)
                End If
                TextBox1.SelectAll()
                TextBox1.Focus()
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Cancel closes without touching the file system or Form2's paths.
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            ' The help program is started from the application folder with a topic argument; the
            ' EN suffix selects English help.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 26EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 26", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "New Folder"
            CheckBox1.Text = "Change to new folder after creation"
            Button2.Text = "Cancel"
        End If
        ' Form64.isOn "1" means its background colour is copied onto this dialog.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        ' Focus is set from the timer tick rather than here, so it takes effect once the form is
        ' actually shown.
        Timer2.Enabled = True
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Disabling first makes the tick fire only once per initForm call.
        Timer2.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub Form40_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
