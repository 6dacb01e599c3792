Imports D_TPV

''' <summary>
''' Part 6: settings and administration (tills, shops, countries, currencies).
''' </summary>
Public Class ConfiguracionTests

    ''' <summary>
    ''' Runs accion while a UI timer answers whatever modal window it opens: message boxes are
    ''' closed (their text kept in the returned list); any other modal form is passed to enDialogo
    ''' on each tick until it returns True (it posts its clicks with BeginInvoke, so the timer keeps
    ''' closing the message boxes they raise).
    ''' </summary>
    Private Shared Function Modal(accion As Action, Optional enDialogo As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        Dim vistos As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       textos.Add(String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                           .Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) Convert.ToString(c.GetValue(f)))))
                                       f.Close()
                                   ElseIf f.Modal AndAlso f.Visible AndAlso enDialogo IsNot Nothing AndAlso Not vistos.Contains(f) Then
                                       If enDialogo(f) Then vistos.Add(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            accion()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return textos
    End Function

    Private Shared Sub Pulsar(b As Button)
        b.FindForm().Show()
        b.PerformClick()
    End Sub

    <Fact>
    Public Sub Alta_y_modificacion_de_tpvs()
        Dim bd = NuevaBD("tpvs")
        Consulta(bd, "INSERT INTO familias (id, descripcion) VALUES (3, 'Bebidas'), (4, 'Comidas')")
        Forms.Form1.Show()
        ' As tpvs' Añadir does: lists refreshed, next code prefilled.
        Forms.Form1.showgrid3()
        Forms.tpvs.Show()
        Forms.Form1.llenarlocales()
        Forms.Form1.llenarfamtpv()
        Dim a = Forms.alta_tpvs
        a.codseccion.Text = Forms.Form1.ulttpv
        Assert.Equal("1", a.codseccion.Text)
        a.descseccion.Text = "Barra"
        a.ComboBox1.SelectedIndex = 2
        a.ComboBox2.SelectedIndex = 1
        a.TextBox1.Text = "5"
        ' No shop chosen: refused.
        a.depsec.SelectedIndex = 0
        Dim avisos = Modal(Sub() Pulsar(a.guarsec))
        Assert.Contains("Seleccione Local", avisos(0))
        Assert.Equal(0L, CLng(Valor(bd, "SELECT COUNT(*) FROM tpv")))

        a.depsec.SelectedIndex = 1
        avisos = Modal(Sub() Pulsar(a.guarsec))
        Assert.Contains("Datos Guardados", avisos(0))
        Dim fila = Consulta(bd, "SELECT * FROM tpv WHERE id = 1").Rows(0)
        Assert.Equal("1", fila("n_local"))
        Assert.Equal("Barra", fila("descripcion"))
        Assert.Equal("3", fila("familia"))
        Assert.Equal(168L, CLng(Valor(bd, "SELECT COUNT(*) FROM T_Tarifas_1 WHERE tarifa = '2' AND familia = '3' AND dto = '5'")))
        Assert.Equal("2", a.codseccion.Text)
        Assert.Equal(1, Forms.tpvs.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))

        ' Modificar: nothing chosen, then the till chosen in the grid.
        Dim t = Forms.tpvs
        t.a_modificar = ""
        Assert.Contains("Seleccione TPV a Modificar", Modal(Sub() Pulsar(t.Button2))(0))
        t.a_modificar = "1"
        Dim cargada = ""
        avisos = Modal(Sub() Pulsar(t.Button2),
                       Function(f)
                           Dim m = CType(f, MOD_TPV)
                           If m.descripcion.Text = "" Then Return False
                           cargada = m.descripcion.Text
                           m.descripcion.Text = "Terraza"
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
        Modal(Sub() Pulsar(a.guardep))
        a.descdepartamento.Text = "Tienda Sur"
        Modal(Sub() Pulsar(a.guardep))
        Assert.Equal(3L, CLng(Valor(bd, "SELECT COUNT(*) FROM locales")))

        Dim m = Forms.modificar_local
        m.cod_local.Text = "0000" : m.local.Text = "X"
        Assert.Contains("codigo de Local valido", Modal(Sub() Pulsar(m.guardep))(0))
        m.cod_local.Text = "0002" : m.local.Text = "Tienda Norte 2"
        Modal(Sub() Pulsar(m.guardep))
        Assert.Equal("Tienda Norte 2", Valor(bd, "SELECT descripcion FROM locales WHERE id = 2"))
    End Sub

    <Fact>
    Public Sub Alta_y_modificacion_de_paises()
        Dim bd = NuevaBD("paises")
        Dim a = Forms.alta_pais
        a.cod_pais.Text = "0004" : a.pais.Text = ""
        Assert.Contains("descripci", Modal(Sub() Pulsar(a.Button5))(0))
        a.pais.Text = "Italia"
        Assert.Contains("Datos Guardados", Modal(Sub() Pulsar(a.Button5))(0))
        Assert.Equal(4L, CLng(Valor(bd, "SELECT id FROM paises WHERE descripcion = 'Italia'")))

        Dim m = Forms.modificar_pais
        m.cod_pais.Text = "0000" : m.pais.Text = "Italia"
        Assert.Contains("codigo de pais valido", Modal(Sub() Pulsar(m.Button5))(0))
        m.cod_pais.Text = "0004" : m.pais.Text = "Italia del Norte"
        Assert.Contains("Cambios Guardados", Modal(Sub() Pulsar(m.Button5))(0))
        Assert.Equal("Italia del Norte", Valor(bd, "SELECT descripcion FROM paises WHERE id = 4"))
    End Sub

    <Fact>
    Public Sub Alta_modificacion_y_listado_de_divisas()
        Dim bd = NuevaBD("divisas")
        Forms.Form1.llenar_divisas_divisa_Cuadro()
        Dim d = Forms.divisas
        d.Show()
        Assert.Equal(2, d.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' Alta from divisas: the next code comes prefilled.
        Dim codigo = ""
        Dim avisos = Modal(Sub() Pulsar(d.Button1),
                           Function(f)
                               Dim a = CType(f, alta_divisa)
                               codigo = a.cod_div.Text
                               a.div.Text = "Libra" : a.simbolo_divisa.Text = ""
                               a.BeginInvoke(Sub()
                                                 a.Button5.PerformClick()
                                                 a.simbolo_divisa.Text = "£"
                                                 a.Button5.PerformClick()
                                             End Sub)
                               Return True
                           End Function)
        Assert.Equal("0003", codigo)
        Assert.Contains("simbolo", avisos(0))
        Assert.Equal("£", Valor(bd, "SELECT simbolo FROM divisas WHERE descripcion = 'Libra'"))
        Assert.Equal(3, d.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))

        ' Modificar the chosen one.
        d.a_modificar = "2"
        ' Under Mono the window under a dialog that showed a message box stays disabled when the
        ' dialog hides itself; the user's next click needs it enabled.
        d.Enabled = True
        Dim leido = ""
        Modal(Sub() Pulsar(d.Button2),
              Function(f)
                  Dim m = CType(f, MODIFICAR_DIVISA)
                  leido = m.div.Text & " " & m.cod_div.Text
                  m.div.Text = "Dolar USA"
                  m.BeginInvoke(Sub() m.Button5.PerformClick())
                  Return True
              End Function)
        Assert.Equal("Dolar 0002", leido)
        Assert.Equal("Dolar USA", Valor(bd, "SELECT descripcion FROM divisas WHERE id = 2"))
    End Sub
End Class
