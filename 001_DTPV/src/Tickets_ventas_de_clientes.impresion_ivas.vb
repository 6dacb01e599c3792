' Prints a one-page sales summary with tax broken out by rate, for tickets chosen in the
' Filtro_busqueda_ALBARANES_TICKETS_de_clientes form. The handler's signature fits a
' PrintDocument.PrintPage event. It builds a query on tickets from that form's filter choices and
' reads the matching tickets on Form1.dbCon. For each ticket it reads the ticket's l_tickets lines
' on a second connection, Form1.dbCon2, and adds each line's tax-included price to one of seven
' totals, chosen by the line's tax code. It then draws this form's total fields, and a base and
' tax amount for every rate whose total is above zero. Every label is picked from
' My.Settings.idioma.
Partial Public Class Tickets_ventas_de_clientes
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------
    '   Imprimimos con ivas desglosados
    '----------------------------------------------------------------------------------------
    Private Sub prt_PrintPage_ivas(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ok2 As Boolean
        Dim fecha_lista, fechal As String
        Dim formato2, formato3 As Font
        Dim alt_letra As Single
        Dim cadena As String
        Dim tipo_iva, cadena_iva As String

        ' Datos cabeceras listado detallado
        Dim cabecera_empresa_letra As Font
        Dim cabecera_datos_letra As Font

        ' Declared but never read or written in this handler; the split into cash and card totals
        ' comes from the totvc and totvtc fields instead.
        Dim tarjeta As Boolean    ' variable para saber si es vta tarjeta para asi separar las dos columnas 1= encontradas vtas con tarjeta

        ' Vertical drawing position in page units. It starts at the Integer default of 0, not at
        ' the margin, and every row adds a fixed step to it.
        Dim y As Integer
        Dim x As String

        ' Holds the position of the first space in the client item's text, used to cut the client
        ' code out of it.
        Dim ini_sql_uni As Integer
        Dim tot_uni As Integer

        ' Running total of tax-included prices for lines with tax code "0". The six totals below
        ' match codes "1" to "6" in order. All seven start at 0 and only grow while the lines are
        ' read.
        Dim v_base_im As Double
        Dim v_iva, v_iva3, v_iva5, v_iva6 As Double
        Dim v_re, v_re3 As Double

        ' peches de la aplicacion
        Dim dq As Boolean
        ' Always True. It is compared with My.Settings.impr_ticket_enri further down, so that
        ' branch runs exactly when the setting is True.
        dq = True

        Dim margen_superior As Single = e.MarginBounds.Top
        Dim margen_izquierdo As Single = e.MarginBounds.Left

        Dim my_font, my_font1 As Font

        ' These fonts are created on every printed page, so each exit path below disposes them.
        my_font = New Font("Arial", 8, FontStyle.Regular)
        my_font1 = New Font("Arial", 7, FontStyle.Regular)



        ' Datos cabeceras listado detallado

        Dim titulo As String

        ' idioma "1" picks Spanish, "2" French and "3" English. Any other value, including an
        ' empty setting, falls back to the Spanish text.
        Select Case My.Settings.idioma
            Case "1"
                titulo = "Listado de Ventas con IVAS desglosados"
            Case "2"
                titulo = "Liste des ventes aux ventilées IVAS"
            Case "3"
                titulo = "List Sales taxes disaggregated"
            Case Else
                titulo = "Listado de Ventas con IVAS desglosados"
        End Select


        formato2 = my_font
        ' Line height of the 8-point font measured on the printer's Graphics. It only feeds
        ' margen_superior, which nothing drawn here reads.
        alt_letra = formato2.GetHeight(e.Graphics)

        ' Bold 9-point font for the four summary totals. The 5-point font is used only for the
        ' version footer.
        formato3 = New Font("Arial", 9, FontStyle.Bold)
        cabecera_empresa_letra = New Font("Arial", 5, FontStyle.Regular)

        ' Two steps of 15 leave the first 30 units of the page blank above the report title.
        y = y + 15

        y = y + 15



        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("Informe: " + titulo, my_font, Brushes.Black, 10, y)
            Case "2"
                e.Graphics.DrawString("Rapport: " + titulo, my_font, Brushes.Black, 10, y)
            Case "3"
                e.Graphics.DrawString("Report:" + titulo, my_font, Brushes.Black, 10, y)
            Case Else
                e.Graphics.DrawString("Informe: " + titulo, my_font, Brushes.Black, 10, y)
        End Select

        y = y + 15

        ' Para los ivas y bases imponible
        y = y + 35
        ' The title is drawn at a fixed x of 10, and everything else uses y. The margins read from
        ' e.MarginBounds do not move anything drawn here.
        margen_superior = margen_superior + alt_letra

        Dim ivas1 As String
        y = y + 5
        fechal = Format(Now().Date, "yyyy/MM/dd")
        Dim cadena1 As Integer

        ' The shared connection is closed before opening, because Open on an already open
        ' connection throws. Closing a closed connection does nothing.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            ok2 = False   'si hemos encontrado el valor
            my_font.Dispose()
            my_font1.Dispose()
            formato3.Dispose()
            cabecera_empresa_letra.Dispose()
            Exit Sub
        End Try

        ' C O N S U L T A     P A R A   V A L O R E S
        '---------------------------------------------------------------------------------

        With Filtro_busqueda_ALBARANES_TICKETS_de_clientes

            Dim valor_filtro_vend As String
            Dim valor1 As String
            Dim FilaCabecera As Integer
            Dim tip As String

            Dim sel_local As String


            Dim miComando As MySql.Data.MySqlClient.MySqlCommand
            miComando = New MySql.Data.MySqlClient.MySqlCommand

            ' Index 0 of the client list means all clients and becomes "0". Otherwise the client
            ' code is the text before the first space. For example, the item "125 Cliente" gives
            ' "125". If the item text has no space, valor1 is never assigned.
            If .cliente.SelectedIndex > 0 Then
                FilaCabecera = Len(.cliente.SelectedItem.ToString())
                For z As Integer = 1 To FilaCabecera
                    tip = Mid(.cliente.SelectedItem.ToString, z, 1)
                    If tip = " " Then
                        ini_sql_uni = z - 1
                        valor1 = Mid(.cliente.SelectedItem.ToString, 1, ini_sql_uni)
                        Exit For
                    End If
                Next z
            Else
                valor1 = "0"
            End If

            ' SelectedIndex is an Integer stored as text, so these hold list positions such as "0"
            ' or "3", not item text. Position 0 means no filter, and -1, meaning nothing selected,
            ' also counts as a filter value.
            sel_local = .ComboBox1.SelectedIndex
            Dim sel_usuario As String
            sel_usuario = .usuarioslistados.SelectedIndex

            valor_filtro_vend = .vendedor.SelectedIndex

            Dim valor_filtro As String
            valor_filtro = valor1

            Dim estado_check As Boolean
            ' CheckState becomes Boolean: Unchecked gives False, while Checked and Indeterminate
            ' both give True. True keeps voided tickets, and False adds anulado <> '1' to every
            ' query below.
            estado_check = .CheckBox1.CheckState

            ' First choice, by shop and terminal. With no shop chosen, the filter is on date only.
            ' A shop alone adds local. A shop and a user also add tpv. Any other combination
            ' leaves CommandText as it was, and the seller or client blocks below may then set it.
            If sel_local = "0" And valor_filtro_vend = "0" And valor_filtro = "0" Then

                If estado_check = True Then

                    miComando.CommandText = ("SELECT * FROM tickets where (fecha between @fecha1 And @fecha2)")
                Else

                    miComando.CommandText = ("SELECT * FROM tickets where (fecha between @fecha1 And @fecha2) and ( anulado <> '1')")
                End If


            ElseIf sel_local <> "0" And sel_usuario = "0" And valor_filtro = "0" Then

                If estado_check = True Then

                    miComando.CommandText = ("SELECT * FROM tickets where (local = @local)and (fecha between @fecha1 And @fecha2)")
                Else

                    miComando.CommandText = ("SELECT * FROM tickets where (local = @local)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')")
                End If

            ElseIf sel_local <> 0 And sel_usuario <> 0 Then

                If estado_check = True Then

                    miComando.CommandText = ("SELECT * FROM tickets where (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2)")
                Else

                    miComando.CommandText = ("SELECT * FROM tickets where (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')")
                End If
            Else

            End If


            ' When a seller is chosen with no client, this replaces whatever the first
            ' block set.
            If valor_filtro_vend <> "0" And valor_filtro = "0" Then

                If estado_check = True Then

                    ' Seller and date only. The nested checks below narrow this to a shop, or to a
                    ' shop and terminal, when those are chosen too.
                    miComando.CommandText = ("SELECT * FROM tickets where (vendedor = @vendedor) and (fecha between @fecha1 And @fecha2)")
                Else

                    miComando.CommandText = ("SELECT * FROM tickets where (vendedor = @vendedor) and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')")
                End If

                If sel_local <> "0" And sel_usuario = "0" Then

                    If estado_check = True Then

                        miComando.CommandText = ("SELECT * FROM tickets where (vendedor = @vendedor)and (local = @local)and (fecha between @fecha1 And @fecha2)")
                    Else

                        miComando.CommandText = ("SELECT * FROM tickets where (vendedor = @vendedor)and (local = @local)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')")
                    End If

                ElseIf sel_local <> 0 And sel_usuario <> 0 Then

                    If estado_check = True Then

                        miComando.CommandText = ("SELECT * FROM tickets where (vendedor = @vendedor) and (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2)")
                    Else

                        miComando.CommandText = ("SELECT * FROM tickets where (vendedor = @vendedor) and (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')")
                    End If
                Else

                End If

            End If


            ' Checked last, so a chosen client replaces every earlier query. The shop, terminal
            ' and seller filters are then ignored.
            If valor_filtro <> "0" Then

                If estado_check = True Then

                    miComando.CommandText = ("SELECT * FROM tickets where (cliente = @cliente) and (fecha between @fecha1 And @fecha2)")
                Else

                    miComando.CommandText = ("SELECT * FROM tickets where (cliente = @cliente) and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')")
                End If
            End If

            ' All six parameters are added whatever query was picked, and each query names only
            ' the ones it needs. The dates are passed as the date controls' text, and between
            ' includes both end dates.
            miComando.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            miComando.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)
            miComando.Parameters.AddWithValue("@local", sel_local)
            miComando.Parameters.AddWithValue("@tpv", sel_usuario)
            miComando.Parameters.AddWithValue("@vendedor", valor_filtro_vend)
            miComando.Parameters.AddWithValue("@cliente", valor_filtro)

            ' Ticket headers are read on dbCon while each ticket's lines are read on dbCon2. MySql
            ' Connector/NET lets a connection hold only one open reader at a time, so the nested
            ' read needs its own connection.
            miComando.Connection = Form1.dbCon
            miComando.CommandType = CommandType.Text

            Dim miDR As IDataReader
            Try
                miDR = miComando.ExecuteReader()
            Catch myerror As MySql.Data.MySqlClient.MySqlException
                MsgBox(myerror.Message)
                Form1.insertar_notificacion(" Error " & myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                my_font.Dispose()
                my_font1.Dispose()
                formato3.Dispose()
                cabecera_empresa_letra.Dispose()
                Exit Sub
            End Try


            ' One pass per matching ticket header. The per-rate totals add up across all tickets
            ' in the range.
            While miDR.Read

                ' dbCon2 is closed and reopened for every ticket, so it is in a known closed state
                ' before each Open.
                If Not Form1.dbCon2 Is Nothing Then
                    Form1.dbCon2.Close()
                End If

                Form1.dbCon2.Open()

                ' consulta para traer las l_tickets de ese albaran
                Dim miComando2 As MySql.Data.MySqlClient.MySqlCommand

                miComando2 = New MySql.Data.MySqlClient.MySqlCommand
                miComando2.Connection = Form1.dbCon2
                miComando2.CommandText = "SELECT * FROM l_tickets where n_ticket = @n_ticket;"
                ' Lines are matched to their header by the header's n_Ticket value.
                miComando2.Parameters.AddWithValue("@n_ticket", miDR("n_Ticket"))
                miComando2.CommandType = CommandType.Text


                Dim miDR2 As IDataReader
                miDR2 = miComando2.ExecuteReader()

                ' While para meter las ventas de este albaran en los returns
                While miDR2.Read

                    Dim caso As Object
                    ' iva_art is compared as text with "0" to "6". Lines with any other code, or
                    ' with no code, are skipped and appear in no tax total.
                    caso = miDR2("iva_art")

                    Select Case caso
                        Case "0"
                            ' Precio_CIVA is added as stored, including tax, so each total is
                            ' gross. The base and the tax are split out only when printing.
                            v_base_im = v_base_im + CDbl(miDR2("Precio_CIVA"))
                        Case "1"
                            v_iva = v_iva + CDbl(miDR2("Precio_CIVA"))
                        Case "2"
                            v_iva3 = v_iva3 + CDbl(miDR2("Precio_CIVA"))
                        Case "3"
                            v_iva5 = v_iva5 + CDbl(miDR2("Precio_CIVA"))
                        Case "4"
                            v_iva6 = v_iva6 + CDbl(miDR2("Precio_CIVA"))
                        Case "5"
                            v_re = v_re + CDbl(miDR2("Precio_CIVA"))
                        Case "6"
                            v_re3 = v_re3 + CDbl(miDR2("Precio_CIVA"))

                    End Select

                End While

                ' The line reader and its connection are closed before the next header is read,
                ' which lets the loop reopen dbCon2 for the next ticket.
                miDR2.Close()
                Form1.dbCon2.Close()


            End While

            ' Only the header reader is closed here, and dbCon stays as it is.
            miDR.Close()


            y = y + 15

            ' cadena1 is the x position of the amount column, chosen from the length of the cash
            ' total's text. A longer amount moves left so its right edge stays near the same
            ' place. For example, "12.50" has length 5, so case 1 applies and gives 339 without
            ' the setting, or 204 with it. Lengths outside 4 to 8 match no case and leave cadena1
            ' at its starting value of 0.
            If My.Settings.impr_ticket_enri = False Then
                Select Case Len(totvc.Text) - 4
                    Case 0
                        cadena1 = 345
                    Case 1
                        cadena1 = 339
                    Case 2
                        cadena1 = 332
                    Case 3
                        cadena1 = 325
                    Case 4
                        cadena1 = 320
                End Select

            Else

                ' Same idea as above with smaller x positions when impr_ticket_enri is True, since
                ' dq is always True.
                If My.Settings.impr_ticket_enri = dq Then
                    Select Case Len(totvc.Text) - 4
                        Case 0
                            cadena1 = 210
                        Case 1
                            cadena1 = 204
                        Case 2
                            cadena1 = 197
                        Case 3
                            cadena1 = 190
                        Case 4
                            cadena1 = 185
                    End Select
                End If


            End If


            y = y + 20


            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("TOTAL Ventas Contado:", formato3, Brushes.Black, 10, y)
                Case "2"
                    e.Graphics.DrawString("Ventes au comptant TOTAL:", formato3, Brushes.Black, 10, y)
                Case "3"
                    e.Graphics.DrawString("TOTAL Cash Sales:", formato3, Brushes.Black, 10, y)
                Case Else
                    e.Graphics.DrawString("TOTAL Ventas Contado:", formato3, Brushes.Black, 10, y)
            End Select


            ' All four totals share the cadena1 column, even though only the cash total's length
            ' picked it.
            e.Graphics.DrawString(totvc.Text + " " + Form1.simbolo_moneda.Text, formato3, Brushes.Black, cadena1, y)


            y = y + 20
            'VENTAS CON TARJETA DE CREDITO

            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("TOTAL Ventas TC:", formato3, Brushes.Black, 10, y)
                Case "2"
                    e.Graphics.DrawString("TOTAL carte de crédit ventes:", formato3, Brushes.Black, 10, y)
                Case "3"
                    e.Graphics.DrawString("TOTAL Sales TC:", formato3, Brushes.Black, 10, y)
                Case Else
                    e.Graphics.DrawString("TOTAL Ventas TC:", formato3, Brushes.Black, 10, y)
            End Select

            e.Graphics.DrawString(totvtc.Text + " " + Form1.simbolo_moneda.Text, formato3, Brushes.Black, cadena1, y)


            y = y + 20
            ' Total vendido


            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("TOTAL Ventas: ", formato3, Brushes.Black, 10, y)
                Case "2"
                    e.Graphics.DrawString("Ventes totales: ", formato3, Brushes.Black, 10, y)
                Case "3"
                    e.Graphics.DrawString("Total Sales:", formato3, Brushes.Black, 10, y)
                Case Else
                    e.Graphics.DrawString("TOTAL Ventas: ", formato3, Brushes.Black, 10, y)
            End Select

            e.Graphics.DrawString(totv.Text + " " + Form1.simbolo_moneda.Text, formato3, Brushes.Black, cadena1, y)


            y = y + 20
            'TOTAL TICKETS

            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("TOTAL Tickets:", formato3, Brushes.Black, 10, y)
                Case "2"
                    e.Graphics.DrawString("Billets TOTAL:", formato3, Brushes.Black, 10, y)
                Case "3"
                    e.Graphics.DrawString("TOTAL Tickets:", formato3, Brushes.Black, 10, y)
                Case Else
                    e.Graphics.DrawString("TOTAL Tickets:", formato3, Brushes.Black, 10, y)
            End Select

            ' The ticket count is drawn without a currency symbol.
            e.Graphics.DrawString(totti.Text, formato3, Brushes.Black, cadena1, y)
            y = y + 20


            Dim zona_impresion, cadena3 As String

            y = y + 5

            ' listado iva uno
            If v_base_im > 0 Then
                Dim tipo_iv As String
                ' Each rate's index into Form1.tipo_iva_indice is one above its iva_art code, so
                ' code "0" reads entry 1 and code "6" reads entry 7.
                tipo_iv = Form1.tipo_iva_indice(1)

                ' A one-digit rate must be padded, or it would be read as tenths. For example,
                ' rate "4" gives "1,04", which becomes 1.04, whereas "1,4" would become 1.4, a 40%
                ' rate. A rate written with its own decimal point would not parse this way.
                If Len(tipo_iv) = 1 Then
                    x = "0" & tipo_iv   ' a teimos q rellenar con un cero 0%
                Else
                    x = tipo_iv
                End If
                ' The rate becomes the text "1,<rate>", and that text is divided into a Double. It
                ' is read with the comma as the decimal separator whatever the current culture, so
                ' it yields 1 plus the rate. Example: rate "21" gives "1,21", and 121.00 /
                ' 1.21 = 100.00 as the taxable base.
                cadena_iva = "1" & "," & x


                Dim cadena_final1 As String
                ' The base is the gross total divided by 1 plus the rate, rounded to 2 decimals,
                ' and then passed through Form1.poner_ceros_importes, which gives back a string.
                cadena_final1 = Form1.poner_ceros_importes(Math.Round(v_base_im / Double.Parse(cadena_iva.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture), 2))



                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Montant de la taxe de base " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX base" + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                ' The tax row goes 15 units below the base row, and each block ends 20 units lower
                ' so the rates are spaced apart.
                y = y + 15


                Select Case My.Settings.idioma
                    Case "1"
                        ' The tax is the gross total minus the rounded base. The string base is
                        ' turned back into a number for the subtraction, so base plus tax always
                        ' adds back to the gross. For example, 10.00 at 21% gives a base of 8.26
                        ' and a tax of 1.74.
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_base_im - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Impôt " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_base_im - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX " + tipo_iv + "% =" & Form1.poner_ceros_importes(Math.Round(v_base_im - cadena_final1, 2)) & "" & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_base_im - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 20

            End If

            ' listado iva dos
            If v_iva > 0 Then

                Dim tipo_iv As String
                ' Code "1" lines, taxed at the rate in entry 2. The steps are the same as in the
                ' block above.
                tipo_iv = Form1.tipo_iva_indice(2)

                If Len(tipo_iv) = 1 Then
                    x = "0" & tipo_iv   ' a teimos q rellenar con un cero 0%
                Else
                    x = tipo_iv
                End If
                cadena_iva = "1" & "," & x

                Dim cadena_final1 As String
                cadena_final1 = Form1.poner_ceros_importes(Math.Round(v_iva / Double.Parse(cadena_iva.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture), 2))



                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Montant de la taxe de base " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        ' This English label has no space before the currency symbol, unlike the
                        ' other languages.
                        e.Graphics.DrawString("TAX base " + tipo_iv + " % = " + cadena_final1 + "" + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 15


                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Impôt " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva - cadena_final1, 2)) & "" & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 20

            End If


            ' listado iva tres
            If v_iva3 > 0 Then

                Dim tipo_iv As String
                ' Code "2" lines, taxed at the rate in entry 3.
                tipo_iv = Form1.tipo_iva_indice(3)

                If Len(tipo_iv) = 1 Then
                    x = "0" & tipo_iv   ' a teimos q rellenar con un cero 0%
                Else
                    x = tipo_iv
                End If
                cadena_iva = "1" & "," & x

                Dim cadena_final1 As String
                cadena_final1 = Form1.poner_ceros_importes(Math.Round(v_iva3 / Double.Parse(cadena_iva.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture), 2))



                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Montant de la taxe de base " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX base " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 15



                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva3 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Impôt " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva3 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva3 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva3 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 20

            End If

            ' listado iva CUATRO
            If v_iva5 > 0 Then

                Dim tipo_iv As String
                ' Code "3" lines, taxed at the rate in entry 4.
                tipo_iv = Form1.tipo_iva_indice(4)

                If Len(tipo_iv) = 1 Then
                    x = "0" & tipo_iv   ' a teimos q rellenar con un cero 0%
                Else
                    x = tipo_iv
                End If
                cadena_iva = "1" & "," & x

                Dim cadena_final1 As String
                cadena_final1 = Form1.poner_ceros_importes(Math.Round(v_iva5 / Double.Parse(cadena_iva.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture), 2))


                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Montant de la taxe de base " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX base " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 15


                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva5 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Impôt " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva5 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva5 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva5 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 20

            End If

            ' listado iva CINCO
            If v_iva6 > 0 Then

                Dim tipo_iv As String
                ' Code "4" lines, taxed at the rate in entry 5.
                tipo_iv = Form1.tipo_iva_indice(5)

                If Len(tipo_iv) = 1 Then
                    x = "0" & tipo_iv   ' a teimos q rellenar con un cero 0%
                Else
                    x = tipo_iv
                End If
                cadena_iva = "1" & "," & x


                Dim cadena_final1 As String
                cadena_final1 = Form1.poner_ceros_importes(Math.Round(v_iva6 / Double.Parse(cadena_iva.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture), 2))



                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Montant de la taxe de base " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX base " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 15



                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva6 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Impôt " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva6 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva6 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_iva6 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 20

            End If

            ' listado iva seis

            If v_re > 0 Then

                Dim tipo_iv As String
                ' Code "5" lines, taxed at the rate in entry 6. They are split and labelled as IVA
                ' like the rates before them.
                tipo_iv = Form1.tipo_iva_indice(6)

                If Len(tipo_iv) = 1 Then
                    x = "0" & tipo_iv   ' a teimos q rellenar con un cero 0%
                Else
                    x = tipo_iv
                End If
                cadena_iva = "1" & "," & x


                Dim cadena_final1 As String
                cadena_final1 = Form1.poner_ceros_importes(Math.Round(v_re / Double.Parse(cadena_iva.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture), 2))


                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Montant de la taxe de base " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX base " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("Base Imponible IVA " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 15

                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_re - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("Impôt " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_re - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("TAX " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_re - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("IVA " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_re - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 20

            End If

            ' listado iva siete
            If v_re3 > 0 Then

                Dim tipo_iv As String
                ' Code "6" lines, taxed at the rate in entry 7. The base and tax are worked out in
                ' the same way as for the other rates.
                tipo_iv = Form1.tipo_iva_indice(7)

                If Len(tipo_iv) = 1 Then
                    x = "0" & tipo_iv   ' a teimos q rellenar con un cero 0%
                Else
                    x = tipo_iv
                End If
                cadena_iva = "1" & "," & x


                Dim cadena_final1 As String
                ' The lines are labelled IGIC instead of IVA.
                cadena_final1 = Form1.poner_ceros_importes(Math.Round(v_re3 / Double.Parse(cadena_iva.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture), 2))



                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Base Imponible IGIC " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        ' The French case uses the same Spanish text as case "1".
                        e.Graphics.DrawString("Base Imponible IGIC " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("Taxable IGIC" + tipo_iv + "% =" + cadena_final1 + "" + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("Base Imponible IGIC " + tipo_iv + " % = " + cadena_final1 + " " + Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 15


                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("IGIC " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_re3 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "2"
                        e.Graphics.DrawString("IGIC " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_re3 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case "3"
                        e.Graphics.DrawString("IGIC" + tipo_iv + "% =" & Form1.poner_ceros_importes(Math.Round(v_re3 - cadena_final1, 2)) & "" & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                    Case Else
                        e.Graphics.DrawString("IGIC " + tipo_iv + " % = " & Form1.poner_ceros_importes(Math.Round(v_re3 - cadena_final1, 2)) & " " & Form1.simbolo_moneda.Text, my_font, Brushes.Black, 10, y)
                End Select

                y = y + 20

            End If

            y = y + 15


            ' The footer shows the program version from Form1.ver in the 5-point font, 15 units
            ' below the last row drawn.
            e.Graphics.DrawString("D-TPV v." & Form1.ver.Text, cabecera_empresa_letra, Brushes.Black, 10, y)
            y = y + 10


            y = y + 10

            ' The whole report is drawn in this one call with no page break checks, so the print
            ' job ends after this page however many rates are printed.
            e.HasMorePages = False

        End With

        ' This is the normal exit, and it frees the same four fonts as the error paths. formato2
        ' refers to my_font, so it is freed along with it.
        my_font.Dispose()
        my_font1.Dispose()
        formato3.Dispose()
        cabecera_empresa_letra.Dispose()


    End Sub


End Class
