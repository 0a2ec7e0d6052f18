''' <summary>
''' Renames the files selected in Form1's file list in one of three ways: one base name with
''' sequential numbers, a case conversion picked in ComboBox1, or per-file names entered in Form29.
''' Form2.Fenster decides which pane is used: "2" selects Form1.ListView2 with folder
''' Form2.Location_b, and any other value selects ListView1 with Form2.Location. Button1 does the
''' renaming on disk, saves the chosen mode with SaveSetting and refreshes Form1 through
''' EinlesenLokal unless abortIndv is still 1. initForm localizes the captions, fills the combo box,
''' restores the saved mode and starts Timer1, so it has to run before the form is shown. The Form29
''' paths hide this form with Opacity 0 and show Form29 modally, and the public unsetAbortIndv lets
''' other code clear abortIndv so that the refresh runs once that dialog returns.
''' </summary>
Public Class Form42
    ''' <summary>
    ''' Untyped flag: Button1 and the link handler set it to 1 before showing Form29, and the
    ''' refresh of Form1 after that dialog runs only if it is back at 0.
    ''' </summary>
    Dim abortIndv

    ''' <summary>
    ''' Public so that other code can clear the flag while Form29 is shown modally. This makes the
    ''' code after ShowDialog refresh Form1 (and, in the link handler, close this form) instead of
    ''' treating the dialog as cancelled.
    ''' </summary>
    Public Sub unsetAbortIndv()
        abortIndv = 0
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Every handler uses On Error Resume Next, so failures are skipped silently. Only the
        ' rename loops look at Err.Number, which is how err_occ gets set.
        On Error Resume Next
        ' In case-conversion mode with no option chosen, the click does nothing and the form stays
        ' open.
        If (RadioButton2.Checked = True And ComboBox1.Text = "") Then
            Exit Sub
        End If
        ' The leading-zeros value is deleted and then written only when the box is checked. An
        ' unchecked box therefore leaves no value, and initForm falls back to its GetSetting
        ' default of 0.
        DeleteSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros")
        If CheckBox1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros", 1)
        End If
        abortIndv = 0
        ' Individual rename hands the work to Form29. Opacity 0 hides this form while that dialog
        ' is open, and after ShowDialog returns, control falls through to the shared
        ' refresh-and-close code at the end.
        If RadioButton3.Checked = True Then
            abortIndv = 1
            Me.Opacity = 0
            Form29.ListView1.Items.Clear()
            If Form2.Fenster.Text = "2" Then
                Dim i As Integer = 0
                For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                    ' Each entry gets the current file name in both its item text and its first
                    ' subitem, so both columns start out identical.
                    Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView2.SelectedItems.Item(i).Text, Form1.ListView2.SelectedItems.Item(i).Text}))
                Next
            Else
                Dim i As Integer = 0
                For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                    Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView1.SelectedItems.Item(i).Text, Form1.ListView1.SelectedItems.Item(i).Text}))
                Next
            End If
            Form29.Text = ("Individuell umbenennen")
            Form29.Label1.Text = ("Legen Sie für jede Datei, die Sie umbenennen möchten, einen neuen Dateinamen fest." + _
                vbCrLf + "Klicken Sie mit der Maus auf einen Eintrag oder drücken Sie die Leertaste, um ihn zu bearbeiten:")
            ' Label editing on and reorder buttons hidden; the link handler sets the opposite
            ' combination for ordering.
            Form29.ListView1.LabelEdit = True
            Form29.Button3.Visible = False
            Form29.Button4.Visible = False
            Form29.initForm()
            Form29.ShowDialog()
        Else
            ' i is one counter shared by the whole batch, so the numbers keep rising from file to
            ' file, and skipped numbers raise it further. err_occ becomes 1 if any rename fails.
            Dim i As Integer = 0
            Dim err_occ As Integer = 0
            ' This branch works on ListView2 and Location_b, and the Else branch below is the same
            ' logic for ListView1 and Location. The folder text is joined directly to each file
            ' name, so it must already end with a path separator.
            If Form2.Fenster.Text = "2" Then
                If RadioButton1.Checked = True Then
                    If TextBox1.Text = "" Then
                        If Form2.lang.Text = "1" Then
                            MsgBox("You must fill the field ""New file name"" before you can continue.", MsgBoxStyle.Information, Me.Text)
                        Else
                            MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", MsgBoxStyle.Information, Me.Text)
                        End If
                        Exit Sub
                    End If
                    Dim suffix_length As String = ""
                    ' suffix_length is an Integer.ToString format of "D" plus the number of digits
                    ' in the selected count. For example, 150 selected files give "150", which has
                    ' length 3, so the format is "D3" and 7 becomes "007". With 1–9 files or the
                    ' box unchecked it stays "", and ToString("") gives plain digits. D sets only
                    ' a minimum width, so if skipped numbers push i to 1000, it prints as "1000".
                    If CheckBox1.Checked = True Then
                        If Len(CStr(Form1.ListView2.SelectedItems.Count())) = 2 Then
                            suffix_length = "D2"
                        End If
                        If Len(CStr(Form1.ListView2.SelectedItems.Count())) = 3 Then
                            suffix_length = "D3"
                        End If
                        If Len(CStr(Form1.ListView2.SelectedItems.Count())) = 4 Then
                            suffix_length = "D4"
                        End If
                        If Len(CStr(Form1.ListView2.SelectedItems.Count())) = 5 Then
                            suffix_length = "D5"
                        End If
                        If Len(CStr(Form1.ListView2.SelectedItems.Count())) = 6 Then
                            suffix_length = "D6"
                        End If
                        If Len(CStr(Form1.ListView2.SelectedItems.Count())) = 7 Then
                            suffix_length = "D7"
                        End If
                        If Len(CStr(Form1.ListView2.SelectedItems.Count())) = 8 Then
                            suffix_length = "D8"
                        End If
                        If Len(CStr(Form1.ListView2.SelectedItems.Count())) = 9 Then
                            suffix_length = "D9"
                        End If
                    End If
                    ' First pass: every selected file gets a "___" prefix. This frees up the
                    ' original names, so a target like "Photo (1).txt" that currently belongs to
                    ' another selected file does not block the second pass.
                    For k = 0 To Form1.ListView2.SelectedItems.Count - 1
                        Rename(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(k).Text, Form2.Location_b.Text & "___" & Form1.ListView2.SelectedItems.Item(k).Text)
                    Next
                    For k = 0 To Form1.ListView2.SelectedItems.Count - 1
                        Dim Ending As String = ""
                        ' Scans from the end for the last dot and keeps it plus everything after
                        ' it as the extension. For "report.final.pdf" (length 16), the scan stops
                        ' at l=13, and Right(text, 3) gives ".pdf". A name with no dot keeps no
                        ' extension.
                        For l = Len(Form1.ListView2.SelectedItems.Item(k).Text) To 1 Step -1
                            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form1.ListView2.SelectedItems.Item(k).Text, l), 1) = "." Then
                                Ending = "." & Microsoft.VisualBasic.Right(Form1.ListView2.SelectedItems.Item(k).Text, Len(Form1.ListView2.SelectedItems.Item(k).Text) - l)
                                Exit For
                            End If
                        Next l
