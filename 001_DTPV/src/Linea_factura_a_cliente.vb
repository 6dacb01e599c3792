''' <summary>
''' A form for editing one line of a customer invoice. The article can be chosen in the Articulos
''' dialog, by typing its reference (looked up through Form1), or by picking its name in the article
''' combo. The Articulos.respuesta_* fields carry the choice back: this form resets them before
''' opening the dialog and reads them afterwards. When quantity, unit price or discount is left
''' after editing, the line amount is recalculated. Button8 resets the placeholders and amounts and
''' hides the form, so the instance stays alive for reuse.
''' </summary>
Public Class Linea_factura_a_cliente
    Public proviene_de As String
    Private Sub Linea_de_Pedido_a_Proveedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The checkbox only shows or hides GroupBox1; no values change.
        If CheckBox1.Checked = True Then
            GroupBox1.Visible = True
        Else
            GroupBox1.Visible = False

        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Dim idioma As String = My.Settings.idioma
        ' Setting idioma "1", "2" and "3" picks Spanish, French and English text, and any other
        ' value falls back to Spanish. These placeholder strings must match the ones
        ' articulo_SelectedIndexChanged compares against, because there they mean that no article
        ' is chosen.
        If idioma = "1" Then
            Articulos.respuesta_desc = "Seleccione Articulo"

        ElseIf idioma = "2" Then
            Articulos.respuesta_desc = "Sélectionnez Produit"
        ElseIf idioma = "3" Then
            Articulos.respuesta_desc = "Select Item"
        Else
            Articulos.respuesta_desc = "Seleccione Articulo"
        End If

        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"
        Articulos.respuesta_tipo_iva = "1"
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        ' The form is hidden, not closed, so n_pedido and id can still be set after the Hide call.
        Me.Hide()
        n_pedido.Text = "-"
        id.Text = "-"

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cantidad.TextChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' An empty reference gets a message in the configured language instead of a lookup.
        If referencia_articulo.Text = "" Then
            Dim idioma As String = My.Settings.idioma
            If idioma = "1" Then
                MsgBox("Por favor introduzca una referencia de Articulo")
            ElseIf idioma = "2" Then
                MsgBox("S'il vous plaît entrer un reference de produit")
            ElseIf idioma = "3" Then
                MsgBox("Please enter an Item Reference")
            Else
                MsgBox("Por favor introduzca una referencia de Articulo")
            End If
        Else
            ' Form1 does the lookup for the typed reference.
            Form1.busqu_articulo_linea_factura_Cliente(referencia_articulo.Text)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The Articulos dialog is told which form asked for it before its list is filled and
        ' shown.
        Articulos.reclamado_por = Me
        Form1.llenararticulos_nuevo()
        Dim idioma As String = My.Settings.idioma

        If idioma = "1" Then
            Articulos.respuesta_desc = "Seleccione Articulo"

        ElseIf idioma = "2" Then
            Articulos.respuesta_desc = "Sélectionnez Produit"
        ElseIf idioma = "3" Then
            Articulos.respuesta_desc = "Select Item"
        Else
            Articulos.respuesta_desc = "Seleccione Articulo"
        End If

        ' The hand-off fields are reset before the dialog opens. If the dialog does not change
        ' them, this form reads back the placeholder, an empty reference, a zero price and VAT
        ' index 1.
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"
        Articulos.respuesta_tipo_iva = "1"
        id.Text = "-"
        ' ShowDialog blocks until Articulos closes, so the lines below read the finished choice.
        Articulos.ShowDialog()
        articulo.Text = Articulos.respuesta_desc
        referencia_articulo.Text = Articulos.respuesta_ref
        precio_unidad.Text = Articulos.respuesta_precio_sin_iva
        ' Int turns the VAT type string into a combo index; "1" selects the second entry.
        iva.SelectedIndex = Int(Articulos.respuesta_tipo_iva)
        id.Text = Articulos.respuesta_id
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        ' Quantity, discount and amount were just reset, so this recalculation gives price × 1
        ' with no discount.
        calculo_precio()

    End Sub
    Private Sub articulo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles articulo.KeyPress
        ' Replacing every typed key stops free typing, so an article can only be picked from the
        ' list.
        e.KeyChar = ""
    End Sub

    Private Sub articulo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles articulo.SelectedIndexChanged

        ' Any exception from the lookup or from setting the VAT index is ignored, and the fields
        ' keep their previous values.
        Try
            Dim idioma As String = My.Settings.idioma
            If idioma = "1" Then
                ' If the placeholder is selected, the article fields are cleared instead of
                ' searched by name.
                If articulo.Text <> "Seleccione Articulo" Then
                    Form1.busqu_art_linea_pedido_cliente_nombre(articulo.Text)
                Else
                    referencia_articulo.Text = ""
                    precio_unidad.Text = "0,00"
                    iva.SelectedIndex = 1
                End If
            ElseIf idioma = "2" Then
                If articulo.Text <> "Sélectionnez Produit" Then
                    Form1.busqu_art_linea_pedido_cliente_nombre(articulo.Text)
                Else
                    referencia_articulo.Text = ""
                    precio_unidad.Text = "0,00"
                    iva.SelectedIndex = 1
                End If
            ElseIf idioma = "3" Then
                If articulo.Text <> "Select Item" Then
                    Form1.busqu_art_linea_pedido_cliente_nombre(articulo.Text)
                Else
                    referencia_articulo.Text = ""
                    precio_unidad.Text = "0.00"
                    iva.SelectedIndex = 1
                End If
            Else
                If articulo.Text <> "Seleccione Articulo" Then
                    Form1.busqu_art_linea_pedido_cliente_nombre(articulo.Text)
                Else
                    referencia_articulo.Text = ""
                    precio_unidad.Text = "0,00"
                    iva.SelectedIndex = 1
                End If
            End If
        Catch

        End Try



    End Sub
    Private Sub calculo_precio()
        ' IsNumeric and CDbl use the current culture, so "10,00" reads as ten where comma is the
        ' decimal separator. If any field is not numeric, nothing is recalculated or reformatted.
        If Not IsNumeric(precio_unidad.Text) OrElse Not IsNumeric(descuento_linea.Text) OrElse Not IsNumeric(cantidad.Text) Then Exit Sub
        ' The discount is a percentage, and the discounted unit price is rounded to cents before
        ' it is multiplied. For example, price 10,00 with discount 15 gives 10 − 1.5 = 8.5, and
        ' quantity 3 gives 25.5.
        Dim pre_desc As String = Math.Round(CDbl(precio_unidad.Text) - (CDbl(precio_unidad.Text) * CDbl(descuento_linea.Text) / 100), 2)
        importe_linea.Text = Math.Round(CDbl(cantidad.Text) * CDbl(pre_desc), 2)
        ' All four fields are then written back through Form1.poner_ceros_importes, so they share
        ' its format.
        importe_linea.Text = Form1.poner_ceros_importes(importe_linea.Text)
        descuento_linea.Text = Form1.poner_ceros_importes(descuento_linea.Text)
        cantidad.Text = Form1.poner_ceros_importes(cantidad.Text)
        precio_unidad.Text = Form1.poner_ceros_importes(precio_unidad.Text)
    End Sub
    ''' <summary>
    ''' Validated fires after the field loses focus and passes validation, so the amount changes
    ''' only when the user leaves quantity, price or discount.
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
    ''' Blocking keys makes the amount readable but not editable; only calculo_precio writes it.
    ''' </summary>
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

    End Sub
End Class
