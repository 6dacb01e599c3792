Partial Class listart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.pos4.Size = New System.Drawing.Size(25, 18)
        Me.pos4.TabIndex = 116
        Me.pag4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag4.Location = New System.Drawing.Point(656, 80)
        Me.pag4.Name = "pag4"
        Me.pag4.Size = New System.Drawing.Size(25, 18)
        Me.pag4.TabIndex = 115
        Me.pos3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos3.Location = New System.Drawing.Point(687, 55)
        Me.pos3.Name = "pos3"
        Me.pos3.Size = New System.Drawing.Size(25, 18)
        Me.pos3.TabIndex = 114
        Me.pag3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag3.Location = New System.Drawing.Point(656, 55)
        Me.pag3.Name = "pag3"
        Me.pag3.Size = New System.Drawing.Size(25, 18)
        Me.pag3.TabIndex = 113
        Me.pos2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos2.Location = New System.Drawing.Point(687, 31)
        Me.pos2.Name = "pos2"
        Me.pos2.Size = New System.Drawing.Size(25, 18)
        Me.pos2.TabIndex = 112
        Me.pag2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag2.Location = New System.Drawing.Point(656, 31)
        Me.pag2.Name = "pag2"
        Me.pag2.Size = New System.Drawing.Size(25, 18)
        Me.pag2.TabIndex = 111
        Me.nfam.AutoSize = True
        Me.nfam.BackColor = System.Drawing.Color.Transparent
        Me.nfam.Location = New System.Drawing.Point(331, 5)
        Me.nfam.Name = "nfam"
        Me.nfam.Size = New System.Drawing.Size(10, 13)
        Me.nfam.TabIndex = 110
        Me.nfam.Text = "-"
        Me.nfam.Visible = False
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(12, 112)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(91, 13)
        Me.Label72.TabIndex = 109
        Me.Label72.Text = "Codigo de Barras:"
        Me.codigo_de_barras.Location = New System.Drawing.Point(110, 109)
        Me.codigo_de_barras.MaxLength = 50
        Me.codigo_de_barras.Name = "codigo_de_barras"
        Me.codigo_de_barras.Size = New System.Drawing.Size(243, 20)
        Me.codigo_de_barras.TabIndex = 108
        Me.Button15.Location = New System.Drawing.Point(576, 221)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(74, 21)
        Me.Button15.TabIndex = 107
        Me.Button15.Text = "Seleccionar"
        Me.Button15.UseVisualStyleBackColor = True
        Me.fam10.FormattingEnabled = True
        Me.fam10.Location = New System.Drawing.Point(395, 221)
        Me.fam10.Name = "fam10"
        Me.fam10.Size = New System.Drawing.Size(170, 21)
        Me.fam10.TabIndex = 106
        Me.Button12.Location = New System.Drawing.Point(576, 197)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(74, 21)
        Me.Button12.TabIndex = 105
        Me.Button12.Text = "Seleccionar"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button13.Location = New System.Drawing.Point(576, 173)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(74, 21)
        Me.Button13.TabIndex = 104
        Me.Button13.Text = "Seleccionar"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button14.Location = New System.Drawing.Point(576, 149)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(74, 21)
        Me.Button14.TabIndex = 103
        Me.Button14.Text = "Seleccionar"
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button9.Location = New System.Drawing.Point(576, 125)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(74, 21)
        Me.Button9.TabIndex = 102
        Me.Button9.Text = "Seleccionar"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button10.Location = New System.Drawing.Point(576, 102)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(74, 21)
        Me.Button10.TabIndex = 101
        Me.Button10.Text = "Seleccionar"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button11.Location = New System.Drawing.Point(576, 78)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(74, 21)
        Me.Button11.TabIndex = 100
        Me.Button11.Text = "Seleccionar"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button8.Location = New System.Drawing.Point(576, 53)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(74, 21)
        Me.Button8.TabIndex = 99
        Me.Button8.Text = "Seleccionar"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button7.Location = New System.Drawing.Point(576, 29)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(74, 21)
        Me.Button7.TabIndex = 98
        Me.Button7.Text = "Seleccionar"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button16.Location = New System.Drawing.Point(576, 5)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(74, 21)
        Me.Button16.TabIndex = 97
        Me.Button16.Text = "Seleccionar"
        Me.Button16.UseVisualStyleBackColor = True
        Me.fam9.FormattingEnabled = True
        Me.fam9.Location = New System.Drawing.Point(395, 197)
        Me.fam9.Name = "fam9"
        Me.fam9.Size = New System.Drawing.Size(170, 21)
        Me.fam9.TabIndex = 96
        Me.fam8.FormattingEnabled = True
        Me.fam8.Location = New System.Drawing.Point(395, 173)
        Me.fam8.Name = "fam8"
        Me.fam8.Size = New System.Drawing.Size(170, 21)
        Me.fam8.TabIndex = 95
        Me.fam7.FormattingEnabled = True
        Me.fam7.Location = New System.Drawing.Point(395, 149)
        Me.fam7.Name = "fam7"
        Me.fam7.Size = New System.Drawing.Size(170, 21)
        Me.fam7.TabIndex = 94
        Me.fam6.FormattingEnabled = True
        Me.fam6.Location = New System.Drawing.Point(395, 125)
        Me.fam6.Name = "fam6"
        Me.fam6.Size = New System.Drawing.Size(170, 21)
        Me.fam6.TabIndex = 93
        Me.fam5.FormattingEnabled = True
        Me.fam5.Location = New System.Drawing.Point(395, 102)
        Me.fam5.Name = "fam5"
        Me.fam5.Size = New System.Drawing.Size(170, 21)
        Me.fam5.TabIndex = 92
        Me.fam4.FormattingEnabled = True
        Me.fam4.Location = New System.Drawing.Point(395, 78)
        Me.fam4.Name = "fam4"
        Me.fam4.Size = New System.Drawing.Size(170, 21)
        Me.fam4.TabIndex = 91
        Me.fam3.FormattingEnabled = True
        Me.fam3.Location = New System.Drawing.Point(395, 53)
        Me.fam3.Name = "fam3"
        Me.fam3.Size = New System.Drawing.Size(170, 21)
        Me.fam3.TabIndex = 90
        Me.fam2.FormattingEnabled = True
        Me.fam2.Location = New System.Drawing.Point(395, 29)
        Me.fam2.Name = "fam2"
        Me.fam2.Size = New System.Drawing.Size(170, 21)
        Me.fam2.TabIndex = 89
        Me.fam1.FormattingEnabled = True
        Me.fam1.Location = New System.Drawing.Point(395, 5)
        Me.fam1.Name = "fam1"
        Me.fam1.Size = New System.Drawing.Size(170, 21)
        Me.fam1.TabIndex = 88
        Me.fam1.Text = " "
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(345, 11)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(42, 13)
        Me.Label73.TabIndex = 87
        Me.Label73.Text = "Familia:"
        Me.POS.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.POS.Location = New System.Drawing.Point(687, 8)
        Me.POS.Name = "POS"
        Me.POS.Size = New System.Drawing.Size(25, 18)
        Me.POS.TabIndex = 86
        Me.PAG.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PAG.Location = New System.Drawing.Point(656, 8)
        Me.PAG.Name = "PAG"
        Me.PAG.Size = New System.Drawing.Size(25, 18)
        Me.PAG.TabIndex = 85
        Me.Fabricante.Location = New System.Drawing.Point(255, 32)
        Me.Fabricante.Name = "Fabricante"
        Me.Fabricante.Size = New System.Drawing.Size(98, 20)
        Me.Fabricante.TabIndex = 94
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(189, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "Fabricante:"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.TabPage6.Controls.Add(Me.TextBox1)
        Me.TabPage6.Controls.Add(Me.TextBox2)
        Me.TabPage6.Controls.Add(Me.CheckBox5)
        Me.TabPage6.Controls.Add(Me.CheckBox6)
        Me.TabPage6.Controls.Add(Me.CheckBox7)
        Me.TabPage6.Controls.Add(Me.Label71)
        Me.TabPage6.Controls.Add(Me.Label74)
        Me.TabPage6.Controls.Add(Me.Label75)
        Me.TabPage6.Controls.Add(Me.Label76)
        Me.TabPage6.Controls.Add(Me.Label77)
        Me.TabPage6.Controls.Add(Me.Label78)
        Me.TabPage6.Controls.Add(Me.Label79)
        Me.TabPage6.Controls.Add(Me.Label80)
        Me.TabPage6.Controls.Add(Me.Label81)
        Me.TabPage6.Controls.Add(Me.TextBox3)
        Me.TabPage6.Controls.Add(Me.TextBox4)
        Me.TabPage6.Controls.Add(Me.TextBox5)
        Me.TabPage6.Controls.Add(Me.TextBox6)
        Me.TabPage6.Controls.Add(Me.TextBox7)
        Me.TabPage6.Controls.Add(Me.TextBox8)
        Me.TabPage6.Controls.Add(Me.TextBox9)
        Me.TabPage6.Controls.Add(Me.TextBox10)
        Me.TabPage6.Controls.Add(Me.TextBox11)
        Me.TabPage6.Controls.Add(Me.TextBox12)
        Me.TabPage6.Controls.Add(Me.TextBox13)
        Me.TabPage6.Controls.Add(Me.TextBox14)
        Me.TabPage6.Controls.Add(Me.TextBox15)
        Me.TabPage6.Controls.Add(Me.TextBox16)
        Me.TabPage6.Controls.Add(Me.TextBox17)
        Me.TabPage6.Controls.Add(Me.TextBox18)
        Me.TabPage6.Controls.Add(Me.Label82)
        Me.TabPage6.Controls.Add(Me.Label83)
        Me.TabPage6.Controls.Add(Me.Label84)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(651, 293)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Precio"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.TextBox1.Location = New System.Drawing.Point(175, 48)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(50, 20)
        Me.TextBox1.TabIndex = 36
        Me.TextBox1.Text = "0"
        Me.TextBox2.Location = New System.Drawing.Point(82, 48)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(50, 20)
        Me.TextBox2.TabIndex = 35
        Me.TextBox2.Text = "0"
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(252, 99)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox5.TabIndex = 34
        Me.CheckBox5.Text = "Existe como copa"
        Me.CheckBox5.UseVisualStyleBackColor = True
        Me.CheckBox5.Visible = False
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(252, 76)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox6.TabIndex = 33
        Me.CheckBox6.Text = "Existe como txupito"
        Me.CheckBox6.UseVisualStyleBackColor = True
        Me.CheckBox6.Visible = False
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(252, 54)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(394, 17)
        Me.CheckBox7.TabIndex = 32
        Me.CheckBox7.Text = "Se Combina y estos son los precios de la combinacion + Precio de Ingrediente"
        Me.CheckBox7.UseVisualStyleBackColor = True
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(22, 258)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(13, 13)
        Me.Label71.TabIndex = 31
        Me.Label71.Text = "9"
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(22, 232)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(13, 13)
        Me.Label74.TabIndex = 30
        Me.Label74.Text = "8"
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(22, 206)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(13, 13)
        Me.Label75.TabIndex = 29
        Me.Label75.Text = "7"
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(22, 180)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(13, 13)
        Me.Label76.TabIndex = 28
        Me.Label76.Text = "6"
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(22, 154)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(13, 13)
        Me.Label77.TabIndex = 27
        Me.Label77.Text = "5"
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(22, 128)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(13, 13)
        Me.Label78.TabIndex = 26
        Me.Label78.Text = "4"
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(22, 102)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(13, 13)
        Me.Label79.TabIndex = 25
        Me.Label79.Text = "3"
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(22, 76)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(13, 13)
        Me.Label80.TabIndex = 24
        Me.Label80.Text = "2"
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(22, 50)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(13, 13)
        Me.Label81.TabIndex = 23
        Me.Label81.Text = "1"
        Me.TextBox3.Location = New System.Drawing.Point(175, 255)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(50, 20)
        Me.TextBox3.TabIndex = 22
        Me.TextBox3.Text = "0"
        Me.TextBox4.Location = New System.Drawing.Point(82, 255)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(50, 20)
        Me.TextBox4.TabIndex = 21
        Me.TextBox4.Text = "0"
        Me.TextBox5.Location = New System.Drawing.Point(175, 229)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(50, 20)
        Me.TextBox5.TabIndex = 20
        Me.TextBox5.Text = "0"
        Me.TextBox6.Location = New System.Drawing.Point(82, 229)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(50, 20)
        Me.TextBox6.TabIndex = 19
        Me.TextBox6.Text = "0"
        Me.TextBox7.Location = New System.Drawing.Point(175, 203)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(50, 20)
        Me.TextBox7.TabIndex = 18
        Me.TextBox7.Text = "0"
        Me.TextBox8.Location = New System.Drawing.Point(82, 203)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(50, 20)
        Me.TextBox8.TabIndex = 17
        Me.TextBox8.Text = "0"
        Me.TextBox9.Location = New System.Drawing.Point(175, 177)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(50, 20)
        Me.TextBox9.TabIndex = 16
        Me.TextBox9.Text = "0"
        Me.TextBox10.Location = New System.Drawing.Point(82, 177)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(50, 20)
        Me.TextBox10.TabIndex = 15
        Me.TextBox10.Text = "0"
        Me.TextBox11.Location = New System.Drawing.Point(175, 151)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(50, 20)
        Me.TextBox11.TabIndex = 14
        Me.TextBox11.Text = "0"
        Me.TextBox12.Location = New System.Drawing.Point(82, 151)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(50, 20)
        Me.TextBox12.TabIndex = 13
        Me.TextBox12.Text = "0"
        Me.TextBox13.Location = New System.Drawing.Point(175, 125)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(50, 20)
        Me.TextBox13.TabIndex = 12
        Me.TextBox13.Text = "0"
        Me.TextBox14.Location = New System.Drawing.Point(82, 125)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(50, 20)
        Me.TextBox14.TabIndex = 11
        Me.TextBox14.Text = "0"
        Me.TextBox15.Location = New System.Drawing.Point(175, 99)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(50, 20)
        Me.TextBox15.TabIndex = 10
        Me.TextBox15.Text = "0"
        Me.TextBox16.Location = New System.Drawing.Point(82, 99)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(50, 20)
        Me.TextBox16.TabIndex = 9
        Me.TextBox16.Text = "0"
        Me.TextBox17.Location = New System.Drawing.Point(175, 73)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(50, 20)
        Me.TextBox17.TabIndex = 8
        Me.TextBox17.Text = "0"
        Me.TextBox18.Location = New System.Drawing.Point(82, 73)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(50, 20)
        Me.TextBox18.TabIndex = 7
        Me.TextBox18.Text = "0"
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(159, 26)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(95, 13)
        Me.Label82.TabIndex = 2
        Me.Label82.Text = "Precio Iva Incluido"
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(73, 26)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(73, 13)
        Me.Label83.TabIndex = 1
        Me.Label83.Text = "Precio sin IVA"
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(15, 26)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(34, 13)
        Me.Label84.TabIndex = 0
        Me.Label84.Text = "Tarifa"
        Me.TabPage7.Controls.Add(Me.Label85)
        Me.TabPage7.Controls.Add(Me.Label86)
        Me.TabPage7.Controls.Add(Me.TextBox19)
        Me.TabPage7.Controls.Add(Me.ComboBox12)
        Me.TabPage7.Controls.Add(Me.Label87)
        Me.TabPage7.Controls.Add(Me.TextBox20)
        Me.TabPage7.Controls.Add(Me.ComboBox21)
        Me.TabPage7.Controls.Add(Me.Label88)
        Me.TabPage7.Controls.Add(Me.TextBox21)
        Me.TabPage7.Controls.Add(Me.ComboBox22)
        Me.TabPage7.Controls.Add(Me.Label89)
        Me.TabPage7.Controls.Add(Me.TextBox22)
        Me.TabPage7.Controls.Add(Me.ComboBox23)
        Me.TabPage7.Controls.Add(Me.Label90)
        Me.TabPage7.Controls.Add(Me.TextBox23)
        Me.TabPage7.Controls.Add(Me.ComboBox24)
        Me.TabPage7.Controls.Add(Me.Label91)
        Me.TabPage7.Controls.Add(Me.TextBox24)
        Me.TabPage7.Controls.Add(Me.ComboBox25)
        Me.TabPage7.Controls.Add(Me.Label92)
        Me.TabPage7.Controls.Add(Me.TextBox25)
        Me.TabPage7.Controls.Add(Me.ComboBox26)
        Me.TabPage7.Controls.Add(Me.Label93)
        Me.TabPage7.Controls.Add(Me.Label94)
        Me.TabPage7.Controls.Add(Me.TextBox26)
        Me.TabPage7.Controls.Add(Me.Label95)
        Me.TabPage7.Controls.Add(Me.Label96)
        Me.TabPage7.Controls.Add(Me.ComboBox27)
        Me.TabPage7.Controls.Add(Me.Label97)
        Me.TabPage7.Controls.Add(Me.TextBox27)
        Me.TabPage7.Controls.Add(Me.ComboBox28)
        Me.TabPage7.Controls.Add(Me.Label98)
        Me.TabPage7.Controls.Add(Me.TextBox28)
        Me.TabPage7.Controls.Add(Me.ComboBox29)
        Me.TabPage7.Controls.Add(Me.Label99)
        Me.TabPage7.Controls.Add(Me.TextBox29)
        Me.TabPage7.Controls.Add(Me.ComboBox30)
        Me.TabPage7.Controls.Add(Me.Label100)
        Me.TabPage7.Controls.Add(Me.TextBox30)
        Me.TabPage7.Controls.Add(Me.ComboBox31)
        Me.TabPage7.Controls.Add(Me.Label101)
        Me.TabPage7.Controls.Add(Me.TextBox31)
        Me.TabPage7.Controls.Add(Me.ComboBox32)
        Me.TabPage7.Controls.Add(Me.Label102)
        Me.TabPage7.Controls.Add(Me.TextBox32)
        Me.TabPage7.Controls.Add(Me.ComboBox33)
        Me.TabPage7.Controls.Add(Me.Label103)
        Me.TabPage7.Controls.Add(Me.TextBox33)
        Me.TabPage7.Controls.Add(Me.ComboBox34)
        Me.TabPage7.Controls.Add(Me.Label104)
        Me.TabPage7.Controls.Add(Me.TextBox34)
        Me.TabPage7.Controls.Add(Me.ComboBox35)
        Me.TabPage7.Controls.Add(Me.Label105)
        Me.TabPage7.Controls.Add(Me.Label106)
        Me.TabPage7.Controls.Add(Me.Button17)
        Me.TabPage7.Controls.Add(Me.TextBox35)
        Me.TabPage7.Controls.Add(Me.Label107)
        Me.TabPage7.Controls.Add(Me.Label108)
        Me.TabPage7.Controls.Add(Me.ComboBox36)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(651, 293)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Combina con ..."
        Me.TabPage7.UseVisualStyleBackColor = True
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(72, 277)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(174, 13)
        Me.Label85.TabIndex = 64
        Me.Label85.Text = "Se sumara el Precio del Ingrediente"
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(336, 225)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(19, 13)
        Me.Label86.TabIndex = 63
        Me.Label86.Text = "17"
        Me.TextBox19.Location = New System.Drawing.Point(602, 222)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(36, 20)
        Me.TextBox19.TabIndex = 62
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(390, 222)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox12.TabIndex = 61
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(336, 198)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(19, 13)
        Me.Label87.TabIndex = 60
        Me.Label87.Text = "16"
        Me.TextBox20.Location = New System.Drawing.Point(602, 195)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(36, 20)
        Me.TextBox20.TabIndex = 59
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(390, 195)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox21.TabIndex = 58
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(336, 171)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(19, 13)
        Me.Label88.TabIndex = 57
        Me.Label88.Text = "15"
        Me.TextBox21.Location = New System.Drawing.Point(602, 168)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(36, 20)
        Me.TextBox21.TabIndex = 56
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Location = New System.Drawing.Point(390, 168)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox22.TabIndex = 55
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(336, 144)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(19, 13)
        Me.Label89.TabIndex = 54
        Me.Label89.Text = "14"
        Me.TextBox22.Location = New System.Drawing.Point(602, 141)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(36, 20)
        Me.TextBox22.TabIndex = 53
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(390, 141)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox23.TabIndex = 52
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(336, 117)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(19, 13)
        Me.Label90.TabIndex = 51
        Me.Label90.Text = "13"
        Me.TextBox23.Location = New System.Drawing.Point(602, 114)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(36, 20)
        Me.TextBox23.TabIndex = 50
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.Location = New System.Drawing.Point(391, 113)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox24.TabIndex = 49
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(336, 90)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(19, 13)
        Me.Label91.TabIndex = 48
        Me.Label91.Text = "12"
        Me.TextBox24.Location = New System.Drawing.Point(602, 87)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(36, 20)
        Me.TextBox24.TabIndex = 47
        Me.ComboBox25.FormattingEnabled = True
        Me.ComboBox25.Location = New System.Drawing.Point(391, 87)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox25.TabIndex = 46
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(336, 63)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(19, 13)
        Me.Label92.TabIndex = 45
        Me.Label92.Text = "11"
        Me.TextBox25.Location = New System.Drawing.Point(602, 60)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(36, 20)
        Me.TextBox25.TabIndex = 44
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.Location = New System.Drawing.Point(391, 60)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox26.TabIndex = 43
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(336, 36)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(19, 13)
        Me.Label93.TabIndex = 42
        Me.Label93.Text = "10"
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(320, 17)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(50, 13)
        Me.Label94.TabIndex = 41
        Me.Label94.Text = "Posicion:"
        Me.TextBox26.Location = New System.Drawing.Point(602, 33)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(36, 20)
        Me.TextBox26.TabIndex = 40
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(599, 17)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(32, 13)
        Me.Label95.TabIndex = 39
        Me.Label95.Text = "Cant."
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(386, 17)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(63, 13)
        Me.Label96.TabIndex = 38
        Me.Label96.Text = "Ingrediente:"
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.Location = New System.Drawing.Point(390, 33)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox27.TabIndex = 37
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(22, 252)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(13, 13)
        Me.Label97.TabIndex = 36
        Me.Label97.Text = "9"
        Me.TextBox27.Location = New System.Drawing.Point(288, 249)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(36, 20)
        Me.TextBox27.TabIndex = 35
        Me.ComboBox28.FormattingEnabled = True
        Me.ComboBox28.Location = New System.Drawing.Point(76, 249)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox28.TabIndex = 34
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(22, 225)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(13, 13)
        Me.Label98.TabIndex = 33
        Me.Label98.Text = "8"
        Me.TextBox28.Location = New System.Drawing.Point(288, 222)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(36, 20)
        Me.TextBox28.TabIndex = 32
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.Location = New System.Drawing.Point(76, 222)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox29.TabIndex = 31
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(22, 198)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(13, 13)
        Me.Label99.TabIndex = 30
        Me.Label99.Text = "7"
        Me.TextBox29.Location = New System.Drawing.Point(288, 195)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(36, 20)
        Me.TextBox29.TabIndex = 29
        Me.ComboBox30.FormattingEnabled = True
        Me.ComboBox30.Location = New System.Drawing.Point(76, 195)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox30.TabIndex = 28
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(22, 171)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(13, 13)
        Me.Label100.TabIndex = 27
        Me.Label100.Text = "6"
        Me.TextBox30.Location = New System.Drawing.Point(288, 168)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(36, 20)
        Me.TextBox30.TabIndex = 26
        Me.ComboBox31.FormattingEnabled = True
        Me.ComboBox31.Location = New System.Drawing.Point(76, 168)
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox31.TabIndex = 25
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(22, 144)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(13, 13)
        Me.Label101.TabIndex = 24
        Me.Label101.Text = "5"
        Me.TextBox31.Location = New System.Drawing.Point(288, 141)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(36, 20)
        Me.TextBox31.TabIndex = 23
        Me.ComboBox32.FormattingEnabled = True
        Me.ComboBox32.Location = New System.Drawing.Point(76, 141)
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox32.TabIndex = 22
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(22, 117)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(13, 13)
        Me.Label102.TabIndex = 21
        Me.Label102.Text = "4"
        Me.TextBox32.Location = New System.Drawing.Point(288, 114)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(36, 20)
        Me.TextBox32.TabIndex = 20
        Me.ComboBox33.FormattingEnabled = True
        Me.ComboBox33.Location = New System.Drawing.Point(77, 113)
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox33.TabIndex = 19
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(22, 90)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(13, 13)
        Me.Label103.TabIndex = 18
        Me.Label103.Text = "3"
        Me.TextBox33.Location = New System.Drawing.Point(288, 87)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(36, 20)
        Me.TextBox33.TabIndex = 17
        Me.ComboBox34.FormattingEnabled = True
        Me.ComboBox34.Location = New System.Drawing.Point(77, 87)
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox34.TabIndex = 16
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(22, 63)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(13, 13)
        Me.Label104.TabIndex = 15
        Me.Label104.Text = "2"
        Me.TextBox34.Location = New System.Drawing.Point(288, 60)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(36, 20)
        Me.TextBox34.TabIndex = 14
        Me.ComboBox35.FormattingEnabled = True
        Me.ComboBox35.Location = New System.Drawing.Point(77, 60)
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox35.TabIndex = 13
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(22, 36)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(13, 13)
        Me.Label105.TabIndex = 12
        Me.Label105.Text = "1"
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(6, 17)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(50, 13)
        Me.Label106.TabIndex = 11
        Me.Label106.Text = "Posicion:"
        Me.Button17.Location = New System.Drawing.Point(426, 252)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(170, 26)
        Me.Button17.TabIndex = 8
        Me.Button17.Text = "DEMO Ventana Combinacion"
        Me.Button17.UseVisualStyleBackColor = True
        Me.TextBox35.Location = New System.Drawing.Point(288, 33)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(36, 20)
        Me.TextBox35.TabIndex = 7
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(285, 17)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(32, 13)
        Me.Label107.TabIndex = 6
        Me.Label107.Text = "Cant."
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(72, 17)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(63, 13)
        Me.Label108.TabIndex = 5
        Me.Label108.Text = "Ingrediente:"
        Me.ComboBox36.FormattingEnabled = True
        Me.ComboBox36.Location = New System.Drawing.Point(76, 33)
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox36.TabIndex = 4
        Me.TabPage8.Controls.Add(Me.Label109)
        Me.TabPage8.Controls.Add(Me.Label110)
        Me.TabPage8.Controls.Add(Me.Label111)
        Me.TabPage8.Controls.Add(Me.Label112)
        Me.TabPage8.Controls.Add(Me.Label113)
        Me.TabPage8.Controls.Add(Me.Label114)
        Me.TabPage8.Controls.Add(Me.Label115)
        Me.TabPage8.Controls.Add(Me.Label116)
        Me.TabPage8.Controls.Add(Me.Label117)
        Me.TabPage8.Controls.Add(Me.TextBox36)
        Me.TabPage8.Controls.Add(Me.TextBox37)
        Me.TabPage8.Controls.Add(Me.TextBox38)
        Me.TabPage8.Controls.Add(Me.TextBox39)
        Me.TabPage8.Controls.Add(Me.TextBox40)
        Me.TabPage8.Controls.Add(Me.TextBox41)
        Me.TabPage8.Controls.Add(Me.TextBox42)
        Me.TabPage8.Controls.Add(Me.TextBox43)
        Me.TabPage8.Controls.Add(Me.TextBox44)
        Me.TabPage8.Controls.Add(Me.TextBox45)
        Me.TabPage8.Controls.Add(Me.TextBox46)
        Me.TabPage8.Controls.Add(Me.TextBox47)
        Me.TabPage8.Controls.Add(Me.TextBox48)
        Me.TabPage8.Controls.Add(Me.TextBox49)
        Me.TabPage8.Controls.Add(Me.TextBox50)
        Me.TabPage8.Controls.Add(Me.TextBox51)
        Me.TabPage8.Controls.Add(Me.TextBox52)
        Me.TabPage8.Controls.Add(Me.TextBox53)
        Me.TabPage8.Controls.Add(Me.Label118)
        Me.TabPage8.Controls.Add(Me.Label119)
        Me.TabPage8.Controls.Add(Me.Label120)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(651, 293)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "Chupito"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(22, 265)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(13, 13)
        Me.Label109.TabIndex = 73
        Me.Label109.Text = "9"
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(22, 239)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(13, 13)
        Me.Label110.TabIndex = 72
        Me.Label110.Text = "8"
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(22, 213)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(13, 13)
        Me.Label111.TabIndex = 71
        Me.Label111.Text = "7"
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(22, 187)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(13, 13)
        Me.Label112.TabIndex = 70
        Me.Label112.Text = "6"
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(22, 161)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(13, 13)
        Me.Label113.TabIndex = 69
        Me.Label113.Text = "5"
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(22, 135)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(13, 13)
        Me.Label114.TabIndex = 68
        Me.Label114.Text = "4"
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(22, 109)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(13, 13)
        Me.Label115.TabIndex = 67
        Me.Label115.Text = "3"
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(22, 83)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(13, 13)
        Me.Label116.TabIndex = 66
        Me.Label116.Text = "2"
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(22, 57)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(13, 13)
        Me.Label117.TabIndex = 65
        Me.Label117.Text = "1"
        Me.TextBox36.Location = New System.Drawing.Point(206, 262)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(50, 20)
        Me.TextBox36.TabIndex = 64
        Me.TextBox36.Text = "0"
        Me.TextBox37.Location = New System.Drawing.Point(105, 262)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(50, 20)
        Me.TextBox37.TabIndex = 63
        Me.TextBox37.Text = "0"
        Me.TextBox38.Location = New System.Drawing.Point(206, 236)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(50, 20)
        Me.TextBox38.TabIndex = 62
        Me.TextBox38.Text = "0"
        Me.TextBox39.Location = New System.Drawing.Point(105, 236)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(50, 20)
    End Sub
End Class
