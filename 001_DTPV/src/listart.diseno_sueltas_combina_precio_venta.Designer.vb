Partial Class listart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'Label218
        '
        Me.Label218.Location = New System.Drawing.Point(22, 238)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(13, 13)
        Me.Label218.TabIndex = 31
        Me.Label218.Text = "9"
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(22, 212)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(13, 13)
        Me.Label219.TabIndex = 30
        Me.Label219.Text = "8"
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(22, 186)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(13, 13)
        Me.Label220.TabIndex = 29
        Me.Label220.Text = "7"
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(22, 160)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(13, 13)
        Me.Label221.TabIndex = 28
        Me.Label221.Text = "6"
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(22, 134)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(13, 13)
        Me.Label222.TabIndex = 27
        Me.Label222.Text = "5"
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Location = New System.Drawing.Point(22, 108)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(13, 13)
        Me.Label223.TabIndex = 26
        Me.Label223.Text = "4"
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(22, 82)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(13, 13)
        Me.Label224.TabIndex = 25
        Me.Label224.Text = "3"
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(22, 56)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(13, 13)
        Me.Label225.TabIndex = 24
        Me.Label225.Text = "2"
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.Location = New System.Drawing.Point(22, 30)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(13, 13)
        Me.Label226.TabIndex = 23
        Me.Label226.Text = "1"
        '
        'TextBox156
        '
        Me.TextBox156.Location = New System.Drawing.Point(175, 235)
        Me.TextBox156.Name = "TextBox156"
        Me.TextBox156.Size = New System.Drawing.Size(50, 20)
        Me.TextBox156.TabIndex = 22
        Me.TextBox156.Text = "0"
        '
        'TextBox157
        '
        Me.TextBox157.Location = New System.Drawing.Point(82, 235)
        Me.TextBox157.Name = "TextBox157"
        Me.TextBox157.Size = New System.Drawing.Size(50, 20)
        Me.TextBox157.TabIndex = 21
        Me.TextBox157.Text = "0"
        '
        'TextBox158
        '
        Me.TextBox158.Location = New System.Drawing.Point(175, 209)
        Me.TextBox158.Name = "TextBox158"
        Me.TextBox158.Size = New System.Drawing.Size(50, 20)
        Me.TextBox158.TabIndex = 20
        Me.TextBox158.Text = "0"
        '
        'TextBox159
        '
        Me.TextBox159.Location = New System.Drawing.Point(82, 209)
        Me.TextBox159.Name = "TextBox159"
        Me.TextBox159.Size = New System.Drawing.Size(50, 20)
        Me.TextBox159.TabIndex = 19
        Me.TextBox159.Text = "0"
        '
        'TextBox160
        '
        Me.TextBox160.Location = New System.Drawing.Point(175, 183)
        Me.TextBox160.Name = "TextBox160"
        Me.TextBox160.Size = New System.Drawing.Size(50, 20)
        Me.TextBox160.TabIndex = 18
        Me.TextBox160.Text = "0"
        '
        'TextBox161
        '
        Me.TextBox161.Location = New System.Drawing.Point(82, 183)
        Me.TextBox161.Name = "TextBox161"
        Me.TextBox161.Size = New System.Drawing.Size(50, 20)
        Me.TextBox161.TabIndex = 17
        Me.TextBox161.Text = "0"
        '
        'TextBox162
        '
        Me.TextBox162.Location = New System.Drawing.Point(175, 157)
        Me.TextBox162.Name = "TextBox162"
        Me.TextBox162.Size = New System.Drawing.Size(50, 20)
        Me.TextBox162.TabIndex = 16
        Me.TextBox162.Text = "0"
        '
        'TextBox163
        '
        Me.TextBox163.Location = New System.Drawing.Point(82, 157)
        Me.TextBox163.Name = "TextBox163"
        Me.TextBox163.Size = New System.Drawing.Size(50, 20)
        Me.TextBox163.TabIndex = 15
        Me.TextBox163.Text = "0"
        '
        'TextBox164
        '
        Me.TextBox164.Location = New System.Drawing.Point(175, 131)
        Me.TextBox164.Name = "TextBox164"
        Me.TextBox164.Size = New System.Drawing.Size(50, 20)
        Me.TextBox164.TabIndex = 14
        Me.TextBox164.Text = "0"
        '
        'TextBox165
        '
        Me.TextBox165.Location = New System.Drawing.Point(82, 131)
        Me.TextBox165.Name = "TextBox165"
        Me.TextBox165.Size = New System.Drawing.Size(50, 20)
        Me.TextBox165.TabIndex = 13
        Me.TextBox165.Text = "0"
        '
        'TextBox166
        '
        Me.TextBox166.Location = New System.Drawing.Point(175, 105)
        Me.TextBox166.Name = "TextBox166"
        Me.TextBox166.Size = New System.Drawing.Size(50, 20)
        Me.TextBox166.TabIndex = 12
        Me.TextBox166.Text = "0"
        '
        'TextBox167
        '
        Me.TextBox167.Location = New System.Drawing.Point(82, 105)
        Me.TextBox167.Name = "TextBox167"
        Me.TextBox167.Size = New System.Drawing.Size(50, 20)
        Me.TextBox167.TabIndex = 11
        Me.TextBox167.Text = "0"
        '
        'TextBox168
        '
        Me.TextBox168.Location = New System.Drawing.Point(175, 79)
        Me.TextBox168.Name = "TextBox168"
        Me.TextBox168.Size = New System.Drawing.Size(50, 20)
        Me.TextBox168.TabIndex = 10
        Me.TextBox168.Text = "0"
        '
        'TextBox169
        '
        Me.TextBox169.Location = New System.Drawing.Point(82, 79)
        Me.TextBox169.Name = "TextBox169"
        Me.TextBox169.Size = New System.Drawing.Size(50, 20)
        Me.TextBox169.TabIndex = 9
        Me.TextBox169.Text = "0"
        '
        'TextBox170
        '
        Me.TextBox170.Location = New System.Drawing.Point(175, 53)
        Me.TextBox170.Name = "TextBox170"
        Me.TextBox170.Size = New System.Drawing.Size(50, 20)
        Me.TextBox170.TabIndex = 8
        Me.TextBox170.Text = "0"
        '
        'TextBox171
        '
        Me.TextBox171.Location = New System.Drawing.Point(82, 53)
        Me.TextBox171.Name = "TextBox171"
        Me.TextBox171.Size = New System.Drawing.Size(50, 20)
        Me.TextBox171.TabIndex = 7
        Me.TextBox171.Text = "0"
        '
        'Label227
        '
        Me.Label227.AutoSize = True
        Me.Label227.Location = New System.Drawing.Point(159, 6)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(95, 13)
        Me.Label227.TabIndex = 2
        Me.Label227.Text = "Precio Iva Incluido"
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.Location = New System.Drawing.Point(73, 6)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(73, 13)
        Me.Label228.TabIndex = 1
        Me.Label228.Text = "Precio sin IVA"
        '
        'Label229
        '
        Me.Label229.AutoSize = True
        Me.Label229.Location = New System.Drawing.Point(15, 6)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(34, 13)
        Me.Label229.TabIndex = 0
        Me.Label229.Text = "Tarifa"
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.Label230)
        Me.TabPage21.Controls.Add(Me.Label231)
        Me.TabPage21.Controls.Add(Me.TextBox172)
        Me.TabPage21.Controls.Add(Me.ComboBox56)
        Me.TabPage21.Controls.Add(Me.Label232)
        Me.TabPage21.Controls.Add(Me.TextBox173)
        Me.TabPage21.Controls.Add(Me.ComboBox57)
        Me.TabPage21.Controls.Add(Me.Label233)
        Me.TabPage21.Controls.Add(Me.TextBox174)
        Me.TabPage21.Controls.Add(Me.ComboBox58)
        Me.TabPage21.Controls.Add(Me.Label234)
        Me.TabPage21.Controls.Add(Me.TextBox175)
        Me.TabPage21.Controls.Add(Me.ComboBox59)
        Me.TabPage21.Controls.Add(Me.Label235)
        Me.TabPage21.Controls.Add(Me.TextBox176)
        Me.TabPage21.Controls.Add(Me.ComboBox60)
        Me.TabPage21.Controls.Add(Me.Label236)
        Me.TabPage21.Controls.Add(Me.TextBox177)
        Me.TabPage21.Controls.Add(Me.ComboBox61)
        Me.TabPage21.Controls.Add(Me.Label237)
        Me.TabPage21.Controls.Add(Me.TextBox178)
        Me.TabPage21.Controls.Add(Me.ComboBox62)
        Me.TabPage21.Controls.Add(Me.Label238)
        Me.TabPage21.Controls.Add(Me.Label239)
        Me.TabPage21.Controls.Add(Me.TextBox179)
        Me.TabPage21.Controls.Add(Me.Label240)
        Me.TabPage21.Controls.Add(Me.Label241)
        Me.TabPage21.Controls.Add(Me.ComboBox63)
        Me.TabPage21.Controls.Add(Me.Label242)
        Me.TabPage21.Controls.Add(Me.TextBox180)
        Me.TabPage21.Controls.Add(Me.ComboBox64)
        Me.TabPage21.Controls.Add(Me.Label243)
        Me.TabPage21.Controls.Add(Me.TextBox181)
        Me.TabPage21.Controls.Add(Me.ComboBox65)
        Me.TabPage21.Controls.Add(Me.Label244)
        Me.TabPage21.Controls.Add(Me.TextBox182)
        Me.TabPage21.Controls.Add(Me.ComboBox66)
        Me.TabPage21.Controls.Add(Me.Label245)
        Me.TabPage21.Controls.Add(Me.TextBox183)
        Me.TabPage21.Controls.Add(Me.ComboBox67)
        Me.TabPage21.Controls.Add(Me.Label246)
        Me.TabPage21.Controls.Add(Me.TextBox184)
        Me.TabPage21.Controls.Add(Me.ComboBox68)
        Me.TabPage21.Controls.Add(Me.Label247)
        Me.TabPage21.Controls.Add(Me.TextBox185)
        Me.TabPage21.Controls.Add(Me.ComboBox69)
        Me.TabPage21.Controls.Add(Me.Label248)
        Me.TabPage21.Controls.Add(Me.TextBox186)
        Me.TabPage21.Controls.Add(Me.ComboBox70)
        Me.TabPage21.Controls.Add(Me.Label249)
        Me.TabPage21.Controls.Add(Me.TextBox187)
        Me.TabPage21.Controls.Add(Me.ComboBox71)
        Me.TabPage21.Controls.Add(Me.Label250)
        Me.TabPage21.Controls.Add(Me.Label251)
        Me.TabPage21.Controls.Add(Me.Button24)
        Me.TabPage21.Controls.Add(Me.TextBox188)
        Me.TabPage21.Controls.Add(Me.Label252)
        Me.TabPage21.Controls.Add(Me.Label253)
        Me.TabPage21.Controls.Add(Me.ComboBox72)
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage21.Size = New System.Drawing.Size(651, 273)
        Me.TabPage21.TabIndex = 1
        Me.TabPage21.Text = "Combina con ..."
        Me.TabPage21.UseVisualStyleBackColor = True
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Location = New System.Drawing.Point(72, 257)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(174, 13)
        Me.Label230.TabIndex = 64
        Me.Label230.Text = "Se sumara el Precio del Ingrediente"
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Location = New System.Drawing.Point(336, 210)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(19, 13)
        Me.Label231.TabIndex = 63
        Me.Label231.Text = "17"
        '
        'TextBox172
        '
        Me.TextBox172.Location = New System.Drawing.Point(602, 207)
        Me.TextBox172.Name = "TextBox172"
        Me.TextBox172.Size = New System.Drawing.Size(36, 20)
        Me.TextBox172.TabIndex = 62
        '
        'ComboBox56
        '
        Me.ComboBox56.FormattingEnabled = True
        Me.ComboBox56.Location = New System.Drawing.Point(390, 207)
        Me.ComboBox56.Name = "ComboBox56"
        Me.ComboBox56.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox56.TabIndex = 61
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Location = New System.Drawing.Point(336, 183)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(19, 13)
        Me.Label232.TabIndex = 60
        Me.Label232.Text = "16"
        '
        'TextBox173
        '
        Me.TextBox173.Location = New System.Drawing.Point(602, 180)
        Me.TextBox173.Name = "TextBox173"
        Me.TextBox173.Size = New System.Drawing.Size(36, 20)
        Me.TextBox173.TabIndex = 59
        '
        'ComboBox57
        '
        Me.ComboBox57.FormattingEnabled = True
        Me.ComboBox57.Location = New System.Drawing.Point(390, 180)
        Me.ComboBox57.Name = "ComboBox57"
        Me.ComboBox57.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox57.TabIndex = 58
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.Location = New System.Drawing.Point(336, 156)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(19, 13)
        Me.Label233.TabIndex = 57
        Me.Label233.Text = "15"
        '
        'TextBox174
        '
        Me.TextBox174.Location = New System.Drawing.Point(602, 153)
        Me.TextBox174.Name = "TextBox174"
        Me.TextBox174.Size = New System.Drawing.Size(36, 20)
        Me.TextBox174.TabIndex = 56
        '
        'ComboBox58
        '
        Me.ComboBox58.FormattingEnabled = True
        Me.ComboBox58.Location = New System.Drawing.Point(390, 153)
        Me.ComboBox58.Name = "ComboBox58"
        Me.ComboBox58.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox58.TabIndex = 55
        '
        'Label234
        '
        Me.Label234.AutoSize = True
        Me.Label234.Location = New System.Drawing.Point(336, 129)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(19, 13)
        Me.Label234.TabIndex = 54
        Me.Label234.Text = "14"
        '
        'TextBox175
        '
        Me.TextBox175.Location = New System.Drawing.Point(602, 126)
        Me.TextBox175.Name = "TextBox175"
        Me.TextBox175.Size = New System.Drawing.Size(36, 20)
        Me.TextBox175.TabIndex = 53
        '
        'ComboBox59
        '
        Me.ComboBox59.FormattingEnabled = True
        Me.ComboBox59.Location = New System.Drawing.Point(390, 126)
        Me.ComboBox59.Name = "ComboBox59"
        Me.ComboBox59.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox59.TabIndex = 52
        '
        'Label235
        '
        Me.Label235.AutoSize = True
        Me.Label235.Location = New System.Drawing.Point(336, 102)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(19, 13)
        Me.Label235.TabIndex = 51
        Me.Label235.Text = "13"
        '
        'TextBox176
        '
        Me.TextBox176.Location = New System.Drawing.Point(602, 99)
        Me.TextBox176.Name = "TextBox176"
        Me.TextBox176.Size = New System.Drawing.Size(36, 20)
        Me.TextBox176.TabIndex = 50
        '
        'ComboBox60
        '
        Me.ComboBox60.FormattingEnabled = True
        Me.ComboBox60.Location = New System.Drawing.Point(391, 98)
        Me.ComboBox60.Name = "ComboBox60"
        Me.ComboBox60.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox60.TabIndex = 49
        '
        'Label236
        '
        Me.Label236.AutoSize = True
        Me.Label236.Location = New System.Drawing.Point(336, 75)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(19, 13)
        Me.Label236.TabIndex = 48
        Me.Label236.Text = "12"
        '
        'TextBox177
        '
        Me.TextBox177.Location = New System.Drawing.Point(602, 72)
        Me.TextBox177.Name = "TextBox177"
        Me.TextBox177.Size = New System.Drawing.Size(36, 20)
        Me.TextBox177.TabIndex = 47
        '
        'ComboBox61
        '
        Me.ComboBox61.FormattingEnabled = True
        Me.ComboBox61.Location = New System.Drawing.Point(391, 72)
        Me.ComboBox61.Name = "ComboBox61"
        Me.ComboBox61.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox61.TabIndex = 46
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(336, 48)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(19, 13)
        Me.Label237.TabIndex = 45
        Me.Label237.Text = "11"
        '
        'TextBox178
        '
        Me.TextBox178.Location = New System.Drawing.Point(602, 45)
        Me.TextBox178.Name = "TextBox178"
        Me.TextBox178.Size = New System.Drawing.Size(36, 20)
        Me.TextBox178.TabIndex = 44
        '
        'ComboBox62
        '
        Me.ComboBox62.FormattingEnabled = True
        Me.ComboBox62.Location = New System.Drawing.Point(391, 45)
        Me.ComboBox62.Name = "ComboBox62"
        Me.ComboBox62.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox62.TabIndex = 43
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(336, 21)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(19, 13)
        Me.Label238.TabIndex = 42
        Me.Label238.Text = "10"
        '
        'Label239
        '
        Me.Label239.AutoSize = True
        Me.Label239.Location = New System.Drawing.Point(320, 2)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(50, 13)
        Me.Label239.TabIndex = 41
        Me.Label239.Text = "Posicion:"
        '
        'TextBox179
        '
        Me.TextBox179.Location = New System.Drawing.Point(602, 18)
        Me.TextBox179.Name = "TextBox179"
        Me.TextBox179.Size = New System.Drawing.Size(36, 20)
        Me.TextBox179.TabIndex = 40
        '
        'Label240
        '
        Me.Label240.AutoSize = True
        Me.Label240.Location = New System.Drawing.Point(599, 2)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(32, 13)
        Me.Label240.TabIndex = 39
        Me.Label240.Text = "Cant."
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.Location = New System.Drawing.Point(386, 2)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(63, 13)
        Me.Label241.TabIndex = 38
        Me.Label241.Text = "Ingrediente:"
        '
        'ComboBox63
        '
        Me.ComboBox63.FormattingEnabled = True
        Me.ComboBox63.Location = New System.Drawing.Point(390, 18)
        Me.ComboBox63.Name = "ComboBox63"
        Me.ComboBox63.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox63.TabIndex = 37
        '
        'Label242
        '
        Me.Label242.AutoSize = True
        Me.Label242.Location = New System.Drawing.Point(22, 237)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(13, 13)
        Me.Label242.TabIndex = 36
        Me.Label242.Text = "9"
        '
        'TextBox180
        '
        Me.TextBox180.Location = New System.Drawing.Point(288, 234)
        Me.TextBox180.Name = "TextBox180"
        Me.TextBox180.Size = New System.Drawing.Size(36, 20)
        Me.TextBox180.TabIndex = 35
        '
        'ComboBox64
        '
        Me.ComboBox64.FormattingEnabled = True
        Me.ComboBox64.Location = New System.Drawing.Point(76, 234)
        Me.ComboBox64.Name = "ComboBox64"
        Me.ComboBox64.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox64.TabIndex = 34
        '
        'Label243
        '
        Me.Label243.AutoSize = True
        Me.Label243.Location = New System.Drawing.Point(22, 210)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(13, 13)
        Me.Label243.TabIndex = 33
        Me.Label243.Text = "8"
        '
        'TextBox181
        '
        Me.TextBox181.Location = New System.Drawing.Point(288, 207)
        Me.TextBox181.Name = "TextBox181"
        Me.TextBox181.Size = New System.Drawing.Size(36, 20)
        Me.TextBox181.TabIndex = 32
        '
        'ComboBox65
        '
        Me.ComboBox65.FormattingEnabled = True
        Me.ComboBox65.Location = New System.Drawing.Point(76, 207)
        Me.ComboBox65.Name = "ComboBox65"
        Me.ComboBox65.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox65.TabIndex = 31
        '
        'Label244
        '
        Me.Label244.AutoSize = True
        Me.Label244.Location = New System.Drawing.Point(22, 183)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(13, 13)
        Me.Label244.TabIndex = 30
        Me.Label244.Text = "7"
        '
        'TextBox182
        '
        Me.TextBox182.Location = New System.Drawing.Point(288, 180)
        Me.TextBox182.Name = "TextBox182"
        Me.TextBox182.Size = New System.Drawing.Size(36, 20)
        Me.TextBox182.TabIndex = 29
        '
        'ComboBox66
        '
        Me.ComboBox66.FormattingEnabled = True
        Me.ComboBox66.Location = New System.Drawing.Point(76, 180)
        Me.ComboBox66.Name = "ComboBox66"
        Me.ComboBox66.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox66.TabIndex = 28
        '
        'Label245
        '
        Me.Label245.AutoSize = True
        Me.Label245.Location = New System.Drawing.Point(22, 156)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(13, 13)
        Me.Label245.TabIndex = 27
        Me.Label245.Text = "6"
        '
        'TextBox183
        '
        Me.TextBox183.Location = New System.Drawing.Point(288, 153)
        Me.TextBox183.Name = "TextBox183"
        Me.TextBox183.Size = New System.Drawing.Size(36, 20)
        Me.TextBox183.TabIndex = 26
        '
        'ComboBox67
        '
        Me.ComboBox67.FormattingEnabled = True
        Me.ComboBox67.Location = New System.Drawing.Point(76, 153)
        Me.ComboBox67.Name = "ComboBox67"
        Me.ComboBox67.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox67.TabIndex = 25
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.Location = New System.Drawing.Point(22, 129)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(13, 13)
        Me.Label246.TabIndex = 24
        Me.Label246.Text = "5"
        '
        'TextBox184
        '
        Me.TextBox184.Location = New System.Drawing.Point(288, 126)
        Me.TextBox184.Name = "TextBox184"
        Me.TextBox184.Size = New System.Drawing.Size(36, 20)
        Me.TextBox184.TabIndex = 23
        '
        'ComboBox68
        '
        Me.ComboBox68.FormattingEnabled = True
        Me.ComboBox68.Location = New System.Drawing.Point(76, 126)
        Me.ComboBox68.Name = "ComboBox68"
        Me.ComboBox68.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox68.TabIndex = 22
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.Location = New System.Drawing.Point(22, 102)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(13, 13)
        Me.Label247.TabIndex = 21
        Me.Label247.Text = "4"
        '
        'TextBox185
        '
        Me.TextBox185.Location = New System.Drawing.Point(288, 99)
        Me.TextBox185.Name = "TextBox185"
        Me.TextBox185.Size = New System.Drawing.Size(36, 20)
        Me.TextBox185.TabIndex = 20
        '
        'ComboBox69
        '
        Me.ComboBox69.FormattingEnabled = True
        Me.ComboBox69.Location = New System.Drawing.Point(77, 98)
        Me.ComboBox69.Name = "ComboBox69"
        Me.ComboBox69.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox69.TabIndex = 19
        '
        'Label248
        '
        Me.Label248.AutoSize = True
        Me.Label248.Location = New System.Drawing.Point(22, 75)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(13, 13)
        Me.Label248.TabIndex = 18
        Me.Label248.Text = "3"
        '
        'TextBox186
        '
        Me.TextBox186.Location = New System.Drawing.Point(288, 72)
        Me.TextBox186.Name = "TextBox186"
        Me.TextBox186.Size = New System.Drawing.Size(36, 20)
        Me.TextBox186.TabIndex = 17
        '
        'ComboBox70
        '
        Me.ComboBox70.FormattingEnabled = True
        Me.ComboBox70.Location = New System.Drawing.Point(77, 72)
        Me.ComboBox70.Name = "ComboBox70"
        Me.ComboBox70.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox70.TabIndex = 16
        '
        'Label249
        '
        Me.Label249.AutoSize = True
        Me.Label249.Location = New System.Drawing.Point(22, 48)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(13, 13)
        Me.Label249.TabIndex = 15
        Me.Label249.Text = "2"
        '
        'TextBox187
        '
        Me.TextBox187.Location = New System.Drawing.Point(288, 45)
        Me.TextBox187.Name = "TextBox187"
        Me.TextBox187.Size = New System.Drawing.Size(36, 20)
        Me.TextBox187.TabIndex = 14
        '
        'ComboBox71
        '
        Me.ComboBox71.FormattingEnabled = True
        Me.ComboBox71.Location = New System.Drawing.Point(77, 45)
        Me.ComboBox71.Name = "ComboBox71"
        Me.ComboBox71.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox71.TabIndex = 13
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.Location = New System.Drawing.Point(22, 21)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(13, 13)
        Me.Label250.TabIndex = 12
        Me.Label250.Text = "1"
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.Location = New System.Drawing.Point(6, 2)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(50, 13)
        Me.Label251.TabIndex = 11
        Me.Label251.Text = "Posicion:"
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(426, 237)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(170, 26)
        Me.Button24.TabIndex = 8
        Me.Button24.Text = "DEMO Ventana Combinacion"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'TextBox188
        '
        Me.TextBox188.Location = New System.Drawing.Point(288, 18)
        Me.TextBox188.Name = "TextBox188"
        Me.TextBox188.Size = New System.Drawing.Size(36, 20)
        Me.TextBox188.TabIndex = 7
        '
        'Label252
        '
        Me.Label252.AutoSize = True
        Me.Label252.Location = New System.Drawing.Point(285, 2)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(32, 13)
        Me.Label252.TabIndex = 6
        Me.Label252.Text = "Cant."
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.Location = New System.Drawing.Point(72, 2)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(63, 13)
        Me.Label253.TabIndex = 5
        Me.Label253.Text = "Ingrediente:"
        '
        'ComboBox72
        '
        Me.ComboBox72.FormattingEnabled = True
        Me.ComboBox72.Location = New System.Drawing.Point(76, 18)
        Me.ComboBox72.Name = "ComboBox72"
        Me.ComboBox72.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox72.TabIndex = 4
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.Label254)
        Me.TabPage22.Controls.Add(Me.Label255)
        Me.TabPage22.Controls.Add(Me.Label256)
        Me.TabPage22.Controls.Add(Me.Label257)
        Me.TabPage22.Controls.Add(Me.Label258)
        Me.TabPage22.Controls.Add(Me.Label259)
        Me.TabPage22.Controls.Add(Me.Label260)
        Me.TabPage22.Controls.Add(Me.Label261)
        Me.TabPage22.Controls.Add(Me.Label262)
        Me.TabPage22.Controls.Add(Me.TextBox189)
        Me.TabPage22.Controls.Add(Me.TextBox190)
        Me.TabPage22.Controls.Add(Me.TextBox191)
        Me.TabPage22.Controls.Add(Me.TextBox192)
        Me.TabPage22.Controls.Add(Me.TextBox193)
        Me.TabPage22.Controls.Add(Me.TextBox194)
        Me.TabPage22.Controls.Add(Me.TextBox195)
        Me.TabPage22.Controls.Add(Me.TextBox196)
        Me.TabPage22.Controls.Add(Me.TextBox197)
        Me.TabPage22.Controls.Add(Me.TextBox198)
        Me.TabPage22.Controls.Add(Me.TextBox199)
        Me.TabPage22.Controls.Add(Me.TextBox200)
        Me.TabPage22.Controls.Add(Me.TextBox201)
        Me.TabPage22.Controls.Add(Me.TextBox202)
        Me.TabPage22.Controls.Add(Me.TextBox203)
        Me.TabPage22.Controls.Add(Me.TextBox204)
        Me.TabPage22.Controls.Add(Me.TextBox205)
        Me.TabPage22.Controls.Add(Me.TextBox206)
        Me.TabPage22.Controls.Add(Me.Label263)
        Me.TabPage22.Controls.Add(Me.Label264)
        Me.TabPage22.Controls.Add(Me.Label265)
        Me.TabPage22.Location = New System.Drawing.Point(4, 22)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Size = New System.Drawing.Size(651, 273)
        Me.TabPage22.TabIndex = 2
        Me.TabPage22.Text = "Chupito"
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'Label254
        '
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(22, 236)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(13, 13)
        Me.Label254.TabIndex = 73
        Me.Label254.Text = "9"
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(22, 210)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(13, 13)
        Me.Label255.TabIndex = 72
        Me.Label255.Text = "8"
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(22, 184)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(13, 13)
        Me.Label256.TabIndex = 71
        Me.Label256.Text = "7"
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Location = New System.Drawing.Point(22, 158)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(13, 13)
        Me.Label257.TabIndex = 70
        Me.Label257.Text = "6"
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.Location = New System.Drawing.Point(22, 132)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(13, 13)
        Me.Label258.TabIndex = 69
        Me.Label258.Text = "5"
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(22, 106)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(13, 13)
        Me.Label259.TabIndex = 68
        Me.Label259.Text = "4"
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(22, 80)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(13, 13)
        Me.Label260.TabIndex = 67
        Me.Label260.Text = "3"
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(22, 54)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(13, 13)
        Me.Label261.TabIndex = 66
        Me.Label261.Text = "2"
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(22, 28)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(13, 13)
        Me.Label262.TabIndex = 65
        Me.Label262.Text = "1"
        '
        'TextBox189
        '
        Me.TextBox189.Location = New System.Drawing.Point(206, 233)
        Me.TextBox189.Name = "TextBox189"
        Me.TextBox189.Size = New System.Drawing.Size(50, 20)
        Me.TextBox189.TabIndex = 64
        Me.TextBox189.Text = "0"
        '
        'TextBox190
        '
        Me.TextBox190.Location = New System.Drawing.Point(105, 233)
        Me.TextBox190.Name = "TextBox190"
        Me.TextBox190.Size = New System.Drawing.Size(50, 20)
        Me.TextBox190.TabIndex = 63
        Me.TextBox190.Text = "0"
        '
        'TextBox191
        '
        Me.TextBox191.Location = New System.Drawing.Point(206, 207)
        Me.TextBox191.Name = "TextBox191"
        Me.TextBox191.Size = New System.Drawing.Size(50, 20)
        Me.TextBox191.TabIndex = 62
        Me.TextBox191.Text = "0"
        '
        'TextBox192
        '
        Me.TextBox192.Location = New System.Drawing.Point(105, 207)
        Me.TextBox192.Name = "TextBox192"
        Me.TextBox192.Size = New System.Drawing.Size(50, 20)
        Me.TextBox192.TabIndex = 61
        Me.TextBox192.Text = "0"
        '
        'TextBox193
        '
        Me.TextBox193.Location = New System.Drawing.Point(206, 181)
        Me.TextBox193.Name = "TextBox193"
        Me.TextBox193.Size = New System.Drawing.Size(50, 20)
        Me.TextBox193.TabIndex = 60
        Me.TextBox193.Text = "0"
        '
        'TextBox194
        '
        Me.TextBox194.Location = New System.Drawing.Point(105, 181)
        Me.TextBox194.Name = "TextBox194"
        Me.TextBox194.Size = New System.Drawing.Size(50, 20)
        Me.TextBox194.TabIndex = 59
        Me.TextBox194.Text = "0"
        '
        'TextBox195
        '
        Me.TextBox195.Location = New System.Drawing.Point(206, 155)
        Me.TextBox195.Name = "TextBox195"
        Me.TextBox195.Size = New System.Drawing.Size(50, 20)
        Me.TextBox195.TabIndex = 58
        Me.TextBox195.Text = "0"
        '
        'TextBox196
        '
        Me.TextBox196.Location = New System.Drawing.Point(105, 155)
        Me.TextBox196.Name = "TextBox196"
        Me.TextBox196.Size = New System.Drawing.Size(50, 20)
        Me.TextBox196.TabIndex = 57
        Me.TextBox196.Text = "0"
        '
        'TextBox197
        '
        Me.TextBox197.Location = New System.Drawing.Point(206, 129)
        Me.TextBox197.Name = "TextBox197"
        Me.TextBox197.Size = New System.Drawing.Size(50, 20)
        Me.TextBox197.TabIndex = 56
        Me.TextBox197.Text = "0"
        '
        'TextBox198
        '
        Me.TextBox198.Location = New System.Drawing.Point(105, 129)
        Me.TextBox198.Name = "TextBox198"
        Me.TextBox198.Size = New System.Drawing.Size(50, 20)
        Me.TextBox198.TabIndex = 55
        Me.TextBox198.Text = "0"
        '
        'TextBox199
        '
        Me.TextBox199.Location = New System.Drawing.Point(206, 103)
        Me.TextBox199.Name = "TextBox199"
        Me.TextBox199.Size = New System.Drawing.Size(50, 20)
        Me.TextBox199.TabIndex = 54
        Me.TextBox199.Text = "0"
        '
        'TextBox200
        '
        Me.TextBox200.Location = New System.Drawing.Point(105, 103)
        Me.TextBox200.Name = "TextBox200"
        Me.TextBox200.Size = New System.Drawing.Size(50, 20)
        Me.TextBox200.TabIndex = 53
        Me.TextBox200.Text = "0"
        '
        'TextBox201
        '
        Me.TextBox201.Location = New System.Drawing.Point(206, 77)
        Me.TextBox201.Name = "TextBox201"
        Me.TextBox201.Size = New System.Drawing.Size(50, 20)
        Me.TextBox201.TabIndex = 52
        Me.TextBox201.Text = "0"
        '
        'TextBox202
        '
        Me.TextBox202.Location = New System.Drawing.Point(105, 77)
        Me.TextBox202.Name = "TextBox202"
        Me.TextBox202.Size = New System.Drawing.Size(50, 20)
        Me.TextBox202.TabIndex = 51
        Me.TextBox202.Text = "0"
        '
        'TextBox203
        '
        Me.TextBox203.Location = New System.Drawing.Point(206, 51)
        Me.TextBox203.Name = "TextBox203"
        Me.TextBox203.Size = New System.Drawing.Size(50, 20)
        Me.TextBox203.TabIndex = 50
        Me.TextBox203.Text = "0"
        '
        'TextBox204
        '
        Me.TextBox204.Location = New System.Drawing.Point(105, 51)
        Me.TextBox204.Name = "TextBox204"
        Me.TextBox204.Size = New System.Drawing.Size(50, 20)
        Me.TextBox204.TabIndex = 49
        Me.TextBox204.Text = "0"
        '
        'TextBox205
        '
        Me.TextBox205.Location = New System.Drawing.Point(206, 25)
        Me.TextBox205.Name = "TextBox205"
        Me.TextBox205.Size = New System.Drawing.Size(50, 20)
        Me.TextBox205.TabIndex = 48
        Me.TextBox205.Text = "0"
        '
        'TextBox206
        '
        Me.TextBox206.Location = New System.Drawing.Point(105, 25)
        Me.TextBox206.Name = "TextBox206"
        Me.TextBox206.Size = New System.Drawing.Size(50, 20)
        Me.TextBox206.TabIndex = 47
        Me.TextBox206.Text = "0"
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(190, 4)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(95, 13)
        Me.Label263.TabIndex = 46
        Me.Label263.Text = "Precio Iva Incluido"
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.Location = New System.Drawing.Point(96, 4)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(73, 13)
        Me.Label264.TabIndex = 45
        Me.Label264.Text = "Precio sin IVA"
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.Location = New System.Drawing.Point(15, 4)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(34, 13)
        Me.Label265.TabIndex = 44
        Me.Label265.Text = "Tarifa"
        '
        'TabPage23
        '
        Me.TabPage23.Controls.Add(Me.Label266)
        Me.TabPage23.Controls.Add(Me.Label267)
        Me.TabPage23.Controls.Add(Me.Label268)
        Me.TabPage23.Controls.Add(Me.Label269)
        Me.TabPage23.Controls.Add(Me.Label270)
        Me.TabPage23.Controls.Add(Me.Label271)
        Me.TabPage23.Controls.Add(Me.Label272)
        Me.TabPage23.Controls.Add(Me.Label273)
        Me.TabPage23.Controls.Add(Me.Label274)
        Me.TabPage23.Controls.Add(Me.TextBox207)
        Me.TabPage23.Controls.Add(Me.TextBox208)
        Me.TabPage23.Controls.Add(Me.TextBox209)
        Me.TabPage23.Controls.Add(Me.TextBox210)
        Me.TabPage23.Controls.Add(Me.TextBox211)
        Me.TabPage23.Controls.Add(Me.TextBox212)
        Me.TabPage23.Controls.Add(Me.TextBox213)
        Me.TabPage23.Controls.Add(Me.TextBox214)
        Me.TabPage23.Controls.Add(Me.TextBox215)
        Me.TabPage23.Controls.Add(Me.TextBox216)
        Me.TabPage23.Controls.Add(Me.TextBox217)
        Me.TabPage23.Controls.Add(Me.TextBox218)
        Me.TabPage23.Controls.Add(Me.TextBox219)
        Me.TabPage23.Controls.Add(Me.TextBox220)
        Me.TabPage23.Controls.Add(Me.TextBox221)
        Me.TabPage23.Controls.Add(Me.TextBox222)
        Me.TabPage23.Controls.Add(Me.TextBox223)
        Me.TabPage23.Controls.Add(Me.TextBox224)
        Me.TabPage23.Controls.Add(Me.Label275)
        Me.TabPage23.Controls.Add(Me.Label276)
        Me.TabPage23.Controls.Add(Me.Label277)
        Me.TabPage23.Location = New System.Drawing.Point(4, 22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Size = New System.Drawing.Size(651, 273)
        Me.TabPage23.TabIndex = 3
        Me.TabPage23.Text = "Copa"
        Me.TabPage23.UseVisualStyleBackColor = True
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Location = New System.Drawing.Point(22, 237)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(13, 13)
        Me.Label266.TabIndex = 73
        Me.Label266.Text = "9"
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Location = New System.Drawing.Point(22, 211)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(13, 13)
        Me.Label267.TabIndex = 72
        Me.Label267.Text = "8"
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Location = New System.Drawing.Point(22, 185)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(13, 13)
        Me.Label268.TabIndex = 71
        Me.Label268.Text = "7"
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(22, 159)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(13, 13)
        Me.Label269.TabIndex = 70
        Me.Label269.Text = "6"
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(22, 133)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(13, 13)
        Me.Label270.TabIndex = 69
        Me.Label270.Text = "5"
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(22, 107)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(13, 13)
        Me.Label271.TabIndex = 68
        Me.Label271.Text = "4"
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(22, 81)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(13, 13)
        Me.Label272.TabIndex = 67
        Me.Label272.Text = "3"
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(22, 55)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(13, 13)
        Me.Label273.TabIndex = 66
        Me.Label273.Text = "2"
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Location = New System.Drawing.Point(22, 29)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(13, 13)
        Me.Label274.TabIndex = 65
        Me.Label274.Text = "1"
        '
        'TextBox207
        '
        Me.TextBox207.Location = New System.Drawing.Point(206, 234)
        Me.TextBox207.Name = "TextBox207"
        Me.TextBox207.Size = New System.Drawing.Size(50, 20)
        Me.TextBox207.TabIndex = 64
        Me.TextBox207.Text = "0"
        '
        'TextBox208
        '
        Me.TextBox208.Location = New System.Drawing.Point(105, 234)
        Me.TextBox208.Name = "TextBox208"
        Me.TextBox208.Size = New System.Drawing.Size(50, 20)
        Me.TextBox208.TabIndex = 63
        Me.TextBox208.Text = "0"
        '
        'TextBox209
        '
        Me.TextBox209.Location = New System.Drawing.Point(206, 208)
        Me.TextBox209.Name = "TextBox209"
        Me.TextBox209.Size = New System.Drawing.Size(50, 20)
        Me.TextBox209.TabIndex = 62
        Me.TextBox209.Text = "0"
        '
        'TextBox210
        '
        Me.TextBox210.Location = New System.Drawing.Point(105, 208)
        Me.TextBox210.Name = "TextBox210"
        Me.TextBox210.Size = New System.Drawing.Size(50, 20)
        Me.TextBox210.TabIndex = 61
        Me.TextBox210.Text = "0"
        '
        'TextBox211
        '
        Me.TextBox211.Location = New System.Drawing.Point(206, 182)
        Me.TextBox211.Name = "TextBox211"
        Me.TextBox211.Size = New System.Drawing.Size(50, 20)
        Me.TextBox211.TabIndex = 60
        Me.TextBox211.Text = "0"
        '
        'TextBox212
        '
        Me.TextBox212.Location = New System.Drawing.Point(105, 182)
        Me.TextBox212.Name = "TextBox212"
        Me.TextBox212.Size = New System.Drawing.Size(50, 20)
        Me.TextBox212.TabIndex = 59
        Me.TextBox212.Text = "0"
        '
        'TextBox213
        '
        Me.TextBox213.Location = New System.Drawing.Point(206, 156)
        Me.TextBox213.Name = "TextBox213"
        Me.TextBox213.Size = New System.Drawing.Size(50, 20)
        Me.TextBox213.TabIndex = 58
        Me.TextBox213.Text = "0"
        '
        'TextBox214
        '
        Me.TextBox214.Location = New System.Drawing.Point(105, 156)
        Me.TextBox214.Name = "TextBox214"
        Me.TextBox214.Size = New System.Drawing.Size(50, 20)
        Me.TextBox214.TabIndex = 57
        Me.TextBox214.Text = "0"
        '
        'TextBox215
        '
        Me.TextBox215.Location = New System.Drawing.Point(206, 130)
        Me.TextBox215.Name = "TextBox215"
        Me.TextBox215.Size = New System.Drawing.Size(50, 20)
        Me.TextBox215.TabIndex = 56
        Me.TextBox215.Text = "0"
        '
        'TextBox216
        '
        Me.TextBox216.Location = New System.Drawing.Point(105, 130)
        Me.TextBox216.Name = "TextBox216"
        Me.TextBox216.Size = New System.Drawing.Size(50, 20)
        Me.TextBox216.TabIndex = 55
        Me.TextBox216.Text = "0"
        '
        'TextBox217
        '
        Me.TextBox217.Location = New System.Drawing.Point(206, 104)
        Me.TextBox217.Name = "TextBox217"
        Me.TextBox217.Size = New System.Drawing.Size(50, 20)
        Me.TextBox217.TabIndex = 54
        Me.TextBox217.Text = "0"
        '
        'TextBox218
        '
        Me.TextBox218.Location = New System.Drawing.Point(105, 104)
        Me.TextBox218.Name = "TextBox218"
        Me.TextBox218.Size = New System.Drawing.Size(50, 20)
        Me.TextBox218.TabIndex = 53
        Me.TextBox218.Text = "0"
        '
        'TextBox219
        '
        Me.TextBox219.Location = New System.Drawing.Point(206, 78)
        Me.TextBox219.Name = "TextBox219"
        Me.TextBox219.Size = New System.Drawing.Size(50, 20)
        Me.TextBox219.TabIndex = 52
        Me.TextBox219.Text = "0"
        '
        'TextBox220
        '
        Me.TextBox220.Location = New System.Drawing.Point(105, 78)
        Me.TextBox220.Name = "TextBox220"
        Me.TextBox220.Size = New System.Drawing.Size(50, 20)
        Me.TextBox220.TabIndex = 51
        Me.TextBox220.Text = "0"
        '
        'TextBox221
        '
        Me.TextBox221.Location = New System.Drawing.Point(206, 52)
        Me.TextBox221.Name = "TextBox221"
        Me.TextBox221.Size = New System.Drawing.Size(50, 20)
        Me.TextBox221.TabIndex = 50
        Me.TextBox221.Text = "0"
        '
        'TextBox222
        '
        Me.TextBox222.Location = New System.Drawing.Point(105, 52)
        Me.TextBox222.Name = "TextBox222"
        Me.TextBox222.Size = New System.Drawing.Size(50, 20)
        Me.TextBox222.TabIndex = 49
        Me.TextBox222.Text = "0"
        '
        'TextBox223
        '
        Me.TextBox223.Location = New System.Drawing.Point(206, 26)
        Me.TextBox223.Name = "TextBox223"
        Me.TextBox223.Size = New System.Drawing.Size(50, 20)
        Me.TextBox223.TabIndex = 48
        Me.TextBox223.Text = "0"
    End Sub

End Class
