<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form41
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
        Me.listHTML = New System.Windows.Forms.ListBox()
        Me.listBlocked = New System.Windows.Forms.ListBox()
        Me.listDone = New System.Windows.Forms.ListBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'listHTML
        '
        Me.listHTML.FormattingEnabled = True
        Me.listHTML.Location = New System.Drawing.Point(0, 0)
        Me.listHTML.Size = New System.Drawing.Size(100, 95)
        Me.listHTML.Name = "listHTML"
        Me.listHTML.TabIndex = 0
        '
        'listBlocked
        '
        Me.listBlocked.FormattingEnabled = True
        Me.listBlocked.Location = New System.Drawing.Point(100, 0)
        Me.listBlocked.Size = New System.Drawing.Size(100, 95)
        Me.listBlocked.Name = "listBlocked"
        Me.listBlocked.TabIndex = 1
        '
        'listDone
        '
        Me.listDone.FormattingEnabled = True
        Me.listDone.Location = New System.Drawing.Point(200, 0)
        Me.listDone.Size = New System.Drawing.Size(100, 95)
        Me.listDone.Name = "listDone"
        Me.listDone.TabIndex = 2
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 100)
        Me.RichTextBox1.Size = New System.Drawing.Size(300, 100)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.TabIndex = 3
        '
        'Form41
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 200)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.listDone)
        Me.Controls.Add(Me.listBlocked)
        Me.Controls.Add(Me.listHTML)
        Me.ShowInTaskbar = False
        Me.Name = "Form41"
        Me.Text = "Form41"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents listHTML As System.Windows.Forms.ListBox
    Friend WithEvents listBlocked As System.Windows.Forms.ListBox
    Friend WithEvents listDone As System.Windows.Forms.ListBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
End Class
