''' <summary>
''' Applies paragraph settings to the selection in Form2's editor. initForm switches the captions to
''' English when Form3.lang is "1" and takes Form60's background colour when Form60.isOn is "1".
''' Button1 converts the entered left, right and hanging indents into pixels, scaled by the screen
''' factor. It writes them and the character offset to the RichTextBox, calls setRTFandChanged, then
''' closes.
''' </summary>
Public Class Form7
    Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Paragraph"
            Label1.Text = "Left indent:"
            Label2.Text = "Right indent:"
            Label3.Text = "Character offset:"
            Label4.Text = "Hanging indent:"
            Label7.Text = "pixels"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim faktor As Double
        Dim umrechnung As Double
        ' The fields show cm or inch as AbsatzToolStripMenuItem_Click filled them; they are turned
        ' back into pixels the same way. Val reads "," and "." alike once "," is replaced.
        faktor = 1
        ' A dpiMeasure width above 105 scales the conversion by width/100, so 120 gives 1.2.
        ' Widths up to 105 keep 1.
        If Form3.dpiMeasure.Width > 105 Then
            faktor = Form3.dpiMeasure.Width / 100
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "measure", 1) = 0 Then
            umrechnung = 95.93908629441624 * faktor
        Else
            umrechnung = 37.8 * faktor
        End If
        ' Example with a measure setting other than 0 and factor 1: "1,5" becomes 1.5, and 1.5 ×
        ' 37.8 = 56.7, stored as 57 pixels.
        Form2.RichTextBox1.SelectionIndent = Val(Replace(DomainUpDown1.Text, ",", ".")) * umrechnung
        Form2.RichTextBox1.SelectionRightIndent = Val(Replace(DomainUpDown2.Text, ",", ".")) * umrechnung
        Form2.RichTextBox1.SelectionHangingIndent = Val(Replace(DomainUpDown4.Text, ",", ".")) * umrechnung
        ' The character offset stays in pixels.
        Form2.RichTextBox1.SelectionCharOffset = Val(Replace(DomainUpDown3.Text, ",", "."))
        Form2.setRTFandChanged()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
