Partial Class prueba_tpv
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(prueba_tpv))
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.direccion = New System.Windows.Forms.Label
        Me.vueltas = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.atotal = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.nif = New System.Windows.Forms.Label
        Me.nempresa = New System.Windows.Forms.Label
        Me.no_imprimir_Este_ticket = New System.Windows.Forms.TextBox
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.telefono = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.tipooperacion = New System.Windows.Forms.TextBox
        Me.cpc = New System.Windows.Forms.TextBox
        Me.n_fact_f = New System.Windows.Forms.TextBox
        Me.n_fact_TC = New System.Windows.Forms.TextBox
        Me.n_fact_c = New System.Windows.Forms.TextBox
        Me.imp_fact_cont = New System.Windows.Forms.TextBox
        Me.imp_fact_TC = New System.Windows.Forms.TextBox
        Me.imp_fact_fide = New System.Windows.Forms.TextBox
        Me.cod_bar_s = New System.Windows.Forms.TextBox
        Me.Button28 = New System.Windows.Forms.Button
        Me.version = New System.Windows.Forms.Label
        Me.tel_cli = New System.Windows.Forms.TextBox
        Me.grupo_f9 = New System.Windows.Forms.Label
        Me.grupo_f8 = New System.Windows.Forms.Label
        Me.grupo_f7 = New System.Windows.Forms.Label
        Me.grupo_f6 = New System.Windows.Forms.Label
        Me.grupo_f5 = New System.Windows.Forms.Label
        Me.grupo_f4 = New System.Windows.Forms.Label
        Me.grupo_f3 = New System.Windows.Forms.Label
        Me.grupo_f2 = New System.Windows.Forms.Label
        Me.grupo_f1 = New System.Windows.Forms.Label
        Me.grupo = New System.Windows.Forms.Label
        Me.totfact = New System.Windows.Forms.TextBox
        Me.obli_factura = New System.Windows.Forms.TextBox
        Me.tipo_impresora_facturas = New System.Windows.Forms.TextBox
        Me.impresora_facturas = New System.Windows.Forms.TextBox
        Me.DNI_CLI = New System.Windows.Forms.TextBox
        Me.DIRECC_CLI = New System.Windows.Forms.TextBox
        Me.APEL_CLI = New System.Windows.Forms.TextBox
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.totc = New System.Windows.Forms.TextBox
        Me.modo_domi = New System.Windows.Forms.TextBox
        Me.ide_cama = New System.Windows.Forms.TextBox
        Me.imp_pu9 = New System.Windows.Forms.Label
        Me.imp_pu7 = New System.Windows.Forms.Label
        Me.imp_pu8 = New System.Windows.Forms.Label
        Me.imp_pu6 = New System.Windows.Forms.Label
        Me.imp_pu5 = New System.Windows.Forms.Label
        Me.imp_pu4 = New System.Windows.Forms.Label
        Me.imp_pu3 = New System.Windows.Forms.Label
        Me.imp_pu2 = New System.Windows.Forms.Label
        Me.imp_pu1 = New System.Windows.Forms.Label
        Me.t_pu9 = New System.Windows.Forms.Label
        Me.t_pu7 = New System.Windows.Forms.Label
        Me.t_pu8 = New System.Windows.Forms.Label
        Me.t_pu6 = New System.Windows.Forms.Label
        Me.t_pu5 = New System.Windows.Forms.Label
        Me.t_pu4 = New System.Windows.Forms.Label
        Me.t_pu3 = New System.Windows.Forms.Label
        Me.t_pu2 = New System.Windows.Forms.Label
        Me.t_pu1 = New System.Windows.Forms.Label
        Me.Pu = New System.Windows.Forms.Label
        Me.en_invitacion = New System.Windows.Forms.TextBox
        Me.impr_arqueo_auto = New System.Windows.Forms.TextBox
        Me.sesion_arqueo = New System.Windows.Forms.TextBox
        Me.toti = New System.Windows.Forms.TextBox
        Me.totr = New System.Windows.Forms.TextBox
        Me.totvh = New System.Windows.Forms.TextBox
        Me.totvt = New System.Windows.Forms.TextBox
        Me.totvc = New System.Windows.Forms.TextBox
        Me.totti = New System.Windows.Forms.TextBox
        Me.puerto_cajon = New System.Windows.Forms.TextBox
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.vueltas2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.atotal2 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.andto2 = New System.Windows.Forms.Label
        Me.ancli2 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.ascli2 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.formapago = New System.Windows.Forms.TextBox
        Me.codcam = New System.Windows.Forms.TextBox
        Me.codcli = New System.Windows.Forms.TextBox
        Me.activoc = New System.Windows.Forms.TextBox
        Me.ntc = New System.Windows.Forms.TextBox
        Me.tcli = New System.Windows.Forms.TextBox
        Me.puntos = New System.Windows.Forms.TextBox
        Me.saldo = New System.Windows.Forms.TextBox
        Me.nt = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.total = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.pic = New System.Windows.Forms.TextBox
        Me.pis = New System.Windows.Forms.TextBox
        Me.cps = New System.Windows.Forms.TextBox
        Me.tpc = New System.Windows.Forms.TextBox
        Me.tps = New System.Windows.Forms.TextBox
        Me.pc = New System.Windows.Forms.TextBox
        Me.ps = New System.Windows.Forms.TextBox
        Me.idart38 = New System.Windows.Forms.Label
        Me.idart37 = New System.Windows.Forms.Label
        Me.idart36 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.n_impre_coci = New System.Windows.Forms.TextBox
        Me.impri_Auto_tick_coci = New System.Windows.Forms.TextBox
        Me.tiene_impre_coci = New System.Windows.Forms.TextBox
        Me.imprimir_Ticket_Aut = New System.Windows.Forms.TextBox
        Me.tiene_Cajon = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.impfp2 = New System.Windows.Forms.Label
        Me.impfp1 = New System.Windows.Forms.Label
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.cantpri = New System.Windows.Forms.TextBox
        Me.cant = New System.Windows.Forms.TextBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.antnpto = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.andto = New System.Windows.Forms.Label
        Me.ancli = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ascli = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.imp_sdto = New System.Windows.Forms.TextBox
        Me.idart39 = New System.Windows.Forms.Label
        Me.Nlocal = New System.Windows.Forms.ToolStripStatusLabel
        Me.mp = New System.Windows.Forms.ToolStripStatusLabel
        Me.md = New System.Windows.Forms.ToolStripStatusLabel
        Me.nmesa = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel
        Me.cantidad = New System.Windows.Forms.Label
        Me.Button50 = New System.Windows.Forms.Button
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button51 = New System.Windows.Forms.Button
        Me.Button52 = New System.Windows.Forms.Button
        Me.Button53 = New System.Windows.Forms.Button
        Me.Button46 = New System.Windows.Forms.Button
        Me.Button47 = New System.Windows.Forms.Button
        Me.Button48 = New System.Windows.Forms.Button
        Me.Button49 = New System.Windows.Forms.Button
        Me.Button42 = New System.Windows.Forms.Button
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button45 = New System.Windows.Forms.Button
        Me.Button39 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.Button43 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.comedor = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Nticket = New System.Windows.Forms.ToolStripStatusLabel
        Me.TicketN = New System.Windows.Forms.ToolStripStatusLabel
        Me.Ntpv = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.vendedor = New System.Windows.Forms.ToolStripStatusLabel
        Me.Nvend = New System.Windows.Forms.ToolStripStatusLabel
        Me.ntarifa = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Ncliente = New System.Windows.Forms.ToolStripStatusLabel
        Me.cliente = New System.Windows.Forms.ToolStripStatusLabel
        Me.idart35 = New System.Windows.Forms.Label
        Me.idart34 = New System.Windows.Forms.Label
        Me.idart33 = New System.Windows.Forms.Label
        Me.idart32 = New System.Windows.Forms.Label
        Me.idart29 = New System.Windows.Forms.Label
        Me.idart31 = New System.Windows.Forms.Label
        Me.idart30 = New System.Windows.Forms.Label
        Me.idart28 = New System.Windows.Forms.Label
        Me.idart27 = New System.Windows.Forms.Label
        Me.idart26 = New System.Windows.Forms.Label
        Me.idart23 = New System.Windows.Forms.Label
        Me.idart25 = New System.Windows.Forms.Label
        Me.idart24 = New System.Windows.Forms.Label
        Me.idart22 = New System.Windows.Forms.Label
        Me.idart21 = New System.Windows.Forms.Label
        Me.idart20 = New System.Windows.Forms.Label
        Me.idart19 = New System.Windows.Forms.Label
        Me.idart18 = New System.Windows.Forms.Label
        Me.idart17 = New System.Windows.Forms.Label
        Me.idart16 = New System.Windows.Forms.Label
        Me.idart15 = New System.Windows.Forms.Label
        Me.idart14 = New System.Windows.Forms.Label
        Me.idart13 = New System.Windows.Forms.Label
        Me.idart12 = New System.Windows.Forms.Label
        Me.idart11 = New System.Windows.Forms.Label
        Me.idart10 = New System.Windows.Forms.Label
        Me.idart9 = New System.Windows.Forms.Label
        Me.idart8 = New System.Windows.Forms.Label
        Me.idart7 = New System.Windows.Forms.Label
        Me.idart6 = New System.Windows.Forms.Label
        Me.idart5 = New System.Windows.Forms.Label
        Me.idart4 = New System.Windows.Forms.Label
        Me.idart3 = New System.Windows.Forms.Label
        Me.idart2 = New System.Windows.Forms.Label
        Me.idart1 = New System.Windows.Forms.Label
        Me.idfam9 = New System.Windows.Forms.Label
        Me.serv_num = New System.Windows.Forms.ToolStripStatusLabel
        Me.idfam8 = New System.Windows.Forms.Label
        Me.idfam7 = New System.Windows.Forms.Label
        Me.idfam6 = New System.Windows.Forms.Label
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.idfam2 = New System.Windows.Forms.Label
        Me.Nsesion = New System.Windows.Forms.ToolStripStatusLabel
        Me.Npagart = New System.Windows.Forms.TextBox
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel
        Me.idfam5 = New System.Windows.Forms.Label
        Me.idfam4 = New System.Windows.Forms.Label
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.idfam3 = New System.Windows.Forms.Label
        Me.idfam1 = New System.Windows.Forms.Label
        Me.Npagfam = New System.Windows.Forms.TextBox
        Me.aparcar_boton = New System.Windows.Forms.Button
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.sigart = New System.Windows.Forms.Button
        Me.antart = New System.Windows.Forms.Button
        Me.art39 = New System.Windows.Forms.Button
        Me.art29 = New System.Windows.Forms.Button
        Me.art19 = New System.Windows.Forms.Button
        Me.art38 = New System.Windows.Forms.Button
        Me.art37 = New System.Windows.Forms.Button
        Me.art36 = New System.Windows.Forms.Button
        Me.art35 = New System.Windows.Forms.Button
        Me.art34 = New System.Windows.Forms.Button
        Me.art33 = New System.Windows.Forms.Button
        Me.art32 = New System.Windows.Forms.Button
        Me.art31 = New System.Windows.Forms.Button
        Me.art30 = New System.Windows.Forms.Button
        Me.art28 = New System.Windows.Forms.Button
        Me.art27 = New System.Windows.Forms.Button
        Me.art26 = New System.Windows.Forms.Button
        Me.art25 = New System.Windows.Forms.Button
        Me.art24 = New System.Windows.Forms.Button
        Me.art23 = New System.Windows.Forms.Button
        Me.art22 = New System.Windows.Forms.Button
        Me.art21 = New System.Windows.Forms.Button
        Me.art20 = New System.Windows.Forms.Button
        Me.art18 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.art17 = New System.Windows.Forms.Button
        Me.art16 = New System.Windows.Forms.Button
        Me.art15 = New System.Windows.Forms.Button
        Me.art14 = New System.Windows.Forms.Button
        Me.art13 = New System.Windows.Forms.Button
        Me.art12 = New System.Windows.Forms.Button
        Me.art11 = New System.Windows.Forms.Button
        Me.art10 = New System.Windows.Forms.Button
        Me.art9 = New System.Windows.Forms.Button
        Me.art8 = New System.Windows.Forms.Button
        Me.art7 = New System.Windows.Forms.Button
        Me.art6 = New System.Windows.Forms.Button
        Me.art5 = New System.Windows.Forms.Button
        Me.art4 = New System.Windows.Forms.Button
        Me.art3 = New System.Windows.Forms.Button
        Me.art2 = New System.Windows.Forms.Button
        Me.art1 = New System.Windows.Forms.Button
        Me.fam9 = New System.Windows.Forms.Button
        Me.fam8 = New System.Windows.Forms.Button
        Me.fam7 = New System.Windows.Forms.Button
        Me.fam6 = New System.Windows.Forms.Button
        Me.fam5 = New System.Windows.Forms.Button
        Me.fam3 = New System.Windows.Forms.Button
        Me.fam4 = New System.Windows.Forms.Button
        Me.fam2 = New System.Windows.Forms.Button
        Me.Button54 = New System.Windows.Forms.Button
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.sig = New System.Windows.Forms.Button
        Me.ant = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.fam1 = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.fecha = New System.Windows.Forms.TextBox
        Me.dto = New System.Windows.Forms.TextBox
        Me.nfamilia = New System.Windows.Forms.TextBox
        Me.d_semana = New System.Windows.Forms.TextBox
        Me.h_dia = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.nt_t_apar = New System.Windows.Forms.Label
        Me.tipo_licencia = New System.Windows.Forms.Label
        Me.cama_encar = New System.Windows.Forms.TextBox
        Me.npto = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ndto = New System.Windows.Forms.Label
        Me.scli = New System.Windows.Forms.Label
        Me.ncli = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.drarinex_botton = New System.Windows.Forms.Button
        Me.Button62 = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'direccion
        '
        Me.direccion.BackColor = System.Drawing.Color.Transparent
        Me.direccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.direccion.ForeColor = System.Drawing.Color.White
        Me.direccion.Location = New System.Drawing.Point(195, 3)
        Me.direccion.Name = "direccion"
        Me.direccion.Size = New System.Drawing.Size(183, 13)
        Me.direccion.TabIndex = 223
        Me.direccion.Text = "Direccion"
        Me.direccion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vueltas
        '
        Me.vueltas.AutoSize = True
        Me.vueltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vueltas.ForeColor = System.Drawing.Color.White
        Me.vueltas.Location = New System.Drawing.Point(225, 7)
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
        Me.Label15.Location = New System.Drawing.Point(176, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 206
        Me.Label15.Text = "Vueltas:"
        '
        'PrintDocument1
        '
        '
        'atotal
        '
        Me.atotal.AutoSize = True
        Me.atotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atotal.ForeColor = System.Drawing.Color.White
        Me.atotal.Location = New System.Drawing.Point(108, 7)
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
        Me.Label13.Location = New System.Drawing.Point(73, 7)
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
        Me.Label11.Location = New System.Drawing.Point(2, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Ultimo Ticket"
        '
        'nif
        '
        Me.nif.BackColor = System.Drawing.Color.Transparent
        Me.nif.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nif.ForeColor = System.Drawing.Color.White
        Me.nif.Location = New System.Drawing.Point(386, 4)
        Me.nif.Name = "nif"
        Me.nif.Size = New System.Drawing.Size(67, 12)
        Me.nif.TabIndex = 222
        Me.nif.Text = "Nif"
        Me.nif.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nempresa
        '
        Me.nempresa.BackColor = System.Drawing.Color.Transparent
        Me.nempresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nempresa.ForeColor = System.Drawing.Color.White
        Me.nempresa.Location = New System.Drawing.Point(0, 2)
        Me.nempresa.Name = "nempresa"
        Me.nempresa.Size = New System.Drawing.Size(185, 13)
        Me.nempresa.TabIndex = 221
        Me.nempresa.Text = "Empresa"
        Me.nempresa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'no_imprimir_Este_ticket
        '
        Me.no_imprimir_Este_ticket.Location = New System.Drawing.Point(1000, 452)
        Me.no_imprimir_Este_ticket.Name = "no_imprimir_Este_ticket"
        Me.no_imprimir_Este_ticket.Size = New System.Drawing.Size(18, 20)
        Me.no_imprimir_Este_ticket.TabIndex = 545
        Me.no_imprimir_Este_ticket.Text = "0"
        Me.no_imprimir_Este_ticket.Visible = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.Transparent
        Me.Button30.Enabled = False
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Image = CType(resources.GetObject("Button30.Image"), System.Drawing.Image)
        Me.Button30.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button30.Location = New System.Drawing.Point(793, 489)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(70, 60)
        Me.Button30.TabIndex = 544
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
        Me.Button29.Location = New System.Drawing.Point(724, 489)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(70, 60)
        Me.Button29.TabIndex = 543
        Me.Button29.Text = "NO imprimir este Ticket"
        Me.Button29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button29.UseVisualStyleBackColor = False
        '
        'telefono
        '
        Me.telefono.BackColor = System.Drawing.Color.Transparent
        Me.telefono.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.telefono.ForeColor = System.Drawing.Color.White
        Me.telefono.Location = New System.Drawing.Point(462, 4)
        Me.telefono.Name = "telefono"
        Me.telefono.Size = New System.Drawing.Size(86, 13)
        Me.telefono.TabIndex = 224
        Me.telefono.Text = "Telefono"
        Me.telefono.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.nempresa)
        Me.Panel2.Controls.Add(Me.telefono)
        Me.Panel2.Controls.Add(Me.direccion)
        Me.Panel2.Controls.Add(Me.nif)
        Me.Panel2.Controls.Add(Me.tipooperacion)
        Me.Panel2.Controls.Add(Me.cpc)
        Me.Panel2.Location = New System.Drawing.Point(303, 552)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(555, 24)
        Me.Panel2.TabIndex = 542
        '
        'tipooperacion
        '
        Me.tipooperacion.Location = New System.Drawing.Point(421, 4)
        Me.tipooperacion.Name = "tipooperacion"
        Me.tipooperacion.Size = New System.Drawing.Size(100, 20)
        Me.tipooperacion.TabIndex = 449
        Me.tipooperacion.Visible = False
        '
        'cpc
        '
        Me.cpc.Location = New System.Drawing.Point(229, 9)
        Me.cpc.Name = "cpc"
        Me.cpc.Size = New System.Drawing.Size(45, 20)
        Me.cpc.TabIndex = 427
        Me.cpc.Visible = False
        '
        'n_fact_f
        '
        Me.n_fact_f.Location = New System.Drawing.Point(831, 603)
        Me.n_fact_f.Name = "n_fact_f"
        Me.n_fact_f.Size = New System.Drawing.Size(18, 20)
        Me.n_fact_f.TabIndex = 541
        Me.n_fact_f.Text = "0"
        Me.n_fact_f.Visible = False
        '
        'n_fact_TC
        '
        Me.n_fact_TC.Location = New System.Drawing.Point(831, 561)
        Me.n_fact_TC.Name = "n_fact_TC"
        Me.n_fact_TC.Size = New System.Drawing.Size(18, 20)
        Me.n_fact_TC.TabIndex = 540
        Me.n_fact_TC.Text = "0"
        Me.n_fact_TC.Visible = False
        '
        'n_fact_c
        '
        Me.n_fact_c.Location = New System.Drawing.Point(830, 538)
        Me.n_fact_c.Name = "n_fact_c"
        Me.n_fact_c.Size = New System.Drawing.Size(20, 20)
        Me.n_fact_c.TabIndex = 539
        Me.n_fact_c.Text = "0"
        Me.n_fact_c.Visible = False
        '
        'imp_fact_cont
        '
        Me.imp_fact_cont.Location = New System.Drawing.Point(1000, 5)
        Me.imp_fact_cont.Name = "imp_fact_cont"
        Me.imp_fact_cont.Size = New System.Drawing.Size(20, 20)
        Me.imp_fact_cont.TabIndex = 538
        Me.imp_fact_cont.Visible = False
        '
        'imp_fact_TC
        '
        Me.imp_fact_TC.Location = New System.Drawing.Point(1000, 27)
        Me.imp_fact_TC.Name = "imp_fact_TC"
        Me.imp_fact_TC.Size = New System.Drawing.Size(20, 20)
        Me.imp_fact_TC.TabIndex = 537
        Me.imp_fact_TC.Visible = False
        '
        'imp_fact_fide
        '
        Me.imp_fact_fide.Location = New System.Drawing.Point(1002, 51)
        Me.imp_fact_fide.Name = "imp_fact_fide"
        Me.imp_fact_fide.Size = New System.Drawing.Size(18, 20)
        Me.imp_fact_fide.TabIndex = 536
        Me.imp_fact_fide.Visible = False
        '
        'cod_bar_s
        '
        Me.cod_bar_s.Location = New System.Drawing.Point(1001, 76)
        Me.cod_bar_s.Name = "cod_bar_s"
        Me.cod_bar_s.Size = New System.Drawing.Size(20, 20)
        Me.cod_bar_s.TabIndex = 535
        Me.cod_bar_s.Visible = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Transparent
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Image = CType(resources.GetObject("Button28.Image"), System.Drawing.Image)
        Me.Button28.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button28.Location = New System.Drawing.Point(374, 489)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(70, 60)
        Me.Button28.TabIndex = 534
        Me.Button28.Text = "Varios"
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button28.UseVisualStyleBackColor = False
        '
        'version
        '
        Me.version.AutoSize = True
        Me.version.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.version.ForeColor = System.Drawing.Color.White
        Me.version.Location = New System.Drawing.Point(619, 497)
        Me.version.Name = "version"
        Me.version.Size = New System.Drawing.Size(36, 12)
        Me.version.TabIndex = 533
        Me.version.Text = "version"
        '
        'tel_cli
        '
        Me.tel_cli.Location = New System.Drawing.Point(1001, 98)
        Me.tel_cli.Name = "tel_cli"
        Me.tel_cli.Size = New System.Drawing.Size(20, 20)
        Me.tel_cli.TabIndex = 532
        Me.tel_cli.Visible = False
        '
        'grupo_f9
        '
        Me.grupo_f9.AutoSize = True
        Me.grupo_f9.Location = New System.Drawing.Point(911, 5)
        Me.grupo_f9.Name = "grupo_f9"
        Me.grupo_f9.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f9.TabIndex = 531
        Me.grupo_f9.Text = "0"
        Me.grupo_f9.Visible = False
        '
        'grupo_f8
        '
        Me.grupo_f8.AutoSize = True
        Me.grupo_f8.Location = New System.Drawing.Point(839, 5)
        Me.grupo_f8.Name = "grupo_f8"
        Me.grupo_f8.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f8.TabIndex = 530
        Me.grupo_f8.Text = "0"
        Me.grupo_f8.Visible = False
        '
        'grupo_f7
        '
        Me.grupo_f7.AutoSize = True
        Me.grupo_f7.Location = New System.Drawing.Point(763, 4)
        Me.grupo_f7.Name = "grupo_f7"
        Me.grupo_f7.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f7.TabIndex = 529
        Me.grupo_f7.Text = "0"
        Me.grupo_f7.Visible = False
        '
        'grupo_f6
        '
        Me.grupo_f6.AutoSize = True
        Me.grupo_f6.Location = New System.Drawing.Point(686, 5)
        Me.grupo_f6.Name = "grupo_f6"
        Me.grupo_f6.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f6.TabIndex = 528
        Me.grupo_f6.Text = "0"
        Me.grupo_f6.Visible = False
        '
        'grupo_f5
        '
        Me.grupo_f5.AutoSize = True
        Me.grupo_f5.Location = New System.Drawing.Point(608, 5)
        Me.grupo_f5.Name = "grupo_f5"
        Me.grupo_f5.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f5.TabIndex = 527
        Me.grupo_f5.Text = "0"
        Me.grupo_f5.Visible = False
        '
        'grupo_f4
        '
        Me.grupo_f4.AutoSize = True
        Me.grupo_f4.Location = New System.Drawing.Point(526, 4)
        Me.grupo_f4.Name = "grupo_f4"
        Me.grupo_f4.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f4.TabIndex = 526
        Me.grupo_f4.Text = "0"
        Me.grupo_f4.Visible = False
        '
        'grupo_f3
        '
        Me.grupo_f3.AutoSize = True
        Me.grupo_f3.Location = New System.Drawing.Point(457, 5)
        Me.grupo_f3.Name = "grupo_f3"
        Me.grupo_f3.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f3.TabIndex = 525
        Me.grupo_f3.Text = "0"
        Me.grupo_f3.Visible = False
        '
        'grupo_f2
        '
        Me.grupo_f2.AutoSize = True
        Me.grupo_f2.Location = New System.Drawing.Point(377, 4)
        Me.grupo_f2.Name = "grupo_f2"
        Me.grupo_f2.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f2.TabIndex = 524
        Me.grupo_f2.Text = "0"
        Me.grupo_f2.Visible = False
        '
        'grupo_f1
        '
        Me.grupo_f1.AutoSize = True
        Me.grupo_f1.Location = New System.Drawing.Point(305, 5)
        Me.grupo_f1.Name = "grupo_f1"
        Me.grupo_f1.Size = New System.Drawing.Size(13, 13)
        Me.grupo_f1.TabIndex = 523
        Me.grupo_f1.Text = "0"
        Me.grupo_f1.Visible = False
        '
        'grupo
        '
        Me.grupo.AutoSize = True
        Me.grupo.BackColor = System.Drawing.Color.White
        Me.grupo.Location = New System.Drawing.Point(309, 5)
        Me.grupo.Name = "grupo"
        Me.grupo.Size = New System.Drawing.Size(13, 13)
        Me.grupo.TabIndex = 522
        Me.grupo.Text = "0"
        '
        'totfact
        '
        Me.totfact.Location = New System.Drawing.Point(1003, 122)
        Me.totfact.Name = "totfact"
        Me.totfact.Size = New System.Drawing.Size(18, 20)
        Me.totfact.TabIndex = 521
        Me.totfact.Visible = False
        '
        'obli_factura
        '
        Me.obli_factura.Location = New System.Drawing.Point(1003, 143)
        Me.obli_factura.Name = "obli_factura"
        Me.obli_factura.Size = New System.Drawing.Size(18, 20)
        Me.obli_factura.TabIndex = 520
        Me.obli_factura.Visible = False
        '
        'tipo_impresora_facturas
        '
        Me.tipo_impresora_facturas.Location = New System.Drawing.Point(1001, 165)
        Me.tipo_impresora_facturas.Name = "tipo_impresora_facturas"
        Me.tipo_impresora_facturas.Size = New System.Drawing.Size(18, 20)
        Me.tipo_impresora_facturas.TabIndex = 519
        Me.tipo_impresora_facturas.Visible = False
        '
        'impresora_facturas
        '
        Me.impresora_facturas.Location = New System.Drawing.Point(1010, 685)
        Me.impresora_facturas.Name = "impresora_facturas"
        Me.impresora_facturas.Size = New System.Drawing.Size(18, 20)
        Me.impresora_facturas.TabIndex = 518
        Me.impresora_facturas.Visible = False
        '
        'DNI_CLI
        '
        Me.DNI_CLI.Location = New System.Drawing.Point(1011, 661)
        Me.DNI_CLI.Name = "DNI_CLI"
        Me.DNI_CLI.Size = New System.Drawing.Size(18, 20)
        Me.DNI_CLI.TabIndex = 517
        Me.DNI_CLI.Visible = False
        '
        'DIRECC_CLI
        '
        Me.DIRECC_CLI.Location = New System.Drawing.Point(1009, 638)
        Me.DIRECC_CLI.Name = "DIRECC_CLI"
        Me.DIRECC_CLI.Size = New System.Drawing.Size(20, 20)
        Me.DIRECC_CLI.TabIndex = 516
        Me.DIRECC_CLI.Visible = False
        '
        'APEL_CLI
        '
        Me.APEL_CLI.Location = New System.Drawing.Point(1011, 612)
        Me.APEL_CLI.Name = "APEL_CLI"
        Me.APEL_CLI.Size = New System.Drawing.Size(18, 20)
        Me.APEL_CLI.TabIndex = 515
        Me.APEL_CLI.Visible = False
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Image)
        Me.Button24.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button24.Location = New System.Drawing.Point(304, 429)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(70, 60)
        Me.Button24.TabIndex = 514
        Me.Button24.Text = "Modificar Importe Linea"
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button23.Location = New System.Drawing.Point(794, 429)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(70, 60)
        Me.Button23.TabIndex = 513
        Me.Button23.Text = "Buscar Articulo"
        Me.Button23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.Location = New System.Drawing.Point(724, 429)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 60)
        Me.Button6.TabIndex = 512
        Me.Button6.Text = "Imprimir Factura"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.UseVisualStyleBackColor = True
        '
        'totc
        '
        Me.totc.Location = New System.Drawing.Point(1000, 194)
        Me.totc.Name = "totc"
        Me.totc.Size = New System.Drawing.Size(18, 20)
        Me.totc.TabIndex = 511
        Me.totc.Visible = False
        '
        'modo_domi
        '
        Me.modo_domi.Location = New System.Drawing.Point(1001, 205)
        Me.modo_domi.Name = "modo_domi"
        Me.modo_domi.Size = New System.Drawing.Size(18, 20)
        Me.modo_domi.TabIndex = 510
        Me.modo_domi.Text = "0"
        Me.modo_domi.Visible = False
        '
        'ide_cama
        '
        Me.ide_cama.Location = New System.Drawing.Point(1000, 236)
        Me.ide_cama.Name = "ide_cama"
        Me.ide_cama.Size = New System.Drawing.Size(18, 20)
        Me.ide_cama.TabIndex = 509
        Me.ide_cama.Visible = False
        '
        'imp_pu9
        '
        Me.imp_pu9.AutoSize = True
        Me.imp_pu9.Location = New System.Drawing.Point(910, 57)
        Me.imp_pu9.Name = "imp_pu9"
        Me.imp_pu9.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu9.TabIndex = 508
        Me.imp_pu9.Text = "Label4"
        Me.imp_pu9.Visible = False
        '
        'imp_pu7
        '
        Me.imp_pu7.AutoSize = True
        Me.imp_pu7.Location = New System.Drawing.Point(756, 57)
        Me.imp_pu7.Name = "imp_pu7"
        Me.imp_pu7.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu7.TabIndex = 507
        Me.imp_pu7.Text = "Label4"
        Me.imp_pu7.Visible = False
        '
        'imp_pu8
        '
        Me.imp_pu8.AutoSize = True
        Me.imp_pu8.Location = New System.Drawing.Point(834, 57)
        Me.imp_pu8.Name = "imp_pu8"
        Me.imp_pu8.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu8.TabIndex = 506
        Me.imp_pu8.Text = "Label4"
        Me.imp_pu8.Visible = False
        '
        'imp_pu6
        '
        Me.imp_pu6.AutoSize = True
        Me.imp_pu6.Location = New System.Drawing.Point(686, 57)
        Me.imp_pu6.Name = "imp_pu6"
        Me.imp_pu6.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu6.TabIndex = 505
        Me.imp_pu6.Text = "Label4"
        Me.imp_pu6.Visible = False
        '
        'imp_pu5
        '
        Me.imp_pu5.AutoSize = True
        Me.imp_pu5.Location = New System.Drawing.Point(608, 57)
        Me.imp_pu5.Name = "imp_pu5"
        Me.imp_pu5.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu5.TabIndex = 504
        Me.imp_pu5.Text = "Label4"
        Me.imp_pu5.Visible = False
        '
        'imp_pu4
        '
        Me.imp_pu4.AutoSize = True
        Me.imp_pu4.Location = New System.Drawing.Point(530, 57)
        Me.imp_pu4.Name = "imp_pu4"
        Me.imp_pu4.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu4.TabIndex = 503
        Me.imp_pu4.Text = "Label4"
        Me.imp_pu4.Visible = False
        '
        'imp_pu3
        '
        Me.imp_pu3.AutoSize = True
        Me.imp_pu3.Location = New System.Drawing.Point(450, 57)
        Me.imp_pu3.Name = "imp_pu3"
        Me.imp_pu3.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu3.TabIndex = 502
        Me.imp_pu3.Text = "Label4"
        Me.imp_pu3.Visible = False
        '
        'imp_pu2
        '
        Me.imp_pu2.AutoSize = True
        Me.imp_pu2.Location = New System.Drawing.Point(376, 57)
        Me.imp_pu2.Name = "imp_pu2"
        Me.imp_pu2.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu2.TabIndex = 501
        Me.imp_pu2.Text = "Label4"
        Me.imp_pu2.Visible = False
        '
        'imp_pu1
        '
        Me.imp_pu1.AutoSize = True
        Me.imp_pu1.Location = New System.Drawing.Point(307, 57)
        Me.imp_pu1.Name = "imp_pu1"
        Me.imp_pu1.Size = New System.Drawing.Size(39, 13)
        Me.imp_pu1.TabIndex = 500
        Me.imp_pu1.Text = "Label4"
        Me.imp_pu1.Visible = False
        '
        't_pu9
        '
        Me.t_pu9.AutoSize = True
        Me.t_pu9.Location = New System.Drawing.Point(911, 52)
        Me.t_pu9.Name = "t_pu9"
        Me.t_pu9.Size = New System.Drawing.Size(39, 13)
        Me.t_pu9.TabIndex = 499
        Me.t_pu9.Text = "Label4"
        Me.t_pu9.Visible = False
        '
        't_pu7
        '
        Me.t_pu7.AutoSize = True
        Me.t_pu7.Location = New System.Drawing.Point(757, 52)
        Me.t_pu7.Name = "t_pu7"
        Me.t_pu7.Size = New System.Drawing.Size(39, 13)
        Me.t_pu7.TabIndex = 498
        Me.t_pu7.Text = "Label4"
        Me.t_pu7.Visible = False
        '
        't_pu8
        '
        Me.t_pu8.AutoSize = True
        Me.t_pu8.Location = New System.Drawing.Point(835, 52)
        Me.t_pu8.Name = "t_pu8"
        Me.t_pu8.Size = New System.Drawing.Size(39, 13)
        Me.t_pu8.TabIndex = 497
        Me.t_pu8.Text = "Label4"
        Me.t_pu8.Visible = False
        '
        't_pu6
        '
        Me.t_pu6.AutoSize = True
        Me.t_pu6.Location = New System.Drawing.Point(687, 52)
        Me.t_pu6.Name = "t_pu6"
        Me.t_pu6.Size = New System.Drawing.Size(39, 13)
        Me.t_pu6.TabIndex = 496
        Me.t_pu6.Text = "Label4"
        Me.t_pu6.Visible = False
        '
        't_pu5
        '
        Me.t_pu5.AutoSize = True
        Me.t_pu5.Location = New System.Drawing.Point(609, 52)
        Me.t_pu5.Name = "t_pu5"
        Me.t_pu5.Size = New System.Drawing.Size(39, 13)
        Me.t_pu5.TabIndex = 495
        Me.t_pu5.Text = "Label4"
        Me.t_pu5.Visible = False
        '
        't_pu4
        '
        Me.t_pu4.AutoSize = True
        Me.t_pu4.Location = New System.Drawing.Point(531, 52)
        Me.t_pu4.Name = "t_pu4"
        Me.t_pu4.Size = New System.Drawing.Size(39, 13)
        Me.t_pu4.TabIndex = 494
        Me.t_pu4.Text = "Label4"
        Me.t_pu4.Visible = False
        '
        't_pu3
        '
        Me.t_pu3.AutoSize = True
        Me.t_pu3.Location = New System.Drawing.Point(451, 52)
        Me.t_pu3.Name = "t_pu3"
        Me.t_pu3.Size = New System.Drawing.Size(39, 13)
        Me.t_pu3.TabIndex = 493
        Me.t_pu3.Text = "Label4"
        Me.t_pu3.Visible = False
        '
        't_pu2
        '
        Me.t_pu2.AutoSize = True
        Me.t_pu2.Location = New System.Drawing.Point(377, 52)
        Me.t_pu2.Name = "t_pu2"
        Me.t_pu2.Size = New System.Drawing.Size(39, 13)
        Me.t_pu2.TabIndex = 492
        Me.t_pu2.Text = "Label4"
        Me.t_pu2.Visible = False
        '
        't_pu1
        '
        Me.t_pu1.AutoSize = True
        Me.t_pu1.Location = New System.Drawing.Point(308, 52)
        Me.t_pu1.Name = "t_pu1"
        Me.t_pu1.Size = New System.Drawing.Size(39, 13)
        Me.t_pu1.TabIndex = 491
        Me.t_pu1.Text = "Label4"
        Me.t_pu1.Visible = False
        '
        'Pu
        '
        Me.Pu.AutoSize = True
        Me.Pu.BackColor = System.Drawing.Color.White
        Me.Pu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pu.ForeColor = System.Drawing.Color.DarkRed
        Me.Pu.Location = New System.Drawing.Point(839, 5)
        Me.Pu.Name = "Pu"
        Me.Pu.Size = New System.Drawing.Size(80, 13)
        Me.Pu.TabIndex = 490
        Me.Pu.Text = "Precio Unico"
        Me.Pu.Visible = False
        '
        'en_invitacion
        '
        Me.en_invitacion.Location = New System.Drawing.Point(1001, 255)
        Me.en_invitacion.Name = "en_invitacion"
        Me.en_invitacion.Size = New System.Drawing.Size(18, 20)
        Me.en_invitacion.TabIndex = 489
        Me.en_invitacion.Visible = False
        '
        'impr_arqueo_auto
        '
        Me.impr_arqueo_auto.Location = New System.Drawing.Point(1000, 283)
        Me.impr_arqueo_auto.Name = "impr_arqueo_auto"
        Me.impr_arqueo_auto.Size = New System.Drawing.Size(18, 20)
        Me.impr_arqueo_auto.TabIndex = 488
        Me.impr_arqueo_auto.Visible = False
        '
        'sesion_arqueo
        '
        Me.sesion_arqueo.Location = New System.Drawing.Point(1001, 442)
        Me.sesion_arqueo.Name = "sesion_arqueo"
        Me.sesion_arqueo.Size = New System.Drawing.Size(18, 20)
        Me.sesion_arqueo.TabIndex = 487
        Me.sesion_arqueo.Visible = False
        '
        'toti
        '
        Me.toti.Location = New System.Drawing.Point(1002, 419)
        Me.toti.Name = "toti"
        Me.toti.Size = New System.Drawing.Size(18, 20)
        Me.toti.TabIndex = 486
        Me.toti.Visible = False
        '
        'totr
        '
        Me.totr.Location = New System.Drawing.Point(1000, 396)
        Me.totr.Name = "totr"
        Me.totr.Size = New System.Drawing.Size(20, 20)
        Me.totr.TabIndex = 485
        Me.totr.Visible = False
        '
        'totvh
        '
        Me.totvh.Location = New System.Drawing.Point(1002, 370)
        Me.totvh.Name = "totvh"
        Me.totvh.Size = New System.Drawing.Size(18, 20)
        Me.totvh.TabIndex = 484
        Me.totvh.Visible = False
        '
        'totvt
        '
        Me.totvt.Location = New System.Drawing.Point(1001, 347)
        Me.totvt.Name = "totvt"
        Me.totvt.Size = New System.Drawing.Size(18, 20)
        Me.totvt.TabIndex = 483
        Me.totvt.Visible = False
        '
        'totvc
        '
        Me.totvc.Location = New System.Drawing.Point(1001, 324)
        Me.totvc.Name = "totvc"
        Me.totvc.Size = New System.Drawing.Size(18, 20)
        Me.totvc.TabIndex = 482
        Me.totvc.Visible = False
        '
        'totti
        '
        Me.totti.Location = New System.Drawing.Point(1001, 302)
        Me.totti.Name = "totti"
        Me.totti.Size = New System.Drawing.Size(18, 20)
        Me.totti.TabIndex = 481
        Me.totti.Visible = False
        '
        'puerto_cajon
        '
        Me.puerto_cajon.Location = New System.Drawing.Point(1011, 585)
        Me.puerto_cajon.Name = "puerto_cajon"
        Me.puerto_cajon.Size = New System.Drawing.Size(18, 20)
        Me.puerto_cajon.TabIndex = 480
        Me.puerto_cajon.Visible = False
        '
        'PrintDocument2
        '
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(514, 495)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(47, 40)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 470
        Me.PictureBox2.TabStop = False
        '
        'vueltas2
        '
        Me.vueltas2.AutoSize = True
        Me.vueltas2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vueltas2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.vueltas2.Location = New System.Drawing.Point(188, 22)
        Me.vueltas2.Name = "vueltas2"
        Me.vueltas2.Size = New System.Drawing.Size(40, 18)
        Me.vueltas2.TabIndex = 217
        Me.vueltas2.Text = "0,00"
        Me.vueltas2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(133, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 216
        Me.Label7.Text = "Vueltas:"
        '
        'atotal2
        '
        Me.atotal2.AutoSize = True
        Me.atotal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atotal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.atotal2.Location = New System.Drawing.Point(51, 22)
        Me.atotal2.Name = "atotal2"
        Me.atotal2.Size = New System.Drawing.Size(40, 18)
        Me.atotal2.TabIndex = 215
        Me.atotal2.Text = "0,00"
        Me.atotal2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.Location = New System.Drawing.Point(9, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 15)
        Me.Label12.TabIndex = 214
        Me.Label12.Text = "Total:"
        '
        'andto2
        '
        Me.andto2.AutoSize = True
        Me.andto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.andto2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.andto2.Location = New System.Drawing.Point(171, 67)
        Me.andto2.Name = "andto2"
        Me.andto2.Size = New System.Drawing.Size(17, 18)
        Me.andto2.TabIndex = 213
        Me.andto2.Text = "0"
        '
        'ancli2
        '
        Me.ancli2.AutoSize = True
        Me.ancli2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ancli2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ancli2.Location = New System.Drawing.Point(69, 44)
        Me.ancli2.Name = "ancli2"
        Me.ancli2.Size = New System.Drawing.Size(70, 18)
        Me.ancli2.TabIndex = 210
        Me.ancli2.Text = "Ninguno"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(142, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 15)
        Me.Label20.TabIndex = 212
        Me.Label20.Text = "Dto:"
        '
        'ascli2
        '
        Me.ascli2.AutoSize = True
        Me.ascli2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ascli2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ascli2.Location = New System.Drawing.Point(55, 67)
        Me.ascli2.Name = "ascli2"
        Me.ascli2.Size = New System.Drawing.Size(40, 18)
        Me.ascli2.TabIndex = 211
        Me.ascli2.Text = "0,00"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label21.Location = New System.Drawing.Point(9, 44)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 15)
        Me.Label21.TabIndex = 208
        Me.Label21.Text = "Cliente:"
        '
        'formapago
        '
        Me.formapago.Location = New System.Drawing.Point(657, 484)
        Me.formapago.Name = "formapago"
        Me.formapago.Size = New System.Drawing.Size(100, 20)
        Me.formapago.TabIndex = 448
        Me.formapago.Visible = False
        '
        'codcam
        '
        Me.codcam.Location = New System.Drawing.Point(443, 437)
        Me.codcam.Name = "codcam"
        Me.codcam.Size = New System.Drawing.Size(27, 20)
        Me.codcam.TabIndex = 447
        Me.codcam.Visible = False
        '
        'codcli
        '
        Me.codcli.Location = New System.Drawing.Point(596, 362)
        Me.codcli.Name = "codcli"
        Me.codcli.Size = New System.Drawing.Size(27, 20)
        Me.codcli.TabIndex = 442
        Me.codcli.Visible = False
        '
        'activoc
        '
        Me.activoc.Location = New System.Drawing.Point(87, -25)
        Me.activoc.Name = "activoc"
        Me.activoc.Size = New System.Drawing.Size(27, 20)
        Me.activoc.TabIndex = 441
        Me.activoc.Visible = False
        '
        'ntc
        '
        Me.ntc.Location = New System.Drawing.Point(579, 347)
        Me.ntc.Name = "ntc"
        Me.ntc.Size = New System.Drawing.Size(27, 20)
        Me.ntc.TabIndex = 440
        Me.ntc.Visible = False
        '
        'tcli
        '
        Me.tcli.Location = New System.Drawing.Point(551, 351)
        Me.tcli.Name = "tcli"
        Me.tcli.Size = New System.Drawing.Size(27, 20)
        Me.tcli.TabIndex = 439
        Me.tcli.Visible = False
        '
        'puntos
        '
        Me.puntos.Location = New System.Drawing.Point(490, 362)
        Me.puntos.Name = "puntos"
        Me.puntos.Size = New System.Drawing.Size(27, 20)
        Me.puntos.TabIndex = 438
        Me.puntos.Visible = False
        '
        'saldo
        '
        Me.saldo.Location = New System.Drawing.Point(462, 351)
        Me.saldo.Name = "saldo"
        Me.saldo.Size = New System.Drawing.Size(28, 20)
        Me.saldo.TabIndex = 437
        Me.saldo.Visible = False
        '
        'nt
        '
        Me.nt.Location = New System.Drawing.Point(711, 437)
        Me.nt.Name = "nt"
        Me.nt.Size = New System.Drawing.Size(100, 20)
        Me.nt.TabIndex = 436
        Me.nt.Visible = False
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.Location = New System.Drawing.Point(374, 369)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 60)
        Me.Button7.TabIndex = 435
        Me.Button7.Text = "Camarero"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.Location = New System.Drawing.Point(304, 489)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 60)
        Me.Button5.TabIndex = 434
        Me.Button5.Text = "Invitacion"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.Location = New System.Drawing.Point(304, 369)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 60)
        Me.Button2.TabIndex = 433
        Me.Button2.Text = "Borrar Linea"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'total
        '
        Me.total.AutoSize = True
        Me.total.BackColor = System.Drawing.Color.Transparent
        Me.total.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total.ForeColor = System.Drawing.Color.White
        Me.total.Location = New System.Drawing.Point(59, 308)
        Me.total.Name = "total"
        Me.total.Size = New System.Drawing.Size(75, 33)
        Me.total.TabIndex = 432
        Me.total.Text = "0,00"
        Me.total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label2.Location = New System.Drawing.Point(12, 320)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 18)
        Me.Label2.TabIndex = 431
        Me.Label2.Text = "Total:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridView1.Location = New System.Drawing.Point(3, 23)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        DataGridViewCellStyle23.NullValue = Nothing
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(290, 227)
        Me.DataGridView1.TabIndex = 430
        '
        'pic
        '
        Me.pic.Location = New System.Drawing.Point(730, 561)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(46, 20)
        Me.pic.TabIndex = 429
        Me.pic.Visible = False
        '
        'pis
        '
        Me.pis.Location = New System.Drawing.Point(400, 515)
        Me.pis.Name = "pis"
        Me.pis.Size = New System.Drawing.Size(46, 20)
        Me.pis.TabIndex = 428
        Me.pis.Visible = False
        '
        'cps
        '
        Me.cps.Location = New System.Drawing.Point(516, 484)
        Me.cps.Name = "cps"
        Me.cps.Size = New System.Drawing.Size(45, 20)
        Me.cps.TabIndex = 426
        Me.cps.Visible = False
        '
        'tpc
        '
        Me.tpc.Location = New System.Drawing.Point(465, 484)
        Me.tpc.Name = "tpc"
        Me.tpc.Size = New System.Drawing.Size(45, 20)
        Me.tpc.TabIndex = 425
        Me.tpc.Visible = False
        '
        'tps
        '
        Me.tps.Location = New System.Drawing.Point(415, 484)
        Me.tps.Name = "tps"
        Me.tps.Size = New System.Drawing.Size(45, 20)
        Me.tps.TabIndex = 424
        Me.tps.Visible = False
        '
        'pc
        '
        Me.pc.Location = New System.Drawing.Point(364, 484)
        Me.pc.Name = "pc"
        Me.pc.Size = New System.Drawing.Size(45, 20)
        Me.pc.TabIndex = 423
        Me.pc.Visible = False
        '
        'ps
        '
        Me.ps.Location = New System.Drawing.Point(313, 484)
        Me.ps.Name = "ps"
        Me.ps.Size = New System.Drawing.Size(45, 20)
        Me.ps.TabIndex = 422
        Me.ps.Visible = False
        '
        'idart38
        '
        Me.idart38.AutoSize = True
        Me.idart38.Location = New System.Drawing.Point(868, 291)
        Me.idart38.Name = "idart38"
        Me.idart38.Size = New System.Drawing.Size(45, 13)
        Me.idart38.TabIndex = 415
        Me.idart38.Text = "Label32"
        Me.idart38.Visible = False
        '
        'idart37
        '
        Me.idart37.AutoSize = True
        Me.idart37.Location = New System.Drawing.Point(790, 291)
        Me.idart37.Name = "idart37"
        Me.idart37.Size = New System.Drawing.Size(45, 13)
        Me.idart37.TabIndex = 414
        Me.idart37.Text = "Label33"
        Me.idart37.Visible = False
        '
        'idart36
        '
        Me.idart36.AutoSize = True
        Me.idart36.Location = New System.Drawing.Point(712, 288)
        Me.idart36.Name = "idart36"
        Me.idart36.Size = New System.Drawing.Size(45, 13)
        Me.idart36.TabIndex = 413
        Me.idart36.Text = "Label34"
        Me.idart36.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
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
        Me.GroupBox1.Location = New System.Drawing.Point(15, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 103)
        Me.GroupBox1.TabIndex = 479
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ultimo Ticket"
        Me.GroupBox1.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label23.Location = New System.Drawing.Point(9, 67)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 15)
        Me.Label23.TabIndex = 209
        Me.Label23.Text = "Saldo:"
        '
        'n_impre_coci
        '
        Me.n_impre_coci.Location = New System.Drawing.Point(1009, 562)
        Me.n_impre_coci.Name = "n_impre_coci"
        Me.n_impre_coci.Size = New System.Drawing.Size(20, 20)
        Me.n_impre_coci.TabIndex = 478
        Me.n_impre_coci.Visible = False
        '
        'impri_Auto_tick_coci
        '
        Me.impri_Auto_tick_coci.Location = New System.Drawing.Point(1011, 536)
        Me.impri_Auto_tick_coci.Name = "impri_Auto_tick_coci"
        Me.impri_Auto_tick_coci.Size = New System.Drawing.Size(18, 20)
        Me.impri_Auto_tick_coci.TabIndex = 477
        Me.impri_Auto_tick_coci.Visible = False
        '
        'tiene_impre_coci
        '
        Me.tiene_impre_coci.Location = New System.Drawing.Point(1010, 513)
        Me.tiene_impre_coci.Name = "tiene_impre_coci"
        Me.tiene_impre_coci.Size = New System.Drawing.Size(18, 20)
        Me.tiene_impre_coci.TabIndex = 476
        Me.tiene_impre_coci.Visible = False
        '
        'imprimir_Ticket_Aut
        '
        Me.imprimir_Ticket_Aut.Location = New System.Drawing.Point(1010, 490)
        Me.imprimir_Ticket_Aut.Name = "imprimir_Ticket_Aut"
        Me.imprimir_Ticket_Aut.Size = New System.Drawing.Size(18, 20)
        Me.imprimir_Ticket_Aut.TabIndex = 475
        Me.imprimir_Ticket_Aut.Visible = False
        '
        'tiene_Cajon
        '
        Me.tiene_Cajon.Location = New System.Drawing.Point(1010, 468)
        Me.tiene_Cajon.Name = "tiene_Cajon"
        Me.tiene_Cajon.Size = New System.Drawing.Size(18, 20)
        Me.tiene_Cajon.TabIndex = 474
        Me.tiene_Cajon.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("MS Reference Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(514, 538)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 8)
        Me.Label14.TabIndex = 472
        Me.Label14.Text = "Software - Biometria - Seguridad"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(562, 521)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 15)
        Me.Label16.TabIndex = 471
        Me.Label16.Text = "VelneNix"
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button18.Location = New System.Drawing.Point(584, 429)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(70, 60)
        Me.Button18.TabIndex = 469
        Me.Button18.Text = " Cobro Fracionado"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button19.Location = New System.Drawing.Point(514, 429)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(70, 60)
        Me.Button19.TabIndex = 303
        Me.Button19.Text = " "
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Enabled = False
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button20.Location = New System.Drawing.Point(652, 429)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(70, 60)
        Me.Button20.TabIndex = 468
        Me.Button20.Text = "Imprimir en Cocina"
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button21.Location = New System.Drawing.Point(444, 429)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(70, 60)
        Me.Button21.TabIndex = 467
        Me.Button21.Text = " Cliente Contado"
        Me.Button21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button22.Location = New System.Drawing.Point(374, 429)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(70, 60)
        Me.Button22.TabIndex = 466
        Me.Button22.Text = " Cliente"
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button22.UseVisualStyleBackColor = True
        '
        'impfp2
        '
        Me.impfp2.AutoSize = True
        Me.impfp2.Location = New System.Drawing.Point(310, 445)
        Me.impfp2.Name = "impfp2"
        Me.impfp2.Size = New System.Drawing.Size(39, 13)
        Me.impfp2.TabIndex = 465
        Me.impfp2.Text = "Label4"
        Me.impfp2.Visible = False
        '
        'impfp1
        '
        Me.impfp1.AutoSize = True
        Me.impfp1.Location = New System.Drawing.Point(260, 434)
        Me.impfp1.Name = "impfp1"
        Me.impfp1.Size = New System.Drawing.Size(39, 13)
        Me.impfp1.TabIndex = 464
        Me.impfp1.Text = "Label4"
        Me.impfp1.Visible = False
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button17.Location = New System.Drawing.Point(794, 368)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(70, 60)
        Me.Button17.TabIndex = 463
        Me.Button17.Text = "Tickets Aparcados"
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button16.Location = New System.Drawing.Point(724, 368)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(70, 60)
        Me.Button16.TabIndex = 462
        Me.Button16.Text = "Ultimos Tickets"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button15.Location = New System.Drawing.Point(584, 368)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(70, 60)
        Me.Button15.TabIndex = 461
        Me.Button15.Text = "Reservas"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button14.Location = New System.Drawing.Point(514, 368)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(70, 60)
        Me.Button14.TabIndex = 460
        Me.Button14.Text = "Mesas"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.Location = New System.Drawing.Point(654, 368)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(70, 60)
        Me.Button4.TabIndex = 459
        Me.Button4.Text = "Imprimir Ticket"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridView2.Location = New System.Drawing.Point(612, 371)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridView2.Size = New System.Drawing.Size(240, 121)
        Me.DataGridView2.TabIndex = 458
        Me.DataGridView2.Visible = False
        '
        'cantpri
        '
        Me.cantpri.Location = New System.Drawing.Point(540, 442)
        Me.cantpri.Name = "cantpri"
        Me.cantpri.Size = New System.Drawing.Size(30, 20)
        Me.cantpri.TabIndex = 457
        Me.cantpri.Text = "1"
        Me.cantpri.Visible = False
        '
        'cant
        '
        Me.cant.Location = New System.Drawing.Point(576, 442)
        Me.cant.Name = "cant"
        Me.cant.Size = New System.Drawing.Size(30, 20)
        Me.cant.TabIndex = 456
        Me.cant.Visible = False
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button13.Location = New System.Drawing.Point(444, 368)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(70, 60)
        Me.Button13.TabIndex = 455
        Me.Button13.Text = "Apertura de Cajon"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.antnpto)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.andto)
        Me.Panel1.Controls.Add(Me.ancli)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.ascli)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.vueltas)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.atotal)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(3, 252)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(289, 44)
        Me.Panel1.TabIndex = 454
        '
        'antnpto
        '
        Me.antnpto.AutoSize = True
        Me.antnpto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.antnpto.ForeColor = System.Drawing.Color.LightGray
        Me.antnpto.Location = New System.Drawing.Point(265, 25)
        Me.antnpto.Name = "antnpto"
        Me.antnpto.Size = New System.Drawing.Size(11, 12)
        Me.antnpto.TabIndex = 217
        Me.antnpto.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(188, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 12)
        Me.Label6.TabIndex = 214
        Me.Label6.Text = "Dto:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(224, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 12)
        Me.Label19.TabIndex = 216
        Me.Label19.Text = "Puntos:"
        '
        'andto
        '
        Me.andto.AutoSize = True
        Me.andto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.andto.ForeColor = System.Drawing.Color.LightGray
        Me.andto.Location = New System.Drawing.Point(209, 25)
        Me.andto.Name = "andto"
        Me.andto.Size = New System.Drawing.Size(11, 12)
        Me.andto.TabIndex = 215
        Me.andto.Text = "0"
        '
        'ancli
        '
        Me.ancli.AutoSize = True
        Me.ancli.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ancli.ForeColor = System.Drawing.Color.LightGray
        Me.ancli.Location = New System.Drawing.Point(35, 25)
        Me.ancli.Name = "ancli"
        Me.ancli.Size = New System.Drawing.Size(46, 12)
        Me.ancli.TabIndex = 212
        Me.ancli.Text = "Ninguno"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(2, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 12)
        Me.Label10.TabIndex = 210
        Me.Label10.Text = "Cliente:"
        '
        'ascli
        '
        Me.ascli.AutoSize = True
        Me.ascli.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ascli.ForeColor = System.Drawing.Color.LightGray
        Me.ascli.Location = New System.Drawing.Point(149, 25)
        Me.ascli.Name = "ascli"
        Me.ascli.Size = New System.Drawing.Size(27, 12)
        Me.ascli.TabIndex = 213
        Me.ascli.Text = "0,00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(120, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 12)
        Me.Label9.TabIndex = 211
        Me.Label9.Text = "Saldo:"
        '
        'imp_sdto
        '
        Me.imp_sdto.Location = New System.Drawing.Point(206, 323)
        Me.imp_sdto.Name = "imp_sdto"
        Me.imp_sdto.Size = New System.Drawing.Size(30, 20)
        Me.imp_sdto.TabIndex = 452
        Me.imp_sdto.Visible = False
        '
        'idart39
        '
        Me.idart39.AutoSize = True
        Me.idart39.Location = New System.Drawing.Point(949, 291)
        Me.idart39.Name = "idart39"
        Me.idart39.Size = New System.Drawing.Size(45, 13)
        Me.idart39.TabIndex = 416
        Me.idart39.Text = "Label31"
        Me.idart39.Visible = False
        '
        'Nlocal
        '
        Me.Nlocal.BackColor = System.Drawing.Color.Transparent
        Me.Nlocal.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nlocal.Name = "Nlocal"
        Me.Nlocal.Size = New System.Drawing.Size(26, 19)
        Me.Nlocal.Text = "---"
        '
        'mp
        '
        Me.mp.ActiveLinkColor = System.Drawing.Color.Black
        Me.mp.BackColor = System.Drawing.Color.Green
        Me.mp.ForeColor = System.Drawing.Color.White
        Me.mp.Name = "mp"
        Me.mp.Size = New System.Drawing.Size(25, 19)
        Me.mp.Text = "MP"
        '
        'md
        '
        Me.md.BackColor = System.Drawing.Color.Red
        Me.md.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.md.ForeColor = System.Drawing.Color.White
        Me.md.Name = "md"
        Me.md.Size = New System.Drawing.Size(30, 19)
        Me.md.Text = "MD"
        Me.md.Visible = False
        '
        'nmesa
        '
        Me.nmesa.BackColor = System.Drawing.Color.Transparent
        Me.nmesa.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.nmesa.Name = "nmesa"
        Me.nmesa.Size = New System.Drawing.Size(17, 19)
        Me.nmesa.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(35, 19)
        Me.ToolStripStatusLabel2.Text = "Mesa"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(158, 19)
        Me.ToolStripStatusLabel3.Text = "Velnenix Biometria © 2011"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(20, 15)
        Me.ToolStripStatusLabel8.Text = "ST"
        Me.ToolStripStatusLabel8.Visible = False
        '
        'cantidad
        '
        Me.cantidad.AutoSize = True
        Me.cantidad.Location = New System.Drawing.Point(9, 197)
        Me.cantidad.Name = "cantidad"
        Me.cantidad.Size = New System.Drawing.Size(0, 13)
        Me.cantidad.TabIndex = 19
        '
        'Button50
        '
        Me.Button50.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button50.ForeColor = System.Drawing.Color.Red
        Me.Button50.Location = New System.Drawing.Point(209, 145)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(65, 45)
        Me.Button50.TabIndex = 18
        Me.Button50.Text = "-"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button31)
        Me.TabPage1.Controls.Add(Me.cantidad)
        Me.TabPage1.Controls.Add(Me.Button12)
        Me.TabPage1.Controls.Add(Me.Button50)
        Me.TabPage1.Controls.Add(Me.Button51)
        Me.TabPage1.Controls.Add(Me.Button52)
        Me.TabPage1.Controls.Add(Me.Button53)
        Me.TabPage1.Controls.Add(Me.Button46)
        Me.TabPage1.Controls.Add(Me.Button47)
        Me.TabPage1.Controls.Add(Me.Button48)
        Me.TabPage1.Controls.Add(Me.Button49)
        Me.TabPage1.Controls.Add(Me.Button42)
        Me.TabPage1.Controls.Add(Me.Button44)
        Me.TabPage1.Controls.Add(Me.Button45)
        Me.TabPage1.Controls.Add(Me.Button39)
        Me.TabPage1.Controls.Add(Me.Button38)
        Me.TabPage1.Controls.Add(Me.Button43)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(277, 210)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Teclas"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(209, 50)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(65, 45)
        Me.Button31.TabIndex = 6
        Me.Button31.Text = "DTO. de Ticket"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(209, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(65, 45)
        Me.Button12.TabIndex = 5
        Me.Button12.Text = "DTO. de Linea"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Location = New System.Drawing.Point(141, 145)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(65, 45)
        Me.Button51.TabIndex = 17
        Me.Button51.Text = "Borrar"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.Location = New System.Drawing.Point(74, 145)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(65, 45)
        Me.Button52.TabIndex = 16
        Me.Button52.Text = ","
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button53.Location = New System.Drawing.Point(9, 145)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(65, 45)
        Me.Button53.TabIndex = 15
        Me.Button53.Text = "0"
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.Enabled = False
        Me.Button46.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button46.Location = New System.Drawing.Point(209, 97)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(65, 45)
        Me.Button46.TabIndex = 14
        Me.Button46.Text = "+"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button47.Location = New System.Drawing.Point(141, 97)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(65, 45)
        Me.Button47.TabIndex = 13
        Me.Button47.Text = "3"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button48
        '
        Me.Button48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.Location = New System.Drawing.Point(74, 97)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(65, 45)
        Me.Button48.TabIndex = 12
        Me.Button48.Text = "2"
        Me.Button48.UseVisualStyleBackColor = True
        '
        'Button49
        '
        Me.Button49.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button49.Location = New System.Drawing.Point(9, 97)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(65, 45)
        Me.Button49.TabIndex = 11
        Me.Button49.Text = "1"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.Location = New System.Drawing.Point(141, 50)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(65, 45)
        Me.Button42.TabIndex = 9
        Me.Button42.Text = "6"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.Location = New System.Drawing.Point(74, 50)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(65, 45)
        Me.Button44.TabIndex = 8
        Me.Button44.Text = "5"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.Location = New System.Drawing.Point(9, 50)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(65, 45)
        Me.Button45.TabIndex = 7
        Me.Button45.Text = "4"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button39.Location = New System.Drawing.Point(141, 3)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(65, 45)
        Me.Button39.TabIndex = 5
        Me.Button39.Text = "9"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button38.Location = New System.Drawing.Point(74, 3)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(65, 45)
        Me.Button38.TabIndex = 4
        Me.Button38.Text = "8"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.Location = New System.Drawing.Point(9, 3)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(65, 45)
        Me.Button43.TabIndex = 3
        Me.Button43.Text = "7"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'comedor
        '
        Me.comedor.BackColor = System.Drawing.Color.Transparent
        Me.comedor.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.comedor.Name = "comedor"
        Me.comedor.Size = New System.Drawing.Size(17, 19)
        Me.comedor.Text = "0"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.AccessibleDescription = "Comedor"
        Me.ToolStripStatusLabel9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(57, 19)
        Me.ToolStripStatusLabel9.Text = "Comedor"
        '
        'Nticket
        '
        Me.Nticket.BackColor = System.Drawing.Color.Transparent
        Me.Nticket.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nticket.Name = "Nticket"
        Me.Nticket.Size = New System.Drawing.Size(31, 19)
        Me.Nticket.Text = "----"
        '
        'TicketN
        '
        Me.TicketN.BackColor = System.Drawing.Color.Transparent
        Me.TicketN.Name = "TicketN"
        Me.TicketN.Size = New System.Drawing.Size(56, 19)
        Me.TicketN.Text = "Ticket Nº"
        '
        'Ntpv
        '
        Me.Ntpv.BackColor = System.Drawing.Color.Transparent
        Me.Ntpv.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Ntpv.Name = "Ntpv"
        Me.Ntpv.Size = New System.Drawing.Size(26, 19)
        Me.Ntpv.Text = "---"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(45, 19)
        Me.ToolStripStatusLabel5.Text = "TPV Nº"
        '
        'vendedor
        '
        Me.vendedor.BackColor = System.Drawing.Color.Transparent
        Me.vendedor.Name = "vendedor"
        Me.vendedor.Size = New System.Drawing.Size(58, 19)
        Me.vendedor.Text = "Vendedor"
        '
        'Nvend
        '
        Me.Nvend.BackColor = System.Drawing.Color.Transparent
        Me.Nvend.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nvend.Name = "Nvend"
        Me.Nvend.Size = New System.Drawing.Size(31, 19)
        Me.Nvend.Text = "----"
        '
        'ntarifa
        '
        Me.ntarifa.BackColor = System.Drawing.Color.Transparent
        Me.ntarifa.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ntarifa.Name = "ntarifa"
        Me.ntarifa.Size = New System.Drawing.Size(17, 19)
        Me.ntarifa.Text = "1"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(37, 19)
        Me.ToolStripStatusLabel6.Text = "Tarifa"
        '
        'Ncliente
        '
        Me.Ncliente.BackColor = System.Drawing.Color.Transparent
        Me.Ncliente.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Ncliente.Name = "Ncliente"
        Me.Ncliente.Size = New System.Drawing.Size(31, 19)
        Me.Ncliente.Text = "----"
        '
        'cliente
        '
        Me.cliente.BackColor = System.Drawing.Color.Transparent
        Me.cliente.Name = "cliente"
        Me.cliente.Size = New System.Drawing.Size(44, 19)
        Me.cliente.Text = "Cliente"
        '
        'idart35
        '
        Me.idart35.AutoSize = True
        Me.idart35.Location = New System.Drawing.Point(642, 288)
        Me.idart35.Name = "idart35"
        Me.idart35.Size = New System.Drawing.Size(45, 13)
        Me.idart35.TabIndex = 412
        Me.idart35.Text = "Label35"
        Me.idart35.Visible = False
        '
        'idart34
        '
        Me.idart34.AutoSize = True
        Me.idart34.Location = New System.Drawing.Point(561, 288)
        Me.idart34.Name = "idart34"
        Me.idart34.Size = New System.Drawing.Size(45, 13)
        Me.idart34.TabIndex = 411
        Me.idart34.Text = "Label36"
        Me.idart34.Visible = False
        '
        'idart33
        '
        Me.idart33.AutoSize = True
        Me.idart33.Location = New System.Drawing.Point(481, 291)
        Me.idart33.Name = "idart33"
        Me.idart33.Size = New System.Drawing.Size(45, 13)
        Me.idart33.TabIndex = 410
        Me.idart33.Text = "Label37"
        Me.idart33.Visible = False
        '
        'idart32
        '
        Me.idart32.AutoSize = True
        Me.idart32.Location = New System.Drawing.Point(406, 291)
        Me.idart32.Name = "idart32"
        Me.idart32.Size = New System.Drawing.Size(45, 13)
        Me.idart32.TabIndex = 409
        Me.idart32.Text = "Label38"
        Me.idart32.Visible = False
        '
        'idart29
        '
        Me.idart29.AutoSize = True
        Me.idart29.Location = New System.Drawing.Point(949, 228)
        Me.idart29.Name = "idart29"
        Me.idart29.Size = New System.Drawing.Size(45, 13)
        Me.idart29.TabIndex = 406
        Me.idart29.Text = "Label21"
        Me.idart29.Visible = False
        '
        'idart31
        '
        Me.idart31.AutoSize = True
        Me.idart31.Location = New System.Drawing.Point(332, 291)
        Me.idart31.Name = "idart31"
        Me.idart31.Size = New System.Drawing.Size(45, 13)
        Me.idart31.TabIndex = 408
        Me.idart31.Text = "Label39"
        Me.idart31.Visible = False
        '
        'idart30
        '
        Me.idart30.AutoSize = True
        Me.idart30.Location = New System.Drawing.Point(254, 258)
        Me.idart30.Name = "idart30"
        Me.idart30.Size = New System.Drawing.Size(39, 13)
        Me.idart30.TabIndex = 407
        Me.idart30.Text = "Label2"
        Me.idart30.Visible = False
        '
        'idart28
        '
        Me.idart28.AutoSize = True
        Me.idart28.Location = New System.Drawing.Point(868, 228)
        Me.idart28.Name = "idart28"
        Me.idart28.Size = New System.Drawing.Size(45, 13)
        Me.idart28.TabIndex = 405
        Me.idart28.Text = "Label22"
        Me.idart28.Visible = False
        '
        'idart27
        '
        Me.idart27.AutoSize = True
        Me.idart27.Location = New System.Drawing.Point(790, 228)
        Me.idart27.Name = "idart27"
        Me.idart27.Size = New System.Drawing.Size(45, 13)
        Me.idart27.TabIndex = 404
        Me.idart27.Text = "Label23"
        Me.idart27.Visible = False
        '
        'idart26
        '
        Me.idart26.AutoSize = True
        Me.idart26.Location = New System.Drawing.Point(712, 225)
        Me.idart26.Name = "idart26"
        Me.idart26.Size = New System.Drawing.Size(45, 13)
        Me.idart26.TabIndex = 403
        Me.idart26.Text = "Label24"
        Me.idart26.Visible = False
        '
        'idart23
        '
        Me.idart23.AutoSize = True
        Me.idart23.Location = New System.Drawing.Point(481, 228)
        Me.idart23.Name = "idart23"
        Me.idart23.Size = New System.Drawing.Size(45, 13)
        Me.idart23.TabIndex = 400
        Me.idart23.Text = "Label27"
        Me.idart23.Visible = False
        '
        'idart25
        '
        Me.idart25.AutoSize = True
        Me.idart25.Location = New System.Drawing.Point(642, 225)
        Me.idart25.Name = "idart25"
        Me.idart25.Size = New System.Drawing.Size(45, 13)
        Me.idart25.TabIndex = 402
        Me.idart25.Text = "Label25"
        Me.idart25.Visible = False
        '
        'idart24
        '
        Me.idart24.AutoSize = True
        Me.idart24.Location = New System.Drawing.Point(561, 225)
        Me.idart24.Name = "idart24"
        Me.idart24.Size = New System.Drawing.Size(45, 13)
        Me.idart24.TabIndex = 401
        Me.idart24.Text = "Label26"
        Me.idart24.Visible = False
        '
        'idart22
        '
        Me.idart22.AutoSize = True
        Me.idart22.Location = New System.Drawing.Point(406, 228)
        Me.idart22.Name = "idart22"
        Me.idart22.Size = New System.Drawing.Size(45, 13)
        Me.idart22.TabIndex = 399
        Me.idart22.Text = "Label28"
        Me.idart22.Visible = False
        '
        'idart21
        '
        Me.idart21.AutoSize = True
        Me.idart21.Location = New System.Drawing.Point(332, 228)
        Me.idart21.Name = "idart21"
        Me.idart21.Size = New System.Drawing.Size(45, 13)
        Me.idart21.TabIndex = 398
        Me.idart21.Text = "Label29"
        Me.idart21.Visible = False
        '
        'idart20
        '
        Me.idart20.AutoSize = True
        Me.idart20.Location = New System.Drawing.Point(254, 267)
        Me.idart20.Name = "idart20"
        Me.idart20.Size = New System.Drawing.Size(39, 13)
        Me.idart20.TabIndex = 397
        Me.idart20.Text = "Label2"
        Me.idart20.Visible = False
        '
        'idart19
        '
        Me.idart19.AutoSize = True
        Me.idart19.Location = New System.Drawing.Point(949, 165)
        Me.idart19.Name = "idart19"
        Me.idart19.Size = New System.Drawing.Size(45, 13)
        Me.idart19.TabIndex = 396
        Me.idart19.Text = "Label11"
        Me.idart19.Visible = False
        '
        'idart18
        '
        Me.idart18.AutoSize = True
        Me.idart18.Location = New System.Drawing.Point(868, 165)
        Me.idart18.Name = "idart18"
        Me.idart18.Size = New System.Drawing.Size(45, 13)
        Me.idart18.TabIndex = 395
        Me.idart18.Text = "Label12"
        Me.idart18.Visible = False
        '
        'idart17
        '
        Me.idart17.AutoSize = True
        Me.idart17.Location = New System.Drawing.Point(790, 165)
        Me.idart17.Name = "idart17"
        Me.idart17.Size = New System.Drawing.Size(45, 13)
        Me.idart17.TabIndex = 394
        Me.idart17.Text = "Label13"
        Me.idart17.Visible = False
        '
        'idart16
        '
        Me.idart16.AutoSize = True
        Me.idart16.Location = New System.Drawing.Point(712, 162)
        Me.idart16.Name = "idart16"
        Me.idart16.Size = New System.Drawing.Size(45, 13)
        Me.idart16.TabIndex = 393
        Me.idart16.Text = "Label14"
        Me.idart16.Visible = False
        '
        'idart15
        '
        Me.idart15.AutoSize = True
        Me.idart15.Location = New System.Drawing.Point(642, 162)
        Me.idart15.Name = "idart15"
        Me.idart15.Size = New System.Drawing.Size(45, 13)
        Me.idart15.TabIndex = 392
        Me.idart15.Text = "Label15"
        Me.idart15.Visible = False
        '
        'idart14
        '
        Me.idart14.AutoSize = True
        Me.idart14.Location = New System.Drawing.Point(593, 162)
        Me.idart14.Name = "idart14"
        Me.idart14.Size = New System.Drawing.Size(45, 13)
        Me.idart14.TabIndex = 391
        Me.idart14.Text = "Label16"
        Me.idart14.Visible = False
        '
        'idart13
        '
        Me.idart13.AutoSize = True
        Me.idart13.Location = New System.Drawing.Point(481, 165)
        Me.idart13.Name = "idart13"
        Me.idart13.Size = New System.Drawing.Size(45, 13)
        Me.idart13.TabIndex = 390
        Me.idart13.Text = "Label17"
        Me.idart13.Visible = False
        '
        'idart12
        '
        Me.idart12.AutoSize = True
        Me.idart12.Location = New System.Drawing.Point(406, 165)
        Me.idart12.Name = "idart12"
        Me.idart12.Size = New System.Drawing.Size(45, 13)
        Me.idart12.TabIndex = 389
        Me.idart12.Text = "Label18"
        Me.idart12.Visible = False
        '
        'idart11
        '
        Me.idart11.AutoSize = True
        Me.idart11.Location = New System.Drawing.Point(332, 165)
        Me.idart11.Name = "idart11"
        Me.idart11.Size = New System.Drawing.Size(45, 13)
        Me.idart11.TabIndex = 388
        Me.idart11.Text = "Label19"
        Me.idart11.Visible = False
        '
        'idart10
        '
        Me.idart10.AutoSize = True
        Me.idart10.Location = New System.Drawing.Point(254, 192)
        Me.idart10.Name = "idart10"
        Me.idart10.Size = New System.Drawing.Size(39, 13)
        Me.idart10.TabIndex = 387
        Me.idart10.Text = "Label2"
        Me.idart10.Visible = False
        '
        'idart9
        '
        Me.idart9.AutoSize = True
        Me.idart9.Location = New System.Drawing.Point(874, 94)
        Me.idart9.Name = "idart9"
        Me.idart9.Size = New System.Drawing.Size(39, 13)
        Me.idart9.TabIndex = 386
        Me.idart9.Text = "Label9"
        Me.idart9.Visible = False
        '
        'idart8
        '
        Me.idart8.AutoSize = True
        Me.idart8.Location = New System.Drawing.Point(796, 94)
        Me.idart8.Name = "idart8"
        Me.idart8.Size = New System.Drawing.Size(39, 13)
        Me.idart8.TabIndex = 385
        Me.idart8.Text = "Label8"
        Me.idart8.Visible = False
        '
        'idart7
        '
        Me.idart7.AutoSize = True
        Me.idart7.Location = New System.Drawing.Point(718, 91)
        Me.idart7.Name = "idart7"
        Me.idart7.Size = New System.Drawing.Size(39, 13)
        Me.idart7.TabIndex = 384
        Me.idart7.Text = "Label7"
        Me.idart7.Visible = False
        '
        'idart6
        '
        Me.idart6.AutoSize = True
        Me.idart6.Location = New System.Drawing.Point(648, 91)
        Me.idart6.Name = "idart6"
        Me.idart6.Size = New System.Drawing.Size(39, 13)
        Me.idart6.TabIndex = 383
        Me.idart6.Text = "Label6"
        Me.idart6.Visible = False
        '
        'idart5
        '
        Me.idart5.AutoSize = True
        Me.idart5.Location = New System.Drawing.Point(567, 91)
        Me.idart5.Name = "idart5"
        Me.idart5.Size = New System.Drawing.Size(39, 13)
        Me.idart5.TabIndex = 382
        Me.idart5.Text = "Label5"
        Me.idart5.Visible = False
        '
        'idart4
        '
        Me.idart4.AutoSize = True
        Me.idart4.Location = New System.Drawing.Point(487, 94)
        Me.idart4.Name = "idart4"
        Me.idart4.Size = New System.Drawing.Size(39, 13)
        Me.idart4.TabIndex = 381
        Me.idart4.Text = "Label4"
        Me.idart4.Visible = False
        '
        'idart3
        '
        Me.idart3.AutoSize = True
        Me.idart3.Location = New System.Drawing.Point(412, 94)
        Me.idart3.Name = "idart3"
        Me.idart3.Size = New System.Drawing.Size(39, 13)
        Me.idart3.TabIndex = 380
        Me.idart3.Text = "Label3"
        Me.idart3.Visible = False
        '
        'idart2
        '
        Me.idart2.AutoSize = True
        Me.idart2.Location = New System.Drawing.Point(338, 94)
        Me.idart2.Name = "idart2"
        Me.idart2.Size = New System.Drawing.Size(39, 13)
        Me.idart2.TabIndex = 379
        Me.idart2.Text = "Label2"
        Me.idart2.Visible = False
        '
        'idart1
        '
        Me.idart1.AutoSize = True
        Me.idart1.Location = New System.Drawing.Point(260, 111)
        Me.idart1.Name = "idart1"
        Me.idart1.Size = New System.Drawing.Size(39, 13)
        Me.idart1.TabIndex = 378
        Me.idart1.Text = "Label2"
        Me.idart1.Visible = False
        '
        'idfam9
        '
        Me.idfam9.AutoSize = True
        Me.idfam9.Location = New System.Drawing.Point(874, 5)
        Me.idfam9.Name = "idfam9"
        Me.idfam9.Size = New System.Drawing.Size(0, 13)
        Me.idfam9.TabIndex = 377
        '
        'serv_num
        '
        Me.serv_num.BackColor = System.Drawing.Color.ForestGreen
        Me.serv_num.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.serv_num.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.serv_num.Name = "serv_num"
        Me.serv_num.Size = New System.Drawing.Size(103, 19)
        Me.serv_num.Text = "Servidor Principal"
        '
        'idfam8
        '
        Me.idfam8.AutoSize = True
        Me.idfam8.Location = New System.Drawing.Point(817, 4)
        Me.idfam8.Name = "idfam8"
        Me.idfam8.Size = New System.Drawing.Size(0, 13)
        Me.idfam8.TabIndex = 376
        '
        'idfam7
        '
        Me.idfam7.AutoSize = True
        Me.idfam7.Location = New System.Drawing.Point(757, 5)
        Me.idfam7.Name = "idfam7"
        Me.idfam7.Size = New System.Drawing.Size(0, 13)
        Me.idfam7.TabIndex = 375
        '
        'idfam6
        '
        Me.idfam6.AutoSize = True
        Me.idfam6.Location = New System.Drawing.Point(687, 4)
        Me.idfam6.Name = "idfam6"
        Me.idfam6.Size = New System.Drawing.Size(0, 13)
        Me.idfam6.TabIndex = 374
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(58, 19)
        Me.ToolStripStatusLabel4.Text = "Sesion Nº"
        '
        'idfam2
        '
        Me.idfam2.AutoSize = True
        Me.idfam2.Location = New System.Drawing.Point(377, 4)
        Me.idfam2.Name = "idfam2"
        Me.idfam2.Size = New System.Drawing.Size(0, 13)
        Me.idfam2.TabIndex = 370
        '
        'Nsesion
        '
        Me.Nsesion.BackColor = System.Drawing.Color.Transparent
        Me.Nsesion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nsesion.Name = "Nsesion"
        Me.Nsesion.Size = New System.Drawing.Size(26, 19)
        Me.Nsesion.Text = "---"
        '
        'Npagart
        '
        Me.Npagart.Location = New System.Drawing.Point(978, 84)
        Me.Npagart.Name = "Npagart"
        Me.Npagart.Size = New System.Drawing.Size(25, 20)
        Me.Npagart.TabIndex = 368
        Me.Npagart.Text = "1"
        Me.Npagart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(52, 19)
        Me.ToolStripStatusLabel7.Text = "Local Nº"
        '
        'idfam5
        '
        Me.idfam5.AutoSize = True
        Me.idfam5.Location = New System.Drawing.Point(623, 5)
        Me.idfam5.Name = "idfam5"
        Me.idfam5.Size = New System.Drawing.Size(0, 13)
        Me.idfam5.TabIndex = 373
        '
        'idfam4
        '
        Me.idfam4.AutoSize = True
        Me.idfam4.Location = New System.Drawing.Point(526, 5)
        Me.idfam4.Name = "idfam4"
        Me.idfam4.Size = New System.Drawing.Size(0, 13)
        Me.idfam4.TabIndex = 372
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(125, 19)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'idfam3
        '
        Me.idfam3.AutoSize = True
        Me.idfam3.Location = New System.Drawing.Point(451, 4)
        Me.idfam3.Name = "idfam3"
        Me.idfam3.Size = New System.Drawing.Size(0, 13)
        Me.idfam3.TabIndex = 371
        '
        'idfam1
        '
        Me.idfam1.AutoSize = True
        Me.idfam1.Location = New System.Drawing.Point(299, 5)
        Me.idfam1.Name = "idfam1"
        Me.idfam1.Size = New System.Drawing.Size(0, 13)
        Me.idfam1.TabIndex = 369
        '
        'Npagfam
        '
        Me.Npagfam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Npagfam.Location = New System.Drawing.Point(978, 1)
        Me.Npagfam.Name = "Npagfam"
        Me.Npagfam.Size = New System.Drawing.Size(25, 20)
        Me.Npagfam.TabIndex = 367
        Me.Npagfam.Text = "1"
        Me.Npagfam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'aparcar_boton
        '
        Me.aparcar_boton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aparcar_boton.Image = CType(resources.GetObject("aparcar_boton.Image"), System.Drawing.Image)
        Me.aparcar_boton.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.aparcar_boton.Location = New System.Drawing.Point(864, 368)
        Me.aparcar_boton.Name = "aparcar_boton"
        Me.aparcar_boton.Size = New System.Drawing.Size(70, 60)
        Me.aparcar_boton.TabIndex = 366
        Me.aparcar_boton.Text = "Aparcar Ticket"
        Me.aparcar_boton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.aparcar_boton.UseVisualStyleBackColor = True
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(932, 1)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(40, 20)
        Me.TextBox6.TabIndex = 365
        Me.TextBox6.Text = "Pag"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(932, 84)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(40, 20)
        Me.TextBox5.TabIndex = 364
        Me.TextBox5.Text = "Pag"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sigart
        '
        Me.sigart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sigart.Image = CType(resources.GetObject("sigart.Image"), System.Drawing.Image)
        Me.sigart.Location = New System.Drawing.Point(972, 105)
        Me.sigart.Name = "sigart"
        Me.sigart.Size = New System.Drawing.Size(35, 60)
        Me.sigart.TabIndex = 363
        Me.sigart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sigart.UseVisualStyleBackColor = True
        '
        'antart
        '
        Me.antart.Enabled = False
        Me.antart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.antart.Image = CType(resources.GetObject("antart.Image"), System.Drawing.Image)
        Me.antart.Location = New System.Drawing.Point(935, 105)
        Me.antart.Name = "antart"
        Me.antart.Size = New System.Drawing.Size(35, 60)
        Me.antart.TabIndex = 362
        Me.antart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.antart.UseVisualStyleBackColor = True
        '
        'art39
        '
        Me.art39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art39.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art39.Location = New System.Drawing.Point(935, 285)
        Me.art39.Name = "art39"
        Me.art39.Size = New System.Drawing.Size(70, 60)
        Me.art39.TabIndex = 361
        Me.art39.Text = "Button63"
        Me.art39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art39.UseVisualStyleBackColor = True
        Me.art39.Visible = False
        '
        'art29
        '
        Me.art29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art29.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art29.Location = New System.Drawing.Point(935, 225)
        Me.art29.Name = "art29"
        Me.art29.Size = New System.Drawing.Size(70, 60)
        Me.art29.TabIndex = 360
        Me.art29.Text = "Button64"
        Me.art29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art29.UseVisualStyleBackColor = True
        Me.art29.Visible = False
        '
        'art19
        '
        Me.art19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art19.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art19.Location = New System.Drawing.Point(935, 165)
        Me.art19.Name = "art19"
        Me.art19.Size = New System.Drawing.Size(70, 50)
        Me.art19.TabIndex = 359
        Me.art19.Text = "Button65"
        Me.art19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art19.UseVisualStyleBackColor = True
        Me.art19.Visible = False
        '
        'art38
        '
        Me.art38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art38.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art38.Location = New System.Drawing.Point(864, 285)
        Me.art38.Name = "art38"
        Me.art38.Size = New System.Drawing.Size(70, 60)
        Me.art38.TabIndex = 358
        Me.art38.Text = "Button35"
        Me.art38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art38.UseVisualStyleBackColor = True
        Me.art38.Visible = False
        '
        'art37
        '
        Me.art37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art37.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art37.Location = New System.Drawing.Point(794, 285)
        Me.art37.Name = "art37"
        Me.art37.Size = New System.Drawing.Size(70, 60)
        Me.art37.TabIndex = 357
        Me.art37.Text = "Button36"
        Me.art37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art37.UseVisualStyleBackColor = True
        Me.art37.Visible = False
        '
        'art36
        '
        Me.art36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art36.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art36.Location = New System.Drawing.Point(724, 285)
        Me.art36.Name = "art36"
        Me.art36.Size = New System.Drawing.Size(70, 60)
        Me.art36.TabIndex = 356
        Me.art36.Text = "Button37"
        Me.art36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art36.UseVisualStyleBackColor = True
        Me.art36.Visible = False
        '
        'art35
        '
        Me.art35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art35.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art35.Location = New System.Drawing.Point(654, 285)
        Me.art35.Name = "art35"
        Me.art35.Size = New System.Drawing.Size(70, 60)
        Me.art35.TabIndex = 355
        Me.art35.Text = "Button57"
        Me.art35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art35.UseVisualStyleBackColor = True
        Me.art35.Visible = False
        '
        'art34
        '
        Me.art34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art34.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art34.Location = New System.Drawing.Point(584, 285)
        Me.art34.Name = "art34"
        Me.art34.Size = New System.Drawing.Size(70, 60)
        Me.art34.TabIndex = 354
        Me.art34.Text = "Button58"
        Me.art34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art34.UseVisualStyleBackColor = True
        Me.art34.Visible = False
        '
        'art33
        '
        Me.art33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art33.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art33.Location = New System.Drawing.Point(514, 285)
        Me.art33.Name = "art33"
        Me.art33.Size = New System.Drawing.Size(70, 60)
        Me.art33.TabIndex = 353
        Me.art33.Text = "Button59"
        Me.art33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art33.UseVisualStyleBackColor = True
        Me.art33.Visible = False
        '
        'art32
        '
        Me.art32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art32.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art32.Location = New System.Drawing.Point(444, 285)
        Me.art32.Name = "art32"
        Me.art32.Size = New System.Drawing.Size(70, 60)
        Me.art32.TabIndex = 352
        Me.art32.Text = "Button60"
        Me.art32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art32.UseVisualStyleBackColor = True
        Me.art32.Visible = False
        '
        'art31
        '
        Me.art31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art31.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art31.Location = New System.Drawing.Point(374, 285)
        Me.art31.Name = "art31"
        Me.art31.Size = New System.Drawing.Size(70, 60)
        Me.art31.TabIndex = 351
        Me.art31.Text = "Button61"
        Me.art31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art31.UseVisualStyleBackColor = True
        Me.art31.Visible = False
        '
        'art30
        '
        Me.art30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art30.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art30.Location = New System.Drawing.Point(304, 285)
        Me.art30.Name = "art30"
        Me.art30.Size = New System.Drawing.Size(70, 60)
        Me.art30.TabIndex = 350
        Me.art30.Text = "Button2"
        Me.art30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art30.UseVisualStyleBackColor = True
        Me.art30.Visible = False
        '
        'art28
        '
        Me.art28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art28.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art28.Location = New System.Drawing.Point(864, 225)
        Me.art28.Name = "art28"
        Me.art28.Size = New System.Drawing.Size(70, 60)
        Me.art28.TabIndex = 349
        Me.art28.Text = "Button25"
        Me.art28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art28.UseVisualStyleBackColor = True
        Me.art28.Visible = False
        '
        'art27
        '
        Me.art27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art27.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art27.Location = New System.Drawing.Point(794, 225)
        Me.art27.Name = "art27"
        Me.art27.Size = New System.Drawing.Size(70, 60)
        Me.art27.TabIndex = 348
        Me.art27.Text = "Button26"
        Me.art27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art27.UseVisualStyleBackColor = True
        Me.art27.Visible = False
        '
        'art26
        '
        Me.art26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art26.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art26.Location = New System.Drawing.Point(724, 225)
        Me.art26.Name = "art26"
        Me.art26.Size = New System.Drawing.Size(70, 60)
        Me.art26.TabIndex = 347
        Me.art26.Text = "Button27"
        Me.art26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art26.UseVisualStyleBackColor = True
        Me.art26.Visible = False
        '
        'art25
        '
        Me.art25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art25.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art25.Location = New System.Drawing.Point(654, 225)
        Me.art25.Name = "art25"
        Me.art25.Size = New System.Drawing.Size(70, 60)
        Me.art25.TabIndex = 346
        Me.art25.Text = "Button28"
        Me.art25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art25.UseVisualStyleBackColor = True
        Me.art25.Visible = False
        '
        'art24
        '
        Me.art24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art24.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art24.Location = New System.Drawing.Point(584, 225)
        Me.art24.Name = "art24"
        Me.art24.Size = New System.Drawing.Size(70, 60)
        Me.art24.TabIndex = 345
        Me.art24.Text = "Button29"
        Me.art24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art24.UseVisualStyleBackColor = True
        Me.art24.Visible = False
        '
        'art23
        '
        Me.art23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art23.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art23.Location = New System.Drawing.Point(514, 225)
        Me.art23.Name = "art23"
        Me.art23.Size = New System.Drawing.Size(70, 60)
        Me.art23.TabIndex = 344
        Me.art23.Text = "Button31"
        Me.art23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art23.UseVisualStyleBackColor = True
        Me.art23.Visible = False
        '
        'art22
        '
        Me.art22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art22.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art22.Location = New System.Drawing.Point(444, 225)
        Me.art22.Name = "art22"
        Me.art22.Size = New System.Drawing.Size(70, 60)
        Me.art22.TabIndex = 343
        Me.art22.Text = "Button32"
        Me.art22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art22.UseVisualStyleBackColor = True
        Me.art22.Visible = False
        '
        'art21
        '
        Me.art21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art21.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art21.Location = New System.Drawing.Point(374, 225)
        Me.art21.Name = "art21"
        Me.art21.Size = New System.Drawing.Size(70, 60)
        Me.art21.TabIndex = 342
        Me.art21.Text = "Button33"
        Me.art21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art21.UseVisualStyleBackColor = True
        Me.art21.Visible = False
        '
        'art20
        '
        Me.art20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art20.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art20.Location = New System.Drawing.Point(304, 225)
        Me.art20.Name = "art20"
        Me.art20.Size = New System.Drawing.Size(70, 60)
        Me.art20.TabIndex = 341
        Me.art20.Text = "Button2"
        Me.art20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art20.UseVisualStyleBackColor = True
        Me.art20.Visible = False
        '
        'art18
        '
        Me.art18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art18.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art18.Location = New System.Drawing.Point(864, 165)
        Me.art18.Name = "art18"
        Me.art18.Size = New System.Drawing.Size(70, 60)
        Me.art18.TabIndex = 340
        Me.art18.Text = "Button14"
        Me.art18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art18.UseVisualStyleBackColor = True
        Me.art18.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button27)
        Me.TabPage2.Controls.Add(Me.Button26)
        Me.TabPage2.Controls.Add(Me.Button25)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(277, 210)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Arqueos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Image = CType(resources.GetObject("Button27.Image"), System.Drawing.Image)
        Me.Button27.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button27.Location = New System.Drawing.Point(146, 134)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(126, 57)
        Me.Button27.TabIndex = 3
        Me.Button27.Text = "Descontar Anotacion Saldo Caja"
        Me.Button27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Image = CType(resources.GetObject("Button26.Image"), System.Drawing.Image)
        Me.Button26.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button26.Location = New System.Drawing.Point(11, 133)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(126, 57)
        Me.Button26.TabIndex = 2
        Me.Button26.Text = "Añadir Anotacion Saldo Caja"
        Me.Button26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Image = CType(resources.GetObject("Button25.Image"), System.Drawing.Image)
        Me.Button25.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button25.Location = New System.Drawing.Point(10, 73)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(126, 57)
        Me.Button25.TabIndex = 1
        Me.Button25.Text = "Ver Saldo Caja"
        Me.Button25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.Location = New System.Drawing.Point(11, 14)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(126, 57)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Arquear y Cerrar Sesion"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'art17
        '
        Me.art17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art17.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art17.Location = New System.Drawing.Point(794, 165)
        Me.art17.Name = "art17"
        Me.art17.Size = New System.Drawing.Size(70, 60)
        Me.art17.TabIndex = 339
        Me.art17.Text = "Button15"
        Me.art17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art17.UseVisualStyleBackColor = True
        Me.art17.Visible = False
        '
        'art16
        '
        Me.art16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art16.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art16.Location = New System.Drawing.Point(724, 165)
        Me.art16.Name = "art16"
        Me.art16.Size = New System.Drawing.Size(70, 60)
        Me.art16.TabIndex = 338
        Me.art16.Text = "Button16"
        Me.art16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art16.UseVisualStyleBackColor = True
        Me.art16.Visible = False
        '
        'art15
        '
        Me.art15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art15.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art15.Location = New System.Drawing.Point(654, 165)
        Me.art15.Name = "art15"
        Me.art15.Size = New System.Drawing.Size(70, 60)
        Me.art15.TabIndex = 337
        Me.art15.Text = "Button17"
        Me.art15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art15.UseVisualStyleBackColor = True
        Me.art15.Visible = False
        '
        'art14
        '
        Me.art14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art14.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art14.Location = New System.Drawing.Point(584, 165)
        Me.art14.Name = "art14"
        Me.art14.Size = New System.Drawing.Size(70, 60)
        Me.art14.TabIndex = 336
        Me.art14.Text = "Button18"
        Me.art14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art14.UseVisualStyleBackColor = True
        Me.art14.Visible = False
        '
        'art13
        '
        Me.art13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art13.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art13.Location = New System.Drawing.Point(514, 165)
        Me.art13.Name = "art13"
        Me.art13.Size = New System.Drawing.Size(70, 60)
        Me.art13.TabIndex = 335
        Me.art13.Text = "Button19"
        Me.art13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art13.UseVisualStyleBackColor = True
        Me.art13.Visible = False
        '
        'art12
        '
        Me.art12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art12.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art12.Location = New System.Drawing.Point(444, 165)
        Me.art12.Name = "art12"
        Me.art12.Size = New System.Drawing.Size(70, 60)
        Me.art12.TabIndex = 334
        Me.art12.Text = "Button22"
        Me.art12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art12.UseVisualStyleBackColor = True
        Me.art12.Visible = False
        '
        'art11
        '
        Me.art11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art11.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art11.Location = New System.Drawing.Point(374, 165)
        Me.art11.Name = "art11"
        Me.art11.Size = New System.Drawing.Size(70, 60)
        Me.art11.TabIndex = 333
        Me.art11.Text = "Button23"
        Me.art11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art11.UseVisualStyleBackColor = True
        Me.art11.Visible = False
        '
        'art10
        '
        Me.art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art10.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art10.Location = New System.Drawing.Point(304, 165)
        Me.art10.Name = "art10"
        Me.art10.Size = New System.Drawing.Size(70, 60)
        Me.art10.TabIndex = 332
        Me.art10.Text = "Button2"
        Me.art10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art10.UseVisualStyleBackColor = True
        Me.art10.Visible = False
        '
        'art9
        '
        Me.art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art9.Location = New System.Drawing.Point(864, 105)
        Me.art9.Name = "art9"
        Me.art9.Size = New System.Drawing.Size(70, 60)
        Me.art9.TabIndex = 331
        Me.art9.Text = "Button3"
        Me.art9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art9.UseVisualStyleBackColor = True
        Me.art9.Visible = False
        '
        'art8
        '
        Me.art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art8.Location = New System.Drawing.Point(794, 105)
        Me.art8.Name = "art8"
        Me.art8.Size = New System.Drawing.Size(70, 60)
        Me.art8.TabIndex = 330
        Me.art8.Text = "Button4"
        Me.art8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art8.UseVisualStyleBackColor = True
        Me.art8.Visible = False
        '
        'art7
        '
        Me.art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art7.Location = New System.Drawing.Point(724, 105)
        Me.art7.Name = "art7"
        Me.art7.Size = New System.Drawing.Size(70, 60)
        Me.art7.TabIndex = 329
        Me.art7.Text = "Button5"
        Me.art7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art7.UseVisualStyleBackColor = True
        Me.art7.Visible = False
        '
        'art6
        '
        Me.art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art6.Location = New System.Drawing.Point(654, 105)
        Me.art6.Name = "art6"
        Me.art6.Size = New System.Drawing.Size(70, 60)
        Me.art6.TabIndex = 328
        Me.art6.Text = "Button6"
        Me.art6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art6.UseVisualStyleBackColor = True
        Me.art6.Visible = False
        '
        'art5
        '
        Me.art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art5.Location = New System.Drawing.Point(584, 105)
        Me.art5.Name = "art5"
        Me.art5.Size = New System.Drawing.Size(70, 60)
        Me.art5.TabIndex = 327
        Me.art5.Text = "Button7"
        Me.art5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art5.UseVisualStyleBackColor = True
        Me.art5.Visible = False
        '
        'art4
        '
        Me.art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art4.Location = New System.Drawing.Point(514, 105)
        Me.art4.Name = "art4"
        Me.art4.Size = New System.Drawing.Size(70, 60)
        Me.art4.TabIndex = 326
        Me.art4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art4.UseVisualStyleBackColor = True
        Me.art4.Visible = False
        '
        'art3
        '
        Me.art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art3.Location = New System.Drawing.Point(444, 105)
        Me.art3.Name = "art3"
        Me.art3.Size = New System.Drawing.Size(70, 60)
        Me.art3.TabIndex = 325
        Me.art3.Text = "Button9"
        Me.art3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art3.UseVisualStyleBackColor = True
        Me.art3.Visible = False
        '
        'art2
        '
        Me.art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art2.Location = New System.Drawing.Point(374, 105)
        Me.art2.Name = "art2"
        Me.art2.Size = New System.Drawing.Size(70, 60)
        Me.art2.TabIndex = 324
        Me.art2.Text = "Button10"
        Me.art2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art2.UseVisualStyleBackColor = True
        Me.art2.Visible = False
        '
        'art1
        '
        Me.art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art1.Location = New System.Drawing.Point(304, 105)
        Me.art1.Name = "art1"
        Me.art1.Size = New System.Drawing.Size(70, 60)
        Me.art1.TabIndex = 323
        Me.art1.Text = "Button2"
        Me.art1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art1.UseVisualStyleBackColor = True
        Me.art1.Visible = False
        '
        'fam9
        '
        Me.fam9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam9.Location = New System.Drawing.Point(864, 22)
        Me.fam9.Name = "fam9"
        Me.fam9.Size = New System.Drawing.Size(70, 60)
        Me.fam9.TabIndex = 322
        Me.fam9.Text = "Button56"
        Me.fam9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam9.UseVisualStyleBackColor = True
        '
        'fam8
        '
        Me.fam8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam8.Location = New System.Drawing.Point(794, 22)
        Me.fam8.Name = "fam8"
        Me.fam8.Size = New System.Drawing.Size(70, 60)
        Me.fam8.TabIndex = 321
        Me.fam8.Text = "Button55"
        Me.fam8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam8.UseVisualStyleBackColor = True
        '
        'fam7
        '
        Me.fam7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam7.Location = New System.Drawing.Point(724, 22)
        Me.fam7.Name = "fam7"
        Me.fam7.Size = New System.Drawing.Size(70, 60)
        Me.fam7.TabIndex = 320
        Me.fam7.Text = "Button30"
        Me.fam7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam7.UseVisualStyleBackColor = True
        '
        'fam6
        '
        Me.fam6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam6.Location = New System.Drawing.Point(654, 22)
        Me.fam6.Name = "fam6"
        Me.fam6.Size = New System.Drawing.Size(70, 60)
        Me.fam6.TabIndex = 319
        Me.fam6.Text = "Button21"
        Me.fam6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam6.UseVisualStyleBackColor = True
        '
        'fam5
        '
        Me.fam5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam5.Location = New System.Drawing.Point(584, 22)
        Me.fam5.Name = "fam5"
        Me.fam5.Size = New System.Drawing.Size(70, 60)
        Me.fam5.TabIndex = 318
        Me.fam5.Text = "Button20"
        Me.fam5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam5.UseVisualStyleBackColor = True
        '
        'fam3
        '
        Me.fam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam3.Location = New System.Drawing.Point(444, 22)
        Me.fam3.Name = "fam3"
        Me.fam3.Size = New System.Drawing.Size(70, 60)
        Me.fam3.TabIndex = 316
        Me.fam3.Text = "Button11"
        Me.fam3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam3.UseVisualStyleBackColor = True
        '
        'fam4
        '
        Me.fam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam4.Location = New System.Drawing.Point(514, 22)
        Me.fam4.Name = "fam4"
        Me.fam4.Size = New System.Drawing.Size(70, 60)
        Me.fam4.TabIndex = 317
        Me.fam4.Text = "Button12"
        Me.fam4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam4.UseVisualStyleBackColor = True
        '
        'fam2
        '
        Me.fam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam2.Location = New System.Drawing.Point(374, 22)
        Me.fam2.Name = "fam2"
        Me.fam2.Size = New System.Drawing.Size(70, 60)
        Me.fam2.TabIndex = 315
        Me.fam2.Text = "Button2"
        Me.fam2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam2.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button54.Image = CType(resources.GetObject("Button54.Image"), System.Drawing.Image)
        Me.Button54.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button54.Location = New System.Drawing.Point(864, 430)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(143, 145)
        Me.Button54.TabIndex = 314
        Me.Button54.Text = "Cerrar Ticket"
        Me.Button54.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button54.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(3, 1)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(290, 20)
        Me.TextBox4.TabIndex = 313
        Me.TextBox4.Text = "Articulos del Ticket"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(4, 340)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(285, 236)
        Me.TabControl1.TabIndex = 312
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button32)
        Me.TabPage3.Controls.Add(Me.Button33)
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.Button11)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(277, 210)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Clientes"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Image = CType(resources.GetObject("Button32.Image"), System.Drawing.Image)
        Me.Button32.Location = New System.Drawing.Point(11, 133)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(126, 57)
        Me.Button32.TabIndex = 6
        Me.Button32.Text = "Modificar Datos"
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Image = CType(resources.GetObject("Button33.Image"), System.Drawing.Image)
        Me.Button33.Location = New System.Drawing.Point(144, 134)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(126, 57)
        Me.Button33.TabIndex = 5
        Me.Button33.Text = "Alta Cliente"
        Me.Button33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(144, 72)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(126, 57)
        Me.Button10.TabIndex = 4
        Me.Button10.Text = "Modificar Datos"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(11, 72)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(126, 57)
        Me.Button11.TabIndex = 3
        Me.Button11.Text = "Alta Cliente"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(143, 12)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(126, 57)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "Recargar"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(10, 12)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(126, 57)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "Ver Saldo"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(302, 347)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(624, 20)
        Me.TextBox3.TabIndex = 311
        Me.TextBox3.Text = "Operaciones"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(302, 84)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(624, 20)
        Me.TextBox2.TabIndex = 310
        Me.TextBox2.Text = "Articulos"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sig
        '
        Me.sig.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sig.Image = CType(resources.GetObject("sig.Image"), System.Drawing.Image)
        Me.sig.Location = New System.Drawing.Point(972, 22)
        Me.sig.Name = "sig"
        Me.sig.Size = New System.Drawing.Size(35, 60)
        Me.sig.TabIndex = 309
        Me.sig.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sig.UseVisualStyleBackColor = True
        '
        'ant
        '
        Me.ant.Enabled = False
        Me.ant.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ant.Image = CType(resources.GetObject("ant.Image"), System.Drawing.Image)
        Me.ant.Location = New System.Drawing.Point(935, 22)
        Me.ant.Name = "ant"
        Me.ant.Size = New System.Drawing.Size(35, 60)
        Me.ant.TabIndex = 308
        Me.ant.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ant.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(302, 1)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(624, 20)
        Me.TextBox1.TabIndex = 307
        Me.TextBox1.Text = "Familias"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(476, 401)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 42)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 306
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'fam1
        '
        Me.fam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam1.Location = New System.Drawing.Point(304, 22)
        Me.fam1.Name = "fam1"
        Me.fam1.Size = New System.Drawing.Size(70, 60)
        Me.fam1.TabIndex = 305
        Me.fam1.Text = "Button2"
        Me.fam1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam1.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.serv_num, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel4, Me.Nsesion, Me.ToolStripStatusLabel7, Me.Nlocal, Me.ToolStripStatusLabel5, Me.Ntpv, Me.TicketN, Me.Nticket, Me.vendedor, Me.Nvend, Me.cliente, Me.Ncliente, Me.ToolStripStatusLabel6, Me.ntarifa, Me.ToolStripStatusLabel9, Me.comedor, Me.ToolStripStatusLabel2, Me.nmesa, Me.md, Me.mp, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 576)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 24)
        Me.StatusStrip1.TabIndex = 304
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'fecha
        '
        Me.fecha.Location = New System.Drawing.Point(895, 482)
        Me.fecha.Name = "fecha"
        Me.fecha.Size = New System.Drawing.Size(100, 20)
        Me.fecha.TabIndex = 421
        Me.fecha.Visible = False
        '
        'dto
        '
        Me.dto.Location = New System.Drawing.Point(894, 587)
        Me.dto.Name = "dto"
        Me.dto.Size = New System.Drawing.Size(100, 20)
        Me.dto.TabIndex = 420
        Me.dto.Visible = False
        '
        'nfamilia
        '
        Me.nfamilia.Location = New System.Drawing.Point(894, 560)
        Me.nfamilia.Name = "nfamilia"
        Me.nfamilia.Size = New System.Drawing.Size(100, 20)
        Me.nfamilia.TabIndex = 419
        Me.nfamilia.Visible = False
        '
        'd_semana
        '
        Me.d_semana.Location = New System.Drawing.Point(885, 508)
        Me.d_semana.Name = "d_semana"
        Me.d_semana.Size = New System.Drawing.Size(110, 20)
        Me.d_semana.TabIndex = 418
        Me.d_semana.Visible = False
        '
        'h_dia
        '
        Me.h_dia.Location = New System.Drawing.Point(885, 534)
        Me.h_dia.Name = "h_dia"
        Me.h_dia.Size = New System.Drawing.Size(110, 20)
        Me.h_dia.TabIndex = 417
        Me.h_dia.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial Black", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(555, 490)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 22)
        Me.Label17.TabIndex = 473
        Me.Label17.Text = "D-TPV"
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.Location = New System.Drawing.Point(935, 369)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 60)
        Me.Button1.TabIndex = 453
        Me.Button1.Text = "Salir"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'nt_t_apar
        '
        Me.nt_t_apar.BackColor = System.Drawing.Color.Salmon
        Me.nt_t_apar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nt_t_apar.Location = New System.Drawing.Point(836, 409)
        Me.nt_t_apar.Name = "nt_t_apar"
        Me.nt_t_apar.Size = New System.Drawing.Size(24, 15)
        Me.nt_t_apar.TabIndex = 546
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
        Me.tipo_licencia.Location = New System.Drawing.Point(567, 509)
        Me.tipo_licencia.Name = "tipo_licencia"
        Me.tipo_licencia.Size = New System.Drawing.Size(46, 12)
        Me.tipo_licencia.TabIndex = 547
        Me.tipo_licencia.Text = "Standart"
        '
        'cama_encar
        '
        Me.cama_encar.BackColor = System.Drawing.Color.DarkGreen
        Me.cama_encar.ForeColor = System.Drawing.Color.White
        Me.cama_encar.Location = New System.Drawing.Point(932, 347)
        Me.cama_encar.Name = "cama_encar"
        Me.cama_encar.Size = New System.Drawing.Size(71, 20)
        Me.cama_encar.TabIndex = 548
        Me.cama_encar.Text = "Encargado"
        Me.cama_encar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'npto
        '
        Me.npto.AutoSize = True
        Me.npto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.npto.ForeColor = System.Drawing.Color.LightGray
        Me.npto.Location = New System.Drawing.Point(267, 301)
        Me.npto.Name = "npto"
        Me.npto.Size = New System.Drawing.Size(11, 12)
        Me.npto.TabIndex = 550
        Me.npto.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(233, 301)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 12)
        Me.Label24.TabIndex = 549
        Me.Label24.Text = "Puntos:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(192, 301)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 12)
        Me.Label5.TabIndex = 555
        Me.Label5.Text = "Dto:"
        '
        'ndto
        '
        Me.ndto.AutoSize = True
        Me.ndto.BackColor = System.Drawing.Color.Transparent
        Me.ndto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ndto.ForeColor = System.Drawing.Color.LightGray
        Me.ndto.Location = New System.Drawing.Point(213, 301)
        Me.ndto.Name = "ndto"
        Me.ndto.Size = New System.Drawing.Size(11, 12)
        Me.ndto.TabIndex = 556
        Me.ndto.Text = "0"
        '
        'scli
        '
        Me.scli.AutoSize = True
        Me.scli.BackColor = System.Drawing.Color.Transparent
        Me.scli.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scli.ForeColor = System.Drawing.Color.LightGray
        Me.scli.Location = New System.Drawing.Point(153, 301)
        Me.scli.Name = "scli"
        Me.scli.Size = New System.Drawing.Size(27, 12)
        Me.scli.TabIndex = 554
        Me.scli.Text = "0,00"
        '
        'ncli
        '
        Me.ncli.AutoSize = True
        Me.ncli.BackColor = System.Drawing.Color.Transparent
        Me.ncli.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ncli.ForeColor = System.Drawing.Color.LightGray
        Me.ncli.Location = New System.Drawing.Point(41, 301)
        Me.ncli.Name = "ncli"
        Me.ncli.Size = New System.Drawing.Size(46, 12)
        Me.ncli.TabIndex = 553
        Me.ncli.Text = "Ninguno"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(124, 301)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 12)
        Me.Label3.TabIndex = 552
        Me.Label3.Text = "Saldo:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(7, 301)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 12)
        Me.Label1.TabIndex = 551
        Me.Label1.Text = "Cliente:"
        '
        'drarinex_botton
        '
        Me.drarinex_botton.BackColor = System.Drawing.Color.Transparent
        Me.drarinex_botton.Enabled = False
        Me.drarinex_botton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drarinex_botton.Image = CType(resources.GetObject("drarinex_botton.Image"), System.Drawing.Image)
        Me.drarinex_botton.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.drarinex_botton.Location = New System.Drawing.Point(447, 488)
        Me.drarinex_botton.Name = "drarinex_botton"
        Me.drarinex_botton.Size = New System.Drawing.Size(61, 61)
        Me.drarinex_botton.TabIndex = 557
        Me.drarinex_botton.Text = "Tarjeta Cliente"
        Me.drarinex_botton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.drarinex_botton.UseVisualStyleBackColor = False
        '
        'Button62
        '
        Me.Button62.BackColor = System.Drawing.Color.Transparent
        Me.Button62.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button62.Image = CType(resources.GetObject("Button62.Image"), System.Drawing.Image)
        Me.Button62.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button62.Location = New System.Drawing.Point(654, 490)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(70, 59)
        Me.Button62.TabIndex = 558
        Me.Button62.Text = "Imprimir Ticket REGALO"
        Me.Button62.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button62.UseVisualStyleBackColor = False
        '
        'prueba_tpv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkRed
        Me.ClientSize = New System.Drawing.Size(1024, 600)
        Me.Controls.Add(Me.Button62)
        Me.Controls.Add(Me.drarinex_botton)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ndto)
        Me.Controls.Add(Me.scli)
        Me.Controls.Add(Me.ncli)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.npto)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.cama_encar)
        Me.Controls.Add(Me.tipo_licencia)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.nt_t_apar)
        Me.Controls.Add(Me.Button54)
        Me.Controls.Add(Me.no_imprimir_Este_ticket)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.n_fact_f)
        Me.Controls.Add(Me.n_fact_TC)
        Me.Controls.Add(Me.n_fact_c)
        Me.Controls.Add(Me.imp_fact_cont)
        Me.Controls.Add(Me.imp_fact_TC)
        Me.Controls.Add(Me.imp_fact_fide)
        Me.Controls.Add(Me.cod_bar_s)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.version)
        Me.Controls.Add(Me.tel_cli)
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
        Me.Controls.Add(Me.totfact)
        Me.Controls.Add(Me.obli_factura)
        Me.Controls.Add(Me.tipo_impresora_facturas)
        Me.Controls.Add(Me.impresora_facturas)
        Me.Controls.Add(Me.DNI_CLI)
        Me.Controls.Add(Me.DIRECC_CLI)
        Me.Controls.Add(Me.APEL_CLI)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.totc)
        Me.Controls.Add(Me.modo_domi)
        Me.Controls.Add(Me.ide_cama)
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
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.formapago)
        Me.Controls.Add(Me.codcam)
        Me.Controls.Add(Me.codcli)
        Me.Controls.Add(Me.activoc)
        Me.Controls.Add(Me.ntc)
        Me.Controls.Add(Me.tcli)
        Me.Controls.Add(Me.puntos)
        Me.Controls.Add(Me.saldo)
        Me.Controls.Add(Me.nt)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.total)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.pis)
        Me.Controls.Add(Me.cps)
        Me.Controls.Add(Me.tpc)
        Me.Controls.Add(Me.tps)
        Me.Controls.Add(Me.pc)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.idart38)
        Me.Controls.Add(Me.idart37)
        Me.Controls.Add(Me.idart36)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.n_impre_coci)
        Me.Controls.Add(Me.impri_Auto_tick_coci)
        Me.Controls.Add(Me.tiene_impre_coci)
        Me.Controls.Add(Me.imprimir_Ticket_Aut)
        Me.Controls.Add(Me.tiene_Cajon)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.impfp2)
        Me.Controls.Add(Me.impfp1)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.cantpri)
        Me.Controls.Add(Me.cant)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.imp_sdto)
        Me.Controls.Add(Me.idart39)
        Me.Controls.Add(Me.idart35)
        Me.Controls.Add(Me.idart34)
        Me.Controls.Add(Me.idart33)
        Me.Controls.Add(Me.idart32)
        Me.Controls.Add(Me.idart29)
        Me.Controls.Add(Me.idart31)
        Me.Controls.Add(Me.idart30)
        Me.Controls.Add(Me.idart28)
        Me.Controls.Add(Me.idart27)
        Me.Controls.Add(Me.idart26)
        Me.Controls.Add(Me.idart23)
        Me.Controls.Add(Me.idart25)
        Me.Controls.Add(Me.idart24)
        Me.Controls.Add(Me.idart22)
        Me.Controls.Add(Me.idart21)
        Me.Controls.Add(Me.idart20)
        Me.Controls.Add(Me.idart19)
        Me.Controls.Add(Me.idart18)
        Me.Controls.Add(Me.idart17)
        Me.Controls.Add(Me.idart16)
        Me.Controls.Add(Me.idart15)
        Me.Controls.Add(Me.idart14)
        Me.Controls.Add(Me.idart13)
        Me.Controls.Add(Me.idart12)
        Me.Controls.Add(Me.idart11)
        Me.Controls.Add(Me.idart10)
        Me.Controls.Add(Me.idart9)
        Me.Controls.Add(Me.idart8)
        Me.Controls.Add(Me.idart7)
        Me.Controls.Add(Me.idart6)
        Me.Controls.Add(Me.idart5)
        Me.Controls.Add(Me.idart4)
        Me.Controls.Add(Me.idart3)
        Me.Controls.Add(Me.idart2)
        Me.Controls.Add(Me.idart1)
        Me.Controls.Add(Me.idfam9)
        Me.Controls.Add(Me.idfam8)
        Me.Controls.Add(Me.idfam7)
        Me.Controls.Add(Me.idfam6)
        Me.Controls.Add(Me.idfam2)
        Me.Controls.Add(Me.Npagart)
        Me.Controls.Add(Me.idfam5)
        Me.Controls.Add(Me.idfam4)
        Me.Controls.Add(Me.idfam3)
        Me.Controls.Add(Me.idfam1)
        Me.Controls.Add(Me.Npagfam)
        Me.Controls.Add(Me.aparcar_boton)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.sigart)
        Me.Controls.Add(Me.antart)
        Me.Controls.Add(Me.art39)
        Me.Controls.Add(Me.art29)
        Me.Controls.Add(Me.art19)
        Me.Controls.Add(Me.art38)
        Me.Controls.Add(Me.art37)
        Me.Controls.Add(Me.art36)
        Me.Controls.Add(Me.art35)
        Me.Controls.Add(Me.art34)
        Me.Controls.Add(Me.art33)
        Me.Controls.Add(Me.art32)
        Me.Controls.Add(Me.art31)
        Me.Controls.Add(Me.art30)
        Me.Controls.Add(Me.art28)
        Me.Controls.Add(Me.art27)
        Me.Controls.Add(Me.art26)
        Me.Controls.Add(Me.art25)
        Me.Controls.Add(Me.art24)
        Me.Controls.Add(Me.art23)
        Me.Controls.Add(Me.art22)
        Me.Controls.Add(Me.art21)
        Me.Controls.Add(Me.art20)
        Me.Controls.Add(Me.art18)
        Me.Controls.Add(Me.art17)
        Me.Controls.Add(Me.art16)
        Me.Controls.Add(Me.art15)
        Me.Controls.Add(Me.art14)
        Me.Controls.Add(Me.art13)
        Me.Controls.Add(Me.art12)
        Me.Controls.Add(Me.art11)
        Me.Controls.Add(Me.art10)
        Me.Controls.Add(Me.art9)
        Me.Controls.Add(Me.art8)
        Me.Controls.Add(Me.art7)
        Me.Controls.Add(Me.art6)
        Me.Controls.Add(Me.art5)
        Me.Controls.Add(Me.art4)
        Me.Controls.Add(Me.art3)
        Me.Controls.Add(Me.art2)
        Me.Controls.Add(Me.art1)
        Me.Controls.Add(Me.fam9)
        Me.Controls.Add(Me.fam8)
        Me.Controls.Add(Me.fam7)
        Me.Controls.Add(Me.fam6)
        Me.Controls.Add(Me.fam5)
        Me.Controls.Add(Me.fam3)
        Me.Controls.Add(Me.fam4)
        Me.Controls.Add(Me.fam2)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.sig)
        Me.Controls.Add(Me.ant)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.fam1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.fecha)
        Me.Controls.Add(Me.dto)
        Me.Controls.Add(Me.nfamilia)
        Me.Controls.Add(Me.d_semana)
        Me.Controls.Add(Me.h_dia)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "prueba_tpv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "prueba_tpv"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
