<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Vale_x_importe
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.n_vale = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.importe_vale = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fechalistados2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Vale Nº"
        Me.Controls.Add(Me.Label1)
        Me.n_vale.Location = New System.Drawing.Point(200, 12)
        Me.n_vale.Size = New System.Drawing.Size(150, 22)
        Me.n_vale.Name = "n_vale"
        Me.n_vale.Text = ""
        Me.Controls.Add(Me.n_vale)
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Importe"
        Me.Controls.Add(Me.Label2)
        Me.importe_vale.Location = New System.Drawing.Point(200, 48)
        Me.importe_vale.Size = New System.Drawing.Size(150, 22)
        Me.importe_vale.Name = "importe_vale"
        Me.importe_vale.Text = ""
        Me.Controls.Add(Me.importe_vale)
        Me.Label3.Location = New System.Drawing.Point(12, 84)
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Válido hasta"
        Me.Controls.Add(Me.Label3)
        Me.fechalistados2.Location = New System.Drawing.Point(200, 84)
        Me.fechalistados2.Size = New System.Drawing.Size(150, 22)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Text = ""
        Me.Controls.Add(Me.fechalistados2)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 180)
        Me.Name = "Vale_x_importe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vale por importe"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents n_vale As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents importe_vale As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fechalistados2 As System.Windows.Forms.Label
End Class
