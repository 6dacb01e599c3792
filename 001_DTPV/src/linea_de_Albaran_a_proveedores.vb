''' <summary>
''' A dialog for entering one line of a supplier delivery note and inserting it into MySQL. The
''' article comes from one of three sources: the modal Articulos picker, whose respuesta_* fields
''' are read back after it closes; a lookup by reference; or a lookup by name through Form1.
''' Quantity, unit price and percentage discount feed calculo_precio, which fills the line total.
''' Saving inserts a row, hides the form and refreshes the caller's line list, chosen by
''' proviene_de. After cancel or save, n_albaran and id are reset to "-", so the caller must set
''' n_albaran before each use.
''' </summary>
Public Class linea_de_Albaran_a_proveedores
    ''' <summary>
    ''' Compared with "Alta" and "Modificar" after a save to pick which Form1 list to reload; any
    ''' other value reloads nothing.
    ''' </summary>
    Public proviene_de As String

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            GroupBox1.Visible = True
        Else
            GroupBox1.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Cancel. The Articulos answer fields are reset to the same placeholder values Button1
    ''' presets, so a later read starts from "Seleccione Articulo", an empty reference, price 0,00
    ''' and IVA index 1.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Articulos.respuesta_desc = "Seleccione Articulo"
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"

        Articulos.respuesta_tipo_iva = "1"
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"


        Me.Hide()
        n_albaran.Text = "-"
        id.Text = "-"

    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles cantidad.TextChanged

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' An empty reference is rejected before any lookup is attempted.
        If referencia_articulo.Text = "" Then
            MsgBox("Por favor introduzca una referencia de Articulo")
            Exit Sub
        Else
            Form1.busqu_articulo_linea_albaran_provee(referencia_articulo.Text)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The answer fields are preset before ShowDialog, so if the picker closes without a choice
        ' the boxes below receive the placeholder, price 0,00 and IVA index 1.
        Articulos.reclamado_por = Me
        Form1.llenararticulos_nuevo()
        Articulos.respuesta_desc = "Seleccione Articulo"
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"

        Articulos.respuesta_tipo_iva = "1"
        id.Text = "-"
        ' ORIGEN holds "PROVEEDOR" only while the modal picker is open and is cleared as soon as
        ' it returns.
        Articulos.ORIGEN = "PROVEEDOR"
        Articulos.ShowDialog()
        Articulos.ORIGEN = ""
        articulo.Text = Articulos.respuesta_desc
        referencia_articulo.Text = Articulos.respuesta_ref
        precio_unidad.Text = Articulos.respuesta_precio_sin_iva
        ' The IVA type string is read as the combo index, so "1" selects the second entry; a
        ' non-numeric string would throw here.
        iva.SelectedIndex = CInt(Int(Articulos.respuesta_tipo_iva))
        ' An article id is copied only for a real selection; otherwise id keeps the "-" set above.
        If Articulos.respuesta_desc <> "Seleccione Articulo" Then id.Text = Articulos.respuesta_id
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        calculo_precio()

    End Sub

    Private Sub articulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles articulo.KeyPress

        ' Replacing every keystroke with Chr(0) blocks typing, so the combo changes only by
        ' choosing from its list.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub articulo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles articulo.SelectedIndexChanged
        Try


            ' With the placeholder shown, the reference, price and IVA are reset instead of
            ' searched. Any exception from the lookup is swallowed.
            If articulo.Text <> "Seleccione Articulo" Then
                Form1.busqu_art_linea_albaran_prove_nombre(articulo.Text)
            Else
                referencia_articulo.Text = ""
                precio_unidad.Text = "0,00"
                iva.SelectedIndex = 1

            End If
        Catch


        End Try

    End Sub
    ''' <summary>
    ''' The discount is a percentage taken off the unit price. The discounted price is rounded to 2
    ''' decimals before it is multiplied by the quantity. Example: price 12,50, discount 10,
    ''' quantity 3 gives 12,50 − 1,25 = 11,25, so the total is 33,75. If any input is not numeric,
    ''' the method returns without changing anything. Otherwise all four boxes are rewritten through
    ''' Form1.poner_ceros_importes.
    ''' </summary>
    Private Sub calculo_precio()
        Dim precio_con_descuento As String
        If Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Or Not IsNumeric(cantidad.Text) Then Exit Sub
        precio_con_descuento = Math.Round(CDbl(precio_unidad.Text) - (CDbl(precio_unidad.Text) * CDbl(descuento_linea.Text) / 100), 2)
        importe_linea.Text = Math.Round(CDbl(cantidad.Text) * CDbl(precio_con_descuento), 2)
        importe_linea.Text = Form1.poner_ceros_importes(importe_linea.Text)
        descuento_linea.Text = Form1.poner_ceros_importes(descuento_linea.Text)
        cantidad.Text = Form1.poner_ceros_importes(cantidad.Text)
        precio_unidad.Text = Form1.poner_ceros_importes(precio_unidad.Text)


    End Sub
    ''' <summary>
    ''' Recomputes the total each time the user leaves the quantity, price or discount box.
    ''' </summary>
    Private Sub cantidad_Validated(sender As Object, e As EventArgs) Handles cantidad.Validated
        calculo_precio()

    End Sub

    Private Sub precio_unidad_Validated(sender As Object, e As EventArgs) Handles precio_unidad.Validated
        calculo_precio()
    End Sub

    Private Sub descuento_linea_Validated(sender As Object, e As EventArgs) Handles descuento_linea.Validated
        calculo_precio()
    End Sub

    Private Sub importe_linea_KeyPress(sender As Object, e As KeyPressEventArgs) Handles importe_linea.KeyPress
        e.KeyChar = Chr(0)

    End Sub

    Private Sub iva_KeyPress(sender As Object, e As KeyPressEventArgs)

        e.KeyChar = Chr(0)


    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim descripcion_articulo As String
        ' Either a catalogue article or a free-text description is enough. The quantity must not
        ' read "0" or "0,00", and all three amounts must be numeric.
        If (articulo.Text = "" Or articulo.Text = "Seleccione Articulo") And articulo_pers.Text = "" Then
            MsgBox("Por favor escoja un Articulo.")
            Exit Sub
        End If
        If cantidad.Text = "0" Or cantidad.Text = "0,00" Then
            MsgBox("Por favor introduzca una cantidad.")
            Exit Sub
        End If
        If Not IsNumeric(cantidad.Text) Or Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Then
            MsgBox("Por favor introduzca un valor numérico.")
            Exit Sub
        End If
        ' Recomputed so the saved total matches the current inputs even if the last box was never
        ' validated.
        calculo_precio()
        ' The shared connection is closed and reopened. The Finally block closes it again even
        ' when the insert throws.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Try

        ' The free-text description is used only when the catalogue combo is empty or shows the
        ' placeholder. The checkbox does not decide which one is used.
        If articulo.Text = "" Or articulo.Text = "Seleccione Articulo" Then
            descripcion_articulo = articulo_pers.Text

        Else
            descripcion_articulo = articulo.Text

        End If

        Using command As New MySql.Data.MySqlClient.MySqlCommand()
        ' Every new line is stored with Articulo_recibido set to the literal 'No'.
        command.CommandText = "INSERT INTO lineas_albaranes_a_proveedores (codigo_albaran," +
            "codigo_Articulo, " +
            "referencia," +
            "referencia_proveedor," +
            "descripcion_articulo" +
            ",tipo_iva" +
            ",cantidad" +
            ",precio_compra_unidad" +
            ",descuento_linea" +
            ",total_linea" +
            ",Articulo_recibido" +
            ",comentarios_Articulo) values(" +
            "@codigo_albaran," +
            "@codigo_articulo," +
            "@referencia," +
            "@referencia_proveedor," +
            "@descripcion_articulo," +
            "@tipo_iva," +
            "@cantidad," +
            "@precio_compra_unidad," +
            "@descuento_linea," +
            "@total_linea," +
            "'No'," +
            "@comentarios_articulo)"
        command.Parameters.AddWithValue("@codigo_albaran", n_albaran.Text)
        command.Parameters.AddWithValue("@codigo_articulo", id.Text)
        command.Parameters.AddWithValue("@referencia", referencia_articulo.Text)
        ' Both reference columns receive the same reference text.
        command.Parameters.AddWithValue("@referencia_proveedor", referencia_articulo.Text)
        command.Parameters.AddWithValue("@descripcion_articulo", descripcion_articulo)
        ' The IVA type is stored as the combo index, the same index Button1 derives from
        ' respuesta_tipo_iva.
        command.Parameters.AddWithValue("@tipo_iva", CStr(iva.SelectedIndex))
        command.Parameters.AddWithValue("@cantidad", cantidad.Text)
        command.Parameters.AddWithValue("@precio_compra_unidad", precio_unidad.Text)
        command.Parameters.AddWithValue("@descuento_linea", descuento_linea.Text)
        command.Parameters.AddWithValue("@total_linea", importe_linea.Text)
        command.Parameters.AddWithValue("@comentarios_articulo", comentarios_linea.Text)


        command.CommandType = CommandType.Text
        command.Connection = Form1.dbCon
        command.ExecuteNonQuery()
        End Using
        Finally
        Form1.dbCon.Close()
        End Try
        MsgBox("Datos Guardados")
        Me.Hide()
        ' After saving, the picker answers and amount boxes are reset exactly as on cancel.
        Articulos.respuesta_desc = "Seleccione Articulo"
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"

        Articulos.respuesta_tipo_iva = "1"
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        Me.Hide()
        ' The reload uses n_albaran before it is reset to "-" below, so this order must be kept.
        If proviene_de = "Alta" Then
            Form1.llenar_lineas_albaran_A_PROVEEDORES(n_albaran.Text)
        ElseIf proviene_de = "Modificar" Then
            Form1.llenar_lineas_mod_albaran_A_PROVEEDORES(n_albaran.Text)

        End If
        n_albaran.Text = "-"
        id.Text = "-"
    End Sub

    Private Sub linea_de_Albaran_a_proveedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
