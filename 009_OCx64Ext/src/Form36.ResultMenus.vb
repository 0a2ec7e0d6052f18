' Switches the search form into indexed-search mode and handles the context-menu actions on a
' found file: viewing, editing and help. Viewing shows image files in Form2. For JPEG, PNG and
' TIFF it first asks the helper executable for an orientation code, passing the request and the
' reply through registry settings under "Temporary". It then rotates the image to match. Editing
' and viewing of other files go to external executables. search3 may hand control to Form53 to
' rebuild the search index before the user searches.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    Sub search3()
        On Error Resume Next
        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = Panel1.BackColor
        ' The label shown in activeColor marks the active mode, and the other three take the panel
        ' colour, so only one label stands out.
        Label15.BackColor = activeColor
        Button1.Visible = False
        Button2.Visible = False
        CheckBox1.Visible = False
        CheckBox2.Visible = False
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False
        ' All option controls are hidden and indexPanel is shown. The panel height is then set to
        ' 2.8 times the reduced height, with the fraction dropped by Fix.
        indexPanel.Visible = True
        Panel1.Height = Fix(heightReduced.Height * 2.8)
        ' When the stored "$$$" value equals this exact string, the search is not run. The user
        ' gets a message, a browser page is opened, and the application exits.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            Dim helper As Object
            Dim total As Long
            Randomize(Now.Millisecond + Now.Second + Now.Day + Now.Hour)
            ' total is a random ten-digit number from 2000000000 up to, but not including,
            ' 3000000000.
            total = 2000000000 + Fix(Rnd() * 1000000000)
            ' Takes the third digit of total, then its last digit, then appends "1". For total
            ' 2456789013 that gives "5", "3" and "531", so helper becomes 531 and then 546 after
            ' adding 15.
            helper = Int(Strings.Right(Strings.Left(total.ToString, 3), 1) & Strings.Right(total.ToString, 1) & "1")
            helper = helper + 15
            If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                MsgBox("This function is not available in the SE version.", vbInformation, "Show Photos")
                ' If Longer_Timeout is 9, the application exits without opening the browser.
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                    Application.Exit()
                    Exit Sub
                End If
                Cursor = Cursors.WaitCursor
                ' Both numbers go into the query string. The page is opened through explorer in
                ' the user's default browser, and the call does not wait for it.
                Shell("explorer " & Chr(34) & "https://www.vendor.example/operationcenter/upgradeoffer.php?update=" & total.ToString & "&sec=" & helper.ToString & Chr(34), AppWinStyle.NormalFocus, False)
                Cursor = Cursors.Arrow
                Application.Exit()
            Else
                MsgBox("Diese Funktion ist in der SE-Version nicht verfügbar.", vbInformation, "Fotoverwaltung")
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                    Application.Exit()
                    Exit Sub
                End If
                Cursor = Cursors.WaitCursor
                Shell("explorer " & Chr(34) & "https://www.vendor.example/operationcenter/upgradeangebot.php?update=" & total.ToString & "&sec=" & helper.ToString & Chr(34), AppWinStyle.NormalFocus, False)
                Cursor = Cursors.Arrow
                Application.Exit()
            End If
            Exit Sub
        End If
        TextBox5.Focus()
        ' If the index temp file is missing, the index is always built. If it exists, the build is
        ' skipped only when Search_Index_Date equals today's DateString.
        If My.Computer.FileSystem.FileExists(WorkDir & "~indexedsearch.tmp") Then
        Else
            GoTo 55
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date", "") = DateString Then
            GoTo 60
        End If
55:
        ' Form53 is initialised and its timer enabled before ShowDialog, so the index work starts
        ' while the modal dialog is open and blocks this form until it closes.
        Form53.initForm()
        Form53.Timer1.Enabled = True
        Form53.ShowDialog()
