<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.wordPics = New System.Windows.Forms.PictureBox()
        Me.oldClipboard = New System.Windows.Forms.PictureBox()
        CType(Me.wordPics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.oldClipboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 348)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(143, 89)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'wordPics
        '
        Me.wordPics.Location = New System.Drawing.Point(161, 348)
        Me.wordPics.Name = "wordPics"
        Me.wordPics.Size = New System.Drawing.Size(150, 89)
        Me.wordPics.TabIndex = 1
        Me.wordPics.TabStop = False
        Me.wordPics.Visible = False
        '
        'oldClipboard
        '
        Me.oldClipboard.Location = New System.Drawing.Point(317, 348)
        Me.oldClipboard.Name = "oldClipboard"
        Me.oldClipboard.Size = New System.Drawing.Size(150, 89)
        Me.oldClipboard.TabIndex = 2
        Me.oldClipboard.TabStop = False
        Me.oldClipboard.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(139, 94)
        Me.Controls.Add(Me.oldClipboard)
        Me.Controls.Add(Me.wordPics)
        Me.Controls.Add(Me.RichTextBox1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        CType(Me.wordPics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.oldClipboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents wordPics As System.Windows.Forms.PictureBox
    Friend WithEvents oldClipboard As System.Windows.Forms.PictureBox

End Class
