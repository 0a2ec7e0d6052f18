<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Me.tabstopDPIMeasure = New System.Windows.Forms.Panel()
        Me.lang = New System.Windows.Forms.Label()
        Me.indentMeasure = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'tabstopDPIMeasure
        '
        Me.tabstopDPIMeasure.Location = New System.Drawing.Point(18, 23)
        Me.tabstopDPIMeasure.Name = "tabstopDPIMeasure"
        Me.tabstopDPIMeasure.Size = New System.Drawing.Size(165, 10)
        Me.tabstopDPIMeasure.TabIndex = 0
        '
        'lang
        '
        Me.lang.AutoSize = True
        Me.lang.Location = New System.Drawing.Point(15, 48)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(13, 13)
        Me.lang.TabIndex = 5
        Me.lang.Text = "0"
        Me.lang.Visible = False
        '
        'indentMeasure
        '
        Me.indentMeasure.Location = New System.Drawing.Point(98, 88)
        Me.indentMeasure.Name = "indentMeasure"
        Me.indentMeasure.Size = New System.Drawing.Size(20, 20)
        Me.indentMeasure.TabIndex = 6
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.indentMeasure)
        Me.Controls.Add(Me.lang)
        Me.Controls.Add(Me.tabstopDPIMeasure)
        Me.Name = "Form3"
        Me.Text = "Res"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabstopDPIMeasure As Panel
    Friend WithEvents lang As Label
    Friend WithEvents indentMeasure As Panel
End Class
