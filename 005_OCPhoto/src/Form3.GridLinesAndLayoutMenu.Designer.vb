Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.hline22.TabIndex = 362
        Me.hline22.TabStop = False
        Me.hline22.Visible = False
        Me.hline21.Location = New System.Drawing.Point(924, 156)
        Me.hline21.Name = "hline21"
        Me.hline21.Size = New System.Drawing.Size(12, 124)
        Me.hline21.TabIndex = 361
        Me.hline21.TabStop = False
        Me.hline21.Visible = False
        Me.hline20.Location = New System.Drawing.Point(906, 156)
        Me.hline20.Name = "hline20"
        Me.hline20.Size = New System.Drawing.Size(12, 124)
        Me.hline20.TabIndex = 360
        Me.hline20.TabStop = False
        Me.hline20.Visible = False
        Me.hline19.Location = New System.Drawing.Point(888, 156)
        Me.hline19.Name = "hline19"
        Me.hline19.Size = New System.Drawing.Size(12, 124)
        Me.hline19.TabIndex = 359
        Me.hline19.TabStop = False
        Me.hline19.Visible = False
        Me.hline18.Location = New System.Drawing.Point(870, 156)
        Me.hline18.Name = "hline18"
        Me.hline18.Size = New System.Drawing.Size(12, 124)
        Me.hline18.TabIndex = 358
        Me.hline18.TabStop = False
        Me.hline18.Visible = False
        Me.hline17.Location = New System.Drawing.Point(852, 156)
        Me.hline17.Name = "hline17"
        Me.hline17.Size = New System.Drawing.Size(12, 124)
        Me.hline17.TabIndex = 357
        Me.hline17.TabStop = False
        Me.hline17.Visible = False
        Me.hline16.Location = New System.Drawing.Point(834, 156)
        Me.hline16.Name = "hline16"
        Me.hline16.Size = New System.Drawing.Size(12, 124)
        Me.hline16.TabIndex = 356
        Me.hline16.TabStop = False
        Me.hline16.Visible = False
        Me.hline15.Location = New System.Drawing.Point(942, 11)
        Me.hline15.Name = "hline15"
        Me.hline15.Size = New System.Drawing.Size(12, 124)
        Me.hline15.TabIndex = 355
        Me.hline15.TabStop = False
        Me.hline15.Visible = False
        Me.hline14.Location = New System.Drawing.Point(924, 11)
        Me.hline14.Name = "hline14"
        Me.hline14.Size = New System.Drawing.Size(12, 124)
        Me.hline14.TabIndex = 354
        Me.hline14.TabStop = False
        Me.hline14.Visible = False
        Me.hline13.Location = New System.Drawing.Point(906, 11)
        Me.hline13.Name = "hline13"
        Me.hline13.Size = New System.Drawing.Size(12, 124)
        Me.hline13.TabIndex = 353
        Me.hline13.TabStop = False
        Me.hline13.Visible = False
        Me.hline12.Location = New System.Drawing.Point(888, 11)
        Me.hline12.Name = "hline12"
        Me.hline12.Size = New System.Drawing.Size(12, 124)
        Me.hline12.TabIndex = 352
        Me.hline12.TabStop = False
        Me.hline12.Visible = False
        Me.hline11.Location = New System.Drawing.Point(870, 11)
        Me.hline11.Name = "hline11"
        Me.hline11.Size = New System.Drawing.Size(12, 124)
        Me.hline11.TabIndex = 351
        Me.hline11.TabStop = False
        Me.hline11.Visible = False
        Me.hline10.Location = New System.Drawing.Point(852, 11)
        Me.hline10.Name = "hline10"
        Me.hline10.Size = New System.Drawing.Size(12, 124)
        Me.hline10.TabIndex = 350
        Me.hline10.TabStop = False
        Me.hline10.Visible = False
        Me.hline9.Location = New System.Drawing.Point(834, 11)
        Me.hline9.Name = "hline9"
        Me.hline9.Size = New System.Drawing.Size(12, 124)
        Me.hline9.TabIndex = 349
        Me.hline9.TabStop = False
        Me.hline9.Visible = False
        Me.hline8.Location = New System.Drawing.Point(816, 11)
        Me.hline8.Name = "hline8"
        Me.hline8.Size = New System.Drawing.Size(12, 124)
        Me.hline8.TabIndex = 348
        Me.hline8.TabStop = False
        Me.hline8.Visible = False
        Me.hline7.Location = New System.Drawing.Point(798, 11)
        Me.hline7.Name = "hline7"
        Me.hline7.Size = New System.Drawing.Size(12, 124)
        Me.hline7.TabIndex = 347
        Me.hline7.TabStop = False
        Me.hline7.Visible = False
        Me.hline6.Location = New System.Drawing.Point(780, 11)
        Me.hline6.Name = "hline6"
        Me.hline6.Size = New System.Drawing.Size(12, 124)
        Me.hline6.TabIndex = 346
        Me.hline6.TabStop = False
        Me.hline6.Visible = False
        Me.hline5.Location = New System.Drawing.Point(762, 11)
        Me.hline5.Name = "hline5"
        Me.hline5.Size = New System.Drawing.Size(12, 124)
        Me.hline5.TabIndex = 345
        Me.hline5.TabStop = False
        Me.hline5.Visible = False
        Me.hline4.Location = New System.Drawing.Point(744, 11)
        Me.hline4.Name = "hline4"
        Me.hline4.Size = New System.Drawing.Size(12, 124)
        Me.hline4.TabIndex = 344
        Me.hline4.TabStop = False
        Me.hline4.Visible = False
        Me.hline3.Location = New System.Drawing.Point(726, 11)
        Me.hline3.Name = "hline3"
        Me.hline3.Size = New System.Drawing.Size(12, 124)
        Me.hline3.TabIndex = 343
        Me.hline3.TabStop = False
        Me.hline3.Visible = False
        Me.hline2.Location = New System.Drawing.Point(708, 11)
        Me.hline2.Name = "hline2"
        Me.hline2.Size = New System.Drawing.Size(12, 124)
        Me.hline2.TabIndex = 342
        Me.hline2.TabStop = False
        Me.hline2.Visible = False
        Me.hline1.Location = New System.Drawing.Point(690, 11)
        Me.hline1.Name = "hline1"
        Me.hline1.Size = New System.Drawing.Size(12, 124)
        Me.hline1.TabIndex = 341
        Me.hline1.TabStop = False
        Me.hline1.Visible = False
        Me.hline0.Location = New System.Drawing.Point(672, 11)
        Me.hline0.Name = "hline0"
        Me.hline0.Size = New System.Drawing.Size(12, 124)
        Me.hline0.TabIndex = 320
        Me.hline0.TabStop = False
        Me.hline0.Visible = False
        Me.vline25.Location = New System.Drawing.Point(672, 561)
        Me.vline25.Name = "vline25"
        Me.vline25.Size = New System.Drawing.Size(144, 10)
        Me.vline25.TabIndex = 377
        Me.vline25.TabStop = False
        Me.vline25.Visible = False
        Me.vline24.Location = New System.Drawing.Point(672, 545)
        Me.vline24.Name = "vline24"
        Me.vline24.Size = New System.Drawing.Size(144, 10)
        Me.vline24.TabIndex = 376
        Me.vline24.TabStop = False
        Me.vline24.Visible = False
        Me.vline23.Location = New System.Drawing.Point(672, 529)
        Me.vline23.Name = "vline23"
        Me.vline23.Size = New System.Drawing.Size(144, 10)
        Me.vline23.TabIndex = 375
        Me.vline23.TabStop = False
        Me.vline23.Visible = False
        Me.vline22.Location = New System.Drawing.Point(672, 512)
        Me.vline22.Name = "vline22"
        Me.vline22.Size = New System.Drawing.Size(144, 10)
        Me.vline22.TabIndex = 374
        Me.vline22.TabStop = False
        Me.vline22.Visible = False
        Me.vline21.Location = New System.Drawing.Point(672, 496)
        Me.vline21.Name = "vline21"
        Me.vline21.Size = New System.Drawing.Size(144, 10)
        Me.vline21.TabIndex = 373
        Me.vline21.TabStop = False
        Me.vline21.Visible = False
        Me.vline20.Location = New System.Drawing.Point(672, 480)
        Me.vline20.Name = "vline20"
        Me.vline20.Size = New System.Drawing.Size(144, 10)
        Me.vline20.TabIndex = 372
        Me.vline20.TabStop = False
        Me.vline20.Visible = False
        Me.vline19.Location = New System.Drawing.Point(672, 462)
        Me.vline19.Name = "vline19"
        Me.vline19.Size = New System.Drawing.Size(144, 10)
        Me.vline19.TabIndex = 340
        Me.vline19.TabStop = False
        Me.vline19.Visible = False
        Me.vline18.Location = New System.Drawing.Point(672, 446)
        Me.vline18.Name = "vline18"
        Me.vline18.Size = New System.Drawing.Size(144, 10)
        Me.vline18.TabIndex = 339
        Me.vline18.TabStop = False
        Me.vline18.Visible = False
        Me.vline17.Location = New System.Drawing.Point(672, 430)
        Me.vline17.Name = "vline17"
        Me.vline17.Size = New System.Drawing.Size(144, 10)
        Me.vline17.TabIndex = 338
        Me.vline17.TabStop = False
        Me.vline17.Visible = False
        Me.vline16.Location = New System.Drawing.Point(672, 414)
        Me.vline16.Name = "vline16"
        Me.vline16.Size = New System.Drawing.Size(144, 10)
        Me.vline16.TabIndex = 337
        Me.vline16.TabStop = False
        Me.vline16.Visible = False
        Me.vline15.Location = New System.Drawing.Point(672, 398)
        Me.vline15.Name = "vline15"
        Me.vline15.Size = New System.Drawing.Size(144, 10)
        Me.vline15.TabIndex = 336
        Me.vline15.TabStop = False
        Me.vline15.Visible = False
        Me.vline14.Location = New System.Drawing.Point(672, 382)
        Me.vline14.Name = "vline14"
        Me.vline14.Size = New System.Drawing.Size(144, 10)
        Me.vline14.TabIndex = 335
        Me.vline14.TabStop = False
        Me.vline14.Visible = False
        Me.vline13.Location = New System.Drawing.Point(672, 366)
        Me.vline13.Name = "vline13"
        Me.vline13.Size = New System.Drawing.Size(144, 10)
        Me.vline13.TabIndex = 334
        Me.vline13.TabStop = False
        Me.vline13.Visible = False
        Me.vline12.Location = New System.Drawing.Point(672, 350)
        Me.vline12.Name = "vline12"
        Me.vline12.Size = New System.Drawing.Size(144, 10)
        Me.vline12.TabIndex = 333
        Me.vline12.TabStop = False
        Me.vline12.Visible = False
        Me.vline11.Location = New System.Drawing.Point(672, 334)
        Me.vline11.Name = "vline11"
        Me.vline11.Size = New System.Drawing.Size(144, 10)
        Me.vline11.TabIndex = 332
        Me.vline11.TabStop = False
        Me.vline11.Visible = False
        Me.vline10.Location = New System.Drawing.Point(672, 318)
        Me.vline10.Name = "vline10"
        Me.vline10.Size = New System.Drawing.Size(144, 10)
        Me.vline10.TabIndex = 331
        Me.vline10.TabStop = False
        Me.vline10.Visible = False
        Me.vline9.Location = New System.Drawing.Point(672, 302)
        Me.vline9.Name = "vline9"
        Me.vline9.Size = New System.Drawing.Size(144, 10)
        Me.vline9.TabIndex = 330
        Me.vline9.TabStop = False
        Me.vline9.Visible = False
        Me.vline8.Location = New System.Drawing.Point(672, 286)
        Me.vline8.Name = "vline8"
        Me.vline8.Size = New System.Drawing.Size(144, 10)
        Me.vline8.TabIndex = 329
        Me.vline8.TabStop = False
        Me.vline8.Visible = False
        Me.vline7.Location = New System.Drawing.Point(672, 270)
        Me.vline7.Name = "vline7"
        Me.vline7.Size = New System.Drawing.Size(144, 10)
        Me.vline7.TabIndex = 328
        Me.vline7.TabStop = False
        Me.vline7.Visible = False
        Me.vline6.Location = New System.Drawing.Point(672, 254)
        Me.vline6.Name = "vline6"
        Me.vline6.Size = New System.Drawing.Size(144, 10)
        Me.vline6.TabIndex = 327
        Me.vline6.TabStop = False
        Me.vline6.Visible = False
        Me.vline5.Location = New System.Drawing.Point(672, 238)
        Me.vline5.Name = "vline5"
        Me.vline5.Size = New System.Drawing.Size(144, 10)
        Me.vline5.TabIndex = 326
        Me.vline5.TabStop = False
        Me.vline5.Visible = False
        Me.vline4.Location = New System.Drawing.Point(672, 222)
        Me.vline4.Name = "vline4"
        Me.vline4.Size = New System.Drawing.Size(144, 10)
        Me.vline4.TabIndex = 325
        Me.vline4.TabStop = False
        Me.vline4.Visible = False
        Me.vline3.Location = New System.Drawing.Point(672, 206)
        Me.vline3.Name = "vline3"
        Me.vline3.Size = New System.Drawing.Size(144, 10)
        Me.vline3.TabIndex = 324
        Me.vline3.TabStop = False
        Me.vline3.Visible = False
        Me.vline2.Location = New System.Drawing.Point(672, 190)
        Me.vline2.Name = "vline2"
        Me.vline2.Size = New System.Drawing.Size(144, 10)
        Me.vline2.TabIndex = 323
        Me.vline2.TabStop = False
        Me.vline2.Visible = False
        Me.vline1.Location = New System.Drawing.Point(672, 174)
        Me.vline1.Name = "vline1"
        Me.vline1.Size = New System.Drawing.Size(144, 10)
        Me.vline1.TabIndex = 322
        Me.vline1.TabStop = False
        Me.vline1.Visible = False
        Me.vline0.Location = New System.Drawing.Point(672, 158)
        Me.vline0.Name = "vline0"
        Me.vline0.Size = New System.Drawing.Size(144, 10)
        Me.vline0.TabIndex = 321
        Me.vline0.TabStop = False
        Me.vline0.Visible = False
        Me.Line2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line2.Location = New System.Drawing.Point(2, 762)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(1064, 1)
        Me.Line2.TabIndex = 46
        Me.Timer10.Interval = 7000
        Me.LayoutMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LayoutMenu.Controls.Add(Me.Panel2)
        Me.LayoutMenu.Location = New System.Drawing.Point(66, 49)
        Me.LayoutMenu.Name = "LayoutMenu"
        Me.LayoutMenu.Size = New System.Drawing.Size(205, 175)
        Me.LayoutMenu.TabIndex = 48
        Me.LayoutMenu.Visible = False
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.Panel2.Controls.Add(Me.ToolStrip5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(203, 173)
        Me.Panel2.TabIndex = 1
        Me.ToolStrip5.AutoSize = False
        Me.ToolStrip5.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.ToolStrip5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton34, Me.ToolStripButton20, Me.ToolStripButton25})
        Me.ToolStrip5.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip5.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip5.Size = New System.Drawing.Size(203, 137)
        Me.ToolStrip5.TabIndex = 0
        Me.ToolStrip5.TabStop = True
        Me.ToolStrip5.Text = "ToolStrip5"
        Me.ToolStripButton34.Checked = True
        Me.ToolStripButton34.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton34.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton34.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton34.Image = CType(resources.GetObject("ToolStripButton34.Image"), System.Drawing.Image)
        Me.ToolStripButton34.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton34.Name = "ToolStripButton34"
        Me.ToolStripButton34.Size = New System.Drawing.Size(200, 20)
        Me.ToolStripButton34.Text = "&Dateiname anzeigen"
        Me.ToolStripButton34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton20.Checked = True
        Me.ToolStripButton20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton20.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton20.Image = CType(resources.GetObject("ToolStripButton20.Image"), System.Drawing.Image)
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(200, 20)
        Me.ToolStripButton20.Text = "&Gitter anzeigen"
        Me.ToolStripButton20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton25.Checked = True
        Me.ToolStripButton25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton25.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton25.Image = CType(resources.GetObject("ToolStripButton25.Image"), System.Drawing.Image)
        Me.ToolStripButton25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Size = New System.Drawing.Size(200, 20)
        Me.ToolStripButton25.Text = "&Statusleiste"
        Me.ToolStripButton25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.getKeys.Location = New System.Drawing.Point(-500, -500)
        Me.getKeys.Multiline = True
        Me.getKeys.Name = "getKeys"
        Me.getKeys.ShortcutsEnabled = False
        Me.getKeys.Size = New System.Drawing.Size(100, 20)
        Me.getKeys.TabIndex = 49
        Me.getKeys.TabStop = False
        Me.Timer11.Interval = 1
        Me.Line3container.Controls.Add(Me.Line3)
        Me.Line3container.Dock = System.Windows.Forms.DockStyle.Left
        Me.Line3container.Location = New System.Drawing.Point(0, 39)
        Me.Line3container.Name = "Line3container"
        Me.Line3container.Size = New System.Drawing.Size(2, 724)
        Me.Line3container.TabIndex = 50
        Me.Line3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line3.Location = New System.Drawing.Point(1, 0)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1, 724)
        Me.Line3.TabIndex = 0
        Me.Line4container.Controls.Add(Me.Line4)
        Me.Line4container.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line4container.Location = New System.Drawing.Point(1066, 39)
        Me.Line4container.Name = "Line4container"
        Me.Line4container.Size = New System.Drawing.Size(2, 724)
        Me.Line4container.TabIndex = 51
        Me.Line4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Line4.Location = New System.Drawing.Point(0, 0)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(1, 724)
        Me.Line4.TabIndex = 0
        Me.Timer15.Interval = 1000
        Me.Timer16.Interval = 150
        Me.bottomDist.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomDist.Location = New System.Drawing.Point(0, 789)
        Me.bottomDist.Name = "bottomDist"
        Me.bottomDist.Size = New System.Drawing.Size(1068, 1)
        Me.bottomDist.TabIndex = 52
        Me.bottomDist.Visible = False
        Me.Timer17.Interval = 20
        Me.Timer18.Interval = 750
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(1068, 790)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.LayoutMenu)
        Me.Controls.Add(Me.NavMenu)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.leftSpace)
        Me.Controls.Add(Me.getKeys)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ThreeD7)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line4container)
        Me.Controls.Add(Me.Line3container)
        Me.Controls.Add(Me.Nav)
        Me.Controls.Add(Me.Statusbar)
        Me.Controls.Add(Me.bottomDist)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(537, 51)
        Me.Name = "Form3"
        Me.Opacity = 0R
        Me.Text = "Operation Center Fotoverwaltung"
        Me.NavMenu.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        CType(Me.optionRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optionFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ContextMenuStrip5.ResumeLayout(False)
        Me.Nav.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Statusbar.ResumeLayout(False)
        CType(Me.P0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P75, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P78, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P80, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P83, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P85, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P86, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P87, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P89, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P91, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P92, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P94, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P95, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P96, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P97, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P98, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P99, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P102, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P103, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P104, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P105, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P106, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P107, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P108, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P109, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P110, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P112, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P113, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P114, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P115, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P116, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P117, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P118, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P119, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P120, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P121, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P122, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P123, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P124, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P125, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P126, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P128, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P129, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P130, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P131, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P132, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P133, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P134, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P135, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P136, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P137, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P138, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P139, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P140, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P141, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P142, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P143, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P144, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P145, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P146, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P147, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P148, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P149, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P150, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P151, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P152, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P153, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P154, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P155, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P156, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P157, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P158, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P159, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P160, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P161, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P162, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P163, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P164, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P165, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P166, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P167, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P168, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P169, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P170, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P171, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P172, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P173, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P174, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P175, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P176, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P177, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P178, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P179, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P180, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P181, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P182, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P183, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P184, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P185, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P186, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P187, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P188, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P189, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P190, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P191, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P192, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P193, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P194, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P195, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P196, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P197, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P198, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P199, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P127, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        CType(Me.hline35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutMenu.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.Line3container.ResumeLayout(False)
        Me.Line4container.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
