Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        ' 
        'DruckenToolStripMenuItem1
        ' 
        Me.DruckenToolStripMenuItem1.Size = New System.Drawing.Size(243, 22)
        Me.DruckenToolStripMenuItem1.Text = "D&rucken"
        ' 
        'DateiinhaltToolStripMenuItem
        ' 
        Me.DateiinhaltToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateiinhaltToolStripMenuItem.Name = "DateiinhaltToolStripMenuItem"
        Me.DateiinhaltToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.DateiinhaltToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.DateiinhaltToolStripMenuItem.Text = "&Dateiinhalt"
        ' 
        'DateilisteToolStripMenuItem
        ' 
        Me.DateilisteToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateilisteToolStripMenuItem.Name = "DateilisteToolStripMenuItem"
        Me.DateilisteToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.DateilisteToolStripMenuItem.Text = "Datei&liste"
        ' 
        'ToolStripMenuItem15
        ' 
        Me.ToolStripMenuItem15.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(240, 6)
        ' 
        'FTPToolStripMenuItem
        ' 
        Me.FTPToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.FTPToolStripMenuItem.Name = "FTPToolStripMenuItem"
        Me.FTPToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.FTPToolStripMenuItem.Text = "&FTP"
        ' 
        'ToolStripMenuItem8
        ' 
        Me.ToolStripMenuItem8.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(240, 6)
        Me.ToolStripMenuItem8.Visible = False
        ' 
        'NeuToolStripMenuItem
        ' 
        Me.NeuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerToolStripMenuItem, Me.DateiMitEditorToolStripMenuItem, Me.ZIPArchivToolStripMenuItem})
        Me.NeuToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        ' 
        'OrdnerToolStripMenuItem
        ' 
        Me.OrdnerToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.OrdnerToolStripMenuItem.Name = "OrdnerToolStripMenuItem"
        Me.OrdnerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.OrdnerToolStripMenuItem.ShowShortcutKeys = False
        Me.OrdnerToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.OrdnerToolStripMenuItem.Text = "&Ordner..."
        ' 
        'DateiMitEditorToolStripMenuItem
        ' 
        Me.DateiMitEditorToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateiMitEditorToolStripMenuItem.Name = "DateiMitEditorToolStripMenuItem"
        Me.DateiMitEditorToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DateiMitEditorToolStripMenuItem.Text = "&Datei mit Editor"
        ' 
        'ZIPArchivToolStripMenuItem
        ' 
        Me.ZIPArchivToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ZIPArchivToolStripMenuItem.Name = "ZIPArchivToolStripMenuItem"
        Me.ZIPArchivToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ZIPArchivToolStripMenuItem.Text = "&ZIP-Archiv"
        ' 
        'BearbeitenToolStripMenuItem
        ' 
        Me.BearbeitenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.BearbeitenToolStripMenuItem.ShowShortcutKeys = False
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.BearbeitenToolStripMenuItem.Text = "&Bearbeiten"
        ' 
        'ToolStripMenuItem17
        ' 
        Me.ToolStripMenuItem17.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(240, 6)
        Me.ToolStripMenuItem17.Visible = False
        ' 
        'PluginD1ToolStripMenuItem
        ' 
        Me.PluginD1ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginD1ToolStripMenuItem.Name = "PluginD1ToolStripMenuItem"
        Me.PluginD1ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PluginD1ToolStripMenuItem.Text = "PluginD1"
        Me.PluginD1ToolStripMenuItem.Visible = False
        ' 
        'PluginD2ToolStripMenuItem
        ' 
        Me.PluginD2ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginD2ToolStripMenuItem.Name = "PluginD2ToolStripMenuItem"
        Me.PluginD2ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PluginD2ToolStripMenuItem.Text = "PluginD2"
        Me.PluginD2ToolStripMenuItem.Visible = False
        ' 
        'PluginD3ToolStripMenuItem
        ' 
        Me.PluginD3ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginD3ToolStripMenuItem.Name = "PluginD3ToolStripMenuItem"
        Me.PluginD3ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PluginD3ToolStripMenuItem.Text = "PluginD3"
        Me.PluginD3ToolStripMenuItem.Visible = False
        ' 
        'PluginD4ToolStripMenuItem
        ' 
        Me.PluginD4ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginD4ToolStripMenuItem.Name = "PluginD4ToolStripMenuItem"
        Me.PluginD4ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PluginD4ToolStripMenuItem.Text = "PluginD4"
        Me.PluginD4ToolStripMenuItem.Visible = False
        ' 
        'PluginD5ToolStripMenuItem
        ' 
        Me.PluginD5ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginD5ToolStripMenuItem.Name = "PluginD5ToolStripMenuItem"
        Me.PluginD5ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PluginD5ToolStripMenuItem.Text = "PluginD5"
        Me.PluginD5ToolStripMenuItem.Visible = False
        ' 
        'ToolStripMenuItem9
        ' 
        Me.ToolStripMenuItem9.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(240, 6)
        ' 
        'BildschirmAufStandbySchaltenToolStripMenuItem
        ' 
        Me.BildschirmAufStandbySchaltenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BildschirmAufStandbySchaltenToolStripMenuItem.Name = "BildschirmAufStandbySchaltenToolStripMenuItem"
        Me.BildschirmAufStandbySchaltenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.BildschirmAufStandbySchaltenToolStripMenuItem.Text = "Bildschirm auf Standb&y schalten"
        ' 
        'SchließenToolStripMenuItem
        ' 
        Me.SchließenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.SchließenToolStripMenuItem.Name = "SchließenToolStripMenuItem"
        Me.SchließenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.SchließenToolStripMenuItem.Text = "S&chließen"
        ' 
        'BeendenToolStripMenuItem
        ' 
        Me.BeendenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.BeendenToolStripMenuItem.Text = "&Beenden..."
        ' 
        'AnsichtToolStripMenuItem
        ' 
        Me.AnsichtToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZweitesDateifensterToolStripMenuItem1, Me.AufgabenVorschauToolStripMenuItem, Me.LesezeichenAnwendungenToolStripMenuItem, Me.BatteriestandToolStripMenuItem, Me.MenüleisteNichtAusblendenToolStripMenuItem, Me.DateifensterÜbereinanderToolStripMenuItem, Me.ToolStripMenuItem33, Me.EinfacheListeToolStripMenuItem, Me.DetaillierteListeToolStripMenuItem, Me.SortierenNachToolStripMenuItem, Me.SchriftgrößeToolStripMenuItem, Me.ToolStripMenuItem19, Me.DateifensterAusrichtenToolStripMenuItem, Me.DateifensterAngleichenToolStripMenuItem, Me.DateifenstertauschenToolStripMenuItem, Me.ToolStripMenuItem18, Me.NeuEinlesenToolStripMenuItem, Me.GanzerBildschirmToolStripMenuItem})
        Me.AnsichtToolStripMenuItem.Name = "AnsichtToolStripMenuItem"
        Me.AnsichtToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.AnsichtToolStripMenuItem.Text = "&Ansicht"
        ' 
        'ZweitesDateifensterToolStripMenuItem1
        ' 
        Me.ZweitesDateifensterToolStripMenuItem1.Checked = True
        Me.ZweitesDateifensterToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZweitesDateifensterToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ZweitesDateifensterToolStripMenuItem1.Name = "ZweitesDateifensterToolStripMenuItem1"
        Me.ZweitesDateifensterToolStripMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.ZweitesDateifensterToolStripMenuItem1.Text = "&Zweites Dateifenster"
        ' 
        'AufgabenVorschauToolStripMenuItem
        ' 
        Me.AufgabenVorschauToolStripMenuItem.Checked = True
        Me.AufgabenVorschauToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AufgabenVorschauToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AufgabenVorschauToolStripMenuItem.Name = "AufgabenVorschauToolStripMenuItem"
        Me.AufgabenVorschauToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.AufgabenVorschauToolStripMenuItem.Text = "&Aufgaben && Vorschau"
        ' 
        'LesezeichenAnwendungenToolStripMenuItem
        ' 
        Me.LesezeichenAnwendungenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.LesezeichenAnwendungenToolStripMenuItem.Name = "LesezeichenAnwendungenToolStripMenuItem"
        Me.LesezeichenAnwendungenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.LesezeichenAnwendungenToolStripMenuItem.Text = "&Lesezeichen && Anwendungen"
        ' 
        'BatteriestandToolStripMenuItem
        ' 
        Me.BatteriestandToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BatteriestandToolStripMenuItem.Name = "BatteriestandToolStripMenuItem"
        Me.BatteriestandToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.BatteriestandToolStripMenuItem.Text = "&Batteriestand"
        ' 
        'MenüleisteNichtAusblendenToolStripMenuItem
        ' 
        Me.MenüleisteNichtAusblendenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.MenüleisteNichtAusblendenToolStripMenuItem.Name = "MenüleisteNichtAusblendenToolStripMenuItem"
        Me.MenüleisteNichtAusblendenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MenüleisteNichtAusblendenToolStripMenuItem.Text = "&Menüleiste nicht ausblenden"
        ' 
        'DateifensterÜbereinanderToolStripMenuItem
        ' 
        Me.DateifensterÜbereinanderToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateifensterÜbereinanderToolStripMenuItem.Name = "DateifensterÜbereinanderToolStripMenuItem"
        Me.DateifensterÜbereinanderToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DateifensterÜbereinanderToolStripMenuItem.Text = "Dateifenster ü&bereinander"
        ' 
        'ToolStripMenuItem33
        ' 
        Me.ToolStripMenuItem33.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(228, 6)
        ' 
        'EinfacheListeToolStripMenuItem
        ' 
        Me.EinfacheListeToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.EinfacheListeToolStripMenuItem.Name = "EinfacheListeToolStripMenuItem"
        Me.EinfacheListeToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.EinfacheListeToolStripMenuItem.Text = "&Einfache Liste"
        ' 
        'DetaillierteListeToolStripMenuItem
        ' 
        Me.DetaillierteListeToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DetaillierteListeToolStripMenuItem.Name = "DetaillierteListeToolStripMenuItem"
        Me.DetaillierteListeToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DetaillierteListeToolStripMenuItem.Text = "Detai&llierte Liste"
        ' 
        'SortierenNachToolStripMenuItem
        ' 
        Me.SortierenNachToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NameToolStripMenuItem, Me.GrößeToolStripMenuItem, Me.TypToolStripMenuItem, Me.ZuletztGeändertToolStripMenuItem, Me.BeschreibungToolStripMenuItem})
        Me.SortierenNachToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.SortierenNachToolStripMenuItem.Name = "SortierenNachToolStripMenuItem"
        Me.SortierenNachToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.SortierenNachToolStripMenuItem.Text = "&Sortieren nach"
        ' 
        'NameToolStripMenuItem
        ' 
        Me.NameToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NameToolStripMenuItem.Name = "NameToolStripMenuItem"
        Me.NameToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.NameToolStripMenuItem.Text = "&Name"
        ' 
        'GrößeToolStripMenuItem
        ' 
        Me.GrößeToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.GrößeToolStripMenuItem.Name = "GrößeToolStripMenuItem"
        Me.GrößeToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.GrößeToolStripMenuItem.Text = "&Größe"
        ' 
        'TypToolStripMenuItem
        ' 
        Me.TypToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TypToolStripMenuItem.Name = "TypToolStripMenuItem"
        Me.TypToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TypToolStripMenuItem.Text = "&Typ"
        ' 
        'ZuletztGeändertToolStripMenuItem
        ' 
        Me.ZuletztGeändertToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ZuletztGeändertToolStripMenuItem.Name = "ZuletztGeändertToolStripMenuItem"
        Me.ZuletztGeändertToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ZuletztGeändertToolStripMenuItem.Text = "&Zuletzt geändert"
        ' 
        'BeschreibungToolStripMenuItem
        ' 
        Me.BeschreibungToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BeschreibungToolStripMenuItem.Name = "BeschreibungToolStripMenuItem"
        Me.BeschreibungToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.BeschreibungToolStripMenuItem.Text = "&Beschreibung"
        ' 
        'SchriftgrößeToolStripMenuItem
        ' 
        Me.SchriftgrößeToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.SchriftgrößeToolStripMenuItem.Name = "SchriftgrößeToolStripMenuItem"
        Me.SchriftgrößeToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.SchriftgrößeToolStripMenuItem.Text = "S&chriftgröße..."
        ' 
        'ToolStripMenuItem19
        ' 
        Me.ToolStripMenuItem19.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(228, 6)
        ' 
        'DateifensterAusrichtenToolStripMenuItem
        ' 
        Me.DateifensterAusrichtenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateifensterAusrichtenToolStripMenuItem.Name = "DateifensterAusrichtenToolStripMenuItem"
        Me.DateifensterAusrichtenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DateifensterAusrichtenToolStripMenuItem.Text = "&Dateifenster ausrichten"
        ' 
        'DateifensterAngleichenToolStripMenuItem
        ' 
        Me.DateifensterAngleichenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateifensterAngleichenToolStripMenuItem.Name = "DateifensterAngleichenToolStripMenuItem"
        Me.DateifensterAngleichenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DateifensterAngleichenToolStripMenuItem.Text = "Dateif&enster angleichen"
        ' 
        'DateifenstertauschenToolStripMenuItem
        ' 
        Me.DateifenstertauschenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateifenstertauschenToolStripMenuItem.Name = "DateifenstertauschenToolStripMenuItem"
        Me.DateifenstertauschenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DateifenstertauschenToolStripMenuItem.Text = "Dateifenster &tauschen"
        ' 
        'ToolStripMenuItem18
        ' 
        Me.ToolStripMenuItem18.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(228, 6)
        ' 
        'NeuEinlesenToolStripMenuItem
        ' 
        Me.NeuEinlesenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NeuEinlesenToolStripMenuItem.Name = "NeuEinlesenToolStripMenuItem"
        Me.NeuEinlesenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.NeuEinlesenToolStripMenuItem.ShowShortcutKeys = False
        Me.NeuEinlesenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.NeuEinlesenToolStripMenuItem.Text = "&Neu einlesen"
        ' 
        'GanzerBildschirmToolStripMenuItem
        ' 
        Me.GanzerBildschirmToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.GanzerBildschirmToolStripMenuItem.Name = "GanzerBildschirmToolStripMenuItem"
        Me.GanzerBildschirmToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.GanzerBildschirmToolStripMenuItem.ShowShortcutKeys = False
        Me.GanzerBildschirmToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.GanzerBildschirmToolStripMenuItem.Text = "&Ganzer Bildschirm"
        ' 
        'ExtrasToolStripMenuItem
        ' 
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeschreibungBearbeitenToolStripMenuItem, Me.ToolStripMenuItem20, Me.BaumansichtToolStripMenuItem, Me.OrdnergrößenBerechnenToolStripMenuItem, Me.OrdnervergleichenToolStripMenuItem, Me.ToolStripMenuItem21, Me.ASCIICodeTabelleToolStripMenuItem, Me.SymboleUndEmojisToolStripMenuItem, Me.ErweiterteZwischenablageToolStripMenuItem, Me.ToolStripMenuItem28, Me.IPAdresseUndStandortErmittelnToolStripMenuItem, Me.InformationenZuDiesemPCToolStripMenuItem, Me.ToolStripMenuItem27, Me.NotizzettelToDosToolStripMenuItem, Me.ToolStripMenuItem10, Me.PluginE1ToolStripMenuItem, Me.PluginE2ToolStripMenuItem, Me.PluginE3ToolStripMenuItem, Me.PluginE4ToolStripMenuItem, Me.PluginE5ToolStripMenuItem, Me.ToolStripMenuItem11, Me.OptionenToolStripMenuItem})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ExtrasToolStripMenuItem.Text = "&Extras"
        ' 
        'BeschreibungBearbeitenToolStripMenuItem
        ' 
        Me.BeschreibungBearbeitenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.BeschreibungBearbeitenToolStripMenuItem.Name = "BeschreibungBearbeitenToolStripMenuItem"
        Me.BeschreibungBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.BeschreibungBearbeitenToolStripMenuItem.Text = "&Beschreibung bearbeiten..."
        ' 
        'ToolStripMenuItem20
        ' 
        Me.ToolStripMenuItem20.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(250, 6)
        ' 
        'BaumansichtToolStripMenuItem
        ' 
        Me.BaumansichtToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BaumansichtToolStripMenuItem.Name = "BaumansichtToolStripMenuItem"
        Me.BaumansichtToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.BaumansichtToolStripMenuItem.ShowShortcutKeys = False
        Me.BaumansichtToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.BaumansichtToolStripMenuItem.Text = "B&aumansicht"
        ' 
        'OrdnergrößenBerechnenToolStripMenuItem
        ' 
        Me.OrdnergrößenBerechnenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.OrdnergrößenBerechnenToolStripMenuItem.Name = "OrdnergrößenBerechnenToolStripMenuItem"
        Me.OrdnergrößenBerechnenToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.OrdnergrößenBerechnenToolStripMenuItem.Text = "&Ordnergrößen berechnen"
        ' 
        'OrdnervergleichenToolStripMenuItem
        ' 
        Me.OrdnervergleichenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.OrdnervergleichenToolStripMenuItem.Name = "OrdnervergleichenToolStripMenuItem"
        Me.OrdnervergleichenToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.OrdnervergleichenToolStripMenuItem.Text = "Ordner &vergleichen"
        ' 
        'ToolStripMenuItem21
        ' 
        Me.ToolStripMenuItem21.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(250, 6)
        ' 
        'ASCIICodeTabelleToolStripMenuItem
        ' 
        Me.ASCIICodeTabelleToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ASCIICodeTabelleToolStripMenuItem.Name = "ASCIICodeTabelleToolStripMenuItem"
        Me.ASCIICodeTabelleToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ASCIICodeTabelleToolStripMenuItem.Text = "AS&CII-Code-Tabelle"
        ' 
        'SymboleUndEmojisToolStripMenuItem
        ' 
        Me.SymboleUndEmojisToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.SymboleUndEmojisToolStripMenuItem.Name = "SymboleUndEmojisToolStripMenuItem"
        Me.SymboleUndEmojisToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.SymboleUndEmojisToolStripMenuItem.Text = "&Symbole und Emojis"
        ' 
        'ErweiterteZwischenablageToolStripMenuItem
        ' 
        Me.ErweiterteZwischenablageToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ErweiterteZwischenablageToolStripMenuItem.Name = "ErweiterteZwischenablageToolStripMenuItem"
        Me.ErweiterteZwischenablageToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ErweiterteZwischenablageToolStripMenuItem.Text = "Erweiterte &Zwischenablage"
        ' 
        'ToolStripMenuItem28
        ' 
        Me.ToolStripMenuItem28.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(250, 6)
        ' 
        'IPAdresseUndStandortErmittelnToolStripMenuItem
        ' 
        Me.IPAdresseUndStandortErmittelnToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.IPAdresseUndStandortErmittelnToolStripMenuItem.Name = "IPAdresseUndStandortErmittelnToolStripMenuItem"
        Me.IPAdresseUndStandortErmittelnToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.IPAdresseUndStandortErmittelnToolStripMenuItem.Text = "&IP-Adresse und Standort ermitteln"
        ' 
        'InformationenZuDiesemPCToolStripMenuItem
        ' 
        Me.InformationenZuDiesemPCToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.InformationenZuDiesemPCToolStripMenuItem.Name = "InformationenZuDiesemPCToolStripMenuItem"
        Me.InformationenZuDiesemPCToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.InformationenZuDiesemPCToolStripMenuItem.Text = "I&nformationen zu diesem PC"
        ' 
        'ToolStripMenuItem27
        ' 
        Me.ToolStripMenuItem27.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(253, 22)
        Me.ToolStripMenuItem27.Text = "&Kalender"
        ' 
        'NotizzettelToDosToolStripMenuItem
        ' 
        Me.NotizzettelToDosToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NotizzettelToDosToolStripMenuItem.Name = "NotizzettelToDosToolStripMenuItem"
        Me.NotizzettelToDosToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.NotizzettelToDosToolStripMenuItem.Text = "Notizen && To-&Do"
        ' 
        'ToolStripMenuItem10
        ' 
        Me.ToolStripMenuItem10.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(250, 6)
        Me.ToolStripMenuItem10.Visible = False
        ' 
        'PluginE1ToolStripMenuItem
        ' 
        Me.PluginE1ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginE1ToolStripMenuItem.Name = "PluginE1ToolStripMenuItem"
        Me.PluginE1ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PluginE1ToolStripMenuItem.Text = "PluginE1"
        Me.PluginE1ToolStripMenuItem.Visible = False
        ' 
        'PluginE2ToolStripMenuItem
        ' 
        Me.PluginE2ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginE2ToolStripMenuItem.Name = "PluginE2ToolStripMenuItem"
        Me.PluginE2ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PluginE2ToolStripMenuItem.Text = "PluginE2"
        Me.PluginE2ToolStripMenuItem.Visible = False
        ' 
        'PluginE3ToolStripMenuItem
        ' 
        Me.PluginE3ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginE3ToolStripMenuItem.Name = "PluginE3ToolStripMenuItem"
        Me.PluginE3ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PluginE3ToolStripMenuItem.Text = "PluginE3"
        Me.PluginE3ToolStripMenuItem.Visible = False
        ' 
        'PluginE4ToolStripMenuItem
        ' 
        Me.PluginE4ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginE4ToolStripMenuItem.Name = "PluginE4ToolStripMenuItem"
        Me.PluginE4ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PluginE4ToolStripMenuItem.Text = "PluginE4"
        Me.PluginE4ToolStripMenuItem.Visible = False
        ' 
        'PluginE5ToolStripMenuItem
        ' 
        Me.PluginE5ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginE5ToolStripMenuItem.Name = "PluginE5ToolStripMenuItem"
        Me.PluginE5ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PluginE5ToolStripMenuItem.Text = "PluginE5"
        Me.PluginE5ToolStripMenuItem.Visible = False
        ' 
        'ToolStripMenuItem11
        ' 
        Me.ToolStripMenuItem11.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(250, 6)
        ' 
        'OptionenToolStripMenuItem
        ' 
        Me.OptionenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.OptionenToolStripMenuItem.Text = "O&ptionen..."
        ' 
        'LaufwerkToolStripMenuItem
        ' 
        Me.LaufwerkToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopierenToolStripMenuItem1, Me.FormatierenToolStripMenuItem, Me.BenennenToolStripMenuItem, Me.PrüfenToolStripMenuItem, Me.ToolStripMenuItem6, Me.BereinigenToolStripMenuItem, Me.SpeicherbelegungAnalysierenToolStripMenuItem, Me.LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem, Me.ToolStripMenuItem32, Me.NetzlaufwerkVerbindenToolStripMenuItem, Me.SicherentfernenToolStripMenuItem, Me.OptimierenToolStripMenuItem})
        Me.LaufwerkToolStripMenuItem.Name = "LaufwerkToolStripMenuItem"
        Me.LaufwerkToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.LaufwerkToolStripMenuItem.Text = "Lau&fwerk"
        ' 
        'KopierenToolStripMenuItem1
        ' 
        Me.KopierenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.KopierenToolStripMenuItem1.Name = "KopierenToolStripMenuItem1"
        Me.KopierenToolStripMenuItem1.Size = New System.Drawing.Size(264, 22)
        Me.KopierenToolStripMenuItem1.Text = "&Kopieren..."
        ' 
        'FormatierenToolStripMenuItem
        ' 
        Me.FormatierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.FormatierenToolStripMenuItem.Name = "FormatierenToolStripMenuItem"
        Me.FormatierenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.FormatierenToolStripMenuItem.Text = "&Formatieren..."
        ' 
        'BenennenToolStripMenuItem
        ' 
        Me.BenennenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BenennenToolStripMenuItem.Name = "BenennenToolStripMenuItem"
        Me.BenennenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.BenennenToolStripMenuItem.Text = "&Benennen..."
        ' 
        'PrüfenToolStripMenuItem
        ' 
        Me.PrüfenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PrüfenToolStripMenuItem.Name = "PrüfenToolStripMenuItem"
        Me.PrüfenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.PrüfenToolStripMenuItem.Text = "&Prüfen..."
        ' 
        'ToolStripMenuItem6
        ' 
        Me.ToolStripMenuItem6.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(261, 6)
        ' 
        'BereinigenToolStripMenuItem
        ' 
        Me.BereinigenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BereinigenToolStripMenuItem.Name = "BereinigenToolStripMenuItem"
        Me.BereinigenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.BereinigenToolStripMenuItem.Text = "Be&reinigen..."
        ' 
        'SpeicherbelegungAnalysierenToolStripMenuItem
        ' 
        Me.SpeicherbelegungAnalysierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.SpeicherbelegungAnalysierenToolStripMenuItem.Name = "SpeicherbelegungAnalysierenToolStripMenuItem"
        Me.SpeicherbelegungAnalysierenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SpeicherbelegungAnalysierenToolStripMenuItem.Text = "&Speicherbelegung analysieren..."
        ' 
        'LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem
        ' 
        Me.LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Name = "LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem"
        Me.LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Text = "&Diesen Ordner als Laufwerk öffnen..."
        ' 
        'ToolStripMenuItem32
        ' 
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(261, 6)
        ' 
        'NetzlaufwerkVerbindenToolStripMenuItem
        ' 
        Me.NetzlaufwerkVerbindenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NetzlaufwerkVerbindenToolStripMenuItem.Name = "NetzlaufwerkVerbindenToolStripMenuItem"
        Me.NetzlaufwerkVerbindenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.NetzlaufwerkVerbindenToolStripMenuItem.Text = "&Netzlaufwerk verbinden..."
        ' 
        'SicherentfernenToolStripMenuItem
        ' 
        Me.SicherentfernenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.SicherentfernenToolStripMenuItem.Name = "SicherentfernenToolStripMenuItem"
        Me.SicherentfernenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SicherentfernenToolStripMenuItem.Text = "Sicher &entfernen..."
        ' 
        'OptimierenToolStripMenuItem
        ' 
        Me.OptimierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.OptimierenToolStripMenuItem.Name = "OptimierenToolStripMenuItem"
        Me.OptimierenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.OptimierenToolStripMenuItem.Text = "&Optimieren..."
        ' 
        'FotosToolStripMenuItem
        ' 
        Me.FotosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DiaSchauToolStripMenuItem, Me.WebcamBetrachtenToolStripMenuItem, Me.ToolStripMenuItem14, Me.FotoverwaltungToolStripMenuItem})
        Me.FotosToolStripMenuItem.Name = "FotosToolStripMenuItem"
        Me.FotosToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.FotosToolStripMenuItem.Text = "Fo&tos"
        ' 
        'DiaSchauToolStripMenuItem
        ' 
        Me.DiaSchauToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.DiaSchauToolStripMenuItem.Name = "DiaSchauToolStripMenuItem"
        Me.DiaSchauToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DiaSchauToolStripMenuItem.Text = "&Dia-Schau..."
        ' 
        'WebcamBetrachtenToolStripMenuItem
        ' 
        Me.WebcamBetrachtenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.WebcamBetrachtenToolStripMenuItem.Name = "WebcamBetrachtenToolStripMenuItem"
        Me.WebcamBetrachtenToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.WebcamBetrachtenToolStripMenuItem.Text = "&Webcam betrachten..."
        ' 
        'ToolStripMenuItem14
        ' 
        Me.ToolStripMenuItem14.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(187, 6)
        ' 
        'FotoverwaltungToolStripMenuItem
        ' 
        Me.FotoverwaltungToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.FotoverwaltungToolStripMenuItem.Name = "FotoverwaltungToolStripMenuItem"
        Me.FotoverwaltungToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.FotoverwaltungToolStripMenuItem.ShowShortcutKeys = False
        Me.FotoverwaltungToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.FotoverwaltungToolStripMenuItem.Text = "&Fotoverwaltung"
        ' 
        'AssistentenToolStripMenuItem
        ' 
        Me.AssistentenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatenrettungToolStripMenuItem, Me.DatenmengenUmrechnenToolStripMenuItem, Me.DownloadManagerToolStripMenuItem, Me.ToolStripMenuItem26, Me.DateilisteExportierenToolStripMenuItem, Me.MehrfachVorhandeneDateienAuffindenToolStripMenuItem, Me.DateienVonUSBGerätHerunterladenToolStripMenuItem, Me.ToolStripMenuItem5, Me.FarbwertErmittelnToolStripMenuItem, Me.WebsiteHerunterladenToolStripMenuItem, Me.AudioAufzeichnenToolStripMenuItem, Me.ScreenCaptureToolStripMenuItem})
        Me.AssistentenToolStripMenuItem.Name = "AssistentenToolStripMenuItem"
        Me.AssistentenToolStripMenuItem.Size = New System.Drawing.Size(79, 20)
        Me.AssistentenToolStripMenuItem.Text = "Assiste&nten"
        ' 
        'DatenrettungToolStripMenuItem
        ' 
        Me.DatenrettungToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.DatenrettungToolStripMenuItem.Name = "DatenrettungToolStripMenuItem"
        Me.DatenrettungToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.DatenrettungToolStripMenuItem.Text = "&Datenrettung"
        ' 
        'DatenmengenUmrechnenToolStripMenuItem
        ' 
        Me.DatenmengenUmrechnenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DatenmengenUmrechnenToolStripMenuItem.Name = "DatenmengenUmrechnenToolStripMenuItem"
        Me.DatenmengenUmrechnenToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.DatenmengenUmrechnenToolStripMenuItem.Text = "Dat&enmengen umrechnen"
        ' 
        'DownloadManagerToolStripMenuItem
        ' 
        Me.DownloadManagerToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DownloadManagerToolStripMenuItem.Name = "DownloadManagerToolStripMenuItem"
        Me.DownloadManagerToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.DownloadManagerToolStripMenuItem.Text = "Do&wnload-Manager"
        ' 
        'ToolStripMenuItem26
        ' 
        Me.ToolStripMenuItem26.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(285, 6)
        ' 
        'DateilisteExportierenToolStripMenuItem
        ' 
        Me.DateilisteExportierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateilisteExportierenToolStripMenuItem.Name = "DateilisteExportierenToolStripMenuItem"
        Me.DateilisteExportierenToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.DateilisteExportierenToolStripMenuItem.Text = "Dateiliste e&xportieren"
        ' 
        'MehrfachVorhandeneDateienAuffindenToolStripMenuItem
        ' 
        Me.MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Name = "MehrfachVorhandeneDateienAuffindenToolStripMenuItem"
        Me.MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Text = "&Mehrfach vorhandene Dateien auffinden"
        ' 
        'DateienVonUSBGerätHerunterladenToolStripMenuItem
        ' 
        Me.DateienVonUSBGerätHerunterladenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateienVonUSBGerätHerunterladenToolStripMenuItem.Name = "DateienVonUSBGerätHerunterladenToolStripMenuItem"
        Me.DateienVonUSBGerätHerunterladenToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.DateienVonUSBGerätHerunterladenToolStripMenuItem.Text = "Dateien von &USB-Gerät herunterladen"
        ' 
        'ToolStripMenuItem5
        ' 
        Me.ToolStripMenuItem5.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(285, 6)
        ' 
        'FarbwertErmittelnToolStripMenuItem
        ' 
        Me.FarbwertErmittelnToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.FarbwertErmittelnToolStripMenuItem.Name = "FarbwertErmittelnToolStripMenuItem"
        Me.FarbwertErmittelnToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.FarbwertErmittelnToolStripMenuItem.Text = "&Farbwert ermitteln"
        ' 
        'WebsiteHerunterladenToolStripMenuItem
        ' 
        Me.WebsiteHerunterladenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.WebsiteHerunterladenToolStripMenuItem.Name = "WebsiteHerunterladenToolStripMenuItem"
        Me.WebsiteHerunterladenToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.WebsiteHerunterladenToolStripMenuItem.Text = "&Website herunterladen"
        ' 
        'AudioAufzeichnenToolStripMenuItem
        ' 
        Me.AudioAufzeichnenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AudioAufzeichnenToolStripMenuItem.Name = "AudioAufzeichnenToolStripMenuItem"
        Me.AudioAufzeichnenToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.AudioAufzeichnenToolStripMenuItem.Text = "&Audioaufnahme"
        ' 
        'ScreenCaptureToolStripMenuItem
        ' 
        Me.ScreenCaptureToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ScreenCaptureToolStripMenuItem.Name = "ScreenCaptureToolStripMenuItem"
        Me.ScreenCaptureToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.ScreenCaptureToolStripMenuItem.Text = "&Screen Capture"
        ' 
        'WechselnZuToolStripMenuItem
        ' 
        Me.WechselnZuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÜbergeordneterOrdnerToolStripMenuItem, Me.StammordnerToolStripMenuItem, Me.ToolStripMenuItem29, Me.DesktopToolStripMenuItem, Me.DokumenteToolStripMenuItem, Me.DownloadsToolStripMenuItem, Me.BilderToolStripMenuItem, Me.WeitereBibliothekenToolStripMenuItem, Me.ToolStripMenuItem30, Me.EingabeaufforderungToolStripMenuItem, Me.ToolStripMenuItem4, Me.ProgrammDeinstallierenToolStripMenuItem, Me.SystemsteuerungToolStripMenuItem})
        Me.WechselnZuToolStripMenuItem.Name = "WechselnZuToolStripMenuItem"
        Me.WechselnZuToolStripMenuItem.Size = New System.Drawing.Size(85, 20)
        Me.WechselnZuToolStripMenuItem.Text = "&Wechseln zu"
        ' 
        'ÜbergeordneterOrdnerToolStripMenuItem
        ' 
        Me.ÜbergeordneterOrdnerToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ÜbergeordneterOrdnerToolStripMenuItem.Name = "ÜbergeordneterOrdnerToolStripMenuItem"
        Me.ÜbergeordneterOrdnerToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ÜbergeordneterOrdnerToolStripMenuItem.Text = "Ü&bergeordneter Ordner"
        ' 
        'StammordnerToolStripMenuItem
        ' 
        Me.StammordnerToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.StammordnerToolStripMenuItem.Name = "StammordnerToolStripMenuItem"
        Me.StammordnerToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.StammordnerToolStripMenuItem.Text = "&Stammordner"
        ' 
        'ToolStripMenuItem29
        ' 
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(207, 6)
        ' 
        'DesktopToolStripMenuItem
        ' 
        Me.DesktopToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DesktopToolStripMenuItem.Name = "DesktopToolStripMenuItem"
        Me.DesktopToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DesktopToolStripMenuItem.Text = "&Desktop"
        ' 
        'DokumenteToolStripMenuItem
        ' 
        Me.DokumenteToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DokumenteToolStripMenuItem.Name = "DokumenteToolStripMenuItem"
        Me.DokumenteToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DokumenteToolStripMenuItem.Text = "Do&kumente"
        ' 
        'DownloadsToolStripMenuItem
        ' 
        Me.DownloadsToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DownloadsToolStripMenuItem.Name = "DownloadsToolStripMenuItem"
        Me.DownloadsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DownloadsToolStripMenuItem.Text = "Do&wnloads"
        ' 
        'BilderToolStripMenuItem
        ' 
        Me.BilderToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BilderToolStripMenuItem.Name = "BilderToolStripMenuItem"
        Me.BilderToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.BilderToolStripMenuItem.Text = "Bi&lder"
        ' 
        'WeitereBibliothekenToolStripMenuItem
        ' 
        Me.WeitereBibliothekenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MusikToolStripMenuItem, Me.VideosToolStripMenuItem})
        Me.WeitereBibliothekenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.WeitereBibliothekenToolStripMenuItem.Name = "WeitereBibliothekenToolStripMenuItem"
        Me.WeitereBibliothekenToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.WeitereBibliothekenToolStripMenuItem.Text = "Wei&tere Bibliotheken"
        ' 
        'MusikToolStripMenuItem
        ' 
        Me.MusikToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.MusikToolStripMenuItem.Name = "MusikToolStripMenuItem"
        Me.MusikToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.MusikToolStripMenuItem.Text = "&Musik"
        ' 
        'VideosToolStripMenuItem
        ' 
        Me.VideosToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.VideosToolStripMenuItem.Name = "VideosToolStripMenuItem"
        Me.VideosToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.VideosToolStripMenuItem.Text = "&Videos"
        ' 
        'ToolStripMenuItem30
        ' 
        Me.ToolStripMenuItem30.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(207, 6)
        ' 
        'EingabeaufforderungToolStripMenuItem
        ' 
        Me.EingabeaufforderungToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.EingabeaufforderungToolStripMenuItem.Name = "EingabeaufforderungToolStripMenuItem"
        Me.EingabeaufforderungToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.EingabeaufforderungToolStripMenuItem.Text = "&Eingabeaufforderung"
        ' 
        'ToolStripMenuItem4
        ' 
        Me.ToolStripMenuItem4.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(207, 6)
        ' 
        'ProgrammDeinstallierenToolStripMenuItem
        ' 
        Me.ProgrammDeinstallierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ProgrammDeinstallierenToolStripMenuItem.Name = "ProgrammDeinstallierenToolStripMenuItem"
        Me.ProgrammDeinstallierenToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ProgrammDeinstallierenToolStripMenuItem.Text = "&Programme deinstallieren"
        ' 
        'SystemsteuerungToolStripMenuItem
        ' 
        Me.SystemsteuerungToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.SystemsteuerungToolStripMenuItem.Name = "SystemsteuerungToolStripMenuItem"
        Me.SystemsteuerungToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SystemsteuerungToolStripMenuItem.Text = "S&ystemsteuerung"
    End Sub

End Class
