''' <summary>
''' /ascii: the code table 0-255 with decimal and hexadecimal value and the character; the
''' control characters 0-31 and 127 are shown by their short names.
''' </summary>
Public Class Form66

    Private Sub Form66_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "ASCII Code Table"
            ColumnHeader1.Text = "Decimal"
            ColumnHeader2.Text = "Hexadecimal"
            ColumnHeader3.Text = "Character"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            ListView1.BackColor = Form60.BackColor
        End If

        Dim steuerzeichen() As String = {"NUL", "SOH", "STX", "ETX", "EOT", "ENQ", "ACK", "BEL", "BS", "HT", "LF", "VT", "FF", "CR", "SO", "SI", "DLE", "DC1", "DC2", "DC3", "DC4", "NAK", "SYN", "ETB", "CAN", "EM", "SUB", "ESC", "FS", "GS", "RS", "US"}
        Dim zeichen As String
        ListView1.BeginUpdate()
        For i As Integer = 0 To 255
            If i < 32 Then
                zeichen = steuerzeichen(i)
            ElseIf i = 32 Then
                zeichen = "SP"
            ElseIf i = 127 Then
                zeichen = "DEL"
            Else
                zeichen = Chr(i)
            End If
            Dim row = ListView1.Items.Add(i.ToString)
            row.SubItems.Add(Hex(i).PadLeft(2, "0"))
            row.SubItems.Add(zeichen)
        Next
        ListView1.EndUpdate()
    End Sub

    Private Sub Form66_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' The hidden main window ends the program once the table is closed.
        Form1.Close()
    End Sub
End Class
