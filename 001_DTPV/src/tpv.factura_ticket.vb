' Draws a restaurant invoice onto a single printed page for the tpv form. Header text comes from
' controls on tpv, Form1 and alta_facturas_A_clientes_tpv, and My.Settings.idioma picks the
' labels: "2" gives French, "3" gives English, and "1" or any other value gives Spanish. The item
' lines are read from MySQL through the shared Form1.dbCon. The first source is a per-ticket
' temporary table; if that returns no rows, the code falls back to the l_tickets rows whose
' n_ticket matches proviene_De. The base, tax and total are copied as finished text from the
' invoice form, so nothing is calculated here. Header lines sit at fixed y positions, and the item
' list and everything after it flow down from y 300.
Imports System.Management
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.IO.Ports
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The signature matches a PrintPage event handler. Every string is drawn with fixed x
    ''' coordinates, and the header also uses fixed y coordinates. The handler ends by setting
    ''' HasMorePages to False, so each call produces exactly one page.
    ''' </summary>
    Private Sub prt_PrintFactura_ticket(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim IT As Single = e.MarginBounds.Top
        Dim F7 As New Font("Arial", 8, FontStyle.Regular)
        Dim Lh As Single
        ' Lh is the line height of F7 measured in the page's own Graphics units.
        Lh = F7.GetHeight(e.Graphics)
        ' Lh1_co is the bold 9-point font used only for the invoice number and the grand total.
        ' Lh2_co is a 5-point font used only for the closing dot.
        Dim Lh1_co As Font = New Font("Arial", 9, FontStyle.Bold)
        Dim Lh2_co As Font = New Font("Arial", 5, FontStyle.Regular)



        Dim tabla As String

        Dim va_importe_articulo As Integer

        Dim va_importe_articulo1 As Integer

        ' The invoice number joins the series and the number with a slash. For example, series "A"
        ' and number "15" print as "A/15".
        Dim nFact_completo As String = alta_facturas_A_clientes_tpv.serie_f.Text & "/" & alta_facturas_A_clientes_tpv.n_fact.Text
        ' Each language block below tests "1", "2" and "3", and the Else branch repeats the "1"
        ' text. A missing or unknown setting therefore prints Spanish.
        If My.Settings.idioma = "1" Then
            e.Graphics.DrawString("Factura Nº " & nFact_completo, Lh1_co, System.Drawing.Brushes.Black, 10, 20)
        ElseIf My.Settings.idioma = "2" Then
            e.Graphics.DrawString("Numéro de facture " & nFact_completo, Lh1_co, System.Drawing.Brushes.Black, 10, 20)
        ElseIf My.Settings.idioma = "3" Then
            e.Graphics.DrawString("Invoice Number " & nFact_completo, Lh1_co, System.Drawing.Brushes.Black, 10, 20)
        Else
            e.Graphics.DrawString("Factura Nº " & nFact_completo, Lh1_co, System.Drawing.Brushes.Black, 10, 20)
        End If

        IT = IT + Lh1_co.GetHeight(e.Graphics)
        IT = IT + Lh
        If My.Settings.idioma = "1" Then
            e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & Ntpv.Text, F7, System.Drawing.Brushes.Black, 10, 35)
        ElseIf My.Settings.idioma = "2" Then
            e.Graphics.DrawString(Form1.Local.Text & " - POS: " & Ntpv.Text, F7, System.Drawing.Brushes.Black, 10, 35)
        ElseIf My.Settings.idioma = "3" Then
            e.Graphics.DrawString(Form1.Local.Text & " - POS No." & Ntpv.Text, F7, System.Drawing.Brushes.Black, 10, 35)
        Else
            e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & Ntpv.Text, F7, System.Drawing.Brushes.Black, 10, 35)
        End If
        IT = IT + Lh
        If My.Settings.idioma = "1" Then
            e.Graphics.DrawString("Fecha: " & Now.ToString(), F7, System.Drawing.Brushes.Black, 10, 50)

        ElseIf My.Settings.idioma = "2" Then
            e.Graphics.DrawString("Date: " & Now.ToString(), F7, System.Drawing.Brushes.Black, 10, 50)
        ElseIf My.Settings.idioma = "3" Then
            e.Graphics.DrawString("Date:" & Now.ToString(), F7, System.Drawing.Brushes.Black, 10, 50)
        Else
            e.Graphics.DrawString("Fecha: " & Now.ToString(), F7, System.Drawing.Brushes.Black, 10, 50)
        End If
        IT = IT + Lh
        ' The company name, tax id, address and phone come from controls on this form and are
        ' printed at fixed y positions 65, 80, 95 and 110.
        e.Graphics.DrawString(nempresa.Text, F7, System.Drawing.Brushes.Black, 10, 65)
        IT = IT + Lh
        e.Graphics.DrawString(nif.Text, F7, System.Drawing.Brushes.Black, 10, 80)
        IT = IT + Lh
        e.Graphics.DrawString(direccion.Text, F7, System.Drawing.Brushes.Black, 10, 95)
        IT = IT + Lh
        e.Graphics.DrawString(telefono.Text, F7, System.Drawing.Brushes.Black, 10, 110)
        IT = IT + Lh
        If My.Settings.idioma = "1" Then
            e.Graphics.DrawString("Le atendio: " & Nvend.Text, F7, System.Drawing.Brushes.Black, 10, 140)
        ElseIf My.Settings.idioma = "2" Then
            e.Graphics.DrawString("Vendeur: " & Nvend.Text, F7, System.Drawing.Brushes.Black, 10, 140)
        ElseIf My.Settings.idioma = "3" Then
            e.Graphics.DrawString("Vendor:" & Nvend.Text, F7, System.Drawing.Brushes.Black, 10, 140)
        Else
            e.Graphics.DrawString("Le atendio: " & Nvend.Text, F7, System.Drawing.Brushes.Black, 10, 140)
        End If
        IT = IT + Lh
        If My.Settings.idioma = "1" Then
            e.Graphics.DrawString("Cliente: ", F7, System.Drawing.Brushes.Black, 10, 170)
        ElseIf My.Settings.idioma = "2" Then
            e.Graphics.DrawString("Client: ", F7, System.Drawing.Brushes.Black, 10, 170)
        ElseIf My.Settings.idioma = "3" Then
            e.Graphics.DrawString("Customer: ", F7, System.Drawing.Brushes.Black, 10, 170)
        Else
            e.Graphics.DrawString("Cliente: ", F7, System.Drawing.Brushes.Black, 10, 170)
        End If
        IT = IT + Lh

        If My.Settings.idioma = "1" Then
            ' The "no customer" test compares ncli.Text with the word for the current language
            ' ("Ninguno", "Aucun" or "None"). ncli must hold that exact word to get the cash
            ' label; any other text prints the customer's name, DNI and address from the invoice
            ' form at y 185, 200 and 215.
            If ncli.Text = "Ninguno" Then
                e.Graphics.DrawString("Contado", F7, System.Drawing.Brushes.Black, 10, 185)
            Else
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.N_CLI.Text & " " & alta_facturas_A_clientes_tpv.APE_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 185)
                IT = IT + Lh
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.DNI_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 200)
                IT = IT + Lh
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.DIRECC_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 215)
            End If
        ElseIf My.Settings.idioma = "2" Then
            If ncli.Text = "Aucun" Then
                e.Graphics.DrawString("Cash", F7, System.Drawing.Brushes.Black, 10, 185)
            Else
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.N_CLI.Text & " " & alta_facturas_A_clientes_tpv.APE_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 185)
                IT = IT + Lh
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.DNI_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 200)
                IT = IT + Lh
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.DIRECC_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 215)
            End If
        ElseIf My.Settings.idioma = "3" Then
            If ncli.Text = "None" Then
                e.Graphics.DrawString("Cash", F7, System.Drawing.Brushes.Black, 10, 185)
            Else
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.N_CLI.Text & " " & alta_facturas_A_clientes_tpv.APE_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 185)
                IT = IT + Lh
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.DNI_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 200)
                IT = IT + Lh
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.DIRECC_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 215)
            End If
        Else
            If ncli.Text = "Ninguno" Then
                e.Graphics.DrawString("Contado", F7, System.Drawing.Brushes.Black, 10, 185)
            Else
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.N_CLI.Text & " " & alta_facturas_A_clientes_tpv.APE_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 185)
                IT = IT + Lh
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.DNI_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 200)
                IT = IT + Lh
                e.Graphics.DrawString(alta_facturas_A_clientes_tpv.DIRECC_CLI.Text, F7, System.Drawing.Brushes.Black, 10, 215)
            End If


        End If
        ' Prints the dining room and table, then the item column headings at x 10, 175 and 212. A
        ' rule is drawn at y 295, just above where the first item row starts.
        If My.Settings.idioma = "1" Then
            IT = IT + Lh
            e.Graphics.DrawString("Comedor: " & alta_facturas_A_clientes_tpv.comedor.Text & " Mesa: " & alta_facturas_A_clientes_tpv.mesa.Text, F7, System.Drawing.Brushes.Black, 10, 245)
            IT = IT + Lh
            e.Graphics.DrawString("Detalle de la Factura: ", F7, System.Drawing.Brushes.Black, 10, 260)
            IT = IT + Lh
            e.Graphics.DrawString("Articulo", F7, System.Drawing.Brushes.Black, 10, 275)
            e.Graphics.DrawString("Cant", F7, System.Drawing.Brushes.Black, 175, 275)
            e.Graphics.DrawString("Importe", F7, System.Drawing.Brushes.Black, 212, 275)
            e.Graphics.DrawLine(Pens.Black, 5, 295, 260, 295)
        ElseIf My.Settings.idioma = "2" Then
            IT = IT + Lh
            e.Graphics.DrawString("Salle à manger: " & alta_facturas_A_clientes_tpv.comedor.Text & " Table: " & alta_facturas_A_clientes_tpv.mesa.Text, F7, System.Drawing.Brushes.Black, 10, 245)
            IT = IT + Lh
            e.Graphics.DrawString("Détail facture: ", F7, System.Drawing.Brushes.Black, 10, 260)
            IT = IT + Lh
            e.Graphics.DrawString("Produit", F7, System.Drawing.Brushes.Black, 10, 275)
            e.Graphics.DrawString("Quantité", F7, System.Drawing.Brushes.Black, 175, 275)
            e.Graphics.DrawString("Prix", F7, System.Drawing.Brushes.Black, 212, 275)
            e.Graphics.DrawLine(Pens.Black, 5, 295, 260, 295)
        ElseIf My.Settings.idioma = "3" Then
            IT = IT + Lh
            e.Graphics.DrawString("Diner room " & alta_facturas_A_clientes_tpv.comedor.Text & " Table:" & alta_facturas_A_clientes_tpv.mesa.Text, F7, System.Drawing.Brushes.Black, 10, 245)
            IT = IT + Lh
            e.Graphics.DrawString("Invoice Detail", F7, System.Drawing.Brushes.Black, 10, 260)
            IT = IT + Lh
            e.Graphics.DrawString("Item", F7, System.Drawing.Brushes.Black, 10, 275)
            e.Graphics.DrawString("Qty", F7, System.Drawing.Brushes.Black, 175, 275)
            e.Graphics.DrawString("Amount", F7, System.Drawing.Brushes.Black, 212, 275)
            e.Graphics.DrawLine(Pens.Black, 5, 295, 260, 295)
        Else
            IT = IT + Lh
            e.Graphics.DrawString("Comedor: " & alta_facturas_A_clientes_tpv.comedor.Text & " Mesa: " & alta_facturas_A_clientes_tpv.mesa.Text, F7, System.Drawing.Brushes.Black, 10, 245)
            IT = IT + Lh
            e.Graphics.DrawString("Detalle de la Factura: ", F7, System.Drawing.Brushes.Black, 10, 260)
            IT = IT + Lh
            e.Graphics.DrawString("Articulo", F7, System.Drawing.Brushes.Black, 10, 275)
            e.Graphics.DrawString("Cant", F7, System.Drawing.Brushes.Black, 175, 275)
            e.Graphics.DrawString("Importe", F7, System.Drawing.Brushes.Black, 212, 275)
            e.Graphics.DrawLine(Pens.Black, 5, 295, 260, 295)
        End If

        ' salto_linea_cab is the running y coordinate for the item rows and for everything printed
        ' after them. It starts at 300, just below the rule.
        Dim salto_linea_cab As Integer = 300


        Dim cmd_ticket As MySqlCommand
        Dim cmd_datos_tr As MySqlCommand
        Dim rdr_ticket As IDataReader
        Dim borrar As String
        Dim va_fallo As Boolean
        ' tipo_consulta records which source the current reader came from. The row loop uses it to
        ' pick column names: articulo, CANT and Importe for the temporary table, and desc_art,
        ' num_art and total_Importe for l_tickets.
        Dim tipo_consulta As String = "1" ' 1 temporal , 2 es la tabla l_tickets

        Dim conx As String = Form1.conn.Text


        If conx = "1" Then
            tabla = "l_tickets_Apar"
        ElseIf conx = "2" Then
            tabla = "l_tickets_apar"
        End If

        ' The shared connection is closed and then reopened. If Open throws for any reason,
        ' including dbCon being Nothing, the bare Catch calls Form1.Conexion instead.
        If Not (Form1.dbCon Is Nothing) Then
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
            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            va_fallo = False
        End Try
        ' consultar_temporal steers the two-pass read. True means the next pass queries the
        ' temporary table; the Select then sets it to False, and any row that is read sets it back
        ' to True.
        Dim consultar_temporal As Boolean = True


' The code jumps back to this label only when the temporary table returned no rows. The second
' pass queries l_tickets and sets tipo_consulta to "2", so the jump cannot happen a third time.
LEER_LINEA:
        ' The temporary table name is built from the terminal, session and ticket numbers. For
        ' example, terminal 1, session 3 and ticket 27 give temp_linea_1_3_27.
        borrar = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text ''@#@ varia para imprimir en las mesas

        ' New command objects are created on each pass, so the @n_ticket parameter added on the
        ' fallback pass starts on an empty parameter list.
        cmd_datos_tr = New MySqlCommand
        cmd_ticket = New MySqlCommand

        cmd_datos_tr.Connection = Form1.dbCon


        Select Case consultar_temporal
            Case True
                cmd_datos_tr.CommandText = "SELECT * FROM " & borrar 'va_pidiendo los articulos introducidos en temp_linea según marque el select
                tipo_consulta = "1" ' articulos en temporal
                consultar_temporal = False
            Case False
                cmd_datos_tr.CommandText = "SELECT * FROM l_tickets where n_ticket = @n_ticket"
                ' The ticket number is bound as a parameter, while the temporary table name above
                ' is concatenated into the SQL.
                cmd_datos_tr.Parameters.AddWithValue("@n_ticket", alta_facturas_A_clientes_tpv.proviene_De.Text)
                tipo_consulta = "2" '' articulos en l_tickets

        End Select


        cmd_datos_tr.CommandType = CommandType.Text
        ' The reader is reset to Nothing first. If ExecuteReader throws, the error is shown and
        ' logged, the While loop is skipped, and on the first pass the code then falls back to
        ' l_tickets.
        rdr_ticket = Nothing
        Try
            rdr_ticket = cmd_datos_tr.ExecuteReader
        Catch myerror As Exception
            MsgBox(myerror.Message)
            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
        End Try

        ' Each row prints one line at the current salto_linea_cab: the description on the left,
        ' the quantity at x 185 and the amount at a length-dependent x.
        While rdr_ticket IsNot Nothing AndAlso rdr_ticket.Read

            ' Setting this to True marks that the temporary table had rows, which stops the
            ' fallback jump after the loop.
            consultar_temporal = True
            Select Case tipo_consulta
                Case "1"
                    ' A row whose CANT is empty is printed as an indented sub-line with a "-> "
                    ' prefix, cut to 26 characters. The prefix counts toward that limit, leaving
                    ' 23 characters of the name. Ordinary rows are cut to 29 characters.
                    If rdr_ticket("CANT") = "" Then
                        e.Graphics.DrawString(Mid("-> " & rdr_ticket("articulo"), 1, 26), F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)
                    Else
                        e.Graphics.DrawString(Mid(rdr_ticket("articulo"), 1, 29), F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)
                    End If


                    ' This roughly right-aligns the amount by moving its x left as the text gets
                    ' longer. "12.50" (length 5, case 1) goes at 219 and "1234.50" (length 7, case
                    ' 3) at 205. Lengths under 4 take the 4-character x; lengths over 8 match no case,
                    ' so the previous row's x is kept, or 0 before any row has set it.
                    Select Case Len(rdr_ticket("Importe")) - 4
                        Case Is <= 0
                            va_importe_articulo = 225
                        Case 1
                            va_importe_articulo = 219
                        Case 2
                            va_importe_articulo = 212
                        Case 3
                            va_importe_articulo = 205
                        Case 4
                            va_importe_articulo = 200
                    End Select
                    ' The quantity is drawn at x 185, slightly right of the heading at 175.
                    e.Graphics.DrawString(rdr_ticket("cant"), F7, System.Drawing.Brushes.Black, 185, salto_linea_cab)
                    e.Graphics.DrawString(rdr_ticket("Importe"), F7, System.Drawing.Brushes.Black, va_importe_articulo, salto_linea_cab)

                Case "2"
                    ' In l_tickets, an empty num_art plays the role that an empty CANT plays in
                    ' the temporary table. num_art is also the value printed in the quantity
                    ' column.
                    If rdr_ticket("num_art") = "" Then
                        e.Graphics.DrawString(Mid("-> " & rdr_ticket("desc_art"), 1, 26), F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)
                    Else
                        e.Graphics.DrawString(Mid(rdr_ticket("desc_art"), 1, 29), F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)
                    End If


                    ' This uses the same x table as the temporary-table branch, applied to
                    ' total_Importe, and keeps its result in the separate variable
                    ' va_importe_articulo1.
                    Select Case Len(rdr_ticket("total_Importe")) - 4
                        Case Is <= 0
                            va_importe_articulo1 = 225
                        Case 1
                            va_importe_articulo1 = 219
                        Case 2
                            va_importe_articulo1 = 212
                        Case 3
                            va_importe_articulo1 = 205
                        Case 4
                            va_importe_articulo1 = 200
                    End Select
                    e.Graphics.DrawString(rdr_ticket("num_art"), F7, System.Drawing.Brushes.Black, 185, salto_linea_cab)
                    e.Graphics.DrawString(rdr_ticket("total_Importe"), F7, System.Drawing.Brushes.Black, va_importe_articulo1, salto_linea_cab)
            End Select


            ' Rows are 15 units apart. For example, four rows print at y 300, 315, 330 and 345,
            ' and salto_linea_cab ends at 360.
            salto_linea_cab = salto_linea_cab + 15

        End While
        ' The reader must be closed before the second query can run on the same connection,
        ' because MySqlConnection allows only one open reader at a time.
        If rdr_ticket IsNot Nothing Then rdr_ticket.Close()

        If consultar_temporal = False And tipo_consulta = "1" Then
            GoTo LEER_LINEA
        End If
        ' Leaves a blank 15-unit gap after the items. Continuing the four-row example, the next
        ' line prints at 375.
        salto_linea_cab = salto_linea_cab + 15

        ' This changes the form's ndto control, not only the printout. When dto is larger and ndto
        ' is not "0", ndto takes dto's value; for example, dto 10 and ndto 5 make ndto 10, and
        ' "Dto: 10%" is printed. An ndto of "0" is never overwritten.
        If CDbl(dto.Text) > CDbl(ndto.Text) And ndto.Text <> "0" Then
            ndto.Text = dto.Text
        End If

        ' The discount line, and its 15-unit step, appear only when ndto's text is not "0".
        ' Otherwise the base line takes that y position.
        If (ndto.Text) <> "0" Then
            e.Graphics.DrawString("Dto: " & ndto.Text & "%", F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)
            salto_linea_cab = salto_linea_cab + 15
        Else
        End If

        ' The taxable base is printed as the invoice form's text followed by the currency symbol
        ' from Form1.
        If My.Settings.idioma = "1" Then
            e.Graphics.DrawString("Base Imponible: " & alta_facturas_A_clientes_tpv.base_i.Text & " " & Form1.simbolo_moneda.Text, F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)
        ElseIf My.Settings.idioma = "2" Then
            e.Graphics.DrawString("Base fiscale: " & alta_facturas_A_clientes_tpv.base_i.Text & " " & Form1.simbolo_moneda.Text, F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)
        ElseIf My.Settings.idioma = "3" Then
            e.Graphics.DrawString("Taxable: " & alta_facturas_A_clientes_tpv.base_i.Text & " " & Form1.simbolo_moneda.Text, F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)
        Else
            e.Graphics.DrawString("Base Imponible: " & alta_facturas_A_clientes_tpv.base_i.Text & " " & Form1.simbolo_moneda.Text, F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)
        End If


        salto_linea_cab = salto_linea_cab + 15
        ' The tax line shows both the rate from iva and the amount from imp_iva, each taken as
        ' text from the invoice form.
        If My.Settings.idioma = "1" Then
            e.Graphics.DrawString("Iva (" & alta_facturas_A_clientes_tpv.iva.Text & " %): " & alta_facturas_A_clientes_tpv.imp_iva.Text & " " & Form1.simbolo_moneda.Text, F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)

        ElseIf My.Settings.idioma = "2" Then
            e.Graphics.DrawString("Impôt (" & alta_facturas_A_clientes_tpv.iva.Text & " %): " & alta_facturas_A_clientes_tpv.imp_iva.Text & " " & Form1.simbolo_moneda.Text, F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)

        ElseIf My.Settings.idioma = "3" Then
            e.Graphics.DrawString("TAX (" & alta_facturas_A_clientes_tpv.iva.Text & " %)" & alta_facturas_A_clientes_tpv.imp_iva.Text & " " & Form1.simbolo_moneda.Text, F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)

        Else
            e.Graphics.DrawString("Iva (" & alta_facturas_A_clientes_tpv.iva.Text & " %): " & alta_facturas_A_clientes_tpv.imp_iva.Text & " " & Form1.simbolo_moneda.Text, F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)

        End If

        salto_linea_cab = salto_linea_cab + 15


        ' The grand total uses the bold 9-point font. Because that font is taller, the step after
        ' it is 20 units instead of 15.
        If My.Settings.idioma = "1" Then
            e.Graphics.DrawString("TOTAL IMPORTE: " & alta_facturas_A_clientes_tpv.total.Text & " " & Form1.simbolo_moneda.Text, Lh1_co, System.Drawing.Brushes.Black, 10, salto_linea_cab)
        ElseIf My.Settings.idioma = "2" Then
            e.Graphics.DrawString("MONTANT TOTAL: " & alta_facturas_A_clientes_tpv.total.Text & " " & Form1.simbolo_moneda.Text, Lh1_co, System.Drawing.Brushes.Black, 10, salto_linea_cab)
        ElseIf My.Settings.idioma = "3" Then
            e.Graphics.DrawString("TOTAL AMOUNT:" & alta_facturas_A_clientes_tpv.total.Text & "" & Form1.simbolo_moneda.Text, Lh1_co, System.Drawing.Brushes.Black, 10, salto_linea_cab)
        Else
            e.Graphics.DrawString("TOTAL IMPORTE: " & alta_facturas_A_clientes_tpv.total.Text & " " & Form1.simbolo_moneda.Text, Lh1_co, System.Drawing.Brushes.Black, 10, salto_linea_cab)
        End If
        salto_linea_cab = salto_linea_cab + 20
        ' The footer prints "D-TPV" followed by the version text from Form1.ver.
        e.Graphics.DrawString("D-TPV " & Form1.ver.Text, F7, System.Drawing.Brushes.Black, 10, salto_linea_cab)
        salto_linea_cab = salto_linea_cab + 15
        ' The last thing drawn is a 5-point dot, placed 165 units below the version line (15 plus
        ' 150), so the drawn content extends that far down the page.
        salto_linea_cab = salto_linea_cab + 150
        e.Graphics.DrawString(".", Lh2_co, System.Drawing.Brushes.Black, 8, salto_linea_cab)
        salto_linea_cab = salto_linea_cab + 10
        ' The print job stops after this page. Rows that run past the bottom of the page are not
        ' continued on another page.
        e.HasMorePages = False
    End Sub
End Class
