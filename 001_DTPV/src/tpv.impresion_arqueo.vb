' Renders the cash closing report for one session onto a print page as the PrintPage handler
' prt_PrintArqueo. Sections go from top to bottom: header totals read from controls, an hourly
' sales table built from the tickets query, optional lines that My.Settings flags switch on, the
' session's cash movements, a counted cash and cash error check, invoice lines with an average
' ticket, the customer balance table, extra totals and a footer. My.Settings.idioma picks Spanish,
' French or English labels, and any other value uses Spanish. The field fila_clientes_arqueo is
' the only state kept between PrintPage calls, and it lets the customer table continue where the
' previous page stopped.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Partial Public Class tpv
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Stays 0 for an ordinary print. It is set at a page break and cleared when the table ends, so
    ''' a job that finishes normally leaves it at 0 for the next job. While it is non-zero, the
    ''' handler jumps straight to the customer table.
    ''' </summary>
    Private fila_clientes_arqueo As Integer = 0 ' customer row (from 1) that the next page starts with
    ''' <summary>
    ''' PrintPage handler for the cash closing report. It draws the whole report on one page; only
    ''' a customer balance table that reaches y 730 goes on, alone, on further pages. Data
    ''' comes from form controls, from Form1 and from up to three queries on the shared Form1.dbCon
    ''' (tickets, cash movements, customers). Each query opens and closes that connection in turn.
    ''' </summary>
    Private Sub prt_PrintArqueo(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim yPos As Single = e.MarginBounds.Top

        ' The three fonts are created on every call and disposed at fin_pagina. Both the normal
        ' end and the page-break exit reach that label, so each page frees its own fonts.
        Dim titleFont As New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Dim bodyFont As New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        Dim bodyHeight As Single = bodyFont.GetHeight(e.Graphics)

        ' The session number shown in the title is the same text later bound as @sesion in the
        ' ticket and cash-movement queries, so the title and the figures refer to one session.
        Dim numero_arqueo As String = sesion_arqueo.Text

        ' A five-point font is used for the customer table and for the two footer lines.
        Dim smallFont As New System.Drawing.Font("Arial", 5, FontStyle.Regular)
        ' A next page holds the rest of the customer table only, from the top (yPos2 is still 0).
        If fila_clientes_arqueo > 0 Then GoTo saldo_clientes

        ' idioma '1' is Spanish, '2' French and '3' English. Any other value, an empty setting
        ' included, takes the final Else branch, which repeats the Spanish header. Each branch
        ' draws 19 lines at the same positions, so a label change has to be made in every branch.
        If My.Settings.idioma = "1" Then
            'Impresion encbezado Ticket - Español
            e.Graphics.DrawString("Arqueo de Sesion Nº" & numero_arqueo, titleFont, System.Drawing.Brushes.Black, 10, 20)
            yPos += titleFont.GetHeight(e.Graphics)
            yPos += bodyHeight

            ' With nom_loc_arq = '1', the local name from Form1.Local is inserted after the local
            ' number. The French and English branches print the number without it.
            If My.Settings.nom_loc_arq <> "1" Then
                e.Graphics.DrawString("Local Nº " & Nlocal.Text & " - Tpv Nº " & Ntpv.Text, bodyFont, System.Drawing.Brushes.Black, 10, 35)
            Else
                e.Graphics.DrawString("Local Nº " & Nlocal.Text & " " & Form1.Local.Text & " - Tpv Nº " & Ntpv.Text, bodyFont, System.Drawing.Brushes.Black, 10, 35)
            End If


            yPos += bodyHeight
            ' This is the date and time of printing, formatted by the current culture, not the
            ' time the session was opened or closed.
            e.Graphics.DrawString("Fecha = " & Now.ToString, bodyFont, System.Drawing.Brushes.Black, 10, 50)

            yPos += bodyHeight
            e.Graphics.DrawString("Empresa = " & nempresa.Text, bodyFont, System.Drawing.Brushes.Black, 10, 65)

            yPos += bodyHeight
            e.Graphics.DrawString("NIF = " & nif.Text, bodyFont, System.Drawing.Brushes.Black, 10, 80)

            yPos += bodyHeight
            e.Graphics.DrawString(direccion.Text, bodyFont, System.Drawing.Brushes.Black, 10, 95)

            yPos += bodyHeight
            e.Graphics.DrawString("Telefono = " & telefono.Text, bodyFont, System.Drawing.Brushes.Black, 10, 110)

            yPos += bodyHeight
            e.Graphics.DrawString("Realizado por = " & Nvend.Text, bodyFont, System.Drawing.Brushes.Black, 10, 125)

            yPos += bodyHeight
            ' Counts such as invoices and tickets are printed as the control text. The amounts
            ' below go through Form1.poner_ceros_importes.
            e.Graphics.DrawString("Total Facturas = " & totfact.Text, bodyFont, System.Drawing.Brushes.Black, 10, 140)

            yPos += bodyHeight
            e.Graphics.DrawString("Total Tickets = " & totti.Text, bodyFont, System.Drawing.Brushes.Black, 10, 155)

            e.Graphics.DrawString("Total Ventas Contado = " & Form1.poner_ceros_importes(totvc.Text), bodyFont, System.Drawing.Brushes.Black, 10, 170)
            e.Graphics.DrawString("Total Ventas Tarjeta Credito = " & Form1.poner_ceros_importes(totc.Text), bodyFont, System.Drawing.Brushes.Black, 10, 185)
            ' The loyalty total is the card and fingerprint totals added as numbers: for example,
            ' totvt 30,5 and totvh 12 give 42,5. The two parts are then shown indented below. CDbl
            ' reads the text with the current culture and throws on empty or non-numeric text, and
            ' the exception leaves this handler.
            e.Graphics.DrawString("Total Ventas Fidelizacion = " & Form1.poner_ceros_importes(CDbl(totvt.Text) + CDbl(totvh.Text)), bodyFont, System.Drawing.Brushes.Black, 10, 200)
            e.Graphics.DrawString("-> Total Ventas Tarjeta = " & Form1.poner_ceros_importes(totvt.Text), bodyFont, System.Drawing.Brushes.Black, 10, 215)
            e.Graphics.DrawString("-> Total Ventas Huella = " & Form1.poner_ceros_importes(totvh.Text), bodyFont, System.Drawing.Brushes.Black, 10, 230)
            e.Graphics.DrawString("Total Ventas Saldo Regalo = " & Form1.poner_ceros_importes(tot_sal_reg.Text), bodyFont, System.Drawing.Brushes.Black, 10, 245)
            e.Graphics.DrawString("Total Recargas = " & Form1.poner_ceros_importes(totr.Text), bodyFont, System.Drawing.Brushes.Black, 10, 260)
            e.Graphics.DrawString("Total Recargas Gratuitas= " & Form1.poner_ceros_importes(totrg.Text), bodyFont, System.Drawing.Brushes.Black, 10, 275)
            e.Graphics.DrawString("Total Invitaciones = " & Form1.poner_ceros_importes(toti.Text), bodyFont, System.Drawing.Brushes.Black, 10, 290)

        ElseIf My.Settings.idioma = "2" Then
            'Impresion encbezado Ticket - Frances
            e.Graphics.DrawString("Quotidien fermeture nombre: " & numero_arqueo, titleFont, System.Drawing.Brushes.Black, 10, 20)
            yPos += titleFont.GetHeight(e.Graphics)
            yPos += bodyHeight
            ' The French header uses the same fixed positions and controls as the Spanish one, but
            ' has no local name option.
            e.Graphics.DrawString("Local Nombre: " & Nlocal.Text & " - Tpv Nº " & Ntpv.Text, bodyFont, System.Drawing.Brushes.Black, 10, 35)
            yPos += bodyHeight
            e.Graphics.DrawString("Date: " & Now.ToString, bodyFont, System.Drawing.Brushes.Black, 10, 50)
            yPos += bodyHeight
            e.Graphics.DrawString("Société: " & nempresa.Text, bodyFont, System.Drawing.Brushes.Black, 10, 65)
            yPos += bodyHeight
            e.Graphics.DrawString("Document d'identité: " & nif.Text, bodyFont, System.Drawing.Brushes.Black, 10, 80)
            yPos += bodyHeight
            e.Graphics.DrawString(direccion.Text, bodyFont, System.Drawing.Brushes.Black, 10, 95)
            yPos += bodyHeight
            e.Graphics.DrawString("Telephone: " & telefono.Text, bodyFont, System.Drawing.Brushes.Black, 10, 110)
            yPos += bodyHeight
            e.Graphics.DrawString("Vendeur: " & Nvend.Text, bodyFont, System.Drawing.Brushes.Black, 10, 125)
            yPos += bodyHeight
            e.Graphics.DrawString("Total des factures: " & totfact.Text, bodyFont, System.Drawing.Brushes.Black, 10, 140)
            yPos += bodyHeight
            e.Graphics.DrawString("Total de billets = " & totti.Text, bodyFont, System.Drawing.Brushes.Black, 10, 155)

            e.Graphics.DrawString("Total des ventes au comptant: " & Form1.poner_ceros_importes(totvc.Text), bodyFont, System.Drawing.Brushes.Black, 10, 170)
            e.Graphics.DrawString("Total des ventes carte de crédit: " & Form1.poner_ceros_importes(totc.Text), bodyFont, System.Drawing.Brushes.Black, 10, 185)
            e.Graphics.DrawString("Total des ventes de fidélisation: " & Form1.poner_ceros_importes(CDbl(totvt.Text) + CDbl(totvh.Text)), bodyFont, System.Drawing.Brushes.Black, 10, 200)
            e.Graphics.DrawString("-> Total ventes de carte: " & Form1.poner_ceros_importes(totvt.Text), bodyFont, System.Drawing.Brushes.Black, 10, 215)
            e.Graphics.DrawString("-> Total ventes avec empreintes digitales: " & Form1.poner_ceros_importes(totvh.Text), bodyFont, System.Drawing.Brushes.Black, 10, 230)
            e.Graphics.DrawString("-> Total Ventes Saldo Regalo = " & Form1.poner_ceros_importes(tot_sal_reg.Text), bodyFont, System.Drawing.Brushes.Black, 10, 245)
            e.Graphics.DrawString("Recharge totales: " & Form1.poner_ceros_importes(totr.Text), bodyFont, System.Drawing.Brushes.Black, 10, 260)
            e.Graphics.DrawString("Total Recargas Gratuitas= " & Form1.poner_ceros_importes(totrg.Text), bodyFont, System.Drawing.Brushes.Black, 10, 275)
            e.Graphics.DrawString("Total Invitaciones = " & Form1.poner_ceros_importes(toti.Text), bodyFont, System.Drawing.Brushes.Black, 10, 290)

        ElseIf My.Settings.idioma = "3" Then

            'Impresion encbezado Ticket - Ingles
            e.Graphics.DrawString("Daily cash closing: " & numero_arqueo, titleFont, System.Drawing.Brushes.Black, 10, 20)
            yPos += titleFont.GetHeight(e.Graphics)
            yPos += bodyHeight
            ' The English header uses the same positions and controls as the other languages, also
            ' without the local name option.
            e.Graphics.DrawString("Shop No.: " & Nlocal.Text & " - POS No.:" & Ntpv.Text, bodyFont, System.Drawing.Brushes.Black, 10, 35)
            yPos += bodyHeight
            e.Graphics.DrawString("Date: " & Now.ToString, bodyFont, System.Drawing.Brushes.Black, 10, 50)
            yPos += bodyHeight
            e.Graphics.DrawString("Company: " & nempresa.Text, bodyFont, System.Drawing.Brushes.Black, 10, 65)
            yPos += bodyHeight
            e.Graphics.DrawString("IDentify Card: " & nif.Text, bodyFont, System.Drawing.Brushes.Black, 10, 80)
            yPos += bodyHeight
            e.Graphics.DrawString(direccion.Text, bodyFont, System.Drawing.Brushes.Black, 10, 95)
            yPos += bodyHeight
            e.Graphics.DrawString("Phone: " & telefono.Text, bodyFont, System.Drawing.Brushes.Black, 10, 110)
            yPos += bodyHeight
            e.Graphics.DrawString("Made by: " & Nvend.Text, bodyFont, System.Drawing.Brushes.Black, 10, 125)
            yPos += bodyHeight
            e.Graphics.DrawString("Total Invoices: " & totfact.Text, bodyFont, System.Drawing.Brushes.Black, 10, 140)
            yPos += bodyHeight
            e.Graphics.DrawString("Total Tickets: " & totti.Text, bodyFont, System.Drawing.Brushes.Black, 10, 155)
            e.Graphics.DrawString("Total Cash Sales: " & Form1.poner_ceros_importes(totvc.Text), bodyFont, System.Drawing.Brushes.Black, 10, 170)
            e.Graphics.DrawString("Credit Card Sales Total: " & Form1.poner_ceros_importes(totc.Text), bodyFont, System.Drawing.Brushes.Black, 10, 185)
            e.Graphics.DrawString("Total Sales Loyalty: " & Form1.poner_ceros_importes(CDbl(totvt.Text) + CDbl(totvh.Text)), bodyFont, System.Drawing.Brushes.Black, 10, 200)
            e.Graphics.DrawString("-> Card Sales Total: " & Form1.poner_ceros_importes(totvt.Text), bodyFont, System.Drawing.Brushes.Black, 10, 215)
            e.Graphics.DrawString("-> Total Sales Fingerprint: " & Form1.poner_ceros_importes(totvh.Text), bodyFont, System.Drawing.Brushes.Black, 10, 230)
            e.Graphics.DrawString("-> Total Sales Free = " & Form1.poner_ceros_importes(tot_sal_reg.Text), bodyFont, System.Drawing.Brushes.Black, 10, 245)

            e.Graphics.DrawString("Total Reloads: " & Form1.poner_ceros_importes(totr.Text), bodyFont, System.Drawing.Brushes.Black, 10, 260)
            e.Graphics.DrawString("Total Recargas Gratuitas= " & Form1.poner_ceros_importes(totrg.Text), bodyFont, System.Drawing.Brushes.Black, 10, 275)
            e.Graphics.DrawString("Total Invitaciones = " & Form1.poner_ceros_importes(toti.Text), bodyFont, System.Drawing.Brushes.Black, 10, 290)

        Else
            'Impresion encbezado Ticket - Español
            e.Graphics.DrawString("Arqueo de Sesion Nº" & numero_arqueo, titleFont, System.Drawing.Brushes.Black, 10, 20)
            yPos += titleFont.GetHeight(e.Graphics)
            yPos += bodyHeight

            If My.Settings.nom_loc_arq <> "1" Then
                e.Graphics.DrawString("Local Nº " & Nlocal.Text & " - Tpv Nº " & Ntpv.Text, bodyFont, System.Drawing.Brushes.Black, 10, 35)
            Else
                e.Graphics.DrawString("Local Nº " & Nlocal.Text & " " & Form1.Local.Text & " - Tpv Nº " & Ntpv.Text, bodyFont, System.Drawing.Brushes.Black, 10, 35)
            End If


            yPos += bodyHeight
            e.Graphics.DrawString("Fecha = " & Now.ToString, bodyFont, System.Drawing.Brushes.Black, 10, 50)

            yPos += bodyHeight
            e.Graphics.DrawString("Empresa = " & nempresa.Text, bodyFont, System.Drawing.Brushes.Black, 10, 65)

            yPos += bodyHeight
            e.Graphics.DrawString("NIF = " & nif.Text, bodyFont, System.Drawing.Brushes.Black, 10, 80)

            yPos += bodyHeight
            e.Graphics.DrawString(direccion.Text, bodyFont, System.Drawing.Brushes.Black, 10, 95)

            yPos += bodyHeight
            e.Graphics.DrawString("Telefono = " & telefono.Text, bodyFont, System.Drawing.Brushes.Black, 10, 110)

            yPos += bodyHeight
            e.Graphics.DrawString("Realizado por = " & Nvend.Text, bodyFont, System.Drawing.Brushes.Black, 10, 125)

            yPos += bodyHeight
            e.Graphics.DrawString("Total Facturas = " & totfact.Text, bodyFont, System.Drawing.Brushes.Black, 10, 140)

            yPos += bodyHeight
            e.Graphics.DrawString("Total Tickets = " & totti.Text, bodyFont, System.Drawing.Brushes.Black, 10, 155)

            e.Graphics.DrawString("Total Ventas Contado = " & Form1.poner_ceros_importes(totvc.Text), bodyFont, System.Drawing.Brushes.Black, 10, 170)
            e.Graphics.DrawString("Total Ventas Tarjeta Credito = " & Form1.poner_ceros_importes(totc.Text), bodyFont, System.Drawing.Brushes.Black, 10, 185)
            e.Graphics.DrawString("Total Ventas Fidelizacion = " & Form1.poner_ceros_importes(CDbl(totvt.Text) + CDbl(totvh.Text)), bodyFont, System.Drawing.Brushes.Black, 10, 200)
            e.Graphics.DrawString("-> Total Ventas Tarjeta = " & Form1.poner_ceros_importes(totvt.Text), bodyFont, System.Drawing.Brushes.Black, 10, 215)
            e.Graphics.DrawString("-> Total Ventas Huella = " & Form1.poner_ceros_importes(totvh.Text), bodyFont, System.Drawing.Brushes.Black, 10, 230)
            e.Graphics.DrawString("-> Total Ventas Saldo Regalo = " & Form1.poner_ceros_importes(tot_sal_reg.Text), bodyFont, System.Drawing.Brushes.Black, 10, 245)

            e.Graphics.DrawString("Total Recargas = " & Form1.poner_ceros_importes(totr.Text), bodyFont, System.Drawing.Brushes.Black, 10, 260)
            e.Graphics.DrawString("Total Recargas Gratuitas= " & Form1.poner_ceros_importes(totrg.Text), bodyFont, System.Drawing.Brushes.Black, 10, 275)
            e.Graphics.DrawString("Total Invitaciones = " & Form1.poner_ceros_importes(toti.Text), bodyFont, System.Drawing.Brushes.Black, 10, 290)

        End If

        'tramos horario pos y linea 
        Dim yPos2 As Integer = 320
        Dim fecha As Date
        Dim fecha_actual As String
        fecha = Now
        fecha_actual = Format(fecha.Date, "yyyy/MM/dd")
        Dim resultado As Boolean
        ' Form1.dbCon is shared with the rest of the program, so it is closed first to start from
        ' a known state. If Open then fails, Form1.Conexion is called instead, and the query below
        ' uses Form1.dbCon as it stands after that call.
        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
        Try
            Form1.dbCon.Open()
        Catch
            Call Form1.Conexion()
        End Try
        Try
        Catch myException As MySqlException
            MsgBox(myException.Message)
            Call Form1.insertar_notificacion(" Error " & myException.Message)
            Call Form1.gestion_de_error(myException.Message)
            resultado = False
        End Try

        ' Selects the tickets of this session, with the session text bound as a parameter rather
        ' than concatenated. Rows with anulado = '1' are excluded. By SQL rules, rows whose
        ' anulado is NULL are excluded too, since NULL <> '1' is not true.
        Dim tabla_tickets As String = "tickets"
        Dim comando = New MySqlCommand
        Dim comando2 = New MySqlCommand
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM " & tabla_tickets & " where (sesion = @sesion) and ( anulado <> '1');"
        comando.Parameters.AddWithValue("@sesion", sesion_arqueo.Text)
        comando.CommandType = CommandType.Text
        ''abrimos el objeto data reader
        Dim reader As IDataReader = Nothing
        ' If the query fails, the error is shown in a message box and passed to
        ' Form1.insertar_notificacion and Form1.gestion_de_error. Printing then continues with
        ' reader still Nothing, so the loop below reads nothing and every slot stays 0.
        Try
            ''leemos todas las filas obtenidas
            reader = comando.ExecuteReader()
        Catch myException As Exception
            MsgBox(myException.Message)
            Call Form1.insertar_notificacion(" Error " & myException.Message)
            Call Form1.gestion_de_error(myException.Message)
        End Try
        ' There are twenty-four amount and count pairs, one per hour of the day. A ticket's slot
        ' is the hour of its hora column, whatever its date, so a session that runs past midnight
        ' adds both days into the same hourly slots.
        Dim fecha6 As DateTime, hora6 As Integer = 0
        Dim importe_tramo_0 As Double = 0
        Dim importe_tramo_1 As Double = 0
        Dim importe_tramo_2 As Double = 0
        Dim importe_tramo_3 As Double = 0
        Dim importe_tramo_4 As Double = 0
        Dim importe_tramo_5 As Double = 0
        Dim importe_tramo_6 As Double = 0
        Dim importe_tramo_7 As Double = 0
        Dim importe_tramo_8 As Double = 0
        Dim importe_tramo_9 As Double = 0
        Dim importe_tramo_10 As Double = 0
        Dim importe_tramo_11 As Double = 0
        Dim importe_tramo_12 As Double = 0
        Dim importe_tramo_13 As Double = 0
        Dim importe_tramo_14 As Double = 0
        Dim importe_tramo_15 As Double = 0
        Dim importe_tramo_16 As Double = 0
        Dim importe_tramo_17 As Double = 0
        Dim importe_tramo_18 As Double = 0
        Dim importe_tramo_19 As Double = 0
        Dim importe_tramo_20 As Double = 0
        Dim importe_tramo_21 As Double = 0
        Dim importe_tramo_22 As Double = 0
        Dim importe_tramo_23 As Double = 0
        Dim numero_0 As Integer = 0
        Dim numero_1 As Integer = 0
        Dim numero_2 As Integer = 0
        Dim numero_3 As Integer = 0
        Dim numero_4 As Integer = 0
        Dim numero_5 As Integer = 0
        Dim numero_6 As Integer = 0
        Dim numero_7 As Integer = 0
        Dim numero_8 As Integer = 0
        Dim numero_9 As Integer = 0
        Dim numero_10 As Integer = 0
        Dim numero_11 As Integer = 0
        Dim numero_12 As Integer = 0
        Dim numero_13 As Integer = 0
        Dim numero_14 As Integer = 0
        Dim numero_15 As Integer = 0
        Dim numero_16 As Integer = 0
        Dim numero_17 As Integer = 0
        Dim numero_18 As Integer = 0
        Dim numero_19 As Integer = 0
        Dim numero_20 As Integer = 0
        Dim numero_21 As Integer = 0
        Dim numero_22 As Integer = 0
        Dim numero_23 As Integer = 0

        Do While reader IsNot Nothing AndAlso reader.Read()
            Try
                ' If hora cannot be converted to DateTime, a message box is shown for that row and
                ' the row is left out of every slot.
                fecha6 = reader("hora")
            Catch ex As Exception
                MsgBox("Error de configuracion de fecha/hora. " & ex.ToString)
                Continue Do
            End Try

            ' DateTime.Hour is 0 to 23, so every readable row lands in exactly one case. For
            ' example, a ticket at 14:37 with importe_total 12,50 adds 12,50 to importe_tramo_14
            ' and 1 to numero_14.
            hora6 = fecha6.Hour
            Select Case hora6
                Case 0
                    ' += converts importe_total to Double through late binding. Unlike a bad hora,
                    ' a value that cannot convert is not caught here and throws out of the
                    ' handler.
                    importe_tramo_0 += (reader("importe_total"))
                    numero_0 = numero_0 + 1
                Case 1
                    importe_tramo_1 += (reader("importe_total"))
                    numero_1 = numero_1 + 1
                Case 2
                    importe_tramo_2 += (reader("importe_total"))
                    numero_2 = numero_2 + 1
                Case 3
                    importe_tramo_3 += (reader("importe_total"))
                    numero_3 = numero_3 + 1
                Case 4
                    importe_tramo_4 += (reader("importe_total"))
                    numero_4 = numero_4 + 1
                Case 5
                    importe_tramo_5 += (reader("importe_total"))
                    numero_5 = numero_5 + 1
                Case 6
                    importe_tramo_6 += (reader("importe_total"))
                    numero_6 = numero_6 + 1
                Case 7
                    importe_tramo_7 += (reader("importe_total"))
                    numero_7 = numero_7 + 1
                Case 8
                    importe_tramo_8 += (reader("importe_total"))
                    numero_8 = numero_8 + 1
                Case 9
                    importe_tramo_9 += (reader("importe_total"))
                    numero_9 = numero_9 + 1
                Case 10
                    importe_tramo_10 += (reader("importe_total"))
                    numero_10 = numero_10 + 1
                Case 11
                    importe_tramo_11 += (reader("importe_total"))
                    numero_11 = numero_11 + 1
                Case 12
                    importe_tramo_12 += (reader("importe_total"))
                    numero_12 = numero_12 + 1
                Case 13
                    importe_tramo_13 += (reader("importe_total"))
                    numero_13 = numero_13 + 1
                Case 14
                    importe_tramo_14 += (reader("importe_total"))
                    numero_14 = numero_14 + 1
                Case 15
                    importe_tramo_15 += (reader("importe_total"))
                    numero_15 = numero_15 + 1
                Case 16
                    importe_tramo_16 += (reader("importe_total"))
                    numero_16 = numero_16 + 1
                Case 17
                    importe_tramo_17 += (reader("importe_total"))
                    numero_17 = numero_17 + 1
                Case 18
                    importe_tramo_18 += (reader("importe_total"))
                    numero_18 = numero_18 + 1
                Case 19
                    importe_tramo_19 += (reader("importe_total"))
                    numero_19 = numero_19 + 1
                Case 20
                    importe_tramo_20 += (reader("importe_total"))
                    numero_20 = numero_20 + 1
                Case 21
                    importe_tramo_21 += (reader("importe_total"))
                    numero_21 = numero_21 + 1
                Case 22
                    importe_tramo_22 += (reader("importe_total"))
                    numero_22 = numero_22 + 1
                Case 23
                    importe_tramo_23 += (reader("importe_total"))
                    numero_23 = numero_23 + 1
            End Select

        Loop
        ' The reader is closed before the shared connection, so the later sections can reopen
        ' Form1.dbCon.
        If reader IsNot Nothing Then reader.Close()
        Form1.dbCon.Close()

        'Impresion Tramos Horarios Arqueo
        If My.Settings.idioma = "1" Then
            ' In the column headings, slot and amount start at x 10 and the count heading at x
            ' 180. The count values themselves are drawn at x 200.
            e.Graphics.DrawString("Tramo Horario          Importe", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString("Nº Tickets", bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
        ElseIf My.Settings.idioma = "2" Then
            e.Graphics.DrawString("L'intervalle de temps   Montant", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString("Nº Tickets", bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
        ElseIf My.Settings.idioma = "3" Then
            e.Graphics.DrawString("Tranche Hours           Amount", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString("Ticket No.", bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
        Else
            e.Graphics.DrawString("Tramo Horario          Importe", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString("Nº Tickets", bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
        End If

        ' The first slot row goes 25 below the headings, at y 345.
        yPos2 = yPos2 + 25

        ' A slot is printed only when its amount is above 0. An hour whose tickets sum to 0 or
        ' less is not listed, although it still counts in total_tramos. Each printed slot moves
        ' down 15: with sales only in the 9 and 13 hours, the rows land at 345 and 360.
        If importe_tramo_0 > 0 Then
            e.Graphics.DrawString("00:00 a 00:59           " & Form1.poner_ceros_importes(importe_tramo_0), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            ' The Integer count is passed where DrawString expects a string and is converted to
            ' text implicitly.
            e.Graphics.DrawString(numero_0, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_1 > 0 Then
            e.Graphics.DrawString("01:00 a 01:59           " & Form1.poner_ceros_importes(importe_tramo_1), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_1, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_2 > 0 Then
            e.Graphics.DrawString("02:00 a 02:59           " & Form1.poner_ceros_importes(importe_tramo_2), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_2, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_3 > 0 Then
            e.Graphics.DrawString("03:00 a 03:59           " & Form1.poner_ceros_importes(importe_tramo_3), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_3, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_4 > 0 Then
            e.Graphics.DrawString("04:00 a 04:59           " & Form1.poner_ceros_importes(importe_tramo_4), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_4, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_5 > 0 Then
            e.Graphics.DrawString("05:00 a 05:59           " & Form1.poner_ceros_importes(importe_tramo_5), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_5, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_6 > 0 Then
            e.Graphics.DrawString("06:00 a 06:59           " & Form1.poner_ceros_importes(importe_tramo_6), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_6, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_7 > 0 Then
            e.Graphics.DrawString("07:00 a 07:59           " & Form1.poner_ceros_importes(importe_tramo_7), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_7, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_8 > 0 Then
            e.Graphics.DrawString("08:00 a 08:59           " & Form1.poner_ceros_importes(importe_tramo_8), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_8, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_9 > 0 Then
            e.Graphics.DrawString("09:00 a 09:59           " & Form1.poner_ceros_importes(importe_tramo_9), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_9, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_10 > 0 Then
            e.Graphics.DrawString("10:00 a 10:59           " & Form1.poner_ceros_importes(importe_tramo_10), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_10, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_11 > 0 Then
            e.Graphics.DrawString("11:00 a 11:59           " & Form1.poner_ceros_importes(importe_tramo_11), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_11, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_12 > 0 Then
            e.Graphics.DrawString("12:00 a 12:59           " & Form1.poner_ceros_importes(importe_tramo_12), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_12, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_13 > 0 Then
            e.Graphics.DrawString("13:00 a 13:59           " & Form1.poner_ceros_importes(importe_tramo_13), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_13, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_14 > 0 Then
            e.Graphics.DrawString("14:00 a 14:59           " & Form1.poner_ceros_importes(importe_tramo_14), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_14, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_15 > 0 Then
            e.Graphics.DrawString("15:00 a 15:59           " & Form1.poner_ceros_importes(importe_tramo_15), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_15, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_16 > 0 Then
            e.Graphics.DrawString("16:00 a 16:59           " & Form1.poner_ceros_importes(importe_tramo_16), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_16, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_17 > 0 Then
            e.Graphics.DrawString("17:00 a 17:59           " & Form1.poner_ceros_importes(importe_tramo_17), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_17, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_18 > 0 Then
            e.Graphics.DrawString("18:00 a 18:59           " & Form1.poner_ceros_importes(importe_tramo_18), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_18, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_19 > 0 Then
            e.Graphics.DrawString("19:00 a 19:59           " & Form1.poner_ceros_importes(importe_tramo_19), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_19, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_20 > 0 Then
            e.Graphics.DrawString("20:00 a 20:59           " & Form1.poner_ceros_importes(importe_tramo_20), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_20, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_21 > 0 Then
            e.Graphics.DrawString("21:00 a 21:59           " & Form1.poner_ceros_importes(importe_tramo_21), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_21, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        If importe_tramo_22 > 0 Then
            e.Graphics.DrawString("22:00 a 22:59           " & Form1.poner_ceros_importes(importe_tramo_22), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_22, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        ' After the last slot, yPos2 sits 15 below the last printed row. If no slot was printed,
        ' it stays at 345.
        If importe_tramo_23 > 0 Then
            e.Graphics.DrawString("23:00 a 23:59           " & Form1.poner_ceros_importes(importe_tramo_23), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            e.Graphics.DrawString(numero_23, bodyFont, System.Drawing.Brushes.Black, 200, yPos2)
            yPos2 = yPos2 + 15
        Else
        End If
        'Fin Tramos Horarios Arqueo


        yPos2 = yPos2 + 15

        ' This sums all 24 slots, whether printed or not. It comes from ticket rows rather than
        ' from the header totals read from controls, and rows skipped for a bad hora are absent
        ' from it, so it need not equal those totals.
        Dim total_tramos As Double = importe_tramo_0 + importe_tramo_1 + importe_tramo_2 + importe_tramo_3 + importe_tramo_4 + importe_tramo_5 + importe_tramo_6 + importe_tramo_7 + importe_tramo_8 + importe_tramo_9 + importe_tramo_10 + importe_tramo_11 + importe_tramo_12 + importe_tramo_13 + importe_tramo_14 + importe_tramo_15 + importe_tramo_16 + importe_tramo_17 + importe_tramo_18 + importe_tramo_19 + importe_tramo_20 + importe_tramo_21 + importe_tramo_22 + importe_tramo_23

        'ponemos el total tramos horarios
        If My.Settings.idioma = "1" Then
            ' The total is printed in every language even when no slot row was printed, in which
            ' case 0 is passed to Form1.poner_ceros_importes.
            e.Graphics.DrawString("Total Importes Tramos = " & Form1.poner_ceros_importes(total_tramos), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
        ElseIf My.Settings.idioma = "2" Then
            e.Graphics.DrawString("Montants Total intervalles de temps: " & Form1.poner_ceros_importes(total_tramos), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
        ElseIf My.Settings.idioma = "3" Then

            e.Graphics.DrawString("Total Amount Tranches: " & Form1.poner_ceros_importes(total_tramos), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
        Else
            e.Graphics.DrawString("Total Importes Tramos = " & Form1.poner_ceros_importes(total_tramos), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
        End If

        yPos2 = yPos2 + 15

        'fin impresion ventas para arqueo
        If My.Settings.nom_sum_cont_y_rec = "1" Then
            If My.Settings.idioma = "1" Then
                e.Graphics.DrawString("Total Ventas ( Contado + Recargas ) = " & Form1.poner_ceros_importes(sum_cont_rec.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            ElseIf My.Settings.idioma = "2" Then
                e.Graphics.DrawString("Total Ventes + Reloads: " & Form1.poner_ceros_importes(sum_cont_rec.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            ElseIf My.Settings.idioma = "3" Then
                e.Graphics.DrawString("Total Sales + Reloads: " & Form1.poner_ceros_importes(sum_cont_rec.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            Else
                e.Graphics.DrawString("Total Ventas ( Contado + Recargas ) = " & Form1.poner_ceros_importes(sum_cont_rec.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            End If

            yPos2 = yPos2 + 15
        End If

        ' With imp_mov_caja = '1', the session's cash movements are listed. The heading is the
        ' Spanish literal in every language.
        If My.Settings.imp_mov_caja = "1" Then

            yPos2 = yPos2 + 5
            e.Graphics.DrawString("Movimientos de Caja:", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            yPos2 = yPos2 + 15

            ' Follows the same reopen pattern as the ticket query: close, then Open, falling back
            ' to Form1.Conexion on failure.
            If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
            Try
                Form1.dbCon.Open()
            Catch
                Call Form1.Conexion()
            End Try
            Try
            Catch myException As MySqlException
                MsgBox(myException.Message)
                Call Form1.insertar_notificacion(" Error " & myException.Message)
                Call Form1.gestion_de_error(myException.Message)
                resultado = False
            End Try


            ' This query binds the same session text as @sesion. The column is written Sesion
            ' here, and MySQL matches column names regardless of case.
            Dim comando3 = New MySqlCommand
            comando3.Connection = Form1.dbCon
            ' There is no ORDER BY, so the movements appear in the order the server returns them.
            comando3.CommandText = "SELECT * FROM anotaciones_de_caja where (Sesion = @sesion);"
            comando3.Parameters.AddWithValue("@sesion", sesion_arqueo.Text)
            comando3.CommandType = CommandType.Text
            Dim reader3 As IDataReader = Nothing
            Try
                reader3 = comando3.ExecuteReader()
            Catch myException As Exception
                MsgBox(myException.Message)
                Call Form1.insertar_notificacion(" Error " & myException.Message)
                Call Form1.gestion_de_error(myException.Message)
            End Try
            Do While reader3 IsNot Nothing AndAlso reader3.Read()
                ' The description goes at x 10 and the amount at x 180, one row per 15 units.
                ' Nothing here checks y 730; the page limit applies to the customer table alone.
                e.Graphics.DrawString(reader3("descripcion"), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                ' A Tipo_Movimiento of 'Entrada' gets a '+' prefix and 'Salida' a '-' prefix, and
                ' any other value prints the amount bare. The stored importe is printed as
                ' returned, without Form1.poner_ceros_importes: for example, a Salida of 20 prints
                ' -20.
                Select Case reader3("Tipo_Movimiento")
                    Case "Entrada"
                        e.Graphics.DrawString("+" & reader3("importe"), bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
                    Case "Salida"
                        e.Graphics.DrawString("-" & reader3("importe"), bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
                    Case Else
                        e.Graphics.DrawString(reader3("importe"), bodyFont, System.Drawing.Brushes.Black, 180, yPos2)

                End Select

                yPos2 = yPos2 + 15
            Loop
            reader3 = Nothing
            Form1.dbCon.Close()

            ' Adds an extra 5 after the movements, matching the 5 added before the heading.
            yPos2 = yPos2 + 5
        End If

        ' The opening balance line comes from anot_ini.TextBox1. It is skipped only when the text
        ' is exactly '0' or '0,00'; any other text, such as '0.00' or an empty box, passes the
        ' test and is printed.
        If anot_ini.TextBox1.Text <> "0" And anot_ini.TextBox1.Text <> "0,00" Then


            If My.Settings.idioma = "1" Then
                e.Graphics.DrawString("Saldo Caja = " & Form1.poner_ceros_importes(anot_ini.TextBox1.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            ElseIf My.Settings.idioma = "2" Then
                e.Graphics.DrawString("Solde du fonds: " & Form1.poner_ceros_importes(anot_ini.TextBox1.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            ElseIf My.Settings.idioma = "3" Then
                e.Graphics.DrawString("Cash Balance: " & Form1.poner_ceros_importes(anot_ini.TextBox1.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)

            Else
                e.Graphics.DrawString("Saldo Caja = " & Form1.poner_ceros_importes(anot_ini.TextBox1.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)

            End If

            yPos2 = yPos2 + 15
        End If

        ' With intro_imp_caja = '1', the counted cash from intro_imp_caja.TextBox1 is printed,
        ' padded to two decimals, and then compared with the expected cash.
        If My.Settings.intro_imp_caja = "1" Then
            Dim num As String = intro_imp_caja.TextBox1.Text
            Dim index As Integer
            Dim characters As String
            Dim leng As Integer
            Dim ceros As Integer = 0
            Dim ceros_2 As Integer = 0
            Dim comma As Boolean = False
            Dim comma_2 As Boolean = False
            Dim foundString As String = ""
            Dim foundString_2 As String = ""

            ' The loop counts every non-space character from the first comma to the end, the comma
            ' included, and then appends the digits needed for two decimals. For example, '125'
            ' counts 0 and becomes '125,00', '125,' counts 1 and becomes '125,00', '125,5' counts
            ' 2 and becomes '125,50', and '125,50' counts 3 and stays as it is. Only a comma is
            ' recognised as the decimal separator.
            leng = Len(num)

            For index = 1 To leng
                characters = Mid(num, index, 1)

                ' Once a comma has been seen, comma stays True, so every later character is
                ' counted as well. Spaces are skipped.
                If characters = "," Or comma = True Then
                    'Si no hay un espacio en blanco, y es un número
                    If (characters <> "") And (characters <> " ") Then
                        'Hemos encontrado un rango
                        ceros = ceros + 1
                        comma = True
                        foundString = foundString & characters
                    Else
                    End If
                Else

                End If


            Next


            ' A count above 3 means more than two decimals; none of these tests match, and the
            ' text is left unchanged.
            If ceros = 2 Then
                num = num & "0"
            End If
            If ceros = 1 Then
                num = num & "00"
            End If
            If ceros = 0 Then
                num = num & ",00"
            End If
            If My.Settings.idioma = "1" Then
                e.Graphics.DrawString("Total Metalico en Caja: " & num, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            ElseIf My.Settings.idioma = "2" Then
                e.Graphics.DrawString("Cajon Total de la trésorerie: " & num, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            ElseIf My.Settings.idioma = "3" Then
                e.Graphics.DrawString("Total Cash: " & num, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            Else
                e.Graphics.DrawString("Total Metalico en Caja: " & num, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            End If
            yPos2 = yPos2 + 15

            Dim calculo_caja As String
            ' With añadir_recargas = '1', the reload total is subtracted as well. The texts are
            ' turned into numbers by late-bound subtraction using the current culture, and empty
            ' or non-numeric text throws. For example, counted 350, cash sales 280, opening
            ' balance 50 and reloads 20 give 0 with the option on and 20 with it off.
            If My.Settings.añadir_recargas = "1" Then


                ' Math.Round to 2 decimals returns a Double, which is stored as text using the
                ' current culture. Under a comma-decimal culture, -3.5 becomes '-3,5' and is
                ' padded below to '-3,50'.
                calculo_caja = Math.Round(num - totvc.Text - anot_ini.TextBox1.Text - totr.Text, 2) 'totalventas al contado + lo la suma de anotaciones (+ -) + el saldo inicial
            Else
                calculo_caja = Math.Round(num - totvc.Text - anot_ini.TextBox1.Text, 2) 'totalventas al contado + lo la suma de anotaciones (+ -) + el saldo inicial
            End If

            Dim leng_2 As Integer
            leng_2 = Len(calculo_caja)



            ' This repeats the padding used for the counted cash, with its own comma_2 and ceros_2
            ' so nothing carries over from the first loop. index and characters are reused only as
            ' scratch variables.
            For index = 1 To leng_2
                characters = Mid(calculo_caja, index, 1)

                If characters = "," Or comma_2 = True Then
                    'Si no hay un espacio en blanco, y es un número
                    If (characters <> "") And (characters <> " ") Then
                        'Hemos encontrado un rango
                        ceros_2 = ceros_2 + 1
                        comma_2 = True
                        foundString_2 = foundString_2 & characters
                    Else
                    End If
                Else

                End If

            Next


            If ceros_2 = 2 Then
                calculo_caja = calculo_caja & "0"
            End If
            If ceros_2 = 1 Then
                calculo_caja = calculo_caja & "00"
            End If
            If ceros_2 = 0 Then
                calculo_caja = calculo_caja & ",00"
            End If

            If My.Settings.idioma = "1" Then
                e.Graphics.DrawString("Error de Caja = " & calculo_caja, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            ElseIf My.Settings.idioma = "2" Then
                e.Graphics.DrawString("Trésorerie de clôture d'erreur: " & calculo_caja, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            ElseIf My.Settings.idioma = "3" Then
                e.Graphics.DrawString("Cash Error: " & calculo_caja, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            Else
                e.Graphics.DrawString("Error de Caja = " & calculo_caja, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            End If
        Else
        End If
        'fin gestion errores de caja

        yPos2 = yPos2 + 15
        ' Together with the 15 added just before, this leaves a 30-unit gap before the invoice
        ' lines, whether or not the cash check section was printed.
        yPos2 = yPos2 + 15
        If My.Settings.idioma = "1" Then
            ' Each invoice group (cash, card, loyalty) prints its count and amount only when Int
            ' of the count text is above 0. Int converts the text and drops any fraction; empty or
            ' non-numeric text throws.
            If Int(n_fact_c.Text) > 0 Then
                e.Graphics.DrawString("Nº Facturas Contado = " & n_fact_c.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Importe Facturas Contado = " & Form1.poner_ceros_importes(imp_fact_cont.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            If Int(n_fact_TC.Text) > 0 Then
                e.Graphics.DrawString("Nº Facturas TC = " & n_fact_TC.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Importe Facturas TC = " & Form1.poner_ceros_importes(imp_fact_TC.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            If Int(n_fact_f.Text) > 0 Then
                e.Graphics.DrawString("Nº Facturas Fidelizacion = " & n_fact_f.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Importe Facturas Fidelizacion = " & Form1.poner_ceros_importes(imp_fact_fide.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            ' Average ticket = total_tramos / totti. For example, 245,5 over 10 tickets gives
            ' 24,55. A ticket count of 0 prints an average of 0. Int on an empty or non-numeric
            ' totti text throws. total_tramos inside the parentheses is printed without
            ' formatting.
            e.Graphics.DrawString("Media Tickets (" & total_tramos & " " & Form1.simbolo_moneda.Text & " / " & totti.Text & " Tickets) = " & Form1.poner_ceros_importes(If(Int(totti.Text) > 0, total_tramos / Int(totti.Text), 0)) & " " & Form1.simbolo_moneda.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            yPos2 = yPos2 + 15
        ElseIf My.Settings.idioma = "2" Then
            If Int(n_fact_c.Text) > 0 Then
                e.Graphics.DrawString("Numéro de facture en espèces: " & n_fact_c.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Montant liquidités facture: " & Form1.poner_ceros_importes(imp_fact_cont.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            If Int(n_fact_TC.Text) > 0 Then
                e.Graphics.DrawString("Numéro de facture carte bancaire: " & n_fact_TC.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Montant facture de carte de crédit: " & Form1.poner_ceros_importes(imp_fact_TC.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            If Int(n_fact_f.Text) > 0 Then
                e.Graphics.DrawString("Numéro de la facture de loyauté: " & n_fact_f.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Montant de la facture de fidélisation: " & Form1.poner_ceros_importes(imp_fact_fide.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            ' Computes the same average with the same zero-ticket rule as the Spanish branch,
            ' under French labels.
            e.Graphics.DrawString("statistiques moyenne billets (" & total_tramos & " " & Form1.simbolo_moneda.Text & " / " & totti.Text & " Billets) = " & Form1.poner_ceros_importes(If(Int(totti.Text) > 0, total_tramos / Int(totti.Text), 0)) & " " & Form1.simbolo_moneda.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            yPos2 = yPos2 + 15
        ElseIf My.Settings.idioma = "3" Then
            If Int(n_fact_c.Text) > 0 Then
                e.Graphics.DrawString("Cash Invoice No. =" & n_fact_c.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Bill Cash Amount =" & Form1.poner_ceros_importes(imp_fact_cont.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            If Int(n_fact_TC.Text) > 0 Then
                e.Graphics.DrawString("Invoice No. TC =" & n_fact_TC.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Credit Card Invoice Amount =" & Form1.poner_ceros_importes(imp_fact_TC.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            If Int(n_fact_f.Text) > 0 Then
                e.Graphics.DrawString("Invoice No. Loyalty =" & n_fact_f.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Invoice Amount Loyalty =" & Form1.poner_ceros_importes(imp_fact_fide.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            ' Computes the same average and zero-ticket rule again; this text has no spaces around
            ' the '/' or after the '='.
            e.Graphics.DrawString("Media Tickets (" & total_tramos & " " & Form1.simbolo_moneda.Text & "/" & totti.Text & " Tickets) =" & Form1.poner_ceros_importes(If(Int(totti.Text) > 0, total_tramos / Int(totti.Text), 0)) & " " & Form1.simbolo_moneda.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            yPos2 = yPos2 + 15
        Else
            If Int(n_fact_c.Text) > 0 Then
                e.Graphics.DrawString("Nº Facturas Contado = " & n_fact_c.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Importe Facturas Contado = " & Form1.poner_ceros_importes(imp_fact_cont.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            If Int(n_fact_TC.Text) > 0 Then
                e.Graphics.DrawString("Nº Facturas TC = " & n_fact_TC.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Importe Facturas TC = " & Form1.poner_ceros_importes(imp_fact_TC.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            If Int(n_fact_f.Text) > 0 Then
                e.Graphics.DrawString("Nº Facturas Fidelizacion = " & n_fact_f.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
                e.Graphics.DrawString("Importe Facturas Fidelizacion = " & Form1.poner_ceros_importes(imp_fact_fide.Text), bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15
            Else
            End If

            ' This fallback branch, for other idioma values, has the same content as the Spanish
            ' one.
            e.Graphics.DrawString("Media Tickets (" & total_tramos & " " & Form1.simbolo_moneda.Text & " / " & totti.Text & " Tickets) = " & Form1.poner_ceros_importes(If(Int(totti.Text) > 0, total_tramos / Int(totti.Text), 0)) & " " & Form1.simbolo_moneda.Text, bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
            yPos2 = yPos2 + 15
        End If

        'Codigo para imprimir los morosos y su saldo al arquear
        If My.Settings.imprimir_saldo_clientes_al_arquear = "1" Then

            ' Adds a gap before the customer table. Continuation pages enter at saldo_clientes
            ' below and skip this gap.
            yPos2 = yPos2 + 15
' This is the target of the GoTo at the start of the handler. On a continuation page yPos2 is
' still 0, so the title and column headings are redrawn at the top of that page before the
' remaining rows.
saldo_clientes:

            If My.Settings.idioma = "1" Then

                ' The title takes 15 units and the column headings another 15. The columns are ID
                ' at x 10, name at x 30 and balance at x 200, matching where the rows are drawn
                ' below.
                e.Graphics.DrawString("Saldo de Clientes al Arquear", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15

                e.Graphics.DrawString("ID", smallFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(Mid("Nombre y Apellidos", 1, 30), smallFont, System.Drawing.Brushes.Black, 30, yPos2)
                e.Graphics.DrawString("Saldo", smallFont, System.Drawing.Brushes.Black, 200, yPos2)
                yPos2 = yPos2 + 15
            ElseIf My.Settings.idioma = "2" Then


                e.Graphics.DrawString("Solde de fermeture à la clientèle Quotidien:", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15

                e.Graphics.DrawString("ID", smallFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(Mid("Nom et Prénom", 1, 30), smallFont, System.Drawing.Brushes.Black, 30, yPos2)
                e.Graphics.DrawString("Solde", smallFont, System.Drawing.Brushes.Black, 200, yPos2)
                yPos2 = yPos2 + 15
            ElseIf My.Settings.idioma = "3" Then


                e.Graphics.DrawString("CCustomer Balance cash daily closing", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15

                e.Graphics.DrawString("ID", smallFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(Mid("Full Name", 1, 30), smallFont, System.Drawing.Brushes.Black, 30, yPos2)
                e.Graphics.DrawString("Balance", smallFont, System.Drawing.Brushes.Black, 200, yPos2)
                yPos2 = yPos2 + 15
            Else


                e.Graphics.DrawString("Saldo de Clientes al Arquear", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                yPos2 = yPos2 + 15

                e.Graphics.DrawString("ID", smallFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(Mid("Nombre y Apellidos", 1, 30), smallFont, System.Drawing.Brushes.Black, 30, yPos2)
                e.Graphics.DrawString("Saldo", smallFont, System.Drawing.Brushes.Black, 200, yPos2)
                yPos2 = yPos2 + 15
            End If


            ' This third reopen of the shared connection runs on every page of the table, because
            ' each page runs the query again.
            If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
            Try
                Form1.dbCon.Open()
            Catch
                Call Form1.Conexion()
            End Try
            Try
            Catch myException As MySqlException
                MsgBox(myException.Message)
                Call Form1.insertar_notificacion(" Error " & myException.Message)
                Call Form1.gestion_de_error(myException.Message)
                resultado = False
            End Try


            Dim tabla_clientes = "clientes"

            Dim comando4 = New MySqlCommand
            Dim comando2_clientes = New MySqlCommand
            comando4.Connection = Form1.dbCon
            ' Every customer row is printed, with no filter on balance or session. As in the stock
            ' reports, a page ends at y 730; the next page skips the rows printed before.
            comando4.CommandText = "SELECT id,nombre,apellidos,saldo FROM " & tabla_clientes & ";"
            comando4.CommandType = CommandType.Text
            Dim reader4 As IDataReader = Nothing
            Try
                reader4 = comando4.ExecuteReader()
            Catch myException As Exception
                MsgBox(myException.Message)
                Call Form1.insertar_notificacion(" Error " & myException.Message)
                Call Form1.gestion_de_error(myException.Message)
            End Try
            ' fila_cliente numbers the rows from 1 as they are read, so it can be compared with
            ' fila_clientes_arqueo. On a continuation page, the title and headings put the first
            ' row at y 30, and rows 10 apart fit from 30 to 720, giving 70 rows per page.
            Dim fila_cliente As Integer = 0
            Do While reader4 IsNot Nothing AndAlso reader4.Read()
                fila_cliente = fila_cliente + 1
                ' Rows printed on earlier pages are read and skipped. If page one stops at row 41,
                ' fila_clientes_arqueo becomes 41, and the next page skips rows 1 to 40 and starts
                ' with row 41. This relies on the query returning rows in the same order on every
                ' call.
                If fila_cliente < fila_clientes_arqueo Then Continue Do
                ' The check runs before drawing, so a row is drawn only while yPos2 is below 730.
                ' The row that reaches the limit is remembered and drawn first on the next page.
                If yPos2 >= 730 Then
                    fila_clientes_arqueo = fila_cliente
                    e.HasMorePages = True
                    Exit Do
                End If
                ' id and saldo are drawn as returned and converted to text implicitly. saldo is
                ' not passed through Form1.poner_ceros_importes.
                e.Graphics.DrawString(reader4("id"), smallFont, System.Drawing.Brushes.Black, 10, yPos2)
                ' The name and surnames are joined by a space and cut to 50 characters.
                e.Graphics.DrawString(Mid(reader4("nombre") & " " & reader4("apellidos"), 1, 50), smallFont, System.Drawing.Brushes.Black, 30, yPos2)
                e.Graphics.DrawString(reader4("saldo"), smallFont, System.Drawing.Brushes.Black, 200, yPos2)
                yPos2 = yPos2 + 10
            Loop
            ' The reader and connection are closed before either exit, the page break included.
            If reader4 IsNot Nothing Then reader4.Close()
            Form1.dbCon.Close()
            ' On a page break, the rest of the report (the optional totals and the footer) is
            ' skipped. The jump also bypasses the HasMorePages = False below, so the True set in
            ' the loop stays.
            If e.HasMorePages Then GoTo fin_pagina
            ' Resetting here, once the table is complete, makes the next print start at page one
            ' instead of jumping into the table.
            fila_clientes_arqueo = 0
            yPos2 = yPos2 + 10


        End If
        'fin de codigo para imprimir el saldo de los clientes al arquear

        If My.Settings.usar_pirotecnia = "1" Then
            ' With usar_pirotecnia = '1', up to seven extra totals are listed (tmr and t_t1 to
            ' t_t6), 10 units apart. Each line is printed only when its text is neither '0,00' nor
            ' empty. The text is printed unformatted, so a value of '0' still shows.
            yPos2 = yPos2 + 10

            If tmr.Text <> "0,00" And tmr.Text <> "" Then
                e.Graphics.DrawString("Total M.R.=", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(tmr.Text, bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
                yPos2 = yPos2 + 10
            End If

            If t_t1.Text <> "0,00" And t_t1.Text <> "" Then
                e.Graphics.DrawString("Total Tipo 1.1 =", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(t_t1.Text, bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
                yPos2 = yPos2 + 10
            End If

            If t_t2.Text <> "0,00" And t_t2.Text <> "" Then
                e.Graphics.DrawString("Total Tipo 1.2 =", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(t_t2.Text, bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
                yPos2 = yPos2 + 10
            End If
            If t_t3.Text <> "0,00" And t_t3.Text <> "" Then
                e.Graphics.DrawString("Total Tipo 1.3 =", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(t_t3.Text, bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
                yPos2 = yPos2 + 10
            End If

            If t_t4.Text <> "0,00" And t_t4.Text <> "" Then
                e.Graphics.DrawString("Total Tipo 1.4 =", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(t_t4.Text, bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
                yPos2 = yPos2 + 10
            End If

            If t_t5.Text <> "0,00" And t_t5.Text <> "" Then
                e.Graphics.DrawString("Total Tipo 1.5 =", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(t_t5.Text, bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
                yPos2 = yPos2 + 10
            End If

            If t_t6.Text <> "0,00" And t_t6.Text <> "" Then
                e.Graphics.DrawString("Total Tipo 1.6 =", bodyFont, System.Drawing.Brushes.Black, 10, yPos2)
                e.Graphics.DrawString(t_t6.Text, bodyFont, System.Drawing.Brushes.Black, 180, yPos2)
                yPos2 = yPos2 + 10
            End If

        End If


        ' The footer shows the program version from Form1.ver, followed by a fixed second line,
        ' both in the small font.
        yPos2 = yPos2 + 10
        e.Graphics.DrawString("D-TPV v." & Form1.ver.Text, smallFont, System.Drawing.Brushes.Black, 10, yPos2)
        yPos2 = yPos2 + 10
        e.Graphics.DrawString("Velnenix Biometry - www.velnenix.com", smallFont, System.Drawing.Brushes.Black, 8, yPos2)
        ' A single dot, drawn 150 units below the footer, is the last thing drawn on the final
        ' page.
        yPos2 = yPos2 + 150
        e.Graphics.DrawString(".", smallFont, System.Drawing.Brushes.Black, 10, yPos2)
        yPos2 = yPos2 + 10
        'espacio en blanco.
        e.HasMorePages = False
' Reached by the normal flow after HasMorePages is set to False, and by the GoTo after a customer
' table page break, with HasMorePages left True.
fin_pagina:
        ' The fonts are disposed here on both paths, since each call creates them again.
        titleFont.Dispose()
        bodyFont.Dispose()
        smallFont.Dispose()

    End Sub




End Class
