Imports D_TPV

''' <summary>
''' The restaurant — dining rooms (configmesas), tables and diners (tpv_mesas_2), the
''' virtual menu (Carta_Virtual) whose orders the till (tpv) charges, the virtual dining room.
''' </summary>
Public Class RestauranteTests

    ''' <summary>
    ''' Runs accion while a UI timer answers the modal windows it opens: a message box
    ''' gets "Yes" when it offers it (else it is closed) and its text is kept in the returned list;
    ''' any other modal form goes to enDialogo once.
    ''' </summary>
    Private Shared Function Modal(accion As Action, Optional enDialogo As Action(Of Form) = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        Dim vistos As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       If vistos.Contains(f) Then Continue For
                                       vistos.Add(f)
                                       textos.Add(String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                           .Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) Convert.ToString(c.GetValue(f)))))
                                       Dim si = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                       If si IsNot Nothing Then f.BeginInvoke(Sub() si.PerformClick()) Else f.Close()
                                   ElseIf f.Modal AndAlso f.Visible AndAlso enDialogo IsNot Nothing AndAlso Not vistos.Contains(f) Then
                                       vistos.Add(f)
                                       f.BeginInvoke(Sub()
                                                         Try
                                                             enDialogo(f)
                                                         Catch ex As Exception
                                                             Console.WriteLine("enDialogo: " & ex.ToString)
                                                         End Try
                                                     End Sub)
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

    ''' <summary>
    ''' What the program does on Idle (My/ApplicationEvents.vb, not started under the test runner): the windows
    ''' that a dialog which hid itself left disabled under Mono are enabled again.
    ''' </summary>
    Private Shared Sub Reactivar()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Enabled = True
        Next
    End Sub

    ''' <summary>The keypad (entrdat) answered with texto.</summary>
    Private Shared Function Teclado(texto As String) As Action(Of Form)
        Return Sub(f)
                   Dim e = TryCast(f, entrdat)
                   If e Is Nothing Then Exit Sub
                   e.TextBox1.Text = texto
                   e.Button1.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Configurar_comedores()
        Dim bd = NuevaBD("comedores")
        Forms.Form1.RestauranteMenu.DropDownItems(0).PerformClick()
        Dim c = Forms.configmesas
        Assert.Equal("3", c.coddepartamento.Text)
        ' An empty description is refused.
        Assert.Equal(1, Modal(Sub() c.Button1.PerformClick()).Count)
        c.descdepartamento.Text = "Patio" : c.Button1.PerformClick()
        c.descdepartamento.Text = "Barra" : c.Button1.PerformClick()
        Assert.Equal(4, c.DataGrid2.RowCount)
        ' A room picked in the grid is renamed; an empty name is refused.
        c.descdepartamenton.Text = "" : c.coddepartamenton.Text = "1" : c.guardep.Enabled = True
        Assert.Equal(1, Modal(Sub() c.guardep.PerformClick()).Count)
        c.descdepartamenton.Text = "Salon grande" : c.guardep.PerformClick()
        Assert.Equal("Salon grande,Terraza,Patio,Barra", String.Join(",", Consulta(bd, "SELECT descripcion FROM comedores ORDER BY id").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
        c.Close()
    End Sub

    ''' <summary>
    ''' A family charged as a whole (one price for the family), pressed on the virtual menu after a
    ''' family of another group: its line takes its own family's group.
    ''' </summary>
    <Fact>
    Public Sub Carta_virtual_cobro_de_familia_lleva_su_grupo()
        Dim bd = NuevaBD("cartagrupo")
        D_TPV.My.Settings.no_mos_anot_ini = "1"
        Consulta(bd, "INSERT INTO familias (id, descripcion, pagina, posicion, grupo) VALUES (5, 'Platos', '1', '1', '2')")
        Consulta(bd, "INSERT INTO familias (id, descripcion, pagina, posicion, grupo, cobro_unico, precio_c_iva) VALUES (6, 'Menu', '1', '3', '1', '1', '9,50')")
        Modal(Sub() Forms.Form1.RestauranteMenu.DropDownItems(1).PerformClick(), Teclado("1"))
        Dim c = Forms.Carta_Virtual
        c.fam1.PerformClick() : c.fam3.PerformClick()
        Dim lineas = "temp_linea_" & c.Ntpv.Text & "_" & c.Nsesion.Text & "_" & c.Nticket.Text
        Assert.Equal("Menu|9,5|1", CStr(Valor(bd, "SELECT CONCAT(articulo,'|',importe,'|',grupo) FROM " & lineas)))
        ' The ticket emptied, the waiter leaves the virtual menu.
        Consulta(bd, "DELETE FROM " & lineas)
        c.actualizar_ticket()
        c.Button1.PerformClick()
        c.Close()
        Reactivar()
    End Sub

    ''' <summary>
    ''' A waiter opens the virtual menu, orders two dishes (one twice), unlocks the table button
    ''' (a wrong password first), picks room 1 table 2 with 6 diners and ends the order; the till
    ''' recalls it with its room, table, lines and total.
    ''' </summary>
    <Fact>
    Public Sub Pedido_de_mesa_por_la_carta_virtual_hasta_la_caja()
        Dim bd = NuevaBD("carta")
        D_TPV.My.Settings.no_mos_anot_ini = "1" : D_TPV.My.Settings.pass_cv = "1234"
        Consulta(bd, "INSERT INTO familias (id, descripcion, pagina, posicion, grupo) VALUES (5, 'Platos', '1', '1', '2')")
        ' Dish 1 goes to the kitchen; its name marks this test's kitchen slip on the shared PDF printer.
        Dim marca = "Paella" & bd.Substring(bd.Length - 8)
        Consulta(bd, "UPDATE articulos SET familia = 5, pagina = 1, posicion = 1, imprimir_cocina = '1', descripcion = '" & marca & "' WHERE id = 1")
        Consulta(bd, "UPDATE articulos SET familia = 5, pagina = 1, posicion = 4 WHERE id = 2")
        ' The kitchen slip prints the company's NIF: it marks this test's slips.
        Consulta(bd, "UPDATE empresa SET nif = '" & bd & "'")
        Modal(Sub() Forms.Form1.RestauranteMenu.DropDownItems(1).PerformClick(), Teclado("1"))
        Dim c = Forms.Carta_Virtual
        ' Waiter 1, identified on opening, serves the order.
        Assert.Equal("Encargado", c.Nvend.Text)
        Assert.Equal("Platos", c.fam1.Text)
        c.fam1.PerformClick()
        Assert.Equal(marca, c.art1.Text) : Assert.Equal("Agua 50cl", c.art4.Text)
        c.art1.PerformClick() : c.art4.PerformClick() : c.art1.PerformClick()
        Assert.Equal("3,20", c.total.Text)
        ' Tables stay locked until the right password.
        Assert.Equal(1, Modal(Sub() c.Button3.PerformClick(), Teclado("99")).Count)
        Assert.False(c.Button14.Enabled)
        Modal(Sub() c.Button3.PerformClick(), Teclado("1234"))
        Dim mesas As String = "", comensales As String = ""
        Modal(Sub() c.Button14.PerformClick(), Sub(f)
                                                    Dim m = CType(f, tpv_mesas_2)
                                                    m.fam1.PerformClick()
                                                    mesas = m.art1.Text & "," & m.art2.Text & "," & m.art3.Text
                                                    m.art2.PerformClick()
                                                    comensales = m.N_comensales.Text
                                                    m.Button38.PerformClick()
                                                    m.Button1.PerformClick()
                                                End Sub)
        Reactivar()
        Assert.Equal("Mesa 1,Mesa 2,Mesa 3", mesas) : Assert.Equal("2", comensales)
        Assert.Equal("1/2", c.comedor.Text & "/" & c.nmesa.Text)
        Assert.Equal("6", CStr(Valor(bd, "SELECT n_comensales_temp FROM mesas WHERE id = 2")))
        Dim tk = c.Nticket.Text
        Modal(Sub() c.aparcar_boton.PerformClick())
        Assert.Equal(CStr(CInt(tk) + 1), c.Nticket.Text)
        Assert.Equal({"Encargado"}, Consulta(bd, "SELECT DISTINCT Nombre_camarero FROM l_tickets_apar").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
        Assert.Equal("1,10+1,00+1,10", String.Join("+", Consulta(bd, "SELECT total_importe FROM l_tickets_apar WHERE n_ticket = '" & tk & "' AND comedor = '1' AND mesa = '2' ORDER BY id").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
        Assert.Equal("3,20", CStr(Valor(bd, "SELECT importe FROM tickets_apar WHERE ticket = '" & tk & "' AND mesa = '2'")))
        ' The waiter leaves the virtual menu (its ticket is empty now) for the main window.
        c.Button1.PerformClick()
        Assert.False(Forms.Form1.modo_Carta)
        ' The till opens from the menu, recalls the parked table from its parked list and charges it
        ' ("Cierre rápido"); the kitchen printer (the PDF printer) gets the dishes marked for the kitchen.
        With D_TPV.My.Settings
            .no_ident_cama_tpv = "1" : .impr_ticket_auto = "0" : .cajon_conectado = "0" : .usar_display = "0"
            .controlar_tags = "0" : .intro_imp_caja = "0" : .idioma = "1"
            .tiene_impre_cocina = "1" : .impr_cocina_Auto = "1" : .impresora_cocina = "PDF"
        End With
        Forms.Form1.abrir_tpv()
        Dim t = Forms.tpv
        Reactivar()
        t.Button17.PerformClick()
        Dim l = Forms.listtickapar
        Reactivar()
        Assert.Equal(1, l.DataGrid4.RowCount)
        l.GetType().GetMethod("DataGrid4_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {l.DataGrid4, New DataGridViewCellEventArgs(0, 0)})
        l.Button1.PerformClick()
        Assert.Equal({tk, "1", "2", "3", "3,20"}, {t.Nticket.Text, t.comedor.Text, t.nmesa.Text, CStr(t.DataGridView1.RowCount), t.total.Text})
        Dim cocina = Impreso(Sub() Modal(Sub() t.Button65.PerformClick()), marca)
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(cocina, marca).Count) : Assert.DoesNotContain("Agua", cocina)
        Assert.Equal(3.2, CDbl(Valor(bd, "SELECT importe_total FROM tickets WHERE n_ticket = '" & tk & "'")))
        Assert.Equal(3L, CLng(Valor(bd, "SELECT COUNT(*) FROM l_tickets WHERE n_ticket = '" & tk & "'")))
        Assert.Equal(0L, CLng(Valor(bd, "SELECT COUNT(*) FROM l_tickets_apar")))
        ' A ticket with no kitchen line prints no kitchen slip.
        t.fam1.PerformClick() : t.art4.PerformClick()
        Assert.Equal("", Impreso(Sub() Modal(Sub() t.Button65.PerformClick()), bd, 8))
        ' The till read this database's families when it loaded, and a window left open stays disabled under the
        ' next test's dialogs: the next test gets new ones.
        D_TPV.My.Settings.tiene_impre_cocina = "0"
        t.Close() : l.Close() : c.Close()
        Reactivar()
    End Sub
End Class
