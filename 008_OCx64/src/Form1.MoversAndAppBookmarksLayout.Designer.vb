Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OperationCenterHilfeToolStripMenuItem, Me.AufAktualisierungenPrüfenToolStripMenuItem, Me.OperationCenterImWebToolStripMenuItem, Me.BewertungImMicrosoftStoreSchreibenToolStripMenuItem, Me.FeedbackSendenToolStripMenuItem, Me.WeiterempfehlenToolStripMenuItem, Me.NewsletterAbonnierenToolStripMenuItem, Me.ToolStripMenuItem3, Me.SelbstdiagnoseToolStripMenuItem, Me.ToolStripMenuItem7, Me.DatenschutzerklärungToolStripMenuItem, Me.ÜberOperationCenterToolStripMenuItem, Me.FreischaltcodekaufenToolStripMenuItem, Me.FreischaltcodeeingebenToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem2.Text = "&?"
        '
        'OperationCenterHilfeToolStripMenuItem
        '
        Me.OperationCenterHilfeToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.OperationCenterHilfeToolStripMenuItem.Name = "OperationCenterHilfeToolStripMenuItem"
        Me.OperationCenterHilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.OperationCenterHilfeToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.OperationCenterHilfeToolStripMenuItem.Text = "Operation Center &Hilfe"
        '
        'AufAktualisierungenPrüfenToolStripMenuItem
        '
        Me.AufAktualisierungenPrüfenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AufAktualisierungenPrüfenToolStripMenuItem.Name = "AufAktualisierungenPrüfenToolStripMenuItem"
        Me.AufAktualisierungenPrüfenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.AufAktualisierungenPrüfenToolStripMenuItem.Text = "&Auf Aktualisierungen prüfen"
        '
        'OperationCenterImWebToolStripMenuItem
        '
        Me.OperationCenterImWebToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.OperationCenterImWebToolStripMenuItem.Name = "OperationCenterImWebToolStripMenuItem"
        Me.OperationCenterImWebToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.OperationCenterImWebToolStripMenuItem.Text = "&Operation Center im Web"
        '
        'BewertungImMicrosoftStoreSchreibenToolStripMenuItem
        '
        Me.BewertungImMicrosoftStoreSchreibenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.BewertungImMicrosoftStoreSchreibenToolStripMenuItem.Name = "BewertungImMicrosoftStoreSchreibenToolStripMenuItem"
        Me.BewertungImMicrosoftStoreSchreibenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.BewertungImMicrosoftStoreSchreibenToolStripMenuItem.Text = "Im Microsoft Store &bewerten"
        '
        'FeedbackSendenToolStripMenuItem
        '
        Me.FeedbackSendenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.FeedbackSendenToolStripMenuItem.Name = "FeedbackSendenToolStripMenuItem"
        Me.FeedbackSendenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.FeedbackSendenToolStripMenuItem.Text = "&Feedback senden"
        '
        'WeiterempfehlenToolStripMenuItem
        '
        Me.WeiterempfehlenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.WeiterempfehlenToolStripMenuItem.Name = "WeiterempfehlenToolStripMenuItem"
        Me.WeiterempfehlenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.WeiterempfehlenToolStripMenuItem.Text = "&Weiterempfehlen"
        '
        'NewsletterAbonnierenToolStripMenuItem
        '
        Me.NewsletterAbonnierenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.NewsletterAbonnierenToolStripMenuItem.Name = "NewsletterAbonnierenToolStripMenuItem"
        Me.NewsletterAbonnierenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.NewsletterAbonnierenToolStripMenuItem.Text = "&Newsletter abonnieren"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(221, 6)
        '
        'SelbstdiagnoseToolStripMenuItem
        '
        Me.SelbstdiagnoseToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.SelbstdiagnoseToolStripMenuItem.Name = "SelbstdiagnoseToolStripMenuItem"
        Me.SelbstdiagnoseToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.SelbstdiagnoseToolStripMenuItem.Text = "&Selbstdiagnose"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(221, 6)
        '
        'DatenschutzerklärungToolStripMenuItem
        '
        Me.DatenschutzerklärungToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.DatenschutzerklärungToolStripMenuItem.Name = "DatenschutzerklärungToolStripMenuItem"
        Me.DatenschutzerklärungToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.DatenschutzerklärungToolStripMenuItem.Text = "&Datenschutzerklärung"
        '
        'ÜberOperationCenterToolStripMenuItem
        '
        Me.ÜberOperationCenterToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ÜberOperationCenterToolStripMenuItem.Name = "ÜberOperationCenterToolStripMenuItem"
        Me.ÜberOperationCenterToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.ÜberOperationCenterToolStripMenuItem.Text = "Ü&ber Operation Center..."
        '
        'FreischaltcodekaufenToolStripMenuItem
        '
        Me.FreischaltcodekaufenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.FreischaltcodekaufenToolStripMenuItem.Name = "FreischaltcodekaufenToolStripMenuItem"
        Me.FreischaltcodekaufenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.FreischaltcodekaufenToolStripMenuItem.Text = "Freischaltcode &kaufen"
        '
        'FreischaltcodeeingebenToolStripMenuItem
        '
        Me.FreischaltcodeeingebenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.FreischaltcodeeingebenToolStripMenuItem.Name = "FreischaltcodeeingebenToolStripMenuItem"
        Me.FreischaltcodeeingebenToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.FreischaltcodeeingebenToolStripMenuItem.Text = "Freischaltcode &eingeben..."
        Me.FreischaltcodeeingebenToolStripMenuItem.Visible = False
        '
        'FreischaltcodekaufenToolStripMenuItem1
        '
        Me.FreischaltcodekaufenToolStripMenuItem1.BackColor = System.Drawing.Color.Transparent
        Me.FreischaltcodekaufenToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.FreischaltcodekaufenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(18, 0, 0, 0)
        Me.FreischaltcodekaufenToolStripMenuItem1.Name = "FreischaltcodekaufenToolStripMenuItem1"
        Me.FreischaltcodekaufenToolStripMenuItem1.Size = New System.Drawing.Size(134, 20)
        Me.FreischaltcodekaufenToolStripMenuItem1.Text = "Freischaltcode &kaufen"
        Me.FreischaltcodekaufenToolStripMenuItem1.Visible = False
        '
        'ViewMenu
        '
        Me.ViewMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ViewMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ViewMenu.Controls.Add(Me.ToolStrip9)
        Me.ViewMenu.Location = New System.Drawing.Point(849, 61)
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(340, 231)
        Me.ViewMenu.TabIndex = 39
        Me.ViewMenu.Visible = False
        '
        'ToolStrip9
        '
        Me.ToolStrip9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip9.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip9.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip9.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Layout0ToolStripButton, Me.Layout1ToolStripButton, Me.Layout2ToolStripButton, Me.Layout3ToolStripButton, Me.Layout4ToolStripButton, Me.Layout5ToolStripButton, Me.ToolStripButton40, Me.ToolStripButton41, Me.ToolStripButton34, Me.ToolStripButton35})
        Me.ToolStrip9.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip9.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip9.Name = "ToolStrip9"
        Me.ToolStrip9.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip9.Size = New System.Drawing.Size(338, 232)
        Me.ToolStrip9.TabIndex = 6
        Me.ToolStrip9.Text = "ToolStrip9"
        '
        'Layout0ToolStripButton
        '
        Me.Layout0ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout0ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout0ToolStripButton.Image = CType(resources.GetObject("Layout0ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout0ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout0ToolStripButton.Name = "Layout0ToolStripButton"
        Me.Layout0ToolStripButton.Size = New System.Drawing.Size(336, 17)
        Me.Layout0ToolStripButton.Text = "&Ein Dateifenster mit Vorschau"
        Me.Layout0ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout1ToolStripButton
        '
        Me.Layout1ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout1ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout1ToolStripButton.Image = CType(resources.GetObject("Layout1ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout1ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout1ToolStripButton.Name = "Layout1ToolStripButton"
        Me.Layout1ToolStripButton.Size = New System.Drawing.Size(336, 17)
        Me.Layout1ToolStripButton.Text = "&Zwei Dateifenster ohne Vorschau"
        Me.Layout1ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout2ToolStripButton
        '
        Me.Layout2ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout2ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout2ToolStripButton.Image = CType(resources.GetObject("Layout2ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout2ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout2ToolStripButton.Name = "Layout2ToolStripButton"
        Me.Layout2ToolStripButton.Size = New System.Drawing.Size(336, 17)
        Me.Layout2ToolStripButton.Text = "Zwei Dateifenster mit Vorschau &mittig"
        Me.Layout2ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout3ToolStripButton
        '
        Me.Layout3ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout3ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout3ToolStripButton.Image = CType(resources.GetObject("Layout3ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout3ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout3ToolStripButton.Name = "Layout3ToolStripButton"
        Me.Layout3ToolStripButton.Size = New System.Drawing.Size(336, 17)
        Me.Layout3ToolStripButton.Text = "Zwei Dateifenster mit Vorschau &rechts"
        Me.Layout3ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout4ToolStripButton
        '
        Me.Layout4ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout4ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout4ToolStripButton.Image = CType(resources.GetObject("Layout4ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout4ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout4ToolStripButton.Name = "Layout4ToolStripButton"
        Me.Layout4ToolStripButton.Size = New System.Drawing.Size(336, 17)
        Me.Layout4ToolStripButton.Text = "Zwei Dateifenster mit &kleiner Vorschau rechts"
        Me.Layout4ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Layout5ToolStripButton
        '
        Me.Layout5ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Layout5ToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Layout5ToolStripButton.Image = CType(resources.GetObject("Layout5ToolStripButton.Image"), System.Drawing.Image)
        Me.Layout5ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Layout5ToolStripButton.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.Layout5ToolStripButton.Name = "Layout5ToolStripButton"
        Me.Layout5ToolStripButton.Size = New System.Drawing.Size(336, 17)
        Me.Layout5ToolStripButton.Text = "Zwei Dateifenster mit Vorschau rechts (&Hochformat)"
        Me.Layout5ToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton40
        '
        Me.ToolStripButton40.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton40.Image = CType(resources.GetObject("ToolStripButton40.Image"), System.Drawing.Image)
        Me.ToolStripButton40.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton40.Name = "ToolStripButton40"
        Me.ToolStripButton40.Size = New System.Drawing.Size(336, 17)
        Me.ToolStripButton40.Text = "&Statusleiste"
        Me.ToolStripButton40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton41
        '
        Me.ToolStripButton41.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton41.Image = CType(resources.GetObject("ToolStripButton41.Image"), System.Drawing.Image)
        Me.ToolStripButton41.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton41.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.ToolStripButton41.Name = "ToolStripButton41"
        Me.ToolStripButton41.Size = New System.Drawing.Size(336, 17)
        Me.ToolStripButton41.Text = "&Tastenbelegung"
        Me.ToolStripButton41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton34
        '
        Me.ToolStripButton34.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton34.Image = CType(resources.GetObject("ToolStripButton34.Image"), System.Drawing.Image)
        Me.ToolStripButton34.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton34.Name = "ToolStripButton34"
        Me.ToolStripButton34.Size = New System.Drawing.Size(336, 17)
        Me.ToolStripButton34.Text = "&Vergrößerte Schrift"
        Me.ToolStripButton34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton35
        '
        Me.ToolStripButton35.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton35.Image = CType(resources.GetObject("ToolStripButton35.Image"), System.Drawing.Image)
        Me.ToolStripButton35.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton35.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.ToolStripButton35.Name = "ToolStripButton35"
        Me.ToolStripButton35.Size = New System.Drawing.Size(336, 17)
        Me.ToolStripButton35.Text = "&Farbschema auswählen..."
        Me.ToolStripButton35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer9
        '
        Me.Timer9.Interval = 1000
        '
        'Timer6
        '
        Me.Timer6.Interval = 1000
        '
        'SearchMenu
        '
        Me.SearchMenu.BackColor = System.Drawing.SystemColors.Control
        Me.SearchMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SearchMenu.Controls.Add(Me.ToolStrip4)
        Me.SearchMenu.Location = New System.Drawing.Point(589, 62)
        Me.SearchMenu.Name = "SearchMenu"
        Me.SearchMenu.Size = New System.Drawing.Size(148, 92)
        Me.SearchMenu.TabIndex = 45
        Me.SearchMenu.Visible = False
        '
        'ToolStrip4
        '
        Me.ToolStrip4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton12, Me.ToolStripButton17, Me.ToolStripButton22, Me.ToolStripButton29})
        Me.ToolStrip4.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip4.Size = New System.Drawing.Size(146, 92)
        Me.ToolStrip4.TabIndex = 6
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(144, 17)
        Me.ToolStripButton12.Text = "&Normale Suche"
        Me.ToolStripButton12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(144, 17)
        Me.ToolStripButton17.Text = "In &Beschreibungen"
        Me.ToolStripButton17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(144, 17)
        Me.ToolStripButton22.Text = "Mit &Indexierung"
        Me.ToolStripButton22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton29
        '
        Me.ToolStripButton29.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton29.Image = CType(resources.GetObject("ToolStripButton29.Image"), System.Drawing.Image)
        Me.ToolStripButton29.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton29.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.ToolStripButton29.Name = "ToolStripButton29"
        Me.ToolStripButton29.Size = New System.Drawing.Size(144, 17)
        Me.ToolStripButton29.Text = "&Anwendungen"
        Me.ToolStripButton29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Line2
        '
        Me.Line2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line2.Location = New System.Drawing.Point(615, 72)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(1, 943)
        Me.Line2.TabIndex = 47
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.White
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line1.Location = New System.Drawing.Point(4, 71)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(934, 1)
        Me.Line1.TabIndex = 48
        Me.Line1.TabStop = False
        '
        'Timer11
        '
        Me.Timer11.Interval = 1000
        '
        'Timer13
        '
        Me.Timer13.Interval = 30
        '
        'Timer14
        '
        Me.Timer14.Interval = 30
        '
        'kategSelector
        '
        Me.kategSelector.Controls.Add(Me.kategCyan)
        Me.kategSelector.Controls.Add(Me.kategYellow)
        Me.kategSelector.Controls.Add(Me.kategGreen)
        Me.kategSelector.Controls.Add(Me.kategRed)
        Me.kategSelector.Location = New System.Drawing.Point(190, 210)
        Me.kategSelector.Name = "kategSelector"
        Me.kategSelector.Size = New System.Drawing.Size(117, 20)
        Me.kategSelector.TabIndex = 50
        Me.kategSelector.Visible = False
        '
        'kategCyan
        '
        Me.kategCyan.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.kategCyan.Location = New System.Drawing.Point(88, 1)
        Me.kategCyan.Name = "kategCyan"
        Me.kategCyan.Size = New System.Drawing.Size(28, 18)
        Me.kategCyan.TabIndex = 3
        Me.kategCyan.TabStop = False
        '
        'kategYellow
        '
        Me.kategYellow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.kategYellow.Location = New System.Drawing.Point(30, 1)
        Me.kategYellow.Name = "kategYellow"
        Me.kategYellow.Size = New System.Drawing.Size(28, 18)
        Me.kategYellow.TabIndex = 2
        Me.kategYellow.TabStop = False
        '
        'kategGreen
        '
        Me.kategGreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.kategGreen.Location = New System.Drawing.Point(59, 1)
        Me.kategGreen.Name = "kategGreen"
        Me.kategGreen.Size = New System.Drawing.Size(28, 18)
        Me.kategGreen.TabIndex = 1
        Me.kategGreen.TabStop = False
        '
        'kategRed
        '
        Me.kategRed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.kategRed.Location = New System.Drawing.Point(1, 1)
        Me.kategRed.Name = "kategRed"
        Me.kategRed.Size = New System.Drawing.Size(28, 18)
        Me.kategRed.TabIndex = 0
        Me.kategRed.TabStop = False
        '
        'Header
        '
        Me.Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Header.ContextMenuStrip = Me.ContextMenuStrip10
        Me.Header.Controls.Add(Me.PictureBox10)
        Me.Header.Controls.Add(Me.windowPanel0)
        Me.Header.Controls.Add(Me.ThreeD6)
        Me.Header.Controls.Add(Me.Label2)
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.Location = New System.Drawing.Point(0, 2)
        Me.Header.Name = "Header"
        Me.Header.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.Header.Size = New System.Drawing.Size(938, 30)
        Me.Header.TabIndex = 51
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(6, 5)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox10.TabIndex = 64
        Me.PictureBox10.TabStop = False
        '
        'windowPanel0
        '
        Me.windowPanel0.BackColor = System.Drawing.Color.Transparent
        Me.windowPanel0.Controls.Add(Me.PictureBox2)
        Me.windowPanel0.Controls.Add(Me.PictureBox3)
        Me.windowPanel0.Controls.Add(Me.PictureBox5)
        Me.windowPanel0.Location = New System.Drawing.Point(1328, 6)
        Me.windowPanel0.Name = "windowPanel0"
        Me.windowPanel0.Size = New System.Drawing.Size(80, 18)
        Me.windowPanel0.TabIndex = 61
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(57, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(27, 1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 0
        Me.PictureBox5.TabStop = False
        '
        'ThreeD6
        '
        Me.ThreeD6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ThreeD6.Location = New System.Drawing.Point(0, 28)
        Me.ThreeD6.Name = "ThreeD6"
        Me.ThreeD6.Size = New System.Drawing.Size(938, 1)
        Me.ThreeD6.TabIndex = 60
        Me.ThreeD6.TabStop = False
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(938, 29)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Operation Center"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Mover_T
        '
        Me.Mover_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Mover_T.Controls.Add(Me.Mover_TR)
        Me.Mover_T.Controls.Add(Me.Mover_TL)
        Me.Mover_T.Controls.Add(Me.Mover_Tb)
        Me.Mover_T.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.Mover_T.Dock = System.Windows.Forms.DockStyle.Top
        Me.Mover_T.Location = New System.Drawing.Point(0, 0)
        Me.Mover_T.Name = "Mover_T"
        Me.Mover_T.Size = New System.Drawing.Size(938, 2)
        Me.Mover_T.TabIndex = 52
        '
        'Mover_TR
        '
        Me.Mover_TR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_TR.Controls.Add(Me.Mover_TRb)
        Me.Mover_TR.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.Mover_TR.Dock = System.Windows.Forms.DockStyle.Right
        Me.Mover_TR.Location = New System.Drawing.Point(918, 0)
        Me.Mover_TR.Name = "Mover_TR"
        Me.Mover_TR.Size = New System.Drawing.Size(20, 2)
        Me.Mover_TR.TabIndex = 2
        '
        'Mover_TRb
        '
        Me.Mover_TRb.Location = New System.Drawing.Point(0, 0)
        Me.Mover_TRb.Name = "Mover_TRb"
        Me.Mover_TRb.Size = New System.Drawing.Size(50, 2)
        Me.Mover_TRb.TabIndex = 6
        Me.Mover_TRb.TabStop = False
        '
        'Mover_TL
        '
        Me.Mover_TL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_TL.Controls.Add(Me.Mover_TLb)
        Me.Mover_TL.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.Mover_TL.Dock = System.Windows.Forms.DockStyle.Left
        Me.Mover_TL.Location = New System.Drawing.Point(0, 0)
        Me.Mover_TL.Name = "Mover_TL"
        Me.Mover_TL.Size = New System.Drawing.Size(20, 2)
        Me.Mover_TL.TabIndex = 3
        '
        'Mover_TLb
        '
        Me.Mover_TLb.Location = New System.Drawing.Point(0, 0)
        Me.Mover_TLb.Name = "Mover_TLb"
        Me.Mover_TLb.Size = New System.Drawing.Size(50, 2)
        Me.Mover_TLb.TabIndex = 5
        Me.Mover_TLb.TabStop = False
        '
        'Mover_Tb
        '
        Me.Mover_Tb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_Tb.Location = New System.Drawing.Point(0, 0)
        Me.Mover_Tb.Name = "Mover_Tb"
        Me.Mover_Tb.Size = New System.Drawing.Size(20000, 2)
        Me.Mover_Tb.TabIndex = 4
        Me.Mover_Tb.TabStop = False
        '
        'Mover_L
        '
        Me.Mover_L.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Mover_L.Controls.Add(Me.Mover_BL2)
        Me.Mover_L.Controls.Add(Me.Mover_TL2)
        Me.Mover_L.Controls.Add(Me.Mover_Lb)
        Me.Mover_L.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.Mover_L.Dock = System.Windows.Forms.DockStyle.Left
        Me.Mover_L.Location = New System.Drawing.Point(224, 72)
        Me.Mover_L.Name = "Mover_L"
        Me.Mover_L.Size = New System.Drawing.Size(2, 943)
        Me.Mover_L.TabIndex = 53
        '
        'Mover_BL2
        '
        Me.Mover_BL2.Controls.Add(Me.Mover_BL2b)
        Me.Mover_BL2.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.Mover_BL2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Mover_BL2.Location = New System.Drawing.Point(0, 923)
        Me.Mover_BL2.Name = "Mover_BL2"
        Me.Mover_BL2.Size = New System.Drawing.Size(2, 20)
        Me.Mover_BL2.TabIndex = 5
        '
        'Mover_BL2b
        '
        Me.Mover_BL2b.Location = New System.Drawing.Point(0, 0)
        Me.Mover_BL2b.Name = "Mover_BL2b"
        Me.Mover_BL2b.Size = New System.Drawing.Size(2, 50)
        Me.Mover_BL2b.TabIndex = 8
        Me.Mover_BL2b.TabStop = False
        '
        'Mover_TL2
        '
        Me.Mover_TL2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_TL2.Controls.Add(Me.Mover_TL2b)
        Me.Mover_TL2.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.Mover_TL2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Mover_TL2.Location = New System.Drawing.Point(0, 0)
        Me.Mover_TL2.Name = "Mover_TL2"
        Me.Mover_TL2.Size = New System.Drawing.Size(2, 20)
        Me.Mover_TL2.TabIndex = 4
        '
        'Mover_TL2b
        '
        Me.Mover_TL2b.Location = New System.Drawing.Point(0, 0)
        Me.Mover_TL2b.Name = "Mover_TL2b"
        Me.Mover_TL2b.Size = New System.Drawing.Size(2, 50)
        Me.Mover_TL2b.TabIndex = 7
        Me.Mover_TL2b.TabStop = False
        '
        'Mover_Lb
        '
        Me.Mover_Lb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_Lb.Location = New System.Drawing.Point(0, 0)
        Me.Mover_Lb.Name = "Mover_Lb"
        Me.Mover_Lb.Size = New System.Drawing.Size(2, 30000)
        Me.Mover_Lb.TabIndex = 6
        Me.Mover_Lb.TabStop = False
        '
        'Mover_R
        '
        Me.Mover_R.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Mover_R.Controls.Add(Me.Mover_BR2)
        Me.Mover_R.Controls.Add(Me.Mover_TR2)
        Me.Mover_R.Controls.Add(Me.Mover_Rb)
        Me.Mover_R.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.Mover_R.Dock = System.Windows.Forms.DockStyle.Right
        Me.Mover_R.Location = New System.Drawing.Point(938, 0)
        Me.Mover_R.Name = "Mover_R"
        Me.Mover_R.Size = New System.Drawing.Size(2, 1044)
        Me.Mover_R.TabIndex = 54
        '
        'Mover_BR2
        '
        Me.Mover_BR2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_BR2.Controls.Add(Me.Mover_BR2b)
        Me.Mover_BR2.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.Mover_BR2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Mover_BR2.Location = New System.Drawing.Point(0, 1024)
        Me.Mover_BR2.Name = "Mover_BR2"
        Me.Mover_BR2.Size = New System.Drawing.Size(2, 20)
        Me.Mover_BR2.TabIndex = 4
        '
        'Mover_BR2b
        '
        Me.Mover_BR2b.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_BR2b.Location = New System.Drawing.Point(0, 0)
        Me.Mover_BR2b.Name = "Mover_BR2b"
        Me.Mover_BR2b.Size = New System.Drawing.Size(2, 50)
        Me.Mover_BR2b.TabIndex = 8
        Me.Mover_BR2b.TabStop = False
        '
        'Mover_TR2
        '
        Me.Mover_TR2.Controls.Add(Me.Mover_TR2b)
        Me.Mover_TR2.Controls.Add(Me.PictureBox8)
        Me.Mover_TR2.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.Mover_TR2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Mover_TR2.Location = New System.Drawing.Point(0, 0)
        Me.Mover_TR2.Name = "Mover_TR2"
        Me.Mover_TR2.Size = New System.Drawing.Size(2, 20)
        Me.Mover_TR2.TabIndex = 3
        '
        'Mover_TR2b
        '
        Me.Mover_TR2b.Location = New System.Drawing.Point(0, 0)
        Me.Mover_TR2b.Name = "Mover_TR2b"
        Me.Mover_TR2b.Size = New System.Drawing.Size(2, 50)
        Me.Mover_TR2b.TabIndex = 9
        Me.Mover_TR2b.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(1, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(1, 50)
        Me.PictureBox8.TabIndex = 8
        Me.PictureBox8.TabStop = False
        '
        'Mover_Rb
        '
        Me.Mover_Rb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_Rb.Location = New System.Drawing.Point(0, 0)
        Me.Mover_Rb.Name = "Mover_Rb"
        Me.Mover_Rb.Size = New System.Drawing.Size(2, 30000)
        Me.Mover_Rb.TabIndex = 5
        Me.Mover_Rb.TabStop = False
        '
        'Mover_B
        '
        Me.Mover_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.Mover_B.Controls.Add(Me.Mover_BL)
        Me.Mover_B.Controls.Add(Me.Mover_BR)
        Me.Mover_B.Controls.Add(Me.Mover_Bb)
        Me.Mover_B.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.Mover_B.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Mover_B.Location = New System.Drawing.Point(4, 1015)
        Me.Mover_B.Name = "Mover_B"
        Me.Mover_B.Size = New System.Drawing.Size(934, 2)
        Me.Mover_B.TabIndex = 55
        '
        'Mover_BL
        '
        Me.Mover_BL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_BL.Controls.Add(Me.Mover_BLb)
        Me.Mover_BL.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.Mover_BL.Dock = System.Windows.Forms.DockStyle.Left
        Me.Mover_BL.Location = New System.Drawing.Point(0, 0)
        Me.Mover_BL.Name = "Mover_BL"
        Me.Mover_BL.Size = New System.Drawing.Size(20, 2)
        Me.Mover_BL.TabIndex = 1
        '
        'Mover_BLb
        '
        Me.Mover_BLb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_BLb.Location = New System.Drawing.Point(0, 0)
        Me.Mover_BLb.Name = "Mover_BLb"
        Me.Mover_BLb.Size = New System.Drawing.Size(50, 2)
        Me.Mover_BLb.TabIndex = 6
        Me.Mover_BLb.TabStop = False
        '
        'Mover_BR
        '
        Me.Mover_BR.Controls.Add(Me.Mover_BRb)
        Me.Mover_BR.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.Mover_BR.Dock = System.Windows.Forms.DockStyle.Right
        Me.Mover_BR.Location = New System.Drawing.Point(914, 0)
        Me.Mover_BR.Name = "Mover_BR"
        Me.Mover_BR.Size = New System.Drawing.Size(20, 2)
        Me.Mover_BR.TabIndex = 0
        '
        'Mover_BRb
        '
        Me.Mover_BRb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_BRb.Location = New System.Drawing.Point(0, 0)
        Me.Mover_BRb.Name = "Mover_BRb"
        Me.Mover_BRb.Size = New System.Drawing.Size(50, 2)
        Me.Mover_BRb.TabIndex = 6
        Me.Mover_BRb.TabStop = False
        '
        'Mover_Bb
        '
        Me.Mover_Bb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Mover_Bb.Location = New System.Drawing.Point(0, 0)
        Me.Mover_Bb.Name = "Mover_Bb"
        Me.Mover_Bb.Size = New System.Drawing.Size(20000, 2)
        Me.Mover_Bb.TabIndex = 5
        Me.Mover_Bb.TabStop = False
        '
        'leftContainer
        '
        Me.leftContainer.BackColor = System.Drawing.Color.DimGray
        Me.leftContainer.Controls.Add(Me.Panel16)
        Me.leftContainer.Controls.Add(Me.Panel7)
        Me.leftContainer.Controls.Add(Me.Panel6)
        Me.leftContainer.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftContainer.Location = New System.Drawing.Point(4, 72)
        Me.leftContainer.Name = "leftContainer"
        Me.leftContainer.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.leftContainer.Size = New System.Drawing.Size(220, 943)
        Me.leftContainer.TabIndex = 56
        Me.leftContainer.Visible = False
        '
        'Panel16
        '
        Me.Panel16.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.Panel16.Location = New System.Drawing.Point(212, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(8, 29000)
        Me.Panel16.TabIndex = 2
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.ListView4)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 395)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(10, 9, 0, 11)
        Me.Panel7.Size = New System.Drawing.Size(210, 321)
        Me.Panel7.TabIndex = 1
        '
        'ListView4
        '
        Me.ListView4.BackColor = System.Drawing.Color.Gray
        Me.ListView4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader15})
        Me.ListView4.ContextMenuStrip = Me.ContextMenuStrip7
        Me.ListView4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView4.ForeColor = System.Drawing.Color.White
        Me.ListView4.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView4.Location = New System.Drawing.Point(10, 57)
        Me.ListView4.MultiSelect = False
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(200, 253)
        Me.ListView4.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView4.TabIndex = 4
        Me.ListView4.UseCompatibleStateImageBehavior = False
        Me.ListView4.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Name"
        Me.ColumnHeader14.Width = 165
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = ""
        Me.ColumnHeader15.Width = 0
        '
        'ContextMenuStrip7
        '
        Me.ContextMenuStrip7.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ContextMenuStrip7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem1, Me.ToolStripMenuItem24, Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem, Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem})
        Me.ContextMenuStrip7.Name = "ContextMenuStrip7"
        Me.ContextMenuStrip7.Size = New System.Drawing.Size(283, 82)
        '
        'ÖffnenToolStripMenuItem1
        '
        Me.ÖffnenToolStripMenuItem1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ÖffnenToolStripMenuItem1.Name = "ÖffnenToolStripMenuItem1"
        Me.ÖffnenToolStripMenuItem1.Size = New System.Drawing.Size(282, 22)
        Me.ÖffnenToolStripMenuItem1.Text = "Ö&ffnen"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(279, 6)
        '
        'VerknüpfungAufDemDesktopErstellenToolStripMenuItem
        '
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Name = "VerknüpfungAufDemDesktopErstellenToolStripMenuItem"
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "&Verknüpfung auf dem Desktop erstellen"
        '
        'AnwendungAlsLesezeichenSpeichernToolStripMenuItem
        '
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Name = "AnwendungAlsLesezeichenSpeichernToolStripMenuItem"
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Text = "&Anwendung als Lesezeichen speichern"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Panel10)
        Me.Panel8.Controls.Add(Me.Label7)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(10, 27)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(200, 30)
        Me.Panel8.TabIndex = 3
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.Window
        Me.Panel10.Controls.Add(Me.TextBox2)
        Me.Panel10.Location = New System.Drawing.Point(50, 5)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Padding = New System.Windows.Forms.Padding(2, 3, 0, 0)
        Me.Panel10.Size = New System.Drawing.Size(149, 19)
        Me.Panel10.TabIndex = 4
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox2.Location = New System.Drawing.Point(2, 3)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(147, 13)
        Me.TextBox2.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(0, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Suchen: "
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 18)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Anwendungen"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PictureBox9)
        Me.Panel6.Controls.Add(Me.ListView3)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(10, 13, 0, 11)
        Me.Panel6.Size = New System.Drawing.Size(210, 395)
        Me.Panel6.TabIndex = 0
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(100, 8)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 14)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 3
        Me.PictureBox9.TabStop = False
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.Color.Gray
        Me.ListView3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13})
        Me.ListView3.ContextMenuStrip = Me.ContextMenuStrip8
        Me.ListView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView3.ForeColor = System.Drawing.Color.White
        Me.ListView3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView3.Location = New System.Drawing.Point(10, 31)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(200, 353)
        Me.ListView3.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView3.TabIndex = 2
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Name"
        Me.ColumnHeader13.Width = 165
        '
        'ContextMenuStrip8
        '
        Me.ContextMenuStrip8.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ContextMenuStrip8.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem2, Me.ToolStripMenuItem25, Me.LesezeichenverwaltenToolStripMenuItem})
        Me.ContextMenuStrip8.Name = "ContextMenuStrip8"
        Me.ContextMenuStrip8.Size = New System.Drawing.Size(201, 59)
        '
        'ÖffnenToolStripMenuItem2
        '
        Me.ÖffnenToolStripMenuItem2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ÖffnenToolStripMenuItem2.Name = "ÖffnenToolStripMenuItem2"
        Me.ÖffnenToolStripMenuItem2.Size = New System.Drawing.Size(200, 22)
        Me.ÖffnenToolStripMenuItem2.Text = "Ö&ffnen"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(197, 6)
        '
        'LesezeichenverwaltenToolStripMenuItem
        '
        Me.LesezeichenverwaltenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.LesezeichenverwaltenToolStripMenuItem.Name = "LesezeichenverwaltenToolStripMenuItem"
        Me.LesezeichenverwaltenToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.LesezeichenverwaltenToolStripMenuItem.Text = "Lesezeichen &verwalten..."
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 18)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Lesezeichen"
        '
        'Timer15
        '
        Me.Timer15.Interval = 500
        '
        'Line9
        '
        Me.Line9.BackColor = System.Drawing.Color.White
        Me.Line9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line9.Location = New System.Drawing.Point(937, 72)
        Me.Line9.Name = "Line9"
    End Sub
End Class
