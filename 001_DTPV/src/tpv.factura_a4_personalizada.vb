' Prints a customised A4 invoice one page per call, as a PrintPage handler of the tpv form. Header
' text comes from tpv controls and from the alta_facturas_A_clientes_tpv form. Group captions come
' from table grupo, and item lines come from a per-terminal temporary table or from L_tickets.
' These are read through two MySQL connections on Form1, so a line reader can be open while the
' group reader is. Progress through a long invoice is carried between calls in grupo_sigue and
' lineas_sigue: every page redraws the full header and then resumes the body where the previous
' page stopped. All fonts built for the page are passed to liberar_recursos_ticket at the end.
Imports MySql.Data.MySqlClient
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws an A4 invoice page. The header comes from the form fields and from the per-field
    ''' position, font and visibility settings. The body lists every row of table grupo, each with
    ''' its own lines and subtotal, going on to further pages past y 1020. The discount, tax and
    ''' total block is then drawn at a fixed height on the last page. Language comes from My.Settings.idioma: "1" Spanish, "2" French, "3" English,
    ''' and any other value falls back to Spanish.
    ''' </summary>
    Private Sub prt_PrintFactura_A4_per(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim imprimir As Boolean
        ' Unqualified .member references below read controls of the alta_facturas_A_clientes_tpv
        ' form, such as client data, table, diners, tax, total and tipo. Names without a dot, such
        ' as nempresa, ncli or ndto, are controls of this tpv form.
        With alta_facturas_A_clientes_tpv
            ' Invoice number is the series and the number joined by a slash, e.g. series "A" and
            ' number "27" give "A/27". It is used only in the invoice-number label below.
            Dim n_factura As String = .serie_f.Text + "/" + .n_fact.Text
            Dim yPos As Single = e.MarginBounds.Top

            Dim Espacio As Single = 0
            Dim subtot As Double
            Dim posx_precio As Integer

            ' printFont, an 8 pt Arial, is the body font through its alias FontLetra. printFont6
            ' sets the small version line at the foot of the last page.
            Dim printFont As System.Drawing.Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
            Dim printFont6 As System.Drawing.Font = New System.Drawing.Font("Arial", 5, FontStyle.Regular)
            Dim FontLetra As System.Drawing.Font = printFont
            ' Each header field has its own font family and size from My.Settings. The
            ' company-name size is converted to Single explicitly, while the other sizes rely on
            ' implicit conversion.
            Dim fuente_cabecera_empre As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_empre, CType(My.Settings.tama_fuen_empre, Single))
            Dim fuente_cif_empre As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_cif_empre, My.Settings.tama_fuen_cif_empre)
            Dim fuente_telefono_empre As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_telefono_empre, My.Settings.tama_fuen_telefono_empre)
            Dim fuente_direccion_empre As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_direcc_empre, My.Settings.tama_fuen_direcc_empre)
            Dim fuente_cabecera As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_nom_cli, My.Settings.tama_fuen_nom_cli)
            Dim fuente_cif_cabecera As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_cif_clie, My.Settings.tama_fuen_cif_clie)
            Dim fuente_telefono_cabecera As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_telefono_cli, My.Settings.tama_fuen_telefono_cli)
            Dim fuente_direccion As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_direcc_cli, My.Settings.tama_fuen_direcc_cli)
            Dim fuente_fecha As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_fecha_hora, My.Settings.tama_fuen_fecha_hora)
            Dim fuente_fact As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_n_fact, My.Settings.tama_fuen_n_fact)
            Dim fuente_loc As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_loc, My.Settings.tama_fuen_loc)
            Dim fuente_mesa As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_mesa, My.Settings.tama_fuen_mesa)
            Dim fuente_comen As System.Drawing.Font = New System.Drawing.Font(My.Settings.t_fuen_n_comen, My.Settings.tama_fuen_n_comen)
            ' Each header field is drawn only when its visi_ setting is True, at its stored
            ' position. The stored x is truncated with Int and scaled by 1.4, while the y is used
            ' as stored. For example, empre_x 100 and empre_y 40 put the company name at (140,
            ' 40). Because positions are absolute, a field never pushes another down, whatever its
            ' font size.
            If My.Settings.visi_empre = True Then
                e.Graphics.DrawString(nempresa.Text, fuente_cabecera_empre, System.Drawing.Brushes.Black, Int(My.Settings.empre_x) * 1.4, My.Settings.empre_y)
                yPos = yPos + fuente_cabecera_empre.GetHeight(e.Graphics)
                yPos = yPos + Espacio
            End If
            If My.Settings.visi_cif_empre = True Then
                e.Graphics.DrawString(nif.Text, fuente_cif_empre, System.Drawing.Brushes.Black, (Int(My.Settings.cif_empre_x) * 1.4), My.Settings.cif_empre_y)
                yPos = yPos + fuente_cif_empre.GetHeight(e.Graphics)
                yPos = yPos + Espacio
            End If
            If My.Settings.visi_telefono_empre = True Then
                e.Graphics.DrawString(telefono.Text, fuente_telefono_empre, System.Drawing.Brushes.Black, (Int(My.Settings.telefono_empre_x) * 1.4), My.Settings.telefono_empre_y)
                yPos = yPos + fuente_telefono_empre.GetHeight(e.Graphics)
                yPos = yPos + Espacio
            End If
            If My.Settings.visi_direcc_empre = True Then
                e.Graphics.DrawString(direccion.Text, fuente_direccion_empre, System.Drawing.Brushes.Black, (Int(My.Settings.direcc_empre_x) * 1.4), My.Settings.direcc_empre_y)
                yPos = yPos + fuente_direccion_empre.GetHeight(e.Graphics)
                yPos = yPos + Espacio
            End If
            ' The client fields are skipped as a block when ncli shows the "no client" word of the
            ' current language: "Ninguno" for Spanish and the fallback, "Aucun" for French, "None"
            ' for English. A word from another language does not match, so in that case the block
            ' is drawn.
            Select Case My.Settings.idioma
                Case "1"
                    If ncli.Text = "Ninguno" Then
                    Else
                        If My.Settings.visi_nom_cli = True Then
                            ' Name and surname are joined with one space. The four client fields
                            ' use the same settings in every language branch; only the word
                            ' compared with ncli differs.
                            e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, fuente_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.nombre_cli_x) * 1.4), My.Settings.Nombre_cli_y)
                            yPos = yPos + fuente_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_cif_clie = True Then
                            e.Graphics.DrawString(.DNI_CLI.Text, fuente_cif_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.cif_clie_x) * 1.4), My.Settings.cif_clie_y)
                            yPos = yPos + fuente_cif_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_telefono_cli = True Then
                            e.Graphics.DrawString(.tel_cli.Text, fuente_telefono_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.telefono_cli_x) * 1.4), My.Settings.telefono_cli_y)
                            yPos = yPos + fuente_telefono_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_direcc_cli = True Then
                            e.Graphics.DrawString(.DIRECC_CLI.Text, fuente_direccion, System.Drawing.Brushes.Black, (Int(My.Settings.direcc_cli_x) * 1.4), My.Settings.direcc_cli_y)
                            yPos = yPos + fuente_direccion.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                    End If
                Case "2"
                    If ncli.Text = "Aucun" Then
                    Else
                        If My.Settings.visi_nom_cli = True Then
                            e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, fuente_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.nombre_cli_x) * 1.4), My.Settings.Nombre_cli_y)
                            yPos = yPos + fuente_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_cif_clie = True Then
                            e.Graphics.DrawString(.DNI_CLI.Text, fuente_cif_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.cif_clie_x) * 1.4), My.Settings.cif_clie_y)
                            yPos = yPos + fuente_cif_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_telefono_cli = True Then
                            e.Graphics.DrawString(.tel_cli.Text, fuente_telefono_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.telefono_cli_x) * 1.4), My.Settings.telefono_cli_y)
                            yPos = yPos + fuente_telefono_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_direcc_cli = True Then
                            e.Graphics.DrawString(.DIRECC_CLI.Text, fuente_direccion, System.Drawing.Brushes.Black, (Int(My.Settings.direcc_cli_x) * 1.4), My.Settings.direcc_cli_y)
                            yPos = yPos + fuente_direccion.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                    End If
                Case "3"
                    If ncli.Text = "None" Then
                    Else
                        If My.Settings.visi_nom_cli = True Then
                            e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, fuente_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.nombre_cli_x) * 1.4), My.Settings.Nombre_cli_y)
                            yPos = yPos + fuente_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_cif_clie = True Then
                            e.Graphics.DrawString(.DNI_CLI.Text, fuente_cif_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.cif_clie_x) * 1.4), My.Settings.cif_clie_y)
                            yPos = yPos + fuente_cif_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_telefono_cli = True Then
                            e.Graphics.DrawString(.tel_cli.Text, fuente_telefono_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.telefono_cli_x) * 1.4), My.Settings.telefono_cli_y)
                            yPos = yPos + fuente_telefono_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_direcc_cli = True Then
                            e.Graphics.DrawString(.DIRECC_CLI.Text, fuente_direccion, System.Drawing.Brushes.Black, (Int(My.Settings.direcc_cli_x) * 1.4), My.Settings.direcc_cli_y)
                            yPos = yPos + fuente_direccion.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                    End If
                Case Else
                    If ncli.Text = "Ninguno" Then
                    Else
                        If My.Settings.visi_nom_cli = True Then
                            e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, fuente_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.nombre_cli_x) * 1.4), My.Settings.Nombre_cli_y)
                            yPos = yPos + fuente_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_cif_clie = True Then
                            e.Graphics.DrawString(.DNI_CLI.Text, fuente_cif_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.cif_clie_x) * 1.4), My.Settings.cif_clie_y)
                            yPos = yPos + fuente_cif_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_telefono_cli = True Then
                            e.Graphics.DrawString(.tel_cli.Text, fuente_telefono_cabecera, System.Drawing.Brushes.Black, (Int(My.Settings.telefono_cli_x) * 1.4), My.Settings.telefono_cli_y)
                            yPos = yPos + fuente_telefono_cabecera.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                        If My.Settings.visi_direcc_cli = True Then
                            e.Graphics.DrawString(.DIRECC_CLI.Text, fuente_direccion, System.Drawing.Brushes.Black, (Int(My.Settings.direcc_cli_x) * 1.4), My.Settings.direcc_cli_y)
                            yPos = yPos + fuente_direccion.GetHeight(e.Graphics)
                            yPos = yPos + Espacio
                        End If
                    End If
            End Select
            ' Date and time are read from the clock each time a page is drawn and are formatted
            ' with the current culture's default string format. Here the y is also truncated with
            ' Int.
            If My.Settings.visi_fecha_hora = True Then
                e.Graphics.DrawString(Now.ToString(), fuente_fecha, System.Drawing.Brushes.Black, (Int(My.Settings.fecha_hora_x) * 1.4), Int(My.Settings.fecha_hora_y))
                yPos = yPos + fuente_fecha.GetHeight(e.Graphics)
                yPos = yPos + Espacio
            End If
            ' Only the label text changes with the language. Positions, fonts and visibility of
            ' the invoice number, shop and terminal, dining room and table, and diners are the
            ' same in every branch.
            Select Case My.Settings.idioma
                Case "1"
                    If My.Settings.visi_n_fact = True Then
                        e.Graphics.DrawString("Factura Nº:" + n_factura, fuente_fact, System.Drawing.Brushes.Black, (Int(My.Settings.n_fact_x) * 1.4), My.Settings.n_fact_y)
                        yPos = yPos + fuente_fact.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_loc = True Then
                        ' The shop name comes from Form1, and the terminal number from Ntpv, the
                        ' same control that also names the temporary line table further down.
                        e.Graphics.DrawString(Form1.Nlocal.Text + " - Tpv Nº " + Ntpv.Text, fuente_loc, System.Drawing.Brushes.Black, (Int(My.Settings.loc_x) * 1.4), My.Settings.loc_y)
                        yPos = yPos + fuente_loc.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_mesa = True Then
                        e.Graphics.DrawString("sala: " + .comedor.Text + "/" + .mesa.Text, fuente_mesa, System.Drawing.Brushes.Black, (Int(My.Settings.mesa_x) * 1.4), My.Settings.mesa_y)
                        yPos = yPos + fuente_mesa.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_n_comen = True Then
                        e.Graphics.DrawString("Nº Comensales: " + .n_comen.Text, fuente_comen, System.Drawing.Brushes.Black, (Int(My.Settings.n_comen_x) * 1.4), My.Settings.n_comen_y)
                        yPos = yPos + fuente_comen.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                Case "2"
                    If My.Settings.visi_n_fact = True Then
                        e.Graphics.DrawString("Numéro de facture:" + n_factura, fuente_fact, System.Drawing.Brushes.Black, (Int(My.Settings.n_fact_x) * 1.4), My.Settings.n_fact_y)
                        yPos = yPos + fuente_fact.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_loc = True Then
                        e.Graphics.DrawString(Form1.Nlocal.Text + " - POS: " + Ntpv.Text, fuente_loc, System.Drawing.Brushes.Black, (Int(My.Settings.loc_x) * 1.4), My.Settings.loc_y)
                        yPos = yPos + fuente_loc.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_mesa = True Then
                        e.Graphics.DrawString("Salle à manger " + .comedor.Text + "/" + .mesa.Text, fuente_mesa, System.Drawing.Brushes.Black, (Int(My.Settings.mesa_x) * 1.4), My.Settings.mesa_y)
                        yPos = yPos + fuente_mesa.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_n_comen = True Then
                        e.Graphics.DrawString("Nombre de dîners: " + .n_comen.Text, fuente_comen, System.Drawing.Brushes.Black, (Int(My.Settings.n_comen_x) * 1.4), My.Settings.n_comen_y)
                        yPos = yPos + fuente_comen.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                Case "3"
                    If My.Settings.visi_n_fact = True Then
                        e.Graphics.DrawString("Invoice Number: " + n_factura, fuente_fact, System.Drawing.Brushes.Black, (Int(My.Settings.n_fact_x) * 1.4), My.Settings.n_fact_y)
                        yPos = yPos + fuente_fact.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_loc = True Then
                        e.Graphics.DrawString(Form1.Nlocal.Text + "- Tpv No." + Ntpv.Text, fuente_loc, System.Drawing.Brushes.Black, (Int(My.Settings.loc_x) * 1.4), My.Settings.loc_y)
                        yPos = yPos + fuente_loc.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_mesa = True Then
                        e.Graphics.DrawString("room:" + .comedor.Text + "/" + .mesa.Text, fuente_mesa, System.Drawing.Brushes.Black, (Int(My.Settings.mesa_x) * 1.4), My.Settings.mesa_y)
                        yPos = yPos + fuente_mesa.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_n_comen = True Then
                        e.Graphics.DrawString("No. diners:" + .n_comen.Text, fuente_comen, System.Drawing.Brushes.Black, (Int(My.Settings.n_comen_x) * 1.4), My.Settings.n_comen_y)
                        yPos = yPos + fuente_comen.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                Case Else
                    If My.Settings.visi_n_fact = True Then
                        e.Graphics.DrawString("Factura Nº:" + n_factura, fuente_fact, System.Drawing.Brushes.Black, (Int(My.Settings.n_fact_x) * 1.4), My.Settings.n_fact_y)
                        yPos = yPos + fuente_fact.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_loc = True Then
                        e.Graphics.DrawString(Form1.Nlocal.Text + " - Tpv Nº " + Ntpv.Text, fuente_loc, System.Drawing.Brushes.Black, (Int(My.Settings.loc_x) * 1.4), My.Settings.loc_y)
                        yPos = yPos + fuente_loc.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_mesa = True Then
                        e.Graphics.DrawString("sala: " + .comedor.Text + "/" + .mesa.Text, fuente_mesa, System.Drawing.Brushes.Black, (Int(My.Settings.mesa_x) * 1.4), My.Settings.mesa_y)
                        yPos = yPos + fuente_mesa.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
                    If My.Settings.visi_n_comen = True Then
                        e.Graphics.DrawString("Nº Comensales: " + .n_comen.Text, fuente_comen, System.Drawing.Brushes.Black, (Int(My.Settings.n_comen_x) * 1.4), My.Settings.n_comen_y)
                        yPos = yPos + fuente_comen.GetHeight(e.Graphics)
                        yPos = yPos + Espacio
                    End If
            End Select


            ' sub_fact, a 9 pt bold font, is used only for the final total; printFont7 is used
            ' only for the trailing dot at the foot of the last page.
            Dim sub_fact As System.Drawing.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            Dim printFont7 As System.Drawing.Font = New System.Drawing.Font("Arial", 5, FontStyle.Regular)
            ' The body starts at fixed y values, not at the end of the header: the first group
            ' caption is drawn at linea_sub_tot 155 on every page. Header fields placed lower than
            ' that share space with the body.
            Dim linea As Integer = 0
            linea = 195
            Dim linea_sub_tot As Integer = 0
            linea_sub_tot = 155

            ' The connection is closed before reopening so that Open starts from a closed state.
            ' An exception from Open is swallowed and Form1.Conexion is called instead; the code
            ' then goes on to use Form1.dbCon.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch

                Call Form1.Conexion()

            End Try

            Try

            Catch myerror As MySql.Data.MySqlClient.MySqlException

                MsgBox(myerror.Message)
                Call Form1.insertar_notificacion(" Error " + myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                imprimir = False
            End Try

            ' Every row of table grupo becomes one section of the invoice, in the order the reader
            ' returns the rows. The query has no ORDER BY, so skipping groups by count on later
            ' pages relies on the same order coming back on each call.
            Dim SQL As String = "grupo"
            Dim SQLCmd As MySqlCommand = New MySqlCommand()
            SQLCmd.Connection = Form1.dbCon
            SQLCmd.CommandText = "SELECT * FROM " + SQL + ";"
            SQLCmd.CommandType = CommandType.Text
            ' The group reader stays open on Form1.dbCon for the whole group loop and is closed
            ' only after it.
            Dim rs_grupo As MySqlDataReader = SQLCmd.ExecuteReader
            ' n_grupo numbers the groups from 1 within this page call, and n_linea numbers the
            ' lines within the current group. Both are compared with grupo_sigue and lineas_sigue,
            ' which are kept outside this method and carry the resume point between pages. Before
            ' the first page, lineas_sigue must be 0 and grupo_sigue 0 or 1, or rows are skipped.
            ' After the last page this method leaves them at the last break, so a new print job
            ' must reset them.
            Dim n_grupo, n_linea As Integer
            While rs_grupo.Read
                ' A long invoice goes on on the next page: the groups printed on earlier pages
                ' are passed over, and a group whose caption and first line no longer fit
                ' starts the next.
                n_grupo += 1 : n_linea = 0
                ' Groups finished on earlier pages are still counted, so n_grupo numbers the
                ' groups the same way on every page.
                If n_grupo < grupo_sigue Then Continue While
                ' Example: when a group's subtotal lands at y 965, the next caption would go at
                ' 985, which is over 980. The page then ends with grupo_sigue set to that group
                ' and lineas_sigue at 0, and the next page prints the group from its caption.
                If linea_sub_tot > 980 Then grupo_sigue = n_grupo : lineas_sigue = 0 : e.HasMorePages = True : Exit While
                ' The caption row holds the group description at x 10 and the quantity, unit and
                ' amount headings at x 540, 600 and 660. A rule is drawn 20 below it, from x 10 to
                ' 760.
                Select Case My.Settings.idioma
                    Case "1"
                        yPos = yPos + Espacio
                        e.Graphics.DrawString(rs_grupo("descripcion"), FontLetra, System.Drawing.Brushes.Black, 10, linea_sub_tot)
                        e.Graphics.DrawString("Cant", FontLetra, System.Drawing.Brushes.Black, 540, linea_sub_tot)
                        e.Graphics.DrawString("Unidad", FontLetra, System.Drawing.Brushes.Black, 600, linea_sub_tot)
                        e.Graphics.DrawString("Importe", FontLetra, System.Drawing.Brushes.Black, 660, linea_sub_tot)
                        linea_sub_tot = linea_sub_tot + 20
                        e.Graphics.DrawLine(Pens.Black, 10, linea_sub_tot, 760, linea_sub_tot)
                    Case "2"
                        yPos = yPos + Espacio
                        e.Graphics.DrawString(rs_grupo("descripcion"), FontLetra, System.Drawing.Brushes.Black, 10, linea_sub_tot)
                        e.Graphics.DrawString("Quantité", FontLetra, System.Drawing.Brushes.Black, 540, linea_sub_tot)
                        e.Graphics.DrawString("Unité", FontLetra, System.Drawing.Brushes.Black, 600, linea_sub_tot)
                        e.Graphics.DrawString("Montant", FontLetra, System.Drawing.Brushes.Black, 660, linea_sub_tot)
                        linea_sub_tot = linea_sub_tot + 20
                        e.Graphics.DrawLine(Pens.Black, 10, linea_sub_tot, 760, linea_sub_tot)
                    Case "3"
                        yPos = yPos + Espacio
                        ' The English branch reads the caption from column description, while the
                        ' subtotal label further down reads descripcion in every language. English
                        ' output therefore needs both columns in grupo.
                        e.Graphics.DrawString(rs_grupo("description"), FontLetra, System.Drawing.Brushes.Black, 10, linea_sub_tot)
                        e.Graphics.DrawString("Qty", FontLetra, System.Drawing.Brushes.Black, 540, linea_sub_tot)
                        e.Graphics.DrawString("Unity", FontLetra, System.Drawing.Brushes.Black, 600, linea_sub_tot)
                        e.Graphics.DrawString("Amount", FontLetra, System.Drawing.Brushes.Black, 660, linea_sub_tot)
                        linea_sub_tot = linea_sub_tot + 20
                        e.Graphics.DrawLine(Pens.Black, 10, linea_sub_tot, 760, linea_sub_tot)
                    Case Else
                        yPos = yPos + Espacio
                        e.Graphics.DrawString(rs_grupo("descripcion"), FontLetra, System.Drawing.Brushes.Black, 10, linea_sub_tot)
                        e.Graphics.DrawString("Cant", FontLetra, System.Drawing.Brushes.Black, 540, linea_sub_tot)
                        e.Graphics.DrawString("Unidad", FontLetra, System.Drawing.Brushes.Black, 600, linea_sub_tot)
                        e.Graphics.DrawString("Importe", FontLetra, System.Drawing.Brushes.Black, 660, linea_sub_tot)
                        linea_sub_tot = linea_sub_tot + 20
                        e.Graphics.DrawLine(Pens.Black, 10, linea_sub_tot, 760, linea_sub_tot)
                End Select


                ' Item lines start 5 below the rule and then advance by 15. E.g. a caption at 155
                ' puts the rule at 175, the first line at 180 and the second at 195.
                linea = linea_sub_tot + 5

                Dim nom_tabla_lineas As String

                Select Case Form1.conn.Text
                    Case "1"
                        nom_tabla_lineas = "l_tickets_Apar"
                    Case "2"
                        nom_tabla_lineas = "l_tickets_apar"
                End Select

                ' The temporary line table is named after terminal, session and ticket; e.g.
                ' terminal 2, session 15 and ticket 301 give temp_linea_2_15_301. The name is
                ' concatenated into the SQL text, while the group id goes in as a parameter.
                Dim mi_Tabla As String = "temp_linea_" + Ntpv.Text + "_" + Nsesion.Text + "_" + Nticket.Text
                Dim SQLCmd3 As MySqlCommand = New MySqlCommand()

                ' A second connection carries the line reader, because the group reader keeps
                ' Form1.dbCon busy until after the loop. dbCon2 is closed and reopened for each
                ' group.
                If Not Form1.dbCon2 Is Nothing Then
                    Form1.dbCon2.Close()
                End If
                Form1.dbCon2.Open()

                SQLCmd3.Connection = Form1.dbCon2

                ' tipo chooses the source of the lines. "N" reads the group's lines from the
                ' temporary table, with columns articulo, cant and importe. "R" reads them from
                ' L_tickets for the ticket in ultitick.id_t, with columns desc_art, num_art and
                ' total_importe. Only these two values set a query.
                Select Case alta_facturas_A_clientes_tpv.tipo.Text
                    Case "N"
                        SQLCmd3.CommandText = "SELECT * FROM " + mi_Tabla + " where grupo = @grupo;"
                        SQLCmd3.Parameters.AddWithValue("@grupo", rs_grupo("id").ToString())
                    Case "R"
                        SQLCmd3.CommandText = "SELECT ID,Desc_art,num_art,total_importe FROM L_tickets where (n_ticket = @n_ticket) and (grupo = @grupo);"
                        ' For "R" the ticket number comes from ultitick.id_t, not from Nticket,
                        ' which only names the temporary table used by "N".
                        SQLCmd3.Parameters.AddWithValue("@n_ticket", ultitick.id_t.Text)
                        SQLCmd3.Parameters.AddWithValue("@grupo", rs_grupo("id").ToString())
                End Select
                SQLCmd3.CommandType = CommandType.Text
                ' Resuming by line count relies on the rows of a group coming back in the same
                ' order on the next page call.
                Dim rs_lin As MySqlDataReader = SQLCmd3.ExecuteReader
                While rs_lin.Read
                    ' The lines of this group printed on the page before count in its subtotal only.
                    n_linea += 1
                    If n_grupo = grupo_sigue And n_linea <= lineas_sigue Then subtot += Math.Round(CDbl(rs_lin(If(.tipo.Text = "N", "importe", "total_importe"))), 2) : Continue While
                    ' The check runs before drawing, so a line at y 1005 is still drawn and the
                    ' next one, at 1020, ends the page. lineas_sigue keeps the number of lines
                    ' already drawn. Example: caption at 975, rule at 995, first line drawn at
                    ' 1000, second at 1015 breaks with lineas_sigue 1.
                    If linea > 1005 Then grupo_sigue = n_grupo : lineas_sigue = n_linea - 1 : e.HasMorePages = True : Exit While

                    Select Case alta_facturas_A_clientes_tpv.tipo.Text
                        Case "N"
                            ' A line with an empty quantity is drawn with a "-> " prefix and gets
                            ' no unit price. The description, prefix included, is cut to its first
                            ' 60 characters.
                            If rs_lin("CANT") = "" Then
                                e.Graphics.DrawString(Mid("-> " & rs_lin("articulo"), 1, 60), FontLetra, System.Drawing.Brushes.Black, 10, linea)
                            Else
                                e.Graphics.DrawString(Mid(rs_lin("articulo"), 1, 60), FontLetra, System.Drawing.Brushes.Black, 10, linea)
                            End If
                            ' The quantity is drawn as read, left-aligned at x 550. Unit prices
                            ' and amounts below are instead shifted left according to their text
                            ' length.
                            e.Graphics.DrawString(rs_lin("cant"), FontLetra, System.Drawing.Brushes.Black, 550, linea)


                            Dim posx_imp As Integer = 660
                            Dim toti As String
                            ' The amount is kept as text for display. It is added to the group
                            ' subtotal rounded to 2 decimals, so a value of 3.456 adds 3.46.
                            toti = rs_lin("importe")
                            subtot = subtot + Math.Round(CDbl(toti), 2)

                            ' Pads the amount text to two decimals, with "," as the decimal
                            ' separator. The loop counts the comma and each non-blank character
                            ' after it within the first Len(Int(toti)) characters; Mid returns an
                            ' empty string past the end, which is passed over. A count of 2
                            ' ("12,5") appends "0" to give "12,50". A count of 1 ("12,") appends
                            ' "00", and 0 ("12") appends ",00". Three or more leaves the text
                            ' unchanged. The same scheme recurs for unit prices, subtotals and the
                            ' total.
                            Dim i As Integer = 0
                            Dim unidad As String = ""
                            Dim long_i As Integer = 0
                            Dim cont_t As Integer = 0
                            Dim bucle As Boolean = False
                            Dim importe_ticket_unidad As String = ""
                            long_i = Len(Int(toti))
                            For i = 1 To long_i
                                unidad = Mid(toti, i, 1)
                                If unidad = "," Or bucle = True Then
                                    If unidad <> "" And unidad <> " " Then
                                        cont_t = cont_t + 1
                                        bucle = True
                                        importe_ticket_unidad = importe_ticket_unidad + unidad
                                    Else
                                        Continue For
                                    End If

                                Else
                                    Continue For
                                End If
                            Next i
                            If cont_t = 2 Then
                                toti = toti + "0"
                            End If
                            If cont_t = 1 Then
                                toti = toti + "00"
                            End If
                            If cont_t = 0 Then
                                toti = toti + ",00"
                            End If
                            Dim cant_prod_toti As String
                            cant_prod_toti = rs_lin("cant")
                            ' A unit price is computed only when a quantity is present: the padded
                            ' amount is divided by the quantity and rounded to 2 decimals. E.g.
                            ' "7,50" over "3" gives 2.5.
                            If cant_prod_toti <> "" Then
                                Dim preciou As String
                                preciou = Math.Round(toti / CDbl(rs_lin("cant")), 2)

                                Dim ii As Integer = 0
                                Dim unidadu As String = ""
                                Dim long_iu As Integer = 0
                                Dim cont_tu As Integer = 0
                                Dim bucleu As Boolean = False
                                Dim preciout As String = ""
                                ' The unit price text is padded to two decimals with the same
                                ' comma-counting scheme, so a text "2,5" becomes "2,50".
                                long_iu = Len(Int(preciou))
                                For ii = 1 To long_iu
                                    unidadu = Mid(preciou, ii, 1)
                                    If unidadu = "," Or bucleu = True Then
                                        If unidadu <> "" And unidadu <> " " Then
                                            cont_tu = cont_tu + 1
                                            bucleu = True
                                            preciout = preciout + unidadu
                                        Else
                                            Continue For
                                        End If

                                    Else
                                        Continue For
                                    End If
                                Next ii
                                If cont_tu = 2 Then
                                    preciou = preciou + "0"
                                End If
                                If cont_tu = 1 Then
                                    preciou = preciou + "00"
                                End If
                                If cont_tu = 0 Then
                                    preciou = preciou + ",00"
                                End If
                                ' Approximate right alignment by text length. Four characters
                                ' ("2,50") go at x 613, and each extra character moves the text 5
                                ' to 7 units left, down to 590 for eight characters. posx_precio
                                ' is declared outside the loops, so a length outside 4 to 8 reuses
                                ' the position of the last priced line, or 0 before any.
                                Select Case Len(preciou)
                                    Case 4
                                        posx_precio = 613
                                    Case 5
                                        posx_precio = 607
                                    Case 6
                                        posx_precio = 600
                                    Case 7
                                        posx_precio = 595
                                    Case 8
                                        posx_precio = 590
                                End Select
                                e.Graphics.DrawString(preciou, FontLetra, System.Drawing.Brushes.Black, posx_precio, linea)
                            Else
                            End If

                            ' The amount column uses the same length-based placement, from 673 for
                            ' four characters down to 650 for eight. Other lengths keep the
                            ' starting value 660; e.g. "1234,50", seven characters, goes at 655.
                            Select Case Len(toti)
                                Case 4
                                    posx_imp = 673
                                Case 5
                                    posx_imp = 667
                                Case 6
                                    posx_imp = 660
                                Case 7
                                    posx_imp = 655
                                Case 8
                                    posx_imp = 650
                            End Select
                            e.Graphics.DrawString(toti, FontLetra, System.Drawing.Brushes.Black, posx_imp, linea)
                            ' Each line advances 15 units, the value the page-break check above
                            ' tests.
                            linea = linea + 15
                        ' The "R" branch repeats the "N" steps with the L_tickets columns. Here
                        ' the unit price is computed before the amount text is padded, since
                        ' padding follows the price.
                        Case "R"
                            If rs_lin("Num_art") = "" Then
                                e.Graphics.DrawString(Mid("-> " & rs_lin("desc_Art"), 1, 60), FontLetra, System.Drawing.Brushes.Black, 10, linea)
                            Else
                                e.Graphics.DrawString(Mid(rs_lin("desc_Art"), 1, 60), FontLetra, System.Drawing.Brushes.Black, 10, linea)
                            End If
                            e.Graphics.DrawString(rs_lin("Num_art"), FontLetra, System.Drawing.Brushes.Black, 550, linea)


                            Dim posx_impu As Integer = 660
                            Dim totiu As String
                            totiu = rs_lin("total_importe")
                            ' The line's amount is added to the group subtotal exactly as in the
                            ' "N" branch, before any padding.
                            subtot = subtot + Math.Round(CDbl(totiu), 2)

                            Dim iu As Integer = 0
                            Dim unidadt As String = ""
                            Dim long_it As Integer = 0
                            Dim cont_tt As Integer = 0
                            Dim bucleut As Boolean = False
                            Dim importe_ticket_unidadt As String = ""
                            long_it = Len(Int(totiu))
                            Dim num_u As String
                            num_u = rs_lin("num_art")
                            ' As in "N", a line with an empty num_art is drawn without a unit
                            ' price.
                            If num_u <> "" Then
                                Dim preciouu As String
                                preciouu = Math.Round(totiu / CDbl(rs_lin("num_art")), 2)

                                Dim iuu As Integer = 0
                                Dim unidaduu As String = ""
                                Dim long_iuu As Integer = 0
                                Dim cont_tuu As Integer = 0
                                Dim bucleuu As Boolean = False
                                Dim preciotuu As String = ""
                                long_iuu = Len(Int(preciouu))
                                For iuu = 1 To long_iuu
                                    unidaduu = Mid(preciouu, iuu, 1)
                                    If unidaduu = "," Or bucleuu = True Then
                                        If unidaduu <> "" And unidaduu <> " " Then
                                            cont_tuu = cont_tuu + 1
                                            bucleuu = True
                                            preciotuu = preciotuu + unidaduu
                                        Else
                                            Continue For
                                        End If

                                    Else
                                        Continue For
                                    End If
                                Next iuu
                                If cont_tuu = 2 Then
                                    preciouu = preciouu + "0"
                                End If
                                If cont_tuu = 1 Then
                                    preciouu = preciouu + "00"
                                End If
                                If cont_tuu = 0 Then
                                    preciouu = preciouu + ",00"
                                End If
                                Select Case Len(preciouu)
                                    Case 4
                                        posx_precio = 613
                                    Case 5
                                        posx_precio = 607
                                    Case 6
                                        posx_precio = 600
                                    Case 7
                                        posx_precio = 595
                                    Case 8
                                        posx_precio = 590
                                End Select
                                e.Graphics.DrawString(preciouu, FontLetra, System.Drawing.Brushes.Black, posx_precio, linea)

                            Else
                            End If
                            ' Pads the "R" amount to two decimals with the comma-counting scheme,
                            ' over the scan length taken earlier into long_it.
                            For iu = 1 To long_it
                                unidadt = Mid(totiu, iu, 1)
                                If unidadt = "," Or bucleut = True Then
                                    If unidadt <> "" And unidadt <> " " Then
                                        cont_tt = cont_tt + 1
                                        bucleut = True
                                        importe_ticket_unidadt = importe_ticket_unidadt + unidadt
                                    Else
                                        Continue For
                                    End If

                                Else
                                    Continue For
                                End If
                            Next iu
                            If cont_tt = 2 Then
                                totiu = totiu + "0"
                            End If
                            If cont_tt = 1 Then
                                totiu = totiu + "00"
                            End If
                            If cont_tt = 0 Then
                                totiu = totiu + ",00"
                            End If

                            Select Case Len(totiu)
                                Case 4
                                    posx_impu = 673
                                Case 5
                                    posx_impu = 667
                                Case 6
                                    posx_impu = 660
                                Case 7
                                    posx_impu = 655
                                Case 8
                                    posx_impu = 650
                            End Select
                            e.Graphics.DrawString(totiu, FontLetra, System.Drawing.Brushes.Black, posx_impu, linea)
                            linea = linea + 15

                    End Select

                End While
                ' The line reader and dbCon2 are released after each group so the next group's
                ' query can reopen dbCon2. This also runs when the page broke inside the group.
                rs_lin.Close()
                Form1.dbCon2.Close()
                rs_lin = Nothing
                ' A page that broke inside this group's lines leaves without drawing its subtotal.
                ' The subtotal is drawn on the page where the group's last line falls, and it
                ' includes the lines re-added there.
                If e.HasMorePages Then Exit While
                ' The Double subtot is turned into text and padded like the amounts, so a text
                ' "14,5" becomes "14,50".
                Dim subt_groups As String = subtot
                Dim toti_ As String = ""
                Dim long_i_ As Integer = 0
                Dim i_ As Integer = 0
                Dim cont_tt_ As Integer = 0
                Dim bucle_ As Boolean = False
                Dim importe_ticket_unidad_ As String = ""
                long_i_ = Len(Int(subt_groups))
                For i_ = 1 To long_i_
                    toti_ = Mid(subt_groups, i_, 1)
                    If toti_ = "," Or bucle_ = True Then
                        If toti_ <> "" And toti_ <> " " Then
                            cont_tt_ = cont_tt_ + 1
                            bucle_ = True
                            importe_ticket_unidad_ = importe_ticket_unidad_ + toti_
                        Else
                            Continue For
                        End If

                    Else
                        Continue For
                    End If
                Next i_
                If cont_tt_ = 2 Then
                    subt_groups = subt_groups + "0"
                End If
                If cont_tt_ = 1 Then
                    subt_groups = subt_groups + "00"
                End If
                If cont_tt_ = 0 Then
                    subt_groups = subt_groups + ",00"
                End If
                ' The subtotal line is drawn at x 60, just below the last item, with the currency
                ' symbol from Form1. Its label reads column descripcion whatever the language.
                e.Graphics.DrawString("Sub Total " & rs_grupo("descripcion") & " = " & subt_groups & " " & Form1.simbolo_moneda.Text, FontLetra, System.Drawing.Brushes.Black, 60, linea)
                ' Resetting subtot keeps each group's sum separate. The next caption goes 20 below
                ' the subtotal, e.g. a subtotal at 420 puts the next caption at 440.
                subtot = 0
                linea_sub_tot = linea + 20
            End While
            ' The group reader and Form1.dbCon are closed on every page, whether or not the body
            ' is finished.
            rs_grupo.Close()
            Form1.dbCon.Close()
            ' The totals block goes on the last page only, at y 1035, below the last line.
            If e.HasMorePages Then GoTo fin_pagina

            ' On the last page the totals block starts at the fixed y 1035, whatever the body
            ' length. The body's last drawn row, a subtotal, sits at y 1020 at most.
            linea = 1020
            linea = linea + 15

            ' ndto takes dto's value when dto is larger, but only if ndto already shows a non-zero
            ' discount. E.g. dto "10" and ndto "5" make ndto "10", while ndto "0" stays "0". The
            ' new value is written into the ndto control on the form.
            If CDbl(dto.Text) > CDbl(ndto.Text) And ndto.Text <> "0" Then
                ndto.Text = dto.Text
            End If
            Select Case My.Settings.idioma
                Case "1"
                    ' A discount line appears only when ndto is not "0", and it moves the taxable
                    ' base and tax lines down by 15.
                    If ndto.Text <> "0" Then
                        e.Graphics.DrawString("Dto: " + ndto.Text + "%", FontLetra, System.Drawing.Brushes.Black, 10, linea)
                        linea = linea + 15
                    End If
                    ' The taxable base, tax rate and tax amount are printed as the form shows
                    ' them, without the two-decimal padding that is applied to the total.
                    e.Graphics.DrawString("Base Imponible: " + .base_i.Text + " " + Form1.simbolo_moneda.Text, FontLetra, System.Drawing.Brushes.Black, 10, linea)
                    linea = linea + 15
                    e.Graphics.DrawString("Iva (" + .iva.Text + " %): " + .imp_iva.Text + " " + Form1.simbolo_moneda.Text, FontLetra, System.Drawing.Brushes.Black, 10, linea)
                Case "2"
                    If ndto.Text <> "0" Then
                        e.Graphics.DrawString("Rabais: " + ndto.Text + "%", FontLetra, System.Drawing.Brushes.Black, 10, linea)
                        linea = linea + 15
                    End If
                    e.Graphics.DrawString("Assiette fiscale: " + .base_i.Text + " " + Form1.simbolo_moneda.Text, FontLetra, System.Drawing.Brushes.Black, 10, linea)
                    linea = linea + 15
                    e.Graphics.DrawString("Impôt (" + .iva.Text + " %): " + .imp_iva.Text + " " + Form1.simbolo_moneda.Text, FontLetra, System.Drawing.Brushes.Black, 10, linea)
                Case "3"
                    If ndto.Text <> "0" Then
                        e.Graphics.DrawString("Discount:" + ndto.Text + "%", FontLetra, System.Drawing.Brushes.Black, 10, linea)
                        linea = linea + 15
                    End If
                    e.Graphics.DrawString("Taxable: " + .base_i.Text + " " + Form1.simbolo_moneda.Text, FontLetra, System.Drawing.Brushes.Black, 10, linea)
                    linea = linea + 15
                    e.Graphics.DrawString("VAT (" + .iva.Text + "%)" + .imp_iva.Text + "" + Form1.simbolo_moneda.Text, FontLetra, System.Drawing.Brushes.Black, 10, linea)

                Case Else
                    If ndto.Text <> "0" Then
                        e.Graphics.DrawString("Dto: " + ndto.Text + "%", FontLetra, System.Drawing.Brushes.Black, 10, linea)
                        linea = linea + 15
                    End If
                    e.Graphics.DrawString("Base Imponible: " + .base_i.Text + " " + Form1.simbolo_moneda.Text, FontLetra, System.Drawing.Brushes.Black, 10, linea)
                    linea = linea + 15
                    e.Graphics.DrawString("Iva (" + .iva.Text + " %): " + .imp_iva.Text + " " + Form1.simbolo_moneda.Text, FontLetra, System.Drawing.Brushes.Black, 10, linea)
            End Select


            ' The total goes 15 below the tax line, in the 9 pt bold font.
            linea = linea + 15


            ' The form's total is padded to two decimals with the comma-counting scheme, e.g.
            ' "45,5" becomes "45,50".
            Dim importe_ticket As String = .total.Text
            Dim i_imp As Integer = 0
            Dim unidad_imp As String = ""
            Dim long_imp As Integer = 0
            Dim cont_t_imp As Integer = 0
            Dim bucle_imp As Boolean = False
            Dim importe_ticket_unidad_imp As String = ""
            long_imp = Len(Int(importe_ticket))
            For i_imp = 1 To long_imp
                unidad_imp = Mid(importe_ticket, i_imp, 1)
                If unidad_imp = "," Or bucle_imp = True Then
                    If unidad_imp <> "" And unidad_imp <> " " Then
                        cont_t_imp = cont_t_imp + 1
                        bucle_imp = True
                        importe_ticket_unidad_imp = importe_ticket_unidad_imp + unidad_imp
                    Else
                        Continue For
                    End If

                Else
                    Continue For
                End If
            Next i_imp
            If cont_t_imp = 2 Then
                importe_ticket = importe_ticket + "0"
            End If
            If cont_t_imp = 1 Then
                importe_ticket = importe_ticket + "00"
            End If
            If cont_t_imp = 0 Then
                importe_ticket = importe_ticket + ",00"
            End If
            ' The total is labelled in the chosen language; language values other than 1, 2 and 3
            ' get the Spanish label.
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("TOTAL IMPORTE: " + importe_ticket + " " + Form1.simbolo_moneda.Text, sub_fact, System.Drawing.Brushes.Black, 10, linea)
                Case "2"
                    e.Graphics.DrawString("MONTANT TOTAL: " + importe_ticket + " " + Form1.simbolo_moneda.Text, sub_fact, System.Drawing.Brushes.Black, 10, linea)
                Case "3"
                    e.Graphics.DrawString("TOTAL AMOUNT" + importe_ticket + "" + Form1.simbolo_moneda.Text, sub_fact, System.Drawing.Brushes.Black, 10, linea)
                Case Else
                    e.Graphics.DrawString("TOTAL IMPORTE: " + importe_ticket + " " + Form1.simbolo_moneda.Text, sub_fact, System.Drawing.Brushes.Black, 10, linea)
            End Select

            ' Below the total, the version text from Form1 is drawn 20 units lower in 5 pt, and a
            ' single dot in 5 pt goes 160 units further down.
            linea = linea + 20
            e.Graphics.DrawString("D-TPV " + Form1.ver.Text, printFont6, System.Drawing.Brushes.Black, 10, linea)
            linea = linea + 10
            linea = linea + 150
            e.Graphics.DrawString(".", printFont7, System.Drawing.Brushes.Black, 10, linea)
            linea = linea + 10

            ' This was the last page.
            e.HasMorePages = False
fin_pagina:
            ' This point is reached on both paths: after the totals on the last page, or straight
            ' from the body when more pages follow. dbCon2 is closed again here either way.
            Form1.dbCon2.Close()
            ' Every Font created in this handler is passed to liberar_recursos_ticket. FontLetra
            ' refers to the same object as printFont and is not passed separately.
            liberar_recursos_ticket(printFont, printFont6, fuente_cabecera_empre, fuente_cif_empre, fuente_telefono_empre, fuente_direccion_empre, fuente_cabecera, fuente_cif_cabecera, fuente_telefono_cabecera,
                                    fuente_direccion, fuente_fecha, fuente_fact, fuente_loc, fuente_mesa, fuente_comen, sub_fact, printFont7)
        End With
    End Sub
End Class
