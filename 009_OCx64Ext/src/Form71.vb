''' <summary>
''' /color: shows the colour of the screen pixel under the mouse pointer as RGB and HTML value;
''' the space bar holds the value (and puts the HTML value on the clipboard) or lets it go.
''' </summary>
Public Class Form71

    Private Sub Form71_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Determine Colour Value"
            Label1.Text = "Colour value under the mouse pointer:"
            Label4.Text = "Space bar: hold the colour value (to the clipboard) or release it"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim punkt As New Bitmap(1, 1)
        Dim g As Graphics = Graphics.FromImage(punkt)
        g.CopyFromScreen(Cursor.Position, New Point(0, 0), New Size(1, 1))
        g.Dispose()
        Dim farbe As Color = punkt.GetPixel(0, 0)
        punkt.Dispose()
        Panel1.BackColor = farbe
        Label2.Text = "RGB: " & farbe.R & ", " & farbe.G & ", " & farbe.B
        Label3.Text = "HTML: #" & Hex(farbe.R).PadLeft(2, "0") & Hex(farbe.G).PadLeft(2, "0") & Hex(farbe.B).PadLeft(2, "0")
    End Sub

    Private Sub Form71_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode <> Keys.Space Then Exit Sub
        e.Handled = True
        Timer1.Enabled = Not Timer1.Enabled
        If Timer1.Enabled = False Then Clipboard.SetText(Mid(Label3.Text, 7))
    End Sub

    Private Sub Form71_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Timer1.Enabled = False
        Form1.Close()
    End Sub
End Class
