' Reads the controls of this options dialog and writes every choice to the per-user VB settings
' store under "Operation Center x64 Platform", then applies part of the result straight to Form1.
' Checkbox-list flags are first reset to 0 and then set to 1 for each checked caption, in German
' or English, so unchecked entries always end at 0. Design, language, transparency and preview
' changes set the local flag ll, which turns the tail of Apply into a restart: flags go to the
' "Temporary" section, Form1.Timer38 is restarted and the dialog closes. Without a restart, list
' views, title, date label, full-screen layout and plugins are refreshed in place.
Imports System.IO

Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    Public Sub Apply()
        ' Every failing statement is skipped and execution goes on with the next one. This matters
        ' here because DeleteSetting raises an error when the key is absent, and the file and
        ' process calls below can fail as well.
        On Error Resume Next
        ' Holds the previous Main_Windows_transparent value as a string. The later "= 1" and "= 0"
        ' tests rely on VB's implicit string-to-number conversion.
        Dim Transp As String
        ' Restart flag. Any branch that sets it to 1 sends Apply into the restart block near the
        ' end, which closes the dialog and returns early.
        Dim ll As Integer
        ' All checkbox-list flags are cleared before the loop. The loop only ever writes 1, so
        ' this reset is what stores 0 for items the user left unchecked.
        SaveSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "View_transp", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_also_unknown", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Prevent_Space_Block", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_NoAsking", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Do_not_ask_for_Feedback", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 0)
        ' Becomes 1 when Show_Menu_always is stored as 1. It then decides whether Form1's menu
        ' strip is visible.
        Dim tim As Integer = 0
        Dim ii As Integer
        ' Runs zero times when nothing is checked, so every flag keeps the 0 written above. Each
        ' item is matched by its exact caption text, and a caption that matches none of the
        ' strings below changes no setting.
        For ii = 0 To CheckedListBox1.CheckedItems.Count - 1
            ' German and English captions map to the same keys. This lets the same loop work
            ' whichever language filled the list, and a checked item in either language stores 1.
            If CheckedListBox1.CheckedItems(ii).ToString = "Versteckte Dateien anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Dateien > 10 MB nicht als Vorschau anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Auch Dateien mit unbekanntem Format als Vorschau zeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_also_unknown", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Vorschau auf zweitem Bildschirm anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Bei Textdateien in der Vorschau Sonderzeichen korrigieren" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Keine individuellen Icons zeigen (schneller)" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Fast_read", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Transparenzeffekt beim Betrachten von Bildern" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "View_transp", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Vereinfachte Auswahl von Objekten aktivieren" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Hoher Kontrast der Titelleiste des aktiven Dateifensters" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Gitterlinien in Dateifenstern zeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Bei detaillierter Liste die Auswahl über die gesamte Zeile erstrecken" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Ordner durch einfachen Klick öffnen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Zuletzt besuchten Pfad im Dateifenster fett hervorheben" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Farbverlauf als Hintergrund der Dateivorschau" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Fenster über linken Bildschirmrand hinaus schieben, um Größe zu optimieren" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Warnen, aber nicht blockieren, wenn zu wenig Speicherplatz verfügbar ist" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Prevent_Space_Block", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Unter ""Wechseln zu - Eingabeaufforderung"" die Windows PowerShell ausführen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Unter ""Zugriff auf USB-Gerät"" internen Assistenten starten" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Dateien mit dem integrierten Editor bearbeiten" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Die Dia-Schau ohne Rückfrage beenden" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_NoAsking", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Nicht aktiv nach Feedback zu Operation Center fragen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Do_not_ask_for_Feedback", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Im Vollbild-Modus die Taskleiste nicht überdecken" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "32-/64-Bit-Modus nicht in der Titelleiste zeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 1)
            End If
            ' English captions start here. Each one repeats a German caption above and writes the
            ' same key.
            If CheckedListBox1.CheckedItems(ii).ToString = "Show hidden files" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Do not show files > 10 MB as preview" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Also show files with unknown format as preview" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_also_unknown", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Show preview on second screen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Correct special characters in text files in the preview" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Do not show individual icons (faster)" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Fast_read", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Fade when viewing images" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "View_transp", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Enable simplified selection of objects" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "High contrast of the title bar of the active file window" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Show grid lines in file windows" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Extend the selection over the entire line when showing a detailed list" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Open folders with a single click" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Highlight last visited path in bold in the file window" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Color gradient as background of file preview" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Move window beyond the left edge of the screen to optimise size" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Warn but do not block when not enough disk space is available" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Prevent_Space_Block", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Run the Windows PowerShell on ""Go To - Command Line""" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Run internal wizard on ""Access to USB Device""" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Edit files using the internal editor" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Quit the slide show without asking" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_NoAsking", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Do not actively ask for feedback on Operation Center" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Do_not_ask_for_Feedback", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Do not cover the taskbar in full screen mode" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1)
            End If
            If CheckedListBox1.CheckedItems(ii).ToString = "Do not show 32 or 64 Bit Mode in title bar" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 1)
            End If

        Next
        ' GetSetting returns a string, and VB converts it for this numeric comparison. A missing
        ' key yields the default 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            tim = 1
        End If
        ' The menu strip is only shown or hidden here when Form1 is not in full-screen mode. In
        ' full-screen mode its visibility is left as it is.
        If Form1.GanzerBildschirmToolStripMenuItem.Checked = False Then
            If tim = 1 Then Form1.MenuStrip1.Visible = True Else Form1.MenuStrip1.Visible = False
        End If
        ' Both start paths are deleted first, so an empty text box leaves no key behind instead of
        ' storing an empty string.
        DeleteSetting("Operation Center x64 Platform", "Settings", "Path_Left")
        DeleteSetting("Operation Center x64 Platform", "Settings", "Path_Right")
        If Len(TextBox4.Text) > 0 Then SaveSetting("Operation Center x64 Platform", "Settings", "Path_Left", TextBox4.Text)
        If Len(TextBox5.Text) > 0 Then SaveSetting("Operation Center x64 Platform", "Settings", "Path_Right", TextBox5.Text)
        ' Each internet-speed caption, German or English, maps to a Longer_Timeout value. "Normal"
        ' deletes the key, slow stores 1, very slow stores 2 and disabled stores 9. Text that
        ' matches none of them leaves the stored value unchanged.
        If ComboBox2.Text = "Normale Internet-Verbindungen" Then DeleteSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout")
        If ComboBox2.Text = "Langsamere oder mobile Internet-Verbindungen" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 1)
        If ComboBox2.Text = "Sehr langsame Internet-Verbindungen" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 2)
        If ComboBox2.Text = "Internet-Funktionen deaktivieren" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 9)
        If ComboBox2.Text = "Normal Internet connections" Then DeleteSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout")
        If ComboBox2.Text = "Slow or mobile Internet connections" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 1)
        If ComboBox2.Text = "Very slow Internet connections" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 2)
        If ComboBox2.Text = "Disable Internet features" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 9)
        ' The design is always stored under its German name. When Form2.lang.Text is "1" (the
        ' English UI branch, judging by the English messages below), English names are translated
        ' first.
        Dim Design As String = ComboBox1.Text
        If Form2.lang.Text = "1" Then
            If Design = "Black" Then Design = "Schwarz"
            If Design = "Black 2" Then Design = "Schwarz 2"
            If Design = "Black 3" Then Design = "Schwarz 3"
            If Design = "Blue" Then Design = "Blau"
            If Design = "Light Grey" Then Design = "Hellgrau"
            If Design = "Dark Grey" Then Design = "Dunkelgrau"
            If Design = "Dark Grey 2" Then Design = "Dunkelgrau 2"
            If Design = "Pastel Colors" Then Design = "Pastellfarben"
            If Design = "Sandstone" Then Design = "Sandstein"
            If Design = "White" Then Design = "Weiß"
        End If
        ' The variants "2" and "3" are stored as a base design plus a No_Blue_Borders level. For
        ' example, "Schwarz 3" stores No_Blue_Borders=2 and Design "Schwarz", "Schwarz 2" stores 1
        ' and "Schwarz", and "Dunkelgrau 2" stores 1 and "Dunkelgrau". Every other design deletes
        ' No_Blue_Borders.
        If Design = "Dunkelgrau 2" Or Design = "Schwarz 2" Or Design = "Schwarz 3" Then
            If Design = "Schwarz 3" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 2)
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 1)
            End If
            If Design = "Dunkelgrau 2" Then
                Design = "Dunkelgrau"
            Else
                Design = "Schwarz"
            End If
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders")
        End If
        SaveSetting("Operation Center x64 Platform", "Settings", "Design", Design)
        ' The raw combo text, not the translated Design, is compared with oldDesign. Any
        ' difference forces a restart. If a running process named "ocsz" is found, the Temporary
        ' Restart_OCSZ flag is also set.
        If ComboBox1.Text = oldDesign Then
        Else
            Dim found As Integer = 0
            Dim Proc As Process
            For Each Proc In Process.GetProcesses
                If LCase(Proc.ProcessName) = "ocsz" Then found = 1 : Exit For
            Next Proc
            ll = 1
            If found = 1 Then SaveSetting("Operation Center x64 Platform", "Temporary", "Restart_OCSZ", 1)
        End If
        ' Old and new values are compared through VB's implicit conversion. A restart is only
        ' requested when the second-screen preview was on (old value 1) and is now off. Turning it
        ' on needs no restart.
        If old2ndScreen = GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0) Then
        Else
            If old2ndScreen = 1 Then ll = 1
        End If
        ' Each checkbox writes 1 or 0 explicitly, so these keys always exist after Apply.
        If CheckBox1.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 1) Else SaveSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 0)
        If CheckBox3.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Sound", 1) Else SaveSetting("Operation Center x64 Platform", "Settings", "Sound", 0)
        If CheckBox13.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Sound_onInit", 1) Else SaveSetting("Operation Center x64 Platform", "Settings", "Sound_onInit", 0)
        ' This key is inverted: a checked CheckBox14 stores 0 for Main_Windows_no_Fading, and an
        ' unchecked one stores 1.
        If CheckBox14.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) Else SaveSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 1)
        If CheckBox4.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) Else SaveSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 0)
        If CheckBox2.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) Else SaveSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 0)
        If CheckBox5.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Show_Year", 1) Else SaveSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0)
        If CheckBox6.Checked Then SaveSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 1) Else SaveSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0)
        ' The grid-line and full-row-select values are read back from the store just written by
        ' the loop, and applied to both Form1 list views.
        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
            Form1.ListView1.GridLines = True
            Form1.ListView2.GridLines = True
        Else
            Form1.ListView1.GridLines = False
            Form1.ListView2.GridLines = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
            Form1.ListView1.FullRowSelect = True
            Form1.ListView2.FullRowSelect = True
        Else
            Form1.ListView1.FullRowSelect = False
            Form1.ListView2.FullRowSelect = False
        End If
        ' The title text is rebuilt from the process bitness and then replaced by the plain name
        ' if Hide_Bit_Mode is 1. This means toggling that option takes effect without a restart.
        If Form2.lang.Text = "1" Then
            If Environment.Is64BitProcess Then
                Form1.Label2.Text = "Operation Center [64 Bit Mode]"
            Else
                Form1.Label2.Text = "Operation Center [32 Bit Mode]"
            End If
        Else
            If Environment.Is64BitProcess Then
                Form1.Label2.Text = "Operation Center [64-Bit-Modus]"
            Else
                Form1.Label2.Text = "Operation Center [32-Bit-Modus]"
            End If
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 0) = 1 Then Form1.Label2.Text = "Operation Center"
        ' The Jahreszahl label is visible if the year, the battery status or both are enabled. It
        ' only gets a hand cursor when the year is shown, and is hidden when neither is enabled.
        If CheckBox5.Checked = True Or CheckBox6.Checked = True Then
            Form1.Jahreszahl.Visible = True
            If CheckBox5.Checked = True Then
                Form1.Jahreszahl.Cursor = Cursors.Hand
            Else
                Form1.Jahreszahl.Cursor = Cursors.Default
            End If
        Else
            Form1.Jahreszahl.Visible = False
        End If
        Dim update As Integer = 0
        ' def is the language stored before this Apply, defaulting to "DE". A changed language
        ' sets both ll (restart) and update (rewrite of the .inf file). An unchanged one jumps to
        ' en and sets neither.
        Dim def As String = GetSetting("Operation Center x64 Platform", "Boot", "Language", "DE")
        If ComboBox3.Text = "English" Or ComboBox3.Text = "Englisch" Then
            SaveSetting("Operation Center x64 Platform", "Boot", "Language", "EN")
            ' For example, if "EN" is already stored and "Englisch" is selected, EN is written
            ' again and the flags are skipped.
            If def = "EN" Then GoTo en
            ll = 1
            update = 1
        Else
            SaveSetting("Operation Center x64 Platform", "Boot", "Language", "DE")
            If def = "DE" Then GoTo en
            ll = 1
            update = 1
        End If
