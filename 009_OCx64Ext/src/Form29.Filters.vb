' Applies one named image filter, chosen by the FilterSelected string in German or English, to the
' image in PictureBox2 and writes the result into PictureBox1. A single method first uses Vorschau
' to pick a working size and the state of the buttons, labels and progress bar. It then scales the
' source into a new bitmap and runs the branch for the selected filter. Rotations and mirrors
' redraw the bitmap through a three-point DrawImage, greyscale and brightness go through a
' ColorMatrix, and the stroke and mosaic effects draw onto the bitmap itself; the remaining
' filters rewrite pixels one at a time. Parameters come from TrackBar1, TrackBar2,
' Form30.TrackBar1 and stored settings.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Math

Partial Public Class Form29
    Inherits Form


    ''' <summary>
    ''' Runs entirely on the calling thread; the progress bar is refreshed once per row or column so
    ''' it repaints while the loops hold the thread. On Error Resume Next makes any failing
    ''' statement fall through to the next one, so the method reaches the cursor reset at its end
    ''' instead of throwing.
    ''' </summary>
    Public Sub ApplyFilter()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Dim BigPicWidth As Object
        Dim BigPicHeight As Object
        ' When Vorschau is 1, the working size comes from PictureBox2's image, shrunk so the
        ' longer side is at most 900 pixels, and the buttons stay disabled until filtering ends.
        ' Any other value takes a path that hides the buttons, shows the progress bar and works at
        ' PictureBox3's image size.
        If Vorschau = 1 Then
            BigPicWidth = PictureBox2.Image.Width
            BigPicHeight = PictureBox2.Image.Height
            If PictureBox2.Image.Width > 900 Or PictureBox2.Image.Height > 900 Then
                If PictureBox2.Image.Width > PictureBox2.Image.Height Then
                    BigPicWidth = 900
                    ' Height follows the aspect ratio: a 1800×1200 image gives width 900 and
                    ' height 900 / 1.5 = 600.
                    BigPicHeight = 900 / (PictureBox2.Image.Width / PictureBox2.Image.Height)
                Else
                    BigPicHeight = 900
                    ' Portrait and square images cap the height instead: 1000×2000 gives height
                    ' 900 and width 900 × 0.5 = 450.
                    BigPicWidth = 900 * (PictureBox2.Image.Width / PictureBox2.Image.Height)
                End If
            End If
            ' For these stroke, noise, mosaic and grey filters the cap is replaced by
            ' PictureBox3's image size, so they are computed at that size rather than at the
            ' 900-pixel cap. The German list also names Helligkeit.
            If FilterSelected = "Videozeilen" Or FilterSelected = "Rauschen" Or FilterSelected = "Rauschen (stark)" Or FilterSelected = "Mosaik" Or FilterSelected = "Offenes Mosaik" Or FilterSelected = "Gemälde" Or FilterSelected = "Vereisung" Or FilterSelected = "Zeichnung" Or FilterSelected = "Graustufen" Or FilterSelected = "Helligkeit" Then
                BigPicWidth = PictureBox3.Image.Width
                BigPicHeight = PictureBox3.Image.Height
            End If
            If FilterSelected = "Video lines" Or FilterSelected = "Noise" Or FilterSelected = "Noise (strong)" Or FilterSelected = "Mosaic" Or FilterSelected = "Open mosaic" Or FilterSelected = "Painting" Or FilterSelected = "Freezing" Or FilterSelected = "Drawing" Or FilterSelected = "Greyscale" Then
                BigPicWidth = PictureBox3.Image.Width
                BigPicHeight = PictureBox3.Image.Height
            End If
            ' The buttons are shown but disabled while work runs, and Refresh repaints the form
            ' before the long loops start.
            Label6.Enabled = True
            Label7.Enabled = True
            Button1.BackColor = Color.Transparent
            Button1.Enabled = False
            Button2.Enabled = False
            Button1.Visible = True
            Button2.Visible = True
            Refresh()
        Else
            ' Outside the Vorschau=1 path these filters are not computed. PictureBox2 takes
            ' PictureBox1's image, and the jump to label 30 skips scaling, filtering, the progress
            ' bar and the PictureBox1 assignment, so only the cursor reset runs. Helligkeit is not
            ' in this list, so it is applied here.
            If FilterSelected = "Videozeilen" Or FilterSelected = "Rauschen" Or FilterSelected = "Rauschen (stark)" Or FilterSelected = "Mosaik" Or FilterSelected = "Offenes Mosaik" Or FilterSelected = "Gemälde" Or FilterSelected = "Vereisung" Or FilterSelected = "Zeichnung" Or FilterSelected = "Graustufen" Then
                PictureBox2.Image = PictureBox1.Image
                GoTo 30
            ElseIf FilterSelected = "Video lines" Or FilterSelected = "Noise" Or FilterSelected = "Noise (strong)" Or FilterSelected = "Mosaic" Or FilterSelected = "Open mosaic" Or FilterSelected = "Painting" Or FilterSelected = "Freezing" Or FilterSelected = "Drawing" Or FilterSelected = "Greyscale" Then
                PictureBox2.Image = PictureBox1.Image
                GoTo 30
            End If
            ' The remaining filters work at PictureBox3's image size, with the progress bar shown
            ' in place of the two buttons.
            Button1.Visible = False
            Button2.Visible = False
            ProgressBar1.Visible = True
            BigPicWidth = PictureBox3.Image.Width
            BigPicHeight = PictureBox3.Image.Height
        End If
        ' Width and height are held as Object, so fractional values from the cap reach Size
        ' through late-bound conversion and are rounded to whole pixels; for example, 900 / 1.6 =
        ' 562.5 comes from a 1600×1000 source.
        Dim size_ As New Size(BigPicWidth, BigPicHeight)
        ' The source is resampled into a new bitmap of the working size, and every branch below
        ' reads and replaces this copy rather than PictureBox2's image.
        Dim picture As New Bitmap(PictureBox2.Image, size_)

        If FilterSelected = "-90°" Then
            ' DrawImage with three points maps the source's upper-left, upper-right and lower-left
            ' corners to these destinations. Upper-left goes to (0, Width), upper-right to (0, 0)
            ' and lower-left to (Height, Width). This turns the image a quarter turn
            ' counter-clockwise into a bitmap with width and height swapped.
            Dim localPoints(2) As Point
            localPoints(0) = New Point(0, picture.Width)
            localPoints(1) = New Point(0, 0)
            localPoints(2) = New Point(picture.Height, picture.Width)
            Dim destPoints As Point() = localPoints
            Dim picture1 As New Bitmap(picture.Height, picture.Width)
            Using g As Graphics = Graphics.FromImage(picture1)
                g.DrawImage(picture, destPoints)
            End Using
            ' Row 0 is overwritten with row 1, so the outermost edge row left by the transformed
            ' draw repeats its neighbour.
            For x_ As Integer = 0 To picture1.Width - 1
                picture1.SetPixel(x_, 0, picture1.GetPixel(x_, 1))
            Next
            picture = picture1.Clone
        ElseIf FilterSelected = "90°" Then
            ' Upper-left goes to (Height, 0), upper-right to (Height, Width) and lower-left to (0,
            ' 0). This is a quarter turn clockwise, again into a bitmap with swapped sides.
            Dim localPoints(2) As Point
            localPoints(0) = New Point(picture.Height, 0)
            localPoints(1) = New Point(picture.Height, picture.Width)
            localPoints(2) = New Point(0, 0)
            Dim destPoints As Point() = localPoints
            Dim picture1 As New Bitmap(picture.Height, picture.Width)
            Using g As Graphics = Graphics.FromImage(picture1)
                g.DrawImage(picture, destPoints)
            End Using
            ' Here column 0 is the edge that is copied from its neighbour.
            For y_ As Integer = 0 To picture1.Height - 1
                picture1.SetPixel(0, y_, picture1.GetPixel(1, y_))
            Next
            picture = picture1.Clone
        ElseIf FilterSelected = "180°" Then
            ' Upper-left goes to (Width, Height), upper-right to (0, Height) and lower-left to
            ' (Width, 0). This turns the image half a turn at its original size, and afterwards
            ' both row 0 and column 0 are refilled from their neighbours.
            Dim localPoints(2) As Point
            localPoints(0) = New Point(picture.Width, picture.Height)
            localPoints(1) = New Point(0, picture.Height)
            localPoints(2) = New Point(picture.Width, 0)
            Dim destPoints As Point() = localPoints
            Dim picture1 As New Bitmap(picture.Width, picture.Height)
            Using g As Graphics = Graphics.FromImage(picture1)
                g.DrawImage(picture, destPoints)
            End Using
            For x_ As Integer = 0 To picture1.Width - 1
                picture1.SetPixel(x_, 0, picture1.GetPixel(x_, 1))
            Next
            For y_ As Integer = 0 To picture1.Height - 1
                picture1.SetPixel(0, y_, picture1.GetPixel(1, y_))
            Next
            picture = picture1.Clone
        Else
            ' This is the row step for the per-pixel loop at the end. Video lines processes every
            ' second row (0, 2, 4, …) and leaves the odd rows untouched, which gives the
            ' alternating dark lines.
            Dim steig_ As Integer = 1
            If FilterSelected = "Videozeilen" Or FilterSelected = "Video lines" Then
                steig_ = 2
            End If
            ' Painting walks each row from left to right. At each sample it draws a short stroke
            ' in that pixel's colour onto the same bitmap it samples from, so earlier strokes can
            ' change later samples.
            If FilterSelected = "Gemälde" Or FilterSelected = "Painting" Then
                For y As Integer = 0 To picture.Height - 1
                    For x As Integer = 0 To picture.Width - 1
                        Dim farbe As Color = picture.GetPixel(x, y)
                        ' Stroke length is 1 to 1 + Width/70 pixels and the rise stays below
                        ' Width/300, with pen width Height/400. For width 1400 that gives strokes
                        ' 1 to 20 pixels long that rise 0 to 3 pixels.
                        Dim x_ As Integer = 1 + Fix(Rnd() * (picture.Width / 70))
                        Dim y_ As Integer = Fix(picture.Width / 300)
                        Using g As Graphics = Graphics.FromImage(picture)
                            Dim zeichner As New Pen(farbe, picture.Height / 400)
                            g.DrawLine(zeichner, x, y, x + x_, y - Fix(Rnd() * y_))
                            zeichner.Dispose()
                        End Using
                        ' Visual Basic allows changing the For variable inside the loop. With Next
                        ' adding one more, the next sample lands x_ + 2 pixels to the right, just
                        ' past the end of the stroke.
                        x = x + x_ + 1
                    Next
                    ' Progress is the finished share of rows: at y = 300 of 600 rows it shows 50.
                    ' The last row shows slightly under 100 until the value is set to 100 after
                    ' the branches.
                    ProgressBar1.Value = Fix(100 / picture.Height * y)
                    ProgressBar1.Refresh()
                Next
            ElseIf FilterSelected = "Vereisung" Or FilterSelected = "Freezing" Then
                ' Freezing uses the same stroke walk with a one-pixel pen, strokes up to 1 +
                ' Width/35 long, and a downward run below Width/60. For width 1200 that is 1 to 35
                ' pixels across and 0 to 19 down. Downward strokes reach rows not yet sampled, so
                ' their colours are picked up again further down.
                For y As Integer = 0 To picture.Height - 1
                    For x As Integer = 0 To picture.Width - 1
                        Dim farbe As Color = picture.GetPixel(x, y)
                        Dim t_ As Object = Rnd() * 1
                        Dim r As Object = Fix(farbe.R * (0.5 + t_))
                        Dim g As Object = Fix(farbe.G * (0.5 + t_))
                        Dim b As Object = Fix(farbe.B * (0.5 + t_))
                        Dim x_ As Integer = 1 + Fix(Rnd() * (picture.Width / 35))
                        Dim y_ As Integer = Fix(picture.Width / 60)
                        Using g_ As Graphics = Graphics.FromImage(picture)
                            Dim zeichner As New Pen(farbe)
                            g_.DrawLine(zeichner, x, y, x + x_, y + Fix(Rnd() * y_))
                            zeichner.Dispose()
                        End Using
                        x = x + x_ + 1
                    Next
                    ProgressBar1.Value = Fix(100 / picture.Height * y)
                    ProgressBar1.Refresh()
                Next
            ElseIf FilterSelected = "Zeichnung" Or FilterSelected = "Drawing" Then
                ' Drawing follows the Painting walk with a one-pixel pen and a rise below
                ' Width/600, so strokes stay nearly horizontal while still reaching up to 1 +
                ' Width/70 pixels in length.
                For y As Integer = 0 To picture.Height - 1
                    For x As Integer = 0 To picture.Width - 1
                        Dim farbe As Color = picture.GetPixel(x, y)
                        Dim r As Object = farbe.R
                        Dim g As Object = farbe.G
                        Dim b As Object = farbe.B
                        Dim x_ As Integer = 1 + Fix(Rnd() * (picture.Width / 70))
                        Dim y_ As Integer = Fix(picture.Width / 600)
                        Using g_ As Graphics = Graphics.FromImage(picture)
                            Dim zeichner As New Pen(farbe)
                            g_.DrawLine(zeichner, x, y, x + x_, y - Fix(Rnd() * y_))
                            zeichner.Dispose()
                        End Using
                        x = x + x_ + 1
                    Next
                    ProgressBar1.Value = Fix(100 / picture.Height * y)
                    ProgressBar1.Refresh()
                Next
            ElseIf FilterSelected = "Graustufen" Or FilterSelected = "Greyscale" Then
                ' The clone is typed as Object, so Width, Height and clone on it below are
                ' late-bound calls.
                Dim clone As Object = picture.Clone
                Dim ia_ As New ImageAttributes
                ' In a GDI+ ColorMatrix each row multiplies one input channel and each column
                ' produces one output channel. Every output channel therefore becomes 0.299 R +
                ' 0.587 G + 0.114 B, the usual luma weights, so (200, 100, 50) becomes about (124,
                ' 124, 124). Alpha passes through unchanged.
                Dim cm_ As New ColorMatrix(New Single()() _
                           {New Single() {0.299, 0.299, 0.299, 0, 0},
                            New Single() {0.587, 0.587, 0.587, 0, 0},
                            New Single() {0.114, 0.114, 0.114, 0, 0},
                            New Single() {0, 0, 0, 1, 0},
                            New Single() {0, 0, 0, 0, 1}})

                ia_.SetColorMatrix(cm_)
                ' The clone is drawn onto itself through the matrix, from a rectangle to a
                ' rectangle of the same size, so only the colours change.
                Using g_ As Graphics = Graphics.FromImage(clone)
                    g_.DrawImage(clone, New Rectangle(0, 0, clone.Width,
                    clone.Height), 0, 0, clone.Width, clone.Height, _
                    GraphicsUnit.Pixel, ia_)
                End Using
                picture = clone.clone
                clone = Nothing
            ElseIf FilterSelected = "Helligkeit" Then
                ' Brightness is TrackBar1 / 100 and contrast is TrackBar2 / 80, both on the 0–1
                ' colour scale that GDI+ uses inside a ColorMatrix.
                Dim brightness As Double = TrackBar1.Value / 100
                Dim contrast As Double = TrackBar2.Value / 80
                Dim clone As Object = picture.Clone
                Dim ia_ As New ImageAttributes
                ' Each channel is scaled by 1 + contrast and then shifted by 1.5 × brightness −
                ' contrast / 2 through the last row. With TrackBar1 = 20 and TrackBar2 = 40 the
                ' scale is 1.5 and the shift 0.05, so a value of 100 (0.392) becomes 0.638, about
                ' 163. Results beyond the 0–1 range are clipped.
                Dim cm_ As New ColorMatrix(New Single()() _
                           {New Single() {1 + contrast, 0, 0, 0, 0},
                            New Single() {0, 1 + contrast, 0, 0, 0},
                            New Single() {0, 0, 1 + contrast, 0, 0},
                            New Single() {0, 0, 0, 1, 0},
                            New Single() {brightness + brightness / 2 - contrast / 2, brightness + brightness / 2 - contrast / 2, brightness + brightness / 2 - contrast / 2, 0, 1}})

                ia_.SetColorMatrix(cm_)
                Using g_ As Graphics = Graphics.FromImage(clone)
                    g_.DrawImage(clone, New Rectangle(0, 0, clone.Width,
                    clone.Height), 0, 0, clone.Width, clone.Height, _
                    GraphicsUnit.Pixel, ia_)
                End Using
                picture = clone.clone
                clone = Nothing
            ElseIf FilterSelected = "Mosaik" Or FilterSelected = "Mosaic" Then
                ' Mosaic steps both loops by Form30.TrackBar1.Value, the block size in pixels, and
                ' the value must be positive for the loops to advance. Each block is filled with
                ' the colour of its top-left pixel. With size 10 on a 95-pixel-wide image, blocks
                ' start at 0, 10, …, 90, and the last one is clipped at the edge.
                For y As Integer = 0 To picture.Height - 1 Step Form30.TrackBar1.Value
                    For x As Integer = 0 To picture.Width - 1 Step Form30.TrackBar1.Value
                        Dim farbe As Color = picture.GetPixel(x, y)
                        Dim r As Object = farbe.R
                        Dim g As Object = farbe.G
                        Dim b As Object = farbe.B
                        Using g_ As Graphics = Graphics.FromImage(picture)
                            Dim zeichner As New SolidBrush(farbe)
                            ' Each fill covers x to x + size − 1, so it never reaches the sample
                            ' pixel of a later block, and every sample is read before its own
                            ' fill.
                            g_.FillRectangle(zeichner, x, y, Form30.TrackBar1.Value, Form30.TrackBar1.Value)
                            zeichner.Dispose()
                        End Using
                    Next
                    ProgressBar1.Value = Fix(100 / picture.Height * y)
                    ProgressBar1.Refresh()
                Next
            ElseIf FilterSelected = "Offenes Mosaik" Or FilterSelected = "Open mosaic" Then
                ' Open mosaic keeps the block grid but only outlines each block in its top-left
                ' colour, leaving the interior pixels as they were.
                For y As Integer = 0 To picture.Height - 1 Step Form30.TrackBar1.Value
                    For x As Integer = 0 To picture.Width - 1 Step Form30.TrackBar1.Value
                        Dim farbe As Color = picture.GetPixel(x, y)
                        Dim r As Object = farbe.R
                        Dim g As Object = farbe.G
                        Dim b As Object = farbe.B
                        Using g_ As Graphics = Graphics.FromImage(picture)
                            Dim zeichner As New Pen(farbe)
                            ' A one-pixel outline of size n − 1 covers exactly n pixels per side.
                            ' With block size 10 it spans x to x + 9, so neighbouring outlines
                            ' meet without overlapping.
                            g_.DrawRectangle(zeichner, x, y, Form30.TrackBar1.Value - 1, Form30.TrackBar1.Value - 1)
                            zeichner.Dispose()
                        End Using
                    Next
                    ProgressBar1.Value = Fix(100 / picture.Height * y)
                    ProgressBar1.Refresh()
                Next
            ElseIf FilterSelected = "Horizontal spiegeln" Or FilterSelected = "Mirror horizontal"
                ' Mapping upper-left to (Width, 0), upper-right to (0, 0) and lower-left to
                ' (Width, Height) flips the image left to right at the same size. No edge row or
                ' column is refilled here.
                Dim localPoints(2) As Point
                localPoints(0) = New Point(picture.Width, 0)
                localPoints(1) = New Point(0, 0)
                localPoints(2) = New Point(picture.Width, picture.Height)
                Dim destPoints As Point() = localPoints
                Dim picture1 As New Bitmap(picture.Width, picture.Height)
                Using g As Graphics = Graphics.FromImage(picture1)
                    g.DrawImage(picture, destPoints)
                End Using
                picture = picture1.Clone
            ElseIf FilterSelected = "Vertikal spiegeln" Or FilterSelected = "Mirror vertical"
                ' Upper-left goes to (0, Height), upper-right to (Width, Height) and lower-left to
                ' (0, 0), which flips the image top to bottom.
                Dim localPoints(2) As Point
                localPoints(0) = New Point(0, picture.Height)
                localPoints(1) = New Point(picture.Width, picture.Height)
                localPoints(2) = New Point(0, 0)
                Dim destPoints As Point() = localPoints
                Dim picture1 As New Bitmap(picture.Width, picture.Height)
                Using g As Graphics = Graphics.FromImage(picture1)
                    g.DrawImage(picture, destPoints)
                End Using
                picture = picture1.Clone
            ElseIf FilterSelected = "Linke Hälfte spiegeln" Or FilterSelected = "Mirror left half"
                ' Column x is copied to column Width − 1 − x for x up to (Width − 1) / 2. Width 5
                ' gives x = 0, 1, 2 and writes columns 4, 3 and 2, with column 2 written onto
                ' itself. Width 4 stops at x = 1 and writes columns 3 and 2. Colours are rebuilt
                ' from R, G and B alone, so written pixels become fully opaque.
                For y As Integer = 0 To picture.Height - 1
                    For x As Double = 0 To (picture.Width - 1) / 2
                        Dim farbe As Color = picture.GetPixel(x, y)
                        Dim r As Object = farbe.R
                        Dim g As Object = farbe.G
                        Dim b As Object = farbe.B
                        picture.SetPixel(picture.Width - 1 - x, y, Color.FromArgb(r, g, b))
                    Next
                    ProgressBar1.Value = Fix(100 / picture.Height * y)
                    ProgressBar1.Refresh()
                Next
            ElseIf FilterSelected = "Obere Hälfte spiegeln" Or FilterSelected = "Mirror top half"
                ' This copies row y to row Height − 1 − y, working column by column, and here
                ' progress counts columns.
                For x As Integer = 0 To picture.Width - 1
                    For y As Double = 0 To (picture.Height - 1) / 2
                        Dim farbe As Color = picture.GetPixel(x, y)
                        Dim r As Object = farbe.R
                        Dim g As Object = farbe.G
                        Dim b As Object = farbe.B
                        picture.SetPixel(x, picture.Height - 1 - y, Color.FromArgb(r, g, b))
                    Next
                    ProgressBar1.Value = Fix(100 / picture.Width * x)
                    ProgressBar1.Refresh()
                Next
            ElseIf FilterSelected = "Rechte Hälfte spiegeln" Or FilterSelected = "Mirror right half"
                For y As Integer = 0 To picture.Height - 1
                    ' x walks right from the middle, and column x is copied to column Width−1−x.
                    ' With width 4, x runs 1 to 3 and fills columns 1 and 0.
                    For x As Double = Fix((picture.Width - 1) / 2) To (picture.Width - 1)
                        Dim farbe As Color = picture.GetPixel(Fix(x), y)
                        Dim r As Object = farbe.R
                        Dim g As Object = farbe.G
                        Dim b As Object = farbe.B
                        ' The guard only writes a target at or to the left of the source column.
                        ' For width 4 it skips x = 1, whose target column 2 is still to be read at
                        ' x = 2, so no source is overwritten before it is read.
                        If picture.Width - 1 - Fix(x) <= Fix(x) Then picture.SetPixel(picture.Width - 1 - Fix(x), y, Color.FromArgb(r, g, b))
                    Next
                    ProgressBar1.Value = Fix(100 / picture.Height * y)
                    ProgressBar1.Refresh()
                Next
            ElseIf FilterSelected = "Untere Hälfte spiegeln" Or FilterSelected = "Mirror bottom half"
                For x As Integer = 0 To picture.Width - 1
                    ' The same walk and guard apply to rows. For height 5, y runs from 2 to 4 and
                    ' fills rows 2, 1 and 0 from rows 2, 3 and 4.
                    For y As Double = Fix((picture.Height - 1) / 2) To (picture.Height - 1)
                        Dim farbe As Color = picture.GetPixel(x, Fix(y))
                        Dim r As Object = farbe.R
                        Dim g As Object = farbe.G
                        Dim b As Object = farbe.B
                        If picture.Height - 1 - Fix(y) <= Fix(y) Then picture.SetPixel(x, picture.Height - 1 - Fix(y), Color.FromArgb(r, g, b))
                    Next
                    ProgressBar1.Value = Fix(100 / picture.Width * x)
                    ProgressBar1.Refresh()
                Next
            Else
                ' Correction factors are 1 + stored value / 25, with a default of 0 and so a
                ' factor of 1; a stored 5 scales that channel by 1.2. They are read once, before
                ' the pixel loop.
                Dim iz_1 As Double = 1 + GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_R", 0) / 25
                Dim iz_2 As Double = 1 + GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_G", 0) / 25
                Dim iz_3 As Double = 1 + GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_B", 0) / 25
                ' All remaining filters share this loop. The If blocks below each test the name,
                ' and the matching one changes r, g and b before the shared clamp and write.
                For y As Integer = 0 To picture.Height - 1 Step steig_
                    For x As Integer = 0 To picture.Width - 1
                        Dim farbe As Color = picture.GetPixel(x, y)
                        Dim r As Object = farbe.R
                        Dim g As Object = farbe.G
                        Dim b As Object = farbe.B

                        If FilterSelected = "Altes Foto" Or FilterSelected = "Old photo" Then
                            ' Red and green are kept and blue is cut to three quarters, so 200
                            ' becomes 150 and colours shift toward yellow.
                            b *= 0.75
                        End If

                        If FilterSelected = "Farbanzahl reduzieren" Or FilterSelected = "Reduce number of colors" Then
                            ' Each channel drops to a multiple of 8, which leaves 32 levels: 203
                            ' becomes 200 and 255 becomes 248.
                            r = Fix(r / 8) * 8
                            g = Fix(g / 8) * 8
                            b = Fix(b / 8) * 8
                        End If

                        If FilterSelected = "Farben tauschen" Or FilterSelected = "Change colors" Then
                            ' This rotates the channels so that (10, 20, 30) becomes (20, 30, 10).
                            Dim t_ As Object = r
                            r = g
                            g = b
                            b = t_
                        End If

                        If FilterSelected = "Farben tauschen (Variante 2)" Or FilterSelected = "Change colors (variation 2)" Then
                            ' The opposite rotation turns (10, 20, 30) into (30, 10, 20).
                            Dim t_ As Object = b
                            b = g
                            g = r
                            r = t_
                        End If

                        If FilterSelected = "Farbkorrektur..." Or FilterSelected = "Color correction..." Then
                            ' Correction starts from the original pixel and can exceed 255, which
                            ' the clamp below catches.
                            r = farbe.R * iz_1
                            g = farbe.G * iz_2
                            b = farbe.B * iz_3
                        End If

                        If FilterSelected = "Kontrast erhöhen" Or FilterSelected = "Increase contrast" Then
                            ' h is the mean of the three channels. Below 128 every channel is
                            ' scaled by 1 − (128 − h) / 640, so h = 64 gives 0.9. From 128 upward
                            ' the scale is 1 + (h − 128) / 1280, so (200, 200, 200) becomes (211,
                            ' 211, 211).
                            Dim h_ As Object = Fix((r + g + b) / 3)
                            If h_ < 128 Then
                                Dim t_ As Object = 1 - ((128 - h_) * 0.0015625)
                                r = Fix(r * t_)
                                g = Fix(g * t_)
                                b = Fix(b * t_)
                            Else
                                Dim t_ As Object = 1 + ((-(128 - h_)) * 0.00078125)
                                r = Fix(r * t_)
                                g = Fix(g * t_)
                                b = Fix(b * t_)
                                If r > 255 Then r = 255
                                If g > 255 Then g = 255
                                If b > 255 Then b = 255
                            End If
                        End If

                        ' Only the darkening half of the contrast rule is used here, so pixels
                        ' with a mean of 128 or more are left unchanged.
                        If FilterSelected = "Kontrast erhöhen (nur dunkle Bereiche)" Or FilterSelected = "Increase contrast (only dark areas)" Then
                            Dim h_ As Object = Fix((r + g + b) / 3)
                            If h_ < 128 Then
                                Dim t_ As Object = 1 - ((128 - h_) * 0.0015625)
                                r = Fix(r * t_)
                                g = Fix(g * t_)
                                b = Fix(b * t_)
                            End If
                        End If

                        If FilterSelected = "Kanäle tauschen (rot und blau)" Or FilterSelected = "Change channels (red and blue)" Then
                            Dim t_ As Object = r
                            r = b
                            b = t_
                        End If

                        If FilterSelected = "Kanäle tauschen (grün und blau)" Or FilterSelected = "Change channels (green and blue)" Then
                            Dim t_ As Object = g
                            g = b
                            b = t_
                        End If

                        If FilterSelected = "Kanäle tauschen (rot und grün)" Or FilterSelected = "Change channels (red and green)" Then
                            Dim t_ As Object = r
                            r = g
                            g = t_
                        End If

                        If FilterSelected = "Farben umkehren" Or FilterSelected = "Invert colors" Then
                            r = 255 - r
                            g = 255 - g
                            b = 255 - b
                        End If

                        ' Red and green take the channel mean and blue takes 1.1 × the mean, so
                        ' (90, 120, 150) becomes (120, 120, 132).
                        If FilterSelected = "Graustufen (kalt)" Or FilterSelected = "Greyscale (cold)" Then
                            Dim t_ As Object = r + g + b
                            r = Fix(t_ / 3)
                            g = Fix(t_ / 3)
                            b = Fix(t_ / 3 * 1.1)
                        End If

                        ' Blue is divided by 1.1 instead, so the same pixel becomes (120, 120,
                        ' 109).
                        If FilterSelected = "Graustufen (vergilbt)" Or FilterSelected = "Greyscale (yellowed)" Then
                            Dim t_ As Object = r + g + b
                            r = Fix(t_ / 3)
                            g = Fix(t_ / 3)
                            b = Fix(t_ / 3 / 1.1)
                        End If

                        ' One random factor between 0.9 and 1.1 scales all three channels, which
                        ' keeps their ratio apart from rounding and clamping.
                        If FilterSelected = "Rauschen" Or FilterSelected = "Noise" Then
                            Dim t_ As Object = Rnd() * 0.2
                            r = Fix(r * (0.9 + t_))
                            g = Fix(g * (0.9 + t_))
                            b = Fix(b * (0.9 + t_))
                        End If

                        If FilterSelected = "Rauschen (stark)" Or FilterSelected = "Noise (strong)" Then
                            Dim t_ As Object = Rnd() * 0.3
                            r = Fix(r * (0.85 + t_))
                            g = Fix(g * (0.85 + t_))
                            b = Fix(b * (0.85 + t_))
                        End If

                        ' Each visited row is divided by 1.2, so 240 becomes 200.
                        If FilterSelected = "Videozeilen" Or FilterSelected = "Video lines" Then
                            r = Fix(r / 1.2)
                            g = Fix(g / 1.2)
                            b = Fix(b / 1.2)
                        End If

                        ' The clamp keeps all three values in the 0–255 range that Color.FromArgb
                        ' requires, and the three-argument form writes full alpha.
                        If r < 0 Then r = 0
                        If g < 0 Then g = 0
                        If b < 0 Then b = 0
                        If r > 255 Then r = 255
                        If g > 255 Then g = 255
                        If b > 255 Then b = 255
                        picture.SetPixel(x, y, Color.FromArgb(r, g, b))
                        ' After a pixel is written, noise skips ahead at random, by up to 14 extra
                        ' pixels for normal noise and 5 for strong noise. Only scattered pixels
                        ' are therefore altered.
                        If FilterSelected = "Rauschen" Or FilterSelected = "Noise" Then
                            x += Fix(Rnd() * 15)
                        End If
                        If FilterSelected = "Rauschen (stark)" Or FilterSelected = "Noise (strong)" Then
                            x += Fix(Rnd() * 6)
                        End If
                    Next
                    ProgressBar1.Value = Fix(100 / picture.Height * y)
                    ProgressBar1.Refresh()
                Next
            End If
        End If
20:
        ' Progress is set to the full 100, because the last row left it just below.
        ProgressBar1.Value = 100
        ProgressBar1.Refresh()
        ' When Vorschau is 1, the controls disabled before filtering are enabled again and Button1
        ' turns light green.
        If Vorschau = 1 Then
            Label6.Enabled = True
            Label7.Enabled = True
            Button1.BackColor = Color.LightGreen
            Button1.Enabled = True
            Button2.Enabled = True
            Button1.Visible = True
            Button2.Visible = True
            Panel1.Enabled = True
        End If
        ' The result lands in PictureBox1 on both paths that reach here, and PictureBox2's image
        ' is left as it was.
        PictureBox1.Image = picture
        ProgressBar1.Visible = False
30:
        ' The skip path from the top also lands at this label, so the wait cursor is reset
        ' whichever path the method takes.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
