<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArticulosMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FamiliasMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentosMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProveedoresMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguracionMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TPVMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestauranteMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConexionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearBDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsolaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotificacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.datos = New System.Windows.Forms.Panel()
        Me.server = New System.Windows.Forms.TextBox()
        Me.server2 = New System.Windows.Forms.TextBox()
        Me.password = New System.Windows.Forms.TextBox()
        Me.password2 = New System.Windows.Forms.TextBox()
        Me.usu_prin = New System.Windows.Forms.TextBox()
        Me.usu_loc = New System.Windows.Forms.TextBox()
        Me.rut_serv = New System.Windows.Forms.TextBox()
        Me.rut_serv2 = New System.Windows.Forms.TextBox()
        Me.nbd = New System.Windows.Forms.TextBox()
        Me.conn = New System.Windows.Forms.TextBox()
        Me.Local = New System.Windows.Forms.TextBox()
        Me.Nlocal = New System.Windows.Forms.TextBox()
        Me.ntpv = New System.Windows.Forms.TextBox()
        Me.ver = New System.Windows.Forms.TextBox()
        Me.simbolo_moneda = New System.Windows.Forms.TextBox()
        Me.estado = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoMenu, Me.ArticulosMenu, Me.FamiliasMenu, Me.ClientesMenu, Me.DocumentosMenu, Me.ProveedoresMenu, Me.ConfiguracionMenu, Me.TPVMenu, Me.RestauranteMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1024, 24)
        Me.ArchivoMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConexionToolStripMenuItem, Me.CrearBDToolStripMenuItem, Me.ConsolaToolStripMenuItem, Me.NotificacionesToolStripMenuItem, Me.AyudaToolStripMenuItem, Me.SalirToolStripMenuItem})
        Me.ArchivoMenu.Name = "ArchivoMenu"
        Me.ArchivoMenu.Text = "Archivo"
        Me.ArticulosMenu.Name = "ArticulosMenu"
        Me.ArticulosMenu.Text = "Artículos"
        Me.FamiliasMenu.Name = "FamiliasMenu"
        Me.FamiliasMenu.Text = "Familias e IVA"
        Me.ClientesMenu.Name = "ClientesMenu"
        Me.ClientesMenu.Text = "Clientes"
        Me.DocumentosMenu.Name = "DocumentosMenu"
        Me.DocumentosMenu.Text = "Pedidos, albaranes y facturas"
        Me.ProveedoresMenu.Name = "ProveedoresMenu"
        Me.ProveedoresMenu.Text = "Proveedores"
        Me.ConfiguracionMenu.Name = "ConfiguracionMenu"
        Me.ConfiguracionMenu.Text = "Configuración"
        Me.TPVMenu.Name = "TPVMenu"
        Me.TPVMenu.Text = "TPV"
        Me.RestauranteMenu.Name = "RestauranteMenu"
        Me.RestauranteMenu.Text = "Restaurante"
        Me.ConexionToolStripMenuItem.Name = "ConexionToolStripMenuItem"
        Me.ConexionToolStripMenuItem.Text = "Datos de conexión"
        Me.CrearBDToolStripMenuItem.Name = "CrearBDToolStripMenuItem"
        Me.CrearBDToolStripMenuItem.Text = "Crear Base de Datos"
        Me.ConsolaToolStripMenuItem.Name = "ConsolaToolStripMenuItem"
        Me.ConsolaToolStripMenuItem.Text = "Consola"
        Me.NotificacionesToolStripMenuItem.Name = "NotificacionesToolStripMenuItem"
        Me.NotificacionesToolStripMenuItem.Text = "Notificaciones"
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Text = "Salir"
        Me.datos.Visible = False
        Me.datos.Name = "datos"
        Me.server.Name = "server"
        Me.datos.Controls.Add(Me.server)
        Me.server2.Name = "server2"
        Me.datos.Controls.Add(Me.server2)
        Me.password.Name = "password"
        Me.datos.Controls.Add(Me.password)
        Me.password2.Name = "password2"
        Me.datos.Controls.Add(Me.password2)
        Me.usu_prin.Name = "usu_prin"
        Me.datos.Controls.Add(Me.usu_prin)
        Me.usu_loc.Name = "usu_loc"
        Me.datos.Controls.Add(Me.usu_loc)
        Me.rut_serv.Name = "rut_serv"
        Me.datos.Controls.Add(Me.rut_serv)
        Me.rut_serv2.Name = "rut_serv2"
        Me.datos.Controls.Add(Me.rut_serv2)
        Me.nbd.Name = "nbd"
        Me.datos.Controls.Add(Me.nbd)
        Me.conn.Name = "conn"
        Me.datos.Controls.Add(Me.conn)
        Me.Local.Name = "Local"
        Me.datos.Controls.Add(Me.Local)
        Me.Nlocal.Name = "Nlocal"
        Me.datos.Controls.Add(Me.Nlocal)
        Me.ntpv.Name = "ntpv"
        Me.datos.Controls.Add(Me.ntpv)
        Me.ver.Name = "ver"
        Me.datos.Controls.Add(Me.ver)
        Me.simbolo_moneda.Name = "simbolo_moneda"
        Me.datos.Controls.Add(Me.simbolo_moneda)
        Me.conn.Text = "1"
        Me.estado.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.estado.Name = "estado"
        Me.estado.Size = New System.Drawing.Size(1024, 20)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 600)
        Me.Controls.Add(Me.estado)
        Me.Controls.Add(Me.datos)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "D-TPV"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArchivoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArticulosMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FamiliasMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentosMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProveedoresMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguracionMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TPVMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestauranteMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConexionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CrearBDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsolaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotificacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents datos As System.Windows.Forms.Panel
    Friend WithEvents server As System.Windows.Forms.TextBox
    Friend WithEvents server2 As System.Windows.Forms.TextBox
    Friend WithEvents password As System.Windows.Forms.TextBox
    Friend WithEvents password2 As System.Windows.Forms.TextBox
    Friend WithEvents usu_prin As System.Windows.Forms.TextBox
    Friend WithEvents usu_loc As System.Windows.Forms.TextBox
    Friend WithEvents rut_serv As System.Windows.Forms.TextBox
    Friend WithEvents rut_serv2 As System.Windows.Forms.TextBox
    Friend WithEvents nbd As System.Windows.Forms.TextBox
    Friend WithEvents conn As System.Windows.Forms.TextBox
    Friend WithEvents Local As System.Windows.Forms.TextBox
    Friend WithEvents Nlocal As System.Windows.Forms.TextBox
    Friend WithEvents ntpv As System.Windows.Forms.TextBox
    Friend WithEvents ver As System.Windows.Forms.TextBox
    Friend WithEvents simbolo_moneda As System.Windows.Forms.TextBox
    Friend WithEvents estado As System.Windows.Forms.Label
End Class
