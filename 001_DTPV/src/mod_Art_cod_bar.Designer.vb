Partial Class mod_Art_cod_bar
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Fabricante = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.pag10 = New System.Windows.Forms.TextBox()
        Me.pag9 = New System.Windows.Forms.TextBox()
        Me.pag8 = New System.Windows.Forms.TextBox()
        Me.pag7 = New System.Windows.Forms.TextBox()
        Me.pag6 = New System.Windows.Forms.TextBox()
        Me.pag5 = New System.Windows.Forms.TextBox()
        Me.pag4 = New System.Windows.Forms.TextBox()
        Me.pag3 = New System.Windows.Forms.TextBox()
        Me.pag2 = New System.Windows.Forms.TextBox()
        Me.nfam = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.codigo_de_barras = New System.Windows.Forms.TextBox()
        Me.s10 = New System.Windows.Forms.Button()
        Me.fam10 = New System.Windows.Forms.ComboBox()
        Me.s9 = New System.Windows.Forms.Button()
        Me.s8 = New System.Windows.Forms.Button()
        Me.s7 = New System.Windows.Forms.Button()
        Me.s6 = New System.Windows.Forms.Button()
        Me.s5 = New System.Windows.Forms.Button()
        Me.s4 = New System.Windows.Forms.Button()
        Me.s3 = New System.Windows.Forms.Button()
        Me.s2 = New System.Windows.Forms.Button()
        Me.s1 = New System.Windows.Forms.Button()
        Me.fam9 = New System.Windows.Forms.ComboBox()
        Me.fam8 = New System.Windows.Forms.ComboBox()
        Me.fam7 = New System.Windows.Forms.ComboBox()
        Me.fam6 = New System.Windows.Forms.ComboBox()
        Me.fam5 = New System.Windows.Forms.ComboBox()
        Me.fam4 = New System.Windows.Forms.ComboBox()
        Me.fam3 = New System.Windows.Forms.ComboBox()
        Me.fam2 = New System.Windows.Forms.ComboBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.PAG = New System.Windows.Forms.TextBox()
        Me.nom2 = New System.Windows.Forms.Label()
        Me.imagenred = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Precio = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pc9 = New System.Windows.Forms.TextBox()
        Me.ps9 = New System.Windows.Forms.TextBox()
        Me.pc8 = New System.Windows.Forms.TextBox()
        Me.ps8 = New System.Windows.Forms.TextBox()
        Me.pc7 = New System.Windows.Forms.TextBox()
        Me.ps7 = New System.Windows.Forms.TextBox()
        Me.pc6 = New System.Windows.Forms.TextBox()
        Me.ps6 = New System.Windows.Forms.TextBox()
        Me.pc5 = New System.Windows.Forms.TextBox()
        Me.ps5 = New System.Windows.Forms.TextBox()
        Me.pc4 = New System.Windows.Forms.TextBox()
        Me.ps4 = New System.Windows.Forms.TextBox()
        Me.pc3 = New System.Windows.Forms.TextBox()
        Me.ps3 = New System.Windows.Forms.TextBox()
        Me.pc2 = New System.Windows.Forms.TextBox()
        Me.ps2 = New System.Windows.Forms.TextBox()
        Me.pc1 = New System.Windows.Forms.TextBox()
        Me.ps1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.c17 = New System.Windows.Forms.TextBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.c16 = New System.Windows.Forms.TextBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.c15 = New System.Windows.Forms.TextBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.c14 = New System.Windows.Forms.TextBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.c13 = New System.Windows.Forms.TextBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.c12 = New System.Windows.Forms.TextBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.c11 = New System.Windows.Forms.TextBox()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.c10 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.c9 = New System.Windows.Forms.TextBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.c8 = New System.Windows.Forms.TextBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.c7 = New System.Windows.Forms.TextBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.c6 = New System.Windows.Forms.TextBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.c5 = New System.Windows.Forms.TextBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.c4 = New System.Windows.Forms.TextBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.c3 = New System.Windows.Forms.TextBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.c2 = New System.Windows.Forms.TextBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.posicion = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.c1 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.tpc9 = New System.Windows.Forms.TextBox()
        Me.tps9 = New System.Windows.Forms.TextBox()
        Me.tpc8 = New System.Windows.Forms.TextBox()
        Me.tps8 = New System.Windows.Forms.TextBox()
        Me.tpc7 = New System.Windows.Forms.TextBox()
        Me.tps7 = New System.Windows.Forms.TextBox()
        Me.tpc6 = New System.Windows.Forms.TextBox()
        Me.tps6 = New System.Windows.Forms.TextBox()
        Me.tpc5 = New System.Windows.Forms.TextBox()
        Me.tps5 = New System.Windows.Forms.TextBox()
        Me.tpc4 = New System.Windows.Forms.TextBox()
        Me.tps4 = New System.Windows.Forms.TextBox()
        Me.tpc3 = New System.Windows.Forms.TextBox()
        Me.tps3 = New System.Windows.Forms.TextBox()
        Me.tpc2 = New System.Windows.Forms.TextBox()
        Me.tps2 = New System.Windows.Forms.TextBox()
        Me.tpc1 = New System.Windows.Forms.TextBox()
        Me.tps1 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.cpc9 = New System.Windows.Forms.TextBox()
        Me.cps9 = New System.Windows.Forms.TextBox()
        Me.cpc8 = New System.Windows.Forms.TextBox()
        Me.cps8 = New System.Windows.Forms.TextBox()
        Me.cpc7 = New System.Windows.Forms.TextBox()
        Me.cps7 = New System.Windows.Forms.TextBox()
        Me.cpc6 = New System.Windows.Forms.TextBox()
        Me.cps6 = New System.Windows.Forms.TextBox()
        Me.cpc5 = New System.Windows.Forms.TextBox()
        Me.cps5 = New System.Windows.Forms.TextBox()
        Me.cpc4 = New System.Windows.Forms.TextBox()
        Me.cps4 = New System.Windows.Forms.TextBox()
        Me.cpc3 = New System.Windows.Forms.TextBox()
        Me.cps3 = New System.Windows.Forms.TextBox()
        Me.cpc2 = New System.Windows.Forms.TextBox()
        Me.cps2 = New System.Windows.Forms.TextBox()
        Me.cpc1 = New System.Windows.Forms.TextBox()
        Me.cps1 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.medida = New System.Windows.Forms.TextBox()
        Me.Unidades = New System.Windows.Forms.RadioButton()
        Me.ltr = New System.Windows.Forms.RadioButton()
        Me.Kg = New System.Windows.Forms.RadioButton()
        Me.cant_ingre = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Ncod = New System.Windows.Forms.TextBox()
        Me.desc = New System.Windows.Forms.TextBox()
        Me.cod = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.pos10 = New System.Windows.Forms.TextBox()
        Me.pos9 = New System.Windows.Forms.TextBox()
        Me.pos8 = New System.Windows.Forms.TextBox()
        Me.pos7 = New System.Windows.Forms.TextBox()
        Me.pos6 = New System.Windows.Forms.TextBox()
        Me.pos5 = New System.Windows.Forms.TextBox()
        Me.pos4 = New System.Windows.Forms.TextBox()
        Me.pos3 = New System.Windows.Forms.TextBox()
        Me.pos2 = New System.Windows.Forms.TextBox()
        Me.POS = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.fam1 = New System.Windows.Forms.ComboBox()
        Me.rf1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Precio.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fabricante
        '
        Me.Fabricante.Location = New System.Drawing.Point(301, 36)
        Me.Fabricante.Name = "Fabricante"
        Me.Fabricante.Size = New System.Drawing.Size(98, 20)
        Me.Fabricante.TabIndex = 158
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(232, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 160
        Me.Label6.Text = "Fabricante:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(664, 501)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(136, 28)
        Me.Button3.TabIndex = 186
        Me.Button3.Text = "Eliminar Articulo"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'pag10
        '
        Me.pag10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag10.Location = New System.Drawing.Point(921, 447)
        Me.pag10.Name = "pag10"
        Me.pag10.Size = New System.Drawing.Size(25, 18)
        Me.pag10.TabIndex = 185
        '
        'pag9
        '
        Me.pag9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag9.Location = New System.Drawing.Point(921, 422)
        Me.pag9.Name = "pag9"
        Me.pag9.Size = New System.Drawing.Size(25, 18)
        Me.pag9.TabIndex = 184
        '
        'pag8
        '
        Me.pag8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag8.Location = New System.Drawing.Point(921, 394)
        Me.pag8.Name = "pag8"
        Me.pag8.Size = New System.Drawing.Size(25, 18)
        Me.pag8.TabIndex = 183
        '
        'pag7
        '
        Me.pag7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag7.Location = New System.Drawing.Point(921, 367)
        Me.pag7.Name = "pag7"
        Me.pag7.Size = New System.Drawing.Size(25, 18)
        Me.pag7.TabIndex = 182
        '
        'pag6
        '
        Me.pag6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag6.Location = New System.Drawing.Point(921, 339)
        Me.pag6.Name = "pag6"
        Me.pag6.Size = New System.Drawing.Size(25, 18)
        Me.pag6.TabIndex = 181
        '
        'pag5
        '
        Me.pag5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag5.Location = New System.Drawing.Point(921, 312)
        Me.pag5.Name = "pag5"
        Me.pag5.Size = New System.Drawing.Size(25, 18)
        Me.pag5.TabIndex = 180
        '
        'pag4
        '
        Me.pag4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag4.Location = New System.Drawing.Point(921, 286)
        Me.pag4.Name = "pag4"
        Me.pag4.Size = New System.Drawing.Size(25, 18)
        Me.pag4.TabIndex = 179
        '
        'pag3
        '
        Me.pag3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag3.Location = New System.Drawing.Point(921, 259)
        Me.pag3.Name = "pag3"
        Me.pag3.Size = New System.Drawing.Size(25, 18)
        Me.pag3.TabIndex = 178
        '
        'pag2
        '
        Me.pag2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pag2.Location = New System.Drawing.Point(921, 232)
        Me.pag2.Name = "pag2"
        Me.pag2.Size = New System.Drawing.Size(25, 18)
        Me.pag2.TabIndex = 177
        '
        'nfam
        '
        Me.nfam.AutoSize = True
        Me.nfam.BackColor = System.Drawing.Color.Transparent
        Me.nfam.ForeColor = System.Drawing.Color.Black
        Me.nfam.Location = New System.Drawing.Point(675, 180)
        Me.nfam.Name = "nfam"
        Me.nfam.Size = New System.Drawing.Size(10, 13)
        Me.nfam.TabIndex = 176
        Me.nfam.Text = "-"
        Me.nfam.Visible = False
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(686, 18)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(91, 13)
        Me.Label72.TabIndex = 175
        Me.Label72.Text = "Codigo de Barras:"
        '
        'codigo_de_barras
        '
        Me.codigo_de_barras.Location = New System.Drawing.Point(689, 36)
        Me.codigo_de_barras.MaxLength = 50
        Me.codigo_de_barras.Name = "codigo_de_barras"
        Me.codigo_de_barras.Size = New System.Drawing.Size(233, 20)
        Me.codigo_de_barras.TabIndex = 174
        '
        's10
        '
        Me.s10.Location = New System.Drawing.Point(832, 447)
        Me.s10.Name = "s10"
        Me.s10.Size = New System.Drawing.Size(83, 21)
        Me.s10.TabIndex = 173
        Me.s10.Text = "Seleccionar"
        Me.s10.UseVisualStyleBackColor = True
        '
        'fam10
        '
        Me.fam10.FormattingEnabled = True
        Me.fam10.Location = New System.Drawing.Point(673, 447)
        Me.fam10.Name = "fam10"
        Me.fam10.Size = New System.Drawing.Size(153, 21)
        Me.fam10.TabIndex = 172
        '
        's9
        '
        Me.s9.Location = New System.Drawing.Point(832, 420)
        Me.s9.Name = "s9"
        Me.s9.Size = New System.Drawing.Size(83, 21)
        Me.s9.TabIndex = 171
        Me.s9.Text = "Seleccionar"
        Me.s9.UseVisualStyleBackColor = True
        '
        's8
        '
        Me.s8.Location = New System.Drawing.Point(832, 393)
        Me.s8.Name = "s8"
        Me.s8.Size = New System.Drawing.Size(83, 21)
        Me.s8.TabIndex = 170
        Me.s8.Text = "Seleccionar"
        Me.s8.UseVisualStyleBackColor = True
        '
        's7
        '
        Me.s7.Location = New System.Drawing.Point(832, 366)
        Me.s7.Name = "s7"
        Me.s7.Size = New System.Drawing.Size(83, 21)
        Me.s7.TabIndex = 169
        Me.s7.Text = "Seleccionar"
        Me.s7.UseVisualStyleBackColor = True
        '
        's6
        '
        Me.s6.Location = New System.Drawing.Point(832, 338)
        Me.s6.Name = "s6"
        Me.s6.Size = New System.Drawing.Size(83, 21)
        Me.s6.TabIndex = 168
        Me.s6.Text = "Seleccionar"
        Me.s6.UseVisualStyleBackColor = True
        '
        's5
        '
        Me.s5.Location = New System.Drawing.Point(832, 311)
        Me.s5.Name = "s5"
        Me.s5.Size = New System.Drawing.Size(83, 21)
        Me.s5.TabIndex = 167
        Me.s5.Text = "Seleccionar"
        Me.s5.UseVisualStyleBackColor = True
        '
        's4
        '
        Me.s4.Location = New System.Drawing.Point(832, 284)
        Me.s4.Name = "s4"
        Me.s4.Size = New System.Drawing.Size(83, 21)
        Me.s4.TabIndex = 166
        Me.s4.Text = "Seleccionar"
        Me.s4.UseVisualStyleBackColor = True
        '
        's3
        '
        Me.s3.Location = New System.Drawing.Point(832, 257)
        Me.s3.Name = "s3"
        Me.s3.Size = New System.Drawing.Size(83, 21)
        Me.s3.TabIndex = 165
        Me.s3.Text = "Seleccionar"
        Me.s3.UseVisualStyleBackColor = True
        '
        's2
        '
        Me.s2.Location = New System.Drawing.Point(832, 230)
        Me.s2.Name = "s2"
        Me.s2.Size = New System.Drawing.Size(83, 21)
        Me.s2.TabIndex = 164
        Me.s2.Text = "Seleccionar"
        Me.s2.UseVisualStyleBackColor = True
        '
        's1
        '
        Me.s1.Location = New System.Drawing.Point(832, 203)
        Me.s1.Name = "s1"
        Me.s1.Size = New System.Drawing.Size(83, 21)
        Me.s1.TabIndex = 163
        Me.s1.Text = "Seleccionar"
        Me.s1.UseVisualStyleBackColor = True
        '
        'fam9
        '
        Me.fam9.FormattingEnabled = True
        Me.fam9.Location = New System.Drawing.Point(673, 420)
        Me.fam9.Name = "fam9"
        Me.fam9.Size = New System.Drawing.Size(153, 21)
        Me.fam9.TabIndex = 162
        '
        'fam8
        '
        Me.fam8.FormattingEnabled = True
        Me.fam8.Location = New System.Drawing.Point(673, 393)
        Me.fam8.Name = "fam8"
        Me.fam8.Size = New System.Drawing.Size(153, 21)
        Me.fam8.TabIndex = 161
        '
        'fam7
        '
        Me.fam7.FormattingEnabled = True
        Me.fam7.Location = New System.Drawing.Point(673, 366)
        Me.fam7.Name = "fam7"
        Me.fam7.Size = New System.Drawing.Size(153, 21)
        Me.fam7.TabIndex = 159
        '
        'fam6
        '
        Me.fam6.FormattingEnabled = True
        Me.fam6.Location = New System.Drawing.Point(673, 338)
        Me.fam6.Name = "fam6"
        Me.fam6.Size = New System.Drawing.Size(153, 21)
        Me.fam6.TabIndex = 157
        '
        'fam5
        '
        Me.fam5.FormattingEnabled = True
        Me.fam5.Location = New System.Drawing.Point(673, 311)
        Me.fam5.Name = "fam5"
        Me.fam5.Size = New System.Drawing.Size(153, 21)
        Me.fam5.TabIndex = 156
        '
        'fam4
        '
        Me.fam4.FormattingEnabled = True
        Me.fam4.Location = New System.Drawing.Point(673, 284)
        Me.fam4.Name = "fam4"
        Me.fam4.Size = New System.Drawing.Size(153, 21)
        Me.fam4.TabIndex = 155
        '
        'fam3
        '
        Me.fam3.FormattingEnabled = True
        Me.fam3.Location = New System.Drawing.Point(673, 257)
        Me.fam3.Name = "fam3"
        Me.fam3.Size = New System.Drawing.Size(153, 21)
        Me.fam3.TabIndex = 154
        '
        'fam2
        '
        Me.fam2.FormattingEnabled = True
        Me.fam2.Location = New System.Drawing.Point(673, 230)
        Me.fam2.Name = "fam2"
        Me.fam2.Size = New System.Drawing.Size(153, 21)
        Me.fam2.TabIndex = 153
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(700, 181)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(42, 13)
        Me.Label73.TabIndex = 151
        Me.Label73.Text = "Familia:"
        '
        'PAG
        '
        Me.PAG.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PAG.Location = New System.Drawing.Point(921, 206)
        Me.PAG.Name = "PAG"
        Me.PAG.Size = New System.Drawing.Size(25, 18)
        Me.PAG.TabIndex = 150
        '
        'nom2
        '
        Me.nom2.AutoSize = True
        Me.nom2.Location = New System.Drawing.Point(56, 154)
        Me.nom2.Name = "nom2"
        Me.nom2.Size = New System.Drawing.Size(16, 13)
        Me.nom2.TabIndex = 149
        Me.nom2.Text = "---"
        Me.nom2.Visible = False
        '
        'imagenred
        '
        Me.imagenred.BackColor = System.Drawing.Color.Transparent
        Me.imagenred.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imagenred.Location = New System.Drawing.Point(474, 123)
        Me.imagenred.Name = "imagenred"
        Me.imagenred.Size = New System.Drawing.Size(50, 50)
        Me.imagenred.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imagenred.TabIndex = 148
        Me.imagenred.TabStop = False
        Me.imagenred.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(859, 501)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 28)
        Me.Button4.TabIndex = 146
        Me.Button4.Text = "Cancelar"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(479, 501)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 28)
        Me.Button6.TabIndex = 145
        Me.Button6.Text = "Guardar Cambios"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(233, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 13)
        Me.Label11.TabIndex = 144
        Me.Label11.Text = "Tipo de IVA"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Precio
        '
        Me.Precio.Controls.Add(Me.TabPage1)
        Me.Precio.Controls.Add(Me.TabPage2)
        Me.Precio.Controls.Add(Me.TabPage3)
        Me.Precio.Controls.Add(Me.TabPage4)
        Me.Precio.Controls.Add(Me.TabPage5)
        Me.Precio.Location = New System.Drawing.Point(8, 181)
        Me.Precio.Name = "Precio"
        Me.Precio.SelectedIndex = 0
        Me.Precio.Size = New System.Drawing.Size(659, 314)
        Me.Precio.TabIndex = 142
        '
        'TabPage1
        '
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
        Me.TabPage1.Size = New System.Drawing.Size(651, 288)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Precio"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(306, 99)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox4.TabIndex = 34
        Me.CheckBox4.Text = "Existe como copa"
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.CheckBox4.Visible = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(306, 76)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox3.TabIndex = 33
        Me.CheckBox3.Text = "Existe como txupito"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(306, 54)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(276, 17)
        Me.CheckBox2.TabIndex = 32
        Me.CheckBox2.Text = "Se Combina y estos son los precio de la combinacion"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(22, 258)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(13, 13)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "9"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(22, 232)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(13, 13)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "8"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(22, 206)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 13)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "7"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(22, 180)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "6"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(22, 154)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "5"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(22, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "4"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(22, 102)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "3"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(22, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "2"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "1"
        '
        'pc9
        '
        Me.pc9.Location = New System.Drawing.Point(206, 255)
        Me.pc9.Name = "pc9"
        Me.pc9.Size = New System.Drawing.Size(50, 20)
        Me.pc9.TabIndex = 22
        Me.pc9.Text = "0"
        '
        'ps9
        '
        Me.ps9.Location = New System.Drawing.Point(105, 255)
        Me.ps9.Name = "ps9"
        Me.ps9.Size = New System.Drawing.Size(50, 20)
        Me.ps9.TabIndex = 21
        Me.ps9.Text = "0"
        '
        'pc8
        '
        Me.pc8.Location = New System.Drawing.Point(206, 229)
        Me.pc8.Name = "pc8"
        Me.pc8.Size = New System.Drawing.Size(50, 20)
        Me.pc8.TabIndex = 20
        Me.pc8.Text = "0"
        '
        'ps8
        '
        Me.ps8.Location = New System.Drawing.Point(105, 229)
        Me.ps8.Name = "ps8"
        Me.ps8.Size = New System.Drawing.Size(50, 20)
        Me.ps8.TabIndex = 19
        Me.ps8.Text = "0"
        '
        'pc7
        '
        Me.pc7.Location = New System.Drawing.Point(206, 203)
        Me.pc7.Name = "pc7"
        Me.pc7.Size = New System.Drawing.Size(50, 20)
        Me.pc7.TabIndex = 18
        Me.pc7.Text = "0"
        '
        'ps7
        '
        Me.ps7.Location = New System.Drawing.Point(105, 203)
        Me.ps7.Name = "ps7"
        Me.ps7.Size = New System.Drawing.Size(50, 20)
        Me.ps7.TabIndex = 17
        Me.ps7.Text = "0"
        '
        'pc6
        '
        Me.pc6.Location = New System.Drawing.Point(206, 177)
        Me.pc6.Name = "pc6"
        Me.pc6.Size = New System.Drawing.Size(50, 20)
        Me.pc6.TabIndex = 16
        Me.pc6.Text = "0"
        '
        'ps6
        '
        Me.ps6.Location = New System.Drawing.Point(105, 177)
        Me.ps6.Name = "ps6"
        Me.ps6.Size = New System.Drawing.Size(50, 20)
        Me.ps6.TabIndex = 15
        Me.ps6.Text = "0"
        '
        'pc5
        '
        Me.pc5.Location = New System.Drawing.Point(206, 151)
        Me.pc5.Name = "pc5"
        Me.pc5.Size = New System.Drawing.Size(50, 20)
        Me.pc5.TabIndex = 14
        Me.pc5.Text = "0"
        '
        'ps5
        '
        Me.ps5.Location = New System.Drawing.Point(105, 151)
        Me.ps5.Name = "ps5"
        Me.ps5.Size = New System.Drawing.Size(50, 20)
        Me.ps5.TabIndex = 13
        Me.ps5.Text = "0"
        '
        'pc4
        '
        Me.pc4.Location = New System.Drawing.Point(206, 125)
        Me.pc4.Name = "pc4"
        Me.pc4.Size = New System.Drawing.Size(50, 20)
        Me.pc4.TabIndex = 12
        Me.pc4.Text = "0"
        '
        'ps4
        '
        Me.ps4.Location = New System.Drawing.Point(105, 125)
        Me.ps4.Name = "ps4"
        Me.ps4.Size = New System.Drawing.Size(50, 20)
        Me.ps4.TabIndex = 11
        Me.ps4.Text = "0"
        '
        'pc3
        '
        Me.pc3.Location = New System.Drawing.Point(206, 99)
        Me.pc3.Name = "pc3"
        Me.pc3.Size = New System.Drawing.Size(50, 20)
        Me.pc3.TabIndex = 10
        Me.pc3.Text = "0"
        '
        'ps3
        '
        Me.ps3.Location = New System.Drawing.Point(105, 99)
        Me.ps3.Name = "ps3"
        Me.ps3.Size = New System.Drawing.Size(50, 20)
        Me.ps3.TabIndex = 9
        Me.ps3.Text = "0"
        '
        'pc2
        '
        Me.pc2.Location = New System.Drawing.Point(206, 73)
        Me.pc2.Name = "pc2"
        Me.pc2.Size = New System.Drawing.Size(50, 20)
        Me.pc2.TabIndex = 8
        Me.pc2.Text = "0"
        '
        'ps2
        '
        Me.ps2.Location = New System.Drawing.Point(105, 73)
        Me.ps2.Name = "ps2"
        Me.ps2.Size = New System.Drawing.Size(50, 20)
        Me.ps2.TabIndex = 7
        Me.ps2.Text = "0"
        '
        'pc1
        '
        Me.pc1.Location = New System.Drawing.Point(206, 47)
        Me.pc1.Name = "pc1"
        Me.pc1.Size = New System.Drawing.Size(50, 20)
        Me.pc1.TabIndex = 6
        Me.pc1.Text = "0"
        '
        'ps1
        '
        Me.ps1.Location = New System.Drawing.Point(105, 47)
        Me.ps1.Name = "ps1"
        Me.ps1.Size = New System.Drawing.Size(50, 20)
        Me.ps1.TabIndex = 5
        Me.ps1.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(190, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Precio Iva Incluido"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(96, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Precio sin IVA"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Tarifa"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.c17)
        Me.TabPage2.Controls.Add(Me.ComboBox13)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.c16)
        Me.TabPage2.Controls.Add(Me.ComboBox14)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.c15)
        Me.TabPage2.Controls.Add(Me.ComboBox15)
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.TabPage2.Controls.Add(Me.c14)
        Me.TabPage2.Controls.Add(Me.ComboBox16)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.c13)
        Me.TabPage2.Controls.Add(Me.ComboBox17)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.c12)
        Me.TabPage2.Controls.Add(Me.ComboBox18)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.c11)
        Me.TabPage2.Controls.Add(Me.ComboBox19)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.c10)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.ComboBox20)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.c9)
        Me.TabPage2.Controls.Add(Me.ComboBox11)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.c8)
        Me.TabPage2.Controls.Add(Me.ComboBox10)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.c7)
        Me.TabPage2.Controls.Add(Me.ComboBox9)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.c6)
        Me.TabPage2.Controls.Add(Me.ComboBox8)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.c5)
        Me.TabPage2.Controls.Add(Me.ComboBox7)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.c4)
        Me.TabPage2.Controls.Add(Me.ComboBox6)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.c3)
        Me.TabPage2.Controls.Add(Me.ComboBox5)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.c2)
        Me.TabPage2.Controls.Add(Me.ComboBox4)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.posicion)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.c1)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.ComboBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(651, 288)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Combina con ..."
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(336, 225)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(19, 13)
        Me.Label43.TabIndex = 63
        Me.Label43.Text = "17"
        '
        'c17
        '
        Me.c17.Location = New System.Drawing.Point(602, 222)
        Me.c17.Name = "c17"
        Me.c17.Size = New System.Drawing.Size(36, 20)
        Me.c17.TabIndex = 62
        '
        'ComboBox13
        '
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(390, 222)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox13.TabIndex = 61
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(336, 198)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(19, 13)
        Me.Label44.TabIndex = 60
        Me.Label44.Text = "16"
        '
        'c16
        '
        Me.c16.Location = New System.Drawing.Point(602, 195)
        Me.c16.Name = "c16"
        Me.c16.Size = New System.Drawing.Size(36, 20)
        Me.c16.TabIndex = 59
        '
        'ComboBox14
        '
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(390, 195)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox14.TabIndex = 58
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(336, 171)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(19, 13)
        Me.Label45.TabIndex = 57
        Me.Label45.Text = "15"
        '
        'c15
        '
        Me.c15.Location = New System.Drawing.Point(602, 168)
        Me.c15.Name = "c15"
        Me.c15.Size = New System.Drawing.Size(36, 20)
        Me.c15.TabIndex = 56
        '
        'ComboBox15
        '
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(390, 168)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox15.TabIndex = 55
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(336, 144)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(19, 13)
        Me.Label46.TabIndex = 54
        Me.Label46.Text = "14"
        '
        'c14
        '
        Me.c14.Location = New System.Drawing.Point(602, 141)
        Me.c14.Name = "c14"
        Me.c14.Size = New System.Drawing.Size(36, 20)
        Me.c14.TabIndex = 53
        '
        'ComboBox16
        '
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(390, 141)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox16.TabIndex = 52
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(336, 117)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(19, 13)
        Me.Label47.TabIndex = 51
        Me.Label47.Text = "13"
        '
        'c13
        '
        Me.c13.Location = New System.Drawing.Point(602, 114)
        Me.c13.Name = "c13"
        Me.c13.Size = New System.Drawing.Size(36, 20)
        Me.c13.TabIndex = 50
        '
        'ComboBox17
        '
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(391, 113)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox17.TabIndex = 49
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(336, 90)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(19, 13)
        Me.Label48.TabIndex = 48
        Me.Label48.Text = "12"
        '
        'c12
        '
        Me.c12.Location = New System.Drawing.Point(602, 87)
        Me.c12.Name = "c12"
        Me.c12.Size = New System.Drawing.Size(36, 20)
        Me.c12.TabIndex = 47
        '
        'ComboBox18
        '
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(391, 87)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox18.TabIndex = 46
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(336, 63)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(19, 13)
        Me.Label49.TabIndex = 45
        Me.Label49.Text = "11"
        '
        'c11
        '
        Me.c11.Location = New System.Drawing.Point(602, 60)
        Me.c11.Name = "c11"
        Me.c11.Size = New System.Drawing.Size(36, 20)
        Me.c11.TabIndex = 44
        '
        'ComboBox19
        '
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(391, 60)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox19.TabIndex = 43
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(336, 36)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(19, 13)
        Me.Label50.TabIndex = 42
        Me.Label50.Text = "10"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(320, 17)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(50, 13)
        Me.Label51.TabIndex = 41
        Me.Label51.Text = "Posicion:"
        '
        'c10
        '
        Me.c10.Location = New System.Drawing.Point(602, 33)
        Me.c10.Name = "c10"
        Me.c10.Size = New System.Drawing.Size(36, 20)
        Me.c10.TabIndex = 40
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(599, 17)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(32, 13)
        Me.Label52.TabIndex = 39
        Me.Label52.Text = "Cant."
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(386, 17)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(63, 13)
        Me.Label53.TabIndex = 38
        Me.Label53.Text = "Ingrediente:"
        '
        'ComboBox20
        '
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(390, 33)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox20.TabIndex = 37
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(22, 252)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(13, 13)
        Me.Label41.TabIndex = 36
        Me.Label41.Text = "9"
        '
        'c9
        '
        Me.c9.Location = New System.Drawing.Point(288, 249)
        Me.c9.Name = "c9"
        Me.c9.Size = New System.Drawing.Size(36, 20)
        Me.c9.TabIndex = 35
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(76, 249)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox11.TabIndex = 34
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(22, 225)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(13, 13)
        Me.Label40.TabIndex = 33
        Me.Label40.Text = "8"
        '
        'c8
        '
        Me.c8.Location = New System.Drawing.Point(288, 222)
        Me.c8.Name = "c8"
        Me.c8.Size = New System.Drawing.Size(36, 20)
        Me.c8.TabIndex = 32
        '
        'ComboBox10
        '
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(76, 222)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox10.TabIndex = 31
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(22, 198)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(13, 13)
        Me.Label39.TabIndex = 30
        Me.Label39.Text = "7"
        '
        'c7
        '
        Me.c7.Location = New System.Drawing.Point(288, 195)
        Me.c7.Name = "c7"
        Me.c7.Size = New System.Drawing.Size(36, 20)
        Me.c7.TabIndex = 29
        '
        'ComboBox9
        '
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(76, 195)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox9.TabIndex = 28
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(22, 171)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 13)
        Me.Label38.TabIndex = 27
        Me.Label38.Text = "6"
        '
        'c6
        '
        Me.c6.Location = New System.Drawing.Point(288, 168)
        Me.c6.Name = "c6"
        Me.c6.Size = New System.Drawing.Size(36, 20)
        Me.c6.TabIndex = 26
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(76, 168)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox8.TabIndex = 25
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(22, 144)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(13, 13)
        Me.Label37.TabIndex = 24
        Me.Label37.Text = "5"
        '
        'c5
        '
        Me.c5.Location = New System.Drawing.Point(288, 141)
        Me.c5.Name = "c5"
        Me.c5.Size = New System.Drawing.Size(36, 20)
        Me.c5.TabIndex = 23
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(76, 141)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox7.TabIndex = 22
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(22, 117)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 13)
        Me.Label36.TabIndex = 21
        Me.Label36.Text = "4"
        '
        'c4
        '
        Me.c4.Location = New System.Drawing.Point(288, 114)
        Me.c4.Name = "c4"
        Me.c4.Size = New System.Drawing.Size(36, 20)
        Me.c4.TabIndex = 20
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(77, 113)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox6.TabIndex = 19
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(22, 90)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(13, 13)
        Me.Label35.TabIndex = 18
        Me.Label35.Text = "3"
        '
        'c3
        '
        Me.c3.Location = New System.Drawing.Point(288, 87)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(36, 20)
        Me.c3.TabIndex = 17
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(77, 87)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox5.TabIndex = 16
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(22, 63)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "2"
        '
        'c2
        '
        Me.c2.Location = New System.Drawing.Point(288, 60)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(36, 20)
        Me.c2.TabIndex = 14
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(77, 60)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox4.TabIndex = 13
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(22, 36)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(13, 13)
        Me.Label33.TabIndex = 12
        Me.Label33.Text = "1"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 13)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "Posicion:"
        '
        'posicion
        '
        Me.posicion.Location = New System.Drawing.Point(391, 256)
        Me.posicion.Name = "posicion"
        Me.posicion.Size = New System.Drawing.Size(60, 20)
        Me.posicion.TabIndex = 10
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(336, 259)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(47, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "Posicion"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(468, 252)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(170, 26)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "Posicion ventana Combinacion"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'c1
        '
        Me.c1.Location = New System.Drawing.Point(288, 33)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(36, 20)
        Me.c1.TabIndex = 7
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(285, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 13)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "Cant."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(72, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 13)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Ingrediente:"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(76, 33)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(206, 21)
        Me.ComboBox3.TabIndex = 4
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
        Me.TabPage3.Size = New System.Drawing.Size(651, 288)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Chupito"
        Me.TabPage3.UseVisualStyleBackColor = True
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
        'tps8
        '
        Me.tps8.Location = New System.Drawing.Point(105, 236)
        Me.tps8.Name = "tps8"
        Me.tps8.Size = New System.Drawing.Size(50, 20)
        Me.tps8.TabIndex = 61
        Me.tps8.Text = "0"
        '
        'tpc7
        '
        Me.tpc7.Location = New System.Drawing.Point(206, 210)
        Me.tpc7.Name = "tpc7"
        Me.tpc7.Size = New System.Drawing.Size(50, 20)
        Me.tpc7.TabIndex = 60
        Me.tpc7.Text = "0"
        '
        'tps7
        '
        Me.tps7.Location = New System.Drawing.Point(105, 210)
        Me.tps7.Name = "tps7"
        Me.tps7.Size = New System.Drawing.Size(50, 20)
        Me.tps7.TabIndex = 59
        Me.tps7.Text = "0"
        '
        'tpc6
        '
        Me.tpc6.Location = New System.Drawing.Point(206, 184)
        Me.tpc6.Name = "tpc6"
        Me.tpc6.Size = New System.Drawing.Size(50, 20)
        Me.tpc6.TabIndex = 58
        Me.tpc6.Text = "0"
        '
        'tps6
        '
        Me.tps6.Location = New System.Drawing.Point(105, 184)
        Me.tps6.Name = "tps6"
        Me.tps6.Size = New System.Drawing.Size(50, 20)
        Me.tps6.TabIndex = 57
        Me.tps6.Text = "0"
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
        'tps2
        '
        Me.tps2.Location = New System.Drawing.Point(105, 80)
        Me.tps2.Name = "tps2"
        Me.tps2.Size = New System.Drawing.Size(50, 20)
        Me.tps2.TabIndex = 49
        Me.tps2.Text = "0"
        '
        'tpc1
        '
        Me.tpc1.Location = New System.Drawing.Point(206, 54)
        Me.tpc1.Name = "tpc1"
        Me.tpc1.Size = New System.Drawing.Size(50, 20)
        Me.tpc1.TabIndex = 48
        Me.tpc1.Text = "0"
        '
        'tps1
        '
        Me.tps1.Location = New System.Drawing.Point(105, 54)
        Me.tps1.Name = "tps1"
        Me.tps1.Size = New System.Drawing.Size(50, 20)
        Me.tps1.TabIndex = 47
        Me.tps1.Text = "0"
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
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(96, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "Precio sin IVA"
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
        Me.TabPage4.Size = New System.Drawing.Size(651, 288)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Copa"
        Me.TabPage4.UseVisualStyleBackColor = True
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
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(22, 161)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(13, 13)
        Me.Label66.TabIndex = 69
        Me.Label66.Text = "5"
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
        'cpc9
        '
        Me.cpc9.Location = New System.Drawing.Point(206, 262)
        Me.cpc9.Name = "cpc9"
        Me.cpc9.Size = New System.Drawing.Size(50, 20)
        Me.cpc9.TabIndex = 64
        Me.cpc9.Text = "0"
        '
        'cps9
        '
        Me.cps9.Location = New System.Drawing.Point(105, 262)
        Me.cps9.Name = "cps9"
        Me.cps9.Size = New System.Drawing.Size(50, 20)
        Me.cps9.TabIndex = 63
        Me.cps9.Text = "0"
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
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.medida)
        Me.TabPage5.Controls.Add(Me.Unidades)
        Me.TabPage5.Controls.Add(Me.ltr)
        Me.TabPage5.Controls.Add(Me.Kg)
        Me.TabPage5.Controls.Add(Me.cant_ingre)
        Me.TabPage5.Controls.Add(Me.Label28)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.ComboBox2)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(651, 288)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Ingrediente / Medidas"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(493, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "Medidas:"
        '
        'medida
        '
        Me.medida.Location = New System.Drawing.Point(499, 38)
        Me.medida.Name = "medida"
        Me.medida.Size = New System.Drawing.Size(73, 20)
        Me.medida.TabIndex = 92
        Me.medida.Text = "1"
        '
        'Unidades
        '
        Me.Unidades.AutoSize = True
        Me.Unidades.Checked = True
        Me.Unidades.Location = New System.Drawing.Point(496, 64)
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
        Me.ltr.Location = New System.Drawing.Point(496, 87)
        Me.ltr.Name = "ltr"
        Me.ltr.Size = New System.Drawing.Size(50, 17)
        Me.ltr.TabIndex = 90
        Me.ltr.Text = "Litros"
        Me.ltr.UseVisualStyleBackColor = True
        '
        'Kg
        '
        Me.Kg.AutoSize = True
        Me.Kg.Location = New System.Drawing.Point(496, 110)
        Me.Kg.Name = "Kg"
        Me.Kg.Size = New System.Drawing.Size(76, 17)
        Me.Kg.TabIndex = 89
        Me.Kg.Text = "Kilogramos"
        Me.Kg.UseVisualStyleBackColor = True
        '
        'cant_ingre
        '
        Me.cant_ingre.Location = New System.Drawing.Point(12, 84)
        Me.cant_ingre.Name = "cant_ingre"
        Me.cant_ingre.Size = New System.Drawing.Size(59, 20)
        Me.cant_ingre.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 68)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(227, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Descuento de stock del Ingrediente por venta:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Ingrediente:"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(15, 44)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(294, 21)
        Me.ComboBox2.TabIndex = 0
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(474, 14)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox1.TabIndex = 141
        Me.CheckBox1.Text = "Activo"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(12, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 139
        Me.Label5.Text = "Ruta Imagen:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 138
        Me.Label4.Text = "Descripcion:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "Codigo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 136
        Me.Label2.Text = "Codigo Interno:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(127, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "---"
        '
        'Ncod
        '
        Me.Ncod.Location = New System.Drawing.Point(110, 36)
        Me.Ncod.Name = "Ncod"
        Me.Ncod.Size = New System.Drawing.Size(77, 20)
        Me.Ncod.TabIndex = 135
        '
        'desc
        '
        Me.desc.Location = New System.Drawing.Point(110, 62)
        Me.desc.MaxLength = 35
        Me.desc.Name = "desc"
        Me.desc.Size = New System.Drawing.Size(289, 20)
        Me.desc.TabIndex = 133
        '
        'cod
        '
        Me.cod.Enabled = False
        Me.cod.Location = New System.Drawing.Point(110, 10)
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(79, 20)
        Me.cod.TabIndex = 132
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(474, 50)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.TabIndex = 131
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 123)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(192, 29)
        Me.Button1.TabIndex = 130
        Me.Button1.Text = "Seleccionar Imagen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'pos10
        '
        Me.pos10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos10.Location = New System.Drawing.Point(952, 447)
        Me.pos10.Name = "pos10"
        Me.pos10.Size = New System.Drawing.Size(25, 18)
        Me.pos10.TabIndex = 196
        '
        'pos9
        '
        Me.pos9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos9.Location = New System.Drawing.Point(952, 422)
        Me.pos9.Name = "pos9"
        Me.pos9.Size = New System.Drawing.Size(25, 18)
        Me.pos9.TabIndex = 195
        '
        'pos8
        '
        Me.pos8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos8.Location = New System.Drawing.Point(952, 394)
        Me.pos8.Name = "pos8"
        Me.pos8.Size = New System.Drawing.Size(25, 18)
        Me.pos8.TabIndex = 194
        '
        'pos7
        '
        Me.pos7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos7.Location = New System.Drawing.Point(952, 367)
        Me.pos7.Name = "pos7"
        Me.pos7.Size = New System.Drawing.Size(25, 18)
        Me.pos7.TabIndex = 193
        '
        'pos6
        '
        Me.pos6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos6.Location = New System.Drawing.Point(952, 339)
        Me.pos6.Name = "pos6"
        Me.pos6.Size = New System.Drawing.Size(25, 18)
        Me.pos6.TabIndex = 192
        '
        'pos5
        '
        Me.pos5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos5.Location = New System.Drawing.Point(952, 312)
        Me.pos5.Name = "pos5"
        Me.pos5.Size = New System.Drawing.Size(25, 18)
        Me.pos5.TabIndex = 191
        '
        'pos4
        '
        Me.pos4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos4.Location = New System.Drawing.Point(952, 286)
        Me.pos4.Name = "pos4"
        Me.pos4.Size = New System.Drawing.Size(25, 18)
        Me.pos4.TabIndex = 190
        '
        'pos3
        '
        Me.pos3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos3.Location = New System.Drawing.Point(952, 259)
        Me.pos3.Name = "pos3"
        Me.pos3.Size = New System.Drawing.Size(25, 18)
        Me.pos3.TabIndex = 189
        '
        'pos2
        '
        Me.pos2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pos2.Location = New System.Drawing.Point(952, 232)
        Me.pos2.Name = "pos2"
        Me.pos2.Size = New System.Drawing.Size(25, 18)
        Me.pos2.TabIndex = 188
        '
        'POS
        '
        Me.POS.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.POS.Location = New System.Drawing.Point(952, 206)
        Me.POS.Name = "POS"
        Me.POS.Size = New System.Drawing.Size(25, 18)
        Me.POS.TabIndex = 187
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'fam1
        '
        Me.fam1.FormattingEnabled = True
        Me.fam1.Location = New System.Drawing.Point(673, 203)
        Me.fam1.Name = "fam1"
        Me.fam1.Size = New System.Drawing.Size(153, 21)
        Me.fam1.TabIndex = 197
        '
        'rf1
        '
        Me.rf1.AutoSize = True
        Me.rf1.Location = New System.Drawing.Point(12, 524)
        Me.rf1.Name = "rf1"
        Me.rf1.Size = New System.Drawing.Size(10, 13)
        Me.rf1.TabIndex = 198
        Me.rf1.Text = "-"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"21", "10", "4", "21", "22", "0", "5"})
        Me.ComboBox1.Location = New System.Drawing.Point(345, 128)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(42, 21)
        Me.ComboBox1.TabIndex = 199
        Me.ComboBox1.Text = "21"
        '
        'mod_Art_cod_bar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(983, 546)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.rf1)
        Me.Controls.Add(Me.fam1)
        Me.Controls.Add(Me.pos10)
        Me.Controls.Add(Me.pos9)
        Me.Controls.Add(Me.pos8)
        Me.Controls.Add(Me.pos7)
        Me.Controls.Add(Me.pos6)
        Me.Controls.Add(Me.pos5)
        Me.Controls.Add(Me.pos4)
        Me.Controls.Add(Me.pos3)
        Me.Controls.Add(Me.pos2)
        Me.Controls.Add(Me.POS)
        Me.Controls.Add(Me.Fabricante)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.pag10)
        Me.Controls.Add(Me.pag9)
        Me.Controls.Add(Me.pag8)
        Me.Controls.Add(Me.pag7)
        Me.Controls.Add(Me.pag6)
        Me.Controls.Add(Me.pag5)
        Me.Controls.Add(Me.pag4)
        Me.Controls.Add(Me.pag3)
        Me.Controls.Add(Me.pag2)
        Me.Controls.Add(Me.nfam)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.codigo_de_barras)
        Me.Controls.Add(Me.s10)
        Me.Controls.Add(Me.fam10)
        Me.Controls.Add(Me.s9)
        Me.Controls.Add(Me.s8)
        Me.Controls.Add(Me.s7)
        Me.Controls.Add(Me.s6)
        Me.Controls.Add(Me.s5)
        Me.Controls.Add(Me.s4)
        Me.Controls.Add(Me.s3)
        Me.Controls.Add(Me.s2)
        Me.Controls.Add(Me.s1)
        Me.Controls.Add(Me.fam9)
        Me.Controls.Add(Me.fam8)
        Me.Controls.Add(Me.fam7)
        Me.Controls.Add(Me.fam6)
        Me.Controls.Add(Me.fam5)
        Me.Controls.Add(Me.fam4)
        Me.Controls.Add(Me.fam3)
        Me.Controls.Add(Me.fam2)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.PAG)
        Me.Controls.Add(Me.nom2)
        Me.Controls.Add(Me.imagenred)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Precio)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Ncod)
        Me.Controls.Add(Me.desc)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "mod_Art_cod_bar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Modificar Articulo por Codigo de Barras"
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
