<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form63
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.quit = New System.Windows.Forms.Label()
        Me.border_r = New System.Windows.Forms.PictureBox()
        Me.border_l = New System.Windows.Forms.PictureBox()
        Me.border_t = New System.Windows.Forms.PictureBox()
        Me.border_b = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.border_r,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.border_l,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.border_t,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.border_b,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(24, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 44)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Die Dia-Schau"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"wird beendet"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.LinkLabel1.AutoSize = true
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!)
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(30, 132)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(117, 15)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = true
        Me.LinkLabel1.Text = "Doch nicht beenden"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(255,Byte),Integer))
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'quit
        '
        Me.quit.AutoSize = true
        Me.quit.Location = New System.Drawing.Point(-500, -500)
        Me.quit.Name = "quit"
        Me.quit.Size = New System.Drawing.Size(13, 13)
        Me.quit.TabIndex = 2
        Me.quit.Text = "1"
        Me.quit.Visible = false
        '
        'border_r
        '
        Me.border_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(124,Byte),Integer), CType(CType(124,Byte),Integer), CType(CType(124,Byte),Integer))
        Me.border_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.border_r.Location = New System.Drawing.Point(179, 1)
        Me.border_r.Name = "border_r"
        Me.border_r.Size = New System.Drawing.Size(1, 159)
        Me.border_r.TabIndex = 80
        Me.border_r.TabStop = false
        '
        'border_l
        '
        Me.border_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(124,Byte),Integer), CType(CType(124,Byte),Integer), CType(CType(124,Byte),Integer))
        Me.border_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.border_l.Location = New System.Drawing.Point(0, 1)
        Me.border_l.Name = "border_l"
        Me.border_l.Size = New System.Drawing.Size(1, 159)
        Me.border_l.TabIndex = 79
        Me.border_l.TabStop = false
        '
        'border_t
        '
        Me.border_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(124,Byte),Integer), CType(CType(124,Byte),Integer), CType(CType(124,Byte),Integer))
        Me.border_t.Dock = System.Windows.Forms.DockStyle.Top
        Me.border_t.Location = New System.Drawing.Point(0, 0)
        Me.border_t.Name = "border_t"
        Me.border_t.Size = New System.Drawing.Size(180, 1)
        Me.border_t.TabIndex = 78
        Me.border_t.TabStop = false
        '
        'border_b
        '
        Me.border_b.BackColor = System.Drawing.Color.FromArgb(CType(CType(124,Byte),Integer), CType(CType(124,Byte),Integer), CType(CType(124,Byte),Integer))
        Me.border_b.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.border_b.Location = New System.Drawing.Point(0, 160)
        Me.border_b.Name = "border_b"
        Me.border_b.Size = New System.Drawing.Size(180, 1)
        Me.border_b.TabIndex = 77
        Me.border_b.TabStop = false
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-500, -500)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 20)
        Me.Button1.TabIndex = 0
        Me.Button1.UseVisualStyleBackColor = true
        '
        'Timer2
        '
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(24, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 40)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "3"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(12, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 41)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Eingabetaste drücken,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"um sofort zu beenden"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Form63
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.CancelButton = Me.LinkLabel1
        Me.ClientSize = New System.Drawing.Size(180, 161)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.border_r)
        Me.Controls.Add(Me.border_l)
        Me.Controls.Add(Me.border_t)
        Me.Controls.Add(Me.border_b)
        Me.Controls.Add(Me.quit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.DoubleBuffered = true
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form63"
        Me.Opacity = 0.97R
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = true
        CType(Me.border_r,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.border_l,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.border_t,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.border_b,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents quit As System.Windows.Forms.Label
    Friend WithEvents border_r As System.Windows.Forms.PictureBox
    Friend WithEvents border_l As System.Windows.Forms.PictureBox
    Friend WithEvents border_t As System.Windows.Forms.PictureBox
    Friend WithEvents border_b As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
