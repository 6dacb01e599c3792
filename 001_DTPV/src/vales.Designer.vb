<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vales
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.n_vale = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fecha = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Nº de vale"
        Me.Controls.Add(Me.Label1)
        Me.n_vale.Location = New System.Drawing.Point(200, 12)
        Me.n_vale.Size = New System.Drawing.Size(160, 22)
        Me.n_vale.Name = "n_vale"
        Me.n_vale.Text = ""
        Me.Controls.Add(Me.n_vale)
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Fecha"
        Me.Controls.Add(Me.Label2)
        Me.fecha.Location = New System.Drawing.Point(200, 48)
        Me.fecha.Size = New System.Drawing.Size(160, 22)
        Me.fecha.Name = "fecha"
        Me.fecha.Text = ""
        Me.Controls.Add(Me.fecha)
        Me.Button1.Location = New System.Drawing.Point(12, 84)
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Canjear vale"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(200, 84)
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Vale por ticket"
        Me.Controls.Add(Me.Button2)
        Me.Button3.Location = New System.Drawing.Point(12, 120)
        Me.Button3.Size = New System.Drawing.Size(120, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Cerrar"
        Me.Controls.Add(Me.Button3)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 180)
        Me.Name = "vales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vales"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents n_vale As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fecha As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
