' Edits one existing line of a purchase order to a supplier. cargar_datos_art reads the row whose
' ID is in id_linea into the form, the price fields recompute the line total when they are
' validated, and Button9 writes the values back with a parameterized UPDATE. The form shares state
' with Articulos (the respuesta_* fields, reclamado_por and ORIGEN) and with Form1, whose dbCon
' connection each database step closes, opens and closes again. After a save, proviene_de decides
' which Form1 list of order lines is refilled, using the order number in n_pedido.
Imports MySql.Data.MySqlClient
Public Class modificar_linea_de_pedido_a_proveedores
    ''' <summary>
    ''' Command used only by the save in Button9; cargar_datos_art declares its own local command.
    ''' </summary>
    Dim cm As MySqlCommand
    ''' <summary>
    ''' Set by the caller to "Alta" or "Modificar"; any other value means no list is refilled after
    ''' saving.
    ''' </summary>
    Public proviene_de As String

    Private Sub Linea_de_Pedido_a_Proveedores_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
      
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            GroupBox1.Visible = True
        Else
            GroupBox1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cancels without saving: restores the Articulos answer fields and this form's amounts to
    ''' their defaults so the next use starts clean, then hides the form and marks n_pedido and id
    ''' with "-".
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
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

    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles cantidad.TextChanged
       
    End Sub

    ''' <summary>
    ''' An empty reference only shows a message; otherwise the lookup by reference is done by Form1.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If referencia_articulo.Text = "" Then
            MsgBox("Por favor introduzca una referencia de Articulo")
        Else
            Form1.busqu_articulo_mod_linea_pedido_provee(referencia_articulo.Text)
        End If
       
    End Sub

    ''' <summary>
    ''' Resetting the answer fields before the dialog means that closing Articulos without a choice
    ''' leaves "Seleccione Articulo", an empty reference and a zero price. ORIGEN is "PROVEEDOR"
    ''' only while the modal dialog is open. Afterwards the choice is copied into the fields and the
    ''' total is recalculated.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Articulos.reclamado_por = Me
        Form1.llenararticulos_nuevo()
        Articulos.respuesta_desc = "Seleccione Articulo"
        Articulos.respuesta_ref = ""
        Articulos.respuesta_precio_sin_iva = "0,00"
        Articulos.respuesta_tipo_iva = "1"
        id.Text = "-"
        Articulos.ORIGEN = "PROVEEDOR"
        Articulos.ShowDialog()
        Articulos.ORIGEN = ""
        articulo.Text = Articulos.respuesta_desc
        referencia_articulo.Text = Articulos.respuesta_ref
        precio_unidad.Text = Articulos.respuesta_precio_sin_iva
        ' Int turns the VAT type text into a list index, so the default "1" selects the second
        ' entry.
        iva.SelectedIndex = Int(Articulos.respuesta_tipo_iva)
        id.Text = Articulos.respuesta_id
        cantidad.Text = "1,00"
        descuento_linea.Text = "0,00"
        importe_linea.Text = "0,00"
        calculo_precio()
    End Sub

    ''' <summary>
    ''' Throws away every typed character, so the description can change only by choosing from the
    ''' list.
    ''' </summary>
    Private Sub articulo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles articulo.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Choosing a real description runs the lookup by name through Form1; choosing the placeholder
    ''' clears the reference, zeroes the price and selects VAT index 1. Any exception raised here is
    ''' caught and dropped.
    ''' </summary>
    Private Sub articulo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles articulo.SelectedIndexChanged
        Try
            If Not articulo.Text = "Seleccione Articulo" Then
                Form1.busqu_art_mod_linea_pedido_prove_nombre(articulo.Text)
            Else
                referencia_articulo.Text = ""
                precio_unidad.Text = "0,00"
                iva.SelectedIndex = 1
            End If
        Catch

        End Try

    End Sub
    Private Sub calculo_precio()
        Dim base As String
        ' The text boxes are converted to numbers implicitly using the current culture, so "0,00"
        ' style input is expected; empty or non-numeric text leaves the total as it is. For
        ' example, price 10,00 with discount 15 gives base 8,50, and quantity 3 gives a line total
        ' of 25,50.
        If Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Or Not IsNumeric(cantidad.Text) Then Exit Sub
        ' The discounted unit price is rounded before it is multiplied. For example, price 1,00
        ' with discount 33,3 gives 0,667, rounded to 0,67, and quantity 3 gives 2,01, where
        ' rounding only at the end would give 2,00.
        base = Math.Round(precio_unidad.Text - precio_unidad.Text * descuento_linea.Text / 100, 2)
        importe_linea.Text = Math.Round(cantidad.Text * base, 2)
        importe_linea.Text = Form1.poner_ceros_importes(importe_linea.Text)
        descuento_linea.Text = Form1.poner_ceros_importes(descuento_linea.Text)
        cantidad.Text = Form1.poner_ceros_importes(cantidad.Text)
        precio_unidad.Text = Form1.poner_ceros_importes(precio_unidad.Text)
    End Sub

    ''' <summary>
    ''' Quantity, price and discount each recompute the total when focus leaves them, through their
    ''' Validated handlers.
    ''' </summary>
    Private Sub cantidad_Validated(sender As System.Object, e As System.EventArgs) Handles cantidad.Validated
        calculo_precio()
    End Sub

    Private Sub cantidad_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles cantidad.Validating
       
       
    End Sub

    Private Sub precio_unidad_TextChanged(sender As System.Object, e As System.EventArgs) Handles precio_unidad.TextChanged

    End Sub

    Private Sub precio_unidad_Validated(sender As System.Object, e As System.EventArgs) Handles precio_unidad.Validated
        calculo_precio()
    End Sub

    Private Sub descuento_linea_TextChanged(sender As System.Object, e As System.EventArgs) Handles descuento_linea.TextChanged

    End Sub

    Private Sub descuento_linea_Validated(sender As System.Object, e As System.EventArgs) Handles descuento_linea.Validated
        calculo_precio()
    End Sub

    ''' <summary>
    ''' The total is read-only for the user; only calculo_precio writes it.
    ''' </summary>
    Private Sub importe_linea_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles importe_linea.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub importe_linea_TextChanged(sender As System.Object, e As System.EventArgs) Handles importe_linea.TextChanged

    End Sub

    Private Sub iva_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    Private Sub iva_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Saves the line. It checks in order that some description is present, that the quantity is
    ''' not "0" or "0,00", and that quantity, price and discount are numeric.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Dim art As String
        Dim cadena As String

        If articulo.Text = "" And articulo_pers.Text = "" Then
            MsgBox("Por favor escoja un Articulo.")
        Else
            If cantidad.Text = "0" Or cantidad.Text = "0,00" Then
                MsgBox("Por favor introduzca una cantidad.")
            ElseIf Not IsNumeric(cantidad.Text) Or Not IsNumeric(precio_unidad.Text) Or Not IsNumeric(descuento_linea.Text) Then
                MsgBox("Por favor introduzca un valor numérico.")
            Else
                ' Recomputing here makes the stored total agree with the current fields even if no
                ' Validated event ran before the click.
                calculo_precio()
                ' The shared connection is closed first so that Open does not fail on a connection
                ' left open.
                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                Form1.dbCon.Open()
                If articulo.Text = "" Then
                    art = articulo_pers.Text
                Else
                    art = articulo.Text
                End If
             

                ' Only comments, quantity, price, discount and total are written; description,
                ' reference and VAT stay as stored, which fits cargar_datos_art disabling those
                ' controls.
                cadena = "update lineas_pedidos_a_proveedores set comentarios_Articulo = @comentarios, cantidad = @cantidad, precio_compra_unidad = @precio, descuento_linea = @descuento, total_linea = @total Where ID = @id"

                cm = New MySqlCommand
                cm.CommandText = cadena
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                ' Every value is sent as the text of its field, in the same comma-decimal form
                ' shown on screen.
                cm.Parameters.AddWithValue("@comentarios", comentarios_linea.Text)
                cm.Parameters.AddWithValue("@cantidad", cantidad.Text)
                cm.Parameters.AddWithValue("@precio", precio_unidad.Text)
                cm.Parameters.AddWithValue("@descuento", descuento_linea.Text)
                cm.Parameters.AddWithValue("@total", importe_linea.Text)
                ' The row is chosen by id_linea, the line's own ID, and not by id, which holds the
                ' article ID set in Button1.
                cm.Parameters.AddWithValue("@id", id_linea.Text)
                cm.ExecuteNonQuery()
                Form1.dbCon.Close()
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
                ' Refills the order's line list in whichever Form1 screen opened this form, using
                ' n_pedido.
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

    ''' <summary>
    ''' Loads the line once and then stops the timer, so id_linea must already hold the ID when the
    ''' timer is enabled.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        cargar_datos_art(id_linea.Text)
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Resets every field to a default and locks the controls that identify the article, so only
    ''' the amounts and comments can be changed. If no row matches the ID, the defaults stay, with
    ''' quantity "1".
    ''' </summary>
    Public Sub cargar_datos_art(ByVal id As String)
        If Not Form1.dbCon Is Nothing Then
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

        Dim dr As IDataReader
        Dim cm = New MySqlCommand
        cm.Connection = Form1.dbCon
        cm.CommandText = "SELECT * FROM `lineas_pedidos_a_proveedores` WHERE `ID`=@id;"
        cm.Parameters.AddWithValue("@id", id)
        cm.CommandType = CommandType.Text
        dr = cm.ExecuteReader
        ' The loop expects at most one row; if several match, the last one's values remain.
        Do While dr.Read
            articulo.Text = dr("descripcion_Articulo")
            referencia_articulo.Text = dr("referencia")
            comentarios_linea.Text = dr("comentarios_articulo")
            precio_unidad.Text = dr("precio_compra_unidad")
            descuento_linea.Text = dr("descuento_linea")
            importe_linea.Text = dr("total_linea")
            cantidad.Text = dr("cantidad")
            ' The stored VAT type is used directly as the list index, as in Button1.
            iva.SelectedIndex = Int(dr("tipo_iva"))
        Loop
        dr.Close()
        Form1.dbCon.Close()
    End Sub

    Private Sub articulo_pers_TextChanged(sender As System.Object, e As System.EventArgs) Handles articulo_pers.TextChanged

    End Sub
End Class
