<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class modificar_pedido_De_clientes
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
        Me.components = New System.ComponentModel.Container()
        Me.cod_pedido = New System.Windows.Forms.TextBox()
        Me.fechalistados1 = New System.Windows.Forms.TextBox()
        Me.fechalistados2 = New System.Windows.Forms.TextBox()
        Me.referencia_del_pedido = New System.Windows.Forms.TextBox()
        Me.expedicion = New System.Windows.Forms.TextBox()
        Me.observaciones = New System.Windows.Forms.TextBox()
        Me.condiciones = New System.Windows.Forms.TextBox()
        Me.detalles_envio = New System.Windows.Forms.TextBox()
        Me.portes = New System.Windows.Forms.TextBox()
        Me.albaran_valorado = New System.Windows.Forms.TextBox()
        Me.total_sin = New System.Windows.Forms.TextBox()
        Me.total_con = New System.Windows.Forms.TextBox()
        Me.serie = New System.Windows.Forms.ComboBox()
        Me.cli = New System.Windows.Forms.ComboBox()
        Me.F_PAGO = New System.Windows.Forms.ComboBox()
        Me.loc = New System.Windows.Forms.ComboBox()
        Me.div = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.DataGrid4 = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Número", .Location = New System.Drawing.Point(10, 10), .AutoSize = True})
        Me.cod_pedido.Location = New System.Drawing.Point(10, 28)
        Me.cod_pedido.Name = "cod_pedido"
        Me.cod_pedido.Size = New System.Drawing.Size(230, 20)
        Me.Controls.Add(Me.cod_pedido)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Serie", .Location = New System.Drawing.Point(260, 10), .AutoSize = True})
        Me.serie.Location = New System.Drawing.Point(260, 28)
        Me.serie.Name = "serie"
        Me.serie.Size = New System.Drawing.Size(230, 20)
        Me.serie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.serie)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Fecha", .Location = New System.Drawing.Point(510, 10), .AutoSize = True})
        Me.fechalistados1.Location = New System.Drawing.Point(510, 28)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Size = New System.Drawing.Size(230, 20)
        Me.Controls.Add(Me.fechalistados1)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Cliente", .Location = New System.Drawing.Point(760, 10), .AutoSize = True})
        Me.cli.Location = New System.Drawing.Point(760, 28)
        Me.cli.Name = "cli"
        Me.cli.Size = New System.Drawing.Size(230, 20)
        Me.cli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.cli)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Forma de Pago", .Location = New System.Drawing.Point(10, 60), .AutoSize = True})
        Me.F_PAGO.Location = New System.Drawing.Point(10, 78)
        Me.F_PAGO.Name = "F_PAGO"
        Me.F_PAGO.Size = New System.Drawing.Size(230, 20)
        Me.F_PAGO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.F_PAGO)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Local", .Location = New System.Drawing.Point(260, 60), .AutoSize = True})
        Me.loc.Location = New System.Drawing.Point(260, 78)
        Me.loc.Name = "loc"
        Me.loc.Size = New System.Drawing.Size(230, 20)
        Me.loc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.loc)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Divisa", .Location = New System.Drawing.Point(510, 60), .AutoSize = True})
        Me.div.Location = New System.Drawing.Point(510, 78)
        Me.div.Name = "div"
        Me.div.Size = New System.Drawing.Size(230, 20)
        Me.div.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.div)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Fecha Envío", .Location = New System.Drawing.Point(760, 60), .AutoSize = True})
        Me.fechalistados2.Location = New System.Drawing.Point(760, 78)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Size = New System.Drawing.Size(230, 20)
        Me.Controls.Add(Me.fechalistados2)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Referencia", .Location = New System.Drawing.Point(10, 110), .AutoSize = True})
        Me.referencia_del_pedido.Location = New System.Drawing.Point(10, 128)
        Me.referencia_del_pedido.Name = "referencia_del_pedido"
        Me.referencia_del_pedido.Size = New System.Drawing.Size(230, 20)
        Me.Controls.Add(Me.referencia_del_pedido)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Expedición", .Location = New System.Drawing.Point(260, 110), .AutoSize = True})
        Me.expedicion.Location = New System.Drawing.Point(260, 128)
        Me.expedicion.Name = "expedicion"
        Me.expedicion.Size = New System.Drawing.Size(230, 20)
        Me.Controls.Add(Me.expedicion)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Observaciones", .Location = New System.Drawing.Point(510, 110), .AutoSize = True})
        Me.observaciones.Location = New System.Drawing.Point(510, 128)
        Me.observaciones.Name = "observaciones"
        Me.observaciones.Size = New System.Drawing.Size(230, 20)
        Me.Controls.Add(Me.observaciones)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Condiciones", .Location = New System.Drawing.Point(760, 110), .AutoSize = True})
        Me.condiciones.Location = New System.Drawing.Point(760, 128)
        Me.condiciones.Name = "condiciones"
        Me.condiciones.Size = New System.Drawing.Size(230, 20)
        Me.Controls.Add(Me.condiciones)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Detalles Envío", .Location = New System.Drawing.Point(10, 160), .AutoSize = True})
        Me.detalles_envio.Location = New System.Drawing.Point(10, 178)
        Me.detalles_envio.Name = "detalles_envio"
        Me.detalles_envio.Size = New System.Drawing.Size(230, 20)
        Me.Controls.Add(Me.detalles_envio)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Portes", .Location = New System.Drawing.Point(260, 160), .AutoSize = True})
        Me.portes.Location = New System.Drawing.Point(260, 178)
        Me.portes.Name = "portes"
        Me.portes.Size = New System.Drawing.Size(230, 20)
        Me.Controls.Add(Me.portes)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Valorado", .Location = New System.Drawing.Point(510, 160), .AutoSize = True})
        Me.albaran_valorado.Location = New System.Drawing.Point(510, 178)
        Me.albaran_valorado.Name = "albaran_valorado"
        Me.albaran_valorado.Size = New System.Drawing.Size(230, 20)
        Me.Controls.Add(Me.albaran_valorado)
        Me.serie.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.serie.SelectedIndex = 0
        Me.DataGrid4.Location = New System.Drawing.Point(10, 210)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.Size = New System.Drawing.Size(980, 260)
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.AllowUserToAddRows = False
        Me.DataGrid4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Controls.Add(Me.DataGrid4)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Total sin IVA", .Location = New System.Drawing.Point(600, 480), .AutoSize = True})
        Me.total_sin.Location = New System.Drawing.Point(600, 498)
        Me.total_sin.Name = "total_sin"
        Me.total_sin.ReadOnly = True
        Me.total_sin.Size = New System.Drawing.Size(180, 20)
        Me.Controls.Add(Me.total_sin)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Total con IVA", .Location = New System.Drawing.Point(800, 480), .AutoSize = True})
        Me.total_con.Location = New System.Drawing.Point(800, 498)
        Me.total_con.Name = "total_con"
        Me.total_con.ReadOnly = True
        Me.total_con.Size = New System.Drawing.Size(180, 20)
        Me.Controls.Add(Me.total_con)
        Me.Button1.Location = New System.Drawing.Point(10, 530)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 30)
        Me.Button1.Text = "Añadir Línea"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(125, 530)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 30)
        Me.Button2.Text = "Modificar Línea"
        Me.Controls.Add(Me.Button2)
        Me.Button3.Location = New System.Drawing.Point(240, 530)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(110, 30)
        Me.Button3.Text = "Eliminar Línea"
        Me.Controls.Add(Me.Button3)
        Me.Button4.Location = New System.Drawing.Point(355, 530)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 30)
        Me.Button4.Text = "Guardar"
        Me.Controls.Add(Me.Button4)
        Me.Button5.Location = New System.Drawing.Point(470, 530)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(110, 30)
        Me.Button5.Text = "Cerrar"
        Me.Controls.Add(Me.Button5)
        Me.Timer1.Interval = 100
        Me.ClientSize = New System.Drawing.Size(1000, 570)
        Me.Name = "modificar_pedido_De_clientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modificar Pedido de Cliente"
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents cod_pedido As System.Windows.Forms.TextBox
    Friend WithEvents fechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents fechalistados2 As System.Windows.Forms.TextBox
    Friend WithEvents referencia_del_pedido As System.Windows.Forms.TextBox
    Friend WithEvents expedicion As System.Windows.Forms.TextBox
    Friend WithEvents observaciones As System.Windows.Forms.TextBox
    Friend WithEvents condiciones As System.Windows.Forms.TextBox
    Friend WithEvents detalles_envio As System.Windows.Forms.TextBox
    Friend WithEvents portes As System.Windows.Forms.TextBox
    Friend WithEvents albaran_valorado As System.Windows.Forms.TextBox
    Friend WithEvents total_sin As System.Windows.Forms.TextBox
    Friend WithEvents total_con As System.Windows.Forms.TextBox
    Friend WithEvents serie As System.Windows.Forms.ComboBox
    Friend WithEvents cli As System.Windows.Forms.ComboBox
    Friend WithEvents F_PAGO As System.Windows.Forms.ComboBox
    Friend WithEvents loc As System.Windows.Forms.ComboBox
    Friend WithEvents div As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
