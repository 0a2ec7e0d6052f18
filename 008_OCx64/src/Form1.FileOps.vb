' Prepares copy, delete and rename operations for the entries selected in whichever of the two
' file lists is active: when Form2.Fenster holds "2" the code uses ListView2 with
' Form2.Location_b, otherwise ListView1 with Form2.Location. prepareFileOPs removes the ".." entry
' from the selection and fills Form2.DateiOps with full paths, which Kopieren and Löschen then
' check before opening the modal dialogs Form41 and Form7. Data passes through text properties on
' Form2 (paths, the language flag, the optical flag, the target path) rather than through return
' values, so checkIfOptical must run before Form2.isOptical is read. Every routine uses On Error
' Resume Next, so a failing statement is skipped and the next one still runs.
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO
Imports IWshRuntimeLibrary
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports System.Runtime.Remoting
Imports System.Drawing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Form2.DateiOps from scratch on each call. The path prefix is joined directly to the
    ''' item text, so it has to end in a backslash; for example "C:\Data\" with folder "Docs" gives
    ''' "C:\Data\Docs\", and with file "a.txt" gives "C:\Data\a.txt".
    ''' </summary>
    Sub prepareFileOPs()
        On Error Resume Next
        Form2.DateiOps.Items.Clear()
        If Form2.Fenster.Text = "2" Then
            ' The first pass drops the ".." parent entry from the selection so it is never treated
            ' as a real item; the second pass tests the text again before adding a path.
            For hh As Integer = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(hh).Text = ".." Then ListView2.SelectedItems(hh).Selected = False
            Next
            For gg As Integer = 0 To ListView2.SelectedItems.Count - 1
                If Not ListView2.SelectedItems(gg).Text = ".." Then
                    If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(gg).Text) Then
                        Form2.DateiOps.Items.Add(Form2.Location_b.Text & ListView2.SelectedItems(gg).Text & "\")
                    Else
                        Form2.DateiOps.Items.Add(Form2.Location_b.Text & ListView2.SelectedItems(gg).Text)
                    End If
                End If
            Next
        Else
            For ff As Integer = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(ff).Text = ".." Then ListView1.SelectedItems(ff).Selected = False
            Next
            For ee As Integer = 0 To ListView1.SelectedItems.Count - 1
                If Not ListView1.SelectedItems(ee).Text = ".." Then
                    If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(ee).Text) Then
                        Form2.DateiOps.Items.Add(Form2.Location.Text & ListView1.SelectedItems(ee).Text & "\")
                    Else
                        Form2.DateiOps.Items.Add(Form2.Location.Text & ListView1.SelectedItems(ee).Text)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only removes ".." from the active list's selection and leaves Form2.DateiOps untouched,
    ''' because renaming works on the list items themselves.
    ''' </summary>
    Sub prepareFileOPsMini()
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            For hh As Integer = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(hh).Text = ".." Then ListView2.SelectedItems(hh).Selected = False
            Next
        Else
            For ff As Integer = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(ff).Text = ".." Then ListView1.SelectedItems(ff).Selected = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes "1" into Form2.isOptical for a CD-ROM drive, otherwise "0". Only the first two
    ''' characters count, e.g. "D:" from "D:\Music\".
    ''' </summary>
    Public Sub checkIfOptical(drv As String)
        On Error Resume Next
        ' Stays 0 unless a matching drive reports CDRom, so an unknown drive letter counts as not
        ' optical.
        Dim thisBool As Integer = 0

        Dim allDrives() As System.IO.DriveInfo
        allDrives = System.IO.DriveInfo.GetDrives()

        Dim d As System.IO.DriveInfo
        For Each d In allDrives
            ' Case-insensitive match on the first two characters: DriveInfo name "D:\" and
            ' argument "d:\Music" both reduce to "d:". The loop stops at the first CD-ROM match.
            If LCase(Strings.Left(d.Name, 2)) = LCase(Strings.Left(drv, 2)) Then
                If d.DriveType = System.IO.DriveType.CDRom Then
                    thisBool = 1
                    Exit For
                End If
            End If
        Next

        Form2.isOptical.Text = thisBool.ToString
    End Sub


    ''' <summary>
    ''' Builds the selection and then sets up Form41 and shows it modally; Form41 is closed first so
    ''' that any open instance is gone before its fields are set.
    ''' </summary>
    Sub Kopieren()
        On Error Resume Next
        ' Records which list was active before prepareFileOPs runs; if the value differs
        ' afterwards, End terminates the whole application at once.
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        Form2.Temp.Text = ""
        prepareFileOPs()
        If Form2.Fenster_Copy.Text = Form2.Fenster.Text Then
        Else
            End
        End If
        ' If the selection is empty, for example when only ".." was selected, the cursor is
        ' restored and nothing opens.
        If Form2.DateiOps.Items.Count = 0 Then
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        secPathCheck()
        ' When the second file window is visible, the folder dialog starts at the inactive list's
        ' path, so the other pane becomes the default destination.
        If Dateifenster2.Visible = True Then
            If Form2.Fenster.Text = "2" Then
                FolderBrowserDialog1.SelectedPath = Form2.Location.Text
            Else
                FolderBrowserDialog1.SelectedPath = Form2.Location_b.Text
            End If
        End If
        Form41.Close()
        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            If Form2.Fenster.Text = "2" Then
                Form41.TextBox1.Text = Form2.Location.Text
            Else
                Form41.TextBox1.Text = Form2.Location_b.Text
            End If
        End If
        Form41.Opacity = 1
        ' Button2 is relabelled only in the English branch; in the German branch it keeps its
        ' existing text.
        If Form2.lang.Text = "1" Then
            Form41.Text = "Copy"
            Form41.Button2.Text = "Cancel"
        Else
            Form41.Text = "Kopieren"
        End If
        Form41.PictureBox1.Image = Form2.copySym.Image
        Cursor = Cursors.Arrow
        Form41.initForm()
        Form41.ShowDialog()
    End Sub

    ''' <summary>
    ''' Checks run in this order: the selection is not empty, the drive is not optical, every
    ''' selected item still exists, and no protected system folder is included. Only after all of
    ''' them pass are Form7 and Form2.DateiOpsZielpfad prepared, so each early Exit Sub leaves Form7
    ''' closed.
    ''' </summary>
    Sub Löschen()
        On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        Form7.Close()
        Form2.Temp.Text = ""
        prepareFileOPs()
        If Form2.Fenster_Copy.Text = Form2.Fenster.Text Then
        Else
            End
        End If
        If Form2.DateiOps.Items.Count = 0 Then
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        Dim testLocBase As String
        If Form2.Fenster.Text = "2" Then
            testLocBase = Form2.Location_b.Text
        Else
            testLocBase = Form2.Location.Text
        End If
        ' Only the drive prefix of the active list's path is tested, for example "E:" from
        ' "E:\Photos\".
        checkIfOptical(Strings.Left(testLocBase, 2))
        If Form2.isOptical.Text = "1" Then
            Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Delete")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Löschen")
            End If
            Exit Sub
        End If
        secPathCheck()
        Dim check_DateiExistent As Object
        Dim check_ExistentFlag As Integer = 0
        ' Each selected name must still exist under the active path, either as a file or as a
        ' directory. The first missing name sets check_ExistentFlag and stops the loop before
        ' anything is deleted.
        If Form2.Fenster.Text = "2" Then
            For a As Integer = 0 To ListView2.SelectedItems.Count - 1
                check_DateiExistent = 0
                If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(a).Text) Then
                    check_DateiExistent = 1
                End If
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(a).Text) Then
                    check_DateiExistent = 1
                End If
                If check_DateiExistent = 0 Then
                    check_ExistentFlag = 1
                    Exit For
                End If
            Next
        Else
            For a As Integer = 0 To ListView1.SelectedItems.Count - 1
                check_DateiExistent = 0
                If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(a).Text) Then
                    check_DateiExistent = 1
                End If
                If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(a).Text) Then
                    check_DateiExistent = 1
                End If
                If check_DateiExistent = 0 Then
                    check_ExistentFlag = 1
                    Exit For
                End If
            Next
        End If
        If check_ExistentFlag = 1 Then
            Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("At least one of the selected objects does not exist anymore. The process was cancelled.", MsgBoxStyle.Critical, "Delete")
            Else
                MsgBox("Mindestens eines der ausgewählten Objekte existiert nicht mehr. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, "Löschen")
            End If
            Exit Sub
        End If
        'security
        For a As Integer = 0 To Form2.DateiOps.Items.Count - 1
            If LCase(Form2.DateiOps.Items(a).ToString) = LCase(Strings.Left(Form2.HomePath.Text, 2)) & "\users\" Then
                Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("Deleting the ""Users"" folder was blocked for security reasons.", MsgBoxStyle.Information, "Delete")
                Else
                    MsgBox("Das Löschen des ""Users""-Ordners wurde aus Sicherheitsgründen blockiert.", MsgBoxStyle.Information, "Löschen")
                End If
                Exit Sub
            End If
            If LCase(Form2.DateiOps.Items(a).ToString) = LCase(Strings.Left(Form2.WinDir.Text, 2)) & "\windows\" Then
                Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("Deleting the ""Windows"" folder was blocked for security reasons.", MsgBoxStyle.Information, "Delete")
                Else
                    MsgBox("Das Löschen des ""Windows""-Ordners wurde aus Sicherheitsgründen blockiert.", MsgBoxStyle.Information, "Löschen")
                End If
                Exit Sub
            End If
            ' The old Windows folder is never deleted here. The user can only choose to start Disk
            ' Cleanup through Shell, and the method exits in both cases.
            If LCase(Form2.DateiOps.Items(a).ToString) = LCase(Strings.Left(Form2.WinDir.Text, 2)) & "\windows.old\" Then
                Cursor = Cursors.Arrow
                Dim askOld As Object
                If Form2.lang.Text = "1" Then
                    askOld = MsgBox("The folder """ & Form2.DateiOps.Items(a).ToString & """ can only be deleted by using the Windows Disk Cleanup." & vbCrLf & "Do you want to run it now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete")
                Else
                    askOld = MsgBox("Der Ordner """ & Form2.DateiOps.Items(a).ToString & """ kann nur über die Windows-Datenträgerbereinigung gelöscht werden." & vbCrLf & "Möchten Sie diese jetzt aufrufen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen")
                End If
                If askOld = MsgBoxResult.Yes Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("In Windows Disk Cleanup select ""Clean up system files"". Then select in the following list ""Previous Windows Installation(s)"".", MsgBoxStyle.Information, "Delete")
                    Else
                        MsgBox("Wählen Sie in der Windows-Datenträgerbereinigung ""Systemdateien bereinigen"". Wählen Sie anschließend in der Auswahlliste ""Vorherige Windows-Installation(en)"".", MsgBoxStyle.Information, "Löschen")
                    End If
                    Cursor = Cursors.WaitCursor
                    Shell("cleanmgr.exe", AppWinStyle.NormalFocus)
                    Cursor = Cursors.Arrow
                End If
                Exit Sub
            End If
        Next
        'sicherheitsabfrage
        If Form2.DateiOps.Items.Count = 1 Then
            If Form2.Fenster.Text = "2" Then
                If Form2.lang.Text = "1" Then
                    Form7.Label1.Text = """" & ListView2.SelectedItems(0).Text & """ will be deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."
                Else
                    Form7.Label1.Text = """" & ListView2.SelectedItems(0).Text & """ wird gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                End If
            Else
                If Form2.lang.Text = "1" Then
                    Form7.Label1.Text = """" & ListView1.SelectedItems(0).Text & """ will be deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."
                Else
                    Form7.Label1.Text = """" & ListView1.SelectedItems(0).Text & """ wird gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                End If
            End If
        Else
            If Form2.lang.Text = "1" Then
                ' Str puts a leading space before non-negative numbers, so keeping Len-1
                ' characters from the right turns Str(3) = " 3" into "3".
                Form7.Label1.Text = Strings.Right(Str(Form2.DateiOps.Items.Count), Len(Str(Form2.DateiOps.Items.Count)) - 1) & " elements will be deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."
            Else
                Form7.Label1.Text = Strings.Right(Str(Form2.DateiOps.Items.Count), Len(Str(Form2.DateiOps.Items.Count)) - 1) & " Elemente werden gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
            End If
            ' LinkLabel1 is made visible only for multi-item deletes.
            Form7.LinkLabel1.Visible = True
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.DateiOpsZielpfad.Text = Form2.Location_b.Text
        Else
            Form2.DateiOpsZielpfad.Text = Form2.Location.Text
        End If
        ' Ensures the target path ends in exactly one backslash, for example "D:\Temp" becomes
        ' "D:\Temp\" while "D:\Temp\" stays unchanged.
        If Strings.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then
        Else
            Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
        End If
        Cursor = Cursors.Arrow
        Opacity = 1
        ' Form7 is initialised after its label and the target path are set, and it is shown
        ' modally, so Löschen returns only after the dialog closes.
        Form7.initForm()
        Form7.ShowDialog()
    End Sub


    ''' <summary>
    ''' One item is renamed in place in the list; several items go to Form42.
    ''' </summary>
    Sub Umbenennen()
        On Error Resume Next
        prepareFileOPsMini()
        Dim umbLoc As String
        If Form2.Fenster.Text = "2" Then
            ' An empty selection, including one that held only "..", ends the call before the
            ' drive check.
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            umbLoc = Form2.Location_b.Text
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            umbLoc = Form2.Location.Text
        End If

        checkIfOptical(Strings.Left(umbLoc, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Rename")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Umbenennen")
            End If
            Exit Sub
        End If

        If Form2.Fenster.Text = "2" Then
            ' The colon puts both statements inside the single-line If, so Exit Sub runs only when
            ' exactly one item is selected, after in-place label editing has started.
            If ListView2.SelectedItems.Count = 1 Then ListView2.SelectedItems(0).BeginEdit() : Exit Sub
        Else
            If ListView1.SelectedItems.Count = 1 Then ListView1.SelectedItems(0).BeginEdit() : Exit Sub
        End If

        ' Reached only with two or more selected items on a writable drive.
        Form42.initForm()
        Form42.ShowDialog()
    End Sub

End Class
