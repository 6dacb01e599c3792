Imports MySql.Data.MySqlClient
Imports System.IO

''' <summary>
''' Settings and administration (company, tills, shops, countries, currencies, payment
''' methods, load from the main server, sales chart, exchange-style pricing screen).
''' </summary>
Partial Class Form1

    Private Sub menu_configuracion()
        Dim items As New List(Of ToolStripItem)
        For Each par In New (String, Action)() {
            ("Empresa", AddressOf abrir_empresa),
            ("TPV´s", Sub()
                          showgrid3()
                          tpvs.Show()
                      End Sub),
            ("Divisas", Sub()
                            llenar_divisas_divisa_Cuadro()
                            divisas.Show()
                        End Sub),
            ("Cargar desde el Servidor Principal", Sub() COPIA_SEGURIDAD.Show()),
            ("Grafico de Ventas", Sub() grafico.Show()),
            ("Configuracion de Bolsa", Sub() configuracion_bolsa.Show())}
            Dim accion = par.Item2
            Dim it As New ToolStripMenuItem(par.Item1)
            AddHandler it.Click, Sub(s, e) accion()
            items.Add(it)
        Next
        ConfiguracionMenu.DropDownItems.AddRange(items.ToArray())
    End Sub

    ''' <summary>
    ''' The company window (callers read its boxes, e.g. Form1.empresa.nif.Text).
    ''' </summary>
    Friend ReadOnly Property empresa As empresa
        Get
            Return Global.D_TPV.My.MyProject.Forms.empresa
        End Get
    End Property

    ''' <summary>
    ''' Opens the company window with the saved company data (row id 1).
    ''' </summary>
    Sub abrir_empresa()
        Dim t = tabla_sql("SELECT * FROM empresa WHERE id = 1")
        If t.Rows.Count > 0 Then
            Dim r = t.Rows(0)
            empresa.nempresa.Text = Convert.ToString(r("empresa"))
            empresa.nif.Text = Convert.ToString(r("nif"))
            empresa.direccion.Text = Convert.ToString(r("direccion"))
            empresa.telefono.Text = Convert.ToString(r("telefono"))
            empresa.email.Text = Convert.ToString(r("email"))
            empresa.ciudad.Text = Convert.ToString(r("ciudad"))
            empresa.n_cuenta.Text = Convert.ToString(r("n_cuenta"))
        End If
        empresa.Show()
    End Sub

    ''' <summary>
    ''' Saves the company data (row id 1) with the logo the company window last loaded (nom2).
    ''' </summary>
    Sub update_empresa(ByVal nombre As String, ByVal nif As String, ByVal direccion As String, ByVal telefono As String, ByVal email As String, ByVal ciudad As String, ByVal n_cuenta As String)
        valor_sql("INSERT INTO empresa (id, empresa, nif, direccion, telefono, email, ciudad, n_cuenta) VALUES (1, @empresa, @nif, @direccion, @telefono, @email, @ciudad, @n_cuenta) " &
                  "ON DUPLICATE KEY UPDATE empresa = @empresa, nif = @nif, direccion = @direccion, telefono = @telefono, email = @email, ciudad = @ciudad, n_cuenta = @n_cuenta",
                  "@empresa", nombre, "@nif", nif, "@direccion", direccion, "@telefono", telefono, "@email", email, "@ciudad", ciudad, "@n_cuenta", n_cuenta)
        If File.Exists(empresa.nom2.Text) Then
            valor_sql("UPDATE empresa SET file_name = @file_name, file = @file WHERE id = 1", "@file_name", empresa.nom2.Text, "@file", File.ReadAllBytes(empresa.nom2.Text))
        End If
    End Sub

    ''' <summary>
    ''' Saves the same company data (no account) on the local server, so both servers agree.
    ''' </summary>
    Sub update_empresa_iad(ByVal nombre As String, ByVal nif As String, ByVal direccion As String, ByVal telefono As String, ByVal email As String, ByVal ciudad As String)
        Dim p As New Dictionary(Of String, Object) From {
            {"@empresa", nombre}, {"@nif", nif}, {"@direccion", direccion}, {"@telefono", telefono},
            {"@email", email}, {"@ciudad", ciudad}}
        Try
            Using con As New MySqlConnection(cadena_conexion(server2.Text, usu_loc.Text, password2.Text, nbd.Text)),
                  cmd As New MySqlCommand("INSERT INTO empresa (id, empresa, nif, direccion, telefono, email, ciudad) VALUES (1, @empresa, @nif, @direccion, @telefono, @email, @ciudad) " &
                                          "ON DUPLICATE KEY UPDATE empresa = @empresa, nif = @nif, direccion = @direccion, telefono = @telefono, email = @email, ciudad = @ciudad", con)
                For Each v In p
                    cmd.Parameters.AddWithValue(v.Key, v.Value)
                Next
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            gestion_de_error(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Next till code: the highest id plus one.
    ''' </summary>
    Function ulttpv() As String
        Return Convert.ToString(tabla_sql("SELECT IFNULL(MAX(id), 0) + 1 FROM tpv").Rows(0)(0))
    End Function

    ''' <summary>
    ''' Text before the first space of a list item ("3 Centro" gives "3").
    ''' </summary>
    Private Function codigo_de(ByVal item As Object) As String
        Dim s = Convert.ToString(item)
        Return If(s.Contains(" "), s.Substring(0, s.IndexOf(" ")), s)
    End Function

    ''' <summary>
    ''' Saves the till typed in alta_tpvs.
    ''' </summary>
    Sub nuevatpv()
        With alta_tpvs
            valor_sql("INSERT INTO tpv (id, n_local, descripcion, tarifa, familia, dto_vip, eur_punto, serv_bolsa, usa_bolsa) " &
                      "VALUES (@id, @n_local, @descripcion, @tarifa, @familia, @dto_vip, @eur_punto, @serv_bolsa, @usa_bolsa)",
                      "@id", .codseccion.Text, "@n_local", codigo_de(.depsec.SelectedItem), "@descripcion", .descseccion.Text,
                      "@tarifa", .ComboBox1.SelectedIndex, "@familia", codigo_de(.ComboBox2.SelectedItem), "@dto_vip", .TextBox1.Text,
                      "@eur_punto", .eur_punt.Text, "@serv_bolsa", If(.es_Serv_bolsa.Checked, "1", "0"), "@usa_bolsa", If(.es_tpv_usa_bolsa.Checked, "1", "0"))
        End With
    End Sub

    ''' <summary>
    ''' Creates a till's rate table: one row per weekday (1 Monday .. 7 Sunday) and hour (0 .. 23)
    ''' with the till's default rate, family and discount.
    ''' </summary>
    Sub crear_tabla_tarifas(ByVal nombre As String, ByVal tarifa As String, ByVal familia As String, ByVal dto As String)
        Using con As New MySqlConnection(dbCon.ConnectionString), cmd As New MySqlCommand()
            con.Open()
            cmd.Connection = con
            cmd.CommandText = "CREATE TABLE IF NOT EXISTS `" & nombre & "` (id INT NOT NULL AUTO_INCREMENT, Dia_Semana VARCHAR(20) DEFAULT '0', " &
                              "Tramo_horario VARCHAR(20) DEFAULT '0', tarifa VARCHAR(10) DEFAULT '0', familia VARCHAR(10) DEFAULT '0', dto VARCHAR(10) DEFAULT '0', PRIMARY KEY (id))"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO `" & nombre & "` (Dia_Semana, Tramo_horario, tarifa, familia, dto) VALUES (@dia, @hora, @tarifa, @familia, @dto)"
            cmd.Parameters.AddWithValue("@tarifa", tarifa)
            cmd.Parameters.AddWithValue("@familia", familia)
            cmd.Parameters.AddWithValue("@dto", dto)
            cmd.Parameters.Add("@dia", MySqlDbType.VarChar)
            cmd.Parameters.Add("@hora", MySqlDbType.VarChar)
            For dia = 1 To 7
                For hora = 0 To 23
                    cmd.Parameters("@dia").Value = dia.ToString
                    cmd.Parameters("@hora").Value = hora.ToString
                    cmd.ExecuteNonQuery()
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Fills the tills grid, only the chosen shop's when one is chosen.
    ''' </summary>
    Sub showgrid3()
        Dim sql = "SELECT t.id AS Codigo, t.descripcion AS Descripcion, t.n_local AS Local, l.descripcion AS Desc_Local, t.tarifa AS Tarifa, t.familia AS Familia FROM tpv t LEFT JOIN locales l ON l.id = t.n_local"
        If tpvs.depsec.SelectedIndex > 0 Then sql &= " WHERE t.n_local = @local"
        tpvs.DataGrid4.DataSource = tabla_sql(sql & " ORDER BY t.id", "@local", codigo_de(tpvs.depsec.SelectedItem))
    End Sub

    ''' <summary>
    ''' Fills the main family list of alta_tpvs ("codigo descripcion") after its placeholder.
    ''' </summary>
    Sub llenarfamtpv()
        With alta_tpvs.ComboBox2
            .Items.Clear()
            .Items.Add("Seleccionar Familia")
            For Each r As DataRow In tabla_sql("SELECT id, descripcion FROM familias ORDER BY id").Rows
                .Items.Add(r("id").ToString & " " & r("descripcion").ToString)
            Next
            .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Saves the shop typed in alta_locales.
    ''' </summary>
    Sub nuevodepartamento()
        valor_sql("INSERT INTO locales (descripcion) VALUES (@descripcion)", "@descripcion", alta_locales.descdepartamento.Text)
    End Sub

    ''' <summary>
    ''' Saves modificar_local's description for shop cod.
    ''' </summary>
    Sub guardardepartamento(ByVal cod As String)
        valor_sql("UPDATE locales SET descripcion = @descripcion WHERE id = @id", "@descripcion", modificar_local.local.Text, "@id", cod)
    End Sub

    ''' <summary>
    ''' Shows the name of country cod in ALTA_PROVINCIA.
    ''' </summary>
    Sub busqu_pais_alta_provee(ByVal cod As String)
        Dim t = tabla_sql("SELECT descripcion FROM paises WHERE id = @id", "@id", cod)
        If t.Rows.Count > 0 Then ALTA_PROVINCIA.pais.Text = t.Rows(0)(0).ToString
    End Sub

    ''' <summary>
    ''' Shows the code (four digits) of the country named nombre in ALTA_PROVINCIA.
    ''' </summary>
    Sub busqu_pais_alta_provee_nombre(ByVal nombre As String)
        Dim t = tabla_sql("SELECT id FROM paises WHERE descripcion = @d", "@d", nombre)
        If t.Rows.Count > 0 Then ALTA_PROVINCIA.cod_pais.Text = t.Rows(0)(0).ToString.PadLeft(4, "0"c)
    End Sub

    ''' <summary>
    ''' Fills the currencies grid.
    ''' </summary>
    Sub llenar_divisas_divisa_Cuadro()
        divisas.DataGrid4.DataSource = tabla_sql("SELECT id AS Codigo, descripcion AS Descripcion, simbolo AS Simbolo FROM divisas ORDER BY id")
    End Sub

    ''' <summary>
    ''' Next currency code: the highest id plus one.
    ''' </summary>
    Function ultdiv() As String
        Return Convert.ToString(tabla_sql("SELECT IFNULL(MAX(id), 0) + 1 FROM divisas").Rows(0)(0))
    End Function

    ''' <summary>
    ''' Stores setting number n (configuracion id n).
    ''' </summary>
    Sub UPDATE_CONFIGURACION(ByVal valor As String, ByVal n As Integer)
        insertar_Configuracion(n.ToString, valor, True)
    End Sub

    ''' <summary>
    ''' Whole minutes from desde to hasta.
    ''' </summary>
    Function sTiempo_minutos(ByVal desde As Date, ByVal hasta As Date) As String
        Return DateDiff(DateInterval.Minute, desde, hasta).ToString
    End Function
End Class
