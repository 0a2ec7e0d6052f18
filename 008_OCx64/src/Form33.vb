''' <summary>
''' A small draggable window that shows the battery charge as a coloured bar drawn behind a battery
''' outline image, with a text label beneath it. Timer1 polls the system power status and redraws
''' only when the charge or the power-line status changes. initForm applies the shared colours,
''' language and saved screen position from the registry. Mouse events from the form, Leinwand and
''' Label1 all go to one pair of drag handlers that share oldX and oldY, and releasing the button
''' saves the position. Closing waits for one Timer2 tick, clears Show_Batt and unchecks the
''' matching menu item on Form1.
''' </summary>
Public Class Form33
    Dim lastFontSize
    ''' <summary>
    ''' Holds the percentage joined with the power-line status text, for example "54Offline", so a
    ''' tick can tell whether anything visible has changed.
    ''' </summary>
    Dim lastProz
    Public Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' A failing step is skipped and the tick goes on with the next line.
        On Error Resume Next
        If lastFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) Then
        Else
            ' A Font_Size setting of 9 or more gives the label 13 points; otherwise, including the
            ' default 8, it gets 12 points.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                Label1.Font = New Font(Label1.Font.Name, 13)
            Else
                Label1.Font = New Font(Label1.Font.Name, 12)
            End If
        End If
        ' Leaving early here means a new bitmap is built only when the charge or the plug state
        ' changes.
        If lastProz = System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent * 100 & System.Windows.Forms.SystemInformation.PowerStatus.PowerLineStatus.ToString Then Exit Sub
        lastProz = (System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent * 100 & System.Windows.Forms.SystemInformation.PowerStatus.PowerLineStatus.ToString)
        Dim t As New Bitmap(Batt.Image.Width, Batt.Image.Height)
        Dim stat As Integer = 0
        Dim szene As String
        ' The bar can be up to 403 pixels high, for example 0.54 × 403 = 217.62, which Fix
        ' truncates to 217.
        Dim cosByH As Single = Fix(403 * System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent)
        Dim ftS As String
        If System.Windows.Forms.SystemInformation.PowerStatus.PowerLineStatus = System.Windows.Forms.PowerLineStatus.Online Then
            ' On mains power the bar is always drawn full, whatever the charge.
            cosByH = 403
            If Form2.lang.Text = "1" Then szene = "Plugged in" Else szene = "Netzbetrieb"
        Else
            If System.Windows.Forms.SystemInformation.PowerStatus.PowerLineStatus = System.Windows.Forms.PowerLineStatus.Unknown Then
                ' If the status is unknown, no bar is drawn.
                cosByH = 0
                If Form2.lang.Text = "1" Then szene = "unknown" Else szene = "unbekannt"
            Else
                ' BatteryLifeRemaining is in seconds, so 5400 becomes 90 and the label reads "54 %
                ' / 90 min"; a result of 0 shows as a dash.
                ftS = Fix(System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifeRemaining / 60).ToString
                If ftS = "0" Then ftS = "–"
                szene = (System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent * 100 & " % / ") & ftS
                If Form2.lang.Text = "1" Then
                    szene &= " min"
                Else
                    szene &= " Min"
                End If
            End If
        End If
        ' The order matters: below 31 % sets yellow, below 16 % then overrides it with red, and
        ' mains power forces green last.
        If System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent < 0.31 Then stat = 1
        If System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent < 0.16 Then stat = 2
        If System.Windows.Forms.SystemInformation.PowerStatus.PowerLineStatus = System.Windows.Forms.PowerLineStatus.Online Then stat = 0

        ' The fill is painted first and the outline image on top, so the bar shows only where the
        ' outline image lets it through; the bar's bottom edge stays at y = 440, so a full bar
        ' runs from y = 37 to y = 440.
        Using gr As Graphics = Graphics.FromImage(t)
            Using br As New SolidBrush(If(stat = 2, Color.FromArgb(255, 0, 0), If(stat = 1, Color.FromArgb(255, 232, 0), Color.FromArgb(0, 255, 0))))
                gr.FillRectangle(br, 6, 440 - cosByH, 270, cosByH)
            End Using
            gr.DrawImage(Batt.Image, 0, 0, t.Width, t.Height)
        End Using
        ' Form64.isOn decides whether the picture goes into Image or BackgroundImage, the same
        ' choice initForm makes for closeButton.
        Dim oldImg As Image = If(Form64.isOn.Text = "1", Leinwand.Image, Leinwand.BackgroundImage)
        If Form64.isOn.Text = "1" Then Leinwand.Image = t Else Leinwand.BackgroundImage = t
        ' Frees the bitmap being replaced, but never Batt.Image, which every later tick still
        ' needs as the outline.
        If oldImg IsNot Nothing AndAlso oldImg IsNot t AndAlso oldImg IsNot Batt.Image Then oldImg.Dispose()
        If Label1.Text = szene Then Exit Sub
        Label1.Text = szene
    End Sub

    Sub initForm()
        On Error Resume Next
        Me.BackColor = Form2.backCol3.BackColor
        closeButton.BackColor = Form2.backCol3.BackColor
        Leinwand.BackColor = Form2.backCol3.BackColor
        If Form64.isOn.Text = "1" Then closeButton.Image = Form1.PictureBox2.Image Else closeButton.BackgroundImage = Form1.PictureBox2.Image
        Line1.BackColor = Form2.lineCol.BackColor
        Line2.BackColor = Form2.lineCol.BackColor
        Line3.BackColor = Form2.lineCol.BackColor
        Line4.BackColor = Form2.lineCol.BackColor
        Line1.Height = 1
        Line2.Height = 1
        Line3.Width = 1
        Line4.Width = 1
        ' Line1 and Line2 become 1-pixel horizontal borders and Line3 and Line4 1-pixel vertical
        ' ones.
        Dim tt As New ToolTip(Me.components)
        If Form2.lang.Text = "1" Then
            tt.SetToolTip(closeButton, "Close")
            EnergieoptionenToolStripMenuItem.Text = "&Power Status"
        Else
            tt.SetToolTip(closeButton, "Schließen")
        End If
        ' For the Dunkelgrau, Blau and Schwarz designs the label keeps its designer colour; any
        ' other design makes it black.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then Else Label1.ForeColor = Color.Black
        ' The width gives Leinwand equal margins on the left and right.
        Me.Width = Leinwand.Left * 2 + Leinwand.Width
        ' A saved position wins; without one, the window sits inside Form1's bottom-right corner,
        ' offset by 1.2 times its width and 1.5 times its height.
        Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "Batt_Left", Form1.Left + Form1.Width - Fix(Me.Width * 1.2))
        Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "Batt_Top", Form1.Top + Form1.Height - Fix(Me.Height * 1.5))
        ' Records that the gauge is open; the close button deletes this key again.
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_Batt", 1)
        Me.Cursor = Cursors.Arrow
    End Sub

    Dim oldX, oldY
    ''' <summary>
    ''' A left press closes any open Form1 menu, gives focus back to ListView2 if Fenster is "2" or
    ''' to ListView1 otherwise, and stores the grab point for dragging.
    ''' </summary>
    Private Sub Form33_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If Form1.kategSelector.Visible Or Form1.NavContainer.Visible Or Form1.MainMenu.Visible Or Form1.ViewMenu.Visible Or Form1.SearchMenu.Visible Or Form1.FavMenu.Visible Or Form1.VerlaufMenu.Visible Then
                Dim b4 As String
                b4 = Form2.Fenster.Text
                Form1.hideMenus()
                If b4 = "2" Then Form1.ListView2.Focus() Else Form1.ListView1.Focus()
            End If
            Form1.Activate()
            oldX = e.X
            oldY = e.Y
        End If
    End Sub

    Private Sub Form33_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Moves by the cursor's distance from the grab point; because the window follows the
            ' cursor, that distance returns to zero after each move.
            Me.Left = Me.Left + (e.X - oldX)
            Me.Top = Me.Top + (e.Y - oldY)
        End If
    End Sub

    ''' <summary>
    ''' Leinwand and Label1 pass their own event arguments on, so their coordinates are measured
    ''' from that control; the drag still stays consistent because the press and the moves come from
    ''' the same control.
    ''' </summary>
    Private Sub Leinwand_MouseDown(sender As Object, e As MouseEventArgs) Handles Leinwand.MouseDown
        On Error Resume Next
        Call Form33_MouseDown(Me, e)
    End Sub

    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        Call Form33_MouseDown(Me, e)
    End Sub

    Private Sub Label1_MouseMove(sender As Object, e As MouseEventArgs) Handles Label1.MouseMove
        On Error Resume Next
        Call Form33_MouseMove(Me, e)
    End Sub

    Private Sub Leinwand_MouseMove(sender As Object, e As MouseEventArgs) Handles Leinwand.MouseMove
        On Error Resume Next
        Call Form33_MouseMove(Me, e)
    End Sub

    Private Sub closeButton_MouseDown(sender As Object, e As MouseEventArgs) Handles closeButton.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Timer2 switches itself off on its first tick, and the DoEvents loop keeps messages
        ' flowing until then, so closing waits one Timer2 interval.
        Timer2.Enabled = True
        Do
            Application.DoEvents()
        Loop While Timer2.Enabled = True
        Form1.Activate()
        Form1.BatteriestandToolStripMenuItem.Checked = False
        ' Removing Show_Batt, together with unchecking the menu item, marks the gauge as closed.
        DeleteSetting("Operation Center x64 Platform", "Settings", "Show_Batt")
        If Form1.kategSelector.Visible Or Form1.NavContainer.Visible Or Form1.MainMenu.Visible Or Form1.ViewMenu.Visible Or Form1.SearchMenu.Visible Or Form1.FavMenu.Visible Or Form1.VerlaufMenu.Visible Then
            Dim b4 As String
            b4 = Form2.Fenster.Text
            Form1.hideMenus()
            If b4 = "2" Then Form1.ListView2.Focus() Else Form1.ListView1.Focus()
        End If
        Me.Close()
    End Sub

    Private Sub Form33_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' The position is saved only when the button is released, not on every move.
        SaveSetting("Operation Center x64 Platform", "Settings", "Batt_Left", Me.Left)
        SaveSetting("Operation Center x64 Platform", "Settings", "Batt_Top", Me.Top)
    End Sub

    Private Sub Leinwand_MouseUp(sender As Object, e As MouseEventArgs) Handles Leinwand.MouseUp
        On Error Resume Next
        Call Form33_MouseUp(Me, e)
    End Sub

    Private Sub Label1_MouseUp(sender As Object, e As MouseEventArgs) Handles Label1.MouseUp
        On Error Resume Next
        Call Form33_MouseUp(Me, e)
    End Sub

    Private Sub Form33_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub
    ''' <summary>
    ''' Turns itself off after a single tick and sets the cursor back to the arrow.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub EnergieoptionenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnergieoptionenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form1.kategSelector.Visible Or Form1.NavContainer.Visible Or Form1.MainMenu.Visible Or Form1.ViewMenu.Visible Or Form1.SearchMenu.Visible Or Form1.FavMenu.Visible Or Form1.VerlaufMenu.Visible Then
            Dim b4 As String
            b4 = Form2.Fenster.Text
            Form1.hideMenus()
            If b4 = "2" Then Form1.ListView2.Focus() Else Form1.ListView1.Focus()
        End If
        ' Opens the Windows Control Panel's Power Options page through control.exe.
        Shell("control powercfg.cpl", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