' Target of both GoTo statements. From here on, the code runs whether or not the language changed.
en:     If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 0) = 1 Then Form1.showColorGradientAgain() Else Form1.Panel27.BackgroundImage = Nothing
        ' A checked box means the default program is used, so the custom key is deleted. An
        ' unchecked box stores the text box content, even if it is empty.
        If CheckBox9.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", TextBox1.Text)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Individual_Editor")
        End If
        If CheckBox10.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", TextBox2.Text)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung")
        End If
        If CheckBox11.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", TextBox3.Text)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Individual_FTP")
        End If
        ' The old value is read before writing. Restart happens whenever the stored transparency
        ' state differs from the previous one, in either direction.
        Transp = GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0)
        If CheckBox12.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 1)
            If Transp = 1 And GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
            Else
                ll = 1
            End If
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent")
            If Transp = 0 And GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 0 Then
            Else
                ll = 1
            End If
        End If
        ' Full_Date exists only when the second combo entry (index 1) is selected. Any other
        ' index, including -1 for no selection, leaves it deleted.
        DeleteSetting("Operation Center x64 Platform", "Settings", "Full_Date")
        If ComboBox4.SelectedIndex = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Date", 1)
        End If
        ' This block only runs when the language changed. It looks at the drive the program runs
        ' from by comparing two-letter prefixes such as "D:" of the drive name and of the
        ' application directory. If that drive is not a fixed drive, CDNur becomes 1.
        If update = 1 Then
            Dim CDNur As Integer = 0
            Dim alldrives() As DriveInfo = DriveInfo.GetDrives()
            Dim d As DriveInfo
            For Each d In alldrives
                If LCase(Strings.Left(d.Name, 2)) = LCase(Strings.Left((My.Application.Info.DirectoryPath), 2)) Then
                    If d.DriveType <> DriveType.Fixed Then CDNur = 1
                End If
            Next
            If CDNur = 1 Then
                Dim line As String = ""
                Dim line2 As String = ""
                Dim line3 As String = ""
                Dim linev As String = ""
                Dim linex As String
                ' On a non-fixed drive the language is also written into OCx64-x86.inf next to the
                ' executable. The first four lines are read and written back unchanged, and the
                ' fifth is replaced by the new language code. Lines beyond the fifth are not
                ' written back.
                FileOpen(19, (My.Application.Info.DirectoryPath) & "\OCx64-x86.inf", OpenMode.Input)
                line = LineInput(19)
                line2 = LineInput(19)
                line3 = LineInput(19)
                linex = LineInput(19)
                linev = LineInput(19)
                FileClose(19)
                ' File number 19 is reused, so it must be closed after reading before the file is
                ' reopened for output. Opening for Output truncates the file before the five lines
                ' are printed.
                FileOpen(19, (My.Application.Info.DirectoryPath) & "\OCx64-x86.inf", OpenMode.Output)
                PrintLine(19, line)
                PrintLine(19, line2)
                PrintLine(19, line3)
                PrintLine(19, linex)
                PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Language", "DE"))
                FileClose(19)
            End If
        End If
        ' When thumbCacheUpdate is 1, a checked CheckBox8 stores No_TnCache=0. Otherwise
        ' No_TnCache becomes 1 and the cached thumbnails are deleted.
        If thumbCacheUpdate = 1 Then
            If CheckBox8.Checked Then
                SaveSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0)
            Else
                Me.Cursor = Cursors.WaitCursor
                SaveSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 1)
                ' Each "*.info" file is deleted together with the file of the same name without
                ' its last five characters. For example, "pic.jpg.info" also removes "pic.jpg".
                Dim Pfad As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\" & "Thumbnails\"
                Dim text As String = Dir(Pfad & "*.info")
                Do Until text = ""
                    My.Computer.FileSystem.DeleteFile(Pfad & text)
                    My.Computer.FileSystem.DeleteFile(Pfad & Strings.Left(text, Len(text) - 5))
                    ' Dir() without an argument continues the enumeration started above. It
                    ' returns "" when no more matches remain, which ends the loop. An empty folder
                    ' never enters the loop.
                    text = Dir()
                Loop
                Me.Cursor = Cursors.Arrow
            End If
        End If
        ' Restart path. If any of the five listed processes is running, the user is first warned
        ' to save work, in the UI language. The Temporary Quit_all and Start_Uninst flags are then
        ' set.
        If ll = 1 Then
            Dim found As Integer = 0
            Dim Proc As Process
            For Each Proc In Process.GetProcesses
                If LCase(Proc.ProcessName) = "occmpr" Then found = 1 : Exit For
                If LCase(Proc.ProcessName) = "ocedit" Then found = 1 : Exit For
                If LCase(Proc.ProcessName) = "jalmetec" Then found = 1 : Exit For
                If LCase(Proc.ProcessName) = "ocphoto" Then found = 1 : Exit For
                If LCase(Proc.ProcessName) = "ocx64-x86-ext" Then found = 1 : Exit For
            Next Proc
            If found = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Operation Center will be restarted now. Please save your work before proceeding.", MsgBoxStyle.Exclamation, Me.Text)
                Else
                    MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
            ' Setting Enabled to False and then True restarts Timer38's interval from zero before
            ' the dialog closes.
            Form1.Timer38.Enabled = False
            Form1.Timer38.Enabled = True
            Close()
            ' Returning here skips the plugin reload and window layout steps, which take effect
            ' after the restart.
            Exit Sub
        End If
        ' Reached only when no restart was requested, so the remaining changes are applied to the
        ' running Form1.
        Label17.Visible = False
        ' Form1.LoadPlugins is only called when reloadPlugins is 1.
        If reloadPlugins = 1 Then Form1.LoadPlugins()
        If Form1.GanzerBildschirmToolStripMenuItem.Checked Then
            ' In full-screen mode, Form1 is resized to the screen's working area, which excludes
            ' the taskbar, when No_Taskbar_Cover is 1. Otherwise it fills the full screen bounds.
            ' A missing key defaults to 1 here.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 1 Then
                Form1.Left = My.Computer.Screen.WorkingArea.Left
                Form1.Width = My.Computer.Screen.WorkingArea.Width
                Form1.Top = My.Computer.Screen.WorkingArea.Top
                Form1.Height = My.Computer.Screen.WorkingArea.Height
            Else
                Form1.Left = 0
                Form1.Width = My.Computer.Screen.Bounds.Width
                Form1.Top = 0
                Form1.Height = My.Computer.Screen.Bounds.Height
            End If
        End If
        ' Form1 is refreshed from the stored settings, and Button3 is disabled once everything has
        ' been applied.
        Form1.updateSomeSettings()
        Button3.Enabled = False
    End Sub

End Class
