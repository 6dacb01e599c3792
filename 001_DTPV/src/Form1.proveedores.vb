''' <summary>
''' Suppliers: their orders (pedidos) and delivery notes (albaranes). The screens keep codes as
''' zero-padded text ("000012" for a supplier, "0003" for a currency, payment method or store) and
''' these members look a code or a name up and fill the other half.
''' </summary>
Partial Class Form1
    ''' <summary>
    ''' The supplier order list window is built in code once and reused; it is rebuilt only after it
    ''' has been closed and disposed.
    ''' </summary>
    Private lista_pedidos_prove As Form
    ''' <summary>
    ''' Stays Nothing until the list window is first opened, and llenar_pedidos_A_PROVEEDORES does
    ''' nothing while it is.
    ''' </summary>
    Private grid_pedidos_prove As DataGridView

    ''' <summary>
    ''' Both items are created here with their click handlers and added to the suppliers menu.
    ''' </summary>
    Private Sub menu_proveedores()
        Dim pedidos As New ToolStripMenuItem("Pedidos a proveedores")
        AddHandler pedidos.Click, AddressOf abrir_pedidos_a_proveedores
        Dim albaranes As New ToolStripMenuItem("Albaranes de proveedores")
        AddHandler albaranes.Click, AddressOf abrir_albaranes_a_proveedores
        ProveedoresMenu.DropDownItems.Add(pedidos)
        ProveedoresMenu.DropDownItems.Add(albaranes)
    End Sub

    Private Sub abrir_albaranes_a_proveedores(sender As Object, e As EventArgs)
        ' The grid is reloaded on each opening so new delivery notes appear.
        llenar_albaranes_A_PROVEEDORES()
        Albaranes_a_proveedores.Show()
    End Sub

    ''' <summary>
    ''' The list of supplier orders that llenar_pedidos_A_PROVEEDORES fills; "Nuevo pedido" opens
    ''' the order screen with the next number, today's date and its lists filled.
    ''' </summary>
    Private Sub abrir_pedidos_a_proveedores(sender As Object, e As EventArgs)
        ' A closed Form is disposed and cannot be shown again, so a new window, grid and button
        ' are created.
        If lista_pedidos_prove Is Nothing OrElse lista_pedidos_prove.IsDisposed Then
            lista_pedidos_prove = New Form With {.Text = "Pedidos a Proveedores", .Width = 800, .Height = 450}
            ' Named like the controls of the other list windows (DataGrid4, Button1).
            grid_pedidos_prove = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .Name = "DataGrid4"}
            Dim nuevo As New Button With {.Text = "Nuevo pedido", .Dock = DockStyle.Bottom, .Name = "Button1"}
            AddHandler nuevo.Click, AddressOf nuevo_pedido_a_proveedores
            lista_pedidos_prove.Controls.Add(grid_pedidos_prove)
            lista_pedidos_prove.Controls.Add(nuevo)
        End If
        ' The grid is reloaded on each opening, whether the window is new or reused.
        llenar_pedidos_A_PROVEEDORES()
        lista_pedidos_prove.Show()
    End Sub

    Private Sub nuevo_pedido_a_proveedores(sender As Object, e As EventArgs)
        With alta_pedido_a_proveedores
            ' The new order number is above both the stored orders and any lines already saved
            ' under a number.
            .cod_pedido.Text = siguiente_numero("pedidos_a_proveedores", "lineas_pedidos_a_proveedores", "codigo_pedido")
            ' Both date fields start at today's date, written as yyyy-MM-dd.
            .fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
            .fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")
            ' Each list starts with a prompt entry that is shown until a real entry is chosen.
            llenar_combo(.prove, "SELECT nombre FROM proveedores ORDER BY nombre", "Seleccione Proveedor")
            llenar_combo(.div, "SELECT descripcion FROM divisas ORDER BY descripcion", "Seleccione Divisa")
            llenar_combo(.F_PAGO, "SELECT descripcion FROM formas_de_pago ORDER BY descripcion", "Seleccione Forma de Pago")
            llenar_combo(.loc, "SELECT descripcion FROM locales ORDER BY descripcion", "Seleccione Local")
            ' The codes are reset to zeros with the same widths buscar_prove pads to: six digits
            ' for the supplier, four for the others.
            .cod_prove.Text = "000000" : .COD_DIV.Text = "0000" : .COD_F_PAGO.Text = "0000" : .cod_loc.Text = "0000"
            ' Lines of the new number are shown, along with their totals, before the dialog opens.
            llenar_lineas_pedido_A_PROVEEDORES(.cod_pedido.Text)
            ' ShowDialog blocks until the order screen closes.
            .ShowDialog()
        End With
    End Sub

    Sub llenar_pedidos_A_PROVEEDORES()
        ' The list window has not been built yet, so there is no grid to fill.
        If grid_pedidos_prove Is Nothing Then Exit Sub
        grid_pedidos_prove.DataSource = tabla_sql("SELECT id, proveedor, Fecha, Fecha_recepcion, referencia_pedido, Importe, Recibido, Albaran, Factura FROM pedidos_a_proveedores ORDER BY id")
    End Sub

    Sub llenar_albaranes_A_PROVEEDORES()
        ' Unlike the order list, this grid belongs to a designed window that is always available.
        Albaranes_a_proveedores.DataGrid4.DataSource = tabla_sql("SELECT id, proveedor, Fecha, referencia_pedido, Importe, Enviado, Factura FROM albaranes_a_proveedores ORDER BY id")
    End Sub

    ''' <summary>
    ''' Next delivery-note number: one above the highest note and the highest number that lines
    ''' were stored under, so lines left by a window closed without saving join no new note.
    ''' </summary>
    Function ultalbaran() As String
        Return siguiente_numero("albaranes_a_proveedores", "lineas_albaranes_a_proveedores", "codigo_albaran")
    End Function

    Private Function siguiente_numero(tabla As String, tabla_lineas As String, col_lineas As String) As String
        ' One above the larger of the highest header id and the highest number used in the lines,
        ' or 1 when both are empty. With notes up to 10 and lines saved under 12, the next number
        ' is 13. Table and column names are joined into the SQL text, so callers pass fixed names.
        Return CStr(tabla_sql("SELECT GREATEST(IFNULL((SELECT MAX(id) FROM " & tabla & "),0), IFNULL((SELECT MAX(" & col_lineas & ") FROM " & tabla_lineas & "),0)) + 1").Rows(0)(0))
    End Function

    ' ---- lines: grid, totals without and with VAT ----
    Sub llenar_lineas_pedido_A_PROVEEDORES(ByVal pedido As String)
        ' Order lines are shown on the new-order screen together with their two totals.
        lineas_prove("lineas_pedidos_a_proveedores", "codigo_pedido", pedido, alta_pedido_a_proveedores.DataGrid4, alta_pedido_a_proveedores.total_sin, alta_pedido_a_proveedores.total_con)
    End Sub

    ''' <summary>
    ''' No screen modifies a stored supplier order; the line dialogs name
    ''' "Modificar" as their caller and the order screen's grid is the one showing the order.
    ''' </summary>
    Sub llenar_lineas_mod_pedido_A_PROVEEDORES(ByVal pedido As String)
        llenar_lineas_pedido_A_PROVEEDORES(pedido)
    End Sub

    Sub llenar_lineas_albaran_A_PROVEEDORES(ByVal albaran As String)
        ' Delivery-note lines shown on the new-note screen.
        lineas_prove("lineas_albaranes_a_proveedores", "codigo_albaran", albaran, alta_albaran_a_proveedores.DataGrid4, alta_albaran_a_proveedores.total_sin, alta_albaran_a_proveedores.total_con)
    End Sub

    Sub llenar_lineas_mod_albaran_A_PROVEEDORES(ByVal albaran As String)
        ' The same lines shown on the modify screen, with its own grid and totals.
        lineas_prove("lineas_albaranes_a_proveedores", "codigo_albaran", albaran, Modificar_Albaran_a_Proveedores.DataGrid4, Modificar_Albaran_a_Proveedores.total_sin, Modificar_Albaran_a_Proveedores.total_con)
    End Sub

    ''' <summary>
    ''' tipo_iva is a position in the line screens' VAT list, so the rate is read from that list.
    ''' </summary>
    Private Sub lineas_prove(tabla As String, col As String, numero As String, grid As DataGridView, total_sin As TextBox, total_con As TextBox)
        ' The selected lines of one order or note, in ID order; the same table fills the grid and
        ' gives the totals.
        Dim t = tabla_sql("SELECT ID, descripcion_articulo, referencia, cantidad, precio_compra_unidad, descuento_linea, tipo_iva, total_linea, comentarios_Articulo FROM " & tabla & " WHERE " & col & " = @n ORDER BY ID", "@n", numero)
        Dim sin, con As Double
        For Each r As DataRow In t.Rows
            ' The rate is the entry at position tipo_iva in the order line screen's VAT list, so
            ' that list must already be filled and hold that position, or the conversion or lookup
            ' throws.
            Dim tasa As Double = CDbl(Linea_de_Pedido_a_Proveedores.iva.Items(CInt(r("tipo_iva"))))
            sin += CDbl(r("total_linea"))
            ' The VAT-inclusive total adds each line's own rate: a line of 100 at 21 adds 100 to
            ' the first total and 121 to the second.
            con += CDbl(r("total_linea")) * (1 + tasa / 100)
        Next
        grid.DataSource = t
        ' Totals are summed from the unrounded line amounts and rounded to two decimals only
        ' before poner_ceros_importes formats them.
        total_sin.Text = poner_ceros_importes(Math.Round(sin, 2).ToString())
        total_con.Text = poner_ceros_importes(Math.Round(con, 2).ToString())
    End Sub

    ' ---- lists of the delivery-note screens ----
    Sub llenar_proveedores_alta_albaran_a_prove()
        ' The new-note screen also resets its supplier code; the modify variants below leave their
        ' code boxes as they are.
        llenar_combo(alta_albaran_a_proveedores.prove, "SELECT nombre FROM proveedores ORDER BY nombre", "Seleccione Proveedor")
        alta_albaran_a_proveedores.cod_prove.Text = "000000"
    End Sub

    Sub llenar_proveedores_mod_albaran_a_prove()
        llenar_combo(Modificar_Albaran_a_Proveedores.prove, "SELECT nombre FROM proveedores ORDER BY nombre", "Seleccione Proveedor")
    End Sub

    Sub llenar_formas_de_pago_Alta_albaran_prove()
        llenar_combo(alta_albaran_a_proveedores.F_PAGO, "SELECT descripcion FROM formas_de_pago ORDER BY descripcion", "Seleccione Forma de Pago")
        alta_albaran_a_proveedores.COD_F_PAGO.Text = "0000"
    End Sub

    Sub llenar_formas_de_pago_mod_albaran_prove()
        llenar_combo(Modificar_Albaran_a_Proveedores.F_PAGO, "SELECT descripcion FROM formas_de_pago ORDER BY descripcion", "Seleccione Forma de Pago")
    End Sub

    Sub llenar_locales_Alta_albaran_prove()
        llenar_combo(alta_albaran_a_proveedores.loc, "SELECT descripcion FROM locales ORDER BY descripcion", "Seleccione Local")
        alta_albaran_a_proveedores.cod_loc.Text = "0000"
    End Sub

    Sub llenar_locales_mod_albaran_prove()
        llenar_combo(Modificar_Albaran_a_Proveedores.loc, "SELECT descripcion FROM locales ORDER BY descripcion", "Seleccione Local")
    End Sub

    Sub llenar_divisAS_alta_albaran_prove()
        llenar_combo(alta_albaran_a_proveedores.div, "SELECT descripcion FROM divisas ORDER BY descripcion", "Seleccione Divisa")
        alta_albaran_a_proveedores.COD_DIV.Text = "0000"
    End Sub

    Sub llenar_divisAS_mod_albaran_prove()
        llenar_combo(Modificar_Albaran_a_Proveedores.div, "SELECT descripcion FROM divisas ORDER BY descripcion", "Seleccione Divisa")
    End Sub

    Sub llenar_articulos_alta_linea_albaran_prove()
        llenar_combo(linea_de_Albaran_a_proveedores.articulo, "SELECT descripcion FROM articulos ORDER BY descripcion", "Seleccione Articulo")
        linea_de_Albaran_a_proveedores.articulo.Text = "" ' no article picked yet: the line's empty check refuses it
    End Sub

    Sub llenar_articulos_alta_linea_pedido_prove()
        llenar_combo(Linea_de_Pedido_a_Proveedores.articulo, "SELECT descripcion FROM articulos ORDER BY descripcion", "Seleccione Articulo")
        ' No article is chosen yet, so the line's empty check refuses to save it.
        Linea_de_Pedido_a_Proveedores.articulo.Text = ""
    End Sub

    ' ---- look-ups: a code or a name in, both halves out ----
    Sub busqu_provee_alta_pedido_prove(ByVal codigo As String)
        ' buscar_prove matches either the id or the name, so the code variant and the name variant
        ' pass the same arguments.
        With alta_pedido_a_proveedores : buscar_prove("proveedores", "nombre", codigo, .cod_prove, 6, .prove, Nothing) : End With
    End Sub

    Sub busqu_pedido_prove_provee_nombre(ByVal nombre As String)
        With alta_pedido_a_proveedores : buscar_prove("proveedores", "nombre", nombre, .cod_prove, 6, .prove, Nothing) : End With
    End Sub

    Sub busqu_div_pedido_prove(ByVal codigo As String)
        ' Currency look-ups also fill the currency symbol label.
        With alta_pedido_a_proveedores : buscar_prove("divisas", "descripcion", codigo, .COD_DIV, 4, .div, .simbolo_divisa) : End With
    End Sub

    Sub busqu_div_pedido_prove_nombre(ByVal nombre As String)
        With alta_pedido_a_proveedores : buscar_prove("divisas", "descripcion", nombre, .COD_DIV, 4, .div, .simbolo_divisa) : End With
    End Sub

    Sub busqu_f_p_pedido_provee(ByVal codigo As String)
        With alta_pedido_a_proveedores : buscar_prove("formas_de_pago", "descripcion", codigo, .COD_F_PAGO, 4, .F_PAGO, Nothing) : End With
    End Sub

    Sub busqu_f_p_pedido_provee_nombre(ByVal nombre As String)
        With alta_pedido_a_proveedores : buscar_prove("formas_de_pago", "descripcion", nombre, .COD_F_PAGO, 4, .F_PAGO, Nothing) : End With
    End Sub

    Sub busqu_local_pedido_prove(ByVal codigo As String)
        With alta_pedido_a_proveedores : buscar_prove("locales", "descripcion", codigo, .cod_loc, 4, .loc, Nothing) : End With
    End Sub

    Sub busqu_loc_pedido_prove_nombre(ByVal nombre As String)
        With alta_pedido_a_proveedores : buscar_prove("locales", "descripcion", nombre, .cod_loc, 4, .loc, Nothing) : End With
    End Sub

    ''' <summary>
    ''' The delivery-note screens call these with the code typed or with the name chosen
    ''' (busqu_div_albaran_prove takes both), and the screen shown decides which one is filled.
    ''' </summary>
    Private Function albaran_prove(nombre As String) As Control
        ' The modify screen is used while it is visible, and the new-note screen otherwise.
        ' Find(...)(0) throws if the control is missing, and the control returned must be of the
        ' type that buscar_prove expects in that argument.
        Dim f As Form = alta_albaran_a_proveedores
        If Modificar_Albaran_a_Proveedores.Visible Then f = Modificar_Albaran_a_Proveedores
        Return f.Controls.Find(nombre, True)(0)
    End Function

    Sub busqu_provee_alta_albaran_prove(ByVal codigo As String)
        buscar_prove("proveedores", "nombre", codigo, albaran_prove("cod_prove"), 6, albaran_prove("prove"), Nothing)
    End Sub

    Sub busqu_albaran_prove_provee_nombre(ByVal nombre As String)
        buscar_prove("proveedores", "nombre", nombre, albaran_prove("cod_prove"), 6, albaran_prove("prove"), Nothing)
    End Sub

    Sub busqu_div_albaran_prove(ByVal codigo_o_nombre As String)
        ' One method serves both the typed code and the chosen name, since the look-up matches
        ' either.
        buscar_prove("divisas", "descripcion", codigo_o_nombre, albaran_prove("COD_DIV"), 4, albaran_prove("div"), albaran_prove("simbolo_divisa"))
    End Sub

    Sub busqu_f_p_albaran_provee(ByVal codigo As String)
        buscar_prove("formas_de_pago", "descripcion", codigo, albaran_prove("COD_F_PAGO"), 4, albaran_prove("F_PAGO"), Nothing)
    End Sub

    Sub busqu_f_p_albaran_provee_nombre(ByVal nombre As String)
        buscar_prove("formas_de_pago", "descripcion", nombre, albaran_prove("COD_F_PAGO"), 4, albaran_prove("F_PAGO"), Nothing)
    End Sub

    Sub busqu_local_albaran_prove(ByVal codigo As String)
        buscar_prove("locales", "descripcion", codigo, albaran_prove("cod_loc"), 4, albaran_prove("loc"), Nothing)
    End Sub

    Sub busqu_loc_albaran_prove_nombre(ByVal nombre As String)
        buscar_prove("locales", "descripcion", nombre, albaran_prove("cod_loc"), 4, albaran_prove("loc"), Nothing)
    End Sub

    ' ---- articles of a line: by reference (button) or by description (list) ----
    Sub busqu_articulo_linea_pedido_provee(ByVal referencia As String)
        ' The reference variant and the name variant differ only in the column searched; both fill
        ' the same line screen's boxes.
        With Linea_de_Pedido_a_Proveedores : buscar_art_prove("referencia", referencia, .articulo, .referencia_articulo, .precio_unidad, .iva, .id) : End With
    End Sub

    Sub busqu_art_linea_pedido_prove_nombre(ByVal nombre As String)
        With Linea_de_Pedido_a_Proveedores : buscar_art_prove("descripcion", nombre, .articulo, .referencia_articulo, .precio_unidad, .iva, .id) : End With
    End Sub

    Sub busqu_articulo_mod_linea_pedido_provee(ByVal referencia As String)
        With modificar_linea_de_pedido_a_proveedores : buscar_art_prove("referencia", referencia, .articulo, .referencia_articulo, .precio_unidad, .iva, .id) : End With
    End Sub

    Sub busqu_art_mod_linea_pedido_prove_nombre(ByVal nombre As String)
        With modificar_linea_de_pedido_a_proveedores : buscar_art_prove("descripcion", nombre, .articulo, .referencia_articulo, .precio_unidad, .iva, .id) : End With
    End Sub

    Sub busqu_articulo_linea_albaran_provee(ByVal referencia As String)
        With linea_de_Albaran_a_proveedores : buscar_art_prove("referencia", referencia, .articulo, .referencia_articulo, .precio_unidad, .iva, .id) : End With
    End Sub

    Sub busqu_art_linea_albaran_prove_nombre(ByVal nombre As String)
        With linea_de_Albaran_a_proveedores : buscar_art_prove("descripcion", nombre, .articulo, .referencia_articulo, .precio_unidad, .iva, .id) : End With
    End Sub

    ' ---- helpers ----
    Private Sub llenar_combo(combo As ComboBox, sql As String, primero As String)
        ' Only the first column of each row is listed, after a prompt entry; the list's text is
        ' left showing the prompt.
        combo.Items.Clear()
        combo.Items.Add(primero)
        For Each r As DataRow In tabla_sql(sql).Rows
            combo.Items.Add(Convert.ToString(r(0)))
        Next
        combo.Text = primero
    End Sub

    ''' <summary>
    ''' Finds a row by id or by name; the code box gets the id padded to its digits, the list its
    ''' name (and the currency label its symbol).
    ''' </summary>
    Private Sub buscar_prove(tabla As String, col_nombre As String, valor As String, codigo As TextBox, digitos As Integer, combo As ComboBox, simbolo As Label)
        ' A row is taken when its id or its name equals the value, and only the first match is
        ' used. When nothing matches, the code, list and symbol are left unchanged.
        Dim t = tabla_sql("SELECT * FROM " & tabla & " WHERE id = @n OR " & col_nombre & " = @n LIMIT 1", "@n", valor)
        If t.Rows.Count = 0 Then Exit Sub
        Dim r = t.Rows(0)
        ' Only currency look-ups pass a label, and the row must have a simbolo column.
        If simbolo IsNot Nothing Then simbolo.Text = Convert.ToString(r("simbolo"))
        ' The id is left-padded to the code width: id 12 with six digits gives "000012".
        codigo.Text = CStr(r("id")).PadLeft(digitos, "0"c)
        combo.Text = Convert.ToString(r(col_nombre))
    End Sub

    Private Sub buscar_art_prove(col As String, valor As String, articulo As ComboBox, referencia As TextBox, precio As TextBox, iva As ComboBox, id As Label)
        ' The column is fixed by the callers (referencia or descripcion), and only the first
        ' matching article is used; with no match the line screen is left unchanged.
        Dim t = tabla_sql("SELECT id, referencia, descripcion, pcp, iva FROM articulos WHERE " & col & " = @n LIMIT 1", "@n", valor)
        If t.Rows.Count = 0 Then Exit Sub
        Dim r = t.Rows(0)
        id.Text = CStr(r("id"))
        referencia.Text = Convert.ToString(r("referencia"))
        ' The article's purchase price is shown through poner_ceros_importes.
        precio.Text = poner_ceros_importes(Convert.ToString(r("pcp")))
        ' The article's iva is a position in the line screen's VAT list, so it is applied as the
        ' selected index.
        iva.SelectedIndex = CInt(Val(Convert.ToString(r("iva"))))
        ' The description is written last, after the id, reference, price and tax type are filled.
        articulo.Text = Convert.ToString(r("descripcion"))
    End Sub
End Class
