' Rebuilds the file list in ListView1 from the directory named in Form3.locationLocal, in the
' order set out here. First the path is checked, with a fallback to C:\. Next a fresh image list
' is built, and the entries are gathered with Dir$ into Form3.ListBox1 (folders) and
' Form3.ListBox2 (files). Those lists are then turned into seven-column rows, and a summary of
' counts, total file size and free drive space is written to Status1. The method reads and writes
' form-level state shared with other code (LastColumnSO, LastColumn, secPath0, tooLong,
' status1_copy) and keeps Timer8 off while it runs.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Sub EinlesenLokal() ' Eingelesene Daten in Tabelle mit Dokumenten schreiben
        ' From here on a statement that throws is skipped and execution carries on with the next
        ' one, so local variables keep whatever value they last held.
        On Error Resume Next

        ' The timer stays off during the whole rebuild and is switched on again only after the
        ' summary and the saved directory are written.
        Timer8.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        ' secDateFormat = 1 replaces the culture's short date with a fixed dd/MM/yyyy date in the
        ' date column; the time part always uses the short time format.
        Dim secDateFormat As Integer = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then secDateFormat = 1

        ' A location starting with "\\" is refused and replaced by C:\, so the listing goes on
        ' with the C: root instead of stopping.
        If Strings.Left(Form3.locationLocal.Text, 2) = "\\" Then
            If Form3.lang.Text = "1" Then
                MsgBox("Direct access to a network is not possible. Assign a drive letter to network drives via " & Chr(34) & "Drive – Connect to Network Drive..." & Chr(34) & ".", MsgBoxStyle.Critical, "Open")
            Else
                MsgBox("Der direkte Zugriff auf ein Netzwerk ist nicht möglich. Weisen Sie Netzlaufwerken über die Funktion " & Chr(34) & "Laufwerk – Netzlaufwerk verbinden..." & Chr(34) & " einen Laufwerksbuchstaben zu.", MsgBoxStyle.Critical, "Öffnen")
            End If
            Form3.locationLocal.Text = "C:\"
        End If

        ' A missing directory also falls back to C:\; because the "\\" check runs first, a network
        ' path has already become C:\ by this point.
        If Not My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text) Then
            If Form3.lang.Text = "1" Then
                MsgBox("The path " & Chr(34) & Form3.locationLocal.Text & Chr(34) & " was not found.", MsgBoxStyle.Critical, "Open")
            Else
                MsgBox("Der Pfad " & Chr(34) & Form3.locationLocal.Text & Chr(34) & " wurde nicht gefunden.", MsgBoxStyle.Critical, "Öffnen")
            End If
            Form3.locationLocal.Text = "C:\"
        End If

        Call EinlesenLaufwerke()

        ListView1.Items.Clear() ' ListView leeren 

        ' The header and scroll bars are hidden while rows are added and restored once the listing
        ' and summary are done.
        If ListView1.View = View.Details Then ListView1.HeaderStyle = ColumnHeaderStyle.None ' Kopfzeile vorübergehend ausblenden
        ListView1.Scrollable = False ' Vorübergehend keine Scroll-Leisten zulassen 
        ListView1.Refresh() ' ListView auffrischen
        scrollViaKeys = 0 ' Tastbefehlseingabe ist abgeschlossen.

        ' Fast_read = 1 skips all per-file icon extraction, so every file row then uses the
        ' generic "Datei" image.
        Dim faster_read As Integer = 0 ' Standardmäßig Verweisdatei vorhanden
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then faster_read = 1 ' Verweis Datei muss nicht vorhanden sein

        secPath0 = Form3.locationLocal.Text ' secPath0 wird als Verarbeitung für den Scroll-Balken benötigt.

        Dim oneDrivePath As Integer = 0 ' One-Drive Pfad Information
        Dim prstr = Strings.Left(LCase(FileIO.SpecialDirectories.MyDocuments), Len(FileIO.SpecialDirectories.MyDocuments) - 9) & "onedrive\"
        ' Paths below that prefix are shown as "OneDrive\rest"; an empty rest means the OneDrive
        ' root itself, and oneDrivePath = 1 then suppresses the ".." row.
        If Strings.Left(LCase(Form3.locationLocal.Text), Len(prstr)) = prstr Then
            HeaderTitle1.Text = "OneDrive\" & Strings.Right(Form3.locationLocal.Text, Len(Form3.locationLocal.Text) - Len(prstr))
            If HeaderTitle1.Text = "OneDrive\" Then oneDrivePath = 1
        Else
            HeaderTitle1.Text = Form3.locationLocal.Text  ' Dokumenten-Arbeitsverzeichnis im Kopf anzeigen
        End If
        HeaderTitle1.Refresh()
        Status1.Text = ""
        Status1.Refresh()

        ' Tabellendatenbank für Bilder erstellen

        Dim lstImages1 As New ImageList() ' Imageliste erstellen
        lstImages1.ColorDepth = ColorDepth.Depth32Bit
        ' The new image list is attached before the old one is disposed, so the ListView never
        ' points at a disposed list.
        Dim oldImages1 As ImageList = ListView1.SmallImageList
        ListView1.SmallImageList = lstImages1 'Imageliste an ListView1 zuweisen
        If oldImages1 IsNot Nothing AndAlso oldImages1 IsNot lstImages1 Then oldImages1.Dispose()

        ' Icons are sized to the measuring control's height divided by 1.2 and truncated, e.g. a
        ' height of 24 gives 20×20.
        lstImages1.ImageSize = New System.Drawing.Size(Fix(Form3.iconSizeMeasure.Height / 1.2), Fix(Form3.iconSizeMeasure.Height / 1.2))

        Dim extrIcon As Icon
        extrIcon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\Folder.ico")
        ' The keys "Ordner" and "Datei" are always present; folder rows, the ".." row and
        ' extensionless files use them as image keys.
        lstImages1.Images.Add("Ordner", extrIcon) ' Ordnersymbol
        extrIcon.Dispose()

        extrIcon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
        lstImages1.Images.Add("Datei", extrIcon) ' Dateisymbol
        extrIcon.Dispose()

        ' In full mode .ico, .bmp and .dib get fixed icons up front, so the per-extension lookup
        ' below finds them and extracts nothing from those files.
        If faster_read = 0 Then
            'Icons aus Verzeichnis hinzufügen
            extrIcon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            lstImages1.Images.Add("Datei", extrIcon) ' Dateisymbol
            lstImages1.Images.Add(".ico", extrIcon) ' Dateisymbol *.ico
            extrIcon.Dispose()

            'Icons laden und der Bilderliste hinzufügen
            extrIcon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext.bmp")
            lstImages1.Images.Add(".bmp", extrIcon) ' Dateisymbol *.bmp
            lstImages1.Images.Add(".dib", extrIcon) ' Dateisymbol *.dib
            extrIcon.Dispose()
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Variablen definieren

        Dim ListenUnterordner As String


        Dim searchtxt As String
        Dim zaehler As Integer
        Dim zaehler2 As Integer
        Dim zaehler0 As Long

        Dim app_prefix As String
        Dim FType As String
        Dim FGroesse As String
        Dim mydrive As System.IO.DriveInfo ' Füllt die Laufwerke Array
        Dim drives() As System.IO.DriveInfo
        Dim Freespace As String
        Dim freeBytes As Long


        Dim FLastWrite As String
        Dim groesseKB As Double
        Dim FoundNum As String
        Dim getFileInfo As System.IO.FileInfo

        Dim i
        Dim progtime0 As Double

        ' Dateien und Ordner einlesen
        searchtxt = Form3.locationLocal.Text

        ' Only differences of this millisecond value matter; it stamps the last status refresh so
        ' updates happen at most every 500 ms.
        progtime0 = (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

        ' The two list boxes serve as staging buffers: the Dir$ loop fills them and the two
        ' row-building loops below read them back in the same order.
        Form3.ListBox1.Items.Clear()
        Form3.ListBox2.Items.Clear()

        ' FTP_Sort 1–4 picks the comparer column: 1 → 4 (padded size), 2 → 2 (type), 3 → 5
        ' (timestamp), 4 → 3 (date text); any other value leaves the sorter unchanged.
        Dim reorderNow As Integer = 0
        ' Only when LastColumnSO is 99 does a matching setting set reorderNow, which triggers the
        ' index renumbering after all rows are in.
        If LastColumnSO = 99 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 1 Then
                LastColumnSO = 0 : LastColumn = 1
                ListView1.ListViewItemSorter = New ListViewItemComparer(4)
                reorderNow = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 2 Then
                LastColumnSO = 0 : LastColumn = 2
                ListView1.ListViewItemSorter = New ListViewItemComparer(2)
                reorderNow = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 3 Then
                LastColumnSO = 0 : LastColumn = 3
                ListView1.ListViewItemSorter = New ListViewItemComparer(5)
                reorderNow = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 4 Then
                LastColumnSO = 0 : LastColumn = 4
                ListView1.ListViewItemSorter = New ListViewItemComparer(3)
                reorderNow = 1
            End If
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 1 Then
                LastColumn = 1
                ListView1.ListViewItemSorter = New ListViewItemComparer(4)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 2 Then
                LastColumn = 2
                ListView1.ListViewItemSorter = New ListViewItemComparer(2)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 3 Then
                LastColumn = 3
                ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 4 Then
                LastColumn = 4
                ListView1.ListViewItemSorter = New ListViewItemComparer(3)
            End If
        End If

        ' The value 7 means hidden entries are kept; with 0 every entry whose attributes include
        ' Hidden is dropped from both lists.
        Dim SearchOptionHidden As Integer = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then SearchOptionHidden = 7

        ' searchtxt is joined to names with no separator, so it has to end in "\" (e.g. "C:\Temp\"
        ' & "a.txt"); Dir$ returns "" once the entries run out, which ends the loop.
        ListenUnterordner = (Dir$(searchtxt & "*.*", vbReadOnly + vbHidden + vbSystem + vbDirectory))
        Do While ListenUnterordner <> ""
            ' An entry is classed as a folder only if the full path is an existing directory;
            ' everything else is handled as a file.
            If My.Computer.FileSystem.DirectoryExists(searchtxt & ListenUnterordner) Then
                If SearchOptionHidden = 7 Then
                    Form3.ListBox1.Items.Add(ListenUnterordner)
                Else
                    If Not (File.GetAttributes(searchtxt & ListenUnterordner) And FileAttributes.Hidden) = FileAttributes.Hidden Then
                        Form3.ListBox1.Items.Add(ListenUnterordner)
                    End If
                End If
            Else
                If SearchOptionHidden = 7 Then
                    Form3.ListBox2.Items.Add(ListenUnterordner)
                Else
                    If Not (File.GetAttributes(searchtxt & ListenUnterordner) And FileAttributes.Hidden) = FileAttributes.Hidden Then
                        Form3.ListBox2.Items.Add(ListenUnterordner)
                    End If
                End If
            End If
            ListenUnterordner = Dir()   ' Nächste Datei/Verzeichnis
        Loop

        ' zaehler counts folders, zaehler2 counts files and zaehler0 sums file sizes in bytes for
        ' the summary.
        zaehler = 0 : zaehler2 = 0 ' Zähler zurücksetzen
        zaehler0 = 0

        Dim szFileName As String

        app_prefix = "app_" ' Zeichenfolge zurücksetzen
        FGroesse = "" ' Zeichenfolge zurücksetzen

        'Dateien einlesen
        If Form3.lang.Text = "1" Then
            FType = "Folder"
        Else
            FType = "Ordner"
        End If
        FLastWrite = ""
        ListView1.Items.Clear()

        ' A ".." row is added only below a drive root (longer than "C:\", 3 chars) and not at the
        ' OneDrive root.
        If Len(searchtxt) > 3 And oneDrivePath = 0 Then
            If Form3.lang.Text = "1" Then
                ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {"..", "", "Folder", "", "", "", ""}, "Ordner"))
            Else
                ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {"..", "", "Ordner", "", "", "", ""}, "Ordner"))
            End If
        End If

        ' Folder rows get an empty size, the folder type text, an empty sub-item 4 and the
        ' timestamp in sub-item 5.
        For i = 0 To Form3.ListBox1.Items.Count - 1 Step 1

            getFileInfo = My.Computer.FileSystem.GetFileInfo(searchtxt & Form3.ListBox1.Items(i).ToString) ' File represents the file.

            FLastWrite = FormatDateTime(getFileInfo.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(getFileInfo.LastWriteTime, DateFormat.ShortTime)
            If secDateFormat = 1 Then
                FLastWrite = getFileInfo.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(getFileInfo.LastWriteTime, DateFormat.ShortTime)
            End If

            ' The timestamp is written year first down to seconds, so plain string order in
            ' sub-item 5 matches time order.
            szFileName = getFileInfo.LastWriteTime.ToString("yyyyMMddHHmmss")


            ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {Form3.ListBox1.Items(i).ToString, FGroesse, FType, FLastWrite, "", szFileName, ""}, "Ordner"))
            zaehler = zaehler + 1

            ' Status text changes only after more than 1000 rows exist and 500 ms have passed;
            ' Continue For skips just the refresh, because the row is already added.
            If ListView1.Items.Count > 1000 Then
                If progtime0 + 500 > (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Continue For ' Statusanzeige nur alle 500 Millisekunden (= 0,5 Sekunde) auffrischen
                If Form3.lang.Text = "1" Then
                    Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " objects..."
                Else
                    Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " Objekte..."
                End If
                Status1.Refresh()
                progtime0 = (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            End If
        Next

        For i = 0 To Form3.ListBox2.Items.Count - 1 Step 1

            ListenUnterordner = searchtxt & Form3.ListBox2.Items(i).ToString

            getFileInfo = Nothing
            getFileInfo = My.Computer.FileSystem.GetFileInfo(ListenUnterordner)
            ' A file that vanished since the Dir$ pass, or whose info cannot be read, is skipped
            ' and not counted.
            If getFileInfo Is Nothing OrElse Not getFileInfo.Exists Then Continue For

            FGroesse = getFileInfo.Length.ToString("n0")
            zaehler0 = zaehler0 + getFileInfo.Length
            If getFileInfo.Extension = "" Then
                If Form3.lang.Text = "1" Then
                    FType = "File"
                Else
                    FType = "Datei"
                End If
            Else
                If Form3.lang.Text = "1" Then
                    ' The type text is the extension without its dot, in upper case, e.g. ".txt"
                    ' gives "TXT file", which is then renamed for TXT, EXE and LNK.
                    FType = UCase(Strings.Right(getFileInfo.Extension, Len(getFileInfo.Extension) - 1)) & " file"
                Else
                    FType = UCase(Strings.Right(getFileInfo.Extension, Len(getFileInfo.Extension) - 1)) & "-Datei"
                End If
            End If
            If Form3.lang.Text = "1" Then
                If FType = "TXT file" Then FType = "Text file"
                If FType = "EXE file" Then FType = "Application"
                If FType = "LNK file" Then FType = "Shortcut"
            Else
                If FType = "TXT-Datei" Then FType = "Textdatei"
                If FType = "EXE-Datei" Then FType = "Anwendung"
                If FType = "LNK-Datei" Then FType = "Verknüpfung"
            End If


            ' The size is padded to 20 digits, e.g. 1536 becomes "00000000000000001536", so string
            ' comparison orders sizes numerically; a Long never needs more than 19 digits.
            FoundNum = getFileInfo.Length.ToString("D20")
            FLastWrite = FormatDateTime(getFileInfo.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(getFileInfo.LastWriteTime, DateFormat.ShortTime)
            If secDateFormat = 1 Then
                FLastWrite = getFileInfo.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(getFileInfo.LastWriteTime, DateFormat.ShortTime)
            End If


            szFileName = getFileInfo.LastWriteTime.ToString("yyyyMMddHHmmss")

            'EXE-Dateien abschneiden für Icons
            app_prefix = "app_"

            ' Executables and shortcuts are cached per file name with an "app_" or "lnk_" prefix,
            ' since each can carry its own icon. Other types share one icon per lower-case
            ' extension, taken from the first file seen.
            If faster_read = 0 Then
                If getFileInfo.Extension.ToLower = ".exe" Or getFileInfo.Extension.ToLower = ".lnk" Then
                    If getFileInfo.Extension.ToLower = ".lnk" Then app_prefix = "lnk_"

                    If Not lstImages1.Images.ContainsKey(app_prefix & getFileInfo.Name) Then
                        extrIcon = Icon.ExtractAssociatedIcon(getFileInfo.FullName)
                        lstImages1.Images.Add(app_prefix & getFileInfo.Name, extrIcon)
                        extrIcon.Dispose()
                    End If
                Else
                    If Not lstImages1.Images.ContainsKey(getFileInfo.Extension.ToLower) Then
                        extrIcon = Icon.ExtractAssociatedIcon(getFileInfo.FullName) ' Dateisymbol für jede Dateierweiterung erstellen
                        lstImages1.Images.Add(getFileInfo.Extension.ToLower, extrIcon) ' Neue Bildeigenschaft auch an Image-List weitergeben
                        extrIcon.Dispose()
                    End If
                End If
            End If


            ' The image key chosen for each row matches the key the cache step above used for that
            ' file.
            If faster_read = 1 Then
                ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {Form3.ListBox2.Items(i).ToString, FGroesse, FType, FLastWrite, FoundNum, szFileName, ""}, "Datei"))
            Else
                If getFileInfo.Extension = "" Then
                    ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {Form3.ListBox2.Items(i).ToString, FGroesse, FType, FLastWrite, FoundNum, szFileName, ""}, "Datei"))
                Else
                    If getFileInfo.Extension.ToLower = ".exe" Or getFileInfo.Extension.ToLower = ".lnk" Then
                        ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {Form3.ListBox2.Items(i).ToString, FGroesse, FType, FLastWrite, FoundNum, szFileName, ""}, app_prefix & getFileInfo.Name))
                    Else
                        ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {Form3.ListBox2.Items(i).ToString, FGroesse, FType, FLastWrite, FoundNum, szFileName, ""}, (getFileInfo.Extension.ToLower)))
                    End If
                End If
            End If

            zaehler2 = zaehler2 + 1

            If ListView1.Items.Count > 1000 Then
                If progtime0 + 500 > (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Continue For ' Statusanzeige nur alle 500 Millisekunden (= 0,5 Sekunde) auffrischen
                If Form3.lang.Text = "1" Then
                    Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " objects..."
                Else
                    Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " Objekte..."
                End If
                Status1.Refresh()
                progtime0 = (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            End If

        Next

        freeBytes = 0
        drives = System.IO.DriveInfo.GetDrives()
        For Each mydrive In drives
            ' Free space comes from the drive whose name shares the path's first two characters,
            ' e.g. "C:"; with no match freeBytes stays 0 and the text reads "0 KB".
            If LCase(Strings.Left(mydrive.ToString, 2)) = LCase(Strings.Left(searchtxt, 2)) Then freeBytes = mydrive.TotalFreeSpace
        Next

        ' For example, 5,368,709,120 free
        ' bytes end as "5.0 GB".
        groesseKB = Fix(freeBytes / 1024)
        Freespace = groesseKB.ToString & " KB"
        ' Free space switches units only when strictly above 1 MB or 1 GB, so exactly 1,048,576
        ' free bytes still show as "1024 KB".
        If freeBytes > 1024 * 1024 Then Freespace = Format(freeBytes / (1024 * 1024), "#.0").ToString & " MB"
        If freeBytes > 1024 * 1024 * 1024 Then Freespace = Format(freeBytes / (1024 * 1024 * 1024), "#.0").ToString & " GB"

        groesseKB = Fix(zaehler0 / 1024)
        FoundNum = groesseKB.ToString & " KB"
        ' Total file size uses >= instead, so exactly 1,048,576 bytes of files show as "1.0 MB".
        If zaehler0 >= 1024 * 1024 Then FoundNum = Format(zaehler0 / (1024 * 1024), "#.0").ToString & " MB"
        If zaehler0 >= 1024 * 1024 * 1024 Then FoundNum = Format(zaehler0 / (1024 * 1024 * 1024), "#.0").ToString & " GB"

        If Form3.lang.Text = "1" Then
            ' Example in English: 2 folders plus one 1536-byte file give "3 objects, including 2
            ' folders and 1 file (1 KB), … free."
            If (zaehler + zaehler2) = 1 Then FType = (zaehler + zaehler2).ToString("n0") & " object, including " Else FType = (zaehler + zaehler2).ToString("n0") & " objects, including "
        Else
            If (zaehler + zaehler2) = 1 Then FType = (zaehler + zaehler2).ToString("n0") & " Objekt, darunter " Else FType = (zaehler + zaehler2).ToString("n0") & " Objekte, darunter "
        End If
        If zaehler <> 0 Then
            If Form3.lang.Text = "1" Then
                If zaehler = 1 Then
                    FType = FType & zaehler.ToString("n0") & " folder"
                Else
                    FType = FType & zaehler.ToString("n0") & " folders"
                End If
            Else
                ' German uses "Ordner" for both one and several folders, so no singular branch is
                ' needed.
                FType = FType & zaehler.ToString("n0") & " Ordner"
            End If
        End If
        If zaehler <> 0 AndAlso zaehler2 <> 0 Then
            If Form3.lang.Text = "1" Then
                FType = FType & " and "
            Else
                FType = FType & " und "
            End If
        End If

        ' The final branch picks the file part: none found at all, exactly one file, several
        ' files, or folders only, where just the free space follows.
        If zaehler + zaehler2 = 0 Then
            If Form3.lang.Text = "1" Then
                FType = "No objects found, " & Freespace & " free."
            Else
                FType = "Keine Objekte gefunden, " & Freespace & " frei."
            End If
        ElseIf zaehler2 = 1 Then
            If Form3.lang.Text = "1" Then
                FType = FType & zaehler2.ToString("n0") & " file (" & FoundNum & "), " & Freespace & " free."
            Else
                FType = FType & zaehler2.ToString("n0") & " Datei (" & FoundNum & "), " & Freespace & " frei."
            End If
        ElseIf zaehler2 > 0 Then
            If Form3.lang.Text = "1" Then
                FType = FType & zaehler2.ToString("n0") & " files (" & FoundNum & "), " & Freespace & " free."
            Else
                FType = FType & zaehler2.ToString("n0") & " Dateien (" & FoundNum & "), " & Freespace & " frei."
            End If
        Else
            If Form3.lang.Text = "1" Then
                FType = FType & ", " & Freespace & " free."
            Else
                FType = FType & ", " & Freespace & " frei."
            End If
        End If

        setLastOpenedFolder()

        Status1.Text = FType
        ' status1_copy keeps the finished summary alongside the visible status text.
        status1_copy = FType

        ' Each row's sub-item 6 gets its position counted from the end as a 20-digit string (with
        ' 3 rows: 2, 1, 0). The sorter then switches to that column, and LastColumnSO goes back to
        ' 99 so the next call takes this path again.
        If reorderNow = 1 Then
            For D As Integer = 0 To ListView1.Items.Count - 1 Step 1
                ListView1.Items.Item(D).SubItems(6).Text = CStr((ListView1.Items.Count - 1 - D).ToString("D20"))
            Next
            ListView1.ListViewItemSorter = New ListViewItemComparer(6)
            LastColumnSO = 99
        End If

        ' With no rows at all the indexer throws, and On Error Resume Next moves past it.
        ListView1.FocusedItem = ListView1.Items(0) ' Cursor auf erstes Element setzen
        ListView1.Focus() ' Kein Syncronismus erzeugen. Ansonsten funktioniert die Tastenkombination nicht mehr.
        ' The listed directory is stored under the LastDirectory_FTP key.
        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", searchtxt)

        Timer8.Enabled = True
        Me.Cursor = Cursors.Default

        ' noRefreshSoundNow = 1 silences the change-directory sound; otherwise it plays when the
        ' Sound setting is 1, which is also the default.
        If noRefreshSoundNow = 1 Then
            ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_ChDir") ' Play a sound.
        End If

        secPathCheck() ' Prüft die secPath Variablen

        ' tooLong only moves from 0 to 1 here, once the path reaches 248 characters; a value of 2
        ' blocks that step, so the notice below appears at most once while it stays 2.
        If tooLong = 0 And Len(searchtxt) >= 248 Then
            tooLong = 1
        End If

        ' Without a reorder, LastColumnSO is cleared so the next call does not take the reorder
        ' path.
        If reorderNow <> 1 Then LastColumnSO = 0

        If ListView1.View = View.Details Then ListView1.HeaderStyle = ColumnHeaderStyle.Clickable ' Kopfzeile wiederherstellen
        ListView1.Scrollable = True ' Scroll-Leisten wieder zulassen 
        ListView1.Focus()
        Me.Cursor = Cursors.Arrow

        ' After the notice, tooLong is set to 2 to mark it as already shown.
        If tooLong = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Not all objects may be displayed because the maximum length of the path has been reached.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Möglicherweise werden nicht alle Objekte angezeigt, weil die maximale Länge des Pfads erreicht ist.", MsgBoxStyle.Information, Me.Text)
            End If
            tooLong = 2
        End If

    End Sub

End Class
