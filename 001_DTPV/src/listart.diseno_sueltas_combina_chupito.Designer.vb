Partial Class listart
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'ComboBox44
        '
        Me.ComboBox44.FormattingEnabled = True
        Me.ComboBox44.Location = New System.Drawing.Point(391, 45)
        Me.ComboBox44.Name = "ComboBox44"
        Me.ComboBox44.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox44.TabIndex = 43
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(336, 21)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(19, 13)
        Me.Label165.TabIndex = 42
        Me.Label165.Text = "10"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(320, 2)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(50, 13)
        Me.Label166.TabIndex = 41
        Me.Label166.Text = "Posicion:"
        '
        'TextBox101
        '
        Me.TextBox101.Location = New System.Drawing.Point(602, 18)
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(36, 20)
        Me.TextBox101.TabIndex = 40
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(599, 2)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(32, 13)
        Me.Label167.TabIndex = 39
        Me.Label167.Text = "Cant."
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(386, 2)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(63, 13)
        Me.Label168.TabIndex = 38
        Me.Label168.Text = "Ingrediente:"
        '
        'ComboBox45
        '
        Me.ComboBox45.FormattingEnabled = True
        Me.ComboBox45.Location = New System.Drawing.Point(390, 18)
        Me.ComboBox45.Name = "ComboBox45"
        Me.ComboBox45.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox45.TabIndex = 37
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(22, 237)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(13, 13)
        Me.Label169.TabIndex = 36
        Me.Label169.Text = "9"
        '
        'TextBox102
        '
        Me.TextBox102.Location = New System.Drawing.Point(288, 234)
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(36, 20)
        Me.TextBox102.TabIndex = 35
        '
        'ComboBox46
        '
        Me.ComboBox46.FormattingEnabled = True
        Me.ComboBox46.Location = New System.Drawing.Point(76, 234)
        Me.ComboBox46.Name = "ComboBox46"
        Me.ComboBox46.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox46.TabIndex = 34
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(22, 210)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(13, 13)
        Me.Label170.TabIndex = 33
        Me.Label170.Text = "8"
        '
        'TextBox103
        '
        Me.TextBox103.Location = New System.Drawing.Point(288, 207)
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(36, 20)
        Me.TextBox103.TabIndex = 32
        '
        'ComboBox47
        '
        Me.ComboBox47.FormattingEnabled = True
        Me.ComboBox47.Location = New System.Drawing.Point(76, 207)
        Me.ComboBox47.Name = "ComboBox47"
        Me.ComboBox47.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox47.TabIndex = 31
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(22, 183)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(13, 13)
        Me.Label171.TabIndex = 30
        Me.Label171.Text = "7"
        '
        'TextBox104
        '
        Me.TextBox104.Location = New System.Drawing.Point(288, 180)
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(36, 20)
        Me.TextBox104.TabIndex = 29
        '
        'ComboBox48
        '
        Me.ComboBox48.FormattingEnabled = True
        Me.ComboBox48.Location = New System.Drawing.Point(76, 180)
        Me.ComboBox48.Name = "ComboBox48"
        Me.ComboBox48.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox48.TabIndex = 28
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(22, 156)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(13, 13)
        Me.Label172.TabIndex = 27
        Me.Label172.Text = "6"
        '
        'TextBox105
        '
        Me.TextBox105.Location = New System.Drawing.Point(288, 153)
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Size = New System.Drawing.Size(36, 20)
        Me.TextBox105.TabIndex = 26
        '
        'ComboBox49
        '
        Me.ComboBox49.FormattingEnabled = True
        Me.ComboBox49.Location = New System.Drawing.Point(76, 153)
        Me.ComboBox49.Name = "ComboBox49"
        Me.ComboBox49.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox49.TabIndex = 25
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(22, 129)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(13, 13)
        Me.Label173.TabIndex = 24
        Me.Label173.Text = "5"
        '
        'TextBox106
        '
        Me.TextBox106.Location = New System.Drawing.Point(288, 126)
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Size = New System.Drawing.Size(36, 20)
        Me.TextBox106.TabIndex = 23
        '
        'ComboBox50
        '
        Me.ComboBox50.FormattingEnabled = True
        Me.ComboBox50.Location = New System.Drawing.Point(76, 126)
        Me.ComboBox50.Name = "ComboBox50"
        Me.ComboBox50.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox50.TabIndex = 22
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(22, 102)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(13, 13)
        Me.Label174.TabIndex = 21
        Me.Label174.Text = "4"
        '
        'TextBox107
        '
        Me.TextBox107.Location = New System.Drawing.Point(288, 99)
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Size = New System.Drawing.Size(36, 20)
        Me.TextBox107.TabIndex = 20
        '
        'ComboBox51
        '
        Me.ComboBox51.FormattingEnabled = True
        Me.ComboBox51.Location = New System.Drawing.Point(77, 98)
        Me.ComboBox51.Name = "ComboBox51"
        Me.ComboBox51.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox51.TabIndex = 19
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(22, 75)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(13, 13)
        Me.Label175.TabIndex = 18
        Me.Label175.Text = "3"
        '
        'TextBox108
        '
        Me.TextBox108.Location = New System.Drawing.Point(288, 72)
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Size = New System.Drawing.Size(36, 20)
        Me.TextBox108.TabIndex = 17
        '
        'ComboBox52
        '
        Me.ComboBox52.FormattingEnabled = True
        Me.ComboBox52.Location = New System.Drawing.Point(77, 72)
        Me.ComboBox52.Name = "ComboBox52"
        Me.ComboBox52.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox52.TabIndex = 16
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(22, 48)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(13, 13)
        Me.Label176.TabIndex = 15
        Me.Label176.Text = "2"
        '
        'TextBox109
        '
        Me.TextBox109.Location = New System.Drawing.Point(288, 45)
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Size = New System.Drawing.Size(36, 20)
        Me.TextBox109.TabIndex = 14
        '
        'ComboBox53
        '
        Me.ComboBox53.FormattingEnabled = True
        Me.ComboBox53.Location = New System.Drawing.Point(77, 45)
        Me.ComboBox53.Name = "ComboBox53"
        Me.ComboBox53.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox53.TabIndex = 13
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(22, 21)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(13, 13)
        Me.Label177.TabIndex = 12
        Me.Label177.Text = "1"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(6, 2)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(50, 13)
        Me.Label178.TabIndex = 11
        Me.Label178.Text = "Posicion:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(426, 237)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(170, 26)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "DEMO Ventana Combinacion"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox110
        '
        Me.TextBox110.Location = New System.Drawing.Point(288, 18)
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Size = New System.Drawing.Size(36, 20)
        Me.TextBox110.TabIndex = 7
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(285, 2)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(32, 13)
        Me.Label179.TabIndex = 6
        Me.Label179.Text = "Cant."
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(72, 2)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(63, 13)
        Me.Label180.TabIndex = 5
        Me.Label180.Text = "Ingrediente:"
        '
        'ComboBox54
        '
        Me.ComboBox54.FormattingEnabled = True
        Me.ComboBox54.Location = New System.Drawing.Point(76, 18)
        Me.ComboBox54.Name = "ComboBox54"
        Me.ComboBox54.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox54.TabIndex = 4
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Label181)
        Me.TabPage15.Controls.Add(Me.Label182)
        Me.TabPage15.Controls.Add(Me.Label183)
        Me.TabPage15.Controls.Add(Me.Label184)
        Me.TabPage15.Controls.Add(Me.Label185)
        Me.TabPage15.Controls.Add(Me.Label186)
        Me.TabPage15.Controls.Add(Me.Label187)
        Me.TabPage15.Controls.Add(Me.Label188)
        Me.TabPage15.Controls.Add(Me.Label189)
        Me.TabPage15.Controls.Add(Me.TextBox111)
        Me.TabPage15.Controls.Add(Me.TextBox112)
        Me.TabPage15.Controls.Add(Me.TextBox113)
        Me.TabPage15.Controls.Add(Me.TextBox114)
        Me.TabPage15.Controls.Add(Me.TextBox115)
        Me.TabPage15.Controls.Add(Me.TextBox116)
        Me.TabPage15.Controls.Add(Me.TextBox117)
        Me.TabPage15.Controls.Add(Me.TextBox118)
        Me.TabPage15.Controls.Add(Me.TextBox119)
        Me.TabPage15.Controls.Add(Me.TextBox120)
        Me.TabPage15.Controls.Add(Me.TextBox121)
        Me.TabPage15.Controls.Add(Me.TextBox122)
        Me.TabPage15.Controls.Add(Me.TextBox123)
        Me.TabPage15.Controls.Add(Me.TextBox124)
        Me.TabPage15.Controls.Add(Me.TextBox125)
        Me.TabPage15.Controls.Add(Me.TextBox126)
        Me.TabPage15.Controls.Add(Me.TextBox127)
        Me.TabPage15.Controls.Add(Me.TextBox128)
        Me.TabPage15.Controls.Add(Me.Label190)
        Me.TabPage15.Controls.Add(Me.Label191)
        Me.TabPage15.Controls.Add(Me.Label192)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(651, 273)
        Me.TabPage15.TabIndex = 2
        Me.TabPage15.Text = "Chupito"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(22, 236)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(13, 13)
        Me.Label181.TabIndex = 73
        Me.Label181.Text = "9"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(22, 210)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(13, 13)
        Me.Label182.TabIndex = 72
        Me.Label182.Text = "8"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(22, 184)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(13, 13)
        Me.Label183.TabIndex = 71
        Me.Label183.Text = "7"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(22, 158)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(13, 13)
        Me.Label184.TabIndex = 70
        Me.Label184.Text = "6"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(22, 132)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(13, 13)
        Me.Label185.TabIndex = 69
        Me.Label185.Text = "5"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(22, 106)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(13, 13)
        Me.Label186.TabIndex = 68
        Me.Label186.Text = "4"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(22, 80)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(13, 13)
        Me.Label187.TabIndex = 67
        Me.Label187.Text = "3"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(22, 54)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(13, 13)
        Me.Label188.TabIndex = 66
        Me.Label188.Text = "2"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(22, 28)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(13, 13)
        Me.Label189.TabIndex = 65
        Me.Label189.Text = "1"
        '
        'TextBox111
        '
        Me.TextBox111.Location = New System.Drawing.Point(206, 233)
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Size = New System.Drawing.Size(50, 20)
        Me.TextBox111.TabIndex = 64
        Me.TextBox111.Text = "0"
        '
        'TextBox112
        '
        Me.TextBox112.Location = New System.Drawing.Point(105, 233)
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(50, 20)
        Me.TextBox112.TabIndex = 63
        Me.TextBox112.Text = "0"
        '
        'TextBox113
        '
        Me.TextBox113.Location = New System.Drawing.Point(206, 207)
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Size = New System.Drawing.Size(50, 20)
        Me.TextBox113.TabIndex = 62
        Me.TextBox113.Text = "0"
        '
        'TextBox114
        '
        Me.TextBox114.Location = New System.Drawing.Point(105, 207)
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Size = New System.Drawing.Size(50, 20)
        Me.TextBox114.TabIndex = 61
        Me.TextBox114.Text = "0"
        '
        'TextBox115
        '
        Me.TextBox115.Location = New System.Drawing.Point(206, 181)
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Size = New System.Drawing.Size(50, 20)
        Me.TextBox115.TabIndex = 60
        Me.TextBox115.Text = "0"
        '
        'TextBox116
        '
        Me.TextBox116.Location = New System.Drawing.Point(105, 181)
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.Size = New System.Drawing.Size(50, 20)
        Me.TextBox116.TabIndex = 59
        Me.TextBox116.Text = "0"
        '
        'TextBox117
        '
        Me.TextBox117.Location = New System.Drawing.Point(206, 155)
        Me.TextBox117.Name = "TextBox117"
        Me.TextBox117.Size = New System.Drawing.Size(50, 20)
        Me.TextBox117.TabIndex = 58
        Me.TextBox117.Text = "0"
        '
        'TextBox118
        '
        Me.TextBox118.Location = New System.Drawing.Point(105, 155)
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Size = New System.Drawing.Size(50, 20)
        Me.TextBox118.TabIndex = 57
        Me.TextBox118.Text = "0"
        '
        'TextBox119
        '
        Me.TextBox119.Location = New System.Drawing.Point(206, 129)
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.Size = New System.Drawing.Size(50, 20)
        Me.TextBox119.TabIndex = 56
        Me.TextBox119.Text = "0"
        '
        'TextBox120
        '
        Me.TextBox120.Location = New System.Drawing.Point(105, 129)
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.Size = New System.Drawing.Size(50, 20)
        Me.TextBox120.TabIndex = 55
        Me.TextBox120.Text = "0"
        '
        'TextBox121
        '
        Me.TextBox121.Location = New System.Drawing.Point(206, 103)
        Me.TextBox121.Name = "TextBox121"
        Me.TextBox121.Size = New System.Drawing.Size(50, 20)
        Me.TextBox121.TabIndex = 54
        Me.TextBox121.Text = "0"
        '
        'TextBox122
        '
        Me.TextBox122.Location = New System.Drawing.Point(105, 103)
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.Size = New System.Drawing.Size(50, 20)
        Me.TextBox122.TabIndex = 53
        Me.TextBox122.Text = "0"
        '
        'TextBox123
        '
        Me.TextBox123.Location = New System.Drawing.Point(206, 77)
        Me.TextBox123.Name = "TextBox123"
        Me.TextBox123.Size = New System.Drawing.Size(50, 20)
        Me.TextBox123.TabIndex = 52
        Me.TextBox123.Text = "0"
        '
        'TextBox124
        '
        Me.TextBox124.Location = New System.Drawing.Point(105, 77)
        Me.TextBox124.Name = "TextBox124"
        Me.TextBox124.Size = New System.Drawing.Size(50, 20)
        Me.TextBox124.TabIndex = 51
        Me.TextBox124.Text = "0"
        '
        'TextBox125
        '
        Me.TextBox125.Location = New System.Drawing.Point(206, 51)
        Me.TextBox125.Name = "TextBox125"
        Me.TextBox125.Size = New System.Drawing.Size(50, 20)
        Me.TextBox125.TabIndex = 50
        Me.TextBox125.Text = "0"
        '
        'TextBox126
        '
        Me.TextBox126.Location = New System.Drawing.Point(105, 51)
        Me.TextBox126.Name = "TextBox126"
        Me.TextBox126.Size = New System.Drawing.Size(50, 20)
        Me.TextBox126.TabIndex = 49
        Me.TextBox126.Text = "0"
        '
        'TextBox127
        '
        Me.TextBox127.Location = New System.Drawing.Point(206, 25)
        Me.TextBox127.Name = "TextBox127"
        Me.TextBox127.Size = New System.Drawing.Size(50, 20)
        Me.TextBox127.TabIndex = 48
        Me.TextBox127.Text = "0"
        '
        'TextBox128
        '
        Me.TextBox128.Location = New System.Drawing.Point(105, 25)
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Size = New System.Drawing.Size(50, 20)
        Me.TextBox128.TabIndex = 47
        Me.TextBox128.Text = "0"
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(190, 4)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(95, 13)
        Me.Label190.TabIndex = 46
        Me.Label190.Text = "Precio Iva Incluido"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(96, 4)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(73, 13)
        Me.Label191.TabIndex = 45
        Me.Label191.Text = "Precio sin IVA"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(15, 4)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(34, 13)
        Me.Label192.TabIndex = 44
        Me.Label192.Text = "Tarifa"
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Label193)
        Me.TabPage16.Controls.Add(Me.Label194)
        Me.TabPage16.Controls.Add(Me.Label195)
        Me.TabPage16.Controls.Add(Me.Label196)
        Me.TabPage16.Controls.Add(Me.Label197)
        Me.TabPage16.Controls.Add(Me.Label198)
        Me.TabPage16.Controls.Add(Me.Label199)
        Me.TabPage16.Controls.Add(Me.Label200)
        Me.TabPage16.Controls.Add(Me.Label201)
        Me.TabPage16.Controls.Add(Me.TextBox129)
        Me.TabPage16.Controls.Add(Me.TextBox130)
        Me.TabPage16.Controls.Add(Me.TextBox131)
        Me.TabPage16.Controls.Add(Me.TextBox132)
        Me.TabPage16.Controls.Add(Me.TextBox133)
        Me.TabPage16.Controls.Add(Me.TextBox134)
        Me.TabPage16.Controls.Add(Me.TextBox135)
        Me.TabPage16.Controls.Add(Me.TextBox136)
        Me.TabPage16.Controls.Add(Me.TextBox137)
        Me.TabPage16.Controls.Add(Me.TextBox138)
        Me.TabPage16.Controls.Add(Me.TextBox139)
        Me.TabPage16.Controls.Add(Me.TextBox140)
        Me.TabPage16.Controls.Add(Me.TextBox141)
        Me.TabPage16.Controls.Add(Me.TextBox142)
        Me.TabPage16.Controls.Add(Me.TextBox143)
        Me.TabPage16.Controls.Add(Me.TextBox144)
        Me.TabPage16.Controls.Add(Me.TextBox145)
        Me.TabPage16.Controls.Add(Me.TextBox146)
        Me.TabPage16.Controls.Add(Me.Label202)
        Me.TabPage16.Controls.Add(Me.Label203)
        Me.TabPage16.Controls.Add(Me.Label204)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(651, 273)
        Me.TabPage16.TabIndex = 3
        Me.TabPage16.Text = "Copa"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(22, 237)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(13, 13)
        Me.Label193.TabIndex = 73
        Me.Label193.Text = "9"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(22, 211)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(13, 13)
        Me.Label194.TabIndex = 72
        Me.Label194.Text = "8"
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(22, 185)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(13, 13)
        Me.Label195.TabIndex = 71
        Me.Label195.Text = "7"
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(22, 159)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(13, 13)
        Me.Label196.TabIndex = 70
        Me.Label196.Text = "6"
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(22, 133)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(13, 13)
        Me.Label197.TabIndex = 69
        Me.Label197.Text = "5"
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(22, 107)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(13, 13)
        Me.Label198.TabIndex = 68
        Me.Label198.Text = "4"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(22, 81)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(13, 13)
        Me.Label199.TabIndex = 67
        Me.Label199.Text = "3"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(22, 55)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(13, 13)
        Me.Label200.TabIndex = 66
        Me.Label200.Text = "2"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(22, 29)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(13, 13)
        Me.Label201.TabIndex = 65
        Me.Label201.Text = "1"
        '
        'TextBox129
        '
        Me.TextBox129.Location = New System.Drawing.Point(206, 234)
        Me.TextBox129.Name = "TextBox129"
        Me.TextBox129.Size = New System.Drawing.Size(50, 20)
        Me.TextBox129.TabIndex = 64
        Me.TextBox129.Text = "0"
        '
        'TextBox130
        '
        Me.TextBox130.Location = New System.Drawing.Point(105, 234)
        Me.TextBox130.Name = "TextBox130"
        Me.TextBox130.Size = New System.Drawing.Size(50, 20)
        Me.TextBox130.TabIndex = 63
        Me.TextBox130.Text = "0"
        '
        'TextBox131
        '
        Me.TextBox131.Location = New System.Drawing.Point(206, 208)
        Me.TextBox131.Name = "TextBox131"
        Me.TextBox131.Size = New System.Drawing.Size(50, 20)
        Me.TextBox131.TabIndex = 62
        Me.TextBox131.Text = "0"
        '
        'TextBox132
        '
        Me.TextBox132.Location = New System.Drawing.Point(105, 208)
        Me.TextBox132.Name = "TextBox132"
        Me.TextBox132.Size = New System.Drawing.Size(50, 20)
        Me.TextBox132.TabIndex = 61
        Me.TextBox132.Text = "0"
        '
        'TextBox133
        '
        Me.TextBox133.Location = New System.Drawing.Point(206, 182)
        Me.TextBox133.Name = "TextBox133"
        Me.TextBox133.Size = New System.Drawing.Size(50, 20)
        Me.TextBox133.TabIndex = 60
        Me.TextBox133.Text = "0"
        '
        'TextBox134
        '
        Me.TextBox134.Location = New System.Drawing.Point(105, 182)
        Me.TextBox134.Name = "TextBox134"
        Me.TextBox134.Size = New System.Drawing.Size(50, 20)
        Me.TextBox134.TabIndex = 59
        Me.TextBox134.Text = "0"
        '
        'TextBox135
        '
        Me.TextBox135.Location = New System.Drawing.Point(206, 156)
        Me.TextBox135.Name = "TextBox135"
        Me.TextBox135.Size = New System.Drawing.Size(50, 20)
        Me.TextBox135.TabIndex = 58
        Me.TextBox135.Text = "0"
        '
        'TextBox136
        '
        Me.TextBox136.Location = New System.Drawing.Point(105, 156)
        Me.TextBox136.Name = "TextBox136"
        Me.TextBox136.Size = New System.Drawing.Size(50, 20)
        Me.TextBox136.TabIndex = 57
        Me.TextBox136.Text = "0"
        '
        'TextBox137
        '
        Me.TextBox137.Location = New System.Drawing.Point(206, 130)
        Me.TextBox137.Name = "TextBox137"
        Me.TextBox137.Size = New System.Drawing.Size(50, 20)
        Me.TextBox137.TabIndex = 56
        Me.TextBox137.Text = "0"
        '
        'TextBox138
        '
        Me.TextBox138.Location = New System.Drawing.Point(105, 130)
        Me.TextBox138.Name = "TextBox138"
        Me.TextBox138.Size = New System.Drawing.Size(50, 20)
        Me.TextBox138.TabIndex = 55
        Me.TextBox138.Text = "0"
        '
        'TextBox139
        '
        Me.TextBox139.Location = New System.Drawing.Point(206, 104)
        Me.TextBox139.Name = "TextBox139"
        Me.TextBox139.Size = New System.Drawing.Size(50, 20)
        Me.TextBox139.TabIndex = 54
        Me.TextBox139.Text = "0"
        '
        'TextBox140
        '
        Me.TextBox140.Location = New System.Drawing.Point(105, 104)
        Me.TextBox140.Name = "TextBox140"
        Me.TextBox140.Size = New System.Drawing.Size(50, 20)
        Me.TextBox140.TabIndex = 53
        Me.TextBox140.Text = "0"
        '
        'TextBox141
        '
        Me.TextBox141.Location = New System.Drawing.Point(206, 78)
        Me.TextBox141.Name = "TextBox141"
        Me.TextBox141.Size = New System.Drawing.Size(50, 20)
        Me.TextBox141.TabIndex = 52
        Me.TextBox141.Text = "0"
        '
        'TextBox142
        '
        Me.TextBox142.Location = New System.Drawing.Point(105, 78)
        Me.TextBox142.Name = "TextBox142"
        Me.TextBox142.Size = New System.Drawing.Size(50, 20)
        Me.TextBox142.TabIndex = 51
        Me.TextBox142.Text = "0"
        '
        'TextBox143
        '
        Me.TextBox143.Location = New System.Drawing.Point(206, 52)
        Me.TextBox143.Name = "TextBox143"
        Me.TextBox143.Size = New System.Drawing.Size(50, 20)
        Me.TextBox143.TabIndex = 50
        Me.TextBox143.Text = "0"
        '
        'TextBox144
        '
        Me.TextBox144.Location = New System.Drawing.Point(105, 52)
        Me.TextBox144.Name = "TextBox144"
        Me.TextBox144.Size = New System.Drawing.Size(50, 20)
        Me.TextBox144.TabIndex = 49
        Me.TextBox144.Text = "0"
        '
        'TextBox145
        '
        Me.TextBox145.Location = New System.Drawing.Point(206, 26)
        Me.TextBox145.Name = "TextBox145"
        Me.TextBox145.Size = New System.Drawing.Size(50, 20)
        Me.TextBox145.TabIndex = 48
        Me.TextBox145.Text = "0"
        '
        'TextBox146
        '
        Me.TextBox146.Location = New System.Drawing.Point(105, 26)
        Me.TextBox146.Name = "TextBox146"
        Me.TextBox146.Size = New System.Drawing.Size(50, 20)
        Me.TextBox146.TabIndex = 47
        Me.TextBox146.Text = "0"
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(190, 5)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(95, 13)
        Me.Label202.TabIndex = 46
        Me.Label202.Text = "Precio Iva Incluido"
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(96, 5)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(73, 13)
        Me.Label203.TabIndex = 45
        Me.Label203.Text = "Precio sin IVA"
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(15, 5)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(34, 13)
        Me.Label204.TabIndex = 44
        Me.Label204.Text = "Tarifa"
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.Label205)
        Me.TabPage17.Controls.Add(Me.Label206)
        Me.TabPage17.Controls.Add(Me.TextBox147)
        Me.TabPage17.Controls.Add(Me.RadioButton4)
        Me.TabPage17.Controls.Add(Me.RadioButton5)
        Me.TabPage17.Controls.Add(Me.RadioButton6)
        Me.TabPage17.Controls.Add(Me.Button22)
        Me.TabPage17.Controls.Add(Me.TextBox148)
        Me.TabPage17.Controls.Add(Me.Label207)
        Me.TabPage17.Controls.Add(Me.Label208)
        Me.TabPage17.Controls.Add(Me.ComboBox55)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(651, 273)
        Me.TabPage17.TabIndex = 4
        Me.TabPage17.Text = "Ingrediente / Medidas"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label205.ForeColor = System.Drawing.Color.DarkRed
        Me.Label205.Location = New System.Drawing.Point(8, 126)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(452, 24)
        Me.Label205.TabIndex = 89
        Me.Label205.Text = "No Usar, Automatizado: Se Creara Automaticamente."
        Me.Label205.Visible = False
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(468, 6)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(50, 13)
        Me.Label206.TabIndex = 88
        Me.Label206.Text = "Medidas:"
        '
        'TextBox147
        '
        Me.TextBox147.Location = New System.Drawing.Point(474, 26)
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Size = New System.Drawing.Size(73, 20)
        Me.TextBox147.TabIndex = 87
        Me.TextBox147.Text = "1"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(471, 52)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton4.TabIndex = 7
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "RadioButton4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(471, 75)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(50, 17)
        Me.RadioButton5.TabIndex = 6
        Me.RadioButton5.Text = "Litros"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(471, 98)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(76, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "Kilogramos"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(18, 231)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(161, 23)
        Me.Button22.TabIndex = 4
        Me.Button22.Text = "Crear Nuevo Ingrediente"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'TextBox148
        '
        Me.TextBox148.Location = New System.Drawing.Point(12, 72)
        Me.TextBox148.Name = "TextBox148"
        Me.TextBox148.Size = New System.Drawing.Size(59, 20)
        Me.TextBox148.TabIndex = 3
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(12, 56)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(227, 13)
        Me.Label207.TabIndex = 2
        Me.Label207.Text = "Descuento de stock del Ingrediente por venta:"
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Location = New System.Drawing.Point(12, 6)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(63, 13)
        Me.Label208.TabIndex = 1
        Me.Label208.Text = "Ingrediente:"
        '
        'ComboBox55
        '
        Me.ComboBox55.FormattingEnabled = True
        Me.ComboBox55.Location = New System.Drawing.Point(15, 32)
        Me.ComboBox55.Name = "ComboBox55"
        Me.ComboBox55.Size = New System.Drawing.Size(294, 21)
        Me.ComboBox55.TabIndex = 0
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.Button23)
        Me.TabPage18.Controls.Add(Me.CheckBox11)
        Me.TabPage18.Controls.Add(Me.Label209)
        Me.TabPage18.Controls.Add(Me.Label210)
        Me.TabPage18.Controls.Add(Me.TextBox149)
        Me.TabPage18.Controls.Add(Me.Label211)
        Me.TabPage18.Controls.Add(Me.Label212)
        Me.TabPage18.Controls.Add(Me.Label213)
        Me.TabPage18.Controls.Add(Me.PictureBox3)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(651, 273)
        Me.TabPage18.TabIndex = 5
        Me.TabPage18.Text = "Datos Carta Virtual"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(269, 211)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(192, 29)
        Me.Button23.TabIndex = 44
        Me.Button23.Text = "Seleccionar Imagen"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(507, 2)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox11.TabIndex = 53
        Me.CheckBox11.Text = "Mostrar en Carta Virtual"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label209.Location = New System.Drawing.Point(538, 216)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(105, 13)
        Me.Label209.TabIndex = 52
        Me.Label209.Text = "Max. 800 Caracteres"
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Location = New System.Drawing.Point(266, 6)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(138, 13)
        Me.Label210.TabIndex = 51
        Me.Label210.Text = "Descripcion en Carta Virtual"
        '
        'TextBox149
        '
        Me.TextBox149.Location = New System.Drawing.Point(271, 22)
        Me.TextBox149.MaxLength = 800
        Me.TextBox149.Multiline = True
        Me.TextBox149.Name = "TextBox149"
        Me.TextBox149.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox149.Size = New System.Drawing.Size(372, 183)
        Me.TextBox149.TabIndex = 50
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.BackColor = System.Drawing.Color.Transparent
        Me.Label211.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label211.ForeColor = System.Drawing.Color.Black
        Me.Label211.Location = New System.Drawing.Point(268, 243)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(71, 13)
        Me.Label211.TabIndex = 47
        Me.Label211.Text = "Ruta Imagen:"
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(275, 241)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(16, 13)
        Me.Label212.TabIndex = 49
        Me.Label212.Text = "---"
        Me.Label212.Visible = False
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.BackColor = System.Drawing.Color.Transparent
        Me.Label213.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label213.ForeColor = System.Drawing.Color.Black
        Me.Label213.Location = New System.Drawing.Point(335, 243)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(16, 13)
        Me.Label213.TabIndex = 46
        Me.Label213.Text = "---"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(250, 250)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 45
        Me.PictureBox3.TabStop = False
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.TextBox150)
        Me.TabPage19.Controls.Add(Me.TextBox151)
        Me.TabPage19.Controls.Add(Me.Label214)
        Me.TabPage19.Controls.Add(Me.Label215)
        Me.TabPage19.Controls.Add(Me.Label216)
        Me.TabPage19.Controls.Add(Me.TextBox152)
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(651, 273)
        Me.TabPage19.TabIndex = 6
        Me.TabPage19.Text = "Precio Compra"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'TextBox150
        '
        Me.TextBox150.Location = New System.Drawing.Point(147, 88)
        Me.TextBox150.Name = "TextBox150"
        Me.TextBox150.Size = New System.Drawing.Size(50, 20)
        Me.TextBox150.TabIndex = 42
        Me.TextBox150.Text = "0"
        '
        'TextBox151
        '
        Me.TextBox151.Location = New System.Drawing.Point(147, 56)
        Me.TextBox151.Name = "TextBox151"
        Me.TextBox151.Size = New System.Drawing.Size(50, 20)
        Me.TextBox151.TabIndex = 41
        Me.TextBox151.Text = "0"
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Location = New System.Drawing.Point(17, 91)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(95, 13)
        Me.Label214.TabIndex = 39
        Me.Label214.Text = "Precio Iva Incluido"
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Location = New System.Drawing.Point(17, 59)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(73, 13)
        Me.Label215.TabIndex = 38
        Me.Label215.Text = "Precio sin IVA"
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.BackColor = System.Drawing.Color.Transparent
        Me.Label216.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.ForeColor = System.Drawing.Color.Black
        Me.Label216.Location = New System.Drawing.Point(17, 27)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(129, 13)
        Me.Label216.TabIndex = 28
        Me.Label216.Text = "Referencia de Proveedor:"
        '
        'TextBox152
        '
        Me.TextBox152.Location = New System.Drawing.Point(147, 24)
        Me.TextBox152.MaxLength = 20
        Me.TextBox152.Name = "TextBox152"
        Me.TextBox152.Size = New System.Drawing.Size(112, 20)
        Me.TextBox152.TabIndex = 27
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.TextBox153)
        Me.TabPage20.Controls.Add(Me.Label217)
        Me.TabPage20.Controls.Add(Me.TextBox154)
        Me.TabPage20.Controls.Add(Me.TextBox155)
        Me.TabPage20.Controls.Add(Me.CheckBox12)
        Me.TabPage20.Controls.Add(Me.CheckBox13)
        Me.TabPage20.Controls.Add(Me.CheckBox14)
        Me.TabPage20.Controls.Add(Me.Label218)
        Me.TabPage20.Controls.Add(Me.Label219)
        Me.TabPage20.Controls.Add(Me.Label220)
        Me.TabPage20.Controls.Add(Me.Label221)
        Me.TabPage20.Controls.Add(Me.Label222)
        Me.TabPage20.Controls.Add(Me.Label223)
        Me.TabPage20.Controls.Add(Me.Label224)
        Me.TabPage20.Controls.Add(Me.Label225)
        Me.TabPage20.Controls.Add(Me.Label226)
        Me.TabPage20.Controls.Add(Me.TextBox156)
        Me.TabPage20.Controls.Add(Me.TextBox157)
        Me.TabPage20.Controls.Add(Me.TextBox158)
        Me.TabPage20.Controls.Add(Me.TextBox159)
        Me.TabPage20.Controls.Add(Me.TextBox160)
        Me.TabPage20.Controls.Add(Me.TextBox161)
        Me.TabPage20.Controls.Add(Me.TextBox162)
        Me.TabPage20.Controls.Add(Me.TextBox163)
        Me.TabPage20.Controls.Add(Me.TextBox164)
        Me.TabPage20.Controls.Add(Me.TextBox165)
        Me.TabPage20.Controls.Add(Me.TextBox166)
        Me.TabPage20.Controls.Add(Me.TextBox167)
        Me.TabPage20.Controls.Add(Me.TextBox168)
        Me.TabPage20.Controls.Add(Me.TextBox169)
        Me.TabPage20.Controls.Add(Me.TextBox170)
        Me.TabPage20.Controls.Add(Me.TextBox171)
        Me.TabPage20.Controls.Add(Me.Label227)
        Me.TabPage20.Controls.Add(Me.Label228)
        Me.TabPage20.Controls.Add(Me.Label229)
        Me.TabPage20.Location = New System.Drawing.Point(4, 22)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage20.Size = New System.Drawing.Size(651, 273)
        Me.TabPage20.TabIndex = 0
        Me.TabPage20.Text = "Precio Venta"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'TextBox153
        '
        Me.TextBox153.Location = New System.Drawing.Point(290, 28)
        Me.TextBox153.Name = "TextBox153"
        Me.TextBox153.Size = New System.Drawing.Size(50, 20)
        Me.TextBox153.TabIndex = 38
        Me.TextBox153.Text = "0"
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Location = New System.Drawing.Point(276, 6)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(77, 13)
        Me.Label217.TabIndex = 37
        Me.Label217.Text = "% de Beneficio"
        '
        'TextBox154
        '
        Me.TextBox154.Location = New System.Drawing.Point(175, 28)
        Me.TextBox154.Name = "TextBox154"
        Me.TextBox154.Size = New System.Drawing.Size(50, 20)
        Me.TextBox154.TabIndex = 36
        Me.TextBox154.Text = "0"
        '
        'TextBox155
        '
        Me.TextBox155.Location = New System.Drawing.Point(82, 28)
        Me.TextBox155.Name = "TextBox155"
        Me.TextBox155.Size = New System.Drawing.Size(50, 20)
        Me.TextBox155.TabIndex = 35
        Me.TextBox155.Text = "0"
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(252, 103)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox12.TabIndex = 34
        Me.CheckBox12.Text = "Existe como copa"
        Me.CheckBox12.UseVisualStyleBackColor = True
        Me.CheckBox12.Visible = False
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(252, 80)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox13.TabIndex = 33
        Me.CheckBox13.Text = "Existe como txupito"
        Me.CheckBox13.UseVisualStyleBackColor = True
        Me.CheckBox13.Visible = False
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(252, 58)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(394, 17)
        Me.CheckBox14.TabIndex = 32
        Me.CheckBox14.Text = "Se Combina y estos son los precios de la combinacion + Precio de Ingrediente"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'Label218
        '
        Me.Label218.AutoSize = True
    End Sub
End Class
