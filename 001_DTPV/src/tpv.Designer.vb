Partial Class tpv
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpv))
        Me.statustrip_1 = New System.Windows.Forms.StatusStrip()
        Me.serv_num = New System.Windows.Forms.ToolStripStatusLabel()
        Me.enbolsa = New System.Windows.Forms.ToolStripStatusLabel()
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
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.euros_para_punto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.est_punt = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.fam1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.cantidad = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button66 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button67 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.la_tarifa_puntual = New System.Windows.Forms.Label()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.fam2 = New System.Windows.Forms.Button()
        Me.fam3 = New System.Windows.Forms.Button()
        Me.fam4 = New System.Windows.Forms.Button()
        Me.fam5 = New System.Windows.Forms.Button()
        Me.fam6 = New System.Windows.Forms.Button()
        Me.fam7 = New System.Windows.Forms.Button()
        Me.fam8 = New System.Windows.Forms.Button()
        Me.fam9 = New System.Windows.Forms.Button()
        Me.art9 = New System.Windows.Forms.Button()
        Me.art8 = New System.Windows.Forms.Button()
        Me.art7 = New System.Windows.Forms.Button()
        Me.art6 = New System.Windows.Forms.Button()
        Me.art5 = New System.Windows.Forms.Button()
        Me.art4 = New System.Windows.Forms.Button()
        Me.art3 = New System.Windows.Forms.Button()
        Me.art2 = New System.Windows.Forms.Button()
        Me.art1 = New System.Windows.Forms.Button()
        Me.art18 = New System.Windows.Forms.Button()
        Me.art17 = New System.Windows.Forms.Button()
        Me.art16 = New System.Windows.Forms.Button()
        Me.art15 = New System.Windows.Forms.Button()
        Me.art14 = New System.Windows.Forms.Button()
        Me.art13 = New System.Windows.Forms.Button()
        Me.art12 = New System.Windows.Forms.Button()
        Me.art11 = New System.Windows.Forms.Button()
        Me.art10 = New System.Windows.Forms.Button()
        Me.art28 = New System.Windows.Forms.Button()
        Me.art27 = New System.Windows.Forms.Button()
        Me.art26 = New System.Windows.Forms.Button()
        Me.art25 = New System.Windows.Forms.Button()
        Me.art24 = New System.Windows.Forms.Button()
        Me.art23 = New System.Windows.Forms.Button()
        Me.art22 = New System.Windows.Forms.Button()
        Me.art21 = New System.Windows.Forms.Button()
        Me.art20 = New System.Windows.Forms.Button()
        Me.art38 = New System.Windows.Forms.Button()
        Me.art37 = New System.Windows.Forms.Button()
        Me.art36 = New System.Windows.Forms.Button()
        Me.art35 = New System.Windows.Forms.Button()
        Me.art34 = New System.Windows.Forms.Button()
        Me.art33 = New System.Windows.Forms.Button()
        Me.art32 = New System.Windows.Forms.Button()
        Me.art31 = New System.Windows.Forms.Button()
        Me.art30 = New System.Windows.Forms.Button()
        Me.art39 = New System.Windows.Forms.Button()
        Me.art29 = New System.Windows.Forms.Button()
        Me.art19 = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Npagfam = New System.Windows.Forms.TextBox()
        Me.Npagart = New System.Windows.Forms.TextBox()
        Me.idfam1 = New System.Windows.Forms.Label()
        Me.idfam2 = New System.Windows.Forms.Label()
        Me.idfam3 = New System.Windows.Forms.Label()
        Me.idfam4 = New System.Windows.Forms.Label()
        Me.idfam5 = New System.Windows.Forms.Label()
        Me.idfam6 = New System.Windows.Forms.Label()
        Me.idfam7 = New System.Windows.Forms.Label()
        Me.idfam8 = New System.Windows.Forms.Label()
        Me.idfam9 = New System.Windows.Forms.Label()
        Me.idart1 = New System.Windows.Forms.Label()
        Me.idart2 = New System.Windows.Forms.Label()
        Me.idart3 = New System.Windows.Forms.Label()
        Me.idart4 = New System.Windows.Forms.Label()
        Me.idart5 = New System.Windows.Forms.Label()
        Me.idart6 = New System.Windows.Forms.Label()
        Me.idart7 = New System.Windows.Forms.Label()
        Me.idart8 = New System.Windows.Forms.Label()
        Me.idart9 = New System.Windows.Forms.Label()
        Me.idart19 = New System.Windows.Forms.Label()
        Me.idart18 = New System.Windows.Forms.Label()
        Me.idart17 = New System.Windows.Forms.Label()
        Me.idart16 = New System.Windows.Forms.Label()
        Me.idart15 = New System.Windows.Forms.Label()
        Me.idart14 = New System.Windows.Forms.Label()
        Me.idart13 = New System.Windows.Forms.Label()
        Me.idart12 = New System.Windows.Forms.Label()
        Me.idart11 = New System.Windows.Forms.Label()
        Me.idart10 = New System.Windows.Forms.Label()
        Me.idart29 = New System.Windows.Forms.Label()
        Me.idart28 = New System.Windows.Forms.Label()
        Me.idart27 = New System.Windows.Forms.Label()
        Me.idart26 = New System.Windows.Forms.Label()
        Me.idart25 = New System.Windows.Forms.Label()
        Me.idart24 = New System.Windows.Forms.Label()
        Me.idart23 = New System.Windows.Forms.Label()
        Me.idart22 = New System.Windows.Forms.Label()
        Me.idart21 = New System.Windows.Forms.Label()
        Me.idart20 = New System.Windows.Forms.Label()
        Me.idart39 = New System.Windows.Forms.Label()
        Me.idart38 = New System.Windows.Forms.Label()
        Me.idart37 = New System.Windows.Forms.Label()
        Me.idart36 = New System.Windows.Forms.Label()
        Me.idart35 = New System.Windows.Forms.Label()
        Me.idart34 = New System.Windows.Forms.Label()
        Me.idart33 = New System.Windows.Forms.Label()
        Me.idart32 = New System.Windows.Forms.Label()
        Me.idart31 = New System.Windows.Forms.Label()
        Me.idart30 = New System.Windows.Forms.Label()
        Me.h_dia = New System.Windows.Forms.TextBox()
        Me.d_semana = New System.Windows.Forms.TextBox()
        Me.nfamilia = New System.Windows.Forms.TextBox()
        Me.fecha = New System.Windows.Forms.TextBox()
        Me.ps = New System.Windows.Forms.TextBox()
        Me.pc = New System.Windows.Forms.TextBox()
        Me.tps = New System.Windows.Forms.TextBox()
        Me.tpc = New System.Windows.Forms.TextBox()
        Me.cps = New System.Windows.Forms.TextBox()
        Me.cpc = New System.Windows.Forms.TextBox()
        Me.pis = New System.Windows.Forms.TextBox()
        Me.pic = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.total = New System.Windows.Forms.Label()
        Me.nt = New System.Windows.Forms.TextBox()
        Me.saldo = New System.Windows.Forms.TextBox()
        Me.puntos = New System.Windows.Forms.TextBox()
        Me.tcli = New System.Windows.Forms.TextBox()
        Me.ntc = New System.Windows.Forms.TextBox()
        Me.activoc = New System.Windows.Forms.TextBox()
        Me.codcli = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ncli = New System.Windows.Forms.Label()
        Me.codcam = New System.Windows.Forms.TextBox()
        Me.formapago = New System.Windows.Forms.TextBox()
        Me.tipooperacion = New System.Windows.Forms.TextBox()
        Me.ndto = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.imp_sdto = New System.Windows.Forms.TextBox()
        Me.andto = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ascli = New System.Windows.Forms.Label()
        Me.ancli = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.antnpto = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.vueltas = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.atotal = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.cant = New System.Windows.Forms.TextBox()
        Me.cantpri = New System.Windows.Forms.TextBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.impfp1 = New System.Windows.Forms.Label()
        Me.impfp2 = New System.Windows.Forms.Label()
        Me.nempresa = New System.Windows.Forms.Label()
        Me.nif = New System.Windows.Forms.Label()
        Me.direccion = New System.Windows.Forms.Label()
        Me.telefono = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.tiene_Cajon = New System.Windows.Forms.TextBox()
        Me.imprimir_Ticket_Aut = New System.Windows.Forms.TextBox()
        Me.tiene_impre_coci = New System.Windows.Forms.TextBox()
        Me.impri_Auto_tick_coci = New System.Windows.Forms.TextBox()
        Me.n_impre_coci = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.anpto = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.vueltas2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.atotal2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.andto2 = New System.Windows.Forms.Label()
        Me.ancli2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ascli2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.puerto_cajon = New System.Windows.Forms.TextBox()
        Me.toti = New System.Windows.Forms.TextBox()
        Me.totr = New System.Windows.Forms.TextBox()
        Me.totvh = New System.Windows.Forms.TextBox()
        Me.totvt = New System.Windows.Forms.TextBox()
        Me.totvc = New System.Windows.Forms.TextBox()
        Me.totti = New System.Windows.Forms.TextBox()
        Me.sesion_arqueo = New System.Windows.Forms.TextBox()
        Me.impr_arqueo_auto = New System.Windows.Forms.TextBox()
        Me.en_invitacion = New System.Windows.Forms.TextBox()
        Me.Pu = New System.Windows.Forms.Label()
        Me.t_pu1 = New System.Windows.Forms.Label()
        Me.t_pu2 = New System.Windows.Forms.Label()
        Me.t_pu3 = New System.Windows.Forms.Label()
        Me.t_pu4 = New System.Windows.Forms.Label()
        Me.t_pu5 = New System.Windows.Forms.Label()
        Me.t_pu6 = New System.Windows.Forms.Label()
        Me.t_pu8 = New System.Windows.Forms.Label()
        Me.t_pu7 = New System.Windows.Forms.Label()
        Me.t_pu9 = New System.Windows.Forms.Label()
        Me.imp_pu9 = New System.Windows.Forms.Label()
        Me.imp_pu7 = New System.Windows.Forms.Label()
        Me.imp_pu8 = New System.Windows.Forms.Label()
        Me.imp_pu6 = New System.Windows.Forms.Label()
        Me.imp_pu5 = New System.Windows.Forms.Label()
        Me.imp_pu4 = New System.Windows.Forms.Label()
        Me.imp_pu3 = New System.Windows.Forms.Label()
        Me.imp_pu2 = New System.Windows.Forms.Label()
        Me.imp_pu1 = New System.Windows.Forms.Label()
        Me.ide_cama = New System.Windows.Forms.TextBox()
        Me.modo_domi = New System.Windows.Forms.TextBox()
        Me.totc = New System.Windows.Forms.TextBox()
        Me.DNI_CLI = New System.Windows.Forms.TextBox()
        Me.DIRECC_CLI = New System.Windows.Forms.TextBox()
        Me.APEL_CLI = New System.Windows.Forms.TextBox()
        Me.impresora_facturas = New System.Windows.Forms.TextBox()
        Me.tipo_impresora_facturas = New System.Windows.Forms.TextBox()
        Me.obli_factura = New System.Windows.Forms.TextBox()
        Me.totfact = New System.Windows.Forms.TextBox()
        Me.grupo = New System.Windows.Forms.Label()
        Me.grupo_f1 = New System.Windows.Forms.Label()
        Me.grupo_f2 = New System.Windows.Forms.Label()
        Me.grupo_f3 = New System.Windows.Forms.Label()
        Me.grupo_f4 = New System.Windows.Forms.Label()
        Me.grupo_f5 = New System.Windows.Forms.Label()
        Me.grupo_f6 = New System.Windows.Forms.Label()
        Me.grupo_f7 = New System.Windows.Forms.Label()
        Me.grupo_f8 = New System.Windows.Forms.Label()
        Me.grupo_f9 = New System.Windows.Forms.Label()
        Me.tel_cli = New System.Windows.Forms.TextBox()
        Me.version = New System.Windows.Forms.Label()
        Me.cod_bar_s = New System.Windows.Forms.TextBox()
        Me.imp_fact_cont = New System.Windows.Forms.TextBox()
        Me.imp_fact_TC = New System.Windows.Forms.TextBox()
        Me.imp_fact_fide = New System.Windows.Forms.TextBox()
        Me.n_fact_f = New System.Windows.Forms.TextBox()
        Me.n_fact_TC = New System.Windows.Forms.TextBox()
        Me.n_fact_c = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ciudad = New System.Windows.Forms.Label()
        Me.no_imprimir_Este_ticket = New System.Windows.Forms.TextBox()
        Me.impri_image = New System.Windows.Forms.TextBox()
        Me.impri_image_200 = New System.Windows.Forms.TextBox()
        Me.d_t = New System.Windows.Forms.TextBox()
        Me.d_temp = New System.Windows.Forms.TextBox()
        Me.iv_f1 = New System.Windows.Forms.Label()
        Me.iv_f2 = New System.Windows.Forms.Label()
        Me.iv_f3 = New System.Windows.Forms.Label()
        Me.iv_f4 = New System.Windows.Forms.Label()
        Me.iv_f5 = New System.Windows.Forms.Label()
        Me.iv_f6 = New System.Windows.Forms.Label()
        Me.iv_f7 = New System.Windows.Forms.Label()
        Me.iv_f8 = New System.Windows.Forms.Label()
        Me.iv_f9 = New System.Windows.Forms.Label()
        Me.iva_ing = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.nt_t_apar = New System.Windows.Forms.Label()
        Me.tipo_licencia = New System.Windows.Forms.Label()
        Me.npto = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.punto_ob = New System.Windows.Forms.TextBox()
        Me.n_punt = New System.Windows.Forms.TextBox()
        Me.cama_encar = New System.Windows.Forms.TextBox()
        Me.hay_Art_coci = New System.Windows.Forms.Label()
        Me.L_vipis = New System.Windows.Forms.TextBox()
        Me.l_cardis = New System.Windows.Forms.TextBox()
        Me.l_ofertas_Cantidades = New System.Windows.Forms.TextBox()
        Me.L_ID_USU_VIPIS = New System.Windows.Forms.TextBox()
        Me.l_Nombre_Apellidos_VIPIS = New System.Windows.Forms.TextBox()
        Me.l_ant_vipis = New System.Windows.Forms.TextBox()
        Me.l_ant_cardis = New System.Windows.Forms.TextBox()
        Me.ticket_regalo = New System.Windows.Forms.TextBox()
        Me.encrack = New System.Windows.Forms.Label()
        Me.scli = New System.Windows.Forms.Label()
        Me.scli_reg = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tot_sal_reg = New System.Windows.Forms.TextBox()
        Me.t_mr = New System.Windows.Forms.TextBox()
        Me.tmr = New System.Windows.Forms.TextBox()
        Me.t_t1 = New System.Windows.Forms.TextBox()
        Me.t_t2 = New System.Windows.Forms.TextBox()
        Me.t_t3 = New System.Windows.Forms.TextBox()
        Me.t_t4 = New System.Windows.Forms.TextBox()
        Me.t_t5 = New System.Windows.Forms.TextBox()
        Me.t_t6 = New System.Windows.Forms.TextBox()
        Me.totrg = New System.Windows.Forms.TextBox()
        Me.dto = New System.Windows.Forms.Label()
        Me.sum_cont_rec = New System.Windows.Forms.TextBox()
        Me.id_arq_man = New System.Windows.Forms.TextBox()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button68 = New System.Windows.Forms.Button()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.Button62 = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.boton_apar_ticket = New System.Windows.Forms.Button()
        Me.sigart = New System.Windows.Forms.Button()
        Me.antart = New System.Windows.Forms.Button()
        Me.cerrar_Ticket = New System.Windows.Forms.Button()
        Me.sig = New System.Windows.Forms.Button()
        Me.ant = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.drarinex_botton = New System.Windows.Forms.Button()
        Me.statustrip_1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'statustrip_1
        '
        Me.statustrip_1.ForeColor = System.Drawing.Color.Black
        Me.statustrip_1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.serv_num, Me.enbolsa, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel4, Me.Nsesion, Me.ToolStripStatusLabel7, Me.Nlocal, Me.ToolStripStatusLabel5, Me.Ntpv, Me.TicketN, Me.Nticket, Me.vendedor, Me.Nvend, Me.cliente, Me.Ncliente, Me.ToolStripStatusLabel6, Me.ntarifa, Me.ToolStripStatusLabel9, Me.comedor, Me.ToolStripStatusLabel2, Me.nmesa, Me.md, Me.mp, Me.ToolStripStatusLabel8, Me.euros_para_punto, Me.ToolStripStatusLabel3, Me.est_punt})
        Me.statustrip_1.Location = New System.Drawing.Point(0, 746)
        Me.statustrip_1.Name = "statustrip_1"
        Me.statustrip_1.Size = New System.Drawing.Size(1024, 22)
        Me.statustrip_1.TabIndex = 1
        Me.statustrip_1.Text = "StatusStrip1"
        '
        'serv_num
        '
        Me.serv_num.BackColor = System.Drawing.Color.ForestGreen
        Me.serv_num.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.serv_num.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.serv_num.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.serv_num.Name = "serv_num"
        Me.serv_num.Size = New System.Drawing.Size(81, 17)
        Me.serv_num.Text = "Servidor Principal"
        '
        'enbolsa
        '
        Me.enbolsa.BackColor = System.Drawing.Color.Red
        Me.enbolsa.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enbolsa.ForeColor = System.Drawing.Color.White
        Me.enbolsa.Name = "enbolsa"
        Me.enbolsa.Size = New System.Drawing.Size(41, 17)
        Me.enbolsa.Text = "En Bolsa"
        Me.enbolsa.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(98, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(46, 17)
        Me.ToolStripStatusLabel4.Text = "Sesion Nº"
        '
        'Nsesion
        '
        Me.Nsesion.BackColor = System.Drawing.Color.Transparent
        Me.Nsesion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nsesion.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nsesion.Name = "Nsesion"
        Me.Nsesion.Size = New System.Drawing.Size(18, 17)
        Me.Nsesion.Text = "---"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel7.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel7.Text = "Local Nº"
        '
        'Nlocal
        '
        Me.Nlocal.BackColor = System.Drawing.Color.Transparent
        Me.Nlocal.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nlocal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nlocal.Name = "Nlocal"
        Me.Nlocal.Size = New System.Drawing.Size(18, 17)
        Me.Nlocal.Text = "---"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(38, 17)
        Me.ToolStripStatusLabel5.Text = "TPV Nº"
        '
        'Ntpv
        '
        Me.Ntpv.BackColor = System.Drawing.Color.Transparent
        Me.Ntpv.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Ntpv.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ntpv.Name = "Ntpv"
        Me.Ntpv.Size = New System.Drawing.Size(18, 17)
        Me.Ntpv.Text = "---"
        '
        'TicketN
        '
        Me.TicketN.BackColor = System.Drawing.Color.Transparent
        Me.TicketN.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TicketN.Name = "TicketN"
        Me.TicketN.Size = New System.Drawing.Size(44, 17)
        Me.TicketN.Text = "Ticket Nº"
        '
        'Nticket
        '
        Me.Nticket.BackColor = System.Drawing.Color.Transparent
        Me.Nticket.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nticket.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nticket.Name = "Nticket"
        Me.Nticket.Size = New System.Drawing.Size(21, 17)
        Me.Nticket.Text = "----"
        '
        'vendedor
        '
        Me.vendedor.BackColor = System.Drawing.Color.Transparent
        Me.vendedor.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vendedor.Name = "vendedor"
        Me.vendedor.Size = New System.Drawing.Size(45, 17)
        Me.vendedor.Text = "Vendedor"
        '
        'Nvend
        '
        Me.Nvend.BackColor = System.Drawing.Color.Transparent
        Me.Nvend.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nvend.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nvend.Name = "Nvend"
        Me.Nvend.Size = New System.Drawing.Size(21, 17)
        Me.Nvend.Text = "----"
        '
        'cliente
        '
        Me.cliente.BackColor = System.Drawing.Color.Transparent
        Me.cliente.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cliente.Name = "cliente"
        Me.cliente.Size = New System.Drawing.Size(34, 17)
        Me.cliente.Text = "Cliente"
        '
        'Ncliente
        '
        Me.Ncliente.BackColor = System.Drawing.Color.Transparent
        Me.Ncliente.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Ncliente.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ncliente.Name = "Ncliente"
        Me.Ncliente.Size = New System.Drawing.Size(21, 17)
        Me.Ncliente.Text = "----"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(29, 17)
        Me.ToolStripStatusLabel6.Text = "Tarifa"
        '
        'ntarifa
        '
        Me.ntarifa.BackColor = System.Drawing.Color.Transparent
        Me.ntarifa.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ntarifa.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntarifa.Name = "ntarifa"
        Me.ntarifa.Size = New System.Drawing.Size(14, 17)
        Me.ntarifa.Text = "1"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.AccessibleDescription = "Comedor"
        Me.ToolStripStatusLabel9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel9.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel9.Text = "Comedor"
        '
        'comedor
        '
        Me.comedor.BackColor = System.Drawing.Color.Transparent
        Me.comedor.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.comedor.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comedor.Name = "comedor"
        Me.comedor.Size = New System.Drawing.Size(14, 17)
        Me.comedor.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(27, 17)
        Me.ToolStripStatusLabel2.Text = "Mesa"
        '
        'nmesa
        '
        Me.nmesa.BackColor = System.Drawing.Color.Transparent
        Me.nmesa.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.nmesa.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmesa.Name = "nmesa"
        Me.nmesa.Size = New System.Drawing.Size(14, 17)
        Me.nmesa.Text = "0"
        '
        'md
        '
        Me.md.BackColor = System.Drawing.Color.Red
        Me.md.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.md.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.md.ForeColor = System.Drawing.Color.White
        Me.md.Name = "md"
        Me.md.Size = New System.Drawing.Size(24, 17)
        Me.md.Text = "MD"
        Me.md.Visible = False
        '
        'mp
        '
        Me.mp.ActiveLinkColor = System.Drawing.Color.Black
        Me.mp.BackColor = System.Drawing.Color.Green
        Me.mp.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mp.ForeColor = System.Drawing.Color.White
        Me.mp.Name = "mp"
        Me.mp.Size = New System.Drawing.Size(19, 17)
        Me.mp.Text = "MP"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel8.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel8.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel8.Text = "STOCK"
        Me.ToolStripStatusLabel8.Visible = False
        '
        'euros_para_punto
        '
        Me.euros_para_punto.BackColor = System.Drawing.Color.Transparent
        Me.euros_para_punto.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.euros_para_punto.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.euros_para_punto.Name = "euros_para_punto"
        Me.euros_para_punto.Size = New System.Drawing.Size(14, 17)
        Me.euros_para_punto.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(122, 17)
        Me.ToolStripStatusLabel3.Text = "Contoso Sistemas © 2016"
        '
        'est_punt
        '
        Me.est_punt.BackColor = System.Drawing.Color.Red
        Me.est_punt.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.est_punt.ForeColor = System.Drawing.Color.White
        Me.est_punt.Name = "est_punt"
        Me.est_punt.Size = New System.Drawing.Size(33, 17)
        Me.est_punt.Text = "Puntos"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'fam1
        '
        Me.fam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam1.Location = New System.Drawing.Point(307, 29)
        Me.fam1.Name = "fam1"
        Me.fam1.Size = New System.Drawing.Size(70, 70)
        Me.fam1.TabIndex = 3
        Me.fam1.Text = "Button2"
        Me.fam1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(305, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(624, 20)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.Text = "Familias"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(305, 107)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(624, 20)
        Me.TextBox2.TabIndex = 15
        Me.TextBox2.Text = "Articulos"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(305, 424)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(624, 20)
        Me.TextBox3.TabIndex = 52
        Me.TextBox3.Text = "Operaciones"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(7, 453)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(288, 280)
        Me.TabControl1.TabIndex = 53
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
        Me.TabPage1.ForeColor = System.Drawing.Color.Black
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(280, 254)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Teclas"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(206, 63)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(65, 55)
        Me.Button31.TabIndex = 6
        Me.Button31.Text = "DTO. de Ticket"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'cantidad
        '
        Me.cantidad.AutoSize = True
        Me.cantidad.Location = New System.Drawing.Point(6, 236)
        Me.cantidad.Name = "cantidad"
        Me.cantidad.Size = New System.Drawing.Size(0, 13)
        Me.cantidad.TabIndex = 19
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(206, 7)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(65, 55)
        Me.Button12.TabIndex = 5
        Me.Button12.Text = "DTO Siguiente Linea"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button50.ForeColor = System.Drawing.Color.Red
        Me.Button50.Location = New System.Drawing.Point(206, 174)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(65, 55)
        Me.Button50.TabIndex = 18
        Me.Button50.Text = "-"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Location = New System.Drawing.Point(138, 174)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(65, 55)
        Me.Button51.TabIndex = 17
        Me.Button51.Text = "Borrar"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.Location = New System.Drawing.Point(71, 174)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(65, 55)
        Me.Button52.TabIndex = 16
        Me.Button52.Text = ","
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button53.Location = New System.Drawing.Point(6, 174)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(65, 55)
        Me.Button53.TabIndex = 15
        Me.Button53.Text = "0"
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.Enabled = False
        Me.Button46.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button46.Location = New System.Drawing.Point(206, 118)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(65, 55)
        Me.Button46.TabIndex = 14
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button47.Location = New System.Drawing.Point(138, 118)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(65, 55)
        Me.Button47.TabIndex = 13
        Me.Button47.Text = "3"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button48
        '
        Me.Button48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.Location = New System.Drawing.Point(71, 118)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(65, 55)
        Me.Button48.TabIndex = 12
        Me.Button48.Text = "2"
        Me.Button48.UseVisualStyleBackColor = True
        '
        'Button49
        '
        Me.Button49.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button49.Location = New System.Drawing.Point(6, 118)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(65, 55)
        Me.Button49.TabIndex = 11
        Me.Button49.Text = "1"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.Location = New System.Drawing.Point(138, 62)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(65, 55)
        Me.Button42.TabIndex = 9
        Me.Button42.Text = "6"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.Location = New System.Drawing.Point(71, 62)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(65, 55)
        Me.Button44.TabIndex = 8
        Me.Button44.Text = "5"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.Location = New System.Drawing.Point(6, 62)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(65, 55)
        Me.Button45.TabIndex = 7
        Me.Button45.Text = "4"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button39.Location = New System.Drawing.Point(138, 6)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(65, 55)
        Me.Button39.TabIndex = 5
        Me.Button39.Text = "9"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button38.Location = New System.Drawing.Point(71, 6)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(65, 55)
        Me.Button38.TabIndex = 4
        Me.Button38.Text = "8"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.Location = New System.Drawing.Point(6, 6)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(65, 55)
        Me.Button43.TabIndex = 3
        Me.Button43.Text = "7"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button66)
        Me.TabPage2.Controls.Add(Me.Button27)
        Me.TabPage2.Controls.Add(Me.Button26)
        Me.TabPage2.Controls.Add(Me.Button25)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.ForeColor = System.Drawing.Color.Black
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(280, 254)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Arqueos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button66
        '
        Me.Button66.Image = CType(resources.GetObject("Button66.Image"), System.Drawing.Image)
        Me.Button66.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button66.Location = New System.Drawing.Point(145, 8)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(126, 77)
        Me.Button66.TabIndex = 4
        Me.Button66.Text = "Sacar ventas de la Sesión"
        Me.Button66.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button66.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Image = CType(resources.GetObject("Button27.Image"), System.Drawing.Image)
        Me.Button27.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button27.Location = New System.Drawing.Point(143, 168)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(126, 77)
        Me.Button27.TabIndex = 3
        Me.Button27.Text = "Descontar Anotacion Saldo Caja"
        Me.Button27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Image = CType(resources.GetObject("Button26.Image"), System.Drawing.Image)
        Me.Button26.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button26.Location = New System.Drawing.Point(8, 167)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(126, 77)
        Me.Button26.TabIndex = 2
        Me.Button26.Text = "Añadir Anotacion Saldo Caja"
        Me.Button26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Image = CType(resources.GetObject("Button25.Image"), System.Drawing.Image)
        Me.Button25.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button25.Location = New System.Drawing.Point(7, 87)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(126, 77)
        Me.Button25.TabIndex = 1
        Me.Button25.Text = "Ver Saldo Caja"
        Me.Button25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.Location = New System.Drawing.Point(8, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(126, 77)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Arquear y Cerrar Sesion"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button67)
        Me.TabPage3.Controls.Add(Me.Button32)
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.Button11)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.ForeColor = System.Drawing.Color.Black
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(280, 254)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Clientes"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button67
        '
        Me.Button67.Image = CType(resources.GetObject("Button67.Image"), System.Drawing.Image)
        Me.Button67.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button67.Location = New System.Drawing.Point(140, 86)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(126, 77)
        Me.Button67.TabIndex = 6
        Me.Button67.Text = "Recarga Gratuita"
        Me.Button67.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button67.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Image = CType(resources.GetObject("Button32.Image"), System.Drawing.Image)
        Me.Button32.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button32.Location = New System.Drawing.Point(7, 167)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(126, 77)
        Me.Button32.TabIndex = 5
        Me.Button32.Text = "Imprimir Listado Usuarios y Saldos"
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button10.Location = New System.Drawing.Point(140, 167)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(126, 77)
        Me.Button10.TabIndex = 4
        Me.Button10.Text = "Ver / Modificar Datos de Ciente"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button11.Location = New System.Drawing.Point(8, 86)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(126, 77)
        Me.Button11.TabIndex = 3
        Me.Button11.Text = "Alta Cliente"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button9.Location = New System.Drawing.Point(138, 6)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(126, 77)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "Recargar"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button8.Location = New System.Drawing.Point(7, 6)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(126, 77)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "Ver Saldo"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button33)
        Me.TabPage4.Controls.Add(Me.Button61)
        Me.TabPage4.Controls.Add(Me.Button34)
        Me.TabPage4.ForeColor = System.Drawing.Color.Black
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(280, 254)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Puntos"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Image = CType(resources.GetObject("Button33.Image"), System.Drawing.Image)
        Me.Button33.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button33.Location = New System.Drawing.Point(7, 88)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(126, 77)
        Me.Button33.TabIndex = 8
        Me.Button33.Text = "Asistencias"
        Me.Button33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button61
        '
        Me.Button61.Enabled = False
        Me.Button61.Image = CType(resources.GetObject("Button61.Image"), System.Drawing.Image)
        Me.Button61.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
