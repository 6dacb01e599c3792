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
End Class
