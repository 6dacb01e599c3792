Imports D_TPV

''' <summary>
''' Part 7: the sales screen (tpv) and its dialogs, driven as a user would from the main window.
''' </summary>
Public Class TpvTests

    ''' <summary>
    ''' Runs accion while a UI timer answers the modal windows it opens: message boxes are closed
    ''' (their text returned); each other modal form is handed once per showing to responder, which
    ''' fills it and posts its click with BeginInvoke.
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

    Private Shared Sub Pulsar(b As Control)
        b.FindForm().BeginInvoke(Sub() CType(b, Button).PerformClick())
    End Sub

    ''' <summary>A fresh database with a family on page 1 holding two articles, and the till opened from the menu.</summary>
    Private Shared Function Caja(prefijo As String) As String
        Dim bd = NuevaBD(prefijo)
        ' Each test starts with a new till window (the previous test's one is discarded).
        If D_TPV.My.MyProject.Forms.tpv IsNot Nothing Then Forms.tpv.Dispose()
        With D_TPV.My.Settings
            .no_mos_anot_ini = "1" : .no_ident_cama_tpv = "1" : .impr_ticket_auto = "0" : .cajon_conectado = "0"
            .usar_display = "0" : .controlar_tags = "0" : .intro_imp_caja = "0" : .idioma = "1"
        End With
        Consulta(bd, "INSERT INTO familias (id, descripcion, pagina, posicion, grupo, iva) VALUES (3, 'Bebidas', '1', '1', '1', '1')")
        Consulta(bd, "UPDATE articulos SET familia = 3, pagina = 1, posicion = id, pc1 = IF(id = 1, 1.10, 2.00)")
        Forms.Form1.ID_Usuario = "1" : Forms.Form1.N_usuario = "Encargado"
        Forms.Form1.abrir_tpv()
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
        Assert.Equal(0, Lineas())
    End Sub

    ''' <summary>Invokes a private handler of the till the way a click on a grid cell does.</summary>
    Private Shared Sub ClicFila(fila As Integer)
        GetType(tpv).GetMethod("DataGridView1_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(Forms.tpv, {Forms.tpv.DataGridView1, New DataGridViewCellEventArgs(1, fila)})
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
        l.Show()
        l.TextBox1.Text = "8400000000024"
        l.Button2.PerformClick()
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
        t.fam1.PerformClick()
        Modal(Sub() t.Button12.PerformClick(), Teclear("10"))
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
        Modal(Sub() t.Button31.PerformClick(), Teclear("50"))
        CobrarEnMetalico("10")
        Assert.Equal({"10"}, Importes(bd))
        Assert.Equal(0, Lineas())
    End Sub
End Class
