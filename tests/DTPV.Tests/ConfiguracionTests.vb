Imports D_TPV

''' <summary>
''' Settings and administration (tills, shops, countries, currencies).
''' </summary>
Public Class ConfiguracionTests

    ''' <summary>
    ''' Runs accion while a UI timer answers whatever modal window it opens: message boxes are
    ''' closed (their text kept in the returned list); any other modal form is passed to enDialogo
    ''' on each tick until it returns True (it posts its clicks with BeginInvoke, so the timer keeps
    ''' closing the message boxes they raise).
    ''' </summary>
    Friend Shared Function Modal(accion As Action, Optional enDialogo As Func(Of Form, Boolean) = Nothing) As List(Of String)
        ' textos keeps the text of each message box closed, in the order the timer finds them, so
        ' avisos(0) is the first message raised by accion.
        Dim textos As New List(Of String)
        ' vistos holds the dialogs that enDialogo has already handled. A dialog that stays visible
        ' after its handler returned True is not driven a second time, and the Finally block
        ' releases every one of them.
        Dim vistos As New HashSet(Of Form)
        ' A WinForms Timer ticks on the UI thread, so this handler runs inside the message loop
        ' that a blocking ShowDialog or MessageBox pumps while accion waits.
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               ' The open forms are copied with ToList because closing a form
                               ' changes Application.OpenForms while it is being walked.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   ' Message boxes are picked out by their runtime type name,
                                   ' compared as a plain string.
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       ' The message text is gathered by reflection from every
                                       ' non-public instance String field of the box and joined
                                       ' with spaces. Callers therefore use Contains on an entry,
                                       ' not Equal.
                                       textos.Add(String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                           .Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) Convert.ToString(c.GetValue(f)))))
                                       ' The owner is cleared before Close so that closing the box
                                       ' does not go through the owning window.
                                       f.Owner = Nothing
                                       f.Close()
                                   ElseIf f.Modal AndAlso f.Visible AndAlso enDialogo IsNot Nothing AndAlso Not vistos.Contains(f) Then
                                       ' When enDialogo returns False, for example because the
                                       ' dialog's fields are not loaded yet, the form stays out of
                                       ' vistos and the next tick, 150 ms later, tries again.
                                       If enDialogo(f) Then vistos.Add(f)
                                   End If
                               Next
                           End Sub
        ' The timer is started before accion so the first tick can already find a window that
        ' accion opens modally.
        t.Start()
        Try
            ' accion blocks here for as long as any modal window it opened stays open.
            accion()
        Finally
            ' The timer is stopped in Finally so it cannot fire into later tests, even when accion
            ' throws.
            t.Stop()
            t.Dispose()
            ' Under Mono a hidden dialog still owned at exit is finalized through its owner's
            ' layout, which fails once the fonts are gone: let the dialogs go.
            For Each f In vistos
                f.Owner = Nothing
                ' Forms owned by each handled dialog are released as well, one level deep.
                For Each o In f.OwnedForms
                    o.Owner = Nothing
                Next
            Next
        End Try
        ' An empty list means no message box appeared; the copy tests assert exactly that.
        Return textos
    End Function

    ''' <summary>
    ''' The form is shown first because PerformClick raises Click only when the button can be
    ''' selected, which needs a visible form.
    ''' </summary>
    Private Shared Sub Pulsar(b As Button)
        b.FindForm().Show()
        b.PerformClick()
    End Sub

    <Fact>
    Public Sub Alta_y_modificacion_de_tpvs()
        Dim bd = NuevaBD("tpvs")
        ' Families 3 and 4 must exist so that ComboBox2 can offer the entry "3 Bebidas" found
        ' below.
        Consulta(bd, "INSERT INTO familias (id, descripcion) VALUES (3, 'Bebidas'), (4, 'Comidas')")
        Forms.Form1.Show()
        ' As tpvs' Añadir does: lists refreshed, next code prefilled.
        Forms.Form1.showgrid3()
        Forms.tpvs.Show()
        Forms.Form1.llenarlocales()
        Forms.Form1.llenarfamtpv()
        Dim a = Forms.alta_tpvs
        ' With an empty tpv table ulttpv gives "1", as the next line checks.
        a.codseccion.Text = Forms.Form1.ulttpv
        Assert.Equal("1", a.codseccion.Text)
        a.descseccion.Text = "Barra"
        ' Tariff index 2 and the discount "5" below reappear as tarifa '2' and dto '5' in the
        ' T_Tarifas_1 rows counted after the save.
        a.ComboBox1.SelectedIndex = 2
        a.ComboBox2.SelectedIndex = a.ComboBox2.FindStringExact("3 Bebidas")
        a.TextBox1.Text = "5"
        ' No shop chosen: refused.
        a.depsec.SelectedIndex = 0
        Dim avisos = Modal(Sub() Pulsar(a.guarsec))
        Assert.Contains("Seleccione Local", avisos(0))
        ' The refusal writes nothing.
        Assert.Equal(0L, CLng(Valor(bd, "SELECT COUNT(*) FROM tpv")))

        a.depsec.SelectedIndex = 1
        avisos = Modal(Sub() Pulsar(a.guarsec))
        Assert.Contains("Datos Guardados", avisos(0))
        Dim fila = Consulta(bd, "SELECT * FROM tpv WHERE id = 1").Rows(0)
        Assert.Equal("1", fila("n_local"))
        Assert.Equal("Barra", fila("descripcion"))
        Assert.Equal("3", fila("familia"))
        ' The save writes tariff rows carrying the chosen tariff, family and discount; 168 of them
        ' are expected.
        Assert.Equal(168L, CLng(Valor(bd, "SELECT COUNT(*) FROM T_Tarifas_1 WHERE tarifa = '2' AND familia = '3' AND dto = '5'")))
        ' After a save the code box is prefilled with the next free code: 1 was used, so it shows
        ' 2.
        Assert.Equal("2", a.codseccion.Text)
        ' The grid is refreshed with the new till; its blank new-row placeholder is not counted.
        Assert.Equal(1, Forms.tpvs.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))

        ' Modificar: nothing chosen, then the till chosen in the grid.
        Dim t = Forms.tpvs
        ' An empty a_modificar means no till is chosen in the grid.
        t.a_modificar = ""
        Assert.Contains("Seleccione TPV a Modificar", Modal(Sub() Pulsar(t.Button2))(0))
        t.a_modificar = "1"
        Dim cargada = ""
        ' The handler returns False while descripcion is still empty, so it reads the loaded
        ' values rather than a half-filled window.
        avisos = Modal(Sub() Pulsar(t.Button2),
                       Function(f)
                           Dim m = CType(f, MOD_TPV)
                           If m.descripcion.Text = "" Then Return False
                           cargada = m.descripcion.Text
                           m.descripcion.Text = "Terraza"
                           ' BeginInvoke queues the click, so enDialogo returns first and the
                           ' Modal timer stays free to close the message box the save raises.
                           m.BeginInvoke(Sub() m.guardar.PerformClick())
                           Return True
                       End Function)
        Assert.Equal("Barra", cargada)
        ' The licence type decides whether the exchange-server option can be changed.
        Dim licencia_completa = D_TPV.My.Settings.Tipo_licencia = "Professional" Or D_TPV.My.Settings.Tipo_licencia = "Demo"
        Assert.Equal(licencia_completa, Forms.MOD_TPV.es_serv_bolsa.Enabled)
        Assert.Equal("Terraza", Valor(bd, "SELECT descripcion FROM tpv WHERE id = 1"))
    End Sub

    <Fact>
    Public Sub Alta_y_modificacion_de_locales()
        Dim bd = NuevaBD("locales")
        Dim a = Forms.alta_locales
        a.descdepartamento.Text = ""
        Assert.Contains("Descripcion del Local", Modal(Sub() Pulsar(a.guardep))(0))
        a.descdepartamento.Text = "Tienda Norte"
        ' These two saves come after one refused save. The count of 3 that follows means the fresh
        ' database already holds one shop.
        Modal(Sub() Pulsar(a.guardep))
        a.descdepartamento.Text = "Tienda Sur"
        Modal(Sub() Pulsar(a.guardep))
        Assert.Equal(3L, CLng(Valor(bd, "SELECT COUNT(*) FROM locales")))

        Dim m = Forms.modificar_local
        ' Code "0000" is refused as a shop code.
        m.cod_local.Text = "0000" : m.local.Text = "X"
        Assert.Contains("codigo de Local valido", Modal(Sub() Pulsar(m.guardep))(0))
        ' Code "0002" names the first shop added above, because the existing shop holds id 1.
        m.cod_local.Text = "0002" : m.local.Text = "Tienda Norte 2"
        Modal(Sub() Pulsar(m.guardep))
        Assert.Equal("Tienda Norte 2", Valor(bd, "SELECT descripcion FROM locales WHERE id = 2"))
    End Sub

    <Fact>
    Public Sub Alta_y_modificacion_de_paises()
        Dim bd = NuevaBD("paises")
        Dim a = Forms.alta_pais
        a.cod_pais.Text = "0004" : a.pais.Text = ""
        ' The assertion only matches the prefix "descripci" of the refusal message.
        Assert.Contains("descripci", Modal(Sub() Pulsar(a.Button5))(0))
        a.pais.Text = "Italia"
        Assert.Contains("Datos Guardados", Modal(Sub() Pulsar(a.Button5))(0))
        ' The code typed as "0004" is stored as the numeric id 4.
        Assert.Equal(4L, CLng(Valor(bd, "SELECT id FROM paises WHERE descripcion = 'Italia'")))

        Dim m = Forms.modificar_pais
        ' With code "0000" the change is refused even though the name is valid.
        m.cod_pais.Text = "0000" : m.pais.Text = "Italia"
        Assert.Contains("codigo de pais valido", Modal(Sub() Pulsar(m.Button5))(0))
        m.cod_pais.Text = "0004" : m.pais.Text = "Italia del Norte"
        Assert.Contains("Cambios Guardados", Modal(Sub() Pulsar(m.Button5))(0))
        Assert.Equal("Italia del Norte", Valor(bd, "SELECT descripcion FROM paises WHERE id = 4"))
    End Sub

    <Fact>
    Public Sub Alta_modificacion_y_listado_de_divisas()
        Dim bd = NuevaBD("divisas")
        ' The grid is filled first; the fresh database is expected to hold two currencies.
        Forms.Form1.llenar_divisas_divisa_Cuadro()
        Dim d = Forms.divisas
        d.Show()
        Assert.Equal(2, d.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' Alta from divisas' menu (it does what the icon button does): the next code comes prefilled.
        Dim codigo = ""
        ' The menu item opens the add dialog, whose code box is read before anything is typed.
        Dim avisos = Modal(Sub() d.ToolStripMenuItem1.PerformClick(),
                           Function(f)
                               Dim a = CType(f, alta_divisa)
                               codigo = a.cod_div.Text
                               ' The symbol is left empty, so the first queued click is refused
                               ' (avisos(0) mentions "simbolo"); the symbol is set before the
                               ' second click, which saves.
                               a.div.Text = "Libra" : a.simbolo_divisa.Text = ""
                               a.BeginInvoke(Sub()
                                                 a.Button5.PerformClick()
                                                 a.simbolo_divisa.Text = "£"
                                                 a.Button5.PerformClick()
                                             End Sub)
                               Return True
                           End Function)
        ' Two currencies already exist, so the next code, padded to four digits, is "0003".
        Assert.Equal("0003", codigo)
        Assert.Contains("simbolo", avisos(0))
        Assert.Equal("£", Valor(bd, "SELECT simbolo FROM divisas WHERE descripcion = 'Libra'"))
        ' The list is refreshed after the save: 2 rows become 3.
        Assert.Equal(3, d.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))

        ' Under Mono the window under a dialog that showed a message box stays disabled when the
        ' dialog hides itself; the user's next click needs it enabled.
        d.Enabled = True
        ' Eliminar from the menu with nothing chosen asks for one.
        d.a_modificar = ""
        ' The warning is raised straight from the menu handler, with no dialog opened.
        Assert.Contains("Seleccione Divisa a Eliminar", Modal(Sub() d.EliminarToolStripMenuItem.PerformClick())(0))
        ' Modificar (from the menu) the chosen one.
        d.a_modificar = "2"
        d.Enabled = True
        Dim leido = ""
        Modal(Sub() d.ToolStripMenuItem2.PerformClick(),
              Function(f)
                  Dim m = CType(f, MODIFICAR_DIVISA)
                  ' The edit window shows the loaded name and the code padded to four digits: id 2
                  ' appears as "0002".
                  leido = m.div.Text & " " & m.cod_div.Text
                  m.div.Text = "Dolar USA"
                  m.BeginInvoke(Sub() m.Button5.PerformClick())
                  Return True
              End Function)
        Assert.Equal("Dolar 0002", leido)
        Assert.Equal("Dolar USA", Valor(bd, "SELECT descripcion FROM divisas WHERE id = 2"))
    End Sub
    <Fact>
    Public Sub Datos_de_la_empresa()
        Dim bd = NuevaBD("empresa")
        ' abrir_empresa loads the company window from the database.
        Forms.Form1.abrir_empresa()
        Dim e = Forms.empresa
        ' Every field but nif and ciudad is filled, so the save must be refused.
        e.nempresa.Text = "Bar Sol" : e.nif.Text = "" : e.direccion.Text = "Mayor 1" : e.telefono.Text = "600" : e.email.Text = "a@b.es"
        Assert.Contains("rellene todos los datos", Modal(Sub() Pulsar(e.Button1))(0))
        ' Row 1 exists before any save and its company name stays empty after the refusal.
        Assert.Equal("", Valor(bd, "SELECT empresa FROM empresa WHERE id = 1"))
        e.nif.Text = "B123" : e.ciudad.Text = "Soria" : e.n_cuenta.Text = "ES00 1"
        Assert.Contains("Guardado", Modal(Sub() Pulsar(e.Button1))(0))
        Dim fila = Consulta(bd, "SELECT * FROM empresa WHERE id = 1").Rows(0)
        ' The expected values are listed in the same order as the columns read on the next line.
        Assert.Equal({"Bar Sol", "B123", "Mayor 1", "600", "a@b.es", "Soria", "ES00 1"},
                     {fila("empresa"), fila("nif"), fila("direccion"), fila("telefono"), fila("email"), fila("ciudad"), fila("n_cuenta")})
        ' The window opened again shows what was saved.
        e.nempresa.Text = ""
        Forms.Form1.abrir_empresa()
        Assert.Equal("Bar Sol", e.nempresa.Text)
    End Sub

    <Fact>
    Public Sub Alta_de_provincias_desde_la_lista()
        Dim bd = NuevaBD("provincias")
        ' Forms.Provincias is one instance shared between tests, so its country code is cleared
        ' before showing it.
        Dim p = Forms.Provincias
        p.cod_pais.Text = ""
        p.Show()
        Dim n = CLng(Valor(bd, "SELECT COUNT(*) FROM provincias"))
        Dim avisos = Modal(Sub() Pulsar(p.Button1),
                           Function(f)
                               Dim a = CType(f, ALTA_PROVINCIA)
                               ' Three clicks are queued: the first is refused for the empty
                               ' description, the second for the "0000" country, and the third
                               ' saves once "0002" is typed. That gives three messages in that
                               ' order.
                               a.prov.Text = "" : a.cod_pais.Text = "0000"
                               a.BeginInvoke(Sub()
                                                 a.Button5.PerformClick()
                                                 a.prov.Text = "Soria"
                                                 a.Button5.PerformClick()
                                                 a.cod_pais.Text = "0002"
                                                 a.Button5.PerformClick()
                                             End Sub)
                               Return True
                           End Function)
        Assert.Equal(3, avisos.Count)
        Assert.Contains("descripcion", avisos(0))
        Assert.Contains("Seleccione un pais", avisos(1))
        Assert.Contains("Datos Guardados", avisos(2))
        ' Typing the code "0002" fills in the matching country name.
        Assert.Equal("Francia", Forms.ALTA_PROVINCIA.pais.Text)
        Assert.Equal(n + 1, CLng(Valor(bd, "SELECT COUNT(*) FROM provincias")))
        ' The country code is stored without its leading zeros.
        Assert.Equal("2", Valor(bd, "SELECT cod_pais FROM provincias WHERE descripcion = 'Soria'").ToString)
        ' Under Mono the list stays disabled after its dialog hid itself (see the currencies test).
        p.Enabled = True
        p.Hide()
    End Sub

    <Fact>
    Public Sub Alta_de_provincia_con_codigo_de_pais_que_no_es_un_numero()
        Dim bd = NuevaBD("provletra")
        Dim a = Forms.ALTA_PROVINCIA
        a.prov.Text = "Soria"
        ' Typed in the code box: no country is found, nothing breaks; saving asks for a country.
        a.cod_pais.Text = "A123"
        Assert.Contains("Seleccione un pais", Modal(Sub() Pulsar(a.Button5))(0))
        a.cod_pais.Text = "00"
        Assert.Contains("Seleccione un pais", Modal(Sub() Pulsar(a.Button5))(0))
        Assert.Equal(0L, CLng(Valor(bd, "SELECT COUNT(*) FROM provincias WHERE descripcion = 'Soria'")))
        a.Hide()
    End Sub

    <Fact>
    Public Sub Alta_y_modificacion_de_formas_de_pago()
        Dim bd = NuevaBD("fpago")
        Dim l = Forms.FORMAS_DE_PAGO
        ' A list that names itself as reclamado_por answers no caller and stays open after a
        ' choice (see the pickers test).
        l.reclamado_por = l
        Forms.Form1.llenar_formas_depago_formas_de_pago()
        l.Show()
        Dim antes = CLng(Valor(bd, "SELECT COUNT(*) FROM formas_de_pago"))
        Modal(Sub() Pulsar(l.Button1),
              Function(f)
                  Dim a = CType(f, alta_forma_De_pago)
                  ' The second deferral type is checked and cash payment is off. They are stored
                  ' as tipo_de_aplazamiento "2" and pago_metalico "0".
                  a.fp.Text = "Pagare" : a.t_apla_2.Checked = True : a.d_apla.Text = "30" : a.n_plazos.Text = "2" : a.i_apla.Text = "50" : a.p_metalico.Checked = False
                  a.BeginInvoke(Sub() a.Button5.PerformClick())
                  Return True
              End Function)
        Dim fila = Consulta(bd, "SELECT * FROM formas_de_pago WHERE descripcion = 'Pagare'").Rows(0)
        Assert.Equal(antes + 1, CLng(Valor(bd, "SELECT COUNT(*) FROM formas_de_pago")))
        Assert.Equal({"2", "30", "2", "50", "0"}, {fila("tipo_de_aplazamiento"), fila("dias_aplazados"), fila("plazos"), fila("importe_Aplazado"), fila("pago_metalico")})

        ' Modificar: the chosen row's values come into the window; a zero code is refused.
        Dim id = fila("id").ToString
        ' The grid's current cell is moved to the new row, together with a_modificar, so Modificar
        ' loads that row.
        Dim r = l.DataGrid4.Rows.Cast(Of DataGridViewRow).First(Function(x) x.Cells(0).Value.ToString = id)
        l.DataGrid4.CurrentCell = r.Cells(0)
        l.a_modificar = id : l.desc_a_modificar = "Pagare"
        ' The list is re-enabled before the next click, as in the currencies test.
        l.Enabled = True
        Dim leido = ""
        Dim avisos = Modal(Sub() Pulsar(l.Button2),
                           Function(f)
                               Dim m = CType(f, Modificar_formas_De_pago)
                               ' leido becomes "30 True": the deferral days and the checked type
                               ' loaded from the row.
                               leido = m.d_apla.Text & " " & m.t_apla_2.Checked
                               Dim codigo = m.cod_fp.Text
                               ' Code "0000" makes the first queued click fail. The original code
                               ' is restored before the second click, which saves.
                               m.cod_fp.Text = "0000"
                               m.BeginInvoke(Sub()
                                                 m.Button5.PerformClick()
                                                 m.cod_fp.Text = codigo
                                                 m.fp.Text = "Pagare 60"
                                                 m.d_apla.Text = "60"
                                                 m.Button5.PerformClick()
                                             End Sub)
                               Return True
                           End Function)
        Assert.Equal("30 True", leido)
        Assert.Contains("codigo de Forma de Pago valido", avisos(0))
        Assert.Contains("Cambios Guardados", avisos(1))
        Assert.Equal("60", Valor(bd, "SELECT dias_aplazados FROM formas_de_pago WHERE descripcion = 'Pagare 60'"))
        l.Enabled = True
        l.Hide()
    End Sub

    ''' <summary>
    ''' The main server is the stand-in stubs/servidor_principal (a second MariaDB on 127.0.0.2),
    ''' named by the setting ip_servidor_principal; the local one stays on localhost.
    ''' </summary>
    <Fact>
    Public Sub Carga_desde_el_servidor_principal()
        Dim bd = NuevaBD("copia")
        ' The same database name is created on the second server, so both ends hold the same
        ' tables.
        Dim c = Forms.CrearBD
        c.serv.Text = "127.0.0.2" : c.nbd.Text = bd
        c.crear(False)
        ' The setting is pointed at the second server, and the Finally block restores it.
        D_TPV.My.Settings.ip_servidor_principal = "127.0.0.2"
        Try
            ' iniciar_todo runs after the setting changes, and again in Finally after it is
            ' restored.
            Forms.Form1.iniciar_todo()
            Forms.Form1.ntpv.Text = "1"
            ' The rows are written straight to the main server, never to the local database.
            Using con As New MySqlConnection(Forms.Form1.cadena_conexion("127.0.0.2", Usuario, Clave, bd))
                con.Open()
                For Each s In {"INSERT INTO camareros (id, nombre, fechaalta) VALUES (5, 'Ana', '2024-01-02'), (6, 'Luis', '2024-01-03')",
                               "INSERT INTO locales (id, descripcion) VALUES (1, 'Centro'), (2, 'Playa')",
                               "INSERT INTO tpv (id, n_local, descripcion) VALUES (1, '2', 'Barra')",
                               "INSERT INTO articulos (id, descripcion, ps1, pc1) VALUES (7, 'Cafe', 1, 1.1), (8, 'Te', 2, 2.2)",
                               "INSERT INTO empresa (id, empresa, nif) VALUES (1, 'Central SL', 'B9') ON DUPLICATE KEY UPDATE empresa = 'Central SL'",
                               "INSERT INTO configuracion (id, valor) VALUES ('31', '0')",
                               "INSERT INTO excepciones (fecha, tpv, tramo_horario, tarifa, familia, dto) VALUES ('2024-05-01', '1', '9', '2', '0', '0')",
                               "CREATE TABLE t_tarifas_1 (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, Dia_Semana VARCHAR(20), Tramo_horario VARCHAR(20), tarifa VARCHAR(10), familia VARCHAR(10), dto VARCHAR(10))",
                               "INSERT INTO t_tarifas_1 (Dia_Semana, Tramo_horario, tarifa, familia, dto) VALUES ('1', '9', '3', '0', '0')"}
                    Call New MySqlCommand(s, con).ExecuteNonQuery()
                Next
            End Using
            ' An article that exists only locally must be gone after the copy: the articles read
            ' afterwards are just Cafe and Te.
            Consulta(bd, "INSERT INTO articulos (id, descripcion) VALUES (99, 'Solo local')")
            Dim cs = Forms.COPIA_SEGURIDAD
            cs.Show()
            ' The copy must finish without raising any message box; Panel3 showing marks its end.
            Assert.Empty(Modal(Sub() cs.Button1.PerformClick()))
            Assert.True(cs.Panel3.Visible)
            Assert.Equal("Cafe,Te", String.Join(",", Consulta(bd, "SELECT descripcion FROM articulos ORDER BY id").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
            ' Prices with decimals arrive whole, whatever the regional decimal separator.
            Assert.Equal(2.2, CDbl(Valor(bd, "SELECT pc1 FROM articulos WHERE id = 8")))
            Assert.Equal(2L, CLng(Valor(bd, "SELECT COUNT(*) FROM camareros WHERE id IN (5, 6)")))
            Assert.Equal("Playa", Valor(bd, "SELECT descripcion FROM locales WHERE id = 2"))
            Assert.Equal("Central SL", Valor(bd, "SELECT empresa FROM empresa WHERE id = 1"))
            ' The exception row arrives with its tariff "2".
            Assert.Equal("2", Valor(bd, "SELECT tarifa FROM excepciones").ToString)
            ' t_tarifas_1 exists only on the main server until the copy, yet its row arrives
            ' locally.
            Assert.Equal("3", Valor(bd, "SELECT tarifa FROM t_tarifas_1 WHERE tramo_horario = '9'"))
            cs.Button3.PerformClick()
        Finally
            ' The main server setting goes back to the shared Servidor value even when an
            ' assertion failed.
            D_TPV.My.Settings.ip_servidor_principal = Servidor
            Forms.Form1.iniciar_todo()
        End Try
    End Sub

    ''' <summary>
    ''' Names and texts with an apostrophe on the main server are copied as they are.
    ''' </summary>
    <Fact>
    Public Sub Carga_desde_el_servidor_principal_de_textos_con_apostrofo()
        Dim bd = NuevaBD("copiaap")
        Dim c = Forms.CrearBD
        c.serv.Text = "127.0.0.2" : c.nbd.Text = bd
        c.crear(False)
        D_TPV.My.Settings.ip_servidor_principal = "127.0.0.2"
        Try
            Forms.Form1.iniciar_todo()
            Forms.Form1.ntpv.Text = "1"
            Using con As New MySqlConnection(Forms.Form1.cadena_conexion("127.0.0.2", Usuario, Clave, bd))
                con.Open()
                ' The doubled apostrophes are SQL escapes, so each stored text holds a single
                ' apostrophe; the copy must keep it unescaped.
                For Each s In {"INSERT INTO camareros (id, nombre, fechaalta) VALUES (5, 'O''Brien', '2024-01-02')",
                               "INSERT INTO familias (id, descripcion) VALUES (3, 'Vins d''Alsace')",
                               "INSERT INTO reservas (id, nombre_cliente, fecha, comentarios) VALUES (1, 'Ana', '2024-05-01', 'Junto a l''entrada')"}
                    Call New MySqlCommand(s, con).ExecuteNonQuery()
                Next
            End Using
            ' A new window, as after a restart: the one of a copy already made shows its end panel.
            Forms.COPIA_SEGURIDAD = Nothing
            Dim cs = Forms.COPIA_SEGURIDAD
            cs.Show()
            Assert.Empty(Modal(Sub() cs.Button1.PerformClick()))
            Assert.True(cs.Panel3.Visible)
            Assert.Equal("O'Brien", Valor(bd, "SELECT nombre FROM camareros WHERE id = 5"))
            Assert.Equal("Vins d'Alsace", Valor(bd, "SELECT descripcion FROM familias WHERE id = 3"))
            Assert.Equal("Junto a l'entrada", Valor(bd, "SELECT comentarios FROM reservas WHERE id = 1"))
            cs.Button3.PerformClick()
        Finally
            D_TPV.My.Settings.ip_servidor_principal = Servidor
            Forms.Form1.iniciar_todo()
        End Try
    End Sub

    <Fact>
    Public Sub Pantalla_de_bolsa_sube_y_baja_precios_por_ventas()
        Dim bd = NuevaBD("bolsa")
        ' Till 1 of shop 2 is the exchange server (a Professional or Demo licence lets tpvs set it).
        Consulta(bd, "INSERT INTO tpv (id, n_local, descripcion, serv_bolsa) VALUES (1, '2', 'Barra', '1')")
        ' Cafe (groups 1 and 2) sold 3 units in shop 2 in the last minutes, Te (group 3) only in shop 1
        ' (dates as the till writes them).
        Consulta(bd, "INSERT INTO articulos (id, descripcion, pc1, pb_imp_vari, pb_grupo, pb_grupo2) VALUES (7, 'Cafe', 1.2, 0, 1, 2), (8, 'Te', 2, 0, 3, 0), (9, 'Agua', 1, 0, 0, 0)")
        ' Bounds and step are stored as text with a decimal comma. Cafe ranges from -1 to 0,8, Te
        ' from -0,3 to 1, and both step by 0,5.
        Consulta(bd, "INSERT INTO articulos_bolsa (id_articulo, tarifa, minimo, maximo, umin, umax, t, imp_vari, cr) VALUES ('7', 1, '-1', '0,8', '0', '2', '20', '0,5', '0'), ('8', 1, '-0,3', '1', '0', '2', '20', '0,5', '0')")
        For Each venta In {"'7', '3', '2'", "'8', '3', '1'"}
            ' Each sale row carries the current date and a time two minutes back, so it falls
            ' within the recent window.
            Consulta(bd, "INSERT INTO l_tickets (cod_art, num_Art, local, fecha, hora) VALUES (" & venta & ", '" & Format(Now, "yyyy/MM/dd") & "', '" & Format(Now.AddMinutes(-2), "HH:mm:ss") & "')")
        Next
        Dim cb = Forms.configuracion_bolsa
        ' Two small bitmaps give the header images to cycle through; one of them must appear
        ' later.
        cb.pc1.Image = New Bitmap(4, 4) : cb.pc2.Image = New Bitmap(4, 4)
        ' The exchange server's sales screen opens the exchange screen.
        D_TPV.My.Settings.no_mos_anot_ini = "1" : D_TPV.My.Settings.no_ident_cama_tpv = "1"
        Forms.Form1.Nlocal.Text = "2" : Forms.Form1.ntpv.Text = "1"
        Forms.Form1.abrir_tpv()
        Dim p = Forms.pantalla_bolsa
        Assert.True(p.Visible)
        ' The exchange screen entry is absent from the configuration menu.
        Assert.DoesNotContain("Pantalla de Bolsa", Forms.Form1.ConfiguracionMenu.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        ' Prices are shown with two decimals and a comma: 1.2 appears as "1,20". Cafe appears in
        ' groups 1 and 2, and Te in group 3.
        Assert.Equal({"Cafe", "1,20", "Cafe", "Te", "2,00"}, {p.gr1_art1.Text, p.gr1_precio_1.Text, p.gr2_art1.Text, p.gr3_art1.Text, p.gr3_precio_1.Text})
        Assert.False(p.gr1_art2.Visible)
        ' Timer2 is sped up to 100 ms, and the loop pumps messages for up to 10 s until Te's
        ' variation leaves 0.
        p.Timer2.Interval = 100
        Dim hasta = Now.AddSeconds(10)
        While Now < hasta AndAlso CDbl(Valor(bd, "SELECT pb_imp_vari FROM articulos WHERE id = 8")) = 0
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        ' After Timer2 stops, the pause and pump let messages already queued run before the values
        ' are read.
        p.Timer2.Stop()
        Threading.Thread.Sleep(300)
        Application.DoEvents()
        ' Twice +0.5 (two groups), held at the maximum 0.8; Te (sold in another shop) -0.5 held at -0.3;
        ' Agua untouched.
        Assert.Equal(0.8, CDbl(Valor(bd, "SELECT pb_imp_vari FROM articulos WHERE id = 7")))
        Assert.Equal(-0.3, CDbl(Valor(bd, "SELECT pb_imp_vari FROM articulos WHERE id = 8")))
        Assert.Equal(0.0, CDbl(Valor(bd, "SELECT pb_imp_vari FROM articulos WHERE id = 9")))
        ' The groups are redrawn, so Cafe shows 1,20 + 0,80 = "2,00".
        p.mostrar_grupos()
        Assert.Equal("2,00", p.gr1_precio_1.Text)
        ' The header cycles through the configured images.
        hasta = Now.AddSeconds(3)
        ' The header image is awaited for up to 3 s, pumping messages so Timer1 and Timer3 can
        ' run.
        While Now < hasta AndAlso p.cabecero_bolsa.Image Is Nothing
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.Contains(p.cabecero_bolsa.Image, {cb.pc1.Image, cb.pc2.Image})
        ' The screen's timers are stopped so they cannot tick into later tests.
        p.Timer1.Stop() : p.Timer3.Stop()
        p.Hide()
        Forms.tpv.Hide()
    End Sub

    <Fact>
    Public Sub Grafico_de_ventas_desde_el_menu()
        Forms.Form1.Show()
        ' The menu item is found by its visible text; First throws if it is absent.
        Forms.Form1.ConfiguracionMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Grafico de Ventas").PerformClick()
        Dim g = Forms.grafico
        Assert.True(g.Visible)
        ' The "Enero" series must hold 31 points with values 10, 20, … 310, that is day × 10.
        Assert.Equal(Enumerable.Range(1, 31).Select(Function(i) i * 10.0), g.chartViewer.Series.Single(Function(s) s.Name = "Enero").Points.Select(Function(y) y(0)))
        g.Hide()
    End Sub
End Class
