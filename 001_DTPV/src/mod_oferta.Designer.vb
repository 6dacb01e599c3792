<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mod_oferta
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.id_o = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ID_art = New System.Windows.Forms.TextBox()
        Me.nom_art = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fechalistados1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fechalistados2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.iva = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pso1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pco1 = New System.Windows.Forms.TextBox()
        Me.MC1 = New System.Windows.Forms.MonthCalendar()
        Me.MC2 = New System.Windows.Forms.MonthCalendar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.Text = "Oferta:"
        '
        'id_o
        '
        Me.id_o.Location = New System.Drawing.Point(100, 12)
        Me.id_o.Name = "id_o"
        Me.id_o.Size = New System.Drawing.Size(60, 20)
        Me.id_o.Text = ""
        Me.id_o.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.Text = "Articulo:"
        '
        'ID_art
        '
        Me.ID_art.Location = New System.Drawing.Point(100, 42)
        Me.ID_art.Name = "ID_art"
        Me.ID_art.Size = New System.Drawing.Size(60, 20)
        Me.ID_art.Text = ""
        Me.ID_art.ReadOnly = True
        '
        'nom_art
        '
        Me.nom_art.Location = New System.Drawing.Point(170, 45)
        Me.nom_art.Name = "nom_art"
        Me.nom_art.Size = New System.Drawing.Size(270, 13)
        Me.nom_art.Text = "-"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.Text = "Desde dia"
        '
        'fechalistados1
        '
        Me.fechalistados1.Location = New System.Drawing.Point(100, 72)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Size = New System.Drawing.Size(100, 20)
        Me.fechalistados1.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(230, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.Text = "Hasta dia"
        '
        'fechalistados2
        '
        Me.fechalistados2.Location = New System.Drawing.Point(300, 72)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Size = New System.Drawing.Size(100, 20)
        Me.fechalistados2.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.Text = "Tipo de IVA"
        '
        'iva
        '
        Me.iva.Location = New System.Drawing.Point(100, 102)
        Me.iva.Name = "iva"
        Me.iva.Size = New System.Drawing.Size(80, 21)
        Me.iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.Text = "Precio Oferta sin IVA"
        '
        'pso1
        '
        Me.pso1.Location = New System.Drawing.Point(130, 132)
        Me.pso1.Name = "pso1"
        Me.pso1.Size = New System.Drawing.Size(80, 20)
        Me.pso1.Text = "0"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(230, 135)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 13)
        Me.Label7.Text = "Precio Oferta Iva Incluido"
        '
        'pco1
        '
        Me.pco1.Location = New System.Drawing.Point(365, 132)
        Me.pco1.Name = "pco1"
        Me.pco1.Size = New System.Drawing.Size(80, 20)
        Me.pco1.Text = "0"
        '
        'MC1
        '
        Me.MC1.Location = New System.Drawing.Point(100, 94)
        Me.MC1.Name = "MC1"
        Me.MC1.Size = New System.Drawing.Size(227, 162)
        Me.MC1.Visible = False
        '
        'MC2
        '
        Me.MC2.Location = New System.Drawing.Point(220, 94)
        Me.MC2.Name = "MC2"
        Me.MC2.Size = New System.Drawing.Size(227, 162)
        Me.MC2.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(20, 280)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Text = "Guardar"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(170, 280)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 30)
        Me.Button3.Text = "Eliminar Oferta"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(320, 280)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Text = "Cerrar"
        '
        'mod_oferta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(460, 330)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.id_o)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ID_art)
        Me.Controls.Add(Me.nom_art)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fechalistados1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.fechalistados2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.iva)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.pso1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.pco1)
        Me.Controls.Add(Me.MC1)
        Me.Controls.Add(Me.MC2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "mod_oferta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Modificar Oferta"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents id_o As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ID_art As System.Windows.Forms.TextBox
    Friend WithEvents nom_art As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fechalistados2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pso1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pco1 As System.Windows.Forms.TextBox
    Friend WithEvents MC1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents MC2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
