' Runs a task chosen by its menu label in German or English, acting on whichever of the two file
' panes is active. Form2.Fenster.Text set to "2" selects ListView2 and Form2.Location_b; any other
' value selects ListView1 and Form2.Location. The file a task works on is that location's text
' joined directly to the first selected item's text. Most tasks hand off to other Form1 methods,
' modal forms or external programs started through Shell. The wallpaper task loads the image, asks
' a helper process for a rotation code through temporary registry settings, rotates and saves a
' copy, then starts the helper again to apply it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Net.NetworkInformation

Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32
Imports System.Security.Principal
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t is compared with literal labels in both languages, so a label changed elsewhere no longer
    ''' matches and its task silently does nothing.
    ''' </summary>
    Public Sub taskselExec(ByVal t As String)
        ' With Resume Next, a failing statement is skipped and the method carries on. If no item
        ' is selected, SelectedItems.Item(0) fails and the whole call or assignment holding it is
        ' skipped.
        On Error Resume Next

        Dim f As String = Form2.Fenster.Text

        ' Menus are hidden and focus returns to the active pane's list before any task runs, so
        ' dialogs opened below come back to that pane.
        hideMenus()

        If f = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If

        If t = "In anderes Fenster kopieren" Or t = "Copy to Other File Window" Then
            copyToOtherWindow()
        End If
        If t = "In anderes Fenster verschieben" Or t = "Move to Other File Window" Then
            moveToOtherWindow()
        End If

        If t = "Diese Datei bearbeiten" Or t = "Edit this File" Then
            Bearbeiten()
        End If

        If t = "Diese Datei drucken" Or t = "Print this File" Then
            Drucken()
        End If

        ' The test is on the label's end in German and its start in English. For example, "Extract
        ' ZIP Archive" matches on its first 8 characters, "Extract ".
        If VB.Right(t, 18) = "Archiv extrahieren" Or VB.Left(t, 8) = "Extract " Then
            If Form2.Fenster.Text = "2" Then
                Call extrahiereZIP(Form2.Location_b.Text & Me.ListView2.SelectedItems.Item(0).Text)
            Else
                Call extrahiereZIP(Form2.Location.Text & Me.ListView1.SelectedItems.Item(0).Text)
            End If
        End If
        ' The German form must end with "-Archiv testen" (14 characters), and the English one must
        ' start with "Test ".
        If VB.Right(t, 14) = "-Archiv testen" Or VB.Left(t, 5) = "Test " Then
            If Form2.Fenster.Text = "2" Then
                Call testZIP(Form2.Location_b.Text & Me.ListView2.SelectedItems.Item(0).Text)
            Else
                Call testZIP(Form2.Location.Text & Me.ListView1.SelectedItems.Item(0).Text)
            End If
        End If

        If t = "Abbild als Laufwerk öffnen" Or t = "Open Image as Drive" Then
            Dim pfad As String
            If Form2.Fenster.Text = "2" Then
                pfad = Form2.Location_b.Text & Me.ListView2.SelectedItems.Item(0).Text
            Else
                pfad = Form2.Location.Text & Me.ListView1.SelectedItems.Item(0).Text
            End If
            ' initForm receives the image path before the dialog opens modally.
            Form13.initForm(pfad)
            Form13.ShowDialog()
        End If

        If t = "Abbild auf Medium brennen" Or t = "Burn Image on Disc" Then
            Dim pfad As String
            If Form2.Fenster.Text = "2" Then
                pfad = Form2.Location_b.Text & Me.ListView2.SelectedItems.Item(0).Text
            Else
                pfad = Form2.Location.Text & Me.ListView1.SelectedItems.Item(0).Text
            End If

            ' The path is wrapped in quotes so paths with spaces reach isoburn as one argument,
            ' and the call does not wait for it to finish.
            VB.Shell("isoburn """ & pfad & """", AppWinStyle.NormalFocus, False)

        End If

        ' Here only the folder is needed, so the selected item is not used.
        If t = "Neuen Ordner erstellen" Or t = "Create New Folder" Then
            checkHideMenu()
            Dim pfad As String
            If Form2.Fenster.Text = "2" Then
                pfad = Form2.Location_b.Text
            Else
                pfad = Form2.Location.Text
            End If
            ' Only the drive part goes to checkIfOptical: "D:\Photos\" becomes "D:". The answer
            ' comes back through Form2.isOptical.Text, where "1" is treated as read-only.
            checkIfOptical(VB.Left(pfad, 2))
            If Form2.isOptical.Text = "1" Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    VB.MsgBox("This drive is read-only.", CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), "New Folder")
                Else
                    VB.MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), "Neuer Ordner")
                End If
                Exit Sub
            End If
            ' Close is called before initForm and ShowDialog on the same form.
            Form40.Close()
            Form40.initForm()
            Form40.ShowDialog()
        End If
        If t = "Nach Dateien suchen" Or t = "Search for Files" Then
            NormaleSuche()
        End If
        If t = "Fotoverwaltung" Or t = "Show Photos" Then

            ' The disabled state of the photo menu item decides whether the task may run at all.
            If FotoverwaltungToolStripMenuItem.Enabled = False Then
                If Form2.lang.Text = "1" Then
                    VB.MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Operation Center")
                Else
                    VB.MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Operation Center")
                End If
                Exit Sub
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' The first branch is empty, so an empty setting falls through to the bundled viewer.
            ' A set path launches that program only if the file exists; a path to a missing file
            ' also falls through.
            If VB.GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "") = "" Then
            ElseIf My.Computer.FileSystem.FileExists(VB.GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "")) Then
                VB.Shell(VB.GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", ""), AppWinStyle.NormalFocus, False)
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                Exit Sub
            End If
            If Form2.Fenster.Text = "2" Then
                ' The folder is passed unquoted after the quoted program path.
                VB.Shell("""" & My.Application.Info.DirectoryPath & "\OCPhoto.exe"" " & Form2.Location_b.Text, AppWinStyle.NormalFocus, False)
            Else
                VB.Shell("""" & My.Application.Info.DirectoryPath & "\OCPhoto.exe"" " & Form2.Location.Text, AppWinStyle.NormalFocus, False)
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End If
        If t = "Dia-Schau" Or t = "Slide Show" Then
            Call Diaschau()
        End If

        If t = "IP-Adresse und Standort ermitteln" Or t = "Determine IP Address and Location" Then
            ' A stored value of 9 is the state that the message describes as Internet access being
            ' disabled. Any other value, or the default 0, lets the page open.
            If VB.GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                If Form2.lang.Text = "1" Then
                    VB.MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), "Determine IP Address and Location")
                Else
                    VB.MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), "IP-Adresse und Standort ermitteln")
                End If
                Exit Sub
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            If Form2.lang.Text = "1" Then
                VB.Shell("explorer.exe ""https://www.vendor.example/app/location/?lang=en""", AppWinStyle.NormalFocus, False)
            Else
                VB.Shell("explorer.exe ""https://www.vendor.example/app/location/""", AppWinStyle.NormalFocus, False)
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End If

        If t = "Speicherbedarf berechnen" Or t = "Calculate Occupied Space" Then
            speicherbedarfErmitteln()
        End If

        If t = "EXIF-Daten zeigen" Or t = "Show EXIF Data" Then
            showEXIF()
        End If

        ' The English label is tested first here, the reverse of the other tasks.
        If t = "As Desktop Wallpaper" Or t = "Als Desktophintergrund" Then

            Me.Cursor = Cursors.WaitCursor

            Dim walldir As String
            If Form2.Fenster.Text = "2" Then
                walldir = Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text
            Else
                walldir = Form2.Location.Text & ListView1.SelectedItems.Item(0).Text
            End If

            Dim rotation As Integer = 0

            ' Only these six extensions get an orientation check, compared case-insensitively.
            ' Other images keep rotation 0.
            If LCase(VB.Right(walldir, 4)) = ".jpg" Or LCase(VB.Right(walldir, 4)) = ".jpe" Or LCase(VB.Right(walldir, 5)) = ".jpeg" Or LCase(VB.Right(walldir, 4)) = ".png" Or LCase(VB.Right(walldir, 4)) = ".tif" Or LCase(VB.Right(walldir, 5)) = ".tiff" Then

                ' The old result is deleted first so the wait loop below cannot read a value left
                ' from an earlier image.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", walldir)

                ' The helper runs hidden and without waiting, so its answer is collected by
                ' polling the registry.
                VB.Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /chkorientation", vbHide, False)

                ' Times are taken as milliseconds since a fixed reference instant; only their
                ' difference matters.
                Dim curTime As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                ' 99999 is the default returned while the result key is absent. The loop spins
                ' until the helper writes a value or more than 5000 ms have passed since curTime.
                While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999
                    If curTime + 5000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                        Exit While
                    End If
                End While

                ' If the helper never answered, the default 0 leaves the image unrotated.
                rotation = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)

            End If

            ' The stream stays open until the copies below are made, because an image loaded from
            ' a stream reads from it for its whole lifetime.
            Dim objFileStream As New System.IO.FileStream(walldir, IO.FileMode.Open, IO.FileAccess.Read)
            Form2.TempField.Image = Nothing
            Form2.TempField.Image = Image.FromStream(objFileStream)
            If Form2.TempField.Image Is Nothing Then
                objFileStream.Close()
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

            Dim old As Integer = 1
            Dim wallImage As Object

            ' Tracing the points: the top-left corner goes to (W,H), top-right to (0,H) and
            ' bottom-left to (W,0), on a W×H canvas. That is a 180° turn.
            If rotation = 3 Then
                Dim rotateImage As Bitmap
                Dim g As Graphics
                Dim destinationPoints() As Point = {New Point(Form2.TempField.Image.Width, Form2.TempField.Image.Height), New Point(0, Form2.TempField.Image.Height), New Point(Form2.TempField.Image.Width, 0)}
                rotateImage = New Bitmap(Form2.TempField.Image.Width, Form2.TempField.Image.Height)
                g = Graphics.FromImage(rotateImage)
                g.DrawImage(Form2.TempField.Image, destinationPoints)
                g.Dispose()
                wallImage = New Bitmap(rotateImage, rotateImage.Width, rotateImage.Height)
                rotateImage.Dispose()
                old = 0
            End If

            ' The canvas swaps to H×W. Top-left goes to (H,0) and bottom-left to (0,0), which
            ' turns the image 90° clockwise.
            If rotation = 6 Then
                Dim rotateImage As Bitmap
                Dim g As Graphics
                Dim destinationPoints() As Point = {New Point(Form2.TempField.Image.Height, 0), New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width), New Point(0, 0)}
                rotateImage = New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                g = Graphics.FromImage(rotateImage)
                g.DrawImage(Form2.TempField.Image, destinationPoints)
                g.Dispose()
                wallImage = New Bitmap(rotateImage, rotateImage.Width, rotateImage.Height)
                rotateImage.Dispose()
                old = 0
            End If

            ' Codes 8 and 9 share this branch. Top-left goes to (0,W) and top-right to (0,0),
            ' which turns the image 90° counterclockwise on an H×W canvas.
            If rotation = 8 Or rotation = 9 Then
                Dim rotateImage As Bitmap
                Dim g As Graphics
                Dim destinationPoints() As Point = {New Point(0, Form2.TempField.Image.Width), New Point(0, 0), New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width)}
                rotateImage = New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                g = Graphics.FromImage(rotateImage)
                g.DrawImage(Form2.TempField.Image, destinationPoints)
                g.Dispose()
                wallImage = New Bitmap(rotateImage, rotateImage.Width, rotateImage.Height)
                rotateImage.Dispose()
                old = 0
            End If

            ' old stays 1 only when no rotation branch ran. In that case an unrotated copy is
            ' made, so every path closes the stream with wallImage holding its own pixels.
            If old = 1 Then
                wallImage = New Bitmap(Form2.TempField.Image, Form2.TempField.Image.Width, Form2.TempField.Image.Height)
            End If
            objFileStream.Close()

            ' Attributes are reset so that a read-only earlier wallpaper can still be deleted.
            ' Both the .jpg and the .png are removed, so only the newly saved one remains.
            IO.File.SetAttributes(Form2.WorkDir.Text & "Operation Center Wallpaper.jpg", IO.FileAttributes.Normal)
            IO.File.SetAttributes(Form2.WorkDir.Text & "Operation Center Wallpaper.png", IO.FileAttributes.Normal)
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "Operation Center Wallpaper.jpg")
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "Operation Center Wallpaper.png")

            ' Operating system names containing one of the three listed Windows versions get a
            ' JPEG at quality 100; all others get a PNG.
            If InStr(" " & My.Computer.Info.OSFullName, "Windows Vista",
                    CompareMethod.Text) > 0 Or InStr(" " & My.Computer.Info.OSFullName, "Windows 7",
                    CompareMethod.Text) Or InStr(" " & My.Computer.Info.OSFullName, "Windows 8",
                    CompareMethod.Text) > 0 Then
                Dim jpegCodec As ImageCodecInfo
                jpegCodec = JPEGenc(Imaging.ImageFormat.Jpeg)
                Dim qualityEncoder As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality
                Dim params As EncoderParameters = New EncoderParameters(1)
                Dim qualityParam As New EncoderParameter(qualityEncoder, 100L)
                params.Param(0) = qualityParam
                wallImage.Save(Form2.WorkDir.Text & "Operation Center Wallpaper.jpg", jpegCodec, params)
            Else
                ' Written through a stream, as in the photo manager: the image's own Save takes a "\"
                ' path literally under Mono.
                Using fs As New IO.FileStream(Form2.WorkDir.Text & "Operation Center Wallpaper.png", IO.FileMode.Create)
                    wallImage.Save(fs, ImageFormat.Png)
                End Using
            End If

            wallImage.Dispose()

            ' The control is given a clone of Form2.Clear's image before the loaded image is
            ' disposed, so it never displays a disposed image.
            Dim replacedImage As Image = Form2.TempField.Image
            Form2.TempField.Image = Form2.Clear.Image.Clone
            replacedImage.Dispose()

            ' The helper is started only after the file is written, since it applies the saved
            ' wallpaper.
            VB.Shell("""" & My.Application.Info.DirectoryPath & "\OCx64-x86-Ext.exe"" /wallpaper", AppWinStyle.NormalFocus, False)

            Me.Cursor = Cursors.Arrow

            Exit Sub

        End If

    End Sub

End Class
