' Handles the entries of the navigation panel. Each entry's MouseDown handler, and its Click
' handler where one exists, calls a matching routine that writes a target folder into one of
' Form2's two path boxes, reloads the listing through EinlesenLokal and hides NavContainer.
' navContainerFenster picks the pane: 2 selects Location_b and any other value selects Location.
' Form2.Fenster is set to "2" or "1" to match, before the reload. Entries 0, 1 and 3 open Desktop,
' Documents and Pictures, entry 2 opens a Downloads folder derived beside Documents, and the rest
' open a drive root taken from the entry's caption. The file also holds an image-extension filter
' that feeds Form2.DateiOps, and the Enter/Esc wiring of the search panel.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reacts on press rather than release, so the panel closes as soon as the button goes down.
    ''' </summary>
    Private Sub NavCDrv4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv4.MouseDown
        On Error Resume Next
        ' Nested single-line If: the button test applies only when navOpenedByKey is 0. A
        ' mouse-opened panel therefore reacts to the left button alone, while a keyboard-opened
        ' one accepts any button.
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv4cl()
    End Sub

    ''' <summary>
    ''' Drive-root entry: the first two characters of the caption become the path, so a caption such
    ''' as "D: (Data)" yields "D:\". The caption must begin with a drive letter and colon.
    ''' </summary>
    Sub NavCDrv4cl()
        ' With On Error Resume Next, a failing statement is skipped and the rest still runs, so
        ' the panel is still hidden if setting the path or reloading throws.
        On Error Resume Next
        ' Any value of navContainerFenster other than 2, including 0, selects pane 1.
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        ' Tests the Fenster text that was just written, which always agrees with the branch above.
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv4.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv4.Text, 2) & "\"
        End If
        ' Fenster and the path box are both filled before this reload, and NavContainer is hidden
        ' only after the reload returns.
        EinlesenLokal()
        ' Assigning 0 to the Boolean Visible property converts to False.
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv2.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv2cl()
    End Sub

    Private Sub NavCDrv0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv0.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv0cl()
    End Sub

    ''' <summary>
    ''' Opens the Desktop folder in the pane the navigation panel was opened for.
    ''' </summary>
    Sub NavCDrv0cl()
        On Error Resume Next
        ' Same pane choice as the drive entries, but the path comes from the VB runtime's
        ' SpecialDirectories instead of a caption.
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = FileIO.SpecialDirectories.Desktop
            ' Adds a backslash only when it is missing, so the pane path ends in a separator just
            ' like the drive-root form "D:\".
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) <> "\" Then Form2.Location_b.Text = Form2.Location_b.Text & "\"
        Else
            Form2.Fenster.Text = "1"
            Form2.Location.Text = FileIO.SpecialDirectories.Desktop
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) <> "\" Then Form2.Location.Text = Form2.Location.Text & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    ''' <summary>
    ''' Click acts only when the panel was opened from the keyboard (navOpenedByKey = 1). Mouse use
    ''' goes through the MouseDown handler below.
    ''' </summary>
    Private Sub NavCDrv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv1.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv1cl()
    End Sub

    Private Sub NavCDrv1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv1.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv1cl()
    End Sub

    ''' <summary>
    ''' Opens the Documents folder in the pane the navigation panel was opened for.
    ''' </summary>
    Sub NavCDrv1cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            ' Documents path, normalised to a trailing backslash by the same rule as the Desktop
            ' entry.
            Form2.Location_b.Text = FileIO.SpecialDirectories.MyDocuments
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) <> "\" Then Form2.Location_b.Text = Form2.Location_b.Text & "\"
        Else
            Form2.Fenster.Text = "1"
            Form2.Location.Text = FileIO.SpecialDirectories.MyDocuments
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) <> "\" Then Form2.Location.Text = Form2.Location.Text & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    ''' <summary>
    ''' Derives Downloads as a sibling of Documents: the Documents path is cut back to its parent
    ''' folder and "Downloads\" is appended.
    ''' </summary>
    Sub NavCDrv2cl()
        On Error Resume Next
        Dim LocatorDrv2 As String = FileIO.SpecialDirectories.MyDocuments

        ' The backslash is added first so the backward scan can start at Len - 1, skip it, and
        ' stop at the separator before the last folder name.
        If Microsoft.VisualBasic.Right(LocatorDrv2, 1) <> "\" Then LocatorDrv2 = LocatorDrv2 & "\"
        Dim Tmp2 As Integer
        For Tmp2 = Len(LocatorDrv2) - 1 To 1 Step -1
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(LocatorDrv2, Tmp2), 1) = "\" Then
                LocatorDrv2 = Microsoft.VisualBasic.Left(LocatorDrv2, Tmp2) & "Downloads" & "\"
                ' Stopping at the nearest separator replaces only the last folder name, not any
                ' parent.
                Exit For
            End If
        Next
10:
        ' The derived path already ends in a backslash, so no trailing check is needed before
        ' writing it to the pane.
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = LocatorDrv2
        Else
            Form2.Fenster.Text = "1"
            Form2.Location.Text = LocatorDrv2
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv3.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv3cl()
    End Sub

    Private Sub NavCDrv3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv3.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv3cl()
    End Sub

    ''' <summary>
    ''' Pictures entry; the result matches the Desktop and Documents entries, but the backslash
    ''' check is written with GoTo.
    ''' </summary>
    Sub NavCDrv3cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = FileIO.SpecialDirectories.MyPictures
            ' Jumps past the append when the path already ends in a backslash; otherwise the next
            ' line adds one.
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) = "\" Then GoTo R2
            Form2.Location_b.Text = Form2.Location_b.Text & "\"
R2:
        Else
            Form2.Fenster.Text = "1"
            Form2.Location.Text = FileIO.SpecialDirectories.MyPictures
            ' Pane-1 copy of the same GoTo check, using its own label so the two branches do not
            ' share a jump target.
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) = "\" Then GoTo R1
            Form2.Location.Text = Form2.Location.Text & "\"
R1:
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    ''' <summary>
    ''' Keyboard-opened panel: Click runs the entry, and the MouseDown handler below covers mouse
    ''' use.
    ''' </summary>
    Private Sub NavCDrv5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv5.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv5cl()
    End Sub

    Private Sub NavCDrv5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv5.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv5cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 5; only the caption read differs from entry 4's routine.
    ''' </summary>
    Sub NavCDrv5cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' Caption "E: Backup" becomes "E:\" here. A caption shorter than two characters is
            ' taken whole, so "E" would give "E\".
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv5.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv5.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv6.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv6cl()
    End Sub

    Private Sub NavCDrv6_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv6.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv6cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 6: same pane choice, two-character caption prefix plus
    ''' backslash, reload, then hide.
    ''' </summary>
    Sub NavCDrv6cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv6.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv6.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv7.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv7cl()
    End Sub

    Private Sub NavCDrv7_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv7.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv7cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 7, identical in flow to the other drive entries.
    ''' </summary>
    Sub NavCDrv7cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv7.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv7.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv8.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv8cl()
    End Sub

    Private Sub NavCDrv8_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv8.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv8cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 8; the path box written depends only on navContainerFenster.
    ''' </summary>
    Sub NavCDrv8cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv8.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv8.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv9.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv9cl()
    End Sub

    Private Sub NavCDrv9_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv9.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv9cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 9; the caption's first two characters decide the drive.
    ''' </summary>
    Sub NavCDrv9cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv9.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv9.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv10.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv10cl()
    End Sub

    Private Sub NavCDrv10_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv10.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv10cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 10, following the same set-path, reload, hide order.
    ''' </summary>
    Sub NavCDrv10cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv10.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv10.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv11.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv11cl()
    End Sub

    Private Sub NavCDrv11_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv11.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv11cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 11; errors in any step are skipped under On Error Resume Next.
    ''' </summary>
    Sub NavCDrv11cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv11.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv11.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv12.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv12cl()
    End Sub

    Private Sub NavCDrv12_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv12.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv12cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 12, bound to that entry's caption.
    ''' </summary>
    Sub NavCDrv12cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv12.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv12.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv13.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv13cl()
    End Sub

    Private Sub NavCDrv13_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv13.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv13cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 13, bound to that entry's caption.
    ''' </summary>
    Sub NavCDrv13cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv13.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv13.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv14.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv14cl()
    End Sub

    Private Sub NavCDrv14_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv14.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv14cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 14, bound to that entry's caption.
    ''' </summary>
    Sub NavCDrv14cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv14.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv14.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    ''' <summary>
    ''' Only MouseDown drives this entry, with the same left-button rule as the others.
    ''' </summary>
    Private Sub NavCDrv15_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv15.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv15cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 15, bound to that entry's caption.
    ''' </summary>
    Sub NavCDrv15cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv15.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv15.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    Private Sub NavCDrv16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv16.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv16cl()
    End Sub

    Private Sub NavCDrv16_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv16.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then If e.Button <> MouseButtons.Left Then Exit Sub
        NavCDrv16cl()
    End Sub

    ''' <summary>
    ''' Drive-root routine for entry 16, bound to that entry's caption.
    ''' </summary>
    Sub NavCDrv16cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv16.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv16.Text, 2) & "\"
        End If
        EinlesenLokal()
        Me.NavContainer.Visible = 0
    End Sub

    ''' <summary>
    ''' Adds dn to Form2.DateiOps only when its extension is one of the eleven image types tested
    ''' below; every other name is ignored.
    ''' </summary>
    Sub addToMiniaturePrint(ByVal dn As String)
        On Error Resume Next
        ' Integer used as a Boolean flag; it becomes 1 once any extension test matches.
        Dim isImageAsBoolean As Integer = 0
        ' LCase makes the test case-insensitive, so "Photo.JPG" matches. Names shorter than the
        ' suffix are returned whole by Right and simply fail to match.
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".bmp" Then isImageAsBoolean = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".dib" Then isImageAsBoolean = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".gif" Then isImageAsBoolean = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".jpg" Then isImageAsBoolean = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".jpe" Then isImageAsBoolean = 1
        ' Four-letter extensions need a five-character suffix check. "x.jpeg" ends in "jpeg", not
        ' ".jpe", so only this line catches it.
        If LCase(Microsoft.VisualBasic.Right(dn, 5)) = ".jpeg" Then isImageAsBoolean = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".png" Then isImageAsBoolean = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".tif" Then isImageAsBoolean = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 5)) = ".tiff" Then isImageAsBoolean = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".wmf" Then isImageAsBoolean = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".rle" Then isImageAsBoolean = 1
        ' The flag is tested once, so each call adds at most one item. Calling again with the same
        ' name adds it again, because no duplicate check is made.
        If isImageAsBoolean = 1 Then Form2.DateiOps.Items.Add(dn)
    End Sub

    ''' <summary>
    ''' While LinkLabel8 has focus, Enter is routed to LinkLabel7 and Esc to LinkLabel8 through the
    ''' form's AcceptButton and CancelButton.
    ''' </summary>
    Private Sub LinkLabel8_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel8.GotFocus
        On Error Resume Next
        Me.AcceptButton = LinkLabel7
        Me.CancelButton = LinkLabel8
    End Sub

    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        On Error Resume Next
        ' Only a left-button activation closes the search panel.
        If e.Button <> MouseButtons.Left Then Exit Sub
        suchContainer.Visible = False
        ' Clearing both properties stops Enter and Esc from reaching the search links once the
        ' panel is hidden.
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
    End Sub

End Class
