' Edits one existing line of a customer delivery note stored in the table
' lineas_albaranes_de_clientes. When Timer1 ticks, the line's stored values are loaded by the ID
' held in id_linea. The user then changes quantity, unit price or discount, and calculo_precio
' recomputes the total. Saving writes the row back and asks Form1 to refill the line list of
' whichever screen proviene_de names. All database work goes through the shared Form1.dbCon
' connection, which is closed, reopened and closed again around each query. Article selection goes
' through the shared respuesta_* fields of the Articulos form.
Imports MySql.Data.MySqlClient

Imports System.Math
Public Class modificar_linea_de_albaran_de_Cliente
    ''' <summary>
    ''' Holds the update command built on each save; it is replaced with a new command every time.
    ''' </summary>
    Dim cm As MySqlCommand
    ''' <summary>
    ''' Set by the caller to "Alta" or "Modificar" to choose which list is refilled after saving;
    ''' any other value refreshes nothing.
    ''' </summary>
    Public proviene_de As String
    Private Sub modificar_linea_de_pedido_de_Cliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Resets every field to its default and disables the article choosers, so only the amounts and
    ''' comments stay editable. It then copies the stored row matching id into the fields; if no row
    ''' matches, the defaults remain.
    ''' </summary>
    Sub cargar_datos_art(ByVal id As String)

        ' Closing first means Open below does not run against a connection that is already open.
        If (Not Form1.dbCon Is Nothing) Then 'checamos si el dbcon esta nullo

            Form1.dbCon.Close()

        End If

        Form1.dbCon.Open()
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

        Dim cone As New MySqlCommand  'es un objeto conector que hara una consulta a la base de datos

        cone.Connection = Form1.dbCon 'el conector se conectara por medio de la conexion de Form1

        cone.CommandText = "SELECT * FROM `lineas_albaranes_de_clientes` WHERE `ID`=@id;"
        cone.Parameters.AddWithValue("@id", id)
        cone.CommandType = CommandType.Text
        Dim lector As IDataReader = cone.ExecuteReader()

        ' If more than one row matched, each one overwrites the fields in turn and the last row
        ' read wins.
        While lector.Read
            articulo.Text = lector("descripcion_Articulo")
            referencia_articulo.Text = lector("referencia")
            comentarios_linea.Text = lector("comentarios_articulo")
            precio_unidad.Text = lector("precio_compra_unidad")
            descuento_linea.Text = lector("descuento_linea")
            importe_linea.Text = lector("total_linea")
            cantidad.Text = lector("cantidad")


            ' The stored tipo_iva is used directly as the combo index, so it must fall within
            ' iva's item range.
            iva.SelectedIndex = Int(lector("tipo_iva"))
        End While
        lector.Close()
        Form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Loads the line once and then switches the timer off, so later ticks cannot overwrite the
    ''' user's edits. id_linea must be set before the timer is enabled.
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
    ''' Cancels without saving: resets the shared Articulos answers and the amount fields, hides the
    ''' form, and marks n_pedido and id with "-".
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

        ' An empty reference is rejected; otherwise Form1 looks up the article by the typed
        ' reference.
        If referencia_articulo.Text = "" Then
            MsgBox("Por favor introduzca una referencia de Articulo")

        Else
            Form1.busqu_articulo_mod_linea_alta_albaran_cliente(referencia_articulo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Registers this form as the requester and refills the article list. The answers are preset so
    ''' that closing the dialog without a choice brings the defaults back.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Articulos.reclamado_por = Me

        Form1.llenararticulos_nuevo()

        Articulos.respuesta_desc = "Seleccione Articulo"
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"
        Articulos.respuesta_tipo_iva = "1"
        id.Text = "-"

        Articulos.ORIGEN = "CLIENTES"

        ' ShowDialog blocks until the picker closes; ORIGEN is "CLIENTES" only while the picker is
        ' open.
        Articulos.ShowDialog()
        Articulos.ORIGEN = ""

        articulo.Text = Articulos.respuesta_desc
        referencia_articulo.Text = Articulos.respuesta_ref
        precio_unidad.Text = Articulos.respuesta_precio_sin_iva
        ' The default answer "1" selects IVA index 1.
        iva.SelectedIndex = Int(Articulos.respuesta_tipo_iva)
        id.Text = Articulos.respuesta_id
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        calculo_precio()
    End Sub

    Private Sub articulo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' When a real article name is chosen, Form1 looks it up by name; for the placeholder,
    ''' reference and price are cleared and IVA index 1 is selected. Any exception ends the handler
    ''' silently.
    ''' </summary>
    Private Sub articulo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If articulo.Text <> "Seleccione Articulo" Then
                Form1.busqu_art_mod_linea_alta_albaran_cliente_nombre(articulo.Text)
            Else
                referencia_articulo.Text = ""
                precio_unidad.Text = ("0,00")

                iva.SelectedIndex = 1

            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Discounted unit price is rounded to two decimals before multiplying by quantity; e.g. price
    ''' 10,00, discount 15 gives 8,50, and quantity 3 gives 25,50. CDbl parses with the current
    ''' culture; empty or non-numeric text leaves the fields as they are.
    ''' </summary>
    Private Sub calculo_precio()


        Dim precio_con_descuento As String
        If Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Or Not IsNumeric(cantidad.Text) Then Exit Sub
        ' The discounted price is kept as a String, so the rounded value is turned into text and
        ' parsed back by CDbl on the next line under the same culture.
        precio_con_descuento = Round(CDbl(precio_unidad.Text) - CDbl(precio_unidad.Text) * CDbl(descuento_linea.Text) / 100, 2)


        importe_linea.Text = Round(CDbl(cantidad.Text) * CDbl(precio_con_descuento), 2)

        ' After the total is computed, all four amount fields are rewritten by
        ' Form1.poner_ceros_importes, so what is shown and later saved is what this call returns.
        importe_linea.Text = Form1.poner_ceros_importes(importe_linea.Text)
        descuento_linea.Text = Form1.poner_ceros_importes(descuento_linea.Text)
        cantidad.Text = Form1.poner_ceros_importes(cantidad.Text)
        precio_unidad.Text = Form1.poner_ceros_importes(precio_unidad.Text)

    End Sub

    ''' <summary>
    ''' Leaving quantity, unit price or discount recomputes the total through calculo_precio.
    ''' </summary>
    Private Sub cantidad_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cantidad.Validated

        calculo_precio()

    End Sub

    Private Sub cantidad_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cantidad.Validating

    End Sub

    Private Sub precio_unidad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles precio_unidad.TextChanged

    End Sub

    Private Sub precio_unidad_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles precio_unidad.Validated

        Call calculo_precio()

    End Sub

    Private Sub descuento_linea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descuento_linea.TextChanged


    End Sub

    Private Sub descuento_linea_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles descuento_linea.Validated
        Call calculo_precio()

    End Sub

    ''' <summary>
    ''' Typed keys are replaced here, because the total is meant to come only from calculo_precio.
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
    ''' Checks run in order: an article or custom text must be present; the quantity must not be
    ''' literally "0" or "0,00"; and all three amounts must be numeric. Only the first failing check
    ''' is reported.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        If articulo.Text = "" And articulo_pers.Text = "" Then
            MsgBox("Por favor escoja un Articulo.")
        ElseIf cantidad.Text = "0" Or cantidad.Text = "0,00" Then
            MsgBox("Por favor introduzca una cantidad.")
        ElseIf Not IsNumeric(cantidad.Text) Or Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Then
            MsgBox("Por favor introduzca un valor numérico.")
        Else

            ' Recomputing before writing means the saved total matches the current quantity, price
            ' and discount.
            Call calculo_precio()


            If (Not Form1.dbCon Is Nothing) Then 'checamos si el dbcon esta nullo

                Form1.dbCon.Close()

            End If
            Form1.dbCon.Open()


            Dim descripcion_articulo As String

            If articulo.Text = "" Then

                descripcion_articulo = articulo_pers.Text

            Else

                descripcion_articulo = articulo.Text

            End If


            Dim consulta As String
            ' Only comments, quantity, price, discount and total are changed. The values are sent
            ' as the text of the fields, so their decimal comma reaches the database as typed.
            consulta = "update lineas_albaranes_de_clientes set comentarios_Articulo =@comentarios, cantidad = @cantidad, precio_compra_unidad =@precio, descuento_linea =@descuento, total_linea =@total Where ID = @id"

            cm = New MySqlCommand
            cm.CommandText = consulta
            cm.Parameters.AddWithValue("@comentarios", comentarios_linea.Text)
            cm.Parameters.AddWithValue("@cantidad", cantidad.Text)
            cm.Parameters.AddWithValue("@precio", precio_unidad.Text)
            cm.Parameters.AddWithValue("@descuento", descuento_linea.Text)
            cm.Parameters.AddWithValue("@total", importe_linea.Text)
            ' The row is found by the same id_linea used when loading, so the update touches only
            ' the line that was shown.
            cm.Parameters.AddWithValue("@id", id_linea.Text)
            cm.CommandType = CommandType.Text
            cm.Connection = Form1.dbCon
            cm.ExecuteNonQuery()
            Form1.dbCon.Close()

            MsgBox("Datos Guardados")

            Me.Hide()
            ' Resets the shared article answers and amounts, as Cancel does, so the next opening
            ' starts from defaults.
            Articulos.respuesta_desc = "Seleccione Articulo"
            Articulos.respuesta_ref = ""
            Articulos.respuesta_precio_sin_iva = "0,00"
            Articulos.respuesta_tipo_iva = "1"
            cantidad.Text = "1,00"
            descuento_linea.Text = "0,00"
            importe_linea.Text = "0,00"
            Me.Hide()


            ' Refills the line list of the originating screen, using n_pedido and that screen's
            ' selected serie index to find the document.
            If proviene_de = "Alta" Then


                Form1.llenar_lineas_albaran_de_clientes(n_pedido.Text, alta_pedido_De_clientes.serie.SelectedIndex)


            ElseIf proviene_de = "Modificar" Then
                Form1.llenar_lineas_mod_albaran_de_Clientes(n_pedido.Text, modificar_pedido_De_clientes.serie.SelectedIndex)

            End If


            ' "-" marks that no document or article is loaded until the form is filled again.
            n_pedido.Text = "-"
            id.Text = "-"
        End If

    End Sub

    ''' <summary>
    ''' Typed keys are replaced, so the article description changes only through the picker or a
    ''' lookup.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles articulo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles articulo.TextChanged

    End Sub
End Class
