' Applies the main window's stored look and maintains its drive bar, fonts, a start-up tick and an
' external signal helper. loadDesign reads colour and design values with GetSetting and copies
' them onto controls, using swatch controls on Form3 as the shared holder that other code reads
' colours from. EinlesenLaufwerke writes drive names into the nav1A to nav1E labels and drops
' trailing labels until the row plus nav1F fits inside Panel14. setFontArt changes label fonts and
' Panel14's height, which changes the widths that layout measures. startExtSignals sets the moment
' from which extSignalAuswertung counts a 7 second quiet period.
Imports System.IO 'Zugriff auf die Dateien des Systems
Imports System.Net.FtpWebRequest

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub loadDesign()
        ' Every failing statement is skipped. A stored value that is not a number, or is outside 0
        ' to 255, makes its FromArgb line throw, so that control keeps its previous colour.
        On Error Resume Next
        updateContrastSetting()

        ' Declared as strings because GetSetting returns text. FromArgb converts them implicitly.
        ' If a setting is missing, its default of 38, 38, 42 applies.
        Dim c0R, c0G, c0B, c3R, c3G, c3B, cR, cG, cB As String

        c0R = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        c0G = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        c0B = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)

        cR = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        cG = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        cB = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)

        c3R = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        c3G = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        c3B = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)

        ' The three Form3 swatches hold the line, list and outer background colours. Later lines
        ' copy them from there rather than reading the registry again.
        Form3.lineCol.BackColor = Color.FromArgb(c0R, c0G, c0B)
        Form3.backCol1.BackColor = Color.FromArgb(cR, cG, cB)
        Form3.backCol3.BackColor = Color.FromArgb(c3R, c3G, c3B)
        Dateifenster1.BackColor = Form3.backCol1.BackColor
        Dateifenster2.BackColor = Form3.backCol1.BackColor
        ListView1.BackColor = Form3.backCol1.BackColor
        ListView2.BackColor = Form3.backCol1.BackColor

        ToolStripButton18.Image = Form3.icon0_inv.Image
        ToolStripButton19.Image = Form3.icon1_inv.Image
        ToolStripDropDownButton1.Image = Form3.icon2_inv.Image

        ' Default bar colour. It stays in place for "Dunkelgrau" or any design name not tested
        ' below. Each matching If after this overwrites it, and no two of the tested names
        ' overlap.
        Panel3.BackColor = System.Drawing.Color.FromArgb(20, 20, 20)

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            Panel3.BackColor = System.Drawing.Color.FromArgb(32, 32, 32)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            Panel3.BackColor = Form3.backCol3.BackColor
        End If

        ' The same design value is read again from the registry for each comparison. Three
        ' separate names share one grey here.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            Panel3.BackColor = System.Drawing.Color.FromArgb(156, 156, 156)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            Panel3.BackColor = System.Drawing.Color.FromArgb(164, 164, 164)
        End If

        ' The label and list text colours change only for the two dark designs. For the other
        ' designs these controls keep whatever fore colours they already had.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                ' For "Schwarz", No_Blue_Borders picks one of three list text colours for the
                ' values 0, 1 and 2. Any other stored value leaves the list colours unchanged.
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    ListView1.ForeColor = Color.FromArgb(16, 201, 47)
                    ListView2.ForeColor = Color.FromArgb(16, 201, 47)
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Color.FromArgb(234, 148, 49)
                    ListView2.ForeColor = Color.FromArgb(234, 148, 49)
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                    ListView1.ForeColor = Color.FromArgb(73, 134, 255)
                    ListView2.ForeColor = Color.FromArgb(73, 134, 255)
                End If
            Else
                ' For "Dunkelgrau", only the value 1 gives pure white. Every other value,
                ' including 0 and 2, gives the slightly tinted near-white below.
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Color.White
                    ListView2.ForeColor = Color.White
                Else
                    ListView1.ForeColor = Color.FromArgb(248, 248, 255)
                    ListView2.ForeColor = Color.FromArgb(248, 248, 255)
                End If

            End If

            Status1.ForeColor = Color.White
            Status2.ForeColor = Color.White
            nav1A.ForeColor = Color.White
            nav1B.ForeColor = Color.White
            nav1C.ForeColor = Color.White
            nav1D.ForeColor = Color.White
            nav1E.ForeColor = Color.White
            nav1F.ForeColor = Color.White
            nav2F.ForeColor = Color.White
        End If

        Line1.BackColor = Form3.lineCol.BackColor
        Line2.BackColor = Form3.lineCol.BackColor
        Line3.BackColor = Form3.lineCol.BackColor
        Line4.BackColor = Form3.lineCol.BackColor

        Line3container.BackColor = Form3.backCol3.BackColor
        Line4container.BackColor = Form3.backCol3.BackColor

        ' Line1 and Line2 take their height, and Line3 and Line4 their width, from the measuring
        ' control on Form3. The lines' thickness therefore follows that one control.
        Line1.Height = Form3.lineMeasure.Height
        Line2.Height = Form3.lineMeasure.Height
        Line3.Width = Form3.lineMeasure.Width
        Line4.Width = Form3.lineMeasure.Width

        Me.BackColor = Form3.backCol3.BackColor

    End Sub

    ''' <summary>
    ''' The bar shows at most five drives, placed left to right with a gap of half Panel14's Left
    ''' between them. Drives past the fifth are added to laufwerksListe but get no label.
    ''' </summary>
    Sub EinlesenLaufwerke()

        On Error Resume Next
        Dim ideal As Integer = Panel14.Width

        ' counter is the index of the last drive label to keep visible, capped at 4. The fit loop
        ' below may lower it to -1, which hides every drive label.
        Dim counter As Integer = My.Computer.FileSystem.Drives.Count - 1

        If counter > 4 Then
            counter = 4
        End If

        ' Example: if Panel14.Left is 9, abst is 4, so nav1B starts 4 pixels right of nav1A's
        ' right edge.
        Dim abst As Double = Fix(Panel14.Left / 2)

        Dim totWidth As Integer = 0

        ' The names are joined with no separator, so the string only serves as a combined value of
        ' the current drive set.
        laufwerksListe = "" 'Aktueller Laufwerksbereich wird ausgelesen

        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' The first two characters of the drive's root, such as "C:", followed by the volume
            ' label in brackets when one is set.
            Dim drivename As String = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives.Item(i).ToString(), 2)
            If My.Computer.FileSystem.Drives.Item(i).VolumeLabel = "" Then
            Else
                drivename = drivename & " [" & My.Computer.FileSystem.Drives.Item(i).VolumeLabel & "]"
            End If
            laufwerksListe = laufwerksListe & drivename
            If i = 0 Then
                nav1A.Text = drivename
                totWidth = nav1A.Left + nav1A.Width
            End If
            If i = 1 Then
                nav1B.Left = CInt(totWidth + abst)
                nav1B.Text = drivename
                totWidth = nav1B.Left + nav1B.Width
                nav1B.Visible = True
            End If
            If i = 2 Then
                nav1C.Left = CInt(totWidth + abst)
                nav1C.Text = drivename
                totWidth = nav1C.Left + nav1C.Width
                nav1C.Visible = True
            End If
            If i = 3 Then
                nav1D.Left = CInt(totWidth + abst)
                nav1D.Text = drivename
                totWidth = nav1D.Left + nav1D.Width
                nav1D.Visible = True
            End If
            If i = 4 Then
                nav1E.Left = CInt(totWidth + abst)
                nav1E.Text = drivename
                totWidth = nav1E.Left + nav1E.Width
                nav1E.Visible = True
            End If

        Next

        ' Re-lays out labels 0 to counter and then tests the last one. If its right edge, plus
        ' three gaps and nav1F's width, exceeds Panel14's width, counter drops by one and the
        ' layout repeats. The loop ends when the row fits or counter reaches -1, because at -1
        ' every test is false.
        Do

            For x = 0 To 4
                If x = 0 And counter >= 0 Then
                    totWidth = nav1A.Left + nav1A.Width
                    nav1A.Visible = True
                End If
                If x = 1 And counter >= 1 Then
                    nav1B.Left = CInt(totWidth + abst)
                    totWidth = nav1B.Left + nav1B.Width
                    nav1B.Visible = True
                End If
                If x = 2 And counter >= 2 Then
                    nav1C.Left = CInt(totWidth + abst)
                    totWidth = nav1C.Left + nav1C.Width
                    nav1C.Visible = True
                End If
                If x = 3 And counter >= 3 Then
                    nav1D.Left = CInt(totWidth + abst)
                    totWidth = nav1D.Left + nav1D.Width
                    nav1D.Visible = True
                End If
                If x = 4 And counter >= 4 Then
                    nav1E.Left = CInt(totWidth + abst)
                    totWidth = nav1E.Left + nav1E.Width
                    nav1E.Visible = True
                End If
            Next

            ' Example: abst 4, ideal 600, nav1E.Left 520, nav1E.Width 60 and nav1F.Width 40 give
            ' 520 + 12 + 60 + 40 = 632. That is more than 600, so nav1E is dropped and the row is
            ' laid out again with four labels.
            If counter >= 4 And nav1E.Left + abst * 3 + nav1E.Width + nav1F.Width > ideal Then
                counter = 3
            ElseIf counter >= 3 And nav1D.Left + abst * 3 + nav1D.Width + nav1F.Width > ideal Then
                counter = 2
            ElseIf counter >= 2 And nav1C.Left + abst * 3 + nav1C.Width + nav1F.Width > ideal Then
                counter = 1
            ElseIf counter >= 1 And nav1B.Left + abst * 3 + nav1B.Width + nav1F.Width > ideal Then
                counter = 0
            ElseIf counter >= 0 And nav1A.Left + abst * 3 + nav1A.Width + nav1F.Width > ideal Then
                counter = -1
            Else
                Exit Do
            End If

        Loop

        ' The first block hides the labels for drives that do not exist. The second hides those
        ' the fit loop dropped. Both are needed because the fit loop never sets Visible to False.
        If My.Computer.FileSystem.Drives.Count - 1 = 0 Then
            nav1B.Visible = False : nav1C.Visible = False : nav1D.Visible = False : nav1E.Visible = False
        End If
        If My.Computer.FileSystem.Drives.Count - 1 = 1 Then
            nav1C.Visible = False : nav1D.Visible = False : nav1E.Visible = False
        End If
        If My.Computer.FileSystem.Drives.Count - 1 = 2 Then
            nav1D.Visible = False : nav1E.Visible = False
        End If
        If My.Computer.FileSystem.Drives.Count - 1 = 3 Then
            nav1E.Visible = False
        End If
        If counter = -1 Then
            nav1A.Visible = False : nav1B.Visible = False : nav1C.Visible = False : nav1D.Visible = False : nav1E.Visible = False
        End If
        If counter = 0 Then
            nav1B.Visible = False : nav1C.Visible = False : nav1D.Visible = False : nav1E.Visible = False
        End If
        If counter = 1 Then
            nav1C.Visible = False : nav1D.Visible = False : nav1E.Visible = False
        End If
        If counter = 2 Then
            nav1D.Visible = False : nav1E.Visible = False
        End If
        If counter = 3 Then
            nav1E.Visible = False
        End If

        ' nav1F follows the last kept label. With no drive label shown, it takes nav1A's position.
        ' totWidth here is the value left by the final layout pass.
        If counter = -1 Then
            nav1F.Left = nav1A.Left
        Else
            nav1F.Left = CInt(totWidth + abst)
        End If


    End Sub

    ''' <summary>
    ''' lastFontSize keeps the size as requested. f is then capped at 11 for the navigation and
    ''' header labels, while the list views use the uncapped size plus 2. Example: 14 gives nav
    ''' labels 11, headers 12 and lists 16.
    ''' </summary>
    Public Sub setFontArt(ByVal f As Object)
        On Error Resume Next
        lastFontSize = f

        Dim e As Object = f
        Dim g As Object = f

        If f > 11 Then
            f = 11
        End If

        If g > 9 Then
            g = 9
        End If

        ' Every NavCDrv label takes NavCDrv0's font family, so changing NavCDrv0's family in the
        ' designer changes all of them.
        NavCDrv0.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv1.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv2.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv3.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv4.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv5.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv6.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv7.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv8.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv9.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv10.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv11.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv12.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv13.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv14.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv15.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv16.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv17.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv18.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv19.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv20.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv21.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv22.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv23.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv24.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv25.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv26.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv27.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv28.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv29.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv30.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)

        networkLink.Font = New System.Drawing.Font(NavCDrv0.Font.Name, f)


        ListView1.Font = New System.Drawing.Font(ListView1.Font.Name, e + 2)
        ListView2.Font = New System.Drawing.Font(ListView2.Font.Name, e + 2)

        ' Gives the Form3 measuring control the list font, so code that reads it can size icons to
        ' match the lists.
        Form3.iconSizeMeasure.Font = ListView1.Font

        ' The header height is measured on a Form3 label given size f and then copied to both
        ' headers, even though those headers use f + 1.
        Form3.HeaderTitlePre.Font = New System.Drawing.Font(HeaderTitle1.Font.Name, f)
        HeaderTitle1.Font = New System.Drawing.Font(HeaderTitle1.Font.Name, f + 1)
        HeaderTitle2.Font = New System.Drawing.Font(HeaderTitle2.Font.Name, f + 1)
        HeaderTitle1.Height = Form3.HeaderTitlePre.Height
        HeaderTitle2.Height = Form3.HeaderTitlePre.Height

        Status1.Font = New System.Drawing.Font(Status1.Font.Name, f)
        Status2.Font = New System.Drawing.Font(Status2.Font.Name, f)

        nav1A.Font = New System.Drawing.Font(nav1A.Font.Name, f)
        nav1B.Font = New System.Drawing.Font(nav1B.Font.Name, f)
        nav1C.Font = New System.Drawing.Font(nav1C.Font.Name, f)
        nav1D.Font = New System.Drawing.Font(nav1D.Font.Name, f)
        nav1E.Font = New System.Drawing.Font(nav1E.Font.Name, f)
        nav1F.Font = New System.Drawing.Font(nav1F.Font.Name, f)
        nav2F.Font = New System.Drawing.Font(nav2F.Font.Name, f)


        ' The navigation panels follow the new label height. EinlesenLaufwerke should run after a
        ' font change, because label widths and nav1F's width feed its fit test.
        Panel14.Height = nav1F.Height
        Panel15.Height = nav1F.Height

    End Sub

    ''' <summary>
    ''' Deselects the ".." parent entry in the list view that Form3.Fenster marks as active ("2"
    ''' means ListView2, anything else ListView1). This keeps it out of the selection before file
    ''' operations.
    ''' </summary>
    Public Sub prepareFileOPsMini()
        On Error Resume Next
        Dim a As Integer

        If Form3.Fenster.Text = "2" Then

            For a = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(a).Text = ".." Then
                    ListView2.SelectedItems(a).Selected = False
                End If
            Next

        Else

            For a = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(a).Text = ".." Then
                    ListView1.SelectedItems(a).Selected = False
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Disabling first means this handler works only once unless Timer1 is enabled again. The drive
    ''' bar is built here only if it has not been shown yet.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False

        If nav1A.Visible = False Then
            EinlesenLaufwerke()
            Me.Refresh()
        End If

        ' The flag is set to 1 only while EinlesenLokal runs, so code reading it during that
        ' refresh sees 1 and code reading it afterwards sees 0.
        noRefreshSoundNow = 1
        EinlesenLokal()
        noRefreshSoundNow = 0

        ' A Longer_Timeout value of 9 ends the application after a notice in English or German,
        ' chosen by Form3.lang. Any other value opens Form2 modally instead.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form3.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, Me.Text)
            End If

            Application.Exit()
        Else
            Form2.ShowDialog()
        End If
    End Sub


    Public Sub startExtSignals()
        ' Time in milliseconds since a fixed epoch. extSignalAuswertung compares against the same
        ' epoch, so the two must change together.
        startExtSignalTimer = (System.DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub

    ''' <summary>
    ''' Does nothing when either sound setting is 0, or within 7000 ms of the last startExtSignals
    ''' call. Otherwise it starts the helper executable from the application folder, hidden, with
    ''' /msge for 1 or /msgf for 0. Other values of p start nothing.
    ''' </summary>
    Public Sub extSignalAuswertung(ByVal p)
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 0 Then Exit Sub
        If startExtSignalTimer + 7000 < (System.DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            If p = 1 Then Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /msge", vbHide)
            If p = 0 Then Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /msgf", vbHide)
        End If
    End Sub


End Class
