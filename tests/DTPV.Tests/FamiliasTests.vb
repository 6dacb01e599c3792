Imports D_TPV

''' <summary>
''' Families, groups, tax types, offers, labels (EAN-13 and Code 128), ingredients and dishes,
''' driven through their screens as the main window opens them.
''' </summary>
Public Class FamiliasTests

    ''' <summary>Runs accion closing every message box it shows; gives back how many there were.</summary>
    Private Shared Function Avisos(accion As Action) As Integer
        Dim n = 0
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name.Contains("MessageBox") Then n += 1 : f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            accion()
        Finally
            t.Stop()
        End Try
        Return n
    End Function

    ''' <summary>Runs accion once the modal dialog f is on screen.</summary>
    Private Shared Sub AlMostrarse(f As Form, accion As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not f.Visible Then Exit Sub
                               t.Stop()
                               accion()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Dialogs drop their owner: under Mono a hidden dialog finalized with one fails at the end of the run.</summary>
    Private Shared Sub Soltar(ParamArray fs() As Form)
        For Each f In fs
            f.Owner = Nothing
        Next
    End Sub

    Private Shared Sub Menu(texto As String)
        Forms.Form1.FamiliasMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = texto).PerformClick()
    End Sub

    Private Shared Sub Fila(grid As DataGridView, id As Object)
        Dim f = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = CStr(id))
        grid.CurrentCell = f.Cells(0)
    End Sub

    <Fact>
    Public Sub Familias_alta_modificacion_y_lista()
        Dim bd = NuevaBD("fam")
        Menu("Familias")
        Dim f = Forms.familias
        Assert.Equal(2, f.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Dim a = Forms.altafamilia
        ' Without a description nothing is saved
        AlMostrarse(a, Sub()
                           Assert.Equal("3", a.cod.Text)
                           Assert.Equal(1, Avisos(Sub() a.Button1.PerformClick()))
                           a.desc.Text = "Vinos" : a.grupo.SelectedIndex = 0 : a.iva.SelectedIndex = 1
                           a.Button1.PerformClick()
                           a.desc.Text = "Licores" : a.grupo.SelectedIndex = 1
                           a.Button1.PerformClick()
                           a.Button2.PerformClick()
                       End Sub)
        f.Button1.PerformClick()
        Assert.Equal("Vinos|1|1", Valor(bd, "SELECT CONCAT(descripcion,'|',grupo,'|',iva) FROM familias WHERE id = 3"))
        Assert.Equal("Licores|2", Valor(bd, "SELECT CONCAT(descripcion,'|',grupo) FROM familias WHERE id = 4"))
        Assert.Equal(4, f.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' Modificar: with no row chosen it warns; with family 3 it loads it and saves the change
        f.Enabled = True ' Mono leaves the window disabled after a dialog ended by Hide
        f.a_modificar = ""
        Assert.Equal(1, Avisos(Sub() f.Button2.PerformClick()))
        f.a_modificar = "3"
        Dim l = Forms.listfam
        AlMostrarse(l, Sub()
                           Application.DoEvents()
                           l.cargar()
                           Assert.Equal("Vinos", l.desc.Text)
                           Assert.Equal(1, l.iva.SelectedIndex)
                           l.desc.Text = "Vinos tintos" : l.iva.SelectedIndex = 2
                           l.Button1.PerformClick()
                       End Sub)
        f.Button2.PerformClick()
        Assert.Equal("Vinos tintos|2", Valor(bd, "SELECT CONCAT(descripcion,'|',iva) FROM familias WHERE id = 3"))
        Soltar(a, l)
        f.Hide()
    End Sub

    <Fact>
    Public Sub Importar_familias_desde_una_hoja_de_calculo()
        Dim bd = NuevaBD("famxls")
        Dim ruta = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(FamiliasTests).Assembly.Location), "..", "..", "..", "datos", "familias.xlsx")
        Dim i = Forms.Importar_Familias_desde_Excel
        i.ruta.Text = IO.Path.GetFullPath(ruta)
        i.Show()
        i.Button1.PerformClick()
        Assert.Equal("2 familias importadas", i.resultado.Text)
        Assert.Equal("Cervezas|1|1,Postres|2|2", Valor(bd, "SELECT GROUP_CONCAT(CONCAT(descripcion,'|',grupo,'|',iva) ORDER BY id) FROM familias WHERE id > 2"))
        ' Without a file it warns and imports nothing
        i.ruta.Text = "/no/existe.xlsx"
        Assert.Equal(1, Avisos(Sub() i.Button1.PerformClick()))
        i.Hide()
    End Sub

    <Fact>
    Public Sub Grupos_alta_y_modificacion()
        Dim bd = NuevaBD("grp")
        Menu("Grupos")
        Dim g = Forms.grupos
        Assert.Equal(1, Avisos(Sub() g.Button1.PerformClick()))
        g.descdepartamento.Text = "Postres" : g.Button1.PerformClick()
        g.descdepartamento.Text = "Cafes" : g.Button1.PerformClick()
        Assert.Equal(4, CInt(Valor(bd, "SELECT COUNT(*) FROM grupo")))
        g.coddepartamenton.Text = "3" : g.descdepartamenton.Text = "Postres caseros"
        g.guardep.PerformClick()
        Assert.Equal("Postres caseros", Valor(bd, "SELECT descripcion FROM grupo WHERE ID = 3"))
        Assert.Equal(4, g.DataGrid2.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        g.Hide()
    End Sub

    <Fact>
    Public Sub Tipos_de_IVA_alta_modificacion_y_eleccion()
        Dim bd = NuevaBD("iva")
        Menu("Tipos de IVA")
        Dim v = Forms.IVAs
        Dim a = Forms.altaiva
        AlMostrarse(a, Sub()
                           Assert.Equal("5", a.cod.Text)
                           a.tipo_iva.Text = "x"
                           Assert.Equal(1, Avisos(Sub() a.Button1.PerformClick()))
                           a.tipo_iva.Text = "5" : a.Button1.PerformClick()
                           a.tipo_iva.Text = "7" : a.Button1.PerformClick()
                           a.Button2.PerformClick()
                       End Sub)
        v.Button1.PerformClick()
        Assert.Equal("5,7", Valor(bd, "SELECT GROUP_CONCAT(tipo ORDER BY ID) FROM tipos_de_iva WHERE ID > 4"))
        v.Enabled = True ' Mono leaves the window disabled after a dialog ended by Hide
        v.a_modificar = "2"
        Dim m = Forms.Modificar_IVA
        AlMostrarse(m, Sub()
                           Assert.Equal("10", m.tipo_iva.Text)
                           m.tipo_iva.Text = "12" : m.Button1.PerformClick()
                       End Sub)
        v.Button2.PerformClick()
        Assert.Equal("12", Valor(bd, "SELECT tipo FROM tipos_de_iva WHERE ID = 2"))
        ' The list shows ID n at position n - 1
        Assert.Equal("12", Forms.Form1.tipo_iva_indice(2))
        D_TPV.My.Settings.iva_defecto = "0"
        Assert.Equal("21", Forms.Form1.IVA_s.Text)
        ' Chosen from another window, it answers the position in the list
        v.reclamado_por = Forms.Form1
        Dim ev = New DataGridViewCellEventArgs(0, v.DataGrid4.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "3").Index)
        v.GetType().GetMethod("DataGrid4_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(v, {v.DataGrid4, ev})
        Assert.Equal("2", v.respuesta)
        Soltar(a, m)
        v.Hide()
    End Sub

    <Fact>
    Public Sub Ofertas_alta_por_familia_y_por_codigo_de_barras_y_modificacion()
        Dim bd = NuevaBD("ofe")
        Consulta(bd, "UPDATE articulos SET familia = 1")
        Menu("Ofertas")
        Dim o = Forms.alta_Oferta
        o.familia.SelectedIndex = 0
        Assert.Equal(2, o.articulo.Items.Count)
        ' Without dates nothing is saved
        o.fechalistados1.Text = "" : o.fechalistados2.Text = ""
        o.articulo.SelectedIndex = 0
        Assert.Equal("Cafe solo", o.nom_art.Text)
        Assert.Equal(1, Avisos(Sub() o.Button1.PerformClick()))
        o.fechalistados1.Text = "2030-01-01" : o.fechalistados2.Text = "2030-01-31"
        o.pso1.Text = "0,8" : o.pco1.Text = "0,88"
        o.Button1.PerformClick()
        ' By barcode
        Dim l = Forms.lect_cod_bar_ofertas
        AlMostrarse(l, Sub()
                           l.TextBox1.Text = "0000"
                           Assert.Equal(1, Avisos(Sub() l.Button1.PerformClick()))
                           l.TextBox1.Text = "8400000000024" : l.Button1.PerformClick()
                       End Sub)
        o.Button4.PerformClick()
        o.Enabled = True ' Mono leaves the window disabled after a dialog ended by Hide
        Assert.Equal("Agua 50cl", o.nom_art.Text)
        o.fechalistados1.Text = "2030-02-01" : o.fechalistados2.Text = "2030-02-28"
        o.pso1.Text = "0,5" : o.pco1.Text = "0,55"
        o.Button1.PerformClick()
        Assert.Equal("Cafe solo|1|2030-01-01|0,88,Agua 50cl|2|2030-02-01|0,55", Valor(bd, "SELECT GROUP_CONCAT(CONCAT(art,'|',ID_art,'|',fecha_desde,'|',precio_oferta_C) ORDER BY ID) FROM ofertas"))
        ' The search between dates shows only the offers in force
        o.fechalistados1.Text = "2030-02-10" : o.fechalistados2.Text = "2030-03-10"
        o.Button3.PerformClick()
        Assert.Equal({"2"}, o.DataGrid4.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray())
        ' Modify offer 2
        Dim m = Forms.mod_oferta
        AlMostrarse(m, Sub()
                           Assert.Equal("2030-02-01", m.fechalistados1.Text)
                           m.fechalistados2.Text = "2030-03-31" : m.pco1.Text = "0,50"
                           m.Button1.PerformClick()
                       End Sub)
        o.GetType().GetMethod("DataGrid4_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(o, {o.DataGrid4, New DataGridViewCellEventArgs(0, 0)})
        Assert.Equal("2030-03-31|0,50", Valor(bd, "SELECT CONCAT(fecha_hasta,'|',precio_oferta_C) FROM ofertas WHERE ID = 2"))
        ' A click on the offer's text raises CellClick and CellContentClick: the offer opens once
        Dim abiertas = 0
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If m.Visible Then abiertas += 1 : m.Button2.PerformClick()
                           End Sub
        t.Start()
        For Each evento In {"OnCellClick", "OnCellContentClick"}
            GetType(DataGridView).GetMethod(evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(o.DataGrid4, {New DataGridViewCellEventArgs(0, 0)})
        Next
        t.Stop()
        Assert.Equal(1, abiertas)
        Soltar(l, m)
        o.Hide()
    End Sub

    <Fact>
    Public Sub Ofertas_vip_del_listado_pasan_a_la_venta()
        Dim bd = NuevaBD("vip")
        D_TPV.My.Settings.iva_defecto = "1"
        With D_TPV.My.Settings
            .no_ident_cama_tpv = "1" : .no_mos_anot_ini = "1" : .usar_display = "0" ' asking for no seller and no opening note
        End With
        Forms.Form1.TPVMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Pantalla de venta").PerformClick()
        Dim t = Forms.tpv
        ' The client Buscar_Cliente_MelroTro left (not its card: changing it queries the service)
        Dim c = Forms.Buscar_Cliente_MelroTro
        c.nombre.Text = "Marta" : c.apellidos.Text = "Soler" : c.vipis.Text = "120" : c.cardis.Text = "3"
        ' The offers as Form1.PostData_list_ofertas leaves them
        Dim ofs As New DataTable
        For Each col In {"id", "titulo", "descripcion", "condiciones", "precio_normal", "precio_oferta", "descuento", "simbolo", "vipis", "cardis", "f_inicio", "f_fin"}
            ofs.Columns.Add(col)
        Next
        ofs.Rows.Add("1", "Cafe y tostada", "Desayuno", "", "3,50", "2,80", "20", "%", "5", "1", "2024-01-01", "2099-12-31")
        ofs.Rows.Add("2", "Menu del dia", "Menu", "", "12,00", "9,00", "3", "E", "10", "2", "2024-01-01", "2099-12-31")
        Forms.Form1.ofertas_vip = ofs
        Dim l = Forms.Listado_de_ofertas_vip
        Dim o = Forms.Ofertas_vip
        l.cargar_pag(1)
        For Each i In {0, 1}
            Dim n = i
            AlMostrarse(l, Sub()
                               l.DataGrid1.CurrentCell = l.DataGrid1.Rows(n).Cells(0)
                               AlMostrarse(o, Sub()
                                                  ' 1 + 2 - 1 = 2 units; the minus button turns off at 1
                                                  o.sigart.PerformClick() : o.sigart.PerformClick() : o.antart.PerformClick()
                                                  o.Button1.PerformClick()
                                              End Sub)
                               l.Button1.PerformClick()
                               l.Enabled = True ' Mono leaves the window disabled after a dialog ended by Hide
                               l.Button2.PerformClick()
                           End Sub)
            l.ShowDialog()
            For Each f In Application.OpenForms.Cast(Of Form) ' Mono leaves the windows under the hidden dialogs disabled
                f.Enabled = True
            Next
            Assert.Equal("1", o.cantidad.Text)
            Assert.False(o.antart.Enabled)
        Next
        ' With "%" the discount is the offer's; otherwise the % taken off the normal price (9,00 of 12,00: 25). VAT: that of row iva_defecto + 1
        Dim tabla = "temp_linea_" & t.Ntpv.Text & "_" & t.Nsesion.Text & "_" & t.Nticket.Text
        Assert.Equal("VOC-1|Cafe y tostada|2|5.6|10|20|7,VOC-2|Menu del dia|2|18|10|25|24", Valor(bd, "SELECT GROUP_CONCAT(CONCAT(Cod_Articulo,'|',Articulo,'|',Cant,'|',REPLACE(Importe,',','.')+0,'|',iva,'|',dto_linea,'|',REPLACE(imp_sin_dto,',','.')+0) ORDER BY id) FROM " & tabla))
        Assert.Equal("30|6", t.L_vipis.Text & "|" & t.l_cardis.Text)
        Assert.Equal("Marta Soler|120|3", t.l_Nombre_Apellidos_VIPIS.Text & "|" & t.l_ant_vipis.Text & "|" & t.l_ant_cardis.Text)
        Assert.Contains("<id_oferta>2</id_oferta> <cantidad>2</cantidad>", t.l_ofertas_Cantidades.Text)
        Soltar(l, o)
        t.Dispose() ' the next till loads its family buttons from its own database
        D_TPV.My.Settings.iva_defecto = "0"
    End Sub

    <Fact>
    Public Sub EAN13_digito_de_control_y_barras()
        Dim e As New ean13 With {.CountryCode = "840000000001"}
        Assert.Equal("7", e.CalculateChecksumDigit())
        e.CountryCode = "400638133393"
        Assert.Equal("1", e.CalculateChecksumDigit())
        Dim m = e.Modulos()
        Assert.Equal(95, m.Length)
        Assert.StartsWith("101", m) : Assert.EndsWith("101", m)
        Assert.Equal("01010", m.Substring(45, 5))
        ' First digit 4: parities L G L L G G; 0 in L is 0001101, 0 in G 0100111
        Assert.Equal("0001101", m.Substring(3, 7))
        Assert.Equal("0100111", m.Substring(10, 7))
        e.CountryCode = "12345"
        Assert.Throws(Of ArgumentException)(Sub() e.CalculateChecksumDigit())
    End Sub

    <Fact>
    Public Sub Code128_patron_de_inicio_datos_control_y_parada()
        Dim b As New BarCode128
        ' Code set A: start 211412, "A" 111323, check (103 + 33) mod 103 = 33 -> "A" again, stop 2331112
        Assert.Equal("211412" & "111323" & "111323" & "2331112", b.Barras("A", BarCode128.eTipoDeCódigo128.Auto))
        b.GenerarBarrasImpresora("AB")
        Assert.Equal(6 * 4 + 7, Forms.etiquetas.patron_barras.Length)
    End Sub

    <Fact>
    Public Sub Code128_minusculas_en_juego_B_y_control_en_juego_A()
        Dim b As New BarCode128
        ' Set B: start 211214, "a" (value 65) 121124, check (104 + 65) mod 103 = 66 -> 121421, stop
        Assert.Equal("211214" & "121124" & "121421" & "2331112", b.Barras("a", BarCode128.eTipoDeCódigo128.cC128_B))
        ' Set A: a tab is value 64 + 9 = 73 (142112), check (103 + 73) mod 103 = 73 again, stop
        Assert.Equal("211412" & "142112" & "142112" & "2331112", b.Barras(Chr(9), BarCode128.eTipoDeCódigo128.cC128_A))
    End Sub

    <Fact>
    Public Sub Etiquetas_cola_e_impresion_en_PDF()
        Dim bd = NuevaBD("eti")
        Consulta(bd, "UPDATE articulos SET familia = 1, unidades_o_medida = '1'")
        Menu("Etiquetas")
        Dim e = Forms.etiquetas
        Application.DoEvents()
        e.Button8.PerformClick()
        e.id_Art_para_Añadir.Text = "1" : e.n_veces_Añadir.Text = "2" : e.Button6.PerformClick()
        e.id_Art_para_Añadir.Text = "2" : e.n_veces_Añadir.Text = "1" : e.Button6.PerformClick()
        Assert.Equal("3", e.n_Eti.Text)
        Dim pdf = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        IO.Directory.CreateDirectory(pdf)
        Dim antes = IO.Directory.GetFiles(pdf, "*.pdf").ToList()
        e.RadioButton6.Checked = True
        e.Button7.PerformClick()
        ' The printer is shared: the labels are the new PDF that holds both articles and the EAN-13 digits
        Dim hallado = False
        For i = 1 To 100
            Threading.Thread.Sleep(200)
            For Each nuevo In IO.Directory.GetFiles(pdf, "*.pdf").Except(antes)
                Threading.Thread.Sleep(300)
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & nuevo & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim texto = p.StandardOutput.ReadToEnd() : p.WaitForExit()
                hallado = hallado OrElse (texto.Contains("Cafe solo") AndAlso texto.Contains("Agua 50cl") AndAlso texto.Contains("000017"))
            Next
            If hallado Then Exit For
        Next
        Assert.True(hallado)
        ' Empty the queue; printing with nothing chosen warns
        e.Button8.PerformClick()
        Assert.Equal("0", e.n_Eti.Text)
        Assert.Equal(1, Avisos(Sub() e.Button7.PerformClick()))
        e.Hide()
    End Sub
End Class

Public Class PlatosTests
    <Fact>
    Public Sub Ingredientes_y_platos_hechos_de_ellos()
        Dim bd = NuevaBD("ing")
        Dim f1 = Forms.Form1
        f1.FamiliasMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Ingredientes").PerformClick()
        Dim a = Forms.altaingredientes
        Assert.Equal("1", a.cod.Text)
        a.desc.Text = "Pan" : a.ps1.Text = "0,5" : a.stock.Text = "2,5" : a.stockm.Text = "1,5" : a.Button2.PerformClick()
        Assert.Equal("2", a.cod.Text)
        ' Prices typed with the decimal comma: 2,50 with VAT at 10 % is 2,27 without; 1,5 without is 1,65 with.
        Dim validar = Sub(caja As String) a.GetType().GetMethod(caja & "_Validated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(a, {a, EventArgs.Empty})
        a.desc.Text = "Queso" : a.iva.SelectedIndex = 1 : a.pc1.Text = "2,50" : validar("pc1") : a.ps2.Text = "1,5" : validar("ps2") : a.stock2.Text = "" : a.stockm3.Text = "x"
        Assert.Equal({"2,27", "1,65"}, {a.ps1.Text, a.pc2.Text})
        a.Button2.PerformClick()
        Assert.Equal("2,27|2,50", Valor(bd, "SELECT CONCAT(ps1,'|',pc1) FROM ingredientes WHERE id = 2"))
        ' Stock typed with the decimal comma keeps its fraction.
        Assert.Equal("Pan|2.5|1.5,Queso|0|0", Valor(bd, "SELECT GROUP_CONCAT(CONCAT(descripcion,'|',stock,'|',stock_minimo) ORDER BY id) FROM ingredientes"))
        Assert.Equal("0|0", Valor(bd, "SELECT CONCAT(stock2,'|',stock_minimo3) FROM ingredientes WHERE id = 2")) ' an empty box or a letter is 0
        ' A tax type written with the decimal comma: 10,55 with VAT at 5,5 % is 10 without, and back.
        Consulta(bd, "INSERT INTO tipos_de_iva (ID, tipo) VALUES (5, '5,5')") : f1.llenar_ivas_ventanas()
        a.iva.SelectedIndex = 4 : a.pc1.Text = "10,55" : validar("pc1") : a.ps2.Text = "10" : validar("ps2")
        Assert.Equal({"10", "10,55"}, {a.ps1.Text, a.pc2.Text})
        a.Hide()
        f1.FamiliasMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Platos").PerformClick()
        Dim p = Forms.altaPlatos
        Assert.Equal("1", p.cod.Text) ' the menu numbers the new dish
        p.ComboBox1.SelectedIndex = 0 : p.cant.Text = "2" : p.Button2.PerformClick()
        p.ComboBox1.SelectedIndex = 1 : p.cant.Text = "1" : p.Button2.PerformClick()
        Assert.Equal("1|2,2|1", Valor(bd, "SELECT GROUP_CONCAT(CONCAT(id_ingrediente,'|',cantidad) ORDER BY id) FROM ingredientes_platos WHERE id_plato = '1'"))
        Assert.Equal(2, p.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' Eliminar with nothing chosen warns; with a line chosen it removes it
        p.seleccionado.Text = "-"
        Dim n = 0
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name.Contains("MessageBox") Then n += 1 : f.Close()
                               Next
                           End Sub
        t.Start() : p.Button6.PerformClick() : t.Stop()
        Assert.Equal(1, n)
        p.seleccionado.Text = CStr(Valor(bd, "SELECT MIN(id) FROM ingredientes_platos"))
        p.Button6.PerformClick()
        Assert.Equal(1, CInt(Valor(bd, "SELECT COUNT(*) FROM ingredientes_platos")))
        p.Hide()
        f1.FamiliasMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Platos").PerformClick()
        Assert.Equal("2", p.cod.Text)
        Assert.Equal(0, p.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        p.Hide()
    End Sub
End Class
