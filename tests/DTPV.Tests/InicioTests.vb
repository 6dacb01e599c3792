Imports D_TPV

''' <summary>
''' The start, the connection settings (datcon) and creating the database (CrearBD).
''' </summary>
Public Class InicioTests

    <Fact>
    Public Sub El_inicio_conecta_la_ventana_principal_a_la_base_de_datos()
        Dim bd = NuevaBD("inicio")
        Dim f = Forms.Form1
        ' The conn label reads "1" here because the default settings reach the main server. The
        ' next test gets "2" when that server can't be reached. nbd shows the name NuevaBD
        ' returned.
        Assert.Equal("1", f.conn.Text)
        Assert.Equal(bd, f.nbd.Text)
        ' Opening the form's own connection and reading Database proves its connection string
        ' reaches the new database, not just that the labels were filled.
        f.dbCon.Open()
        Assert.Equal(bd, f.dbCon.Database)
        f.dbCon.Close()
    End Sub

    <Fact>
    Public Sub Sin_servidor_principal_el_inicio_usa_el_local()
        Dim bd = NuevaBD("local")
        ' Nothing listens on port 1 of the loopback address, so the main connection fails. The
        ' start must then use the local server, shown by conn becoming "2", and dbCon must still
        ' open.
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
        ' No server answers: the start opens datcon with the saved settings; saving connects.
        D_TPV.My.Settings.ip_servidor_principal = "127.0.0.1:1" : D_TPV.My.Settings.ip_servidor_local = "127.0.0.1:1"
        ' With both addresses unreachable, the start connects nowhere. It shows datcon filled from
        ' the saved settings instead.
        Forms.Form1.iniciar_todo()
        Dim d = Forms.datcon
        Assert.True(d.Visible)
        Assert.Equal({"127.0.0.1:1", bd, Usuario}, {d.serv2.Text, d.nbd.Text, d.usu_prin.Text})
        ' Both servers are pointed back at the working one before Button1, which saves the fields
        ' and connects. The status text, n_bd, rut_serv and the configuracion rows below are
        ' checked against what was typed here.
        d.serv.Text = Servidor : d.serv2.Text = Servidor
        d.rut.Text = "/tmp/huellas" : d.rut2.Text = "/tmp/huellas2"
        d.Button1.PerformClick()
        Assert.Equal("Conectado a " & bd & " (" & Servidor & ")", Forms.Form1.estado.Text)
        Assert.Equal(bd, D_TPV.My.Settings.n_bd)
        Assert.Equal("/tmp/huellas", Forms.Form1.rut_serv.Text)
        Assert.Equal(Servidor, Valor(bd, "SELECT valor FROM configuracion WHERE id = 'server_p.dp'"))
        Assert.Equal("/tmp/huellas2", Valor(bd, "SELECT valor FROM configuracion WHERE id = 'rut_hue_l.dp'"))
        ' A new datcon (as after a restart) opened from the menu shows what was saved.
        d.Dispose()
        ' Disposing the default instance makes Forms.datcon build a fresh one. The menu therefore
        ' shows values loaded from storage, not ones left in the old controls.
        Forms.Form1.ConexionToolStripMenuItem.PerformClick()
        Assert.Equal({bd, Servidor, "/tmp/huellas"}, {Forms.datcon.nbd.Text, Forms.datcon.serv.Text, Forms.datcon.rut.Text})
        Forms.datcon.Hide()
        Forms.Form1.iniciar_todo()
        Assert.Equal(bd, Forms.Form1.nbd.Text)
        Assert.Equal("/tmp/huellas2", Forms.Form1.rut_serv2.Text)
    End Sub

    <Fact>
    Public Sub CrearBD_crea_la_base_de_datos_y_sus_tablas()
        Dim bd = NuevaBD("crear")
        ' The expected count is the distinct, lowercased names that follow CREATE TABLE IF NOT
        ' EXISTS, with an optional backtick. Statements that don't match give "" and are dropped,
        ' and a table repeated in the schema counts once.
        Dim tablas = Consulta(bd, "SHOW TABLES").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList()
        Dim esquema = CrearBD.sentencias(IO.File.ReadAllText(CrearBD.ruta_esquema()), True)
        Dim esperadas = esquema.Select(Function(s) System.Text.RegularExpressions.Regex.Match(s, "^CREATE TABLE IF NOT EXISTS `?(\w+)").Groups(1).Value.ToLower()).Where(Function(n) n <> "").Distinct().Count()
        Assert.Contains("configuracion", tablas)
        Assert.Equal(esperadas, tablas.Count)
    End Sub

    <Fact>
    Public Sub CrearBD_solo_guarda_la_conexion_de_una_base_creada()
        Dim bd = NuevaBD("crearbd")
        Dim c = Forms.CrearBD
        Dim nueva = "crearbd_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        c.Show()
        ' The wrong password makes the create fail with an "Error" message, and n_bd and the local
        ' password setting must stay as they were. Only the second click, with Clave, saves the
        ' new name.
        c.serv.Text = Servidor : c.usuario.Text = Usuario : c.pass.Text = "mala" : c.nbd.Text = nueva
        c.CheckBox3.Checked = False
        Assert.Contains("Error", ConfiguracionTests.Modal(Sub() c.Button1.PerformClick())(0))
        Assert.Equal({bd, Clave}, {D_TPV.My.Settings.n_bd, D_TPV.My.Settings.pass_Servidor_local})
        c.pass.Text = Clave
        Assert.Contains("creada", ConfiguracionTests.Modal(Sub() c.Button1.PerformClick())(0))
        Assert.Equal(nueva, D_TPV.My.Settings.n_bd)
        ' The fingerprint folder shown is the saved one, and it is kept.
        Assert.Equal(Huellas, D_TPV.My.Settings.ruta_comp_servidor_local)
        ' The hidden "Añadir datos Demo a la BD" shows on a double-click of the picture: a target of its designed size.
        Assert.Equal(New Size(256, 256), c.PictureBox1.Size)
        c.Hide()
    End Sub

    ''' <summary>
    ''' The start (My/ApplicationEvents.vb) on a new user's settings: a setting never set keeps its
    ''' default across a save, and one cleared stays cleared after a restart. Runs again in a
    ''' process of its own with an empty HOME, where the settings file is new.
    ''' </summary>
    <Fact>
    Public Sub Un_ajuste_borrado_sigue_borrado_y_uno_sin_tocar_guarda_su_valor()
        If Environment.GetEnvironmentVariable("DTPV_AJUSTES_NUEVOS") Is Nothing Then
            ' Without DTPV_AJUSTES_NUEVOS, the test starts mono on the same runner, filtered by
            ' -method to this one test. The child gets that variable and a HOME in a new temp
            ' folder, so it takes the other branch.
            Dim p As New ProcessStartInfo("mono", """" & Reflection.Assembly.GetEntryAssembly().Location & """ """ & GetType(InicioTests).Assembly.Location & """ -method DTPV.Tests.InicioTests.Un_ajuste_borrado_sigue_borrado_y_uno_sin_tocar_guarda_su_valor -noappdomain") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            p.EnvironmentVariables("DTPV_AJUSTES_NUEVOS") = "1"
            p.EnvironmentVariables("HOME") = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "dtpv-ajustes-" & Guid.NewGuid().ToString("N"))).FullName
            p.EnvironmentVariables.Remove("XDG_DATA_HOME") : p.EnvironmentVariables.Remove("XDG_CONFIG_HOME")
            Dim proceso = Process.Start(p)
            ' Standard error is drained in the background while standard output is read to the
            ' end, so a full stderr pipe can't stall the child.
            proceso.StandardError.ReadToEndAsync()
            Dim salida = proceso.StandardOutput.ReadToEnd()
            proceso.WaitForExit()
            Assert.Contains("Total: 1, Errors: 0, Failed: 0", salida)
            Exit Sub
        End If
        Dim arrancar = Sub()
                           ' arrancar calls the private Startup handler by reflection with an
                           ' empty command line. It then detaches reactivar_ventanas from
                           ' Application.Idle, so repeated starts don't leave that handler
                           ' attached.
                           GetType(D_TPV.My.MyApplication).GetMethod("MyApplication_Startup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                               .Invoke(D_TPV.My.Application, {Nothing, New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({}))})
                           RemoveHandler Application.Idle, CType([Delegate].CreateDelegate(GetType(EventHandler), D_TPV.My.Application, "reactivar_ventanas"), EventHandler)
                       End Sub
        Dim s = D_TPV.My.Settings
        arrancar()
        s.Save()
        s.Reload()
        ' Saved and reloaded without ever being set, tp1 still holds its default text. Trim allows
        ' for padding around it.
        Assert.Equal("GRACIAS POR SU VISITA", s.tp1.Trim())
        ' Configuración > Opciones: "Pie de ticket, línea 1" emptied and saved, then a restart.
        s.tp1 = ""
        s.Save()
        s.Reload()
        ' The start runs again after the reload and must not refill the emptied tp1 with its
        ' default.
        arrancar()
        Assert.Equal("", s.tp1)
    End Sub

    <Fact>
    Public Sub Notificaciones_sin_fechas_las_lista_todas()
        Dim bd = NuevaBD("notif")
        Consulta(bd, "INSERT INTO notificaciones (fecha, texto) VALUES ('2015-03-07 10:00:00', 'antigua')")
        ' One row is dated 2015 through SQL and one comes from insertar_notificacion. With both
        ' date fields empty, Button1 lists every row, newest first.
        Forms.Form1.insertar_notificacion("de hoy")
        Forms.Form1.NotificacionesToolStripMenuItem.PerformClick()
        Dim n = Forms.notificaciones
        n.fechalistados1.Text = "" : n.fechalistados2.Text = ""
        n.Button1.PerformClick()
        Assert.Equal({"de hoy", "antigua"}, CType(n.DataGrid4.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("texto").ToString))
        n.Hide()
    End Sub

    <Fact>
    Public Sub Solo_tablas_no_crea_la_base_de_datos()
        Dim c = Forms.CrearBD
        c.serv.Text = Servidor : c.usuario.Text = Usuario : c.pass.Text = Clave
        c.nbd.Text = "no_existe_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        c.CheckBox3.Checked = True
        ' With CheckBox3 on, crear only adds tables, so a database that doesn't exist makes it
        ' throw instead of being created. The box is reset because Forms.CrearBD is the shared
        ' default instance.
        Assert.ThrowsAny(Of MySqlException)(Sub() c.crear(True))
        c.CheckBox3.Checked = False
    End Sub

    <Fact>
    Public Sub Los_datos_de_muestra_se_omiten_si_se_pide()
        Dim texto = "-- == Parte ==" & vbLf & "CREATE TABLE a (x INT);" & vbLf & "-- DATOS DE MUESTRA" & vbLf &
                    "INSERT INTO a VALUES (1);" & vbLf & "-- == Otra ==" & vbLf & "CREATE TABLE b (y INT);"
        ' Passing True keeps the INSERT after "-- DATOS DE MUESTRA", giving 3 statements. False
        ' drops it, and the trailing semicolons are stripped in both cases.
        Assert.Equal(3, CrearBD.sentencias(texto, True).Count)
        Assert.Equal({"CREATE TABLE a (x INT)", "CREATE TABLE b (y INT)"}, CrearBD.sentencias(texto, False).ToArray())
    End Sub

    <Fact>
    Public Sub Los_importes_llevan_dos_decimales()
        Dim f = Forms.Form1
        ' Amounts get a comma and two decimals. Text that isn't a number comes back unchanged.
        Assert.Equal("5,00", f.poner_ceros_importes("5"))
        Assert.Equal("5,50", f.poner_ceros_importes("5,5"))
        Assert.Equal("abc", f.poner_ceros_importes("abc"))
    End Sub
End Class
