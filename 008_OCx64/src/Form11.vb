''' <summary>
''' Calculates the total size of each selected folder in the active pane and writes it into that
''' item's size column. initForm prepares the dialog and clears the cancel flag, then Timer1's tick
''' walks the selection and calls ordnerGroesse, which sums file lengths recursively. The flag
''' abbruch is the shared state: the Cancel button and closing the form set it, and both the
''' recursion and the item loop check it.
''' </summary>
Public Class Form11
    ''' <summary>
    ''' 0 means keep going and 1 means cancel. Only initForm resets it, so initForm must run before
    ''' each use of the form.
    ''' </summary>
    Dim abbruch As Integer

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        abbruch = 0
        If Form2.lang.Text = "1" Then
            Me.Text = "Calculate Folder Sizes"
            Label1.Text = "Folder sizes are being calculated..."
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        abbruch = 1
    End Sub

    Private Sub Form11_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing also cancels, so a recursion that is still pumping messages through DoEvents
        ' stops instead of walking on for a form that is going away.
        abbruch = 1
    End Sub

    ''' <summary>
    ''' Writes the size of every selected folder of the active pane into column 1 (and its sort
    ''' key, subitem 5, as for files). A cancel tells Form1, which then drops its total.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer is turned off first so the work runs once and is not re-entered by another
        ' tick while DoEvents processes messages.
        Timer1.Enabled = False
        Dim lv As ListView = Form1.ListView1
        Dim loc As String = Form2.Location.Text
        If Form2.Fenster.Text = "2" Then lv = Form1.ListView2 : loc = Form2.Location_b.Text
        For Each it As ListViewItem In lv.SelectedItems
            If it.Text = ".." Then Continue For
            ' The type column is matched in German and English, because the list is filled in the
            ' interface language.
            If it.SubItems(2).Text = "Ordner" Or it.SubItems(2).Text = "Folder" Then
                Label2.Text = it.Text
                Dim groesse As Long = ordnerGroesse(loc & it.Text & "\")
                ' The check comes after the size is computed, so a partial sum from a cancelled
                ' walk is never written to the item.
                If abbruch = 1 Then Exit For
                it.SubItems(1).Text = groesse.ToString("n0")
                ' The size is zero-padded to 20 digits so that sorting by text matches numeric
                ' order, for example 1234 becomes "00000000000000001234".
                it.SubItems(5).Text = groesse.ToString("D20")
            End If
        Next
        If abbruch = 1 Then Form1.setFolderSizesCancel()
        Me.Close()
    End Sub

    Private Function ordnerGroesse(p As String) As Long
        On Error Resume Next
        Dim s As Long = 0
        For Each f As String In IO.Directory.GetFiles(p)
            s = s + FileLen(f)
        Next
        ' Messages are pumped once per folder, which keeps the dialog responsive and lets a Cancel
        ' click set abbruch during a long walk.
        Application.DoEvents()
        For Each d As String In IO.Directory.GetDirectories(p)
            ' Cancel takes effect at the next subfolder, and the sum so far is still returned up
            ' the recursion.
            If abbruch = 1 Then Exit For
            s = s + ordnerGroesse(d & "\")
        Next
        Return s
    End Function

End Class
