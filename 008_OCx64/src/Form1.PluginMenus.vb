' Handles the main form's plug-in menu entries, file context-menu commands, extra resize grips, a
' sidebar splitter and an off-screen window check. Form2.Fenster.Text selects the working pane
' throughout: "2" means ListView2 with path Form2.Location_b, and any other value means ListView1
' with Form2.Location. A plug-in entry passes its caption to ExecutePlugin, which finds the
' matching descriptor file, writes the pane's folder and selection to a transfer file, then starts
' the plug-in's program. Several handlers save Fenster.Text before hiding menus and then refocus
' that pane, so the command acts on the pane that was active at the click. Most handlers use On
' Error Resume Next, so a failing statement is skipped and the handler carries on.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The D and E entries call checkHideMenu before launching and the K entries further down do
    ''' not. Each entry passes only its own caption, which ExecutePlugin compares with the
    ''' application-name line of each descriptor file.
    ''' </summary>
    Private Sub PluginD1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginD1ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginD1ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginD2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginD2ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginD2ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginD3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginD3ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginD3ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginE1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginE1ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginE1ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginE2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginE2ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginE2ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginE3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginE3ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginE3ToolStripMenuItem.Text)
    End Sub
    ''' <summary>
    ''' Looks up the plug-in whose descriptor names fname2 and launches it. Reaching label 90 (no
    ''' descriptor matched, or its program file is missing) shows an error message and returns.
    ''' Reaching label 100 writes the transfer file and starts the program.
    ''' </summary>
    Sub ExecutePlugin(fname2 As String)
        On Error Resume Next
        Dim fname As String
        Dim desc As String
        Dim pfname As String
        Dim appname As String
        Dim param As String
        Dim stayOpen As String
        Dim auswahlart As String
        Me.Cursor = Cursors.WaitCursor
        Dim pluginpath As String
        ' Descriptors are read from a fixed Plug-Ins folder under the user's Documents, and
        ' transfer files go into its Temp subfolder.
        pluginpath = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
        ' Dir with a pattern starts the enumeration and Dir() with no argument returns the next
        ' match, so the While loop visits each *.ocpl file once and ends when Dir returns "".
        fname = Dir(pluginpath & "*.ocpl")
        While Not fname = ""
            ' File number 1 is reused for every descriptor and later for the transfer file, so
            ' each path closes it before the next FileOpen(1).
            FileOpen(1, pluginpath & fname, OpenMode.Input)
            Dim fClass As String = LineInput(1)
            ' A file whose first line is not this exact header is closed and skipped through label
            ' 10, which fetches the next file name.
            If fClass = "#Operation Center Plug-In/Platform x64" Then
            Else
                FileClose(1)
                GoTo 10
            End If
            ' Descriptor layout after the header, one value per line: stay-open flag, application
            ' name (matched against the caption), program path, description, selection mode,
            ' parameter. Only the name and the path are used below.
            stayOpen = LineInput(1)
            appname = LineInput(1)
            pfname = LineInput(1)
            desc = LineInput(1)
            auswahlart = LineInput(1)
            param = LineInput(1)
            FileClose(1)
            ' The first descriptor whose name matches decides the outcome. A match with a missing
            ' program file goes to the error message and does not look at any later descriptor.
            If appname = fname2 Then
                If My.Computer.FileSystem.FileExists(pfname) Then
                    GoTo 100
                Else
                    GoTo 90
                End If
            End If
10:
            fname = Dir()
        End While
90:
        ' Form2.lang.Text = "1" chooses the English message, and any other value chooses the
        ' German one.
        Me.Cursor = Cursors.Arrow
        If Form2.lang.Text = "1" Then
            MsgBox("The plug-in could not be executed. It may be damaged or has been developed for an earlier version of Operation Center.", MsgBoxStyle.Information, "Plug-In")
        Else
            MsgBox("Das Plug-In konnte nicht aufgerufen werden. Möglicherweise ist es beschädigt oder wurde für eine frühere Version von Operation Center entwickelt.", MsgBoxStyle.Information, "Plug-In")
        End If
        Exit Sub