10:                     i = i + 1
                        ' Dir searches for any existing entry named "<base> (<n>).*", including
                        ' directories and hidden, read-only or system items. A match jumps back to
                        ' label 10 to try the next number. For example, an unrelated "Photo
                        ' (1).jpg" makes the first file become "Photo (2)".
                        Dim tempFile As String = ""
                        tempFile = Dir(Form2.Location_b.Text & TextBox1.Text & " (" & i.ToString(suffix_length) & ").*", FileAttribute.Directory + FileAttribute.Hidden + FileAttribute.ReadOnly + FileAttribute.System)
                        If tempFile <> "" Then
                            GoTo 10
                        End If
                        ' Err is cleared right before the rename, so Err.Number reflects only this
                        ' call.
                        Err.Clear()
                        Rename(Form2.Location_b.Text & "___" & Form1.ListView2.SelectedItems.Item(k).Text, Form2.Location_b.Text & TextBox1.Text & " (" & i.ToString(suffix_length) & ")" & Ending)
                        If Err.Number > 0 Then
                            err_occ = 1
                            ' On failure, the file is moved from its "___" name back to its
                            ' original name, and the batch carries on.
                            Rename(Form2.Location_b.Text & "___" & Form1.ListView2.SelectedItems.Item(k).Text, Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(k).Text)
                        End If
                    Next
                    ' Stores mode 0 so that initForm preselects uniform naming next time.
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0)
                Else
                    ' Case conversion renames each file in place within the same folder. An option
                    ' applies only if the combo text exactly matches its English or German entry,
                    ' so any other text leaves the files untouched.
                    For k = 0 To Form1.ListView2.SelectedItems.Count - 1
                        Err.Clear()
                        If ComboBox1.Text = "Dateinamen komplett großschreiben" Or ComboBox1.Text = "Covert to Upper Case" Then
                            Rename(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(k).Text, Form2.Location_b.Text & UCase(Form1.ListView2.SelectedItems.Item(k).Text))
                        End If
                        If ComboBox1.Text = "Dateinamen komplett kleinschreiben" Or ComboBox1.Text = "Covert to Lower Case" Then
                            Rename(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(k).Text, Form2.Location_b.Text & LCase(Form1.ListView2.SelectedItems.Item(k).Text))
                        End If
                        If ComboBox1.Text = "Nur den ersten Buchstaben großschreiben" Or ComboBox1.Text = "Covert first letter to Upper Case" Then
                            ' Upper-cases the first character and lower-cases everything else,
                            ' extension included. For example, "hELLO.TXT" becomes "Hello.txt".
                            Rename(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(k).Text, Form2.Location_b.Text & UCase(Microsoft.VisualBasic.Left(Form1.ListView2.SelectedItems.Item(k).Text, 1)) & LCase(Microsoft.VisualBasic.Right(Form1.ListView2.SelectedItems.Item(k).Text, Len(Form1.ListView2.SelectedItems.Item(k).Text) - 1)))
                        End If
                        ' Err is cleared at the top of each iteration, so this test covers only
                        ' the current file's rename.
                        If Err.Number > 0 Then
                            err_occ = 1
                        End If
                    Next
                    ' Saves the chosen text and mode 1 so that initForm restores both.
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", ComboBox1.Text)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 1)
                End If
            Else
                ' Same checks, padding rules, two-pass "___" renaming and numbering as the
                ' ListView2 branch, but using ListView1 and Form2.Location.
                If RadioButton1.Checked = True Then
                    If TextBox1.Text = "" Then
                        If Form2.lang.Text = "1" Then
                            MsgBox("You must fill the field ""New file name"" before you can continue.", MsgBoxStyle.Information, Me.Text)
                        Else
                            MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", MsgBoxStyle.Information, Me.Text)
                        End If
                        Exit Sub
                    End If
                    Dim suffix_length As String = ""
                    If CheckBox1.Checked = True Then
                        If Len(CStr(Form1.ListView1.SelectedItems.Count())) = 2 Then
                            suffix_length = "D2"
                        End If
                        If Len(CStr(Form1.ListView1.SelectedItems.Count())) = 3 Then
                            suffix_length = "D3"
                        End If
                        If Len(CStr(Form1.ListView1.SelectedItems.Count())) = 4 Then
                            suffix_length = "D4"
                        End If
                        If Len(CStr(Form1.ListView1.SelectedItems.Count())) = 5 Then
                            suffix_length = "D5"
                        End If
                        If Len(CStr(Form1.ListView1.SelectedItems.Count())) = 6 Then
                            suffix_length = "D6"
                        End If
                        If Len(CStr(Form1.ListView1.SelectedItems.Count())) = 7 Then
                            suffix_length = "D7"
                        End If
                        If Len(CStr(Form1.ListView1.SelectedItems.Count())) = 8 Then
                            suffix_length = "D8"
                        End If
                        If Len(CStr(Form1.ListView1.SelectedItems.Count())) = 9 Then
                            suffix_length = "D9"
                        End If
                    End If
                    ' First pass frees the original names by adding the "___" prefix to each one.
                    For k = 0 To Form1.ListView1.SelectedItems.Count - 1
                        Rename(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(k).Text, Form2.Location.Text & "___" & Form1.ListView1.SelectedItems.Item(k).Text)
                    Next
                    For k = 0 To Form1.ListView1.SelectedItems.Count - 1
                        Dim Ending As String = ""
                        For l = Len(Form1.ListView1.SelectedItems.Item(k).Text) To 1 Step -1
                            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form1.ListView1.SelectedItems.Item(k).Text, l), 1) = "." Then
                                Ending = "." & Microsoft.VisualBasic.Right(Form1.ListView1.SelectedItems.Item(k).Text, Len(Form1.ListView1.SelectedItems.Item(k).Text) - l)
                                Exit For
                            End If
                        Next l
