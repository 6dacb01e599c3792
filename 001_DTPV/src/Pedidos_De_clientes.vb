' Manages the customer orders shown in DataGrid4: it opens the add and edit dialogs, deletes an
' order with its lines, marks orders as shipped, and copies orders into albaranes or facturas. A
' click on a grid row stores that order's series, number and three status flags in public fields.
' The edit and delete actions read only those fields, so a row must be clicked first. The batch
' actions instead scan every grid row that has a selected cell and read its values from the grid.
' Each step closes and reopens the Form1 connection it uses, and each batch ends by calling
' Form1.llenar_pedidos_de_clientes.
Imports MySql.Data.MySqlClient
Public Class Pedidos_De_clientes
    Public reclamado_por As Form = Me   'esta variable servira para que alta_albaranes_De_proveedores sepas que es la peticion del picker de month calendar
    Public respuesta_desc As String   'el desc del articulo del buscador para pasar a alta_albaranes_de_proveedores
    Public respuesta_ref As String   'la ref del articulo del buscador para pasar a alta_albaranes_de_proveedores
    Public respuesta_precio_sin_iva As String   'el PVP SIN IVA articulo del buscador para pasar a alta_albaranes_de_proveedores
    Public respuesta_tipo_iva As String   'el IVA del articulo del buscador para pasar a alta_albaranes_de_proveedores
    Public respuesta_id As String   'el ID articulo del buscador para pasar a alta_albaranes_de_proveedores
    ''' <summary>
    ''' Set by the grid click handlers to the trimmed text of column 0, for example "2". The edit
    ''' handlers turn it back into a number with Int and use that number as the index of the serie
    ''' combo, so it must stay numeric text. The delete handlers send it unchanged as the
    ''' serie_pedido parameter.
    ''' </summary>
    Public serie_a_modificar As String = "" 'esta va a ser la serie del pedido que seleccionemos para modificarlo y su numero
    ''' <summary>
    ''' Order number from grid column 1, trimmed. It starts as Nothing and is reset to "" after a
    ''' delete. Visual Basic's = treats a Nothing string as equal to "", so the = "" tests in the
    ''' edit and delete handlers catch both states and ask the user to pick an order.
    ''' </summary>
    Public num_ped_a_modificar As String
    ''' <summary>
    ''' These three flags are copied from grid columns 5, 6 and 7 of the clicked row. Only the exact
    ''' text "Si" blocks editing; any other text lets the edit dialog open.
    ''' </summary>
    Public enviado_pedido As String 'este valor nos va a informar en su valor de si esta o no enviado este pedido
    Public albaran_pedido As String 'este valor nos va a informar en su valor de si esta o no albaranado este pedido
    Public factura_pedido As String 'este valor nos va a informar en su valor de si esta o no facturado este pedido

    Private Sub Pedidos_De_clientes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


    End Sub


    ''' <summary>
    ''' Prepares the alta_pedido_De_clientes dialog and shows it modally. One ordering rule applies:
    ''' cod_pedido must be filled from Form1.ultpedido_cliente before
    ''' llenar_lineas_pedido_de_clientes runs, because that call receives the number as its first
    ''' argument. The serie argument is whatever index the dialog's serie combo already holds, since
    ''' this handler does not set it. ToolStripMenuItem1_Click repeats these steps, so a change here
    ''' has to be made there too.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        'alta de pedido
        Form1.llenar_clientes_alta_pedido_de_cliente() 'rellenamos el combo de clientes
        ' Both date fields start at today's date as text in the year-month-day pattern that the
        ' other handlers also use for dates sent to MySQL.
        alta_pedido_De_clientes.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
        alta_pedido_De_clientes.fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")
        Form1.llenar_formas_de_pago_Alta_pedido_cliente() 'rellenamos el combo de formas de pago
        ' The number shown for the new order is read once here, before the dialog opens.
        alta_pedido_De_clientes.cod_pedido.Text = Form1.ultpedido_cliente() 'lanzamos la funcion para saber cual es el ultimo numero de pedido y se lo pasamos 
        Form1.llenar_locales_Alta_pedido_cliente()
        Form1.llenar_divisAS_alta_pedido_cliente()
        ' Runs after cod_pedido is set, so the line grid is loaded for the new number and the
        ' current serie index.
        Form1.llenar_lineas_pedido_de_clientes(alta_pedido_De_clientes.cod_pedido.Text, alta_pedido_De_clientes.serie.SelectedIndex)
        ' ShowDialog blocks this handler until the dialog closes. Nothing runs after it, so this
        ' form does not refill its own grid here.
        alta_pedido_De_clientes.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens modificar_pedido_De_clientes for the order last clicked in the grid, but only if that
    ''' order has no factura and no albaran and has not been shipped. The check uses the flags
    ''' captured at click time rather than a fresh database read, so a change made elsewhere after
    ''' the click is not seen here.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        'modificacion del pedido
        If num_ped_a_modificar = "" Then
            MsgBox("Seleccione Pedido a Modificar", MsgBoxStyle.OkOnly)
        Else
            ' The flags are tested in the order factura, albaran, enviado, and only the first "Si"
            ' is reported. For example, an order with factura_pedido = "Si" and albaran_pedido =
            ' "Si" shows only the factura message.
            If factura_pedido = "Si" Then
                MsgBox("El Pedido Nª " & num_ped_a_modificar & " serie " & serie_a_modificar & " tiene una Factura creada, no se puede modificar.", MsgBoxStyle.OkOnly)
            ElseIf albaran_pedido = "Si" Then
                MsgBox("El Pedido Nª " & num_ped_a_modificar & " serie " & serie_a_modificar & " tiene un Albaran creado, no se puede modificar.", MsgBoxStyle.OkOnly)
            ElseIf enviado_pedido = "Si" Then
                MsgBox("El Pedido Nª " & num_ped_a_modificar & " serie " & serie_a_modificar & " fue enviado, no se puede modificar.", MsgBoxStyle.OkOnly)
            Else


                ' Number and series go into the dialog first, because
                ' llenar_lineas_mod_pedido_de_Clientes further down reads them back from
                ' cod_pedido.Text and serie.SelectedIndex.
                modificar_pedido_De_clientes.cod_pedido.Text = num_ped_a_modificar
                ' Int converts the series text to a number that is used directly as the combo
                ' index; for serie_a_modificar = "2", the third item of serie is selected. A
                ' series value outside the combo's item range makes this assignment throw.
                modificar_pedido_De_clientes.serie.SelectedIndex = Int(serie_a_modificar)
                Call Form1.llenar_clientes_mod_pedido_de_clientes() 'rellenamos el combo de clientes
                ' The two date fields are reset to today on every edit, regardless of the order's
                ' own dates.
                modificar_pedido_De_clientes.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
                modificar_pedido_De_clientes.fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")

                Call Form1.llenar_formas_de_pago_mod_pedido_cliente() 'rellenamos el combo de formas de pago
                Call Form1.llenar_locales_mod_pedido_cliente()
                Call Form1.llenar_divisAS_mod_pedido_cliente()

                ' The line grid is filled last, from the values written into the dialog above, so
                ' it lists the lines of the selected number and series.
                Call Form1.llenar_lineas_mod_pedido_de_Clientes(modificar_pedido_De_clientes.cod_pedido.Text, modificar_pedido_De_clientes.serie.SelectedIndex)
                ' Timer1 is switched on before ShowDialog, so it is already running while the
                ' modal dialog is open.
                modificar_pedido_De_clientes.Timer1.Enabled = True

                ' Modal call; control returns here only after the dialog closes.
                modificar_pedido_De_clientes.ShowDialog()
            End If


        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected order after a Yes/No confirmation. It removes every row in
    ''' lineas_pedidos_de_clientes first, then the header in pedidos_de_Clientes, with both
    ''' statements matched on number and series. Unlike the edit handlers, it does not look at the
    ''' factura, albaran or enviado flags, so an order that has been converted or shipped can still
    ''' be deleted. EliminarToolStripMenuItem_Click runs the same statements.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        'eliminacion del pedido
        Dim cod As String
        Dim sql_borrar As String
        Dim cmdBorrar As MySqlCommand
        ' Same empty-selection rule as the edit handlers: Nothing or "" means no order has been
        ' picked.
        If num_ped_a_modificar = "" Then
            MsgBox("Seleccione Pedido a Eliminar", MsgBoxStyle.OkOnly)
        Else
            cod = num_ped_a_modificar
            ' Any answer other than Yes falls through to the empty Else branch, and nothing is
            ' deleted.
            If MessageBox.Show("¿Esta seguro de que desea eliminar el pedido Nº " & num_ped_a_modificar & " de la serie " & serie_a_modificar & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then


                ' Closing first means the Open below always starts from a closed connection,
                ' whatever state an earlier handler left it in. Close on an already closed
                ' connection does nothing.
                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                ' If the connection cannot be opened, the error text is shown and the handler
                ' returns before any DELETE runs, leaving both tables untouched.
                Try
                    Form1.dbCon.Open()
                Catch ex As MySqlException
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                    Exit Sub

                End Try

                ' The lines go first, matched on codigo_pedido and serie_pedido. If execution
                ' stops between the two deletes, the header is left without lines rather than
                ' lines left without a header.
                sql_borrar = "DELETE FROM lineas_pedidos_de_clientes WHERE codigo_pedido= @codigo_pedido and serie_pedido = @serie_pedido;"
                cmdBorrar = New MySqlCommand
                With cmdBorrar
                    .CommandText = sql_borrar
                    .CommandType = CommandType.Text
                    .Connection = Form1.dbCon
                    ' Both parameters take the strings stored by the grid click, for example "15"
                    ' and "2".
                    .Parameters.AddWithValue("@codigo_pedido", num_ped_a_modificar)
                    .Parameters.AddWithValue("@serie_pedido", serie_a_modificar)
                    .ExecuteNonQuery()
                End With

                'me cargo la cabecera de pedidos

                sql_borrar = "DELETE FROM pedidos_de_Clientes WHERE numero_pedido = @numero_pedido and serie_pedido=@serie_pedido;"
                ' The header table names the order number numero_pedido, while the lines table
                ' calls it codigo_pedido; both statements pass the same value.
                cmdBorrar = New MySqlCommand
                With cmdBorrar
                    .CommandText = sql_borrar
                    .CommandType = CommandType.Text
                    .Connection = Form1.dbCon
                    .Parameters.AddWithValue("@numero_pedido", num_ped_a_modificar)
                    .Parameters.AddWithValue("@serie_pedido", serie_a_modificar)
                    .ExecuteNonQuery()
                End With

                MsgBox("Datos Borrados.")
                ' Refills the order list through Form1 after both deletes have run.
                Call Form1.llenar_pedidos_de_clientes()
                ' Clearing the number makes the next edit or delete ask for a new selection. The
                ' series and flag fields keep their old values, but they are only read again after
                ' a click sets this number.
                num_ped_a_modificar = ""
                Form1.dbCon.Close()
            Else
                'accion a consecuencia de que se diga que no se elimine
            End If

        End If
    End Sub

    ''' <summary>
    ''' Records the clicked row as the current selection for the edit and delete actions. CellClick,
    ''' CellContentClick, CellContentDoubleClick and CellDoubleClick all run this same body, so any
    ''' of those click styles updates all five fields.
    ''' </summary>
    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        'seleccion de un pedido para modificarlo o eliminarlo
        Dim valor_serie As Object
        Dim valor_celda As Object
        ' A RowIndex of -1 means the column header was clicked, and that click is ignored.
        If e.RowIndex >= 0 Then
            valor_celda = DataGrid4.Rows.Item(e.RowIndex).Cells(0).Value

            ' A row whose series cell is empty leaves all five fields unchanged, so the earlier
            ' selection stays in force.
            If valor_celda.ToString = "" Then

                Exit Sub
            Else

                valor_serie = DataGrid4.Rows.Item(e.RowIndex).Cells(0).Value
                ' For a numeric cell value, Str puts a leading space before a non-negative number,
                ' so 2 becomes " 2". The Trim on the next line removes it, and the stored series
                ' is "2".
                serie_a_modificar = Str(valor_serie)
                serie_a_modificar = serie_a_modificar.Trim

                ' Column 1 holds the order number. Trimming strips surrounding spaces before the
                ' value appears in messages and is sent as a parameter.
                num_ped_a_modificar = DataGrid4.Rows.Item(e.RowIndex).Cells(1).Value
                num_ped_a_modificar = num_ped_a_modificar.Trim

                ' Columns 5, 6 and 7 are read as the enviado, albaran and factura flags. The batch
                ' handlers read the same columns for each row, so the grid's column order must
                ' stay as these indexes assume.
                enviado_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(5).Value
                albaran_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(6).Value
                factura_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(7).Value
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same body as DataGrid4_CellClick. A change to how a row is captured has to be made in all
    ''' four handlers, or the stored selection will depend on which event fired.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        'seleccion de un pedido para modificarlo o eliminarlo
        Dim valor_serie As Object
        Dim valor_celda As Object
        If e.RowIndex >= 0 Then
            valor_celda = DataGrid4.Rows.Item(e.RowIndex).Cells(0).Value

            If valor_celda.ToString = "" Then

                Exit Sub
            Else

                valor_serie = DataGrid4.Rows.Item(e.RowIndex).Cells(0).Value
                serie_a_modificar = Str(valor_serie)
                serie_a_modificar = serie_a_modificar.Trim

                num_ped_a_modificar = DataGrid4.Rows.Item(e.RowIndex).Cells(1).Value
                num_ped_a_modificar = num_ped_a_modificar.Trim

                enviado_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(5).Value
                albaran_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(6).Value
                factura_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(7).Value
            End If

        End If

    End Sub

    ''' <summary>
    ''' Third copy of the capture logic, for a double click on cell content.
    ''' </summary>
    Private Sub DataGrid4_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick
        'seleccion de un pedido para modificarlo o eliminarlo
        Dim valor_serie As Object
        Dim valor_celda As Object
        If e.RowIndex >= 0 Then
            valor_celda = DataGrid4.Rows.Item(e.RowIndex).Cells(0).Value

            If valor_celda.ToString = "" Then

                Exit Sub
            Else

                valor_serie = DataGrid4.Rows.Item(e.RowIndex).Cells(0).Value
                serie_a_modificar = Str(valor_serie)
                serie_a_modificar = serie_a_modificar.Trim

                num_ped_a_modificar = DataGrid4.Rows.Item(e.RowIndex).Cells(1).Value
                num_ped_a_modificar = num_ped_a_modificar.Trim

                enviado_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(5).Value
                albaran_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(6).Value
                factura_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(7).Value
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fourth copy of the capture logic, for a double click anywhere in a cell.
    ''' </summary>
    Private Sub DataGrid4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        'seleccion de un pedido para modificarlo o eliminarlo
        Dim valor_serie As Object
        Dim valor_celda As Object
        If e.RowIndex >= 0 Then
            valor_celda = DataGrid4.Rows.Item(e.RowIndex).Cells(0).Value

            If valor_celda.ToString = "" Then

                Exit Sub
            Else

                valor_serie = DataGrid4.Rows.Item(e.RowIndex).Cells(0).Value
                serie_a_modificar = Str(valor_serie)
                serie_a_modificar = serie_a_modificar.Trim

                num_ped_a_modificar = DataGrid4.Rows.Item(e.RowIndex).Cells(1).Value
                num_ped_a_modificar = num_ped_a_modificar.Trim

                enviado_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(5).Value
                albaran_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(6).Value
                factura_pedido = DataGrid4.Rows.Item(e.RowIndex).Cells(7).Value


            End If

        End If

    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, so the form object, its grid and the selected order
    ''' fields remain for the next time it is shown.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Menu twin of Button1_Click with the same call order: cod_pedido is filled before the lines
    ''' are loaded, because that call receives it.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        'alta de pedido
        Form1.llenar_clientes_alta_pedido_de_cliente() 'rellenamos el combo de clientes
        alta_pedido_De_clientes.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
        alta_pedido_De_clientes.fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")
        Form1.llenar_formas_de_pago_Alta_pedido_cliente() 'rellenamos el combo de formas de pago
        alta_pedido_De_clientes.cod_pedido.Text = Form1.ultpedido_cliente() 'lanzamos la funcion para saber cual es el ultimo numero de pedido y se lo pasamos 

        Form1.llenar_locales_Alta_pedido_cliente()
        Form1.llenar_divisAS_alta_pedido_cliente()

        Form1.llenar_lineas_pedido_de_clientes(alta_pedido_De_clientes.cod_pedido.Text, alta_pedido_De_clientes.serie.SelectedIndex)

        alta_pedido_De_clientes.ShowDialog()


    End Sub

    ''' <summary>
    ''' Same editor setup as in Button2_Click, including the order of assignments before the lines
    ''' are loaded. The three status fields are checked the same way before the editor opens.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        'modificacion del pedido
        If num_ped_a_modificar = "" Then
            MsgBox("Seleccione Pedido a Modificar", MsgBoxStyle.OkOnly)
        ElseIf factura_pedido = "Si" Then
            MsgBox("El Pedido Nª " & num_ped_a_modificar & " serie " & serie_a_modificar & " tiene una Factura creada, no se puede modificar.", MsgBoxStyle.OkOnly)
        ElseIf albaran_pedido = "Si" Then
            MsgBox("El Pedido Nª " & num_ped_a_modificar & " serie " & serie_a_modificar & " tiene un Albaran creado, no se puede modificar.", MsgBoxStyle.OkOnly)
        ElseIf enviado_pedido = "Si" Then
            MsgBox("El Pedido Nª " & num_ped_a_modificar & " serie " & serie_a_modificar & " fue enviado, no se puede modificar.", MsgBoxStyle.OkOnly)
        Else


            modificar_pedido_De_clientes.cod_pedido.Text = num_ped_a_modificar
            modificar_pedido_De_clientes.serie.SelectedIndex = Int(serie_a_modificar)
            Call Form1.llenar_clientes_mod_pedido_de_clientes() 'rellenamos el combo de clientes
            modificar_pedido_De_clientes.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
            modificar_pedido_De_clientes.fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")

            Call Form1.llenar_formas_de_pago_mod_pedido_cliente() 'rellenamos el combo de formas de pago
            Call Form1.llenar_locales_mod_pedido_cliente()
            Call Form1.llenar_divisAS_mod_pedido_cliente()

            Call Form1.llenar_lineas_mod_pedido_de_Clientes(modificar_pedido_De_clientes.cod_pedido.Text, modificar_pedido_De_clientes.serie.SelectedIndex)
            modificar_pedido_De_clientes.Timer1.Enabled = True

            modificar_pedido_De_clientes.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Menu twin of Button3_Click: the same selection check, confirmation and connection handling,
    ''' and the two DELETE statements in the same order.
    ''' </summary>
    Private Sub EliminarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarToolStripMenuItem.Click
        'eliminacion del pedido
        Dim sql_borrar As String
        Dim cmdBorrar As MySqlCommand
        If num_ped_a_modificar = "" Then
            MsgBox("Seleccione Pedido a Eliminar", MsgBoxStyle.OkOnly)
        Else
            If MessageBox.Show("¿Esta seguro de que desea eliminar el pedido Nº " & num_ped_a_modificar & " de la serie " & serie_a_modificar & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then

                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                Try
                    Form1.dbCon.Open()
                Catch ex As MySqlException
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                    Exit Sub

                End Try

                ' The lines are removed before the header, as in Button3_Click.
                sql_borrar = "DELETE FROM lineas_pedidos_de_clientes WHERE codigo_pedido = @codigo_pedido and serie_pedido=@serie_pedido;"
                cmdBorrar = New MySqlCommand
                With cmdBorrar
                    .CommandText = sql_borrar
                    .CommandType = CommandType.Text
                    .Connection = Form1.dbCon
                    .Parameters.AddWithValue("@codigo_pedido", num_ped_a_modificar)
                    .Parameters.AddWithValue("@serie_pedido", serie_a_modificar)
                    .ExecuteNonQuery()
                End With

                'me cargo la cabecera de pedidos

                sql_borrar = "DELETE FROM pedidos_de_Clientes WHERE numero_pedido = @numero_pedido and serie_pedido = @serie_pedido;"
                cmdBorrar = New MySqlCommand
                With cmdBorrar
                    .CommandText = sql_borrar
                    .CommandType = CommandType.Text
                    .Connection = Form1.dbCon
                    .Parameters.AddWithValue("@numero_pedido", num_ped_a_modificar)
                    .Parameters.AddWithValue("@serie_pedido", serie_a_modificar)
                    .ExecuteNonQuery()
                End With

                MsgBox("Datos Borrados.")
                Call Form1.llenar_pedidos_de_clientes()
                num_ped_a_modificar = ""
                Form1.dbCon.Close()
            Else
                'accion a consecuencia de que se diga que no se elimine
            End If

        End If


    End Sub

    ''' <summary>
    ''' Copies each selected order into albaranes_de_clientes with its lines, then marks the order's
    ''' Albaran column 'Si'. For each row it reads the header on dbCon2, inserts the new header on
    ''' dbCon3, reads the lines on dbCon, inserts each line on dbCon4, and finally updates the order
    ''' on dbCon. Two readers are open at once (the header on dbCon2, the lines on dbCon), so the
    ''' inserts go through dbCon3 and dbCon4. PasarAAlbaranToolStripMenuItem1_Click contains the
    ''' same code.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        'pasar pedido a albaran
        Dim comando As New MySqlCommand
        ' Answering No skips the whole batch, including the final refill and message.
        If MessageBox.Show("¿Esta seguro de que desea pasar a albaran los pedidos seleccionados ?", "D-TPV - Tratamiento de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then

            'en este for vamos a ir recorriendo fila por fila que esten seleccionadas, y aqui dale que dale, vamos pasando una a una todas
            For VK = 0 To DataGrid4.RowCount - 1

                ' A row counts as chosen when any of its cells 0 to 8 is selected, so selecting
                ' one cell is enough. If nothing is selected or the grid is empty, the loop does
                ' no work, but the list is still refilled and "Pedidos Actualizados." is still
                ' shown.
                If DataGrid4.Item(1, VK).Selected Or DataGrid4.Item(0, VK).Selected Or DataGrid4.Item(2, VK).Selected Or DataGrid4.Item(3, VK).Selected Or DataGrid4.Item(4, VK).Selected Or DataGrid4.Item(5, VK).Selected Or DataGrid4.Item(6, VK).Selected Or DataGrid4.Item(7, VK).Selected Or DataGrid4.Item(8, VK).Selected Then
                    'en estas variables definimos cual es el pedido que nos situa fila por fila en cada for
                    Dim num_pedido As String
                    ' The number from column 1 and the series from column 0 are read from the
                    ' grid, not from the fields a click sets, so this action does not need a prior
                    ' click.
                    num_pedido = DataGrid4.Item(1, VK).Value
                    Dim serie_fra As String
                    serie_fra = DataGrid4.Item(0, VK).Value


                    'comprobamos si el pedido tiene o no albaranes creados ya
                    If DataGrid4.Item(6, VK).Value = "Si" Then
                        ' Only this row is skipped, and the loop goes on with the remaining
                        ' selected rows. The test uses column 6 as the grid last showed it, not a
                        ' database read.
                        MsgBox("El Pedido Nª " & num_pedido & " serie " & serie_fra & " ya tiene un albaran creado.", MsgBoxStyle.OkOnly)
                    Else


                        ' The empty Then branch only avoids calling Close on a Nothing connection;
                        ' otherwise dbCon2 is closed and then reopened from scratch.
                        If Form1.dbCon2 Is Nothing Then

                        Else

                            Form1.dbCon2.Close()
                        End If
                        Form1.dbCon2.Open()

                        'ahora vamos a coger la cabecera del pedido en cuestion y volcarla

                        Dim cmd_cabecera As New MySqlCommand
                        cmd_cabecera.Connection = Form1.dbCon2
                        With cmd_cabecera
                            ' The header is looked up by number and series, and the While loop
                            ' below copies each matching row. One match gives one albaran.
                            .CommandText = "SELECT * FROM `pedidos_de_clientes` WHERE (`numero_pedido`=@numero_pedido) and (serie_pedido = @serie_pedido);"
                            .CommandType = CommandType.Text
                            .Parameters.AddWithValue("@numero_pedido", num_pedido)
                            .Parameters.AddWithValue("@serie_pedido", serie_fra)
                        End With

                        Dim lector_cabecera As MySqlDataReader = cmd_cabecera.ExecuteReader
                        ' Each pass creates one albaran header, copies the order's lines under it
                        ' and flags the order. If no header matches, nothing is inserted and the
                        ' order is not flagged.
                        While lector_cabecera.Read

                            Dim fecha_pedido As String


                            Dim cmd_nueva_cabecera As New MySqlCommand


                            ' dbCon3 is opened fresh for the single INSERT of the new header and
                            ' closed right after it.
                            If Form1.dbCon3 Is Nothing Then

                            Else

                                Form1.dbCon3.Close()
                            End If

                            Form1.dbCon3.Open()

                            Dim num_documento As String
                            Dim al_albaran As String = serie_fra
                            ' The albaran number is fetched once per header and kept in
                            ' num_documento, so the header and every line copied below share it.
                            ' For example, order 15 of series 1 gives a header whose
                            ' numero_albaran is the returned number, and lines carrying that same
                            ' number in codigo_albaran with pedido 15.
                            num_documento = Form1.ult_albaran_cliente
                            ' Both dates are turned into year-month-day text before insertion. The
                            ' order's own fecha and fecha_envio carry over, not today's date.
                            fecha_pedido = Format(lector_cabecera.Item("fecha"), "yyyy-MM-dd")
                            Dim fecha As String = Format(lector_cabecera.Item("fecha_envio"), "yyyy-MM-dd")
                            With cmd_nueva_cabecera
                                ' The new header takes the order's fields one for one and its
                                ' series from serie_pedido. It records the source order number in
                                ' pedido and always starts with Factura 'No'. Every value read
                                ' from the reader is passed as text through ToString.
                                .CommandText = "INSERT INTO albaranes_de_clientes (pedido,numero_albaran,serie_albaran,codigo_cliente,cliente,codigo_divisa,codigo_forma_de_pago,codigo_local,referencia_pedido,expedicion,observaciones,Ccondiciones,detalles_envio,portes,albaran_valorado,Fecha,fecha_Envio,Enviado,Factura,Importe) values(@pedido,@numero_albaran,@serie_albaran,@codigo_cliente,@cliente,@codigo_divisa,@codigo_forma_de_pago,@codigo_local,@referencia_pedido,@expedicion,@observaciones,@ccondiciones,@detalles_envio,@portes,@albaran_valorado,@fecha,@fecha_envio,@enviado,'No',@importe)"
                                .CommandType = CommandType.Text
                                .Connection = Form1.dbCon3
                                .Parameters.AddWithValue("@pedido", num_pedido)
                                .Parameters.AddWithValue("@numero_albaran", num_documento)
                                .Parameters.AddWithValue("@serie_albaran", lector_cabecera.Item("serie_pedido").ToString)
                                .Parameters.AddWithValue("@codigo_cliente", lector_cabecera.Item("codigo_cliente").ToString)
                                .Parameters.AddWithValue("@cliente", lector_cabecera.Item("cliente").ToString)
                                .Parameters.AddWithValue("@codigo_divisa", lector_cabecera.Item("codigo_divisa").ToString)
                                .Parameters.AddWithValue("@codigo_forma_de_pago", lector_cabecera.Item("codigo_forma_de_pago").ToString)
                                .Parameters.AddWithValue("@codigo_local", lector_cabecera.Item("codigo_local").ToString)
                                .Parameters.AddWithValue("@referencia_pedido", lector_cabecera.Item("referencia_pedido").ToString)
                                .Parameters.AddWithValue("@expedicion", lector_cabecera.Item("expedicion").ToString)
                                .Parameters.AddWithValue("@observaciones", lector_cabecera.Item("observaciones").ToString)
                                .Parameters.AddWithValue("@ccondiciones", lector_cabecera.Item("ccondiciones").ToString)
                                .Parameters.AddWithValue("@detalles_envio", lector_cabecera.Item("detalles_envio").ToString)
                                .Parameters.AddWithValue("@portes", lector_cabecera.Item("portes").ToString)
                                ' The value is read from the order column spelled albara_valorado
                                ' and written into albaran_valorado.
                                .Parameters.AddWithValue("@albaran_valorado", lector_cabecera.Item("albara_valorado").ToString)
                                .Parameters.AddWithValue("@fecha", fecha_pedido)
                                .Parameters.AddWithValue("@fecha_envio", fecha)
                                .Parameters.AddWithValue("@enviado", lector_cabecera.Item("enviado").ToString)
                                .Parameters.AddWithValue("@importe", lector_cabecera.Item("importe").ToString)
                            End With

                            ' The header row exists before any line is copied. It is written on
                            ' dbCon3, and that connection is closed straight away.
                            cmd_nueva_cabecera.ExecuteNonQuery()
                            Form1.dbCon3.Close()

                            'aqui tenemos ya cargada la cabecera del albaran de clientes

                            'ahora vamos a coger las lineas del pedido y las llevamos hacia las lineas del albaran

                            If Form1.dbCon Is Nothing Then

                            Else

                                Form1.dbCon.Close()
                            End If
                            ' dbCon is reopened for the line query. comando is created once per
                            ' click and reused for every order and for the final update, so its
                            ' connection, text and parameters are set again each time.
                            Form1.dbCon.Open()
                            comando.Connection = Form1.dbCon
                            With comando
                                .CommandText = "SELECT * FROM `lineas_pedidos_de_clientes` WHERE (codigo_pedido =@codigo_pedido) and (serie_pedido =@serie_pedido);"
                                .CommandType = CommandType.Text
                                ' Clear is needed because comando keeps its parameters between
                                ' orders. Without it, the second order would carry two parameters
                                ' named @codigo_pedido.
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@codigo_pedido", num_pedido)
                                .Parameters.AddWithValue("@serie_pedido", serie_fra)

                            End With

                            ' This reader holds dbCon until lector_lineas.Close. That is why
                            ' each line insert takes dbCon4 and the Albaran update waits until
                            ' after the close.
                            Dim lector_lineas As MySqlDataReader = comando.ExecuteReader
                            ' Each pass copies one order line. A new command is built for each
                            ' line, and dbCon4 is opened and closed around each INSERT.
                            While lector_lineas.Read


                                If Form1.dbCon4 Is Nothing Then

                                Else

                                    Form1.dbCon4.Close()
                                End If
                                Form1.dbCon4.Open()
                                Dim cmd_nueva_linea As New MySqlCommand
                                ' The copied line keeps the order line's article, reference,
                                ' description, VAT type, quantity, unit price, discount, total,
                                ' shipped flag and comments. It adds the source order number, the
                                ' series and the albaran number.
                                cmd_nueva_linea.CommandText = "INSERT INTO lineas_albaranes_de_clientes (pedido,serie_albaran,codigo_Albaran,codigo_Articulo, referencia,descripcion_articulo,tipo_iva,cantidad,precio_compra_unidad,descuento_linea,total_linea,Articulo_Enviado,comentarios_Articulo) values(@pedido,@serie_albaran,@codigo_albaran,@codigo_articulo,@referencia,@descripcion_articulo,@tipo_iva,@cantidad,@precio_compra_unidad,@descuento_linea,@total_linea,@articulo_enviado,@comentarios_articulo)"
                                cmd_nueva_linea.CommandType = CommandType.Text
                                cmd_nueva_linea.Connection = Form1.dbCon4
                                cmd_nueva_linea.Parameters.AddWithValue("@pedido", num_pedido)
                                cmd_nueva_linea.Parameters.AddWithValue("@serie_albaran", serie_fra)
                                ' Links the line to the header inserted above through the same
                                ' num_documento.
                                cmd_nueva_linea.Parameters.AddWithValue("@codigo_albaran", num_documento)
                                cmd_nueva_linea.Parameters.AddWithValue("@codigo_articulo", lector_lineas.Item("codigo_articulo").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@referencia", lector_lineas.Item("referencia").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@descripcion_articulo", lector_lineas.Item("descripcion_articulo").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@tipo_iva", lector_lineas.Item("tipo_iva").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@cantidad", lector_lineas.Item("cantidad").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@precio_compra_unidad", lector_lineas.Item("precio_compra_unidad").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@descuento_linea", lector_lineas.Item("descuento_linea").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@total_linea", lector_lineas.Item("total_linea").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@articulo_enviado", lector_lineas.Item("articulo_enviado").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@comentarios_articulo", lector_lineas.Item("comentarios_articulo").ToString)

                                cmd_nueva_linea.ExecuteNonQuery()
                                Form1.dbCon4.Close()
                            End While

                            lector_lineas.Close()
                            lector_lineas = Nothing
                            Form1.dbCon.Close()


                            'update para que filtre con pedido
                            If Form1.dbCon Is Nothing Then

                            Else

                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()
                            ' The order is flagged only after its header and all its lines have
                            ' been copied. A later batch skips it once the refilled grid shows
                            ' 'Si' in column 6.
                            comando.CommandText = "update pedidos_de_clientes set Albaran ='Si' Where (numero_pedido = @numero_pedido) and (serie_pedido =@serie_pedido)"
                            comando.CommandType = CommandType.Text
                            comando.Connection = Form1.dbCon
                            comando.Parameters.Clear()
                            comando.Parameters.AddWithValue("@numero_pedido", num_pedido)
                            comando.Parameters.AddWithValue("@serie_pedido", serie_fra)
                            comando.ExecuteNonQuery()

                            Form1.dbCon.Close()
                        End While

                        'esto es para cerrar el reader
                        lector_cabecera.Close()
                        lector_cabecera = Nothing
                        ' The header reader and dbCon2 are closed per order, so the next selected
                        ' row reopens dbCon2 from scratch.
                        Form1.dbCon2.Close()
                    End If
                End If

            Next

            ' Runs once after all rows, whether or not any order was converted.
            Form1.llenar_pedidos_de_clientes()
            MsgBox("Pedidos Actualizados.")
        Else
            'accion a consecuencia de que se diga que no se cierre
        End If
    End Sub



    ''' <summary>
    ''' Marks each selected order as shipped. Its header gets enviado 'Si' and today's date in
    ''' fecha_envio, then all its lines get Articulo_Enviado 'Si'. Orders already showing 'Si' in
    ''' column 5 are reported and left as they are. Unlike the edit action, this handler does not
    ''' check the albaran or factura columns.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        'enviado de pedidos de clientes
        Dim comand As New MySqlCommand
        Dim fechaactual As String

        ' Today's date is formatted once before the loop, so every order in one batch gets the
        ' same fecha_envio.
        fechaactual = Format(Now.Date, "yyyy-MM-dd")
        If MessageBox.Show("¿Esta seguro de que desea marcar como enviados los pedidos seleccionados ?", "D-TPV - Tratamiento de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then

            'en este for vamos a ir recorriendo fila por fila que esten seleccionadas, y aqui dale que dale, vamos pasando una a una todas
            For VK = 0 To DataGrid4.RowCount - 1

                ' Same row test as the conversion handlers: any selected cell among columns 0 to 8
                ' marks the row.
                If DataGrid4.Item(1, VK).Selected Or DataGrid4.Item(0, VK).Selected Or DataGrid4.Item(2, VK).Selected Or DataGrid4.Item(3, VK).Selected Or DataGrid4.Item(4, VK).Selected Or DataGrid4.Item(5, VK).Selected Or DataGrid4.Item(6, VK).Selected Or DataGrid4.Item(7, VK).Selected Or DataGrid4.Item(8, VK).Selected Then
                    'en estas variables definimos cual es el pedido que nos situa fila por fila en cada for

                    If Not Form1.dbCon Is Nothing Then
                        Form1.dbCon.Close()
                    End If
                    ' The connection is opened before the already-shipped check. When a row is
                    ' skipped, it is closed again in the skip branch.
                    Form1.dbCon.Open() 'abrimos base de datos para su uso

                    Dim num_pedido As String
                    num_pedido = DataGrid4.Item(1, VK).Value
                    Dim serie_fra As String
                    serie_fra = DataGrid4.Item(0, VK).Value
                    'comprobamos si el pedido figura ya como enviado
                    If DataGrid4.Item(5, VK).Value = "Si" Then
                        ' The message is shown and the connection opened above is closed. The
                        ' other selected rows still run.
                        MsgBox("El Pedido Nª " & num_pedido & " serie " & serie_fra & " ya figuraba como enviado.", MsgBoxStyle.OkOnly)
                        Form1.dbCon.Close()
                    Else

                        ' The header update matches on series and number, and sets fecha_envio to
                        ' the year-month-day text computed before the loop.
                        comand.CommandText = "update pedidos_de_Clientes set fecha_envio=@fecha_envio, enviado ='Si' where (serie_pedido = @serie_pedido) and (numero_pedido = @numero_pedido)"
                        comand.CommandType = CommandType.Text
                        comand.Connection = Form1.dbCon
                        ' comand is shared by both updates and by all rows, so its parameters are
                        ' cleared before each statement is built.
                        comand.Parameters.Clear()
                        comand.Parameters.AddWithValue("@fecha_envio", fechaactual)
                        comand.Parameters.AddWithValue("@serie_pedido", serie_fra)
                        comand.Parameters.AddWithValue("@numero_pedido", num_pedido)
                        comand.ExecuteNonQuery()
                        Form1.dbCon.Close()

                        'marcamos como enviadas las lineas del pedido
                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If
                        ' dbCon was closed after the header update and is reopened here for the
                        ' line update.
                        Form1.dbCon.Open()

                        ' The lines are matched on codigo_pedido, the lines table's name for the
                        ' order number, and every one of them is set to 'Si' whatever its current
                        ' value.
                        comand.CommandText = "update lineas_pedidos_de_clientes set Articulo_Enviado ='Si' Where (codigo_pedido = @codigo_pedido) and (serie_pedido =@serie_pedido)"
                        comand.CommandType = CommandType.Text
                        comand.Connection = Form1.dbCon
                        comand.Parameters.Clear()
                        comand.Parameters.AddWithValue("@codigo_pedido", num_pedido)
                        comand.Parameters.AddWithValue("@serie_pedido", serie_fra)
                        comand.ExecuteNonQuery()
                        Form1.dbCon.Close()
                    End If
                End If

            Next


            ' Refills the list once after the loop, even if every row was skipped.
            Form1.llenar_pedidos_de_clientes()
            MsgBox("Pedidos Actualizados.")
        Else
            'accion a consecuencia de que se diga que no se cierre
        End If

    End Sub

    ''' <summary>
    ''' Copies each selected order into facturas_de_clientes and lineas_facturas_de_clientes, then
    ''' sets the order's Factura column to 'Si'. The connection layout and step order match
    ''' Button10_Click, with ult_factura_cliente supplying the document number. Only column 7 is
    ''' checked, so an order that already has an albaran, or has not been shipped, can still be
    ''' invoiced. PasarAFacturaToolStripMenuItem_Click contains the same code.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        'pasar pedido a factura
        Dim comando As New MySqlCommand
        If MessageBox.Show("¿Esta seguro de que desea pasar a Factura los pedidos seleccionados ?", "D-TPV - Tratamiento de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then

            'en este for vamos a ir recorriendo fila por fila que esten seleccionadas, y aqui dale que dale, vamos pasando una a una todas
            For VK = 0 To DataGrid4.RowCount - 1

                If DataGrid4.Item(1, VK).Selected Or DataGrid4.Item(0, VK).Selected Or DataGrid4.Item(2, VK).Selected Or DataGrid4.Item(3, VK).Selected Or DataGrid4.Item(4, VK).Selected Or DataGrid4.Item(5, VK).Selected Or DataGrid4.Item(6, VK).Selected Or DataGrid4.Item(7, VK).Selected Or DataGrid4.Item(8, VK).Selected Then
                    'en estas variables definimos cual es el pedido que nos situa fila por fila en cada for
                    Dim num_pedido As String
                    num_pedido = DataGrid4.Item(1, VK).Value
                    Dim serie_fra As String
                    serie_fra = DataGrid4.Item(0, VK).Value
                    'comprobamos si el pedido tiene o no facturas creadas ya
                    If DataGrid4.Item(7, VK).Value = "Si" Then
                        ' The row is skipped with a message, and the batch continues with the next
                        ' selected row.
                        MsgBox("El Pedido Nª " & num_pedido & " serie " & serie_fra & " ya tiene un Factura creada.", MsgBoxStyle.OkOnly)
                    Else


                        If Form1.dbCon2 Is Nothing Then

                        Else

                            Form1.dbCon2.Close()
                        End If
                        Form1.dbCon2.Open()

                        'ahora vamos a coger la cabecera del pedido en cuestion y volcarla

                        Dim cmd_cabecera As New MySqlCommand
                        cmd_cabecera.Connection = Form1.dbCon2
                        With cmd_cabecera
                            .CommandText = "SELECT * FROM `pedidos_de_clientes` WHERE (`numero_pedido`=@numero_pedido) and (serie_pedido = @serie_pedido);"
                            .CommandType = CommandType.Text
                            .Parameters.AddWithValue("@numero_pedido", num_pedido)
                            .Parameters.AddWithValue("@serie_pedido", serie_fra)
                        End With

                        ' The header reader occupies dbCon2 until it is closed after the loop, so
                        ' the new factura header is written on dbCon3.
                        Dim lector_cabecera As MySqlDataReader = cmd_cabecera.ExecuteReader
                        While lector_cabecera.Read

                            Dim fecha_pedido As String


                            Dim cmd_nueva_cabecera As New MySqlCommand


                            If Form1.dbCon3 Is Nothing Then

                            Else

                                Form1.dbCon3.Close()
                            End If

                            Form1.dbCon3.Open()

                            Dim num_documento As String
                            Dim al_albaran As String = serie_fra
                            'la var al_albaran es para que no se coja de la var general de serie
                            'necesitamos que valga 0, para poder cogerla de otra y el formulario de facturas de clientes solo se nutra 
                            'con la de la var general de serie, el tratamiento de las facturas se hace asi
                            num_documento = Form1.ult_factura_cliente
                            fecha_pedido = Format(lector_cabecera.Item("fecha"), "yyyy-MM-dd")
                            Dim fecha As String = Format(lector_cabecera.Item("fecha_envio"), "yyyy-MM-dd")
                            With cmd_nueva_cabecera
                                ' The header's albaran column is written as an empty string, and
                                ' its series comes from the order's serie_pedido. Unlike the
                                ' albaran header, it writes no albaran_valorado or Factura column.
                                .CommandText = "INSERT INTO facturas_de_clientes (pedido,albaran,numero_factura,serie_factura,codigo_cliente,cliente,codigo_divisa,codigo_forma_de_pago,codigo_local,referencia_pedido,expedicion,observaciones,Ccondiciones,detalles_envio,portes,Fecha,fecha_Envio,Enviado,Importe) values(@pedido,'',@numero_factura,@serie_factura,@codigo_cliente,@cliente,@codigo_divisa,@codigo_forma_de_pago,@codigo_local,@referencia_pedido,@expedicion,@observaciones,@ccondiciones,@detalles_envio,@portes,@fecha,@fecha_envio,@enviado,@importe)"
                                .CommandType = CommandType.Text
                                .Connection = Form1.dbCon3
                                .Parameters.AddWithValue("@pedido", num_pedido)
                                .Parameters.AddWithValue("@numero_factura", num_documento)
                                .Parameters.AddWithValue("@serie_factura", lector_cabecera.Item("serie_pedido").ToString)
                                .Parameters.AddWithValue("@codigo_cliente", lector_cabecera.Item("codigo_cliente").ToString)
                                .Parameters.AddWithValue("@cliente", lector_cabecera.Item("cliente").ToString)
                                .Parameters.AddWithValue("@codigo_divisa", lector_cabecera.Item("codigo_divisa").ToString)
                                .Parameters.AddWithValue("@codigo_forma_de_pago", lector_cabecera.Item("codigo_forma_de_pago").ToString)
                                .Parameters.AddWithValue("@codigo_local", lector_cabecera.Item("codigo_local").ToString)
                                .Parameters.AddWithValue("@referencia_pedido", lector_cabecera.Item("referencia_pedido").ToString)
                                .Parameters.AddWithValue("@expedicion", lector_cabecera.Item("expedicion").ToString)
                                .Parameters.AddWithValue("@observaciones", lector_cabecera.Item("observaciones").ToString)
                                .Parameters.AddWithValue("@ccondiciones", lector_cabecera.Item("ccondiciones").ToString)
                                .Parameters.AddWithValue("@detalles_envio", lector_cabecera.Item("detalles_envio").ToString)
                                .Parameters.AddWithValue("@portes", lector_cabecera.Item("portes").ToString)
                                .Parameters.AddWithValue("@fecha", fecha_pedido)
                                .Parameters.AddWithValue("@fecha_envio", fecha)
                                .Parameters.AddWithValue("@enviado", lector_cabecera.Item("enviado").ToString)
                                .Parameters.AddWithValue("@importe", lector_cabecera.Item("importe").ToString)
                            End With

                            cmd_nueva_cabecera.ExecuteNonQuery()
                            Form1.dbCon3.Close()

                            'aqui tenemos ya cargada la cabecera de la factura de clientes

                            'ahora vamos a coger las lineas del pedido y las llevamos hacia las lineas de la factura

                            If Form1.dbCon Is Nothing Then

                            Else

                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()
                            comando.Connection = Form1.dbCon
                            With comando
                                .CommandText = "SELECT * FROM `lineas_pedidos_de_clientes` WHERE (codigo_pedido =@codigo_pedido) and (serie_pedido =@serie_pedido);"
                                .CommandType = CommandType.Text
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@codigo_pedido", num_pedido)
                                .Parameters.AddWithValue("@serie_pedido", serie_fra)

                            End With

                            ' The line reader on dbCon stays open through the loop, so each line
                            ' INSERT runs on dbCon4, which is opened and closed for each line.
                            Dim lector_lineas As MySqlDataReader = comando.ExecuteReader
                            While lector_lineas.Read


                                If Form1.dbCon4 Is Nothing Then

                                Else

                                    Form1.dbCon4.Close()
                                End If
                                Form1.dbCon4.Open()
                                Dim cmd_nueva_linea As New MySqlCommand
                                ' The lines store the literal '0' in albaran and the order's
                                ' series in serie, while the header above stores '' in its albaran
                                ' column.
                                cmd_nueva_linea.CommandText = "INSERT INTO lineas_facturas_de_clientes (pedido,serie,albaran,codigo_factura,codigo_Articulo, referencia,descripcion_articulo,tipo_iva,cantidad,precio_compra_unidad,descuento_linea,total_linea,Articulo_Enviado,comentarios_Articulo) values(@pedido,@serie,'0',@codigo_factura,@codigo_articulo,@referencia,@descripcion_articulo,@tipo_iva,@cantidad,@precio_compra_unidad,@descuento_linea,@total_linea,@articulo_enviado,@comentarios_articulo)"
                                cmd_nueva_linea.CommandType = CommandType.Text
                                cmd_nueva_linea.Connection = Form1.dbCon4
                                cmd_nueva_linea.Parameters.AddWithValue("@pedido", num_pedido)
                                cmd_nueva_linea.Parameters.AddWithValue("@serie", serie_fra)
                                cmd_nueva_linea.Parameters.AddWithValue("@codigo_factura", num_documento)
                                cmd_nueva_linea.Parameters.AddWithValue("@codigo_articulo", lector_lineas.Item("codigo_articulo").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@referencia", lector_lineas.Item("referencia").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@descripcion_articulo", lector_lineas.Item("descripcion_articulo").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@tipo_iva", lector_lineas.Item("tipo_iva").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@cantidad", lector_lineas.Item("cantidad").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@precio_compra_unidad", lector_lineas.Item("precio_compra_unidad").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@descuento_linea", lector_lineas.Item("descuento_linea").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@total_linea", lector_lineas.Item("total_linea").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@articulo_enviado", lector_lineas.Item("articulo_enviado").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@comentarios_articulo", lector_lineas.Item("comentarios_articulo").ToString)

                                cmd_nueva_linea.ExecuteNonQuery()
                                Form1.dbCon4.Close()
                            End While

                            lector_lineas.Close()
                            lector_lineas = Nothing
                            Form1.dbCon.Close()


                            'update para que filtre con pedido
                            If Form1.dbCon Is Nothing Then

                            Else

                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()
                            ' Set only after the header and all its lines are written. A later
                            ' batch skips the order once the refilled grid shows 'Si' in column 7.
                            comando.CommandText = "update pedidos_de_clientes set Factura ='Si' Where (numero_pedido = @numero_pedido) and (serie_pedido =@serie_pedido)"
                            comando.CommandType = CommandType.Text
                            comando.Connection = Form1.dbCon
                            comando.Parameters.Clear()
                            comando.Parameters.AddWithValue("@numero_pedido", num_pedido)
                            comando.Parameters.AddWithValue("@serie_pedido", serie_fra)
                            comando.ExecuteNonQuery()

                            Form1.dbCon.Close()
                        End While

                        'esto es para cerrar el reader
                        lector_cabecera.Close()
                        lector_cabecera = Nothing
                        ' dbCon2 is closed per order, so each selected row starts with a fresh
                        ' open.
                        Form1.dbCon2.Close()
                    End If
                End If

            Next


            ' Runs once after the loop, whether or not any order was invoiced.
            Form1.llenar_pedidos_de_clientes()
            MsgBox("Pedidos Actualizados.")
        Else
            'accion a consecuencia de que se diga que no se cierre
        End If

    End Sub

    ''' <summary>
    ''' Menu twin of Button11_Click. The statements, the connection order and the document numbering
    ''' are the same, so a change in one has to be copied to the other.
    ''' </summary>
    Private Sub PasarAFacturaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasarAFacturaToolStripMenuItem.Click
        'pasar pedido a factura
        Dim comando As New MySqlCommand
        If MessageBox.Show("¿Esta seguro de que desea pasar a Factura los pedidos seleccionados ?", "D-TPV - Tratamiento de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then

            'en este for vamos a ir recorriendo fila por fila que esten seleccionadas, y aqui dale que dale, vamos pasando una a una todas
            For VK = 0 To DataGrid4.RowCount - 1

                If DataGrid4.Item(1, VK).Selected Or DataGrid4.Item(0, VK).Selected Or DataGrid4.Item(2, VK).Selected Or DataGrid4.Item(3, VK).Selected Or DataGrid4.Item(4, VK).Selected Or DataGrid4.Item(5, VK).Selected Or DataGrid4.Item(6, VK).Selected Or DataGrid4.Item(7, VK).Selected Or DataGrid4.Item(8, VK).Selected Then
                    'en estas variables definimos cual es el pedido que nos situa fila por fila en cada for
                    Dim num_pedido As String
                    num_pedido = DataGrid4.Item(1, VK).Value
                    Dim serie_fra As String
                    serie_fra = DataGrid4.Item(0, VK).Value
                    'comprobamos si el pedido tiene o no facturas creadas ya
                    If DataGrid4.Item(7, VK).Value = "Si" Then
                        MsgBox("El Pedido Nª " & num_pedido & " serie " & serie_fra & " ya tiene un Factura creada.", MsgBoxStyle.OkOnly)
                    Else


                        If Form1.dbCon2 Is Nothing Then

                        Else

                            Form1.dbCon2.Close()
                        End If
                        Form1.dbCon2.Open()

                        'ahora vamos a coger la cabecera del pedido en cuestion y volcarla

                        Dim cmd_cabecera As New MySqlCommand
                        cmd_cabecera.Connection = Form1.dbCon2
                        With cmd_cabecera
                            .CommandText = "SELECT * FROM `pedidos_de_clientes` WHERE (`numero_pedido`=@numero_pedido) and (serie_pedido = @serie_pedido);"
                            .CommandType = CommandType.Text
                            .Parameters.AddWithValue("@numero_pedido", num_pedido)
                            .Parameters.AddWithValue("@serie_pedido", serie_fra)
                        End With

                        ' Same connection layout as in Button11_Click. The header reader keeps
                        ' dbCon2 busy until lector_cabecera.Close, so nothing else may run on
                        ' dbCon2 inside the loop.
                        Dim lector_cabecera As MySqlDataReader = cmd_cabecera.ExecuteReader
                        While lector_cabecera.Read

                            Dim fecha_pedido As String


                            Dim cmd_nueva_cabecera As New MySqlCommand


                            If Form1.dbCon3 Is Nothing Then

                            Else

                                Form1.dbCon3.Close()
                            End If

                            Form1.dbCon3.Open()

                            Dim num_documento As String
                            Dim al_albaran As String = serie_fra
                            'la var al_albaran es para que no se coja de la var general de serie
                            'necesitamos que valga 0, para poder cogerla de otra y el formulario de facturas de clientes solo se nutra 
                            'con la de la var general de serie, el tratamiento de las facturas se hace asi
                            num_documento = Form1.ult_factura_cliente
                            fecha_pedido = Format(lector_cabecera.Item("fecha"), "yyyy-MM-dd")
                            Dim fecha As String = Format(lector_cabecera.Item("fecha_envio"), "yyyy-MM-dd")
                            With cmd_nueva_cabecera
                                .CommandText = "INSERT INTO facturas_de_clientes (pedido,albaran,numero_factura,serie_factura,codigo_cliente,cliente,codigo_divisa,codigo_forma_de_pago,codigo_local,referencia_pedido,expedicion,observaciones,Ccondiciones,detalles_envio,portes,Fecha,fecha_Envio,Enviado,Importe) values(@pedido,'',@numero_factura,@serie_factura,@codigo_cliente,@cliente,@codigo_divisa,@codigo_forma_de_pago,@codigo_local,@referencia_pedido,@expedicion,@observaciones,@ccondiciones,@detalles_envio,@portes,@fecha,@fecha_envio,@enviado,@importe)"
                                .CommandType = CommandType.Text
                                .Connection = Form1.dbCon3
                                .Parameters.AddWithValue("@pedido", num_pedido)
                                .Parameters.AddWithValue("@numero_factura", num_documento)
                                .Parameters.AddWithValue("@serie_factura", lector_cabecera.Item("serie_pedido").ToString)
                                .Parameters.AddWithValue("@codigo_cliente", lector_cabecera.Item("codigo_cliente").ToString)
                                .Parameters.AddWithValue("@cliente", lector_cabecera.Item("cliente").ToString)
                                .Parameters.AddWithValue("@codigo_divisa", lector_cabecera.Item("codigo_divisa").ToString)
                                .Parameters.AddWithValue("@codigo_forma_de_pago", lector_cabecera.Item("codigo_forma_de_pago").ToString)
                                .Parameters.AddWithValue("@codigo_local", lector_cabecera.Item("codigo_local").ToString)
                                .Parameters.AddWithValue("@referencia_pedido", lector_cabecera.Item("referencia_pedido").ToString)
                                .Parameters.AddWithValue("@expedicion", lector_cabecera.Item("expedicion").ToString)
                                .Parameters.AddWithValue("@observaciones", lector_cabecera.Item("observaciones").ToString)
                                .Parameters.AddWithValue("@ccondiciones", lector_cabecera.Item("ccondiciones").ToString)
                                .Parameters.AddWithValue("@detalles_envio", lector_cabecera.Item("detalles_envio").ToString)
                                .Parameters.AddWithValue("@portes", lector_cabecera.Item("portes").ToString)
                                .Parameters.AddWithValue("@fecha", fecha_pedido)
                                .Parameters.AddWithValue("@fecha_envio", fecha)
                                .Parameters.AddWithValue("@enviado", lector_cabecera.Item("enviado").ToString)
                                .Parameters.AddWithValue("@importe", lector_cabecera.Item("importe").ToString)
                            End With

                            ' The factura header is written before any line is copied, and dbCon3
                            ' is closed immediately after.
                            cmd_nueva_cabecera.ExecuteNonQuery()
                            Form1.dbCon3.Close()

                            'aqui tenemos ya cargada la cabecera de la factura de clientes

                            'ahora vamos a coger las lineas del pedido y las llevamos hacia las lineas de la factura

                            If Form1.dbCon Is Nothing Then

                            Else

                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()
                            comando.Connection = Form1.dbCon
                            With comando
                                .CommandText = "SELECT * FROM `lineas_pedidos_de_clientes` WHERE (codigo_pedido =@codigo_pedido) and (serie_pedido =@serie_pedido);"
                                .CommandType = CommandType.Text
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@codigo_pedido", num_pedido)
                                .Parameters.AddWithValue("@serie_pedido", serie_fra)

                            End With

                            Dim lector_lineas As MySqlDataReader = comando.ExecuteReader
                            While lector_lineas.Read


                                If Form1.dbCon4 Is Nothing Then

                                Else

                                    Form1.dbCon4.Close()
                                End If
                                Form1.dbCon4.Open()
                                Dim cmd_nueva_linea As New MySqlCommand
                                ' The lines get albaran '0', the order's series and the shared
                                ' factura number; the other fields are copied from the order line
                                ' as text.
                                cmd_nueva_linea.CommandText = "INSERT INTO lineas_facturas_de_clientes (pedido,serie,albaran,codigo_factura,codigo_Articulo, referencia,descripcion_articulo,tipo_iva,cantidad,precio_compra_unidad,descuento_linea,total_linea,Articulo_Enviado,comentarios_Articulo) values(@pedido,@serie,'0',@codigo_factura,@codigo_articulo,@referencia,@descripcion_articulo,@tipo_iva,@cantidad,@precio_compra_unidad,@descuento_linea,@total_linea,@articulo_enviado,@comentarios_articulo)"
                                cmd_nueva_linea.CommandType = CommandType.Text
                                cmd_nueva_linea.Connection = Form1.dbCon4
                                cmd_nueva_linea.Parameters.AddWithValue("@pedido", num_pedido)
                                cmd_nueva_linea.Parameters.AddWithValue("@serie", serie_fra)
                                cmd_nueva_linea.Parameters.AddWithValue("@codigo_factura", num_documento)
                                cmd_nueva_linea.Parameters.AddWithValue("@codigo_articulo", lector_lineas.Item("codigo_articulo").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@referencia", lector_lineas.Item("referencia").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@descripcion_articulo", lector_lineas.Item("descripcion_articulo").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@tipo_iva", lector_lineas.Item("tipo_iva").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@cantidad", lector_lineas.Item("cantidad").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@precio_compra_unidad", lector_lineas.Item("precio_compra_unidad").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@descuento_linea", lector_lineas.Item("descuento_linea").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@total_linea", lector_lineas.Item("total_linea").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@articulo_enviado", lector_lineas.Item("articulo_enviado").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@comentarios_articulo", lector_lineas.Item("comentarios_articulo").ToString)

                                cmd_nueva_linea.ExecuteNonQuery()
                                Form1.dbCon4.Close()
                            End While

                            lector_lineas.Close()
                            lector_lineas = Nothing
                            Form1.dbCon.Close()


                            'update para que filtre con pedido
                            If Form1.dbCon Is Nothing Then

                            Else

                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()
                            ' The order is flagged only after its factura header and lines exist.
                            ' This handler checks only column 7, the column this update drives
                            ' once the grid is refilled.
                            comando.CommandText = "update pedidos_de_clientes set Factura ='Si' Where (numero_pedido = @numero_pedido) and (serie_pedido =@serie_pedido)"
                            comando.CommandType = CommandType.Text
                            comando.Connection = Form1.dbCon
                            comando.Parameters.Clear()
                            comando.Parameters.AddWithValue("@numero_pedido", num_pedido)
                            comando.Parameters.AddWithValue("@serie_pedido", serie_fra)
                            comando.ExecuteNonQuery()

                            Form1.dbCon.Close()
                        End While

                        'esto es para cerrar el reader
                        lector_cabecera.Close()
                        lector_cabecera = Nothing
                        ' Closing dbCon2 here ends this order's header read, and the next selected
                        ' row reopens it.
                        Form1.dbCon2.Close()
                    End If
                End If

            Next


            ' Refills the list once after every selected row has been handled or skipped.
            Form1.llenar_pedidos_de_clientes()
            MsgBox("Pedidos Actualizados.")
        Else
            'accion a consecuencia de que se diga que no se cierre
        End If

    End Sub

    ''' <summary>
    ''' Menu twin of Button10_Click. It uses the same four connections, the same albaran numbering
    ''' from ult_albaran_cliente, and the same rule that only column 6 is checked.
    ''' </summary>
    Private Sub PasarAAlbaranToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasarAAlbaranToolStripMenuItem1.Click
        'pasar pedido a albaran
        Dim comando As New MySqlCommand
        If MessageBox.Show("¿Esta seguro de que desea pasar a albaran los pedidos seleccionados ?", "D-TPV - Tratamiento de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then

            'en este for vamos a ir recorriendo fila por fila que esten seleccionadas, y aqui dale que dale, vamos pasando una a una todas
            For VK = 0 To DataGrid4.RowCount - 1

                If DataGrid4.Item(1, VK).Selected Or DataGrid4.Item(0, VK).Selected Or DataGrid4.Item(2, VK).Selected Or DataGrid4.Item(3, VK).Selected Or DataGrid4.Item(4, VK).Selected Or DataGrid4.Item(5, VK).Selected Or DataGrid4.Item(6, VK).Selected Or DataGrid4.Item(7, VK).Selected Or DataGrid4.Item(8, VK).Selected Then
                    'en estas variables definimos cual es el pedido que nos situa fila por fila en cada for
                    Dim num_pedido As String
                    num_pedido = DataGrid4.Item(1, VK).Value
                    Dim serie_fra As String
                    serie_fra = DataGrid4.Item(0, VK).Value


                    'comprobamos si el pedido tiene o no albaranes creados ya
                    If DataGrid4.Item(6, VK).Value = "Si" Then
                        ' The row is skipped with a message, and the loop moves on to the next
                        ' selected row.
                        MsgBox("El Pedido Nª " & num_pedido & " serie " & serie_fra & " ya tiene un albaran creado.", MsgBoxStyle.OkOnly)
                    Else


                        If Form1.dbCon2 Is Nothing Then

                        Else

                            Form1.dbCon2.Close()
                        End If
                        Form1.dbCon2.Open()

                        'ahora vamos a coger la cabecera del pedido en cuestion y volcarla

                        Dim cmd_cabecera As New MySqlCommand
                        cmd_cabecera.Connection = Form1.dbCon2
                        With cmd_cabecera
                            .CommandText = "SELECT * FROM `pedidos_de_clientes` WHERE (`numero_pedido`=@numero_pedido) and (serie_pedido = @serie_pedido);"
                            .CommandType = CommandType.Text
                            .Parameters.AddWithValue("@numero_pedido", num_pedido)
                            .Parameters.AddWithValue("@serie_pedido", serie_fra)
                        End With

                        ' Same connection layout as in Button10_Click. The header reader keeps
                        ' dbCon2 busy until lector_cabecera.Close, so nothing else may run on
                        ' dbCon2 inside the loop.
                        Dim lector_cabecera As MySqlDataReader = cmd_cabecera.ExecuteReader
                        ' Each matching header row produces one albaran with its own number,
                        ' followed by its lines and the order update.
                        While lector_cabecera.Read

                            Dim fecha_pedido As String


                            Dim cmd_nueva_cabecera As New MySqlCommand


                            If Form1.dbCon3 Is Nothing Then

                            Else

                                Form1.dbCon3.Close()
                            End If

                            Form1.dbCon3.Open()

                            Dim num_documento As String
                            Dim al_albaran As String = serie_fra
                            ' The number is read once for this header and reused for every line
                            ' below, which keeps header and lines linked.
                            num_documento = Form1.ult_albaran_cliente
                            fecha_pedido = Format(lector_cabecera.Item("fecha"), "yyyy-MM-dd")
                            Dim fecha As String = Format(lector_cabecera.Item("fecha_envio"), "yyyy-MM-dd")
                            With cmd_nueva_cabecera
                                .CommandText = "INSERT INTO albaranes_de_clientes (pedido,numero_albaran,serie_albaran,codigo_cliente,cliente,codigo_divisa,codigo_forma_de_pago,codigo_local,referencia_pedido,expedicion,observaciones,Ccondiciones,detalles_envio,portes,albaran_valorado,Fecha,fecha_Envio,Enviado,Factura,Importe) values(@pedido,@numero_albaran,@serie_albaran,@codigo_cliente,@cliente,@codigo_divisa,@codigo_forma_de_pago,@codigo_local,@referencia_pedido,@expedicion,@observaciones,@ccondiciones,@detalles_envio,@portes,@albaran_valorado,@fecha,@fecha_envio,@enviado,'No',@importe)"
                                .CommandType = CommandType.Text
                                .Connection = Form1.dbCon3
                                .Parameters.AddWithValue("@pedido", num_pedido)
                                .Parameters.AddWithValue("@numero_albaran", num_documento)
                                .Parameters.AddWithValue("@serie_albaran", lector_cabecera.Item("serie_pedido").ToString)
                                .Parameters.AddWithValue("@codigo_cliente", lector_cabecera.Item("codigo_cliente").ToString)
                                .Parameters.AddWithValue("@cliente", lector_cabecera.Item("cliente").ToString)
                                .Parameters.AddWithValue("@codigo_divisa", lector_cabecera.Item("codigo_divisa").ToString)
                                .Parameters.AddWithValue("@codigo_forma_de_pago", lector_cabecera.Item("codigo_forma_de_pago").ToString)
                                .Parameters.AddWithValue("@codigo_local", lector_cabecera.Item("codigo_local").ToString)
                                .Parameters.AddWithValue("@referencia_pedido", lector_cabecera.Item("referencia_pedido").ToString)
                                .Parameters.AddWithValue("@expedicion", lector_cabecera.Item("expedicion").ToString)
                                .Parameters.AddWithValue("@observaciones", lector_cabecera.Item("observaciones").ToString)
                                .Parameters.AddWithValue("@ccondiciones", lector_cabecera.Item("ccondiciones").ToString)
                                .Parameters.AddWithValue("@detalles_envio", lector_cabecera.Item("detalles_envio").ToString)
                                .Parameters.AddWithValue("@portes", lector_cabecera.Item("portes").ToString)
                                ' Read from the order column albara_valorado and stored as
                                ' albaran_valorado, as in Button10_Click.
                                .Parameters.AddWithValue("@albaran_valorado", lector_cabecera.Item("albara_valorado").ToString)
                                .Parameters.AddWithValue("@fecha", fecha_pedido)
                                .Parameters.AddWithValue("@fecha_envio", fecha)
                                .Parameters.AddWithValue("@enviado", lector_cabecera.Item("enviado").ToString)
                                .Parameters.AddWithValue("@importe", lector_cabecera.Item("importe").ToString)
                            End With

                            ' The new header is committed on dbCon3 before the line copy starts,
                            ' and that connection is closed straight after.
                            cmd_nueva_cabecera.ExecuteNonQuery()
                            Form1.dbCon3.Close()

                            'aqui tenemos ya cargada la cabecera del albaran de clientes

                            'ahora vamos a coger las lineas del pedido y las llevamos hacia las lineas del albaran

                            If Form1.dbCon Is Nothing Then

                            Else

                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()
                            comando.Connection = Form1.dbCon
                            With comando
                                .CommandText = "SELECT * FROM `lineas_pedidos_de_clientes` WHERE (codigo_pedido =@codigo_pedido) and (serie_pedido =@serie_pedido);"
                                .CommandType = CommandType.Text
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@codigo_pedido", num_pedido)
                                .Parameters.AddWithValue("@serie_pedido", serie_fra)

                            End With

                            Dim lector_lineas As MySqlDataReader = comando.ExecuteReader
                            While lector_lineas.Read


                                If Form1.dbCon4 Is Nothing Then

                                Else

                                    Form1.dbCon4.Close()
                                End If
                                Form1.dbCon4.Open()
                                Dim cmd_nueva_linea As New MySqlCommand
                                ' Each order line becomes one albaran line with the order number,
                                ' the series and the shared albaran number added.
                                cmd_nueva_linea.CommandText = "INSERT INTO lineas_albaranes_de_clientes (pedido,serie_albaran,codigo_Albaran,codigo_Articulo, referencia,descripcion_articulo,tipo_iva,cantidad,precio_compra_unidad,descuento_linea,total_linea,Articulo_Enviado,comentarios_Articulo) values(@pedido,@serie_albaran,@codigo_albaran,@codigo_articulo,@referencia,@descripcion_articulo,@tipo_iva,@cantidad,@precio_compra_unidad,@descuento_linea,@total_linea,@articulo_enviado,@comentarios_articulo)"
                                cmd_nueva_linea.CommandType = CommandType.Text
                                cmd_nueva_linea.Connection = Form1.dbCon4
                                cmd_nueva_linea.Parameters.AddWithValue("@pedido", num_pedido)
                                cmd_nueva_linea.Parameters.AddWithValue("@serie_albaran", serie_fra)
                                cmd_nueva_linea.Parameters.AddWithValue("@codigo_albaran", num_documento)
                                cmd_nueva_linea.Parameters.AddWithValue("@codigo_articulo", lector_lineas.Item("codigo_articulo").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@referencia", lector_lineas.Item("referencia").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@descripcion_articulo", lector_lineas.Item("descripcion_articulo").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@tipo_iva", lector_lineas.Item("tipo_iva").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@cantidad", lector_lineas.Item("cantidad").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@precio_compra_unidad", lector_lineas.Item("precio_compra_unidad").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@descuento_linea", lector_lineas.Item("descuento_linea").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@total_linea", lector_lineas.Item("total_linea").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@articulo_enviado", lector_lineas.Item("articulo_enviado").ToString)
                                cmd_nueva_linea.Parameters.AddWithValue("@comentarios_articulo", lector_lineas.Item("comentarios_articulo").ToString)

                                cmd_nueva_linea.ExecuteNonQuery()
                                Form1.dbCon4.Close()
                            End While

                            lector_lineas.Close()
                            lector_lineas = Nothing
                            Form1.dbCon.Close()


                            'update para que filtre con pedido
                            If Form1.dbCon Is Nothing Then

                            Else

                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()
                            ' Sets Albaran to 'Si' only after the header and all its lines have
                            ' been copied, so once the grid is refilled the order is skipped by
                            ' later albaran batches.
                            comando.CommandText = "update pedidos_de_clientes set Albaran ='Si' Where (numero_pedido = @numero_pedido) and (serie_pedido =@serie_pedido)"
                            comando.CommandType = CommandType.Text
                            comando.Connection = Form1.dbCon
                            comando.Parameters.Clear()
                            comando.Parameters.AddWithValue("@numero_pedido", num_pedido)
                            comando.Parameters.AddWithValue("@serie_pedido", serie_fra)
                            comando.ExecuteNonQuery()

                            Form1.dbCon.Close()
                        End While

                        'esto es para cerrar el reader
                        lector_cabecera.Close()
                        lector_cabecera = Nothing
                        ' dbCon2 is closed per order, so the next selected row starts with a fresh
                        ' open.
                        Form1.dbCon2.Close()
                    End If
                End If

            Next


            ' Refills the list and shows the message once, after the loop, whether or not any
            ' order was converted.
            Form1.llenar_pedidos_de_clientes()
            MsgBox("Pedidos Actualizados.")
        Else
            'accion a consecuencia de que se diga que no se cierre
        End If

    End Sub
End Class
