' Part of the main form that turns a vCard file into a labelled text summary, resets the default
' task captions, and handles renaming, sorting and column sizing in the file list views. readVCF
' reads the whole file, gathers each known property, and only then builds the text, choosing
' English or German labels from Form2.lang. The two label-edit handlers must run in order:
' BeforeLabelEdit stores the current name in labelEditOld, and AfterLabelEdit renames from that
' name. LastColumn and LastColumnSO carry the sort state from one column click to the next, and
' sort choices and column widths are stored with SaveSetting.
Imports Microsoft
Imports System.Data.OleDb
Imports System.Threading
Imports System.Security.Cryptography
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ServiceProcess
Imports System.Net.NetworkInformation

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the vCard at path dn one line at a time. Name, org, title and eml keep only the last
    ''' matching line, while addresses, phones and URLs add one line each to adr_temp, tel_temp and
    ''' url_temp. The labelled summary goes to Form23 when quickviewOn2ndScreen is 1, otherwise to
    ''' this form's RichTextBox1.
    ''' </summary>
    Public Sub readVCF(ByVal dn As String) 'Read vCard

        On Error Resume Next
        Dim lin As String
        Dim Name, adr, adr_temp, eml, org, title, tel, tel_temp, url, url_temp, iac As String
        Dim ausgabe As String
        Dim i, ip, ia, [is], t3, t5, a2, a4, a5, ic, ie As Integer
        lin = ""
        Name = ""
        adr = ""
        adr_temp = ""
        eml = ""
        org = ""
        tel = ""
        tel_temp = ""
        iac = ""
        title = ""
        url = ""
        url_temp = ""

        ' File number 1 is fixed here and released by FileClose once the loop ends; nothing is
        ' shown until the whole file has been read.
        FileOpen(1, dn, OpenMode.Input)

        Do Until EOF(1)
            lin = Trim(LineInput(1))
            ' Changes the property's first ';' into ':' so lines with parameters pass the prefix
            ' tests below. For example "TEL;CELL:123" becomes "TEL:CELL:123", and "EMAIL;..."
            ' becomes "EMAIL:..." because its ';' is the 6th character.
            For i = 1 To 6            'replace first ';' within the first 6 characters with ':'
                If Strings.Right(Strings.Left(lin, i), 1) = ";" Then
                    lin = Strings.Left(lin, i - 1) & ":" & Strings.Right(lin, Len(lin) - i)
                    Exit For
                End If
            Next i
            ' N and FN both write Name, so whichever of them comes later in the file is the one
            ' shown.
            If Strings.Left(lin, 2) = "N:" Then
                Name = Strings.Right(lin, Len(lin) - 2)
                ' Looks for a second ':' so parameters are skipped: "N;CHARSET=UTF-8:Doe;John"
                ' became "N:CHARSET=UTF-8:Doe;John", and the ':' found at position 16 leaves
                ' "Doe;John". With no second ':', the text after "N:" is kept.
                For ip = 3 To Len(lin) 'search first occurence of ':' in line
                    If Strings.Right(Strings.Left(lin, ip), 1) = ":" Then
                        Name = Strings.Right(lin, Len(lin) - ip)
                        Exit For
                    End If
                Next ip
                ' Each Replace pass roughly halves a run of ';', so five passes shrink runs of up
                ' to 32 to one. For example "Doe;John;;;" becomes "Doe;John;", and the next step
                ' turns that into "Doe, John, ".
                For t5 = 1 To 5
                    Name = Name.Replace(";;", ";") 'delete double ';'s
                Next t5
                Name = Name.Replace(";", ", ") 'replace ';'s with ', '
            End If

            If Strings.Left(lin, 3) = "FN:" Then
                Name = Strings.Right(lin, Len(lin) - 3)
                For ip = 4 To Len(lin) 'search first occurence of ':' in line
                    If Strings.Right(Strings.Left(lin, ip), 1) = ":" Then
                        Name = Strings.Right(lin, Len(lin) - ip)
                        Exit For
                    End If
                Next ip
            End If


            ' An address line adds an entry only when a second ':' follows the type parameters.
            ' Without one, adr just repeats what was collected before.
            If Strings.Left(lin, 4) = "ADR:" Then
                adr = Strings.Right(lin, Len(lin) - 4)
                iac = ""
                For ia = 5 To Len(lin) 'search first occurence of ':' in line
                    If Strings.Right(Strings.Left(lin, ia), 1) = ":" Then
                        ' Types are found anywhere in the text before the ':' and case is ignored.
                        ' "work" overwrites "home", while "fax" is added to whichever tag is
                        ' already set.
                        If InStr(Strings.Left(lin, ia), "home", CompareMethod.Text) > 0 Then
                            iac = "#HOME#"
                        End If
                        If InStr(Strings.Left(lin, ia), "work", CompareMethod.Text) > 0 Then
                            iac = "#WORK#"
                        End If
                        If InStr(Strings.Left(lin, ia), "fax", CompareMethod.Text) > 0 Then
                            iac = iac & "#FAX#"
                        End If
                        iac = iac & Strings.Right(lin, Len(lin) - ia)
                        ' The leading ';' can only be dropped when no type tag was written in
                        ' front; otherwise it is removed later through the ": , " cleanup on the
                        ' finished text.
                        If Strings.Left(iac, 1) = ";" Then
                            iac = Strings.Right(iac, Len(iac) - 1)
                        End If
                        If Strings.Right(iac, 1) = ";" Then
                            iac = Strings.Left(iac, Len(iac) - 1)
                        End If
                        adr_temp = adr_temp & iac & vbNewLine
                        Exit For
                    End If
                Next ia

                ' The collapsing and the ';' to ", " step run over all collected addresses each
                ' time. Earlier entries no longer contain ';', so running them again changes
                ' nothing.
                For a2 = 1 To 5
                    adr_temp = adr_temp.Replace(";;", ";") 'delete double ';'s
                Next

                adr_temp = adr_temp.Replace(";", ", ")


                ' Trim removes the newline at the end of the collected text, and the next line
                ' adds exactly one back, so the address block ends with a single line break.
                adr_temp = Trim(adr_temp)
                adr = adr_temp & vbNewLine
            End If

            If Strings.Left(lin, 4) = "ORG:" Then
                org = Strings.Right(lin, Len(lin) - 4)
                For [is] = 5 To Len(lin) 'search first occurence of ':' in line
                    If Strings.Right(Strings.Left(lin, [is]), 1) = ":" Then
                        org = Strings.Right(lin, Len(lin) - [is])
                        Exit For
                    End If
                Next [is]
                For a5 = 1 To 5
                    org = org.Replace(";;", ";") 'delete double ';'s
                Next
                If Strings.Left(org, 1) = ";" Then
                    org = Strings.Right(org, Len(org) - 1)
                End If
                If Strings.Right(org, 1) = ";" Then
                    org = Strings.Left(org, Len(org) - 1)
                End If
                org = org.Replace(";", ", ")

                org = Trim(org)
            End If

            If Strings.Left(lin, 6) = "TITLE:" Then
                title = Strings.Right(lin, Len(lin) - 6)
                For t5 = 7 To Len(lin) 'search first occurence of ':' in line
                    If Strings.Right(Strings.Left(lin, t5), 1) = ":" Then
                        title = Strings.Right(lin, Len(lin) - t5)
                        Exit For
                    End If
                Next t5
            End If

            ' lin is cut down to the text after "TEL:". The EMAIL and URL tests further down
            ' therefore see this shorter text for the rest of the iteration.
            If Strings.Left(lin, 4) = "TEL:" Then
                lin = Strings.Right(lin, Len(lin) - 4)
                iac = ""
                ' Example: "TEL;WORK;FAX:123" became "TEL:WORK;FAX:123", leaving "WORK;FAX:123".
                ' The ':' is found at position 13, giving "#WORK##FAX#123". A line with no ':'
                ' after "TEL:" adds nothing.
                For ie = 1 To Len(lin) 'search first occurence of ':' in line
                    If Strings.Right(Strings.Left(lin, ie), 1) = ":" Then
                        If InStr(Strings.Left(lin, ie), "cell", CompareMethod.Text) > 0 Then
                            iac = "#CELL#"
                        End If
                        If InStr(Strings.Left(lin, ie), "home", CompareMethod.Text) > 0 Then
                            iac = "#HOME#"
                        End If
                        If InStr(Strings.Left(lin, ie), "work", CompareMethod.Text) > 0 Then
                            iac = "#WORK#"
                        End If
                        If InStr(Strings.Left(lin, ie), "fax", CompareMethod.Text) > 0 Then
                            iac = iac & "#FAX#"
                        End If
                        iac = iac & Strings.Right(lin, Len(lin) - ie)
                        If Strings.Left(iac, 1) = ";" Then
                            iac = Strings.Right(iac, Len(iac) - 1)
                        End If
                        If Strings.Right(iac, 1) = ";" Then
                            iac = Strings.Left(iac, Len(iac) - 1)
                        End If
                        tel_temp = tel_temp & iac & vbNewLine
                        Exit For
                    End If
                Next ie

                For t5 = 1 To 5
                    tel_temp = tel_temp.Replace(";;", ";") 'delete double ';'s
                Next t5

                tel_temp = tel_temp.Replace(";", ", ")
                ' tel_temp already ends with a line break, so adding another leaves an empty line
                ' after the phone block.
                tel = tel_temp & vbNewLine
            End If

            ' Any line starting with "EMAIL" matches. The text after its first ':' is taken, so
            ' type parameters stay in eml until the removals below.
            If Strings.Left(lin, 5) = "EMAIL" Then
                For t3 = 5 To Len(lin)
                    If Strings.Right(Strings.Left(lin, t3), 1) = ":" Then
                        eml = Strings.Right(lin, Len(lin) - t3)
                        Exit For
                    End If
                Next t3

                For t5 = 1 To 5
                    eml = eml.Replace(";;", ";")
                Next t5

                If Strings.Left(eml, 1) = ";" Then
                    eml = Strings.Right(eml, Len(eml) - 1)
                End If
                If Strings.Right(eml, 1) = ";" Then
                    eml = Strings.Left(eml, Len(eml) - 1)
                End If

                ' The forms are removed both with and without a space because the previous Replace
                ' has already turned each ';' into ", ". For example "PREF,INTERNET:" followed by
                ' an address is reduced to just the address.
                eml = eml.Replace(";", ", ")
                eml = eml.Replace("TYPE=PREF,INTERNET:", "")
                eml = eml.Replace("TYPE=PREF, INTERNET:", "")
                eml = eml.Replace("PREF,INTERNET:", "")
                eml = eml.Replace("PREF, INTERNET:", "")
                eml = eml.Replace("type=WORK,type=PREF:", "")
                eml = eml.Replace("type=WORK, type=PREF:", "")

                eml = Trim(eml)
            End If

            ' Works like the TEL branch but only knows the home and work tags. "URL;WORK:"
            ' followed by an address gives "#WORK#" plus the address.
            If Strings.Left(lin, 4) = "URL:" Then
                lin = Strings.Right(lin, Len(lin) - 4)
                iac = ""
                For ic = 1 To Len(lin) 'search first occurence of ':' in line
                    If Strings.Right(Strings.Left(lin, ic), 1) = ":" Then
                        If InStr(Strings.Left(lin, ic), "home", CompareMethod.Text) > 0 Then
                            iac = "#HOME#"
                        End If
                        If InStr(Strings.Left(lin, ic), "work", CompareMethod.Text) > 0 Then
                            iac = "#WORK#"
                        End If
                        iac = iac & Strings.Right(lin, Len(lin) - ic)
                        url_temp = url_temp & iac & vbNewLine
                        Exit For
                    End If
                Next ic

                For a4 = 1 To 5
                    url_temp = url_temp.Replace(";;", ";") 'delete double ';'s
                Next
                If Strings.Left(iac, 1) = ";" Then
                    iac = Strings.Right(lin, Len(lin) - 1)
                End If
                If Strings.Right(iac, 1) = ";" Then
                    iac = Strings.Left(lin, Len(lin) - 1)
                End If

                url_temp = url_temp.Replace(";", ", ")
                url = url_temp & vbNewLine
            End If

        Loop

        FileClose(1)

        ausgabe = ""

        ' The Name block is always written, even when the file had no N or FN line.
        ausgabe = "Name:" & vbNewLine & Name & vbNewLine & vbNewLine


        ' The title is shown only together with an organisation, on the line below it. A title
        ' without an ORG line is dropped.
        If Len(org) > 0 Then
            If Len(title) > 0 Then
                org = org & vbNewLine & title
            End If
            ausgabe = ausgabe & "Organisation:" & vbNewLine & org & vbNewLine & vbNewLine
        End If


        If Len(adr) > 0 Then
            ' A language value of "1" selects the English labels; any other value selects German.
            If Form2.lang.Text = "1" Then
                adr = adr.Replace("#HOME#", "Home: ")
                adr = adr.Replace("#WORK#", "Work: ")
            Else
                adr = adr.Replace("#HOME#", "Zuhause: ")
                adr = adr.Replace("#WORK#", "Arbeit: ")
            End If

            If Form2.lang.Text = "1" Then
                ausgabe = ausgabe & "Address:" & vbNewLine & adr
            Else
                ausgabe = ausgabe & "Adresse:" & vbNewLine & adr
            End If
        End If


        If Len(tel) > 0 Then
            If Form2.lang.Text = "1" Then
                tel = tel.Replace("#CELL#", "Mobile: ")
                tel = tel.Replace("#HOME#", "Home: ")
                tel = tel.Replace("#WORK#", "Work: ")
            Else
                tel = tel.Replace("#CELL#", "Mobil: ")
                tel = tel.Replace("#HOME#", "Zuhause: ")
                tel = tel.Replace("#WORK#", "Arbeit: ")
            End If
            ' The two Replace steps, in this order, merge a type with fax. "#WORK##FAX#123"
            ' becomes "Work: (Fax): 123" and then "Work (Fax): 123".
            tel = tel.Replace("#FAX#", "(Fax): ")
            tel = tel.Replace(": (Fax):", " (Fax):")

            If Form2.lang.Text = "1" Then
                ausgabe = ausgabe & "Telephone:" & vbNewLine & tel
            Else
                ausgabe = ausgabe & "Telefon:" & vbNewLine & tel
            End If
        End If


        If Len(url) > 0 Then
            If Form2.lang.Text = "1" Then
                url = url.Replace("#HOME#", "Home: ")
                url = url.Replace("#WORK#", "Work: ")
            Else
                url = url.Replace("#HOME#", "Privat: ")
                url = url.Replace("#WORK#", "Arbeit: ")
            End If
            ausgabe = ausgabe & "Internet:" & vbNewLine & url
        End If

        If Len(eml) > 0 Then
            If Form2.lang.Text = "1" Then
                ausgabe = ausgabe & "Email:" & vbNewLine & eml & vbNewLine & vbNewLine
            Else
                ausgabe = ausgabe & "E-Mail:" & vbNewLine & eml & vbNewLine & vbNewLine
            End If
        End If

        ' Removes the leftover separator that follows a label. "#HOME#;Main St 1;Town" became
        ' "Home: , Main St 1, Town" and now reads "Home: Main St 1, Town".
        ausgabe = ausgabe.Replace(": , ", ": ")
        ' Removes or replaces the fixed character sequences listed in the code across the whole
        ' summary text, so it applies to every block at once.
        ausgabe = ausgabe.Replace("2â€¬", "")
        ausgabe = ausgabe.Replace("â€ª", "")
        ausgabe = ausgabe.Replace("Â", "")
        ausgabe = ausgabe.Replace("Ã¶", "ö")
        ausgabe = ausgabe.Replace("ÃŸ", "ß")

        If quickviewOn2ndScreen = 1 Then
            Form23.RichTextBox1.Text = ausgabe
            Exit Sub
        Else
            RichTextBox1.Text = ausgabe
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Puts the six task captions back to their defaults in the current language. taskSel5 is
    ''' always left empty.
    ''' </summary>
    Sub resetTasksel() 'Reset list of most recent task #

        On Error Resume Next

        If Form2.lang.Text = "1" Then
            taskSel0.Text = "Create New Folder"
            taskSel1.Text = "Search for Files"
            taskSel2.Text = "Show Photos"
            taskSel3.Text = "Slide Show"
            taskSel4.Text = "Determine IP Address and Location"
            taskSel5.Text = ""

        Else
            taskSel0.Text = "Neuen Ordner erstellen"
            taskSel1.Text = "Nach Dateien suchen"
            taskSel2.Text = "Fotoverwaltung"
            taskSel3.Text = "Dia-Schau"
            taskSel4.Text = "IP-Adresse und Standort ermitteln"
            taskSel5.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Handles renames in both list views; the pane that raised the event decides the folder. The
    ''' path is built by plain joining, so the Location texts must end with a path separator. A
    ''' rename counts as failed when the old path still exists afterwards; in that case the edit is
    ''' cancelled and a message is shown.
    ''' </summary>
    Private Sub ListView1_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView1.AfterLabelEdit, ListView2.AfterLabelEdit

        'updates label
        On Error Resume Next

        Dim labelExist, labelExistSeperateWindow As Integer
        ' The pane that sent the edit gives the folder of the renamed entry.
        Dim labelLoc As String = Form2.Location.Text
        If sender Is ListView2 Then labelLoc = Form2.Location_b.Text

        ' The edit is cancelled when the name is unchanged. labelEditOld comes from
        ' BeforeLabelEdit.
        If labelEditOld = e.Label.ToString Then
            e.CancelEdit = True
            Exit Sub
        End If

        labelExist = 0
        labelExistSeperateWindow = 0

        ' This flag records that the old entry is a folder, which decides later whether the folder
        ' or the file message is shown.
        If My.Computer.FileSystem.DirectoryExists(labelLoc & labelEditOld) Then
            labelExistSeperateWindow = 1
        End If
        If My.Computer.FileSystem.DirectoryExists(labelLoc & e.Label.ToString) Then
            labelExist = 1
        End If
        If My.Computer.FileSystem.FileExists(labelLoc & e.Label.ToString) Then
            labelExist = 1
        End If

        ' A change of letter case only, such as "report" to "Report", must not count as a clash
        ' with itself, so in that case the rename is allowed.
        If LCase(labelLoc & labelEditOld) = LCase(labelLoc & e.Label.ToString) Then
            labelExist = 0
        End If

        ' Err is cleared just before Rename so that the check below sees only a Rename failure.
        Err.Clear()
        If labelExist = 0 Then
            Rename(labelLoc & labelEditOld, labelLoc & e.Label.ToString)
        End If
        If Err.Number <= 0 Then
            ' After a change of letter case, the old path still "exists" when names ignore case,
            ' so leaving here keeps the check below from reporting a failure that did not happen.
            If LCase(labelLoc & labelEditOld) = LCase(labelLoc & e.Label.ToString) Then Exit Sub
        End If


        If labelExistSeperateWindow = 1 Then
            If My.Computer.FileSystem.DirectoryExists(labelLoc & labelEditOld) Then
                e.CancelEdit = True
                If Form2.lang.Text = "1" Then
                    MsgBox("The folder could not be renamed.", MsgBoxStyle.Critical, "Rename")
                Else
                    MsgBox("Der Ordner konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                End If
            End If
        Else
            If My.Computer.FileSystem.FileExists(labelLoc & labelEditOld) Then
                e.CancelEdit = True
                If Form2.lang.Text = "1" Then
                    MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
                Else
                    MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancels editing while Timer11 is running and for the ".." parent entry. Otherwise it keeps
    ''' the current text for AfterLabelEdit.
    ''' </summary>
    Private Sub ListView1_BeforeLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView1.BeforeLabelEdit, ListView2.BeforeLabelEdit

        'stores current label and disables edit mode for ".." label
        On Error Resume Next

        If Timer11.Enabled Then e.CancelEdit = True : Exit Sub

        If sender.Items(e.Item).Text = ".." Then e.CancelEdit = True : Exit Sub

        labelEditOld = sender.Items(e.Item).Text

    End Sub

    ''' <summary>
    ''' Sorts ListView1 by the clicked column. Clicking the same column again reverses the current
    ''' order, and each choice is stored as the "Sort" setting: 0 for unsorted, 5 for descending by
    ''' name, and 1 to 4 for the other columns.
    ''' </summary>
    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick

        'click on columns to sort entries
        On Error Resume Next

        If NavContainer.Visible = True Then NavContainer.Visible = False : ListView1.Focus()

        Form2.Fenster.Text = "1"

        If e.Column = 0 Then
            ' A repeated click on column 0 switches between descending and unsorted. Unsorted
            ' reloads the list with EinlesenLokal to get back the order in which items were read.
            If LastColumn = 0 Then
                If ListView1.Sorting = SortOrder.Descending Then

                    ListView1.Sorting = SortOrder.None
                    EinlesenLokal()
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 0)
                    LastColumnSO = 2
                    Exit Sub

                Else
                    ListView1.Sorting = SortOrder.Descending
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 5)
                    LastColumnSO = 1
                    Exit Sub
                End If
            Else
                ' When column 0 is chosen after another column, the sort state is reset, the view
                ' ends unsorted, and the list is reloaded.
                LastColumn = 0
                LastColumnSO = 0
                ListView1.Sorting = SortOrder.None
                ListView1.Sorting = SortOrder.Descending
                ListView1.Sorting = SortOrder.None
                ListView1.Sorting = SortOrder.Descending
                ListView1.Sorting = SortOrder.None
                SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 0)
                EinlesenLokal()
                Exit Sub
            End If
        End If

        ' Only reached for columns 1 to 4 clicked a second time in a row. LastColumnSO switches
        ' between 0 and 99 on each such click.
        If e.Column = LastColumn Then
            Dim i As Integer = 0
            For i = 0 To ListView1.Items.Count - 1
                ' Writes keys that count down from the top into hidden column 8: with 3 items the
                ' first gets 2 and the last 0. The D20 padding makes the text order of these keys
                ' match their number order, and sorting by them reverses the current order.
                ListView1.Items.Item(i).SubItems(8).Text = (ListView1.Items.Count - 1 - i).ToString("D20")
            Next
            ListView1.ListViewItemSorter = New ListViewItemComparer(8)
            If LastColumnSO = 99 Then
                LastColumnSO = 0

                Exit Sub
            Else
                LastColumnSO = 99
                Exit Sub
            End If
        Else
            LastColumnSO = 0
        End If

        ' Columns 1 and 3 are sorted through comparer keys 5 and 6, columns 2 and 4 through their
        ' own index.
        If e.Column = 1 Then
            LastColumn = 1
            ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 1)
        End If

        If e.Column = 2 Then
            LastColumn = 2
            ListView1.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 2)
        End If

        If e.Column = 3 Then
            LastColumn = 3
            ListView1.ListViewItemSorter = New ListViewItemComparer(6)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 3)
        End If

        If e.Column = 4 Then
            LastColumn = 4
            ListView1.ListViewItemSorter = New ListViewItemComparer(4)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 4)
        End If

    End Sub

    ''' <summary>
    ''' Saves the widths of the visible columns once start-up has finished. Hidden columns 5 to 8
    ''' are pushed back to width 0 when any of them has been widened.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged

        'store new column width settings
        On Error Resume Next

        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView1.Columns(5).Width > 0 Or ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Then
                ListView1.Columns(e.ColumnIndex).Width = 0
            End If
        End If


        If startUpCompleted = 0 Then Exit Sub

        ' Only a change to columns 0 to 3 saves anything. Column 4's width is stored together with
        ' them, and only when it is above 0, so collapsing it keeps its last stored width.
        If e.ColumnIndex >= 4 Then Exit Sub

        SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col0", ListView1.Columns(0).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col1", ListView1.Columns(1).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col2", ListView1.Columns(2).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col3", ListView1.Columns(3).Width)

        If ListView1.Columns(4).Width > 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col4", ListView1.Columns(4).Width)
        End If

    End Sub

    ''' <summary>
    ''' Applies the same collapse while a column is being dragged, so columns 5 to 8 stay at width 0
    ''' even during resizing.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging

        'keep hidden columns collapsed
        On Error Resume Next

        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView1.Columns(5).Width > 0 Or ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Then
                ListView1.Columns(e.ColumnIndex).Width = 0
            End If
        End If

    End Sub


End Class
