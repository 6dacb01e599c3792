Partial Class listart
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CheckBox4.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox4.TabIndex = 34
        Me.CheckBox4.Text = "Existe como copa"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(245, 71)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox3.TabIndex = 33
        Me.CheckBox3.Text = "Existe como txupito"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(245, 49)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(394, 17)
        Me.CheckBox2.TabIndex = 32
        Me.CheckBox2.Text = "Se Combina y estos son los precios de la combinacion + Precio de Ingrediente"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(22, 236)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(13, 13)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "9"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(22, 210)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(13, 13)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "8"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(22, 184)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 13)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "7"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(22, 158)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "6"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(22, 132)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "5"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(22, 106)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "4"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(22, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "3"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(22, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "2"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "1"
        '
        'pc9
        '
        Me.pc9.Location = New System.Drawing.Point(161, 233)
        Me.pc9.Name = "pc9"
        Me.pc9.Size = New System.Drawing.Size(50, 20)
        Me.pc9.TabIndex = 22
        Me.pc9.Text = "0"
        '
        'ps9
        '
        Me.ps9.Location = New System.Drawing.Point(74, 233)
        Me.ps9.Name = "ps9"
        Me.ps9.Size = New System.Drawing.Size(50, 20)
        Me.ps9.TabIndex = 21
        Me.ps9.Text = "0"
        '
        'pc8
        '
        Me.pc8.Location = New System.Drawing.Point(161, 207)
        Me.pc8.Name = "pc8"
        Me.pc8.Size = New System.Drawing.Size(50, 20)
        Me.pc8.TabIndex = 20
        Me.pc8.Text = "0"
        '
        'ps8
        '
        Me.ps8.Location = New System.Drawing.Point(74, 207)
        Me.ps8.Name = "ps8"
        Me.ps8.Size = New System.Drawing.Size(50, 20)
        Me.ps8.TabIndex = 19
        Me.ps8.Text = "0"
        '
        'pc7
        '
        Me.pc7.Location = New System.Drawing.Point(161, 181)
        Me.pc7.Name = "pc7"
        Me.pc7.Size = New System.Drawing.Size(50, 20)
        Me.pc7.TabIndex = 18
        Me.pc7.Text = "0"
        '
        'ps7
        '
        Me.ps7.Location = New System.Drawing.Point(74, 181)
        Me.ps7.Name = "ps7"
        Me.ps7.Size = New System.Drawing.Size(50, 20)
        Me.ps7.TabIndex = 17
        Me.ps7.Text = "0"
        '
        'pc6
        '
        Me.pc6.Location = New System.Drawing.Point(161, 155)
        Me.pc6.Name = "pc6"
        Me.pc6.Size = New System.Drawing.Size(50, 20)
        Me.pc6.TabIndex = 16
        Me.pc6.Text = "0"
        '
        'ps6
        '
        Me.ps6.Location = New System.Drawing.Point(74, 155)
        Me.ps6.Name = "ps6"
        Me.ps6.Size = New System.Drawing.Size(50, 20)
        Me.ps6.TabIndex = 15
        Me.ps6.Text = "0"
        '
        'pc5
        '
        Me.pc5.Location = New System.Drawing.Point(161, 129)
        Me.pc5.Name = "pc5"
        Me.pc5.Size = New System.Drawing.Size(50, 20)
        Me.pc5.TabIndex = 14
        Me.pc5.Text = "0"
        '
        'ps5
        '
        Me.ps5.Location = New System.Drawing.Point(74, 129)
        Me.ps5.Name = "ps5"
        Me.ps5.Size = New System.Drawing.Size(50, 20)
        Me.ps5.TabIndex = 13
        Me.ps5.Text = "0"
        '
        'pc4
        '
        Me.pc4.Location = New System.Drawing.Point(161, 103)
        Me.pc4.Name = "pc4"
        Me.pc4.Size = New System.Drawing.Size(50, 20)
        Me.pc4.TabIndex = 12
        Me.pc4.Text = "0"
        '
        'ps4
        '
        Me.ps4.Location = New System.Drawing.Point(74, 103)
        Me.ps4.Name = "ps4"
        Me.ps4.Size = New System.Drawing.Size(50, 20)
        Me.ps4.TabIndex = 11
        Me.ps4.Text = "0"
        '
        'pc3
        '
        Me.pc3.Location = New System.Drawing.Point(161, 77)
        Me.pc3.Name = "pc3"
        Me.pc3.Size = New System.Drawing.Size(50, 20)
        Me.pc3.TabIndex = 10
        Me.pc3.Text = "0"
        '
        'ps3
        '
        Me.ps3.Location = New System.Drawing.Point(74, 77)
        Me.ps3.Name = "ps3"
        Me.ps3.Size = New System.Drawing.Size(50, 20)
        Me.ps3.TabIndex = 9
        Me.ps3.Text = "0"
        '
        'pc2
        '
        Me.pc2.Location = New System.Drawing.Point(161, 51)
        Me.pc2.Name = "pc2"
        Me.pc2.Size = New System.Drawing.Size(50, 20)
        Me.pc2.TabIndex = 8
        Me.pc2.Text = "0"
        '
        'ps2
        '
        Me.ps2.Location = New System.Drawing.Point(74, 51)
        Me.ps2.Name = "ps2"
        Me.ps2.Size = New System.Drawing.Size(50, 20)
        Me.ps2.TabIndex = 7
        Me.ps2.Text = "0"
        '
        'pc1
        '
        Me.pc1.Location = New System.Drawing.Point(161, 25)
        Me.pc1.Name = "pc1"
        Me.pc1.Size = New System.Drawing.Size(50, 20)
        Me.pc1.TabIndex = 6
        Me.pc1.Text = "0"
        '
        'ps1
        '
        Me.ps1.Location = New System.Drawing.Point(74, 25)
        Me.ps1.Name = "ps1"
        Me.ps1.Size = New System.Drawing.Size(50, 20)
        Me.ps1.TabIndex = 5
        Me.ps1.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(145, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Precio Iva Incluido"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(65, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Precio sin IVA"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Tarifa"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.c17)
        Me.TabPage2.Controls.Add(Me.combi17)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.c16)
        Me.TabPage2.Controls.Add(Me.combi16)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.c15)
        Me.TabPage2.Controls.Add(Me.combi15)
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.TabPage2.Controls.Add(Me.c14)
        Me.TabPage2.Controls.Add(Me.combi14)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.c13)
        Me.TabPage2.Controls.Add(Me.combi13)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.c12)
        Me.TabPage2.Controls.Add(Me.combi12)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.c11)
        Me.TabPage2.Controls.Add(Me.combi11)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.c10)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.combi10)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.c9)
        Me.TabPage2.Controls.Add(Me.combi9)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.c8)
        Me.TabPage2.Controls.Add(Me.combi8)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.c7)
        Me.TabPage2.Controls.Add(Me.combi7)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.c6)
        Me.TabPage2.Controls.Add(Me.combi6)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.c5)
        Me.TabPage2.Controls.Add(Me.combi5)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.c4)
        Me.TabPage2.Controls.Add(Me.combi4)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.c3)
        Me.TabPage2.Controls.Add(Me.combi3)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.c2)
        Me.TabPage2.Controls.Add(Me.combi2)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.posicion)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.c1)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.combi1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(838, 294)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Combina con ..."
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(22, 156)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 13)
        Me.Label38.TabIndex = 27
        Me.Label38.Text = "6"
        '
        'c6
        '
        Me.c6.Location = New System.Drawing.Point(288, 153)
        Me.c6.Name = "c6"
        Me.c6.Size = New System.Drawing.Size(36, 20)
        Me.c6.TabIndex = 26
        '
        'combi6
        '
        Me.combi6.FormattingEnabled = True
        Me.combi6.Location = New System.Drawing.Point(76, 153)
        Me.combi6.Name = "combi6"
        Me.combi6.Size = New System.Drawing.Size(206, 21)
        Me.combi6.TabIndex = 25
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(22, 129)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(13, 13)
        Me.Label37.TabIndex = 24
        Me.Label37.Text = "5"
        '
        'c5
        '
        Me.c5.Location = New System.Drawing.Point(288, 126)
        Me.c5.Name = "c5"
        Me.c5.Size = New System.Drawing.Size(36, 20)
        Me.c5.TabIndex = 23
        '
        'combi5
        '
        Me.combi5.FormattingEnabled = True
        Me.combi5.Location = New System.Drawing.Point(76, 126)
        Me.combi5.Name = "combi5"
        Me.combi5.Size = New System.Drawing.Size(206, 21)
        Me.combi5.TabIndex = 22
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(22, 102)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 13)
        Me.Label36.TabIndex = 21
        Me.Label36.Text = "4"
        '
        'c4
        '
        Me.c4.Location = New System.Drawing.Point(288, 99)
        Me.c4.Name = "c4"
        Me.c4.Size = New System.Drawing.Size(36, 20)
        Me.c4.TabIndex = 20
        '
        'combi4
        '
        Me.combi4.FormattingEnabled = True
        Me.combi4.Location = New System.Drawing.Point(77, 98)
        Me.combi4.Name = "combi4"
        Me.combi4.Size = New System.Drawing.Size(205, 21)
        Me.combi4.TabIndex = 19
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(22, 75)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(13, 13)
        Me.Label35.TabIndex = 18
        Me.Label35.Text = "3"
        '
        'c3
        '
        Me.c3.Location = New System.Drawing.Point(288, 72)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(36, 20)
        Me.c3.TabIndex = 17
        '
        'combi3
        '
        Me.combi3.FormattingEnabled = True
        Me.combi3.Location = New System.Drawing.Point(77, 72)
        Me.combi3.Name = "combi3"
        Me.combi3.Size = New System.Drawing.Size(205, 21)
        Me.combi3.TabIndex = 16
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(22, 48)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "2"
        '
        'c2
        '
        Me.c2.Location = New System.Drawing.Point(288, 45)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(36, 20)
        Me.c2.TabIndex = 14
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(22, 21)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(13, 13)
        Me.Label33.TabIndex = 12
        Me.Label33.Text = "1"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 2)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 13)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "Posicion:"
        '
        'posicion
        '
        Me.posicion.Location = New System.Drawing.Point(391, 241)
        Me.posicion.Name = "posicion"
        Me.posicion.Size = New System.Drawing.Size(60, 20)
        Me.posicion.TabIndex = 10
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(336, 244)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(47, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "Posicion"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(468, 237)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(170, 26)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "Posicion ventana Combinacion"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'c1
        '
        Me.c1.Location = New System.Drawing.Point(288, 18)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(36, 20)
        Me.c1.TabIndex = 7
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(285, 2)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 13)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "Cant."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(72, 2)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 13)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Ingrediente:"
        '
        'combi1
        '
        Me.combi1.FormattingEnabled = True
        Me.combi1.Location = New System.Drawing.Point(76, 18)
        Me.combi1.Name = "combi1"
        Me.combi1.Size = New System.Drawing.Size(206, 21)
        Me.combi1.TabIndex = 4
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Button20)
        Me.TabPage12.Controls.Add(Me.mostrar_en_carta)
        Me.TabPage12.Controls.Add(Me.Label139)
        Me.TabPage12.Controls.Add(Me.Label140)
        Me.TabPage12.Controls.Add(Me.descripcion_alta)
        Me.TabPage12.Controls.Add(Me.Label141)
        Me.TabPage12.Controls.Add(Me.Label142)
        Me.TabPage12.Controls.Add(Me.rut_img_calidad)
        Me.TabPage12.Controls.Add(Me.PictureBox2)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(838, 294)
        Me.TabPage12.TabIndex = 5
        Me.TabPage12.Text = "Datos Carta Virtual"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(270, 206)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(192, 29)
        Me.Button20.TabIndex = 54
        Me.Button20.Text = "Seleccionar Imagen"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'mostrar_en_carta
        '
        Me.mostrar_en_carta.AutoSize = True
        Me.mostrar_en_carta.Location = New System.Drawing.Point(508, 3)
        Me.mostrar_en_carta.Name = "mostrar_en_carta"
        Me.mostrar_en_carta.Size = New System.Drawing.Size(136, 17)
        Me.mostrar_en_carta.TabIndex = 62
        Me.mostrar_en_carta.Text = "Mostrar en Carta Virtual"
        Me.mostrar_en_carta.UseVisualStyleBackColor = True
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label139.Location = New System.Drawing.Point(540, 222)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(105, 13)
        Me.Label139.TabIndex = 61
        Me.Label139.Text = "Max. 800 Caracteres"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(267, 2)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(138, 13)
        Me.Label140.TabIndex = 60
        Me.Label140.Text = "Descripcion en Carta Virtual"
        '
        'descripcion_alta
        '
        Me.descripcion_alta.Location = New System.Drawing.Point(272, 18)
        Me.descripcion_alta.MaxLength = 800
        Me.descripcion_alta.Multiline = True
        Me.descripcion_alta.Name = "descripcion_alta"
        Me.descripcion_alta.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.descripcion_alta.Size = New System.Drawing.Size(372, 186)
        Me.descripcion_alta.TabIndex = 59
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.BackColor = System.Drawing.Color.Transparent
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.ForeColor = System.Drawing.Color.Black
        Me.Label141.Location = New System.Drawing.Point(269, 238)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(71, 13)
        Me.Label141.TabIndex = 57
        Me.Label141.Text = "Ruta Imagen:"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(276, 236)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(16, 13)
        Me.Label142.TabIndex = 58
        Me.Label142.Text = "---"
        Me.Label142.Visible = False
        '
        'rut_img_calidad
        '
        Me.rut_img_calidad.AutoSize = True
        Me.rut_img_calidad.BackColor = System.Drawing.Color.Transparent
        Me.rut_img_calidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rut_img_calidad.ForeColor = System.Drawing.Color.Black
        Me.rut_img_calidad.Location = New System.Drawing.Point(336, 238)
        Me.rut_img_calidad.Name = "rut_img_calidad"
        Me.rut_img_calidad.Size = New System.Drawing.Size(16, 13)
        Me.rut_img_calidad.TabIndex = 56
        Me.rut_img_calidad.Text = "---"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Location = New System.Drawing.Point(7, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(250, 250)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 55
        Me.PictureBox2.TabStop = False
        '
        'TabPage27
        '
        Me.TabPage27.Controls.Add(Me.CheckBox16)
        Me.TabPage27.Controls.Add(Me.pcp)
        Me.TabPage27.Controls.Add(Me.psp)
        Me.TabPage27.Controls.Add(Me.Label291)
        Me.TabPage27.Controls.Add(Me.Label292)
        Me.TabPage27.Controls.Add(Me.Label293)
        Me.TabPage27.Controls.Add(Me.ref_prove)
        Me.TabPage27.Location = New System.Drawing.Point(4, 22)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Size = New System.Drawing.Size(838, 294)
        Me.TabPage27.TabIndex = 6
        Me.TabPage27.Text = "Precio Compra"
        Me.TabPage27.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.ForeColor = System.Drawing.Color.Black
        Me.CheckBox16.Location = New System.Drawing.Point(151, 135)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(161, 17)
        Me.CheckBox16.TabIndex = 116
        Me.CheckBox16.Text = "Imprimir en Impresora Cocina"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'pcp
        '
        Me.pcp.Location = New System.Drawing.Point(151, 88)
        Me.pcp.Name = "pcp"
        Me.pcp.Size = New System.Drawing.Size(50, 20)
        Me.pcp.TabIndex = 48
        Me.pcp.Text = "0"
        '
        'psp
        '
        Me.psp.Location = New System.Drawing.Point(151, 56)
        Me.psp.Name = "psp"
        Me.psp.Size = New System.Drawing.Size(50, 20)
        Me.psp.TabIndex = 47
        Me.psp.Text = "0"
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Location = New System.Drawing.Point(21, 91)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(95, 13)
        Me.Label291.TabIndex = 46
        Me.Label291.Text = "Precio Iva Incluido"
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Location = New System.Drawing.Point(21, 59)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(73, 13)
        Me.Label292.TabIndex = 45
        Me.Label292.Text = "Precio sin IVA"
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.BackColor = System.Drawing.Color.Transparent
        Me.Label293.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label293.ForeColor = System.Drawing.Color.Black
        Me.Label293.Location = New System.Drawing.Point(21, 27)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(129, 13)
        Me.Label293.TabIndex = 44
        Me.Label293.Text = "Referencia de Proveedor:"
        '
        'ref_prove
        '
        Me.ref_prove.Location = New System.Drawing.Point(151, 24)
        Me.ref_prove.MaxLength = 20
        Me.ref_prove.Name = "ref_prove"
        Me.ref_prove.Size = New System.Drawing.Size(112, 20)
        Me.ref_prove.TabIndex = 43
        '
        'TabPage28
        '
        Me.TabPage28.Controls.Add(Me.Panel2)
        Me.TabPage28.Controls.Add(Me.id_tag_m)
        Me.TabPage28.Controls.Add(Me.Label307)
        Me.TabPage28.Controls.Add(Me.CheckBox17)
        Me.TabPage28.Controls.Add(Me.Panel1)
        Me.TabPage28.Controls.Add(Me.Button28)
        Me.TabPage28.Controls.Add(Me.Button29)
        Me.TabPage28.Controls.Add(Me.Button30)
        Me.TabPage28.Controls.Add(Me.tag_n_m)
        Me.TabPage28.Controls.Add(Me.Label308)
        Me.TabPage28.Controls.Add(Me.DataGridView1)
        Me.TabPage28.Controls.Add(Me.Button31)
        Me.TabPage28.Controls.Add(Me.Label309)
        Me.TabPage28.Controls.Add(Me.tag_n)
        Me.TabPage28.Location = New System.Drawing.Point(4, 22)
        Me.TabPage28.Name = "TabPage28"
        Me.TabPage28.Size = New System.Drawing.Size(838, 294)
        Me.TabPage28.TabIndex = 7
        Me.TabPage28.Text = "TAGs / Nº Serie"
        Me.TabPage28.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButton10)
        Me.Panel2.Controls.Add(Me.RadioButton11)
        Me.Panel2.Controls.Add(Me.Label306)
        Me.Panel2.Location = New System.Drawing.Point(460, 155)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(131, 64)
        Me.Panel2.TabIndex = 109
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(57, 34)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton10.TabIndex = 88
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "No"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 33)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(34, 17)
        Me.RadioButton11.TabIndex = 87
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "Si"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'Label306
        '
        Me.Label306.AutoSize = True
        Me.Label306.Location = New System.Drawing.Point(21, 15)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(46, 13)
        Me.Label306.TabIndex = 86
        Me.Label306.Text = "Vendido"
        '
        'id_tag_m
        '
        Me.id_tag_m.AutoSize = True
        Me.id_tag_m.BackColor = System.Drawing.Color.Transparent
        Me.id_tag_m.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id_tag_m.ForeColor = System.Drawing.Color.Black
        Me.id_tag_m.Location = New System.Drawing.Point(369, 148)
        Me.id_tag_m.Name = "id_tag_m"
        Me.id_tag_m.Size = New System.Drawing.Size(16, 13)
        Me.id_tag_m.TabIndex = 108
        Me.id_tag_m.Text = "---"
        '
        'Label307
        '
        Me.Label307.AutoSize = True
        Me.Label307.Location = New System.Drawing.Point(344, 148)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(19, 13)
        Me.Label307.TabIndex = 107
        Me.Label307.Text = "Id:"
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(290, 9)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(114, 17)
        Me.CheckBox17.TabIndex = 106
        Me.CheckBox17.Text = "Autoactualizar lista"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton12)
        Me.Panel1.Controls.Add(Me.RadioButton13)
        Me.Panel1.Location = New System.Drawing.Point(444, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(138, 53)
        Me.Panel1.TabIndex = 105
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Location = New System.Drawing.Point(14, 31)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(121, 17)
        Me.RadioButton12.TabIndex = 74
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Mostrar no vendidos"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(14, 8)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(106, 17)
        Me.RadioButton13.TabIndex = 73
        Me.RadioButton13.Text = "Mostrar vendidos"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(338, 51)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(100, 23)
        Me.Button28.TabIndex = 104
        Me.Button28.Text = "Actualizar lista"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(347, 224)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(75, 23)
        Me.Button29.TabIndex = 103
        Me.Button29.Text = "Modificar"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(472, 224)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(75, 23)
        Me.Button30.TabIndex = 102
        Me.Button30.Text = "Eliminar"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'tag_n_m
        '
        Me.tag_n_m.Location = New System.Drawing.Point(347, 186)
        Me.tag_n_m.Name = "tag_n_m"
        Me.tag_n_m.Size = New System.Drawing.Size(100, 20)
        Me.tag_n_m.TabIndex = 101
        '
        'Label308
        '
        Me.Label308.AutoSize = True
        Me.Label308.Location = New System.Drawing.Point(344, 170)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New System.Drawing.Size(41, 13)
        Me.Label308.TabIndex = 100
        Me.Label308.Text = "ID / Nº"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(8, 29)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Size = New System.Drawing.Size(316, 235)
        Me.DataGridView1.TabIndex = 99
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(206, 3)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(75, 23)
        Me.Button31.TabIndex = 98
        Me.Button31.Text = "Añadir"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Label309
        '
        Me.Label309.AutoSize = True
        Me.Label309.Location = New System.Drawing.Point(13, 6)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(74, 13)
        Me.Label309.TabIndex = 97
        Me.Label309.Text = "Añadir ID / Nº"
        '
        'tag_n
        '
        Me.tag_n.Location = New System.Drawing.Point(93, 3)
        Me.tag_n.Name = "tag_n"
        Me.tag_n.Size = New System.Drawing.Size(100, 20)
        Me.tag_n.TabIndex = 96
        '
        'TabPage29
        '
        Me.TabPage29.Controls.Add(Me.GroupBox1)
        Me.TabPage29.Controls.Add(Me.Label337)
        Me.TabPage29.Controls.Add(Me.Label338)
        Me.TabPage29.Controls.Add(Me.Label339)
        Me.TabPage29.Controls.Add(Me.Label340)
        Me.TabPage29.Controls.Add(Me.Label341)
        Me.TabPage29.Controls.Add(Me.Label342)
        Me.TabPage29.Controls.Add(Me.Label343)
        Me.TabPage29.Controls.Add(Me.Label329)
        Me.TabPage29.Controls.Add(Me.Label311)
        Me.TabPage29.Controls.Add(Me.pb_grupo2)
        Me.TabPage29.Controls.Add(Me.Label328)
        Me.TabPage29.Controls.Add(Me.Label325)
        Me.TabPage29.Controls.Add(Me.Label326)
        Me.TabPage29.Controls.Add(Me.Label310)
        Me.TabPage29.Controls.Add(Me.pb_grupo)
        Me.TabPage29.Controls.Add(Me.pbt1cr)
        Me.TabPage29.Controls.Add(Me.pbt9cr)
        Me.TabPage29.Controls.Add(Me.pbt8cr)
        Me.TabPage29.Controls.Add(Me.pbt7cr)
        Me.TabPage29.Controls.Add(Me.pbt6cr)
        Me.TabPage29.Controls.Add(Me.pbt5cr)
        Me.TabPage29.Controls.Add(Me.pbt4cr)
        Me.TabPage29.Controls.Add(Me.pbt3cr)
        Me.TabPage29.Controls.Add(Me.pbt2cr)
        Me.TabPage29.Controls.Add(Me.pbt1imp_vari)
        Me.TabPage29.Controls.Add(Me.pbt9imp_vari)
        Me.TabPage29.Controls.Add(Me.pbt8imp_vari)
        Me.TabPage29.Controls.Add(Me.pbt7imp_vari)
        Me.TabPage29.Controls.Add(Me.pbt6imp_vari)
        Me.TabPage29.Controls.Add(Me.pbt5imp_vari)
        Me.TabPage29.Controls.Add(Me.pbt4imp_vari)
        Me.TabPage29.Controls.Add(Me.pbt3imp_vari)
        Me.TabPage29.Controls.Add(Me.pbt2imp_vari)
        Me.TabPage29.Controls.Add(Me.Label312)
        Me.TabPage29.Controls.Add(Me.pbt1T)
        Me.TabPage29.Controls.Add(Me.pbt9T)
        Me.TabPage29.Controls.Add(Me.pbt8T)
        Me.TabPage29.Controls.Add(Me.pbt7T)
        Me.TabPage29.Controls.Add(Me.pbt6T)
        Me.TabPage29.Controls.Add(Me.pbt5T)
        Me.TabPage29.Controls.Add(Me.pbt4T)
        Me.TabPage29.Controls.Add(Me.pbt3T)
        Me.TabPage29.Controls.Add(Me.pbt2T)
        Me.TabPage29.Controls.Add(Me.Label313)
        Me.TabPage29.Controls.Add(Me.pbt1Umax)
        Me.TabPage29.Controls.Add(Me.pbt1Umin)
        Me.TabPage29.Controls.Add(Me.pbt9Umax)
        Me.TabPage29.Controls.Add(Me.pbt9Umin)
        Me.TabPage29.Controls.Add(Me.pbt8Umax)
        Me.TabPage29.Controls.Add(Me.pbt8Umin)
        Me.TabPage29.Controls.Add(Me.pbt7Umax)
        Me.TabPage29.Controls.Add(Me.pbt7Umin)
        Me.TabPage29.Controls.Add(Me.pbt6Umax)
        Me.TabPage29.Controls.Add(Me.pbt6Umin)
        Me.TabPage29.Controls.Add(Me.pbt5Umax)
        Me.TabPage29.Controls.Add(Me.pbt5Umin)
        Me.TabPage29.Controls.Add(Me.pbt4Umax)
        Me.TabPage29.Controls.Add(Me.pbt4Umin)
        Me.TabPage29.Controls.Add(Me.pbt3Umax)
        Me.TabPage29.Controls.Add(Me.pbt3Umin)
        Me.TabPage29.Controls.Add(Me.pbt2Umax)
        Me.TabPage29.Controls.Add(Me.pbt2Umin)
        Me.TabPage29.Controls.Add(Me.Label314)
        Me.TabPage29.Controls.Add(Me.Label315)
        Me.TabPage29.Controls.Add(Me.pbt1max)
        Me.TabPage29.Controls.Add(Me.pbt1min)
        Me.TabPage29.Controls.Add(Me.Label316)
        Me.TabPage29.Controls.Add(Me.Label317)
        Me.TabPage29.Controls.Add(Me.Label318)
        Me.TabPage29.Controls.Add(Me.Label319)
        Me.TabPage29.Controls.Add(Me.Label320)
        Me.TabPage29.Controls.Add(Me.Label321)
        Me.TabPage29.Controls.Add(Me.Label322)
        Me.TabPage29.Controls.Add(Me.Label323)
        Me.TabPage29.Controls.Add(Me.Label324)
        Me.TabPage29.Controls.Add(Me.pbt9max)
        Me.TabPage29.Controls.Add(Me.pbt9min)
        Me.TabPage29.Controls.Add(Me.pbt8max)
        Me.TabPage29.Controls.Add(Me.pbt8min)
        Me.TabPage29.Controls.Add(Me.pbt7max)
        Me.TabPage29.Controls.Add(Me.pbt7min)
        Me.TabPage29.Controls.Add(Me.pbt6max)
        Me.TabPage29.Controls.Add(Me.pbt6min)
        Me.TabPage29.Controls.Add(Me.pbt5max)
        Me.TabPage29.Controls.Add(Me.pbt5min)
        Me.TabPage29.Controls.Add(Me.pbt4max)
        Me.TabPage29.Controls.Add(Me.pbt4min)
        Me.TabPage29.Controls.Add(Me.pbt3max)
        Me.TabPage29.Controls.Add(Me.pbt3min)
        Me.TabPage29.Controls.Add(Me.pbt2max)
        Me.TabPage29.Controls.Add(Me.pbt2min)
        Me.TabPage29.Controls.Add(Me.Label327)
        Me.TabPage29.Location = New System.Drawing.Point(4, 22)
        Me.TabPage29.Name = "TabPage29"
        Me.TabPage29.Size = New System.Drawing.Size(838, 294)
        Me.TabPage29.TabIndex = 8
        Me.TabPage29.Text = "Bolsa"
        Me.TabPage29.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label356)
        Me.GroupBox1.Controls.Add(Me.Label357)
        Me.GroupBox1.Controls.Add(Me.Label354)
        Me.GroupBox1.Controls.Add(Me.Label355)
        Me.GroupBox1.Controls.Add(Me.Label352)
        Me.GroupBox1.Controls.Add(Me.Label353)
        Me.GroupBox1.Controls.Add(Me.Label350)
        Me.GroupBox1.Controls.Add(Me.Label351)
        Me.GroupBox1.Controls.Add(Me.Label348)
        Me.GroupBox1.Controls.Add(Me.Label349)
        Me.GroupBox1.Controls.Add(Me.Label346)
        Me.GroupBox1.Controls.Add(Me.Label347)
        Me.GroupBox1.Controls.Add(Me.Label344)
        Me.GroupBox1.Controls.Add(Me.Label345)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(581, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(243, 189)
        Me.GroupBox1.TabIndex = 216
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ayuda Bolsa"
        '
        'Label356
        '
        Me.Label356.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label356.Location = New System.Drawing.Point(2, 168)
        Me.Label356.Name = "Label356"
        Me.Label356.Size = New System.Drawing.Size(235, 16)
        Me.Label356.TabIndex = 226
        Me.Label356.Text = "Importe que se descuenta al precio en Crack"
        '
        'Label357
        '
        Me.Label357.AutoSize = True
        Me.Label357.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label357.Location = New System.Drawing.Point(2, 157)
        Me.Label357.Name = "Label357"
        Me.Label357.Size = New System.Drawing.Size(92, 12)
        Me.Label357.TabIndex = 227
        Me.Label357.Text = "Descuento Crack"
        '
        'Label354
        '
        Me.Label354.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label354.Location = New System.Drawing.Point(2, 144)
        Me.Label354.Name = "Label354"
        Me.Label354.Size = New System.Drawing.Size(235, 16)
        Me.Label354.TabIndex = 224
        Me.Label354.Text = "Cantidad que varia el importe cada vez que sube o baja el precio"
        '
        'Label355
        '
        Me.Label355.AutoSize = True
        Me.Label355.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label355.Location = New System.Drawing.Point(2, 133)
        Me.Label355.Name = "Label355"
        Me.Label355.Size = New System.Drawing.Size(94, 12)
        Me.Label355.TabIndex = 225
        Me.Label355.Text = "Variación importe"
        '
        'Label352
        '
        Me.Label352.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label352.Location = New System.Drawing.Point(2, 120)
        Me.Label352.Name = "Label352"
        Me.Label352.Size = New System.Drawing.Size(235, 16)
        Me.Label352.TabIndex = 222
        Me.Label352.Text = "Ultimos minutos entre los cuales revisa y busca ventas de ese articulo"
        '
        'Label353
        '
        Me.Label353.AutoSize = True
        Me.Label353.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label353.Location = New System.Drawing.Point(2, 109)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(90, 12)
        Me.Label353.TabIndex = 223
        Me.Label353.Text = "Minutos revisión"
        '
        'Label350
        '
        Me.Label350.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label350.Location = New System.Drawing.Point(2, 97)
        Me.Label350.Name = "Label350"
        Me.Label350.Size = New System.Drawing.Size(235, 16)
        Me.Label350.TabIndex = 220
        Me.Label350.Text = "Unidades maximas a vender para que no suba el precio"
        '
        'Label351
        '
        Me.Label351.AutoSize = True
        Me.Label351.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label351.Location = New System.Drawing.Point(2, 86)
        Me.Label351.Name = "Label351"
        Me.Label351.Size = New System.Drawing.Size(87, 12)
        Me.Label351.TabIndex = 221
        Me.Label351.Text = "Uni. Max subida"
        '
        'Label348
        '
        Me.Label348.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label348.Location = New System.Drawing.Point(2, 73)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(235, 16)
        Me.Label348.TabIndex = 218
        Me.Label348.Text = "Unidades minimas a vender para que no baje el precio"
        '
        'Label349
        '
        Me.Label349.AutoSize = True
        Me.Label349.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label349.Location = New System.Drawing.Point(2, 62)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(84, 12)
        Me.Label349.TabIndex = 219
        Me.Label349.Text = "Uni. Min bajada"
        '
        'Label346
        '
        Me.Label346.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label346.Location = New System.Drawing.Point(2, 48)
        Me.Label346.Name = "Label346"
        Me.Label346.Size = New System.Drawing.Size(235, 16)
        Me.Label346.TabIndex = 216
        Me.Label346.Text = "Incremento maximo que se aplica al precio del articulo"
        '
        'Label347
        '
        Me.Label347.AutoSize = True
        Me.Label347.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label347.Location = New System.Drawing.Point(2, 37)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(91, 12)
        Me.Label347.TabIndex = 217
        Me.Label347.Text = "Incremento Max."
        '
        'Label344
        '
        Me.Label344.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label344.Location = New System.Drawing.Point(2, 24)
        Me.Label344.Name = "Label344"
        Me.Label344.Size = New System.Drawing.Size(235, 24)
        Me.Label344.TabIndex = 214
        Me.Label344.Text = "Descuento maximo que se aplica al precio del articulo"
        '
        'Label345
        '
        Me.Label345.AutoSize = True
        Me.Label345.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label345.Location = New System.Drawing.Point(2, 13)
        Me.Label345.Name = "Label345"
        Me.Label345.Size = New System.Drawing.Size(88, 12)
        Me.Label345.TabIndex = 215
        Me.Label345.Text = "Descuento Max."
        '
        'Label337
        '
        Me.Label337.AutoSize = True
        Me.Label337.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label337.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label337.Location = New System.Drawing.Point(453, 253)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New System.Drawing.Size(53, 18)
        Me.Label337.TabIndex = 213
    End Sub

End Class
