' Runs the bookmark drop-down on the main form. Bookmarks are the files matching "*.Bookmark" in
' the folder held in Form2.WorkDir, and each one's name is its file name without that extension.
' EinlesenFavoriten loads these names into ListView3, Form2.Lesezeichen and the fixed buttons Fav0
' to Fav34. showFavMenu calls it, then sizes and places FavMenu under the toolbar. The add handler
' refuses new bookmarks once 35 files exist, which matches the button count, and otherwise
' prefills Form26 with a suggested name. Form2.Fenster.Text picks the active pane: "2" means
' ListView2 and any other value means ListView1.
Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles FavMenu. leaveQuickview is held at 1 while the menu opens or closes and is reset to
    ''' 0 on both exit paths. On Error Resume Next lets the reset run even when an earlier statement
    ''' fails.
    ''' </summary>
    Sub showFavMenu()
        On Error Resume Next
        leaveQuickview = 1
        ' A second call while the menu is open closes it and gives focus back to the list of the
        ' active pane.
        If FavMenu.Visible = True Then
            Dim active As String = Form2.Fenster.Text
            FavMenu.Visible = False
            If active = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            leaveQuickview = 0
            Exit Sub
        End If

        ' Fenster.Text is read before hideMenus and written back after it, so the pane that was
        ' active before opening still decides focus below.
        Dim active2 As String = Form2.Fenster.Text

        hideMenus()
        Form2.Fenster.Text = active2

        ' Reloads the buttons before measuring, so the sizes below match the files on disk now.
        EinlesenFavoriten()
        Dim favCount As Integer = 0
        Dim favMaxWidth As Integer = 0
        Dim workfile As String
        ' The measuring control takes the bookmark buttons' font, so its Width equals the width a
        ' name will need in the menu.
        Form2.verlaufWidthMeasure.Font = LesezeichenHinzufügenToolStripButton.Font

        workfile = Dir(Form2.WorkDir.Text & "*.Bookmark", 0)

        Do While workfile <> ""
            ' Nine characters are cut, the length of ".Bookmark", leaving the plain name;
            ' "Work.Bookmark" becomes "Work".
            Form2.verlaufWidthMeasure.Text = VB.Left(workfile, Len(workfile) - 9)
            If Form2.verlaufWidthMeasure.Width > favMaxWidth Then
                favMaxWidth = Form2.verlaufWidthMeasure.Width
            End If
            favCount = favCount + 1
            ' The scan stops after 35 names, the number of Fav buttons, so names without a button
            ' do not widen the menu.
            If favCount >= 35 Then Exit Do
            workfile = Dir()
        Loop

        ' The menu must also fit the text of one of the two fixed buttons, chosen by the language
        ' setting, so that text is measured as well.
        If Form2.lang.Text = "1" Then
            Form2.verlaufWidthMeasure.Text = LesezeichenVerwaltenToolStripButton.Text
        Else
            Form2.verlaufWidthMeasure.Text = LesezeichenHinzufügenToolStripButton.Text
        End If

        If Form2.verlaufWidthMeasure.Width > favMaxWidth Then
            favMaxWidth = Form2.verlaufWidthMeasure.Width
        End If

        ' Adds 10 pixels of padding to the widest measured text.
        FavMenu.Width = favMaxWidth + 10
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            ' Adds up the widths and margins of the toolbar items left of the bookmark button and
            ' then subtracts the menu width, so the menu's right edge lines up with that button.
            ' The windowed layout below also adds Mover_L.Width, which full screen leaves out.
            FavMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width + ToolStripButton21.Margin.Right - FavMenu.Width
        Else
            FavMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width + ToolStripButton21.Margin.Right + Mover_L.Width - FavMenu.Width
        End If

        ' The registry value Show_Menu_always defaults to 0. When it is 1 and the window is not
        ' full screen, the menu bar is visible, so the menu drops lower by MenuStrip1's height.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            FavMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
        Else
            FavMenu.Top = Header.Height + Nav.Height
        End If

        ' Full screen overrides both cases above and places the menu directly under Nav.
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            FavMenu.Top = Nav.Height
        End If

        Dim favCount2 As Integer = 0

        ' Counts the files again with no limit, because the height only depends on whether any
        ' bookmark exists.
        workfile = Dir(Form2.WorkDir.Text & "*.Bookmark", 0)

        Do While workfile <> ""
            favCount2 = favCount2 + 1
            workfile = Dir()
        Loop

        If favCount2 > 0 Then
            ' With bookmarks, the height is the height of ToolStrip12 minus the spacer item and
            ' its margins, the same formula EinlesenFavoriten uses.
            FavMenu.Height = ToolStrip12.Height - favSpacer.Height - favSpacer.Margin.Top - favSpacer.Margin.Bottom
        Else
            ' With no bookmarks, the menu is only tall enough for the add and manage buttons plus
            ' their margins.
            FavMenu.Height = LesezeichenHinzufügenToolStripButton.Height + LesezeichenVerwaltenToolStripButton.Height + LesezeichenHinzufügenToolStripButton.Margin.Top + LesezeichenHinzufügenToolStripButton.Margin.Bottom * 3 + LesezeichenVerwaltenToolStripButton.Margin.Top
        End If

        FavMenu.Visible = True

        If active2 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        ' Focus moves to the pane list first and then to ToolStrip12, so keyboard input ends up in
        ' the bookmark strip.
        ToolStrip12.Focus()

        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Closes the menu and refocuses the active pane, then enforces the 35-bookmark limit in the
    ''' current language. If there is room, it suggests a name in Form26.TextBox2 and opens Form26
    ''' as a modal dialog.
    ''' </summary>
    Private Sub LesezeichenHinzufügenToolStripButton_Click(sender As Object, e As EventArgs) Handles LesezeichenHinzufügenToolStripButton.Click
        On Error Resume Next
        Dim active As String = Form2.Fenster.Text

        FavMenu.Visible = False
        Form2.Fenster.Text = active

        If active = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        Dim populatedText As String
        Dim bmCount As Integer = 0
        Dim workfile As String

        workfile = Dir(Form2.WorkDir.Text & "*.Bookmark", 0)

        ' Counts every bookmark file, with no limit, to compare against the maximum.
        Do While workfile <> ""
            bmCount = bmCount + 1
            workfile = Dir()
        Loop

        If bmCount >= 35 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The maximum number of bookmarks has been reached. Delete another bookmark to add a new one.", vbInformation, "Add Bookmark")
            Else
                MsgBox("Die maximale Anzahl an Lesezeichen ist erreicht. Löschen Sie ein bestehendes Lesezeichen, um ein neues hinzufügen zu können.", vbInformation, "Lesezeichen hinzufügen")
            End If
            Exit Sub
        End If

        If Form2.Fenster.Text = "2" Then
            ' Uses the first selected item's text as the suggestion. Text longer than 39
            ' characters is cut to 39 and given "...", so the field holds at most 42 characters.
            If ListView2.Items.Count > 0 Then
                If Len(ListView2.SelectedItems(0).Text) > 39 Then
                    Form26.TextBox2.Text = VB.Left(ListView2.SelectedItems(0).Text, 39) & "..."
                Else
                    Form26.TextBox2.Text = ListView2.SelectedItems(0).Text
                End If
            End If
            ' With no selection, the suggestion is instead the last folder name of the pane's
            ' location path.
            If ListView2.SelectedItems.Count = 0 Then
                ' The scan starts at Len-1, which skips a trailing backslash, and walks left to
                ' the previous backslash. It then keeps the text after that backslash minus its
                ' last character. For "C:\Data\Docs\" (13 characters), the backslash is found at
                ' 8, Right(..., 5) gives "Docs\", and cutting one character gives "Docs".
                For i = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                    If VB.Right(VB.Left(Form2.Location_b.Text, i), 1) = "\" Then
                        populatedText = VB.Left(VB.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - i), Len(VB.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - i)) - 1)
                        Form26.TextBox2.Text = populatedText
                        Exit For
                    End If
                Next i
                ' If no backslash is found, populatedText stays unset, Len gives 0, and the field
                ' ends up empty.
                If Len(populatedText) > 39 Then
                    Form26.TextBox2.Text = VB.Left(populatedText, 39) & "..."
                Else
                    Form26.TextBox2.Text = populatedText
                End If
            End If
        Else
            If ListView1.Items.Count > 0 Then
                If Len(ListView1.SelectedItems(0).Text) > 39 Then
                    Form26.TextBox2.Text = VB.Left(ListView1.SelectedItems(0).Text, 39) & "..."
                Else
                    Form26.TextBox2.Text = ListView1.SelectedItems(0).Text
                End If
            End If
            ' Handles the primary pane the same way as above, using Form2.Location instead of
            ' Location_b.
            If ListView1.SelectedItems.Count = 0 Then
                For i = Len(Form2.Location.Text) - 1 To 1 Step -1
                    If VB.Right(VB.Left(Form2.Location.Text, i), 1) = "\" Then
                        populatedText = VB.Left(VB.Right(Form2.Location.Text, Len(Form2.Location.Text) - i), Len(VB.Right(Form2.Location.Text, Len(Form2.Location.Text) - i)) - 1)
                        Form26.TextBox2.Text = populatedText
                        Exit For
                    End If
                Next i
                If Len(populatedText) > 39 Then
                    Form26.TextBox2.Text = VB.Left(populatedText, 39) & "..."
                Else
                    Form26.TextBox2.Text = populatedText
                End If
            End If
        End If

        Form26.initForm()
        Form26.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds every bookmark view from the files in WorkDir. It hides all 35 buttons and clears
    ''' ListView3 and Form2.Lesezeichen first, so names of deleted files do not remain.
    ''' </summary>
    Public Sub EinlesenFavoriten()
        On Error Resume Next
        Fav0.Visible = False
        Fav1.Visible = False
        Fav2.Visible = False
        Fav3.Visible = False
        Fav4.Visible = False
        Fav5.Visible = False
        Fav6.Visible = False
        Fav7.Visible = False
        Fav8.Visible = False
        Fav9.Visible = False
        Fav10.Visible = False
        Fav11.Visible = False
        Fav12.Visible = False
        Fav13.Visible = False
        Fav14.Visible = False
        Fav15.Visible = False
        Fav16.Visible = False
        Fav17.Visible = False
        Fav18.Visible = False
        Fav19.Visible = False
        Fav20.Visible = False
        Fav21.Visible = False
        Fav22.Visible = False
        Fav23.Visible = False
        Fav24.Visible = False
        Fav25.Visible = False
        Fav26.Visible = False
        Fav27.Visible = False
        Fav28.Visible = False
        Fav29.Visible = False
        Fav30.Visible = False
        Fav31.Visible = False
        Fav32.Visible = False
        Fav33.Visible = False
        Fav34.Visible = False
        ListView3.Items.Clear()
        Form2.Lesezeichen.Items.Clear()

        Dim workfile As String

        workfile = Dir(Form2.WorkDir.Text & "*.Bookmark", 0)

        ' Both lists receive every name in the order Dir returns the files, with no limit. Dir()
        ' continues the search started by Dir(pattern), so no other Dir call may run inside this
        ' loop.
        Do While workfile <> ""
            ListView3.Items.Add(VB.Left(workfile, Len(workfile) - 9))
            Form2.Lesezeichen.Items.Add(VB.Left(workfile, Len(workfile) - 9))
            workfile = Dir()
        Loop

        ' Index f fills button Fav f and makes it visible. Names at index 35 or higher stay in the
        ' lists but get no button.
        For f = 0 To Form2.Lesezeichen.Items.Count - 1 Step 1
            If f = 0 Then Fav0.Text = Form2.Lesezeichen.Items(f).ToString : Fav0.Visible = True
            If f = 1 Then Fav1.Text = Form2.Lesezeichen.Items(f).ToString : Fav1.Visible = True
            If f = 2 Then Fav2.Text = Form2.Lesezeichen.Items(f).ToString : Fav2.Visible = True
            If f = 3 Then Fav3.Text = Form2.Lesezeichen.Items(f).ToString : Fav3.Visible = True
            If f = 4 Then Fav4.Text = Form2.Lesezeichen.Items(f).ToString : Fav4.Visible = True
            If f = 5 Then Fav5.Text = Form2.Lesezeichen.Items(f).ToString : Fav5.Visible = True
            If f = 6 Then Fav6.Text = Form2.Lesezeichen.Items(f).ToString : Fav6.Visible = True
            If f = 7 Then Fav7.Text = Form2.Lesezeichen.Items(f).ToString : Fav7.Visible = True
            If f = 8 Then Fav8.Text = Form2.Lesezeichen.Items(f).ToString : Fav8.Visible = True
            If f = 9 Then Fav9.Text = Form2.Lesezeichen.Items(f).ToString : Fav9.Visible = True
            If f = 10 Then Fav10.Text = Form2.Lesezeichen.Items(f).ToString : Fav10.Visible = True
            If f = 11 Then Fav11.Text = Form2.Lesezeichen.Items(f).ToString : Fav11.Visible = True
            If f = 12 Then Fav12.Text = Form2.Lesezeichen.Items(f).ToString : Fav12.Visible = True
            If f = 13 Then Fav13.Text = Form2.Lesezeichen.Items(f).ToString : Fav13.Visible = True
            If f = 14 Then Fav14.Text = Form2.Lesezeichen.Items(f).ToString : Fav14.Visible = True
            If f = 15 Then Fav15.Text = Form2.Lesezeichen.Items(f).ToString : Fav15.Visible = True
            If f = 16 Then Fav16.Text = Form2.Lesezeichen.Items(f).ToString : Fav16.Visible = True
            If f = 17 Then Fav17.Text = Form2.Lesezeichen.Items(f).ToString : Fav17.Visible = True
            If f = 18 Then Fav18.Text = Form2.Lesezeichen.Items(f).ToString : Fav18.Visible = True
            If f = 19 Then Fav19.Text = Form2.Lesezeichen.Items(f).ToString : Fav19.Visible = True
            If f = 20 Then Fav20.Text = Form2.Lesezeichen.Items(f).ToString : Fav20.Visible = True
            If f = 21 Then Fav21.Text = Form2.Lesezeichen.Items(f).ToString : Fav21.Visible = True
            If f = 22 Then Fav22.Text = Form2.Lesezeichen.Items(f).ToString : Fav22.Visible = True
            If f = 23 Then Fav23.Text = Form2.Lesezeichen.Items(f).ToString : Fav23.Visible = True
            If f = 24 Then Fav24.Text = Form2.Lesezeichen.Items(f).ToString : Fav24.Visible = True
            If f = 25 Then Fav25.Text = Form2.Lesezeichen.Items(f).ToString : Fav25.Visible = True
            If f = 26 Then Fav26.Text = Form2.Lesezeichen.Items(f).ToString : Fav26.Visible = True
            If f = 27 Then Fav27.Text = Form2.Lesezeichen.Items(f).ToString : Fav27.Visible = True
            If f = 28 Then Fav28.Text = Form2.Lesezeichen.Items(f).ToString : Fav28.Visible = True
            If f = 29 Then Fav29.Text = Form2.Lesezeichen.Items(f).ToString : Fav29.Visible = True
            If f = 30 Then Fav30.Text = Form2.Lesezeichen.Items(f).ToString : Fav30.Visible = True
            If f = 31 Then Fav31.Text = Form2.Lesezeichen.Items(f).ToString : Fav31.Visible = True
            If f = 32 Then Fav32.Text = Form2.Lesezeichen.Items(f).ToString : Fav32.Visible = True
            If f = 33 Then Fav33.Text = Form2.Lesezeichen.Items(f).ToString : Fav33.Visible = True
            If f = 34 Then Fav34.Text = Form2.Lesezeichen.Items(f).ToString : Fav34.Visible = True
        Next
        ' Sets the same height that showFavMenu uses when at least one bookmark exists.
        FavMenu.Height = ToolStrip12.Height - favSpacer.Height - favSpacer.Margin.Top - favSpacer.Margin.Bottom
    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(sender As Object, e As EventArgs) Handles FolderBrowserDialog1.HelpRequest
    End Sub

    ''' <summary>
    ''' Each bookmark button passes its displayed name, which is the file name without ".Bookmark",
    ''' to openFav.
    ''' </summary>
    Private Sub Fav0_Click(sender As Object, e As EventArgs) Handles Fav0.Click
        On Error Resume Next
        openFav(Fav0.Text)
    End Sub
End Class
