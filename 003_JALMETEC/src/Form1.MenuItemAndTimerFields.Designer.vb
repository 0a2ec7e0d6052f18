Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents OrdnerToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents NeueinlesenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Timer6 As Timer
    Friend WithEvents Timer7 As Timer
    Friend WithEvents ToolStripMenuItem6 As ToolStripSeparator
    Friend WithEvents VereinfachteAuswahlToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripSeparator
    Friend WithEvents VereinfachteAuswahlToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TestenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents Line3 As Panel
    Friend WithEvents Line4 As Panel
    Friend WithEvents Timer9 As Timer
    Friend WithEvents ToolStripMenuItem8 As ToolStripSeparator
    Friend WithEvents NeuEinlesenToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripSeparator
    Friend WithEvents NeuEinlesenToolStripMenuItem3 As ToolStripMenuItem
End Class
