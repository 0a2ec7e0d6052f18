<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form29

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InDieZwischenablageKopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.focusPanel = New System.Windows.Forms.Panel()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Line1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Line2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Line3 = New System.Windows.Forms.Panel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Line5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Line4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Dateiname = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.tempField = New System.Windows.Forms.PictureBox()
        Me.buttonSize = New System.Windows.Forms.PictureBox()
        Me.minSize = New System.Windows.Forms.Panel()
        Me.dpiMeasure = New System.Windows.Forms.Panel()
        Me.panel1DPI = New System.Windows.Forms.PictureBox()
        Me.dpiMargin = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tempField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.buttonSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panel1DPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dpiMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem, Me.SaveToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(-1000, -1000)
        Me.MenuStrip1.Size = New System.Drawing.Size(200, 24)
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.CloseToolStripMenuItem.Text = "Schließen"
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Text = "Speichern"
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem.Text = "Hilfe"
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InDieZwischenablageKopierenToolStripMenuItem})
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(230, 26)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'InDieZwischenablageKopierenToolStripMenuItem
        '
        Me.InDieZwischenablageKopierenToolStripMenuItem.Text = "In die Zwischenablage &kopieren"
        Me.InDieZwischenablageKopierenToolStripMenuItem.Name = "InDieZwischenablageKopierenToolStripMenuItem"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.PictureBox1)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Size = New System.Drawing.Size(740, 640)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.TabIndex = 6
        '
        'PictureBox1
        '
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabIndex = 7
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.focusPanel)
        Me.Panel10.Controls.Add(Me.Button12)
        Me.Panel10.Controls.Add(Me.Button13)
        Me.Panel10.Controls.Add(Me.Button11)
        Me.Panel10.Controls.Add(Me.ListBox1)
        Me.Panel10.Controls.Add(Me.Line1)
        Me.Panel10.Controls.Add(Me.Label1)
        Me.Panel10.Controls.Add(Me.TrackBar1)
        Me.Panel10.Controls.Add(Me.Label2)
        Me.Panel10.Controls.Add(Me.TrackBar2)
        Me.Panel10.Controls.Add(Me.Line2)
        Me.Panel10.Controls.Add(Me.Label5)
        Me.Panel10.Controls.Add(Me.Button6)
        Me.Panel10.Controls.Add(Me.Button7)
        Me.Panel10.Controls.Add(Me.Button10)
        Me.Panel10.Controls.Add(Me.Line3)
        Me.Panel10.Controls.Add(Me.LinkLabel4)
        Me.Panel10.Controls.Add(Me.LinkLabel1)
        Me.Panel10.Controls.Add(Me.Line5)
        Me.Panel10.Controls.Add(Me.Panel1)
        Me.Panel10.Controls.Add(Me.ProgressBar1)
        Me.Panel10.Controls.Add(Me.Label9)
        Me.Panel10.Controls.Add(Me.Button16)
        Me.Panel10.Controls.Add(Me.Button9)
        Me.Panel10.Controls.Add(Me.Button3)
        Me.Panel10.Controls.Add(Me.Line4)
        Me.Panel10.Controls.Add(Me.Panel3)
        Me.Panel10.Controls.Add(Me.Panel9)
        Me.Panel10.Controls.Add(Me.Panel12)
        Me.Panel10.Controls.Add(Me.Dateiname)
        Me.Panel10.Controls.Add(Me.PictureBox2)
        Me.Panel10.Controls.Add(Me.PictureBox3)
        Me.Panel10.Controls.Add(Me.tempField)
        Me.Panel10.Controls.Add(Me.buttonSize)
        Me.Panel10.Controls.Add(Me.minSize)
        Me.Panel10.Controls.Add(Me.dpiMeasure)
        Me.Panel10.Controls.Add(Me.panel1DPI)
        Me.Panel10.Controls.Add(Me.dpiMargin)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel10.AutoScroll = True
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.Panel10.Location = New System.Drawing.Point(740, 0)
        Me.Panel10.Size = New System.Drawing.Size(260, 640)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.TabIndex = 8
        '
        'focusPanel
        '
        Me.focusPanel.Location = New System.Drawing.Point(0, 0)
        Me.focusPanel.Size = New System.Drawing.Size(1, 1)
        Me.focusPanel.Name = "focusPanel"
        Me.focusPanel.TabIndex = 9
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(10, 10)
        Me.Button12.Size = New System.Drawing.Size(76, 25)
        Me.Button12.Text = "Farben"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Name = "Button12"
        Me.Button12.TabIndex = 10
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(90, 10)
        Me.Button13.Size = New System.Drawing.Size(76, 25)
        Me.Button13.Text = "Effekte"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Name = "Button13"
        Me.Button13.TabIndex = 11
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(170, 10)
        Me.Button11.Size = New System.Drawing.Size(76, 25)
        Me.Button11.Text = "Spiegeln"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 12
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Location = New System.Drawing.Point(10, 40)
        Me.ListBox1.Size = New System.Drawing.Size(236, 150)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.TabIndex = 13
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(10, 198)
        Me.Line1.Size = New System.Drawing.Size(236, 1)
        Me.Line1.Name = "Line1"
        Me.Line1.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 206)
        Me.Label1.Text = "Helligkeit"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 15
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(10, 222)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Minimum = -100
        Me.TrackBar1.Size = New System.Drawing.Size(236, 45)
        Me.TrackBar1.TickFrequency = 20
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 266)
        Me.Label2.Text = "Kontrast"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 17
        '
        'TrackBar2
        '
        Me.TrackBar2.Location = New System.Drawing.Point(10, 282)
        Me.TrackBar2.Maximum = 80
        Me.TrackBar2.Minimum = -80
        Me.TrackBar2.Size = New System.Drawing.Size(236, 45)
        Me.TrackBar2.TickFrequency = 20
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.TabIndex = 18
        '
        'Line2
        '
        Me.Line2.Location = New System.Drawing.Point(10, 330)
        Me.Line2.Size = New System.Drawing.Size(236, 1)
        Me.Line2.Name = "Line2"
        Me.Line2.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 338)
        Me.Label5.Text = "Drehen"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 20
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(10, 356)
        Me.Button6.Size = New System.Drawing.Size(40, 25)
        Me.Button6.Text = "↺"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 21
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(54, 356)
        Me.Button7.Size = New System.Drawing.Size(40, 25)
        Me.Button7.Text = "↻"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 22
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(98, 356)
        Me.Button10.Size = New System.Drawing.Size(40, 25)
        Me.Button10.Text = "180°"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Name = "Button10"
        Me.Button10.TabIndex = 23
        '
        'Line3
        '
        Me.Line3.Location = New System.Drawing.Point(10, 390)
        Me.Line3.Size = New System.Drawing.Size(236, 1)
        Me.Line3.Name = "Line3"
        Me.Line3.TabIndex = 24
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(10, 398)
        Me.LinkLabel4.Text = "Bild zuschneiden"
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.TabIndex = 25
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(10, 420)
        Me.LinkLabel1.Text = "Korrekturstempel"
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabIndex = 26
        '
        'Line5
        '
        Me.Line5.Location = New System.Drawing.Point(10, 444)
        Me.Line5.Size = New System.Drawing.Size(236, 1)
        Me.Line5.Name = "Line5"
        Me.Line5.TabIndex = 27
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(10, 450)
        Me.Panel1.Size = New System.Drawing.Size(236, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Text = "Vorschau"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 29
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 16)
        Me.Label6.Size = New System.Drawing.Size(236, 30)
        Me.Label6.Text = "Dies ist eine Vorschau. ""Anwenden"" übernimmt die Änderung in hoher Qualität."
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 30
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 52)
        Me.Button1.Size = New System.Drawing.Size(110, 25)
        Me.Button1.Text = "Anwenden"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 31
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(120, 52)
        Me.Button2.Size = New System.Drawing.Size(110, 25)
        Me.Button2.Text = "Abbrechen"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 32
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 546)
        Me.ProgressBar1.Size = New System.Drawing.Size(236, 12)
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.TabIndex = 33
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 562)
        Me.Label9.Size = New System.Drawing.Size(236, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 34
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(10, 598)
        Me.Button16.Size = New System.Drawing.Size(110, 25)
        Me.Button16.Text = "Speichern unter..."
        Me.Button16.UseVisualStyleBackColor = True
        Me.Button16.Name = "Button16"
        Me.Button16.TabIndex = 35
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(136, 598)
        Me.Button9.Size = New System.Drawing.Size(110, 25)
        Me.Button9.Text = "Schließen"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 36
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(-100, -100)
        Me.Button3.Size = New System.Drawing.Size(1, 1)
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 37
        '
        'Line4
        '
        Me.Line4.Location = New System.Drawing.Point(0, 0)
        Me.Line4.Size = New System.Drawing.Size(1, 640)
        Me.Line4.Name = "Line4"
        Me.Line4.TabIndex = 38
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Size = New System.Drawing.Size(1, 1)
        Me.Panel3.Visible = False
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 39
        '
        'Panel9
        '
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Size = New System.Drawing.Size(1, 1)
        Me.Panel9.Visible = False
        Me.Panel9.Name = "Panel9"
        Me.Panel9.TabIndex = 40
        '
        'Panel12
        '
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Size = New System.Drawing.Size(1, 1)
        Me.Panel12.Visible = False
        Me.Panel12.Name = "Panel12"
        Me.Panel12.TabIndex = 41
        '
        'Dateiname
        '
        Me.Dateiname.AutoSize = True
        Me.Dateiname.Location = New System.Drawing.Point(0, 0)
        Me.Dateiname.Visible = False
        Me.Dateiname.Name = "Dateiname"
        Me.Dateiname.TabIndex = 42
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox2.Visible = False
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabIndex = 43
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox3.Visible = False
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabIndex = 44
        '
        'tempField
        '
        Me.tempField.Location = New System.Drawing.Point(0, 0)
        Me.tempField.Size = New System.Drawing.Size(1, 1)
        Me.tempField.Visible = False
        Me.tempField.Name = "tempField"
        Me.tempField.TabIndex = 45
        '
        'buttonSize
        '
        Me.buttonSize.Location = New System.Drawing.Point(0, 0)
        Me.buttonSize.Size = New System.Drawing.Size(90, 25)
        Me.buttonSize.Visible = False
        Me.buttonSize.Name = "buttonSize"
        Me.buttonSize.TabIndex = 46
        '
        'minSize
        '
        Me.minSize.Location = New System.Drawing.Point(0, 0)
        Me.minSize.Size = New System.Drawing.Size(560, 300)
        Me.minSize.Visible = False
        Me.minSize.Name = "minSize"
        Me.minSize.TabIndex = 47
        '
        'dpiMeasure
        '
        Me.dpiMeasure.Location = New System.Drawing.Point(0, 0)
        Me.dpiMeasure.Size = New System.Drawing.Size(17, 17)
        Me.dpiMeasure.Visible = False
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.TabIndex = 48
        '
        'panel1DPI
        '
        Me.panel1DPI.Location = New System.Drawing.Point(0, 0)
        Me.panel1DPI.Size = New System.Drawing.Size(400, 200)
        Me.panel1DPI.Visible = False
        Me.panel1DPI.Name = "panel1DPI"
        Me.panel1DPI.TabIndex = 49
        '
        'dpiMargin
        '
        Me.dpiMargin.Location = New System.Drawing.Point(0, 0)
        Me.dpiMargin.Size = New System.Drawing.Size(12, 12)
        Me.dpiMargin.Visible = False
        Me.dpiMargin.Name = "dpiMargin"
        Me.dpiMargin.TabIndex = 50
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'Timer2
        '
        Me.Timer2.Interval = 10
        '
        'Timer3
        '
        Me.Timer3.Interval = 200
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 10
        '
        'Timer6
        '
        Me.Timer6.Interval = 10
        '
        'SaveFileDialog1
        '
        '
        'Form29
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Name = "Form29"
        Me.Text = "Bearbeiten"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tempField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.buttonSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panel1DPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dpiMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
