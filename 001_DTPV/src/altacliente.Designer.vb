Partial Class altacliente
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(altacliente))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.aviso_version = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tarifa = New System.Windows.Forms.ComboBox()
        Me.cod_fp = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.f_pago = New System.Windows.Forms.ComboBox()
        Me.NCUENTA = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tAB1 = New System.Windows.Forms.TabPage()
        Me.dat_adi = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.F_NACIMIENTO = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.pais = New System.Windows.Forms.ComboBox()
        Me.cod_pais = New System.Windows.Forms.TextBox()
        Me.cod_prov = New System.Windows.Forms.TextBox()
        Me.ncod = New System.Windows.Forms.TextBox()
        Me.nombrealta = New System.Windows.Forms.TextBox()
        Me.apellidosalta = New System.Windows.Forms.TextBox()
        Me.telefonoalta = New System.Windows.Forms.TextBox()
        Me.direccion = New System.Windows.Forms.TextBox()
        Me.faltaalta = New System.Windows.Forms.TextBox()
        Me.emailalta = New System.Windows.Forms.TextBox()
        Me.DNI = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.BUS_PRO = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.prov = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.n_max_cli = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nom2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.imagenred = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.saldo_regalo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Tcli = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ntarjeta = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pw2 = New System.Windows.Forms.TextBox()
        Me.pw1 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.stpv = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.TabPage2.SuspendLayout()
        Me.tAB1.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(544, 509)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(101, 32)
        Me.Button2.TabIndex = 79
        Me.Button2.Text = "Cancelar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(34, 509)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(101, 32)
        Me.Button1.TabIndex = 78
        Me.Button1.Text = "Guardar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(335, 508)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(93, 20)
        Me.Text1.TabIndex = 94
        Me.Text1.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(271, 509)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(170, 32)
        Me.Button5.TabIndex = 109
        Me.Button5.Text = "Imprimir Tarjeta"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.aviso_version)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.tarifa)
        Me.TabPage2.Controls.Add(Me.cod_fp)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.f_pago)
        Me.TabPage2.Controls.Add(Me.NCUENTA)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(654, 463)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Datos Comerciales"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'aviso_version
        '
        Me.aviso_version.BackColor = System.Drawing.Color.MistyRose
        Me.aviso_version.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aviso_version.Location = New System.Drawing.Point(29, 422)
        Me.aviso_version.Name = "aviso_version"
        Me.aviso_version.Size = New System.Drawing.Size(595, 28)
        Me.aviso_version.TabIndex = 137
        Me.aviso_version.Text = "Parte de las Opciones de esta ventana No estan hablilitadas porque usted no tiene" & _
            " permiso para Actualizar a esta version. Si desea utilizarlas Contrate la Asiste" & _
            "ncia Tecnica Online y Mantenimiento."
        Me.aviso_version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.aviso_version.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(18, 73)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(91, 13)
        Me.Label26.TabIndex = 136
        Me.Label26.Text = "Tarifa por defecto"
        '
        'tarifa
        '
        Me.tarifa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tarifa.FormattingEnabled = True
        Me.tarifa.Items.AddRange(New Object() {"Por Defecto", "Tarifa 1", "Tarifa 2", "Tarifa 3", "Tarifa 4", "Tarifa 5", "Tarifa 6", "Tarifa 7", "Tarifa 8", "Tarifa 9"})
        Me.tarifa.Location = New System.Drawing.Point(117, 70)
        Me.tarifa.Name = "tarifa"
        Me.tarifa.Size = New System.Drawing.Size(121, 20)
        Me.tarifa.TabIndex = 135
        Me.tarifa.Text = "Por Defecto"
        '
        'cod_fp
        '
        Me.cod_fp.Location = New System.Drawing.Point(117, 16)
        Me.cod_fp.MaxLength = 4
        Me.cod_fp.Name = "cod_fp"
        Me.cod_fp.Size = New System.Drawing.Size(39, 20)
        Me.cod_fp.TabIndex = 125
        Me.cod_fp.Text = "0000"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(18, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 13)
        Me.Label22.TabIndex = 124
        Me.Label22.Text = "Codigo F. Pago :"
        '
        'Button7
        '
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(486, 14)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(22, 22)
        Me.Button7.TabIndex = 123
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(162, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 13)
        Me.Label21.TabIndex = 122
        Me.Label21.Text = "Forma de Pago:"
        '
        'f_pago
        '
        Me.f_pago.FormattingEnabled = True
        Me.f_pago.Items.AddRange(New Object() {"Seleccione Forma de Pago"})
        Me.f_pago.Location = New System.Drawing.Point(253, 14)
        Me.f_pago.Name = "f_pago"
        Me.f_pago.Size = New System.Drawing.Size(227, 21)
        Me.f_pago.TabIndex = 121
        Me.f_pago.Text = "Seleccione Forma de Pago"
        '
        'NCUENTA
        '
        Me.NCUENTA.Location = New System.Drawing.Point(117, 44)
        Me.NCUENTA.MaxLength = 33
        Me.NCUENTA.Name = "NCUENTA"
        Me.NCUENTA.Size = New System.Drawing.Size(217, 20)
        Me.NCUENTA.TabIndex = 104
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(18, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 103
        Me.Label13.Text = "Nº de Cuenta:"
        '
        'tAB1
        '
        Me.tAB1.Controls.Add(Me.dat_adi)
        Me.tAB1.Controls.Add(Me.Label25)
        Me.tAB1.Controls.Add(Me.Label24)
        Me.tAB1.Controls.Add(Me.Label23)
        Me.tAB1.Controls.Add(Me.F_NACIMIENTO)
        Me.tAB1.Controls.Add(Me.Label20)
        Me.tAB1.Controls.Add(Me.Label19)
        Me.tAB1.Controls.Add(Me.Button6)
        Me.tAB1.Controls.Add(Me.pais)
        Me.tAB1.Controls.Add(Me.cod_pais)
        Me.tAB1.Controls.Add(Me.cod_prov)
        Me.tAB1.Controls.Add(Me.ncod)
        Me.tAB1.Controls.Add(Me.nombrealta)
        Me.tAB1.Controls.Add(Me.apellidosalta)
        Me.tAB1.Controls.Add(Me.telefonoalta)
        Me.tAB1.Controls.Add(Me.direccion)
        Me.tAB1.Controls.Add(Me.faltaalta)
        Me.tAB1.Controls.Add(Me.emailalta)
        Me.tAB1.Controls.Add(Me.DNI)
        Me.tAB1.Controls.Add(Me.Label16)
        Me.tAB1.Controls.Add(Me.BUS_PRO)
        Me.tAB1.Controls.Add(Me.Label17)
        Me.tAB1.Controls.Add(Me.prov)
        Me.tAB1.Controls.Add(Me.Label18)
        Me.tAB1.Controls.Add(Me.n_max_cli)
        Me.tAB1.Controls.Add(Me.Label83)
        Me.tAB1.Controls.Add(Me.PictureBox7)
        Me.tAB1.Controls.Add(Me.PictureBox6)
        Me.tAB1.Controls.Add(Me.Label15)
        Me.tAB1.Controls.Add(Me.Label14)
        Me.tAB1.Controls.Add(Me.Label1)
        Me.tAB1.Controls.Add(Me.Label2)
        Me.tAB1.Controls.Add(Me.Label3)
        Me.tAB1.Controls.Add(Me.Label4)
        Me.tAB1.Controls.Add(Me.nom2)
        Me.tAB1.Controls.Add(Me.Label5)
        Me.tAB1.Controls.Add(Me.imagenred)
        Me.tAB1.Controls.Add(Me.Label6)
        Me.tAB1.Controls.Add(Me.GroupBox1)
        Me.tAB1.Controls.Add(Me.CheckBox2)
        Me.tAB1.Controls.Add(Me.Button3)
        Me.tAB1.Controls.Add(Me.Button4)
        Me.tAB1.Controls.Add(Me.PictureBox1)
        Me.tAB1.Controls.Add(Me.CheckBox1)
        Me.tAB1.Controls.Add(Me.Label10)
        Me.tAB1.Controls.Add(Me.PictureBox5)
        Me.tAB1.Controls.Add(Me.Label11)
        Me.tAB1.Controls.Add(Me.PictureBox4)
        Me.tAB1.Controls.Add(Me.PictureBox2)
        Me.tAB1.Controls.Add(Me.PictureBox3)
        Me.tAB1.Location = New System.Drawing.Point(4, 22)
        Me.tAB1.Name = "tAB1"
        Me.tAB1.Padding = New System.Windows.Forms.Padding(3)
        Me.tAB1.Size = New System.Drawing.Size(654, 463)
        Me.tAB1.TabIndex = 0
        Me.tAB1.Text = "Datos Generales"
        Me.tAB1.UseVisualStyleBackColor = True
        '
        'dat_adi
        '
        Me.dat_adi.Location = New System.Drawing.Point(116, 254)
        Me.dat_adi.Multiline = True
        Me.dat_adi.Name = "dat_adi"
        Me.dat_adi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dat_adi.Size = New System.Drawing.Size(277, 42)
        Me.dat_adi.TabIndex = 153
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(17, 252)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(92, 13)
        Me.Label25.TabIndex = 152
        Me.Label25.Text = "Datos Adicionales"
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.DarkRed
        Me.Label24.Location = New System.Drawing.Point(421, 77)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(217, 54)
        Me.Label24.TabIndex = 151
        Me.Label24.Text = "¡¡ Atencion !! " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si usa huella dactilar no realice al" & _
            "tas o modifique datos de usuarios desde mas de un equipo simultaneamente."
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(312, 86)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(81, 13)
        Me.Label23.TabIndex = 150
        Me.Label23.Text = "AÑO/MES/DIA"
        '
        'F_NACIMIENTO
        '
        Me.F_NACIMIENTO.Location = New System.Drawing.Point(315, 102)
        Me.F_NACIMIENTO.Mask = "0000/00/00"
        Me.F_NACIMIENTO.Name = "F_NACIMIENTO"
        Me.F_NACIMIENTO.Size = New System.Drawing.Size(69, 20)
        Me.F_NACIMIENTO.TabIndex = 149
        Me.F_NACIMIENTO.Text = "19000101"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(216, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(93, 13)
        Me.Label20.TabIndex = 122
        Me.Label20.Text = "Fecha Nacimiento"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(161, 201)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 13)
        Me.Label19.TabIndex = 120
        Me.Label19.Text = "Pais:"
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(345, 198)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(22, 22)
        Me.Button6.TabIndex = 119
        Me.Button6.UseVisualStyleBackColor = True
        '
        'pais
        '
        Me.pais.FormattingEnabled = True
        Me.pais.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.pais.Location = New System.Drawing.Point(214, 198)
        Me.pais.Name = "pais"
        Me.pais.Size = New System.Drawing.Size(128, 21)
        Me.pais.TabIndex = 118
        Me.pais.Text = "Seleccione Pais"
        '
        'cod_pais
        '
        Me.cod_pais.Location = New System.Drawing.Point(116, 199)
        Me.cod_pais.MaxLength = 4
        Me.cod_pais.Name = "cod_pais"
        Me.cod_pais.Size = New System.Drawing.Size(39, 20)
        Me.cod_pais.TabIndex = 117
        Me.cod_pais.Text = "0000"
        '
        'cod_prov
        '
        Me.cod_prov.Enabled = False
        Me.cod_prov.Location = New System.Drawing.Point(116, 227)
        Me.cod_prov.MaxLength = 4
        Me.cod_prov.Name = "cod_prov"
        Me.cod_prov.Size = New System.Drawing.Size(39, 20)
        Me.cod_prov.TabIndex = 112
        Me.cod_prov.Text = "0000"
        '
        'ncod
        '
        Me.ncod.Enabled = False
        Me.ncod.Location = New System.Drawing.Point(116, 6)
        Me.ncod.Name = "ncod"
        Me.ncod.Size = New System.Drawing.Size(95, 20)
        Me.ncod.TabIndex = 62
        '
        'nombrealta
        '
        Me.nombrealta.BackColor = System.Drawing.Color.LightCoral
        Me.nombrealta.Location = New System.Drawing.Point(116, 30)
        Me.nombrealta.MaxLength = 40
        Me.nombrealta.Name = "nombrealta"
        Me.nombrealta.Size = New System.Drawing.Size(217, 20)
        Me.nombrealta.TabIndex = 63
        '
        'apellidosalta
        '
        Me.apellidosalta.Location = New System.Drawing.Point(116, 54)
        Me.apellidosalta.MaxLength = 40
        Me.apellidosalta.Name = "apellidosalta"
        Me.apellidosalta.Size = New System.Drawing.Size(217, 20)
        Me.apellidosalta.TabIndex = 64
        '
        'telefonoalta
        '
        Me.telefonoalta.Location = New System.Drawing.Point(116, 78)
        Me.telefonoalta.Name = "telefonoalta"
        Me.telefonoalta.Size = New System.Drawing.Size(95, 20)
        Me.telefonoalta.TabIndex = 65
        '
        'direccion
        '
        Me.direccion.Location = New System.Drawing.Point(116, 174)
        Me.direccion.MaxLength = 100
        Me.direccion.Name = "direccion"
        Me.direccion.Size = New System.Drawing.Size(479, 20)
        Me.direccion.TabIndex = 105
        '
        'faltaalta
        '
        Me.faltaalta.Enabled = False
        Me.faltaalta.Location = New System.Drawing.Point(116, 102)
        Me.faltaalta.Name = "faltaalta"
        Me.faltaalta.Size = New System.Drawing.Size(95, 20)
        Me.faltaalta.TabIndex = 66
        '
        'emailalta
        '
        Me.emailalta.Location = New System.Drawing.Point(116, 126)
        Me.emailalta.Name = "emailalta"
        Me.emailalta.Size = New System.Drawing.Size(217, 20)
        Me.emailalta.TabIndex = 67
        '
        'DNI
        '
        Me.DNI.Location = New System.Drawing.Point(116, 150)
        Me.DNI.MaxLength = 40
        Me.DNI.Name = "DNI"
        Me.DNI.Size = New System.Drawing.Size(95, 20)
        Me.DNI.TabIndex = 103
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 202)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 116
        Me.Label16.Text = "Codigo Pais:"
        '
        'BUS_PRO
        '
        Me.BUS_PRO.Enabled = False
        Me.BUS_PRO.Image = CType(resources.GetObject("BUS_PRO.Image"), System.Drawing.Image)
        Me.BUS_PRO.Location = New System.Drawing.Point(345, 226)
        Me.BUS_PRO.Name = "BUS_PRO"
        Me.BUS_PRO.Size = New System.Drawing.Size(22, 22)
        Me.BUS_PRO.TabIndex = 115
        Me.BUS_PRO.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(157, 230)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 13)
        Me.Label17.TabIndex = 114
        Me.Label17.Text = " Provincia:"
        '
        'prov
        '
        Me.prov.Enabled = False
        Me.prov.FormattingEnabled = True
        Me.prov.Items.AddRange(New Object() {"Seleccione Provincia"})
        Me.prov.Location = New System.Drawing.Point(214, 226)
        Me.prov.Name = "prov"
        Me.prov.Size = New System.Drawing.Size(128, 21)
        Me.prov.TabIndex = 113
        Me.prov.Text = "Seleccione Provincia"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 230)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 13)
        Me.Label18.TabIndex = 111
        Me.Label18.Text = "Codigo Provincia:"
        '
        'n_max_cli
        '
        Me.n_max_cli.AutoSize = True
        Me.n_max_cli.BackColor = System.Drawing.Color.White
        Me.n_max_cli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.n_max_cli.Location = New System.Drawing.Point(337, 6)
        Me.n_max_cli.Name = "n_max_cli"
        Me.n_max_cli.Size = New System.Drawing.Size(47, 15)
        Me.n_max_cli.TabIndex = 110
        Me.n_max_cli.Text = "Ilimitado"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.White
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Location = New System.Drawing.Point(222, 6)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(115, 15)
        Me.Label83.TabIndex = 109
        Me.Label83.Text = "Nº Maximo de Clientes"
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(601, 172)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox7.TabIndex = 108
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(222, 146)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox6.TabIndex = 107
        Me.PictureBox6.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(16, 180)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 106
        Me.Label15.Text = "Direccion"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(17, 153)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 104
        Me.Label14.Text = "DNI/NIF/CIF"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(17, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Codigo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(17, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Nombre"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(17, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Apellidos"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(17, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Telefono"
        '
        'nom2
        '
        Me.nom2.AutoSize = True
        Me.nom2.Location = New System.Drawing.Point(376, 61)
        Me.nom2.Name = "nom2"
        Me.nom2.Size = New System.Drawing.Size(16, 13)
        Me.nom2.TabIndex = 96
        Me.nom2.Text = "---"
        Me.nom2.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(17, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "Fecha Alta"
        '
        'imagenred
        '
        Me.imagenred.BackColor = System.Drawing.Color.Transparent
        Me.imagenred.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imagenred.Location = New System.Drawing.Point(417, 212)
        Me.imagenred.Name = "imagenred"
        Me.imagenred.Size = New System.Drawing.Size(200, 200)
        Me.imagenred.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imagenred.TabIndex = 95
        Me.imagenred.TabStop = False
        Me.imagenred.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(17, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 73
        Me.Label6.Text = "Email"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.saldo_regalo)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.PictureBox10)
        Me.GroupBox1.Controls.Add(Me.PictureBox9)
        Me.GroupBox1.Controls.Add(Me.PictureBox8)
        Me.GroupBox1.Controls.Add(Me.Tcli)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.ntarjeta)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.pw2)
        Me.GroupBox1.Controls.Add(Me.pw1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(16, 302)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(317, 155)
        Me.GroupBox1.TabIndex = 77
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fidelizacion"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(264, 12)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(47, 23)
        Me.Button8.TabIndex = 81
        Me.Button8.Text = "Tipos"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'saldo_regalo
        '
        Me.saldo_regalo.Enabled = False
        Me.saldo_regalo.Location = New System.Drawing.Point(157, 124)
        Me.saldo_regalo.Name = "saldo_regalo"
        Me.saldo_regalo.Size = New System.Drawing.Size(74, 20)
        Me.saldo_regalo.TabIndex = 80
        Me.saldo_regalo.Text = "0"
        Me.saldo_regalo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(6, 127)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(71, 13)
        Me.Label27.TabIndex = 79
        Me.Label27.Text = "Saldo Regalo"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(237, 96)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox10.TabIndex = 72
        Me.PictureBox10.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(237, 68)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox9.TabIndex = 71
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(237, 41)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox8.TabIndex = 70
        Me.PictureBox8.TabStop = False
        '
        'Tcli
        '
        Me.Tcli.BackColor = System.Drawing.Color.LightCoral
        Me.Tcli.FormattingEnabled = True
        Me.Tcli.Location = New System.Drawing.Point(116, 16)
        Me.Tcli.Name = "Tcli"
        Me.Tcli.Size = New System.Drawing.Size(121, 21)
        Me.Tcli.TabIndex = 67
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Tipo Cliente"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(6, 101)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 65
        Me.Label12.Text = "Nº Tarjeta"
        '
        'ntarjeta
        '
        Me.ntarjeta.BackColor = System.Drawing.Color.LightCoral
        Me.ntarjeta.Location = New System.Drawing.Point(77, 98)
        Me.ntarjeta.MaxLength = 40
        Me.ntarjeta.Name = "ntarjeta"
        Me.ntarjeta.Size = New System.Drawing.Size(154, 20)
        Me.ntarjeta.TabIndex = 64
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(6, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "Repetir Password"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Password"
        '
        'pw2
        '
        Me.pw2.Location = New System.Drawing.Point(118, 72)
        Me.pw2.Name = "pw2"
        Me.pw2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pw2.Size = New System.Drawing.Size(113, 20)
        Me.pw2.TabIndex = 47
        '
        'pw1
        '
        Me.pw1.Location = New System.Drawing.Point(118, 46)
        Me.pw1.Name = "pw1"
        Me.pw1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pw1.Size = New System.Drawing.Size(113, 20)
        Me.pw1.TabIndex = 46
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(482, 9)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox2.TabIndex = 93
        Me.CheckBox2.Text = "Sin Huella Dactilar"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(421, 418)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(192, 42)
        Me.Button3.TabIndex = 80
        Me.Button3.Text = "Seleccionar Fotografia"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(421, 28)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(217, 42)
        Me.Button4.TabIndex = 92
        Me.Button4.Text = "Tomar la Huella Dactilar"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(418, 212)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 81
        Me.PictureBox1.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(390, 6)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox1.TabIndex = 91
        Me.CheckBox1.Text = "Activo"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(266, 153)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 84
        Me.Label10.Text = "Ruta Imagen:"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(342, 124)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox5.TabIndex = 90
        Me.PictureBox5.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(337, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 83
        Me.Label11.Text = "---"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(222, 76)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox4.TabIndex = 89
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(339, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox2.TabIndex = 87
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(339, 52)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(31, 24)
        Me.PictureBox3.TabIndex = 88
        Me.PictureBox3.TabStop = False
        '
        'stpv
        '
        Me.stpv.Location = New System.Drawing.Point(637, 456)
        Me.stpv.Name = "stpv"
        Me.stpv.Size = New System.Drawing.Size(100, 20)
        Me.stpv.TabIndex = 97
        Me.stpv.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tAB1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(14, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(662, 489)
        Me.TabControl1.TabIndex = 110
        '
        'Button19
        '
        Me.Button19.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button19.Location = New System.Drawing.Point(658, 3)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(27, 23)
        Me.Button19.TabIndex = 368
        Me.Button19.Text = "?"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'altacliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(692, 554)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.stpv)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "altacliente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Nuevo Cliente"
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        Me.tAB1.ResumeLayout(false)
        Me.tAB1.PerformLayout
        CType(Me.PictureBox7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.imagenred,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        CType(Me.PictureBox10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabControl1.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
