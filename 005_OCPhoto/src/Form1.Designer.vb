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

  'Hinweis: Die folgende Prozedur ist für den Windows Form Designer erforderlich.
  'Das Bearbeiten ist mit dem Windows Form Designer möglich.  
  'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
    Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
    Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
    Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.ShortkeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.Timer1 = New System.Windows.Forms.Timer()
    Me.MenuStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(19, 19)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(209, 13)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Von woher möchten Sie Fotos importieren?"
    '
    'LinkLabel1
    '
    Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel1.AutoSize = True
    Me.LinkLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel1.Location = New System.Drawing.Point(19, 43)
    Me.LinkLabel1.Name = "LinkLabel1"
    Me.LinkLabel1.Size = New System.Drawing.Size(121, 13)
    Me.LinkLabel1.TabIndex = 1
    Me.LinkLabel1.TabStop = True
    Me.LinkLabel1.Text = "Von einer Speicherkarte"
    Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    '
    'LinkLabel2
    '
    Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel2.AutoSize = True
    Me.LinkLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel2.Location = New System.Drawing.Point(19, 64)
    Me.LinkLabel2.Name = "LinkLabel2"
    Me.LinkLabel2.Size = New System.Drawing.Size(100, 13)
    Me.LinkLabel2.TabIndex = 2
    Me.LinkLabel2.TabStop = True
    Me.LinkLabel2.Text = "Von einer Webseite"
    Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    '
    'LinkLabel3
    '
    Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel3.AutoSize = True
    Me.LinkLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel3.Location = New System.Drawing.Point(19, 85)
    Me.LinkLabel3.Name = "LinkLabel3"
    Me.LinkLabel3.Size = New System.Drawing.Size(148, 13)
    Me.LinkLabel3.TabIndex = 3
    Me.LinkLabel3.TabStop = True
    Me.LinkLabel3.Text = "Einzelnes Foto von einer URL"
    Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    '
    'LinkLabel4
    '
    Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel4.AutoSize = True
    Me.LinkLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel4.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    Me.LinkLabel4.Location = New System.Drawing.Point(19, 115)
    Me.LinkLabel4.Name = "LinkLabel4"
    Me.LinkLabel4.Size = New System.Drawing.Size(59, 13)
    Me.LinkLabel4.TabIndex = 4
    Me.LinkLabel4.TabStop = True
    Me.LinkLabel4.Text = "Abbrechen"
    Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(216, Byte), Integer))
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShortkeyToolStripMenuItem})
    Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
    Me.MenuStrip1.TabIndex = 31
    Me.MenuStrip1.Text = "MenuStrip1"
    '
    'ShortkeyToolStripMenuItem
    '
    Me.ShortkeyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem})
    Me.ShortkeyToolStripMenuItem.Name = "ShortkeyToolStripMenuItem"
    Me.ShortkeyToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
    Me.ShortkeyToolStripMenuItem.Text = "shortkey"
    Me.ShortkeyToolStripMenuItem.Visible = False
    '
    'HelpToolStripMenuItem
    '
    Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
    Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
    Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
    Me.HelpToolStripMenuItem.Text = "Hilfe"
    '
    'Timer1
    '
    Me.Timer1.Interval = 1
    '
    'Form1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.CancelButton = Me.LinkLabel4
    Me.ClientSize = New System.Drawing.Size(254, 149)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Controls.Add(Me.LinkLabel4)
    Me.Controls.Add(Me.LinkLabel3)
    Me.Controls.Add(Me.LinkLabel2)
    Me.Controls.Add(Me.LinkLabel1)
    Me.Controls.Add(Me.Label1)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Form1"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Fotos importieren"
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
  Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
  Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
  Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
  Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
  Friend WithEvents ShortkeyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
