' Members of Form1 that the restaurant uses: dining rooms (configmesas), a table's diners
' (tpv_mesas_2), the virtual menu and the identified client (CodeSearch), and its menu.
Partial Class Form1
    ''' <summary>
    ''' True while the virtual menu (Carta_Virtual) is the sales screen in use.
    ''' </summary>
    Public modo_Carta As Boolean

    Private Sub menu_restaurante()
        RestauranteMenu.DropDownItems.AddRange(New ToolStripItem() {
            New ToolStripMenuItem("Configuración de comedores", Nothing, Sub() abrir_configmesas()),
            New ToolStripMenuItem("Carta virtual", Nothing, Sub() abrir_carta_virtual())})
    End Sub

#Region "comedores"
    Private Sub abrir_configmesas()
        llenarcomedores()
        configmesas.coddepartamento.Text = tabla_sql("SELECT IFNULL(MAX(id), 0) + 1 FROM comedores").Rows(0)(0).ToString
        configmesas.Show()
    End Sub

    ''' <summary>
    ''' The dining rooms in configmesas' grid: code (read back by its clicks) and description.
    ''' </summary>
    Private Sub llenarcomedores()
        configmesas.DataGrid2.DataSource = tabla_sql("SELECT id AS Codigo, descripcion AS Descripcion FROM comedores ORDER BY id")
    End Sub

    ''' <summary>
    ''' Adds the dining room typed in configmesas.
    ''' </summary>
    Sub nuevocomedor()
        valor_sql("INSERT INTO comedores (descripcion) VALUES (@d)", "@d", configmesas.descdepartamento.Text)
        llenarcomedores()
    End Sub

    ''' <summary>
    ''' Saves the description of the dining room loaded in configmesas' edit fields.
    ''' </summary>
    Sub guardarcomedor()
        valor_sql("UPDATE comedores SET descripcion = @d WHERE id = @id", "@d", configmesas.descdepartamenton.Text, "@id", configmesas.coddepartamenton.Text)
        llenarcomedores()
    End Sub

    ''' <summary>
    ''' Keeps the diners now sitting at a table (tpv_mesas_2 gives the table's number); tpv reads them
    ''' back for the invoice.
    ''' </summary>
    Sub guardarcomensales_temp(ByVal mesa As String, ByVal comensales As String)
        valor_sql("UPDATE mesas SET n_comensales_temp = @n WHERE id = @id", "@n", comensales, "@id", mesa)
    End Sub
#End Region

#Region "carta virtual"
    ''' <summary>
    ''' Opens the virtual menu in place of the main window, on this tpv's open session (opened if
    ''' there is none) and the next ticket number; its exit button undoes this.
    ''' </summary>
    Private Sub abrir_carta_virtual()
        modo_Carta = True
        MODO_TPV = True
        ' The family buttons' logo (c:\logomini.jpg), blank when missing. Under Mono it is a file of
        ' that name in the working directory.
        If Not IO.File.Exists("c:\logomini.jpg") Then
            Using b As New Bitmap(100, 100)
                b.Save("c:\logomini.jpg", Imaging.ImageFormat.Jpeg)
            End Using
        End If
        ' The same shop and till as the sales screen (abrir_tpv), which recalls its parked orders.
        If Nlocal.Text = "" Then Nlocal.Text = "1"
        If ntpv.Text = "" Then ntpv.Text = "1"
        With Carta_Virtual
            .Nlocal.Text = Nlocal.Text
            .Ntpv.Text = ntpv.Text
            If Not tiene_sesion_Abierta(ntpv.Text) Then abrir_sesion(ntpv.Text)
            .Nsesion.Text = n_d_sesion
            .Nticket.Text = ultticket()
            Me.Hide()
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' The client picked (busqu_cli, f_ident) goes to the invoice being made, or else to the sales
    ''' screen in use (the virtual menu or tpv).
    ''' </summary>
    Sub CodeSearch(ByVal cod As String, ByVal nombre As String, ByVal cod2 As String)
        Dim t = tabla_sql("SELECT * FROM clientes WHERE id = @id", "@id", cod2)
        Dim nom As String = nombre, ape As String = "", dni As String = "", dir As String = ""
        If t.Rows.Count > 0 Then
            nom = t.Rows(0)("nombre").ToString : ape = t.Rows(0)("apellidos").ToString
            dni = t.Rows(0)("dni").ToString : dir = t.Rows(0)("direccion").ToString
        End If
        If modo_rellenar_dat_fact Then
            ' The client boxes are Friend fields, which late binding on Object cannot reach.
            With crear_factura
                .ID_CLI.Text = cod : .N_CLI.Text = nom : .APE_CLI.Text = ape : .DNI_CLI.Text = dni : .DIRECC_CLI.Text = dir
            End With
            With alta_facturas_A_clientes_tpv
                .ID_CLI.Text = cod : .N_CLI.Text = nom : .APE_CLI.Text = ape : .DNI_CLI.Text = dni : .DIRECC_CLI.Text = dir
            End With
            modo_rellenar_dat_fact = False
        ElseIf modo_Carta Then
            With Carta_Virtual
                .codcli.Text = cod : .Ncliente.Text = nombre : .ncli.Text = nom
                .APEL_CLI.Text = ape : .DNI_CLI.Text = dni : .DIRECC_CLI.Text = dir
            End With
        Else
            With tpv
                .codcli.Text = cod : .Ncliente.Text = nombre : .ncli.Text = nom
                .APEL_CLI.Text = ape : .DNI_CLI.Text = dni : .DIRECC_CLI.Text = dir
                .comprobar_tipo_cliente()
            End With
        End If
    End Sub
#End Region
End Class