60:
    End Sub
    Private Sub BetrachtenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BetrachtenToolStripMenuItem.Click
        On Error Resume Next
        ' Nothing happens while ProgressBar1 is visible, that is, while a long operation is still
        ' showing progress.
        If ProgressBar1.Visible Then
            Exit Sub
        End If
        ' dba becomes 1 when the selected file name ends in one of the image extensions that GDI+
        ' can load. The check is case-insensitive because of LCase.
        Dim dba As Integer = 0
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then
            dba = 1
        End If
        If dba = 1 Then
            Dim vorgang As Integer = 0
            ' Only JPEG, PNG and TIFF files get an orientation check. For all other images vorgang
            ' stays 0, and they are shown unrotated.
            If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Or LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Or LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Or LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Or LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Or LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then
                ' The old result is deleted first so that the polling loop below cannot mistake a
                ' stale value for the reply. The full path is then stored for the helper to read.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text)
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" " & Strings.Chr(47) & "chkorientation", AppWinStyle.Hide)
                ' tim is the current time in milliseconds since a fixed epoch. It sets the polling
                ' deadline.
                Dim tim As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
waitre:
                ' The loop busy-polls the registry. 99999 is the sentinel for "no answer yet". It
                ' stops as soon as a real value appears or 5000 ms have passed.
                If GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999 Then
                Else
                    GoTo ende
                End If
                If (tim + 5000) < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                    GoTo ende
                End If
                GoTo waitre
