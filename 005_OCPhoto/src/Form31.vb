''' <summary>
''' Shows a folder tree in its own window and passes the chosen folder back by writing it to
''' Form4.Location and calling Form3.EinlesenLokal. Each node's Tag holds its full path. Subfolders
''' are read only when a node expands, and an empty-text child stands in for unread content so the
''' expand glyph appears. Expanding or collapsing stores the node's path in nextDir and restarts
''' Timer2, so a double-click while Timer2 runs opens that stored path. initForm and a reload set
''' firstExpansion to 1, so the root expansion that follows them records nothing.
''' </summary>
Public Class Form31

    ''' <summary>
    ''' One-shot flag: 1 makes the next BeforeCollapse cancel itself and reset to 0.
    ''' </summary>
    Dim cancelAction = 0
    Dim nextDir As String
    Dim oldDesign As String
    Dim oldFont As String
    ''' <summary>
    ''' Stays 1 until the next BeforeExpand finishes listing; that expansion then skips recording
    ''' nextDir and restarting Timer2.
    ''' </summary>
    Dim firstExpansion
    ''' <summary>
    ''' Full path of the node most recently selected, set in BeforeSelect and used by Button1; empty
    ''' until a node is selected.
    ''' </summary>
    Dim treeCurDir As String


    Public Sub initForm()

        On Error Resume Next

        Me.Icon = Form3.Icon
        Me.BackColor = Form3.Panel9.BackColor
        TreeView1.BackColor = Form3.Panel9.BackColor

        ' Dark designs get a light text colour, with the Schwarz design choosing an accent by
        ' No_Blue_Borders (0, 1 or 2); any other design uses black.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 2 Then TreeView1.ForeColor = Color.FromArgb(16, 201, 47)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 1 Then TreeView1.ForeColor = Color.FromArgb(234, 148, 49)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 0 Then TreeView1.ForeColor = Color.FromArgb(73, 134, 255)
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 1 Then TreeView1.ForeColor = Color.White Else TreeView1.ForeColor = Color.FromArgb(248, 248, 255)
            End If
        Else
            TreeView1.ForeColor = Color.Black
        End If

        ' Records the current size so Timer3 rebuilds the font only after it changes.
        oldFont = Form4.fmaxCopy.Text
        firstExpansion = 1
        nextDir = ""

    End Sub

    Private Sub TreeView1_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles TreeView1.BeforeCollapse

        On Error Resume Next

        ' Consumes the flag set in KeyDown, so only one collapse is blocked.
        If cancelAction = 1 Then
            cancelAction = 0
            e.Cancel = True
            Return
        End If

        ' Drops the loaded children and restores the placeholder, so the next expand rereads the
        ' folder from disk.
        e.Node.Nodes.Clear()
        e.Node.Nodes.Add("")

        nextDir = e.Node.Tag.ToString
        ' Ensures a trailing backslash: C:\Users becomes C:\Users\, while C:\ is left as is.
        If Strings.Right(nextDir, 1) = "\" Then Else nextDir = nextDir & "\"

        ' Disabling then enabling restarts the interval; while the timer runs, a double-click uses
        ' nextDir.
        Timer2.Enabled = False
        Timer2.Enabled = True

    End Sub

    Private Sub TreeView1_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand


        On Error Resume Next

        ' 7 means hidden folders are listed (Show_Hidden = 1); 0 filters them out.
        Dim hidden = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", "0") = 1 Then hidden = 7


        ' Removes the placeholder or earlier children before listing the folder.
        e.Node.Nodes.Clear()

        Dim curDir As IO.DirectoryInfo = New IO.DirectoryInfo(e.Node.Tag.ToString)

        For Each subDir As IO.DirectoryInfo In curDir.GetDirectories

            If hidden = 0 Then
                ' Jumps to the Next label, skipping this hidden folder.
                If (IO.File.GetAttributes(subDir.FullName) And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then GoTo 10
            End If

            Dim newNode = New TreeNode
            newNode.Tag = subDir.FullName

            newNode.Text = subDir.Name

            ' Decides whether the child gets a placeholder: with hidden folders shown any
            ' subfolder counts, otherwise only a non-hidden one does.
            Dim hasSubDir = 0
            Dim checked As New IO.DirectoryInfo(subDir.FullName)
            If hidden = 7 Then

                If checked.GetDirectories.Count > 0 Then hasSubDir = 1

            Else

                Dim NumHid = 0
                For Each subSubDir As IO.DirectoryInfo In checked.GetDirectories

                    If (IO.File.GetAttributes(subSubDir.FullName) And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then Else hasSubDir = 1 : Exit For

                Next

            End If

            If hasSubDir = 1 Then newNode.Nodes.Add("")
            ' Nodes with empty text are never added, so only placeholders have empty text.
            If Len(newNode.Text) > 0 Then e.Node.Nodes.Add(newNode)

10:     Next

        ' The root expansion after initForm or a reload is not recorded as a target for
        ' double-click.
        If firstExpansion = 1 Then firstExpansion = 0 : Exit Sub

        nextDir = e.Node.Tag.ToString
        If Strings.Right(nextDir, 1) = "\" Then Else nextDir = nextDir & "\"

        Timer2.Enabled = False
            Timer2.Enabled = True


    End Sub

    Private Sub Form31_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        On Error Resume Next

        Form3.setTreeView()

    End Sub

    Private Sub Form31_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate

        On Error Resume Next

        Form3.unSetTreeView()

    End Sub

    Private Sub Form31_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next

        Timer3.Enabled = False
        Form3.unSetTreeView()
        Timer1.Enabled = False

    End Sub

    Private Sub Form31_Load(sender As Object, e As EventArgs) Handles Me.Load

        On Error Resume Next

        If Form4.lang.Text = "1" Then Me.Text = "Tree View"

        ' The tree font is two points larger than Form4.fmaxCopy, e.g. 10 gives 12.
        TreeView1.Font = New Font(TreeView1.Font.Name, CInt(Form4.fmaxCopy.Text) + 2)

        ImmerImVordergrundToolStripMenuItem.Checked = False
        ' Only a stored value of 1 turns on always-on-top; any other value leaves the window
        ' normal.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", "0") = 1 Then Me.TopMost = True : ImmerImVordergrundToolStripMenuItem.Checked = True
        If Form4.lang.Text = "1" Then ImmerImVordergrundToolStripMenuItem.Text = "&Always on Top"

        Timer3.Enabled = True


    End Sub

    Private Sub TreeView1_KeyDown(sender As Object, e As KeyEventArgs) Handles TreeView1.KeyDown

        On Error Resume Next

        ' Arms cancelAction so the next collapse is cancelled once.
        If e.KeyCode = Keys.Add And TreeView1.SelectedNode.IsExpanded = True Then
            cancelAction = 1
        End If


        ' Space expands the selected node, which runs BeforeExpand and loads its subfolders.
        If e.KeyCode = Keys.Space Then TreeView1.SelectedNode.Expand()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        On Error Resume Next

        ' Compares the last seen design name with the setting; only a change repaints the
        ' background.
        If oldDesign = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") Then Exit Sub
        Me.BackColor = Form3.Panel9.BackColor
        TreeView1.BackColor = Form3.Panel9.BackColor
        oldDesign = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")

    End Sub

    Private Sub Form31_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

        On Error Resume Next

        ' Saves the size only in the normal state, so maximized or minimized bounds are not
        ' stored.
        If Me.WindowState = FormWindowState.Normal Then SaveSetting("Operation Center x64 Platform", "Settings", "Tree_Width", CStr(Me.Width)) : SaveSetting("Operation Center x64 Platform", "Settings", "Tree_height", CStr(Me.Height))

    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click

        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        ' Starts the help program from the application folder with topic 50, or 50EN when
        ' Form4.lang is 1.
        If Form4.lang.Text = "1" Then Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 50EN", AppWinStyle.NormalFocus) Else Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 50", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        On Error Resume Next

        If treeCurDir = "" Then Exit Sub

        ' Cursor-Reihenfolge warum auch immer aufgrund alter Aera: Einlesen, Aktivierung, Fokus.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", "0") = 0 Then Me.TopMost = True

        ' The selected path goes to Form4.Location, with a trailing backslash added before Form3
        ' reads it.
        Form4.Location.Text = treeCurDir

        If Strings.Right(Form4.Location.Text, 1) = "\" Then Else Form4.Location.Text = Form4.Location.Text & "\"
        Form3.EinlesenLokal()
        Me.Activate()
        TreeView1.Focus()

        ' Restores normal stacking only when the always-on-top setting is off.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", "0") = 0 Then Me.TopMost = False

    End Sub

    Private Sub ImmerImVordergrundToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImmerImVordergrundToolStripMenuItem.Click

        On Error Resume Next

        ' Toggles the setting; turning it off deletes the key instead of storing 0, so
        ' GetSetting's default 0 applies afterwards.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", "0") = 1 Then Me.TopMost = False : ImmerImVordergrundToolStripMenuItem.Checked = False : DeleteSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top") Else Me.TopMost = True : ImmerImVordergrundToolStripMenuItem.Checked = True : SaveSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", "1")

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        On Error Resume Next

        Me.Close()

    End Sub


    Private Sub TreeView1_BeforeSelect(sender As Object, e As TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect

        On Error Resume Next

        treeCurDir = e.Node.Tag.ToString

    End Sub

    Private Sub NeuEinlesenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem.Click

        On Error Resume Next

        TreeView1.Nodes.Clear()
        firstExpansion = 1

        Dim newNode As TreeNode
        newNode = New TreeNode

        ' For search results the location text is not a path, so the root is taken from the first
        ' listed file, e.g. D:\ from D:\Data\a.txt.
        If Form4.Location.Text = "Suchergebnis" Then
            newNode.Text = Strings.Left(Form4.Dateien.Items(0).ToString, 3)
            newNode.Tag = Strings.Left(Form4.Dateien.Items(0).ToString, 3)
        Else
            newNode.Text = Strings.Left(Form4.Location.Text, 3)
            newNode.Tag = Strings.Left(Form4.Location.Text, 3)
        End If

        ' Placeholder child so the root shows an expand glyph before any folder is read.
        newNode.Nodes.Add("")
        TreeView1.Nodes.Add(newNode)

        ' Expanding the root runs BeforeExpand, and firstExpansion keeps it from setting nextDir.
        TreeView1.Nodes(0).Expand()


    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick

        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", "0") = 0 Then Me.TopMost = True

        ' While Timer2 runs, an expand or collapse was just recorded, so nextDir (already ending
        ' in a backslash) is used; otherwise the clicked node's Tag is used.
        If Timer2.Enabled = False Then

            Form4.Location.Text = e.Node.Tag.ToString
            If Strings.Right(Form4.Location.Text, 1) = "\" Then Else Form4.Location.Text = Form4.Location.Text & "\"

        Else

            Form4.Location.Text = nextDir

        End If

        Form3.EinlesenLokal()
        ' Restores normal stacking only when the always-on-top setting is off.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", "0") = 0 Then Me.TopMost = False

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        On Error Resume Next

        ' A single tick ends the period in which double-clicks use nextDir.
        Timer2.Enabled = False

    End Sub

    Public Sub checkTopMost()

        On Error Resume Next

        ' Drops TopMost unless always-on-top is set, then brings the window forward.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", "0") = 0 Then Me.TopMost = False
        Me.Activate()

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

        On Error Resume Next

        ' Polls Form4.fmaxCopy and rebuilds the font only when its text has changed.
        If oldFont = Form4.fmaxCopy.Text Then Exit Sub

        oldFont = Form4.fmaxCopy.Text
        TreeView1.Font = New Font(TreeView1.Font.Name, CInt(Form4.fmaxCopy.Text) + 2)

    End Sub

End Class
