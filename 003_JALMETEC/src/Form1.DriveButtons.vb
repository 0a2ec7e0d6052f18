Imports IWshRuntimeLibrary
Imports System.DirectoryServices.AccountManagement
Imports System.Security.Cryptography
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Any mouse press on the panel closes open menus, whatever way they were opened.
    ''' </summary>
    Private Sub Panel3_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel3.MouseDown
        ' Errors are skipped so a failure while closing the menus cannot escape this mouse
        ' handler, and hideMenus runs for every mouse button, not only the left one.
        On Error Resume Next
        hideMenus()
    End Sub
    ''' <summary>
    ''' This handler is raised for each pointer movement over the panel, so hideMenus can run many
    ''' times during a single sweep of the mouse.
    ''' </summary>
    Private Sub Panel3_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel3.MouseMove
        On Error Resume Next
        ' Mouse movement over the panel closes the menus only when navOpenedByKey is 0, so a menu
        ' opened from the keyboard stays open while the mouse moves.
        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub
    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint
    End Sub
    ''' <summary>
    ''' The reload target comes only from Fenster's text, not from which list has focus, so it
    ''' follows whichever side a navigation routine or other code last selected.
    ''' </summary>
    Private Sub NeuEinlesenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        On Error Resume Next
        ' Fenster "2" means the server side is active, and anything else reloads the local
        ' listing. The navigation routines below set it to "1".
        If Form3.Fenster.Text = "2" Then
            EinlesenServer()
        Else
            ' The local listing is the fallback for any Fenster value other than "2", an empty
            ' text included.
            EinlesenLokal()
        End If
    End Sub


    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        ' The cursor is set on the form, so the wait cursor shows while the pointer is over this
        ' window until the arrow is restored a few lines below.
        Me.Cursor = Cursors.WaitCursor
        ' lang "1" selects the English help argument "10EN". Any other value passes "10".
        If Form3.lang.Text = "1" Then
            ' Shell starts the help program and returns without waiting for it, so the wait cursor
            ' shows only while the process is being launched.
            Shell("""" + My.Application.Info.DirectoryPath + "\ochelp.exe"" 10EN", AppWinStyle.NormalFocus)
        Else
            ' The program path is wrapped in doubled quote characters so a folder name containing
            ' spaces stays one path, and the help argument follows after the closing quote and a
            ' space.
            Shell("""" + My.Application.Info.DirectoryPath + "\ochelp.exe"" 10", AppWinStyle.NormalFocus)
        End If


        ' Because errors are skipped, this line also runs when the help program cannot be started,
        ' so the cursor is always restored.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Click carries no mouse-button information, so this path runs the routine without the button
    ''' test that the press handlers use.
    ''' </summary>
    Private Sub NavCDrv2_Click(sender As Object, e As EventArgs) Handles NavCDrv2.Click
        On Error Resume Next
        NavCDrv2cl()
    End Sub
    ''' <summary>
    ''' MouseDown acts on the press itself, before the button is released, so the entry opens
    ''' without waiting for the click.
    ''' </summary>
    Private Sub NavCDrv2_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv2.MouseDown
        On Error Resume Next
        ' Here a non-left button is ignored whether or not navOpenedByKey is set.
        If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv2cl()
    End Sub
    Private Sub NavCDrv3_Click(sender As Object, e As EventArgs) Handles NavCDrv3.Click
        On Error Resume Next
        ' Runs the pictures-folder routine, which adds a trailing backslash only when the special
        ' folder path lacks one.
        NavCDrv3cl()
    End Sub
    Private Sub NavCDrv3_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv3.MouseDown
        On Error Resume Next
        ' When the panel was opened from the keyboard, any mouse button opens the entry. Otherwise
        ' only the left button does.
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv3cl()
    End Sub
    Private Sub NavCDrv4_Click(sender As Object, e As EventArgs) Handles NavCDrv4.Click
        On Error Resume Next
        ' The click path calls the shared routine, while the press handler below repeats its
        ' steps.
        NavCDrv4cl()
    End Sub
    ''' <summary>
    ''' Entries 4 to 9 repeat the routine body in their press handlers, so a change to NavCDrv4cl
    ''' through NavCDrv9cl must also be made in the matching handler if clicks and presses are to
    ''' keep opening the same folder.
    ''' </summary>
    Private Sub NavCDrv4_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv4.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        ' Same steps as NavCDrv4cl, written out here rather than called.
        Form3.Fenster.Text = "1"
        ' The drive letter is read from the entry's text at the moment of the press, so whatever
        ' last filled that text decides which root is opened.
        Form3.locationLocal.Text = Strings.Left(NavCDrv4.Text, 2) + "\"
        ' The path is written before the listing is reloaded, so the reload runs only after the
        ' new location is in place.
        EinlesenLokal()
        ' Because errors are skipped, the panel is hidden even when reading the drive fails.
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv5_Click(sender As Object, e As EventArgs) Handles NavCDrv5.Click
        On Error Resume Next
        NavCDrv5cl()
    End Sub
    ''' <summary>
    ''' These are the same inline steps as in the entry-4 press handler. Only the control whose text
    ''' supplies the letter changes.
    ''' </summary>
    Private Sub NavCDrv5_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv5.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        Form3.Fenster.Text = "1"
        ' Strings.Left returns the whole text when it is shorter than two characters, so "E" gives
        ' "E\" and an empty text gives a lone backslash.
        Form3.locationLocal.Text = Strings.Left(NavCDrv5.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv6_Click(sender As Object, e As EventArgs) Handles NavCDrv6.Click
        On Error Resume Next
        NavCDrv6cl()
    End Sub
    Private Sub NavCDrv6_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv6.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv6.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv7_Click(sender As Object, e As EventArgs) Handles NavCDrv7.Click
        On Error Resume Next
        NavCDrv7cl()
    End Sub
    Private Sub NavCDrv7_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv7.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv7.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Private Sub NavCDrv8_Click(sender As Object, e As EventArgs) Handles NavCDrv8.Click
        On Error Resume Next
        NavCDrv8cl()
    End Sub
    Private Sub NavCDrv8_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv8.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv8.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Private Sub NavCDrv9_Click(sender As Object, e As EventArgs) Handles NavCDrv9.Click
        On Error Resume Next
        NavCDrv9cl()
    End Sub
    Private Sub NavCDrv9_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv9.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv9.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Private Sub NavCDrv10_Click(sender As Object, e As EventArgs) Handles NavCDrv10.Click
        On Error Resume Next
        NavCDrv10cl()
    End Sub
    ''' <summary>
    ''' From entry 10 on, the press handler calls the shared routine instead of repeating its body,
    ''' so that routine alone decides the folder for both input paths.
    ''' </summary>
    Private Sub NavCDrv10_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv10.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv10cl()
    End Sub
    Private Sub NavCDrv11_Click(sender As Object, e As EventArgs) Handles NavCDrv11.Click
        On Error Resume Next
        NavCDrv11cl()
    End Sub
    Private Sub NavCDrv11_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv11.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv11cl()

    End Sub
    Private Sub NavCDrv12_Click(sender As Object, e As EventArgs) Handles NavCDrv12.Click
        On Error Resume Next
        NavCDrv12cl()
    End Sub
    Private Sub NavCDrv12_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv12.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv12cl()

    End Sub
    Private Sub NavCDrv13_Click(sender As Object, e As EventArgs) Handles NavCDrv13.Click
        On Error Resume Next
        NavCDrv13cl()
    End Sub
    Private Sub NavCDrv13_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv13.MouseDown
        On Error Resume Next
        ' Any nonzero navOpenedByKey counts as keyboard mode, since only the value 0 brings in the
        ' left-button test.
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv13cl()

    End Sub
    Private Sub NavCDrv14_Click(sender As Object, e As EventArgs) Handles NavCDrv14.Click
        On Error Resume Next
        NavCDrv14cl()
    End Sub
    Private Sub NavCDrv14_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv14.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv14cl()

    End Sub
    Private Sub NavCDrv15_Click(sender As Object, e As EventArgs) Handles NavCDrv15.Click
        On Error Resume Next
        NavCDrv15cl()
    End Sub
    Private Sub NavCDrv15_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv15.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv15cl()

    End Sub


    Private Sub NavCDrv16_Click(sender As Object, e As EventArgs) Handles NavCDrv16.Click
        On Error Resume Next
        NavCDrv16cl()
    End Sub
    Private Sub NavCDrv16_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv16.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv16cl()

    End Sub
    Private Sub NavCDrv17_Click(sender As Object, e As EventArgs) Handles NavCDrv17.Click
        On Error Resume Next
        NavCDrv17cl()
    End Sub
    Private Sub NavCDrv17_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv17.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv17cl()

    End Sub
    Private Sub NavCDrv18_Click(sender As Object, e As EventArgs) Handles NavCDrv18.Click
        On Error Resume Next
        NavCDrv18cl()
    End Sub
    Private Sub NavCDrv18_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv18.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv18cl()


    End Sub
    Private Sub NavCDrv19_Click(sender As Object, e As EventArgs) Handles NavCDrv19.Click
        On Error Resume Next
        NavCDrv19cl()
    End Sub
    Private Sub NavCDrv19_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv19.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv19cl()
    End Sub
    Private Sub NavCDrv20_Click(sender As Object, e As EventArgs) Handles NavCDrv20.Click
        On Error Resume Next
        NavCDrv20cl()
    End Sub
    Private Sub NavCDrv20_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv20.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv20cl()

    End Sub
    Private Sub NavCDrv21_Click(sender As Object, e As EventArgs) Handles NavCDrv21.Click
        On Error Resume Next
        NavCDrv21cl()

    End Sub
    Private Sub NavCDrv21_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv21.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv21cl()

    End Sub
    Private Sub NavCDrv22_Click(sender As Object, e As EventArgs) Handles NavCDrv22.Click
        On Error Resume Next
        NavCDrv22cl()
    End Sub
    Private Sub NavCDrv22_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv22.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv22cl()


    End Sub
    Private Sub NavCDrv23_Click(sender As Object, e As EventArgs) Handles NavCDrv23.Click
        On Error Resume Next
        NavCDrv23cl()
    End Sub
    Private Sub NavCDrv23_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv23.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv23cl()
    End Sub
    Private Sub NavCDrv24_Click(sender As Object, e As EventArgs) Handles NavCDrv24.Click
        On Error Resume Next
        NavCDrv24cl()
    End Sub
    Private Sub NavCDrv24_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv24.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            ' Right and middle presses are ignored here only while navOpenedByKey is 0. The click
            ' handler above runs regardless of the flag.
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv24cl()
    End Sub
    Private Sub NavCDrv25_Click(sender As Object, e As EventArgs) Handles NavCDrv25.Click
        On Error Resume Next
        NavCDrv25cl()
    End Sub
    Private Sub NavCDrv25_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv25.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv25cl()
    End Sub
    Private Sub NavCDrv26_Click(sender As Object, e As EventArgs) Handles NavCDrv26.Click
        On Error Resume Next
        NavCDrv26cl()
    End Sub
    Private Sub NavCDrv26_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv26.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv26cl()
    End Sub
    Private Sub NavCDrv27_Click(sender As Object, e As EventArgs) Handles NavCDrv27.Click
        On Error Resume Next
        NavCDrv27cl()
    End Sub
    Private Sub NavCDrv27_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv27.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv27cl()

    End Sub
    ''' <summary>
    ''' A click and a left-button press both run the same routine. Every drive entry below follows
    ''' this pattern.
    ''' </summary>
    Private Sub NavCDrv0_Click(sender As Object, e As EventArgs) Handles NavCDrv0.Click
        On Error Resume Next
        NavCDrv0cl()
    End Sub
    Private Sub NavCDrv0_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv0.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button <> MouseButtons.Left Then Exit Sub
        End If
        NavCDrv0cl()
    End Sub

    ''' <summary>
    ''' Opens the desktop folder in the local listing and closes the quick-access panel. Because
    ''' errors are skipped, the panel is hidden even if the folder cannot be read.
    ''' </summary>
    Sub NavCDrv0cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        ' locationLocal is kept ending in a backslash, the same form the drive entries produce
        ' with their letter, colon and backslash. The check below adds one only when the special
        ' folder path lacks it, so it is never doubled.
        Form3.locationLocal.Text = FileIO.SpecialDirectories.Desktop
        If Strings.Right(Form3.locationLocal.Text, 1) = "\" Then
        Else
            Form3.locationLocal.Text += "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the documents folder with the same trailing-backslash rule as the desktop entry.
    ''' </summary>
    Sub NavCDrv1cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        ' If the documents path cannot be read, the property raises an error and this assignment
        ' is skipped. locationLocal then keeps its previous text, and the following steps work on
        ' the previous location.
        Form3.locationLocal.Text = FileIO.SpecialDirectories.MyDocuments
        If Strings.Right(Form3.locationLocal.Text, 1) = "\" Then
        Else
            Form3.locationLocal.Text += "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the downloads folder, taken as a sibling of the documents folder rather than read from
    ''' its own special-folder setting.
    ''' </summary>
    Sub NavCDrv2cl()
        On Error Resume Next
        Dim org1 As String
        ' The documents path is the starting point. Its last folder name is replaced with
        ' "Downloads" below.
        org1 = FileIO.SpecialDirectories.MyDocuments
        ' A trailing backslash is ensured first so the scan can start one character short of the
        ' end and skip it.
        If Strings.Right(org1, 1) = "\" Then
        Else
            org1 += "\"
        End If
        ' The scan walks back from the second-to-last character. Example: "C:\Home\Docs\" has
        ' length 13, so h1 starts at 12. Positions 12 to 9 hold "Docs", position 8 is a backslash,
        ' and org1 becomes "C:\Home\Downloads\".
        For h1 = (Len(org1) - 1) To 1 Step -1

            ' Taking one character from the right of the first h1 characters gives the single
            ' character at position h1.
            If Strings.Right(Strings.Left(org1, h1), 1) = "\" Then
                org1 = Strings.Left(org1, h1) + "Downloads\"
                ' The jump leaves the loop at the first backslash found, so only the last folder
                ' name is replaced. If no backslash is found before the end, org1 stays as the
                ' documents path with its trailing backslash.
                GoTo 10
            End If
        Next
10:
        ' Fenster is set to "1" before the listing is read, so a later reload from the menu reads
        ' the local side again rather than the server.
        Form3.Fenster.Text = "1"
        ' org1 already ends in a backslash, either from "Downloads\" or from the earlier check, so
        ' no trailing-backslash check is needed here.
        Form3.locationLocal.Text = org1
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the pictures folder with the same trailing-backslash rule as the desktop entry.
    ''' </summary>
    Sub NavCDrv3cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        ' The steps are the same as for the documents entry, with the pictures folder as the
        ' source path.
        Form3.locationLocal.Text = FileIO.SpecialDirectories.MyPictures
        If Strings.Right(Form3.locationLocal.Text, 1) = "\" Then
        Else
            Form3.locationLocal.Text += "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' The drive entries from here on differ only in which control's text supplies the drive
    ''' letter.
    ''' </summary>
    Sub NavCDrv4cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        ' Only the first two characters of the entry's text are used, so the text must start with
        ' the drive letter and colon. Example: "D: Data" gives "D:\".
        Form3.locationLocal.Text = Strings.Left(NavCDrv4.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Sub NavCDrv5cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        ' The text of NavCDrv5 is read here rather than passed in, so this routine only ever opens
        ' the root named by that one entry.
        Form3.locationLocal.Text = Strings.Left(NavCDrv5.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv6cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv6.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv7cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv7.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv8cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv8.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv9cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv9.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    ''' <summary>
    ''' This routine is reached from both the click and the press handler of entry 10, so a change
    ''' here affects both input paths.
    ''' </summary>
    Sub NavCDrv10cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv10.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv11cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv11.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv12cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv12.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv13cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv13.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv14cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        ' The result is a three-character root such as "F:\" whenever the entry's text has at
        ' least two characters. Any label text after the letter and colon is dropped.
        Form3.locationLocal.Text = Strings.Left(NavCDrv14.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv15cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv15.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv16cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv16.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv17cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv17.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv18cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv18.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv19cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv19.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv20cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        ' Nothing here checks that the first two characters form a drive root, so EinlesenLokal
        ' receives whatever the entry's text starts with, plus a backslash.
        Form3.locationLocal.Text = Strings.Left(NavCDrv20.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv21cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv21.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv22cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv22.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv23cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv23.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv24cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv24.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv25cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv25.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv26cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv26.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv27cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv27.Text, 2) + "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    ''' <summary>
    ''' NavCDrv28 is among the entries that setFontArt resizes, so its text uses the same navigation
    ''' font size, capped at 11 points, as the other entries.
    ''' </summary>
    Sub NavCDrv28cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv28.Text, 2) + "\"
        EinlesenLokal()
        ' As in every drive routine, the quick-access panel is closed last, after the listing has
        ' been reloaded.
        NavContainer.Visible = False
    End Sub

  End Class
