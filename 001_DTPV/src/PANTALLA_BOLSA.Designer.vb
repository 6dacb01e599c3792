Partial Class pantalla_bolsa
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gr1_art10 = New System.Windows.Forms.Label()
        Me.gr1_art9 = New System.Windows.Forms.Label()
        Me.gr1_art8 = New System.Windows.Forms.Label()
        Me.gr1_art7 = New System.Windows.Forms.Label()
        Me.gr1_art6 = New System.Windows.Forms.Label()
        Me.gr1_art5 = New System.Windows.Forms.Label()
        Me.gr1_art3 = New System.Windows.Forms.Label()
        Me.gr1_art2 = New System.Windows.Forms.Label()
        Me.gr1_art1 = New System.Windows.Forms.Label()
        Me.gr1_imp_sumar = New System.Windows.Forms.Label()
        Me.gr1_desc = New System.Windows.Forms.Label()
        Me.gr1_id_10 = New System.Windows.Forms.Label()
        Me.gr1_id_9 = New System.Windows.Forms.Label()
        Me.gr1_id_8 = New System.Windows.Forms.Label()
        Me.gr1_id_7 = New System.Windows.Forms.Label()
        Me.gr1_id_6 = New System.Windows.Forms.Label()
        Me.gr1_id_5 = New System.Windows.Forms.Label()
        Me.gr1_id_4 = New System.Windows.Forms.Label()
        Me.gr1_id_3 = New System.Windows.Forms.Label()
        Me.gr1_id_2 = New System.Windows.Forms.Label()
        Me.gr1_id_1 = New System.Windows.Forms.Label()
        Me.gr1_imagen = New System.Windows.Forms.PictureBox()
        Me.gr1_precio_10 = New System.Windows.Forms.Label()
        Me.gr1_precio_9 = New System.Windows.Forms.Label()
        Me.gr1_precio_8 = New System.Windows.Forms.Label()
        Me.gr1_precio_7 = New System.Windows.Forms.Label()
        Me.gr1_precio_6 = New System.Windows.Forms.Label()
        Me.gr1_precio_5 = New System.Windows.Forms.Label()
        Me.gr1_precio_4 = New System.Windows.Forms.Label()
        Me.gr1_precio_3 = New System.Windows.Forms.Label()
        Me.gr1_precio_2 = New System.Windows.Forms.Label()
        Me.gr1_precio_1 = New System.Windows.Forms.Label()
        Me.gr1_art4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.gr2_imp_sumar = New System.Windows.Forms.Label()
        Me.gr2_desc = New System.Windows.Forms.Label()
        Me.gr2_id_10 = New System.Windows.Forms.Label()
        Me.gr2_id_9 = New System.Windows.Forms.Label()
        Me.gr2_id_8 = New System.Windows.Forms.Label()
        Me.gr2_id_7 = New System.Windows.Forms.Label()
        Me.gr2_id_6 = New System.Windows.Forms.Label()
        Me.gr2_id_5 = New System.Windows.Forms.Label()
        Me.gr2_id_4 = New System.Windows.Forms.Label()
        Me.gr2_id_3 = New System.Windows.Forms.Label()
        Me.gr2_id_2 = New System.Windows.Forms.Label()
        Me.gr2_id_1 = New System.Windows.Forms.Label()
        Me.gr2_imagen = New System.Windows.Forms.PictureBox()
        Me.gr2_precio_10 = New System.Windows.Forms.Label()
        Me.gr2_precio_9 = New System.Windows.Forms.Label()
        Me.gr2_precio_8 = New System.Windows.Forms.Label()
        Me.gr2_precio_7 = New System.Windows.Forms.Label()
        Me.gr2_precio_6 = New System.Windows.Forms.Label()
        Me.gr2_precio_5 = New System.Windows.Forms.Label()
        Me.gr2_precio_4 = New System.Windows.Forms.Label()
        Me.gr2_precio_3 = New System.Windows.Forms.Label()
        Me.gr2_precio_2 = New System.Windows.Forms.Label()
        Me.gr2_precio_1 = New System.Windows.Forms.Label()
        Me.gr2_art10 = New System.Windows.Forms.Label()
        Me.gr2_art9 = New System.Windows.Forms.Label()
        Me.gr2_art8 = New System.Windows.Forms.Label()
        Me.gr2_art7 = New System.Windows.Forms.Label()
        Me.gr2_art6 = New System.Windows.Forms.Label()
        Me.gr2_art5 = New System.Windows.Forms.Label()
        Me.gr2_art4 = New System.Windows.Forms.Label()
        Me.gr2_art3 = New System.Windows.Forms.Label()
        Me.gr2_art2 = New System.Windows.Forms.Label()
        Me.gr2_art1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.gr3_imp_sumar = New System.Windows.Forms.Label()
        Me.gr3_desc = New System.Windows.Forms.Label()
        Me.gr3_id_10 = New System.Windows.Forms.Label()
        Me.gr3_id_9 = New System.Windows.Forms.Label()
        Me.gr3_id_8 = New System.Windows.Forms.Label()
        Me.gr3_id_7 = New System.Windows.Forms.Label()
        Me.gr3_id_6 = New System.Windows.Forms.Label()
        Me.gr3_id_5 = New System.Windows.Forms.Label()
        Me.gr3_id_4 = New System.Windows.Forms.Label()
        Me.gr3_id_3 = New System.Windows.Forms.Label()
        Me.gr3_id_2 = New System.Windows.Forms.Label()
        Me.gr3_id_1 = New System.Windows.Forms.Label()
        Me.gr3_imagen = New System.Windows.Forms.PictureBox()
        Me.gr3_precio_10 = New System.Windows.Forms.Label()
        Me.gr3_precio_9 = New System.Windows.Forms.Label()
        Me.gr3_precio_8 = New System.Windows.Forms.Label()
        Me.gr3_precio_7 = New System.Windows.Forms.Label()
        Me.gr3_precio_6 = New System.Windows.Forms.Label()
        Me.gr3_precio_5 = New System.Windows.Forms.Label()
        Me.gr3_precio_4 = New System.Windows.Forms.Label()
        Me.gr3_precio_3 = New System.Windows.Forms.Label()
        Me.gr3_precio_2 = New System.Windows.Forms.Label()
        Me.gr3_precio_1 = New System.Windows.Forms.Label()
        Me.gr3_art10 = New System.Windows.Forms.Label()
        Me.gr3_art9 = New System.Windows.Forms.Label()
        Me.gr3_art8 = New System.Windows.Forms.Label()
        Me.gr3_art7 = New System.Windows.Forms.Label()
        Me.gr3_art6 = New System.Windows.Forms.Label()
        Me.gr3_art5 = New System.Windows.Forms.Label()
        Me.gr3_art4 = New System.Windows.Forms.Label()
        Me.gr3_art3 = New System.Windows.Forms.Label()
        Me.gr3_art2 = New System.Windows.Forms.Label()
        Me.gr3_art1 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.gr4_imp_sumar = New System.Windows.Forms.Label()
        Me.gr4_desc = New System.Windows.Forms.Label()
        Me.gr4_id_10 = New System.Windows.Forms.Label()
        Me.gr4_id_9 = New System.Windows.Forms.Label()
        Me.gr4_id_8 = New System.Windows.Forms.Label()
        Me.gr4_id_7 = New System.Windows.Forms.Label()
        Me.gr4_id_6 = New System.Windows.Forms.Label()
        Me.gr4_id_5 = New System.Windows.Forms.Label()
        Me.gr4_id_4 = New System.Windows.Forms.Label()
        Me.gr4_id_3 = New System.Windows.Forms.Label()
        Me.gr4_id_2 = New System.Windows.Forms.Label()
        Me.gr4_id_1 = New System.Windows.Forms.Label()
        Me.gr4_imagen = New System.Windows.Forms.PictureBox()
        Me.gr4_precio_10 = New System.Windows.Forms.Label()
        Me.gr4_precio_9 = New System.Windows.Forms.Label()
        Me.gr4_precio_8 = New System.Windows.Forms.Label()
        Me.gr4_precio_7 = New System.Windows.Forms.Label()
        Me.gr4_precio_6 = New System.Windows.Forms.Label()
        Me.gr4_precio_5 = New System.Windows.Forms.Label()
        Me.gr4_precio_4 = New System.Windows.Forms.Label()
        Me.gr4_precio_3 = New System.Windows.Forms.Label()
        Me.gr4_precio_2 = New System.Windows.Forms.Label()
        Me.gr4_precio_1 = New System.Windows.Forms.Label()
        Me.gr4_art10 = New System.Windows.Forms.Label()
        Me.gr4_art9 = New System.Windows.Forms.Label()
        Me.gr4_art8 = New System.Windows.Forms.Label()
        Me.gr4_art7 = New System.Windows.Forms.Label()
        Me.gr4_art6 = New System.Windows.Forms.Label()
        Me.gr4_art5 = New System.Windows.Forms.Label()
        Me.gr4_art4 = New System.Windows.Forms.Label()
        Me.gr4_art3 = New System.Windows.Forms.Label()
        Me.gr4_art2 = New System.Windows.Forms.Label()
        Me.gr4_art1 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.gr8_imp_sumar = New System.Windows.Forms.Label()
        Me.gr8_desc = New System.Windows.Forms.Label()
        Me.gr8_id_10 = New System.Windows.Forms.Label()
        Me.gr8_id_9 = New System.Windows.Forms.Label()
        Me.gr8_id_8 = New System.Windows.Forms.Label()
        Me.gr8_id_7 = New System.Windows.Forms.Label()
        Me.gr8_id_6 = New System.Windows.Forms.Label()
        Me.gr8_id_5 = New System.Windows.Forms.Label()
        Me.gr8_id_4 = New System.Windows.Forms.Label()
        Me.gr8_id_3 = New System.Windows.Forms.Label()
        Me.gr8_id_2 = New System.Windows.Forms.Label()
        Me.gr8_id_1 = New System.Windows.Forms.Label()
        Me.gr8_imagen = New System.Windows.Forms.PictureBox()
        Me.gr8_precio_10 = New System.Windows.Forms.Label()
        Me.gr8_precio_9 = New System.Windows.Forms.Label()
        Me.gr8_precio_8 = New System.Windows.Forms.Label()
        Me.gr8_precio_7 = New System.Windows.Forms.Label()
        Me.gr8_precio_6 = New System.Windows.Forms.Label()
        Me.gr8_precio_5 = New System.Windows.Forms.Label()
        Me.gr8_precio_4 = New System.Windows.Forms.Label()
        Me.gr8_precio_3 = New System.Windows.Forms.Label()
        Me.gr8_precio_2 = New System.Windows.Forms.Label()
        Me.gr8_precio_1 = New System.Windows.Forms.Label()
        Me.gr8_art10 = New System.Windows.Forms.Label()
        Me.gr8_art9 = New System.Windows.Forms.Label()
        Me.gr8_art8 = New System.Windows.Forms.Label()
        Me.gr8_art7 = New System.Windows.Forms.Label()
        Me.gr8_art6 = New System.Windows.Forms.Label()
        Me.gr8_art5 = New System.Windows.Forms.Label()
        Me.gr8_art4 = New System.Windows.Forms.Label()
        Me.gr8_art3 = New System.Windows.Forms.Label()
        Me.gr8_art2 = New System.Windows.Forms.Label()
        Me.gr8_art1 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.gr7_imp_sumar = New System.Windows.Forms.Label()
        Me.gr7_desc = New System.Windows.Forms.Label()
        Me.gr7_id_10 = New System.Windows.Forms.Label()
        Me.gr7_id_9 = New System.Windows.Forms.Label()
        Me.gr7_id_8 = New System.Windows.Forms.Label()
        Me.gr7_id_7 = New System.Windows.Forms.Label()
        Me.gr7_id_6 = New System.Windows.Forms.Label()
        Me.gr7_id_5 = New System.Windows.Forms.Label()
        Me.gr7_id_4 = New System.Windows.Forms.Label()
        Me.gr7_id_3 = New System.Windows.Forms.Label()
        Me.gr7_id_2 = New System.Windows.Forms.Label()
        Me.gr7_id_1 = New System.Windows.Forms.Label()
        Me.gr7_imagen = New System.Windows.Forms.PictureBox()
        Me.gr7_precio_10 = New System.Windows.Forms.Label()
        Me.gr7_precio_9 = New System.Windows.Forms.Label()
        Me.gr7_precio_8 = New System.Windows.Forms.Label()
        Me.gr7_precio_7 = New System.Windows.Forms.Label()
        Me.gr7_precio_6 = New System.Windows.Forms.Label()
        Me.gr7_precio_5 = New System.Windows.Forms.Label()
        Me.gr7_precio_4 = New System.Windows.Forms.Label()
        Me.gr7_precio_3 = New System.Windows.Forms.Label()
        Me.gr7_precio_2 = New System.Windows.Forms.Label()
        Me.gr7_precio_1 = New System.Windows.Forms.Label()
        Me.gr7_art10 = New System.Windows.Forms.Label()
        Me.gr7_art9 = New System.Windows.Forms.Label()
        Me.gr7_art8 = New System.Windows.Forms.Label()
        Me.gr7_art7 = New System.Windows.Forms.Label()
        Me.gr7_art6 = New System.Windows.Forms.Label()
        Me.gr7_art5 = New System.Windows.Forms.Label()
        Me.gr7_art4 = New System.Windows.Forms.Label()
        Me.gr7_art3 = New System.Windows.Forms.Label()
        Me.gr7_art2 = New System.Windows.Forms.Label()
        Me.gr7_art1 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.gr5_imp_sumar = New System.Windows.Forms.Label()
        Me.gr5_desc = New System.Windows.Forms.Label()
        Me.gr5_id_10 = New System.Windows.Forms.Label()
        Me.gr5_id_9 = New System.Windows.Forms.Label()
        Me.gr5_id_8 = New System.Windows.Forms.Label()
        Me.gr5_id_7 = New System.Windows.Forms.Label()
        Me.gr5_id_6 = New System.Windows.Forms.Label()
        Me.gr5_id_5 = New System.Windows.Forms.Label()
        Me.gr5_id_4 = New System.Windows.Forms.Label()
        Me.gr5_id_3 = New System.Windows.Forms.Label()
        Me.gr5_id_2 = New System.Windows.Forms.Label()
        Me.gr5_id_1 = New System.Windows.Forms.Label()
        Me.gr5_imagen = New System.Windows.Forms.PictureBox()
        Me.gr5_precio_10 = New System.Windows.Forms.Label()
        Me.gr5_precio_9 = New System.Windows.Forms.Label()
        Me.gr5_precio_8 = New System.Windows.Forms.Label()
        Me.gr5_precio_7 = New System.Windows.Forms.Label()
        Me.gr5_precio_6 = New System.Windows.Forms.Label()
        Me.gr5_precio_5 = New System.Windows.Forms.Label()
        Me.gr5_precio_4 = New System.Windows.Forms.Label()
        Me.gr5_precio_3 = New System.Windows.Forms.Label()
        Me.gr5_precio_2 = New System.Windows.Forms.Label()
        Me.gr5_precio_1 = New System.Windows.Forms.Label()
        Me.gr5_art10 = New System.Windows.Forms.Label()
        Me.gr5_art9 = New System.Windows.Forms.Label()
        Me.gr5_art8 = New System.Windows.Forms.Label()
        Me.gr5_art7 = New System.Windows.Forms.Label()
        Me.gr5_art6 = New System.Windows.Forms.Label()
        Me.gr5_art5 = New System.Windows.Forms.Label()
        Me.gr5_art4 = New System.Windows.Forms.Label()
        Me.gr5_art3 = New System.Windows.Forms.Label()
        Me.gr5_art2 = New System.Windows.Forms.Label()
        Me.gr5_art1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.FECHA_HORA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.gr6_imp_sumar = New System.Windows.Forms.Label()
        Me.gr6_desc = New System.Windows.Forms.Label()
        Me.gr6_id_10 = New System.Windows.Forms.Label()
        Me.gr6_id_9 = New System.Windows.Forms.Label()
        Me.gr6_id_8 = New System.Windows.Forms.Label()
        Me.gr6_id_7 = New System.Windows.Forms.Label()
        Me.gr6_id_6 = New System.Windows.Forms.Label()
        Me.gr6_id_5 = New System.Windows.Forms.Label()
        Me.gr6_id_4 = New System.Windows.Forms.Label()
        Me.gr6_id_3 = New System.Windows.Forms.Label()
        Me.gr6_id_2 = New System.Windows.Forms.Label()
        Me.gr6_id_1 = New System.Windows.Forms.Label()
        Me.gr6_imagen = New System.Windows.Forms.PictureBox()
        Me.gr6_precio_10 = New System.Windows.Forms.Label()
        Me.gr6_precio_9 = New System.Windows.Forms.Label()
        Me.gr6_precio_8 = New System.Windows.Forms.Label()
        Me.gr6_precio_7 = New System.Windows.Forms.Label()
        Me.gr6_precio_6 = New System.Windows.Forms.Label()
        Me.gr6_precio_5 = New System.Windows.Forms.Label()
        Me.gr6_precio_4 = New System.Windows.Forms.Label()
        Me.gr6_precio_3 = New System.Windows.Forms.Label()
        Me.gr6_precio_2 = New System.Windows.Forms.Label()
        Me.gr6_precio_1 = New System.Windows.Forms.Label()
        Me.gr6_art10 = New System.Windows.Forms.Label()
        Me.gr6_art9 = New System.Windows.Forms.Label()
        Me.gr6_art8 = New System.Windows.Forms.Label()
        Me.gr6_art7 = New System.Windows.Forms.Label()
        Me.gr6_art6 = New System.Windows.Forms.Label()
        Me.gr6_art5 = New System.Windows.Forms.Label()
        Me.gr6_art4 = New System.Windows.Forms.Label()
        Me.gr6_art3 = New System.Windows.Forms.Label()
        Me.gr6_art2 = New System.Windows.Forms.Label()
        Me.gr6_art1 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.cabecero_bolsa = New System.Windows.Forms.PictureBox()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.HORA_CRACK = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.gr1_imagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.gr2_imagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.gr3_imagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.gr4_imagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.gr8_imagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.gr7_imagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.gr5_imagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.gr6_imagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cabecero_bolsa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.gr1_art10)
        Me.Panel1.Controls.Add(Me.gr1_art9)
        Me.Panel1.Controls.Add(Me.gr1_art8)
        Me.Panel1.Controls.Add(Me.gr1_art7)
        Me.Panel1.Controls.Add(Me.gr1_art6)
        Me.Panel1.Controls.Add(Me.gr1_art5)
        Me.Panel1.Controls.Add(Me.gr1_art3)
        Me.Panel1.Controls.Add(Me.gr1_art2)
        Me.Panel1.Controls.Add(Me.gr1_art1)
        Me.Panel1.Controls.Add(Me.gr1_imp_sumar)
        Me.Panel1.Controls.Add(Me.gr1_desc)
        Me.Panel1.Controls.Add(Me.gr1_id_10)
        Me.Panel1.Controls.Add(Me.gr1_id_9)
        Me.Panel1.Controls.Add(Me.gr1_id_8)
        Me.Panel1.Controls.Add(Me.gr1_id_7)
        Me.Panel1.Controls.Add(Me.gr1_id_6)
        Me.Panel1.Controls.Add(Me.gr1_id_5)
        Me.Panel1.Controls.Add(Me.gr1_id_4)
        Me.Panel1.Controls.Add(Me.gr1_id_3)
        Me.Panel1.Controls.Add(Me.gr1_id_2)
        Me.Panel1.Controls.Add(Me.gr1_id_1)
        Me.Panel1.Controls.Add(Me.gr1_imagen)
        Me.Panel1.Controls.Add(Me.gr1_precio_10)
        Me.Panel1.Controls.Add(Me.gr1_precio_9)
        Me.Panel1.Controls.Add(Me.gr1_precio_8)
        Me.Panel1.Controls.Add(Me.gr1_precio_7)
        Me.Panel1.Controls.Add(Me.gr1_precio_6)
        Me.Panel1.Controls.Add(Me.gr1_precio_5)
        Me.Panel1.Controls.Add(Me.gr1_precio_4)
        Me.Panel1.Controls.Add(Me.gr1_precio_3)
        Me.Panel1.Controls.Add(Me.gr1_precio_2)
        Me.Panel1.Controls.Add(Me.gr1_precio_1)
        Me.Panel1.Controls.Add(Me.gr1_art4)
        Me.Panel1.Location = New System.Drawing.Point(0, 104)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(256, 319)
        Me.Panel1.TabIndex = 0
        '
        'gr1_art10
        '
        Me.gr1_art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_art10.Location = New System.Drawing.Point(3, 289)
        Me.gr1_art10.Name = "gr1_art10"
        Me.gr1_art10.Size = New System.Drawing.Size(195, 19)
        Me.gr1_art10.TabIndex = 28
        Me.gr1_art10.Text = "Nombre de Articulo uno"
        Me.gr1_art10.Visible = False
        '
        'gr1_art9
        '
        Me.gr1_art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_art9.Location = New System.Drawing.Point(3, 263)
        Me.gr1_art9.Name = "gr1_art9"
        Me.gr1_art9.Size = New System.Drawing.Size(195, 19)
        Me.gr1_art9.TabIndex = 26
        Me.gr1_art9.Text = "Nombre de Articulo uno"
        Me.gr1_art9.Visible = False
        '
        'gr1_art8
        '
        Me.gr1_art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_art8.Location = New System.Drawing.Point(3, 237)
        Me.gr1_art8.Name = "gr1_art8"
        Me.gr1_art8.Size = New System.Drawing.Size(195, 19)
        Me.gr1_art8.TabIndex = 24
        Me.gr1_art8.Text = "Nombre de Articulo uno"
        Me.gr1_art8.Visible = False
        '
        'gr1_art7
        '
        Me.gr1_art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_art7.Location = New System.Drawing.Point(3, 211)
        Me.gr1_art7.Name = "gr1_art7"
        Me.gr1_art7.Size = New System.Drawing.Size(195, 19)
        Me.gr1_art7.TabIndex = 22
        Me.gr1_art7.Text = "Nombre de Articulo uno"
        Me.gr1_art7.Visible = False
        '
        'gr1_art6
        '
        Me.gr1_art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_art6.Location = New System.Drawing.Point(3, 185)
        Me.gr1_art6.Name = "gr1_art6"
        Me.gr1_art6.Size = New System.Drawing.Size(195, 19)
        Me.gr1_art6.TabIndex = 20
        Me.gr1_art6.Text = "Nombre de Articulo uno"
        Me.gr1_art6.Visible = False
        '
        'gr1_art5
        '
        Me.gr1_art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_art5.Location = New System.Drawing.Point(3, 159)
        Me.gr1_art5.Name = "gr1_art5"
        Me.gr1_art5.Size = New System.Drawing.Size(195, 19)
        Me.gr1_art5.TabIndex = 18
        Me.gr1_art5.Text = "Nombre de Articulo uno"
        Me.gr1_art5.Visible = False
        '
        'gr1_art3
        '
        Me.gr1_art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_art3.Location = New System.Drawing.Point(3, 107)
        Me.gr1_art3.Name = "gr1_art3"
        Me.gr1_art3.Size = New System.Drawing.Size(195, 19)
        Me.gr1_art3.TabIndex = 14
        Me.gr1_art3.Text = "Nombre de Articulo uno"
        Me.gr1_art3.Visible = False
        '
        'gr1_art2
        '
        Me.gr1_art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_art2.Location = New System.Drawing.Point(3, 81)
        Me.gr1_art2.Name = "gr1_art2"
        Me.gr1_art2.Size = New System.Drawing.Size(195, 19)
        Me.gr1_art2.TabIndex = 12
        Me.gr1_art2.Text = "Nombre de Articulo uno"
        Me.gr1_art2.Visible = False
        '
        'gr1_art1
        '
        Me.gr1_art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_art1.Location = New System.Drawing.Point(3, 55)
        Me.gr1_art1.Name = "gr1_art1"
        Me.gr1_art1.Size = New System.Drawing.Size(195, 19)
        Me.gr1_art1.TabIndex = 1
        Me.gr1_art1.Text = "Nombre de Articulo uno"
        Me.gr1_art1.Visible = False
        '
        'gr1_imp_sumar
        '
        Me.gr1_imp_sumar.AutoSize = True
        Me.gr1_imp_sumar.Location = New System.Drawing.Point(236, 31)
        Me.gr1_imp_sumar.Name = "gr1_imp_sumar"
        Me.gr1_imp_sumar.Size = New System.Drawing.Size(13, 13)
        Me.gr1_imp_sumar.TabIndex = 40
        Me.gr1_imp_sumar.Text = "2"
        Me.gr1_imp_sumar.Visible = False
        '
        'gr1_desc
        '
        Me.gr1_desc.BackColor = System.Drawing.Color.Transparent
        Me.gr1_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_desc.ForeColor = System.Drawing.Color.Black
        Me.gr1_desc.Location = New System.Drawing.Point(2, 7)
        Me.gr1_desc.Name = "gr1_desc"
        Me.gr1_desc.Size = New System.Drawing.Size(247, 36)
        Me.gr1_desc.TabIndex = 39
        Me.gr1_desc.Text = "Label2"
        Me.gr1_desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gr1_id_10
        '
        Me.gr1_id_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_id_10.ForeColor = System.Drawing.Color.Red
        Me.gr1_id_10.Location = New System.Drawing.Point(162, 289)
        Me.gr1_id_10.Name = "gr1_id_10"
        Me.gr1_id_10.Size = New System.Drawing.Size(36, 19)
        Me.gr1_id_10.TabIndex = 38
        Me.gr1_id_10.Text = "Nombre de Articulo uno"
        Me.gr1_id_10.Visible = False
        '
        'gr1_id_9
        '
        Me.gr1_id_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_id_9.ForeColor = System.Drawing.Color.Red
        Me.gr1_id_9.Location = New System.Drawing.Point(162, 263)
        Me.gr1_id_9.Name = "gr1_id_9"
        Me.gr1_id_9.Size = New System.Drawing.Size(36, 19)
        Me.gr1_id_9.TabIndex = 37
        Me.gr1_id_9.Text = "Nombre de Articulo uno"
        Me.gr1_id_9.Visible = False
        '
        'gr1_id_8
        '
        Me.gr1_id_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_id_8.ForeColor = System.Drawing.Color.Red
        Me.gr1_id_8.Location = New System.Drawing.Point(162, 237)
        Me.gr1_id_8.Name = "gr1_id_8"
        Me.gr1_id_8.Size = New System.Drawing.Size(36, 19)
        Me.gr1_id_8.TabIndex = 36
        Me.gr1_id_8.Text = "Nombre de Articulo uno"
        Me.gr1_id_8.Visible = False
        '
        'gr1_id_7
        '
        Me.gr1_id_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_id_7.ForeColor = System.Drawing.Color.Red
        Me.gr1_id_7.Location = New System.Drawing.Point(162, 211)
        Me.gr1_id_7.Name = "gr1_id_7"
        Me.gr1_id_7.Size = New System.Drawing.Size(36, 19)
        Me.gr1_id_7.TabIndex = 35
        Me.gr1_id_7.Text = "Nombre de Articulo uno"
        Me.gr1_id_7.Visible = False
        '
        'gr1_id_6
        '
        Me.gr1_id_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_id_6.ForeColor = System.Drawing.Color.Red
        Me.gr1_id_6.Location = New System.Drawing.Point(162, 185)
        Me.gr1_id_6.Name = "gr1_id_6"
        Me.gr1_id_6.Size = New System.Drawing.Size(36, 19)
        Me.gr1_id_6.TabIndex = 34
        Me.gr1_id_6.Text = "Nombre de Articulo uno"
        Me.gr1_id_6.Visible = False
        '
        'gr1_id_5
        '
        Me.gr1_id_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_id_5.ForeColor = System.Drawing.Color.Red
        Me.gr1_id_5.Location = New System.Drawing.Point(162, 159)
        Me.gr1_id_5.Name = "gr1_id_5"
        Me.gr1_id_5.Size = New System.Drawing.Size(36, 19)
        Me.gr1_id_5.TabIndex = 33
        Me.gr1_id_5.Text = "Nombre de Articulo uno"
        Me.gr1_id_5.Visible = False
        '
        'gr1_id_4
        '
        Me.gr1_id_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_id_4.ForeColor = System.Drawing.Color.Red
        Me.gr1_id_4.Location = New System.Drawing.Point(162, 133)
        Me.gr1_id_4.Name = "gr1_id_4"
        Me.gr1_id_4.Size = New System.Drawing.Size(36, 19)
        Me.gr1_id_4.TabIndex = 32
        Me.gr1_id_4.Text = "Nombre de Articulo uno"
        Me.gr1_id_4.Visible = False
        '
        'gr1_id_3
        '
        Me.gr1_id_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_id_3.ForeColor = System.Drawing.Color.Red
        Me.gr1_id_3.Location = New System.Drawing.Point(162, 107)
        Me.gr1_id_3.Name = "gr1_id_3"
        Me.gr1_id_3.Size = New System.Drawing.Size(36, 19)
        Me.gr1_id_3.TabIndex = 31
        Me.gr1_id_3.Text = "Nombre de Articulo uno"
        Me.gr1_id_3.Visible = False
        '
        'gr1_id_2
        '
        Me.gr1_id_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_id_2.ForeColor = System.Drawing.Color.Red
        Me.gr1_id_2.Location = New System.Drawing.Point(162, 81)
        Me.gr1_id_2.Name = "gr1_id_2"
        Me.gr1_id_2.Size = New System.Drawing.Size(36, 19)
        Me.gr1_id_2.TabIndex = 30
        Me.gr1_id_2.Text = "Nombre de Articulo uno"
        Me.gr1_id_2.Visible = False
        '
        'gr1_id_1
        '
        Me.gr1_id_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_id_1.ForeColor = System.Drawing.Color.Red
        Me.gr1_id_1.Location = New System.Drawing.Point(162, 55)
        Me.gr1_id_1.Name = "gr1_id_1"
        Me.gr1_id_1.Size = New System.Drawing.Size(36, 19)
        Me.gr1_id_1.TabIndex = 29
        Me.gr1_id_1.Text = "Nombre de Articulo uno"
        Me.gr1_id_1.Visible = False
        '
        'gr1_imagen
        '
        Me.gr1_imagen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.gr1_imagen.Location = New System.Drawing.Point(1, 1)
        Me.gr1_imagen.Name = "gr1_imagen"
        Me.gr1_imagen.Size = New System.Drawing.Size(252, 49)
        Me.gr1_imagen.TabIndex = 0
        Me.gr1_imagen.TabStop = False
        '
        'gr1_precio_10
        '
        Me.gr1_precio_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_precio_10.Location = New System.Drawing.Point(188, 289)
        Me.gr1_precio_10.Name = "gr1_precio_10"
        Me.gr1_precio_10.Size = New System.Drawing.Size(63, 21)
        Me.gr1_precio_10.TabIndex = 29
        Me.gr1_precio_10.Text = "0,00"
        Me.gr1_precio_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr1_precio_10.Visible = False
        '
        'gr1_precio_9
        '
        Me.gr1_precio_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_precio_9.Location = New System.Drawing.Point(188, 263)
        Me.gr1_precio_9.Name = "gr1_precio_9"
        Me.gr1_precio_9.Size = New System.Drawing.Size(63, 21)
        Me.gr1_precio_9.TabIndex = 27
        Me.gr1_precio_9.Text = "0,00"
        Me.gr1_precio_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr1_precio_9.Visible = False
        '
        'gr1_precio_8
        '
        Me.gr1_precio_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_precio_8.Location = New System.Drawing.Point(188, 237)
        Me.gr1_precio_8.Name = "gr1_precio_8"
        Me.gr1_precio_8.Size = New System.Drawing.Size(63, 21)
        Me.gr1_precio_8.TabIndex = 25
        Me.gr1_precio_8.Text = "0,00"
        Me.gr1_precio_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr1_precio_8.Visible = False
        '
        'gr1_precio_7
        '
        Me.gr1_precio_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_precio_7.Location = New System.Drawing.Point(188, 211)
        Me.gr1_precio_7.Name = "gr1_precio_7"
        Me.gr1_precio_7.Size = New System.Drawing.Size(63, 21)
        Me.gr1_precio_7.TabIndex = 23
        Me.gr1_precio_7.Text = "0,00"
        Me.gr1_precio_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr1_precio_7.Visible = False
        '
        'gr1_precio_6
        '
        Me.gr1_precio_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_precio_6.Location = New System.Drawing.Point(188, 185)
        Me.gr1_precio_6.Name = "gr1_precio_6"
        Me.gr1_precio_6.Size = New System.Drawing.Size(63, 21)
        Me.gr1_precio_6.TabIndex = 21
        Me.gr1_precio_6.Text = "0,00"
        Me.gr1_precio_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr1_precio_6.Visible = False
        '
        'gr1_precio_5
        '
        Me.gr1_precio_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_precio_5.Location = New System.Drawing.Point(188, 159)
        Me.gr1_precio_5.Name = "gr1_precio_5"
        Me.gr1_precio_5.Size = New System.Drawing.Size(63, 21)
        Me.gr1_precio_5.TabIndex = 19
        Me.gr1_precio_5.Text = "0,00"
        Me.gr1_precio_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr1_precio_5.Visible = False
        '
        'gr1_precio_4
        '
        Me.gr1_precio_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_precio_4.Location = New System.Drawing.Point(188, 133)
        Me.gr1_precio_4.Name = "gr1_precio_4"
        Me.gr1_precio_4.Size = New System.Drawing.Size(63, 21)
        Me.gr1_precio_4.TabIndex = 17
        Me.gr1_precio_4.Text = "0,00"
        Me.gr1_precio_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr1_precio_4.Visible = False
        '
        'gr1_precio_3
        '
        Me.gr1_precio_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_precio_3.Location = New System.Drawing.Point(188, 107)
        Me.gr1_precio_3.Name = "gr1_precio_3"
        Me.gr1_precio_3.Size = New System.Drawing.Size(63, 21)
        Me.gr1_precio_3.TabIndex = 15
        Me.gr1_precio_3.Text = "0,00"
        Me.gr1_precio_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr1_precio_3.Visible = False
        '
        'gr1_precio_2
        '
        Me.gr1_precio_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_precio_2.Location = New System.Drawing.Point(188, 81)
        Me.gr1_precio_2.Name = "gr1_precio_2"
        Me.gr1_precio_2.Size = New System.Drawing.Size(63, 21)
        Me.gr1_precio_2.TabIndex = 13
        Me.gr1_precio_2.Text = "0,00"
        Me.gr1_precio_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr1_precio_2.Visible = False
        '
        'gr1_precio_1
        '
        Me.gr1_precio_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_precio_1.Location = New System.Drawing.Point(188, 55)
        Me.gr1_precio_1.Name = "gr1_precio_1"
        Me.gr1_precio_1.Size = New System.Drawing.Size(63, 21)
        Me.gr1_precio_1.TabIndex = 11
        Me.gr1_precio_1.Text = "0,00"
        Me.gr1_precio_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr1_precio_1.Visible = False
        '
        'gr1_art4
        '
        Me.gr1_art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr1_art4.Location = New System.Drawing.Point(3, 133)
        Me.gr1_art4.Name = "gr1_art4"
        Me.gr1_art4.Size = New System.Drawing.Size(195, 19)
        Me.gr1_art4.TabIndex = 16
        Me.gr1_art4.Text = "Nombre de Articulo uno"
        Me.gr1_art4.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.gr2_imp_sumar)
        Me.Panel2.Controls.Add(Me.gr2_desc)
        Me.Panel2.Controls.Add(Me.gr2_id_10)
        Me.Panel2.Controls.Add(Me.gr2_id_9)
        Me.Panel2.Controls.Add(Me.gr2_id_8)
        Me.Panel2.Controls.Add(Me.gr2_id_7)
        Me.Panel2.Controls.Add(Me.gr2_id_6)
        Me.Panel2.Controls.Add(Me.gr2_id_5)
        Me.Panel2.Controls.Add(Me.gr2_id_4)
        Me.Panel2.Controls.Add(Me.gr2_id_3)
        Me.Panel2.Controls.Add(Me.gr2_id_2)
        Me.Panel2.Controls.Add(Me.gr2_id_1)
        Me.Panel2.Controls.Add(Me.gr2_imagen)
        Me.Panel2.Controls.Add(Me.gr2_precio_10)
        Me.Panel2.Controls.Add(Me.gr2_precio_9)
        Me.Panel2.Controls.Add(Me.gr2_precio_8)
        Me.Panel2.Controls.Add(Me.gr2_precio_7)
        Me.Panel2.Controls.Add(Me.gr2_precio_6)
        Me.Panel2.Controls.Add(Me.gr2_precio_5)
        Me.Panel2.Controls.Add(Me.gr2_precio_4)
        Me.Panel2.Controls.Add(Me.gr2_precio_3)
        Me.Panel2.Controls.Add(Me.gr2_precio_2)
        Me.Panel2.Controls.Add(Me.gr2_precio_1)
        Me.Panel2.Controls.Add(Me.gr2_art10)
        Me.Panel2.Controls.Add(Me.gr2_art9)
        Me.Panel2.Controls.Add(Me.gr2_art8)
        Me.Panel2.Controls.Add(Me.gr2_art7)
        Me.Panel2.Controls.Add(Me.gr2_art6)
        Me.Panel2.Controls.Add(Me.gr2_art5)
        Me.Panel2.Controls.Add(Me.gr2_art4)
        Me.Panel2.Controls.Add(Me.gr2_art3)
        Me.Panel2.Controls.Add(Me.gr2_art2)
        Me.Panel2.Controls.Add(Me.gr2_art1)
        Me.Panel2.Location = New System.Drawing.Point(256, 104)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(256, 319)
        Me.Panel2.TabIndex = 1
        '
        'gr2_imp_sumar
        '
        Me.gr2_imp_sumar.AutoSize = True
        Me.gr2_imp_sumar.Location = New System.Drawing.Point(237, 31)
        Me.gr2_imp_sumar.Name = "gr2_imp_sumar"
        Me.gr2_imp_sumar.Size = New System.Drawing.Size(13, 13)
        Me.gr2_imp_sumar.TabIndex = 72
        Me.gr2_imp_sumar.Text = "2"
        Me.gr2_imp_sumar.Visible = False
        '
        'gr2_desc
        '
        Me.gr2_desc.BackColor = System.Drawing.Color.Transparent
        Me.gr2_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_desc.ForeColor = System.Drawing.Color.Black
        Me.gr2_desc.Location = New System.Drawing.Point(3, 8)
        Me.gr2_desc.Name = "gr2_desc"
        Me.gr2_desc.Size = New System.Drawing.Size(247, 36)
        Me.gr2_desc.TabIndex = 71
        Me.gr2_desc.Text = "Label2"
        Me.gr2_desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gr2_id_10
        '
        Me.gr2_id_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_id_10.ForeColor = System.Drawing.Color.Red
        Me.gr2_id_10.Location = New System.Drawing.Point(163, 290)
        Me.gr2_id_10.Name = "gr2_id_10"
        Me.gr2_id_10.Size = New System.Drawing.Size(36, 19)
        Me.gr2_id_10.TabIndex = 70
        Me.gr2_id_10.Text = "Nombre de Articulo uno"
        Me.gr2_id_10.Visible = False
        '
        'gr2_id_9
        '
        Me.gr2_id_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_id_9.ForeColor = System.Drawing.Color.Red
        Me.gr2_id_9.Location = New System.Drawing.Point(163, 264)
        Me.gr2_id_9.Name = "gr2_id_9"
        Me.gr2_id_9.Size = New System.Drawing.Size(36, 19)
        Me.gr2_id_9.TabIndex = 69
        Me.gr2_id_9.Text = "Nombre de Articulo uno"
        Me.gr2_id_9.Visible = False
        '
        'gr2_id_8
        '
        Me.gr2_id_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_id_8.ForeColor = System.Drawing.Color.Red
        Me.gr2_id_8.Location = New System.Drawing.Point(163, 238)
        Me.gr2_id_8.Name = "gr2_id_8"
        Me.gr2_id_8.Size = New System.Drawing.Size(36, 19)
        Me.gr2_id_8.TabIndex = 68
        Me.gr2_id_8.Text = "Nombre de Articulo uno"
        Me.gr2_id_8.Visible = False
        '
        'gr2_id_7
        '
        Me.gr2_id_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_id_7.ForeColor = System.Drawing.Color.Red
        Me.gr2_id_7.Location = New System.Drawing.Point(163, 212)
        Me.gr2_id_7.Name = "gr2_id_7"
        Me.gr2_id_7.Size = New System.Drawing.Size(36, 19)
        Me.gr2_id_7.TabIndex = 67
        Me.gr2_id_7.Text = "Nombre de Articulo uno"
        Me.gr2_id_7.Visible = False
        '
        'gr2_id_6
        '
        Me.gr2_id_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_id_6.ForeColor = System.Drawing.Color.Red
        Me.gr2_id_6.Location = New System.Drawing.Point(163, 186)
        Me.gr2_id_6.Name = "gr2_id_6"
        Me.gr2_id_6.Size = New System.Drawing.Size(36, 19)
        Me.gr2_id_6.TabIndex = 66
        Me.gr2_id_6.Text = "Nombre de Articulo uno"
        Me.gr2_id_6.Visible = False
        '
        'gr2_id_5
        '
        Me.gr2_id_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_id_5.ForeColor = System.Drawing.Color.Red
        Me.gr2_id_5.Location = New System.Drawing.Point(163, 160)
        Me.gr2_id_5.Name = "gr2_id_5"
        Me.gr2_id_5.Size = New System.Drawing.Size(36, 19)
        Me.gr2_id_5.TabIndex = 65
        Me.gr2_id_5.Text = "Nombre de Articulo uno"
        Me.gr2_id_5.Visible = False
        '
        'gr2_id_4
        '
        Me.gr2_id_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_id_4.ForeColor = System.Drawing.Color.Red
        Me.gr2_id_4.Location = New System.Drawing.Point(163, 134)
        Me.gr2_id_4.Name = "gr2_id_4"
        Me.gr2_id_4.Size = New System.Drawing.Size(36, 19)
        Me.gr2_id_4.TabIndex = 64
        Me.gr2_id_4.Text = "Nombre de Articulo uno"
        Me.gr2_id_4.Visible = False
        '
        'gr2_id_3
        '
        Me.gr2_id_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_id_3.ForeColor = System.Drawing.Color.Red
        Me.gr2_id_3.Location = New System.Drawing.Point(163, 108)
        Me.gr2_id_3.Name = "gr2_id_3"
        Me.gr2_id_3.Size = New System.Drawing.Size(36, 19)
        Me.gr2_id_3.TabIndex = 63
        Me.gr2_id_3.Text = "Nombre de Articulo uno"
        Me.gr2_id_3.Visible = False
        '
        'gr2_id_2
        '
        Me.gr2_id_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_id_2.ForeColor = System.Drawing.Color.Red
        Me.gr2_id_2.Location = New System.Drawing.Point(163, 82)
        Me.gr2_id_2.Name = "gr2_id_2"
        Me.gr2_id_2.Size = New System.Drawing.Size(36, 19)
        Me.gr2_id_2.TabIndex = 62
        Me.gr2_id_2.Text = "Nombre de Articulo uno"
        Me.gr2_id_2.Visible = False
        '
        'gr2_id_1
        '
        Me.gr2_id_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_id_1.ForeColor = System.Drawing.Color.Red
        Me.gr2_id_1.Location = New System.Drawing.Point(163, 56)
        Me.gr2_id_1.Name = "gr2_id_1"
        Me.gr2_id_1.Size = New System.Drawing.Size(36, 19)
        Me.gr2_id_1.TabIndex = 61
        Me.gr2_id_1.Text = "Nombre de Articulo uno"
        Me.gr2_id_1.Visible = False
        '
        'gr2_imagen
        '
        Me.gr2_imagen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.gr2_imagen.Location = New System.Drawing.Point(2, 2)
        Me.gr2_imagen.Name = "gr2_imagen"
        Me.gr2_imagen.Size = New System.Drawing.Size(252, 49)
        Me.gr2_imagen.TabIndex = 40
        Me.gr2_imagen.TabStop = False
        '
        'gr2_precio_10
        '
        Me.gr2_precio_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_precio_10.Location = New System.Drawing.Point(189, 290)
        Me.gr2_precio_10.Name = "gr2_precio_10"
        Me.gr2_precio_10.Size = New System.Drawing.Size(63, 21)
        Me.gr2_precio_10.TabIndex = 60
        Me.gr2_precio_10.Text = "0,00"
        Me.gr2_precio_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr2_precio_10.Visible = False
        '
        'gr2_precio_9
        '
        Me.gr2_precio_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_precio_9.Location = New System.Drawing.Point(189, 264)
        Me.gr2_precio_9.Name = "gr2_precio_9"
        Me.gr2_precio_9.Size = New System.Drawing.Size(63, 21)
        Me.gr2_precio_9.TabIndex = 58
        Me.gr2_precio_9.Text = "0,00"
        Me.gr2_precio_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr2_precio_9.Visible = False
        '
        'gr2_precio_8
        '
        Me.gr2_precio_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_precio_8.Location = New System.Drawing.Point(189, 238)
        Me.gr2_precio_8.Name = "gr2_precio_8"
        Me.gr2_precio_8.Size = New System.Drawing.Size(63, 21)
        Me.gr2_precio_8.TabIndex = 56
        Me.gr2_precio_8.Text = "0,00"
        Me.gr2_precio_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr2_precio_8.Visible = False
        '
        'gr2_precio_7
        '
        Me.gr2_precio_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_precio_7.Location = New System.Drawing.Point(189, 212)
        Me.gr2_precio_7.Name = "gr2_precio_7"
        Me.gr2_precio_7.Size = New System.Drawing.Size(63, 21)
        Me.gr2_precio_7.TabIndex = 54
        Me.gr2_precio_7.Text = "0,00"
        Me.gr2_precio_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr2_precio_7.Visible = False
        '
        'gr2_precio_6
        '
        Me.gr2_precio_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_precio_6.Location = New System.Drawing.Point(189, 186)
        Me.gr2_precio_6.Name = "gr2_precio_6"
        Me.gr2_precio_6.Size = New System.Drawing.Size(63, 21)
        Me.gr2_precio_6.TabIndex = 52
        Me.gr2_precio_6.Text = "0,00"
        Me.gr2_precio_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr2_precio_6.Visible = False
        '
        'gr2_precio_5
        '
        Me.gr2_precio_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_precio_5.Location = New System.Drawing.Point(189, 160)
        Me.gr2_precio_5.Name = "gr2_precio_5"
        Me.gr2_precio_5.Size = New System.Drawing.Size(63, 21)
        Me.gr2_precio_5.TabIndex = 50
        Me.gr2_precio_5.Text = "0,00"
        Me.gr2_precio_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr2_precio_5.Visible = False
        '
        'gr2_precio_4
        '
        Me.gr2_precio_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_precio_4.Location = New System.Drawing.Point(189, 134)
        Me.gr2_precio_4.Name = "gr2_precio_4"
        Me.gr2_precio_4.Size = New System.Drawing.Size(63, 21)
        Me.gr2_precio_4.TabIndex = 48
        Me.gr2_precio_4.Text = "0,00"
        Me.gr2_precio_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr2_precio_4.Visible = False
        '
        'gr2_precio_3
        '
        Me.gr2_precio_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_precio_3.Location = New System.Drawing.Point(189, 108)
        Me.gr2_precio_3.Name = "gr2_precio_3"
        Me.gr2_precio_3.Size = New System.Drawing.Size(63, 21)
        Me.gr2_precio_3.TabIndex = 46
        Me.gr2_precio_3.Text = "0,00"
        Me.gr2_precio_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr2_precio_3.Visible = False
        '
        'gr2_precio_2
        '
        Me.gr2_precio_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_precio_2.Location = New System.Drawing.Point(189, 82)
        Me.gr2_precio_2.Name = "gr2_precio_2"
        Me.gr2_precio_2.Size = New System.Drawing.Size(63, 21)
        Me.gr2_precio_2.TabIndex = 44
        Me.gr2_precio_2.Text = "0,00"
        Me.gr2_precio_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr2_precio_2.Visible = False
        '
        'gr2_precio_1
        '
        Me.gr2_precio_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_precio_1.Location = New System.Drawing.Point(189, 56)
        Me.gr2_precio_1.Name = "gr2_precio_1"
        Me.gr2_precio_1.Size = New System.Drawing.Size(63, 21)
        Me.gr2_precio_1.TabIndex = 42
        Me.gr2_precio_1.Text = "0,00"
        Me.gr2_precio_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr2_precio_1.Visible = False
        '
        'gr2_art10
        '
        Me.gr2_art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_art10.Location = New System.Drawing.Point(4, 290)
        Me.gr2_art10.Name = "gr2_art10"
        Me.gr2_art10.Size = New System.Drawing.Size(195, 19)
        Me.gr2_art10.TabIndex = 59
        Me.gr2_art10.Text = "Nombre de Articulo uno"
        Me.gr2_art10.Visible = False
        '
        'gr2_art9
        '
        Me.gr2_art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_art9.Location = New System.Drawing.Point(4, 264)
        Me.gr2_art9.Name = "gr2_art9"
        Me.gr2_art9.Size = New System.Drawing.Size(195, 19)
        Me.gr2_art9.TabIndex = 57
        Me.gr2_art9.Text = "Nombre de Articulo uno"
        Me.gr2_art9.Visible = False
        '
        'gr2_art8
        '
        Me.gr2_art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_art8.Location = New System.Drawing.Point(4, 238)
        Me.gr2_art8.Name = "gr2_art8"
        Me.gr2_art8.Size = New System.Drawing.Size(195, 19)
        Me.gr2_art8.TabIndex = 55
        Me.gr2_art8.Text = "Nombre de Articulo uno"
        Me.gr2_art8.Visible = False
        '
        'gr2_art7
        '
        Me.gr2_art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_art7.Location = New System.Drawing.Point(4, 212)
        Me.gr2_art7.Name = "gr2_art7"
        Me.gr2_art7.Size = New System.Drawing.Size(195, 19)
        Me.gr2_art7.TabIndex = 53
        Me.gr2_art7.Text = "Nombre de Articulo uno"
        Me.gr2_art7.Visible = False
        '
        'gr2_art6
        '
        Me.gr2_art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_art6.Location = New System.Drawing.Point(4, 186)
        Me.gr2_art6.Name = "gr2_art6"
        Me.gr2_art6.Size = New System.Drawing.Size(195, 19)
        Me.gr2_art6.TabIndex = 51
        Me.gr2_art6.Text = "Nombre de Articulo uno"
        Me.gr2_art6.Visible = False
        '
        'gr2_art5
        '
        Me.gr2_art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_art5.Location = New System.Drawing.Point(4, 160)
        Me.gr2_art5.Name = "gr2_art5"
        Me.gr2_art5.Size = New System.Drawing.Size(195, 19)
        Me.gr2_art5.TabIndex = 49
        Me.gr2_art5.Text = "Nombre de Articulo uno"
        Me.gr2_art5.Visible = False
        '
        'gr2_art4
        '
        Me.gr2_art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_art4.Location = New System.Drawing.Point(4, 134)
        Me.gr2_art4.Name = "gr2_art4"
        Me.gr2_art4.Size = New System.Drawing.Size(195, 19)
        Me.gr2_art4.TabIndex = 47
        Me.gr2_art4.Text = "Nombre de Articulo uno"
        Me.gr2_art4.Visible = False
        '
        'gr2_art3
        '
        Me.gr2_art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_art3.Location = New System.Drawing.Point(4, 108)
        Me.gr2_art3.Name = "gr2_art3"
        Me.gr2_art3.Size = New System.Drawing.Size(195, 19)
        Me.gr2_art3.TabIndex = 45
        Me.gr2_art3.Text = "Nombre de Articulo uno"
        Me.gr2_art3.Visible = False
        '
        'gr2_art2
        '
        Me.gr2_art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_art2.Location = New System.Drawing.Point(4, 82)
        Me.gr2_art2.Name = "gr2_art2"
        Me.gr2_art2.Size = New System.Drawing.Size(195, 19)
        Me.gr2_art2.TabIndex = 43
        Me.gr2_art2.Text = "Nombre de Articulo uno"
        Me.gr2_art2.Visible = False
        '
        'gr2_art1
        '
        Me.gr2_art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2_art1.Location = New System.Drawing.Point(4, 56)
        Me.gr2_art1.Name = "gr2_art1"
        Me.gr2_art1.Size = New System.Drawing.Size(195, 19)
        Me.gr2_art1.TabIndex = 41
        Me.gr2_art1.Text = "Nombre de Articulo uno"
        Me.gr2_art1.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.gr3_imp_sumar)
        Me.Panel3.Controls.Add(Me.gr3_desc)
        Me.Panel3.Controls.Add(Me.gr3_id_10)
        Me.Panel3.Controls.Add(Me.gr3_id_9)
        Me.Panel3.Controls.Add(Me.gr3_id_8)
        Me.Panel3.Controls.Add(Me.gr3_id_7)
        Me.Panel3.Controls.Add(Me.gr3_id_6)
        Me.Panel3.Controls.Add(Me.gr3_id_5)
        Me.Panel3.Controls.Add(Me.gr3_id_4)
        Me.Panel3.Controls.Add(Me.gr3_id_3)
        Me.Panel3.Controls.Add(Me.gr3_id_2)
        Me.Panel3.Controls.Add(Me.gr3_id_1)
        Me.Panel3.Controls.Add(Me.gr3_imagen)
        Me.Panel3.Controls.Add(Me.gr3_precio_10)
        Me.Panel3.Controls.Add(Me.gr3_precio_9)
        Me.Panel3.Controls.Add(Me.gr3_precio_8)
        Me.Panel3.Controls.Add(Me.gr3_precio_7)
        Me.Panel3.Controls.Add(Me.gr3_precio_6)
        Me.Panel3.Controls.Add(Me.gr3_precio_5)
        Me.Panel3.Controls.Add(Me.gr3_precio_4)
        Me.Panel3.Controls.Add(Me.gr3_precio_3)
        Me.Panel3.Controls.Add(Me.gr3_precio_2)
        Me.Panel3.Controls.Add(Me.gr3_precio_1)
        Me.Panel3.Controls.Add(Me.gr3_art10)
        Me.Panel3.Controls.Add(Me.gr3_art9)
        Me.Panel3.Controls.Add(Me.gr3_art8)
        Me.Panel3.Controls.Add(Me.gr3_art7)
        Me.Panel3.Controls.Add(Me.gr3_art6)
        Me.Panel3.Controls.Add(Me.gr3_art5)
        Me.Panel3.Controls.Add(Me.gr3_art4)
        Me.Panel3.Controls.Add(Me.gr3_art3)
        Me.Panel3.Controls.Add(Me.gr3_art2)
        Me.Panel3.Controls.Add(Me.gr3_art1)
        Me.Panel3.Location = New System.Drawing.Point(512, 104)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(256, 319)
        Me.Panel3.TabIndex = 2
        '
        'gr3_imp_sumar
        '
        Me.gr3_imp_sumar.AutoSize = True
        Me.gr3_imp_sumar.Location = New System.Drawing.Point(237, 31)
        Me.gr3_imp_sumar.Name = "gr3_imp_sumar"
        Me.gr3_imp_sumar.Size = New System.Drawing.Size(13, 13)
        Me.gr3_imp_sumar.TabIndex = 104
        Me.gr3_imp_sumar.Text = "2"
        Me.gr3_imp_sumar.Visible = False
        '
        'gr3_desc
        '
        Me.gr3_desc.BackColor = System.Drawing.Color.Transparent
        Me.gr3_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_desc.ForeColor = System.Drawing.Color.Black
        Me.gr3_desc.Location = New System.Drawing.Point(3, 8)
        Me.gr3_desc.Name = "gr3_desc"
        Me.gr3_desc.Size = New System.Drawing.Size(247, 36)
        Me.gr3_desc.TabIndex = 103
        Me.gr3_desc.Text = "Label2"
        Me.gr3_desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gr3_id_10
        '
        Me.gr3_id_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_id_10.ForeColor = System.Drawing.Color.Red
        Me.gr3_id_10.Location = New System.Drawing.Point(163, 290)
        Me.gr3_id_10.Name = "gr3_id_10"
        Me.gr3_id_10.Size = New System.Drawing.Size(36, 19)
        Me.gr3_id_10.TabIndex = 102
        Me.gr3_id_10.Text = "Nombre de Articulo uno"
        Me.gr3_id_10.Visible = False
        '
        'gr3_id_9
        '
        Me.gr3_id_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_id_9.ForeColor = System.Drawing.Color.Red
        Me.gr3_id_9.Location = New System.Drawing.Point(163, 264)
        Me.gr3_id_9.Name = "gr3_id_9"
        Me.gr3_id_9.Size = New System.Drawing.Size(36, 19)
        Me.gr3_id_9.TabIndex = 101
        Me.gr3_id_9.Text = "Nombre de Articulo uno"
        Me.gr3_id_9.Visible = False
        '
        'gr3_id_8
        '
        Me.gr3_id_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_id_8.ForeColor = System.Drawing.Color.Red
        Me.gr3_id_8.Location = New System.Drawing.Point(163, 238)
        Me.gr3_id_8.Name = "gr3_id_8"
        Me.gr3_id_8.Size = New System.Drawing.Size(36, 19)
        Me.gr3_id_8.TabIndex = 100
        Me.gr3_id_8.Text = "Nombre de Articulo uno"
        Me.gr3_id_8.Visible = False
        '
        'gr3_id_7
        '
        Me.gr3_id_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_id_7.ForeColor = System.Drawing.Color.Red
        Me.gr3_id_7.Location = New System.Drawing.Point(163, 212)
        Me.gr3_id_7.Name = "gr3_id_7"
        Me.gr3_id_7.Size = New System.Drawing.Size(36, 19)
        Me.gr3_id_7.TabIndex = 99
        Me.gr3_id_7.Text = "Nombre de Articulo uno"
        Me.gr3_id_7.Visible = False
        '
        'gr3_id_6
        '
        Me.gr3_id_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_id_6.ForeColor = System.Drawing.Color.Red
        Me.gr3_id_6.Location = New System.Drawing.Point(163, 186)
        Me.gr3_id_6.Name = "gr3_id_6"
        Me.gr3_id_6.Size = New System.Drawing.Size(36, 19)
        Me.gr3_id_6.TabIndex = 98
        Me.gr3_id_6.Text = "Nombre de Articulo uno"
        Me.gr3_id_6.Visible = False
        '
        'gr3_id_5
        '
        Me.gr3_id_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_id_5.ForeColor = System.Drawing.Color.Red
        Me.gr3_id_5.Location = New System.Drawing.Point(163, 160)
        Me.gr3_id_5.Name = "gr3_id_5"
        Me.gr3_id_5.Size = New System.Drawing.Size(36, 19)
        Me.gr3_id_5.TabIndex = 97
        Me.gr3_id_5.Text = "Nombre de Articulo uno"
        Me.gr3_id_5.Visible = False
        '
        'gr3_id_4
        '
        Me.gr3_id_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_id_4.ForeColor = System.Drawing.Color.Red
        Me.gr3_id_4.Location = New System.Drawing.Point(163, 134)
        Me.gr3_id_4.Name = "gr3_id_4"
        Me.gr3_id_4.Size = New System.Drawing.Size(36, 19)
        Me.gr3_id_4.TabIndex = 96
        Me.gr3_id_4.Text = "Nombre de Articulo uno"
        Me.gr3_id_4.Visible = False
        '
        'gr3_id_3
        '
        Me.gr3_id_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_id_3.ForeColor = System.Drawing.Color.Red
        Me.gr3_id_3.Location = New System.Drawing.Point(163, 108)
        Me.gr3_id_3.Name = "gr3_id_3"
        Me.gr3_id_3.Size = New System.Drawing.Size(36, 19)
        Me.gr3_id_3.TabIndex = 95
        Me.gr3_id_3.Text = "Nombre de Articulo uno"
        Me.gr3_id_3.Visible = False
        '
        'gr3_id_2
        '
        Me.gr3_id_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_id_2.ForeColor = System.Drawing.Color.Red
        Me.gr3_id_2.Location = New System.Drawing.Point(163, 82)
        Me.gr3_id_2.Name = "gr3_id_2"
        Me.gr3_id_2.Size = New System.Drawing.Size(36, 19)
        Me.gr3_id_2.TabIndex = 94
        Me.gr3_id_2.Text = "Nombre de Articulo uno"
        Me.gr3_id_2.Visible = False
        '
        'gr3_id_1
        '
        Me.gr3_id_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_id_1.ForeColor = System.Drawing.Color.Red
        Me.gr3_id_1.Location = New System.Drawing.Point(163, 56)
        Me.gr3_id_1.Name = "gr3_id_1"
        Me.gr3_id_1.Size = New System.Drawing.Size(36, 19)
        Me.gr3_id_1.TabIndex = 93
        Me.gr3_id_1.Text = "Nombre de Articulo uno"
        Me.gr3_id_1.Visible = False
        '
        'gr3_imagen
        '
        Me.gr3_imagen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.gr3_imagen.Location = New System.Drawing.Point(2, 2)
        Me.gr3_imagen.Name = "gr3_imagen"
        Me.gr3_imagen.Size = New System.Drawing.Size(252, 49)
        Me.gr3_imagen.TabIndex = 72
        Me.gr3_imagen.TabStop = False
        '
        'gr3_precio_10
        '
        Me.gr3_precio_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_precio_10.Location = New System.Drawing.Point(189, 290)
        Me.gr3_precio_10.Name = "gr3_precio_10"
        Me.gr3_precio_10.Size = New System.Drawing.Size(63, 21)
        Me.gr3_precio_10.TabIndex = 92
        Me.gr3_precio_10.Text = "0,00"
        Me.gr3_precio_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr3_precio_10.Visible = False
        '
        'gr3_precio_9
        '
        Me.gr3_precio_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_precio_9.Location = New System.Drawing.Point(189, 264)
        Me.gr3_precio_9.Name = "gr3_precio_9"
        Me.gr3_precio_9.Size = New System.Drawing.Size(63, 21)
        Me.gr3_precio_9.TabIndex = 90
        Me.gr3_precio_9.Text = "0,00"
        Me.gr3_precio_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr3_precio_9.Visible = False
        '
        'gr3_precio_8
        '
        Me.gr3_precio_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_precio_8.Location = New System.Drawing.Point(189, 238)
        Me.gr3_precio_8.Name = "gr3_precio_8"
        Me.gr3_precio_8.Size = New System.Drawing.Size(63, 21)
        Me.gr3_precio_8.TabIndex = 88
        Me.gr3_precio_8.Text = "0,00"
        Me.gr3_precio_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr3_precio_8.Visible = False
        '
        'gr3_precio_7
        '
        Me.gr3_precio_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_precio_7.Location = New System.Drawing.Point(189, 212)
        Me.gr3_precio_7.Name = "gr3_precio_7"
        Me.gr3_precio_7.Size = New System.Drawing.Size(63, 21)
        Me.gr3_precio_7.TabIndex = 86
        Me.gr3_precio_7.Text = "0,00"
        Me.gr3_precio_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr3_precio_7.Visible = False
        '
        'gr3_precio_6
        '
        Me.gr3_precio_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_precio_6.Location = New System.Drawing.Point(189, 186)
        Me.gr3_precio_6.Name = "gr3_precio_6"
        Me.gr3_precio_6.Size = New System.Drawing.Size(63, 21)
        Me.gr3_precio_6.TabIndex = 84
        Me.gr3_precio_6.Text = "0,00"
        Me.gr3_precio_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr3_precio_6.Visible = False
        '
        'gr3_precio_5
        '
        Me.gr3_precio_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_precio_5.Location = New System.Drawing.Point(189, 160)
        Me.gr3_precio_5.Name = "gr3_precio_5"
        Me.gr3_precio_5.Size = New System.Drawing.Size(63, 21)
        Me.gr3_precio_5.TabIndex = 82
        Me.gr3_precio_5.Text = "0,00"
        Me.gr3_precio_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr3_precio_5.Visible = False
        '
        'gr3_precio_4
        '
        Me.gr3_precio_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_precio_4.Location = New System.Drawing.Point(189, 134)
        Me.gr3_precio_4.Name = "gr3_precio_4"
        Me.gr3_precio_4.Size = New System.Drawing.Size(63, 21)
        Me.gr3_precio_4.TabIndex = 80
        Me.gr3_precio_4.Text = "0,00"
        Me.gr3_precio_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr3_precio_4.Visible = False
        '
        'gr3_precio_3
        '
        Me.gr3_precio_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_precio_3.Location = New System.Drawing.Point(189, 108)
        Me.gr3_precio_3.Name = "gr3_precio_3"
        Me.gr3_precio_3.Size = New System.Drawing.Size(63, 21)
        Me.gr3_precio_3.TabIndex = 78
        Me.gr3_precio_3.Text = "0,00"
        Me.gr3_precio_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr3_precio_3.Visible = False
        '
        'gr3_precio_2
        '
        Me.gr3_precio_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_precio_2.Location = New System.Drawing.Point(189, 82)
        Me.gr3_precio_2.Name = "gr3_precio_2"
        Me.gr3_precio_2.Size = New System.Drawing.Size(63, 21)
        Me.gr3_precio_2.TabIndex = 76
        Me.gr3_precio_2.Text = "0,00"
        Me.gr3_precio_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr3_precio_2.Visible = False
        '
        'gr3_precio_1
        '
        Me.gr3_precio_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_precio_1.Location = New System.Drawing.Point(189, 56)
        Me.gr3_precio_1.Name = "gr3_precio_1"
        Me.gr3_precio_1.Size = New System.Drawing.Size(63, 21)
        Me.gr3_precio_1.TabIndex = 74
        Me.gr3_precio_1.Text = "0,00"
        Me.gr3_precio_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr3_precio_1.Visible = False
        '
        'gr3_art10
        '
        Me.gr3_art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_art10.Location = New System.Drawing.Point(4, 290)
        Me.gr3_art10.Name = "gr3_art10"
        Me.gr3_art10.Size = New System.Drawing.Size(195, 19)
        Me.gr3_art10.TabIndex = 91
        Me.gr3_art10.Text = "Nombre de Articulo uno"
        Me.gr3_art10.Visible = False
        '
        'gr3_art9
        '
        Me.gr3_art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_art9.Location = New System.Drawing.Point(4, 264)
        Me.gr3_art9.Name = "gr3_art9"
        Me.gr3_art9.Size = New System.Drawing.Size(195, 19)
        Me.gr3_art9.TabIndex = 89
        Me.gr3_art9.Text = "Nombre de Articulo uno"
        Me.gr3_art9.Visible = False
        '
        'gr3_art8
        '
        Me.gr3_art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_art8.Location = New System.Drawing.Point(4, 238)
        Me.gr3_art8.Name = "gr3_art8"
        Me.gr3_art8.Size = New System.Drawing.Size(195, 19)
        Me.gr3_art8.TabIndex = 87
        Me.gr3_art8.Text = "Nombre de Articulo uno"
        Me.gr3_art8.Visible = False
        '
        'gr3_art7
        '
        Me.gr3_art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_art7.Location = New System.Drawing.Point(4, 212)
        Me.gr3_art7.Name = "gr3_art7"
        Me.gr3_art7.Size = New System.Drawing.Size(195, 19)
        Me.gr3_art7.TabIndex = 85
        Me.gr3_art7.Text = "Nombre de Articulo uno"
        Me.gr3_art7.Visible = False
        '
        'gr3_art6
        '
        Me.gr3_art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_art6.Location = New System.Drawing.Point(4, 186)
        Me.gr3_art6.Name = "gr3_art6"
        Me.gr3_art6.Size = New System.Drawing.Size(195, 19)
        Me.gr3_art6.TabIndex = 83
        Me.gr3_art6.Text = "Nombre de Articulo uno"
        Me.gr3_art6.Visible = False
        '
        'gr3_art5
        '
        Me.gr3_art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_art5.Location = New System.Drawing.Point(4, 160)
        Me.gr3_art5.Name = "gr3_art5"
        Me.gr3_art5.Size = New System.Drawing.Size(195, 19)
        Me.gr3_art5.TabIndex = 81
        Me.gr3_art5.Text = "Nombre de Articulo uno"
        Me.gr3_art5.Visible = False
        '
        'gr3_art4
        '
        Me.gr3_art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_art4.Location = New System.Drawing.Point(4, 134)
        Me.gr3_art4.Name = "gr3_art4"
        Me.gr3_art4.Size = New System.Drawing.Size(195, 19)
        Me.gr3_art4.TabIndex = 79
        Me.gr3_art4.Text = "Nombre de Articulo uno"
        Me.gr3_art4.Visible = False
        '
        'gr3_art3
        '
        Me.gr3_art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_art3.Location = New System.Drawing.Point(4, 108)
        Me.gr3_art3.Name = "gr3_art3"
        Me.gr3_art3.Size = New System.Drawing.Size(195, 19)
        Me.gr3_art3.TabIndex = 77
        Me.gr3_art3.Text = "Nombre de Articulo uno"
        Me.gr3_art3.Visible = False
        '
        'gr3_art2
        '
        Me.gr3_art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_art2.Location = New System.Drawing.Point(4, 82)
        Me.gr3_art2.Name = "gr3_art2"
        Me.gr3_art2.Size = New System.Drawing.Size(195, 19)
        Me.gr3_art2.TabIndex = 75
        Me.gr3_art2.Text = "Nombre de Articulo uno"
        Me.gr3_art2.Visible = False
        '
        'gr3_art1
        '
        Me.gr3_art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3_art1.Location = New System.Drawing.Point(4, 56)
        Me.gr3_art1.Name = "gr3_art1"
        Me.gr3_art1.Size = New System.Drawing.Size(195, 19)
        Me.gr3_art1.TabIndex = 73
        Me.gr3_art1.Text = "Nombre de Articulo uno"
        Me.gr3_art1.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.gr4_imp_sumar)
        Me.Panel4.Controls.Add(Me.gr4_desc)
        Me.Panel4.Controls.Add(Me.gr4_id_10)
        Me.Panel4.Controls.Add(Me.gr4_id_9)
        Me.Panel4.Controls.Add(Me.gr4_id_8)
        Me.Panel4.Controls.Add(Me.gr4_id_7)
        Me.Panel4.Controls.Add(Me.gr4_id_6)
        Me.Panel4.Controls.Add(Me.gr4_id_5)
        Me.Panel4.Controls.Add(Me.gr4_id_4)
        Me.Panel4.Controls.Add(Me.gr4_id_3)
        Me.Panel4.Controls.Add(Me.gr4_id_2)
        Me.Panel4.Controls.Add(Me.gr4_id_1)
        Me.Panel4.Controls.Add(Me.gr4_imagen)
        Me.Panel4.Controls.Add(Me.gr4_precio_10)
        Me.Panel4.Controls.Add(Me.gr4_precio_9)
        Me.Panel4.Controls.Add(Me.gr4_precio_8)
        Me.Panel4.Controls.Add(Me.gr4_precio_7)
        Me.Panel4.Controls.Add(Me.gr4_precio_6)
        Me.Panel4.Controls.Add(Me.gr4_precio_5)
        Me.Panel4.Controls.Add(Me.gr4_precio_4)
        Me.Panel4.Controls.Add(Me.gr4_precio_3)
        Me.Panel4.Controls.Add(Me.gr4_precio_2)
        Me.Panel4.Controls.Add(Me.gr4_precio_1)
        Me.Panel4.Controls.Add(Me.gr4_art10)
        Me.Panel4.Controls.Add(Me.gr4_art9)
        Me.Panel4.Controls.Add(Me.gr4_art8)
        Me.Panel4.Controls.Add(Me.gr4_art7)
        Me.Panel4.Controls.Add(Me.gr4_art6)
        Me.Panel4.Controls.Add(Me.gr4_art5)
        Me.Panel4.Controls.Add(Me.gr4_art4)
        Me.Panel4.Controls.Add(Me.gr4_art3)
        Me.Panel4.Controls.Add(Me.gr4_art2)
        Me.Panel4.Controls.Add(Me.gr4_art1)
        Me.Panel4.Location = New System.Drawing.Point(768, 104)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(256, 319)
        Me.Panel4.TabIndex = 3
        '
        'gr4_imp_sumar
        '
        Me.gr4_imp_sumar.AutoSize = True
        Me.gr4_imp_sumar.Location = New System.Drawing.Point(237, 31)
        Me.gr4_imp_sumar.Name = "gr4_imp_sumar"
        Me.gr4_imp_sumar.Size = New System.Drawing.Size(13, 13)
        Me.gr4_imp_sumar.TabIndex = 104
        Me.gr4_imp_sumar.Text = "2"
        Me.gr4_imp_sumar.Visible = False
        '
        'gr4_desc
        '
        Me.gr4_desc.BackColor = System.Drawing.Color.Transparent
        Me.gr4_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_desc.ForeColor = System.Drawing.Color.Black
        Me.gr4_desc.Location = New System.Drawing.Point(3, 8)
        Me.gr4_desc.Name = "gr4_desc"
        Me.gr4_desc.Size = New System.Drawing.Size(247, 36)
        Me.gr4_desc.TabIndex = 103
        Me.gr4_desc.Text = "Label2"
        Me.gr4_desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gr4_id_10
        '
        Me.gr4_id_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_id_10.ForeColor = System.Drawing.Color.Red
        Me.gr4_id_10.Location = New System.Drawing.Point(163, 290)
        Me.gr4_id_10.Name = "gr4_id_10"
        Me.gr4_id_10.Size = New System.Drawing.Size(36, 19)
        Me.gr4_id_10.TabIndex = 102
        Me.gr4_id_10.Text = "Nombre de Articulo uno"
        Me.gr4_id_10.Visible = False
        '
        'gr4_id_9
        '
        Me.gr4_id_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_id_9.ForeColor = System.Drawing.Color.Red
        Me.gr4_id_9.Location = New System.Drawing.Point(163, 264)
        Me.gr4_id_9.Name = "gr4_id_9"
        Me.gr4_id_9.Size = New System.Drawing.Size(36, 19)
        Me.gr4_id_9.TabIndex = 101
        Me.gr4_id_9.Text = "Nombre de Articulo uno"
        Me.gr4_id_9.Visible = False
        '
        'gr4_id_8
        '
        Me.gr4_id_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_id_8.ForeColor = System.Drawing.Color.Red
        Me.gr4_id_8.Location = New System.Drawing.Point(163, 238)
        Me.gr4_id_8.Name = "gr4_id_8"
        Me.gr4_id_8.Size = New System.Drawing.Size(36, 19)
        Me.gr4_id_8.TabIndex = 100
        Me.gr4_id_8.Text = "Nombre de Articulo uno"
        Me.gr4_id_8.Visible = False
        '
        'gr4_id_7
        '
        Me.gr4_id_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_id_7.ForeColor = System.Drawing.Color.Red
        Me.gr4_id_7.Location = New System.Drawing.Point(163, 212)
        Me.gr4_id_7.Name = "gr4_id_7"
        Me.gr4_id_7.Size = New System.Drawing.Size(36, 19)
        Me.gr4_id_7.TabIndex = 99
        Me.gr4_id_7.Text = "Nombre de Articulo uno"
        Me.gr4_id_7.Visible = False
        '
        'gr4_id_6
        '
        Me.gr4_id_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_id_6.ForeColor = System.Drawing.Color.Red
        Me.gr4_id_6.Location = New System.Drawing.Point(163, 186)
        Me.gr4_id_6.Name = "gr4_id_6"
        Me.gr4_id_6.Size = New System.Drawing.Size(36, 19)
        Me.gr4_id_6.TabIndex = 98
        Me.gr4_id_6.Text = "Nombre de Articulo uno"
        Me.gr4_id_6.Visible = False
        '
        'gr4_id_5
        '
        Me.gr4_id_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_id_5.ForeColor = System.Drawing.Color.Red
        Me.gr4_id_5.Location = New System.Drawing.Point(163, 160)
        Me.gr4_id_5.Name = "gr4_id_5"
        Me.gr4_id_5.Size = New System.Drawing.Size(36, 19)
        Me.gr4_id_5.TabIndex = 97
        Me.gr4_id_5.Text = "Nombre de Articulo uno"
        Me.gr4_id_5.Visible = False
        '
        'gr4_id_4
        '
        Me.gr4_id_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_id_4.ForeColor = System.Drawing.Color.Red
        Me.gr4_id_4.Location = New System.Drawing.Point(163, 134)
        Me.gr4_id_4.Name = "gr4_id_4"
        Me.gr4_id_4.Size = New System.Drawing.Size(36, 19)
        Me.gr4_id_4.TabIndex = 96
        Me.gr4_id_4.Text = "Nombre de Articulo uno"
        Me.gr4_id_4.Visible = False
        '
        'gr4_id_3
        '
        Me.gr4_id_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_id_3.ForeColor = System.Drawing.Color.Red
        Me.gr4_id_3.Location = New System.Drawing.Point(163, 108)
        Me.gr4_id_3.Name = "gr4_id_3"
        Me.gr4_id_3.Size = New System.Drawing.Size(36, 19)
        Me.gr4_id_3.TabIndex = 95
        Me.gr4_id_3.Text = "Nombre de Articulo uno"
        Me.gr4_id_3.Visible = False
        '
        'gr4_id_2
        '
        Me.gr4_id_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_id_2.ForeColor = System.Drawing.Color.Red
        Me.gr4_id_2.Location = New System.Drawing.Point(163, 82)
        Me.gr4_id_2.Name = "gr4_id_2"
        Me.gr4_id_2.Size = New System.Drawing.Size(36, 19)
        Me.gr4_id_2.TabIndex = 94
        Me.gr4_id_2.Text = "Nombre de Articulo uno"
        Me.gr4_id_2.Visible = False
        '
        'gr4_id_1
        '
        Me.gr4_id_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_id_1.ForeColor = System.Drawing.Color.Red
        Me.gr4_id_1.Location = New System.Drawing.Point(163, 56)
        Me.gr4_id_1.Name = "gr4_id_1"
        Me.gr4_id_1.Size = New System.Drawing.Size(36, 19)
        Me.gr4_id_1.TabIndex = 93
        Me.gr4_id_1.Text = "Nombre de Articulo uno"
        Me.gr4_id_1.Visible = False
        '
        'gr4_imagen
        '
        Me.gr4_imagen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.gr4_imagen.Location = New System.Drawing.Point(2, 2)
        Me.gr4_imagen.Name = "gr4_imagen"
        Me.gr4_imagen.Size = New System.Drawing.Size(252, 49)
        Me.gr4_imagen.TabIndex = 72
        Me.gr4_imagen.TabStop = False
        '
        'gr4_precio_10
        '
        Me.gr4_precio_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_precio_10.Location = New System.Drawing.Point(189, 290)
        Me.gr4_precio_10.Name = "gr4_precio_10"
        Me.gr4_precio_10.Size = New System.Drawing.Size(63, 21)
        Me.gr4_precio_10.TabIndex = 92
        Me.gr4_precio_10.Text = "0,00"
        Me.gr4_precio_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr4_precio_10.Visible = False
        '
        'gr4_precio_9
        '
        Me.gr4_precio_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_precio_9.Location = New System.Drawing.Point(189, 264)
        Me.gr4_precio_9.Name = "gr4_precio_9"
        Me.gr4_precio_9.Size = New System.Drawing.Size(63, 21)
        Me.gr4_precio_9.TabIndex = 90
        Me.gr4_precio_9.Text = "0,00"
        Me.gr4_precio_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr4_precio_9.Visible = False
        '
        'gr4_precio_8
        '
        Me.gr4_precio_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_precio_8.Location = New System.Drawing.Point(189, 238)
        Me.gr4_precio_8.Name = "gr4_precio_8"
        Me.gr4_precio_8.Size = New System.Drawing.Size(63, 21)
        Me.gr4_precio_8.TabIndex = 88
        Me.gr4_precio_8.Text = "0,00"
        Me.gr4_precio_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr4_precio_8.Visible = False
        '
        'gr4_precio_7
        '
        Me.gr4_precio_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_precio_7.Location = New System.Drawing.Point(189, 212)
        Me.gr4_precio_7.Name = "gr4_precio_7"
        Me.gr4_precio_7.Size = New System.Drawing.Size(63, 21)
        Me.gr4_precio_7.TabIndex = 86
        Me.gr4_precio_7.Text = "0,00"
        Me.gr4_precio_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr4_precio_7.Visible = False
        '
        'gr4_precio_6
        '
        Me.gr4_precio_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_precio_6.Location = New System.Drawing.Point(189, 186)
        Me.gr4_precio_6.Name = "gr4_precio_6"
        Me.gr4_precio_6.Size = New System.Drawing.Size(63, 21)
        Me.gr4_precio_6.TabIndex = 84
        Me.gr4_precio_6.Text = "0,00"
        Me.gr4_precio_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr4_precio_6.Visible = False
        '
        'gr4_precio_5
        '
        Me.gr4_precio_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_precio_5.Location = New System.Drawing.Point(189, 160)
        Me.gr4_precio_5.Name = "gr4_precio_5"
        Me.gr4_precio_5.Size = New System.Drawing.Size(63, 21)
        Me.gr4_precio_5.TabIndex = 82
        Me.gr4_precio_5.Text = "0,00"
        Me.gr4_precio_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr4_precio_5.Visible = False
        '
        'gr4_precio_4
        '
        Me.gr4_precio_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_precio_4.Location = New System.Drawing.Point(189, 134)
        Me.gr4_precio_4.Name = "gr4_precio_4"
        Me.gr4_precio_4.Size = New System.Drawing.Size(63, 21)
        Me.gr4_precio_4.TabIndex = 80
        Me.gr4_precio_4.Text = "0,00"
        Me.gr4_precio_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr4_precio_4.Visible = False
        '
        'gr4_precio_3
        '
        Me.gr4_precio_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_precio_3.Location = New System.Drawing.Point(189, 108)
        Me.gr4_precio_3.Name = "gr4_precio_3"
        Me.gr4_precio_3.Size = New System.Drawing.Size(63, 21)
        Me.gr4_precio_3.TabIndex = 78
        Me.gr4_precio_3.Text = "0,00"
        Me.gr4_precio_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr4_precio_3.Visible = False
        '
        'gr4_precio_2
        '
        Me.gr4_precio_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_precio_2.Location = New System.Drawing.Point(189, 82)
        Me.gr4_precio_2.Name = "gr4_precio_2"
        Me.gr4_precio_2.Size = New System.Drawing.Size(63, 21)
        Me.gr4_precio_2.TabIndex = 76
        Me.gr4_precio_2.Text = "0,00"
        Me.gr4_precio_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr4_precio_2.Visible = False
        '
        'gr4_precio_1
        '
        Me.gr4_precio_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_precio_1.Location = New System.Drawing.Point(189, 56)
        Me.gr4_precio_1.Name = "gr4_precio_1"
        Me.gr4_precio_1.Size = New System.Drawing.Size(63, 21)
        Me.gr4_precio_1.TabIndex = 74
        Me.gr4_precio_1.Text = "0,00"
        Me.gr4_precio_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr4_precio_1.Visible = False
        '
        'gr4_art10
        '
        Me.gr4_art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_art10.Location = New System.Drawing.Point(4, 290)
        Me.gr4_art10.Name = "gr4_art10"
        Me.gr4_art10.Size = New System.Drawing.Size(195, 19)
        Me.gr4_art10.TabIndex = 91
        Me.gr4_art10.Text = "Nombre de Articulo uno"
        Me.gr4_art10.Visible = False
        '
        'gr4_art9
        '
        Me.gr4_art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_art9.Location = New System.Drawing.Point(4, 264)
        Me.gr4_art9.Name = "gr4_art9"
        Me.gr4_art9.Size = New System.Drawing.Size(195, 19)
        Me.gr4_art9.TabIndex = 89
        Me.gr4_art9.Text = "Nombre de Articulo uno"
        Me.gr4_art9.Visible = False
        '
        'gr4_art8
        '
        Me.gr4_art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_art8.Location = New System.Drawing.Point(4, 238)
        Me.gr4_art8.Name = "gr4_art8"
        Me.gr4_art8.Size = New System.Drawing.Size(195, 19)
        Me.gr4_art8.TabIndex = 87
        Me.gr4_art8.Text = "Nombre de Articulo uno"
        Me.gr4_art8.Visible = False
        '
        'gr4_art7
        '
        Me.gr4_art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_art7.Location = New System.Drawing.Point(4, 212)
        Me.gr4_art7.Name = "gr4_art7"
        Me.gr4_art7.Size = New System.Drawing.Size(195, 19)
        Me.gr4_art7.TabIndex = 85
        Me.gr4_art7.Text = "Nombre de Articulo uno"
        Me.gr4_art7.Visible = False
        '
        'gr4_art6
        '
        Me.gr4_art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_art6.Location = New System.Drawing.Point(4, 186)
        Me.gr4_art6.Name = "gr4_art6"
        Me.gr4_art6.Size = New System.Drawing.Size(195, 19)
        Me.gr4_art6.TabIndex = 83
        Me.gr4_art6.Text = "Nombre de Articulo uno"
        Me.gr4_art6.Visible = False
        '
        'gr4_art5
        '
        Me.gr4_art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_art5.Location = New System.Drawing.Point(4, 160)
        Me.gr4_art5.Name = "gr4_art5"
        Me.gr4_art5.Size = New System.Drawing.Size(195, 19)
        Me.gr4_art5.TabIndex = 81
        Me.gr4_art5.Text = "Nombre de Articulo uno"
        Me.gr4_art5.Visible = False
        '
        'gr4_art4
        '
        Me.gr4_art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_art4.Location = New System.Drawing.Point(4, 134)
        Me.gr4_art4.Name = "gr4_art4"
        Me.gr4_art4.Size = New System.Drawing.Size(195, 19)
        Me.gr4_art4.TabIndex = 79
        Me.gr4_art4.Text = "Nombre de Articulo uno"
        Me.gr4_art4.Visible = False
        '
        'gr4_art3
        '
        Me.gr4_art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_art3.Location = New System.Drawing.Point(4, 108)
        Me.gr4_art3.Name = "gr4_art3"
        Me.gr4_art3.Size = New System.Drawing.Size(195, 19)
        Me.gr4_art3.TabIndex = 77
        Me.gr4_art3.Text = "Nombre de Articulo uno"
        Me.gr4_art3.Visible = False
        '
        'gr4_art2
        '
        Me.gr4_art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_art2.Location = New System.Drawing.Point(4, 82)
        Me.gr4_art2.Name = "gr4_art2"
        Me.gr4_art2.Size = New System.Drawing.Size(195, 19)
        Me.gr4_art2.TabIndex = 75
        Me.gr4_art2.Text = "Nombre de Articulo uno"
        Me.gr4_art2.Visible = False
        '
        'gr4_art1
        '
        Me.gr4_art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr4_art1.Location = New System.Drawing.Point(4, 56)
        Me.gr4_art1.Name = "gr4_art1"
        Me.gr4_art1.Size = New System.Drawing.Size(195, 19)
        Me.gr4_art1.TabIndex = 73
        Me.gr4_art1.Text = "Nombre de Articulo uno"
        Me.gr4_art1.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.gr8_imp_sumar)
        Me.Panel5.Controls.Add(Me.gr8_desc)
        Me.Panel5.Controls.Add(Me.gr8_id_10)
        Me.Panel5.Controls.Add(Me.gr8_id_9)
        Me.Panel5.Controls.Add(Me.gr8_id_8)
        Me.Panel5.Controls.Add(Me.gr8_id_7)
        Me.Panel5.Controls.Add(Me.gr8_id_6)
        Me.Panel5.Controls.Add(Me.gr8_id_5)
        Me.Panel5.Controls.Add(Me.gr8_id_4)
        Me.Panel5.Controls.Add(Me.gr8_id_3)
        Me.Panel5.Controls.Add(Me.gr8_id_2)
        Me.Panel5.Controls.Add(Me.gr8_id_1)
        Me.Panel5.Controls.Add(Me.gr8_imagen)
        Me.Panel5.Controls.Add(Me.gr8_precio_10)
        Me.Panel5.Controls.Add(Me.gr8_precio_9)
        Me.Panel5.Controls.Add(Me.gr8_precio_8)
        Me.Panel5.Controls.Add(Me.gr8_precio_7)
        Me.Panel5.Controls.Add(Me.gr8_precio_6)
        Me.Panel5.Controls.Add(Me.gr8_precio_5)
        Me.Panel5.Controls.Add(Me.gr8_precio_4)
        Me.Panel5.Controls.Add(Me.gr8_precio_3)
        Me.Panel5.Controls.Add(Me.gr8_precio_2)
        Me.Panel5.Controls.Add(Me.gr8_precio_1)
        Me.Panel5.Controls.Add(Me.gr8_art10)
        Me.Panel5.Controls.Add(Me.gr8_art9)
        Me.Panel5.Controls.Add(Me.gr8_art8)
        Me.Panel5.Controls.Add(Me.gr8_art7)
        Me.Panel5.Controls.Add(Me.gr8_art6)
        Me.Panel5.Controls.Add(Me.gr8_art5)
        Me.Panel5.Controls.Add(Me.gr8_art4)
        Me.Panel5.Controls.Add(Me.gr8_art3)
        Me.Panel5.Controls.Add(Me.gr8_art2)
        Me.Panel5.Controls.Add(Me.gr8_art1)
        Me.Panel5.Location = New System.Drawing.Point(768, 424)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(256, 319)
        Me.Panel5.TabIndex = 7
        '
        'gr8_imp_sumar
        '
        Me.gr8_imp_sumar.AutoSize = True
        Me.gr8_imp_sumar.Location = New System.Drawing.Point(237, 31)
        Me.gr8_imp_sumar.Name = "gr8_imp_sumar"
        Me.gr8_imp_sumar.Size = New System.Drawing.Size(13, 13)
        Me.gr8_imp_sumar.TabIndex = 104
        Me.gr8_imp_sumar.Text = "2"
        Me.gr8_imp_sumar.Visible = False
        '
        'gr8_desc
        '
        Me.gr8_desc.BackColor = System.Drawing.Color.Transparent
        Me.gr8_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_desc.ForeColor = System.Drawing.Color.Black
        Me.gr8_desc.Location = New System.Drawing.Point(3, 8)
        Me.gr8_desc.Name = "gr8_desc"
        Me.gr8_desc.Size = New System.Drawing.Size(247, 36)
        Me.gr8_desc.TabIndex = 103
        Me.gr8_desc.Text = "Label2"
        Me.gr8_desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gr8_id_10
        '
        Me.gr8_id_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_id_10.ForeColor = System.Drawing.Color.Red
        Me.gr8_id_10.Location = New System.Drawing.Point(163, 290)
        Me.gr8_id_10.Name = "gr8_id_10"
        Me.gr8_id_10.Size = New System.Drawing.Size(36, 19)
        Me.gr8_id_10.TabIndex = 102
        Me.gr8_id_10.Text = "Nombre de Articulo uno"
        Me.gr8_id_10.Visible = False
        '
        'gr8_id_9
        '
        Me.gr8_id_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_id_9.ForeColor = System.Drawing.Color.Red
        Me.gr8_id_9.Location = New System.Drawing.Point(163, 264)
        Me.gr8_id_9.Name = "gr8_id_9"
        Me.gr8_id_9.Size = New System.Drawing.Size(36, 19)
        Me.gr8_id_9.TabIndex = 101
        Me.gr8_id_9.Text = "Nombre de Articulo uno"
        Me.gr8_id_9.Visible = False
        '
        'gr8_id_8
        '
        Me.gr8_id_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_id_8.ForeColor = System.Drawing.Color.Red
        Me.gr8_id_8.Location = New System.Drawing.Point(163, 238)
        Me.gr8_id_8.Name = "gr8_id_8"
        Me.gr8_id_8.Size = New System.Drawing.Size(36, 19)
        Me.gr8_id_8.TabIndex = 100
        Me.gr8_id_8.Text = "Nombre de Articulo uno"
        Me.gr8_id_8.Visible = False
        '
        'gr8_id_7
        '
        Me.gr8_id_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_id_7.ForeColor = System.Drawing.Color.Red
        Me.gr8_id_7.Location = New System.Drawing.Point(163, 212)
        Me.gr8_id_7.Name = "gr8_id_7"
        Me.gr8_id_7.Size = New System.Drawing.Size(36, 19)
        Me.gr8_id_7.TabIndex = 99
        Me.gr8_id_7.Text = "Nombre de Articulo uno"
        Me.gr8_id_7.Visible = False
        '
        'gr8_id_6
        '
        Me.gr8_id_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_id_6.ForeColor = System.Drawing.Color.Red
        Me.gr8_id_6.Location = New System.Drawing.Point(163, 186)
        Me.gr8_id_6.Name = "gr8_id_6"
        Me.gr8_id_6.Size = New System.Drawing.Size(36, 19)
        Me.gr8_id_6.TabIndex = 98
        Me.gr8_id_6.Text = "Nombre de Articulo uno"
        Me.gr8_id_6.Visible = False
        '
        'gr8_id_5
        '
        Me.gr8_id_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_id_5.ForeColor = System.Drawing.Color.Red
        Me.gr8_id_5.Location = New System.Drawing.Point(163, 160)
        Me.gr8_id_5.Name = "gr8_id_5"
        Me.gr8_id_5.Size = New System.Drawing.Size(36, 19)
        Me.gr8_id_5.TabIndex = 97
        Me.gr8_id_5.Text = "Nombre de Articulo uno"
        Me.gr8_id_5.Visible = False
        '
        'gr8_id_4
        '
        Me.gr8_id_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_id_4.ForeColor = System.Drawing.Color.Red
        Me.gr8_id_4.Location = New System.Drawing.Point(163, 134)
        Me.gr8_id_4.Name = "gr8_id_4"
        Me.gr8_id_4.Size = New System.Drawing.Size(36, 19)
        Me.gr8_id_4.TabIndex = 96
        Me.gr8_id_4.Text = "Nombre de Articulo uno"
        Me.gr8_id_4.Visible = False
        '
        'gr8_id_3
        '
        Me.gr8_id_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_id_3.ForeColor = System.Drawing.Color.Red
        Me.gr8_id_3.Location = New System.Drawing.Point(163, 108)
        Me.gr8_id_3.Name = "gr8_id_3"
        Me.gr8_id_3.Size = New System.Drawing.Size(36, 19)
        Me.gr8_id_3.TabIndex = 95
        Me.gr8_id_3.Text = "Nombre de Articulo uno"
        Me.gr8_id_3.Visible = False
        '
        'gr8_id_2
        '
        Me.gr8_id_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_id_2.ForeColor = System.Drawing.Color.Red
        Me.gr8_id_2.Location = New System.Drawing.Point(163, 82)
        Me.gr8_id_2.Name = "gr8_id_2"
        Me.gr8_id_2.Size = New System.Drawing.Size(36, 19)
        Me.gr8_id_2.TabIndex = 94
        Me.gr8_id_2.Text = "Nombre de Articulo uno"
        Me.gr8_id_2.Visible = False
        '
        'gr8_id_1
        '
        Me.gr8_id_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_id_1.ForeColor = System.Drawing.Color.Red
        Me.gr8_id_1.Location = New System.Drawing.Point(163, 56)
        Me.gr8_id_1.Name = "gr8_id_1"
        Me.gr8_id_1.Size = New System.Drawing.Size(36, 19)
        Me.gr8_id_1.TabIndex = 93
        Me.gr8_id_1.Text = "Nombre de Articulo uno"
        Me.gr8_id_1.Visible = False
        '
        'gr8_imagen
        '
        Me.gr8_imagen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.gr8_imagen.Location = New System.Drawing.Point(2, 2)
        Me.gr8_imagen.Name = "gr8_imagen"
        Me.gr8_imagen.Size = New System.Drawing.Size(252, 49)
        Me.gr8_imagen.TabIndex = 72
        Me.gr8_imagen.TabStop = False
        '
        'gr8_precio_10
        '
        Me.gr8_precio_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_precio_10.Location = New System.Drawing.Point(189, 290)
        Me.gr8_precio_10.Name = "gr8_precio_10"
        Me.gr8_precio_10.Size = New System.Drawing.Size(63, 21)
        Me.gr8_precio_10.TabIndex = 92
        Me.gr8_precio_10.Text = "0,00"
        Me.gr8_precio_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr8_precio_10.Visible = False
        '
        'gr8_precio_9
        '
        Me.gr8_precio_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_precio_9.Location = New System.Drawing.Point(189, 264)
        Me.gr8_precio_9.Name = "gr8_precio_9"
        Me.gr8_precio_9.Size = New System.Drawing.Size(63, 21)
        Me.gr8_precio_9.TabIndex = 90
        Me.gr8_precio_9.Text = "0,00"
        Me.gr8_precio_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr8_precio_9.Visible = False
        '
        'gr8_precio_8
        '
        Me.gr8_precio_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_precio_8.Location = New System.Drawing.Point(189, 238)
        Me.gr8_precio_8.Name = "gr8_precio_8"
        Me.gr8_precio_8.Size = New System.Drawing.Size(63, 21)
        Me.gr8_precio_8.TabIndex = 88
        Me.gr8_precio_8.Text = "0,00"
        Me.gr8_precio_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr8_precio_8.Visible = False
        '
        'gr8_precio_7
        '
        Me.gr8_precio_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_precio_7.Location = New System.Drawing.Point(189, 212)
        Me.gr8_precio_7.Name = "gr8_precio_7"
        Me.gr8_precio_7.Size = New System.Drawing.Size(63, 21)
        Me.gr8_precio_7.TabIndex = 86
        Me.gr8_precio_7.Text = "0,00"
        Me.gr8_precio_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr8_precio_7.Visible = False
        '
        'gr8_precio_6
        '
        Me.gr8_precio_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_precio_6.Location = New System.Drawing.Point(189, 186)
        Me.gr8_precio_6.Name = "gr8_precio_6"
        Me.gr8_precio_6.Size = New System.Drawing.Size(63, 21)
        Me.gr8_precio_6.TabIndex = 84
        Me.gr8_precio_6.Text = "0,00"
        Me.gr8_precio_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr8_precio_6.Visible = False
        '
        'gr8_precio_5
        '
        Me.gr8_precio_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_precio_5.Location = New System.Drawing.Point(189, 160)
        Me.gr8_precio_5.Name = "gr8_precio_5"
        Me.gr8_precio_5.Size = New System.Drawing.Size(63, 21)
        Me.gr8_precio_5.TabIndex = 82
        Me.gr8_precio_5.Text = "0,00"
        Me.gr8_precio_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr8_precio_5.Visible = False
        '
        'gr8_precio_4
        '
        Me.gr8_precio_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_precio_4.Location = New System.Drawing.Point(189, 134)
        Me.gr8_precio_4.Name = "gr8_precio_4"
        Me.gr8_precio_4.Size = New System.Drawing.Size(63, 21)
        Me.gr8_precio_4.TabIndex = 80
        Me.gr8_precio_4.Text = "0,00"
        Me.gr8_precio_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr8_precio_4.Visible = False
        '
        'gr8_precio_3
        '
        Me.gr8_precio_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_precio_3.Location = New System.Drawing.Point(189, 108)
        Me.gr8_precio_3.Name = "gr8_precio_3"
        Me.gr8_precio_3.Size = New System.Drawing.Size(63, 21)
        Me.gr8_precio_3.TabIndex = 78
        Me.gr8_precio_3.Text = "0,00"
        Me.gr8_precio_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr8_precio_3.Visible = False
        '
        'gr8_precio_2
        '
        Me.gr8_precio_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_precio_2.Location = New System.Drawing.Point(189, 82)
        Me.gr8_precio_2.Name = "gr8_precio_2"
        Me.gr8_precio_2.Size = New System.Drawing.Size(63, 21)
        Me.gr8_precio_2.TabIndex = 76
        Me.gr8_precio_2.Text = "0,00"
        Me.gr8_precio_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr8_precio_2.Visible = False
        '
        'gr8_precio_1
        '
        Me.gr8_precio_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_precio_1.Location = New System.Drawing.Point(189, 56)
        Me.gr8_precio_1.Name = "gr8_precio_1"
        Me.gr8_precio_1.Size = New System.Drawing.Size(63, 21)
        Me.gr8_precio_1.TabIndex = 74
        Me.gr8_precio_1.Text = "0,00"
        Me.gr8_precio_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr8_precio_1.Visible = False
        '
        'gr8_art10
        '
        Me.gr8_art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_art10.Location = New System.Drawing.Point(4, 290)
        Me.gr8_art10.Name = "gr8_art10"
        Me.gr8_art10.Size = New System.Drawing.Size(195, 19)
        Me.gr8_art10.TabIndex = 91
        Me.gr8_art10.Text = "Nombre de Articulo uno"
        Me.gr8_art10.Visible = False
        '
        'gr8_art9
        '
        Me.gr8_art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_art9.Location = New System.Drawing.Point(4, 264)
        Me.gr8_art9.Name = "gr8_art9"
        Me.gr8_art9.Size = New System.Drawing.Size(195, 19)
        Me.gr8_art9.TabIndex = 89
        Me.gr8_art9.Text = "Nombre de Articulo uno"
        Me.gr8_art9.Visible = False
        '
        'gr8_art8
        '
        Me.gr8_art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_art8.Location = New System.Drawing.Point(4, 238)
        Me.gr8_art8.Name = "gr8_art8"
        Me.gr8_art8.Size = New System.Drawing.Size(195, 19)
        Me.gr8_art8.TabIndex = 87
        Me.gr8_art8.Text = "Nombre de Articulo uno"
        Me.gr8_art8.Visible = False
        '
        'gr8_art7
        '
        Me.gr8_art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_art7.Location = New System.Drawing.Point(4, 212)
        Me.gr8_art7.Name = "gr8_art7"
        Me.gr8_art7.Size = New System.Drawing.Size(195, 19)
        Me.gr8_art7.TabIndex = 85
        Me.gr8_art7.Text = "Nombre de Articulo uno"
        Me.gr8_art7.Visible = False
        '
        'gr8_art6
        '
        Me.gr8_art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_art6.Location = New System.Drawing.Point(4, 186)
        Me.gr8_art6.Name = "gr8_art6"
        Me.gr8_art6.Size = New System.Drawing.Size(195, 19)
        Me.gr8_art6.TabIndex = 83
        Me.gr8_art6.Text = "Nombre de Articulo uno"
        Me.gr8_art6.Visible = False
        '
        'gr8_art5
        '
        Me.gr8_art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_art5.Location = New System.Drawing.Point(4, 160)
        Me.gr8_art5.Name = "gr8_art5"
        Me.gr8_art5.Size = New System.Drawing.Size(195, 19)
        Me.gr8_art5.TabIndex = 81
        Me.gr8_art5.Text = "Nombre de Articulo uno"
        Me.gr8_art5.Visible = False
        '
        'gr8_art4
        '
        Me.gr8_art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_art4.Location = New System.Drawing.Point(4, 134)
        Me.gr8_art4.Name = "gr8_art4"
        Me.gr8_art4.Size = New System.Drawing.Size(195, 19)
        Me.gr8_art4.TabIndex = 79
        Me.gr8_art4.Text = "Nombre de Articulo uno"
        Me.gr8_art4.Visible = False
        '
        'gr8_art3
        '
        Me.gr8_art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_art3.Location = New System.Drawing.Point(4, 108)
        Me.gr8_art3.Name = "gr8_art3"
        Me.gr8_art3.Size = New System.Drawing.Size(195, 19)
        Me.gr8_art3.TabIndex = 77
        Me.gr8_art3.Text = "Nombre de Articulo uno"
        Me.gr8_art3.Visible = False
        '
        'gr8_art2
        '
        Me.gr8_art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_art2.Location = New System.Drawing.Point(4, 82)
        Me.gr8_art2.Name = "gr8_art2"
        Me.gr8_art2.Size = New System.Drawing.Size(195, 19)
        Me.gr8_art2.TabIndex = 75
        Me.gr8_art2.Text = "Nombre de Articulo uno"
        Me.gr8_art2.Visible = False
        '
        'gr8_art1
        '
        Me.gr8_art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr8_art1.Location = New System.Drawing.Point(4, 56)
        Me.gr8_art1.Name = "gr8_art1"
        Me.gr8_art1.Size = New System.Drawing.Size(195, 19)
        Me.gr8_art1.TabIndex = 73
        Me.gr8_art1.Text = "Nombre de Articulo uno"
        Me.gr8_art1.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.gr7_imp_sumar)
        Me.Panel6.Controls.Add(Me.gr7_desc)
        Me.Panel6.Controls.Add(Me.gr7_id_10)
        Me.Panel6.Controls.Add(Me.gr7_id_9)
        Me.Panel6.Controls.Add(Me.gr7_id_8)
        Me.Panel6.Controls.Add(Me.gr7_id_7)
        Me.Panel6.Controls.Add(Me.gr7_id_6)
        Me.Panel6.Controls.Add(Me.gr7_id_5)
        Me.Panel6.Controls.Add(Me.gr7_id_4)
        Me.Panel6.Controls.Add(Me.gr7_id_3)
        Me.Panel6.Controls.Add(Me.gr7_id_2)
        Me.Panel6.Controls.Add(Me.gr7_id_1)
        Me.Panel6.Controls.Add(Me.gr7_imagen)
        Me.Panel6.Controls.Add(Me.gr7_precio_10)
        Me.Panel6.Controls.Add(Me.gr7_precio_9)
        Me.Panel6.Controls.Add(Me.gr7_precio_8)
        Me.Panel6.Controls.Add(Me.gr7_precio_7)
        Me.Panel6.Controls.Add(Me.gr7_precio_6)
        Me.Panel6.Controls.Add(Me.gr7_precio_5)
        Me.Panel6.Controls.Add(Me.gr7_precio_4)
        Me.Panel6.Controls.Add(Me.gr7_precio_3)
        Me.Panel6.Controls.Add(Me.gr7_precio_2)
        Me.Panel6.Controls.Add(Me.gr7_precio_1)
        Me.Panel6.Controls.Add(Me.gr7_art10)
        Me.Panel6.Controls.Add(Me.gr7_art9)
        Me.Panel6.Controls.Add(Me.gr7_art8)
        Me.Panel6.Controls.Add(Me.gr7_art7)
        Me.Panel6.Controls.Add(Me.gr7_art6)
        Me.Panel6.Controls.Add(Me.gr7_art5)
        Me.Panel6.Controls.Add(Me.gr7_art4)
        Me.Panel6.Controls.Add(Me.gr7_art3)
        Me.Panel6.Controls.Add(Me.gr7_art2)
        Me.Panel6.Controls.Add(Me.gr7_art1)
        Me.Panel6.Location = New System.Drawing.Point(512, 424)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(256, 319)
        Me.Panel6.TabIndex = 6
        '
        'gr7_imp_sumar
        '
        Me.gr7_imp_sumar.AutoSize = True
        Me.gr7_imp_sumar.Location = New System.Drawing.Point(237, 31)
        Me.gr7_imp_sumar.Name = "gr7_imp_sumar"
        Me.gr7_imp_sumar.Size = New System.Drawing.Size(13, 13)
        Me.gr7_imp_sumar.TabIndex = 104
        Me.gr7_imp_sumar.Text = "2"
        Me.gr7_imp_sumar.Visible = False
        '
        'gr7_desc
        '
        Me.gr7_desc.BackColor = System.Drawing.Color.Transparent
        Me.gr7_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_desc.ForeColor = System.Drawing.Color.Black
        Me.gr7_desc.Location = New System.Drawing.Point(3, 8)
        Me.gr7_desc.Name = "gr7_desc"
        Me.gr7_desc.Size = New System.Drawing.Size(247, 36)
        Me.gr7_desc.TabIndex = 103
        Me.gr7_desc.Text = "Label2"
        Me.gr7_desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gr7_id_10
        '
        Me.gr7_id_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_id_10.ForeColor = System.Drawing.Color.Red
        Me.gr7_id_10.Location = New System.Drawing.Point(163, 290)
        Me.gr7_id_10.Name = "gr7_id_10"
        Me.gr7_id_10.Size = New System.Drawing.Size(36, 19)
        Me.gr7_id_10.TabIndex = 102
        Me.gr7_id_10.Text = "Nombre de Articulo uno"
        Me.gr7_id_10.Visible = False
        '
        'gr7_id_9
        '
        Me.gr7_id_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_id_9.ForeColor = System.Drawing.Color.Red
        Me.gr7_id_9.Location = New System.Drawing.Point(163, 264)
        Me.gr7_id_9.Name = "gr7_id_9"
        Me.gr7_id_9.Size = New System.Drawing.Size(36, 19)
        Me.gr7_id_9.TabIndex = 101
        Me.gr7_id_9.Text = "Nombre de Articulo uno"
        Me.gr7_id_9.Visible = False
        '
        'gr7_id_8
        '
        Me.gr7_id_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_id_8.ForeColor = System.Drawing.Color.Red
        Me.gr7_id_8.Location = New System.Drawing.Point(163, 238)
        Me.gr7_id_8.Name = "gr7_id_8"
        Me.gr7_id_8.Size = New System.Drawing.Size(36, 19)
        Me.gr7_id_8.TabIndex = 100
        Me.gr7_id_8.Text = "Nombre de Articulo uno"
        Me.gr7_id_8.Visible = False
        '
        'gr7_id_7
        '
        Me.gr7_id_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_id_7.ForeColor = System.Drawing.Color.Red
        Me.gr7_id_7.Location = New System.Drawing.Point(163, 212)
        Me.gr7_id_7.Name = "gr7_id_7"
        Me.gr7_id_7.Size = New System.Drawing.Size(36, 19)
        Me.gr7_id_7.TabIndex = 99
        Me.gr7_id_7.Text = "Nombre de Articulo uno"
        Me.gr7_id_7.Visible = False
        '
        'gr7_id_6
        '
        Me.gr7_id_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_id_6.ForeColor = System.Drawing.Color.Red
        Me.gr7_id_6.Location = New System.Drawing.Point(163, 186)
        Me.gr7_id_6.Name = "gr7_id_6"
        Me.gr7_id_6.Size = New System.Drawing.Size(36, 19)
        Me.gr7_id_6.TabIndex = 98
        Me.gr7_id_6.Text = "Nombre de Articulo uno"
        Me.gr7_id_6.Visible = False
        '
        'gr7_id_5
        '
        Me.gr7_id_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_id_5.ForeColor = System.Drawing.Color.Red
        Me.gr7_id_5.Location = New System.Drawing.Point(163, 160)
        Me.gr7_id_5.Name = "gr7_id_5"
        Me.gr7_id_5.Size = New System.Drawing.Size(36, 19)
        Me.gr7_id_5.TabIndex = 97
        Me.gr7_id_5.Text = "Nombre de Articulo uno"
        Me.gr7_id_5.Visible = False
        '
        'gr7_id_4
        '
        Me.gr7_id_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_id_4.ForeColor = System.Drawing.Color.Red
        Me.gr7_id_4.Location = New System.Drawing.Point(163, 134)
        Me.gr7_id_4.Name = "gr7_id_4"
        Me.gr7_id_4.Size = New System.Drawing.Size(36, 19)
        Me.gr7_id_4.TabIndex = 96
        Me.gr7_id_4.Text = "Nombre de Articulo uno"
        Me.gr7_id_4.Visible = False
        '
        'gr7_id_3
        '
        Me.gr7_id_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_id_3.ForeColor = System.Drawing.Color.Red
        Me.gr7_id_3.Location = New System.Drawing.Point(163, 108)
        Me.gr7_id_3.Name = "gr7_id_3"
        Me.gr7_id_3.Size = New System.Drawing.Size(36, 19)
        Me.gr7_id_3.TabIndex = 95
        Me.gr7_id_3.Text = "Nombre de Articulo uno"
        Me.gr7_id_3.Visible = False
        '
        'gr7_id_2
        '
        Me.gr7_id_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_id_2.ForeColor = System.Drawing.Color.Red
        Me.gr7_id_2.Location = New System.Drawing.Point(163, 82)
        Me.gr7_id_2.Name = "gr7_id_2"
        Me.gr7_id_2.Size = New System.Drawing.Size(36, 19)
        Me.gr7_id_2.TabIndex = 94
        Me.gr7_id_2.Text = "Nombre de Articulo uno"
        Me.gr7_id_2.Visible = False
        '
        'gr7_id_1
        '
        Me.gr7_id_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_id_1.ForeColor = System.Drawing.Color.Red
        Me.gr7_id_1.Location = New System.Drawing.Point(163, 56)
        Me.gr7_id_1.Name = "gr7_id_1"
        Me.gr7_id_1.Size = New System.Drawing.Size(36, 19)
        Me.gr7_id_1.TabIndex = 93
        Me.gr7_id_1.Text = "Nombre de Articulo uno"
        Me.gr7_id_1.Visible = False
        '
        'gr7_imagen
        '
        Me.gr7_imagen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.gr7_imagen.Location = New System.Drawing.Point(2, 2)
        Me.gr7_imagen.Name = "gr7_imagen"
        Me.gr7_imagen.Size = New System.Drawing.Size(252, 49)
        Me.gr7_imagen.TabIndex = 72
        Me.gr7_imagen.TabStop = False
        '
        'gr7_precio_10
        '
        Me.gr7_precio_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_precio_10.Location = New System.Drawing.Point(189, 290)
        Me.gr7_precio_10.Name = "gr7_precio_10"
        Me.gr7_precio_10.Size = New System.Drawing.Size(63, 21)
        Me.gr7_precio_10.TabIndex = 92
        Me.gr7_precio_10.Text = "0,00"
        Me.gr7_precio_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr7_precio_10.Visible = False
        '
        'gr7_precio_9
        '
        Me.gr7_precio_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_precio_9.Location = New System.Drawing.Point(189, 264)
        Me.gr7_precio_9.Name = "gr7_precio_9"
        Me.gr7_precio_9.Size = New System.Drawing.Size(63, 21)
        Me.gr7_precio_9.TabIndex = 90
        Me.gr7_precio_9.Text = "0,00"
        Me.gr7_precio_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr7_precio_9.Visible = False
        '
        'gr7_precio_8
        '
        Me.gr7_precio_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_precio_8.Location = New System.Drawing.Point(189, 238)
        Me.gr7_precio_8.Name = "gr7_precio_8"
        Me.gr7_precio_8.Size = New System.Drawing.Size(63, 21)
        Me.gr7_precio_8.TabIndex = 88
        Me.gr7_precio_8.Text = "0,00"
        Me.gr7_precio_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr7_precio_8.Visible = False
        '
        'gr7_precio_7
        '
        Me.gr7_precio_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_precio_7.Location = New System.Drawing.Point(189, 212)
        Me.gr7_precio_7.Name = "gr7_precio_7"
        Me.gr7_precio_7.Size = New System.Drawing.Size(63, 21)
        Me.gr7_precio_7.TabIndex = 86
        Me.gr7_precio_7.Text = "0,00"
        Me.gr7_precio_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr7_precio_7.Visible = False
        '
        'gr7_precio_6
        '
        Me.gr7_precio_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_precio_6.Location = New System.Drawing.Point(189, 186)
        Me.gr7_precio_6.Name = "gr7_precio_6"
        Me.gr7_precio_6.Size = New System.Drawing.Size(63, 21)
        Me.gr7_precio_6.TabIndex = 84
        Me.gr7_precio_6.Text = "0,00"
        Me.gr7_precio_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr7_precio_6.Visible = False
        '
        'gr7_precio_5
        '
        Me.gr7_precio_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_precio_5.Location = New System.Drawing.Point(189, 160)
        Me.gr7_precio_5.Name = "gr7_precio_5"
        Me.gr7_precio_5.Size = New System.Drawing.Size(63, 21)
        Me.gr7_precio_5.TabIndex = 82
        Me.gr7_precio_5.Text = "0,00"
        Me.gr7_precio_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr7_precio_5.Visible = False
        '
        'gr7_precio_4
        '
        Me.gr7_precio_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_precio_4.Location = New System.Drawing.Point(189, 134)
        Me.gr7_precio_4.Name = "gr7_precio_4"
        Me.gr7_precio_4.Size = New System.Drawing.Size(63, 21)
        Me.gr7_precio_4.TabIndex = 80
        Me.gr7_precio_4.Text = "0,00"
        Me.gr7_precio_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr7_precio_4.Visible = False
        '
        'gr7_precio_3
        '
        Me.gr7_precio_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_precio_3.Location = New System.Drawing.Point(189, 108)
        Me.gr7_precio_3.Name = "gr7_precio_3"
        Me.gr7_precio_3.Size = New System.Drawing.Size(63, 21)
        Me.gr7_precio_3.TabIndex = 78
        Me.gr7_precio_3.Text = "0,00"
        Me.gr7_precio_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr7_precio_3.Visible = False
        '
        'gr7_precio_2
        '
        Me.gr7_precio_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_precio_2.Location = New System.Drawing.Point(189, 82)
        Me.gr7_precio_2.Name = "gr7_precio_2"
        Me.gr7_precio_2.Size = New System.Drawing.Size(63, 21)
        Me.gr7_precio_2.TabIndex = 76
        Me.gr7_precio_2.Text = "0,00"
        Me.gr7_precio_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr7_precio_2.Visible = False
        '
        'gr7_precio_1
        '
        Me.gr7_precio_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_precio_1.Location = New System.Drawing.Point(189, 56)
        Me.gr7_precio_1.Name = "gr7_precio_1"
        Me.gr7_precio_1.Size = New System.Drawing.Size(63, 21)
        Me.gr7_precio_1.TabIndex = 74
        Me.gr7_precio_1.Text = "0,00"
        Me.gr7_precio_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr7_precio_1.Visible = False
        '
        'gr7_art10
        '
        Me.gr7_art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_art10.Location = New System.Drawing.Point(4, 290)
        Me.gr7_art10.Name = "gr7_art10"
        Me.gr7_art10.Size = New System.Drawing.Size(195, 19)
        Me.gr7_art10.TabIndex = 91
        Me.gr7_art10.Text = "Nombre de Articulo uno"
        Me.gr7_art10.Visible = False
        '
        'gr7_art9
        '
        Me.gr7_art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_art9.Location = New System.Drawing.Point(4, 264)
        Me.gr7_art9.Name = "gr7_art9"
        Me.gr7_art9.Size = New System.Drawing.Size(195, 19)
        Me.gr7_art9.TabIndex = 89
        Me.gr7_art9.Text = "Nombre de Articulo uno"
        Me.gr7_art9.Visible = False
        '
        'gr7_art8
        '
        Me.gr7_art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_art8.Location = New System.Drawing.Point(4, 238)
        Me.gr7_art8.Name = "gr7_art8"
        Me.gr7_art8.Size = New System.Drawing.Size(195, 19)
        Me.gr7_art8.TabIndex = 87
        Me.gr7_art8.Text = "Nombre de Articulo uno"
        Me.gr7_art8.Visible = False
        '
        'gr7_art7
        '
        Me.gr7_art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_art7.Location = New System.Drawing.Point(4, 212)
        Me.gr7_art7.Name = "gr7_art7"
        Me.gr7_art7.Size = New System.Drawing.Size(195, 19)
        Me.gr7_art7.TabIndex = 85
        Me.gr7_art7.Text = "Nombre de Articulo uno"
        Me.gr7_art7.Visible = False
        '
        'gr7_art6
        '
        Me.gr7_art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_art6.Location = New System.Drawing.Point(4, 186)
        Me.gr7_art6.Name = "gr7_art6"
        Me.gr7_art6.Size = New System.Drawing.Size(195, 19)
        Me.gr7_art6.TabIndex = 83
        Me.gr7_art6.Text = "Nombre de Articulo uno"
        Me.gr7_art6.Visible = False
        '
        'gr7_art5
        '
        Me.gr7_art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_art5.Location = New System.Drawing.Point(4, 160)
        Me.gr7_art5.Name = "gr7_art5"
        Me.gr7_art5.Size = New System.Drawing.Size(195, 19)
        Me.gr7_art5.TabIndex = 81
        Me.gr7_art5.Text = "Nombre de Articulo uno"
        Me.gr7_art5.Visible = False
        '
        'gr7_art4
        '
        Me.gr7_art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_art4.Location = New System.Drawing.Point(4, 134)
        Me.gr7_art4.Name = "gr7_art4"
        Me.gr7_art4.Size = New System.Drawing.Size(195, 19)
        Me.gr7_art4.TabIndex = 79
        Me.gr7_art4.Text = "Nombre de Articulo uno"
        Me.gr7_art4.Visible = False
        '
        'gr7_art3
        '
        Me.gr7_art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_art3.Location = New System.Drawing.Point(4, 108)
        Me.gr7_art3.Name = "gr7_art3"
        Me.gr7_art3.Size = New System.Drawing.Size(195, 19)
        Me.gr7_art3.TabIndex = 77
        Me.gr7_art3.Text = "Nombre de Articulo uno"
        Me.gr7_art3.Visible = False
        '
        'gr7_art2
        '
        Me.gr7_art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_art2.Location = New System.Drawing.Point(4, 82)
        Me.gr7_art2.Name = "gr7_art2"
        Me.gr7_art2.Size = New System.Drawing.Size(195, 19)
        Me.gr7_art2.TabIndex = 75
        Me.gr7_art2.Text = "Nombre de Articulo uno"
        Me.gr7_art2.Visible = False
        '
        'gr7_art1
        '
        Me.gr7_art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr7_art1.Location = New System.Drawing.Point(4, 56)
        Me.gr7_art1.Name = "gr7_art1"
        Me.gr7_art1.Size = New System.Drawing.Size(195, 19)
        Me.gr7_art1.TabIndex = 73
        Me.gr7_art1.Text = "Nombre de Articulo uno"
        Me.gr7_art1.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.gr5_imp_sumar)
        Me.Panel8.Controls.Add(Me.gr5_desc)
        Me.Panel8.Controls.Add(Me.gr5_id_10)
        Me.Panel8.Controls.Add(Me.gr5_id_9)
        Me.Panel8.Controls.Add(Me.gr5_id_8)
        Me.Panel8.Controls.Add(Me.gr5_id_7)
        Me.Panel8.Controls.Add(Me.gr5_id_6)
        Me.Panel8.Controls.Add(Me.gr5_id_5)
        Me.Panel8.Controls.Add(Me.gr5_id_4)
        Me.Panel8.Controls.Add(Me.gr5_id_3)
        Me.Panel8.Controls.Add(Me.gr5_id_2)
        Me.Panel8.Controls.Add(Me.gr5_id_1)
        Me.Panel8.Controls.Add(Me.gr5_imagen)
        Me.Panel8.Controls.Add(Me.gr5_precio_10)
        Me.Panel8.Controls.Add(Me.gr5_precio_9)
        Me.Panel8.Controls.Add(Me.gr5_precio_8)
        Me.Panel8.Controls.Add(Me.gr5_precio_7)
        Me.Panel8.Controls.Add(Me.gr5_precio_6)
        Me.Panel8.Controls.Add(Me.gr5_precio_5)
        Me.Panel8.Controls.Add(Me.gr5_precio_4)
        Me.Panel8.Controls.Add(Me.gr5_precio_3)
        Me.Panel8.Controls.Add(Me.gr5_precio_2)
        Me.Panel8.Controls.Add(Me.gr5_precio_1)
        Me.Panel8.Controls.Add(Me.gr5_art10)
        Me.Panel8.Controls.Add(Me.gr5_art9)
        Me.Panel8.Controls.Add(Me.gr5_art8)
        Me.Panel8.Controls.Add(Me.gr5_art7)
        Me.Panel8.Controls.Add(Me.gr5_art6)
        Me.Panel8.Controls.Add(Me.gr5_art5)
        Me.Panel8.Controls.Add(Me.gr5_art4)
        Me.Panel8.Controls.Add(Me.gr5_art3)
        Me.Panel8.Controls.Add(Me.gr5_art2)
        Me.Panel8.Controls.Add(Me.gr5_art1)
        Me.Panel8.Location = New System.Drawing.Point(0, 424)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(256, 319)
        Me.Panel8.TabIndex = 4
        '
        'gr5_imp_sumar
        '
        Me.gr5_imp_sumar.AutoSize = True
        Me.gr5_imp_sumar.Location = New System.Drawing.Point(236, 30)
        Me.gr5_imp_sumar.Name = "gr5_imp_sumar"
        Me.gr5_imp_sumar.Size = New System.Drawing.Size(13, 13)
        Me.gr5_imp_sumar.TabIndex = 104
        Me.gr5_imp_sumar.Text = "2"
        Me.gr5_imp_sumar.Visible = False
        '
        'gr5_desc
        '
        Me.gr5_desc.BackColor = System.Drawing.Color.Transparent
        Me.gr5_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_desc.ForeColor = System.Drawing.Color.Black
        Me.gr5_desc.Location = New System.Drawing.Point(2, 7)
        Me.gr5_desc.Name = "gr5_desc"
        Me.gr5_desc.Size = New System.Drawing.Size(247, 36)
        Me.gr5_desc.TabIndex = 103
        Me.gr5_desc.Text = "Label2"
        Me.gr5_desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gr5_id_10
        '
        Me.gr5_id_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_id_10.ForeColor = System.Drawing.Color.Red
        Me.gr5_id_10.Location = New System.Drawing.Point(162, 289)
        Me.gr5_id_10.Name = "gr5_id_10"
        Me.gr5_id_10.Size = New System.Drawing.Size(36, 19)
        Me.gr5_id_10.TabIndex = 102
        Me.gr5_id_10.Text = "Nombre de Articulo uno"
        Me.gr5_id_10.Visible = False
        '
        'gr5_id_9
        '
        Me.gr5_id_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_id_9.ForeColor = System.Drawing.Color.Red
        Me.gr5_id_9.Location = New System.Drawing.Point(162, 263)
        Me.gr5_id_9.Name = "gr5_id_9"
        Me.gr5_id_9.Size = New System.Drawing.Size(36, 19)
        Me.gr5_id_9.TabIndex = 101
        Me.gr5_id_9.Text = "Nombre de Articulo uno"
        Me.gr5_id_9.Visible = False
        '
        'gr5_id_8
        '
        Me.gr5_id_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_id_8.ForeColor = System.Drawing.Color.Red
        Me.gr5_id_8.Location = New System.Drawing.Point(162, 237)
        Me.gr5_id_8.Name = "gr5_id_8"
        Me.gr5_id_8.Size = New System.Drawing.Size(36, 19)
        Me.gr5_id_8.TabIndex = 100
        Me.gr5_id_8.Text = "Nombre de Articulo uno"
        Me.gr5_id_8.Visible = False
        '
        'gr5_id_7
        '
        Me.gr5_id_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_id_7.ForeColor = System.Drawing.Color.Red
        Me.gr5_id_7.Location = New System.Drawing.Point(162, 211)
        Me.gr5_id_7.Name = "gr5_id_7"
        Me.gr5_id_7.Size = New System.Drawing.Size(36, 19)
        Me.gr5_id_7.TabIndex = 99
        Me.gr5_id_7.Text = "Nombre de Articulo uno"
        Me.gr5_id_7.Visible = False
        '
        'gr5_id_6
        '
        Me.gr5_id_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_id_6.ForeColor = System.Drawing.Color.Red
        Me.gr5_id_6.Location = New System.Drawing.Point(162, 185)
        Me.gr5_id_6.Name = "gr5_id_6"
        Me.gr5_id_6.Size = New System.Drawing.Size(36, 19)
        Me.gr5_id_6.TabIndex = 98
        Me.gr5_id_6.Text = "Nombre de Articulo uno"
        Me.gr5_id_6.Visible = False
        '
        'gr5_id_5
        '
        Me.gr5_id_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_id_5.ForeColor = System.Drawing.Color.Red
        Me.gr5_id_5.Location = New System.Drawing.Point(162, 159)
        Me.gr5_id_5.Name = "gr5_id_5"
        Me.gr5_id_5.Size = New System.Drawing.Size(36, 19)
        Me.gr5_id_5.TabIndex = 97
        Me.gr5_id_5.Text = "Nombre de Articulo uno"
        Me.gr5_id_5.Visible = False
        '
        'gr5_id_4
        '
        Me.gr5_id_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_id_4.ForeColor = System.Drawing.Color.Red
        Me.gr5_id_4.Location = New System.Drawing.Point(162, 133)
        Me.gr5_id_4.Name = "gr5_id_4"
        Me.gr5_id_4.Size = New System.Drawing.Size(36, 19)
        Me.gr5_id_4.TabIndex = 96
        Me.gr5_id_4.Text = "Nombre de Articulo uno"
        Me.gr5_id_4.Visible = False
        '
        'gr5_id_3
        '
        Me.gr5_id_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_id_3.ForeColor = System.Drawing.Color.Red
        Me.gr5_id_3.Location = New System.Drawing.Point(162, 107)
        Me.gr5_id_3.Name = "gr5_id_3"
        Me.gr5_id_3.Size = New System.Drawing.Size(36, 19)
        Me.gr5_id_3.TabIndex = 95
        Me.gr5_id_3.Text = "Nombre de Articulo uno"
        Me.gr5_id_3.Visible = False
        '
        'gr5_id_2
        '
        Me.gr5_id_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_id_2.ForeColor = System.Drawing.Color.Red
        Me.gr5_id_2.Location = New System.Drawing.Point(162, 81)
        Me.gr5_id_2.Name = "gr5_id_2"
        Me.gr5_id_2.Size = New System.Drawing.Size(36, 19)
        Me.gr5_id_2.TabIndex = 94
        Me.gr5_id_2.Text = "Nombre de Articulo uno"
        Me.gr5_id_2.Visible = False
        '
        'gr5_id_1
        '
        Me.gr5_id_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_id_1.ForeColor = System.Drawing.Color.Red
        Me.gr5_id_1.Location = New System.Drawing.Point(162, 55)
        Me.gr5_id_1.Name = "gr5_id_1"
        Me.gr5_id_1.Size = New System.Drawing.Size(36, 19)
        Me.gr5_id_1.TabIndex = 93
        Me.gr5_id_1.Text = "Nombre de Articulo uno"
        Me.gr5_id_1.Visible = False
        '
        'gr5_imagen
        '
        Me.gr5_imagen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.gr5_imagen.Location = New System.Drawing.Point(1, 1)
        Me.gr5_imagen.Name = "gr5_imagen"
        Me.gr5_imagen.Size = New System.Drawing.Size(252, 49)
        Me.gr5_imagen.TabIndex = 72
        Me.gr5_imagen.TabStop = False
        '
        'gr5_precio_10
        '
        Me.gr5_precio_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_precio_10.Location = New System.Drawing.Point(188, 289)
        Me.gr5_precio_10.Name = "gr5_precio_10"
        Me.gr5_precio_10.Size = New System.Drawing.Size(63, 21)
        Me.gr5_precio_10.TabIndex = 92
        Me.gr5_precio_10.Text = "0,00"
        Me.gr5_precio_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr5_precio_10.Visible = False
        '
        'gr5_precio_9
        '
        Me.gr5_precio_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_precio_9.Location = New System.Drawing.Point(188, 263)
        Me.gr5_precio_9.Name = "gr5_precio_9"
        Me.gr5_precio_9.Size = New System.Drawing.Size(63, 21)
        Me.gr5_precio_9.TabIndex = 90
        Me.gr5_precio_9.Text = "0,00"
        Me.gr5_precio_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr5_precio_9.Visible = False
        '
        'gr5_precio_8
        '
        Me.gr5_precio_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_precio_8.Location = New System.Drawing.Point(188, 237)
        Me.gr5_precio_8.Name = "gr5_precio_8"
        Me.gr5_precio_8.Size = New System.Drawing.Size(63, 21)
        Me.gr5_precio_8.TabIndex = 88
        Me.gr5_precio_8.Text = "0,00"
        Me.gr5_precio_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr5_precio_8.Visible = False
        '
        'gr5_precio_7
        '
        Me.gr5_precio_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_precio_7.Location = New System.Drawing.Point(188, 211)
        Me.gr5_precio_7.Name = "gr5_precio_7"
        Me.gr5_precio_7.Size = New System.Drawing.Size(63, 21)
        Me.gr5_precio_7.TabIndex = 86
        Me.gr5_precio_7.Text = "0,00"
        Me.gr5_precio_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr5_precio_7.Visible = False
        '
        'gr5_precio_6
        '
        Me.gr5_precio_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_precio_6.Location = New System.Drawing.Point(188, 185)
        Me.gr5_precio_6.Name = "gr5_precio_6"
        Me.gr5_precio_6.Size = New System.Drawing.Size(63, 21)
        Me.gr5_precio_6.TabIndex = 84
        Me.gr5_precio_6.Text = "0,00"
        Me.gr5_precio_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr5_precio_6.Visible = False
        '
        'gr5_precio_5
        '
        Me.gr5_precio_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_precio_5.Location = New System.Drawing.Point(188, 159)
        Me.gr5_precio_5.Name = "gr5_precio_5"
        Me.gr5_precio_5.Size = New System.Drawing.Size(63, 21)
        Me.gr5_precio_5.TabIndex = 82
        Me.gr5_precio_5.Text = "0,00"
        Me.gr5_precio_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr5_precio_5.Visible = False
        '
        'gr5_precio_4
        '
        Me.gr5_precio_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_precio_4.Location = New System.Drawing.Point(188, 133)
        Me.gr5_precio_4.Name = "gr5_precio_4"
        Me.gr5_precio_4.Size = New System.Drawing.Size(63, 21)
        Me.gr5_precio_4.TabIndex = 80
        Me.gr5_precio_4.Text = "0,00"
        Me.gr5_precio_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr5_precio_4.Visible = False
        '
        'gr5_precio_3
        '
        Me.gr5_precio_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_precio_3.Location = New System.Drawing.Point(188, 107)
        Me.gr5_precio_3.Name = "gr5_precio_3"
        Me.gr5_precio_3.Size = New System.Drawing.Size(63, 21)
        Me.gr5_precio_3.TabIndex = 78
        Me.gr5_precio_3.Text = "0,00"
        Me.gr5_precio_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr5_precio_3.Visible = False
        '
        'gr5_precio_2
        '
        Me.gr5_precio_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_precio_2.Location = New System.Drawing.Point(188, 81)
        Me.gr5_precio_2.Name = "gr5_precio_2"
        Me.gr5_precio_2.Size = New System.Drawing.Size(63, 21)
        Me.gr5_precio_2.TabIndex = 76
        Me.gr5_precio_2.Text = "0,00"
        Me.gr5_precio_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr5_precio_2.Visible = False
        '
        'gr5_precio_1
        '
        Me.gr5_precio_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_precio_1.Location = New System.Drawing.Point(188, 55)
        Me.gr5_precio_1.Name = "gr5_precio_1"
        Me.gr5_precio_1.Size = New System.Drawing.Size(63, 21)
        Me.gr5_precio_1.TabIndex = 74
        Me.gr5_precio_1.Text = "0,00"
        Me.gr5_precio_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr5_precio_1.Visible = False
        '
        'gr5_art10
        '
        Me.gr5_art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_art10.Location = New System.Drawing.Point(3, 289)
        Me.gr5_art10.Name = "gr5_art10"
        Me.gr5_art10.Size = New System.Drawing.Size(195, 19)
        Me.gr5_art10.TabIndex = 91
        Me.gr5_art10.Text = "Nombre de Articulo uno"
        Me.gr5_art10.Visible = False
        '
        'gr5_art9
        '
        Me.gr5_art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_art9.Location = New System.Drawing.Point(3, 263)
        Me.gr5_art9.Name = "gr5_art9"
        Me.gr5_art9.Size = New System.Drawing.Size(195, 19)
        Me.gr5_art9.TabIndex = 89
        Me.gr5_art9.Text = "Nombre de Articulo uno"
        Me.gr5_art9.Visible = False
        '
        'gr5_art8
        '
        Me.gr5_art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_art8.Location = New System.Drawing.Point(3, 237)
        Me.gr5_art8.Name = "gr5_art8"
        Me.gr5_art8.Size = New System.Drawing.Size(195, 19)
        Me.gr5_art8.TabIndex = 87
        Me.gr5_art8.Text = "Nombre de Articulo uno"
        Me.gr5_art8.Visible = False
        '
        'gr5_art7
        '
        Me.gr5_art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_art7.Location = New System.Drawing.Point(3, 211)
        Me.gr5_art7.Name = "gr5_art7"
        Me.gr5_art7.Size = New System.Drawing.Size(195, 19)
        Me.gr5_art7.TabIndex = 85
        Me.gr5_art7.Text = "Nombre de Articulo uno"
        Me.gr5_art7.Visible = False
        '
        'gr5_art6
        '
        Me.gr5_art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_art6.Location = New System.Drawing.Point(3, 185)
        Me.gr5_art6.Name = "gr5_art6"
        Me.gr5_art6.Size = New System.Drawing.Size(195, 19)
        Me.gr5_art6.TabIndex = 83
        Me.gr5_art6.Text = "Nombre de Articulo uno"
        Me.gr5_art6.Visible = False
        '
        'gr5_art5
        '
        Me.gr5_art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_art5.Location = New System.Drawing.Point(3, 159)
        Me.gr5_art5.Name = "gr5_art5"
        Me.gr5_art5.Size = New System.Drawing.Size(195, 19)
        Me.gr5_art5.TabIndex = 81
        Me.gr5_art5.Text = "Nombre de Articulo uno"
        Me.gr5_art5.Visible = False
        '
        'gr5_art4
        '
        Me.gr5_art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_art4.Location = New System.Drawing.Point(3, 133)
        Me.gr5_art4.Name = "gr5_art4"
        Me.gr5_art4.Size = New System.Drawing.Size(195, 19)
        Me.gr5_art4.TabIndex = 79
        Me.gr5_art4.Text = "Nombre de Articulo uno"
        Me.gr5_art4.Visible = False
        '
        'gr5_art3
        '
        Me.gr5_art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_art3.Location = New System.Drawing.Point(3, 107)
        Me.gr5_art3.Name = "gr5_art3"
        Me.gr5_art3.Size = New System.Drawing.Size(195, 19)
        Me.gr5_art3.TabIndex = 77
        Me.gr5_art3.Text = "Nombre de Articulo uno"
        Me.gr5_art3.Visible = False
        '
        'gr5_art2
        '
        Me.gr5_art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_art2.Location = New System.Drawing.Point(3, 81)
        Me.gr5_art2.Name = "gr5_art2"
        Me.gr5_art2.Size = New System.Drawing.Size(195, 19)
        Me.gr5_art2.TabIndex = 75
        Me.gr5_art2.Text = "Nombre de Articulo uno"
        Me.gr5_art2.Visible = False
        '
        'gr5_art1
        '
        Me.gr5_art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr5_art1.Location = New System.Drawing.Point(3, 55)
        Me.gr5_art1.Name = "gr5_art1"
        Me.gr5_art1.Size = New System.Drawing.Size(195, 19)
        Me.gr5_art1.TabIndex = 73
        Me.gr5_art1.Text = "Nombre de Articulo uno"
        Me.gr5_art1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 767)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.White
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FECHA_HORA, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 746)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 22)
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'FECHA_HORA
        '
        Me.FECHA_HORA.BackColor = System.Drawing.Color.Transparent
        Me.FECHA_HORA.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.FECHA_HORA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECHA_HORA.Name = "FECHA_HORA"
        Me.FECHA_HORA.Size = New System.Drawing.Size(112, 17)
        Me.FECHA_HORA.Text = "Fecha y Hora Actual"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusLabel2.Text = "Velnenix Biometria © 2014"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Panel9)
        Me.Panel7.Location = New System.Drawing.Point(256, 424)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(256, 319)
        Me.Panel7.TabIndex = 5
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.gr6_imp_sumar)
        Me.Panel9.Controls.Add(Me.gr6_desc)
        Me.Panel9.Controls.Add(Me.gr6_id_10)
        Me.Panel9.Controls.Add(Me.gr6_id_9)
        Me.Panel9.Controls.Add(Me.gr6_id_8)
        Me.Panel9.Controls.Add(Me.gr6_id_7)
        Me.Panel9.Controls.Add(Me.gr6_id_6)
        Me.Panel9.Controls.Add(Me.gr6_id_5)
        Me.Panel9.Controls.Add(Me.gr6_id_4)
        Me.Panel9.Controls.Add(Me.gr6_id_3)
        Me.Panel9.Controls.Add(Me.gr6_id_2)
        Me.Panel9.Controls.Add(Me.gr6_id_1)
        Me.Panel9.Controls.Add(Me.gr6_imagen)
        Me.Panel9.Controls.Add(Me.gr6_precio_10)
        Me.Panel9.Controls.Add(Me.gr6_precio_9)
        Me.Panel9.Controls.Add(Me.gr6_precio_8)
        Me.Panel9.Controls.Add(Me.gr6_precio_7)
        Me.Panel9.Controls.Add(Me.gr6_precio_6)
        Me.Panel9.Controls.Add(Me.gr6_precio_5)
        Me.Panel9.Controls.Add(Me.gr6_precio_4)
        Me.Panel9.Controls.Add(Me.gr6_precio_3)
        Me.Panel9.Controls.Add(Me.gr6_precio_2)
        Me.Panel9.Controls.Add(Me.gr6_precio_1)
        Me.Panel9.Controls.Add(Me.gr6_art10)
        Me.Panel9.Controls.Add(Me.gr6_art9)
        Me.Panel9.Controls.Add(Me.gr6_art8)
        Me.Panel9.Controls.Add(Me.gr6_art7)
        Me.Panel9.Controls.Add(Me.gr6_art6)
        Me.Panel9.Controls.Add(Me.gr6_art5)
        Me.Panel9.Controls.Add(Me.gr6_art4)
        Me.Panel9.Controls.Add(Me.gr6_art3)
        Me.Panel9.Controls.Add(Me.gr6_art2)
        Me.Panel9.Controls.Add(Me.gr6_art1)
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(256, 319)
        Me.Panel9.TabIndex = 7
        '
        'gr6_imp_sumar
        '
        Me.gr6_imp_sumar.AutoSize = True
        Me.gr6_imp_sumar.Location = New System.Drawing.Point(239, 31)
        Me.gr6_imp_sumar.Name = "gr6_imp_sumar"
        Me.gr6_imp_sumar.Size = New System.Drawing.Size(13, 13)
        Me.gr6_imp_sumar.TabIndex = 104
        Me.gr6_imp_sumar.Text = "2"
        Me.gr6_imp_sumar.Visible = False
        '
        'gr6_desc
        '
        Me.gr6_desc.BackColor = System.Drawing.Color.Transparent
        Me.gr6_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_desc.ForeColor = System.Drawing.Color.Black
        Me.gr6_desc.Location = New System.Drawing.Point(3, 8)
        Me.gr6_desc.Name = "gr6_desc"
        Me.gr6_desc.Size = New System.Drawing.Size(247, 36)
        Me.gr6_desc.TabIndex = 103
        Me.gr6_desc.Text = "Label2"
        Me.gr6_desc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gr6_id_10
        '
        Me.gr6_id_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_id_10.ForeColor = System.Drawing.Color.Red
        Me.gr6_id_10.Location = New System.Drawing.Point(163, 290)
        Me.gr6_id_10.Name = "gr6_id_10"
        Me.gr6_id_10.Size = New System.Drawing.Size(36, 19)
        Me.gr6_id_10.TabIndex = 102
        Me.gr6_id_10.Text = "Nombre de Articulo uno"
        Me.gr6_id_10.Visible = False
        '
        'gr6_id_9
        '
        Me.gr6_id_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_id_9.ForeColor = System.Drawing.Color.Red
        Me.gr6_id_9.Location = New System.Drawing.Point(163, 264)
        Me.gr6_id_9.Name = "gr6_id_9"
        Me.gr6_id_9.Size = New System.Drawing.Size(36, 19)
        Me.gr6_id_9.TabIndex = 101
        Me.gr6_id_9.Text = "Nombre de Articulo uno"
        Me.gr6_id_9.Visible = False
        '
        'gr6_id_8
        '
        Me.gr6_id_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_id_8.ForeColor = System.Drawing.Color.Red
        Me.gr6_id_8.Location = New System.Drawing.Point(163, 238)
        Me.gr6_id_8.Name = "gr6_id_8"
        Me.gr6_id_8.Size = New System.Drawing.Size(36, 19)
        Me.gr6_id_8.TabIndex = 100
        Me.gr6_id_8.Text = "Nombre de Articulo uno"
        Me.gr6_id_8.Visible = False
        '
        'gr6_id_7
        '
        Me.gr6_id_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_id_7.ForeColor = System.Drawing.Color.Red
        Me.gr6_id_7.Location = New System.Drawing.Point(163, 212)
        Me.gr6_id_7.Name = "gr6_id_7"
        Me.gr6_id_7.Size = New System.Drawing.Size(36, 19)
        Me.gr6_id_7.TabIndex = 99
        Me.gr6_id_7.Text = "Nombre de Articulo uno"
        Me.gr6_id_7.Visible = False
        '
        'gr6_id_6
        '
        Me.gr6_id_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_id_6.ForeColor = System.Drawing.Color.Red
        Me.gr6_id_6.Location = New System.Drawing.Point(163, 186)
        Me.gr6_id_6.Name = "gr6_id_6"
        Me.gr6_id_6.Size = New System.Drawing.Size(36, 19)
        Me.gr6_id_6.TabIndex = 98
        Me.gr6_id_6.Text = "Nombre de Articulo uno"
        Me.gr6_id_6.Visible = False
        '
        'gr6_id_5
        '
        Me.gr6_id_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_id_5.ForeColor = System.Drawing.Color.Red
        Me.gr6_id_5.Location = New System.Drawing.Point(163, 160)
        Me.gr6_id_5.Name = "gr6_id_5"
        Me.gr6_id_5.Size = New System.Drawing.Size(36, 19)
        Me.gr6_id_5.TabIndex = 97
        Me.gr6_id_5.Text = "Nombre de Articulo uno"
        Me.gr6_id_5.Visible = False
        '
        'gr6_id_4
        '
        Me.gr6_id_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_id_4.ForeColor = System.Drawing.Color.Red
        Me.gr6_id_4.Location = New System.Drawing.Point(163, 134)
        Me.gr6_id_4.Name = "gr6_id_4"
        Me.gr6_id_4.Size = New System.Drawing.Size(36, 19)
        Me.gr6_id_4.TabIndex = 96
        Me.gr6_id_4.Text = "Nombre de Articulo uno"
        Me.gr6_id_4.Visible = False
        '
        'gr6_id_3
        '
        Me.gr6_id_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_id_3.ForeColor = System.Drawing.Color.Red
        Me.gr6_id_3.Location = New System.Drawing.Point(163, 108)
        Me.gr6_id_3.Name = "gr6_id_3"
        Me.gr6_id_3.Size = New System.Drawing.Size(36, 19)
        Me.gr6_id_3.TabIndex = 95
        Me.gr6_id_3.Text = "Nombre de Articulo uno"
        Me.gr6_id_3.Visible = False
        '
        'gr6_id_2
        '
        Me.gr6_id_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_id_2.ForeColor = System.Drawing.Color.Red
        Me.gr6_id_2.Location = New System.Drawing.Point(163, 82)
        Me.gr6_id_2.Name = "gr6_id_2"
        Me.gr6_id_2.Size = New System.Drawing.Size(36, 19)
        Me.gr6_id_2.TabIndex = 94
        Me.gr6_id_2.Text = "Nombre de Articulo uno"
        Me.gr6_id_2.Visible = False
        '
        'gr6_id_1
        '
        Me.gr6_id_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_id_1.ForeColor = System.Drawing.Color.Red
        Me.gr6_id_1.Location = New System.Drawing.Point(163, 56)
        Me.gr6_id_1.Name = "gr6_id_1"
        Me.gr6_id_1.Size = New System.Drawing.Size(36, 19)
        Me.gr6_id_1.TabIndex = 93
        Me.gr6_id_1.Text = "Nombre de Articulo uno"
        Me.gr6_id_1.Visible = False
        '
        'gr6_imagen
        '
        Me.gr6_imagen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.gr6_imagen.Location = New System.Drawing.Point(2, 2)
        Me.gr6_imagen.Name = "gr6_imagen"
        Me.gr6_imagen.Size = New System.Drawing.Size(252, 49)
        Me.gr6_imagen.TabIndex = 72
        Me.gr6_imagen.TabStop = False
        '
        'gr6_precio_10
        '
        Me.gr6_precio_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_precio_10.Location = New System.Drawing.Point(189, 290)
        Me.gr6_precio_10.Name = "gr6_precio_10"
        Me.gr6_precio_10.Size = New System.Drawing.Size(63, 21)
        Me.gr6_precio_10.TabIndex = 92
        Me.gr6_precio_10.Text = "0,00"
        Me.gr6_precio_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr6_precio_10.Visible = False
        '
        'gr6_precio_9
        '
        Me.gr6_precio_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_precio_9.Location = New System.Drawing.Point(189, 264)
        Me.gr6_precio_9.Name = "gr6_precio_9"
        Me.gr6_precio_9.Size = New System.Drawing.Size(63, 21)
        Me.gr6_precio_9.TabIndex = 90
        Me.gr6_precio_9.Text = "0,00"
        Me.gr6_precio_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr6_precio_9.Visible = False
        '
        'gr6_precio_8
        '
        Me.gr6_precio_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_precio_8.Location = New System.Drawing.Point(189, 238)
        Me.gr6_precio_8.Name = "gr6_precio_8"
        Me.gr6_precio_8.Size = New System.Drawing.Size(63, 21)
        Me.gr6_precio_8.TabIndex = 88
        Me.gr6_precio_8.Text = "0,00"
        Me.gr6_precio_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr6_precio_8.Visible = False
        '
        'gr6_precio_7
        '
        Me.gr6_precio_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_precio_7.Location = New System.Drawing.Point(189, 212)
        Me.gr6_precio_7.Name = "gr6_precio_7"
        Me.gr6_precio_7.Size = New System.Drawing.Size(63, 21)
        Me.gr6_precio_7.TabIndex = 86
        Me.gr6_precio_7.Text = "0,00"
        Me.gr6_precio_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr6_precio_7.Visible = False
        '
        'gr6_precio_6
        '
        Me.gr6_precio_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_precio_6.Location = New System.Drawing.Point(189, 186)
        Me.gr6_precio_6.Name = "gr6_precio_6"
        Me.gr6_precio_6.Size = New System.Drawing.Size(63, 21)
        Me.gr6_precio_6.TabIndex = 84
        Me.gr6_precio_6.Text = "0,00"
        Me.gr6_precio_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr6_precio_6.Visible = False
        '
        'gr6_precio_5
        '
        Me.gr6_precio_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_precio_5.Location = New System.Drawing.Point(189, 160)
        Me.gr6_precio_5.Name = "gr6_precio_5"
        Me.gr6_precio_5.Size = New System.Drawing.Size(63, 21)
        Me.gr6_precio_5.TabIndex = 82
        Me.gr6_precio_5.Text = "0,00"
        Me.gr6_precio_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr6_precio_5.Visible = False
        '
        'gr6_precio_4
        '
        Me.gr6_precio_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_precio_4.Location = New System.Drawing.Point(189, 134)
        Me.gr6_precio_4.Name = "gr6_precio_4"
        Me.gr6_precio_4.Size = New System.Drawing.Size(63, 21)
        Me.gr6_precio_4.TabIndex = 80
        Me.gr6_precio_4.Text = "0,00"
        Me.gr6_precio_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr6_precio_4.Visible = False
        '
        'gr6_precio_3
        '
        Me.gr6_precio_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_precio_3.Location = New System.Drawing.Point(189, 108)
        Me.gr6_precio_3.Name = "gr6_precio_3"
        Me.gr6_precio_3.Size = New System.Drawing.Size(63, 21)
        Me.gr6_precio_3.TabIndex = 78
        Me.gr6_precio_3.Text = "0,00"
        Me.gr6_precio_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr6_precio_3.Visible = False
        '
        'gr6_precio_2
        '
        Me.gr6_precio_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_precio_2.Location = New System.Drawing.Point(189, 82)
        Me.gr6_precio_2.Name = "gr6_precio_2"
        Me.gr6_precio_2.Size = New System.Drawing.Size(63, 21)
        Me.gr6_precio_2.TabIndex = 76
        Me.gr6_precio_2.Text = "0,00"
        Me.gr6_precio_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr6_precio_2.Visible = False
        '
        'gr6_precio_1
        '
        Me.gr6_precio_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_precio_1.Location = New System.Drawing.Point(189, 56)
        Me.gr6_precio_1.Name = "gr6_precio_1"
        Me.gr6_precio_1.Size = New System.Drawing.Size(63, 21)
        Me.gr6_precio_1.TabIndex = 74
        Me.gr6_precio_1.Text = "0,00"
        Me.gr6_precio_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.gr6_precio_1.Visible = False
        '
        'gr6_art10
        '
        Me.gr6_art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_art10.Location = New System.Drawing.Point(4, 290)
        Me.gr6_art10.Name = "gr6_art10"
        Me.gr6_art10.Size = New System.Drawing.Size(195, 19)
        Me.gr6_art10.TabIndex = 91
        Me.gr6_art10.Text = "Nombre de Articulo uno"
        Me.gr6_art10.Visible = False
        '
        'gr6_art9
        '
        Me.gr6_art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_art9.Location = New System.Drawing.Point(4, 264)
        Me.gr6_art9.Name = "gr6_art9"
        Me.gr6_art9.Size = New System.Drawing.Size(195, 19)
        Me.gr6_art9.TabIndex = 89
        Me.gr6_art9.Text = "Nombre de Articulo uno"
        Me.gr6_art9.Visible = False
        '
        'gr6_art8
        '
        Me.gr6_art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_art8.Location = New System.Drawing.Point(4, 238)
        Me.gr6_art8.Name = "gr6_art8"
        Me.gr6_art8.Size = New System.Drawing.Size(195, 19)
        Me.gr6_art8.TabIndex = 87
        Me.gr6_art8.Text = "Nombre de Articulo uno"
        Me.gr6_art8.Visible = False
        '
        'gr6_art7
        '
        Me.gr6_art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_art7.Location = New System.Drawing.Point(4, 212)
        Me.gr6_art7.Name = "gr6_art7"
        Me.gr6_art7.Size = New System.Drawing.Size(195, 19)
        Me.gr6_art7.TabIndex = 85
        Me.gr6_art7.Text = "Nombre de Articulo uno"
        Me.gr6_art7.Visible = False
        '
        'gr6_art6
        '
        Me.gr6_art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_art6.Location = New System.Drawing.Point(4, 186)
        Me.gr6_art6.Name = "gr6_art6"
        Me.gr6_art6.Size = New System.Drawing.Size(195, 19)
        Me.gr6_art6.TabIndex = 83
        Me.gr6_art6.Text = "Nombre de Articulo uno"
        Me.gr6_art6.Visible = False
        '
        'gr6_art5
        '
        Me.gr6_art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_art5.Location = New System.Drawing.Point(4, 160)
        Me.gr6_art5.Name = "gr6_art5"
        Me.gr6_art5.Size = New System.Drawing.Size(195, 19)
        Me.gr6_art5.TabIndex = 81
        Me.gr6_art5.Text = "Nombre de Articulo uno"
        Me.gr6_art5.Visible = False
        '
        'gr6_art4
        '
        Me.gr6_art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_art4.Location = New System.Drawing.Point(4, 134)
        Me.gr6_art4.Name = "gr6_art4"
        Me.gr6_art4.Size = New System.Drawing.Size(195, 19)
        Me.gr6_art4.TabIndex = 79
        Me.gr6_art4.Text = "Nombre de Articulo uno"
        Me.gr6_art4.Visible = False
        '
        'gr6_art3
        '
        Me.gr6_art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_art3.Location = New System.Drawing.Point(4, 108)
        Me.gr6_art3.Name = "gr6_art3"
        Me.gr6_art3.Size = New System.Drawing.Size(195, 19)
        Me.gr6_art3.TabIndex = 77
        Me.gr6_art3.Text = "Nombre de Articulo uno"
        Me.gr6_art3.Visible = False
        '
        'gr6_art2
        '
        Me.gr6_art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_art2.Location = New System.Drawing.Point(4, 82)
        Me.gr6_art2.Name = "gr6_art2"
        Me.gr6_art2.Size = New System.Drawing.Size(195, 19)
        Me.gr6_art2.TabIndex = 75
        Me.gr6_art2.Text = "Nombre de Articulo uno"
        Me.gr6_art2.Visible = False
        '
        'gr6_art1
        '
        Me.gr6_art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr6_art1.Location = New System.Drawing.Point(4, 56)
        Me.gr6_art1.Name = "gr6_art1"
        Me.gr6_art1.Size = New System.Drawing.Size(195, 19)
        Me.gr6_art1.TabIndex = 73
        Me.gr6_art1.Text = "Nombre de Articulo uno"
        Me.gr6_art1.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 60000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'cabecero_bolsa
        '
        Me.cabecero_bolsa.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cabecero_bolsa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cabecero_bolsa.Location = New System.Drawing.Point(0, 1)
        Me.cabecero_bolsa.Name = "cabecero_bolsa"
        Me.cabecero_bolsa.Size = New System.Drawing.Size(1024, 100)
        Me.cabecero_bolsa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cabecero_bolsa.TabIndex = 8
        Me.cabecero_bolsa.TabStop = False
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.HORA_CRACK)
        Me.Panel10.Location = New System.Drawing.Point(768, 1)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(256, 100)
        Me.Panel10.TabIndex = 12
        Me.Panel10.Visible = False
        '
        'HORA_CRACK
        '
        Me.HORA_CRACK.AutoSize = True
        Me.HORA_CRACK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HORA_CRACK.Font = New System.Drawing.Font("Microsoft Sans Serif", 65.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HORA_CRACK.Location = New System.Drawing.Point(-5, 2)
        Me.HORA_CRACK.Name = "HORA_CRACK"
        Me.HORA_CRACK.Size = New System.Drawing.Size(263, 98)
        Me.HORA_CRACK.TabIndex = 0
        Me.HORA_CRACK.Text = "00:00"
        '
        'pantalla_bolsa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cabecero_bolsa)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "pantalla_bolsa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "pantalla_bolsa"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gr1_imagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gr2_imagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.gr3_imagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.gr4_imagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.gr8_imagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.gr7_imagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.gr5_imagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.gr6_imagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cabecero_bolsa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