ende:
                ' After a timeout the setting is still deleted, so the default 0 applies and no
                ' rotation is done.
                vorgang = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
            End If
            ' The folder is in sub-item 1 and the file name in the item text. The two are joined
            ' to form the full path.
            Dim pictureStream As New System.IO.FileStream(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, IO.FileMode.Open, IO.FileAccess.Read)
            Dim bitm As New Bitmap(Image.FromStream(pictureStream).Width, Image.FromStream(pictureStream).Height)
            ' GIFs are redrawn into a new bitmap of the same size, and other formats are copied
            ' with New Bitmap. In both cases tempField holds its own bitmap before the stream is
            ' closed below.
            If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then
                Using graph As Graphics = Graphics.FromImage(bitm)
                    graph.DrawImage(Image.FromStream(pictureStream), 0, 0, bitm.Width, bitm.Height)
                End Using
                Form1.tempField.Image = bitm.Clone
            Else
                Form1.tempField.Image = New Bitmap(Image.FromStream(pictureStream))
            End If
            pictureStream.Close()
            ' drawr stays 1 unless one of the rotations below has already set Form2's image. In
            ' that case the unrotated copy is used.
            Dim drawr As Integer = 1
            If vorgang = 3 Then
                ' The three points are where the source's upper-left, upper-right and lower-left
                ' corners land. Here they go to bottom-right, bottom-left and top-right, which
                ' turns the image 180° at the same size.
                Dim destinationPoints() As Point = New Point() {New Point(Form1.tempField.Image.Width, Form1.tempField.Image.Height), New Point(0, Form1.tempField.Image.Height), New Point(Form1.tempField.Image.Width, 0)}
                Dim rotatedBmp As New Bitmap(Form1.tempField.Image.Width, Form1.tempField.Image.Height)
                Using nubm As Graphics = Graphics.FromImage(rotatedBmp)
                    nubm.DrawImage(Form1.tempField.Image, destinationPoints)
                End Using
                Form2.PictureBox1.Image = rotatedBmp
                drawr = 0
            End If
            If vorgang = 6 Then
                ' The source's top edge is placed down the right side, so the image turns 90°
                ' clockwise. Width and height swap, so a 400×300 image becomes 300×400, with its
                ' upper-left corner at (300,0).
                Dim destinationPoints() As Point = New Point() {New Point(Form1.tempField.Image.Height, 0), New Point(Form1.tempField.Image.Height, Form1.tempField.Image.Width), New Point(0, 0)}
                Dim rotatedBmp As New Bitmap(Form1.tempField.Image.Height, Form1.tempField.Image.Width)
                Using nubm As Graphics = Graphics.FromImage(rotatedBmp)
                    nubm.DrawImage(Form1.tempField.Image, destinationPoints)
                End Using
                Form2.PictureBox1.Image = rotatedBmp
                drawr = 0
            End If
            If vorgang = 8 Or vorgang = 9 Then
                ' The source's upper-left lands at bottom-left and its upper-right at top-left, so
                ' the image turns 90° counter-clockwise into a bitmap with width and height
                ' swapped. Codes 8 and 9 are handled the same way.
                Dim destinationPoints() As Point = New Point() {New Point(0, Form1.tempField.Image.Width), New Point(0, 0), New Point(Form1.tempField.Image.Height, Form1.tempField.Image.Width)}
                Dim rotatedBmp As New Bitmap(Form1.tempField.Image.Height, Form1.tempField.Image.Width)
                Using nubm As Graphics = Graphics.FromImage(rotatedBmp)
                    nubm.DrawImage(Form1.tempField.Image, destinationPoints)
                End Using
                Form2.PictureBox1.Image = rotatedBmp
                drawr = 0
            End If
            If drawr = 1 Then
                Form2.PictureBox1.Image = Form1.tempField.Image.Clone
            End If
            Form2.initForm()
            ' A value of "1" in Form1.lang selects English menu captions. Otherwise the German
            ' designer texts remain. Dir with these attribute flags returns the bare file name,
            ' which is then used for the window title.
            If Form1.lang.Text = "1" Then
                Form2.Text = Dir(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " - View"
                Form2.InDieZwischenablagekopierenToolStripMenuItem.Text = "&Copy to Clipboard"
                Form2.OriginalgrößeToolStripMenuItem.Text = "&Original Size"
                Form2.BildfüllendToolStripMenuItem.Text = "&Fill"
                Form2.AnBildschirmAnpassenToolStripMenuItem.Text = "&Autosize"
            Else
                Form2.Text = Dir(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " - Betrachten"
            End If
            Me.Cursor = Cursors.Arrow
            Form2.ShowDialog()
        Else
            Cursor = Cursors.WaitCursor
            ' Files that are not images open in OCEdit. The path follows the quoted exe and is
            ' directly followed by "/v", with no separator.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & "/v", AppWinStyle.NormalFocus)
            Cursor = Cursors.Arrow
        End If
    End Sub
    Private Sub BearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        If ProgressBar1.Visible Then
            Exit Sub
        End If
        ' Editing is blocked when the stored "$$$" value still equals its own default and the Day
        ' setting is above 21. A missing Day reads as 22, so it counts as past the limit.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
                Exit Sub
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Information, "Operation Center")
                Exit Sub
            End If
        End If
        Dim dba As Integer = 0
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then
            dba = 1
        End If
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then
            dba = 1
        End If
        Cursor = Cursors.WaitCursor
        ' Internal_Editor defaults to 1. With it, images go to the helper with "/peditor" written
        ' directly before the path, and other files go to OCEdit. With any other value, explorer
        ' opens the quoted path with its associated program.
        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            If dba = 1 Then
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" " & Strings.Chr(47) & "peditor" & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            Else
                Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            End If
        Else
            Shell("explorer.exe " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub
    Private Sub ComboBox1_GotFocus(sender As Object, e As EventArgs) Handles ComboBox1.GotFocus
        On Error Resume Next
        ' While ComboBox1 has focus, pressing Enter triggers Button2.
        AcceptButton = Button2
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        ' A two-character entry such as "C:", or one whose third character is a space, such as "C:
        ' Data", is reduced to its drive root "C:\". Any other text is used as the path unchanged.
        If Len(ComboBox1.Text) = 2 Or Strings.Right(Strings.Left(ComboBox1.Text, 3), 1) = " " Then
            selPath = Strings.Left(ComboBox1.Text, 2) + "\"
        Else
            selPath = ComboBox1.Text
        End If
    End Sub
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        ' suche records whether a progress bar is running. In that case the cursor is left
        ' unchanged around the help call.
        Dim suche As Integer = 0
        If ProgressBar1.Visible Then
            suche = 1
        End If
        If suche = 0 Then
            Me.Cursor = Cursors.WaitCursor
        End If
        If Form1.lang.Text = "1" Then
            ' The help executable gets topic "47", with "EN" appended for the English interface.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" " & "47EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" " & "47", AppWinStyle.NormalFocus)
        End If
        If suche = 0 Then
            Me.Cursor = Cursors.Arrow
        End If
    End Sub
End Class
