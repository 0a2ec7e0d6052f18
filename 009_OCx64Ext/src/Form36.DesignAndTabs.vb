' Lets the user choose where to search: it fills ComboBox1 with drives and folders and takes
' folders from the Desktop and Documents links or a folder dialog. It colours the form from stored
' settings and switches between two search tabs. It also cancels a running search. Two values are
' shared across methods: selPath, which holds the chosen path, and activeColor, which is set in
' loadDesign and later used by the tab handlers to highlight the selected tab label. loadDesign
' must run before Label1, Label2 or search1 is used, or the highlight colour stays at its default.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds ComboBox1 with one entry per drive and preselects the drive whose letter matches
    ''' the first character of selPath; DriveWatcher collects the same entry texts joined with no
    ''' separator.
    ''' </summary>
    Sub EinlesenLaufwerke()
        ' Errors such as reading the label of a drive that is not ready are suppressed, and
        ' execution goes on with the following statement.
        On Error Resume Next
        DriveWatcher = ""
        Dim AddDrive As String
        ' Only the first character of selPath is kept, the drive letter, e.g. "C" from
        ' "C:\Users\".
        Dim custPath As String = Strings.Left(selPath, 1)
        Dim kurz As String
        Dim lang As String
        ' d is declared Object, so the loop counter and the Drives(d) lookups are late-bound.
        Dim d As Object
        Dim i As Integer = 0
        ComboBox1.Items.Clear()

        For d = 0 To My.Computer.FileSystem.Drives.Count - 1

            ' The root text is cut to its first two characters, e.g. "D:\" becomes "D:".
            AddDrive = Strings.Left(My.Computer.FileSystem.Drives(d).ToString, 2)
            ' Only drives with a label get the label appended and take part in the match, so an
            ' unlabelled drive is never preselected; if nothing matches, i stays 0.
            If Len(My.Computer.FileSystem.Drives(d).VolumeLabel) > 0 Then
                AddDrive = AddDrive & " [" & My.Computer.FileSystem.Drives(d).VolumeLabel & "]"
                lang = LCase(Strings.Left(AddDrive, 2))
                kurz = LCase(custPath)
                ' Both sides are lower-cased, so the match ignores case. Example: "D: [Data]"
                ' gives "d:", and selPath "d:\Work\" gives "d" & ":" = "d:", so i becomes that
                ' drive's index.
                If lang = kurz & ":" Then i = d
            End If

            DriveWatcher = DriveWatcher & AddDrive
            ComboBox1.Items.Add(AddDrive)

        Next
        ' An empty list makes this assignment fail, and the error is suppressed.
        ComboBox1.SelectedIndex = i

    End Sub
    ''' <summary>
    ''' Left click only: makes the Desktop folder the search path and selects it in ComboBox1.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        selPath = SpecialDirectories.Desktop

        ' A trailing backslash is added so the stored path has the same form as folder entries
        ' added by Button1 and LinkLabel2.
        If Strings.Right(selPath, 1) = "\" Then
        Else
            selPath = selPath & "\"
        End If

        Dim io As Integer = 0
        Dim i As Integer = 0
        ' The comparison is exact and case-sensitive. Drive entries such as "C:" or "C: [Label]"
        ' never equal a path ending in "\", so only a folder added earlier can prevent a second
        ' entry.
        For i = 0 To ComboBox1.Items.Count() - 1 'existierende Laufwerke durchgehen
            If ComboBox1.Items(i).ToString = selPath Then
                io = 1
            End If
        Next
        ' After this step the path is guaranteed to be in the list, so the next loop always finds
        ' it unless adding failed.
        If io = 0 Then ComboBox1.Items.Add(selPath)

        Dim c As Integer = 0
        For c = 0 To ComboBox1.Items.Count() - 1
            If ComboBox1.Items(c).ToString = selPath Then
                ComboBox1.SelectedIndex = c
                ' selPath is read back from the selected item, which has the same text, so it
                ' keeps its trailing backslash.
                selPath = ComboBox1.SelectedItem.ToString
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the folder dialog at the current selPath. On OK the chosen folder goes through the
    ''' same normalise, add-if-missing and select steps as the links. On Cancel nothing changes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        FolderBrowserDialog1.SelectedPath = selPath

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            selPath = FolderBrowserDialog1.SelectedPath
            If Strings.Right(selPath, 1) = "\" Then
            Else
                selPath = selPath & "\"
            End If

            Dim io As Integer = 0
            Dim i As Integer = 0
            For i = 0 To ComboBox1.Items.Count() - 1 'existierende Laufwerke durchgehen
                If ComboBox1.Items(i).ToString = selPath Then
                    io = 1
                End If
            Next
            If io = 0 Then ComboBox1.Items.Add(selPath)

            Dim c As Integer = 0
            For c = 0 To ComboBox1.Items.Count() - 1
                If ComboBox1.Items(c).ToString = selPath Then
                    ComboBox1.SelectedIndex = c
                    selPath = ComboBox1.SelectedItem.ToString
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same as LinkLabel1, but uses the Documents folder.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        selPath = SpecialDirectories.MyDocuments

        If Strings.Right(selPath, 1) = "\" Then
        Else
            selPath = selPath & "\"
        End If


        Dim io As Integer = 0
        Dim i As Integer = 0
        For i = 0 To ComboBox1.Items.Count() - 1 'existierende Laufwerke 
            If ComboBox1.Items(i).ToString = selPath Then
                io = 1
            End If
        Next
        If io = 0 Then ComboBox1.Items.Add(selPath)

        Dim c As Integer = 0
        For c = 0 To ComboBox1.Items.Count() - 1
            If ComboBox1.Items(c).ToString = selPath Then
                ComboBox1.SelectedIndex = c
                selPath = ComboBox1.SelectedItem.ToString
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies colours from the "Operation Center x64 Platform" settings. Four RGB triplets are
    ''' read with the defaults 38, 38, 42. The "Design" value (default "Dunkelgrau") and
    ''' "No_Blue_Borders" choose the text colours and activeColor.
    ''' </summary>
    Sub loadDesign()
        On Error Resume Next

        ' The values come back as strings and are converted implicitly in Color.FromArgb. A
        ' non-numeric value or one outside 0–255 throws, the error is suppressed, and that control
        ' keeps its previous colour.
        Dim colorRs As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim colorGs As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim colorBs As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)

        Dim colorRs2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", 38)
        Dim colorGs2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", 38)
        Dim colorBs2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", 42)

        Dim colorRs3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim colorGs3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim colorBs3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)

        Dim colorRs0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim colorGs0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim colorBs0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)

        ' The plain triplet colours the form, the list and searchBackground. The "0" triplet
        ' colours the separator lines, and the "3" triplet colours the panels.
        Me.BackColor = Color.FromArgb(colorRs, colorGs, colorBs)
        ListView1.BackColor = Color.FromArgb(colorRs, colorGs, colorBs)

        Line1.BackColor = Color.FromArgb(colorRs0, colorGs0, colorBs0)
        Line2.BackColor = Color.FromArgb(colorRs0, colorGs0, colorBs0)
        Line3.BackColor = Color.FromArgb(colorRs0, colorGs0, colorBs0)
        Line4.BackColor = Color.FromArgb(colorRs0, colorGs0, colorBs0)




        ' Dark designs get a light list text. Under "Schwarz", No_Blue_Borders 2 gives green, 1
        ' gives orange and 0 gives blue. Any other value leaves ForeColor unchanged.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            ListView1.BackColor = Color.FromArgb(colorRs, colorGs, colorBs)

            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    ListView1.ForeColor = Color.FromArgb(16, 201, 47)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Color.FromArgb(234, 148, 49)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                    ListView1.ForeColor = Color.FromArgb(73, 134, 255)
                End If
            Else
                ' For "Dunkelgrau", No_Blue_Borders 1 gives pure white and any other value gives
                ' an off-white.
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Color.White
                Else
                    ListView1.ForeColor = Color.FromArgb(248, 248, 255)
                End If
            End If


        End If

        Panel1.BackColor = Color.FromArgb(colorRs3, colorGs3, colorBs3)
        Panel2.BackColor = Color.FromArgb(colorRs3, colorGs3, colorBs3)
        searchBackground.BackColor = Color.FromArgb(colorRs, colorGs, colorBs)

        ' The tab labels start with the panel colour, so none looks selected until a tab handler
        ' sets activeColor on one of them.
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = Panel1.BackColor

        ' activeColor is the highlight for the selected tab label. Under "Schwarz", a
        ' No_Blue_Borders value other than 0–2 leaves activeColor as it was.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Then
            activeColor = Color.FromArgb(240, 240, 240)
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                activeColor = Color.FromArgb(82, 88, 94)
            Else
                activeColor = Color.FromArgb(106, 126, 181)
            End If
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            activeColor = Color.FromArgb(209, 211, 214)
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                activeColor = Color.FromArgb(0, 66, 13) 'Green
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                activeColor = Color.FromArgb(71, 44, 1) 'Orange
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                activeColor = Color.FromArgb(30, 37, 86) 'Blue
            End If
        Else
            activeColor = Color.FromArgb(208, 208, 208)
        End If

        ' "Pastellfarben" and "Sandstein" first reach the Else branch and get 208, 208, 208; these
        ' lines then overwrite that value.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Then activeColor = Color.FromArgb(249, 191, 189)
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then activeColor = Color.FromArgb(247, 237, 227)

        Label1.BackColor = activeColor

        Label11.BackColor = activeColor
        Label12.BackColor = activeColor


        searchBackground.Image = Lupe.Image

        ' Only the dark designs "Dunkelgrau", "Blau" and "Schwarz" switch labels, check boxes and
        ' links to light colours. Other designs keep the designer colours.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White
            Label8.ForeColor = Color.White
            Label9.ForeColor = Color.White
            Label11.ForeColor = Color.White
            Label12.ForeColor = Color.White
            Label13.ForeColor = Color.White
            Label15.ForeColor = Color.White
            Label16.ForeColor = Color.White
            Label17.ForeColor = Color.White
            CheckBox1.ForeColor = Color.White
            CheckBox2.ForeColor = Color.White
            CheckBox3.ForeColor = Color.White
            CheckBox4.ForeColor = Color.White
            CheckBox5.ForeColor = Color.White


            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
        End If

        Line1.ForeColor = Color.FromArgb(colorRs0, colorGs0, colorBs0)

        ' Separator thickness is copied from Form1.lineMeasure. Line1 and Line2 take its height
        ' and Line3 and Line4 take its width.
        Line1.Height = Form1.lineMeasure.Height
        Line2.Height = Form1.lineMeasure.Height
        Line3.Width = Form1.lineMeasure.Width
        Line4.Width = Form1.lineMeasure.Width

    End Sub


    ''' <summary>
    ''' Left click only: the cancel label stops the running search through gotoCancel.
    ''' </summary>
    Private Sub Label11_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label11.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        gotoCancel()
    End Sub

    ''' <summary>
    ''' Sets the stop signals first: abbruch here and the text "1" in Form3.CancelSearch. Then it
    ''' hides the index view and the cancel label and shows the tab labels again.
    ''' </summary>
    Sub gotoCancel()
        On Error Resume Next

        abbruch = 1
        Form3.CancelSearch.Text = "1"

        indexPanel.Visible = False
        Label11.Visible = False

        Label1.Visible = True
        Label2.Visible = True
        Label13.Visible = True
        Label15.Visible = True

    End Sub


    ''' <summary>
    ''' Opens the file-name search tab. The click is ignored while ProgressBar1 is visible, so tabs
    ''' cannot switch during a running search.
    ''' </summary>
    Private Sub Label1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        If ProgressBar1.Visible = True Then
            Exit Sub
        End If

        ' abbruchIndex is set to 1 and indexPanel is hidden, leaving the index view.
        abbruchIndex = 1


        indexPanel.Visible = False

        ' Only Label1 gets activeColor; the other tab labels go back to the panel colour.
        Label1.BackColor = activeColor
        Label2.BackColor = Panel1.BackColor

        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = Panel1.BackColor


        ÖffnenmitToolStripMenuItem.Visible = True
        ' File actions are offered in the context menu, and the shortcut and bookmark entries are
        ' hidden.
        KopierenToolStripMenuItem.Visible = True
        LöschenToolStripMenuItem.Visible = True
        UmbenennenToolStripMenuItem.Visible = True

        VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = False
        AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Visible = False


        infoPanel.Visible = False

        ' These fields are re-enabled because search1 disables them for the description tab.
        CheckBox1.Enabled = True
        Label4.Enabled = True
        Label7.Enabled = True
        Label8.Enabled = True
        Label9.Enabled = True
        TextBox2.Enabled = True
        TextBox3.Enabled = True
        TextBox4.Enabled = True

        ' Form1.lang "1" selects the English prompt; any other value selects German.
        If Form1.lang.Text = "1" Then
            Label3.Text = "File name contains (e.g. " & Chr(34) & "Vacation" & Chr(34) & ", " & Chr(34) & "*.txt" & Chr(34) & "):"
        Else
            Label3.Text = "Dateiname enthält (z. B. " & Chr(34) & "Urlaub" & Chr(34) & ", " & Chr(34) & "*.txt" & Chr(34) & "):"
        End If


        ListView1.Visible = False
        searchBackground.Visible = True
        ' Panel1 is stretched to heightFull's height. Button2 becomes the AcceptButton, so
        ' pressing Enter in the fields presses Button2.
        Panel1.Height = heightFull.Height
        makeFieldsVisible()
        AcceptButton = Button2
        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Opens the description search tab with the same steps as Label1_MouseDown, including the
    ''' ProgressBar1 check. search1 then disables the fields this tab does not use.
    ''' </summary>
    Private Sub Label2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        If ProgressBar1.Visible = True Then
            Exit Sub
        End If

        abbruchIndex = 1

        indexPanel.Visible = False

        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = activeColor

        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = Panel1.BackColor


        ÖffnenmitToolStripMenuItem.Visible = True
        KopierenToolStripMenuItem.Visible = True
        LöschenToolStripMenuItem.Visible = True
        UmbenennenToolStripMenuItem.Visible = True

        VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = False
        AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Visible = False

        infoPanel.Visible = False

        ListView1.Visible = False
        searchBackground.Visible = True
        Panel1.Height = heightFull.Height
        makeFieldsVisible()
        AcceptButton = Button2

        search1()


    End Sub


    ''' <summary>
    ''' Shows the shared search inputs for both tabs. CheckBox3 to CheckBox5 are not touched here.
    ''' </summary>
    Sub makeFieldsVisible()
        On Error Resume Next

        Button1.Visible = True
        Button2.Visible = True
        CheckBox1.Visible = True
        CheckBox2.Visible = True
        ComboBox1.Visible = True
        ComboBox2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        LinkLabel1.Visible = True
        LinkLabel2.Visible = True
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        TextBox4.Visible = True
    End Sub
    ''' <summary>
    ''' Switches the inputs to description search. Only TextBox1 stays active; CheckBox1, Label4,
    ''' Label7 to Label9 and TextBox2 to TextBox4 are disabled. Label1_MouseDown enables them again.
    ''' </summary>
    Sub search1()
        On Error Resume Next

        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = activeColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = Panel1.BackColor


        CheckBox1.Enabled = False
        Label4.Enabled = False
        Label7.Enabled = False
        Label8.Enabled = False
        Label9.Enabled = False
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        TextBox4.Enabled = False

        ' Form1.lang "1" selects the English prompt; any other value selects German.
        If Form1.lang.Text = "1" Then
            Label3.Text = "Description contains:"
        Else
            Label3.Text = "Beschreibung enthält:"
        End If

        TextBox1.Focus()

    End Sub
End Class
