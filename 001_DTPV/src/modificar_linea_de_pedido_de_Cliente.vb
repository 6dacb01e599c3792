' Edits one existing customer order line in the `lineas_pedidos_de_clientes` table. Timer1 loads
' the row whose ID is in `id_linea` into the fields. Edits to quantity, unit price or discount
' recompute the line total when each field is validated. Button9 validates the input, writes the
' line back, hides the form and asks Form1 to reload the order lines for the screen named in
' `proviene_de`. Article choice goes through the Articulos dialog and its `respuesta_*` fields,
' which are reset to defaults whenever this form is dismissed, and every query closes and reopens
' the shared `Form1.dbCon` connection.
Imports MySql.Data.MySqlClient
Public Class modificar_linea_de_pedido_de_Cliente
    ''' <summary>
    ''' Command for the save; a new instance is created on every save.
    ''' </summary>
    Dim cm As MySqlCommand
    ''' <summary>
    ''' Set by the caller; "Alta" or "Modificar" selects which order-lines list Button9 reloads, and
    ''' any other value reloads none.
    ''' </summary>
    Public proviene_de As String
    Private Sub modificar_linea_de_pedido_de_Cliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Fields are reset to defaults before the query, so an ID with no matching row leaves the
    ''' defaults showing. If several rows matched, the last one read would win. The article name,
    ''' reference, custom-name box and CheckBox1 are disabled.
    ''' </summary>
    Sub cargar_datos_art(ByVal id As String)
        ' Closes whatever state another caller left, since opening an already open MySqlConnection
        ' throws.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim readerf As IDataReader
        articulo_pers.Text = ""
        articulo.Text = "Seleccione Articulo"
        referencia_articulo.Text = ""
        articulo_pers.Enabled = False
        articulo.Enabled = False
        referencia_articulo.Enabled = False
        CheckBox1.Enabled = False
        comentarios_linea.Text = ""
        precio_unidad.Text = "0,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        cantidad.Text = "1"
        Dim comando As New MySqlCommand

        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM `lineas_pedidos_de_clientes` WHERE `ID`=@id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        readerf = comando.ExecuteReader
        While readerf.Read
            articulo.Text = readerf.Item("descripcion_Articulo")
            referencia_articulo.Text = readerf.Item("referencia")
            comentarios_linea.Text = readerf.Item("comentarios_articulo")
            precio_unidad.Text = readerf.Item("precio_compra_unidad")
            descuento_linea.Text = readerf.Item("descuento_linea")
            importe_linea.Text = readerf.Item("total_linea")
            cantidad.Text = readerf.Item("cantidad")
            ' The stored VAT type is used directly as the combo index, truncated by Int.
            iva.SelectedIndex = Int(readerf.Item("tipo_iva"))
        End While
        readerf.Close()
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Loads from `id_linea` on the first tick, then disables itself so later ticks cannot
    ''' overwrite the user's edits.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        cargar_datos_art(id_linea.Text)
        Timer1.Enabled = False
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            GroupBox1.Visible = True
        Else
            GroupBox1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cancel: hides without saving and restores the shared `respuesta_*` defaults. Hide keeps this
    ''' instance alive, so the fields are reset for its next use.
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

    ''' <summary>
    ''' Looks the article up by reference through Form1; an empty reference is rejected first.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If referencia_articulo.Text = "" Then
            MsgBox("Por favor introduzca una referencia de Articulo")
        Else
            Form1.busqu_articulo_mod_linea_pedido_cliente(referencia_articulo.Text)
        End If
    End Sub

    ''' <summary>
    ''' `reclamado_por` tells Articulos which form asked. The `respuesta_*` defaults are set before
    ''' the modal dialog, so closing it without a pick brings back "Seleccione Articulo" and a price
    ''' of 0,00.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Articulos.reclamado_por = Me
        Form1.llenararticulos_nuevo()
        Articulos.respuesta_desc = "Seleccione Articulo"
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"
        Articulos.respuesta_tipo_iva = "1"
        id.Text = "-"

        ' ORIGEN is "CLIENTES" only while the dialog is open.
        Articulos.ORIGEN = "CLIENTES"
        Articulos.ShowDialog()
        Articulos.ORIGEN = ""

        ' After the dialog closes, the chosen article's values are copied in and quantity goes
        ' back to 1,00 so that `calculo_precio` can rebuild the total.
        articulo.Text = Articulos.respuesta_desc
        referencia_articulo.Text = Articulos.respuesta_ref
        precio_unidad.Text = Articulos.respuesta_precio_sin_iva
        iva.SelectedIndex = Int(Articulos.respuesta_tipo_iva)
        id.Text = Articulos.respuesta_id
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        calculo_precio()
    End Sub

    Private Sub articulo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ""
    End Sub

    Private Sub articulo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            If articulo.Text <> "Seleccione Articulo" Then
                Form1.busqu_art_mod_linea_pedido_cliente_nombre(articulo.Text)
            Else

                referencia_articulo.Text = ""
                precio_unidad.Text = "0,00"
                iva.SelectedIndex = 1

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works directly on the field text through implicit string-to-number conversion, so the
    ''' decimal separator must match the current culture, as the "0,00" defaults use. Example: price
    ''' 10, discount 15 and quantity 3 give a unit price of 8,5 and a total of 25,5, which Form1
    ''' then formats.
    ''' </summary>
    Private Sub calculo_precio()
        Dim unidad_descuento As String
        ' If any input is not numeric, the method exits without a message and the total is left
        ' unchanged.
        If Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Or Not IsNumeric(cantidad.Text) Then Exit Sub
        ' The discounted unit price is rounded before it is multiplied. For example, price 0,333
        ' and quantity 3 give 0,33 × 3 = 0,99, not the 1,00 that rounding 0,999 would give.
        unidad_descuento = Math.Round(precio_unidad.Text - precio_unidad.Text * descuento_linea.Text / 100, 2)
        importe_linea.Text = Math.Round(cantidad.Text * unidad_descuento, 2)
        importe_linea.Text = Form1.poner_ceros_importes(importe_linea.Text)
        descuento_linea.Text = Form1.poner_ceros_importes(descuento_linea.Text)
        cantidad.Text = Form1.poner_ceros_importes(cantidad.Text)
        precio_unidad.Text = Form1.poner_ceros_importes(precio_unidad.Text)


    End Sub
    ''' <summary>
    ''' The same recalculation runs when quantity, unit price or discount loses focus after
    ''' validation.
    ''' </summary>
    Private Sub cantidad_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cantidad.Validated
        calculo_precio()
    End Sub

    Private Sub cantidad_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cantidad.Validating


    End Sub

    Private Sub precio_unidad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles precio_unidad.TextChanged

    End Sub

    Private Sub precio_unidad_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles precio_unidad.Validated
        calculo_precio()
    End Sub

    Private Sub descuento_linea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descuento_linea.TextChanged


    End Sub

    Private Sub descuento_linea_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descuento_linea.Validated
        calculo_precio()
    End Sub

    ''' <summary>
    ''' Blanks every typed character, so the total can only change through `calculo_precio`.
    ''' </summary>
    Private Sub importe_linea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles importe_linea.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub importe_linea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles importe_linea.TextChanged
    End Sub

    Private Sub iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ""
    End Sub

    Private Sub iva_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Save. It rejects an empty article, a quantity spelled exactly "0" or "0,00", and non-numeric
    ''' amounts. Other spellings of zero, such as "0,0", pass.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If articulo.Text = "" And articulo_pers.Text = "" Then
            MsgBox("Por favor escoja un Articulo.")

        Else
            If cantidad.Text = "0" Or cantidad.Text = "0,00" Then
                MsgBox("Por favor introduzca una cantidad.")
            ElseIf Not IsNumeric(cantidad.Text) Or Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Then
                MsgBox("Por favor introduzca un valor numérico.")
            Else
                ' Recomputes the total first, so the stored total matches the stored amounts even
                ' if the last edit was never validated.
                calculo_precio()
                If Form1.dbCon IsNot Nothing Then
                    Form1.dbCon.Close()
                End If
                Form1.dbCon.Open()
                Dim cadena_seleccionada As String
                If articulo.Text = "" Then
                    cadena_seleccionada = articulo_pers.Text

                Else
                    cadena_seleccionada = articulo.Text
                End If
                ' Only the comments and the four amount columns are written. The description,
                ' reference and VAT type in the row stay as they were loaded.
                Dim cadena As String = "update lineas_pedidos_de_clientes set " & _
                                "comentarios_Articulo = @comentarios" & _
                                ", cantidad = @cantidad" & _
                                ", precio_compra_unidad = @precio" & _
                                ", descuento_linea = @descuento" & _
                                ", total_linea = @total" & _
                                " Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = cadena
                cm.Parameters.AddWithValue("@comentarios", comentarios_linea.Text)
                cm.Parameters.AddWithValue("@cantidad", cantidad.Text)
                cm.Parameters.AddWithValue("@precio", precio_unidad.Text)
                cm.Parameters.AddWithValue("@descuento", descuento_linea.Text)
                cm.Parameters.AddWithValue("@total", importe_linea.Text)
                ' The row key comes from `id_linea`; `id` holds the article ID returned by the
                ' Articulos dialog.
                cm.Parameters.AddWithValue("@id", id_linea.Text)

                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()
                Form1.dbCon.Close()
                MsgBox("Datos Guardados")
                Me.Hide()
                ' The shared Articulos answers are reset, as on cancel.
                Articulos.respuesta_desc = "Seleccione Articulo"
                Articulos.respuesta_ref = ""
                Articulos.respuesta_precio_sin_iva = "0,00"
                Articulos.respuesta_tipo_iva = "1"
                cantidad.Text = "1,00"
                descuento_linea.Text = "0,00"
                importe_linea.Text = "0,00"
                Me.Hide()
                ' Reloads the lines of `n_pedido` in the calling order screen, using the series
                ' selected there.
                If proviene_de = "Alta" Then
                    Form1.llenar_lineas_pedido_de_clientes(n_pedido.Text, alta_pedido_De_clientes.serie.SelectedIndex)
                ElseIf proviene_de = "Modificar" Then
                    Form1.llenar_lineas_mod_pedido_de_Clientes(n_pedido.Text, modificar_pedido_De_clientes.serie.SelectedIndex)
                End If
                ' The markers are cleared only after the reload, which still needs `n_pedido`.
                n_pedido.Text = "-"
                id.Text = "-"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Blanks typed characters, so the article name can only be set by code.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles articulo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles articulo.TextChanged

    End Sub
End Class
