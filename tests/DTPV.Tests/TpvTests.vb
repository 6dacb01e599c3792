Imports D_TPV

''' <summary>
''' Part 7: the sales screen — sessions, ticket numbers, cash notes and the Cash Cube machine.
''' </summary>
Public Class TpvTests

    <Fact>
    Public Sub Abrir_y_cerrar_sesion_con_su_nota_de_apertura()
        Dim bd = NuevaBD("tpv")
        D_TPV.My.Settings.no_mos_anot_ini = "1"
        Dim f = Forms.Form1
        Assert.False(f.tiene_sesion_Abierta("1"))
        f.abrir_sesion("1")
        Assert.True(f.tiene_sesion_Abierta("1"))
        Dim s = f.n_d_sesion
        Forms.tpv.Nlocal.Text = f.Nlocal.Text : Forms.tpv.Ntpv.Text = "1"
        Forms.anot_ini.Show()
        Forms.anot_ini.TextBox1.Text = "50"
        Forms.anot_ini.Button1.PerformClick()
        Assert.Equal("50", CStr(Valor(bd, "SELECT saldo_caja FROM anotaciones_de_caja WHERE sesion = " & s)))
        f.cerrar_sesion(s)
        Assert.False(f.tiene_sesion_Abierta("1"))
    End Sub

    <Fact>
    Public Sub El_numero_de_ticket_cuenta_los_aparcados()
        Dim bd = NuevaBD("tpvnum")
        Assert.Equal("1", Forms.Form1.ultticket())
        Consulta(bd, "INSERT INTO tickets (N_ticket, importe_total) VALUES ('4', '10')")
        Assert.Equal("5", Forms.Form1.ultticket())
        Consulta(bd, "INSERT INTO tickets_apar (ticket, importe) VALUES ('9', '3')")
        Assert.Equal("10", Forms.Form1.ultticket())
    End Sub

    <Fact>
    Public Sub Cash_Cube_cobra_y_rechaza_un_fin_sin_cobro()
        D_TPV.My.Settings.ip_cash_cube = "127.0.0.1" : D_TPV.My.Settings.puerto_cash_cube = "5800"
        Dim t = Forms.tpv
        Assert.Equal("ENDPAY;0", Mid(t.Enviar_comando_con_respuesta_cas_cube("ENDPAY"), 2, 8))
        Assert.Equal("STARTPAY;1", Mid(t.Enviar_comando_con_respuesta_cas_cube("STARTPAY;1250"), 2, 10))
        t.Enviar_comando_con_respuesta_cas_cube("INSERT;2000")
        Assert.Equal(Chr(2) & "1;3;0;2000;2000;" & Chr(3), t.Enviar_comando_con_respuesta_cas_cube("PAYSTATUS"))
        Assert.Equal("ENDPAY;1", Mid(t.Enviar_comando_con_respuesta_cas_cube("ENDPAY"), 2, 8))
    End Sub
End Class
