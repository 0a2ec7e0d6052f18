Option Explicit On
Imports System.IO
Imports System.Threading
Imports System.Management
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Security.Cryptography
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Class Level"

    Sub getDataFile(ByVal p)
        On Error Resume Next
        ' Longer_Timeout 9 switches the fetch off entirely, and the check comes before
        ' retrieveDataFailed is reset, so that flag keeps whatever value it already had.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Exit Sub
        retrieveDataFailed = 0
        Dim infoGo As String, lastline As String, datum As String, tp1 As String, tp2 As String, updateText As String, warnText As String, extraInfo As String, currInfo As String, worldmap As String
        ' The timeout is in milliseconds. It is 5000 by default, 10000 for Longer_Timeout 1 and
        ' 20000 for 2, and any other value keeps 5000.
        Dim timeoutLimit As Integer = 5000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then timeoutLimit = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then timeoutLimit = 20000
        ' Settings\Data_File_URL can point the download at another server;
        ' without it the vendor's address is used.
        My.Computer.Network.DownloadFile(GetSetting("Operation Center x64 Platform", "Settings", "Data_File_URL", "http://downloads.example/data/OC64_data_file"), FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OCx64-x86.data", "", "", False, timeoutLimit, True)
        ' If the download fails, the open or the first read fails as well and datum stays empty,
        ' so the header check below takes the failure path rather than reading stale data.
        FileOpen(1, FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OCx64-x86.data", OpenMode.Input)
        datum = LineInput(1)
        ' The first line must match the header text exactly. Any other content, including an empty
        ' file, counts as a failed retrieval.
        If datum <> "#Operation Center x64 Platform - Data File" Then
            FileClose(1)
            ' Only a caller passing p = 1 sees a message. lang "1" selects English and anything
            ' else German, because the Else belongs to the inner If.
            If p = 1 Then If Form2.lang.Text = "1" Then MsgBox("Failed to retrieve data. Check if there is an Internet connection.", MsgBoxStyle.Information, "Error") Else MsgBox("Fehler beim Abruf von Daten. Prüfen Sie, ob eine Internetverbindung besteht.", MsgBoxStyle.Information, "Fehler")
            retrieveDataFailed = 1
            Exit Sub
        End If
        ' The fields come in a fixed order after the header: update command, info flags, date
        ' line, warning, extra info, current info, then the world map address.
        updateText = LineInput(1)
        infoGo = LineInput(1)
        datum = LineInput(1)
        warnText = LineInput(1)
        extraInfo = LineInput(1)
        currInfo = LineInput(1)
        lastline = LineInput(1)
        ' Skips the world map section by counting lines that are exactly "#". The two lines after
        ' the third one become tp1 and tp2. Example: A, #, B, #, #, X, Y gives tp1 = X and tp2 =
        ' Y.
        Dim nr As Integer = 0
        Do While Not EOF(1)
            worldmap = LineInput(1)
            If worldmap = "#" Then nr = nr + 1
            If nr >= 3 Then Exit Do
        Loop
        tp1 = LineInput(1)
        tp2 = LineInput(1)
        FileClose(1)
        ' The attributes are reset to Normal first, so a read-only or hidden flag on the temporary
        ' copy cannot stop the delete.
        File.SetAttributes(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OCx64-x86.data", FileAttribute.Normal)
        My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OCx64-x86.data")
        ' Only the last ten characters of the date line are shown.
        Form2.updateDateTempField.Text = Microsoft.VisualBasic.Right(datum, 10)
        ' All four flags are cleared on every successful fetch, so a flag missing from the new
        ' file is turned off rather than left over from an earlier run.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "s01")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "s02")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "s03")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "s04")
        ' The five-space prefix puts any match at position 6 or later, so "> 3" holds for a match
        ' anywhere, even at the very start. No match gives 0. Example: infoGo "#s02" makes InStr
        ' return 6. CompareMethod.Text also accepts "#S02".
        If InStr("     " & infoGo, "#s01", CompareMethod.Text) > 3 Then SaveSetting("Operation Center x64 Platform", "Temporary", "s01", 1)
        If InStr("     " & infoGo, "#s02", CompareMethod.Text) > 3 Then SaveSetting("Operation Center x64 Platform", "Temporary", "s02", 1)
        If InStr("     " & infoGo, "#s03", CompareMethod.Text) > 3 Then SaveSetting("Operation Center x64 Platform", "Temporary", "s03", 1)
        If InStr("     " & infoGo, "#s04", CompareMethod.Text) > 3 Then SaveSetting("Operation Center x64 Platform", "Temporary", "s04", 1)
        Dim version As String = GetSetting("Operation Center x64 Platform", "Boot", "Version", "")
        ' The command is compared with the upper-cased version, but the setting key uses the
        ' version as stored. restartApp ends the process, so the block flag is written before it
        ' is called.
        If updateText = "BLOCK_V" & UCase(version) Or updateText = "BLOCK_ALL" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Block_v" & version, 1)
            restartApp()
            Exit Sub
        End If
        If updateText = "URGENT_V" & UCase(version) Or updateText = "URGENT_ALL" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Urgent_v" & version, 1)
            restartApp()
            Exit Sub
        End If
        ' The prefix test is case-sensitive. "INFO:Hello" stores "Hello". Without the prefix,
        ' Curr_Info is neither cleared nor changed.
        If Microsoft.VisualBasic.Left(currInfo, 5) = "INFO:" Then SaveSetting("Operation Center x64 Platform", "Temporary", "Curr_Info", Microsoft.VisualBasic.Right(currInfo, Len(currInfo) - 5))
        ' Both packer values are cleared and then written only if their line is non-empty, so a
        ' blank line removes an old value.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "packer0")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "packer1")
        If Len(tp1) > 0 Then SaveSetting("Operation Center x64 Platform", "Temporary", "packer0", tp1)
        If Len(tp2) > 0 Then SaveSetting("Operation Center x64 Platform", "Temporary", "packer1", tp2)
        Dim worldmapExists As Boolean = My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap")
        Dim worldmapChecked As String = GetSetting("Operation Center x64 Platform", "Temporary", "Update_Worldmap", "")
        ' The world map is fetched at most once a month. The fetch is skipped only when the file
        ' exists and Update_Worldmap holds the current month number.
        If worldmapExists And worldmapChecked = Now.Month.ToString Then Exit Sub
        ' The map download gets twice the data file's timeouts: 10000, 20000 or 40000 ms.
        timeoutLimit = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then timeoutLimit = 20000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then timeoutLimit = 40000
        ' lastline is the map address from the data file. A reference to worldmap_v12.gif is
        ' rewritten to worldmap_v17.gif before downloading.
        lastline = lastline.Replace("/worldmap_v12.gif", "/worldmap_v17.gif")
        My.Computer.Network.DownloadFile(lastline, FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap", "", "", False, timeoutLimit, True)
        ' The month is stored after the download call returns, which marks the map as checked for
        ' this month.
        SaveSetting("Operation Center x64 Platform", "Temporary", "Update_Worldmap", Now.Month.ToString)
    End Sub

    Sub restartApp()
        On Error Resume Next
        ' The flag is set before any shutdown step in this method.
        isRestarting = 1
        Environment.SetEnvironmentVariable("OCx64_PID", Process.GetCurrentProcess.Id) ' OCx64-x86-Ext.exe /restart waits for this process to end
        ' The path is quoted so a directory with spaces still works. The started helper inherits
        ' the environment, including the process ID set on the line above.
        Shell("""" + My.Application.Info.DirectoryPath + "\" + "OCx64-x86-Ext.exe"" /restart", AppWinStyle.NormalFocus)
        ' Application.Exit closes the forms, and the End statement that follows then stops the
        ' process outright.
        Application.Exit()
        End
    End Sub

    Sub getPackage()
        On Error Resume Next
        ' An existing package smaller than 26000 bytes is deleted and fetched again. The GoTo sits
        ' inside the inner If, so a large enough file falls through to the next test.
        If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2024-x64-x86-Package") Then If FileLen(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2024-x64-x86-Package") < 26000 Then My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2024-x64-x86-Package") : GoTo 10
        ' A missing package is downloaded. A present file of at least 26000 bytes reaches Exit Sub
        ' and is left alone.
        If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2024-x64-x86-Package") = False Then GoTo 10
        Exit Sub
10:
        ' As with the data file, Longer_Timeout 9 suppresses the download. The timeouts are 10000,
        ' 20000 or 40000 ms.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Exit Sub
        Dim timeoutLimit As Integer = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then timeoutLimit = 20000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then timeoutLimit = 40000
        My.Computer.Network.DownloadFile("http://downloads.example/data/OC2024-x64-x86-Package", FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2024-x64-x86-Package", "", "", False, timeoutLimit, True)
    End Sub

#End Region

#Region "SEARCH"

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        On Error Resume Next
        ' Fenster.Text is saved before the panel is hidden and written back afterwards, so the
        ' pane focused below is the one that was active before the click. leaveQuickview is 1 only
        ' while the panel hides.
        Dim CurrentWin = Form2.Fenster.Text
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = CurrentWin
        If CurrentWin = "2" Then ListView2.Focus() Else ListView1.Focus()
        NormaleSuche()
    End Sub

    ''' <summary>
    ''' Launches the helper with /search0. /search3 below differs only in the switch, and both reset
    ''' the cursor as soon as Shell returns.
    ''' </summary>
    Sub NormaleSuche()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell("""" + My.Application.Info.DirectoryPath + "\" + "OCx64-x86-Ext.exe"" /search0", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Sub SucheMitIndexierung()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell("""" + My.Application.Info.DirectoryPath + "\" + "OCx64-x86-Ext.exe"" /search3", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

#End Region


#Region "Toolstrip"

    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        On Error Resume Next
        ' Turns itself off on its first tick, so each start of Timer11 gives exactly one tick.
        Timer11.Enabled = False
    End Sub

    ''' <summary>
    ''' Both timers start the command stored in execStr. Each runs once; an empty command only
    ''' restores the cursor. Shell does not wait for the program.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick, Timer4.Tick
        On Error Resume Next
        ' sender is typed Object, so Enabled is resolved at run time and works for whichever of
        ' the two timers ticked.
        sender.Enabled = False
        If execStr = "" Then Me.Cursor = Cursors.Arrow : Exit Sub
        ' execStr holds a complete command line. Passing False for Wait lets Shell return at once.
        Shell(execStr, AppWinStyle.NormalFocus, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer13_Tick(sender As Object, e As EventArgs) Handles Timer13.Tick
        On Error Resume Next
        ' The reveal animation runs only in full screen and only after start-up has finished.
        If GanzerBildschirmToolStripMenuItem.Checked = False Then Exit Sub
        If startUpFullyCompleted = 0 Then Exit Sub
        ' When the bar is not pinned, a stored pane width above 0.9 is lowered to 0.9 and the
        ' layout is recalculated with resizing(1).
        If GanzerBildschirmToolStripMenuItem.Checked = True And GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 1) = 0 And GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5) > 0.9 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.9)
            resizing(1)
        End If
        ' Nav grows 2 pixels per tick, and Panel4 moves with it. Example: with navHeight0 = 40 and
        ' a start of 37, the ticks give 39, then 41, then the Else branch snaps the height back to
        ' 40 and stops the timer.
        If Nav.Height < navHeight0 Then
            Nav.Height = Nav.Height + 2
            Panel4.Top = Nav.Height + navHeight
        Else
            Timer13.Enabled = False
            Nav.Height = navHeight0
            Panel4.Top = Nav.Height + navHeight
        End If
    End Sub

    Private Sub ToolStrip1_DoubleClick(sender As Object, e As EventArgs) Handles ToolStrip1.DoubleClick
        On Error Resume Next
        ' A double-click on the toolbar calls the full-screen menu handler, and only while full
        ' screen is on.
        If GanzerBildschirmToolStripMenuItem.Checked = True Then GanzerBildschirmToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ToolStrip1_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStrip1.MouseDown
        On Error Resume Next
        ' Records where the left-button press started. ToolStrip1_MouseMove compares later
        ' positions against it.
        If e.Button = Windows.Forms.MouseButtons.Left Then mouseMoveUpY = e.Y
    End Sub

    Private Sub Timer14_Tick(sender As Object, e As EventArgs) Handles Timer14.Tick
        On Error Resume Next
        ' Collapse is skipped outside full screen, while ToolStripButton13 pins the bar, or before
        ' start-up completes.
        If GanzerBildschirmToolStripMenuItem.Checked = False Then Exit Sub
        If ToolStripButton13.Checked = True Then Exit Sub
        If startUpFullyCompleted = 0 Then Exit Sub
        ' After the first tick the interval is 30 ms, so any longer interval set elsewhere delays
        ' only the start of the collapse.
        Timer14.Interval = 30
        If Nav.Height > 0 Then
            Nav.Height = Nav.Height - 2
            Panel4.Top = Nav.Height + navHeight
        Else
            Timer14.Enabled = False
        End If
    End Sub

    Private Sub Line1_MouseMove(sender As Object, e As MouseEventArgs) Handles Line1.MouseMove
        On Error Resume Next
        ' Hovering over Line1 reopens the bar only when it is fully collapsed and no collapse is
        ' running.
        If Timer14.Enabled = True Then Exit Sub
        If Nav.Height = 0 Then Timer13.Enabled = True

    End Sub
    Private Sub ToolStrip1_MouseMove(sender As Object, e As MouseEventArgs) Handles ToolStrip1.MouseMove
        On Error Resume Next
        ' Dragging upward by more than a third of the bar's height starts the collapse. Example: a
        ' press at Y = 30 with Nav.Height 36 gives a threshold of 30 − 12 = 18, so moving to Y =
        ' 17 triggers it.
        If e.Button = Windows.Forms.MouseButtons.Left Then If e.Y < mouseMoveUpY - Nav.Height / 3 Then Timer14.Enabled = True
    End Sub

    Private Sub Line1_Click(sender As Object, e As EventArgs) Handles Line1.Click

    End Sub

    Private Sub FarbwertErmittelnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FarbwertErmittelnToolStripMenuItem.Click
        On Error Resume Next
        ' Open menus are handled first, then the helper is started with /color.
        checkHideMenu()
        Me.Cursor = Cursors.WaitCursor
        Shell("""" + My.Application.Info.DirectoryPath + "\" + "OCx64-x86-Ext.exe"" /color", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Fav20_Click(sender As Object, e As EventArgs) Handles Fav20.Click
        On Error Resume Next
        ' Each of the handlers Fav20 to Fav34 passes its item's caption to openFav. The caption is
        ' the only value that tells them apart.
        openFav(Fav20.Text)
    End Sub

    Private Sub Fav21_Click(sender As Object, e As EventArgs) Handles Fav21.Click
        On Error Resume Next
        openFav(Fav21.Text)
    End Sub

    Private Sub Fav22_Click(sender As Object, e As EventArgs) Handles Fav22.Click
        On Error Resume Next
        openFav(Fav22.Text)
    End Sub

    Private Sub Fav23_Click(sender As Object, e As EventArgs) Handles Fav23.Click
        On Error Resume Next
        openFav(Fav23.Text)
    End Sub

    Private Sub Fav24_Click(sender As Object, e As EventArgs) Handles Fav24.Click
        On Error Resume Next
        openFav(Fav24.Text)
    End Sub

    Private Sub Fav25_Click(sender As Object, e As EventArgs) Handles Fav25.Click
        On Error Resume Next
        openFav(Fav25.Text)
    End Sub

    Private Sub Fav26_Click(sender As Object, e As EventArgs) Handles Fav26.Click
        On Error Resume Next
        openFav(Fav26.Text)
    End Sub

    Private Sub Fav27_Click(sender As Object, e As EventArgs) Handles Fav27.Click
        On Error Resume Next
        openFav(Fav27.Text)
    End Sub

    Private Sub Fav28_Click(sender As Object, e As EventArgs) Handles Fav28.Click
        On Error Resume Next
        openFav(Fav28.Text)
    End Sub

    Private Sub Fav29_Click(sender As Object, e As EventArgs) Handles Fav29.Click
        On Error Resume Next
        openFav(Fav29.Text)
    End Sub

    Private Sub Fav30_Click(sender As Object, e As EventArgs) Handles Fav30.Click
        On Error Resume Next
        openFav(Fav30.Text)
    End Sub

    Private Sub Fav31_Click(sender As Object, e As EventArgs) Handles Fav31.Click
        On Error Resume Next
        openFav(Fav31.Text)
    End Sub

    Private Sub Fav32_Click(sender As Object, e As EventArgs) Handles Fav32.Click
        On Error Resume Next
        openFav(Fav32.Text)
    End Sub

    Private Sub Fav33_Click(sender As Object, e As EventArgs) Handles Fav33.Click
        On Error Resume Next
        openFav(Fav33.Text)
    End Sub

    Private Sub Fav34_Click(sender As Object, e As EventArgs) Handles Fav34.Click
        On Error Resume Next
        openFav(Fav34.Text)
    End Sub

    Private Sub ToolStrip1_MouseLeave(sender As Object, e As EventArgs) Handles ToolStrip1.MouseLeave
        On Error Resume Next
        ' Leaving the toolbar starts the collapse unless an animation is already running or the
        ' bar is pinned.
        If Timer13.Enabled = True Or Timer14.Enabled = True Then Exit Sub
        If ToolStripButton13.Checked = True Then Exit Sub
        Timer14.Enabled = False
        Timer14.Enabled = True
    End Sub

    Private Sub ToolStrip1_MouseEnter(sender As Object, e As EventArgs) Handles ToolStrip1.MouseEnter
        On Error Resume Next
        ' Entering the toolbar cancels a pending collapse and slides the bar open.
        Timer14.Enabled = False
        Timer13.Enabled = True
    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        On Error Resume Next
        ' Toggles pinning and saves it as Full_Screen_Show_Nav_Always. Panel4 moves right by one
        ' toolstripLeft width when unpinned and two when pinned.
        If ToolStripButton13.Checked = True Then
            ToolStripButton13.Checked = False
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 0)
            Panel4.Left = Form2.toolstripLeft.Width
        Else
            ToolStripButton13.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR", Form2.backCol1.BackColor.R)
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 1)
            Panel4.Left = Form2.toolstripLeft.Width * 2
        End If
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' While TextBox1 or CheckBox1 has focus, Enter and Escape activate LinkLabel7 and
        ' LinkLabel8. The four LostFocus handlers below clear both again.
        Me.AcceptButton = LinkLabel7
        Me.CancelButton = LinkLabel8
    End Sub

    Private Sub CheckBox1_GotFocus(sender As Object, e As EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next
        Me.AcceptButton = LinkLabel7
        Me.CancelButton = LinkLabel8
    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
    End Sub

    Private Sub CheckBox1_LostFocus(sender As Object, e As EventArgs) Handles CheckBox1.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
    End Sub

    Private Sub LinkLabel7_LostFocus(sender As Object, e As EventArgs) Handles LinkLabel7.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
    End Sub

    Private Sub LinkLabel8_LostFocus(sender As Object, e As EventArgs) Handles LinkLabel8.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
    End Sub

#End Region

#Region "Datenoperationspanel"

    Private Sub ToolStripButton30_Click(sender As Object, e As EventArgs) Handles ToolStripButton30.Click
        On Error Resume Next
        ' prepareFileOPs fills DateiOps. An empty list means there is nothing to categorise.
        prepareFileOPs()
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub
        Dim t As String
        If Form2.Fenster.Text = "2" Then t = Form2.Location_b.Text Else t = Form2.Location.Text
        ' The first two characters of the active pane's location give the drive. For example,
        ' "D:\Music" gives "D:".
        checkIfOptical(Microsoft.VisualBasic.Left(t, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Categorise") Else MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Kategorisieren")
            Exit Sub
        End If
        kategSelector.Left = MainMenu.Left + MainMenu.Width
        ' The selector sits to the right of MainMenu, below the four buttons above it. Each button
        ' counts its height plus both margins. Example: four buttons of 2 + 32 + 2 place it 144
        ' pixels below MainMenu.Top.
        kategSelector.Top = MainMenu.Top + ToolStripButton4.Margin.Top + ToolStripButton4.Height + ToolStripButton4.Margin.Bottom + ToolStripButton9.Margin.Top + ToolStripButton9.Height + ToolStripButton9.Margin.Bottom + ToolStripButton16.Margin.Top + ToolStripButton16.Height + ToolStripButton16.Margin.Bottom + ToolStripButton28.Margin.Top + ToolStripButton28.Height + ToolStripButton28.Margin.Bottom
        kategSelector.Visible = True
    End Sub

#End Region

End Class
