Partial Class Form3
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'P136
        '
        Me.P136.Margin = New System.Windows.Forms.Padding(2)
        Me.P136.Name = "P136"
        Me.P136.Size = New System.Drawing.Size(134, 130)
        Me.P136.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P136.TabIndex = 240
        Me.P136.TabStop = False
        '
        'P137
        '
        Me.P137.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P137.Location = New System.Drawing.Point(12, 11)
        Me.P137.Margin = New System.Windows.Forms.Padding(2)
        Me.P137.Name = "P137"
        Me.P137.Size = New System.Drawing.Size(134, 130)
        Me.P137.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P137.TabIndex = 241
        Me.P137.TabStop = False
        '
        'P138
        '
        Me.P138.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P138.Location = New System.Drawing.Point(18, 17)
        Me.P138.Margin = New System.Windows.Forms.Padding(2)
        Me.P138.Name = "P138"
        Me.P138.Size = New System.Drawing.Size(134, 130)
        Me.P138.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P138.TabIndex = 242
        Me.P138.TabStop = False
        '
        'P139
        '
        Me.P139.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P139.Location = New System.Drawing.Point(14, 24)
        Me.P139.Margin = New System.Windows.Forms.Padding(2)
        Me.P139.Name = "P139"
        Me.P139.Size = New System.Drawing.Size(134, 130)
        Me.P139.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P139.TabIndex = 243
        Me.P139.TabStop = False
        '
        'P140
        '
        Me.P140.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P140.Location = New System.Drawing.Point(12, 24)
        Me.P140.Margin = New System.Windows.Forms.Padding(2)
        Me.P140.Name = "P140"
        Me.P140.Size = New System.Drawing.Size(134, 130)
        Me.P140.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P140.TabIndex = 244
        Me.P140.TabStop = False
        '
        'P141
        '
        Me.P141.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P141.Location = New System.Drawing.Point(33, 24)
        Me.P141.Margin = New System.Windows.Forms.Padding(2)
        Me.P141.Name = "P141"
        Me.P141.Size = New System.Drawing.Size(134, 130)
        Me.P141.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P141.TabIndex = 245
        Me.P141.TabStop = False
        '
        'P142
        '
        Me.P142.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P142.Location = New System.Drawing.Point(14, 24)
        Me.P142.Margin = New System.Windows.Forms.Padding(2)
        Me.P142.Name = "P142"
        Me.P142.Size = New System.Drawing.Size(134, 130)
        Me.P142.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P142.TabIndex = 246
        Me.P142.TabStop = False
        '
        'P143
        '
        Me.P143.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P143.Location = New System.Drawing.Point(33, 26)
        Me.P143.Margin = New System.Windows.Forms.Padding(2)
        Me.P143.Name = "P143"
        Me.P143.Size = New System.Drawing.Size(134, 130)
        Me.P143.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P143.TabIndex = 247
        Me.P143.TabStop = False
        '
        'P144
        '
        Me.P144.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P144.Location = New System.Drawing.Point(19, 26)
        Me.P144.Margin = New System.Windows.Forms.Padding(2)
        Me.P144.Name = "P144"
        Me.P144.Size = New System.Drawing.Size(134, 130)
        Me.P144.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P144.TabIndex = 248
        Me.P144.TabStop = False
        '
        'P145
        '
        Me.P145.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P145.Location = New System.Drawing.Point(18, 24)
        Me.P145.Margin = New System.Windows.Forms.Padding(2)
        Me.P145.Name = "P145"
        Me.P145.Size = New System.Drawing.Size(134, 130)
        Me.P145.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P145.TabIndex = 249
        Me.P145.TabStop = False
        '
        'P146
        '
        Me.P146.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P146.Location = New System.Drawing.Point(19, 24)
        Me.P146.Margin = New System.Windows.Forms.Padding(2)
        Me.P146.Name = "P146"
        Me.P146.Size = New System.Drawing.Size(134, 130)
        Me.P146.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P146.TabIndex = 250
        Me.P146.TabStop = False
        '
        'P147
        '
        Me.P147.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P147.Location = New System.Drawing.Point(9, 29)
        Me.P147.Margin = New System.Windows.Forms.Padding(2)
        Me.P147.Name = "P147"
        Me.P147.Size = New System.Drawing.Size(134, 130)
        Me.P147.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P147.TabIndex = 251
        Me.P147.TabStop = False
        '
        'P148
        '
        Me.P148.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P148.Location = New System.Drawing.Point(18, 29)
        Me.P148.Margin = New System.Windows.Forms.Padding(2)
        Me.P148.Name = "P148"
        Me.P148.Size = New System.Drawing.Size(134, 130)
        Me.P148.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P148.TabIndex = 252
        Me.P148.TabStop = False
        '
        'P149
        '
        Me.P149.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P149.Location = New System.Drawing.Point(14, 29)
        Me.P149.Margin = New System.Windows.Forms.Padding(2)
        Me.P149.Name = "P149"
        Me.P149.Size = New System.Drawing.Size(134, 130)
        Me.P149.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P149.TabIndex = 253
        Me.P149.TabStop = False
        '
        'P150
        '
        Me.P150.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P150.Location = New System.Drawing.Point(19, 24)
        Me.P150.Margin = New System.Windows.Forms.Padding(2)
        Me.P150.Name = "P150"
        Me.P150.Size = New System.Drawing.Size(134, 130)
        Me.P150.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P150.TabIndex = 254
        Me.P150.TabStop = False
        '
        'P151
        '
        Me.P151.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P151.Location = New System.Drawing.Point(33, 31)
        Me.P151.Margin = New System.Windows.Forms.Padding(2)
        Me.P151.Name = "P151"
        Me.P151.Size = New System.Drawing.Size(134, 130)
        Me.P151.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P151.TabIndex = 255
        Me.P151.TabStop = False
        '
        'P152
        '
        Me.P152.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P152.Location = New System.Drawing.Point(19, 34)
        Me.P152.Margin = New System.Windows.Forms.Padding(2)
        Me.P152.Name = "P152"
        Me.P152.Size = New System.Drawing.Size(134, 130)
        Me.P152.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P152.TabIndex = 256
        Me.P152.TabStop = False
        '
        'P153
        '
        Me.P153.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P153.Location = New System.Drawing.Point(15, 42)
        Me.P153.Margin = New System.Windows.Forms.Padding(2)
        Me.P153.Name = "P153"
        Me.P153.Size = New System.Drawing.Size(134, 130)
        Me.P153.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P153.TabIndex = 257
        Me.P153.TabStop = False
        '
        'P154
        '
        Me.P154.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P154.Location = New System.Drawing.Point(12, 42)
        Me.P154.Margin = New System.Windows.Forms.Padding(2)
        Me.P154.Name = "P154"
        Me.P154.Size = New System.Drawing.Size(134, 130)
        Me.P154.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P154.TabIndex = 258
        Me.P154.TabStop = False
        '
        'P155
        '
        Me.P155.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P155.Location = New System.Drawing.Point(14, 45)
        Me.P155.Margin = New System.Windows.Forms.Padding(2)
        Me.P155.Name = "P155"
        Me.P155.Size = New System.Drawing.Size(134, 130)
        Me.P155.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P155.TabIndex = 259
        Me.P155.TabStop = False
        '
        'P156
        '
        Me.P156.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P156.Location = New System.Drawing.Point(19, 45)
        Me.P156.Margin = New System.Windows.Forms.Padding(2)
        Me.P156.Name = "P156"
        Me.P156.Size = New System.Drawing.Size(134, 130)
        Me.P156.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P156.TabIndex = 260
        Me.P156.TabStop = False
        '
        'P157
        '
        Me.P157.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P157.Location = New System.Drawing.Point(9, 36)
        Me.P157.Margin = New System.Windows.Forms.Padding(2)
        Me.P157.Name = "P157"
        Me.P157.Size = New System.Drawing.Size(134, 130)
        Me.P157.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P157.TabIndex = 261
        Me.P157.TabStop = False
        '
        'P158
        '
        Me.P158.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P158.Location = New System.Drawing.Point(33, 44)
        Me.P158.Margin = New System.Windows.Forms.Padding(2)
        Me.P158.Name = "P158"
        Me.P158.Size = New System.Drawing.Size(134, 130)
        Me.P158.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P158.TabIndex = 262
        Me.P158.TabStop = False
        '
        'P159
        '
        Me.P159.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P159.Location = New System.Drawing.Point(15, 45)
        Me.P159.Margin = New System.Windows.Forms.Padding(2)
        Me.P159.Name = "P159"
        Me.P159.Size = New System.Drawing.Size(134, 130)
        Me.P159.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P159.TabIndex = 263
        Me.P159.TabStop = False
        '
        'P160
        '
        Me.P160.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P160.Location = New System.Drawing.Point(19, 42)
        Me.P160.Margin = New System.Windows.Forms.Padding(2)
        Me.P160.Name = "P160"
        Me.P160.Size = New System.Drawing.Size(134, 130)
        Me.P160.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P160.TabIndex = 264
        Me.P160.TabStop = False
        '
        'P161
        '
        Me.P161.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P161.Location = New System.Drawing.Point(18, 42)
        Me.P161.Margin = New System.Windows.Forms.Padding(2)
        Me.P161.Name = "P161"
        Me.P161.Size = New System.Drawing.Size(134, 130)
        Me.P161.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P161.TabIndex = 265
        Me.P161.TabStop = False
        '
        'P162
        '
        Me.P162.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P162.Location = New System.Drawing.Point(33, 45)
        Me.P162.Margin = New System.Windows.Forms.Padding(2)
        Me.P162.Name = "P162"
        Me.P162.Size = New System.Drawing.Size(134, 130)
        Me.P162.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P162.TabIndex = 266
        Me.P162.TabStop = False
        '
        'P163
        '
        Me.P163.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P163.Location = New System.Drawing.Point(14, 45)
        Me.P163.Margin = New System.Windows.Forms.Padding(2)
        Me.P163.Name = "P163"
        Me.P163.Size = New System.Drawing.Size(134, 130)
        Me.P163.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P163.TabIndex = 267
        Me.P163.TabStop = False
        '
        'P164
        '
        Me.P164.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P164.Location = New System.Drawing.Point(14, 43)
        Me.P164.Margin = New System.Windows.Forms.Padding(2)
        Me.P164.Name = "P164"
        Me.P164.Size = New System.Drawing.Size(134, 130)
        Me.P164.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P164.TabIndex = 268
        Me.P164.TabStop = False
        '
        'P165
        '
        Me.P165.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P165.Location = New System.Drawing.Point(14, 42)
        Me.P165.Margin = New System.Windows.Forms.Padding(2)
        Me.P165.Name = "P165"
        Me.P165.Size = New System.Drawing.Size(134, 130)
        Me.P165.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P165.TabIndex = 269
        Me.P165.TabStop = False
        '
        'P166
        '
        Me.P166.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P166.Location = New System.Drawing.Point(6, 36)
        Me.P166.Margin = New System.Windows.Forms.Padding(2)
        Me.P166.Name = "P166"
        Me.P166.Size = New System.Drawing.Size(134, 130)
        Me.P166.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P166.TabIndex = 270
        Me.P166.TabStop = False
        '
        'P167
        '
        Me.P167.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P167.Location = New System.Drawing.Point(14, 42)
        Me.P167.Margin = New System.Windows.Forms.Padding(2)
        Me.P167.Name = "P167"
        Me.P167.Size = New System.Drawing.Size(134, 130)
        Me.P167.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P167.TabIndex = 271
        Me.P167.TabStop = False
        '
        'P168
        '
        Me.P168.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P168.Location = New System.Drawing.Point(19, 42)
        Me.P168.Margin = New System.Windows.Forms.Padding(2)
        Me.P168.Name = "P168"
        Me.P168.Size = New System.Drawing.Size(134, 130)
        Me.P168.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P168.TabIndex = 272
        Me.P168.TabStop = False
        '
        'P169
        '
        Me.P169.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P169.Location = New System.Drawing.Point(15, 45)
        Me.P169.Margin = New System.Windows.Forms.Padding(2)
        Me.P169.Name = "P169"
        Me.P169.Size = New System.Drawing.Size(134, 130)
        Me.P169.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P169.TabIndex = 273
        Me.P169.TabStop = False
        '
        'P170
        '
        Me.P170.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P170.Location = New System.Drawing.Point(15, 42)
        Me.P170.Margin = New System.Windows.Forms.Padding(2)
        Me.P170.Name = "P170"
        Me.P170.Size = New System.Drawing.Size(134, 130)
        Me.P170.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P170.TabIndex = 274
        Me.P170.TabStop = False
        '
        'P171
        '
        Me.P171.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P171.Location = New System.Drawing.Point(19, 35)
        Me.P171.Margin = New System.Windows.Forms.Padding(2)
        Me.P171.Name = "P171"
        Me.P171.Size = New System.Drawing.Size(134, 130)
        Me.P171.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P171.TabIndex = 275
        Me.P171.TabStop = False
        '
        'P172
        '
        Me.P172.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P172.Location = New System.Drawing.Point(18, 42)
        Me.P172.Margin = New System.Windows.Forms.Padding(2)
        Me.P172.Name = "P172"
        Me.P172.Size = New System.Drawing.Size(134, 130)
        Me.P172.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P172.TabIndex = 276
        Me.P172.TabStop = False
        '
        'P173
        '
        Me.P173.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P173.Location = New System.Drawing.Point(33, 42)
        Me.P173.Margin = New System.Windows.Forms.Padding(2)
        Me.P173.Name = "P173"
        Me.P173.Size = New System.Drawing.Size(134, 130)
        Me.P173.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P173.TabIndex = 277
        Me.P173.TabStop = False
        '
        'P174
        '
        Me.P174.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P174.Location = New System.Drawing.Point(14, 42)
        Me.P174.Margin = New System.Windows.Forms.Padding(2)
        Me.P174.Name = "P174"
        Me.P174.Size = New System.Drawing.Size(134, 130)
        Me.P174.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P174.TabIndex = 278
        Me.P174.TabStop = False
        '
        'P175
        '
        Me.P175.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P175.Location = New System.Drawing.Point(15, 31)
        Me.P175.Margin = New System.Windows.Forms.Padding(2)
        Me.P175.Name = "P175"
        Me.P175.Size = New System.Drawing.Size(134, 130)
        Me.P175.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P175.TabIndex = 279
        Me.P175.TabStop = False
        '
        'P176
        '
        Me.P176.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P176.Location = New System.Drawing.Point(14, 33)
        Me.P176.Margin = New System.Windows.Forms.Padding(2)
        Me.P176.Name = "P176"
        Me.P176.Size = New System.Drawing.Size(134, 130)
        Me.P176.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P176.TabIndex = 280
        Me.P176.TabStop = False
        '
        'P177
        '
        Me.P177.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P177.Location = New System.Drawing.Point(18, 33)
        Me.P177.Margin = New System.Windows.Forms.Padding(2)
        Me.P177.Name = "P177"
        Me.P177.Size = New System.Drawing.Size(134, 130)
        Me.P177.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P177.TabIndex = 281
        Me.P177.TabStop = False
        '
        'P178
        '
        Me.P178.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P178.Location = New System.Drawing.Point(19, 45)
        Me.P178.Margin = New System.Windows.Forms.Padding(2)
        Me.P178.Name = "P178"
        Me.P178.Size = New System.Drawing.Size(134, 130)
        Me.P178.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P178.TabIndex = 282
        Me.P178.TabStop = False
        '
        'P179
        '
        Me.P179.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P179.Location = New System.Drawing.Point(19, 42)
        Me.P179.Margin = New System.Windows.Forms.Padding(2)
        Me.P179.Name = "P179"
        Me.P179.Size = New System.Drawing.Size(134, 130)
        Me.P179.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P179.TabIndex = 283
        Me.P179.TabStop = False
        '
        'P180
        '
        Me.P180.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P180.Location = New System.Drawing.Point(19, 31)
        Me.P180.Margin = New System.Windows.Forms.Padding(2)
        Me.P180.Name = "P180"
        Me.P180.Size = New System.Drawing.Size(134, 130)
        Me.P180.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P180.TabIndex = 284
        Me.P180.TabStop = False
        '
        'P181
        '
        Me.P181.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P181.Location = New System.Drawing.Point(33, 36)
        Me.P181.Margin = New System.Windows.Forms.Padding(2)
        Me.P181.Name = "P181"
        Me.P181.Size = New System.Drawing.Size(134, 130)
        Me.P181.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P181.TabIndex = 285
        Me.P181.TabStop = False
        '
        'P182
        '
        Me.P182.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P182.Location = New System.Drawing.Point(33, 36)
        Me.P182.Margin = New System.Windows.Forms.Padding(2)
        Me.P182.Name = "P182"
        Me.P182.Size = New System.Drawing.Size(134, 130)
        Me.P182.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P182.TabIndex = 286
        Me.P182.TabStop = False
        '
        'P183
        '
        Me.P183.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P183.Location = New System.Drawing.Point(19, 29)
        Me.P183.Margin = New System.Windows.Forms.Padding(2)
        Me.P183.Name = "P183"
        Me.P183.Size = New System.Drawing.Size(134, 130)
        Me.P183.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P183.TabIndex = 287
        Me.P183.TabStop = False
        '
        'P184
        '
        Me.P184.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P184.Location = New System.Drawing.Point(18, 29)
        Me.P184.Margin = New System.Windows.Forms.Padding(2)
        Me.P184.Name = "P184"
        Me.P184.Size = New System.Drawing.Size(134, 130)
        Me.P184.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P184.TabIndex = 288
        Me.P184.TabStop = False
        '
        'P185
        '
        Me.P185.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P185.Location = New System.Drawing.Point(19, 30)
        Me.P185.Margin = New System.Windows.Forms.Padding(2)
        Me.P185.Name = "P185"
        Me.P185.Size = New System.Drawing.Size(134, 130)
        Me.P185.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P185.TabIndex = 289
        Me.P185.TabStop = False
        '
        'P186
        '
        Me.P186.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P186.Location = New System.Drawing.Point(14, 11)
        Me.P186.Margin = New System.Windows.Forms.Padding(2)
        Me.P186.Name = "P186"
        Me.P186.Size = New System.Drawing.Size(134, 130)
        Me.P186.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P186.TabIndex = 290
        Me.P186.TabStop = False
        '
        'P187
        '
        Me.P187.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P187.Location = New System.Drawing.Point(14, 24)
        Me.P187.Margin = New System.Windows.Forms.Padding(2)
        Me.P187.Name = "P187"
        Me.P187.Size = New System.Drawing.Size(134, 130)
        Me.P187.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P187.TabIndex = 291
        Me.P187.TabStop = False
        '
        'P188
        '
        Me.P188.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P188.Location = New System.Drawing.Point(18, 24)
        Me.P188.Margin = New System.Windows.Forms.Padding(2)
        Me.P188.Name = "P188"
        Me.P188.Size = New System.Drawing.Size(134, 130)
        Me.P188.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P188.TabIndex = 292
        Me.P188.TabStop = False
        '
        'P189
        '
        Me.P189.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P189.Location = New System.Drawing.Point(6, 30)
        Me.P189.Margin = New System.Windows.Forms.Padding(2)
        Me.P189.Name = "P189"
        Me.P189.Size = New System.Drawing.Size(134, 130)
        Me.P189.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P189.TabIndex = 293
        Me.P189.TabStop = False
        '
        'P190
        '
        Me.P190.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P190.Location = New System.Drawing.Point(14, 26)
        Me.P190.Margin = New System.Windows.Forms.Padding(2)
        Me.P190.Name = "P190"
        Me.P190.Size = New System.Drawing.Size(134, 130)
        Me.P190.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P190.TabIndex = 294
        Me.P190.TabStop = False
        '
        'P191
        '
        Me.P191.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P191.Location = New System.Drawing.Point(9, 24)
        Me.P191.Margin = New System.Windows.Forms.Padding(2)
        Me.P191.Name = "P191"
        Me.P191.Size = New System.Drawing.Size(134, 130)
        Me.P191.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P191.TabIndex = 295
        Me.P191.TabStop = False
        '
        'P192
        '
        Me.P192.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P192.Location = New System.Drawing.Point(19, 24)
        Me.P192.Margin = New System.Windows.Forms.Padding(2)
        Me.P192.Name = "P192"
        Me.P192.Size = New System.Drawing.Size(134, 130)
        Me.P192.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P192.TabIndex = 296
        Me.P192.TabStop = False
        '
        'P193
        '
        Me.P193.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P193.Location = New System.Drawing.Point(18, 31)
        Me.P193.Margin = New System.Windows.Forms.Padding(2)
        Me.P193.Name = "P193"
        Me.P193.Size = New System.Drawing.Size(134, 130)
        Me.P193.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P193.TabIndex = 297
        Me.P193.TabStop = False
        '
        'P194
        '
        Me.P194.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P194.Location = New System.Drawing.Point(34, 32)
        Me.P194.Margin = New System.Windows.Forms.Padding(2)
        Me.P194.Name = "P194"
        Me.P194.Size = New System.Drawing.Size(134, 130)
        Me.P194.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P194.TabIndex = 298
        Me.P194.TabStop = False
        '
        'P195
        '
        Me.P195.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P195.Location = New System.Drawing.Point(14, 36)
        Me.P195.Margin = New System.Windows.Forms.Padding(2)
        Me.P195.Name = "P195"
        Me.P195.Size = New System.Drawing.Size(134, 130)
        Me.P195.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P195.TabIndex = 299
        Me.P195.TabStop = False
        '
        'P196
        '
        Me.P196.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P196.Location = New System.Drawing.Point(14, 28)
        Me.P196.Margin = New System.Windows.Forms.Padding(2)
        Me.P196.Name = "P196"
        Me.P196.Size = New System.Drawing.Size(134, 130)
        Me.P196.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P196.TabIndex = 300
        Me.P196.TabStop = False
        '
        'P197
        '
        Me.P197.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P197.Location = New System.Drawing.Point(18, 30)
        Me.P197.Margin = New System.Windows.Forms.Padding(2)
        Me.P197.Name = "P197"
        Me.P197.Size = New System.Drawing.Size(134, 130)
        Me.P197.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P197.TabIndex = 301
        Me.P197.TabStop = False
        '
        'P198
        '
        Me.P198.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P198.Location = New System.Drawing.Point(18, 35)
        Me.P198.Margin = New System.Windows.Forms.Padding(2)
        Me.P198.Name = "P198"
        Me.P198.Size = New System.Drawing.Size(134, 130)
        Me.P198.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P198.TabIndex = 302
        Me.P198.TabStop = False
        '
        'P199
        '
        Me.P199.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P199.Location = New System.Drawing.Point(33, 29)
        Me.P199.Margin = New System.Windows.Forms.Padding(2)
        Me.P199.Name = "P199"
        Me.P199.Size = New System.Drawing.Size(134, 130)
        Me.P199.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P199.TabIndex = 303
        Me.P199.TabStop = False
        '
        'P127
        '
        Me.P127.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P127.Location = New System.Drawing.Point(33, 43)
        Me.P127.Margin = New System.Windows.Forms.Padding(2)
        Me.P127.Name = "P127"
        Me.P127.Size = New System.Drawing.Size(134, 130)
        Me.P127.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P127.TabIndex = 304
        Me.P127.TabStop = False
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar1.Location = New System.Drawing.Point(997, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(16, 722)
        Me.VScrollBar1.TabIndex = 4
        Me.VScrollBar1.TabStop = True
        Me.VScrollBar1.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Panel9.ContextMenuStrip = Me.ContextMenuStrip5
        Me.Panel9.Controls.Add(Me.VScrollBar1)
        Me.Panel9.Controls.Add(Me.P127)
        Me.Panel9.Controls.Add(Me.P199)
        Me.Panel9.Controls.Add(Me.P198)
        Me.Panel9.Controls.Add(Me.P197)
        Me.Panel9.Controls.Add(Me.P196)
        Me.Panel9.Controls.Add(Me.P195)
        Me.Panel9.Controls.Add(Me.P194)
        Me.Panel9.Controls.Add(Me.P193)
        Me.Panel9.Controls.Add(Me.P192)
        Me.Panel9.Controls.Add(Me.P191)
        Me.Panel9.Controls.Add(Me.P190)
        Me.Panel9.Controls.Add(Me.P189)
        Me.Panel9.Controls.Add(Me.P188)
        Me.Panel9.Controls.Add(Me.P187)
        Me.Panel9.Controls.Add(Me.P186)
        Me.Panel9.Controls.Add(Me.P185)
        Me.Panel9.Controls.Add(Me.P184)
        Me.Panel9.Controls.Add(Me.P183)
        Me.Panel9.Controls.Add(Me.P182)
        Me.Panel9.Controls.Add(Me.P181)
        Me.Panel9.Controls.Add(Me.P180)
        Me.Panel9.Controls.Add(Me.P179)
        Me.Panel9.Controls.Add(Me.P178)
        Me.Panel9.Controls.Add(Me.P177)
        Me.Panel9.Controls.Add(Me.P176)
        Me.Panel9.Controls.Add(Me.P175)
        Me.Panel9.Controls.Add(Me.P174)
        Me.Panel9.Controls.Add(Me.P173)
        Me.Panel9.Controls.Add(Me.P172)
        Me.Panel9.Controls.Add(Me.P171)
        Me.Panel9.Controls.Add(Me.P170)
        Me.Panel9.Controls.Add(Me.P169)
        Me.Panel9.Controls.Add(Me.P168)
        Me.Panel9.Controls.Add(Me.P167)
        Me.Panel9.Controls.Add(Me.P166)
        Me.Panel9.Controls.Add(Me.P165)
        Me.Panel9.Controls.Add(Me.P164)
        Me.Panel9.Controls.Add(Me.P163)
        Me.Panel9.Controls.Add(Me.P162)
        Me.Panel9.Controls.Add(Me.P161)
        Me.Panel9.Controls.Add(Me.P160)
        Me.Panel9.Controls.Add(Me.P159)
        Me.Panel9.Controls.Add(Me.P158)
        Me.Panel9.Controls.Add(Me.P157)
        Me.Panel9.Controls.Add(Me.P156)
        Me.Panel9.Controls.Add(Me.P155)
        Me.Panel9.Controls.Add(Me.P154)
        Me.Panel9.Controls.Add(Me.P153)
        Me.Panel9.Controls.Add(Me.P152)
        Me.Panel9.Controls.Add(Me.P151)
        Me.Panel9.Controls.Add(Me.P150)
        Me.Panel9.Controls.Add(Me.P149)
        Me.Panel9.Controls.Add(Me.P148)
        Me.Panel9.Controls.Add(Me.P147)
        Me.Panel9.Controls.Add(Me.P146)
        Me.Panel9.Controls.Add(Me.P145)
        Me.Panel9.Controls.Add(Me.P144)
        Me.Panel9.Controls.Add(Me.P143)
        Me.Panel9.Controls.Add(Me.P142)
        Me.Panel9.Controls.Add(Me.P141)
        Me.Panel9.Controls.Add(Me.P140)
        Me.Panel9.Controls.Add(Me.P139)
        Me.Panel9.Controls.Add(Me.P138)
        Me.Panel9.Controls.Add(Me.P137)
        Me.Panel9.Controls.Add(Me.P136)
        Me.Panel9.Controls.Add(Me.P135)
        Me.Panel9.Controls.Add(Me.P134)
        Me.Panel9.Controls.Add(Me.P133)
        Me.Panel9.Controls.Add(Me.P132)
        Me.Panel9.Controls.Add(Me.P131)
        Me.Panel9.Controls.Add(Me.P130)
        Me.Panel9.Controls.Add(Me.P129)
        Me.Panel9.Controls.Add(Me.P128)
        Me.Panel9.Controls.Add(Me.P126)
        Me.Panel9.Controls.Add(Me.P125)
        Me.Panel9.Controls.Add(Me.P124)
        Me.Panel9.Controls.Add(Me.P123)
        Me.Panel9.Controls.Add(Me.P122)
        Me.Panel9.Controls.Add(Me.P121)
        Me.Panel9.Controls.Add(Me.P120)
        Me.Panel9.Controls.Add(Me.P119)
        Me.Panel9.Controls.Add(Me.P118)
        Me.Panel9.Controls.Add(Me.P117)
        Me.Panel9.Controls.Add(Me.P116)
        Me.Panel9.Controls.Add(Me.P115)
        Me.Panel9.Controls.Add(Me.P114)
        Me.Panel9.Controls.Add(Me.P113)
        Me.Panel9.Controls.Add(Me.P112)
        Me.Panel9.Controls.Add(Me.P111)
        Me.Panel9.Controls.Add(Me.P110)
        Me.Panel9.Controls.Add(Me.P109)
        Me.Panel9.Controls.Add(Me.P108)
        Me.Panel9.Controls.Add(Me.P107)
        Me.Panel9.Controls.Add(Me.P106)
        Me.Panel9.Controls.Add(Me.P105)
        Me.Panel9.Controls.Add(Me.P104)
        Me.Panel9.Controls.Add(Me.P103)
        Me.Panel9.Controls.Add(Me.P102)
        Me.Panel9.Controls.Add(Me.P101)
        Me.Panel9.Controls.Add(Me.P100)
        Me.Panel9.Controls.Add(Me.P20)
        Me.Panel9.Controls.Add(Me.P99)
        Me.Panel9.Controls.Add(Me.P98)
        Me.Panel9.Controls.Add(Me.P97)
        Me.Panel9.Controls.Add(Me.P96)
        Me.Panel9.Controls.Add(Me.P95)
        Me.Panel9.Controls.Add(Me.P94)
        Me.Panel9.Controls.Add(Me.P93)
        Me.Panel9.Controls.Add(Me.P92)
        Me.Panel9.Controls.Add(Me.P91)
        Me.Panel9.Controls.Add(Me.P90)
        Me.Panel9.Controls.Add(Me.P89)
        Me.Panel9.Controls.Add(Me.P88)
        Me.Panel9.Controls.Add(Me.P87)
        Me.Panel9.Controls.Add(Me.P86)
        Me.Panel9.Controls.Add(Me.P85)
        Me.Panel9.Controls.Add(Me.P84)
        Me.Panel9.Controls.Add(Me.P83)
        Me.Panel9.Controls.Add(Me.P82)
        Me.Panel9.Controls.Add(Me.P81)
        Me.Panel9.Controls.Add(Me.P80)
        Me.Panel9.Controls.Add(Me.P79)
        Me.Panel9.Controls.Add(Me.P78)
        Me.Panel9.Controls.Add(Me.P77)
        Me.Panel9.Controls.Add(Me.P76)
        Me.Panel9.Controls.Add(Me.P75)
        Me.Panel9.Controls.Add(Me.P74)
        Me.Panel9.Controls.Add(Me.P73)
        Me.Panel9.Controls.Add(Me.P72)
        Me.Panel9.Controls.Add(Me.P71)
        Me.Panel9.Controls.Add(Me.P70)
        Me.Panel9.Controls.Add(Me.P69)
        Me.Panel9.Controls.Add(Me.P68)
        Me.Panel9.Controls.Add(Me.P67)
        Me.Panel9.Controls.Add(Me.P66)
        Me.Panel9.Controls.Add(Me.P65)
        Me.Panel9.Controls.Add(Me.P64)
        Me.Panel9.Controls.Add(Me.P63)
        Me.Panel9.Controls.Add(Me.P62)
        Me.Panel9.Controls.Add(Me.P61)
        Me.Panel9.Controls.Add(Me.P60)
        Me.Panel9.Controls.Add(Me.P59)
        Me.Panel9.Controls.Add(Me.P58)
        Me.Panel9.Controls.Add(Me.P57)
        Me.Panel9.Controls.Add(Me.P56)
        Me.Panel9.Controls.Add(Me.P55)
        Me.Panel9.Controls.Add(Me.P54)
        Me.Panel9.Controls.Add(Me.P53)
        Me.Panel9.Controls.Add(Me.P52)
        Me.Panel9.Controls.Add(Me.P51)
        Me.Panel9.Controls.Add(Me.P50)
        Me.Panel9.Controls.Add(Me.P49)
        Me.Panel9.Controls.Add(Me.P48)
        Me.Panel9.Controls.Add(Me.P47)
        Me.Panel9.Controls.Add(Me.P46)
        Me.Panel9.Controls.Add(Me.P45)
        Me.Panel9.Controls.Add(Me.P44)
        Me.Panel9.Controls.Add(Me.P43)
        Me.Panel9.Controls.Add(Me.P42)
        Me.Panel9.Controls.Add(Me.P41)
        Me.Panel9.Controls.Add(Me.P40)
        Me.Panel9.Controls.Add(Me.P39)
        Me.Panel9.Controls.Add(Me.P38)
        Me.Panel9.Controls.Add(Me.P37)
        Me.Panel9.Controls.Add(Me.P36)
        Me.Panel9.Controls.Add(Me.P35)
        Me.Panel9.Controls.Add(Me.P34)
        Me.Panel9.Controls.Add(Me.P33)
        Me.Panel9.Controls.Add(Me.P32)
        Me.Panel9.Controls.Add(Me.P31)
        Me.Panel9.Controls.Add(Me.P30)
        Me.Panel9.Controls.Add(Me.P29)
        Me.Panel9.Controls.Add(Me.P28)
        Me.Panel9.Controls.Add(Me.P27)
        Me.Panel9.Controls.Add(Me.P26)
        Me.Panel9.Controls.Add(Me.P25)
        Me.Panel9.Controls.Add(Me.P24)
        Me.Panel9.Controls.Add(Me.P23)
        Me.Panel9.Controls.Add(Me.P22)
        Me.Panel9.Controls.Add(Me.P21)
        Me.Panel9.Controls.Add(Me.P19)
        Me.Panel9.Controls.Add(Me.P18)
        Me.Panel9.Controls.Add(Me.P17)
        Me.Panel9.Controls.Add(Me.P16)
        Me.Panel9.Controls.Add(Me.P15)
        Me.Panel9.Controls.Add(Me.P14)
        Me.Panel9.Controls.Add(Me.P13)
        Me.Panel9.Controls.Add(Me.P12)
        Me.Panel9.Controls.Add(Me.P11)
        Me.Panel9.Controls.Add(Me.P10)
        Me.Panel9.Controls.Add(Me.P9)
        Me.Panel9.Controls.Add(Me.P8)
        Me.Panel9.Controls.Add(Me.P7)
        Me.Panel9.Controls.Add(Me.P6)
        Me.Panel9.Controls.Add(Me.P5)
        Me.Panel9.Controls.Add(Me.P4)
        Me.Panel9.Controls.Add(Me.P3)
        Me.Panel9.Controls.Add(Me.P2)
        Me.Panel9.Controls.Add(Me.P1)
        Me.Panel9.Controls.Add(Me.P0)
        Me.Panel9.Controls.Add(Me.hline35)
        Me.Panel9.Controls.Add(Me.hline34)
        Me.Panel9.Controls.Add(Me.hline33)
        Me.Panel9.Controls.Add(Me.hline32)
        Me.Panel9.Controls.Add(Me.hline31)
        Me.Panel9.Controls.Add(Me.hline30)
        Me.Panel9.Controls.Add(Me.hline29)
        Me.Panel9.Controls.Add(Me.hline28)
        Me.Panel9.Controls.Add(Me.hline27)
        Me.Panel9.Controls.Add(Me.hline26)
        Me.Panel9.Controls.Add(Me.hline25)
        Me.Panel9.Controls.Add(Me.hline24)
        Me.Panel9.Controls.Add(Me.hline23)
        Me.Panel9.Controls.Add(Me.hline22)
        Me.Panel9.Controls.Add(Me.hline21)
        Me.Panel9.Controls.Add(Me.hline20)
        Me.Panel9.Controls.Add(Me.hline19)
        Me.Panel9.Controls.Add(Me.hline18)
        Me.Panel9.Controls.Add(Me.hline17)
        Me.Panel9.Controls.Add(Me.hline16)
        Me.Panel9.Controls.Add(Me.hline15)
        Me.Panel9.Controls.Add(Me.hline14)
        Me.Panel9.Controls.Add(Me.hline13)
        Me.Panel9.Controls.Add(Me.hline12)
        Me.Panel9.Controls.Add(Me.hline11)
        Me.Panel9.Controls.Add(Me.hline10)
        Me.Panel9.Controls.Add(Me.hline9)
        Me.Panel9.Controls.Add(Me.hline8)
        Me.Panel9.Controls.Add(Me.hline7)
        Me.Panel9.Controls.Add(Me.hline6)
        Me.Panel9.Controls.Add(Me.hline5)
        Me.Panel9.Controls.Add(Me.hline4)
        Me.Panel9.Controls.Add(Me.hline3)
        Me.Panel9.Controls.Add(Me.hline2)
        Me.Panel9.Controls.Add(Me.hline1)
        Me.Panel9.Controls.Add(Me.hline0)
        Me.Panel9.Controls.Add(Me.vline25)
        Me.Panel9.Controls.Add(Me.vline24)
        Me.Panel9.Controls.Add(Me.vline23)
        Me.Panel9.Controls.Add(Me.vline22)
        Me.Panel9.Controls.Add(Me.vline21)
        Me.Panel9.Controls.Add(Me.vline20)
        Me.Panel9.Controls.Add(Me.vline19)
        Me.Panel9.Controls.Add(Me.vline18)
        Me.Panel9.Controls.Add(Me.vline17)
        Me.Panel9.Controls.Add(Me.vline16)
        Me.Panel9.Controls.Add(Me.vline15)
        Me.Panel9.Controls.Add(Me.vline14)
        Me.Panel9.Controls.Add(Me.vline13)
        Me.Panel9.Controls.Add(Me.vline12)
        Me.Panel9.Controls.Add(Me.vline11)
        Me.Panel9.Controls.Add(Me.vline10)
        Me.Panel9.Controls.Add(Me.vline9)
        Me.Panel9.Controls.Add(Me.vline8)
        Me.Panel9.Controls.Add(Me.vline7)
        Me.Panel9.Controls.Add(Me.vline6)
        Me.Panel9.Controls.Add(Me.vline5)
        Me.Panel9.Controls.Add(Me.vline4)
        Me.Panel9.Controls.Add(Me.vline3)
        Me.Panel9.Controls.Add(Me.vline2)
        Me.Panel9.Controls.Add(Me.vline1)
        Me.Panel9.Controls.Add(Me.vline0)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(53, 40)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1013, 722)
        Me.Panel9.TabIndex = 23
        '
        'hline35
        '
        Me.hline35.Location = New System.Drawing.Point(888, 416)
        Me.hline35.Name = "hline35"
        Me.hline35.Size = New System.Drawing.Size(12, 124)
        Me.hline35.TabIndex = 381
        Me.hline35.TabStop = False
        Me.hline35.Visible = False
        '
        'hline34
        '
        Me.hline34.Location = New System.Drawing.Point(870, 416)
        Me.hline34.Name = "hline34"
        Me.hline34.Size = New System.Drawing.Size(12, 124)
        Me.hline34.TabIndex = 380
        Me.hline34.TabStop = False
        Me.hline34.Visible = False
        '
        'hline33
        '
        Me.hline33.Location = New System.Drawing.Point(852, 416)
        Me.hline33.Name = "hline33"
        Me.hline33.Size = New System.Drawing.Size(12, 124)
        Me.hline33.TabIndex = 379
        Me.hline33.TabStop = False
        Me.hline33.Visible = False
        '
        'hline32
        '
        Me.hline32.Location = New System.Drawing.Point(834, 416)
        Me.hline32.Name = "hline32"
        Me.hline32.Size = New System.Drawing.Size(12, 124)
        Me.hline32.TabIndex = 378
        Me.hline32.TabStop = False
        Me.hline32.Visible = False
        '
        'hline31
        '
        Me.hline31.Location = New System.Drawing.Point(960, 286)
        Me.hline31.Name = "hline31"
        Me.hline31.Size = New System.Drawing.Size(12, 124)
        Me.hline31.TabIndex = 371
        Me.hline31.TabStop = False
        Me.hline31.Visible = False
        '
        'hline30
        '
        Me.hline30.Location = New System.Drawing.Point(942, 286)
        Me.hline30.Name = "hline30"
        Me.hline30.Size = New System.Drawing.Size(12, 124)
        Me.hline30.TabIndex = 370
        Me.hline30.TabStop = False
        Me.hline30.Visible = False
        '
        'hline29
        '
        Me.hline29.Location = New System.Drawing.Point(924, 286)
        Me.hline29.Name = "hline29"
        Me.hline29.Size = New System.Drawing.Size(12, 124)
        Me.hline29.TabIndex = 369
        Me.hline29.TabStop = False
        Me.hline29.Visible = False
        '
        'hline28
        '
        Me.hline28.Location = New System.Drawing.Point(906, 286)
        Me.hline28.Name = "hline28"
        Me.hline28.Size = New System.Drawing.Size(12, 124)
        Me.hline28.TabIndex = 368
        Me.hline28.TabStop = False
        Me.hline28.Visible = False
        '
        'hline27
        '
        Me.hline27.Location = New System.Drawing.Point(888, 286)
        Me.hline27.Name = "hline27"
        Me.hline27.Size = New System.Drawing.Size(12, 124)
        Me.hline27.TabIndex = 367
        Me.hline27.TabStop = False
        Me.hline27.Visible = False
        '
        'hline26
        '
        Me.hline26.Location = New System.Drawing.Point(870, 286)
        Me.hline26.Name = "hline26"
        Me.hline26.Size = New System.Drawing.Size(12, 124)
        Me.hline26.TabIndex = 366
        Me.hline26.TabStop = False
        Me.hline26.Visible = False
        '
        'hline25
        '
        Me.hline25.Location = New System.Drawing.Point(852, 286)
        Me.hline25.Name = "hline25"
        Me.hline25.Size = New System.Drawing.Size(12, 124)
        Me.hline25.TabIndex = 365
        Me.hline25.TabStop = False
        Me.hline25.Visible = False
        '
        'hline24
        '
        Me.hline24.Location = New System.Drawing.Point(834, 286)
        Me.hline24.Name = "hline24"
        Me.hline24.Size = New System.Drawing.Size(12, 124)
        Me.hline24.TabIndex = 364
        Me.hline24.TabStop = False
        Me.hline24.Visible = False
        '
        'hline23
        '
        Me.hline23.Location = New System.Drawing.Point(960, 156)
        Me.hline23.Name = "hline23"
        Me.hline23.Size = New System.Drawing.Size(12, 124)
        Me.hline23.TabIndex = 363
        Me.hline23.TabStop = False
        Me.hline23.Visible = False
        '
        'hline22
        '
        Me.hline22.Location = New System.Drawing.Point(942, 156)
        Me.hline22.Name = "hline22"
        Me.hline22.Size = New System.Drawing.Size(12, 124)

    End Sub

End Class
