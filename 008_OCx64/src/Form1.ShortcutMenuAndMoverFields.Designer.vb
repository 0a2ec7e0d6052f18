Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Mover_Tb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_Bb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_Lb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_Rb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_BL2b As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_TL2b As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_BR2b As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_TR2b As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_TRb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_TLb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_BLb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_BRb As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton33 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton34 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton35 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Timer17 As System.Windows.Forms.Timer
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FotoverwaltungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer18 As System.Windows.Forms.Timer
    Friend WithEvents sizeNotice As System.Windows.Forms.Label
    Friend WithEvents Timer19 As System.Windows.Forms.Timer
    Friend WithEvents Line10 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaufwerkWechselnLinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaufwerkWechselnRechtsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrganisierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenUndParameterÜbergebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents networkNoticePanel As System.Windows.Forms.Panel
    Friend WithEvents networkLink As System.Windows.Forms.Label
    Friend WithEvents Jahreszahl As System.Windows.Forms.Label
    Friend WithEvents SecondMonitorSymbolDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents Timer20 As System.Windows.Forms.Timer
    Friend WithEvents taskSel4 As System.Windows.Forms.Label
End Class
