''' <summary>
''' Lists the bookmark files in the work directory and lets the user rename or delete one. Loading
''' reads every *.Bookmark file name into the list, and selecting an entry reads that file's first
''' line, its link target, into Label2. Before renaming, a checksum is rebuilt from that first line
''' and the bookmark name and compared with the file's second line; only on a match does control
''' pass to Form28. The language, back color and font size come from other forms and a stored
''' setting in initForm, which also starts a one-shot timer that moves focus to the list.
''' </summary>
Public Class Form27

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next

        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        ' Zuerst testen, ob das Bookmark auch valide ist und bei Nichtvalidität brechen ;)
        ' Checksumme berechnen
        Dim line As String
        Dim line2 As String
        Dim line3 As String
        Dim chk As Integer
        Dim j As Integer

        ' With nothing selected there is no bookmark to check.
        If ListBox1.Text = "" Then Exit Sub

        ' A bookmark file holds the link target on line one and the stored checksum on line two;
        ' file number 1 is shared with the selection handler, so it is closed right after reading.
        FileOpen(1, Form2.WorkDir.Text & ListBox1.Text & ".Bookmark", OpenMode.Input)
        line = LineInput(1)
        line2 = LineInput(1)
        FileClose(1)
        ' The checksum input wraps the target, its first 11 characters and the bookmark name in
        ' fixed text; changing any part here makes every existing bookmark fail the check.
        line3 = "000080300000005760000932j" + line + Strings.Left(line, 11) + "604339000" + ListBox1.Text + "0400021700800"
        ' The sum starts at 12 and adds each character code, so a three-character input "abc"
        ' would give 12+97+98+99 = 306.
        chk = 12

        For j = 1 To Len(line3)
            chk = chk + Asc(Strings.Right(Strings.Left(line3, j), 1))
        Next j

        ' The stored line must equal the decimal text exactly, including no extra spaces.
        If chk.ToString = line2 Then
            ' OK
        Else
            If Form2.lang.Text = "1" Then
                MsgBox("This Bookmark is damaged or it was tried to be manipulated. Please delete it and create it again.", MsgBoxStyle.Critical, "Bookmarks")
            Else
                MsgBox("Dieses Lesezeichen ist beschädigt oder es wurde zu manipulieren versucht. Bitte löschen Sie es und erstellen Sie es neu.", MsgBoxStyle.Critical, "Lesezeichen")
            End If
            Exit Sub
        End If

        ' Form28 gets the bookmark name before it is shown modally.
        Form28.initForm(ListBox1.Text)
        Form28.ShowDialog()

    End Sub

    Public Sub initForm()
        On Error Resume Next

        ' Only English texts are set here; the German texts are the designer defaults.
        If Form2.lang.Text = "1" Then
            Me.Text = "Manage Bookmarks"
            Label1.Text = "The following bookmarks are available:"
            Button1.Text = "Rename"
            Button2.Text = "Close"
            Button3.Text = "Delete"
        End If

        ' Menü?
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If

        ' The stored size defaults to 8 when unset; any value of 9 or more gives 9.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListBox1.Font = New Drawing.Font(ListBox1.Font.Name, 9)
        Else
            ListBox1.Font = New Drawing.Font(ListBox1.Font.Name, 8)
        End If

        ' The timer fires once to focus the list after the form appears.
        Timer1.Enabled = True

    End Sub

    Private Sub Form27_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        EinlesenLesezeichen()

    End Sub

    Public Sub EinlesenLesezeichen()
        On Error Resume Next

        ' Beim Laden der Seite werden die vorhandenen Lesezeichen in die Listbox geladen
        Dim i As Integer
        Dim datei As String
        ListBox1.Items.Clear()

        ' Zuerst einmal die Datei einlesen
        i = 0
        ' Dir returns the first match, each later Dir$ call the next one, and an empty string when
        ' none are left.
        datei = Dir(Form2.WorkDir.Text & "*.Bookmark", FileAttribute.Normal)
        Do While datei <> ""
            i = i + 1
            ' Strips the 9-character ".Bookmark" suffix, so "Home.Bookmark" (13 characters)
            ' becomes "Home".
            ListBox1.Items.Add(Strings.Left(datei, Len(datei) - 9))
            datei = Dir$()
        Loop

        If ListBox1.Items.Count > 0 Then
            Button1.Enabled = True
            Button3.Enabled = True
        Else
            Button1.Enabled = False
            Button3.Enabled = False
        End If

        ' Selecting the first entry fires the selection handler, which fills Label2.
        ListBox1.SelectedIndex = 0

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next

        ' In der Label2 wird angezeigt, woher das Lesezeichen verlinkt
        Dim line As String

        FileOpen(1, Form2.WorkDir.Text & ListBox1.SelectedItems(0).ToString & ".Bookmark", OpenMode.Input)
        line = LineInput(1)
        FileClose(1)

        If Form2.lang.Text = "1" Then
            Label2.Text = "Linked to: " & line
        Else
            Label2.Text = "Verknüpft mit: " & line
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next

        Dim en As Object

        If ListBox1.Text = "" Then Exit Sub

        If Form2.lang.Text = "1" Then
            en = MsgBox("Do you want to delete this bookmark?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Bookmark")
        Else
            en = MsgBox("Möchten Sie dieses Lesezeichen entfernen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Lesezeichen entfernen")
        End If

        If en = MsgBoxResult.Yes Then
            ' Clearing the attributes first lets a read-only bookmark file be deleted.
            IO.File.SetAttributes(Form2.WorkDir.Text & ListBox1.Text & ".Bookmark", FileAttribute.Normal)
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & ListBox1.Text & ".Bookmark")
            Label2.Text = ""
            ' Reloading rebuilds the list and reselects its first entry.
            EinlesenLesezeichen()
        End If

    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            ' Opens help topic 38; the EN suffix asks for the English version.
            Shell("""" + My.Application.Info.DirectoryPath + "\OCHelp.exe"" 38EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" + My.Application.Info.DirectoryPath + "\OCHelp.exe"" 38", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' Turning the timer off on its first tick sets focus only once.
        Timer1.Enabled = False
        ListBox1.Focus()

    End Sub
End Class
