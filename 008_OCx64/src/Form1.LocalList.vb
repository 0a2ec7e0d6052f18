' Lists one local folder into one of Form1's two file panels. Form2.Fenster.Text picks the panel:
' "2" means platform 2 (ListView2, Location_b), anything else means platform 1 (ListView1,
' Location). EinlesenLokal checks the path and resets the view. It then collects folder and file
' names in Form2.ListBox1 and ListBox2 and turns each name into a nine-column ListViewItem with
' icon, type, dates, and a description and colour taken from the folder's Descriptions.oc and
' Categorization.oc. It ends with a summary status line. The listed path is recorded in secPath0
' or secPath1, and secPathCheck, called at the end of each listing, ends the application when
' either recorded path differs from its panel's current location.
Imports System.IO
Partial Public Class Form1
    Inherits Form

#Region "Lokalisierung"

    ''' <summary>
    ''' Rebuilds the active panel from scratch: each call clears the ListView, creates new
    ''' ImageLists and re-reads the folder, so navigating or refreshing means setting Form2.Location
    ''' or Location_b and calling this. Columns built: 0 name, 1 formatted size, 2 type, 3 display
    ''' date, 4 description, 5 size padded to 20 digits, 6 date as yyyyMMddHHmmss, 7 empty, 8 an
    ''' ordinal used only by the column-8 sort at the end. Columns 5 and 6 exist so that text
    ''' comparison orders sizes and dates correctly.
    ''' </summary>
    Sub EinlesenLokal()
        ' Under On Error Resume Next a statement that raises is skipped, and the variables it
        ' would have set keep their earlier values. The Err.Number test after opening
        ' Categorization.oc depends on this mode.
        On Error Resume Next

        '''''User_change'''''
        Timer8.Enabled = False      'Event "Verbindung prüfen" vorübergehend abschalten, damit keine parallel ablaufenden Events Probleme machen
        ' Both timers are switched back on near the end, once list, status, saved settings and
        ' sorting state are complete; Timer30 is paused for the same span as Timer8.
        Timer30.Enabled = False
        ' The default cursor is restored only after the listing, just before the folder-change
        ' sound.
        Cursor = Cursors.WaitCursor

        ' dtTime holds milliseconds since a fixed reference instant, and only differences of it
        ' matter: the loops compare it with the current time to refresh the status text at most
        ' every 500 ms once the list has more than 1000 rows.
        Dim dtStart = DateTime.UtcNow
        Dim dtTimeSpan = dtStart - New DateTime(2016, 1, 1, 0, 0, 0, 0)
        Dim dtTime = dtTimeSpan.TotalMilliseconds   'wird aktualisiert, wenn 0,5 Sekunden keine Bildschirmaktualisierung stattgefunden hat

        '''''laufwerksverbindung muss aufgrund von Portabilitäts-Randfall nochmals geprüft werden''
        Dim kopy As String = Form2.Fenster.Text
        ' kopy keeps the panel selector so it can be put back after the message boxes below. From
        ' here on, Form2.Fenster.Text decides on every line which ListView, header, status label
        ' and location are used.
        If Form2.Fenster.Text = "2" Then
            ' A UNC path starting with two backslashes is refused: after the message the panel
            ' falls back to C:\ instead of listing the share.
            If Microsoft.VisualBasic.Left(Form2.Location_b.Text, 2) = "\\" Then          'Präfix Netzwerk-Verbindungen abfangen
                If Form2.lang.Text = "1" Then
                    MsgBox("Direct access to a network is not possible. Assign a drive letter to network drives via ""Drive – Connect to Network Drive..."".", vbCritical, "Open")
                Else
                    MsgBox("Der direkte Zugriff auf ein Netzwerk ist nicht möglich. Weisen Sie Netzlaufwerken über die Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu.", vbCritical, "Öffnen")
                End If
                Form2.Location_b.Text = "C:\"
            End If
            ' Runs after the UNC check, so a refused UNC path is already C:\ here; any folder that
            ' does not exist also falls back to C:\ after the message.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text) = False Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The path """ & Form2.Location_b.Text & """ was not found.", vbCritical, "Open")
                Else
                    MsgBox("Der Pfad """ & Form2.Location_b.Text & """ wurde nicht gefunden.", vbCritical, "Öffnen")
                End If
                Form2.Location_b.Text = "C:\"
            End If
        Else        'Plattform1
            ' Same two checks for platform 1 on Form2.Location.
            If Microsoft.VisualBasic.Left(Form2.Location.Text, 2) = "\\" Then          'Präfix Netzwerk-Verbindungen abfangen
                If Form2.lang.Text = "1" Then
                    MsgBox("Direct access to a network is not possible. Assign a drive letter to network drives via ""Drive – Connect to Network Drive..."".", vbCritical, "Open")
                Else
                    MsgBox("Der direkte Zugriff auf ein Netzwerk ist nicht möglich. Weisen Sie Netzlaufwerken über die Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu.", vbCritical, "Öffnen")
                End If
                Form2.Location.Text = "C:\"
            End If
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text) = False Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The path """ & Form2.Location.Text & """ was not found.", vbCritical, "Open")
                Else
                    MsgBox("Der Pfad """ & Form2.Location.Text & """ wurde nicht gefunden.", vbCritical, "Öffnen")
                End If
                Form2.Location.Text = "C:\"
            End If
        End If
        ' Puts the selector back to its value from before the message boxes, so the rest of the
        ' method keeps filling the panel it started with even if the selector changed while a box
        ' was open.
        Form2.Fenster.Text = kopy

        Dim od_od As Integer = 0                                                                'OneDrive-Überprüfung
        Dim od As String = Microsoft.VisualBasic.Left(LCase(My.Computer.FileSystem.SpecialDirectories.MyDocuments), Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments) - 9) & "onedrive\"
        If Form2.Fenster.Text = "2" Then
            ' secPath1 records the location this listing uses, after the fallback checks above;
            ' secPathCheck compares it with Location_b once the listing is done.
            secPath1 = Form2.Location_b.Text                        'Kopieren
            If Microsoft.VisualBasic.Left(LCase(Form2.Location_b.Text), Len(od)) = od Then
                HeaderTitle2.Text = "OneDrive\" & Microsoft.VisualBasic.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - Len(od))
                ' The header is exactly "OneDrive\" only when the location equals od itself; od_od
                ' = 1 then suppresses the ".." row, just as for a drive root.
                If HeaderTitle2.Text = "OneDrive\" Then
                    od_od = 1
                End If
            Else
                HeaderTitle2.Text = Form2.Location_b.Text
            End If
            HeaderTitle2.Refresh()

            ' While the list is refilled, its header is hidden and scrolling is off; both are
            ' restored once the status text is set. The Refresh calls paint the cleared state at
            ' once, because the UI thread stays busy until this method returns.
            ListView2.Items.Clear()
            If ListView2.View = View.Details Then ListView2.HeaderStyle = ColumnHeaderStyle.None
            ListView2.Scrollable = False
            Status2.Text = ""
            ListView2.Refresh()
            Status2.Refresh()
        Else                    'Plattform 1
            ' secPath0 records platform 1's checked location for secPathCheck.
            secPath0 = Form2.Location.Text                          'Kopieren
            If Microsoft.VisualBasic.Left(LCase(Form2.Location.Text), Len(od)) = od Then
                HeaderTitle1.Text = "OneDrive\" & Microsoft.VisualBasic.Right(Form2.Location.Text, Len(Form2.Location.Text) - Len(od))
                If HeaderTitle1.Text = "OneDrive\" Then
                    od_od = 1
                End If
            Else
                HeaderTitle1.Text = Form2.Location.Text
            End If
            HeaderTitle1.Refresh()

            ListView1.Items.Clear()
            If ListView1.View = View.Details Then ListView1.HeaderStyle = ColumnHeaderStyle.None
            ListView1.Scrollable = False
            Status1.Text = ""
            ListView1.Refresh()
            Status1.Refresh()
        End If

        ' EinlesenLaufwerke is wrapped in a save and restore of Fenster.Text, so the code after it
        ' sees the same selector as before the call.
        kopy = Form2.Fenster.Text
        EinlesenLaufwerke()                                     'Laufwerke aktualisieren
        Form2.Fenster.Text = kopy

        '''''Sortierungs-Rücksetzung''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim noSortNewSort As Integer = 0                        'abfangen, dass die Spaltenreihenfolge bereits die richtige ist; muss nicht neu sortiert werden
        ' A stored Sort2/Sort value of 1 to 4 picks the sort column: 1 uses column 5 (padded
        ' size), 2 column 2 (type), 3 column 6 (sortable date) and 4 column 4 (description).
        ' LastColumn2/LastColumn keep the 1 to 4 choice. Any other stored value leaves the current
        ' sorter as it is.
        If Form2.Fenster.Text = "2" Then                        'Plattform 2
            ' 99 is set only at the end of this method, after the column-8 sort. If a choice of 1
            ' to 4 is stored, the 99 is cleared and noSortNewSort is set, so the column-8 sort is
            ' redone after loading. Without a stored choice, the 99 is later overwritten by 0 or 1
            ' from ListView2.Sorting.
            If LastColumnSO2 = 99 Then                          'Sortierso = 99 (= letzter Klick auf eine Spalte = absteigend sortiert) - Sortierung umkehren
                ' GetSetting returns a string; VB converts it for the comparison with the number,
                ' so a stored "1" matches 1.
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 1 Then LastColumnSO2 = 0 : LastColumn2 = 1 : ListView2.ListViewItemSorter = New ListViewItemComparer(5) : noSortNewSort = 1
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 2 Then LastColumnSO2 = 0 : LastColumn2 = 2 : ListView2.ListViewItemSorter = New ListViewItemComparer(2) : noSortNewSort = 1
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 3 Then LastColumnSO2 = 0 : LastColumn2 = 3 : ListView2.ListViewItemSorter = New ListViewItemComparer(6) : noSortNewSort = 1
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 4 Then LastColumnSO2 = 0 : LastColumn2 = 4 : ListView2.ListViewItemSorter = New ListViewItemComparer(4) : noSortNewSort = 1
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 1 Then LastColumn2 = 1 : ListView2.ListViewItemSorter = New ListViewItemComparer(5)
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 2 Then LastColumn2 = 2 : ListView2.ListViewItemSorter = New ListViewItemComparer(2)
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 3 Then LastColumn2 = 3 : ListView2.ListViewItemSorter = New ListViewItemComparer(6)
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 4 Then LastColumn2 = 4 : ListView2.ListViewItemSorter = New ListViewItemComparer(4)
            End If
        Else                                                    'Plattform 1
            ' Same reset for platform 1, using Sort, LastColumn, LastColumnSO and ListView1.
            If LastColumnSO = 99 Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 1 Then LastColumnSO = 0 : LastColumn = 1 : ListView1.ListViewItemSorter = New ListViewItemComparer(5) : noSortNewSort = 1
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 2 Then LastColumnSO = 0 : LastColumn = 2 : ListView1.ListViewItemSorter = New ListViewItemComparer(2) : noSortNewSort = 1
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 3 Then LastColumnSO = 0 : LastColumn = 3 : ListView1.ListViewItemSorter = New ListViewItemComparer(6) : noSortNewSort = 1
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 4 Then LastColumnSO = 0 : LastColumn = 4 : ListView1.ListViewItemSorter = New ListViewItemComparer(4) : noSortNewSort = 1
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 1 Then LastColumn = 1 : ListView1.ListViewItemSorter = New ListViewItemComparer(5)
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 2 Then LastColumn = 2 : ListView1.ListViewItemSorter = New ListViewItemComparer(2)
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 3 Then LastColumn = 3 : ListView1.ListViewItemSorter = New ListViewItemComparer(6)
                If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 4 Then LastColumn = 4 : ListView1.ListViewItemSorter = New ListViewItemComparer(4)
            End If
        End If

        '''''
        scrollViaKeys = 0                               'scrollViaKeys wieder ausschalten, falls in Vergleichsmodus eingeschaltet

        '''''Vorbereitungen zum Einlesen'''''
        Dim j As Integer = 0
        ' Fast_read = 1 sets j = 1: every file then gets the generic "Datei" image and no icon is
        ' extracted from any file, which saves one extraction per exe or lnk file and per new
        ' extension.
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then j = 1

        ' New ImageLists on every call, so no icon key carries over from a previous folder; only
        ' the list for the active panel is attached, and the other one stays unused in this call.
        Dim img1, img2 As ImageList                                                                             'ImageListen
        img1 = New ImageList                                                                                    'Für Dateimuster, die einmal pro Typ geladen werden
        img2 = New ImageList
        img1.ColorDepth = ColorDepth.Depth32Bit                                                                 'ColorDepth und ImageListeneinstellung gestattet
        img2.ColorDepth = ColorDepth.Depth32Bit                                                                 '16k+-Farben-Icons, die Windows stark bevorzugt
        If Form2.Fenster.Text = "2" Then
            ListView2.SmallImageList = img2     'Fullview-ListView
            ' The icon edge is Form2.iconSizeMeasure's height divided by 1.2 and truncated, for
            ' example a height of 24 gives 20 by 20 pixels; it is set before any image is added.
            img2.ImageSize = New Size(Fix(Form2.iconSizeMeasure.Height / 1.2), Fix(Form2.iconSizeMeasure.Height / 1.2))
        Else
            ListView1.SmallImageList = img1     'Platform 1
            img1.ImageSize = New Size(Fix(Form2.iconSizeMeasure.Height / 1.2), Fix(Form2.iconSizeMeasure.Height / 1.2))
        End If

        ' The key "Ordner" serves every folder row and the ".." row.
        Dim ico As Icon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\Folder.ico")         'Ordner-Symbol (immer anzeigen)
        If Form2.Fenster.Text = "2" Then
            img2.Images.Add("Ordner", ico)
        Else
            img1.Images.Add("Ordner", ico)
        End If

        If j = 0 Then
            ' With icons on, File_ext fills the "Datei" key (files without extension) and also
            ' ".ico", and File_ext.bmp fills ".bmp" and ".dib". Because these extension keys
            ' already exist, the per-extension lookup below never extracts an icon from .ico, .bmp
            ' or .dib files in the folder.
            ico = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")                   'Beispiel-Icons mit Dateiendungen, um die
            If Form2.Fenster.Text = "2" Then
                img2.Images.Add("Datei", ico)
                img2.Images.Add(".ico", ico)
            Else
                img1.Images.Add("Datei", ico)
                img1.Images.Add(".ico", ico)
            End If

            ico = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext.bmp")               'richtige Version von Windows zu laden
            If Form2.Fenster.Text = "2" Then
                img2.Images.Add(".bmp", ico)
                img2.Images.Add(".dib", ico)
            Else
                img1.Images.Add(".bmp", ico)
                img1.Images.Add(".dib", ico)
            End If
        Else
            '''''Datei als Vorlage ohne Dateiendungs-Icons
            ico = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            ' In fast-read mode only the "Ordner" and "Datei" keys exist, matching the fixed
            ' "Datei" key used for every file row below.
            If Form2.Fenster.Text = "2" Then
                img2.Images.Add("Datei", ico)
            Else
                img1.Images.Add("Datei", ico)
            End If
        End If
        ' path is joined directly with "*.*" and with entry names, so it has to end with a
        ' backslash, as the fallback C:\ does.
        Dim path As String = Form2.Location.Text
        If Form2.Fenster.Text = "2" Then path = Form2.Location_b.Text
        ' ListBox1 collects folder names and ListBox2 file names for the two loops below; clearing
        ' them drops names left from the previous listing.
        Form2.ListBox1.Items.Clear()                                                                    'ListBoxen für alle Objekte anlegen
        Form2.ListBox2.Items.Clear()
        Dim pcq As Integer = 0
        ' Show_Hidden = 1 sets pcq = 7, and then both branches below add hidden entries; otherwise
        ' entries carrying the Hidden attribute are dropped.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then pcq = 7
        Form2.Fenster.Text = kopy
        ' With ReadOnly, Hidden, System and Directory in the mask, Dir also returns such entries
        ' as well as normal files. The first call takes the pattern, each later Dir() without
        ' arguments returns the next name, and an empty string ends the loop.
        Dim Datei As String = Dir(path & "*.*", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)
        While Not Datei = ""    'Bei Empfangen geeigneter Liste schnellen sortierten Pfad erstellen
            ' Folder or file is decided by DirectoryExists on the full path, not by the attributes
            ' Dir matched.
            If My.Computer.FileSystem.DirectoryExists(path & Datei) Then            'Durchgehen, ob Datei/Ordner
                If pcq = 7 Then
                    Form2.ListBox1.Items.Add(Datei)         'Ordner
                Else
                    ' The Hidden bit is isolated by And; for example, a folder marked ReadOnly and
                    ' Hidden leaves Hidden after the mask and is skipped.
                    If (File.GetAttributes(path & Datei) And FileAttributes.Hidden) <> FileAttributes.Hidden Then Form2.ListBox1.Items.Add(Datei)
                End If
            Else
                If pcq = 7 Then
                    Form2.ListBox2.Items.Add(Datei)         'Datei
                Else
                    If (File.GetAttributes(path & Datei) And FileAttributes.Hidden) <> FileAttributes.Hidden Then Form2.ListBox2.Items.Add(Datei)
                End If
            End If
            Datei = Dir()
        End While

        '''''Einlesen'''''
        Dim dateinr As Integer = 0                                              'Durchzählen der Objekte

        Dim dateinr_dat As Integer = 0
        Dim size_OC As String
        ' size_read adds up the lengths of all listed files for the size shown in the status line.
        Dim size_read As Long = 0
        Dim size_loc As Long                                                    'Datengröße auslesen
        Dim size_disp As String
        Dim Datum As Date                                                       'Datumsvariable zur Datumsangabe
        Dim pic_ext As String = "app_"                                          'Hilfsparameter für Icon der .exe oder lnk-Dateien
        ' kateg 2 means the folder has no Descriptions.oc and no lookup is made. kateg 1 means at
        ' least one entry had a description, which widens column 4 to 300. kateg 0 sets column 4
        ' to width 0.
        Dim kateg As Integer = 0
        Dim descr, size_loc_dist, date_loc_read, type As String                 'spezifische Eigenschaften
        descr = ""
        ' size_loc_dist stays empty until the file loop sets it, so every folder row gets an empty
        ' size column.
        size_loc_dist = ""
        Dim date_Format As String

        date_loc_read = ""
        Dim date_Format_full As String

        ' type keeps "Folder"/"Ordner" during the whole folder loop; the file loop overwrites it
        ' for each file.
        If Form2.lang.Text = "1" Then type = "Folder" Else type = "Ordner"      'Typ bestimmen

        If Form2.Fenster.Text = "2" Then                                                        'Sammeln der Beschreibungen aus Datei
            ' Only the presence of Descriptions.oc in the listed folder is checked here; its
            ' contents are read through getDescrFromFile per entry.
            If Not My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "Descriptions.oc") Then kateg = 2
        Else
            If Not My.Computer.FileSystem.FileExists(Form2.Location.Text & "Descriptions.oc") Then kateg = 2
        End If

        '''''Ordner einlesen'''''
        If Len(path) > 3 And od_od = 0 Then
            ' The ".." row is added only when path is longer than three characters, so a drive
            ' root such as C:\ gets none, and it is also left out at the OneDrive root. It is the
            ' first row, and it is counted in Items.Count but not in dateinr.
            If Form2.Fenster.Text = "2" Then
                If Form2.lang.Text = "1" Then
                    ' The ".." row has empty size, date and sort columns and uses the folder
                    ' image.
                    ListView2.Items.Add(New ListViewItem(New String() {"..", "", "Folder", "", "", "", "", "", ""}, "Ordner"))
                Else
                    ListView2.Items.Add(New ListViewItem(New String() {"..", "", "Ordner", "", "", "", "", "", ""}, "Ordner"))
                End If
            Else
                If Form2.lang.Text = "1" Then
                    ListView1.Items.Add(New ListViewItem(New String() {"..", "", "Folder", "", "", "", "", "", ""}, "Ordner"))
                Else
                    ListView1.Items.Add(New ListViewItem(New String() {"..", "", "Ordner", "", "", "", "", "", ""}, "Ordner"))
                End If
            End If
        End If

        ' Restores the selector from kopy before the folder loop.
        Form2.Fenster.Text = kopy
        For i = 0 To Form2.ListBox1.Items.Count - 1
            ' GetFileInfo is used on a folder path too; only LastWriteTime is read from it.
            Dim fol1 As FileInfo = My.Computer.FileSystem.GetFileInfo(path & Form2.ListBox1.Items.Item(i).ToString)
            ' The display date is short date plus short time in the current culture. With fullDate
            ' = 1 it becomes dd/MM/yyyy plus short time, where "/" stands for the culture's date
            ' separator.
            date_loc_read = FormatDateTime(fol1.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(fol1.LastWriteTime, DateFormat.ShortTime)                 'Datumsangabe vom Explorer; Formatierung Datum + Zeit
            If fullDate = 1 Then Datum = fol1.LastWriteTime : date_loc_read = Datum.ToString("dd/MM/yyyy") & " " & FormatDateTime(fol1.LastWriteTime, DateFormat.ShortTime)       'Optional: vollständiges Datum
            Datum = fol1.LastWriteTime
            ' Every field of yyyyMMddHHmmss has a fixed width, and the fields run from most to
            ' least significant, so comparing the strings as text gives time order for the column
            ' 6 sort.
            date_Format_full = Datum.ToString("yyyyMMddHHmmss")                                                                              'Vollständiges Format für Rücksetzfunktion
            If kateg <> 2 Then
                If Form2.Fenster.Text = "2" Then
                    ' getDescrFromFile gets the folder and the entry name, and its result fills
                    ' column 4.
                    descr = getDescrFromFile(Form2.Location_b.Text, Form2.ListBox1.Items.Item(i).ToString)                  'Beschreibung einlesen
                Else
                    descr = getDescrFromFile(Form2.Location.Text, Form2.ListBox1.Items.Item(i).ToString)
                End If

                ' Once any entry has a description kateg stays 1 for the rest of the call, and it
                ' is never set back to 0 here.
                If Len(descr) > 0 Then kateg = 1                                                                                    'im Fall einer Beschreibung den Beschreibungs-
            End If                                                                                                                  'Plattform-Spalte horizontale Ausdehnung geben

            If Form2.Fenster.Text = "2" Then
                ListView2.Items.Add(New ListViewItem(New String() {Form2.ListBox1.Items.Item(i).ToString, size_loc_dist, type, date_loc_read, descr, "", date_Format_full, "", ""}, "Ordner"))
            Else
                ListView1.Items.Add(New ListViewItem(New String() {Form2.ListBox1.Items.Item(i).ToString, size_loc_dist, type, date_loc_read, descr, "", date_Format_full, "", ""}, "Ordner"))
            End If
            ' dateinr counts real folders only, without the ".." row, for the status line.
            dateinr = dateinr + 1

            If Form2.Fenster.Text = "2" Then
                ' Above 1000 rows, the status text is refreshed at most once per 500 ms. While
                ' less than 500 ms have passed since dtTime, Continue For moves to the next entry,
                ' which skips only this status update. The shown count is Items.Count - 1, so
                ' 1,501 rows show "1,500 objects...".
                If ListView2.Items.Count > 1000 Then
                    If dtTime + 500 > (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds Then Continue For
                    If Form2.lang.Text = "1" Then Status2.Text = (ListView2.Items.Count - 1).ToString("n0") & " objects..." Else Status2.Text = (ListView2.Items.Count - 1).ToString("n0") & " Objekte..."
                    Status2.Refresh()
                    ' Moves the 500 ms window forward only after an actual status refresh.
                    dtStart = DateTime.UtcNow   'aktualisieren nach genug langem Warten oder Bildschrimupdate
                    dtTimeSpan = dtStart - New DateTime(2016, 1, 1, 0, 0, 0, 0)
                    dtTime = dtTimeSpan.TotalMilliseconds
                End If
            Else
                ' Same throttled progress text for platform 1.
                If ListView1.Items.Count > 1000 Then
                    If dtTime + 500 > (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds Then Continue For
                    If Form2.lang.Text = "1" Then Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " objects..." Else Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " Objekte..."
                    Status1.Refresh()
                    dtStart = DateTime.UtcNow   'aktualisieren nach genug langem Warten oder Bildschrimupdate
                    dtTimeSpan = dtStart - New DateTime(2016, 1, 1, 0, 0, 0, 0)
                    dtTime = dtTimeSpan.TotalMilliseconds
                End If
            End If
        Next
        ' Restores the selector before the file loop.
        Form2.Fenster.Text = kopy
        '''''

        '''''Dateien einlesen'''''
        Dim q As String
        Dim fil1 As FileInfo
        For i = 0 To Form2.ListBox2.Items.Count - 1
            q = path & Form2.ListBox2.Items.Item(i).ToString

            ' fil1 is built from the full path, and it supplies size, extension, name and dates
            ' for one row.
            fil1 = My.Computer.FileSystem.GetFileInfo(q)
            size_loc = fil1.Length
            ' n0 gives the byte count with the culture's group separators, for example 1234567
            ' becomes "1,234,567" with an English culture.
            size_loc_dist = size_loc.ToString("n0")
            size_read = size_read + fil1.Length

            ' The type is the extension without its dot, in upper case, followed by " file" or
            ' "-Datei"; for example, "report.pdf" gives "PDF file". A file without an extension
            ' gets "File"/"Datei".
            If (fil1.Extension = "") Then       'Typ bestimmen
                If Form2.lang.Text = "1" Then type = "File" Else type = "Datei"
            Else
                If Form2.lang.Text = "1" Then
                    type = UCase(Microsoft.VisualBasic.Right(fil1.Extension, Len(fil1.Extension) - 1)) & " file"
                Else
                    type = UCase(Microsoft.VisualBasic.Right(fil1.Extension, Len(fil1.Extension) - 1)) & "-Datei"
                End If
            End If
            ' TXT, EXE and LNK types get plain names. The check runs on the built string after
            ' upper-casing, so "notes.TXT" also becomes "Text file".
            If Form2.lang.Text = "1" Then
                If type = "TXT file" Then type = "Text file"
                If type = "EXE file" Then type = "Application"
                If type = "LNK file" Then type = "Shortcut"
            Else
                If type = "TXT-Datei" Then type = "Textdatei"
                If type = "EXE-Datei" Then type = "Anwendung"
                If type = "LNK-Datei" Then type = "Verknüpfung"
            End If

            ' Descriptions for files are read the same way as for folders, and any non-empty one
            ' sets kateg to 1.
            If kateg <> 2 Then
                If Form2.Fenster.Text = "2" Then
                    descr = getDescrFromFile(Form2.Location_b.Text, Form2.ListBox2.Items.Item(i).ToString)                  'Beschreibung einlesen
                Else
                    descr = getDescrFromFile(Form2.Location.Text, Form2.ListBox2.Items.Item(i).ToString)
                End If

                If Len(descr) > 0 Then kateg = 1                                                                                    'im Fall einer Beschreibung den Beschreibungs-
            End If                                                                                                                  'Plattform-Spalte horizontale Ausdehnung geben

            size_loc = fil1.Length
            ' D20 pads the length to 20 digits, for example 1234 becomes "00000000000000001234",
            ' so sorting column 5 as text matches numeric order; 20 digits hold any Long value.
            size_OC = size_loc.ToString("D20")

            date_loc_read = FormatDateTime(fil1.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(fil1.LastWriteTime, DateFormat.ShortTime)                 'Datumsangabe vom Explorer; Formatierung Datum + Zeit
            If fullDate = 1 Then Datum = fil1.LastWriteTime : date_loc_read = Datum.ToString("dd/MM/yyyy") & " " & FormatDateTime(fil1.LastWriteTime, DateFormat.ShortTime)       'Optional: vollständiges Datum
            Datum = fil1.LastWriteTime
            date_Format_full = Datum.ToString("yyyyMMddHHmmss")

            '''''Es soll ein Bild eingefügt werden, wenn es noch nicht im ImageList Images enthalten ist. Abhängig von Imagenamen.
            pic_ext = "app_"                                                    'Icons nach Dateiendung ohne Pfade in ImageList image einlesen()
            ' Icons are collected only when j = 0. Each .exe and .lnk file gets its own image
            ' under "app_" or "lnk_" plus its file name. Every other extension gets one shared
            ' image under its lowercase form, taken from the first file that has it. ContainsKey
            ' makes sure each key is loaded once per call.
            If j = 0 Then
                If Form2.Fenster.Text = "2" Then                                    'Sind Datei vom Typ exe oder lnk?
                    If fil1.Extension.ToLower = ".exe" Or fil1.Extension.ToLower = ".lnk" Then       'Wenn ja, dann ist Imagename: app_Dateiname.exe
                        ' pic_ext was reset to "app_" above for this file, so only .lnk files
                        ' switch to "lnk_"; the same prefix then builds the row's image key below.
                        If fil1.Extension.ToLower = ".lnk" Then pic_ext = "lnk_"                        'Feld als verknüpfte Anwendung kennzeichnen
                        If Not img2.Images.ContainsKey(pic_ext & fil1.Name) Then          'Prüfen, ob Image schon vorhanden ist
                            Dim test1 = Icon.ExtractAssociatedIcon(fil1.FullName)     'Wenn nein, dann erst einlesen.
                            img2.Images.Add(pic_ext & fil1.Name, test1)
                        End If
                    Else                                                                'andernfalls nach Dateiendung
                        ' The key is the lowercased extension, so ".PDF" and ".pdf" files share
                        ' one image.
                        If Not img2.Images.ContainsKey(fil1.Extension.ToLower) Then
                            Dim test1 = Icon.ExtractAssociatedIcon(fil1.FullName)
                            img2.Images.Add(fil1.Extension.ToLower, test1)
                        End If
                    End If
                Else
                    ' Same icon collection for platform 1 into img1.
                    If fil1.Extension.ToLower = ".exe" Or fil1.Extension.ToLower = ".lnk" Then       'Wenn ja, dann ist Imagename: app_Dateiname.exe
                        If fil1.Extension.ToLower = ".lnk" Then pic_ext = "lnk_"                        'Feld als verknüpfte Anwendung kennzeichnen
                        If Not img1.Images.ContainsKey(pic_ext & fil1.Name) Then          'Prüfen, ob Image schon vorhanden ist
                            Dim test1 = Icon.ExtractAssociatedIcon(fil1.FullName)     'Wenn nein, dann erst einlesen.
                            img1.Images.Add(pic_ext & fil1.Name, test1)
                        End If
                    Else                                                                'andernfalls nach Dateiendung
                        If Not img1.Images.ContainsKey(fil1.Extension.ToLower) Then
                            Dim test1 = Icon.ExtractAssociatedIcon(fil1.FullName)
                            img1.Images.Add(fil1.Extension.ToLower, test1)
                        End If
                    End If
                End If
            End If

            ' Restores the selector before the row is added.
            Form2.Fenster.Text = kopy

            If Form2.Fenster.Text = "2" Then
                ' Each row's image key has to match a key added above: "Datei" when icons are off
                ' or the file has no extension, prefix plus name for exe/lnk, and the lowercase
                ' extension otherwise.
                If j = 1 Then
                    ListView2.Items.Add(New ListViewItem(New String() {fil1.Name.ToString, size_loc_dist, type, date_loc_read, descr,
                                                                   size_OC, date_Format_full, "", ""}, "Datei"))                       'Dateiname
                Else
                    If fil1.Extension = "" Then                                                                                                              'keine Dateiendung - Standard-Icon laden
                        ListView2.Items.Add(New ListViewItem(New String() {fil1.Name.ToString, size_loc_dist, type, date_loc_read, descr,
                                                                   size_OC, date_Format_full, "", ""}, "Datei"))
                    Else
                        If fil1.Extension.ToLower = ".exe" Or fil1.Extension.ToLower = ".lnk" Then                                                          'Bei exe-Dateien, jedes Icon separat laden
                            ListView2.Items.Add(New ListViewItem(New String() {fil1.Name.ToString, size_loc_dist, type, date_loc_read, descr,
                                size_OC, date_Format_full, "", ""}, pic_ext & fil1.Name))                                                        'indirekten Pfad verwenden (incl. Dateiname)
                        Else
                            ListView2.Items.Add(New ListViewItem(New String() {fil1.Name.ToString, size_loc_dist, type, date_loc_read, descr,
                                size_OC, date_Format_full, "", ""}, fil1.Extension.ToLower))
                        End If
                    End If
                End If
            Else
                ' Same row construction for platform 1.
                If j = 1 Then
                    ListView1.Items.Add(New ListViewItem(New String() {fil1.Name.ToString, size_loc_dist, type, date_loc_read, descr,
                                                                   size_OC, date_Format_full, "", ""}, "Datei"))
                Else
                    If fil1.Extension = "" Then
                        ListView1.Items.Add(New ListViewItem(New String() {fil1.Name.ToString, size_loc_dist, type, date_loc_read, descr,
                                                                   size_OC, date_Format_full, "", ""}, "Datei"))
                    Else
                        If fil1.Extension.ToLower = ".exe" Or fil1.Extension.ToLower = ".lnk" Then
                            ListView1.Items.Add(New ListViewItem(New String() {fil1.Name.ToString, size_loc_dist, type, date_loc_read, descr,
                                size_OC, date_Format_full, "", ""}, pic_ext & fil1.Name))
                        Else
                            ListView1.Items.Add(New ListViewItem(New String() {fil1.Name.ToString, size_loc_dist, type, date_loc_read, descr,
                                size_OC, date_Format_full, "", ""}, fil1.Extension.ToLower))
                        End If
                    End If
                End If
            End If

            ' dateinr_dat counts files for the status line.
            dateinr_dat = dateinr_dat + 1
            If Form2.Fenster.Text = "2" Then
                ' Same 500 ms throttled progress text as in the folder loop.
                If ListView2.Items.Count > 1000 Then
                    If dtTime + 500 > (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds Then Continue For
                    If Form2.lang.Text = "1" Then Status2.Text = (ListView2.Items.Count - 1).ToString("n0") & " objects..." Else Status2.Text = (ListView2.Items.Count - 1).ToString("n0") & " Objekte..."
                    Status2.Refresh()
                    dtStart = DateTime.UtcNow   'aktualisieren nach genug langem Warten oder Bildschrimupdate
                    dtTimeSpan = dtStart - New DateTime(2016, 1, 1, 0, 0, 0, 0)
                    dtTime = dtTimeSpan.TotalMilliseconds
                End If
            Else
                If ListView1.Items.Count > 1000 Then
                    If dtTime + 500 > (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds Then Continue For
                    If Form2.lang.Text = "1" Then Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " objects..." Else Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " Objekte..."
                    Status1.Refresh()
                    dtStart = DateTime.UtcNow   'aktualisieren nach genug langem Warten oder Bildschrimupdate
                    dtTimeSpan = dtStart - New DateTime(2016, 1, 1, 0, 0, 0, 0)
                    dtTime = dtTimeSpan.TotalMilliseconds
                End If
            End If
        Next
        '''''

        '''''Kategorisierung lesen'''''
        Dim cat_q As Integer = 0
        ' Categorization.oc is read only when it exists in the listed folder, which sets cat_q to
        ' 1.
        If Form2.Fenster.Text = "2" Then
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "Categorization.oc") Then cat_q = 1
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & "Categorization.oc") Then cat_q = 1
        End If
        If cat_q = 1 Then
            Dim Text As String
            ' Err is cleared so that Err.Number after FileOpen reflects only the open. Under On
            ' Error Resume Next a failed open sets cat_q back to 0 and the read loop is skipped.
            Err.Clear()
            If Form2.Fenster.Text = "2" Then
                FileOpen(1, Form2.Location_b.Text & "Categorization.oc", OpenMode.Input)
            Else
                FileOpen(1, Form2.Location.Text & "Categorization.oc", OpenMode.Input)
            End If
            If Err.Number <> 0 Then cat_q = 0
            ' Each line is an entry name followed by one colour letter r, y, g or c. For example,
            ' "Notes.txtg" compares "notes.txt" case-insensitively with every row's name and, on a
            ' match, sets that row's text colour to kategGreen's BackColor. Any other final letter
            ' changes nothing.
            Do While cat_q = 1 AndAlso Not EOF(1)
                Text = LineInput(1)
                If Form2.Fenster.Text = "2" Then
                    For i = 0 To ListView2.Items.Count - 1
                        If LCase(Microsoft.VisualBasic.Left(Text, Len(Text) - 1)) = LCase(ListView2.Items.Item(i).text) Then
                            If Microsoft.VisualBasic.Right(Text, 1) = "r" Then ListView2.Items.Item(i).forecolor = kategRed.BackColor
                            If Microsoft.VisualBasic.Right(Text, 1) = "y" Then ListView2.Items.Item(i).forecolor = kategYellow.BackColor
                            If Microsoft.VisualBasic.Right(Text, 1) = "g" Then ListView2.Items.Item(i).forecolor = kategGreen.BackColor
                            If Microsoft.VisualBasic.Right(Text, 1) = "c" Then ListView2.Items.Item(i).forecolor = kategCyan.BackColor
                        End If
                    Next
                Else
                    For i = 0 To ListView1.Items.Count - 1
                        If LCase(Microsoft.VisualBasic.Left(Text, Len(Text) - 1)) = LCase(ListView1.Items.Item(i).text) Then
                            If Microsoft.VisualBasic.Right(Text, 1) = "r" Then ListView1.Items.Item(i).forecolor = kategRed.BackColor
                            If Microsoft.VisualBasic.Right(Text, 1) = "y" Then ListView1.Items.Item(i).forecolor = kategYellow.BackColor
                            If Microsoft.VisualBasic.Right(Text, 1) = "g" Then ListView1.Items.Item(i).forecolor = kategGreen.BackColor
                            If Microsoft.VisualBasic.Right(Text, 1) = "c" Then ListView1.Items.Item(i).forecolor = kategCyan.BackColor
                        End If
                    Next
                End If
            Loop
            ' File number 1 is closed after the loop; it is also the fixed number used by the open
            ' above.
            FileClose(1)
        End If

        '''''Freien Speicherplatz anzeigen'''''
        Dim nr As Integer = 0                                                                       'Leerer Platz auf der Festplatte anzeigen
        Dim freeSpace As Long = 0
        Dim drvs As DriveInfo() = DriveInfo.GetDrives()
        ' A drive matches when the first two characters of its name equal those of the location,
        ' ignoring case: "C:\" and "c:\data\" both give "c:". If no drive matches, freeSpace stays
        ' 0 and is shown as "0 KB".
        For Each tempDrv As DriveInfo In drvs
            If Form2.Fenster.Text = "2" Then
                If LCase(Microsoft.VisualBasic.Left(tempDrv.ToString, 2)) = LCase(Microsoft.VisualBasic.Left(Form2.Location_b.Text, 2)) Then 'In jedem der Laufwerke enthalten, welches angewählt ist
                    freeSpace = tempDrv.TotalFreeSpace
                End If
            Else
                If LCase(Microsoft.VisualBasic.Left(tempDrv.ToString, 2)) = LCase(Microsoft.VisualBasic.Left(Form2.Location.Text, 2)) Then 'In jedem der Laufwerke enthalten, welches angewählt ist
                    freeSpace = tempDrv.TotalFreeSpace
                End If
            End If
        Next
        ' Free space is shown in whole KB, switching to MB above 1,048,576 bytes and to GB above
        ' 1,073,741,824 bytes, with one decimal; for example, 10,737,418,240 bytes give "10.0 GB".
        ' The tests are strictly greater, so exactly 1,048,576 bytes still show "1024 KB".
        Dim space_oc As String                                                                      'Angabe in MB, außer falls es KB oder GB betrifft
        space_oc = Fix(freeSpace / 1024).ToString & " KB"
        If freeSpace > 1048576 Then space_oc = Format((freeSpace / 1048576), "#.0").ToString & " MB"
        If freeSpace > 1073741824 Then space_oc = Format((freeSpace / 1073741824), "#.0").ToString & " GB"

        ' The status is built from parts: total count, then folders, then " and " only when there
        ' are both folders and files, then files with their total size, then free space. For
        ' example, 2 folders and 3 files of 2,500,000 bytes in all, with 10 GB free, give "5
        ' objects, including 2 folders and 3 files (2.4 MB), 10.0 GB free."
        Dim objectsFilesDisp As String
        If Form2.lang.Text = "1" Then
            If (dateinr + dateinr_dat) = 1 Then objectsFilesDisp = (dateinr + dateinr_dat).ToString("n0") & " object, including " Else objectsFilesDisp = (dateinr + dateinr_dat).ToString("n0") & " objects, including "          'Anzahl an Objekten
        Else
            If (dateinr + dateinr_dat) = 1 Then objectsFilesDisp = (dateinr + dateinr_dat).ToString("n0") & " Objekt, darunter " Else objectsFilesDisp = (dateinr + dateinr_dat).ToString("n0") & " Objekte, darunter "          'Anzahl an Objekten
        End If
        If dateinr <> 0 Then                                                                        'Anzahl an Ordnern
            If Form2.lang.Text = "1" Then
                If dateinr = 1 Then objectsFilesDisp = objectsFilesDisp & dateinr.ToString("n0") & " folder" Else objectsFilesDisp = objectsFilesDisp & dateinr.ToString("n0") & " folders"
            Else
                ' The German word "Ordner" is the same in singular and plural, so no count test is
                ' needed here.
                objectsFilesDisp = objectsFilesDisp & dateinr.ToString("n0") & " Ordner"
            End If
        End If
        If dateinr <> 0 And dateinr_dat <> 0 Then                                                   'Zusammenrechnen
            If Form2.lang.Text = "1" Then objectsFilesDisp = objectsFilesDisp & " and " Else objectsFilesDisp = objectsFilesDisp & " und "
        End If

        '''''Datei'''''
        Dim size_disp_file As String                                                                'Datengröße über alle Dateien angeben
        ' Unlike free space, the file total uses >=, so exactly 1,048,576 bytes of files show "1.0
        ' MB".
        size_disp_file = Fix(size_read / 1024).ToString & " KB"
        If size_read >= 1048576 Then size_disp_file = Format((size_read / 1048576), "#.0").ToString & " MB"
        If size_read >= 1073741824 Then size_disp_file = Format((size_read / 1073741824), "#.0").ToString & " GB"
        ' With no folders and no files (the ".." row does not count), the text built so far is
        ' replaced by the short message.
        If dateinr + dateinr_dat = 0 Then
            If Form2.lang.Text = "1" Then
                objectsFilesDisp = "No objects found, " & space_oc & " free."
            Else
                objectsFilesDisp = "Keine Objekte gefunden, " & space_oc & " frei."
            End If
        Else                                                                                        'Zusammenrechnen
            If dateinr_dat = 1 Then
                If Form2.lang.Text = "1" Then
                    objectsFilesDisp = objectsFilesDisp & dateinr_dat.ToString("n0") & " file (" & size_disp_file & "), " & space_oc & " free."
                Else
                    objectsFilesDisp = objectsFilesDisp & dateinr_dat.ToString("n0") & " Datei (" & size_disp_file & "), " & space_oc & " frei."
                End If
            ElseIf dateinr_dat > 0 Then
                If Form2.lang.Text = "1" Then
                    objectsFilesDisp = objectsFilesDisp & dateinr_dat.ToString("n0") & " files (" & size_disp_file & "), " & space_oc & " free."       'WENN DATEI - Status
                Else
                    objectsFilesDisp = objectsFilesDisp & dateinr_dat.ToString("n0") & " Dateien (" & size_disp_file & "), " & space_oc & " frei."       'WENN DATEI - Status
                End If
            Else
                ' Folders only: there is no file part, so the text goes on straight to the free
                ' space.
                If Form2.lang.Text = "1" Then
                    objectsFilesDisp = objectsFilesDisp & ", " & space_oc & " free."
                Else
                    objectsFilesDisp = objectsFilesDisp & ", " & space_oc & " frei."
                End If
            End If
        End If

        If Form2.Fenster.Text = "2" Then
            ' status2_copy keeps the finished summary text besides the label.
            Status2.Text = objectsFilesDisp                                     'Daten Ausgeben
            status2_copy = objectsFilesDisp
            ' Restores the header and scrolling that were switched off at the start. If the list
            ' is empty, Items(0) raises and On Error Resume Next moves on to Focus.
            If Me.ListView2.View = View.Details Then ListView2.HeaderStyle = ColumnHeaderStyle.Clickable
            ListView2.Scrollable = True
            ListView2.FocusedItem = ListView2.Items(0)
            ListView2.Focus()
        Else
            Status1.Text = objectsFilesDisp
            status1_copy = objectsFilesDisp
            ' Same restore and focus for platform 1.
            If Me.ListView1.View = View.Details Then ListView1.HeaderStyle = ColumnHeaderStyle.Clickable
            ListView1.Scrollable = True
            ListView1.FocusedItem = ListView1.Items(0)
            ListView1.Focus()
        End If

        ' Column 4 (description) is shown 300 wide only when some entry in this folder had a
        ' description; otherwise it is hidden with width 0.
        If kateg = 1 Then                                                                           'Spaltenbreite festlegen, Kategorisierung
            If Form2.Fenster.Text = "2" Then
                ListView2.Columns.Item(4).Width = 300
            Else
                ListView1.Columns.Item(4).Width = 300
            End If
        Else
            If Form2.Fenster.Text = "2" Then
                ListView2.Columns.Item(4).Width = 0
            Else
                ListView1.Columns.Item(4).Width = 0
            End If
        End If

        setLastFolder()                                                                             'Letzten Ordner setzen
        resetTasksel()

        ' Both platforms' locations are saved on every listing, not only the one just listed.
        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory", Form2.Location.Text)          'Aktualisierung der letzten Plattform
        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory0", Form2.Location_b.Text)
        qTaskSel1.Visible = False
        suchContainer.Visible = False
        ' The timers paused at the start are enabled again here.
        Timer8.Enabled = True
        Timer30.Enabled = True

        ' The history keeps the current path at the end. The first entry exactly equal to it
        ' (case-sensitive) is removed, and then the location is appended, so revisiting a folder
        ' moves it to the last position.
        For i = 0 To Form2.verlaufsListe.Items.Count - 1                                'Füge den aktiven Pfad in der Verlaufsliste hinzu.
            If Form2.Fenster.Text = "2" Then
                If Form2.verlaufsListe.Items.Item(i).ToString = Form2.Location_b.Text Then
                    Form2.verlaufsListe.Items.RemoveAt(i)
                    Exit For
                End If
            Else
                If Form2.verlaufsListe.Items.Item(i).ToString = Form2.Location.Text Then
                    Form2.verlaufsListe.Items.RemoveAt(i)
                    Exit For
                End If
            End If
        Next
        If Form2.Fenster.Text = "2" Then
            Form2.verlaufsListe.Items.Add(Form2.Location_b.Text)
        Else
            Form2.verlaufsListe.Items.Add(Form2.Location.Text)
        End If
        Cursor = Cursors.Default
        ' noRefreshSoundNow = 1 suppresses the sound; otherwise a Sound setting of 1 (the default)
        ' plays Sound_ChDir from the application folder.
        If noRefreshSoundNow = 1 Then                                               'Auslösen des Ordnerwechsel-Sounds
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_ChDir")
        End If
        ' secPathCheck compares both recorded paths with the current locations; the other panel's
        ' value comes from that panel's own last listing.
        secPathCheck()

        If Form2.Fenster.Text = "2" Then
            ' Records the direction: 0 for ascending or unsorted, 1 for descending. It is replaced
            ' by 99 below when the column-8 sort is redone.
            LastColumnSO2 = 0                                           'Ob absteigend oder aufsteigend sortiert ist festhalten
            If ListView2.Sorting = SortOrder.Descending Then LastColumnSO2 = 1
        Else
            LastColumnSO = 0
            If ListView1.Sorting = SortOrder.Descending Then LastColumnSO = 1
        End If

        If Form2.Fenster.Text = "2" Then                                                    'Kürzungs-Durchfall - nur, wenn Eintrag noch nicht davor vorgenommen wurde "trimDescr()"
            ' trimDescr and trimCateg are called only when the matching file exists in the listed
            ' folder.
            If IO.File.Exists(Form2.Location_b.Text & "Descriptions.oc") Then trimDescr()
            If IO.File.Exists(Form2.Location_b.Text & "Categorization.oc") Then trimCateg()
        Else
            If IO.File.Exists(Form2.Location.Text & "Descriptions.oc") Then trimDescr()
            If IO.File.Exists(Form2.Location.Text & "Categorization.oc") Then trimCateg()
        End If

        ' Column 8 gets Count-1-i, padded to 20 digits, for each row in its present order. With
        ' three rows, the first gets ...0002 and the last ...0000. The sorter on column 8 then
        ' orders rows by that ordinal, and 99 marks this state for the sort reset in the next
        ' call.
        If noSortNewSort = 1 Then
            If Form2.Fenster.Text = "2" Then                                                        'Denn ggf. muss die Spalte "Sortiert" für die Sortierung dann
                For i = 0 To ListView2.Items.Count - 1                                              'neu gesetzt werden!
                    ListView2.Items.Item(i).SubItems.Item(8).Text = (ListView2.Items.Count - 1 - i).ToString("D20")
                Next
                ListView2.ListViewItemSorter = New ListViewItemComparer(8)
                LastColumnSO2 = 99
            Else
                For i = 0 To ListView1.Items.Count - 1
                    ListView1.Items.Item(i).SubItems.Item(8).Text = (ListView1.Items.Count - 1 - i).ToString("D20")
                Next
                ListView1.ListViewItemSorter = New ListViewItemComparer(8)
                LastColumnSO = 99
            End If
        End If

        If Form2.Fenster.Text = "2" Then                                                                        'Problemumgehung bzgl. Pfadlänge
            ' tooLong becomes 1 when the location reaches 248 characters; a value that is already
            ' 1 or 2 is left as it is.
            If tooLong = 0 AndAlso Len(Form2.Location_b.Text) >= 248 Then tooLong = 1
        Else
            If tooLong = 0 AndAlso Len(Form2.Location.Text) >= 248 Then tooLong = 1
        End If
        ' After the message tooLong is 2, which neither test above turns back into 1, so this
        ' method does not show the message again while it stays 2.
        If tooLong = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Not all objects may be displayed because the maximum length of the path has been reached.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Möglicherweise werden nicht alle Objekte angezeigt, weil die maximale Länge des Pfads erreicht ist.", MsgBoxStyle.Information, Me.Text)
            End If
            tooLong = 2
        End If
    End Sub 'Einlesen

#End Region 'Einlesen per System.IO - Default


    ''' <summary>
    ''' The paths noted at the last listing must still be the shown ones, otherwise the
    ''' application is ended as a precaution.
    ''' </summary>
    Public Sub secPathCheck()
        ' Any statement that raises is passed over, and the method goes on with the next one.
        On Error Resume Next
        Dim problem As Integer = 0
        ' The comparisons are exact and case-sensitive. secPath0 is set when platform 1 is listed
        ' and secPath1 when platform 2 is, so a location changed without a new listing of that
        ' panel counts as a problem.
        If secPath0 = Form2.Location.Text Then
            '// noProblem
        Else
            problem = 1
        End If
        If secPath1 = Form2.Location_b.Text Then
            '// noProblem
        Else
            problem = 1
        End If
        ' Both paths match, so nothing further happens.
        If problem = 0 Then
            Exit Sub
        End If
        If Form2.lang.Text = "1" Then
            MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
        End If
        ' Application.Exit runs only after the message box is closed, and it closes all open
        ' forms.
        Application.Exit()
    End Sub

End Class
