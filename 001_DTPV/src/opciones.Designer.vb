<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class opciones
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_ticket = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.n_copias = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.pde = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pdea = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TA1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TA2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TA3 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TA4 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TA5 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TA6 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TA7 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TA8 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.t_ocultar_Asis = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Texto antes del nº de ticket"
        '
        'txt_ticket
        '
        Me.txt_ticket.Location = New System.Drawing.Point(230, 12)
        Me.txt_ticket.Name = "txt_ticket"
        Me.txt_ticket.Size = New System.Drawing.Size(200, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Copias del ticket"
        '
        'n_copias
        '
        Me.n_copias.Location = New System.Drawing.Point(230, 40)
        Me.n_copias.Name = "n_copias"
        Me.n_copias.Size = New System.Drawing.Size(40, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Dígito cód. barras especial familia"
        '
        'pde
        '
        Me.pde.Location = New System.Drawing.Point(230, 68)
        Me.pde.Name = "pde"
        Me.pde.Size = New System.Drawing.Size(30, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Dígito cód. barras especial artículo"
        '
        'pdea
        '
        Me.pdea.Location = New System.Drawing.Point(230, 96)
        Me.pdea.Name = "pdea"
        Me.pdea.Size = New System.Drawing.Size(30, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Pie de ticket, línea 1"
        '
        'TA1
        '
        Me.TA1.Location = New System.Drawing.Point(230, 124)
        Me.TA1.Name = "TA1"
        Me.TA1.Size = New System.Drawing.Size(300, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Pie de ticket, línea 2"
        '
        'TA2
        '
        Me.TA2.Location = New System.Drawing.Point(230, 152)
        Me.TA2.Name = "TA2"
        Me.TA2.Size = New System.Drawing.Size(300, 20)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Pie de ticket, línea 3"
        '
        'TA3
        '
        Me.TA3.Location = New System.Drawing.Point(230, 180)
        Me.TA3.Name = "TA3"
        Me.TA3.Size = New System.Drawing.Size(300, 20)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 211)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Pie de ticket, línea 4"
        '
        'TA4
        '
        Me.TA4.Location = New System.Drawing.Point(230, 208)
        Me.TA4.Name = "TA4"
        Me.TA4.Size = New System.Drawing.Size(300, 20)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 239)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Pie de ticket, línea 5"
        '
        'TA5
        '
        Me.TA5.Location = New System.Drawing.Point(230, 236)
        Me.TA5.Name = "TA5"
        Me.TA5.Size = New System.Drawing.Size(300, 20)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 267)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Pie de ticket, línea 6"
        '
        'TA6
        '
        Me.TA6.Location = New System.Drawing.Point(230, 264)
        Me.TA6.Name = "TA6"
        Me.TA6.Size = New System.Drawing.Size(300, 20)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 295)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Pie de ticket, línea 7"
        '
        'TA7
        '
        Me.TA7.Location = New System.Drawing.Point(230, 292)
        Me.TA7.Name = "TA7"
        Me.TA7.Size = New System.Drawing.Size(300, 20)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 323)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Pie de ticket, línea 8"
        '
        'TA8
        '
        Me.TA8.Location = New System.Drawing.Point(230, 320)
        Me.TA8.Name = "TA8"
        Me.TA8.Size = New System.Drawing.Size(300, 20)
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(12, 360)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Text = "Ocultar la pantalla de asistencias tras"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(310, 361)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "segundos"
        '
        't_ocultar_Asis
        '
        Me.t_ocultar_Asis.Location = New System.Drawing.Point(260, 358)
        Me.t_ocultar_Asis.Name = "t_ocultar_Asis"
        Me.t_ocultar_Asis.Size = New System.Drawing.Size(40, 20)
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(12, 388)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Text = "Imprimir ticket de cada asistencia"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 420)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Text = "Guardar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(130, 420)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Text = "Salir"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'opciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 462)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_ticket)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.n_copias)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.pde)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.pdea)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TA1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TA2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TA3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TA4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TA5)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TA6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TA7)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TA8)
        Me.Controls.Add(Me.CheckBox28)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.t_ocultar_Asis)
        Me.Controls.Add(Me.CheckBox30)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "opciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_ticket As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents n_copias As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pde As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pdea As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TA1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TA2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TA3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TA4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TA5 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TA6 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TA7 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TA8 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents t_ocultar_Asis As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
