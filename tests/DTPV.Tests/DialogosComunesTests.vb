Imports D_TPV

''' <summary>
''' The shared dialogs, driven as their callers drive them: the pickers (reclamado_por, the Form1
''' filler, preset answers, ShowDialog, answers read back), the entrdat keypad, the SoloNumeros
''' filter and the options window.
''' </summary>
Public Class DialogosComunesTests

    ''' <summary>
    ''' Runs accion once the modal dialog f is on screen (a timer ticks inside its message loop).
    ''' </summary>
    Private Shared Sub AlMostrarse(f As Form, accion As Action)
        ' ShowDialog blocks the caller, so the timer ticks inside the dialog's own message loop
        ' and waits for the dialog to become visible.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not f.Visible Then Exit Sub
                               ' The timer stops before accion runs, so accion runs once even if
                               ' it opens another message loop.
                               t.Stop()
                               accion()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Selects the row whose first cell is id and presses Aceptar.</summary>
    Private Shared Sub Elegir(rejilla As DataGridView, aceptar As Button, id As Integer)
        ' CInt reads the first cell as an integer id; First throws if no row has that id.
        Dim fila = rejilla.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = id)
        ' Setting CurrentCell selects the row that the Aceptar handler reads.
        rejilla.CurrentCell = fila.Cells(0)
        aceptar.PerformClick()
    End Sub

    <Fact>
    Public Sub Articulos_devuelve_el_articulo_elegido_con_el_precio_segun_el_origen()
        NuevaBD("dc_art")
        Dim a = Forms.Articulos
        ' The same article is chosen for both origins. Only the price differs: 0.2 for PROVEEDOR
        ' and 0.91 for CLIENTES.
        For Each origen In {"PROVEEDOR", "CLIENTES"}
            ' The caller and the preset answers are set again on each pass, before ShowDialog.
            a.reclamado_por = Forms.Form1
            Forms.Form1.llenararticulos_nuevo()
            a.respuesta_desc = "Seleccione Articulo" : a.respuesta_ref = "" : a.respuesta_precio_sin_iva = "0,00" : a.respuesta_tipo_iva = "1"
            a.ORIGEN = origen
            AlMostrarse(a, Sub() Elegir(a.DataGrid4, a.Button3, 2))
            a.ShowDialog()
            Assert.Equal("2", a.respuesta_id)
            Assert.Equal("Agua 50cl", a.respuesta_desc)
            Assert.Equal("AGU-50", a.respuesta_ref)
            Assert.Equal(If(origen = "PROVEEDOR", 0.2, 0.91), CDbl(a.respuesta_precio_sin_iva))
            Assert.Equal("1", a.respuesta_tipo_iva)
        Next
        ' Closed without a choice, the preset answers stay.
        a.reclamado_por = Forms.Form1
        a.respuesta_desc = "Seleccione Articulo"
        ' Button4 closes the list without a choice, so the preset description stays.
        AlMostrarse(a, Sub() a.Button4.PerformClick())
        a.ShowDialog()
        Assert.Equal("Seleccione Articulo", a.respuesta_desc)
    End Sub

    <Fact>
    Public Sub Los_selectores_devuelven_el_codigo_de_la_fila_elegida()
        NuevaBD("dc_cod")
        Dim f = Forms.Form1
        f.llenar_paises_paises()
        ' "0000" is preset so a changed answer shows the choice, padded to four digits: row 2
        ' answers "0002".
        Forms.paises.reclamado_por = f : Forms.paises.respuesta = "0000"
        AlMostrarse(Forms.paises, Sub() Elegir(Forms.paises.DataGrid4, Forms.paises.Button3, 2))
        ' Each list is re-enabled before ShowDialog, in case an earlier use left it disabled.
        Forms.paises.Enabled = True
        Forms.paises.ShowDialog()
        Assert.Equal("0002", Forms.paises.respuesta)

        ' Provincias lists only the provinces of the country in its cod_pais.
        Dim p = Forms.Provincias
        p.reclamado_por = f : p.cod_pais.Text = "0002" : p.respuesta = "0000"
        ' -1 stays only if the timer never ran; the check expects exactly 1 listed row.
        Dim listadas As Integer = -1
        AlMostrarse(p, Sub()
                           listadas = p.DataGrid4.Rows.Count
                           Elegir(p.DataGrid4, p.Button3, 4)
                       End Sub)
        p.Enabled = True
        p.ShowDialog()
        Assert.Equal(1, listadas)
        Assert.Equal("0004", p.respuesta)

        f.llenar_formas_depago_formas_de_pago()
        Forms.FORMAS_DE_PAGO.reclamado_por = f : Forms.FORMAS_DE_PAGO.respuesta = "0000"
        AlMostrarse(Forms.FORMAS_DE_PAGO, Sub() Elegir(Forms.FORMAS_DE_PAGO.DataGrid4, Forms.FORMAS_DE_PAGO.Button3, 3))
        Forms.FORMAS_DE_PAGO.Enabled = True
        Forms.FORMAS_DE_PAGO.ShowDialog()
        Assert.Equal("0003", Forms.FORMAS_DE_PAGO.respuesta)

        f.showgrid2()
        Forms.Locales.reclamado_por = f : Forms.Locales.respuesta = "0000"
        AlMostrarse(Forms.Locales, Sub() Elegir(Forms.Locales.DataGrid4, Forms.Locales.Button3, 1))
        Forms.Locales.Enabled = True
        Forms.Locales.ShowDialog()
        Assert.Equal("0001", Forms.Locales.respuesta)

        f.llenar_PROVEEDORES()
        ' Supplier codes are padded to six digits: row 2 answers "000002".
        Forms.proveedores.reclamado_por = f : Forms.proveedores.respuesta = "000000"
        AlMostrarse(Forms.proveedores, Sub() Elegir(Forms.proveedores.DataGrid4, Forms.proveedores.Button3, 2))
        Forms.proveedores.Enabled = True
        Forms.proveedores.ShowDialog()
        Assert.Equal("000002", Forms.proveedores.respuesta)

        ' Opened from the menu (nobody waiting) a choice answers nothing and the list stays open.
        Forms.proveedores.reclamado_por = Forms.proveedores : Forms.proveedores.respuesta = "000000"
        Dim abierta As Boolean
        AlMostrarse(Forms.proveedores, Sub()
                                           Elegir(Forms.proveedores.DataGrid4, Forms.proveedores.Button3, 1)
                                           ' Visibility is read right after the choice. Button4
                                           ' then closes the list so that ShowDialog returns.
                                           abierta = Forms.proveedores.Visible
                                           Forms.proveedores.Button4.PerformClick()
                                       End Sub)
        Forms.proveedores.Enabled = True
        Forms.proveedores.ShowDialog()
        Assert.True(abierta)
        Assert.Equal("000000", Forms.proveedores.respuesta)
    End Sub

    <Fact>
    Public Sub El_teclado_pone_lo_tecleado_en_la_caja_del_que_lo_abre()
        NuevaBD("dc_tec")
        Dim caja As New TextBox With {.Text = "viejo"}
        Dim k = Forms.entrdat
        ' tecla finds a keypad button by its text in the teclado panel, and throws if none
        ' matches.
        Dim tecla = Function(t As String) k.teclado.Controls.Cast(Of Control).First(Function(b) b.Text = t)
        AlMostrarse(k, Sub()
                           ' Button2 is pressed before the keys, and the box ends as exactly
                           ' "HOLA1", with nothing of "viejo" left.
                           k.Button2.PerformClick()
                           For Each t In {"H", "O", "L", "A", "1"}
                               CType(tecla(t), Button).PerformClick()
                           Next
                           k.Button1.PerformClick()
                       End Sub)
        ' entdatos shows the keypad for caja in mode 0 and returns after Button1 closes it.
        k.entdatos(caja, Forms.Form1, 0)
        Assert.Equal("HOLA1", caja.Text)

        ' Identification modes start empty and offer digits only; Cancelar leaves the box alone.
        Dim letraVisible As Boolean = True
        AlMostrarse(k, Sub()
                           letraVisible = tecla("H").Visible
                           k.TextBox1.Text = "999"
                           k.Button3.PerformClick()
                       End Sub)
        ' In mode 1 the letter keys are hidden, and Button3 discards the "999" typed into the
        ' keypad.
        k.entdatos(caja, Forms.Form1, 1)
        Assert.False(letraVisible)
        Assert.Equal("HOLA1", caja.Text)
    End Sub

    <Fact>
    Public Sub SoloNumeros_rechaza_una_letra_y_deja_pasar_cifras()
        ' SoloNumeros returns the key code when it is allowed and 0 when it is not; code 8 passes
        ' too.
        Assert.Equal(0S, Modsolonumeros.SoloNumeros(Asc("a")))
        Assert.Equal(CShort(Asc("7")), SoloNumeros(Asc("7")))
        Assert.Equal(8S, SoloNumeros(8))
        ' Amounts take the regional decimal comma, not the point.
        Assert.Equal(CShort(Asc(",")), SoloNumeros(Asc(",")))
        Assert.Equal(0S, SoloNumeros(Asc(".")))
    End Sub

    <Fact>
    Public Sub Las_opciones_guardadas_se_leen_en_la_siguiente_ventana()
        Dim bd = NuevaBD("dc_opc")
        Dim o = Forms.opciones
        o.Show()
        o.TA1.Text = "Gracias" : o.txt_ticket.Text = "Ticket nº" : o.n_copias.Text = "2"
        o.CheckBox28.Checked = True : o.t_ocultar_Asis.Text = "7"
        o.Button1.PerformClick()
        Assert.Equal("Gracias", D_TPV.My.Settings.tp1)
        ' t_ocultar_Asis is stored in the configuracion table under the id 't_ocultar_asis.op',
        ' while TA1 goes to the setting tp1.
        Assert.Equal("7", Valor(bd, "SELECT valor FROM configuracion WHERE id = 't_ocultar_asis.op'"))
        ' A new instance is never shown, so its controls must be filled when it is created.
        Using otra As New opciones
            Assert.Equal("Gracias", otra.TA1.Text)
            Assert.Equal("Ticket nº", otra.txt_ticket.Text)
            Assert.Equal("2", otra.n_copias.Text)
            Assert.True(otra.CheckBox28.Checked)
            Assert.Equal("7", otra.t_ocultar_Asis.Text)
        End Using
    End Sub
End Class
