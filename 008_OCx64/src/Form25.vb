' Fills the options dialog with the current settings each time initForm runs. It builds the page
' list and the design, language, date-format and connection choices in English when
' Form2.lang.Text is "1" and in German otherwise. It then reads the stored options under the
' "Operation Center x64 Platform" registry key through GetSetting and mirrors them into check
' boxes, text boxes and CheckedListBox1. Before the user can change anything, it takes snapshots
' into oldDesign and old2ndScreen and resets thumbCacheUpdate and reloadPlugins. It ends by
' disabling Apply, selecting the first page, applying Form64's colours when Form64.isOn is "1",
' loading the plug-in list and starting Timer1.
Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every list and combo box is cleared before it is filled, so calling this again on an open
    ''' form rebuilds the contents without duplicating entries.
    ''' </summary>
    Public Sub initForm()

        ' With On Error Resume Next, any statement that throws is skipped and execution carries
        ' on. One unreadable registry value or failing control call therefore does not stop the
        ' rest of the form from loading.
        On Error Resume Next

        ListBox1.Items.Clear()
        ' English page names appear when Form2.lang.Text is exactly "1", and any other value gives
        ' the German list. Page order is fixed, so an index in ListBox1 identifies a page only
        ' together with the is_ws check below.
        If Form2.lang.Text = "1" Then
            ListBox1.Items.Add("General")

            ' When a file named is_ws exists in the application folder, the Updates page is left
            ' out and CheckBox7 is hidden. Every later page then moves up one place; for example,
            ' Applications becomes index 1 instead of 2.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath + "\is_ws") Then
                CheckBox7.Visible = False
            Else
                ListBox1.Items.Add("Updates")
            End If

            ListBox1.Items.Add("Applications")
            ListBox1.Items.Add("Default Settings")
            ListBox1.Items.Add("Internet Access")
            ListBox1.Items.Add("Look & Feel")
            ListBox1.Items.Add("Show Photos")
            ListBox1.Items.Add("Plug-Ins")
            ListBox1.Items.Add("Program Start")
            ListBox1.Items.Add("Language")
        Else
            ListBox1.Items.Add("Allgemein")
            If System.IO.File.Exists(My.Application.Info.DirectoryPath + "\is_ws") Then
                CheckBox7.Visible = False
            Else
                ListBox1.Items.Add("Aktualisierungen")
            End If

            ListBox1.Items.Add("Anwendungen")
            ListBox1.Items.Add("Grundeinstellungen")
            ListBox1.Items.Add("Internet-Zugriff")
            ListBox1.Items.Add("Look & Feel")
            ListBox1.Items.Add("Fotoverwaltung")
            ListBox1.Items.Add("Plug-Ins")
            ListBox1.Items.Add("Programmstart")
            ListBox1.Items.Add("Sprache")
        End If

        ' The design list is rebuilt in the caption language before the stored design is shown in
        ' it.
        ComboBox1.Items.Clear()

        If Form2.lang.Text = "1" Then
            ' The English items are sorted by English name and the German items by German name, so
            ' one index means different designs in the two languages. For example, index 0 is
            ' Black in English but Blau in German.
            ComboBox1.Items.Add("Black")
            ComboBox1.Items.Add("Black 2")
            ComboBox1.Items.Add("Black 3")
            ComboBox1.Items.Add("Blue")
            ComboBox1.Items.Add("Dark Grey")
            ComboBox1.Items.Add("Dark Grey 2")
            ComboBox1.Items.Add("Light Grey")
            ComboBox1.Items.Add("Pastel Colors")
            ComboBox1.Items.Add("Sandstone")
            ComboBox1.Items.Add("White")

            ' The Design value is stored under its German name in both languages, with Dunkelgrau
            ' as the default, so the English branch translates it to the matching English item. A
            ' stored value that matches none of these ten lines leaves ComboBox1.Text unset here.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then ComboBox1.Text = "Blue"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then ComboBox1.Text = "Black"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz 2" Then ComboBox1.Text = "Black 2"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz 3" Then ComboBox1.Text = "Black 3"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then ComboBox1.Text = "Dark Grey"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau 2" Then ComboBox1.Text = "Dark Grey 2"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Then ComboBox1.Text = "Light Grey"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Then ComboBox1.Text = "Pastel Colors"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then ComboBox1.Text = "Sandstone"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then ComboBox1.Text = "White"

            If ComboBox1.Text = "Dark Grey" And GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then ComboBox1.Text = "Dark Grey 2"
            If ComboBox1.Text = "Black" And GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then ComboBox1.Text = "Black 2"
            If ComboBox1.Text = "Black" And GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then ComboBox1.Text = "Black 3"

            Button2.Text = "Cancel"
            Button3.Text = "Apply"
        Else
            ' The German captions are identical to the stored design names, so no translation
            ' table is needed in this branch.
            ComboBox1.Items.Add("Blau")
            ComboBox1.Items.Add("Schwarz")
            ComboBox1.Items.Add("Schwarz 2")
            ComboBox1.Items.Add("Schwarz 3")
            ComboBox1.Items.Add("Dunkelgrau")
            ComboBox1.Items.Add("Dunkelgrau 2")
            ComboBox1.Items.Add("Hellgrau")
            ComboBox1.Items.Add("Pastellfarben")
            ComboBox1.Items.Add("Sandstein")
            ComboBox1.Items.Add("Weiß")

            ' The stored name is copied straight into the combo box. The same No_Blue_Borders
            ' refinement as in the English branch follows.
            ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")

            If ComboBox1.Text = "Dunkelgrau" And GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then ComboBox1.Text = "Dunkelgrau 2"
            If ComboBox1.Text = "Schwarz" And GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then ComboBox1.Text = "Schwarz 2"
            If ComboBox1.Text = "Schwarz" And GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then ComboBox1.Text = "Schwarz 3"
        End If

        ' This snapshot is taken after the refinement and before the user can touch ComboBox1. It
        ' therefore holds the design label in effect when the form was opened.
        oldDesign = ComboBox1.Text

        ComboBox3.Items.Clear()
        If Form2.lang.Text = "1" Then
            ' Both languages list German first, so index 0 is always German and index 1 English,
            ' whatever the captions.
            ComboBox3.Items.Add("German")
            ComboBox3.Items.Add("English")
        Else
            ComboBox3.Items.Add("Deutsch")
            ComboBox3.Items.Add("Englisch")
        End If

        ' The date separator is found by scanning the current short date string, one character at
        ' a time, for its first character that is not a digit from 0 to 9. Taking Strings.Left to
        ' intPosition and then Strings.Right of length 1 yields the character at that position. If
        ' the string contains only digits, ds keeps its default ".". With a DD/MM/YYYY system
        ' format, the first non-digit is "/".
        Dim ds As String = "."
        Dim intPosition As Integer
        Dim strChar, strDate As String

        strDate = Now.ToShortDateString.ToString
        For intPosition = 1 To Len(strDate)
            strChar = Strings.Right(Strings.Left(strDate, intPosition), 1)
            If strChar = "0" Or strChar = "1" Or strChar = "2" Or strChar = "3" Or strChar = "4" Or strChar = "5" Or strChar = "6" Or strChar = "7" Or strChar = "8" Or strChar = "9" Then
            Else
                ds = strChar
                Exit For
            End If
        Next intPosition

        ' Index 0 of ComboBox4 means the system format and index 1 the fixed day-month-year form.
        ' In this method, ds is used only in these two captions.
        ComboBox4.Items.Clear()
        If Form2.lang.Text = "1" Then
            ComboBox4.Items.Add("Use system setting")
            ComboBox4.Items.Add("Show in DD" + ds + "MM" + ds + "YYYY format")
        Else
            ComboBox4.Items.Add("Systemeinstellung verwenden")
            ComboBox4.Items.Add("Im Format TT" + ds + "MM" + ds + "JJJJ zeigen")
        End If

        ' Only the English branch rewrites the captions of buttons, check boxes, labels and links.
        ' With any other language value, they keep the text they already have.
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Title = "Open"
            Me.Text = "Options"

            Button4.Text = "Check for updates now"
            Button5.Text = "Enable"
            Button6.Text = "Disable"
            Button7.Text = "Remove"
            Button8.Text = "Clear Cache"
            Button9.Text = "Restore Basic Settings"

            CheckBox1.Text = "Remind searching for updates once a month"
            CheckBox6.Text = "Show &battery status in the header"
            CheckBox5.Text = "Show &year in the header"
            CheckBox3.Text = "&Enable sound"
            CheckBox4.Text = "&Extended acoustic signals"
            ' A doubled && displays a single ampersand, while a single & before a letter marks
            ' that letter as the access key, as in &Enable sound.
            CheckBox2.Text = "Acoustic signal on &drag && drop"
            CheckBox7.Text = "&Also reset the license"
            CheckBox8.Text = "&Use Thumbnail Cache"
            CheckBox9.Text = "Use internal editor"
            CheckBox10.Text = "Use internal function"
            CheckBox11.Text = "Use internal FTP client"
            CheckBox12.Text = "&Transparency effect in program windows"
            CheckBox13.Text = "Sound after &application start"
            CheckBox14.Text = "&Fade in program windows"

            Label2.Text = "When you select this check box, Operation Center will remind you to search for updates once a month."
            Label3.Text = "Optimise Internet functionality for:"
            Label5.Text = "The following plug ins are installed:"
            Label6.Text = "Language:"
            Label9.Text = "You can restore the basic settings of Operation Center here." + vbNewLine +
            "Descriptions, Bookmarks, FTP login details, text modules, notes && to dos will be retained."
            Label10.Text = "You can set individual applications as standard for some functions:"
            Label12.Text = "Use the following application:"
            Label13.Text = "Use the following application:"
            Label14.Text = "Show Photos:"
            Label15.Text = "Use the following application:"
            Label17.Text = "Sie können den Thumbnail-Cache auch innerhalb der Fotoverwaltung ein- und ausschalten und leeren. Zum Leeren den Cache dort aus- und danach wieder einschalten."
            Label17.Text = "Note: You can also switch the thumbnail cache on or off and clear it inside the" + vbNewLine + """Show Photos"" function. To clear switch the cache off then on again there."
            Label18.Text = "Open the following folders on program start:"
            Label19.Text = "Left window:"
            Label20.Text = "Right window:"
            Label21.Text = "Date format:"

            LinkLabel8.Text = "select"
            LinkLabel9.Text = "select"
            LinkLabel10.Text = "Remember recently opened paths"
            LinkLabel12.Text = "Download Plug-Ins"
            LinkLabel1.Text = "Execute Quick Access when starting Windows"
            LinkLabel2.Text = "Check if a connection to the Internet is etablished"
            LinkLabel3.Text = "Open personal settings folder"
            LinkLabel4.Text = "select"
            LinkLabel5.Text = "select"
            LinkLabel6.Text = "select"
            LinkLabel7.Text = "Load optimal settings for touch operation"

            ' The select links are right-aligned to their text boxes: Left = box Left + box Width
            ' − link Width. With a box at Left 100 and Width 200 and a link 40 wide, the link
            ' starts at 260 and ends at the box's right edge, 300. This alignment runs only with
            ' the English captions.
            LinkLabel4.Left = TextBox1.Left + TextBox1.Width - LinkLabel4.Width
            LinkLabel5.Left = TextBox2.Left + TextBox2.Width - LinkLabel5.Width
            LinkLabel6.Left = TextBox3.Left + TextBox3.Width - LinkLabel6.Width
        End If

        ' The right-window start path can be edited only while Form1's second-file-window menu
        ' item is checked. Otherwise the label, text box and select link are disabled, although
        ' TextBox5 is still filled from the registry further down.
        If Form1.ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            Label20.Enabled = True
            TextBox5.Enabled = True
            LinkLabel9.Enabled = True
        Else
            Label20.Enabled = False
            TextBox5.Enabled = False
            LinkLabel9.Enabled = False
        End If

        ' Boot/Language must be exactly "EN" to select English. The default "DE" and any other
        ' value select German, shown with the caption language chosen by Form2.lang.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "DE") = "EN" Then
            If Form2.lang.Text = "1" Then
                ComboBox3.Text = "English"
            Else
                ComboBox3.Text = "Englisch"
            End If
        Else
            If Form2.lang.Text = "1" Then
                ComboBox3.Text = "German"
            Else
                ComboBox3.Text = "Deutsch"
            End If
        End If

        ' CheckedListBox1 gets one entry per registry flag, checked when the flag equals 1.
        ' Entries are added in the order of these blocks, so each entry's index is its block
        ' position. Inserting, removing or moving a block shifts the index of every later entry.
        CheckedListBox1.Items.Clear()
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show hidden files", True)
            Else
                CheckedListBox1.Items.Add("Versteckte Dateien anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show hidden files", False)
            Else
                CheckedListBox1.Items.Add("Versteckte Dateien anzeigen", False)
            End If
        End If

        ' Preview_Limit defaults to 1, so with no stored value this entry starts checked. The same
        ' holds for every later block whose GetSetting default is 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show files > 10 MB as preview", True)
            Else
                CheckedListBox1.Items.Add("Dateien > 10 MB nicht als Vorschau anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show files > 10 MB as preview", False)
            Else
                CheckedListBox1.Items.Add("Dateien > 10 MB nicht als Vorschau anzeigen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_also_unknown", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Also show files with unknown format as preview", True)
            Else
                CheckedListBox1.Items.Add("Auch Dateien mit unbekanntem Format als Vorschau zeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Also show files with unknown format as preview", False)
            Else
                CheckedListBox1.Items.Add("Auch Dateien mit unbekanntem Format als Vorschau zeigen", False)
            End If
        End If

        ' This records the second-screen preview flag as stored when the form opened. It is read
        ' before the user can change the matching entry.
        old2ndScreen = GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0)

        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show preview on second screen", True)
            Else
                CheckedListBox1.Items.Add("Vorschau auf zweitem Bildschirm anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show preview on second screen", False)
            Else
                CheckedListBox1.Items.Add("Vorschau auf zweitem Bildschirm anzeigen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Correct special characters in text files in the preview", True)
            Else
                CheckedListBox1.Items.Add("Bei Textdateien in der Vorschau Sonderzeichen korrigieren", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Correct special characters in text files in the preview", False)
            Else
                CheckedListBox1.Items.Add("Bei Textdateien in der Vorschau Sonderzeichen korrigieren", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show individual icons (faster)", True)
            Else
                CheckedListBox1.Items.Add("Keine individuellen Icons zeigen (schneller)", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show individual icons (faster)", False)
            Else
                CheckedListBox1.Items.Add("Keine individuellen Icons zeigen (schneller)", False)
            End If
        End If

        ' View_transp defaults to 1, so image fading starts checked when nothing has been saved.
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Fade when viewing images", True)
            Else
                CheckedListBox1.Items.Add("Transparenzeffekt beim Betrachten von Bildern", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Fade when viewing images", False)
            Else
                CheckedListBox1.Items.Add("Transparenzeffekt beim Betrachten von Bildern", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Enable simplified selection of objects", True)
            Else
                CheckedListBox1.Items.Add("Vereinfachte Auswahl von Objekten aktivieren", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Enable simplified selection of objects", False)
            Else
                CheckedListBox1.Items.Add("Vereinfachte Auswahl von Objekten aktivieren", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("High contrast of the title bar of the active file window", True)
            Else
                CheckedListBox1.Items.Add("Hoher Kontrast der Titelleiste des aktiven Dateifensters", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("High contrast of the title bar of the active file window", False)
            Else
                CheckedListBox1.Items.Add("Hoher Kontrast der Titelleiste des aktiven Dateifensters", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show grid lines in file windows", True)
            Else
                CheckedListBox1.Items.Add("Gitterlinien in Dateifenstern zeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show grid lines in file windows", False)
            Else
                CheckedListBox1.Items.Add("Gitterlinien in Dateifenstern zeigen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Extend the selection over the entire line when showing a detailed list", True)
            Else
                CheckedListBox1.Items.Add("Bei detaillierter Liste die Auswahl über die gesamte Zeile erstrecken", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Extend the selection over the entire line when showing a detailed list", False)
            Else
                CheckedListBox1.Items.Add("Bei detaillierter Liste die Auswahl über die gesamte Zeile erstrecken", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Open folders with a single click", True)
            Else
                CheckedListBox1.Items.Add("Ordner durch einfachen Klick öffnen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Open folders with a single click", False)
            Else
                CheckedListBox1.Items.Add("Ordner durch einfachen Klick öffnen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Highlight last visited path in bold in the file window", True)
            Else
                CheckedListBox1.Items.Add("Zuletzt besuchten Pfad im Dateifenster fett hervorheben", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Highlight last visited path in bold in the file window", False)
            Else
                CheckedListBox1.Items.Add("Zuletzt besuchten Pfad im Dateifenster fett hervorheben", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Color gradient as background of file preview", True)
            Else
                CheckedListBox1.Items.Add("Farbverlauf als Hintergrund der Dateivorschau", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Color gradient as background of file preview", False)
            Else
                CheckedListBox1.Items.Add("Farbverlauf als Hintergrund der Dateivorschau", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Move window beyond the left edge of the screen to optimise size", True)
            Else
                CheckedListBox1.Items.Add("Fenster über linken Bildschirmrand hinaus schieben, um Größe zu optimieren", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Move window beyond the left edge of the screen to optimise size", False)
            Else
                CheckedListBox1.Items.Add("Fenster über linken Bildschirmrand hinaus schieben, um Größe zu optimieren", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Prevent_Space_Block", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Warn but do not block when not enough disk space is available", True)
            Else
                CheckedListBox1.Items.Add("Warnen, aber nicht blockieren, wenn zu wenig Speicherplatz verfügbar ist", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Warn but do not block when not enough disk space is available", False)
            Else
                CheckedListBox1.Items.Add("Warnen, aber nicht blockieren, wenn zu wenig Speicherplatz verfügbar ist", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Run the Windows PowerShell on ""Go To - Command Line""", True)
            Else
                CheckedListBox1.Items.Add("Unter ""Wechseln zu - Eingabeaufforderung"" die Windows PowerShell ausführen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Run the Windows PowerShell on ""Go To - Command Line""", False)
            Else
                CheckedListBox1.Items.Add("Unter ""Wechseln zu - Eingabeaufforderung"" die Windows PowerShell ausführen", False)
            End If
        End If

        ' Use_Internal_USB and the Internal_Editor flag below both default to 1. Internal_Editor
        ' is a different registry value from Individual_Editor, which drives CheckBox9 further
        ' down.
        If GetSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Run internal wizard on ""Access to USB Device""", True)
            Else
                CheckedListBox1.Items.Add("Unter ""Zugriff auf USB-Gerät"" internen Assistenten starten", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Run internal wizard on ""Access to USB Device""", False)
            Else
                CheckedListBox1.Items.Add("Unter ""Zugriff auf USB-Gerät"" internen Assistenten starten", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Edit files using the internal editor", True)
            Else
                CheckedListBox1.Items.Add("Dateien mit dem integrierten Editor bearbeiten", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Edit files using the internal editor", False)
            Else
                CheckedListBox1.Items.Add("Dateien mit dem integrierten Editor bearbeiten", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_NoAsking", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Quit the slide show without asking", True)
            Else
                CheckedListBox1.Items.Add("Die Dia-Schau ohne Rückfrage beenden", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Quit the slide show without asking", False)
            Else
                CheckedListBox1.Items.Add("Die Dia-Schau ohne Rückfrage beenden", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Do_not_ask_for_Feedback", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not actively ask for feedback on Operation Center", True)
            Else
                CheckedListBox1.Items.Add("Nicht aktiv nach Feedback zu Operation Center fragen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not actively ask for feedback on Operation Center", False)
            Else
                CheckedListBox1.Items.Add("Nicht aktiv nach Feedback zu Operation Center fragen", False)
            End If
        End If

        ' No_Taskbar_Cover defaults to 1, so keeping the taskbar visible in full screen mode
        ' starts checked.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not cover the taskbar in full screen mode", True)
            Else
                CheckedListBox1.Items.Add("Im Vollbild-Modus die Taskleiste nicht überdecken", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not cover the taskbar in full screen mode", False)
            Else
                CheckedListBox1.Items.Add("Im Vollbild-Modus die Taskleiste nicht überdecken", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show 32 or 64 Bit Mode in title bar", True)
            Else
                CheckedListBox1.Items.Add("32-/64-Bit-Modus nicht in der Titelleiste zeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show 32 or 64 Bit Mode in title bar", False)
            Else
                CheckedListBox1.Items.Add("32-/64-Bit-Modus nicht in der Titelleiste zeigen", False)
            End If
        End If

        ' Both paths default to an empty string, so unset start folders leave their boxes empty.
        TextBox4.Text = GetSetting("Operation Center x64 Platform", "Settings", "Path_Left", "")
        TextBox5.Text = GetSetting("Operation Center x64 Platform", "Settings", "Path_Right", "")

        ComboBox2.Items.Clear()
        If Form2.lang.Text = "1" Then
            ComboBox2.Items.Add("Normal Internet connections")
            ComboBox2.Items.Add("Slow or mobile Internet connections")
            ComboBox2.Items.Add("Very slow Internet connections")
            ComboBox2.Items.Add("Disable Internet features")

            ' Longer_Timeout maps 0, 1 and 2 to the three connection speeds and 9 to turning
            ' Internet features off. Any other stored value matches none of the four lines, and
            ' ComboBox2.Text is not set.
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 0 Then ComboBox2.Text = "Normal Internet connections"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then ComboBox2.Text = "Slow or mobile Internet connections"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then ComboBox2.Text = "Very slow Internet connections"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then ComboBox2.Text = "Disable Internet features"
        Else
            ComboBox2.Items.Add("Normale Internet-Verbindungen")
            ComboBox2.Items.Add("Langsamere oder mobile Internet-Verbindungen")
            ComboBox2.Items.Add("Sehr langsame Internet-Verbindungen")
            ComboBox2.Items.Add("Internet-Funktionen deaktivieren")

            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 0 Then ComboBox2.Text = "Normale Internet-Verbindungen"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then ComboBox2.Text = "Langsamere oder mobile Internet-Verbindungen"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then ComboBox2.Text = "Sehr langsame Internet-Verbindungen"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then ComboBox2.Text = "Internet-Funktionen deaktivieren"
        End If

        ' Monthly_Updates defaults to 1, so the monthly reminder starts checked. Show_Year and
        ' Show_Batt_Status below default to 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 1) = 1 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Then
            CheckBox5.Checked = True
        Else
            CheckBox5.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then
            CheckBox6.Checked = True
        Else
            CheckBox6.Checked = False
        End If

        ' An empty Individual_Editor means the internal editor is used, so CheckBox9 is checked. A
        ' stored path is shown in TextBox1 and CheckBox9 is cleared, and TextBox1 is written only
        ' in that case. The photo and FTP blocks below follow the same rule with
        ' TextBox2/CheckBox10 and TextBox3/CheckBox11.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "") = "" Then
            CheckBox9.Checked = True
        Else
            TextBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "")
            CheckBox9.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "") = "" Then
            CheckBox10.Checked = True
        Else
            TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "")
            CheckBox10.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") = "" Then
            CheckBox11.Checked = True
        Else
            TextBox3.Text = GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "")
            CheckBox11.Checked = False
        End If

        ' Sound, Sound_Ext and Sound_DragDrop default to 1 and start checked, while Sound_onInit
        ' and Main_Windows_transparent default to 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_onInit", 0) = 1 Then
            CheckBox13.Checked = True
        Else
            CheckBox13.Checked = False
        End If

        ' This flag is inverted: Main_Windows_no_Fading = 1 means no fading, so CheckBox14 (fade
        ' in) is unchecked. The default 0 leaves it checked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) = 1 Then
            CheckBox14.Checked = False
        Else
            CheckBox14.Checked = True
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 1 Then
            CheckBox4.Checked = True
        Else
            CheckBox4.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 1 Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
            CheckBox12.Checked = True
        Else
            CheckBox12.Checked = False
        End If

        ' CheckBox7 becomes enabled only when the stored Boot value named $$$ equals this fixed
        ' string. The default passed to GetSetting differs from it, so a missing value never
        ' enables the box. Otherwise this line does not change CheckBox7.Enabled.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then CheckBox7.Enabled = True

        ' Index 0, the system format, is set first so the combo box always has a selection.
        ' Full_Date = 1 then switches it to index 1 in either language.
        ComboBox4.SelectedIndex = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                ComboBox4.SelectedIndex = 1
            Else
                ComboBox4.SelectedIndex = 1
            End If
        End If

        ' This flag is inverted like the fading flag: No_TnCache = 1 means the thumbnail cache is
        ' off and CheckBox8 is unchecked.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then
            CheckBox8.Checked = False
        Else
            CheckBox8.Checked = True
        End If

        ' thumbCacheUpdate restarts at 0 on every call, so no value from an earlier session of the
        ' form carries over.
        thumbCacheUpdate = 0

        ' With is_ws present, LinkLabel1 is hidden and LinkLabel3 takes its Top position, so no
        ' gap is left where the hidden link was.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath + "\is_ws") Then
            LinkLabel1.Visible = False
            LinkLabel3.Top = LinkLabel1.Top
        End If

        ' A Font_Size of 9 or more is capped at 9 pt, and anything lower, including the default 8,
        ' gives 8 pt. For example, a stored 12 still yields 9 pt.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListBox1.Font = New Font(ListBox1.Font.Name, 9)
            ListBox2.Font = New Font(ListBox2.Font.Name, 9)
            CheckedListBox1.Font = New Font(ListBox2.Font.Name, 9)
        Else
            ListBox1.Font = New Font(ListBox1.Font.Name, 8)
            ListBox2.Font = New Font(ListBox2.Font.Name, 8)
            CheckedListBox1.Font = New Font(ListBox2.Font.Name, 8)
        End If

        ' Apply is disabled after all values have been loaded. The form therefore opens with Apply
        ' off, whatever the assignments above may have changed, and the thumbnail-cache note
        ' starts hidden.
        Button3.Enabled = False
        Label17.Visible = False

        ' This selects the first page, General or Allgemein, which is index 0 in both languages
        ' and does not depend on is_ws.
        ListBox1.SelectedIndex = 0

        ' When Form64.isOn.Text is "1", the form takes Form64's background colour. Each listed
        ' link label gets the light colour 224, 224, 255 for its normal, active and visited
        ' states, so a link looks the same in every state.
        If Form64.isOn.Text = "1" Then

            Me.BackColor = Form64.BackColor

            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel5.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel6.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel7.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel8.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel8.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel8.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel9.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel10.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel12.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.LinkColor = Color.FromArgb(224, 224, 255)

        End If

        ' reloadPlugins restarts at 0 before loadPlugInList fills the plug-in page.
        reloadPlugins = 0

        loadPlugInList()

        ' Timer1 is started last, after every control holds its loaded value.
        Timer1.Enabled = True

    End Sub


End Class
