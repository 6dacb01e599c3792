''' <summary>
''' Form1's part for the shared dialogs: the fillers of the pickers' lists and the menu items that
''' open the lists of countries, provinces, payment methods, shops and suppliers and the options.
''' </summary>
Partial Class Form1

    Private Sub menu_comunes()
        Dim opcion As New ToolStripMenuItem("Opciones")
        AddHandler opcion.Click, Sub() opciones.Show()
        ConfiguracionMenu.DropDownItems.Add(opcion)
        Dim lista As New ToolStripMenuItem("Paises")
        AddHandler lista.Click, Sub()
                                    paises.reclamado_por = paises
                                    llenar_paises_paises()
                                    paises.ShowDialog()
                                End Sub
        ConfiguracionMenu.DropDownItems.Add(lista)
        lista = New ToolStripMenuItem("Provincias")
        AddHandler lista.Click, Sub()
                                    Provincias.reclamado_por = Provincias
                                    Provincias.ShowDialog()
                                End Sub
        ConfiguracionMenu.DropDownItems.Add(lista)
        lista = New ToolStripMenuItem("Formas de Pago")
        AddHandler lista.Click, Sub()
                                    FORMAS_DE_PAGO.reclamado_por = FORMAS_DE_PAGO
                                    llenar_formas_depago_formas_de_pago()
                                    FORMAS_DE_PAGO.ShowDialog()
                                End Sub
        ConfiguracionMenu.DropDownItems.Add(lista)
        lista = New ToolStripMenuItem("Locales")
        AddHandler lista.Click, Sub()
                                    Locales.reclamado_por = Locales
                                    showgrid2()
                                    Locales.ShowDialog()
                                End Sub
        ConfiguracionMenu.DropDownItems.Add(lista)
        lista = New ToolStripMenuItem("Proveedores")
        AddHandler lista.Click, Sub()
                                    proveedores.reclamado_por = proveedores
                                    llenar_PROVEEDORES()
                                    proveedores.ShowDialog()
                                End Sub
        ProveedoresMenu.DropDownItems.Add(lista)
    End Sub

    ''' <summary>
    ''' Fills a picker's grid with the rows of a query (parameters as name/value pairs).
    ''' </summary>
    Private Sub llenar_rejilla(ByVal rejilla As DataGridView, ByVal sql As String, ByVal ParamArray parametros() As Object)
        Dim tabla As New DataTable
        Try
            tabla = tabla_sql(sql, parametros)
        Catch ex As Exception
            gestion_de_error(ex.Message)
        End Try
        rejilla.DataSource = tabla
    End Sub

    ''' <summary>
    ''' The Articulos picker's list: id, referencia, descripcion, ps1 (sale price without VAT), psp
    ''' (purchase price without VAT) and iva (VAT type index), in that order.
    ''' </summary>
    Sub llenararticulos_nuevo()
        llenar_rejilla(Articulos.DataGrid4, "SELECT id, referencia, descripcion, ps1, psp, iva FROM articulos ORDER BY descripcion")
    End Sub

    Sub llenar_paises_paises()
        llenar_rejilla(paises.DataGrid4, "SELECT id, descripcion FROM paises ORDER BY descripcion")
    End Sub

    ''' <summary>
    ''' The provinces of the country in Provincias.cod_pais ("0034" or "34"), all of them when it
    ''' holds no country.
    ''' </summary>
    Sub llenar_provincias_provincias()
        Dim pais As Integer = Val(Provincias.cod_pais.Text)
        llenar_rejilla(Provincias.DataGrid4, "SELECT id, descripcion, cod_pais FROM provincias WHERE @pais = 0 OR cod_pais = @pais ORDER BY descripcion", "@pais", pais)
    End Sub

    Sub llenar_formas_depago_formas_de_pago()
        llenar_rejilla(FORMAS_DE_PAGO.DataGrid4, "SELECT id, descripcion, tipo_de_aplazamiento, recibos_por_defecto, dias_aplazados, plazos, importe_Aplazado, pagado_al_vencimiento, pago_metalico FROM formas_de_pago ORDER BY id")
    End Sub

    Sub llenar_PROVEEDORES()
        llenar_rejilla(proveedores.DataGrid4, "SELECT id, nombre, cif, poblacion, telefono FROM proveedores ORDER BY nombre")
    End Sub

    ''' <summary>
    ''' The shop lists of the till screens ("code description") and of the ticket filter: position
    ''' 0 is "none chosen", then each shop in code order.
    ''' </summary>
    Sub llenarlocales()
        Dim nombres As New List(Of String)
        Try
            For Each r As DataRow In tabla_sql("SELECT id, descripcion FROM locales ORDER BY id").Rows
                nombres.Add(Convert.ToString(r("id")) & " " & Convert.ToString(r("descripcion")))
            Next
        Catch ex As Exception
            gestion_de_error(ex.Message)
        End Try
        For Each c As ComboBox In {tpvs.depsec, alta_tpvs.depsec, Filtro_busqueda_ALBARANES_TICKETS_de_clientes.ComboBox1, list_fact.ComboBox1}
            c.Items.Clear()
            c.Items.Add(If(c Is Filtro_busqueda_ALBARANES_TICKETS_de_clientes.ComboBox1 Or c Is list_fact.ComboBox1, "Todos", "Seleccione Local"))
            c.Items.AddRange(nombres.ToArray())
            c.SelectedIndex = 0
        Next
    End Sub

    ''' <summary>
    ''' The code a new row of tabla gets (its highest id plus one), left-padded to digitos.
    ''' </summary>
    Function siguiente_codigo(ByVal tabla As String, ByVal digitos As Integer) As String
        Dim n As Object = 0
        Try
            n = valor_sql("SELECT IFNULL(MAX(id), 0) + 1 FROM " & tabla)
        Catch ex As Exception
            gestion_de_error(ex.Message)
        End Try
        Return Convert.ToString(n).PadLeft(digitos, "0"c)
    End Function

    ''' <summary>
    ''' The Locales list (the shop screens and the Locales menu item call it).
    ''' </summary>
    Sub showgrid2()
        llenar_rejilla(Locales.DataGrid4, "SELECT id, descripcion FROM locales ORDER BY id")
    End Sub
End Class
