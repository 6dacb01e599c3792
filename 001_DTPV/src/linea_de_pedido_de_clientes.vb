' A form for entering one line of a customer order or delivery note. The user picks an article
' through the shared Articulos dialog or a reference search, then edits quantity, unit price and
' discount, and the form works out the line total and inserts the row into MySQL. Data moves
' between the two forms through the respuesta_* fields of Articulos and this form's own controls.
' The caller's proviene_de chooses which parent screen supplies the series, which table receives
' the row and which line list is refreshed. Saving and cancelling both hide the form and reset its
' fields and the Articulos answers.
Imports MySql.Data.MySqlClient
Public Class linea_de_pedido_de_clientes
    ''' <summary>
    ''' Compared against "Alta", "Albaran", "Mod_Albaran" and "Modificar". Any other value takes its
    ''' series from modificar_pedido_De_clientes and writes to the order lines table.
    ''' </summary>
    Public proviene_de As String


    Private Sub Linea_de_Pedido_a_Proveedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' The checkbox only toggles whether GroupBox1 is shown.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            GroupBox1.Visible = True

        Else
            GroupBox1.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Cancels without saving. It resets the Articulos answers to the placeholder so that a later
    ''' dialog does not return a stale selection, and it sets n_pedido and id back to "-".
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
        n_pedido.Text = "-"
        id.Text = "-"
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles cantidad.TextChanged

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If referencia_articulo.Text = "" Then
            MsgBox("Por favor introduzca una referencia de Articulo")


        Else

            ' The lookup by reference is left to Form1, and no total is recomputed here.
            Form1.busqu_articulo_linea_alta_pedido_cliente(referencia_articulo.Text)



        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Tells Articulos which form asked for the article before the dialog opens.
        Articulos.reclamado_por = Me



        Form1.llenararticulos_nuevo()
        ' The placeholders are set before the dialog opens. If it closes with no choice,
        ' respuesta_desc stays "Seleccione Articulo", and the check below leaves id at "-".
        Articulos.respuesta_desc = "Seleccione Articulo"
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"
        Articulos.respuesta_tipo_iva = "1"
        id.Text = "-"
        Articulos.ORIGEN = "CLIENTES"
        ' ShowDialog blocks until Articulos closes, so ORIGEN is "CLIENTES" only while the dialog
        ' is open.
        Articulos.ShowDialog()
        Articulos.ORIGEN = ""
        articulo.Text = Articulos.respuesta_desc
        referencia_articulo.Text = Articulos.respuesta_ref
        precio_unidad.Text = Articulos.respuesta_precio_sin_iva
        ' The IVA answer is used directly as the combo index, and the default "1" selects index 1.
        iva.SelectedIndex = Int(Articulos.respuesta_tipo_iva)
        If Articulos.respuesta_desc <> "Seleccione Articulo" Then id.Text = Articulos.respuesta_id
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        calculo_precio()
    End Sub

    Private Sub articulo_KeyPress(sender As Object, e As KeyPressEventArgs)

        e.KeyChar = ""

    End Sub

    Private Sub articulo_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
            If articulo.Text <> "Seleccione Articulo" Then
                Form1.busqu_art_linea_albaran_cliente_nombre(articulo.Text)
                calculo_precio()
            Else
                ' Choosing the placeholder clears the reference, zeroes the price and puts IVA
                ' back to index 1.
                referencia_articulo.Text = ""
                precio_unidad.Text = "0,00"
                iva.SelectedIndex = 1
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The discount is applied per unit and rounded, then multiplied by the quantity and rounded
    ''' again. For example, price 10,00, discount 15 and quantity 3 give 10 - 1,5 = 8,5 per unit and
    ''' a total of 25,5. The text-to-number conversions follow the current culture.
    ''' </summary>
    Private Sub calculo_precio()
        Dim precio_con_descuento As String
        ' If any of the three inputs is not numeric, the routine leaves every field, including the
        ' previous total, unchanged.
        If Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Or Not IsNumeric(cantidad.Text) Then Exit Sub
        precio_con_descuento = Math.Round(precio_unidad.Text - (precio_unidad.Text * descuento_linea.Text / 100), 2)
        importe_linea.Text = Math.Round(cantidad.Text * precio_con_descuento, 2)
        ' All four fields are passed back through Form1.poner_ceros_importes, so they show its
        ' formatting after each recalculation.
        importe_linea.Text = Form1.poner_ceros_importes(importe_linea.Text)
        descuento_linea.Text = Form1.poner_ceros_importes(descuento_linea.Text)
        cantidad.Text = Form1.poner_ceros_importes(cantidad.Text)
        precio_unidad.Text = Form1.poner_ceros_importes(precio_unidad.Text)
    End Sub

    ''' <summary>
    ''' The Validated handlers for quantity, price and discount recompute the total whenever focus
    ''' leaves one of those fields.
    ''' </summary>
    Private Sub cantidad_Validated(sender As Object, e As EventArgs) Handles cantidad.Validated
        calculo_precio()
    End Sub

    Private Sub cantidad_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cantidad.Validating

    End Sub

    Private Sub precio_unidad_TextChanged(sender As Object, e As EventArgs) Handles precio_unidad.TextChanged


    End Sub

    Private Sub precio_unidad_Validated(sender As Object, e As EventArgs) Handles precio_unidad.Validated
        calculo_precio()
    End Sub


    Private Sub descuento_linea_TextChanged(sender As Object, e As EventArgs) Handles descuento_linea.TextChanged

    End Sub

    Private Sub descuento_linea_Validated(sender As Object, e As EventArgs) Handles descuento_linea.Validated
        calculo_precio()
    End Sub

    Private Sub importe_linea_KeyPress(sender As Object, e As KeyPressEventArgs) Handles importe_linea.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub importe_linea_TextChanged(sender As Object, e As EventArgs) Handles importe_linea.TextChanged


    End Sub

    Private Sub iva_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = ""
    End Sub

    Private Sub iva_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' The line needs either a catalogue article or the free-text description in articulo_pers.
        If (articulo.Text = "" Or articulo.Text = "Seleccione Articulo") And articulo_pers.Text = "" Then
            MsgBox("Por favor escoja un Articulo.")
            Exit Sub
        End If
        ' The quantity text is compared literally with "0" and "0,00".
        If cantidad.Text = "0" Or cantidad.Text = "0,00" Then

            MsgBox("Por favor introduzca una cantidad.")
            Exit Sub
        End If
        If Not IsNumeric(cantidad.Text) Or Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Then
            MsgBox("Por favor introduzca un valor numérico.")
            Exit Sub
        End If
        ' Recalculating here makes importe_linea match the inputs even if the last edited field
        ' never raised Validated.
        calculo_precio()

        ' The shared connection is closed first so that Open does not run on a connection that is
        ' already open. The Finally block closes it again after the insert.
        If Form1.dbCon Is Nothing = False Then
            Form1.dbCon.Close()
        End If
        Try
        Form1.dbCon.Open()
        Dim texto As String
        ' With no catalogue article, the free text becomes the stored description.
        If articulo.Text = "" Or articulo.Text = "Seleccione Articulo" Then
            texto = articulo_pers.Text
        Else
            texto = articulo.Text


        End If

        Dim serie_linea As Integer
        ' The series index comes from whichever parent screen opened this form.
        If proviene_de = "Alta" Then
            serie_linea = alta_pedido_De_clientes.serie.SelectedIndex
        ElseIf proviene_de = "Albaran" Then
            serie_linea = alta_albaran_de_clientes.serie.SelectedIndex
        ElseIf proviene_de = "Mod_Albaran" Then
            serie_linea = modificar_albaran_de_clientes.serie.SelectedIndex
        Else
            serie_linea = modificar_pedido_De_clientes.serie.SelectedIndex
        End If

        ' Order lines go to the order lines table, where the order screens read them; a delivery
        ' note's lines ("Albaran", "Mod_Albaran") go to the delivery note lines.
        Dim cmd As New MySqlCommand
        If proviene_de = "Albaran" Or proviene_de = "Mod_Albaran" Then
            cmd.CommandText = "INSERT INTO lineas_albaranes_de_clientes (codigo_albaran,serie_albaran,codigo_Articulo, referencia,descripcion_articulo,tipo_iva,cantidad,precio_compra_unidad,descuento_linea,total_linea,Articulo_Enviado,comentarios_Articulo) values(@codigo_albaran,@serie_albaran,@codigo_articulo,@referencia,@descripcion_articulo,@tipo_iva,@cantidad,@precio_compra_unidad,@descuento_linea,@total_linea,'No',@comentarios_articulo)"
        Else
            ' Both statements use the same parameter names, so one set of parameters serves either
            ' table. For orders, @codigo_albaran fills codigo_pedido.
            cmd.CommandText = "INSERT INTO lineas_pedidos_de_clientes (codigo_pedido,serie_pedido,codigo_Articulo, referencia,descripcion_articulo,tipo_iva,cantidad,precio_compra_unidad,descuento_linea,total_linea,Articulo_Enviado,comentarios_Articulo) values(@codigo_albaran,@serie_albaran,@codigo_articulo,@referencia,@descripcion_articulo,@tipo_iva,@cantidad,@precio_compra_unidad,@descuento_linea,@total_linea,'No',@comentarios_articulo)"
        End If
        ' Values are sent as the raw control text. If no article was picked from the dialog,
        ' codigo_articulo receives "-".
        cmd.Parameters.AddWithValue("@codigo_albaran", n_pedido.Text)
        cmd.Parameters.AddWithValue("@serie_albaran", CStr(serie_linea))
        cmd.Parameters.AddWithValue("@codigo_articulo", id.Text)
        cmd.Parameters.AddWithValue("@referencia", referencia_articulo.Text)
        cmd.Parameters.AddWithValue("@descripcion_articulo", texto)
        cmd.Parameters.AddWithValue("@tipo_iva", CStr(iva.SelectedIndex))
        cmd.Parameters.AddWithValue("@cantidad", cantidad.Text)
        cmd.Parameters.AddWithValue("@precio_compra_unidad", precio_unidad.Text)
        cmd.Parameters.AddWithValue("@descuento_linea", descuento_linea.Text)
        cmd.Parameters.AddWithValue("@total_linea", importe_linea.Text)
        cmd.Parameters.AddWithValue("@comentarios_articulo", comentarios_linea.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = Form1.dbCon
        cmd.ExecuteNonQuery()
        Finally
            Form1.dbCon.Close()
        End Try
        ' This point is reached only if the insert raised no exception. An exception propagates
        ' after Finally and skips the reset below.
        MsgBox("Datos Guardados")

        Me.Hide()
        Articulos.respuesta_desc = "Seleccione Articulo"
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"
        Articulos.respuesta_tipo_iva = "1"
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        Me.Hide()
        ' Only "Alta" and "Modificar" refresh a parent's line list from here.
        If proviene_de = "Alta" Then
            Form1.llenar_lineas_pedido_de_clientes(n_pedido.Text, alta_pedido_De_clientes.serie.SelectedIndex)
        ElseIf proviene_de = "Modificar" Then

            Form1.llenar_lineas_mod_pedido_de_Clientes(n_pedido.Text, modificar_pedido_De_clientes.serie.SelectedIndex)
        End If

        ' n_pedido is reset only after the refresh, because the refresh reads n_pedido.Text.
        n_pedido.Text = "-"
        id.Text = "-"

    End Sub




    Private Sub articulo_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles articulo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub articulo_TextChanged(sender As Object, e As EventArgs) Handles articulo.TextChanged

    End Sub
End Class
