<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Me.TempField = New System.Windows.Forms.Label()
        Me.Action = New System.Windows.Forms.Label()
        Me.PreChecker = New System.Windows.Forms.PictureBox()
        Me.MaxSizeY = New System.Windows.Forms.TextBox()
        Me.MaxSizeX = New System.Windows.Forms.TextBox()
        Me.MinSizeY = New System.Windows.Forms.TextBox()
        Me.MinSizeX = New System.Windows.Forms.TextBox()
        Me.SelColor = New System.Windows.Forms.PictureBox()
        Me.TempDirCopy = New System.Windows.Forms.Label()
        Me.GoOn = New System.Windows.Forms.Label()
        Me.CancelSearch = New System.Windows.Forms.Label()
        Me.Volltextsuchfeld = New System.Windows.Forms.RichTextBox()
        Me.ConversionField = New System.Windows.Forms.TextBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.dirPath = New System.Windows.Forms.TextBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.txtSearchSpec = New System.Windows.Forms.TextBox()
        Me.lstFoundFiles = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SecurityField = New System.Windows.Forms.TextBox()
        Me.addFilesizes = New System.Windows.Forms.Label()
        CType(Me.PreChecker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TempField
        '
        Me.TempField.AutoSize = True
        Me.TempField.Location = New System.Drawing.Point(122, 213)
        Me.TempField.Name = "TempField"
        Me.TempField.Size = New System.Drawing.Size(0, 13)
        Me.TempField.TabIndex = 124
        '
        'Action
        '
        Me.Action.AutoSize = True
        Me.Action.Location = New System.Drawing.Point(157, 215)
        Me.Action.Name = "Action"
        Me.Action.Size = New System.Drawing.Size(0, 13)
        Me.Action.TabIndex = 123
        '
        'PreChecker
        '
        Me.PreChecker.Location = New System.Drawing.Point(473, 211)
        Me.PreChecker.Name = "PreChecker"
        Me.PreChecker.Size = New System.Drawing.Size(67, 46)
        Me.PreChecker.TabIndex = 122
        Me.PreChecker.TabStop = False
        '
        'MaxSizeY
        '
        Me.MaxSizeY.Location = New System.Drawing.Point(406, 237)
        Me.MaxSizeY.MaxLength = 5
        Me.MaxSizeY.Name = "MaxSizeY"
        Me.MaxSizeY.Size = New System.Drawing.Size(60, 20)
        Me.MaxSizeY.TabIndex = 121
        '
        'MaxSizeX
        '
        Me.MaxSizeX.Location = New System.Drawing.Point(330, 237)
        Me.MaxSizeX.MaxLength = 5
        Me.MaxSizeX.Name = "MaxSizeX"
        Me.MaxSizeX.Size = New System.Drawing.Size(60, 20)
        Me.MaxSizeX.TabIndex = 120
        '
        'MinSizeY
        '
        Me.MinSizeY.Location = New System.Drawing.Point(406, 211)
        Me.MinSizeY.MaxLength = 5
        Me.MinSizeY.Name = "MinSizeY"
        Me.MinSizeY.Size = New System.Drawing.Size(60, 20)
        Me.MinSizeY.TabIndex = 119
        '
        'MinSizeX
        '
        Me.MinSizeX.Location = New System.Drawing.Point(330, 211)
        Me.MinSizeX.MaxLength = 5
        Me.MinSizeX.Name = "MinSizeX"
        Me.MinSizeX.Size = New System.Drawing.Size(60, 20)
        Me.MinSizeX.TabIndex = 118
        '
        'SelColor
        '
        Me.SelColor.Location = New System.Drawing.Point(285, 211)
        Me.SelColor.Name = "SelColor"
        Me.SelColor.Size = New System.Drawing.Size(20, 17)
        Me.SelColor.TabIndex = 117
        Me.SelColor.TabStop = False
        Me.SelColor.Visible = False
        '
        'TempDirCopy
        '
        Me.TempDirCopy.AutoSize = True
        Me.TempDirCopy.Location = New System.Drawing.Point(49, 215)
        Me.TempDirCopy.Name = "TempDirCopy"
        Me.TempDirCopy.Size = New System.Drawing.Size(0, 13)
        Me.TempDirCopy.TabIndex = 115
        '
        'GoOn
        '
        Me.GoOn.AutoSize = True
        Me.GoOn.Location = New System.Drawing.Point(437, 9)
        Me.GoOn.Name = "GoOn"
        Me.GoOn.Size = New System.Drawing.Size(13, 13)
        Me.GoOn.TabIndex = 114
        Me.GoOn.Text = "0"
        '
        'CancelSearch
        '
        Me.CancelSearch.AutoSize = True
        Me.CancelSearch.Location = New System.Drawing.Point(418, 9)
        Me.CancelSearch.Name = "CancelSearch"
        Me.CancelSearch.Size = New System.Drawing.Size(13, 13)
        Me.CancelSearch.TabIndex = 113
        Me.CancelSearch.Text = "0"
        '
        'Volltextsuchfeld
        '
        Me.Volltextsuchfeld.Location = New System.Drawing.Point(501, 10)
        Me.Volltextsuchfeld.Name = "Volltextsuchfeld"
        Me.Volltextsuchfeld.Size = New System.Drawing.Size(104, 90)
        Me.Volltextsuchfeld.TabIndex = 112
        Me.Volltextsuchfeld.Text = ""
        '
        'ConversionField
        '
        Me.ConversionField.Location = New System.Drawing.Point(321, 81)
        Me.ConversionField.Name = "ConversionField"
        Me.ConversionField.Size = New System.Drawing.Size(127, 20)
        Me.ConversionField.TabIndex = 111
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(321, 38)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(146, 37)
        Me.cmdSearch.TabIndex = 110
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'dirPath
        '
        Me.dirPath.Location = New System.Drawing.Point(317, 12)
        Me.dirPath.Name = "dirPath"
        Me.dirPath.Size = New System.Drawing.Size(84, 20)
        Me.dirPath.TabIndex = 109
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(9, 126)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(596, 82)
        Me.ListBox2.TabIndex = 108
        '
        'txtSearchSpec
        '
        Me.txtSearchSpec.Location = New System.Drawing.Point(165, 12)
        Me.txtSearchSpec.Name = "txtSearchSpec"
        Me.txtSearchSpec.Size = New System.Drawing.Size(116, 20)
        Me.txtSearchSpec.TabIndex = 107
        '
        'lstFoundFiles
        '
        Me.lstFoundFiles.FormattingEnabled = True
        Me.lstFoundFiles.Location = New System.Drawing.Point(165, 38)
        Me.lstFoundFiles.Name = "lstFoundFiles"
        Me.lstFoundFiles.Size = New System.Drawing.Size(150, 82)
        Me.lstFoundFiles.Sorted = True
        Me.lstFoundFiles.TabIndex = 106
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(9, 38)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(150, 82)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 105
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(9, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(116, 20)
        Me.TextBox1.TabIndex = 104
        '
        'SecurityField
        '
        Me.SecurityField.Location = New System.Drawing.Point(9, 213)
        Me.SecurityField.Name = "SecurityField"
        Me.SecurityField.Size = New System.Drawing.Size(127, 20)
        Me.SecurityField.TabIndex = 126
        '
        'addFilesizes
        '
        Me.addFilesizes.AutoSize = True
        Me.addFilesizes.Location = New System.Drawing.Point(460, 9)
        Me.addFilesizes.Name = "addFilesizes"
        Me.addFilesizes.Size = New System.Drawing.Size(13, 13)
        Me.addFilesizes.TabIndex = 127
        Me.addFilesizes.Text = "0"
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 271)
        Me.Controls.Add(Me.addFilesizes)
        Me.Controls.Add(Me.SecurityField)
        Me.Controls.Add(Me.TempField)
        Me.Controls.Add(Me.Action)
        Me.Controls.Add(Me.PreChecker)
        Me.Controls.Add(Me.MaxSizeY)
        Me.Controls.Add(Me.MaxSizeX)
        Me.Controls.Add(Me.MinSizeY)
        Me.Controls.Add(Me.MinSizeX)
        Me.Controls.Add(Me.SelColor)
        Me.Controls.Add(Me.TempDirCopy)
        Me.Controls.Add(Me.GoOn)
        Me.Controls.Add(Me.CancelSearch)
        Me.Controls.Add(Me.Volltextsuchfeld)
        Me.Controls.Add(Me.ConversionField)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.dirPath)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.txtSearchSpec)
        Me.Controls.Add(Me.lstFoundFiles)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form3"
        Me.Text = "Dateisuche"
        CType(Me.PreChecker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TempField As System.Windows.Forms.Label
    Friend WithEvents Action As System.Windows.Forms.Label
    Friend WithEvents PreChecker As System.Windows.Forms.PictureBox
    Friend WithEvents MaxSizeY As System.Windows.Forms.TextBox
    Friend WithEvents MaxSizeX As System.Windows.Forms.TextBox
    Friend WithEvents MinSizeY As System.Windows.Forms.TextBox
    Friend WithEvents MinSizeX As System.Windows.Forms.TextBox
    Friend WithEvents SelColor As System.Windows.Forms.PictureBox
    Friend WithEvents TempDirCopy As System.Windows.Forms.Label
    Friend WithEvents GoOn As System.Windows.Forms.Label
    Friend WithEvents CancelSearch As System.Windows.Forms.Label
    Friend WithEvents Volltextsuchfeld As System.Windows.Forms.RichTextBox
    Friend WithEvents ConversionField As System.Windows.Forms.TextBox
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents dirPath As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents txtSearchSpec As System.Windows.Forms.TextBox
    Friend WithEvents lstFoundFiles As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SecurityField As System.Windows.Forms.TextBox
    Friend WithEvents addFilesizes As System.Windows.Forms.Label
End Class
