Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With On Error Resume Next, a file whose length cannot be read adds nothing to the total and
    ''' no error is shown.
    ''' </summary>
    Public Sub speicherbedarfErmitteln()
        On Error Resume Next

        ' Reset before the sum; if it is 1 by the time the sums are done, no message is shown.
        cancelFolderSizes = 0
        'If cancel Folder Size Calculation turn this off since it could be still on. This also resets the cancel option due to the fact that it will be turned off as soon as the next size is calculated (when this cancel can work)

        If Form2.Fenster.Text = ("2") Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            'Part 91 Skip File size on Folder ".."
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems(0).Text = ("..") Then Exit Sub
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            'Part 91 Skip File size on Folder ".."
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems(0).Text = ("..") Then Exit Sub

        End If

        'Part 185 Actializing "Calculate Occupied SPace" Function
        prepareFileOPsMini() 'To use Item Array, Selindex Array and Folderstructure


        'Part 82 Speichergrößenberechnung eines Ordners wird rekursiv durchgeführt (alle Unterordner werden rekursiv Größe berechnet) und addiert
        Dim ordner = 0
        Dim iv As Integer
        Dim selLenght As String
        If Form2.Fenster.Text = ("2") Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            For iv = 0 To ListView2.SelectedItems.Count - 1
                ' The type column is checked for both the German and the English folder label, so
                ' either interface language counts.
                If ListView2.SelectedItems(iv).SubItems(2).Text = ("Ordner") Or ListView2.SelectedItems(iv).SubItems(2).Text = ("Folder") Then
                    ordner = 1
                End If
            Next
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            For iv = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(iv).SubItems(2).Text = ("Ordner") Or ListView1.SelectedItems(iv).SubItems(2).Text = ("Folder") Then
                    ordner = 1
                End If
            Next
        End If
        ' The folder sizes are only worked out when at least one folder is selected; the loop
        ' below reads them from column 1.
        If ordner = 1 Then
            'Part 92 SFOCx86 Special Fix (Part 18) - Speicherbedarf berechnen mit Ordnerberechnung (für Ordner) in die Listviews integriert

            ordnergrößenBerechnen(1)

        End If
        Dim i As Integer
        Dim il As Long
        Dim bytes As Integer
        il = 0

        If Form2.Fenster.Text = ("2") Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(i).SubItems(2).Text = ("Ordner") Or ListView2.SelectedItems(i).SubItems(2).Text = ("Folder") Then
                    'Part 92 S FOCx86 Special Fix (Part 18) - Speicherbedarf berechnen mit Ordnerberechnung (für Ordner) in die Listviews integriert
                    il = il + CLng(ListView2.SelectedItems(i).SubItems(1).Text.Replace(".", "")) 'Part 106!
                Else
                    ' The file name is appended directly to the pane 2 path, with no separator
                    ' added in between.
                    il = il + FileLen(Form2.Location_b.Text + ListView2.SelectedItems(i).Text)
                End If

            Next
            bytes = ListView2.SelectedItems.Count
            ' This is the number of selected items, not bytes; "1" picks the singular wording
            ' below.
            selLenght = bytes.ToString 'Part 15 Zusatz: Datei oder Dateien in Ausgabe der Mitteilung einbinden (überprüft für jeden auswahlfall
        Else
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(i).SubItems(2).Text = ("Ordner") Or ListView1.SelectedItems(i).SubItems(2).Text = ("Folder") Then
                    'Part 92 SFOCx86 Special Fix (Part 18) - Speicherbedarf berechnen mit Ordnerberechnung (für Ordner) in die Listviews integriert
                    il = il + CLng(ListView1.SelectedItems(i).SubItems(1).Text.Replace(".", "")) 'Part 106!
                Else
                    il = il + FileLen(Form2.Location.Text + ListView1.SelectedItems(i).Text)
                End If

            Next
            bytes = ListView1.SelectedItems.Count
            selLenght = bytes.ToString 'Part 15 Zusatz: Datei oder Dateien in Ausgabe der Mitteilung einbinden (überprüft für jeden auswahlfall
        End If


        ' Set to 1 while the folder sizes were being worked out means the user cancelled, so the
        ' partial total is dropped.
        If cancelFolderSizes = 1 Then Exit Sub


        If Form2.lang.Text = ("1") Then
            If selLenght = ("1") Then
                selLenght = selLenght + " selected object"
            Else
                selLenght = selLenght + " selected objects"
            End If

            ' "n0" groups thousands with no decimals, for example 1234567 shows as 1,234,567 in
            ' English formats.
            MsgBox(il.ToString("n0") & " bytes in " + selLenght + ".", MsgBoxStyle.Information, "Calculate Occupied Space")
        Else
            If selLenght = ("1") Then
                selLenght = selLenght + " markierten Objekt"
            Else
                selLenght = selLenght + " markierten Objekten"
            End If

            MsgBox(il.ToString("n0") & " Bytes in " + selLenght + ".", MsgBoxStyle.Information, "Speicherbedarf berechnen")
        End If

    End Sub

    Private Sub ListView2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView2.KeyUp
        On Error Resume Next
        'Part 122

        If scrollViaKeys = 1 Then

            ' Cleared first, so the reload check runs only once per key-driven selection.
            scrollViaKeys = 0

            Dim errLocalLoad = 0
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then errLocalLoad = 1
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then errLocalLoad = 1
            If ListView2.SelectedItems.Item(0).Text = ("..") Then errLocalLoad = 1
            ' A name that is neither an existing folder, a file nor ".." means the listing is out
            ' of date, so it is read in again and the key handling is skipped.
            If errLocalLoad = 0 Then
                '******* Ansonsten (reguläre neueinlesung ausführen)   Local Load (Quick Task Funktion hier nicht aufrufen) *********
                EinlesenLokal()
                Exit Sub
            End If
        End If

        'Part 79 SpX (Part 19) for OCx86 Taste = 0 für Shift, Strg (Steuerung) und Alt Taste zurücksetzen
        If e.KeyCode = Keys.ShiftKey Then Taste = 0

        If e.KeyCode = Keys.ControlKey Then
            Taste = 0
            'Part 92 - TBO (Part 5)
            Label3.Text = tbCopy
        End If
        ' Keys.Menu is the Alt key; releasing Ctrl or Alt also puts tbCopy back into Label3.
        If e.KeyCode = Keys.Menu Then
            Taste = 0
            'Part 92 - TBO (Part 5)
            Label3.Text = tbCopy
        End If

    End Sub


    Private Sub ListView2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDown
        On Error Resume Next
        ' Marks pane 2 as the active side; other methods read Fenster "2" to choose ListView2.
        ddStartFenster = "2" 'Drag and Drop Case Select Fix Part 39
        Form2.Fenster.Text = "2" 'Setzt das Quellelement - Aktives Fenster fest  'MDI Case Select Part 39
        hideMenus()
        'Explorer like mouse-singleclick opens subfolders (setting) Part 148
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0)) = 0 Then Exit Sub
        If e.Button <> System.Windows.Forms.MouseButtons.Left Then Exit Sub 'Part 191 STOP 1/2 falsche Drag und Drop Operation, wenn nicht linke Maustaste gedrückt wird.
        'Part 186 (fix/fix)
        If _
        Timer33.Enabled = True Then Exit Sub 'Part 142 Do not allow the mouse to click something while an internal Context Menu (Navigation) is open (even if it comes from another listview, but we still catch them with this timer timed focus/AF function)
        'Part 158 Definition Clean Ordner-Icon-Cache Timer (wenn solange die Maus über Icon Cache (Listview verweilt) und der Button (SplitButton) gedrückt ist.
        Timer12.Enabled = True
        'Part 158 Definition END
    End Sub
    Private Sub ListView2_MouseLeave(sender As Object, e As System.EventArgs) Handles ListView2.MouseLeave
        On Error Resume Next
        playDragLeaveSound = 0 ' 166
    End Sub
    Private Sub ListView2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseMove
        On Error Resume Next
        'Part 171 Closes Nav after leaving the mouse
        If navOpenedByKey = 1 Then Exit Sub
        NavContainer.Visible = 0
        'Part 171 END
    End Sub

    ''' <summary>
    ''' Returns the first installed image decoder whose FormatID equals the format's Guid, or
    ''' Nothing if none matches.
    ''' </summary>
    Public Function JPEGenc(ByVal format As System.Drawing.Imaging.ImageFormat) As System.Drawing.Imaging.ImageCodecInfo
        On Error Resume Next
        Dim j As ImageCodecInfo
        For Each j In ImageCodecInfo.GetImageDecoders
            If j.FormatID = format.Guid Then
                Return j
            End If
        Next

        Return Nothing
    End Function


    Private Sub ListView2_MouseUp(sender As Object, e As MouseEventArgs) Handles ListView2.MouseUp
        On Error Resume Next
        ' With nothing selected, QuickView for pane 2 is given an empty path.
        If ListView2.SelectedItems.Count = 0 Then Quickview("", 2) 'Part 79 SpX Rechter Nav-Balken "Open QuickView on files only" quick view rückwärts einfügen
        'LISTVIEW (MO) FUNKTIONEN FÜR DIE LINKE LISTVIEW (RECHTER BALKEN = OPEN QUICKVIEW ON FILES ONLY AKTIV
    End Sub
    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged
        On Error Resume Next
        Timer37.Enabled = False
        Dim errLocalLoad = 0
        ' During key scrolling the up-to-date check is left to KeyUp, and only Timer9 is
        ' restarted.
        If scrollViaKeys = 1 Then
            GoTo 10 'Part 122
        End If
        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then errLocalLoad = 1
        If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then errLocalLoad = 1
        If ListView2.SelectedItems.Item(0).Text = ("..") Then errLocalLoad = 1
        If errLocalLoad = 0 Then
            '******* Ansonsten (reguläre neueinlesung ausführen)   Local Load (Quick Task Funktion hier nicht aufrufen) *********
            EinlesenLokal()
            Exit Sub
        End If
10:
        ' Turning Timer9 off and on again restarts its interval, so quick selection changes make
        ' it fire only once, after the last change.
        Timer9.Enabled = False
        Timer9.Enabled = True
    End Sub 'OCx86 SelPath (Part 3)
End Class
