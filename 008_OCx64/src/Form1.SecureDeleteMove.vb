' Starts two file operations on the current selection of the active file pane. Secure deletion
' checks the drive, the item types and that the items still exist before it opens the Form48
' confirmation dialog; moving prepares the Form41 target dialog. Form2's text fields act as shared
' state: Fenster picks the active pane ("2" means the second pane with path Location_b, otherwise
' Location), lang picks English when "1", and DateiOps holds the items read after prepareFileOPs
' runs. Both methods copy Fenster into Fenster_Copy first and end the program if prepareFileOPs
' leaves it different.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed check resets the cursor to the arrow and returns before Form48 is shown. Only
    ''' when all checks pass are Form48's label, the target path and the timer set and the dialog
    ''' opened modally.
    ''' </summary>
    Public Sub SicherLöschen()
        ' With On Error Resume Next, a failing statement is skipped instead of aborting the
        ' method, so the later checks still run on whatever state results.
        On Error Resume Next
        ' This copy must be taken before prepareFileOPs runs, so that the comparison after it can
        ' tell whether Fenster changed.
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Dim found As Object
        Dim nonExists As Integer
        Dim j As Integer
        Dim i As Integer
        Dim trackLoc As String
        If Form2.Fenster.Text = "2" Then
            trackLoc = Form2.Location_b.Text
        Else
            trackLoc = Form2.Location.Text
        End If
        ' Only the first two characters of the active path, the drive such as "C:", are passed.
        ' checkIfOptical reports its result through Form2.isOptical.
        checkIfOptical(Strings.Left(trackLoc, 2))
        If Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbInformation, "Secure Delete")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbInformation, "Sicher löschen")
            End If
            Exit Sub
        End If
        Form48.Close()
        Form2.Temp.Text = ""
        prepareFileOPs()
        ' If Fenster no longer matches the copy, End terminates the whole application at once.
        If Form2.Fenster_Copy.Text = Form2.Fenster.Text Then
        Else
            End
        End If
        ' Prüfen, ob Ordner enthalten sind
        For i = 0 To Form2.DateiOps.Items.Count - 1
            ' A single directory anywhere in DateiOps cancels the operation for all items.
            If My.Computer.FileSystem.DirectoryExists(Form2.DateiOps.Items(i).ToString) Then
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("Only files can be secure deleted, no folders.", vbInformation, "Secure Delete")
                Else
                    MsgBox("Es können nur Dateien sicher gelöscht werden, keine Ordner.", vbInformation, "Sicher löschen")
                End If
                Exit Sub
            End If
        Next
        ' Prüfen, ob Dateien enthalten sind
        If (Form2.DateiOps.Items.Count) = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        secPathCheck()
        ' Sicherstellen, dass die Datei existiert
        nonExists = 0
        ' Each selected item of the active pane's list view is joined to that pane's path. It
        ' counts as present if it exists as either a file or a folder. The loop stops at the first
        ' missing item, so nonExists ends as 0 or 1.
        If Form2.Fenster.Text = "2" Then
            For j = 0 To (ListView2.SelectedItems.Count - 1)
                found = 0
                If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(j).Text) Then
                    found = 1
                End If
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(j).Text) Then
                    found = 1
                End If
                If found = 0 Then
                    nonExists = 1
                    Exit For
                End If
            Next
        Else
            For j = 0 To (ListView1.SelectedItems.Count - 1)
                found = 0
                If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems.Item(j).Text) Then
                    found = 1
                End If
                If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems.Item(j).Text) Then
                    found = 1
                End If
                If found = 0 Then
                    nonExists = 1
                    Exit For
                End If
            Next
        End If
        If nonExists = 1 Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("At least one of the selected objects does not exist anymore. The process was cancelled.", vbCritical, "Secure Delete")
            Else
                MsgBox("Mindestens eines der ausgewählten Objekte existiert nicht mehr. Der Vorgang wurde abgebrochen.", vbCritical, "Sicher löschen")
            End If
            Exit Sub
        End If
        If Form2.DateiOps.Items.Count = 1 Then
            If Form2.lang.Text = "1" Then
                Form48.Label1.Text = Chr(34) & Form2.DateiOps.Items(0).ToString & Chr(34) & " will be secure deleted." & vbNewLine & "Recovering from the Recycle Bin is not possible."
            Else
                Form48.Label1.Text = Chr(34) & Form2.DateiOps.Items(0).ToString & Chr(34) & " wird sicher gelöscht." & vbNewLine & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
            End If
        Else
            If Form2.lang.Text = "1" Then
                ' Str puts a leading space before a non-negative number, so for 3 items Str gives
                ' " 3", Len is 2 and Right keeps 1 character, which yields "3 elements ...".
                Form48.Label1.Text = Strings.Right(Str(Form2.DateiOps.Items.Count), Len(Str(Form2.DateiOps.Items.Count)) - 1) & " elements will be secure deleted." & vbNewLine & "Recovering from the Recycle Bin is not possible."
            Else
                Form48.Label1.Text = Strings.Right(Str(Form2.DateiOps.Items.Count), Len(Str(Form2.DateiOps.Items.Count)) - 1) & " Elemente werden sicher gelöscht." & vbNewLine & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
            End If
            ' LinkLabel2 on Form48 is made visible only when more than one item is affected.
            Form48.LinkLabel2.Visible = True
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.DateiOpsZielpfad.Text = Form2.Location_b.Text
        Else
            Form2.DateiOpsZielpfad.Text = Form2.Location.Text
        End If
        ' After this step the target path always ends in a backslash: "C:\Data" becomes
        ' "C:\Data\", while "C:\" stays unchanged.
        If Strings.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then

        Else
            Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
        End If
        Me.Cursor = Cursors.Arrow
        Form48.initForm()
        Me.Opacity = 1
        ' Timer1 is enabled before ShowDialog, because ShowDialog blocks until Form48 closes.
        Form48.Timer1.Enabled = True
        Form48.ShowDialog()
    End Sub

    ''' <summary>
    ''' Moving uses the same setup as secure deletion but skips the optical-drive, folder and
    ''' existence checks. Choosing the target is left to Form41.
    ''' </summary>
    Public Sub Verschieben()
        On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()

        Form2.Temp.Text = ""
        prepareFileOPs()
        If Form2.Fenster_Copy.Text = Form2.Fenster.Text Then
        Else
            End
        End If
        If (Form2.DateiOps.Items.Count) = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        secPathCheck()

        ' When the second pane is visible, the folder browser starts in the path of the pane that
        ' is not active.
        If Dateifenster2.Visible = True Then
            If Form2.Fenster.Text = "2" Then
                FolderBrowserDialog1.SelectedPath = Form2.Location.Text
            Else
                FolderBrowserDialog1.SelectedPath = Form2.Location_b.Text
            End If
        End If
        Form41.Close()
        ' Form41's text box gets the inactive pane's path only when
        ' ZweitesDateifensterToolStripMenuItem1 is checked.
        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            If Form2.Fenster.Text = "2" Then
                Form41.TextBox1.Text = Form2.Location.Text
            Else
                Form41.TextBox1.Text = Form2.Location_b.Text
            End If
        End If
        If Form2.lang.Text = "1" Then
            Form41.Text = "Move"
        Else
            Form41.Text = "Verschieben"
        End If
        Form41.PictureBox1.Image = Form2.moveSym.Image
        Me.Cursor = Cursors.Arrow
        Form41.initForm()
        Form41.ShowDialog()

    End Sub

End Class
