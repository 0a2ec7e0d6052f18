Partial Class Form3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'P30
        '
        Me.P30.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P30.Location = New System.Drawing.Point(0, 0)
        Me.P30.Margin = New System.Windows.Forms.Padding(2)
        Me.P30.Name = "P30"
        Me.P30.Size = New System.Drawing.Size(134, 130)
        Me.P30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P30.TabIndex = 131
        Me.P30.TabStop = False
        '
        'P31
        '
        Me.P31.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P31.Location = New System.Drawing.Point(0, 0)
        Me.P31.Margin = New System.Windows.Forms.Padding(2)
        Me.P31.Name = "P31"
        Me.P31.Size = New System.Drawing.Size(134, 130)
        Me.P31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P31.TabIndex = 132
        Me.P31.TabStop = False
        '
        'P32
        '
        Me.P32.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P32.Location = New System.Drawing.Point(0, 0)
        Me.P32.Margin = New System.Windows.Forms.Padding(2)
        Me.P32.Name = "P32"
        Me.P32.Size = New System.Drawing.Size(134, 130)
        Me.P32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P32.TabIndex = 133
        Me.P32.TabStop = False
        '
        'P33
        '
        Me.P33.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P33.Location = New System.Drawing.Point(0, 0)
        Me.P33.Margin = New System.Windows.Forms.Padding(2)
        Me.P33.Name = "P33"
        Me.P33.Size = New System.Drawing.Size(134, 130)
        Me.P33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P33.TabIndex = 134
        Me.P33.TabStop = False
        '
        'P34
        '
        Me.P34.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P34.Location = New System.Drawing.Point(0, 0)
        Me.P34.Margin = New System.Windows.Forms.Padding(2)
        Me.P34.Name = "P34"
        Me.P34.Size = New System.Drawing.Size(134, 130)
        Me.P34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P34.TabIndex = 135
        Me.P34.TabStop = False
        '
        'P35
        '
        Me.P35.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P35.Location = New System.Drawing.Point(0, 0)
        Me.P35.Margin = New System.Windows.Forms.Padding(2)
        Me.P35.Name = "P35"
        Me.P35.Size = New System.Drawing.Size(134, 130)
        Me.P35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P35.TabIndex = 136
        Me.P35.TabStop = False
        '
        'P36
        '
        Me.P36.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P36.Location = New System.Drawing.Point(0, 0)
        Me.P36.Margin = New System.Windows.Forms.Padding(2)
        Me.P36.Name = "P36"
        Me.P36.Size = New System.Drawing.Size(134, 130)
        Me.P36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P36.TabIndex = 137
        Me.P36.TabStop = False
        '
        'P37
        '
        Me.P37.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P37.Location = New System.Drawing.Point(0, 0)
        Me.P37.Margin = New System.Windows.Forms.Padding(2)
        Me.P37.Name = "P37"
        Me.P37.Size = New System.Drawing.Size(134, 130)
        Me.P37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P37.TabIndex = 138
        Me.P37.TabStop = False
        '
        'P38
        '
        Me.P38.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P38.Location = New System.Drawing.Point(0, 0)
        Me.P38.Margin = New System.Windows.Forms.Padding(2)
        Me.P38.Name = "P38"
        Me.P38.Size = New System.Drawing.Size(134, 130)
        Me.P38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P38.TabIndex = 139
        Me.P38.TabStop = False
        '
        'P39
        '
        Me.P39.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P39.Location = New System.Drawing.Point(0, 0)
        Me.P39.Margin = New System.Windows.Forms.Padding(2)
        Me.P39.Name = "P39"
        Me.P39.Size = New System.Drawing.Size(134, 130)
        Me.P39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P39.TabIndex = 140
        Me.P39.TabStop = False
        '
        'P40
        '
        Me.P40.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P40.Location = New System.Drawing.Point(0, 0)
        Me.P40.Margin = New System.Windows.Forms.Padding(2)
        Me.P40.Name = "P40"
        Me.P40.Size = New System.Drawing.Size(134, 130)
        Me.P40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P40.TabIndex = 141
        Me.P40.TabStop = False
        '
        'P41
        '
        Me.P41.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P41.Location = New System.Drawing.Point(0, 0)
        Me.P41.Margin = New System.Windows.Forms.Padding(2)
        Me.P41.Name = "P41"
        Me.P41.Size = New System.Drawing.Size(134, 130)
        Me.P41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P41.TabIndex = 142
        Me.P41.TabStop = False
        '
        'P42
        '
        Me.P42.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P42.Location = New System.Drawing.Point(0, 0)
        Me.P42.Margin = New System.Windows.Forms.Padding(2)
        Me.P42.Name = "P42"
        Me.P42.Size = New System.Drawing.Size(134, 130)
        Me.P42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P42.TabIndex = 143
        Me.P42.TabStop = False
        '
        'P43
        '
        Me.P43.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P43.Location = New System.Drawing.Point(0, 0)
        Me.P43.Margin = New System.Windows.Forms.Padding(2)
        Me.P43.Name = "P43"
        Me.P43.Size = New System.Drawing.Size(134, 130)
        Me.P43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P43.TabIndex = 144
        Me.P43.TabStop = False
        '
        'P44
        '
        Me.P44.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P44.Location = New System.Drawing.Point(0, 0)
        Me.P44.Margin = New System.Windows.Forms.Padding(2)
        Me.P44.Name = "P44"
        Me.P44.Size = New System.Drawing.Size(134, 130)
        Me.P44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P44.TabIndex = 145
        Me.P44.TabStop = False
        '
        'P45
        '
        Me.P45.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P45.Location = New System.Drawing.Point(0, 0)
        Me.P45.Margin = New System.Windows.Forms.Padding(2)
        Me.P45.Name = "P45"
        Me.P45.Size = New System.Drawing.Size(134, 130)
        Me.P45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P45.TabIndex = 146
        Me.P45.TabStop = False
        '
        'P46
        '
        Me.P46.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P46.Location = New System.Drawing.Point(0, 0)
        Me.P46.Margin = New System.Windows.Forms.Padding(2)
        Me.P46.Name = "P46"
        Me.P46.Size = New System.Drawing.Size(134, 130)
        Me.P46.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P46.TabIndex = 147
        Me.P46.TabStop = False
        '
        'P47
        '
        Me.P47.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P47.Location = New System.Drawing.Point(0, 0)
        Me.P47.Margin = New System.Windows.Forms.Padding(2)
        Me.P47.Name = "P47"
        Me.P47.Size = New System.Drawing.Size(134, 130)
        Me.P47.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P47.TabIndex = 148
        Me.P47.TabStop = False
        '
        'P48
        '
        Me.P48.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P48.Location = New System.Drawing.Point(0, 0)
        Me.P48.Margin = New System.Windows.Forms.Padding(2)
        Me.P48.Name = "P48"
        Me.P48.Size = New System.Drawing.Size(134, 130)
        Me.P48.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P48.TabIndex = 149
        Me.P48.TabStop = False
        '
        'P49
        '
        Me.P49.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P49.Location = New System.Drawing.Point(0, 0)
        Me.P49.Margin = New System.Windows.Forms.Padding(2)
        Me.P49.Name = "P49"
        Me.P49.Size = New System.Drawing.Size(134, 130)
        Me.P49.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P49.TabIndex = 150
        Me.P49.TabStop = False
        '
        'P50
        '
        Me.P50.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P50.Location = New System.Drawing.Point(0, 0)
        Me.P50.Margin = New System.Windows.Forms.Padding(2)
        Me.P50.Name = "P50"
        Me.P50.Size = New System.Drawing.Size(134, 130)
        Me.P50.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P50.TabIndex = 151
        Me.P50.TabStop = False
        '
        'P51
        '
        Me.P51.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P51.Location = New System.Drawing.Point(0, 0)
        Me.P51.Margin = New System.Windows.Forms.Padding(2)
        Me.P51.Name = "P51"
        Me.P51.Size = New System.Drawing.Size(134, 130)
        Me.P51.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P51.TabIndex = 152
        Me.P51.TabStop = False
        '
        'P52
        '
        Me.P52.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P52.Location = New System.Drawing.Point(0, 0)
        Me.P52.Margin = New System.Windows.Forms.Padding(2)
        Me.P52.Name = "P52"
        Me.P52.Size = New System.Drawing.Size(134, 130)
        Me.P52.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P52.TabIndex = 153
        Me.P52.TabStop = False
        '
        'P53
        '
        Me.P53.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P53.Location = New System.Drawing.Point(0, 0)
        Me.P53.Margin = New System.Windows.Forms.Padding(2)
        Me.P53.Name = "P53"
        Me.P53.Size = New System.Drawing.Size(134, 130)
        Me.P53.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P53.TabIndex = 154
        Me.P53.TabStop = False
        '
        'P54
        '
        Me.P54.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P54.Location = New System.Drawing.Point(0, 0)
        Me.P54.Margin = New System.Windows.Forms.Padding(2)
        Me.P54.Name = "P54"
        Me.P54.Size = New System.Drawing.Size(134, 130)
        Me.P54.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P54.TabIndex = 155
        Me.P54.TabStop = False
        '
        'P55
        '
        Me.P55.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P55.Location = New System.Drawing.Point(0, 0)
        Me.P55.Margin = New System.Windows.Forms.Padding(2)
        Me.P55.Name = "P55"
        Me.P55.Size = New System.Drawing.Size(134, 130)
        Me.P55.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P55.TabIndex = 156
        Me.P55.TabStop = False
        '
        'P56
        '
        Me.P56.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P56.Location = New System.Drawing.Point(0, 0)
        Me.P56.Margin = New System.Windows.Forms.Padding(2)
        Me.P56.Name = "P56"
        Me.P56.Size = New System.Drawing.Size(134, 130)
        Me.P56.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P56.TabIndex = 157
        Me.P56.TabStop = False
        '
        'P57
        '
        Me.P57.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P57.Location = New System.Drawing.Point(0, 0)
        Me.P57.Margin = New System.Windows.Forms.Padding(2)
        Me.P57.Name = "P57"
        Me.P57.Size = New System.Drawing.Size(134, 130)
        Me.P57.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P57.TabIndex = 158
        Me.P57.TabStop = False
        '
        'P58
        '
        Me.P58.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P58.Location = New System.Drawing.Point(0, 0)
        Me.P58.Margin = New System.Windows.Forms.Padding(2)
        Me.P58.Name = "P58"
        Me.P58.Size = New System.Drawing.Size(134, 130)
        Me.P58.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P58.TabIndex = 159
        Me.P58.TabStop = False
        '
        'P59
        '
        Me.P59.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P59.Location = New System.Drawing.Point(0, 0)
        Me.P59.Margin = New System.Windows.Forms.Padding(2)
        Me.P59.Name = "P59"
        Me.P59.Size = New System.Drawing.Size(134, 130)
        Me.P59.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P59.TabIndex = 160
        Me.P59.TabStop = False
        '
        'P60
        '
        Me.P60.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P60.Location = New System.Drawing.Point(0, 0)
        Me.P60.Margin = New System.Windows.Forms.Padding(2)
        Me.P60.Name = "P60"
        Me.P60.Size = New System.Drawing.Size(134, 130)
        Me.P60.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P60.TabIndex = 161
        Me.P60.TabStop = False
        '
        'P61
        '
        Me.P61.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P61.Location = New System.Drawing.Point(0, 0)
        Me.P61.Margin = New System.Windows.Forms.Padding(2)
        Me.P61.Name = "P61"
        Me.P61.Size = New System.Drawing.Size(134, 130)
        Me.P61.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P61.TabIndex = 162
        Me.P61.TabStop = False
        '
        'P62
        '
        Me.P62.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P62.Location = New System.Drawing.Point(0, 0)
        Me.P62.Margin = New System.Windows.Forms.Padding(2)
        Me.P62.Name = "P62"
        Me.P62.Size = New System.Drawing.Size(134, 130)
        Me.P62.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P62.TabIndex = 163
        Me.P62.TabStop = False
        '
        'P63
        '
        Me.P63.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P63.Location = New System.Drawing.Point(0, 0)
        Me.P63.Margin = New System.Windows.Forms.Padding(2)
        Me.P63.Name = "P63"
        Me.P63.Size = New System.Drawing.Size(134, 130)
        Me.P63.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P63.TabIndex = 164
        Me.P63.TabStop = False
        '
        'P64
        '
        Me.P64.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P64.Location = New System.Drawing.Point(0, 0)
        Me.P64.Margin = New System.Windows.Forms.Padding(2)
        Me.P64.Name = "P64"
        Me.P64.Size = New System.Drawing.Size(134, 130)
        Me.P64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P64.TabIndex = 165
        Me.P64.TabStop = False
        '
        'P65
        '
        Me.P65.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P65.Location = New System.Drawing.Point(0, 0)
        Me.P65.Margin = New System.Windows.Forms.Padding(2)
        Me.P65.Name = "P65"
        Me.P65.Size = New System.Drawing.Size(134, 130)
        Me.P65.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P65.TabIndex = 166
        Me.P65.TabStop = False
        '
        'P66
        '
        Me.P66.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P66.Location = New System.Drawing.Point(0, 0)
        Me.P66.Margin = New System.Windows.Forms.Padding(2)
        Me.P66.Name = "P66"
        Me.P66.Size = New System.Drawing.Size(134, 130)
        Me.P66.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P66.TabIndex = 167
        Me.P66.TabStop = False
        '
        'P67
        '
        Me.P67.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P67.Location = New System.Drawing.Point(0, 0)
        Me.P67.Margin = New System.Windows.Forms.Padding(2)
        Me.P67.Name = "P67"
        Me.P67.Size = New System.Drawing.Size(134, 130)
        Me.P67.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P67.TabIndex = 168
        Me.P67.TabStop = False
        '
        'P68
        '
        Me.P68.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P68.Location = New System.Drawing.Point(0, 0)
        Me.P68.Margin = New System.Windows.Forms.Padding(2)
        Me.P68.Name = "P68"
        Me.P68.Size = New System.Drawing.Size(134, 130)
        Me.P68.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P68.TabIndex = 169
        Me.P68.TabStop = False
        '
        'P69
        '
        Me.P69.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P69.Location = New System.Drawing.Point(0, 0)
        Me.P69.Margin = New System.Windows.Forms.Padding(2)
        Me.P69.Name = "P69"
        Me.P69.Size = New System.Drawing.Size(134, 130)
        Me.P69.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P69.TabIndex = 170
        Me.P69.TabStop = False
        '
        'P70
        '
        Me.P70.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P70.Location = New System.Drawing.Point(0, 0)
        Me.P70.Margin = New System.Windows.Forms.Padding(2)
        Me.P70.Name = "P70"
        Me.P70.Size = New System.Drawing.Size(134, 130)
        Me.P70.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P70.TabIndex = 171
        Me.P70.TabStop = False
        '
        'P71
        '
        Me.P71.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P71.Location = New System.Drawing.Point(0, 0)
        Me.P71.Margin = New System.Windows.Forms.Padding(2)
        Me.P71.Name = "P71"
        Me.P71.Size = New System.Drawing.Size(134, 130)
        Me.P71.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P71.TabIndex = 172
        Me.P71.TabStop = False
        '
        'P72
        '
        Me.P72.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P72.Location = New System.Drawing.Point(0, 0)
        Me.P72.Margin = New System.Windows.Forms.Padding(2)
        Me.P72.Name = "P72"
        Me.P72.Size = New System.Drawing.Size(134, 130)
        Me.P72.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P72.TabIndex = 173
        Me.P72.TabStop = False
        '
        'P73
        '
        Me.P73.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P73.Location = New System.Drawing.Point(0, 0)
        Me.P73.Margin = New System.Windows.Forms.Padding(2)
        Me.P73.Name = "P73"
        Me.P73.Size = New System.Drawing.Size(134, 130)
        Me.P73.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P73.TabIndex = 174
        Me.P73.TabStop = False
        '
        'P74
        '
        Me.P74.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P74.Location = New System.Drawing.Point(0, 0)
        Me.P74.Margin = New System.Windows.Forms.Padding(2)
        Me.P74.Name = "P74"
        Me.P74.Size = New System.Drawing.Size(134, 130)
        Me.P74.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P74.TabIndex = 175
        Me.P74.TabStop = False
        '
        'P75
        '
        Me.P75.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P75.Location = New System.Drawing.Point(0, 0)
        Me.P75.Margin = New System.Windows.Forms.Padding(2)
        Me.P75.Name = "P75"
        Me.P75.Size = New System.Drawing.Size(134, 130)
        Me.P75.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P75.TabIndex = 176
        Me.P75.TabStop = False
        '
        'P76
        '
        Me.P76.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P76.Location = New System.Drawing.Point(0, 0)
        Me.P76.Margin = New System.Windows.Forms.Padding(2)
        Me.P76.Name = "P76"
        Me.P76.Size = New System.Drawing.Size(134, 130)
        Me.P76.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P76.TabIndex = 177
        Me.P76.TabStop = False
        '
        'P77
        '
        Me.P77.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P77.Location = New System.Drawing.Point(0, 0)
        Me.P77.Margin = New System.Windows.Forms.Padding(2)
        Me.P77.Name = "P77"
        Me.P77.Size = New System.Drawing.Size(134, 130)
        Me.P77.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P77.TabIndex = 178
        Me.P77.TabStop = False
        '
        'P78
        '
        Me.P78.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P78.Location = New System.Drawing.Point(0, 0)
        Me.P78.Margin = New System.Windows.Forms.Padding(2)
        Me.P78.Name = "P78"
        Me.P78.Size = New System.Drawing.Size(134, 130)
        Me.P78.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P78.TabIndex = 179
        Me.P78.TabStop = False
        '
        'P79
        '
        Me.P79.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P79.Location = New System.Drawing.Point(0, 0)
        Me.P79.Margin = New System.Windows.Forms.Padding(2)
        Me.P79.Name = "P79"
        Me.P79.Size = New System.Drawing.Size(134, 130)
        Me.P79.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P79.TabIndex = 180
        Me.P79.TabStop = False
        '
        'P80
        '
        Me.P80.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P80.Location = New System.Drawing.Point(0, 0)
        Me.P80.Margin = New System.Windows.Forms.Padding(2)
        Me.P80.Name = "P80"
        Me.P80.Size = New System.Drawing.Size(134, 130)
        Me.P80.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P80.TabIndex = 181
        Me.P80.TabStop = False
        '
        'P81
        '
        Me.P81.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P81.Location = New System.Drawing.Point(0, 0)
        Me.P81.Margin = New System.Windows.Forms.Padding(2)
        Me.P81.Name = "P81"
        Me.P81.Size = New System.Drawing.Size(134, 130)
        Me.P81.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P81.TabIndex = 182
        Me.P81.TabStop = False
        '
        'P82
        '
        Me.P82.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P82.Location = New System.Drawing.Point(0, 0)
        Me.P82.Margin = New System.Windows.Forms.Padding(2)
        Me.P82.Name = "P82"
        Me.P82.Size = New System.Drawing.Size(134, 130)
        Me.P82.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P82.TabIndex = 183
        Me.P82.TabStop = False
        '
        'P83
        '
        Me.P83.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P83.Location = New System.Drawing.Point(0, 0)
        Me.P83.Margin = New System.Windows.Forms.Padding(2)
        Me.P83.Name = "P83"
        Me.P83.Size = New System.Drawing.Size(134, 130)
        Me.P83.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P83.TabIndex = 184
        Me.P83.TabStop = False
        '
        'P84
        '
        Me.P84.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P84.Location = New System.Drawing.Point(0, 0)
        Me.P84.Margin = New System.Windows.Forms.Padding(2)
        Me.P84.Name = "P84"
        Me.P84.Size = New System.Drawing.Size(134, 130)
        Me.P84.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P84.TabIndex = 185
        Me.P84.TabStop = False
        '
        'P85
        '
        Me.P85.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P85.Location = New System.Drawing.Point(0, 0)
        Me.P85.Margin = New System.Windows.Forms.Padding(2)
        Me.P85.Name = "P85"
        Me.P85.Size = New System.Drawing.Size(134, 130)
        Me.P85.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P85.TabIndex = 186
        Me.P85.TabStop = False
        '
        'P86
        '
        Me.P86.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P86.Location = New System.Drawing.Point(0, 0)
        Me.P86.Margin = New System.Windows.Forms.Padding(2)
        Me.P86.Name = "P86"
        Me.P86.Size = New System.Drawing.Size(134, 130)
        Me.P86.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P86.TabIndex = 187
        Me.P86.TabStop = False
        '
        'P87
        '
        Me.P87.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P87.Location = New System.Drawing.Point(0, 0)
        Me.P87.Margin = New System.Windows.Forms.Padding(2)
        Me.P87.Name = "P87"
        Me.P87.Size = New System.Drawing.Size(134, 130)
        Me.P87.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P87.TabIndex = 188
        Me.P87.TabStop = False
        '
        'P88
        '
        Me.P88.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P88.Location = New System.Drawing.Point(0, 0)
        Me.P88.Margin = New System.Windows.Forms.Padding(2)
        Me.P88.Name = "P88"
        Me.P88.Size = New System.Drawing.Size(134, 130)
        Me.P88.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P88.TabIndex = 189
        Me.P88.TabStop = False
        '
        'P89
        '
        Me.P89.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P89.Location = New System.Drawing.Point(0, 0)
        Me.P89.Margin = New System.Windows.Forms.Padding(2)
        Me.P89.Name = "P89"
        Me.P89.Size = New System.Drawing.Size(134, 130)
        Me.P89.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P89.TabIndex = 190
        Me.P89.TabStop = False
        '
        'P90
        '
        Me.P90.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P90.Location = New System.Drawing.Point(0, 0)
        Me.P90.Margin = New System.Windows.Forms.Padding(2)
        Me.P90.Name = "P90"
        Me.P90.Size = New System.Drawing.Size(134, 130)
        Me.P90.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P90.TabIndex = 191
        Me.P90.TabStop = False
        '
        'P91
        '
        Me.P91.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P91.Location = New System.Drawing.Point(0, 0)
        Me.P91.Margin = New System.Windows.Forms.Padding(2)
        Me.P91.Name = "P91"
        Me.P91.Size = New System.Drawing.Size(134, 130)
        Me.P91.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P91.TabIndex = 192
        Me.P91.TabStop = False
        '
        'P92
        '
        Me.P92.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P92.Location = New System.Drawing.Point(0, 0)
        Me.P92.Margin = New System.Windows.Forms.Padding(2)
        Me.P92.Name = "P92"
        Me.P92.Size = New System.Drawing.Size(134, 130)
        Me.P92.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P92.TabIndex = 193
        Me.P92.TabStop = False
        '
        'P93
        '
        Me.P93.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P93.Location = New System.Drawing.Point(0, 0)
        Me.P93.Margin = New System.Windows.Forms.Padding(2)
        Me.P93.Name = "P93"
        Me.P93.Size = New System.Drawing.Size(134, 130)
        Me.P93.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P93.TabIndex = 194
        Me.P93.TabStop = False
        '
        'P94
        '
        Me.P94.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P94.Location = New System.Drawing.Point(0, 0)
        Me.P94.Margin = New System.Windows.Forms.Padding(2)
        Me.P94.Name = "P94"
        Me.P94.Size = New System.Drawing.Size(134, 130)
        Me.P94.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P94.TabIndex = 195
        Me.P94.TabStop = False
        '
        'P95
        '
        Me.P95.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P95.Location = New System.Drawing.Point(0, 0)
        Me.P95.Margin = New System.Windows.Forms.Padding(2)
        Me.P95.Name = "P95"
        Me.P95.Size = New System.Drawing.Size(134, 130)
        Me.P95.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P95.TabIndex = 196
        Me.P95.TabStop = False
        '
        'P96
        '
        Me.P96.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P96.Location = New System.Drawing.Point(0, 0)
        Me.P96.Margin = New System.Windows.Forms.Padding(2)
        Me.P96.Name = "P96"
        Me.P96.Size = New System.Drawing.Size(134, 130)
        Me.P96.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P96.TabIndex = 197
        Me.P96.TabStop = False
        '
        'P97
        '
        Me.P97.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P97.Location = New System.Drawing.Point(0, 0)
        Me.P97.Margin = New System.Windows.Forms.Padding(2)
        Me.P97.Name = "P97"
        Me.P97.Size = New System.Drawing.Size(134, 130)
        Me.P97.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P97.TabIndex = 198
        Me.P97.TabStop = False
        '
        'P98
        '
        Me.P98.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P98.Location = New System.Drawing.Point(0, 0)
        Me.P98.Margin = New System.Windows.Forms.Padding(2)
        Me.P98.Name = "P98"
        Me.P98.Size = New System.Drawing.Size(134, 130)
        Me.P98.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P98.TabIndex = 199
        Me.P98.TabStop = False
        '
        'P99
        '
        Me.P99.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P99.Location = New System.Drawing.Point(0, 0)
        Me.P99.Margin = New System.Windows.Forms.Padding(2)
        Me.P99.Name = "P99"
        Me.P99.Size = New System.Drawing.Size(134, 130)
        Me.P99.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P99.TabIndex = 200
        Me.P99.TabStop = False
        '
        'P20
        '
        Me.P20.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P20.Location = New System.Drawing.Point(0, 0)
        Me.P20.Margin = New System.Windows.Forms.Padding(2)
        Me.P20.Name = "P20"
        Me.P20.Size = New System.Drawing.Size(134, 130)
        Me.P20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P20.TabIndex = 121
        Me.P20.TabStop = False
        '
        'P100
        '
        Me.P100.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P100.Location = New System.Drawing.Point(-2, 0)
        Me.P100.Margin = New System.Windows.Forms.Padding(2)
        Me.P100.Name = "P100"
        Me.P100.Size = New System.Drawing.Size(134, 130)
        Me.P100.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P100.TabIndex = 205
        Me.P100.TabStop = False
        '
        'P101
        '
        Me.P101.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P101.Location = New System.Drawing.Point(0, 0)
        Me.P101.Margin = New System.Windows.Forms.Padding(2)
        Me.P101.Name = "P101"
        Me.P101.Size = New System.Drawing.Size(134, 130)
        Me.P101.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P101.TabIndex = 206
        Me.P101.TabStop = False
        '
        'P102
        '
        Me.P102.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P102.Location = New System.Drawing.Point(-2, 2)
        Me.P102.Margin = New System.Windows.Forms.Padding(2)
        Me.P102.Name = "P102"
        Me.P102.Size = New System.Drawing.Size(134, 130)
        Me.P102.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P102.TabIndex = 207
        Me.P102.TabStop = False
        '
        'P103
        '
        Me.P103.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P103.Location = New System.Drawing.Point(-2, 2)
        Me.P103.Margin = New System.Windows.Forms.Padding(2)
        Me.P103.Name = "P103"
        Me.P103.Size = New System.Drawing.Size(134, 130)
        Me.P103.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P103.TabIndex = 208
        Me.P103.TabStop = False
        '
        'P104
        '
        Me.P104.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P104.Location = New System.Drawing.Point(-2, 2)
        Me.P104.Margin = New System.Windows.Forms.Padding(2)
        Me.P104.Name = "P104"
        Me.P104.Size = New System.Drawing.Size(134, 130)
        Me.P104.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P104.TabIndex = 209
        Me.P104.TabStop = False
        '
        'P105
        '
        Me.P105.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P105.Location = New System.Drawing.Point(2, 2)
        Me.P105.Margin = New System.Windows.Forms.Padding(2)
        Me.P105.Name = "P105"
        Me.P105.Size = New System.Drawing.Size(134, 130)
        Me.P105.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P105.TabIndex = 210
        Me.P105.TabStop = False
        '
        'P106
        '
        Me.P106.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P106.Location = New System.Drawing.Point(2, 0)
        Me.P106.Margin = New System.Windows.Forms.Padding(2)
        Me.P106.Name = "P106"
        Me.P106.Size = New System.Drawing.Size(134, 130)
        Me.P106.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P106.TabIndex = 211
        Me.P106.TabStop = False
        '
        'P107
        '
        Me.P107.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P107.Location = New System.Drawing.Point(0, 0)
        Me.P107.Margin = New System.Windows.Forms.Padding(2)
        Me.P107.Name = "P107"
        Me.P107.Size = New System.Drawing.Size(134, 130)
        Me.P107.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P107.TabIndex = 212
        Me.P107.TabStop = False
        '
        'P108
        '
        Me.P108.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P108.Location = New System.Drawing.Point(0, 0)
        Me.P108.Margin = New System.Windows.Forms.Padding(2)
        Me.P108.Name = "P108"
        Me.P108.Size = New System.Drawing.Size(134, 130)
        Me.P108.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P108.TabIndex = 213
        Me.P108.TabStop = False
        '
        'P109
        '
        Me.P109.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P109.Location = New System.Drawing.Point(0, 0)
        Me.P109.Margin = New System.Windows.Forms.Padding(2)
        Me.P109.Name = "P109"
        Me.P109.Size = New System.Drawing.Size(134, 130)
        Me.P109.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P109.TabIndex = 214
        Me.P109.TabStop = False
        '
        'P110
        '
        Me.P110.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P110.Location = New System.Drawing.Point(0, 0)
        Me.P110.Margin = New System.Windows.Forms.Padding(2)
        Me.P110.Name = "P110"
        Me.P110.Size = New System.Drawing.Size(134, 130)
        Me.P110.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P110.TabIndex = 215
        Me.P110.TabStop = False
        '
        'P111
        '
        Me.P111.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P111.Location = New System.Drawing.Point(2, 2)
        Me.P111.Margin = New System.Windows.Forms.Padding(2)
        Me.P111.Name = "P111"
        Me.P111.Size = New System.Drawing.Size(134, 130)
        Me.P111.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P111.TabIndex = 216
        Me.P111.TabStop = False
        '
        'P112
        '
        Me.P112.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P112.Location = New System.Drawing.Point(2, 2)
        Me.P112.Margin = New System.Windows.Forms.Padding(2)
        Me.P112.Name = "P112"
        Me.P112.Size = New System.Drawing.Size(134, 130)
        Me.P112.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P112.TabIndex = 217
        Me.P112.TabStop = False
        '
        'P113
        '
        Me.P113.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P113.Location = New System.Drawing.Point(-2, 2)
        Me.P113.Margin = New System.Windows.Forms.Padding(2)
        Me.P113.Name = "P113"
        Me.P113.Size = New System.Drawing.Size(134, 130)
        Me.P113.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P113.TabIndex = 218
        Me.P113.TabStop = False
        '
        'P114
        '
        Me.P114.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P114.Location = New System.Drawing.Point(-2, 0)
        Me.P114.Margin = New System.Windows.Forms.Padding(2)
        Me.P114.Name = "P114"
        Me.P114.Size = New System.Drawing.Size(134, 130)
        Me.P114.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P114.TabIndex = 219
        Me.P114.TabStop = False
        '
        'P115
        '
        Me.P115.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P115.Location = New System.Drawing.Point(2, 6)
        Me.P115.Margin = New System.Windows.Forms.Padding(2)
        Me.P115.Name = "P115"
        Me.P115.Size = New System.Drawing.Size(134, 130)
        Me.P115.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P115.TabIndex = 220
        Me.P115.TabStop = False
        '
        'P116
        '
        Me.P116.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P116.Location = New System.Drawing.Point(0, 6)
        Me.P116.Margin = New System.Windows.Forms.Padding(2)
        Me.P116.Name = "P116"
        Me.P116.Size = New System.Drawing.Size(134, 130)
        Me.P116.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P116.TabIndex = 221
        Me.P116.TabStop = False
        '
        'P117
        '
        Me.P117.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P117.Location = New System.Drawing.Point(-2, 6)
        Me.P117.Margin = New System.Windows.Forms.Padding(2)
        Me.P117.Name = "P117"
        Me.P117.Size = New System.Drawing.Size(134, 130)
        Me.P117.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P117.TabIndex = 222
        Me.P117.TabStop = False
        '
        'P118
        '
        Me.P118.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P118.Location = New System.Drawing.Point(2, 6)
        Me.P118.Margin = New System.Windows.Forms.Padding(2)
        Me.P118.Name = "P118"
        Me.P118.Size = New System.Drawing.Size(134, 130)
        Me.P118.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P118.TabIndex = 223
        Me.P118.TabStop = False
        '
        'P119
        '
        Me.P119.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P119.Location = New System.Drawing.Point(2, 8)
        Me.P119.Margin = New System.Windows.Forms.Padding(2)
        Me.P119.Name = "P119"
        Me.P119.Size = New System.Drawing.Size(134, 130)
        Me.P119.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P119.TabIndex = 224
        Me.P119.TabStop = False
        '
        'P120
        '
        Me.P120.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P120.Location = New System.Drawing.Point(-2, 8)
        Me.P120.Margin = New System.Windows.Forms.Padding(2)
        Me.P120.Name = "P120"
        Me.P120.Size = New System.Drawing.Size(134, 130)
        Me.P120.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P120.TabIndex = 225
        Me.P120.TabStop = False
        '
        'P121
        '
        Me.P121.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P121.Location = New System.Drawing.Point(6, 15)
        Me.P121.Margin = New System.Windows.Forms.Padding(2)
        Me.P121.Name = "P121"
        Me.P121.Size = New System.Drawing.Size(134, 130)
        Me.P121.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P121.TabIndex = 226
        Me.P121.TabStop = False
        '
        'P122
        '
        Me.P122.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P122.Location = New System.Drawing.Point(2, 11)
        Me.P122.Margin = New System.Windows.Forms.Padding(2)
        Me.P122.Name = "P122"
        Me.P122.Size = New System.Drawing.Size(134, 130)
        Me.P122.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P122.TabIndex = 227
        Me.P122.TabStop = False
        '
        'P123
        '
        Me.P123.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P123.Location = New System.Drawing.Point(9, 9)
        Me.P123.Margin = New System.Windows.Forms.Padding(2)
        Me.P123.Name = "P123"
        Me.P123.Size = New System.Drawing.Size(134, 130)
        Me.P123.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P123.TabIndex = 228
        Me.P123.TabStop = False
        '
        'P124
        '
        Me.P124.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P124.Location = New System.Drawing.Point(2, 9)
        Me.P124.Margin = New System.Windows.Forms.Padding(2)
        Me.P124.Name = "P124"
        Me.P124.Size = New System.Drawing.Size(134, 130)
        Me.P124.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P124.TabIndex = 229
        Me.P124.TabStop = False
        '
        'P125
        '
        Me.P125.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P125.Location = New System.Drawing.Point(2, 9)
        Me.P125.Margin = New System.Windows.Forms.Padding(2)
        Me.P125.Name = "P125"
        Me.P125.Size = New System.Drawing.Size(134, 130)
        Me.P125.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P125.TabIndex = 230
        Me.P125.TabStop = False
        '
        'P126
        '
        Me.P126.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P126.Location = New System.Drawing.Point(2, 9)
        Me.P126.Margin = New System.Windows.Forms.Padding(2)
        Me.P126.Name = "P126"
        Me.P126.Size = New System.Drawing.Size(134, 130)
        Me.P126.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P126.TabIndex = 231
        Me.P126.TabStop = False
        '
        'P128
        '
        Me.P128.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P128.Location = New System.Drawing.Point(15, 24)
        Me.P128.Margin = New System.Windows.Forms.Padding(2)
        Me.P128.Name = "P128"
        Me.P128.Size = New System.Drawing.Size(134, 130)
        Me.P128.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P128.TabIndex = 232
        Me.P128.TabStop = False
        '
        'P129
        '
        Me.P129.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P129.Location = New System.Drawing.Point(6, 17)
        Me.P129.Margin = New System.Windows.Forms.Padding(2)
        Me.P129.Name = "P129"
        Me.P129.Size = New System.Drawing.Size(134, 130)
        Me.P129.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P129.TabIndex = 233
        Me.P129.TabStop = False
        '
        'P130
        '
        Me.P130.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P130.Location = New System.Drawing.Point(14, 17)
        Me.P130.Margin = New System.Windows.Forms.Padding(2)
        Me.P130.Name = "P130"
        Me.P130.Size = New System.Drawing.Size(134, 130)
        Me.P130.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P130.TabIndex = 234
        Me.P130.TabStop = False
        '
        'P131
        '
        Me.P131.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P131.Location = New System.Drawing.Point(12, 17)
        Me.P131.Margin = New System.Windows.Forms.Padding(2)
        Me.P131.Name = "P131"
        Me.P131.Size = New System.Drawing.Size(134, 130)
        Me.P131.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P131.TabIndex = 235
        Me.P131.TabStop = False
        '
        'P132
        '
        Me.P132.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P132.Location = New System.Drawing.Point(19, 11)
        Me.P132.Margin = New System.Windows.Forms.Padding(2)
        Me.P132.Name = "P132"
        Me.P132.Size = New System.Drawing.Size(134, 130)
        Me.P132.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P132.TabIndex = 236
        Me.P132.TabStop = False
        '
        'P133
        '
        Me.P133.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P133.Location = New System.Drawing.Point(9, 17)
        Me.P133.Margin = New System.Windows.Forms.Padding(2)
        Me.P133.Name = "P133"
        Me.P133.Size = New System.Drawing.Size(134, 130)
        Me.P133.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P133.TabIndex = 237
        Me.P133.TabStop = False
        '
        'P134
        '
        Me.P134.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P134.Location = New System.Drawing.Point(19, 17)
        Me.P134.Margin = New System.Windows.Forms.Padding(2)
        Me.P134.Name = "P134"
        Me.P134.Size = New System.Drawing.Size(134, 130)
        Me.P134.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P134.TabIndex = 238
        Me.P134.TabStop = False
        '
        'P135
        '
        Me.P135.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P135.Location = New System.Drawing.Point(19, 11)
        Me.P135.Margin = New System.Windows.Forms.Padding(2)
        Me.P135.Name = "P135"
        Me.P135.Size = New System.Drawing.Size(134, 130)
        Me.P135.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P135.TabIndex = 239
        Me.P135.TabStop = False
        '
        'P136
        '
        Me.P136.ContextMenuStrip = Me.ContextMenuStrip3
        Me.P136.Location = New System.Drawing.Point(18, 17)
    End Sub
End Class
