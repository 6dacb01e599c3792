<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class recargartpv
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cliente = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.codigo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.saldo = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.s_regalo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.s_total = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.n_s_regalo = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Cliente"
        Me.Controls.Add(Me.Label1)
        Me.cliente.Location = New System.Drawing.Point(200, 12)
        Me.cliente.Size = New System.Drawing.Size(150, 22)
        Me.cliente.Name = "cliente"
        Me.cliente.Text = ""
        Me.Controls.Add(Me.cliente)
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Código"
        Me.Controls.Add(Me.Label2)
        Me.codigo.Location = New System.Drawing.Point(200, 48)
        Me.codigo.Size = New System.Drawing.Size(150, 22)
        Me.codigo.Name = "codigo"
        Me.codigo.Text = ""
        Me.Controls.Add(Me.codigo)
        Me.Label3.Location = New System.Drawing.Point(12, 84)
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Saldo"
        Me.Controls.Add(Me.Label3)
        Me.saldo.Location = New System.Drawing.Point(200, 84)
        Me.saldo.Size = New System.Drawing.Size(150, 22)
        Me.saldo.Name = "saldo"
        Me.saldo.Text = "0"
        Me.Controls.Add(Me.saldo)
        Me.Label4.Location = New System.Drawing.Point(12, 120)
        Me.Label4.Size = New System.Drawing.Size(150, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Saldo regalo"
        Me.Controls.Add(Me.Label4)
        Me.s_regalo.Location = New System.Drawing.Point(200, 120)
        Me.s_regalo.Size = New System.Drawing.Size(150, 22)
        Me.s_regalo.Name = "s_regalo"
        Me.s_regalo.Text = "0"
        Me.Controls.Add(Me.s_regalo)
        Me.Label5.Location = New System.Drawing.Point(12, 156)
        Me.Label5.Size = New System.Drawing.Size(150, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Saldo total"
        Me.Controls.Add(Me.Label5)
        Me.s_total.Location = New System.Drawing.Point(200, 156)
        Me.s_total.Size = New System.Drawing.Size(150, 22)
        Me.s_total.Name = "s_total"
        Me.s_total.Text = "0"
        Me.Controls.Add(Me.s_total)
        Me.Label6.Location = New System.Drawing.Point(12, 192)
        Me.Label6.Size = New System.Drawing.Size(150, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Importe a recargar"
        Me.Controls.Add(Me.Label6)
        Me.TextBox1.Location = New System.Drawing.Point(200, 192)
        Me.TextBox1.Size = New System.Drawing.Size(160, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = ""
        Me.Controls.Add(Me.TextBox1)
        Me.Label7.Location = New System.Drawing.Point(12, 228)
        Me.Label7.Size = New System.Drawing.Size(150, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Regalo por la recarga"
        Me.Controls.Add(Me.Label7)
        Me.n_s_regalo.Location = New System.Drawing.Point(200, 228)
        Me.n_s_regalo.Size = New System.Drawing.Size(150, 22)
        Me.n_s_regalo.Name = "n_s_regalo"
        Me.n_s_regalo.Text = "0"
        Me.Controls.Add(Me.n_s_regalo)
        Me.Button1.Location = New System.Drawing.Point(12, 264)
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Recargar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(200, 264)
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cancelar"
        Me.Controls.Add(Me.Button2)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 360)
        Me.Name = "recargartpv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recargar saldo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cliente As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents codigo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents saldo As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents s_regalo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents s_total As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents n_s_regalo As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
