' Shows a lazily loaded folder tree rooted at a drive and, on a double-click or button press,
' writes the chosen folder into one of Form2's location boxes before calling Form1.EinlesenLokal.
' Each folder node with subfolders gets a single empty placeholder child so it shows an expand
' glyph. BeforeExpand replaces that placeholder with the real subfolders, and BeforeCollapse puts
' it back. Expanding or collapsing a node stores its path in nextDir and restarts Timer1. While
' Timer1 is still running, a double-click uses nextDir instead of the clicked node. Timer2 keeps
' the tree's font size in step with Form1.ListView1.
Imports System.IO

Public Class Form16
    ''' <summary>
    ''' Set to 1 by KeyDown when numeric-keypad plus is pressed on an already expanded node. The
    ''' next BeforeCollapse consumes it, cancels that collapse and resets it to 0.
    ''' </summary>
    Dim cancelAction = 0
    ''' <summary>
    ''' When 1, the next BeforeExpand only fills the node, without touching nextDir or Timer1, and
    ''' then clears the flag.
    ''' </summary>
    Dim firstExpansion As Object
    ''' <summary>
    ''' Path of the node most recently expanded or collapsed, always ending in a backslash.
    ''' </summary>
    Dim nextDir As String
    ''' <summary>
    ''' Holds the list view's font size as a String, compared with the live size through VB's
    ''' implicit conversion.
    ''' </summary>
    Dim oldFont As String
    Dim treeCurDir As String

    Public Sub initForm()
        On Error Resume Next
        nextDir = ""
        If Form2.lang.Text = "1" Then Me.Text = "Tree View"
        Me.Icon = Form1.Icon
        Me.BackColor = Form1.ListView1.BackColor
        TreeView1.BackColor = Form1.ListView1.BackColor
        TreeView1.ForeColor = Form1.ListView1.ForeColor
        ' Only the size is copied; the tree keeps its own font family.
        TreeView1.Font = New Font(TreeView1.Font.Name, Form1.ListView1.Font.Size)
        oldFont = Form1.ListView1.Font.Size
        Me.TopMost = False
        ImmerImVordergrundToolStripMenuItem.Checked = False
        ' A missing registry value reads as the default 0, which the menu toggle relies on when it
        ' deletes the setting.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 1 Then
            Me.TopMost = True
            ImmerImVordergrundToolStripMenuItem.Checked = True
        End If
        ' Centers this form over Form1, e.g. Left 100, Width 800 and own Width 300 give 100 + 400
        ' - 150 = 350.
        Me.Left = Form1.Left + Form1.Width / 2 - Me.Width / 2
        Me.Top = Form1.Top + Form1.Height / 2 - Me.Height / 2
        If Form2.lang.Text = "1" Then ImmerImVordergrundToolStripMenuItem.Text = "&Always on Top"
        Timer2.Enabled = True
        firstExpansion = 1
    End Sub

    Private Sub TreeView1_BeforeCollapse(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeCollapse
        On Error Resume Next
        If cancelAction = 1 Then
            cancelAction = 0
            e.Cancel = True
        Else
            ' Dropping the loaded children and restoring one placeholder keeps the expand glyph
            ' and forces the next expansion to reread the folder from disk.
            e.Node.Nodes.Clear()
            e.Node.Nodes.Add("")
            nextDir = e.Node.Tag.ToString
            If Strings.Right(nextDir, 1) = "\" Then
            Else
                nextDir += "\"
            End If
            ' Disabling and then re-enabling restarts Timer1's interval, so the double-click
            ' window counts from this event.
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub TreeView1_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        On Error Resume Next
        Dim dir As DirectoryInfo
        Dim diropts = 0
        ' diropts 0 hides hidden folders, both as children and when probing for grandchildren; 7
        ' shows everything.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then diropts = 7
        e.Node.Nodes.Clear()
        dir = New DirectoryInfo(e.Node.Tag.ToString)
        Dim tNode As TreeNode
        Dim hasSubDirs As Integer
        Dim subDir As DirectoryInfo
        For Each sub_dir As DirectoryInfo In dir.GetDirectories
            If diropts = 0 Then
                ' Jumps to the loop's Next, skipping this hidden folder entirely.
                If (File.GetAttributes(sub_dir.FullName) And FileAttributes.Hidden) = FileAttributes.Hidden Then GoTo 10
            End If
            tNode = New TreeNode
            tNode.Tag = sub_dir.FullName
            tNode.Text = sub_dir.Name
            hasSubDirs = 0
            ' Looks one level deeper only to decide whether the new node needs a placeholder
            ' child.
            subDir = New DirectoryInfo(sub_dir.FullName)
            If diropts = 7 Then
                If subDir.GetDirectories.Count > 0 Then hasSubDirs = 1
            Else
                Dim hasSubDirs_count As Integer = 0
                For Each sub_dir1 As DirectoryInfo In subDir.GetDirectories
                    If (File.GetAttributes(sub_dir1.FullName) And FileAttributes.Hidden) = FileAttributes.Hidden Then Continue For
                    hasSubDirs = 1
                    Exit For
                Next
            End If
            If hasSubDirs = 1 Then tNode.Nodes.Add("")
            ' Nodes with empty text are never added.
            If Len(tNode.Text) > 0 Then e.Node.Nodes.Add(tNode)
10:     Next
        ' The automatic root expansion is consumed here, so only later user expansions arm Timer1.
        If firstExpansion = 1 Then
            firstExpansion = 0
        Else
            nextDir = e.Node.Tag.ToString
            If Strings.Right(nextDir, 1) = "\" Then
            Else
                nextDir += "\"
            End If
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub TreeView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TreeView1.KeyDown
        On Error Resume Next
        ' Keys.Add is the numeric keypad plus key.
        If e.KeyCode = Keys.Add And TreeView1.SelectedNode.IsExpanded = True Then cancelAction = 1
        ' Expand raises BeforeExpand, which loads the children.
        If e.KeyCode = Keys.Space Then TreeView1.SelectedNode.Expand()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' The path is quoted so spaces in the install directory survive; Wait is False, so the
        ' form does not block.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe""", AppWinStyle.NormalFocus, False, -1)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub TreeView1_BeforeSelect(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        On Error Resume Next
        ' Records the path of the node about to be selected; Button1 uses it.
        treeCurDir = e.Node.Tag.ToString
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Nothing has been selected yet.
        If treeCurDir = "" Then Exit Sub
        ' Raises this window above others during the reload; the matching check at the end lowers
        ' it again unless the user setting keeps it on top.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 0 Then Me.TopMost = True
        ' Fenster "2" selects Location_b; any other value selects Location. In both cases a
        ' trailing backslash is ensured.
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = treeCurDir
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text += "\"
            End If
            Form1.EinlesenLokal()
        Else
            Form2.Location.Text = treeCurDir
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text += "\"
            End If
            Form1.EinlesenLokal()
        End If
        Me.Activate()
        TreeView1.Focus()
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 0 Then Me.TopMost = False
    End Sub

    Private Sub ImmerImVordergrundToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImmerImVordergrundToolStripMenuItem.Click
        On Error Resume Next
        ' Turning the option off deletes the value so it reads back as 0; turning it on stores 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 1 Then
            Me.TopMost = False
            ImmerImVordergrundToolStripMenuItem.Checked = False
            DeleteSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top")
        Else
            Me.TopMost = True
            ImmerImVordergrundToolStripMenuItem.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 1)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub NeuEinlesenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        On Error Resume Next
        ' Re-arms the flag so the root expansion below does not start Timer1.
        firstExpansion = 1
        TreeView1.Nodes.Clear()
        Dim node As TreeNode = New TreeNode
        If Form2.Fenster.Text = "2" Then
            ' Takes the first three characters as the drive root, e.g. "C:\Users\a\" gives "C:\".
            node.Text = Strings.Left(Form2.Location_b.Text, 3)
            node.Tag = Strings.Left(Form2.Location_b.Text, 3)
        Else
            node.Text = Strings.Left(Form2.Location.Text, 3)
            node.Tag = Strings.Left(Form2.Location.Text, 3)
        End If
        node.Nodes.Add("")
        TreeView1.Nodes.Add(node)
        ' Expanding the root triggers BeforeExpand, which fills in its folders.
        TreeView1.Nodes(0).Expand()
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 0 Then Me.TopMost = True
        ' A double-click also toggles the node. If Timer1 is enabled, that toggle just happened,
        ' so nextDir, which already ends in a backslash, is used. Otherwise the clicked node's
        ' path is used.
        If Timer1.Enabled = False Then
            If Form2.Fenster.Text = "2" Then
                Form2.Location_b.Text = e.Node.Tag.ToString
                If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
                Else
                    Form2.Location_b.Text += "\"
                End If
            Else
                Form2.Location.Text = e.Node.Tag.ToString
                If Strings.Right(Form2.Location.Text, 1) = "\" Then
                Else
                    Form2.Location.Text += "\"
                End If
            End If
        Else
            If Form2.Fenster.Text = "2" Then
                Form2.Location_b.Text = nextDir
            Else
                Form2.Location.Text = nextDir
            End If
        End If
        Form1.EinlesenLokal()
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 0 Then Me.TopMost = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot timer: the first tick closes the window in which a double-click reuses nextDir.
        Timer1.Enabled = False
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' The font is rebuilt only when the list view's size has changed.
        If oldFont = Form1.ListView1.Font.Size Then Exit Sub
        oldFont = Form1.ListView1.Font.Size
        TreeView1.Font = New Font(TreeView1.Font.Name, Form1.ListView1.Font.Size)
    End Sub

    Private Sub Form16_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' Stops the font polling once the window is closed.
        Timer2.Enabled = False
    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub
End Class
