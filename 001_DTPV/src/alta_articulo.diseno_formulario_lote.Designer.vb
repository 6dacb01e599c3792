Partial Class alta_articulo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(alta_articulo))
        '
        'pbt6max
        '
        Me.pbt6max.Size = New System.Drawing.Size(50, 20)
        Me.pbt6max.TabIndex = 49
        Me.pbt6max.Text = "0,00"
        '
        'pbt6min
        '
        Me.pbt6min.Location = New System.Drawing.Point(53, 159)
        Me.pbt6min.Name = "pbt6min"
        Me.pbt6min.Size = New System.Drawing.Size(50, 20)
        Me.pbt6min.TabIndex = 48
        Me.pbt6min.Text = "0,00"
        '
        'pbt5max
        '
        Me.pbt5max.Location = New System.Drawing.Point(127, 133)
        Me.pbt5max.Name = "pbt5max"
        Me.pbt5max.Size = New System.Drawing.Size(50, 20)
        Me.pbt5max.TabIndex = 47
        Me.pbt5max.Text = "0,00"
        '
        'pbt5min
        '
        Me.pbt5min.Location = New System.Drawing.Point(53, 133)
        Me.pbt5min.Name = "pbt5min"
        Me.pbt5min.Size = New System.Drawing.Size(50, 20)
        Me.pbt5min.TabIndex = 46
        Me.pbt5min.Text = "0,00"
        '
        'pbt4max
        '
        Me.pbt4max.Location = New System.Drawing.Point(127, 107)
        Me.pbt4max.Name = "pbt4max"
        Me.pbt4max.Size = New System.Drawing.Size(50, 20)
        Me.pbt4max.TabIndex = 45
        Me.pbt4max.Text = "0,00"
        '
        'pbt4min
        '
        Me.pbt4min.Location = New System.Drawing.Point(53, 107)
        Me.pbt4min.Name = "pbt4min"
        Me.pbt4min.Size = New System.Drawing.Size(50, 20)
        Me.pbt4min.TabIndex = 44
        Me.pbt4min.Text = "0,00"
        '
        'pbt3max
        '
        Me.pbt3max.Location = New System.Drawing.Point(127, 81)
        Me.pbt3max.Name = "pbt3max"
        Me.pbt3max.Size = New System.Drawing.Size(50, 20)
        Me.pbt3max.TabIndex = 43
        Me.pbt3max.Text = "0,00"
        '
        'pbt3min
        '
        Me.pbt3min.Location = New System.Drawing.Point(53, 81)
        Me.pbt3min.Name = "pbt3min"
        Me.pbt3min.Size = New System.Drawing.Size(50, 20)
        Me.pbt3min.TabIndex = 42
        Me.pbt3min.Text = "0,00"
        '
        'pbt2max
        '
        Me.pbt2max.Location = New System.Drawing.Point(127, 55)
        Me.pbt2max.Name = "pbt2max"
        Me.pbt2max.Size = New System.Drawing.Size(50, 20)
        Me.pbt2max.TabIndex = 41
        Me.pbt2max.Text = "0,00"
        '
        'pbt2min
        '
        Me.pbt2min.Location = New System.Drawing.Point(53, 55)
        Me.pbt2min.Name = "pbt2min"
        Me.pbt2min.Size = New System.Drawing.Size(50, 20)
        Me.pbt2min.TabIndex = 40
        Me.pbt2min.Text = "0,00"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(121, 15)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(76, 12)
        Me.Label109.TabIndex = 39
        Me.Label109.Text = "Incremento Max."
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(45, 15)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(74, 12)
        Me.Label110.TabIndex = 38
        Me.Label110.Text = "Descuento Max."
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(7, 14)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(32, 13)
        Me.Label111.TabIndex = 37
        Me.Label111.Text = "Tarifa"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.DR)
        Me.TabPage10.Controls.Add(Me.Label121)
        Me.TabPage10.Controls.Add(Me.MR)
        Me.TabPage10.Controls.Add(Me.Label120)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(833, 301)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Pirotecnia"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'DR
        '
        Me.DR.FormattingEnabled = True
        Me.DR.Items.AddRange(New Object() {"-", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6"})
        Me.DR.Location = New System.Drawing.Point(235, 59)
        Me.DR.Name = "DR"
        Me.DR.Size = New System.Drawing.Size(46, 21)
        Me.DR.TabIndex = 3
        Me.DR.Text = "-"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(13, 62)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(95, 13)
        Me.Label121.TabIndex = 2
        Me.Label121.Text = "División de Riesgo"
        '
        'MR
        '
        Me.MR.Location = New System.Drawing.Point(235, 22)
        Me.MR.Name = "MR"
        Me.MR.Size = New System.Drawing.Size(46, 20)
        Me.MR.TabIndex = 1
        Me.MR.Text = "0"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(13, 29)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(206, 13)
        Me.Label120.TabIndex = 0
        Me.Label120.Text = "Cantidad de Materia Reglamentada (M.R.)"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.cant_Art)
        Me.TabPage11.Controls.Add(Me.desc_art)
        Me.TabPage11.Controls.Add(Me.id_Art)
        Me.TabPage11.Controls.Add(Me.id_lote)
        Me.TabPage11.Controls.Add(Me.Label126)
        Me.TabPage11.Controls.Add(Me.Label125)
        Me.TabPage11.Controls.Add(Me.Label124)
        Me.TabPage11.Controls.Add(Me.Label123)
        Me.TabPage11.Controls.Add(Me.Button26)
        Me.TabPage11.Controls.Add(Me.Button25)
        Me.TabPage11.Controls.Add(Me.Button24)
        Me.TabPage11.Controls.Add(Me.DataGrid4)
        Me.TabPage11.Controls.Add(Me.Label122)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(833, 301)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Lote"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'cant_Art
        '
        Me.cant_Art.Location = New System.Drawing.Point(532, 145)
        Me.cant_Art.Name = "cant_Art"
        Me.cant_Art.Size = New System.Drawing.Size(77, 20)
        Me.cant_Art.TabIndex = 141
        '
        'desc_art
        '
        Me.desc_art.AutoSize = True
        Me.desc_art.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc_art.Location = New System.Drawing.Point(529, 121)
        Me.desc_art.Name = "desc_art"
        Me.desc_art.Size = New System.Drawing.Size(11, 13)
        Me.desc_art.TabIndex = 140
        Me.desc_art.Text = "-"
        '
        'id_Art
        '
        Me.id_Art.AutoSize = True
        Me.id_Art.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id_Art.Location = New System.Drawing.Point(529, 93)
        Me.id_Art.Name = "id_Art"
        Me.id_Art.Size = New System.Drawing.Size(11, 13)
        Me.id_Art.TabIndex = 139
        Me.id_Art.Text = "-"
        '
        'id_lote
        '
        Me.id_lote.AutoSize = True
        Me.id_lote.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id_lote.Location = New System.Drawing.Point(529, 66)
        Me.id_lote.Name = "id_lote"
        Me.id_lote.Size = New System.Drawing.Size(8, 9)
        Me.id_lote.TabIndex = 138
        Me.id_lote.Text = "-"
        Me.id_lote.Visible = False
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(452, 153)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(49, 13)
        Me.Label126.TabIndex = 137
        Me.Label126.Text = "Cantidad"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(452, 121)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(63, 13)
        Me.Label125.TabIndex = 136
        Me.Label125.Text = "Descripcion"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.Location = New System.Drawing.Point(452, 66)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(49, 9)
        Me.Label124.TabIndex = 135
        Me.Label124.Text = "ID Linea Lote"
        Me.Label124.Visible = False
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(452, 93)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(34, 13)
        Me.Label123.TabIndex = 134
        Me.Label123.Text = "ID Art"
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(455, 193)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(98, 23)
        Me.Button26.TabIndex = 133
        Me.Button26.Text = "Modificar"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(585, 26)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(98, 23)
        Me.Button25.TabIndex = 132
        Me.Button25.Text = "Eliminar"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(455, 26)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(98, 23)
        Me.Button24.TabIndex = 131
        Me.Button24.Text = "Añadir"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'DataGrid4
        '
        Me.DataGrid4.AllowUserToAddRows = False
        Me.DataGrid4.AllowUserToDeleteRows = False
        Me.DataGrid4.AllowUserToOrderColumns = True
        Me.DataGrid4.BackgroundColor = System.Drawing.Color.White
        Me.DataGrid4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid4.Location = New System.Drawing.Point(16, 26)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.Size = New System.Drawing.Size(376, 236)
        Me.DataGrid4.TabIndex = 130
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(13, 10)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(88, 13)
        Me.Label122.TabIndex = 0
        Me.Label122.Text = "Articulos del Lote"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(228, 193)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Tipo de IVA"
        '
        'iva
        '
        Me.iva.FormattingEnabled = True
        Me.iva.Items.AddRange(New Object() {"21", "10", "4", "21", "22", "0", "5"})
        Me.iva.Location = New System.Drawing.Point(305, 190)
        Me.iva.Name = "iva"
        Me.iva.Size = New System.Drawing.Size(42, 21)
        Me.iva.TabIndex = 38
        Me.iva.Text = "21"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(349, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(42, 13)
        Me.Label31.TabIndex = 40
        Me.Label31.Text = "Familia:"
        '
        'fam1
        '
        Me.fam1.BackColor = System.Drawing.Color.LightCoral
        Me.fam1.FormattingEnabled = True
        Me.fam1.Location = New System.Drawing.Point(391, 4)
        Me.fam1.Name = "fam1"
        Me.fam1.Size = New System.Drawing.Size(203, 21)
        Me.fam1.TabIndex = 41
        '
        'nom2
        '
        Me.nom2.AutoSize = True
        Me.nom2.Location = New System.Drawing.Point(280, 150)
        Me.nom2.Name = "nom2"
        Me.nom2.Size = New System.Drawing.Size(16, 13)
        Me.nom2.TabIndex = 43
        Me.nom2.Text = "---"
        Me.nom2.Visible = False
        '
        'fam2
        '
        Me.fam2.FormattingEnabled = True
        Me.fam2.Location = New System.Drawing.Point(391, 27)
        Me.fam2.Name = "fam2"
        Me.fam2.Size = New System.Drawing.Size(203, 21)
        Me.fam2.TabIndex = 44
        '
        'fam3
        '
        Me.fam3.FormattingEnabled = True
        Me.fam3.Location = New System.Drawing.Point(391, 50)
        Me.fam3.Name = "fam3"
        Me.fam3.Size = New System.Drawing.Size(203, 21)
        Me.fam3.TabIndex = 45
        '
        'fam4
        '
        Me.fam4.FormattingEnabled = True
        Me.fam4.Location = New System.Drawing.Point(391, 73)
        Me.fam4.Name = "fam4"
        Me.fam4.Size = New System.Drawing.Size(203, 21)
        Me.fam4.TabIndex = 46
        '
        'fam5
        '
        Me.fam5.FormattingEnabled = True
        Me.fam5.Location = New System.Drawing.Point(391, 96)
        Me.fam5.Name = "fam5"
        Me.fam5.Size = New System.Drawing.Size(203, 21)
        Me.fam5.TabIndex = 47
        '
        'fam9
        '
        Me.fam9.FormattingEnabled = True
        Me.fam9.Location = New System.Drawing.Point(391, 188)
        Me.fam9.Name = "fam9"
        Me.fam9.Size = New System.Drawing.Size(203, 21)
        Me.fam9.TabIndex = 51
        '
        'fam8
        '
        Me.fam8.FormattingEnabled = True
        Me.fam8.Location = New System.Drawing.Point(391, 165)
        Me.fam8.Name = "fam8"
        Me.fam8.Size = New System.Drawing.Size(203, 21)
        Me.fam8.TabIndex = 50
        '
        'fam7
        '
        Me.fam7.FormattingEnabled = True
        Me.fam7.Location = New System.Drawing.Point(391, 142)
        Me.fam7.Name = "fam7"
        Me.fam7.Size = New System.Drawing.Size(203, 21)
        Me.fam7.TabIndex = 49
        '
        'fam6
        '
        Me.fam6.FormattingEnabled = True
        Me.fam6.Location = New System.Drawing.Point(391, 119)
        Me.fam6.Name = "fam6"
        Me.fam6.Size = New System.Drawing.Size(203, 21)
        Me.fam6.TabIndex = 48
        '
        'Button6
        '
        Me.Button6.ForeColor = System.Drawing.Color.Red
        Me.Button6.Location = New System.Drawing.Point(600, 6)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(153, 21)
        Me.Button6.TabIndex = 53
        Me.Button6.Text = "Seleccionar"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(600, 29)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(153, 21)
        Me.Button7.TabIndex = 54
        Me.Button7.Text = "Seleccionar"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(600, 52)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(153, 21)
        Me.Button8.TabIndex = 55
        Me.Button8.Text = "Seleccionar"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(600, 121)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(153, 21)
        Me.Button9.TabIndex = 58
        Me.Button9.Text = "Seleccionar"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(600, 98)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(153, 21)
        Me.Button10.TabIndex = 57
        Me.Button10.Text = "Seleccionar"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(600, 75)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(153, 21)
        Me.Button11.TabIndex = 56
        Me.Button11.Text = "Seleccionar"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(600, 190)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(153, 21)
        Me.Button12.TabIndex = 61
        Me.Button12.Text = "Seleccionar"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(600, 167)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(153, 21)
        Me.Button13.TabIndex = 60
        Me.Button13.Text = "Seleccionar"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(600, 144)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(153, 21)
        Me.Button14.TabIndex = 59
        Me.Button14.Text = "Seleccionar"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(600, 213)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(153, 21)
        Me.Button15.TabIndex = 63
        Me.Button15.Text = "Seleccionar"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'fam10
        '
        Me.fam10.FormattingEnabled = True
        Me.fam10.Location = New System.Drawing.Point(391, 211)
        Me.fam10.Name = "fam10"
        Me.fam10.Size = New System.Drawing.Size(203, 21)
        Me.fam10.TabIndex = 62
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(7, 100)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(91, 13)
        Me.Label71.TabIndex = 65
        Me.Label71.Text = "Codigo de Barras:"
        '
        'codigo_de_barras
        '
        Me.codigo_de_barras.Location = New System.Drawing.Point(101, 97)
        Me.codigo_de_barras.MaxLength = 50
        Me.codigo_de_barras.Name = "codigo_de_barras"
        Me.codigo_de_barras.Size = New System.Drawing.Size(228, 20)
        Me.codigo_de_barras.TabIndex = 64
        '
        'nfam
        '
        Me.nfam.AutoSize = True
        Me.nfam.BackColor = System.Drawing.Color.Transparent
        Me.nfam.Location = New System.Drawing.Point(375, 35)
        Me.nfam.Name = "nfam"
        Me.nfam.Size = New System.Drawing.Size(10, 13)
        Me.nfam.TabIndex = 66
        Me.nfam.Text = "-"
        Me.nfam.Visible = False
        '
        'pos2
        '
        Me.pos2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos2.Location = New System.Drawing.Point(787, 31)
        Me.pos2.Name = "pos2"
        Me.pos2.Size = New System.Drawing.Size(25, 18)
        Me.pos2.TabIndex = 68
        '
        'pag2
        '
        Me.pag2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag2.Location = New System.Drawing.Point(756, 31)
        Me.pag2.Name = "pag2"
        Me.pag2.Size = New System.Drawing.Size(25, 18)
        Me.pag2.TabIndex = 67
        '
        'pos3
        '
        Me.pos3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos3.Location = New System.Drawing.Point(787, 54)
        Me.pos3.Name = "pos3"
        Me.pos3.Size = New System.Drawing.Size(25, 18)
        Me.pos3.TabIndex = 70
        '
        'pag3
        '
        Me.pag3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag3.Location = New System.Drawing.Point(756, 54)
        Me.pag3.Name = "pag3"
        Me.pag3.Size = New System.Drawing.Size(25, 18)
        Me.pag3.TabIndex = 69
        '
        'pos4
        '
        Me.pos4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos4.Location = New System.Drawing.Point(787, 77)
        Me.pos4.Name = "pos4"
        Me.pos4.Size = New System.Drawing.Size(25, 18)
        Me.pos4.TabIndex = 72
        '
        'pag4
        '
        Me.pag4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag4.Location = New System.Drawing.Point(756, 77)
        Me.pag4.Name = "pag4"
        Me.pag4.Size = New System.Drawing.Size(25, 18)
        Me.pag4.TabIndex = 71
        '
        'pos5
        '
        Me.pos5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos5.Location = New System.Drawing.Point(787, 99)
        Me.pos5.Name = "pos5"
        Me.pos5.Size = New System.Drawing.Size(25, 18)
        Me.pos5.TabIndex = 74
        '
        'pag5
        '
        Me.pag5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag5.Location = New System.Drawing.Point(756, 99)
        Me.pag5.Name = "pag5"
        Me.pag5.Size = New System.Drawing.Size(25, 18)
        Me.pag5.TabIndex = 73
        '
        'pos6
        '
        Me.pos6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos6.Location = New System.Drawing.Point(787, 122)
        Me.pos6.Name = "pos6"
        Me.pos6.Size = New System.Drawing.Size(25, 18)
        Me.pos6.TabIndex = 76
        '
        'pag6
        '
        Me.pag6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag6.Location = New System.Drawing.Point(756, 122)
        Me.pag6.Name = "pag6"
        Me.pag6.Size = New System.Drawing.Size(25, 18)
        Me.pag6.TabIndex = 75
        '
        'pos7
        '
        Me.pos7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos7.Location = New System.Drawing.Point(787, 145)
        Me.pos7.Name = "pos7"
        Me.pos7.Size = New System.Drawing.Size(25, 18)
        Me.pos7.TabIndex = 78
        '
        'pag7
        '
        Me.pag7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag7.Location = New System.Drawing.Point(756, 145)
        Me.pag7.Name = "pag7"
        Me.pag7.Size = New System.Drawing.Size(25, 18)
        Me.pag7.TabIndex = 77
        '
        'pos8
        '
        Me.pos8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos8.Location = New System.Drawing.Point(787, 168)
        Me.pos8.Name = "pos8"
        Me.pos8.Size = New System.Drawing.Size(25, 18)
        Me.pos8.TabIndex = 80
        '
        'pag8
        '
        Me.pag8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag8.Location = New System.Drawing.Point(756, 168)
        Me.pag8.Name = "pag8"
        Me.pag8.Size = New System.Drawing.Size(25, 18)
        Me.pag8.TabIndex = 79
        '
        'pos9
        '
        Me.pos9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos9.Location = New System.Drawing.Point(787, 192)
        Me.pos9.Name = "pos9"
        Me.pos9.Size = New System.Drawing.Size(25, 18)
        Me.pos9.TabIndex = 82
        '
        'pag9
        '
        Me.pag9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag9.Location = New System.Drawing.Point(756, 192)
        Me.pag9.Name = "pag9"
        Me.pag9.Size = New System.Drawing.Size(25, 18)
        Me.pag9.TabIndex = 81
        '
        'pos10
        '
        Me.pos10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos10.Location = New System.Drawing.Point(787, 213)
        Me.pos10.Name = "pos10"
        Me.pos10.Size = New System.Drawing.Size(25, 18)
        Me.pos10.TabIndex = 84
        '
        'pag10
        '
        Me.pag10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag10.Location = New System.Drawing.Point(756, 213)
        Me.pag10.Name = "pag10"
        Me.pag10.Size = New System.Drawing.Size(25, 18)
        Me.pag10.TabIndex = 83
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(181, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Fabricante:"
        '
        'Fabricante
        '
        Me.Fabricante.Location = New System.Drawing.Point(234, 25)
        Me.Fabricante.Name = "Fabricante"
        Me.Fabricante.Size = New System.Drawing.Size(98, 20)
        Me.Fabricante.TabIndex = 85
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.White
        Me.Label72.Location = New System.Drawing.Point(12, 119)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(11, 13)
        Me.Label72.TabIndex = 87
        Me.Label72.Text = "-"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'prove
        '
        Me.prove.FormattingEnabled = True
        Me.prove.Location = New System.Drawing.Point(137, 49)
        Me.prove.Name = "prove"
        Me.prove.Size = New System.Drawing.Size(167, 21)
        Me.prove.TabIndex = 89
        Me.prove.Text = "Seleccione Proveedor"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(8, 52)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(59, 13)
        Me.Label78.TabIndex = 88
        Me.Label78.Text = "Proveedor:"
        '
        'cod_prove
        '
        Me.cod_prove.Location = New System.Drawing.Point(86, 49)
        Me.cod_prove.MaxLength = 6
        Me.cod_prove.Name = "cod_prove"
        Me.cod_prove.Size = New System.Drawing.Size(45, 20)
        Me.cod_prove.TabIndex = 90
        Me.cod_prove.Text = "000000"
        '
        'n_max_art
        '
        Me.n_max_art.AutoSize = True
        Me.n_max_art.BackColor = System.Drawing.Color.White
        Me.n_max_art.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n_max_art.Location = New System.Drawing.Point(302, 6)
        Me.n_max_art.Name = "n_max_art"
        Me.n_max_art.Size = New System.Drawing.Size(47, 15)
        Me.n_max_art.TabIndex = 114
        Me.n_max_art.Text = "Ilimitado"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.White
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.Location = New System.Drawing.Point(138, 6)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(166, 15)
        Me.Label84.TabIndex = 113
        Me.Label84.Text = "Nº Maximo de Articulos"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button19
        '
        Me.Button19.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button19.Location = New System.Drawing.Point(821, 7)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(27, 23)
        Me.Button19.TabIndex = 366
        Me.Button19.Text = "?"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.Location = New System.Drawing.Point(350, 189)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(22, 22)
        Me.Button18.TabIndex = 115
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.Location = New System.Drawing.Point(307, 49)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(22, 22)
        Me.Button17.TabIndex = 91
        Me.Button17.UseVisualStyleBackColor = True
        '
        'imagen_Calidad
        '
        Me.imagen_Calidad.BackColor = System.Drawing.Color.Transparent
        Me.imagen_Calidad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imagen_Calidad.Location = New System.Drawing.Point(389, 599)
        Me.imagen_Calidad.Name = "imagen_Calidad"
        Me.imagen_Calidad.Size = New System.Drawing.Size(250, 250)
        Me.imagen_Calidad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imagen_Calidad.TabIndex = 48
        Me.imagen_Calidad.TabStop = False
        Me.imagen_Calidad.Visible = False
        '
        'imagenred
        '
        Me.imagenred.BackColor = System.Drawing.Color.Transparent
        Me.imagenred.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imagenred.Location = New System.Drawing.Point(81, 135)
        Me.imagenred.Name = "imagenred"
        Me.imagenred.Size = New System.Drawing.Size(50, 50)
        Me.imagenred.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imagenred.TabIndex = 42
        Me.imagenred.TabStop = False
        Me.imagenred.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(20, 135)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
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
        Me.GroupBox1.Location = New System.Drawing.Point(587, 95)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(243, 189)
        Me.GroupBox1.TabIndex = 217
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
        'alta_articulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(864, 612)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.n_max_art)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.cod_prove)
        Me.Controls.Add(Me.prove)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.imagen_Calidad)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Fabricante)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.pos10)
        Me.Controls.Add(Me.pag10)
        Me.Controls.Add(Me.pos9)
        Me.Controls.Add(Me.pag9)
        Me.Controls.Add(Me.pos8)
        Me.Controls.Add(Me.pag8)
        Me.Controls.Add(Me.pos7)
        Me.Controls.Add(Me.pag7)
        Me.Controls.Add(Me.pos6)
        Me.Controls.Add(Me.pag6)
        Me.Controls.Add(Me.pos5)
        Me.Controls.Add(Me.pag5)
        Me.Controls.Add(Me.pos4)
        Me.Controls.Add(Me.pag4)
        Me.Controls.Add(Me.pos3)
        Me.Controls.Add(Me.pag3)
        Me.Controls.Add(Me.pos2)
        Me.Controls.Add(Me.pag2)
        Me.Controls.Add(Me.nfam)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.codigo_de_barras)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.fam10)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.fam9)
        Me.Controls.Add(Me.fam8)
        Me.Controls.Add(Me.fam7)
        Me.Controls.Add(Me.fam6)
        Me.Controls.Add(Me.fam5)
        Me.Controls.Add(Me.fam4)
        Me.Controls.Add(Me.fam3)
        Me.Controls.Add(Me.fam2)
        Me.Controls.Add(Me.nom2)
        Me.Controls.Add(Me.imagenred)
        Me.Controls.Add(Me.fam1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.iva)
        Me.Controls.Add(Me.Precio)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.pos)
        Me.Controls.Add(Me.pag)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.referencia)
        Me.Controls.Add(Me.desc)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "alta_articulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Alta de Articulo"
        Me.Precio.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.imagen_calidad_red, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagen_Calidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
