<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MOD_TPV
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.components = New System.ComponentModel.Container()
        Me.cod_tpv = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.descripcion = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.n_local = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tarifa = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.familia = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dto_vip = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.eur_punt = New System.Windows.Forms.TextBox()
        Me.es_serv_bolsa = New System.Windows.Forms.CheckBox()
        Me.es_tpv_usa_bolsa = New System.Windows.Forms.CheckBox()
        Me.aviso_version = New System.Windows.Forms.Label()
        Me.guardar = New System.Windows.Forms.Button()
        Me.cerrar = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Codigo TPV"
        '
        'cod_tpv
        '
        Me.cod_tpv.Location = New System.Drawing.Point(200, 17)
        Me.cod_tpv.Name = "cod_tpv"
        Me.cod_tpv.Size = New System.Drawing.Size(80, 20)
        Me.cod_tpv.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Descripcion TPV"
        '
        'descripcion
        '
        Me.descripcion.Location = New System.Drawing.Point(200, 47)
        Me.descripcion.Name = "descripcion"
        Me.descripcion.Size = New System.Drawing.Size(200, 20)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Local"
        '
        'n_local
        '
        Me.n_local.Location = New System.Drawing.Point(200, 77)
        Me.n_local.Name = "n_local"
        Me.n_local.Size = New System.Drawing.Size(80, 20)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(20, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 13)
        Me.Label8.AutoSize = True
        Me.Label8.Text = "Tarifa por defecto"
        '
        'tarifa
        '
        Me.tarifa.Location = New System.Drawing.Point(200, 107)
        Me.tarifa.Name = "tarifa"
        Me.tarifa.Size = New System.Drawing.Size(200, 21)
        Me.tarifa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tarifa.Items.AddRange(New Object() {"Seleccionar Tarifa", "Tarifa 1", "Tarifa 2", "Tarifa 3", "Tarifa 4", "Tarifa 5", "Tarifa 6", "Tarifa 7", "Tarifa 8", "Tarifa 9"})
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(20, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 13)
        Me.Label9.AutoSize = True
        Me.Label9.Text = "Familia Principal  por defecto"
        '
        'familia
        '
        Me.familia.Location = New System.Drawing.Point(200, 137)
        Me.familia.Name = "familia"
        Me.familia.Size = New System.Drawing.Size(80, 20)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(20, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Text = "% Dto VIP por defecto"
        '
        'dto_vip
        '
        Me.dto_vip.Location = New System.Drawing.Point(200, 167)
        Me.dto_vip.Name = "dto_vip"
        Me.dto_vip.Size = New System.Drawing.Size(80, 20)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Euros a Consumir para obtener 1 punto"
        '
        'eur_punt
        '
        Me.eur_punt.Location = New System.Drawing.Point(250, 197)
        Me.eur_punt.Name = "eur_punt"
        Me.eur_punt.Size = New System.Drawing.Size(80, 20)
        '
        'es_serv_bolsa
        '
        Me.es_serv_bolsa.Location = New System.Drawing.Point(20, 230)
        Me.es_serv_bolsa.Name = "es_serv_bolsa"
        Me.es_serv_bolsa.Size = New System.Drawing.Size(300, 17)
        Me.es_serv_bolsa.AutoSize = True
        Me.es_serv_bolsa.Text = "Esta TPV es el Servidor de Bolsa"
        '
        'es_tpv_usa_bolsa
        '
        Me.es_tpv_usa_bolsa.Location = New System.Drawing.Point(20, 255)
        Me.es_tpv_usa_bolsa.Name = "es_tpv_usa_bolsa"
        Me.es_tpv_usa_bolsa.Size = New System.Drawing.Size(300, 17)
        Me.es_tpv_usa_bolsa.AutoSize = True
        Me.es_tpv_usa_bolsa.Text = "Esta TPV trabaja en Bolsa"
        '
        'aviso_version
        '
        Me.aviso_version.Location = New System.Drawing.Point(20, 280)
        Me.aviso_version.Name = "aviso_version"
        Me.aviso_version.Size = New System.Drawing.Size(400, 30)
        Me.aviso_version.ForeColor = System.Drawing.Color.DarkRed
        Me.aviso_version.Visible = False
        Me.aviso_version.Text = "Parte de las Opciones de esta ventana No estan habilitadas por su tipo de licencia"
        '
        'guardar
        '
        Me.guardar.Location = New System.Drawing.Point(220, 320)
        Me.guardar.Name = "guardar"
        Me.guardar.Size = New System.Drawing.Size(90, 30)
        Me.guardar.Text = "Guardar"
        '
        'cerrar
        '
        Me.cerrar.Location = New System.Drawing.Point(320, 320)
        Me.cerrar.Name = "cerrar"
        Me.cerrar.Size = New System.Drawing.Size(90, 30)
        Me.cerrar.Text = "Cerrar"
        '
        'Timer1
        '
        Me.Timer1.Interval = 100
        '
        'MOD_TPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 365)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cod_tpv)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.descripcion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.n_local)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tarifa)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.familia)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dto_vip)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.eur_punt)
        Me.Controls.Add(Me.es_serv_bolsa)
        Me.Controls.Add(Me.es_tpv_usa_bolsa)
        Me.Controls.Add(Me.aviso_version)
        Me.Controls.Add(Me.guardar)
        Me.Controls.Add(Me.cerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "MOD_TPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Modificar TPV"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cod_tpv As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents descripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents n_local As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tarifa As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents familia As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dto_vip As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents eur_punt As System.Windows.Forms.TextBox
    Friend WithEvents es_serv_bolsa As System.Windows.Forms.CheckBox
    Friend WithEvents es_tpv_usa_bolsa As System.Windows.Forms.CheckBox
    Friend WithEvents aviso_version As System.Windows.Forms.Label
    Friend WithEvents guardar As System.Windows.Forms.Button
    Friend WithEvents cerrar As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
