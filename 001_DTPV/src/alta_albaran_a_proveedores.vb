''' <summary>
''' Windows Forms dialog for creating a supplier delivery note (albarán). The user picks the
''' supplier, currency, payment method and local by typing a code, choosing from a combo box or
''' using a picker dialog. Each full-length code box strips its leading zeros and passes the bare
''' number to a lookup method on Form1, which fills the matching controls. Choosing a combo box's
''' placeholder writes the all-zero sentinel back into its code box. Lines live in
''' lineas_albaranes_a_proveedores, keyed by the albarán code and listed in DataGrid4, and a grid
''' click stores the selected line id for the edit and delete buttons. Saving needs at least one
''' grid row and real supplier, currency and payment codes, then inserts the header into
''' albaranes_a_proveedores; cancelling deletes the stored lines instead.
''' </summary>
Public Class alta_albaran_a_proveedores
    Public reclamado_por As Windows.Forms.Form = Me
    Public respuesta_desc As String
    Public respuesta_ref As String
    Public respuesta_precio_sin_iva As String
    Public respuesta_tipo_iva As String
    Public respuesta_id As String
    ''' <summary>
    ''' Trimmed id of the grid line last clicked. Button5_Click and Button6_Click treat the initial
    ''' empty value as meaning that no line has been chosen.
    ''' </summary>
    Public a_modificar As String = ""
    ''' <summary>
    ''' Trimmed text of the second column of that same clicked line.
    ''' </summary>
    Public desc_a_modificar As String

    ''' <summary>
    ''' Each key pressed in the albarán code box has its character overwritten before the box
    ''' handles it.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cod_albaran.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_albaran.TextChanged

    End Sub

    Private Sub alta_pedido_a_proveedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Opens the line-entry dialog for this albarán. Its albarán number, article list and
    ''' proviene_de marker are all set before ShowDialog, because the dialog is modal and runs with
    ''' whatever it holds when it opens.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        linea_de_Albaran_a_proveedores.n_albaran.Text = cod_albaran.Text
        Form1.llenar_articulos_alta_linea_albaran_prove()
        linea_de_Albaran_a_proveedores.proviene_de = "Alta"
        linea_de_Albaran_a_proveedores.ShowDialog()
    End Sub

    ''' <summary>
    ''' Turns the six-character supplier code into a bare number for Form1's lookup, and enables or
    ''' disables Panel1 depending on whether a supplier code is present.
    ''' </summary>
    Private Sub cod_prove_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_prove.TextChanged
        Dim codigo As String
        ' Only a full six-character code other than 000000 is looked up. Shorter text typed along
        ' the way, or the sentinel, shows the placeholder and keeps Panel1 disabled.
        If Len(cod_prove.Text) = 6 And cod_prove.Text <> "000000" Then
            codigo = cod_prove.Text
            ' Leading zeros are peeled one per nesting level, each level keeping one character
            ' fewer. 000120 becomes 00120, then 0120, then 120, where the first character is 1 and
            ' peeling stops. 000005 is peeled all the way down to 5.
            If Mid(codigo, 1, 1) = "0" Then
                codigo = Mid(codigo, 2, 5)
                If Mid(codigo, 1, 1) = "0" Then
                    codigo = Mid(codigo, 2, 4)
                    If Mid(codigo, 1, 1) = "0" Then
                        codigo = Mid(codigo, 2, 3)
                        If Mid(codigo, 1, 1) = "0" Then
                            If Mid(codigo, 1, 1) = "0" Then
                                codigo = Mid(codigo, 2, 2)
                                If Mid(codigo, 1, 1) = "0" Then
                                    codigo = Mid(codigo, 2, 1)
                                    If Mid(codigo, 1, 1) = "0" Then
                                        MsgBox("Introduzca un codigo de Proveedor valido")
                                        Panel1.Enabled = False
                                        Exit Sub
                                    End If
                                Else
                                End If
                            Else
                            End If
                        End If
                    End If
                End If
            Else
            End If
            ' Panel1 is enabled only once a code has reached the lookup, so the controls inside it
            ' stay unusable until a supplier is given.
            Panel1.Enabled = True
            Form1.busqu_provee_alta_albaran_prove(codigo)
        Else
            prove.Text = "Seleccione Proveedor"
            Panel1.Enabled = False
        End If
    End Sub

    Private Sub prove_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prove.SelectedIndexChanged
        ' Any exception from the lookup is swallowed, and the form stays as it was.
        Try
            If prove.Text <> "Seleccione Proveedor" Then
                Form1.busqu_albaran_prove_provee_nombre(prove.Text)
            Else
                ' Choosing the placeholder writes 000000 into cod_prove, which sends
                ' cod_prove_TextChanged down its else branch and disables Panel1.
                cod_prove.Text = "000000"
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Opens the supplier picker modally. respuesta is preset to 000000, so closing the picker
    ''' without a choice puts the sentinel into cod_prove and clears the supplier; a chosen code
    ''' runs through cod_prove_TextChanged and its lookup.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        proveedores.reclamado_por = Me
        Form1.llenar_PROVEEDORES()
        proveedores.respuesta = "000000"
        proveedores.ShowDialog()
        cod_prove.Text = proveedores.respuesta
    End Sub

    Private Sub fechalistados1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        ' Shows the calendar. Its date events write the chosen day into the box, and losing focus
        ' hides the calendar again.
        MC1.Visible = True
    End Sub

    Private Sub fechalistados1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub fechalistados1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.TextChanged

    End Sub

    Private Sub MC1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' e.Start is the first day of the range, so a single-day pick gives that day, formatted
        ' yyyy-MM-dd; Button9_Click stores this text as @fecha.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateSelected
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    ''' <summary>
    ''' Uses the same zero peeling as cod_prove_TextChanged, but on four characters: 0012 becomes
    ''' 012 and then 12, and 12 goes to busqu_div_albaran_prove. Short text or 0000 does nothing
    ''' here.
    ''' </summary>
    Private Sub COD_DIV_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COD_DIV.TextChanged
        Dim codigo As String
        If Len(COD_DIV.Text) = 4 And COD_DIV.Text <> "0000" Then
            codigo = COD_DIV.Text
            If Mid(codigo, 1, 1) = "0" Then
                codigo = Mid(codigo, 2, 3)
                If Mid(codigo, 1, 1) = "0" Then
                    codigo = Mid(codigo, 2, 2)
                    If Mid(codigo, 1, 1) = "0" Then
                        codigo = Mid(codigo, 2, 1)
                        If Mid(codigo, 1, 1) = "0" Then
                            MsgBox("Introduzca un codigo de divisa valido")
                            Exit Sub
                        End If
                    End If
                End If
            Else
            End If
            Form1.busqu_div_albaran_prove(codigo)
        End If
    End Sub

    Private Sub div_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles div.SelectedIndexChanged
        Try
            If div.Text <> "Seleccione Divisa" Then
                ' The selected text is sent to the same busqu_div_albaran_prove method that
                ' COD_DIV_TextChanged calls with a bare number.
                Form1.busqu_div_albaran_prove(div.Text)
            Else
                ' 0000 marks the currency as unchosen. COD_DIV_TextChanged ignores it, and
                ' Button9_Click refuses to save with it.
                COD_DIV.Text = "0000"

            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Currency picker, following the same pattern as Button1_Click with the four-digit sentinel
    ''' 0000.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        divisas.reclamado_por = Me
        Form1.llenar_divisas_divisa_Cuadro()
        divisas.respuesta = "0000"
        divisas.ShowDialog()
        COD_DIV.Text = divisas.respuesta
    End Sub
    ''' <summary>
    ''' Four-character payment-method code, peeled like COD_DIV: 0103 becomes 103, which is the
    ''' number passed to busqu_f_p_albaran_provee.
    ''' </summary>
    Private Sub COD_F_PAGO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COD_F_PAGO.TextChanged
        Dim codigo As String
        If Len(COD_F_PAGO.Text) = 4 And COD_F_PAGO.Text <> "0000" Then
            codigo = COD_F_PAGO.Text
            If Mid(codigo, 1, 1) = "0" Then
                codigo = Mid(codigo, 2, 3)
                If Mid(codigo, 1, 1) = "0" Then
                    codigo = Mid(codigo, 2, 2)
                    If Mid(codigo, 1, 1) = "0" Then
                        codigo = Mid(codigo, 2, 1)
                        If Mid(codigo, 1, 1) = "0" Then
                            MsgBox("Introduzca un codigo de Forma de Pago Valido.")
                            Exit Sub
                        End If
                    End If
                End If
            Else
            End If
            Form1.busqu_f_p_albaran_provee(codigo)
        End If
    End Sub

    Private Sub F_PAGO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles F_PAGO.SelectedIndexChanged
        Try
            If F_PAGO.Text <> "Seleccione Forma de Pago" Then
                Form1.busqu_f_p_albaran_provee_nombre(F_PAGO.Text)
            Else
                ' Resets to the unchosen sentinel, which blocks saving in Button9_Click.
                COD_F_PAGO.Text = "0000"
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Payment-method picker. A cancelled choice leaves 0000 in COD_F_PAGO, which
    ''' COD_F_PAGO_TextChanged ignores.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        FORMAS_DE_PAGO.reclamado_por = Me
        Form1.llenar_formas_depago_formas_de_pago()
        FORMAS_DE_PAGO.respuesta = "0000"
        FORMAS_DE_PAGO.ShowDialog()
        COD_F_PAGO.Text = FORMAS_DE_PAGO.respuesta
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' After confirmation, leaves without saving. The header insert in Button9_Click is never
        ' reached on this path; only the line rows stored under this albarán code are removed.
        If MessageBox.Show("¿Esta seguro de que desea salir sin guardar el Pedido?", "D-TPV - Confirmacion", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            ' The connection is closed before it is opened, so Open always runs on a closed
            ' connection, whatever state an earlier handler left it in. Every database step in
            ' this form follows this pattern.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()
            Dim sSQL As String
            ' Deletes by codigo_albaran, which removes every line of this albarán whatever its id.
            sSQL = "DELETE FROM lineas_albaranes_a_proveedores WHERE codigo_albaran= @codigo_albaran;"
            Dim dbCmd As MySql.Data.MySqlClient.MySqlCommand
            dbCmd = New MySql.Data.MySqlClient.MySqlCommand
            dbCmd.CommandText = sSQL
            dbCmd.Parameters.AddWithValue("@codigo_albaran", cod_albaran.Text)
            dbCmd.CommandType = CommandType.Text
            dbCmd.Connection = Form1.dbCon
            dbCmd.ExecuteNonQuery()
            Form1.dbCon.Close()
            ' Hide keeps this form instance and the contents of its controls for the next time it
            ' is shown.
            Me.Hide()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Four-character local code, peeled like COD_DIV: 0040 becomes 040 and then 40 for
    ''' busqu_local_albaran_prove.
    ''' </summary>
    Private Sub cod_loc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_loc.TextChanged
        Dim codigo As String
        If Len(cod_loc.Text) = 4 And cod_loc.Text <> "0000" Then
            codigo = cod_loc.Text
            If Mid(codigo, 1, 1) = "0" Then
                codigo = Mid(codigo, 2, 3)
                If Mid(codigo, 1, 1) = "0" Then
                    codigo = Mid(codigo, 2, 2)
                    If Mid(codigo, 1, 1) = "0" Then
                        codigo = Mid(codigo, 2, 1)
                        If Mid(codigo, 1, 1) = "0" Then
                            MsgBox("Introduzca un codigo de Local valido")
                            Exit Sub
                        End If
                    End If
                End If
            Else
            End If
            Form1.busqu_local_albaran_prove(codigo)
        End If
    End Sub

    Private Sub loc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loc.SelectedIndexChanged
        Try
            If loc.Text <> "Seleccione Local" Then
                Form1.busqu_loc_albaran_prove_nombre(loc.Text)
            Else
                ' Unlike the currency and payment sentinels, 0000 for the local is not rejected on
                ' save; Button9_Click stores it as 0.
                cod_loc.Text = "0000"

            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Local picker. Form1.showgrid2 loads the Locales grid before the dialog opens, and a
    ''' cancelled choice returns 0000.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Locales.reclamado_por = Me
        Form1.showgrid2()
        Locales.respuesta = "0000"
        Locales.ShowDialog()
        cod_loc.Text = Locales.respuesta
    End Sub

    ''' <summary>
    ''' Records which line is selected. Header clicks arrive with RowIndex -1 and are ignored, and a
    ''' row whose first cell is empty leaves the previous selection unchanged.
    ''' </summary>
    Private Sub DataGrid4_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If e.RowIndex < 0 Then
        Else
            Dim id_linea As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If id_linea.ToString = "" Then
            Else
                ' Str formats a non-negative number with a leading space, which Trim removes; for
                ' example, 15 becomes " 15" and then 15.
                a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
                a_modificar = a_modificar.Trim
                desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
                desc_a_modificar = desc_a_modificar.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats CellClick's logic, so that clicking the content of a cell records the same
    ''' selection.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If e.RowIndex < 0 Then
        Else
            Dim id_linea As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If id_linea.ToString = "" Then
            Else
                a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
                a_modificar = a_modificar.Trim
                desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
                desc_a_modificar = desc_a_modificar.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits the selected line. The albarán code and line id are written into the edit dialog
    ''' before it opens.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If a_modificar = "" Then
            MsgBox("Seleccione Linea a Modificar")
        Else
            Modificar_linea_de_albaran_a_proveedores.n_albaran.Text = cod_albaran.Text
            Modificar_linea_de_albaran_a_proveedores.id_linea.Text = a_modificar
            ' Timer1 on the edit dialog is switched on before ShowDialog, so its tick handler runs
            ' while the dialog is shown.
            Modificar_linea_de_albaran_a_proveedores.Timer1.Enabled = True
            Modificar_linea_de_albaran_a_proveedores.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected line after confirmation, then reloads the grid from the database.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If a_modificar = "" Then
            MsgBox("Seleccione el Linea a Eliminar")
        Else
            Dim sSQL As String
            Dim id_con_ceros As String = a_modificar
            Do Until Len(id_con_ceros) >= 4
                id_con_ceros = "0" & id_con_ceros
            Loop
            If MessageBox.Show("¿Esta seguro de que desea eliminar la linea?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                Form1.dbCon.Open()

                ' Deletes by the line's own id rather than by albarán, so only the selected row
                ' goes.
                sSQL = "DELETE FROM lineas_albaranes_a_proveedores WHERE id = @id;"
                Dim dbCmd As MySql.Data.MySqlClient.MySqlCommand
                dbCmd = New MySql.Data.MySqlClient.MySqlCommand
                dbCmd.CommandText = sSQL
                dbCmd.Parameters.AddWithValue("@id", a_modificar)
                dbCmd.CommandType = CommandType.Text
                dbCmd.Connection = Form1.dbCon
                dbCmd.ExecuteNonQuery()
                MsgBox("Datos Borrados.")
                Form1.dbCon.Close()
                ' Rebuilds the line list for this albarán so DataGrid4 reflects the deletion.
                Form1.llenar_lineas_albaran_A_PROVEEDORES(cod_albaran.Text)
            Else
            End If
        End If


    End Sub

    ''' <summary>
    ''' Saves the albarán header. It refuses an empty line list, then checks payment, currency and
    ''' supplier, in that order, against their sentinels and stops at the first one that is
    ''' unchosen.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If Me.DataGrid4.RowCount > 0 Then
            Dim dbCmd As New MySql.Data.MySqlClient.MySqlCommand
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
            ' Strips leading zeros from the supplier code the same way as cod_prove_TextChanged:
            ' 000120 is saved as 120, 000005 as 5.
            Dim cod_proveedor As String = cod_prove.Text
            If Mid(cod_proveedor, 1, 1) = "0" Then
                cod_proveedor = Mid(cod_proveedor, 2, 5)
                If Mid(cod_proveedor, 1, 1) = "0" Then
                    cod_proveedor = Mid(cod_proveedor, 2, 4)
                    If Mid(cod_proveedor, 1, 1) = "0" Then
                        cod_proveedor = Mid(cod_proveedor, 2, 3)
                        If Mid(cod_proveedor, 1, 1) = "0" Then
                            cod_proveedor = Mid(cod_proveedor, 2, 2)
                            Try
                                ' These checks compare the character with the number 0, so VB
                                ' converts the character to a number. A non-numeric character
                                ' makes the conversion throw, and the Catch then stores 0.
                                If Mid(cod_proveedor, 1, 1) = 0 Then
                                    cod_proveedor = Mid(cod_proveedor, 2, 1)
                                    If Mid(cod_proveedor, 1, 1) = 0 Then
                                        cod_proveedor = "0"
                                    End If
                                End If
                            Catch
                                cod_proveedor = "0"
                            End Try
                        End If
                    Else
                    End If
                Else
                End If
            Else
            End If


            ' 0034 is saved as 34. The all-zero case would end as 0, but 0000 has already been
            ' rejected above.
            Dim cod_divisa As String = COD_DIV.Text
            If Mid(cod_divisa, 1, 1) = "0" Then
                cod_divisa = Mid(cod_divisa, 2, 3)
                If Mid(cod_divisa, 1, 1) = "0" Then
                    cod_divisa = Mid(cod_divisa, 2, 2)
                    If Mid(cod_divisa, 1, 1) = "0" Then
                        cod_divisa = Mid(cod_divisa, 2, 1)
                        If Mid(cod_divisa, 1, 1) = "0" Then
                            cod_divisa = "0"
                        End If
                    End If
                End If
            Else
            End If

            Dim cod_forma_pago As String = COD_F_PAGO.Text
            If Mid(cod_forma_pago, 1, 1) = "0" Then
                cod_forma_pago = Mid(cod_forma_pago, 2, 3)
                If Mid(cod_forma_pago, 1, 1) = "0" Then
                    cod_forma_pago = Mid(cod_forma_pago, 2, 2)
                    If Mid(cod_forma_pago, 1, 1) = "0" Then
                        cod_forma_pago = Mid(cod_forma_pago, 2, 1)
                        If Mid(cod_forma_pago, 1, 1) = "0" Then
                            cod_forma_pago = "0"
                        End If
                    End If
                End If
            Else
            End If

            ' The local has no sentinel check, so 0000 is peeled to 000, 00 and then 0, and the
            ' innermost branch stores 0.
            Dim cod_local As String = cod_loc.Text
            If Mid(cod_local, 1, 1) = "0" Then
                cod_local = Mid(cod_local, 2, 3)
                If Mid(cod_local, 1, 1) = "0" Then
                    cod_local = Mid(cod_local, 2, 2)
                    If Mid(cod_local, 1, 1) = "0" Then
                        cod_local = Mid(cod_local, 2, 1)
                        If Mid(cod_local, 1, 1) = "0" Then
                            cod_local = "0"
                        End If
                    End If
                End If
            Else
            End If

            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()

            ' A new albarán is always saved with Enviado and Factura set to No. Its id is the code
            ' in cod_albaran, the same key that its lines use in codigo_albaran. Importe is the
            ' text of total_sin exactly as shown.
            dbCmd.CommandText = "INSERT INTO albaranes_a_proveedores (id,codigo_proveedor,proveedor,codigo_divisa,codigo_forma_de_pago,codigo_local,referencia_pedido,expedicion,observaciones,Ccondiciones,detalles_envio,portes,Fecha,Enviado,Factura,Importe) values(@id,@codigo_proveedor,@proveedor,@codigo_divisa,@codigo_forma_de_pago,@codigo_local,@referencia_pedido,@expedicion,@observaciones,@condiciones,@detalles_envio,@portes,@fecha,'No','No',@importe)"
            dbCmd.Parameters.AddWithValue("@id", cod_albaran.Text)
            dbCmd.Parameters.AddWithValue("@codigo_proveedor", cod_proveedor)
            dbCmd.Parameters.AddWithValue("@proveedor", prove.Text)
            dbCmd.Parameters.AddWithValue("@codigo_divisa", cod_divisa)
            dbCmd.Parameters.AddWithValue("@codigo_forma_de_pago", cod_forma_pago)
            dbCmd.Parameters.AddWithValue("@codigo_local", cod_local)
            dbCmd.Parameters.AddWithValue("@referencia_pedido", referencia_del_pedido.Text)
            dbCmd.Parameters.AddWithValue("@expedicion", expedicion.Text)
            dbCmd.Parameters.AddWithValue("@observaciones", observaciones.Text)
            dbCmd.Parameters.AddWithValue("@condiciones", condiciones.Text)
            dbCmd.Parameters.AddWithValue("@detalles_envio", detalles_envio.Text)
            dbCmd.Parameters.AddWithValue("@portes", portes.Text)
            dbCmd.Parameters.AddWithValue("@fecha", fechalistados1.Text)
            dbCmd.Parameters.AddWithValue("@importe", total_sin.Text)
            dbCmd.CommandType = CommandType.Text
            dbCmd.Connection = Form1.dbCon
            dbCmd.ExecuteNonQuery()
            Form1.dbCon.Close()
            MsgBox("Datos Guardados")
            ' The form is hidden before Form1 reloads its albarán list, so the new header appears
            ' in that list.
            Me.Hide()
            Form1.llenar_albaranes_A_PROVEEDORES()
        Else
            ' Reached when DataGrid4 has no rows; no header is written.
            MsgBox("Introduzca algun articulo al pedido")
        End If
    End Sub


    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

    End Sub

End Class
