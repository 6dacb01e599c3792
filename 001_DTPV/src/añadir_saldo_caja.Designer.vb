<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class añadir_saldo_caja
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.saldo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Saldo de caja"
        Me.Controls.Add(Me.Label1)
        Me.saldo.Location = New System.Drawing.Point(200, 12)
        Me.saldo.Size = New System.Drawing.Size(150, 22)
        Me.saldo.Name = "saldo"
        Me.saldo.Text = "0"
        Me.Controls.Add(Me.saldo)
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Importe"
        Me.Controls.Add(Me.Label2)
        Me.TextBox1.Location = New System.Drawing.Point(200, 48)
        Me.TextBox1.Size = New System.Drawing.Size(160, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = ""
        Me.Controls.Add(Me.TextBox1)
        Me.Label3.Location = New System.Drawing.Point(12, 84)
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Concepto"
        Me.Controls.Add(Me.Label3)
        Me.TextBox2.Location = New System.Drawing.Point(200, 84)
        Me.TextBox2.Size = New System.Drawing.Size(160, 22)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Text = ""
        Me.Controls.Add(Me.TextBox2)
        Me.Button1.Location = New System.Drawing.Point(12, 120)
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Aceptar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(200, 120)
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cancelar"
        Me.Controls.Add(Me.Button2)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 216)
        Me.Name = "añadir_saldo_caja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Añadir saldo a caja"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents saldo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
