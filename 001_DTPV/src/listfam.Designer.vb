<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class listfam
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
        Me.cod = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.desc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grupo = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.iva = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.Text = "Codigo:"
        '
        'cod
        '
        Me.cod.Location = New System.Drawing.Point(100, 12)
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(80, 20)
        Me.cod.Text = ""
        Me.cod.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.Text = "Descripcion:"
        '
        'desc
        '
        Me.desc.Location = New System.Drawing.Point(100, 42)
        Me.desc.Name = "desc"
        Me.desc.Size = New System.Drawing.Size(250, 20)
        Me.desc.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.Text = "Grupo:"
        '
        'grupo
        '
        Me.grupo.Location = New System.Drawing.Point(100, 72)
        Me.grupo.Name = "grupo"
        Me.grupo.Size = New System.Drawing.Size(250, 21)
        Me.grupo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.Text = "Tipo de IVA:"
        '
        'iva
        '
        Me.iva.Location = New System.Drawing.Point(100, 102)
        Me.iva.Name = "iva"
        Me.iva.Size = New System.Drawing.Size(80, 21)
        Me.iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Timer1
        '
        Me.Timer1.Interval = 100
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(100, 140)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.Text = "Guardar"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(250, 140)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.Text = "Cerrar"
        '
        'listfam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(370, 180)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.desc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grupo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.iva)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "listfam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Modificar Familia"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents desc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grupo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents iva As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
