''' <summary>
''' A progress dialog that runs one of several jobs when Timer1 fires, choosing the job by its own
''' window title: batch-converting the files queued in Form4.Sammelkorb_work, downloading the items
''' checked in Form2 into a numbered file sequence, or running Form8's file search and writing a
''' summary onto Form3. The title also carries state. Button1 appends a trailing space that the
''' running loops test for, while abbruch and fehlerImp are flags shared between the click handler,
''' outside callers of setFehler and setFehler2, and the tick handler. initForm clears both flags,
''' so it belongs before each run.
''' </summary>
Public Class Form12
    Dim abbruch
    Dim fehlerImp = 0
    ''' <summary>
    ''' Clears the cancel and error flags, switches the captions to English when Form4.lang holds
    ''' "1", and copies Form60's background colour when Form60.isOn holds "1".
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        abbruch = 0
        fehlerImp = 0
        If Form4.lang.Text = "1" Then
            Me.Text = "Search Photos"
            Button1.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub
    ''' <summary>
    ''' Lets other code flag a failure during the search path. The flag is reported as a single
    ''' error message after Form8.cmdSearch returns.
    ''' </summary>
    Public Sub setFehler()
        fehlerImp = 1
    End Sub
    ''' <summary>
    ''' Same as setFehler, but also sets Form8.CancelSearch to "1" so the running search stops.
    ''' </summary>
    Public Sub setFehler2()
        fehlerImp = 1
        Form8.CancelSearch.Text = "1"
    End Sub
    ''' <summary>
    ''' Does the whole job in one tick. The timer disables itself first so that a slow job cannot
    ''' re-enter. With On Error Resume Next, failures do not stop the loop; only the Err checks
    ''' around each Save turn them into the fehler flag.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Dim fehler As New Integer
        fehler = 0
        Dim cleanPath_Index1 As String
        Dim cleanPath_Ziel As String
        ' Batch conversion is matched only on the exact titles without a trailing space. The
        ' Cancel button adds that space, which the end of the loop tests for.
        If Me.Text = "Stapelumwandlung" Or Me.Text = "Batch Conversion" Then
            Dim i As Integer
            Dim qualitaet As New Integer
            For i = 0 To Form4.Sammelkorb_work.Items.Count - 1
                If Form4.lang.Text = "1" Then
                    Label1.Text = "Processing " + Form4.Sammelkorb_work.Items(i).ToString + "..."
                Else
                    Label1.Text = "Verarbeite " + Form4.Sammelkorb_work.Items(i).ToString + "..."
                End If
                Me.Refresh()
                ' Reset per file, so files that skip the orientation check below are never
                ' rotated.
                qualitaet = 0

                'work
                If LCase(Strings.Right(Form4.Sammelkorb_work.Items(i).ToString, 4)) = ".jpg" Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(i).ToString, 4)) = ".jpe" Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(i).ToString, 5)) = ".jpeg" Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(i).ToString, 4)) = ".png" Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(i).ToString, 4)) = ".tif" Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(i).ToString, 5)) = ".tiff" Then

                    ' Asks the external helper for this file's orientation through registry keys.
                    ' The old result is deleted first so that the wait below cannot pick up the
                    ' previous file's answer.
                    DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", Form4.Sammelkorb_work.Items(i).ToString)
                    Shell("""" + My.Application.Info.DirectoryPath + "\OCx64-x86-Ext.exe""" + " " + "/chkorientation", AppWinStyle.Hide)
                    ' Milliseconds since a fixed reference time. Only the difference matters, and
                    ' it bounds the busy-wait to about 5000 ms.
                    Dim timeField1 As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                    ' 99999 is the "not written yet" default. The loop spins until the helper
                    ' stores a result under Check_Orientation_res or five seconds pass.
                    While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999 AndAlso timeField1 + 5000 >= (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                    End While

                    ' If the helper never answered, the key is still missing and this returns the
                    ' default 0, so the image is saved unrotated.
                    qualitaet = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
                End If

                ' Read through a stream: under Mono, FromFile skips the path mapping of "\".
                Form4.tempField.Image = Bitmap.FromStream(New IO.FileStream(Form4.Sammelkorb_work.Items(i).ToString, IO.FileMode.Open, IO.FileAccess.Read))

                ' DrawImage maps the source's upper-left, upper-right and lower-left corners onto
                ' the three points. (W,H), (0,H) and (W,0) turn the image 180 degrees at the same
                ' size.
                If qualitaet = 3 Then
                    Dim destinationPoints() As Point = New Point() {New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height), New Point(0, Form4.tempField.Image.Height), New Point(Form4.tempField.Image.Width, 0)}
                    Dim myBitmap As Bitmap = New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
                    Using g As Graphics = Graphics.FromImage(myBitmap)
                        g.DrawImage(Form4.tempField.Image, destinationPoints)
                    End Using
                    Form4.tempField.Image = myBitmap
                End If
                ' Maps upper-left to (H,0) and upper-right to (H,W) on an H-wide, W-tall canvas,
                ' so the top edge runs down the right side: a 90-degree clockwise turn. For
                ' example, a 4000x3000 source becomes 3000x4000.
                If qualitaet = 6 Then
                    Dim destinationPoints() As Point = New Point() {New Point(Form4.tempField.Image.Height, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width), New Point(0, 0)}
                    Dim myBitmap As Bitmap = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                    Using g As Graphics = Graphics.FromImage(myBitmap)
                        g.DrawImage(Form4.tempField.Image, destinationPoints)
                    End Using
                    Form4.tempField.Image = myBitmap
                End If
                ' Maps upper-left to (0,W) and upper-right to (0,0), so the top edge runs up the
                ' left side: a 90-degree counter-clockwise turn onto a swapped-size canvas.
                If qualitaet = 8 Or qualitaet = 9 Then
                    Dim destinationPoints() As Point = New Point() {New Point(0, Form4.tempField.Image.Width), New Point(0, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
                    Dim myBitmap As Bitmap = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                    Using g As Graphics = Graphics.FromImage(myBitmap)
                        g.DrawImage(Form4.tempField.Image, destinationPoints)
                    End Using
                    Form4.tempField.Image = myBitmap
                End If


                ' bmNew is assigned only when Stapelumwandung_Option is 0, 1 or 2.
                Dim bmNew As Bitmap

                ' Option 0 copies the image at its current size.
                If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0) = 0 Then
                    bmNew = New Bitmap(Form4.tempField.Image)
                End If
                ' Option 1 scales both sides by the stored percentage, truncating with Fix. For
                ' example, 4000x3000 at "25 %" gives 1000x750. An unrecognised percentage keeps
                ' the original size.
                If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0) = 1 Then
                    Dim width1 As New Integer
                    Dim height1 As New Integer
                    width1 = Form4.tempField.Image.Width
                    height1 = Form4.tempField.Image.Height
                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent") = "25 %" Then
                        width1 = Fix(Form4.tempField.Image.Width * 0.25)
                        height1 = Fix(Form4.tempField.Image.Height * 0.25)
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent") = "50 %" Then
                        width1 = Fix(Form4.tempField.Image.Width * 0.5)
                        height1 = Fix(Form4.tempField.Image.Height * 0.5)
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent") = "75 %" Then
                        width1 = Fix(Form4.tempField.Image.Width * 0.75)
                        height1 = Fix(Form4.tempField.Image.Height * 0.75)
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent") = "125 %" Then
                        width1 = Fix(Form4.tempField.Image.Width * 1.25)
                        height1 = Fix(Form4.tempField.Image.Height * 1.25)
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent") = "150 %" Then
                        width1 = Fix(Form4.tempField.Image.Width * 1.5)
                        height1 = Fix(Form4.tempField.Image.Height * 1.5)
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent") = "175 %" Then
                        width1 = Fix(Form4.tempField.Image.Width * 1.75)
                        height1 = Fix(Form4.tempField.Image.Height * 1.75)
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent") = "200 %" Then
                        width1 = Fix(Form4.tempField.Image.Width * 2)
                        height1 = Fix(Form4.tempField.Image.Height * 2)
                    End If
                    bmNew = New Bitmap(Form4.tempField.Image, width1, height1)
                End If
                ' Option 2 fits the image inside the box from Form14's width and height fields
                ' while keeping the aspect ratio. For example, 4000x3000 into 800x600: the ratio
                ' is 5, giving 800x600, so the height check is skipped. 4000x2000 gives 800x400.
                ' Images already inside the box keep their size.
                If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0) = 2 Then
                    Dim width1 As Integer = Form14.TextBox2.Text
                    Dim height1 As Integer = Form14.TextBox3.Text
                    Dim width2 As Integer = width1
                    Dim height2 As Integer = height1
                    Dim height3 As Double = 1.0
                    width2 = Form4.tempField.Image.Width
                    height2 = Form4.tempField.Image.Height
                    If width2 > width1 Then
                        ' height3 holds the shrink ratio for both steps, despite its name.
                        ' Assigning the divided Doubles back to Integers rounds them.
                        height3 = width2 / width1
                        height2 = height2 / height3
                        width2 = width2 / height3
                    End If
                    If height2 > height1 Then
                        height3 = height2 / height1
                        width2 = width2 / height3
                        height2 = height2 / height3
                    End If
                    bmNew = New Bitmap(Form4.tempField.Image, width2, height2)
                End If
                ' The output name is the target folder text joined directly to the source file
                ' name that Dir returns, plus the new extension. For example, "a.jpg" saved as PNG
                ' becomes "a.jpg.png". The folder text therefore needs its own trailing separator.
                If Form14.ComboBox1.Text = "Bitmap (*.bmp)" Then
                    ' Err is cleared just before Save, so Err.Number reflects only this write and
                    ' not earlier errors that were skipped.
                    Err.Clear()
                    bmNew.Save(Form14.TextBox1.Text + Dir(Form4.Sammelkorb_work.Items(i).ToString, vbReadOnly Or vbHidden Or vbSystem) + ".bmp", Imaging.ImageFormat.Bmp)
                    If Err.Number > 0 Then
                        fehler = 1
                    End If
                End If
                If Form14.ComboBox1.Text = "JPEG (*.jpg)" Then
                    Err.Clear()
                    Dim myImageCodecInfo1 As System.Drawing.Imaging.ImageCodecInfo
                    Dim myEncoder1 As System.Drawing.Imaging.Encoder
                    Dim myEncoderParameter1 As System.Drawing.Imaging.EncoderParameter
                    Dim myEncoderParameters1 As System.Drawing.Imaging.EncoderParameters
                    ' Form3.JPEGenc supplies the codec for the JPEG format, and the quality is
                    ' passed as a single encoder parameter.
                    myImageCodecInfo1 = Form3.JPEGenc(System.Drawing.Imaging.ImageFormat.Jpeg)
                    myEncoder1 = System.Drawing.Imaging.Encoder.Quality
                    myEncoderParameters1 = New System.Drawing.Imaging.EncoderParameters(1)
                    Dim save As String
                    ' Only 100, 95, 85, 80, 75 and 70 are recognised. Any other stored value,
                    ' including the default, results in quality 90.
                    save = GetSetting("Operation Center x64 Platform", "Settings", "JPEG_Quality", 90)
                    myEncoderParameter1 = New System.Drawing.Imaging.EncoderParameter(myEncoder1, 90L)
                    If save = 100 Then
                        myEncoderParameter1 = New System.Drawing.Imaging.EncoderParameter(myEncoder1, 100L)
                    End If
                    If save = 95 Then
                        myEncoderParameter1 = New System.Drawing.Imaging.EncoderParameter(myEncoder1, 95L)
                    End If
                    If save = 85 Then
                        myEncoderParameter1 = New System.Drawing.Imaging.EncoderParameter(myEncoder1, 85L)
                    End If
                    If save = 80 Then
                        myEncoderParameter1 = New System.Drawing.Imaging.EncoderParameter(myEncoder1, 80L)
                    End If
                    If save = 75 Then
                        myEncoderParameter1 = New System.Drawing.Imaging.EncoderParameter(myEncoder1, 75L)
                    End If
                    If save = 70 Then
                        myEncoderParameter1 = New System.Drawing.Imaging.EncoderParameter(myEncoder1, 70L)
                    End If
                    myEncoderParameters1.Param(0) = myEncoderParameter1
                    bmNew.Save(Form14.TextBox1.Text + Dir(Form4.Sammelkorb_work.Items(i).ToString, vbReadOnly Or vbHidden Or vbSystem) + ".jpg", myImageCodecInfo1, myEncoderParameters1)
                    If Err.Number > 0 Then
                        fehler = 1
                    End If
                End If
                If Form14.ComboBox1.Text = "PNG (*.png)" Then
                    Err.Clear()
                    bmNew.Save(Form14.TextBox1.Text + Dir(Form4.Sammelkorb_work.Items(i).ToString, vbReadOnly Or vbHidden Or vbSystem) + ".png", Imaging.ImageFormat.Png)
                    If Err.Number > 0 Then
                        fehler = 1
                    End If
                End If

                ' Lets a Cancel click run between files, since the click handler marks
                ' cancellation by changing the title.
                My.Application.DoEvents()

                ' Both paths are lowercased and lose one trailing backslash, so "C:\Pics\" and
                ' "c:\pics" compare equal. After the loop, a match means the output landed in the
                ' displayed folder, and the listing is reloaded.
                cleanPath_Index1 = LCase(Form4.Location.Text)
                cleanPath_Ziel = LCase(Form14.TextBox1.Text)


                If Strings.Right(cleanPath_Index1, 1) = "\" Then
                    cleanPath_Index1 = Strings.Left(cleanPath_Index1, Strings.Len(cleanPath_Index1) - 1)
                End If

                If Strings.Right(cleanPath_Ziel, 1) = "\" Then
                    cleanPath_Ziel = Strings.Left(cleanPath_Ziel, Strings.Len(cleanPath_Ziel) - 1)
                End If

                ' The trailing space is added by Button1_Click. Jumping to label 10 skips the
                ' remaining files and goes to the cancel message and cleanup.
                If Me.Text = "Stapelumwandlung " Or Me.Text = "Batch Conversion " Then
                    GoTo 10
                End If

            Next
            ' Normal end of a batch run: one error message at most, however many saves failed.
            If fehler = 1 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If
            Me.Hide()
            Form3.Activate()

            If cleanPath_Index1 = cleanPath_Ziel Then
                Form3.setWaitAfterRefreshNow()
                Form3.EinlesenLokal()
            End If
            Me.Close()
            Exit Sub
        End If

        ' The import job is matched on the titles with a trailing space, unlike the search-based
        ' import further down.
        If Me.Text = "Fotos importieren " Or Me.Text = "Import Photos " Then


            Dim lastfile As Integer
            Dim filename As String
            Dim filename2 As String
            Dim conta As Integer
            Dim fileextension As String
            lastfile = 0

            ' Looks for the highest five-digit number already used with this folder and prefix.
            ' For example, with IMG00000.jpg and IMG00003.jpg present, lastfile becomes 3. If no
            ' file has the prefix, the 100000 probes are skipped and lastfile stays 0.
            filename = Dir(Form2.TextBox2.Text + Form2.TextBox3.Text + "*.*", vbReadOnly Or vbHidden Or vbSystem)
            If Len(filename) > 0 Then
                For conta = 0 To 99999
                    filename2 = ""
                    filename2 = Dir(Form2.TextBox2.Text + Form2.TextBox3.Text + Format(conta, "00000") + "*.*", vbReadOnly Or vbHidden Or vbSystem)
                    If Len(filename2) > 0 Then
                        lastfile = conta
                    End If
                Next
            End If

            ' Each checked item is downloaded to the next free number. lastfile is incremented
            ' before the download, so the example above writes IMG00004 first.
            For i = 0 To Form2.CheckedListBox1.CheckedItems.Count - 1
                fileextension = ""
                ' Scans backward for the last dot and keeps the text after it. An item with no dot
                ' gets an empty extension.
                For cnt = Len(Form2.CheckedListBox1.CheckedItems(i).ToString) To 1 Step -1
                    If Strings.Right(Strings.Left(Form2.CheckedListBox1.CheckedItems(i).ToString, cnt), 1) = "." Then
                        fileextension = Strings.Right(Form2.CheckedListBox1.CheckedItems(i).ToString, Len(Form2.CheckedListBox1.CheckedItems(i).ToString) - cnt)
                        Exit For
                    End If
                Next
                ' Cuts the extension at the first character that is not allowed in a file name, or
                ' at "-". For example, "png?size=2" becomes "png" and "jpeg-large" becomes "jpeg".
                For hc = 1 To Len(fileextension)
                    If Strings.Right(Strings.Left(fileextension, hc), 1) = "/" Or Strings.Right(Strings.Left(fileextension, hc), 1) = "\" Or Strings.Right(Strings.Left(fileextension, hc), 1) = ":" Or Strings.Right(Strings.Left(fileextension, hc), 1) = "?" Or Strings.Right(Strings.Left(fileextension, hc), 1) = "*" Or Strings.Right(Strings.Left(fileextension, hc), 1) = """" Or Strings.Right(Strings.Left(fileextension, hc), 1) = "<" Or Strings.Right(Strings.Left(fileextension, hc), 1) = ">" Or Strings.Right(Strings.Left(fileextension, hc), 1) = "|" Or Strings.Right(Strings.Left(fileextension, hc), 1) = "-" Then
                        fileextension = Strings.Left(fileextension, hc - 1)
                        Exit For
                    End If
                Next
                If Form4.lang.Text = "1" Then
                    Label1.Text = "Importing " + Form2.TextBox2.Text + Form2.TextBox3.Text + Format((lastfile), "00000") + "." + fileextension + "..."
                Else
                    Label1.Text = "Importiere " + Form2.TextBox2.Text + Form2.TextBox3.Text + Format((lastfile), "00000") + "." + fileextension + "..."
                End If
                Me.Refresh()
                lastfile = lastfile + 1
                Dim tvar As New Integer
                ' The download timeout in milliseconds: 7000 by default, 12000 or 20000 when
                ' Longer_Timeout is 1 or 2.
                tvar = 7000
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
                    tvar = 12000
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
                    tvar = 20000
                End If
                ' Downloads with empty credentials, no progress UI, the chosen timeout, and
                ' overwrite enabled.
                My.Computer.Network.DownloadFile(Form2.CheckedListBox1.CheckedItems(i).ToString, Form2.TextBox2.Text + Form2.TextBox3.Text + Format((lastfile), "00000") + "." + fileextension, "", "", False, tvar, True)
                ' Processes a pending Cancel click before the abbruch check, so cancelling takes
                ' effect after the current download finishes.
                Application.DoEvents()
                If abbruch = 1 Then
                    Exit For
                End If
            Next
            If abbruch = 1 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If

            Me.Hide()
            Form3.Activate()

            ' Points the shared location at the import folder before Form3 reloads its local
            ' listing.
            Form4.Location.Text = Form2.TextBox2.Text
            Form3.setWaitAfterRefreshNow()
            Form3.EinlesenLokal()

            Me.Close()

            Exit Sub
        End If
        ' Only the search titles keep the file pattern already in Form8. Every other title
        ' searches for the listed image types.
        If Me.Text = "Fotos suchen" Or Me.Text = "Search Photos" Then
        Else
            Form8.txtSearchSpec.Text = "*.bmp;*.dib;*.gif;*.jpg;*.jpe;*.jpeg;*.png;*.tif;*.tiff;"
        End If
        ' Runs the search synchronously. Cancellation and errors arrive during the call through
        ' Form8.CancelSearch and setFehler or setFehler2.
        Form8.cmdSearch()
        If Me.Text = "Fotos importieren" Or Me.Text = "Import Photos" Then
            If abbruch = 1 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If
            If fehlerImp = 1 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If
            abbruch = 0
            ' Takes the location from Form8's TempField before reloading Form3's listing.
            Form4.Location.Text = Form8.TempField.Text

            Form3.setWaitAfterRefreshNow()
            Form3.EinlesenLokal()
        End If
        If Me.Text = "Fotos suchen" Or Me.Text = "Search Photos" Then
            Form4.Location.Text = "Suchergebnis"
        End If
        If Form4.lang.Text = "1" Then
            Form3.Text = "Search Result – Show Photos"
        Else
            Form3.Text = "Suchergebnis – Fotoverwaltung"
        End If
        ' Totals the file sizes in Form4.Dateien for the summary. For example, 5,767,168 bytes
        ' divided by 1048576 prints as "5.5" MB. Str puts a leading space before positive numbers,
        ' which separates the count from the word before it.
        Dim sum As Long = 0
        For i55 = 0 To Form4.Dateien.Items.Count - 1
            sum = sum + FileLen(Form4.Dateien.Items(i55).ToString)
        Next
        If Form4.Dateien.Items.Count > 0 Then
            Dim plural As String = ""
            If Form4.Dateien.Items.Count <> 1 Then
                plural = "s"
            End If
            If Form4.lang.Text = "1" Then
                Form3.Label1.Text = "The search result contains" + Str(Form4.Dateien.Items.Count) + " photo" + plural + ", " + Format(sum / 1048576, "0.##") + " MB approx."
            Else
                Form3.Label1.Text = "Das Suchergebnis enthält" + Str(Form4.Dateien.Items.Count) + " Foto" + plural + ", " + Format(sum / 1048576, "0.##") + " MB insgesamt."
            End If
        Else
            If Form4.lang.Text = "1" Then
                Form3.Label1.Text = "The search result contains no photos."
            Else
                Form3.Label1.Text = "Das Suchergebnis enthält keine Fotos."
            End If
        End If
        ' Label 10 below is reached both by falling through from here and by the GoTo from a
        ' cancelled batch run.
        Form3.updateOriginalStatus()

10:
        ' Reports cancellation and save errors for whichever path reached this point.
        If abbruch = 1 Then
            If Form4.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        If fehler = 1 Then
            If Form4.lang.Text = "1" Then
                MsgBox("An error occurred.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If

        ' Scrolls Form3 back to the top. Disabling and then enabling Timer2 restarts its interval.
        Form3.VScrollBar1.Value = 0
        Form3.Timer2.Enabled = False
        Form3.Timer2.Enabled = True

        If Me.Text = "Fotos suchen" Or Me.Text = "Search Photos" Then

        Else
            ' The two paths are assigned only inside the batch loop. On any other path both stay
            ' unassigned and compare equal, so every non-search title reloads Form3's listing
            ' here.
            If cleanPath_Index1 = cleanPath_Ziel Then
                Form3.setWaitAfterRefreshNow()
                Form3.EinlesenLokal()
            End If
        End If
        Me.Close()

    End Sub
    ''' <summary>
    ''' Marks cancellation in three ways that the running jobs poll: the abbruch flag, a trailing
    ''' space on the matching title, and Form8.CancelSearch. No title matches more than one of the
    ''' three checks, so at least one Else branch runs and CancelSearch always ends up as "1".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1

        If Me.Text = "Präsentation erstellen" Then
            Me.Text = "Präsentation erstellen "
        Else
            Form8.CancelSearch.Text = "1"
        End If

        ' Changing the title is how a running batch loop learns of the cancel, since it compares
        ' the title with the spaced form after each file.
        If Me.Text = "Stapelumwandlung" Or Me.Text = "Batch Conversion" Then
            If Me.Text = "Stapelumwandlung" Then
                Me.Text = "Stapelumwandlung "
            End If
            If Me.Text = "Batch Conversion" Then
                Me.Text = "Batch Conversion "
            End If
        Else
            Form8.CancelSearch.Text = "1"
        End If

        If Me.Text = "Für E-Mail-Versand optimieren" Then
            Me.Text = "Für E-Mail-Versand optimieren "
        Else
            Form8.CancelSearch.Text = "1"
        End If

    End Sub

    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

End Class
