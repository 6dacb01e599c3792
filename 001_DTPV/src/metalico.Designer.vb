<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class metalico
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cli = New System.Windows.Forms.Label()
        Me.codcli = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.impt = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.impe = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.impp = New System.Windows.Forms.Label()
        Me.fp1 = New System.Windows.Forms.Label()
        Me.impfp1 = New System.Windows.Forms.TextBox()
        Me.fp2 = New System.Windows.Forms.Label()
        Me.impfp2 = New System.Windows.Forms.TextBox()
        Me.mas = New System.Windows.Forms.Label()
        Me.saldo_reg = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.cli.Location = New System.Drawing.Point(12, 12)
        Me.cli.Size = New System.Drawing.Size(150, 22)
        Me.cli.Name = "cli"
        Me.cli.Text = ""
        Me.Controls.Add(Me.cli)
        Me.codcli.Location = New System.Drawing.Point(200, 12)
        Me.codcli.Size = New System.Drawing.Size(150, 22)
        Me.codcli.Name = "codcli"
        Me.codcli.Text = ""
        Me.Controls.Add(Me.codcli)
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Total"
        Me.Controls.Add(Me.Label1)
        Me.impt.Location = New System.Drawing.Point(200, 48)
        Me.impt.Size = New System.Drawing.Size(150, 22)
        Me.impt.Name = "impt"
        Me.impt.Text = "0,00"
        Me.Controls.Add(Me.impt)
        Me.Label2.Location = New System.Drawing.Point(12, 84)
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Entregado"
        Me.Controls.Add(Me.Label2)
        Me.impe.Location = New System.Drawing.Point(200, 84)
        Me.impe.Size = New System.Drawing.Size(160, 22)
        Me.impe.Name = "impe"
        Me.impe.Text = "0"
        Me.Controls.Add(Me.impe)
        Me.Label3.Location = New System.Drawing.Point(12, 120)
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Pendiente / cambio"
        Me.Controls.Add(Me.Label3)
        Me.impp.Location = New System.Drawing.Point(200, 120)
        Me.impp.Size = New System.Drawing.Size(150, 22)
        Me.impp.Name = "impp"
        Me.impp.Text = "0,00"
        Me.Controls.Add(Me.impp)
        Me.fp1.Location = New System.Drawing.Point(12, 156)
        Me.fp1.Size = New System.Drawing.Size(150, 22)
        Me.fp1.Name = "fp1"
        Me.fp1.Text = "Contado"
        Me.Controls.Add(Me.fp1)
        Me.impfp1.Location = New System.Drawing.Point(200, 156)
        Me.impfp1.Size = New System.Drawing.Size(160, 22)
        Me.impfp1.Name = "impfp1"
        Me.impfp1.Text = "0"
        Me.Controls.Add(Me.impfp1)
        Me.fp2.Location = New System.Drawing.Point(12, 192)
        Me.fp2.Size = New System.Drawing.Size(150, 22)
        Me.fp2.Name = "fp2"
        Me.fp2.Text = ""
        Me.Controls.Add(Me.fp2)
        Me.impfp2.Location = New System.Drawing.Point(200, 192)
        Me.impfp2.Size = New System.Drawing.Size(160, 22)
        Me.impfp2.Name = "impfp2"
        Me.impfp2.Text = "0"
        Me.Controls.Add(Me.impfp2)
        Me.mas.Location = New System.Drawing.Point(12, 228)
        Me.mas.Size = New System.Drawing.Size(150, 22)
        Me.mas.Name = "mas"
        Me.mas.Text = "+"
        Me.Controls.Add(Me.mas)
        Me.saldo_reg.Location = New System.Drawing.Point(200, 228)
        Me.saldo_reg.Size = New System.Drawing.Size(160, 22)
        Me.saldo_reg.Name = "saldo_reg"
        Me.saldo_reg.Text = "0"
        Me.Controls.Add(Me.saldo_reg)
        Me.RadioButton1.Location = New System.Drawing.Point(12, 264)
        Me.RadioButton1.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "Contado"
        Me.Controls.Add(Me.RadioButton1)
        Me.RadioButton2.Location = New System.Drawing.Point(200, 264)
        Me.RadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "Tarjeta"
        Me.Controls.Add(Me.RadioButton2)
        Me.Button1.Location = New System.Drawing.Point(12, 300)
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Cobrar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(200, 300)
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cobrar con saldo"
        Me.Controls.Add(Me.Button2)
        Me.Button3.Location = New System.Drawing.Point(12, 336)
        Me.Button3.Size = New System.Drawing.Size(120, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Cancelar"
        Me.Controls.Add(Me.Button3)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 396)
        Me.Name = "metalico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cobro en metálico"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents cli As System.Windows.Forms.Label
    Friend WithEvents codcli As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents impt As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents impe As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents impp As System.Windows.Forms.Label
    Friend WithEvents fp1 As System.Windows.Forms.Label
    Friend WithEvents impfp1 As System.Windows.Forms.TextBox
    Friend WithEvents fp2 As System.Windows.Forms.Label
    Friend WithEvents impfp2 As System.Windows.Forms.TextBox
    Friend WithEvents mas As System.Windows.Forms.Label
    Friend WithEvents saldo_reg As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