20:                     i = i + 1
                        Dim tempFile As String = ""
                        ' Number search as above; the loop jumps back to label 20 while a matching
                        ' entry exists.
                        tempFile = Dir(Form2.Location.Text & TextBox1.Text & " (" & i.ToString(suffix_length) & ").*", FileAttribute.Directory + FileAttribute.Hidden + FileAttribute.ReadOnly + FileAttribute.System)
                        If tempFile <> "" Then
                            GoTo 20
                        End If
                        Err.Clear()
                        Rename(Form2.Location.Text & "___" & Form1.ListView1.SelectedItems.Item(k).Text, Form2.Location.Text & TextBox1.Text & " (" & i.ToString(suffix_length) & ")" & Ending)
                        If Err.Number > 0 Then
                            err_occ = 1
                            ' Restores the original name if the numbered rename failed.
                            Rename(Form2.Location.Text & "___" & Form1.ListView1.SelectedItems.Item(k).Text, Form2.Location.Text & Form1.ListView1.SelectedItems.Item(k).Text)
                        End If
                    Next
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0)
                Else
                    ' Case conversion for the ListView1 pane, with the same exact-text matching as
                    ' above.
                    For k = 0 To Form1.ListView1.SelectedItems.Count - 1
                        Err.Clear()
                        If ComboBox1.Text = "Dateinamen komplett großschreiben" Or ComboBox1.Text = "Covert to Upper Case" Then
                            Rename(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(k).Text, Form2.Location.Text & UCase(Form1.ListView1.SelectedItems.Item(k).Text))
                        End If
                        If ComboBox1.Text = "Dateinamen komplett kleinschreiben" Or ComboBox1.Text = "Covert to Lower Case" Then
                            Rename(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(k).Text, Form2.Location.Text & LCase(Form1.ListView1.SelectedItems.Item(k).Text))
                        End If
                        If ComboBox1.Text = "Nur den ersten Buchstaben großschreiben" Or ComboBox1.Text = "Covert first letter to Upper Case" Then
                            Rename(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(k).Text, Form2.Location.Text & UCase(Microsoft.VisualBasic.Left(Form1.ListView1.SelectedItems.Item(k).Text, 1)) & LCase(Microsoft.VisualBasic.Right(Form1.ListView1.SelectedItems.Item(k).Text, Len(Form1.ListView1.SelectedItems.Item(k).Text) - 1)))
                        End If
                        If Err.Number > 0 Then
                            err_occ = 1
                        End If
                    Next
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", ComboBox1.Text)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 1)
                End If
            End If
            ' One message is shown after the whole batch, with no indication of which files
            ' failed.
            If err_occ = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If
        End If
