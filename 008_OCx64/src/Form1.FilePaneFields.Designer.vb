Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Dateisystem As System.Windows.Forms.Panel
    Friend WithEvents Vorschau As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Dateifenster1 As System.Windows.Forms.Panel
    Friend WithEvents Nav As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rightContainer As System.Windows.Forms.Panel
    Friend WithEvents Dateifenster2 As System.Windows.Forms.Panel
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents HeaderTitle1 As System.Windows.Forms.Label
    Friend WithEvents HeaderTitle2 As System.Windows.Forms.Label
    Friend WithEvents Header_Buffer_1 As System.Windows.Forms.Panel
    Friend WithEvents Header_Buffer_2 As System.Windows.Forms.Panel
    Friend WithEvents NavContainer As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents NavCDrv0 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv7 As System.Windows.Forms.ToolStripButton
End Class
