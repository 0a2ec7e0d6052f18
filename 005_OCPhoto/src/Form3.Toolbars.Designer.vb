Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        '
        'NeuEinlesenToolStripMenuItem1
        '
        Me.NeuEinlesenToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.NeuEinlesenToolStripMenuItem1.Text = "&Neu einlesen"
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer9
        '
        Me.Timer9.Interval = 1000
        '
        'Nav
        '
        Me.Nav.ContextMenuStrip = Me.ContextMenuStrip4
        Me.Nav.Controls.Add(Me.Panel4)
        Me.Nav.Dock = System.Windows.Forms.DockStyle.Top
        Me.Nav.Location = New System.Drawing.Point(0, 0)
        Me.Nav.Name = "Nav"
        Me.Nav.Size = New System.Drawing.Size(1068, 39)
        Me.Nav.TabIndex = 43
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateinameAnzeigenToolStripMenuItem, Me.StatusleisteToolStripMenuItem})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(182, 51)
        '
        'DateinameAnzeigenToolStripMenuItem
        '
        Me.DateinameAnzeigenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.DateinameAnzeigenToolStripMenuItem.Name = "DateinameAnzeigenToolStripMenuItem"
        Me.DateinameAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.DateinameAnzeigenToolStripMenuItem.Text = "&Dateiname anzeigen"
        '
        'StatusleisteToolStripMenuItem
        '
        Me.StatusleisteToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.StatusleisteToolStripMenuItem.Name = "StatusleisteToolStripMenuItem"
        Me.StatusleisteToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.StatusleisteToolStripMenuItem.Text = "&Statusleiste"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ToolStrip4)
        Me.Panel4.Controls.Add(Me.ToolStrip3)
        Me.Panel4.Location = New System.Drawing.Point(6, -1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(9000, 39)
        Me.Panel4.TabIndex = 0
        '
        'ToolStrip4
        '
        Me.ToolStrip4.AutoSize = False
        Me.ToolStrip4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip4.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton7, Me.ToolStripButton19, Me.ToolStripButton8, Me.ToolStripButton32, Me.lastClickedStatus})
        Me.ToolStrip4.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip4.Location = New System.Drawing.Point(0, -2)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Padding = New System.Windows.Forms.Padding(0, 4, 1, 4)
        Me.ToolStrip4.RenderMode = System.Windows.Forms.ToolStripRenderMode.[System]
        Me.ToolStrip4.Size = New System.Drawing.Size(10000, 46)
        Me.ToolStrip4.TabIndex = 2
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.PfadAusZwischenablageeinfügenToolStripMenuItem1, Me.ToolStripMenuItem5, Me.DateinameAnzeigenToolStripMenuItem1, Me.StatusleisteToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(258, 105)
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
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(254, 6)
        '
        'DateinameAnzeigenToolStripMenuItem1
        '
        Me.DateinameAnzeigenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateinameAnzeigenToolStripMenuItem1.Name = "DateinameAnzeigenToolStripMenuItem1"
        Me.DateinameAnzeigenToolStripMenuItem1.Size = New System.Drawing.Size(257, 22)
        Me.DateinameAnzeigenToolStripMenuItem1.Text = "&Dateiname anzeigen"
        '
        'StatusleisteToolStripMenuItem1
        '
        Me.StatusleisteToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.StatusleisteToolStripMenuItem1.Name = "StatusleisteToolStripMenuItem1"
        Me.StatusleisteToolStripMenuItem1.Size = New System.Drawing.Size(257, 22)
        Me.StatusleisteToolStripMenuItem1.Text = "&Statusleiste"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton7.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Margin = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton7.Size = New System.Drawing.Size(158, 34)
        Me.ToolStripButton7.Text = "&Optionen"
        Me.ToolStripButton7.ToolTipText = "Optionen"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ToolStripButton19.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton19.Size = New System.Drawing.Size(115, 34)
        Me.ToolStripButton19.Text = "&Layout"
        Me.ToolStripButton19.ToolTipText = "Layout"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton8.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Margin = New System.Windows.Forms.Padding(16, 2, 0, 2)
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton8.Size = New System.Drawing.Size(216, 34)
        Me.ToolStripButton8.Text = "Ordner &auswählen"
        Me.ToolStripButton8.ToolTipText = "Ordner auswählen"
        '
        'ToolStripButton32
        '
        Me.ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton32.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton32.Image = CType(resources.GetObject("ToolStripButton32.Image"), System.Drawing.Image)
        Me.ToolStripButton32.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton32.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton32.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ToolStripButton32.Name = "ToolStripButton32"
        Me.ToolStripButton32.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton32.Size = New System.Drawing.Size(138, 34)
        Me.ToolStripButton32.ToolTipText = "Baumansicht"
        '
        'lastClickedStatus
        '
        Me.lastClickedStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lastClickedStatus.ForeColor = System.Drawing.Color.White
        Me.lastClickedStatus.Name = "lastClickedStatus"
        Me.lastClickedStatus.Padding = New System.Windows.Forms.Padding(36, 0, 0, 0)
        Me.lastClickedStatus.Size = New System.Drawing.Size(36, 35)
        '
        'ToolStrip3
        '
        Me.ToolStrip3.AutoSize = False
        Me.ToolStrip3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6})
        Me.ToolStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip3.Location = New System.Drawing.Point(0, -8)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Padding = New System.Windows.Forms.Padding(0, 4, 1, 4)
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.[System]
        Me.ToolStrip3.Size = New System.Drawing.Size(10000, 46)
        Me.ToolStrip3.TabIndex = 1
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton6.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton6.Size = New System.Drawing.Size(191, 35)
        Me.ToolStripButton6.Text = "Ordner"
        Me.ToolStripButton6.ToolTipText = "Ordner"
        '
        'MainMenu
        '
        Me.MainMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainMenu.Controls.Add(Me.Panel13)
        Me.MainMenu.Controls.Add(Me.Panel17)
        Me.MainMenu.Location = New System.Drawing.Point(494, 48)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(212, 473)
        Me.MainMenu.TabIndex = 44
        Me.MainMenu.Visible = False
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.Panel13.Controls.Add(Me.ToolStrip1)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(210, 433)
        Me.Panel13.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.ToolStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton10, Me.ToolStripButton5, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton15, Me.ToolStripButton16, Me.ToolStripButton4, Me.ToolStripButton3, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton13, Me.ToolStripButton22, Me.ToolStripButton9, Me.ToolStripButton18, Me.ToolStripButton17, Me.ToolStripButton21, Me.ToolStripButton14, Me.ToolStripButton36})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.[System]
        Me.ToolStrip1.Size = New System.Drawing.Size(210, 497)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Visible = False
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton10.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton10.Text = "&Dia-Schau..."
        Me.ToolStripButton10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton5.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton5.Text = "Fotos &suchen..."
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton11.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton11.Text = "Fotos &importieren..."
        Me.ToolStripButton11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton12.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton12.Text = "Sta&pelumwandlung..."
        Me.ToolStripButton12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton15.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton15.Text = "In &ZIP-Archiv packen..."
        Me.ToolStripButton15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton16.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton16.Text = "D&rucken..."
        Me.ToolStripButton16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton4.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton4.Text = "&Bearbeiten"
        Me.ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton3.Text = "&Löschen..."
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton1.Text = "&Kopieren..."
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton2.Text = "&Verschieben..."
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton13.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton13.Text = "&Umbenennen..."
        Me.ToolStripButton13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton22.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton22.Text = "&Alles markieren"
        Me.ToolStripButton22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton9.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton9.Text = "&Neu einlesen"
        Me.ToolStripButton9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton18.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton18.Text = "B&eschreibung bearbeiten..."
        Me.ToolStripButton18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton17.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton17.Text = "Als Desktop&hintergrund"
        Me.ToolStripButton17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton21.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton21.Text = "Ka&mera öffnen"
        Me.ToolStripButton21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton14.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton14.Text = "E&XIF-Daten zeigen"
        Me.ToolStripButton14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton36
        '
        Me.ToolStripButton36.Checked = True
        Me.ToolStripButton36.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton36.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton36.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton36.Image = CType(resources.GetObject("ToolStripButton36.Image"), System.Drawing.Image)
        Me.ToolStripButton36.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton36.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton36.Name = "ToolStripButton36"
        Me.ToolStripButton36.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton36.Text = "&Thumbnail-Cache verwenden"
        Me.ToolStripButton36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.Panel17.Controls.Add(Me.ToolStrip2)
        Me.Panel17.Controls.Add(Me.Panel18)
        Me.Panel17.Controls.Add(Me.Panel19)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel17.Location = New System.Drawing.Point(0, 433)
        Me.Panel17.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Padding = New System.Windows.Forms.Padding(14, 0, 14, 10)
        Me.Panel17.Size = New System.Drawing.Size(210, 38)
        Me.Panel17.TabIndex = 25
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton30, Me.ToolStripLabel1, Me.ToolStripButton31})
        Me.ToolStrip2.Location = New System.Drawing.Point(10, -8)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(3, 10, 0, 25)
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.[System]
        Me.ToolStrip2.Size = New System.Drawing.Size(252, 65)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.TabStop = True
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton30
        '
        Me.ToolStripButton30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton30.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton30.Image = CType(resources.GetObject("ToolStripButton30.Image"), System.Drawing.Image)
        Me.ToolStripButton30.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton30.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripButton30.Name = "ToolStripButton30"
        Me.ToolStripButton30.Size = New System.Drawing.Size(23, 30)
        Me.ToolStripButton30.Text = "–"
        Me.ToolStripButton30.ToolTipText = "Verkleinern"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(0, 1, 4, 0)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(43, 29)
        Me.ToolStripLabel1.Text = "Zoom"
        '
        'ToolStripButton31
        '
        Me.ToolStripButton31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton31.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton31.Image = CType(resources.GetObject("ToolStripButton31.Image"), System.Drawing.Image)
        Me.ToolStripButton31.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton31.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripButton31.Name = "ToolStripButton31"
        Me.ToolStripButton31.Size = New System.Drawing.Size(23, 30)
        Me.ToolStripButton31.Text = "+"
        Me.ToolStripButton31.ToolTipText = "Vergrößern"
        '
        'Panel18
        '
        Me.Panel18.Location = New System.Drawing.Point(200, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(1, 9000)
        Me.Panel18.TabIndex = 23
        '
        'Panel19
        '
        Me.Panel19.Location = New System.Drawing.Point(0, 0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(400, 1)
        Me.Panel19.TabIndex = 22
        '
        'Statusbar
        '
        Me.Statusbar.ContextMenuStrip = Me.ContextMenuStrip4
        Me.Statusbar.Controls.Add(Me.Label1)
        Me.Statusbar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Statusbar.Location = New System.Drawing.Point(0, 763)
        Me.Statusbar.Name = "Statusbar"
        Me.Statusbar.Size = New System.Drawing.Size(1068, 26)
        Me.Statusbar.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(11, 0, 0, 1)
        Me.Label1.Size = New System.Drawing.Size(1068, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Line1
        '
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line1.Location = New System.Drawing.Point(2, 39)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1064, 1)
        Me.Line1.TabIndex = 47
        '
        'P0
        '
        Me.P0.BackColor = System.Drawing.Color.Transparent
        Me.P0.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P0.Location = New System.Drawing.Point(0, 0)
        Me.P0.Margin = New System.Windows.Forms.Padding(2)
        Me.P0.Name = "P0"
        Me.P0.Size = New System.Drawing.Size(134, 130)
        Me.P0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P0.TabIndex = 101
        Me.P0.TabStop = False
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AuswählenToolStripMenuItem, Me.AllesMarkierenToolStripMenuItem, Me.ToolStripMenuItem1, Me.LöschenToolStripMenuItem, Me.KopierenToolStripMenuItem, Me.VerschiebenToolStripMenuItem, Me.UmbenennenToolStripMenuItem, Me.DuplizierenToolStripMenuItem, Me.InZIPArchivPackenToolStripMenuItem, Me.ToolStripMenuItem2, Me.AlsDesktopHintergrundToolStripMenuItem, Me.ToolStripMenuItem4, Me.NeuEinlesenToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(200, 259)
        '
        'AuswählenToolStripMenuItem
        '
        Me.AuswählenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.AuswählenToolStripMenuItem.Name = "AuswählenToolStripMenuItem"
        Me.AuswählenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.AuswählenToolStripMenuItem.Text = "Aus&wählen"
        '
        'AllesMarkierenToolStripMenuItem
        '
        Me.AllesMarkierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AllesMarkierenToolStripMenuItem.Name = "AllesMarkierenToolStripMenuItem"
        Me.AllesMarkierenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.AllesMarkierenToolStripMenuItem.Text = "&Alles auswählen"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(196, 6)
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.LöschenToolStripMenuItem.Text = "&Löschen..."
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.KopierenToolStripMenuItem.Text = "&Kopieren..."
        '
        'VerschiebenToolStripMenuItem
        '
        Me.VerschiebenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.VerschiebenToolStripMenuItem.Name = "VerschiebenToolStripMenuItem"
        Me.VerschiebenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.VerschiebenToolStripMenuItem.Text = "&Verschieben..."
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.UmbenennenToolStripMenuItem.Text = "&Umbenennen..."
        '
        'DuplizierenToolStripMenuItem
        '
        Me.DuplizierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DuplizierenToolStripMenuItem.Name = "DuplizierenToolStripMenuItem"
        Me.DuplizierenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.DuplizierenToolStripMenuItem.Text = "&Duplizieren"
        '
        'InZIPArchivPackenToolStripMenuItem
        '
        Me.InZIPArchivPackenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.InZIPArchivPackenToolStripMenuItem.Name = "InZIPArchivPackenToolStripMenuItem"
        Me.InZIPArchivPackenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.InZIPArchivPackenToolStripMenuItem.Text = "In &ZIP-Archiv packen..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(196, 6)
        '
        'AlsDesktopHintergrundToolStripMenuItem
        '
        Me.AlsDesktopHintergrundToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AlsDesktopHintergrundToolStripMenuItem.Name = "AlsDesktopHintergrundToolStripMenuItem"
        Me.AlsDesktopHintergrundToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.AlsDesktopHintergrundToolStripMenuItem.Text = "Als Desktop&hintergrund"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(196, 6)
        '
        'NeuEinlesenToolStripMenuItem
        '
        Me.NeuEinlesenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NeuEinlesenToolStripMenuItem.Name = "NeuEinlesenToolStripMenuItem"
        Me.NeuEinlesenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.NeuEinlesenToolStripMenuItem.Text = "&Neu einlesen"
        '
        'P1
        '
        Me.P1.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P1.Location = New System.Drawing.Point(0, 0)
        Me.P1.Margin = New System.Windows.Forms.Padding(2)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(134, 130)
        Me.P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P1.TabIndex = 102
        Me.P1.TabStop = False
        '
        'P2
        '
        Me.P2.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P2.Location = New System.Drawing.Point(0, 0)
        Me.P2.Margin = New System.Windows.Forms.Padding(2)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(134, 130)
        Me.P2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P2.TabIndex = 103
        Me.P2.TabStop = False
        '
        'P3
        '
        Me.P3.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P3.Location = New System.Drawing.Point(0, 0)
        Me.P3.Margin = New System.Windows.Forms.Padding(2)
        Me.P3.Name = "P3"
        Me.P3.Size = New System.Drawing.Size(134, 130)
        Me.P3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P3.TabIndex = 104
        Me.P3.TabStop = False
        '
        'P4
        '
        Me.P4.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P4.Location = New System.Drawing.Point(0, 0)
        Me.P4.Margin = New System.Windows.Forms.Padding(2)
        Me.P4.Name = "P4"
        Me.P4.Size = New System.Drawing.Size(134, 130)
        Me.P4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P4.TabIndex = 105
        Me.P4.TabStop = False
        '
        'P5
        '
        Me.P5.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P5.Location = New System.Drawing.Point(0, 0)
        Me.P5.Margin = New System.Windows.Forms.Padding(2)
        Me.P5.Name = "P5"
        Me.P5.Size = New System.Drawing.Size(134, 130)
        Me.P5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P5.TabIndex = 106
        Me.P5.TabStop = False
        '
        'P6
        '
        Me.P6.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P6.Location = New System.Drawing.Point(0, 0)
        Me.P6.Margin = New System.Windows.Forms.Padding(2)
        Me.P6.Name = "P6"
        Me.P6.Size = New System.Drawing.Size(134, 130)
        Me.P6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P6.TabIndex = 107
        Me.P6.TabStop = False
        '
        'P7
        '
        Me.P7.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P7.Location = New System.Drawing.Point(0, 0)
        Me.P7.Margin = New System.Windows.Forms.Padding(2)
        Me.P7.Name = "P7"
        Me.P7.Size = New System.Drawing.Size(134, 130)
        Me.P7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P7.TabIndex = 108
        Me.P7.TabStop = False
        '
        'P8
        '
        Me.P8.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P8.Location = New System.Drawing.Point(0, 0)
        Me.P8.Margin = New System.Windows.Forms.Padding(2)
        Me.P8.Name = "P8"
        Me.P8.Size = New System.Drawing.Size(134, 130)
        Me.P8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P8.TabIndex = 109
        Me.P8.TabStop = False
        '
        'P9
        '
        Me.P9.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P9.Location = New System.Drawing.Point(0, 0)
        Me.P9.Margin = New System.Windows.Forms.Padding(2)
        Me.P9.Name = "P9"
        Me.P9.Size = New System.Drawing.Size(134, 130)
        Me.P9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P9.TabIndex = 110
        Me.P9.TabStop = False
        '
        'P10
        '
        Me.P10.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P10.Location = New System.Drawing.Point(0, 0)
        Me.P10.Margin = New System.Windows.Forms.Padding(2)
        Me.P10.Name = "P10"
        Me.P10.Size = New System.Drawing.Size(134, 130)
        Me.P10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P10.TabIndex = 111
        Me.P10.TabStop = False
        '
        'P11
        '
        Me.P11.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P11.Location = New System.Drawing.Point(0, 0)
        Me.P11.Margin = New System.Windows.Forms.Padding(2)
        Me.P11.Name = "P11"
        Me.P11.Size = New System.Drawing.Size(134, 130)
        Me.P11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P11.TabIndex = 112
        Me.P11.TabStop = False
        '
        'P12
        '
        Me.P12.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P12.Location = New System.Drawing.Point(0, 0)
        Me.P12.Margin = New System.Windows.Forms.Padding(2)
        Me.P12.Name = "P12"
        Me.P12.Size = New System.Drawing.Size(134, 130)
        Me.P12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P12.TabIndex = 113
        Me.P12.TabStop = False
        '
        'P13
        '
        Me.P13.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P13.Location = New System.Drawing.Point(0, 0)
        Me.P13.Margin = New System.Windows.Forms.Padding(2)
        Me.P13.Name = "P13"
        Me.P13.Size = New System.Drawing.Size(134, 130)
        Me.P13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P13.TabIndex = 114
        Me.P13.TabStop = False
        '
        'P14
        '
        Me.P14.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P14.Location = New System.Drawing.Point(0, 0)
        Me.P14.Margin = New System.Windows.Forms.Padding(2)
        Me.P14.Name = "P14"
        Me.P14.Size = New System.Drawing.Size(134, 130)
        Me.P14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P14.TabIndex = 115
        Me.P14.TabStop = False
        '
        'P15
        '
        Me.P15.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P15.Location = New System.Drawing.Point(0, 0)
        Me.P15.Margin = New System.Windows.Forms.Padding(2)
        Me.P15.Name = "P15"
        Me.P15.Size = New System.Drawing.Size(134, 130)
        Me.P15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P15.TabIndex = 116
        Me.P15.TabStop = False
        '
        'P16
        '
        Me.P16.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P16.Location = New System.Drawing.Point(0, 0)
        Me.P16.Margin = New System.Windows.Forms.Padding(2)
        Me.P16.Name = "P16"
        Me.P16.Size = New System.Drawing.Size(134, 130)
        Me.P16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P16.TabIndex = 117
        Me.P16.TabStop = False
        '
        'P17
        '
        Me.P17.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P17.Location = New System.Drawing.Point(0, 0)
        Me.P17.Margin = New System.Windows.Forms.Padding(2)
        Me.P17.Name = "P17"
        Me.P17.Size = New System.Drawing.Size(134, 130)
        Me.P17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P17.TabIndex = 118
        Me.P17.TabStop = False
        '
        'P18
        '
        Me.P18.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P18.Location = New System.Drawing.Point(0, 0)
        Me.P18.Margin = New System.Windows.Forms.Padding(2)
        Me.P18.Name = "P18"
        Me.P18.Size = New System.Drawing.Size(134, 130)
        Me.P18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P18.TabIndex = 119
        Me.P18.TabStop = False
        '
        'P19
        '
        Me.P19.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P19.Location = New System.Drawing.Point(0, 0)
        Me.P19.Margin = New System.Windows.Forms.Padding(2)
        Me.P19.Name = "P19"
        Me.P19.Size = New System.Drawing.Size(134, 130)
        Me.P19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P19.TabIndex = 120
        Me.P19.TabStop = False
        '
        'P21
        '
        Me.P21.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P21.Location = New System.Drawing.Point(0, 0)
        Me.P21.Margin = New System.Windows.Forms.Padding(2)
        Me.P21.Name = "P21"
        Me.P21.Size = New System.Drawing.Size(134, 130)
        Me.P21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P21.TabIndex = 122
        Me.P21.TabStop = False
        '
        'P22
        '
        Me.P22.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P22.Location = New System.Drawing.Point(0, 0)
        Me.P22.Margin = New System.Windows.Forms.Padding(2)
        Me.P22.Name = "P22"
        Me.P22.Size = New System.Drawing.Size(134, 130)
        Me.P22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P22.TabIndex = 123
        Me.P22.TabStop = False
        '
        'P23
        '
        Me.P23.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P23.Location = New System.Drawing.Point(0, 0)
        Me.P23.Margin = New System.Windows.Forms.Padding(2)
        Me.P23.Name = "P23"
        Me.P23.Size = New System.Drawing.Size(134, 130)
        Me.P23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P23.TabIndex = 124
        Me.P23.TabStop = False
        '
        'P24
        '
        Me.P24.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P24.Location = New System.Drawing.Point(0, 0)
        Me.P24.Margin = New System.Windows.Forms.Padding(2)
        Me.P24.Name = "P24"
        Me.P24.Size = New System.Drawing.Size(134, 130)
        Me.P24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P24.TabIndex = 125
        Me.P24.TabStop = False
        '
        'P25
        '
        Me.P25.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P25.Location = New System.Drawing.Point(0, 0)
        Me.P25.Margin = New System.Windows.Forms.Padding(2)
        Me.P25.Name = "P25"
        Me.P25.Size = New System.Drawing.Size(134, 130)
        Me.P25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P25.TabIndex = 126
        Me.P25.TabStop = False
        '
        'P26
        '
        Me.P26.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P26.Location = New System.Drawing.Point(0, 0)
        Me.P26.Margin = New System.Windows.Forms.Padding(2)
        Me.P26.Name = "P26"
        Me.P26.Size = New System.Drawing.Size(134, 130)
        Me.P26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P26.TabIndex = 127
        Me.P26.TabStop = False
        '
        'P27
        '
        Me.P27.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P27.Location = New System.Drawing.Point(0, 0)
        Me.P27.Margin = New System.Windows.Forms.Padding(2)
        Me.P27.Name = "P27"
        Me.P27.Size = New System.Drawing.Size(134, 130)
        Me.P27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P27.TabIndex = 128
        Me.P27.TabStop = False
        '
        'P28
        '
        Me.P28.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P28.Location = New System.Drawing.Point(0, 0)
        Me.P28.Margin = New System.Windows.Forms.Padding(2)
        Me.P28.Name = "P28"
        Me.P28.Size = New System.Drawing.Size(134, 130)
        Me.P28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P28.TabIndex = 129
        Me.P28.TabStop = False
        '
        'P29
        '
        Me.P29.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P29.Location = New System.Drawing.Point(0, 0)
        Me.P29.Margin = New System.Windows.Forms.Padding(2)
        Me.P29.Name = "P29"
        Me.P29.Size = New System.Drawing.Size(134, 130)
        Me.P29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P29.TabIndex = 130
        Me.P29.TabStop = False
    End Sub

End Class
