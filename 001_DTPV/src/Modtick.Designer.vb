<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Modtick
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
        Me.nticket = New System.Windows.Forms.TextBox()
        Me.nsesion = New System.Windows.Forms.TextBox()
        Me.fpago = New System.Windows.Forms.TextBox()
        Me.fecha = New System.Windows.Forms.TextBox()
        Me.hora = New System.Windows.Forms.TextBox()
        Me.imp_entre = New System.Windows.Forms.TextBox()
        Me.imp_dev = New System.Windows.Forms.TextBox()
        Me.imp_tot = New System.Windows.Forms.TextBox()
        Me.tipo = New System.Windows.Forms.TextBox()
        Me.local = New System.Windows.Forms.ComboBox()
        Me.tpv = New System.Windows.Forms.ComboBox()
        Me.vendedor = New System.Windows.Forms.ComboBox()
        Me.cliente = New System.Windows.Forms.ComboBox()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Ticket", .Location = New System.Drawing.Point(10, 10), .AutoSize = True})
        Me.nticket.Location = New System.Drawing.Point(10, 26)
        Me.nticket.Name = "nticket"
        Me.nticket.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.nticket)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Local", .Location = New System.Drawing.Point(210, 10), .AutoSize = True})
        Me.local.Location = New System.Drawing.Point(210, 26)
        Me.local.Name = "local"
        Me.local.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.local)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "TPV", .Location = New System.Drawing.Point(410, 10), .AutoSize = True})
        Me.tpv.Location = New System.Drawing.Point(410, 26)
        Me.tpv.Name = "tpv"
        Me.tpv.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.tpv)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Sesión", .Location = New System.Drawing.Point(610, 10), .AutoSize = True})
        Me.nsesion.Location = New System.Drawing.Point(610, 26)
        Me.nsesion.Name = "nsesion"
        Me.nsesion.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.nsesion)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Vendedor", .Location = New System.Drawing.Point(10, 55), .AutoSize = True})
        Me.vendedor.Location = New System.Drawing.Point(10, 71)
        Me.vendedor.Name = "vendedor"
        Me.vendedor.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.vendedor)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Cliente", .Location = New System.Drawing.Point(210, 55), .AutoSize = True})
        Me.cliente.Location = New System.Drawing.Point(210, 71)
        Me.cliente.Name = "cliente"
        Me.cliente.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.cliente)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Forma de Pago", .Location = New System.Drawing.Point(410, 55), .AutoSize = True})
        Me.fpago.Location = New System.Drawing.Point(410, 71)
        Me.fpago.Name = "fpago"
        Me.fpago.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.fpago)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Fecha", .Location = New System.Drawing.Point(610, 55), .AutoSize = True})
        Me.fecha.Location = New System.Drawing.Point(610, 71)
        Me.fecha.Name = "fecha"
        Me.fecha.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.fecha)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Hora", .Location = New System.Drawing.Point(10, 100), .AutoSize = True})
        Me.hora.Location = New System.Drawing.Point(10, 116)
        Me.hora.Name = "hora"
        Me.hora.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.hora)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Entregado", .Location = New System.Drawing.Point(210, 100), .AutoSize = True})
        Me.imp_entre.Location = New System.Drawing.Point(210, 116)
        Me.imp_entre.Name = "imp_entre"
        Me.imp_entre.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.imp_entre)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Devuelto", .Location = New System.Drawing.Point(410, 100), .AutoSize = True})
        Me.imp_dev.Location = New System.Drawing.Point(410, 116)
        Me.imp_dev.Name = "imp_dev"
        Me.imp_dev.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.imp_dev)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Total", .Location = New System.Drawing.Point(610, 100), .AutoSize = True})
        Me.imp_tot.Location = New System.Drawing.Point(610, 116)
        Me.imp_tot.Name = "imp_tot"
        Me.imp_tot.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.imp_tot)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Tipo", .Location = New System.Drawing.Point(10, 145), .AutoSize = True})
        Me.tipo.Location = New System.Drawing.Point(10, 161)
        Me.tipo.Name = "tipo"
        Me.tipo.Size = New System.Drawing.Size(185, 20)
        Me.Controls.Add(Me.tipo)
        Me.nticket.ReadOnly = True
        Me.DataGrid1.Location = New System.Drawing.Point(10, 200)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(780, 220)
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.AllowUserToAddRows = False
        Me.Controls.Add(Me.DataGrid1)
        Me.Button1.Location = New System.Drawing.Point(10, 430)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 30)
        Me.Button1.Text = "Guardar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(130, 430)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 30)
        Me.Button2.Text = "Cerrar"
        Me.Controls.Add(Me.Button2)
        Me.ClientSize = New System.Drawing.Size(800, 470)
        Me.Name = "Modtick"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modificar Ticket"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents nticket As System.Windows.Forms.TextBox
    Friend WithEvents nsesion As System.Windows.Forms.TextBox
    Friend WithEvents fpago As System.Windows.Forms.TextBox
    Friend WithEvents fecha As System.Windows.Forms.TextBox
    Friend WithEvents hora As System.Windows.Forms.TextBox
    Friend WithEvents imp_entre As System.Windows.Forms.TextBox
    Friend WithEvents imp_dev As System.Windows.Forms.TextBox
    Friend WithEvents imp_tot As System.Windows.Forms.TextBox
    Friend WithEvents tipo As System.Windows.Forms.TextBox
    Friend WithEvents local As System.Windows.Forms.ComboBox
    Friend WithEvents tpv As System.Windows.Forms.ComboBox
    Friend WithEvents vendedor As System.Windows.Forms.ComboBox
    Friend WithEvents cliente As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
