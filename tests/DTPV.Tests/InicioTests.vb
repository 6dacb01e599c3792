Imports D_TPV

''' <summary>
''' Part 0: the start, the connection settings (datcon) and creating the database (CrearBD).
''' </summary>
Public Class InicioTests

    <Fact>
    Public Sub El_inicio_conecta_la_ventana_principal_a_la_base_de_datos()
        Dim bd = NuevaBD("inicio")
        Dim f = Forms.Form1
        Assert.Equal("1", f.conn.Text)
        Assert.Equal(bd, f.nbd.Text)
        f.dbCon.Open()
        Assert.Equal(bd, f.dbCon.Database)
        f.dbCon.Close()
    End Sub

    <Fact>
    Public Sub Sin_servidor_principal_el_inicio_usa_el_local()
        Dim bd = NuevaBD("local")
        D_TPV.My.Settings.ip_servidor_principal = "127.0.0.1:1"
        D_TPV.My.Settings.usuario_principal = "nadie"
        Forms.Form1.iniciar_todo()
        Assert.Equal("2", Forms.Form1.conn.Text)
        Forms.Form1.dbCon.Open()
        Forms.Form1.dbCon.Close()
    End Sub

    <Fact>
    Public Sub Datcon_guarda_lo_escrito_y_el_siguiente_inicio_lo_usa()
        Dim bd = NuevaBD("datcon")
        Dim d = Forms.datcon
        d.serv.Text = Servidor : d.serv2.Text = Servidor
        d.usu_prin.Text = Usuario : d.usu_loc.Text = Usuario
        d.pass.Text = Clave : d.pass2.Text = Clave
        d.nbd.Text = bd : d.rut.Text = "/tmp/huellas" : d.rut2.Text = "/tmp/huellas2"
        d.Show()
        d.Button1.PerformClick()
        Assert.Equal(bd, D_TPV.My.Settings.n_bd)
        Assert.Equal("/tmp/huellas", Forms.Form1.rut_serv.Text)
        Assert.Equal(Servidor, Valor(bd, "SELECT valor FROM configuracion WHERE id = 'server_p.dp'"))
        Assert.Equal("/tmp/huellas2", Valor(bd, "SELECT valor FROM configuracion WHERE id = 'rut_hue_l.dp'"))
        Forms.Form1.iniciar_todo()
        Assert.Equal(bd, Forms.Form1.nbd.Text)
        Assert.Equal("/tmp/huellas2", Forms.Form1.rut_serv2.Text)
    End Sub

    <Fact>
    Public Sub CrearBD_crea_la_base_de_datos_y_sus_tablas()
        Dim bd = NuevaBD("crear")
        Dim tablas = Consulta(bd, "SHOW TABLES").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList()
        Dim esquema = CrearBD.sentencias(IO.File.ReadAllText(CrearBD.ruta_esquema()), True)
        Dim esperadas = esquema.Select(Function(s) System.Text.RegularExpressions.Regex.Match(s, "^CREATE TABLE IF NOT EXISTS `?(\w+)").Groups(1).Value.ToLower()).Where(Function(n) n <> "").Distinct().Count()
        Assert.Contains("configuracion", tablas)
        Assert.Equal(esperadas, tablas.Count)
    End Sub

    <Fact>
    Public Sub Solo_tablas_no_crea_la_base_de_datos()
        Dim c = Forms.CrearBD
        c.serv.Text = Servidor : c.usuario.Text = Usuario : c.pass.Text = Clave
        c.nbd.Text = "no_existe_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        c.CheckBox3.Checked = True
        Assert.ThrowsAny(Of MySqlException)(Sub() c.crear(True))
        c.CheckBox3.Checked = False
    End Sub

    <Fact>
    Public Sub Los_datos_de_muestra_se_omiten_si_se_pide()
        Dim texto = "-- == Parte ==" & vbLf & "CREATE TABLE a (x INT);" & vbLf & "-- DATOS DE MUESTRA" & vbLf &
                    "INSERT INTO a VALUES (1);" & vbLf & "-- == Otra ==" & vbLf & "CREATE TABLE b (y INT);"
        Assert.Equal(3, CrearBD.sentencias(texto, True).Count)
        Assert.Equal({"CREATE TABLE a (x INT)", "CREATE TABLE b (y INT)"}, CrearBD.sentencias(texto, False).ToArray())
    End Sub

    <Fact>
    Public Sub Los_importes_llevan_dos_decimales()
        Dim f = Forms.Form1
        Assert.Equal("5,00", f.poner_ceros_importes("5"))
        Assert.Equal("5,50", f.poner_ceros_importes("5,5"))
        Assert.Equal("abc", f.poner_ceros_importes("abc"))
    End Sub
End Class
