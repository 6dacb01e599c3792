Imports MySql.Data.MySqlClient
Imports System.IO

''' <summary>
''' Form1 members of the articles and stock screens: saving, modifying and filling articles, lots,
''' tags, stock checks, points catalogue and sold-articles report.
''' </summary>
Partial Class Form1

    ''' <summary>
    ''' Each call appends all ten entries again, so this runs once. The barcode entry asks through
    ''' InputBox, whose Cancel returns empty text that abrir_mod_Art_cod_bar ignores.
    ''' </summary>
    Private Sub menu_articulos()
        ArticulosMenu.DropDownItems.Add("Alta de Articulos", Nothing, Sub() abrir_alta_articulo())
        ArticulosMenu.DropDownItems.Add("Listado / Modificar Articulos", Nothing, Sub() abrir_listart())
        ArticulosMenu.DropDownItems.Add("Modificar por Codigo de Barras", Nothing, Sub() abrir_mod_Art_cod_bar(InputBox("Codigo de Barras", "Modificar Articulo")))
        ArticulosMenu.DropDownItems.Add("Añadir Stock por Codigo de Barras", Nothing, Sub() abrir_stock_cb())
        ' Some screens open straight with Show and keep whatever they held before, while others go
        ' through an abrir_ method that fills them first.
        ArticulosMenu.DropDownItems.Add("Consulta de Stock", Nothing, Sub() cons_stock.Show())
        ArticulosMenu.DropDownItems.Add("Consulta de Stock M.R.", Nothing, Sub() abrir_con_stock_mr())
        ArticulosMenu.DropDownItems.Add("Incrementos de Stock", Nothing, Sub() Incrementos_de_stock.Show())
        ArticulosMenu.DropDownItems.Add("Incremento de Precio", Nothing, Sub() Incremento_de_precio.Show())
        ArticulosMenu.DropDownItems.Add("Catalogo de Puntos", Nothing, Sub() abrir_art_catalogo())
        ArticulosMenu.DropDownItems.Add("Articulos Vendidos", Nothing, Sub() abrir_art_vend())
    End Sub

    Private Sub abrir_alta_articulo()
        ' The lists are refilled before the code is set, so every list of a new article starts at
        ' its placeholder.
        llenar_listas_art(alta_articulo)
        ' ultart gives one more than the highest article id, or 1 for an empty table.
        alta_articulo.cod.Text = ultart()
        alta_articulo.Show()
    End Sub

    Private Sub abrir_listart()
        llenar_listas_art(listart)
        ' The lists were just refilled: the article the screen still holds is shown again as saved.
        listart.cod_TextChanged(listart.cod, EventArgs.Empty)
        ' The screen is shown only after its lists and current article are refreshed, so newly
        ' added families, ingredients and suppliers appear at once.
        listart.Show()
    End Sub

    Sub abrir_mod_Art_cod_bar(ByVal cb As String)
        ' An empty barcode, as from a cancelled InputBox, leaves before any list is touched.
        If cb = "" Then Exit Sub
        llenar_listas_art(mod_Art_cod_bar)
        ' The article is loaded after llenar_listas_art because refilling resets every list to
        ' position 0, which would overwrite the loaded selections.
        mod_Art_cod_bar.cargar_datos_art(cb)
        mod_Art_cod_bar.Show()
    End Sub

    ''' <summary>
    ''' The lists of an article screen. Families (fam1..fam10): "Seleccione Familia", then "id - name",
    ''' the family saved being Val of the text. Ingredients (ingre_N, combiN, ComboBoxN but the VAT
    ''' one): position = ingredient id, 0 none. Suppliers (prove): "id - name".
    ''' </summary>
    Sub llenar_listas_art(ByVal f As Form)
        ' Every list starts with a placeholder at position 0, so position 0 means nothing chosen,
        ' and Val of the family placeholder gives 0.
        Dim familias As New List(Of String) From {"Seleccione Familia"}
        ' The saved ingredient is its list position, so it equals the ingredient id only while ids
        ' run 1, 2, 3 with no gaps, since rows are added in id order after this entry.
        Dim ingredientes As New List(Of String) From {"0 - Ninguno"}
        Dim proveedores As New List(Of String) From {"Seleccione Proveedor"}
        ' Each tuple pairs a query with the list it extends, and every row becomes "id - name": id
        ' 3 named Agua gives "3 - Agua".
        For Each par In {Tuple.Create("SELECT id, descripcion FROM familias ORDER BY id", familias),
                         Tuple.Create("SELECT id, descripcion FROM ingredientes ORDER BY id", ingredientes),
                         Tuple.Create("SELECT id, nombre FROM proveedores ORDER BY id", proveedores)}
            For Each r As DataRow In tabla_sql(par.Item1).Rows
                par.Item2.Add(r(0).ToString & " - " & r(1).ToString)
            Next
        Next
        Dim nombres As New List(Of Tuple(Of String, List(Of String)))
        ' Names are built for 1 to 20 of every kind. Names a screen lacks resolve to Nothing below
        ' and are skipped, so fam11 or combi18 cost nothing on screens without them.
        For n = 1 To 20
            nombres.Add(Tuple.Create("fam" & n, familias))
            nombres.Add(Tuple.Create("ingre_" & n, ingredientes))
            nombres.Add(Tuple.Create("combi" & n, ingredientes))
            ' ComboBoxN is filled as an ingredient list only on some screens: every number on
            ' alta_articulo, 2 to 20 on mod_Art_cod_bar (its ComboBox1 holds the VAT), and 3 to 20
            ' except 12 on datosarttemp. listart gets none, its combined ingredients being combi1
            ' to combi17.
            If (f Is mod_Art_cod_bar And n > 1) Or f Is alta_articulo Or (f Is datosarttemp And n > 2 And n <> 12) Then nombres.Add(Tuple.Create("ComboBox" & n, ingredientes))
        Next
        nombres.Add(Tuple.Create("prove", proveedores))
        For Each par In nombres
            ' TryCast turns a same-named control that is not a ComboBox into Nothing, just like a
            ' missing name, and both are passed over.
            Dim c = TryCast(control_por_nombre(f, par.Item1), ComboBox)
            If c Is Nothing Then Continue For
            ' Clearing first keeps repeated calls from doubling the items. The previous selection
            ' is lost, so a screen showing a saved article must load its values after this call.
            c.Items.Clear()
            c.Items.AddRange(par.Item2.ToArray())
            ' Position 0 is the placeholder in every list, so each combo comes out showing nothing
            ' chosen.
            c.SelectedIndex = 0
        Next
    End Sub

    Private Sub abrir_stock_cb()
        ' The stock screen receives this till's shop number from Nlocal.
        Añadir_Stock_cb.nlocal.Text = Nlocal.Text
        Añadir_Stock_cb.Show()
    End Sub

    ''' <summary>
    ''' Regulated material (M.R.) in stock at this shop: each article with M.R. per unit, its
    ''' division (D.R.), its ingredient's stock and the M.R. that stock holds.
    ''' </summary>
    Private Sub abrir_con_stock_mr()
        ' columna_stock only returns fixed column names, so the shop number itself never enters
        ' the query text; the i. prefix names the ingredient table of the join.
        Dim stock = "i." & columna_stock(Nlocal.Text)
        ' D.R. shows "1." plus the division when it is above 0 (dr 3 gives "1.3") and "-"
        ' otherwise. Total M.R. multiplies per-unit M.R. by the ingredient's stock, e.g. 0.5 × 40
        ' = 20. Only articles with a nonzero mr appear, and the inner join drops those whose
        ' ingredient row is missing.
        Con_stock_mr.DataGrid5.DataSource = tabla_sql("SELECT a.id AS ID, IF(a.dr > 0, CONCAT('1.', a.dr), '-') AS `D.R.`, a.mr AS `M.R.`, a.descripcion AS Descripcion, " &
                   stock & " AS Stock, a.mr * " & stock & " AS `Total M.R.` FROM articulos a JOIN ingredientes i ON i.id = a.ingrediente WHERE a.mr <> 0 ORDER BY a.dr, a.id")
        Con_stock_mr.Show()
    End Sub

    ''' <summary>The report's shop list: position 0 all shops, then each shop by its code (position = code).</summary>
    Private Sub abrir_art_vend()
        art_vend.ComboBox1.Items.Clear()
        ' Position 0 means all shops, matching local = 0 in showgridart_vend.
        art_vend.ComboBox1.Items.Add("Todos los Locales")
        For Each r As DataRow In tabla_sql("SELECT id, descripcion FROM locales ORDER BY id").Rows
            ' Each shop is listed as "id description" in id order, so a position equals the shop
            ' id only while ids run 1, 2, 3 without gaps.
            art_vend.ComboBox1.Items.Add(r("id") & " " & r("descripcion"))
        Next
        ' The list opens on all shops each time the report is opened.
        art_vend.ComboBox1.SelectedIndex = 0
        art_vend.Show()
    End Sub

    Private Sub abrir_art_catalogo()
        ' The category is kept as its position in these lists (articulos_puntos.CATEGORIA).
        For Each c In {art_catalogo.nempresa, art_catalogo.nempresan}
            ' The categories are added only while the list is empty, so later openings keep the
            ' items and the user's chosen category.
            If c.Items.Count = 0 Then
                c.Items.Add("Seleccione Categoria")
                ' The placeholder plus "Categoria 1" to "Categoria 9" give ten items, so positions
                ' 1 to 9 are the stored category numbers.
                For n = 1 To 9
                    c.Items.Add("Categoria " & n)
                Next
                c.SelectedIndex = 0
            End If
        Next
        ' The next free catalogue id and the grid are refreshed on every opening, after the screen
        ' is shown.
        art_catalogo.Show()
        ultidART_CATALOGO()
        showgridART_PUNTOS()
    End Sub

    ''' <summary>
    ''' A screen's control by its name, also when it sits on a tab page taken off its tab strip
    ''' (Parent = Nothing), where Controls.Find does not reach. Nothing when the screen has none.
    ''' </summary>
    Friend Function control_por_nombre(ByVal f As Form, ByVal nombre As String) As Control
        ' Controls declared WithEvents are properties of the form class, so reflection finds them
        ' whatever their parent. IgnoreCase lets "pag2" match "PAG2", but a form with two names
        ' differing only in case makes GetProperty throw AmbiguousMatchException.
        Dim p = f.GetType().GetProperty(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase)
        If p Is Nothing Then Return Nothing
        ' A property holding something other than a Control also gives Nothing.
        Return TryCast(p.GetValue(f), Control)
    End Function

    Private Sub guardar_imagen(ByVal tabla As String, ByVal id As Integer, ByVal archivo As String)
        ' An empty or missing file leaves the stored image and file name as they were.
        If archivo = "" OrElse Not File.Exists(archivo) Then Exit Sub
        ' The whole file is passed as a byte parameter, and only its name without the folder goes
        ' into filename. tabla is joined into the text, and every call here passes a fixed table
        ' name.
        valor_sql("UPDATE " & tabla & " SET imagen = @img, filename = @fn WHERE id = @id", "@img", File.ReadAllBytes(archivo), "@fn", Path.GetFileName(archivo), "@id", id)
    End Sub

    ''' <summary>The stock column of a shop: shop 1 is stock, shops 2 to 9 are stock2 to stock9.</summary>
    Private Function columna_stock(ByVal local As String) As String
        ' Any other text falls to the plain column, "1", "", "0" and "10" alike: "3" gives
        ' "stock3" and "10" gives "stock". Only these fixed names ever reach the SQL text.
        Select Case local
            Case "2", "3", "4", "5", "6", "7", "8", "9"
                Return "stock" & local
            Case Else
                Return "stock"
        End Select
    End Function

    ''' <summary>An amount in the regional format ("1,50") as the number the price columns hold.</summary>
    Private Function importe_a_numero(ByVal importe As String) As Double
        ' The text from poner_ceros_importes is parsed with the current culture, so it must use
        ' the regional separator. Text that will not parse throws FormatException, which the
        ' saving methods catch before their command runs, so nothing is written.
        Return Double.Parse(poner_ceros_importes(importe))
    End Function

    '----------------------------------------------------------------- articles

    Function ultart() As Integer
        ' IFNULL turns the NULL maximum of an empty table into 0, so the first article gets 1.
        Return CInt(valor_sql("SELECT IFNULL(MAX(id), 0) + 1 FROM articulos"))
    End Function

    Function ex_codigo_barras(ByVal cb As String) As Integer
        ' 0 means no article carries this barcode yet.
        Return CInt(valor_sql("SELECT COUNT(*) FROM articulos WHERE codigo_de_barras = @cb", "@cb", cb))
    End Function

    Function ex_referencia(ByVal referencia As String) As Integer
        ' 0 means no article carries this reference yet.
        Return CInt(valor_sql("SELECT COUNT(*) FROM articulos WHERE referencia = @r", "@r", referencia))
    End Function

    Sub Guardar_articulo(ByVal cod As String, ByVal archivo As String)
        Try
            ' Connection and command are disposed at End Using, also when a conversion below
            ' throws before the insert runs.
            Using con As New MySqlConnection(dbCon.ConnectionString), cmd As New MySqlCommand()
                con.Open()
                cmd.Connection = con
                ' activo is written as '1' in the text itself, so a new article always starts
                ' active; every other value is a parameter read from alta_articulo.
                cmd.CommandText = "INSERT INTO articulos (id, activo, filename, descripcion, descripcion_alta, codigo_de_barras, " & _
                    "codigo, referencia, fabricante, unidades_o_medida, iva, pcp, psp, beneficio, proveedor, " & _
                    "ref_proveedor, minutos_minimos, minutos_gratis, familia, pagina, posicion, familia2, pagina2, " & _
                    "posicion2, familia3, pagina3, posicion3, familia4, pagina4, posicion4, familia5, pagina5, " & _
                    "posicion5, familia6, pagina6, posicion6, familia7, pagina7, posicion7, familia8, pagina8, " & _
                    "posicion8, familia9, pagina9, posicion9, familia10, pagina10, posicion10, ps1, ps2, ps3, ps4, ps5, " & _
                    "ps6, ps7, ps8, ps9, pc1, pc2, pc3, pc4, pc5, pc6, pc7, pc8, pc9, tps1, tps2, tps3, tps4, tps5, " & _
                    "tps6, tps7, tps8, tps9, tpc1, tpc2, tpc3, tpc4, tpc5, tpc6, tpc7, tpc8, tpc9, cps1, cps2, cps3, " & _
                    "cps4, cps5, cps6, cps7, cps8, cps9, cpc1, cpc2, cpc3, cpc4, cpc5, cpc6, cpc7, cpc8, cpc9, " & _
                    "ingrediente, cant_ingrediente, ingrediente_2, cant_ingrediente_2, ingrediente_3, " & _
                    "cant_ingrediente_3, ingrediente_4, cant_ingrediente_4, ingrediente_5, cant_ingrediente_5, " & _
                    "ingrediente_6, cant_ingrediente_6, ingrediente_7, cant_ingrediente_7, ingrediente_8, " & _
                    "cant_ingrediente_8, ingrediente_9, cant_ingrediente_9, imprimir_cocina, mostrar_carta, " & _
                    "tarificacion_minutos, lote, pirotecnia, promo3x2, cant_promo3x2, mr, dr) VALUES (@id, '1', @filename, @descripcion, @descripcion_alta, " & _
                    "@codigo_de_barras, @codigo, @referencia, @fabricante, @unidades_o_medida, @iva, @pcp, @psp, " & _
                    "@beneficio, @proveedor, @ref_proveedor, @minutos_minimos, @minutos_gratis, @familia, @pagina, " & _
                    "@posicion, @familia2, @pagina2, @posicion2, @familia3, @pagina3, @posicion3, @familia4, @pagina4, " & _
                    "@posicion4, @familia5, @pagina5, @posicion5, @familia6, @pagina6, @posicion6, @familia7, @pagina7, " & _
                    "@posicion7, @familia8, @pagina8, @posicion8, @familia9, @pagina9, @posicion9, @familia10, " & _
                    "@pagina10, @posicion10, @ps1, @ps2, @ps3, @ps4, @ps5, @ps6, @ps7, @ps8, @ps9, @pc1, @pc2, @pc3, " & _
                    "@pc4, @pc5, @pc6, @pc7, @pc8, @pc9, @tps1, @tps2, @tps3, @tps4, @tps5, @tps6, @tps7, @tps8, @tps9, " & _
                    "@tpc1, @tpc2, @tpc3, @tpc4, @tpc5, @tpc6, @tpc7, @tpc8, @tpc9, @cps1, @cps2, @cps3, @cps4, @cps5, " & _
                    "@cps6, @cps7, @cps8, @cps9, @cpc1, @cpc2, @cpc3, @cpc4, @cpc5, @cpc6, @cpc7, @cpc8, @cpc9, " & _
                    "@ingrediente, @cant_ingrediente, @ingrediente_2, @cant_ingrediente_2, @ingrediente_3, " & _
                    "@cant_ingrediente_3, @ingrediente_4, @cant_ingrediente_4, @ingrediente_5, @cant_ingrediente_5, " & _
                    "@ingrediente_6, @cant_ingrediente_6, @ingrediente_7, @cant_ingrediente_7, @ingrediente_8, " & _
                    "@cant_ingrediente_8, @ingrediente_9, @cant_ingrediente_9, @imprimir_cocina, @mostrar_carta, " & _
                    "@tarificacion_minutos, @lote, @pirotecnia, @promo3x2, @cant_promo3x2, @mr, @dr)"
                ' cod is the code shown on the screen, set by ultart when it opened; CInt converts
                ' it again for the combination and image updates.
                cmd.Parameters.AddWithValue("@id", cod)
                ' Without a chosen file, the name is stored as "---".
                cmd.Parameters.AddWithValue("@filename", If(archivo = "", "---", Path.GetFileName(archivo)))
                cmd.Parameters.AddWithValue("@descripcion", alta_articulo.desc.Text)
                cmd.Parameters.AddWithValue("@descripcion_alta", alta_articulo.descripcion_alta.Text)
                cmd.Parameters.AddWithValue("@codigo_de_barras", alta_articulo.codigo_de_barras.Text)
                ' codigo and referencia both take the reference box.
                cmd.Parameters.AddWithValue("@codigo", alta_articulo.referencia.Text)
                cmd.Parameters.AddWithValue("@referencia", alta_articulo.referencia.Text)
                cmd.Parameters.AddWithValue("@fabricante", alta_articulo.Fabricante.Text)
                cmd.Parameters.AddWithValue("@unidades_o_medida", alta_articulo.medida.Text)
                ' VAT is stored as its list position, written as text.
                cmd.Parameters.AddWithValue("@iva", CStr(alta_articulo.iva.SelectedIndex))
                cmd.Parameters.AddWithValue("@pcp", importe_a_numero(alta_articulo.pcp.Text))
                cmd.Parameters.AddWithValue("@psp", importe_a_numero(alta_articulo.psp.Text))
                cmd.Parameters.AddWithValue("@beneficio", importe_a_numero(alta_articulo.Beneficio.Text))
                ' Val reads the leading number and stops at the first other character, so empty
                ' text gives 0; CInt then rounds, so "2.7" becomes 3.
                cmd.Parameters.AddWithValue("@proveedor", CInt(Val(alta_articulo.cod_prove.Text)))
                cmd.Parameters.AddWithValue("@ref_proveedor", alta_articulo.ref_prove.Text)
                cmd.Parameters.AddWithValue("@minutos_minimos", CInt(Val(alta_articulo.min_min.Text)))
                cmd.Parameters.AddWithValue("@minutos_gratis", CInt(Val(alta_articulo.min_gratu.Text)))
                ' A family combo holds "id - name", so Val gives the id: "3 - Bebidas" gives 3 and
                ' "Seleccione Familia" gives 0. Families 2 to 10, and each one's page and position
                ' boxes, are read the same way.
                cmd.Parameters.AddWithValue("@familia", CInt(Val(alta_articulo.fam1.Text)))
                cmd.Parameters.AddWithValue("@pagina", CInt(Val(alta_articulo.pag.Text)))
                cmd.Parameters.AddWithValue("@posicion", CInt(Val(alta_articulo.pos.Text)))
                cmd.Parameters.AddWithValue("@familia2", CInt(Val(alta_articulo.fam2.Text)))
                cmd.Parameters.AddWithValue("@pagina2", CInt(Val(alta_articulo.pag2.Text)))
                cmd.Parameters.AddWithValue("@posicion2", CInt(Val(alta_articulo.pos2.Text)))
                cmd.Parameters.AddWithValue("@familia3", CInt(Val(alta_articulo.fam3.Text)))
                cmd.Parameters.AddWithValue("@pagina3", CInt(Val(alta_articulo.pag3.Text)))
                cmd.Parameters.AddWithValue("@posicion3", CInt(Val(alta_articulo.pos3.Text)))
                cmd.Parameters.AddWithValue("@familia4", CInt(Val(alta_articulo.fam4.Text)))
                cmd.Parameters.AddWithValue("@pagina4", CInt(Val(alta_articulo.pag4.Text)))
                cmd.Parameters.AddWithValue("@posicion4", CInt(Val(alta_articulo.pos4.Text)))
                cmd.Parameters.AddWithValue("@familia5", CInt(Val(alta_articulo.fam5.Text)))
                cmd.Parameters.AddWithValue("@pagina5", CInt(Val(alta_articulo.pag5.Text)))
                cmd.Parameters.AddWithValue("@posicion5", CInt(Val(alta_articulo.pos5.Text)))
                cmd.Parameters.AddWithValue("@familia6", CInt(Val(alta_articulo.fam6.Text)))
                cmd.Parameters.AddWithValue("@pagina6", CInt(Val(alta_articulo.pag6.Text)))
                cmd.Parameters.AddWithValue("@posicion6", CInt(Val(alta_articulo.pos6.Text)))
                cmd.Parameters.AddWithValue("@familia7", CInt(Val(alta_articulo.fam7.Text)))
                cmd.Parameters.AddWithValue("@pagina7", CInt(Val(alta_articulo.pag7.Text)))
                cmd.Parameters.AddWithValue("@posicion7", CInt(Val(alta_articulo.pos7.Text)))
                cmd.Parameters.AddWithValue("@familia8", CInt(Val(alta_articulo.fam8.Text)))
                cmd.Parameters.AddWithValue("@pagina8", CInt(Val(alta_articulo.pag8.Text)))
                cmd.Parameters.AddWithValue("@posicion8", CInt(Val(alta_articulo.pos8.Text)))
                cmd.Parameters.AddWithValue("@familia9", CInt(Val(alta_articulo.fam9.Text)))
                cmd.Parameters.AddWithValue("@pagina9", CInt(Val(alta_articulo.pag9.Text)))
                cmd.Parameters.AddWithValue("@posicion9", CInt(Val(alta_articulo.pos9.Text)))
                cmd.Parameters.AddWithValue("@familia10", CInt(Val(alta_articulo.fam10.Text)))
                cmd.Parameters.AddWithValue("@pagina10", CInt(Val(alta_articulo.pag10.Text)))
                cmd.Parameters.AddWithValue("@posicion10", CInt(Val(alta_articulo.pos10.Text)))
                ' Each of the nine sale and cost prices and their tps, tpc, cps and cpc companions
                ' goes through importe_a_numero, so one unparseable box stops the whole save.
                cmd.Parameters.AddWithValue("@ps1", importe_a_numero(alta_articulo.ps1.Text))
                cmd.Parameters.AddWithValue("@ps2", importe_a_numero(alta_articulo.ps2.Text))
                cmd.Parameters.AddWithValue("@ps3", importe_a_numero(alta_articulo.ps3.Text))
                cmd.Parameters.AddWithValue("@ps4", importe_a_numero(alta_articulo.ps4.Text))
                cmd.Parameters.AddWithValue("@ps5", importe_a_numero(alta_articulo.ps5.Text))
                cmd.Parameters.AddWithValue("@ps6", importe_a_numero(alta_articulo.ps6.Text))
                cmd.Parameters.AddWithValue("@ps7", importe_a_numero(alta_articulo.ps7.Text))
                cmd.Parameters.AddWithValue("@ps8", importe_a_numero(alta_articulo.ps8.Text))
                cmd.Parameters.AddWithValue("@ps9", importe_a_numero(alta_articulo.ps9.Text))
                cmd.Parameters.AddWithValue("@pc1", importe_a_numero(alta_articulo.pc1.Text))
                cmd.Parameters.AddWithValue("@pc2", importe_a_numero(alta_articulo.pc2.Text))
                cmd.Parameters.AddWithValue("@pc3", importe_a_numero(alta_articulo.pc3.Text))
                cmd.Parameters.AddWithValue("@pc4", importe_a_numero(alta_articulo.pc4.Text))
                cmd.Parameters.AddWithValue("@pc5", importe_a_numero(alta_articulo.pc5.Text))
                cmd.Parameters.AddWithValue("@pc6", importe_a_numero(alta_articulo.pc6.Text))
                cmd.Parameters.AddWithValue("@pc7", importe_a_numero(alta_articulo.pc7.Text))
                cmd.Parameters.AddWithValue("@pc8", importe_a_numero(alta_articulo.pc8.Text))
                cmd.Parameters.AddWithValue("@pc9", importe_a_numero(alta_articulo.pc9.Text))
                cmd.Parameters.AddWithValue("@tps1", importe_a_numero(alta_articulo.tps1.Text))
                cmd.Parameters.AddWithValue("@tps2", importe_a_numero(alta_articulo.tps2.Text))
                cmd.Parameters.AddWithValue("@tps3", importe_a_numero(alta_articulo.tps3.Text))
                cmd.Parameters.AddWithValue("@tps4", importe_a_numero(alta_articulo.tps4.Text))
                cmd.Parameters.AddWithValue("@tps5", importe_a_numero(alta_articulo.tps5.Text))
                cmd.Parameters.AddWithValue("@tps6", importe_a_numero(alta_articulo.tps6.Text))
                cmd.Parameters.AddWithValue("@tps7", importe_a_numero(alta_articulo.tps7.Text))
                cmd.Parameters.AddWithValue("@tps8", importe_a_numero(alta_articulo.tps8.Text))
                cmd.Parameters.AddWithValue("@tps9", importe_a_numero(alta_articulo.tps9.Text))
                cmd.Parameters.AddWithValue("@tpc1", importe_a_numero(alta_articulo.tpc1.Text))
                cmd.Parameters.AddWithValue("@tpc2", importe_a_numero(alta_articulo.tpc2.Text))
                cmd.Parameters.AddWithValue("@tpc3", importe_a_numero(alta_articulo.tpc3.Text))
                cmd.Parameters.AddWithValue("@tpc4", importe_a_numero(alta_articulo.tpc4.Text))
                cmd.Parameters.AddWithValue("@tpc5", importe_a_numero(alta_articulo.tpc5.Text))
                cmd.Parameters.AddWithValue("@tpc6", importe_a_numero(alta_articulo.tpc6.Text))
                cmd.Parameters.AddWithValue("@tpc7", importe_a_numero(alta_articulo.tpc7.Text))
                cmd.Parameters.AddWithValue("@tpc8", importe_a_numero(alta_articulo.tpc8.Text))
                cmd.Parameters.AddWithValue("@tpc9", importe_a_numero(alta_articulo.tpc9.Text))
                cmd.Parameters.AddWithValue("@cps1", importe_a_numero(alta_articulo.cps1.Text))
                cmd.Parameters.AddWithValue("@cps2", importe_a_numero(alta_articulo.cps2.Text))
                cmd.Parameters.AddWithValue("@cps3", importe_a_numero(alta_articulo.cps3.Text))
                cmd.Parameters.AddWithValue("@cps4", importe_a_numero(alta_articulo.cps4.Text))
                cmd.Parameters.AddWithValue("@cps5", importe_a_numero(alta_articulo.cps5.Text))
                cmd.Parameters.AddWithValue("@cps6", importe_a_numero(alta_articulo.cps6.Text))
                cmd.Parameters.AddWithValue("@cps7", importe_a_numero(alta_articulo.cps7.Text))
                cmd.Parameters.AddWithValue("@cps8", importe_a_numero(alta_articulo.cps8.Text))
                cmd.Parameters.AddWithValue("@cps9", importe_a_numero(alta_articulo.cps9.Text))
                cmd.Parameters.AddWithValue("@cpc1", importe_a_numero(alta_articulo.cpc1.Text))
                cmd.Parameters.AddWithValue("@cpc2", importe_a_numero(alta_articulo.cpc2.Text))
                cmd.Parameters.AddWithValue("@cpc3", importe_a_numero(alta_articulo.cpc3.Text))
                cmd.Parameters.AddWithValue("@cpc4", importe_a_numero(alta_articulo.cpc4.Text))
                cmd.Parameters.AddWithValue("@cpc5", importe_a_numero(alta_articulo.cpc5.Text))
                cmd.Parameters.AddWithValue("@cpc6", importe_a_numero(alta_articulo.cpc6.Text))
                cmd.Parameters.AddWithValue("@cpc7", importe_a_numero(alta_articulo.cpc7.Text))
                cmd.Parameters.AddWithValue("@cpc8", importe_a_numero(alta_articulo.cpc8.Text))
                cmd.Parameters.AddWithValue("@cpc9", importe_a_numero(alta_articulo.cpc9.Text))
                ' The first ingredient goes as its list position, an Integer that is -1 when
                ' nothing is selected, with a parsed quantity. Ingredients 2 to 9 go as their
                ' position in text and their quantities as the raw box text.
                cmd.Parameters.AddWithValue("@ingrediente", alta_articulo.ingre_1.SelectedIndex)
                cmd.Parameters.AddWithValue("@cant_ingrediente", importe_a_numero(alta_articulo.cant_ingre.Text))
                cmd.Parameters.AddWithValue("@ingrediente_2", CStr(alta_articulo.ingre_2.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_2", alta_articulo.cant_ingre_2.Text)
                cmd.Parameters.AddWithValue("@ingrediente_3", CStr(alta_articulo.ingre_3.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_3", alta_articulo.cant_ingre_3.Text)
                cmd.Parameters.AddWithValue("@ingrediente_4", CStr(alta_articulo.ingre_4.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_4", alta_articulo.cant_ingre_4.Text)
                cmd.Parameters.AddWithValue("@ingrediente_5", CStr(alta_articulo.ingre_5.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_5", alta_articulo.cant_ingre_5.Text)
                cmd.Parameters.AddWithValue("@ingrediente_6", CStr(alta_articulo.ingre_6.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_6", alta_articulo.cant_ingre_6.Text)
                cmd.Parameters.AddWithValue("@ingrediente_7", CStr(alta_articulo.ingre_7.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_7", alta_articulo.cant_ingre_7.Text)
                cmd.Parameters.AddWithValue("@ingrediente_8", CStr(alta_articulo.ingre_8.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_8", alta_articulo.cant_ingre_8.Text)
                cmd.Parameters.AddWithValue("@ingrediente_9", CStr(alta_articulo.ingre_9.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_9", alta_articulo.cant_ingre_9.Text)
                ' CheckBox5 sets imprimir_cocina; like every flag here, it is stored as "1" or
                ' "0".
                cmd.Parameters.AddWithValue("@imprimir_cocina", If(alta_articulo.CheckBox5.Checked, "1", "0"))
                cmd.Parameters.AddWithValue("@mostrar_carta", If(alta_articulo.mostrar_carta.Checked, "1", "0"))
                cmd.Parameters.AddWithValue("@tarificacion_minutos", If(alta_articulo.tari_minutos.Checked, "1", "0"))
                ' On alta_articulo, the lot, pyrotechnics and promotion boxes are CheckBox9,
                ' CheckBox8 and CheckBox10.
                parametros_marcas(cmd, alta_articulo.CheckBox9, alta_articulo.CheckBox8, alta_articulo.CheckBox10, alta_articulo.cant_promo3x2, alta_articulo.MR, alta_articulo.DR)
                ' The row must exist before the two updates below find it by id. Each of them
                ' opens its own connection, so a failure there leaves the inserted row without its
                ' combination or image.
                cmd.ExecuteNonQuery()
            End Using
            guardar_combinacion(alta_articulo, CInt(cod))
            guardar_imagen("articulos", CInt(cod), archivo)
        Catch ex As Exception
            ' The full exception text goes to gestion_de_error and only the message to the user.
            gestion_de_error(ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' What "Combina con ..." holds: combinable, chupito and copa (CheckBox2/3/4), the combined
    ''' ingredients ingpos1..17 (alta/mod: ComboBox3..11 then ComboBox20 down to 13; listart:
    ''' combi1..17, as posventcomb/posventcommod read them) and their quantities ingcant1..17 (c1..c17).
    ''' </summary>
    Private Sub guardar_combinacion(ByVal f As Form, ByVal cod As Integer)
        ' These are the 17 combined-ingredient combos in ingpos order: positions 1 to 9 are
        ' ComboBox3 to ComboBox11, and 10 to 17 run backwards from ComboBox20 to ComboBox13, so
        ' ingpos12 comes from ComboBox18.
        Dim combos As String() = {"ComboBox3", "ComboBox4", "ComboBox5", "ComboBox6", "ComboBox7", "ComboBox8", "ComboBox9", "ComboBox10", "ComboBox11",
                                  "ComboBox20", "ComboBox19", "ComboBox18", "ComboBox17", "ComboBox16", "ComboBox15", "ComboBox14", "ComboBox13"}
        ' Every control is looked up by name, so one routine serves alta_articulo, listart and
        ' mod_Art_cod_bar.
        Dim control = Function(nombre As String) control_por_nombre(f, nombre)
        Using con As New MySqlConnection(dbCon.ConnectionString), cmd As New MySqlCommand("", con)
            con.Open()
            Dim sql As String = "UPDATE articulos SET combinable = @combinable, chupito = @chupito, copa = @copa"
            ' A screen lacking CheckBox2, CheckBox3 or CheckBox4 gets Nothing from the lookup, and
            ' reading Checked then throws NullReferenceException.
            cmd.Parameters.AddWithValue("@combinable", If(CType(control("CheckBox2"), CheckBox).Checked, "1", "0"))
            cmd.Parameters.AddWithValue("@chupito", If(CType(control("CheckBox3"), CheckBox).Checked, "1", "0"))
            cmd.Parameters.AddWithValue("@copa", If(CType(control("CheckBox4"), CheckBox).Checked, "1", "0"))
            ' Each pass adds one ingpos and one ingcant assignment with their two parameters, so
            ' the final SET holds the 3 flags plus 34 columns.
            For n = 1 To 17
                sql &= ", ingpos" & n & " = @ingpos" & n & ", ingcant" & n & " = @ingcant" & n
                ' listart names its combos combi1 to combi17; the other screens use the combos
                ' array.
                Dim combo As ComboBox = control(If(f Is listart, "combi" & n, combos(n - 1)))
                ' Math.Max turns -1 (nothing selected) into 0, the "none" position.
                cmd.Parameters.AddWithValue("@ingpos" & n, Math.Max(combo.SelectedIndex, 0))
                ' Val takes the leading number of the box cN; an empty or non-numeric box gives 0.
                cmd.Parameters.AddWithValue("@ingcant" & n, Val(control("c" & n).Text))
            Next
            cmd.CommandText = sql & " WHERE id = @id"
            ' @id is added last, but parameters are matched by name, so their order does not
            ' matter.
            cmd.Parameters.AddWithValue("@id", cod)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The lot, pyrotechnics (its M.R. and D.R.) and 3x2 promotion boxes of an article screen.</summary>
    Private Sub parametros_marcas(ByVal cmd As MySqlCommand, ByVal lote As CheckBox, ByVal pirotecnia As CheckBox, ByVal promo As CheckBox, ByVal cant As TextBox, ByVal mr As TextBox, ByVal dr As ComboBox)
        ' Guardar_articulo and Modificar_articulo both call this with their own screen's boxes;
        ' Modificar_articulo_cb sets none of these columns.
        cmd.Parameters.AddWithValue("@lote", If(lote.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@pirotecnia", If(pirotecnia.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@promo3x2", If(promo.Checked, "1", "0"))
        ' CInt(Val(...)) gives 0 for an empty quantity and rounds a decimal one, "2.5" becoming 2
        ' by banker's rounding.
        cmd.Parameters.AddWithValue("@cant_promo3x2", CInt(Val(cant.Text)))
        ' Commas become periods first because Val reads only a period as the decimal point: "0,5"
        ' gives 0.5 here, where Val alone would stop at the comma and give 0.
        cmd.Parameters.AddWithValue("@mr", Val(Replace(mr.Text, ",", ".")))
        ' The division is stored as the combo's position, -1 when nothing is selected.
        cmd.Parameters.AddWithValue("@dr", dr.SelectedIndex)
    End Sub

    Sub Modificar_articulo(ByVal cod As Integer, ByVal archivo As String, ByVal imagen_nueva As String)
        Try
            Using con As New MySqlConnection(dbCon.ConnectionString), cmd As New MySqlCommand()
                con.Open()
                cmd.Connection = con
                ' Unlike the insert, this update leaves beneficio and filename alone, takes activo
                ' from CheckBox1, and takes the first family's page and position from the PAG and
                ' POS boxes.
                cmd.CommandText = "UPDATE articulos SET descripcion = @descripcion, descripcion_alta = @descripcion_alta, " & _
                    "codigo_de_barras = @codigo_de_barras, codigo = @codigo, referencia = @referencia, " & _
                    "fabricante = @fabricante, unidades_o_medida = @unidades_o_medida, iva = @iva, pcp = @pcp, " & _
                    "psp = @psp, proveedor = @proveedor, ref_proveedor = @ref_proveedor, " & _
                    "minutos_minimos = @minutos_minimos, minutos_gratis = @minutos_gratis, familia = @familia, " & _
                    "familia2 = @familia2, pagina2 = @pagina2, posicion2 = @posicion2, familia3 = @familia3, " & _
                    "pagina3 = @pagina3, posicion3 = @posicion3, familia4 = @familia4, pagina4 = @pagina4, " & _
                    "posicion4 = @posicion4, familia5 = @familia5, pagina5 = @pagina5, posicion5 = @posicion5, " & _
                    "familia6 = @familia6, pagina6 = @pagina6, posicion6 = @posicion6, familia7 = @familia7, " & _
                    "pagina7 = @pagina7, posicion7 = @posicion7, familia8 = @familia8, pagina8 = @pagina8, " & _
                    "posicion8 = @posicion8, familia9 = @familia9, pagina9 = @pagina9, posicion9 = @posicion9, " & _
                    "familia10 = @familia10, pagina10 = @pagina10, posicion10 = @posicion10, ps1 = @ps1, ps2 = @ps2, " & _
                    "ps3 = @ps3, ps4 = @ps4, ps5 = @ps5, ps6 = @ps6, ps7 = @ps7, ps8 = @ps8, ps9 = @ps9, pc1 = @pc1, " & _
                    "pc2 = @pc2, pc3 = @pc3, pc4 = @pc4, pc5 = @pc5, pc6 = @pc6, pc7 = @pc7, pc8 = @pc8, pc9 = @pc9, " & _
                    "tps1 = @tps1, tps2 = @tps2, tps3 = @tps3, tps4 = @tps4, tps5 = @tps5, tps6 = @tps6, tps7 = @tps7, " & _
                    "tps8 = @tps8, tps9 = @tps9, tpc1 = @tpc1, tpc2 = @tpc2, tpc3 = @tpc3, tpc4 = @tpc4, tpc5 = @tpc5, " & _
                    "tpc6 = @tpc6, tpc7 = @tpc7, tpc8 = @tpc8, tpc9 = @tpc9, cps1 = @cps1, cps2 = @cps2, cps3 = @cps3, " & _
                    "cps4 = @cps4, cps5 = @cps5, cps6 = @cps6, cps7 = @cps7, cps8 = @cps8, cps9 = @cps9, cpc1 = @cpc1, " & _
                    "cpc2 = @cpc2, cpc3 = @cpc3, cpc4 = @cpc4, cpc5 = @cpc5, cpc6 = @cpc6, cpc7 = @cpc7, cpc8 = @cpc8, " & _
                    "cpc9 = @cpc9, ingrediente = @ingrediente, cant_ingrediente = @cant_ingrediente, " & _
                    "ingrediente_2 = @ingrediente_2, cant_ingrediente_2 = @cant_ingrediente_2, " & _
                    "ingrediente_3 = @ingrediente_3, cant_ingrediente_3 = @cant_ingrediente_3, " & _
                    "ingrediente_4 = @ingrediente_4, cant_ingrediente_4 = @cant_ingrediente_4, " & _
                    "ingrediente_5 = @ingrediente_5, cant_ingrediente_5 = @cant_ingrediente_5, " & _
                    "ingrediente_6 = @ingrediente_6, cant_ingrediente_6 = @cant_ingrediente_6, " & _
                    "ingrediente_7 = @ingrediente_7, cant_ingrediente_7 = @cant_ingrediente_7, " & _
                    "ingrediente_8 = @ingrediente_8, cant_ingrediente_8 = @cant_ingrediente_8, " & _
                    "ingrediente_9 = @ingrediente_9, cant_ingrediente_9 = @cant_ingrediente_9, " & _
                    "imprimir_cocina = @imprimir_cocina, mostrar_carta = @mostrar_carta, " & _
                    "tarificacion_minutos = @tarificacion_minutos, pagina = @pagina, posicion = @posicion, activo = @activo, " & _
                    "lote = @lote, pirotecnia = @pirotecnia, promo3x2 = @promo3x2, cant_promo3x2 = @cant_promo3x2, mr = @mr, dr = @dr WHERE id = @id"
                cmd.Parameters.AddWithValue("@id", cod)
                cmd.Parameters.AddWithValue("@descripcion", listart.desc.Text)
                cmd.Parameters.AddWithValue("@descripcion_alta", listart.descripcion_alta.Text)
                cmd.Parameters.AddWithValue("@codigo_de_barras", listart.codigo_de_barras.Text)
                cmd.Parameters.AddWithValue("@codigo", listart.referencia.Text)
                cmd.Parameters.AddWithValue("@referencia", listart.referencia.Text)
                cmd.Parameters.AddWithValue("@fabricante", listart.Fabricante.Text)
                cmd.Parameters.AddWithValue("@unidades_o_medida", listart.medida.Text)
                cmd.Parameters.AddWithValue("@iva", CStr(listart.iva.SelectedIndex))
                cmd.Parameters.AddWithValue("@pcp", importe_a_numero(listart.pcp.Text))
                cmd.Parameters.AddWithValue("@psp", importe_a_numero(listart.psp.Text))
                cmd.Parameters.AddWithValue("@proveedor", CInt(Val(listart.cod_prove.Text)))
                cmd.Parameters.AddWithValue("@ref_proveedor", listart.ref_prove.Text)
                cmd.Parameters.AddWithValue("@minutos_minimos", CInt(Val(listart.min_min.Text)))
                cmd.Parameters.AddWithValue("@minutos_gratis", CInt(Val(listart.min_gratu.Text)))
                ' familia comes from fam1 like the others, but its pagina and posicion are read
                ' from PAG and POS further down, not from pag and pos.
                cmd.Parameters.AddWithValue("@familia", CInt(Val(listart.fam1.Text)))
                cmd.Parameters.AddWithValue("@familia2", CInt(Val(listart.fam2.Text)))
                cmd.Parameters.AddWithValue("@pagina2", CInt(Val(listart.pag2.Text)))
                cmd.Parameters.AddWithValue("@posicion2", CInt(Val(listart.pos2.Text)))
                cmd.Parameters.AddWithValue("@familia3", CInt(Val(listart.fam3.Text)))
                cmd.Parameters.AddWithValue("@pagina3", CInt(Val(listart.pag3.Text)))
                cmd.Parameters.AddWithValue("@posicion3", CInt(Val(listart.pos3.Text)))
                cmd.Parameters.AddWithValue("@familia4", CInt(Val(listart.fam4.Text)))
                cmd.Parameters.AddWithValue("@pagina4", CInt(Val(listart.pag4.Text)))
                cmd.Parameters.AddWithValue("@posicion4", CInt(Val(listart.pos4.Text)))
                cmd.Parameters.AddWithValue("@familia5", CInt(Val(listart.fam5.Text)))
                cmd.Parameters.AddWithValue("@pagina5", CInt(Val(listart.pag5.Text)))
                cmd.Parameters.AddWithValue("@posicion5", CInt(Val(listart.pos5.Text)))
                cmd.Parameters.AddWithValue("@familia6", CInt(Val(listart.fam6.Text)))
                cmd.Parameters.AddWithValue("@pagina6", CInt(Val(listart.pag6.Text)))
                cmd.Parameters.AddWithValue("@posicion6", CInt(Val(listart.pos6.Text)))
                cmd.Parameters.AddWithValue("@familia7", CInt(Val(listart.fam7.Text)))
                cmd.Parameters.AddWithValue("@pagina7", CInt(Val(listart.pag7.Text)))
                cmd.Parameters.AddWithValue("@posicion7", CInt(Val(listart.pos7.Text)))
                cmd.Parameters.AddWithValue("@familia8", CInt(Val(listart.fam8.Text)))
                cmd.Parameters.AddWithValue("@pagina8", CInt(Val(listart.pag8.Text)))
                cmd.Parameters.AddWithValue("@posicion8", CInt(Val(listart.pos8.Text)))
                cmd.Parameters.AddWithValue("@familia9", CInt(Val(listart.fam9.Text)))
                cmd.Parameters.AddWithValue("@pagina9", CInt(Val(listart.pag9.Text)))
                cmd.Parameters.AddWithValue("@posicion9", CInt(Val(listart.pos9.Text)))
                cmd.Parameters.AddWithValue("@familia10", CInt(Val(listart.fam10.Text)))
                cmd.Parameters.AddWithValue("@pagina10", CInt(Val(listart.pag10.Text)))
                cmd.Parameters.AddWithValue("@posicion10", CInt(Val(listart.pos10.Text)))
                cmd.Parameters.AddWithValue("@ps1", importe_a_numero(listart.ps1.Text))
                cmd.Parameters.AddWithValue("@ps2", importe_a_numero(listart.ps2.Text))
                cmd.Parameters.AddWithValue("@ps3", importe_a_numero(listart.ps3.Text))
                cmd.Parameters.AddWithValue("@ps4", importe_a_numero(listart.ps4.Text))
                cmd.Parameters.AddWithValue("@ps5", importe_a_numero(listart.ps5.Text))
                cmd.Parameters.AddWithValue("@ps6", importe_a_numero(listart.ps6.Text))
                cmd.Parameters.AddWithValue("@ps7", importe_a_numero(listart.ps7.Text))
                cmd.Parameters.AddWithValue("@ps8", importe_a_numero(listart.ps8.Text))
                cmd.Parameters.AddWithValue("@ps9", importe_a_numero(listart.ps9.Text))
                cmd.Parameters.AddWithValue("@pc1", importe_a_numero(listart.pc1.Text))
                cmd.Parameters.AddWithValue("@pc2", importe_a_numero(listart.pc2.Text))
                cmd.Parameters.AddWithValue("@pc3", importe_a_numero(listart.pc3.Text))
                cmd.Parameters.AddWithValue("@pc4", importe_a_numero(listart.pc4.Text))
                cmd.Parameters.AddWithValue("@pc5", importe_a_numero(listart.pc5.Text))
                cmd.Parameters.AddWithValue("@pc6", importe_a_numero(listart.pc6.Text))
                cmd.Parameters.AddWithValue("@pc7", importe_a_numero(listart.pc7.Text))
                cmd.Parameters.AddWithValue("@pc8", importe_a_numero(listart.pc8.Text))
                cmd.Parameters.AddWithValue("@pc9", importe_a_numero(listart.pc9.Text))
                cmd.Parameters.AddWithValue("@tps1", importe_a_numero(listart.tps1.Text))
                cmd.Parameters.AddWithValue("@tps2", importe_a_numero(listart.tps2.Text))
                cmd.Parameters.AddWithValue("@tps3", importe_a_numero(listart.tps3.Text))
                cmd.Parameters.AddWithValue("@tps4", importe_a_numero(listart.tps4.Text))
                cmd.Parameters.AddWithValue("@tps5", importe_a_numero(listart.tps5.Text))
                cmd.Parameters.AddWithValue("@tps6", importe_a_numero(listart.tps6.Text))
                cmd.Parameters.AddWithValue("@tps7", importe_a_numero(listart.tps7.Text))
                cmd.Parameters.AddWithValue("@tps8", importe_a_numero(listart.tps8.Text))
                cmd.Parameters.AddWithValue("@tps9", importe_a_numero(listart.tps9.Text))
                cmd.Parameters.AddWithValue("@tpc1", importe_a_numero(listart.tpc1.Text))
                cmd.Parameters.AddWithValue("@tpc2", importe_a_numero(listart.tpc2.Text))
                cmd.Parameters.AddWithValue("@tpc3", importe_a_numero(listart.tpc3.Text))
                cmd.Parameters.AddWithValue("@tpc4", importe_a_numero(listart.tpc4.Text))
                cmd.Parameters.AddWithValue("@tpc5", importe_a_numero(listart.tpc5.Text))
                cmd.Parameters.AddWithValue("@tpc6", importe_a_numero(listart.tpc6.Text))
                cmd.Parameters.AddWithValue("@tpc7", importe_a_numero(listart.tpc7.Text))
                cmd.Parameters.AddWithValue("@tpc8", importe_a_numero(listart.tpc8.Text))
                cmd.Parameters.AddWithValue("@tpc9", importe_a_numero(listart.tpc9.Text))
                cmd.Parameters.AddWithValue("@cps1", importe_a_numero(listart.cps1.Text))
                cmd.Parameters.AddWithValue("@cps2", importe_a_numero(listart.cps2.Text))
                cmd.Parameters.AddWithValue("@cps3", importe_a_numero(listart.cps3.Text))
                cmd.Parameters.AddWithValue("@cps4", importe_a_numero(listart.cps4.Text))
                cmd.Parameters.AddWithValue("@cps5", importe_a_numero(listart.cps5.Text))
                cmd.Parameters.AddWithValue("@cps6", importe_a_numero(listart.cps6.Text))
                cmd.Parameters.AddWithValue("@cps7", importe_a_numero(listart.cps7.Text))
                cmd.Parameters.AddWithValue("@cps8", importe_a_numero(listart.cps8.Text))
                cmd.Parameters.AddWithValue("@cps9", importe_a_numero(listart.cps9.Text))
                cmd.Parameters.AddWithValue("@cpc1", importe_a_numero(listart.cpc1.Text))
                cmd.Parameters.AddWithValue("@cpc2", importe_a_numero(listart.cpc2.Text))
                cmd.Parameters.AddWithValue("@cpc3", importe_a_numero(listart.cpc3.Text))
                cmd.Parameters.AddWithValue("@cpc4", importe_a_numero(listart.cpc4.Text))
                cmd.Parameters.AddWithValue("@cpc5", importe_a_numero(listart.cpc5.Text))
                cmd.Parameters.AddWithValue("@cpc6", importe_a_numero(listart.cpc6.Text))
                cmd.Parameters.AddWithValue("@cpc7", importe_a_numero(listart.cpc7.Text))
                cmd.Parameters.AddWithValue("@cpc8", importe_a_numero(listart.cpc8.Text))
                cmd.Parameters.AddWithValue("@cpc9", importe_a_numero(listart.cpc9.Text))
                ' Ingredients are stored as positions, as in Guardar_articulo, so listart's
                ' ingre_N lists must have been filled by llenar_listas_art for the values to mean
                ' ingredient ids.
                cmd.Parameters.AddWithValue("@ingrediente", listart.ingre_1.SelectedIndex)
                cmd.Parameters.AddWithValue("@cant_ingrediente", importe_a_numero(listart.cant_ingre.Text))
                cmd.Parameters.AddWithValue("@ingrediente_2", CStr(listart.ingre_2.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_2", listart.cant_ingre_2.Text)
                cmd.Parameters.AddWithValue("@ingrediente_3", CStr(listart.ingre_3.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_3", listart.cant_ingre_3.Text)
                cmd.Parameters.AddWithValue("@ingrediente_4", CStr(listart.ingre_4.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_4", listart.cant_ingre_4.Text)
                cmd.Parameters.AddWithValue("@ingrediente_5", CStr(listart.ingre_5.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_5", listart.cant_ingre_5.Text)
                cmd.Parameters.AddWithValue("@ingrediente_6", CStr(listart.ingre_6.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_6", listart.cant_ingre_6.Text)
                cmd.Parameters.AddWithValue("@ingrediente_7", CStr(listart.ingre_7.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_7", listart.cant_ingre_7.Text)
                cmd.Parameters.AddWithValue("@ingrediente_8", CStr(listart.ingre_8.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_8", listart.cant_ingre_8.Text)
                cmd.Parameters.AddWithValue("@ingrediente_9", CStr(listart.ingre_9.SelectedIndex))
                cmd.Parameters.AddWithValue("@cant_ingrediente_9", listart.cant_ingre_9.Text)
                cmd.Parameters.AddWithValue("@imprimir_cocina", If(listart.CheckBox5.Checked, "1", "0"))
                cmd.Parameters.AddWithValue("@mostrar_carta", If(listart.mostrar_carta.Checked, "1", "0"))
                cmd.Parameters.AddWithValue("@tarificacion_minutos", If(listart.tari_minutos.Checked, "1", "0"))
                cmd.Parameters.AddWithValue("@pagina", CInt(Val(listart.PAG.Text)))
                cmd.Parameters.AddWithValue("@posicion", CInt(Val(listart.POS.Text)))
                ' CheckBox1 on listart decides whether the article stays active.
                cmd.Parameters.AddWithValue("@activo", If(listart.CheckBox1.Checked, "1", "0"))
                ' On listart, the lot, pyrotechnics and promotion boxes are CheckBox20, CheckBox21
                ' and CheckBox19.
                parametros_marcas(cmd, listart.CheckBox20, listart.CheckBox21, listart.CheckBox19, listart.cant_promo3x2, listart.MR, listart.DR)
                cmd.ExecuteNonQuery()
            End Using
            ' The combination is saved from combi1 to combi17 only after the main update has
            ' succeeded.
            guardar_combinacion(listart, cod)
            ' The image is replaced only when imagen_nueva is exactly "Si"; any other value keeps
            ' the stored image and file name.
            If imagen_nueva = "Si" Then guardar_imagen("articulos", cod, archivo)
        Catch ex As Exception
            gestion_de_error(ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub Modificar_articulo_cb(ByVal cod As Integer, ByVal archivo As String, ByVal imagen_nueva As String)
        Try
            Using con As New MySqlConnection(dbCon.ConnectionString), cmd As New MySqlCommand()
                con.Open()
                cmd.Connection = con
                ' This is a narrower update for the barcode screen. It leaves descripcion_alta,
                ' referencia, pcp, psp, proveedor, the minutes, the kitchen, menu and charging
                ' flags, and the lot, pyrotechnics, promotion, M.R. and D.R. columns as they are,
                ' and takes codigo from Ncod.
                cmd.CommandText = "UPDATE articulos SET descripcion = @descripcion, codigo_de_barras = @codigo_de_barras, " & _
                    "codigo = @codigo, iva = @iva, ingrediente = @ingrediente, activo = @activo, " & _
                    "fabricante = @fabricante, unidades_o_medida = @unidades_o_medida, familia = @familia, " & _
                    "familia2 = @familia2, pagina2 = @pagina2, posicion2 = @posicion2, familia3 = @familia3, " & _
                    "pagina3 = @pagina3, posicion3 = @posicion3, familia4 = @familia4, pagina4 = @pagina4, " & _
                    "posicion4 = @posicion4, familia5 = @familia5, pagina5 = @pagina5, posicion5 = @posicion5, " & _
                    "familia6 = @familia6, pagina6 = @pagina6, posicion6 = @posicion6, familia7 = @familia7, " & _
                    "pagina7 = @pagina7, posicion7 = @posicion7, familia8 = @familia8, pagina8 = @pagina8, " & _
                    "posicion8 = @posicion8, familia9 = @familia9, pagina9 = @pagina9, posicion9 = @posicion9, " & _
                    "familia10 = @familia10, pagina10 = @pagina10, posicion10 = @posicion10, ps1 = @ps1, ps2 = @ps2, " & _
                    "ps3 = @ps3, ps4 = @ps4, ps5 = @ps5, ps6 = @ps6, ps7 = @ps7, ps8 = @ps8, ps9 = @ps9, pc1 = @pc1, " & _
                    "pc2 = @pc2, pc3 = @pc3, pc4 = @pc4, pc5 = @pc5, pc6 = @pc6, pc7 = @pc7, pc8 = @pc8, pc9 = @pc9, " & _
                    "tps1 = @tps1, tps2 = @tps2, tps3 = @tps3, tps4 = @tps4, tps5 = @tps5, tps6 = @tps6, tps7 = @tps7, " & _
                    "tps8 = @tps8, tps9 = @tps9, tpc1 = @tpc1, tpc2 = @tpc2, tpc3 = @tpc3, tpc4 = @tpc4, tpc5 = @tpc5, " & _
                    "tpc6 = @tpc6, tpc7 = @tpc7, tpc8 = @tpc8, tpc9 = @tpc9, cps1 = @cps1, cps2 = @cps2, cps3 = @cps3, " & _
                    "cps4 = @cps4, cps5 = @cps5, cps6 = @cps6, cps7 = @cps7, cps8 = @cps8, cps9 = @cps9, cpc1 = @cpc1, " & _
                    "cpc2 = @cpc2, cpc3 = @cpc3, cpc4 = @cpc4, cpc5 = @cpc5, cpc6 = @cpc6, cpc7 = @cpc7, cpc8 = @cpc8, " & _
                    "cpc9 = @cpc9, cant_ingrediente = @cant_ingrediente, pagina = @pagina, " & _
                    "posicion = @posicion WHERE id = @id"
                cmd.Parameters.AddWithValue("@id", cod)
                cmd.Parameters.AddWithValue("@descripcion", mod_Art_cod_bar.desc.Text)
                cmd.Parameters.AddWithValue("@codigo_de_barras", mod_Art_cod_bar.codigo_de_barras.Text)
                cmd.Parameters.AddWithValue("@codigo", mod_Art_cod_bar.Ncod.Text)
                ' On this screen ComboBox1 holds the VAT and ComboBox2 the ingredient, which is
                ' why llenar_listas_art fills ComboBoxN here only from 2 on.
                cmd.Parameters.AddWithValue("@iva", CStr(mod_Art_cod_bar.ComboBox1.SelectedIndex))
                cmd.Parameters.AddWithValue("@ingrediente", mod_Art_cod_bar.ComboBox2.SelectedIndex)
                cmd.Parameters.AddWithValue("@activo", If(mod_Art_cod_bar.CheckBox1.Checked, "1", "0"))
                cmd.Parameters.AddWithValue("@fabricante", mod_Art_cod_bar.Fabricante.Text)
                cmd.Parameters.AddWithValue("@unidades_o_medida", mod_Art_cod_bar.medida.Text)
                cmd.Parameters.AddWithValue("@familia", CInt(Val(mod_Art_cod_bar.fam1.Text)))
                cmd.Parameters.AddWithValue("@familia2", CInt(Val(mod_Art_cod_bar.fam2.Text)))
                cmd.Parameters.AddWithValue("@pagina2", CInt(Val(mod_Art_cod_bar.pag2.Text)))
                cmd.Parameters.AddWithValue("@posicion2", CInt(Val(mod_Art_cod_bar.pos2.Text)))
                cmd.Parameters.AddWithValue("@familia3", CInt(Val(mod_Art_cod_bar.fam3.Text)))
                cmd.Parameters.AddWithValue("@pagina3", CInt(Val(mod_Art_cod_bar.pag3.Text)))
                cmd.Parameters.AddWithValue("@posicion3", CInt(Val(mod_Art_cod_bar.pos3.Text)))
                cmd.Parameters.AddWithValue("@familia4", CInt(Val(mod_Art_cod_bar.fam4.Text)))
                cmd.Parameters.AddWithValue("@pagina4", CInt(Val(mod_Art_cod_bar.pag4.Text)))
                cmd.Parameters.AddWithValue("@posicion4", CInt(Val(mod_Art_cod_bar.pos4.Text)))
                cmd.Parameters.AddWithValue("@familia5", CInt(Val(mod_Art_cod_bar.fam5.Text)))
                cmd.Parameters.AddWithValue("@pagina5", CInt(Val(mod_Art_cod_bar.pag5.Text)))
                cmd.Parameters.AddWithValue("@posicion5", CInt(Val(mod_Art_cod_bar.pos5.Text)))
                cmd.Parameters.AddWithValue("@familia6", CInt(Val(mod_Art_cod_bar.fam6.Text)))
                cmd.Parameters.AddWithValue("@pagina6", CInt(Val(mod_Art_cod_bar.pag6.Text)))
                cmd.Parameters.AddWithValue("@posicion6", CInt(Val(mod_Art_cod_bar.pos6.Text)))
                cmd.Parameters.AddWithValue("@familia7", CInt(Val(mod_Art_cod_bar.fam7.Text)))
                cmd.Parameters.AddWithValue("@pagina7", CInt(Val(mod_Art_cod_bar.pag7.Text)))
                cmd.Parameters.AddWithValue("@posicion7", CInt(Val(mod_Art_cod_bar.pos7.Text)))
                cmd.Parameters.AddWithValue("@familia8", CInt(Val(mod_Art_cod_bar.fam8.Text)))
                cmd.Parameters.AddWithValue("@pagina8", CInt(Val(mod_Art_cod_bar.pag8.Text)))
                cmd.Parameters.AddWithValue("@posicion8", CInt(Val(mod_Art_cod_bar.pos8.Text)))
                cmd.Parameters.AddWithValue("@familia9", CInt(Val(mod_Art_cod_bar.fam9.Text)))
                cmd.Parameters.AddWithValue("@pagina9", CInt(Val(mod_Art_cod_bar.pag9.Text)))
                cmd.Parameters.AddWithValue("@posicion9", CInt(Val(mod_Art_cod_bar.pos9.Text)))
                cmd.Parameters.AddWithValue("@familia10", CInt(Val(mod_Art_cod_bar.fam10.Text)))
                cmd.Parameters.AddWithValue("@pagina10", CInt(Val(mod_Art_cod_bar.pag10.Text)))
                cmd.Parameters.AddWithValue("@posicion10", CInt(Val(mod_Art_cod_bar.pos10.Text)))
                cmd.Parameters.AddWithValue("@ps1", importe_a_numero(mod_Art_cod_bar.ps1.Text))
                cmd.Parameters.AddWithValue("@ps2", importe_a_numero(mod_Art_cod_bar.ps2.Text))
                cmd.Parameters.AddWithValue("@ps3", importe_a_numero(mod_Art_cod_bar.ps3.Text))
                cmd.Parameters.AddWithValue("@ps4", importe_a_numero(mod_Art_cod_bar.ps4.Text))
                cmd.Parameters.AddWithValue("@ps5", importe_a_numero(mod_Art_cod_bar.ps5.Text))
                cmd.Parameters.AddWithValue("@ps6", importe_a_numero(mod_Art_cod_bar.ps6.Text))
                cmd.Parameters.AddWithValue("@ps7", importe_a_numero(mod_Art_cod_bar.ps7.Text))
                cmd.Parameters.AddWithValue("@ps8", importe_a_numero(mod_Art_cod_bar.ps8.Text))
                cmd.Parameters.AddWithValue("@ps9", importe_a_numero(mod_Art_cod_bar.ps9.Text))
                cmd.Parameters.AddWithValue("@pc1", importe_a_numero(mod_Art_cod_bar.pc1.Text))
                cmd.Parameters.AddWithValue("@pc2", importe_a_numero(mod_Art_cod_bar.pc2.Text))
                cmd.Parameters.AddWithValue("@pc3", importe_a_numero(mod_Art_cod_bar.pc3.Text))
                cmd.Parameters.AddWithValue("@pc4", importe_a_numero(mod_Art_cod_bar.pc4.Text))
                cmd.Parameters.AddWithValue("@pc5", importe_a_numero(mod_Art_cod_bar.pc5.Text))
                cmd.Parameters.AddWithValue("@pc6", importe_a_numero(mod_Art_cod_bar.pc6.Text))
                cmd.Parameters.AddWithValue("@pc7", importe_a_numero(mod_Art_cod_bar.pc7.Text))
                cmd.Parameters.AddWithValue("@pc8", importe_a_numero(mod_Art_cod_bar.pc8.Text))
                cmd.Parameters.AddWithValue("@pc9", importe_a_numero(mod_Art_cod_bar.pc9.Text))
                cmd.Parameters.AddWithValue("@tps1", importe_a_numero(mod_Art_cod_bar.tps1.Text))
                cmd.Parameters.AddWithValue("@tps2", importe_a_numero(mod_Art_cod_bar.tps2.Text))
                cmd.Parameters.AddWithValue("@tps3", importe_a_numero(mod_Art_cod_bar.tps3.Text))
                cmd.Parameters.AddWithValue("@tps4", importe_a_numero(mod_Art_cod_bar.tps4.Text))
                cmd.Parameters.AddWithValue("@tps5", importe_a_numero(mod_Art_cod_bar.tps5.Text))
                cmd.Parameters.AddWithValue("@tps6", importe_a_numero(mod_Art_cod_bar.tps6.Text))
                cmd.Parameters.AddWithValue("@tps7", importe_a_numero(mod_Art_cod_bar.tps7.Text))
                cmd.Parameters.AddWithValue("@tps8", importe_a_numero(mod_Art_cod_bar.tps8.Text))
                cmd.Parameters.AddWithValue("@tps9", importe_a_numero(mod_Art_cod_bar.tps9.Text))
                cmd.Parameters.AddWithValue("@tpc1", importe_a_numero(mod_Art_cod_bar.tpc1.Text))
                cmd.Parameters.AddWithValue("@tpc2", importe_a_numero(mod_Art_cod_bar.tpc2.Text))
                cmd.Parameters.AddWithValue("@tpc3", importe_a_numero(mod_Art_cod_bar.tpc3.Text))
                cmd.Parameters.AddWithValue("@tpc4", importe_a_numero(mod_Art_cod_bar.tpc4.Text))
                cmd.Parameters.AddWithValue("@tpc5", importe_a_numero(mod_Art_cod_bar.tpc5.Text))
                cmd.Parameters.AddWithValue("@tpc6", importe_a_numero(mod_Art_cod_bar.tpc6.Text))
                cmd.Parameters.AddWithValue("@tpc7", importe_a_numero(mod_Art_cod_bar.tpc7.Text))
                cmd.Parameters.AddWithValue("@tpc8", importe_a_numero(mod_Art_cod_bar.tpc8.Text))
                cmd.Parameters.AddWithValue("@tpc9", importe_a_numero(mod_Art_cod_bar.tpc9.Text))
                cmd.Parameters.AddWithValue("@cps1", importe_a_numero(mod_Art_cod_bar.cps1.Text))
                cmd.Parameters.AddWithValue("@cps2", importe_a_numero(mod_Art_cod_bar.cps2.Text))
                cmd.Parameters.AddWithValue("@cps3", importe_a_numero(mod_Art_cod_bar.cps3.Text))
                cmd.Parameters.AddWithValue("@cps4", importe_a_numero(mod_Art_cod_bar.cps4.Text))
                cmd.Parameters.AddWithValue("@cps5", importe_a_numero(mod_Art_cod_bar.cps5.Text))
                cmd.Parameters.AddWithValue("@cps6", importe_a_numero(mod_Art_cod_bar.cps6.Text))
                cmd.Parameters.AddWithValue("@cps7", importe_a_numero(mod_Art_cod_bar.cps7.Text))
                cmd.Parameters.AddWithValue("@cps8", importe_a_numero(mod_Art_cod_bar.cps8.Text))
                cmd.Parameters.AddWithValue("@cps9", importe_a_numero(mod_Art_cod_bar.cps9.Text))
                cmd.Parameters.AddWithValue("@cpc1", importe_a_numero(mod_Art_cod_bar.cpc1.Text))
                cmd.Parameters.AddWithValue("@cpc2", importe_a_numero(mod_Art_cod_bar.cpc2.Text))
                cmd.Parameters.AddWithValue("@cpc3", importe_a_numero(mod_Art_cod_bar.cpc3.Text))
                cmd.Parameters.AddWithValue("@cpc4", importe_a_numero(mod_Art_cod_bar.cpc4.Text))
                cmd.Parameters.AddWithValue("@cpc5", importe_a_numero(mod_Art_cod_bar.cpc5.Text))
                cmd.Parameters.AddWithValue("@cpc6", importe_a_numero(mod_Art_cod_bar.cpc6.Text))
                cmd.Parameters.AddWithValue("@cpc7", importe_a_numero(mod_Art_cod_bar.cpc7.Text))
                cmd.Parameters.AddWithValue("@cpc8", importe_a_numero(mod_Art_cod_bar.cpc8.Text))
                cmd.Parameters.AddWithValue("@cpc9", importe_a_numero(mod_Art_cod_bar.cpc9.Text))
                cmd.Parameters.AddWithValue("@cant_ingrediente", importe_a_numero(mod_Art_cod_bar.cant_ingre.Text))
                ' The first family's page and position come from PAG and POS, as on listart.
                cmd.Parameters.AddWithValue("@pagina", CInt(Val(mod_Art_cod_bar.PAG.Text)))
                cmd.Parameters.AddWithValue("@posicion", CInt(Val(mod_Art_cod_bar.POS.Text)))
                cmd.ExecuteNonQuery()
            End Using
            ' mod_Art_cod_bar is not listart, so the combination is read in the ComboBox3 to
            ' ComboBox20 order of guardar_combinacion.
            guardar_combinacion(mod_Art_cod_bar, cod)
            ' As in Modificar_articulo, the image changes only for imagen_nueva "Si".
            If imagen_nueva = "Si" Then guardar_imagen("articulos", cod, archivo)
        Catch ex As Exception
            gestion_de_error(ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Stores the dynamic-price settings (pbtN fields, one row per price N) of an article.</summary>
    Private Sub guardar_bolsa(ByVal f As Form, ByVal cod As String)
        Using con As New MySqlConnection(dbCon.ConnectionString), cmd As New MySqlCommand()
            con.Open()
            cmd.Connection = con
            ' The article's rows are deleted first, so the nine inserts below replace them rather
            ' than add to them.
            cmd.CommandText = "DELETE FROM articulos_bolsa WHERE id_articulo = @id"
            cmd.Parameters.AddWithValue("@id", cod)
            cmd.ExecuteNonQuery()
            ' One command is reused: the insert text stays set while the parameters are rebuilt on
            ' each pass.
            cmd.CommandText = "INSERT INTO articulos_bolsa (id_articulo, tarifa, minimo, maximo, umin, umax, t, imp_vari, cr) VALUES (@id, @n, @min, @max, @umin, @umax, @t, @iv, @cr)"
            For n = 1 To 9
                ' campo reads the box named "pbt", then the price number, then a suffix, so price
                ' 4 with "Umax" reads pbt4Umax. A missing box makes .Text throw
                ' NullReferenceException.
                Dim campo = Function(sufijo As String) control_por_nombre(f, "pbt" & n & sufijo).Text
                ' Clearing is needed because the same command carried @id from the delete and
                ' carries the previous row's values.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@id", cod)
                ' tarifa is the price number 1 to 9; every other value goes as the boxes' text.
                cmd.Parameters.AddWithValue("@n", n)
                cmd.Parameters.AddWithValue("@min", campo("min"))
                cmd.Parameters.AddWithValue("@max", campo("max"))
                cmd.Parameters.AddWithValue("@umin", campo("Umin"))
                cmd.Parameters.AddWithValue("@umax", campo("Umax"))
                cmd.Parameters.AddWithValue("@t", campo("T"))
                cmd.Parameters.AddWithValue("@iv", campo("imp_vari"))
                cmd.Parameters.AddWithValue("@cr", campo("cr"))
                cmd.ExecuteNonQuery()
            Next
            ' The exchange screen's groups (pantalla_bolsa): "Grupo Bolsa" and "Grupo Bolsa adicional".
            cmd.CommandText = "UPDATE articulos SET pb_grupo = @g, pb_grupo2 = @g2 WHERE id = @id"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@id", cod)
            ' Controls.Find searches nested controls, unlike control_por_nombre, so both group
            ' combos must be in the screen's control tree. Index 0 throws IndexOutOfRangeException
            ' when none is found, and an unselected combo stores -1.
            cmd.Parameters.AddWithValue("@g", CType(f.Controls.Find("pb_grupo", True)(0), ComboBox).SelectedIndex)
            cmd.Parameters.AddWithValue("@g2", CType(f.Controls.Find("pb_grupo2", True)(0), ComboBox).SelectedIndex)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Sub Modificar_articulo_bolsa_Alta(ByVal cod As String)
        ' Stores the settings for a new article from alta_articulo's boxes.
        guardar_bolsa(alta_articulo, cod)
    End Sub

    Sub Modificar_articulo_bolsa_mod(ByVal cod As Integer)
        ' Stores the settings from listart's boxes; the Integer cod becomes text for
        ' guardar_bolsa.
        guardar_bolsa(listart, cod)
    End Sub

    Sub Modificar_ingrediente_MD_DR(ByVal id_ingrediente As Integer, ByVal mr As String, ByVal dr As String)
        ' mr and dr are stored as the given text.
        valor_sql("UPDATE ingredientes SET mr = @mr, dr = @dr WHERE id = @id", "@mr", mr, "@dr", dr, "@id", id_ingrediente)
    End Sub

    '----------------------------------------------------------------- lots and tags

    Private Const sql_lote As String = "SELECT id AS ID, id_articulo AS Articulo, descripcion AS Descripcion, cant_articulo_lote AS Cantidad FROM lotes WHERE id_lote = @lote"

    Sub showgrid_lote_alta_art(ByVal cod As String)
        ' Lot lines are the rows whose id_lote is the article code; each screen below gets its own
        ' grid.
        alta_articulo.DataGrid4.DataSource = tabla_sql(sql_lote, "@lote", cod)
    End Sub

    Sub showgrid_lote_list_art(ByVal cod As String)
        listart.DataGrid4.DataSource = tabla_sql(sql_lote, "@lote", cod)
    End Sub

    Sub showgrid_lote_temp_art(ByVal cod As String)
        datosarttemp.DataGrid4.DataSource = tabla_sql(sql_lote, "@lote", cod)
    End Sub

    Function ex_tag_nun(ByVal tag As String) As Integer
        ' 0 means this serial number is not yet recorded for any article.
        Return CInt(valor_sql("SELECT COUNT(*) FROM tags_numeros WHERE N_TAG_Serie = @t", "@t", tag))
    End Function

    Sub nuevo_tag_numero(ByVal cod As String, ByVal tag As String, ByVal vendido As String)
        ' vendido is stored as given, and the tag listings filter on the same value.
        valor_sql("INSERT INTO tags_numeros (ID_articulo, N_TAG_Serie, Vendido) VALUES (@a, @t, @v)", "@a", cod, "@t", tag, "@v", vendido)
    End Sub

    Private Const sql_tag As String = "SELECT ID, N_TAG_Serie AS TAG_Numero_Serie, Vendido FROM tags_numeros WHERE ID_articulo = @a AND Vendido = @v"

    Sub showgridbus_list_tag(ByVal vendido As String)
        ' Lists the tags of listart's current article that have the given Vendido value.
        listart.DataGridView1.DataSource = tabla_sql(sql_tag, "@a", listart.cod.Text, "@v", vendido)
    End Sub

    Sub showgridbus_alta_tag(ByVal vendido As String)
        ' The same listing for the code shown on alta_articulo.
        alta_articulo.DataGrid1.DataSource = tabla_sql(sql_tag, "@a", alta_articulo.cod.Text, "@v", vendido)
    End Sub

    '----------------------------------------------------------------- stock

    Sub showgridbus_compro_stock(ByVal que As String)
        ' The search text is wrapped in % so it matches anywhere in the description: empty text
        ' lists every ingredient, and % or _ typed in it act as wildcards. The stock column
        ' follows this till's shop.
        cons_stock.DataGrid5.DataSource = tabla_sql("SELECT id AS ID, descripcion AS Descripcion, " & columna_stock(Nlocal.Text) & " AS Stock, stock_minimo AS Minimo FROM ingredientes WHERE descripcion LIKE @q ORDER BY id", "@q", "%" & que & "%")
    End Sub

    Sub showgridbus_compro_stock_cb(ByVal cb As String)
        ' The ingredient is reached through each article's main ingredient, so several articles
        ' sharing the barcode give one row each.
        cons_stock.DataGrid5.DataSource = tabla_sql("SELECT i.id AS ID, i.descripcion AS Descripcion, i." & columna_stock(Nlocal.Text) & " AS Stock, i.stock_minimo AS Minimo FROM ingredientes i JOIN articulos a ON a.ingrediente = i.id WHERE a.codigo_de_barras = @cb", "@cb", cb)
    End Sub

    Sub show_incrementos()
        ' The date boxes' text is passed as it stands, and BETWEEN includes both ends. DATE_FORMAT
        ' shows each date as year-month-day.
        Incrementos_de_stock.DataGrid4.DataSource = tabla_sql("SELECT id_ingrediente AS ID, nombre_ingrediente AS Descripcion, cantidad_incrementada_ingrediente AS Cantidad, local AS Local, DATE_FORMAT(fecha, '%Y-%m-%d') AS Fecha FROM incrementos_de_stock WHERE fecha BETWEEN @f1 AND @f2 ORDER BY fecha, id", "@f1", Incrementos_de_stock.fechalistados1.Text, "@f2", Incrementos_de_stock.fechalistados2.Text)
        ' The second button is enabled only once a listing has been made.
        Incrementos_de_stock.Button2.Enabled = True
    End Sub

    Sub llenar_ivas_ivas()
        IVAs.DataGrid4.DataSource = tabla_sql("SELECT * FROM tipos_de_iva ORDER BY id")
    End Sub

    '----------------------------------------------------------------- sold articles

    Sub llenartpv_art_vend(ByVal local As Integer)
        art_vend.usuarioslistados.Items.Clear()
        ' Position 0 means all tills; the shop's tills follow by id.
        art_vend.usuarioslistados.Items.Add("Todas las TPV")
        For Each r As DataRow In tabla_sql("SELECT id FROM tpv WHERE n_local = @l ORDER BY id", "@l", local).Rows
            art_vend.usuarioslistados.Items.Add(CStr(r("id")))
        Next
        art_vend.usuarioslistados.SelectedIndex = 0
    End Sub

    ''' <summary>Sold articles between the two dates, for one shop (0 = all) and one till (0 = all); quantities
    ''' and amounts, stored as text ("4,84"), are summed as numbers.</summary>
    Sub showgridart_vend(ByVal local As Integer, ByVal tpv As Integer)
        ' Quantities and amounts are text with a decimal comma: REPLACE turns "4,84" into "4.84"
        ' and + 0 makes it the number 4.84 before SUM. DATE(t.fecha) compares whole days, so the
        ' end date counts in full.
        Dim sql = "SELECT l.cod_art AS Cod, l.desc_art AS Articulo, SUM(REPLACE(l.num_art, ',', '.') + 0) AS Cantidad, SUM(REPLACE(l.total_importe, ',', '.') + 0) AS Importe FROM l_tickets l JOIN tickets t ON t.id = l.n_ticket WHERE DATE(t.fecha) BETWEEN @f1 AND @f2"
        ' The shop and till filters are added only for values other than 0, so 0 means all.
        If local <> 0 Then sql &= " AND t.local = @l"
        If tpv <> 0 Then sql &= " AND t.tpv = @t"
        ' Lines are grouped by code and description together, so one code sold under two
        ' descriptions gives two rows.
        sql &= " GROUP BY l.cod_art, l.desc_art ORDER BY l.cod_art"
        ' @l and @t are passed even when their filters are absent, and then go unused; @t takes
        ' the till list's selected text rather than the tpv argument.
        art_vend.DataGrid4.DataSource = tabla_sql(sql, "@f1", art_vend.fechalistados1.Text, "@f2", art_vend.fechalistados2.Text, "@l", local, "@t", art_vend.usuarioslistados.Text)
    End Sub

    '----------------------------------------------------------------- points catalogue

    Sub ultidART_CATALOGO()
        ' The next catalogue ID, 1 for an empty table, is shown in codseccion.
        art_catalogo.codseccion.Text = CStr(valor_sql("SELECT IFNULL(MAX(ID), 0) + 1 FROM articulos_puntos"))
    End Sub

    Sub showgridART_PUNTOS()
        ' A category above 0 filters the grid, while the placeholder at 0 lists the whole
        ' catalogue.
        If art_catalogo.nempresa.SelectedIndex > 0 Then
            art_catalogo.DataGrid3.DataSource = tabla_sql("SELECT ID, REFERENCIA, DESCRIPCION, COSTE_PUNTOS FROM articulos_puntos WHERE CATEGORIA = @c ORDER BY ID", "@c", art_catalogo.nempresa.SelectedIndex)
        Else
            art_catalogo.DataGrid3.DataSource = tabla_sql("SELECT ID, REFERENCIA, DESCRIPCION, COSTE_PUNTOS FROM articulos_puntos ORDER BY ID")
        End If
    End Sub

    Sub nuevoART(ByVal id As Integer, ByVal archivo As String)
        ' New entries read the boxes without the n suffix, with CATEGORIA as nempresa's position.
        ' Without a file, the name is stored as "---" and guardar_imagen then does nothing.
        valor_sql("INSERT INTO articulos_puntos (ID, REFERENCIA, DESCRIPCION, DESCRIPCION_EXTENDIDA, CATEGORIA, COSTE_PUNTOS, filename) VALUES (@id, @r, @d, @de, @c, @p, @f)",
                 "@id", id, "@r", art_catalogo.REF_aRT.Text, "@d", art_catalogo.nestablecimiento.Text, "@de", art_catalogo.desc_Ext.Text,
                 "@c", art_catalogo.nempresa.SelectedIndex, "@p", art_catalogo.eur_punt.Text, "@f", If(archivo = "", "---", Path.GetFileName(archivo)))
        guardar_imagen("articulos_puntos", id, archivo)
    End Sub

    Sub guardarARTICULOS(ByVal id As Integer, ByVal archivo As String, ByVal imagen_nueva As String)
        ' Changes read the n-suffixed boxes. filename is rewritten only together with the image,
        ' when imagen_nueva is "Si".
        valor_sql("UPDATE articulos_puntos SET REFERENCIA = @r, DESCRIPCION = @d, DESCRIPCION_EXTENDIDA = @de, CATEGORIA = @c, COSTE_PUNTOS = @p WHERE ID = @id",
                 "@id", id, "@r", art_catalogo.REF_aRTN.Text, "@d", art_catalogo.nestablecimienton.Text, "@de", art_catalogo.desc_Extn.Text,
                 "@c", art_catalogo.nempresan.SelectedIndex, "@p", art_catalogo.euro_punton.Text)
        If imagen_nueva = "Si" Then guardar_imagen("articulos_puntos", id, archivo)
    End Sub

End Class
