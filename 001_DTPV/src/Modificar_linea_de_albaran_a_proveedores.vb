Imports MySql.Data.MySqlClient

''' <summary>
''' Edits one line of a supplier delivery note. The caller sets n_albaran and id_linea and
''' enables Timer1, whose first tick loads the line; the article itself stays as it was.
''' </summary>
Public Class Modificar_linea_de_albaran_a_proveedores

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Switching the timer off first makes the load run once each time the caller enables it,
        ' not on every tick.
        Timer1.Enabled = False
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        ' Closing before opening lets Open start from a closed connection even if earlier work
        ' left it open.
        Form1.dbCon.Open()
        ' The article fields and CheckBox1 are locked, and the UPDATE in Button9_Click never
        ' writes the article, so only comments, amounts and tax type can change.
        articulo.Enabled = False
        articulo_pers.Enabled = False
        referencia_articulo.Enabled = False
        CheckBox1.Enabled = False
        Dim cm As New MySqlCommand("SELECT * FROM lineas_albaranes_a_proveedores WHERE ID = @id", Form1.dbCon)
        cm.Parameters.AddWithValue("@id", id_linea.Text)
        Dim dr As IDataReader = cm.ExecuteReader
        If dr.Read Then
            articulo.Text = dr("descripcion_articulo").ToString
            referencia_articulo.Text = dr("referencia").ToString
            comentarios_linea.Text = dr("comentarios_Articulo").ToString
            ' Each stored amount goes through Form1.poner_ceros_importes, the same formatting
            ' calculo_precio applies after a recompute.
            precio_unidad.Text = Form1.poner_ceros_importes(dr("precio_compra_unidad").ToString)
            descuento_linea.Text = Form1.poner_ceros_importes(dr("descuento_linea").ToString)
            importe_linea.Text = Form1.poner_ceros_importes(dr("total_linea").ToString)
            cantidad.Text = Form1.poner_ceros_importes(dr("cantidad").ToString)
            ' The stored tax number is used directly as the list position, and Button9_Click
            ' writes SelectedIndex back, so list order must match the stored numbers.
            iva.SelectedIndex = CInt(dr("tipo_iva"))
        End If
        dr.Close()
        Form1.dbCon.Close()
    End Sub

    Private Sub calculo_precio()
        Dim base As String
        If Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Or Not IsNumeric(cantidad.Text) Then Exit Sub
        ' The discounted unit price is rounded before multiplying: price 10 with discount 15 gives
        ' 8.5, and quantity 3 then gives 25.5. A non-numeric field leaves every box unchanged.
        base = Math.Round(precio_unidad.Text - precio_unidad.Text * descuento_linea.Text / 100, 2)
        importe_linea.Text = Math.Round(cantidad.Text * base, 2)
        importe_linea.Text = Form1.poner_ceros_importes(importe_linea.Text)
        descuento_linea.Text = Form1.poner_ceros_importes(descuento_linea.Text)
        cantidad.Text = Form1.poner_ceros_importes(cantidad.Text)
        precio_unidad.Text = Form1.poner_ceros_importes(precio_unidad.Text)
    End Sub

    ''' <summary>
    ''' Leaving any of the three inputs recomputes the line total.
    ''' </summary>
    Private Sub cantidad_Validated(sender As Object, e As EventArgs) Handles cantidad.Validated, precio_unidad.Validated, descuento_linea.Validated
        calculo_precio()
    End Sub

    Private Sub importe_linea_KeyPress(sender As Object, e As KeyPressEventArgs) Handles importe_linea.KeyPress
        ' Every typed character is replaced with Chr(0), so the total changes only through
        ' calculo_precio.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Me.Hide()
        ' Cancel saves nothing, and both boxes go back to "-".
        n_albaran.Text = "-"
        id.Text = "-"
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' The zero test comes before the numeric one and compares text, so it catches only these
        ' three spellings of zero.
        If cantidad.Text = "0" Or cantidad.Text = "0,00" Or cantidad.Text = "0.00" Then
            MsgBox("Por favor introduzca una cantidad.")
            Exit Sub
        End If
        If Not IsNumeric(cantidad.Text) Or Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Then
            MsgBox("Por favor introduzca un valor numérico.")
            Exit Sub
        End If
        ' Recomputing here makes the saved total agree with the saved price, discount and
        ' quantity, even if no field was left through Validated.
        calculo_precio()
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim cm As New MySqlCommand("UPDATE lineas_albaranes_a_proveedores SET comentarios_Articulo = @comentarios, cantidad = @cantidad, precio_compra_unidad = @precio, descuento_linea = @descuento, total_linea = @total, tipo_iva = @tipo_iva WHERE ID = @id", Form1.dbCon)
        cm.Parameters.AddWithValue("@comentarios", comentarios_linea.Text)
        cm.Parameters.AddWithValue("@cantidad", cantidad.Text)
        cm.Parameters.AddWithValue("@precio", precio_unidad.Text)
        cm.Parameters.AddWithValue("@descuento", descuento_linea.Text)
        cm.Parameters.AddWithValue("@total", importe_linea.Text)
        ' The tax type is stored as the list position, the reverse of the load in Timer1_Tick.
        cm.Parameters.AddWithValue("@tipo_iva", CStr(iva.SelectedIndex))
        cm.Parameters.AddWithValue("@id", id_linea.Text)
        cm.ExecuteNonQuery()
        Form1.dbCon.Close()
        MsgBox("Datos Guardados")
        Me.Hide()
        ' The same line dialog serves the new note and the note being modified; each grid shows
        ' its own note.
        Form1.llenar_lineas_albaran_A_PROVEEDORES(n_albaran.Text)
        Form1.llenar_lineas_mod_albaran_A_PROVEEDORES(n_albaran.Text)
        ' n_albaran is reset only after both grids have been refilled with it.
        n_albaran.Text = "-"
        id.Text = "-"
    End Sub
End Class
