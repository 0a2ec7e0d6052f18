' Rescales the fonts of the form's toolbar buttons, drive and history entries, favourites, labels,
' list views and several controls on Form2 from one requested size, then moves or resizes controls
' whose placement depends on the new heights. setFontArt derives two capped sizes from its
' argument: one for most controls and a smaller one for a group of toolbar items and labels, while
' two list views get the uncapped value. Some Form1 heights are read back from Form2 controls
' after their fonts change here, so the order of assignments matters. Each group is rebuilt with
' the font family of a reference control, so only the size changes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameter is untyped and works late-bound. Three copies are kept: r is the requested
    ''' size, f is capped at 11 and f1 is capped at 9. Example: a call with 14 gives f = 11, f1 = 9
    ''' and r = 14, so ListView1 and ListView2 get 16, ListView3 and ListView4 get 13, the header
    ''' titles get 12 and Label1 gets 17 bold. A call with 8 leaves all three values at 8.
    ''' </summary>
    Public Sub setFontArt(f) ' Set Font Size relative to start Font Size
        ' On Error Resume Next
        Dim r, f1 As Object
        r = f
        f1 = f
        ' Only upper bounds are applied. The Drawing.Font constructor rejects a size of zero or
        ' less with an exception, so a zero or negative argument fails on the first font
        ' assignment.
        If f > 11 Then f = 11
        If f1 > 9 Then f1 = 9
        ' ToolStripButton4 is rebuilt first, and the others read its Name afterwards. Because a
        ' resize keeps the family name, every button in this block ends up with ToolStripButton4's
        ' family at size f.
        ToolStripButton4.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton5.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton6.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton7.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton9.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton12.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton16.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton17.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton22.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton23.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton24.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton25.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton26.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton27.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton28.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton29.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton30.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton31.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton34.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton35.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton36.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton37.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ' These thirty-one drive entries take NavCDrv0's family, and so do USBLink and networkLink
        ' further down.
        NavCDrv0.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv1.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv2.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv3.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv4.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv5.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv6.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv7.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv8.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv9.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv10.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv11.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv12.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv13.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv14.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv15.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv16.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv17.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv18.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv19.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv20.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv21.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv22.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv23.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv24.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv25.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv26.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv27.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv28.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv29.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv30.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        ' The twenty history entries share Verlauf0's family, and ToolStripButton39 is given the
        ' same family.
        Verlauf0.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf1.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf2.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf3.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf4.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf5.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf6.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf7.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf8.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf9.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf10.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf11.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf12.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf13.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf14.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf15.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf16.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf17.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf18.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf19.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        ToolStripButton39.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        USBLink.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        networkLink.Font = New Drawing.Font(NavCDrv0.Font.Name, f)

        ' This group uses f1, so its text stays at 9 points or less even when the rest of the form
        ' grows to 11.
        ToolStripButton14.Font = New Drawing.Font(ToolStripButton14.Font.Name, f1)
        ToolStripButton15.Font = New Drawing.Font(ToolStripButton14.Font.Name, f1)
        ToolStripButton2.Font = New Drawing.Font(ToolStripButton2.Font.Name, f1)
        ToolStripLabel1.Font = New Drawing.Font(ToolStripLabel1.Font.Name, f1)
        ToolStripTextBox1.Font = New Drawing.Font(ToolStripTextBox1.Font.Name, f1)
        Label3.Font = New Drawing.Font(Label3.Font.Name, f1)
        ' The Form2 label copies Label3's family and the same capped size, so the two stay
        ' matched.
        Form2.Label3_Copy.Font = New Drawing.Font(Label3.Font.Name, f1)
        Label5.Font = New Drawing.Font(Label5.Font.Name, f1)
        Label6.Font = New Drawing.Font(Label6.Font.Name, f1)
        Label7.Font = New Drawing.Font(Label7.Font.Name, f1)

        ' Each layout button keeps its own family. Form2.viewMenuMeasure borrows
        ' Layout5ToolStripButton's family at the same size f.
        Layout0ToolStripButton.Font = New Drawing.Font(Layout0ToolStripButton.Font.Name, f)
        Layout1ToolStripButton.Font = New Drawing.Font(Layout1ToolStripButton.Font.Name, f)
        Layout2ToolStripButton.Font = New Drawing.Font(Layout2ToolStripButton.Font.Name, f)
        Layout3ToolStripButton.Font = New Drawing.Font(Layout3ToolStripButton.Font.Name, f)
        Layout4ToolStripButton.Font = New Drawing.Font(Layout4ToolStripButton.Font.Name, f)
        Layout5ToolStripButton.Font = New Drawing.Font(Layout5ToolStripButton.Font.Name, f)
        ToolStripButton40.Font = New Drawing.Font(ToolStripButton40.Font.Name, f)
        ToolStripButton41.Font = New Drawing.Font(ToolStripButton41.Font.Name, f)
        Form2.viewMenuMeasure.Font = New Drawing.Font(Layout5ToolStripButton.Font.Name, f)
        LesezeichenHinzufügenToolStripButton.Font = New Drawing.Font(LesezeichenHinzufügenToolStripButton.Font.Name, f)
        LesezeichenVerwaltenToolStripButton.Font = New Drawing.Font(LesezeichenVerwaltenToolStripButton.Font.Name, f)

        ' Each favourite entry and both status items keep their own family and only change size.
        Fav0.Font = New Drawing.Font(Fav0.Font.Name, f)
        Fav1.Font = New Drawing.Font(Fav1.Font.Name, f)
        Fav2.Font = New Drawing.Font(Fav2.Font.Name, f)
        Fav3.Font = New Drawing.Font(Fav3.Font.Name, f)
        Fav4.Font = New Drawing.Font(Fav4.Font.Name, f)
        Fav5.Font = New Drawing.Font(Fav5.Font.Name, f)
        Fav6.Font = New Drawing.Font(Fav6.Font.Name, f)
        Fav7.Font = New Drawing.Font(Fav7.Font.Name, f)
        Fav8.Font = New Drawing.Font(Fav8.Font.Name, f)
        Fav9.Font = New Drawing.Font(Fav9.Font.Name, f)
        Fav10.Font = New Drawing.Font(Fav10.Font.Name, f)
        Fav11.Font = New Drawing.Font(Fav11.Font.Name, f)
        Fav12.Font = New Drawing.Font(Fav12.Font.Name, f)
        Fav13.Font = New Drawing.Font(Fav13.Font.Name, f)
        Fav14.Font = New Drawing.Font(Fav14.Font.Name, f)
        Fav15.Font = New Drawing.Font(Fav15.Font.Name, f)
        Fav16.Font = New Drawing.Font(Fav16.Font.Name, f)
        Fav17.Font = New Drawing.Font(Fav17.Font.Name, f)
        Fav18.Font = New Drawing.Font(Fav18.Font.Name, f)
        Fav19.Font = New Drawing.Font(Fav19.Font.Name, f)
        Fav20.Font = New Drawing.Font(Fav20.Font.Name, f)
        Fav21.Font = New Drawing.Font(Fav21.Font.Name, f)
        Fav22.Font = New Drawing.Font(Fav22.Font.Name, f)
        Fav23.Font = New Drawing.Font(Fav23.Font.Name, f)
        Fav24.Font = New Drawing.Font(Fav24.Font.Name, f)
        Fav25.Font = New Drawing.Font(Fav25.Font.Name, f)
        Fav26.Font = New Drawing.Font(Fav26.Font.Name, f)
        Fav27.Font = New Drawing.Font(Fav27.Font.Name, f)
        Fav28.Font = New Drawing.Font(Fav28.Font.Name, f)
        Fav29.Font = New Drawing.Font(Fav29.Font.Name, f)
        Fav30.Font = New Drawing.Font(Fav30.Font.Name, f)
        Fav31.Font = New Drawing.Font(Fav31.Font.Name, f)
        Fav32.Font = New Drawing.Font(Fav32.Font.Name, f)
        Fav33.Font = New Drawing.Font(Fav33.Font.Name, f)
        Fav34.Font = New Drawing.Font(Fav34.Font.Name, f)
        Status1.Font = New Drawing.Font(Status1.Font.Name, f)
        Status2.Font = New Drawing.Font(Status2.Font.Name, f)

        ' The Form2 title gets size f, while the two Form1 titles get f + 1. The Form2 height is
        ' read only after its font has been set here, and that height is then copied to both Form1
        ' titles, so this line must stay before the height assignments.
        Form2.HeaderTitlePre.Font = New Drawing.Font(HeaderTitle1.Font.Name, f)
        HeaderTitle1.Font = New Drawing.Font(HeaderTitle1.Font.Name, f + 1)
        HeaderTitle2.Font = New Drawing.Font(HeaderTitle2.Font.Name, f + 1)
        HeaderTitle1.Height = Form2.HeaderTitlePre.Height
        HeaderTitle2.Height = Form2.HeaderTitlePre.Height

        ' All twelve nav buttons take nav1A's family. After the resize, Panel14 and Panel15 copy
        ' nav1F's height so the panels fit the buttons at their new size.
        nav1A.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav1B.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav1C.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav1D.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav1E.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav1F.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav2A.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav2B.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav2C.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav2D.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav2E.Font = New Drawing.Font(nav1A.Font.Name, f)
        nav2F.Font = New Drawing.Font(nav1A.Font.Name, f)
        Panel14.Height = nav1F.Height
        Panel15.Height = nav1F.Height

        ' ListView1 and ListView2 use r, the value before capping, while ListView3 and ListView4
        ' use the capped f. With a request of 20 the first two get 22 and the others get 13.
        ListView1.Font = New Drawing.Font(ListView1.Font.Name, r + 2)
        ListView2.Font = New Drawing.Font(ListView1.Font.Name, r + 2)
        ListView3.Font = New Drawing.Font(ListView1.Font.Name, f + 2)
        ListView4.Font = New Drawing.Font(ListView1.Font.Name, f + 2)
        ' Font is a reference type, so Form2.iconSizeMeasure receives the same Font instance as
        ' ListView1.
        Form2.iconSizeMeasure.Font = ListView1.Font
        ' Label1 takes Fav34's family, is set in bold at f + 6, and is then the source for
        ' Form2.quickviewPre's font and for DataGridView1's size.
        Label1.Font = New Drawing.Font(Fav34.Font.Name, f + 6, FontStyle.Bold)
        Label8.Font = New Drawing.Font(Label8.Font.Name, f + 1)
        editDescrLabel.Font = New Drawing.Font(editDescrLabel.Font.Name, f + 1)
        sizeNotice.Font = New Drawing.Font(sizeNotice.Font.Name, f + 1)
        Label9.Font = New Drawing.Font(Label9.Font.Name, f + 1)
        Label11.Font = New Drawing.Font(Label11.Font.Name, f + 1)
        Form2.quickviewPre.Font = Label1.Font
        ' The taskSel controls are resized before they are stacked below, so the layout uses their
        ' new heights.
        taskSel0.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        taskSel1.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        taskSel2.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        taskSel3.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        taskSel4.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        taskSel5.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        ' Each entry is placed 1.4 times the previous entry's height below that entry's top. With
        ' Top 10 and Height 20 the next Top is 38. Each step depends on the one before it, so the
        ' order must stay.
        taskSel1.Top = taskSel0.Top + (taskSel0.Height * 1.4)
        taskSel2.Top = taskSel1.Top + (taskSel1.Height * 1.4)
        taskSel3.Top = taskSel2.Top + (taskSel2.Height * 1.4)
        taskSel4.Top = taskSel3.Top + (taskSel3.Height * 1.4)
        taskSel5.Top = taskSel4.Top + (taskSel4.Height * 1.4)
        qTaskSel0.Font = New Drawing.Font(qTaskSel0.Font.Name, f + 1)
        qTaskSel1.Font = New Drawing.Font(qTaskSel0.Font.Name, f + 1)
        qTaskSel1.Left = qTaskSel0.Left + qTaskSel0.Width + Fix(qTaskSel1.Width * 0.33) 'edit1
        ' Label8 was just set to f + 1, so the rich text box ends up at f + 2.
        RichTextBox1.Font = New Drawing.Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
        DataGridView1.Font = New Drawing.Font(DataGridView1.Font.Name, Label1.Font.Size)
        ' qTaskSel1 is placed right after qTaskSel0, with a gap equal to qTaskSel0's left offset.
        ' With Left 5 and Width 80 the result is 90.
        qTaskSel1.Left = (qTaskSel0.Left * 2) + qTaskSel0.Width
        ' Label9 sits below sizeNotice, with a gap equal to its own new height.
        Label9.Top = sizeNotice.Top + sizeNotice.Height + Label9.Height
        ' Label11 sits 1.8 times Label9's height below Label9's top, and Fix truncates the offset.
        ' With Top 100 and Height 15 the result is 127.
        Label11.Top = Label9.Top + Fix(Label9.Height * 1.8)

    End Sub 'changed
End Class
