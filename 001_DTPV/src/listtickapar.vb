''' <summary>
''' Acts on the ticket chosen in DataGrid4, whose first column holds a ticket id. Clicking or
''' double-clicking a row copies that id into id_t, and both action buttons read it from there. The
''' same click handlers decide whether Button3 is enabled, using the settings and tpv.cama_encar.
''' Button1 reads the ticket's header from tickets_apar into tpv's fields, hands the id to tpv's
''' routines and hides the form. Button3 sets anulado to '1' in tickets_apar and tickets, voids the
''' invoice through Form1, clears id_t and calls tpv.showgrid2. Both buttons use Form1's shared
''' connections, closing and reopening them around their own work.
''' </summary>
Public Class listtickapar

    ''' <summary>
    ''' Hides rather than closes, so the form instance, the grid and the id left in id_t are still
    ''' there the next time the form is shown.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Copies the clicked row's ticket id into id_t and then sets Button3. A header click or a row
    ''' with an empty first cell leaves both id_t and Button3 as they were.
    ''' </summary>
    Private Sub DataGrid4_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        ' RowIndex is -1 for a click on a column header, which has no data row to read.
        If e.RowIndex < 0 Then
            Return
        End If
        Dim primer_car As String
        Dim Lg As Integer
        Dim celda_id = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        ' A DBNull cell gives an empty string from ToString, so a row with no id stops here before
        ' id_t is changed.
        If celda_id.ToString = "" Then Exit Sub
        Dim id_ticket = DataGrid4.Rows(e.RowIndex).Cells(0).Value


        ' Str reserves a leading space for the sign of a non-negative number, so 125 becomes "
        ' 125". The next steps strip that space.
        id_t.Text = Str(id_ticket)
        Lg = Len(id_t.Text)
        primer_car = Mid$(id_t.Text, 1, 1)



        If primer_car = " " Then
            ' Mid$ from position 2 with length Lg returns the rest of the string, so " 125" (Lg 4)
            ' becomes "125". A negative value such as "-5" has no leading space and is kept as it
            ' is.
            id_t.Text = Mid$(id_t.Text, 2, Lg)

        End If


        ' Eliminar is disabled only when solo_encargado_eliminar is "1" and the role label does
        ' not match the manager word for the language. The word is "Manager" for idioma "2" or "3" and
        ' "Encargado" otherwise. In every other case it is enabled.
        Select Case My.Settings.idioma
            Case "1"
                If tpv.cama_encar.Text = "Encargado" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
            Case "2", "3"
                If tpv.cama_encar.Text = "Manager" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
            Case Else
                If tpv.cama_encar.Text = "Encargado" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Does the same id handling as CellClick. It is the only handler in this form that enables
    ''' Button1, so reopening a ticket needs a click on a cell's content, not just anywhere in the
    ''' row.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If e.RowIndex < 0 Then
            Return
        End If
        Dim primer_car As String
        Dim Lg As Integer
        Dim celda_id = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If celda_id.ToString = "" Then Exit Sub
        Dim id_ticket = DataGrid4.Rows(e.RowIndex).Cells(0).Value


        id_t.Text = Str(id_ticket)
        Lg = Len(id_t.Text)
        primer_car = Mid$(id_t.Text, 1, 1)

        If primer_car = " " Then
            id_t.Text = Mid$(id_t.Text, 2, Lg)

        End If

        ' Button3_Click disables Button1 again after voiding a ticket, so Button1 comes back only
        ' after another content click here.
        Button1.Enabled = True

        ' Same rule as in CellClick.
        Select Case My.Settings.idioma
            Case "1"
                If tpv.cama_encar.Text = "Encargado" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else

                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
            ' Idiomas "2" and "3" are separate cases here, but each runs the same "Manager" check
            ' as the combined case in CellClick.
            Case "2"
                If tpv.cama_encar.Text = "Manager" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
            Case "3"
                If tpv.cama_encar.Text = "Manager" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
            Case Else
                If tpv.cama_encar.Text = "Encargado" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Repeats the CellClick steps for a double click on cell content. Unlike CellContentClick, it
    ''' leaves Button1 in whatever state it already had.
    ''' </summary>
    Private Sub DataGrid4_CellContentDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick
        If e.RowIndex < 0 Then
            Return
        End If
        Dim primer_car As String
        Dim Lg As Integer
        Dim celda_id = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If celda_id.ToString = "" Then Exit Sub
        Dim id_ticket = DataGrid4.Rows(e.RowIndex).Cells(0).Value


        id_t.Text = Str(id_ticket)
        Lg = Len(id_t.Text)
        primer_car = Mid$(id_t.Text, 1, 1)

        If primer_car = " " Then
            id_t.Text = Mid$(id_t.Text, 2, Lg)

        End If

        Select Case My.Settings.idioma
            Case "1"
                If tpv.cama_encar.Text = "Encargado" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else

                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
            Case "2"
                If tpv.cama_encar.Text = "Manager" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
            Case "3"
                If tpv.cama_encar.Text = "Manager" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If

            Case Else
                If tpv.cama_encar.Text = "Encargado" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Repeats the CellClick steps for a double click anywhere in a row. Button1 is not touched
    ''' here either.
    ''' </summary>
    Private Sub DataGrid4_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 Then
            Return
        End If
        Dim primer_car As String
        Dim Lg As Integer
        Dim celda_id = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If celda_id.ToString = "" Then Exit Sub
        Dim id_ticket = DataGrid4.Rows(e.RowIndex).Cells(0).Value


        id_t.Text = Str(id_ticket)
        Lg = Len(id_t.Text)
        primer_car = Mid$(id_t.Text, 1, 1)

        If primer_car = " " Then
            id_t.Text = Mid$(id_t.Text, 2, Lg)

        End If

        Select Case My.Settings.idioma
            Case "1"
                If tpv.cama_encar.Text = "Encargado" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else

                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
            Case "2"
                If tpv.cama_encar.Text = "Manager" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
            Case "3"
                If tpv.cama_encar.Text = "Manager" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If

            Case Else
                If tpv.cama_encar.Text = "Encargado" Then
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = True
                    Else
                        Button3.Enabled = True
                    End If
                Else
                    If My.Settings.solo_encargado_eliminar = "1" Then
                        Button3.Enabled = False
                    Else
                        Button3.Enabled = True
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Reopens the ticket in id_t. It copies the ticket's header fields from tickets_apar into tpv,
    ''' passes the id to tpv's transfer routines, refreshes tpv and hides this form.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        ' id_t is empty until a row click fills it, or after Button3 clears it.
        If id_t.Text = "" Then Exit Sub
        Dim recupero As Boolean = True

        ' Closing first means Open below always starts from a closed connection, whatever state an
        ' earlier caller left dbCon4 in.
        If Form1.dbCon4 IsNot Nothing Then
            Form1.dbCon4.Close()
        End If
        ' Only MySqlException is caught. Its message is shown and the handler ends before any tpv
        ' field is changed.
        Try
            Form1.dbCon4.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            recupero = False
        End Try
        If Not recupero Then Exit Sub


        Dim cmd4 As New MySql.Data.MySqlClient.MySqlCommand

        cmd4.Connection = Form1.dbCon4
        cmd4.CommandText = "SELECT * FROM tickets_apar WHERE `ticket`=@ticket;"
        ' The id is sent as a parameter value, so the text in id_t is never spliced into the SQL
        ' string.
        cmd4.Parameters.AddWithValue("@ticket", id_t.Text)
        cmd4.CommandType = CommandType.Text
        Dim lector4 As IDataReader = cmd4.ExecuteReader
        ' Each matching row writes the same tpv fields, so with several rows the last one wins.
        ' With no rows, tpv keeps its previous values, including Nticket.
        While lector4.Read
            tpv.Nticket.Text = id_t.Text
            tpv.comedor.Text = lector4("comedor")
            tpv.nmesa.Text = lector4("mesa")
            tpv.codcli.Text = lector4("cliente")
            tpv.Ncliente.Text = lector4("n_cliente")
        End While
        lector4.Close()
        lector4 = Nothing

        ' The reader is already closed, so dbCon4 can be released before tpv's routines run.
        Form1.dbCon4.Close()
        ' The client's name, surname and balances come back with it (the print reads ncli).
        If tpv.codcli.Text <> "0" And tpv.codcli.Text <> "" Then tpv.ntc.Text = tpv.codcli.Text

        tpv.pasar_lineas_aparcadas_A_temporales(id_t.Text)

        ' The scan records are passed only when controlar_stock is "1". With any other value, only
        ' the parked lines go to tpv.
        If My.Settings.controlar_stock = "1" Then
            tpv.pasar_scan__aparcado_a_temporales(id_t.Text)
        End If

        ' Called after both transfer calls. The form is then hidden, not closed, and id_t still
        ' holds the reopened id.
        tpv.actualizar_ticket()
        Me.Hide()

        ' dbCon and dbCon2 are also closed, although this handler never opens them. Calling Close
        ' on a connection that is already closed has no effect.
        Form1.dbCon.Close()

        Form1.dbCon2.Close()

    End Sub

    ''' <summary>
    ''' Voids the ticket in id_t in two tables that use different id columns: ticket in tickets_apar
    ''' and n_ticket in tickets. It then voids the linked invoice and calls tpv.showgrid2.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        ' Modificamos la Bd tickets_apar
        If Form1.dbCon IsNot Nothing Then
            ' Closed and reopened so both updates run on a freshly opened dbCon, whatever state it
            ' was left in.
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()

        Dim consulta3 As String
        consulta3 = "update tickets_apar set anulado = '1' WHERE ticket = @ticket;"
        Dim micomando3 As New MySql.Data.MySqlClient.MySqlCommand
        micomando3.CommandText = consulta3
        micomando3.Parameters.AddWithValue("@ticket", id_t.Text)
        micomando3.CommandType = CommandType.Text
        micomando3.Connection = Form1.dbCon
        ' The affected row count is not read, so an id with no match in tickets_apar changes
        ' nothing and the tickets update still runs.
        micomando3.ExecuteNonQuery()

        'hay que marcar el ticket con anulado = 1
        consulta3 = "update tickets set anulado = '1' WHERE n_ticket = @ticket;"
        ' A new command is built instead of reusing the first one, so @ticket is not added a
        ' second time to the same parameter collection.
        micomando3 = New MySql.Data.MySqlClient.MySqlCommand
        micomando3.CommandText = consulta3
        micomando3.Parameters.AddWithValue("@ticket", id_t.Text)
        micomando3.CommandType = CommandType.Text
        micomando3.Connection = Form1.dbCon
        micomando3.ExecuteNonQuery()

        Form1.dbCon.Close()

        'Actualizar el numero de facturas tambien
        Form1.anular_Factura(Form1.sacar_numero_Factura(id_t.Text))
        id_t.Text = ""
        ' With id_t empty and Button1 disabled, the voided id cannot be reopened until another row
        ' is chosen.
        Button1.Enabled = False


        ' Called last, once both tables and the invoice have been updated.
        tpv.showgrid2()

    End Sub

    Private Sub id_t_Click(sender As System.Object, e As System.EventArgs) Handles id_t.Click

    End Sub

    Private Sub listtickapar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
