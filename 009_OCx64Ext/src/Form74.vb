''' <summary>
''' /symbole: a click puts the symbol on the clipboard; the editor's paste sets exactly these
''' symbols in "Segoe UI Symbol". The window stays open, as it holds the clipboard.
''' </summary>
Public Class Form74

    Private Sub Form74_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Symbols and Emojis"
            Label1.Text = "Click a symbol and insert it in the editor with ""Paste"" (Ctrl+V)."
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If

        For Each symbol As String In {"📞", "✉", "📧", "😊", "😐", "☹", "😮", "⇦", "⇧", "⇨", "⇩", "☑", "☒", "✈", "🚗", "⛵", "⛱", "⛭", "👍", "👎"}
            Dim knopf As New Button
            knopf.Text = symbol
            knopf.Font = New Font("Segoe UI Symbol", 14)
            knopf.Size = New Size(60, 36)
            AddHandler knopf.Click, AddressOf Symbol_Click
            FlowLayoutPanel1.Controls.Add(knopf)
        Next
    End Sub

    Private Sub Symbol_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        Clipboard.SetText(CType(sender, Button).Text)
    End Sub

    Private Sub Form74_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Form1.Close()
    End Sub
End Class
