' Runs a welcome dialog whose controls write user-interface settings to the registry through
' SaveSetting and GetSetting, then pass the change on to Form1 so the main window applies it.
' Form54_Load sets the language and colours, then sets the check boxes from the stored settings
' while stillLoading is 1, so the CheckBox1 and CheckBox2 handlers skip their work during that
' time. CheckBox3 changes font size, grid lines and contrast together and remembers the earlier
' state in fields, so unchecking it can restore that state. Button1 closes the dialog and may
' first start OCSZ.exe and re-lay out Form1 if CheckBox3 was used.
Imports System.IO

Public Class Form54
    ''' <summary>
    ''' Set to 1 by the CheckBox3 handler and read by Button1_Click, which then calls
    ''' Form1.resizing(0) before closing.
    ''' </summary>
    Private check3Clicked
    ''' <summary>
    ''' Font_Size as it was just before CheckBox3 was checked, written back when it is unchecked
    ''' unless the size is 14 by then.
    ''' </summary>
    Private oldFontSize
    ''' <summary>
    ''' 1 if CheckBox1 was checked before CheckBox3 forced it on, so unchecking CheckBox3 can
    ''' restore CheckBox1.
    ''' </summary>
    Private oldLargeSel = 0
    ''' <summary>
    ''' Stays 1 until the end of Form54_Load, so the check boxes set there do not write settings or
    ''' call into Form1.
    ''' </summary>
    Private stillLoading = 1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' With On Error Resume Next, a failing statement is skipped and the handler goes on, here
        ' and in every handler below.
        On Error Resume Next
        Dim Platte As DriveInfo
        Dim oCode As Integer = 0
        ' Form1.unsetLater runs first, before the drive check and before the helper program may be
        ' started.
        Form1.unsetLater()
        For Each Platte In DriveInfo.GetDrives
            ' Compares the first two characters of each drive root with the program folder,
            ' case-insensitively; for a folder on C:, both sides become "c:".
            If LCase(Microsoft.VisualBasic.Left(Platte.Name, 2)) = LCase(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 2)) Then
                ' If the program's own drive is not a fixed drive, oCode becomes 1, and neither
                ' the OCSZ_Quick flag nor OCSZ.exe is used.
                If Not Platte.DriveType = DriveType.Fixed Then
                    oCode = 1
                End If
            End If
        Next
        If oCode = 0 Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "OCSZ_Quick", 1)
            ' The doubled quotes wrap the path, so a folder containing spaces is passed to Shell
            ' as one command.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCSZ.exe""", 1)
        End If
        If check3Clicked = 1 Then
            Form1.resizing(0)
        End If
        Me.Close()
    End Sub

    Private Sub Layout0ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout0ToolStripButton.Click
        On Error Resume Next
        Form1.Layout0ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout1ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout1ToolStripButton.Click
        On Error Resume Next
        Form1.Layout1ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout2ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout2ToolStripButton.Click
        On Error Resume Next
        Form1.Layout2ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout3ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout3ToolStripButton.Click
        On Error Resume Next
        Form1.Layout3ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout4ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout4ToolStripButton.Click
        On Error Resume Next
        Form1.Layout4ToolStripButton_Click(Me, e)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        ' The link toggles the drop-down list of layouts, and clicking the form or focusing
        ' another control hides it again.
        If layoutSelector.Visible Then
            layoutSelector.Visible = False
        Else
            ' The height is the sum of each layout button's top margin, height and bottom margin,
            ' with the last button adding its top margin twice; seven buttons 22 high with margins
            ' 1 and 2 give 6 × 25 + 25 = 175.
            layoutSelector.Height = Layout0ToolStripButton.Margin.Top + Layout0ToolStripButton.Height + Layout0ToolStripButton.Margin.Bottom +
                                    Layout1ToolStripButton.Margin.Top + Layout1ToolStripButton.Height + Layout1ToolStripButton.Margin.Bottom +
                                    Layout2ToolStripButton.Margin.Top + Layout2ToolStripButton.Height + Layout2ToolStripButton.Margin.Bottom +
                                    Layout3ToolStripButton.Margin.Top + Layout3ToolStripButton.Height + Layout3ToolStripButton.Margin.Bottom +
                                    Layout4ToolStripButton.Margin.Top + Layout4ToolStripButton.Height + Layout4ToolStripButton.Margin.Bottom +
                                    Layout5ToolStripButton.Margin.Top + Layout5ToolStripButton.Height + Layout5ToolStripButton.Margin.Bottom +
                                    Layout9ToolStripButton.Margin.Top + Layout9ToolStripButton.Height + Layout9ToolStripButton.Margin.Top * 2
            layoutSelector.Visible = True
        End If
    End Sub

    Private Sub Form54_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Only the value "1" switches the texts and the QR image to English; any other value keeps
        ' the designer texts.
        If Form2.lang.Text = "1" Then
            Me.Text = "Welcome to Operation Center"
            Button1.Text = "Done"
            CheckBox1.Text = "&Enlarged Font Size"
            CheckBox2.Text = "Do not hide &Menu Bar"
            CheckBox3.Text = "&Support for users with poor eyesight"
            Label1.Text = "Hello and welcome to Operation Center."
            Label2.Text = "Are you not yet familiar with Operation Center?"
            Label3.Text = "Customize Operation Center to your needs:"
            LinkLabel1.Text = "Watch Introduction Video"
            LinkLabel2.Text = "Change Layout"
            LinkLabel3.Text = "Load optimal settings for touch operation"
            LinkLabel4.Text = "Continue later"
            Layout0ToolStripButton.Text = "&One file window with preview"
            Layout1ToolStripButton.Text = "&Two file windows without preview"
            Layout2ToolStripButton.Text = "Two file windows with &centered preview"
            Layout3ToolStripButton.Text = "Two file windows with &right-aligned preview"
            Layout4ToolStripButton.Text = "Two file windows with right-aligned &small preview"
            Layout5ToolStripButton.Text = "Two file windows with right-aligned preview (&Portrait Mode)"
            Layout9ToolStripButton.Text = "Bookmarks && Applications"
            QRCode.Image = qr_EN.Image
        End If
        ' When Form64.isOn is "1", the dialog takes Form64's background colour and uses light link
        ' colours in every state.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            ToolStrip9.BackColor = Form64.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        If Form1.LesezeichenAnwendungenToolStripMenuItem.Checked Then
            Layout9ToolStripButton.Checked = True
        End If
        ' GetSetting returns text, which Visual Basic converts for the numeric comparison; the
        ' defaults apply when a key is missing.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            CheckBox2.Checked = True
        End If
        ' Any stored size of 9 or more counts as enlarged, so "11" and "14" both check CheckBox1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            CheckBox1.Checked = True
        End If
        ' CheckBox3 is checked only for exactly size 11 with both grid lines and high contrast on;
        ' size 14 with both flags leaves it clear.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 11 And GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 And GetSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0) = 1 Then
            ' The CheckBox3 handler has no stillLoading guard, so this line runs it during
            ' loading, and it writes the same size 11 and flags again, setting oldLargeSel to 1
            ' and oldFontSize to 11.
            CheckBox3.Checked = True
        End If
        ' Clears the flag that the CheckBox3 handler may have set during loading, so only a click
        ' by the user causes Form1.resizing(0) on close.
        check3Clicked = 0
        stillLoading = 0
    End Sub

    Private Sub Form54_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        On Error Resume Next
        If layoutSelector.Visible Then
            layoutSelector.Visible = False
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        If stillLoading = 1 Then Exit Sub
        If CheckBox1.Checked Then
            ' Font_Size is stored as 8 before Form1.ToolStripButton34_Click is called, which then
            ' works from that stored value.
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
            Form1.ToolStripButton34_Click(Me, e)
        Else
            Dim oWhat = 0
            ' Size 14 is the touch setup from LinkLabel3, so leaving it calls maximizeWindow when
            ' the window is maximized but not full screen, then rereads the file windows.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 14 Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 0 Then
                        Form1.maximizeWindow()
                    End If
                End If
                oWhat = 1
            End If
            ' Unchecking stores 9 before the same Form1 call used by the checked branch.
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 9)
            Form1.ToolStripButton34_Click(Me, e)
            If oWhat = 1 Then
                ' Form2.Fenster is set to "2" before the second window is read and to "1" before
                ' the first, so it always ends as "1".
                If Form1.ZweitesDateifensterToolStripMenuItem1.Checked Then
                    Form2.Fenster.Text = "2"
                    Form1.EinlesenLokal()
                End If
                Form2.Fenster.Text = "1"
                Form1.EinlesenLokal()
            End If
        End If
    End Sub

    Private Sub CheckBox1_GotFocus(sender As Object, e As EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next
        If layoutSelector.Visible Then
            layoutSelector.Visible = False
        End If
    End Sub

    Private Sub LinkLabel1_GotFocus(sender As Object, e As EventArgs) Handles LinkLabel1.GotFocus
        On Error Resume Next
        If layoutSelector.Visible Then
            layoutSelector.Visible = False
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left click opens the language-specific introduction page in explorer.exe, with a
        ' wait cursor shown while Shell starts it.
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Shell("explorer.exe ""http://videos.example/093.html""", 1)
        Else
            Shell("explorer.exe ""http://videos.example/092.html""", 1)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button1_GotFocus(sender As Object, e As EventArgs) Handles Button1.GotFocus
        On Error Resume Next
        If layoutSelector.Visible Then
            layoutSelector.Visible = False
        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        If stillLoading = 1 Then Exit Sub
        If CheckBox2.Checked Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 1)
            Form1.leftSpacer.SendToBack()
            ' Keeps Form1's menu item in step with the stored setting and the check box.
            Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = True
            Form1.MenuStrip1.Visible = True
            ' The width is saved before the Form1 menu calls and put back after them, so the
            ' dialog ends at the width it had before.
            Dim oWidth = Me.Width
            Form1.hideMenus()
            Form1.MenuStrip1.Visible = True
            ' The order of SendToBack calls fixes how the menu bar, header and Mover panels dock
            ' on Form1, with the last one sent back docked first.
            Form1.MenuStrip1.SendToBack()
            Form1.Header.SendToBack()
            Form1.Mover_T.SendToBack()
            Form1.Mover_L.SendToBack()
            Form1.Mover_R.SendToBack()
            Me.Width = oWidth
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0)
            Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = False
            Form1.MenuStrip1.Visible = False
        End If
    End Sub

    Private Sub Layout9ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout9ToolStripButton.Click
        On Error Resume Next
        ' After Form1 toggles its item, the button copies that item's checked state so the two
        ' always match.
        Form1.LesezeichenAnwendungenToolStripMenuItem_Click(Me, e)
        If Form1.LesezeichenAnwendungenToolStripMenuItem.Checked Then
            Layout9ToolStripButton.Checked = True
        Else
            Layout9ToolStripButton.Checked = False
        End If
    End Sub

    Private Sub Layout5ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout5ToolStripButton.Click
        On Error Resume Next
        Form1.Layout5ToolStripButton_Click(Me, e)
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        ' Returns at once if the touch setup is already in place: size 14, menu kept, single
        ' selection allowed, and the window maximized or full screen.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 14 And Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked And GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0) = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 0 Then
            Form1.maximizeWindow()
        End If
        ' Setting these check boxes runs their handlers, because stillLoading is 0 by now;
        ' CheckBox1's handler may store size 8, but size 14 is written after it and is the value
        ' that remains.
        CheckBox2.Checked = True
        CheckBox1.Checked = True
        SaveSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 1)
        SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 14)
        Form1.setFontArt(14)
        ' After the touch values are stored, Form1.resizing(2) lays out the window and both file
        ' windows are read again in the same order as in CheckBox1's handler.
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.2)

        Form1.resizing(2)

        If Form1.ZweitesDateifensterToolStripMenuItem1.Checked Then
            Form2.Fenster.Text = "2"
            Form1.EinlesenLokal()
        End If
        Form2.Fenster.Text = "1"
        Form1.EinlesenLokal()
        If Form2.lang.Text = "1" Then
            MsgBox("The settings has been optimised for touch operation." & vbNewLine & vbNewLine & "Tap in a file window and hold for a second to open its context menu." & vbNewLine & vbNewLine & "There you will find the option ""Simplified Selection"", with which you can optionally select files and folders by checking a box.", vbInformation, Me.Text)
        Else
            MsgBox("Die Einstellungen wurden für Touch-Bedienung optimiert." & vbNewLine & vbNewLine & "Tippen Sie in ein Dateifenster und halten Sie dies für eine Sekunde, um dessen Kontextmenü zu öffnen." & vbNewLine & vbNewLine & "Darin finden Sie die Option ""Vereinfachte Auswahl"", mit der Sie optional Dateien und Ordner durch das Setzen von Häkchen auswählen können.", vbInformation, Me.Text)
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        On Error Resume Next
        ' Checking CheckBox3 forces CheckBox1 on and disables it, and oldLargeSel keeps the
        ' earlier state so it can be restored.
        If CheckBox3.Checked Then
            If CheckBox1.Checked Then
                oldLargeSel = 1
            Else
                oldLargeSel = 0
            End If
            ' This raises CheckBox1's handler when the box was clear, and that handler can write
            ' Font_Size, so oldFontSize below is read after it has run.
            CheckBox1.Checked = True
            CheckBox1.Enabled = False
            oldFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
            ' Sizes below 14 are raised or lowered to 11, while 14 is kept, so a touch setup keeps
            ' its larger font.
            If oldFontSize < 14 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 11)
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 1)
            SaveSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 1)

            Form1.ListView1.GridLines = True
            Form1.ListView2.GridLines = True
        Else
            If oldLargeSel = 1 Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Enabled = True
            ' A size of 14 reached while CheckBox3 was on is kept; otherwise the size saved at
            ' check time is written back.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 14 Then
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", oldFontSize)
            End If
            ' The grid and contrast keys are deleted, not set to 0, so later reads fall back to
            ' their default of 0.
            DeleteSetting("Operation Center x64 Platform", "Settings", "Grid_Lines")
            DeleteSetting("Operation Center x64 Platform", "Settings", "High_Contrast")

            Form1.ListView1.GridLines = False
            Form1.ListView2.GridLines = False
        End If
        ' Both branches end the same way: Form1 reloads the contrast setting and the font from the
        ' stored size, and the flag tells Button1 to re-lay out Form1.
        Form1.updateContrastSetting()
        Form1.setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
        check3Clicked = 1
    End Sub
End Class
