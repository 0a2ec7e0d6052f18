Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.buttonDelete = New System.Windows.Forms.PictureBox()
        Me.buttonDownload = New System.Windows.Forms.PictureBox()
        Me.buttonUpload = New System.Windows.Forms.PictureBox()
        Me.Dateifenster2 = New System.Windows.Forms.Panel()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopierenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.VereinfachteAuswahlToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeuToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdnerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeuEinlesenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Header_Buffer_2 = New System.Windows.Forms.Panel()
        Me.HeaderTitle2 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status2 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.nav2F = New System.Windows.Forms.Label()
        Me.Dateifenster1 = New System.Windows.Forms.Panel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖffnenMitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntpackenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.VereinfachteAuswahlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.KopierenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateiMitEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZIPArchivToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeuEinlesenToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Header_Buffer_1 = New System.Windows.Forms.Panel()
        Me.HeaderTitle1 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PfadInZwischenablageKopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status1 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.nav1E = New System.Windows.Forms.Label()
        Me.nav1D = New System.Windows.Forms.Label()
        Me.nav1C = New System.Windows.Forms.Label()
        Me.nav1B = New System.Windows.Forms.Label()
        Me.nav1A = New System.Windows.Forms.Label()
        Me.nav1F = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ShortkeysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BetrachtenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuerOrdnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllesMarkierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuEinlesenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NameToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrößeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TypToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZuletztGeändertToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NavContainer = New System.Windows.Forms.Panel()
        Me.networkNoticePanel = New System.Windows.Forms.Panel()
        Me.networkLink = New System.Windows.Forms.Label()
        Me.Abdeckung = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.NavCDrv0 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv1 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv2 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv3 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv4 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv5 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv6 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv7 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv8 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv9 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv10 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv11 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv12 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv13 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv14 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv15 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv16 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv17 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv18 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv19 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv20 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv21 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv22 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv23 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv24 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv25 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv26 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv27 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv28 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv29 = New System.Windows.Forms.ToolStripButton()
        Me.NavCDrv30 = New System.Windows.Forms.ToolStripButton()
        Me.navSpacer = New System.Windows.Forms.ToolStripLabel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.ToolStrip8 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.NameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrößeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TypToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZuletztGeändertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeueinlesenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Line1 = New System.Windows.Forms.PictureBox()
        Me.Line2 = New System.Windows.Forms.PictureBox()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Line3container = New System.Windows.Forms.Panel()
        Me.Line3 = New System.Windows.Forms.Panel()
        Me.Line4container = New System.Windows.Forms.Panel()
        Me.Line4 = New System.Windows.Forms.Panel()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel3.SuspendLayout()
        CType(Me.buttonDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.buttonDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.buttonUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Dateifenster2.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Dateifenster1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.NavContainer.SuspendLayout()
        Me.networkNoticePanel.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip8.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Line3container.SuspendLayout()
        Me.Line4container.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.buttonDelete)
        Me.Panel3.Controls.Add(Me.buttonDownload)
        Me.Panel3.Controls.Add(Me.buttonUpload)
        Me.Panel3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(438, 13)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(60, 597)
        Me.Panel3.TabIndex = 37
        '
        'buttonDelete
        '
        Me.buttonDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.buttonDelete.Image = CType(resources.GetObject("buttonDelete.Image"), System.Drawing.Image)
        Me.buttonDelete.Location = New System.Drawing.Point(7, 191)
        Me.buttonDelete.Name = "buttonDelete"
        Me.buttonDelete.Size = New System.Drawing.Size(46, 46)
        Me.buttonDelete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.buttonDelete.TabIndex = 2
        Me.buttonDelete.TabStop = False
        '
        'buttonDownload
        '
        Me.buttonDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.buttonDownload.Image = CType(resources.GetObject("buttonDownload.Image"), System.Drawing.Image)
        Me.buttonDownload.Location = New System.Drawing.Point(7, 139)
        Me.buttonDownload.Name = "buttonDownload"
        Me.buttonDownload.Size = New System.Drawing.Size(46, 46)
        Me.buttonDownload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.buttonDownload.TabIndex = 1
        Me.buttonDownload.TabStop = False
        '
        'buttonUpload
        '
        Me.buttonUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.buttonUpload.Image = CType(resources.GetObject("buttonUpload.Image"), System.Drawing.Image)
        Me.buttonUpload.Location = New System.Drawing.Point(7, 87)
        Me.buttonUpload.Name = "buttonUpload"
        Me.buttonUpload.Size = New System.Drawing.Size(46, 46)
        Me.buttonUpload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.buttonUpload.TabIndex = 0
        Me.buttonUpload.TabStop = False
        '
        'Dateifenster2
        '
        Me.Dateifenster2.BackColor = System.Drawing.Color.White
        Me.Dateifenster2.Controls.Add(Me.ListView2)
        Me.Dateifenster2.Controls.Add(Me.Header_Buffer_2)
        Me.Dateifenster2.Controls.Add(Me.HeaderTitle2)
        Me.Dateifenster2.Controls.Add(Me.Status2)
        Me.Dateifenster2.Controls.Add(Me.Panel15)
        Me.Dateifenster2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Dateifenster2.ForeColor = System.Drawing.Color.White
        Me.Dateifenster2.Location = New System.Drawing.Point(498, 13)
        Me.Dateifenster2.Margin = New System.Windows.Forms.Padding(2)
        Me.Dateifenster2.Name = "Dateifenster2"
        Me.Dateifenster2.Padding = New System.Windows.Forms.Padding(10, 9, 10, 11)
        Me.Dateifenster2.Size = New System.Drawing.Size(484, 597)
        Me.Dateifenster2.TabIndex = 36
        '
        'ListView2
        '
        Me.ListView2.AllowDrop = True
        Me.ListView2.BackColor = System.Drawing.Color.White
        Me.ListView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader14})
        Me.ListView2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.ForeColor = System.Drawing.Color.Black
        Me.ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView2.HideSelection = False
        Me.ListView2.LabelEdit = True
        Me.ListView2.Location = New System.Drawing.Point(10, 55)
        Me.ListView2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Scrollable = False
        Me.ListView2.Size = New System.Drawing.Size(464, 510)
        Me.ListView2.TabIndex = 1
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Name"
        Me.ColumnHeader5.Width = 180
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Größe"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 130
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Typ"
        Me.ColumnHeader9.Width = 130
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Zuletzt geändert"
        Me.ColumnHeader10.Width = 130
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "sort1"
        Me.ColumnHeader11.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "sort2"
        Me.ColumnHeader12.Width = 0
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = ""
        Me.ColumnHeader14.Width = 0
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopierenToolStripMenuItem2, Me.LöschenToolStripMenuItem3, Me.UmbenennenToolStripMenuItem2, Me.ToolStripMenuItem7, Me.VereinfachteAuswahlToolStripMenuItem1, Me.ToolStripMenuItem4, Me.NeuToolStripMenuItem1, Me.ToolStripMenuItem8, Me.NeuEinlesenToolStripMenuItem2})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(197, 166)
        '
        'KopierenToolStripMenuItem2
        '
        Me.KopierenToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.KopierenToolStripMenuItem2.Name = "KopierenToolStripMenuItem2"
        Me.KopierenToolStripMenuItem2.Size = New System.Drawing.Size(196, 22)
        Me.KopierenToolStripMenuItem2.Text = "&Kopieren"
        '
        'LöschenToolStripMenuItem3
        '
        Me.LöschenToolStripMenuItem3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.LöschenToolStripMenuItem3.Name = "LöschenToolStripMenuItem3"
        Me.LöschenToolStripMenuItem3.Size = New System.Drawing.Size(196, 22)
        Me.LöschenToolStripMenuItem3.Text = "&Löschen..."
        '
        'UmbenennenToolStripMenuItem2
        '
        Me.UmbenennenToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.UmbenennenToolStripMenuItem2.Name = "UmbenennenToolStripMenuItem2"
        Me.UmbenennenToolStripMenuItem2.Size = New System.Drawing.Size(196, 22)
        Me.UmbenennenToolStripMenuItem2.Text = "&Umbenennen"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(193, 6)
        '
        'VereinfachteAuswahlToolStripMenuItem1
        '
        Me.VereinfachteAuswahlToolStripMenuItem1.Name = "VereinfachteAuswahlToolStripMenuItem1"
        Me.VereinfachteAuswahlToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.VereinfachteAuswahlToolStripMenuItem1.Text = "Vereinfachte Aus&wahl..."
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(193, 6)
        '
        'NeuToolStripMenuItem1
        '
        Me.NeuToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerToolStripMenuItem1})
        Me.NeuToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NeuToolStripMenuItem1.Name = "NeuToolStripMenuItem1"
        Me.NeuToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.NeuToolStripMenuItem1.Text = "&Neu"
        '
        'OrdnerToolStripMenuItem1
        '
        Me.OrdnerToolStripMenuItem1.Name = "OrdnerToolStripMenuItem1"
        Me.OrdnerToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.OrdnerToolStripMenuItem1.Text = "&Ordner"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(193, 6)
        '
        'NeuEinlesenToolStripMenuItem2
        '
        Me.NeuEinlesenToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NeuEinlesenToolStripMenuItem2.Name = "NeuEinlesenToolStripMenuItem2"
        Me.NeuEinlesenToolStripMenuItem2.Size = New System.Drawing.Size(196, 22)
        Me.NeuEinlesenToolStripMenuItem2.Text = "N&eu einlesen"
        '
        'Header_Buffer_2
        '
        Me.Header_Buffer_2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header_Buffer_2.Location = New System.Drawing.Point(10, 51)
        Me.Header_Buffer_2.Name = "Header_Buffer_2"
        Me.Header_Buffer_2.Size = New System.Drawing.Size(464, 4)
        Me.Header_Buffer_2.TabIndex = 5
        '
        'HeaderTitle2
        '
        Me.HeaderTitle2.AutoEllipsis = True
        Me.HeaderTitle2.BackColor = System.Drawing.Color.Navy
        Me.HeaderTitle2.ContextMenuStrip = Me.ContextMenuStrip4
        Me.HeaderTitle2.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderTitle2.ForeColor = System.Drawing.Color.White
        Me.HeaderTitle2.Location = New System.Drawing.Point(10, 31)
        Me.HeaderTitle2.Name = "HeaderTitle2"
        Me.HeaderTitle2.Padding = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.HeaderTitle2.Size = New System.Drawing.Size(464, 20)
        Me.HeaderTitle2.TabIndex = 4
        Me.HeaderTitle2.Text = "/"
        Me.HeaderTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.PfadAusZwischenablageeinfügenToolStripMenuItem1})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(258, 51)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(257, 22)
        Me.ToolStripMenuItem3.Text = "&Pfad in Zwischenablage kopieren"
        '
        'PfadAusZwischenablageeinfügenToolStripMenuItem1
        '
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem1.Name = "PfadAusZwischenablageeinfügenToolStripMenuItem1"
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem1.Size = New System.Drawing.Size(257, 22)
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem1.Text = "Pfad aus Zwischenablage &einfügen"
        '
        'Status2
        '
        Me.Status2.AutoSize = True
        Me.Status2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Status2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status2.ForeColor = System.Drawing.Color.Black
        Me.Status2.Location = New System.Drawing.Point(10, 565)
        Me.Status2.MaximumSize = New System.Drawing.Size(0, 28)
        Me.Status2.Name = "Status2"
        Me.Status2.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.Status2.Size = New System.Drawing.Size(0, 21)
        Me.Status2.TabIndex = 7
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.nav2F)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel15.Location = New System.Drawing.Point(10, 9)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(464, 22)
        Me.Panel15.TabIndex = 11
        '
        'nav2F
        '
        Me.nav2F.AutoSize = True
        Me.nav2F.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav2F.ForeColor = System.Drawing.Color.Black
        Me.nav2F.Location = New System.Drawing.Point(3, 4)
        Me.nav2F.Name = "nav2F"
        Me.nav2F.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.nav2F.Size = New System.Drawing.Size(92, 23)
        Me.nav2F.TabIndex = 6
        Me.nav2F.Text = "Weitere Optionen"
        '
        'Dateifenster1
        '
        Me.Dateifenster1.BackColor = System.Drawing.Color.White
        Me.Dateifenster1.Controls.Add(Me.ListView1)
        Me.Dateifenster1.Controls.Add(Me.Header_Buffer_1)
        Me.Dateifenster1.Controls.Add(Me.HeaderTitle1)
        Me.Dateifenster1.Controls.Add(Me.Status1)
        Me.Dateifenster1.Controls.Add(Me.Panel14)
        Me.Dateifenster1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dateifenster1.Location = New System.Drawing.Point(2, 13)
        Me.Dateifenster1.Margin = New System.Windows.Forms.Padding(2)
        Me.Dateifenster1.Name = "Dateifenster1"
        Me.Dateifenster1.Padding = New System.Windows.Forms.Padding(10, 9, 10, 11)
        Me.Dateifenster1.Size = New System.Drawing.Size(436, 597)
        Me.Dateifenster1.TabIndex = 35
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader13})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.HideSelection = False
        Me.ListView1.LabelEdit = True
        Me.ListView1.Location = New System.Drawing.Point(10, 55)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Scrollable = False
        Me.ListView1.Size = New System.Drawing.Size(416, 510)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 180
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Größe"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 130
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Typ"
        Me.ColumnHeader3.Width = 130
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Zuletzt geändert"
        Me.ColumnHeader4.Width = 130
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "sort1"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "sort2"
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = ""
        Me.ColumnHeader13.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.ÖffnenMitToolStripMenuItem, Me.ÖffnenUndParameterÜbergebenToolStripMenuItem, Me.EntpackenToolStripMenuItem, Me.TestenToolStripMenuItem, Me.ToolStripMenuItem6, Me.VereinfachteAuswahlToolStripMenuItem, Me.ToolStripMenuItem1, Me.KopierenToolStripMenuItem1, Me.LöschenToolStripMenuItem2, Me.UmbenennenToolStripMenuItem1, Me.ToolStripMenuItem2, Me.NeuToolStripMenuItem, Me.BearbeitenToolStripMenuItem1, Me.ToolStripMenuItem9, Me.NeuEinlesenToolStripMenuItem3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(262, 311)
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Öffnen"
        '
        'ÖffnenMitToolStripMenuItem
        '
        Me.ÖffnenMitToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ÖffnenMitToolStripMenuItem.Name = "ÖffnenMitToolStripMenuItem"
        Me.ÖffnenMitToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ÖffnenMitToolStripMenuItem.Text = "Öffnen mit..."
        '
        'ÖffnenUndParameterÜbergebenToolStripMenuItem
        '
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Name = "ÖffnenUndParameterÜbergebenToolStripMenuItem"
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Text = "Öffnen und &Parameter übergeben..."
        '
        'EntpackenToolStripMenuItem
        '
        Me.EntpackenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.EntpackenToolStripMenuItem.Name = "EntpackenToolStripMenuItem"
        Me.EntpackenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.EntpackenToolStripMenuItem.Text = "E&xtrahieren..."
        Me.EntpackenToolStripMenuItem.Visible = False
        '
        'TestenToolStripMenuItem
        '
        Me.TestenToolStripMenuItem.Name = "TestenToolStripMenuItem"
        Me.TestenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.TestenToolStripMenuItem.Text = "&Testen"
        Me.TestenToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(258, 6)
        '
        'VereinfachteAuswahlToolStripMenuItem
        '
        Me.VereinfachteAuswahlToolStripMenuItem.Name = "VereinfachteAuswahlToolStripMenuItem"
        Me.VereinfachteAuswahlToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.VereinfachteAuswahlToolStripMenuItem.Text = "Vereinfachte Aus&wahl..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(258, 6)
        '
        'KopierenToolStripMenuItem1
        '
        Me.KopierenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.KopierenToolStripMenuItem1.Name = "KopierenToolStripMenuItem1"
        Me.KopierenToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.KopierenToolStripMenuItem1.Text = "&Kopieren"
        '
        'LöschenToolStripMenuItem2
        '
        Me.LöschenToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.LöschenToolStripMenuItem2.Name = "LöschenToolStripMenuItem2"
        Me.LöschenToolStripMenuItem2.Size = New System.Drawing.Size(261, 22)
        Me.LöschenToolStripMenuItem2.Text = "&Löschen..."
        '
        'UmbenennenToolStripMenuItem1
        '
        Me.UmbenennenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.UmbenennenToolStripMenuItem1.Name = "UmbenennenToolStripMenuItem1"
        Me.UmbenennenToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.UmbenennenToolStripMenuItem1.Text = "&Umbenennen"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(258, 6)
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerToolStripMenuItem, Me.DateiMitEditorToolStripMenuItem, Me.ZIPArchivToolStripMenuItem})
        Me.NeuToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.NeuToolStripMenuItem.Text = "&Neu"
        '
        'OrdnerToolStripMenuItem
        '
        Me.OrdnerToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.OrdnerToolStripMenuItem.Name = "OrdnerToolStripMenuItem"
        Me.OrdnerToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.OrdnerToolStripMenuItem.Text = "&Ordner..."
        '
        'DateiMitEditorToolStripMenuItem
        '
        Me.DateiMitEditorToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateiMitEditorToolStripMenuItem.Name = "DateiMitEditorToolStripMenuItem"
        Me.DateiMitEditorToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DateiMitEditorToolStripMenuItem.Text = "Datei mit Editor"
        '
        'ZIPArchivToolStripMenuItem
        '
        Me.ZIPArchivToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ZIPArchivToolStripMenuItem.Name = "ZIPArchivToolStripMenuItem"
        Me.ZIPArchivToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ZIPArchivToolStripMenuItem.Text = "ZIP-Archiv"
        '
        'BearbeitenToolStripMenuItem1
        '
        Me.BearbeitenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BearbeitenToolStripMenuItem1.Name = "BearbeitenToolStripMenuItem1"
        Me.BearbeitenToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.BearbeitenToolStripMenuItem1.Text = "&Bearbeiten"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(258, 6)
        '
        'NeuEinlesenToolStripMenuItem3
        '
        Me.NeuEinlesenToolStripMenuItem3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NeuEinlesenToolStripMenuItem3.Name = "NeuEinlesenToolStripMenuItem3"
        Me.NeuEinlesenToolStripMenuItem3.Size = New System.Drawing.Size(261, 22)
        Me.NeuEinlesenToolStripMenuItem3.Text = "N&eu einlesen"
        '
        'Header_Buffer_1
        '
        Me.Header_Buffer_1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header_Buffer_1.Location = New System.Drawing.Point(10, 51)
        Me.Header_Buffer_1.Name = "Header_Buffer_1"
        Me.Header_Buffer_1.Size = New System.Drawing.Size(416, 4)
        Me.Header_Buffer_1.TabIndex = 4
        '
        'HeaderTitle1
        '
        Me.HeaderTitle1.AutoEllipsis = True
        Me.HeaderTitle1.BackColor = System.Drawing.Color.Navy
        Me.HeaderTitle1.ContextMenuStrip = Me.ContextMenuStrip3
        Me.HeaderTitle1.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderTitle1.ForeColor = System.Drawing.Color.White
        Me.HeaderTitle1.Location = New System.Drawing.Point(10, 31)
        Me.HeaderTitle1.Name = "HeaderTitle1"
        Me.HeaderTitle1.Padding = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.HeaderTitle1.Size = New System.Drawing.Size(416, 20)
        Me.HeaderTitle1.TabIndex = 3
        Me.HeaderTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PfadInZwischenablageKopierenToolStripMenuItem, Me.PfadAusZwischenablageeinfügenToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(258, 51)
        '
        'PfadInZwischenablageKopierenToolStripMenuItem
        '
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Name = "PfadInZwischenablageKopierenToolStripMenuItem"
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Text = "&Pfad in Zwischenablage kopieren"
        '
        'PfadAusZwischenablageeinfügenToolStripMenuItem
        '
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem.Name = "PfadAusZwischenablageeinfügenToolStripMenuItem"
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.PfadAusZwischenablageeinfügenToolStripMenuItem.Text = "Pfad aus Zwischenablage &einfügen"
        '
        'Status1
        '
        Me.Status1.AutoSize = True
        Me.Status1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Status1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status1.ForeColor = System.Drawing.Color.Black
        Me.Status1.Location = New System.Drawing.Point(10, 565)
        Me.Status1.MaximumSize = New System.Drawing.Size(0, 28)
        Me.Status1.Name = "Status1"
        Me.Status1.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.Status1.Size = New System.Drawing.Size(0, 21)
        Me.Status1.TabIndex = 6
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.nav1E)
        Me.Panel14.Controls.Add(Me.nav1D)
        Me.Panel14.Controls.Add(Me.nav1C)
        Me.Panel14.Controls.Add(Me.nav1B)
        Me.Panel14.Controls.Add(Me.nav1A)
        Me.Panel14.Controls.Add(Me.nav1F)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(10, 9)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(416, 22)
        Me.Panel14.TabIndex = 8
        '
        'nav1E
        '
        Me.nav1E.AutoSize = True
        Me.nav1E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1E.ForeColor = System.Drawing.Color.Black
        Me.nav1E.Location = New System.Drawing.Point(113, 4)
        Me.nav1E.Name = "nav1E"
        Me.nav1E.Size = New System.Drawing.Size(22, 13)
        Me.nav1E.TabIndex = 15
        Me.nav1E.Text = "G:\"
        '
        'nav1D
        '
        Me.nav1D.AutoSize = True
        Me.nav1D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1D.ForeColor = System.Drawing.Color.Black
        Me.nav1D.Location = New System.Drawing.Point(85, 4)
        Me.nav1D.Name = "nav1D"
        Me.nav1D.Size = New System.Drawing.Size(21, 13)
        Me.nav1D.TabIndex = 14
        Me.nav1D.Text = "F:\"
        '
        'nav1C
        '
        Me.nav1C.AutoSize = True
        Me.nav1C.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1C.ForeColor = System.Drawing.Color.Black
        Me.nav1C.Location = New System.Drawing.Point(57, 4)
        Me.nav1C.Name = "nav1C"
        Me.nav1C.Size = New System.Drawing.Size(21, 13)
        Me.nav1C.TabIndex = 13
        Me.nav1C.Text = "E:\"
        '
        'nav1B
        '
        Me.nav1B.AutoSize = True
        Me.nav1B.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1B.ForeColor = System.Drawing.Color.Black
        Me.nav1B.Location = New System.Drawing.Point(28, 4)
        Me.nav1B.Name = "nav1B"
        Me.nav1B.Size = New System.Drawing.Size(22, 13)
        Me.nav1B.TabIndex = 12
        Me.nav1B.Text = "D:\"
        '
        'nav1A
        '
        Me.nav1A.AutoSize = True
        Me.nav1A.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1A.ForeColor = System.Drawing.Color.Black
        Me.nav1A.Location = New System.Drawing.Point(1, 4)
        Me.nav1A.Name = "nav1A"
        Me.nav1A.Size = New System.Drawing.Size(22, 13)
        Me.nav1A.TabIndex = 11
        Me.nav1A.Text = "C:\"
        '
        'nav1F
        '
        Me.nav1F.AutoSize = True
        Me.nav1F.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1F.ForeColor = System.Drawing.Color.Black
        Me.nav1F.Location = New System.Drawing.Point(141, 4)
        Me.nav1F.Name = "nav1F"
        Me.nav1F.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.nav1F.Size = New System.Drawing.Size(92, 23)
        Me.nav1F.TabIndex = 10
        Me.nav1F.Text = "Weitere Optionen"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Timer8
        '
        Me.Timer8.Interval = 5000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShortkeysToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 38
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ShortkeysToolStripMenuItem
        '
        Me.ShortkeysToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.UmbenennenToolStripMenuItem, Me.BetrachtenToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.KopierenToolStripMenuItem, Me.NeuerOrdnerToolStripMenuItem, Me.LöschenToolStripMenuItem1, Me.LöschenToolStripMenuItem, Me.AllesMarkierenToolStripMenuItem, Me.NeuEinlesenToolStripMenuItem, Me.NameToolStripMenuItem1, Me.GrößeToolStripMenuItem1, Me.TypToolStripMenuItem1, Me.ZuletztGeändertToolStripMenuItem1, Me.KopierenToolStripMenuItem3})
        Me.ShortkeysToolStripMenuItem.Name = "ShortkeysToolStripMenuItem"
        Me.ShortkeysToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.ShortkeysToolStripMenuItem.Text = "shortkeys"
        Me.ShortkeysToolStripMenuItem.Visible = False
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.UmbenennenToolStripMenuItem.Text = "Umbenennen"
        '
        'BetrachtenToolStripMenuItem
        '
        Me.BetrachtenToolStripMenuItem.Name = "BetrachtenToolStripMenuItem"
        Me.BetrachtenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.BetrachtenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.BetrachtenToolStripMenuItem.Text = "Betrachten"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.KopierenToolStripMenuItem.Text = "Kopieren"
        '
        'NeuerOrdnerToolStripMenuItem
        '
        Me.NeuerOrdnerToolStripMenuItem.Name = "NeuerOrdnerToolStripMenuItem"
        Me.NeuerOrdnerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.NeuerOrdnerToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.NeuerOrdnerToolStripMenuItem.Text = "Neuer Ordner"
        '
        'LöschenToolStripMenuItem1
        '
        Me.LöschenToolStripMenuItem1.Name = "LöschenToolStripMenuItem1"
        Me.LöschenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.LöschenToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.LöschenToolStripMenuItem1.Text = "Löschen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'AllesMarkierenToolStripMenuItem
        '
        Me.AllesMarkierenToolStripMenuItem.Name = "AllesMarkierenToolStripMenuItem"
        Me.AllesMarkierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AllesMarkierenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AllesMarkierenToolStripMenuItem.Text = "Alles markieren"
        '
        'NeuEinlesenToolStripMenuItem
        '
        Me.NeuEinlesenToolStripMenuItem.Name = "NeuEinlesenToolStripMenuItem"
        Me.NeuEinlesenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.NeuEinlesenToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.NeuEinlesenToolStripMenuItem.Text = "Neu einlesen"
        '
        'NameToolStripMenuItem1
        '
        Me.NameToolStripMenuItem1.Name = "NameToolStripMenuItem1"
        Me.NameToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.NameToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.NameToolStripMenuItem1.Text = "Name"
        '
        'GrößeToolStripMenuItem1
        '
        Me.GrößeToolStripMenuItem1.Name = "GrößeToolStripMenuItem1"
        Me.GrößeToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.GrößeToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.GrößeToolStripMenuItem1.Text = "Größe"
        '
        'TypToolStripMenuItem1
        '
        Me.TypToolStripMenuItem1.Name = "TypToolStripMenuItem1"
        Me.TypToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.TypToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.TypToolStripMenuItem1.Text = "Typ"
        '
        'ZuletztGeändertToolStripMenuItem1
        '
        Me.ZuletztGeändertToolStripMenuItem1.Name = "ZuletztGeändertToolStripMenuItem1"
        Me.ZuletztGeändertToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.ZuletztGeändertToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.ZuletztGeändertToolStripMenuItem1.Text = "Zuletzt geändert"
        '
        'KopierenToolStripMenuItem3
        '
        Me.KopierenToolStripMenuItem3.Name = "KopierenToolStripMenuItem3"
        Me.KopierenToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.KopierenToolStripMenuItem3.Size = New System.Drawing.Size(208, 22)
        Me.KopierenToolStripMenuItem3.Text = "Kopieren"
        '
        'NavContainer
        '
        Me.NavContainer.BackColor = System.Drawing.SystemColors.Control
        Me.NavContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NavContainer.Controls.Add(Me.networkNoticePanel)
        Me.NavContainer.Controls.Add(Me.Abdeckung)
        Me.NavContainer.Controls.Add(Me.ToolStrip2)
        Me.NavContainer.Controls.Add(Me.Panel13)
        Me.NavContainer.Location = New System.Drawing.Point(771, 45)
        Me.NavContainer.Name = "NavContainer"
        Me.NavContainer.Size = New System.Drawing.Size(200, 434)
        Me.NavContainer.TabIndex = 39
        Me.NavContainer.Visible = False
        '
        'networkNoticePanel
        '
        Me.networkNoticePanel.Controls.Add(Me.networkLink)
        Me.networkNoticePanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.networkNoticePanel.Location = New System.Drawing.Point(0, 408)
        Me.networkNoticePanel.Name = "networkNoticePanel"
        Me.networkNoticePanel.Size = New System.Drawing.Size(198, 24)
        Me.networkNoticePanel.TabIndex = 5
        '
        'networkLink
        '
        Me.networkLink.AutoSize = True
        Me.networkLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.networkLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.networkLink.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.networkLink.Location = New System.Drawing.Point(2, 5)
        Me.networkLink.Name = "networkLink"
        Me.networkLink.Size = New System.Drawing.Size(119, 13)
        Me.networkLink.TabIndex = 0
        Me.networkLink.Text = "Netzlaufwerk verbinden"
        '
        'Abdeckung
        '
        Me.Abdeckung.BackColor = System.Drawing.SystemColors.Control
        Me.Abdeckung.Location = New System.Drawing.Point(0, 35)
        Me.Abdeckung.Name = "Abdeckung"
        Me.Abdeckung.Size = New System.Drawing.Size(300, 2)
        Me.Abdeckung.TabIndex = 3
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip2.CanOverflow = False
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NavCDrv0, Me.NavCDrv1, Me.NavCDrv2, Me.NavCDrv3, Me.NavCDrv4, Me.NavCDrv5, Me.NavCDrv6, Me.NavCDrv7, Me.NavCDrv8, Me.NavCDrv9, Me.NavCDrv10, Me.NavCDrv11, Me.NavCDrv12, Me.NavCDrv13, Me.NavCDrv14, Me.NavCDrv15, Me.NavCDrv16, Me.NavCDrv17, Me.NavCDrv18, Me.NavCDrv19, Me.NavCDrv20, Me.NavCDrv21, Me.NavCDrv22, Me.NavCDrv23, Me.NavCDrv24, Me.NavCDrv25, Me.NavCDrv26, Me.NavCDrv27, Me.NavCDrv28, Me.NavCDrv29, Me.NavCDrv30, Me.navSpacer})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 36)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(198, 627)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'NavCDrv0
        '
        Me.NavCDrv0.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv0.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv0.Image = CType(resources.GetObject("NavCDrv0.Image"), System.Drawing.Image)
        Me.NavCDrv0.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv0.Margin = New System.Windows.Forms.Padding(0, 6, 0, 2)
        Me.NavCDrv0.Name = "NavCDrv0"
        Me.NavCDrv0.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv0.Text = "Desktop"
        Me.NavCDrv0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv1
        '
        Me.NavCDrv1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv1.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv1.Image = CType(resources.GetObject("NavCDrv1.Image"), System.Drawing.Image)
        Me.NavCDrv1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv1.Name = "NavCDrv1"
        Me.NavCDrv1.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv1.Text = "Dokumente"
        Me.NavCDrv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv2
        '
        Me.NavCDrv2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv2.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv2.Image = CType(resources.GetObject("NavCDrv2.Image"), System.Drawing.Image)
        Me.NavCDrv2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv2.Name = "NavCDrv2"
        Me.NavCDrv2.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv2.Text = "Downloads"
        Me.NavCDrv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv3
        '
        Me.NavCDrv3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv3.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv3.Image = CType(resources.GetObject("NavCDrv3.Image"), System.Drawing.Image)
        Me.NavCDrv3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv3.Name = "NavCDrv3"
        Me.NavCDrv3.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv3.Text = "Bilder"
        Me.NavCDrv3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv4
        '
        Me.NavCDrv4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv4.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv4.Image = CType(resources.GetObject("NavCDrv4.Image"), System.Drawing.Image)
        Me.NavCDrv4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv4.Name = "NavCDrv4"
        Me.NavCDrv4.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv4.Text = "C:"
        Me.NavCDrv4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv5
        '
        Me.NavCDrv5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv5.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv5.Image = CType(resources.GetObject("NavCDrv5.Image"), System.Drawing.Image)
        Me.NavCDrv5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv5.Name = "NavCDrv5"
        Me.NavCDrv5.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv5.Text = "C:"
        Me.NavCDrv5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv6
        '
        Me.NavCDrv6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv6.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv6.Image = CType(resources.GetObject("NavCDrv6.Image"), System.Drawing.Image)
        Me.NavCDrv6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv6.Name = "NavCDrv6"
        Me.NavCDrv6.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv6.Text = "C:"
        Me.NavCDrv6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv7
        '
        Me.NavCDrv7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv7.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv7.Image = CType(resources.GetObject("NavCDrv7.Image"), System.Drawing.Image)
        Me.NavCDrv7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv7.Name = "NavCDrv7"
        Me.NavCDrv7.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv7.Text = "C:"
        Me.NavCDrv7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv8
        '
        Me.NavCDrv8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv8.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv8.Image = CType(resources.GetObject("NavCDrv8.Image"), System.Drawing.Image)
        Me.NavCDrv8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv8.Name = "NavCDrv8"
        Me.NavCDrv8.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv8.Text = "C:"
        Me.NavCDrv8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv9
        '
        Me.NavCDrv9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv9.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv9.Image = CType(resources.GetObject("NavCDrv9.Image"), System.Drawing.Image)
        Me.NavCDrv9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv9.Name = "NavCDrv9"
        Me.NavCDrv9.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv9.Text = "C:"
        Me.NavCDrv9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv10
        '
        Me.NavCDrv10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv10.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv10.Image = CType(resources.GetObject("NavCDrv10.Image"), System.Drawing.Image)
        Me.NavCDrv10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv10.Name = "NavCDrv10"
        Me.NavCDrv10.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv10.Text = "C:"
        Me.NavCDrv10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv11
        '
        Me.NavCDrv11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv11.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv11.Image = CType(resources.GetObject("NavCDrv11.Image"), System.Drawing.Image)
        Me.NavCDrv11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv11.Name = "NavCDrv11"
        Me.NavCDrv11.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv11.Text = "C:"
        Me.NavCDrv11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv12
        '
        Me.NavCDrv12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv12.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv12.Image = CType(resources.GetObject("NavCDrv12.Image"), System.Drawing.Image)
        Me.NavCDrv12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv12.Name = "NavCDrv12"
        Me.NavCDrv12.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv12.Text = "C:"
        Me.NavCDrv12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv13
        '
        Me.NavCDrv13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv13.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv13.Image = CType(resources.GetObject("NavCDrv13.Image"), System.Drawing.Image)
        Me.NavCDrv13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv13.Name = "NavCDrv13"
        Me.NavCDrv13.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv13.Text = "C:"
        Me.NavCDrv13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv14
        '
        Me.NavCDrv14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv14.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv14.Image = CType(resources.GetObject("NavCDrv14.Image"), System.Drawing.Image)
        Me.NavCDrv14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv14.Name = "NavCDrv14"
        Me.NavCDrv14.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv14.Text = "C:"
        Me.NavCDrv14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv15
        '
        Me.NavCDrv15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv15.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv15.Image = CType(resources.GetObject("NavCDrv15.Image"), System.Drawing.Image)
        Me.NavCDrv15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv15.Name = "NavCDrv15"
        Me.NavCDrv15.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv15.Text = "C:"
        Me.NavCDrv15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv16
        '
        Me.NavCDrv16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv16.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv16.Image = CType(resources.GetObject("NavCDrv16.Image"), System.Drawing.Image)
        Me.NavCDrv16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv16.Name = "NavCDrv16"
        Me.NavCDrv16.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv16.Text = "C:"
        Me.NavCDrv16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv17
        '
        Me.NavCDrv17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv17.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv17.Image = CType(resources.GetObject("NavCDrv17.Image"), System.Drawing.Image)
        Me.NavCDrv17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv17.Name = "NavCDrv17"
        Me.NavCDrv17.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv17.Text = "C:"
        Me.NavCDrv17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv18
        '
        Me.NavCDrv18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv18.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv18.Image = CType(resources.GetObject("NavCDrv18.Image"), System.Drawing.Image)
        Me.NavCDrv18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv18.Name = "NavCDrv18"
        Me.NavCDrv18.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv18.Text = "C:"
        Me.NavCDrv18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv19
        '
        Me.NavCDrv19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv19.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv19.Image = CType(resources.GetObject("NavCDrv19.Image"), System.Drawing.Image)
        Me.NavCDrv19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv19.Name = "NavCDrv19"
        Me.NavCDrv19.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv19.Text = "C:"
        Me.NavCDrv19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv20
        '
        Me.NavCDrv20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv20.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv20.Image = CType(resources.GetObject("NavCDrv20.Image"), System.Drawing.Image)
        Me.NavCDrv20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv20.Name = "NavCDrv20"
        Me.NavCDrv20.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv20.Text = "C:"
        Me.NavCDrv20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv21
        '
        Me.NavCDrv21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv21.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv21.Image = CType(resources.GetObject("NavCDrv21.Image"), System.Drawing.Image)
        Me.NavCDrv21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv21.Name = "NavCDrv21"
        Me.NavCDrv21.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv21.Text = "C:"
        Me.NavCDrv21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv22
        '
        Me.NavCDrv22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv22.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv22.Image = CType(resources.GetObject("NavCDrv22.Image"), System.Drawing.Image)
        Me.NavCDrv22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv22.Name = "NavCDrv22"
        Me.NavCDrv22.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv22.Text = "C:"
        Me.NavCDrv22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv23
        '
        Me.NavCDrv23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv23.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv23.Image = CType(resources.GetObject("NavCDrv23.Image"), System.Drawing.Image)
        Me.NavCDrv23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv23.Name = "NavCDrv23"
        Me.NavCDrv23.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv23.Text = "C:"
        Me.NavCDrv23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv24
        '
        Me.NavCDrv24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv24.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv24.Image = CType(resources.GetObject("NavCDrv24.Image"), System.Drawing.Image)
        Me.NavCDrv24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv24.Name = "NavCDrv24"
        Me.NavCDrv24.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv24.Text = "C:"
        Me.NavCDrv24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv25
        '
        Me.NavCDrv25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv25.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv25.Image = CType(resources.GetObject("NavCDrv25.Image"), System.Drawing.Image)
        Me.NavCDrv25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv25.Name = "NavCDrv25"
        Me.NavCDrv25.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv25.Text = "C:"
        Me.NavCDrv25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv26
        '
        Me.NavCDrv26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv26.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv26.Image = CType(resources.GetObject("NavCDrv26.Image"), System.Drawing.Image)
        Me.NavCDrv26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv26.Name = "NavCDrv26"
        Me.NavCDrv26.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv26.Text = "C:"
        Me.NavCDrv26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv27
        '
        Me.NavCDrv27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv27.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv27.Image = CType(resources.GetObject("NavCDrv27.Image"), System.Drawing.Image)
        Me.NavCDrv27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv27.Name = "NavCDrv27"
        Me.NavCDrv27.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv27.Text = "C:"
        Me.NavCDrv27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv28
        '
        Me.NavCDrv28.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv28.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv28.Image = CType(resources.GetObject("NavCDrv28.Image"), System.Drawing.Image)
        Me.NavCDrv28.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv28.Name = "NavCDrv28"
        Me.NavCDrv28.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv28.Text = "C:"
        Me.NavCDrv28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv29
        '
        Me.NavCDrv29.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv29.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv29.Image = CType(resources.GetObject("NavCDrv29.Image"), System.Drawing.Image)
        Me.NavCDrv29.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv29.Name = "NavCDrv29"
        Me.NavCDrv29.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv29.Text = "C:"
        Me.NavCDrv29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv30
        '
        Me.NavCDrv30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavCDrv30.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv30.Image = CType(resources.GetObject("NavCDrv30.Image"), System.Drawing.Image)
        Me.NavCDrv30.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv30.Name = "NavCDrv30"
        Me.NavCDrv30.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv30.Text = "OneDrive"
        Me.NavCDrv30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NavCDrv30.Visible = False
        '
        'navSpacer
        '
        Me.navSpacer.Name = "navSpacer"
        Me.navSpacer.Size = New System.Drawing.Size(197, 15)
        Me.navSpacer.Text = " "
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.Control
        Me.Panel13.Controls.Add(Me.ToolStrip8)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(198, 36)
        Me.Panel13.TabIndex = 2
        '
        'ToolStrip8
        '
        Me.ToolStrip8.AutoSize = False
        Me.ToolStrip8.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip8.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip8.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton18, Me.ToolStripButton19, Me.ToolStripDropDownButton1})
        Me.ToolStrip8.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip8.Name = "ToolStrip8"
        Me.ToolStrip8.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip8.Size = New System.Drawing.Size(198, 39)
        Me.ToolStrip8.TabIndex = 4
        Me.ToolStrip8.Text = "ToolStrip8"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton10.Size = New System.Drawing.Size(92, 36)
        Me.ToolStripButton10.Text = "Übergeordneter Ordner"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton11.Size = New System.Drawing.Size(92, 73)
        Me.ToolStripButton11.Text = "Stammordner"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton18.Size = New System.Drawing.Size(174, 164)
        Me.ToolStripButton18.ToolTipText = "Einfache Liste"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton19.Size = New System.Drawing.Size(174, 164)
        Me.ToolStripButton19.ToolTipText = "Detaillierte Liste"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NameToolStripMenuItem, Me.GrößeToolStripMenuItem, Me.TypToolStripMenuItem, Me.ZuletztGeändertToolStripMenuItem, Me.ToolStripMenuItem5, Me.NeueinlesenToolStripMenuItem1})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(101, 73)
        Me.ToolStripDropDownButton1.ToolTipText = "Sortieren nach"
        '
        'NameToolStripMenuItem
        '
        Me.NameToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.NameToolStripMenuItem.Name = "NameToolStripMenuItem"
        Me.NameToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.NameToolStripMenuItem.Text = "&Name"
        '
        'GrößeToolStripMenuItem
        '
        Me.GrößeToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.GrößeToolStripMenuItem.Name = "GrößeToolStripMenuItem"
        Me.GrößeToolStripMenuItem.ShowShortcutKeys = False
        Me.GrößeToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.GrößeToolStripMenuItem.Text = "&Größe"
        '
        'TypToolStripMenuItem
        '
        Me.TypToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TypToolStripMenuItem.Name = "TypToolStripMenuItem"
        Me.TypToolStripMenuItem.ShowShortcutKeys = False
        Me.TypToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.TypToolStripMenuItem.Text = "&Typ"
        '
        'ZuletztGeändertToolStripMenuItem
        '
        Me.ZuletztGeändertToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ZuletztGeändertToolStripMenuItem.Name = "ZuletztGeändertToolStripMenuItem"
        Me.ZuletztGeändertToolStripMenuItem.ShowShortcutKeys = False
        Me.ZuletztGeändertToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ZuletztGeändertToolStripMenuItem.Text = "&Zuletzt geändert"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(150, 6)
        '
        'NeueinlesenToolStripMenuItem1
        '
        Me.NeueinlesenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NeueinlesenToolStripMenuItem1.Name = "NeueinlesenToolStripMenuItem1"
        Me.NeueinlesenToolStripMenuItem1.Size = New System.Drawing.Size(153, 22)
        Me.NeueinlesenToolStripMenuItem1.Text = "Neu &einlesen"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-500, -500)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 40
        Me.Button1.TabStop = False
        Me.Button1.Text = "ESC"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.White
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line1.Location = New System.Drawing.Point(2, 12)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(980, 1)
        Me.Line1.TabIndex = 41
        Me.Line1.TabStop = False
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.Color.White
        Me.Line2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line2.Location = New System.Drawing.Point(2, 610)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(980, 1)
        Me.Line2.TabIndex = 42
        Me.Line2.TabStop = False
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'Line3container
        '
        Me.Line3container.Controls.Add(Me.Line3)
        Me.Line3container.Dock = System.Windows.Forms.DockStyle.Left
        Me.Line3container.Location = New System.Drawing.Point(0, 12)
        Me.Line3container.Name = "Line3container"
        Me.Line3container.Size = New System.Drawing.Size(2, 599)
        Me.Line3container.TabIndex = 43
        '
        'Line3
        '
        Me.Line3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line3.Location = New System.Drawing.Point(1, 0)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1, 599)
        Me.Line3.TabIndex = 0
        '
        'Line4container
        '
        Me.Line4container.Controls.Add(Me.Line4)
        Me.Line4container.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line4container.Location = New System.Drawing.Point(982, 12)
        Me.Line4container.Name = "Line4container"
        Me.Line4container.Size = New System.Drawing.Size(2, 599)
        Me.Line4container.TabIndex = 44
        '
        'Line4
        '
        Me.Line4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Line4.Location = New System.Drawing.Point(0, 0)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(1, 599)
        Me.Line4.TabIndex = 0
        '
        'Timer9
        '
        Me.Timer9.Interval = 20
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(984, 623)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.NavContainer)
        Me.Controls.Add(Me.Dateifenster1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Dateifenster2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line3container)
        Me.Controls.Add(Me.Line4container)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Opacity = 0R
        Me.Padding = New System.Windows.Forms.Padding(0, 12, 0, 12)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FTP"
        Me.Panel3.ResumeLayout(False)
        CType(Me.buttonDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.buttonDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.buttonUpload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Dateifenster2.ResumeLayout(False)
        Me.Dateifenster2.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Dateifenster1.ResumeLayout(False)
        Me.Dateifenster1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.NavContainer.ResumeLayout(False)
        Me.NavContainer.PerformLayout()
        Me.networkNoticePanel.ResumeLayout(False)
        Me.networkNoticePanel.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.ToolStrip8.ResumeLayout(False)
        Me.ToolStrip8.PerformLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Line3container.ResumeLayout(False)
        Me.Line4container.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
