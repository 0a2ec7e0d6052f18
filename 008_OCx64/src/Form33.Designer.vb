<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form33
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form33))
        Me.Batt = New System.Windows.Forms.PictureBox()
        Me.Leinwand = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.closeButton = New System.Windows.Forms.PictureBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Line3 = New System.Windows.Forms.Panel()
        Me.Line4 = New System.Windows.Forms.Panel()
        Me.Line1 = New System.Windows.Forms.Panel()
        Me.Line2 = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EnergieoptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Batt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Leinwand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.closeButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Batt
        '
        Me.Batt.Image = CType(resources.GetObject("Batt.Image"), System.Drawing.Image)
        Me.Batt.Location = New System.Drawing.Point(599, 391)
        Me.Batt.Name = "Batt"
        Me.Batt.Size = New System.Drawing.Size(326, 374)
        Me.Batt.TabIndex = 3
        Me.Batt.TabStop = False
        Me.Batt.Visible = False
        '
        'Leinwand
        '
        Me.Leinwand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Leinwand.Location = New System.Drawing.Point(46, 8)
        Me.Leinwand.Name = "Leinwand"
        Me.Leinwand.Size = New System.Drawing.Size(84, 106)
        Me.Leinwand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Leinwand.TabIndex = 4
        Me.Leinwand.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(1, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 32)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'closeButton
        '
        Me.closeButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.closeButton.Location = New System.Drawing.Point(147, 8)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(18, 18)
        Me.closeButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.closeButton.TabIndex = 6
        Me.closeButton.TabStop = False
        '
        'Timer2
        '
        '
        'Line3
        '
        Me.Line3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Line3.Location = New System.Drawing.Point(0, 0)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1, 152)
        Me.Line3.TabIndex = 7
        '
        'Line4
        '
        Me.Line4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Line4.Location = New System.Drawing.Point(173, 0)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(1, 152)
        Me.Line4.TabIndex = 8
        '
        'Line1
        '
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line1.Location = New System.Drawing.Point(1, 0)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(172, 1)
        Me.Line1.TabIndex = 9
        '
        'Line2
        '
        Me.Line2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line2.Location = New System.Drawing.Point(1, 151)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(172, 1)
        Me.Line2.TabIndex = 10
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnergieoptionenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 28)
        '
        'EnergieoptionenToolStripMenuItem
        '
        Me.EnergieoptionenToolStripMenuItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.EnergieoptionenToolStripMenuItem.Name = "EnergieoptionenToolStripMenuItem"
        Me.EnergieoptionenToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.EnergieoptionenToolStripMenuItem.Text = "&Energieoptionen"
        '
        'Timer3
        '
        Me.Timer3.Interval = 4000
        '
        'Form33
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(174, 152)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ControlBox = False
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Line4)
        Me.Controls.Add(Me.Line3)
        Me.Controls.Add(Me.closeButton)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Leinwand)
        Me.Controls.Add(Me.Batt)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form33"
        Me.Opacity = 0.95R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        CType(Me.Batt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Leinwand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.closeButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Batt As System.Windows.Forms.PictureBox
    Friend WithEvents Leinwand As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents closeButton As System.Windows.Forms.PictureBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Line3 As System.Windows.Forms.Panel
    Friend WithEvents Line4 As System.Windows.Forms.Panel
    Friend WithEvents Line1 As System.Windows.Forms.Panel
    Friend WithEvents Line2 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Timer3 As Timer
    Friend WithEvents EnergieoptionenToolStripMenuItem As ToolStripMenuItem
End Class
