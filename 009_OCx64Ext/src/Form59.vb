' Draws a one-year calendar for a year picked from 1900 to 2100, lists movable feast days beside
' it, and prints the drawing. Load fills the year list, applies theme and language, and calls
' calcYear. calcYear first has feierTage build the feast-day text in ftTemp, then paints twelve
' month grids onto a new bitmap shown in Leinwand; picking another year repeats this. A stored
' "cal" timestamp links program starts: Timer2 writes the current hour and minute while the form
' runs, Load quits at once when the stored value equals the current minute, and FormClosing
' removes it except after that early quit. Drucken runs the page setup and print dialogs, and the
' PrintPage handler scales the shown bitmap onto the page; each method except the year-change
' handler runs under On Error Resume Next, so a failing statement is skipped.
Imports System.Media, System.Drawing.Printing, System.Runtime.InteropServices, System.Drawing.Drawing2D, System.Globalization

Partial Public Class Form59
    ''' <summary>
    ''' Set to 1 by the first pass through FormClosing, so a nested pass raised by Application.Exit
    ''' returns before touching the timer or the stored timestamp again.
    ''' </summary>
    Dim quitNow
    ''' <summary>
    ''' Set to 1 only by Load when it quits on a matching stored timestamp; FormClosing reads it to
    ''' decide whether the "cal" setting is left alone or deleted.
    ''' </summary>
    Private lastTS0
    ''' <summary>
    ''' Both fields are String. lastTS keeps the last "HH:mm" that Timer2 wrote, so the setting is
    ''' written once per minute and not on every tick. ftTemp keeps the feast-day text built by
    ''' feierTage; calcYear draws it and must call feierTage before drawing.
    ''' </summary>
    Private lastTS, ftTemp As String
    Public Sub loadDesign()
        On Error Resume Next
        Dim col_R As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim col_G As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim col_B As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)
        Dim col_R0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", 38)
        Dim col_G0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", 38)
        Dim col_B0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", 42)
        Dim col_R1 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim col_G1 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim col_B1 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)
        Dim col_R3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim col_G3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim col_B3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)
    End Sub
    ''' <summary>
    ''' Closing this form ends the whole application. The clock timer stops, the stored timestamp is
    ''' removed unless Load quit early, and quitNow guards against the second pass that
    ''' Application.Exit causes.
    ''' </summary>
    Private Sub Form59_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono, Application.Exit raises this event again; the second pass ends here.
        If quitNow = 1 Then Exit Sub
        ' Stopped first so no further clock tick rewrites Label2 while the application is shutting
        ' down.
        Timer1.Enabled = False
        ' lastTS0 is 1 only after Load found a stored stamp equal to the current minute; that
        ' stamp is then left in place. On every other close it is deleted, so a new start within
        ' the same minute is not turned away by Load.
        If lastTS0 = 1 Then

        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "cal")
        End If
        ' Must be set before Application.Exit, because the nested FormClosing pass checks it at
        ' the top and returns.
        quitNow = 1
        Application.Exit()
    End Sub
    Private Sub Form59_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Uses the main form's icon so this window looks like part of the same program.
        Me.Icon = Form1.Icon
        ' Compares the stored "HH:mm" with the first five characters of TimeString. Example:
        ' stored "14:05", clock "14:05:37", Left gives "14:05", the values match and the form
        ' quits. Only hour and minute are stored, so the date plays no part in the match.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "cal", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            ' Opacity 0 keeps the form from being seen during the short time before
            ' Application.Exit takes effect.
            Me.Opacity = 0
            ' lastTS0 is already 1 here, so if FormClosing runs on this path it keeps the stored
            ' stamp; Exit Sub skips all remaining setup, including the timers.
            Application.Exit()
            Exit Sub
        End If

        ' Fills the list with every year from 1900 to 2100 inclusive, 201 entries, using a GoTo
        ' loop; this range is the same one the feierTage tables cover.
        ComboBox1.Items.Clear()
        Dim the_Years As Integer = 1900
