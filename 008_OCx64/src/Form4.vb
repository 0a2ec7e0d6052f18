Public Class Form4

    ''' <summary>
    ''' Selects (title "Gruppe auswählen"/"Select Group") or unselects the items of the active pane
    ''' whose names fit the mask. Several masks are separated by ";", e.g. "*.jpg;*.png".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim auswahl As Boolean = (Me.Text = "Gruppe auswählen" Or Me.Text = "Select Group")
        Dim lv As ListView = Form1.ListView1
        If Form2.Fenster.Text = "2" Then lv = Form1.ListView2
        Dim treffer As Integer = 0
        For Each it As ListViewItem In lv.Items
            If it.Text = ".." Then Continue For
            For Each m As String In TextBox1.Text.Split(";"c)
                ' Like compares case-sensitively, so both sides are lowercased as Windows ignores case.
                If m.Trim <> "" And LCase(it.Text) Like LCase(m.Trim) Then
                    it.Selected = auswahl
                    treffer = treffer + 1
                    Exit For
                End If
            Next
        Next
        If treffer = 0 Then
            If Form2.lang.Text = "1" Then
                Label2.Text = "No object fits the mask."
            Else
                Label2.Text = "Kein Objekt passt zur Maske."
            End If
            Exit Sub
        End If
        Form1.setMaskSlot(TextBox1.Text)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The mask offered again is marked, so typing replaces it.
        Timer1.Enabled = False
        TextBox1.SelectAll()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        Me.Activate()
        TextBox1.Focus()
    End Sub

End Class
