' Adds one line to a purchase order sent to a supplier. The user picks an article through the
' Articulos dialog or through Form1 lookups by reference or description, then enters quantity,
' unit price and discount, and the line total is recomputed each time one of those fields is
' validated. Saving inserts a row over Form1's shared connection, resets the fields, and asks
' Form1 to reload the order's lines for the screen named in proviene_de. Articulos hands its
' choice back through shared respuesta_* fields, which this form resets to placeholder defaults
' before and after use. n_pedido must hold the order code before saving, since each close sets it
' back to "-".
Imports MySql.Data.MySqlClient
Public Class Linea_de_Pedido_a_Proveedores
    ''' <summary>
    ''' After a save, the value "Alta" or "Modificar" picks which Form1 line list is reloaded; any
    ''' other value reloads neither.
    ''' </summary>
    Public proviene_de As String
    Private Sub Linea_de_Pedido_a_Proveedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            GroupBox1.Visible = True
        Else
            GroupBox1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Closes without saving. It clears the shared Articulos answers and the form fields so the
    ''' next opening starts from the same defaults as Button1 uses.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Articulos.respuesta_desc = "Seleccione Articulo"
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"
        Articulos.respuesta_tipo_iva = "1"
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        Me.Hide()
        n_pedido.Text = "-"
        id.Text = "-"
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cantidad.TextChanged

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        ' An empty reference is refused here; the Form1 lookup fills the form from the reference
        ' otherwise.
        If referencia_articulo.Text = "" Then
            MsgBox("Por favor introduzca una referencia de Articulo")
        Else
            Form1.busqu_articulo_linea_pedido_provee(referencia_articulo.Text)
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The respuesta fields are reset before the modal dialog opens, so closing it without a
        ' choice copies back the placeholder values, and id stays "-".
        Articulos.reclamado_por = Me
        Form1.llenararticulos_nuevo()
        Articulos.respuesta_desc = "Seleccione Articulo"
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"
        Articulos.respuesta_tipo_iva = "1"
        id.Text = "-"
        Articulos.ORIGEN = "PROVEEDOR"
        Articulos.ShowDialog()
        ' ORIGEN is cleared once the dialog returns, so later callers of Articulos do not keep the
        ' supplier mode.
        Articulos.ORIGEN = ""
        articulo.Text = Articulos.respuesta_desc
        referencia_articulo.Text = Articulos.respuesta_ref
        precio_unidad.Text = Articulos.respuesta_precio_sin_iva
        ' The VAT type comes back as text and is used directly as the combo index; the default "1"
        ' selects the second entry.
        iva.SelectedIndex = Int(Articulos.respuesta_tipo_iva)
        If Articulos.respuesta_desc <> "Seleccione Articulo" Then id.Text = Articulos.respuesta_id

        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        ' With quantity 1 and no discount, the total equals the unit price, for example 10,00
        ' gives 10,00.
        calculo_precio()
    End Sub
    Private Sub articulo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles articulo.KeyPress
        ' Replaces each typed character, so the description changes through list selection and not
        ' by typing.
        e.KeyChar = ""
    End Sub
    Private Sub articulo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles articulo.SelectedIndexChanged
        ' Any error from the lookup is swallowed. Choosing the placeholder resets reference, price
        ' and VAT index to the same defaults Button1 uses.
        Try
            If articulo.Text <> "Seleccione Articulo" Then
                Form1.busqu_art_linea_pedido_prove_nombre(articulo.Text)
            Else
                referencia_articulo.Text = ""
                precio_unidad.Text = "0,00"
                iva.SelectedIndex = 1
            End If
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Net price is the unit price less the discount percentage, and the total is quantity times
    ''' net price, each rounded to two decimals. The text fields are converted implicitly, so
    ''' non-numeric text raises InvalidCastException for the callers to catch. Example: price 12,50,
    ''' discount 10, quantity 3 gives 12,50 - 1,25 = 11,25, then 3 × 11,25 = 33,75.
    ''' </summary>
    Private Sub calculo_precio()
        ' Held as String, so the rounded net price goes back to text and is converted again in the
        ' multiplication below.
        Dim precio_neto As String
        precio_neto = Math.Round(precio_unidad.Text - precio_unidad.Text * descuento_linea.Text / 100, 2)
        importe_linea.Text = Math.Round(cantidad.Text * precio_neto, 2)


        ' The input fields are rewritten too, so the values the user typed are shown in Form1's
        ' amount format after each recalculation.
        importe_linea.Text = Form1.poner_ceros_importes(importe_linea.Text)

        descuento_linea.Text = Form1.poner_ceros_importes(descuento_linea.Text)

        cantidad.Text = Form1.poner_ceros_importes(cantidad.Text)

        precio_unidad.Text = Form1.poner_ceros_importes(precio_unidad.Text)


    End Sub
    Private Sub cantidad_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cantidad.Validated
        ' Runs once the field has been left. Only cast failures get a message; any other exception
        ' propagates.
        Try
            calculo_precio()
        Catch ex As InvalidCastException
            MsgBox("Por favor introduzca un valor numérico.")
        End Try
    End Sub
    Private Sub cantidad_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cantidad.Validating

    End Sub
    Private Sub precio_unidad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles precio_unidad.TextChanged
    End Sub
    Private Sub precio_unidad_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles precio_unidad.Validated
        Try
            calculo_precio()
        Catch ex As InvalidCastException
            MsgBox("Por favor introduzca un valor numérico.")
        End Try
    End Sub
    Private Sub descuento_linea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descuento_linea.TextChanged
    End Sub
    Private Sub descuento_linea_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles descuento_linea.Validated
        Try
            calculo_precio()
        Catch ex As InvalidCastException
            MsgBox("Por favor introduzca un valor numérico.")
        End Try
    End Sub
    Private Sub importe_linea_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles importe_linea.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub importe_linea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles importe_linea.TextChanged
    End Sub
    Private Sub iva_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ""
    End Sub
    Private Sub iva_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim articulo_f As String
        ' Saving needs either a catalogue description or free text in articulo_pers.
        If (articulo.Text = "" Or articulo.Text = "Seleccione Articulo") And articulo_pers.Text = "" Then
            MsgBox("Por favor escoja un Articulo.")
        Else
            ' Only the exact texts "0" and "0,00" count as a zero quantity here.
            If cantidad.Text = "0" Or cantidad.Text = "0,00" Then
                MsgBox("Por favor introduzca una cantidad.")
            ElseIf Not IsNumeric(cantidad.Text) Or Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Then
                MsgBox("Por favor introduzca un valor numérico.")
            Else
                ' Recomputed right before the insert, so the stored total matches the fields as
                ' they are now.
                calculo_precio()
                '---------- MYSQL ------------------
                If Form1.dbCon Is Nothing = False Then
                    Form1.dbCon.Close()
                End If
                ' The shared connection is closed if it exists and then reopened, so the insert
                ' starts on a fresh open.
                Form1.dbCon.Open()

                ' A catalogue description wins; the free text is used only when the combo is
                ' empty or shows the placeholder.
                If articulo.Text = "" Or articulo.Text = "Seleccione Articulo" Then
                    articulo_f = articulo_pers.Text
                Else
                    articulo_f = articulo.Text
                End If

                Dim dbCmd As New MySqlCommand
                ' Articulo_recibido is always inserted as 'No'. Numeric columns receive the
                ' formatted field text, and tipo_iva receives the combo index as text.
                dbCmd.CommandText = "INSERT INTO lineas_pedidos_a_proveedores (codigo_pedido,codigo_Articulo, referencia,referencia_proveedor,descripcion_articulo,tipo_iva,cantidad,precio_compra_unidad,descuento_linea,total_linea,Articulo_recibido,comentarios_Articulo) values(@codigo_pedido,@codigo_articulo,@referencia,@referencia_proveedor,@descripcion_articulo,@tipo_iva,@cantidad,@precio_compra_unidad,@descuento_linea,@total_linea,'No',@comentarios_articulo)"
                dbCmd.Parameters.AddWithValue("@codigo_pedido", n_pedido.Text)
                ' For a free-text line id keeps "-", and that is what gets stored as the article
                ' code.
                dbCmd.Parameters.AddWithValue("@codigo_articulo", id.Text)
                dbCmd.Parameters.AddWithValue("@referencia", referencia_articulo.Text)
                ' Both reference columns receive the same field value.
                dbCmd.Parameters.AddWithValue("@referencia_proveedor", referencia_articulo.Text)
                dbCmd.Parameters.AddWithValue("@descripcion_articulo", articulo_f)
                dbCmd.Parameters.AddWithValue("@tipo_iva", CStr(iva.SelectedIndex))
                dbCmd.Parameters.AddWithValue("@cantidad", cantidad.Text)
                dbCmd.Parameters.AddWithValue("@precio_compra_unidad", precio_unidad.Text)
                dbCmd.Parameters.AddWithValue("@descuento_linea", descuento_linea.Text)
                dbCmd.Parameters.AddWithValue("@total_linea", importe_linea.Text)
                dbCmd.Parameters.AddWithValue("@comentarios_articulo", comentarios_linea.Text)
                dbCmd.CommandType = CommandType.Text
                dbCmd.Connection = Form1.dbCon
                dbCmd.ExecuteNonQuery()
                ' Nothing here catches a failed insert, so in that case the connection stays open
                ' and the form is not reset.
                Form1.dbCon.Close()

                MsgBox("Datos Guardados")
                Me.Hide()
                ' Same reset as Button8, so the next line starts from default values.
                Articulos.respuesta_desc = "Seleccione Articulo"
                Articulos.respuesta_ref = ""
                Articulos.respuesta_precio_sin_iva = "0,00"
                Articulos.respuesta_tipo_iva = "1"
                cantidad.Text = "1,00"
                descuento_linea.Text = "0,00"
                importe_linea.Text = "0,00"
                Me.Hide()
                ' Runs before n_pedido is cleared, because the reload takes the order code from
                ' that field.
                If proviene_de = "Alta" Then
                    Form1.llenar_lineas_pedido_A_PROVEEDORES(n_pedido.Text)
                ElseIf proviene_de = "Modificar" Then
                    Form1.llenar_lineas_mod_pedido_A_PROVEEDORES(n_pedido.Text)
                End If
                n_pedido.Text = "-"
                id.Text = "-"

            End If
        End If

    End Sub
End Class