Wieder:

        ComboBox1.Items.Add(the_Years.ToString)
        the_Years += 1
        If the_Years <= 2100 Then GoTo Wieder

        ' Preselects the current year, capped at 2100 so the text always names a year that is in
        ' the list.
        Dim sel_Item As String = Now.Year.ToString
        If Now.Year > 2100 Then sel_Item = "2100"
        ComboBox1.Text = sel_Item

        loadDesign()
        ' The theme colours must be set before calcYear, because calcYear clears its bitmap with
        ' Me.BackColor; drawing first would leave the old background inside the picture.
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            Leinwand.BackColor = Form60.BackColor
            ComboBox1.BackColor = Form60.BackColor
            ' All three link states get the same light colour so the print link stays readable on
            ' the themed background.
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        ' Draws the calendar for the preselected year; the year text is passed as a string and
        ' used as such by calcYear and feierTage.
        calcYear(ComboBox1.Text)

        ' With language "1" the captions switch to English; in every other case the captions set
        ' in the designer stay unchanged.
        If Form1.lang.Text = "1" Then
            Me.Text = "Calendar"
            Label1.Text = "Select year:"
            Label3.Text = "Without guarantee"

            LinkLabel1.Text = "Print"
        End If
        ' GetSetting returns a string and the comparison with 9 converts it; the default 8 gives
        ' the smaller fonts, and calcYear and its end step use the same threshold.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Label2.Font = New Font(Label2.Font.Name, 9) : Label3.Font = New Font(Label3.Font.Name, 9)
        Else
            Label2.Font = New Font(Label2.Font.Name, 8) : Label3.Font = New Font(Label3.Font.Name, 8)
        End If
        ' Label3 is made visible only while the stored flag is still 0 or absent; the flag is
        ' saved as 1 at once, so later opens leave Label3 as the designer set it.
        If GetSetting("Operation Center x64 Platform", "Settings", "Without_guarantee", 0) = 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Without_guarantee", 1)
            Label3.Visible = True
        End If
        ' Calls the resize handler directly so the controls are laid out once before the user ever
        ' resizes the window.
        Form59_Resize(Me, e)
        ' Starts the once-per-minute timestamp writer that Load of a later start compares against.
        Timer2.Enabled = True

        ' Timer3 runs once and moves focus to the year list after Load has returned.
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Rebuilds the whole year picture for year y on a fresh bitmap and swaps it into Leinwand.
    ''' Each month is drawn as five text layers at the same spot: weekday header, red Sunday header,
    ''' day numbers of Monday to Friday, day numbers of Saturday and Sunday in lighter grey, and the
    ''' month name above. Day layers use padded fixed-width text, so column alignment comes from
    ''' counting characters, not from pixel positions.
    ''' </summary>
    Public Sub calcYear(ByVal y As String)
        On Error Resume Next

        ' Must run before the drawing loop, because row 4 draws ftTemp, which feierTage fills for
        ' this year.
        feierTage(y)

        Dim Add_Days As Object
        Dim the_Sundays As Object

        ' The bitmap takes the size of the dpiMeasure control; Form59_Resize compares Leinwand
        ' against that same size to choose between centring and zooming.
        Dim bmp_annual = New Bitmap(dpiMeasure.Width, dpiMeasure.Height)

        Using canvas = Graphics.FromImage(bmp_annual)
            ' Clears the whole bitmap with the form's current back colour, which Load sets from
            ' the theme before the first call.
            canvas.Clear(Me.BackColor)
        End Using

        Dim the_Month As String = ""
        Dim the_color As Color = Color.FromArgb(96, 96, 96)
        Using g As Graphics = Graphics.FromImage(bmp_annual)
            ' The year number goes in the top-left corner in a large font, above all month blocks.
            g.DrawString(y, New Font("Arial", 32), New SolidBrush(the_color), 11, 5)
        End Using

        ' Row selects the layer: 0 weekday header, 1 Sunday header, 2 weekday numbers, 3 weekend
        ' numbers, 4 month name. Column is the month number 1 to 12.
        For Row As Integer = 0 To 4 ' Rows
            For Column As Integer = 1 To 12 ' Columns
                ' Starting with two line breaks puts the first week of rows 2 and 3 on the third
                ' text line, level with the line below the header and its blank line.
                the_Month = vbCrLf & vbCrLf
                If Form1.lang.Text = "1" Then
                    If Row = 0 Then
                        ' Each weekday cell is four characters wide, so six cells take 24
                        ' characters; the 24 spaces before the Sunday label in row 1 place it in
                        ' the seventh cell, and row 1 is drawn in red over the same spot.
                        the_Month = "MO  TU  WE  TH  FR  SA" & vbCrLf & vbCrLf
                    End If
                    If Row = 1 Then
                        the_Month = "                        SU" & vbCrLf & vbCrLf
                    End If
                Else
                    If Row = 0 Then
                        the_Month = "MO  DI  MI  DO  FR  SA" & vbCrLf & vbCrLf
                    End If
                    If Row = 1 Then
                        the_Month = "                        SO" & vbCrLf & vbCrLf
                    End If
                End If
                ' Rows 2 and 3 build the weeks of the month line by line, one four-character cell
                ' per day, ending each line on a Sunday.
                If Row >= 2 Then
                    Dim av_month As String = ""
                    ' Day numbers that do not exist in the month, such as 30.2, fail TryParseExact and
                    ' are skipped. The string is built day.month.year and parsed with that fixed
                    ' pattern, independent of the current culture.
                    For av_Day = 1 To 31
                        Dim dest_date As String = av_Day.ToString & "." & Column.ToString & "." & y
                        Dim dab As DateTime
                        If Date.TryParseExact(dest_date, "d.M.yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, dab) Then
                            ' Row 2 writes numbers only for Monday to Friday and leaves four
                            ' blanks for Saturday and Sunday (Weekday with vbSunday gives 1 for
                            ' Sunday and 7 for Saturday), so row 3 can fill those gaps in another
                            ' colour.
                            If Row = 2 Then
                                If Weekday(dab, vbSunday) = 7 Or Weekday(dab, vbSunday) = 1 Then
                                    av_month = av_month & "    "
                                Else
                                    Dim sp As String = ""
                                    ' A leading space widens one-digit days to two characters, so
                                    ' every cell is exactly four characters: " 5  " or "15  ".
                                    If av_Day < 10 Then sp = " "
                                    av_month = av_month & sp & av_Day.ToString & "  "
                                End If
                            Else
                                ' Row 3 is the mirror of row 2: numbers only on Saturday and
                                ' Sunday, blanks on weekdays, so both layers line up when drawn at
                                ' the same position. Row 4 also runs this branch, but its text is
                                ' replaced by the month name further down.
                                If Weekday(dab, vbSunday) = 7 Or Weekday(dab, vbSunday) = 1 Then
                                    Dim sp As String = ""
                                    If av_Day < 10 Then sp = " "
                                    av_month = av_month & sp & av_Day.ToString & "  "
                                Else
                                    av_month = av_month & "    "
                                End If
                            End If
                            ' A Sunday closes the week. A short first week is padded on the left
                            ' to 28 characters, seven cells of four. Example: a month starting on
                            ' a Wednesday ends its first row-2 line after five cells, 20
                            ' characters, and gets 8 leading spaces, which leave Monday and
                            ' Tuesday empty.
                            If Weekday(dab, vbSunday) = 1 Then
                                If Len(av_month) < 28 Then av_month = Space(28 - Len(av_month)) & av_month
                                the_Month = the_Month & av_month & vbCrLf & vbCrLf
                                av_month = ""
                            End If
                        End If
                    Next
                    ' Appends the last, unfinished week; it starts on a Monday, so it needs no
                    ' padding and stays left-aligned.
                    the_Month = the_Month & av_month & vbCrLf & vbCrLf
                    av_month = ""
                End If
                ' The twelve months form a block of three columns and four rows. Add_Days is the x
                ' position and the_Sundays the y position: x = 20 plus dpiMeasure2.Width times
                ' (month - 1) Mod 3, y = 5 plus dpiMeasure2.Height times (month - 1) \ 3, plus
                ' Fix(dpiMeasure3.Height * 1.8). Example: month 8 lands in the middle column of
                ' the third row.
                If Column = 1 Then
                    Add_Days = 20
                    the_Sundays = 5 + Fix(dpiMeasure3.Height * 1.8)
                End If
                If Column = 2 Then
                    Add_Days = 20 + dpiMeasure2.Width
                    the_Sundays = 5 + Fix(dpiMeasure3.Height * 1.8)
                End If
                If Column = 3 Then
                    Add_Days = 20 + dpiMeasure2.Width * 2
                    the_Sundays = 5 + Fix(dpiMeasure3.Height * 1.8)
                End If

                If Column = 4 Then
                    Add_Days = 20
                    the_Sundays = 5 + dpiMeasure2.Height + Fix(dpiMeasure3.Height * 1.8)
                End If
                If Column = 5 Then
                    Add_Days = 20 + dpiMeasure2.Width
                    the_Sundays = 5 + dpiMeasure2.Height + Fix(dpiMeasure3.Height * 1.8)
                End If
                If Column = 6 Then
                    Add_Days = 20 + dpiMeasure2.Width * 2
                    the_Sundays = 5 + dpiMeasure2.Height + Fix(dpiMeasure3.Height * 1.8)
                End If

                If Column = 7 Then
                    Add_Days = 20
                    the_Sundays = 5 + dpiMeasure2.Height * 2 + Fix(dpiMeasure3.Height * 1.8)
                End If
                If Column = 8 Then
                    Add_Days = 20 + dpiMeasure2.Width
                    the_Sundays = 5 + dpiMeasure2.Height * 2 + Fix(dpiMeasure3.Height * 1.8)
                End If
                If Column = 9 Then
                    Add_Days = 20 + dpiMeasure2.Width * 2
                    the_Sundays = 5 + dpiMeasure2.Height * 2 + Fix(dpiMeasure3.Height * 1.8)
                End If

                If Column = 10 Then
                    Add_Days = 20
                    the_Sundays = 5 + dpiMeasure2.Height * 3 + Fix(dpiMeasure3.Height * 1.8)
                End If
                If Column = 11 Then
                    Add_Days = 20 + dpiMeasure2.Width
                    the_Sundays = 5 + dpiMeasure2.Height * 3 + Fix(dpiMeasure3.Height * 1.8)
                End If
                If Column = 12 Then
                    Add_Days = 20 + dpiMeasure2.Width * 2
                    the_Sundays = 5 + dpiMeasure2.Height * 3 + Fix(dpiMeasure3.Height * 1.8)
                End If
                ' Rows 0 to 3 move down by one dpiMeasure3 height; the month name in row 4 keeps
                ' the base y and moves 2 pixels left, so it sits as a title above its grid.
                If Row < 4 Then
                    the_Sundays = the_Sundays + dpiMeasure3.Height
                Else
                    Add_Days = Add_Days - 2
                End If

                ' Row 4 replaces the text with the month name, in English for language "1" and in
                ' German in every other case.
                If Row = 4 Then
                    If Form1.lang.Text = "1" Then
                        If Column = 1 Then the_Month = "January"
                        If Column = 2 Then the_Month = "February"
                        If Column = 3 Then the_Month = "March"
                        If Column = 4 Then the_Month = "April"
                        If Column = 5 Then the_Month = "May"
                        If Column = 6 Then the_Month = "June"
                        If Column = 7 Then the_Month = "July"
                        If Column = 8 Then the_Month = "August"
                        If Column = 9 Then the_Month = "September"
                        If Column = 10 Then the_Month = "October"
                        If Column = 11 Then the_Month = "November"
                        If Column = 12 Then the_Month = "December"
                    Else
                        If Column = 1 Then the_Month = "Januar"
                        If Column = 2 Then the_Month = "Februar"
                        If Column = 3 Then the_Month = "März"
                        If Column = 4 Then the_Month = "April"
                        If Column = 5 Then the_Month = "Mai"
                        If Column = 6 Then the_Month = "Juni"
                        If Column = 7 Then the_Month = "Juli"
                        If Column = 8 Then the_Month = "August"
                        If Column = 9 Then the_Month = "September"
                        If Column = 10 Then the_Month = "Oktober"
                        If Column = 11 Then the_Month = "November"
                        If Column = 12 Then the_Month = "Dezember"
                    End If
                End If

                Using g As Graphics = Graphics.FromImage(bmp_annual)
                    ' Lucida Console is a fixed-width font; the space padding and four-character
                    ' cells above only line up because every character has the same width.
                    If Row = 0 Then g.DrawString(the_Month, New Font("Lucida Console", 7, FontStyle.Bold), New SolidBrush(the_color), Add_Days, the_Sundays)
                    ' The Sunday header layer is the only part drawn in red.
                    If Row = 1 Then g.DrawString(the_Month, New Font("Lucida Console", 7, FontStyle.Bold), New SolidBrush(Color.Red), Add_Days, the_Sundays)
                    If Row = 2 Then
                        g.DrawString(the_Month, New Font("Lucida Console", 7, FontStyle.Bold), New SolidBrush(the_color), Add_Days, the_Sundays)
                    End If
                    ' Weekend numbers use a lighter grey than the weekday numbers of row 2, which
                    ' share the same position.
                    If Row = 3 Then g.DrawString(the_Month, New Font("Lucida Console", 7, FontStyle.Bold), New SolidBrush(Color.FromArgb(160, 160, 160)), Add_Days, the_Sundays)
                    If Row = 4 Then
                        g.DrawString(the_Month, New Font("Arial", 11, FontStyle.Bold), New SolidBrush(the_color), Add_Days, the_Sundays)
                    End If
                    ' The feast-day text is placed to the right of the three month columns, at
                    ' 3.25 times dpiMeasure2.Width, and is drawn on each row-4 pass; the font size
                    ' follows the same Font_Size threshold as Load.
                    If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                        If Row = 4 Then
                            g.DrawString(ftTemp, New Font("Microsoft Sans Serif", 11, FontStyle.Regular), New SolidBrush(Color.FromArgb(96, 96, 96)), Fix(dpiMeasure2.Width * 3.25), 5 + Fix(dpiMeasure3.Height * 2.7))
                        End If
                    Else
                        If Row = 4 Then
                            g.DrawString(ftTemp, New Font("Microsoft Sans Serif", 10, FontStyle.Regular), New SolidBrush(Color.FromArgb(96, 96, 96)), Fix(dpiMeasure2.Width * 3.25), 5 + Fix(dpiMeasure3.Height * 2.7))
                        End If
                    End If
                End Using
            Next
        Next

        ' The new bitmap is assigned before the old one is disposed, so Leinwand never holds a
        ' disposed image when it paints.
        Dim old_Image As Image = Leinwand.Image
        Leinwand.Image = bmp_annual
        If old_Image IsNot Nothing Then old_Image.Dispose()

        ' Resets Label2's font size with the same threshold as Load, so it matches after each
        ' redraw.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Label2.Font = New Font(Label2.Font.Name, 9)
        Else
            Label2.Font = New Font(Label2.Font.Name, 8)
        End If

    End Sub
    ''' <summary>
    ''' Looks up two dates for year y from built-in tables and derives the other feast days from
    ''' them by adding day offsets, then writes all twelve labelled dates into ftTemp. Both tables
    ''' have an entry for each year from 1900 to 2100, which is the range of the year list.
    ''' </summary>
    Public Sub feierTage(ByVal y As String)
        On Error Resume Next
        Dim the_Easter As String
        ' Entries are month first, "MM.dd.yyyy"; the derived date labelled Easter Sunday is this
        ' date unchanged. Example: 2024 gives "03.31.2024", the 31st of March.
        If y = "1900" Then the_Easter = "04.15.1900"
        If y = "1901" Then the_Easter = "04.07.1901"
        If y = "1902" Then the_Easter = "03.30.1902"
        If y = "1903" Then the_Easter = "04.12.1903"
        If y = "1904" Then the_Easter = "04.03.1904"
        If y = "1905" Then the_Easter = "04.23.1905"
        If y = "1906" Then the_Easter = "04.15.1906"
        If y = "1907" Then the_Easter = "03.31.1907"
        If y = "1908" Then the_Easter = "04.19.1908"
        If y = "1909" Then the_Easter = "04.11.1909"
        If y = "1910" Then the_Easter = "03.27.1910"
        If y = "1911" Then the_Easter = "04.16.1911"
        If y = "1912" Then the_Easter = "04.07.1912"
        If y = "1913" Then the_Easter = "03.23.1913"
        If y = "1914" Then the_Easter = "04.12.1914"
        If y = "1915" Then the_Easter = "04.04.1915"
        If y = "1916" Then the_Easter = "04.23.1916"
        If y = "1917" Then the_Easter = "04.08.1917"
        If y = "1918" Then the_Easter = "03.31.1918"
        If y = "1919" Then the_Easter = "04.20.1919"
        If y = "1920" Then the_Easter = "04.04.1920"
        If y = "1921" Then the_Easter = "03.27.1921"
        If y = "1922" Then the_Easter = "04.16.1922"
        If y = "1923" Then the_Easter = "04.01.1923"
        If y = "1924" Then the_Easter = "04.20.1924"
        If y = "1925" Then the_Easter = "04.12.1925"
        If y = "1926" Then the_Easter = "04.04.1926"
        If y = "1927" Then the_Easter = "04.17.1927"
        If y = "1928" Then the_Easter = "04.08.1928"
        If y = "1929" Then the_Easter = "03.31.1929"
        If y = "1930" Then the_Easter = "04.20.1930"
        If y = "1931" Then the_Easter = "04.05.1931"
        If y = "1932" Then the_Easter = "03.27.1932"
        If y = "1933" Then the_Easter = "04.16.1933"
        If y = "1934" Then the_Easter = "04.01.1934"
        If y = "1935" Then the_Easter = "04.21.1935"
        If y = "1936" Then the_Easter = "04.12.1936"
        If y = "1937" Then the_Easter = "03.28.1937"
        If y = "1938" Then the_Easter = "04.17.1938"
        If y = "1939" Then the_Easter = "04.09.1939"
        If y = "1940" Then the_Easter = "03.24.1940"
        If y = "1941" Then the_Easter = "04.13.1941"
        If y = "1942" Then the_Easter = "04.05.1942"
        If y = "1943" Then the_Easter = "04.25.1943"
        If y = "1944" Then the_Easter = "04.09.1944"
        If y = "1945" Then the_Easter = "04.01.1945"
        If y = "1946" Then the_Easter = "04.21.1946"
        If y = "1947" Then the_Easter = "04.06.1947"
        If y = "1948" Then the_Easter = "03.28.1948"
        If y = "1949" Then the_Easter = "04.17.1949"
        If y = "1950" Then the_Easter = "04.09.1950"
        If y = "1951" Then the_Easter = "03.25.1951"
        If y = "1952" Then the_Easter = "04.13.1952"
        If y = "1953" Then the_Easter = "04.05.1953"
        If y = "1954" Then the_Easter = "04.18.1954"
        If y = "1955" Then the_Easter = "04.10.1955"
        If y = "1956" Then the_Easter = "04.01.1956"
        If y = "1957" Then the_Easter = "04.21.1957"
        If y = "1958" Then the_Easter = "04.06.1958"
        If y = "1959" Then the_Easter = "03.29.1959"
        If y = "1960" Then the_Easter = "04.17.1960"
        If y = "1961" Then the_Easter = "04.02.1961"
        If y = "1962" Then the_Easter = "04.22.1962"
        If y = "1963" Then the_Easter = "04.14.1963"
        If y = "1964" Then the_Easter = "03.29.1964"
        If y = "1965" Then the_Easter = "04.18.1965"
        If y = "1966" Then the_Easter = "04.10.1966"
        If y = "1967" Then the_Easter = "03.26.1967"
        If y = "1968" Then the_Easter = "04.14.1968"
        If y = "1969" Then the_Easter = "04.06.1969"
        If y = "1970" Then the_Easter = "03.29.1970"
        If y = "1971" Then the_Easter = "04.11.1971"
        If y = "1972" Then the_Easter = "04.02.1972"
        If y = "1973" Then the_Easter = "04.22.1973"
        If y = "1974" Then the_Easter = "04.14.1974"
        If y = "1975" Then the_Easter = "03.30.1975"
        If y = "1976" Then the_Easter = "04.18.1976"
        If y = "1977" Then the_Easter = "04.10.1977"
        If y = "1978" Then the_Easter = "03.26.1978"
        If y = "1979" Then the_Easter = "04.15.1979"
        If y = "1980" Then the_Easter = "04.06.1980"
        If y = "1981" Then the_Easter = "04.19.1981"
        If y = "1982" Then the_Easter = "04.11.1982"
        If y = "1983" Then the_Easter = "04.03.1983"
        If y = "1984" Then the_Easter = "04.22.1984"
        If y = "1985" Then the_Easter = "04.07.1985"
        If y = "1986" Then the_Easter = "03.30.1986"
        If y = "1987" Then the_Easter = "04.19.1987"
        If y = "1988" Then the_Easter = "04.03.1988"
        If y = "1989" Then the_Easter = "03.26.1989"
        If y = "1990" Then the_Easter = "04.15.1990"
        If y = "1991" Then the_Easter = "03.31.1991"
        If y = "1992" Then the_Easter = "04.19.1992"
        If y = "1993" Then the_Easter = "04.11.1993"
        If y = "1994" Then the_Easter = "04.03.1994"
        If y = "1995" Then the_Easter = "04.16.1995"
        If y = "1996" Then the_Easter = "04.07.1996"
        If y = "1997" Then the_Easter = "03.30.1997"
        If y = "1998" Then the_Easter = "04.12.1998"
        If y = "1999" Then the_Easter = "04.04.1999"
        If y = "2000" Then the_Easter = "04.23.2000"
        If y = "2001" Then the_Easter = "04.15.2001"
        If y = "2002" Then the_Easter = "03.31.2002"
        If y = "2003" Then the_Easter = "04.20.2003"
        If y = "2004" Then the_Easter = "04.11.2004"
        If y = "2005" Then the_Easter = "03.27.2005"
        If y = "2006" Then the_Easter = "04.16.2006"
        If y = "2007" Then the_Easter = "04.08.2007"
        If y = "2008" Then the_Easter = "03.23.2008"
        If y = "2009" Then the_Easter = "04.12.2009"
        If y = "2010" Then the_Easter = "04.04.2010"
        If y = "2011" Then the_Easter = "04.24.2011"
        If y = "2012" Then the_Easter = "04.08.2012"
        If y = "2013" Then the_Easter = "03.31.2013"
        If y = "2014" Then the_Easter = "04.20.2014"
        If y = "2015" Then the_Easter = "04.05.2015"
        If y = "2016" Then the_Easter = "03.27.2016"
        If y = "2017" Then the_Easter = "04.16.2017"
        If y = "2018" Then the_Easter = "04.01.2018"
        If y = "2019" Then the_Easter = "04.21.2019"
        If y = "2020" Then the_Easter = "04.12.2020"
        If y = "2021" Then the_Easter = "04.04.2021"
        If y = "2022" Then the_Easter = "04.17.2022"
        If y = "2023" Then the_Easter = "04.09.2023"
        If y = "2024" Then the_Easter = "03.31.2024"
        If y = "2025" Then the_Easter = "04.20.2025"
        If y = "2026" Then the_Easter = "04.05.2026"
        If y = "2027" Then the_Easter = "03.28.2027"
        If y = "2028" Then the_Easter = "04.16.2028"
        If y = "2029" Then the_Easter = "04.01.2029"
        If y = "2030" Then the_Easter = "04.21.2030"
        If y = "2031" Then the_Easter = "04.13.2031"
        If y = "2032" Then the_Easter = "03.28.2032"
        If y = "2033" Then the_Easter = "04.17.2033"
        If y = "2034" Then the_Easter = "04.09.2034"
        If y = "2035" Then the_Easter = "03.25.2035"
        If y = "2036" Then the_Easter = "04.13.2036"
        If y = "2037" Then the_Easter = "04.05.2037"
        If y = "2038" Then the_Easter = "04.25.2038"
        If y = "2039" Then the_Easter = "04.10.2039"
        If y = "2040" Then the_Easter = "04.01.2040"
        If y = "2041" Then the_Easter = "04.21.2041"
        If y = "2042" Then the_Easter = "04.06.2042"
        If y = "2043" Then the_Easter = "03.29.2043"
        If y = "2044" Then the_Easter = "04.17.2044"
        If y = "2045" Then the_Easter = "04.09.2045"
        If y = "2046" Then the_Easter = "03.25.2046"
        If y = "2047" Then the_Easter = "04.14.2047"
        If y = "2048" Then the_Easter = "04.05.2048"
        If y = "2049" Then the_Easter = "04.18.2049"
        If y = "2050" Then the_Easter = "04.10.2050"
        If y = "2051" Then the_Easter = "04.02.2051"
        If y = "2052" Then the_Easter = "04.21.2052"
        If y = "2053" Then the_Easter = "04.06.2053"
        If y = "2054" Then the_Easter = "03.29.2054"
        If y = "2055" Then the_Easter = "04.18.2055"
        If y = "2056" Then the_Easter = "04.02.2056"
        If y = "2057" Then the_Easter = "04.22.2057"
        If y = "2058" Then the_Easter = "04.14.2058"
        If y = "2059" Then the_Easter = "03.30.2059"
        If y = "2060" Then the_Easter = "04.18.2060"
        If y = "2061" Then the_Easter = "04.10.2061"
        If y = "2062" Then the_Easter = "03.26.2062"
        If y = "2063" Then the_Easter = "04.15.2063"
        If y = "2064" Then the_Easter = "04.06.2064"
        If y = "2065" Then the_Easter = "03.29.2065"
        If y = "2066" Then the_Easter = "04.11.2066"
        If y = "2067" Then the_Easter = "04.03.2067"
        If y = "2068" Then the_Easter = "04.22.2068"
        If y = "2069" Then the_Easter = "04.14.2069"
        If y = "2070" Then the_Easter = "03.30.2070"
        If y = "2071" Then the_Easter = "04.19.2071"
        If y = "2072" Then the_Easter = "04.10.2072"
        If y = "2073" Then the_Easter = "03.26.2073"
        If y = "2074" Then the_Easter = "04.15.2074"
        If y = "2075" Then the_Easter = "04.07.2075"
        If y = "2076" Then the_Easter = "04.19.2076"
        If y = "2077" Then the_Easter = "04.11.2077"
        If y = "2078" Then the_Easter = "04.03.2078"
        If y = "2079" Then the_Easter = "04.23.2079"
        If y = "2080" Then the_Easter = "04.07.2080"
        If y = "2081" Then the_Easter = "03.30.2081"
        If y = "2082" Then the_Easter = "04.19.2082"
        If y = "2083" Then the_Easter = "04.04.2083"
        If y = "2084" Then the_Easter = "03.26.2084"
        If y = "2085" Then the_Easter = "04.15.2085"
        If y = "2086" Then the_Easter = "03.31.2086"
        If y = "2087" Then the_Easter = "04.20.2087"
        If y = "2088" Then the_Easter = "04.11.2088"
        If y = "2089" Then the_Easter = "04.03.2089"
        If y = "2090" Then the_Easter = "04.16.2090"
        If y = "2091" Then the_Easter = "04.08.2091"
        If y = "2092" Then the_Easter = "03.30.2092"
        If y = "2093" Then the_Easter = "04.12.2093"
        If y = "2094" Then the_Easter = "04.04.2094"
        If y = "2095" Then the_Easter = "04.24.2095"
        If y = "2096" Then the_Easter = "04.15.2096"
        If y = "2097" Then the_Easter = "03.31.2097"
        If y = "2098" Then the_Easter = "04.20.2098"
        If y = "2099" Then the_Easter = "04.12.2099"
        If y = "2100" Then the_Easter = "03.28.2100"

        ' Also month first; this date is used unchanged as the first Sunday of Advent, and the
        ' other three Advent Sundays follow at 7-day steps. Example: 2024 gives "12.01.2024", the
        ' 1st of December.
        Dim xmasEve As String
        If y = "1900" Then xmasEve = "12.02.1900"
        If y = "1901" Then xmasEve = "12.01.1901"
        If y = "1902" Then xmasEve = "11.30.1902"
        If y = "1903" Then xmasEve = "11.29.1903"
        If y = "1904" Then xmasEve = "11.27.1904"
        If y = "1905" Then xmasEve = "12.03.1905"
        If y = "1906" Then xmasEve = "12.02.1906"
        If y = "1907" Then xmasEve = "12.01.1907"
        If y = "1908" Then xmasEve = "11.29.1908"
        If y = "1909" Then xmasEve = "11.28.1909"
        If y = "1910" Then xmasEve = "11.27.1910"
        If y = "1911" Then xmasEve = "12.03.1911"
        If y = "1912" Then xmasEve = "12.01.1912"
        If y = "1913" Then xmasEve = "11.30.1913"
        If y = "1914" Then xmasEve = "11.29.1914"
        If y = "1915" Then xmasEve = "11.28.1915"
        If y = "1916" Then xmasEve = "12.03.1916"
        If y = "1917" Then xmasEve = "12.02.1917"
        If y = "1918" Then xmasEve = "12.01.1918"
        If y = "1919" Then xmasEve = "11.30.1919"
        If y = "1920" Then xmasEve = "11.28.1920"
        If y = "1921" Then xmasEve = "11.27.1921"
        If y = "1922" Then xmasEve = "12.03.1922"
        If y = "1923" Then xmasEve = "12.02.1923"
        If y = "1924" Then xmasEve = "11.30.1924"
        If y = "1925" Then xmasEve = "11.29.1925"
        If y = "1926" Then xmasEve = "11.28.1926"
        If y = "1927" Then xmasEve = "11.27.1927"
        If y = "1928" Then xmasEve = "12.02.1928"
        If y = "1929" Then xmasEve = "12.01.1929"
        If y = "1930" Then xmasEve = "11.30.1930"
        If y = "1931" Then xmasEve = "11.29.1931"
        If y = "1932" Then xmasEve = "11.27.1932"
        If y = "1933" Then xmasEve = "12.03.1933"
        If y = "1934" Then xmasEve = "12.02.1934"
        If y = "1935" Then xmasEve = "12.01.1935"
        If y = "1936" Then xmasEve = "11.29.1936"
        If y = "1937" Then xmasEve = "11.28.1937"
        If y = "1938" Then xmasEve = "11.27.1938"
        If y = "1939" Then xmasEve = "12.03.1939"
        If y = "1940" Then xmasEve = "12.01.1940"
        If y = "1941" Then xmasEve = "11.30.1941"
        If y = "1942" Then xmasEve = "11.29.1942"
        If y = "1943" Then xmasEve = "11.28.1943"
        If y = "1944" Then xmasEve = "12.03.1944"
        If y = "1945" Then xmasEve = "12.02.1945"
        If y = "1946" Then xmasEve = "12.01.1946"
        If y = "1947" Then xmasEve = "11.30.1947"
        If y = "1948" Then xmasEve = "11.28.1948"
        If y = "1949" Then xmasEve = "11.27.1949"
        If y = "1950" Then xmasEve = "12.03.1950"
        If y = "1951" Then xmasEve = "12.02.1951"
        If y = "1952" Then xmasEve = "11.30.1952"
        If y = "1953" Then xmasEve = "11.29.1953"
        If y = "1954" Then xmasEve = "11.28.1954"
        If y = "1955" Then xmasEve = "11.27.1955"
        If y = "1956" Then xmasEve = "12.02.1956"
        If y = "1957" Then xmasEve = "12.01.1957"
        If y = "1958" Then xmasEve = "11.30.1958"
        If y = "1959" Then xmasEve = "11.29.1959"
        If y = "1960" Then xmasEve = "11.27.1960"
        If y = "1961" Then xmasEve = "12.03.1961"
        If y = "1962" Then xmasEve = "12.02.1962"
        If y = "1963" Then xmasEve = "12.01.1963"
        If y = "1964" Then xmasEve = "11.29.1964"
        If y = "1965" Then xmasEve = "11.28.1965"
        If y = "1966" Then xmasEve = "11.27.1966"
        If y = "1967" Then xmasEve = "12.03.1967"
        If y = "1968" Then xmasEve = "12.01.1968"
        If y = "1969" Then xmasEve = "11.30.1969"
        If y = "1970" Then xmasEve = "11.29.1970"
        If y = "1971" Then xmasEve = "11.28.1971"
        If y = "1972" Then xmasEve = "12.03.1972"
        If y = "1973" Then xmasEve = "12.02.1973"
        If y = "1974" Then xmasEve = "12.01.1974"
        If y = "1975" Then xmasEve = "11.30.1975"
        If y = "1976" Then xmasEve = "11.28.1976"
        If y = "1977" Then xmasEve = "11.27.1977"
        If y = "1978" Then xmasEve = "12.03.1978"
        If y = "1979" Then xmasEve = "12.02.1979"
        If y = "1980" Then xmasEve = "11.30.1980"
        If y = "1981" Then xmasEve = "11.29.1981"
        If y = "1982" Then xmasEve = "11.28.1982"
        If y = "1983" Then xmasEve = "11.27.1983"
        If y = "1984" Then xmasEve = "12.02.1984"
        If y = "1985" Then xmasEve = "12.01.1985"
        If y = "1986" Then xmasEve = "11.30.1986"
        If y = "1987" Then xmasEve = "11.29.1987"
        If y = "1988" Then xmasEve = "11.27.1988"
        If y = "1989" Then xmasEve = "12.03.1989"
        If y = "1990" Then xmasEve = "12.02.1990"
        If y = "1991" Then xmasEve = "12.01.1991"
        If y = "1992" Then xmasEve = "11.29.1992"
        If y = "1993" Then xmasEve = "11.28.1993"
        If y = "1994" Then xmasEve = "11.27.1994"
        If y = "1995" Then xmasEve = "12.03.1995"
        If y = "1996" Then xmasEve = "12.01.1996"
        If y = "1997" Then xmasEve = "11.30.1997"
        If y = "1998" Then xmasEve = "11.29.1998"
        If y = "1999" Then xmasEve = "11.28.1999"
        If y = "2000" Then xmasEve = "12.03.2000"
        If y = "2001" Then xmasEve = "12.02.2001"
        If y = "2002" Then xmasEve = "12.01.2002"
        If y = "2003" Then xmasEve = "11.30.2003"
        If y = "2004" Then xmasEve = "11.28.2004"
        If y = "2005" Then xmasEve = "11.27.2005"
        If y = "2006" Then xmasEve = "12.03.2006"
        If y = "2007" Then xmasEve = "12.02.2007"
        If y = "2008" Then xmasEve = "11.30.2008"
        If y = "2009" Then xmasEve = "11.29.2009"
        If y = "2010" Then xmasEve = "11.28.2010"
        If y = "2011" Then xmasEve = "11.27.2011"
        If y = "2012" Then xmasEve = "12.02.2012"
        If y = "2013" Then xmasEve = "12.01.2013"
        If y = "2014" Then xmasEve = "11.30.2014"
        If y = "2015" Then xmasEve = "11.29.2015"
        If y = "2016" Then xmasEve = "11.27.2016"
        If y = "2017" Then xmasEve = "12.03.2017"
        If y = "2018" Then xmasEve = "12.02.2018"
        If y = "2019" Then xmasEve = "12.01.2019"
        If y = "2020" Then xmasEve = "11.29.2020"
        If y = "2021" Then xmasEve = "11.28.2021"
        If y = "2022" Then xmasEve = "11.27.2022"
        If y = "2023" Then xmasEve = "12.03.2023"
        If y = "2024" Then xmasEve = "12.01.2024"
        If y = "2025" Then xmasEve = "11.30.2025"
        If y = "2026" Then xmasEve = "11.29.2026"
        If y = "2027" Then xmasEve = "11.28.2027"
        If y = "2028" Then xmasEve = "12.03.2028"
        If y = "2029" Then xmasEve = "12.02.2029"
        If y = "2030" Then xmasEve = "12.01.2030"
        If y = "2031" Then xmasEve = "11.30.2031"
        If y = "2032" Then xmasEve = "11.28.2032"
        If y = "2033" Then xmasEve = "11.27.2033"
        If y = "2034" Then xmasEve = "12.03.2034"
        If y = "2035" Then xmasEve = "12.02.2035"
        If y = "2036" Then xmasEve = "11.30.2036"
        If y = "2037" Then xmasEve = "11.29.2037"
        If y = "2038" Then xmasEve = "11.28.2038"
        If y = "2039" Then xmasEve = "11.27.2039"
        If y = "2040" Then xmasEve = "12.02.2040"
        If y = "2041" Then xmasEve = "12.01.2041"
        If y = "2042" Then xmasEve = "11.30.2042"
        If y = "2043" Then xmasEve = "11.29.2043"
        If y = "2044" Then xmasEve = "11.27.2044"
        If y = "2045" Then xmasEve = "12.03.2045"
        If y = "2046" Then xmasEve = "12.02.2046"
        If y = "2047" Then xmasEve = "12.01.2047"
        If y = "2048" Then xmasEve = "11.29.2048"
        If y = "2049" Then xmasEve = "11.28.2049"
        If y = "2050" Then xmasEve = "11.27.2050"
        If y = "2051" Then xmasEve = "12.03.2051"
        If y = "2052" Then xmasEve = "12.01.2052"
        If y = "2053" Then xmasEve = "11.30.2053"
        If y = "2054" Then xmasEve = "11.29.2054"
        If y = "2055" Then xmasEve = "11.28.2055"
        If y = "2056" Then xmasEve = "12.03.2056"
        If y = "2057" Then xmasEve = "12.02.2057"
        If y = "2058" Then xmasEve = "12.01.2058"
        If y = "2059" Then xmasEve = "11.30.2059"
        If y = "2060" Then xmasEve = "11.28.2060"
        If y = "2061" Then xmasEve = "11.27.2061"
        If y = "2062" Then xmasEve = "12.03.2062"
        If y = "2063" Then xmasEve = "12.02.2063"
        If y = "2064" Then xmasEve = "11.30.2064"
        If y = "2065" Then xmasEve = "11.29.2065"
        If y = "2066" Then xmasEve = "11.28.2066"
        If y = "2067" Then xmasEve = "11.27.2067"
        If y = "2068" Then xmasEve = "12.02.2068"
        If y = "2069" Then xmasEve = "12.01.2069"
        If y = "2070" Then xmasEve = "11.30.2070"
        If y = "2071" Then xmasEve = "11.29.2071"
        If y = "2072" Then xmasEve = "11.27.2072"
        If y = "2073" Then xmasEve = "12.03.2073"
        If y = "2074" Then xmasEve = "12.02.2074"
        If y = "2075" Then xmasEve = "12.01.2075"
        If y = "2076" Then xmasEve = "11.29.2076"
        If y = "2077" Then xmasEve = "11.28.2077"
        If y = "2078" Then xmasEve = "11.27.2078"
        If y = "2079" Then xmasEve = "12.03.2079"
        If y = "2080" Then xmasEve = "12.01.2080"
        If y = "2081" Then xmasEve = "11.30.2081"
        If y = "2082" Then xmasEve = "11.29.2082"
        If y = "2083" Then xmasEve = "11.28.2083"
        If y = "2084" Then xmasEve = "12.03.2084"
        If y = "2085" Then xmasEve = "12.02.2085"
        If y = "2086" Then xmasEve = "12.01.2086"
        If y = "2087" Then xmasEve = "11.30.2087"
        If y = "2088" Then xmasEve = "11.28.2088"
        If y = "2089" Then xmasEve = "11.27.2089"
        If y = "2090" Then xmasEve = "12.03.2090"
        If y = "2091" Then xmasEve = "12.02.2091"
        If y = "2092" Then xmasEve = "11.30.2092"
        If y = "2093" Then xmasEve = "11.29.2093"
        If y = "2094" Then xmasEve = "11.28.2094"
        If y = "2095" Then xmasEve = "11.27.2095"
        If y = "2096" Then xmasEve = "12.02.2096"
        If y = "2097" Then xmasEve = "12.01.2097"
        If y = "2098" Then xmasEve = "11.30.2098"
        If y = "2099" Then xmasEve = "11.29.2099"
        If y = "2100" Then xmasEve = "11.28.2100"

        Dim dd, dv As String
        Dim full_Date As Integer
        ' Reorders the month-first entry to day first: "04.15.1900" becomes "15.04.1900".
        ' Date.ParseExact then reads it with the fixed day-first pattern.
        dd = Strings.Right(Strings.Left(the_Easter, 5), 2) & "." & Strings.Left(the_Easter, 2) & "." & Strings.Right(the_Easter, 4)
        ' Same reordering as above but with hyphens: "12.01.2024" becomes "01-12-2024", matching
        ' the "dd-MM-yyyy" pattern used below.
        dv = Strings.Right(Strings.Left(xmasEve, 5), 2) & "-" & Strings.Left(xmasEve, 2) & "-" & Strings.Right(xmasEve, 4)
        '''Negativer Tag - 2 = Freitag (Karfreitag)
        '''Negativer Tag + 1 = Montag (Lundi de Pâques)
        '''Negativer Tag + 39 = Donnerstag (Christi Himmelfahrt)
        '''Negativer Tag + 49 = Sonntag (Pentecôte)

        Dim akartfreitag As Date = Date.ParseExact(dd, "dd.MM.yyyy", CultureInfo.InvariantCulture)
        ' All eight variables start from the same parsed date; each is then moved by its own
        ' offset, and aostersonntag keeps the date as parsed.
        Dim aostersonntag As Date = Date.ParseExact(dd, "dd.MM.yyyy", CultureInfo.InvariantCulture)
        Dim aostermontag As Date = Date.ParseExact(dd, "dd.MM.yyyy", CultureInfo.InvariantCulture)
        Dim aauffahrt As Date = Date.ParseExact(dd, "dd.MM.yyyy", CultureInfo.InvariantCulture)
        Dim apfingstsonntag As Date = Date.ParseExact(dd, "dd.MM.yyyy", CultureInfo.InvariantCulture)
        Dim apfingstmontag As Date = Date.ParseExact(dd, "dd.MM.yyyy", CultureInfo.InvariantCulture)
        Dim afronleichnam As Date = Date.ParseExact(dd, "dd.MM.yyyy", CultureInfo.InvariantCulture)
        Dim doSunday As Date = Date.ParseExact(dd, "dd.MM.yyyy", CultureInfo.InvariantCulture)

        ' Worked for 2024 with a base of 31.03.2024: minus 2 gives 29.03.2024, plus 1 gives
        ' 01.04.2024, plus 39 gives 09.05.2024, plus 49 gives 19.05.2024.
        akartfreitag = akartfreitag.AddDays(-2)

        aostermontag = aostermontag.AddDays(1)
        aauffahrt = aauffahrt.AddDays(39)
        apfingstsonntag = apfingstsonntag.AddDays(49)
        apfingstmontag = apfingstmontag.AddDays(50)
        ' Plus 50 gives 20.05.2024 and plus 60 gives 30.05.2024, the date labelled Corpus Christi.
        afronleichnam = afronleichnam.AddDays(60)

        Dim aadvent1 As Date = Date.ParseExact(dv, "dd-MM-yyyy", CultureInfo.InvariantCulture)
        Dim aadvent2 As Date = Date.ParseExact(dv, "dd-MM-yyyy", CultureInfo.InvariantCulture)
        Dim aadvent3 As Date = Date.ParseExact(dv, "dd-MM-yyyy", CultureInfo.InvariantCulture)
        Dim aadvent4 As Date = Date.ParseExact(dv, "dd-MM-yyyy", CultureInfo.InvariantCulture)

        ' From 01.12.2024 the other Advent Sundays fall on 08.12, 15.12 and 22.12.2024.
        aadvent2 = aadvent2.AddDays(7)
        aadvent3 = aadvent3.AddDays(14)
        aadvent4 = aadvent4.AddDays(21)

        ' doSunday is 11 days before the first Advent Sunday, a Wednesday, and is labelled Penance
        ' Day; for 2024 it is 20.11.2024.
        doSunday = aadvent1.AddDays(-11)
        full_Date = 0
        ' Full_Date selects the fixed day-month-year layout; the default 0 uses the system's short
        ' date format.
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then full_Date = 1

        If full_Date = 1 Then
            If Form1.lang.Text = "1" Then
                ' In a custom format string "/" stands for the current culture's date separator,
                ' so this prints day, month and four-digit year in that order but with the local
                ' separator, for example 29.03.2024 under a German culture.
                ftTemp = "Good Friday: " + akartfreitag.ToString("dd/MM/yyyy") + vbCrLf + "Easter Sunday: " + aostersonntag.ToString("dd/MM/yyyy") + vbCrLf + "Easter Monday: " + aostermontag.ToString("dd/MM/yyyy") + vbCrLf + "Ascension Day: " + aauffahrt.ToString("dd/MM/yyyy") + vbCrLf + "Whit Sunday: " + apfingstsonntag.ToString("dd/MM/yyyy") + vbCrLf + "Whit Monday: " + apfingstmontag.ToString("dd/MM/yyyy") + vbCrLf + "Corpus Christi: " + afronleichnam.ToString("dd/MM/yyyy") + vbCrLf + "Penance Day: " + doSunday.ToString("dd/MM/yyyy") + vbCrLf + "1st Sunday of Advent: " + aadvent1.ToString("dd/MM/yyyy") + vbCrLf + "2nd Sunday of Advent: " + aadvent2.ToString("dd/MM/yyyy") + vbCrLf + "3rd Sunday of Advent: " + aadvent3.ToString("dd/MM/yyyy") + vbCrLf + "4th Sunday of Advent: " + aadvent4.ToString("dd/MM/yyyy") + vbCrLf
            Else
                ftTemp = "Karfreitag: " + akartfreitag.ToString("dd/MM/yyyy") + vbCrLf + "Ostersonntag: " + aostersonntag.ToString("dd/MM/yyyy") + vbCrLf + "Ostermontag: " + aostermontag.ToString("dd/MM/yyyy") + vbCrLf + "Christi Himmelfahrt: " + aauffahrt.ToString("dd/MM/yyyy") + vbCrLf + "Pfingstsonntag: " + apfingstsonntag.ToString("dd/MM/yyyy") + vbCrLf + "Pfingstmontag: " + apfingstmontag.ToString("dd/MM/yyyy") + vbCrLf + "Fronleichnam: " + afronleichnam.ToString("dd/MM/yyyy") + vbCrLf + "Buß- und Bettag: " + doSunday.ToString("dd/MM/yyyy") + vbCrLf + "1. Advent: " + aadvent1.ToString("dd/MM/yyyy") + vbCrLf + "2. Advent: " + aadvent2.ToString("dd/MM/yyyy") + vbCrLf + "3. Advent: " + aadvent3.ToString("dd/MM/yyyy") + vbCrLf + "4. Advent: " + aadvent4.ToString("dd/MM/yyyy") + vbCrLf
            End If
        Else
            If Form1.lang.Text = "1" Then
                ' FormatDateTime with ShortDate follows the system short date pattern, so the
                ' order of day and month depends on the machine's regional settings.
                ftTemp = "Good Friday: " + FormatDateTime(akartfreitag, DateFormat.ShortDate) + vbCrLf + "Easter Sunday: " + FormatDateTime(aostersonntag, DateFormat.ShortDate) + vbCrLf + "Easter Monday: " + FormatDateTime(aostermontag, DateFormat.ShortDate) + vbCrLf + "Ascension Day: " + FormatDateTime(aauffahrt, DateFormat.ShortDate) + vbCrLf + "Whit Sunday: " + FormatDateTime(apfingstsonntag, DateFormat.ShortDate) + vbCrLf + "Whit Monday: " + FormatDateTime(apfingstmontag, DateFormat.ShortDate) + vbCrLf + "Corpus Christi: " + FormatDateTime(afronleichnam, DateFormat.ShortDate) + vbCrLf + "Penance Day: " + FormatDateTime(doSunday, DateFormat.ShortDate) + vbCrLf + "1st Sunday of Advent: " + FormatDateTime(aadvent1, DateFormat.ShortDate) + vbCrLf + "2nd Sunday of Advent: " + FormatDateTime(aadvent2, DateFormat.ShortDate) + vbCrLf + "3rd Sunday of Advent: " + FormatDateTime(aadvent3, DateFormat.ShortDate) + vbCrLf + "4th Sunday of Advent: " + FormatDateTime(aadvent4, DateFormat.ShortDate) + vbCrLf
            Else
                ftTemp = "Karfreitag: " + FormatDateTime(akartfreitag, DateFormat.ShortDate) + vbCrLf + "Ostersonntag: " + FormatDateTime(aostersonntag, DateFormat.ShortDate) + vbCrLf + "Ostermontag: " + FormatDateTime(aostermontag, DateFormat.ShortDate) + vbCrLf + "Christi Himmelfahrt: " + FormatDateTime(aauffahrt, DateFormat.ShortDate) + vbCrLf + "Pfingstsonntag: " + FormatDateTime(apfingstsonntag, DateFormat.ShortDate) + vbCrLf + "Pfingstmontag: " + FormatDateTime(apfingstmontag, DateFormat.ShortDate) + vbCrLf + "Fronleichnam: " + FormatDateTime(afronleichnam, DateFormat.ShortDate) + vbCrLf + "Buß- und Bettag: " + FormatDateTime(doSunday, DateFormat.ShortDate) + vbCrLf + "1. Advent: " + FormatDateTime(aadvent1, DateFormat.ShortDate) + vbCrLf + "2. Advent: " + FormatDateTime(aadvent2, DateFormat.ShortDate) + vbCrLf + "3. Advent: " + FormatDateTime(aadvent3, DateFormat.ShortDate) + vbCrLf + "4. Advent: " + FormatDateTime(aadvent4, DateFormat.ShortDate) + vbCrLf
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the long date and the current time in Label2; the text is rebuilt on every tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim Zeit As String = FormatDateTime(Now.Date, DateFormat.LongDate) & ", " & TimeString
        ' Skips the assignment when nothing has changed, so Label2 is only redrawn when the
        ' displayed second changes.
        If Zeit = Label2.Text Then Exit Sub
        Label2.Text = Zeit
    End Sub
    ''' <summary>
    ''' Centres Centerbox at 90 percent of the size given by statusBar (width) and verticalMeasure
    ''' (height), chooses how Leinwand shows the bitmap, and pins Panel1 and LinkLabel1 to the right
    ''' edge.
    ''' </summary>
    Private Sub Form59_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        ' Example: statusBar width 1000 and verticalMeasure height 600 give a Centerbox of 900 by
        ' 540 at left 50 and top 30.
        Centerbox.Height = Fix(verticalMeasure.Height * 0.9)
        Centerbox.Width = Fix(statusBar.Width * 0.9)
        Centerbox.Left = (statusBar.Width / 2) - (Centerbox.Width / 2)
        Centerbox.Top = (verticalMeasure.Height / 2) - (Centerbox.Height / 2)

        ' The bitmap has dpiMeasure's size; when Leinwand is larger in both directions it is shown
        ' unscaled in the centre, otherwise Zoom shrinks it to fit while keeping its proportions.
        If Leinwand.Width > dpiMeasure.Width And Leinwand.Height > dpiMeasure.Height Then
            Leinwand.SizeMode = PictureBoxSizeMode.CenterImage
        Else
            Leinwand.SizeMode = PictureBoxSizeMode.Zoom
        End If

        ' Panel1 keeps the same distance from the right edge as Centerbox has from the top, and
        ' shares Centerbox's top.
        Panel1.Left = statusBar.Width - Panel1.Width - Centerbox.Top
        Panel1.Top = Centerbox.Top

        ' The print link sits at the bottom right, inset by Label2's right padding and, from the
        ' bottom, by 6 percent of the main form's dpiMeasure width.
        LinkLabel1.Left = statusBar.Width - LinkLabel1.Width - Label2.Padding.Right
        LinkLabel1.Top = verticalMeasure.Height - LinkLabel1.Height - Fix(Form1.dpiMeasure.Width * 0.06)

    End Sub

    ''' <summary>
    ''' Writes the current "HH:mm" to the "cal" setting that Load checks on a later start.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' lastTS starts empty, so the first tick always writes; after that the setting is written
        ' only when the minute changes.
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "cal", lastTS)
    End Sub
    ''' <summary>
    ''' Redraws the calendar, feast-day text included, for the newly selected year.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        calcYear(ComboBox1.Text)
    End Sub
    ''' <summary>
    ''' Me.Close raises FormClosing, which ends the whole application, not just this window.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts the help program from the application folder with topic argument 69, with the suffix
    ''' EN for language "1".
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        If Form1.lang.Text = "1" Then
            ' The doubled quotes put the program path in quotes, so a folder name with spaces
            ' stays one path; the topic argument follows outside the quotes.
            Shell("""" & My.Application.Info.DirectoryPath & "\" & "OCHelp.exe"" 69EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\" & "OCHelp.exe"" 69", AppWinStyle.NormalFocus)
        End If
        ' Shell returns as soon as the help program has started, so the wait cursor is shown only
        ' while it is being launched.
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Disables itself first so it fires only once, then gives the year list the keyboard focus
    ''' after the form has finished loading.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        ComboBox1.Focus()
    End Sub

    ''' <summary>
    ''' Only a left click prints; other mouse buttons are ignored.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        Drucken()
    End Sub
    ''' <summary>
    ''' Printing needs two confirmations: page setup and then printer choice. Cancelling either
    ''' prints nothing and leaves the stored orientation unchanged.
    ''' </summary>
    Public Sub Drucken()
        On Error Resume Next
        PageSetupDialog1.Document = PrintDocument1
        ' The stored orientation preselects the page setup; the default 1 means landscape.
        If GetSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", 1) = 1 Then
            PageSetupDialog1.PageSettings.Landscape = True
        Else
            PageSetupDialog1.PageSettings.Landscape = False
        End If
        If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The orientation chosen in page setup is stored only after both dialogs were
                ' confirmed, as 1 for landscape and 0 for portrait.
                If PageSetupDialog1.PageSettings.Landscape = True Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", 1)
                Else
                    SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", 0)
                End If
                ' The page settings come from the page setup dialog, and from the print dialog
                ' only the printer name is taken over.
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
                PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                ' Print raises PrintPage; the handler does not set HasMorePages, so a single page
                ' is printed.
                PrintDocument1.Print()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fits the shown bitmap into the page while keeping its proportions. Despite their names,
    ''' Add_Width and the_height are the drawn width and height, and Add_Height and the_width are
    ''' the left and top offsets. Example: page 1100 by 850, image 1000 by 700: width 935, height
    ''' 654, left 83, top 98.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error Resume Next
        Dim the_width, the_height, Add_Width, Add_Height As Integer
        Add_Width = PageSetupDialog1.PageSettings.Bounds.Width - Fix(PageSetupDialog1.PageSettings.Bounds.Width * 0.15)
        ' The division yields a Double that is rounded when stored in an Integer; in the example
        ' 935 / (1000 / 700) = 654.5 becomes 654.
        the_height = Add_Width / (Leinwand.Image.Width / Leinwand.Image.Height)
        Add_Height = (PageSetupDialog1.PageSettings.Bounds.Width / 2) - Fix(Add_Width / 2)
        ' If the height found from 85 percent of the page width does not fit between the top and
        ' bottom margins, the fit switches to 85 percent of the page height and the width is
        ' derived from the proportions instead.
        If the_height > PageSetupDialog1.PageSettings.Bounds.Height - (Add_Height * 2) Then
            the_height = PageSetupDialog1.PageSettings.Bounds.Height - Fix(PageSetupDialog1.PageSettings.Bounds.Height * 0.15)
            Add_Width = the_height / (Leinwand.Image.Height / Leinwand.Image.Width)
            Add_Height = (PageSetupDialog1.PageSettings.Bounds.Width / 2) - Fix(Add_Width / 2)
        End If
        ' Centres the picture vertically: half the page height minus half the drawn height, 425 -
        ' 327 = 98 in the example.
        the_width = (PageSetupDialog1.PageSettings.Bounds.Height / 2) - Fix(the_height / 2)

        ' Prints whatever bitmap Leinwand holds, that is, the year currently selected.
        e.Graphics.DrawImage(Leinwand.Image, Add_Height, the_width, Add_Width, the_height)
    End Sub

    ''' <summary>
    ''' Same print path as the link, without the left-button check.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        On Error Resume Next
        Drucken()
    End Sub
End Class
