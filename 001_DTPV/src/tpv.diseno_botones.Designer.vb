Partial Class tpv
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpv))
        '
        'grupo_f1
        '
        Me.grupo_f1.Name = "grupo_f1"
        Me.grupo_f1.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f1.TabIndex = 280
        Me.grupo_f1.Text = "0"
        Me.grupo_f1.Visible = False
        '
        'grupo_f2
        '
        Me.grupo_f2.AutoSize = True
        Me.grupo_f2.Location = New System.Drawing.Point(380, 6)
        Me.grupo_f2.Name = "grupo_f2"
        Me.grupo_f2.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f2.TabIndex = 281
        Me.grupo_f2.Text = "0"
        Me.grupo_f2.Visible = False
        '
        'grupo_f3
        '
        Me.grupo_f3.AutoSize = True
        Me.grupo_f3.Location = New System.Drawing.Point(460, 7)
        Me.grupo_f3.Name = "grupo_f3"
        Me.grupo_f3.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f3.TabIndex = 282
        Me.grupo_f3.Text = "0"
        Me.grupo_f3.Visible = False
        '
        'grupo_f4
        '
        Me.grupo_f4.AutoSize = True
        Me.grupo_f4.Location = New System.Drawing.Point(529, 6)
        Me.grupo_f4.Name = "grupo_f4"
        Me.grupo_f4.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f4.TabIndex = 283
        Me.grupo_f4.Text = "0"
        Me.grupo_f4.Visible = False
        '
        'grupo_f5
        '
        Me.grupo_f5.AutoSize = True
        Me.grupo_f5.Location = New System.Drawing.Point(611, 7)
        Me.grupo_f5.Name = "grupo_f5"
        Me.grupo_f5.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f5.TabIndex = 284
        Me.grupo_f5.Text = "0"
        Me.grupo_f5.Visible = False
        '
        'grupo_f6
        '
        Me.grupo_f6.AutoSize = True
        Me.grupo_f6.Location = New System.Drawing.Point(689, 7)
        Me.grupo_f6.Name = "grupo_f6"
        Me.grupo_f6.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f6.TabIndex = 285
        Me.grupo_f6.Text = "0"
        Me.grupo_f6.Visible = False
        '
        'grupo_f7
        '
        Me.grupo_f7.AutoSize = True
        Me.grupo_f7.Location = New System.Drawing.Point(766, 6)
        Me.grupo_f7.Name = "grupo_f7"
        Me.grupo_f7.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f7.TabIndex = 286
        Me.grupo_f7.Text = "0"
        Me.grupo_f7.Visible = False
        '
        'grupo_f8
        '
        Me.grupo_f8.AutoSize = True
        Me.grupo_f8.Location = New System.Drawing.Point(842, 7)
        Me.grupo_f8.Name = "grupo_f8"
        Me.grupo_f8.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f8.TabIndex = 287
        Me.grupo_f8.Text = "0"
        Me.grupo_f8.Visible = False
        '
        'grupo_f9
        '
        Me.grupo_f9.AutoSize = True
        Me.grupo_f9.Location = New System.Drawing.Point(914, 7)
        Me.grupo_f9.Name = "grupo_f9"
        Me.grupo_f9.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f9.TabIndex = 288
        Me.grupo_f9.Text = "0"
        Me.grupo_f9.Visible = False
        '
        'tel_cli
        '
        Me.tel_cli.Location = New System.Drawing.Point(1004, 100)
        Me.tel_cli.Name = "tel_cli"
        Me.tel_cli.Size = New System.Drawing.Size(20, 20)
        Me.tel_cli.TabIndex = 289
        Me.tel_cli.Visible = False
        '
        'version
        '
        Me.version.AutoSize = True
        Me.version.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.version.ForeColor = System.Drawing.Color.White
        Me.version.Location = New System.Drawing.Point(433, 700)
        Me.version.Name = "version"
        Me.version.Size = New System.Drawing.Size(43, 13)
        Me.version.TabIndex = 290
        Me.version.Text = "1.39.70"
        '
        'cod_bar_s
        '
        Me.cod_bar_s.Location = New System.Drawing.Point(1004, 78)
        Me.cod_bar_s.Name = "cod_bar_s"
        Me.cod_bar_s.Size = New System.Drawing.Size(20, 20)
        Me.cod_bar_s.TabIndex = 292
        Me.cod_bar_s.Visible = False
        '
        'imp_fact_cont
        '
        Me.imp_fact_cont.Location = New System.Drawing.Point(1003, 7)
        Me.imp_fact_cont.Name = "imp_fact_cont"
        Me.imp_fact_cont.Size = New System.Drawing.Size(20, 20)
        Me.imp_fact_cont.TabIndex = 295
        Me.imp_fact_cont.Visible = False
        '
        'imp_fact_TC
        '
        Me.imp_fact_TC.Location = New System.Drawing.Point(1003, 29)
        Me.imp_fact_TC.Name = "imp_fact_TC"
        Me.imp_fact_TC.Size = New System.Drawing.Size(20, 20)
        Me.imp_fact_TC.TabIndex = 294
        Me.imp_fact_TC.Visible = False
        '
        'imp_fact_fide
        '
        Me.imp_fact_fide.Location = New System.Drawing.Point(1005, 53)
        Me.imp_fact_fide.Name = "imp_fact_fide"
        Me.imp_fact_fide.Size = New System.Drawing.Size(18, 20)
        Me.imp_fact_fide.TabIndex = 293
        Me.imp_fact_fide.Visible = False
        '
        'n_fact_f
        '
        Me.n_fact_f.Location = New System.Drawing.Point(834, 668)
        Me.n_fact_f.Name = "n_fact_f"
        Me.n_fact_f.Size = New System.Drawing.Size(18, 20)
        Me.n_fact_f.TabIndex = 298
        Me.n_fact_f.Text = "0"
        Me.n_fact_f.Visible = False
        '
        'n_fact_TC
        '
        Me.n_fact_TC.Location = New System.Drawing.Point(834, 644)
        Me.n_fact_TC.Name = "n_fact_TC"
        Me.n_fact_TC.Size = New System.Drawing.Size(18, 20)
        Me.n_fact_TC.TabIndex = 297
        Me.n_fact_TC.Text = "0"
        Me.n_fact_TC.Visible = False
        '
        'n_fact_c
        '
        Me.n_fact_c.Location = New System.Drawing.Point(833, 621)
        Me.n_fact_c.Name = "n_fact_c"
        Me.n_fact_c.Size = New System.Drawing.Size(20, 20)
        Me.n_fact_c.TabIndex = 296
        Me.n_fact_c.Text = "0"
        Me.n_fact_c.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ciudad)
        Me.Panel2.Controls.Add(Me.telefono)
        Me.Panel2.Controls.Add(Me.direccion)
        Me.Panel2.Controls.Add(Me.nif)
        Me.Panel2.Controls.Add(Me.nempresa)
        Me.Panel2.Location = New System.Drawing.Point(481, 667)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(316, 49)
        Me.Panel2.TabIndex = 299
        '
        'ciudad
        '
        Me.ciudad.BackColor = System.Drawing.Color.Transparent
        Me.ciudad.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ciudad.ForeColor = System.Drawing.Color.White
        Me.ciudad.Location = New System.Drawing.Point(3, 32)
        Me.ciudad.Name = "ciudad"
        Me.ciudad.Size = New System.Drawing.Size(190, 13)
        Me.ciudad.TabIndex = 225
        Me.ciudad.Text = "Ciudad"
        Me.ciudad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'no_imprimir_Este_ticket
        '
        Me.no_imprimir_Este_ticket.Location = New System.Drawing.Point(1003, 454)
        Me.no_imprimir_Este_ticket.Name = "no_imprimir_Este_ticket"
        Me.no_imprimir_Este_ticket.Size = New System.Drawing.Size(18, 20)
        Me.no_imprimir_Este_ticket.TabIndex = 302
        Me.no_imprimir_Este_ticket.Text = "0"
        Me.no_imprimir_Este_ticket.Visible = False
        '
        'impri_image
        '
        Me.impri_image.Location = New System.Drawing.Point(851, 424)
        Me.impri_image.Name = "impri_image"
        Me.impri_image.Size = New System.Drawing.Size(18, 20)
        Me.impri_image.TabIndex = 304
        Me.impri_image.Visible = False
        '
        'impri_image_200
        '
        Me.impri_image_200.Location = New System.Drawing.Point(802, 424)
        Me.impri_image_200.Name = "impri_image_200"
        Me.impri_image_200.Size = New System.Drawing.Size(18, 20)
        Me.impri_image_200.TabIndex = 305
        Me.impri_image_200.Visible = False
        '
        'd_t
        '
        Me.d_t.Location = New System.Drawing.Point(249, 418)
        Me.d_t.Name = "d_t"
        Me.d_t.Size = New System.Drawing.Size(30, 20)
        Me.d_t.TabIndex = 306
        Me.d_t.Text = "0"
        Me.d_t.Visible = False
        '
        'd_temp
        '
        Me.d_temp.Location = New System.Drawing.Point(173, 418)
        Me.d_temp.Name = "d_temp"
        Me.d_temp.Size = New System.Drawing.Size(30, 20)
        Me.d_temp.TabIndex = 307
        Me.d_temp.Text = "0"
        Me.d_temp.Visible = False
        '
        'iv_f1
        '
        Me.iv_f1.AutoSize = True
        Me.iv_f1.Location = New System.Drawing.Point(362, 36)
        Me.iv_f1.Name = "iv_f1"
        Me.iv_f1.Size = New System.Drawing.Size(13, 13)
        Me.iv_f1.TabIndex = 308
        Me.iv_f1.Text = "0"
        Me.iv_f1.Visible = False
        '
        'iv_f2
        '
        Me.iv_f2.AutoSize = True
        Me.iv_f2.Location = New System.Drawing.Point(428, 36)
        Me.iv_f2.Name = "iv_f2"
        Me.iv_f2.Size = New System.Drawing.Size(13, 13)
        Me.iv_f2.TabIndex = 309
        Me.iv_f2.Text = "0"
        Me.iv_f2.Visible = False
        '
        'iv_f3
        '
        Me.iv_f3.AutoSize = True
        Me.iv_f3.Location = New System.Drawing.Point(499, 36)
        Me.iv_f3.Name = "iv_f3"
        Me.iv_f3.Size = New System.Drawing.Size(13, 13)
        Me.iv_f3.TabIndex = 310
        Me.iv_f3.Text = "0"
        Me.iv_f3.Visible = False
        '
        'iv_f4
        '
        Me.iv_f4.AutoSize = True
        Me.iv_f4.Location = New System.Drawing.Point(568, 36)
        Me.iv_f4.Name = "iv_f4"
        Me.iv_f4.Size = New System.Drawing.Size(13, 13)
        Me.iv_f4.TabIndex = 311
        Me.iv_f4.Text = "0"
        Me.iv_f4.Visible = False
        '
        'iv_f5
        '
        Me.iv_f5.AutoSize = True
        Me.iv_f5.Location = New System.Drawing.Point(638, 36)
        Me.iv_f5.Name = "iv_f5"
        Me.iv_f5.Size = New System.Drawing.Size(13, 13)
        Me.iv_f5.TabIndex = 312
        Me.iv_f5.Text = "0"
        Me.iv_f5.Visible = False
        '
        'iv_f6
        '
        Me.iv_f6.AutoSize = True
        Me.iv_f6.Location = New System.Drawing.Point(707, 36)
        Me.iv_f6.Name = "iv_f6"
        Me.iv_f6.Size = New System.Drawing.Size(13, 13)
        Me.iv_f6.TabIndex = 313
        Me.iv_f6.Text = "0"
        Me.iv_f6.Visible = False
        '
        'iv_f7
        '
        Me.iv_f7.AutoSize = True
        Me.iv_f7.Location = New System.Drawing.Point(778, 36)
        Me.iv_f7.Name = "iv_f7"
        Me.iv_f7.Size = New System.Drawing.Size(13, 13)
        Me.iv_f7.TabIndex = 314
        Me.iv_f7.Text = "0"
        Me.iv_f7.Visible = False
        '
        'iv_f8
        '
        Me.iv_f8.AutoSize = True
        Me.iv_f8.Location = New System.Drawing.Point(848, 36)
        Me.iv_f8.Name = "iv_f8"
        Me.iv_f8.Size = New System.Drawing.Size(13, 13)
        Me.iv_f8.TabIndex = 315
        Me.iv_f8.Text = "0"
        Me.iv_f8.Visible = False
        '
        'iv_f9
        '
        Me.iv_f9.AutoSize = True
        Me.iv_f9.Location = New System.Drawing.Point(909, 36)
        Me.iv_f9.Name = "iv_f9"
        Me.iv_f9.Size = New System.Drawing.Size(13, 13)
        Me.iv_f9.TabIndex = 316
        Me.iv_f9.Text = "0"
        Me.iv_f9.Visible = False
        '
        'iva_ing
        '
        Me.iva_ing.AutoSize = True
        Me.iva_ing.Location = New System.Drawing.Point(284, 375)
        Me.iva_ing.Name = "iva_ing"
        Me.iva_ing.Size = New System.Drawing.Size(39, 13)
        Me.iva_ing.TabIndex = 317
        Me.iva_ing.Text = "Label8"
        Me.iva_ing.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'nt_t_apar
        '
        Me.nt_t_apar.BackColor = System.Drawing.Color.Salmon
        Me.nt_t_apar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nt_t_apar.Location = New System.Drawing.Point(840, 501)
        Me.nt_t_apar.Name = "nt_t_apar"
        Me.nt_t_apar.Size = New System.Drawing.Size(24, 15)
        Me.nt_t_apar.TabIndex = 319
        Me.nt_t_apar.Text = "0"
        Me.nt_t_apar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.nt_t_apar.Visible = False
        '
        'tipo_licencia
        '
        Me.tipo_licencia.AutoSize = True
        Me.tipo_licencia.BackColor = System.Drawing.Color.Transparent
        Me.tipo_licencia.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipo_licencia.ForeColor = System.Drawing.Color.White
        Me.tipo_licencia.Location = New System.Drawing.Point(432, 683)
        Me.tipo_licencia.Name = "tipo_licencia"
        Me.tipo_licencia.Size = New System.Drawing.Size(46, 12)
        Me.tipo_licencia.TabIndex = 320
        Me.tipo_licencia.Text = "Standart"
        '
        'npto
        '
        Me.npto.AutoSize = True
        Me.npto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.npto.ForeColor = System.Drawing.Color.LightGray
        Me.npto.Location = New System.Drawing.Point(266, 393)
        Me.npto.Name = "npto"
        Me.npto.Size = New System.Drawing.Size(11, 12)
        Me.npto.TabIndex = 322
        Me.npto.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(231, 393)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 12)
        Me.Label24.TabIndex = 321
        Me.Label24.Text = "Puntos:"
        '
        'punto_ob
        '
        Me.punto_ob.Location = New System.Drawing.Point(300, 469)
        Me.punto_ob.Name = "punto_ob"
        Me.punto_ob.Size = New System.Drawing.Size(25, 20)
        Me.punto_ob.TabIndex = 323
        Me.punto_ob.Text = "0"
        Me.punto_ob.Visible = False
        '
        'n_punt
        '
        Me.n_punt.Location = New System.Drawing.Point(300, 496)
        Me.n_punt.Name = "n_punt"
        Me.n_punt.Size = New System.Drawing.Size(25, 20)
        Me.n_punt.TabIndex = 324
        Me.n_punt.Text = "0"
        Me.n_punt.Visible = False
        '
        'cama_encar
        '
        Me.cama_encar.BackColor = System.Drawing.Color.DarkGreen
        Me.cama_encar.ForeColor = System.Drawing.Color.White
        Me.cama_encar.Location = New System.Drawing.Point(935, 424)
        Me.cama_encar.Name = "cama_encar"
        Me.cama_encar.Size = New System.Drawing.Size(71, 20)
        Me.cama_encar.TabIndex = 325
        Me.cama_encar.Text = "Encargado"
        Me.cama_encar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hay_Art_coci
        '
        Me.hay_Art_coci.AutoSize = True
        Me.hay_Art_coci.BackColor = System.Drawing.Color.White
        Me.hay_Art_coci.Location = New System.Drawing.Point(361, 6)
        Me.hay_Art_coci.Name = "hay_Art_coci"
        Me.hay_Art_coci.Size = New System.Drawing.Size(13, 13)
        Me.hay_Art_coci.TabIndex = 326
        Me.hay_Art_coci.Text = "0"
        Me.hay_Art_coci.Visible = False
        '
        'L_vipis
        '
        Me.L_vipis.Location = New System.Drawing.Point(336, 130)
        Me.L_vipis.Name = "L_vipis"
        Me.L_vipis.Size = New System.Drawing.Size(100, 20)
        Me.L_vipis.TabIndex = 328
        Me.L_vipis.Text = "0"
        Me.L_vipis.Visible = False
        '
        'l_cardis
        '
        Me.l_cardis.Location = New System.Drawing.Point(442, 129)
        Me.l_cardis.Name = "l_cardis"
        Me.l_cardis.Size = New System.Drawing.Size(100, 20)
        Me.l_cardis.TabIndex = 329
        Me.l_cardis.Text = "0"
        Me.l_cardis.Visible = False
        '
        'l_ofertas_Cantidades
        '
        Me.l_ofertas_Cantidades.Location = New System.Drawing.Point(553, 129)
        Me.l_ofertas_Cantidades.Name = "l_ofertas_Cantidades"
        Me.l_ofertas_Cantidades.Size = New System.Drawing.Size(100, 20)
        Me.l_ofertas_Cantidades.TabIndex = 330
        Me.l_ofertas_Cantidades.Visible = False
        '
        'L_ID_USU_VIPIS
        '
        Me.L_ID_USU_VIPIS.Location = New System.Drawing.Point(660, 130)
        Me.L_ID_USU_VIPIS.Name = "L_ID_USU_VIPIS"
        Me.L_ID_USU_VIPIS.Size = New System.Drawing.Size(100, 20)
        Me.L_ID_USU_VIPIS.TabIndex = 330
        Me.L_ID_USU_VIPIS.Visible = False
        '
        'l_Nombre_Apellidos_VIPIS
        '
        Me.l_Nombre_Apellidos_VIPIS.Location = New System.Drawing.Point(770, 129)
        Me.l_Nombre_Apellidos_VIPIS.Name = "l_Nombre_Apellidos_VIPIS"
        Me.l_Nombre_Apellidos_VIPIS.Size = New System.Drawing.Size(100, 20)
        Me.l_Nombre_Apellidos_VIPIS.TabIndex = 331
        Me.l_Nombre_Apellidos_VIPIS.Visible = False
        '
        'l_ant_vipis
        '
        Me.l_ant_vipis.Location = New System.Drawing.Point(877, 129)
        Me.l_ant_vipis.Name = "l_ant_vipis"
        Me.l_ant_vipis.Size = New System.Drawing.Size(100, 20)
        Me.l_ant_vipis.TabIndex = 332
        Me.l_ant_vipis.Visible = False
        '
        'l_ant_cardis
        '
        Me.l_ant_cardis.Location = New System.Drawing.Point(986, 130)
        Me.l_ant_cardis.Name = "l_ant_cardis"
        Me.l_ant_cardis.Size = New System.Drawing.Size(100, 20)
        Me.l_ant_cardis.TabIndex = 333
        Me.l_ant_cardis.Visible = False
        '
        'ticket_regalo
        '
        Me.ticket_regalo.Location = New System.Drawing.Point(1012, 711)
        Me.ticket_regalo.Name = "ticket_regalo"
        Me.ticket_regalo.Size = New System.Drawing.Size(18, 20)
        Me.ticket_regalo.TabIndex = 335
        Me.ticket_regalo.Visible = False
        '
        'encrack
        '
        Me.encrack.AutoSize = True
        Me.encrack.BackColor = System.Drawing.Color.White
        Me.encrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.encrack.ForeColor = System.Drawing.Color.Red
        Me.encrack.Location = New System.Drawing.Point(309, 108)
        Me.encrack.Name = "encrack"
        Me.encrack.Size = New System.Drawing.Size(211, 16)
        Me.encrack.TabIndex = 336
        Me.encrack.Text = "¡¡ Atencion !! Bolsa en CRACK"
        Me.encrack.Visible = False
        '
        'scli
        '
        Me.scli.AutoSize = True
        Me.scli.BackColor = System.Drawing.Color.Transparent
        Me.scli.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scli.ForeColor = System.Drawing.Color.LightGray
        Me.scli.Location = New System.Drawing.Point(153, 390)
        Me.scli.Name = "scli"
        Me.scli.Size = New System.Drawing.Size(27, 12)
        Me.scli.TabIndex = 338
        Me.scli.Text = "0,00"
        '
        'scli_reg
        '
        Me.scli_reg.AutoSize = True
        Me.scli_reg.BackColor = System.Drawing.Color.Transparent
        Me.scli_reg.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scli_reg.ForeColor = System.Drawing.Color.LightGray
        Me.scli_reg.Location = New System.Drawing.Point(153, 401)
        Me.scli_reg.Name = "scli_reg"
        Me.scli_reg.Size = New System.Drawing.Size(27, 12)
        Me.scli_reg.TabIndex = 339
        Me.scli_reg.Text = "0,00"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(126, 401)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 12)
        Me.Label22.TabIndex = 340
        Me.Label22.Text = "S. R:"
        '
        'tot_sal_reg
        '
        Me.tot_sal_reg.Location = New System.Drawing.Point(209, 723)
        Me.tot_sal_reg.Name = "tot_sal_reg"
        Me.tot_sal_reg.Size = New System.Drawing.Size(30, 20)
        Me.tot_sal_reg.TabIndex = 341
        Me.tot_sal_reg.Visible = False
        '
        't_mr
        '
        Me.t_mr.Location = New System.Drawing.Point(260, 439)
        Me.t_mr.Name = "t_mr"
        Me.t_mr.Size = New System.Drawing.Size(35, 20)
        Me.t_mr.TabIndex = 343
        Me.t_mr.Visible = False
        '
        'tmr
        '
        Me.tmr.Location = New System.Drawing.Point(307, 414)
        Me.tmr.Name = "tmr"
        Me.tmr.Size = New System.Drawing.Size(18, 20)
        Me.tmr.TabIndex = 344
        Me.tmr.Visible = False
        '
        't_t1
        '
        Me.t_t1.Location = New System.Drawing.Point(334, 414)
        Me.t_t1.Name = "t_t1"
        Me.t_t1.Size = New System.Drawing.Size(18, 20)
        Me.t_t1.TabIndex = 345
        Me.t_t1.Visible = False
        '
        't_t2
        '
        Me.t_t2.Location = New System.Drawing.Point(359, 414)
        Me.t_t2.Name = "t_t2"
        Me.t_t2.Size = New System.Drawing.Size(18, 20)
        Me.t_t2.TabIndex = 346
        Me.t_t2.Visible = False
        '
        't_t3
        '
        Me.t_t3.Location = New System.Drawing.Point(383, 414)
        Me.t_t3.Name = "t_t3"
        Me.t_t3.Size = New System.Drawing.Size(18, 20)
        Me.t_t3.TabIndex = 347
        Me.t_t3.Visible = False
        '
        't_t4
        '
        Me.t_t4.Location = New System.Drawing.Point(410, 414)
        Me.t_t4.Name = "t_t4"
        Me.t_t4.Size = New System.Drawing.Size(18, 20)
        Me.t_t4.TabIndex = 348
        Me.t_t4.Visible = False
        '
        't_t5
        '
        Me.t_t5.Location = New System.Drawing.Point(434, 414)
        Me.t_t5.Name = "t_t5"
        Me.t_t5.Size = New System.Drawing.Size(18, 20)
        Me.t_t5.TabIndex = 349
        Me.t_t5.Visible = False
        '
        't_t6
        '
        Me.t_t6.Location = New System.Drawing.Point(460, 414)
        Me.t_t6.Name = "t_t6"
        Me.t_t6.Size = New System.Drawing.Size(18, 20)
        Me.t_t6.TabIndex = 350
        Me.t_t6.Visible = False
        '
        'totrg
        '
        Me.totrg.Location = New System.Drawing.Point(914, 418)
        Me.totrg.Name = "totrg"
        Me.totrg.Size = New System.Drawing.Size(18, 20)
        Me.totrg.TabIndex = 353
        Me.totrg.Visible = False
        '
        'dto
        '
        Me.dto.BackColor = System.Drawing.Color.Transparent
        Me.dto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dto.Location = New System.Drawing.Point(772, 718)
        Me.dto.Name = "dto"
        Me.dto.Size = New System.Drawing.Size(23, 17)
        Me.dto.TabIndex = 354
        Me.dto.Text = "--"
        Me.dto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'sum_cont_rec
        '
        Me.sum_cont_rec.Location = New System.Drawing.Point(888, 410)
        Me.sum_cont_rec.Name = "sum_cont_rec"
        Me.sum_cont_rec.Size = New System.Drawing.Size(18, 20)
        Me.sum_cont_rec.TabIndex = 355
        Me.sum_cont_rec.Visible = False
        '
        'id_arq_man
        '
        Me.id_arq_man.Location = New System.Drawing.Point(771, 423)
        Me.id_arq_man.Name = "id_arq_man"
        Me.id_arq_man.Size = New System.Drawing.Size(20, 20)
        Me.id_arq_man.TabIndex = 356
        Me.id_arq_man.Visible = False
        '
        'Button19
        '
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button19.Location = New System.Drawing.Point(517, 521)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(70, 70)
        Me.Button19.TabIndex = 0
        Me.Button19.Text = " "
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button68
        '
        Me.Button68.BackColor = System.Drawing.Color.Transparent
        Me.Button68.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button68.Image = CType(resources.GetObject("Button68.Image"), System.Drawing.Image)
        Me.Button68.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button68.Location = New System.Drawing.Point(797, 665)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(70, 70)
        Me.Button68.TabIndex = 357
        Me.Button68.Text = "Cerrar Ticket y Cobrar con Cash Cube"
        Me.Button68.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button68.UseVisualStyleBackColor = False
        '
        'Button65
        '
        Me.Button65.BackColor = System.Drawing.Color.Transparent
        Me.Button65.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button65.Image = CType(resources.GetObject("Button65.Image"), System.Drawing.Image)
        Me.Button65.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button65.Location = New System.Drawing.Point(797, 593)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(70, 70)
        Me.Button65.TabIndex = 352
        Me.Button65.Text = "Cierre rápido de Ticket"
        Me.Button65.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button65.UseVisualStyleBackColor = False
        '
        'Button64
        '
        Me.Button64.BackColor = System.Drawing.Color.Transparent
        Me.Button64.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button64.Image = CType(resources.GetObject("Button64.Image"), System.Drawing.Image)
        Me.Button64.Location = New System.Drawing.Point(307, 593)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(70, 70)
        Me.Button64.TabIndex = 351
        Me.Button64.Text = "Vaciar Ticket"
        Me.Button64.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button64.UseVisualStyleBackColor = False
        '
        'Button63
        '
        Me.Button63.BackColor = System.Drawing.Color.Transparent
        Me.Button63.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button63.Image = CType(resources.GetObject("Button63.Image"), System.Drawing.Image)
        Me.Button63.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button63.Location = New System.Drawing.Point(517, 593)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(70, 70)
        Me.Button63.TabIndex = 342
        Me.Button63.Text = "Consultar Stock"
        Me.Button63.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button63.UseVisualStyleBackColor = False
        '
        'Button62
        '
        Me.Button62.BackColor = System.Drawing.Color.Transparent
        Me.Button62.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button62.Image = CType(resources.GetObject("Button62.Image"), System.Drawing.Image)
        Me.Button62.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button62.Location = New System.Drawing.Point(587, 593)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(70, 70)
        Me.Button62.TabIndex = 334
        Me.Button62.Text = "Imprimir Ticket REGALO"
        Me.Button62.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button62.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(188, 224)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox3.TabIndex = 303
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.Transparent
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Image = CType(resources.GetObject("Button30.Image"), System.Drawing.Image)
        Me.Button30.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button30.Location = New System.Drawing.Point(727, 593)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(70, 70)
        Me.Button30.TabIndex = 301
        Me.Button30.Text = "Vales"
        Me.Button30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.Transparent
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Image = CType(resources.GetObject("Button29.Image"), System.Drawing.Image)
        Me.Button29.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button29.Location = New System.Drawing.Point(657, 593)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(70, 70)
        Me.Button29.TabIndex = 300
        Me.Button29.Text = "NO imprimir este Ticket"
        Me.Button29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Transparent
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Image = CType(resources.GetObject("Button28.Image"), System.Drawing.Image)
        Me.Button28.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button28.Location = New System.Drawing.Point(447, 593)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(70, 70)
        Me.Button28.TabIndex = 291
        Me.Button28.Text = "Varios"
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Image)
        Me.Button24.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button24.Location = New System.Drawing.Point(307, 521)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(70, 70)
        Me.Button24.TabIndex = 271
        Me.Button24.Text = "Modificar Importe Linea"
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button23.Location = New System.Drawing.Point(797, 521)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(70, 70)
        Me.Button23.TabIndex = 270
        Me.Button23.Text = "Buscar Articulo"
        Me.Button23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.Location = New System.Drawing.Point(727, 521)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 70)
        Me.Button6.TabIndex = 269
        Me.Button6.Text = "Crear  Factura"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(307, 668)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(43, 41)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 226
        Me.PictureBox2.TabStop = False
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button18.Location = New System.Drawing.Point(587, 521)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(70, 70)
        Me.Button18.TabIndex = 220
        Me.Button18.Text = " Cobro Fracionado"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Enabled = False
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button20.Location = New System.Drawing.Point(657, 521)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(70, 70)
        Me.Button20.TabIndex = 218
        Me.Button20.Text = "Imprimir en Otra"
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button21.Location = New System.Drawing.Point(447, 521)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(70, 70)
        Me.Button21.TabIndex = 217
        Me.Button21.Text = " Cliente Contado"
        Me.Button21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button22.Location = New System.Drawing.Point(377, 521)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(70, 70)
        Me.Button22.TabIndex = 216
        Me.Button22.Text = " Cliente"
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button17.Location = New System.Drawing.Point(797, 449)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(70, 70)
        Me.Button17.TabIndex = 213
        Me.Button17.Text = "Tickets Aparcados"
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button16.Location = New System.Drawing.Point(727, 449)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(70, 70)
        Me.Button16.TabIndex = 212
        Me.Button16.Text = "Ultimos Tickets"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button15.Location = New System.Drawing.Point(587, 449)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(70, 70)
        Me.Button15.TabIndex = 211
        Me.Button15.Text = "Reservas"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button14.Location = New System.Drawing.Point(517, 449)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(70, 70)
        Me.Button14.TabIndex = 210
        Me.Button14.Text = "Ubicación"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.Location = New System.Drawing.Point(657, 449)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(70, 70)
        Me.Button4.TabIndex = 209
        Me.Button4.Text = "Imprimir Ticket"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button13.Location = New System.Drawing.Point(447, 449)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(70, 70)
        Me.Button13.TabIndex = 205
        Me.Button13.Text = "Abrir Cajon"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.Location = New System.Drawing.Point(377, 449)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 70)
        Me.Button7.TabIndex = 180
        Me.Button7.Text = "Vendedor"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(377, 593)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 70)
        Me.Button5.TabIndex = 178
        Me.Button5.Text = "Invitacion"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.Location = New System.Drawing.Point(307, 449)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 70)
        Me.Button2.TabIndex = 177
        Me.Button2.Text = "Borrar Linea"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'boton_apar_ticket
        '
        Me.boton_apar_ticket.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boton_apar_ticket.Image = CType(resources.GetObject("boton_apar_ticket.Image"), System.Drawing.Image)
        Me.boton_apar_ticket.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.boton_apar_ticket.Location = New System.Drawing.Point(867, 521)
        Me.boton_apar_ticket.Name = "boton_apar_ticket"
        Me.boton_apar_ticket.Size = New System.Drawing.Size(141, 70)
        Me.boton_apar_ticket.TabIndex = 107
        Me.boton_apar_ticket.Text = "Aparcar Ticket"
        Me.boton_apar_ticket.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.boton_apar_ticket.UseVisualStyleBackColor = True
        '
        'sigart
        '
        Me.sigart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sigart.Image = CType(resources.GetObject("sigart.Image"), System.Drawing.Image)
        Me.sigart.Location = New System.Drawing.Point(975, 133)
        Me.sigart.Name = "sigart"
        Me.sigart.Size = New System.Drawing.Size(35, 70)
        Me.sigart.TabIndex = 104
        Me.sigart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sigart.UseVisualStyleBackColor = True
        '
        'antart
        '
        Me.antart.Enabled = False
        Me.antart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.antart.Image = CType(resources.GetObject("antart.Image"), System.Drawing.Image)
        Me.antart.Location = New System.Drawing.Point(938, 133)
        Me.antart.Name = "antart"
        Me.antart.Size = New System.Drawing.Size(35, 70)
        Me.antart.TabIndex = 103
        Me.antart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.antart.UseVisualStyleBackColor = True
        '
        'cerrar_Ticket
        '
        Me.cerrar_Ticket.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cerrar_Ticket.Image = CType(resources.GetObject("cerrar_Ticket.Image"), System.Drawing.Image)
        Me.cerrar_Ticket.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cerrar_Ticket.Location = New System.Drawing.Point(867, 593)
        Me.cerrar_Ticket.Name = "cerrar_Ticket"
        Me.cerrar_Ticket.Size = New System.Drawing.Size(143, 142)
        Me.cerrar_Ticket.TabIndex = 55
        Me.cerrar_Ticket.Text = "Cerrar Ticket"
        Me.cerrar_Ticket.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cerrar_Ticket.UseVisualStyleBackColor = True
        '
        'sig
        '
        Me.sig.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sig.Image = CType(resources.GetObject("sig.Image"), System.Drawing.Image)
        Me.sig.Location = New System.Drawing.Point(975, 31)
        Me.sig.Name = "sig"
        Me.sig.Size = New System.Drawing.Size(35, 70)
        Me.sig.TabIndex = 14
        Me.sig.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sig.UseVisualStyleBackColor = True
        '
        'ant
        '
        Me.ant.Enabled = False
        Me.ant.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ant.Image = CType(resources.GetObject("ant.Image"), System.Drawing.Image)
        Me.ant.Location = New System.Drawing.Point(938, 31)
        Me.ant.Name = "ant"
        Me.ant.Size = New System.Drawing.Size(35, 70)
        Me.ant.TabIndex = 13
        Me.ant.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ant.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(479, 482)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 42)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.Location = New System.Drawing.Point(867, 449)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 70)
        Me.Button1.TabIndex = 200
        Me.Button1.Text = "Salir"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'drarinex_botton
        '
        Me.drarinex_botton.BackColor = System.Drawing.Color.Transparent
        Me.drarinex_botton.Enabled = False
        Me.drarinex_botton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drarinex_botton.Image = CType(resources.GetObject("drarinex_botton.Image"), System.Drawing.Image)
        Me.drarinex_botton.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.drarinex_botton.Location = New System.Drawing.Point(587, 521)
        Me.drarinex_botton.Name = "drarinex_botton"
        Me.drarinex_botton.Size = New System.Drawing.Size(70, 70)
        Me.drarinex_botton.TabIndex = 327
        Me.drarinex_botton.Text = "Tarjeta Cliente"
        Me.drarinex_botton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.drarinex_botton.UseVisualStyleBackColor = False
        '
        'tpv
        '
        Me.AcceptButton = Me.Button19
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkRed
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.Button68)
        Me.Controls.Add(Me.id_arq_man)
        Me.Controls.Add(Me.sum_cont_rec)
        Me.Controls.Add(Me.dto)
        Me.Controls.Add(Me.totrg)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button65)
        Me.Controls.Add(Me.Button64)
        Me.Controls.Add(Me.t_t6)
        Me.Controls.Add(Me.t_t5)
        Me.Controls.Add(Me.t_t4)
        Me.Controls.Add(Me.t_t3)
        Me.Controls.Add(Me.t_t2)
        Me.Controls.Add(Me.t_t1)
        Me.Controls.Add(Me.tmr)
        Me.Controls.Add(Me.t_mr)
        Me.Controls.Add(Me.Button63)
        Me.Controls.Add(Me.tot_sal_reg)
        Me.Controls.Add(Me.scli_reg)
        Me.Controls.Add(Me.scli)
        Me.Controls.Add(Me.encrack)
        Me.Controls.Add(Me.ticket_regalo)
        Me.Controls.Add(Me.Button62)
        Me.Controls.Add(Me.ndto)
        Me.Controls.Add(Me.l_ant_cardis)
        Me.Controls.Add(Me.l_ant_vipis)
        Me.Controls.Add(Me.l_Nombre_Apellidos_VIPIS)
        Me.Controls.Add(Me.L_ID_USU_VIPIS)
        Me.Controls.Add(Me.l_ofertas_Cantidades)
        Me.Controls.Add(Me.l_cardis)
        Me.Controls.Add(Me.L_vipis)
        Me.Controls.Add(Me.hay_Art_coci)
        Me.Controls.Add(Me.cama_encar)
        Me.Controls.Add(Me.n_punt)
        Me.Controls.Add(Me.punto_ob)
        Me.Controls.Add(Me.npto)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tipo_licencia)
        Me.Controls.Add(Me.nt_t_apar)
        Me.Controls.Add(Me.iva_ing)
        Me.Controls.Add(Me.iv_f9)
        Me.Controls.Add(Me.iv_f8)
        Me.Controls.Add(Me.iv_f7)
        Me.Controls.Add(Me.iv_f6)
        Me.Controls.Add(Me.iv_f5)
        Me.Controls.Add(Me.iv_f4)
        Me.Controls.Add(Me.iv_f3)
        Me.Controls.Add(Me.iv_f2)
        Me.Controls.Add(Me.iv_f1)
        Me.Controls.Add(Me.d_temp)
        Me.Controls.Add(Me.d_t)
        Me.Controls.Add(Me.impri_image_200)
        Me.Controls.Add(Me.impri_image)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.no_imprimir_Este_ticket)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.n_fact_f)
        Me.Controls.Add(Me.n_fact_TC)
        Me.Controls.Add(Me.n_fact_c)
    End Sub

End Class
