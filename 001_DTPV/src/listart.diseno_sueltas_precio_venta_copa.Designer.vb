Partial Class listart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(listart))
        '
        'TextBox39
        '
        Me.TextBox39.TabIndex = 61
        Me.TextBox39.Text = "0"
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(206, 210)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(50, 20)
        Me.TextBox40.TabIndex = 60
        Me.TextBox40.Text = "0"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(105, 210)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(50, 20)
        Me.TextBox41.TabIndex = 59
        Me.TextBox41.Text = "0"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(206, 184)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(50, 20)
        Me.TextBox42.TabIndex = 58
        Me.TextBox42.Text = "0"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(105, 184)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(50, 20)
        Me.TextBox43.TabIndex = 57
        Me.TextBox43.Text = "0"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(206, 158)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(50, 20)
        Me.TextBox44.TabIndex = 56
        Me.TextBox44.Text = "0"
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(105, 158)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(50, 20)
        Me.TextBox45.TabIndex = 55
        Me.TextBox45.Text = "0"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(206, 132)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(50, 20)
        Me.TextBox46.TabIndex = 54
        Me.TextBox46.Text = "0"
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(105, 132)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(50, 20)
        Me.TextBox47.TabIndex = 53
        Me.TextBox47.Text = "0"
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(206, 106)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(50, 20)
        Me.TextBox48.TabIndex = 52
        Me.TextBox48.Text = "0"
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(105, 106)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(50, 20)
        Me.TextBox49.TabIndex = 51
        Me.TextBox49.Text = "0"
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(206, 80)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(50, 20)
        Me.TextBox50.TabIndex = 50
        Me.TextBox50.Text = "0"
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(105, 80)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(50, 20)
        Me.TextBox51.TabIndex = 49
        Me.TextBox51.Text = "0"
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(206, 54)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(50, 20)
        Me.TextBox52.TabIndex = 48
        Me.TextBox52.Text = "0"
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(105, 54)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(50, 20)
        Me.TextBox53.TabIndex = 47
        Me.TextBox53.Text = "0"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(190, 33)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(95, 13)
        Me.Label118.TabIndex = 46
        Me.Label118.Text = "Precio Iva Incluido"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(96, 33)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(73, 13)
        Me.Label119.TabIndex = 45
        Me.Label119.Text = "Precio sin IVA"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(15, 33)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(34, 13)
        Me.Label120.TabIndex = 44
        Me.Label120.Text = "Tarifa"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label121)
        Me.TabPage9.Controls.Add(Me.Label122)
        Me.TabPage9.Controls.Add(Me.Label123)
        Me.TabPage9.Controls.Add(Me.Label124)
        Me.TabPage9.Controls.Add(Me.Label125)
        Me.TabPage9.Controls.Add(Me.Label126)
        Me.TabPage9.Controls.Add(Me.Label127)
        Me.TabPage9.Controls.Add(Me.Label128)
        Me.TabPage9.Controls.Add(Me.Label129)
        Me.TabPage9.Controls.Add(Me.TextBox54)
        Me.TabPage9.Controls.Add(Me.TextBox55)
        Me.TabPage9.Controls.Add(Me.TextBox56)
        Me.TabPage9.Controls.Add(Me.TextBox57)
        Me.TabPage9.Controls.Add(Me.TextBox58)
        Me.TabPage9.Controls.Add(Me.TextBox59)
        Me.TabPage9.Controls.Add(Me.TextBox60)
        Me.TabPage9.Controls.Add(Me.TextBox61)
        Me.TabPage9.Controls.Add(Me.TextBox62)
        Me.TabPage9.Controls.Add(Me.TextBox63)
        Me.TabPage9.Controls.Add(Me.TextBox64)
        Me.TabPage9.Controls.Add(Me.TextBox65)
        Me.TabPage9.Controls.Add(Me.TextBox66)
        Me.TabPage9.Controls.Add(Me.TextBox67)
        Me.TabPage9.Controls.Add(Me.TextBox68)
        Me.TabPage9.Controls.Add(Me.TextBox69)
        Me.TabPage9.Controls.Add(Me.TextBox70)
        Me.TabPage9.Controls.Add(Me.TextBox71)
        Me.TabPage9.Controls.Add(Me.Label130)
        Me.TabPage9.Controls.Add(Me.Label131)
        Me.TabPage9.Controls.Add(Me.Label132)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(651, 293)
        Me.TabPage9.TabIndex = 3
        Me.TabPage9.Text = "Copa"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(22, 265)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(13, 13)
        Me.Label121.TabIndex = 73
        Me.Label121.Text = "9"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(22, 239)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(13, 13)
        Me.Label122.TabIndex = 72
        Me.Label122.Text = "8"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(22, 213)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(13, 13)
        Me.Label123.TabIndex = 71
        Me.Label123.Text = "7"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(22, 187)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(13, 13)
        Me.Label124.TabIndex = 70
        Me.Label124.Text = "6"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(22, 161)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(13, 13)
        Me.Label125.TabIndex = 69
        Me.Label125.Text = "5"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(22, 135)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(13, 13)
        Me.Label126.TabIndex = 68
        Me.Label126.Text = "4"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(22, 109)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(13, 13)
        Me.Label127.TabIndex = 67
        Me.Label127.Text = "3"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(22, 83)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(13, 13)
        Me.Label128.TabIndex = 66
        Me.Label128.Text = "2"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(22, 57)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(13, 13)
        Me.Label129.TabIndex = 65
        Me.Label129.Text = "1"
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(206, 262)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(50, 20)
        Me.TextBox54.TabIndex = 64
        Me.TextBox54.Text = "0"
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(105, 262)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(50, 20)
        Me.TextBox55.TabIndex = 63
        Me.TextBox55.Text = "0"
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(206, 236)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(50, 20)
        Me.TextBox56.TabIndex = 62
        Me.TextBox56.Text = "0"
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(105, 236)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(50, 20)
        Me.TextBox57.TabIndex = 61
        Me.TextBox57.Text = "0"
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(206, 210)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(50, 20)
        Me.TextBox58.TabIndex = 60
        Me.TextBox58.Text = "0"
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(105, 210)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(50, 20)
        Me.TextBox59.TabIndex = 59
        Me.TextBox59.Text = "0"
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(206, 184)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(50, 20)
        Me.TextBox60.TabIndex = 58
        Me.TextBox60.Text = "0"
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(105, 184)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(50, 20)
        Me.TextBox61.TabIndex = 57
        Me.TextBox61.Text = "0"
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(206, 158)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(50, 20)
        Me.TextBox62.TabIndex = 56
        Me.TextBox62.Text = "0"
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(105, 158)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(50, 20)
        Me.TextBox63.TabIndex = 55
        Me.TextBox63.Text = "0"
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(206, 132)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(50, 20)
        Me.TextBox64.TabIndex = 54
        Me.TextBox64.Text = "0"
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(105, 132)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(50, 20)
        Me.TextBox65.TabIndex = 53
        Me.TextBox65.Text = "0"
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(206, 106)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(50, 20)
        Me.TextBox66.TabIndex = 52
        Me.TextBox66.Text = "0"
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(105, 106)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(50, 20)
        Me.TextBox67.TabIndex = 51
        Me.TextBox67.Text = "0"
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(206, 80)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(50, 20)
        Me.TextBox68.TabIndex = 50
        Me.TextBox68.Text = "0"
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(105, 80)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(50, 20)
        Me.TextBox69.TabIndex = 49
        Me.TextBox69.Text = "0"
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(206, 54)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(50, 20)
        Me.TextBox70.TabIndex = 48
        Me.TextBox70.Text = "0"
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(105, 54)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(50, 20)
        Me.TextBox71.TabIndex = 47
        Me.TextBox71.Text = "0"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(190, 33)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(95, 13)
        Me.Label130.TabIndex = 46
        Me.Label130.Text = "Precio Iva Incluido"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(96, 33)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(73, 13)
        Me.Label131.TabIndex = 45
        Me.Label131.Text = "Precio sin IVA"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(15, 33)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(34, 13)
        Me.Label132.TabIndex = 44
        Me.Label132.Text = "Tarifa"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Label133)
        Me.TabPage10.Controls.Add(Me.TextBox72)
        Me.TabPage10.Controls.Add(Me.RadioButton1)
        Me.TabPage10.Controls.Add(Me.RadioButton2)
        Me.TabPage10.Controls.Add(Me.RadioButton3)
        Me.TabPage10.Controls.Add(Me.Button18)
        Me.TabPage10.Controls.Add(Me.TextBox73)
        Me.TabPage10.Controls.Add(Me.Label134)
        Me.TabPage10.Controls.Add(Me.Label135)
        Me.TabPage10.Controls.Add(Me.ComboBox37)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(651, 293)
        Me.TabPage10.TabIndex = 4
        Me.TabPage10.Text = "Ingrediente / Medidas"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(468, 18)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(50, 13)
        Me.Label133.TabIndex = 88
        Me.Label133.Text = "Medidas:"
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(474, 38)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(73, 20)
        Me.TextBox72.TabIndex = 87
        Me.TextBox72.Text = "1"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(471, 64)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton1.TabIndex = 7
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(471, 87)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(50, 17)
        Me.RadioButton2.TabIndex = 6
        Me.RadioButton2.Text = "Litros"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(471, 110)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(76, 17)
        Me.RadioButton3.TabIndex = 5
        Me.RadioButton3.Text = "Kilogramos"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(18, 255)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(161, 23)
        Me.Button18.TabIndex = 4
        Me.Button18.Text = "Crear Nuevo Ingrediente"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(12, 84)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(59, 20)
        Me.TextBox73.TabIndex = 3
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(12, 68)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(227, 13)
        Me.Label134.TabIndex = 2
        Me.Label134.Text = "Descuento de stock del Ingrediente por venta:"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(12, 18)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(63, 13)
        Me.Label135.TabIndex = 1
        Me.Label135.Text = "Ingrediente:"
        '
        'ComboBox37
        '
        Me.ComboBox37.FormattingEnabled = True
        Me.ComboBox37.Location = New System.Drawing.Point(15, 44)
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.Size = New System.Drawing.Size(294, 21)
        Me.ComboBox37.TabIndex = 0
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Button19)
        Me.TabPage11.Controls.Add(Me.mostrar_carta)
        Me.TabPage11.Controls.Add(Me.Label136)
        Me.TabPage11.Controls.Add(Me.Label137)
        Me.TabPage11.Controls.Add(Me.no)
        Me.TabPage11.Controls.Add(Me.Label138)
        Me.TabPage11.Controls.Add(Me.img_cal_nom2)
        Me.TabPage11.Controls.Add(Me.rut_no)
        Me.TabPage11.Controls.Add(Me.imagen_calidad_red)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(651, 293)
        Me.TabPage11.TabIndex = 5
        Me.TabPage11.Text = "Datos Carta Virtual"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(6, 261)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(192, 29)
        Me.Button19.TabIndex = 44
        Me.Button19.Text = "Seleccionar Imagen"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'mostrar_carta
        '
        Me.mostrar_carta.AutoSize = True
        Me.mostrar_carta.Location = New System.Drawing.Point(271, 261)
        Me.mostrar_carta.Name = "mostrar_carta"
        Me.mostrar_carta.Size = New System.Drawing.Size(136, 17)
        Me.mostrar_carta.TabIndex = 53
        Me.mostrar_carta.Text = "Mostrar en Carta Virtual"
        Me.mostrar_carta.UseVisualStyleBackColor = True
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label136.Location = New System.Drawing.Point(538, 258)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(105, 13)
        Me.Label136.TabIndex = 52
        Me.Label136.Text = "Max. 800 Caracteres"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(266, 6)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(138, 13)
        Me.Label137.TabIndex = 51
        Me.Label137.Text = "Descripcion en Carta Virtual"
        '
        'no
        '
        Me.no.Location = New System.Drawing.Point(271, 22)
        Me.no.MaxLength = 800
        Me.no.Multiline = True
        Me.no.Name = "no"
        Me.no.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.no.Size = New System.Drawing.Size(372, 234)
        Me.no.TabIndex = 50
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.BackColor = System.Drawing.Color.Transparent
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.Black
        Me.Label138.Location = New System.Drawing.Point(197, 279)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(71, 13)
        Me.Label138.TabIndex = 47
        Me.Label138.Text = "Ruta Imagen:"
        '
        'img_cal_nom2
        '
        Me.img_cal_nom2.AutoSize = True
        Me.img_cal_nom2.Location = New System.Drawing.Point(204, 277)
        Me.img_cal_nom2.Name = "img_cal_nom2"
        Me.img_cal_nom2.Size = New System.Drawing.Size(16, 13)
        Me.img_cal_nom2.TabIndex = 49
        Me.img_cal_nom2.Text = "---"
        Me.img_cal_nom2.Visible = False
        '
        'rut_no
        '
        Me.rut_no.AutoSize = True
        Me.rut_no.BackColor = System.Drawing.Color.Transparent
        Me.rut_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rut_no.ForeColor = System.Drawing.Color.Black
        Me.rut_no.Location = New System.Drawing.Point(264, 279)
        Me.rut_no.Name = "rut_no"
        Me.rut_no.Size = New System.Drawing.Size(16, 13)
        Me.rut_no.TabIndex = 46
        Me.rut_no.Text = "---"
        '
        'imagen_calidad_red
        '
        Me.imagen_calidad_red.BackColor = System.Drawing.Color.Transparent
        Me.imagen_calidad_red.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imagen_calidad_red.Location = New System.Drawing.Point(6, 6)
        Me.imagen_calidad_red.Name = "imagen_calidad_red"
        Me.imagen_calidad_red.Size = New System.Drawing.Size(250, 250)
        Me.imagen_calidad_red.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imagen_calidad_red.TabIndex = 45
        Me.imagen_calidad_red.TabStop = False
        '
        'imagen_Calidad
        '
        Me.imagen_Calidad.BackColor = System.Drawing.Color.Transparent
        Me.imagen_Calidad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imagen_Calidad.Location = New System.Drawing.Point(956, 499)
        Me.imagen_Calidad.Name = "imagen_Calidad"
        Me.imagen_Calidad.Size = New System.Drawing.Size(250, 250)
        Me.imagen_Calidad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imagen_Calidad.TabIndex = 130
        Me.imagen_Calidad.TabStop = False
        Me.imagen_Calidad.Visible = False
        '
        'rf1
        '
        Me.rf1.AutoSize = True
        Me.rf1.Location = New System.Drawing.Point(490, 412)
        Me.rf1.Name = "rf1"
        Me.rf1.Size = New System.Drawing.Size(10, 13)
        Me.rf1.TabIndex = 199
        Me.rf1.Text = "-"
        Me.rf1.Visible = False
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(331, 57)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(22, 22)
        Me.Button2.TabIndex = 204
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cod_prove
        '
        Me.cod_prove.Location = New System.Drawing.Point(110, 57)
        Me.cod_prove.MaxLength = 6
        Me.cod_prove.Name = "cod_prove"
        Me.cod_prove.Size = New System.Drawing.Size(45, 20)
        Me.cod_prove.TabIndex = 203
        Me.cod_prove.Text = "000000"
        '
        'prove
        '
        Me.prove.FormattingEnabled = True
        Me.prove.Location = New System.Drawing.Point(161, 57)
        Me.prove.Name = "prove"
        Me.prove.Size = New System.Drawing.Size(167, 21)
        Me.prove.TabIndex = 202
        Me.prove.Text = "Seleccione Proveedor"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.BackColor = System.Drawing.Color.Transparent
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.ForeColor = System.Drawing.Color.Black
        Me.Label143.Location = New System.Drawing.Point(12, 60)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(59, 13)
        Me.Label143.TabIndex = 201
        Me.Label143.Text = "Proveedor:"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.TextBox75)
        Me.TabPage13.Controls.Add(Me.Label144)
        Me.TabPage13.Controls.Add(Me.TextBox76)
        Me.TabPage13.Controls.Add(Me.TextBox77)
        Me.TabPage13.Controls.Add(Me.CheckBox8)
        Me.TabPage13.Controls.Add(Me.CheckBox9)
        Me.TabPage13.Controls.Add(Me.CheckBox10)
        Me.TabPage13.Controls.Add(Me.Label145)
        Me.TabPage13.Controls.Add(Me.Label146)
        Me.TabPage13.Controls.Add(Me.Label147)
        Me.TabPage13.Controls.Add(Me.Label148)
        Me.TabPage13.Controls.Add(Me.Label149)
        Me.TabPage13.Controls.Add(Me.Label150)
        Me.TabPage13.Controls.Add(Me.Label151)
        Me.TabPage13.Controls.Add(Me.Label152)
        Me.TabPage13.Controls.Add(Me.Label153)
        Me.TabPage13.Controls.Add(Me.TextBox78)
        Me.TabPage13.Controls.Add(Me.TextBox79)
        Me.TabPage13.Controls.Add(Me.TextBox80)
        Me.TabPage13.Controls.Add(Me.TextBox81)
        Me.TabPage13.Controls.Add(Me.TextBox82)
        Me.TabPage13.Controls.Add(Me.TextBox83)
        Me.TabPage13.Controls.Add(Me.TextBox84)
        Me.TabPage13.Controls.Add(Me.TextBox85)
        Me.TabPage13.Controls.Add(Me.TextBox86)
        Me.TabPage13.Controls.Add(Me.TextBox87)
        Me.TabPage13.Controls.Add(Me.TextBox88)
        Me.TabPage13.Controls.Add(Me.TextBox89)
        Me.TabPage13.Controls.Add(Me.TextBox90)
        Me.TabPage13.Controls.Add(Me.TextBox91)
        Me.TabPage13.Controls.Add(Me.TextBox92)
        Me.TabPage13.Controls.Add(Me.TextBox93)
        Me.TabPage13.Controls.Add(Me.Label154)
        Me.TabPage13.Controls.Add(Me.Label155)
        Me.TabPage13.Controls.Add(Me.Label156)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(651, 273)
        Me.TabPage13.TabIndex = 0
        Me.TabPage13.Text = "Precio Venta"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'TextBox75
        '
        Me.TextBox75.Location = New System.Drawing.Point(290, 28)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(50, 20)
        Me.TextBox75.TabIndex = 38
        Me.TextBox75.Text = "0"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(276, 6)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(77, 13)
        Me.Label144.TabIndex = 37
        Me.Label144.Text = "% de Beneficio"
        '
        'TextBox76
        '
        Me.TextBox76.Location = New System.Drawing.Point(175, 28)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(50, 20)
        Me.TextBox76.TabIndex = 36
        Me.TextBox76.Text = "0"
        '
        'TextBox77
        '
        Me.TextBox77.Location = New System.Drawing.Point(82, 28)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(50, 20)
        Me.TextBox77.TabIndex = 35
        Me.TextBox77.Text = "0"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(252, 103)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox8.TabIndex = 34
        Me.CheckBox8.Text = "Existe como copa"
        Me.CheckBox8.UseVisualStyleBackColor = True
        Me.CheckBox8.Visible = False
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(252, 80)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox9.TabIndex = 33
        Me.CheckBox9.Text = "Existe como txupito"
        Me.CheckBox9.UseVisualStyleBackColor = True
        Me.CheckBox9.Visible = False
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(252, 58)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(394, 17)
        Me.CheckBox10.TabIndex = 32
        Me.CheckBox10.Text = "Se Combina y estos son los precios de la combinacion + Precio de Ingrediente"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(22, 238)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(13, 13)
        Me.Label145.TabIndex = 31
        Me.Label145.Text = "9"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(22, 212)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(13, 13)
        Me.Label146.TabIndex = 30
        Me.Label146.Text = "8"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(22, 186)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(13, 13)
        Me.Label147.TabIndex = 29
        Me.Label147.Text = "7"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(22, 160)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(13, 13)
        Me.Label148.TabIndex = 28
        Me.Label148.Text = "6"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(22, 134)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(13, 13)
        Me.Label149.TabIndex = 27
        Me.Label149.Text = "5"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(22, 108)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(13, 13)
        Me.Label150.TabIndex = 26
        Me.Label150.Text = "4"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(22, 82)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(13, 13)
        Me.Label151.TabIndex = 25
        Me.Label151.Text = "3"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(22, 56)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(13, 13)
        Me.Label152.TabIndex = 24
        Me.Label152.Text = "2"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(22, 30)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(13, 13)
        Me.Label153.TabIndex = 23
        Me.Label153.Text = "1"
        '
        'TextBox78
        '
        Me.TextBox78.Location = New System.Drawing.Point(175, 235)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(50, 20)
        Me.TextBox78.TabIndex = 22
        Me.TextBox78.Text = "0"
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(82, 235)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(50, 20)
        Me.TextBox79.TabIndex = 21
        Me.TextBox79.Text = "0"
        '
        'TextBox80
        '
        Me.TextBox80.Location = New System.Drawing.Point(175, 209)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(50, 20)
        Me.TextBox80.TabIndex = 20
        Me.TextBox80.Text = "0"
        '
        'TextBox81
        '
        Me.TextBox81.Location = New System.Drawing.Point(82, 209)
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(50, 20)
        Me.TextBox81.TabIndex = 19
        Me.TextBox81.Text = "0"
        '
        'TextBox82
        '
        Me.TextBox82.Location = New System.Drawing.Point(175, 183)
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(50, 20)
        Me.TextBox82.TabIndex = 18
        Me.TextBox82.Text = "0"
        '
        'TextBox83
        '
        Me.TextBox83.Location = New System.Drawing.Point(82, 183)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(50, 20)
        Me.TextBox83.TabIndex = 17
        Me.TextBox83.Text = "0"
        '
        'TextBox84
        '
        Me.TextBox84.Location = New System.Drawing.Point(175, 157)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(50, 20)
        Me.TextBox84.TabIndex = 16
        Me.TextBox84.Text = "0"
        '
        'TextBox85
        '
        Me.TextBox85.Location = New System.Drawing.Point(82, 157)
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(50, 20)
        Me.TextBox85.TabIndex = 15
        Me.TextBox85.Text = "0"
        '
        'TextBox86
        '
        Me.TextBox86.Location = New System.Drawing.Point(175, 131)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(50, 20)
        Me.TextBox86.TabIndex = 14
        Me.TextBox86.Text = "0"
        '
        'TextBox87
        '
        Me.TextBox87.Location = New System.Drawing.Point(82, 131)
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(50, 20)
        Me.TextBox87.TabIndex = 13
        Me.TextBox87.Text = "0"
        '
        'TextBox88
        '
        Me.TextBox88.Location = New System.Drawing.Point(175, 105)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(50, 20)
        Me.TextBox88.TabIndex = 12
        Me.TextBox88.Text = "0"
        '
        'TextBox89
        '
        Me.TextBox89.Location = New System.Drawing.Point(82, 105)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(50, 20)
        Me.TextBox89.TabIndex = 11
        Me.TextBox89.Text = "0"
        '
        'TextBox90
        '
        Me.TextBox90.Location = New System.Drawing.Point(175, 79)
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(50, 20)
        Me.TextBox90.TabIndex = 10
        Me.TextBox90.Text = "0"
        '
        'TextBox91
        '
        Me.TextBox91.Location = New System.Drawing.Point(82, 79)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(50, 20)
        Me.TextBox91.TabIndex = 9
        Me.TextBox91.Text = "0"
        '
        'TextBox92
        '
        Me.TextBox92.Location = New System.Drawing.Point(175, 53)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(50, 20)
        Me.TextBox92.TabIndex = 8
        Me.TextBox92.Text = "0"
        '
        'TextBox93
        '
        Me.TextBox93.Location = New System.Drawing.Point(82, 53)
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(50, 20)
        Me.TextBox93.TabIndex = 7
        Me.TextBox93.Text = "0"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(159, 6)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(95, 13)
        Me.Label154.TabIndex = 2
        Me.Label154.Text = "Precio Iva Incluido"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(73, 6)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(73, 13)
        Me.Label155.TabIndex = 1
        Me.Label155.Text = "Precio sin IVA"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(15, 6)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(34, 13)
        Me.Label156.TabIndex = 0
        Me.Label156.Text = "Tarifa"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Label157)
        Me.TabPage14.Controls.Add(Me.Label158)
        Me.TabPage14.Controls.Add(Me.TextBox94)
        Me.TabPage14.Controls.Add(Me.ComboBox38)
        Me.TabPage14.Controls.Add(Me.Label159)
        Me.TabPage14.Controls.Add(Me.TextBox95)
        Me.TabPage14.Controls.Add(Me.ComboBox39)
        Me.TabPage14.Controls.Add(Me.Label160)
        Me.TabPage14.Controls.Add(Me.TextBox96)
        Me.TabPage14.Controls.Add(Me.ComboBox40)
        Me.TabPage14.Controls.Add(Me.Label161)
        Me.TabPage14.Controls.Add(Me.TextBox97)
        Me.TabPage14.Controls.Add(Me.ComboBox41)
        Me.TabPage14.Controls.Add(Me.Label162)
        Me.TabPage14.Controls.Add(Me.TextBox98)
        Me.TabPage14.Controls.Add(Me.ComboBox42)
        Me.TabPage14.Controls.Add(Me.Label163)
        Me.TabPage14.Controls.Add(Me.TextBox99)
        Me.TabPage14.Controls.Add(Me.ComboBox43)
        Me.TabPage14.Controls.Add(Me.Label164)
        Me.TabPage14.Controls.Add(Me.TextBox100)
        Me.TabPage14.Controls.Add(Me.ComboBox44)
        Me.TabPage14.Controls.Add(Me.Label165)
        Me.TabPage14.Controls.Add(Me.Label166)
        Me.TabPage14.Controls.Add(Me.TextBox101)
        Me.TabPage14.Controls.Add(Me.Label167)
        Me.TabPage14.Controls.Add(Me.Label168)
        Me.TabPage14.Controls.Add(Me.ComboBox45)
        Me.TabPage14.Controls.Add(Me.Label169)
        Me.TabPage14.Controls.Add(Me.TextBox102)
        Me.TabPage14.Controls.Add(Me.ComboBox46)
        Me.TabPage14.Controls.Add(Me.Label170)
        Me.TabPage14.Controls.Add(Me.TextBox103)
        Me.TabPage14.Controls.Add(Me.ComboBox47)
        Me.TabPage14.Controls.Add(Me.Label171)
        Me.TabPage14.Controls.Add(Me.TextBox104)
        Me.TabPage14.Controls.Add(Me.ComboBox48)
        Me.TabPage14.Controls.Add(Me.Label172)
        Me.TabPage14.Controls.Add(Me.TextBox105)
        Me.TabPage14.Controls.Add(Me.ComboBox49)
        Me.TabPage14.Controls.Add(Me.Label173)
        Me.TabPage14.Controls.Add(Me.TextBox106)
        Me.TabPage14.Controls.Add(Me.ComboBox50)
        Me.TabPage14.Controls.Add(Me.Label174)
        Me.TabPage14.Controls.Add(Me.TextBox107)
        Me.TabPage14.Controls.Add(Me.ComboBox51)
        Me.TabPage14.Controls.Add(Me.Label175)
        Me.TabPage14.Controls.Add(Me.TextBox108)
        Me.TabPage14.Controls.Add(Me.ComboBox52)
        Me.TabPage14.Controls.Add(Me.Label176)
        Me.TabPage14.Controls.Add(Me.TextBox109)
        Me.TabPage14.Controls.Add(Me.ComboBox53)
        Me.TabPage14.Controls.Add(Me.Label177)
        Me.TabPage14.Controls.Add(Me.Label178)
        Me.TabPage14.Controls.Add(Me.Button3)
        Me.TabPage14.Controls.Add(Me.TextBox110)
        Me.TabPage14.Controls.Add(Me.Label179)
        Me.TabPage14.Controls.Add(Me.Label180)
        Me.TabPage14.Controls.Add(Me.ComboBox54)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(651, 273)
        Me.TabPage14.TabIndex = 1
        Me.TabPage14.Text = "Combina con ..."
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(72, 257)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(174, 13)
        Me.Label157.TabIndex = 64
        Me.Label157.Text = "Se sumara el Precio del Ingrediente"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(336, 210)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(19, 13)
        Me.Label158.TabIndex = 63
        Me.Label158.Text = "17"
        '
        'TextBox94
        '
        Me.TextBox94.Location = New System.Drawing.Point(602, 207)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(36, 20)
        Me.TextBox94.TabIndex = 62
        '
        'ComboBox38
        '
        Me.ComboBox38.FormattingEnabled = True
        Me.ComboBox38.Location = New System.Drawing.Point(390, 207)
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox38.TabIndex = 61
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(336, 183)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(19, 13)
        Me.Label159.TabIndex = 60
        Me.Label159.Text = "16"
        '
        'TextBox95
        '
        Me.TextBox95.Location = New System.Drawing.Point(602, 180)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(36, 20)
        Me.TextBox95.TabIndex = 59
        '
        'ComboBox39
        '
        Me.ComboBox39.FormattingEnabled = True
        Me.ComboBox39.Location = New System.Drawing.Point(390, 180)
        Me.ComboBox39.Name = "ComboBox39"
        Me.ComboBox39.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox39.TabIndex = 58
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(336, 156)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(19, 13)
        Me.Label160.TabIndex = 57
        Me.Label160.Text = "15"
        '
        'TextBox96
        '
        Me.TextBox96.Location = New System.Drawing.Point(602, 153)
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(36, 20)
        Me.TextBox96.TabIndex = 56
        '
        'ComboBox40
        '
        Me.ComboBox40.FormattingEnabled = True
        Me.ComboBox40.Location = New System.Drawing.Point(390, 153)
        Me.ComboBox40.Name = "ComboBox40"
        Me.ComboBox40.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox40.TabIndex = 55
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(336, 129)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(19, 13)
        Me.Label161.TabIndex = 54
        Me.Label161.Text = "14"
        '
        'TextBox97
        '
        Me.TextBox97.Location = New System.Drawing.Point(602, 126)
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(36, 20)
        Me.TextBox97.TabIndex = 53
        '
        'ComboBox41
        '
        Me.ComboBox41.FormattingEnabled = True
        Me.ComboBox41.Location = New System.Drawing.Point(390, 126)
        Me.ComboBox41.Name = "ComboBox41"
        Me.ComboBox41.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox41.TabIndex = 52
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(336, 102)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(19, 13)
        Me.Label162.TabIndex = 51
        Me.Label162.Text = "13"
        '
        'TextBox98
        '
        Me.TextBox98.Location = New System.Drawing.Point(602, 99)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(36, 20)
        Me.TextBox98.TabIndex = 50
        '
        'ComboBox42
        '
        Me.ComboBox42.FormattingEnabled = True
        Me.ComboBox42.Location = New System.Drawing.Point(391, 98)
        Me.ComboBox42.Name = "ComboBox42"
        Me.ComboBox42.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox42.TabIndex = 49
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(336, 75)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(19, 13)
        Me.Label163.TabIndex = 48
        Me.Label163.Text = "12"
        '
        'TextBox99
        '
        Me.TextBox99.Location = New System.Drawing.Point(602, 72)
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(36, 20)
        Me.TextBox99.TabIndex = 47
        '
        'ComboBox43
        '
        Me.ComboBox43.FormattingEnabled = True
        Me.ComboBox43.Location = New System.Drawing.Point(391, 72)
        Me.ComboBox43.Name = "ComboBox43"
        Me.ComboBox43.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox43.TabIndex = 46
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(336, 48)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(19, 13)
        Me.Label164.TabIndex = 45
        Me.Label164.Text = "11"
        '
        'TextBox100
        '
        Me.TextBox100.Location = New System.Drawing.Point(602, 45)
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(36, 20)
        Me.TextBox100.TabIndex = 44
    End Sub
End Class
