' Prints an invoice page for the current point-of-sale ticket by handling a PrintPage event and
' drawing every element at fixed coordinates. The header takes its values from controls on this
' form and on alta_facturas_A_clientes_tpv, with labels chosen by My.Settings.idioma. The body
' reads each product group through Form1.dbCon. While that reader is open, it reads the group's
' lines through Form1.dbCon2 and prints quantity, unit price, amount and a per-group subtotal. The
' footer prints discount, tax base, VAT and total, then closes dbCon2 and disposes the fonts it
' created. Amounts are padded to two decimals by scanning their text for a comma.
Imports MySql.Data.MySqlClient

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrintPage handler that draws the whole invoice on one page and sets HasMorePages to False at
    ''' the end, so lines that don't fit are not carried to a second page. It needs the invoice form
    ''' to already hold the series, number, customer and totals, and it needs Form1.dbCon2 to be
    ''' usable.
    ''' </summary>
    Private Sub prt_PrintFactura_A5_nuevo(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim y As Integer
        Dim bb As Integer
        ' y1 starts at the top margin and grows by one line height per header line, but no text is
        ' placed from it; every DrawString below uses fixed coordinates.
        Dim y1 As Single = e.MarginBounds.Top
        Dim fuenteNegrita As System.Drawing.Font
        ' ffcab, the 8-point regular font, is used for nearly all text; fn (9-point bold) is used
        ' for the invoice number and the grand total, and fuente2 (5-point) for the version line.
        Dim ffcab As New Font("Arial", 8, FontStyle.Regular)
        Dim fa As Single
        Dim fuente2 As System.Drawing.Font = New Font("Arial", 5, FontStyle.Regular)
        Dim ok As Boolean
        Dim dbcom As MySqlCommand
        Dim temp As String
        Dim z As Integer
        Dim dts As IDataReader
        Dim dbcommand As MySqlCommand
        Dim tabla_grupos As String
        Dim dbcom2 As MySqlCommand
        Dim data As IDataReader
        Dim dbcommand2 As MySqlCommand
        Dim tabla_lineas As String
        Dim pos As Integer
        Dim r As Integer
        Dim ver As Integer
        Dim v As Integer
        Dim pos2 As Integer
        Dim s As Integer
        Dim z_muestra2 As String
        Dim ver2 As Integer
        Dim salto As Boolean
        Dim salto2 As Boolean
        Dim miCaracter As String
        Dim total_parcial As Double
        Dim total1 As String
        Dim pos3 As Integer
        Dim r2 As Integer
        Dim z_muestra3 As String
        Dim t As Integer
        Dim z_muestra As String
        Dim z_muestra1 As String
        Dim pos5 As Integer
        Dim t1 As Integer
        Dim z_muestra5 As String
        Dim pos4 As Integer
        Dim t2 As Integer
        Dim z_muestra4 As String
        Dim ver4 As Integer
        Dim tbl_tick2 As String
        Dim referencia As String
        ' Controls written with a leading dot belong to the invoice form; unprefixed ones such as
        ' Ntpv, nempresa, ncli, dto and ndto are members of this tpv form.
        With alta_facturas_A_clientes_tpv
            ' The reference joins series and number with a slash, so series A and number 27 give
            ' A/27.
            referencia = .serie_f.Text + "/" + .n_fact.Text
            fuenteNegrita = ffcab
            ' fa is the 8-point line height on this page's Graphics; it only feeds y1.
            fa = fuenteNegrita.GetHeight(e.Graphics)
            Dim fn As New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            Dim fcab As New Font("Arial", 5, FontStyle.Regular)

            ' Language codes are 1 Spanish, 2 French and 3 English, and any other value falls back
            ' to the Spanish labels; the same pattern repeats for every label below.
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("Factura Nº:" + referencia, fn, Brushes.Black, 10, 35)
                Case "2"
                    e.Graphics.DrawString("N ° de facture:" + referencia, fn, Brushes.Black, 10, 35)
                Case "3"
                    e.Graphics.DrawString("Invoice Number:" + referencia, fn, Brushes.Black, 10, 35)
                Case Else
                    e.Graphics.DrawString("Factura Nº:" + referencia, fn, Brushes.Black, 10, 35)
            End Select

            'Figure out the size of one line so we know where to place
            'subsequent lines when printing.
            y1 = y1 + fn.GetHeight(e.Graphics)
            y1 = y1 + fa

            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString(Form1.Local.Text + " - Tpv Nº " + Ntpv.Text, ffcab, Brushes.Black, 10, 50)
                Case "2"
                    e.Graphics.DrawString(Form1.Local.Text + " - POS: " + Ntpv.Text, ffcab, Brushes.Black, 10, 50)
                Case "3"
                    e.Graphics.DrawString(Form1.Local.Text + "- POS No." + Ntpv.Text, ffcab, Brushes.Black, 10, 50)
                Case Else
                    e.Graphics.DrawString(Form1.Local.Text + " - Tpv Nº " + Ntpv.Text, ffcab, Brushes.Black, 10, 50)
            End Select
            y1 = y1 + fa

            ' Now.ToString prints the date and time at the moment of printing, in the machine's
            ' culture format.
            e.Graphics.DrawString(Now.ToString, ffcab, Brushes.Black, 10, 65)
            y1 = y1 + fa
            e.Graphics.DrawString(nempresa.Text, ffcab, Brushes.Black, 10, 80)
            y1 = y1 + fa
            e.Graphics.DrawString(nif.Text, ffcab, Brushes.Black, 10, 95)
            y1 = y1 + fa
            e.Graphics.DrawString(telefono.Text, ffcab, Brushes.Black, 10, 110)
            y1 = y1 + fa
            e.Graphics.DrawString(direccion.Text, ffcab, Brushes.Black, 10, 125)
            y1 = y1 + fa
            ' The customer block sits in a second column at x 300. Details are skipped only when
            ' ncli holds the current language's own no-customer word, so a Spanish Ninguno would
            ' not suppress them while the language setting is French.
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("Cliente: ", ffcab, Brushes.Black, 300, 80)
                    y1 = y1 + fa
                    ' The empty Then branch leaves only the Else path drawing details: name and
                    ' surname share the line at 95, the ID goes at 110 and the address at 125.
                    If ncli.Text = "Ninguno" Then
                    Else
                        e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, ffcab, Brushes.Black, 300, 95)
                        y1 = y1 + fa
                        e.Graphics.DrawString(.DNI_CLI.Text, ffcab, Brushes.Black, 300, 110)
                        y1 = y1 + fa
                        e.Graphics.DrawString(.DIRECC_CLI.Text, ffcab, Brushes.Black, 300, 125)
                    End If
                Case "2"
                    e.Graphics.DrawString("Client: ", ffcab, Brushes.Black, 300, 80)
                    y1 = y1 + fa
                    If ncli.Text = "Aucun" Then
                    Else
                        e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, ffcab, Brushes.Black, 300, 95)
                        y1 = y1 + fa
                        e.Graphics.DrawString(.DNI_CLI.Text, ffcab, Brushes.Black, 300, 110)
                        y1 = y1 + fa
                        e.Graphics.DrawString(.DIRECC_CLI.Text, ffcab, Brushes.Black, 300, 125)
                    End If
                Case "3"
                    e.Graphics.DrawString("Customer", ffcab, Brushes.Black, 300, 80)
                    y1 = y1 + fa
                    If ncli.Text = "None" Then
                    Else
                        e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, ffcab, Brushes.Black, 300, 95)
                        y1 = y1 + fa
                        e.Graphics.DrawString(.DNI_CLI.Text, ffcab, Brushes.Black, 300, 110)
                        y1 = y1 + fa
                        e.Graphics.DrawString(.DIRECC_CLI.Text, ffcab, Brushes.Black, 300, 125)
                    End If

                Case Else
                    e.Graphics.DrawString("Cliente: ", ffcab, Brushes.Black, 300, 80)
                    y1 = y1 + fa
                    If ncli.Text = "Ninguno" Then
                    Else
                        e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, ffcab, Brushes.Black, 300, 95)
                        y1 = y1 + fa
                        e.Graphics.DrawString(.DNI_CLI.Text, ffcab, Brushes.Black, 300, 110)
                        y1 = y1 + fa
                        e.Graphics.DrawString(.DIRECC_CLI.Text, ffcab, Brushes.Black, 300, 125)
                    End If

            End Select

            'Figure out the size of one line so we know where to place
            'subsequent lines when printing.
            y1 = y1 + fa

            ' Dining room and table are printed as comedor/mesa, for example 2/14, just under the
            ' company address.
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("Mesa: " + .comedor.Text + "/" + .mesa.Text, ffcab, Brushes.Black, 10, 140)
                Case "2"
                    e.Graphics.DrawString("Table: " + .comedor.Text + "/" + .mesa.Text, ffcab, Brushes.Black, 10, 140)
                Case "3"
                    e.Graphics.DrawString("Table:" + .comedor.Text + "/" + .mesa.Text, ffcab, Brushes.Black, 10, 140)
                Case Else
                    e.Graphics.DrawString("Mesa: " + .comedor.Text + "/" + .mesa.Text, ffcab, Brushes.Black, 10, 140)
            End Select

            ' z is the top of the next group header row and y the top of the next item row; 155
            ' puts the first header just below the table line drawn at 140.
            y = 195
            z = 155
            ' The main connection is closed and then opened again before the group query; if Open
            ' throws, Form1.Conexion is called instead.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch
                Form1.Conexion()
            End Try


            Try

            Catch myerror As MySqlException

                MsgBox(myerror.Message)
                Form1.insertar_notificacion(" Error " + myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                ok = False
            End Try


            tabla_grupos = "grupo"

            dbcom = New MySqlCommand
            dbcommand = New MySqlCommand

            dbcom.Connection = Form1.dbCon
            ' Every row of grupo is read with no filter, so each group gets a header and a
            ' subtotal even when this ticket has no lines in it; such a subtotal prints as 0,00.
            dbcom.CommandText = "SELECT * FROM " + tabla_grupos & ";"
            dbcom.CommandType = CommandType.Text
            dts = dbcom.ExecuteReader()

            ' This reader keeps dbCon busy for the whole loop, which is why the per-group line
            ' query runs on the second connection.
            While dts.Read
                y1 = y1 + fa
                e.Graphics.DrawString(dts.Item("descripcion"), ffcab, Brushes.Black, 10, z)


                ' Column headings go on the group row: quantity at 320, unit price at 380 and
                ' amount at 440. The values below are placed near these columns.
                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Cant", ffcab, Brushes.Black, 320, z)
                        e.Graphics.DrawString("Unidad", ffcab, Brushes.Black, 380, z)
                        e.Graphics.DrawString("Importe", ffcab, Brushes.Black, 440, z)
                    Case "2"
                        e.Graphics.DrawString("Quantité", ffcab, Brushes.Black, 320, z)
                        e.Graphics.DrawString("Unité", ffcab, Brushes.Black, 380, z)
                        e.Graphics.DrawString("Montant", ffcab, Brushes.Black, 440, z)
                    Case "3"
                        e.Graphics.DrawString("Qty", ffcab, Brushes.Black, 320, z)
                        e.Graphics.DrawString("Unity", ffcab, Brushes.Black, 380, z)
                        e.Graphics.DrawString("Amount", ffcab, Brushes.Black, 440, z)
                    Case Else
                        e.Graphics.DrawString("Cant", ffcab, Brushes.Black, 320, z)
                        e.Graphics.DrawString("Unidad", ffcab, Brushes.Black, 380, z)
                        e.Graphics.DrawString("Importe", ffcab, Brushes.Black, 440, z)


                End Select
                ' The header row is 20 units high; a rule from x 10 to 560 closes it, and the
                ' first item starts 5 units below the rule.
                z = z + 20
                e.Graphics.DrawLine(Pens.Black, 10, z, 560, z)
                y = z + 5
                Dim fecha As Date = Now
                Dim fecha_sql As String
                fecha_sql = Format(fecha.Date, "yyyy/MM/dd")


                Select Case Form1.conn.Text
                    Case "1"
                        tbl_tick2 = "l_tickets_Apar"
                    Case "2"
                        tbl_tick2 = "l_tickets_apar"
                End Select

                ' Table names can't be bound as parameters, so the temp table name is built from
                ' the POS, session and ticket numbers: POS 1, session 5 and ticket 12 give
                ' temp_linea_1_5_12. The group id is still passed as @grupo.
                tabla_lineas = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
                dbcommand2 = New MySqlCommand
                dbcom2 = New MySqlCommand

                ' The method never opens dbCon2; it only closes it at the end, so the connection
                ' must already be open when printing starts.
                dbcommand2.Connection = Form1.dbCon2

                ' With tipo N, the lines come from the ticket's temp table. With tipo R, they come
                ' from L_tickets for the ticket id in ultitick.id_t. Any other tipo sets no
                ' command text. A new command is built for each group, so parameters don't pile up
                ' across iterations.
                Select Case alta_facturas_A_clientes_tpv.tipo.Text
                    Case "N"
                        dbcommand2.CommandText = "SELECT * FROM " + tabla_lineas + " where grupo = @grupo;"
                        dbcommand2.Parameters.AddWithValue("@grupo", dts.Item("id").ToString)
                    Case "R"
                        ' Both the ticket id and the group id are bound as parameters rather than
                        ' spliced into the SQL text.
                        dbcommand2.CommandText = "SELECT ID,Desc_art,num_art,total_importe FROM L_tickets where " + "(n_ticket = @n_ticket) and ( grupo = @grupo);"
                        dbcommand2.Parameters.AddWithValue("@n_ticket", ultitick.id_t.Text)
                        dbcommand2.Parameters.AddWithValue("@grupo", dts.Item("id").ToString)
                End Select
                dbcommand2.CommandType = CommandType.Text
                data = dbcommand2.ExecuteReader
                While data.Read

                    Select Case alta_facturas_A_clientes_tpv.tipo.Text
                        Case "N"
                            ' A row with an empty quantity gets an arrow prefix and, further down,
                            ' no unit price. The name is cut to 30 characters, prefix included.
                            If data.Item("CANT") = "" Then
                                e.Graphics.DrawString(Mid("-> " & data.Item("articulo"), 1, 30), ffcab, Brushes.Black, 10, y)
                                'IMPRESION DE FACTURA_nuevo
                            Else
                                e.Graphics.DrawString(Mid(data.Item("articulo"), 1, 30), ffcab, Brushes.Black, 10, y)

                            End If
                            ' The quantity is printed as stored, at x 340, without formatting.
                            e.Graphics.DrawString(data.Item("cant"), ffcab, Brushes.Black, 340, y)
                            ver2 = 445
                            ' The amount is kept as raw text for display, while its value rounded
                            ' to two decimals is added to the group's running subtotal.
                            z_muestra2 = data.Item("importe")
                            total_parcial += Math.Round(CDbl(z_muestra2), 2)

                            pos2 = 0
                            miCaracter = ""
                            s = 0
                            t2 = 0
                            salto = False
                            z_muestra4 = ""
                            ' Padding scan: characters from the first comma onward are counted in
                            ' t2 over the first Len(Int(value)) positions, and the count decides
                            ' the suffix. The comma is taken as the decimal separator, so the text
                            ' must be in a culture that writes decimals with a comma.
                            s = Len(Int(z_muestra2))
                            For r2 = 1 To s
                                miCaracter = Mid$(z_muestra2, r2, 1) ' Extrae caracter
                                If miCaracter = "," Or salto = True Then ' Toma los valores de cada caracter.
                                    If miCaracter <> "" And miCaracter <> " " Then
                                        t2 = t2 + 1
                                        salto = True
                                        z_muestra4 += miCaracter
                                    Else
                                    End If
                                Else
                                End If ' Acumula los valores que no sean null.
                            Next r2
                            ' Suffix by count: 2 (comma plus one digit, as in 12,5) adds one 0,
                            ' giving 12,50; 1 (comma only) adds 00; 0 (no comma seen) adds ,00,
                            ' turning 12 into 12,00. A count of 3 or more leaves the text as it
                            ' is.
                            If t2 = 2 Then
                                z_muestra2 = z_muestra2 & "0"
                            End If
                            If t2 = 1 Then
                                z_muestra2 = z_muestra2 & "00"
                            End If
                            If t2 = 0 Then
                                z_muestra2 = z_muestra2 & ",00"
                            End If

                            ' temp holds the quantity text; when it is empty, the unit price is
                            ' skipped, so the division below never runs on an empty quantity.
                            temp = (data.Item("cant"))

                            If temp <> "" Then
                                ' Unit price is the amount divided by the quantity and rounded to
                                ' two decimals: 15,00 over 2 gives 7,5, which the padding below
                                ' turns into 7,50.
                                z_muestra3 = Math.Round(CDbl(z_muestra2) / CDbl(data.Item("cant")), 2)
                                pos3 = 0
                                miCaracter = ""
                                r = 0
                                t1 = 0
                                salto = False
                                z_muestra1 = ""
                                ' This is the same comma scan as for the amount, run on the unit
                                ' price text and counted in t1.
                                r = Len(Int(z_muestra3))
                                For r2 = 1 To r
                                    miCaracter = Mid$(z_muestra3, r2, 1) ' Extrae caracter
                                    If miCaracter = "," Or salto = True Then ' Toma los valores de cada caracter.
                                        If miCaracter <> "" And miCaracter <> " " Then
                                            t1 = t1 + 1
                                            salto = True
                                            z_muestra1 += miCaracter
                                        Else
                                        End If
                                    Else
                                    End If ' Acumula los valores que no sean null.
                                Next r2
                                If t1 = 2 Then
                                    z_muestra3 = z_muestra3 & "0"
                                End If
                                If t1 = 1 Then
                                    z_muestra3 = z_muestra3 & "00"
                                End If
                                If t1 = 0 Then
                                    z_muestra3 = z_muestra3 & ",00"
                                End If
                                ' Rough right alignment: each extra character moves the text about
                                ' 5 to 7 units left, so 7,50 (length 4) starts at 393 and 12,50
                                ' (length 5) at 387. Lengths outside 4 to 8 leave bb at whatever
                                ' an earlier row set.
                                Select Case Len(z_muestra3) - 4
                                    Case 0
                                        bb = 393
                                    Case 1
                                        bb = 387
                                    Case 2
                                        bb = 380
                                    Case 3
                                        bb = 375
                                    Case 4
                                        bb = 370
                                End Select
                                e.Graphics.DrawString(z_muestra3, ffcab, Brushes.Black, bb, y)
                            Else
                            End If

                            ' The amount column is aligned the same way: 15,00 has length 5, so it
                            ' starts at 462. ver2 was preset to 445, which lengths outside 4 to 8
                            ' keep.
                            Select Case Len(z_muestra2) - 4
                                Case 0
                                    ver2 = 468
                                Case 1
                                    ver2 = 462
                                Case 2
                                    ver2 = 455
                                Case 3
                                    ver2 = 450
                                Case 4
                                    ver2 = 445
                            End Select

                            ' The amount is drawn last on the row, and the row then advances 15
                            ' units.
                            e.Graphics.DrawString(z_muestra2, ffcab, Brushes.Black, ver2, y)
                            y = y + 15
                        Case "R"
                            ' Same layout as the N branch, but the fields come from L_tickets:
                            ' desc_Art for the name, Num_art for the quantity and total_importe
                            ' for the amount.
                            If data.Item("Num_art") = "" Then
                                e.Graphics.DrawString(Mid("-> " & data.Item("desc_Art"), 1, 30), ffcab, Brushes.Black, 10, y)
                                'IMPRESION DE FACTURA_Rescate
                            Else
                                e.Graphics.DrawString(Mid(data.Item("desc_Art"), 1, 30), ffcab, Brushes.Black, 10, y)

                            End If
                            e.Graphics.DrawString(data.Item("Num_art"), ffcab, Brushes.Black, 340, y)
                            ver4 = 445
                            z_muestra4 = data.Item("total_importe")
                            ' The subtotal accumulates the rounded amount, just as in the N
                            ' branch.
                            total_parcial += Math.Round(CDbl(z_muestra4), 2)

                            pos4 = 0
                            miCaracter = ""
                            t = 0
                            t2 = 0
                            salto = False
                            z_muestra1 = ""
                            ' The amount's scan length t is taken before the unit price is worked
                            ' out, and the amount is padded only afterwards. The unit-price scan
                            ' uses its own flag salto2, so the salto flag set to False here is
                            ' untouched when the amount scan runs.
                            t = Len(Int(z_muestra4))
                            temp = (data.Item("num_art"))
                            If temp <> "" Then
                                ' Unit price is total_importe divided by Num_art and rounded to
                                ' two decimals: 9,00 over 3 gives 3, which has no comma and so
                                ' pads to 3,00.
                                z_muestra5 = Math.Round(CDbl(z_muestra4) / CDbl(data.Item("Num_art")), 2)
                                pos5 = 0
                                miCaracter = ""
                                r = 0
                                t1 = 0
                                salto2 = False
                                z_muestra = ""
                                r = Len(Int(z_muestra5))
                                For r2 = 1 To r
                                    miCaracter = Mid$(z_muestra5, r2, 1) ' Extrae caracter
                                    If miCaracter = "," Or salto2 = True Then ' Toma los valores de cada caracter.
                                        If miCaracter <> "" And miCaracter <> " " Then
                                            t1 = t1 + 1
                                            salto2 = True
                                            z_muestra += miCaracter
                                        Else
                                        End If
                                    Else
                                    End If ' Acumula los valores que no sean null.
                                Next r2
                                If t1 = 2 Then
                                    z_muestra5 = z_muestra5 & "0"
                                End If
                                If t1 = 1 Then
                                    z_muestra5 = z_muestra5 & "00"
                                End If
                                If t1 = 0 Then
                                    z_muestra5 = z_muestra5 & ",00"
                                End If


                                ' Unit price alignment is identical to the N branch: length 4
                                ' starts at 393, and each extra character shifts it left.
                                Select Case Len(z_muestra5) - 4
                                    Case 0
                                        bb = 393
                                    Case 1
                                        bb = 387
                                    Case 2
                                        bb = 380
                                    Case 3
                                        bb = 375
                                    Case 4
                                        bb = 370
                                End Select
                                e.Graphics.DrawString(z_muestra5, ffcab, Brushes.Black, bb, y)
                            Else
                            End If

                            ' The amount for the R branch is padded here, counting from the comma
                            ' into t2 exactly as in the N branch.
                            For pos4 = 1 To t
                                miCaracter = Mid$(z_muestra4, pos4, 1) ' Extrae caracter
                                If miCaracter = "," Or salto = True Then ' Toma los valores de cada caracter.
                                    If miCaracter <> "" And miCaracter <> " " Then
                                        t2 = t2 + 1
                                        salto = True
                                        z_muestra1 += miCaracter
                                    Else
                                    End If
                                Else
                                End If ' Acumula los valores que no sean null.
                            Next pos4
                            If t2 = 2 Then
                                z_muestra4 = z_muestra4 & "0"
                            End If

                            If t2 = 1 Then
                                z_muestra4 = z_muestra4 & "00"
                            End If
                            If t2 = 0 Then
                                z_muestra4 = z_muestra4 & ",00"
                            End If

                            ' The amount is aligned as in the N branch: 120,00 (length 6) starts
                            ' at 455.
                            Select Case Len(z_muestra4) - 4
                                Case 0
                                    ver4 = 468
                                Case 1
                                    ver4 = 462
                                Case 2
                                    ver4 = 455
                                Case 3
                                    ver4 = 450
                                Case 4
                                    ver4 = 445
                            End Select

                            e.Graphics.DrawString(z_muestra4, ffcab, Brushes.Black, ver4, y)

                            y = y + 15

                    End Select
                End While

                ' Closing the line reader frees dbCon2 for the next group's query; a second reader
                ' cannot be opened on a MySQL connection while one is still open.
                data.Close()
                data = Nothing
                ' The subtotal Double is turned into text in the current culture and padded like
                ' the item amounts, so 22,5 becomes 22,50.
                temp = total_parcial
                pos5 = 0
                miCaracter = ""
                r = 0
                t1 = 0
                salto = False
                z_muestra5 = ""
                ' This is the same comma scan, run on the subtotal text and counted in t1.
                r = Len(Int(temp))
                For r2 = 1 To r
                    miCaracter = Mid$(temp, r2, 1) ' Extrae caracter.
                    If miCaracter = "," Or salto = True Then ' Toma los valores de cada caracter.
                        If miCaracter <> "" And miCaracter <> " " Then
                            t1 = t1 + 1
                            salto = True
                            z_muestra5 += miCaracter
                        Else
                        End If
                    Else
                    End If
                Next r2
                If t1 = 2 Then
                    temp = temp & "0"
                End If
                If t1 = 1 Then
                    temp = temp & "00"
                End If
                If t1 = 0 Then
                    temp = temp & ",00"
                End If


                ' The subtotal is printed on the row after the group's last item, followed by the
                ' currency symbol from Form1.
                e.Graphics.DrawString("Sub Total " & dts.Item("descripcion") & " = " & temp & " " & Form1.simbolo_moneda.Text, ffcab, Brushes.Black, 60, y)

                ' The subtotal is reset so each group's total covers only its own lines, and the
                ' next header starts 20 units below this subtotal.
                total_parcial = 0
                z = y + 20
            End While
            ' dts is closed here, but dbCon is left open when the method ends; only dbCon2 is
            ' closed below.
            dts.Close()


            ' The footer starts at a fixed 735, no matter how far down the item rows reached.
            y = 720
            y = y + 15
            ' A larger discount in dto replaces ndto on the form itself, unless ndto is 0. For
            ' example, dto 10 and ndto 5 set ndto to 10 and print Dto: 10%. Both texts go through
            ' CDbl, so each must hold a number.
            If CDbl(dto.Text) > CDbl(ndto.Text) And ndto.Text <> "0" Then
                ndto.Text = dto.Text
            End If

            ' When ndto is 0, no discount line is printed and the tax base moves up to take its
            ' row.
            If ndto.Text <> "0" Then

                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Dto: " + ndto.Text + "%", ffcab, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Rabais: " + ndto.Text + "%", ffcab, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("Discount: " + ndto.Text + "%", ffcab, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("Dto: " + ndto.Text + "%", ffcab, Brushes.Black, 10, y)
                End Select


                y = y + 15

            Else
            End If


            ' Tax base, VAT and total come ready-made from the invoice form; nothing here derives
            ' them from the printed lines or the group subtotals.
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("Base Imponible: " + .base_i.Text + " " + Form1.simbolo_moneda.Text, ffcab, Brushes.Black, 10, y)

                Case "2"
                    e.Graphics.DrawString("Assiette fiscale: " + .base_i.Text + " " + Form1.simbolo_moneda.Text, ffcab, Brushes.Black, 10, y)

                Case "3"
                    e.Graphics.DrawString("Taxable: " + .base_i.Text + " " + Form1.simbolo_moneda.Text, ffcab, Brushes.Black, 10, y)

                Case Else
                    e.Graphics.DrawString("Base Imponible: " + .base_i.Text + " " + Form1.simbolo_moneda.Text, ffcab, Brushes.Black, 10, y)

            End Select


            y = y + 15

            ' The VAT line shows the rate and the tax amount, such as Iva (21 %): 4,20 followed by
            ' the currency symbol.
            Select Case My.Settings.idioma
                Case "1"

                    e.Graphics.DrawString("Iva (" + .iva.Text + _
                                          " %): " + .imp_iva.Text + _
                                          " " + Form1.simbolo_moneda.Text, ffcab, Brushes.Black, 10, y)
                Case "2"
                    e.Graphics.DrawString("Impôt (" + .iva.Text + _
                                          " %): " + .imp_iva.Text + _
                                          " " + Form1.simbolo_moneda.Text, ffcab, Brushes.Black, 10, y)
                Case "3"
                    e.Graphics.DrawString("VAT (" + .iva.Text + _
                                          "%): " + .imp_iva.Text + _
                                          " " + Form1.simbolo_moneda.Text, ffcab, Brushes.Black, 10, y)
                Case Else
                    e.Graphics.DrawString("Iva (" + .iva.Text + _
                                          " %): " + .imp_iva.Text + _
                                          " " + Form1.simbolo_moneda.Text, ffcab, Brushes.Black, 10, y)
            End Select

            y = y + 15


            ' The invoice total gets the same comma-based padding before it is printed.
            total1 = .total.Text
            pos = 0
            miCaracter = ""
            ver = 0
            v = 0
            salto = False
            temp = ""
            ' ver bounds the scan and v counts characters from the comma onward; the suffix rule
            ' matches the item amounts, so 25 becomes 25,00.
            ver = Len(Int(total1))

            For r = 1 To ver
                miCaracter = Mid$(total1, r, 1) ' Extrae caracter.
                If miCaracter = "," Or salto = True Then ' Toma los valores de cada caracter.
                    If miCaracter <> "" And miCaracter <> " " Then
                        v = v + 1
                        salto = True
                        temp += miCaracter
                    Else
                    End If
                Else
                End If
            Next r
            If v = 2 Then
                total1 = total1 & "0"
            End If
            If v = 1 Then
                total1 = total1 & "00"
            End If
            If v = 0 Then
                total1 = total1 & ",00"
            End If

            ' The total is drawn in fn, the 9-point bold font, so it stands out from the 8-point
            ' lines around it.
            Select Case My.Settings.idioma
                Case "1"

                    e.Graphics.DrawString("TOTAL IMPORTE: " + total1 & " " & Form1.simbolo_moneda.Text, fn, Brushes.Black, 10, y)

                Case "2"
                    e.Graphics.DrawString("MONTANT TOTAL: " + total1 & " " & Form1.simbolo_moneda.Text, fn, Brushes.Black, 10, y)
                Case "3"
                    e.Graphics.DrawString("TOTAL AMOUNT: " + total1 & " " & Form1.simbolo_moneda.Text, fn, Brushes.Black, 10, y)

                Case Else
                    e.Graphics.DrawString("TOTAL IMPORTE: " + total1 & " " & Form1.simbolo_moneda.Text, fn, Brushes.Black, 10, y)

            End Select

            y = y + 15

            ' The bank account number from the empresa form is printed only when the
            ' Impri_n_cuenta setting is the text 1.
            If My.Settings.Impri_n_cuenta = "1" Then
                e.Graphics.DrawString(empresa.n_cuenta.Text, ffcab, Brushes.Black, 10, y)
                y = y + 15
            End If

            ' The program version line uses the 5-point font; the period drawn 160 units lower is
            ' the last thing placed on the page.
            e.Graphics.DrawString("D-TPV " + Form1.ver.Text, fuente2, Brushes.Black, 10, y)
            y = y + 10
            y = y + 150
            e.Graphics.DrawString(".", fcab, Brushes.Black, 10, y)
            y = y + 10

            ' This handler never sets HasMorePages to True, so the print job always ends after
            ' this page.
            e.HasMorePages = False

            ' dbCon2 is closed only after every line reader has been closed.
            Form1.dbCon2.Close()
            ' The fonts built in this method are disposed here; fuenteNegrita points at ffcab, so
            ' it must not be used after this.
            fn.Dispose()
            fcab.Dispose()
            ffcab.Dispose()
            fuente2.Dispose()
        End With

    End Sub
End Class
