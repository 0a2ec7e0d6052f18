<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form30
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Border_top = New System.Windows.Forms.PictureBox()
        Me.Border_bottom = New System.Windows.Forms.PictureBox()
        Me.Border_left = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Border_right = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.Border_top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Border_bottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Border_left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Border_right, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Timer2
        '
        Me.Timer2.Interval = 30
        '
        'Border_top
        '
        Me.Border_top.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.Border_top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Border_top.Location = New System.Drawing.Point(0, 0)
        Me.Border_top.Name = "Border_top"
        Me.Border_top.Size = New System.Drawing.Size(280, 2)
        Me.Border_top.TabIndex = 2
        Me.Border_top.TabStop = False
        '
        'Border_bottom
        '
        Me.Border_bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.Border_bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Border_bottom.Location = New System.Drawing.Point(0, 538)
        Me.Border_bottom.Name = "Border_bottom"
        Me.Border_bottom.Size = New System.Drawing.Size(280, 2)
        Me.Border_bottom.TabIndex = 3
        Me.Border_bottom.TabStop = False
        '
        'Border_left
        '
        Me.Border_left.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.Border_left.Dock = System.Windows.Forms.DockStyle.Left
        Me.Border_left.Location = New System.Drawing.Point(0, 2)
        Me.Border_left.Name = "Border_left"
        Me.Border_left.Size = New System.Drawing.Size(2, 536)
        Me.Border_left.TabIndex = 4
        Me.Border_left.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(255, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 511)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Die Anwendung wird gestartet..."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Border_right
        '
        Me.Border_right.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.Border_right.Dock = System.Windows.Forms.DockStyle.Right
        Me.Border_right.Location = New System.Drawing.Point(278, 2)
        Me.Border_right.Name = "Border_right"
        Me.Border_right.Size = New System.Drawing.Size(2, 536)
        Me.Border_right.TabIndex = 5
        Me.Border_right.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(-5, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "OPERATION CENTER"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form30
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(280, 540)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Border_right)
        Me.Controls.Add(Me.Border_left)
        Me.Controls.Add(Me.Border_bottom)
        Me.Controls.Add(Me.Border_top)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form30"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.Border_top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Border_bottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Border_left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Border_right, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents Border_top As PictureBox
    Friend WithEvents Border_bottom As PictureBox
    Friend WithEvents Border_left As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Border_right As PictureBox
    Friend WithEvents Label1 As Label
End Class
