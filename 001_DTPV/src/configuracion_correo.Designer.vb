<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class configuracion_correo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.servi_smpt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.port_smpt = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.usu_smpt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pass_smpt = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 18)
        Me.Label1.Text = "Servidor SMTP"
        Me.Controls.Add(Me.Label1)
        Me.servi_smpt.Location = New System.Drawing.Point(115, 10)
        Me.servi_smpt.Name = "servi_smpt"
        Me.servi_smpt.Size = New System.Drawing.Size(250, 22)
        Me.Controls.Add(Me.servi_smpt)
        Me.Label2.Location = New System.Drawing.Point(10, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 18)
        Me.Label2.Text = "Puerto"
        Me.Controls.Add(Me.Label2)
        Me.port_smpt.Location = New System.Drawing.Point(115, 40)
        Me.port_smpt.Name = "port_smpt"
        Me.port_smpt.Size = New System.Drawing.Size(80, 22)
        Me.Controls.Add(Me.port_smpt)
        Me.CheckBox1.Location = New System.Drawing.Point(10, 70)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(250, 22)
        Me.CheckBox1.Text = "Necesita credenciales"
        Me.Controls.Add(Me.CheckBox1)
        Me.Label3.Location = New System.Drawing.Point(10, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.Text = "Usuario"
        Me.Controls.Add(Me.Label3)
        Me.usu_smpt.Location = New System.Drawing.Point(115, 100)
        Me.usu_smpt.Name = "usu_smpt"
        Me.usu_smpt.Size = New System.Drawing.Size(250, 22)
        Me.Controls.Add(Me.usu_smpt)
        Me.Label4.Location = New System.Drawing.Point(10, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 18)
        Me.Label4.Text = "Contraseña"
        Me.Controls.Add(Me.Label4)
        Me.pass_smpt.Location = New System.Drawing.Point(115, 130)
        Me.pass_smpt.Name = "pass_smpt"
        Me.pass_smpt.Size = New System.Drawing.Size(250, 22)
        Me.Controls.Add(Me.pass_smpt)
        Me.Button1.Location = New System.Drawing.Point(155, 165)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Text = "Guardar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(265, 165)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Text = "Salir"
        Me.Controls.Add(Me.Button2)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 210)
        Me.Name = "configuracion_correo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuracion de Correo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents servi_smpt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents port_smpt As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents usu_smpt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pass_smpt As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
