Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'ToolStripButton38
        '
        Me.ToolStripButton38.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton38.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton38.Image = CType(resources.GetObject("ToolStripButton38.Image"), System.Drawing.Image)
        Me.ToolStripButton38.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton38.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton38.Margin = New System.Windows.Forms.Padding(8, 1, 0, 2)
        Me.ToolStripButton38.Name = "ToolStripButton38"
        Me.ToolStripButton38.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton38.Size = New System.Drawing.Size(138, 35)
        Me.ToolStripButton38.ToolTipText = "Verlauf"
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton21.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        Me.ToolStripButton21.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Margin = New System.Windows.Forms.Padding(8, 1, 0, 2)
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton21.Size = New System.Drawing.Size(83, 35)
        Me.ToolStripButton21.ToolTipText = "Lesezeichen"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton13.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton13.Size = New System.Drawing.Size(138, 35)
        Me.ToolStripButton13.ToolTipText = "Diese Leiste nicht ausblenden"
        Me.ToolStripButton13.Visible = False
        '
        'Dateisystem
        '
        Me.Dateisystem.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Dateisystem.Controls.Add(Me.Panel1)
        Me.Dateisystem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dateisystem.Location = New System.Drawing.Point(226, 72)
        Me.Dateisystem.Margin = New System.Windows.Forms.Padding(2)
        Me.Dateisystem.Name = "Dateisystem"
        Me.Dateisystem.Size = New System.Drawing.Size(0, 943)
        Me.Dateisystem.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Dateifenster1)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(0, 943)
        Me.Panel1.TabIndex = 8
        '
        'Dateifenster1
        '
        Me.Dateifenster1.BackColor = System.Drawing.Color.White
        Me.Dateifenster1.Controls.Add(Me.tabInfo1)
        Me.Dateifenster1.Controls.Add(Me.Line3)
        Me.Dateifenster1.Controls.Add(Me.posOrg)
        Me.Dateifenster1.Controls.Add(Me.ListView1)
        Me.Dateifenster1.Controls.Add(Me.Header_Buffer_1)
        Me.Dateifenster1.Controls.Add(Me.HeaderTitle1)
        Me.Dateifenster1.Controls.Add(Me.Status1)
        Me.Dateifenster1.Controls.Add(Me.Panel14)
        Me.Dateifenster1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dateifenster1.Location = New System.Drawing.Point(0, 0)
        Me.Dateifenster1.Margin = New System.Windows.Forms.Padding(2)
        Me.Dateifenster1.Name = "Dateifenster1"
        Me.Dateifenster1.Padding = New System.Windows.Forms.Padding(10, 9, 10, 11)
        Me.Dateifenster1.Size = New System.Drawing.Size(0, 933)
        Me.Dateifenster1.TabIndex = 2
        '
        'tabInfo1
        '
        Me.tabInfo1.AutoSize = True
        Me.tabInfo1.BackColor = System.Drawing.SystemColors.Info
        Me.tabInfo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabInfo1.Location = New System.Drawing.Point(167, 32)
        Me.tabInfo1.Name = "tabInfo1"
        Me.tabInfo1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInfo1.Size = New System.Drawing.Size(24, 21)
        Me.tabInfo1.TabIndex = 62
        Me.tabInfo1.Text = "..."
        Me.tabInfo1.Visible = False
        '
        'Line3
        '
        Me.Line3.Location = New System.Drawing.Point(0, 0)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1, 10000)
        Me.Line3.TabIndex = 51
        '
        'posOrg
        '
        Me.posOrg.Location = New System.Drawing.Point(6, 59)
        Me.posOrg.Name = "posOrg"
        Me.posOrg.Size = New System.Drawing.Size(100, 50)
        Me.posOrg.TabIndex = 44
        Me.posOrg.TabStop = False
        Me.posOrg.Visible = False
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader12, Me.ColumnHeader21})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip6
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
        Me.ListView1.Size = New System.Drawing.Size(0, 845)
        Me.ListView1.TabIndex = 0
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
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Beschreibung"
        Me.ColumnHeader16.Width = 0
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = ""
        Me.ColumnHeader17.Width = 0
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = ""
        Me.ColumnHeader18.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = ""
        Me.ColumnHeader12.Width = 0
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "0"
        Me.ColumnHeader21.Width = 0
        '
        'ContextMenuStrip6
        '
        Me.ContextMenuStrip6.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ContextMenuStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.ÖffnenmitToolStripMenuItem, Me.ÖffnenUndParameterÜbergebenToolStripMenuItem, Me.AlsAdministratorAusführenToolStripMenuItem, Me.EntpackenToolStripMenuItem, Me.TestenToolStripMenuItem, Me.ToolStripMenuItem31, Me.VereinfachteAuswahlToolStripMenuItem, Me.ToolStripMenuItem13, Me.KopierenToolStripMenuItem, Me.VerschiebenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.UmbenennenToolStripMenuItem, Me.ToolStripMenuItem12, Me.AttributeÄndernToolStripMenuItem1, Me.DuplizierenToolStripMenuItem, Me.SicherLöschenToolStripMenuItem1, Me.InZIPArchivPackenToolStripMenuItem1, Me.ToolStripMenuItem22, Me.NeuToolStripMenuItem2, Me.BearbeitenToolStripMenuItem1, Me.ToolStripMenuItem34, Me.NeuEinlesenToolStripMenuItem1, Me.ToolStripMenuItem23, Me.PluginK1ToolStripMenuItem, Me.PluginK2ToolStripMenuItem, Me.PluginK3ToolStripMenuItem, Me.PluginK4ToolStripMenuItem, Me.PluginK5ToolStripMenuItem})
        Me.ContextMenuStrip6.Name = "ContextMenuStrip6"
        Me.ContextMenuStrip6.Size = New System.Drawing.Size(262, 582)
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Ö&ffnen"
        '
        'ÖffnenmitToolStripMenuItem
        '
        Me.ÖffnenmitToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ÖffnenmitToolStripMenuItem.Name = "ÖffnenmitToolStripMenuItem"
        Me.ÖffnenmitToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ÖffnenmitToolStripMenuItem.Text = "Öffnen &mit..."
        '
        'ÖffnenUndParameterÜbergebenToolStripMenuItem
        '
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Name = "ÖffnenUndParameterÜbergebenToolStripMenuItem"
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Text = "Öffnen und &Parameter übergeben..."
        '
        'AlsAdministratorAusführenToolStripMenuItem
        '
        Me.AlsAdministratorAusführenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AlsAdministratorAusführenToolStripMenuItem.Name = "AlsAdministratorAusführenToolStripMenuItem"
        Me.AlsAdministratorAusführenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.AlsAdministratorAusführenToolStripMenuItem.Text = "Als Adminis&trator ausführen..."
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
        Me.TestenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TestenToolStripMenuItem.Name = "TestenToolStripMenuItem"
        Me.TestenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.TestenToolStripMenuItem.Text = "&Testen"
        Me.TestenToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(258, 6)
        Me.ToolStripMenuItem31.Visible = False
        '
        'VereinfachteAuswahlToolStripMenuItem
        '
        Me.VereinfachteAuswahlToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.VereinfachteAuswahlToolStripMenuItem.Name = "VereinfachteAuswahlToolStripMenuItem"
        Me.VereinfachteAuswahlToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.VereinfachteAuswahlToolStripMenuItem.Text = "Vereinfachte Aus&wahl..."
        Me.VereinfachteAuswahlToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(258, 6)
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.KopierenToolStripMenuItem.Text = "&Kopieren..."
        '
        'VerschiebenToolStripMenuItem
        '
        Me.VerschiebenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.VerschiebenToolStripMenuItem.Name = "VerschiebenToolStripMenuItem"
        Me.VerschiebenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.VerschiebenToolStripMenuItem.Text = "&Verschieben..."
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.LöschenToolStripMenuItem.Text = "&Löschen..."
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.UmbenennenToolStripMenuItem.Text = "&Umbenennen"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(258, 6)
        '
        'AttributeÄndernToolStripMenuItem1
        '
        Me.AttributeÄndernToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AttributeÄndernToolStripMenuItem1.Name = "AttributeÄndernToolStripMenuItem1"
        Me.AttributeÄndernToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.AttributeÄndernToolStripMenuItem1.Text = "&Attribute ändern..."
        '
        'DuplizierenToolStripMenuItem
        '
        Me.DuplizierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DuplizierenToolStripMenuItem.Name = "DuplizierenToolStripMenuItem"
        Me.DuplizierenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.DuplizierenToolStripMenuItem.Text = "&Duplizieren"
        '
        'SicherLöschenToolStripMenuItem1
        '
        Me.SicherLöschenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.SicherLöschenToolStripMenuItem1.Name = "SicherLöschenToolStripMenuItem1"
        Me.SicherLöschenToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.SicherLöschenToolStripMenuItem1.Text = "&Sicher löschen..."
        '
        'InZIPArchivPackenToolStripMenuItem1
        '
        Me.InZIPArchivPackenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.InZIPArchivPackenToolStripMenuItem1.Name = "InZIPArchivPackenToolStripMenuItem1"
        Me.InZIPArchivPackenToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.InZIPArchivPackenToolStripMenuItem1.Text = "In &ZIP-Archiv packen..."
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(258, 6)
        '
        'NeuToolStripMenuItem2
        '
        Me.NeuToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerToolStripMenuItem1, Me.DateiMitEditorToolStripMenuItem1, Me.ZIPArchivToolStripMenuItem1})
        Me.NeuToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NeuToolStripMenuItem2.Name = "NeuToolStripMenuItem2"
        Me.NeuToolStripMenuItem2.Size = New System.Drawing.Size(261, 22)
        Me.NeuToolStripMenuItem2.Text = "&Neu"
        '
        'OrdnerToolStripMenuItem1
        '
        Me.OrdnerToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.OrdnerToolStripMenuItem1.Name = "OrdnerToolStripMenuItem1"
        Me.OrdnerToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.OrdnerToolStripMenuItem1.Text = "&Ordner..."
        '
        'DateiMitEditorToolStripMenuItem1
        '
        Me.DateiMitEditorToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DateiMitEditorToolStripMenuItem1.Name = "DateiMitEditorToolStripMenuItem1"
        Me.DateiMitEditorToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.DateiMitEditorToolStripMenuItem1.Text = "&Datei mit Editor"
        '
        'ZIPArchivToolStripMenuItem1
        '
        Me.ZIPArchivToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ZIPArchivToolStripMenuItem1.Name = "ZIPArchivToolStripMenuItem1"
        Me.ZIPArchivToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.ZIPArchivToolStripMenuItem1.Text = "&ZIP-Archiv"
        '
        'BearbeitenToolStripMenuItem1
        '
        Me.BearbeitenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BearbeitenToolStripMenuItem1.Name = "BearbeitenToolStripMenuItem1"
        Me.BearbeitenToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.BearbeitenToolStripMenuItem1.Text = "&Bearbeiten"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(258, 6)
        '
        'NeuEinlesenToolStripMenuItem1
        '
        Me.NeuEinlesenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NeuEinlesenToolStripMenuItem1.Name = "NeuEinlesenToolStripMenuItem1"
        Me.NeuEinlesenToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.NeuEinlesenToolStripMenuItem1.Text = "N&eu einlesen"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(258, 6)
        Me.ToolStripMenuItem23.Visible = False
        '
        'PluginK1ToolStripMenuItem
        '
        Me.PluginK1ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginK1ToolStripMenuItem.Name = "PluginK1ToolStripMenuItem"
        Me.PluginK1ToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PluginK1ToolStripMenuItem.Text = "PluginK1"
        Me.PluginK1ToolStripMenuItem.Visible = False
        '
        'PluginK2ToolStripMenuItem
        '
        Me.PluginK2ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginK2ToolStripMenuItem.Name = "PluginK2ToolStripMenuItem"
        Me.PluginK2ToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PluginK2ToolStripMenuItem.Text = "PluginK2"
        Me.PluginK2ToolStripMenuItem.Visible = False
        '
        'PluginK3ToolStripMenuItem
        '
        Me.PluginK3ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginK3ToolStripMenuItem.Name = "PluginK3ToolStripMenuItem"
        Me.PluginK3ToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PluginK3ToolStripMenuItem.Text = "PluginK3"
        Me.PluginK3ToolStripMenuItem.Visible = False
        '
        'PluginK4ToolStripMenuItem
        '
        Me.PluginK4ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginK4ToolStripMenuItem.Name = "PluginK4ToolStripMenuItem"
        Me.PluginK4ToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PluginK4ToolStripMenuItem.Text = "PluginK4"
        Me.PluginK4ToolStripMenuItem.Visible = False
        '
        'PluginK5ToolStripMenuItem
        '
        Me.PluginK5ToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PluginK5ToolStripMenuItem.Name = "PluginK5ToolStripMenuItem"
        Me.PluginK5ToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PluginK5ToolStripMenuItem.Text = "PluginK5"
        Me.PluginK5ToolStripMenuItem.Visible = False
        '
        'Header_Buffer_1
        '
        Me.Header_Buffer_1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header_Buffer_1.Location = New System.Drawing.Point(10, 51)
        Me.Header_Buffer_1.Name = "Header_Buffer_1"
        Me.Header_Buffer_1.Size = New System.Drawing.Size(0, 4)
        Me.Header_Buffer_1.TabIndex = 4
        '
        'HeaderTitle1
        '
        Me.HeaderTitle1.AutoEllipsis = True
        Me.HeaderTitle1.BackColor = System.Drawing.Color.Navy
        Me.HeaderTitle1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.HeaderTitle1.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderTitle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HeaderTitle1.ForeColor = System.Drawing.Color.White
        Me.HeaderTitle1.Location = New System.Drawing.Point(10, 31)
        Me.HeaderTitle1.Name = "HeaderTitle1"
        Me.HeaderTitle1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 2)
        Me.HeaderTitle1.Size = New System.Drawing.Size(0, 20)
        Me.HeaderTitle1.TabIndex = 3
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PfadInZwischenablageKopierenToolStripMenuItem, Me.PfadAusZwischenablageeinfügenToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(258, 51)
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
        Me.Status1.ContextMenuStrip = Me.ContextMenuStrip10
        Me.Status1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Status1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status1.ForeColor = System.Drawing.Color.Black
        Me.Status1.Location = New System.Drawing.Point(10, 900)
        Me.Status1.MaximumSize = New System.Drawing.Size(0, 28)
        Me.Status1.Name = "Status1"
        Me.Status1.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.Status1.Size = New System.Drawing.Size(0, 22)
        Me.Status1.TabIndex = 6
        '
        'ContextMenuStrip10
        '
        Me.ContextMenuStrip10.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusToolStripMenuItem, Me.TastenbelegungToolStripMenuItem1})
        Me.ContextMenuStrip10.Name = "ContextMenuStrip10"
        Me.ContextMenuStrip10.Size = New System.Drawing.Size(158, 51)
        '
        'StatusToolStripMenuItem
        '
        Me.StatusToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.StatusToolStripMenuItem.Name = "StatusToolStripMenuItem"
        Me.StatusToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.StatusToolStripMenuItem.Text = "&Statusleiste"
        '
        'TastenbelegungToolStripMenuItem1
        '
        Me.TastenbelegungToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.TastenbelegungToolStripMenuItem1.Name = "TastenbelegungToolStripMenuItem1"
        Me.TastenbelegungToolStripMenuItem1.Size = New System.Drawing.Size(157, 22)
        Me.TastenbelegungToolStripMenuItem1.Text = "&Tastenbelegung"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.nav1E)
        Me.Panel14.Controls.Add(Me.nav1D)
        Me.Panel14.Controls.Add(Me.Tab1b)
        Me.Panel14.Controls.Add(Me.Tab1)
        Me.Panel14.Controls.Add(Me.nav1C)
        Me.Panel14.Controls.Add(Me.nav1B)
        Me.Panel14.Controls.Add(Me.nav1A)
        Me.Panel14.Controls.Add(Me.nav1F)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(10, 9)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(0, 22)
        Me.Panel14.TabIndex = 8
        '
        'nav1E
        '
        Me.nav1E.AutoSize = True
        Me.nav1E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1E.ForeColor = System.Drawing.Color.Black
        Me.nav1E.Location = New System.Drawing.Point(113, 4)
        Me.nav1E.Name = "nav1E"
        Me.nav1E.Size = New System.Drawing.Size(21, 13)
        Me.nav1E.TabIndex = 13
        Me.nav1E.Text = "E:\"
        '
        'nav1D
        '
        Me.nav1D.AutoSize = True
        Me.nav1D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1D.ForeColor = System.Drawing.Color.Black
        Me.nav1D.Location = New System.Drawing.Point(85, 4)
        Me.nav1D.Name = "nav1D"
        Me.nav1D.Size = New System.Drawing.Size(21, 13)
        Me.nav1D.TabIndex = 12
        Me.nav1D.Text = "E:\"
        '
        'Tab1b
        '
        Me.Tab1b.ContextMenuStrip = Me.ContextMenuStrip4
        Me.Tab1b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Tab1b.Location = New System.Drawing.Point(287, 2)
        Me.Tab1b.Name = "Tab1b"
        Me.Tab1b.Padding = New System.Windows.Forms.Padding(4)
        Me.Tab1b.Size = New System.Drawing.Size(50, 28)
        Me.Tab1b.TabIndex = 11
        Me.Tab1b.Text = "Tab 2"
        Me.Tab1b.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Tab1b.Visible = False
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabschließenToolStripMenuItem})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(146, 28)
        '
        'TabschließenToolStripMenuItem
        '
        Me.TabschließenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.TabschließenToolStripMenuItem.Name = "TabschließenToolStripMenuItem"
        Me.TabschließenToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.TabschließenToolStripMenuItem.Text = "Tab &schließen"
        '
        'Tab1
        '
        Me.Tab1.ContextMenuStrip = Me.ContextMenuStrip4
        Me.Tab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Tab1.Location = New System.Drawing.Point(248, 2)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Padding = New System.Windows.Forms.Padding(4)
        Me.Tab1.Size = New System.Drawing.Size(50, 28)
        Me.Tab1.TabIndex = 10
        Me.Tab1.Text = "Tab +"
        Me.Tab1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'nav1C
        '
        Me.nav1C.AutoSize = True
        Me.nav1C.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1C.ForeColor = System.Drawing.Color.Black
        Me.nav1C.Location = New System.Drawing.Point(57, 4)
        Me.nav1C.Name = "nav1C"
        Me.nav1C.Size = New System.Drawing.Size(21, 13)
        Me.nav1C.TabIndex = 9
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
        Me.nav1B.TabIndex = 8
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
        Me.nav1A.TabIndex = 7
        Me.nav1A.Text = "C:\"
        '
        'nav1F
        '
        Me.nav1F.AutoSize = True
        Me.nav1F.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1F.ForeColor = System.Drawing.Color.Black
        Me.nav1F.Location = New System.Drawing.Point(154, 4)
        Me.nav1F.Name = "nav1F"
        Me.nav1F.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.nav1F.Size = New System.Drawing.Size(92, 23)
        Me.nav1F.TabIndex = 6
        Me.nav1F.Text = "Weitere Optionen"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Controls.Add(Me.Line8)
        Me.Panel5.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 933)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(0, 10)
        Me.Panel5.TabIndex = 6
        Me.Panel5.Visible = False
        '
        'Line8
        '
        Me.Line8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Line8.Location = New System.Drawing.Point(0, 0)
        Me.Line8.Name = "Line8"
        Me.Line8.Size = New System.Drawing.Size(1, 10)
        Me.Line8.TabIndex = 52
        '
        'Vorschau
        '
        Me.Vorschau.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Vorschau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Vorschau.Controls.Add(Me.Line14)
        Me.Vorschau.Controls.Add(Me.Line13)
        Me.Vorschau.Controls.Add(Me.Line12)
        Me.Vorschau.Controls.Add(Me.Line11)
        Me.Vorschau.Controls.Add(Me.suchContainer)
        Me.Vorschau.Controls.Add(Me.Panel27)
        Me.Vorschau.Controls.Add(Me.Panel9)
        Me.Vorschau.Controls.Add(Me.editDescrLabel)
        Me.Vorschau.Controls.Add(Me.Label8)
        Me.Vorschau.Controls.Add(Me.Label1)
        Me.Vorschau.Dock = System.Windows.Forms.DockStyle.Top
        Me.Vorschau.Location = New System.Drawing.Point(8, 31)
        Me.Vorschau.Margin = New System.Windows.Forms.Padding(2)
        Me.Vorschau.Name = "Vorschau"
        Me.Vorschau.Size = New System.Drawing.Size(304, 364)
        Me.Vorschau.TabIndex = 9
        '
        'Line14
        '
        Me.Line14.Location = New System.Drawing.Point(10, 0)
        Me.Line14.Name = "Line14"
        Me.Line14.Size = New System.Drawing.Size(1, 9000)
        Me.Line14.TabIndex = 13
        Me.Line14.Visible = False
        '
        'Line13
        '
        Me.Line13.Location = New System.Drawing.Point(0, 0)
        Me.Line13.Name = "Line13"
        Me.Line13.Size = New System.Drawing.Size(1, 9000)
        Me.Line13.TabIndex = 12
        '
        'Line12
        '
        Me.Line12.Location = New System.Drawing.Point(0, 0)
        Me.Line12.Name = "Line12"
        Me.Line12.Size = New System.Drawing.Size(9000, 1)
        Me.Line12.TabIndex = 11
        '
        'Line11
        '
        Me.Line11.Location = New System.Drawing.Point(0, 0)
        Me.Line11.Name = "Line11"
        Me.Line11.Size = New System.Drawing.Size(9000, 1)
        Me.Line11.TabIndex = 10
        '
        'suchContainer
        '
        Me.suchContainer.BackColor = System.Drawing.Color.White
        Me.suchContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.suchContainer.Controls.Add(Me.LinkLabel8)
        Me.suchContainer.Controls.Add(Me.LinkLabel7)
        Me.suchContainer.Controls.Add(Me.CheckBox1)
        Me.suchContainer.Controls.Add(Me.TextBox1)
        Me.suchContainer.Controls.Add(Me.Label10)
        Me.suchContainer.Location = New System.Drawing.Point(46, 192)
        Me.suchContainer.Name = "suchContainer"
        Me.suchContainer.Size = New System.Drawing.Size(280, 90)
        Me.suchContainer.TabIndex = 6
        Me.suchContainer.Visible = False
        '
        'LinkLabel8
        '
        Me.LinkLabel8.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkLabel8.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel8.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.LinkLabel8.Location = New System.Drawing.Point(63, 66)
        Me.LinkLabel8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(54, 13)
        Me.LinkLabel8.TabIndex = 4
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Schließen"
        Me.LinkLabel8.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
        '
        'LinkLabel7
        '
        Me.LinkLabel7.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkLabel7.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel7.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.LinkLabel7.Location = New System.Drawing.Point(4, 66)
        Me.LinkLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(44, 13)
        Me.LinkLabel7.TabIndex = 3
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Suchen"
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(14, 35)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Groß- und Kleinschreibung beachten"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(81, 9)
        Me.TextBox1.MaxLength = 256
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(183, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Suchbegriff:"
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.Transparent
        Me.Panel27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel27.Controls.Add(Me.Label11)
        Me.Panel27.Controls.Add(Me.Label9)
        Me.Panel27.Controls.Add(Me.sizeNotice)
        Me.Panel27.Controls.Add(Me.wavePanel)
        Me.Panel27.Controls.Add(Me.SecondMonitorSymbolDisplay)
        Me.Panel27.Controls.Add(Me.DataGridView1)
        Me.Panel27.Controls.Add(Me.RichTextBox1)
        Me.Panel27.Controls.Add(Me.PictureBox1)
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel27.Location = New System.Drawing.Point(0, 94)
        Me.Panel27.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Padding = New System.Windows.Forms.Padding(8, 14, 7, 14)
        Me.Panel27.Size = New System.Drawing.Size(304, 230)
        Me.Panel27.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(8, 115)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(192, 14)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Die Größenbeschränkung deaktivieren"
        Me.Label11.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(8, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(141, 14)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Diese Datei trotzdem zeigen"
        Me.Label9.Visible = False
        '
        'sizeNotice
        '
        Me.sizeNotice.AutoSize = True
        Me.sizeNotice.BackColor = System.Drawing.Color.Transparent
        Me.sizeNotice.Cursor = System.Windows.Forms.Cursors.Default
        Me.sizeNotice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizeNotice.ForeColor = System.Drawing.Color.White
        Me.sizeNotice.Location = New System.Drawing.Point(8, 15)
        Me.sizeNotice.Name = "sizeNotice"
        Me.sizeNotice.Size = New System.Drawing.Size(218, 56)
        Me.sizeNotice.TabIndex = 5
        Me.sizeNotice.Text = "Dateien, die größer als 10 MB sind, werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nicht a" &
    "ls Vorschau angezeigt. Sie können" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "diese Datei trotzdem anzeigen oder die" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Größenbeschränkun" &
    "g generell deaktivieren."
        Me.sizeNotice.Visible = False
        '
        'wavePanel
        '
        Me.wavePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wavePanel.Image = CType(resources.GetObject("wavePanel.Image"), System.Drawing.Image)
        Me.wavePanel.Location = New System.Drawing.Point(8, 14)
        Me.wavePanel.Name = "wavePanel"
        Me.wavePanel.Size = New System.Drawing.Size(289, 202)
        Me.wavePanel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.wavePanel.TabIndex = 7
        Me.wavePanel.TabStop = False
        Me.wavePanel.Visible = False
        '
        'SecondMonitorSymbolDisplay
        '
        Me.SecondMonitorSymbolDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondMonitorSymbolDisplay.Location = New System.Drawing.Point(8, 14)
        Me.SecondMonitorSymbolDisplay.Name = "SecondMonitorSymbolDisplay"
        Me.SecondMonitorSymbolDisplay.Size = New System.Drawing.Size(289, 202)
        Me.SecondMonitorSymbolDisplay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SecondMonitorSymbolDisplay.TabIndex = 6
        Me.SecondMonitorSymbolDisplay.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(8, 14)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(289, 202)
        Me.DataGridView1.TabIndex = 4
        Me.DataGridView1.TabStop = False
        Me.DataGridView1.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox1.HideSelection = False
        Me.RichTextBox1.Location = New System.Drawing.Point(8, 14)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(289, 202)
        Me.RichTextBox1.TabIndex = 1
        Me.RichTextBox1.TabStop = False
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(8, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(289, 202)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel9.Controls.Add(Me.qTaskSel1)
        Me.Panel9.Controls.Add(Me.qTaskSel0)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 324)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Padding = New System.Windows.Forms.Padding(16, 10, 16, 0)
        Me.Panel9.Size = New System.Drawing.Size(304, 40)
        Me.Panel9.TabIndex = 2
        '
        'qTaskSel1
        '
        Me.qTaskSel1.AutoSize = True
        Me.qTaskSel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.qTaskSel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qTaskSel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.qTaskSel1.Location = New System.Drawing.Point(163, 11)
        Me.qTaskSel1.Name = "qTaskSel1"
        Me.qTaskSel1.Size = New System.Drawing.Size(44, 14)
        Me.qTaskSel1.TabIndex = 7
        Me.qTaskSel1.Text = "Suchen"
        '
        'qTaskSel0
        '
        Me.qTaskSel0.AutoSize = True
        Me.qTaskSel0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.qTaskSel0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qTaskSel0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.qTaskSel0.Location = New System.Drawing.Point(12, 11)
        Me.qTaskSel0.Name = "qTaskSel0"
        Me.qTaskSel0.Size = New System.Drawing.Size(143, 14)
        Me.qTaskSel0.TabIndex = 6
        Me.qTaskSel0.Text = "In Zwischenablage kopieren"
        '
        'editDescrLabel
        '
        Me.editDescrLabel.AutoSize = True
        Me.editDescrLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.editDescrLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.editDescrLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.editDescrLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.editDescrLabel.Location = New System.Drawing.Point(0, 68)
        Me.editDescrLabel.Name = "editDescrLabel"
        Me.editDescrLabel.Padding = New System.Windows.Forms.Padding(12, 0, 0, 12)
        Me.editDescrLabel.Size = New System.Drawing.Size(140, 26)
        Me.editDescrLabel.TabIndex = 9
        Me.editDescrLabel.Text = "Beschreibung bearbeiten"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(0, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(12, 0, 0, 4)
        Me.Label8.Size = New System.Drawing.Size(43, 18)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "#Info"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(9, 14, 0, 12)
    End Sub

End Class
