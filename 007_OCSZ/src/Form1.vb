Public Class Form1
    ''' <summary>
    ''' WorkDir ends with a backslash so file names can be appended directly.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform" & "\User\"
    ''' <summary>
    ''' Runs of OCx64-x86-Ext.exe /sysclean0 in this session; setCleanRepeats sets them back to 0.
    ''' </summary>
    Dim cleanRepeats As Integer = 0
    Dim cleanTicks As Integer = 0
    ''' <summary>
    ''' Quit_all as read at the start. A 1 left over from an earlier session is not acted on until
    ''' Operation Center has cleared it.
    ''' </summary>
    Dim quitAlt As Integer = 0
    Dim rssTitel As New List(Of String)
    Dim rssLink As New List(Of String)
    Dim rssNr As Integer = -1
    Dim vergroessert = 0
    Dim zeigeStaedte = 1
    Dim zeigeVollmond = 1
    ' The nine cities of the world time, west to east, with their time zones (Windows id, then
    ' the IANA id that Mono uses) and their position for the world map.
    Dim staedteDE() As String = {"Anchorage", "Los Angeles", "New York", "Rio de Janeiro", "London", "Kapstadt", "Moskau", "Peking", "Sydney"}
    Dim staedteEN() As String = {"Anchorage", "Los Angeles", "New York", "Rio de Janeiro", "London", "Cape Town", "Moscow", "Beijing", "Sydney"}
    Dim zonenWin() As String = {"Alaskan Standard Time", "Pacific Standard Time", "Eastern Standard Time", "E. South America Standard Time", "GMT Standard Time", "South Africa Standard Time", "Russian Standard Time", "China Standard Time", "AUS Eastern Standard Time"}
    Dim zonenIANA() As String = {"America/Anchorage", "America/Los_Angeles", "America/New_York", "America/Sao_Paulo", "Europe/London", "Africa/Johannesburg", "Europe/Moscow", "Asia/Shanghai", "Australia/Sydney"}
    Dim breite() As Single = {61.2, 34.05, 40.71, -22.91, 51.51, -33.92, 55.76, 39.9, -33.87}
    Dim laenge() As Single = {-149.9, -118.24, -74.01, -43.17, -0.13, 18.42, 37.62, 116.4, 151.21}

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Only one quick access window: Temporary\OCSZ_PID holds the process id and start time of
        ' the running copy, and a second copy ends at once. A process that has taken over the id
        ' of an ended copy started at another time.
        Dim altPID() As String = Split(GetSetting("Operation Center x64 Platform", "Temporary", "OCSZ_PID", "0 0"), " ")
        Dim abstand As Double = 99
        abstand = Math.Abs((Process.GetProcessById(CInt(altPID(0))).StartTime.Ticks - CLng(altPID(1))) / 10000000)
        ' OCSZ_Quick is set by Operation Center before it starts the quick access; a start at logon
        ' comes without it.
        Dim schnell As Integer = GetSetting("Operation Center x64 Platform", "Temporary", "OCSZ_Quick", 0)
        DeleteSetting("Operation Center x64 Platform", "Temporary", "OCSZ_Quick")
        If abstand < 1 Then End
        SaveSetting("Operation Center x64 Platform", "Temporary", "OCSZ_PID", Process.GetCurrentProcess.Id & " " & Process.GetCurrentProcess.StartTime.Ticks)
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            lang.Text = "1"
        End If
        If lang.Text = "1" Then
            Me.Text = "Quick Access"
            Button1.Text = "&Documents"
            Button2.Text = "&Bookmarks"
            Button3.Text = "&Settings"
        End If
        quitAlt = GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0)
        ' Only a start from Operation Center registers the start at logon.
        If schnell = 1 Then autostartEintragen()
        ' The file watcher hands its events to Form3, which needs its window handle for that before
        ' it is first shown.
        Dim fensterForm3 As IntPtr = Form3.Handle
        Form3.initForm()
        loadSettings()
        If GetSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 1) = 1 Then Timer9.Enabled = True
        Timer2.Interval = GetSetting("Operation Center x64 Platform", "Settings", "RSS_next", 5) * 1000
        If Len(GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")) > 0 Then Timer3.Enabled = True
        Timer1_Tick(Me, e)
        Timer6_Tick(Me, e)
        Timer7_Tick(Me, e)
        Timer8_Tick(Me, e)
        Timer5.Enabled = True
        Top = My.Computer.Screen.WorkingArea.Top + 8
    End Sub

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        On Error Resume Next
        ' The unregistered version shows its note once after the start. Form7 never starts its own
        ' Timer2, which closes it after 15 s and lets its buy link act.
        If lizenzStatus() = 0 Then
            Form7.Timer2.Enabled = True
            Form7.Show()
        End If
    End Sub

    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' The window grows and shrinks with the parts shown and stays at the right screen edge.
        Left = My.Computer.Screen.WorkingArea.Right - Width - 8
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' Form3 cancels every close until quitForm has been called. It is closed with the window,
        ' as its file watcher would otherwise keep the program running, and so is the note Form7,
        ' whose fading out must be over before the program ends.
        Form3.quitForm()
        Form3.Close()
        Form7.Close()
        DeleteSetting("Operation Center x64 Platform", "Temporary", "OCSZ_PID")
    End Sub

    ''' <summary>
    ''' Applies the display options of the settings. Weltzeit is shown only when the user folder
    ''' holds OCSZ.data.
    ''' </summary>
    Public Sub loadSettings()
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Analoguhr", 1) = 1 Then PictureBox1.Visible = True Else PictureBox1.Visible = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Systemparameter", 1) = 1 Then Label2.Visible = True Else Label2.Visible = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 1) = 0 Then LinkLabel2.Visible = False
        zeigeStaedte = GetSetting("Operation Center x64 Platform", "Settings", "Cities", 1)
        zeigeVollmond = GetSetting("Operation Center x64 Platform", "Settings", "Vollmond", 1)
        Dim wz As Boolean = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Weltzeit", 0) = 1 And My.Computer.FileSystem.FileExists(WorkDir & "OCSZ.data") Then wz = True
        WeltzeitANC.Visible = wz
        WeltzeitKAP.Visible = wz
        WeltzeitLAN.Visible = wz
        WeltzeitLND.Visible = wz
        WeltzeitMOS.Visible = wz
        WeltzeitNYC.Visible = wz
        WeltzeitPEK.Visible = wz
        WeltzeitRIO.Visible = wz
        WeltzeitSYD.Visible = wz
        PictureBox2.Invalidate()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Form3.showDocs()
        Form3.Timer3.Enabled = True
        Form3.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Form3.showBookmarks()
        Form3.Timer3.Enabled = True
        Form3.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Form2.initForm()
        Form2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clock: the date line and the analogue clock face, every second.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If lang.Text = "1" Then
            Label1.Text = Now.ToString("dddd, MMMM d, yyyy   HH:mm:ss", New Globalization.CultureInfo("en-US"))
        Else
            Label1.Text = Now.ToString("dddd, d. MMMM yyyy   HH:mm:ss", New Globalization.CultureInfo("de-DE"))
        End If
        PictureBox1.Invalidate()
    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        On Error Resume Next
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim cx As Single = PictureBox1.Width / 2, cy As Single = PictureBox1.Height / 2
        Dim r As Single = Math.Min(cx, cy) - 2
        g.FillEllipse(Brushes.White, cx - r, cy - r, 2 * r, 2 * r)
        g.DrawEllipse(New Pen(Color.DimGray, 2), cx - r, cy - r, 2 * r, 2 * r)
        For i = 0 To 11
            g.FillEllipse(Brushes.DimGray, cx + CSng(Math.Sin(i * Math.PI / 6) * r * 0.88) - 3, cy - CSng(Math.Cos(i * Math.PI / 6) * r * 0.88) - 3, 6, 6)
        Next
        Dim jetzt As Date = Now
        zeiger(g, New Pen(Color.Black, 5), cx, cy, r * 0.5, (jetzt.Hour Mod 12 + jetzt.Minute / 60) * 30)
        zeiger(g, New Pen(Color.Black, 3), cx, cy, r * 0.75, (jetzt.Minute + jetzt.Second / 60) * 6)
        zeiger(g, New Pen(Color.Red, 1), cx, cy, r * 0.82, jetzt.Second * 6)
    End Sub

    Sub zeiger(g As Graphics, p As Pen, cx As Single, cy As Single, l As Single, grad As Double)
        On Error Resume Next
        g.DrawLine(p, cx, cy, cx + CSng(Math.Sin(grad * Math.PI / 180) * l), cy - CSng(Math.Cos(grad * Math.PI / 180) * l))
    End Sub

    Function Stadtname(i As Integer) As String
        If lang.Text = "1" Then Return staedteEN(i) Else Return staedteDE(i)
    End Function

    ''' <summary>
    ''' World time of the nine cities.
    ''' </summary>
    Public Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        On Error Resume Next
        Dim wz() As Label = {WeltzeitANC, WeltzeitLAN, WeltzeitNYC, WeltzeitRIO, WeltzeitLND, WeltzeitKAP, WeltzeitMOS, WeltzeitPEK, WeltzeitSYD}
        Dim kultur As New Globalization.CultureInfo(If(lang.Text = "1", "en-US", "de-DE"))
        For i = 0 To 8
            Dim tz As TimeZoneInfo = Nothing
            tz = TimeZoneInfo.FindSystemTimeZoneById(zonenWin(i))
            If tz Is Nothing Then tz = TimeZoneInfo.FindSystemTimeZoneById(zonenIANA(i))
            wz(i).Text = Stadtname(i) & ":   " & TimeZoneInfo.ConvertTime(Now, tz).ToString("ddd HH:mm", kultur)
        Next
    End Sub

    ''' <summary>
    ''' Free space of the drive that holds the user's documents.
    ''' </summary>
    Public Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        On Error Resume Next
        Dim lw As New IO.DriveInfo(IO.Path.GetPathRoot(FileIO.SpecialDirectories.MyDocuments))
        If lang.Text = "1" Then
            Label2.Text = "Free space (" & lw.Name & "): " & Format(lw.AvailableFreeSpace / 1073741824, "0.0") & " GB of " & Format(lw.TotalSize / 1073741824, "0.0") & " GB"
        Else
            Label2.Text = "Freier Speicher (" & lw.Name & "): " & Format(lw.AvailableFreeSpace / 1073741824, "0.0") & " GB von " & Format(lw.TotalSize / 1073741824, "0.0") & " GB"
        End If
    End Sub

    ''' <summary>
    ''' World map: Operation Center renews User\Worldmap monthly, so it is read again from time to
    ''' time. Without the file there is no map.
    ''' </summary>
    Public Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        On Error Resume Next
        If My.Computer.FileSystem.FileExists(WorkDir & "Worldmap") Then
            PictureBox2.Image = New Bitmap(New IO.MemoryStream(My.Computer.FileSystem.ReadAllBytes(WorkDir & "Worldmap")))
            PictureBox2.Visible = True
        Else
            PictureBox2.Visible = False
        End If
        PictureBox2.Invalidate()
    End Sub

    Private Sub PictureBox2_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox2.Paint
        On Error Resume Next
        Dim b As Single = PictureBox2.Width, h As Single = PictureBox2.Height
        ' City names only on the enlarged map; the map is taken as 360 by 180 degrees.
        If vergroessert = 1 And zeigeStaedte = 1 Then
            For i = 0 To 8
                Dim x As Single = (laenge(i) + 180) / 360 * b
                Dim y As Single = (90 - breite(i)) / 180 * h
                e.Graphics.FillEllipse(Brushes.Red, x - 3, y - 3, 6, 6)
                e.Graphics.DrawString(Stadtname(i), Me.Font, Brushes.Black, x + 5, y - 6)
                e.Graphics.DrawString(Stadtname(i), Me.Font, Brushes.White, x + 4, y - 7)
            Next
        End If
        If zeigeVollmond = 1 Then
            ' Age of the moon in days since the new moon of 6 January 2000, 18:14 UTC; the moon is
            ' full half a synodic month (29.53 days) after a new moon.
            Dim alter As Double = (Now.ToUniversalTime - New Date(2000, 1, 6, 18, 14, 0)).TotalDays Mod 29.530588853
            If Math.Abs(alter - 14.765) < 1 Then
                e.Graphics.FillEllipse(New SolidBrush(Color.FromArgb(255, 255, 225)), b - h / 5 - 6, 6, h / 5, h / 5)
                e.Graphics.DrawEllipse(Pens.Gray, b - h / 5 - 6, 6, h / 5, h / 5)
            End If
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        On Error Resume Next
        ' A click enlarges the map or makes it small again; the sizes follow the screen scaling.
        Dim f As Double = Form8.dpiMeasure.Width / 100
        If vergroessert = 0 Then
            vergroessert = 1
            PictureBox2.Size = New Size(Fix(720 * f), Fix(360 * f))
        Else
            vergroessert = 0
            PictureBox2.Size = New Size(Fix(290 * f), Fix(145 * f))
        End If
    End Sub

    ''' <summary>
    ''' Cleanup reminder, every 10 s: OCx64-x86-Ext.exe /sysclean0 leaves the reclaimable bytes in
    ''' Temporary\Can_Clean and sets Check_Clean. It is started at once and then every hour, at
    ''' most three times, until the recommendation has been made.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Temporary", "Check_Clean", 0) = 1 Then
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Clean")
            Dim frei As Double = GetSetting("Operation Center x64 Platform", "Temporary", "Can_Clean", 0)
            ' From 500 MB on, the recommendation is made once; Can_Clean_Msg is removed again when
            ' cleanup is switched back on in the settings.
            If frei >= 524288000 And GetSetting("Operation Center x64 Platform", "Temporary", "Can_Clean_Msg", 0) = 0 Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "Can_Clean_Msg", 1)
                If lang.Text = "1" Then
                    LinkLabel2.Text = "Cleanup recommended: " & Format(frei / 1048576, "0") & " MB can be freed. Clean up now"
                Else
                    LinkLabel2.Text = "Bereinigung empfohlen: " & Format(frei / 1048576, "0") & " MB können freigegeben werden. Jetzt bereinigen"
                End If
                LinkLabel2.Visible = True
            End If
        End If
        If cleanTicks Mod 360 = 0 And cleanRepeats < 3 And GetSetting("Operation Center x64 Platform", "Temporary", "Can_Clean_Msg", 0) = 0 Then
            cleanRepeats = cleanRepeats + 1
            Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /sysclean0", AppWinStyle.Hide)
        End If
        cleanTicks = cleanTicks + 1
    End Sub

    Public Sub setCleanRepeats()
        cleanRepeats = 0
        cleanTicks = 0
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        LinkLabel2.Visible = False
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /sysclean", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Loads the RSS feed of Settings\RSS_URL and starts the news ticker; Timer4 loads it again
    ''' every RSS_refresh minutes.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        Timer2.Enabled = False
        Timer4.Enabled = False
        Timer4.Interval = GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", 15) * 60000
        Timer4.Enabled = True
        rssTitel.Clear()
        rssLink.Clear()
        rssNr = -1
        LinkLabel1.Visible = False
        Dim url As String = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
        If url = "" Then Exit Sub
        ' Longer_Timeout 9 switches the program's Internet access off; 1 and 2 give the download
        ' 12 and 20 seconds instead of 7.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Exit Sub
        Dim wmt As Integer = 7000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then wmt = 12000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then wmt = 20000
        Me.Cursor = Cursors.WaitCursor
        My.Computer.Network.DownloadFile(url, WorkDir & "~rss.tmp", "", "", False, wmt, True)
        Dim feed As XDocument = XDocument.Parse(My.Computer.FileSystem.ReadAllText(WorkDir & "~rss.tmp"))
        My.Computer.FileSystem.DeleteFile(WorkDir & "~rss.tmp")
        For Each it As XElement In feed.Descendants
            If it.Name.LocalName = "item" Then
                Dim titel As String = "", link As String = ""
                For Each f As XElement In it.Elements
                    If f.Name.LocalName = "title" Then titel = Trim(f.Value)
                    If f.Name.LocalName = "link" Then link = Trim(f.Value)
                Next
                rssTitel.Add(titel)
                rssLink.Add(link)
            End If
        Next
        Me.Cursor = Cursors.Arrow
        If rssTitel.Count > 0 Then
            Timer2_Tick(Me, e)
            LinkLabel1.Visible = True
            Timer2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' News ticker: the next headline every RSS_next seconds.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If rssTitel.Count = 0 Then Exit Sub
        rssNr = rssNr + 1
        If rssNr >= rssTitel.Count Then rssNr = 0
        LinkLabel1.Text = rssTitel(rssNr)
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer3.Enabled = True
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If rssLink(rssNr) = "" Then Exit Sub
        Shell("explorer """ & Replace(rssLink(rssNr), """", "") & """", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Polls the shared Quit_all setting once a second, as the other parts do.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Dim q As Integer = GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0)
        If q = 0 Then quitAlt = 0
        If q = 1 And quitAlt = 0 Then
            Timer5.Enabled = False
            Form3.quitForm()
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' 1 when the program drive is not a fixed disk (USB stick, CD, network).
    ''' </summary>
    Function keineFestplatte() As Integer
        On Error Resume Next
        keineFestplatte = 0
        For Each DR As IO.DriveInfo In IO.DriveInfo.GetDrives()
            If LCase(Strings.Left(DR.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                Dim typ As IO.DriveType = IO.DriveType.Fixed
                typ = DR.DriveType
                If typ <> IO.DriveType.Fixed Then keineFestplatte = 1
            End If
        Next
    End Function

    ''' <summary>
    ''' Licence state as Operation Center reads it: 1 and 2 are the two registered states, 0 the
    ''' unregistered version. Off a fixed disk the state is the first line of OCx64-x86.inf.
    ''' </summary>
    Function lizenzStatus() As Integer
        On Error Resume Next
        Dim str As String = GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
        If keineFestplatte() = 1 Then
            str = ""
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64-x86.inf", OpenMode.Input)
            str = LineInput(19)
            FileClose(19)
            If str = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then Return 1
        Else
            If str = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then Return 1
        End If
        If str = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then Return 2
        Return 0
    End Function

    ''' <summary>
    ''' Start at logon, from a fixed disk only: the Run key under Windows, an XDG autostart entry
    ''' on Linux.
    ''' </summary>
    Sub autostartEintragen()
        On Error Resume Next
        If keineFestplatte() = 1 Then Exit Sub
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            My.Computer.FileSystem.CreateDirectory(Environ("HOME") & "/.config/autostart")
            IO.File.WriteAllText(Environ("HOME") & "/.config/autostart/OCSZ.desktop", "[Desktop Entry]" & vbLf & "Type=Application" & vbLf & "Name=Operation Center" & vbLf & "Exec=env MONO_IOMAP=all mono """ & My.Application.Info.DirectoryPath & "/OCSZ.exe""" & vbLf)
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "OCSZ", """" & My.Application.Info.DirectoryPath & "\OCSZ.exe""")
        End If
    End Sub
End Class
