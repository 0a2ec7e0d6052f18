' Handles the two file panes' drive buttons, the drag-and-drop menu that copies or moves a
' selection between panes, packing into a ZIP staging folder, and focus handling for the panels
' around the panes. Shared state lives in text controls on Form2: Fenster marks the active pane
' ("1" or "2"), Location and Location_b hold each pane's path, and DateiOps with DateiOpsZielpfad
' carry the queued items and the target folder. Copy, move and ZIP all run prepareFileOPs first,
' stop if it queued nothing, then set up Form5 and show it modally. Every routine uses On Error
' Resume Next, so a failing statement is skipped and the next one still runs.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches pane 1 to the drive shown on nav1B: the first two characters of its text, e.g. "C:"
    ''' from "C: System", become "C:\" in Location, and EinlesenLokal reloads the listing. Only a
    ''' left click acts.
    ''' </summary>
    Private Sub Label6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles nav1B.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        hideMenus()
        ' Repaints after hideMenus so the closed menus are cleared from the screen before
        ' EinlesenLokal runs.
        Me.Refresh()
        Form2.Fenster.Text = "1"
        Form2.Location.Text = Microsoft.VisualBasic.Left(nav1B.Text, 2) & "\"
        EinlesenLokal()

    End Sub

    ''' <summary>
    ''' Same as the nav1B handler, for the nav1A button of pane 1.
    ''' </summary>
    Private Sub nav1A_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles nav1A.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        hideMenus()
        Me.Refresh()
        Form2.Fenster.Text = "1"
        Form2.Location.Text = Microsoft.VisualBasic.Left(nav1A.Text, 2) & "\"
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Pane 2 counterpart: sets Fenster to "2" and writes the drive root into Location_b instead of
    ''' Location.
    ''' </summary>
    Private Sub Label7_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles nav2A.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        hideMenus()
        Me.Refresh()
        Form2.Fenster.Text = "2"
        Form2.Location_b.Text = Microsoft.VisualBasic.Left(nav2A.Text, 2) & "\"
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Same as the nav2A handler, for the nav2B button of pane 2.
    ''' </summary>
    Private Sub Label2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles nav2B.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        hideMenus()
        Me.Refresh()
        Form2.Fenster.Text = "2"
        Form2.Location_b.Text = Microsoft.VisualBasic.Left(nav2B.Text, 2) & "\"
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Cancel button of the drag-and-drop menu: stops Timer25 and closes the menu without any file
    ''' operation.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton7.Click
        On Error Resume Next
        Timer25.Enabled = False
        closeDropDownMenu()
    End Sub

    ''' <summary>
    ''' Returns focus to the list of the pane where the drag started; any ddStartFenster other than
    ''' "2" falls back to ListView1.
    ''' </summary>
    Sub closeDropDownMenu()
        On Error Resume Next
        If ddStartFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        DragDropMenu.Visible = False
    End Sub

    ''' <summary>
    ''' Copy button of the drag-and-drop menu. The copy starts only while the active pane still
    ''' equals ddStartFenster; otherwise the menu is just hidden and nothing is copied.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        On Error Resume Next
        If Form2.Fenster.Text = ddStartFenster Then
            Timer25.Enabled = False
            copyToOtherWindow()
        Else
            DragDropMenu.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Records the source pane in Fenster_Copy before anything else, then focuses that pane's list.
    ''' </summary>
    Sub copyToOtherWindow()
        On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        DragDropMenu.Visible = False

        If Form2.Fenster_Copy.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        ' Lets the menu hiding and focus change be processed before prepareFileOPs runs.
        Application.DoEvents()
        Form2.Temp.Text = ""
        prepareFileOPs()

        ' An empty DateiOps list means nothing was queued, so no dialog is shown.
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub

        ' With both panes visible the target is the opposite pane's path: active pane "2" copies
        ' into Location, any other value into Location_b. With one pane visible, DateiOpsZielpfad
        ' keeps the value it already had.
        If Dateifenster2.Visible = True Then
            If Form2.Fenster.Text = "2" Then
                Form2.DateiOpsZielpfad.Text = Form2.Location.Text
            Else
                Form2.DateiOpsZielpfad.Text = Form2.Location_b.Text
            End If
        End If

        ' Guarantees a trailing backslash, e.g. "D:\Data" becomes "D:\Data\", while "D:\" is left
        ' unchanged.
        If Microsoft.VisualBasic.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then

        Else
            Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
        End If

        ' checkIfOptical gets only the drive part, e.g. "D:", and reports through Form2.isOptical;
        ' "1" aborts with a message in English when lang is "1", otherwise in German.
        Call checkIfOptical(Microsoft.VisualBasic.Left(Form2.DateiOpsZielpfad.Text, 2))

        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Copy")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Kopieren")
            End If
            Exit Sub
        End If

        Form5.PictureBox1.Image = Form2.copySym.Image
        If Form2.lang.Text = "1" Then
            Form5.Text = "Copy"
            Form5.Label1.Text = "Copying is being prepared..."
        Else
            Form5.Text = "Kopieren"
            Form5.Label1.Text = "Kopieren wird vorbereitet..."
        End If

        ' Form5 is prepared and then shown modally, so this method returns only after it closes;
        ' CheckBox1 is offered only for copying, while the move and ZIP paths hide it.
        Form5.initForm()
        Form5.CheckBox1.Visible = True
        Form5.ShowDialog()
    End Sub

    ''' <summary>
    ''' Queues the active pane's selection as for a copy, but targets a fixed staging folder under
    ''' My Documents instead of the other pane and skips the read-only drive check.
    ''' </summary>
    Sub addToZIP()
        On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        DragDropMenu.Visible = False

        If Form2.Fenster_Copy.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Application.DoEvents()
        Form2.Temp.Text = ""
        prepareFileOPs()

        If Form2.DateiOps.Items.Count = 0 Then Exit Sub

        Form2.DateiOpsZielpfad.Text = _
            SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\"

        ' The staging folder is deleted with all its contents and recreated, so each packing run
        ' starts from an empty folder.
        If My.Computer.FileSystem.DirectoryExists(SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\") = True Then _
            My.Computer.FileSystem.DeleteDirectory(SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\", FileIO.DeleteDirectoryOption.DeleteAllContents)
        MkDir(SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\")


        Form5.PictureBox1.Image = Form2.copySym.Image
        If Form2.lang.Text = "1" Then
            Form5.Text = "Pack in ZIP Archive"
            Form5.Label1.Text = "Packing is being prepared..."
        Else
            Form5.Text = "In ZIP-Archiv packen"
            Form5.Label1.Text = "Packen wird vorbereitet..."
        End If

        Form5.initForm()
        Form5.CheckBox1.Visible = False
        Form5.ShowDialog()
    End Sub

    ''' <summary>
    ''' Move button, gated on ddStartFenster exactly like the copy button.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton6.Click
        On Error Resume Next
        If Form2.Fenster.Text = ddStartFenster Then
            Timer25.Enabled = False
            moveToOtherWindow()
        Else
            DragDropMenu.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as copyToOtherWindow, differing only in the move icon, the titles and a hidden
    ''' CheckBox1.
    ''' </summary>
    Sub moveToOtherWindow()
        On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        DragDropMenu.Visible = False

        If Form2.Fenster_Copy.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Application.DoEvents()
        Form2.Temp.Text = ""
        prepareFileOPs()

        If Form2.DateiOps.Items.Count = 0 Then Exit Sub

        If Dateifenster2.Visible = True Then
            If Form2.Fenster.Text = "2" Then
                Form2.DateiOpsZielpfad.Text = Form2.Location.Text
            Else
                Form2.DateiOpsZielpfad.Text = Form2.Location_b.Text
            End If
        End If

        If Microsoft.VisualBasic.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then

        Else
            Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
        End If

        Call checkIfOptical(Microsoft.VisualBasic.Left(Form2.DateiOpsZielpfad.Text, 2))

        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Move")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Verschieben")
            End If
            Exit Sub
        End If

        Form5.PictureBox1.Image = Form2.moveSym.Image
        If Form2.lang.Text = "1" Then
            Form5.Text = "Move"
            Form5.Label1.Text = "Moving is being prepared..."
        Else
            Form5.Text = "Verschieben"
            Form5.Label1.Text = "Verschieben wird vorbereitet..."
        End If

        Form5.initForm()
        Form5.CheckBox1.Visible = False
        Form5.ShowDialog()
    End Sub

    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next
        ' One-shot timer: it disables itself first so the tick does not repeat while Form35 is
        ' shown modally.
        Timer5.Enabled = False
        Form35.initForm()
        ' View_transp, defaulting to 1 when unset, selects Form35.Timer5; any other value calls
        ' Form35.Timer1_Tick once right away and then lets Timer1 keep running.
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then
            Form35.Timer5.Enabled = True
        Else
            Form35.Timer1_Tick(Me, e)
            Form35.Timer1.Enabled = True
        End If
        Form35.ShowDialog()
        ' ShowDialog has returned here, so Timer1 is stopped before Form35 is closed.
        Form35.Timer1.Enabled = False
        Form35.Close()
    End Sub

    ''' <summary>
    ''' Clicking the panel around pane 1 closes open menus and gives ListView1 the focus.
    ''' </summary>
    Private Sub Panel14_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel14.MouseDown
        On Error Resume Next
        hideMenus()
        ListView1.Focus()
    End Sub

    Private Sub Panel14_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel14.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ListView1.Focus()
        End If
        ' Nothing past the left-button focus runs unless NavContainer is visible.
        If NavContainer.Visible = False Then Exit Sub
        ' Fenster is captured before hideMenus and written back at the end, so the active-pane
        ' marker leaves this handler as it entered; focus goes to the pane it names.
        Dim currWin As String: currWin = Form2.Fenster.Text
        hideMenus()
        If currWin = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = currWin
    End Sub

    Private Sub Panel15_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel15.MouseDown
        On Error Resume Next
        hideMenus()
        ListView2.Focus()
    End Sub

    ''' <summary>
    ''' Pane 2 mirror of the Panel14 move handler, focusing ListView2 on a left-button drag.
    ''' </summary>
    Private Sub Panel15_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel15.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ListView2.Focus()
        End If
        If NavContainer.Visible = False Then Exit Sub
        Dim currWin As String: currWin = Form2.Fenster.Text
        hideMenus()
        If currWin = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = currWin
    End Sub

End Class
