<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TAG_numero_de_serie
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
        Me.id_tag = New System.Windows.Forms.TextBox()
        Me.id_tag_m = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Número de serie (TAG)"
        Me.Controls.Add(Me.Label1)
        Me.DataGrid1.Location = New System.Drawing.Point(12, 12)
        Me.DataGrid1.Size = New System.Drawing.Size(560, 240)
        Me.DataGrid1.Name = "DataGrid1"
        Me.Controls.Add(Me.DataGrid1)
        Me.id_tag.Location = New System.Drawing.Point(200, 262)
        Me.id_tag.Size = New System.Drawing.Size(160, 22)
        Me.id_tag.Name = "id_tag"
        Me.id_tag.Text = "0"
        Me.Controls.Add(Me.id_tag)
        Me.id_tag_m.Location = New System.Drawing.Point(12, 298)
        Me.id_tag_m.Size = New System.Drawing.Size(160, 22)
        Me.id_tag_m.Name = "id_tag_m"
        Me.id_tag_m.Text = "0"
        Me.Controls.Add(Me.id_tag_m)
        Me.Button1.Location = New System.Drawing.Point(200, 298)
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Aceptar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(12, 334)
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Sin número"
        Me.Controls.Add(Me.Button2)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 394)
        Me.Name = "TAG_numero_de_serie"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Número de serie"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents id_tag As System.Windows.Forms.TextBox
    Friend WithEvents id_tag_m As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
