''' <summary>
''' /speicherbelegung&lt;letter&gt;: used and free space of the drive whose name begins with the
''' letter after the switch, as figures and as a pie.
''' </summary>
Public Class Form69

    Private Sub Form69_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If

        ' The switch "/speicherbelegung" is 17 characters long, so what follows it is the drive
        ' letter: "/speicherbelegungD" gives "D".
        Dim drv As String = Strings.Right(Command(), Len(Command()) - 17)
        Dim laufwerk As IO.DriveInfo = Nothing
        For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
            ' Compares the first character of each drive name case-insensitively; the first match
            ' is used.
            If LCase(Strings.Left(d.Name, 1)) = LCase(drv) Then
                laufwerk = d
                Exit For
            End If
        Next

        ' Used space is the total minus all free space, TotalFreeSpace, not the per-user
        ' AvailableFreeSpace.
        Dim belegt As Long = laufwerk.TotalSize - laufwerk.TotalFreeSpace
        If Form1.lang.Text = "1" Then
            Me.Text = "Storage Usage"
            Label1.Text = "Drive " & laufwerk.Name
            ' The "0 %" format multiplies by 100: a ratio of 0.423 shows as "42 %".
            Label2.Text = "Used: " & Format(belegt / 1024 / 1024 / 1024, "#,##0.00") & " GB (" & Format(belegt / laufwerk.TotalSize, "0 %") & ")"
            Label3.Text = "Free: " & Format(laufwerk.TotalFreeSpace / 1024 / 1024 / 1024, "#,##0.00") & " GB (" & Format(laufwerk.TotalFreeSpace / laufwerk.TotalSize, "0 %") & ")"
            Label4.Text = "Total: " & Format(laufwerk.TotalSize / 1024 / 1024 / 1024, "#,##0.00") & " GB, " & laufwerk.DriveFormat
        Else
            Label1.Text = "Laufwerk " & laufwerk.Name
            Label2.Text = "Belegt: " & Format(belegt / 1024 / 1024 / 1024, "#,##0.00") & " GB (" & Format(belegt / laufwerk.TotalSize, "0 %") & ")"
            Label3.Text = "Frei: " & Format(laufwerk.TotalFreeSpace / 1024 / 1024 / 1024, "#,##0.00") & " GB (" & Format(laufwerk.TotalFreeSpace / laufwerk.TotalSize, "0 %") & ")"
            Label4.Text = "Gesamt: " & Format(laufwerk.TotalSize / 1024 / 1024 / 1024, "#,##0.00") & " GB, " & laufwerk.DriveFormat
        End If

        ' The volume label is read apart: where a system has none the name still shows.
        Label1.Text &= "  " & laufwerk.VolumeLabel

        ' The picture is sized to PictureBox1, so the circle fills the box less a 4 pixel margin
        ' on each side.
        Dim kreis As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim g As Graphics = Graphics.FromImage(kreis)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        ' First the whole circle is drawn in the free colour, then the used slice over it in
        ' Label2's colour.
        g.FillEllipse(New SolidBrush(Label3.ForeColor), 4, 4, kreis.Width - 8, kreis.Height - 8)
        ' The slice starts at -90 degrees, the top, and sweeps clockwise through 360 times the
        ' used share: a quarter used gives 90 degrees.
        g.FillPie(New SolidBrush(Label2.ForeColor), 4, 4, kreis.Width - 8, kreis.Height - 8, -90, CSng(360 * belegt / laufwerk.TotalSize))
        g.Dispose()
        PictureBox1.Image = kreis
    End Sub

    Private Sub Form69_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Form1.Close()
    End Sub
End Class
