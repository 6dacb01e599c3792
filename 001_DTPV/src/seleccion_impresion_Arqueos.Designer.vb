<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class seleccion_impresion_Arqueos
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.sesion_arqueo = New System.Windows.Forms.TextBox()
        Me.ellocal_ = New System.Windows.Forms.TextBox()
        Me.latpv_ = New System.Windows.Forms.TextBox()
        Me.desc_local = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.desv = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Sesiones cerradas"
        Me.Controls.Add(Me.Label1)
        Me.DataGrid1.Location = New System.Drawing.Point(12, 12)
        Me.DataGrid1.Size = New System.Drawing.Size(560, 240)
        Me.DataGrid1.Name = "DataGrid1"
        Me.Controls.Add(Me.DataGrid1)
        Me.sesion_arqueo.Location = New System.Drawing.Point(200, 262)
        Me.sesion_arqueo.Size = New System.Drawing.Size(160, 22)
        Me.sesion_arqueo.Name = "sesion_arqueo"
        Me.sesion_arqueo.Text = ""
        Me.Controls.Add(Me.sesion_arqueo)
        Me.ellocal_.Location = New System.Drawing.Point(12, 298)
        Me.ellocal_.Size = New System.Drawing.Size(160, 22)
        Me.ellocal_.Name = "ellocal_"
        Me.ellocal_.Text = ""
        Me.Controls.Add(Me.ellocal_)
        Me.latpv_.Location = New System.Drawing.Point(200, 298)
        Me.latpv_.Size = New System.Drawing.Size(160, 22)
        Me.latpv_.Name = "latpv_"
        Me.latpv_.Text = ""
        Me.Controls.Add(Me.latpv_)
        Me.desc_local.Location = New System.Drawing.Point(12, 334)
        Me.desc_local.Size = New System.Drawing.Size(160, 22)
        Me.desc_local.Name = "desc_local"
        Me.desc_local.Text = ""
        Me.Controls.Add(Me.desc_local)
        Me.Label2.Location = New System.Drawing.Point(200, 334)
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Desviación %"
        Me.Controls.Add(Me.Label2)
        Me.desv.Location = New System.Drawing.Point(12, 370)
        Me.desv.Size = New System.Drawing.Size(160, 22)
        Me.desv.Name = "desv"
        Me.desv.Text = "0"
        Me.Controls.Add(Me.desv)
        Me.CheckBox3.Location = New System.Drawing.Point(200, 370)
        Me.CheckBox3.Size = New System.Drawing.Size(150, 22)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Text = "Sin ventas por horas"
        Me.Controls.Add(Me.CheckBox3)
        Me.Button1.Location = New System.Drawing.Point(12, 406)
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Reimprimir arqueo"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(200, 406)
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.Add(Me.Button2)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 502)
        Me.Name = "seleccion_impresion_Arqueos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reimprimir arqueo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents sesion_arqueo As System.Windows.Forms.TextBox
    Friend WithEvents ellocal_ As System.Windows.Forms.TextBox
    Friend WithEvents latpv_ As System.Windows.Forms.TextBox
    Friend WithEvents desc_local As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents desv As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
