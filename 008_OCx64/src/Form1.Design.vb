Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles
Imports System.Security.Cryptography


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the theme name and the No_Blue_Borders variant from the settings store and fills
    ''' Form2's palette holders. It then colours this form's controls from them and saves the
    ''' palette as gui_color* settings. Form2 and Form64 controls are read throughout.
    ''' </summary>
    Sub loadDesign()
        ' Any statement that throws is skipped and the next one runs. A failed colour, bitmap or
        ' setting call leaves only that property unchanged, and the rest of the theme still
        ' applies.
        On Error Resume Next
        ' updateContrastSetting runs before the theme name is read. On Error Resume Next is
        ' already active, so an exception raised inside that call returns here and the rest of the
        ' theme still loads.
        updateContrastSetting()
        ' A missing setting yields "Dunkelgrau". Every branch below compares the exact German
        ' name. An unknown name sets none of the Form2 palette fields, but they are still saved.
        Dim theme As String = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")

        ' The stored value is removed, but theme still holds "Hellblau" for the rest of this call.
        ' No palette branch matches, so Form2 keeps its current colours. The next call falls back
        ' to "Dunkelgrau".
        If theme = "Hellblau" Then
            ' Only the Design key is removed. No_Blue_Borders stays, and the gui_color keys are
            ' still written at the end of this same call from whatever the Form2 palette holds.
            DeleteSetting("Operation Center x64 Platform", "Settings", "Design")  'Anpassung an neuen Stand'
        End If
        If theme = "Blau" Then
            ' backCol1 feeds the file panes and ListView1/ListView2. backCol2 feeds the side
            ' containers. backCol3 feeds Header, Nav, ToolStrip1 and several panels, and it is the
            ' base for the top-edge and year-label colours derived further down.
            Form2.backCol1.BackColor = Color.FromArgb(253, 253, 253)
            Form2.backCol2.BackColor = Color.FromArgb(253, 253, 253)
            Form2.backCol3.BackColor = Color.FromArgb(75, 83, 131)

            ' lineCol colours Line1 to Line14 and is saved under the "0" keys. menuCol colours the
            ' menus and, for most themes, MenuStrip1.
            Form2.lineCol.BackColor = Color.FromArgb(212, 212, 212)
            Form2.menuCol.BackColor = Color.FromArgb(185, 191, 229)

            ' backCol7 is the pen colour for the thin border lines drawn into the Mover_*b bitmaps
            ' below, and it is saved under the "5" keys.
            Form2.backCol7.BackColor = Color.FromArgb(72, 97, 160)

            ' Only Blau assigns ToolStripButton3's image; other themes leave it as is.
            ToolStripButton3.Image = Form2.deleteHeller.Image
        End If
        If theme = "Dunkelgrau" Then
            ' In Dunkelgrau, backCol2 and backCol3 are the same colour, so the side containers and
            ' the header area share one tone. backCol1, the file panes, is slightly lighter.
            Form2.backCol1.BackColor = Color.FromArgb(43, 51, 58)
            Form2.backCol2.BackColor = Color.FromArgb(39, 45, 51)
            Form2.backCol3.BackColor = Color.FromArgb(39, 45, 51)

            Form2.lineCol.BackColor = Color.FromArgb(70, 73, 77)
            Form2.menuCol.BackColor = Color.FromArgb(126, 139, 151)

            ' Only the value 1 selects the grey border; 0, 2 or anything else gives the blue one.
            ' GetSetting returns a string, which is compared numerically with the integer.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                Form2.backCol7.BackColor = Color.FromArgb(130, 130, 144)
            Else
                Form2.backCol7.BackColor = Color.FromArgb(24, 110, 255)
            End If

        End If
        ' No_Blue_Borders picks the Schwarz variant as 2, 1 or 0. Any other value leaves backCol1
        ' and backCol2 black and the remaining palette fields as they were.
        If theme = "Schwarz" Then
            ' Both start black, and each recognised variant below then overwrites them. backCol3,
            ' lineCol, menuCol and backCol7 change only when a variant matches.
            Form2.backCol1.BackColor = Color.Black
            Form2.backCol2.BackColor = Color.Black

            ' Each variant test reads the setting again rather than keeping it in a variable. The
            ' three tests are separate Ifs, but a value can equal at most one of 2, 1 and 0, so no
            ' more than one block runs.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                Form2.backCol1.BackColor = Color.FromArgb(0, 10, 1)
                Form2.backCol2.BackColor = Color.FromArgb(0, 10, 1)
                Form2.backCol3.BackColor = Color.FromArgb(0, 29, 6)

                Form2.lineCol.BackColor = Color.FromArgb(10, 198, 42)
                Form2.menuCol.BackColor = Color.FromArgb(133, 229, 147)

                Form2.backCol7.BackColor = Color.FromArgb(0, 178, 0)
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                Form2.backCol1.BackColor = Color.FromArgb(11, 4, 0)
                Form2.backCol2.BackColor = Color.FromArgb(11, 4, 0)
                Form2.backCol3.BackColor = Color.FromArgb(29, 18, 0)

                Form2.lineCol.BackColor = Color.FromArgb(230, 138, 0)
                Form2.menuCol.BackColor = Color.FromArgb(206, 137, 64)

                Form2.backCol7.BackColor = Color.FromArgb(178, 104, 0)
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                Form2.backCol1.BackColor = Color.FromArgb(2, 3, 10)
                Form2.backCol2.BackColor = Color.FromArgb(2, 3, 10)
                Form2.backCol3.BackColor = Color.FromArgb(10, 15, 51)

                Form2.lineCol.BackColor = Color.FromArgb(45, 66, 206)
                Form2.menuCol.BackColor = Color.FromArgb(184, 188, 216)

                Form2.backCol7.BackColor = Color.FromArgb(118, 76, 255)
            End If

        End If
        If theme = "Hellgrau" Then
            ' Hellgrau is a light grey palette. Its file panes are near-white, its containers and
            ' header are mid-grey, and its lines, menus and borders use close greys.
            Form2.backCol1.BackColor = Color.FromArgb(248, 248, 248)
            Form2.backCol2.BackColor = Color.FromArgb(206, 206, 206)
            Form2.backCol3.BackColor = Color.FromArgb(192, 192, 192)

            ' foreCol1 is set only by the light themes. Blau, Dunkelgrau and Schwarz keep its
            ' current value, yet it is still read for their list and label colours.
            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)

            Form2.lineCol.BackColor = Color.FromArgb(186, 186, 186)
            Form2.menuCol.BackColor = Color.FromArgb(192, 192, 192)

            Form2.backCol7.BackColor = Color.FromArgb(178, 178, 178)
        End If
        If theme = "Pastellfarben" Then
            ' In Pastellfarben, backCol3, lineCol, menuCol and backCol7 all hold the same colour
            ' (224,164,161). As a result, the header, separator lines, menus and border lines
            ' match.
            Form2.backCol1.BackColor = Color.FromArgb(255, 255, 248)
            Form2.backCol2.BackColor = Color.FromArgb(226, 177, 174)
            Form2.backCol3.BackColor = Color.FromArgb(224, 164, 161)

            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)

            Form2.lineCol.BackColor = Color.FromArgb(224, 164, 161)
            Form2.menuCol.BackColor = Color.FromArgb(224, 164, 161)

            Form2.backCol7.BackColor = Color.FromArgb(224, 164, 161)
        End If
        If theme = "Sandstein" Then
            ' Sandstein's backCol3 has a red channel of 239. The 1.1 year-label formula further
            ' down cannot handle that value, as the comment there explains.
            Form2.backCol1.BackColor = Color.FromArgb(253, 246, 239)
            Form2.backCol2.BackColor = Color.FromArgb(249, 228, 214)
            Form2.backCol3.BackColor = Color.FromArgb(239, 222, 206)

            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)

            Form2.lineCol.BackColor = Color.FromArgb(223, 220, 215)
            Form2.menuCol.BackColor = Color.FromArgb(224, 205, 190)

            Form2.backCol7.BackColor = Color.FromArgb(192, 192, 192)
        End If
        If theme = "Weiß" Then
            ' In Weiß, backCol1 and backCol2 are both pure white, so the file panes and side
            ' containers cannot be told apart by colour.
            Form2.backCol1.BackColor = Color.FromArgb(255, 255, 255)
            Form2.backCol2.BackColor = Color.FromArgb(255, 255, 255)
            Form2.backCol3.BackColor = Color.FromArgb(242, 245, 249)

            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)

            Form2.lineCol.BackColor = Color.FromArgb(220, 220, 220)
            Form2.menuCol.BackColor = Color.FromArgb(232, 234, 237)

            Form2.backCol7.BackColor = Color.FromArgb(168, 168, 168)
        End If

        'Abdunklungs-Anpassung'
        If theme = "Dunkelgrau" Or theme = "Schwarz" Then
            ' For Dunkelgrau, the preview, the two panels, TextBox2 and the side-drawer list views
            ' take one shared tone, (45,54,61). Panel27 gets its own grey.
            If theme = "Dunkelgrau" Then
                Vorschau.BackColor = Color.FromArgb(45, 54, 61)
                Panel9.BackColor = Color.FromArgb(45, 54, 61)
                Panel27.BackColor = Color.FromArgb(70, 70, 76)
                Panel10.BackColor = Color.FromArgb(45, 54, 61)
                TextBox2.BackColor = Color.FromArgb(45, 54, 61)

                'Seitenlade'
                ListView3.BackColor = Color.FromArgb(45, 54, 61)
                ListView4.BackColor = Color.FromArgb(45, 54, 61)
            Else
                ' These are the same three Schwarz variants as in the palette. Another value
                ' leaves these controls unchanged.
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    Vorschau.BackColor = Color.FromArgb(0, 20, 4)
                    Panel9.BackColor = Color.FromArgb(0, 20, 4)
                    ' Panel27 gets (70,70,76) in every Schwarz variant and in Dunkelgrau. Only the
                    ' surrounding controls follow the variant tint.
                    Panel27.BackColor = Color.FromArgb(70, 70, 76)
                    Panel10.BackColor = Color.FromArgb(0, 20, 4)
                    TextBox2.BackColor = Color.FromArgb(0, 20, 4)

                    'Seitenlade'
                    ListView3.BackColor = Color.FromArgb(0, 20, 4)
                    ListView4.BackColor = Color.FromArgb(0, 20, 4)
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    Vorschau.BackColor = Color.FromArgb(38, 24, 0)
                    Panel9.BackColor = Color.FromArgb(38, 24, 0)
                    Panel27.BackColor = Color.FromArgb(70, 70, 76)
                    Panel10.BackColor = Color.FromArgb(38, 24, 0)
                    TextBox2.BackColor = Color.FromArgb(38, 24, 0)

                    'Seitenlade'
                    ListView3.BackColor = Color.FromArgb(38, 24, 0)
                    ListView4.BackColor = Color.FromArgb(38, 24, 0)
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                    Vorschau.BackColor = Color.FromArgb(10, 15, 51)
                    Panel9.BackColor = Color.FromArgb(10, 15, 51)
                    Panel27.BackColor = Color.FromArgb(70, 70, 76)
                    Panel10.BackColor = Color.FromArgb(10, 15, 51)
                    TextBox2.BackColor = Color.FromArgb(10, 15, 51)

                    'Seitenlade'
                    ListView3.BackColor = Color.FromArgb(10, 15, 51)
                    ListView4.BackColor = Color.FromArgb(10, 15, 51)
                End If
            End If

            ' Label1 and Label8 turn white for both dark themes, whatever the variant, including a
            ' variant value that matches none of the blocks above.
            Label1.ForeColor = Color.White
            Label8.ForeColor = Color.White
        Else
            ' This branch covers every theme that is not Dunkelgrau or Schwarz, including Blau and
            ' any unrecognised name. Only Sandstein and Pastellfarben get a tinted set. All the
            ' others fall to the neutral (240,240,240).
            If theme = "Sandstein" Then
                Vorschau.BackColor = Color.FromArgb(250, 246, 243)
                ListView3.BackColor = Color.FromArgb(253, 246, 239)
                ListView4.BackColor = Color.FromArgb(253, 246, 239)
                TextBox2.BackColor = Color.FromArgb(253, 246, 239)
                Panel10.BackColor = Color.FromArgb(253, 246, 239)
                Panel9.BackColor = Color.FromArgb(250, 246, 243)
            ElseIf theme = "Pastellfarben" Then  'Aquarellfarben'
                Vorschau.BackColor = Color.FromArgb(246, 242, 238)
                ListView3.BackColor = Color.FromArgb(249, 242, 234)
                ListView4.BackColor = Color.FromArgb(249, 242, 234)
                TextBox2.BackColor = Color.FromArgb(249, 242, 234)
                Panel10.BackColor = Color.FromArgb(249, 242, 234)
                Panel9.BackColor = Color.FromArgb(246, 242, 238)
            Else
                Vorschau.BackColor = Color.FromArgb(240, 240, 240)
                ListView3.BackColor = Color.FromArgb(240, 240, 240)
                ListView4.BackColor = Color.FromArgb(240, 240, 240)
                TextBox2.BackColor = Color.FromArgb(240, 240, 240)
                Panel10.BackColor = Color.FromArgb(240, 240, 240)
                Panel9.BackColor = Color.FromArgb(240, 240, 240)
            End If

            ' Panel27 uses one light grey for all non-dark themes, whatever the tint of the
            ' neighbouring panels.
            Panel27.BackColor = Color.FromArgb(198, 198, 198)

            Label1.ForeColor = Color.Black
            Label8.ForeColor = Color.Black
        End If
        ' Dark themes assign no panel symbols, so these PictureBoxes keep whatever image they
        ' held. Blau swaps only PictureBox9 and PictureBox11.
        If theme = "Dunkelgrau" Or theme = "Blau" Or theme = "Schwarz" Then
            ' Blau copies the same symbol into two boxes, and Dunkelgrau and Schwarz assign
            ' nothing. The Else branch takes Hellgrau, Pastellfarben, Sandstein, Weiß and any
            ' unrecognised theme name.
            If theme = "Blau" Then
                PictureBox9.Image = Form2.wpanelSym2.Image
                PictureBox11.Image = Form2.wpanelSym2.Image
            End If
        Else
            ' The light themes reuse three Form2 symbols across eight boxes: wpanelSym2 goes to
            ' PictureBox2, 4, 9 and 11. ToolStripButton15 also gets the Layout_inv image here, and
            ' only here.
            ToolStripButton15.Image = Form2.Layout_inv.Image
            PictureBox5.Image = Form2.wpanelSym0.Image
            PictureBox3.Image = Form2.wpanelSym1.Image
            PictureBox2.Image = Form2.wpanelSym2.Image
            PictureBox9.Image = Form2.wpanelSym2.Image
            PictureBox11.Image = Form2.wpanelSym2.Image
            PictureBox6.Image = Form2.wpanelSym0.Image
            PictureBox7.Image = Form2.wpanelSym1.Image
            PictureBox4.Image = Form2.wpanelSym2.Image
        End If

        ' These icons are set for every theme.
        ToolStripButton18.Image = Form2.icon0_inv.Image
        ToolStripButton19.Image = Form2.icon1_inv.Image
        ToolStripButton42.Image = Form2.icon7_inv.Image

        ' rightContainer is assigned backCol2 further down, and that later value is the one that
        ' remains.
        If theme = "Dunkelgrau" Or theme = "Schwarz" Then
            rightContainer.BackColor = Color.FromArgb(50, 50, 55)
        Else
            rightContainer.BackColor = Color.FromArgb(240, 240, 240)
        End If


        ' This is a snapshot of the palette, and these copies are what gets saved to the settings
        ' further down.
        Dim back1 As Color = Form2.backCol1.BackColor
        Dim back2 As Color = Form2.backCol2.BackColor
        Dim back3 As Color = Form2.backCol3.BackColor
        Dim back7 As Color = Form2.backCol7.BackColor

        'special'
        ToolStrip5.BackColor = Color.FromArgb(249, 249, 249)  'Seitenlade (weil rosa in Sandstein Theme nicht passt)'
        ' ToolStrip8 and ToolStrip9 are assigned again further down. Their final colour is
        ' (249,249,249), or Form64's background when that block runs at the end, so these early
        ' values do not survive the call.
        ToolStrip8.BackColor = Form2.menuCol.BackColor 'Thumbnail-Leiste'
        ' This reads MainMenu before MainMenu receives this theme's colour.
        ToolStrip9.BackColor = MainMenu.BackColor

        'Header'
        Header.BackColor = Form2.backCol3.BackColor

        ' leftSpacer joins Header, Nav and the other backCol3 controls, so the left edge blends
        ' into the header.
        leftSpacer.BackColor = Form2.backCol3.BackColor

        ' Byte × Double yields a Double, and assigning it to Integer rounds half to even. For
        ' Blau, (75,83,131) × 1.15 gives (86,95,151). For Dunkelgrau, (39,45,51) × 1.35 gives
        ' (53,61,69). A result above 255 makes FromArgb throw, and TopCon then stays at
        ' Header.BackColor.
        Dim TopConR, TopConG, TopConB As Integer
        Dim TopCon As Color = Header.BackColor
        ' Dunkelblau is tested here, but no palette branch above handles that name. For it,
        ' backCol3 holds whatever Form2 already had, and that value is scaled by 1.35.
        If theme = "Dunkelgrau" Or theme = "Dunkelblau" Or theme = "Blau" Then
            If theme = "Blau" Then
                TopConR = Form2.backCol3.BackColor.R * 1.15
                TopConG = Form2.backCol3.BackColor.G * 1.15
                TopConB = Form2.backCol3.BackColor.B * 1.15
                TopCon = Color.FromArgb(TopConR, TopConG, TopConB)
            Else
                ' Dunkelgrau and Dunkelblau brighten by 35 %. Dunkelgrau's channels stay at or
                ' below 188, so 188 × 1.35 = 253.8 rounds to 254 and stays within 255.
                TopConR = Form2.backCol3.BackColor.R * 1.35
                TopConG = Form2.backCol3.BackColor.G * 1.35
                TopConB = Form2.backCol3.BackColor.B * 1.35
                TopCon = Color.FromArgb(TopConR, TopConG, TopConB)
            End If
        ElseIf theme = "Schwarz" Then
            ' Variants 0 and 2 take 35 % of lineCol, and any other value takes 25 %. Variant 0
            ' turns (45,66,206) into (16,23,72). Variant 1 turns (230,138,0) into (58,34,0),
            ' because 57.5 rounds up to 58 and 34.5 rounds down to 34.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Or GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                ' Schwarz derives the top edge from lineCol rather than backCol3, so the darkened
                ' edge carries the variant's accent hue instead of its near-black background.
                TopConR = Form2.lineCol.BackColor.R * 0.35
                TopConG = Form2.lineCol.BackColor.G * 0.35
                TopConB = Form2.lineCol.BackColor.B * 0.35
                TopCon = Color.FromArgb(TopConR, TopConG, TopConB)
            Else
                ' This 25 % branch also catches any variant value other than 0 and 2. In that case
                ' lineCol holds whatever Form2 had before this call.
                TopConR = Form2.lineCol.BackColor.R * 0.25
                TopConG = Form2.lineCol.BackColor.G * 0.25
                TopConB = Form2.lineCol.BackColor.B * 0.25
                TopCon = Color.FromArgb(TopConR, TopConG, TopConB)
            End If
        Else
            ' Light themes darken backCol3 by 10 %. Weiß turns (242,245,249) into (218,220,224),
            ' with 220.5 rounding to the even 220.
            TopConR = Form2.backCol3.BackColor.R * 0.9
            TopConG = Form2.backCol3.BackColor.G * 0.9
            TopConB = Form2.backCol3.BackColor.B * 0.9
            ' For Sandstein, (239,222,206) gives (215,200,185). For Hellgrau, 192 gives 173 in
            ' each channel. A factor below 1 keeps every light palette in range.
            TopCon = Color.FromArgb(TopConR, TopConG, TopConB)
        End If
        ' Only the top edge gets the adjusted colour; the other edges and corners use Header's
        ' colour.
        Mover_T.BackColor = TopCon
        Mover_TL.BackColor = Header.BackColor
        Mover_TR.BackColor = Header.BackColor
        Mover_L.BackColor = Header.BackColor
        Mover_R.BackColor = Header.BackColor
        Mover_B.BackColor = Header.BackColor
        Mover_BL.BackColor = Header.BackColor
        Mover_BR.BackColor = Header.BackColor

        ' Mover_Tb'
        Dim p As New Pen(Form2.backCol7.BackColor)
        ' The bitmap is 20000 px along the strip and as thick as the strip. One image therefore
        ' spans the strip's whole length for any strip up to that size.
        Dim b As Bitmap = New Bitmap(20000, Mover_Tb.Height)
        Using g As Graphics = Graphics.FromImage(b)
            ' The line runs along row 0, which is the outer edge for the top strip.
            g.DrawLine(p, 0, 0, 20000, 0)
        End Using
        ' The control now owns the bitmap. Reassigning b for the next strip only drops the local
        ' reference, and replaceBackgroundImage disposes the image the control showed before.
        replaceBackgroundImage(Mover_Tb, b)

        ' The line sits on the last row, Height - 1, so it hugs the outer bottom edge. The right
        ' strip does the same with Width - 1.
        b = New Bitmap(20000, Mover_Bb.Height)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, 0, b.Height - 1, 20000, b.Height - 1)
        End Using
        replaceBackgroundImage(Mover_Bb, b)

        b = New Bitmap(Mover_Lb.Width, 20000)
        Using g As Graphics = Graphics.FromImage(b)
            ' The left strip's line sits in column 0, the outer edge, mirroring the right strip's
            ' Width - 1.
            g.DrawLine(p, 0, 0, 0, 20000)
        End Using
        replaceBackgroundImage(Mover_Lb, b)

        b = New Bitmap(Mover_Rb.Width, 20000)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, b.Width - 1, 0, b.Width - 1, 20000)
        End Using
        replaceBackgroundImage(Mover_Rb, b)

        ' Corner pieces receive two lines, the outer column and the top row. Together they form an
        ' L, so the border turns the corner without a gap.
        b = New Bitmap(Mover_TL2b.Width, 500)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, 0, 0, 0, 500)
            g.DrawLine(p, 0, 0, 500, 0)
        End Using
        replaceBackgroundImage(Mover_TL2b, b)

        ' Mover_BLb gets a second, 500 px wide bitmap further down, and that one replaces this.
        ' The same happens to Mover_BRb.
        b = New Bitmap(Mover_BLb.Width, 500)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, 0, b.Height - 1, 500, b.Height - 1)
        End Using
        replaceBackgroundImage(Mover_BLb, b)

        ' The top-right corner uses the last column and the top row, mirroring the top-left L.
        b = New Bitmap(Mover_TR2b.Width, 500)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, b.Width - 1, 0, b.Width - 1, 500)
            g.DrawLine(p, 0, 0, 500, 0)
        End Using
        replaceBackgroundImage(Mover_TR2b, b)

        b = New Bitmap(Mover_BRb.Width, 500)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, 0, b.Height - 1, 500, b.Height - 1)
        End Using
        replaceBackgroundImage(Mover_BRb, b)

        ' Mover_TLb and Mover_TRb are horizontal corner strips: a fixed 500 px width with the line
        ' on their top row.
        b = New Bitmap(500, Mover_TLb.Height)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, 0, 0, 500, 0)
        End Using
        replaceBackgroundImage(Mover_TLb, b)

        b = New Bitmap(500, Mover_TRb.Height)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, 0, 0, 500, 0)
        End Using
        replaceBackgroundImage(Mover_TRb, b)

        b = New Bitmap(500, Mover_BLb.Height)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, 0, b.Height - 1, 500, b.Height - 1)
        End Using
        replaceBackgroundImage(Mover_BLb, b)

        b = New Bitmap(500, Mover_BRb.Height)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, 0, b.Height - 1, 500, b.Height - 1)
        End Using
        replaceBackgroundImage(Mover_BRb, b)

        b = New Bitmap(Mover_BL2b.Width, 500)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, 0, 0, 0, 500)
            ' The bottom line is placed at Mover_BL2's height rather than the bitmap's. It
            ' therefore falls inside the 500 px bitmap only while Mover_BL2 is at most 500 px
            ' tall.
            g.DrawLine(p, 0, Mover_BL2.Height - 1, b.Width - 1, Mover_BL2.Height - 1)
        End Using
        replaceBackgroundImage(Mover_BL2b, b)

        b = New Bitmap(Mover_BR2b.Width, 500)
        Using g As Graphics = Graphics.FromImage(b)
            g.DrawLine(p, b.Width - 1, 0, b.Width - 1, 500)
            ' The same rule as the left corner applies: the line is drawn at Mover_BR2's height
            ' and is visible only up to 500 px.
            g.DrawLine(p, 0, Mover_BR2.Height - 1, b.Width - 1, Mover_BR2.Height - 1)
        End Using
        replaceBackgroundImage(Mover_BR2b, b)
        ' The pen is disposed only after the last DrawLine. The bitmaps keep the drawn pixels and
        ' no longer need it.
        p.Dispose()

        ' This pushes the inner strips flush to the outer edge. For example, Mover_R at 8 px wide
        ' with Mover_Rb at 1 px gives Left = 7.
        Mover_Rb.Left = Mover_R.Width - Mover_Rb.Width
        ' The bottom strip is pushed to the bottom of Mover_B in the same way. For example, an 8
        ' px tall Mover_B with a 1 px strip gives Top = 7.
        Mover_Bb.Top = Mover_B.Height - Mover_Bb.Height

        ' Both right corner strips use Mover_R's width as the reference edge, just as Mover_Rb
        ' does above.
        Mover_TR2b.Left = Mover_R.Width - Mover_TR2b.Width
        Mover_BR2b.Left = Mover_R.Width - Mover_BR2b.Width

        ' The bottom corner strips are aligned by Mover_T's height.
        Mover_BLb.Top = Mover_T.Height - Mover_BLb.Height
        Mover_BRb.Top = Mover_T.Height - Mover_BRb.Height

        ' Fix truncates, unlike the implicit Double-to-Integer conversions elsewhere here, which
        ' round half to even. For Blau, (75,83,131) × 1.1 gives (82,91,144). Any component above
        ' 231 exceeds 255, so Color.FromArgb throws and Jahreszahl keeps its previous ForeColor.
        ' Sandstein's 239 × 1.1 = 262.9 is one such case.
        Jahreszahl.ForeColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 1.1), Fix(Form2.backCol3.BackColor.G * 1.1), Fix(Form2.backCol3.BackColor.B * 1.1))
        ' Hellgrau keeps the 1.1 result, 211 in each channel, and Pastellfarben keeps
        ' (246,180,177). Schwarz overrides it with a fixed colour per variant. An unmatched
        ' variant keeps whatever the 1.1 formula produced.
        If theme = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                Jahreszahl.ForeColor = Color.FromArgb(1, 56, 12)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                Jahreszahl.ForeColor = Color.FromArgb(53, 39, 0)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                Jahreszahl.ForeColor = Color.FromArgb(31, 31, 99)
            End If
        End If
        If theme = "Dunkelgrau" Then
            ' For Dunkelgrau, (39,45,51) × 1.25 truncated gives (48,56,63).
            Jahreszahl.ForeColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 1.25), Fix(Form2.backCol3.BackColor.G * 1.25), Fix(Form2.backCol3.BackColor.B * 1.25))
        End If

        ' For Weiß, (242,245,249) × 0.9 truncated gives (217,220,224). This is one red step below
        ' the rounded top edge, (218,220,224), because Fix drops the .8 instead of rounding.
        If theme = "Weiß" Then
            Jahreszahl.ForeColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.9), Fix(Form2.backCol3.BackColor.G * 0.9), Fix(Form2.backCol3.BackColor.B * 0.9))
        End If

        ' Blau, Dunkelgrau, Schwarz and any unrecognised theme take the Else branch and use
        ' menuCol unchanged.
        If theme = "Weiß" Or theme = "Hellgrau" Or theme = "Sandstein" Or theme = "Pastellfarben" Then
            If theme = "Hellgrau" Then
                ' For Hellgrau, 192 × 0.97 = 186.24, which gives (186,186,186).
                MenuStrip1.BackColor = Color.FromArgb(Form2.menuCol.BackColor.R * 0.97, Form2.menuCol.BackColor.G * 0.97, Form2.menuCol.BackColor.B * 0.97)
            End If
            If theme = "Weiß" Then
                ' Weiß uses a fixed menu bar colour rather than one derived from its menuCol,
                ' (232,234,237).
                MenuStrip1.BackColor = Color.FromArgb(234, 235, 237)
            End If
            If theme = "Sandstein" Or theme = "Pastellfarben" Then
                ' Sandstein turns (224,205,190) × 1.03 into (231,211,196), and Pastellfarben turns
                ' (224,164,161) into (231,169,166). Components above 248 would round past 255 and
                ' throw.
                MenuStrip1.BackColor = Color.FromArgb(Form2.menuCol.BackColor.R * 1.03, Form2.menuCol.BackColor.G * 1.03, Form2.menuCol.BackColor.B * 1.03)
            End If
        Else
            ' This is the value later saved under the "4" keys for the themes that reach this
            ' branch.
            MenuStrip1.BackColor = Form2.menuCol.BackColor
        End If

        ' Values are stored as decimal strings; for Dunkelgrau, back1 writes "43", "51" and "58".
        ' The key suffixes are none for back1, 2 for back2, 3 for back3, 4 for MenuStrip1, 5 for
        ' back7 and 0 for lineCol.
        Dim Colorology_R As String
        Dim Colorology_G As String
        Dim Colorology_B As String
        ' Assigning a Byte to a String converts it to its decimal text, which is why the stored
        ' values are plain numbers.
        Colorology_R = back1.R
        Colorology_G = back1.G
        Colorology_B = back1.B
        ' SaveSetting writes to the same section that Design and No_Blue_Borders were read from,
        ' so the palette is stored next to the theme choice.
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR", Colorology_R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG", Colorology_G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB", Colorology_B)

        Colorology_R = back2.R
        Colorology_G = back2.G
        Colorology_B = back2.B
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", Colorology_R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", Colorology_G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", Colorology_B)

        Colorology_R = back3.R
        Colorology_G = back3.G
        Colorology_B = back3.B
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", Colorology_R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", Colorology_G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", Colorology_B)

        ' This is saved before the Form64 block at the end replaces MenuStrip1's colour, so the
        ' setting keeps the theme's menu colour.
        Colorology_R = MenuStrip1.BackColor.R
        Colorology_G = MenuStrip1.BackColor.G
        Colorology_B = MenuStrip1.BackColor.B
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR4", Colorology_R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG4", Colorology_G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB4", Colorology_B)

        Colorology_R = back7.R
        Colorology_G = back7.G
        Colorology_B = back7.B
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR5", Colorology_R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG5", Colorology_G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB5", Colorology_B)


        Nav.BackColor = Form2.backCol3.BackColor
        ToolStrip1.BackColor = Form2.backCol3.BackColor

        windowPanel.BackColor = Form2.backCol3.BackColor
        monitorOffField.BackColor = Form2.backCol3.BackColor
        ' Jahreszahl's background is backCol3, and its text colour was derived from backCol3
        ' above. The label therefore shows a slightly shifted shade of its own background, for
        ' example (217,220,224) text on (242,245,249) in Weiß.
        Jahreszahl.BackColor = Form2.backCol3.BackColor
        ' This is fixed for every theme. The Form64 block at the end replaces it with ToolStrip2's
        ' colour.
        networkNoticePanel.BackColor = Color.FromArgb(249, 249, 249)
        showMenuBar.BackColor = Form2.backCol3.BackColor

        ToolStrip8.BackColor = Form2.menuCol.BackColor 'Übergang FensterSelector zu Staticfeld'

        ' This overwrites the earlier dark/light grey for rightContainer, making both side
        ' containers backCol2.
        leftContainer.BackColor = Form2.backCol2.BackColor
        rightContainer.BackColor = Form2.backCol2.BackColor

        ' The file panes share backCol1 with ListView1 and ListView2, set further down.
        Dateifenster1.BackColor = Form2.backCol1.BackColor
        Dateifenster2.BackColor = Form2.backCol1.BackColor

        ' This is the fallback for a theme none of the checks below match, and for Schwarz with a
        ' variant other than 0, 1 or 2.
        Panel3.BackColor = Color.FromArgb(20, 22, 24)
        ' Dunkelgrau gets a near-black bar slightly bluer than the fallback.
        If theme = "Dunkelgrau" Then
            Panel3.BackColor = Color.FromArgb(20, 23, 27)
        End If
        If theme = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                Panel3.BackColor = Color.FromArgb(0, 36, 7)
                ' Apart from this, kategGreen is set only in the light-theme navigation block.
                kategGreen.BackColor = Color.FromArgb(138, 255, 138)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                Panel3.BackColor = Color.FromArgb(48, 34, 0)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                Panel3.BackColor = Color.FromArgb(12, 18, 60)
            End If
        End If
        ' Blau and the light themes get a light grey bar. Pastellfarben and Sandstein share a warm
        ' tone.
        If theme = "Blau" Then
            Panel3.BackColor = Color.FromArgb(205, 205, 205)
        End If
        If theme = "Hellgrau" Then
            Panel3.BackColor = Color.FromArgb(220, 220, 220)
        End If
        If theme = "Weiß" Or theme = "Pastellfarben" Or theme = "Sandstein" Then
            If theme = "Pastellfarben" Or theme = "Sandstein" Then
                Panel3.BackColor = Color.FromArgb(237, 224, 213)
            Else
                Panel3.BackColor = Color.FromArgb(234, 234, 234)
            End If
        End If
        ' Panel5 copies Panel3's final colour, so this must stay after all Panel3 branches.
        Panel5.BackColor = Panel3.BackColor

        ' These list views take the same backCol1 as the file panes. Their text colour is chosen
        ' next so it contrasts with it.
        ListView1.BackColor = Form2.backCol1.BackColor
        ListView2.BackColor = Form2.backCol1.BackColor

        If theme = "Dunkelgrau" Or theme = "Schwarz" Then
            If theme = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    ' Each Schwarz variant gets a bright text colour in its own accent hue. An
                    ' unmatched variant leaves ListView1 and ListView2 with their current
                    ' ForeColor.
                    ListView1.ForeColor = Color.FromArgb(16, 201, 47)
                    ListView2.ForeColor = Color.FromArgb(16, 201, 47)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Color.FromArgb(234, 148, 49)
                    ListView2.ForeColor = Color.FromArgb(234, 148, 49)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                    ListView1.ForeColor = Color.FromArgb(73, 134, 255)
                    ListView2.ForeColor = Color.FromArgb(73, 134, 255)
                End If
            Else
                ' Dunkelgrau with No_Blue_Borders 1 takes foreCol1, which this method never sets
                ' for Dunkelgrau.
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Form2.foreCol1.BackColor
                    ListView2.ForeColor = Form2.foreCol1.BackColor
                Else
                    ' Dunkelgrau normally uses a near-white with a slight blue cast for the two
                    ' main lists.
                    ListView1.ForeColor = Color.FromArgb(248, 248, 255)  'Dunkelgrau''
                    ListView2.ForeColor = Color.FromArgb(248, 248, 255)
                End If
            End If

            ListView3.ForeColor = Form2.foreCol1.BackColor
            ListView4.ForeColor = Form2.foreCol1.BackColor
            TextBox2.ForeColor = Form2.foreCol1.BackColor

            ' qTaskSel0, qTaskSel1 and editDescrLabel are coloured only in this block, so these
            ' two branches fix their colour for every theme.
            Label9.ForeColor = Color.FromArgb(224, 224, 255)
            Label11.ForeColor = Color.FromArgb(224, 224, 255)

            qTaskSel0.ForeColor = Color.FromArgb(224, 224, 255)
            qTaskSel1.ForeColor = Color.FromArgb(224, 224, 255)
            editDescrLabel.ForeColor = Color.FromArgb(224, 224, 255)
        Else

            ' Blau counts as light here, so its list text is black on backCol1's near-white.
            ListView1.ForeColor = Color.Black
            ListView2.ForeColor = Color.Black
            ListView3.ForeColor = Color.Black
            ListView4.ForeColor = Color.Black
            TextBox2.ForeColor = Color.Black

            Label9.ForeColor = Color.FromArgb(0, 52, 216)
            Label11.ForeColor = Color.FromArgb(0, 52, 216)

            qTaskSel0.ForeColor = Color.FromArgb(0, 52, 216)
            qTaskSel1.ForeColor = Color.FromArgb(0, 52, 216)
            editDescrLabel.ForeColor = Color.FromArgb(0, 52, 216)
        End If

        ' Label3, Label4, ToolStripButton1 and ToolStripButton3 take foreCol1 for every theme.
        Tastenbelegung.BackColor = Form2.backCol3.BackColor
        Label3.ForeColor = Form2.foreCol1.BackColor
        Label4.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton1.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton3.ForeColor = Form2.foreCol1.BackColor

        ' MainMenu gets menuCol only here. ToolStrip9 copied MainMenu's colour earlier, before
        ' this assignment, but is overwritten below anyway.
        MainMenu.BackColor = Form2.menuCol.BackColor
        VerlaufMenu.BackColor = Form2.menuCol.BackColor
        ViewMenu.BackColor = Form2.menuCol.BackColor
        SearchMenu.BackColor = Form2.menuCol.BackColor
        FavMenu.BackColor = Form2.menuCol.BackColor
        ' This repeats the earlier backCol3 assignment, so ToolStrip1 matches Nav and Header.
        ToolStrip1.BackColor = Form2.backCol3.BackColor
        ' These strips use one fixed light grey for every theme. Only the Form64 block at the end
        ' changes them.
        ToolStrip2.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip4.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip5.BackColor = Color.FromArgb(249, 249, 249)  'Seitenlade'
        ToolStrip6.BackColor = Color.FromArgb(249, 249, 249)

        ToolStrip8.BackColor = Color.FromArgb(249, 249, 249) 'Thumbnail-Leiste'
        ToolStrip9.BackColor = Color.FromArgb(249, 249, 249)

        ToolStrip12.BackColor = Color.FromArgb(249, 249, 249)
        Abdeckung.BackColor = Color.FromArgb(249, 249, 249)

        ' NavigationsFeld'
        If theme = "Blau" Or theme = "Pastellfarben" Or theme = "Sandstein" Or theme = "Hellgrau" Or theme = "Weiß" Then
            Label2.ForeColor = Color.Black
            Label5.ForeColor = Color.Black
            Label6.ForeColor = Color.Black
            Label7.ForeColor = Color.Black

            Status1.ForeColor = Color.Black
            Status2.ForeColor = Color.Black

            ' Blau keeps white tab captions because its tabs sit on the darker backLab pair chosen
            ' below.
            If theme = "Blau" Then
                Tab1.ForeColor = Color.White
                Tab1b.ForeColor = Color.White

                Tab2.ForeColor = Color.White
                Tab2b.ForeColor = Color.White
            Else
                Tab1.ForeColor = Color.Black
                Tab1b.ForeColor = Color.Black

                Tab2.ForeColor = Color.Black
                Tab2b.ForeColor = Color.Black
            End If

            ToolStripButton4.ForeColor = Color.Black
            ToolStripButton9.ForeColor = Color.Black

            ' For Blau, this replaces the black Label2 set just above.
            If theme = "Blau" Then
                Label2.ForeColor = Color.White
                ToolStripButton2.ForeColor = Color.White

                ToolStripButton14.ForeColor = Color.White
                ToolStripButton15.ForeColor = Color.White

                ' The four category swatches get the same colours in Blau and in the other light
                ' themes. Dark themes leave them unchanged, apart from kategGreen in Schwarz
                ' variant 2.
                kategRed.BackColor = Color.FromArgb(212, 48, 48)
                kategYellow.BackColor = Color.FromArgb(172, 172, 32)
                kategGreen.BackColor = Color.FromArgb(32, 172, 32)
                kategCyan.BackColor = Color.FromArgb(32, 172, 172)
            Else
                ' Only the non-Blau light themes set NavCDrv0 to NavCDrv30, Fav0 to Fav34 and the
                ' other buttons below to black. The dark Else branch does not set them to white,
                ' so a switch from light to dark leaves them black.
                Label2.ForeColor = Color.Black
                ToolStripButton4.ForeColor = Color.Black
                ToolStripButton9.ForeColor = Color.Black

                ToolStripButton16.ForeColor = Color.Black
                ToolStripButton23.ForeColor = Color.Black
                ToolStripButton24.ForeColor = Color.Black
                ToolStripButton25.ForeColor = Color.Black
                ToolStripButton26.ForeColor = Color.Black
                ToolStripButton27.ForeColor = Color.Black
                ToolStripButton28.ForeColor = Color.Black
                ToolStripButton30.ForeColor = Color.Black

                ToolStripButton31.ForeColor = Color.Black
                ToolStripButton36.ForeColor = Color.Black
                ToolStripButton37.ForeColor = Color.Black

                Layout0ToolStripButton.ForeColor = Color.Black
                Layout1ToolStripButton.ForeColor = Color.Black
                Layout2ToolStripButton.ForeColor = Color.Black
                Layout3ToolStripButton.ForeColor = Color.Black
                Layout4ToolStripButton.ForeColor = Color.Black
                Layout5ToolStripButton.ForeColor = Color.Black

                ToolStripButton2.ForeColor = Color.Black

                ToolStripButton14.ForeColor = Color.Black
                ToolStripButton15.ForeColor = Color.Black

                ToolStripButton34.ForeColor = Color.Black
                ToolStripButton35.ForeColor = Color.Black
                ToolStripButton40.ForeColor = Color.Black
                ToolStripButton41.ForeColor = Color.Black

                NavCDrv0.ForeColor = Color.Black
                NavCDrv1.ForeColor = Color.Black
                NavCDrv2.ForeColor = Color.Black
                NavCDrv3.ForeColor = Color.Black
                NavCDrv4.ForeColor = Color.Black
                NavCDrv5.ForeColor = Color.Black
                NavCDrv6.ForeColor = Color.Black
                NavCDrv7.ForeColor = Color.Black
                NavCDrv8.ForeColor = Color.Black
                NavCDrv9.ForeColor = Color.Black
                NavCDrv10.ForeColor = Color.Black
                NavCDrv11.ForeColor = Color.Black
                NavCDrv12.ForeColor = Color.Black
                NavCDrv13.ForeColor = Color.Black
                NavCDrv14.ForeColor = Color.Black
                NavCDrv15.ForeColor = Color.Black
                NavCDrv16.ForeColor = Color.Black
                NavCDrv17.ForeColor = Color.Black
                NavCDrv18.ForeColor = Color.Black
                NavCDrv19.ForeColor = Color.Black
                NavCDrv20.ForeColor = Color.Black
                NavCDrv21.ForeColor = Color.Black
                NavCDrv22.ForeColor = Color.Black
                NavCDrv23.ForeColor = Color.Black
                NavCDrv24.ForeColor = Color.Black
                NavCDrv25.ForeColor = Color.Black
                NavCDrv26.ForeColor = Color.Black
                NavCDrv27.ForeColor = Color.Black
                NavCDrv28.ForeColor = Color.Black
                NavCDrv29.ForeColor = Color.Black
                NavCDrv30.ForeColor = Color.Black

                Fav0.ForeColor = Color.Black
                Fav1.ForeColor = Color.Black
                Fav2.ForeColor = Color.Black
                Fav3.ForeColor = Color.Black
                Fav4.ForeColor = Color.Black
                Fav5.ForeColor = Color.Black
                Fav6.ForeColor = Color.Black
                Fav7.ForeColor = Color.Black
                Fav8.ForeColor = Color.Black
                Fav9.ForeColor = Color.Black
                Fav10.ForeColor = Color.Black
                Fav11.ForeColor = Color.Black
                Fav12.ForeColor = Color.Black
                Fav13.ForeColor = Color.Black
                Fav14.ForeColor = Color.Black
                Fav15.ForeColor = Color.Black
                Fav16.ForeColor = Color.Black
                Fav17.ForeColor = Color.Black
                Fav18.ForeColor = Color.Black
                Fav19.ForeColor = Color.Black
                Fav20.ForeColor = Color.Black
                Fav21.ForeColor = Color.Black
                Fav22.ForeColor = Color.Black
                Fav23.ForeColor = Color.Black
                Fav24.ForeColor = Color.Black
                Fav25.ForeColor = Color.Black
                Fav26.ForeColor = Color.Black
                Fav27.ForeColor = Color.Black
                Fav28.ForeColor = Color.Black
                Fav29.ForeColor = Color.Black
                Fav30.ForeColor = Color.Black
                Fav31.ForeColor = Color.Black
                Fav32.ForeColor = Color.Black
                Fav33.ForeColor = Color.Black
                Fav34.ForeColor = Color.Black

                ' These inverted icons are assigned only for the non-Blau light themes. Blau and
                ' the dark themes keep their current images on these buttons.
                ToolStripButton2.Image = Form2.icon2_inv.Image
                ToolStripButton33.Image = Form2.icon3_inv.Image
                ToolStripButton32.Image = Form2.icon4_inv.Image
                ToolStripButton13.Image = Form2.icon5_inv.Image
                ToolStripButton38.Image = Form2.icon6_inv.Image

                kategRed.BackColor = Color.FromArgb(212, 48, 48)
                kategYellow.BackColor = Color.FromArgb(172, 172, 32)
                kategGreen.BackColor = Color.FromArgb(32, 172, 32)
                kategCyan.BackColor = Color.FromArgb(32, 172, 172)
            End If

            ' Blau's ToolStripLabel1 stays white, while Label5 to Label7 keep the black set at the
            ' start of this block.
            If theme = "Blau" Then
                ToolStripLabel1.ForeColor = Color.White
            Else
                ToolStripLabel1.ForeColor = Color.Black
                Label5.ForeColor = Color.Black
                Label6.ForeColor = Color.Black
                Label7.ForeColor = Color.Black
            End If


        Else
            ' The dark-theme branch recolours only these captions and buttons. Many controls set
            ' to black in the light branch are left as they are.
            Label2.ForeColor = Color.White

            Status1.ForeColor = Color.White
            Status2.ForeColor = Color.White

            Tab1.ForeColor = Color.White
            Tab1b.ForeColor = Color.White

            Tab2.ForeColor = Color.White
            Tab2b.ForeColor = Color.White

            ToolStripButton2.ForeColor = Color.White

            ToolStripButton14.ForeColor = Color.White
            ToolStripButton15.ForeColor = Color.White

            ToolStripLabel1.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White

        End If

        ' Schwarz replaces both colours of this pair, while Blau, Pastellfarben, Sandstein and
        ' Weiß replace only backLab1.
        Dim backLab1 = Form2.backCol2.BackColor
        ' backLab1 and backLab2 form the active/inactive pair for the tabs and header titles
        ' below. By default they are backCol2 and backCol3.
        Dim backLab2 = Form2.backCol3.BackColor
        ' Schwarz uses two neutral greys for every variant, so the tabs do not take on the
        ' variant's accent colour.
        If theme = "Schwarz" Then
            backLab1 = Color.FromArgb(24, 24, 24)
            backLab2 = Color.FromArgb(36, 36, 36)
        End If
        ' Blau lightens only the active tab to a muted blue, and backLab2 stays backCol3's dark
        ' blue.
        If theme = "Blau" Then
            backLab1 = Color.FromArgb(110, 125, 173)
        End If
        If theme = "Pastellfarben" Then
            backLab1 = Color.FromArgb(237, 231, 225)
        End If
        If theme = "Sandstein" Then
            backLab1 = Color.FromArgb(237, 231, 225)
        End If
        If theme = "Weiß" Then
            backLab1 = Color.FromArgb(244, 244, 244)
        End If

        ' When tab1_tab is 2, Tab1b gets backLab1 and Tab1 gets backLab2; any other value gives
        ' the reverse. The same rule applies to tab2_tab and to Form2.Fenster.Text = "2" below.
        If tab1_tab = 2 Then
            ' The tab marked by tab1_tab takes backLab1 and its partner takes backLab2. A change
            ' to tab1_tab therefore needs this method to run again to move the highlight.
            Tab1b.BackColor = backLab1
            Tab1.BackColor = backLab2
        Else
            Tab1.BackColor = backLab1
            Tab1b.BackColor = backLab2
        End If

        If tab2_tab = 2 Then
            Tab2b.BackColor = backLab1
            Tab2.BackColor = backLab2
        Else
            Tab2.BackColor = backLab1
            Tab2b.BackColor = backLab2
        End If

        ' Fenster.Text is compared as text, so only the exact string "2" selects HeaderTitle2 as
        ' the highlighted title.
        If Form2.Fenster.Text = "2" Then
            HeaderTitle2.BackColor = backLab1
            HeaderTitle1.BackColor = backLab2
        Else
            HeaderTitle1.BackColor = backLab1
            HeaderTitle2.BackColor = backLab2
        End If

        ' Label9 and Label11 are set again here, replacing the values from the list-colour block.
        If theme = "Dunkelgrau" Or theme = "Blau" Or theme = "Schwarz" Then
            ' Blau uses the same strong blue for the labels and task selectors as the light
            ' themes, because those controls sit on light backgrounds in Blau.
            If theme = "Blau" Then
                Label9.ForeColor = Color.FromArgb(0, 52, 216)
                Label11.ForeColor = Color.FromArgb(0, 52, 216)

                taskSel0.ForeColor = Color.FromArgb(0, 52, 216)
                taskSel1.ForeColor = Color.FromArgb(0, 52, 216)
                taskSel2.ForeColor = Color.FromArgb(0, 52, 216)
                taskSel3.ForeColor = Color.FromArgb(0, 52, 216)
                taskSel4.ForeColor = Color.FromArgb(0, 52, 216)
                taskSel5.ForeColor = Color.FromArgb(0, 52, 216)
            Else
                Label9.ForeColor = Color.FromArgb(224, 224, 255)
                Label11.ForeColor = Color.FromArgb(224, 224, 255)

                taskSel0.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel1.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel2.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel3.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel4.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel5.ForeColor = Color.FromArgb(224, 224, 255)

                ' nav1A to nav1F and nav2A to nav2F are coloured only in this dark-theme branch.
                ' Blau and the light themes leave their text colour unchanged.
                nav1A.ForeColor = Color.White
                nav1B.ForeColor = Color.White
                nav1C.ForeColor = Color.White
                nav1D.ForeColor = Color.White
                nav1E.ForeColor = Color.White
                nav1F.ForeColor = Color.White

                nav2A.ForeColor = Color.White
                nav2B.ForeColor = Color.White
                nav2C.ForeColor = Color.White
                nav2D.ForeColor = Color.White
                nav2E.ForeColor = Color.White
                nav2F.ForeColor = Color.White
            End If
        Else
            ' USBLink and networkLink get colours only for the light themes here and in the Form64
            ' block. Dark themes leave them unchanged.
            USBLink.ForeColor = Color.FromArgb(0, 52, 216)
            networkLink.ForeColor = Color.FromArgb(0, 52, 216)

            ' This repeats the light-theme colour given to Label9 and Label11 in the list-colour
            ' block.
            Label9.ForeColor = Color.FromArgb(0, 52, 216)
            Label11.ForeColor = Color.FromArgb(0, 52, 216)

            taskSel0.ForeColor = Color.FromArgb(0, 52, 216)
            taskSel1.ForeColor = Color.FromArgb(0, 52, 216)
            taskSel2.ForeColor = Color.FromArgb(0, 52, 216)
            taskSel3.ForeColor = Color.FromArgb(0, 52, 216)
            taskSel4.ForeColor = Color.FromArgb(0, 52, 216)
            taskSel5.ForeColor = Color.FromArgb(0, 52, 216)
        End If


        'darker'
        Line1.BackColor = Form2.lineCol.BackColor
        ' All fourteen separator lines share lineCol, so changing one palette field recolours
        ' every divider.
        Line2.BackColor = Form2.lineCol.BackColor
        Line3.BackColor = Form2.lineCol.BackColor
        Line4.BackColor = Form2.lineCol.BackColor
        Line5.BackColor = Form2.lineCol.BackColor
        Line6.BackColor = Form2.lineCol.BackColor
        Line7.BackColor = Form2.lineCol.BackColor
        Line8.BackColor = Form2.lineCol.BackColor
        Line9.BackColor = Form2.lineCol.BackColor
        Line10.BackColor = Form2.lineCol.BackColor
        Line11.BackColor = Form2.lineCol.BackColor
        Line12.BackColor = Form2.lineCol.BackColor
        Line13.BackColor = Form2.lineCol.BackColor
        Line14.BackColor = Form2.lineCol.BackColor

        Dim Colorology_R0 As String
        Dim Colorology_G0 As String
        Dim Colorology_B0 As String
        ' Line1 holds lineCol, which is saved under the "0" keys.
        Colorology_R0 = Line1.BackColor.R
        Colorology_G0 = Line1.BackColor.G
        Colorology_B0 = Line1.BackColor.B
        ' The "0" keys are written last. A failure before this point still leaves the earlier
        ' gui_color keys saved.
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", Colorology_R0)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", Colorology_G0)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", Colorology_B0)

        ' This runs after everything is saved, so these colours reach the controls only and not
        ' the stored palette. Bars and buttons take Form64's background with white text.
        If Form64.isOn.Text = "1" Then
            ' MenuStrip1 already had its theme colour saved under the "4" keys, so Form64's
            ' background changes only the display.
            MenuStrip1.BackColor = Form64.BackColor
            ToolStrip2.BackColor = Form64.BackColor
            ToolStrip4.BackColor = Form64.BackColor
            ToolStrip5.BackColor = Form64.BackColor
            ToolStrip6.BackColor = Form64.BackColor

            ToolStrip8.BackColor = Form64.BackColor 'Thumbnail-Leiste'
            ToolStrip9.BackColor = Form64.BackColor
            ToolStrip12.BackColor = Form64.BackColor

            Abdeckung.BackColor = Form64.BackColor

            ' ToolStripButton12, 17, 22 and 29 are coloured only here, so outside Form64 mode they
            ' keep their designer colour.
            ToolStripButton4.ForeColor = Color.White
            ToolStripButton9.ForeColor = Color.White
            ToolStripButton12.ForeColor = Color.White

            ToolStripButton16.ForeColor = Color.White
            ToolStripButton17.ForeColor = Color.White
            ToolStripButton22.ForeColor = Color.White
            ToolStripButton23.ForeColor = Color.White
            ToolStripButton24.ForeColor = Color.White
            ToolStripButton25.ForeColor = Color.White
            ToolStripButton26.ForeColor = Color.White
            ToolStripButton27.ForeColor = Color.White

            ToolStripButton29.ForeColor = Color.White
            ToolStripButton28.ForeColor = Color.White
            ToolStripButton30.ForeColor = Color.White
            ToolStripButton31.ForeColor = Color.White

            ToolStripButton34.ForeColor = Color.White
            ToolStripButton35.ForeColor = Color.White
            ToolStripButton36.ForeColor = Color.White
            ToolStripButton37.ForeColor = Color.White
            ToolStripButton40.ForeColor = Color.White
            ToolStripButton41.ForeColor = Color.White

            Layout0ToolStripButton.ForeColor = Color.White
            Layout1ToolStripButton.ForeColor = Color.White
            Layout2ToolStripButton.ForeColor = Color.White
            Layout3ToolStripButton.ForeColor = Color.White
            Layout4ToolStripButton.ForeColor = Color.White
            Layout5ToolStripButton.ForeColor = Color.White

            ' Verlauf0 to Verlauf19 are coloured only in this block, so they switch to white when
            ' Form64 mode is on and otherwise keep their current colour.
            Verlauf0.ForeColor = Color.White
            Verlauf1.ForeColor = Color.White
            Verlauf2.ForeColor = Color.White
            Verlauf3.ForeColor = Color.White
            Verlauf4.ForeColor = Color.White
            Verlauf5.ForeColor = Color.White
            Verlauf6.ForeColor = Color.White
            Verlauf7.ForeColor = Color.White
            Verlauf8.ForeColor = Color.White
            Verlauf9.ForeColor = Color.White

            Verlauf10.ForeColor = Color.White
            Verlauf11.ForeColor = Color.White
            Verlauf12.ForeColor = Color.White
            Verlauf13.ForeColor = Color.White
            Verlauf14.ForeColor = Color.White
            Verlauf15.ForeColor = Color.White
            Verlauf16.ForeColor = Color.White
            Verlauf17.ForeColor = Color.White
            Verlauf18.ForeColor = Color.White
            Verlauf19.ForeColor = Color.White

            ' This reads ToolStrip2 right after it was set, so the panel matches Form64's colour.
            networkNoticePanel.BackColor = ToolStrip2.BackColor
            ' USBLink and networkLink get the pale text colour used elsewhere for dark themes, for
            ' contrast against Form64's background.
            USBLink.ForeColor = Color.FromArgb(224, 224, 255)
            networkLink.ForeColor = Color.FromArgb(224, 224, 255)

        End If

    End Sub

    ''' <summary>
    ''' The new image is assigned before the old one is disposed, so the control never shows a
    ''' disposed image. Passing the image it already holds skips disposal, and a control without a
    ''' background image disposes nothing.
    ''' </summary>
    Private Sub replaceBackgroundImage(target As Control, img As Image)
        Dim old As Image = target.BackgroundImage
        target.BackgroundImage = img
        If old IsNot Nothing AndAlso old IsNot img Then old.Dispose()
    End Sub

End Class
