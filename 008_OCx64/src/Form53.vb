''' <summary>
''' Converts a whole number entered in one of six units (bit, byte, KB, MB, GB, TB) into every other
''' unit and writes the result twice into the output box: once with factors of 1024 and once with
''' factors of 1000. initForm must run first: it fills the unit list in the language chosen by
''' Form2.lang, restores the last unit from the settings store, clears the input and starts a timer
''' that moves focus to the input. Every edit of the input and every change of unit runs the same
''' handler. That handler saves the unit, checks the text and rebuilds the whole output from
''' scratch.
''' </summary>
Public Class Form53

    Public Sub initForm()
        On Error Resume Next
        ComboBox1.Items.Clear()
        ' Lower-case "bit"/"byte" go with the English texts and capitalised names with the German
        ' ones; the handler compares these with LCase, so both spellings convert alike.
        If Form2.lang.Text = "1" Then
            ComboBox1.Items.Add("bit")
            ComboBox1.Items.Add("byte")
        Else
            ComboBox1.Items.Add("Bit")
            ComboBox1.Items.Add("Byte")
        End If
        ComboBox1.Items.Add("KB")
        ComboBox1.Items.Add("MB")
        ComboBox1.Items.Add("GB")
        ComboBox1.Items.Add("TB")

        If Form2.lang.Text = "1" Then Me.Text = "Data Volume Calculator"

        ' A stored font size of 9 or more gives the output box 9 pt, and anything below gives 8
        ' pt.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            TextBox2.Font = New System.Drawing.Font(TextBox2.Font.Name, 9)
        Else
            TextBox2.Font = New System.Drawing.Font(TextBox2.Font.Name, 8)
        End If


        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Calc_Unit", "Byte")
        If ComboBox1.Text = "" Then ComboBox1.Text = "byte"

        ' Clearing the input raises TextChanged, so the output box is emptied and the restored
        ' unit is saved back before the user types.
        TextBox1.Text = ""
        Timer1.Enabled = True
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        Dim einheitAnfang As String
        Dim zahl, ergbyte As Long
        Dim isFormat, pointer As Integer
        ' The unit is saved on every call, including empty input, so the choice is remembered even
        ' when nothing is converted.
        SaveSetting("Operation Center x64 Platform", "Settings", "Calc_Unit", ComboBox1.Text)

        If TextBox1.Text = "" Then
            TextBox2.Text = ""
            Exit Sub
        End If

        isFormat = 0
        ' Scans the input one character at a time, and a later match overwrites an earlier one:
        ' for "-1.5" the "-" sets 2 and the "." then sets 1, so the decimal message wins.
        For pointer = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, pointer), 1) = "." Then isFormat = 1
            If Strings.Right(Strings.Left(TextBox1.Text, pointer), 1) = "," Then isFormat = 1
            If Strings.Right(Strings.Left(TextBox1.Text, pointer), 1) = "-" Then isFormat = 2
        Next
        ' Sets the first letter of the unit words in the output, giving "Bit/Byte" in German and
        ' "bit/byte" in English.
        einheitAnfang = "B"

        If Form2.lang.Text = "1" Then
            If isFormat = 1 Then
                MsgBox("Only integers may be entered.", MsgBoxStyle.Information Or vbOKOnly, Text)
                Exit Sub
            End If

            If isFormat = 2 Then
                MsgBox("Invalid input.", MsgBoxStyle.Information Or vbOKOnly, Text)
                Exit Sub
            End If

            einheitAnfang = "b"
        Else
            If isFormat = 1 Then

                MsgBox("Es dürfen nur ganze Zahlen eingegeben werden.", MsgBoxStyle.Information Or vbOKOnly, Text)
                Exit Sub
            End If

            If isFormat = 2 Then
                MsgBox("Ungültige Eingabe.", MsgBoxStyle.Information Or vbOKOnly, Text)
                Exit Sub
            End If

        End If

        ' Caps the number of digits typed per unit: TB allows at most 99, GB at most 99999, MB 8
        ' digits and KB 11 digits. Bit and byte have no digit cap and rely on the parse below.
        isFormat = 0
        If ComboBox1.Text = "TB" And Len(TextBox1.Text) > 2 Then
            isFormat = 1
        End If
        If ComboBox1.Text = "GB" And Len(TextBox1.Text) > 5 Then
            isFormat = 1
        End If
        If ComboBox1.Text = "MB" And Len(TextBox1.Text) > 8 Then
            isFormat = 1
        End If
        If ComboBox1.Text = "KB" And Len(TextBox1.Text) > 11 Then
            isFormat = 1
        End If

        If isFormat = 1 Then
            If Form2.lang.Text = "1" Then
                TextBox2.Text = "The entered value must not exceed 99 TB."
            Else
                TextBox2.Text = "Der eingegebene Wert darf nicht größer als 99 TB sein."
            End If
            Beep()
            Exit Sub
        End If

        SaveSetting("Operation Center x64 Platform", "Temporary", "Calc", TextBox1.Text)
        ' The string becomes a Long on assignment; text that is not a whole number is refused
        ' below instead of being taken as 0.
        zahl = GetSetting("Operation Center x64 Platform", "Temporary", "Calc", 0)
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Calc")
        ' On success zahl is replaced by the parsed value, so the conversions work only with input
        ' that fits a Long.
        If Not Long.TryParse(TextBox1.Text, zahl) Then
            MsgBox(If(Form2.lang.Text = "1", "Invalid input.", "Ungültige Eingabe."), MsgBoxStyle.Information Or vbOKOnly, Text)
            Exit Sub
        End If

        ' Bits are rounded up to whole bytes. For 9 bits, Fix(8/8)+1 = 2; for 8 bits, Fix(7/8)+1 =
        ' 1; for 0 bits, Fix(-1/8)+1 = 1, which is why zero is handled separately below.
        If LCase(ComboBox1.Text) = "bit" Then ergbyte = Fix((zahl - 1) / 8) + 1
        If LCase(ComboBox1.Text) = "byte" Then ergbyte = zahl

        ' Binary factors are used here. For example, 3 KB becomes 3 * 1024 = 3072 bytes.
        If ComboBox1.Text = "KB" Then ergbyte = zahl * 1024
        If ComboBox1.Text = "MB" Then ergbyte = zahl * 1048576
        If ComboBox1.Text = "GB" Then ergbyte = zahl * 1073741824
        If ComboBox1.Text = "TB" Then ergbyte = zahl * 1024 ^ 4

        If Form2.lang.Text = "1" Then
            TextBox2.Text = "Binary calculation (1 KB = 1024 byte):" & vbCrLf
        Else
            TextBox2.Text = "Binäre Rechenweise (1 KB = 1024 Byte):" & vbCrLf
        End If
        ' For bit input the typed count itself is shown, because ergbyte * 8 would show the
        ' rounded-up bytes instead (9 bits would read as 16).
        If LCase(ComboBox1.Text) = "bit" Then
            If Format(zahl, "##,##") = 1 Then
                If zahl = 0 Then
                    TextBox2.Text = TextBox2.Text & "0 " & einheitAnfang & "it" & vbCrLf
                Else
                    TextBox2.Text = TextBox2.Text & Format(zahl, "##,##") & " " & einheitAnfang & "it" & vbCrLf
                End If
            Else
                TextBox2.Text = TextBox2.Text & Format(zahl, "##,##") & " " & einheitAnfang & "its" & vbCrLf
            End If
        Else
            ' The format "##,##" turns zero into an empty string, so every zero case writes a
            ' literal "0" instead.
            If zahl = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & einheitAnfang & "its" & vbCrLf
            Else
                TextBox2.Text = TextBox2.Text & Format(ergbyte * 8, "##,##") & " " & einheitAnfang & "its" & vbCrLf
            End If
        End If


        ' The singular unit word is chosen only when the formatted byte count reads "1". When the
        ' input is zero, "0" is written to cover the bit case where ergbyte is 1.
        If Format(ergbyte, "##,##") = "1" Then
            If zahl = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & einheitAnfang & "yte" & vbCrLf
            Else
                TextBox2.Text = TextBox2.Text & Format(ergbyte, "##,##") & " " & einheitAnfang & "yte" & vbCrLf
            End If
        Else
            If zahl = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & einheitAnfang & "ytes" & vbCrLf
            Else
                TextBox2.Text = TextBox2.Text & Format(ergbyte, "##,##") & " " & einheitAnfang & "ytes" & vbCrLf
            End If
        End If

        ' A row is skipped only when it formats as zero with two decimals in the current
        ' culture.
        If Format(ergbyte / 1024, "0.00") = Format(0, "0.00") Then
        Else
            ' Each larger unit is shown with two decimals and thousands separators. For 5 bytes
            ' the KB value rounds to 0.00 and the row is left out; for 6 bytes it shows 0.01 KB.
            TextBox2.Text = TextBox2.Text & Format(ergbyte / 1024, "##,##0.00") & " KB" & vbCrLf
        End If
        If Format(ergbyte / 1048576, "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format(ergbyte / 1048576, "##,##0.00") & " MB" & vbCrLf
        End If
        If Format(ergbyte / 1073741824, "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format(ergbyte / 1073741824, "##,##0.00") & " GB" & vbCrLf
        End If
        If Format(ergbyte / 1099511627776, "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format(ergbyte / 1099511627776, "##,##0.00") & " TB" & vbCrLf
        End If

        ' The decimal section starts again from the input. Bit and byte give the same bytes as
        ' before, but KB to TB now use powers of 1000, so 2 KB gives 2000 bytes here instead of
        ' 2048.
        If LCase(ComboBox1.Text) = "bit" Then ergbyte = Fix((zahl - 1) / 8) + 1
        If LCase(ComboBox1.Text) = "byte" Then ergbyte = zahl

        If ComboBox1.Text = "KB" Then ergbyte = zahl * 1000
        If ComboBox1.Text = "MB" Then ergbyte = zahl * 1000000
        If ComboBox1.Text = "GB" Then ergbyte = zahl * 1000000000
        If ComboBox1.Text = "TB" Then ergbyte = zahl * 1000 ^ 4

        If Form2.lang.Text = "1" Then
            TextBox2.Text = TextBox2.Text & vbCrLf & "Decimal calculation (1 KB = 1000 byte):" & vbCrLf
        Else
            TextBox2.Text = TextBox2.Text & vbCrLf & "Dezimale Rechenweise (1 KB = 1000 Byte):" & vbCrLf
        End If
        If LCase(ComboBox1.Text) = "bit" Then
            If Format(zahl, "##,##") = 1 Then
                If zahl = 0 Then
                    TextBox2.Text = TextBox2.Text & "0 " & einheitAnfang & "it" & vbCrLf
                Else
                    TextBox2.Text = TextBox2.Text & Format(zahl, "##,##") & " " & einheitAnfang & "it" & vbCrLf
                End If
            Else
                TextBox2.Text = TextBox2.Text & Format(zahl, "##,##") & " " & einheitAnfang & "its" & vbCrLf
            End If
        Else
            If zahl = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & einheitAnfang & "its" & vbCrLf
            Else
                TextBox2.Text = TextBox2.Text & Format(ergbyte * 8, "##,##") & " " & einheitAnfang & "its" & vbCrLf
            End If
        End If

        If Format(ergbyte, "##,##") = "1" Then
            If zahl = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & einheitAnfang & "yte" & vbCrLf
            Else
                TextBox2.Text = TextBox2.Text & Format(ergbyte, "##,##") & " " & einheitAnfang & "yte" & vbCrLf
            End If
        Else
            If zahl = 0 Then
                TextBox2.Text = TextBox2.Text & "0 " & einheitAnfang & "ytes" & vbCrLf
            Else
                TextBox2.Text = TextBox2.Text & Format(ergbyte, "##,##") & " " & einheitAnfang & "ytes" & vbCrLf
            End If
        End If

        ' Same skip rule as the binary rows, but with divisors of 1000, so 500 bytes shows 0.50 KB
        ' here where the binary section shows 0.49 KB.
        If Format(ergbyte / 1000, "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format(ergbyte / 1000, "##,##0.00") & " KB" & vbCrLf
        End If
        If Format(ergbyte / 1000000, "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format(ergbyte / 1000000, "##,##0.00") & " MB" & vbCrLf
        End If
        If Format(ergbyte / 1000000000, "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format(ergbyte / 1000000000, "##,##0.00") & " GB" & vbCrLf
        End If
        If Format(ergbyte / 1000000000000, "0.00") = Format(0, "0.00") Then
        Else
            TextBox2.Text = TextBox2.Text & Format(ergbyte / 1000000000000, "##,##0.00") & " TB" & vbCrLf
        End If
        If Form2.lang.Text = "1" Then
            TextBox2.Text = TextBox2.Text & vbCrLf & "Errors excepted."
        Else
            TextBox2.Text = TextBox2.Text & vbCrLf & "Alle Angaben ohne Gewähr."
        End If

        ' When Form64.isOn.Text is "1", the form and output box take Form64's back colour; this is
        ' redone after each recalculation.
        If Form64.isOn.Text = "1" Then
            BackColor = Form64.BackColor
            TextBox2.BackColor = Form64.BackColor
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        ' Reusing the input handler means a unit change both saves the new unit and recalculates
        ' the current input.
        TextBox1_TextChanged(Me, e)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Focus goes back to the input before closing the form.
        TextBox1.Focus()
        Me.Close()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' Starts OCHelp.exe from the application folder with the argument 45. The quotes around
        ' the path keep folder names with spaces intact.
        Call Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" " & "45", vbNormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Runs once: the tick turns the timer off, then moves focus to the input after initForm
        ' has enabled it.
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub Form53_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
