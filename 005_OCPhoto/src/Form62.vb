''' <summary>
''' EXIF data of one photo: maker, model, software, date, lens and flash.
''' </summary>
Public Class Form62
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the help program with topic 77, or 77EN for English.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form4.lang.Text = "1" Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" " & "77EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" " & "77", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the list with seven lines, each a label followed by the value found in the photo's
    ''' EXIF data. A tag missing from the photo leaves its label bare.
    ''' </summary>
    Public Sub initForm(datei As String)
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "EXIF Data"
            Button2.Text = "Close"
        End If
        ' A Font_Size of 9 or more gives a 9-point list; anything lower gives 8.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListBox1.Font = New Font(ListBox1.Font.Name, 9)
        Else
            ListBox1.Font = New Font(ListBox1.Font.Name, 8)
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        ListBox1.Items.Clear()
        ' Slots 1 to 7 hold the seven lines; slot 0 is not used.
        Dim wert1(7) As String
        If Form4.lang.Text = "1" Then
            wert1(1) = "Camera manufacturer: "
            wert1(2) = "Camera model: "
            wert1(3) = "Software version: "
            wert1(4) = "Date: "
            wert1(5) = "Objective manufacturer: "
            wert1(6) = "Objective model: "
            wert1(7) = "Flash: "
        Else
            wert1(1) = "Kamerahersteller: "
            wert1(2) = "Kameramodell: "
            wert1(3) = "Softwareversion: "
            wert1(4) = "Aufnahmedatum: "
            wert1(5) = "Objektivhersteller: "
            wert1(6) = "Objektivmodell: "
            wert1(7) = "Blitz: "
        End If
        ' Loaded from the file, as the file manager does: libgdiplus gives a JPEG read from a stream no EXIF data,
        ' and it takes "\" in a file name literally.
        Dim bild As Image = Image.FromFile(datei.Replace("\"c, IO.Path.DirectorySeparatorChar))
        ' EXIF text tags are byte strings, decoded here with the system's default code page.
        Dim encoding As System.Text.Encoding = System.Text.Encoding.Default
        For Each pi As Imaging.PropertyItem In bild.PropertyItems
            ' The tag id is written in upper-case hex without leading zeros, so tag 0x010F becomes
            ' "10F". In the EXIF standard the ids below are Make, Model, Software,
            ' DateTimeOriginal, LensMake and LensModel.
            Dim fid As String = pi.Id.ToString("X")
            Dim nr As Integer = 0
            If fid = "10F" Then nr = 1
            If fid = "110" Then nr = 2
            If fid = "131" Then nr = 3
            If fid = "9003" Then nr = 4
            If fid = "A433" Then nr = 5
            If fid = "A434" Then nr = 6
            ' Len - 1 drops the closing zero byte of an EXIF string, so "Canon" stored in 6 bytes
            ' yields 5 characters.
            If nr > 0 Then wert1(nr) = wert1(nr) & encoding.GetString(pi.Value, 0, pi.Len - 1)
            ' Bit 0 of the flash value tells whether the flash fired.
            If fid = "9209" Then
                ' Only the low byte is tested: a value of 16 gives "off", 25 gives "on".
                If (pi.Value(0) And 1) = 1 Then
                    If Form4.lang.Text = "1" Then wert1(7) = wert1(7) & "online" Else wert1(7) = wert1(7) & "eingeschaltet"
                Else
                    If Form4.lang.Text = "1" Then wert1(7) = wert1(7) & "offline" Else wert1(7) = wert1(7) & "ausgeschaltet"
                End If
            End If
        Next
        ' Disposing the image releases the lock that Image.FromFile holds on the file.
        bild.Dispose()
        For i = 1 To 7
            ListBox1.Items.Add(wert1(i))
        Next
        ' Timer1 then moves the focus to the list once.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ListBox1.Focus()
    End Sub
End Class
