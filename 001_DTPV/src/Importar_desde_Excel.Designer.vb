<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Importar_desde_Excel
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
        Me.archivo = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tcli = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.resultado = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 18)
        Me.Label1.Text = "Archivo"
        Me.Controls.Add(Me.Label1)
        Me.archivo.Location = New System.Drawing.Point(75, 10)
        Me.archivo.Name = "archivo"
        Me.archivo.Size = New System.Drawing.Size(420, 22)
        Me.Controls.Add(Me.archivo)
        Me.Button3.Location = New System.Drawing.Point(505, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 26)
        Me.Button3.Text = "Examinar"
        Me.Controls.Add(Me.Button3)
        Me.Label2.Location = New System.Drawing.Point(10, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 18)
        Me.Label2.Text = "Tipo de cliente"
        Me.Controls.Add(Me.Label2)
        Me.Tcli.Location = New System.Drawing.Point(105, 40)
        Me.Tcli.Name = "Tcli"
        Me.Tcli.Size = New System.Drawing.Size(200, 22)
        Me.Tcli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.Tcli)
        Me.CheckBox1.Location = New System.Drawing.Point(320, 40)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(220, 22)
        Me.CheckBox1.Text = "La primera fila es cabecera"
        Me.Controls.Add(Me.CheckBox1)
        Me.DataGrid1.Location = New System.Drawing.Point(10, 70)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(595, 260)
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Controls.Add(Me.DataGrid1)
        Me.Label3.Location = New System.Drawing.Point(10, 335)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(595, 18)
        Me.Label3.Text = "Columnas: nombre, apellidos, DNI, telefono, email, direccion, nº tarjeta"
        Me.Controls.Add(Me.Label3)
        Me.resultado.Location = New System.Drawing.Point(10, 358)
        Me.resultado.Name = "resultado"
        Me.resultado.Size = New System.Drawing.Size(400, 18)
        Me.Controls.Add(Me.resultado)
        Me.Button1.Location = New System.Drawing.Point(395, 380)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Text = "Importar"
        Me.Controls.Add(Me.Button1)
        Me.Button2.Location = New System.Drawing.Point(505, 380)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Text = "Salir"
        Me.Controls.Add(Me.Button2)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 420)
        Me.Name = "Importar_desde_Excel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar Clientes desde Excel"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents archivo As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tcli As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents resultado As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
