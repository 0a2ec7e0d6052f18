''' <summary>
''' Scans the editor text in Form2.RichTextBox1 for a fixed list of frequent spelling mistakes, then
''' for badly joined number-word combinations. Form3.lang picks a German or an English list. The
''' caller prepares the form with initForm, and a tick of Timer1 then starts Suchen_DE or Suchen_EN,
''' which turns the timer off and runs the whole scan in that one call. Each hit is selected in the
''' editor and passed to Form8, shown as a modal dialog, together with the suggested spelling. The
''' flags abbruch, foundSomething and quitNow are shared by the scan, the Cancel button and the
''' closing handler. Cancelling only raises abbruch; the scan then closes the form itself after
''' raising quitNow.
''' </summary>
Public Class Form4
    ''' <summary>
    ''' Cancel flag. It is 0 after initForm and becomes 1 once setAbbruch runs or a close is refused
    ''' by FormClosing. The scan reads it after every Form8 dialog and after each delimiter pass,
    ''' and jumps to its exit block when it reads 1; a value of 1 also suppresses the final
    ''' "finished" message. It is declared without a type, so it holds an Object and relies on
    ''' late-bound comparison with 1 and 0.
    ''' </summary>
    Dim abbruch
    ''' <summary>
    ''' Set to 1 only through setFoundSomething; nothing else in this class sets it to 1. While it
    ''' stays 0, the scan's exit block puts back the caret position and selection length the editor
    ''' had before the scan. Once it is 1, the last selection made during the scan is left in place.
    ''' </summary>
    Dim foundSomething
    ''' <summary>
    ''' Gate for FormClosing. While it is 0, any attempt to close the window is turned into a cancel
    ''' request. The scan methods set it to 1 directly before their own Me.Close so that this close
    ''' goes through. initForm clears it again, so a reused instance is guarded anew.
    ''' </summary>
    Dim quitNow

    ''' <summary>
    ''' Requests a stop of the running scan, but nothing halts at once. The scan reads abbruch only
    ''' after a Form8 dialog returns and after each of the 20 delimiter passes, where
    ''' Application.DoEvents lets the button click reach this method. The stop therefore takes
    ''' effect at the next such check. The method is Public, so other forms can request the stop as
    ''' well.
    ''' </summary>
    Public Sub setAbbruch()
        abbruch = 1
    End Sub

    ''' <summary>
    ''' Marks that the scan must not restore the editor's original selection when it ends. Its only
    ''' effect in this class is in the exit block of Suchen_DE and Suchen_EN, where both restoring
    ''' lines test the flag.
    ''' </summary>
    Public Sub setFoundSomething()
        foundSomething = 1
    End Sub

    ''' <summary>
    ''' Has to run before Timer1 fires. Setting all three flags to 0 keeps a run that ended with
    ''' abbruch or quitNow at 1 from making the next scan exit at once or letting a close through
    ''' unguarded. It also localises the captions and may copy the background colour from Form60.
    ''' </summary>
    Public Sub initForm()
        abbruch = 0
        foundSomething = 0
        quitNow = 0
        ' Form3.lang.Text = "1" selects the English texts throughout this form; any other value
        ' keeps the German wording. In German only Label1 is set here, so the window caption and
        ' the button text stay as designed.
        If Form3.lang.Text = "1" Then
            Me.Text = "Find Frequent Spelling Mistakes"
            Label1.Text = "Review 0 % complete."
            Button1.Text = "Cancel"
        Else
            Label1.Text = "Prüfung zu 0 % abgeschlossen."
        End If
        ' When Form60.isOn.Text is "1", this form takes over Form60's background colour; otherwise
        ' the designed colour stays.
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Opens the help viewer OCHelp.exe from the application folder. Because of On Error Resume
    ''' Next, a missing or failing executable raises no error, and the cursor is still set back to
    ''' the arrow afterwards.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        ' The wait cursor is visible only while Shell starts the process. Shell does not wait for
        ' the viewer, so the arrow comes back right away.
        Cursor = Cursors.WaitCursor
        If Form3.lang.Text = "1" Then
            ' The executable path is wrapped in double quotes so that an install folder containing
            ' spaces stays one token on the command line. The argument after it differs by
            ' language, the English one adding EN. Wait is False, so Shell returns at once and
            ' this form does not block on the help window.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" " & "44EN", AppWinStyle.NormalFocus, False, -1)
        Else
            Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" " & "44", AppWinStyle.NormalFocus, False, -1)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Entry point of the scan. Each Suchen method disables Timer1 as its first working step, so
    ''' one enable of the timer leads to one scan. The language flag decides which word list is
    ''' used.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Suchen_EN()
        Else
            Suchen_DE()
        End If
    End Sub

    ''' <summary>
    ''' Runs the German scan in two phases. Phase one makes 20 passes, one per delimiter pair, and
    ''' each pass checks all 361 table entries wrapped in that pair. Phase two searches 110
    ''' number-word patterns as plain substrings. Every hit is selected in Form2.RichTextBox1, and
    ''' Form8 is shown modally with the suggestion. At the label ende the method restores the
    ''' selection, reports completion unless cancelled, sets quitNow and closes the form.
    ''' </summary>
    Public Sub Suchen_DE()
        ' With On Error Resume Next, a runtime error in any statement is ignored and execution
        ' moves to the next statement, so a failing search or selection step does not end the
        ' scan.
        On Error Resume Next
        Dim rzaehler As Integer
        Dim rstellezuerst As Integer
        ' The timer is turned off first. Otherwise it could tick again while the scan pumps
        ' messages through DoEvents and modal dialogs, and that tick would start a second scan
        ' inside the first.
        Timer1.Enabled = False
        ' A bound of 361 gives indices 0 to 361. Index 0 stays unused and the loop runs 1 to 361,
        ' so original(i) and ersetzung(i) pair up by index. Adding an entry means raising both
        ' bounds and the inner loop limit together, and keeping the case-sensitive block at the
        ' end of the table.
        Dim original(361) As String
        Dim ersetzung(361) As String
        ' wort, position, letzte, loesung and m are untyped Objects. letzte keeps the index of the
        ' last hit shown, across all words and all passes, and is compared with loesung to skip a
        ' repeat at the same spot.
        Dim wort
        Dim position
        Dim letzte
        Dim loesung
        ' alternative and textprüfen are used only in phase two, for the pattern searched and the
        ' suggestion offered.
        Dim alternative As String
        Dim textprüfen As String
        Dim m
        ' The user's caret and selection are saved before the scan starts moving the selection.
        ' The exit block writes them back unless foundSomething is 1.
        rstellezuerst = Form2.RichTextBox1.SelectionStart
        rzaehler = Form2.RichTextBox1.SelectionLength
        ' Setting the selection start to 0 makes the first search begin at the start of the text,
        ' because every search computes its start position as SelectionStart + 1.
        Form2.RichTextBox1.SelectionStart = 0
        Form2.RichTextBox1.SelectionLength = 0
        ' Lookup table: original holds the misspelling to search for, and ersetzung holds the
        ' suggestion shown in Form8. Entries below 245 are compared without regard to case, so
        ' "Author" in the text also matches "author" here. The capitalised suggestion is only
        ' passed to Form8 for display; this method never writes it into the text.
        original(1) = "author" : ersetzung(1) = "Autor"
        original(2) = "dähmlich" : ersetzung(2) = "dämlich"
        original(3) = "dähmliche" : ersetzung(3) = "dämliche"
        original(4) = "dähmlichen" : ersetzung(4) = "dämlichen"
        original(5) = "dähmlicher" : ersetzung(5) = "dämlicher"
        original(6) = "dähmliches" : ersetzung(6) = "dämliches"
        original(7) = "maschiene" : ersetzung(7) = "Maschine"
        original(8) = "maschienen" : ersetzung(8) = "Maschinen"
        original(9) = "nähmaschiene" : ersetzung(9) = "Nähmaschine"
        original(10) = "nähmaschienen" : ersetzung(10) = "Nähmaschinen"
        original(11) = "nähmlich" : ersetzung(11) = "nämlich"
        original(12) = "waschmaschiene" : ersetzung(12) = "Waschmaschine"
        original(13) = "waschmaschienen" : ersetzung(13) = "Waschmaschinen"
        original(14) = "nciht" : ersetzung(14) = "nicht"
        original(15) = "reperatur" : ersetzung(15) = "Reparatur"
        original(16) = "reperieren" : ersetzung(16) = "reparieren"
        original(17) = "reperiert" : ersetzung(17) = "repariert"
        original(18) = "reperierte" : ersetzung(18) = "reparierte"
        original(19) = "reperierten" : ersetzung(19) = "reparierten"
        original(20) = "rhytmus" : ersetzung(20) = "Rhythmus"
        original(21) = "rythmus" : ersetzung(21) = "Rhythmus"
        original(22) = "satnd" : ersetzung(22) = "Stand"
        original(23) = "serh" : ersetzung(23) = "sehr"
        original(24) = "standart" : ersetzung(24) = "Standard"
        original(25) = "standarts" : ersetzung(25) = "Standards"
        original(26) = "stehgreif" : ersetzung(26) = "Stegreif"
        original(27) = "tip" : ersetzung(27) = "Tipp"
        original(28) = "tips" : ersetzung(28) = "Tipps"
        original(29) = "datein" : ersetzung(29) = "Dateien"
        original(30) = "lizens" : ersetzung(30) = "Lizenz"
        original(31) = "lizensiert" : ersetzung(31) = "lizenziert"
        original(32) = "lizensierung" : ersetzung(32) = "Lizenzierung"
        original(33) = "lizensierte" : ersetzung(33) = "lizenzierte"
        original(34) = "lizensierten" : ersetzung(34) = "lizenzierten"
        original(35) = "lizensiertem" : ersetzung(35) = "lizenziertem"
        original(36) = "lizensierter" : ersetzung(36) = "lizenzierter"
        original(37) = "nihct" : ersetzung(37) = "nicht"
        original(38) = "agressiv" : ersetzung(38) = "aggressiv"
        original(39) = "agressive" : ersetzung(39) = "aggressive"
        original(40) = "agressivem" : ersetzung(40) = "aggressivem"
        original(41) = "agressiven" : ersetzung(41) = "aggressiven"
        original(42) = "agressiver" : ersetzung(42) = "aggressiver"
        original(43) = "atrappe" : ersetzung(43) = "Attrappe"
        original(44) = "atrappen" : ersetzung(44) = "Attrappen"
        original(45) = "authorisiert" : ersetzung(45) = "autorisiert"
        original(46) = "authorisierte" : ersetzung(46) = "autorisierte"
        original(47) = "authorisierten" : ersetzung(47) = "autorisierten"
        original(48) = "authorisiertem" : ersetzung(48) = "autorisiertem"
        original(49) = "authorisierter" : ersetzung(49) = "autorisierter"
        original(50) = "authorisierung" : ersetzung(50) = "Autorisierung"
        original(51) = "billiard" : ersetzung(51) = "Billard"
        original(52) = "billiardspiel" : ersetzung(52) = "Billardspiel"
        original(53) = "bischen" : ersetzung(53) = "bisschen"
        original(54) = "brilliant" : ersetzung(54) = "brillant"
        original(55) = "brilliante" : ersetzung(55) = "brillante"
        original(56) = "brilliantem" : ersetzung(56) = "brillantem"
        original(57) = "brillianten" : ersetzung(57) = "brillanten"
        original(58) = "brillianter" : ersetzung(58) = "brillanter"
        original(59) = "brillianz" : ersetzung(59) = "Brillanz"
        original(60) = "gallerie" : ersetzung(60) = "Galerie"
        original(61) = "gallerien" : ersetzung(61) = "Galerien"
        original(62) = "gradwanderung" : ersetzung(62) = "Gratwanderung"
        original(63) = "looser" : ersetzung(63) = "Loser"
        original(64) = "projezieren" : ersetzung(64) = "projizieren"
        original(65) = "projeziert" : ersetzung(65) = "projiziert"
        original(66) = "projezierte" : ersetzung(66) = "projizierte"
        original(67) = "reflektion" : ersetzung(67) = "Reflexion"
        original(68) = "rückrad" : ersetzung(68) = "Rückgrat"
        original(69) = "rückgrad" : ersetzung(69) = "Rückgrat"
        original(70) = "rückrat" : ersetzung(70) = "Rückgrat"
        original(71) = "seriösität" : ersetzung(71) = "Seriosität"
        original(72) = "stadthalter" : ersetzung(72) = "Statthalter"
        original(73) = "stadthalters" : ersetzung(73) = "Statthalters"
        original(74) = "stadthalterschaft" : ersetzung(74) = "Statthalterschaft"
        original(75) = "terrabyte" : ersetzung(75) = "Terabyte"
        original(76) = "vorraus" : ersetzung(76) = "Voraus"
        original(77) = "wiederspruch" : ersetzung(77) = "Widerspruch"
        original(78) = "wiedersprüche" : ersetzung(78) = "Widersprüche"
        original(79) = "wiedersprüchlich" : ersetzung(79) = "widersprüchlich"
        original(80) = "wiedersprüchliche" : ersetzung(80) = "widersprüchliche"
        original(81) = "wiedersprüchlichem" : ersetzung(81) = "widersprüchlichem"
        original(82) = "wiedersprüchlichen" : ersetzung(82) = "widersprüchlichen"
        original(83) = "wiedersprüchlicher" : ersetzung(83) = "widersprüchlicher"
        original(84) = "wiedersprüchliches" : ersetzung(84) = "widersprüchliches"
        original(85) = "agressor" : ersetzung(85) = "Aggressor"
        original(86) = "agressors" : ersetzung(86) = "Aggressors"
        original(87) = "agression" : ersetzung(87) = "Aggression"
        original(88) = "agressionen" : ersetzung(88) = "Aggressionen"
        original(89) = "atraktiv" : ersetzung(89) = "attraktiv"
        original(90) = "atraktive" : ersetzung(90) = "attraktive"
        original(91) = "atraktivem" : ersetzung(91) = "attraktivem"
        original(92) = "atraktiven" : ersetzung(92) = "attraktiven"
        original(93) = "atraktiver" : ersetzung(93) = "attraktiver"
        original(94) = "atraktivität" : ersetzung(94) = "Attraktivität"
        original(95) = "authorisation" : ersetzung(95) = "Autorisation"
        original(96) = "wiederstand" : ersetzung(96) = "Widerstand"
        original(97) = "wiederstandslos" : ersetzung(97) = "widerstandslos"
        original(98) = "wiederstehen" : ersetzung(98) = "widerstehen"
        original(99) = "wiederspiegeln" : ersetzung(99) = "widerspiegeln"
        original(100) = "wiederspiegelt" : ersetzung(100) = "widerspiegelt"
        original(101) = "wiederspiegelte" : ersetzung(101) = "widerspiegelte"
        original(102) = "wiederspiegelten" : ersetzung(102) = "widerspiegelten"
        original(103) = "wiederruf" : ersetzung(103) = "Widerruf"
        original(104) = "wiederrufs" : ersetzung(104) = "Widerrufs"
        original(105) = "nehmlich" : ersetzung(105) = "nämlich"
        original(106) = "rhytmen" : ersetzung(106) = "Rhythmen"
        original(107) = "rythmen" : ersetzung(107) = "Rhythmen"
        original(108) = "authoren" : ersetzung(108) = "Autoren"
        original(109) = "authorin" : ersetzung(109) = "Autorin"
        original(110) = "terrabytes" : ersetzung(110) = "Terabytes"
        original(111) = "vorraussichtlich" : ersetzung(111) = "voraussichtlich"
        original(112) = "vorraussichtlichem" : ersetzung(112) = "voraussichtlichem"
        original(113) = "vorraussichtlichen" : ersetzung(113) = "voraussichtlichen"
        original(114) = "vorraussichtlicher" : ersetzung(114) = "voraussichtlicher"
        original(115) = "vorraussichtliches" : ersetzung(115) = "voraussichtliches"
        original(116) = "diphterie" : ersetzung(116) = "Diphtherie"
        original(117) = "annormal" : ersetzung(117) = "anomal"
        original(118) = "annormalem" : ersetzung(118) = "anomalem"
        original(119) = "annormalen" : ersetzung(119) = "anomalen"
        original(120) = "annormaler" : ersetzung(120) = "anomaler"
        original(121) = "annormales" : ersetzung(121) = "anomales"
        original(122) = "bescheit" : ersetzung(122) = "Bescheid"
        original(123) = "bißchen" : ersetzung(123) = "bisschen"
        original(124) = "cod" : ersetzung(124) = "Code"
        original(125) = "umfall" : ersetzung(125) = "Unfall"
        original(126) = "umfallauto" : ersetzung(126) = "Unfallauto"
        original(127) = "umfallautos" : ersetzung(127) = "Unfallautos"
        original(128) = "umfallwagen" : ersetzung(128) = "Unfallwagen"
        original(129) = "insbesonders" : ersetzung(129) = "insbesondere"
        original(130) = "dei" : ersetzung(130) = "die"
        original(131) = "kommas" : ersetzung(131) = "Kommata"
        original(132) = "pizzas" : ersetzung(132) = "Pizzen"
        original(133) = "tollerant" : ersetzung(133) = "tolerant"
        original(134) = "tolleranz" : ersetzung(134) = "Toleranz"
        original(135) = "tollerante" : ersetzung(135) = "tolerante"
        original(136) = "tolleranten" : ersetzung(136) = "toleranten"
        original(137) = "tollerantem" : ersetzung(137) = "tolerantem"
        original(138) = "tolleranter" : ersetzung(138) = "toleranter"
        original(139) = "intollerant" : ersetzung(139) = "intolerant"
        original(140) = "intolleranz" : ersetzung(140) = "Intoleranz"
        original(141) = "intollerante" : ersetzung(141) = "intolerante"
        original(142) = "intolleranten" : ersetzung(142) = "intoleranten"
        original(143) = "intollerantem" : ersetzung(143) = "intolerantem"
        original(144) = "intolleranter" : ersetzung(144) = "intoleranter"
        original(145) = "tollierieren" : ersetzung(145) = "tolerieren"
        original(146) = "tollieriert" : ersetzung(146) = "toleriert"
        original(147) = "tollierierte" : ersetzung(147) = "tolerierte"
        original(148) = "tollierierten" : ersetzung(148) = "tolerierten"
        original(149) = "tollierierter" : ersetzung(149) = "tolerierter"
        original(150) = "tollerantes" : ersetzung(150) = "tolerantes"
        original(151) = "intollerantes" : ersetzung(151) = "intolerantes"
        original(152) = "entgeld" : ersetzung(152) = "Entgelt"
        original(153) = "endgeld" : ersetzung(153) = "Entgelt"
        original(154) = "endgelt" : ersetzung(154) = "Entgelt"
        original(155) = "wohlmöglich" : ersetzung(155) = "womöglich"
        original(156) = "bedürftnis" : ersetzung(156) = "Bedürfnis"
        original(157) = "bedürftnisse" : ersetzung(157) = "Bedürfnisse"
        original(158) = "bedürftnissen" : ersetzung(158) = "Bedürfnissen"
        original(159) = "seperat" : ersetzung(159) = "separat"
        original(160) = "seperate" : ersetzung(160) = "separate"
        original(161) = "seperaten" : ersetzung(161) = "separaten"
        original(162) = "seperater" : ersetzung(162) = "separater"
        original(163) = "seperates" : ersetzung(163) = "separates"
        original(164) = "wohlmöglich" : ersetzung(164) = "womöglich"
        original(165) = "unauthorisiert" : ersetzung(165) = "unautorisiert"
        original(166) = "unauthorisierte" : ersetzung(166) = "unautorisierte"
        original(167) = "unauthorisierten" : ersetzung(167) = "unautorisierten"
        original(168) = "unauthorisiertem" : ersetzung(168) = "unautorisiertem"
        original(169) = "unauthorisierter" : ersetzung(169) = "unautorisierter"
        ' Entries 170 to 174 and 219 to 220 contain a space, so they match only as word pairs. For
        ' example, "er tod" matches in " er tod." when m = 2. The delimiter wraps the whole
        ' phrase, so " der tod " matches entry 170 only: "er tod" would need a space before the
        ' "e", and there the text has a "d".
        original(170) = "der tot" : ersetzung(170) = "der Tod"
        original(171) = "er tod" : ersetzung(171) = "er tot"
        original(172) = "sie tod" : ersetzung(172) = "sie tot"
        original(173) = "tod umfiel" : ersetzung(173) = "tot umfiel"
        original(174) = "tod umfallen" : ersetzung(174) = "tot umfallen"
        original(175) = "gescheint" : ersetzung(175) = "geschienen"
        original(176) = "kehrmaschiene" : ersetzung(176) = "Kehrmaschine"
        ' From here on, entries are compared case-sensitively (CompareMethod.Binary, chosen by
        ' wort >= 245), because they differ from the correct word only in case. A lowercase
        ' "montag" is flagged, while "Montag" is not. Inserting entries before this point shifts
        ' the block, and the 245 in the search loop would have to move with it.
        original(177) = "kehrmaschienen" : ersetzung(177) = "Kehrmaschinen"
        original(178) = "einsahm" : ersetzung(178) = "einsam"
        original(179) = "einsahme" : ersetzung(179) = "einsame"
        original(180) = "einsahmkeit" : ersetzung(180) = "Einsamkeit"
        original(181) = "zweisahm" : ersetzung(181) = "zweisam"
        original(182) = "zweisahmkeit" : ersetzung(182) = "Zweisamkeit"
        original(183) = "sahmen" : ersetzung(183) = "Samen"
        original(184) = "papir" : ersetzung(184) = "Papier"
        original(185) = "papire" : ersetzung(185) = "Papiere"
        original(186) = "briefpapir" : ersetzung(186) = "Briefpapier"
        original(187) = "fahrzeugpapire" : ersetzung(187) = "Fahrzeugpapiere"
        original(188) = "papirflieger" : ersetzung(188) = "Papierflieger"
        original(189) = "singel" : ersetzung(189) = "Single"
        original(190) = "doubel" : ersetzung(190) = "Double"
        original(191) = "tripel" : ersetzung(191) = "Triple"
        original(192) = "trippel" : ersetzung(192) = "Triple"
        original(193) = "tripple" : ersetzung(193) = "Triple"
        original(194) = "sylvester" : ersetzung(194) = "Silvester"
        original(195) = "sylvesterfeier" : ersetzung(195) = "Silvesterfeier"
        original(196) = "sylvesterabend" : ersetzung(196) = "Silvesterabend"
        original(197) = "sylvesterparty" : ersetzung(197) = "Silvesterparty"
        original(198) = "aprupt" : ersetzung(198) = "abrupt"
        original(199) = "aprupte" : ersetzung(199) = "abrupte"
        original(200) = "apruptes" : ersetzung(200) = "abruptes"
        original(201) = "aprupter" : ersetzung(201) = "abrupter"
        original(202) = "apruptem" : ersetzung(202) = "abruptem"
        original(203) = "aprupten" : ersetzung(203) = "abrupten"
        original(204) = "aprubt" : ersetzung(204) = "abrupt"
        original(205) = "aprubte" : ersetzung(205) = "abrupte"
        original(206) = "aprubtes" : ersetzung(206) = "abruptes"
        original(207) = "aprubter" : ersetzung(207) = "abrupter"
        original(208) = "aprubtem" : ersetzung(208) = "abruptem"
        original(209) = "aprubten" : ersetzung(209) = "abrupten"
        original(210) = "abrubt" : ersetzung(210) = "abrupt"
        original(211) = "abrubte" : ersetzung(211) = "abrupte"
        original(212) = "abrubtes" : ersetzung(212) = "abruptes"
        original(213) = "abrubter" : ersetzung(213) = "abrupter"
        original(214) = "abrubtem" : ersetzung(214) = "abruptem"
        original(215) = "abrubten" : ersetzung(215) = "abrupten"
        original(216) = "rigaros" : ersetzung(216) = "rigoros"
        original(217) = "rigeros" : ersetzung(217) = "rigoros"
        original(218) = "riguros" : ersetzung(218) = "rigoros"
        original(219) = "in wieweit" : ersetzung(219) = "inwieweit"
        original(220) = "in wiweit" : ersetzung(220) = "inwieweit"
        original(221) = "inwiweit" : ersetzung(221) = "inwieweit"
        original(222) = "mieserabel" : ersetzung(222) = "miserabel"
        original(223) = "mieserabler" : ersetzung(223) = "miserabler"
        original(224) = "mieserablen" : ersetzung(224) = "miserablen"
        original(225) = "mieserablem" : ersetzung(225) = "miserablem"
        original(226) = "mieserables" : ersetzung(226) = "miserables"
        original(227) = "mieserable" : ersetzung(227) = "miserable"
        original(228) = "mieserabeler" : ersetzung(228) = "miserabler"
        original(229) = "mieserabelen" : ersetzung(229) = "miserablen"
        original(230) = "mieserabelem" : ersetzung(230) = "miserablem"
        original(231) = "mieserabeles" : ersetzung(231) = "miserables"
        original(232) = "mieserabele" : ersetzung(232) = "miserable"
        ' Entries 301 to 349 work the other way round: the capitalised adverb forms are flagged
        ' and the lowercase ones are suggested. These are the hits most affected by the
        ' sentence-start check in the search loop.
        original(233) = "miserabeler" : ersetzung(233) = "miserabler"
        original(234) = "miserabelen" : ersetzung(234) = "miserablen"
        original(235) = "miserabelem" : ersetzung(235) = "miserablem"
        original(236) = "miserabeles" : ersetzung(236) = "miserables"
        original(237) = "miserabele" : ersetzung(237) = "miserable"
        original(238) = "allemale" : ersetzung(238) = "allemal"
        original(239) = "detailiert" : ersetzung(239) = "detailliert"
        original(240) = "detailierte" : ersetzung(240) = "detaillierte"
        original(241) = "detailierter" : ersetzung(241) = "detaillierter"
        original(242) = "detailierten" : ersetzung(242) = "detaillierten"
        original(243) = "detailiertem" : ersetzung(243) = "detailliertem"
        original(244) = "detailiertes" : ersetzung(244) = "detailliertes"
        original(245) = "montag" : ersetzung(245) = "Montag"
        original(246) = "dienstag" : ersetzung(246) = "Dienstag"
        original(247) = "mittwoch" : ersetzung(247) = "Mittwoch"
        original(248) = "donnerstag" : ersetzung(248) = "Donnerstag"
        original(249) = "freitag" : ersetzung(249) = "Freitag"
        original(250) = "samstag" : ersetzung(250) = "Samstag"
        original(251) = "sonntag" : ersetzung(251) = "Sonntag"
        original(252) = "montagfrüh" : ersetzung(252) = "Montagfrüh"
        original(253) = "dienstagfrüh" : ersetzung(253) = "Dienstagfrüh"
        original(254) = "mittwochfrüh" : ersetzung(254) = "Mittwochfrüh"
        original(255) = "donnerstagfrüh" : ersetzung(255) = "Donnerstagfrüh"
        original(256) = "freitagfrüh" : ersetzung(256) = "Freitagfrüh"
        original(257) = "samstagfrüh" : ersetzung(257) = "Samstagfrüh"
        original(258) = "sonntagfrüh" : ersetzung(258) = "Sonntagfrüh"
        original(259) = "montagmorgen" : ersetzung(259) = "Montagmorgen"
        original(260) = "dienstagmorgen" : ersetzung(260) = "Dienstagmorgen"
        original(261) = "mittwochmorgen" : ersetzung(261) = "Mittwochmorgen"
        original(262) = "donnerstagmorgen" : ersetzung(262) = "Donnerstagmorgen"
        original(263) = "freitagmorgen" : ersetzung(263) = "Freitagmorgen"
        original(264) = "samstagmorgen" : ersetzung(264) = "Samstagmorgen"
        original(265) = "sonntagmorgen" : ersetzung(265) = "Sonntagmorgen"
        original(266) = "montagvormittag" : ersetzung(266) = "Montagvormittag"
        original(267) = "dienstagvormittag" : ersetzung(267) = "Dienstagvormittag"
        original(268) = "mittwochvormittag" : ersetzung(268) = "Mittwochvormittag"
        original(269) = "donnerstagvormittag" : ersetzung(269) = "Donnerstagvormittag"
        original(270) = "freitagvormittag" : ersetzung(270) = "Freitagvormittag"
        original(271) = "samstagvormittag" : ersetzung(271) = "Samstagvormittag"
        original(272) = "sonntagvormittag" : ersetzung(272) = "Sonntagvormittag"
        original(273) = "montagmittag" : ersetzung(273) = "Montagmittag"
        original(274) = "dienstagmittag" : ersetzung(274) = "Dienstagmittag"
        original(275) = "mittwochmittag" : ersetzung(275) = "Mittwochmittag"
        original(276) = "donnerstagmittag" : ersetzung(276) = "Donnerstagmittag"
        original(277) = "freitagmittag" : ersetzung(277) = "Freitagmittag"
        original(278) = "samstagmittag" : ersetzung(278) = "Samstagmittag"
        original(279) = "sonntagmittag" : ersetzung(279) = "Sonntagmittag"
        original(280) = "montagnachmittag" : ersetzung(280) = "Montagnachmittag"
        original(281) = "dienstagnachmittag" : ersetzung(281) = "Dienstagnachmittag"
        ' The months close the table. Since they lie above 245, they too are matched only in their
        ' lowercase spelling.
        original(282) = "mittwochnachmittag" : ersetzung(282) = "Mittwochnachmittag"
        original(283) = "donnerstagnachmittag" : ersetzung(283) = "Donnerstagnachmittag"
        original(284) = "freitagnachmittag" : ersetzung(284) = "Freitagnachmittag"
        original(285) = "samstagnachmittag" : ersetzung(285) = "Samstagnachmittag"
        original(286) = "sonntagnachmittag" : ersetzung(286) = "Sonntagnachmittag"
        original(287) = "montagabend" : ersetzung(287) = "Montagabend"
        original(288) = "dienstagabend" : ersetzung(288) = "Dienstagabend"
        original(289) = "mittwochabend" : ersetzung(289) = "Mittwochabend"
        original(290) = "donnerstagabend" : ersetzung(290) = "Donnerstagabend"
        original(291) = "freitagabend" : ersetzung(291) = "Freitagabend"
        original(292) = "samstagabend" : ersetzung(292) = "Samstagabend"
        original(293) = "sonntagabend" : ersetzung(293) = "Sonntagabend"
        original(294) = "montagnacht" : ersetzung(294) = "Montagnacht"
        original(295) = "dienstagnacht" : ersetzung(295) = "Dienstagnacht"
        original(296) = "mittwochnacht" : ersetzung(296) = "Mittwochnacht"
        original(297) = "donnerstagnacht" : ersetzung(297) = "Donnerstagnacht"
        original(298) = "freitagnacht" : ersetzung(298) = "Freitagnacht"
        original(299) = "samstagnacht" : ersetzung(299) = "Samstagnacht"
        original(300) = "sonntagnacht" : ersetzung(300) = "Sonntagnacht"
        original(301) = "Montags" : ersetzung(301) = "montags"
        original(302) = "Dienstags" : ersetzung(302) = "dienstags"
        original(303) = "Mittwochs" : ersetzung(303) = "mittwochs"
        original(304) = "Donnerstags" : ersetzung(304) = "donnerstags"
        original(305) = "Freitags" : ersetzung(305) = "freitags"
        original(306) = "Samstags" : ersetzung(306) = "samstags"
        original(307) = "Sonntags" : ersetzung(307) = "sonntags"
        original(308) = "Montagmorgens" : ersetzung(308) = "montagmorgens"
        original(309) = "Dienstagmorgens" : ersetzung(309) = "dienstagmorgens"
        original(310) = "Mittwochmorgens" : ersetzung(310) = "mittwochmorgens"
        original(311) = "Donnerstagmorgens" : ersetzung(311) = "donnerstagmorgens"
        original(312) = "Freitagmorgens" : ersetzung(312) = "freitagmorgens"
        original(313) = "Samstagmorgens" : ersetzung(313) = "samstagmorgens"
        original(314) = "Sonntagmorgens" : ersetzung(314) = "sonntagmorgens"
        original(315) = "Montagvormittags" : ersetzung(315) = "montagvormittags"
        original(316) = "Dienstagvormittags" : ersetzung(316) = "dienstagvormittags"
        original(317) = "Mittwochvormittags" : ersetzung(317) = "mittwochvormittags"
        original(318) = "Donnerstagvormittags" : ersetzung(318) = "donnerstagvormittags"
        original(319) = "Freitagvormittags" : ersetzung(319) = "freitagvormittags"
        original(320) = "Samstagvormittags" : ersetzung(320) = "samstagvormittags"
        original(321) = "Sonntagvormittags" : ersetzung(321) = "sonntagvormittags"
        original(322) = "Montagmittags" : ersetzung(322) = "montagmittags"
        original(323) = "Dienstagmittags" : ersetzung(323) = "dienstagmittags"
        original(324) = "Mittwochmittags" : ersetzung(324) = "mittwochmittags"
        original(325) = "Donnerstagmittags" : ersetzung(325) = "donnerstagmittags"
        original(326) = "Freitagmittags" : ersetzung(326) = "freitagmittags"
        original(327) = "Samstagmittags" : ersetzung(327) = "samstagmittags"
        original(328) = "Sonntagmittags" : ersetzung(328) = "sonntagmittags"
        original(329) = "Montagnachmittags" : ersetzung(329) = "montagnachmittags"
        original(330) = "Dienstagnachmittags" : ersetzung(330) = "dienstagnachmittags"
        original(331) = "Mittwochnachmittags" : ersetzung(331) = "mittwochnachmittags"
        original(332) = "Donnerstagnachmittags" : ersetzung(332) = "donnerstagnachmittags"
        original(333) = "Freitagnachmittags" : ersetzung(333) = "freitagnachmittags"
        original(334) = "Samstagnachmittags" : ersetzung(334) = "samstagnachmittags"
        original(335) = "Sonntagnachmittags" : ersetzung(335) = "sonntagnachmittags"
        original(336) = "Montagabends" : ersetzung(336) = "montagabends"
        original(337) = "Dienstagabends" : ersetzung(337) = "dienstagabends"
        original(338) = "Mittwochabends" : ersetzung(338) = "mittwochabends"
        original(339) = "Donnerstagabends" : ersetzung(339) = "donnerstagabends"
        original(340) = "Freitagabends" : ersetzung(340) = "freitagabends"
        original(341) = "Samstagabends" : ersetzung(341) = "samstagabends"
        original(342) = "Sonntagabends" : ersetzung(342) = "sonntagabends"
        original(343) = "Montagnachts" : ersetzung(343) = "montagnachts"
        original(344) = "Dienstagnachts" : ersetzung(344) = "dienstagnachts"
        original(345) = "Mittwochnachts" : ersetzung(345) = "mittwochnachts"
        original(346) = "Donnerstagnachts" : ersetzung(346) = "donnerstagnachts"
        original(347) = "Freitagnachts" : ersetzung(347) = "freitagnachts"
        original(348) = "Samstagnachts" : ersetzung(348) = "samstagnachts"
        original(349) = "Sonntagnachts" : ersetzung(349) = "sonntagnachts"
        original(350) = "januar" : ersetzung(350) = "Januar"
        original(351) = "februar" : ersetzung(351) = "Februar"
        original(352) = "märz" : ersetzung(352) = "März"
        original(353) = "april" : ersetzung(353) = "April"
        original(354) = "mai" : ersetzung(354) = "Mai"
        original(355) = "juni" : ersetzung(355) = "Juni"
        original(356) = "juli" : ersetzung(356) = "Juli"
        original(357) = "august" : ersetzung(357) = "August"
        original(358) = "september" : ersetzung(358) = "September"
        original(359) = "oktober" : ersetzung(359) = "Oktober"
        original(360) = "november" : ersetzung(360) = "November"
        original(361) = "dezember" : ersetzung(361) = "Dezember"
        ' Label1 is set back to 0 % here as well as in initForm, so the start text is correct even
        ' when the scan runs without a fresh initForm.
        If Form3.lang.Text = "1" Then
            Label1.Text = "Review 0 % complete."
        Else
            Label1.Text = "Prüfung zu 0 % abgeschlossen."
        End If
        ' DoEvents processes pending window messages. The form repaints, and a click on Cancel or
        ' a close attempt made before the scan started runs now, so the check below can see it.
        Application.DoEvents()
        ' The Then branch is empty. When abbruch is already 1, both phases are skipped and control
        ' falls through to ende, which restores the selection, shows no message and closes the
        ' form.
        If abbruch = 1 Then
        Else
        ' m selects the delimiter pair for one whole pass over the table: 1 to 6 are a leading
        ' space with a space, ".", ":", "!", "?" or ";" after the word; 7 to 12 are round or
        ' square brackets; 13 to 15 hyphens; 16 to 18 double quotes; 19 a comma; 20 an underscore.
        ' Requiring delimiters on both sides keeps an entry from matching inside a longer word, so
        ' " tip " does not match "tipp". A word at the very start of the text has no leading
        ' delimiter and is not found.
        For m = 1 To 20
            ' The inner loop visits every entry for the current delimiter pair. Hits are therefore
            ' offered grouped by delimiter and then by table order, not in the order they appear
            ' in the text.
            For wort = 1 To 361 'Zähler steht auf ursprünglicher Textzeichenposition. Wenn gefunden, dann wird er auf 'position' gesetzt.
                ' InStr counts from 1 while SelectionStart counts from 0, hence the + 1. After a
                ' hit, the selection start is the hit's first character, so the next entry is
                ' searched only from that word onward. After a miss, the start has been reset to
                ' 0, and the whole text is searched again.
                position = Form2.RichTextBox1.SelectionStart + 1
                ' The length is cleared so that a selection left over from the previous hit does
                ' not stay highlighted while the next entry is searched.
                Form2.RichTextBox1.SelectionLength = 0
                loesung = 0
                If wort >= 245 Then 'Bei Überprüfung von Wortgroß/kleinschreibung nicht das Programm überprüfen, egal ob 'authorisation' oder 'Authorisation'
                    ' The 20 patterns here are the same as in the Text branch below; only the
                    ' comparison method differs. Binary compares exact character codes, so "
                    ' montag " does not match " Montag ".
                    If m = 1 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & " ", CompareMethod.Binary)
                    If m = 2 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ".", CompareMethod.Binary)
                    If m = 3 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ":", CompareMethod.Binary)
                    If m = 4 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "!", CompareMethod.Binary)
                    If m = 5 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "?", CompareMethod.Binary)
                    If m = 6 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ";", CompareMethod.Binary)
                    If m = 7 Then loesung = InStr(position, Form2.RichTextBox1.Text, "(" & original(wort) & " ", CompareMethod.Binary)
                    If m = 8 Then loesung = InStr(position, Form2.RichTextBox1.Text, "(" & original(wort) & ")", CompareMethod.Binary)
                    If m = 9 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ")", CompareMethod.Binary)
                    If m = 10 Then loesung = InStr(position, Form2.RichTextBox1.Text, "[" & original(wort) & " ", CompareMethod.Binary)
                    If m = 11 Then loesung = InStr(position, Form2.RichTextBox1.Text, "[" & original(wort) & "]", CompareMethod.Binary)
                    If m = 12 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "]", CompareMethod.Binary)
                    If m = 13 Then loesung = InStr(position, Form2.RichTextBox1.Text, "-" & original(wort) & " ", CompareMethod.Binary)
                    If m = 14 Then loesung = InStr(position, Form2.RichTextBox1.Text, "-" & original(wort) & "-", CompareMethod.Binary)
                    If m = 15 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "-", CompareMethod.Binary)
                    If m = 16 Then loesung = InStr(position, Form2.RichTextBox1.Text, """" & original(wort) & " ", CompareMethod.Binary)
                    If m = 17 Then loesung = InStr(position, Form2.RichTextBox1.Text, """" & original(wort) & """", CompareMethod.Binary)
                    If m = 18 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & """", CompareMethod.Binary)
                    If m = 19 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ",", CompareMethod.Binary)
                    If m = 20 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "_", CompareMethod.Binary)
                Else
                    ' InStr returns the 1-based index of the pattern's leading delimiter, or 0
                    ' when there is no match. Text comparison ignores case, so " tip " also
                    ' matches " Tip ". Example: in "Ich bin nciht da", the pattern " nciht "
                    ' (entry 14, m = 1) starts at the space at 1-based index 8, so loesung is 8.
                    If m = 1 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & " ", CompareMethod.Text)
                    If m = 2 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ".", CompareMethod.Text)
                    If m = 3 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ":", CompareMethod.Text)
                    If m = 4 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "!", CompareMethod.Text)
                    If m = 5 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "?", CompareMethod.Text)
                    If m = 6 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ";", CompareMethod.Text)
                    If m = 7 Then loesung = InStr(position, Form2.RichTextBox1.Text, "(" & original(wort) & " ", CompareMethod.Text)
                    If m = 8 Then loesung = InStr(position, Form2.RichTextBox1.Text, "(" & original(wort) & ")", CompareMethod.Text)
                    If m = 9 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ")", CompareMethod.Text)
                    If m = 10 Then loesung = InStr(position, Form2.RichTextBox1.Text, "[" & original(wort) & " ", CompareMethod.Text)
                    If m = 11 Then loesung = InStr(position, Form2.RichTextBox1.Text, "[" & original(wort) & "]", CompareMethod.Text)
                    If m = 12 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "]", CompareMethod.Text)
                    If m = 13 Then loesung = InStr(position, Form2.RichTextBox1.Text, "-" & original(wort) & " ", CompareMethod.Text)
                    If m = 14 Then loesung = InStr(position, Form2.RichTextBox1.Text, "-" & original(wort) & "-", CompareMethod.Text)
                    If m = 15 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "-", CompareMethod.Text)
                    If m = 16 Then loesung = InStr(position, Form2.RichTextBox1.Text, """" & original(wort) & " ", CompareMethod.Text)
                    If m = 17 Then loesung = InStr(position, Form2.RichTextBox1.Text, """" & original(wort) & """", CompareMethod.Text)
                    If m = 18 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & """", CompareMethod.Text)
                    If m = 19 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ",", CompareMethod.Text)
                    If m = 20 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "_", CompareMethod.Text)
                End If
                If loesung > 0 Then 'Sollte das gesuchte Wort nun gefunden worden sein, dann prüfe ob es ein Betonungswort ist.
                    ' Left(text, loesung - 1) is the text before the leading delimiter, and
                    ' Right(..., 1) is its last character. If that character is ".", "!" or "?",
                    ' the word follows the end of a sentence, where a capital may be correct, so
                    ' the hit is dropped. Example: in "Er kam. Montags nie", entry 301 matches "
                    ' Montags " at the space after the period; the character before that space is
                    ' "." and loesung becomes 0. A hit at index 1 leaves an empty prefix and is
                    ' kept.
                    If Strings.Right(Strings.Left(Form2.RichTextBox1.Text, loesung - 1), 1) = "." Then loesung = 0 'Prüfen, ob Betonungswort
                    If Strings.Right(Strings.Left(Form2.RichTextBox1.Text, loesung - 1), 1) = "!" Then loesung = 0 'Prüfen, ob Betonungswort
                    If Strings.Right(Strings.Left(Form2.RichTextBox1.Text, loesung - 1), 1) = "?" Then loesung = 0 'Prüfen, ob Betonungswort
                End If
                ' letzte holds the position of the last hit shown. When a search returns that same
                ' index, no dialog appears and the selection is left where it is, so the next
                ' entry also searches from there.
                If loesung = letzte Then 'Prüfen, ob bereits der selbe Vorschlag auftaucht, z.B. bei Montag und Montagmittag, dann Montag überspringen.
                    'Tue nichts
                ElseIf loesung > 0 Then 'Falls oder .. dann zeige es an
                    letzte = loesung
                    ' loesung is the 1-based index of the leading delimiter, which equals the
                    ' 0-based index of the word's first character, so no - 1 is needed here,
                    ' unlike in phase two. Continuing the example above, SelectionStart 8 and
                    ' length Len("nciht") = 5 select exactly "nciht" and leave the delimiters out.
                    Form2.RichTextBox1.SelectionStart = loesung
                    Form2.RichTextBox1.SelectionLength = Len(original(wort))
                    ' The suggestion reaches Form8 through its Label3, and Form8.initForm runs
                    ' before the modal ShowDialog. This method then waits until Form8 closes. The
                    ' text is read from the editor again for every search, so a change made while
                    ' Form8 is open is seen by the later searches.
                    Form8.Label3.Text = ersetzung(wort)
                    Form8.initForm()
                    Form8.ShowDialog()
                    ' Checked right after the dialog, so a cancel requested while the dialog was
                    ' open stops the scan before the next entry. GoTo leaves both loops directly.
                    If abbruch = 1 Then GoTo ende
                Else
                    ' On a miss, the start goes back to 0 so that the next entry searches the
                    ' whole text rather than only the part after the last hit.
                    Form2.RichTextBox1.SelectionStart = 0
                    Form2.RichTextBox1.SelectionLength = 0
                End If
            Next wort
            ' Progress after pass m is Fix(m * 4.95). Pass 1 gives 4, pass 3 gives 14 (14.85
            ' truncated) and pass 20 gives 99, so the label reaches 100 % only after the number
            ' phase. Str$ puts a leading space before a positive number, and that space separates
            ' the number from "Review" or "zu".
            If Form3.lang.Text = "1" Then Label1.Text = "Review" & Str$(Fix(m * 4.95)) & " % complete." Else Label1.Text = "Prüfung zu" & Str$(Fix(m * 4.95)) & " % abgeschlossen."
            ' DoEvents repaints the label and lets a click on Cancel or a close attempt run
            ' setAbbruch or FormClosing, so the check on the next line can stop the scan between
            ' passes.
            Application.DoEvents()
            If abbruch = 1 Then GoTo ende
        Next m

        ' Phase two looks for digits that are joined to a suffix or split from it. Refresh
        ' repaints the form so the new label shows, because no DoEvents runs in this phase. Here
        ' abbruch is read only after a Form8 dialog.
        If Form3.lang.Text = "1" Then Label1.Text = "Reviewing number and word combinations..." Else Label1.Text = "Prüfung von Zahl- und Wort-Kombinationen..."
        Refresh()
        ' Each value of wort picks one pattern and its suggestion through the chain of single-line
        ' If statements below. On such a line, every statement after Then, joined by colons,
        ' belongs to the If. The patterns have no delimiters and are found as plain substrings, so
        ' "3jährig" also matches inside "13jährig".
        For wort = 1 To 110
            ' The same start rule as in phase one applies: the search begins at the selection
            ' start plus one. After a hit, that is one character past the hit's first character.
            position = Form2.RichTextBox1.SelectionStart + 1
            Form2.RichTextBox1.SelectionLength = 0
            loesung = 0
            ' Patterns 1 to 10 are a digit directly followed by "jährig", and patterns 11 to 20
            ' have a space in between; both suggest the hyphenated form. CompareMethod.Text means
            ' "5Jährig" matches as well.
            If wort = 1 Then textprüfen = "1jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1-jährig"
            If wort = 2 Then textprüfen = "2jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2-jährig"
            If wort = 3 Then textprüfen = "3jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3-jährig"
            If wort = 4 Then textprüfen = "4jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4-jährig"
            If wort = 5 Then textprüfen = "5jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5-jährig"
            If wort = 6 Then textprüfen = "6jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6-jährig"
            If wort = 7 Then textprüfen = "7jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7-jährig"
            If wort = 8 Then textprüfen = "8jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8-jährig"
            If wort = 9 Then textprüfen = "9jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9-jährig"
            If wort = 10 Then textprüfen = "0jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0-jährig"
            'jährig
            If wort = 11 Then textprüfen = "1 jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1-jährig"
            If wort = 12 Then textprüfen = "2 jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2-jährig"
            If wort = 13 Then textprüfen = "3 jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3-jährig"
            If wort = 14 Then textprüfen = "4 jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4-jährig"
            If wort = 15 Then textprüfen = "5 jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5-jährig"
            If wort = 16 Then textprüfen = "6 jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6-jährig"
            If wort = 17 Then textprüfen = "7 jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7-jährig"
            If wort = 18 Then textprüfen = "8 jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8-jährig"
            If wort = 19 Then textprüfen = "9 jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9-jährig"
            If wort = 20 Then textprüfen = "0 jährig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0-jährig"
            'prozentig
            If wort = 21 Then textprüfen = "1prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1-prozentig"
            If wort = 22 Then textprüfen = "2prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2-prozentig"
            If wort = 23 Then textprüfen = "3prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3-prozentig"
            If wort = 24 Then textprüfen = "4prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4-prozentig"
            If wort = 25 Then textprüfen = "5prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5-prozentig"
            If wort = 26 Then textprüfen = "6prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6-prozentig"
            If wort = 27 Then textprüfen = "7prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7-prozentig"
            If wort = 28 Then textprüfen = "8prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8-prozentig"
            If wort = 29 Then textprüfen = "9prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9-prozentig"
            If wort = 30 Then textprüfen = "0prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0-prozentig"
            'prozentig
            If wort = 31 Then textprüfen = "1 prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1-prozentig"
            If wort = 32 Then textprüfen = "2 prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2-prozentig"
            If wort = 33 Then textprüfen = "3 prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3-prozentig"
            If wort = 34 Then textprüfen = "4 prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4-prozentig"
            If wort = 35 Then textprüfen = "5 prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5-prozentig"
            If wort = 36 Then textprüfen = "6 prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6-prozentig"
            If wort = 37 Then textprüfen = "7 prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7-prozentig"
            If wort = 38 Then textprüfen = "8 prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8-prozentig"
            If wort = 39 Then textprüfen = "9 prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9-prozentig"
            If wort = 40 Then textprüfen = "0 prozentig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0-prozentig"
            '%ig
            If wort = 41 Then textprüfen = "1 % ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1%ig"
            If wort = 42 Then textprüfen = "2 % ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2%ig"
            If wort = 43 Then textprüfen = "3 % ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3%ig"
            If wort = 44 Then textprüfen = "4 % ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4%ig"
            If wort = 45 Then textprüfen = "5 % ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5%ig"
            If wort = 46 Then textprüfen = "6 % ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6%ig"
            If wort = 47 Then textprüfen = "7 % ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7%ig"
            If wort = 48 Then textprüfen = "8 % ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8%ig"
            If wort = 49 Then textprüfen = "9 % ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9%ig"
            If wort = 50 Then textprüfen = "0 % ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0%ig"
            '%-ig
            If wort = 51 Then textprüfen = "1 %-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1%ig"
            If wort = 52 Then textprüfen = "2 %-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2%ig"
            If wort = 53 Then textprüfen = "3 %-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3%ig"
            If wort = 54 Then textprüfen = "4 %-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4%ig"
            If wort = 55 Then textprüfen = "5 %-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5%ig"
            If wort = 56 Then textprüfen = "6 %-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6%ig"
            If wort = 57 Then textprüfen = "7 %-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7%ig"
            If wort = 58 Then textprüfen = "8 %-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8%ig"
            If wort = 59 Then textprüfen = "9 %-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9%ig"
            If wort = 60 Then textprüfen = "0 %-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0%ig"
            '%ig
            If wort = 61 Then textprüfen = "1%-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1%ig"
            If wort = 62 Then textprüfen = "2%-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2%ig"
            If wort = 63 Then textprüfen = "3%-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3%ig"
            If wort = 64 Then textprüfen = "4%-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4%ig"
            If wort = 65 Then textprüfen = "5%-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5%ig"
            If wort = 66 Then textprüfen = "6%-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6%ig"
            If wort = 67 Then textprüfen = "7%-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7%ig"
            If wort = 68 Then textprüfen = "8%-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8%ig"
            If wort = 69 Then textprüfen = "9%-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9%ig"
            If wort = 70 Then textprüfen = "0%-ig" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0%ig"
            '-er
            If wort = 71 Then textprüfen = "1-er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1er "
            If wort = 72 Then textprüfen = "2-er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2er "
            If wort = 73 Then textprüfen = "3-er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3er "
            If wort = 74 Then textprüfen = "4-er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4er "
            If wort = 75 Then textprüfen = "5-er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5er "
            If wort = 76 Then textprüfen = "6-er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6er "
            If wort = 77 Then textprüfen = "7-er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7er "
            If wort = 78 Then textprüfen = "8-er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8er "
            If wort = 79 Then textprüfen = "9-er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9er "
            If wort = 80 Then textprüfen = "0-er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0er "
            '-er
            If wort = 81 Then textprüfen = "1 er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1er "
            If wort = 82 Then textprüfen = "2 er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2er "
            If wort = 83 Then textprüfen = "3 er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3er "
            If wort = 84 Then textprüfen = "4 er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4er "
            If wort = 85 Then textprüfen = "5 er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5er "
            If wort = 86 Then textprüfen = "6 er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6er "
            If wort = 87 Then textprüfen = "7 er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7er "
            If wort = 88 Then textprüfen = "8 er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8er "
            If wort = 89 Then textprüfen = "9 er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9er "
            If wort = 90 Then textprüfen = "0 er " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0er "
            '-ern
            If wort = 91 Then textprüfen = "1-ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1ern "
            If wort = 92 Then textprüfen = "2-ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2ern "
            If wort = 93 Then textprüfen = "3-ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3ern "
            If wort = 94 Then textprüfen = "4-ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4ern "
            If wort = 95 Then textprüfen = "5-ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5ern "
            If wort = 96 Then textprüfen = "6-ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6ern "
            If wort = 97 Then textprüfen = "7-ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7ern "
            If wort = 98 Then textprüfen = "8-ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8ern "
            If wort = 99 Then textprüfen = "9-ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9ern "
            If wort = 100 Then textprüfen = "0-ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0ern "
            '-ern
            If wort = 101 Then textprüfen = "1 ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1ern "
            If wort = 102 Then textprüfen = "2 ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2ern "
            If wort = 103 Then textprüfen = "3 ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3ern "
            If wort = 104 Then textprüfen = "4 ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4ern "
            If wort = 105 Then textprüfen = "5 ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5ern "
            If wort = 106 Then textprüfen = "6 ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6ern "
            If wort = 107 Then textprüfen = "7 ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7ern "
            If wort = 108 Then textprüfen = "8 ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8ern "
            If wort = 109 Then textprüfen = "9 ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9ern "
            If wort = 110 Then textprüfen = "0 ern " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0ern "
            ' This phase has no letzte check; each hit is shown.
            If loesung > 0 Then
                ' Here loesung is the 1-based index of the pattern's first character, so - 1 turns
                ' it into the 0-based selection start. Example: in "Ein 3 jährig Kind", "3 jährig"
                ' starts at 1-based index 5, so SelectionStart 4 and length 8 select "3 jährig".
                Form2.RichTextBox1.SelectionStart = loesung - 1
                Form2.RichTextBox1.SelectionLength = Len(textprüfen)
                Form8.Label3.Text = alternative
                ' Unlike phase one, Form8.initForm is not called before this dialog; only Label3
                ' is set.
                Form8.ShowDialog()
                If abbruch = 1 Then GoTo ende 'Abrechnen gedrückt
                ' After the dialog, the start moves to loesung, one past the hit's first
                ' character, and the next pattern is searched from there. The selection length is
                ' cleared at the top of the next iteration.
                Form2.RichTextBox1.SelectionStart = loesung
            Else
                ' On a miss, the start is reset to 0, as in phase one, so the next pattern
                ' searches the whole text.
                Form2.RichTextBox1.SelectionStart = 0
                Form2.RichTextBox1.SelectionLength = 0
            End If
        Next wort
        ' Reached only when both phases ran to the end with no cancel seen at any check.
        If Form3.lang.Text = "1" Then Label1.Text = "Review 100 % complete." Else Label1.Text = "Prüfung zu 100 % abgeschlossen."
    End If
' Reached after a normal finish, after a cancel seen at any check, or straight away when abbruch
' was already 1 before the scan started.
ende:
    ' The selection saved at the start is restored unless setFoundSomething was called; both lines
    ' test the same flag.
    If foundSomething = 0 Then Form2.RichTextBox1.SelectionStart = rstellezuerst
    If foundSomething = 0 Then Form2.RichTextBox1.SelectionLength = rzaehler
    If abbruch = 0 Then 'Nur warnen, wenn nicht abgebrochen wurde
        If Form3.lang.Text = "1" Then
            ' The message box is modal, so the form closes only after the user confirms it.
            MsgBox("Checking for frequent spelling mistakes is finished.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Find Frequent Spelling Mistakes")
        Else
            MsgBox("Das Suchen nach häufigen Rechtschreibfehlern ist abgeschlossen.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Häufige Rechtschreibfehler suchen")
        End If
    End If
    ' quitNow has to be 1 before Close. Otherwise FormClosing refuses the close and only sets
    ' abbruch, leaving the window open.
    quitNow = 1
    Me.Close()
End Sub

    ''' <summary>
    ''' English counterpart of Suchen_DE, with the same two-phase flow, the same saving and
    ''' restoring of the selection, the same cancel checks and the same exit block. The differences
    ''' are a table of 214 entries, case-sensitive matching from entry 171, no check for a sentence
    ''' end before a hit, and 50 number patterns in phase two.
    ''' </summary>
    Public Sub Suchen_EN()
        On Error Resume Next
        Dim rzaehler As Integer
        Dim rstellezuerst As Integer
        Timer1.Enabled = False
        ' Indices 1 to 214 are used and index 0 stays empty. The array bounds, the inner loop
        ' limit and the threshold of 171 have to agree.
        Dim original(214) As String
        Dim ersetzung(214) As String
        Dim wort
        Dim position
        Dim letzte
        Dim loesung
        Dim alternative As String
        Dim textprüfen As String
        Dim m
        ' The caret and selection are saved and the start is set to 0, as in Suchen_DE.
        rstellezuerst = Form2.RichTextBox1.SelectionStart
        rzaehler = Form2.RichTextBox1.SelectionLength
        Form2.RichTextBox1.SelectionStart = 0
        Form2.RichTextBox1.SelectionLength = 0
        ' Entries below 171 are misspellings matched without regard to case, so "Recieve" at the
        ' start of a sentence is found through "recieve".
        original(1) = "absense" : ersetzung(1) = "absence"
        original(2) = "absentse" : ersetzung(2) = "absence"
        original(3) = "absentce" : ersetzung(3) = "absence"
        original(4) = "aceppt" : ersetzung(4) = "accept"
        original(5) = "aceptable" : ersetzung(5) = "acceptable"
        original(6) = "accidently" : ersetzung(6) = "accidentally"
        original(7) = "acidently" : ersetzung(7) = "accidentally"
        original(8) = "acidentally" : ersetzung(8) = "accidentally"
        original(9) = "acheive" : ersetzung(9) = "achieve"
        original(10) = "adress" : ersetzung(10) = "address"
        original(11) = "agressive" : ersetzung(11) = "aggressive"
        original(12) = "algoritm" : ersetzung(12) = "algorithm"
        original(13) = "algorytm" : ersetzung(13) = "algorithm"
        original(14) = "algorythm" : ersetzung(14) = "algorithm"
        original(15) = "acuire" : ersetzung(15) = "acquire"
        original(16) = "aquire" : ersetzung(16) = "acquire"
        original(17) = "apparant" : ersetzung(17) = "apparent"
        original(18) = "allmost" : ersetzung(18) = "almost"
        original(19) = "anually" : ersetzung(19) = "annually"
        original(20) = "annualy" : ersetzung(20) = "annually"
        original(21) = "arguement" : ersetzung(21) = "argument"
        original(22) = "basicly" : ersetzung(22) = "basically"
        original(23) = "beatiful" : ersetzung(23) = "beautiful"
        original(24) = "begining" : ersetzung(24) = "beginning"
        original(25) = "busness" : ersetzung(25) = "business"
        original(26) = "busyness" : ersetzung(26) = "business"
        original(27) = "calender" : ersetzung(27) = "calendar"
        original(28) = "cemetary" : ersetzung(28) = "cemetery"
        original(29) = "certanly" : ersetzung(29) = "certainly"
        original(30) = "changable" : ersetzung(30) = "changeable"
        original(31) = "chauffer" : ersetzung(31) = "chauffeur"
        original(32) = "collegue" : ersetzung(32) = "colleague"
        original(33) = "collaegue" : ersetzung(33) = "colleague"
        original(34) = "colum" : ersetzung(34) = "column"
        original(35) = "comparsion" : ersetzung(35) = "comparison"
        original(36) = "completly" : ersetzung(36) = "completely"
        original(37) = "congradulate" : ersetzung(37) = "congratulate"
        original(38) = "diffrence" : ersetzung(38) = "difference"
        original(39) = "diffrent" : ersetzung(39) = "different"
        original(40) = "disapoint" : ersetzung(40) = "disappoint"
        original(41) = "dissappoint" : ersetzung(41) = "disappoint"
        original(42) = "dissapoint" : ersetzung(42) = "disappoint"
        original(43) = "edtor" : ersetzung(43) = "editor"
        original(44) = "embarass" : ersetzung(44) = "embarrass"
        original(45) = "exeed" : ersetzung(45) = "exceed"
        original(46) = "existance" : ersetzung(46) = "existence"
        original(47) = "finaly" : ersetzung(47) = "finally"
        original(48) = "foriegn" : ersetzung(48) = "foreign"
        original(49) = "freind" : ersetzung(49) = "friend"
        original(50) = "freinds" : ersetzung(50) = "friends"
        original(51) = "garantee" : ersetzung(51) = "guarantee"
        original(52) = "goverment" : ersetzung(52) = "government"
        original(53) = "governent" : ersetzung(53) = "government"
        original(54) = "guidence" : ersetzung(54) = "guidance"
        original(55) = "heighth" : ersetzung(55) = "height"
        original(56) = "heigth" : ersetzung(56) = "height"
        original(57) = "ignorence" : ersetzung(57) = "ignorance"
        original(58) = "ignorace" : ersetzung(58) = "ignorance"
        original(59) = "ignorent" : ersetzung(59) = "ignorant"
        original(60) = "immitate" : ersetzung(60) = "imitate"
        original(61) = "immitation" : ersetzung(61) = "imitation"
        original(62) = "immidiately" : ersetzung(62) = "immediately"
        original(63) = "imidiately" : ersetzung(63) = "immediately"
        original(64) = "imediately" : ersetzung(64) = "immediately"
        original(65) = "independant" : ersetzung(65) = "independent"
        original(66) = "intelligant" : ersetzung(66) = "intelligent"
        original(67) = "inteligant" : ersetzung(67) = "intelligent"
        original(68) = "inteligent" : ersetzung(68) = "intelligent"
        original(69) = "intelligance" : ersetzung(69) = "intelligence"
        original(70) = "inteligance" : ersetzung(70) = "intelligence"
        original(71) = "inteligence" : ersetzung(71) = "intelligence"
        original(72) = "interupt" : ersetzung(72) = "interrupt"
        original(73) = "interuppt" : ersetzung(73) = "interrupt"
        original(74) = "interruppt" : ersetzung(74) = "interrupt"
        original(75) = "jelousy" : ersetzung(75) = "jealousy"
        original(76) = "jalousy" : ersetzung(76) = "jealousy"
        original(77) = "jealosy" : ersetzung(77) = "jealousy"
        original(78) = "jealusy" : ersetzung(78) = "jealousy"
        original(79) = "jelous" : ersetzung(79) = "jealous"
        original(80) = "jalous" : ersetzung(80) = "jealous"
        original(81) = "jealos" : ersetzung(81) = "jealous"
        original(82) = "jealus" : ersetzung(82) = "jealous"
        original(83) = "libary" : ersetzung(83) = "library"
        original(84) = "lightnig" : ersetzung(84) = "lightning"
        original(85) = "knowleadge" : ersetzung(85) = "knowledge"
        original(86) = "lovly" : ersetzung(86) = "lovely"
        original(87) = "maintainance" : ersetzung(87) = "maintenance"
        original(88) = "maineuver" : ersetzung(88) = "maneuver"
        original(89) = "mispell" : ersetzung(89) = "misspell"
        original(90) = "necessery" : ersetzung(90) = "necessary"
        original(91) = "neccessery" : ersetzung(91) = "necessary"
        original(92) = "neccessary" : ersetzung(92) = "necessary"
        original(93) = "noticable" : ersetzung(93) = "noticeable"
        original(94) = "noticeble" : ersetzung(94) = "noticeable"
        original(95) = "occassion" : ersetzung(95) = "occasion"
        original(96) = "occassionally" : ersetzung(96) = "occasionally"
        original(97) = "ocurred" : ersetzung(97) = "occurred"
        original(98) = "occured" : ersetzung(98) = "occurred"
        original(99) = "orginal" : ersetzung(99) = "original"
        original(100) = "orignal" : ersetzung(100) = "original"
        original(101) = "orginally" : ersetzung(101) = "originally"
        original(102) = "orignally" : ersetzung(102) = "originally"
        original(103) = "originaly" : ersetzung(103) = "originally"
        original(104) = "parlament" : ersetzung(104) = "parliament"
        original(105) = "percieve" : ersetzung(105) = "perceive"
        original(106) = "performence" : ersetzung(106) = "performance"
        original(107) = "persistant" : ersetzung(107) = "persistent"
        original(108) = "personell" : ersetzung(108) = "personnel"
        original(109) = "previlege" : ersetzung(109) = "privilege"
        original(110) = "politican" : ersetzung(110) = "politician"
        original(111) = "questionneire" : ersetzung(111) = "questionnaire"
        original(112) = "questionaire" : ersetzung(112) = "questionnaire"
        original(113) = "questioneire" : ersetzung(113) = "questionnaire"
        original(114) = "realy" : ersetzung(114) = "really"
        original(115) = "ralistic" : ersetzung(115) = "realistic"
        original(116) = "relistic" : ersetzung(116) = "realistic"
        original(117) = "recieve" : ersetzung(117) = "receive"
        original(118) = "reciever" : ersetzung(118) = "receiver"
        original(119) = "reciept" : ersetzung(119) = "receipt"
        original(120) = "reccomend" : ersetzung(120) = "recommend"
        original(121) = "reccomendation" : ersetzung(121) = "recommendation"
        original(122) = "reccommend" : ersetzung(122) = "recommend"
        original(123) = "reccommendation" : ersetzung(123) = "recommendation"
        original(124) = "recomendation" : ersetzung(124) = "recommendation"
        original(125) = "refered" : ersetzung(125) = "referred"
        original(126) = "reffered" : ersetzung(126) = "referred"
        original(127) = "referer" : ersetzung(127) = "referrer"
        original(128) = "refferer" : ersetzung(128) = "referrer"
        original(129) = "referrence" : ersetzung(129) = "reference"
        original(130) = "refferrence" : ersetzung(130) = "reference"
        original(131) = "refference" : ersetzung(131) = "reference"
        original(132) = "religius" : ersetzung(132) = "religious"
        original(133) = "religios" : ersetzung(133) = "religious"
        original(134) = "rythm" : ersetzung(134) = "rhythm"
        original(135) = "scedule" : ersetzung(135) = "schedule"
        original(136) = "scool" : ersetzung(136) = "school"
        original(137) = "secretery" : ersetzung(137) = "secretary"
        original(138) = "sergant" : ersetzung(138) = "sergeant"
        original(139) = "sargant" : ersetzung(139) = "sergeant"
        original(140) = "sargeant" : ersetzung(140) = "sergeant"
        original(141) = "speach" : ersetzung(141) = "speech"
        original(142) = "successfull" : ersetzung(142) = "successful"
        original(143) = "sucessfull" : ersetzung(143) = "successful"
        original(144) = "succesfull" : ersetzung(144) = "successful"
        original(145) = "sucessful" : ersetzung(145) = "successful"
        original(146) = "sucesful" : ersetzung(146) = "successful"
        original(147) = "succesful" : ersetzung(147) = "successful"
        original(148) = "suprise" : ersetzung(148) = "surprise"
        original(149) = "suprize" : ersetzung(149) = "surprise"
        original(150) = "surprize" : ersetzung(150) = "surprise"
        original(151) = "temprature" : ersetzung(151) = "temperature"
        original(152) = "temparature" : ersetzung(152) = "temperature"
        original(153) = "tomatos" : ersetzung(153) = "tomatoes"
        original(154) = "tommorrow" : ersetzung(154) = "tomorrow"
        original(155) = "tomorow" : ersetzung(155) = "tomorrow"
        original(156) = "truely" : ersetzung(156) = "truly"
        original(157) = "untill" : ersetzung(157) = "until"
        original(158) = "vaccuum" : ersetzung(158) = "vacuum"
        original(159) = "singel" : ersetzung(159) = "single"
        original(160) = "doubel" : ersetzung(160) = "double"
        original(161) = "tripel" : ersetzung(161) = "triple"
        original(162) = "trippel" : ersetzung(162) = "triple"
        original(163) = "tripple" : ersetzung(163) = "triple"
        original(164) = "vaccum" : ersetzung(164) = "vacuum"
        original(165) = "circut" : ersetzung(165) = "circuit"
        original(166) = "circuts" : ersetzung(166) = "circuits"
        original(167) = "actualy" : ersetzung(167) = "actually"
        original(168) = "detailled" : ersetzung(168) = "detailed"
        original(169) = "dettailed" : ersetzung(169) = "detailed"
        original(170) = "dettailled" : ersetzung(170) = "detailed"
        ' From 171 on, the entries are correctly spelled words written in lowercase where a
        ' capital is required: months, nationalities, weekdays and some names. They are matched
        ' case-sensitively, so the capitalised form in the text is not flagged.
        original(171) = "january" : ersetzung(171) = "January"
        original(172) = "february" : ersetzung(172) = "February"
        original(173) = "march" : ersetzung(173) = "March"
        original(174) = "april" : ersetzung(174) = "April"
        ' Entry 175 includes the "in" before the month, so only "in may" is flagged and the verb
        ' "may" elsewhere is left alone. The delimiters still wrap the whole phrase, as in " in
        ' may." when m = 2.
        original(175) = "in may" : ersetzung(175) = "in May"
        original(176) = "june" : ersetzung(176) = "June"
        original(177) = "july" : ersetzung(177) = "July"
        original(178) = "august" : ersetzung(178) = "August"
        original(179) = "september" : ersetzung(179) = "September"
        original(180) = "october" : ersetzung(180) = "October"
        original(181) = "november" : ersetzung(181) = "November"
        original(182) = "december" : ersetzung(182) = "December"
        original(183) = "antarctica" : ersetzung(183) = "Antarctica"
        original(184) = "arctic" : ersetzung(184) = "Arctic"
        original(185) = "bulgarian" : ersetzung(185) = "Bulgarian"
        original(186) = "chinese" : ersetzung(186) = "Chinese"
        original(187) = "christ" : ersetzung(187) = "Christ"
        original(188) = "christian" : ersetzung(188) = "Christian"
        original(189) = "christmas" : ersetzung(189) = "Christmas"
        original(190) = "croatian" : ersetzung(190) = "Croatian"
        original(191) = "dutch" : ersetzung(191) = "Dutch"
        original(192) = "finnish" : ersetzung(192) = "Finnish"
        original(193) = "french" : ersetzung(193) = "French"
        original(194) = "german" : ersetzung(194) = "German"
        original(195) = "god" : ersetzung(195) = "God"
        original(196) = "internet" : ersetzung(196) = "Internet"
        original(197) = "italian" : ersetzung(197) = "Italian"
        original(198) = "japanese" : ersetzung(198) = "Japanese"
        original(199) = "netherlands" : ersetzung(199) = "Netherlands"
        original(200) = "norwegian" : ersetzung(200) = "Norwegian"
        original(201) = "polish" : ersetzung(201) = "Polish"
        original(202) = "portuguese" : ersetzung(202) = "Portuguese"
        original(203) = "republican" : ersetzung(203) = "Republican"
        original(204) = "romanian" : ersetzung(204) = "Romanian"
        original(205) = "russian" : ersetzung(205) = "Russian"
        original(206) = "spanish" : ersetzung(206) = "Spanish"
        original(207) = "swedish" : ersetzung(207) = "Swedish"
        original(208) = "monday" : ersetzung(208) = "Monday"
        original(209) = "tuesday" : ersetzung(209) = "Tuesday"
        original(210) = "wednesday" : ersetzung(210) = "Wednesday"
        original(211) = "thursday" : ersetzung(211) = "Thursday"
        original(212) = "friday" : ersetzung(212) = "Friday"
        original(213) = "saturday" : ersetzung(213) = "Saturday"
        original(214) = "sunday" : ersetzung(214) = "Sunday"
        If Form3.lang.Text = "1" Then
            Label1.Text = "Review 0 % complete."
        Else
            Label1.Text = "Prüfung zu 0 % abgeschlossen."
        End If
        Application.DoEvents()
        ' The same early exit as in Suchen_DE: a cancel made before the start skips both phases.
        If abbruch = 1 Then
        Else
        For m = 1 To 20
            For wort = 1 To 214 'Zähler steht auf ursprünglicher Textzeichenposition. Wenn gefunden, dann wird er auf 'position' gesetzt.
                ' The same start rule as in Suchen_DE: the 0-based selection start plus one. After
                ' a miss, it is 0 + 1, the whole text.
                position = Form2.RichTextBox1.SelectionStart + 1
                Form2.RichTextBox1.SelectionLength = 0
                loesung = 0
                ' Entries 171 to 214 use Binary comparison and the rest use Text.
                If wort >= 171 Then 'Bei Überprüfung von Wortgroß/kleinschreibung nicht das Programm überprüfen, egal ob 'ajuly' oder 'July'
                    If m = 1 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & " ", CompareMethod.Binary)
                    If m = 2 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ".", CompareMethod.Binary)
                    If m = 3 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ":", CompareMethod.Binary)
                    If m = 4 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "!", CompareMethod.Binary)
                    If m = 5 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "?", CompareMethod.Binary)
                    If m = 6 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ";", CompareMethod.Binary)
                    If m = 7 Then loesung = InStr(position, Form2.RichTextBox1.Text, "(" & original(wort) & " ", CompareMethod.Binary)
                    If m = 8 Then loesung = InStr(position, Form2.RichTextBox1.Text, "(" & original(wort) & ")", CompareMethod.Binary)
                    If m = 9 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ")", CompareMethod.Binary)
                    If m = 10 Then loesung = InStr(position, Form2.RichTextBox1.Text, "[" & original(wort) & " ", CompareMethod.Binary)
                    If m = 11 Then loesung = InStr(position, Form2.RichTextBox1.Text, "[" & original(wort) & "]", CompareMethod.Binary)
                    If m = 12 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "]", CompareMethod.Binary)
                    If m = 13 Then loesung = InStr(position, Form2.RichTextBox1.Text, "-" & original(wort) & " ", CompareMethod.Binary)
                    If m = 14 Then loesung = InStr(position, Form2.RichTextBox1.Text, "-" & original(wort) & "-", CompareMethod.Binary)
                    If m = 15 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "-", CompareMethod.Binary)
                    If m = 16 Then loesung = InStr(position, Form2.RichTextBox1.Text, """" & original(wort) & " ", CompareMethod.Binary)
                    If m = 17 Then loesung = InStr(position, Form2.RichTextBox1.Text, """" & original(wort) & """", CompareMethod.Binary)
                    If m = 18 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & """", CompareMethod.Binary)
                    If m = 19 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ",", CompareMethod.Binary)
                    If m = 20 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "_", CompareMethod.Binary)
                Else
                    If m = 1 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & " ", CompareMethod.Text)
                    If m = 2 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ".", CompareMethod.Text)
                    If m = 3 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ":", CompareMethod.Text)
                    If m = 4 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "!", CompareMethod.Text)
                    If m = 5 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "?", CompareMethod.Text)
                    If m = 6 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ";", CompareMethod.Text)
                    If m = 7 Then loesung = InStr(position, Form2.RichTextBox1.Text, "(" & original(wort) & " ", CompareMethod.Text)
                    If m = 8 Then loesung = InStr(position, Form2.RichTextBox1.Text, "(" & original(wort) & ")", CompareMethod.Text)
                    If m = 9 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ")", CompareMethod.Text)
                    If m = 10 Then loesung = InStr(position, Form2.RichTextBox1.Text, "[" & original(wort) & " ", CompareMethod.Text)
                    If m = 11 Then loesung = InStr(position, Form2.RichTextBox1.Text, "[" & original(wort) & "]", CompareMethod.Text)
                    If m = 12 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "]", CompareMethod.Text)
                    If m = 13 Then loesung = InStr(position, Form2.RichTextBox1.Text, "-" & original(wort) & " ", CompareMethod.Text)
                    If m = 14 Then loesung = InStr(position, Form2.RichTextBox1.Text, "-" & original(wort) & "-", CompareMethod.Text)
                    If m = 15 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "-", CompareMethod.Text)
                    If m = 16 Then loesung = InStr(position, Form2.RichTextBox1.Text, """" & original(wort) & " ", CompareMethod.Text)
                    If m = 17 Then loesung = InStr(position, Form2.RichTextBox1.Text, """" & original(wort) & """", CompareMethod.Text)
                    If m = 18 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & """", CompareMethod.Text)
                    If m = 19 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & ",", CompareMethod.Text)
                    If m = 20 Then loesung = InStr(position, Form2.RichTextBox1.Text, " " & original(wort) & "_", CompareMethod.Text)
                End If
                ' Unlike Suchen_DE, there is no check for a ".", "!" or "?" before the hit. A hit
                ' right after the end of a sentence is shown like any other.
                If loesung = letzte Then 'Prüfen, ob bereits der selbe Vorschlag auftaucht, z.B. bei ajuly und july, dann ajuly überspringen.
                'Tue nichts
                ElseIf loesung > 0 Then 'Falls oder .. dann zeige es an
                    letzte = loesung
                    Form2.RichTextBox1.SelectionStart = loesung
                    Form2.RichTextBox1.SelectionLength = Len(original(wort))
                    Form8.Label3.Text = ersetzung(wort)
                    Form8.initForm()
                    Form8.ShowDialog()
                    If abbruch = 1 Then GoTo ende
                Else
                    Form2.RichTextBox1.SelectionStart = 0
                    Form2.RichTextBox1.SelectionLength = 0
                End If
            Next wort
            ' The same progress formula as in the German scan, so the last pass shows 99 %.
            If Form3.lang.Text = "1" Then Label1.Text = "Review" & Str$(Fix(m * 4.95)) & " % complete." Else Label1.Text = "Prüfung zu" & Str$(Fix(m * 4.95)) & " % abgeschlossen."
            Application.DoEvents()
            If abbruch = 1 Then GoTo ende
        Next m

        If Form3.lang.Text = "1" Then Label1.Text = "Reviewing number and word combinations..." Else Label1.Text = "Prüfung von Zahl- und Wort-Kombinationen..."
        Refresh()
        ' 50 substring patterns: a digit followed by "year", "years" or "percent", each suggesting
        ' a space in between, and "N-s " or "N s ", suggesting "Ns ".
        For wort = 1 To 50
            position = Form2.RichTextBox1.SelectionStart + 1
            Form2.RichTextBox1.SelectionLength = 0
            loesung = 0
            ' Pattern 1 is "0year", patterns 2 to 11 are "Nyears" including "0years", and patterns
            ' 12 to 20 are "1year" to "9year". Because these are substrings, "1year" also matches
            ' the first five characters of "1years", and "2years" matches inside "12years".
            If wort = 1 Then textprüfen = "0year" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0 year"
            If wort = 2 Then textprüfen = "1years" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1 years"
            If wort = 3 Then textprüfen = "2years" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2 years"
            If wort = 4 Then textprüfen = "3years" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3 years"
            If wort = 5 Then textprüfen = "4years" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4 years"
            If wort = 6 Then textprüfen = "5years" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5 years"
            If wort = 7 Then textprüfen = "6years" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6 years"
            If wort = 8 Then textprüfen = "7years" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7 years"
            If wort = 9 Then textprüfen = "8years" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8 years"
            If wort = 10 Then textprüfen = "9years" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9 years"
            If wort = 11 Then textprüfen = "0years" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0 years"
            '-year
            If wort = 12 Then textprüfen = "1year" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1 year"
            If wort = 13 Then textprüfen = "2year" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2 year"
            If wort = 14 Then textprüfen = "3year" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3 year"
            If wort = 15 Then textprüfen = "4year" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4 year"
            If wort = 16 Then textprüfen = "5year" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5 year"
            If wort = 17 Then textprüfen = "6year" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6 year"
            If wort = 18 Then textprüfen = "7year" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7 year"
            If wort = 19 Then textprüfen = "8year" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8 year"
            If wort = 20 Then textprüfen = "9year" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9 year"
            'percent
            If wort = 21 Then textprüfen = "1percent" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1 percent"
            If wort = 22 Then textprüfen = "2percent" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2 percent"
            If wort = 23 Then textprüfen = "3percent" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3 percent"
            If wort = 24 Then textprüfen = "4percent" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4 percent"
            If wort = 25 Then textprüfen = "5percent" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5 percent"
            If wort = 26 Then textprüfen = "6percent" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6 percent"
            If wort = 27 Then textprüfen = "7percent" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7 percent"
            If wort = 28 Then textprüfen = "8percent" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8 percent"
            If wort = 29 Then textprüfen = "9percent" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9 percent"
            If wort = 30 Then textprüfen = "0percent" : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0 percent"
            ' Patterns 31 to 50 need a space after the "s", and the suggestion keeps it: "4 s " is
            ' offered as "4s ".
            If wort = 31 Then textprüfen = "1-s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1s "
            If wort = 32 Then textprüfen = "2-s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2s "
            If wort = 33 Then textprüfen = "3-s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3s "
            If wort = 34 Then textprüfen = "4-s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4s "
            If wort = 35 Then textprüfen = "5-s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5s "
            If wort = 36 Then textprüfen = "6-s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6s "
            If wort = 37 Then textprüfen = "7-s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7s "
            If wort = 38 Then textprüfen = "8-s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8s "
            If wort = 39 Then textprüfen = "9-s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9s "
            If wort = 40 Then textprüfen = "0-s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0s "
            '-s
            If wort = 41 Then textprüfen = "1 s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "1s "
            If wort = 42 Then textprüfen = "2 s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "2s "
            If wort = 43 Then textprüfen = "3 s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "3s "
            If wort = 44 Then textprüfen = "4 s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "4s "
            If wort = 45 Then textprüfen = "5 s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "5s "
            If wort = 46 Then textprüfen = "6 s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "6s "
            If wort = 47 Then textprüfen = "7 s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "7s "
            If wort = 48 Then textprüfen = "8 s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "8s "
            If wort = 49 Then textprüfen = "9 s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "9s "
            If wort = 50 Then textprüfen = "0 s " : loesung = InStr(position, Form2.RichTextBox1.Text, textprüfen, CompareMethod.Text) : alternative = "0s "
            ' Hits are handled as in phase two of Suchen_DE: the 1-based index minus one gives the
            ' selection start, and Form8 is shown without initForm.
            If loesung > 0 Then
                Form2.RichTextBox1.SelectionStart = loesung - 1
                Form2.RichTextBox1.SelectionLength = Len(textprüfen)
                Form8.Label3.Text = alternative
                Form8.ShowDialog()
                If abbruch = 1 Then GoTo ende 'Abrechnen gedrückt
                ' Moves the search start one past the hit's first character for the next pattern.
                Form2.RichTextBox1.SelectionStart = loesung
            Else
                Form2.RichTextBox1.SelectionStart = 0
                Form2.RichTextBox1.SelectionLength = 0
            End If
        Next wort
        If Form3.lang.Text = "1" Then Label1.Text = "Review 100 % complete." Else Label1.Text = "Prüfung zu 100 % abgeschlossen."
    End If
ende:
    ' Restores the caret and selection saved at the start unless foundSomething is 1.
    If foundSomething = 0 Then Form2.RichTextBox1.SelectionStart = rstellezuerst
    If foundSomething = 0 Then Form2.RichTextBox1.SelectionLength = rzaehler
    If abbruch = 0 Then 'Nur warnen, wenn nicht abgebrochen wurde
        If Form3.lang.Text = "1" Then
            MsgBox("Checking for frequent spelling mistakes is finished.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Find Frequent Spelling Mistakes")
        Else
            MsgBox("Das Suchen nach häufigen Rechtschreibfehlern ist abgeschlossen.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Häufige Rechtschreibfehler suchen")
        End If
    End If
    ' Lets the following Close pass through FormClosing.
    quitNow = 1
    Me.Close()
    End Sub

    ''' <summary>
    ''' Turns every close that does not come from the scan's own exit into a cancel request. If the
    ''' form is closed before Timer1 starts a scan, the close is refused and abbruch becomes 1. The
    ''' next scan then exits at its first check, restores the selection, shows no message and closes
    ''' the form with quitNow set.
    ''' </summary>
    Private Sub Form4_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Only the scan methods set quitNow to 1, directly before their own Me.Close.
        If quitNow = 1 Then Exit Sub
        ' The close is refused, and the window stays open until the scan reaches a check of
        ' abbruch and closes it itself.
        e.Cancel = True
        abbruch = 1
    End Sub

    ''' <summary>
    ''' Cancel button. It has the same effect as a refused close: the scan stops at its next check
    ''' of abbruch.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        setAbbruch()
    End Sub

    ''' <summary>
    ''' Nothing is prepared on load; the flags and captions are set in initForm.
    ''' </summary>
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
