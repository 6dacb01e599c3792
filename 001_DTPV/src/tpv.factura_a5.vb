' Prints a customer invoice on one page as a PrintPage handler of the tpv form. Invoice numbers,
' customer data and totals come from the alta_facturas_A_clientes_tpv form; company and terminal
' data come from this form. The header is drawn at fixed coordinates with labels chosen by
' My.Settings.idioma: "1", "2" and "3" select three label sets, and any other value falls back to
' the "1" set. The item lines are printed by group: an outer reader over the grupo table stays
' open on Form1.dbCon while a second query on Form1.dbCon2 fetches each group's lines. Amounts are
' padded to two decimals by a comma-based scan, right-aligned by string length, and followed by a
' fixed-position footer with discount, tax base, tax and total.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The signature matches PrintPageEventHandler, so this runs once for each page requested.
    ''' HasMorePages is set to False at the end, so the whole invoice is drawn on a single page
    ''' however many lines it has. Coordinates use the default page unit of the print Graphics,
    ''' which is hundredths of an inch.
    ''' </summary>
    Private Sub prt_PrintFactura_A5(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim ypos As Single = e.MarginBounds.Top
        ' The fonts are created on each page call and disposed at the end. The 8 pt font is for
        ' body text, the 5 pt fonts are for the version line and the closing mark, and the 9 pt
        ' bold font is for the invoice number and the grand total.
        Dim pFont As New Font("Arial", 8, FontStyle.Regular)
        Dim pFont_s As Font
        pFont_s = New Font("Arial", 5, FontStyle.Regular)

        ' Inside this With block, dotted names such as .serie_f and .total are read from the
        ' invoice form. Unqualified names such as Ntpv, ncli, nempresa, dto and ndto are not taken
        ' from the With object.
        With alta_facturas_A_clientes_tpv
            Dim numero_fact As String
            ' The invoice number is the series and the number joined by a slash; for example,
            ' series A and number 125 print as A/125.
            numero_fact = .serie_f.Text & "/" & .n_fact.Text

            Dim lineheight As Single
            lineheight = pFont.GetHeight(e.Graphics)
            Dim pFont_t As New Font("Arial", 9, FontStyle.Bold)
            Dim pFont_derechos As New Font("Arial", 5, FontStyle.Regular)
            ' Each localized block has the same shape: cases "1" to "3" pick the wording, and Case
            ' Else repeats the "1" wording, so an unset or unknown setting still prints.
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("Factura Nº:" & numero_fact, pFont_t, Brushes.Black, 10, 35)
                Case "2"
                    e.Graphics.DrawString("Numéro de facture:" & numero_fact, pFont_t, Brushes.Black, 10, 35)
                Case "3"
                    e.Graphics.DrawString("Invoice Number:" & numero_fact, pFont_t, Brushes.Black, 10, 35)
                Case Else
                    e.Graphics.DrawString("Factura Nº:" & numero_fact, pFont_t, Brushes.Black, 10, 35)
            End Select

            ypos += pFont_t.GetHeight(e.Graphics)
            ypos += lineheight
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & Ntpv.Text, pFont, Brushes.Black, 10, 50)

                Case "2"
                    e.Graphics.DrawString(Form1.Local.Text & " - POS: " & Ntpv.Text, pFont, Brushes.Black, 10, 50)

                Case "3"
                    e.Graphics.DrawString(Form1.Local.Text & "- POS No." & Ntpv.Text, pFont, Brushes.Black, 10, 50)

                Case Else
                    e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & Ntpv.Text, pFont, Brushes.Black, 10, 50)
            End Select

            ypos += lineheight


            ' This prints the current date and time in the current culture's format when the page
            ' is rendered, not a date stored with the invoice.
            e.Graphics.DrawString(Now.ToString, pFont, Brushes.Black, 10, 65)
            ypos += lineheight
            ' The company block fills the left column at fixed y values from 80 to 125 in steps of
            ' 15. The customer block further down reuses the same rows at x 300.
            e.Graphics.DrawString(nempresa.Text, pFont, Brushes.Black, 10, 80)

            ypos += lineheight
            e.Graphics.DrawString(nif.Text, pFont, Brushes.Black, 10, 95)
            ypos += lineheight
            e.Graphics.DrawString(telefono.Text, pFont, Brushes.Black, 10, 110)
            ypos += lineheight
            e.Graphics.DrawString(direccion.Text, pFont, Brushes.Black, 10, 125)
            ypos += lineheight

            'CLIENTE
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("Cliente: ", pFont, Brushes.Black, 300, 80)
                Case "2"
                    e.Graphics.DrawString("Client: ", pFont, Brushes.Black, 300, 80)
                Case "3"
                    e.Graphics.DrawString("Customer: ", pFont, Brushes.Black, 300, 80)
                Case Else
                    e.Graphics.DrawString("Cliente: ", pFont, Brushes.Black, 300, 80)
            End Select
            ypos += lineheight
            Select Case My.Settings.idioma
                Case "1"
                    ' The customer details are skipped only when this form's ncli exactly matches
                    ' the "none" word of the active language. The details themselves come from the
                    ' invoice form. The table line at y 140 is printed in both cases.
                    If ncli.Text = "Ninguno" Then
                    Else
                        e.Graphics.DrawString(.N_CLI.Text & " " & .APE_CLI.Text, pFont, Brushes.Black, 300, 95)
                        ypos += lineheight
                        e.Graphics.DrawString(.DNI_CLI.Text, pFont, Brushes.Black, 300, 110)
                        ypos += lineheight
                        e.Graphics.DrawString(.DIRECC_CLI.Text, pFont, Brushes.Black, 300, 125)
                    End If
                    ypos += lineheight
                    e.Graphics.DrawString("Mesa: " & .comedor.Text & "/" & .mesa.Text, pFont, Brushes.Black, 10, 140)


                Case "2"
                    If ncli.Text = "Aucun" Then
                    Else
                        e.Graphics.DrawString(.N_CLI.Text & " " & .APE_CLI.Text, pFont, Brushes.Black, 300, 95)
                        ypos += lineheight
                        e.Graphics.DrawString(.DNI_CLI.Text, pFont, Brushes.Black, 300, 110)
                        ypos += lineheight
                        e.Graphics.DrawString(.DIRECC_CLI.Text, pFont, Brushes.Black, 300, 125)
                    End If
                    ypos += lineheight
                    e.Graphics.DrawString("Table: " & .comedor.Text & "/" & .mesa.Text, pFont, Brushes.Black, 10, 140)

                Case "3"
                    If ncli.Text = "None" Then
                    Else
                        e.Graphics.DrawString(.N_CLI.Text & " " & .APE_CLI.Text, pFont, Brushes.Black, 300, 95)
                        ypos += lineheight
                        e.Graphics.DrawString(.DNI_CLI.Text, pFont, Brushes.Black, 300, 110)
                        ypos += lineheight
                        e.Graphics.DrawString(.DIRECC_CLI.Text, pFont, Brushes.Black, 300, 125)
                    End If
                    ypos += lineheight
                    e.Graphics.DrawString("Table:" & .comedor.Text & "/" & .mesa.Text, pFont, Brushes.Black, 10, 140)

                Case Else
                    If ncli.Text = "Ninguno" Then
                    Else
                        e.Graphics.DrawString(.N_CLI.Text & " " & .APE_CLI.Text, pFont, Brushes.Black, 300, 95)
                        ypos += lineheight
                        e.Graphics.DrawString(.DNI_CLI.Text, pFont, Brushes.Black, 300, 110)
                        ypos += lineheight
                        e.Graphics.DrawString(.DIRECC_CLI.Text, pFont, Brushes.Black, 300, 125)
                    End If
                    ypos += lineheight
                    e.Graphics.DrawString("Mesa: " & .comedor.Text & "/" & .mesa.Text, pFont, Brushes.Black, 10, 140)
            End Select

            ' ypos3 is the y position of the next group header, starting at 155 just below the
            ' table line. ypos2 is the y position of the next item row.
            Dim ypos2 As Integer = 195
            Dim ypos3 As Integer = 155

            Dim pivote_u As Integer
            Dim Lector As IDataReader
            Dim abierto As Boolean

            ' The main connection is closed and then reopened, so the group reader starts on a
            ' freshly opened connection. If Open throws, Form1.Conexion() is called instead.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If

            Try
                Form1.dbCon.Open()
            Catch
                Form1.Conexion()
            End Try

            Try


            Catch Ex As MySqlException
                MsgBox(Ex.Message)
                Form1.insertar_notificacion(" Error " & Ex.Message)
                Form1.gestion_de_error(Ex.Message)
                abierto = False
            End Try

            'bucle grupo
            Dim grupo As String = "grupo"

            ' Every row of the grupo table becomes a section, in the order the server returns
            ' them, since the query has no ORDER BY. A group with no matching lines still gets its
            ' header and a subtotal of 0,00.
            Dim Buscar As New MySqlCommand

            Buscar.Connection = Form1.dbCon
            Buscar.CommandText = "SELECT * FROM " & grupo & ";"
            Buscar.CommandType = CommandType.Text
            Lector = Buscar.ExecuteReader()

            Dim sum As Double

            Dim tabla As String

            While Lector.Read()

                Select Case My.Settings.idioma
                    Case "1"
                        ypos += lineheight
                        ' Each group header puts the group description at the left and the column
                        ' titles at x 320, 380 and 440. A rule is drawn 20 units lower, spanning x
                        ' 10 to 560.
                        e.Graphics.DrawString(Lector!descripcion, pFont, Brushes.Black, 10, ypos3)
                        e.Graphics.DrawString("Cant", pFont, Brushes.Black, 320, ypos3)
                        e.Graphics.DrawString("Unidad", pFont, Brushes.Black, 380, ypos3)
                        e.Graphics.DrawString("Importe", pFont, Brushes.Black, 440, ypos3)
                        ypos3 = ypos3 + 20
                        e.Graphics.DrawLine(Pens.Black, 10, ypos3, 560, ypos3)


                    Case "2"
                        ypos += lineheight
                        e.Graphics.DrawString(Lector!descripcion, pFont, Brushes.Black, 10, ypos3)
                        e.Graphics.DrawString("Quantité", pFont, Brushes.Black, 320, ypos3)
                        e.Graphics.DrawString("Unité", pFont, Brushes.Black, 380, ypos3)
                        e.Graphics.DrawString("Montant", pFont, Brushes.Black, 440, ypos3)

                        ypos3 = ypos3 + 20
                        e.Graphics.DrawLine(Pens.Black, 10, ypos3, 560, ypos3)

                    Case "3"

                        ypos += lineheight
                        ' The "3" label set reads a column named description rather than
                        ' descripcion, so the grupo table must provide that column when this
                        ' setting is active.
                        e.Graphics.DrawString(Lector!description, pFont, Brushes.Black, 10, ypos3)
                        e.Graphics.DrawString("Qty", pFont, Brushes.Black, 320, ypos3)
                        e.Graphics.DrawString("Unity", pFont, Brushes.Black, 380, ypos3)
                        e.Graphics.DrawString("Amount", pFont, Brushes.Black, 440, ypos3)

                        ypos3 = ypos3 + 20
                        e.Graphics.DrawLine(Pens.Black, 10, ypos3, 560, ypos3)

                    Case Else
                        ypos += lineheight
                        e.Graphics.DrawString(Lector!descripcion, pFont, Brushes.Black, 10, ypos3)
                        e.Graphics.DrawString("Cant", pFont, Brushes.Black, 320, ypos3)
                        e.Graphics.DrawString("Unidad", pFont, Brushes.Black, 380, ypos3)
                        e.Graphics.DrawString("Importe", pFont, Brushes.Black, 440, ypos3)
                        ypos3 = ypos3 + 20
                        e.Graphics.DrawLine(Pens.Black, 10, ypos3, 560, ypos3)


                End Select

                ' The first item row of a group starts 5 units below the header rule.
                ypos2 = ypos3 + 5


                Dim fecha As String
                Dim lector_linea As IDataReader
                fecha = Format(Now.Date, "yyyy/MM/dd")

                Select Case Form1.conn.Text
                    Case "1"
                        tabla = "l_tickets_Apar"
                    Case "2"
                        tabla = "l_tickets_apar"
                End Select

                ' The per-ticket temporary table name is built from the terminal, session and
                ' ticket fields; for example, 1, 7 and 42 give temp_linea_1_7_42. Because it is
                ' concatenated into the SQL, the three values must form a valid table name.
                Dim tabla_linea As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text

                Dim buscar_linea As New MySqlCommand
                ' A second connection is needed because Lector keeps a reader open on dbCon for
                ' the whole outer loop, and a MySqlConnection allows only one open reader at a
                ' time.
                buscar_linea.Connection = Form1.dbCon2
                ' Tipo N reads the pending lines of the current ticket from the temporary table.
                ' Tipo R reads stored lines from L_tickets for the ticket in ultitick.id_t. Only
                ' these two values set a command text.
                Select Case alta_facturas_A_clientes_tpv.tipo.Text
                    Case "N"
                        buscar_linea.CommandText = "SELECT * FROM " & tabla_linea & " where grupo = @grupo;"
                        buscar_linea.Parameters.AddWithValue("@grupo", Lector("id").ToString())

                    Case "R"
                        buscar_linea.CommandText = "SELECT ID,Desc_art,num_art,total_importe FROM L_tickets where (n_ticket = @n_ticket) and ( grupo = @grupo);"
                        buscar_linea.Parameters.AddWithValue("@n_ticket", ultitick.id_t.Text)
                        buscar_linea.Parameters.AddWithValue("@grupo", Lector("id").ToString())

                End Select

                buscar_linea.CommandType = CommandType.Text
                lector_linea = buscar_linea.ExecuteReader()

                While lector_linea.Read()

                    Select Case alta_facturas_A_clientes_tpv.tipo.Text
                        Case "N"
                            ' A row with an empty quantity is prefixed with "-> ". The prefix
                            ' counts toward the 30-character cut, so only 27 characters of such an
                            ' article are shown.
                            If lector_linea("CANT") = "" Then
                                e.Graphics.DrawString(Mid("-> " & lector_linea("articulo"), 1, 30), pFont, Brushes.Black, 10, ypos2)
                            Else
                                e.Graphics.DrawString((Mid(lector_linea("articulo"), 1, 30)), pFont, Brushes.Black, 10, ypos2)
                            End If


                            e.Graphics.DrawString(lector_linea("cant"), pFont, Brushes.Black, 340, ypos2)

                            Dim pivote_i As Integer
                            pivote_i = 445
                            Dim imp As String
                            ' imp keeps the stored text for printing, while the subtotal adds its
                            ' value rounded to two decimals. CDbl parses the text with the current
                            ' culture.
                            imp = lector_linea("importe")
                            sum = sum + Math.Round(CDbl(imp), 2)
                            Dim est As Integer

                            Dim val As String


                            Dim c As Integer
                            Dim abie As Boolean

                            Dim coma As String

                            Dim ncen As Integer
                            est = 0
                            val = ""
                            c = 0
                            ncen = 0
                            abie = False
                            coma = ""
                            ' This scan counts characters from the first comma onward, including
                            ' the comma itself and skipping spaces, within the first c characters
                            ' of imp. The count tells how many decimal digits the text already
                            ' has.
                            c = Len(Int(imp))
                            For est = 1 To c
                                val = Mid$(imp, est, 1)

                                If val = "," Or abie = True Then
                                    If val <> "" And val <> " " Then
                                        ncen = ncen + 1
                                        abie = True
                                        coma += val
                                    Else

                                    End If


                                Else

                                End If


                            Next


                            ' A count of 2 (a comma plus one digit, as in 12,5) appends 0 to give
                            ' 12,50. A count of 1 (a bare trailing comma) appends 00. A count of 0
                            ' (no comma found) appends ,00, so 12 becomes 12,00.
                            If ncen = 2 Then
                                imp = imp & "0"
                            End If
                            If ncen = 1 Then
                                imp = imp & "00"
                            End If
                            If ncen = 0 Then
                                imp = imp & ",00"
                            End If

                            ' The unit price is not stored; it is the line amount divided by the
                            ' quantity and rounded to two decimals. For example, 12,00 for 3 units
                            ' gives 4, which is padded to 4,00. Rows with an empty quantity print
                            ' no unit price.
                            Dim qmulti As String = lector_linea("cant")
                            If qmulti <> "" Then
                                Dim mul As String
                                mul = Math.Round(imp / CDbl(lector_linea("cant")), 2)

                                Dim es As Integer
                                Dim ce As String
                                Dim cen_mul As String
                                Dim abr As Boolean
                                Dim conm As Integer
                                Dim numm As Integer
                                es = 0
                                ce = ""
                                conm = 0
                                numm = 0
                                abr = False
                                cen_mul = ""
                                conm = Len(mul)
                                For es = 1 To conm
                                    ce = Mid$(mul, es, 1)

                                    If ce = "," Or abr = True Then
                                        If ce <> "" And ce <> " " Then
                                            numm = numm + 1
                                            abr = True
                                            cen_mul += ce
                                        Else

                                        End If
                                    Else

                                    End If
                                Next


                                If numm = 2 Then
                                    mul = mul & "0"
                                End If
                                If numm = 1 Then
                                    mul = mul & "00"
                                End If
                                If numm = 0 Then
                                    mul = mul & ",00"
                                End If

                                ' The unit price is right-aligned by moving its start left as the
                                ' text grows: 4,00 (length 4) starts at 393 and 12,50 (length 5)
                                ' at 387. A length outside 4 to 8 keeps the previous row's
                                ' pivote_u, which starts at 0.
                                Select Case Len(mul)

                                    Case 4
                                        pivote_u = 393
                                    Case 5
                                        pivote_u = 387
                                    Case 6
                                        pivote_u = 380
                                    Case 7
                                        pivote_u = 375
                                    Case 8
                                        pivote_u = 370
                                End Select

                                e.Graphics.DrawString(mul, pFont, Brushes.Black, pivote_u, ypos2)
                            End If

                            ' The amount is aligned the same way, ending near x 490; for example,
                            ' 123,45 (length 6) starts at 455. pivote_i is reset to 445 on each
                            ' row, so lengths outside 4 to 8 print at 445.
                            Select Case Len(imp)
                                Case 4
                                    pivote_i = 468
                                Case 5
                                    pivote_i = 462
                                Case 6
                                    pivote_i = 455
                                Case 7
                                    pivote_i = 450
                                Case 8
                                    pivote_i = 445
                            End Select

                            e.Graphics.DrawString(imp, pFont, Brushes.Black, pivote_i, ypos2)
                            ' Each item row advances 15 units, and nothing here starts a new page
                            ' when the rows run long.
                            ypos2 = ypos2 + 15
                        ' The stored-ticket branch mirrors the N branch using desc_Art, Num_art
                        ' and total_importe. Here the unit price is computed before the amount is
                        ' padded; the unpadded text parses to the same value.
                        Case "R"

                            If lector_linea("Num_art") = "" Then
                                e.Graphics.DrawString(Mid("-> " & lector_linea("desc_Art"), 1, 30), pFont, Brushes.Black, 10, ypos2)
                            Else
                                e.Graphics.DrawString((Mid(lector_linea("desc_Art"), 1, 30)), pFont, Brushes.Black, 10, ypos2)
                            End If


                            e.Graphics.DrawString(lector_linea("Num_art"), pFont, Brushes.Black, 340, ypos2)

                            Dim pivote_i As Integer
                            pivote_i = 445
                            Dim imp As String
                            imp = lector_linea("total_importe")
                            sum = sum + Math.Round(CDbl(imp), 2)
                            Dim con As Integer

                            Dim val As String


                            Dim c As Integer
                            Dim abie As Boolean
                            Dim coma As String
                            Dim ncen As Integer
                            con = 0
                            val = ""
                            c = 0
                            ncen = 0
                            abie = False
                            coma = ""
                            ' c is set here but used only by the padding scan, which runs after
                            ' the unit price is drawn.
                            c = Len(Int(imp))
                            Dim num_art_l As String = lector_linea("num_art")

                            If num_art_l <> "" Then
                                Dim mul As String
                                mul = Math.Round(imp / CDbl(lector_linea("Num_art")), 2)

                                Dim es As Integer
                                Dim ce As String
                                Dim cen_mul As String
                                Dim abr As Boolean
                                Dim conm As Integer
                                Dim numm As Integer
                                es = 0
                                ce = ""
                                conm = 0
                                numm = 0
                                abr = False
                                cen_mul = ""
                                conm = Len(mul)
                                For es = 1 To conm
                                    ce = Mid$(mul, es, 1)

                                    If ce = "," Or abr = True Then
                                        If ce <> "" And ce <> " " Then
                                            numm = numm + 1
                                            abr = True
                                            cen_mul += ce
                                        Else

                                        End If
                                    Else

                                    End If
                                Next


                                If numm = 2 Then
                                    mul = mul & "0"
                                End If
                                If numm = 1 Then
                                    mul = mul & "00"
                                End If
                                If numm = 0 Then
                                    mul = mul & ",00"
                                End If


                                Select Case Len(mul)

                                    Case 4
                                        pivote_u = 393
                                    Case 5
                                        pivote_u = 387
                                    Case 6
                                        pivote_u = 380
                                    Case 7
                                        pivote_u = 375
                                    Case 8
                                        pivote_u = 370
                                End Select

                                e.Graphics.DrawString(mul, pFont, Brushes.Black, pivote_u, ypos2)
                            End If


                            For con = 1 To c
                                val = Mid$(imp, con, 1)

                                If val = "," Or abie = True Then
                                    If val <> "" And val <> " " Then
                                        ncen = ncen + 1
                                        abie = True
                                        coma += val
                                    Else

                                    End If
                                Else

                                End If


                            Next

                            If ncen = 2 Then
                                imp = imp & "0"
                            End If
                            If ncen = 1 Then
                                imp = imp & "00"
                            End If
                            If ncen = 0 Then
                                imp = imp & ",00"
                            End If

                            Select Case Len(imp)
                                Case 4
                                    pivote_i = 468
                                Case 5
                                    pivote_i = 462
                                Case 6
                                    pivote_i = 455
                                Case 7
                                    pivote_i = 450
                                Case 8
                                    pivote_i = 445
                            End Select

                            e.Graphics.DrawString(imp, pFont, Brushes.Black, pivote_i, ypos2)

                            ypos2 = ypos2 + 15
                    End Select
                End While
                ' Closing the line reader frees dbCon2 for the next group's ExecuteReader.
                lector_linea.Close()
                lector_linea = Nothing

                ' The subtotal Double is turned into text with the current culture and then padded
                ' like the line amounts. For example, 12.5 shows as 12,50 under a comma-decimal
                ' culture.
                Dim val2 As String = sum

                Dim est2 As Integer

                Dim val3 As String


                Dim c2 As Integer
                Dim abie2 As Boolean
                Dim coma2 As String
                Dim ncen2 As Integer
                est2 = 0
                val3 = ""
                c2 = 0
                ncen2 = 0
                abie2 = False
                coma2 = ""
                c2 = Len(Int(val2))
                For est2 = 1 To c2
                    val3 = Mid$(val2, est2, 1)

                    If val3 = "," Or abie2 = True Then
                        If val3 <> "" And val3 <> " " Then
                            ncen2 = ncen2 + 1
                            abie2 = True
                            coma2 += val3
                        Else

                        End If
                    Else

                    End If

                Next

                If ncen2 = 2 Then
                    val2 = val2 & "0"
                End If
                If ncen2 = 1 Then
                    val2 = val2 & "00"
                End If
                If ncen2 = 0 Then
                    val2 = val2 & ",00"
                End If

                ' The subtotal line is indented to x 60 and always reads the descripcion column,
                ' whatever the language setting.
                e.Graphics.DrawString("Sub Total " & Lector!descripcion & " = " & val2 & " " & Form1.simbolo_moneda.Text, pFont, Brushes.Black, 60, ypos2)

                ' The sum is reset for each group, and the next group's header is placed 20 units
                ' below this subtotal.
                sum = 0

                ypos3 = ypos2 + 20

            End While
            Lector.Close()
            ' The totals footer always starts at y 735, whatever y the last group ended on.
            ypos2 = 720

            ypos2 = ypos2 + 15

            ' When this form's dto is larger than a nonzero ndto, ndto is overwritten, and the
            ' form keeps that value after printing; for example, dto 10 and ndto 5 leave ndto at
            ' 10. When ndto is "0", it is left unchanged. Both texts must convert with CDbl.
            If CDbl(dto.Text) > CDbl(ndto.Text) And ndto.Text <> "0" Then
                ndto.Text = dto.Text
            End If

            ' The discount line is omitted only when ndto is exactly the text "0", so a value such
            ' as 0,00 would still print.
            If ndto.Text <> "0" Then
                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Dto: " & ndto.Text & "%", pFont, Brushes.Black, 10, ypos2)

                    Case "2"
                        e.Graphics.DrawString("Rabais: " & ndto.Text & "%", pFont, Brushes.Black, 10, ypos2)

                    Case "3"
                        e.Graphics.DrawString("Discount: " & ndto.Text & "%", pFont, Brushes.Black, 10, ypos2)
                    Case Else
                        e.Graphics.DrawString("Dto: " & ndto.Text & "%", pFont, Brushes.Black, 10, ypos2)
                End Select
                ypos2 = ypos2 + 15
            Else

            End If

            Select Case My.Settings.idioma
                Case "1"
                    ' The tax base and the tax amount are printed exactly as the invoice form
                    ' holds them, without the two-decimal padding applied to the lines and the
                    ' total.
                    e.Graphics.DrawString("Base Imponible: " & .base_i.Text & " " & Form1.simbolo_moneda.Text, pFont, Brushes.Black, 10, ypos2)

                Case "2"
                    e.Graphics.DrawString("Assiette fiscale: " & .base_i.Text & " " & Form1.simbolo_moneda.Text, pFont, Brushes.Black, 10, ypos2)

                Case "3"
                    e.Graphics.DrawString("Taxable: " & .base_i.Text & "" & Form1.simbolo_moneda.Text, pFont, Brushes.Black, 10, ypos2)
                Case Else
                    e.Graphics.DrawString("Base Imponible: " & .base_i.Text & " " & Form1.simbolo_moneda.Text, pFont, Brushes.Black, 10, ypos2)
            End Select

            ypos2 = ypos2 + 15

            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("Iva (" & .iva.Text & " %): " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, pFont, Brushes.Black, 10, ypos2)
                Case "2"
                    e.Graphics.DrawString("Impôt (" & .iva.Text & " %): " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, pFont, Brushes.Black, 10, ypos2)
                Case "3"
                    e.Graphics.DrawString("TAX (" & .iva.Text & " %): " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, pFont, Brushes.Black, 10, ypos2)
                Case Else
                    e.Graphics.DrawString("Iva (" & .iva.Text & " %): " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, pFont, Brushes.Black, 10, ypos2)
            End Select

            ypos2 = ypos2 + 15
            ' The grand total is padded by the same comma scan before it is printed in the bold
            ' title font.
            Dim val1 As String = .total.Text

            Dim est1 As Integer

            Dim val_n As String


            Dim c1 As Integer
            Dim abie1 As Boolean
            Dim coma1 As String
            Dim ncen1 As Integer
            est1 = 0
            val_n = ""
            c1 = 0
            ncen1 = 0
            abie1 = False
            coma1 = ""
            c1 = Len(Int(val1))
            For est1 = 1 To c1
                val_n = Mid$(val1, est1, 1)

                If val_n = "," Or abie1 = True Then
                    If val_n <> "" And val_n <> " " Then
                        ncen1 = ncen1 + 1
                        abie1 = True
                        coma1 += val_n
                    Else

                    End If
                Else

                End If

            Next

            If ncen1 = 2 Then
                val1 = val1 & "0"
            End If
            If ncen1 = 1 Then
                val1 = val1 & "00"
            End If
            If ncen1 = 0 Then
                val1 = val1 & ",00"
            End If
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("TOTAL IMPORTE: " & val1 & " " & Form1.simbolo_moneda.Text, pFont_t, Brushes.Black, 10, ypos2)

                Case "2"
                    e.Graphics.DrawString("MONTANT TOTAL: " & val1 & " " & Form1.simbolo_moneda.Text, pFont_t, Brushes.Black, 10, ypos2)

                Case "3"
                    e.Graphics.DrawString("TOTAL AMOUNT: " & val1 & " " & Form1.simbolo_moneda.Text, pFont_t, Brushes.Black, 10, ypos2)
                Case Else
                    e.Graphics.DrawString("TOTAL IMPORTE: " & val1 & " " & Form1.simbolo_moneda.Text, pFont_t, Brushes.Black, 10, ypos2)
            End Select


            ypos2 = ypos2 + 20
            ' The program version is printed in 5 pt, 20 units below the total.
            e.Graphics.DrawString("D-TPV " & Form1.ver.Text, pFont_s, Brushes.Black, 10, ypos2)

            ypos2 = ypos2 + 10

            ' The closing mark is placed 160 units below the version line.
            ypos2 = ypos2 + 150

            e.Graphics.DrawString(".", pFont_derechos, Brushes.Black, 10, ypos2)

            ypos2 = ypos2 + 10

            ' This is the only page; the print job ends after this call.
            e.HasMorePages = False
            ' Only the second connection is closed here. The fonts created at the start of the
            ' call are disposed, since a new set is made on each page call.
            Form1.dbCon2.Close()
            pFont.Dispose()
            pFont_s.Dispose()
            pFont_t.Dispose()
            pFont_derechos.Dispose()
        End With
    End Sub

End Class
