Partial Class listart
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.c11.Location = New System.Drawing.Point(602, 45)
        Me.c11.Name = "c11"
        Me.c11.Size = New System.Drawing.Size(36, 20)
        Me.c11.TabIndex = 44
        '
        'combi11
        '
        Me.combi11.FormattingEnabled = True
        Me.combi11.Location = New System.Drawing.Point(391, 45)
        Me.combi11.Name = "combi11"
        Me.combi11.Size = New System.Drawing.Size(205, 21)
        Me.combi11.TabIndex = 43
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(336, 21)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(19, 13)
        Me.Label50.TabIndex = 42
        Me.Label50.Text = "10"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(320, 2)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(50, 13)
        Me.Label51.TabIndex = 41
        Me.Label51.Text = "Posicion:"
        '
        'tpc7
        '
        Me.tpc7.Location = New System.Drawing.Point(206, 210)
        Me.tpc7.Name = "tpc7"
        Me.tpc7.Size = New System.Drawing.Size(50, 20)
        Me.tpc7.TabIndex = 60
        Me.tpc7.Text = "0"
        '
        'c10
        '
        Me.c10.Location = New System.Drawing.Point(602, 18)
        Me.c10.Name = "c10"
        Me.c10.Size = New System.Drawing.Size(36, 20)
        Me.c10.TabIndex = 40
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(22, 265)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(13, 13)
        Me.Label42.TabIndex = 73
        Me.Label42.Text = "9"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(22, 239)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(13, 13)
        Me.Label54.TabIndex = 72
        Me.Label54.Text = "8"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(22, 213)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(13, 13)
        Me.Label55.TabIndex = 71
        Me.Label55.Text = "7"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(22, 187)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(13, 13)
        Me.Label56.TabIndex = 70
        Me.Label56.Text = "6"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(22, 161)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(13, 13)
        Me.Label57.TabIndex = 69
        Me.Label57.Text = "5"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(22, 135)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(13, 13)
        Me.Label58.TabIndex = 68
        Me.Label58.Text = "4"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(22, 109)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(13, 13)
        Me.Label59.TabIndex = 67
        Me.Label59.Text = "3"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(22, 83)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(13, 13)
        Me.Label60.TabIndex = 66
        Me.Label60.Text = "2"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(22, 57)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(13, 13)
        Me.Label61.TabIndex = 65
        Me.Label61.Text = "1"
        '
        'tpc9
        '
        Me.tpc9.Location = New System.Drawing.Point(206, 262)
        Me.tpc9.Name = "tpc9"
        Me.tpc9.Size = New System.Drawing.Size(50, 20)
        Me.tpc9.TabIndex = 64
        Me.tpc9.Text = "0"
        '
        'tps9
        '
        Me.tps9.Location = New System.Drawing.Point(105, 262)
        Me.tps9.Name = "tps9"
        Me.tps9.Size = New System.Drawing.Size(50, 20)
        Me.tps9.TabIndex = 63
        Me.tps9.Text = "0"
        '
        'tpc8
        '
        Me.tpc8.Location = New System.Drawing.Point(206, 236)
        Me.tpc8.Name = "tpc8"
        Me.tpc8.Size = New System.Drawing.Size(50, 20)
        Me.tpc8.TabIndex = 62
        Me.tpc8.Text = "0"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(599, 2)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(32, 13)
        Me.Label52.TabIndex = 39
        Me.Label52.Text = "Cant."
        '
        'tps8
        '
        Me.tps8.Location = New System.Drawing.Point(105, 236)
        Me.tps8.Name = "tps8"
        Me.tps8.Size = New System.Drawing.Size(50, 20)
        Me.tps8.TabIndex = 61
        Me.tps8.Text = "0"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(386, 2)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(63, 13)
        Me.Label53.TabIndex = 38
        Me.Label53.Text = "Ingrediente:"
        '
        'combi10
        '
        Me.combi10.FormattingEnabled = True
        Me.combi10.Location = New System.Drawing.Point(390, 18)
        Me.combi10.Name = "combi10"
        Me.combi10.Size = New System.Drawing.Size(206, 21)
        Me.combi10.TabIndex = 37
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(22, 237)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(13, 13)
        Me.Label41.TabIndex = 36
        Me.Label41.Text = "9"
        '
        'c9
        '
        Me.c9.Location = New System.Drawing.Point(288, 234)
        Me.c9.Name = "c9"
        Me.c9.Size = New System.Drawing.Size(36, 20)
        Me.c9.TabIndex = 35
        '
        'tps7
        '
        Me.tps7.Location = New System.Drawing.Point(105, 210)
        Me.tps7.Name = "tps7"
        Me.tps7.Size = New System.Drawing.Size(50, 20)
        Me.tps7.TabIndex = 59
        Me.tps7.Text = "0"
        '
        'combi9
        '
        Me.combi9.FormattingEnabled = True
        Me.combi9.Location = New System.Drawing.Point(76, 234)
        Me.combi9.Name = "combi9"
        Me.combi9.Size = New System.Drawing.Size(206, 21)
        Me.combi9.TabIndex = 34
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(22, 210)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(13, 13)
        Me.Label40.TabIndex = 33
        Me.Label40.Text = "8"
        '
        'c8
        '
        Me.c8.Location = New System.Drawing.Point(288, 207)
        Me.c8.Name = "c8"
        Me.c8.Size = New System.Drawing.Size(36, 20)
        Me.c8.TabIndex = 32
        '
        'combi8
        '
        Me.combi8.FormattingEnabled = True
        Me.combi8.Location = New System.Drawing.Point(76, 207)
        Me.combi8.Name = "combi8"
        Me.combi8.Size = New System.Drawing.Size(206, 21)
        Me.combi8.TabIndex = 31
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(22, 183)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(13, 13)
        Me.Label39.TabIndex = 30
        Me.Label39.Text = "7"
        '
        'c7
        '
        Me.c7.Location = New System.Drawing.Point(288, 180)
        Me.c7.Name = "c7"
        Me.c7.Size = New System.Drawing.Size(36, 20)
        Me.c7.TabIndex = 29
        '
        'combi7
        '
        Me.combi7.FormattingEnabled = True
        Me.combi7.Location = New System.Drawing.Point(76, 180)
        Me.combi7.Name = "combi7"
        Me.combi7.Size = New System.Drawing.Size(206, 21)
        Me.combi7.TabIndex = 28
        '
        'tpc6
        '
        Me.tpc6.Location = New System.Drawing.Point(206, 184)
        Me.tpc6.Name = "tpc6"
        Me.tpc6.Size = New System.Drawing.Size(50, 20)
        Me.tpc6.TabIndex = 58
        Me.tpc6.Text = "0"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(22, 265)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(13, 13)
        Me.Label62.TabIndex = 73
        Me.Label62.Text = "9"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(22, 239)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(13, 13)
        Me.Label63.TabIndex = 72
        Me.Label63.Text = "8"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(22, 213)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(13, 13)
        Me.Label64.TabIndex = 71
        Me.Label64.Text = "7"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(22, 187)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(13, 13)
        Me.Label65.TabIndex = 70
        Me.Label65.Text = "6"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(22, 135)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(13, 13)
        Me.Label67.TabIndex = 68
        Me.Label67.Text = "4"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(22, 109)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(13, 13)
        Me.Label68.TabIndex = 67
        Me.Label68.Text = "3"
        '
        'tps6
        '
        Me.tps6.Location = New System.Drawing.Point(105, 184)
        Me.tps6.Name = "tps6"
        Me.tps6.Size = New System.Drawing.Size(50, 20)
        Me.tps6.TabIndex = 57
        Me.tps6.Text = "0"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(22, 161)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(13, 13)
        Me.Label66.TabIndex = 69
        Me.Label66.Text = "5"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(22, 83)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(13, 13)
        Me.Label69.TabIndex = 66
        Me.Label69.Text = "2"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(22, 57)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(13, 13)
        Me.Label70.TabIndex = 65
        Me.Label70.Text = "1"
        '
        'cant_ingre
        '
        Me.cant_ingre.Location = New System.Drawing.Point(335, 17)
        Me.cant_ingre.Name = "cant_ingre"
        Me.cant_ingre.Size = New System.Drawing.Size(59, 20)
        Me.cant_ingre.TabIndex = 3
        Me.cant_ingre.Text = "1"
        '
        'cpc9
        '
        Me.cpc9.Location = New System.Drawing.Point(206, 262)
        Me.cpc9.Name = "cpc9"
        Me.cpc9.Size = New System.Drawing.Size(50, 20)
        Me.cpc9.TabIndex = 64
        Me.cpc9.Text = "0"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.aviso_3)
        Me.TabPage5.Controls.Add(Me.Label303)
        Me.TabPage5.Controls.Add(Me.Label295)
        Me.TabPage5.Controls.Add(Me.cant_ingre_9)
        Me.TabPage5.Controls.Add(Me.ingre_9)
        Me.TabPage5.Controls.Add(Me.Label296)
        Me.TabPage5.Controls.Add(Me.cant_ingre_8)
        Me.TabPage5.Controls.Add(Me.ingre_8)
        Me.TabPage5.Controls.Add(Me.Label297)
        Me.TabPage5.Controls.Add(Me.cant_ingre_7)
        Me.TabPage5.Controls.Add(Me.ingre_7)
        Me.TabPage5.Controls.Add(Me.Label298)
        Me.TabPage5.Controls.Add(Me.cant_ingre_6)
        Me.TabPage5.Controls.Add(Me.ingre_6)
        Me.TabPage5.Controls.Add(Me.Label299)
        Me.TabPage5.Controls.Add(Me.cant_ingre_5)
        Me.TabPage5.Controls.Add(Me.ingre_5)
        Me.TabPage5.Controls.Add(Me.Label300)
        Me.TabPage5.Controls.Add(Me.cant_ingre_4)
        Me.TabPage5.Controls.Add(Me.ingre_4)
        Me.TabPage5.Controls.Add(Me.Label301)
        Me.TabPage5.Controls.Add(Me.cant_ingre_3)
        Me.TabPage5.Controls.Add(Me.ingre_3)
        Me.TabPage5.Controls.Add(Me.Label302)
        Me.TabPage5.Controls.Add(Me.cant_ingre_2)
        Me.TabPage5.Controls.Add(Me.ingre_2)
        Me.TabPage5.Controls.Add(Me.Button21)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.medida)
        Me.TabPage5.Controls.Add(Me.Unidades)
        Me.TabPage5.Controls.Add(Me.ltr)
        Me.TabPage5.Controls.Add(Me.Kg)
        Me.TabPage5.Controls.Add(Me.cant_ingre)
        Me.TabPage5.Controls.Add(Me.Label28)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.ingre_1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(838, 294)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Ingrediente / Medidas"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'aviso_3
        '
        Me.aviso_3.BackColor = System.Drawing.Color.MistyRose
        Me.aviso_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aviso_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aviso_3.Location = New System.Drawing.Point(442, 82)
        Me.aviso_3.Name = "aviso_3"
        Me.aviso_3.Size = New System.Drawing.Size(248, 57)
        Me.aviso_3.TabIndex = 140
        Me.aviso_3.Text = "Parte de las Opciones de esta ventana No estan hablilitadas porque usted no tiene" & _
            " permiso para Actualizar a esta version. Si desea utilizarlas Contrate la Asisten" & _
            "cia Tecnica Online y Mantenimiento."
        Me.aviso_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.aviso_3.Visible = False
        '
        'Label303
        '
        Me.Label303.AutoSize = True
        Me.Label303.Enabled = False
        Me.Label303.Location = New System.Drawing.Point(17, 20)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(13, 13)
        Me.Label303.TabIndex = 139
        Me.Label303.Text = "1"
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.Location = New System.Drawing.Point(16, 235)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(13, 13)
        Me.Label295.TabIndex = 138
        Me.Label295.Text = "9"
        '
        'cant_ingre_9
        '
        Me.cant_ingre_9.Location = New System.Drawing.Point(335, 232)
        Me.cant_ingre_9.Name = "cant_ingre_9"
        Me.cant_ingre_9.Size = New System.Drawing.Size(59, 20)
        Me.cant_ingre_9.TabIndex = 137
        Me.cant_ingre_9.Text = "1"
        '
        'ingre_9
        '
        Me.ingre_9.FormattingEnabled = True
        Me.ingre_9.Location = New System.Drawing.Point(35, 232)
        Me.ingre_9.Name = "ingre_9"
        Me.ingre_9.Size = New System.Drawing.Size(294, 21)
        Me.ingre_9.TabIndex = 136
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.Location = New System.Drawing.Point(16, 208)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(13, 13)
        Me.Label296.TabIndex = 135
        Me.Label296.Text = "8"
        '
        'cant_ingre_8
        '
        Me.cant_ingre_8.Location = New System.Drawing.Point(335, 205)
        Me.cant_ingre_8.Name = "cant_ingre_8"
        Me.cant_ingre_8.Size = New System.Drawing.Size(59, 20)
        Me.cant_ingre_8.TabIndex = 134
        Me.cant_ingre_8.Text = "1"
        '
        'ingre_8
        '
        Me.ingre_8.FormattingEnabled = True
        Me.ingre_8.Location = New System.Drawing.Point(35, 205)
        Me.ingre_8.Name = "ingre_8"
        Me.ingre_8.Size = New System.Drawing.Size(294, 21)
        Me.ingre_8.TabIndex = 133
        '
        'Label297
        '
        Me.Label297.AutoSize = True
        Me.Label297.Location = New System.Drawing.Point(16, 181)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(13, 13)
        Me.Label297.TabIndex = 132
        Me.Label297.Text = "7"
        '
        'cant_ingre_7
        '
        Me.cant_ingre_7.Location = New System.Drawing.Point(335, 178)
        Me.cant_ingre_7.Name = "cant_ingre_7"
        Me.cant_ingre_7.Size = New System.Drawing.Size(59, 20)
        Me.cant_ingre_7.TabIndex = 131
        Me.cant_ingre_7.Text = "1"
        '
        'ingre_7
        '
        Me.ingre_7.FormattingEnabled = True
        Me.ingre_7.Location = New System.Drawing.Point(35, 178)
        Me.ingre_7.Name = "ingre_7"
        Me.ingre_7.Size = New System.Drawing.Size(294, 21)
        Me.ingre_7.TabIndex = 130
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.Location = New System.Drawing.Point(16, 154)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(13, 13)
        Me.Label298.TabIndex = 129
        Me.Label298.Text = "6"
        '
        'cant_ingre_6
        '
        Me.cant_ingre_6.Location = New System.Drawing.Point(335, 151)
        Me.cant_ingre_6.Name = "cant_ingre_6"
        Me.cant_ingre_6.Size = New System.Drawing.Size(59, 20)
        Me.cant_ingre_6.TabIndex = 128
        Me.cant_ingre_6.Text = "1"
        '
        'ingre_6
        '
        Me.ingre_6.FormattingEnabled = True
        Me.ingre_6.Location = New System.Drawing.Point(35, 151)
        Me.ingre_6.Name = "ingre_6"
        Me.ingre_6.Size = New System.Drawing.Size(294, 21)
        Me.ingre_6.TabIndex = 127
        '
        'Label299
        '
        Me.Label299.AutoSize = True
        Me.Label299.Location = New System.Drawing.Point(16, 127)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(13, 13)
        Me.Label299.TabIndex = 126
        Me.Label299.Text = "5"
        '
        'cant_ingre_5
        '
        Me.cant_ingre_5.Location = New System.Drawing.Point(335, 124)
        Me.cant_ingre_5.Name = "cant_ingre_5"
        Me.cant_ingre_5.Size = New System.Drawing.Size(59, 20)
        Me.cant_ingre_5.TabIndex = 125
        Me.cant_ingre_5.Text = "1"
        '
        'ingre_5
        '
        Me.ingre_5.FormattingEnabled = True
        Me.ingre_5.Location = New System.Drawing.Point(35, 124)
        Me.ingre_5.Name = "ingre_5"
        Me.ingre_5.Size = New System.Drawing.Size(294, 21)
        Me.ingre_5.TabIndex = 124
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.Location = New System.Drawing.Point(16, 100)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(13, 13)
        Me.Label300.TabIndex = 123
        Me.Label300.Text = "4"
        '
        'cant_ingre_4
        '
        Me.cant_ingre_4.Location = New System.Drawing.Point(335, 97)
        Me.cant_ingre_4.Name = "cant_ingre_4"
        Me.cant_ingre_4.Size = New System.Drawing.Size(59, 20)
        Me.cant_ingre_4.TabIndex = 122
        Me.cant_ingre_4.Text = "1"
        '
        'ingre_4
        '
        Me.ingre_4.FormattingEnabled = True
        Me.ingre_4.Location = New System.Drawing.Point(35, 97)
        Me.ingre_4.Name = "ingre_4"
        Me.ingre_4.Size = New System.Drawing.Size(294, 21)
        Me.ingre_4.TabIndex = 121
        '
        'Label301
        '
        Me.Label301.AutoSize = True
        Me.Label301.Location = New System.Drawing.Point(16, 73)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(13, 13)
        Me.Label301.TabIndex = 120
        Me.Label301.Text = "3"
        '
        'cant_ingre_3
        '
        Me.cant_ingre_3.Location = New System.Drawing.Point(335, 70)
        Me.cant_ingre_3.Name = "cant_ingre_3"
        Me.cant_ingre_3.Size = New System.Drawing.Size(59, 20)
        Me.cant_ingre_3.TabIndex = 119
        Me.cant_ingre_3.Text = "1"
        '
        'ingre_3
        '
        Me.ingre_3.FormattingEnabled = True
        Me.ingre_3.Location = New System.Drawing.Point(35, 70)
        Me.ingre_3.Name = "ingre_3"
        Me.ingre_3.Size = New System.Drawing.Size(294, 21)
        Me.ingre_3.TabIndex = 118
        '
        'Label302
        '
        Me.Label302.AutoSize = True
        Me.Label302.Location = New System.Drawing.Point(16, 46)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(13, 13)
        Me.Label302.TabIndex = 117
        Me.Label302.Text = "2"
        '
        'cant_ingre_2
        '
        Me.cant_ingre_2.Location = New System.Drawing.Point(335, 43)
        Me.cant_ingre_2.Name = "cant_ingre_2"
        Me.cant_ingre_2.Size = New System.Drawing.Size(59, 20)
        Me.cant_ingre_2.TabIndex = 116
        Me.cant_ingre_2.Text = "1"
        '
        'ingre_2
        '
        Me.ingre_2.FormattingEnabled = True
        Me.ingre_2.Location = New System.Drawing.Point(35, 43)
        Me.ingre_2.Name = "ingre_2"
        Me.ingre_2.Size = New System.Drawing.Size(294, 21)
        Me.ingre_2.TabIndex = 115
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(529, 25)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(161, 54)
        Me.Button21.TabIndex = 94
        Me.Button21.Text = "Crear Nuevo Ingrediente"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(611, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "Medidas:"
        '
        'medida
        '
        Me.medida.Location = New System.Drawing.Point(617, 182)
        Me.medida.Name = "medida"
        Me.medida.Size = New System.Drawing.Size(73, 20)
        Me.medida.TabIndex = 92
        Me.medida.Text = "1"
        '
        'Unidades
        '
        Me.Unidades.AutoSize = True
        Me.Unidades.Checked = True
        Me.Unidades.Location = New System.Drawing.Point(614, 208)
        Me.Unidades.Name = "Unidades"
        Me.Unidades.Size = New System.Drawing.Size(70, 17)
        Me.Unidades.TabIndex = 91
        Me.Unidades.TabStop = True
        Me.Unidades.Text = "Unidades"
        Me.Unidades.UseVisualStyleBackColor = True
        '
        'ltr
        '
        Me.ltr.AutoSize = True
        Me.ltr.Location = New System.Drawing.Point(614, 227)
        Me.ltr.Name = "ltr"
        Me.ltr.Size = New System.Drawing.Size(50, 17)
        Me.ltr.TabIndex = 90
        Me.ltr.Text = "Litros"
        Me.ltr.UseVisualStyleBackColor = True
        '
        'Kg
        '
        Me.Kg.AutoSize = True
        Me.Kg.Location = New System.Drawing.Point(614, 246)
        Me.Kg.Name = "Kg"
        Me.Kg.Size = New System.Drawing.Size(76, 17)
        Me.Kg.TabIndex = 89
        Me.Kg.Text = "Kilogramos"
        Me.Kg.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(348, 1)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(227, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Descuento de stock del Ingrediente por venta:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(36, 1)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Ingrediente:"
        '
        'ingre_1
        '
        Me.ingre_1.FormattingEnabled = True
        Me.ingre_1.Location = New System.Drawing.Point(35, 17)
        Me.ingre_1.Name = "ingre_1"
        Me.ingre_1.Size = New System.Drawing.Size(294, 21)
        Me.ingre_1.TabIndex = 0
        '
        'cps9
        '
        Me.cps9.Location = New System.Drawing.Point(105, 262)
        Me.cps9.Name = "cps9"
        Me.cps9.Size = New System.Drawing.Size(50, 20)
        Me.cps9.TabIndex = 63
        Me.cps9.Text = "0"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(175, 201)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "Tipo de IVA"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cpc8
        '
        Me.cpc8.Location = New System.Drawing.Point(206, 236)
        Me.cpc8.Name = "cpc8"
        Me.cpc8.Size = New System.Drawing.Size(50, 20)
        Me.cpc8.TabIndex = 62
        Me.cpc8.Text = "0"
        '
        'cps8
        '
        Me.cps8.Location = New System.Drawing.Point(105, 236)
        Me.cps8.Name = "cps8"
        Me.cps8.Size = New System.Drawing.Size(50, 20)
        Me.cps8.TabIndex = 61
        Me.cps8.Text = "0"
        '
        'cpc7
        '
        Me.cpc7.Location = New System.Drawing.Point(206, 210)
        Me.cpc7.Name = "cpc7"
        Me.cpc7.Size = New System.Drawing.Size(50, 20)
        Me.cpc7.TabIndex = 60
        Me.cpc7.Text = "0"
        '
        'cps7
        '
        Me.cps7.Location = New System.Drawing.Point(105, 210)
        Me.cps7.Name = "cps7"
        Me.cps7.Size = New System.Drawing.Size(50, 20)
        Me.cps7.TabIndex = 59
        Me.cps7.Text = "0"
        '
        'cpc6
        '
        Me.cpc6.Location = New System.Drawing.Point(206, 184)
        Me.cpc6.Name = "cpc6"
        Me.cpc6.Size = New System.Drawing.Size(50, 20)
        Me.cpc6.TabIndex = 58
        Me.cpc6.Text = "0"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.TabPage4.Controls.Add(Me.Label63)
        Me.TabPage4.Controls.Add(Me.Label64)
        Me.TabPage4.Controls.Add(Me.Label65)
        Me.TabPage4.Controls.Add(Me.Label66)
        Me.TabPage4.Controls.Add(Me.Label67)
        Me.TabPage4.Controls.Add(Me.Label68)
        Me.TabPage4.Controls.Add(Me.Label69)
        Me.TabPage4.Controls.Add(Me.Label70)
        Me.TabPage4.Controls.Add(Me.cpc9)
        Me.TabPage4.Controls.Add(Me.cps9)
        Me.TabPage4.Controls.Add(Me.cpc8)
        Me.TabPage4.Controls.Add(Me.cps8)
        Me.TabPage4.Controls.Add(Me.cpc7)
        Me.TabPage4.Controls.Add(Me.cps7)
        Me.TabPage4.Controls.Add(Me.cpc6)
        Me.TabPage4.Controls.Add(Me.cps6)
        Me.TabPage4.Controls.Add(Me.cpc5)
        Me.TabPage4.Controls.Add(Me.cps5)
        Me.TabPage4.Controls.Add(Me.cpc4)
        Me.TabPage4.Controls.Add(Me.cps4)
        Me.TabPage4.Controls.Add(Me.cpc3)
        Me.TabPage4.Controls.Add(Me.cps3)
        Me.TabPage4.Controls.Add(Me.cpc2)
        Me.TabPage4.Controls.Add(Me.cps2)
        Me.TabPage4.Controls.Add(Me.cpc1)
        Me.TabPage4.Controls.Add(Me.cps1)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(838, 294)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Copa"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cps6
        '
        Me.cps6.Location = New System.Drawing.Point(105, 184)
        Me.cps6.Name = "cps6"
        Me.cps6.Size = New System.Drawing.Size(50, 20)
        Me.cps6.TabIndex = 57
        Me.cps6.Text = "0"
        '
        'cpc5
        '
        Me.cpc5.Location = New System.Drawing.Point(206, 158)
        Me.cpc5.Name = "cpc5"
        Me.cpc5.Size = New System.Drawing.Size(50, 20)
        Me.cpc5.TabIndex = 56
        Me.cpc5.Text = "0"
        '
        'cps5
        '
        Me.cps5.Location = New System.Drawing.Point(105, 158)
        Me.cps5.Name = "cps5"
        Me.cps5.Size = New System.Drawing.Size(50, 20)
        Me.cps5.TabIndex = 55
        Me.cps5.Text = "0"
        '
        'cpc4
        '
        Me.cpc4.Location = New System.Drawing.Point(206, 132)
        Me.cpc4.Name = "cpc4"
        Me.cpc4.Size = New System.Drawing.Size(50, 20)
        Me.cpc4.TabIndex = 54
        Me.cpc4.Text = "0"
        '
        'cps4
        '
        Me.cps4.Location = New System.Drawing.Point(105, 132)
        Me.cps4.Name = "cps4"
        Me.cps4.Size = New System.Drawing.Size(50, 20)
        Me.cps4.TabIndex = 53
        Me.cps4.Text = "0"
        '
        'cpc3
        '
        Me.cpc3.Location = New System.Drawing.Point(206, 106)
        Me.cpc3.Name = "cpc3"
        Me.cpc3.Size = New System.Drawing.Size(50, 20)
        Me.cpc3.TabIndex = 52
        Me.cpc3.Text = "0"
        '
        'cps3
        '
        Me.cps3.Location = New System.Drawing.Point(105, 106)
        Me.cps3.Name = "cps3"
        Me.cps3.Size = New System.Drawing.Size(50, 20)
        Me.cps3.TabIndex = 51
        Me.cps3.Text = "0"
        '
        'cpc2
        '
        Me.cpc2.Location = New System.Drawing.Point(206, 80)
        Me.cpc2.Name = "cpc2"
        Me.cpc2.Size = New System.Drawing.Size(50, 20)
        Me.cpc2.TabIndex = 50
        Me.cpc2.Text = "0"
        '
        'cps2
        '
        Me.cps2.Location = New System.Drawing.Point(105, 80)
        Me.cps2.Name = "cps2"
        Me.cps2.Size = New System.Drawing.Size(50, 20)
        Me.cps2.TabIndex = 49
        Me.cps2.Text = "0"
        '
        'cpc1
        '
        Me.cpc1.Location = New System.Drawing.Point(206, 54)
        Me.cpc1.Name = "cpc1"
        Me.cpc1.Size = New System.Drawing.Size(50, 20)
        Me.cpc1.TabIndex = 48
        Me.cpc1.Text = "0"
        '
        'cps1
        '
        Me.cps1.Location = New System.Drawing.Point(105, 54)
        Me.cps1.Name = "cps1"
        Me.cps1.Size = New System.Drawing.Size(50, 20)
        Me.cps1.TabIndex = 47
        Me.cps1.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(190, 33)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(95, 13)
        Me.Label24.TabIndex = 46
        Me.Label24.Text = "Precio Iva Incluido"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(96, 33)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(73, 13)
        Me.Label25.TabIndex = 45
        Me.Label25.Text = "Precio sin IVA"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(15, 33)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(34, 13)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "Tarifa"
        '
        'tpc5
        '
        Me.tpc5.Location = New System.Drawing.Point(206, 158)
        Me.tpc5.Name = "tpc5"
        Me.tpc5.Size = New System.Drawing.Size(50, 20)
        Me.tpc5.TabIndex = 56
        Me.tpc5.Text = "0"
        '
        'tps5
        '
        Me.tps5.Location = New System.Drawing.Point(105, 158)
        Me.tps5.Name = "tps5"
        Me.tps5.Size = New System.Drawing.Size(50, 20)
        Me.tps5.TabIndex = 55
        Me.tps5.Text = "0"
        '
        'tpc4
        '
        Me.tpc4.Location = New System.Drawing.Point(206, 132)
        Me.tpc4.Name = "tpc4"
        Me.tpc4.Size = New System.Drawing.Size(50, 20)
        Me.tpc4.TabIndex = 54
        Me.tpc4.Text = "0"
        '
        'tps4
        '
        Me.tps4.Location = New System.Drawing.Point(105, 132)
        Me.tps4.Name = "tps4"
        Me.tps4.Size = New System.Drawing.Size(50, 20)
        Me.tps4.TabIndex = 53
        Me.tps4.Text = "0"
        '
        'tpc3
        '
        Me.tpc3.Location = New System.Drawing.Point(206, 106)
        Me.tpc3.Name = "tpc3"
        Me.tpc3.Size = New System.Drawing.Size(50, 20)
        Me.tpc3.TabIndex = 52
        Me.tpc3.Text = "0"
        '
        'tps3
        '
        Me.tps3.Location = New System.Drawing.Point(105, 106)
        Me.tps3.Name = "tps3"
        Me.tps3.Size = New System.Drawing.Size(50, 20)
        Me.tps3.TabIndex = 51
        Me.tps3.Text = "0"
        '
        'tpc2
        '
        Me.tpc2.Location = New System.Drawing.Point(206, 80)
        Me.tpc2.Name = "tpc2"
        Me.tpc2.Size = New System.Drawing.Size(50, 20)
        Me.tpc2.TabIndex = 50
        Me.tpc2.Text = "0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(96, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "Precio sin IVA"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(190, 33)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 13)
        Me.Label21.TabIndex = 46
        Me.Label21.Text = "Precio Iva Incluido"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 33)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(34, 13)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "Tarifa"
        '
        'tps1
        '
        Me.tps1.Location = New System.Drawing.Point(105, 54)
        Me.tps1.Name = "tps1"
        Me.tps1.Size = New System.Drawing.Size(50, 20)
        Me.tps1.TabIndex = 47
        Me.tps1.Text = "0"
        '
        'tpc1
        '
        Me.tpc1.Location = New System.Drawing.Point(206, 54)
        Me.tpc1.Name = "tpc1"
        Me.tpc1.Size = New System.Drawing.Size(50, 20)
        Me.tpc1.TabIndex = 48
        Me.tpc1.Text = "0"
        '
        'tps2
        '
        Me.tps2.Location = New System.Drawing.Point(105, 80)
        Me.tps2.Name = "tps2"
        Me.tps2.Size = New System.Drawing.Size(50, 20)
        Me.tps2.TabIndex = 49
        Me.tps2.Text = "0"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.Label59)
        Me.TabPage3.Controls.Add(Me.Label60)
        Me.TabPage3.Controls.Add(Me.Label61)
        Me.TabPage3.Controls.Add(Me.tpc9)
        Me.TabPage3.Controls.Add(Me.tps9)
        Me.TabPage3.Controls.Add(Me.tpc8)
        Me.TabPage3.Controls.Add(Me.tps8)
        Me.TabPage3.Controls.Add(Me.tpc7)
        Me.TabPage3.Controls.Add(Me.tps7)
        Me.TabPage3.Controls.Add(Me.tpc6)
        Me.TabPage3.Controls.Add(Me.tps6)
        Me.TabPage3.Controls.Add(Me.tpc5)
        Me.TabPage3.Controls.Add(Me.tps5)
        Me.TabPage3.Controls.Add(Me.tpc4)
        Me.TabPage3.Controls.Add(Me.tps4)
        Me.TabPage3.Controls.Add(Me.tpc3)
        Me.TabPage3.Controls.Add(Me.tps3)
        Me.TabPage3.Controls.Add(Me.tpc2)
        Me.TabPage3.Controls.Add(Me.tps2)
        Me.TabPage3.Controls.Add(Me.tpc1)
        Me.TabPage3.Controls.Add(Me.tps1)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(838, 294)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Chupito"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'combi2
        '
        Me.combi2.FormattingEnabled = True
        Me.combi2.Location = New System.Drawing.Point(77, 45)
        Me.combi2.Name = "combi2"
        Me.combi2.Size = New System.Drawing.Size(205, 21)
        Me.combi2.TabIndex = 13
        '
        'Precio
        '
        Me.Precio.Controls.Add(Me.TabPage1)
        Me.Precio.Controls.Add(Me.TabPage2)
        Me.Precio.Controls.Add(Me.TabPage3)
        Me.Precio.Controls.Add(Me.TabPage4)
        Me.Precio.Controls.Add(Me.TabPage5)
        Me.Precio.Controls.Add(Me.TabPage12)
        Me.Precio.Controls.Add(Me.TabPage27)
        Me.Precio.Controls.Add(Me.TabPage28)
        Me.Precio.Controls.Add(Me.TabPage29)
        Me.Precio.Controls.Add(Me.TabPage30)
        Me.Precio.Controls.Add(Me.TabPage31)
        Me.Precio.Location = New System.Drawing.Point(6, 246)
        Me.Precio.Name = "Precio"
        Me.Precio.SelectedIndex = 0
        Me.Precio.Size = New System.Drawing.Size(846, 320)
        Me.Precio.TabIndex = 59
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cant_promo3x2)
        Me.TabPage1.Controls.Add(Me.TextBox231)
        Me.TabPage1.Controls.Add(Me.CheckBox19)
        Me.TabPage1.Controls.Add(Me.CheckBox20)
        Me.TabPage1.Controls.Add(Me.CheckBox21)
        Me.TabPage1.Controls.Add(Me.CheckBox18)
        Me.TabPage1.Controls.Add(Me.min_gratu)
        Me.TabPage1.Controls.Add(Me.min_min)
        Me.TabPage1.Controls.Add(Me.TextBox74)
        Me.TabPage1.Controls.Add(Me.Label304)
        Me.TabPage1.Controls.Add(Me.Label305)
        Me.TabPage1.Controls.Add(Me.tari_minutos)
        Me.TabPage1.Controls.Add(Me.n_max_tarifas)
        Me.TabPage1.Controls.Add(Me.Label294)
        Me.TabPage1.Controls.Add(Me.aviso_version)
        Me.TabPage1.Controls.Add(Me.beneficio)
        Me.TabPage1.Controls.Add(Me.Label290)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.pc9)
        Me.TabPage1.Controls.Add(Me.ps9)
        Me.TabPage1.Controls.Add(Me.pc8)
        Me.TabPage1.Controls.Add(Me.ps8)
        Me.TabPage1.Controls.Add(Me.pc7)
        Me.TabPage1.Controls.Add(Me.ps7)
        Me.TabPage1.Controls.Add(Me.pc6)
        Me.TabPage1.Controls.Add(Me.ps6)
        Me.TabPage1.Controls.Add(Me.pc5)
        Me.TabPage1.Controls.Add(Me.ps5)
        Me.TabPage1.Controls.Add(Me.pc4)
        Me.TabPage1.Controls.Add(Me.ps4)
        Me.TabPage1.Controls.Add(Me.pc3)
        Me.TabPage1.Controls.Add(Me.ps3)
        Me.TabPage1.Controls.Add(Me.pc2)
        Me.TabPage1.Controls.Add(Me.ps2)
        Me.TabPage1.Controls.Add(Me.pc1)
        Me.TabPage1.Controls.Add(Me.ps1)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(838, 294)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Precio Venta"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cant_promo3x2
        '
        Me.cant_promo3x2.Location = New System.Drawing.Point(646, 242)
        Me.cant_promo3x2.Name = "cant_promo3x2"
        Me.cant_promo3x2.Size = New System.Drawing.Size(27, 20)
        Me.cant_promo3x2.TabIndex = 201
        Me.cant_promo3x2.Text = "3"
        Me.cant_promo3x2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox231
        '
        Me.TextBox231.Location = New System.Drawing.Point(954, 215)
        Me.TextBox231.Name = "TextBox231"
        Me.TextBox231.Size = New System.Drawing.Size(27, 20)
        Me.TextBox231.TabIndex = 91
        Me.TextBox231.Text = "2"
        Me.TextBox231.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(245, 245)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(407, 17)
        Me.CheckBox19.TabIndex = 90
        Me.CheckBox19.Text = "Articulo en promoción tipo '3x2'. Unidades a comprar para obtener una de regalo:"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(245, 222)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(104, 17)
        Me.CheckBox20.TabIndex = 89
        Me.CheckBox20.Text = "Articulo de 'Lote'"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(245, 199)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox21.TabIndex = 88
        Me.CheckBox21.Text = "Articulo de 'Pirotecnia'"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(245, 178)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(109, 17)
        Me.CheckBox18.TabIndex = 87
        Me.CheckBox18.Text = "Articulo en 'Bolsa'"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'min_gratu
        '
        Me.min_gratu.Location = New System.Drawing.Point(404, 162)
        Me.min_gratu.Name = "min_gratu"
        Me.min_gratu.Size = New System.Drawing.Size(50, 20)
        Me.min_gratu.TabIndex = 86
        Me.min_gratu.Text = "0"
        '
        'min_min
        '
        Me.min_min.Location = New System.Drawing.Point(404, 136)
        Me.min_min.Name = "min_min"
        Me.min_min.Size = New System.Drawing.Size(50, 20)
        Me.min_min.TabIndex = 85
        Me.min_min.Text = "0"
        '
        'TextBox74
        '
        Me.TextBox74.Location = New System.Drawing.Point(704, 106)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(100, 20)
        Me.TextBox74.TabIndex = 200
        Me.TextBox74.Visible = False
        '
        'Label304
        '
        Me.Label304.Location = New System.Drawing.Point(266, 162)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(116, 13)
        Me.Label304.TabIndex = 84
        Me.Label304.Text = "Minutos Gratuitos"
        Me.Label304.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label305
        '
        Me.Label305.Location = New System.Drawing.Point(263, 138)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(119, 15)
        Me.Label305.TabIndex = 83
        Me.Label305.Text = "Minutos Minimos"
        Me.Label305.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tari_minutos
        '
        Me.tari_minutos.AutoSize = True
        Me.tari_minutos.Location = New System.Drawing.Point(245, 117)
        Me.tari_minutos.Name = "tari_minutos"
        Me.tari_minutos.Size = New System.Drawing.Size(288, 17)
        Me.tari_minutos.TabIndex = 82
        Me.tari_minutos.Text = "Tarificación por minutos ( el precio es precio por minuto)"
        Me.tari_minutos.UseVisualStyleBackColor = True
        '
        'n_max_tarifas
        '
        Me.n_max_tarifas.AutoSize = True
        Me.n_max_tarifas.BackColor = System.Drawing.Color.White
        Me.n_max_tarifas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n_max_tarifas.Location = New System.Drawing.Point(589, 26)
        Me.n_max_tarifas.Name = "n_max_tarifas"
        Me.n_max_tarifas.Size = New System.Drawing.Size(47, 15)
        Me.n_max_tarifas.TabIndex = 78
        Me.n_max_tarifas.Text = "Ilimitado"
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.BackColor = System.Drawing.Color.White
        Me.Label294.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label294.Location = New System.Drawing.Point(423, 26)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(166, 15)
        Me.Label294.TabIndex = 77
        Me.Label294.Text = "Nº Maximo de Tarifas por Articulo"
        '
        'aviso_version
        '
        Me.aviso_version.BackColor = System.Drawing.Color.MistyRose
        Me.aviso_version.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aviso_version.Location = New System.Drawing.Point(2, 262)
        Me.aviso_version.Name = "aviso_version"
        Me.aviso_version.Size = New System.Drawing.Size(830, 31)
        Me.aviso_version.TabIndex = 75
        Me.aviso_version.Text = "Parte de las Opciones de esta ventana No estan hablilitadas porque usted no tiene" & _
            " permiso para Actualizar a esta version. Si desea utilizarlas Contrate la Asisten" & _
            "cia Tecnica Online y Mantenimiento."
        Me.aviso_version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.aviso_version.Visible = False
        '
        'beneficio
        '
        Me.beneficio.Location = New System.Drawing.Point(274, 26)
        Me.beneficio.Name = "beneficio"
        Me.beneficio.Size = New System.Drawing.Size(50, 20)
        Me.beneficio.TabIndex = 40
        Me.beneficio.Text = "0"
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Location = New System.Drawing.Point(260, 4)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(77, 13)
        Me.Label290.TabIndex = 39
        Me.Label290.Text = "% de Beneficio"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(245, 94)
        Me.CheckBox4.Name = "CheckBox4"
    End Sub

End Class
