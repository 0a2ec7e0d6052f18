''' <summary>
''' Sets file attributes on the selected items of the active pane. Button1 builds an attribute mask
''' from the checkboxes and passes each selected path to attributeSetzen, which applies the mask and
''' can recurse into folder contents. It then reports whether any item failed and reloads Form1's
''' listing.
''' </summary>
Public Class Form17

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form2.lang.Text = "1" Then
            Me.Text = "Change Attributes"
            CheckBox1.Text = "Read-only"
            CheckBox2.Text = "Hidden"
            CheckBox4.Text = "Archive"
            CheckBox5.Text = "Also apply to the contents of folders"
            CheckBox6.Text = "Change files only"
            CheckBox7.Text = "Change folders only"
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    ''' <summary>
    ''' Every selected item of the active pane gets exactly the ticked attributes R/H/S/A.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The mask is built from the standard attribute bits, for example Read-only and Archive
        ' give 1 Or 32 = 33. SetAttr replaces the whole set, so unticked attributes are cleared.
        Dim attr As Integer = 0
        If CheckBox1.Checked Then attr = attr Or vbReadOnly
        If CheckBox2.Checked Then attr = attr Or vbHidden
        If CheckBox3.Checked Then attr = attr Or vbSystem
        If CheckBox4.Checked Then attr = attr Or vbArchive
        ' A failure only sets this marker, and the loop goes on with the remaining items, so one
        ' message covers all failures.
        Dim fehler As Integer = 0
        Dim lv As ListView = Form1.ListView1
        Dim loc As String = Form2.Location.Text
        If Form2.Fenster.Text = "2" Then lv = Form1.ListView2 : loc = Form2.Location_b.Text
        Me.Cursor = Cursors.WaitCursor
        For Each it As ListViewItem In lv.SelectedItems
            If it.Text = ".." Then Continue For
            If attributeSetzen(loc & it.Text, attr) = False Then fehler = 1
        Next
        Me.Cursor = Cursors.Arrow
        If fehler = 1 Then
            If Form2.lang.Text = "1" Then MsgBox("The attributes of at least one object could not be changed.", vbCritical, Me.Text) Else MsgBox("Die Attribute mindestens eines Objekts konnten nicht geändert werden.", vbCritical, Me.Text)
        End If
        Me.Close()
        ' The listing is reloaded so the changed attributes show in the pane.
        Form1.EinlesenLokal()
    End Sub

    Private Function attributeSetzen(p As String, attr As Integer) As Boolean
        ' Any error jumps to label 10, so the path that failed returns False.
        On Error GoTo 10
        Dim istOrdner As Boolean = My.Computer.FileSystem.DirectoryExists(p)
        ' CheckBox6 (files only) skips folders and CheckBox7 (folders only) skips files. If both
        ' are ticked, no entry is changed.
        If istOrdner And CheckBox6.Checked = False Then SetAttr(p, attr)
        If istOrdner = False And CheckBox7.Checked = False Then SetAttr(p, attr)
        ' The recursion depends only on CheckBox5, so with files only ticked, a folder itself is
        ' left alone while every file below it is changed.
        If istOrdner And CheckBox5.Checked Then
            For Each s As String In IO.Directory.GetFileSystemEntries(p)
                ' The first failing entry stops the walk of that folder, and the remaining entries
                ' keep their old attributes.
                If attributeSetzen(s, attr) = False Then Return False
            Next
        End If
        Return True
10:     Return False
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
