<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.NavMenu = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OrdnerlöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.optionRefresh = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.optionFilter = New System.Windows.Forms.PictureBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.ShortcutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewFolderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NavToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.ThreeD7 = New System.Windows.Forms.Panel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.leftSpace = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip5 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuEinlesenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Nav = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DateinameAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusleisteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DateinameAnzeigenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusleisteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton32 = New System.Windows.Forms.ToolStripButton()
        Me.lastClickedStatus = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.MainMenu = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton36 = New System.Windows.Forms.ToolStripButton()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton30 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton31 = New System.Windows.Forms.ToolStripButton()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Statusbar = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Panel()
        Me.P0 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AuswählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllesMarkierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerschiebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplizierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InZIPArchivPackenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlsDesktopHintergrundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeuEinlesenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.P2 = New System.Windows.Forms.PictureBox()
        Me.P3 = New System.Windows.Forms.PictureBox()
        Me.P4 = New System.Windows.Forms.PictureBox()
        Me.P5 = New System.Windows.Forms.PictureBox()
        Me.P6 = New System.Windows.Forms.PictureBox()
        Me.P7 = New System.Windows.Forms.PictureBox()
        Me.P8 = New System.Windows.Forms.PictureBox()
        Me.P9 = New System.Windows.Forms.PictureBox()
        Me.P10 = New System.Windows.Forms.PictureBox()
        Me.P11 = New System.Windows.Forms.PictureBox()
        Me.P12 = New System.Windows.Forms.PictureBox()
        Me.P13 = New System.Windows.Forms.PictureBox()
        Me.P14 = New System.Windows.Forms.PictureBox()
        Me.P15 = New System.Windows.Forms.PictureBox()
        Me.P16 = New System.Windows.Forms.PictureBox()
        Me.P17 = New System.Windows.Forms.PictureBox()
        Me.P18 = New System.Windows.Forms.PictureBox()
        Me.P19 = New System.Windows.Forms.PictureBox()
        Me.P21 = New System.Windows.Forms.PictureBox()
        Me.P22 = New System.Windows.Forms.PictureBox()
        Me.P23 = New System.Windows.Forms.PictureBox()
        Me.P24 = New System.Windows.Forms.PictureBox()
        Me.P25 = New System.Windows.Forms.PictureBox()
        Me.P26 = New System.Windows.Forms.PictureBox()
        Me.P27 = New System.Windows.Forms.PictureBox()
        Me.P28 = New System.Windows.Forms.PictureBox()
        Me.P29 = New System.Windows.Forms.PictureBox()
        Me.P30 = New System.Windows.Forms.PictureBox()
        Me.P31 = New System.Windows.Forms.PictureBox()
        Me.P32 = New System.Windows.Forms.PictureBox()
        Me.P33 = New System.Windows.Forms.PictureBox()
        Me.P34 = New System.Windows.Forms.PictureBox()
        Me.P35 = New System.Windows.Forms.PictureBox()
        Me.P36 = New System.Windows.Forms.PictureBox()
        Me.P37 = New System.Windows.Forms.PictureBox()
        Me.P38 = New System.Windows.Forms.PictureBox()
        Me.P39 = New System.Windows.Forms.PictureBox()
        Me.P40 = New System.Windows.Forms.PictureBox()
        Me.P41 = New System.Windows.Forms.PictureBox()
        Me.P42 = New System.Windows.Forms.PictureBox()
        Me.P43 = New System.Windows.Forms.PictureBox()
        Me.P44 = New System.Windows.Forms.PictureBox()
        Me.P45 = New System.Windows.Forms.PictureBox()
        Me.P46 = New System.Windows.Forms.PictureBox()
        Me.P47 = New System.Windows.Forms.PictureBox()
        Me.P48 = New System.Windows.Forms.PictureBox()
        Me.P49 = New System.Windows.Forms.PictureBox()
        Me.P50 = New System.Windows.Forms.PictureBox()
        Me.P51 = New System.Windows.Forms.PictureBox()
        Me.P52 = New System.Windows.Forms.PictureBox()
        Me.P53 = New System.Windows.Forms.PictureBox()
        Me.P54 = New System.Windows.Forms.PictureBox()
        Me.P55 = New System.Windows.Forms.PictureBox()
        Me.P56 = New System.Windows.Forms.PictureBox()
        Me.P57 = New System.Windows.Forms.PictureBox()
        Me.P58 = New System.Windows.Forms.PictureBox()
        Me.P59 = New System.Windows.Forms.PictureBox()
        Me.P60 = New System.Windows.Forms.PictureBox()
        Me.P61 = New System.Windows.Forms.PictureBox()
        Me.P62 = New System.Windows.Forms.PictureBox()
        Me.P63 = New System.Windows.Forms.PictureBox()
        Me.P64 = New System.Windows.Forms.PictureBox()
        Me.P65 = New System.Windows.Forms.PictureBox()
        Me.P66 = New System.Windows.Forms.PictureBox()
        Me.P67 = New System.Windows.Forms.PictureBox()
        Me.P68 = New System.Windows.Forms.PictureBox()
        Me.P69 = New System.Windows.Forms.PictureBox()
        Me.P70 = New System.Windows.Forms.PictureBox()
        Me.P71 = New System.Windows.Forms.PictureBox()
        Me.P72 = New System.Windows.Forms.PictureBox()
        Me.P73 = New System.Windows.Forms.PictureBox()
        Me.P74 = New System.Windows.Forms.PictureBox()
        Me.P75 = New System.Windows.Forms.PictureBox()
        Me.P76 = New System.Windows.Forms.PictureBox()
        Me.P77 = New System.Windows.Forms.PictureBox()
        Me.P78 = New System.Windows.Forms.PictureBox()
        Me.P79 = New System.Windows.Forms.PictureBox()
        Me.P80 = New System.Windows.Forms.PictureBox()
        Me.P81 = New System.Windows.Forms.PictureBox()
        Me.P82 = New System.Windows.Forms.PictureBox()
        Me.P83 = New System.Windows.Forms.PictureBox()
        Me.P84 = New System.Windows.Forms.PictureBox()
        Me.P85 = New System.Windows.Forms.PictureBox()
        Me.P86 = New System.Windows.Forms.PictureBox()
        Me.P87 = New System.Windows.Forms.PictureBox()
        Me.P88 = New System.Windows.Forms.PictureBox()
        Me.P89 = New System.Windows.Forms.PictureBox()
        Me.P90 = New System.Windows.Forms.PictureBox()
        Me.P91 = New System.Windows.Forms.PictureBox()
        Me.P92 = New System.Windows.Forms.PictureBox()
        Me.P93 = New System.Windows.Forms.PictureBox()
        Me.P94 = New System.Windows.Forms.PictureBox()
        Me.P95 = New System.Windows.Forms.PictureBox()
        Me.P96 = New System.Windows.Forms.PictureBox()
        Me.P97 = New System.Windows.Forms.PictureBox()
        Me.P98 = New System.Windows.Forms.PictureBox()
        Me.P99 = New System.Windows.Forms.PictureBox()
        Me.P20 = New System.Windows.Forms.PictureBox()
        Me.P100 = New System.Windows.Forms.PictureBox()
        Me.P101 = New System.Windows.Forms.PictureBox()
        Me.P102 = New System.Windows.Forms.PictureBox()
        Me.P103 = New System.Windows.Forms.PictureBox()
        Me.P104 = New System.Windows.Forms.PictureBox()
        Me.P105 = New System.Windows.Forms.PictureBox()
        Me.P106 = New System.Windows.Forms.PictureBox()
        Me.P107 = New System.Windows.Forms.PictureBox()
        Me.P108 = New System.Windows.Forms.PictureBox()
        Me.P109 = New System.Windows.Forms.PictureBox()
        Me.P110 = New System.Windows.Forms.PictureBox()
        Me.P111 = New System.Windows.Forms.PictureBox()
        Me.P112 = New System.Windows.Forms.PictureBox()
        Me.P113 = New System.Windows.Forms.PictureBox()
        Me.P114 = New System.Windows.Forms.PictureBox()
        Me.P115 = New System.Windows.Forms.PictureBox()
        Me.P116 = New System.Windows.Forms.PictureBox()
        Me.P117 = New System.Windows.Forms.PictureBox()
        Me.P118 = New System.Windows.Forms.PictureBox()
        Me.P119 = New System.Windows.Forms.PictureBox()
        Me.P120 = New System.Windows.Forms.PictureBox()
        Me.P121 = New System.Windows.Forms.PictureBox()
        Me.P122 = New System.Windows.Forms.PictureBox()
        Me.P123 = New System.Windows.Forms.PictureBox()
        Me.P124 = New System.Windows.Forms.PictureBox()
        Me.P125 = New System.Windows.Forms.PictureBox()
        Me.P126 = New System.Windows.Forms.PictureBox()
        Me.P128 = New System.Windows.Forms.PictureBox()
        Me.P129 = New System.Windows.Forms.PictureBox()
        Me.P130 = New System.Windows.Forms.PictureBox()
        Me.P131 = New System.Windows.Forms.PictureBox()
        Me.P132 = New System.Windows.Forms.PictureBox()
        Me.P133 = New System.Windows.Forms.PictureBox()
        Me.P134 = New System.Windows.Forms.PictureBox()
        Me.P135 = New System.Windows.Forms.PictureBox()
        Me.P136 = New System.Windows.Forms.PictureBox()
        Me.P137 = New System.Windows.Forms.PictureBox()
        Me.P138 = New System.Windows.Forms.PictureBox()
        Me.P139 = New System.Windows.Forms.PictureBox()
        Me.P140 = New System.Windows.Forms.PictureBox()
        Me.P141 = New System.Windows.Forms.PictureBox()
        Me.P142 = New System.Windows.Forms.PictureBox()
        Me.P143 = New System.Windows.Forms.PictureBox()
        Me.P144 = New System.Windows.Forms.PictureBox()
        Me.P145 = New System.Windows.Forms.PictureBox()
        Me.P146 = New System.Windows.Forms.PictureBox()
        Me.P147 = New System.Windows.Forms.PictureBox()
        Me.P148 = New System.Windows.Forms.PictureBox()
        Me.P149 = New System.Windows.Forms.PictureBox()
        Me.P150 = New System.Windows.Forms.PictureBox()
        Me.P151 = New System.Windows.Forms.PictureBox()
        Me.P152 = New System.Windows.Forms.PictureBox()
        Me.P153 = New System.Windows.Forms.PictureBox()
        Me.P154 = New System.Windows.Forms.PictureBox()
        Me.P155 = New System.Windows.Forms.PictureBox()
        Me.P156 = New System.Windows.Forms.PictureBox()
        Me.P157 = New System.Windows.Forms.PictureBox()
        Me.P158 = New System.Windows.Forms.PictureBox()
        Me.P159 = New System.Windows.Forms.PictureBox()
        Me.P160 = New System.Windows.Forms.PictureBox()
        Me.P161 = New System.Windows.Forms.PictureBox()
        Me.P162 = New System.Windows.Forms.PictureBox()
        Me.P163 = New System.Windows.Forms.PictureBox()
        Me.P164 = New System.Windows.Forms.PictureBox()
        Me.P165 = New System.Windows.Forms.PictureBox()
        Me.P166 = New System.Windows.Forms.PictureBox()
        Me.P167 = New System.Windows.Forms.PictureBox()
        Me.P168 = New System.Windows.Forms.PictureBox()
        Me.P169 = New System.Windows.Forms.PictureBox()
        Me.P170 = New System.Windows.Forms.PictureBox()
        Me.P171 = New System.Windows.Forms.PictureBox()
        Me.P172 = New System.Windows.Forms.PictureBox()
        Me.P173 = New System.Windows.Forms.PictureBox()
        Me.P174 = New System.Windows.Forms.PictureBox()
        Me.P175 = New System.Windows.Forms.PictureBox()
        Me.P176 = New System.Windows.Forms.PictureBox()
        Me.P177 = New System.Windows.Forms.PictureBox()
        Me.P178 = New System.Windows.Forms.PictureBox()
        Me.P179 = New System.Windows.Forms.PictureBox()
        Me.P180 = New System.Windows.Forms.PictureBox()
        Me.P181 = New System.Windows.Forms.PictureBox()
        Me.P182 = New System.Windows.Forms.PictureBox()
        Me.P183 = New System.Windows.Forms.PictureBox()
        Me.P184 = New System.Windows.Forms.PictureBox()
        Me.P185 = New System.Windows.Forms.PictureBox()
        Me.P186 = New System.Windows.Forms.PictureBox()
        Me.P187 = New System.Windows.Forms.PictureBox()
        Me.P188 = New System.Windows.Forms.PictureBox()
        Me.P189 = New System.Windows.Forms.PictureBox()
        Me.P190 = New System.Windows.Forms.PictureBox()
        Me.P191 = New System.Windows.Forms.PictureBox()
        Me.P192 = New System.Windows.Forms.PictureBox()
        Me.P193 = New System.Windows.Forms.PictureBox()
        Me.P194 = New System.Windows.Forms.PictureBox()
        Me.P195 = New System.Windows.Forms.PictureBox()
        Me.P196 = New System.Windows.Forms.PictureBox()
        Me.P197 = New System.Windows.Forms.PictureBox()
        Me.P198 = New System.Windows.Forms.PictureBox()
        Me.P199 = New System.Windows.Forms.PictureBox()
        Me.P127 = New System.Windows.Forms.PictureBox()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.hline35 = New System.Windows.Forms.PictureBox()
        Me.hline34 = New System.Windows.Forms.PictureBox()
        Me.hline33 = New System.Windows.Forms.PictureBox()
        Me.hline32 = New System.Windows.Forms.PictureBox()
        Me.hline31 = New System.Windows.Forms.PictureBox()
        Me.hline30 = New System.Windows.Forms.PictureBox()
        Me.hline29 = New System.Windows.Forms.PictureBox()
        Me.hline28 = New System.Windows.Forms.PictureBox()
        Me.hline27 = New System.Windows.Forms.PictureBox()
        Me.hline26 = New System.Windows.Forms.PictureBox()
        Me.hline25 = New System.Windows.Forms.PictureBox()
        Me.hline24 = New System.Windows.Forms.PictureBox()
        Me.hline23 = New System.Windows.Forms.PictureBox()
        Me.hline22 = New System.Windows.Forms.PictureBox()
        Me.hline21 = New System.Windows.Forms.PictureBox()
        Me.hline20 = New System.Windows.Forms.PictureBox()
        Me.hline19 = New System.Windows.Forms.PictureBox()
        Me.hline18 = New System.Windows.Forms.PictureBox()
        Me.hline17 = New System.Windows.Forms.PictureBox()
        Me.hline16 = New System.Windows.Forms.PictureBox()
        Me.hline15 = New System.Windows.Forms.PictureBox()
        Me.hline14 = New System.Windows.Forms.PictureBox()
        Me.hline13 = New System.Windows.Forms.PictureBox()
        Me.hline12 = New System.Windows.Forms.PictureBox()
        Me.hline11 = New System.Windows.Forms.PictureBox()
        Me.hline10 = New System.Windows.Forms.PictureBox()
        Me.hline9 = New System.Windows.Forms.PictureBox()
        Me.hline8 = New System.Windows.Forms.PictureBox()
        Me.hline7 = New System.Windows.Forms.PictureBox()
        Me.hline6 = New System.Windows.Forms.PictureBox()
        Me.hline5 = New System.Windows.Forms.PictureBox()
        Me.hline4 = New System.Windows.Forms.PictureBox()
        Me.hline3 = New System.Windows.Forms.PictureBox()
        Me.hline2 = New System.Windows.Forms.PictureBox()
        Me.hline1 = New System.Windows.Forms.PictureBox()
        Me.hline0 = New System.Windows.Forms.PictureBox()
        Me.vline25 = New System.Windows.Forms.PictureBox()
        Me.vline24 = New System.Windows.Forms.PictureBox()
        Me.vline23 = New System.Windows.Forms.PictureBox()
        Me.vline22 = New System.Windows.Forms.PictureBox()
        Me.vline21 = New System.Windows.Forms.PictureBox()
        Me.vline20 = New System.Windows.Forms.PictureBox()
        Me.vline19 = New System.Windows.Forms.PictureBox()
        Me.vline18 = New System.Windows.Forms.PictureBox()
        Me.vline17 = New System.Windows.Forms.PictureBox()
        Me.vline16 = New System.Windows.Forms.PictureBox()
        Me.vline15 = New System.Windows.Forms.PictureBox()
        Me.vline14 = New System.Windows.Forms.PictureBox()
        Me.vline13 = New System.Windows.Forms.PictureBox()
        Me.vline12 = New System.Windows.Forms.PictureBox()
        Me.vline11 = New System.Windows.Forms.PictureBox()
        Me.vline10 = New System.Windows.Forms.PictureBox()
        Me.vline9 = New System.Windows.Forms.PictureBox()
        Me.vline8 = New System.Windows.Forms.PictureBox()
        Me.vline7 = New System.Windows.Forms.PictureBox()
        Me.vline6 = New System.Windows.Forms.PictureBox()
        Me.vline5 = New System.Windows.Forms.PictureBox()
        Me.vline4 = New System.Windows.Forms.PictureBox()
        Me.vline3 = New System.Windows.Forms.PictureBox()
        Me.vline2 = New System.Windows.Forms.PictureBox()
        Me.vline1 = New System.Windows.Forms.PictureBox()
        Me.vline0 = New System.Windows.Forms.PictureBox()
        Me.Line2 = New System.Windows.Forms.Panel()
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.LayoutMenu = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton34 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton()
        Me.getKeys = New System.Windows.Forms.TextBox()
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.Line3container = New System.Windows.Forms.Panel()
        Me.Line3 = New System.Windows.Forms.Panel()
        Me.Line4container = New System.Windows.Forms.Panel()
        Me.Line4 = New System.Windows.Forms.Panel()
        Me.Timer12 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer14 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer15 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer16 = New System.Windows.Forms.Timer(Me.components)
        Me.bottomDist = New System.Windows.Forms.Panel()
        Me.Timer17 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer18 = New System.Windows.Forms.Timer(Me.components)
        Me.NavMenu.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel20.SuspendLayout()
        CType(Me.optionRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optionFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.ContextMenuStrip5.SuspendLayout()
        Me.Nav.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Statusbar.SuspendLayout()
        CType(Me.P0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip3.SuspendLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P83, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P84, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P85, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P86, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P89, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P91, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P92, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P94, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P95, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P96, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P97, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P98, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P99, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P102, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P103, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P104, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P105, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P106, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P107, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P108, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P109, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P110, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P112, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P113, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P114, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P115, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P116, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P117, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P119, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P120, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P121, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P122, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P123, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P124, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P125, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P126, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P128, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P129, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P130, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P131, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P132, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P133, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P134, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P135, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P136, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P137, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P138, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P139, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P140, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P141, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P142, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P143, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P144, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P145, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P146, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P147, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P148, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P149, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P150, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P151, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P152, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P153, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P154, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P155, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P156, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P157, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P158, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P159, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P160, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P161, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P162, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P163, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P164, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P165, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P166, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P167, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P168, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P169, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P170, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P171, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P172, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P173, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P174, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P175, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P176, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P177, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P178, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P179, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P180, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P181, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P182, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P183, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P184, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P185, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P186, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P187, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P188, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P189, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P190, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P191, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P192, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P193, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P194, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P195, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P196, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P197, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P198, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P199, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P127, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.hline35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutMenu.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.Line3container.SuspendLayout()
        Me.Line4container.SuspendLayout()
        Me.SuspendLayout()
        '
        'NavMenu
        '
        Me.NavMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NavMenu.Controls.Add(Me.Panel15)
        Me.NavMenu.Location = New System.Drawing.Point(219, 48)
        Me.NavMenu.Margin = New System.Windows.Forms.Padding(2)
        Me.NavMenu.Name = "NavMenu"
        Me.NavMenu.Size = New System.Drawing.Size(244, 384)
        Me.NavMenu.TabIndex = 27
        Me.NavMenu.Visible = False
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.Panel15.Controls.Add(Me.ListView1)
        Me.Panel15.Controls.Add(Me.Panel20)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(0, 0)
        Me.Panel15.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Padding = New System.Windows.Forms.Padding(1, 4, 1, 0)
        Me.Panel15.Size = New System.Drawing.Size(242, 382)
        Me.Panel15.TabIndex = 22
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(1, 4)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(240, 344)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 220
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerlöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(203, 28)
        '
        'OrdnerlöschenToolStripMenuItem
        '
        Me.OrdnerlöschenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.OrdnerlöschenToolStripMenuItem.Name = "OrdnerlöschenToolStripMenuItem"
        Me.OrdnerlöschenToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.OrdnerlöschenToolStripMenuItem.Text = "Diesen Ordner &löschen..."
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.optionRefresh)
        Me.Panel20.Controls.Add(Me.PictureBox8)
        Me.Panel20.Controls.Add(Me.optionFilter)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel20.Location = New System.Drawing.Point(1, 348)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(240, 34)
        Me.Panel20.TabIndex = 7
        '
        'optionRefresh
        '
        Me.optionRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optionRefresh.Image = CType(resources.GetObject("optionRefresh.Image"), System.Drawing.Image)
        Me.optionRefresh.Location = New System.Drawing.Point(69, 3)
        Me.optionRefresh.Name = "optionRefresh"
        Me.optionRefresh.Size = New System.Drawing.Size(26, 26)
        Me.optionRefresh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.optionRefresh.TabIndex = 9
        Me.optionRefresh.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 8
        Me.PictureBox8.TabStop = False
        '
        'optionFilter
        '
        Me.optionFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optionFilter.Image = CType(resources.GetObject("optionFilter.Image"), System.Drawing.Image)
        Me.optionFilter.Location = New System.Drawing.Point(37, 3)
        Me.optionFilter.Name = "optionFilter"
        Me.optionFilter.Size = New System.Drawing.Size(26, 26)
        Me.optionFilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.optionFilter.TabIndex = 7
        Me.optionFilter.TabStop = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'Timer5
        '
        Me.Timer5.Interval = 350
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'Timer8
        '
        Me.Timer8.Interval = 1
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.AllowMargins = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShortcutsToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip2.TabIndex = 37
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'ShortcutsToolStripMenuItem
        '
        Me.ShortcutsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.RenameToolStripMenuItem, Me.ViewToolStripMenuItem, Me.EditToolStripMenuItem, Me.CopyToolStripMenuItem, Me.DuplicateToolStripMenuItem, Me.MoveToolStripMenuItem, Me.NewFolderToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.DeleteToolStripMenuItem1, Me.SelallToolStripMenuItem, Me.PrintToolStripMenuItem, Me.CopyToolStripMenuItem1, Me.EditToolStripMenuItem1, Me.NewFolderToolStripMenuItem1, Me.OpenToolStripMenuItem, Me.MoveToolStripMenuItem1, Me.RefreshToolStripMenuItem, Me.SearchToolStripMenuItem, Me.FullScreenToolStripMenuItem, Me.NavToolStripMenuItem, Me.TreeToolStripMenuItem})
        Me.ShortcutsToolStripMenuItem.Name = "ShortcutsToolStripMenuItem"
        Me.ShortcutsToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.ShortcutsToolStripMenuItem.Text = "shortcuts"
        Me.ShortcutsToolStripMenuItem.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.HelpToolStripMenuItem.Text = "help"
        '
        'RenameToolStripMenuItem
        '
        Me.RenameToolStripMenuItem.Name = "RenameToolStripMenuItem"
        Me.RenameToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.RenameToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.RenameToolStripMenuItem.Text = "rename"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ViewToolStripMenuItem.Text = "view"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.EditToolStripMenuItem.Text = "edit"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.CopyToolStripMenuItem.Text = "copy"
        '
        'DuplicateToolStripMenuItem
        '
        Me.DuplicateToolStripMenuItem.Name = "DuplicateToolStripMenuItem"
        Me.DuplicateToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.DuplicateToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.DuplicateToolStripMenuItem.Text = "duplicate"
        '
        'MoveToolStripMenuItem
        '
        Me.MoveToolStripMenuItem.Name = "MoveToolStripMenuItem"
        Me.MoveToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.MoveToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.MoveToolStripMenuItem.Text = "move"
        '
        'NewFolderToolStripMenuItem
        '
        Me.NewFolderToolStripMenuItem.Name = "NewFolderToolStripMenuItem"
        Me.NewFolderToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.NewFolderToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.NewFolderToolStripMenuItem.Text = "new folder"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.DeleteToolStripMenuItem.Text = "delete"
        '
        'DeleteToolStripMenuItem1
        '
        Me.DeleteToolStripMenuItem1.Name = "DeleteToolStripMenuItem1"
        Me.DeleteToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.DeleteToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.DeleteToolStripMenuItem1.Text = "delete"
        '
        'SelallToolStripMenuItem
        '
        Me.SelallToolStripMenuItem.Name = "SelallToolStripMenuItem"
        Me.SelallToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelallToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.SelallToolStripMenuItem.Text = "selall"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.PrintToolStripMenuItem.Text = "print"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.CopyToolStripMenuItem1.Text = "copy"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.EditToolStripMenuItem1.Text = "edit"
        '
        'NewFolderToolStripMenuItem1
        '
        Me.NewFolderToolStripMenuItem1.Name = "NewFolderToolStripMenuItem1"
        Me.NewFolderToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewFolderToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.NewFolderToolStripMenuItem1.Text = "new folder"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.OpenToolStripMenuItem.Text = "open"
        '
        'MoveToolStripMenuItem1
        '
        Me.MoveToolStripMenuItem1.Name = "MoveToolStripMenuItem1"
        Me.MoveToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.MoveToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.MoveToolStripMenuItem1.Text = "move"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.RefreshToolStripMenuItem.Text = "refresh"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.SearchToolStripMenuItem.Text = "search"
        '
        'FullScreenToolStripMenuItem
        '
        Me.FullScreenToolStripMenuItem.Name = "FullScreenToolStripMenuItem"
        Me.FullScreenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.FullScreenToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.FullScreenToolStripMenuItem.Text = "full screen"
        '
        'NavToolStripMenuItem
        '
        Me.NavToolStripMenuItem.Name = "NavToolStripMenuItem"
        Me.NavToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.NavToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.NavToolStripMenuItem.Text = "nav"
        '
        'TreeToolStripMenuItem
        '
        Me.TreeToolStripMenuItem.Name = "TreeToolStripMenuItem"
        Me.TreeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.TreeToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.TreeToolStripMenuItem.Text = "tree"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-900, -900)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.TabStop = False
        Me.Button1.Text = "ESC"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer6
        '
        Me.Timer6.Interval = 5000
        '
        'ThreeD7
        '
        Me.ThreeD7.Dock = System.Windows.Forms.DockStyle.Left
        Me.ThreeD7.Location = New System.Drawing.Point(2, 40)
        Me.ThreeD7.Name = "ThreeD7"
        Me.ThreeD7.Size = New System.Drawing.Size(1, 722)
        Me.ThreeD7.TabIndex = 39
        '
        'leftSpace
        '
        Me.leftSpace.ContextMenuStrip = Me.ContextMenuStrip5
        Me.leftSpace.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSpace.Location = New System.Drawing.Point(3, 40)
        Me.leftSpace.Name = "leftSpace"
        Me.leftSpace.Size = New System.Drawing.Size(50, 722)
        Me.leftSpace.TabIndex = 42
        '
        'ContextMenuStrip5
        '
        Me.ContextMenuStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuEinlesenToolStripMenuItem1})
        Me.ContextMenuStrip5.Name = "ContextMenuStrip5"
        Me.ContextMenuStrip5.Size = New System.Drawing.Size(143, 26)
        '
        'NeuEinlesenToolStripMenuItem1
        '
        Me.NeuEinlesenToolStripMenuItem1.Name = "NeuEinlesenToolStripMenuItem1"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents NavMenu As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OrdnerlöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents optionRefresh As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents optionFilter As System.Windows.Forms.PictureBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer7 As System.Windows.Forms.Timer
    Friend WithEvents Timer8 As System.Windows.Forms.Timer
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents ShortcutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DuplicateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFolderToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NavToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents ThreeD7 As System.Windows.Forms.Panel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents leftSpace As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip5 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NeuEinlesenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer9 As System.Windows.Forms.Timer
    Friend WithEvents Nav As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DateinameAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusleisteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PfadAusZwischenablageeinfügenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DateinameAnzeigenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusleisteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents lastClickedStatus As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainMenu As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton36 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton30 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton31 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Statusbar As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Line1 As System.Windows.Forms.Panel
    Friend WithEvents P0 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AuswählenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllesMarkierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerschiebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DuplizierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InZIPArchivPackenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlsDesktopHintergrundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuEinlesenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Friend WithEvents P2 As System.Windows.Forms.PictureBox
    Friend WithEvents P3 As System.Windows.Forms.PictureBox
    Friend WithEvents P4 As System.Windows.Forms.PictureBox
    Friend WithEvents P5 As System.Windows.Forms.PictureBox
    Friend WithEvents P6 As System.Windows.Forms.PictureBox
    Friend WithEvents P7 As System.Windows.Forms.PictureBox
    Friend WithEvents P8 As System.Windows.Forms.PictureBox
    Friend WithEvents P9 As System.Windows.Forms.PictureBox
    Friend WithEvents P10 As System.Windows.Forms.PictureBox
    Friend WithEvents P11 As System.Windows.Forms.PictureBox
    Friend WithEvents P12 As System.Windows.Forms.PictureBox
    Friend WithEvents P13 As System.Windows.Forms.PictureBox
    Friend WithEvents P14 As System.Windows.Forms.PictureBox
    Friend WithEvents P15 As System.Windows.Forms.PictureBox
    Friend WithEvents P16 As System.Windows.Forms.PictureBox
    Friend WithEvents P17 As System.Windows.Forms.PictureBox
    Friend WithEvents P18 As System.Windows.Forms.PictureBox
    Friend WithEvents P19 As System.Windows.Forms.PictureBox
    Friend WithEvents P21 As System.Windows.Forms.PictureBox
    Friend WithEvents P22 As System.Windows.Forms.PictureBox
    Friend WithEvents P23 As System.Windows.Forms.PictureBox
    Friend WithEvents P24 As System.Windows.Forms.PictureBox
    Friend WithEvents P25 As System.Windows.Forms.PictureBox
    Friend WithEvents P26 As System.Windows.Forms.PictureBox
    Friend WithEvents P27 As System.Windows.Forms.PictureBox
    Friend WithEvents P28 As System.Windows.Forms.PictureBox
    Friend WithEvents P29 As System.Windows.Forms.PictureBox
    Friend WithEvents P30 As System.Windows.Forms.PictureBox
    Friend WithEvents P31 As System.Windows.Forms.PictureBox
    Friend WithEvents P32 As System.Windows.Forms.PictureBox
    Friend WithEvents P33 As System.Windows.Forms.PictureBox
    Friend WithEvents P34 As System.Windows.Forms.PictureBox
    Friend WithEvents P35 As System.Windows.Forms.PictureBox
    Friend WithEvents P36 As System.Windows.Forms.PictureBox
    Friend WithEvents P37 As System.Windows.Forms.PictureBox
    Friend WithEvents P38 As System.Windows.Forms.PictureBox
    Friend WithEvents P39 As System.Windows.Forms.PictureBox
    Friend WithEvents P40 As System.Windows.Forms.PictureBox
    Friend WithEvents P41 As System.Windows.Forms.PictureBox
    Friend WithEvents P42 As System.Windows.Forms.PictureBox
    Friend WithEvents P43 As System.Windows.Forms.PictureBox
    Friend WithEvents P44 As System.Windows.Forms.PictureBox
    Friend WithEvents P45 As System.Windows.Forms.PictureBox
    Friend WithEvents P46 As System.Windows.Forms.PictureBox
    Friend WithEvents P47 As System.Windows.Forms.PictureBox
    Friend WithEvents P48 As System.Windows.Forms.PictureBox
    Friend WithEvents P49 As System.Windows.Forms.PictureBox
    Friend WithEvents P50 As System.Windows.Forms.PictureBox
    Friend WithEvents P51 As System.Windows.Forms.PictureBox
    Friend WithEvents P52 As System.Windows.Forms.PictureBox
    Friend WithEvents P53 As System.Windows.Forms.PictureBox
    Friend WithEvents P54 As System.Windows.Forms.PictureBox
    Friend WithEvents P55 As System.Windows.Forms.PictureBox
    Friend WithEvents P56 As System.Windows.Forms.PictureBox
    Friend WithEvents P57 As System.Windows.Forms.PictureBox
    Friend WithEvents P58 As System.Windows.Forms.PictureBox
    Friend WithEvents P59 As System.Windows.Forms.PictureBox
    Friend WithEvents P60 As System.Windows.Forms.PictureBox
    Friend WithEvents P61 As System.Windows.Forms.PictureBox
    Friend WithEvents P62 As System.Windows.Forms.PictureBox
    Friend WithEvents P63 As System.Windows.Forms.PictureBox
    Friend WithEvents P64 As System.Windows.Forms.PictureBox
    Friend WithEvents P65 As System.Windows.Forms.PictureBox
    Friend WithEvents P66 As System.Windows.Forms.PictureBox
    Friend WithEvents P67 As System.Windows.Forms.PictureBox
    Friend WithEvents P68 As System.Windows.Forms.PictureBox
    Friend WithEvents P69 As System.Windows.Forms.PictureBox
    Friend WithEvents P70 As System.Windows.Forms.PictureBox
    Friend WithEvents P71 As System.Windows.Forms.PictureBox
    Friend WithEvents P72 As System.Windows.Forms.PictureBox
    Friend WithEvents P73 As System.Windows.Forms.PictureBox
    Friend WithEvents P74 As System.Windows.Forms.PictureBox
    Friend WithEvents P75 As System.Windows.Forms.PictureBox
    Friend WithEvents P76 As System.Windows.Forms.PictureBox
    Friend WithEvents P77 As System.Windows.Forms.PictureBox
    Friend WithEvents P78 As System.Windows.Forms.PictureBox
    Friend WithEvents P79 As System.Windows.Forms.PictureBox
    Friend WithEvents P80 As System.Windows.Forms.PictureBox
    Friend WithEvents P81 As System.Windows.Forms.PictureBox
    Friend WithEvents P82 As System.Windows.Forms.PictureBox
    Friend WithEvents P83 As System.Windows.Forms.PictureBox
    Friend WithEvents P84 As System.Windows.Forms.PictureBox
    Friend WithEvents P85 As System.Windows.Forms.PictureBox
    Friend WithEvents P86 As System.Windows.Forms.PictureBox
    Friend WithEvents P87 As System.Windows.Forms.PictureBox
    Friend WithEvents P88 As System.Windows.Forms.PictureBox
    Friend WithEvents P89 As System.Windows.Forms.PictureBox
    Friend WithEvents P90 As System.Windows.Forms.PictureBox
    Friend WithEvents P91 As System.Windows.Forms.PictureBox
    Friend WithEvents P92 As System.Windows.Forms.PictureBox
    Friend WithEvents P93 As System.Windows.Forms.PictureBox
    Friend WithEvents P94 As System.Windows.Forms.PictureBox
    Friend WithEvents P95 As System.Windows.Forms.PictureBox
    Friend WithEvents P96 As System.Windows.Forms.PictureBox
    Friend WithEvents P97 As System.Windows.Forms.PictureBox
    Friend WithEvents P98 As System.Windows.Forms.PictureBox
    Friend WithEvents P99 As System.Windows.Forms.PictureBox
    Friend WithEvents P20 As System.Windows.Forms.PictureBox
    Friend WithEvents P100 As System.Windows.Forms.PictureBox
    Friend WithEvents P101 As System.Windows.Forms.PictureBox
    Friend WithEvents P102 As System.Windows.Forms.PictureBox
    Friend WithEvents P103 As System.Windows.Forms.PictureBox
    Friend WithEvents P104 As System.Windows.Forms.PictureBox
    Friend WithEvents P105 As System.Windows.Forms.PictureBox
    Friend WithEvents P106 As System.Windows.Forms.PictureBox
    Friend WithEvents P107 As System.Windows.Forms.PictureBox
    Friend WithEvents P108 As System.Windows.Forms.PictureBox
    Friend WithEvents P109 As System.Windows.Forms.PictureBox
    Friend WithEvents P110 As System.Windows.Forms.PictureBox
    Friend WithEvents P111 As System.Windows.Forms.PictureBox
    Friend WithEvents P112 As System.Windows.Forms.PictureBox
    Friend WithEvents P113 As System.Windows.Forms.PictureBox
    Friend WithEvents P114 As System.Windows.Forms.PictureBox
    Friend WithEvents P115 As System.Windows.Forms.PictureBox
    Friend WithEvents P116 As System.Windows.Forms.PictureBox
    Friend WithEvents P117 As System.Windows.Forms.PictureBox
    Friend WithEvents P118 As System.Windows.Forms.PictureBox
    Friend WithEvents P119 As System.Windows.Forms.PictureBox
    Friend WithEvents P120 As System.Windows.Forms.PictureBox
    Friend WithEvents P121 As System.Windows.Forms.PictureBox
    Friend WithEvents P122 As System.Windows.Forms.PictureBox
    Friend WithEvents P123 As System.Windows.Forms.PictureBox
    Friend WithEvents P124 As System.Windows.Forms.PictureBox
    Friend WithEvents P125 As System.Windows.Forms.PictureBox
    Friend WithEvents P126 As System.Windows.Forms.PictureBox
    Friend WithEvents P128 As System.Windows.Forms.PictureBox
    Friend WithEvents P129 As System.Windows.Forms.PictureBox
    Friend WithEvents P130 As System.Windows.Forms.PictureBox
    Friend WithEvents P131 As System.Windows.Forms.PictureBox
    Friend WithEvents P132 As System.Windows.Forms.PictureBox
    Friend WithEvents P133 As System.Windows.Forms.PictureBox
    Friend WithEvents P134 As System.Windows.Forms.PictureBox
    Friend WithEvents P135 As System.Windows.Forms.PictureBox
    Friend WithEvents P136 As System.Windows.Forms.PictureBox
    Friend WithEvents P137 As System.Windows.Forms.PictureBox
    Friend WithEvents P138 As System.Windows.Forms.PictureBox
    Friend WithEvents P139 As System.Windows.Forms.PictureBox
    Friend WithEvents P140 As System.Windows.Forms.PictureBox
    Friend WithEvents P141 As System.Windows.Forms.PictureBox
    Friend WithEvents P142 As System.Windows.Forms.PictureBox
    Friend WithEvents P143 As System.Windows.Forms.PictureBox
    Friend WithEvents P144 As System.Windows.Forms.PictureBox
    Friend WithEvents P145 As System.Windows.Forms.PictureBox
    Friend WithEvents P146 As System.Windows.Forms.PictureBox
    Friend WithEvents P147 As System.Windows.Forms.PictureBox
    Friend WithEvents P148 As System.Windows.Forms.PictureBox
    Friend WithEvents P149 As System.Windows.Forms.PictureBox
    Friend WithEvents P150 As System.Windows.Forms.PictureBox
    Friend WithEvents P151 As System.Windows.Forms.PictureBox
    Friend WithEvents P152 As System.Windows.Forms.PictureBox
    Friend WithEvents P153 As System.Windows.Forms.PictureBox
    Friend WithEvents P154 As System.Windows.Forms.PictureBox
    Friend WithEvents P155 As System.Windows.Forms.PictureBox
    Friend WithEvents P156 As System.Windows.Forms.PictureBox
    Friend WithEvents P157 As System.Windows.Forms.PictureBox
    Friend WithEvents P158 As System.Windows.Forms.PictureBox
    Friend WithEvents P159 As System.Windows.Forms.PictureBox
    Friend WithEvents P160 As System.Windows.Forms.PictureBox
    Friend WithEvents P161 As System.Windows.Forms.PictureBox
    Friend WithEvents P162 As System.Windows.Forms.PictureBox
    Friend WithEvents P163 As System.Windows.Forms.PictureBox
    Friend WithEvents P164 As System.Windows.Forms.PictureBox
    Friend WithEvents P165 As System.Windows.Forms.PictureBox
    Friend WithEvents P166 As System.Windows.Forms.PictureBox
    Friend WithEvents P167 As System.Windows.Forms.PictureBox
    Friend WithEvents P168 As System.Windows.Forms.PictureBox
    Friend WithEvents P169 As System.Windows.Forms.PictureBox
    Friend WithEvents P170 As System.Windows.Forms.PictureBox
    Friend WithEvents P171 As System.Windows.Forms.PictureBox
    Friend WithEvents P172 As System.Windows.Forms.PictureBox
    Friend WithEvents P173 As System.Windows.Forms.PictureBox
    Friend WithEvents P174 As System.Windows.Forms.PictureBox
    Friend WithEvents P175 As System.Windows.Forms.PictureBox
    Friend WithEvents P176 As System.Windows.Forms.PictureBox
    Friend WithEvents P177 As System.Windows.Forms.PictureBox
    Friend WithEvents P178 As System.Windows.Forms.PictureBox
    Friend WithEvents P179 As System.Windows.Forms.PictureBox
    Friend WithEvents P180 As System.Windows.Forms.PictureBox
    Friend WithEvents P181 As System.Windows.Forms.PictureBox
    Friend WithEvents P182 As System.Windows.Forms.PictureBox
    Friend WithEvents P183 As System.Windows.Forms.PictureBox
    Friend WithEvents P184 As System.Windows.Forms.PictureBox
    Friend WithEvents P185 As System.Windows.Forms.PictureBox
    Friend WithEvents P186 As System.Windows.Forms.PictureBox
    Friend WithEvents P187 As System.Windows.Forms.PictureBox
    Friend WithEvents P188 As System.Windows.Forms.PictureBox
    Friend WithEvents P189 As System.Windows.Forms.PictureBox
    Friend WithEvents P190 As System.Windows.Forms.PictureBox
    Friend WithEvents P191 As System.Windows.Forms.PictureBox
    Friend WithEvents P192 As System.Windows.Forms.PictureBox
    Friend WithEvents P193 As System.Windows.Forms.PictureBox
    Friend WithEvents P194 As System.Windows.Forms.PictureBox
    Friend WithEvents P195 As System.Windows.Forms.PictureBox
    Friend WithEvents P196 As System.Windows.Forms.PictureBox
    Friend WithEvents P197 As System.Windows.Forms.PictureBox
    Friend WithEvents P198 As System.Windows.Forms.PictureBox
    Friend WithEvents P199 As System.Windows.Forms.PictureBox
    Friend WithEvents P127 As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents hline35 As System.Windows.Forms.PictureBox
    Friend WithEvents hline34 As System.Windows.Forms.PictureBox
    Friend WithEvents hline33 As System.Windows.Forms.PictureBox
    Friend WithEvents hline32 As System.Windows.Forms.PictureBox
    Friend WithEvents hline31 As System.Windows.Forms.PictureBox
    Friend WithEvents hline30 As System.Windows.Forms.PictureBox
    Friend WithEvents hline29 As System.Windows.Forms.PictureBox
    Friend WithEvents hline28 As System.Windows.Forms.PictureBox
    Friend WithEvents hline27 As System.Windows.Forms.PictureBox
    Friend WithEvents hline26 As System.Windows.Forms.PictureBox
    Friend WithEvents hline25 As System.Windows.Forms.PictureBox
    Friend WithEvents hline24 As System.Windows.Forms.PictureBox
    Friend WithEvents hline23 As System.Windows.Forms.PictureBox
    Friend WithEvents hline22 As System.Windows.Forms.PictureBox
    Friend WithEvents hline21 As System.Windows.Forms.PictureBox
    Friend WithEvents hline20 As System.Windows.Forms.PictureBox
    Friend WithEvents hline19 As System.Windows.Forms.PictureBox
    Friend WithEvents hline18 As System.Windows.Forms.PictureBox
    Friend WithEvents hline17 As System.Windows.Forms.PictureBox
    Friend WithEvents hline16 As System.Windows.Forms.PictureBox
    Friend WithEvents hline15 As System.Windows.Forms.PictureBox
    Friend WithEvents hline14 As System.Windows.Forms.PictureBox
    Friend WithEvents hline13 As System.Windows.Forms.PictureBox
    Friend WithEvents hline12 As System.Windows.Forms.PictureBox
    Friend WithEvents hline11 As System.Windows.Forms.PictureBox
    Friend WithEvents hline10 As System.Windows.Forms.PictureBox
    Friend WithEvents hline9 As System.Windows.Forms.PictureBox
    Friend WithEvents hline8 As System.Windows.Forms.PictureBox
    Friend WithEvents hline7 As System.Windows.Forms.PictureBox
    Friend WithEvents hline6 As System.Windows.Forms.PictureBox
    Friend WithEvents hline5 As System.Windows.Forms.PictureBox
    Friend WithEvents hline4 As System.Windows.Forms.PictureBox
    Friend WithEvents hline3 As System.Windows.Forms.PictureBox
    Friend WithEvents hline2 As System.Windows.Forms.PictureBox
    Friend WithEvents hline1 As System.Windows.Forms.PictureBox
    Friend WithEvents hline0 As System.Windows.Forms.PictureBox
    Friend WithEvents vline25 As System.Windows.Forms.PictureBox
    Friend WithEvents vline24 As System.Windows.Forms.PictureBox
    Friend WithEvents vline23 As System.Windows.Forms.PictureBox
    Friend WithEvents vline22 As System.Windows.Forms.PictureBox
    Friend WithEvents vline21 As System.Windows.Forms.PictureBox
    Friend WithEvents vline20 As System.Windows.Forms.PictureBox
    Friend WithEvents vline19 As System.Windows.Forms.PictureBox
    Friend WithEvents vline18 As System.Windows.Forms.PictureBox
    Friend WithEvents vline17 As System.Windows.Forms.PictureBox
    Friend WithEvents vline16 As System.Windows.Forms.PictureBox
    Friend WithEvents vline15 As System.Windows.Forms.PictureBox
    Friend WithEvents vline14 As System.Windows.Forms.PictureBox
    Friend WithEvents vline13 As System.Windows.Forms.PictureBox
    Friend WithEvents vline12 As System.Windows.Forms.PictureBox
    Friend WithEvents vline11 As System.Windows.Forms.PictureBox
    Friend WithEvents vline10 As System.Windows.Forms.PictureBox
    Friend WithEvents vline9 As System.Windows.Forms.PictureBox
    Friend WithEvents vline8 As System.Windows.Forms.PictureBox
    Friend WithEvents vline7 As System.Windows.Forms.PictureBox
    Friend WithEvents vline6 As System.Windows.Forms.PictureBox
    Friend WithEvents vline5 As System.Windows.Forms.PictureBox
    Friend WithEvents vline4 As System.Windows.Forms.PictureBox
    Friend WithEvents vline3 As System.Windows.Forms.PictureBox
    Friend WithEvents vline2 As System.Windows.Forms.PictureBox
    Friend WithEvents vline1 As System.Windows.Forms.PictureBox
    Friend WithEvents vline0 As System.Windows.Forms.PictureBox
    Friend WithEvents Line2 As System.Windows.Forms.Panel
    Friend WithEvents Timer10 As System.Windows.Forms.Timer
    Friend WithEvents LayoutMenu As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton34 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents getKeys As System.Windows.Forms.TextBox
    Friend WithEvents Timer11 As System.Windows.Forms.Timer
    Friend WithEvents Line3container As System.Windows.Forms.Panel
    Friend WithEvents Line3 As System.Windows.Forms.Panel
    Friend WithEvents Line4container As System.Windows.Forms.Panel
    Friend WithEvents Line4 As System.Windows.Forms.Panel
    Friend WithEvents Timer12 As System.Windows.Forms.Timer
    Friend WithEvents Timer13 As System.Windows.Forms.Timer
    Friend WithEvents Timer14 As System.Windows.Forms.Timer
    Friend WithEvents Timer15 As System.Windows.Forms.Timer
    Friend WithEvents Timer16 As System.Windows.Forms.Timer
    Friend WithEvents bottomDist As System.Windows.Forms.Panel
    Friend WithEvents Timer17 As System.Windows.Forms.Timer
    Friend WithEvents Timer18 As System.Windows.Forms.Timer
End Class
