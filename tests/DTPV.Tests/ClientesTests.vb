Imports D_TPV

''' <summary>
''' Part 3: clients, recharges, points and the client lists.
''' </summary>
Public Class ClientesTests

    <Fact>
    Public Sub Recargar_suma_el_importe_y_la_recarga_gratuita_del_dia()
        Dim bd = NuevaBD("recarga")
        Dim dia = CInt(Now.DayOfWeek) + 1
        Forms.Form1.orden_clientes("UPDATE CONF_rec_Grat SET en_uso='1', h_desde='00:00', h_hasta='23:59', cada_x_euros=10, imp_rec_grat=2 WHERE ID=@d", "@d", dia)
        Dim r = Forms.recargar
        r.codigo.Text = "1" : r.cliente.Text = "Ana" : r.TextBox1.Text = "25"
        r.Show()
        r.Button31.PerformClick()
        Dim c = Consulta(bd, "SELECT saldo, saldo_regalo FROM clientes WHERE id=1").Rows(0)
        Assert.Equal(45.0, CDbl(c("saldo")))
        Assert.Equal(4.0, CDbl(c("saldo_regalo")))
        Assert.Equal(1L, CLng(Valor(bd, "SELECT COUNT(*) FROM recargas WHERE id_cliente=1 AND importe=25")))
    End Sub

    <Fact>
    Public Sub Clientes_lista_y_busca_con_y_sin_inactivos()
        Dim bd = NuevaBD("lista")
        Forms.Form1.orden_clientes("UPDATE clientes SET activo='0' WHERE id=2")
        Dim c = Forms.Clientes
        c.Show()
        c.CheckBox1.Checked = False
        c.que.Text = "600"
        Assert.Equal(1, c.DataGrid4.Rows.Count)
        c.CheckBox1.Checked = True
        Assert.Equal(2, c.DataGrid4.Rows.Count)
        c.que.Text = "Gil"
        Assert.Equal("2", c.DataGrid4.Rows(0).Cells(0).Value.ToString)
        c.Hide()
    End Sub

    <Fact>
    Public Sub Tarjetas_y_numeros_de_cliente()
        Dim bd = NuevaBD("tarjeta")
        Assert.Equal("3", Forms.Form1.ultcli())
        Assert.Equal(1, Forms.Form1.ex_TAR_cli("1001"))
        Assert.Equal(0, Forms.Form1.ex_TAR_cli("9999"))
        Dim r = Forms.f_ident.identificar_tarjeta("1002")
        Assert.Equal("Luis", r("nombre").ToString)
        Assert.Null(Forms.f_ident.identificar_tarjeta("9999"))
    End Sub
End Class
