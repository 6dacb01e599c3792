<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class listclie
    Inherits System.Windows.Forms.Form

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
        Me.Label_ncod = New System.Windows.Forms.Label()
        Me.ncod = New System.Windows.Forms.TextBox()
        Me.Label_nombre = New System.Windows.Forms.Label()
        Me.nombre = New System.Windows.Forms.TextBox()
        Me.Label_apellidos = New System.Windows.Forms.Label()
        Me.apellidos = New System.Windows.Forms.TextBox()
        Me.Label_DNI = New System.Windows.Forms.Label()
        Me.DNI = New System.Windows.Forms.TextBox()
        Me.Label_telefono = New System.Windows.Forms.Label()
        Me.telefono = New System.Windows.Forms.TextBox()
        Me.Label_email = New System.Windows.Forms.Label()
        Me.email = New System.Windows.Forms.TextBox()
        Me.Label_direccion = New System.Windows.Forms.Label()
        Me.direccion = New System.Windows.Forms.TextBox()
        Me.Label_falta = New System.Windows.Forms.Label()
        Me.falta = New System.Windows.Forms.TextBox()
        Me.Label_F_NACIMIENTO = New System.Windows.Forms.Label()
        Me.F_NACIMIENTO = New System.Windows.Forms.MaskedTextBox()
        Me.Label_Tcli = New System.Windows.Forms.Label()
        Me.Tcli = New System.Windows.Forms.ComboBox()
        Me.Label_tarifa = New System.Windows.Forms.Label()
        Me.tarifa = New System.Windows.Forms.ComboBox()
        Me.Label_ntarjeta = New System.Windows.Forms.Label()
        Me.ntarjeta = New System.Windows.Forms.TextBox()
        Me.Label_pw1 = New System.Windows.Forms.Label()
        Me.pw1 = New System.Windows.Forms.TextBox()
        Me.Label_pw2 = New System.Windows.Forms.Label()
        Me.pw2 = New System.Windows.Forms.TextBox()
        Me.Label_pais = New System.Windows.Forms.Label()
        Me.pais = New System.Windows.Forms.ComboBox()
        Me.Label_cod_pais = New System.Windows.Forms.Label()
        Me.cod_pais = New System.Windows.Forms.TextBox()
        Me.Label_prov = New System.Windows.Forms.Label()
        Me.prov = New System.Windows.Forms.ComboBox()
        Me.Label_cod_prov = New System.Windows.Forms.Label()
        Me.cod_prov = New System.Windows.Forms.TextBox()
        Me.Label_f_pago = New System.Windows.Forms.Label()
        Me.f_pago = New System.Windows.Forms.ComboBox()
        Me.Label_cod_fp = New System.Windows.Forms.Label()
        Me.cod_fp = New System.Windows.Forms.TextBox()
        Me.Label_NCUENTA = New System.Windows.Forms.Label()
        Me.NCUENTA = New System.Windows.Forms.TextBox()
        Me.Label_saldo = New System.Windows.Forms.Label()
        Me.saldo = New System.Windows.Forms.TextBox()
        Me.Label_saldo_regalo = New System.Windows.Forms.Label()
        Me.saldo_regalo = New System.Windows.Forms.TextBox()
        Me.Label_puntos = New System.Windows.Forms.Label()
        Me.puntos = New System.Windows.Forms.TextBox()
        Me.Label_dat_adi = New System.Windows.Forms.Label()
        Me.dat_adi = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label_ncod.Location = New System.Drawing.Point(10, 13)
        Me.Label_ncod.Name = "Label_ncod"
        Me.Label_ncod.Size = New System.Drawing.Size(110, 18)
        Me.Label_ncod.Text = "Codigo"
        Me.Controls.Add(Me.Label_ncod)
        Me.ncod.Location = New System.Drawing.Point(120, 10)
        Me.ncod.Name = "ncod"
        Me.ncod.ReadOnly = True
        Me.ncod.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.ncod)
        Me.Label_nombre.Location = New System.Drawing.Point(10, 41)
        Me.Label_nombre.Name = "Label_nombre"
        Me.Label_nombre.Size = New System.Drawing.Size(110, 18)
        Me.Label_nombre.Text = "Nombre"
        Me.Controls.Add(Me.Label_nombre)
        Me.nombre.Location = New System.Drawing.Point(120, 38)
        Me.nombre.Name = "nombre"
        Me.nombre.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.nombre)
        Me.Label_apellidos.Location = New System.Drawing.Point(10, 69)
        Me.Label_apellidos.Name = "Label_apellidos"
        Me.Label_apellidos.Size = New System.Drawing.Size(110, 18)
        Me.Label_apellidos.Text = "Apellidos"
        Me.Controls.Add(Me.Label_apellidos)
        Me.apellidos.Location = New System.Drawing.Point(120, 66)
        Me.apellidos.Name = "apellidos"
        Me.apellidos.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.apellidos)
        Me.Label_DNI.Location = New System.Drawing.Point(10, 97)
        Me.Label_DNI.Name = "Label_DNI"
        Me.Label_DNI.Size = New System.Drawing.Size(110, 18)
        Me.Label_DNI.Text = "DNI"
        Me.Controls.Add(Me.Label_DNI)
        Me.DNI.Location = New System.Drawing.Point(120, 94)
        Me.DNI.Name = "DNI"
        Me.DNI.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.DNI)
        Me.Label_telefono.Location = New System.Drawing.Point(10, 125)
        Me.Label_telefono.Name = "Label_telefono"
        Me.Label_telefono.Size = New System.Drawing.Size(110, 18)
        Me.Label_telefono.Text = "Telefono"
        Me.Controls.Add(Me.Label_telefono)
        Me.telefono.Location = New System.Drawing.Point(120, 122)
        Me.telefono.Name = "telefono"
        Me.telefono.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.telefono)
        Me.Label_email.Location = New System.Drawing.Point(10, 153)
        Me.Label_email.Name = "Label_email"
        Me.Label_email.Size = New System.Drawing.Size(110, 18)
        Me.Label_email.Text = "Email"
        Me.Controls.Add(Me.Label_email)
        Me.email.Location = New System.Drawing.Point(120, 150)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.email)
        Me.Label_direccion.Location = New System.Drawing.Point(10, 181)
        Me.Label_direccion.Name = "Label_direccion"
        Me.Label_direccion.Size = New System.Drawing.Size(110, 18)
        Me.Label_direccion.Text = "Direccion"
        Me.Controls.Add(Me.Label_direccion)
        Me.direccion.Location = New System.Drawing.Point(120, 178)
        Me.direccion.Name = "direccion"
        Me.direccion.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.direccion)
        Me.Label_falta.Location = New System.Drawing.Point(10, 209)
        Me.Label_falta.Name = "Label_falta"
        Me.Label_falta.Size = New System.Drawing.Size(110, 18)
        Me.Label_falta.Text = "Fecha de alta"
        Me.Controls.Add(Me.Label_falta)
        Me.falta.Location = New System.Drawing.Point(120, 206)
        Me.falta.Name = "falta"
        Me.falta.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.falta)
        Me.Label_F_NACIMIENTO.Location = New System.Drawing.Point(10, 237)
        Me.Label_F_NACIMIENTO.Name = "Label_F_NACIMIENTO"
        Me.Label_F_NACIMIENTO.Size = New System.Drawing.Size(110, 18)
        Me.Label_F_NACIMIENTO.Text = "F. nacimiento"
        Me.Controls.Add(Me.Label_F_NACIMIENTO)
        Me.F_NACIMIENTO.Location = New System.Drawing.Point(120, 234)
        Me.F_NACIMIENTO.Name = "F_NACIMIENTO"
        Me.F_NACIMIENTO.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.F_NACIMIENTO)
        Me.Label_Tcli.Location = New System.Drawing.Point(10, 265)
        Me.Label_Tcli.Name = "Label_Tcli"
        Me.Label_Tcli.Size = New System.Drawing.Size(110, 18)
        Me.Label_Tcli.Text = "Tipo de cliente"
        Me.Controls.Add(Me.Label_Tcli)
        Me.Tcli.Location = New System.Drawing.Point(120, 262)
        Me.Tcli.Name = "Tcli"
        Me.Tcli.Size = New System.Drawing.Size(200, 22)
        Me.Tcli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.Tcli)
        Me.Label_tarifa.Location = New System.Drawing.Point(10, 293)
        Me.Label_tarifa.Name = "Label_tarifa"
        Me.Label_tarifa.Size = New System.Drawing.Size(110, 18)
        Me.Label_tarifa.Text = "Tarifa"
        Me.Controls.Add(Me.Label_tarifa)
        Me.tarifa.Location = New System.Drawing.Point(120, 290)
        Me.tarifa.Name = "tarifa"
        Me.tarifa.Size = New System.Drawing.Size(200, 22)
        Me.tarifa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.tarifa)
        Me.Label_ntarjeta.Location = New System.Drawing.Point(10, 321)
        Me.Label_ntarjeta.Name = "Label_ntarjeta"
        Me.Label_ntarjeta.Size = New System.Drawing.Size(110, 18)
        Me.Label_ntarjeta.Text = "Nº Tarjeta"
        Me.Controls.Add(Me.Label_ntarjeta)
        Me.ntarjeta.Location = New System.Drawing.Point(120, 318)
        Me.ntarjeta.Name = "ntarjeta"
        Me.ntarjeta.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.ntarjeta)
        Me.Label_pw1.Location = New System.Drawing.Point(10, 349)
        Me.Label_pw1.Name = "Label_pw1"
        Me.Label_pw1.Size = New System.Drawing.Size(110, 18)
        Me.Label_pw1.Text = "Contraseña"
        Me.Controls.Add(Me.Label_pw1)
        Me.pw1.Location = New System.Drawing.Point(120, 346)
        Me.pw1.Name = "pw1"
        Me.pw1.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.pw1)
        Me.Label_pw2.Location = New System.Drawing.Point(10, 377)
        Me.Label_pw2.Name = "Label_pw2"
        Me.Label_pw2.Size = New System.Drawing.Size(110, 18)
        Me.Label_pw2.Text = "Repetir"
        Me.Controls.Add(Me.Label_pw2)
        Me.pw2.Location = New System.Drawing.Point(120, 374)
        Me.pw2.Name = "pw2"
        Me.pw2.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.pw2)
        Me.Label_pais.Location = New System.Drawing.Point(340, 13)
        Me.Label_pais.Name = "Label_pais"
        Me.Label_pais.Size = New System.Drawing.Size(110, 18)
        Me.Label_pais.Text = "Pais"
        Me.Controls.Add(Me.Label_pais)
        Me.pais.Location = New System.Drawing.Point(450, 10)
        Me.pais.Name = "pais"
        Me.pais.Size = New System.Drawing.Size(200, 22)
        Me.pais.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.pais)
        Me.Label_cod_pais.Location = New System.Drawing.Point(340, 41)
        Me.Label_cod_pais.Name = "Label_cod_pais"
        Me.Label_cod_pais.Size = New System.Drawing.Size(110, 18)
        Me.Label_cod_pais.Text = "Cod. pais"
        Me.Controls.Add(Me.Label_cod_pais)
        Me.cod_pais.Location = New System.Drawing.Point(450, 38)
        Me.cod_pais.Name = "cod_pais"
        Me.cod_pais.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.cod_pais)
        Me.Label_prov.Location = New System.Drawing.Point(340, 69)
        Me.Label_prov.Name = "Label_prov"
        Me.Label_prov.Size = New System.Drawing.Size(110, 18)
        Me.Label_prov.Text = "Provincia"
        Me.Controls.Add(Me.Label_prov)
        Me.prov.Location = New System.Drawing.Point(450, 66)
        Me.prov.Name = "prov"
        Me.prov.Size = New System.Drawing.Size(200, 22)
        Me.prov.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.prov)
        Me.Label_cod_prov.Location = New System.Drawing.Point(340, 97)
        Me.Label_cod_prov.Name = "Label_cod_prov"
        Me.Label_cod_prov.Size = New System.Drawing.Size(110, 18)
        Me.Label_cod_prov.Text = "Cod. provincia"
        Me.Controls.Add(Me.Label_cod_prov)
        Me.cod_prov.Location = New System.Drawing.Point(450, 94)
        Me.cod_prov.Name = "cod_prov"
        Me.cod_prov.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.cod_prov)
        Me.Label_f_pago.Location = New System.Drawing.Point(340, 125)
        Me.Label_f_pago.Name = "Label_f_pago"
        Me.Label_f_pago.Size = New System.Drawing.Size(110, 18)
        Me.Label_f_pago.Text = "Forma de pago"
        Me.Controls.Add(Me.Label_f_pago)
        Me.f_pago.Location = New System.Drawing.Point(450, 122)
        Me.f_pago.Name = "f_pago"
        Me.f_pago.Size = New System.Drawing.Size(200, 22)
        Me.f_pago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.f_pago)
        Me.Label_cod_fp.Location = New System.Drawing.Point(340, 153)
        Me.Label_cod_fp.Name = "Label_cod_fp"
        Me.Label_cod_fp.Size = New System.Drawing.Size(110, 18)
        Me.Label_cod_fp.Text = "Cod. f. pago"
        Me.Controls.Add(Me.Label_cod_fp)
        Me.cod_fp.Location = New System.Drawing.Point(450, 150)
        Me.cod_fp.Name = "cod_fp"
        Me.cod_fp.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.cod_fp)
        Me.Label_NCUENTA.Location = New System.Drawing.Point(340, 181)
        Me.Label_NCUENTA.Name = "Label_NCUENTA"
        Me.Label_NCUENTA.Size = New System.Drawing.Size(110, 18)
        Me.Label_NCUENTA.Text = "Nº cuenta"
        Me.Controls.Add(Me.Label_NCUENTA)
        Me.NCUENTA.Location = New System.Drawing.Point(450, 178)
        Me.NCUENTA.Name = "NCUENTA"
        Me.NCUENTA.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.NCUENTA)
        Me.Label_saldo.Location = New System.Drawing.Point(340, 209)
        Me.Label_saldo.Name = "Label_saldo"
        Me.Label_saldo.Size = New System.Drawing.Size(110, 18)
        Me.Label_saldo.Text = "Saldo"
        Me.Controls.Add(Me.Label_saldo)
        Me.saldo.Location = New System.Drawing.Point(450, 206)
        Me.saldo.Name = "saldo"
        Me.saldo.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.saldo)
        Me.Label_saldo_regalo.Location = New System.Drawing.Point(340, 237)
        Me.Label_saldo_regalo.Name = "Label_saldo_regalo"
        Me.Label_saldo_regalo.Size = New System.Drawing.Size(110, 18)
        Me.Label_saldo_regalo.Text = "Saldo regalo"
        Me.Controls.Add(Me.Label_saldo_regalo)
        Me.saldo_regalo.Location = New System.Drawing.Point(450, 234)
        Me.saldo_regalo.Name = "saldo_regalo"
        Me.saldo_regalo.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.saldo_regalo)
        Me.Label_puntos.Location = New System.Drawing.Point(340, 265)
        Me.Label_puntos.Name = "Label_puntos"
        Me.Label_puntos.Size = New System.Drawing.Size(110, 18)
        Me.Label_puntos.Text = "Puntos"
        Me.Controls.Add(Me.Label_puntos)
        Me.puntos.Location = New System.Drawing.Point(450, 262)
        Me.puntos.Name = "puntos"
        Me.puntos.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.puntos)
        Me.Label_dat_adi.Location = New System.Drawing.Point(340, 293)
        Me.Label_dat_adi.Name = "Label_dat_adi"
        Me.Label_dat_adi.Size = New System.Drawing.Size(110, 18)
        Me.Label_dat_adi.Text = "Datos adicionales"
        Me.Controls.Add(Me.Label_dat_adi)
        Me.dat_adi.Location = New System.Drawing.Point(450, 290)
        Me.dat_adi.Name = "dat_adi"
        Me.dat_adi.Size = New System.Drawing.Size(200, 22)
        Me.Controls.Add(Me.dat_adi)
        Me.CheckBox1.Location = New System.Drawing.Point(450, 320)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(120, 22)
        Me.CheckBox1.Text = "Activo"
        Me.Controls.Add(Me.CheckBox1)
        Me.CheckBox2.Location = New System.Drawing.Point(450, 345)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(160, 22)
        Me.CheckBox2.Text = "Guardar sin huella"
        Me.Controls.Add(Me.CheckBox2)
        Me.Label11.Location = New System.Drawing.Point(340, 375)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(300, 18)
        Me.Label11.Text = "---"
        Me.Controls.Add(Me.Label11)
        Me.PictureBox1.Location = New System.Drawing.Point(560, 320)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Controls.Add(Me.PictureBox1)
        Me.Button4.Location = New System.Drawing.Point(10, 420)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 30)
        Me.Button4.Text = "Leer Huella"
        Me.Controls.Add(Me.Button4)
        Me.Button6.Location = New System.Drawing.Point(125, 420)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(110, 30)
        Me.Button6.Text = "Imprimir Tarjeta"
        Me.Controls.Add(Me.Button6)
        Me.Button9.Location = New System.Drawing.Point(240, 420)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(110, 30)
        Me.Button9.Text = "Recargar Saldo"
        Me.Controls.Add(Me.Button9)
        Me.Button1.Location = New System.Drawing.Point(450, 420)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Text = "Guardar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(560, 420)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Text = "Salir"
        Me.Controls.Add(Me.Button2)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 465)
        Me.Name = "listclie"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modificar Cliente"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label_ncod As System.Windows.Forms.Label
    Friend WithEvents ncod As System.Windows.Forms.TextBox
    Friend WithEvents Label_nombre As System.Windows.Forms.Label
    Friend WithEvents nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label_apellidos As System.Windows.Forms.Label
    Friend WithEvents apellidos As System.Windows.Forms.TextBox
    Friend WithEvents Label_DNI As System.Windows.Forms.Label
    Friend WithEvents DNI As System.Windows.Forms.TextBox
    Friend WithEvents Label_telefono As System.Windows.Forms.Label
    Friend WithEvents telefono As System.Windows.Forms.TextBox
    Friend WithEvents Label_email As System.Windows.Forms.Label
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents Label_direccion As System.Windows.Forms.Label
    Friend WithEvents direccion As System.Windows.Forms.TextBox
    Friend WithEvents Label_falta As System.Windows.Forms.Label
    Friend WithEvents falta As System.Windows.Forms.TextBox
    Friend WithEvents Label_F_NACIMIENTO As System.Windows.Forms.Label
    Friend WithEvents F_NACIMIENTO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label_Tcli As System.Windows.Forms.Label
    Friend WithEvents Tcli As System.Windows.Forms.ComboBox
    Friend WithEvents Label_tarifa As System.Windows.Forms.Label
    Friend WithEvents tarifa As System.Windows.Forms.ComboBox
    Friend WithEvents Label_ntarjeta As System.Windows.Forms.Label
    Friend WithEvents ntarjeta As System.Windows.Forms.TextBox
    Friend WithEvents Label_pw1 As System.Windows.Forms.Label
    Friend WithEvents pw1 As System.Windows.Forms.TextBox
    Friend WithEvents Label_pw2 As System.Windows.Forms.Label
    Friend WithEvents pw2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_pais As System.Windows.Forms.Label
    Friend WithEvents pais As System.Windows.Forms.ComboBox
    Friend WithEvents Label_cod_pais As System.Windows.Forms.Label
    Friend WithEvents cod_pais As System.Windows.Forms.TextBox
    Friend WithEvents Label_prov As System.Windows.Forms.Label
    Friend WithEvents prov As System.Windows.Forms.ComboBox
    Friend WithEvents Label_cod_prov As System.Windows.Forms.Label
    Friend WithEvents cod_prov As System.Windows.Forms.TextBox
    Friend WithEvents Label_f_pago As System.Windows.Forms.Label
    Friend WithEvents f_pago As System.Windows.Forms.ComboBox
    Friend WithEvents Label_cod_fp As System.Windows.Forms.Label
    Friend WithEvents cod_fp As System.Windows.Forms.TextBox
    Friend WithEvents Label_NCUENTA As System.Windows.Forms.Label
    Friend WithEvents NCUENTA As System.Windows.Forms.TextBox
    Friend WithEvents Label_saldo As System.Windows.Forms.Label
    Friend WithEvents saldo As System.Windows.Forms.TextBox
    Friend WithEvents Label_saldo_regalo As System.Windows.Forms.Label
    Friend WithEvents saldo_regalo As System.Windows.Forms.TextBox
    Friend WithEvents Label_puntos As System.Windows.Forms.Label
    Friend WithEvents puntos As System.Windows.Forms.TextBox
    Friend WithEvents Label_dat_adi As System.Windows.Forms.Label
    Friend WithEvents dat_adi As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
