' Saves the selected list view entry as a bookmark file in WorkDir, and supplies a comparer that
' sorts list view items by one column's text. The click handler first checks whether a bookmark
' with the item's name exists. If one does, it asks before overwriting; if not, it counts existing
' bookmarks and refuses at 35. It then writes the entry's second-column text and a checksum, and
' reports any error in English or German depending on Form1.lang.
Imports System.Math
Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Orders ListViewItems by the text of one subitem column using String.Compare's default
    ''' culture-sensitive, case-sensitive ordering; that column must exist in both items.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer
        ''' <summary>
        ''' Column 0 is the item's own Text.
        ''' </summary>
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class

    Private Sub AnwendungAlsLesezeichenSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Click
        On Error GoTo Fehler
        Dim X$, y$, i%
        Dim z As Integer = 0
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        On Error Resume Next
        ' FileLen raises an error for a missing file, and Resume Next then leaves z at 0, which
        ' the next test reads as no existing bookmark.
        z = FileLen(WorkDir & ListView1.SelectedItems.Item(0).Text & ".Bookmark")
        On Error GoTo Fehler
        ' Replacing a bookmark does not raise the count, so the 35-file limit is only checked for
        ' new names.
        If z > 0 Then
            If Form1.lang.Text = "1" Then
                Dim sg = MsgBox("A bookmark using this name already exists. Do you want to replace the existing bookmark?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Add Bookmark")
                If sg = MsgBoxResult.No Then Exit Sub
            Else
                Dim sg = MsgBox("Es existiert bereits ein Lesezeichen mit diesem Namen. Soll das vorhandene durch das neue ersetzt werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Lesezeichen hinzufügen")
                If sg = MsgBoxResult.No Then Exit Sub
            End If
        Else
            Dim special As Integer = 0
            X = Dir(WorkDir & "*.Bookmark")
            Do While X <> ""
                special = special + 1
                X = Dir()
            Loop
            If special >= 35 Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The maximum number of bookmarks has been reached. Delete another bookmark to add a new one.", MsgBoxStyle.Information, "Add Bookmark")
                Else
                    MsgBox("Die maximale Anzahl an Lesezeichen ist erreicht. Löschen Sie ein bestehendes Lesezeichen, um ein neues hinzufügen zu können.", MsgBoxStyle.Information, "Lesezeichen hinzufügen")
                End If
                Exit Sub
            End If
        End If
10:
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        y = ""
        ' Output mode truncates any existing file before writing.
        FileOpen(1, WorkDir & ListView1.SelectedItems.Item(0).Text & ".Bookmark", OpenMode.Output)
        PrintLine(1, ListView1.SelectedItems.Item(0).SubItems(1).Text)
        y = "000080300000005760000932j" & ListView1.SelectedItems.Item(0).SubItems(1).Text & Strings.Left(ListView1.SelectedItems.Item(0).SubItems(1).Text, 11) & "604339000" & ListView1.SelectedItems.Item(0).Text & "0400021700800"
        ' The sum starts at 12 and adds Asc of each character of y; for y = "AB" it would be 12 +
        ' 65 + 66 = 143, written after the text line with no trailing newline.
        Dim chksum As Integer = 12
        For i = 1 To Len(y)
            chksum += Asc(Strings.Right(Strings.Left(y, i), 1))
        Next
        Print(1, chksum.ToString)
        FileClose(1)

        Me.Cursor = Windows.Forms.Cursors.Arrow
        Exit Sub
Fehler:
        ' Closes file 1 in case the error struck after FileOpen.
        FileClose(1)
        Me.Cursor = Windows.Forms.Cursors.Arrow
        If Form1.lang.Text = "1" Then
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Add Bookmark")
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Lesezeichen hinzufügen")
        End If
    End Sub

End Class
