Public Class Form1
    Dim startExtSignalTimer As Object

    Public Sub startExtSignals()
        On Error Resume Next
        startExtSignalTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub

    Public Sub extSignalAuswertung(p As Object)
        On Error Resume Next
        ' Sound is skipped if either the general or the external sound setting is 0. Both default
        ' to 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 0 Then Exit Sub

        ' The completion sound plays only if more than seven seconds have passed since
        ' startExtSignals ran, so quick operations finish silently. p = 1 plays the success signal
        ' and p = 0 the failure signal.
        If startExtSignalTimer + 7000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            If p = 1 Then Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe"" /msge", AppWinStyle.Hide)
            If p = 0 Then Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe"" /msgf", AppWinStyle.Hide)
        End If
    End Sub

    ''' <summary>
    ''' Compares the first two characters case-insensitively and writes "1" into isOptical for
    ''' a CD-ROM drive, or "0" when the drive is not optical or not found.
    ''' </summary>
    Public Sub checkIfOptical(drv As String)
        On Error Resume Next
        Dim thisBool As Integer = 0

        Dim allDrives() As IO.DriveInfo
        allDrives = IO.DriveInfo.GetDrives()

        Dim d As IO.DriveInfo
        For Each d In allDrives
            If LCase(Strings.Left(d.Name, 2)) = LCase(Strings.Left(drv, 2)) Then
                If d.DriveType = IO.DriveType.CDRom Then
                    thisBool = 1
                    Exit For
                End If

            End If
        Next
10:
        isOptical.Text = thisBool.ToString

    End Sub

    ''' <summary>
    ''' Returns the first installed image decoder whose FormatID equals the format's Guid, or
    ''' Nothing if none matches.
    ''' </summary>
    Public Function JPEGenc(ByVal format As System.Drawing.Imaging.ImageFormat) As System.Drawing.Imaging.ImageCodecInfo
        On Error Resume Next
        Dim j As System.Drawing.Imaging.ImageCodecInfo
        For Each j In System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders
            If j.FormatID = format.Guid Then
                Return j
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' /chkorientation: the EXIF orientation (tag 0x0112) of the picture named in
    ''' Temporary\Check_Orientation_of goes to Check_Orientation_res; 1 when the tag is absent.
    ''' The callers poll while it reads 99999.
    ''' </summary>
    Sub checkOrientation()
        On Error Resume Next
        Dim orientation As Integer = 1
        Dim bild As Image = Image.FromFile(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", ""))
        If Array.IndexOf(bild.PropertyIdList, &H112) >= 0 Then orientation = bild.GetPropertyItem(&H112).Value(0)
        SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", orientation)
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            lang.Text = "1"
        End If
        ' The calendar and the lists hand "d.M.yyyy" strings to CDate.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Form60.checkContrast()

        ' Hidden jobs end here without a window.
        If LCase(Command()) = "/chkorientation" Then
            checkOrientation()
            End
        End If
        If LCase(Command()) = "/msge" Or LCase(Command()) = "/msgf" Then
            If LCase(Command()) = "/msge" Then
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Success", AudioPlayMode.WaitToComplete)
            Else
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Error", AudioPlayMode.WaitToComplete)
            End If
            End
        End If
        If LCase(Command()) = "/restart" Or LCase(Command()) = "/power" Or LCase(Command()) = "/wallpaper" Or Strings.Left(LCase(Command()), 11) = "/checkdrive" Then
            zusatzJob(LCase(Command()))
            End
        End If
        If LCase(Command()) = "/sysclean0" Then
            Form4.initFormSysClean0()
            Form4.Analysieren()
            End
        End If
        If LCase(Command()) = "/md5" Then
            Form6.MD5SubArea()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the tool for the switch once this window is hidden. A switch is matched by its
    ''' beginning, so switches carrying a path or drive letter reach their tool too; any other
    ''' command line ends the program.
    ''' </summary>
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        On Error Resume Next
        Me.Hide()
        Dim Parameter As String = LCase(Command())
        If Parameter = "/md5" Then Exit Sub
        If Strings.Left(Parameter, 7) = "/search" Then
            Form36.Show()
        ElseIf Strings.Left(Parameter, 7) = "/export" Then
            Form54.initForm()
            Form54.Show()
        ElseIf Strings.Left(Parameter, 14) = "/multiplefiles" Then
            Form49.Show()
        ElseIf Parameter = "/calendar" Then
            Form59.Show()
        ElseIf Parameter = "/website" Then
            Form40.Show()
        ElseIf Parameter = "/datenrettung" Then
            Form9.Show()
        ElseIf Strings.Left(Parameter, 11) = "/bereinigen" Or Parameter = "/sysclean" Then
            Form4.Show()
        ElseIf Parameter = "/peditorsc" Then
            peditorLaden(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~scedit.png")
        ElseIf Strings.Left(Parameter, 8) = "/peditor" Then
            peditorLaden(Strings.Right(Command(), Len(Command()) - 8))
        ElseIf Parameter = "/capture" Then
            Form17.Show()
        ElseIf Parameter = "/audiorec" Then
            Form37.Show()
        ElseIf Parameter = "/textbausteine" Then
            Form13.Show()
        ElseIf Parameter = "/slideshow" Then
            Form75.initForm()
            Form75.Show()
        ElseIf Parameter = "/ascii" Then
            Form66.Show()
        ElseIf Parameter = "/eclp" Then
            Form67.Show()
        ElseIf Parameter = "/pc" Then
            Form68.Show()
        ElseIf Strings.Left(Parameter, 17) = "/speicherbelegung" Then
            Form69.Show()
        ElseIf Parameter = "/notizzettel" Then
            Form70.Show()
        ElseIf Parameter = "/color" Then
            Form71.Show()
        ElseIf Parameter = "/feedback" Then
            Form72.Show()
        ElseIf Parameter = "/download" Then
            Form73.Show()
        ElseIf Parameter = "/symbole" Then
            Form74.Show()
        Else
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Loads the picture into the photo editor, the second box keeping the unchanged copy, and
    ''' shows it.
    ''' </summary>
    Sub peditorLaden(Datei As String)
        On Error Resume Next
        Form29.Dateiname.Text = Datei
        Dim bild As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Datei)))
        Form29.PictureBox1.Image = New Bitmap(bild)
        Form29.PictureBox2.Image = New Bitmap(bild)
        Form29.PictureBox3.Image = New Bitmap(bild)
        Form29.updateInfo()
        Form29.Show()
    End Sub
End Class
