' Builds the quick-view side panel and status-bar text for whichever file list is active, then
' picks a preview for the selected entry by its extension and fills the task labels. Quickview
' first decides whether anything changed since its last call, using lastQuickviewDn and the
' rememberSelected0/1 counters, then writes the selection count and summed size to the status bar.
' Unless the quick-view menu item is unchecked, it shows name, date, size and description, sorts
' dn into a numeric preview type, and renders images, text, tables or metadata into this form or
' Form23. Several previews start helper executables and wait for them through registry values
' written with SaveSetting and polled with GetSetting. The task labels taskSel0 to taskSel5 are
' set last, from the type found before size and selection overrides.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' dn is the full path of the focused entry. When f is 1, the image, text and table previews
    ''' skip loading file contents, while labels and tasks are still updated. Form2.Fenster.Text "2"
    ''' makes every step use ListView2, Location_b and Status2; any other value uses ListView1,
    ''' Location and Status1. Form2.lang.Text "1" picks English strings and anything else German.
    ''' </summary>
    Public Sub Quickview(dn As String, f As Integer)
        ' Runtime errors do not stop the method; execution resumes at the next statement. This
        ' covers cases such as reading SelectedItems.Item(0) with no selection or a FileOpen that
        ' fails, so later code checks Err.Number or sees default values instead of catching
        ' exceptions.
        On Error Resume Next

        ' When leaveQuickview is 1, all quick-view work is suppressed, including the status bar.
        If leaveQuickview = 1 Then Exit Sub
        If Form2.Fenster.Text = "2" Then
            ' The condition parses as (Count = 1) = False, so this branch runs for zero or several
            ' selected items. There the selection count, not dn, tells whether anything changed.
            ' If the count differs from rememberSelected1, the count is stored and the jump skips
            ' the same-path test below, forcing a refresh. Example: going from 3 to 4 selected
            ' items while dn stays the same still refreshes.
            If ListView2.SelectedItems.Count = 1 = False Then
                If rememberSelected1 = ListView2.SelectedItems.Count Then

                Else
                    rememberSelected1 = ListView2.SelectedItems.Count
                    GoTo auswahl_geaendert
                End If
                ' This line is reached only when the count matched, so the assignment leaves the
                ' value as it was and control falls through to the same-path test.
                rememberSelected1 = ListView2.SelectedItems.Count
            End If
        Else
            ' The first list uses the same change detection with its own counter,
            ' rememberSelected0, so switching between lists does not mix their counts.
            If ListView1.SelectedItems.Count = 1 = False Then
                If rememberSelected0 = ListView1.SelectedItems.Count Then

                Else
                    rememberSelected0 = ListView1.SelectedItems.Count
                    GoTo auswahl_geaendert
                End If
                rememberSelected0 = ListView1.SelectedItems.Count
            End If
        End If

        ' With exactly one item selected, or with an unchanged multi-selection, a repeat call for
        ' the same path does nothing, so repeated clicks and focus changes do not reload previews.
        If lastQuickviewDn = dn Then Exit Sub
