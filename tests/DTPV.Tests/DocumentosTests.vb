Imports D_TPV

''' <summary>
''' Client orders, delivery notes, invoices (list and layout design) and tickets.
''' </summary>
Public Class DocumentosTests
    Implements IDisposable

    ' A modal window that a test opens outside Modal (where none is expected) is closed by this
    ' guard, so the test cannot hang, and the test fails in Dispose.
    Private Shared activos As Integer
    Private ReadOnly guardia As New Timer With {.Interval = 300}
    Private ReadOnly inesperados As New List(Of String)

    Public Sub New()
        AddHandler guardia.Tick, Sub()
                                     If activos > 0 Then Exit Sub
                                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         If f.GetType().Name = "MessageBoxForm" OrElse (f.Modal AndAlso f.Visible) Then
                                             inesperados.Add(f.Text)
                                             If f.GetType().Name = "MessageBoxForm" Then f.Close() Else f.Hide()
                                         End If
                                     Next
                                 End Sub
        guardia.Start()
    End Sub

    ' The dialogs these tests open modally are disposed after each test: left to the finalizer at
    ' the end of the run, Mono lays them out again after GDI+ is gone and the run aborts.
    Public Sub Dispose() Implements IDisposable.Dispose
        guardia.Stop()
        guardia.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f IsNot Forms.Form1 Then f.Dispose()
        Next
        For Each f As Form In {Forms.linea_de_pedido_de_clientes, Forms.modificar_linea_de_pedido_de_Cliente, Forms.modificar_linea_de_albaran_de_cliente,
                                Forms.alta_facturas_A_clientes_tpv, Forms.Modtick, Forms.Filtro_busqueda_ALBARANES_TICKETS_de_clientes, Forms.ultitick, Forms.modificar_albaran_de_clientes}
            f.Dispose()
        Next
        Assert.True(inesperados.Count = 0, "Ventana modal inesperada: " & String.Join(", ", inesperados))
    End Sub

    Private Sub Ejecutar(bd As String, sql As String)
        Using con As New MySql.Data.MySqlClient.MySqlConnection(Cadena(bd))
            con.Open()
            Call New MySql.Data.MySqlClient.MySqlCommand(sql, con).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Runs accion while a UI timer answers the modal windows it opens: a message box is answered
    ''' Yes when it has that button and si is set, else closed (its text is kept in the returned
    ''' list); any other modal form is handed once to enDialogo (run later through BeginInvoke,
    ''' so the timer keeps answering the boxes its clicks raise), or closed when there is none.
    ''' So that no test can hang, an exception raised in enDialogo, or 30 seconds gone, closes
    ''' every modal window, and the test fails once accion returns.
    ''' </summary>
    Private Shared Function Modal(accion As Action, Optional enDialogo As Action(Of Form) = Nothing, Optional si As Boolean = False) As List(Of String)
        Dim textos As New List(Of String)
        Dim vistos As New HashSet(Of Form)
        Dim fallo As Exception = Nothing
        Dim limite = Now.AddSeconds(30)
        Dim leidos As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 150}
        Dim atender As EventHandler = Sub()
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If f.GetType().Name = "MessageBoxForm" Then
                    If leidos.Add(f) Then textos.Add(String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                        .Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) Convert.ToString(c.GetValue(f)))))
                    Dim boton = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                    If si AndAlso boton IsNot Nothing AndAlso fallo Is Nothing Then boton.PerformClick() Else f.Close()
                ElseIf f.Modal AndAlso f.Visible Then
                    If fallo IsNot Nothing OrElse Now > limite OrElse enDialogo Is Nothing Then
                        f.Hide()
                    ElseIf vistos.Add(f) Then
                        f.BeginInvoke(Sub()
                                          Try
                                              enDialogo(f)
                                          Catch ex As Exception
                                              fallo = ex
                                          End Try
                                      End Sub)
                    End If
                End If
            Next
        End Sub
        ' Also on Idle, so a box is answered as soon as it shows.
        AddHandler t.Tick, atender
        AddHandler Application.Idle, atender
        t.Start()
        activos += 1
        Try
            accion()
        Finally
            activos -= 1
            RemoveHandler Application.Idle, atender
            t.Stop()
            t.Dispose()
        End Try
        If fallo IsNot Nothing Then Throw New Exception("Fallo dentro de un dialogo: " & fallo.Message, fallo)
        Assert.True(Now <= limite, "Un dialogo no se cerro en 30 s")
        Return textos
    End Function

    ' Mono leaves a window disabled after a modal dialog it opened has been hidden; a user's click
    ' reaches it again, so the test re-enables it before clicking.
    Private Shared Sub Pulsar(b As Button)
        b.FindForm().Show()
        b.FindForm().Enabled = True
        b.PerformClick()
    End Sub

    <Fact>
    Public Sub Alta_de_pedido_guarda_cabecera_con_total_con_iva_y_descuento()
        Dim bd = NuevaBD("pedido")
        ' Two lines of order 1 series 0: 2 x 10,00 with 10% discount at VAT type 1 (10%),
        ' and 1 x 5,00 at VAT type 0 (21%).
        Ejecutar(bd, "INSERT INTO lineas_pedidos_de_clientes (codigo_pedido, serie_pedido, referencia, descripcion_articulo, tipo_iva, cantidad, precio_compra_unidad, descuento_linea, total_linea) VALUES " &
                     "('1','0','R1','Tornillo','1','2,00','10,00','10,00','18,00'), ('1','0','R2','Tuerca','0','1,00','5,00','0,00','5,00')")
        Dim f1 = Forms.Form1
        Dim a = Forms.alta_pedido_De_clientes
        f1.llenar_clientes_alta_pedido_de_cliente()
        a.fechalistados1.Text = "2024-05-02" : a.fechalistados2.Text = "2024-05-03"
        a.cod_pedido.Text = f1.ultpedido_cliente()
        Assert.Equal("1", a.cod_pedido.Text)
        f1.llenar_lineas_pedido_de_clientes(a.cod_pedido.Text, a.serie.SelectedIndex)
        Assert.Equal(2, a.DataGrid4.RowCount)
        Assert.Equal("23,00", a.total_sin.Text)
        Assert.Equal("25,85", a.total_con.Text)
        a.cli.SelectedIndex = 2
        a.referencia_del_pedido.Text = "REF-7"
        a.Show()
        a.Button4.PerformClick()
        Dim t = Consulta(bd, "SELECT numero_pedido, serie_pedido, codigo_cliente, cliente, referencia_pedido, Importe, Enviado FROM pedidos_de_clientes")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("2", t.Rows(0)("codigo_cliente"))
        Assert.Equal("Luis Gil", t.Rows(0)("cliente"))
        Assert.Equal("REF-7", t.Rows(0)("referencia_pedido"))
        Assert.Equal(a.total_con.Text, t.Rows(0)("Importe"))
        Assert.Equal("2", f1.ultpedido_cliente())
        ' The order list shows it, series first and number second, as Pedidos_De_clientes reads.
        Assert.Equal(1, Forms.Pedidos_De_clientes.DataGrid4.RowCount)
        Assert.Equal("1", Forms.Pedidos_De_clientes.DataGrid4.Rows(0).Cells(1).Value.ToString)
    End Sub

    <Fact>
    Public Sub Modificar_pedido_carga_la_cabecera_y_guarda_los_cambios()
        Dim bd = NuevaBD("modped")
        Ejecutar(bd, "INSERT INTO pedidos_de_clientes (numero_pedido, serie_pedido, codigo_cliente, cliente, referencia_pedido, Fecha, fecha_Envio) VALUES ('4','1','1','Ana Ruiz','X','2024-01-10','2024-01-12')")
        Ejecutar(bd, "INSERT INTO lineas_pedidos_de_clientes (codigo_pedido, serie_pedido, tipo_iva, total_linea) VALUES ('4','1','0','100,00')")
        ' The order list's row, clicked, then Modificar: the editor loads the order's header.
        Dim p = Forms.Pedidos_De_clientes
        p.Show()
        Forms.Form1.llenar_pedidos_de_clientes()
        Clic_fila(p.DataGrid4, 0)
        Dim m = Forms.modificar_pedido_De_clientes
        Modal(Sub() Pulsar(p.Button2),
              Sub(f)
                  Esperar(m.Timer1)
                  Assert.Equal("2024-01-10", m.fechalistados1.Text)
                  Assert.Equal(1, m.cli.SelectedIndex)
                  Assert.Equal("100,00", m.total_sin.Text)
                  m.cli.SelectedIndex = 2
                  m.Button4.PerformClick()
              End Sub)
        Dim t = Consulta(bd, "SELECT cliente, Importe FROM pedidos_de_clientes WHERE numero_pedido='4' AND serie_pedido='1'")
        Assert.Equal("Luis Gil", t.Rows(0)("cliente"))
        Assert.Equal("121,00", t.Rows(0)("Importe"))
    End Sub

    <Fact>
    Public Sub Pedido_facturado_no_se_abre_para_modificar_desde_el_menu()
        Dim bd = NuevaBD("pedfact")
        Ejecutar(bd, "INSERT INTO pedidos_de_clientes (numero_pedido, serie_pedido, codigo_cliente, cliente, Fecha, Enviado, Albaran, Factura) VALUES ('6','0','1','Ana Ruiz','2024-01-10','Si','Si','Si')")
        Dim p = Forms.Pedidos_De_clientes
        p.Show()
        Forms.Form1.llenar_pedidos_de_clientes()
        Clic_fila(p.DataGrid4, 0)
        Dim abierto = False
        Dim avisos = Modal(Sub() p.ToolStripMenuItem2.PerformClick(), Sub(f)
                                                                              abierto = True
                                                                              f.Hide()
                                                                          End Sub)
        Assert.Contains(avisos, Function(x) x.Contains("tiene una Factura creada"))
        Assert.False(abierto)
    End Sub

    <Fact>
    Public Sub Tickets_de_clientes_se_listan_filtran_y_se_editan()
        Dim bd = NuevaBD("tickets")
        Ejecutar(bd, "INSERT INTO tickets (nombre_cliente, N_ticket, local, tpv, sesion, vendedor, cliente, f_pago, fecha, hora, importe_total, tipo) VALUES " &
                     "('Ana Ruiz','101','0','0','7','0','1','Metalico','2024/03/01','10:00:00','12,50','Venta'), ('Luis Gil','102','0','2','8','0','2','Tarjeta','2024/03/01','11:00:00','30,00','Venta'), ('Luis Gil','103','0','0','8','0','2','Metalico','2024/04/01','12:00:00','5,00','Venta')")
        Ejecutar(bd, "INSERT INTO l_tickets (n_ticket, cod_art, desc_art, num_art, Precio_CIVA, total_importe) VALUES ('102','5','Pan','2','15,00','30,00')")
        Dim t = Forms.Tickets_ventas_de_clientes
        t.Show()
        Assert.Equal(3, t.DataGrid4.RowCount)
        ' The search box filters by client name.
        t.que.Text = "Ana"
        Assert.Equal(1, t.DataGrid4.RowCount)
        ' The search filter: March 2024, client 2 (Luis Gil).
        Dim fb = Forms.Filtro_busqueda_ALBARANES_TICKETS_de_clientes
        Modal(Sub() Pulsar(t.Button5),
              Sub(f)
                  fb.fechalistados1.Text = "2024-03-01" : fb.fechalistados2.Text = "2024-03-31"
                  fb.cliente.SelectedIndex = 2
                  fb.Button1.PerformClick()
              End Sub)
        Assert.Equal(1, t.DataGrid4.RowCount)
        Assert.Equal("102", t.DataGrid4.Rows(0).Cells(1).Value.ToString)
        ' Clicking the ticket opens Modtick with it (its till 2 shown, with no till in the tpv table); an amount that is not a number is refused,
        ' then the client and the amount are changed.
        Dim m = Forms.Modtick
        Dim avisos = Modal(Sub()
                               t.Enabled = True
                               GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t.DataGrid4, {New DataGridViewCellEventArgs(1, 0)})
                           End Sub,
                           Sub(f)
                               Assert.Equal("102", m.nticket.Text)
                               Assert.Equal(1, m.DataGrid1.RowCount)
                               Assert.Equal("2", m.tpv.Text)
                               m.imp_tot.Text = "veinte"
                               m.Button1.PerformClick()
                               m.cliente.SelectedIndex = 1 : m.imp_tot.Text = "28,00"
                               m.Button1.PerformClick()
                           End Sub)
        Assert.Contains(avisos, Function(x) x.Contains("importe valido"))
        Dim r = Consulta(bd, "SELECT cliente, nombre_cliente, importe_total, f_pago, fecha, tpv FROM tickets WHERE N_ticket='102'")
        Assert.Equal("2", r.Rows(0)("tpv"))
        Assert.Equal("1", r.Rows(0)("cliente"))
        Assert.Equal("Ana Ruiz", r.Rows(0)("nombre_cliente"))
        Assert.Equal("28,00", r.Rows(0)("importe_total"))
        Assert.Equal("2024/03/01", r.Rows(0)("fecha"))
        ' The list shows the saved ticket.
        Assert.Equal({"Ana Ruiz", "28,00"}, {CStr(t.DataGrid4.Rows(0).Cells("Cliente").Value), CStr(t.DataGrid4.Rows(0).Cells("Importe").Value)})
        ' Shop 5 with its till 3 (the second entry of each list): the filter lists that till's tickets.
        Ejecutar(bd, "INSERT INTO locales (id, descripcion) VALUES (5, 'Playa'); INSERT INTO tpv (id, n_local, descripcion) VALUES (3, '5', 'Caja playa'); " &
                     "INSERT INTO tickets (nombre_cliente, N_ticket, local, tpv, sesion, vendedor, cliente, f_pago, fecha, hora, importe_entregado_fp1, importe_total, tipo) VALUES " &
                     "('Bar Playa','104','5','3','9','0','0','Contado','2024/03/02','09:00:00','4,00','4,00','Venta'), ('Luis Gil','105','5','3','9','0','2','Contado','2024/03/02','09:30:00','3,00','3,00','Venta')")
        Modal(Sub() Pulsar(t.Button5),
              Sub(f)
                  fb.cliente.SelectedIndex = 0
                  fb.ComboBox1.SelectedIndex = 2 : fb.usuarioslistados.SelectedIndex = 1
                  fb.Button1.PerformClick()
              End Sub)
        Assert.Equal({"104", "105"}, t.DataGrid4.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells(1).Value)))
        Dim editar = Sub(fila As Integer, cambio As Action)
                         Modal(Sub()
                                   t.Enabled = True
                                   GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t.DataGrid4, {New DataGridViewCellEventArgs(1, fila)})
                               End Sub,
                               Sub(f)
                                   cambio()
                                   m.Button1.PerformClick()
                               End Sub)
                     End Sub
        ' A ticket with no client keeps its name when only the payment method is changed, and the footer's totals follow.
        editar(0, Sub() m.fpago.Text = "Tarjeta")
        Assert.Equal("Bar Playa|Tarjeta", Valor(bd, "SELECT CONCAT(nombre_cliente,'|',f_pago) FROM tickets WHERE N_ticket='104'"))
        Assert.Equal({"3", "4"}, {t.totvc.Text, t.totvt.Text})
        ' A client's ticket set back to client 0 becomes a cash ticket, under the name the till gives one.
        editar(1, Sub() m.cliente.SelectedIndex = 0)
        Assert.Equal("0|Contado ", Valor(bd, "SELECT CONCAT(cliente,'|',nombre_cliente) FROM tickets WHERE N_ticket='105'"))
    End Sub

    ''' <summary>The VAT breakdown prints before any filter is chosen, and for a shop and a seller it counts only that seller's tickets, as the list does.</summary>
    <Fact>
    Public Sub Desglose_de_ivas_de_una_tienda_y_un_vendedor()
        Dim bd = NuevaBD("ivasvend")
        Ejecutar(bd, "INSERT INTO camareros (id, nombre, fechaalta) VALUES (2, 'Marta', '2024-01-01')")
        Ejecutar(bd, "INSERT INTO tickets (nombre_cliente, N_ticket, local, tpv, sesion, vendedor, cliente, f_pago, fecha, hora, importe_entregado_fp1, importe_total, tipo) VALUES " &
                     "('Ana Ruiz','201','1','0','7','1','1','Contado','2024/03/01','10:00:00','13,31','13,31','Venta'), ('Luis Gil','202','1','0','7','2','2','Contado','2024/03/01','11:00:00','26,62','26,62','Venta')")
        ' VAT code 1 is the second rate (10 %).
        Ejecutar(bd, "INSERT INTO l_tickets (n_ticket, cod_art, desc_art, num_art, Precio_CIVA, total_importe, iva_art) VALUES ('201','5','Pan','1','13,31','13,31','1'), ('202','5','Pan','2','26,62','26,62','1')")
        ' VAT code 5 is the sixth rate (7 %), added by the user.
        Ejecutar(bd, "INSERT INTO tipos_de_iva (ID, tipo) VALUES (5, '5'), (6, '7')")
        Ejecutar(bd, "INSERT INTO l_tickets (n_ticket, cod_art, desc_art, num_art, Precio_CIVA, total_importe, iva_art) VALUES ('201','6','Vino','1','10,70','10,70','5')")
        Dim t = Forms.Tickets_ventas_de_clientes
        t.Show()
        Dim imprimir As Action = Sub() t.GetType().GetMethod("ImprimirPorTiposDeIVAImprTicketsToolStripMenuItem_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t, {Nothing, EventArgs.Empty})
        ' Printed before the filter has been opened (no client chosen in it): it prints, with no error.
        Dim avisos As New List(Of String)
        Assert.Contains("39,93", Impreso(Sub() avisos = Modal(imprimir), "39,93"))
        Assert.Empty(avisos)
        Dim fb = Forms.Filtro_busqueda_ALBARANES_TICKETS_de_clientes
        Modal(Sub() Pulsar(t.Button5),
              Sub(f)
                  fb.fechalistados1.Text = "2024/03/01" : fb.fechalistados2.Text = "2024/03/31"
                  fb.ComboBox1.SelectedIndex = 1 : fb.vendedor.SelectedIndex = 1
                  fb.Button1.PerformClick()
              End Sub)
        Assert.Equal({"201"}, t.DataGrid4.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells(1).Value)))
        ' The seller's cash total (13,31) heads the page; its base at 10 % is 12,10, not the shop's 36,30.
        Dim texto = Impreso(imprimir, "13,31")
        Assert.Contains("10 % = 12,10", texto)
        Assert.DoesNotContain("36,30", texto)
        Assert.Contains("Base Imponible IVA 7 % = 10,00", texto) : Assert.Contains("IVA 7 % = 0,70", texto)
        t.Hide()
    End Sub

    ''' <summary>The printed list of tickets: a ticket with an empty (NULL) session keeps the columns after it in place.</summary>
    <Fact>
    Public Sub Listado_impreso_de_tickets_deja_cada_dato_en_su_columna()
        Dim bd = NuevaBD("listick")
        D_TPV.My.Settings.impresora_facturas = "PDF" : D_TPV.My.Settings.idioma = "1"
        Ejecutar(bd, "INSERT INTO tickets (nombre_cliente, N_ticket, local, tpv, sesion, vendedor, cliente, f_pago, fecha, hora, importe_total, tipo) VALUES " &
                     "('" & bd & "','7301','1','1',NULL,'1','1','Tarjeta','2024/03/01','10:00:00','1,00','Venta'), ('" & bd & "','7302','1','1','7','1','1','Contado','2024/03/01','10:00:00','1,00','Venta')")
        Dim t = Forms.Tickets_ventas_de_clientes
        t.Show()
        Dim texto = Impreso(Sub() t.GetType().GetMethod("ImprimirEnImpresoraDeFacturasToolStripMenuItem_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t, {Nothing, EventArgs.Empty}), bd)
        ' The client name (the database's name here) starts at the same column on both rows.
        Dim nombres = texto.Split(ChrW(10)).Where(Function(l) l.Contains(bd)).Select(Function(l) l.IndexOf(bd)).ToList()
        Assert.Equal(2, nombres.Count)
        Assert.InRange(nombres(0), nombres(1) - 1, nombres(1) + 1)
        t.Hide()
    End Sub

    <Fact>
    Public Sub Diseno_de_factura_se_crea_lista_y_guarda()
        Dim bd = NuevaBD("diseno")
        Dim d = Forms.dise_tarj
        D_TPV.My.Settings.n_fact_x = "120"
        d.N_N_DISE.Text = "Factura A4"
        Forms.Form1.nuevODISENO()
        Forms.Form1.llenardiseños()
        Assert.Equal(2, d.disenos.Items.Count)
        Assert.Equal("Factura A4", d.disenos.Items(1))
        Assert.Equal(120, CInt(Valor(bd, "SELECT n_fact_X FROM d_tar WHERE NOMBRE='Factura A4'")))
        D_TPV.My.Settings.n_fact_x = "300"
        Forms.Form1.guardardiseno(CStr(Valor(bd, "SELECT ID FROM d_tar")))
        Assert.Equal(300, CInt(Valor(bd, "SELECT n_fact_X FROM d_tar")))
        ' Opened from the menu, the designer shows the saved layout.
        D_TPV.My.Settings.n_fact_y = "45"
        Forms.Form1.DocumentosMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Diseño de Factura").PerformClick()
        Assert.Equal(New Drawing.Point(300, 45), d.n_fact.Location)
        ' Its font lists hold the installed fonts.
        Assert.Equal(New Drawing.Text.InstalledFontCollection().Families.Select(Function(x) x.Name), d.ToolStripComboBox2f.Items.Cast(Of String))
        ' Screens with no code, and crear_factura, are opened by no menu.
        Dim f1 = Forms.Form1
        Assert.Empty({f1.DocumentosMenu, f1.RestauranteMenu, f1.TPVMenu}.SelectMany(Function(m) m.DropDownItems.Cast(Of ToolStripItem)).Select(Function(i) i.Text) _
                     .Intersect({"Facturas de Clientes", "Alta Factura Cliente Gestion", "Crear Factura", "Comedor virtual", "Prueba de TPV"}))
        d.Hide()
    End Sub

    ''' <summary>
    ''' A saved layout with the client's name shown but its tax ID hidden, the date shown but the
    ''' invoice number hidden and its own font for the company address: loading it checks each
    ''' item as its field shows and takes that font.
    ''' </summary>
    <Fact>
    Public Sub Diseno_de_factura_cargado_marca_sus_campos_y_fuentes()
        Dim bd = NuevaBD("disenocarga")
        Ejecutar(bd, "INSERT INTO d_tar (NOMBRE, VISI_nom_cli, VISI_cif_cli, VISI_fecha, VISI_n_fact, T_FUEN_direcc_empre) VALUES ('Ticket', 'True', 'False', 'True', 'False', 'Courier New')")
        D_TPV.My.Settings.t_fuen_direcc_empre = "Arial"
        Dim d = Forms.dise_tarj
        d.Show()
        Forms.Form1.llenardiseños()
        d.disenos.SelectedIndex = 1
        d.CargarToolStripMenuItem.PerformClick()
        Assert.Equal({True, False, True, False}, {d.ToolStripMenuItem2c.Checked, d.ToolStripMenuItem1c.Checked, d.ToolStripMenuItem2f.Checked, d.ToolStripMenuItem1f.Checked})
        Assert.Equal("Courier New", D_TPV.My.Settings.t_fuen_direcc_empre)
        With D_TPV.My.Settings
            .visi_cif_clie = True : .visi_n_fact = True : .t_fuen_direcc_empre = "Arial" : .Save()
        End With
        d.Hide()
    End Sub

    <Fact>
    Public Sub Listado_de_facturas_filtra_por_fecha_y_anuladas()
        Dim bd = NuevaBD("listfact")
        Ejecutar(bd, "INSERT INTO facturas (estado, ticket, local, tpv, cliente, fecha, base_imponible, importe_iva, importe, serie, n_factura) VALUES " &
                     "('Cerrada','1','1','1','Ana Ruiz','2024/02/01','10,00','2,10','12,10','A','1'), ('Anulada','2','1','1','Ana Ruiz','2024/02/02','20,00','4,20','24,20','A','2'), ('Abierta','3','1','1','Luis Gil','2024/04/01','5,00','1,05','6,05','A','3')")
        ' As the menu opens it: the shops' list filled first ("Todos" first).
        Dim l = Forms.list_fact
        Forms.Form1.llenarlocales()
        l.Show()
        Assert.Equal("Todos", l.ComboBox1.Text)
        l.fechalistados1.Text = "2024-02-01" : l.fechalistados2.Text = "2024-02-28"
        l.CheckBox1.Checked = False
        l.Button1.PerformClick()
        Assert.Equal(1, l.DataGrid4.RowCount)
        l.CheckBox1.Checked = True
        l.Button1.PerformClick()
        Assert.Equal(2, l.DataGrid4.RowCount)
        Assert.Equal("2", l.totfac.Text)
        Assert.Equal("30", l.totbi.Text) : Assert.Equal("6,3", l.totii.Text) : Assert.Equal("36,3", l.toti.Text)
        ' Shop 5 with its till 3 (the second entry of each list): the filter lists that till's invoices.
        Ejecutar(bd, "INSERT INTO locales (id, descripcion) VALUES (5, 'Playa'); INSERT INTO tpv (id, n_local, descripcion) VALUES (3, '5', 'Caja playa'); " &
                     "INSERT INTO facturas (estado, ticket, local, tpv, cliente, fecha, importe, serie, n_factura) VALUES ('Cerrada','4','5','3','Ana Ruiz','2024/02/03','5,00','A','4')")
        Forms.Form1.llenarlocales()
        l.ComboBox1.SelectedIndex = 2 : l.usuarioslistados.SelectedIndex = 1
        l.Button1.PerformClick()
        Assert.Equal({"4"}, l.DataGrid4.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("Ticket").Value)))
    End Sub
    ' As Pedidos_De_clientes' Añadir prepares the new order (the dialog is then shown modeless).
    Private Function Nuevo_pedido() As alta_pedido_De_clientes
        Dim a = Forms.alta_pedido_De_clientes
        Modal(Sub() Pulsar(Forms.Pedidos_De_clientes.Button1), Sub(f) f.Hide())
        a.Show()
        Return a
    End Function

    ' One line through linea_de_pedido_de_clientes: the article by its reference, quantity, discount
    ' (Cancelar when the line is refused).
    Private Function Nueva_linea(boton As Button, referencia As String, cantidad As String, descuento As String) As List(Of String)
        Return Modal(Sub() Pulsar(boton),
                     Sub(f)
                         Dim l = Forms.linea_de_pedido_de_clientes
                         l.referencia_articulo.Text = referencia
                         l.Button2.PerformClick()
                         l.cantidad.Text = cantidad : l.descuento_linea.Text = descuento
                         l.Button9.PerformClick()
                         If l.Visible Then l.Button8.PerformClick()
                     End Sub)
    End Function

    <Fact>
    Public Sub Lineas_de_pedido_se_anaden_modifican_y_borran()
        Dim bd = NuevaBD("lineasped")
        Dim a = Nuevo_pedido()
        Assert.Equal("1", a.cod_pedido.Text)
        ' An empty reference and a zero quantity are refused; nothing is saved.
        Dim avisos = Nueva_linea(a.Button1, "", "0", "0")
        Assert.Contains(avisos, Function(x) x.Contains("referencia de Articulo"))
        Assert.Contains(avisos, Function(x) x.Contains("escoja un Articulo"))
        ' 3 x 1,00 (Cafe solo, VAT type 1 = 10%) less 10% = 2,70, and 2 x 0,91 = 1,82.
        Assert.Contains(Nueva_linea(a.Button1, "CAF-01", "3", "10"), Function(x) x.Contains("Datos Guardados"))
        Nueva_linea(a.Button1, "AGU-50", "2", "0")
        Dim t = Consulta(bd, "SELECT codigo_pedido, serie_pedido, referencia, descripcion_articulo, tipo_iva, cantidad, total_linea FROM lineas_pedidos_de_clientes ORDER BY ID")
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal("1", t.Rows(0)("codigo_pedido"))
        Assert.Equal("Cafe solo", t.Rows(0)("descripcion_articulo"))
        Assert.Equal("1", t.Rows(0)("tipo_iva"))
        Assert.Equal("2,70", t.Rows(0)("total_linea"))
        Assert.Equal("1,82", t.Rows(1)("total_linea"))
        Assert.Equal(2, a.DataGrid4.RowCount)
        Assert.Equal("4,52", a.total_sin.Text)
        Assert.Equal("4,97", a.total_con.Text)
        ' Modify the first line: 5 units.
        a.DataGrid4.CurrentCell = a.DataGrid4.Rows(0).Cells(1)
        Modal(Sub() Pulsar(a.Button2),
              Sub(f)
                  Dim m = Forms.modificar_linea_de_pedido_de_Cliente
                  Esperar(m.Timer1)
                  m.cantidad.Text = "5"
                  m.Button9.PerformClick()
              End Sub)
        Assert.Equal("4,50", CStr(Valor(bd, "SELECT total_linea FROM lineas_pedidos_de_clientes ORDER BY ID LIMIT 1")))
        ' Delete the second line, then save the order.
        a.DataGrid4.CurrentCell = a.DataGrid4.Rows(1).Cells(1)
        Pulsar(a.Button3)
        Assert.Equal(1, a.DataGrid4.RowCount)
        a.cli.SelectedIndex = 1
        Pulsar(a.Button4)
        Assert.Equal("4,95", CStr(Valor(bd, "SELECT Importe FROM pedidos_de_clientes WHERE numero_pedido='1'")))
    End Sub

    <Fact>
    Public Sub Albaran_nuevo_empieza_con_su_numero_y_sin_lineas_tras_abrir_un_pedido()
        Dim bd = NuevaBD("albnuevo")
        Ejecutar(bd, "INSERT INTO albaranes_de_clientes (numero_albaran, serie_albaran, codigo_cliente, cliente, Importe) VALUES ('1','0','2','Luis Gil','2,70')")
        Ejecutar(bd, "INSERT INTO lineas_albaranes_de_clientes (codigo_albaran, serie_albaran, referencia, descripcion_articulo, tipo_iva, total_linea) VALUES ('1','0','CAF-01','Cafe solo','1','2,70')")
        Assert.Equal("1", Nuevo_pedido().cod_pedido.Text)
        ' Añadir on the delivery note list: note 2, no lines, so saving it is refused.
        Dim l = Forms.albaranes_De_clientes
        Dim a = Forms.alta_albaran_de_clientes
        l.Show()
        Dim avisos = Modal(Sub() Pulsar(l.Button1),
                           Sub(f)
                               Assert.Equal("2", a.cod_pedido.Text)
                               Assert.Equal(0, a.DataGrid4.RowCount)
                               a.cli.SelectedIndex = 1
                               a.Button4.PerformClick()
                               a.Hide()
                           End Sub)
        Assert.Contains(avisos, Function(x) x.Contains("al menos una Linea"))
        Assert.Equal(1L, CLng(Valor(bd, "SELECT COUNT(*) FROM albaranes_de_clientes")))
    End Sub

    ' A user's click on a row of a list (the list keeps that row for Modificar).
    Private Shared Sub Clic_fila(g As DataGridView, fila As Integer)
        g.FindForm().Enabled = True
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(1, fila)})
    End Sub

    ' A dialog loads its record from a timer started before ShowDialog.
    Private Shared Sub Esperar(t As Timer)
        Dim fin = Now.AddSeconds(5)
        While t.Enabled AndAlso Now < fin
            Application.DoEvents()
        End While
    End Sub

    ' The rows whose cells are selected are the ones the list screens pass on.
    Private Shared Sub Elegir_fila(g As DataGridView, fila As Integer)
        g.ClearSelection()
        g.Rows(fila).Cells(0).Selected = True
    End Sub

    <Fact>
    Public Sub Pedido_pasa_a_albaran_y_el_albaran_a_factura()
        Dim bd = NuevaBD("albfac")
        Ejecutar(bd, "INSERT INTO pedidos_de_clientes (numero_pedido, serie_pedido, codigo_cliente, cliente, Fecha, fecha_Envio, Importe) VALUES ('1','0','2','Luis Gil','2024-05-02','2024-05-03','4,97')")
        Ejecutar(bd, "INSERT INTO lineas_pedidos_de_clientes (codigo_pedido, serie_pedido, referencia, descripcion_articulo, tipo_iva, cantidad, precio_compra_unidad, descuento_linea, total_linea) VALUES " &
                     "('1','0','CAF-01','Cafe solo','1','3,00','1,00','10,00','2,70'), ('1','0','AGU-50','Agua 50cl','1','2,00','0,91','0,00','1,82')")
        Dim p = Forms.Pedidos_De_clientes
        p.Show()
        Forms.Form1.llenar_pedidos_de_clientes()
        Elegir_fila(p.DataGrid4, 0)
        Assert.Contains(Modal(Sub() Pulsar(p.Button10), si:=True), Function(x) x.Contains("Pedidos Actualizados"))
        Assert.Equal("Si", p.DataGrid4.Item(6, 0).Value)
        Dim t = Consulta(bd, "SELECT pedido, numero_albaran, serie_albaran, cliente, Importe FROM albaranes_de_clientes")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("1", t.Rows(0)("pedido")) : Assert.Equal("1", t.Rows(0)("numero_albaran")) : Assert.Equal("Luis Gil", t.Rows(0)("cliente"))
        Assert.Equal(2L, CLng(Valor(bd, "SELECT COUNT(*) FROM lineas_albaranes_de_clientes WHERE codigo_albaran='1' AND serie_albaran='0'")))
        ' An order that has its delivery note is refused the second time.
        Elegir_fila(p.DataGrid4, 0)
        Assert.Contains(Modal(Sub() Pulsar(p.Button10), si:=True), Function(x) x.Contains("ya tiene un albaran creado"))
        Assert.Equal(1L, CLng(Valor(bd, "SELECT COUNT(*) FROM albaranes_de_clientes")))

        ' The delivery note list: its row, clicked, opens the delivery note editor with its lines;
        ' the first line is modified there (4 coffees) and the note saved.
        Dim l = Forms.albaranes_De_clientes
        l.Show()
        Forms.Form1.llenar_albaranes_de_clientes()
        Clic_fila(l.DataGrid4, 0)
        Dim ma = Forms.modificar_albaran_de_clientes
        Modal(Sub() Pulsar(l.Button2),
              Sub(f)
                  If f Is ma Then
                      Esperar(ma.Timer1)
                      Assert.Equal(2, ma.DataGrid4.RowCount)
                      ma.DataGrid4.CurrentCell = ma.DataGrid4.Rows(0).Cells(1)
                      ma.Button2.PerformClick()
                      ma.Enabled = True ' as Pulsar: Mono leaves it disabled after the line editor
                      ma.Button4.PerformClick()
                  Else
                      Dim m = Forms.modificar_linea_de_albaran_de_cliente
                      Esperar(m.Timer1)
                      m.cantidad.Text = "4"
                      m.Button9.PerformClick()
                  End If
              End Sub)
        Assert.Equal("3,60", CStr(Valor(bd, "SELECT total_linea FROM lineas_albaranes_de_clientes WHERE referencia='CAF-01'")))
        Assert.Equal("5,96", CStr(Valor(bd, "SELECT Importe FROM albaranes_de_clientes")))

        ' The delivery note becomes an invoice with its lines; the second time it is refused, and
        ' an invoiced note is not opened for changes.
        Elegir_fila(l.DataGrid4, 0)
        Assert.Contains(Modal(Sub() Pulsar(l.Button11), si:=True), Function(x) x.Contains("Albaranes Actualizados"))
        t = Consulta(bd, "SELECT albaran, numero_factura, serie_factura, cliente FROM facturas_de_clientes")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("1", t.Rows(0)("albaran")) : Assert.Equal("1", t.Rows(0)("numero_factura")) : Assert.Equal("Luis Gil", t.Rows(0)("cliente"))
        Assert.Equal("3,60", CStr(Valor(bd, "SELECT total_linea FROM lineas_facturas_de_clientes WHERE referencia='CAF-01' AND codigo_factura='1'")))
        Elegir_fila(l.DataGrid4, 0)
        Assert.Contains(Modal(Sub() Pulsar(l.Button11), si:=True), Function(x) x.Contains("ya tiene"))
        Assert.Equal(1L, CLng(Valor(bd, "SELECT COUNT(*) FROM facturas_de_clientes")))
        Clic_fila(l.DataGrid4, 0)
        Assert.Contains(Modal(Sub() Pulsar(l.Button2)), Function(x) x.Contains("tiene una Factura creada"))
        Dim abierto = False
        Assert.Contains(Modal(Sub() l.ToolStripMenuItem2.PerformClick(), Sub(f)
                                                                             abierto = True
                                                                             f.Hide()
                                                                         End Sub), Function(x) x.Contains("tiene una Factura creada"))
        Assert.False(abierto)

        ' Marking it shipped marks the delivery note and its lines, not the order of the same
        ' number; the second time the list shows it shipped and it is refused.
        Elegir_fila(l.DataGrid4, 0)
        Modal(Sub() Pulsar(l.Button5), si:=True)
        Assert.Equal("Si", CStr(Valor(bd, "SELECT Enviado FROM albaranes_de_clientes")))
        Assert.Equal(2L, CLng(Valor(bd, "SELECT COUNT(*) FROM lineas_albaranes_de_clientes WHERE Articulo_Enviado='Si'")))
        Assert.Equal("No", CStr(Valor(bd, "SELECT Enviado FROM pedidos_de_clientes")))
        Elegir_fila(l.DataGrid4, 0)
        Assert.Contains(Modal(Sub() Pulsar(l.Button5), si:=True), Function(x) x.Contains("ya figuraba como enviado"))
    End Sub

    <Fact>
    Public Sub Factura_de_un_ticket_se_guarda_imprime_cierra_y_anula()
        Dim bd = NuevaBD("facttick")
        Ejecutar(bd, "INSERT INTO tickets (nombre_cliente, N_ticket, local, tpv, sesion, vendedor, cliente, f_pago, fecha, hora, importe_total, tipo) VALUES ('Luis Gil','102','1','1','8','1','2','Metalico','2024/03/01','11:00:00','3,20','Venta')")
        ' Group 1 (Bebidas) is in the sample data.
        Ejecutar(bd, "INSERT INTO l_tickets (n_ticket, cod_art, desc_art, num_art, Precio_CIVA, total_importe, grupo) VALUES ('102','1','Cafe solo','2','1,10','2,20','1'), ('102','2','Agua 50cl','1','1,00','1,00','1')")
        ' The till as it stands when its last tickets are listed: shop, till, session, invoice printer
        ' (the PDF printer, A4 with the designed layout), invoice series.
        Dim v = Forms.tpv
        v.Nlocal.Text = "1" : v.Ntpv.Text = "1" : v.Nsesion.Text = "8" : v.Nvend.Text = "Encargado" : v.codcam.Text = "1" : v.ncli.Text = "Luis"
        v.impresora_facturas.Text = "PDF" : v.tipo_impresora_facturas.Text = "3"
        D_TPV.My.Settings.dise_per = "1" : D_TPV.My.Settings.Serie_facturas = "A"
        ' The layout designed and saved before (d_tar), loaded in the layout screen.
        Ejecutar(bd, "INSERT INTO d_tar (NOMBRE, n_fact_X, n_fact_Y, nom_cli_X, nom_cli_Y) VALUES ('A4', '250', '60', '60', '160')")
        Dim dt = Forms.dise_tarj
        dt.Show()
        Forms.Form1.llenardiseños()
        dt.disenos.SelectedIndex = 1
        dt.CargarToolStripMenuItem.PerformClick()
        Assert.Equal("250", D_TPV.My.Settings.n_fact_x)
        Dim u = Forms.ultitick
        u.id_t.Text = "102"
        u.Button3.Enabled = True
        Dim desde = Now.AddSeconds(-1)
        Dim f = Forms.alta_facturas_A_clientes_tpv
        Modal(Sub() Pulsar(u.Button3),
              Sub(d)
                  Assert.Equal(2, f.DataGridView1.RowCount)
                  f.ID_CLI.Text = "2" : f.N_CLI.Text = "Luis" : f.APE_CLI.Text = "Gil" : f.DNI_CLI.Text = "12345678Z"
                  f.Button9.PerformClick()
                  f.Button10.PerformClick()
                  f.Button8.PerformClick()
              End Sub)
        ' Saved from the ticket, numbered in series A, closed when the dialog returns.
        Dim t = Consulta(bd, "SELECT n_factura, serie, ticket, cliente, n_cliente, estado, base_imponible, importe_iva, importe FROM facturas")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("1", t.Rows(0)("n_factura")) : Assert.Equal("A", t.Rows(0)("serie")) : Assert.Equal("102", t.Rows(0)("ticket"))
        Assert.Equal("Luis Gil", t.Rows(0)("cliente")) : Assert.Equal("Cerrada", t.Rows(0)("estado"))
        ' The ticket's 3,20 with 21% VAT, in the regional format.
        Assert.Equal("2,64", t.Rows(0)("base_imponible")) : Assert.Equal("0,56", t.Rows(0)("importe_iva")) : Assert.Equal("3,20", t.Rows(0)("importe"))
        ' The printed invoice (PDF printer, where other jobs may land beside it) carries its
        ' number, the client and the group's subtotal in the regional format.
        Dim texto As String = ""
        Dim fin = Now.AddSeconds(20)
        While Not texto.Contains("Factura Nº:A/1") AndAlso Now < fin
            Threading.Thread.Sleep(500)
            For Each pdf In New IO.DirectoryInfo(IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime > desde)
                Dim t2 = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}).StandardOutput.ReadToEnd()
                If t2.Contains("Factura Nº:A/1") Then texto = t2
            Next
        End While
        Assert.Contains("Factura Nº:A/1", texto)
        Assert.Contains("Luis", texto)
        Assert.Contains("Sub Total Bebidas = 3,20", texto)
        ' A closed invoice can only be reprinted: no second invoice for the ticket, not modified.
        u.Button3.Enabled = True
        Assert.Contains(Modal(Sub() Pulsar(u.Button3), Sub(d) f.Button8.PerformClick()), Function(x) x.Contains("solo se puede reimprimir"))
        Forms.Form1.Modificar_Factura("1")
        Assert.Equal("Luis Gil", CStr(Valor(bd, "SELECT cliente FROM facturas")))
        Assert.Equal(1L, CLng(Valor(bd, "SELECT COUNT(*) FROM facturas")))
        ' Cancelled with its ticket (listtickapar): the invoice list leaves it out unless asked.
        Forms.Form1.anular_Factura(Forms.Form1.sacar_numero_Factura("102"))
        Assert.Equal("Anulada", CStr(Valor(bd, "SELECT estado FROM facturas")))
    End Sub
End Class
