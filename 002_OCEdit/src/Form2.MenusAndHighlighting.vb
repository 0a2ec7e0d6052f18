' Editor event handlers for toggles, menus, dialogs and text clean-up, plus delayed syntax
' colouring. The clean-up buttons share one pattern: they copy RichTextBox1's RTF into
' Form3.ndaField as plain text, load it into Form3.editField, edit editField.Text by deleting
' selections inside it, and write editField's RTF back to RichTextBox1. Deleting through a
' selection keeps the formatting of the text that remains. Settings are read and written with
' GetSetting/SaveSetting under the "Operation Center x64 Platform" application name. Most
' top-level menus call hideMenus before they open, and the menu items call checkHideMenu before
' they act.
Imports System.ComponentModel
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.IO.IsolatedStorage
Imports System.Media
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the professional editing bar and stores the choice in the "Editor_Prof" setting. The
    ''' stored value, the button's check mark and professionalBar's visibility flip together.
    ''' Nothing changes while isViewOnly is 1.
    ''' </summary>
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        On Error Resume Next
        If isViewOnly = 1 Then
            Exit Sub
        End If
        ViewMenu.Visible = False
        ' A missing setting counts as 0, so the first click switches the bar on.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Prof", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Prof", 0)
            ToolStripButton11.Checked = False
            professionalBar.Visible = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Prof", 1)
            ToolStripButton11.Checked = True
            professionalBar.Visible = True
        End If
        ' The layout is recalculated because the bar's visibility changed the space left for the
        ' editor.
        Resizing()
        ' The hint is shown only when the stored "Boot" value equals this fixed string and the bar
        ' has just been switched on. The toggle itself has already taken effect above.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            If ToolStripButton11.Checked Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This function is not available in the SE version.", vbInformation, "Professional Editing")
                Else
                    MsgBox("Diese Funktion ist in der SE-Version nicht verfügbar.", vbInformation, "Professionelle Bearbeitung")
                End If
            End If
        End If
        RichTextBox1.Focus()
    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        On Error Resume Next
        AllesmarkierenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Deletes every line feed in the selection, or in the whole document when nothing is selected,
    ''' and joins its lines while keeping their formatting.
    ''' </summary>
    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        On Error Resume Next
        Dim p
        Cursor = Cursors.WaitCursor
        If RichTextBox1.SelectionLength = 0 Then
            RichTextBox1.SelectAll()
        End If
        Form3.ndaField.Clear()
        Form3.ndaField.Text = RichTextBox1.SelectedRtf
        ' The "\endash " control word is turned into the literal dash before the RTF is loaded,
        ' and again on the way back.
        Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")
        Form3.editField.Clear()
        Form3.editField.Rtf = Form3.ndaField.Text
10:
        ' InStr is 1-based, so p - 1 is the 0-based index of the line feed. For "a" & vbLf & "b",
        ' p is 2 and index 1 is deleted, giving "ab". The jump back to 10 repeats until no line
        ' feed is left.
        p = InStr(Form3.editField.Text, vbLf, CompareMethod.Text)
        If p > 0 Then
            Form3.editField.SelectionStart = p - 1
            Form3.editField.SelectionLength = 1
            Form3.editField.SelectedText = ""
            GoTo 10
        End If
        Form3.ndaField.Clear()
        Form3.ndaField.Text = Form3.editField.Rtf
        Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")
        ' Only the selection is replaced, so text outside it keeps its content and formatting.
        RichTextBox1.SelectedRtf = Form3.ndaField.Text
        Form3.ndaField.Clear()
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 0
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Collapses every run of spaces in the whole document to a single space and keeps formatting.
    ''' </summary>
    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click
        On Error Resume Next
        Dim p
        Form3.ndaField.Clear()
        Form3.ndaField.Text = RichTextBox1.Rtf
        Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")
        Form3.editField.Clear()
        Form3.editField.Rtf = Form3.ndaField.Text
10:
        ' SelectionStart = p deletes the second space of the pair, because p is 1-based. For "a
        ' b", p is 2 and index 2 is removed, giving "a b". Three spaces need two passes.
        p = InStr(Form3.editField.Text, "  ", CompareMethod.Text)
        If p > 0 Then
            Form3.editField.SelectionStart = p
            Form3.editField.SelectionLength = 1
            Form3.editField.SelectedText = ""
            GoTo 10
        End If
        Form3.ndaField.Clear()
        Form3.ndaField.Text = Form3.editField.Rtf
        Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")
        ' The whole document is rewritten, so the caret moves to the start afterwards.
        RichTextBox1.Clear()
        RichTextBox1.Rtf = Form3.ndaField.Text
        Form3.ndaField.Clear()
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Removes blank lines from the whole document. It strips line feeds at the start and end, then
    ''' reduces each double line feed to one.
    ''' </summary>
    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        On Error Resume Next
        Dim p
        Cursor = Cursors.WaitCursor

        Form3.ndaField.Clear()
        Form3.ndaField.Text = RichTextBox1.Rtf
        Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")
        Form3.editField.Clear()
        Form3.editField.Rtf = Form3.ndaField.Text