100:
        ' Len - 5 removes the ".ocpl" extension, so "Pack.ocpl" becomes "Temp\Pack.tmp" in the
        ' plug-in folder. Each run overwrites that plug-in's earlier transfer file.
        FileOpen(1, pluginpath & "Temp\" & Strings.Left(fname, Len(fname) - 5) & ".tmp", OpenMode.Output)
        ' Transfer file layout: the header line, the active pane's current folder, one line per
        ' selected item name, then "#End_of_File" as the terminator.
        PrintLine(1, "#Operation Center Plug-In/Platform x64 -- Information Transfer File")
        If Form2.Fenster.Text = "2" Then
            PrintLine(1, Form2.Location_b.Text)
        Else
            PrintLine(1, Form2.Location.Text)
        End If
        If Form2.Fenster.Text = "2" Then
            ' The ".." parent entry is never written, so a selection of only ".." produces a file
            ' with a folder and no item lines.
            For k As Integer = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems.Item(k).Text = ".." Then
                Else
                    PrintLine(1, ListView2.SelectedItems.Item(k).Text)
                End If
101:
            Next
        Else
            For l As Integer = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems.Item(l).Text = ".." Then
                Else
                    PrintLine(1, ListView1.SelectedItems.Item(l).Text)
                End If
102:
            Next
        End If
        PrintLine(1, "#End_of_File")
        FileClose(1)
        ' The program is started without waiting for it, and the transfer file is closed before
        ' this so the plug-in can read it.
        Shell(pfname, AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub PluginE4ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginE4ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginE4ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginE5ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginE5ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginE5ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginD4ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginD4ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginD4ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginD5ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginD5ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginD5ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginK1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginK1ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK1ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginK2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginK2ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK2ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginK3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginK3ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK3ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginK4ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginK4ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK4ToolStripMenuItem.Text)
    End Sub
    Private Sub PluginK5ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PluginK5ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK5ToolStripMenuItem.Text)
    End Sub
    ''' <summary>
    ''' These four entries call the form's routines of the same names and add no checks of their
    ''' own.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        Kopieren()
    End Sub
    Private Sub VerschiebenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VerschiebenToolStripMenuItem.Click
        On Error Resume Next
        Verschieben()
    End Sub
    Private Sub LöschenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        Löschen()
    End Sub
    Private Sub UmbenennenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        Umbenennen()
    End Sub
    ''' <summary>
    ''' Secure delete first records the active pane in Fenster_Copy. It then returns, after hiding
    ''' the menu, when nothing is selected or when the only selected item is "..".
    ''' </summary>
    Private Sub SicherLöschenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SicherLöschenToolStripMenuItem.Click
        On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                checkHideMenu()
                Exit Sub
            End If
            ' The Count = 1 test comes first, so with several items selected and ".." among them
            ' the command still goes ahead.
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems.Item(0).Text = ".." Then
                checkHideMenu()
                Exit Sub
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then checkHideMenu() : Exit Sub
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems.Item(0).Text = ".." Then
                checkHideMenu()
                Exit Sub
            End If
        End If
        secPathCheck()
        ' Fenster.Text is saved before the menus are hidden and written back afterwards. That way
        ' SicherLöschen and the focus call both work on the pane that was active at the click,
        ' whatever checkHideMenu does.
        Dim temp As String = Form2.Fenster.Text
        MainMenu.Visible = False
        checkHideMenu()
        Form2.Fenster.Text = temp
        If temp = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        SicherLöschen()
    End Sub
    Private Sub ToolStrip8_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip8.ItemClicked
    End Sub
    ''' <summary>
    ''' form51isReg is set to 1 by regForm51 and back to 0 by unregForm51.
    ''' </summary>
    Sub regForm51()
        form51isReg = 1
    End Sub
    Sub unregForm51()
        form51isReg = 0
    End Sub
    ''' <summary>
    ''' Turning the timer off and on restarts its interval, so the duplicate-file search starts on
    ''' the next tick rather than inside the click.
    ''' </summary>
    Private Sub MehrfachVorhandeneDateienAuffindenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Click
        On Error Resume Next
        Timer16.Enabled = False
        Timer16.Enabled = True
    End Sub
    ''' <summary>
    ''' The tick disables the timer at once, so the work runs once per click. It builds the helper
    ''' command line in execStr and then enables Timer3.
    ''' </summary>
    Private Sub Timer16_Tick(sender As System.Object, e As System.EventArgs) Handles Timer16.Tick
        On Error Resume Next
        Timer16.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            ' The helper executable's path is quoted and the folder follows the switch with no
            ' space, e.g. "…\OCx64-x86-Ext.exe" /multiplefilesC:\Data\.
            execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /multiplefiles" & Form2.Location_b.Text
        Else
            execStr = """" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /multiplefiles" & Form2.Location.Text
        End If
        Timer3.Enabled = True
    End Sub
    Private Sub SpeicherbedarfBerechnenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SpeicherbedarfBerechnenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        speicherbedarfErmitteln()
    End Sub
    ''' <summary>
    ''' Open acts only when exactly one item is selected. Folder rows (type column "Ordner" or
    ''' "Folder") are entered inside the list, and anything else is passed to explorer.
    ''' </summary>
    Private Sub ÖffnenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Item(0).Text = "" Then Exit Sub
            If ListView2.SelectedItems.Count = 1 Then
                ' SubItems(2) holds the type text in either German or English, so both spellings
                ' count as a folder.
                If ListView2.SelectedItems.Item(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems.Item(0).SubItems(2).Text = "Folder" Then
                    If ListView2.SelectedItems.Item(0).Text = ".." Then
                        ÜbergeordneterOrdnerToolStripMenuItem_Click(Me, e)
                    Else
                        ' Location paths end with a backslash, so appending the name plus "\"
                        ' keeps that rule: "C:\Data\" with "Docs" gives "C:\Data\Docs\".
                        ' EinlesenLokal then reloads the list.
                        Form2.Location_b.Text = Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text & "\"
                        EinlesenLokal()
                        Exit Sub
                    End If
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' The full path is quoted so names that contain spaces reach explorer as a single
            ' argument.
            Shell("explorer """ & Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text & """", AppWinStyle.NormalFocus)
        Else
            If ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
            If ListView1.SelectedItems.Count = 1 Then
                If ListView1.SelectedItems.Item(0).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems.Item(0).SubItems(2).Text = "Folder" Then
                    If ListView1.SelectedItems.Item(0).Text = ".." Then
                        ÜbergeordneterOrdnerToolStripMenuItem_Click(Me, e)
                    Else
                        Form2.Location.Text = Form2.Location.Text & ListView1.SelectedItems.Item(0).Text & "\"
                        EinlesenLokal()
                        Exit Sub
                    End If
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Shell("explorer """ & Form2.Location.Text & ListView1.SelectedItems.Item(0).Text & """", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Open With skips folder rows and asks the shell's OpenAs_RunDLL entry point for the "Open
    ''' with" dialog for the selected file.
    ''' </summary>
    Private Sub ÖffnenmitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ÖffnenmitToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Item(0).Text = "" Then Exit Sub
            If ListView2.SelectedItems.Item(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems.Item(0).SubItems(2).Text = "Folder" Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus)
        Else
            If ListView1.SelectedItems.Item(0).Text = "" Then Exit Sub
            If ListView1.SelectedItems.Item(0).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems.Item(0).SubItems(2).Text = "Folder" Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & Form2.Location.Text & ListView1.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub ToolStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
    End Sub
    ''' <summary>
    ''' Key presses in the rich text box go to the same hotkey handling the file lists use, and key
    ''' releases go to ListView1_KeyUp.
    ''' </summary>
    Private Sub RichTextBox1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles RichTextBox1.KeyDown
        On Error Resume Next
        hotkey(e.KeyCode)
    End Sub
    Private Sub RichTextBox1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles RichTextBox1.KeyUp
        On Error Resume Next
        ListView1_KeyUp(Me, e)
    End Sub
    ''' <summary>
    ''' Releasing the bottom grip restores the colour gradient through showColorGradientAgain.
    ''' </summary>
    Private Sub Mover_B_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_B.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub
    Private Sub Mover_B_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Mover_B.Paint
    End Sub
    Private Sub Mover_Bb_Click(sender As System.Object, e As System.EventArgs) Handles Mover_Bb.Click
    End Sub
    ''' <summary>
    ''' Each grip with a "b" suffix passes its mouse-down and mouse-move events to the handlers of
    ''' the grip with the same name without the suffix. The two controls therefore drag the same
    ''' edge or corner the same way.
    ''' </summary>
    Private Sub Mover_Bb_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_Bb.MouseDown
        On Error Resume Next
        Mover_B_MouseDown(Me, e)
    End Sub
    Private Sub Mover_Bb_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_Bb.MouseMove
        On Error Resume Next
        Mover_B_MouseMove(Me, e)
    End Sub
    Private Sub Mover_Lb_Click(sender As System.Object, e As System.EventArgs) Handles Mover_Lb.Click
    End Sub
    Private Sub Mover_Lb_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_Lb.MouseDown
        On Error Resume Next
        Mover_L_MouseDown(Me, e)
    End Sub
    Private Sub Mover_Lb_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_Lb.MouseMove
        On Error Resume Next
        Mover_L_MouseMove(Me, e)
    End Sub
    Private Sub Mover_Rb_Click(sender As System.Object, e As System.EventArgs) Handles Mover_Rb.Click
    End Sub
    Private Sub Mover_Rb_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_Rb.MouseDown
        On Error Resume Next
        Mover_R_MouseDown(Me, e)
    End Sub
    Private Sub Mover_Rb_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_Rb.MouseMove
        On Error Resume Next
        Mover_R_MouseMove(Me, e)
    End Sub
    Private Sub Mover_Tb_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_Tb.MouseDown
        On Error Resume Next
        Mover_T_MouseDown(Me, e)
    End Sub
    Private Sub Mover_Tb_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_Tb.MouseMove
        On Error Resume Next
        Mover_T_MouseMove(Me, e)
    End Sub
    Private Sub Mover_BL2b_Click(sender As System.Object, e As System.EventArgs) Handles Mover_BL2b.Click
    End Sub
    Private Sub Mover_BL2b_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL2b.MouseDown
        On Error Resume Next
        Mover_BL2_MouseDown(Me, e)
    End Sub
    Private Sub Mover_BL2b_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL2b.MouseMove
        On Error Resume Next
        Mover_BL2_MouseMove(Me, e)
    End Sub
    Private Sub Mover_TL2b_Click(sender As System.Object, e As System.EventArgs) Handles Mover_TL2b.Click
    End Sub
    Private Sub Mover_TL2b_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL2b.MouseDown
        On Error Resume Next
        Mover_TL2_MouseDown(Me, e)
    End Sub
    Private Sub Mover_TL2b_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL2b.MouseMove
        On Error Resume Next
        Mover_TL2_MouseMove(Me, e)
    End Sub
    Private Sub Mover_BR2b_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR2b.MouseDown
        On Error Resume Next
        Mover_BR2_MouseDown(Me, e)
    End Sub
    Private Sub Mover_BR2b_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR2b.MouseMove
        On Error Resume Next
        Mover_BR2_MouseMove(Me, e)
    End Sub
    Private Sub Mover_TR2b_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR2b.MouseDown
        On Error Resume Next
        Mover_TR2_MouseDown(Me, e)
    End Sub
    Private Sub Mover_TR2b_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR2b.MouseMove
        On Error Resume Next
        Mover_TR2_MouseMove(Me, e)
    End Sub
    Private Sub Mover_BLb_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BLb.MouseDown
        On Error Resume Next
        Mover_BL_MouseDown(Me, e)
    End Sub
    Private Sub Mover_BLb_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BLb.MouseMove
        On Error Resume Next
        Mover_BL_MouseMove(Me, e)
    End Sub
    Private Sub Mover_BRb_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BRb.MouseDown
        On Error Resume Next
        Mover_BR_MouseDown(Me, e)
    End Sub
    Private Sub Mover_BRb_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BRb.MouseMove
        On Error Resume Next
        Mover_BR_MouseMove(Me, e)
    End Sub
    Private Sub Mover_TLb_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TLb.MouseDown
        On Error Resume Next
        Mover_TL_MouseDown(Me, e)
    End Sub
    Private Sub Mover_TLb_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TLb.MouseMove
        On Error Resume Next
        Mover_TL_MouseMove(Me, e)
    End Sub
    Private Sub Mover_TRb_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TRb.MouseDown
        On Error Resume Next
        Mover_TR_MouseDown(Me, e)
    End Sub
    Private Sub Mover_TRb_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TRb.MouseMove
        On Error Resume Next
        Mover_TR_MouseMove(Me, e)
    End Sub
    ''' <summary>
    ''' Only the left button triggers this. The pane is saved, menus are hidden, and the saved
    ''' pane's list is refocused before the tree view handler runs, with the mouse arguments passed
    ''' as plain EventArgs.
    ''' </summary>
    Private Sub ToolStripButton32_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton32.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Dim temp As String = Form2.Fenster.Text
        hideMenus()
        If temp = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        BaumansichtToolStripMenuItem_Click(Me, e)
    End Sub
    ''' <summary>
    ''' Works like ToolStripButton32 but opens the FTP view.
    ''' </summary>
    Private Sub ToolStripButton33_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton33.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        Dim temp As String = Form2.Fenster.Text
        hideMenus()
        If temp = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        FTPToolStripMenuItem_Click(Me, e)
    End Sub
    ''' <summary>
    ''' Nothing happens while MoveResize is 0 or the window is minimized.
    ''' </summary>
    Private Sub Timer17_Tick(sender As System.Object, e As System.EventArgs) Handles Timer17.Tick
        On Error Resume Next
        If MoveResize = 0 Then Exit Sub
        If WindowState = FormWindowState.Minimized Then Exit Sub
        Dim hideWin As Integer = 0
        ' A left edge beyond -200 pixels counts as the window having been dragged mostly off the
        ' screen. The window is then fitted back into the work area with a margin on each side.
        If Me.Left < -200 Then
            hideWin = 1
        End If
        If hideWin = 1 Then
            Dim bottomEdge As Integer
            Dim rightEdge As Integer
            ' rightEdge and bottomEdge are the right and bottom edges of the work area, not its size. Example
            ' with a work area at 0,0 of 1920×1040: Left = 9.6 → 10, Width = 1900.8 → 1901, Top =
            ' 5.2 → 5, Height = 1029.6 → 1030. The Integer properties round the Double.
            rightEdge = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
            bottomEdge = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
            Me.Left = My.Computer.Screen.WorkingArea.Left + rightEdge * 0.005
            Me.Width = My.Computer.Screen.WorkingArea.Width - rightEdge * 0.01
            Me.Top = My.Computer.Screen.WorkingArea.Top + bottomEdge * 0.005
            Me.Height = My.Computer.Screen.WorkingArea.Height - bottomEdge * 0.01
            ' The Gesture_Note setting, read from the Visual Basic per-user settings store with a
            ' default of 0, lets this note show only once. It is set to 1 and Timer32 is restarted
            ' the first time the window is pulled back.
            If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Gesture_Note", 0)) = 0 Then
                If WindowState = FormWindowState.Minimized Then Exit Sub
                SaveSetting("Operation Center x64 Platform", "Settings", "Gesture_Note", 1)
                Timer32.Enabled = False
                Timer32.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The press position is stored in oldX and is not updated while dragging. The splitter moves
    ''' with the container's right edge, so e.X stays measured from the grab point.
    ''' </summary>
    Private Sub Panel16_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel16.MouseDown
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        oldX = e.X
        Dim temp As String = Form2.Fenster.Text
        hideMenus()
        If temp = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Moves within 2 pixels of oldX in either direction are ignored, and larger moves change the
    ''' container width by oldX - e.X.
    ''' </summary>
    Private Sub Panel16_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel16.MouseMove
        On Error Resume Next
        If Not e.Button = MouseButtons.Left Then Exit Sub
        oldX0 = e.X
        If oldX - e.X < -2 Or oldX - e.X > 2 Then
            ' The width is clamped between four toolbar-button widths and 40% of the form width.
            ' With a 24-pixel button and a 1000-pixel form the range is 96 to 400, and a width of
            ' 200 dragged from oldX 3 to e.X 53 becomes 250. Only the first clamp to the minimum
            ' calls resizingQuickview.
            If leftContainer.Width - (oldX - e.X) < Fix(ToolStripButton1.Width * 4) Then
                If Not leftContainer.Width = Fix(ToolStripButton1.Width * 4) Then
                    leftContainer.Width = Fix(ToolStripButton1.Width * 4)
                    resizingQuickview()
                End If
            ElseIf leftContainer.Width - (oldX - e.X) > Fix(Me.Width * 0.4) Then
                leftContainer.Width = Fix(Me.Width * 0.4)
            Else
                leftContainer.Width = leftContainer.Width - (oldX - e.X)
            End If
        End If
        ' Timer2 is restarted on every move, so it fires only once the mouse has been still for a
        ' full interval.
        Timer2.Enabled = False
        Timer2.Enabled = True
    End Sub
    ''' <summary>
    ''' Keeps the splitter panel at the container's right edge and stretches Panel10 from the end of
    ''' Label7 to the width of Panel8.
    ''' </summary>
    Private Sub leftContainer_Resize(sender As System.Object, e As System.EventArgs) Handles leftContainer.Resize
        On Error Resume Next
        Panel16.Left = leftContainer.Width - Panel16.Width
        Panel10.Left = Label7.Width
        Panel10.Width = Panel8.Width - Panel10.Left
    End Sub
End Class
