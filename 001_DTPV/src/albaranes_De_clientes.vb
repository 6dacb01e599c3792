' Manages customer delivery notes (albaranes) listed in DataGrid4. It opens the create and edit
' dialogs, deletes a note together with its lines, marks selected notes as shipped, and turns
' selected notes into customer invoices. Clicking a grid row stores that row's serie, number,
' shipped flag and invoice flag in public fields. The modify and delete actions read only those
' fields, so a row must be clicked first. The multi-row actions instead walk every grid row and
' act on each row that has any selected cell. All database work goes through MySQL connections
' held on Form1 (dbCon to dbCon4), each closed before it is reopened, and
' Form1.llenar_albaranes_de_clientes reloads the grid after every change.
Imports MySql.Data.MySqlClient.MySqlConnection
Imports MySql.Data.MySqlClient.MySqlCommand
Imports MySql.Data.MySqlClient

Public Class albaranes_De_clientes
    Public reclamado_por As Form = Me
    Public respuesta_desc As String
    Public respuesta_ref As String
    Public respuesta_precio_sin_iva As String
    Public respuesta_tipo_iva As String
    Public respuesta_id As String
    ''' <summary>
    ''' serie_a_modificar, num_ped_a_modificar, enviado_pedido and factura_pedido together describe
    ''' the last clicked grid row. The grid click handlers write them, and the modify and delete
    ''' handlers read them.
    ''' </summary>
    Public serie_a_modificar As String = ""
    ''' <summary>
    ''' This field starts as Nothing, and VB's string = treats Nothing as equal to "". Until a row
    ''' is clicked, the modify and delete handlers therefore show their "Seleccione" message.
    ''' </summary>
    Public num_ped_a_modificar As String
    Public enviado_pedido As String
    Public albaran_pedido As String
    Public factura_pedido As String

    Private Sub Pedidos_De_clientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripMenuItem1.Click

        ' Fills every part of the create dialog before it is shown: customers, today's date in
        ' both date boxes, payment methods, the next note number, the locales and divisAS combos,
        ' and the lines.
        Form1.llenar_clientes_alta_albaran_de_cliente()

        alta_albaran_de_clientes.fechalistados1.Text = Format(Now.Date(), "yyyy-MM-dd")
        alta_albaran_de_clientes.fechalistados2.Text = Format(Now.Date(), "yyyy-MM-dd")
        Form1.llenar_formas_de_pago_Alta_albaran_cliente()

        ' The new number must be in cod_pedido before llenar_lineas_albaran_de_clientes runs,
        ' because that call takes this text as its key together with the serie combo index.
        alta_albaran_de_clientes.cod_pedido.Text = Form1.ult_albaran_cliente()

        Form1.llenar_locales_Alta_albaran_cliente()
        Form1.llenar_divisAS_alta_albaran_cliente()
        Form1.llenar_lineas_albaran_de_clientes(alta_albaran_de_clientes.cod_pedido.Text, alta_albaran_de_clientes.serie.SelectedIndex) ' the new note's own lines

        ' ShowDialog is modal, so this handler does not return until the create dialog closes.
        alta_albaran_de_clientes.ShowDialog()


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The guards run in a fixed order: selection first, then the invoice flag, then the
        ' shipped flag. A note that is both invoiced and shipped therefore gets the invoice
        ' message. Each flag must read exactly "Si" to block the edit.
        If num_ped_a_modificar = "" Then
            MsgBox("Seleccione Albaran a Modificar")
        Else
            If factura_pedido = "Si" Then
                MsgBox("El Albaran Nª " & num_ped_a_modificar & " serie " & serie_a_modificar & " tiene una Factura creada, no se puede modificar.")
            Else
                If enviado_pedido = "Si" Then
                    MsgBox("El Albaran Nª " & num_ped_a_modificar & " serie " & serie_a_modificar & "fue enviado, no se puede modificar.")
                Else
                    modificar_albaran_de_clientes.cod_pedido.Text = num_ped_a_modificar

                    ' The serie text is used directly as the combo index. A serie cell holding 2
                    ' is stored as "2" by the click handler, Int gives 2, and the combo selects
                    ' its third entry.
                    modificar_albaran_de_clientes.serie.SelectedIndex = Int(serie_a_modificar)

                    ' The combos and lines are reloaded each time the dialog opens, so data left
                    ' over from an earlier edit is replaced. The two date boxes are reset to
                    ' today, not to the note's own dates.
                    Form1.llenar_clientes_mod_albaran_de_cliente()

                    modificar_albaran_de_clientes.fechalistados1.Text = Format(Now.Date(), "yyyy-MM-dd")
                    modificar_albaran_de_clientes.fechalistados2.Text = Format(Now.Date(), "yyyy-MM-dd")

                    Form1.llenar_formas_de_pago_mod_albaran_cliente()

                    Form1.llenar_locales_mod_albaran_cliente()
                    Form1.llenar_divisAS_mod_albaran_cliente()
                    Form1.llenar_lineas_mod_albaran_de_Clientes(modificar_albaran_de_clientes.cod_pedido.Text, modificar_albaran_de_clientes.serie.SelectedIndex)
                    ' Timer1 is switched on before ShowDialog, because ShowDialog blocks this
                    ' handler until the edit dialog closes.
                    modificar_albaran_de_clientes.Timer1.Enabled = True
                    modificar_albaran_de_clientes.ShowDialog()
                End If
            End If
        End If


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Deletes the clicked note after a Yes/No confirmation. Any answer but Yes leaves through
        ' Exit Sub with nothing changed. EliminarToolStripMenuItem_Click holds the same body, so a
        ' change here belongs in both.
        If num_ped_a_modificar = "" Then
            MsgBox("Seleccione Albarab a Eliminar")
        Else
            If MessageBox.Show("¿Esta seguro de que desea eliminar el albaran Nº " & num_ped_a_modificar & " de la serie " & serie_a_modificar & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then

                ' MySqlConnection.Open throws if the connection is already open, so dbCon is
                ' closed first. Closing an already closed connection has no effect.
                If Form1.dbCon Is Nothing = False Then
                    Form1.dbCon.Close()
                End If

                Try
                    ' If Open fails, the server message is shown and the handler leaves before any
                    ' DELETE runs.
                    Form1.dbCon.Open()
                Catch ex As MySqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

                Dim tSQL As String
                ' The lines are matched by codigo_albaran plus serie_albaran and are deleted
                ' before the header row. The header is removed only after its lines.
                tSQL = "DELETE FROM lineas_albaranes_de_clientes WHERE codigo_albaran= @numero and serie_albaran = @serie;"
                Dim cmd As New MySqlCommand()
                cmd.CommandText = tSQL
                ' Both statements use the same two values: the trimmed number and serie captured
                ' by the last grid click.
                cmd.Parameters.AddWithValue("@numero", num_ped_a_modificar)
                cmd.Parameters.AddWithValue("@serie", serie_a_modificar)
                cmd.CommandType = CommandType.Text
                cmd.Connection = Form1.dbCon
                cmd.ExecuteNonQuery()

                ' The header table keys the same note by numero_albaran, where the lines table
                ' uses codigo_albaran.
                tSQL = "DELETE FROM albaranes_de_Clientes WHERE numero_albaran = @numero and serie_albaran=@serie;"
                cmd = New MySqlCommand()
                cmd.CommandText = tSQL
                cmd.Parameters.AddWithValue("@numero", num_ped_a_modificar)
                cmd.Parameters.AddWithValue("@serie", serie_a_modificar)
                cmd.CommandType = CommandType.Text
                cmd.Connection = Form1.dbCon
                cmd.ExecuteNonQuery()

                MsgBox("Datos Borrados.")

                ' The grid is reloaded and num_ped_a_modificar is cleared. A second Modify or
                ' Delete then asks for a new selection instead of acting on the removed note. The
                ' other selection fields keep their old values, but they are only read once a
                ' number is present again.
                Form1.llenar_albaranes_de_clientes()
                num_ped_a_modificar = ""
                Form1.dbCon.Close()
            Else
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' This handler and the three that follow hold the same code. If the grid column layout
    ''' changes, all four must be changed together. They read serie from cell 0, number from cell 1
    ''' (as Pasar a Factura does), the shipped flag from cell 6 and the invoice flag from cell 7.
    ''' </summary>
    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick

        ' RowIndex is -1 when a column header is clicked, and there is no data row to read then.
        If e.RowIndex < 0 Then Exit Sub

        Dim num_pedido As Object = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        ' A row whose number cell reads as empty leaves the earlier selection in place.
        If num_pedido.ToString = "" Then
            Exit Sub
        End If

        ' Str puts a leading space before a non-negative number, so a serie of 2 becomes " 2" and
        ' Trim turns it into "2". The trimmed text is what the edit handlers pass to Int() and
        ' what the messages show.
        serie_a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
        serie_a_modificar = serie_a_modificar.Trim

        ' The cell value is an Object assigned to a String field, which relies on VB's implicit
        ' conversion.
        num_ped_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        num_ped_a_modificar = num_ped_a_modificar.Trim

        ' The flags are copied without trimming, so the edit guards block a note only when the
        ' cell reads exactly "Si".
        enviado_pedido = DataGrid4.Rows(e.RowIndex).Cells(6).Value
        factura_pedido = DataGrid4.Rows(e.RowIndex).Cells(7).Value
    End Sub

    Private Sub DataGrid4_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick

        ' Clicking a cell's content raises CellContentClick as well as CellClick, so the same row
        ' is stored twice with identical values.
        If e.RowIndex < 0 Then Exit Sub

        Dim num_pedido As Object = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        If num_pedido.ToString = "" Then
            Exit Sub
        End If
        serie_a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
        serie_a_modificar = serie_a_modificar.Trim

        num_ped_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        num_ped_a_modificar = num_ped_a_modificar.Trim

        enviado_pedido = DataGrid4.Rows(e.RowIndex).Cells(6).Value
        factura_pedido = DataGrid4.Rows(e.RowIndex).Cells(7).Value

    End Sub

    Private Sub DataGrid4_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick

        ' A double-click also raises the single-click events first, so this handler repeats the
        ' same assignments for the same row.
        If e.RowIndex < 0 Then Exit Sub

        Dim num_pedido As Object = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        If num_pedido.ToString = "" Then
            Exit Sub
        End If

        serie_a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
        serie_a_modificar = serie_a_modificar.Trim

        num_ped_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        num_ped_a_modificar = num_ped_a_modificar.Trim

        enviado_pedido = DataGrid4.Rows(e.RowIndex).Cells(6).Value
        factura_pedido = DataGrid4.Rows(e.RowIndex).Cells(7).Value

    End Sub

    Private Sub DataGrid4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub

        Dim num_pedido As Object = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        If num_pedido.ToString = "" Then
            Exit Sub
        End If

        serie_a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
        serie_a_modificar = serie_a_modificar.Trim

        num_ped_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        num_ped_a_modificar = num_ped_a_modificar.Trim

        enviado_pedido = DataGrid4.Rows(e.RowIndex).Cells(6).Value
        factura_pedido = DataGrid4.Rows(e.RowIndex).Cells(7).Value
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Hide keeps this form instance alive, so the stored selection is still there the next
        ' time the form is shown.
        Me.Hide()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Prepares alta_pedido_De_clientes the same way Button1_Click prepares the delivery-note
        ' dialog. It uses the order-side fill methods, and Form1.ultpedido_cliente supplies the
        ' next number.
        Form1.llenar_clientes_alta_pedido_de_cliente()

        alta_pedido_De_clientes.fechalistados1.Text = Format(Now.Date(), "yyyy-MM-dd")
        alta_pedido_De_clientes.fechalistados2.Text = Format(Now.Date(), "yyyy-MM-dd")
        Form1.llenar_formas_de_pago_Alta_pedido_cliente()

        ' cod_pedido is set before the line loader runs, because the loader receives this number
        ' as its key.
        alta_pedido_De_clientes.cod_pedido.Text = Form1.ultpedido_cliente()

        Form1.llenar_locales_Alta_pedido_cliente()
        Form1.llenar_divisAS_alta_pedido_cliente()
        Form1.llenar_lineas_pedido_de_clientes(alta_pedido_De_clientes.cod_pedido.Text, alta_pedido_De_clientes.serie.SelectedIndex)  'borra por refrescar el pedido

        alta_pedido_De_clientes.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the selected row with the combos and lines reloaded and both dates
    ''' reset to today. As in Button2_Click, notes already invoiced or shipped are refused.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The ElseIf chain gives the same order as the nested Ifs in Button2_Click: selection
        ' first, then invoice, then shipped.
        If num_ped_a_modificar = "" Then
            MsgBox("Seleccione Pedido a Modificar")
        ElseIf factura_pedido = "Si" Then
            MsgBox("El Albaran Nª " & num_ped_a_modificar & " serie " & serie_a_modificar & " tiene una Factura creada, no se puede modificar.")
        ElseIf enviado_pedido = "Si" Then
            MsgBox("El Albaran Nª " & num_ped_a_modificar & " serie " & serie_a_modificar & " fue enviado, no se puede modificar.")
        Else
            modificar_albaran_de_clientes.cod_pedido.Text = num_ped_a_modificar
            modificar_albaran_de_clientes.serie.SelectedIndex = Int(serie_a_modificar)

            Form1.llenar_clientes_mod_albaran_de_cliente()

            modificar_albaran_de_clientes.fechalistados1.Text = Format(Now.Date(), "yyyy-MM-dd")
            modificar_albaran_de_clientes.fechalistados2.Text = Format(Now.Date(), "yyyy-MM-dd")


            Form1.llenar_formas_de_pago_mod_albaran_cliente()

            Form1.llenar_locales_mod_albaran_cliente()
            Form1.llenar_divisAS_mod_albaran_cliente()
            ' The lines are loaded using the number and the combo index that were just set, so
            ' both must be assigned before this call.
            Form1.llenar_lineas_mod_albaran_de_Clientes(modificar_albaran_de_clientes.cod_pedido.Text, modificar_albaran_de_clientes.serie.SelectedIndex)
            modificar_albaran_de_clientes.Timer1.Enabled = True
            modificar_albaran_de_clientes.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same confirmation, connection handling and two-step DELETE as Button3_Click. See
    ''' that handler for why the lines go first.
    ''' </summary>
    Private Sub EliminarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarToolStripMenuItem.Click
        If num_ped_a_modificar = "" Then
            MsgBox("Seleccione Albarab a Eliminar")
        Else
            If MessageBox.Show("¿Esta seguro de que desea eliminar el albaran Nº " & num_ped_a_modificar & " de la serie " & serie_a_modificar & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then

                If Form1.dbCon Is Nothing = False Then
                    Form1.dbCon.Close()
                End If

                Try
                    ' A failed Open shows the server message and stops before either DELETE runs.
                    Form1.dbCon.Open()
                Catch ex As MySqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

                Dim tSQL As String
                tSQL = "DELETE FROM lineas_albaranes_de_clientes WHERE codigo_albaran= @numero and serie_albaran = @serie;"
                Dim cmd As New MySqlCommand()
                cmd.CommandText = tSQL
                cmd.Parameters.AddWithValue("@numero", num_ped_a_modificar)
                cmd.Parameters.AddWithValue("@serie", serie_a_modificar)
                cmd.CommandType = CommandType.Text
                cmd.Connection = Form1.dbCon
                cmd.ExecuteNonQuery()

                tSQL = "DELETE FROM albaranes_de_Clientes WHERE numero_albaran = @numero and serie_albaran=@serie;"
                cmd = New MySqlCommand()
                cmd.CommandText = tSQL
                cmd.Parameters.AddWithValue("@numero", num_ped_a_modificar)
                cmd.Parameters.AddWithValue("@serie", serie_a_modificar)
                cmd.CommandType = CommandType.Text
                cmd.Connection = Form1.dbCon
                cmd.ExecuteNonQuery()

                MsgBox("Datos Borrados.")

                ' After the reload, clearing the number forces a fresh row click before the next
                ' Modify or Delete.
                Form1.llenar_albaranes_de_clientes()
                num_ped_a_modificar = ""
                Form1.dbCon.Close()
            Else
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts each selected delivery note into a customer invoice. For a row not yet invoiced, it
    ''' reads the note header, inserts an invoice header in facturas_de_clientes, and copies every
    ''' note line into lineas_facturas_de_clientes under the same invoice number. Only then does it
    ''' set Factura='Si' on the note. PasarAFacturaToolStripMenuItem_Click holds the same body.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' cmd is reused across rows for the line SELECT and the Factura update. Its Parameters are
        ' cleared before each use so names from the previous statement do not pile up.
        Dim cmd As New MySqlCommand

        If MessageBox.Show("¿Esta seguro de que desea pasar a Factura los Albaranes seleccionados ?", "D-TPV - Tratamiento de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then

            ' A row counts as selected when any of its cells 0 to 8 is selected, so selecting a
            ' single cell picks the whole note. With only Item(3, 2) selected, row 2 is processed
            ' and every other row is skipped.
            For f = 0 To DataGrid4.RowCount - 1
                If DataGrid4.Item(1, f).Selected = True Or DataGrid4.Item(0, f).Selected = True Or
                       DataGrid4.Item(2, f).Selected = True Or DataGrid4.Item(3, f).Selected = True Or
                       DataGrid4.Item(4, f).Selected = True Or DataGrid4.Item(5, f).Selected = True Or
                       DataGrid4.Item(6, f).Selected = True Or DataGrid4.Item(7, f).Selected = True Or
                       DataGrid4.Item(8, f).Selected = True Then

                    Dim numalb As String
                    numalb = DataGrid4.Item(1, f).Value

                    Dim codigo_serie As String
                    codigo_serie = DataGrid4.Item(0, f).Value
                    ' Column 7 is the invoice flag. A note showing "Si" is reported and skipped,
                    ' and the loop moves on to the next row. The flag comes from the grid as it
                    ' was loaded, not from a fresh read.
                    If DataGrid4.Item(7, f).Value = "Si" Then
                        MsgBox("El Albaran Nª " & numalb & " serie " & codigo_serie & " ya tiene una Factura creado.")
                    Else
                        ' dbCon2 stays open for Reader2 until all of this note's work is done. A
                        ' MySQL connection cannot run another command while a reader is open on
                        ' it, which is why the header insert, line read and line inserts use
                        ' dbCon3, dbCon and dbCon4.
                        If Form1.dbCon2 Is Nothing = False Then
                            Form1.dbCon2.Close()
                        End If
                        Form1.dbCon2.Open()
                        Dim cmd2 As MySqlCommand
                        Dim Reader2 As IDataReader

                        cmd2 = New MySqlCommand()
                        cmd2.Connection = Form1.dbCon2
                        cmd2.CommandText = "SELECT * FROM `albaranes_de_clientes` WHERE (`numero_albaran`=@numero) and (serie_albaran = @serie);"
                        cmd2.Parameters.AddWithValue("@numero", numalb)
                        cmd2.Parameters.AddWithValue("@serie", codigo_serie)
                        cmd2.CommandType = CommandType.Text
                        Reader2 = cmd2.ExecuteReader

                        ' The SELECT matches both number and serie. Each header row it returns
                        ' gets its own invoice number and its own copy of the lines.
                        While Reader2.Read = True
                            'copia lineaspedido de cliente en lineasfactura

                            'copia pedido en factura

                            Dim cmd3 As New MySqlCommand()
                            If Form1.dbCon3 Is Nothing = False Then
                                Form1.dbCon3.Close()
                            End If
                            Form1.dbCon3.Open()


                            ' contador para numero factura
                            Dim Nfactura As String

                            ' The invoice number comes from Form1.ult_factura_cliente once per
                            ' header row. The same value is written to the invoice header and to
                            ' every copied line, which keeps them linked.
                            Nfactura = Form1.ult_factura_cliente()

                            Dim fechafacdesde As String
                            Dim fechafachasta As String


                            ' Both dates are turned into yyyy-MM-dd text. The note's fecha becomes
                            ' the invoice Fecha, and fecha_envio becomes fecha_Envio.
                            fechafacdesde = Format(Reader2.Item("fecha"), "yyyy-MM-dd")
                            fechafachasta = Format(Reader2.Item("fecha_envio"), "yyyy-MM-dd")

                            cmd3.CommandText = "INSERT INTO facturas_de_clientes (pedido,albaran,numero_factura,serie_factura,codigo_cliente,cliente,codigo_divisa,codigo_forma_de_pago,codigo_local,referencia_pedido,expedicion,observaciones,Ccondiciones,detalles_envio,portes,Fecha,fecha_Envio,Enviado,Importe) " &
                                                "values(@pedido,@albaran,@numero_factura,@serie_factura,@codigo_cliente,@cliente,@codigo_divisa,@codigo_forma_de_pago,@codigo_local,@referencia_pedido,@expedicion,@observaciones,@ccondiciones,@detalles_envio,@portes,@fecha,@fecha_envio,@enviado,@importe)"
                            ' Both pedido and albaran receive the delivery note number.
                            cmd3.Parameters.AddWithValue("@pedido", numalb)
                            cmd3.Parameters.AddWithValue("@albaran", numalb)
                            cmd3.Parameters.AddWithValue("@numero_factura", Nfactura)
                            ' Every other header field is copied from the note as it is. The "" &
                            ' prefix makes each value a String before it becomes a parameter.
                            cmd3.Parameters.AddWithValue("@serie_factura", "" & Reader2.Item("serie_albaran"))
                            cmd3.Parameters.AddWithValue("@codigo_cliente", "" & Reader2.Item("codigo_cliente"))
                            cmd3.Parameters.AddWithValue("@cliente", "" & Reader2.Item("cliente"))
                            cmd3.Parameters.AddWithValue("@codigo_divisa", "" & Reader2.Item("codigo_divisa"))
                            cmd3.Parameters.AddWithValue("@codigo_forma_de_pago", "" & Reader2.Item("codigo_forma_de_pago"))
                            cmd3.Parameters.AddWithValue("@codigo_local", "" & Reader2.Item("codigo_local"))
                            cmd3.Parameters.AddWithValue("@referencia_pedido", "" & Reader2.Item("referencia_pedido"))
                            cmd3.Parameters.AddWithValue("@expedicion", "" & Reader2.Item("expedicion"))
                            cmd3.Parameters.AddWithValue("@observaciones", "" & Reader2.Item("observaciones"))
                            cmd3.Parameters.AddWithValue("@ccondiciones", "" & Reader2.Item("ccondiciones"))
                            cmd3.Parameters.AddWithValue("@detalles_envio", "" & Reader2.Item("detalles_envio"))
                            cmd3.Parameters.AddWithValue("@portes", "" & Reader2.Item("portes"))
                            cmd3.Parameters.AddWithValue("@fecha", fechafacdesde)
                            cmd3.Parameters.AddWithValue("@fecha_envio", fechafachasta)
                            cmd3.Parameters.AddWithValue("@enviado", "" & Reader2.Item("enviado"))
                            cmd3.Parameters.AddWithValue("@importe", "" & Reader2.Item("importe"))

                            cmd3.CommandType = CommandType.Text
                            cmd3.Connection = Form1.dbCon3
                            cmd3.ExecuteNonQuery()
                            ' dbCon3 is closed right after the header insert, before the lines are
                            ' read.
                            Form1.dbCon3.Close()


                            If Form1.dbCon Is Nothing = False Then
                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()
                            Dim Reader As IDataReader

                            ' The lines are read on dbCon while Reader2 still holds dbCon2.
                            cmd.Connection = Form1.dbCon
                            cmd.CommandText = "SELECT * FROM `lineas_albaranes_de_clientes` WHERE (codigo_albaran =@numero) and (serie_albaran =@serie);"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@numero", numalb)
                            cmd.Parameters.AddWithValue("@serie", codigo_serie)
                            cmd.CommandType = CommandType.Text
                            Reader = cmd.ExecuteReader

                            ' For each line, dbCon4 is opened and closed around a single insert,
                            ' because dbCon is busy with Reader for the whole loop.
                            While Reader.Read = True
                                If Form1.dbCon4 Is Nothing = False Then
                                    Form1.dbCon4.Close()
                                End If
                                Form1.dbCon4.Open()
                                Dim cmd4 As New MySqlCommand
                                ' The albaran column gets the literal '0', while pedido carries
                                ' the note number and codigo_factura the new invoice number. The
                                ' remaining line fields are copied unchanged.
                                cmd4.CommandText = "INSERT INTO lineas_facturas_de_clientes (pedido,serie,albaran,codigo_factura,codigo_Articulo, referencia,descripcion_articulo,tipo_iva,cantidad,precio_compra_unidad,descuento_linea,total_linea,Articulo_Enviado,comentarios_Articulo) " &
                                                 "values(@pedido,@serie,'0',@codigo_factura,@codigo_articulo,@referencia,@descripcion_articulo,@tipo_iva,@cantidad,@precio_compra_unidad,@descuento_linea,@total_linea,@articulo_enviado,@comentarios_articulo)"
                                cmd4.Parameters.AddWithValue("@pedido", numalb)
                                cmd4.Parameters.AddWithValue("@serie", codigo_serie)
                                cmd4.Parameters.AddWithValue("@codigo_factura", Nfactura)
                                cmd4.Parameters.AddWithValue("@codigo_articulo", "" & Reader.Item("codigo_articulo"))
                                cmd4.Parameters.AddWithValue("@referencia", "" & Reader.Item("referencia"))
                                cmd4.Parameters.AddWithValue("@descripcion_articulo", "" & Reader.Item("descripcion_articulo"))
                                cmd4.Parameters.AddWithValue("@tipo_iva", "" & Reader.Item("tipo_iva"))
                                cmd4.Parameters.AddWithValue("@cantidad", "" & Reader.Item("cantidad"))
                                cmd4.Parameters.AddWithValue("@precio_compra_unidad", "" & Reader.Item("precio_compra_unidad"))
                                cmd4.Parameters.AddWithValue("@descuento_linea", "" & Reader.Item("descuento_linea"))
                                cmd4.Parameters.AddWithValue("@total_linea", "" & Reader.Item("total_linea"))
                                cmd4.Parameters.AddWithValue("@articulo_enviado", "" & Reader.Item("articulo_enviado"))
                                cmd4.Parameters.AddWithValue("@comentarios_articulo", "" & Reader.Item("comentarios_articulo"))

                                cmd4.CommandType = CommandType.Text
                                cmd4.Connection = Form1.dbCon4
                                cmd4.ExecuteNonQuery()
                                Form1.dbCon4.Close()

                            End While
                            ' Reader must be closed before dbCon runs another command. Otherwise
                            ' the Factura update below would fail on a connection that still has
                            ' an open reader.
                            Reader.Close()
                            Reader = Nothing
                            Form1.dbCon.Close()


                            If Form1.dbCon Is Nothing = False Then
                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()

                            ' The note is flagged as invoiced only after its invoice header and
                            ' all its lines have been inserted. An exception in those steps
                            ' therefore leaves the note unflagged.
                            cmd.CommandText = "update albaranes_de_clientes set Factura ='Si' Where (numero_albaran = @numero) and (serie_albaran =@serie)"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@numero", numalb)
                            cmd.Parameters.AddWithValue("@serie", codigo_serie)
                            cmd.CommandType = CommandType.Text
                            cmd.Connection = Form1.dbCon
                            cmd.ExecuteNonQuery()
                            Form1.dbCon.Close()


                        End While
                        ' Reader2 and dbCon2 are released only after every header row for this
                        ' note has been handled.
                        Reader2.Close()
                        Reader2 = Nothing
                        Form1.dbCon2.Close()

                    End If
                End If
            Next
            ' The grid reloads once, after every row is handled, so column 7 then shows the new
            ' Factura values.
            Form1.llenar_albaranes_de_clientes()
            MsgBox("Albaranes Actualizados.")
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Marks the selected rows as shipped with today's date. It updates albaranes_de_clientes and its
    ''' lines in lineas_albaranes_de_clientes, and skips rows whose grid column 6 reads "Si".
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' cmd is shared by both updates, and Parameters.Clear runs before each one.
        Dim cmd As New MySqlCommand

        Dim fecha_envio As String
        ' The date is taken once, so every note marked in this run gets the same fecha_envio.
        fecha_envio = (Format(Now.Date(), "yyyy-MM-dd"))

        If MessageBox.Show("¿Esta seguro de que desea marcar como enviados los pedidos seleccionados ?", "D-TPV - Tratamiento de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then

            For f = 0 To DataGrid4.RowCount - 1
                If DataGrid4.Item(1, f).Selected = True Or DataGrid4.Item(0, f).Selected = True Or
                       DataGrid4.Item(2, f).Selected = True Or DataGrid4.Item(3, f).Selected = True Or
                       DataGrid4.Item(4, f).Selected = True Or DataGrid4.Item(5, f).Selected = True Or
                       DataGrid4.Item(6, f).Selected = True Or DataGrid4.Item(7, f).Selected = True Or
                       DataGrid4.Item(8, f).Selected = True Then
                    ' dbCon is opened before the shipped check, so both branches below close it.
                    If Form1.dbCon Is Nothing = False Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim numped As String
                    numped = DataGrid4.Item(1, f).Value

                    Dim codigo_serie As String
                    codigo_serie = DataGrid4.Item(0, f).Value

                    ' Column 6 is the shipped flag. A row reading "Si" is reported and skipped,
                    ' and no update runs for it.
                    If DataGrid4.Item(6, f).Value = "Si" Then
                        MsgBox("El Pedido Nª " & numped & " serie " & codigo_serie & " ya figuraba como enviado.")
                        Form1.dbCon.Close()
                    Else

                        ' The header is updated first: fecha_envio and enviado are set on the note
                        ' matched by serie and number.
                        cmd.CommandText = "update albaranes_de_Clientes set fecha_envio=@fecha, enviado ='Si' where (serie_albaran = @serie) and (numero_albaran = @numero)"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@fecha", fecha_envio)
                        cmd.Parameters.AddWithValue("@serie", codigo_serie)
                        cmd.Parameters.AddWithValue("@numero", numped)
                        cmd.CommandType = CommandType.Text
                        cmd.Connection = Form1.dbCon
                        cmd.ExecuteNonQuery()
                        Form1.dbCon.Close()


                        If Form1.dbCon Is Nothing = False Then
                            Form1.dbCon.Close()
                        End If
                        Form1.dbCon.Open()
                        ' Every line of that note then gets Articulo_Enviado='Si'. The lines are
                        ' matched by codigo_albaran, the header by numero_albaran.
                        cmd.CommandText = "update lineas_albaranes_de_clientes set Articulo_Enviado ='Si' Where (codigo_albaran = @numero) and (serie_albaran =@serie)"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@numero", numped)
                        cmd.Parameters.AddWithValue("@serie", codigo_serie)
                        cmd.CommandType = CommandType.Text
                        cmd.Connection = Form1.dbCon
                        cmd.ExecuteNonQuery()
                        Form1.dbCon.Close()

                    End If
                End If
            Next
            ' Reloads the delivery notes list, which is the list these updates touch.
            Form1.llenar_albaranes_de_clientes()
            MsgBox("Pedidos Actualizados.")
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Holds the same code as Button10_Click, so any change to the invoice copy must be made in
    ''' both handlers.
    ''' </summary>
    Private Sub PasarAFacturaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasarAFacturaToolStripMenuItem.Click
        Dim cmd As New MySqlCommand

        If MessageBox.Show("¿Esta seguro de que desea pasar a Factura los Albaranes seleccionados ?", "D-TPV - Tratamiento de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then

            For f = 0 To DataGrid4.RowCount - 1
                ' As in Button10_Click, any selected cell from column 0 to 8 selects its whole
                ' row.
                If DataGrid4.Item(1, f).Selected = True Or DataGrid4.Item(0, f).Selected = True Or
                       DataGrid4.Item(2, f).Selected = True Or DataGrid4.Item(3, f).Selected = True Or
                       DataGrid4.Item(4, f).Selected = True Or DataGrid4.Item(5, f).Selected = True Or
                       DataGrid4.Item(6, f).Selected = True Or DataGrid4.Item(7, f).Selected = True Or
                       DataGrid4.Item(8, f).Selected = True Then

                    Dim numalb As String
                    numalb = DataGrid4.Item(1, f).Value

                    Dim codigo_serie As String
                    codigo_serie = DataGrid4.Item(0, f).Value
                    ' Notes already showing "Si" in the invoice column are reported and skipped,
                    ' which keeps a note from being invoiced twice in the same grid load.
                    If DataGrid4.Item(7, f).Value = "Si" Then
                        MsgBox("El Albaran Nª " & numalb & " serie " & codigo_serie & " ya tiene una Factura creado.")
                    Else
                        ' dbCon2 holds the header reader for this note, so the inserts below run
                        ' on separate connections.
                        If Form1.dbCon2 Is Nothing = False Then
                            Form1.dbCon2.Close()
                        End If
                        Form1.dbCon2.Open()
                        Dim cmd2 As MySqlCommand
                        Dim Reader2 As IDataReader

                        cmd2 = New MySqlCommand()
                        cmd2.Connection = Form1.dbCon2
                        cmd2.CommandText = "SELECT * FROM `albaranes_de_clientes` WHERE (`numero_albaran`=@numero) and (serie_albaran = @serie);"
                        cmd2.Parameters.AddWithValue("@numero", numalb)
                        cmd2.Parameters.AddWithValue("@serie", codigo_serie)
                        cmd2.CommandType = CommandType.Text
                        Reader2 = cmd2.ExecuteReader

                        While Reader2.Read = True
                            'copia lineaspedido de cliente en lineasfactura

                            'copia pedido en factura

                            Dim cmd3 As New MySqlCommand()
                            If Form1.dbCon3 Is Nothing = False Then
                                Form1.dbCon3.Close()
                            End If
                            Form1.dbCon3.Open()


                            ' contador para numero factura
                            Dim Nfactura As String

                            ' One invoice number per header row is shared by the invoice header
                            ' and all of its copied lines.
                            Nfactura = Form1.ult_factura_cliente()

                            Dim fechafacdesde As String
                            Dim fechafachasta As String


                            fechafacdesde = Format(Reader2.Item("fecha"), "yyyy-MM-dd")
                            fechafachasta = Format(Reader2.Item("fecha_envio"), "yyyy-MM-dd")

                            cmd3.CommandText = "INSERT INTO facturas_de_clientes (pedido,albaran,numero_factura,serie_factura,codigo_cliente,cliente,codigo_divisa,codigo_forma_de_pago,codigo_local,referencia_pedido,expedicion,observaciones,Ccondiciones,detalles_envio,portes,Fecha,fecha_Envio,Enviado,Importe) " &
                                                "values(@pedido,@albaran,@numero_factura,@serie_factura,@codigo_cliente,@cliente,@codigo_divisa,@codigo_forma_de_pago,@codigo_local,@referencia_pedido,@expedicion,@observaciones,@ccondiciones,@detalles_envio,@portes,@fecha,@fecha_envio,@enviado,@importe)"
                            cmd3.Parameters.AddWithValue("@pedido", numalb)
                            cmd3.Parameters.AddWithValue("@albaran", numalb)
                            cmd3.Parameters.AddWithValue("@numero_factura", Nfactura)
                            cmd3.Parameters.AddWithValue("@serie_factura", "" & Reader2.Item("serie_albaran"))
                            cmd3.Parameters.AddWithValue("@codigo_cliente", "" & Reader2.Item("codigo_cliente"))
                            cmd3.Parameters.AddWithValue("@cliente", "" & Reader2.Item("cliente"))
                            cmd3.Parameters.AddWithValue("@codigo_divisa", "" & Reader2.Item("codigo_divisa"))
                            cmd3.Parameters.AddWithValue("@codigo_forma_de_pago", "" & Reader2.Item("codigo_forma_de_pago"))
                            cmd3.Parameters.AddWithValue("@codigo_local", "" & Reader2.Item("codigo_local"))
                            cmd3.Parameters.AddWithValue("@referencia_pedido", "" & Reader2.Item("referencia_pedido"))
                            cmd3.Parameters.AddWithValue("@expedicion", "" & Reader2.Item("expedicion"))
                            cmd3.Parameters.AddWithValue("@observaciones", "" & Reader2.Item("observaciones"))
                            cmd3.Parameters.AddWithValue("@ccondiciones", "" & Reader2.Item("ccondiciones"))
                            cmd3.Parameters.AddWithValue("@detalles_envio", "" & Reader2.Item("detalles_envio"))
                            cmd3.Parameters.AddWithValue("@portes", "" & Reader2.Item("portes"))
                            cmd3.Parameters.AddWithValue("@fecha", fechafacdesde)
                            cmd3.Parameters.AddWithValue("@fecha_envio", fechafachasta)
                            cmd3.Parameters.AddWithValue("@enviado", "" & Reader2.Item("enviado"))
                            cmd3.Parameters.AddWithValue("@importe", "" & Reader2.Item("importe"))

                            cmd3.CommandType = CommandType.Text
                            cmd3.Connection = Form1.dbCon3
                            cmd3.ExecuteNonQuery()
                            Form1.dbCon3.Close()


                            If Form1.dbCon Is Nothing = False Then
                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()
                            Dim Reader As IDataReader

                            cmd.Connection = Form1.dbCon
                            cmd.CommandText = "SELECT * FROM `lineas_albaranes_de_clientes` WHERE (codigo_albaran =@numero) and (serie_albaran =@serie);"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@numero", numalb)
                            cmd.Parameters.AddWithValue("@serie", codigo_serie)
                            cmd.CommandType = CommandType.Text
                            Reader = cmd.ExecuteReader

                            While Reader.Read = True
                                If Form1.dbCon4 Is Nothing = False Then
                                    Form1.dbCon4.Close()
                                End If
                                Form1.dbCon4.Open()
                                Dim cmd4 As New MySqlCommand
                                ' Each note line becomes one invoice line under Nfactura, with
                                ' albaran set to '0' and pedido set to the note number.
                                cmd4.CommandText = "INSERT INTO lineas_facturas_de_clientes (pedido,serie,albaran,codigo_factura,codigo_Articulo, referencia,descripcion_articulo,tipo_iva,cantidad,precio_compra_unidad,descuento_linea,total_linea,Articulo_Enviado,comentarios_Articulo) " &
                                                 "values(@pedido,@serie,'0',@codigo_factura,@codigo_articulo,@referencia,@descripcion_articulo,@tipo_iva,@cantidad,@precio_compra_unidad,@descuento_linea,@total_linea,@articulo_enviado,@comentarios_articulo)"
                                cmd4.Parameters.AddWithValue("@pedido", numalb)
                                cmd4.Parameters.AddWithValue("@serie", codigo_serie)
                                cmd4.Parameters.AddWithValue("@codigo_factura", Nfactura)
                                cmd4.Parameters.AddWithValue("@codigo_articulo", "" & Reader.Item("codigo_articulo"))
                                cmd4.Parameters.AddWithValue("@referencia", "" & Reader.Item("referencia"))
                                cmd4.Parameters.AddWithValue("@descripcion_articulo", "" & Reader.Item("descripcion_articulo"))
                                cmd4.Parameters.AddWithValue("@tipo_iva", "" & Reader.Item("tipo_iva"))
                                cmd4.Parameters.AddWithValue("@cantidad", "" & Reader.Item("cantidad"))
                                cmd4.Parameters.AddWithValue("@precio_compra_unidad", "" & Reader.Item("precio_compra_unidad"))
                                cmd4.Parameters.AddWithValue("@descuento_linea", "" & Reader.Item("descuento_linea"))
                                cmd4.Parameters.AddWithValue("@total_linea", "" & Reader.Item("total_linea"))
                                cmd4.Parameters.AddWithValue("@articulo_enviado", "" & Reader.Item("articulo_enviado"))
                                cmd4.Parameters.AddWithValue("@comentarios_articulo", "" & Reader.Item("comentarios_articulo"))

                                cmd4.CommandType = CommandType.Text
                                cmd4.Connection = Form1.dbCon4
                                cmd4.ExecuteNonQuery()
                                Form1.dbCon4.Close()

                            End While
                            ' The line reader is closed before dbCon is reused for the Factura
                            ' update.
                            Reader.Close()
                            Reader = Nothing
                            Form1.dbCon.Close()


                            If Form1.dbCon Is Nothing = False Then
                                Form1.dbCon.Close()
                            End If
                            Form1.dbCon.Open()

                            ' The Factura flag is set last, after the invoice header and all lines
                            ' exist.
                            cmd.CommandText = "update albaranes_de_clientes set Factura ='Si' Where (numero_albaran = @numero) and (serie_albaran =@serie)"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@numero", numalb)
                            cmd.Parameters.AddWithValue("@serie", codigo_serie)
                            cmd.CommandType = CommandType.Text
                            cmd.Connection = Form1.dbCon
                            cmd.ExecuteNonQuery()
                            Form1.dbCon.Close()


                        End While
                        Reader2.Close()
                        Reader2 = Nothing
                        Form1.dbCon2.Close()

                    End If
                End If
            Next
            ' The grid reloads once, after all selected rows are processed, so the updated invoice
            ' flags are shown.
            Form1.llenar_albaranes_de_clientes()
            MsgBox("Albaranes Actualizados.")
        Else
            Exit Sub
        End If

    End Sub
End Class
