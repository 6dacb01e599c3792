''' <summary>
''' Families, groups, tax types, offers, labels, ingredients and dishes.
''' </summary>
Partial Class Form1
    ''' <summary>Index (in the tax lists) of the default tax type, from the settings.</summary>
    Friend index_iva_d As New Label
    ''' <summary>
    ''' Backing label for IVA_s; the property hands back this same instance every time, only with
    ''' its text refreshed.
    ''' </summary>
    Private _IVA_s As New Label

    ''' <summary>The default tax rate (its tipo), read each time it is asked for.</summary>
    Friend ReadOnly Property IVA_s As Label
        Get
            ' The setting holds a list position and the lists show ID n at position n - 1, so 1 is
            ' added to get the tax type's ID. For example, a setting of "2" reads the rate of the
            ' tax type with ID 3. If the look-up throws, the label keeps the text it already had.
            Try
                _IVA_s.Text = tipo_iva_indice(CInt(Val(My.Settings.iva_defecto)) + 1)
            Catch
            End Try
            Return _IVA_s
        End Get
    End Property

    ''' <summary>
    ''' Each item reloads its data before showing its window, so every opening shows the current
    ''' contents of the tables rather than what was loaded the first time.
    ''' </summary>
    Private Sub menu_familias()
        Dim m As ToolStripMenuItem = FamiliasMenu
        m.DropDownItems.Add("Familias", Nothing, Sub()
                                                     llenarfamilias()
                                                     ' The families screens' tax lists (altafamilia.iva,
                                                     ' listfam.iva) are among the lists
                                                     ' llenar_ivas_ventanas fills, so they are filled
                                                     ' before the window shows.
                                                     llenar_ivas_ventanas()
                                                     familias.Show()
                                                 End Sub)
        m.DropDownItems.Add("Grupos", Nothing, Sub()
                                                   llenar_grid_grupos()
                                                   grupos.Show()
                                               End Sub)
        m.DropDownItems.Add("Tipos de IVA", Nothing, Sub()
                                                         llenar_ivas_ivas()
                                                         IVAs.Show()
                                                     End Sub)
        m.DropDownItems.Add("Ofertas", Nothing, Sub()
                                                    ' The offers window needs its family list, its tax
                                                    ' list and its grid filtered by its own two date
                                                    ' fields before it is shown.
                                                    llenar_familias_combo(alta_Oferta.familia)
                                                    llenar_ivas_ventanas()
                                                    showgrid_ofertas()
                                                    alta_Oferta.Show()
                                                End Sub)
        m.DropDownItems.Add("Etiquetas", Nothing, Sub() etiquetas.Show())
        m.DropDownItems.Add("Ingredientes", Nothing, Sub()
                                                         llenar_ivas_ventanas()
                                                         ' The code box gets the next free ingredient id, one
                                                         ' above the highest stored.
                                                         altaingredientes.cod.Text = ulting()
                                                         altaingredientes.Show()
                                                     End Sub)
        m.DropDownItems.Add("Platos", Nothing, Sub()
                                                   ' Cleared first so repeated openings do not add the
                                                   ' ingredients again. Items are "id - descripcion"
                                                   ' text, which Guardar_ingre_plato splits back into
                                                   ' id and name.
                                                   altaPlatos.ComboBox1.Items.Clear()
                                                   For Each r As DataRow In tabla_sql("SELECT id, descripcion FROM ingredientes ORDER BY id").Rows
                                                       altaPlatos.ComboBox1.Items.Add(r("id") & " - " & r("descripcion"))
                                                   Next
                                                   ' Nothing else numbers the dish: each opening starts the next one
                                                   altaPlatos.cod.Text = CStr(Convert.ToInt32(tabla_sql("SELECT IFNULL(MAX(id_plato + 0), 0) + 1 FROM ingredientes_platos").Rows(0)(0)))
                                                   ' The new dish number is above every stored one, so
                                                   ' the grid opens with no lines until ingredients are
                                                   ' added.
                                                   showgrid_ingredientes_plato()
                                                   altaPlatos.Show()
                                               End Sub)
    End Sub

    ''' <summary>
    ''' Next id of a table: the highest id plus one, or 1 when the table is empty (IFNULL turns the
    ''' missing maximum into 0). For example, a highest id of 41 gives "42". The table name is
    ''' joined into the SQL text, so callers pass fixed names.
    ''' </summary>
    Private Function siguiente_id(ByVal tabla As String) As String
        Return CStr(Convert.ToInt32(tabla_sql("SELECT IFNULL(MAX(id), 0) + 1 FROM " & tabla).Rows(0)(0)))
    End Function

    ' ---- Families ----

    Function ultfam() As String
        Return siguiente_id("familias")
    End Function

    Sub llenarfamilias()
        ' Only the main columns, renamed for the grid headers.
        familias.DataGrid4.DataSource = tabla_sql("SELECT id AS ID, descripcion AS Descripcion, grupo AS Grupo, iva AS IVA FROM familias ORDER BY id")
    End Sub

    Sub llenarfamilias_TOTAL_nuevo()
        ' Loads every stored family column into the same grid that llenarfamilias fills.
        familias.DataGrid4.DataSource = tabla_sql("SELECT id, descripcion, description, grupo, iva, cobro_unico, precio_c_iva, precio_s_iva, codigo, cod_barr_especial, pagina, posicion, filename FROM familias ORDER BY id")
    End Sub

    Sub Exportar_esp_familias(ByVal grid As DataGridView)
        ' Families export through the general Exportar with the grid passed in.
        Exportar(grid)
    End Sub

    ''' <summary>Fills a family list with "id - descripcion" items.</summary>
    Sub llenar_familias_combo(ByVal combo As ComboBox)
        ' Cleared first so repeated fills do not duplicate entries.
        combo.Items.Clear()
        For Each r As DataRow In tabla_sql("SELECT id, descripcion FROM familias ORDER BY id").Rows
            ' The "id - descripcion" text lets Val() recover the id from the chosen item, as
            ' Llenar_art_fam_oferta does.
            combo.Items.Add(r("id") & " - " & r("descripcion"))
        Next
    End Sub

    Private Sub llenar_grupos_combo(ByVal combo As ComboBox)
        combo.Items.Clear()
        ' The grupo table's key column is ID; items use the same "id - descripcion" form as the
        ' family list.
        For Each r As DataRow In tabla_sql("SELECT ID, descripcion FROM grupo ORDER BY ID").Rows
            combo.Items.Add(r("ID") & " - " & r("descripcion"))
        Next
    End Sub

    Sub llenargrupos()
        llenar_grupos_combo(altafamilia.grupo)
    End Sub

    Sub llenargrupos_list_fam()
        llenar_grupos_combo(listfam.grupo)
    End Sub

    ' ---- Groups ----

    Sub llenar_grid_grupos()
        ' Only the description column is renamed for the grid header.
        grupos.DataGrid2.DataSource = tabla_sql("SELECT ID, descripcion AS Descripcion FROM grupo ORDER BY ID")
    End Sub

    Sub nuevogrupo()
        ' No id is passed, so the database assigns the new group's key; the grid is reloaded so
        ' the new row appears.
        valor_sql("INSERT INTO grupo (descripcion) VALUES (@d)", "@d", grupos.descdepartamento.Text)
        llenar_grid_grupos()
    End Sub

    Sub guardarmod_grupo()
        ' valor_sql takes parameter name and value pairs after the SQL; the group to change is the
        ' one whose ID is typed in coddepartamenton.
        valor_sql("UPDATE grupo SET descripcion = @d WHERE ID = @id", "@d", grupos.descdepartamenton.Text, "@id", grupos.coddepartamenton.Text)
        llenar_grid_grupos()
    End Sub

    ' ---- Tax types ----

    Function ultiva() As String
        ' Next tax type id, found the same way as for every other table.
        Return siguiente_id("tipos_de_iva")
    End Function

    ''' <summary>The rate (tipo) of the tax type with that ID; the lists show ID n at index n - 1.</summary>
    Function tipo_iva_indice(ByVal indice As Integer) As String
        ' When no tax type has that ID the rate is returned as "0".
        Dim t = tabla_sql("SELECT tipo FROM tipos_de_iva WHERE ID = @id", "@id", indice)
        Return If(t.Rows.Count = 0, "0", CStr(t.Rows(0)(0)))
    End Function

    ''' <summary>Fills the tax lists of these windows (rates in ID order).</summary>
    Sub llenar_ivas_ventanas()
        ' Read once and reused for all five lists, so every list shows the same rates in the same
        ' ID order.
        Dim t = tabla_sql("SELECT tipo FROM tipos_de_iva ORDER BY ID")
        For Each combo As ComboBox In {altafamilia.iva, listfam.iva, alta_Oferta.iva, mod_oferta.iva, altaingredientes.iva}
            ' Clearing a list resets its selection, so the chosen position is kept and put back
            ' when the new list is long enough; otherwise the list is left with nothing selected.
            Dim sel = combo.SelectedIndex
            combo.Items.Clear()
            For Each r As DataRow In t.Rows
                combo.Items.Add(r("tipo"))
            Next
            If sel < combo.Items.Count Then combo.SelectedIndex = sel
        Next
        ' index_iva_d shows the default tax position from the settings, or "0" when none is set.
        index_iva_d.Text = If(My.Settings.iva_defecto = "", "0", My.Settings.iva_defecto)
    End Sub

    ' ---- Offers ----

    ''' <summary>The offers whose dates meet the range of alta_Oferta's two dates (all with none).</summary>
    Sub showgrid_ofertas()
        ' Without a valid date the range is open on that side, so with both fields blank every
        ' offer is listed.
        Dim desde = If(IsDate(alta_Oferta.fechalistados1.Text), CDate(alta_Oferta.fechalistados1.Text), Date.MinValue.Date)
        Dim hasta = If(IsDate(alta_Oferta.fechalistados2.Text), CDate(alta_Oferta.fechalistados2.Text), Date.MaxValue.Date)
        ' An offer is shown when it overlaps the range: it ends on or after the start and begins
        ' on or before the end. An offer running from the 5th to the 20th appears for a range from
        ' the 15th to the 30th.
        alta_Oferta.DataGrid4.DataSource = tabla_sql("SELECT ID, art AS Articulo, ID_art, fecha_desde, fecha_hasta, precio_oferta, precio_oferta_C FROM ofertas WHERE fecha_hasta >= @d AND fecha_desde <= @h ORDER BY ID", "@d", desde, "@h", hasta)
    End Sub

    ''' <summary>The articles of the family picked in alta_Oferta, as "id - descripcion".</summary>
    Sub Llenar_art_fam_oferta()
        alta_Oferta.articulo.Items.Clear()
        ' Val() of the chosen "id - descripcion" family gives its id; only that family's articles
        ' are listed.
        For Each r As DataRow In tabla_sql("SELECT id, descripcion FROM articulos WHERE familia = @f ORDER BY id", "@f", Val(alta_Oferta.familia.Text)).Rows
            alta_Oferta.articulo.Items.Add(r("id") & " - " & r("descripcion"))
        Next
    End Sub

    ''' <summary>Shows the picked article's name, tariff 1 prices and tax type in alta_Oferta.</summary>
    Sub Llenar_dar_art_oferta()
        ' The article id is taken with Val() from the chosen "id - descripcion" item; if no
        ' article matches, the screen is left unchanged.
        Dim t = tabla_sql("SELECT descripcion, ps1, pc1, iva FROM articulos WHERE id = @id", "@id", Val(alta_Oferta.articulo.Text))
        If t.Rows.Count = 0 Then Exit Sub
        With alta_Oferta
            .nom_art.Text = CStr(t.Rows(0)("descripcion"))
            .ps1.Text = CStr(t.Rows(0)("ps1"))
            .pc1.Text = CStr(t.Rows(0)("pc1"))
            Try
                ' The article stores its tax type as a position in the tax list; a position the
                ' list does not have is ignored and the previous selection stays.
                .iva.SelectedIndex = Val(t.Rows(0)("iva"))
            Catch
            End Try
        End With
    End Sub

    ''' <summary>Stores the offer shown in alta_Oferta: its article, dates and offer prices.</summary>
    Sub altaoferta()
        With alta_Oferta
            ' Nothing is stored without an article (Val() giving 0 means none is chosen) and two
            ' valid dates; the user is told what is missing.
            If Val(.articulo.Text) = 0 Then
                MsgBox("Seleccione el Articulo de la Oferta")
                Exit Sub
            End If
            If Not IsDate(.fechalistados1.Text) Or Not IsDate(.fechalistados2.Text) Then
                MsgBox("Seleccione las fechas de la Oferta")
                Exit Sub
            End If
            ' The offer prices come from the pso1/pco1 boxes, not from the article's current
            ' ps1/pc1 shown beside them; the article name is stored as displayed.
            valor_sql("INSERT INTO ofertas (art, ID_art, fecha_desde, fecha_hasta, precio_oferta, precio_oferta_C) VALUES (@art, @id, @d, @h, @ps, @pc)",
                            "@art", .nom_art.Text, "@id", CStr(Val(.articulo.Text)), "@d", CDate(.fechalistados1.Text), "@h", CDate(.fechalistados2.Text), "@ps", .pso1.Text, "@pc", .pco1.Text)
        End With
    End Sub

    ' ---- Labels ----

    ''' <summary>Queues one label of the article and shows the queue.</summary>
    Sub añadir_a_lista_impresion(ByVal id_art As String)
        ' Each call adds one row, so queuing the same article twice gives two labels; the label
        ' window's queue is then refreshed.
        valor_sql("INSERT INTO lista_impresion (id_art) VALUES (@id)", "@id", id_art)
        etiquetas.mostrar_cola()
    End Sub

    ' ---- Ingredients and dishes ----

    Function ulting() As String
        ' Next free ingredient id, used when the ingredients window opens.
        Return siguiente_id("ingredientes")
    End Function

    ''' <summary>Stores the ingredient shown in altaingredientes under id cod, with its image file.</summary>
    Sub Guardar_ingrediente(ByVal cod As Integer, ByVal ruta_imagen As String)
        Dim a = altaingredientes
        Dim imagen As Byte() = Nothing
        ' The image is read only when a path is given and the file exists; otherwise the image
        ' column gets Nothing while the path is still stored as filename.
        If ruta_imagen <> "" AndAlso IO.File.Exists(ruta_imagen) Then imagen = IO.File.ReadAllBytes(ruta_imagen)
        ' Parameters are kept as alternating name and value entries, matching what valor_sql
        ' expects; the tax type is stored as its list position in text form.
        Dim campos As New List(Of Object) From {"@id", cod, "@codigo", a.Ncod.Text, "@descripcion", a.desc.Text, "@avisar", If(a.avisar.Checked, "1", "0"), "@iva", CStr(a.iva.SelectedIndex), "@filename", ruta_imagen, "@imagen", imagen}
        Dim nombres = "id, codigo, descripcion, avisar, iva, filename, imagen"
        Dim valores = "@id, @codigo, @descripcion, @avisar, @iva, @filename, @imagen"
        ' Stock text that is not numeric is stored as 0; numeric text is converted with
        ' importe_a_numero.
        Dim cantidad = Function(c As String) If(IsNumeric(c), importe_a_numero(c), 0.0)
        For i As Integer = 1 To 9
            ' For tariff 1 the stock columns and boxes have no suffix (stock, stock_minimo,
            ' stockm), while tariffs 2 to 9 carry their number; prices and parameter names always
            ' carry it. For i = 3 this gives columns ps3, pc3, stock3, stock_minimo3 and boxes
            ' stock3 and stockm3.
            Dim n = If(i = 1, "", CStr(i))
            nombres &= ", ps" & i & ", pc" & i & ", stock" & n & ", stock_minimo" & n
            valores &= ", @ps" & i & ", @pc" & i & ", @stock" & i & ", @stockm" & i
            ' Every box looked up here must exist on altaingredientes, because Find(...)(0) throws
            ' when nothing is found.
            campos.AddRange({"@ps" & i, a.Controls.Find("ps" & i, True)(0).Text, "@pc" & i, a.Controls.Find("pc" & i, True)(0).Text,
                             "@stock" & i, cantidad(a.Controls.Find("stock" & n, True)(0).Text), "@stockm" & i, cantidad(a.Controls.Find("stockm" & n, True)(0).Text)})
        Next
        ' REPLACE INTO overwrites an existing row with the same key, so saving under an id already
        ' in use replaces that ingredient instead of adding a second one.
        valor_sql("REPLACE INTO ingredientes (" & nombres & ") VALUES (" & valores & ")", campos.ToArray())
    End Sub

    ''' <summary>Adds the ingredient picked in altaPlatos, with its quantity, to the dish cod.</summary>
    Sub Guardar_ingre_plato()
        With altaPlatos
            ' Val() of the list text is 0 when no "id - descripcion" item is chosen.
            If Val(.ComboBox1.Text) = 0 Then
                MsgBox("Seleccione Ingrediente de la lista", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim ing = .ComboBox1.Text
            ' The ingredient's id and name both come from the item text: "7 - Tomate" stores id
            ' "7" and name "Tomate". The dish is the number in cod, and the quantity is stored as
            ' typed.
            valor_sql("INSERT INTO ingredientes_platos (id_plato, id_ingrediente, ingrediente, cantidad) VALUES (@p, @i, @n, @c)",
                            "@p", .cod.Text, "@i", CStr(Val(ing)), "@n", Mid(ing, InStr(ing, " - ") + 3), "@c", .cant.Text)
        End With
        ' The grid is reloaded so the new line shows under the dish.
        showgrid_ingredientes_plato()
    End Sub

    Sub showgrid_ingredientes_plato()
        ' Only the lines of the dish number in altaPlatos.cod are listed.
        altaPlatos.DataGrid4.DataSource = tabla_sql("SELECT id, id_ingrediente, ingrediente, cantidad FROM ingredientes_platos WHERE id_plato = @p ORDER BY id", "@p", altaPlatos.cod.Text)
    End Sub
End Class
