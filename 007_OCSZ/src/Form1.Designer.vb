<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.WeltzeitANC = New System.Windows.Forms.Label()
        Me.WeltzeitLAN = New System.Windows.Forms.Label()
        Me.WeltzeitNYC = New System.Windows.Forms.Label()
        Me.WeltzeitRIO = New System.Windows.Forms.Label()
        Me.WeltzeitLND = New System.Windows.Forms.Label()
        Me.WeltzeitKAP = New System.Windows.Forms.Label()
        Me.WeltzeitMOS = New System.Windows.Forms.Label()
        Me.WeltzeitPEK = New System.Windows.Forms.Label()
        Me.WeltzeitSYD = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lang = New System.Windows.Forms.Label()
        Me.mirror = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel1.Controls.Add(Me.WeltzeitANC)
        Me.FlowLayoutPanel1.Controls.Add(Me.WeltzeitLAN)
        Me.FlowLayoutPanel1.Controls.Add(Me.WeltzeitNYC)
        Me.FlowLayoutPanel1.Controls.Add(Me.WeltzeitRIO)
        Me.FlowLayoutPanel1.Controls.Add(Me.WeltzeitLND)
        Me.FlowLayoutPanel1.Controls.Add(Me.WeltzeitKAP)
        Me.FlowLayoutPanel1.Controls.Add(Me.WeltzeitMOS)
        Me.FlowLayoutPanel1.Controls.Add(Me.WeltzeitPEK)
        Me.FlowLayoutPanel1.Controls.Add(Me.WeltzeitSYD)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel1.Controls.Add(Me.LinkLabel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.LinkLabel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.lang)
        Me.FlowLayoutPanel1.Controls.Add(Me.mirror)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(3)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(308, 520)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel2.Controls.Add(Me.Button2)
        Me.FlowLayoutPanel2.Controls.Add(Me.Button3)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(6, 6)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(294, 29)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Dokumente"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(101, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&Lesezeichen"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(199, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(92, 23)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "&Einstellungen"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(76, 59)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(70, 3, 3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(150, 150)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'WeltzeitANC
        '
        Me.WeltzeitANC.Location = New System.Drawing.Point(6, 212)
        Me.WeltzeitANC.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.WeltzeitANC.Name = "WeltzeitANC"
        Me.WeltzeitANC.Size = New System.Drawing.Size(290, 16)
        Me.WeltzeitANC.TabIndex = 3
        Me.WeltzeitANC.Visible = False
        '
        'WeltzeitLAN
        '
        Me.WeltzeitLAN.Location = New System.Drawing.Point(6, 228)
        Me.WeltzeitLAN.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.WeltzeitLAN.Name = "WeltzeitLAN"
        Me.WeltzeitLAN.Size = New System.Drawing.Size(290, 16)
        Me.WeltzeitLAN.TabIndex = 4
        Me.WeltzeitLAN.Visible = False
        '
        'WeltzeitNYC
        '
        Me.WeltzeitNYC.Location = New System.Drawing.Point(6, 244)
        Me.WeltzeitNYC.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.WeltzeitNYC.Name = "WeltzeitNYC"
        Me.WeltzeitNYC.Size = New System.Drawing.Size(290, 16)
        Me.WeltzeitNYC.TabIndex = 5
        Me.WeltzeitNYC.Visible = False
        '
        'WeltzeitRIO
        '
        Me.WeltzeitRIO.Location = New System.Drawing.Point(6, 260)
        Me.WeltzeitRIO.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.WeltzeitRIO.Name = "WeltzeitRIO"
        Me.WeltzeitRIO.Size = New System.Drawing.Size(290, 16)
        Me.WeltzeitRIO.TabIndex = 6
        Me.WeltzeitRIO.Visible = False
        '
        'WeltzeitLND
        '
        Me.WeltzeitLND.Location = New System.Drawing.Point(6, 276)
        Me.WeltzeitLND.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.WeltzeitLND.Name = "WeltzeitLND"
        Me.WeltzeitLND.Size = New System.Drawing.Size(290, 16)
        Me.WeltzeitLND.TabIndex = 7
        Me.WeltzeitLND.Visible = False
        '
        'WeltzeitKAP
        '
        Me.WeltzeitKAP.Location = New System.Drawing.Point(6, 292)
        Me.WeltzeitKAP.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.WeltzeitKAP.Name = "WeltzeitKAP"
        Me.WeltzeitKAP.Size = New System.Drawing.Size(290, 16)
        Me.WeltzeitKAP.TabIndex = 8
        Me.WeltzeitKAP.Visible = False
        '
        'WeltzeitMOS
        '
        Me.WeltzeitMOS.Location = New System.Drawing.Point(6, 308)
        Me.WeltzeitMOS.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.WeltzeitMOS.Name = "WeltzeitMOS"
        Me.WeltzeitMOS.Size = New System.Drawing.Size(290, 16)
        Me.WeltzeitMOS.TabIndex = 9
        Me.WeltzeitMOS.Visible = False
        '
        'WeltzeitPEK
        '
        Me.WeltzeitPEK.Location = New System.Drawing.Point(6, 324)
        Me.WeltzeitPEK.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.WeltzeitPEK.Name = "WeltzeitPEK"
        Me.WeltzeitPEK.Size = New System.Drawing.Size(290, 16)
        Me.WeltzeitPEK.TabIndex = 10
        Me.WeltzeitPEK.Visible = False
        '
        'WeltzeitSYD
        '
        Me.WeltzeitSYD.Location = New System.Drawing.Point(6, 340)
        Me.WeltzeitSYD.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.WeltzeitSYD.Name = "WeltzeitSYD"
        Me.WeltzeitSYD.Size = New System.Drawing.Size(290, 16)
        Me.WeltzeitSYD.TabIndex = 11
        Me.WeltzeitSYD.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(6, 359)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(290, 145)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 507)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(290, 18)
        Me.Label2.TabIndex = 13
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Location = New System.Drawing.Point(6, 528)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(290, 32)
        Me.LinkLabel2.TabIndex = 14
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 563)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(290, 32)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Visible = False
        '
        'lang
        '
        Me.lang.AutoSize = True
        Me.lang.Location = New System.Drawing.Point(6, 598)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(0, 13)
        Me.lang.TabIndex = 16
        Me.lang.Visible = False
        '
        'mirror
        '
        Me.mirror.AutoSize = True
        Me.mirror.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mirror.Location = New System.Drawing.Point(6, 614)
        Me.mirror.Name = "mirror"
        Me.mirror.Size = New System.Drawing.Size(0, 16)
        Me.mirror.TabIndex = 17
        Me.mirror.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 5000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 900000
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'Timer6
        '
        Me.Timer6.Enabled = True
        Me.Timer6.Interval = 10000
        '
        'Timer7
        '
        Me.Timer7.Enabled = True
        Me.Timer7.Interval = 60000
        '
        'Timer8
        '
        Me.Timer8.Enabled = True
        Me.Timer8.Interval = 600000
        '
        'Timer9
        '
        Me.Timer9.Interval = 10000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(308, 520)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Schnellzugriff"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents WeltzeitANC As Label
    Friend WithEvents WeltzeitLAN As Label
    Friend WithEvents WeltzeitNYC As Label
    Friend WithEvents WeltzeitRIO As Label
    Friend WithEvents WeltzeitLND As Label
    Friend WithEvents WeltzeitKAP As Label
    Friend WithEvents WeltzeitMOS As Label
    Friend WithEvents WeltzeitPEK As Label
    Friend WithEvents WeltzeitSYD As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents lang As Label
    Friend WithEvents mirror As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents Timer3 As Timer
    Friend WithEvents Timer4 As Timer
    Friend WithEvents Timer5 As Timer
    Friend WithEvents Timer6 As Timer
    Friend WithEvents Timer7 As Timer
    Friend WithEvents Timer8 As Timer
    Friend WithEvents Timer9 As Timer
End Class
