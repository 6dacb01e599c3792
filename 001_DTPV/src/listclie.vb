Imports MySql.Data.MySqlClient
Public Class listclie
    ''' <summary>
    ''' Holds the fingerprint template that Button4 enrols. reset_datos empties it, Button1 saves it
    ''' as UserFIR, and the CheckBox2 handler checks it to decide whether Guardar is enabled.
    ''' </summary>
    Public Huella_FIR As String

    ''' <summary>
    ''' Puts the form back to a blank client: empty text boxes, "0000" for the country, province and
    ''' payment codes, zero balances and a placeholder birth date. The nine tariffs are added only
    ''' when the list is empty, so repeated calls do not duplicate them, and index 0 selects "Tarifa
    ''' 1".
    ''' </summary>
    Public Sub reset_datos()
        For Each t As TextBox In {ncod, nombre, apellidos, DNI, telefono, email, direccion, falta, ntarjeta, pw1, pw2, NCUENTA, dat_adi}
            t.Text = ""
        Next
        cod_pais.Text = "0000"
        cod_prov.Text = "0000"
        cod_fp.Text = "0000"
        saldo.Text = "0"
        saldo_regalo.Text = "0"
        puntos.Text = "0"
        F_NACIMIENTO.Text = "1900/01/01"
        Label11.Text = "---"
        Huella_FIR = ""
        CheckBox1.Checked = True
        PictureBox1.Image = Nothing
        If tarifa.Items.Count = 0 Then tarifa.Items.AddRange(New Object() {"Tarifa 1", "Tarifa 2", "Tarifa 3", "Tarifa 4", "Tarifa 5", "Tarifa 6", "Tarifa 7", "Tarifa 8", "Tarifa 9"})
        tarifa.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Checks run in order and the first failure shows a message and exits, so nothing is written.
    ''' The UPDATE runs only after all checks pass, then Form1 saves and refreshes its client list,
    ''' and the form hides.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If nombre.Text = "" Then
            MsgBox("Introduzca el nombre del cliente")
            Exit Sub
        End If
        ' An empty second password skips the match, so pw1 alone is accepted and saved.
        If pw1.Text <> pw2.Text And pw2.Text <> "" Then
            MsgBox("Las contraseñas no coinciden")
            Exit Sub
        End If
        ' A card or DNI that another client holds is refused, as altacliente does on add.
        If ntarjeta.Text <> "" AndAlso Form1.valor_sql("SELECT COUNT(*) FROM clientes WHERE N_Tarjeta = @t AND id <> @id", "@t", ntarjeta.Text, "@id", Val(ncod.Text)) > 0 Then
            MsgBox("Ya existe un cliente con ese Nº de Tarjeta")
            Exit Sub
        End If
        ' The id <> @id condition leaves out the client being edited, so its own DNI does not
        ' count as a duplicate. An empty code reads as Val 0.
        If DNI.Text <> "" AndAlso Form1.valor_sql("SELECT COUNT(*) FROM clientes WHERE dni = @d AND id <> @id", "@d", DNI.Text, "@id", Val(ncod.Text)) > 0 Then
            MsgBox("Ya existe un cliente con ese Nº CIF/NIF")
            Exit Sub
        End If
        Dim cmd As New MySqlCommand("UPDATE clientes SET nombre=@nombre, apellidos=@apellidos, dni=@dni, telefono=@telefono, email=@email, direccion=@direccion, pais=@pais, provincia=@provincia, forma_de_pago=@fp, tipo_cliente=@tipo, tarifa_defecto=@tarifa, N_Tarjeta=@tarjeta, password=@password, N_CUENTA=@cuenta, saldo_regalo=@regalo, datos_adicionales=@datos, FECHA_NACIMIENTO=@fnac, activo=@activo, UserFIR=@fir WHERE id=@id", Form1.dbCon)
        cmd.Parameters.AddWithValue("@nombre", nombre.Text)
        cmd.Parameters.AddWithValue("@apellidos", apellidos.Text)
        cmd.Parameters.AddWithValue("@dni", DNI.Text)
        cmd.Parameters.AddWithValue("@telefono", telefono.Text)
        cmd.Parameters.AddWithValue("@email", email.Text)
        cmd.Parameters.AddWithValue("@direccion", direccion.Text)
        cmd.Parameters.AddWithValue("@pais", cod_pais.Text)
        cmd.Parameters.AddWithValue("@provincia", cod_prov.Text)
        cmd.Parameters.AddWithValue("@fp", cod_fp.Text)
        ' SelectedIndex is -1 when nothing is chosen, and Math.Max stores 0 instead.
        cmd.Parameters.AddWithValue("@tipo", Math.Max(Tcli.SelectedIndex, 0))
        cmd.Parameters.AddWithValue("@tarifa", Math.Max(tarifa.SelectedIndex, 0))
        cmd.Parameters.AddWithValue("@tarjeta", ntarjeta.Text)
        cmd.Parameters.AddWithValue("@password", pw1.Text)
        cmd.Parameters.AddWithValue("@cuenta", NCUENTA.Text)
        ' Val only reads "." as a decimal point, so "12,50" becomes "12.50" and gives 12.5.
        ' Without the Replace, Val would stop at the comma and give 12.
        cmd.Parameters.AddWithValue("@regalo", Val(Replace(saldo_regalo.Text, ",", ".")))
        cmd.Parameters.AddWithValue("@datos", System.Text.Encoding.UTF8.GetBytes(dat_adi.Text))
        cmd.Parameters.AddWithValue("@fnac", Form1.fecha_nacimiento_guardar(F_NACIMIENTO.Text))
        cmd.Parameters.AddWithValue("@activo", If(CheckBox1.Checked, "1", "0"))
        ' Huella_FIR is Nothing until reset_datos or Button4 sets it, and this sends "" in that
        ' case.
        cmd.Parameters.AddWithValue("@fir", If(Huella_FIR, ""))
        cmd.Parameters.AddWithValue("@id", Val(ncod.Text))
        ' Closing first keeps Open from throwing on a connection left open by an earlier query.
        If Form1.dbCon.State <> ConnectionState.Closed Then Form1.dbCon.Close()
        Form1.dbCon.Open()
        cmd.ExecuteNonQuery()
        Form1.dbCon.Close()
        Form1.cmdSaveDB_Click()
        Form1.llenarclientes_nuevo()
        Me.Hide()
    End Sub

    ' Reads a fingerprint and enrols it under the client's code, replacing any it had. The client's
    ' print is removed only when the new one is no other client's: one NSDK_AddFIR refuses keeps it.
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim firma As String = NSDK.NSDK_GetUserFIR()
        If firma <> "" Then
            Dim id_coincidente As String = NSDK.NDSK_IdentifyUser(firma, 5)
            ' Val then CStr normalises the code, so "007" is compared as "7" against the matched
            ' id.
            If id_coincidente = "" Or id_coincidente = CStr(Val(ncod.Text)) Then NSDK.NSDK_DelUser(Val(ncod.Text))
            ' Huella_FIR changes only when AddFIR returns 0. Any other result leaves the previous
            ' value, which Button1 then saves.
            If NSDK.NSDK_AddFIR(firma, Val(ncod.Text)) = 0 Then
                Huella_FIR = firma
            End If
        End If
        ' Guardar is enabled whether or not a print was enrolled.
        Button1.Enabled = True
        Form1.ActInfoDB()
    End Sub

    ' Guardar is enabled with no fingerprint (CheckBox2) or with the client's fingerprint, also on opening.
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged, Me.VisibleChanged
        Button1.Enabled = CheckBox2.Checked Or Huella_FIR <> ""
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        dise_tarj2.imprimir_tarjeta(ncod.Text)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        recargar.cliente.Text = nombre.Text
        recargar.saldo.Text = saldo.Text
        recargar.codigo.Text = ncod.Text
        ' ShowDialog blocks, so cargar_datos runs with this client's code only after the top-up
        ' dialog closes.
        recargar.ShowDialog()
        Clientes.cargar_datos(ncod.Text)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    Private Sub pais_SelectedIndexChanged(sender As Object, e As EventArgs) Handles pais.SelectedIndexChanged
        ' When no country has this description, valor_sql's Nothing is replaced by "0000", the
        ' same default reset_datos uses. The province and payment handlers below do the same.
        cod_pais.Text = CStr(If(Form1.valor_sql("SELECT id FROM paises WHERE descripcion = @n", "@n", pais.Text), "0000"))
    End Sub

    Private Sub prov_SelectedIndexChanged(sender As Object, e As EventArgs) Handles prov.SelectedIndexChanged
        cod_prov.Text = CStr(If(Form1.valor_sql("SELECT id FROM provincias WHERE descripcion = @n", "@n", prov.Text), "0000"))
    End Sub

    Private Sub f_pago_SelectedIndexChanged(sender As Object, e As EventArgs) Handles f_pago.SelectedIndexChanged
        cod_fp.Text = CStr(If(Form1.valor_sql("SELECT id FROM formas_de_pago WHERE descripcion = @n", "@n", f_pago.Text), "0000"))
    End Sub
End Class
