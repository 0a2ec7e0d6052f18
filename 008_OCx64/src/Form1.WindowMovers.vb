' Implements the window chrome of a borderless form, plus the menu-bar, left-bar and
' application-search handlers that share it. Edge and corner strips resize the form, and the
' header label moves it. Each MouseDown stores the grab point in the shared oldX/oldY and clears
' Panel27's gradient, and the matching MouseMove applies the pointer's offset from that point;
' showColorGradientAgain puts the gradient back. maximizeWindow toggles isMaximized, switching
' between the screen's working area and window bounds persisted with SaveSetting/GetSetting.
' Typing in TextBox2 restarts Timer15, whose tick filters application paths read from ~apps.tmp
' into ListView4, and arrow keys move focus between the box and the list.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Ends a top-edge drag by restoring the gradient that every MouseDown in this file removes
    ''' from Panel27.
    ''' </summary>
    Private Sub Mover_T_MouseUp(sender As Object, e As MouseEventArgs) Handles Mover_T.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    ''' <summary>
    ''' e.X and e.Y are relative to the strip, and oldX/oldY are not updated while dragging; as long
    ''' as the strip moves with the edge it sits on, the next MouseMove sees only the pointer's
    ''' drift since the last adjustment.
    ''' </summary>
    Private Sub Mover_TL_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TL.MouseDown
        On Error Resume Next


        If e.Button = Windows.Forms.MouseButtons.Left Then


            oldY = e.Y
            oldX = e.X
            ' The gradient stays off for the whole drag; showColorGradientAgain restores it, but
            ' only once startUpFullyCompleted is 1.
            Panel27.BackgroundImage = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Unlike the bottom, left and right handlers, the top handlers do not check myWindowState
    ''' before resizing.
    ''' </summary>
    Private Sub Mover_TL_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TL.MouseMove
        On Error Resume Next


        If e.Button = Windows.Forms.MouseButtons.Left Then


            ' Top and left move by the pointer's offset while height and width shrink by the same
            ' amount, so the bottom-right corner stays put: dragging 5 right and 3 down from Left
            ' 100, Width 800, Top 50, Height 600 gives Left 105, Width 795, Top 53, Height 597,
            ' keeping the right edge at 900 and the bottom at 650.
            Me.Top = Me.Top + (e.Y - oldY)
            Me.Height = Me.Height - (e.Y - oldY)
            Me.Left = Me.Left + (e.X - oldX)
            Me.Width = Me.Width - (e.X - oldX)

        End If


    End Sub
    Private Sub Mover_TR_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TR.MouseDown
        On Error Resume Next


        If e.Button = Windows.Forms.MouseButtons.Left Then


            oldY = e.Y
            oldX = e.X
            Panel27.BackgroundImage = Nothing

        End If

    End Sub
    Private Sub Mover_TR_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TR.MouseMove
        On Error Resume Next


        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The top edge follows Y as in the top-left case, but width grows by the X offset with
            ' Left untouched, so the bottom-left corner stays fixed.
            Me.Top = Me.Top + (e.Y - oldY)
            Me.Height = Me.Height - (e.Y - oldY)
            Me.Width = Me.Width + (e.X - oldX)
        End If


    End Sub
    ''' <summary>
    ''' Forwarding works because the shared handler only subtracts coordinates taken from the same
    ''' control; a drag that both starts and moves on Mover_TL2 uses Mover_TL2's coordinates
    ''' throughout.
    ''' </summary>
    Private Sub Mover_TL2_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TL2.MouseDown
        On Error Resume Next
        Mover_TL_MouseDown(Me, e)
    End Sub
    Private Sub Mover_TL2_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TL2.MouseMove
        On Error Resume Next
        Mover_TL_MouseMove(Me, e)
    End Sub
    Private Sub Mover_TR2_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TR2.MouseDown
        On Error Resume Next
        Mover_TR_MouseDown(Me, e)
    End Sub
    Private Sub Mover_TR2_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TR2.MouseMove
        On Error Resume Next
        Mover_TR_MouseMove(Me, e)
    End Sub
    Private Sub Mover_B_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_B.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

            oldY = e.Y
            Panel27.BackgroundImage = Nothing
        End If
    End Sub
    Private Sub Mover_B_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_B.MouseMove
        On Error Resume Next

        ' While myWindowState is 1 the bottom, left and right strips do not resize, although their
        ' MouseDown still clears the gradient.
        If myWindowState = 1 Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Dragging 20 pixels below the grab point gives e.Y - oldY = 20 and adds 20 to Height;
            ' moving back above it shrinks the form.
            Me.Height = Me.Height + (e.Y - oldY)
        End If
    End Sub
    Private Sub Mover_BL_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BL.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then


            oldY = e.Y
            oldX = e.X
            Panel27.BackgroundImage = Nothing
        End If

    End Sub
    Private Sub Mover_BL_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BL.MouseMove
        On Error Resume Next

        If myWindowState = 1 Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then


            ' Height follows Y while the left edge follows X with width reduced by the same
            ' amount, so the top-right corner stays fixed.
            Me.Height = Me.Height + (e.Y - oldY)
            Me.Left = Me.Left + (e.X - oldX)
            Me.Width = Me.Width - (e.X - oldX)
        End If


    End Sub
    Private Sub Mover_BR_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BR.MouseDown
        On Error Resume Next


        If e.Button = Windows.Forms.MouseButtons.Left Then

            oldY = e.Y
            oldX = e.X
            Panel27.BackgroundImage = Nothing
        End If
    End Sub
    Private Sub Mover_BR_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BR.MouseMove
        On Error Resume Next

        If myWindowState = 1 Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Both deltas grow the form, so the top-left corner stays fixed.
            Me.Height = Me.Height + (e.Y - oldY)
            Me.Width = Me.Width + (e.X - oldX)
        End If


    End Sub
    ''' <summary>
    ''' Forwards to the shared bottom-left handlers with this strip's own coordinates, as the other
    ''' second strips do.
    ''' </summary>
    Private Sub Mover_BL2_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BL2.MouseDown
        On Error Resume Next
        Mover_BL_MouseDown(Me, e)
    End Sub
    Private Sub Mover_BL2_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BL2.MouseMove
        On Error Resume Next
        Mover_BL_MouseMove(Me, e)
    End Sub
    Private Sub Mover_BR2_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BR2.MouseDown
        On Error Resume Next
        Mover_BR_MouseDown(Me, e)
    End Sub
    Private Sub Mover_BR2_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BR2.MouseMove
        On Error Resume Next
        Mover_BR_MouseMove(Me, e)
    End Sub
    Private Sub Mover_L_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_L.MouseDown
        On Error Resume Next


        If e.Button = Windows.Forms.MouseButtons.Left Then
            oldX = e.X
            Panel27.BackgroundImage = Nothing
        End If
    End Sub
    Private Sub Mover_L_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_L.MouseMove
        On Error Resume Next

        If myWindowState = 1 Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Left and Width change by opposite amounts so the right edge stays fixed: a 10-pixel
            ' drag left moves Left back 10 and adds 10 to Width.
            Me.Left = Me.Left + (e.X - oldX)
            Me.Width = Me.Width - (e.X - oldX)
        End If

    End Sub
    Private Sub Mover_R_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_R.MouseDown
        On Error Resume Next


        If e.Button = Windows.Forms.MouseButtons.Left Then

            oldX = e.X
            Panel27.BackgroundImage = Nothing
        End If
    End Sub
    Private Sub Mover_R_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_R.MouseMove
        On Error Resume Next

        If myWindowState = 1 Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only Width changes, so the left edge stays where it is.
            Me.Width = Me.Width + (e.X - oldX)
        End If

    End Sub

    ''' <summary>
    ''' Minimize button: bounds are saved only from a normal, not custom-maximized, non-full-screen
    ''' window, so maximizeWindow's restore reads real window bounds rather than the working area.
    ''' </summary>
    Private Sub PictureBox5_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox5.MouseDown
        On Error Resume Next

        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If


        If Me.WindowState = FormWindowState.Normal And isMaximized = 0 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Me.Left)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Me.Top)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Me.Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Me.Height)
            ' Window_maximized is written as 0 here; the bounds above go to the same keys
            ' maximizeWindow reads when restoring.
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)
        End If

        If BatteriestandToolStripMenuItem.Checked Then
            Form33.Hide()
        End If


        If offerOpen = 1 Then Form52.Hide()
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub PictureBox3_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        maximizeWindow()
    End Sub

    ''' <summary>
    ''' Toggles on isMaximized and does nothing while the full-screen item is checked. Going to 1
    ''' saves the current bounds and fills the working area; going to 0 restores the saved bounds or
    ''' the computed defaults.
    ''' </summary>
    Public Sub maximizeWindow()
        On Error Resume Next

        If GanzerBildschirmToolStripMenuItem.Checked Then Exit Sub

        Panel27.BackgroundImage = Nothing

        If isMaximized = 1 Then

            isMaximized = 0

            ' These are the working area's right and bottom coordinates rather than its width and
            ' height, so with a nonzero origin the default margins grow with it.
            Dim positionX As Integer = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
            Dim positionY As Integer = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height

            ' The stored position is absolute; only the defaults are offset from the working-area
            ' origin. Defaults for a 1920 x 1040 area at 0,0: left 9.6, top 5.2, width 1900.8,
            ' height 1029.6; they are rounded to whole pixels when assigned.
            Dim windowLeft As Double = (GetSetting("Operation Center x64 Platform", "Settings", "Window_left", (My.Computer.Screen.WorkingArea.Left + (positionX * 0.005))))
            Dim windowTop As Double = (GetSetting("Operation Center x64 Platform", "Settings", "Window_top", (My.Computer.Screen.WorkingArea.Top + (positionY * 0.005))))
            ' Width and height come back as strings and are converted on assignment; a stored
            ' value that fails to convert raises an error that On Error Resume Next skips, leaving
            ' that dimension unchanged.
            Dim windowWidth As String = GetSetting("Operation Center x64 Platform", "Settings", "Window_width", (My.Computer.Screen.WorkingArea.Width - (positionX * 0.01)))
            Dim windowHeight As String = GetSetting("Operation Center x64 Platform", "Settings", "Window_height", (My.Computer.Screen.WorkingArea.Height - (positionY * 0.01)))

            Me.Left = windowLeft
            Me.Top = windowTop
            Me.Width = windowWidth
            Me.Height = windowHeight

            ' Showing the four edge strips again brings back edge resizing, and sending them to
            ' the back keeps them under the other controls. The corner strips are not toggled
            ' here.
            Mover_T.Visible = True
            Mover_R.Visible = True
            Mover_B.Visible = True
            Mover_L.Visible = True

            Mover_T.SendToBack()
            Mover_R.SendToBack()
            Mover_B.SendToBack()
            Mover_L.SendToBack()
            resizing(0)
        Else
            ' Saves the normal bounds before taking over the working area so the next toggle
            ' returns to them.
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Me.Left)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Me.Top)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Me.Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Me.Height)
            isMaximized = 1
            Me.Left = My.Computer.Screen.WorkingArea.Left
            Me.Width = My.Computer.Screen.WorkingArea.Width
            Me.Top = My.Computer.Screen.WorkingArea.Top
            Me.Height = My.Computer.Screen.WorkingArea.Height

            ' Hiding the edge strips removes edge resizing while maximized; Label2_MouseMove also
            ' refuses to move the form while isMaximized is 1.
            Mover_T.Visible = False
            Mover_R.Visible = False
            Mover_B.Visible = False
            Mover_L.Visible = False

            resizingTabs()
        End If
        ' resizingTabs runs before this line when maximizing and after it when restoring, so each
        ' call runs it once, after the new bounds are applied.
        showColorGradientAgain()


        If isMaximized = 0 Then
            resizingTabs()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing until startUpFullyCompleted is 1. Color_Gradient defaults to 1, so the gradient
    ''' shows unless 0 is stored. The default design and the one other design listed use
    ''' Form2.Verlauf; every other design uses Verlauf2.
    ''' </summary>
    Public Sub showColorGradientAgain()
        On Error Resume Next
        If startUpFullyCompleted = 0 Then Exit Sub

        If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1) = 1 Then

            If (GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz") Then

                Panel27.BackgroundImage = Form2.Verlauf.Image
            Else
                Panel27.BackgroundImage = Form2.Verlauf2.Image
            End If

        End If
    End Sub

    Private Sub PictureBox2_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox2.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        Ende()
    End Sub

    Private Sub Label2_DoubleClick(sender As Object, e As EventArgs) Handles Label2.DoubleClick
        On Error Resume Next
        maximizeWindow()
    End Sub

    ''' <summary>
    ''' While quickviewOn2ndScreen is 1 and Form23.Timer2 runs, both offsets are set to -99, a
    ''' marker Label2_MouseMove checks to refuse dragging. It stays until the next left-button press
    ''' outside that state.
    ''' </summary>
    Private Sub Label2_MouseDown1(sender As Object, e As MouseEventArgs) Handles Label2.MouseDown
        On Error Resume Next

        If quickviewOn2ndScreen = 1 Then
            If Form23.Timer2.Enabled Then
                oldX = -99
                oldY = -99
                Exit Sub
            End If
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            oldX = e.X
            oldY = e.Y

            ' A press in the lower half, measured against Header's height, opens the menu bar
            ' through showMenuBar_MouseDown and then runs showMenuBar_MouseLeave. With a 40-pixel
            ' header, presses below y = 20 qualify.
            If (e.Y) > (Header.Height / 2) Then
                Call showMenuBar_MouseDown(Me, e)
                Call showMenuBar_MouseLeave(Me, e)
            End If
        End If


    End Sub

    Private Sub Label2_MouseMove(sender As Object, e As MouseEventArgs) Handles Label2.MouseMove
        On Error Resume Next
        If quickviewOn2ndScreen = 1 Then
            If Form23.Timer2.Enabled Then Exit Sub
        End If

        ' A drag started while the marker was set stays blocked even after Form23.Timer2 stops.
        If oldX = -99 And oldY = -99 Then Exit Sub

        If isMaximized = 1 Then
        Else
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' The label moves with the form, so adding the pointer's offset from the grab
                ' point keeps the pointer over the same spot; when maximized the empty branch
                ' skips the move.
                Me.Left = Me.Left + (e.X - oldX)
                Me.Top = Me.Top + (e.Y - oldY)
            End If
        End If

10:

        ' Runs on every mouse move, pressed or not, so hovering the lower half of the header shows
        ' the menu bar and the upper half hides it.
        If e.Y > (Header.Height / 2) Then
            Call showMenuBar_MouseEnter(Me, e)
        Else
            Call showMenuBar_MouseLeave(Me, e)
        End If

    End Sub

    Private Sub PictureBox10_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox10.DoubleClick
        On Error Resume Next
        Ende()
    End Sub


    ''' <summary>
    ''' Show_Menu_always defaults to 0. Turning it off hides MenuStrip1 and shifts Panel4 to twice
    ''' toolstripLeft's width; turning it on shifts Panel4 to one width.
    ''' </summary>
    Public Sub MenüleisteNichtAusblendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenüleisteNichtAusblendenToolStripMenuItem.Click
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0)
            MenüleisteNichtAusblendenToolStripMenuItem.Checked = False

            MenuStrip1.Visible = False
            Panel4.Left = (Form2.toolstripLeft.Width * 2)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 1)
            MenüleisteNichtAusblendenToolStripMenuItem.Checked = True

            Panel4.Left = Form2.toolstripLeft.Width
        End If
    End Sub

    ''' <summary>
    ''' Toggles the left bar from the menu item's checked state. Turning it off deletes the Left_Bar
    ''' key instead of storing 0. Layout defaults to 2; with layout 1 leftSpacer is always hidden,
    ''' otherwise it shows only when rightContainer is visible.
    ''' </summary>
    Public Sub LesezeichenAnwendungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LesezeichenAnwendungenToolStripMenuItem.Click
        On Error Resume Next

        Call checkHideMenu()

        If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then

            DeleteSetting("Operation Center x64 Platform", "Settings", "Left_Bar")
            LesezeichenAnwendungenToolStripMenuItem.Checked = False

            leftContainer.Visible = False

            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then

                leftSpacer.Visible = False

            ElseIf rightContainer.Visible Then
                leftSpacer.Visible = True
            End If

        Else
            ' Favourites are read before the container is shown, and ListView4 stays hidden while
            ' the container appears.
            EinlesenFavoriten()

            SaveSetting("Operation Center x64 Platform", "Settings", "Left_Bar", 1)
            ListView4.Visible = False
            LesezeichenAnwendungenToolStripMenuItem.Checked = True

            leftSpacer.Visible = False

            leftContainer.Visible = True

            Mover_L.SendToBack()

            ListView4.Visible = True

        End If


        If startUpFullyCompleted = 1 Then

            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                ' Each SendToBack puts its control beneath all others, so the controls stack in
                ' reverse call order, with Mover_R lowest.
                Nav.SendToBack()
                MenuStrip1.SendToBack()
                Header.SendToBack()
                Mover_L.SendToBack()
                Mover_R.SendToBack()
            End If

        End If


        Call resizing(2)


        ' Turning the bar off deletes ~apps.tmp in Form2.WorkDir, the file that Timer15_Tick reads
        ' to fill ListView4.
        If LesezeichenAnwendungenToolStripMenuItem.Checked Then
            updateApps()
        Else
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~apps.tmp")
        End If

    End Sub

    Private Sub ListView3_DoubleClick(sender As Object, e As EventArgs) Handles ListView3.DoubleClick
        On Error Resume Next

        If ListView3.SelectedItems(0).Text = "" Then Exit Sub

        openFav(ListView3.SelectedItems(0).Text)
    End Sub

    Private Sub ListView3_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView3.KeyDown
        On Error Resume Next
        ' The empty-text check runs for every key before Enter is tested.
        If ListView3.SelectedItems(0).Text = "" Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            openFav(ListView3.SelectedItems(0).Text)
        End If

    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        ' Down moves focus to the first search result. The count check is the only guard here,
        ' since this handler has no On Error.
        If e.KeyCode = Keys.Down AndAlso ListView4.Items.Count > 0 Then
            ListView4.EnsureVisible(0)
            ListView4.Items(0).Selected = True
            ListView4.Focus()
        End If
    End Sub

    Private Sub TextBox2_MouseDown(sender As Object, e As MouseEventArgs) Handles TextBox2.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        On Error Resume Next

        ' Disabling then enabling restarts the countdown, so the search runs only after typing
        ' pauses for a full interval.
        Timer15.Enabled = False
        Timer15.Enabled = True
    End Sub


    Private Sub Timer15_Tick(sender As Object, e As EventArgs) Handles Timer15.Tick
        On Error Resume Next

        Timer15.Enabled = False
        ' From the first tick on, the interval is 500 ms; the first search waits for the interval
        ' set elsewhere on Timer15.
        Timer15.Interval = 500

        ListView4.Items.Clear()

        Dim currentAnz As Integer = 0
        ' Tracks up to 10000 file names already listed (indices 0 to 9999) for the duplicate check
        ' below.
        Dim currentApp(9999) As String

        FileOpen(1, Form2.WorkDir.Text & "~apps.tmp", OpenMode.Input)

        Do Until EOF(1)
            Dim line As String = LineInput(1)
            Dim appName As String = ""
            ' Dir returns only the file name when the path exists, including read-only, hidden and
            ' system files, and an empty string otherwise, so missing paths add nothing.
            appName = Dir(line, FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)

            ' The same file name from two folders is listed once, keeping the first line read;
            ' GoTo 10 jumps to the end of the loop body.
            For i = 0 To currentAnz - 1
                If currentApp(i) = appName Then
                    GoTo 10
                End If
            Next

            If Len(appName) > 0 Then
                Dim matchType As Integer = 0

                If TextBox2.Text = "" Then
                    matchType = 1
                ElseIf InStr(1, " " & Strings.Left(appName, Len(appName) - 4), TextBox2.Text, CompareMethod.Text) > 1 Then
                    matchType = 1
                End If


                If matchType = 1 Then

                    currentApp(currentAnz) = appName
                    currentAnz += 1
                    appName = Strings.Left(appName, Len(appName) - 4)

                    ' Column 0 shows the shortened name; subitem 1 keeps the full path that
                    ' double-click and Enter pass to explorer.
                    ListView4.Items.Add(New ListViewItem({appName, line}))
                End If


            End If


10:
        Loop

        FileClose(1)

    End Sub

    Private Sub ListView4_DoubleClick(sender As Object, e As EventArgs) Handles ListView4.DoubleClick
        On Error Resume Next

        If ListView4.SelectedItems(0).Text = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' The path is quoted so spaces survive, and the wait cursor covers only the Shell call
        ' that starts explorer.
        Shell("explorer """ & ListView4.SelectedItems(0).SubItems(1).Text & """", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ListView4_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView4.KeyDown
        On Error Resume Next
        If ListView4.SelectedItems(0).Text = "" Then Exit Sub
        If e.KeyCode = Keys.Enter Then


            Me.Cursor = Cursors.WaitCursor
            Shell("explorer """ & ListView4.SelectedItems(0).SubItems(1).Text & """", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow


        End If
        If e.KeyCode = Keys.Up Then
            ' Up on the first row hands focus back to TextBox2, the reverse of TextBox2_KeyDown's
            ' Down.
            If ListView4.SelectedIndices(0) = 0 Then
                TextBox2.Focus()
            End If
        End If
    End Sub


End Class
