''' <summary>
''' Form41 is a dialog that asks for the destination folder of a copy, move or duplicate operation,
''' with the mode read from its own caption. The caller sets Me.Text and calls initForm before
''' showing it, because both the prompt wording and the later Form5 setup branch on that caption.
''' The OK handler normalises and checks the typed path, writes it to Form2.DateiOpsZielpfad, offers
''' to create missing folders, and then opens Form5 modally. Form2.lang.Text = "1" switches the
''' dialog and its messages to English throughout; other values keep German.
''' </summary>
Public Class Form41

    ''' <summary>
    ''' Prepares the dialog before it is shown. The prompt matches the caption exactly, so a caption
    ''' such as "Duplizieren" leaves Label1 unchanged. The timer is enabled last so that the text
    ''' box gets focus only once the form is on screen.
    ''' </summary>
    Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Button2.Text = "Cancel"
            Button3.Text = "Browse..."
        End If
        If Me.Text = "Kopieren" Then Label1.Text = "Geben Sie den Pfad des Ordners ein, in den die Objekte" & vbNewLine & "kopiert werden sollen."
        If Me.Text = "Verschieben" Then Label1.Text = "Geben Sie den Pfad des Ordners ein, in den die Objekte" & vbNewLine & "verschoben werden sollen."
        If Me.Text = "Copy" Then Label1.Text = "Enter the path where the objects should be copied."
        If Me.Text = "Move" Then Label1.Text = "Enter the path where the objects should be moved."
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the destination and starts the operation. Each rejected input shows a message and
    ''' returns with the dialog still open, so the user can correct it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' UNC paths beginning with "\\" are refused, and the user is told to map a drive letter
        ' instead.
        If Strings.Left(TextBox1.Text, 2) = "\\" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Assign a drive letter to a network drive via ""Drive – Connect to Network Drive..."" and use it to address it.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Weisen Sie einem Netzlaufwerk mit der Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu und sprechen Sie es darüber an.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        ElseIf Strings.Left(TextBox1.Text, 1) = "\" Then
            If Form2.Fenster.Text = "2" Then
                TextBox1.Text = Strings.Left(Form2.Location_b.Text, 2) & TextBox1.Text
            Else
                TextBox1.Text = Strings.Left(Form2.Location.Text, 2) & TextBox1.Text
            End If
        End If
        If Form2.lang.Text = "1" Then
            If Strings.Left(TextBox1.Text, 1) = "." Then
                MsgBox("Please enter a full path.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            ElseIf Not Strings.Right(Strings.Left(TextBox1.Text, 3), 1) = "\" Then
                MsgBox("Please enter a full path.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        Else
            If Strings.Left(TextBox1.Text, 1) = "." Then
                MsgBox("Bitte geben Sie einen vollständigen Pfad ein.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            ElseIf Not Strings.Right(Strings.Left(TextBox1.Text, 3), 1) = "\" Then
                MsgBox("Bitte geben Sie einen vollständigen Pfad ein.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If

        Form2.DateiOpsZielpfad.Text = TextBox1.Text
        ' A trailing backslash is added so that the destination has the same form as Location and
        ' Location_b for the comparison below. For example, "D:\Ziel" becomes "D:\Ziel\".
        If Not Strings.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"

        If Form2.Fenster.Text = "2" Then
            ' The comparison ignores case, so "d:\quelle\" counts as identical to "D:\Quelle\".
            If LCase(Form2.DateiOpsZielpfad.Text) = LCase(Form2.Location_b.Text) Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Source and destination path must not be identical. Select an other destination folder.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Information, Me.Text)
                End If
                Exit Sub
            End If
        Else
            If LCase(Form2.DateiOpsZielpfad.Text) = LCase(Form2.Location.Text) Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Source and destination path must not be identical. Select an other destination folder.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Information, Me.Text)
                End If
                Exit Sub
            End If
        End If

        ' checkIfOptical is given only the drive part, for example "D:", and reports its result
        ' through Form2.isOptical.Text, which is read straight afterwards.
        Form1.checkIfOptical(Strings.Left(Form2.DateiOpsZielpfad.Text, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If

        If Not My.Computer.FileSystem.DirectoryExists(Form2.DateiOpsZielpfad.Text) Then
            Dim myres As Object
            If Form2.lang.Text = "1" Then
                myres = MsgBox("The destination path """ & Form2.DateiOpsZielpfad.Text & """ does not exist. Do you want to create it now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
            Else
                myres = MsgBox("Der angegebene Zielpfad """ & Form2.DateiOpsZielpfad.Text & """ existiert nicht. Möchten Sie ihn jetzt erstellen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
            End If
            If myres = MsgBoxResult.Yes Then
                Dim myi As Integer
                ' Creates each ancestor level in turn, one for every prefix that ends in a
                ' backslash. For "D:\A\B\" these are "D:\", "D:\A\" and "D:\A\B\". Levels that
                ' already exist make MkDir fail, and On Error Resume Next skips those failures.
                For myi = 1 To Len(Form2.DateiOpsZielpfad.Text)
                    If Strings.Right(Microsoft.VisualBasic.Left(Form2.DateiOpsZielpfad.Text, myi), 1) = "\" Then MkDir(Microsoft.VisualBasic.Left(Form2.DateiOpsZielpfad.Text, myi))
                Next
                MkDir(Form2.DateiOpsZielpfad.Text)
                ' Success is judged only by whether the folder exists afterwards, because errors
                ' from MkDir are suppressed.
                If Not My.Computer.FileSystem.DirectoryExists(Form2.DateiOpsZielpfad.Text) Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("The destination path """ & Form2.DateiOpsZielpfad.Text & """ could not be created.", MsgBoxStyle.Information, Me.Text)
                    Else
                        MsgBox("Der Zielpfad """ & Form2.DateiOpsZielpfad.Text & """ konnte nicht erstellt werden.", MsgBoxStyle.Information, Me.Text)
                    End If
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If

        ' Makes this dialog invisible without closing it while Form5 runs modally; Me.Close
        ' follows once Form5 returns.
        Me.Opacity = 0

        ' The operation type is again taken from this dialog's caption, in either language. Any
        ' caption other than move or duplicate is treated as copy.
        If Me.Text = "Verschieben" Or Me.Text = "Move" Then
            Form5.PictureBox1.Image = Form2.moveSym.Image
            If Form2.lang.Text = "1" Then
                Form5.Text = "Move"
                Form5.Label1.Text = "Moving is being prepared..."
            Else
                Form5.Text = "Verschieben"
                Form5.Label1.Text = "Verschieben wird vorbereitet..."
            End If
            ' CheckBox1 in Form5 is hidden only for a move and is shown for copy and duplicate.
            Form5.CheckBox1.Visible = False
        ElseIf Me.Text = "Duplizieren" Or Me.Text = "Duplicate" Then
            Form5.PictureBox1.Image = Form2.copySym.Image
            If Form2.lang.Text = "1" Then
                Form5.Text = "Duplicate"
                Form5.Label1.Text = "Duplicating is being prepared..."
            Else
                Form5.Text = "Duplizieren"
                Form5.Label1.Text = "Duplizieren wird vorbereitet..."
            End If
            Form5.CheckBox1.Visible = True
        Else
            Form5.PictureBox1.Image = Form2.copySym.Image
            If Form2.lang.Text = "1" Then
                Form5.Text = "Copy"
                Form5.Label1.Text = "Copying is being prepared..."
            Else
                Form5.Text = "Kopieren"
                Form5.Label1.Text = "Kopieren wird vorbereitet..."
            End If
            Form5.CheckBox1.Visible = True
        End If
        If Form2.lang.Text = "1" Then Form5.Button2.Text = "Cancel"
        Form5.PictureBox1.Image = PictureBox1.Image
        Form5.Label2.Text = ""
        ' Form5 is filled in first and then initialised with initForm, and only after that is it
        ' shown, so its initForm sees the caption, labels and image set here.
        Form5.initForm()

        Form5.ShowDialog()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills TextBox1 from the shared folder browser on Form1, giving the dialog a description that
    ''' matches the mode.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        If Me.Text = "Kopieren" Then Form1.FolderBrowserDialog1.Description = "Kopieren - Wählen Sie einen Zielordner aus:"
        If Me.Text = "Verschieben" Then Form1.FolderBrowserDialog1.Description = "Verschieben - Wählen Sie einen Zielordner aus:"
        If Me.Text = "Copy" Then Form1.FolderBrowserDialog1.Description = "Copy - Select a destination folder:"
        If Me.Text = "Move" Then Form1.FolderBrowserDialog1.Description = "Move - Select a destination folder:"
        Dim strn As String
3:      If Form1.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            strn = Form1.FolderBrowserDialog1.SelectedPath
            ' Makes sure the chosen path ends in a backslash, matching the form that the OK
            ' handler produces.
            If Strings.Right(strn, 1) = "\" Then
            Else
                strn = strn & "\"
            End If
            Form1.checkIfOptical(Strings.Left(strn, 2))
            If Form2.isOptical.Text = "1" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, Me.Text)
                End If
                ' Jumps back to the label before the folder browser, which reopens it. This
                ' repeats until a drive that is not reported as optical is chosen or the user
                ' cancels.
                GoTo 3
            Else
                TextBox1.Text = strn
            End If
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Starts OCHelp.exe from the application folder with topic argument "01", or "01EN" for
    ''' English. The wait cursor covers only the Shell call.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 01EN", vbNormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 01", vbNormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Selects the whole path on focus, so that typing replaces the suggested text instead of
    ''' adding to it.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' The timer runs once: it switches itself off on the first tick and moves the focus to the
    ''' path box after initForm has enabled it.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub Form41_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
