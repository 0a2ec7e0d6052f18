<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form41
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.listAll = New System.Windows.Forms.ListBox()
        Me.listBlocked = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 12)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'listAll
        '
        Me.listAll.FormattingEnabled = True
        Me.listAll.Location = New System.Drawing.Point(220, 12)
        Me.listAll.Name = "listAll"
        Me.listAll.Size = New System.Drawing.Size(120, 95)
        Me.listAll.TabIndex = 1
        '
        'listBlocked
        '
        Me.listBlocked.FormattingEnabled = True
        Me.listBlocked.Location = New System.Drawing.Point(350, 12)
        Me.listBlocked.Name = "listBlocked"
        Me.listBlocked.Size = New System.Drawing.Size(120, 95)
        Me.listBlocked.TabIndex = 2
        '
        'Form41
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 124)
        Me.ShowInTaskbar = False
        Me.Text = "Form41"
        Me.Controls.Add(Me.listBlocked)
        Me.Controls.Add(Me.listAll)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Name = "Form41"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents listAll As System.Windows.Forms.ListBox
    Friend WithEvents listBlocked As System.Windows.Forms.ListBox
End Class
