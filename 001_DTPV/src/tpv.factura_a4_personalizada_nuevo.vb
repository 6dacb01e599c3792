' Draws one page of an A4 customer invoice each time the print system raises the page event. It
' reads invoice data from the alta_facturas_A_clientes_tpv form, company and ticket fields on this
' form, Form1, and layout settings. Header items are drawn at coordinates and in fonts taken from
' settings, with labels in Spanish, French or English chosen by the idioma setting. Item rows come
' from the grupo table, group by group, and each group's rows are read from either a per-ticket
' temp table or L_tickets, depending on the form's tipo. When the rows overflow, the fields
' grupo_sigue and lineas_sigue record where to resume, and HasMorePages requests another call,
' which redraws the header, skips the finished groups and rows, and carries on. The discount, tax
' and total footer is drawn only on the call that finishes the rows.
Partial Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Page handler for the A4 customer invoice. Item rows past y 1020 go on to further pages,
    ''' and the footer prints on the last. It takes its values from the open
    ''' alta_facturas_A_clientes_tpv form, from this form's controls, from Form1 and from
    ''' My.Settings, so all of those must be filled before printing starts.
    ''' Coordinates are in the printer's default unit of hundredths of an inch, so the rule from x
    ''' 10 to 760 spans 7.5 inches.
    ''' </summary>
    Private Sub prt_PrintFactura_A4_per_nuevo(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Running height that starts at the top margin and grows by each drawn header item's font
        ' height plus line. The header items themselves are drawn at the x and y taken from
        ' settings, not at this value.
        Dim altura As Single = e.MarginBounds.Top

        Dim maximo_left As Integer
        Dim LMargin As Single

        ' line is never assigned in this method, so each altura += line adds 0.
        Dim line As Single
        ' Y of the next item row in the body and, on the last page, of the next footer line. It is
        ' set from LMargin1 once per group.
        Dim line1 As Integer

        ' Y of the next group caption. A group's rows start 25 below it, and the next caption goes
        ' 20 below that group's subtotal.
        Dim LMargin1 As Integer

        Dim fact As String

        Dim total As Double

        ' Scratch state for padding the line amount text to two decimals; the _uni set below does
        ' the same for the unit price.
        Dim escribe_num As Integer
        Dim imprimir_num As String
        Dim trozo_num As Integer
        Dim estado_dec_num As Boolean
        Dim numero_num As String
        Dim decimal_num As String
        Dim total_num As Integer
        Dim concepto_imp_num As String

        Dim escribe_uni As Integer
        Dim imprimir_uni As String
        Dim trozo_uni As Integer
        Dim estado_dec_uni As Boolean
        Dim decimal_uni As String
        Dim total_uni As Integer

        ' X of the unit price, picked from the length of its text. It is not reset between rows,
        ' so a length outside 4 to 8 keeps the previous row's value, or 0 on the first row drawn.
        Dim num_art As Integer
        Dim NC_num As String

        Dim correcto As Boolean

        LMargin = e.MarginBounds.Left

        ' fuente, which is set to this 8 point font below, draws every body row and footer line.
        ' The 5 point fuente3 draws only the version line.
        Dim fuente2 As New Font("Arial", 8, FontStyle.Regular)
        Dim fuente3 As New Font("Arial", 5, FontStyle.Regular)

        Dim fuente As Drawing.Font

        fuente = fuente2

        ' Reading My.Forms gives the default instance of the invoice form and creates one if none
        ' exists, so every value read through f comes from whatever that instance currently shows.
        Dim f As alta_facturas_A_clientes_tpv = My.Forms.alta_facturas_A_clientes_tpv

        ' Invoice number for the header: series and number joined by a slash, so series A and
        ' number 125 give A/125.
        fact = f.serie_f.Text + "/" + f.n_fact.Text

        ' Each header item has its own font, built from a name and size pair in settings. All of
        ' these fonts are handed to liberar_recursos_ticket at the end.
        Dim fuente_empre As New Drawing.Font(My.Settings.t_fuen_empre, My.Settings.tama_fuen_empre)
        Dim fuente_cif_empre As New Drawing.Font(My.Settings.t_fuen_cif_empre, My.Settings.tama_fuen_cif_empre)
        Dim fuente_telefono_empre As New Drawing.Font(My.Settings.t_fuen_telefono_empre, My.Settings.tama_fuen_telefono_empre)
        Dim fuente_direcc_empre As New Drawing.Font(My.Settings.t_fuen_direcc_empre, My.Settings.tama_fuen_direcc_empre)
        Dim fuente_nom_cli As New Drawing.Font(My.Settings.t_fuen_nom_cli, My.Settings.tama_fuen_nom_cli)
        Dim fuente_cif_cli As New Drawing.Font(My.Settings.t_fuen_cif_clie, My.Settings.tama_fuen_cif_clie)
        Dim fuente_telefono_cli As New Drawing.Font(My.Settings.t_fuen_telefono_cli, My.Settings.tama_fuen_telefono_cli)
        Dim fuente_direcc_cli As New Drawing.Font(My.Settings.t_fuen_direcc_cli, My.Settings.tama_fuen_direcc_cli)
        Dim fuente_fecha_hora As New Drawing.Font(My.Settings.t_fuen_fecha_hora, My.Settings.tama_fuen_fecha_hora)
        Dim fuente_n_fact As New Drawing.Font(My.Settings.t_fuen_n_fact, My.Settings.tama_fuen_n_fact)
        Dim fuente_loc As New Drawing.Font(My.Settings.t_fuen_loc, My.Settings.tama_fuen_loc)
        Dim fuente_mesa As New Drawing.Font(My.Settings.t_fuen_mesa, My.Settings.tama_fuen_mesa)
        Dim fuente_n_comen As New Drawing.Font(My.Settings.t_fuen_n_comen, My.Settings.tama_fuen_n_comen)


        ' Each header item is drawn only when its visi_ setting is True. Its x is the setting
        ' truncated by Int and then scaled by 1.4, while its y is used as is, so empre_x 100.7
        ' gives x 140 and empre_y 40 stays 40.
        If My.Settings.visi_empre = True Then
            e.Graphics.DrawString(nempresa.Text, fuente_empre, Brushes.Black, Int(My.Settings.empre_x) * 1.4, My.Settings.empre_y)
            altura += fuente_empre.GetHeight(e.Graphics)
            altura += line
        End If


        If My.Settings.visi_cif_empre = True Then
            e.Graphics.DrawString(nif.Text, fuente_cif_empre, Brushes.Black, Int(My.Settings.cif_empre_x) * 1.4, My.Settings.cif_empre_y)
            altura += fuente_cif_empre.GetHeight(e.Graphics)
            altura += line
        End If


        If My.Settings.visi_telefono_empre = True Then
            e.Graphics.DrawString(telefono.Text, fuente_telefono_empre, Brushes.Black, Int(My.Settings.telefono_empre_x) * 1.4, My.Settings.telefono_empre_y)
            altura += fuente_telefono_empre.GetHeight(e.Graphics)
            altura += line
        End If



        If My.Settings.visi_direcc_empre = True Then
            e.Graphics.DrawString(direccion.Text, fuente_direcc_empre, Brushes.Black, Int(My.Settings.direcc_empre_x) * 1.4, My.Settings.direcc_empre_y)
            altura += fuente_direcc_empre.GetHeight(e.Graphics)
            altura += line
        End If

        ' Client data is drawn only when a client is chosen. ncli holds the language's word for no
        ' client (Ninguno, Aucun or None), and any idioma other than 2 or 3 follows the Spanish
        ' case.
        Select Case My.Settings.idioma
            Case "1"

                If ncli.Text = "Ninguno" Then

                Else

                    If My.Settings.visi_nom_cli = True Then
                        ' Name and surname are joined with one space.
                        e.Graphics.DrawString(f.N_CLI.Text + " " + f.APE_CLI.Text, fuente_nom_cli, Brushes.Black, Int(My.Settings.nombre_cli_x) * 1.4, My.Settings.Nombre_cli_y)
                        altura += fuente_nom_cli.GetHeight(e.Graphics)
                        altura += line
                    End If


                    If My.Settings.visi_cif_clie = True Then
                        e.Graphics.DrawString(f.DNI_CLI.Text, fuente_cif_cli, Brushes.Black, Int(My.Settings.cif_clie_x) * 1.4, My.Settings.cif_clie_y)
                        altura += fuente_cif_cli.GetHeight(e.Graphics)
                        altura += line
                    End If


                    If My.Settings.visi_telefono_cli = True Then
                        e.Graphics.DrawString(f.tel_cli.Text, fuente_telefono_cli, Brushes.Black, Int(My.Settings.telefono_cli_x) * 1.4, My.Settings.telefono_cli_y)
                        altura += fuente_telefono_cli.GetHeight(e.Graphics)
                        altura += line
                    End If

                    If My.Settings.visi_direcc_cli = True Then
                        e.Graphics.DrawString(f.DIRECC_CLI.Text, fuente_direcc_cli, Brushes.Black, Int(My.Settings.direcc_cli_x) * 1.4, My.Settings.direcc_cli_y)
                        altura += fuente_direcc_cli.GetHeight(e.Graphics)
                        altura += line
                    End If

                End If

            Case "2" 'fr


                ' French word for no client; the four client items are the same as in the other
                ' cases.
                If ncli.Text = "Aucun" Then

                Else
                    If My.Settings.visi_nom_cli = True Then
                        e.Graphics.DrawString(f.N_CLI.Text + " " + f.APE_CLI.Text, fuente_nom_cli, Brushes.Black, Int(My.Settings.nombre_cli_x) * 1.4, My.Settings.Nombre_cli_y)
                        altura += fuente_nom_cli.GetHeight(e.Graphics)
                        altura += line
                    End If


                    If My.Settings.visi_cif_clie = True Then
                        e.Graphics.DrawString(f.DNI_CLI.Text, fuente_cif_cli, Brushes.Black, Int(My.Settings.cif_clie_x) * 1.4, My.Settings.cif_clie_y)
                        altura += fuente_cif_cli.GetHeight(e.Graphics)
                        altura += line
                    End If


                    If My.Settings.visi_telefono_cli = True Then
                        e.Graphics.DrawString(f.tel_cli.Text, fuente_telefono_cli, Brushes.Black, Int(My.Settings.telefono_cli_x) * 1.4, My.Settings.telefono_cli_y)
                        altura += fuente_telefono_cli.GetHeight(e.Graphics)
                        altura += line
                    End If


                    If My.Settings.visi_direcc_cli = True Then
                        e.Graphics.DrawString(f.DIRECC_CLI.Text, fuente_direcc_cli, Brushes.Black, Int(My.Settings.direcc_cli_x) * 1.4, My.Settings.direcc_cli_y)
                        altura += fuente_direcc_cli.GetHeight(e.Graphics)
                        altura += line
                    End If
                End If


            Case "3" 'angl

                If ncli.Text = "None" Then

                Else

                    If My.Settings.visi_nom_cli = True Then
                        e.Graphics.DrawString(f.N_CLI.Text + " " + f.APE_CLI.Text, fuente_nom_cli, Brushes.Black, Int(My.Settings.nombre_cli_x) * 1.4, My.Settings.Nombre_cli_y)
                        altura += fuente_nom_cli.GetHeight(e.Graphics)
                        altura += line
                    End If


                    If My.Settings.visi_cif_clie = True Then
                        e.Graphics.DrawString(f.DNI_CLI.Text, fuente_cif_cli, Brushes.Black, Int(My.Settings.cif_clie_x) * 1.4, My.Settings.cif_clie_y)
                        altura += fuente_cif_cli.GetHeight(e.Graphics)
                        altura += line
                    End If


                    If My.Settings.visi_telefono_cli = True Then
                        e.Graphics.DrawString(f.tel_cli.Text, fuente_telefono_cli, Brushes.Black, Int(My.Settings.telefono_cli_x) * 1.4, My.Settings.telefono_cli_y)
                        altura += fuente_telefono_cli.GetHeight(e.Graphics)
                        altura += line
                    End If


                    If My.Settings.visi_direcc_cli = True Then
                        e.Graphics.DrawString(f.DIRECC_CLI.Text, fuente_direcc_cli, Brushes.Black, Int(My.Settings.direcc_cli_x) * 1.4, My.Settings.direcc_cli_y)
                        altura += fuente_direcc_cli.GetHeight(e.Graphics)
                        altura += line
                    End If

                End If

            Case Else

                If ncli.Text = "Ninguno" Then

                Else

                    If My.Settings.visi_nom_cli = True Then
                        e.Graphics.DrawString(f.N_CLI.Text + " " + f.APE_CLI.Text, fuente_nom_cli, Brushes.Black, Int(My.Settings.nombre_cli_x) * 1.4, My.Settings.Nombre_cli_y)
                        altura += fuente_nom_cli.GetHeight(e.Graphics)
                        altura += line
                    End If


                    If My.Settings.visi_cif_clie = True Then
                        e.Graphics.DrawString(f.DNI_CLI.Text, fuente_cif_cli, Brushes.Black, Int(My.Settings.cif_clie_x) * 1.4, My.Settings.cif_clie_y)
                        altura += fuente_cif_cli.GetHeight(e.Graphics)
                        altura += line
                    End If


                    If My.Settings.visi_telefono_cli = True Then
                        e.Graphics.DrawString(f.tel_cli.Text, fuente_telefono_cli, Brushes.Black, Int(My.Settings.telefono_cli_x) * 1.4, My.Settings.telefono_cli_y)
                        altura += fuente_telefono_cli.GetHeight(e.Graphics)
                        altura += line
                    End If

                    If My.Settings.visi_direcc_cli = True Then
                        e.Graphics.DrawString(f.DIRECC_CLI.Text, fuente_direcc_cli, Brushes.Black, Int(My.Settings.direcc_cli_x) * 1.4, My.Settings.direcc_cli_y)
                        altura += fuente_direcc_cli.GetHeight(e.Graphics)
                        altura += line
                    End If

                End If

        End Select

        If My.Settings.visi_fecha_hora = True Then
            ' The current date and time come from Now.ToString, so their format follows the
            ' machine's culture. Unlike the other items, the y also passes through Int.
            e.Graphics.DrawString(Now.ToString, fuente_fecha_hora, Brushes.Black, Int(My.Settings.fecha_hora_x) * 1.4, Int(My.Settings.fecha_hora_y))
            altura += fuente_fecha_hora.GetHeight(e.Graphics)
            altura += line
        End If

        ' The invoice number, premises, room and diner labels switch language; the data after each
        ' label is the same in every case.
        Select Case My.Settings.idioma
            Case "1"

                If My.Settings.visi_n_fact = True Then
                    e.Graphics.DrawString("Factura Nº:" + fact, fuente_n_fact, Brushes.Black, Int(My.Settings.n_fact_x) * 1.4, My.Settings.n_fact_y)
                    altura += fuente_n_fact.GetHeight(e.Graphics)
                    altura += line
                End If

                If My.Settings.visi_loc = True Then
                    ' Premises name from Form1 and terminal number from this form's Ntpv.
                    e.Graphics.DrawString(Form1.Nlocal.Text + " - Tpv Nº " + Ntpv.Text, fuente_loc, Brushes.Black, Int(My.Settings.loc_x) * 1.4, My.Settings.loc_y)
                    altura += fuente_loc.GetHeight(e.Graphics)
                    altura += line
                End If

                If My.Settings.visi_mesa = True Then
                    ' Dining room and table joined with a slash.
                    e.Graphics.DrawString("sala: " + f.comedor.Text + "/" + f.mesa.Text, fuente_mesa, Brushes.Black, Int(My.Settings.mesa_x) * 1.4, My.Settings.mesa_y)
                    altura += fuente_mesa.GetHeight(e.Graphics)
                    altura += line
                End If

                If My.Settings.visi_n_comen = True Then
                    e.Graphics.DrawString("Nº Comensales: " + f.n_comen.Text, fuente_n_comen, Brushes.Black, Int(My.Settings.n_comen_x) * 1.4, My.Settings.n_comen_y)
                    altura += fuente_n_comen.GetHeight(e.Graphics)
                    altura += line
                End If

            Case "2" 'fr

                If My.Settings.visi_n_fact = True Then
                    e.Graphics.DrawString("N ° de facture:" + fact, fuente_n_fact, Brushes.Black, Int(My.Settings.n_fact_x) * 1.4, My.Settings.n_fact_y)
                    altura += fuente_n_fact.GetHeight(e.Graphics)
                    altura += line
                End If

                If My.Settings.visi_loc = True Then
                    e.Graphics.DrawString(Form1.Nlocal.Text + " - POS: " + Ntpv.Text, fuente_loc, Brushes.Black, Int(My.Settings.loc_x) * 1.4, My.Settings.loc_y)
                    altura += fuente_loc.GetHeight(e.Graphics)
                    altura += line
                End If

                If My.Settings.visi_mesa = True Then
                    e.Graphics.DrawString("Salle à manger: " + f.comedor.Text + "/" + f.mesa.Text, fuente_mesa, Brushes.Black, Int(My.Settings.mesa_x) * 1.4, My.Settings.mesa_y)
                    altura += fuente_mesa.GetHeight(e.Graphics)
                    altura += line
                End If

                If My.Settings.visi_n_comen = True Then
                    e.Graphics.DrawString("Nombre de dîners: " + f.n_comen.Text, fuente_n_comen, Brushes.Black, Int(My.Settings.n_comen_x) * 1.4, My.Settings.n_comen_y)
                    altura += fuente_n_comen.GetHeight(e.Graphics)
                    altura += line
                End If


            Case "3" 'angl

                If My.Settings.visi_n_fact = True Then
                    e.Graphics.DrawString("Invoice Number:" + fact, fuente_n_fact, Brushes.Black, Int(My.Settings.n_fact_x) * 1.4, My.Settings.n_fact_y)
                    altura += fuente_n_fact.GetHeight(e.Graphics)
                    altura += line
                End If


                If My.Settings.visi_loc = True Then
                    e.Graphics.DrawString(Form1.Nlocal.Text + "- POS No." + Ntpv.Text, fuente_loc, Brushes.Black, Int(My.Settings.loc_x) * 1.4, My.Settings.loc_y)
                    altura += fuente_loc.GetHeight(e.Graphics)
                    altura += line
                End If

                If My.Settings.visi_mesa = True Then
                    e.Graphics.DrawString("room:" + f.comedor.Text + "/" + f.mesa.Text, fuente_mesa, Brushes.Black, Int(My.Settings.mesa_x) * 1.4, My.Settings.mesa_y)
                    altura += fuente_mesa.GetHeight(e.Graphics)
                    altura += line
                End If


                If My.Settings.visi_n_comen = True Then
                    e.Graphics.DrawString("No. diners:" + f.n_comen.Text, fuente_n_comen, Brushes.Black, Int(My.Settings.n_comen_x) * 1.4, My.Settings.n_comen_y)
                    altura += fuente_n_comen.GetHeight(e.Graphics)
                    altura += line
                End If


            Case Else


                If My.Settings.visi_n_fact = True Then
                    e.Graphics.DrawString("Factura Nº:" + fact, fuente_n_fact, Brushes.Black, Int(My.Settings.n_fact_x) * 1.4, My.Settings.n_fact_y)
                    altura += fuente_n_fact.GetHeight(e.Graphics)
                    altura += line
                End If

                If My.Settings.visi_loc = True Then
                    e.Graphics.DrawString(Form1.Nlocal.Text + " - Tpv Nº " + Ntpv.Text, fuente_loc, Brushes.Black, Int(My.Settings.loc_x) * 1.4, My.Settings.loc_y)
                    altura += fuente_loc.GetHeight(e.Graphics)
                    altura += line
                End If

                If My.Settings.visi_mesa = True Then
                    e.Graphics.DrawString("sala: " + f.comedor.Text + "/" + f.mesa.Text, fuente_mesa, Brushes.Black, Int(My.Settings.mesa_x) * 1.4, My.Settings.mesa_y)
                    altura += fuente_mesa.GetHeight(e.Graphics)
                    altura += line
                End If

                If My.Settings.visi_n_comen = True Then
                    e.Graphics.DrawString("Nº Comensales: " + f.n_comen.Text, fuente_n_comen, Brushes.Black, Int(My.Settings.n_comen_x) * 1.4, My.Settings.n_comen_y)
                    altura += fuente_n_comen.GetHeight(e.Graphics)
                    altura += line
                End If


        End Select

        ' Bold 9 point font for the grand total line.
        Dim fuente_sub As New Font("Arial", 9, FontStyle.Bold)

        ' Tiny font for the dot drawn at the very end of the last page.
        Dim fuente_peque As New Font("Arial", 5, FontStyle.Regular)

        ' Starting body positions: the first caption is drawn at 155, its rule at 175 and its
        ' first row at 180.
        line1 = 195

        LMargin1 = 155

        Dim fecha As String

        Dim sql As String

        Dim tabla As String

        Dim DbCommand As MySql.Data.MySqlClient.MySqlCommand
        Dim DbCommand0 As MySql.Data.MySqlClient.MySqlCommand
        Dim Lectura As IDataReader

        ' The main connection is closed if it exists and then opened again, so the group query
        ' starts on a freshly opened connection. If Open throws, Form1.Conexion() is called in its
        ' place.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try

        Try

        Catch ex As MySql.Data.MySqlClient.MySqlException
            MsgBox(ex.Message)
            Form1.insertar_notificacion(" Error " + ex.Message)
            Form1.gestion_de_error(ex.Message)
            correcto = False
        End Try

        ' The groups come back in whatever order the server returns them, since the query has no
        ' ORDER BY. Resuming counts groups by position, so each page call relies on getting that
        ' same order.
        sql = "grupo"


        DbCommand = New MySql.Data.MySqlClient.MySqlCommand
        DbCommand0 = New MySql.Data.MySqlClient.MySqlCommand
        DbCommand.Connection = Form1.dbCon
        DbCommand.CommandText = "SELECT * FROM " & sql & ";"
        DbCommand.CommandType = CommandType.Text

        ' Lectura stays open on dbCon for the whole group loop. A MySQL connection allows only one
        ' open reader at a time, so each group's rows are read on dbCon2.
        Lectura = DbCommand.ExecuteReader()

        ' Both counters restart at 0 on every page call. n_grupo numbers groups from 1 in read
        ' order, and n_linea numbers rows from 1 within the current group; both are compared with
        ' grupo_sigue and lineas_sigue saved by the previous call.
        Dim n_grupo, n_linea As Integer
        Do While Lectura.Read
            ' A long invoice goes on on the next page: the groups printed on earlier pages are
            ' passed over, and a group whose caption and first line no longer fit starts the next.
            n_grupo += 1 : n_linea = 0
            ' Groups numbered below grupo_sigue were finished on earlier pages and are skipped.
            ' The group numbered grupo_sigue is printed again from its caption.
            If n_grupo < grupo_sigue Then Continue Do
            ' With LMargin1 at 990, the group is held back with lineas_sigue 0, so the next page
            ' prints it from its first row. With a caption at 980, the caption still goes on this
            ' page, and its first row, at 1005, just passes the row check.
            If LMargin1 > 980 Then grupo_sigue = n_grupo : lineas_sigue = 0 : e.HasMorePages = True : Exit Do

            Select Case My.Settings.idioma
                Case "1"

                    altura += line
                    ' Caption row: the group name at x 10 and column headings at 540, 600 and 660,
                    ' then a rule 20 lower from x 10 to 760. The English case reads a column named
                    ' description; the others read descripcion.
                    e.Graphics.DrawString(Lectura("descripcion"), fuente, Brushes.Black, 10, LMargin1)
                    e.Graphics.DrawString("Cant", fuente, Brushes.Black, 540, LMargin1)
                    e.Graphics.DrawString("Unidad", fuente, Brushes.Black, 600, LMargin1)
                    e.Graphics.DrawString("Importe", fuente, Brushes.Black, 660, LMargin1)
                    LMargin1 += 20
                    e.Graphics.DrawLine(Pens.Black, 10, LMargin1, 760, LMargin1)

                Case "2" 'fr

                    altura += line
                    e.Graphics.DrawString(Lectura("descripcion"), fuente, Brushes.Black, 10, LMargin1)
                    e.Graphics.DrawString("Quantité", fuente, Brushes.Black, 540, LMargin1)
                    e.Graphics.DrawString("Unité", fuente, Brushes.Black, 600, LMargin1)
                    e.Graphics.DrawString("Montant", fuente, Brushes.Black, 660, LMargin1)
                    LMargin1 += 20
                    e.Graphics.DrawLine(Pens.Black, 10, LMargin1, 760, LMargin1)

                Case "3" 'angl

                    altura += line
                    e.Graphics.DrawString(Lectura("description"), fuente, Brushes.Black, 10, LMargin1)
                    e.Graphics.DrawString("Qty", fuente, Brushes.Black, 540, LMargin1)
                    e.Graphics.DrawString("Unity", fuente, Brushes.Black, 600, LMargin1)
                    e.Graphics.DrawString("Amount", fuente, Brushes.Black, 660, LMargin1)
                    LMargin1 += 20
                    e.Graphics.DrawLine(Pens.Black, 10, LMargin1, 760, LMargin1)

                Case Else

                    altura += line
                    e.Graphics.DrawString(Lectura("descripcion"), fuente, Brushes.Black, 10, LMargin1)
                    e.Graphics.DrawString("Cant", fuente, Brushes.Black, 540, LMargin1)
                    e.Graphics.DrawString("Unidad", fuente, Brushes.Black, 600, LMargin1)
                    e.Graphics.DrawString("Importe", fuente, Brushes.Black, 660, LMargin1)
                    LMargin1 += 20
                    e.Graphics.DrawLine(Pens.Black, 10, LMargin1, 760, LMargin1)

            End Select

            ' Rows start 5 below the rule.
            line1 = LMargin1 + 5

            fecha = Format(Now.Date, "yyyy/MM/dd")

            Select Case Form1.conn.Text

                Case "1"
                    tabla = "l_tickets_Apar"

                Case "2"

                    tabla = "l_tickets_apar"

            End Select

            Dim table_lineas As String

            ' Name of the line table for tipo N, built from the terminal, session and ticket
            ' numbers; terminal 2, session 15 and ticket 340 give temp_linea_2_15_340.
            table_lineas = "temp_linea_" + Ntpv.Text + "_" + Nsesion.Text + "_" + Nticket.Text


            Dim DbCommand1 As New MySql.Data.MySqlClient.MySqlCommand

            ' dbCon2 is closed and reopened for each group, and closed again once that group's
            ' rows are read.
            If Not Form1.dbCon2 Is Nothing Then
                Form1.dbCon2.Close()
            End If
            Form1.dbCon2.Open()

            DbCommand1.Connection = Form1.dbCon2


            ' tipo N reads the per-ticket temp table, with columns articulo, cant and importe.
            ' tipo R reads L_tickets, with desc_Art, num_art and total_importe. Both filter by the
            ' current group's id.
            Select Case alta_facturas_A_clientes_tpv.tipo.Text

                Case "N"

                    ' The table name is part of the SQL text; the group id from the current grupo
                    ' row is the only parameter.
                    DbCommand1.CommandText = "SELECT * FROM " + table_lineas + " where grupo = @grupo;"
                    DbCommand1.Parameters.AddWithValue("@grupo", Lectura("id"))


                Case "R"

                    ' For tipo R, the ticket id from ultitick.id_t is passed as a parameter
                    ' together with the group id.
                    DbCommand1.CommandText = "SELECT ID,Desc_art,num_art,total_importe FROM L_tickets where (n_ticket = @n_ticket) and (grupo = @grupo);"
                    DbCommand1.Parameters.AddWithValue("@n_ticket", ultitick.id_t.Text)
                    DbCommand1.Parameters.AddWithValue("@grupo", Lectura("id"))

            End Select
            DbCommand1.CommandType = CommandType.Text
            Dim LecturaLinea1 As IDataReader


            LecturaLinea1 = DbCommand1.ExecuteReader()

            Do While LecturaLinea1.Read
                ' The lines of this group printed on the page before count in its subtotal only.
                n_linea += 1
                ' If the previous page stopped in group 4 with lineas_sigue 30, rows 1 to 30 of
                ' group 4 are only added to total here. Its subtotal on this page therefore still
                ' covers all of its rows.
                If n_grupo = grupo_sigue And n_linea <= lineas_sigue Then total += Math.Round(CDbl(LecturaLinea1(If(alta_facturas_A_clientes_tpv.tipo.Text = "N", "importe", "total_importe"))), 2) : Continue Do
                ' Rows are 15 apart, so a row that starts at 1005 ends by 1020, just above the
                ' footer. The row that did not fit is not counted in lineas_sigue, so the next
                ' page prints it first: breaking at row 31 saves 30.
                If line1 > 1005 Then grupo_sigue = n_grupo : lineas_sigue = n_linea - 1 : e.HasMorePages = True : Exit Do

                Select Case alta_facturas_A_clientes_tpv.tipo.Text

                    Case "N"

                        ' A row with an empty quantity is drawn with an arrow prefix and gets no
                        ' unit price. Both forms of the name are cut to 60 characters by Mid.
                        If LecturaLinea1("CANT") = "" Then

                            e.Graphics.DrawString(Mid("-> " & LecturaLinea1("articulo"), 1, 60), fuente, Brushes.Black, 10, line1)
                        Else

                            e.Graphics.DrawString(Mid(LecturaLinea1("articulo"), 1, 60), fuente, Brushes.Black, 10, line1)

                        End If

                        ' Quantity text as stored, at x 550.
                        e.Graphics.DrawString(LecturaLinea1("cant"), fuente, Brushes.Black, 550, line1)

                        maximo_left = 660

                        concepto_imp_num = LecturaLinea1("importe") 'De aqui en adelante se calculan los espacios entre la "," y los extremos de la caja donde aparecerá el importe
                        ' The group's running total adds each amount rounded to 2 decimals, before
                        ' the text is padded.
                        total += Math.Round(CDbl(concepto_imp_num), 2)

                        escribe_num = 0
                        imprimir_num = ""
                        total_num = 0
                        trozo_num = 0
                        estado_dec_num = False
                        decimal_num = ""
                        ' The scan below walks the first total_num characters of the amount text
                        ' with Mid, which returns an empty string past the end.
                        total_num = Len(Int(concepto_imp_num))

                        For escribe_num = 1 To total_num

                            imprimir_num = Mid(concepto_imp_num, escribe_num, 1)

                            ' trozo_num counts the comma and each non-blank character after it
                            ' that the scan reaches; blank and past-the-end characters are not
                            ' counted.
                            If imprimir_num = "," Or estado_dec_num = True Then

                                If Not imprimir_num = "" And Not imprimir_num = " " Then
                                    trozo_num += 1
                                    estado_dec_num = True
                                    decimal_num = decimal_num + imprimir_num
                                Else

                                End If

                            Else

                            End If

                        Next

                        ' The text is padded to two decimals from that count, and only a comma is
                        ' recognised as the decimal mark. A count of 2 (comma and one digit)
                        ' appends 0, so 12,5 becomes 12,50; 1 appends 00; 0, with no comma seen,
                        ' appends ,00, so 12 becomes 12,00. A count of 3 or more leaves the text
                        ' unchanged.
                        If trozo_num = 2 Then
                            concepto_imp_num = concepto_imp_num + "0"
                        End If
                        If trozo_num = 1 Then
                            concepto_imp_num = concepto_imp_num + "00"
                        End If
                        If trozo_num = 0 Then
                            concepto_imp_num = concepto_imp_num + ",00"
                        End If

                        NC_num = LecturaLinea1("cant")
                        If Not NC_num = "" Then
                            ' Unit price is the amount divided by the quantity, rounded to 2
                            ' decimals and kept as text, then padded by the same rule; 7,50 over
                            ' quantity 3 gives 2,5, padded to 2,50.
                            numero_num = Math.Round(CDbl(concepto_imp_num) / CDbl(LecturaLinea1("cant")), 2)
                            escribe_uni = 0
                            imprimir_uni = ""
                            total_uni = 0
                            trozo_uni = 0
                            estado_dec_uni = False
                            decimal_uni = ""
                            total_uni = Len(Int(numero_num))

                            For escribe_uni = 1 To total_uni

                                imprimir_uni = Mid(numero_num, escribe_uni, 1)

                                If imprimir_uni = "," Or estado_dec_uni = True Then

                                    If Not imprimir_uni = "" And Not imprimir_uni = " " Then
                                        trozo_uni += 1
                                        estado_dec_uni = True
                                        decimal_uni = decimal_uni + imprimir_uni
                                    Else

                                    End If

                                Else

                                End If

                            Next

                            If trozo_uni = 2 Then
                                numero_num = numero_num + "0"
                            End If
                            If trozo_uni = 1 Then
                                numero_num = numero_num + "00"
                            End If
                            If trozo_uni = 0 Then
                                numero_num = numero_num + ",00"
                            End If

                            ' Right alignment by text length: each longer string starts further
                            ' left so that its end stays near the same x, so 2,50 (4 characters)
                            ' goes at 613 and 12,50 (5 characters) at 607.
                            Select Case Len(numero_num)

                                Case 4
                                    num_art = 613

                                Case 5
                                    num_art = 607

                                Case 6
                                    num_art = 600

                                Case 7
                                    num_art = 595

                                Case 8
                                    num_art = 590

                            End Select

                            ' Unit price drawn on the row's own y.
                            e.Graphics.DrawString(numero_num, fuente, Brushes.Black, num_art, line1)
                        Else

                        End If

                        ' Same alignment for the amount column, from 4 characters at 673 down to 8
                        ' at 650, so 12,50 goes at 667. Any other length keeps the 660 set above.
                        Select Case Len(concepto_imp_num)

                            Case 4
                                maximo_left = 673

                            Case 5
                                maximo_left = 667

                            Case 6
                                maximo_left = 660

                            Case 7
                                maximo_left = 655

                            Case 8
                                maximo_left = 650

                        End Select

                        e.Graphics.DrawString(concepto_imp_num, fuente, Brushes.Black, maximo_left, line1)

                        ' Advance one row.
                        line1 += 15

                    Case "R"

                        ' Same layout as tipo N, built from the L_tickets columns. Here the unit
                        ' price is worked out before the amount text is padded, which gives the
                        ' same result, since CDbl reads 12,5 and 12,50 as the same number.
                        If LecturaLinea1("Num_art") = "" Then

                            e.Graphics.DrawString(Mid("-> " & LecturaLinea1("desc_Art"), 1, 60), fuente, Brushes.Black, 10, line1)
                        Else

                            e.Graphics.DrawString(Mid(LecturaLinea1("desc_Art"), 1, 60), fuente, Brushes.Black, 10, line1)

                        End If

                        e.Graphics.DrawString(LecturaLinea1("Num_art"), fuente, Brushes.Black, 550, line1)

                        maximo_left = 660

                        concepto_imp_num = LecturaLinea1("total_importe") 'De aqui en adelante se calculan los espacios entre la "," y los extremos de la caja donde aparecerá el importe
                        total += Math.Round(CDbl(concepto_imp_num), 2)

                        escribe_num = 0
                        imprimir_num = ""
                        total_num = 0
                        trozo_num = 0
                        estado_dec_num = False
                        decimal_num = ""
                        total_num = Len(Int(concepto_imp_num))

                        NC_num = LecturaLinea1("num_art")
                        If Not NC_num = "" Then
                            numero_num = Math.Round(CDbl(concepto_imp_num) / CDbl(LecturaLinea1("num_art")), 2)

                            escribe_uni = 0
                            imprimir_uni = ""
                            total_uni = 0
                            trozo_uni = 0
                            estado_dec_uni = False
                            decimal_uni = ""
                            total_uni = Len(Int(numero_num))

                            For escribe_uni = 1 To total_uni

                                imprimir_uni = Mid(numero_num, escribe_uni, 1)

                                If imprimir_uni = "," Or estado_dec_uni = True Then

                                    If Not imprimir_uni = "" And Not imprimir_uni = " " Then
                                        trozo_uni += 1
                                        estado_dec_uni = True
                                        decimal_uni = decimal_uni + imprimir_uni
                                    Else

                                    End If

                                Else

                                End If

                            Next

                            If trozo_uni = 2 Then
                                numero_num = numero_num + "0"
                            End If
                            If trozo_uni = 1 Then
                                numero_num = numero_num + "00"
                            End If
                            If trozo_uni = 0 Then
                                numero_num = numero_num + ",00"
                            End If

                            Select Case Len(numero_num)

                                Case 4
                                    num_art = 613

                                Case 5
                                    num_art = 607

                                Case 6
                                    num_art = 600

                                Case 7
                                    num_art = 595

                                Case 8
                                    num_art = 590

                            End Select

                            e.Graphics.DrawString(numero_num, fuente, Brushes.Black, num_art, line1)
                        Else

                        End If
                        ' Amount padding, by the same rule as for tipo N.
                        For escribe_num = 1 To total_num

                            imprimir_num = Mid(concepto_imp_num, escribe_num, 1)

                            If imprimir_num = "," Or estado_dec_num = True Then

                                If Not imprimir_num = "" And Not imprimir_num = " " Then
                                    trozo_num += 1
                                    estado_dec_num = True
                                    decimal_num = decimal_num + imprimir_num
                                Else

                                End If

                            Else

                            End If

                        Next

                        If trozo_num = 2 Then
                            concepto_imp_num = concepto_imp_num + "0"
                        End If
                        If trozo_num = 1 Then
                            concepto_imp_num = concepto_imp_num + "00"
                        End If
                        If trozo_num = 0 Then
                            concepto_imp_num = concepto_imp_num + ",00"
                        End If

                        Select Case Len(concepto_imp_num)

                            Case 4
                                maximo_left = 673

                            Case 5
                                maximo_left = 667

                            Case 6
                                maximo_left = 660

                            Case 7
                                maximo_left = 655

                            Case 8
                                maximo_left = 650

                        End Select

                        e.Graphics.DrawString(concepto_imp_num, fuente, Brushes.Black, maximo_left, line1)

                        line1 += 15
                End Select


            Loop


            ' Reader and dbCon2 are closed after each group. If the page filled during this group,
            ' the group loop ends with no subtotal, so the subtotal appears on the page where the
            ' group's last row is drawn.
            LecturaLinea1.Close()
            Form1.dbCon2.Close()
            LecturaLinea1 = Nothing
            If e.HasMorePages Then Exit Do

            Dim linea As String = total
            Dim x As Integer = 0
            Dim imprimir As String = ""
            Dim total1 As Integer = 0
            Dim trozo As Integer = 0
            Dim estado_dec As Boolean = False
            Dim decimal1 As String = ""

            ' Group total as text, scanned and padded to two decimals by the same rule as the
            ' rows.
            total1 = Len(Int(linea))

            For x = 1 To total1

                imprimir = Mid(linea, x, 1)

                If imprimir = "," Or estado_dec = True Then

                    If Not imprimir = "" And Not imprimir = " " Then
                        trozo += 1
                        estado_dec = True
                        decimal1 = decimal1 + imprimir
                    Else

                    End If

                Else

                End If

            Next

            If trozo = 2 Then
                linea = linea + "0"
            End If
            If trozo = 1 Then
                linea = linea + "00"
            End If
            If trozo = 0 Then
                linea = linea + ",00"
            End If

            ' Subtotal at x 60, just below the last row, with the group name from descripcion and
            ' the currency symbol from Form1.
            e.Graphics.DrawString("Sub Total " & Lectura("descripcion") & " = " & linea & " " & Form1.simbolo_moneda.Text, fuente, Brushes.Black, 60, line1)
            ' total is reset for the next group, whose caption goes 20 below this subtotal.
            total = 0
            LMargin1 = line1 + 20


        Loop

        ' The group reader and main connection are closed on every page before the footer
        ' decision.
        Lectura.Close()
        Form1.dbCon.Close()
        ' The footer goes on the last page only, at y 1035, below the last item row.
        If e.HasMorePages Then GoTo fin_pagina

        ' Footer lines start at a fixed height, whatever y the rows reached, and each line
        ' advances 15.
        line1 = 1020

        line1 += 15

        ' A -- in either discount box is written back to the control as 0 before the numbers are
        ' compared.
        If dto.Text = "--" Then
            dto.Text = "0"
        End If

        If ndto.Text = "--" Then
            ndto.Text = "0"
        End If

        ' ndto is raised to dto when dto is larger and ndto is not 0, so dto 10 and ndto 5 leave
        ' ndto at 10. With ndto at 0 it stays 0, and no discount line is printed.
        If CDbl(dto.Text) > CDbl(ndto.Text) And ndto.Text <> "0" Then
            ndto.Text = dto.Text
        End If

        Select Case My.Settings.idioma
            Case "1"

                If ndto.Text <> "0" Then
                    ' The discount is printed as the percentage in ndto, after the adjustments
                    ' above.
                    e.Graphics.DrawString("Dto: " + ndto.Text + "%", fuente, Brushes.Black, 10, line1)
                    line1 += 15
                Else

                End If

                ' Tax base, rate and tax amount are printed as the texts shown on the invoice
                ' form, not worked out from the printed rows.
                e.Graphics.DrawString("Base Imponible: " + f.base_i.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, line1)
                line1 += 15

                e.Graphics.DrawString("Iva (" + f.iva.Text + " %): " + f.imp_iva.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, line1)
                line1 += 15


            Case "2" 'fr

                If ndto.Text <> "0" Then
                    e.Graphics.DrawString("Rabais: " + ndto.Text + "%", fuente, Brushes.Black, 10, line1)
                    line1 += 15
                Else

                End If

                e.Graphics.DrawString("Assiette fiscale: " + f.base_i.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, line1)
                line1 += 15

                e.Graphics.DrawString("Impôt (" + f.iva.Text + " %): " + f.imp_iva.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, line1)
                line1 += 15

            Case "3" 'angl

                If ndto.Text <> "0" Then
                    e.Graphics.DrawString("Discount:" + ndto.Text + "%", fuente, Brushes.Black, 10, line1)
                    line1 += 15
                Else

                End If

                e.Graphics.DrawString("Taxable: " + f.base_i.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, line1)
                line1 += 15

                e.Graphics.DrawString("VAT (" + f.iva.Text + "%): " + f.imp_iva.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, line1)
                line1 += 15

            Case Else


                If ndto.Text <> "0" Then
                    e.Graphics.DrawString("Dto: " + ndto.Text + "%", fuente, Brushes.Black, 10, line1)
                    line1 += 15
                Else

                End If

                e.Graphics.DrawString("Base Imponible: " + f.base_i.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, line1)
                line1 += 15

                e.Graphics.DrawString("Iva (" + f.iva.Text + " %): " + f.imp_iva.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, line1)
                line1 += 15


        End Select

        ' Grand total taken from the invoice form's total box and padded to two decimals like the
        ' subtotals.
        Dim base1 As String = f.total.Text
        Dim x1 As Integer = 0
        Dim imprimir1 As String = ""
        Dim total2 As Integer = 0
        Dim trozo1 As Integer = 0
        Dim estado_dec1 As Boolean = False
        Dim decimal2 As String = ""

        total2 = Len(Int(base1))

        For x1 = 1 To total2

            imprimir1 = Mid(base1, x1, 1)

            If imprimir1 = "," Or estado_dec1 = True Then

                If Not imprimir1 = "" And Not imprimir1 = " " Then
                    trozo1 += 1
                    estado_dec1 = True
                    decimal2 = decimal2 + imprimir1
                Else

                End If

            Else

            End If

        Next

        If trozo1 = 2 Then
            base1 = base1 + "0"
        End If
        If trozo1 = 1 Then
            base1 = base1 + "00"
        End If
        If trozo1 = 0 Then
            base1 = base1 + ",00"
        End If


        Select Case My.Settings.idioma
            Case "1"
                ' Grand total label in the chosen language, in the bold 9 point font.
                e.Graphics.DrawString("TOTAL IMPORTE: " + base1 + " " + Form1.simbolo_moneda.Text, fuente_sub, Brushes.Black, 10, line1)


            Case "2" 'fr
                e.Graphics.DrawString("MONTANT TOTAL: " + base1 + " " + Form1.simbolo_moneda.Text, fuente_sub, Brushes.Black, 10, line1)


            Case "3" 'angl
                e.Graphics.DrawString("TOTAL AMOUNT: " + base1 + " " + Form1.simbolo_moneda.Text, fuente_sub, Brushes.Black, 10, line1)


            Case Else
                e.Graphics.DrawString("TOTAL IMPORTE: " + base1 + " " + Form1.simbolo_moneda.Text, fuente_sub, Brushes.Black, 10, line1)


        End Select

        line1 += 15

        ' Account number from the empresa form, printed only when Impri_n_cuenta is 1.
        If My.Settings.Impri_n_cuenta = "1" Then
            e.Graphics.DrawString(empresa.n_cuenta.Text, fuente, Brushes.Black, 10, line1)
            line1 += 15
        End If

        ' Version line from Form1.ver, in the 5 point font.
        e.Graphics.DrawString("D-TPV " & Form1.ver.Text, fuente3, Brushes.Black, 10, line1)

        line1 += 10

        ' The dot is drawn 160 below the version line. With no discount and no account line, the
        ' footer puts the base at 1035, tax at 1050, total at 1065, version at 1080 and the dot at
        ' 1240.
        line1 += 150

        e.Graphics.DrawString(".", fuente_peque, Brushes.Black, 10, line1)

        line1 += 10


        ' This was the last page.
        e.HasMorePages = False

fin_pagina:
        ' Both the last page and a page that breaks early reach this label, and dbCon2 is closed
        ' once more here.
        Form1.dbCon2.Close()
        ' Clears only this method's reference to the invoice form; the form itself is not closed
        ' by this.
        f = Nothing

        ' All 17 fonts created in this call are passed on. fuente is not listed because it is the
        ' same object as fuente2.
        liberar_recursos_ticket(fuente2, fuente3, fuente_empre, fuente_cif_empre, fuente_telefono_empre, fuente_direcc_empre, fuente_nom_cli, fuente_cif_cli, fuente_telefono_cli,
                                fuente_direcc_cli, fuente_fecha_hora, fuente_n_fact, fuente_loc, fuente_mesa, fuente_n_comen, fuente_sub, fuente_peque)

    End Sub


End Class
