' Prints the customer ticket grid (DataGrid4) as a landscape report and fills the form's total
' labels by looking up each listed ticket in the MySQL `tickets` table. Button7 checks the invoice
' printer setting, copies the grid and its row and column counts into the shared fields datgr,
' Filas and Columnas, sets pagina to 1 and prints through prt_PrintPage. prt_PrintPage resumes at
' row f on each page and asks for another page while rows remain. The footer reads totti, totvc,
' totvtc and totv, which sacar_totales sets, so totals should be computed before printing for the
' footer to show them.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing


Partial Public Class Tickets_ventas_de_clientes
    Inherits System.Windows.Forms.Form

    'Ventana para imprimir datagrid
    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        'esta es la función que imprimirá una página
        Dim fuente, fuente2, fuente3 As Font
        Dim imagReporte As Image

        Dim mTop As Single = e.MarginBounds.Top
        Dim lMargen As Single = e.MarginBounds.Left
        Dim altura_fila As Single

        Dim mLeft As Integer
        Dim tMargen As Integer

        Dim intColumna As Integer

        Dim reglon As Integer
        Dim salirLazoLineas As Integer
        Dim salirForCol As Integer

        Dim letra As PointF

        fuente3 = New Font("Arial", 14, FontStyle.Bold)
        fuente2 = New Font("Arial", 8, FontStyle.Bold)

        ' selecciono la imagen
        Try
            ' If the logo file is missing or unreadable the exception is swallowed and imagReporte
            ' stays Nothing, so the page prints without a logo.
            imagReporte = Image.FromFile(Application.StartupPath & "\logotipo2.jpg")
        Catch
        End Try


        letra.X = 15
        letra.Y = 15
        If Not imagReporte Is Nothing Then
            e.Graphics.DrawImage(imagReporte, letra)
        End If

        'dibujamos el titulo del informe
        Select Case My.Settings.idioma
            ' The idioma setting picks the text: "1" Spanish, "2" French, "3" English; any other
            ' value falls back to the Spanish text.
            Case "1"
                e.Graphics.DrawString("D-TPV - Listado de Tickets y Ventas", fuente3, Brushes.Black, 130, 120)
            Case "2"
                e.Graphics.DrawString("D-TPV - Liste et vendre des billets", fuente3, Brushes.Black, 130, 120)
            Case "3"
                e.Graphics.DrawString("D-TPV - Listing and Selling Tickets", fuente3, Brushes.Black, 130, 120)
            Case Else
                e.Graphics.DrawString("D-TPV - Listado de Tickets y Ventas", fuente3, Brushes.Black, 130, 120)
        End Select

        mTop = mTop + fuente3.GetHeight(e.Graphics)
        mTop = mTop + altura_fila


        fuente = New Font("Arial", 8, FontStyle.Regular)

        ' Company name, tax id, address and phone come from the empresa form's text boxes and sit
        ' at fixed positions x 500, y 35 to 80, 15 units apart.
        e.Graphics.DrawString(empresa.nempresa.Text, fuente, Brushes.Black, 500, 35)

        mTop = mTop + fuente.GetHeight(e.Graphics)
        mTop = mTop + altura_fila

        e.Graphics.DrawString(empresa.nif.Text, fuente, Brushes.Black, 500, 50)

        mTop = mTop + fuente.GetHeight(e.Graphics)
        mTop = mTop + altura_fila

        e.Graphics.DrawString(empresa.direccion.Text, fuente, Brushes.Black, 500, 65)

        mTop = mTop + fuente.GetHeight(e.Graphics)
        mTop = mTop + altura_fila

        e.Graphics.DrawString(empresa.telefono.Text, fuente, Brushes.Black, 500, 80)

        mTop = mTop + fuente.GetHeight(e.Graphics)
        mTop = mTop + altura_fila

        reglon = 0

        tMargen = 175


        ' Column titles start at the fixed top of 175 and left of 10, whatever header height was
        ' summed above.
        mTop = 175
        mLeft = 10
        'imprimimos las cabeceras de las columnas
        For c = 0 To Columnas - 1
            e.Graphics.DrawString(datgr.Columns(c).Name, fuente2, Brushes.Black, mLeft, mTop)

            ' Each column gets a fixed width by index, e.g. column 0 at x 10, column 1 at 40,
            ' column 2 at 90, column 3 at 130; columns past 12 advance 60 each. This chain must
            ' match the one in the row loop so cells line up under their titles.
            If c = 0 Then
                mLeft = mLeft + 30
            ElseIf c = 1 Then
                mLeft = mLeft + 50
            ElseIf c = 2 Then
                mLeft = mLeft + 40
            ElseIf c = 3 Then
                mLeft = mLeft + 40
            ElseIf c = 4 Then
                mLeft = mLeft + 40
            ElseIf c = 5 Then
                mLeft = mLeft + 55
            ElseIf c = 6 Then
                mLeft = mLeft + 40
            ElseIf c = 7 Then
                mLeft = mLeft + 50
            ElseIf c = 8 Then
                mLeft = mLeft + 65
            ElseIf c = 9 Then
                mLeft = mLeft + 55
            ElseIf c = 10 Then
                mLeft = mLeft + 135
            ElseIf c = 11 Then
                mLeft = mLeft + 135
            ElseIf c = 12 Then
                mLeft = mLeft + 95
            Else
                mLeft = mLeft + 60
            End If

        Next

        ' Rows start one line of the regular font below the titles.
        mTop = mTop + fuente.GetHeight(e.Graphics)

        tMargen = tMargen + 15
        mLeft = 10

        Dim textocelda As String() = Nothing

        ' f is not reset here, so each page continues from the row where the previous page
        ' stopped; the page takes rows until the grid is exhausted or the row top reaches 730,
        ' leaving room for the footer drawn at 760 and 775.
        Do While f < Filas And mTop < 730

            For c = 0 To Columnas - 1

                ' Any exception while reading or drawing a cell is swallowed; that cell's column
                ' offset is then not added, so the rest of the row starts further left.
                Try

                    e.Graphics.DrawString(Convert.ToString(datgr.Item(c, f).Value), fuente, Brushes.Black, mLeft, mTop)

                    If c = 0 Then
                        mLeft = mLeft + 30
                    ElseIf c = 1 Then
                        mLeft = mLeft + 50
                    ElseIf c = 2 Then
                        mLeft = mLeft + 40
                    ElseIf c = 3 Then
                        mLeft = mLeft + 40
                    ElseIf c = 4 Then
                        mLeft = mLeft + 40
                    ElseIf c = 5 Then
                        mLeft = mLeft + 55
                    ElseIf c = 6 Then
                        mLeft = mLeft + 40
                    ElseIf c = 7 Then
                        mLeft = mLeft + 50
                    ElseIf c = 8 Then
                        mLeft = mLeft + 65
                    ElseIf c = 9 Then
                        mLeft = mLeft + 55
                    ElseIf c = 10 Then
                        mLeft = mLeft + 135
                    ElseIf c = 11 Then
                        mLeft = mLeft + 135
                    ElseIf c = 12 Then
                        mLeft = mLeft + 95
                    Else
                        mLeft = mLeft + 60
                    End If

                Catch
                End Try

            Next

            mTop = mTop + fuente.GetHeight(e.Graphics)
            reglon = reglon + 1
            tMargen = tMargen + 15

            textocelda = Nothing
            ' The next row starts again at the left margin.
            mLeft = 10

            f = f + 1
        Loop


        Select Case My.Settings.idioma
            Case "1"
                ' Footer totals use the label texts passed through Form1.poner_ceros_importes;
                ' they are drawn at y 760 on every page, not only the last.
                e.Graphics.DrawString("Total Nº Tickets: " + totti.Text + " Total Ventas Contado: " & Form1.poner_ceros_importes(totvc.Text) & " Total Ventas Tarjeta Credito: " & Form1.poner_ceros_importes(totvtc.Text) & " Total Ventas " & Form1.poner_ceros_importes(totv.Text), fuente, Brushes.Black, 10, 760)
            Case "2"
                e.Graphics.DrawString("Nombre total billets:" + totti.Text + " Ventes au comptant au total: " & Form1.poner_ceros_importes(totvc.Text) & " Total des ventes carte de crédit: " & Form1.poner_ceros_importes(totvtc.Text) & " Total ventes " & Form1.poner_ceros_importes(totv.Text), fuente, Brushes.Black, 10, 760)
            Case "3"
                e.Graphics.DrawString("Total Number Tickets:" + totti.Text + " Total Sales Counted:" & Form1.poner_ceros_importes(totvc.Text) & " Credit Card Sales Total:" & Form1.poner_ceros_importes(totvtc.Text) & " Total Sales" & Form1.poner_ceros_importes(totv.Text), fuente, Brushes.Black, 10, 760)
            Case Else
                e.Graphics.DrawString("Total Nº Tickets: " + totti.Text + " Total Ventas Contado: " & Form1.poner_ceros_importes(totvc.Text) & " Total Ventas Tarjeta Credito: " & Form1.poner_ceros_importes(totvtc.Text) & " Total Ventas " & Form1.poner_ceros_importes(totv.Text), fuente, Brushes.Black, 10, 760)
        End Select


        mTop = mTop + altura_fila
        mTop = mTop + altura_fila

        Select Case My.Settings.idioma
            Case "1"
                ' The footer shows the current time, the date range from the filter form and the
                ' page number kept in pagina.
                e.Graphics.DrawString("Informe Generado por D-TPV el dia: " & Now.ToString & " - Filtro de busqueda desde el " & Filtro_busqueda_ALBARANES_TICKETS_de_clientes.fechalistados1.Text & " hasta el " & Filtro_busqueda_ALBARANES_TICKETS_de_clientes.fechalistados2.Text & " - Pag. " & pagina, fuente, Brushes.Black, 10, 775)
            Case "2"
                e.Graphics.DrawString("Rapport généré par le POS D-day: " & Now.ToString & " - Filtrer la recherche de la " & Filtro_busqueda_ALBARANES_TICKETS_de_clientes.fechalistados1.Text & " jusqu'à ce que " & Filtro_busqueda_ALBARANES_TICKETS_de_clientes.fechalistados2.Text & " - Pag. " & pagina, fuente, Brushes.Black, 10, 775)
            Case "3"
                e.Graphics.DrawString("Report Generated by D-day POS:" & Now.ToString & " - Filter search from the " & Filtro_busqueda_ALBARANES_TICKETS_de_clientes.fechalistados1.Text & " to " & Filtro_busqueda_ALBARANES_TICKETS_de_clientes.fechalistados2.Text & "- Pag " & pagina, fuente, Brushes.Black, 10, 775)
            Case Else
                e.Graphics.DrawString("Informe Generado por D-TPV el dia: " & Now.ToString & " - Filtro de busqueda desde el " & Filtro_busqueda_ALBARANES_TICKETS_de_clientes.fechalistados1.Text & " hasta el " & Filtro_busqueda_ALBARANES_TICKETS_de_clientes.fechalistados2.Text & " - Pag. " & pagina, fuente, Brushes.Black, 10, 775)
        End Select

        mTop = mTop + fuente.GetHeight(e.Graphics)
        mTop = mTop + altura_fila


        ' Another page is requested while grid rows remain. f keeps the next
        ' row for that page.
        If f < Filas Then
            e.HasMorePages = True
            ' pagina feeds the footer of the next page that this handler draws.
            pagina = pagina + 1
        Else
            e.HasMorePages = False
        End If

        fuente.Dispose()
        fuente2.Dispose()
        fuente3.Dispose()
        If Not imagReporte Is Nothing Then
            imagReporte.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Reads the ticket ID from column 0 of every row of DataGrid4, loads that ticket from MySQL
    ''' and adds its amounts into counters by payment method and ticket type, then writes them to
    ''' the total labels. With an empty grid it leaves the labels untouched.
    ''' </summary>
    Sub sacar_totales()

        Dim filasdelgrid As Double
        Dim p As Integer
        Dim totfilasgrid As String
        Dim totcon, totrec, totinv, huella, tarj, tc As Double
        Dim tot As Integer
        totcon = 0
        totrec = 0
        totinv = 0
        huella = 0
        tarj = 0
        tc = 0

        filasdelgrid = 0
        Dim idticke As Object
        Dim miconsulta As MySqlCommand
        Dim lector As IDataReader
        p = 0
        ' RowCount is held as a String here; the comparison with 0 and the loop bound convert it
        ' back to a number.
        totfilasgrid = DataGrid4.RowCount
        tot = 0
        If totfilasgrid = 0 Then
            Exit Sub
        End If
        Modtick.llenarlocales()
        Modtick.llenar_cliente()
        Modtick.llenar_vendedores()
        Form1.llenartpv_mod()
        For p = 0 To totfilasgrid - 1

            idticke = DataGrid4.Rows.Item(p).Cells(0).Value
            Dim conectar As Boolean
            conectar = True
            ' Form1.dbCon is closed and reopened for every row, so the previous row's reader is
            ' not left open on the connection when the next command runs.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch ex As MySqlException
                MsgBox(ex.Message)
                conectar = False
            End Try
            ' On a connection error the message is shown and the method ends without writing any
            ' totals, including those already summed.
            If Not conectar Then
                Exit Sub
            End If
            miconsulta = New MySqlCommand()
            miconsulta.Connection = Form1.dbCon
            miconsulta.CommandText = "SELECT * FROM `tickets` WHERE `ID`=@id;"
            miconsulta.Parameters.AddWithValue("@id", Str(idticke))

            miconsulta.CommandType = CommandType.Text

            lector = miconsulta.ExecuteReader()
            Do While lector.Read
                ' The mr field of each ticket is summed into filasdelgrid and shown in totmr.
                filasdelgrid += lector("mr")

                ' Contado puts the first amount into cash unless the ticket is a Recarga; Tarjeta
                ' and Huella put the first amount into card or Huella and the second amount into
                ' cash; TC counts only the first amount. Example: Contado 20, Tarjeta with 30 and
                ' 5, gives cash 25 and card 30.
                Select Case lector("f_pago")
                    Case "Contado"
                        If lector("tipo") <> "Recarga" Then
                            totcon = totcon + lector("importe_entregado_fp1")
                        End If
                    Case "Tarjeta"
                        tarj = tarj + lector("importe_entregado_fp1")
                        totcon = totcon + lector("importe_entregado_fp2")
                    Case "Huella"
                        huella = huella + lector("importe_entregado_fp1")
                        totcon = totcon + lector("importe_entregado_fp2")
                    Case "TC"
                        tc = tc + lector("importe_entregado_fp1")
                End Select
                ' tot counts every ticket row read, whatever its payment method or type.
                tot = tot + 1


                ' Recarga and Invitacion tickets add their importe_total to their own totals;
                ' Venta adds nothing here.
                Select Case lector("tipo")
                    Case "Recarga"
                        totrec = totrec + lector("importe_total")
                    Case "Invitacion"
                        totinv = totinv + lector("importe_total")
                    Case "Venta"
                End Select


            Loop

        Next

        totti.Text = tot
        totvc.Text = totcon
        totvt.Text = tarj
        totvh.Text = huella
        totr.Text = totrec
        toti.Text = totinv
        totvtc.Text = tc
        ' The overall total is cash plus card plus Huella plus recharges; TC and invitations are
        ' left out. Continuing the example with a Contado Recarga of 10: 25 + 30 + 0 + 10 = 65.
        totv.Text = totcon + tarj + huella + totrec
        totmr.Text = filasdelgrid

        Form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Typing in the search box and pressing Button22 both reload the grid through the same Form1
    ''' search with the box's text.
    ''' </summary>
    Private Sub que_TextChanged(sender As Object, e As EventArgs) Handles que.TextChanged
        Form1.showgridbus_list_tick_alba_cliente(que.Text)
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Form1.showgridbus_list_tick_alba_cliente(que.Text)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Hides rather than closes, so the form instance and its grid remain for the next time it
        ' is shown.
        Me.Hide()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            ' The button and both menu entries share the same export of DataGrid4; any failure is
            ' shown with its full exception text.
            Form1.Exportar(DataGrid4)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ExportarAExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarAExcelToolStripMenuItem.Click
        Try
            Form1.Exportar(DataGrid4)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ExportarAExcelToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ExportarAExcelToolStripMenuItem1.Click
        Try
            Form1.Exportar(DataGrid4)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Refuses to print when no invoice printer is set; the "none" word checked depends on the
    ''' language, e.g. "Aucun" only in French.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        Select Case My.Settings.idioma
            Case "1"
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "Ninguna" Then
                    MsgBox("Por favor, primero seleccione impresora")
                    Exit Sub
                End If
            Case "2"
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "Aucun" Then
                    MsgBox("S'il vous plaît première imprimante select")
                    Exit Sub
                End If
            Case "3"
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "None" Then
                    MsgBox("Please first select printer")
                    Exit Sub
                End If
            Case Else
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "Ninguna" Then
                    MsgBox("Por favor, primero seleccione impresora")
                    Exit Sub
                End If
        End Select

        ' prt_PrintPage reads the grid and its counts from these fields, so they must be set
        ' before Print starts.
        datgr = DataGrid4

        Filas = datgr.RowCount
        Columnas = datgr.ColumnCount

        Dim nuevaHoja As New PrintDocument
        nuevaHoja.PrinterSettings.PrinterName = My.Settings.impresora_facturas
        ' Landscape is needed for the column layout, which reaches well past a portrait page
        ' width.
        nuevaHoja.DefaultPageSettings.Landscape = True

        pagina = 1


        ' The handler is attached to this new document only, so each print run starts from its own
        ' PrintDocument.
        AddHandler nuevaHoja.PrintPage, AddressOf prt_PrintPage
        Try

            nuevaHoja.Print()

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
        ' Print returns after all pages are produced; resetting f lets the next print start again
        ' from the first row.
        f = 0
    End Sub

End Class
