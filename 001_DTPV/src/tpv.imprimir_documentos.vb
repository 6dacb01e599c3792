' Prints the point-of-sale documents: invoices, tickets, arqueo reports, the client list and the
' last ticket. Each method builds a new PrintDocument, attaches one PrintPage handler that does
' all the drawing, and calls Print, so choosing the handler is the only layout decision made here.
' Invoice printing picks its handler from the printer type and design settings and resets the
' group and line counters first. Ticket printing repeats for the configured number of copies and
' can then look up the promo_importe table to issue a voucher for the ticket total.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports KNet.Lib
Imports System.Data.OleDb


Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    Public Sub imprimir_Factura()
        Dim pd = New PrintDocument()


        pd.PrinterSettings.PrinterName = impresora_facturas.Text

        ' Type "1" uses the ticket handler, "2" an A5 handler chosen by Form1.dise_per (empty or
        ' "0" standard, "1" personalised), and "3" attaches a handler only when dise_per is "1".
        Select Case tipo_impresora_facturas.Text
            Case "1"
                AddHandler pd.PrintPage, AddressOf prt_PrintFactura_ticket

            Case "2"
                Select Case Form1.dise_per.Text
                    Case "", "0"
                        AddHandler pd.PrintPage, AddressOf prt_PrintFactura_A5_nuevo
                    Case "1"
                        AddHandler pd.PrintPage, AddressOf prt_PrintFactura_A5_per_nuevo

                End Select

            Case "3"
                Select Case Form1.dise_per.Text
                    Case "" 'Ticket 80mm
                    Case "0" 'A4
                    Case "1" 'A4 personalizado Kyocera
                        AddHandler pd.PrintPage, AddressOf prt_PrintFactura_A4_per_nuevo
                End Select


        End Select

        ' Each invoice starts from its first group, even after one whose printing failed.
        grupo_sigue = 0 : lineas_sigue = 0
        Try
            pd.Print()

        Catch ex As Exception

            ' A print failure is shown to the user and passed to Form1.gestion_de_error; the
            ' invoice is not retried.
            MsgBox(ex.ToString)
            Form1.gestion_de_error(ex.ToString)

        End Try


    End Sub

    Private Sub Imprimir_arqueo()

        Dim pd = New PrintDocument()

        AddHandler pd.PrintPage, AddressOf prt_PrintArqueo
        pd.Print()


    End Sub
    Private Sub Imprimir_arqueo_ver()

        Dim pd = New PrintDocument()

        AddHandler pd.PrintPage, AddressOf prt_PrintArqueo_ver
        pd.Print()


    End Sub


    Private Sub Imprimir_list_clientes()

        Dim pd = New PrintDocument()


        AddHandler pd.PrintPage, AddressOf prt_listado_clientes
        pd.Print()


    End Sub

    Public Sub Imprimir_arqueo_re()

        Dim pd = New PrintDocument()


        AddHandler pd.PrintPage, AddressOf prt_PrintArqueo_re
        pd.Print()


    End Sub

    Private Sub imprimir_ticket()
        ' Crea el documento que se va a imprimir
        Dim pd = New PrintDocument()

        ' With ticket_ivas off the plain page handler is used, otherwise the _ivas handler.
        If My.Settings.ticket_ivas = False Then
            AddHandler pd.PrintPage, AddressOf prt_PrintPage
        Else
            AddHandler pd.PrintPage, AddressOf prt_PrintPage_ivas

        End If

        'arranca la impresion

        Dim i As Object

        ' Int truncates the copies text, so "2" prints twice and "0" prints nothing.
        For i = 1 To Int(opciones.n_copias.Text)
            pd.Print()
        Next

        'se comprueba si hay VALE para el importe
        If My.Settings.esta_tpv_usa_promo_imp = "1" Then
            revision_vale_importe(total.Text)
        End If

    End Sub

    Public Sub revision_vale_importe(importe As String)
        Dim i, a, di, dh As String
        ' The connection is closed and reopened for a fresh state; if Open fails, including when
        ' dbCon is Nothing, Form1.Conexion is called instead.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch

            Form1.Conexion()
        End Try


        Dim comando As MySqlCommand
        comando = New MySqlCommand
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM promo_importe"

        Dim reader As IDataReader
        Try
            reader = comando.ExecuteReader()

        Catch
            MsgBox("Error")
            comando.Dispose()
            Form1.dbCon.Close()
            Exit Sub
        End Try

        While reader.Read()
            di = reader("importe_desde")
            dh = reader("importe_hasta")
            a = reader("importe_Vale")
            i = reader("dias_valido")

            ' Both range ends are inclusive and the first matching row wins, e.g. a total of 25
            ' matches a 20–30 row.
            If CType(importe, Double) <= CType(dh, Double) And CType(importe, Double) >= CType(di, Double) Then
                Vale_x_importe.importe_vale.Text = a
                Dim fech As Date = DateTime.Now

                ' Expiry is now plus dias_valido days, e.g. 15 gives the date fifteen days ahead,
                ' formatted yyyy-MM-dd.
                Dim newV As Date = fech.AddDays(CType(i, Double))

                ' The voucher number, amount and date are filled in before generar_Vale_x_importe
                ' is called.
                Vale_x_importe.n_vale.Text = Form1.ultvale()
                Vale_x_importe.fechalistados2.Text = Format(newV, "yyyy-MM-dd")
                Vale_x_importe.generar_Vale_x_importe()
                Form1.dbCon.Close()
                Exit Sub
            End If

        End While
        reader.Close()
        reader = Nothing
        Form1.dbCon.Close()

    End Sub

    Sub imprimir_ult_tick()

        'imprimir ult ticket
        Dim pd_ult = New PrintDocument()
        AddHandler pd_ult.PrintPage, AddressOf prt_PrintPage_ult_tick
        pd_ult.Print()

    End Sub


End Class
