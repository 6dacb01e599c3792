<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class esc_f_pago
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Forma de pago"
        Me.Controls.Add(Me.Label1)
        Me.ListBox1.Location = New System.Drawing.Point(200, 12)
        Me.ListBox1.Size = New System.Drawing.Size(150, 120)
        Me.ListBox1.Name = "ListBox1"
        Me.Controls.Add(Me.ListBox1)
        Me.Button1.Location = New System.Drawing.Point(12, 48)
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Aceptar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(200, 48)
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cancelar"
        Me.Controls.Add(Me.Button2)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 144)
        Me.Name = "esc_f_pago"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Escoger forma de pago"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
