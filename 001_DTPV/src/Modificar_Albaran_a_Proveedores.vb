Imports MySql.Data.MySqlClient

''' <summary>
''' Edits a stored supplier delivery note. Albaranes_a_proveedores sets cod_albaran, fills the
''' lists and the lines and enables Timer1, whose first tick loads the note's header.
''' </summary>
Public Class Modificar_Albaran_a_Proveedores
    ''' <summary>
    ''' Id of the line last clicked in DataGrid4; "" means none is chosen, which Button5 and Button6
    ''' check.
    ''' </summary>
    Public a_modificar As String = ""
    Public desc_a_modificar As String

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ' Clears the chosen line so a line picked while a previous note was open can't be edited
        ' or deleted.
        a_modificar = ""
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim cm As New MySqlCommand("SELECT * FROM albaranes_a_proveedores WHERE id = @id", Form1.dbCon)
        cm.Parameters.AddWithValue("@id", cod_albaran.Text)
        Dim dr As IDataReader = cm.ExecuteReader
        Dim prov, divi, fp, lc As String
        ' All-zero defaults leave every selector at "none" when the note isn't found, which
        ' Guardar then rejects. The widths 6 and 4 match the length checks in the TextChanged
        ' handlers.
        prov = "000000" : divi = "0000" : fp = "0000" : lc = "0000"
        If dr.Read Then
            ' Padding gives the fixed width; supplier 37 becomes "000037", which
            ' cod_prove_TextChanged accepts (six characters, value above 0).
            prov = CStr(dr("codigo_proveedor")).PadLeft(6, "0"c)
            divi = CStr(dr("codigo_divisa")).PadLeft(4, "0"c)
            fp = CStr(dr("codigo_forma_de_pago")).PadLeft(4, "0"c)
            lc = CStr(dr("codigo_local")).PadLeft(4, "0"c)
            referencia_del_pedido.Text = dr("referencia_pedido").ToString
            expedicion.Text = dr("expedicion").ToString
            observaciones.Text = dr("observaciones").ToString
            condiciones.Text = dr("Ccondiciones").ToString
            detalles_envio.Text = dr("detalles_envio").ToString
            portes.Text = dr("portes").ToString
            ' Written as yyyy-MM-dd, the same format the calendar uses. A NULL date leaves the
            ' previous text in the box.
            If Not IsDBNull(dr("Fecha")) Then fechalistados1.Text = Format(dr("Fecha"), "yyyy-MM-dd")
        End If
        dr.Close()
        Form1.dbCon.Close()
        ' The codes are set only after the reader and connection are closed. Each assignment fires
        ' a TextChanged handler that calls a Form1 lookup, so those lookups run with dbCon already
        ' closed.
        cod_prove.Text = prov
        COD_DIV.Text = divi
        COD_F_PAGO.Text = fp
        cod_loc.Text = lc
    End Sub

    Private Sub cod_albaran_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cod_albaran.KeyPress
        ' Replaces every typed key, so the note number can't be changed from the keyboard.
        e.KeyChar = ""
    End Sub

    Private Sub cod_prove_TextChanged(sender As Object, e As EventArgs) Handles cod_prove.TextChanged
        ' A supplier code counts only at six characters with a value above 0. The lookup gets it
        ' without leading zeros ("000037" → "37"). Any other text shows the prompt and disables
        ' Panel1.
        If Len(cod_prove.Text) = 6 And Val(cod_prove.Text) > 0 Then
            Panel1.Enabled = True
            Form1.busqu_provee_alta_albaran_prove(CStr(Val(cod_prove.Text)))
        Else
            prove.Text = "Seleccione Proveedor"
            Panel1.Enabled = False
        End If
    End Sub

    Private Sub prove_SelectedIndexChanged(sender As Object, e As EventArgs) Handles prove.SelectedIndexChanged
        ' Choosing a name looks the supplier up by name. Choosing the prompt resets the code to
        ' zeros, which disables the panel through cod_prove_TextChanged.
        If prove.Text <> "Seleccione Proveedor" Then
            Form1.busqu_albaran_prove_provee_nombre(prove.Text)
        Else
            cod_prove.Text = "000000"
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Picker protocol: mark this form as the caller, fill the list, and preset respuesta with
        ' the current code so closing without a choice keeps it. Then show the picker modally and
        ' read the answer back.
        proveedores.reclamado_por = Me
        Form1.llenar_PROVEEDORES()
        proveedores.respuesta = cod_prove.Text
        proveedores.ShowDialog()
        cod_prove.Text = proveedores.respuesta
    End Sub

    Private Sub fechalistados1_Click(sender As Object, e As EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fechalistados1.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Also handles DateChanged, so browsing the calendar updates the box as well.
    ''' </summary>
    Private Sub MC1_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MC1.DateSelected, MC1.DateChanged
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    ''' <summary>
    ''' The calendar hides as soon as it loses focus.
    ''' </summary>
    Private Sub MC1_LostFocus(sender As Object, e As EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub COD_DIV_TextChanged(sender As Object, e As EventArgs) Handles COD_DIV.TextChanged
        ' Only a full four-character code above 0 triggers a lookup. Unlike the supplier box, a
        ' partial code leaves the previous currency shown.
        If Len(COD_DIV.Text) = 4 And Val(COD_DIV.Text) > 0 Then
            Form1.busqu_div_albaran_prove(CStr(Val(COD_DIV.Text)))
        End If
    End Sub

    Private Sub div_SelectedIndexChanged(sender As Object, e As EventArgs) Handles div.SelectedIndexChanged
        If div.Text <> "Seleccione Divisa" Then
            Form1.busqu_div_albaran_prove(div.Text)
        Else
            COD_DIV.Text = "0000"
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Same picker protocol as Button1, for the currency.
        divisas.reclamado_por = Me
        Form1.llenar_divisas_divisa_Cuadro()
        divisas.respuesta = COD_DIV.Text
        divisas.ShowDialog()
        COD_DIV.Text = divisas.respuesta
    End Sub

    Private Sub COD_F_PAGO_TextChanged(sender As Object, e As EventArgs) Handles COD_F_PAGO.TextChanged
        If Len(COD_F_PAGO.Text) = 4 And Val(COD_F_PAGO.Text) > 0 Then
            Form1.busqu_f_p_albaran_provee(CStr(Val(COD_F_PAGO.Text)))
        End If
    End Sub

    Private Sub F_PAGO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles F_PAGO.SelectedIndexChanged
        If F_PAGO.Text <> "Seleccione Forma de Pago" Then
            Form1.busqu_f_p_albaran_provee_nombre(F_PAGO.Text)
        Else
            COD_F_PAGO.Text = "0000"
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Same picker protocol as Button1, for the payment method.
        FORMAS_DE_PAGO.reclamado_por = Me
        Form1.llenar_formas_depago_formas_de_pago()
        FORMAS_DE_PAGO.respuesta = COD_F_PAGO.Text
        FORMAS_DE_PAGO.ShowDialog()
        COD_F_PAGO.Text = FORMAS_DE_PAGO.respuesta
    End Sub

    Private Sub cod_loc_TextChanged(sender As Object, e As EventArgs) Handles cod_loc.TextChanged
        ' Same rule as the currency code: four characters and a value above 0.
        If Len(cod_loc.Text) = 4 And Val(cod_loc.Text) > 0 Then
            Form1.busqu_local_albaran_prove(CStr(Val(cod_loc.Text)))
        End If
    End Sub

    Private Sub loc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles loc.SelectedIndexChanged
        If loc.Text <> "Seleccione Local" Then
            Form1.busqu_loc_albaran_prove_nombre(loc.Text)
        Else
            cod_loc.Text = "0000"
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Locales.reclamado_por = Me
        Form1.showgrid2()
        Locales.respuesta = cod_loc.Text
        Locales.ShowDialog()
        ' Locales answers with a four-digit code, which passes cod_loc_TextChanged's length test.
        cod_loc.Text = Locales.respuesta
    End Sub

    ''' <summary>
    ''' Clicks on the header row (-1) or on a row with an empty first cell are ignored.
    ''' </summary>
    Private Sub DataGrid4_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellClick, DataGrid4.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
        ' Str puts a leading space before a positive number, which Trim removes: 12 gives " 12"
        ' and then "12".
        a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value).Trim
        desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value.ToString.Trim
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The line screen gets this note's number and proviene_de "Modificar" to mark where it was
        ' called from.
        linea_de_Albaran_a_proveedores.n_albaran.Text = cod_albaran.Text
        Form1.llenar_articulos_alta_linea_albaran_prove()
        linea_de_Albaran_a_proveedores.proviene_de = "Modificar"
        linea_de_Albaran_a_proveedores.ShowDialog()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If a_modificar = "" Then
            MsgBox("Seleccione Linea a Modificar")
        Else
            Modificar_linea_de_albaran_a_proveedores.n_albaran.Text = cod_albaran.Text
            ' Same load pattern as this form: set the ids, enable the timer, and its first tick
            ' reads the line.
            Modificar_linea_de_albaran_a_proveedores.id_linea.Text = a_modificar
            Modificar_linea_de_albaran_a_proveedores.Timer1.Enabled = True
            Modificar_linea_de_albaran_a_proveedores.ShowDialog()
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If a_modificar = "" Then
            MsgBox("Seleccione el Linea a Eliminar")
            Exit Sub
        End If
        ' The delete happens at once in the database without waiting for Guardar. The selection is
        ' then cleared and the lines are reloaded from the table.
        If MessageBox.Show("¿Esta seguro de que desea eliminar la linea?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()
            Dim dbCmd As New MySqlCommand("DELETE FROM lineas_albaranes_a_proveedores WHERE id = @id;", Form1.dbCon)
            dbCmd.Parameters.AddWithValue("@id", a_modificar)
            dbCmd.ExecuteNonQuery()
            Form1.dbCon.Close()
            a_modificar = ""
            MsgBox("Datos Borrados.")
            Form1.llenar_lineas_mod_albaran_A_PROVEEDORES(cod_albaran.Text)
        End If
    End Sub

    ''' <summary>
    ''' Lines are stored as they are added or changed, so leaving keeps them; only the header
    ''' waits for Guardar.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Me.Hide()
        ' The list of notes is reloaded after hiding; unsaved header changes are dropped.
        Form1.llenar_albaranes_A_PROVEEDORES()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Checks run in order: lines, payment method, currency, supplier. The first failure shows
        ' its message and stops. The shop isn't checked, so "0000" is saved as "0".
        If DataGrid4.RowCount = 0 Then
            MsgBox("Introduzca algun articulo al pedido")
            Exit Sub
        End If
        If COD_F_PAGO.Text = "0000" Then
            MsgBox("Por favor seleccione Forma de Pago.")
            Exit Sub
        End If
        If COD_DIV.Text = "0000" Then
            MsgBox("Por favor seleccione Divisa.")
            Exit Sub
        End If
        If cod_prove.Text = "000000" Then
            MsgBox("Por favor seleccione Proveedor.")
            Exit Sub
        End If
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim dbCmd As New MySqlCommand("UPDATE albaranes_a_proveedores SET codigo_proveedor = @codigo_proveedor, proveedor = @proveedor, codigo_divisa = @codigo_divisa, codigo_forma_de_pago = @codigo_forma_de_pago, codigo_local = @codigo_local, referencia_pedido = @referencia_pedido, expedicion = @expedicion, observaciones = @observaciones, Ccondiciones = @condiciones, detalles_envio = @detalles_envio, portes = @portes, Fecha = @fecha, Importe = @importe WHERE id = @id", Form1.dbCon)
        dbCmd.Parameters.AddWithValue("@id", cod_albaran.Text)
        ' Codes are stored as numbers without leading zeros: "000037" is saved as "37".
        dbCmd.Parameters.AddWithValue("@codigo_proveedor", CStr(Val(cod_prove.Text)))
        dbCmd.Parameters.AddWithValue("@proveedor", prove.Text)
        dbCmd.Parameters.AddWithValue("@codigo_divisa", CStr(Val(COD_DIV.Text)))
        dbCmd.Parameters.AddWithValue("@codigo_forma_de_pago", CStr(Val(COD_F_PAGO.Text)))
        dbCmd.Parameters.AddWithValue("@codigo_local", CStr(Val(cod_loc.Text)))
        dbCmd.Parameters.AddWithValue("@referencia_pedido", referencia_del_pedido.Text)
        dbCmd.Parameters.AddWithValue("@expedicion", expedicion.Text)
        dbCmd.Parameters.AddWithValue("@observaciones", observaciones.Text)
        dbCmd.Parameters.AddWithValue("@condiciones", condiciones.Text)
        dbCmd.Parameters.AddWithValue("@detalles_envio", detalles_envio.Text)
        dbCmd.Parameters.AddWithValue("@portes", portes.Text)
        ' The date goes in as the yyyy-MM-dd text shown in the box.
        dbCmd.Parameters.AddWithValue("@fecha", fechalistados1.Text)
        ' The amount is the total_sin box as displayed; it isn't recalculated here.
        dbCmd.Parameters.AddWithValue("@importe", total_sin.Text)
        dbCmd.ExecuteNonQuery()
        Form1.dbCon.Close()
        MsgBox("Datos Guardados")
        ' Hides first, then reloads the list of notes so the saved header shows there.
        Me.Hide()
        Form1.llenar_albaranes_A_PROVEEDORES()
    End Sub
End Class
