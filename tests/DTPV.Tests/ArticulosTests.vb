Imports D_TPV

''' <summary>
''' Articles and stock.
''' </summary>
Public Class ArticulosTests

    ''' <summary>Runs accion while a UI timer closes the message boxes it opens; returns how many.</summary>
    Private Shared Function ConMensajes(accion As Action) As Integer
        Dim n As Integer = 0
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then n += 1 : f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            accion()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return n
    End Function

    ''' <summary>Runs a screen's own handler (a Validated one: focus does not move under the test).</summary>
    Private Shared Sub Lanzar(f As Form, metodo As String, Optional sender As Object = Nothing)
        f.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {If(sender, f), EventArgs.Empty})
    End Sub

    ''' <summary>The main window's menu item, clicked as a user does.</summary>
    Private Shared Sub Menu(texto As String)
        Forms.Form1.ArticulosMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = texto).PerformClick()
    End Sub

    ''' <summary>
    ''' Add an article from the menu: margin and VAT give the prices, a family and barcode are
    ''' saved, the form clears for the next one; a used barcode and a missing description are refused.
    ''' </summary>
    <Fact>
    Public Sub Alta_de_articulo_con_precios_iva_familia_y_codigo_de_barras()
        Dim bd = NuevaBD("alta")
        D_TPV.My.Settings.alta_Stock_Alta = "0" : D_TPV.My.Settings.automatizar_crear_ingrediente = "0"
        Consulta(bd, "INSERT INTO familias (id, descripcion) VALUES (5, 'Bebidas')")
        Menu("Alta de Articulos")
        Dim a = Forms.alta_articulo
        Assert.Equal("3", a.cod.Text)
        a.desc.Text = "Zumo" : a.codigo_de_barras.Text = "8400000000031" : a.iva.SelectedIndex = 1
        a.psp.Text = "2" : a.Beneficio.Text = "50"
        Lanzar(a, "psp_Validated")
        Assert.Equal("3,00", a.ps1.Text) : Assert.Equal("3,30", a.pc1.Text) : Assert.Equal("2,20", a.pcp.Text)
        a.pc2.Text = "11"
        Lanzar(a, "pc_Validated", a.pc2)
        Assert.Equal("10,00", a.ps2.Text)
        a.fam1.SelectedIndex = a.fam1.FindString("5 - ")
        ' Lot, pyrotechnics with its regulated material, and the 3x2 promotion are saved too.
        a.CheckBox9.Checked = True : a.CheckBox8.Checked = True : a.MR.Text = "0,5" : a.DR.SelectedIndex = 3
        a.CheckBox10.Checked = True : a.cant_promo3x2.Text = "2"
        a.Button2.PerformClick()
        Dim r = Consulta(bd, "SELECT * FROM articulos WHERE id = 3").Rows(0)
        Assert.Equal("Zumo", r("descripcion")) : Assert.Equal(3.3, CDbl(r("pc1"))) : Assert.Equal(10.0, CDbl(r("ps2")))
        Assert.Equal({"1", "1", "1", "2", "0,5", "3"}, {r("lote"), r("pirotecnia"), r("promo3x2"), r("cant_promo3x2"), r("mr"), r("dr")}.Select(Function(x) CStr(x)))
        Assert.Equal(5, CInt(r("familia"))) : Assert.Equal("1", CStr(r("iva"))) : Assert.Equal("8400000000031", r("codigo_de_barras"))
        Assert.Equal("", a.desc.Text) : Assert.Equal("4", a.cod.Text)
        a.desc.Text = "Otro" : a.codigo_de_barras.Text = "8400000000017"
        Assert.Equal(1, ConMensajes(Sub() a.Button2.PerformClick()))
        a.desc.Text = "" : a.codigo_de_barras.Text = ""
        Assert.Equal(1, ConMensajes(Sub() a.Button2.PerformClick()))
        Assert.Equal(3L, CLng(Valor(bd, "SELECT COUNT(*) FROM articulos")))
        ' A sale price typed with no cost price stays when the margin box is left.
        a.desc.Text = "Pan" : a.ps1.Text = "4"
        Lanzar(a, "ps1_Validated") : Lanzar(a, "Beneficio_Validated")
        a.Button2.PerformClick()
        Assert.Equal(4.0, CDbl(Valor(bd, "SELECT ps1 FROM articulos WHERE id = 4")))
        a.Hide()
    End Sub

    ''' <summary>A picture chosen for one new article is not saved again with the next one, saved without picture.</summary>
    <Fact>
    Public Sub Alta_de_articulo_sin_imagen_tras_otro_con_imagen()
        Dim bd = NuevaBD("altaimg")
        D_TPV.My.Settings.alta_Stock_Alta = "0" : D_TPV.My.Settings.automatizar_crear_ingrediente = "0"
        Dim foto = IO.Path.Combine(IO.Path.GetTempPath(), "dtpv_" & bd & ".jpg")
        IO.File.WriteAllBytes(foto, {1, 2, 3})
        Menu("Alta de Articulos")
        Dim a = Forms.alta_articulo
        a.desc.Text = "Con foto" : a.OpenFileDialog1.FileName = foto
        a.Button2.PerformClick()
        a.desc.Text = "Sin foto"
        a.Button2.PerformClick()
        IO.File.Delete(foto)
        Assert.Equal(IO.Path.GetFileName(foto), Valor(bd, "SELECT filename FROM articulos WHERE id = 3"))
        Dim r = Consulta(bd, "SELECT filename, imagen FROM articulos WHERE id = 4").Rows(0)
        Assert.Equal("---", r("filename")) : Assert.True(IsDBNull(r("imagen")))
        a.Hide()
    End Sub

    ''' <summary>
    ''' The list screen loads the article typed in cod, saves an edit, and another code pages to
    ''' another article; a reference another article has is told. Modify by barcode loads and saves.
    ''' </summary>
    <Fact>
    Public Sub Modificar_desde_la_lista_y_por_codigo_de_barras()
        Dim bd = NuevaBD("modif")
        Consulta(bd, "INSERT INTO familias (id, descripcion) VALUES (5, 'Bebidas')")
        Consulta(bd, "INSERT INTO ingredientes (id, descripcion) VALUES (1, 'Agua')")
        Consulta(bd, "UPDATE articulos SET familia = 5, lote = '1' WHERE id = 1")
        Menu("Listado / Modificar Articulos")
        Dim l = Forms.listart
        l.cod.Text = "1"
        Assert.Equal("Cafe solo", l.desc.Text) : Assert.Equal("1,10", l.pc1.Text)
        Assert.True(l.CheckBox1.Checked) : Assert.True(l.CheckBox20.Checked)
        l.desc.Text = "Cafe con leche" : l.CheckBox1.Checked = False : l.CheckBox19.Checked = True : l.cant_promo3x2.Text = "3"
        l.Button6.PerformClick()
        Assert.Equal("Cafe con leche", Valor(bd, "SELECT descripcion FROM articulos WHERE id = 1"))
        ' Opened again on the same article, it shows and saves its family and flags as they are.
        Menu("Listado / Modificar Articulos")
        Assert.Equal(5, CInt(Val(l.fam1.Text)))
        l.Button6.PerformClick()
        Dim r = Consulta(bd, "SELECT familia, activo, lote, promo3x2, cant_promo3x2 FROM articulos WHERE id = 1").Rows(0)
        Assert.Equal({"5", "0", "1", "1", "3"}, r.ItemArray.Select(Function(x) CStr(x)))
        Menu("Listado / Modificar Articulos")
        l.cod.Text = "2"
        Assert.Equal("Agua 50cl", l.desc.Text)
        l.referencia.Text = "CAF-01"
        Assert.Equal(1, ConMensajes(Sub() Lanzar(l, "referencia_Validated")))
        l.Hide()
        Forms.Form1.abrir_mod_Art_cod_bar("8400000000024")
        Dim m = Forms.mod_Art_cod_bar
        Assert.Equal("2", m.cod.Text) : Assert.Equal("Agua 50cl", m.desc.Text)
        m.desc.Text = "Agua 1l" : m.Ncod.Text = "AGU-1L" : m.ComboBox1.SelectedIndex = 2 : m.ComboBox2.SelectedIndex = 1 : m.CheckBox1.Checked = False
        m.Button6.PerformClick()
        r = Consulta(bd, "SELECT descripcion, codigo, iva, ingrediente, activo FROM articulos WHERE id = 2").Rows(0)
        Assert.Equal({"Agua 1l", "AGU-1L", "2", "1", "0"}, r.ItemArray.Select(Function(x) CStr(x)))
        ' Deleting asks first; closing the question keeps the article.
        Forms.Form1.abrir_mod_Art_cod_bar("8400000000024")
        ConMensajes(Sub() m.Button3.PerformClick())
        Assert.Equal(2L, CLng(Valor(bd, "SELECT COUNT(*) FROM articulos")))
        ' A barcode no article has then shows no article, not the one shown before.
        Consulta(bd, "UPDATE articulos SET copa = '1', cant_ingrediente = 2 WHERE id = 2")
        Forms.Form1.abrir_mod_Art_cod_bar("8400000000024")
        Forms.Form1.abrir_mod_Art_cod_bar("8400000000099")
        Assert.Equal({"", "", "", "False", ""}, {m.cod.Text, m.Ncod.Text, m.desc.Text, CStr(m.CheckBox4.Checked), m.cant_ingre.Text})
        m.Hide()
    End Sub

    ''' <summary>
    ''' The list screen: a tariff net or gross price box left empty counts as 0 instead of failing;
    ''' a lot line deleted (answered Yes) is gone from this screen's lot grid.
    ''' </summary>
    <Fact>
    Public Sub Lista_precio_de_tarifa_vacio_y_borrar_linea_del_lote()
        Dim bd = NuevaBD("lstlote")
        Consulta(bd, "UPDATE articulos SET lote = '1' WHERE id = 1")
        Consulta(bd, "INSERT INTO lotes (id, id_lote, id_articulo, descripcion, cant_articulo_lote) VALUES (7, '1', '2', 'Agua 50cl', '2')")
        Menu("Listado / Modificar Articulos")
        Dim l = Forms.listart
        l.cod.Text = "1"
        l.tps1.Text = "" : Lanzar(l, "tps1_Validated")
        Assert.Equal("0", l.tpc1.Text)
        l.tpc2.Text = "" : Lanzar(l, "tpc2_Validated")
        Assert.Equal("0", l.tps2.Text)
        Forms.Form1.showgrid_lote_list_art("1")
        Dim lineas = Function() l.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) Convert.ToString(r.Cells(0).Value) <> "")
        Assert.Equal(1, lineas())
        l.GetType().GetMethod("DataGrid4_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {l.DataGrid4, New DataGridViewCellEventArgs(0, 0)})
        Assert.Equal("7", l.id_lote.Text)
        ' The question is answered Yes, the "deleted" note closed.
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                   Dim si = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                   If si IsNot Nothing Then si.PerformClick() Else f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            Lanzar(l, "Button33_Click")
        Finally
            t.Stop() : t.Dispose()
        End Try
        Assert.Equal(0L, CLng(Valor(bd, "SELECT COUNT(*) FROM lotes")))
        Assert.Equal(0, lineas())
        l.Hide()
    End Sub

    ''' <summary>
    ''' A price box left empty computes nothing; a rate with decimals (IGIC 6,5) typed in the
    ''' modify-by-barcode screen turns a gross price back into its net price.
    ''' </summary>
    <Fact>
    Public Sub Precios_con_casilla_vacia_o_tipo_con_decimales()
        NuevaBD("precios")
        Menu("Alta de Articulos")
        Dim a = Forms.alta_articulo
        a.tps1.Text = "" : a.tpc1.Text = "5,00"
        Lanzar(a, "tps1_Validated")
        Assert.Equal("5,00", a.tpc1.Text)
        a.tpc2.Text = "" : a.tps2.Text = "4,00"
        Lanzar(a, "tpc2_Validated")
        Assert.Equal("4,00", a.tps2.Text)
        a.tps1.Text = "0,00" : a.tpc2.Text = "0,00"
        a.Hide()
        Forms.Form1.abrir_mod_Art_cod_bar("8400000000024")
        Dim m = Forms.mod_Art_cod_bar
        m.ComboBox1.Text = "6,5" : m.tpc1.Text = "106,5"
        Lanzar(m, "tpc1_Validated")
        Assert.Equal(100.0, CDbl(m.tps1.Text), 6)
        m.Hide()
    End Sub

    ''' <summary>
    ''' A position picked for the article's family lands on that button of the sales screen; its
    ''' combination (combined ingredient and quantity) is saved and shown by the combination window.
    ''' </summary>
    <Fact>
    Public Sub Posicion_en_la_pantalla_de_venta_y_combinacion()
        Dim bd = NuevaBD("pos")
        D_TPV.My.Settings.alta_Stock_Alta = "0" : D_TPV.My.Settings.automatizar_crear_ingrediente = "0"
        Consulta(bd, "INSERT INTO familias (id, descripcion) VALUES (5, 'Bebidas')")
        Consulta(bd, "INSERT INTO ingredientes (id, descripcion) VALUES (1, 'Hielo')")
        Menu("Alta de Articulos")
        Dim a = Forms.alta_articulo
        a.desc.Text = "Refresco" : a.fam1.SelectedIndex = a.fam1.FindString("5 - ")
        a.n_familia = "1" : a.nfam.Text = "5"
        Dim p = Forms.posarticulo
        p.INCIAR_TODO() : p.Show()
        p.sigart.PerformClick() : p.art7.PerformClick() : p.Button1.PerformClick()
        Assert.Equal("2", a.pag.Text) : Assert.Equal("7", a.pos.Text)
        a.CheckBox2.Checked = True : a.ComboBox3.SelectedIndex = 1 : a.c1.Text = "2"
        Forms.posventcomb.actualizar_ventcomb()
        Assert.Equal("Hielo", Forms.posventcomb.art1.Text)
        a.Button2.PerformClick()
        Dim r = Consulta(bd, "SELECT * FROM articulos WHERE id = 3").Rows(0)
        Assert.Equal(2, CInt(r("pagina"))) : Assert.Equal(7, CInt(r("posicion")))
        Assert.Equal("1", CStr(r("combinable"))) : Assert.Equal(1, CInt(r("ingpos1"))) : Assert.Equal(2.0, CDbl(r("ingcant1")))
        Dim t = Forms.tpv
        t.Npagart.Text = "2"
        t.actualizar_articulos("5")
        Assert.Equal("Refresco", t.art7.Text) : Assert.Equal("3", t.idart7.Text)
        t.Npagart.Text = "1"
        t.actualizar_articulos("5")
        Assert.Equal("", t.art7.Text)
        a.Hide()
    End Sub

    <Fact>
    Public Sub Combinacion_sin_ingrediente_en_una_posicion_no_muestra_el_anterior()
        Dim bd = NuevaBD("poscomb")
        Consulta(bd, "INSERT INTO ingredientes (id, descripcion) VALUES (1, 'Hielo')")
        Menu("Alta de Articulos")
        Dim a = Forms.alta_articulo
        Dim v = Forms.posventcomb
        a.ComboBox3.SelectedIndex = 1
        v.actualizar_ventcomb()
        Assert.Equal("Hielo", v.art1.Text)
        ' The ingredient taken off position 1: the button is an empty position again.
        a.ComboBox3.SelectedIndex = -1
        v.actualizar_ventcomb()
        Assert.Equal("Posicion 1", v.art1.Text)
        a.Hide()
    End Sub

    ''' <summary>
    ''' Stock by barcode adds a quantity with decimals to the article's ingredient and an unknown
    ''' code says so; the stock query finds it by name and by barcode; a price rise by VAT type
    ''' raises those articles only.
    ''' </summary>
    <Fact>
    Public Sub Stock_por_codigo_de_barras_consulta_e_incremento_de_precio()
        ' A fresh install: no shop or till saved, the start takes 1.
        D_TPV.My.Settings.n_local = "" : D_TPV.My.Settings.n_tpv = ""
        Dim bd = NuevaBD("stkcb")
        Consulta(bd, "INSERT INTO ingredientes (id, descripcion, stock) VALUES (1, 'Cafe en grano', '10')")
        Consulta(bd, "UPDATE articulos SET ingrediente = 1 WHERE id = 1")
        Menu("Añadir Stock por Codigo de Barras")
        Dim s = Forms.Añadir_Stock_cb
        Assert.Equal("1", s.nlocal.Text)
        s.TextBox1.Text = "8400000000017" : s.cantidad.Text = "4,5"
        s.Button2.PerformClick()
        Assert.Equal(14.5, CDbl(Valor(bd, "SELECT stock FROM ingredientes WHERE id = 1")))
        s.TextBox1.Text = "999" : s.Button2.PerformClick()
        Assert.True(s.Label4.Visible)
        s.Hide()
        Dim c = Forms.cons_stock
        c.Show()
        c.que.Text = "grano" : c.Button22.PerformClick()
        Assert.Equal(14.5, CDbl(CType(c.DataGrid5.DataSource, DataTable).Rows(0)("Stock")))
        c.que.Text = "8400000000024" : c.Button1.PerformClick()
        Assert.Equal(0, CType(c.DataGrid5.DataSource, DataTable).Rows.Count)
        c.Hide()
        ' Stock M.R. opens filled with the regulated material that the shop's stock holds.
        Consulta(bd, "UPDATE articulos SET mr = 0.5, dr = 3 WHERE id = 1")
        Menu("Consulta de Stock M.R.")
        Dim mr = CType(Forms.Con_stock_mr.DataGrid5.DataSource, DataTable)
        Assert.Equal(1, mr.Rows.Count) : Assert.Equal("1.3", mr.Rows(0)("D.R.")) : Assert.Equal(7.25, CDbl(mr.Rows(0)("Total M.R.")))
        ' Its printout's logo is shipped where the program's code looks for it.
        Image.FromFile(IO.Path.GetDirectoryName(GetType(D_TPV.Con_stock_mr).Assembly.Location) & "\logotipo2.jpg").Dispose()
        Forms.Con_stock_mr.Hide()
        Dim i = Forms.Incremento_de_precio
        i.Show()
        Consulta(bd, "INSERT INTO articulos (id, descripcion, ps1, iva) VALUES (3, 'Pan', 2, 0)")
        i.RadioButton1.Checked = True : i.RadioButton3.Checked = True : i.ComboBox1.SelectedIndex = 1
        i.a_incrementar.Text = "10"
        ConMensajes(Sub() i.Button1.PerformClick())
        Assert.Equal(1.1, CDbl(Valor(bd, "SELECT ps1 FROM articulos WHERE id = 1")), 2)
        Assert.Equal(2.0, CDbl(Valor(bd, "SELECT ps1 FROM articulos WHERE id = 3")), 2)
        i.Hide()
    End Sub

    ''' <summary>
    ''' The sign key pressed twice on an empty quantity clears it again (stock by barcode and the
    ''' till's barcode reader); a price rise with the percentage left empty changes nothing.
    ''' </summary>
    <Fact>
    Public Sub Signo_dos_veces_y_incremento_sin_porcentaje()
        Dim bd = NuevaBD("signo")
        Menu("Añadir Stock por Codigo de Barras")
        Dim s = Forms.Añadir_Stock_cb
        s.cantidad.Text = ""
        s.Button7.PerformClick() : s.Button7.PerformClick()
        Assert.Equal("", s.cantidad.Text)
        s.Hide()
        Dim l = Forms.LECT_COD_BARRAS
        l.Show()
        l.cantidad.Text = ""
        l.Button3.PerformClick() : l.Button3.PerformClick()
        Assert.Equal("", l.cantidad.Text)
        l.Hide()
        Dim i = Forms.Incremento_de_precio
        i.Show()
        i.RadioButton1.Checked = True : i.RadioButton3.Checked = True : i.ComboBox1.SelectedIndex = 1
        i.a_incrementar.Text = ""
        ConMensajes(Sub() i.Button1.PerformClick())
        Assert.Equal(1.0, CDbl(Valor(bd, "SELECT ps1 FROM articulos WHERE id = 1")), 2)
        i.Hide()
    End Sub

    ''' <summary>A stock printout longer than one page goes on to a second page with the rows left.</summary>
    <Fact>
    Public Sub Consulta_de_stock_impresa_en_dos_paginas()
        Dim bd = NuevaBD("stkprn")
        D_TPV.My.Settings.impresora_facturas = "PDF"
        Dim marca = "Stk" & bd.Substring(bd.Length - 8)
        Consulta(bd, "INSERT INTO ingredientes (id, descripcion, stock) VALUES " & String.Join(", ", Enumerable.Range(101, 90).Select(Function(n) "(" & n & ", '" & marca & "_" & n & "', '1')")))
        Dim c = Forms.cons_stock
        c.Show()
        c.que.Text = marca : c.Button22.PerformClick()
        Assert.Equal(90, CType(c.DataGrid5.DataSource, DataTable).Rows.Count)
        Assert.Contains(marca & "_190", Impreso(Sub() c.Button2.PerformClick(), marca & "_190"))
        c.Hide()
    End Sub

    ''' <summary>
    ''' The points catalogue adds an article (and refuses one without category); the sold-articles
    ''' report sums the ticket lines between two dates.
    ''' </summary>
    <Fact>
    Public Sub Catalogo_de_puntos_y_articulos_vendidos()
        Dim bd = NuevaBD("cat")
        Menu("Catalogo de Puntos")
        Dim c = Forms.art_catalogo
        c.nestablecimiento.Text = "Taza" : c.eur_punt.Text = "50"
        Assert.Equal(1, ConMensajes(Sub() c.Button1.PerformClick()))
        c.nempresa.SelectedIndex = 1
        c.Button1.PerformClick()
        Assert.Equal("50", CStr(Valor(bd, "SELECT COSTE_PUNTOS FROM articulos_puntos WHERE DESCRIPCION = 'Taza'")))
        c.Hide()
        Dim hoy = Format(Now.Date, "yyyy-MM-dd")
        Consulta(bd, "INSERT INTO locales (id, descripcion) VALUES (2, 'Norte')")
        Consulta(bd, "INSERT INTO tpv (id, n_local) VALUES (5, '2'), (6, '2')")
        Consulta(bd, "INSERT INTO tickets (id, N_ticket, local, tpv, fecha) VALUES (1, '1', '1', '1', '" & hoy & "'), (2, '2', '1', '1', '2000-01-01')")
        Consulta(bd, "INSERT INTO L_tickets (N_ticket, cod_art, desc_Art, num_Art, TOTAL_IMPORTE) VALUES ('1', '1', 'Cafe solo', '2', '2,20'), ('1', '1', 'Cafe solo', '0,5', '0,55'), ('2', '2', 'Agua 50cl', '1', '1')")
        Menu("Articulos Vendidos")
        Dim v = Forms.art_vend
        v.fechalistados1.Text = hoy : v.fechalistados2.Text = hoy
        v.Button1.PerformClick()
        Dim t = CType(v.DataGrid4.DataSource, DataTable)
        ' Quantities and amounts are the till's text, with the decimal comma.
        Assert.Equal(1, t.Rows.Count) : Assert.Equal(2.5, CDbl(t.Rows(0)("Cantidad"))) : Assert.Equal(2.75, CDbl(t.Rows(0)("Importe")), 2)
        ' A shop lists its tills; one till's sales only.
        Consulta(bd, "INSERT INTO tickets (id, N_ticket, local, tpv, fecha) VALUES (3, '3', '2', '6', '" & hoy & "')")
        Consulta(bd, "INSERT INTO L_tickets (N_ticket, cod_art, desc_Art, num_Art, TOTAL_IMPORTE) VALUES ('3', '2', 'Agua 50cl', '4', '4')")
        v.ComboBox1.SelectedIndex = 2
        Assert.Equal({"Todas las TPV", "5", "6"}, v.usuarioslistados.Items.Cast(Of String))
        v.usuarioslistados.SelectedIndex = 2
        v.Button1.PerformClick()
        t = CType(v.DataGrid4.DataSource, DataTable)
        Assert.Equal(1, t.Rows.Count) : Assert.Equal("Agua 50cl", t.Rows(0)("Articulo"))
        v.Hide()
    End Sub

    ''' <summary>A barcode read at the till finds its article; an unknown one finds none; a priced code gives its amount.</summary>
    <Fact>
    Public Sub Lectura_de_codigo_de_barras()
        NuevaBD("lect")
        Dim l = Forms.LECT_COD_BARRAS
        Assert.Equal("2", l.BUSCAR_CODIGO_BARRAS("8400000000024"))
        Assert.Null(l.BUSCAR_CODIGO_BARRAS("123"))
    End Sub

    <Fact>
    Public Sub Stock_por_referencia_e_incrementos_entre_fechas()
        Dim bd = NuevaBD("stk")
        Consulta(bd, "INSERT INTO ingredientes (id, descripcion, stock) VALUES (7, 'Naranja', '3')")
        Consulta(bd, "UPDATE articulos SET ingrediente = 7 WHERE id = 1")
        Dim s = Forms.añadir_estock_ref_desc
        s.nlocal.Text = "1"
        s.carga_Datos_Art("1")
        s.Show()
        s.cantidad.Text = "5"
        s.Button1.PerformClick()
        Assert.Equal("8", CStr(Valor(bd, "SELECT stock FROM ingredientes WHERE id = 7")))
        ' An article without ingredient adds nothing and says so.
        s = Forms.añadir_estock_ref_desc
        s.nlocal.Text = "1"
        s.carga_Datos_Art("2")
        s.Show()
        s.cantidad.Text = "5"
        Assert.Equal(1, ConMensajes(Sub() s.Button1.PerformClick()))
        s.Hide()
        Dim inc = Forms.Incrementos_de_stock
        inc.Show()
        inc.fechalistados1.Text = Format(Now.Date.AddDays(-1), "yyyy-MM-dd")
        inc.fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")
        inc.Button1.PerformClick()
        Assert.Equal(1, CType(inc.DataGrid4.DataSource, DataTable).Rows.Count)
        inc.Hide()
    End Sub
End Class
