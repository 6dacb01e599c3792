<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fpago
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Forma de pago"
        Me.Controls.Add(Me.Label1)
        Me.Button1.Location = New System.Drawing.Point(200, 12)
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Metálico"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(12, 48)
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Otra forma de pago"
        Me.Controls.Add(Me.Button2)
        Me.Button3.Location = New System.Drawing.Point(200, 48)
        Me.Button3.Size = New System.Drawing.Size(120, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Saldo del cliente"
        Me.Controls.Add(Me.Button3)
        Me.Button4.Location = New System.Drawing.Point(12, 84)
        Me.Button4.Size = New System.Drawing.Size(120, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Pago fraccionado"
        Me.Controls.Add(Me.Button4)
        Me.Button5.Location = New System.Drawing.Point(200, 84)
        Me.Button5.Size = New System.Drawing.Size(120, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "Cancelar"
        Me.Controls.Add(Me.Button5)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 180)
        Me.Name = "fpago"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Forma de pago"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
