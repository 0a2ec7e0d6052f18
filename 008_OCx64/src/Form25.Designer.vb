<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form25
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Step1 = New System.Windows.Forms.Panel()
        Me.Step2 = New System.Windows.Forms.Panel()
        Me.Step3 = New System.Windows.Forms.Panel()
        Me.Step4 = New System.Windows.Forms.Panel()
        Me.Step5 = New System.Windows.Forms.Panel()
        Me.Step6 = New System.Windows.Forms.Panel()
        Me.Step7 = New System.Windows.Forms.Panel()
        Me.Step8 = New System.Windows.Forms.Panel()
        Me.Step9 = New System.Windows.Forms.Panel()
        Me.Step10 = New System.Windows.Forms.Panel()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Step1.SuspendLayout()
        Me.Step2.SuspendLayout()
        Me.Step3.SuspendLayout()
        Me.Step4.SuspendLayout()
        Me.Step5.SuspendLayout()
        Me.Step6.SuspendLayout()
        Me.Step7.SuspendLayout()
        Me.Step8.SuspendLayout()
        Me.Step9.SuspendLayout()
        Me.Step10.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(160, 368)
        Me.ListBox1.TabIndex = 0
        '
        'Step1
        '
        Me.Step1.Controls.Add(Me.LinkLabel7)
        Me.Step1.Controls.Add(Me.LinkLabel3)
        Me.Step1.Controls.Add(Me.LinkLabel1)
        Me.Step1.Controls.Add(Me.ComboBox4)
        Me.Step1.Controls.Add(Me.Label21)
        Me.Step1.Controls.Add(Me.CheckedListBox1)
        Me.Step1.Visible = False
        Me.Step1.Location = New System.Drawing.Point(184, 12)
        Me.Step1.Name = "Step1"
        Me.Step1.Size = New System.Drawing.Size(460, 368)
        Me.Step1.TabIndex = 1
        '
        'Step2
        '
        Me.Step2.Controls.Add(Me.Button4)
        Me.Step2.Controls.Add(Me.Label2)
        Me.Step2.Controls.Add(Me.CheckBox1)
        Me.Step2.Visible = False
        Me.Step2.Location = New System.Drawing.Point(184, 12)
        Me.Step2.Name = "Step2"
        Me.Step2.Size = New System.Drawing.Size(460, 368)
        Me.Step2.TabIndex = 2
        '
        'Step3
        '
        Me.Step3.Controls.Add(Me.CheckBox2)
        Me.Step3.Controls.Add(Me.CheckBox4)
        Me.Step3.Controls.Add(Me.CheckBox3)
        Me.Step3.Controls.Add(Me.CheckBox14)
        Me.Step3.Controls.Add(Me.CheckBox12)
        Me.Step3.Controls.Add(Me.CheckBox6)
        Me.Step3.Controls.Add(Me.CheckBox5)
        Me.Step3.Controls.Add(Me.Panel2)
        Me.Step3.Controls.Add(Me.ComboBox1)
        Me.Step3.Visible = False
        Me.Step3.Location = New System.Drawing.Point(184, 12)
        Me.Step3.Name = "Step3"
        Me.Step3.Size = New System.Drawing.Size(460, 368)
        Me.Step3.TabIndex = 3
        '
        'Step4
        '
        Me.Step4.Controls.Add(Me.Label8)
        Me.Step4.Controls.Add(Me.LinkLabel2)
        Me.Step4.Controls.Add(Me.Label4)
        Me.Step4.Controls.Add(Me.ComboBox2)
        Me.Step4.Controls.Add(Me.Label3)
        Me.Step4.Visible = False
        Me.Step4.Location = New System.Drawing.Point(184, 12)
        Me.Step4.Name = "Step4"
        Me.Step4.Size = New System.Drawing.Size(460, 368)
        Me.Step4.TabIndex = 4
        '
        'Step5
        '
        Me.Step5.Controls.Add(Me.LinkLabel12)
        Me.Step5.Controls.Add(Me.Button7)
        Me.Step5.Controls.Add(Me.Button6)
        Me.Step5.Controls.Add(Me.Button5)
        Me.Step5.Controls.Add(Me.ListBox2)
        Me.Step5.Controls.Add(Me.Label5)
        Me.Step5.Visible = False
        Me.Step5.Location = New System.Drawing.Point(184, 12)
        Me.Step5.Name = "Step5"
        Me.Step5.Size = New System.Drawing.Size(460, 368)
        Me.Step5.TabIndex = 5
        '
        'Step6
        '
        Me.Step6.Controls.Add(Me.ComboBox3)
        Me.Step6.Controls.Add(Me.Label6)
        Me.Step6.Visible = False
        Me.Step6.Location = New System.Drawing.Point(184, 12)
        Me.Step6.Name = "Step6"
        Me.Step6.Size = New System.Drawing.Size(460, 368)
        Me.Step6.TabIndex = 6
        '
        'Step7
        '
        Me.Step7.Controls.Add(Me.Label17)
        Me.Step7.Controls.Add(Me.Button8)
        Me.Step7.Controls.Add(Me.Label7)
        Me.Step7.Controls.Add(Me.CheckBox8)
        Me.Step7.Visible = False
        Me.Step7.Location = New System.Drawing.Point(184, 12)
        Me.Step7.Name = "Step7"
        Me.Step7.Size = New System.Drawing.Size(460, 368)
        Me.Step7.TabIndex = 7
        '
        'Step8
        '
        Me.Step8.Controls.Add(Me.Button9)
        Me.Step8.Controls.Add(Me.CheckBox7)
        Me.Step8.Controls.Add(Me.Label9)
        Me.Step8.Visible = False
        Me.Step8.Location = New System.Drawing.Point(184, 12)
        Me.Step8.Name = "Step8"
        Me.Step8.Size = New System.Drawing.Size(460, 368)
        Me.Step8.TabIndex = 8
        '
        'Step9
        '
        Me.Step9.Controls.Add(Me.LinkLabel6)
        Me.Step9.Controls.Add(Me.TextBox3)
        Me.Step9.Controls.Add(Me.Label15)
        Me.Step9.Controls.Add(Me.CheckBox11)
        Me.Step9.Controls.Add(Me.LinkLabel5)
        Me.Step9.Controls.Add(Me.TextBox2)
        Me.Step9.Controls.Add(Me.Label13)
        Me.Step9.Controls.Add(Me.CheckBox10)
        Me.Step9.Controls.Add(Me.Label14)
        Me.Step9.Controls.Add(Me.LinkLabel4)
        Me.Step9.Controls.Add(Me.TextBox1)
        Me.Step9.Controls.Add(Me.Label12)
        Me.Step9.Controls.Add(Me.CheckBox9)
        Me.Step9.Controls.Add(Me.Label10)
        Me.Step9.Visible = False
        Me.Step9.Location = New System.Drawing.Point(184, 12)
        Me.Step9.Name = "Step9"
        Me.Step9.Size = New System.Drawing.Size(460, 368)
        Me.Step9.TabIndex = 9
        '
        'Step10
        '
        Me.Step10.Controls.Add(Me.CheckBox13)
        Me.Step10.Controls.Add(Me.LinkLabel10)
        Me.Step10.Controls.Add(Me.LinkLabel9)
        Me.Step10.Controls.Add(Me.TextBox5)
        Me.Step10.Controls.Add(Me.Label20)
        Me.Step10.Controls.Add(Me.LinkLabel8)
        Me.Step10.Controls.Add(Me.TextBox4)
        Me.Step10.Controls.Add(Me.Label19)
        Me.Step10.Controls.Add(Me.Label18)
        Me.Step10.Visible = False
        Me.Step10.Location = New System.Drawing.Point(184, 12)
        Me.Step10.Name = "Step10"
        Me.Step10.Size = New System.Drawing.Size(460, 368)
        Me.Step10.TabIndex = 10
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.IntegralHeight = False
        Me.CheckedListBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(460, 244)
        Me.CheckedListBox1.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(0, 257)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Datumsformat:"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(110, 254)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(250, 21)
        Me.ComboBox4.TabIndex = 2
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(0, 292)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(330, 13)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.Text = "Schnellzugriff beim Start von Windows ausführen"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(0, 314)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(330, 13)
        Me.LinkLabel3.TabIndex = 4
        Me.LinkLabel3.Text = "Persönlichen Einstellungsordner öffnen"
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Location = New System.Drawing.Point(0, 336)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(330, 13)
        Me.LinkLabel7.TabIndex = 5
        Me.LinkLabel7.Text = "Optimale Einstellungen für die Touch-Bedienung laden"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(440, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Einmal im Monat an die Suche nach Aktualisierungen erinnern"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(430, 32)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Wenn Sie dieses Kontrollkästchen aktivieren, erinnert Sie Operation Center einmal im Monat an die Suche nach Aktualisierungen."
        '
        'Button4
        '
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Location = New System.Drawing.Point(0, 70)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(200, 26)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "Jetzt nach Aktualisierungen suchen"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(0, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 90)
        Me.Panel2.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 14)
        Me.PictureBox1.TabIndex = 0
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.UseVisualStyleBackColor = True
        Me.CheckBox5.Location = New System.Drawing.Point(0, 132)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox5.TabIndex = 2
        Me.CheckBox5.Text = "&Jahreszahl in der Kopfzeile zeigen"
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.UseVisualStyleBackColor = True
        Me.CheckBox6.Location = New System.Drawing.Point(0, 155)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox6.TabIndex = 3
        Me.CheckBox6.Text = "&Batteriestand in der Kopfzeile zeigen"
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.UseVisualStyleBackColor = True
        Me.CheckBox12.Location = New System.Drawing.Point(0, 178)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox12.TabIndex = 4
        Me.CheckBox12.Text = "&Transparenzeffekt in Programmfenstern"
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.UseVisualStyleBackColor = True
        Me.CheckBox14.Location = New System.Drawing.Point(0, 201)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox14.TabIndex = 5
        Me.CheckBox14.Text = "Programmfenster &einblenden"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Location = New System.Drawing.Point(0, 236)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox3.TabIndex = 6
        Me.CheckBox3.Text = "&Sound aktivieren"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.CheckBox4.Location = New System.Drawing.Point(17, 259)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox4.TabIndex = 7
        Me.CheckBox4.Text = "&Erweiterte akustische Signale"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Location = New System.Drawing.Point(17, 282)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.Text = "Akustisches Signal bei &Drag && Drop"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(300, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Internet-Funktionen optimieren für:"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(0, 18)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(330, 21)
        Me.ComboBox2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(440, 45)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = ""
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(0, 104)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(330, 13)
        Me.LinkLabel2.TabIndex = 3
        Me.LinkLabel2.Text = "Prüfen, ob eine Verbindung zum Internet besteht"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(0, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(440, 32)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(300, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Folgende Plug-Ins sind installiert:"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.IntegralHeight = False
        Me.ListBox2.Location = New System.Drawing.Point(0, 18)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(340, 290)
        Me.ListBox2.TabIndex = 1
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Location = New System.Drawing.Point(350, 18)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 26)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Aktivieren"
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Location = New System.Drawing.Point(350, 50)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 26)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "Deaktivieren"
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Location = New System.Drawing.Point(350, 82)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 26)
        Me.Button7.TabIndex = 4
        Me.Button7.Text = "Entfernen"
        '
        'LinkLabel12
        '
        Me.LinkLabel12.AutoSize = True
        Me.LinkLabel12.Location = New System.Drawing.Point(0, 318)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Size = New System.Drawing.Size(200, 13)
        Me.LinkLabel12.TabIndex = 5
        Me.LinkLabel12.Text = "Plug-Ins herunterladen"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Sprache:"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(0, 18)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox3.TabIndex = 1
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.UseVisualStyleBackColor = True
        Me.CheckBox8.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox8.TabIndex = 0
        Me.CheckBox8.Text = "Thumbnail-Cache &verwenden"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(300, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = ""
        '
        'Button8
        '
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Location = New System.Drawing.Point(17, 46)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(130, 26)
        Me.Button8.TabIndex = 2
        Me.Button8.Text = "Cache leeren"
        '
        'Label17
        '
        Me.Label17.Visible = False
        Me.Label17.Location = New System.Drawing.Point(0, 90)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(450, 45)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Sie können den Thumbnail-Cache auch innerhalb der Fotoverwaltung ein- und ausschalten und leeren. Zum Leeren den Cache dort aus- und danach wieder einschalten."
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(450, 45)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Hier können Sie die Grundeinstellungen von Operation Center wiederherstellen. Beschreibungen, Lesezeichen, FTP-Zugangsdaten, Textbausteine, Notizen && To-dos bleiben erhalten."
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Enabled = False
        Me.CheckBox7.UseVisualStyleBackColor = True
        Me.CheckBox7.Location = New System.Drawing.Point(0, 54)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox7.TabIndex = 1
        Me.CheckBox7.Text = "&Auch die Lizenz zurücksetzen"
        '
        'Button9
        '
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Location = New System.Drawing.Point(0, 80)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(220, 26)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "Grundeinstellungen wiederherstellen"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(450, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Sie können für einige Funktionen eigene Anwendungen als Standard festlegen:"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.UseVisualStyleBackColor = True
        Me.CheckBox9.Location = New System.Drawing.Point(0, 28)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox9.TabIndex = 1
        Me.CheckBox9.Text = "Internen Editor verwenden"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(200, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Folgende Anwendung verwenden:"
        '
        'TextBox1
        '
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Location = New System.Drawing.Point(17, 68)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(430, 20)
        Me.TextBox1.TabIndex = 3
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(400, 91)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(47, 13)
        Me.LinkLabel4.TabIndex = 4
        Me.LinkLabel4.Text = "auswählen"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(0, 118)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Fotos anzeigen:"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.UseVisualStyleBackColor = True
        Me.CheckBox10.Location = New System.Drawing.Point(0, 136)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox10.TabIndex = 6
        Me.CheckBox10.Text = "Interne Funktion verwenden"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 158)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(200, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Folgende Anwendung verwenden:"
        '
        'TextBox2
        '
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Location = New System.Drawing.Point(17, 176)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(430, 20)
        Me.TextBox2.TabIndex = 8
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(400, 199)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(47, 13)
        Me.LinkLabel5.TabIndex = 9
        Me.LinkLabel5.Text = "auswählen"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.UseVisualStyleBackColor = True
        Me.CheckBox11.Location = New System.Drawing.Point(0, 226)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox11.TabIndex = 10
        Me.CheckBox11.Text = "Internen FTP-Client verwenden"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 248)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(200, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Folgende Anwendung verwenden:"
        '
        'TextBox3
        '
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Location = New System.Drawing.Point(17, 266)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(430, 20)
        Me.TextBox3.TabIndex = 12
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New System.Drawing.Point(400, 289)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(47, 13)
        Me.LinkLabel6.TabIndex = 13
        Me.LinkLabel6.Text = "auswählen"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(350, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Folgende Ordner beim Programmstart öffnen:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(0, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Linkes Fenster:"
        '
        'TextBox4
        '
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Location = New System.Drawing.Point(0, 40)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(450, 20)
        Me.TextBox4.TabIndex = 2
        '
        'LinkLabel8
        '
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Location = New System.Drawing.Point(400, 63)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(47, 13)
        Me.LinkLabel8.TabIndex = 3
        Me.LinkLabel8.Text = "auswählen"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(0, 84)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 13)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Rechtes Fenster:"
        '
        'TextBox5
        '
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Location = New System.Drawing.Point(0, 100)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(450, 20)
        Me.TextBox5.TabIndex = 5
        '
        'LinkLabel9
        '
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Location = New System.Drawing.Point(400, 123)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(47, 13)
        Me.LinkLabel9.TabIndex = 6
        Me.LinkLabel9.Text = "auswählen"
        '
        'LinkLabel10
        '
        Me.LinkLabel10.AutoSize = True
        Me.LinkLabel10.Location = New System.Drawing.Point(0, 146)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Size = New System.Drawing.Size(300, 13)
        Me.LinkLabel10.TabIndex = 7
        Me.LinkLabel10.Text = "Zuletzt geöffnete Pfade merken"
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.UseVisualStyleBackColor = True
        Me.CheckBox13.Location = New System.Drawing.Point(0, 180)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox13.TabIndex = 8
        Me.CheckBox13.Text = "Sound nach dem &Anwendungsstart"
        '
        'Button1
        '
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Location = New System.Drawing.Point(404, 392)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 26)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "OK"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Location = New System.Drawing.Point(486, 392)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 26)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "Abbrechen"
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Location = New System.Drawing.Point(568, 392)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(76, 26)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Übernehmen"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 24
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem2.Text = " "
        Me.ToolStripMenuItem2.Visible = False
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.HilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = "Öffnen"
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Timer2
        '
        Me.Timer2.Interval = 10
        '
        'Form25
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(656, 430)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Step10)
        Me.Controls.Add(Me.Step9)
        Me.Controls.Add(Me.Step8)
        Me.Controls.Add(Me.Step7)
        Me.Controls.Add(Me.Step6)
        Me.Controls.Add(Me.Step5)
        Me.Controls.Add(Me.Step4)
        Me.Controls.Add(Me.Step3)
        Me.Controls.Add(Me.Step2)
        Me.Controls.Add(Me.Step1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form25"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Optionen"
        Me.Step1.ResumeLayout(False)
        Me.Step1.PerformLayout()
        Me.Step2.ResumeLayout(False)
        Me.Step2.PerformLayout()
        Me.Step3.ResumeLayout(False)
        Me.Step3.PerformLayout()
        Me.Step4.ResumeLayout(False)
        Me.Step4.PerformLayout()
        Me.Step5.ResumeLayout(False)
        Me.Step5.PerformLayout()
        Me.Step6.ResumeLayout(False)
        Me.Step6.PerformLayout()
        Me.Step7.ResumeLayout(False)
        Me.Step7.PerformLayout()
        Me.Step8.ResumeLayout(False)
        Me.Step8.PerformLayout()
        Me.Step9.ResumeLayout(False)
        Me.Step9.PerformLayout()
        Me.Step10.ResumeLayout(False)
        Me.Step10.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend oldDesign As String
    Friend old2ndScreen
    Friend thumbCacheUpdate
End Class
