' Refreshes the point-of-sale invoice and scan views from MySQL, and merges a repeated article
' into an existing ticket line. Three methods fill DataGridView1 of alta_facturas_A_clientes_tpv.
' One reads the per-ticket temporary line table and two read L_tickets by the ticket number in
' ultitick.id_t. Each then sums the amount column into total and splits it into base and VAT using
' the rate in the iva box. The temporary table names come from the Ntpv, Nsesion and Nticket
' boxes, so those must be filled before a call, and every method closes and reopens a shared Form1
' connection rather than keeping one open.
Imports MySql.Data.MySqlClient
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the invoice grid and totals from the current ticket's temporary line table. The Do
    ''' loop lets a failed Fill call reintento and start the pass over, and Exit Do ends the single
    ''' successful pass.
    ''' </summary>
    Sub actualizar_lineas_factura_nuevo()
        Dim cant_final As Integer
        Do
            ' The table name has the form temp_linea_<terminal>_<session>_<ticket>, taken from the
            ' form's text boxes. It is concatenated into the SQL, not passed as a parameter.
            Dim temp_linea As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text


            ' The shared connection is closed first because Open on an already open
            ' MySqlConnection throws. If Open throws anyway, Form1.Conexion is called instead.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch
                Form1.Conexion()
            End Try
            Dim cmd4 As New MySqlCommand
            cmd4.Connection = Form1.dbCon
            cmd4.CommandText = "SELECT ID,Articulo,cant,importe,grupo FROM " & temp_linea
            cmd4.CommandType = CommandType.Text
            cmd4.Connection = Form1.dbCon
            Dim dataAdapter4 As New MySqlDataAdapter(cmd4)
            Dim commandBuilder4 As New MySqlCommandBuilder(dataAdapter4)


            Dim ds4 As New DataSet()


            Try
                dataAdapter4.Fill(ds4)
            Catch
                reintento()
                ' Continue Do reruns the whole pass, including reopening the connection, after
                ' reintento returns.
                Continue Do
            End Try
            alta_facturas_A_clientes_tpv.DataGridView1.DataSource = ds4.Tables(0).DefaultView
            ' A width of 5 keeps the ID column bound but practically invisible.
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(0).Width = 5
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(1).Width = 355
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(2).Width = 132
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(3).Width = 145

            alta_facturas_A_clientes_tpv.imp_sdto.Text = "0,00"
            alta_facturas_A_clientes_tpv.total.Text = "0,00"
            ' This is the last row index. With no rows it is -1, the summing loop is skipped and
            ' total stays 0,00.
            cant_final = alta_facturas_A_clientes_tpv.DataGridView1.RowCount - 1



            For cont = 0 To cant_final
                ' Column 3 is the importe amount. Each value is added as a Double and written back
                ' as text, so total holds a running sum; with a comma decimal separator, 10,50 +
                ' 5,25 gives 15,75.
                alta_facturas_A_clientes_tpv.total.Text = CDbl(alta_facturas_A_clientes_tpv.total.Text) + CDbl(alta_facturas_A_clientes_tpv.DataGridView1.Item(3, cont).Value)
            Next
            If alta_facturas_A_clientes_tpv.total.Text = "" Then
                alta_facturas_A_clientes_tpv.total.Text = "0"
            End If
            ' poner_ceros_importes formats the sum as an amount before it is copied to imp_sdto
            ' and used in the VAT split below.
            alta_facturas_A_clientes_tpv.total.Text = Form1.poner_ceros_importes(alta_facturas_A_clientes_tpv.total.Text)
            alta_facturas_A_clientes_tpv.imp_sdto.Text = alta_facturas_A_clientes_tpv.total.Text

            Dim num_comp, num_iva As String
            ' A one-digit rate is padded so the multiplier string reads correctly: 7 becomes 07
            ' and then 1,07, and 21 gives 1,21. Without the pad, 7 would give 1,7.
            If Len(alta_facturas_A_clientes_tpv.iva.Text) = 1 Then
                num_iva = "0" & alta_facturas_A_clientes_tpv.iva.Text
            Else
                num_iva = alta_facturas_A_clientes_tpv.iva.Text
            End If
            num_comp = "1," & num_iva
            ' Dividing the text total by the text multiplier converts both to Double using the
            ' current culture, so the comma must be the decimal separator. For example, a total of
            ' 121,00 at a rate of 21 gives a base of 121 / 1,21 = 100,00.
            alta_facturas_A_clientes_tpv.base_i.Text = Math.Round(alta_facturas_A_clientes_tpv.total.Text / num_comp, 2)
            alta_facturas_A_clientes_tpv.base_i.Text = Form1.poner_ceros_importes(alta_facturas_A_clientes_tpv.base_i.Text)

            ' VAT is taken as the remainder after the rounded base, so base and VAT add back to
            ' the total; in the example, 121,00 - 100,00 = 21,00.
            alta_facturas_A_clientes_tpv.imp_iva.Text = Math.Round(alta_facturas_A_clientes_tpv.total.Text - alta_facturas_A_clientes_tpv.base_i.Text, 2)
            alta_facturas_A_clientes_tpv.imp_iva.Text = Form1.poner_ceros_importes(alta_facturas_A_clientes_tpv.imp_iva.Text)
            Form1.dbCon.Close()

            Exit Do
        Loop


    End Sub


    ''' <summary>
    ''' Fills the grid and computes the totals like actualizar_lineas_factura_nuevo, but the lines
    ''' come from L_tickets for the ticket number in ultitick.id_t. A failed Fill ends the method
    ''' instead of retrying, so the Do loop makes one pass.
    ''' </summary>
    Sub actualizar_lineas_factura_reimprimir()
        Dim cant_final As Integer
        Do
            Dim temp_linea As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text


            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch
                Form1.Conexion()
            End Try
            Dim cmd4 As New MySqlCommand
            cmd4.Connection = Form1.dbCon
            cmd4.CommandText = "SELECT ID,Desc_art,num_art,total_importe,grupo FROM L_tickets where n_ticket = @n_ticket"
            ' The ticket number is bound as a parameter, unlike the temporary table names used
            ' elsewhere in this class.
            cmd4.Parameters.AddWithValue("@n_ticket", ultitick.id_t.Text)
            cmd4.CommandType = CommandType.Text
            cmd4.Connection = Form1.dbCon
            Dim dataAdapter4 As New MySqlDataAdapter(cmd4)
            Dim commandBuilder4 As New MySqlCommandBuilder(dataAdapter4)


            Dim ds4 As New DataSet()


            Try
                dataAdapter4.Fill(ds4)
            Catch ex As Exception
                MsgBox(ex.ToString)
                ' A failure shows the exception and then leaves the sub.
                Form1.dbCon.Close()
                Exit Sub
            End Try
            alta_facturas_A_clientes_tpv.DataGridView1.DataSource = ds4.Tables(0).DefaultView
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(0).Width = 5
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(1).Width = 355
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(2).Width = 132
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(3).Width = 145


            alta_facturas_A_clientes_tpv.imp_sdto.Text = "0,00"
            alta_facturas_A_clientes_tpv.total.Text = "0,00"
            cant_final = alta_facturas_A_clientes_tpv.DataGridView1.RowCount - 1

            For cont = 0 To cant_final
                ' Column 3 here is total_importe, the fourth selected column, so the sum reads the
                ' same position as with the temporary table.
                alta_facturas_A_clientes_tpv.total.Text = CDbl(alta_facturas_A_clientes_tpv.total.Text) + CDbl(alta_facturas_A_clientes_tpv.DataGridView1.Item(3, cont).Value)
            Next

            If alta_facturas_A_clientes_tpv.total.Text = "" Then
                alta_facturas_A_clientes_tpv.total.Text = "0"
            End If
            alta_facturas_A_clientes_tpv.total.Text = Form1.poner_ceros_importes(alta_facturas_A_clientes_tpv.total.Text)

            alta_facturas_A_clientes_tpv.imp_sdto.Text = alta_facturas_A_clientes_tpv.total.Text

            Dim num_comp, num_iva As String
            If Len(alta_facturas_A_clientes_tpv.iva.Text) = 1 Then
                num_iva = "0" & alta_facturas_A_clientes_tpv.iva.Text
            Else
                num_iva = alta_facturas_A_clientes_tpv.iva.Text
            End If
            num_comp = "1," & num_iva
            alta_facturas_A_clientes_tpv.base_i.Text = Math.Round(alta_facturas_A_clientes_tpv.total.Text / num_comp, 2)
            alta_facturas_A_clientes_tpv.base_i.Text = Form1.poner_ceros_importes(alta_facturas_A_clientes_tpv.base_i.Text)
            alta_facturas_A_clientes_tpv.imp_iva.Text = Math.Round(alta_facturas_A_clientes_tpv.total.Text - alta_facturas_A_clientes_tpv.base_i.Text, 2)
            alta_facturas_A_clientes_tpv.imp_iva.Text = Form1.poner_ceros_importes(alta_facturas_A_clientes_tpv.imp_iva.Text)
            Form1.dbCon.Close()
            Exit Do
        Loop

    End Sub

    ''' <summary>
    ''' Runs the same query and calculations as actualizar_lineas_factura_reimprimir: it reads
    ''' L_tickets by ultitick.id_t and stops on a failed Fill.
    ''' </summary>
    Sub actualizar_lineas_factura_reimprimir_nuevo()
        Dim cant_final As Integer
        Do
            Dim temp_linea As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text

            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch
                Form1.Conexion()
            End Try
            Dim cmd4 As New MySqlCommand
            cmd4.Connection = Form1.dbCon
            cmd4.CommandText = "SELECT ID,Desc_art,num_art,total_importe,grupo FROM L_tickets where n_ticket = @n_ticket"
            cmd4.Parameters.AddWithValue("@n_ticket", ultitick.id_t.Text)
            cmd4.CommandType = CommandType.Text
            cmd4.Connection = Form1.dbCon
            Dim dataAdapter4 As New MySqlDataAdapter(cmd4)
            Dim commandBuilder4 As New MySqlCommandBuilder(dataAdapter4)


            Dim ds4 As New DataSet()


            Try
                dataAdapter4.Fill(ds4)
            Catch ex As Exception
                MsgBox(ex.ToString)
                Form1.dbCon.Close()
                Exit Sub
            End Try
            alta_facturas_A_clientes_tpv.DataGridView1.DataSource = ds4.Tables(0).DefaultView
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(0).Width = 5
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(1).Width = 355
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(2).Width = 132
            alta_facturas_A_clientes_tpv.DataGridView1.Columns(3).Width = 145


            alta_facturas_A_clientes_tpv.imp_sdto.Text = "0,00"
            alta_facturas_A_clientes_tpv.total.Text = "0,00"
            cant_final = alta_facturas_A_clientes_tpv.DataGridView1.RowCount - 1

            For cont = 0 To cant_final
                alta_facturas_A_clientes_tpv.total.Text = CDbl(alta_facturas_A_clientes_tpv.total.Text) + CDbl(alta_facturas_A_clientes_tpv.DataGridView1.Item(3, cont).Value)
            Next

            If alta_facturas_A_clientes_tpv.total.Text = "" Then
                alta_facturas_A_clientes_tpv.total.Text = "0"
            End If
            alta_facturas_A_clientes_tpv.total.Text = Form1.poner_ceros_importes(alta_facturas_A_clientes_tpv.total.Text)

            alta_facturas_A_clientes_tpv.imp_sdto.Text = alta_facturas_A_clientes_tpv.total.Text

            Dim num_comp, num_iva As String
            If Len(alta_facturas_A_clientes_tpv.iva.Text) = 1 Then
                num_iva = "0" & alta_facturas_A_clientes_tpv.iva.Text
            Else
                num_iva = alta_facturas_A_clientes_tpv.iva.Text
            End If
            num_comp = "1," & num_iva
            ' With a two-digit rate such as 10 the multiplier is 1,10, so a total of 55,00 gives a
            ' base of 50,00 and VAT of 5,00.
            alta_facturas_A_clientes_tpv.base_i.Text = Math.Round(alta_facturas_A_clientes_tpv.total.Text / num_comp, 2)
            alta_facturas_A_clientes_tpv.base_i.Text = Form1.poner_ceros_importes(alta_facturas_A_clientes_tpv.base_i.Text)
            alta_facturas_A_clientes_tpv.imp_iva.Text = Math.Round(alta_facturas_A_clientes_tpv.total.Text - alta_facturas_A_clientes_tpv.base_i.Text, 2)
            alta_facturas_A_clientes_tpv.imp_iva.Text = Form1.poner_ceros_importes(alta_facturas_A_clientes_tpv.imp_iva.Text)
            Form1.dbCon.Close()
            Exit Do
        Loop

    End Sub


    ''' <summary>
    ''' Loads the codes and quantities scanned for the current ticket into this form's
    ''' DataGridView2. Any exception, such as a failed reconnection or a missing scan table, is
    ''' swallowed by the outer Catch, and the grid keeps its previous contents.
    ''' </summary>
    Sub actualizar_escan()
        Dim cant_final As Integer
        Dim temp_scan As String
        Try
            ' The scan table name follows the same terminal_session_ticket pattern as the line
            ' table.
            temp_scan = "temp_scan_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text


            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch
                Form1.Conexion()
            End Try
            Dim cmd4 As New MySqlCommand
            cmd4.Connection = Form1.dbCon
            cmd4.CommandText = "SELECT cod,cant FROM " & temp_scan
            cmd4.CommandType = CommandType.Text
            cmd4.Connection = Form1.dbCon
            Dim dataAdapter4 As New MySqlDataAdapter(cmd4)
            Dim commandBuilder4 As New MySqlCommandBuilder(dataAdapter4)
            Dim ds4 As New DataSet()
            dataAdapter4.Fill(ds4)

            Me.DataGridView2.DataSource = ds4.Tables(0).DefaultView

            cant_final = (Me.DataGridView2.RowCount) - 1

            Form1.dbCon.Close()



        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Checks whether the article code is already on an ordinary line of the current ticket. If it
    ''' is, the new quantity and amount are added to that line instead of creating a new one. The
    ''' outcome is left in existia_art_en_lineas for the caller.
    ''' </summary>
    Sub existe_cod_art_en_lineas(ByVal cod_art As String, art As String, cant_Art As String, imp_art As String)
        existia_art_en_lineas = False
        Dim cant_act As String = ""
        Dim longitud_importe As Integer
        Dim imp_act As String = ""
        Dim imp_temp As String = ""
        Dim cant_temp As String = ""
        Dim id_temp As String = ""
        ' Target of the retry GoTo below. Jumping here rebuilds the command and repeats the
        ' connection choice; the local accumulators are still empty because no row was read.
        existe_cod_art_en_lineas:

        Dim temp_linea As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
        Dim cmd As New MySqlCommand
        Dim reader As System.Data.IDataReader
        Try
            ' dbCon6 is used only when the main server is not named localhost in any of the three
            ' casings checked, op_line is 1 and server2 is filled in. TextBox4 turns light cyan
            ' when dbCon6 is used and white when dbCon is used.
            If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                If Not Form1.dbCon6 Is Nothing Then
                    Form1.dbCon6.Close()
                End If
                Form1.dbCon6.Open()
                cmd.Connection = Form1.dbCon6
                TextBox4.BackColor = Color.LightCyan
            Else
                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                Form1.dbCon.Open()
                cmd.Connection = Form1.dbCon
                TextBox4.BackColor = Color.White
            End If
        Catch
            ' If opening fails, Conexion is called and the query below is still attempted; a
            ' failure there goes through reintento and the GoTo.
            Form1.Conexion()
        End Try
        ' Lines whose articulo starts with (#) are excluded, so such lines are never merged into.
        cmd.CommandText = "SELECT * FROM `" & temp_linea & "` WHERE `cod_articulo`=@cod_articulo and articulo not like '(#)%';"
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@cod_articulo", cod_art)
        Try
            reader = cmd.ExecuteReader()
        Catch
            reintento()
            GoTo existe_cod_art_en_lineas
        End Try

        ' If more than one line matches, the values from the last row read are kept. With no match
        ' cant_temp stays empty, which is the test for a new article below.
        While reader.Read()
            cant_temp = reader("cant")
            imp_temp = reader("importe")
            id_temp = reader("id")
        End While
        reader.Close()
        reader = Nothing

        If cant_temp <> "" Then
            If Not Form1.dbCon2 Is Nothing Then
                Form1.dbCon2.Close()
            End If
            ' The update runs on dbCon2, separate from whichever of dbCon6 or dbCon was used for
            ' the read.
            Form1.dbCon2.Open()
            ' The rounded Double is stored as text, so it may lack trailing decimals, as in 12,5
            ' or 12.
            imp_act = Math.Round(CDbl(imp_temp) + CDbl(imp_art), 2)
            Dim cant_comas, x As Integer
            Dim pos, elem As String
            longitud_importe = Len(imp_act)
            Dim ultim_coma As Boolean
            ' Counts the comma and every non-space character after it, which is one plus the
            ' number of decimals: 12,5 gives 2, 12,55 gives 3 and 12 gives 0.
            For x = 1 To longitud_importe
                elem = Mid(imp_act, x, 1)
                If elem = "," Or ultim_coma Then
                    If elem <> "" And elem <> " " Then
                        cant_comas = cant_comas + 1
                        ultim_coma = True
                        pos = pos + elem
                    End If
                End If
            Next
            ' Pads the amount to two decimals: 12,5 becomes 12,50 and 12 becomes 12,00, while a
            ' count of 3 leaves 12,55 unchanged.
            If cant_comas = 2 Then
                imp_act = imp_act & "0"
            ElseIf cant_comas = 1 Then
                imp_act = imp_act & "00"
            ElseIf cant_comas = 0 Then
                imp_act = imp_act & ",00"
            End If
            ' An empty quantity counts as one unit, so a line with 2 units becomes 3.
            If cant_Art = "" Then
                cant_Art = "1"
            End If

            cant_act = Math.Round(CDbl(cant_temp) + CDbl(cant_Art), 2)

            Dim cmd2 As New MySqlCommand

            ' Only the matched line is updated, selected by its ID. The table name is
            ' concatenated, while the values are passed as parameters.
            cmd2.CommandText = "update " & temp_linea & " set cant= @cant, importe = @importe Where ID = @id"
            cmd2.Parameters.AddWithValue("@cant", cant_act)
            cmd2.Parameters.AddWithValue("@importe", imp_act)
            cmd2.Parameters.AddWithValue("@id", id_temp)
            cmd2.CommandType = CommandType.Text
            cmd2.Connection = Form1.dbCon2
            cmd2.ExecuteNonQuery()
            Form1.dbCon2.Close()
            ' actualizar_ticket runs after the update has executed and dbCon2 is closed, so the
            ' line already holds the new quantity and amount.
            actualizar_ticket()
            existia_art_en_lineas = True
            If My.Settings.usar_display = "1" Then
                ' When usar_display is 1, the customer display receives the article, the merged
                ' quantity and amount, and total.Text as it stands after actualizar_ticket.
                Form1.escribir_lineas(art, cant_act, imp_act, total.Text)
            End If
        Else
            existia_art_en_lineas = False
        End If
        ' The same condition as at the start decides which connection to close, so the two must be
        ' kept in step.
        If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
            Form1.dbCon6.Close()
        Else
            Form1.dbCon.Close()
        End If
    End Sub
End Class
