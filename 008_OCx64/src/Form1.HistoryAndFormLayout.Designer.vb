Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Line9.Size = New System.Drawing.Size(1, 943)
        Line9.TabIndex = 57
        Line9.TabStop = False
        Line9.Visible = False
        Timer17.Interval = 1000
        Timer19.Interval = 2000
        Line10.Location = New System.Drawing.Point(0, 299)
        Line10.Name = "Line10"
        Line10.Size = New System.Drawing.Size(216, 1)
        Line10.TabIndex = 59
        Line10.TabStop = False
        Line10.Visible = False
        MenuStrip2.ImageScalingSize = New System.Drawing.Size(28, 28)
        MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ToolStripMenuItem16})
        MenuStrip2.Location = New System.Drawing.Point(0, 0)
        MenuStrip2.Name = "MenuStrip2"
        MenuStrip2.Size = New System.Drawing.Size(940, 24)
        MenuStrip2.TabIndex = 60
        MenuStrip2.Text = "MenuStrip2"
        MenuStrip2.Visible = False
        ToolStripMenuItem16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {LayoutToolStripMenuItem, NeuToolStripMenuItem1, OrganisierenToolStripMenuItem, SuchenToolStripMenuItem, LaufwerkWechselnLinksToolStripMenuItem, LaufwerkWechselnRechtsToolStripMenuItem, BeendenToolStripMenuItem1, NeuerTabToolStripMenuItem, LesezeichenToolStripMenuItem, VerlaufToolStripMenuItem})
        ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        ToolStripMenuItem16.Size = New System.Drawing.Size(22, 20)
        ToolStripMenuItem16.Text = " "
        ToolStripMenuItem16.Visible = False
        LayoutToolStripMenuItem.Name = "LayoutToolStripMenuItem"
        LayoutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        LayoutToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        LayoutToolStripMenuItem.Text = "Layout"
        NeuToolStripMenuItem1.Name = "NeuToolStripMenuItem1"
        NeuToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        NeuToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        NeuToolStripMenuItem1.Text = "Neu"
        OrganisierenToolStripMenuItem.Name = "OrganisierenToolStripMenuItem"
        OrganisierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        OrganisierenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        OrganisierenToolStripMenuItem.Text = "Organisieren"
        SuchenToolStripMenuItem.Name = "SuchenToolStripMenuItem"
        SuchenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        SuchenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        SuchenToolStripMenuItem.Text = "Suchen"
        LaufwerkWechselnLinksToolStripMenuItem.Name = "LaufwerkWechselnLinksToolStripMenuItem"
        LaufwerkWechselnLinksToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        LaufwerkWechselnLinksToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        LaufwerkWechselnLinksToolStripMenuItem.Text = "Laufwerk wechseln links"
        LaufwerkWechselnRechtsToolStripMenuItem.Name = "LaufwerkWechselnRechtsToolStripMenuItem"
        LaufwerkWechselnRechtsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        LaufwerkWechselnRechtsToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        LaufwerkWechselnRechtsToolStripMenuItem.Text = "Laufwerk wechseln rechts"
        BeendenToolStripMenuItem1.Name = "BeendenToolStripMenuItem1"
        BeendenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        BeendenToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        BeendenToolStripMenuItem1.Text = "Beenden"
        NeuerTabToolStripMenuItem.Name = "NeuerTabToolStripMenuItem"
        NeuerTabToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        NeuerTabToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        NeuerTabToolStripMenuItem.Text = "Neuer Tab"
        LesezeichenToolStripMenuItem.Name = "LesezeichenToolStripMenuItem"
        LesezeichenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        LesezeichenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        LesezeichenToolStripMenuItem.Text = "Lesezeichen"
        VerlaufToolStripMenuItem.Name = "VerlaufToolStripMenuItem"
        VerlaufToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        VerlaufToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        VerlaufToolStripMenuItem.Text = "Verlauf"
        Timer20.Interval = 500
        Timer21.Interval = 1500
        Timer22.Interval = 2000
        Timer26.Interval = 3000
        Timer28.Interval = 1250
        Timer30.Interval = 1000
        VerlaufMenu.BackColor = System.Drawing.SystemColors.Control
        VerlaufMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        VerlaufMenu.Controls.Add(Me.ToolStrip6)
        VerlaufMenu.Location = New System.Drawing.Point(225, 128)
        VerlaufMenu.Name = "VerlaufMenu"
        VerlaufMenu.Size = New System.Drawing.Size(239, 482)
        VerlaufMenu.TabIndex = 61
        VerlaufMenu.Visible = False
        ToolStrip6.BackColor = System.Drawing.SystemColors.Control
        ToolStrip6.CanOverflow = False
        ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        ToolStrip6.ImageScalingSize = New System.Drawing.Size(24, 24)
        ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Verlauf0, Verlauf1, Verlauf2, Verlauf3, Verlauf4, Verlauf5, Verlauf6, Verlauf7, Verlauf8, Verlauf9, Verlauf10, Verlauf11, Verlauf12, Verlauf13, Verlauf14, Verlauf15, Verlauf16, Verlauf17, Verlauf18, Verlauf19, ToolStripButton39})
        ToolStrip6.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        ToolStrip6.Location = New System.Drawing.Point(0, 0)
        ToolStrip6.Name = "ToolStrip6"
        ToolStrip6.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        ToolStrip6.Size = New System.Drawing.Size(237, 445)
        ToolStrip6.TabIndex = 2
        ToolStrip6.Text = "ToolStrip6"
        Verlauf0.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf0.ForeColor = System.Drawing.Color.Black
        Verlauf0.Image = CType(resources.GetObject("Verlauf0.Image"), System.Drawing.Image)
        Verlauf0.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf0.Name = "Verlauf0"
        Verlauf0.Size = New System.Drawing.Size(236, 17)
        Verlauf0.Text = " "
        Verlauf0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf1.ForeColor = System.Drawing.Color.Black
        Verlauf1.Image = CType(resources.GetObject("Verlauf1.Image"), System.Drawing.Image)
        Verlauf1.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf1.Name = "Verlauf1"
        Verlauf1.Size = New System.Drawing.Size(236, 17)
        Verlauf1.Text = " "
        Verlauf1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf2.ForeColor = System.Drawing.Color.Black
        Verlauf2.Image = CType(resources.GetObject("Verlauf2.Image"), System.Drawing.Image)
        Verlauf2.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf2.Name = "Verlauf2"
        Verlauf2.Size = New System.Drawing.Size(236, 17)
        Verlauf2.Text = " "
        Verlauf2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf3.ForeColor = System.Drawing.Color.Black
        Verlauf3.Image = CType(resources.GetObject("Verlauf3.Image"), System.Drawing.Image)
        Verlauf3.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf3.Name = "Verlauf3"
        Verlauf3.Size = New System.Drawing.Size(236, 17)
        Verlauf3.Text = " "
        Verlauf3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf4.ForeColor = System.Drawing.Color.Black
        Verlauf4.Image = CType(resources.GetObject("Verlauf4.Image"), System.Drawing.Image)
        Verlauf4.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf4.Name = "Verlauf4"
        Verlauf4.Size = New System.Drawing.Size(236, 17)
        Verlauf4.Text = " "
        Verlauf4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf5.ForeColor = System.Drawing.Color.Black
        Verlauf5.Image = CType(resources.GetObject("Verlauf5.Image"), System.Drawing.Image)
        Verlauf5.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf5.Name = "Verlauf5"
        Verlauf5.Size = New System.Drawing.Size(236, 17)
        Verlauf5.Text = " "
        Verlauf5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf6.ForeColor = System.Drawing.Color.Black
        Verlauf6.Image = CType(resources.GetObject("Verlauf6.Image"), System.Drawing.Image)
        Verlauf6.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf6.Name = "Verlauf6"
        Verlauf6.Size = New System.Drawing.Size(236, 17)
        Verlauf6.Text = " "
        Verlauf6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf7.ForeColor = System.Drawing.Color.Black
        Verlauf7.Image = CType(resources.GetObject("Verlauf7.Image"), System.Drawing.Image)
        Verlauf7.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf7.Name = "Verlauf7"
        Verlauf7.Size = New System.Drawing.Size(236, 17)
        Verlauf7.Text = " "
        Verlauf7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf8.ForeColor = System.Drawing.Color.Black
        Verlauf8.Image = CType(resources.GetObject("Verlauf8.Image"), System.Drawing.Image)
        Verlauf8.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf8.Name = "Verlauf8"
        Verlauf8.Size = New System.Drawing.Size(236, 17)
        Verlauf8.Text = " "
        Verlauf8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf9.ForeColor = System.Drawing.Color.Black
        Verlauf9.Image = CType(resources.GetObject("Verlauf9.Image"), System.Drawing.Image)
        Verlauf9.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf9.Name = "Verlauf9"
        Verlauf9.Size = New System.Drawing.Size(236, 17)
        Verlauf9.Text = " "
        Verlauf9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf10.ForeColor = System.Drawing.Color.Black
        Verlauf10.Image = CType(resources.GetObject("Verlauf10.Image"), System.Drawing.Image)
        Verlauf10.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf10.Name = "Verlauf10"
        Verlauf10.Size = New System.Drawing.Size(236, 17)
        Verlauf10.Text = " "
        Verlauf10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf11.ForeColor = System.Drawing.Color.Black
        Verlauf11.Image = CType(resources.GetObject("Verlauf11.Image"), System.Drawing.Image)
        Verlauf11.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf11.Name = "Verlauf11"
        Verlauf11.Size = New System.Drawing.Size(236, 17)
        Verlauf11.Text = " "
        Verlauf11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf12.ForeColor = System.Drawing.Color.Black
        Verlauf12.Image = CType(resources.GetObject("Verlauf12.Image"), System.Drawing.Image)
        Verlauf12.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf12.Name = "Verlauf12"
        Verlauf12.Size = New System.Drawing.Size(236, 17)
        Verlauf12.Text = " "
        Verlauf12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf13.ForeColor = System.Drawing.Color.Black
        Verlauf13.Image = CType(resources.GetObject("Verlauf13.Image"), System.Drawing.Image)
        Verlauf13.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf13.Name = "Verlauf13"
        Verlauf13.Size = New System.Drawing.Size(236, 17)
        Verlauf13.Text = " "
        Verlauf13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf14.ForeColor = System.Drawing.Color.Black
        Verlauf14.Image = CType(resources.GetObject("Verlauf14.Image"), System.Drawing.Image)
        Verlauf14.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf14.Name = "Verlauf14"
        Verlauf14.Size = New System.Drawing.Size(236, 17)
        Verlauf14.Text = " "
        Verlauf14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf15.ForeColor = System.Drawing.Color.Black
        Verlauf15.Image = CType(resources.GetObject("Verlauf15.Image"), System.Drawing.Image)
        Verlauf15.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf15.Name = "Verlauf15"
        Verlauf15.Size = New System.Drawing.Size(236, 17)
        Verlauf15.Text = " "
        Verlauf15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf16.ForeColor = System.Drawing.Color.Black
        Verlauf16.Image = CType(resources.GetObject("Verlauf16.Image"), System.Drawing.Image)
        Verlauf16.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf16.Name = "Verlauf16"
        Verlauf16.Size = New System.Drawing.Size(236, 17)
        Verlauf16.Text = " "
        Verlauf16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf17.ForeColor = System.Drawing.Color.Black
        Verlauf17.Image = CType(resources.GetObject("Verlauf17.Image"), System.Drawing.Image)
        Verlauf17.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf17.Name = "Verlauf17"
        Verlauf17.Size = New System.Drawing.Size(236, 17)
        Verlauf17.Text = " "
        Verlauf17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf18.ForeColor = System.Drawing.Color.Black
        Verlauf18.Image = CType(resources.GetObject("Verlauf18.Image"), System.Drawing.Image)
        Verlauf18.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf18.Name = "Verlauf18"
        Verlauf18.Size = New System.Drawing.Size(236, 17)
        Verlauf18.Text = " "
        Verlauf18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Verlauf19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Verlauf19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Verlauf19.ForeColor = System.Drawing.Color.Black
        Verlauf19.Image = CType(resources.GetObject("Verlauf19.Image"), System.Drawing.Image)
        Verlauf19.ImageTransparentColor = System.Drawing.Color.Magenta
        Verlauf19.Name = "Verlauf19"
        Verlauf19.Size = New System.Drawing.Size(236, 17)
        Verlauf19.Text = " "
        Verlauf19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ToolStripButton39.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripButton39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ToolStripButton39.ForeColor = System.Drawing.Color.Black
        ToolStripButton39.Image = CType(resources.GetObject("ToolStripButton39.Image"), System.Drawing.Image)
        ToolStripButton39.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripButton39.Margin = New System.Windows.Forms.Padding(0, 12, 0, 12)
        ToolStripButton39.Name = "ToolStripButton39"
        ToolStripButton39.Size = New System.Drawing.Size(236, 17)
        ToolStripButton39.Text = "&Verlauf leeren"
        ToolStripButton39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Timer32.Interval = 500
        leftSpacer.Dock = System.Windows.Forms.DockStyle.Left
        leftSpacer.Location = New System.Drawing.Point(0, 71)
        leftSpacer.Name = "leftSpacer"
        leftSpacer.Size = New System.Drawing.Size(4, 947)
        leftSpacer.TabIndex = 62
        Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Button2.Location = New System.Drawing.Point(-500, -500)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(75, 23)
        Button2.TabIndex = 63
        Button2.TabStop = False
        Button2.Text = "Esc"
        Button2.UseVisualStyleBackColor = True
        Timer34.Interval = 2000
        Timer35.Interval = 20
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Button2
        Me.ClientSize = New System.Drawing.Size(940, 1044)
        Me.Controls.Add(Button2)
        Me.Controls.Add(VerlaufMenu)
        Me.Controls.Add(ViewMenu)
        Me.Controls.Add(FavMenu)
        Me.Controls.Add(SearchMenu)
        Me.Controls.Add(NavContainer)
        Me.Controls.Add(DragDropMenu)
        Me.Controls.Add(MainMenu)
        Me.Controls.Add(Line10)
        Me.Controls.Add(kategSelector)
        Me.Controls.Add(Dateisystem)
        Me.Controls.Add(Button1)
        Me.Controls.Add(Panel3)
        Me.Controls.Add(Dateifenster2)
        Me.Controls.Add(Line2)
        Me.Controls.Add(Mover_L)
        Me.Controls.Add(leftContainer)
        Me.Controls.Add(rightContainer)
        Me.Controls.Add(Line9)
        Me.Controls.Add(Line1)
        Me.Controls.Add(Mover_B)
        Me.Controls.Add(Line4)
        Me.Controls.Add(leftSpacer)
        Me.Controls.Add(Tastenbelegung)
        Me.Controls.Add(Nav)
        Me.Controls.Add(Header)
        Me.Controls.Add(Mover_T)
        Me.Controls.Add(Mover_R)
        Me.Controls.Add(MenuStrip2)
        Me.Controls.Add(MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "Form1"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Operation Center"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Dateisystem.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Dateifenster1.ResumeLayout(False)
        Me.Dateifenster1.PerformLayout()
        CType(Me.posOrg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip6.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip10.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Vorschau.ResumeLayout(False)
        Me.Vorschau.PerformLayout()
        Me.suchContainer.ResumeLayout(False)
        Me.suchContainer.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        CType(Me.wavePanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondMonitorSymbolDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Nav.ResumeLayout(False)
        Me.windowPanel.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.monitorOffField, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip9.ResumeLayout(False)
        Me.rightContainer.ResumeLayout(False)
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Dateifenster2.ResumeLayout(False)
        Me.Dateifenster2.PerformLayout()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.ContextMenuStrip5.ResumeLayout(False)
        Me.NavContainer.ResumeLayout(False)
        Me.NavContainer.PerformLayout()
        Me.networkNoticePanel.ResumeLayout(False)
        Me.networkNoticePanel.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.ToolStrip8.ResumeLayout(False)
        Me.ToolStrip8.PerformLayout()
        Me.DragDropMenu.ResumeLayout(False)
        Me.DragDropMenu.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.FavMenu.ResumeLayout(False)
        Me.FavMenu.PerformLayout()
        Me.ToolStrip12.ResumeLayout(False)
        Me.ToolStrip12.PerformLayout()
        Me.Tastenbelegung.ResumeLayout(False)
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ViewMenu.ResumeLayout(False)
        Me.ViewMenu.PerformLayout()
        Me.ToolStrip9.ResumeLayout(False)
        Me.ToolStrip9.PerformLayout()
        Me.SearchMenu.ResumeLayout(False)
        Me.SearchMenu.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kategSelector.ResumeLayout(False)
        CType(Me.kategCyan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kategYellow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kategGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kategRed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Header.ResumeLayout(False)
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.windowPanel0.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThreeD6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_T.ResumeLayout(False)
        Me.Mover_TR.ResumeLayout(False)
        CType(Me.Mover_TRb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_TL.ResumeLayout(False)
        CType(Me.Mover_TLb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Tb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_L.ResumeLayout(False)
        Me.Mover_BL2.ResumeLayout(False)
        CType(Me.Mover_BL2b, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_TL2.ResumeLayout(False)
        CType(Me.Mover_TL2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Lb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_R.ResumeLayout(False)
        Me.Mover_BR2.ResumeLayout(False)
        CType(Me.Mover_BR2b, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_TR2.ResumeLayout(False)
        CType(Me.Mover_TR2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Rb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_B.ResumeLayout(False)
        Me.Mover_BL.ResumeLayout(False)
        CType(Me.Mover_BLb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_BR.ResumeLayout(False)
        CType(Me.Mover_BRb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Bb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.leftContainer.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ContextMenuStrip7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip8.ResumeLayout(False)
        CType(Me.Line9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.VerlaufMenu.ResumeLayout(False)
        Me.VerlaufMenu.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
