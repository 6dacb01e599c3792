Imports D_TPV

''' <summary>
''' The sales screen (tpv) and its dialogs, driven as a user would from the main window.
''' </summary>
Public Class TpvTests

    ''' <summary>
    ''' Runs accion while a UI timer answers the modal windows it opens: message boxes are closed
    ''' (their text returned); each other modal form is handed to responder once per showing, and
    ''' again after a message box it raised is closed; responder fills it and posts its click.
    ''' </summary>
    Private Shared Function Modal(accion As Action, Optional responder As Action(Of Form) = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        Dim vistos As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       textos.Add(String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                           .Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) Convert.ToString(c.GetValue(f)))))
                                       f.Close()
                                       vistos.Clear()
                                   ElseIf f.Modal AndAlso f.Visible AndAlso Not vistos.Contains(f) Then
                                       vistos.Add(f)
                                       If responder IsNot Nothing Then responder(f) Else f.Hide()
                                   ElseIf Not f.Visible Then
                                       vistos.Remove(f)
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
        b.FindForm().BeginInvoke(Sub() b.PerformClick())
    End Sub

    ''' <summary>A fresh database with a family on page 1 holding two articles, and the till opened from the menu.</summary>
    Private Shared Function Caja(prefijo As String) As String
        MySqlConnection.ClearAllPools()
        Dim bd = NuevaBD(prefijo)
        With D_TPV.My.Settings
            .no_mos_anot_ini = "1" : .no_ident_cama_tpv = "1" : .impr_ticket_auto = "0" : .cajon_conectado = "0"
            .usar_display = "0" : .controlar_tags = "0" : .intro_imp_caja = "0" : .idioma = "1" : .iva_defecto = "0"
        End With
        Consulta(bd, "INSERT INTO familias (id, descripcion, pagina, posicion, grupo, iva) VALUES (3, 'Bebidas', '1', '1', '1', '1')")
        Consulta(bd, "UPDATE articulos SET familia = 3, pagina = 1, posicion = id, pc1 = IF(id = 1, 1.10, 2.00)")
        ' The company name heads every printed page: it tells this test's PDFs from other runs'.
        Consulta(bd, "UPDATE empresa SET empresa = '" & bd & "', direccion = 'Calle Mayor 7', ciudad = 'Teruel'")
        Forms.Form1.ID_Usuario = "1" : Forms.Form1.N_usuario = "Encargado"
        Forms.Form1.abrir_tpv()
        Forms.tpv.TabControl1.SelectedTab = Forms.tpv.TabPage1
        Forms.opciones.n_copias.Text = "1"
        Return bd
    End Function

    Private Shared Function Lineas() As Integer
        Return Forms.tpv.DataGridView1.RowCount
    End Function

    <Fact>
    Public Sub Vender_por_boton_y_cobrar_en_metalico_con_cambio()
        Dim bd = Caja("tpvven")
        Dim t = Forms.tpv
        t.fam1.PerformClick()
        Assert.Equal("Cafe solo", t.art1.Text)
        t.art1.PerformClick()
        t.cantidad.Text = "3"
        t.art2.PerformClick()
        Assert.Equal(2, Lineas())
        Assert.Equal("7,10", t.total.Text)
        Dim avisos = Modal(Sub() t.cerrar_Ticket.PerformClick(),
                           Sub(f)
                               If f Is Forms.fpago Then Pulsar(Forms.fpago.Button1)
                               If f Is Forms.metalico Then Forms.metalico.impe.Text = "10" : Pulsar(Forms.metalico.Button1)
                           End Sub)
        Assert.Empty(avisos)
        Dim r = Consulta(bd, "SELECT f_pago, importe_total, importe_entregado_fp1, tipo FROM tickets").Rows
        Assert.Equal(1, r.Count)
        Assert.Equal("Contado", r(0)("f_pago"))
        Assert.Equal("7,1", r(0)("importe_total"))
        Assert.Equal("Venta", r(0)("tipo"))
        Assert.Equal(2L, CLng(Valor(bd, "SELECT COUNT(*) FROM l_tickets")))
        Assert.Equal("2,9", t.vueltas.Text)
        Assert.Equal("7,10", t.atotal2.Text)
        Assert.Equal(0, Lineas())
        ' Leaving the till, the main window sums the month's amounts (stored as "7,1") as numbers.
        D_TPV.My.Settings.mostrar_resumen_ventas = "1"
        t.Button1.PerformClick()
        Assert.Contains("Ventas del mes: 7,10", Forms.Form1.estado.Text)
    End Sub

    ' On the online server (a remote server, op_line "1"), a ticket table of an older layout takes the line on that server's connection.
    <Fact>
    Public Sub Linea_en_el_servidor_en_linea_con_tabla_de_otra_version()
        Forms.tpv.Nticket.Text = "---"
        Dim bd = Caja("tpvlin")
        Dim f = Forms.Form1, t = Forms.tpv, antes = (f.server.Text, f.server2.Text, D_TPV.My.Settings.op_line)
        Consulta(bd, "ALTER TABLE temp_linea_" & t.Ntpv.Text & "_" & t.Nsesion.Text & "_" & t.Nticket.Text & " DROP COLUMN ID_TAG_serie, DROP COLUMN Tag_Serie")
        f.server.Text = "127.0.0.1" : f.server2.Text = Servidor : D_TPV.My.Settings.op_line = "1"
        Try
            t.fam1.PerformClick()
            t.art1.PerformClick()
            Assert.Equal(1, Lineas())
            Assert.Equal("1,10", t.total.Text)
        Finally
            f.server.Text = antes.Item1 : f.server2.Text = antes.Item2 : D_TPV.My.Settings.op_line = antes.Item3
        End Try
    End Sub

    ''' <summary>Invokes a private handler of the till the way a click on a grid cell does.</summary>
    Private Shared Sub ClicFila(fila As Integer)
        GetType(tpv).GetMethod("DataGridView1_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(Forms.tpv, {Forms.tpv.DataGridView1, New DataGridViewCellEventArgs(1, fila)})
    End Sub

    ''' <summary>A click on row fila of a screen's grid, through its own (private) CellClick handler.</summary>
    Private Shared Sub ClicCelda(f As Form, manejador As String, g As DataGridView, fila As Integer)
        f.GetType().GetMethod(manejador, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {g, New DataGridViewCellEventArgs(0, fila)})
    End Sub

    ''' <summary>Answers the data entry keypad (entrdat) with texto.</summary>
    Private Shared Function Teclear(texto As String) As Action(Of Form)
        Return Sub(f)
                   If f Is Forms.entrdat Then Forms.entrdat.TextBox1.Text = texto : Pulsar(Forms.entrdat.Button1)
               End Sub
    End Function

    Private Shared Function Importes(bd As String) As String()
        Return Consulta(bd, "SELECT importe_total FROM tickets ORDER BY id").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray()
    End Function

    Private Shared Sub CobrarEnMetalico(entregado As String)
        Dim avisos = Modal(Sub() Forms.tpv.cerrar_Ticket.PerformClick(),
              Sub(f)
                  If f Is Forms.fpago Then Pulsar(Forms.fpago.Button1)
                  If f Is Forms.metalico Then Forms.metalico.impe.Text = entregado : Pulsar(Forms.metalico.Button1)
              End Sub)
        Assert.Empty(avisos)
    End Sub

    <Fact>
    Public Sub Vender_por_codigo_de_barras_y_buscando_el_articulo()
        Dim bd = Caja("tpvcod")
        Dim l = Forms.LECT_COD_BARRAS
        ' Shown again after "Fin de Articulos" took the focus, the scanner's code and its Enter (a key
        ' press on the focused control, as the window receives it) add the line.
        l.Show() : l.Button1.Focus() : l.Button1.PerformClick()
        l.Show()
        l.TextBox1.Text = "8400000000024"
        l.ActiveControl.PreProcessMessage(Message.Create(l.ActiveControl.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero))
        Assert.Equal(1, Lineas())
        Dim b = Forms.BUSC_ART
        b.Show()
        b.TextBox1.Text = "CAF"
        b.Button1.PerformClick()
        Assert.Equal("Cafe solo", b.DataGrid1.Rows(0).Cells(2).Value)
        GetType(BUSC_ART).GetMethod("DataGrid1_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {b.DataGrid1, New DataGridViewCellEventArgs(0, 0)})
        Assert.Equal(2, Lineas())
        Assert.Equal("3,10", Forms.tpv.total.Text)
        l.Hide()
    End Sub

    <Fact>
    Public Sub Descuentos_cambio_de_linea_y_borrado()
        Dim bd = Caja("tpvdto")
        Dim t = Forms.tpv
        ' Both discount keypads offer digits only: a letter ("1O") would end the program at the next article.
        Dim letras As Integer = 0
        Dim descuento = Sub(boton As Button, texto As String) Modal(Sub() boton.PerformClick(),
              Sub(f)
                  letras += Forms.entrdat.teclado.Controls.Cast(Of Control).Count(Function(b) b.Visible AndAlso Not IsNumeric(b.Text))
                  Teclear(texto)(f)
              End Sub)
        t.fam1.PerformClick()
        descuento(t.Button12, "10")
        t.cantidad.Text = "10"
        t.art2.PerformClick()
        Assert.Equal("18,00", t.total.Text)
        t.art1.PerformClick()
        t.art1.PerformClick()
        Assert.Equal(3, Lineas())
        ClicFila(0)
        t.Button2.PerformClick()
        Assert.Equal(2, Lineas())
        Assert.Equal("19,10", t.total.Text)
        ' The remaining coffee line becomes two coffees at 2,00.
        ClicFila(0)
        Modal(Sub() t.Button24.PerformClick(),
              Sub(f)
                  If f Is Forms.mod_lin Then Forms.mod_lin.cant.Text = "2" : Forms.mod_lin.importe.Text = "2" : Pulsar(Forms.mod_lin.Button1)
              End Sub)
        Assert.Equal("20,00", t.total.Text)
        descuento(t.Button31, "50")
        Assert.Equal(0, letras)
        CobrarEnMetalico("10")
        Assert.Equal({"10"}, Importes(bd))
        Assert.Equal(0, Lineas())
    End Sub

    <Fact>
    Public Sub Cliente_en_el_ticket_por_su_tarjeta()
        Dim bd = Caja("tpvcli")
        Dim t = Forms.tpv
        Assert.Contains("Cliente no encontrado", Modal(Sub() t.Button22.PerformClick(), Teclear("999"))(0))
        Assert.Equal("0", t.codcli.Text)
        Modal(Sub() t.Button22.PerformClick(), Teclear("1001"))
        Assert.Equal("1", t.codcli.Text)
        Assert.Equal("Ana", t.Ncliente.Text)
        t.fam1.PerformClick()
        t.art1.PerformClick()
        CobrarEnMetalico("5")
        Assert.Equal("Ana Ruiz", CStr(Valor(bd, "SELECT nombre_cliente FROM tickets")))
        Assert.Equal("1", CStr(Valor(bd, "SELECT cliente FROM tickets")))
    End Sub

    ''' <summary>A family with one price for all adds its line under its own sales group, not that of the family pressed before.</summary>
    <Fact>
    Public Sub Cobro_de_familia_lleva_su_grupo()
        Dim bd = Caja("tpvgrupo")
        Consulta(bd, "INSERT INTO familias (id, descripcion, pagina, posicion, grupo, cobro_unico, precio_c_iva) VALUES (4, 'Menu', '1', '2', '2', '1', '9,50')")
        Dim t = Forms.tpv
        GetType(tpv).GetMethod("actualizar_familias", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t, Nothing)
        t.fam1.PerformClick() : t.fam2.PerformClick()
        Dim lineas = "temp_linea_" & t.Ntpv.Text & "_" & t.Nsesion.Text & "_" & t.Nticket.Text
        Assert.Equal("Menu|9,5|2", CStr(Valor(bd, "SELECT CONCAT(articulo,'|',importe,'|',grupo) FROM " & lineas)))
        CobrarEnMetalico("10")
    End Sub

    <Fact>
    Public Sub Aparcar_y_recuperar_un_ticket()
        Dim bd = Caja("tpvapar")
        Dim t = Forms.tpv
        Modal(Sub() t.Button22.PerformClick(), Teclear("1001"))
        t.fam1.PerformClick()
        t.art2.PerformClick()
        t.art2.PerformClick()
        Dim aparcado = t.Nticket.Text
        t.boton_apar_ticket.PerformClick()
        Assert.Equal(0, Lineas())
        Assert.NotEqual(aparcado, t.Nticket.Text)
        t.Button17.PerformClick()
        Dim l = Forms.listtickapar
        Assert.Equal(aparcado, l.DataGrid4.Rows(0).Cells(0).Value.ToString)
        ClicCelda(l, "DataGrid4_CellContentClick", l.DataGrid4, 0)
        l.Button1.PerformClick()
        Assert.Equal(aparcado, t.Nticket.Text)
        Assert.Equal(2, Lineas())
        ' The recalled ticket keeps its client: the printed "Cliente:" line reads ncli.
        Assert.Equal("Ana", t.ncli.Text)
        CobrarEnMetalico("4")
        Assert.Equal({"4"}, Importes(bd))
        Assert.Equal("Ana Ruiz", CStr(Valor(bd, "SELECT nombre_cliente FROM tickets")))
        Assert.Equal("1", CStr(Valor(bd, "SELECT anulado FROM tickets_apar")))
    End Sub

    <Fact>
    Public Sub Ticket_aparcado_eliminado_no_se_vuelve_a_abrir()
        Dim bd = Caja("tpvapanul")
        Dim t = Forms.tpv
        t.fam1.PerformClick()
        t.art2.PerformClick()
        Dim aparcado = t.Nticket.Text
        t.boton_apar_ticket.PerformClick()
        t.Button17.PerformClick()
        Dim l = Forms.listtickapar
        ClicCelda(l, "DataGrid4_CellContentClick", l.DataGrid4, 0)
        ' Eliminar voids the selected parked ticket: Abrir then has no ticket to reopen for sale.
        l.Button3.PerformClick()
        Assert.Equal("1", CStr(Valor(bd, "SELECT anulado FROM tickets_apar")))
        l.Button1.PerformClick()
        Assert.NotEqual(aparcado, t.Nticket.Text)
        Assert.Equal(0, Lineas())
        l.Hide()
    End Sub

    <Fact>
    Public Sub Cobrar_con_otra_forma_de_pago_y_con_cash_cube()
        Dim bd = Caja("tpvfp")
        D_TPV.My.Settings.ip_cash_cube = "127.0.0.1" : D_TPV.My.Settings.puerto_cash_cube = "5800"
        Dim t = Forms.tpv
        t.fam1.PerformClick()
        t.art2.PerformClick()
        Modal(Sub() t.cerrar_Ticket.PerformClick(),
              Sub(f)
                  If f Is Forms.fpago Then Pulsar(Forms.fpago.Button2)
                  If f Is Forms.esc_f_pago Then Forms.esc_f_pago.ListBox1.SelectedIndex = 2 : Pulsar(Forms.esc_f_pago.Button1)
              End Sub)
        Assert.Equal("Transferencia 30 dias", CStr(Valor(bd, "SELECT f_pago FROM tickets")))
        ' Cash Cube: the machine is asked for 2,00; a 5 euro note is fed in; the ticket closes on its own.
        t.art2.PerformClick()
        t.Button68.PerformClick()
        Assert.True(Forms.Control_pago_Cash_Cube.Visible)
        t.Enviar_comando_con_respuesta_cas_cube("INSERT;500")
        Dim fin = Now.AddSeconds(15)
        While Now < fin AndAlso CLng(Valor(bd, "SELECT COUNT(*) FROM tickets")) < 2
            Application.DoEvents() : Threading.Thread.Sleep(50)
        End While
        Assert.Equal("Contado", CStr(Valor(bd, "SELECT f_pago FROM tickets ORDER BY id DESC LIMIT 1")))
        Assert.Equal("3", t.vueltas.Text)
        ' Without a started payment the machine refuses the end of it.
        Assert.Equal("ENDPAY;0", Mid(t.Enviar_comando_con_respuesta_cas_cube("ENDPAY"), 2, 8))
    End Sub

    <Fact>
    Public Sub Cash_cube_cobra_dos_tickets_seguidos_con_el_mismo_billete()
        Dim bd = Caja("tpvcc2")
        D_TPV.My.Settings.ip_cash_cube = "127.0.0.1" : D_TPV.My.Settings.puerto_cash_cube = "5800"
        Dim t = Forms.tpv
        t.fam1.PerformClick()
        ' Two tickets of 2,00, each paid with a 5 euro note: the second note counts as the first did.
        For n = 1 To 2
            t.art2.PerformClick()
            t.Button68.PerformClick()
            t.Enviar_comando_con_respuesta_cas_cube("INSERT;500")
            Dim fin = Now.AddSeconds(15)
            While Now < fin AndAlso CLng(Valor(bd, "SELECT COUNT(*) FROM tickets")) < n
                Application.DoEvents() : Threading.Thread.Sleep(50)
            End While
            Assert.Equal("3", t.vueltas.Text)
        Next
    End Sub

    <Fact>
    Public Sub Pago_fraccionado_reparte_el_total_en_partes_e_imprime_cada_una()
        Dim bd = Caja("tpvfrac")
        Dim p = Forms.pago_fraccionado
        p.Show()
        p.tot_compra.Text = "10"
        p.TextBox1.Text = "4"
        p.TextBox2.Text = "5"
        p.s_partes.Text = "9"
        Assert.Equal("1", p.imp_pendiente.Text)
        Assert.False(p.Button7.Enabled)
        p.s_partes.Text = "10"
        Assert.True(p.Button7.Enabled)
        p.n_partes.Text = "1"
        Assert.Contains("4", Impreso(Sub() p.Button7.PerformClick(), bd))
        p.Close()
    End Sub

    <Fact>
    Public Sub Pago_fraccionado_en_partes_iguales_suma_el_total()
        Dim bd = Caja("tpvfrac3")
        Dim p = Forms.pago_fraccionado
        p.Show()
        ' 100 in three: the last part takes the cent the rounding leaves over.
        p.tot_compra.Text = "100"
        p.n_partes.Text = "3"
        p.CheckBox1.Checked = Not p.CheckBox1.Checked
        Assert.Equal({"33,33", "33,33", "33,34"}, {p.TextBox1.Text, p.TextBox2.Text, p.TextBox3.Text})
        p.Close()
    End Sub

    <Fact>
    Public Sub Imprimir_el_ticket_no_imprimirlo_y_reimprimir_uno_de_los_ultimos()
        D_TPV.My.Settings.usar_boton_impri_ticket = "1"
        Dim bd = Caja("tpvimp")
        D_TPV.My.Settings.impr_ticket_auto = "1"
        Dim t = Forms.tpv
        t.imprimir_Ticket_Aut.Text = "1"
        t.fam1.PerformClick()
        t.art1.PerformClick()
        Dim texto = Impreso(Sub() CobrarEnMetalico("2"), bd)
        Assert.Contains("Cafe solo", texto)
        Assert.Matches("IMPORTE ENTREGADO:\s+2,00", texto)
        Assert.Matches("Calle Mayor 7\s+Teruel", texto)
        t.Button29.PerformClick()
        t.art2.PerformClick()
        Assert.Equal("", Impreso(Sub() CobrarEnMetalico("2"), bd, 6))
        ' "Imprimir Ticket": a duplicate of the last ticket closed here, with nothing picked.
        Assert.Matches("Agua 50cl[\s\S]*2,00", Impreso(Sub() t.Button4.PerformClick(), bd))
        t.Button16.PerformClick()
        Dim u = Forms.ultitick
        Assert.Equal(2, Consulta(bd, "SELECT * FROM tickets").Rows.Count)
        ClicCelda(u, "DataGrid4_CellClick", u.DataGrid4, 1)
        Assert.Contains("Cafe solo", Impreso(Sub() u.Button1.PerformClick(), bd))
        ' "Imprimir en Otra": the last ticket again, on the printer picked in the print dialog.
        Assert.Contains("Cafe solo", Impreso(Sub() Modal(Sub() t.Button20.PerformClick(), Sub(d) d.BeginInvoke(Sub() d.AcceptButton.PerformClick())), bd))
    End Sub

    <Fact>
    Public Sub Ticket_con_descuento_imprime_lo_ahorrado()
        Dim bd = Caja("tpvahorro")
        D_TPV.My.Settings.impr_ticket_auto = "1"
        Dim t = Forms.tpv
        t.imprimir_Ticket_Aut.Text = "1"
        t.fam1.PerformClick()
        t.art2.PerformClick()
        ' 50 % off the ticket: 2,00 becomes 1,00, so 1 is saved.
        Modal(Sub() t.Button31.PerformClick(), Teclear("50"))
        Dim texto = Impreso(Sub() CobrarEnMetalico("1"), bd)
        Assert.Matches("Importe sin Descuento:\s+2,00", texto)
        Assert.Matches("Importe Ahorrado:\s+1\s", texto)
    End Sub

    <Fact>
    Public Sub Factura_del_ticket_guardada_otra_vez_conserva_su_numero_y_toma_los_importes()
        Dim bd = Caja("tpvfac")
        Dim t = Forms.tpv
        Dim f = Forms.alta_facturas_A_clientes_tpv
        Dim total As String = ""
        Dim guardar = Sub(d As Form)
                          If d IsNot f Then Exit Sub
                          total = f.total.Text
                          f.Button9.PerformClick()
                          Pulsar(f.Button8)
                      End Sub
        t.fam1.PerformClick()
        t.art1.PerformClick()
        Modal(Sub() t.Button6.PerformClick(), guardar)
        ' Another article on the same ticket (the till enabled again, as Mono leaves it under a
        ' dialog that ends by hiding itself), then the invoice saved again.
        t.Enabled = True
        t.art2.PerformClick()
        Modal(Sub() t.Button6.PerformClick(), guardar)
        Dim r = Consulta(bd, "SELECT n_factura, importe FROM facturas").Rows
        Assert.Equal(1, r.Count)
        Assert.Equal("1", r(0)("n_factura"))
        Assert.Equal(t.total.Text, total)
        Assert.Equal(total, r(0)("importe"))
    End Sub

    ''' <summary>
    ''' With the invoice layout a new install has, the till's invoice prints the company, this
    ''' shop's name, the client and the lines.
    ''' </summary>
    <Theory, InlineData(False), InlineData(True)>
    Public Sub Factura_impresa_como_se_instala_con_local_cliente_y_lineas(vacia As Boolean)
        D_TPV.My.Settings("tipo_impr_fact") = D_TPV.My.Settings.Properties("tipo_impr_fact").DefaultValue
        D_TPV.My.Settings.impresora_facturas = "PDF"
        Dim bd = Caja("tpvfacimp")
        Dim t = Forms.tpv
        Dim f = Forms.alta_facturas_A_clientes_tpv
        Modal(Sub() t.Button22.PerformClick(), Teclear("1001"))
        Dim imprimir = Function() Impreso(Sub() Modal(Sub() t.Button6.PerformClick(),
                                                      Sub(d)
                                                          If d IsNot f Then Exit Sub
                                                          f.Button10.PerformClick()
                                                          Pulsar(f.Button8)
                                                      End Sub), bd)
        If vacia Then
            ' With no line, the invoice still prints to its end.
            Assert.Contains("TOTAL IMPORTE: 0,00", imprimir())
            Exit Sub
        End If
        t.fam1.PerformClick()
        t.art1.PerformClick()
        Dim texto = imprimir()
        Assert.Contains("Tienda Centro - Tpv", texto)
        Assert.Contains("Ana Ruiz", texto)
        Assert.Contains("Cafe solo", texto)
    End Sub

    <Fact>
    Public Sub Abrir_el_cajon_y_listar_sus_aperturas()
        Dim bd = Caja("tpvcaj")
        D_TPV.My.Settings.guardar_Aperturas_cajon = "1"
        Dim t = Forms.tpv
        Assert.Contains("Apertura de Cajon", Impreso(Sub() t.Button13.PerformClick(), "Apertura de Cajon"))
        Assert.Equal(1L, CLng(Valor(bd, "SELECT COUNT(*) FROM apertura_de_cajon")))
        Forms.Form1.abrir_aperturas_cajon()
        Dim a = Forms.aperturas_cajon
        ' Searched with no dates picked, as the screen opens.
        a.fechalistados1.Text = "" : a.fechalistados2.Text = ""
        a.Button1.PerformClick()
        Assert.Equal("Encargado", a.DataGrid4.Rows(0).Cells("vendedor").Value.ToString)
    End Sub

    <Fact>
    Public Sub Anotaciones_de_caja_entrada_salida_y_su_listado()
        Dim bd = Caja("tpvano")
        D_TPV.My.Settings.no_imp_ano_caja = "1"
        Dim t = Forms.tpv
        t.TabControl1.SelectedTab = t.TabPage2
        ' "Ver Saldo Caja" shows the drawer's balance: 50 typed there and Aceptar write nothing.
        Modal(Sub() t.Button25.PerformClick(),
              Sub(f)
                  If f Is Forms.anot_ini Then Forms.anot_ini.TextBox1.Text = "50" : Pulsar(Forms.anot_ini.Button1)
              End Sub)
        ' 0 is refused with a message; then 20 is taken.
        Dim a = Forms.añadir_saldo_caja
        Assert.Contains("Introduzca un importe mayor que cero", Modal(Sub() t.Button26.PerformClick(),
              Sub(f)
                  If f Is a Then a.TextBox1.Text = If(a.TextBox1.Text = "0", "20", "0") : a.TextBox2.Text = "Cambio" : Pulsar(a.Button1)
              End Sub)(0))
        Modal(Sub() t.Button27.PerformClick(),
              Sub(f)
                  If f Is Forms.descontar_saldo_caja Then Forms.descontar_saldo_caja.TextBox1.Text = "5,5" : Forms.descontar_saldo_caja.TextBox2.Text = "Proveedor" : Pulsar(Forms.descontar_saldo_caja.Button1)
              End Sub)
        Assert.Equal({"20", "14,5"}, Consulta(bd, "SELECT saldo_caja FROM anotaciones_de_caja ORDER BY id").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
        Dim l = Forms.list_anot_caja
        l.Show()
        ' Only "hasta" picked: the list starts from the first day.
        l.fechalistados1.Text = "" : l.fechalistados2.Text = Format(Now, "yyyy-MM-dd")
        l.Button1.PerformClick()
        Assert.Equal("Proveedor", l.DataGrid4.Rows(1).Cells("descripcion").Value.ToString)
    End Sub

    <Fact>
    Public Sub Recarga_del_saldo_del_cliente_desde_la_caja()
        Dim bd = Caja("tpvrec")
        D_TPV.My.Settings.usa_rec_Grat = "0"
        Dim t = Forms.tpv
        t.TabControl1.SelectedTab = t.TabPage3
        Dim responder = Sub(f As Form)
                            If f Is Forms.recargartpv Then Forms.recargartpv.TextBox1.Text = "20" : Pulsar(Forms.recargartpv.Button1)
                        End Sub
        Dim r = Forms.recargartpv
        Assert.Contains("Seleccione antes un cliente", Modal(Sub() t.Button9.PerformClick(),
              Sub(f)
                  If f Is r Then r.TextBox1.Text = If(r.TextBox1.Text = "20", "", "20") : Pulsar(If(r.TextBox1.Text = "", r.Button2, r.Button1))
              End Sub)(0))
        Modal(Sub() t.Button22.PerformClick(), Teclear("1001"))
        ' Today's free-recharge rule (recargas_gratuitas): 2,00 for each 10,00 recharged.
        Consulta(bd, "UPDATE CONF_rec_Grat SET en_uso = '1', h_desde = '00:00', h_hasta = '23:59', cada_x_euros = '10,00', imp_rec_grat = '2,00' WHERE ID = " & (CInt(Now.DayOfWeek) + 6) Mod 7 + 1)
        Dim texto = Impreso(Sub() Modal(Sub() t.Button9.PerformClick(), responder), bd)
        Assert.Equal(40.0, CDbl(Valor(bd, "SELECT saldo FROM clientes WHERE id = 1")))
        Assert.Equal(4.0, CDbl(Valor(bd, "SELECT saldo_regalo FROM clientes WHERE id = 1")))
        Assert.Equal(20.0, CDbl(Valor(bd, "SELECT importe FROM recargas")))
        Assert.Equal("4,00", t.scli_reg.Text)
        Assert.Contains("Ana", texto)
        Assert.Matches("Recarga regalo\s+4,00", texto)
    End Sub

    <Fact>
    Public Sub Vale_por_importe_al_vender_y_canjearlo_en_otro_ticket()
        Dim bd = Caja("tpvvale")
        D_TPV.My.Settings.esta_tpv_usa_promo_imp = "1"
        Consulta(bd, "INSERT INTO promo_importe (importe_desde, importe_hasta, importe_Vale, dias_valido) VALUES ('5', '10', '1,5', '30')")
        Dim t = Forms.tpv
        t.imprimir_Ticket_Aut.Text = "1"
        t.fam1.PerformClick()
        t.cantidad.Text = "3"
        t.art2.PerformClick()
        Dim tk = t.Nticket.Text
        CobrarEnMetalico("6")
        Assert.Equal("1,5", CStr(Valor(bd, "SELECT importe_total FROM vales WHERE n_vale = '1'")))
        ' A voucher for that ticket (its code: local, tpv, session, ticket) is saved and printed as Nº 2.
        t.Button30.PerformClick()
        Forms.vales.Button2.PerformClick()
        Dim x = Forms.vale_X_ticket
        x.n_cb_ticket.Text = "101" & t.Nsesion.Text.PadLeft(4, "0"c) & "0" & tk.PadLeft(7, "0"c)
        x.DataGrid4.Rows(0).Cells("Seleccion").Value = True
        x.fechalistados2.Text = Format(Now.AddDays(30), "yyyy-MM-dd")
        Assert.Contains(bd, Impreso(Sub() x.Button3.PerformClick(), "Vale Nº: 2"))
        Assert.Equal("6", CStr(Valor(bd, "SELECT importe_total FROM vales WHERE n_vale = '2'")))
        t.art1.PerformClick()
        Dim v = Forms.vales
        t.Button30.PerformClick()
        v.n_vale.Text = "1"
        v.Button1.PerformClick()
        Assert.Equal("-0,40", t.total.Text)
        Assert.Equal("1", CStr(Valor(bd, "SELECT usado FROM vales")))
        v.Show()
        v.n_vale.Text = "1"
        Assert.Contains("ya está usado", Modal(Sub() v.Button1.PerformClick())(0))
    End Sub

    <Fact>
    Public Sub Numero_de_serie_TAG_al_vender_queda_vendido()
        Dim bd = Caja("tpvtag")
        D_TPV.My.Settings.controlar_tags = "1"
        Consulta(bd, "INSERT INTO tags_numeros (ID_articulo, N_TAG_Serie, Vendido) VALUES ('2', 'SN-001', '0'), ('2', 'SN-002', '0')")
        Dim t = Forms.tpv
        t.fam1.PerformClick()
        Modal(Sub() t.art2.PerformClick(),
              Sub(f)
                  If f Is Forms.TAG_numero_de_serie Then
                      Dim g = Forms.TAG_numero_de_serie.DataGrid1
                      g.CurrentCell = g.Rows(1).Cells(0)
                      Pulsar(Forms.TAG_numero_de_serie.Button1)
                  End If
              End Sub)
        CobrarEnMetalico("2")
        Assert.Equal("SN-002", CStr(Valor(bd, "SELECT tag_serie FROM l_tickets")))
        Assert.Equal({"0", "1"}, Consulta(bd, "SELECT Vendido FROM tags_numeros ORDER BY ID").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
    End Sub

    <Fact>
    Public Sub Arqueo_cierra_la_sesion_imprime_sus_totales_y_abre_otra()
        Dim bd = Caja("tpvarq")
        D_TPV.My.Settings.intro_imp_caja = "1" : D_TPV.My.Settings.imp_mov_caja = "1"
        Dim t = Forms.tpv
        Dim s = t.Nsesion.Text
        t.fam1.PerformClick()
        t.art2.PerformClick()
        CobrarEnMetalico("2")
        t.TabControl1.SelectedTab = t.TabPage2
        ' "Sacar ventas de la Sesión" prints the totals and leaves the session open.
        Assert.Contains("Total Ventas Contado = 2,00", Impreso(Sub() t.Button66.PerformClick(), bd))
        Assert.Equal("1", CStr(Valor(bd, "SELECT abierta FROM sesiones WHERE id = " & s)))
        ' A cash note of 10 in the drawer: 12 counted is no error.
        Consulta(bd, "INSERT INTO anotaciones_de_caja (tipo_movimiento, descripcion, importe, local, tpv, sesion, saldo_caja) VALUES ('Entrada', 'Cambio', '10', '1', '1', '" & s & "', '10')")
        Dim texto = Impreso(Sub() Modal(Sub() t.Button3.PerformClick(),
              Sub(f)
                  If f Is Forms.intro_imp_caja Then Forms.intro_imp_caja.TextBox1.Text = "12" : Pulsar(Forms.intro_imp_caja.Button1)
              End Sub), bd)
        Assert.Contains("Arqueo de Sesion Nº" & s, texto)
        Assert.Contains("Total Ventas Contado = 2,00", texto)
        Assert.Contains("Total Metalico en Caja: 12,00", texto)
        Assert.Contains("Saldo Caja = 10,00", texto)
        Assert.Contains("Error de Caja = 0,00", texto)
        Assert.Equal("0", CStr(Valor(bd, "SELECT abierta FROM sesiones WHERE id = " & s)))
        Assert.NotEqual(s, t.Nsesion.Text)
    End Sub

    ''' <summary>
    ''' The session totals follow the ticket list's rules for each way of paying; the schema's own card
    ''' payment method (id 2) is credit card, not the loyalty card ("Tarjeta").
    ''' </summary>
    <Fact>
    Public Sub Totales_de_sesion_por_forma_de_pago()
        Dim bd = Caja("tpvtot")
        Dim t = Forms.tpv
        Dim s = t.Nsesion.Text
        Consulta(bd, "INSERT INTO tickets (N_ticket, sesion, f_pago, tipo, importe_entregado_fp1, importe_entregado_fp2, importe_total, saldo_regalo, anulado) VALUES " &
                 "('1'," & s & ",'Contado','Venta','10','0','10','0','0'), ('2'," & s & ",'Tarjeta','Venta','6','4','10','1,5','0'), ('3'," & s & ",'Huella','Venta','3','0','3','0','0')," &
                 "('4'," & s & ",(SELECT descripcion FROM formas_de_pago WHERE id = 2),'Venta','7','0','7','0','0'), ('5'," & s & ",'Contado','Invitacion','2,5','0','2,5','0','0'), ('6'," & s & ",'Contado','Venta','99','0','99','0','1')")
        Consulta(bd, "INSERT INTO facturas (estado, ticket, sesion, importe) VALUES ('Cerrada', '1', " & s & ", 10), ('Cerrada', '4', " & s & ", 7), ('Anulada', '2', " & s & ", 10)")
        t.sesion_arqueo.Text = s
        t.sacar_ventas_sesion()
        Assert.Equal({"5", "16,5", "6", "3", "7", "2,5", "1,5", "2"},
                     {t.totti.Text, t.totvc.Text, t.totvt.Text, t.totvh.Text, t.totc.Text, t.toti.Text, t.tot_sal_reg.Text, t.totfact.Text})
        Assert.Equal({"1", "10", "1", "7"}, {t.n_fact_c.Text, t.imp_fact_cont.Text, t.n_fact_TC.Text, t.imp_fact_TC.Text})
    End Sub

    ''' <summary>
    ''' From the main menu: the till opens its session asking for the opening note; a closed
    ''' session's cash count is printed again from "Reimprimir arqueo".
    ''' </summary>
    <Fact>
    Public Sub Menu_abre_la_caja_con_su_nota_de_apertura_y_la_reimpresion_del_arqueo()
        MySqlConnection.ClearAllPools()
        Dim bd = NuevaBD("tpvmenu")
        Consulta(bd, "UPDATE empresa SET empresa = '" & bd & "'")
        D_TPV.My.Settings.no_mos_anot_ini = "0" : D_TPV.My.Settings.no_ident_cama_tpv = "1"
        Dim f = Forms.Form1
        f.Nlocal.Text = "" : f.ntpv.Text = ""
        Dim menu = Function(texto As String) f.TPVMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = texto)
        Modal(Sub() menu("Pantalla de venta").PerformClick(),
              Sub(d)
                  If d Is Forms.anot_ini Then Forms.anot_ini.TextBox1.Text = "100" : Pulsar(Forms.anot_ini.Button1)
              End Sub)
        Assert.True(Forms.tpv.Visible)
        Assert.Equal("1", Forms.tpv.Ntpv.Text)
        Assert.Equal("100", CStr(Valor(bd, "SELECT saldo_caja FROM anotaciones_de_caja WHERE tipo_movimiento = 'Saldo inicial' OR descripcion = 'Saldo inicial'")))
        f.cerrar_sesion(Forms.tpv.Nsesion.Text)
        menu("Reimprimir arqueo").PerformClick()
        Dim s = Forms.seleccion_impresion_Arqueos
        ClicCelda(s, "DataGrid1_CellClick", s.DataGrid1, 0)
        Assert.Contains("Total Tickets", Impreso(Sub() s.Button1.PerformClick(), bd))
        s.Hide()
    End Sub

    ' An invoice printed for a client picked in it gives the till that client's code, so the ticket is stored under it.
    <Fact>
    Public Sub Factura_impresa_para_otro_cliente_lo_deja_en_el_ticket()
        D_TPV.My.Settings("tipo_impr_fact") = D_TPV.My.Settings.Properties("tipo_impr_fact").DefaultValue
        D_TPV.My.Settings.impresora_facturas = "PDF"
        Dim bd = Caja("tpvfaccli")
        Dim t = Forms.tpv
        Dim f = Forms.alta_facturas_A_clientes_tpv
        t.fam1.PerformClick()
        t.art1.PerformClick()
        Modal(Sub() t.Button6.PerformClick(),
              Sub(d)
                  If d IsNot f Then Exit Sub
                  f.ID_CLI.Text = "2" : f.N_CLI.Text = "Luis" : f.APE_CLI.Text = "Gil"
                  f.Button10.PerformClick()
                  Pulsar(f.Button8)
              End Sub)
        t.Enabled = True
        CobrarEnMetalico("2")
        Assert.Equal("2", CStr(Valor(bd, "SELECT cliente FROM tickets")))
    End Sub

    ' The gift receipt in English prints the shop's city, the client's name apart from the surname, and "??????" under the amount heading.
    <Fact>
    Public Sub Ticket_regalo_en_ingles_con_ciudad_y_cliente()
        Dim bd = Caja("tpvregalo")
        D_TPV.My.Settings.idioma = "3"
        Try
            Dim t = Forms.tpv
            Modal(Sub() t.Button22.PerformClick(), Teclear("1001"))
            t.fam1.PerformClick()
            t.art2.PerformClick()
            Dim texto = Impreso(Sub() t.Button62.PerformClick(), bd)
            Assert.Contains("Teruel", texto)
            Assert.Contains("Client:Ana Ruiz", texto)
            Assert.Matches("Agua 50cl\s+1\s+\?{6}", texto)
        Finally
            D_TPV.My.Settings.idioma = "1"
        End Try
    End Sub

    ' The receipt by VAT rates in English prints the city, the client's name apart from the surname, and a line discount below 1 %.
    <Fact>
    Public Sub Ticket_por_ivas_en_ingles_con_ciudad_cliente_y_descuento_de_linea()
        Dim bd = Caja("tpvivas")
        D_TPV.My.Settings.idioma = "3" : D_TPV.My.Settings.impr_ticket_auto = "1" : D_TPV.My.Settings.ticket_ivas = True
        ' The second article has VAT code 5, the sixth rate (7 %), added by the user.
        Consulta(bd, "INSERT INTO tipos_de_iva (ID, tipo) VALUES (5, '5'), (6, '7')")
        Consulta(bd, "UPDATE articulos SET iva = 5 WHERE id = 2")
        Try
            Dim t = Forms.tpv
            t.imprimir_Ticket_Aut.Text = "1"
            Modal(Sub() t.Button22.PerformClick(), Teclear("1001"))
            t.fam1.PerformClick()
            Modal(Sub() t.Button12.PerformClick(), Teclear("0,5"))
            t.cantidad.Text = "10"
            t.art2.PerformClick()
            Dim texto = Impreso(Sub() CobrarEnMetalico("20"), bd)
            Assert.Contains("Teruel", texto)
            Assert.Contains("Client:Ana Ruiz", texto)
            Assert.Contains("Maximum Discount: 0,5 %", texto)
            Assert.Contains("Amount saved in Discount of lines:0,1", texto)
            Assert.Contains("VAT base 7 % = 18,60", texto) : Assert.Contains("VAT 7 % = 1,30", texto)
        Finally
            D_TPV.My.Settings.idioma = "1" : D_TPV.My.Settings.ticket_ivas = False
        End Try
    End Sub

    ' The ticket by VAT rates reports why its lines can't be read when the connection won't open.
    <Fact>
    Public Sub Ticket_por_ivas_avisa_si_no_conecta()
        Dim bd = Caja("tpvivc")
        D_TPV.My.Settings.ticket_ivas = True
        Try
            Forms.Form1.dbCon = New MySqlConnection(Forms.Form1.cadena_conexion(Servidor, Usuario, "otra", bd))
            Dim avisos = Modal(Sub() GetType(tpv).GetMethod("imprimir_ticket", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.tpv, Nothing))
            Assert.Contains(avisos, Function(a) a.Contains("Access denied"))
        Finally
            D_TPV.My.Settings.ticket_ivas = False
        End Try
    End Sub

    ' A session's cash count with no tickets prints an average ticket of 0,00, not NaN.
    <Fact>
    Public Sub Arqueo_sin_tickets_imprime_media_cero()
        Dim bd = Caja("tpvarq0")
        Dim t = Forms.tpv
        t.TabControl1.SelectedTab = t.TabPage2
        Assert.Matches("Media Tickets .*Tickets\) = 0,00", Impreso(Sub() t.Button66.PerformClick(), bd))
    End Sub

    ' The customers' balances at the cash count go on to further pages when they pass the page bottom.
    <Fact>
    Public Sub Arqueo_con_saldo_de_clientes_sigue_en_otra_pagina()
        Dim bd = Caja("tpvarqcli")
        D_TPV.My.Settings.imprimir_saldo_clientes_al_arquear = "1"
        Try
            Consulta(bd, "INSERT INTO clientes (nombre, apellidos, saldo) VALUES " & String.Join(",", Enumerable.Range(1, 150).Select(Function(i) "('Cliente" & i & "', 'Final', 1)")))
            Dim t = Forms.tpv
            t.TabControl1.SelectedTab = t.TabPage2
            Dim texto = Impreso(Sub() t.Button66.PerformClick(), bd)
            Assert.Equal(150, Text.RegularExpressions.Regex.Matches(texto, "Cliente\d+ Final").Count)
            Assert.Contains("D-TPV v.", texto)
            Assert.Equal(1, Text.RegularExpressions.Regex.Matches(texto, "Total Ventas Contado").Count)
        Finally
            D_TPV.My.Settings.imprimir_saldo_clientes_al_arquear = "0"
        End Try
    End Sub

    ' The French customer list prints its operator row and its column headings once, under it.
    <Fact>
    Public Sub Listado_de_clientes_en_frances_con_su_vendedor()
        Dim bd = Caja("tpvlcf")
        Dim t = Forms.tpv
        t.TabControl1.SelectedTab = t.TabPage3
        D_TPV.My.Settings.idioma = "2"
        Dim texto = Impreso(Sub() t.Button32.PerformClick(), bd)
        D_TPV.My.Settings.idioma = "1"
        Assert.Contains("Réalisé par: Encargado", texto)
        Assert.Equal(1, Text.RegularExpressions.Regex.Matches(texto, "S\. Reg\.").Count)
    End Sub

    ' A customer list longer than a page goes on to the next page, with no customer lost.
    <Fact>
    Public Sub Listado_de_clientes_largo_sigue_en_otra_pagina()
        Dim bd = Caja("tpvlcl")
        Consulta(bd, "INSERT INTO clientes (nombre, apellidos) VALUES " & String.Join(",", Enumerable.Range(1, 150).Select(Function(i) "('Cliente" & i & "', 'Final')")))
        Dim t = Forms.tpv
        t.TabControl1.SelectedTab = t.TabPage3
        Dim texto = Impreso(Sub() t.Button32.PerformClick(), bd)
        Assert.Equal(150, Text.RegularExpressions.Regex.Matches(texto, "Cliente\d+ Final").Count)
    End Sub

    ' Guards cargar_Datos_art: an article after a pyrotechnic one gets no stale M.R./D.R., and a deleted article adds no line.
    <Fact>
    Public Sub Articulo_tras_uno_pirotecnico_y_articulo_borrado()
        Dim bd = Caja("tpvmr")
        Consulta(bd, "UPDATE articulos SET pirotecnia = '1', mr = 0.5, dr = 3 WHERE id = 1")
        Dim t = Forms.tpv
        t.fam1.PerformClick()
        t.art1.PerformClick()
        t.art2.PerformClick()
        Dim tabla = "temp_linea_" & t.Ntpv.Text & "_" & t.Nsesion.Text & "_" & t.Nticket.Text
        Assert.Equal("0,5|3 0|0", CStr(Valor(bd, "SELECT GROUP_CONCAT(CONCAT(mr,'|',dr) ORDER BY id SEPARATOR ' ') FROM " & tabla)))
        ' Deleted while its button still shows it: no line, not one of the article sold before.
        Consulta(bd, "DELETE FROM articulos WHERE id = 1")
        t.art1.PerformClick()
        Assert.Equal(2, Lineas())
        CobrarEnMetalico("5")
    End Sub

    ' Guards the stock a sale takes: an article whose ingredient is gone takes none, and 0,5 is taken as 0,5.
    <Fact>
    Public Sub Stock_de_ingredientes_al_cobrar_con_saldo()
        Dim antes = D_TPV.My.Settings.controlar_stock
        D_TPV.My.Settings.controlar_stock = "1"
        Try
            ' No ticket yet, as at a start: opening the till makes the ticket's scan table.
            Forms.tpv.Nticket.Text = "---"
            Dim bd = Caja("tpvstock")
            Consulta(bd, "INSERT INTO ingredientes (id, descripcion, stock) VALUES (1, 'Cafe en grano', 10)")
            Consulta(bd, "UPDATE articulos SET ingrediente = IF(id = 1, 1, 7), cant_ingrediente = IF(id = 1, 0.5, 1)")
            Consulta(bd, "UPDATE clientes SET saldo = 50 WHERE id = 1")
            ' The article window's ingredient list, as a start with this database fills it.
            Forms.Form1.llenar_listas_art(Forms.datosarttemp)
            Dim t = Forms.tpv
            Modal(Sub() t.Button22.PerformClick(), Teclear("1001"))
            t.fam1.PerformClick()
            t.art1.PerformClick()
            t.cantidad.Text = "2"
            t.art2.PerformClick()
            Assert.Empty(Modal(Sub() t.cerrar_Ticket.PerformClick(), Sub(f) If f Is Forms.fpago Then Pulsar(Forms.fpago.Button3)))
            Assert.Equal(9.5, CDbl(Valor(bd, "SELECT stock FROM ingredientes WHERE id = 1")))
        Finally
            D_TPV.My.Settings.controlar_stock = antes
        End Try
    End Sub

    ' Stock control turned on with a ticket open: the first sale makes the ticket's scan table and its ingredient is used.
    <Fact>
    Public Sub Stock_de_ingredientes_activado_con_el_ticket_abierto()
        Dim antes = D_TPV.My.Settings.controlar_stock
        D_TPV.My.Settings.controlar_stock = "0"
        Try
            Forms.tpv.Nticket.Text = "---"
            Dim bd = Caja("tpvscan")
            Consulta(bd, "INSERT INTO ingredientes (id, descripcion, stock) VALUES (1, 'Cafe en grano', 10)")
            Consulta(bd, "UPDATE articulos SET ingrediente = 1, cant_ingrediente = 0.5 WHERE id = 1")
            Consulta(bd, "UPDATE clientes SET saldo = 50 WHERE id = 1")
            Forms.Form1.llenar_listas_art(Forms.datosarttemp)
            D_TPV.My.Settings.controlar_stock = "1"
            Dim t = Forms.tpv
            Modal(Sub() t.Button22.PerformClick(), Teclear("1001"))
            t.fam1.PerformClick()
            t.cantidad.Text = "2"
            t.art1.PerformClick()
            Assert.Empty(Modal(Sub() t.cerrar_Ticket.PerformClick(), Sub(f) If f Is Forms.fpago Then Pulsar(Forms.fpago.Button3)))
            Assert.Equal(9.0, CDbl(Valor(bd, "SELECT stock FROM ingredientes WHERE id = 1")))
        Finally
            D_TPV.My.Settings.controlar_stock = antes
        End Try
    End Sub

    ' Guards actualizar_ticket: a time-billed line keeps its exact price per minute and counts the minutes past midnight.
    <Fact>
    Public Sub Linea_por_minutos_pasada_la_medianoche()
        Dim bd = Caja("tpvmin")
        Consulta(bd, "UPDATE articulos SET tarificacion_minutos = '1', minutos_minimos = 1, minutos_gratis = 0 WHERE id = 1")
        Dim t = Forms.tpv
        t.fam1.PerformClick()
        t.art1.PerformClick()
        ' The line as 5,00 for its first hour, begun ten minutes after this time of day: yesterday.
        ClicFila(0)
        Modal(Sub() t.Button24.PerformClick(),
              Sub(f)
                  If f Is Forms.mod_lin Then Forms.mod_lin.Desc.Text = "[" & Now.AddMinutes(10).ToString("HH:mm") & "] Cafe solo" : Forms.mod_lin.cant.Text = "60" : Forms.mod_lin.importe.Text = "5" : Pulsar(Forms.mod_lin.Button1)
              End Sub)
        Dim tabla = "temp_linea_" & t.Ntpv.Text & "_" & t.Nsesion.Text & "_" & t.Nticket.Text
        Dim r = Consulta(bd, "SELECT cant, importe FROM " & tabla).Rows(0)
        Assert.InRange(CInt(r("cant")), 1429, 1431)
        Assert.Equal((CInt(r("cant")) * 5 / 60).ToString("0.00"), r("importe"))
    End Sub

    ' Voucher for a ticket: a short code loads nothing (no crash), another till's ticket of the same number is not listed, and the returned goods go back to stock.
    <Fact>
    Public Sub Vale_por_ticket_con_codigo_corto_y_reposicion_de_stock()
        Dim bd = Caja("tpvvxt")
        Dim t = Forms.tpv
        t.fam1.PerformClick()
        t.cantidad.Text = "3"
        t.art2.PerformClick()
        Dim tk = t.Nticket.Text
        CobrarEnMetalico("6")
        Consulta(bd, "INSERT INTO ingredientes (id, descripcion, stock) VALUES (2, 'Agua', 10)")
        ' Till 2's ticket with the same number is not listed.
        Consulta(bd, "INSERT INTO l_tickets (N_ticket, cod_art, desc_Art, num_Art, TOTAL_IMPORTE, tpv) VALUES ('" & tk & "', '2', 'Agua 50cl', '5', '5,00', '2')")
        t.Button30.PerformClick()
        Forms.vales.Button2.PerformClick()
        Dim x = Forms.vale_X_ticket
        x.n_cb_ticket.Text = "1010001"
        x.n_cb_ticket.Text = "101" & t.Nsesion.Text.PadLeft(4, "0"c) & "0" & tk.PadLeft(7, "0"c)
        Assert.Equal(1, x.DataGrid4.RowCount)
        x.DataGrid4.Rows(0).Cells("Seleccion").Value = True
        x.fechalistados2.Text = Format(Now.AddDays(30), "yyyy-MM-dd")
        x.Button3.PerformClick()
        Assert.Equal(13.0, CDbl(Valor(bd, "SELECT stock FROM ingredientes WHERE id = 2")))
    End Sub

    ' A combo's component line: it goes to the kitchen as its article does (first component) and carries no amount of its own (third).
    <Fact>
    Public Sub Combinado_linea_del_componente()
        Dim bd = Caja("tpvcomb")
        Consulta(bd, "INSERT INTO ingredientes (id, descripcion, pc1) VALUES (1, 'Hielo', '0'), (2, 'Limon', '0,5')")
        Consulta(bd, "UPDATE articulos SET combinable = '1', imprimir_cocina = '1', ingpos1 = 1, ingcant1 = 1, ingpos3 = 2, ingcant3 = 1 WHERE id = 2")
        Forms.Form1.llenar_listas_art(Forms.datosarttemp)
        Dim t = Forms.tpv
        t.fam1.PerformClick()
        For Each b In {Forms.ventcomb.art1, Forms.ventcomb.art3}
            Modal(Sub() t.art2.PerformClick(), Sub(f)
                                                   If f Is Forms.ventcomb Then Pulsar(b)
                                               End Sub)
            reactivar_ventanas()
        Next
        Dim lineas = "temp_linea_" & t.Ntpv.Text & "_" & t.Nsesion.Text & "_" & t.Nticket.Text
        Assert.Equal("I-1|1,I-2|1", CStr(Valor(bd, "SELECT GROUP_CONCAT(cod_articulo, '|', impr_coci ORDER BY id) FROM " & lineas & " WHERE cod_articulo LIKE 'I-%'")))
        CobrarEnMetalico("10")
        Assert.Equal("2,00|0|2,50|0", CStr(Valor(bd, "SELECT GROUP_CONCAT(TOTAL_IMPORTE_SDTO ORDER BY id SEPARATOR '|') FROM l_tickets")))
    End Sub

    ' A combo whose component has an empty price adds no line, and queues no stock for that sale either.
    <Fact>
    Public Sub Combinado_con_precio_vacio_no_toca_el_stock()
        Dim antes = D_TPV.My.Settings.controlar_stock
        D_TPV.My.Settings.controlar_stock = "1"
        Try
            Forms.tpv.Nticket.Text = "---" ' as at a start, so opening the till makes the ticket's scan table
            Dim bd = Caja("tpvcombv")
            Consulta(bd, "INSERT INTO ingredientes (id, descripcion, pc1) VALUES (1, 'Hielo', '')")
            Consulta(bd, "UPDATE articulos SET combinable = '1', ingpos1 = 1, ingcant1 = 1 WHERE id = 2")
            Forms.Form1.llenar_listas_art(Forms.datosarttemp)
            Dim t = Forms.tpv
            t.fam1.PerformClick()
            Dim fallo As Exception = Nothing
            Modal(Sub() t.art2.PerformClick(), Sub(f)
                                                   If f Is Forms.ventcomb Then
                                                       Try : Forms.ventcomb.art1.PerformClick() : Catch ex As Exception : fallo = ex : End Try
                                                       f.Hide()
                                                   End If
                                               End Sub)
            reactivar_ventanas()
            Assert.IsType(Of InvalidCastException)(fallo) ' the click ran and stopped at the price
            Assert.Equal(0, Lineas())
            Assert.Equal(0, CInt(Valor(bd, "SELECT COUNT(*) FROM temp_scan_" & t.Ntpv.Text & "_" & t.Nsesion.Text & "_" & t.Nticket.Text)))
        Finally
            D_TPV.My.Settings.controlar_stock = antes
        End Try
    End Sub

    ''' <summary>The till's ticket, filled by lineas for the client of card 1001, printed as the designed invoice on printer type tipo ("2" A5, "3" A4) in idioma.</summary>
    Private Shared Function Factura_disenada(bd As String, tipo As String, idioma As String, lineas As Action) As String
        Consulta(bd, "INSERT INTO d_tar (NOMBRE, empre_Y, nom_cli_X, nom_cli_Y) VALUES ('A4', '20', '60', '160')")
        Dim dt = Forms.dise_tarj
        dt.Show() : Forms.Form1.llenardiseños() : dt.disenos.SelectedIndex = 1 : dt.CargarToolStripMenuItem.PerformClick() : dt.Hide()
        ' Set after the layout is loaded (which saves the settings), so no later run inherits them.
        D_TPV.My.Settings.dise_per = "1" : D_TPV.My.Settings.idioma = idioma
        Dim t = Forms.tpv
        t.impresora_facturas.Text = "PDF" : t.tipo_impresora_facturas.Text = tipo
        Dim f = Forms.alta_facturas_A_clientes_tpv
        Modal(Sub() t.Button22.PerformClick(), Teclear("1001"))
        t.fam1.PerformClick()
        lineas()
        Dim texto = Impreso(Sub() Modal(Sub() t.Button6.PerformClick(),
                                        Sub(d)
                                            If d IsNot f Then Exit Sub
                                            f.Button10.PerformClick()
                                            Pulsar(f.Button8)
                                        End Sub), bd)
        ' Back to the settings the other tests take, and to a ticket with no client.
        D_TPV.My.Settings.dise_per = "" : D_TPV.My.Settings.idioma = "1"
        t.Button21.PerformClick()
        Return texto
    End Function

    ' The designed A4 invoice in English: name and surname apart, ten over three as a unit price rounded to 3,33.
    <Fact>
    Public Sub Factura_A4_disenada_en_ingles_con_nombre_y_precio_unitario()
        Dim bd = Caja("tpvfaca4")
        Dim t = Forms.tpv
        Dim texto = Factura_disenada(bd, "3", "3",
                                     Sub()
                                         t.art1.PerformClick()
                                         ClicFila(0)
                                         Modal(Sub() t.Button24.PerformClick(),
                                               Sub(d)
                                                   If d Is Forms.mod_lin Then Forms.mod_lin.cant.Text = "3" : Forms.mod_lin.importe.Text = "10" : Pulsar(Forms.mod_lin.Button1)
                                               End Sub)
                                     End Sub)
        Assert.Contains("Ana Ruiz", texto)
        ' The unit price column falls off the page under Mono (README); an unrounded price would print at x 0.
        Assert.Contains("Cafe solo", texto)
        Assert.DoesNotContain("3,333", texto)
    End Sub

    ' The designed invoice of a long ticket goes on to a second page: every line printed once, the totals once, below them.
    <Fact>
    Public Sub Factura_disenada_larga_sigue_en_otra_pagina()
        Dim bd = Caja("tpvfacl")
        Dim texto = Factura_disenada(bd, "2", "1", Sub()
                                                       For i = 1 To 40 : Forms.tpv.art1.PerformClick() : Next
                                                   End Sub)
        Assert.Equal(40, Text.RegularExpressions.Regex.Matches(texto, "Cafe solo").Count)
        Assert.Equal(1, Text.RegularExpressions.Regex.Matches(texto, "TOTAL IMPORTE").Count)
        Assert.True(texto.LastIndexOf("Cafe solo") < texto.IndexOf("Base Imponible"))
        ' On A4 the group's subtotal, of all 70 lines, follows its last rows on the next page (under
        ' Mono the lower part of an A4 page falls off the paper, README).
        bd = Caja("tpvfacl")
        texto = Factura_disenada(bd, "3", "1", Sub()
                                                   For i = 1 To 70 : Forms.tpv.art1.PerformClick() : Next
                                               End Sub)
        Assert.Contains("Sub Total Bebidas = 77,00", texto)
    End Sub

    ' The duplicate ticket prints a short amount ("2", as the line editor stores it) in its column, not over the description.
    <Fact>
    Public Sub Duplicado_del_ticket_con_importe_corto_en_su_columna()
        Dim bd = Caja("tpvdup")
        Dim t = Forms.tpv
        t.fam1.PerformClick()
        t.art1.PerformClick()
        ClicFila(0)
        Modal(Sub() t.Button24.PerformClick(),
              Sub(d)
                  If d Is Forms.mod_lin Then Forms.mod_lin.importe.Text = "2" : Pulsar(Forms.mod_lin.Button1)
              End Sub)
        CobrarEnMetalico("2")
        Assert.Matches("Cafe solo\s+1\s+2\s", Impreso(Sub() t.Button4.PerformClick(), bd))
    End Sub
End Class
