Partial Class Carta_Virtual
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Carta_Virtual))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.precio_final = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cant_ext = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.precio = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tipooperacion = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.formapago = New System.Windows.Forms.TextBox()
        Me.ps = New System.Windows.Forms.TextBox()
        Me.pic = New System.Windows.Forms.TextBox()
        Me.pc = New System.Windows.Forms.TextBox()
        Me.pis = New System.Windows.Forms.TextBox()
        Me.tps = New System.Windows.Forms.TextBox()
        Me.cpc = New System.Windows.Forms.TextBox()
        Me.tpc = New System.Windows.Forms.TextBox()
        Me.cps = New System.Windows.Forms.TextBox()
        Me.cantpri = New System.Windows.Forms.TextBox()
        Me.cant = New System.Windows.Forms.TextBox()
        Me.fam9 = New System.Windows.Forms.Button()
        Me.fam8 = New System.Windows.Forms.Button()
        Me.fam7 = New System.Windows.Forms.Button()
        Me.fam6 = New System.Windows.Forms.Button()
        Me.fam5 = New System.Windows.Forms.Button()
        Me.fam4 = New System.Windows.Forms.Button()
        Me.fam3 = New System.Windows.Forms.Button()
        Me.fam2 = New System.Windows.Forms.Button()
        Me.sig = New System.Windows.Forms.Button()
        Me.ant = New System.Windows.Forms.Button()
        Me.fam1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Npagfam = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Npagart = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.sigart = New System.Windows.Forms.Button()
        Me.antart = New System.Windows.Forms.Button()
        Me.art9 = New System.Windows.Forms.Button()
        Me.art8 = New System.Windows.Forms.Button()
        Me.art7 = New System.Windows.Forms.Button()
        Me.art6 = New System.Windows.Forms.Button()
        Me.art5 = New System.Windows.Forms.Button()
        Me.art4 = New System.Windows.Forms.Button()
        Me.art3 = New System.Windows.Forms.Button()
        Me.art2 = New System.Windows.Forms.Button()
        Me.art1 = New System.Windows.Forms.Button()
        Me.art19 = New System.Windows.Forms.Button()
        Me.art18 = New System.Windows.Forms.Button()
        Me.art17 = New System.Windows.Forms.Button()
        Me.art16 = New System.Windows.Forms.Button()
        Me.art15 = New System.Windows.Forms.Button()
        Me.art14 = New System.Windows.Forms.Button()
        Me.art13 = New System.Windows.Forms.Button()
        Me.art12 = New System.Windows.Forms.Button()
        Me.art11 = New System.Windows.Forms.Button()
        Me.art10 = New System.Windows.Forms.Button()
        Me.art29 = New System.Windows.Forms.Button()
        Me.art28 = New System.Windows.Forms.Button()
        Me.art27 = New System.Windows.Forms.Button()
        Me.art26 = New System.Windows.Forms.Button()
        Me.art25 = New System.Windows.Forms.Button()
        Me.art24 = New System.Windows.Forms.Button()
        Me.art23 = New System.Windows.Forms.Button()
        Me.art22 = New System.Windows.Forms.Button()
        Me.art21 = New System.Windows.Forms.Button()
        Me.art20 = New System.Windows.Forms.Button()
        Me.art39 = New System.Windows.Forms.Button()
        Me.art38 = New System.Windows.Forms.Button()
        Me.art37 = New System.Windows.Forms.Button()
        Me.art36 = New System.Windows.Forms.Button()
        Me.art35 = New System.Windows.Forms.Button()
        Me.art34 = New System.Windows.Forms.Button()
        Me.art33 = New System.Windows.Forms.Button()
        Me.art32 = New System.Windows.Forms.Button()
        Me.art31 = New System.Windows.Forms.Button()
        Me.art30 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.total = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.aparcar_boton = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.grupo_f9 = New System.Windows.Forms.Label()
        Me.grupo_f8 = New System.Windows.Forms.Label()
        Me.grupo_f7 = New System.Windows.Forms.Label()
        Me.grupo_f6 = New System.Windows.Forms.Label()
        Me.grupo_f5 = New System.Windows.Forms.Label()
        Me.grupo_f4 = New System.Windows.Forms.Label()
        Me.grupo_f3 = New System.Windows.Forms.Label()
        Me.grupo_f2 = New System.Windows.Forms.Label()
        Me.grupo_f1 = New System.Windows.Forms.Label()
        Me.grupo = New System.Windows.Forms.Label()
        Me.imp_pu9 = New System.Windows.Forms.Label()
        Me.imp_pu7 = New System.Windows.Forms.Label()
        Me.imp_pu8 = New System.Windows.Forms.Label()
        Me.imp_pu6 = New System.Windows.Forms.Label()
        Me.imp_pu5 = New System.Windows.Forms.Label()
        Me.imp_pu4 = New System.Windows.Forms.Label()
        Me.imp_pu3 = New System.Windows.Forms.Label()
        Me.imp_pu2 = New System.Windows.Forms.Label()
        Me.imp_pu1 = New System.Windows.Forms.Label()
        Me.t_pu9 = New System.Windows.Forms.Label()
        Me.t_pu7 = New System.Windows.Forms.Label()
        Me.t_pu8 = New System.Windows.Forms.Label()
        Me.t_pu6 = New System.Windows.Forms.Label()
        Me.t_pu5 = New System.Windows.Forms.Label()
        Me.t_pu4 = New System.Windows.Forms.Label()
        Me.t_pu3 = New System.Windows.Forms.Label()
        Me.t_pu2 = New System.Windows.Forms.Label()
        Me.t_pu1 = New System.Windows.Forms.Label()
        Me.Pu = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.idfam9 = New System.Windows.Forms.Label()
        Me.idfam8 = New System.Windows.Forms.Label()
        Me.idfam7 = New System.Windows.Forms.Label()
        Me.idfam6 = New System.Windows.Forms.Label()
        Me.idfam5 = New System.Windows.Forms.Label()
        Me.idfam4 = New System.Windows.Forms.Label()
        Me.idfam3 = New System.Windows.Forms.Label()
        Me.idfam2 = New System.Windows.Forms.Label()
        Me.idfam1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.serv_num = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Nsesion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Nlocal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Ntpv = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TicketN = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Nticket = New System.Windows.Forms.ToolStripStatusLabel()
        Me.vendedor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Nvend = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Ncliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ntarifa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.comedor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.nmesa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.md = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mp = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.no_imprimir_Este_ticket = New System.Windows.Forms.TextBox()
        Me.tel_cli = New System.Windows.Forms.TextBox()
        Me.totfact = New System.Windows.Forms.TextBox()
        Me.obli_factura = New System.Windows.Forms.TextBox()
        Me.tipo_impresora_facturas = New System.Windows.Forms.TextBox()
        Me.impresora_facturas = New System.Windows.Forms.TextBox()
        Me.DNI_CLI = New System.Windows.Forms.TextBox()
        Me.DIRECC_CLI = New System.Windows.Forms.TextBox()
        Me.APEL_CLI = New System.Windows.Forms.TextBox()
        Me.totc = New System.Windows.Forms.TextBox()
        Me.modo_domi = New System.Windows.Forms.TextBox()
        Me.ide_cama = New System.Windows.Forms.TextBox()
        Me.en_invitacion = New System.Windows.Forms.TextBox()
        Me.impr_arqueo_auto = New System.Windows.Forms.TextBox()
        Me.sesion_arqueo = New System.Windows.Forms.TextBox()
        Me.toti = New System.Windows.Forms.TextBox()
        Me.totr = New System.Windows.Forms.TextBox()
        Me.totvh = New System.Windows.Forms.TextBox()
        Me.totvt = New System.Windows.Forms.TextBox()
        Me.totvc = New System.Windows.Forms.TextBox()
        Me.totti = New System.Windows.Forms.TextBox()
        Me.puerto_cajon = New System.Windows.Forms.TextBox()
        Me.n_impre_coci = New System.Windows.Forms.TextBox()
        Me.impri_Auto_tick_coci = New System.Windows.Forms.TextBox()
        Me.tiene_impre_coci = New System.Windows.Forms.TextBox()
        Me.imprimir_Ticket_Aut = New System.Windows.Forms.TextBox()
        Me.tiene_Cajon = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.idart39 = New System.Windows.Forms.Label()
        Me.idart38 = New System.Windows.Forms.Label()
        Me.idart37 = New System.Windows.Forms.Label()
        Me.idart36 = New System.Windows.Forms.Label()
        Me.idart35 = New System.Windows.Forms.Label()
        Me.idart34 = New System.Windows.Forms.Label()
        Me.idart33 = New System.Windows.Forms.Label()
        Me.idart32 = New System.Windows.Forms.Label()
        Me.idart31 = New System.Windows.Forms.Label()
        Me.idart29 = New System.Windows.Forms.Label()
        Me.idart28 = New System.Windows.Forms.Label()
        Me.idart27 = New System.Windows.Forms.Label()
        Me.idart26 = New System.Windows.Forms.Label()
        Me.idart25 = New System.Windows.Forms.Label()
        Me.idart24 = New System.Windows.Forms.Label()
        Me.idart23 = New System.Windows.Forms.Label()
        Me.idart22 = New System.Windows.Forms.Label()
        Me.idart21 = New System.Windows.Forms.Label()
        Me.idart19 = New System.Windows.Forms.Label()
        Me.idart18 = New System.Windows.Forms.Label()
        Me.idart17 = New System.Windows.Forms.Label()
        Me.idart16 = New System.Windows.Forms.Label()
        Me.idart15 = New System.Windows.Forms.Label()
        Me.idart14 = New System.Windows.Forms.Label()
        Me.idart13 = New System.Windows.Forms.Label()
        Me.idart12 = New System.Windows.Forms.Label()
        Me.idart11 = New System.Windows.Forms.Label()
        Me.idart9 = New System.Windows.Forms.Label()
        Me.idart8 = New System.Windows.Forms.Label()
        Me.idart7 = New System.Windows.Forms.Label()
        Me.idart6 = New System.Windows.Forms.Label()
        Me.idart5 = New System.Windows.Forms.Label()
        Me.idart4 = New System.Windows.Forms.Label()
        Me.idart3 = New System.Windows.Forms.Label()
        Me.idart2 = New System.Windows.Forms.Label()
        Me.idart1 = New System.Windows.Forms.Label()
        Me.idart20 = New System.Windows.Forms.Label()
        Me.idart10 = New System.Windows.Forms.Label()
        Me.idart30 = New System.Windows.Forms.Label()
        Me.cantidad = New System.Windows.Forms.Label()
        Me.codcam = New System.Windows.Forms.Label()
        Me.nt = New System.Windows.Forms.TextBox()
        Me.codcli = New System.Windows.Forms.Label()
        Me.ncli = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.pass_metido = New System.Windows.Forms.TextBox()
        Me.activoc = New System.Windows.Forms.TextBox()
        Me.saldo = New System.Windows.Forms.TextBox()
        Me.puntos = New System.Windows.Forms.TextBox()
        Me.ntc = New System.Windows.Forms.TextBox()
        Me.tcli = New System.Windows.Forms.TextBox()
        Me.scli = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.npto = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.precio_final)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button54)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.cant_ext)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.precio)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tipooperacion)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.formapago)
        Me.GroupBox1.Controls.Add(Me.ps)
        Me.GroupBox1.Controls.Add(Me.pic)
        Me.GroupBox1.Controls.Add(Me.pc)
        Me.GroupBox1.Controls.Add(Me.pis)
        Me.GroupBox1.Controls.Add(Me.tps)
        Me.GroupBox1.Controls.Add(Me.cpc)
        Me.GroupBox1.Controls.Add(Me.tpc)
        Me.GroupBox1.Controls.Add(Me.cps)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(699, 505)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Articulo"
        '
        'precio_final
        '
        Me.precio_final.AutoSize = True
        Me.precio_final.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.precio_final.ForeColor = System.Drawing.Color.White
        Me.precio_final.Location = New System.Drawing.Point(101, 333)
        Me.precio_final.Name = "precio_final"
        Me.precio_final.Size = New System.Drawing.Size(49, 24)
        Me.precio_final.TabIndex = 425
        Me.precio_final.Text = "0,00"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(9, 341)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 424
        Me.Label15.Text = "Importe:"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(549, 460)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(143, 39)
        Me.Button6.TabIndex = 423
        Me.Button6.Text = "Atras"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button54.Image = CType(resources.GetObject("Button54.Image"), System.Drawing.Image)
        Me.Button54.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button54.Location = New System.Drawing.Point(70, 425)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(149, 74)
        Me.Button54.TabIndex = 422
        Me.Button54.Text = "Añadir al Pedido"
        Me.Button54.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(160, 363)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 40)
        Me.Button5.TabIndex = 421
        Me.Button5.Text = "+"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(76, 363)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 40)
        Me.Button4.TabIndex = 420
        Me.Button4.Text = "-"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'cant_ext
        '
        Me.cant_ext.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cant_ext.Location = New System.Drawing.Point(118, 370)
        Me.cant_ext.Name = "cant_ext"
        Me.cant_ext.Size = New System.Drawing.Size(40, 29)
        Me.cant_ext.TabIndex = 419
        Me.cant_ext.Text = "1"
        Me.cant_ext.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(9, 378)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 418
        Me.Label14.Text = "Cantidad:"
        '
        'precio
        '
        Me.precio.AutoSize = True
        Me.precio.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.precio.ForeColor = System.Drawing.Color.White
        Me.precio.Location = New System.Drawing.Point(101, 306)
        Me.precio.Name = "precio"
        Me.precio.Size = New System.Drawing.Size(49, 24)
        Me.precio.TabIndex = 417
        Me.precio.Text = "0,00"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(9, 314)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 13)
        Me.Label12.TabIndex = 416
        Me.Label12.Text = "Precio Unidad:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DimGray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(266, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(427, 403)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Descripcion Articulo"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(684, 37)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Nombre Articulo"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tipooperacion
        '
        Me.tipooperacion.Location = New System.Drawing.Point(508, 87)
        Me.tipooperacion.Name = "tipooperacion"
        Me.tipooperacion.Size = New System.Drawing.Size(100, 20)
        Me.tipooperacion.TabIndex = 415
        Me.tipooperacion.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Location = New System.Drawing.Point(10, 49)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(250, 250)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 56
        Me.PictureBox2.TabStop = False
        '
        'formapago
        '
        Me.formapago.Location = New System.Drawing.Point(593, 61)
        Me.formapago.Name = "formapago"
        Me.formapago.Size = New System.Drawing.Size(100, 20)
        Me.formapago.TabIndex = 414
        Me.formapago.Visible = False
        '
        'ps
        '
        Me.ps.Location = New System.Drawing.Point(249, 61)
        Me.ps.Name = "ps"
        Me.ps.Size = New System.Drawing.Size(45, 20)
        Me.ps.TabIndex = 406
        Me.ps.Visible = False
        '
        'pic
        '
        Me.pic.Location = New System.Drawing.Point(401, 92)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(46, 20)
        Me.pic.TabIndex = 413
        Me.pic.Visible = False
        '
        'pc
        '
        Me.pc.Location = New System.Drawing.Point(300, 61)
        Me.pc.Name = "pc"
        Me.pc.Size = New System.Drawing.Size(45, 20)
        Me.pc.TabIndex = 407
        Me.pc.Visible = False
        '
        'pis
        '
        Me.pis.Location = New System.Drawing.Point(336, 92)
        Me.pis.Name = "pis"
        Me.pis.Size = New System.Drawing.Size(46, 20)
        Me.pis.TabIndex = 412
        Me.pis.Visible = False
        '
        'tps
        '
        Me.tps.Location = New System.Drawing.Point(351, 61)
        Me.tps.Name = "tps"
        Me.tps.Size = New System.Drawing.Size(45, 20)
        Me.tps.TabIndex = 408
        Me.tps.Visible = False
        '
        'cpc
        '
        Me.cpc.Location = New System.Drawing.Point(503, 61)
        Me.cpc.Name = "cpc"
        Me.cpc.Size = New System.Drawing.Size(45, 20)
        Me.cpc.TabIndex = 411
        Me.cpc.Visible = False
        '
        'tpc
        '
        Me.tpc.Location = New System.Drawing.Point(401, 61)
        Me.tpc.Name = "tpc"
        Me.tpc.Size = New System.Drawing.Size(45, 20)
        Me.tpc.TabIndex = 409
        Me.tpc.Visible = False
        '
        'cps
        '
        Me.cps.Location = New System.Drawing.Point(452, 61)
        Me.cps.Name = "cps"
        Me.cps.Size = New System.Drawing.Size(45, 20)
        Me.cps.TabIndex = 410
        Me.cps.Visible = False
        '
        'cantpri
        '
        Me.cantpri.Location = New System.Drawing.Point(889, 568)
        Me.cantpri.Name = "cantpri"
        Me.cantpri.Size = New System.Drawing.Size(30, 20)
        Me.cantpri.TabIndex = 417
        Me.cantpri.Text = "1"
        Me.cantpri.Visible = False
        '
        'cant
        '
        Me.cant.Location = New System.Drawing.Point(925, 568)
        Me.cant.Name = "cant"
        Me.cant.Size = New System.Drawing.Size(30, 20)
        Me.cant.TabIndex = 416
        Me.cant.Visible = False
        '
        'fam9
        '
        Me.fam9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam9.Location = New System.Drawing.Point(602, 24)
        Me.fam9.Name = "fam9"
        Me.fam9.Size = New System.Drawing.Size(70, 70)
        Me.fam9.TabIndex = 74
        Me.fam9.Text = "Button56"
        Me.fam9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam9.UseVisualStyleBackColor = True
        '
        'fam8
        '
        Me.fam8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam8.Location = New System.Drawing.Point(532, 24)
        Me.fam8.Name = "fam8"
        Me.fam8.Size = New System.Drawing.Size(70, 70)
        Me.fam8.TabIndex = 73
        Me.fam8.Text = "Button55"
        Me.fam8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam8.UseVisualStyleBackColor = True
        '
        'fam7
        '
        Me.fam7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam7.Location = New System.Drawing.Point(462, 24)
        Me.fam7.Name = "fam7"
        Me.fam7.Size = New System.Drawing.Size(70, 70)
        Me.fam7.TabIndex = 72
        Me.fam7.Text = "Button30"
        Me.fam7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam7.UseVisualStyleBackColor = True
        '
        'fam6
        '
        Me.fam6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam6.Location = New System.Drawing.Point(392, 24)
        Me.fam6.Name = "fam6"
        Me.fam6.Size = New System.Drawing.Size(70, 70)
        Me.fam6.TabIndex = 71
        Me.fam6.Text = "Button21"
        Me.fam6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam6.UseVisualStyleBackColor = True
        '
        'fam5
        '
        Me.fam5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam5.Location = New System.Drawing.Point(322, 24)
        Me.fam5.Name = "fam5"
        Me.fam5.Size = New System.Drawing.Size(70, 70)
        Me.fam5.TabIndex = 70
        Me.fam5.Text = "Button20"
        Me.fam5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam5.UseVisualStyleBackColor = True
        '
        'fam4
        '
        Me.fam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam4.Location = New System.Drawing.Point(252, 24)
        Me.fam4.Name = "fam4"
        Me.fam4.Size = New System.Drawing.Size(70, 70)
        Me.fam4.TabIndex = 69
        Me.fam4.Text = "Button12"
        Me.fam4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam4.UseVisualStyleBackColor = True
        '
        'fam3
        '
        Me.fam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam3.Location = New System.Drawing.Point(182, 24)
        Me.fam3.Name = "fam3"
        Me.fam3.Size = New System.Drawing.Size(70, 70)
        Me.fam3.TabIndex = 68
        Me.fam3.Text = "Button11"
        Me.fam3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam3.UseVisualStyleBackColor = True
        '
        'fam2
        '
        Me.fam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam2.Location = New System.Drawing.Point(112, 24)
        Me.fam2.Name = "fam2"
        Me.fam2.Size = New System.Drawing.Size(70, 70)
        Me.fam2.TabIndex = 67
        Me.fam2.Text = "Button2"
        Me.fam2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam2.UseVisualStyleBackColor = True
        '
        'sig
        '
        Me.sig.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sig.Image = CType(resources.GetObject("sig.Image"), System.Drawing.Image)
        Me.sig.Location = New System.Drawing.Point(672, 24)
        Me.sig.Name = "sig"
        Me.sig.Size = New System.Drawing.Size(35, 70)
        Me.sig.TabIndex = 66
        Me.sig.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sig.UseVisualStyleBackColor = True
        '
        'ant
        '
        Me.ant.Enabled = False
        Me.ant.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ant.Image = CType(resources.GetObject("ant.Image"), System.Drawing.Image)
        Me.ant.Location = New System.Drawing.Point(7, 24)
        Me.ant.Name = "ant"
        Me.ant.Size = New System.Drawing.Size(35, 70)
        Me.ant.TabIndex = 65
        Me.ant.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ant.UseVisualStyleBackColor = True
        '
        'fam1
        '
        Me.fam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam1.Location = New System.Drawing.Point(42, 24)
        Me.fam1.Name = "fam1"
        Me.fam1.Size = New System.Drawing.Size(70, 70)
        Me.fam1.TabIndex = 64
        Me.fam1.Text = "Button2"
        Me.fam1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(8, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(618, 20)
        Me.TextBox1.TabIndex = 75
        Me.TextBox1.Text = "Familias"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Npagfam
        '
        Me.Npagfam.Location = New System.Drawing.Point(678, 3)
        Me.Npagfam.Name = "Npagfam"
        Me.Npagfam.Size = New System.Drawing.Size(25, 20)
        Me.Npagfam.TabIndex = 110
        Me.Npagfam.Text = "1"
        Me.Npagfam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(632, 3)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(40, 20)
        Me.TextBox6.TabIndex = 109
        Me.TextBox6.Text = "Pag"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Npagart
        '
        Me.Npagart.Location = New System.Drawing.Point(678, 97)
        Me.Npagart.Name = "Npagart"
        Me.Npagart.Size = New System.Drawing.Size(25, 20)
        Me.Npagart.TabIndex = 113
        Me.Npagart.Text = "1"
        Me.Npagart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(632, 97)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(40, 20)
        Me.TextBox5.TabIndex = 112
        Me.TextBox5.Text = "Pag"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(7, 97)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(619, 20)
        Me.TextBox2.TabIndex = 111
        Me.TextBox2.Text = "Articulos"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sigart
        '
        Me.sigart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sigart.Image = CType(resources.GetObject("sigart.Image"), System.Drawing.Image)
        Me.sigart.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.sigart.Location = New System.Drawing.Point(96, 491)
        Me.sigart.Name = "sigart"
        Me.sigart.Size = New System.Drawing.Size(85, 38)
        Me.sigart.TabIndex = 124
        Me.sigart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.sigart.UseVisualStyleBackColor = True
        '
        'antart
        '
        Me.antart.Enabled = False
        Me.antart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.antart.Image = CType(resources.GetObject("antart.Image"), System.Drawing.Image)
        Me.antart.Location = New System.Drawing.Point(7, 491)
        Me.antart.Name = "antart"
        Me.antart.Size = New System.Drawing.Size(85, 38)
        Me.antart.TabIndex = 123
        Me.antart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.antart.UseVisualStyleBackColor = True
        '
        'art9
        '
        Me.art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art9.Location = New System.Drawing.Point(7, 450)
        Me.art9.Name = "art9"
        Me.art9.Size = New System.Drawing.Size(174, 38)
        Me.art9.TabIndex = 122
        Me.art9.Text = "Button3"
        Me.art9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art9.UseVisualStyleBackColor = True
        Me.art9.Visible = False
        '
        'art8
        '
        Me.art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art8.Location = New System.Drawing.Point(7, 409)
        Me.art8.Name = "art8"
        Me.art8.Size = New System.Drawing.Size(174, 38)
        Me.art8.TabIndex = 121
        Me.art8.Text = "Button4"
        Me.art8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art8.UseVisualStyleBackColor = True
        Me.art8.Visible = False
        '
        'art7
        '
        Me.art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art7.Location = New System.Drawing.Point(7, 368)
        Me.art7.Name = "art7"
        Me.art7.Size = New System.Drawing.Size(174, 38)
        Me.art7.TabIndex = 120
        Me.art7.Text = "Button5"
        Me.art7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art7.UseVisualStyleBackColor = True
        Me.art7.Visible = False
        '
        'art6
        '
        Me.art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art6.Location = New System.Drawing.Point(8, 327)
        Me.art6.Name = "art6"
        Me.art6.Size = New System.Drawing.Size(174, 38)
        Me.art6.TabIndex = 119
        Me.art6.Text = "Button6"
        Me.art6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art6.UseVisualStyleBackColor = True
        Me.art6.Visible = False
        '
        'art5
        '
        Me.art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art5.Location = New System.Drawing.Point(7, 287)
        Me.art5.Name = "art5"
        Me.art5.Size = New System.Drawing.Size(174, 38)
        Me.art5.TabIndex = 118
        Me.art5.Text = "Button7"
        Me.art5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art5.UseVisualStyleBackColor = True
        Me.art5.Visible = False
        '
        'art4
        '
        Me.art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art4.Location = New System.Drawing.Point(7, 246)
        Me.art4.Name = "art4"
        Me.art4.Size = New System.Drawing.Size(174, 38)
        Me.art4.TabIndex = 117
        Me.art4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art4.UseVisualStyleBackColor = True
        Me.art4.Visible = False
        '
        'art3
        '
        Me.art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art3.Location = New System.Drawing.Point(7, 205)
        Me.art3.Name = "art3"
        Me.art3.Size = New System.Drawing.Size(174, 38)
        Me.art3.TabIndex = 116
        Me.art3.Text = "Button9"
        Me.art3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art3.UseVisualStyleBackColor = True
        Me.art3.Visible = False
        '
        'art2
        '
        Me.art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art2.Location = New System.Drawing.Point(8, 164)
        Me.art2.Name = "art2"
        Me.art2.Size = New System.Drawing.Size(174, 38)
        Me.art2.TabIndex = 115
        Me.art2.Text = "Button10"
        Me.art2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art2.UseVisualStyleBackColor = True
        Me.art2.Visible = False
        '
        'art1
        '
        Me.art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art1.Location = New System.Drawing.Point(8, 123)
        Me.art1.Name = "art1"
        Me.art1.Size = New System.Drawing.Size(174, 38)
        Me.art1.TabIndex = 114
        Me.art1.Text = "Button2"
        Me.art1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art1.UseVisualStyleBackColor = True
        Me.art1.Visible = False
        '
        'art19
        '
        Me.art19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art19.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art19.Location = New System.Drawing.Point(182, 491)
        Me.art19.Name = "art19"
        Me.art19.Size = New System.Drawing.Size(174, 38)
        Me.art19.TabIndex = 134
        Me.art19.Text = "Button65"
        Me.art19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art19.UseVisualStyleBackColor = True
        Me.art19.Visible = False
        '
        'art18
        '
        Me.art18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art18.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art18.Location = New System.Drawing.Point(182, 450)
        Me.art18.Name = "art18"
        Me.art18.Size = New System.Drawing.Size(174, 38)
        Me.art18.TabIndex = 133
        Me.art18.Text = "Button14"
        Me.art18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art18.UseVisualStyleBackColor = True
        Me.art18.Visible = False
        '
        'art17
        '
        Me.art17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art17.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art17.Location = New System.Drawing.Point(183, 409)
        Me.art17.Name = "art17"
        Me.art17.Size = New System.Drawing.Size(174, 38)
        Me.art17.TabIndex = 132
        Me.art17.Text = "Button15"
        Me.art17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art17.UseVisualStyleBackColor = True
        Me.art17.Visible = False
        '
        'art16
        '
        Me.art16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art16.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art16.Location = New System.Drawing.Point(182, 368)
        Me.art16.Name = "art16"
        Me.art16.Size = New System.Drawing.Size(174, 38)
        Me.art16.TabIndex = 131
        Me.art16.Text = "Button16"
        Me.art16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art16.UseVisualStyleBackColor = True
        Me.art16.Visible = False
        '
        'art15
        '
        Me.art15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art15.Location = New System.Drawing.Point(182, 327)
        Me.art15.Name = "art15"
        Me.art15.Size = New System.Drawing.Size(174, 38)
        Me.art15.TabIndex = 130
        Me.art15.Text = "Button17"
        Me.art15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art15.UseVisualStyleBackColor = True
        Me.art15.Visible = False
        '
        'art14
        '
        Me.art14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art14.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art14.Location = New System.Drawing.Point(182, 287)
        Me.art14.Name = "art14"
        Me.art14.Size = New System.Drawing.Size(174, 38)
        Me.art14.TabIndex = 129
        Me.art14.Text = "Button18"
        Me.art14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art14.UseVisualStyleBackColor = True
        Me.art14.Visible = False
        '
        'art13
        '
        Me.art13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art13.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art13.Location = New System.Drawing.Point(182, 246)
        Me.art13.Name = "art13"
        Me.art13.Size = New System.Drawing.Size(174, 38)
        Me.art13.TabIndex = 128
        Me.art13.Text = "Button19"
        Me.art13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art13.UseVisualStyleBackColor = True
        Me.art13.Visible = False
        '
        'art12
        '
        Me.art12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art12.Location = New System.Drawing.Point(183, 205)
        Me.art12.Name = "art12"
        Me.art12.Size = New System.Drawing.Size(174, 38)
        Me.art12.TabIndex = 127
        Me.art12.Text = "Button22"
        Me.art12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art12.UseVisualStyleBackColor = True
        Me.art12.Visible = False
        '
        'art11
        '
        Me.art11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art11.Location = New System.Drawing.Point(183, 164)
        Me.art11.Name = "art11"
        Me.art11.Size = New System.Drawing.Size(174, 38)
        Me.art11.TabIndex = 126
        Me.art11.Text = "Button23"
        Me.art11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art11.UseVisualStyleBackColor = True
        Me.art11.Visible = False
        '
        'art10
        '
        Me.art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art10.Location = New System.Drawing.Point(183, 123)
        Me.art10.Name = "art10"
        Me.art10.Size = New System.Drawing.Size(174, 38)
        Me.art10.TabIndex = 125
        Me.art10.Text = "Button2"
        Me.art10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art10.UseVisualStyleBackColor = True
        Me.art10.Visible = False
        '
        'art29
        '
        Me.art29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art29.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art29.Location = New System.Drawing.Point(358, 491)
        Me.art29.Name = "art29"
        Me.art29.Size = New System.Drawing.Size(174, 38)
        Me.art29.TabIndex = 144
        Me.art29.Text = "Button64"
        Me.art29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art29.UseVisualStyleBackColor = True
        Me.art29.Visible = False
        '
        'art28
        '
        Me.art28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art28.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art28.Location = New System.Drawing.Point(358, 450)
        Me.art28.Name = "art28"
        Me.art28.Size = New System.Drawing.Size(174, 38)
        Me.art28.TabIndex = 143
        Me.art28.Text = "Button25"
        Me.art28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art28.UseVisualStyleBackColor = True
        Me.art28.Visible = False
        '
        'art27
        '
        Me.art27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art27.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art27.Location = New System.Drawing.Point(358, 409)
        Me.art27.Name = "art27"
        Me.art27.Size = New System.Drawing.Size(174, 38)
        Me.art27.TabIndex = 142
        Me.art27.Text = "Button26"
        Me.art27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art27.UseVisualStyleBackColor = True
        Me.art27.Visible = False
        '
        'art26
        '
        Me.art26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art26.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art26.Location = New System.Drawing.Point(358, 368)
        Me.art26.Name = "art26"
        Me.art26.Size = New System.Drawing.Size(174, 38)
        Me.art26.TabIndex = 141
        Me.art26.Text = "Button27"
        Me.art26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art26.UseVisualStyleBackColor = True
        Me.art26.Visible = False
        '
        'art25
        '
        Me.art25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art25.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art25.Location = New System.Drawing.Point(358, 327)
        Me.art25.Name = "art25"
        Me.art25.Size = New System.Drawing.Size(174, 38)
        Me.art25.TabIndex = 140
        Me.art25.Text = "Button28"
        Me.art25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art25.UseVisualStyleBackColor = True
        Me.art25.Visible = False
        '
        'art24
        '
        Me.art24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art24.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art24.Location = New System.Drawing.Point(358, 287)
        Me.art24.Name = "art24"
        Me.art24.Size = New System.Drawing.Size(174, 38)
        Me.art24.TabIndex = 139
        Me.art24.Text = "Button29"
        Me.art24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art24.UseVisualStyleBackColor = True
        Me.art24.Visible = False
        '
        'art23
        '
        Me.art23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art23.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art23.Location = New System.Drawing.Point(358, 246)
        Me.art23.Name = "art23"
        Me.art23.Size = New System.Drawing.Size(174, 38)
        Me.art23.TabIndex = 138
        Me.art23.Text = "Button31"
        Me.art23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art23.UseVisualStyleBackColor = True
        Me.art23.Visible = False
        '
        'art22
        '
        Me.art22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art22.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art22.Location = New System.Drawing.Point(358, 205)
        Me.art22.Name = "art22"
        Me.art22.Size = New System.Drawing.Size(174, 38)
        Me.art22.TabIndex = 137
        Me.art22.Text = "Button32"
        Me.art22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art22.UseVisualStyleBackColor = True
        Me.art22.Visible = False
        '
        'art21
        '
        Me.art21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art21.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art21.Location = New System.Drawing.Point(358, 164)
        Me.art21.Name = "art21"
        Me.art21.Size = New System.Drawing.Size(174, 38)
        Me.art21.TabIndex = 136
        Me.art21.Text = "Button33"
        Me.art21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art21.UseVisualStyleBackColor = True
        Me.art21.Visible = False
        '
        'art20
        '
        Me.art20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art20.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art20.Location = New System.Drawing.Point(358, 123)
        Me.art20.Name = "art20"
        Me.art20.Size = New System.Drawing.Size(174, 38)
        Me.art20.TabIndex = 135
        Me.art20.Text = "Button2"
        Me.art20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art20.UseVisualStyleBackColor = True
        Me.art20.Visible = False
        '
        'art39
        '
        Me.art39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art39.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art39.Location = New System.Drawing.Point(533, 491)
        Me.art39.Name = "art39"
        Me.art39.Size = New System.Drawing.Size(174, 38)
        Me.art39.TabIndex = 154
        Me.art39.Text = "Button63"
        Me.art39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art39.UseVisualStyleBackColor = True
        Me.art39.Visible = False
        '
        'art38
        '
        Me.art38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art38.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art38.Location = New System.Drawing.Point(532, 450)
        Me.art38.Name = "art38"
        Me.art38.Size = New System.Drawing.Size(174, 38)
        Me.art38.TabIndex = 153
        Me.art38.Text = "Button35"
        Me.art38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art38.UseVisualStyleBackColor = True
        Me.art38.Visible = False
        '
        'art37
        '
        Me.art37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art37.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art37.Location = New System.Drawing.Point(533, 409)
        Me.art37.Name = "art37"
        Me.art37.Size = New System.Drawing.Size(174, 38)
        Me.art37.TabIndex = 152
        Me.art37.Text = "Button36"
        Me.art37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art37.UseVisualStyleBackColor = True
        Me.art37.Visible = False
        '
        'art36
        '
        Me.art36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art36.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art36.Location = New System.Drawing.Point(532, 368)
        Me.art36.Name = "art36"
        Me.art36.Size = New System.Drawing.Size(174, 38)
        Me.art36.TabIndex = 151
        Me.art36.Text = "Button37"
        Me.art36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art36.UseVisualStyleBackColor = True
        Me.art36.Visible = False
        '
        'art35
        '
        Me.art35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art35.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art35.Location = New System.Drawing.Point(532, 327)
        Me.art35.Name = "art35"
        Me.art35.Size = New System.Drawing.Size(174, 38)
        Me.art35.TabIndex = 150
        Me.art35.Text = "Button57"
        Me.art35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art35.UseVisualStyleBackColor = True
        Me.art35.Visible = False
        '
        'art34
        '
        Me.art34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art34.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art34.Location = New System.Drawing.Point(533, 287)
        Me.art34.Name = "art34"
        Me.art34.Size = New System.Drawing.Size(174, 38)
        Me.art34.TabIndex = 149
        Me.art34.Text = "Button58"
        Me.art34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art34.UseVisualStyleBackColor = True
        Me.art34.Visible = False
        '
        'art33
        '
        Me.art33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art33.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art33.Location = New System.Drawing.Point(532, 246)
        Me.art33.Name = "art33"
        Me.art33.Size = New System.Drawing.Size(174, 38)
        Me.art33.TabIndex = 148
        Me.art33.Text = "Button59"
        Me.art33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art33.UseVisualStyleBackColor = True
        Me.art33.Visible = False
        '
        'art32
        '
        Me.art32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art32.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art32.Location = New System.Drawing.Point(532, 205)
        Me.art32.Name = "art32"
        Me.art32.Size = New System.Drawing.Size(174, 38)
        Me.art32.TabIndex = 147
        Me.art32.Text = "Button60"
        Me.art32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art32.UseVisualStyleBackColor = True
        Me.art32.Visible = False
        '
        'art31
        '
        Me.art31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art31.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art31.Location = New System.Drawing.Point(533, 164)
        Me.art31.Name = "art31"
        Me.art31.Size = New System.Drawing.Size(174, 38)
        Me.art31.TabIndex = 146
        Me.art31.Text = "Button61"
        Me.art31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art31.UseVisualStyleBackColor = True
        Me.art31.Visible = False
        '
        'art30
        '
        Me.art30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art30.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.art30.Location = New System.Drawing.Point(532, 123)
        Me.art30.Name = "art30"
        Me.art30.Size = New System.Drawing.Size(174, 38)
        Me.art30.TabIndex = 145
        Me.art30.Text = "Button2"
        Me.art30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.art30.UseVisualStyleBackColor = True
        Me.art30.Visible = False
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Location = New System.Drawing.Point(713, 123)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(290, 307)
        Me.DataGridView1.TabIndex = 175
        '
        'total
        '
        Me.total.BackColor = System.Drawing.Color.Transparent
        Me.total.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total.ForeColor = System.Drawing.Color.White
        Me.total.Location = New System.Drawing.Point(860, 465)
        Me.total.Name = "total"
        Me.total.Size = New System.Drawing.Size(143, 39)
        Me.total.TabIndex = 178
        Me.total.Text = "0,00"
        Me.total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.Location = New System.Drawing.Point(714, 459)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 70)
        Me.Button2.TabIndex = 179
        Me.Button2.Text = "Borrar Linea"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'aparcar_boton
        '
        Me.aparcar_boton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aparcar_boton.Image = CType(resources.GetObject("aparcar_boton.Image"), System.Drawing.Image)
        Me.aparcar_boton.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.aparcar_boton.Location = New System.Drawing.Point(787, 459)
        Me.aparcar_boton.Name = "aparcar_boton"
        Me.aparcar_boton.Size = New System.Drawing.Size(70, 70)
        Me.aparcar_boton.TabIndex = 180
        Me.aparcar_boton.Text = "Finalizar Pedido"
        Me.aparcar_boton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.aparcar_boton.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Enabled = False
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button22.Location = New System.Drawing.Point(787, 24)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(70, 70)
        Me.Button22.TabIndex = 219
        Me.Button22.Text = " Cliente"
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Enabled = False
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button14.Location = New System.Drawing.Point(714, 24)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(70, 70)
        Me.Button14.TabIndex = 218
        Me.Button14.Text = "Mesas"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.Location = New System.Drawing.Point(860, 24)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 70)
        Me.Button7.TabIndex = 217
        Me.Button7.Text = "Camarero"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(713, 97)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(290, 20)
        Me.TextBox4.TabIndex = 220
        Me.TextBox4.Text = "Articulos del Ticket"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(713, 3)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(290, 20)
        Me.TextBox3.TabIndex = 221
        Me.TextBox3.Text = "Operaciones Avanzadas"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.Location = New System.Drawing.Point(933, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 70)
        Me.Button1.TabIndex = 222
        Me.Button1.Text = "Salir"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(714, 436)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(143, 20)
        Me.TextBox7.TabIndex = 223
        Me.TextBox7.Text = "Operaciones Cliente"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(860, 436)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(143, 20)
        Me.TextBox8.TabIndex = 224
        Me.TextBox8.Text = "Importe Pedido"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button3
        '
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.Location = New System.Drawing.Point(7, 533)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 42)
        Me.Button3.TabIndex = 225
        Me.Button3.Text = "Bloqueo"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'grupo_f9
        '
        Me.grupo_f9.AutoSize = True
        Me.grupo_f9.Location = New System.Drawing.Point(615, 6)
        Me.grupo_f9.Name = "grupo_f9"
        Me.grupo_f9.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f9.TabIndex = 317
        Me.grupo_f9.Text = "0"
        Me.grupo_f9.Visible = False
        '
        'grupo_f8
        '
        Me.grupo_f8.AutoSize = True
        Me.grupo_f8.Location = New System.Drawing.Point(543, 6)
        Me.grupo_f8.Name = "grupo_f8"
        Me.grupo_f8.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f8.TabIndex = 316
        Me.grupo_f8.Text = "0"
        Me.grupo_f8.Visible = False
        '
        'grupo_f7
        '
        Me.grupo_f7.AutoSize = True
        Me.grupo_f7.Location = New System.Drawing.Point(467, 5)
        Me.grupo_f7.Name = "grupo_f7"
        Me.grupo_f7.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f7.TabIndex = 315
        Me.grupo_f7.Text = "0"
        Me.grupo_f7.Visible = False
        '
        'grupo_f6
        '
        Me.grupo_f6.AutoSize = True
        Me.grupo_f6.Location = New System.Drawing.Point(390, 6)
        Me.grupo_f6.Name = "grupo_f6"
        Me.grupo_f6.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f6.TabIndex = 314
        Me.grupo_f6.Text = "0"
        Me.grupo_f6.Visible = False
        '
        'grupo_f5
        '
        Me.grupo_f5.AutoSize = True
        Me.grupo_f5.Location = New System.Drawing.Point(312, 6)
        Me.grupo_f5.Name = "grupo_f5"
        Me.grupo_f5.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f5.TabIndex = 313
        Me.grupo_f5.Text = "0"
        Me.grupo_f5.Visible = False
        '
        'grupo_f4
        '
        Me.grupo_f4.AutoSize = True
        Me.grupo_f4.Location = New System.Drawing.Point(230, 5)
        Me.grupo_f4.Name = "grupo_f4"
        Me.grupo_f4.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f4.TabIndex = 312
        Me.grupo_f4.Text = "0"
        Me.grupo_f4.Visible = False
        '
        'grupo_f3
        '
        Me.grupo_f3.AutoSize = True
        Me.grupo_f3.Location = New System.Drawing.Point(161, 6)
        Me.grupo_f3.Name = "grupo_f3"
        Me.grupo_f3.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f3.TabIndex = 311
        Me.grupo_f3.Text = "0"
        Me.grupo_f3.Visible = False
        '
        'grupo_f2
        '
        Me.grupo_f2.AutoSize = True
        Me.grupo_f2.Location = New System.Drawing.Point(81, 5)
        Me.grupo_f2.Name = "grupo_f2"
        Me.grupo_f2.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f2.TabIndex = 310
        Me.grupo_f2.Text = "0"
        Me.grupo_f2.Visible = False
        '
        'grupo_f1
        '
        Me.grupo_f1.AutoSize = True
        Me.grupo_f1.Location = New System.Drawing.Point(37, 6)
        Me.grupo_f1.Name = "grupo_f1"
        Me.grupo_f1.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f1.TabIndex = 309
        Me.grupo_f1.Text = "0"
        Me.grupo_f1.Visible = False
        '
        'grupo
        '
        Me.grupo.AutoSize = True
        Me.grupo.BackColor = System.Drawing.Color.White
        Me.grupo.Location = New System.Drawing.Point(13, 6)
        Me.grupo.Name = "grupo"
        Me.grupo.Size = New System.Drawing.Size(13, 13)
        Me.grupo.TabIndex = 308
        Me.grupo.Text = "0"
        '
        'imp_pu9
        '
        Me.imp_pu9.AutoSize = True
        Me.imp_pu9.Location = New System.Drawing.Point(614, 85)
        Me.imp_pu9.Name = "imp_pu9"
        Me.imp_pu9.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu9.TabIndex = 307
        Me.imp_pu9.Text = "Label4"
        Me.imp_pu9.Visible = False
        '
        'imp_pu7
        '
        Me.imp_pu7.AutoSize = True
        Me.imp_pu7.Location = New System.Drawing.Point(460, 85)
        Me.imp_pu7.Name = "imp_pu7"
        Me.imp_pu7.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu7.TabIndex = 306
        Me.imp_pu7.Text = "Label4"
        Me.imp_pu7.Visible = False
        '
        'imp_pu8
        '
        Me.imp_pu8.AutoSize = True
        Me.imp_pu8.Location = New System.Drawing.Point(538, 85)
        Me.imp_pu8.Name = "imp_pu8"
        Me.imp_pu8.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu8.TabIndex = 305
        Me.imp_pu8.Text = "Label4"
        Me.imp_pu8.Visible = False
        '
        'imp_pu6
        '
        Me.imp_pu6.AutoSize = True
        Me.imp_pu6.Location = New System.Drawing.Point(390, 85)
        Me.imp_pu6.Name = "imp_pu6"
        Me.imp_pu6.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu6.TabIndex = 304
        Me.imp_pu6.Text = "Label4"
        Me.imp_pu6.Visible = False
        '
        'imp_pu5
        '
        Me.imp_pu5.AutoSize = True
        Me.imp_pu5.Location = New System.Drawing.Point(312, 85)
        Me.imp_pu5.Name = "imp_pu5"
        Me.imp_pu5.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu5.TabIndex = 303
        Me.imp_pu5.Text = "Label4"
        Me.imp_pu5.Visible = False
        '
        'imp_pu4
        '
        Me.imp_pu4.AutoSize = True
        Me.imp_pu4.Location = New System.Drawing.Point(234, 85)
        Me.imp_pu4.Name = "imp_pu4"
        Me.imp_pu4.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu4.TabIndex = 302
        Me.imp_pu4.Text = "Label4"
        Me.imp_pu4.Visible = False
        '
        'imp_pu3
        '
        Me.imp_pu3.AutoSize = True
        Me.imp_pu3.Location = New System.Drawing.Point(154, 85)
        Me.imp_pu3.Name = "imp_pu3"
        Me.imp_pu3.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu3.TabIndex = 301
        Me.imp_pu3.Text = "Label4"
        Me.imp_pu3.Visible = False
        '
        'imp_pu2
        '
        Me.imp_pu2.AutoSize = True
        Me.imp_pu2.Location = New System.Drawing.Point(80, 85)
        Me.imp_pu2.Name = "imp_pu2"
        Me.imp_pu2.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu2.TabIndex = 300
        Me.imp_pu2.Text = "Label4"
        Me.imp_pu2.Visible = False
        '
        'imp_pu1
        '
        Me.imp_pu1.AutoSize = True
        Me.imp_pu1.Location = New System.Drawing.Point(11, 85)
        Me.imp_pu1.Name = "imp_pu1"
        Me.imp_pu1.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu1.TabIndex = 299
        Me.imp_pu1.Text = "Label4"
        Me.imp_pu1.Visible = False
        '
        't_pu9
        '
        Me.t_pu9.AutoSize = True
        Me.t_pu9.Location = New System.Drawing.Point(615, 58)
        Me.t_pu9.Name = "t_pu9"
        Me.t_pu9.Size = New System.Drawing.Size(39, 13)
        Me.t_pu9.TabIndex = 298
        Me.t_pu9.Text = "Label4"
        Me.t_pu9.Visible = False
        '
        't_pu7
        '
        Me.t_pu7.AutoSize = True
        Me.t_pu7.Location = New System.Drawing.Point(461, 58)
        Me.t_pu7.Name = "t_pu7"
        Me.t_pu7.Size = New System.Drawing.Size(39, 13)
        Me.t_pu7.TabIndex = 297
        Me.t_pu7.Text = "Label4"
        Me.t_pu7.Visible = False
        '
        't_pu8
        '
        Me.t_pu8.AutoSize = True
        Me.t_pu8.Location = New System.Drawing.Point(539, 58)
        Me.t_pu8.Name = "t_pu8"
        Me.t_pu8.Size = New System.Drawing.Size(39, 13)
        Me.t_pu8.TabIndex = 296
        Me.t_pu8.Text = "Label4"
        Me.t_pu8.Visible = False
        '
        't_pu6
        '
        Me.t_pu6.AutoSize = True
        Me.t_pu6.Location = New System.Drawing.Point(391, 58)
        Me.t_pu6.Name = "t_pu6"
        Me.t_pu6.Size = New System.Drawing.Size(39, 13)
        Me.t_pu6.TabIndex = 295
        Me.t_pu6.Text = "Label4"
        Me.t_pu6.Visible = False
        '
        't_pu5
        '
        Me.t_pu5.AutoSize = True
        Me.t_pu5.Location = New System.Drawing.Point(313, 58)
        Me.t_pu5.Name = "t_pu5"
        Me.t_pu5.Size = New System.Drawing.Size(39, 13)
        Me.t_pu5.TabIndex = 294
        Me.t_pu5.Text = "Label4"
        Me.t_pu5.Visible = False
        '
        't_pu4
        '
        Me.t_pu4.AutoSize = True
        Me.t_pu4.Location = New System.Drawing.Point(235, 58)
        Me.t_pu4.Name = "t_pu4"
        Me.t_pu4.Size = New System.Drawing.Size(39, 13)
        Me.t_pu4.TabIndex = 293
        Me.t_pu4.Text = "Label4"
        Me.t_pu4.Visible = False
        '
        't_pu3
        '
        Me.t_pu3.AutoSize = True
        Me.t_pu3.Location = New System.Drawing.Point(155, 58)
        Me.t_pu3.Name = "t_pu3"
        Me.t_pu3.Size = New System.Drawing.Size(39, 13)
        Me.t_pu3.TabIndex = 292
        Me.t_pu3.Text = "Label4"
        Me.t_pu3.Visible = False
        '
        't_pu2
        '
        Me.t_pu2.AutoSize = True
        Me.t_pu2.Location = New System.Drawing.Point(81, 58)
        Me.t_pu2.Name = "t_pu2"
        Me.t_pu2.Size = New System.Drawing.Size(39, 13)
        Me.t_pu2.TabIndex = 291
        Me.t_pu2.Text = "Label4"
        Me.t_pu2.Visible = False
        '
        't_pu1
        '
        Me.t_pu1.AutoSize = True
        Me.t_pu1.Location = New System.Drawing.Point(12, 58)
        Me.t_pu1.Name = "t_pu1"
        Me.t_pu1.Size = New System.Drawing.Size(39, 13)
        Me.t_pu1.TabIndex = 290
        Me.t_pu1.Text = "Label4"
        Me.t_pu1.Visible = False
        '
        'Pu
        '
        Me.Pu.AutoSize = True
        Me.Pu.BackColor = System.Drawing.Color.White
        Me.Pu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pu.ForeColor = System.Drawing.Color.DarkRed
        Me.Pu.Location = New System.Drawing.Point(543, 6)
        Me.Pu.Name = "Pu"
        Me.Pu.Size = New System.Drawing.Size(80, 13)
        Me.Pu.TabIndex = 289
        Me.Pu.Text = "Precio Unico"
        Me.Pu.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(633, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 337
        Me.Label3.Text = "0"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(561, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 336
        Me.Label4.Text = "0"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(485, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 335
        Me.Label5.Text = "0"
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(408, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 334
        Me.Label6.Text = "0"
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(330, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 333
        Me.Label7.Text = "0"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(248, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 332
        Me.Label8.Text = "0"
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(179, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 331
        Me.Label9.Text = "0"
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(99, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 330
        Me.Label10.Text = "0"
        Me.Label10.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(55, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 329
        Me.Label11.Text = "0"
        Me.Label11.Visible = False
        '
        'idfam9
        '
        Me.idfam9.AutoSize = True
        Me.idfam9.Location = New System.Drawing.Point(596, 7)
        Me.idfam9.Name = "idfam9"
        Me.idfam9.Size = New System.Drawing.Size(0, 13)
        Me.idfam9.TabIndex = 326
        '
        'idfam8
        '
        Me.idfam8.AutoSize = True
        Me.idfam8.Location = New System.Drawing.Point(539, 6)
        Me.idfam8.Name = "idfam8"
        Me.idfam8.Size = New System.Drawing.Size(0, 13)
        Me.idfam8.TabIndex = 325
        '
        'idfam7
        '
        Me.idfam7.AutoSize = True
        Me.idfam7.Location = New System.Drawing.Point(479, 7)
        Me.idfam7.Name = "idfam7"
        Me.idfam7.Size = New System.Drawing.Size(0, 13)
        Me.idfam7.TabIndex = 324
        '
        'idfam6
        '
        Me.idfam6.AutoSize = True
        Me.idfam6.Location = New System.Drawing.Point(409, 6)
        Me.idfam6.Name = "idfam6"
        Me.idfam6.Size = New System.Drawing.Size(0, 13)
        Me.idfam6.TabIndex = 323
        '
        'idfam5
        '
        Me.idfam5.AutoSize = True
        Me.idfam5.Location = New System.Drawing.Point(345, 7)
        Me.idfam5.Name = "idfam5"
        Me.idfam5.Size = New System.Drawing.Size(0, 13)
        Me.idfam5.TabIndex = 322
        '
        'idfam4
        '
        Me.idfam4.AutoSize = True
        Me.idfam4.Location = New System.Drawing.Point(248, 7)
        Me.idfam4.Name = "idfam4"
        Me.idfam4.Size = New System.Drawing.Size(0, 13)
        Me.idfam4.TabIndex = 321
        '
        'idfam3
        '
        Me.idfam3.AutoSize = True
        Me.idfam3.Location = New System.Drawing.Point(173, 6)
        Me.idfam3.Name = "idfam3"
        Me.idfam3.Size = New System.Drawing.Size(0, 13)
        Me.idfam3.TabIndex = 320
        '
        'idfam2
        '
        Me.idfam2.AutoSize = True
        Me.idfam2.Location = New System.Drawing.Point(99, 6)
        Me.idfam2.Name = "idfam2"
        Me.idfam2.Size = New System.Drawing.Size(0, 13)
        Me.idfam2.TabIndex = 319
        '
        'idfam1
        '
        Me.idfam1.AutoSize = True
        Me.idfam1.Location = New System.Drawing.Point(21, 7)
        Me.idfam1.Name = "idfam1"
        Me.idfam1.Size = New System.Drawing.Size(0, 13)
        Me.idfam1.TabIndex = 318
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.serv_num, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel4, Me.Nsesion, Me.ToolStripStatusLabel7, Me.Nlocal, Me.ToolStripStatusLabel5, Me.Ntpv, Me.TicketN, Me.Nticket, Me.vendedor, Me.Nvend, Me.cliente, Me.Ncliente, Me.ToolStripStatusLabel6, Me.ntarifa, Me.ToolStripStatusLabel9, Me.comedor, Me.ToolStripStatusLabel2, Me.nmesa, Me.md, Me.mp, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 578)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 22)
        Me.StatusStrip1.TabIndex = 338
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'serv_num
        '
        Me.serv_num.BackColor = System.Drawing.Color.ForestGreen
        Me.serv_num.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.serv_num.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.serv_num.Name = "serv_num"
        Me.serv_num.Size = New System.Drawing.Size(93, 17)
        Me.serv_num.Text = "Servidor Principal"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(115, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(53, 17)
        Me.ToolStripStatusLabel4.Text = "Sesion Nº"
        '
        'Nsesion
        '
        Me.Nsesion.BackColor = System.Drawing.Color.Transparent
        Me.Nsesion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nsesion.Name = "Nsesion"
        Me.Nsesion.Size = New System.Drawing.Size(23, 17)
        Me.Nsesion.Text = "---"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(46, 17)
        Me.ToolStripStatusLabel7.Text = "Local Nº"
        '
        'Nlocal
        '
        Me.Nlocal.BackColor = System.Drawing.Color.Transparent
        Me.Nlocal.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nlocal.Name = "Nlocal"
        Me.Nlocal.Size = New System.Drawing.Size(23, 17)
        Me.Nlocal.Text = "---"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(40, 17)
        Me.ToolStripStatusLabel5.Text = "TPV Nº"
        '
        'Ntpv
        '
        Me.Ntpv.BackColor = System.Drawing.Color.Transparent
        Me.Ntpv.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Ntpv.Name = "Ntpv"
        Me.Ntpv.Size = New System.Drawing.Size(23, 17)
        Me.Ntpv.Text = "---"
        '
        'TicketN
        '
        Me.TicketN.BackColor = System.Drawing.Color.Transparent
        Me.TicketN.Name = "TicketN"
        Me.TicketN.Size = New System.Drawing.Size(50, 17)
        Me.TicketN.Text = "Ticket Nº"
        '
        'Nticket
        '
        Me.Nticket.BackColor = System.Drawing.Color.Transparent
        Me.Nticket.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nticket.Name = "Nticket"
        Me.Nticket.Size = New System.Drawing.Size(27, 17)
        Me.Nticket.Text = "----"
        '
        'vendedor
        '
        Me.vendedor.BackColor = System.Drawing.Color.Transparent
        Me.vendedor.Name = "vendedor"
        Me.vendedor.Size = New System.Drawing.Size(53, 17)
        Me.vendedor.Text = "Vendedor"
        '
        'Nvend
        '
        Me.Nvend.BackColor = System.Drawing.Color.Transparent
        Me.Nvend.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nvend.Name = "Nvend"
        Me.Nvend.Size = New System.Drawing.Size(27, 17)
        Me.Nvend.Text = "----"
        '
        'cliente
        '
        Me.cliente.BackColor = System.Drawing.Color.Transparent
        Me.cliente.Name = "cliente"
        Me.cliente.Size = New System.Drawing.Size(40, 17)
        Me.cliente.Text = "Cliente"
        '
        'Ncliente
        '
        Me.Ncliente.BackColor = System.Drawing.Color.Transparent
        Me.Ncliente.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Ncliente.Name = "Ncliente"
        Me.Ncliente.Size = New System.Drawing.Size(27, 17)
        Me.Ncliente.Text = "----"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(35, 17)
        Me.ToolStripStatusLabel6.Text = "Tarifa"
        '
        'ntarifa
        '
        Me.ntarifa.BackColor = System.Drawing.Color.Transparent
        Me.ntarifa.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ntarifa.Name = "ntarifa"
        Me.ntarifa.Size = New System.Drawing.Size(17, 17)
        Me.ntarifa.Text = "1"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.AccessibleDescription = "Comedor"
        Me.ToolStripStatusLabel9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel9.Text = "Comedor"
        '
        'comedor
        '
        Me.comedor.BackColor = System.Drawing.Color.Transparent
        Me.comedor.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.comedor.Name = "comedor"
        Me.comedor.Size = New System.Drawing.Size(17, 17)
        Me.comedor.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(32, 17)
        Me.ToolStripStatusLabel2.Text = "Mesa"
        '
        'nmesa
        '
        Me.nmesa.BackColor = System.Drawing.Color.Transparent
        Me.nmesa.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.nmesa.Name = "nmesa"
        Me.nmesa.Size = New System.Drawing.Size(17, 17)
        Me.nmesa.Text = "0"
        '
        'md
        '
        Me.md.BackColor = System.Drawing.Color.Red
        Me.md.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.md.ForeColor = System.Drawing.Color.White
        Me.md.Name = "md"
        Me.md.Size = New System.Drawing.Size(26, 17)
        Me.md.Text = "MD"
        Me.md.Visible = False
        '
        'mp
        '
        Me.mp.ActiveLinkColor = System.Drawing.Color.Black
        Me.mp.BackColor = System.Drawing.Color.Green
        Me.mp.ForeColor = System.Drawing.Color.White
        Me.mp.Name = "mp"
        Me.mp.Size = New System.Drawing.Size(21, 17)
        Me.mp.Text = "MP"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(143, 17)
        Me.ToolStripStatusLabel3.Text = "Velnenix Biometria © 2011"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(19, 17)
        Me.ToolStripStatusLabel8.Text = "ST"
        Me.ToolStripStatusLabel8.Visible = False
        '
        'no_imprimir_Este_ticket
        '
        Me.no_imprimir_Este_ticket.Location = New System.Drawing.Point(1007, 346)
        Me.no_imprimir_Este_ticket.Name = "no_imprimir_Este_ticket"
        Me.no_imprimir_Este_ticket.Size = New System.Drawing.Size(18, 20)
        Me.no_imprimir_Este_ticket.TabIndex = 365
        Me.no_imprimir_Este_ticket.Text = "0"
        Me.no_imprimir_Este_ticket.Visible = False
        '
        'tel_cli
        '
        Me.tel_cli.Location = New System.Drawing.Point(1008, -8)
        Me.tel_cli.Name = "tel_cli"
        Me.tel_cli.Size = New System.Drawing.Size(20, 20)
        Me.tel_cli.TabIndex = 364
        Me.tel_cli.Visible = False
        '
        'totfact
        '
        Me.totfact.Location = New System.Drawing.Point(1010, 16)
        Me.totfact.Name = "totfact"
        Me.totfact.Size = New System.Drawing.Size(18, 20)
        Me.totfact.TabIndex = 363
        Me.totfact.Visible = False
        '
        'obli_factura
        '
        Me.obli_factura.Location = New System.Drawing.Point(1010, 37)
        Me.obli_factura.Name = "obli_factura"
        Me.obli_factura.Size = New System.Drawing.Size(18, 20)
        Me.obli_factura.TabIndex = 362
        Me.obli_factura.Visible = False
        '
        'tipo_impresora_facturas
        '
        Me.tipo_impresora_facturas.Location = New System.Drawing.Point(1008, 59)
        Me.tipo_impresora_facturas.Name = "tipo_impresora_facturas"
        Me.tipo_impresora_facturas.Size = New System.Drawing.Size(18, 20)
        Me.tipo_impresora_facturas.TabIndex = 361
        Me.tipo_impresora_facturas.Visible = False
        '
        'impresora_facturas
        '
        Me.impresora_facturas.Location = New System.Drawing.Point(1017, 579)
        Me.impresora_facturas.Name = "impresora_facturas"
        Me.impresora_facturas.Size = New System.Drawing.Size(18, 20)
        Me.impresora_facturas.TabIndex = 360
        Me.impresora_facturas.Visible = False
        '
        'DNI_CLI
        '
        Me.DNI_CLI.Location = New System.Drawing.Point(1018, 555)
        Me.DNI_CLI.Name = "DNI_CLI"
        Me.DNI_CLI.Size = New System.Drawing.Size(18, 20)
        Me.DNI_CLI.TabIndex = 359
        Me.DNI_CLI.Visible = False
        '
        'DIRECC_CLI
        '
        Me.DIRECC_CLI.Location = New System.Drawing.Point(1016, 532)
        Me.DIRECC_CLI.Name = "DIRECC_CLI"
        Me.DIRECC_CLI.Size = New System.Drawing.Size(20, 20)
        Me.DIRECC_CLI.TabIndex = 358
        Me.DIRECC_CLI.Visible = False
        '
        'APEL_CLI
        '
        Me.APEL_CLI.Location = New System.Drawing.Point(1018, 506)
        Me.APEL_CLI.Name = "APEL_CLI"
        Me.APEL_CLI.Size = New System.Drawing.Size(18, 20)
        Me.APEL_CLI.TabIndex = 357
        Me.APEL_CLI.Visible = False
        '
        'totc
        '
        Me.totc.Location = New System.Drawing.Point(1007, 81)
        Me.totc.Name = "totc"
        Me.totc.Size = New System.Drawing.Size(18, 20)
        Me.totc.TabIndex = 356
        Me.totc.Visible = False
        '
        'modo_domi
        '
        Me.modo_domi.Location = New System.Drawing.Point(1008, 99)
        Me.modo_domi.Name = "modo_domi"
        Me.modo_domi.Size = New System.Drawing.Size(18, 20)
        Me.modo_domi.TabIndex = 355
        Me.modo_domi.Text = "0"
        Me.modo_domi.Visible = False
        '
        'ide_cama
        '
        Me.ide_cama.Location = New System.Drawing.Point(1007, 123)
        Me.ide_cama.Name = "ide_cama"
        Me.ide_cama.Size = New System.Drawing.Size(18, 20)
        Me.ide_cama.TabIndex = 354
        Me.ide_cama.Visible = False
        '
        'en_invitacion
        '
        Me.en_invitacion.Location = New System.Drawing.Point(1008, 149)
        Me.en_invitacion.Name = "en_invitacion"
        Me.en_invitacion.Size = New System.Drawing.Size(18, 20)
        Me.en_invitacion.TabIndex = 353
        Me.en_invitacion.Visible = False
        '
        'impr_arqueo_auto
        '
        Me.impr_arqueo_auto.Location = New System.Drawing.Point(1007, 170)
        Me.impr_arqueo_auto.Name = "impr_arqueo_auto"
        Me.impr_arqueo_auto.Size = New System.Drawing.Size(18, 20)
        Me.impr_arqueo_auto.TabIndex = 352
        Me.impr_arqueo_auto.Visible = False
        '
        'sesion_arqueo
        '
        Me.sesion_arqueo.Location = New System.Drawing.Point(1008, 336)
        Me.sesion_arqueo.Name = "sesion_arqueo"
        Me.sesion_arqueo.Size = New System.Drawing.Size(18, 20)
        Me.sesion_arqueo.TabIndex = 351
        Me.sesion_arqueo.Visible = False
        '
        'toti
        '
        Me.toti.Location = New System.Drawing.Point(1009, 313)
        Me.toti.Name = "toti"
        Me.toti.Size = New System.Drawing.Size(18, 20)
        Me.toti.TabIndex = 350
        Me.toti.Visible = False
        '
        'totr
        '
        Me.totr.Location = New System.Drawing.Point(1007, 290)
        Me.totr.Name = "totr"
        Me.totr.Size = New System.Drawing.Size(20, 20)
        Me.totr.TabIndex = 349
        Me.totr.Visible = False
        '
        'totvh
        '
        Me.totvh.Location = New System.Drawing.Point(1009, 264)
        Me.totvh.Name = "totvh"
        Me.totvh.Size = New System.Drawing.Size(18, 20)
        Me.totvh.TabIndex = 348
        Me.totvh.Visible = False
        '
        'totvt
        '
        Me.totvt.Location = New System.Drawing.Point(1008, 241)
        Me.totvt.Name = "totvt"
        Me.totvt.Size = New System.Drawing.Size(18, 20)
        Me.totvt.TabIndex = 347
        Me.totvt.Visible = False
        '
        'totvc
        '
        Me.totvc.Location = New System.Drawing.Point(1008, 218)
        Me.totvc.Name = "totvc"
        Me.totvc.Size = New System.Drawing.Size(18, 20)
        Me.totvc.TabIndex = 346
        Me.totvc.Visible = False
        '
        'totti
        '
        Me.totti.Location = New System.Drawing.Point(1008, 196)
        Me.totti.Name = "totti"
        Me.totti.Size = New System.Drawing.Size(18, 20)
        Me.totti.TabIndex = 345
        Me.totti.Visible = False
        '
        'puerto_cajon
        '
        Me.puerto_cajon.Location = New System.Drawing.Point(1018, 479)
        Me.puerto_cajon.Name = "puerto_cajon"
        Me.puerto_cajon.Size = New System.Drawing.Size(18, 20)
        Me.puerto_cajon.TabIndex = 344
        Me.puerto_cajon.Visible = False
        '
        'n_impre_coci
        '
        Me.n_impre_coci.Location = New System.Drawing.Point(1016, 456)
        Me.n_impre_coci.Name = "n_impre_coci"
        Me.n_impre_coci.Size = New System.Drawing.Size(20, 20)
        Me.n_impre_coci.TabIndex = 343
        Me.n_impre_coci.Visible = False
        '
        'impri_Auto_tick_coci
        '
        Me.impri_Auto_tick_coci.Location = New System.Drawing.Point(1018, 430)
        Me.impri_Auto_tick_coci.Name = "impri_Auto_tick_coci"
        Me.impri_Auto_tick_coci.Size = New System.Drawing.Size(18, 20)
        Me.impri_Auto_tick_coci.TabIndex = 342
        Me.impri_Auto_tick_coci.Visible = False
        '
        'tiene_impre_coci
        '
        Me.tiene_impre_coci.Location = New System.Drawing.Point(1017, 407)
        Me.tiene_impre_coci.Name = "tiene_impre_coci"
        Me.tiene_impre_coci.Size = New System.Drawing.Size(18, 20)
        Me.tiene_impre_coci.TabIndex = 341
        Me.tiene_impre_coci.Visible = False
        '
        'imprimir_Ticket_Aut
        '
        Me.imprimir_Ticket_Aut.Location = New System.Drawing.Point(1017, 384)
        Me.imprimir_Ticket_Aut.Name = "imprimir_Ticket_Aut"
        Me.imprimir_Ticket_Aut.Size = New System.Drawing.Size(18, 20)
        Me.imprimir_Ticket_Aut.TabIndex = 340
        Me.imprimir_Ticket_Aut.Visible = False
        '
        'tiene_Cajon
        '
        Me.tiene_Cajon.Location = New System.Drawing.Point(1017, 362)
        Me.tiene_Cajon.Name = "tiene_Cajon"
        Me.tiene_Cajon.Size = New System.Drawing.Size(18, 20)
        Me.tiene_Cajon.TabIndex = 339
        Me.tiene_Cajon.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(998, 506)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 42)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 366
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'idart39
        '
        Me.idart39.AutoSize = True
        Me.idart39.Location = New System.Drawing.Point(637, 394)
        Me.idart39.Name = "idart39"
        Me.idart39.Size = New System.Drawing.Size(45, 13)
        Me.idart39.TabIndex = 401
        Me.idart39.Text = "Label31"
        Me.idart39.Visible = False
        '
        'idart38
        '
        Me.idart38.AutoSize = True
        Me.idart38.Location = New System.Drawing.Point(556, 394)
        Me.idart38.Name = "idart38"
        Me.idart38.Size = New System.Drawing.Size(45, 13)
        Me.idart38.TabIndex = 400
        Me.idart38.Text = "Label32"
        Me.idart38.Visible = False
        '
        'idart37
        '
        Me.idart37.AutoSize = True
        Me.idart37.Location = New System.Drawing.Point(478, 394)
        Me.idart37.Name = "idart37"
        Me.idart37.Size = New System.Drawing.Size(45, 13)
        Me.idart37.TabIndex = 399
        Me.idart37.Text = "Label33"
        Me.idart37.Visible = False
        '
        'idart36
        '
        Me.idart36.AutoSize = True
        Me.idart36.Location = New System.Drawing.Point(400, 391)
        Me.idart36.Name = "idart36"
        Me.idart36.Size = New System.Drawing.Size(45, 13)
        Me.idart36.TabIndex = 398
        Me.idart36.Text = "Label34"
        Me.idart36.Visible = False
        '
        'idart35
        '
        Me.idart35.AutoSize = True
        Me.idart35.Location = New System.Drawing.Point(330, 391)
        Me.idart35.Name = "idart35"
        Me.idart35.Size = New System.Drawing.Size(45, 13)
        Me.idart35.TabIndex = 397
        Me.idart35.Text = "Label35"
        Me.idart35.Visible = False
        '
        'idart34
        '
        Me.idart34.AutoSize = True
        Me.idart34.Location = New System.Drawing.Point(249, 391)
        Me.idart34.Name = "idart34"
        Me.idart34.Size = New System.Drawing.Size(45, 13)
        Me.idart34.TabIndex = 396
        Me.idart34.Text = "Label36"
        Me.idart34.Visible = False
        '
        'idart33
        '
        Me.idart33.AutoSize = True
        Me.idart33.Location = New System.Drawing.Point(169, 394)
        Me.idart33.Name = "idart33"
        Me.idart33.Size = New System.Drawing.Size(45, 13)
        Me.idart33.TabIndex = 395
        Me.idart33.Text = "Label37"
        Me.idart33.Visible = False
        '
        'idart32
        '
        Me.idart32.AutoSize = True
        Me.idart32.Location = New System.Drawing.Point(94, 394)
        Me.idart32.Name = "idart32"
        Me.idart32.Size = New System.Drawing.Size(45, 13)
        Me.idart32.TabIndex = 394
        Me.idart32.Text = "Label38"
        Me.idart32.Visible = False
        '
        'idart31
        '
        Me.idart31.AutoSize = True
        Me.idart31.Location = New System.Drawing.Point(20, 394)
        Me.idart31.Name = "idart31"
        Me.idart31.Size = New System.Drawing.Size(45, 13)
        Me.idart31.TabIndex = 393
        Me.idart31.Text = "Label39"
        Me.idart31.Visible = False
        '
        'idart29
        '
        Me.idart29.AutoSize = True
        Me.idart29.Location = New System.Drawing.Point(637, 319)
        Me.idart29.Name = "idart29"
        Me.idart29.Size = New System.Drawing.Size(45, 13)
        Me.idart29.TabIndex = 392
        Me.idart29.Text = "Label21"
        Me.idart29.Visible = False
        '
        'idart28
        '
        Me.idart28.AutoSize = True
        Me.idart28.Location = New System.Drawing.Point(556, 319)
        Me.idart28.Name = "idart28"
        Me.idart28.Size = New System.Drawing.Size(45, 13)
        Me.idart28.TabIndex = 391
        Me.idart28.Text = "Label22"
        Me.idart28.Visible = False
        '
        'idart27
        '
        Me.idart27.AutoSize = True
        Me.idart27.Location = New System.Drawing.Point(478, 319)
        Me.idart27.Name = "idart27"
        Me.idart27.Size = New System.Drawing.Size(45, 13)
        Me.idart27.TabIndex = 390
        Me.idart27.Text = "Label23"
        Me.idart27.Visible = False
        '
        'idart26
        '
        Me.idart26.AutoSize = True
        Me.idart26.Location = New System.Drawing.Point(400, 316)
        Me.idart26.Name = "idart26"
        Me.idart26.Size = New System.Drawing.Size(45, 13)
        Me.idart26.TabIndex = 389
        Me.idart26.Text = "Label24"
        Me.idart26.Visible = False
        '
        'idart25
        '
        Me.idart25.AutoSize = True
        Me.idart25.Location = New System.Drawing.Point(330, 316)
        Me.idart25.Name = "idart25"
        Me.idart25.Size = New System.Drawing.Size(45, 13)
        Me.idart25.TabIndex = 388
        Me.idart25.Text = "Label25"
        Me.idart25.Visible = False
        '
        'idart24
        '
        Me.idart24.AutoSize = True
        Me.idart24.Location = New System.Drawing.Point(249, 316)
        Me.idart24.Name = "idart24"
        Me.idart24.Size = New System.Drawing.Size(45, 13)
        Me.idart24.TabIndex = 387
        Me.idart24.Text = "Label26"
        Me.idart24.Visible = False
        '
        'idart23
        '
        Me.idart23.AutoSize = True
        Me.idart23.Location = New System.Drawing.Point(169, 319)
        Me.idart23.Name = "idart23"
        Me.idart23.Size = New System.Drawing.Size(45, 13)
        Me.idart23.TabIndex = 386
        Me.idart23.Text = "Label27"
        Me.idart23.Visible = False
        '
        'idart22
        '
        Me.idart22.AutoSize = True
        Me.idart22.Location = New System.Drawing.Point(94, 319)
        Me.idart22.Name = "idart22"
        Me.idart22.Size = New System.Drawing.Size(45, 13)
        Me.idart22.TabIndex = 385
        Me.idart22.Text = "Label28"
        Me.idart22.Visible = False
        '
        'idart21
        '
        Me.idart21.AutoSize = True
        Me.idart21.Location = New System.Drawing.Point(20, 319)
        Me.idart21.Name = "idart21"
        Me.idart21.Size = New System.Drawing.Size(45, 13)
        Me.idart21.TabIndex = 384
        Me.idart21.Text = "Label29"
        Me.idart21.Visible = False
        '
        'idart19
        '
        Me.idart19.AutoSize = True
        Me.idart19.Location = New System.Drawing.Point(637, 244)
        Me.idart19.Name = "idart19"
        Me.idart19.Size = New System.Drawing.Size(45, 13)
        Me.idart19.TabIndex = 383
        Me.idart19.Text = "Label11"
        Me.idart19.Visible = False
        '
        'idart18
        '
        Me.idart18.AutoSize = True
        Me.idart18.Location = New System.Drawing.Point(556, 244)
        Me.idart18.Name = "idart18"
        Me.idart18.Size = New System.Drawing.Size(45, 13)
        Me.idart18.TabIndex = 382
        Me.idart18.Text = "Label12"
        Me.idart18.Visible = False
        '
        'idart17
        '
        Me.idart17.AutoSize = True
        Me.idart17.Location = New System.Drawing.Point(478, 244)
        Me.idart17.Name = "idart17"
        Me.idart17.Size = New System.Drawing.Size(45, 13)
        Me.idart17.TabIndex = 381
        Me.idart17.Text = "Label13"
        Me.idart17.Visible = False
        '
        'idart16
        '
        Me.idart16.AutoSize = True
        Me.idart16.Location = New System.Drawing.Point(400, 241)
        Me.idart16.Name = "idart16"
        Me.idart16.Size = New System.Drawing.Size(45, 13)
        Me.idart16.TabIndex = 380
        Me.idart16.Text = "Label14"
        Me.idart16.Visible = False
        '
        'idart15
        '
        Me.idart15.AutoSize = True
        Me.idart15.Location = New System.Drawing.Point(330, 241)
        Me.idart15.Name = "idart15"
        Me.idart15.Size = New System.Drawing.Size(45, 13)
        Me.idart15.TabIndex = 379
        Me.idart15.Text = "Label15"
        Me.idart15.Visible = False
        '
        'idart14
        '
        Me.idart14.AutoSize = True
        Me.idart14.Location = New System.Drawing.Point(281, 241)
        Me.idart14.Name = "idart14"
        Me.idart14.Size = New System.Drawing.Size(45, 13)
        Me.idart14.TabIndex = 378
        Me.idart14.Text = "Label16"
        Me.idart14.Visible = False
        '
        'idart13
        '
        Me.idart13.AutoSize = True
        Me.idart13.Location = New System.Drawing.Point(169, 244)
        Me.idart13.Name = "idart13"
        Me.idart13.Size = New System.Drawing.Size(45, 13)
        Me.idart13.TabIndex = 377
        Me.idart13.Text = "Label17"
        Me.idart13.Visible = False
        '
        'idart12
        '
        Me.idart12.AutoSize = True
        Me.idart12.Location = New System.Drawing.Point(94, 244)
        Me.idart12.Name = "idart12"
        Me.idart12.Size = New System.Drawing.Size(45, 13)
        Me.idart12.TabIndex = 376
        Me.idart12.Text = "Label18"
        Me.idart12.Visible = False
        '
        'idart11
        '
        Me.idart11.AutoSize = True
        Me.idart11.Location = New System.Drawing.Point(20, 244)
        Me.idart11.Name = "idart11"
        Me.idart11.Size = New System.Drawing.Size(45, 13)
        Me.idart11.TabIndex = 375
        Me.idart11.Text = "Label19"
        Me.idart11.Visible = False
        '
        'idart9
        '
        Me.idart9.AutoSize = True
        Me.idart9.Location = New System.Drawing.Point(562, 168)
        Me.idart9.Name = "idart9"
        Me.idart9.Size = New System.Drawing.Size(39, 13)
        Me.idart9.TabIndex = 374
        Me.idart9.Text = "Label9"
        Me.idart9.Visible = False
        '
        'idart8
        '
        Me.idart8.AutoSize = True
        Me.idart8.Location = New System.Drawing.Point(484, 168)
        Me.idart8.Name = "idart8"
        Me.idart8.Size = New System.Drawing.Size(39, 13)
        Me.idart8.TabIndex = 373
        Me.idart8.Text = "Label8"
        Me.idart8.Visible = False
        '
        'idart7
        '
        Me.idart7.AutoSize = True
        Me.idart7.Location = New System.Drawing.Point(406, 165)
        Me.idart7.Name = "idart7"
        Me.idart7.Size = New System.Drawing.Size(39, 13)
        Me.idart7.TabIndex = 372
        Me.idart7.Text = "Label7"
        Me.idart7.Visible = False
        '
        'idart6
        '
        Me.idart6.AutoSize = True
        Me.idart6.Location = New System.Drawing.Point(336, 165)
        Me.idart6.Name = "idart6"
        Me.idart6.Size = New System.Drawing.Size(39, 13)
        Me.idart6.TabIndex = 371
        Me.idart6.Text = "Label6"
        Me.idart6.Visible = False
        '
        'idart5
        '
        Me.idart5.AutoSize = True
        Me.idart5.Location = New System.Drawing.Point(255, 165)
        Me.idart5.Name = "idart5"
        Me.idart5.Size = New System.Drawing.Size(39, 13)
        Me.idart5.TabIndex = 370
        Me.idart5.Text = "Label5"
        Me.idart5.Visible = False
        '
        'idart4
        '
        Me.idart4.AutoSize = True
        Me.idart4.Location = New System.Drawing.Point(175, 168)
        Me.idart4.Name = "idart4"
        Me.idart4.Size = New System.Drawing.Size(39, 13)
        Me.idart4.TabIndex = 369
        Me.idart4.Text = "Label4"
        Me.idart4.Visible = False
        '
        'idart3
        '
        Me.idart3.AutoSize = True
        Me.idart3.Location = New System.Drawing.Point(100, 168)
        Me.idart3.Name = "idart3"
        Me.idart3.Size = New System.Drawing.Size(39, 13)
        Me.idart3.TabIndex = 368
        Me.idart3.Text = "Label3"
        Me.idart3.Visible = False
        '
        'idart2
        '
        Me.idart2.AutoSize = True
        Me.idart2.Location = New System.Drawing.Point(26, 168)
        Me.idart2.Name = "idart2"
        Me.idart2.Size = New System.Drawing.Size(39, 13)
        Me.idart2.TabIndex = 367
        Me.idart2.Text = "Label2"
        Me.idart2.Visible = False
        '
        'idart1
        '
        Me.idart1.AutoSize = True
        Me.idart1.Location = New System.Drawing.Point(493, 294)
        Me.idart1.Name = "idart1"
        Me.idart1.Size = New System.Drawing.Size(39, 13)
        Me.idart1.TabIndex = 402
        Me.idart1.Text = "Label2"
        Me.idart1.Visible = False
        '
        'idart20
        '
        Me.idart20.AutoSize = True
        Me.idart20.Location = New System.Drawing.Point(493, 331)
        Me.idart20.Name = "idart20"
        Me.idart20.Size = New System.Drawing.Size(39, 13)
        Me.idart20.TabIndex = 404
        Me.idart20.Text = "Label2"
        Me.idart20.Visible = False
        '
        'idart10
        '
        Me.idart10.AutoSize = True
        Me.idart10.Location = New System.Drawing.Point(493, 256)
        Me.idart10.Name = "idart10"
        Me.idart10.Size = New System.Drawing.Size(39, 13)
        Me.idart10.TabIndex = 403
        Me.idart10.Text = "Label2"
        Me.idart10.Visible = False
        '
        'idart30
        '
        Me.idart30.AutoSize = True
        Me.idart30.Location = New System.Drawing.Point(501, 302)
        Me.idart30.Name = "idart30"
        Me.idart30.Size = New System.Drawing.Size(39, 13)
        Me.idart30.TabIndex = 405
        Me.idart30.Text = "Label2"
        Me.idart30.Visible = False
        '
        'cantidad
        '
        Me.cantidad.AutoSize = True
        Me.cantidad.Location = New System.Drawing.Point(110, 550)
        Me.cantidad.Name = "cantidad"
        Me.cantidad.Size = New System.Drawing.Size(13, 13)
        Me.cantidad.TabIndex = 406
        Me.cantidad.Text = "1"
        Me.cantidad.Visible = False
        '
        'codcam
        '
        Me.codcam.AutoSize = True
        Me.codcam.Location = New System.Drawing.Point(166, 543)
        Me.codcam.Name = "codcam"
        Me.codcam.Size = New System.Drawing.Size(13, 13)
        Me.codcam.TabIndex = 407
        Me.codcam.Text = "0"
        Me.codcam.Visible = False
        '
        'nt
        '
        Me.nt.Location = New System.Drawing.Point(126, 565)
        Me.nt.Name = "nt"
        Me.nt.Size = New System.Drawing.Size(100, 20)
        Me.nt.TabIndex = 408
        Me.nt.Visible = False
        '
        'codcli
        '
        Me.codcli.AutoSize = True
        Me.codcli.Location = New System.Drawing.Point(490, 294)
        Me.codcli.Name = "codcli"
        Me.codcli.Size = New System.Drawing.Size(13, 13)
        Me.codcli.TabIndex = 410
        Me.codcli.Text = "0"
        Me.codcli.Visible = False
        '
        'ncli
        '
        Me.ncli.AutoSize = True
        Me.ncli.Location = New System.Drawing.Point(490, 274)
        Me.ncli.Name = "ncli"
        Me.ncli.Size = New System.Drawing.Size(47, 13)
        Me.ncli.TabIndex = 411
        Me.ncli.Text = "Ninguno"
        Me.ncli.Visible = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView2.Location = New System.Drawing.Point(953, 543)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView2.Size = New System.Drawing.Size(240, 121)
        Me.DataGridView2.TabIndex = 418
        Me.DataGridView2.Visible = False
        '
        'pass_metido
        '
        Me.pass_metido.Location = New System.Drawing.Point(316, 560)
        Me.pass_metido.Name = "pass_metido"
        Me.pass_metido.Size = New System.Drawing.Size(100, 20)
        Me.pass_metido.TabIndex = 419
        Me.pass_metido.Visible = False
        '
        'activoc
        '
        Me.activoc.Location = New System.Drawing.Point(496, 555)
        Me.activoc.Name = "activoc"
        Me.activoc.Size = New System.Drawing.Size(27, 20)
        Me.activoc.TabIndex = 421
        Me.activoc.Visible = False
        '
        'saldo
        '
        Me.saldo.Location = New System.Drawing.Point(529, 555)
        Me.saldo.Name = "saldo"
        Me.saldo.Size = New System.Drawing.Size(28, 20)
        Me.saldo.TabIndex = 420
        Me.saldo.Visible = False
        '
        'puntos
        '
        Me.puntos.Location = New System.Drawing.Point(596, 555)
        Me.puntos.Name = "puntos"
        Me.puntos.Size = New System.Drawing.Size(27, 20)
        Me.puntos.TabIndex = 422
        Me.puntos.Visible = False
        '
        'ntc
        '
        Me.ntc.Location = New System.Drawing.Point(679, 550)
        Me.ntc.Name = "ntc"
        Me.ntc.Size = New System.Drawing.Size(27, 20)
        Me.ntc.TabIndex = 424
        Me.ntc.Visible = False
        '
        'tcli
        '
        Me.tcli.Location = New System.Drawing.Point(643, 550)
        Me.tcli.Name = "tcli"
        Me.tcli.Size = New System.Drawing.Size(27, 20)
        Me.tcli.TabIndex = 423
        Me.tcli.Visible = False
        '
        'scli
        '
        Me.scli.AutoSize = True
        Me.scli.BackColor = System.Drawing.Color.Transparent
        Me.scli.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scli.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.scli.Location = New System.Drawing.Point(888, 516)
        Me.scli.Name = "scli"
        Me.scli.Size = New System.Drawing.Size(27, 12)
        Me.scli.TabIndex = 426
        Me.scli.Text = "0,00"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(860, 516)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 12)
        Me.Label13.TabIndex = 425
        Me.Label13.Text = "Saldo:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(306, 543)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 13)
        Me.Label16.TabIndex = 427
        Me.Label16.Text = "D-TPV´s"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(352, 534)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(219, 42)
        Me.Label17.TabIndex = 428
        Me.Label17.Text = "Carta Virtual"
        '
        'npto
        '
        Me.npto.AutoSize = True
        Me.npto.BackColor = System.Drawing.Color.Transparent
        Me.npto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.npto.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.npto.Location = New System.Drawing.Point(964, 516)
        Me.npto.Name = "npto"
        Me.npto.Size = New System.Drawing.Size(27, 12)
        Me.npto.TabIndex = 430
        Me.npto.Text = "0,00"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(931, 516)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 12)
        Me.Label19.TabIndex = 429
        Me.Label19.Text = "Puntos:"
        '
        'Carta_Virtual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkRed
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1024, 600)
        Me.Controls.Add(Me.npto)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.scli)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ntc)
        Me.Controls.Add(Me.tcli)
        Me.Controls.Add(Me.puntos)
        Me.Controls.Add(Me.activoc)
        Me.Controls.Add(Me.saldo)
        Me.Controls.Add(Me.pass_metido)
        Me.Controls.Add(Me.cantpri)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.cant)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ncli)
        Me.Controls.Add(Me.codcli)
        Me.Controls.Add(Me.nt)
        Me.Controls.Add(Me.codcam)
        Me.Controls.Add(Me.cantidad)
        Me.Controls.Add(Me.idart30)
        Me.Controls.Add(Me.idart20)
        Me.Controls.Add(Me.idart10)
        Me.Controls.Add(Me.idart1)
        Me.Controls.Add(Me.idart39)
        Me.Controls.Add(Me.idart38)
        Me.Controls.Add(Me.idart37)
        Me.Controls.Add(Me.idart36)
        Me.Controls.Add(Me.idart35)
        Me.Controls.Add(Me.idart34)
        Me.Controls.Add(Me.idart33)
        Me.Controls.Add(Me.idart32)
        Me.Controls.Add(Me.idart31)
        Me.Controls.Add(Me.idart29)
        Me.Controls.Add(Me.idart28)
        Me.Controls.Add(Me.idart27)
        Me.Controls.Add(Me.idart26)
        Me.Controls.Add(Me.idart25)
        Me.Controls.Add(Me.idart24)
        Me.Controls.Add(Me.idart23)
        Me.Controls.Add(Me.idart22)
        Me.Controls.Add(Me.idart21)
        Me.Controls.Add(Me.idart19)
        Me.Controls.Add(Me.idart18)
        Me.Controls.Add(Me.idart17)
        Me.Controls.Add(Me.idart16)
        Me.Controls.Add(Me.idart15)
        Me.Controls.Add(Me.idart14)
        Me.Controls.Add(Me.idart13)
        Me.Controls.Add(Me.idart12)
        Me.Controls.Add(Me.idart11)
        Me.Controls.Add(Me.idart9)
        Me.Controls.Add(Me.idart8)
        Me.Controls.Add(Me.idart7)
        Me.Controls.Add(Me.idart6)
        Me.Controls.Add(Me.idart5)
        Me.Controls.Add(Me.idart4)
        Me.Controls.Add(Me.idart3)
        Me.Controls.Add(Me.idart2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.no_imprimir_Este_ticket)
        Me.Controls.Add(Me.tel_cli)
        Me.Controls.Add(Me.totfact)
        Me.Controls.Add(Me.obli_factura)
        Me.Controls.Add(Me.tipo_impresora_facturas)
        Me.Controls.Add(Me.impresora_facturas)
        Me.Controls.Add(Me.DNI_CLI)
        Me.Controls.Add(Me.DIRECC_CLI)
        Me.Controls.Add(Me.APEL_CLI)
        Me.Controls.Add(Me.totc)
        Me.Controls.Add(Me.modo_domi)
        Me.Controls.Add(Me.ide_cama)
        Me.Controls.Add(Me.en_invitacion)
        Me.Controls.Add(Me.impr_arqueo_auto)
        Me.Controls.Add(Me.sesion_arqueo)
        Me.Controls.Add(Me.toti)
        Me.Controls.Add(Me.totr)
        Me.Controls.Add(Me.totvh)
        Me.Controls.Add(Me.totvt)
        Me.Controls.Add(Me.totvc)
        Me.Controls.Add(Me.totti)
        Me.Controls.Add(Me.puerto_cajon)
        Me.Controls.Add(Me.n_impre_coci)
        Me.Controls.Add(Me.impri_Auto_tick_coci)
        Me.Controls.Add(Me.tiene_impre_coci)
        Me.Controls.Add(Me.imprimir_Ticket_Aut)
        Me.Controls.Add(Me.tiene_Cajon)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.idfam9)
        Me.Controls.Add(Me.idfam8)
        Me.Controls.Add(Me.idfam7)
        Me.Controls.Add(Me.idfam6)
        Me.Controls.Add(Me.idfam5)
        Me.Controls.Add(Me.idfam4)
        Me.Controls.Add(Me.idfam3)
        Me.Controls.Add(Me.idfam2)
        Me.Controls.Add(Me.idfam1)
        Me.Controls.Add(Me.grupo_f9)
        Me.Controls.Add(Me.grupo_f8)
        Me.Controls.Add(Me.grupo_f7)
        Me.Controls.Add(Me.grupo_f6)
        Me.Controls.Add(Me.grupo_f5)
        Me.Controls.Add(Me.grupo_f4)
        Me.Controls.Add(Me.grupo_f3)
        Me.Controls.Add(Me.grupo_f2)
        Me.Controls.Add(Me.grupo_f1)
        Me.Controls.Add(Me.grupo)
        Me.Controls.Add(Me.imp_pu9)
        Me.Controls.Add(Me.imp_pu7)
        Me.Controls.Add(Me.imp_pu8)
        Me.Controls.Add(Me.imp_pu6)
        Me.Controls.Add(Me.imp_pu5)
        Me.Controls.Add(Me.imp_pu4)
        Me.Controls.Add(Me.imp_pu3)
        Me.Controls.Add(Me.imp_pu2)
        Me.Controls.Add(Me.imp_pu1)
        Me.Controls.Add(Me.t_pu9)
        Me.Controls.Add(Me.t_pu7)
        Me.Controls.Add(Me.t_pu8)
        Me.Controls.Add(Me.t_pu6)
        Me.Controls.Add(Me.t_pu5)
        Me.Controls.Add(Me.t_pu4)
        Me.Controls.Add(Me.t_pu3)
        Me.Controls.Add(Me.t_pu2)
        Me.Controls.Add(Me.t_pu1)
        Me.Controls.Add(Me.Pu)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.aparcar_boton)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.total)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.art39)
        Me.Controls.Add(Me.art38)
        Me.Controls.Add(Me.art37)
        Me.Controls.Add(Me.art36)
        Me.Controls.Add(Me.art35)
        Me.Controls.Add(Me.art34)
        Me.Controls.Add(Me.art33)
        Me.Controls.Add(Me.art32)
        Me.Controls.Add(Me.art31)
        Me.Controls.Add(Me.art30)
        Me.Controls.Add(Me.art29)
        Me.Controls.Add(Me.art28)
        Me.Controls.Add(Me.art27)
        Me.Controls.Add(Me.art26)
        Me.Controls.Add(Me.art25)
        Me.Controls.Add(Me.art24)
        Me.Controls.Add(Me.art23)
        Me.Controls.Add(Me.art22)
        Me.Controls.Add(Me.art21)
        Me.Controls.Add(Me.art20)
        Me.Controls.Add(Me.art19)
        Me.Controls.Add(Me.art18)
        Me.Controls.Add(Me.art17)
        Me.Controls.Add(Me.art16)
        Me.Controls.Add(Me.art15)
        Me.Controls.Add(Me.art14)
        Me.Controls.Add(Me.art13)
        Me.Controls.Add(Me.art12)
        Me.Controls.Add(Me.art11)
        Me.Controls.Add(Me.art10)
        Me.Controls.Add(Me.sigart)
        Me.Controls.Add(Me.antart)
        Me.Controls.Add(Me.art9)
        Me.Controls.Add(Me.art8)
        Me.Controls.Add(Me.art7)
        Me.Controls.Add(Me.art6)
        Me.Controls.Add(Me.art5)
        Me.Controls.Add(Me.art4)
        Me.Controls.Add(Me.art3)
        Me.Controls.Add(Me.art2)
        Me.Controls.Add(Me.art1)
        Me.Controls.Add(Me.Npagart)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Npagfam)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.fam9)
        Me.Controls.Add(Me.fam8)
        Me.Controls.Add(Me.fam7)
        Me.Controls.Add(Me.fam6)
        Me.Controls.Add(Me.fam5)
        Me.Controls.Add(Me.fam4)
        Me.Controls.Add(Me.fam3)
        Me.Controls.Add(Me.fam2)
        Me.Controls.Add(Me.sig)
        Me.Controls.Add(Me.ant)
        Me.Controls.Add(Me.fam1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Carta_Virtual"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Carta_Virtual"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
