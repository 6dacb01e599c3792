Imports MySql.Data.MySqlClient
Imports System.IO

''' <summary>
''' The main window. It holds the connection settings in its hidden boxes, the connections every
''' screen uses, and the menu that opens each screen no other screen opens. Each part of the
''' program adds its members and menu items in a partial file of its own (Form1.*.vb).
''' </summary>
Public Class Form1
    Public dbCon, dbCon2, dbCon3, dbCon4, dbCon6, dbCon6_2, dbCon7 As MySqlConnection
    Public N_usuario As String = ""
    Public ID_Usuario As String = ""
    Public es_gestion As String = "1"

    ' Each part adds its menu items in its own partial file.
    Partial Private Sub menu_articulos()
    End Sub
    Partial Private Sub menu_familias()
    End Sub
    Partial Private Sub menu_clientes()
    End Sub
    Partial Private Sub menu_documentos()
    End Sub
    Partial Private Sub menu_proveedores()
    End Sub
    Partial Private Sub menu_configuracion()
    End Sub
    Partial Private Sub menu_tpv()
    End Sub
    Partial Private Sub menu_restaurante()
    End Sub
    Partial Private Sub menu_comunes()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        menu_comunes()
        menu_articulos()
        menu_familias()
        menu_clientes()
        menu_documentos()
        menu_proveedores()
        menu_configuracion()
        menu_tpv()
        menu_restaurante()
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Called by ini at the start: loads the saved settings, connects (main server first, the
    ''' local one when the main can't be reached) and shows the main window. Without a working
    ''' connection it opens the connection settings.
    ''' </summary>
    Sub iniciar_todo()
        server.Text = My.Settings.ip_servidor_principal
        server2.Text = My.Settings.ip_servidor_local
        password.Text = My.Settings.pass_servidor_principal
        password2.Text = My.Settings.pass_Servidor_local
        usu_prin.Text = My.Settings.usuario_principal
        usu_loc.Text = My.Settings.usuario_local
        rut_serv.Text = My.Settings.ruta_comp_servidor_principal
        rut_serv2.Text = My.Settings.ruta_comp_servidor_local
        nbd.Text = My.Settings.n_bd
        Nlocal.Text = If(My.Settings.n_local = "", "1", My.Settings.n_local)
        ntpv.Text = If(My.Settings.n_tpv = "", "1", My.Settings.n_tpv)
        simbolo_moneda.Text = If(My.Settings.Simbolo_moneda = "", "€", My.Settings.Simbolo_moneda)
        ver.Text = Application.ProductVersion
        Me.Show()
        If Not conectar() Then abrir_datcon()
    End Sub

    ''' <summary>
    ''' Connects with the boxes: the main server first, skipped when its address doesn't answer a
    ''' ping (a name can't be pinged and is tried), then the local one. True when connected.
    ''' </summary>
    Function conectar() As Boolean
        For Each c As String In {"1", "2"}
            Try
                If c = "1" AndAlso Not reconexion.test(server.Text) Then Continue For
            Catch
            End Try
            conn.Text = c
            Conexion()
            Try
                dbCon.Open()
                dbCon.Close()
                ' The printouts head with this shop's name (Nlocal's in locales), once the tables are there.
                Try
                    Local.Text = Convert.ToString(valor_sql("SELECT descripcion FROM locales WHERE id = @id", "@id", Val(Nlocal.Text)))
                Catch
                End Try
                estado.Text = "Conectado a " & nbd.Text & " (" & If(c = "1", server.Text, server2.Text) & ")"
                Return True
            Catch ex As Exception
                estado.Text = "Sin conexión: " & ex.Message
            End Try
        Next
        Return False
    End Function

    ''' <summary>
    ''' Opens datcon with the saved settings in its boxes (its own defaults where none is saved).
    ''' </summary>
    Sub abrir_datcon()
        With My.Settings
            For Each p In {(datcon.serv, .ip_servidor_principal), (datcon.serv2, .ip_servidor_local), (datcon.usu_prin, .usuario_principal),
                           (datcon.usu_loc, .usuario_local), (datcon.pass, .pass_servidor_principal), (datcon.pass2, .pass_Servidor_local),
                           (datcon.nbd, .n_bd), (datcon.rut, .ruta_comp_servidor_principal), (datcon.rut2, .ruta_comp_servidor_local)}
                If p.Item2 <> "" Then p.Item1.Text = p.Item2
            Next
        End With
        datcon.Show()
    End Sub

    ''' <summary>
    ''' Builds every connection from the boxes: conn "1" uses the main server, "2" the local one.
    ''' </summary>
    Sub Conexion()
        Dim cadena As String
        If conn.Text = "1" Then
            cadena = cadena_conexion(server.Text, usu_prin.Text, password.Text, nbd.Text)
        Else
            cadena = cadena_conexion(server2.Text, usu_loc.Text, password2.Text, nbd.Text)
        End If
        dbCon = New MySqlConnection(cadena)
        dbCon2 = New MySqlConnection(cadena)
        dbCon3 = New MySqlConnection(cadena)
        dbCon4 = New MySqlConnection(cadena)
        dbCon6 = New MySqlConnection(cadena)
        dbCon6_2 = New MySqlConnection(cadena)
        dbCon7 = New MySqlConnection(cadena)
    End Sub

    Function cadena_conexion(servidor As String, usuario As String, clave As String, bd As String) As String
        Dim b As New MySqlConnectionStringBuilder()
        b.Server = servidor
        b.UserID = usuario
        b.Password = clave
        If bd <> "" Then b.Database = bd
        b.SslMode = MySqlSslMode.None
        b.AllowUserVariables = True
        b.PersistSecurityInfo = True
        b.CharacterSet = "utf8"
        Return b.ConnectionString
    End Function

    ''' <summary>
    ''' Runs a query or command on a connection of its own and gives back its rows; the parameters
    ''' come as name/value pairs ("@id", 3, ...).
    ''' </summary>
    Function tabla_sql(ByVal sql As String, ByVal ParamArray pares() As Object) As DataTable
        Dim t As New DataTable
        Using con As New MySqlConnection(dbCon.ConnectionString), cmd As New MySqlCommand(sql, con)
            For i As Integer = 0 To pares.Length - 2 Step 2
                cmd.Parameters.AddWithValue(pares(i), pares(i + 1))
            Next
            Call New MySqlDataAdapter(cmd).Fill(t)
        End Using
        Return t
    End Function

    ''' <summary>
    ''' The same, giving back the first value it reads: Nothing when there is none or it is NULL.
    ''' </summary>
    Function valor_sql(ByVal sql As String, ByVal ParamArray pares() As Object) As Object
        Dim t = tabla_sql(sql, pares)
        If t.Rows.Count = 0 OrElse IsDBNull(t.Rows(0)(0)) Then Return Nothing
        Return t.Rows(0)(0)
    End Function

    ''' <summary>
    ''' Stores a setting in the configuracion table (id, valor); reemplazar overwrites an existing one.
    ''' </summary>
    Sub insertar_Configuracion(ByVal id As String, ByVal valor As String, ByVal reemplazar As Boolean)
        Try
            tabla_sql(If(reemplazar, "REPLACE", "INSERT IGNORE") & " INTO configuracion (id, valor) VALUES (@id, @valor)", "@id", id, "@valor", valor)
        Catch ex As Exception
            gestion_de_error(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Records an error: shown in the status line and kept as a notification.
    ''' </summary>
    Sub gestion_de_error(ByVal mensaje As String)
        estado.Text = mensaje
        insertar_notificacion(mensaje)
    End Sub

    ''' <summary>
    ''' Keeps an internal notification (date and text) in the notificaciones table.
    ''' </summary>
    Sub insertar_notificacion(ByVal texto As String)
        Try
            tabla_sql("INSERT INTO notificaciones (fecha, texto) VALUES (@fecha, @texto)", "@fecha", Now, "@texto", texto)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fills the notificaciones window's grid with the notifications between its two dates.
    ''' </summary>
    Sub show_notificaciones()
        Dim desde As Date = If(IsDate(notificaciones.fechalistados1.Text), CDate(notificaciones.fechalistados1.Text), Date.MinValue)
        Dim hasta As Date = If(IsDate(notificaciones.fechalistados2.Text), CDate(notificaciones.fechalistados2.Text), Date.MaxValue.AddDays(-1))
        Dim tabla As New DataTable
        Try
            tabla = tabla_sql("SELECT id, fecha, texto FROM notificaciones WHERE fecha >= @desde AND fecha < @hasta ORDER BY fecha DESC", "@desde", desde.Date, "@hasta", hasta.Date.AddDays(1))
        Catch ex As Exception
            estado.Text = ex.Message
        End Try
        notificaciones.DataGrid4.DataSource = tabla
    End Sub

    ''' <summary>
    ''' Writes a grid to a CSV file the user chooses.
    ''' </summary>
    Sub Exportar(ByVal grid As DataGridView)
        Dim dlg As New SaveFileDialog With {.Filter = "CSV (*.csv)|*.csv", .FileName = "exportacion.csv"}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Using w As New StreamWriter(dlg.FileName, False, System.Text.Encoding.UTF8)
            w.WriteLine(String.Join(";", grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)))
            For Each fila As DataGridViewRow In grid.Rows
                If Not fila.IsNewRow Then
                    w.WriteLine(String.Join(";", fila.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value))))
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Gives an amount two decimals in the regional format: "5" -> "5,00", "5,5" -> "5,50" (with
    ''' Spanish settings). Text that is not a number comes back as it was.
    ''' </summary>
    Function poner_ceros_importes(ByVal importe As String) As String
        Dim valor As Double
        If importe Is Nothing OrElse Not Double.TryParse(importe.Trim(), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, valor) Then
            Return importe
        End If
        Return valor.ToString("0.00")
    End Function

    ''' <summary>
    ''' Shows an image kept in the database (its bytes) in a picture box.
    ''' </summary>
    Sub Bytes_imagen(ByVal bytes As Byte(), ByVal nombre As String, ByVal destino As PictureBox)
        Using ms As New MemoryStream(bytes)
            destino.Image = New Bitmap(Image.FromStream(ms))
        End Using
    End Sub

    Function resizeImage(ByVal ruta As String) As Image
        Return redimensionar(ruta, 150, 150)
    End Function

    Function resizeImage_100(ByVal ruta As String) As Image
        Return redimensionar(ruta, 100, 100)
    End Function

    Function resizeImage_200_x_100(ByVal ruta As String) As Image
        Return redimensionar(ruta, 200, 100)
    End Function

    Function resizeImage_200_x_200(ByVal ruta As String) As Image
        Return redimensionar(ruta, 200, 200)
    End Function

    Private Function redimensionar(ByVal ruta As String, ByVal ancho As Integer, ByVal alto As Integer) As Image
        Using original As Image = Image.FromFile(ruta)
            Return New Bitmap(original, ancho, alto)
        End Using
    End Function

    Private Sub ConexionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConexionToolStripMenuItem.Click
        abrir_datcon()
    End Sub

    Private Sub CrearBDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrearBDToolStripMenuItem.Click
        CrearBD.Show()
    End Sub

    Private Sub ConsolaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsolaToolStripMenuItem.Click
        consola.Show()
    End Sub

    Private Sub NotificacionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotificacionesToolStripMenuItem.Click
        notificaciones.Show()
    End Sub

    Private Sub AyudaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AyudaToolStripMenuItem.Click
        Ayuda.Show()
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