30:
        ' Every Button1 path that gets this far arrives here, including the return from Form29.
        ' Form1's listing is reread only when abortIndv is 0, and the form closes in either case.
        If abortIndv = 0 Then
            Form1.EinlesenLokal()
        End If
        Me.Close()
    End Sub

    Public Sub initForm()
        On Error Resume Next
        ' English captions are set only when lang is "1"; otherwise the texts from the form
        ' designer stay in place.
        If Form2.lang.Text = "1" Then
            Me.Text = "Rename"
            Button2.Text = "Cancel"
            CheckBox1.Text = "&Use leading zeros"
            Label1.Text = "New file name (without extension):"
            LinkLabel1.Text = "Individual order"
            RadioButton1.Text = "&Uniform name and numbering"
            RadioButton2.Text = "&Unify upper and lower case"
            RadioButton3.Text = "&Individual rename"
        End If
        ' The list is cleared first so that repeated calls to initForm do not duplicate the
        ' entries.
        ComboBox1.Items.Clear()
        If Form2.lang.Text = "1" Then
            ComboBox1.Items.Add("Covert to Upper Case")
            ComboBox1.Items.Add("Covert to Lower Case")
            ComboBox1.Items.Add("Covert first letter to Upper Case")
            ' Restores the last saved choice, or falls back to the first entry in the current
            ' language.
            ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", "Covert to Upper Case")
        Else
            ComboBox1.Items.Add("Dateinamen komplett großschreiben")
            ComboBox1.Items.Add("Dateinamen komplett kleinschreiben")
            ComboBox1.Items.Add("Nur den ersten Buchstaben großschreiben")
            ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", "Dateinamen komplett großschreiben")
        End If
        ' When Form64.isOn is "1", the form takes Form64's background color and all link states
        ' get the same light color.
        If (Form64.isOn.Text = "1") Then
            Me.BackColor = Form64.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        ' Reads the same setting again, using the text just set as the default, so the combo value
        ' does not change here.
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", ComboBox1.Text)
        ' Mode 0, 1 or 2 picks the matching radio button. Button1 saves only 0 and 1, and the
        ' Form29 paths save nothing.
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0) = 0 Then
            RadioButton1.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0) = 1 Then
            RadioButton2.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0) = 2 Then
            RadioButton3.Checked = True
        End If
        ' The box is only ever checked here, never cleared, so with no saved value it keeps its
        ' designer state.
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros", 0) = 1 Then
            CheckBox1.Checked = True
        End If
        ' Starts a one-shot timer whose tick moves focus to RadioButton1 once the form is showing.
        Timer1.Enabled = True
    End Sub
    Private Sub TextBox1_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' Selects the whole text so that typing replaces the old base name.
        TextBox1.SelectAll()
    End Sub
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            ' The executable path is wrapped in quotes so that folders with spaces still work. The
            ' argument "32EN" or "32" picks the English or German help.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 32EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 32", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left click starts the ordering dialog.
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Ordering applies only to uniform naming, so this mode is selected first and a base name
        ' is required before going on.
        RadioButton1.Checked = True
        If TextBox1.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("You must fill the field ""New file name"" before you can continue.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        ' Same hand-off to Form29 as individual rename, except that the names are shown read-only
        ' with the move buttons visible.
        abortIndv = 1
        Me.Opacity = 0
        Form29.ListView1.Items.Clear()
        If Form2.Fenster.Text = "2" Then
            Dim i As Integer = 0
            For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView2.SelectedItems.Item(i).Text, Form1.ListView2.SelectedItems.Item(i).Text}))
            Next
        Else
            Dim i As Integer = 0
            For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView1.SelectedItems.Item(i).Text, Form1.ListView1.SelectedItems.Item(i).Text}))
            Next
        End If
        ' updateEntries runs after the list is filled and before initForm and ShowDialog.
        Form29.updateEntries()
        Form29.Text = ("Individuelle Reihenfolge festlegen")
        Form29.Label1.Text = ("Hier können Sie die Dateien einheitlich benennen und durchnummerieren." + _
            vbCrLf + "Wählen Sie eine Datei aus und verschieben Sie sie nach oben oder unten, um die Reihenfolge anzupassen:")
        Form29.ListView1.LabelEdit = False
        Form29.Button3.Visible = True
        Form29.Button4.Visible = True
        Form29.initForm()
        Form29.ShowDialog()
        ' If the flag was cleared while Form29 was open, Form1 is refreshed and this form closes.
        ' Otherwise the form becomes visible again with its inputs unchanged.
        If abortIndv = 0 Then
            Form1.EinlesenLokal()
            Me.Close()
        Else
            Me.Opacity = 1
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        ' Typing a base name switches to uniform naming.
        RadioButton1.Checked = True
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        ' Picking a case option switches to case-conversion mode.
        RadioButton2.Checked = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disables itself so that the focus change happens only once per initForm call.
        Timer1.Enabled = False
        RadioButton1.Focus()
    End Sub
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        On Error Resume Next
        If RadioButton3.Checked Then
            ' Individual rename uses none of the other inputs, so all of them are disabled.
            Label1.Enabled = False
            LinkLabel1.Enabled = False
            CheckBox1.Enabled = False
            ComboBox1.Enabled = False
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        On Error Resume Next
        If RadioButton2.Checked Then
            ' Only the combo box stays enabled in case-conversion mode.
            Label1.Enabled = False
            LinkLabel1.Enabled = False
            CheckBox1.Enabled = False
            ComboBox1.Enabled = True
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        On Error Resume Next
        If RadioButton1.Checked Then
            ' Uniform naming enables the name label, the ordering link and the zero-padding box,
            ' and disables the combo box.
            Label1.Enabled = True
            LinkLabel1.Enabled = True
            CheckBox1.Enabled = True
            ComboBox1.Enabled = False
        End If
    End Sub

    Private Sub Form42_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