auswahl_geaendert:
        ' The path is stored before any work, so a later call with the same path returns early
        ' even if this call stops partway.
        lastQuickviewDn = dn

        ' dateigröße holds the summed byte count of the selection for the status bar. It is a Long
        ' because a total over several files can exceed the Integer range.
        Dim dateigröße As Long
        dateigröße = 0

        ' pa is reused as scratch: first the bare name from Dir, then each lowercase extension
        ' tail being tested. pas and pas2 hold the two archive-handler settings split on "|".
        Dim pa, pas() As String
        Dim pas2() As String

        Dim ausgabe As String
        ' unbekannt keeps the preview type as sorted by extension, before the size limit or the
        ' selection state change vorschauFileType; the task labels at the end are chosen from it.
        ' ungedreht stays 1 while no rotated copy of an image has been shown.
        Dim unbekannt, ungedreht As Integer

        Dim selIndex As Integer
        Dim dateigröße_asString As String

        ' Percent and the two Percent_before values hold millisecond counts measured from a fixed
        ' epoch. They are used only to compute elapsed time for the timeouts below.
        Dim Percent, Percent_before_preview_XMLDoc, Percent_before_preview_zip As Double
        ' This is set to 1 when a helper process times out, which later keeps Panel27 hidden.
        Dim previewEP_exitvariable As Integer

        If Form2.Fenster.Text = "2" Then
            ' The preview panel serves only a single selection, so it is hidden when no items or
            ' several items are selected.
            If ListView2.SelectedItems.Count = 0 Or ListView2.SelectedItems.Count > 1 Then Panel27.Visible = False
            ' With nothing selected, the status bar goes back to the text saved in status2_copy.
            If ListView2.SelectedItems.Count = 0 Then
                Status2.Text = status2_copy
            Else
                If ListView2.SelectedItems.Count = 1 Then
                    ' A lone ".." entry is the parent-folder link, not a file. It restores the
                    ' saved status text and jumps straight to the preview section, where it is
                    ' handled as "nothing selected".
                    If ListView2.SelectedItems.Item(0).Text = ".." Then
                        Status2.Text = status2_copy
                        GoTo will_weiter
                    End If
                End If


                ' Sizes are summed only while the status bar is visible, because the loop touches
                ' the disk once per selected item.
                If Status2.Visible = True Then
                    Me.Cursor = Cursors.AppStarting
                    Percent = (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                    ' File.Exists is false for folders, so only files add to the total. The path
                    ' is the folder text followed by the item text, which needs the folder text to
                    ' end with a separator.
                    For selIndex = 0 To ListView2.SelectedItems.Count - 1
                        If File.Exists(Form2.Location_b.Text & ListView2.SelectedItems.Item(selIndex).Text) Then
                            dateigröße = dateigröße + FileLen(Form2.Location_b.Text & ListView2.SelectedItems.Item(selIndex).Text)
                        End If
                        ' After 5000 ms the total drops to 0 and the loop stops, so the status bar
                        ' shows only the count and no partial size.
                        If Percent + 5000 < (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                            dateigröße = 0
                            Exit For
                        End If
                    Next
                    Me.Cursor = Cursors.Arrow
                End If

                ' The singular text is used only for exactly one item. Zero was handled above, so
                ' the else branch is the multi-selection case and also hides the description
                ' editor.
                If ListView2.SelectedItems.Count = 1 Then
                    If Form2.lang.Text = "1" Then
                        ausgabe = ListView2.SelectedItems.Count.ToString & " object selected"
                    Else
                        ausgabe = ListView2.SelectedItems.Count.ToString & " Objekt ausgewählt"
                    End If
                Else
                    If Form2.lang.Text = "1" Then
                        ausgabe = ListView2.SelectedItems.Count.ToString & " objects selected"
                    Else
                        ausgabe = ListView2.SelectedItems.Count.ToString & " Objekte ausgewählt"
                    End If
                    editDescrLabel.Visible = False
                End If

                ' Size text is whole kilobytes by default. It is replaced by one-decimal megabytes
                ' from 1048576 bytes and by gigabytes from 1073741824 bytes. Example: 1572864
                ' bytes first gives "1536 KB.", then 1572864 / 1048576 = 1.5, so ", 1.5 MB." is
                ' appended. A zero total, including a timed-out one, adds nothing.
                If dateigröße > 0 Then
                    dateigröße_asString = Fix(dateigröße / (1024)).ToString & " KB."
                    If dateigröße >= (1048576 * 1) Then dateigröße_asString = Format(dateigröße / (1048576 * 1.0), "#.0").ToString & " MB."
                    If dateigröße >= (1073741824 * 1) Then dateigröße_asString = Format(dateigröße / (1073741824 * 1.0), "#.0").ToString & " GB."
                    ausgabe = ausgabe & ", " & dateigröße_asString
                End If

                Status2.Text = ausgabe
            End If
        Else
            ' The first list and Status1 use the same status-bar logic as above.
            If ListView1.SelectedItems.Count = 0 Or ListView1.SelectedItems.Count > 1 Then Panel27.Visible = False
            If ListView1.SelectedItems.Count = 0 Then
                Status1.Text = status1_copy
            Else
                If ListView1.SelectedItems.Count = 1 Then
                    If ListView1.SelectedItems.Item(0).Text = ".." Then
                        Status1.Text = status1_copy
                        GoTo will_weiter
                    End If
                End If


                ' File sizes are summed under the same 5000 ms cap; hitting the cap resets the
                ' total to 0, so no size is shown.
                If Status1.Visible = True Then
                    Me.Cursor = Cursors.AppStarting
                    Percent = (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                    For selIndex = 0 To ListView1.SelectedItems.Count - 1
                        If File.Exists(Form2.Location.Text & ListView1.SelectedItems.Item(selIndex).Text) Then
                            dateigröße = dateigröße + FileLen(Form2.Location.Text & ListView1.SelectedItems.Item(selIndex).Text)
                        End If
                        If Percent + 5000 < (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                            dateigröße = 0
                            Exit For
                        End If
                    Next
                    Me.Cursor = Cursors.Arrow
                End If

                If ListView1.SelectedItems.Count = 1 Then
                    If Form2.lang.Text = "1" Then
                        ausgabe = ListView1.SelectedItems.Count.ToString & " object selected"
                    Else
                        ausgabe = ListView1.SelectedItems.Count.ToString & " Objekt ausgewählt"
                    End If
                Else
                    If Form2.lang.Text = "1" Then
                        ausgabe = ListView1.SelectedItems.Count.ToString & " objects selected"
                    Else
                        ausgabe = ListView1.SelectedItems.Count.ToString & " Objekte ausgewählt"
                    End If
                    editDescrLabel.Visible = False
                End If

                ' The unit rule matches the second list: KB, then MB from 1048576 bytes, then GB
                ' from 1073741824 bytes.
                If dateigröße > 0 Then
                    dateigröße_asString = Fix(dateigröße / (1024)).ToString & " KB."
                    If dateigröße >= (1048576 * 1) Then dateigröße_asString = Format(dateigröße / (1048576 * 1.0), "#.0").ToString & " MB."
                    If dateigröße >= (1073741824 * 1) Then dateigröße_asString = Format(dateigröße / (1073741824 * 1.0), "#.0").ToString & " GB."
                    ausgabe = ausgabe & ", " & dateigröße_asString
                End If

                Status1.Text = ausgabe
            End If
        End If

' This is the target of the ".." jump; everything below fills the quick-view panel itself.
will_weiter:

        ' With the quick-view menu item unchecked, only the status bar is kept current.
        If AufgabenVorschauToolStripMenuItem.Checked = False Then Exit Sub

        Dim quickviewInfo As String
        quickviewInfo = ""

        ' Old tooltips are cleared so the name tooltip set below is the only one.
        toolTipQV.RemoveAll()

        Dim vorschauFileType As Integer
        vorschauFileType = 0
        ' An empty path, or one ending in "\..", counts as nothing selected and clears the name,
        ' info and description controls.
        If dn = "" Or Strings.Right(dn, 3) = "\.." Then
            If Form2.lang.Text = "1" Then
                Label1.Text = "Nothing selected"
            Else
                Label1.Text = "Nichts ausgewählt"
            End If
            Panel27.Visible = False
            qTaskSel0.Visible = False
            qTaskSel1.Visible = False
            Label8.Text = ""
            editDescrLabel.Visible = False

        Else
            Dim gekürzt As Integer
            ' Dir with the read-only, hidden, system and directory attributes returns only the
            ' name part of dn when the entry exists, so hidden files and folders also get a
            ' display name.
            pa = Dir(dn, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)
            Form2.quickviewPre.Text = pa

            ' The loop drops one character at a time while quickviewPre is wider than the preview
            ' area minus four times Label1's left margin, and gekürzt records that trimming
            ' happened so "..." can be appended. The loop relies on quickviewPre's Width following
            ' its Text; if it does not, the length test stops the loop at an empty string.
            gekürzt = 0
Redo1:
            If Form2.quickviewPre.Width > (Vorschau.Width - (Label1.Left * 4)) AndAlso Len(Form2.quickviewPre.Text) > 0 Then
                Form2.quickviewPre.Text = Microsoft.VisualBasic.Left(Form2.quickviewPre.Text, Len(Form2.quickviewPre.Text) - 1)
                gekürzt = 1
                GoTo Redo1
            End If
            If gekürzt = 1 Then Form2.quickviewPre.Text = Form2.quickviewPre.Text & "..."


            Dim description As String
            description = ""

            ' dateigrößeM is read from the list's size column, not from the disk. SubItems(1)
            ' holds the size with "." thousands separators and SubItems(3) holds the modification
            ' date.
            Dim dateigrößeM As Long
            dateigrößeM = 0
            If Form2.lang.Text = "1" Then
                If Form2.Fenster.Text = "2" Then
                    quickviewInfo = quickviewInfo & "Last modified: " & ListView2.SelectedItems.Item(0).SubItems(3).Text & vbNewLine & "Size: "
                    ' Removing the dots leaves a digit string that converts on assignment.
                    ' Example: "1.234.567" becomes 1234567, which is at least 1048576, so 1234567
                    ' / 1048576 ≈ 1.18 formats as "1.2 MB?#?".
                    dateigrößeM = ListView2.SelectedItems.Item(0).SubItems(1).Text.Replace(".", "")
                Else
                    quickviewInfo = quickviewInfo & "Last modified: " & ListView1.SelectedItems.Item(0).SubItems(3).Text & vbNewLine & "Size: "
                    dateigrößeM = ListView1.SelectedItems.Item(0).SubItems(1).Text.Replace(".", "")
                End If
                ' "?#?" marks where an image's pixel size is inserted later; in every other case
                ' it is removed before display.
                dateigröße_asString = Fix(dateigrößeM / (1024)).ToString & " KB?#?"
                If dateigrößeM >= (1048576 * 1) Then dateigröße_asString = Format(dateigrößeM / (1048576 * 1.0), "#.0").ToString & " MB?#?"
                If dateigrößeM >= (1073741824 * 1) Then dateigröße_asString = Format(dateigrößeM / (1073741824 * 1.0), "#.0").ToString & " GB?#?"
                quickviewInfo = quickviewInfo & dateigröße_asString
                If Form2.Fenster.Text = "2" Then
                    ' The description is looked up by folder and bare name, and it is appended
                    ' only when non-empty.
                    description = getDescrFromFile(Form2.Location_b.Text, Dir(dn, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory))
                Else
                    description = getDescrFromFile(Form2.Location.Text, Dir(dn, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory))
                End If
                If Len(description) > 0 Then quickviewInfo = quickviewInfo & vbNewLine & "Description: " & description
            Else
                If Form2.Fenster.Text = "2" Then
                    quickviewInfo = quickviewInfo & "Zuletzt geändert: " & ListView2.SelectedItems.Item(0).SubItems(3).Text & vbNewLine & "Größe: "
                    dateigrößeM = ListView2.SelectedItems.Item(0).SubItems(1).Text.Replace(".", "")
                Else
                    quickviewInfo = quickviewInfo & "Zuletzt geändert: " & ListView1.SelectedItems.Item(0).SubItems(3).Text & vbNewLine & "Größe: "
                    dateigrößeM = ListView1.SelectedItems.Item(0).SubItems(1).Text.Replace(".", "")
                End If
                dateigröße_asString = Fix(dateigrößeM / (1024)).ToString & " KB?#?"
                If dateigrößeM >= (1048576 * 1) Then dateigröße_asString = Format(dateigrößeM / (1048576 * 1.0), "#.0").ToString & " MB?#?"
                If dateigrößeM >= (1073741824 * 1) Then dateigröße_asString = Format(dateigrößeM / (1073741824 * 1.0), "#.0").ToString & " GB?#?"
                quickviewInfo = quickviewInfo & dateigröße_asString
                If Form2.Fenster.Text = "2" Then
                    description = getDescrFromFile(Form2.Location_b.Text, Dir(dn, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory))
                Else
                    description = getDescrFromFile(Form2.Location.Text, Dir(dn, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory))
                End If
                If Len(description) > 0 Then quickviewInfo = quickviewInfo & vbNewLine & "Beschreibung: " & description
            End If


            ' The label gets the possibly trimmed name, while the tooltip keeps the full name from
            ' Dir.
            Label1.Text = Form2.quickviewPre.Text
            toolTipQV.SetToolTip(Label1, pa)
            If Form2.Fenster.Text = "2" Then
                ' With several items selected, the single-file info would describe only the
                ' focused one, so it is cleared.
                If ListView2.SelectedItems.Count > 1 Then quickviewInfo = ""
            Else
                If ListView1.SelectedItems.Count > 1 Then quickviewInfo = ""
            End If
            Label8.Text = quickviewInfo.Replace("?#?", "")
            editDescrLabel.Visible = True
            ' The labels are redrawn at once, so name and info appear before the slower preview
            ' steps below, which run on the UI thread.
            Label1.Refresh()
            Label8.Refresh()
            editDescrLabel.Refresh()
        End If

        ' Sorting compares lowercase tails of dn, two to five characters long. Every match
        ' assigns, so a later match overrides an earlier one. Image files get type 1. Example:
        ' "Photo.JPEG" has the tail ".jpeg" and gets type 1.
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".bmp" Then vorschauFileType = 1
        If pa = ".dib" Then vorschauFileType = 1
        If pa = ".gif" Then vorschauFileType = 1
        If pa = ".jpg" Then vorschauFileType = 1
        If pa = ".jpe" Then vorschauFileType = 1
        pa = LCase(Strings.Right(dn, 5))
        If pa = ".jpeg" Then vorschauFileType = 1
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".png" Then vorschauFileType = 1
        If pa = ".tif" Then vorschauFileType = 1
        pa = LCase(Strings.Right(dn, 5))
        If pa = ".tiff" Then vorschauFileType = 1
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".wmf" Then vorschauFileType = 1
        If pa = ".rle" Then vorschauFileType = 1
        If pa = ".ico" Then vorschauFileType = 1

        '   Text Files
        pa = LCase(Strings.Right(dn, 4))
        ' Text and source files get type 2 and are loaded into the text box. pa is reloaded with
        ' the tail length each extension needs, for example two characters for ".c" and three for
        ' ".cs".
        If pa = ".asm" Then vorschauFileType = 2
        If pa = ".asp" Then vorschauFileType = 2
        If pa = ".bas" Then vorschauFileType = 2
        If pa = ".bat" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 2))
        If pa = ".c" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".cpp" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 3))
        If pa = ".cs" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".css" Then vorschauFileType = 2
        If pa = ".diz" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 5))
        If pa = ".html" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".htm" Then vorschauFileType = 2
        If pa = ".inf" Then vorschauFileType = 2
        If pa = ".ini" Then vorschauFileType = 2
        If pa = ".log" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 5))
        If pa = ".java" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".jsp" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 3))
        If pa = ".js" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".nfo" Then vorschauFileType = 2
        If pa = ".php" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 3))
        If pa = ".py" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".pyw" Then vorschauFileType = 2
        If pa = ".reg" Then vorschauFileType = 2
        If pa = ".rtf" Then vorschauFileType = 2
        If pa = ".sql" Then vorschauFileType = 2
        If pa = ".txt" Then vorschauFileType = 2
        If pa = ".tsv" Then vorschauFileType = 2
        If pa = ".url" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 3))
        If pa = ".vb" Then vorschauFileType = 2
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".vbs" Then vorschauFileType = 2
        If pa = ".yml" Then vorschauFileType = 2
        ' pa still holds the four-character tail here, and the ".csv" test just below relies on
        ' it. A CSV file gets type 3 and is shown as a grid.
        If pa = ".xml" Then vorschauFileType = 2

        '   Table Files
        If pa = ".csv" Then vorschauFileType = 3

        '   Document Files
        pa = LCase(Strings.Right(dn, 5))
        ' Word-processor documents get type 4 and are converted by a helper process. The tests
        ' that follow for .iso (5), .zip (6), .pdf (7), .wav (8) and .vcf (10) reuse the
        ' four-character tail loaded right after this test.
        If pa = ".docx" Then vorschauFileType = 4
        pa = LCase(Strings.Right(dn, 4))
        If pa = ".odt" Then vorschauFileType = 4

        '   Disc Image Files
        If pa = ".iso" Then vorschauFileType = 5

        '   ZIP Archives
        If pa = ".zip" Then vorschauFileType = 6

        '   PDF Documents
        If pa = ".pdf" Then vorschauFileType = 7

        '   Audio Wavelengths
        If pa = ".wav" Then vorschauFileType = 8

        '   VCard Contacts
        If pa = ".vcf" Then vorschauFileType = 10

        ' Two archive handlers are read from settings as "extension|folder|program". Five extra
        ' "|" are appended before splitting, so indexes 0 to 2 exist even when a setting has fewer
        ' parts.
        pas = Split(GetSetting("Operation Center x64 Platform", "Temporary", "packer0", "") & "|||||", "|")
        pas2 = Split(GetSetting("Operation Center x64 Platform", "Temporary", "packer1", "") & "|||||", "|")

        ' A file whose tail matches the first handler's extension gets type 11, and one matching
        ' the second gets type 12. This happens only when the handler program exists under either
        ' Program Files folder. These tests run after the built-in ones, so they override them.
        If LCase(Strings.Right(dn, Len(pas(0)))) = LCase(pas(0)) Then
            If File.Exists("C:\Program Files\" & pas(1) & "\" & pas(2)) Or File.Exists("C:\Program Files (x86)\" & pas(1) & "\" & pas(2)) Then vorschauFileType = 11
        End If

        If LCase(Strings.Right(dn, Len(pas2(0)))) = LCase(pas2(0)) Then
            If File.Exists("C:\Program Files\" & pas2(1) & "\" & pas2(2)) Or File.Exists("C:\Program Files (x86)\" & pas2(1) & "\" & pas2(2)) Then vorschauFileType = 12
        End If

        ' The "Preview_also_unknown" setting lets files that matched no extension be shown as
        ' plain text (type 2).
        If vorschauFileType = 0 Then If GetSetting("Operation Center x64 Platform", "Settings", "Preview_also_unknown", 0) = 1 Then vorschauFileType = 2

        ' The type is saved before the size and selection overrides. The task labels later depend
        ' on this value, so a file too large to preview still gets the tasks for its real type.
        unbekannt = vorschauFileType
        If vorschauFileType > 0 Then
            ' With quickviewPreviewLimit at 1, files over 10485760 bytes (10 MiB) switch to type
            ' 9, which shows a size notice instead of loading the file.
            If (FileLen(dn) > (10485760) And quickviewPreviewLimit = 1 And vorschauFileType > 0) Then
                vorschauFileType = 9
                If My.Computer.FileSystem.FileExists(dn) = False Then vorschauFileType = 0
            End If
        End If


        ' A value of 2 skips the size limit for this call only and is set back to 1, so the next
        ' file is limited again.
        If quickviewPreviewLimit = 2 Then quickviewPreviewLimit = 1

        ' nl marks "nothing selected" (no item, or only ".."), which later resets the tasks. kx is
        ' the loop index for the CSV code.
        Dim nl, kx As Integer
        nl = 0
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then nl = 1
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems.Item(0).Text = ".." Then nl = 1
            If nl = 1 Then
                vorschauFileType = 0
                If Form2.lang.Text = "1" Then
                    Label1.Text = "Nothing selected"
                Else
                    Label1.Text = "Nichts ausgewählt"
                End If
            End If
            ' Several selected items never get a preview; the label shows their count instead.
            If ListView2.SelectedItems.Count > 1 Then
                vorschauFileType = 0
                If Form2.lang.Text = "1" Then
                    Label1.Text = ListView2.SelectedItems.Count.ToString & " objects selected"
                Else
                    Label1.Text = ListView2.SelectedItems.Count.ToString & " Objekte ausgewählt"
                End If
                editDescrLabel.Visible = False
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then nl = 1
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems.Item(0).Text = ".." Then nl = 1
            If nl = 1 Then
                vorschauFileType = 0
                If Form2.lang.Text = "1" Then
                    Label1.Text = "Nothing selected"
                Else
                    Label1.Text = "Nichts ausgewählt"
                End If
            End If
            If ListView1.SelectedItems.Count > 1 Then
                vorschauFileType = 0
                Panel27.Visible = False
                If Form2.lang.Text = "1" Then
                    Label1.Text = ListView1.SelectedItems.Count.ToString & " objects selected"
                Else
                    Label1.Text = ListView1.SelectedItems.Count.ToString & " Objekte ausgewählt"
                End If
                editDescrLabel.Visible = False
            End If
        End If
        ' The size notice and its labels are hidden up front; they come back only for type 9 near
        ' the end.
        sizeNotice.Visible = False
        Label9.Visible = False
        Label11.Visible = False
        ' The previous image is disposed before its reference is dropped, so its GDI resources are
        ' released right away and not left for garbage collection.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Nothing
        PictureBox1.BackColor = Color.Transparent
        PictureBox1.Refresh()
        SecondMonitorSymbolDisplay.Visible = False
        wavePanel.Visible = False
        ' With no preview, every preview control is hidden on whichever surface is in use: Form23
        ' when quickviewOn2ndScreen is 1, and this form otherwise.
        If vorschauFileType = 0 Then
            Panel27.Visible = False
            If quickviewOn2ndScreen = 1 Then
                Form23.RichTextBox1.Visible = False
                Form23.PictureBox1.Visible = False
                Form23.DataGridView1.Visible = False
            Else
                RichTextBox1.Visible = False
                PictureBox1.Visible = False
                DataGridView1.Visible = False
                qTaskSel0.Visible = False
            End If
        Else
            ' Controls not used by the new type are hidden here, and the matching control is made
            ' visible by its own block below. Types 2 and 4 share the text box.
            If quickviewOn2ndScreen = 1 Then
                If vorschauFileType <> 1 Then Form23.PictureBox1.Visible = False
                If vorschauFileType <> 2 Then Form23.RichTextBox1.Visible = False
                If vorschauFileType <> 3 Then Form23.DataGridView1.Visible = False
                If vorschauFileType <> 4 Then Form23.RichTextBox1.Visible = False
            Else
                If vorschauFileType <> 1 Then PictureBox1.Visible = False
                If vorschauFileType <> 2 Then RichTextBox1.Visible = False
                If vorschauFileType <> 3 Then DataGridView1.Visible = False
                If vorschauFileType <> 4 Then RichTextBox1.Visible = False
            End If
        End If

        ' The search and task strip qTaskSel1 applies only to text and table previews on this
        ' form; for other types the search container is hidden too.
        If quickviewOn2ndScreen = 1 Then
        Else
            If vorschauFileType = 2 Or vorschauFileType = 3 Then
                qTaskSel1.Visible = True
            Else
                qTaskSel1.Visible = False
                suchContainer.Visible = False
            End If
        End If

        ' For images, when f is not 1, a helper checks the file's orientation, then the image is
        ' decoded, copied, rotated if needed and shown.
        If vorschauFileType = 1 Then
            Me.Cursor = Cursors.AppStarting

            '   Check Orientation Of JPG's
            If f <> 1 Then
                ' Only JPEG, PNG and TIFF tails are sent for an orientation check. Other image
                ' types keep imageOrient at 0 and are shown as decoded.
                Dim imageOrient As Integer = 0
                If LCase(Strings.Right(dn, 4)) = ".jpg" Or LCase(Strings.Right(dn, 4)) = ".jpe" Or LCase(Strings.Right(dn, 5)) = ".jpeg" Or LCase(Strings.Right(dn, 4)) = ".png" Or LCase(Strings.Right(dn, 4)) = ".tif" Or LCase(Strings.Right(dn, 5)) = ".tiff" Then
                    ' The old result is deleted first, so the wait loop below cannot pick up the
                    ' answer for a previous file.
                    DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", dn)
                    ' The helper reads the path from the registry and writes its answer to
                    ' "Check_Orientation_res". Shell returns at once, so the loop polls until the
                    ' value differs from the 99999 default.
                    Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /chkorientation", AppWinStyle.Hide)
                    Percent = (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                    ' The busy wait gives up after 5000 ms. If no result was written, the read
                    ' below returns 0 and the image is shown unrotated.
                    Do While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999
                        If Percent + 5000 < (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                            Exit Do
                        End If
                    Loop
                    imageOrient = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
                End If

                ' The file is opened read-only and decoded from the stream.
                Dim bmp As FileStream = New FileStream(dn, FileMode.Open, FileAccess.Read)
                Dim bmpQuelle As Image = Bitmap.FromStream(bmp)
                ' The current TempField image is kept so it can be disposed once it has been
                ' replaced.
                Dim altesTempBild As Image = Form2.TempField.Image

                Dim bmp2 As Bitmap
                ' bmp2 is a blank bitmap of the decoded size, used only on the GIF path.
                bmp2 = New Bitmap(bmpQuelle.Width, bmpQuelle.Height)

                ' A GIF is drawn into a new bitmap of the same size and that copy is stored. Other
                ' formats store a copy of the decoded image, and the stream is closed right after.
                If LCase(Strings.Right(dn, 4)) = ".gif" Then
                    Using g As Graphics = Graphics.FromImage(bmp2)
                        g.DrawImage(bmpQuelle, 0, 0, bmp2.Width, bmp2.Height)
                    End Using
                    Form2.TempField.Image = bmp2.Clone
                Else
                    Form2.TempField.Image = New Bitmap(bmpQuelle)
                End If

                ' Both stored images are copies, so the stream and the source image are released
                ' here and the file does not stay open.
                bmp.Close()
                bmp2.Dispose()
                bmpQuelle.Dispose()
                ' The old image is disposed only if it is a different object, so the image now
                ' held by TempField is never disposed.
                If altesTempBild IsNot Nothing AndAlso altesTempBild IsNot Form2.TempField.Image Then altesTempBild.Dispose()
                ' Form23's previous picture is released before a new one is assigned below.
                If quickviewOn2ndScreen = 1 AndAlso Form23.PictureBox1.Image IsNot Nothing Then
                    Form23.PictureBox1.Image.Dispose()
                    Form23.PictureBox1.Image = Nothing
                End If


                ' The rotation blocks draw TempField's image through DrawImage with three
                ' destination points. These give where the source's upper-left, upper-right and
                ' lower-left corners land. Each rotation block that runs sets ungedreht to 0.
                ungedreht = 1
                ' Orientation 3 sends the corners to (W,H), (0,H) and (W,0), a 180° turn at the
                ' same size. Example: a 400x300 image stays 400x300, with its upper-left pixel now
                ' at the lower right.
                If imageOrient = 3 Then
                    Dim destinationPoints As Point() = New Point(2) {}
                    destinationPoints(0) = New Point(Form2.TempField.Image.Width, Form2.TempField.Image.Height)
                    destinationPoints(1) = New Point(0, Form2.TempField.Image.Height)
                    destinationPoints(2) = New Point(Form2.TempField.Image.Width, 0)

                    Dim newbmp As Bitmap = New Bitmap(Form2.TempField.Image.Width, Form2.TempField.Image.Height)
                    Using gr As Graphics = Graphics.FromImage(newbmp)
                        gr.DrawImage(Form2.TempField.Image, destinationPoints)
                    End Using

                    If quickviewOn2ndScreen = 1 Then
                        Form23.PictureBox1.Image = newbmp
                    Else
                        PictureBox1.BackColor = Color.Transparent
                        PictureBox1.Image = newbmp
                    End If

                    ungedreht = 0
                End If

                ' Orientation 6 makes a target H wide and W tall and sends the corners to (H,0),
                ' (H,W) and (0,0). The top edge becomes the right edge, a 90° clockwise turn.
                ' Example: 4000x3000 becomes 3000x4000.
                If imageOrient = 6 Then
                    Dim destinationPoints As Point() = New Point(2) {}
                    destinationPoints(0) = New Point(Form2.TempField.Image.Height, 0)  ' destination for upper-left point of original
                    destinationPoints(1) = New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                    destinationPoints(2) = New Point(0, 0)

                    Dim newbmp As Bitmap = New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                    Using gr As Graphics = Graphics.FromImage(newbmp)
                        gr.DrawImage(Form2.TempField.Image, destinationPoints)
                    End Using

                    If quickviewOn2ndScreen = 1 Then
                        Form23.PictureBox1.Image = newbmp
                    Else
                        PictureBox1.BackColor = Color.Transparent
                        PictureBox1.Image = newbmp
                    End If

                    ungedreht = 0

                End If

                ' Values 8 and 9 both get the opposite turn. The corners go to (0,W), (0,0) and
                ' (H,W), so the top edge becomes the left edge, read bottom to top: a 90°
                ' counterclockwise turn with swapped dimensions.
                If (imageOrient = 8 Or imageOrient = 9) Then
                    Dim destinationPoints As Point() = New Point(2) {}
                    destinationPoints(0) = New Point(0, Form2.TempField.Image.Width)  ' destination for upper-left point of original
                    destinationPoints(1) = New Point(0, 0)
                    destinationPoints(2) = New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width)

                    Dim newbmp As Bitmap = New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                    Using gr As Graphics = Graphics.FromImage(newbmp)
                        gr.DrawImage(Form2.TempField.Image, destinationPoints)
                    End Using

                    If quickviewOn2ndScreen = 1 Then
                        Form23.PictureBox1.Image = newbmp
                    Else
                        PictureBox1.BackColor = Color.Transparent
                        PictureBox1.Image = newbmp
                    End If

                    ungedreht = 0
                End If

                ' ungedreht stays 1 when no orientation matched, so a copy of the decoded image is shown
                ' unturned.
                If ungedreht = 1 Then
                    If quickviewOn2ndScreen = 1 Then
                        Form23.PictureBox1.Image = Form2.TempField.Image.Clone
                    Else
                        PictureBox1.BackColor = Color.Transparent
                        PictureBox1.Image = Form2.TempField.Image.Clone
                    End If
                End If


                ' On the second screen, the symbol marks that the preview is shown there. DoEvents
                ' lets Form23 paint before Activate returns focus to this form.
                If quickviewOn2ndScreen = 1 Then
                    Form23.PictureBox1.Visible = True
                    SecondMonitorSymbolDisplay.Visible = True
                    My.Application.DoEvents()
                    Activate()
                Else
                    PictureBox1.Visible = True
                    Vorschau.Visible = True
                    qTaskSel0.Visible = True
                End If
                ' The pixel size comes from the image actually shown, so rotated images report
                ' swapped dimensions. Example: a 4000x3000 photo turned by orientation 6 makes the
                ' info read ", 3000x4000 pixels".
                Dim gezeigtesBild As Image = PictureBox1.Image
                If quickviewOn2ndScreen = 1 Then gezeigtesBild = Form23.PictureBox1.Image
                If Form2.lang.Text = "1" Then
                    Label8.Text = quickviewInfo.Replace("?#?", ", " & gezeigtesBild.Width.ToString & "x" & gezeigtesBild.Height.ToString & " pixels")
                Else
                    Label8.Text = quickviewInfo.Replace("?#?", ", " & gezeigtesBild.Width.ToString & "x" & gezeigtesBild.Height.ToString & " Pixel")
                End If
            End If
            Me.Cursor = Cursors.Arrow
        End If

        ' The text preview loads content only when f is not 1.
        If vorschauFileType = 2 Then
            Me.Cursor = Cursors.AppStarting
            If f <> 1 Then
                If quickviewOn2ndScreen = 1 Then
                    ' RTF is read as ASCII text through Form2.ndaField. "\endash " is replaced
                    ' with a dash character, and the markup is then assigned to Rtf. ndaField is
                    ' cleared afterwards so it holds no file text.
                    If LCase(Strings.Right(dn, 4)) = ".rtf" Then
                        Form2.ndaField.Clear()
                        Form2.ndaField.Text = My.Computer.FileSystem.ReadAllText(dn, System.Text.Encoding.ASCII)
                        Form2.ndaField.Text = Replace(Form2.ndaField.Text, "\endash ", "–")
                        Form23.RichTextBox1.Clear()
                        Form23.RichTextBox1.Rtf = Form2.ndaField.Text
                        Form2.ndaField.Clear()
                    Else
                        ' Other text is loaded as plain text. The font name comes from this form's
                        ' RichTextBox1, so both screens use the same face at Label8's size plus
                        ' one point.
                        Form23.RichTextBox1.LoadFile(dn, RichTextBoxStreamType.PlainText)
                        Form23.RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                    End If
                    Form23.RichTextBox1.Visible = True
                    SecondMonitorSymbolDisplay.Visible = True
                    Activate()
                Else
                    If LCase(Strings.Right(dn, 4)) = ".rtf" Then
                        Form2.ndaField.Clear()
                        Form2.ndaField.Text = My.Computer.FileSystem.ReadAllText(dn, System.Text.Encoding.ASCII)
                        Form2.ndaField.Text = Replace(Form2.ndaField.Text, "\endash ", "–")
                        RichTextBox1.Clear()
                        RichTextBox1.Rtf = Form2.ndaField.Text
                        Form2.ndaField.Clear()
                    Else
                        RichTextBox1.LoadFile(dn, RichTextBoxStreamType.PlainText)
                        ' The "Preview_convert_UTF8" setting, on by default, replaces each listed
                        ' two- or three-character sequence with the single character next to it.
                        ' Each Replace rewrites the whole text, so a large file gets one full pass
                        ' per pair.
                        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", 1) = 1 Then
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¤", "ä")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¶", "ö")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¼", "ü")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã„", "Ä")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã–", "Ö")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ãœ", "Ü")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("ÃŸ", "ß")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¡", "á")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¢", "â")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã" & ChrW(&HA0), "à")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã©", "é")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ãª", "ê")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¨", "è")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã" & ChrW(&HAD), "í")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã®", "î")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¬", "ì")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã³", "ó")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã´", "ô")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã²", "ò")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ãº", "ú")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã»", "û")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¹", "ù")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã‚", "Â")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã€", "À")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã‰", "É")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("ÃŠ", "Ê")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ãˆ", "È")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("ÃŽ", "Î")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("ÃŒ", "Ì")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã’", "Ò")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ãš", "Ú")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã›", "Û")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("Ã™", "Ù")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("â€ž", Chr(132))
                            RichTextBox1.Text = RichTextBox1.Text.Replace("â€œ", Chr(147))
                            RichTextBox1.Text = RichTextBox1.Text.Replace("â€" & ChrW(157), Chr(148))
                            RichTextBox1.Text = RichTextBox1.Text.Replace("â€" & Chr(147), "–")
                            RichTextBox1.Text = RichTextBox1.Text.Replace("â€¢", "•")
                        End If
                        ' Plain text gets Label8's size plus one point; RTF keeps the fonts from
                        ' its markup.
                        RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                    End If
                    RichTextBox1.Visible = True
                    Vorschau.Visible = True
                    qTaskSel0.Visible = True
                End If
            End If
            Me.Cursor = Cursors.Arrow
        End If

        ' The table preview for CSV files makes two passes over the file: the first finds the
        ' delimiter and column count, and the second fills the cells.
        If vorschauFileType = 3 Then
            Me.Cursor = Cursors.AppStarting
            If f <> 1 Then
                ' quickviewCurrRow is reset to 0 for the new table.
                quickviewCurrRow = 0
                If quickviewOn2ndScreen = 1 Then
                    Form23.DataGridView1.Columns.Clear()
                    Form23.DataGridView1.Font = New Font(DataGridView1.Font.Name, Label1.Font.Size)

                Else
                    DataGridView1.Columns.Clear()
                    DataGridView1.Font = New Font(DataGridView1.Font.Name, Label1.Font.Size)
                End If

                Dim spltrs As Integer
                spltrs = 0

                Dim abtr As String
                Dim vorherkommas As Integer
                Dim aktuell As String

                Dim layersneeded As Integer

                Dim kb As String

                ' vorherkommas stays 1 until the first line has been scanned; only that line picks
                ' the delimiter.
                vorherkommas = 1

                ' Comma is the default. A semicolon anywhere in the first line switches the whole
                ' file to ";". Quotes are not interpreted, so every delimiter character starts a
                ' new cell.
                abtr = ","
                ' Err is cleared first so Err.Number shows whether this FileOpen failed. On
                ' failure the code jumps past both passes.
                Err.Clear()
                FileOpen(1, dn, OpenMode.Input)
                If Err.Number <> 0 Then GoTo LeaveLoop
                Do While Not EOF(1)
                    spltrs = 0
                    aktuell = LineInput(1)
                    If vorherkommas = 1 Then
                        vorherkommas = 0
                        For kx = 1 To Len(aktuell)
                            If Strings.Right(Strings.Left(aktuell, kx), 1) = ";" Then abtr = ";"
                        Next
                    End If
                    ' A trailing delimiter is appended when missing, so the last field is closed
                    ' like the others. Example: "a;b;c" becomes "a;b;c;", which has 3 delimiters
                    ' and so gives 3 columns named "1" to "3".
                    If (Strings.Right(aktuell, 1) = abtr) = False Then aktuell = aktuell & abtr
                    For kx = 1 To Len(aktuell)
                        If Strings.Right(Strings.Left(aktuell, kx), 1) = abtr Then
                            spltrs = spltrs + 1
                        End If
                    Next
                    ' ColumnCount only grows, so the grid ends with as many columns as the widest
                    ' line has fields. Every column's width is set to Form2.dpiMeasure.Width.
                    If quickviewOn2ndScreen = 1 Then
                        If spltrs > Form23.DataGridView1.ColumnCount Then Form23.DataGridView1.ColumnCount = spltrs
                        For kx = 0 To spltrs - 1
                            Form23.DataGridView1.Columns.Item(kx).Name = Trim(Str(kx + 1))
                            Form23.DataGridView1.Columns.Item(kx).Width = Form2.dpiMeasure.Width
                        Next
                    Else
                        If spltrs > DataGridView1.ColumnCount Then DataGridView1.ColumnCount = spltrs
                        For kx = 0 To spltrs - 1
                            DataGridView1.Columns.Item(kx).Name = Trim(Str(kx + 1))
                            DataGridView1.Columns.Item(kx).Width = Form2.dpiMeasure.Width
                        Next
                    End If
                Loop
                FileClose(1)

                ' kb collects the current cell's characters and layersneeded is the row being
                ' filled. The timestamp starts the 5000 ms cap for this pass.
                kb = ""
                Percent = (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                layersneeded = 0
                Err.Clear()
                FileOpen(1, dn, OpenMode.Input)
                If Err.Number <> 0 Then GoTo LeaveLoop
                Do While Not EOF(1)
                    spltrs = 0
                    aktuell = LineInput(1)
                    ' Empty lines are skipped without adding a row, so row indexes count only
                    ' non-empty lines.
                    If aktuell = "" Then GoTo keinzeileneu
                    If (Strings.Right(aktuell, 1) = abtr) = False Then aktuell = aktuell & abtr
                    If quickviewOn2ndScreen = 1 Then
                        Form23.DataGridView1.Rows.Add()
                    Else
                        DataGridView1.Rows.Add()
                    End If
                    ' Each character either ends a cell or is appended to kb. Ending a cell writes
                    ' kb to column spltrs of row layersneeded and moves on to the next column.
                    ' Example: "x,y," writes "x" to column 0 and "y" to column 1.
                    For kx = 1 To Len(aktuell)
                        If Strings.Right(Strings.Left(aktuell, kx), 1) = abtr Then
                            If quickviewOn2ndScreen = 1 Then
                                Form23.DataGridView1.CurrentCell = Form23.DataGridView1.Item(spltrs, layersneeded)
                                Form23.DataGridView1.CurrentCell.Value = kb
                            Else
                                DataGridView1.CurrentCell = DataGridView1.Item(spltrs, layersneeded)
                                DataGridView1.CurrentCell.Value = kb
                            End If
                            kb = ""
                            spltrs = spltrs + 1
                        Else
                            kb = kb & Strings.Right(Strings.Left(aktuell, kx), 1)
                        End If
                        ' After 5000 ms, the first cell of the following row gets a "[Preview ends
                        ' here]" marker and both loops are left, so large files show only their
                        ' beginning.
                        If Percent + 5000 <= (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                            Dim hinweisGrid As DataGridView = DataGridView1
                            If quickviewOn2ndScreen = 1 Then hinweisGrid = Form23.DataGridView1
                            hinweisGrid.CurrentCell = hinweisGrid.Item(0, layersneeded + 1)
                            If Form2.lang.Text = "1" Then
                                hinweisGrid.CurrentCell.Value = "[Preview ends here]"
                            Else
                                hinweisGrid.CurrentCell.Value = "[Vorschau endet hier]"

                            End If
                            GoTo LeaveLoop
                        End If
                    Next
                    ' Columns are widened again for any line longer than those seen in the first
                    ' pass.
                    If quickviewOn2ndScreen = 1 Then
                        If spltrs > Form23.DataGridView1.ColumnCount Then Form23.DataGridView1.ColumnCount = spltrs
                        For kx = 0 To spltrs - 1
                            Form23.DataGridView1.Columns.Item(kx).Name = Trim(Str(kx + 1))
                            Form23.DataGridView1.Columns.Item(kx).Width = Form2.dpiMeasure.Width
                        Next
                    Else
                        If spltrs > DataGridView1.ColumnCount Then DataGridView1.ColumnCount = spltrs
                        For kx = 0 To spltrs - 1
                            DataGridView1.Columns.Item(kx).Name = Trim(Str(kx + 1))
                            DataGridView1.Columns.Item(kx).Width = Form2.dpiMeasure.Width
                        Next
                    End If
                    ' The row index advances only after a filled line, so it stays in step with
                    ' the rows added.
                    layersneeded = layersneeded + 1
keinzeileneu:
                Loop
' The normal end and the early exits all land here. File number 1 is closed and the first cell is
' selected before the grid is shown.
LeaveLoop:
                FileClose(1)
                If quickviewOn2ndScreen = 1 Then
                    Form23.DataGridView1.CurrentCell = Form23.DataGridView1.Item(0, 0)
                    Form23.DataGridView1.Visible = True
                    SecondMonitorSymbolDisplay.Visible = True
                    Activate()
                Else
                    DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                    DataGridView1.Visible = True
                    Vorschau.Visible = True
                    qTaskSel0.Visible = True
                End If
            End If
            Me.Cursor = Cursors.Arrow
        End If

        ' For the document preview, the path and mode are written to the registry, a helper
        ' converts the file to RTF, and the result is read back from a temporary file.
        If vorschauFileType = 4 Then
            Me.Cursor = Cursors.AppStarting
            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", dn)
            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview_mode", 1)
            ' The image width limit passed to the helper is the text box width divided by
            ' dpiMeasure.Width / 100, with a small extra factor in certain width bands. Example:
            ' width 600 and dpiMeasure 150 give 400, while dpiMeasure 133 gives 600 / 1.33 × 1.06
            ' ≈ 478. At 105 or less, the raw width is used.
            If Form2.dpiMeasure.Width > 105 Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", RichTextBox1.Width / (Form2.dpiMeasure.Width / 100))
                If Form2.dpiMeasure.Width > 128 And Form2.dpiMeasure.Width < 138 Then SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", (RichTextBox1.Width / (Form2.dpiMeasure.Width / 100)) * 1.06)
                If Form2.dpiMeasure.Width > 178 And Form2.dpiMeasure.Width < 188 Then SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", (RichTextBox1.Width / (Form2.dpiMeasure.Width / 100)) * 1.045)
                If Form2.dpiMeasure.Width > 228 And Form2.dpiMeasure.Width < 238 Then SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", (RichTextBox1.Width / (Form2.dpiMeasure.Width / 100)) * 1.033)
                If Form2.dpiMeasure.Width > 262 And Form2.dpiMeasure.Width < 272 Then SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", (RichTextBox1.Width / (Form2.dpiMeasure.Width / 100)) * 1.065)
            Else
                SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", RichTextBox1.Width)
            End If
            ' Shell does not wait for the helper, so the loop below polls the "xmldoc_preview"
            ' value.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCPreviewExt.exe"" /xmldoc_preview", AppWinStyle.Hide)
            Percent_before_preview_XMLDoc = (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            ' The helper signals completion by clearing the value, after which GetSetting returns
            ' its "" default. Writing "no" skips the display. After 10000 ms the panels are hidden
            ' and the exit variable is set, so Panel27 stays hidden.
            Do While GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "") <> ""
                If GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "") = "no" Then
                    GoTo PEP_JustLeave2
                End If
                If Percent_before_preview_XMLDoc + 10000 <= (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                    Panel27.Visible = False
                    qTaskSel0.Visible = False
                    qTaskSel1.Visible = False
                    previewEP_exitvariable = 1
                    GoTo PEP_JustLeave2
                End If
            Loop
            ' The key is deleted so the next run starts from a clean state.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview")

            If quickviewOn2ndScreen = 1 Then
                Form2.ndaField.Clear()
                ' The converted RTF is read as ASCII from "~preview.tmp" in Form2.WorkDir and gets
                ' the same "\endash " replacement as RTF files. The file is deleted at the end of
                ' the block.
                Form2.ndaField.Text = My.Computer.FileSystem.ReadAllText(Form2.WorkDir.Text + "~preview.tmp", System.Text.Encoding.ASCII)
                Form2.ndaField.Text = Replace(Form2.ndaField.Text, "\endash ", "–")
                Form23.RichTextBox1.Clear()
                Form23.RichTextBox1.Rtf = Form2.ndaField.Text
                Form2.ndaField.Clear()
                Form23.RichTextBox1.Visible = True
                SecondMonitorSymbolDisplay.Visible = True
                Activate()
            Else
                Form2.ndaField.Clear()
                Form2.ndaField.Text = My.Computer.FileSystem.ReadAllText(Form2.WorkDir.Text + "~preview.tmp", System.Text.Encoding.ASCII)
                Form2.ndaField.Text = Replace(Form2.ndaField.Text, "\endash ", "–")
                RichTextBox1.Clear()
                RichTextBox1.Rtf = Form2.ndaField.Text
                Form2.ndaField.Clear()
                RichTextBox1.Visible = True
                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~preview.tmp")
PEP_JustLeave2:
            Me.Cursor = Cursors.Arrow
        End If

        ' For the ZIP preview, a helper lists the archive into a temporary file and sets
        ' "ZIP_Preview" to "done" when it finishes.
        If vorschauFileType = 6 Then
            Me.Cursor = Cursors.WaitCursor
            Dim zipvorschau As String
            zipvorschau = ""
            If Form2.lang.Text = "1" Then
                zipvorschau = "Contents of the ZIP archive:" & vbNewLine
            Else
                zipvorschau = "Inhalt des ZIP-Archivs:" & vbNewLine
            End If
            SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Preview", dn)
            Shell("""" & My.Application.Info.DirectoryPath & "\OCCmpr.exe"" /preview", AppWinStyle.Hide)
            Percent_before_preview_zip = (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            ' The loop waits at most 8000 ms. On timeout the exit variable is set to 1 and no
            ' listing is read.
            Do While (GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Preview", "") <> "done")
                If Percent_before_preview_zip + 8000 < (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                    previewEP_exitvariable = 1
                    Exit Do
                End If
            Loop
            If previewEP_exitvariable <> 1 Then
                ' Each line of the listing file under the user's Documents folder is appended
                ' below the heading line built above.
                FileOpen(1, My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~zip_preview.tmp", OpenMode.Input)
                Do While Not EOF(1)
                    zipvorschau = zipvorschau & LineInput(1) & vbNewLine
                Loop
                FileClose(1)

                If quickviewOn2ndScreen = 1 Then
                    Form23.RichTextBox1.Text = zipvorschau
                    Form23.RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                    Form23.RichTextBox1.Visible = True
                    SecondMonitorSymbolDisplay.Visible = True
                    Activate()
                Else
                    RichTextBox1.Text = zipvorschau
                    RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                    RichTextBox1.Visible = True
                    Vorschau.Visible = True
                    qTaskSel0.Visible = True
                End If

            End If
            Me.Cursor = Cursors.Arrow
        End If

        If vorschauFileType = 7 Then
            '   Titel und Autor auslesen
            Me.Cursor = Cursors.AppStarting

            ' For PDF files, the title and author are read directly from the raw file bytes.
            Dim pdfauthor, pdftitle, pdforiginal As String
            Dim dnstring As Byte()
            Dim dnstream As FileStream

            pdfauthor = ""
            pdftitle = ""
            Dim altadr As Long
            ' altadr first holds the file length and is then reused as the loop index.
            altadr = FileLen(dn)
            ' The byte array gets Length + 1 elements and the read fills from index 1, so index 0
            ' stays zero.
            dnstream = New FileStream(dn, FileMode.Open, FileAccess.Read)
            ReDim dnstring(CInt(dnstream.Length))
            dnstream.Read(dnstring, 1, CInt(FileLen(dn) - 2))
            dnstream.Close()

            ' The whole file is decoded with the system default code page so that InStr can search
            ' it. Only entries stored as readable text in the file can match.
            pdforiginal = System.Text.Encoding.Default.GetString(dnstring)

            Dim authort_s As String
            Dim autstplit As Integer

            Dim authpos As Integer

            authpos = 0

            '   Autor
            authpos = InStr(1, pdforiginal, "/author", CompareMethod.Text)
            ' InStr with CompareMethod.Text finds the first "/author" in any letter case. The
            ' window then takes up to 2050 characters ending 2048 past the match, so it starts one
            ' character before the match. Example: a match at position 100 takes Left 2148, then
            ' its last 2050 characters, which are positions 99 to 2148.
            If authpos > 0 Then
                authort_s = Strings.Right(Strings.Left(pdforiginal, authpos + 2048), 2050)

                autstplit = 0

                ' autstplit is a small state machine: it becomes 1 after the keyword, 2 after the
                ' next "(", and 3 after the closing ")". The state-2 test comes before the "("
                ' test, so the "(" itself is not collected. The ")" is collected and then cut off
                ' in state 3.
                For altadr = 1 To Len(authort_s)
                    If LCase(Strings.Right(Strings.Left(authort_s, altadr + 6), 7)) = "/author" Then
                        autstplit = 1
                    End If
                    If autstplit = 2 Then
                        If Strings.Right(Strings.Left(authort_s, altadr), 1) = ")" Then
                            autstplit = 3
                        End If
                        pdfauthor = pdfauthor & Strings.Right(Strings.Left(authort_s, altadr), 1)
                    End If
                    If autstplit = 1 Then
                        If Strings.Right(Strings.Left(authort_s, altadr), 1) = "(" Then autstplit = 2
                    End If
                    If autstplit = 3 Then
                        pdfauthor = Strings.Left(pdfauthor, Len(pdfauthor) - 1)
                        Exit For
                    End If
                Next
            End If

            authpos = 0

            '   Titel
            authpos = InStr(1, pdforiginal, "/title", CompareMethod.Text)
            If authpos > 0 Then
                authort_s = Strings.Right(Strings.Left(pdforiginal, authpos + 2048), 2050)

                autstplit = 0

                ' The title uses the same state machine with "/title", and only the first
                ' occurrence in the file is used. Example: "/Title (Report)" yields "Report"; a
                ' value not written in parentheses leaves the result empty.
                For altadr = 1 To Len(authort_s)
                    If LCase(Strings.Right(Strings.Left(authort_s, altadr + 5), 6)) = "/title" Then
                        autstplit = 1
                    End If
                    If autstplit = 2 Then
                        If Strings.Right(Strings.Left(authort_s, altadr), 1) = ")" Then
                            autstplit = 3
                        End If
                        pdftitle = pdftitle & Strings.Right(Strings.Left(authort_s, altadr), 1)
                    End If
                    If autstplit = 1 Then
                        If Strings.Right(Strings.Left(authort_s, altadr), 1) = "(" Then autstplit = 2
                    End If
                    If autstplit = 3 Then
                        pdftitle = Strings.Left(pdftitle, Len(pdftitle) - 1)
                        Exit For
                    End If
                Next
            End If
            Dim pdfinfo As String
            pdfinfo = ""
            ' A value that is a single space counts as empty. Each line is added only when its
            ' value is non-empty, so the box can end up blank.
            If pdftitle = " " Then pdftitle = ""
            If pdfauthor = " " Then pdfauthor = ""
            If Len(pdftitle) > 0 Then pdfinfo = "Titel: " & pdftitle
            If Len(pdfauthor) > 0 Then
                If Len(pdfinfo) > 0 Then pdfinfo = pdfinfo & vbNewLine
                pdfinfo = pdfinfo & "Autor: " & pdfauthor
            End If
            If quickviewOn2ndScreen = 1 Then
                Form23.RichTextBox1.Text = pdfinfo
                Form23.RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                Form23.RichTextBox1.Visible = True
                SecondMonitorSymbolDisplay.Visible = True
                Activate()
            Else
                RichTextBox1.Text = pdfinfo
                RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                RichTextBox1.Visible = True
                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If
            Me.Cursor = Cursors.Arrow
        End If

        ' For wave files, the path is only handed to Form2.openFileWav and wavePanel is shown; no
        ' content is read here.
        If vorschauFileType = 8 Then
            Form2.openFileWav.Text = dn
            wavePanel.Visible = True
        End If

        ' The text box is shown first, and readVCF is called with the path afterwards.
        If vorschauFileType = 10 Then
            If quickviewOn2ndScreen = 1 Then
                Form23.RichTextBox1.Visible = True
                SecondMonitorSymbolDisplay.Visible = True
                Activate()
            Else
                RichTextBox1.Visible = True
                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If

            readVCF(dn)
        End If

        ' Types 0 and 5 have no preview content, so their task strips are hidden. Any other type
        ' shows Panel27 unless a helper timed out.
        If vorschauFileType = 0 Or vorschauFileType = 5 Then
            qTaskSel0.Visible = False
            qTaskSel1.Visible = False
        Else
            If previewEP_exitvariable = 0 Then
                Panel27.Visible = True
                showColorGradientAgain()
            End If
        End If

        ' For the task labels, both a multi-selection and an empty selection end the method here,
        ' so the single-file rules below run only for one item. When
        ' ZweitesDateifensterToolStripMenuItem1 is checked, copy and move to the other window
        ' become the first two entries.
        If Form2.Fenster.Text = "2" Then

            If Form2.lang.Text = "1" Then
                If ListView2.SelectedItems.Count > 1 Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "Copy to Other File Window"
                        taskSel1.Text = "Move to Other File Window"
                        taskSel2.Text = "Calculate Occupied Space"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Calculate Occupied Space"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If
                    Exit Sub
                End If

                ' When nl is set, for nothing selected or only "..", the labels are left to
                ' resetTasksel.
                If nl = 1 Then
                    resetTasksel()
                    Exit Sub
                End If
            Else
                If ListView2.SelectedItems.Count > 1 Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "In anderes Fenster kopieren"
                        taskSel1.Text = "In anderes Fenster verschieben"
                        taskSel2.Text = "Speicherbedarf berechnen"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Speicherbedarf berechnen"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If
                    Exit Sub
                End If

                If nl = 1 Then
                    resetTasksel()
                    Exit Sub
                End If
            End If
        Else
            If Form2.lang.Text = "1" Then
                If ListView1.SelectedItems.Count > 1 Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "Copy to Other File Window"
                        taskSel1.Text = "Move to Other File Window"
                        taskSel2.Text = "Calculate Occupied Space"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Calculate Occupied Space"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If
                    Exit Sub
                End If

                If nl = 1 Then
                    resetTasksel()
                    Exit Sub
                End If
            Else
                If ListView1.SelectedItems.Count > 1 Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "In anderes Fenster kopieren"
                        taskSel1.Text = "In anderes Fenster verschieben"
                        taskSel2.Text = "Speicherbedarf berechnen"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Speicherbedarf berechnen"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If
                    Exit Sub
                End If

                If nl = 1 Then
                    resetTasksel()
                    Exit Sub
                End If
            End If
        End If

        ' From here the choice uses unbekannt, the type before the size and selection overrides.
        ' Each section below sets all six labels. Unknown, PDF, wave and contact files get no
        ' tasks beyond copy and move.
        If unbekannt = 0 Or unbekannt = 7 Or unbekannt = 8 Or unbekannt = 10 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = ""
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = ""
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If
        End If

        ' Images, text and documents can be edited and printed. Only images (type 1) get the
        ' wallpaper entry, and only JPEG and TIFF tails add the EXIF entry.
        If unbekannt = 1 Or unbekannt = 2 Or unbekannt = 4 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = "Edit this File"
                    taskSel3.Text = "Print this File"
                    If unbekannt = 1 Then
                        taskSel4.Text = "As Desktop Wallpaper"
                    Else
                        taskSel4.Text = ""
                    End If
                    pa = LCase(Strings.Right(dn, 4))
                    If pa = ".jpg" Or pa = ".jpe" Or LCase(Strings.Right(dn, 5)) = ".jpeg" Or pa = ".tif" Or LCase(Strings.Right(dn, 5)) = ".tiff" Then
                        taskSel5.Text = "Show EXIF Data"
                    Else
                        taskSel5.Text = ""
                    End If
                Else
                    taskSel0.Text = "Edit this file"
                    taskSel1.Text = "Print this file"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "Diese Datei bearbeiten"
                    taskSel3.Text = "Diese Datei drucken"
                    If unbekannt = 1 Then
                        taskSel4.Text = "Als Desktophintergrund"
                    Else
                        taskSel4.Text = ""
                    End If
                    pa = LCase(Strings.Right(dn, 4))
                    If pa = ".jpg" Or pa = ".jpe" Or LCase(Strings.Right(dn, 5)) = ".jpeg" Or pa = ".tif" Or LCase(Strings.Right(dn, 5)) = ".tiff" Then
                        taskSel5.Text = "EXIF-Daten zeigen"
                    Else
                        taskSel5.Text = ""
                    End If
                Else
                    taskSel0.Text = "Diese Datei bearbeiten"
                    taskSel1.Text = "Diese Datei drucken"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If
        End If

        ' CSV files get edit and print, but neither wallpaper nor EXIF.
        If unbekannt = 3 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = "Edit this File"
                    taskSel3.Text = "Print this File"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "Edit this File"
                    taskSel1.Text = "Print this File"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "Diese Datei bearbeiten"
                    taskSel3.Text = "Diese Datei drucken"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "Diese Datei bearbeiten"
                    taskSel1.Text = "Diese Datei drucken"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If
        End If

        ' For disc images, when the OS version string starts with "6.0" or "6.1" there is no entry
        ' for opening the image as a drive, and the burn entry moves up into the freed slot.
        If unbekannt = 5 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    If Strings.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Strings.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.1" Then
                        taskSel2.Text = ""
                    Else
                        taskSel2.Text = "Open Image as Drive"
                    End If
                    taskSel3.Text = ""
                    ' If slot 2 was left blank, the burn entry goes into slot 2; otherwise it goes
                    ' into slot 3.
                    If taskSel2.Text = "" Then
                        taskSel2.Text = "Burn Image on Disc"
                    Else
                        taskSel3.Text = "Burn Image on Disc"
                    End If
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    If Strings.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Strings.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.1" Then
                        taskSel0.Text = ""
                    Else
                        taskSel0.Text = "Open Image as Drive"
                    End If
                    taskSel1.Text = ""
                    If taskSel0.Text = "" Then
                        taskSel0.Text = "Burn Image on Disc"
                    Else
                        taskSel1.Text = "Burn Image on Disc"
                    End If
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    If Strings.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Strings.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.1" Then
                        taskSel2.Text = ""
                    Else
                        taskSel2.Text = "Abbild als Laufwerk öffnen"
                    End If
                    taskSel3.Text = ""
                    If taskSel2.Text = "" Then
                        taskSel2.Text = "Abbild auf Medium brennen"
                    Else
                        taskSel3.Text = "Abbild auf Medium brennen"
                    End If
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    If Strings.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Strings.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.1" Then
                        taskSel0.Text = ""
                    Else
                        taskSel0.Text = "Abbild als Laufwerk öffnen"
                    End If
                    taskSel1.Text = ""
                    If taskSel0.Text = "" Then
                        taskSel0.Text = "Abbild auf Medium brennen"
                    Else
                        taskSel1.Text = "Abbild auf Medium brennen"
                    End If
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If
        End If

        ' ZIP archives offer extract and test.
        If unbekannt = 6 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = "Extract ZIP Archive"
                    taskSel3.Text = "Test ZIP Archive"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "Extract ZIP Archive"
                    taskSel1.Text = "Test ZIP Archive"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "ZIP-Archiv extrahieren"
                    taskSel3.Text = "ZIP-Archiv testen"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "ZIP-Archiv extrahieren"
                    taskSel1.Text = "ZIP-Archiv testen"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If
        End If

        ' Archives for the first handler use its configured extension in their labels, with the
        ' leading dot dropped and the rest upper-cased. Example: ".abc" gives "ABC", so the labels
        ' read "Extract ABC Archive" and "Test ABC Archive".
        If unbekannt = 11 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = "Extract " & Strings.Right(UCase(pas(0)), Len(pas(0)) - 1) & " Archive"
                    taskSel3.Text = "Test " & Strings.Right(UCase(pas(0)), Len(pas(0)) - 1) & " Archive"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "Extract " & Strings.Right(UCase(pas(0)), Len(pas(0)) - 1) & " Archive"
                    taskSel1.Text = "Test " & Strings.Right(UCase(pas(0)), Len(pas(0)) - 1) & " Archive"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = Strings.Right(UCase(pas(0)), Len(pas(0)) - 1) & "-Archiv extrahieren"
                    taskSel3.Text = Strings.Right(UCase(pas(0)), Len(pas(0)) - 1) & "-Archiv testen"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = Strings.Right(UCase(pas(0)), Len(pas(0)) - 1) & "-Archiv extrahieren"
                    taskSel1.Text = Strings.Right(UCase(pas(0)), Len(pas(0)) - 1) & "-Archiv testen"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If
        End If

        ' The second handler gets the same labels, built from pas2(0).
        If unbekannt = 12 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = "Extract " & Strings.Right(UCase(pas2(0)), Len(pas2(0)) - 1) & " Archive"
                    taskSel3.Text = "Test " & Strings.Right(UCase(pas2(0)), Len(pas2(0)) - 1) & " Archive"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "Extract " & Strings.Right(UCase(pas2(0)), Len(pas2(0)) - 1) & " Archive"
                    taskSel1.Text = "Test " & Strings.Right(UCase(pas2(0)), Len(pas2(0)) - 1) & " Archive"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = Strings.Right(UCase(pas2(0)), Len(pas2(0)) - 1) & "-Archiv extrahieren"
                    taskSel3.Text = Strings.Right(UCase(pas2(0)), Len(pas2(0)) - 1) & "-Archiv testen"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = Strings.Right(UCase(pas2(0)), Len(pas2(0)) - 1) & "-Archiv extrahieren"
                    taskSel1.Text = Strings.Right(UCase(pas2(0)), Len(pas2(0)) - 1) & "-Archiv testen"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If
        End If

        ' For files too large to preview, the preview controls on this form are hidden and the
        ' size notice with its two labels is shown. The task labels already follow the real type
        ' through unbekannt.
        If vorschauFileType = 9 Then
            RichTextBox1.Visible = False
            PictureBox1.Visible = False
            DataGridView1.Visible = False
            qTaskSel0.Visible = False
            sizeNotice.Visible = True
            Label9.Visible = True
            Label11.Visible = True
        End If

        ' As a last step, a single selected folder gets the folder tasks, overwriting whatever the
        ' type rules set, because a folder name can also end in a known extension. The path is the
        ' list's folder text followed by the item text.
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 1 And My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text) = True Then
                If Form2.lang.Text = "1" Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "Copy to Other File Window"
                        taskSel1.Text = "Move to Other File Window"
                        taskSel2.Text = "Calculate Occupied Space"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Calculate Occupied Space"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If
                Else
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "In anderes Fenster kopieren"
                        taskSel1.Text = "In anderes Fenster verschieben"
                        taskSel2.Text = "Speicherbedarf berechnen"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Speicherbedarf berechnen"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If
                End If
            End If
        Else
            If ListView1.SelectedItems.Count = 1 And My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems.Item(0).Text) = True Then
                If Form2.lang.Text = "1" Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "Copy to Other File Window"
                        taskSel1.Text = "Move to Other File Window"
                        taskSel2.Text = "Calculate Occupied Space"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Calculate Occupied Space"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If
                Else
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "In anderes Fenster kopieren"
                        taskSel1.Text = "In anderes Fenster verschieben"
                        taskSel2.Text = "Speicherbedarf berechnen"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Speicherbedarf berechnen"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If
                End If
            End If
        End If
    End Sub
End Class
