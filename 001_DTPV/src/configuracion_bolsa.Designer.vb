<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class configuracion_bolsa
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.pc1 = New System.Windows.Forms.PictureBox()
        Me.pcr1 = New System.Windows.Forms.PictureBox()
        Me.pc2 = New System.Windows.Forms.PictureBox()
        Me.pcr2 = New System.Windows.Forms.PictureBox()
        Me.pc3 = New System.Windows.Forms.PictureBox()
        Me.pcr3 = New System.Windows.Forms.PictureBox()
        Me.pc4 = New System.Windows.Forms.PictureBox()
        Me.pcr4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'pc1
        '
        Me.pc1.Location = New System.Drawing.Point(20, 40)
        Me.pc1.Name = "pc1"
        Me.pc1.Size = New System.Drawing.Size(200, 60)
        Me.pc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pc1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pc1.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pcr1
        '
        Me.pcr1.Location = New System.Drawing.Point(20, 140)
        Me.pcr1.Name = "pcr1"
        Me.pcr1.Size = New System.Drawing.Size(200, 60)
        Me.pcr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcr1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pcr1.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pc2
        '
        Me.pc2.Location = New System.Drawing.Point(230, 40)
        Me.pc2.Name = "pc2"
        Me.pc2.Size = New System.Drawing.Size(200, 60)
        Me.pc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pc2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pc2.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pcr2
        '
        Me.pcr2.Location = New System.Drawing.Point(230, 140)
        Me.pcr2.Name = "pcr2"
        Me.pcr2.Size = New System.Drawing.Size(200, 60)
        Me.pcr2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcr2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pcr2.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pc3
        '
        Me.pc3.Location = New System.Drawing.Point(440, 40)
        Me.pc3.Name = "pc3"
        Me.pc3.Size = New System.Drawing.Size(200, 60)
        Me.pc3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pc3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pc3.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pcr3
        '
        Me.pcr3.Location = New System.Drawing.Point(440, 140)
        Me.pcr3.Name = "pcr3"
        Me.pcr3.Size = New System.Drawing.Size(200, 60)
        Me.pcr3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcr3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pcr3.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pc4
        '
        Me.pc4.Location = New System.Drawing.Point(650, 40)
        Me.pc4.Name = "pc4"
        Me.pc4.Size = New System.Drawing.Size(200, 60)
        Me.pc4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pc4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pc4.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pcr4
        '
        Me.pcr4.Location = New System.Drawing.Point(650, 140)
        Me.pcr4.Name = "pcr4"
        Me.pcr4.Size = New System.Drawing.Size(200, 60)
        Me.pcr4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcr4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pcr4.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Cabeceras normales (pulse una imagen para cambiarla)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Cabeceras en Crack"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(740, 215)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Text = "Cerrar"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Imagenes|*.jpg;*.bmp;*.gif;*.png"
        '
        'configuracion_bolsa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 260)
        Me.Controls.Add(Me.pc1)
        Me.Controls.Add(Me.pcr1)
        Me.Controls.Add(Me.pc2)
        Me.Controls.Add(Me.pcr2)
        Me.Controls.Add(Me.pc3)
        Me.Controls.Add(Me.pcr3)
        Me.Controls.Add(Me.pc4)
        Me.Controls.Add(Me.pcr4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "configuracion_bolsa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Configuracion de Bolsa"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pc1 As System.Windows.Forms.PictureBox
    Friend WithEvents pcr1 As System.Windows.Forms.PictureBox
    Friend WithEvents pc2 As System.Windows.Forms.PictureBox
    Friend WithEvents pcr2 As System.Windows.Forms.PictureBox
    Friend WithEvents pc3 As System.Windows.Forms.PictureBox
    Friend WithEvents pcr3 As System.Windows.Forms.PictureBox
    Friend WithEvents pc4 As System.Windows.Forms.PictureBox
    Friend WithEvents pcr4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