3:
        ' Each pass removes one leading line feed, and the loop repeats until the text starts with
        ' something else.
        If Strings.Left(Form3.editField.Text, 1) = vbLf Then
            Form3.editField.SelectionStart = 0
            Form3.editField.SelectionLength = 1
            Form3.editField.SelectedText = ""
            GoTo 3
        End If
5:
        ' The same is done at the end of the text, one trailing line feed per pass.
        If Strings.Right(Form3.editField.Text, 1) = vbLf Then
            Form3.editField.SelectionStart = Len(Form3.editField.Text) - 1
            Form3.editField.SelectionLength = 1
            Form3.editField.SelectedText = ""
            GoTo 5
        End If
10:
        ' Two line feeds are replaced by one, and the search restarts each time. For "a" & vbLf &
        ' vbLf & vbLf & "b", the first pass leaves two line feeds and the second leaves one, so
        ' the blank lines vanish.
        p = InStr(Form3.editField.Text, vbLf + vbLf, CompareMethod.Text)
        If p > 0 Then
            Form3.editField.SelectionStart = p - 1
            Form3.editField.SelectionLength = 2
            Form3.editField.SelectedText = vbLf
            GoTo 10
        End If
        Form3.ndaField.Clear()
        Form3.ndaField.Text = Form3.editField.Rtf
        Form3.ndaField.Text = Replace(Form3.ndaField.Text, "\endash ", "–")
        RichTextBox1.Clear()
        RichTextBox1.Rtf = Form3.ndaField.Text
        Form3.ndaField.Clear()
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 0
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets up Form12 in the current language and opens it modally. Turning Timer1 off and on
    ''' restarts its interval before the dialog appears.
    ''' </summary>
    Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles ToolStripButton16.Click
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Form12.Text = "Replace Line Breaks with Text"
            Form12.Button2.Text = "Cancel"
        Else
            Form12.Text = "Zeilenumbrüche durch Text ersetzen"
        End If

        ' The input box is emptied so no text from an earlier use of the dialog remains.
        Form12.TextBox1.Text = ""
        Form12.Timer1.Enabled = False
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
    End Sub

    ''' <summary>
    ''' TextBox1 and TextBox2 mirror each other, so typing in either box updates the other.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        On Error Resume Next
        TextBox1.Text = TextBox2.Text
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        TextBox2.Text = TextBox1.Text
    End Sub

    ''' <summary>
    ''' Removes duplicate lines from the selection, or from the whole document after a confirmation.
    ''' Formatting and embedded objects in that range are lost, and the user is warned about this
    ''' when isRichtext is 1.
    ''' </summary>
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        On Error Resume Next
        Dim m1, m2, m3 As Object
        ' With no selection in rich text, one combined warning covers both the whole-document
        ' scope and the formatting loss. Cancel leaves the document untouched.
        If RichTextBox1.SelectionLength = 0 And isRichtext = 1 Then
            If Form3.lang.Text = "1" Then
                m1 = MsgBox("You have not marked a section of text. If you continue the function will be applied to the entire document. Portions of this document contain formatting. All formatting and embedded objects, like images, inside the selected section will be lost.", vbOKCancel + vbInformation, "Remove Duplicates")
            Else
                m1 = MsgBox("Sie haben keinen Textabschnitt markiert. Wenn Sie fortfahren, wird die Funktion auf das gesamte Dokument angewendet. Teile dieses Dokuments enthalten Formatierungen. Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, innerhalb des ausgewählten Abschnitts gehen verloren.", vbOKCancel + vbInformation, "Duplikate entfernen")
            End If
            If m1 = vbOK Then
                GoTo subroutine1
            End If
            Exit Sub
        Else
            ' With no selection in plain text, only the scope is confirmed. The jump to
            ' subroutine0 then falls through to subroutine1, because isRichtext is not 1.
            If RichTextBox1.SelectionLength = 0 Then
                If Form3.lang.Text = "1" Then
                    m2 = MsgBox("You have not marked a section of text. If you continue the function will be applied to the entire document.", vbOKCancel + vbInformation, "Remove Duplicates")
                Else
                    m2 = MsgBox("Sie haben keinen Textabschnitt markiert. Wenn Sie fortfahren, wird die Funktion auf das gesamte Dokument angewendet.", vbOKCancel + vbInformation, "Duplikate entfernen")
                End If
                If m2 = vbOK Then
                    GoTo subroutine0
                End If
                Exit Sub
            End If
' Reached with a selection, or after the plain-text scope prompt. In rich text the formatting loss
' still needs confirming.
subroutine0:
            If isRichtext = 1 Then
                If Form3.lang.Text = "1" Then
                    m3 = MsgBox("Portions of this document contain formatting. All formatting and embedded objects, like images, inside the selected section will be lost.", vbOKCancel + vbInformation, "Remove Duplicates")
                Else
                    m3 = MsgBox("Teile dieses Dokuments enthalten Formatierungen. Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, innerhalb des ausgewählten Abschnitts gehen verloren.", vbOKCancel + vbInformation, "Duplikate entfernen")
                End If
                If m3 = vbOK Then
                    GoTo subroutine1
                End If
                Exit Sub
            End If
        End If
subroutine1:
        ' sollen die doppelten Zeilen gelöscht werden?
10:
        Cursor = Cursors.WaitCursor

        Dim config1 As String
        ' The selected text goes through a temporary file in the user's documents folder, so
        ' LineInput can split it into lines.
        config1 = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        If RichTextBox1.SelectionLength = 0 Then
            RichTextBox1.SelectAll()
        End If

        ' Because errors are ignored, Err is cleared first. It is then checked after the file is
        ' opened for reading and after it is closed, so a failed file step ends the method without
        ' touching the document.
        Err.Clear()
        FileOpen(1, config1 & "~professionalediting.tmp", OpenMode.Output)
        PrintLine(1, RichTextBox1.SelectedText)
        FileClose(1)
        Dim b As String
        Form3.duplikateListe.Items.Clear()
        FileOpen(1, config1 & "~professionalediting.tmp", OpenMode.Input)
        If Err.Number <> 0 Then
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        Do While Not EOF(1)
            b = LineInput(1)
            Form3.duplikateListe.Items.Add(b)
        Loop
        FileClose(1)
        If Err.Number <> 0 Then
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        My.Computer.FileSystem.DeleteFile(config1 & "~professionalediting.tmp")
        Dim Count As Integer
        Dim i As Integer

20:
        ' When an item equals any other item, the item at Count is removed and the scan restarts
        ' from the top. Earlier copies go and the last copy stays. For a, b, a, index 0 is removed
        ' and the result is b, a.
        For Count = 0 To Form3.duplikateListe.Items.Count - 1
            Dim Count2 As Integer
            For Count2 = 0 To Form3.duplikateListe.Items.Count - 1
                If Not Count = Count2 Then 'we do not want to delete the same item.
                    If Form3.duplikateListe.Items.Item(Count).ToString = Form3.duplikateListe.Items.Item(Count2).ToString Then
                        Form3.duplikateListe.Items.RemoveAt(Count)
                        GoTo 20
                    End If
                End If
            Next
        Next
        b = ""
        ' Every remaining line, including the last, is followed by vbNewLine when it is joined
        ' back into the replacement text.
        For i = 0 To Form3.duplikateListe.Items.Count - 1
            b = b + Form3.duplikateListe.Items.Item(i).ToString & vbNewLine
        Next
        ' Assigning SelectedText replaces only the selected range, or the whole text if SelectAll
        ' ran above.
        RichTextBox1.SelectedText = b
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 0
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Every top-level menu that opens makes this same hideMenus call.
    ''' </summary>
    Private Sub DateiToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles DateiToolStripMenuItem.DropDownOpening
        On Error Resume Next
        hideMenus()
    End Sub

    Private Sub SuchenToolStripMenuItem1_DropDownOpening(sender As Object, e As EventArgs) Handles SuchenToolStripMenuItem1.DropDownOpening
        On Error Resume Next
        hideMenus()
    End Sub

    Private Sub ExtrasToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles ExtrasToolStripMenuItem.DropDownOpening
        On Error Resume Next
        hideMenus()
    End Sub

    Private Sub FormatToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles FormatToolStripMenuItem.DropDownOpening
        On Error Resume Next
        hideMenus()
    End Sub

    Private Sub ToolStripMenuItem2_DropDownOpening(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.DropDownOpening
        On Error Resume Next
        hideMenus()
    End Sub

    ''' <summary>
    ''' Toggles the eye-friendly palette. Switching it off deletes the setting and resets
    ''' loadDesignDone to 0, and switching it on stores 1. loadDesign runs in both cases.
    ''' </summary>
    Private Sub AugenschonendeFarbpaletteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AugenschonendeFarbpaletteToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If AugenschonendeFarbpaletteToolStripMenuItem.Checked Then
            AugenschonendeFarbpaletteToolStripMenuItem.Checked = False
            DeleteSetting("Operation Center x64 Platform", "Settings", "Editor_Augenschonend")
            loadDesignDone = 0
        Else
            AugenschonendeFarbpaletteToolStripMenuItem.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Augenschonend", 1)
        End If
        loadDesign()
        ' The menu bar button takes its colour from Form3.backCol3 after loadDesign has run.
        showMenuBar.BackColor = Form3.backCol3.BackColor
    End Sub

    ''' <summary>
    ''' Opens the reading mode window modally. It starts fully transparent, and Timer1 is restarted
    ''' before the dialog is shown.
    ''' </summary>
    Private Sub LesemodusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LesemodusToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form13.Opacity = 0
        Form13.Timer1.Enabled = False
        Form13.Timer1.Enabled = True
        Form13.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs the colouring once per start. The timer switches itself off first, so each start gives
    ''' a single pass with a busy cursor.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        On Error Resume Next
        Timer6.Enabled = False
        Cursor = Cursors.AppStarting
        syntaxHervorhebung()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Started by RichTextBox1_KeyUp, so the colours follow 1.5 s after typing stops.
        Timer2.Enabled = False
        syntaxHervorhebung()
    End Sub

    ''' <summary>
    ''' Colours keywords, strings and comments of plain text while the button is checked. The
    ''' colours are not saved, because plain text keeps none. Selection and changed stay as they
    ''' were.
    ''' </summary>
    Sub syntaxHervorhebung()
        ' Nothing is coloured when the button is unchecked, when noSyntaxUpdateNeeded is above 0,
        ' or for rich text or CSV. Rich text is excluded because recolouring would overwrite its
        ' own formatting.
        On Error Resume Next
        If SyntaxHervorhebungToolStripButton.Checked = False Or noSyntaxUpdateNeeded > 0 Or isRichtext = 1 Or isCSV = 1 Then
            Exit Sub
        End If
        ' Colouring goes through the selection, which can change the changed flag. The flag and
        ' the caret are saved here and restored at the end.
        Dim changedAlt = changed
        Dim curStart As Integer = RichTextBox1.SelectionStart
        Dim curLength As Integer = RichTextBox1.SelectionLength
        Dim muster(2) As String
        Dim farbe(2) As Color
        ' The keyword list mixes words from several languages and matches whole words only, with
        ' case as written. "If" and "if" both match, but "IF" does not.
        muster(0) = "\b(If|Then|Else|ElseIf|End|Sub|Function|Dim|As|For|Each|Next|Do|Loop|While|Return|Public|Private|Class|Imports|New|Select|Case|Not|And|Or|void|int|string|bool|class|public|private|static|return|if|else|for|foreach|while|function|var|let|const|import|from|def|include|true|false|null|True|False|Nothing)\b"
        farbe(0) = Color.Blue
        ' \x22 is the double quote, so a string ends at its closing quote or at the line end.
        muster(1) = "\x22[^\x22\n]*\x22"
        farbe(1) = Color.Brown
        ' "//" and "#" start a comment anywhere on a line. An apostrophe counts only as the first
        ' non-blank character of a line.
        muster(2) = "(?m)(//|#|^\s*').*$"
        farbe(2) = Color.Green
        ' All text is reset to the default colour first, so old colours from text that no longer
        ' matches are cleared.
        RichTextBox1.SelectAll()
        RichTextBox1.SelectionColor = RichTextBox1.ForeColor
        ' Patterns are applied in order, and later ones overwrite earlier ones. A keyword inside a
        ' string turns brown, and a string inside a comment turns green.
        For i As Integer = 0 To 2
            For Each treffer As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(RichTextBox1.Text, muster(i))
                RichTextBox1.Select(treffer.Index, treffer.Length)
                RichTextBox1.SelectionColor = farbe(i)
            Next
        Next
        RichTextBox1.Select(curStart, curLength)
        changed = changedAlt
    End Sub

    ''' <summary>
    ''' If u8Label is shown, the click only hides it and relayouts. Otherwise the form closes, but
    ''' only after Timer7 has ticked once.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        On Error Resume Next
        If u8Label.Visible Then
            u8Label.Visible = False
            Resizing()
        Else
            Timer7.Enabled = True
            ' Messages keep being processed until Timer7_Tick disables the timer, so the UI stays
            ' responsive during the wait.
            Do
                Application.DoEvents()
            Loop Until Timer7.Enabled = False
            Close()
        End If
    End Sub

    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        On Error Resume Next
        Timer7.Enabled = False
    End Sub

    ''' <summary>
    ''' A left click on this picture toggles the professional bar, just like the toolbar button.
    ''' </summary>
    Private Sub PictureBox9_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox9.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ToolStripButton11_Click(Me, e)
        End If
    End Sub

    Private Sub WiederholenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WiederholenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Wiederholen()
    End Sub

    Private Sub WiederholenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles WiederholenToolStripMenuItem1.Click
        On Error Resume Next
        Wiederholen()
    End Sub

    Private Sub SymboleUndEmojisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymboleUndEmojisToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The helper program beside this executable is started with a switch that picks its page.
        ' The path is quoted so folders with spaces still work.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /symbole", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' initForm prepares the dialog before it is shown modally. The date and time dialog below does
    ''' the same.
    ''' </summary>
    Private Sub AnomalienKorrigierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnomalienKorrigierenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form1.initForm()
        Form1.ShowDialog()
    End Sub

    Private Sub DatumUhrzeitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatumUhrzeitToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form5.initForm()
        Form5.ShowDialog()
    End Sub

    Private Sub ASCIICodeTabelleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ASCIICodeTabelleToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /ascii", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub TextbausteineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextbausteineToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /textbausteine", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' One handler serves both menu items, and so does the "go to" handler below.
    ''' </summary>
    Private Sub ErsetzenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErsetzenToolStripMenuItem.Click, ErsetzenToolStripMenuItem1.Click
        On Error Resume Next
        Ersetzen()
    End Sub


    Private Sub GeheZuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeheZuToolStripMenuItem.Click, GeheZuToolStripMenuItem1.Click
        On Error Resume Next
        GeheZu()
    End Sub

    Private Sub BearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        hideMenus()
    End Sub

    Private Sub AnsichtToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles AnsichtToolStripMenuItem.DropDownOpening
        On Error Resume Next
        hideMenus()
    End Sub

    Private Sub StatusanzeigeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusanzeigeToolStripMenuItem.Click
        On Error Resume Next
        StatusanzeigeToolStripButton_Click(Me, e)
    End Sub

    Private Sub ProfessionelleBearbeitungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfessionelleBearbeitungToolStripMenuItem.Click
        On Error Resume Next
        ToolStripButton11_Click(Me, e)
    End Sub

    ''' <summary>
    ''' The context menu's check marks are recomputed from the toolbar buttons every time it opens,
    ''' so they always match the current state.
    ''' </summary>
    Private Sub ContextMenuStrip2_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip2.Opening
        On Error Resume Next
        StatusanzeigeToolStripMenuItem.Checked = False
        ProfessionelleBearbeitungToolStripMenuItem.Checked = False
        If StatusanzeigeToolStripButton.Checked Then
            StatusanzeigeToolStripMenuItem.Checked = True
        End If
        If ToolStripButton11.Checked Then
            ProfessionelleBearbeitungToolStripMenuItem.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' On Windows 11, with Form60.isOn set to "0" and a dark, blue or black design, the button text
    ''' turns black while the mouse is over it. A missing design setting counts as "Dunkelgrau".
    ''' </summary>
    Private Sub ToolStripButton15_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton15.MouseEnter
        On Error Resume Next
        ' The leading space puts any match at position 2 or later, so InStr > 0 simply tests
        ' whether "Windows 11" appears.
        If InStr(" " + My.Computer.Info.OSFullName, "Windows 11") > 0 And Form60.isOn.Text = "0" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                ToolStripButton15.ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub ToolStripButton15_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton15.MouseLeave
        On Error Resume Next
        ' With the eye-friendly palette on, the text colour chosen by that palette is kept rather
        ' than reset to white.
        If AugenschonendeFarbpaletteToolStripMenuItem.Checked Then
            Exit Sub
        End If

        ' Under the same conditions as on mouse enter, the text goes back to white when the mouse
        ' leaves.
        If InStr(" " + My.Computer.Info.OSFullName, "Windows 11") > 0 And Form60.isOn.Text = "0" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                ToolStripButton15.ForeColor = Color.White
            End If
        End If
    End Sub


End Class
