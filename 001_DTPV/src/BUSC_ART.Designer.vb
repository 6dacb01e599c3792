<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BUSC_ART
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Descripción o referencia"
        Me.Controls.Add(Me.Label1)
        Me.TextBox1.Location = New System.Drawing.Point(200, 12)
        Me.TextBox1.Size = New System.Drawing.Size(160, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = ""
        Me.Controls.Add(Me.TextBox1)
        Me.Button1.Location = New System.Drawing.Point(12, 48)
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Buscar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(200, 48)
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        Me.Controls.Add(Me.Button2)
        Me.DataGrid1.Location = New System.Drawing.Point(12, 84)
        Me.DataGrid1.Size = New System.Drawing.Size(560, 240)
        Me.DataGrid1.Name = "DataGrid1"
        Me.Controls.Add(Me.DataGrid1)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 394)
        Me.Name = "BUSC_ART"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buscar artículo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
End Class
