''' <summary>
''' Confirms a permanent delete of the entries in Form2.DateiOps. Delete hides this window, runs
''' Form6 modally to delete the entries, then reads the original pane again. The link lists the
''' entries in a message box through zeigeListe, which Form48 also uses.
''' </summary>
Public Class Form7

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form2.lang.Text = "1" Then
            Me.Text = "Delete"
            Button1.Text = "Delete"
            Button2.Text = "Cancel"
            LinkLabel1.Text = "Show list"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            ' The light link colour keeps the link readable on the dark background.
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
    End Sub

    ''' <summary>
    ''' Form6 deletes Form2.DateiOps for good, then the pane the delete came from is read again.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' ShowDialog blocks, so the pane is read again and this window closes only after Form6 has
        ' finished.
        Me.Hide()
        Form6.initForm()
        Form6.ShowDialog()
        ' EinlesenLokal reads the pane that Form2.Fenster names, so Fenster is first set back to
        ' the pane saved in Fenster_Copy.
        Form2.Fenster.Text = Form2.Fenster_Copy.Text
        Form1.EinlesenLokal()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        zeigeListe(Me.Text)
    End Sub

    ''' <summary>Lists the entries of Form2.DateiOps; also used by Form48.</summary>
    Public Sub zeigeListe(titel As String)
        On Error Resume Next
        Dim liste As String = ""
        ' Each path goes on its own line; with no entries the message box shows empty text.
        For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
            liste = liste & Form2.DateiOps.Items(i).ToString & vbCrLf
        Next
        MsgBox(liste, MsgBoxStyle.Information, titel)
    End Sub

    Private Sub Form7_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The link is hidden each time the dialog closes, so it stays hidden on the next showing
        ' unless it is made visible again.
        LinkLabel1.Visible = False
    End Sub

End Class
