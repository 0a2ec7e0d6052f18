''' <summary>
''' Popup that offers to create a new folder or a new ZIP archive through Form1's menu handlers. It
''' opens at the mouse pointer and closes itself on any choice or as soon as it loses focus.
''' </summary>
Public Class Form15

    ''' <summary>
    ''' Small popup with the "new" entries, shown beside the pointer in the font of the key bar
    ''' (Form1.Label3).
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        Me.Font = Form1.Label3.Font
        If Form2.lang.Text = "1" Then
            LinkLabel1.Text = "New Folder"
            LinkLabel2.Text = "New ZIP Archive"
            LinkLabel3.Text = "Close"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        ' The start position must be Manual, or the Left and Top set below would be replaced by
        ' the default placement.
        Me.StartPosition = FormStartPosition.Manual
        Me.Left = Cursor.Position.X
        Me.Top = Cursor.Position.Y
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' The popup closes before the handler runs, so it is gone by the time Form1 shows its own
        ' prompt. This form is passed as the sender.
        Me.Close()
        Form1.OrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        Me.Close()
        Form1.ZIPArchivToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking anywhere else deactivates the popup, and that closes it without an action.
    ''' </summary>
    Private Sub Form15_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        On Error Resume Next
        Me.Close()
    End Sub

End Class
