''' <summary>
''' Members of the main window for client orders, delivery notes, invoices, tickets and the
''' invoice layout design, and the menu items that open those screens.
''' </summary>
Partial Class Form1
    Public modo_rellenar_dat_fact As Boolean = False

    Private Sub menu_documentos()
        ' The default instance is looked up on each click, so a window closed with its X opens
        ' again; the order and delivery note lists are filled by their opener, the invoice list's
        ' shops by llenarlocales.
        Dim items As New List(Of Tuple(Of String, Func(Of Form), Action)) From {
            Tuple.Create(Of String, Func(Of Form), Action)("Pedidos de Clientes", Function() Pedidos_De_clientes, AddressOf llenar_pedidos_de_clientes),
            Tuple.Create(Of String, Func(Of Form), Action)("Albaranes de Clientes", Function() albaranes_De_clientes, AddressOf llenar_albaranes_de_clientes),
            Tuple.Create(Of String, Func(Of Form), Action)("Tickets / Ventas de Clientes", Function() Tickets_ventas_de_clientes, Nothing),
            Tuple.Create(Of String, Func(Of Form), Action)("Listado de Facturas", Function() list_fact, AddressOf llenarlocales),
            Tuple.Create(Of String, Func(Of Form), Action)("Diseño de Factura", Function() dise_tarj, Sub() dise_tarj.cargar_posiciones())}
        For Each it In items
            Dim f As Func(Of Form) = it.Item2
            Dim antes As Action = it.Item3
            Dim mi As New ToolStripMenuItem(it.Item1)
            AddHandler mi.Click, Sub()
                                     If antes IsNot Nothing Then antes()
                                     f().Show()
                                 End Sub
            DocumentosMenu.DropDownItems.Add(mi)
        Next
    End Sub

    ' ---------- helpers ----------
    Private Sub llenar_combo_doc(ByVal combo As ComboBox, ByVal primero As String, ByVal sql As String, ByVal columnas() As String, ParamArray pars() As Object)
        ' The placeholder is always position 0 and is selected at the end, even when the query
        ' fails, so callers can read SelectedIndex 0 as nothing chosen.
        combo.Items.Clear()
        combo.Items.Add(primero)
        Try
            For Each r As DataRow In tabla_sql(sql, pars).Rows
                Dim partes As New List(Of String)
                For Each col In columnas
                    ' A numeric entry reads the column by position, any other by name: with {"0",
                    ' "1"} a row (3, Centro) becomes the item "3 Centro".
                    partes.Add(If(IsNumeric(col), r(CInt(col)).ToString, r(col).ToString))
                Next
                combo.Items.Add(String.Join(" ", partes))
            Next
        Catch ex As Exception
            ' On a failed query the error becomes a notification and the combo keeps the
            ' placeholder plus any rows added before the failure.
            insertar_notificacion(" Error " & ex.Message)
        End Try
        combo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The CAST compares numbers rather than text, so with "9" and "10" stored MAX gives 10 and the
    ''' result is "11"; an empty table gives 0 + 1 = "1".
    ''' </summary>
    Private Function siguiente_numero(ByVal tabla As String, ByVal columna As String) As String
        Return tabla_sql("SELECT IFNULL(MAX(CAST(" & columna & " AS UNSIGNED)),0)+1 FROM " & tabla).Rows(0)(0).ToString
    End Function

    ' Fills a document's line grid and its totals (base, and with VAT from the line's VAT type).
    Private Sub llenar_lineas_doc(ByVal destino As Form, ByVal tabla As String, ByVal col_cod As String, ByVal col_serie As String, ByVal cod As String, ByVal serie As Integer)
        ' The lines are matched on both document code and series; the series goes in as a string.
        Dim t = tabla_sql("SELECT ID, referencia, descripcion_articulo, cantidad, precio_compra_unidad, descuento_linea, tipo_iva, total_linea, comentarios_Articulo FROM " & tabla &
                             " WHERE " & col_cod & " = @cod AND " & col_serie & " = @serie ORDER BY ID", "@cod", cod, "@serie", CStr(serie))
        ' Find searches nested containers too; the target form must have controls named DataGrid4,
        ' total_sin and total_con, or the (0) index throws.
        CType(destino.Controls.Find("DataGrid4", True)(0), DataGridView).DataSource = t
        Dim sin_iva, con_iva As Double
        For Each r As DataRow In t.Rows
            ' Val reads only a dot as the decimal mark, so "12,50" would give 12 without the
            ' Replace and gives 12.5 with it.
            Dim importe As Double = Val(Replace(r("total_linea").ToString, ",", "."))
            sin_iva += importe
            ' A line of 100 with tipo_iva "1" adds 100 * (1 + 10 / 100) = 110; rounding to two
            ' decimals happens once on the sums, not per line.
            con_iva += importe * (1 + iva_de_tipo(r("tipo_iva").ToString) / 100)
        Next
        destino.Controls.Find("total_sin", True)(0).Text = poner_ceros_importes(Math.Round(sin_iva, 2))
        destino.Controls.Find("total_con", True)(0).Text = poner_ceros_importes(Math.Round(con_iva, 2))
    End Sub

    ' VAT percentage of a line's tipo_iva: the position in the line editors' VAT list.
    Function iva_de_tipo(ByVal tipo As String) As Double
        ' Positions must follow the line editors' VAT list, because the stored tipo_iva is that
        ' list's SelectedIndex.
        Dim lista() As String = {"21", "10", "4", "21", "22", "0", "5"}
        ' An empty or non-numeric tipo gives Val 0 and so reads position 0, "21".
        Dim i As Integer = CInt(Val(tipo))
        ' Positions below 0 or from 7 upward give 0 percent instead of throwing.
        If i < 0 Or i >= lista.Length Then Return 0
        Return CDbl(lista(i))
    End Function

    ' ---------- client orders ----------
    ' The list screens read series (0), number (1), the sent/delivery note/invoice flags and look
    ' at nine columns when they pass the selected rows on.
    Sub llenar_pedidos_de_clientes()
        Pedidos_De_clientes.DataGrid4.DataSource = tabla_sql("SELECT serie_pedido AS Serie, numero_pedido AS Pedido, Fecha, cliente AS Cliente, Importe, Enviado, Albaran, Factura, referencia_pedido AS Referencia FROM pedidos_de_clientes ORDER BY ID")
    End Sub

    Function ultpedido_cliente() As String
        Return siguiente_numero("pedidos_de_clientes", "numero_pedido")
    End Function

    ''' <summary>
    ''' Client pickers show "ID nombre apellidos" after the placeholder; the callers below differ
    ''' only in the target combo.
    ''' </summary>
    Sub llenar_clientes_alta_pedido_de_cliente()
        llenar_combo_doc(alta_pedido_De_clientes.cli, "Seleccione Cliente", "SELECT * FROM clientes ORDER BY ID", {"ID", "nombre", "apellidos"})
    End Sub
    Sub llenar_clientes_mod_pedido_de_clientes()
        llenar_combo_doc(modificar_pedido_De_clientes.cli, "Seleccione Cliente", "SELECT * FROM clientes ORDER BY ID", {"ID", "nombre", "apellidos"})
    End Sub
    Sub llenar_clientes_alta_albaran_de_cliente()
        llenar_combo_doc(alta_albaran_de_clientes.cli, "Seleccione Cliente", "SELECT * FROM clientes ORDER BY ID", {"ID", "nombre", "apellidos"})
    End Sub
    Sub llenar_clientes_mod_albaran_de_cliente()
        llenar_combo_doc(modificar_albaran_de_clientes.cli, "Seleccione Cliente", "SELECT * FROM clientes ORDER BY ID", {"ID", "nombre", "apellidos"})
    End Sub
    ''' <summary>
    ''' These pickers take the first two columns by position, with the rows ordered by the first
    ''' column.
    ''' </summary>
    Sub llenar_formas_de_pago_mod_albaran_cliente()
        llenar_combo_doc(modificar_albaran_de_clientes.F_PAGO, "Seleccione Forma de Pago", "SELECT * FROM formas_de_pago ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_locales_mod_albaran_cliente()
        llenar_combo_doc(modificar_albaran_de_clientes.loc, "Seleccione Local", "SELECT * FROM locales ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_divisAS_mod_albaran_cliente()
        llenar_combo_doc(modificar_albaran_de_clientes.div, "Seleccione Divisa", "SELECT * FROM divisas ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_formas_de_pago_Alta_pedido_cliente()
        llenar_combo_doc(alta_pedido_De_clientes.F_PAGO, "Seleccione Forma de Pago", "SELECT * FROM formas_de_pago ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_formas_de_pago_mod_pedido_cliente()
        llenar_combo_doc(modificar_pedido_De_clientes.F_PAGO, "Seleccione Forma de Pago", "SELECT * FROM formas_de_pago ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_formas_de_pago_Alta_albaran_cliente()
        llenar_combo_doc(alta_albaran_de_clientes.F_PAGO, "Seleccione Forma de Pago", "SELECT * FROM formas_de_pago ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_locales_Alta_pedido_cliente()
        llenar_combo_doc(alta_pedido_De_clientes.loc, "Seleccione Local", "SELECT * FROM locales ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_locales_mod_pedido_cliente()
        llenar_combo_doc(modificar_pedido_De_clientes.loc, "Seleccione Local", "SELECT * FROM locales ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_locales_Alta_albaran_cliente()
        llenar_combo_doc(alta_albaran_de_clientes.loc, "Seleccione Local", "SELECT * FROM locales ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_divisAS_alta_pedido_cliente()
        llenar_combo_doc(alta_pedido_De_clientes.div, "Seleccione Divisa", "SELECT * FROM divisas ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_divisAS_mod_pedido_cliente()
        llenar_combo_doc(modificar_pedido_De_clientes.div, "Seleccione Divisa", "SELECT * FROM divisas ORDER BY 1", {"0", "1"})
    End Sub
    Sub llenar_divisAS_alta_albaran_cliente()
        llenar_combo_doc(alta_albaran_de_clientes.div, "Seleccione Divisa", "SELECT * FROM divisas ORDER BY 1", {"0", "1"})
    End Sub

    ''' <summary>
    ''' The same query fills either the new-order or the edit-order window, whichever is passed as
    ''' target.
    ''' </summary>
    Sub llenar_lineas_pedido_de_clientes(ByVal cod As String, ByVal serie As Integer)
        llenar_lineas_doc(alta_pedido_De_clientes, "lineas_pedidos_de_clientes", "codigo_pedido", "serie_pedido", cod, serie)
    End Sub
    Sub llenar_lineas_mod_pedido_de_Clientes(ByVal cod As String, ByVal serie As Integer)
        llenar_lineas_doc(modificar_pedido_De_clientes, "lineas_pedidos_de_clientes", "codigo_pedido", "serie_pedido", cod, serie)
    End Sub

    ' ---------- article of a line editor, by reference (busqu_articulo_*) or description (busqu_art_*_nombre) ----------
    ' Fills description, reference, sale price without VAT, VAT type (the index in the editor's
    ' VAT list) and article code, as the Articulos picker gives them. Nothing changes when no
    ' article matches.
    Private Sub busqu_art_linea(ByVal editor As Form, ByVal columna As String, ByVal valor As String)
        ' When several articles share the reference or description, ORDER BY id with LIMIT 1 takes
        ' the lowest id.
        Dim t = tabla_sql("SELECT id, referencia, descripcion, ps1, iva FROM articulos WHERE " & columna & " = @v ORDER BY id LIMIT 1", "@v", valor)
        If t.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = t.Rows(0)
        editor.Controls.Find("articulo", True)(0).Text = r("descripcion").ToString
        editor.Controls.Find("referencia_articulo", True)(0).Text = r("referencia").ToString
        editor.Controls.Find("precio_unidad", True)(0).Text = poner_ceros_importes(r("ps1").ToString)
        ' The stored iva must be a valid position in the editor's VAT combo, since it becomes
        ' SelectedIndex directly.
        CType(editor.Controls.Find("iva", True)(0), ComboBox).SelectedIndex = CInt(r("iva"))
        editor.Controls.Find("id", True)(0).Text = r("id").ToString
    End Sub

    Sub busqu_articulo_linea_alta_pedido_cliente(ByVal referencia As String)
        busqu_art_linea(linea_de_pedido_de_clientes, "referencia", referencia)
    End Sub
    ''' <summary>
    ''' The code fills the order line editor (linea_de_pedido_de_clientes) by description, whatever
    ''' the name says.
    ''' </summary>
    Sub busqu_art_linea_albaran_cliente_nombre(ByVal nombre As String)
        busqu_art_linea(linea_de_pedido_de_clientes, "descripcion", nombre)
    End Sub
    Sub busqu_articulo_mod_linea_pedido_cliente(ByVal referencia As String)
        busqu_art_linea(modificar_linea_de_pedido_de_Cliente, "referencia", referencia)
    End Sub
    Sub busqu_art_mod_linea_pedido_cliente_nombre(ByVal nombre As String)
        busqu_art_linea(modificar_linea_de_pedido_de_Cliente, "descripcion", nombre)
    End Sub
    Sub busqu_articulo_mod_linea_alta_albaran_cliente(ByVal referencia As String)
        busqu_art_linea(modificar_linea_de_albaran_de_cliente, "referencia", referencia)
    End Sub
    Sub busqu_art_mod_linea_alta_albaran_cliente_nombre(ByVal nombre As String)
        busqu_art_linea(modificar_linea_de_albaran_de_cliente, "descripcion", nombre)
    End Sub
    Sub busqu_articulo_linea_factura_Cliente(ByVal referencia As String)
        busqu_art_linea(Linea_factura_a_cliente, "referencia", referencia)
    End Sub
    ''' <summary>
    ''' The code fills the invoice line editor (Linea_factura_a_cliente) by description, whatever
    ''' the name says.
    ''' </summary>
    Sub busqu_art_linea_pedido_cliente_nombre(ByVal nombre As String)
        busqu_art_linea(Linea_factura_a_cliente, "descripcion", nombre)
    End Sub

    ' ---------- delivery notes ----------
    Sub llenar_albaranes_de_clientes()
        albaranes_De_clientes.DataGrid4.DataSource = tabla_sql("SELECT serie_albaran AS Serie, numero_albaran AS Albaran, pedido AS Pedido, Fecha, cliente AS Cliente, Importe, Enviado, Factura, referencia_pedido AS Referencia FROM albaranes_de_clientes ORDER BY ID")
    End Sub

    Function ult_albaran_cliente() As String
        Return siguiente_numero("albaranes_de_clientes", "numero_albaran")
    End Function

    Sub llenar_lineas_albaran_de_clientes(ByVal cod As String, ByVal serie As Integer)
        llenar_lineas_doc(alta_albaran_de_clientes, "lineas_albaranes_de_clientes", "codigo_albaran", "serie_albaran", cod, serie)
    End Sub
    Sub llenar_lineas_mod_albaran_de_Clientes(ByVal cod As String, ByVal serie As Integer)
        llenar_lineas_doc(modificar_albaran_de_clientes, "lineas_albaranes_de_clientes", "codigo_albaran", "serie_albaran", cod, serie)
    End Sub

    ' ---------- invoices ----------
    Function ult_factura_cliente() As String
        ' The next number is taken from facturas_de_clientes, while closing and editing below work
        ' on the facturas table.
        Return siguiente_numero("facturas_de_clientes", "numero_factura")
    End Function

    Sub cerrar_Factura(ByVal n_factura As String)
        ' Only an invoice still 'Abierta' changes; a number whose invoice is already closed or
        ' annulled updates no row.
        valor_sql("UPDATE facturas SET estado = 'Cerrada' WHERE n_factura = @n AND estado = 'Abierta'", "@n", n_factura)
    End Sub

    ' The open invoice keeps its number and takes what the invoice screen shows.
    Sub Modificar_Factura(ByVal n_factura As String)
        With alta_facturas_A_clientes_tpv
            ' The client is name and surname joined by a space; Trim drops the space when the
            ' surname is empty. Amounts are stored as the screen's text.
            valor_sql("UPDATE facturas SET n_cliente = @c, cliente = @nombre, comedor = @comedor, mesa = @mesa, base_imponible = @base, importe_iva = @iva, importe = @importe WHERE n_factura = @n AND estado = 'Abierta'",
                         "@c", .ID_CLI.Text, "@nombre", Trim(.N_CLI.Text & " " & .APE_CLI.Text), "@comedor", .comedor.Text, "@mesa", .mesa.Text,
                         "@base", .base_i.Text, "@iva", .imp_iva.Text, "@importe", .total.Text, "@n", n_factura)
        End With
    End Sub

    Sub Modificar_Factura_nuevo(ByVal n_factura As String)
        Modificar_Factura(n_factura)
    End Sub

    Sub llenartpv_listfact(ByVal local As Integer)
        ' Only the till code (column 0) is shown; position 0, "Todas las TPV", means no till
        ' filter.
        llenar_combo_doc(list_fact.usuarioslistados, "Todas las TPV", "SELECT * FROM tpv WHERE n_local = @local ORDER BY 1", {"0"}, "@local", CStr(local))
    End Sub

    Sub showgridfact(ByVal local As Integer, ByVal tpv As Integer, ByVal cliente As String, ByVal anuladas As CheckState)
        Dim sql As String = "SELECT ID, n_factura AS Factura, serie AS Serie, fecha AS Fecha, hora AS Hora, cliente AS Cliente, base_imponible AS Base, importe_iva AS IVA, importe AS Importe, estado AS Estado, ticket AS Ticket FROM facturas WHERE fecha BETWEEN @f1 AND @f2"
        ' Zero means no filter for shop and till; the parameters are always passed, only the WHERE
        ' text changes.
        If local <> 0 Then sql &= " AND local = @local"
        If tpv <> 0 Then sql &= " AND tpv = @tpv"
        ' Whether the client filter applies depends on list_fact.vendedor having a choice, while
        ' the compared value comes from the cliente argument.
        If list_fact.vendedor.SelectedIndex > 0 Then sql &= " AND cliente = @cli"
        ' Only Unchecked hides annulled invoices; Checked and Indeterminate both list them.
        If anuladas = CheckState.Unchecked Then sql &= " AND estado <> 'Anulada'"
        ' The boxes' "-" become "/" so they match the stored yyyy/MM/dd text, whose text order is
        ' also date order, and BETWEEN works.
        list_fact.DataGrid4.DataSource = tabla_sql(sql & " ORDER BY ID", "@f1", Replace(list_fact.fechalistados1.Text, "-", "/"), "@f2", Replace(list_fact.fechalistados2.Text, "-", "/"), "@cli", cliente, "@local", CStr(local), "@tpv", CStr(tpv))
    End Sub

    ' ---------- tickets ----------
    ' Dates are stored as text yyyy/MM/dd; the filters' boxes hold yyyy-MM-dd (empty boxes list nothing).
    Private Const sql_tickets As String = "SELECT ID, N_ticket AS Ticket, fecha AS Fecha, hora AS Hora, local AS Local, tpv AS TPV, sesion AS Sesion, nombre_cliente AS Cliente, f_pago AS Forma_Pago, importe_total AS Importe, tipo AS Tipo FROM tickets"

    Sub showgrid4(ByVal local As Integer, ByVal tpv As Integer, ByVal vendedor As Integer, ByVal cliente As String, ByVal anulados As Boolean)
        Dim f = Filtro_busqueda_ALBARANES_TICKETS_de_clientes
        Dim sql As String = sql_tickets & " WHERE fecha BETWEEN @f1 AND @f2"
        If local <> 0 Then sql &= " AND local = @local"
        If tpv <> 0 Then sql &= " AND tpv = @tpv"
        If vendedor <> 0 Then sql &= " AND vendedor = @vendedor"
        ' The client filter is off when cliente is the string "0", not when it is empty.
        If cliente <> "0" Then sql &= " AND cliente = @cliente"
        ' A ticket counts as annulled only when anulado holds '1'.
        If Not anulados Then sql &= " AND anulado <> '1'"
        Tickets_ventas_de_clientes.DataGrid4.DataSource = tabla_sql(sql & " ORDER BY ID", "@f1", Replace(f.fechalistados1.Text, "-", "/"), "@f2", Replace(f.fechalistados2.Text, "-", "/"),
            "@local", CStr(local), "@tpv", CStr(tpv), "@vendedor", CStr(vendedor), "@cliente", cliente)
    End Sub

    Sub showgridbus_list_tick_alba_cliente(ByVal texto As String)
        ' Substring match on the client name; a % or _ typed in texto acts as a wildcard, and
        ' empty text matches every non-null name.
        Tickets_ventas_de_clientes.DataGrid4.DataSource = tabla_sql(sql_tickets & " WHERE nombre_cliente LIKE @t ORDER BY ID", "@t", "%" & texto & "%")
    End Sub

    Sub showgrid4_tick_sesi(ByVal sesion As String)
        Tickets_ventas_de_clientes.DataGrid4.DataSource = tabla_sql(sql_tickets & " WHERE sesion = @s ORDER BY ID", "@s", sesion)
    End Sub

    ' Modtick saved ticket n: the list's rows of that ticket show it as saved, and the footer's totals are summed again.
    Sub refrescar_ticket(ByVal n As String)
        Dim lista = TryCast(Tickets_ventas_de_clientes.DataGrid4.DataSource, DataTable)
        ' Nothing to refresh when the grid is not bound to a DataTable.
        If lista Is Nothing Then Exit Sub
        For Each r As DataRow In tabla_sql(sql_tickets & " WHERE N_ticket = @n", "@n", n).Rows
            ' Both tables come from sql_tickets, so their columns match and copying ItemArray
            ' replaces the whole row; a ticket not already listed is not added.
            For Each fila As DataRow In lista.Select("ID = " & CInt(r("ID")))
                fila.ItemArray = r.ItemArray
            Next
        Next
        ' Totals are recomputed after the rows change so the footer matches them.
        Tickets_ventas_de_clientes.sacar_totales()
    End Sub

    Sub llenartodos_clientes()
        llenar_combo_doc(Filtro_busqueda_ALBARANES_TICKETS_de_clientes.cliente, "Todos los Clientes", "SELECT * FROM clientes ORDER BY ID", {"ID", "nombre", "apellidos"})
    End Sub

    Sub llenartpv_list(ByVal local As Integer)
        llenar_combo_doc(Filtro_busqueda_ALBARANES_TICKETS_de_clientes.usuarioslistados, "Todas las TPV", "SELECT * FROM tpv WHERE n_local = @local ORDER BY 1", {"0"}, "@local", CStr(local))
    End Sub

    ' Position n is till n (Modtick selects the ticket's till by position), up to the highest
    ' till of the tpv table and of the tickets.
    Sub llenartpv_mod()
        ' The larger of the highest till id and the highest till in the tickets sets the list's
        ' length, so every ticket's till has a position: 3 and 5 give items "0" to "5".
        Dim ultima = tabla_sql("SELECT GREATEST((SELECT IFNULL(MAX(id), 0) FROM tpv), (SELECT IFNULL(MAX(CAST(tpv AS UNSIGNED)), 0) FROM tickets))").Rows(0)(0)
        Modtick.tpv.Items.Clear()
        For i As Integer = 0 To CInt(ultima)
            Modtick.tpv.Items.Add(CStr(i))
        Next
    End Sub

    ' ---------- invoice layout design ----------
    Private ReadOnly campos_diseno() As String = {"empre", "cif_empre", "tele_empre", "direcc_empre", "nom_cli", "cif_cli", "TELE_cli", "direcc_CLI", "fecha", "n_fact", "loc", "mesa", "n_comen"}
    Private ReadOnly ajustes_diseno() As String = {"empre", "cif_empre", "telefono_empre", "direcc_empre", "nom_cli", "cif_clie", "telefono_cli", "direcc_cli", "fecha_hora", "n_fact", "loc", "mesa", "n_comen"}

    Sub llenardiseños()
        ' "Ninguno" takes position 0, so design k follows in ID order at position k; only names
        ' are kept in the list, not IDs.
        dise_tarj.disenos.Items.Clear()
        dise_tarj.disenos.Items.Add("Ninguno")
        For Each r As DataRow In tabla_sql("SELECT ID, NOMBRE FROM d_tar ORDER BY ID").Rows
            dise_tarj.disenos.Items.Add(r("NOMBRE").ToString)
        Next
    End Sub

    ' The layout's values come from My.Settings (where dise_tarj keeps them while designing).
    Private Function valores_diseno() As List(Of Object)
        Dim v As New List(Of Object)
        For i As Integer = 0 To campos_diseno.Length - 1
            Dim a = ajustes_diseno(i)
            ' Five values per field, in the same order as columnas_diseno builds its columns:
            ' visibility, font, font size, x, y.
            v.Add(My.Settings("visi_" & a).ToString)
            v.Add(My.Settings("t_fuen_" & a).ToString)
            v.Add(My.Settings("tama_fuen_" & a).ToString)
            ' The name client's position settings are read as nombre_cli_x and Nombre_cli_y; the x
            ' and y values are not converted to strings.
            v.Add(My.Settings(If(a = "nom_cli", "nombre_cli", a) & "_x"))
            v.Add(My.Settings(If(a = "nom_cli", "Nombre_cli", a) & "_y"))
        Next
        Return v
    End Function

    Private Function columnas_diseno() As List(Of String)
        Dim c As New List(Of String)
        For Each e In campos_diseno
            ' Thirteen fields give 65 columns, matched to valores_diseno by index.
            c.AddRange({"VISI_" & e, "T_FUEN_" & e, "TAMA_FUEN_" & e, e & "_X", e & "_Y"})
        Next
        Return c
    End Function

    Sub nuevODISENO()
        Dim cols = columnas_diseno()
        Dim vals = valores_diseno()
        Dim pars As New List(Of Object) From {"@NOMBRE", dise_tarj.N_N_DISE.Text}
        For i As Integer = 0 To cols.Count - 1
            ' Parameters @p0 to @p64 pair each column with the value at the same index, so both
            ' lists must stay in the same order.
            pars.Add("@p" & i) : pars.Add(vals(i))
        Next
        valor_sql("INSERT INTO d_tar (NOMBRE," & String.Join(",", cols) & ") VALUES (@NOMBRE," & String.Join(",", Enumerable.Range(0, cols.Count).Select(Function(i) "@p" & i)) & ")", pars.ToArray)
    End Sub

    Sub guardardiseno(ByVal id As String)
        Dim cols = columnas_diseno()
        Dim vals = valores_diseno()
        Dim pars As New List(Of Object) From {"@id", id}
        For i As Integer = 0 To cols.Count - 1
            pars.Add("@p" & i) : pars.Add(vals(i))
        Next
        ' The same column and value pairing as nuevODISENO, written over the design with the given
        ' ID.
        valor_sql("UPDATE d_tar SET " & String.Join(",", Enumerable.Range(0, cols.Count).Select(Function(i) cols(i) & "=@p" & i)) & " WHERE ID = @id", pars.ToArray)
    End Sub
End Class
