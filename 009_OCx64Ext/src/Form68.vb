''' <summary>
''' /pc: name, user, system, processor, memory, screen and drives of this PC in a list.
''' </summary>
Public Class Form68

    ''' <summary>
    ''' Adds one row: the German label, or the English one when lang is "1", with the value in the
    ''' second column.
    ''' </summary>
    Sub zeile(eigenschaft As String, property_en As String, wert As String)
        On Error Resume Next
        If Form1.lang.Text = "1" Then eigenschaft = property_en
        ListView1.Items.Add(eigenschaft).SubItems.Add(wert)
    End Sub

    Private Sub Form68_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Information about this PC"
            ColumnHeader1.Text = "Property"
            ColumnHeader2.Text = "Value"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            ListView1.BackColor = Form60.BackColor
        End If

        ' The processor name: Windows gives it in PROCESSOR_IDENTIFIER, elsewhere /proc/cpuinfo.
        Dim prozessor As String = Environ("PROCESSOR_IDENTIFIER")
        ' The file is read only when the variable is empty, and only up to its first "model name"
        ' line.
        If prozessor = "" And My.Computer.FileSystem.FileExists("/proc/cpuinfo") Then
            For Each cpuZeile As String In IO.File.ReadAllLines("/proc/cpuinfo")
                If cpuZeile.StartsWith("model name") Then
                    ' Takes the text after the first colon, trimmed: "model name\t: X" gives "X".
                    prozessor = Trim(Mid(cpuZeile, InStr(cpuZeile, ":") + 1))
                    Exit For
                End If
            Next
        End If

        ' Rows appear in call order, with the drives last.
        zeile("Computername", "Computer name", Environment.MachineName)
        zeile("Benutzername", "User name", Environment.UserName)
        zeile("Betriebssystem", "Operating system", My.Computer.Info.OSFullName)
        zeile("Version", "Version", My.Computer.Info.OSVersion)
        zeile("Systemtyp", "System type", IIf(Environment.Is64BitOperatingSystem, "64 Bit", "32 Bit"))
        zeile("Prozessor", "Processor", prozessor)
        zeile("Prozessorkerne", "Processor cores", Environment.ProcessorCount.ToString)
        ' Bytes to megabytes with thousands separators: 8589934592 bytes gives "8,192 MB", the
        ' separator following the culture.
        zeile("Arbeitsspeicher", "Memory", Format(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024, "#,##0") & " MB")
        zeile("Freier Arbeitsspeicher", "Free memory", Format(My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024, "#,##0") & " MB")
        zeile("Bildschirmauflösung", "Screen resolution", Screen.PrimaryScreen.Bounds.Width & " x " & Screen.PrimaryScreen.Bounds.Height)
        zeile(".NET-Version", ".NET version", Environment.Version.ToString)
        For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
            ' Drives that are not ready are skipped before their format and sizes are read; only
            ' fixed and removable drives are listed.
            If d.IsReady And (d.DriveType = IO.DriveType.Fixed Or d.DriveType = IO.DriveType.Removable) Then
                ' Sizes are in gigabytes with one decimal: 500107862016 bytes gives 465.8 GB; the
                ' free figure is AvailableFreeSpace, the space open to this user.
                zeile("Laufwerk " & d.Name, "Drive " & d.Name, d.DriveFormat & ", " & Format(d.TotalSize / 1024 / 1024 / 1024, "#,##0.0") & " GB, " & Format(d.AvailableFreeSpace / 1024 / 1024 / 1024, "#,##0.0") & IIf(Form1.lang.Text = "1", " GB free", " GB frei"))
            End If
        Next
    End Sub

    Private Sub Form68_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Form1.Close()
    End Sub
End Class
