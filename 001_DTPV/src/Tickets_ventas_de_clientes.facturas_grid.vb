' Prints the customer-ticket grid, opens the search filter dialog, and loads a clicked ticket from
' the MySQL `tickets` table into the Modtick form for display. The two invoice-printer menu
' handlers first check the configured printer name. They then set the shared fields datgr, Filas,
' Columnas and pagina, and attach prt_PrintPage to a new PrintDocument before calling Print. The
' cell click handlers share Form1.dbCon: they close and reopen it, read one row into Modtick's
' controls, show Modtick modally and close the connection afterwards. Button8 prints through the
' separate prt_PrintPage_ivas handler.
Partial Public Class Tickets_ventas_de_clientes
    Inherits System.Windows.Forms.Form

    Private Sub ImprimirEnImpresoraDeFacturasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirEnImpresoraDeFacturasToolStripMenuItem.Click

        ' idioma decides which "no printer" label counts as unset: "1" and any unrecognised value
        ' use the Spanish label, "2" the French and "3" the English. An empty printer name stops
        ' printing in every case.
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
        ' These shared fields are set before each job so that nothing carries over from a previous
        ' print. The grid, its row and column counts, and page number 1 are fixed here.
        datgr = DataGrid4
        Filas = datgr.RowCount
        Columnas = datgr.ColumnCount
        Dim prt As New System.Drawing.Printing.PrintDocument
        ' The job goes to the printer named in settings rather than the system default.
        prt.PrinterSettings.PrinterName = My.Settings.impresora_facturas
        prt.DefaultPageSettings.Landscape = True
        pagina = 1

        ' The handler is attached to this new PrintDocument only, so each click builds a separate
        ' job.
        AddHandler prt.PrintPage, AddressOf Me.prt_PrintPage

        Try
            ' Print raises PrintPage repeatedly until the handler reports no more pages. Errors
            ' such as an unknown printer name are shown as the full exception text instead of
            ' propagating.
            prt.Print()
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try

        ' f is reset to 0 after the job, whether it printed or failed.
        f = 0

    End Sub

    ''' <summary>
    ''' This handler repeats the checks and print job above for a second menu item, so a change to
    ''' one must also be made here.
    ''' </summary>
    Private Sub ImprimirEnImpresoraDeFacturasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirEnImpresoraDeFacturasToolStripMenuItem1.Click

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
        datgr = DataGrid4
        Filas = datgr.RowCount
        Columnas = datgr.ColumnCount
        Dim prt As New System.Drawing.Printing.PrintDocument
        prt.PrinterSettings.PrinterName = My.Settings.impresora_facturas
        prt.DefaultPageSettings.Landscape = True
        pagina = 1

        AddHandler prt.PrintPage, AddressOf Me.prt_PrintPage

        Try
            prt.Print()
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try

        f = 0
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The location and customer lists in Form1 are refilled before the filter dialog opens
        ' modally, so its choices reflect current data.
        Form1.llenarlocales()
        Form1.llenartodos_clientes()
        Filtro_busqueda_ALBARANES_TICKETS_de_clientes.ShowDialog()
    End Sub

    ''' <summary>
    ''' This one handler serves both filter menu items.
    ''' </summary>
    Private Sub FiltroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroToolStripMenuItem.Click, FiltroDeBusquedaToolStripMenuItem.Click
        Form1.llenarlocales()
        Form1.llenartodos_clientes()
        Filtro_busqueda_ALBARANES_TICKETS_de_clientes.ShowDialog()
    End Sub

    Private Sub DataGrid4_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick

        ' A negative RowIndex means the header row was clicked, so nothing is loaded.
        If e.RowIndex < 0 Then
        Else
            Dim id As Object
            Dim reader As IDataReader
            Dim commandDatabase As MySql.Data.MySqlClient.MySqlCommand
            ' Modtick's lists are filled before SelectedIndex is set from the ticket row. An index
            ' beyond the items present would throw.
            Modtick.llenarlocales()
            Modtick.llenar_cliente()
            Modtick.llenar_vendedores()
            Form1.llenartpv_mod()
            ' A row whose first cell is empty has no ticket id, so the handler stops before any
            ' database work.
            If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then
                Exit Sub
            Else

                id = DataGrid4.Rows(e.RowIndex).Cells(0).Value
                Dim dataOK As Boolean = True
                ' The shared connection is closed first so that Open succeeds even if another
                ' caller left it open.
                If Not Form1.dbCon Is Nothing Then

                    Form1.dbCon.Close()

                End If

                Try
                    Form1.dbCon.Open()
                Catch myerror As MySql.Data.MySqlClient.MySqlException
                    MsgBox(myerror.Message)
                    dataOK = False

                End Try
                ' After a failed open the user has already seen the message, so the handler simply
                ' returns.
                If Not dataOK Then Exit Sub

                commandDatabase = New MySql.Data.MySqlClient.MySqlCommand

                commandDatabase.Connection = Form1.dbCon
                commandDatabase.CommandText = "SELECT * FROM `tickets` WHERE `ID`=@id;"
                ' The id is sent as a parameter rather than joined into the SQL text. Str turns a
                ' number such as 42 into " 42", with a leading space for the sign.
                commandDatabase.Parameters.AddWithValue("@id", Str(id))
                commandDatabase.CommandType = CommandType.Text

                reader = commandDatabase.ExecuteReader()

                Try
                With Modtick
                    ' Each row read overwrites the same controls, so the last matching row wins.
                    ' If no row matches, the controls keep their previous values.
                    Do While reader.Read

                        .nticket.Text = reader("n_ticket")
                        ' Val turns the stored value into a number used as a list position, so a
                        ' stored 2 selects the third entry. The following line then sets the
                        ' displayed text to that number itself.
                        .local.SelectedIndex = Val(reader("local"))
                        .local.Text = Val(reader("local"))
                        .tpv.SelectedIndex = Val(reader("tpv"))
                        .tpv.Text = Val(reader("tpv"))
                        .nsesion.Text = reader("sesion")
                        .vendedor.SelectedIndex = Val(reader("vendedor"))
                        .cliente.SelectedIndex = Val(reader("cliente"))
                        .fpago.Text = reader("f_pago")
                        .fecha.Text = reader("fecha")
                        .hora.Text = reader("hora")
                        .imp_entre.Text = reader("importe_entregado_fp1")
                        .imp_dev.Text = reader("importe_devuelto")
                        .imp_tot.Text = reader("importe_total")
                        .tipo.Text = reader("tipo")
                    Loop
                End With
                Catch
                    ' On any read or assignment error, the reader and connection are closed before
                    ' the exception is rethrown, so the connection is not left open.
                    reader.Close()
                    Form1.dbCon.Close()
                    Throw
                End Try
                reader.Close()
                reader = Nothing
                ' The ticket's lines are filled after its header fields. The connection is closed
                ' only once the modal dialog has been dismissed.
                Modtick.llenar_ltickect()
                Modtick.ShowDialog()
                Form1.dbCon.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' This handler does exactly the same load as the single-click handler, so any change there
    ''' must be repeated here.
    ''' </summary>
    Private Sub DataGrid4_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick

        If e.RowIndex < 0 Then
        Else
            Dim id As Object
            Dim reader As IDataReader
            Dim commandDatabase As MySql.Data.MySqlClient.MySqlCommand
            Modtick.llenarlocales()
            Modtick.llenar_cliente()
            Modtick.llenar_vendedores()
            Form1.llenartpv_mod()
            If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then
                Exit Sub
            Else

                id = DataGrid4.Rows(e.RowIndex).Cells(0).Value
                Dim dataOK As Boolean = True
                If Not Form1.dbCon Is Nothing Then

                    Form1.dbCon.Close()

                End If

                Try
                    Form1.dbCon.Open()
                Catch myerror As MySql.Data.MySqlClient.MySqlException
                    MsgBox(myerror.Message)
                    dataOK = False

                End Try
                If Not dataOK Then Exit Sub

                commandDatabase = New MySql.Data.MySqlClient.MySqlCommand

                commandDatabase.Connection = Form1.dbCon
                commandDatabase.CommandText = "SELECT * FROM `tickets` WHERE `ID`=@id;"
                commandDatabase.Parameters.AddWithValue("@id", Str(id))
                commandDatabase.CommandType = CommandType.Text

                reader = commandDatabase.ExecuteReader()

                Try
                With Modtick
                    Do While reader.Read

                        .nticket.Text = reader("n_ticket")
                        .local.SelectedIndex = Val(reader("local"))
                        .local.Text = Val(reader("local"))
                        .tpv.SelectedIndex = Val(reader("tpv"))
                        .tpv.Text = Val(reader("tpv"))
                        .nsesion.Text = reader("sesion")
                        .vendedor.SelectedIndex = Val(reader("vendedor"))
                        .cliente.SelectedIndex = Val(reader("cliente"))
                        .fpago.Text = reader("f_pago")
                        .fecha.Text = reader("fecha")
                        .hora.Text = reader("hora")
                        .imp_entre.Text = reader("importe_entregado_fp1")
                        .imp_dev.Text = reader("importe_devuelto")
                        .imp_tot.Text = reader("importe_total")
                        .tipo.Text = reader("tipo")
                    Loop
                End With
                Catch
                    reader.Close()
                    Form1.dbCon.Close()
                    Throw
                End Try
                reader.Close()
                reader = Nothing
                Modtick.llenar_ltickect()
                Modtick.ShowDialog()
                Form1.dbCon.Close()
            End If

        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Printing happens only when the grid has rows. This job uses the default printer and page
        ' settings and does not reset pagina, Filas or Columnas.
        If DataGrid4.RowCount > 0 Then
            Dim prt As New System.Drawing.Printing.PrintDocument
            ' prt_PrintPage_ivas draws the pages for this job instead of the grid print handler.
            AddHandler prt.PrintPage, AddressOf Me.prt_PrintPage_ivas
            Try
                prt.Print()
            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try
        Else

        End If

    End Sub
End Class
