Partial Class tpv
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.idart35.Size = New System.Drawing.Size(45, 13)
        Me.idart35.TabIndex = 154
        Me.idart35.Text = "Label35"
        Me.idart35.Visible = False
        '
        'idart34
        '
        Me.idart34.AutoSize = True
        Me.idart34.Location = New System.Drawing.Point(564, 340)
        Me.idart34.Name = "idart34"
        Me.idart34.Size = New System.Drawing.Size(45, 13)
        Me.idart34.TabIndex = 153
        Me.idart34.Text = "Label36"
        Me.idart34.Visible = False
        '
        'idart33
        '
        Me.idart33.AutoSize = True
        Me.idart33.Location = New System.Drawing.Point(484, 343)
        Me.idart33.Name = "idart33"
        Me.idart33.Size = New System.Drawing.Size(45, 13)
        Me.idart33.TabIndex = 152
        Me.idart33.Text = "Label37"
        Me.idart33.Visible = False
        '
        'idart32
        '
        Me.idart32.AutoSize = True
        Me.idart32.Location = New System.Drawing.Point(409, 343)
        Me.idart32.Name = "idart32"
        Me.idart32.Size = New System.Drawing.Size(45, 13)
        Me.idart32.TabIndex = 151
        Me.idart32.Text = "Label38"
        Me.idart32.Visible = False
        '
        'idart31
        '
        Me.idart31.AutoSize = True
        Me.idart31.Location = New System.Drawing.Point(335, 343)
        Me.idart31.Name = "idart31"
        Me.idart31.Size = New System.Drawing.Size(45, 13)
        Me.idart31.TabIndex = 150
        Me.idart31.Text = "Label39"
        Me.idart31.Visible = False
        '
        'idart30
        '
        Me.idart30.AutoSize = True
        Me.idart30.Location = New System.Drawing.Point(257, 343)
        Me.idart30.Name = "idart30"
        Me.idart30.Size = New System.Drawing.Size(39, 13)
        Me.idart30.TabIndex = 149
        Me.idart30.Text = "Label2"
        Me.idart30.Visible = False
        '
        'h_dia
        '
        Me.h_dia.Location = New System.Drawing.Point(888, 599)
        Me.h_dia.Name = "h_dia"
        Me.h_dia.Size = New System.Drawing.Size(110, 20)
        Me.h_dia.TabIndex = 160
        Me.h_dia.Visible = False
        '
        'd_semana
        '
        Me.d_semana.Location = New System.Drawing.Point(888, 573)
        Me.d_semana.Name = "d_semana"
        Me.d_semana.Size = New System.Drawing.Size(110, 20)
        Me.d_semana.TabIndex = 161
        Me.d_semana.Visible = False
        '
        'nfamilia
        '
        Me.nfamilia.Location = New System.Drawing.Point(897, 625)
        Me.nfamilia.Name = "nfamilia"
        Me.nfamilia.Size = New System.Drawing.Size(100, 20)
        Me.nfamilia.TabIndex = 163
        Me.nfamilia.Visible = False
        '
        'fecha
        '
        Me.fecha.Location = New System.Drawing.Point(898, 547)
        Me.fecha.Name = "fecha"
        Me.fecha.Size = New System.Drawing.Size(100, 20)
        Me.fecha.TabIndex = 165
        Me.fecha.Visible = False
        '
        'ps
        '
        Me.ps.Location = New System.Drawing.Point(316, 567)
        Me.ps.Name = "ps"
        Me.ps.Size = New System.Drawing.Size(45, 20)
        Me.ps.TabIndex = 166
        Me.ps.Visible = False
        '
        'pc
        '
        Me.pc.Location = New System.Drawing.Point(367, 567)
        Me.pc.Name = "pc"
        Me.pc.Size = New System.Drawing.Size(45, 20)
        Me.pc.TabIndex = 167
        Me.pc.Visible = False
        '
        'tps
        '
        Me.tps.Location = New System.Drawing.Point(418, 567)
        Me.tps.Name = "tps"
        Me.tps.Size = New System.Drawing.Size(45, 20)
        Me.tps.TabIndex = 168
        Me.tps.Visible = False
        '
        'tpc
        '
        Me.tpc.Location = New System.Drawing.Point(468, 567)
        Me.tpc.Name = "tpc"
        Me.tpc.Size = New System.Drawing.Size(45, 20)
        Me.tpc.TabIndex = 169
        Me.tpc.Visible = False
        '
        'cps
        '
        Me.cps.Location = New System.Drawing.Point(519, 567)
        Me.cps.Name = "cps"
        Me.cps.Size = New System.Drawing.Size(45, 20)
        Me.cps.TabIndex = 170
        Me.cps.Visible = False
        '
        'cpc
        '
        Me.cpc.Location = New System.Drawing.Point(570, 567)
        Me.cpc.Name = "cpc"
        Me.cpc.Size = New System.Drawing.Size(45, 20)
        Me.cpc.TabIndex = 171
        Me.cpc.Visible = False
        '
        'pis
        '
        Me.pis.Location = New System.Drawing.Point(403, 598)
        Me.pis.Name = "pis"
        Me.pis.Size = New System.Drawing.Size(46, 20)
        Me.pis.TabIndex = 172
        Me.pis.Visible = False
        '
        'pic
        '
        Me.pic.Location = New System.Drawing.Point(456, 594)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(46, 20)
        Me.pic.TabIndex = 173
        Me.pic.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView1.Location = New System.Drawing.Point(5, 29)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(290, 307)
        Me.DataGridView1.TabIndex = 174
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label2.Location = New System.Drawing.Point(15, 424)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 18)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "Total:"
        '
        'total
        '
        Me.total.AutoSize = True
        Me.total.BackColor = System.Drawing.Color.Transparent
        Me.total.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total.ForeColor = System.Drawing.Color.White
        Me.total.Location = New System.Drawing.Point(62, 410)
        Me.total.Name = "total"
        Me.total.Size = New System.Drawing.Size(88, 39)
        Me.total.TabIndex = 176
        Me.total.Text = "0,00"
        Me.total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nt
        '
        Me.nt.Location = New System.Drawing.Point(714, 519)
        Me.nt.Name = "nt"
        Me.nt.Size = New System.Drawing.Size(100, 20)
        Me.nt.TabIndex = 181
        Me.nt.Visible = False
        '
        'saldo
        '
        Me.saldo.Location = New System.Drawing.Point(468, 445)
        Me.saldo.Name = "saldo"
        Me.saldo.Size = New System.Drawing.Size(28, 20)
        Me.saldo.TabIndex = 182
        Me.saldo.Visible = False
        '
        'puntos
        '
        Me.puntos.Location = New System.Drawing.Point(502, 445)
        Me.puntos.Name = "puntos"
        Me.puntos.Size = New System.Drawing.Size(27, 20)
        Me.puntos.TabIndex = 183
        Me.puntos.Visible = False
        '
        'tcli
        '
        Me.tcli.Location = New System.Drawing.Point(537, 445)
        Me.tcli.Name = "tcli"
        Me.tcli.Size = New System.Drawing.Size(27, 20)
        Me.tcli.TabIndex = 184
        Me.tcli.Visible = False
        '
        'ntc
        '
        Me.ntc.Location = New System.Drawing.Point(573, 445)
        Me.ntc.Name = "ntc"
        Me.ntc.Size = New System.Drawing.Size(27, 20)
        Me.ntc.TabIndex = 185
        Me.ntc.Visible = False
        '
        'activoc
        '
        Me.activoc.Location = New System.Drawing.Point(435, 445)
        Me.activoc.Name = "activoc"
        Me.activoc.Size = New System.Drawing.Size(27, 20)
        Me.activoc.TabIndex = 186
        Me.activoc.Visible = False
        '
        'codcli
        '
        Me.codcli.Location = New System.Drawing.Point(606, 445)
        Me.codcli.Name = "codcli"
        Me.codcli.Size = New System.Drawing.Size(27, 20)
        Me.codcli.TabIndex = 187
        Me.codcli.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(11, 393)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 12)
        Me.Label1.TabIndex = 188
        Me.Label1.Text = "Cliente:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(125, 389)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 12)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "Saldo:"
        '
        'ncli
        '
        Me.ncli.BackColor = System.Drawing.Color.Transparent
        Me.ncli.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ncli.ForeColor = System.Drawing.Color.LightGray
        Me.ncli.Location = New System.Drawing.Point(45, 393)
        Me.ncli.Name = "ncli"
        Me.ncli.Size = New System.Drawing.Size(84, 12)
        Me.ncli.TabIndex = 190
        Me.ncli.Text = "Ninguno"
        '
        'codcam
        '
        Me.codcam.Location = New System.Drawing.Point(446, 519)
        Me.codcam.Name = "codcam"
        Me.codcam.Size = New System.Drawing.Size(27, 20)
        Me.codcam.TabIndex = 192
        Me.codcam.Visible = False
        '
        'formapago
        '
        Me.formapago.Location = New System.Drawing.Point(660, 567)
        Me.formapago.Name = "formapago"
        Me.formapago.Size = New System.Drawing.Size(100, 20)
        Me.formapago.TabIndex = 193
        Me.formapago.Visible = False
        '
        'tipooperacion
        '
        Me.tipooperacion.Location = New System.Drawing.Point(575, 593)
        Me.tipooperacion.Name = "tipooperacion"
        Me.tipooperacion.Size = New System.Drawing.Size(100, 20)
        Me.tipooperacion.TabIndex = 194
        Me.tipooperacion.Visible = False
        '
        'ndto
        '
        Me.ndto.AutoSize = True
        Me.ndto.BackColor = System.Drawing.Color.Transparent
        Me.ndto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ndto.ForeColor = System.Drawing.Color.LightGray
        Me.ndto.Location = New System.Drawing.Point(219, 393)
        Me.ndto.Name = "ndto"
        Me.ndto.Size = New System.Drawing.Size(11, 12)
        Me.ndto.TabIndex = 196
        Me.ndto.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(186, 393)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 12)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "Dto:"
        '
        'imp_sdto
        '
        Me.imp_sdto.Location = New System.Drawing.Point(209, 418)
        Me.imp_sdto.Name = "imp_sdto"
        Me.imp_sdto.Size = New System.Drawing.Size(30, 20)
        Me.imp_sdto.TabIndex = 197
        Me.imp_sdto.Visible = False
        '
        'andto
        '
        Me.andto.AutoSize = True
        Me.andto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.andto.ForeColor = System.Drawing.Color.LightGray
        Me.andto.Location = New System.Drawing.Point(212, 20)
        Me.andto.Name = "andto"
        Me.andto.Size = New System.Drawing.Size(11, 12)
        Me.andto.TabIndex = 203
        Me.andto.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(179, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 12)
        Me.Label6.TabIndex = 202
        Me.Label6.Text = "Dto:"
        '
        'ascli
        '
        Me.ascli.AutoSize = True
        Me.ascli.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ascli.ForeColor = System.Drawing.Color.LightGray
        Me.ascli.Location = New System.Drawing.Point(147, 20)
        Me.ascli.Name = "ascli"
        Me.ascli.Size = New System.Drawing.Size(27, 12)
        Me.ascli.TabIndex = 201
        Me.ascli.Text = "0,00"
        '
        'ancli
        '
        Me.ancli.AutoSize = True
        Me.ancli.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ancli.ForeColor = System.Drawing.Color.LightGray
        Me.ancli.Location = New System.Drawing.Point(36, 20)
        Me.ancli.Name = "ancli"
        Me.ancli.Size = New System.Drawing.Size(46, 12)
        Me.ancli.TabIndex = 200
        Me.ancli.Text = "Ninguno"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(118, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 12)
        Me.Label9.TabIndex = 199
        Me.Label9.Text = "Saldo:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(3, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 12)
        Me.Label10.TabIndex = 198
        Me.Label10.Text = "Cliente:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.andto)
        Me.Panel1.Controls.Add(Me.antnpto)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.vueltas)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.atotal)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.ancli)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.ascli)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Location = New System.Drawing.Point(6, 341)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(289, 42)
        Me.Panel1.TabIndex = 204
        '
        'antnpto
        '
        Me.antnpto.AutoSize = True
        Me.antnpto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.antnpto.ForeColor = System.Drawing.Color.LightGray
        Me.antnpto.Location = New System.Drawing.Point(260, 20)
        Me.antnpto.Name = "antnpto"
        Me.antnpto.Size = New System.Drawing.Size(11, 12)
        Me.antnpto.TabIndex = 209
        Me.antnpto.Text = "0"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(225, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 12)
        Me.Label19.TabIndex = 208
        Me.Label19.Text = "Puntos:"
        '
        'vueltas
        '
        Me.vueltas.AutoSize = True
        Me.vueltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vueltas.ForeColor = System.Drawing.Color.LightGray
        Me.vueltas.Location = New System.Drawing.Point(222, 1)
        Me.vueltas.Name = "vueltas"
        Me.vueltas.Size = New System.Drawing.Size(32, 13)
        Me.vueltas.TabIndex = 207
        Me.vueltas.Text = "0,00"
        Me.vueltas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label15.Location = New System.Drawing.Point(173, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 206
        Me.Label15.Text = "Vueltas:"
        '
        'atotal
        '
        Me.atotal.AutoSize = True
        Me.atotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atotal.ForeColor = System.Drawing.Color.LightGray
        Me.atotal.Location = New System.Drawing.Point(106, 1)
        Me.atotal.Name = "atotal"
        Me.atotal.Size = New System.Drawing.Size(32, 13)
        Me.atotal.TabIndex = 205
        Me.atotal.Text = "0,00"
        Me.atotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label13.Location = New System.Drawing.Point(70, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 204
        Me.Label13.Text = "Total:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ForeColor = System.Drawing.SystemColors.Info
        Me.Label11.Location = New System.Drawing.Point(-1, -1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Ultimo Ticket"
        '
        'cant
        '
        Me.cant.Location = New System.Drawing.Point(579, 524)
        Me.cant.Name = "cant"
        Me.cant.Size = New System.Drawing.Size(30, 20)
        Me.cant.TabIndex = 206
        Me.cant.Visible = False
        '
        'cantpri
        '
        Me.cantpri.Location = New System.Drawing.Point(543, 524)
        Me.cantpri.Name = "cantpri"
        Me.cantpri.Size = New System.Drawing.Size(30, 20)
        Me.cantpri.TabIndex = 207
        Me.cantpri.Text = "1"
        Me.cantpri.Visible = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView2.Location = New System.Drawing.Point(615, 483)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView2.Size = New System.Drawing.Size(240, 121)
        Me.DataGridView2.TabIndex = 208
        Me.DataGridView2.Visible = False
        '
        'impfp1
        '
        Me.impfp1.AutoSize = True
        Me.impfp1.Location = New System.Drawing.Point(263, 530)
        Me.impfp1.Name = "impfp1"
        Me.impfp1.Size = New System.Drawing.Size(39, 13)
        Me.impfp1.TabIndex = 214
        Me.impfp1.Text = "Label4"
        Me.impfp1.Visible = False
        '
        'impfp2
        '
        Me.impfp2.AutoSize = True
        Me.impfp2.Location = New System.Drawing.Point(313, 527)
        Me.impfp2.Name = "impfp2"
        Me.impfp2.Size = New System.Drawing.Size(39, 13)
        Me.impfp2.TabIndex = 215
        Me.impfp2.Text = "Label4"
        Me.impfp2.Visible = False
        '
        'nempresa
        '
        Me.nempresa.BackColor = System.Drawing.Color.Transparent
        Me.nempresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nempresa.ForeColor = System.Drawing.Color.White
        Me.nempresa.Location = New System.Drawing.Point(-1, 0)
        Me.nempresa.Name = "nempresa"
        Me.nempresa.Size = New System.Drawing.Size(310, 20)
        Me.nempresa.TabIndex = 221
        Me.nempresa.Text = "Empresa"
        Me.nempresa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nif
        '
        Me.nif.BackColor = System.Drawing.Color.Transparent
        Me.nif.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nif.ForeColor = System.Drawing.Color.White
        Me.nif.Location = New System.Drawing.Point(197, 31)
        Me.nif.Name = "nif"
        Me.nif.Size = New System.Drawing.Size(53, 12)
        Me.nif.TabIndex = 222
        Me.nif.Text = "Nif"
        Me.nif.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'direccion
        '
        Me.direccion.BackColor = System.Drawing.Color.Transparent
        Me.direccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.direccion.ForeColor = System.Drawing.Color.White
        Me.direccion.Location = New System.Drawing.Point(3, 19)
        Me.direccion.Name = "direccion"
        Me.direccion.Size = New System.Drawing.Size(312, 13)
        Me.direccion.TabIndex = 223
        Me.direccion.Text = "Direccion"
        Me.direccion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'telefono
        '
        Me.telefono.BackColor = System.Drawing.Color.Transparent
        Me.telefono.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.telefono.ForeColor = System.Drawing.Color.White
        Me.telefono.Location = New System.Drawing.Point(251, 31)
        Me.telefono.Name = "telefono"
        Me.telefono.Size = New System.Drawing.Size(50, 13)
        Me.telefono.TabIndex = 224
        Me.telefono.Text = "Telefono"
        Me.telefono.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(310, 718)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 9)
        Me.Label14.TabIndex = 228
        Me.Label14.Text = "Software - Biometria - Seguridad"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(352, 696)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 18)
        Me.Label16.TabIndex = 227
        Me.Label16.Text = "VelneNix"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial Black", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(348, 670)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 28)
        Me.Label17.TabIndex = 229
        Me.Label17.Text = "D-TPV"
        '
        'tiene_Cajon
        '
        Me.tiene_Cajon.Location = New System.Drawing.Point(1013, 470)
        Me.tiene_Cajon.Name = "tiene_Cajon"
        Me.tiene_Cajon.Size = New System.Drawing.Size(18, 20)
        Me.tiene_Cajon.TabIndex = 231
        Me.tiene_Cajon.Visible = False
        '
        'imprimir_Ticket_Aut
        '
        Me.imprimir_Ticket_Aut.Location = New System.Drawing.Point(1013, 492)
        Me.imprimir_Ticket_Aut.Name = "imprimir_Ticket_Aut"
        Me.imprimir_Ticket_Aut.Size = New System.Drawing.Size(18, 20)
        Me.imprimir_Ticket_Aut.TabIndex = 232
        Me.imprimir_Ticket_Aut.Visible = False
        '
        'tiene_impre_coci
        '
        Me.tiene_impre_coci.Location = New System.Drawing.Point(1013, 515)
        Me.tiene_impre_coci.Name = "tiene_impre_coci"
        Me.tiene_impre_coci.Size = New System.Drawing.Size(18, 20)
        Me.tiene_impre_coci.TabIndex = 233
        Me.tiene_impre_coci.Visible = False
        '
        'impri_Auto_tick_coci
        '
        Me.impri_Auto_tick_coci.Location = New System.Drawing.Point(1014, 538)
        Me.impri_Auto_tick_coci.Name = "impri_Auto_tick_coci"
        Me.impri_Auto_tick_coci.Size = New System.Drawing.Size(18, 20)
        Me.impri_Auto_tick_coci.TabIndex = 234
        Me.impri_Auto_tick_coci.Visible = False
        '
        'n_impre_coci
        '
        Me.n_impre_coci.Location = New System.Drawing.Point(1012, 564)
        Me.n_impre_coci.Name = "n_impre_coci"
        Me.n_impre_coci.Size = New System.Drawing.Size(20, 20)
        Me.n_impre_coci.TabIndex = 235
        Me.n_impre_coci.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.anpto)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.vueltas2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.atotal2)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.andto2)
        Me.GroupBox1.Controls.Add(Me.ancli2)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.ascli2)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 92)
        Me.GroupBox1.TabIndex = 236
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ultimo Ticket"
        Me.GroupBox1.Visible = False
        '
        'anpto
        '
        Me.anpto.AutoSize = True
        Me.anpto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anpto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.anpto.Location = New System.Drawing.Point(219, 61)
        Me.anpto.Name = "anpto"
        Me.anpto.Size = New System.Drawing.Size(16, 16)
        Me.anpto.TabIndex = 219
        Me.anpto.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(169, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 12)
        Me.Label8.TabIndex = 218
        Me.Label8.Text = "Puntos:"
        '
        'vueltas2
        '
        Me.vueltas2.AutoSize = True
        Me.vueltas2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vueltas2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.vueltas2.Location = New System.Drawing.Point(185, 16)
        Me.vueltas2.Name = "vueltas2"
        Me.vueltas2.Size = New System.Drawing.Size(36, 16)
        Me.vueltas2.TabIndex = 217
        Me.vueltas2.Text = "0,00"
        Me.vueltas2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(130, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 12)
        Me.Label7.TabIndex = 216
        Me.Label7.Text = "Vueltas:"
        '
        'atotal2
        '
        Me.atotal2.AutoSize = True
        Me.atotal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atotal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.atotal2.Location = New System.Drawing.Point(48, 16)
        Me.atotal2.Name = "atotal2"
        Me.atotal2.Size = New System.Drawing.Size(36, 16)
        Me.atotal2.TabIndex = 215
        Me.atotal2.Text = "0,00"
        Me.atotal2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.Location = New System.Drawing.Point(6, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 12)
        Me.Label12.TabIndex = 214
        Me.Label12.Text = "Total:"
        '
        'andto2
        '
        Me.andto2.AutoSize = True
        Me.andto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.andto2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.andto2.Location = New System.Drawing.Point(148, 61)
        Me.andto2.Name = "andto2"
        Me.andto2.Size = New System.Drawing.Size(16, 16)
        Me.andto2.TabIndex = 213
        Me.andto2.Text = "0"
        '
        'ancli2
        '
        Me.ancli2.AutoSize = True
        Me.ancli2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ancli2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ancli2.Location = New System.Drawing.Point(59, 38)
        Me.ancli2.Name = "ancli2"
        Me.ancli2.Size = New System.Drawing.Size(65, 16)
        Me.ancli2.TabIndex = 210
        Me.ancli2.Text = "Ninguno"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label20.Location = New System.Drawing.Point(103, 63)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 12)
        Me.Label20.TabIndex = 212
        Me.Label20.Text = "% Dto:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label21.Location = New System.Drawing.Point(6, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 12)
        Me.Label21.TabIndex = 208
        Me.Label21.Text = "Cliente:"
        '
        'ascli2
        '
        Me.ascli2.AutoSize = True
        Me.ascli2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ascli2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ascli2.Location = New System.Drawing.Point(41, 61)
        Me.ascli2.Name = "ascli2"
        Me.ascli2.Size = New System.Drawing.Size(36, 16)
        Me.ascli2.TabIndex = 211
        Me.ascli2.Text = "0,00"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label23.Location = New System.Drawing.Point(6, 63)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 12)
        Me.Label23.TabIndex = 209
        Me.Label23.Text = "Saldo:"
        '
        'puerto_cajon
        '
        Me.puerto_cajon.Location = New System.Drawing.Point(1014, 587)
        Me.puerto_cajon.Name = "puerto_cajon"
        Me.puerto_cajon.Size = New System.Drawing.Size(18, 20)
        Me.puerto_cajon.TabIndex = 237
        Me.puerto_cajon.Visible = False
        '
        'toti
        '
        Me.toti.Location = New System.Drawing.Point(1005, 421)
        Me.toti.Name = "toti"
        Me.toti.Size = New System.Drawing.Size(18, 20)
        Me.toti.TabIndex = 243
        Me.toti.Visible = False
        '
        'totr
        '
        Me.totr.Location = New System.Drawing.Point(1003, 398)
        Me.totr.Name = "totr"
        Me.totr.Size = New System.Drawing.Size(20, 20)
        Me.totr.TabIndex = 242
        Me.totr.Visible = False
        '
        'totvh
        '
        Me.totvh.Location = New System.Drawing.Point(1005, 372)
        Me.totvh.Name = "totvh"
        Me.totvh.Size = New System.Drawing.Size(18, 20)
        Me.totvh.TabIndex = 241
        Me.totvh.Visible = False
        '
        'totvt
        '
        Me.totvt.Location = New System.Drawing.Point(1004, 349)
        Me.totvt.Name = "totvt"
        Me.totvt.Size = New System.Drawing.Size(18, 20)
        Me.totvt.TabIndex = 240
        Me.totvt.Visible = False
        '
        'totvc
        '
        Me.totvc.Location = New System.Drawing.Point(1004, 326)
        Me.totvc.Name = "totvc"
        Me.totvc.Size = New System.Drawing.Size(18, 20)
        Me.totvc.TabIndex = 239
        Me.totvc.Visible = False
        '
        'totti
        '
        Me.totti.Location = New System.Drawing.Point(1004, 304)
        Me.totti.Name = "totti"
        Me.totti.Size = New System.Drawing.Size(18, 20)
        Me.totti.TabIndex = 238
        Me.totti.Visible = False
        '
        'sesion_arqueo
        '
        Me.sesion_arqueo.Location = New System.Drawing.Point(1004, 444)
        Me.sesion_arqueo.Name = "sesion_arqueo"
        Me.sesion_arqueo.Size = New System.Drawing.Size(18, 20)
        Me.sesion_arqueo.TabIndex = 244
        Me.sesion_arqueo.Visible = False
        '
        'impr_arqueo_auto
        '
        Me.impr_arqueo_auto.Location = New System.Drawing.Point(1003, 278)
        Me.impr_arqueo_auto.Name = "impr_arqueo_auto"
        Me.impr_arqueo_auto.Size = New System.Drawing.Size(18, 20)
        Me.impr_arqueo_auto.TabIndex = 245
        Me.impr_arqueo_auto.Visible = False
        '
        'en_invitacion
        '
        Me.en_invitacion.Location = New System.Drawing.Point(1004, 257)
        Me.en_invitacion.Name = "en_invitacion"
        Me.en_invitacion.Size = New System.Drawing.Size(18, 20)
        Me.en_invitacion.TabIndex = 246
        Me.en_invitacion.Visible = False
        '
        'Pu
        '
        Me.Pu.AutoSize = True
        Me.Pu.BackColor = System.Drawing.Color.White
        Me.Pu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pu.ForeColor = System.Drawing.Color.DarkRed
        Me.Pu.Location = New System.Drawing.Point(842, 7)
        Me.Pu.Name = "Pu"
        Me.Pu.Size = New System.Drawing.Size(80, 13)
        Me.Pu.TabIndex = 247
        Me.Pu.Text = "Precio Unico"
        Me.Pu.Visible = False
        '
        't_pu1
        '
        Me.t_pu1.AutoSize = True
        Me.t_pu1.Location = New System.Drawing.Point(311, 59)
        Me.t_pu1.Name = "t_pu1"
        Me.t_pu1.Size = New System.Drawing.Size(39, 13)
        Me.t_pu1.TabIndex = 248
        Me.t_pu1.Text = "Label4"
        Me.t_pu1.Visible = False
        '
        't_pu2
        '
        Me.t_pu2.AutoSize = True
        Me.t_pu2.Location = New System.Drawing.Point(380, 59)
        Me.t_pu2.Name = "t_pu2"
        Me.t_pu2.Size = New System.Drawing.Size(39, 13)
        Me.t_pu2.TabIndex = 249
        Me.t_pu2.Text = "Label4"
        Me.t_pu2.Visible = False
        '
        't_pu3
        '
        Me.t_pu3.AutoSize = True
        Me.t_pu3.Location = New System.Drawing.Point(454, 59)
        Me.t_pu3.Name = "t_pu3"
        Me.t_pu3.Size = New System.Drawing.Size(39, 13)
        Me.t_pu3.TabIndex = 250
        Me.t_pu3.Text = "Label4"
        Me.t_pu3.Visible = False
        '
        't_pu4
        '
        Me.t_pu4.AutoSize = True
        Me.t_pu4.Location = New System.Drawing.Point(534, 59)
        Me.t_pu4.Name = "t_pu4"
        Me.t_pu4.Size = New System.Drawing.Size(39, 13)
        Me.t_pu4.TabIndex = 251
        Me.t_pu4.Text = "Label4"
        Me.t_pu4.Visible = False
        '
        't_pu5
        '
        Me.t_pu5.AutoSize = True
        Me.t_pu5.Location = New System.Drawing.Point(612, 59)
        Me.t_pu5.Name = "t_pu5"
        Me.t_pu5.Size = New System.Drawing.Size(39, 13)
        Me.t_pu5.TabIndex = 252
        Me.t_pu5.Text = "Label4"
        Me.t_pu5.Visible = False
        '
        't_pu6
        '
        Me.t_pu6.AutoSize = True
        Me.t_pu6.Location = New System.Drawing.Point(690, 59)
        Me.t_pu6.Name = "t_pu6"
        Me.t_pu6.Size = New System.Drawing.Size(39, 13)
        Me.t_pu6.TabIndex = 253
        Me.t_pu6.Text = "Label4"
        Me.t_pu6.Visible = False
        '
        't_pu8
        '
        Me.t_pu8.AutoSize = True
        Me.t_pu8.Location = New System.Drawing.Point(838, 59)
        Me.t_pu8.Name = "t_pu8"
        Me.t_pu8.Size = New System.Drawing.Size(39, 13)
        Me.t_pu8.TabIndex = 254
        Me.t_pu8.Text = "Label4"
        Me.t_pu8.Visible = False
        '
        't_pu7
        '
        Me.t_pu7.AutoSize = True
        Me.t_pu7.Location = New System.Drawing.Point(760, 59)
        Me.t_pu7.Name = "t_pu7"
        Me.t_pu7.Size = New System.Drawing.Size(39, 13)
        Me.t_pu7.TabIndex = 255
        Me.t_pu7.Text = "Label4"
        Me.t_pu7.Visible = False
        '
        't_pu9
        '
        Me.t_pu9.AutoSize = True
        Me.t_pu9.Location = New System.Drawing.Point(914, 59)
        Me.t_pu9.Name = "t_pu9"
        Me.t_pu9.Size = New System.Drawing.Size(39, 13)
        Me.t_pu9.TabIndex = 256
        Me.t_pu9.Text = "Label4"
        Me.t_pu9.Visible = False
        '
        'imp_pu9
        '
        Me.imp_pu9.AutoSize = True
        Me.imp_pu9.Location = New System.Drawing.Point(913, 86)
        Me.imp_pu9.Name = "imp_pu9"
        Me.imp_pu9.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu9.TabIndex = 265
        Me.imp_pu9.Text = "Label4"
        Me.imp_pu9.Visible = False
        '
        'imp_pu7
        '
        Me.imp_pu7.AutoSize = True
        Me.imp_pu7.Location = New System.Drawing.Point(759, 86)
        Me.imp_pu7.Name = "imp_pu7"
        Me.imp_pu7.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu7.TabIndex = 264
        Me.imp_pu7.Text = "Label4"
        Me.imp_pu7.Visible = False
        '
        'imp_pu8
        '
        Me.imp_pu8.AutoSize = True
        Me.imp_pu8.Location = New System.Drawing.Point(837, 86)
        Me.imp_pu8.Name = "imp_pu8"
        Me.imp_pu8.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu8.TabIndex = 263
        Me.imp_pu8.Text = "Label4"
        Me.imp_pu8.Visible = False
        '
        'imp_pu6
        '
        Me.imp_pu6.AutoSize = True
        Me.imp_pu6.Location = New System.Drawing.Point(689, 86)
        Me.imp_pu6.Name = "imp_pu6"
        Me.imp_pu6.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu6.TabIndex = 262
        Me.imp_pu6.Text = "Label4"
        Me.imp_pu6.Visible = False
        '
        'imp_pu5
        '
        Me.imp_pu5.AutoSize = True
        Me.imp_pu5.Location = New System.Drawing.Point(611, 86)
        Me.imp_pu5.Name = "imp_pu5"
        Me.imp_pu5.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu5.TabIndex = 261
        Me.imp_pu5.Text = "Label4"
        Me.imp_pu5.Visible = False
        '
        'imp_pu4
        '
        Me.imp_pu4.AutoSize = True
        Me.imp_pu4.Location = New System.Drawing.Point(533, 86)
        Me.imp_pu4.Name = "imp_pu4"
        Me.imp_pu4.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu4.TabIndex = 260
        Me.imp_pu4.Text = "Label4"
        Me.imp_pu4.Visible = False
        '
        'imp_pu3
        '
        Me.imp_pu3.AutoSize = True
        Me.imp_pu3.Location = New System.Drawing.Point(453, 86)
        Me.imp_pu3.Name = "imp_pu3"
        Me.imp_pu3.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu3.TabIndex = 259
        Me.imp_pu3.Text = "Label4"
        Me.imp_pu3.Visible = False
        '
        'imp_pu2
        '
        Me.imp_pu2.AutoSize = True
        Me.imp_pu2.Location = New System.Drawing.Point(379, 86)
        Me.imp_pu2.Name = "imp_pu2"
        Me.imp_pu2.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu2.TabIndex = 258
        Me.imp_pu2.Text = "Label4"
        Me.imp_pu2.Visible = False
        '
        'imp_pu1
        '
        Me.imp_pu1.AutoSize = True
        Me.imp_pu1.Location = New System.Drawing.Point(310, 86)
        Me.imp_pu1.Name = "imp_pu1"
        Me.imp_pu1.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu1.TabIndex = 257
        Me.imp_pu1.Text = "Label4"
        Me.imp_pu1.Visible = False
        '
        'ide_cama
        '
        Me.ide_cama.Location = New System.Drawing.Point(1003, 231)
        Me.ide_cama.Name = "ide_cama"
        Me.ide_cama.Size = New System.Drawing.Size(18, 20)
        Me.ide_cama.TabIndex = 266
        Me.ide_cama.Visible = False
        '
        'modo_domi
        '
        Me.modo_domi.Location = New System.Drawing.Point(1004, 207)
        Me.modo_domi.Name = "modo_domi"
        Me.modo_domi.Size = New System.Drawing.Size(18, 20)
        Me.modo_domi.TabIndex = 267
        Me.modo_domi.Text = "0"
        Me.modo_domi.Visible = False
        '
        'totc
        '
        Me.totc.Location = New System.Drawing.Point(1003, 189)
        Me.totc.Name = "totc"
        Me.totc.Size = New System.Drawing.Size(18, 20)
        Me.totc.TabIndex = 268
        Me.totc.Visible = False
        '
        'DNI_CLI
        '
        Me.DNI_CLI.Location = New System.Drawing.Point(1014, 663)
        Me.DNI_CLI.Name = "DNI_CLI"
        Me.DNI_CLI.Size = New System.Drawing.Size(18, 20)
        Me.DNI_CLI.TabIndex = 274
        Me.DNI_CLI.Visible = False
        '
        'DIRECC_CLI
        '
        Me.DIRECC_CLI.Location = New System.Drawing.Point(1012, 640)
        Me.DIRECC_CLI.Name = "DIRECC_CLI"
        Me.DIRECC_CLI.Size = New System.Drawing.Size(20, 20)
        Me.DIRECC_CLI.TabIndex = 273
        Me.DIRECC_CLI.Visible = False
        '
        'APEL_CLI
        '
        Me.APEL_CLI.Location = New System.Drawing.Point(1014, 614)
        Me.APEL_CLI.Name = "APEL_CLI"
        Me.APEL_CLI.Size = New System.Drawing.Size(18, 20)
        Me.APEL_CLI.TabIndex = 272
        Me.APEL_CLI.Visible = False
        '
        'impresora_facturas
        '
        Me.impresora_facturas.Location = New System.Drawing.Point(1013, 687)
        Me.impresora_facturas.Name = "impresora_facturas"
        Me.impresora_facturas.Size = New System.Drawing.Size(18, 20)
        Me.impresora_facturas.TabIndex = 275
        Me.impresora_facturas.Visible = False
        '
        'tipo_impresora_facturas
        '
        Me.tipo_impresora_facturas.Location = New System.Drawing.Point(1004, 167)
        Me.tipo_impresora_facturas.Name = "tipo_impresora_facturas"
        Me.tipo_impresora_facturas.Size = New System.Drawing.Size(18, 20)
        Me.tipo_impresora_facturas.TabIndex = 276
        Me.tipo_impresora_facturas.Visible = False
        '
        'obli_factura
        '
        Me.obli_factura.Location = New System.Drawing.Point(1006, 145)
        Me.obli_factura.Name = "obli_factura"
        Me.obli_factura.Size = New System.Drawing.Size(18, 20)
        Me.obli_factura.TabIndex = 277
        Me.obli_factura.Visible = False
        '
        'totfact
        '
        Me.totfact.Location = New System.Drawing.Point(1006, 124)
        Me.totfact.Name = "totfact"
        Me.totfact.Size = New System.Drawing.Size(18, 20)
        Me.totfact.TabIndex = 278
        Me.totfact.Visible = False
        '
        'grupo
        '
        Me.grupo.AutoSize = True
        Me.grupo.BackColor = System.Drawing.Color.White
        Me.grupo.Location = New System.Drawing.Point(312, 7)
        Me.grupo.Name = "grupo"
        Me.grupo.Size = New System.Drawing.Size(13, 13)
        Me.grupo.TabIndex = 279
        Me.grupo.Text = "0"
        Me.grupo.Visible = False
        '
        'grupo_f1
        '
        Me.grupo_f1.AutoSize = True
        Me.grupo_f1.Location = New System.Drawing.Point(336, 7)
    End Sub
End Class
