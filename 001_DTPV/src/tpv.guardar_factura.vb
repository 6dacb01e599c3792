' Records one sale invoice as a row in the MySQL Facturas table. It then copies the chosen
' customer's details from the alta_facturas_A_clientes_tpv form into this form's customer fields.
' guardar_Factura and guardar_Factura_nuevo both reopen the shared Form1.dbCon connection, stamp
' the current date and time, and pick the ticket number by invoice type. They pass the command to
' parametros_Factura, which binds every value from form controls. If the first insert throws,
' guardar_Factura retries once with the customer name cut to 40 characters; guardar_Factura_nuevo
' does not retry, and cliente_Defecto resets the customer and totals fields to a no-customer
' state.
Imports System.Data
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO

Partial Public Class tpv
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Inserts one invoice with state 'Abierta' and then fills the customer fields unless the
    ''' customer is the cash placeholder. It expects alta_facturas_A_clientes_tpv.tipo to be "N" or
    ''' "R", because only those two cases set the query text and the ticket.
    ''' </summary>
    Sub guardar_Factura()


        ' The command made here is replaced by a new one before it is used, so this only gives the
        ' variable an initial value.
        Dim comando_factura As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand


        Dim ahora As DateTime = Now
        ' In a .NET date pattern the slash is the current culture's date separator, so the stored
        ' date text follows the machine's regional settings.
        Dim fecha As String = Format(ahora.Date, "yyyy/MM/dd")

        Dim hora As String
        Dim tabla As String = "Facturas"
        Dim hora_S As String = ahora.Hour.ToString
        Dim minutos As String = ahora.Minute.ToString
        Dim segundos As String = ahora.Second.ToString
        Dim consulta As String
        Dim ticket As String = ""
        Dim nombre_cli As String = ""


        ' Hour, Minute and Second give unpadded numbers, so a single digit gets a leading zero; at
        ' 9:05:03 the parts become "09", "05" and "03", and hora becomes "09:05:03".
        If Len(hora_S) = 1 Then hora_S = "0" & hora_S
        If Len(minutos) = 1 Then minutos = "0" & minutos
        If Len(segundos) = 1 Then segundos = "0" & segundos


        hora = hora_S & ":" & minutos & ":" & segundos


        ' Any existing connection is closed first, so that Open below always starts from a closed
        ' connection and never from one left open by an earlier call.
        If Not Form1.dbCon Is Nothing Then 'si es nothing no esta abierta ninguna conexion
            Form1.dbCon.Close()
        End If


        Try 'Conectamos con la base de datos

            ' If Open throws for any reason, including dbCon being Nothing, Form1.Conexion is
            ' called instead, and no error from this step reaches the caller.
            Form1.dbCon.Open()

        Catch
            Form1.Conexion()

        End Try
        ' Both branches build the same statement, with estado fixed as 'Abierta'. Only the ticket
        ' source differs: "N" takes Nticket and "R" takes ultitick.id_t.
        Select Case alta_facturas_A_clientes_tpv.tipo.Text
            Case "N"
                consulta = "INSERT INTO " & tabla & "(estado,comedor,mesa,ticket,local,tpv,sesion,vendedor,cliente,fecha,hora,base_imponible,importe_iva,importe,serie,n_factura,n_cliente,n_vendedor)" &
                    " values( 'Abierta',@comedor,@mesa,@ticket,@local,@tpv,@sesion,@vendedor,@cliente,@fecha,@hora,@base_imponible,@importe_iva,@importe,@serie,@n_factura,@n_cliente,@n_vendedor )"
                ticket = Nticket.Text
                nombre_cli = alta_facturas_A_clientes_tpv.N_CLI.Text & " " & alta_facturas_A_clientes_tpv.APE_CLI.Text

            Case "R"
                consulta = "INSERT INTO " & tabla & "(estado,comedor,mesa,ticket,local,tpv,sesion,vendedor,cliente,fecha,hora,base_imponible,importe_iva,importe,serie,n_factura,n_cliente,n_vendedor)" &
                    " values( 'Abierta',@comedor,@mesa,@ticket,@local,@tpv,@sesion,@vendedor,@cliente,@fecha,@hora,@base_imponible,@importe_iva,@importe,@serie,@n_factura,@n_cliente,@n_vendedor )"
                ticket = ultitick.id_t.Text
                nombre_cli = alta_facturas_A_clientes_tpv.N_CLI.Text & " " & alta_facturas_A_clientes_tpv.APE_CLI.Text
        End Select

        ' The command runs on the shared Form1.dbCon, so it uses whatever connection state the
        ' open-or-Conexion step above left.
        comando_factura = New MySql.Data.MySqlClient.MySqlCommand

        comando_factura.CommandText = consulta

        comando_factura.CommandType = CommandType.Text
        comando_factura.Connection = Form1.dbCon
        ' The @ placeholders in consulta must match the names that parametros_Factura adds, one
        ' for each column except estado.
        parametros_Factura(comando_factura, ticket, nombre_cli, fecha, hora)


        ' A failed insert is retried once in the Catch with the customer name truncated; if that
        ' second ExecuteNonQuery also throws, nothing catches it and the exception goes to the
        ' caller.
        Try
            comando_factura.ExecuteNonQuery()


        Catch
            Select Case alta_facturas_A_clientes_tpv.tipo.Text
                Case "N"


                    consulta = "INSERT INTO " & tabla & "(estado,comedor,mesa,ticket,local,tpv,sesion,vendedor,cliente,fecha,hora,base_imponible,importe_iva,importe,serie,n_factura,n_cliente,n_vendedor)" & _
                        " values( 'Abierta',@comedor,@mesa,@ticket,@local,@tpv,@sesion,@vendedor,@cliente,@fecha,@hora,@base_imponible,@importe_iva,@importe,@serie,@n_factura,@n_cliente,@n_vendedor )"
                    ticket = Nticket.Text
                    ' Mid keeps at most the first 40 characters; for example, "Ana" plus a space
                    ' and a 45-character surname is 49 characters, and only its first 40 are
                    ' stored.
                    nombre_cli = Mid(alta_facturas_A_clientes_tpv.N_CLI.Text & " " & alta_facturas_A_clientes_tpv.APE_CLI.Text, 1, 40)

                    ' codigo para guardar en la tabla Facturas


                Case "R"
                    consulta = "INSERT INTO " & tabla & "(estado,comedor,mesa,ticket,local,tpv,sesion,vendedor,cliente,fecha,hora,base_imponible,importe_iva,importe,serie,n_factura,n_cliente,n_vendedor)" &
                    " values( 'Abierta',@comedor,@mesa,@ticket,@local,@tpv,@sesion,@vendedor,@cliente,@fecha,@hora,@base_imponible,@importe_iva,@importe,@serie,@n_factura,@n_cliente,@n_vendedor )"
                    ticket = ultitick.id_t.Text
                    nombre_cli = Mid(alta_facturas_A_clientes_tpv.N_CLI.Text & " " & alta_facturas_A_clientes_tpv.APE_CLI.Text, 1, 40)


                    'codigo para guardar en la tabla Facturas

            End Select

            ' A new command is built because the first one already holds all 17 bound parameters;
            ' binding them again on it would add the same names a second time.
            comando_factura = New MySql.Data.MySqlClient.MySqlCommand

            comando_factura.CommandText = consulta

            comando_factura.CommandType = CommandType.Text

            comando_factura.Connection = Form1.dbCon
            parametros_Factura(comando_factura, ticket, nombre_cli, fecha, hora)


            comando_factura.ExecuteNonQuery()
        End Try


        ' Customer fields are copied only when N_CLI is not the cash placeholder. The text
        ' compared depends on idioma: "Contado" for "1" and any unlisted value, "Cash" for "2" and
        ' "3". When the name is the placeholder, this form's customer fields keep their previous
        ' values.
        Select Case My.Settings.idioma
            Case "1"
                If Not alta_facturas_A_clientes_tpv.N_CLI.Text = "Contado" Then

                    ' This method puts the customer id in codcli, as
                    ' guardar_Factura_nuevo does.
                    codcli.Text = alta_facturas_A_clientes_tpv.ID_CLI.Text
                    APEL_CLI.Text = alta_facturas_A_clientes_tpv.APE_CLI.Text
                    DNI_CLI.Text = alta_facturas_A_clientes_tpv.DNI_CLI.Text
                    DIRECC_CLI.Text = alta_facturas_A_clientes_tpv.DIRECC_CLI.Text
                    Ncliente.Text = alta_facturas_A_clientes_tpv.N_CLI.Text
                Else

                End If
            Case "2"
                If Not alta_facturas_A_clientes_tpv.N_CLI.Text = "Cash" Then

                    codcli.Text = alta_facturas_A_clientes_tpv.ID_CLI.Text
                    APEL_CLI.Text = alta_facturas_A_clientes_tpv.APE_CLI.Text
                    DNI_CLI.Text = alta_facturas_A_clientes_tpv.DNI_CLI.Text
                    DIRECC_CLI.Text = alta_facturas_A_clientes_tpv.DIRECC_CLI.Text
                    Ncliente.Text = alta_facturas_A_clientes_tpv.N_CLI.Text
                Else

                End If
            Case "3"
                If Not alta_facturas_A_clientes_tpv.N_CLI.Text = "Cash" Then

                    codcli.Text = alta_facturas_A_clientes_tpv.ID_CLI.Text
                    APEL_CLI.Text = alta_facturas_A_clientes_tpv.APE_CLI.Text
                    DNI_CLI.Text = alta_facturas_A_clientes_tpv.DNI_CLI.Text
                    DIRECC_CLI.Text = alta_facturas_A_clientes_tpv.DIRECC_CLI.Text
                    Ncliente.Text = alta_facturas_A_clientes_tpv.N_CLI.Text
                Else

                End If
            Case Else
                If Not alta_facturas_A_clientes_tpv.N_CLI.Text = "Contado" Then

                    codcli.Text = alta_facturas_A_clientes_tpv.ID_CLI.Text
                    APEL_CLI.Text = alta_facturas_A_clientes_tpv.APE_CLI.Text
                    DNI_CLI.Text = alta_facturas_A_clientes_tpv.DNI_CLI.Text
                    DIRECC_CLI.Text = alta_facturas_A_clientes_tpv.DIRECC_CLI.Text
                    Ncliente.Text = alta_facturas_A_clientes_tpv.N_CLI.Text
                Else

                End If
        End Select

    End Sub
    ''' <summary>
    ''' Does the same insert and customer copy as guardar_Factura but never retries. The customer
    ''' name is not truncated, and any exception from ExecuteNonQuery goes to the caller before the
    ''' customer fields are touched.
    ''' </summary>
    Sub guardar_Factura_nuevo()
    Dim comando_factura As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand


    Dim ahora As DateTime = Now
    Dim fecha As String = Format(ahora.Date, "yyyy/MM/dd")

    Dim hora As String
    Dim tabla As String = "Facturas"
    Dim hora_S As String = ahora.Hour.ToString
    Dim minutos As String = ahora.Minute.ToString
    Dim segundos As String = ahora.Second.ToString
    Dim consulta As String
    Dim ticket As String = ""
    Dim nombre_cli As String = ""


    If Len(hora_S) = 1 Then hora_S = "0" & hora_S
    If Len(minutos) = 1 Then minutos = "0" & minutos
    If Len(segundos) = 1 Then segundos = "0" & segundos


    hora = hora_S & ":" & minutos & ":" & segundos


    If Not Form1.dbCon Is Nothing Then 'si es nothing no esta abierta ninguna conexion
        Form1.dbCon.Close()
    End If
    Try 'Conectamos con la base de datos

        Form1.dbCon.Open()

    Catch
        Form1.Conexion()

    End Try
    Select Case alta_facturas_A_clientes_tpv.tipo.Text
            Case "N"
            consulta = "INSERT INTO " & tabla & "(estado,comedor,mesa,ticket,local,tpv,sesion,vendedor,cliente,fecha,hora,base_imponible,importe_iva,importe,serie,n_factura,n_cliente,n_vendedor)" &
                " values( 'Abierta',@comedor,@mesa,@ticket,@local,@tpv,@sesion,@vendedor,@cliente,@fecha,@hora,@base_imponible,@importe_iva,@importe,@serie,@n_factura,@n_cliente,@n_vendedor )"
            ticket = Nticket.Text
            nombre_cli = alta_facturas_A_clientes_tpv.N_CLI.Text & " " & alta_facturas_A_clientes_tpv.APE_CLI.Text

        Case "R"
            consulta = "INSERT INTO " & tabla & "(estado,comedor,mesa,ticket,local,tpv,sesion,vendedor,cliente,fecha,hora,base_imponible,importe_iva,importe,serie,n_factura,n_cliente,n_vendedor)" &
                " values( 'Abierta',@comedor,@mesa,@ticket,@local,@tpv,@sesion,@vendedor,@cliente,@fecha,@hora,@base_imponible,@importe_iva,@importe,@serie,@n_factura,@n_cliente,@n_vendedor )"
            ticket = ultitick.id_t.Text
            nombre_cli = alta_facturas_A_clientes_tpv.N_CLI.Text & " " & alta_facturas_A_clientes_tpv.APE_CLI.Text
    End Select
    comando_factura = New MySql.Data.MySqlClient.MySqlCommand

    comando_factura.CommandText = consulta

    comando_factura.CommandType = CommandType.Text
    comando_factura.Connection = Form1.dbCon
    parametros_Factura(comando_factura, ticket, nombre_cli, fecha, hora)


    ' Unlike guardar_Factura, this call is not wrapped in Try, so a rejected row, such as an
    ' over-long client name, stops the method here.
    comando_factura.ExecuteNonQuery()

        ' Same placeholder rule as in guardar_Factura; for example, a customer named "Contado"
        ' under idioma "2" is copied, because that case skips only "Cash".
        Select Case My.Settings.idioma
            Case "1"
                If Not alta_facturas_A_clientes_tpv.N_CLI.Text = "Contado" Then

                    codcli.Text = alta_facturas_A_clientes_tpv.ID_CLI.Text
                    APEL_CLI.Text = alta_facturas_A_clientes_tpv.APE_CLI.Text
                    DNI_CLI.Text = alta_facturas_A_clientes_tpv.DNI_CLI.Text
                    DIRECC_CLI.Text = alta_facturas_A_clientes_tpv.DIRECC_CLI.Text
                    Ncliente.Text = alta_facturas_A_clientes_tpv.N_CLI.Text
                Else

                End If
            Case "2"
                If Not alta_facturas_A_clientes_tpv.N_CLI.Text = "Cash" Then

                    codcli.Text = alta_facturas_A_clientes_tpv.ID_CLI.Text
                    APEL_CLI.Text = alta_facturas_A_clientes_tpv.APE_CLI.Text
                    DNI_CLI.Text = alta_facturas_A_clientes_tpv.DNI_CLI.Text
                    DIRECC_CLI.Text = alta_facturas_A_clientes_tpv.DIRECC_CLI.Text
                    Ncliente.Text = alta_facturas_A_clientes_tpv.N_CLI.Text
                Else

                End If
            Case "3"
                If Not alta_facturas_A_clientes_tpv.N_CLI.Text = "Cash" Then

                    codcli.Text = alta_facturas_A_clientes_tpv.ID_CLI.Text
                    APEL_CLI.Text = alta_facturas_A_clientes_tpv.APE_CLI.Text
                    DNI_CLI.Text = alta_facturas_A_clientes_tpv.DNI_CLI.Text
                    DIRECC_CLI.Text = alta_facturas_A_clientes_tpv.DIRECC_CLI.Text
                    Ncliente.Text = alta_facturas_A_clientes_tpv.N_CLI.Text
                Else

                End If
            Case Else
                If Not alta_facturas_A_clientes_tpv.N_CLI.Text = "Contado" Then

                    codcli.Text = alta_facturas_A_clientes_tpv.ID_CLI.Text
                    APEL_CLI.Text = alta_facturas_A_clientes_tpv.APE_CLI.Text
                    DNI_CLI.Text = alta_facturas_A_clientes_tpv.DNI_CLI.Text
                    DIRECC_CLI.Text = alta_facturas_A_clientes_tpv.DIRECC_CLI.Text
                    Ncliente.Text = alta_facturas_A_clientes_tpv.N_CLI.Text
                Else

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Binds the 17 named values of the Facturas insert onto the given command. Every value is the
    ''' Text of a control or a string argument, so each parameter is added as a string.
    ''' </summary>
    Private Sub parametros_Factura(ByVal cmd As MySql.Data.MySqlClient.MySqlCommand, ByVal ticket As String, ByVal nombre_cli As String, ByVal fecha_f As String, ByVal hora As String)
        ' Comedor, mesa, amounts, series, invoice number and client id come from
        ' alta_facturas_A_clientes_tpv, while local, tpv, session and seller come from this form.
        cmd.Parameters.AddWithValue("@comedor", alta_facturas_A_clientes_tpv.comedor.Text)
        cmd.Parameters.AddWithValue("@mesa", alta_facturas_A_clientes_tpv.mesa.Text)
        cmd.Parameters.AddWithValue("@ticket", ticket)
        cmd.Parameters.AddWithValue("@local", Nlocal.Text)
        cmd.Parameters.AddWithValue("@tpv", Ntpv.Text)
        cmd.Parameters.AddWithValue("@sesion", Nsesion.Text)
        cmd.Parameters.AddWithValue("@vendedor", Nvend.Text)
        cmd.Parameters.AddWithValue("@cliente", nombre_cli)
        cmd.Parameters.AddWithValue("@fecha", fecha_f)
        cmd.Parameters.AddWithValue("@hora", hora)
        ' Base, IVA and total are taken as the invoice form shows them and are not recomputed or
        ' checked against each other here.
        cmd.Parameters.AddWithValue("@base_imponible", alta_facturas_A_clientes_tpv.base_i.Text)
        cmd.Parameters.AddWithValue("@importe_iva", alta_facturas_A_clientes_tpv.imp_iva.Text)
        cmd.Parameters.AddWithValue("@importe", alta_facturas_A_clientes_tpv.total.Text)
        cmd.Parameters.AddWithValue("@serie", alta_facturas_A_clientes_tpv.serie_f.Text)
        cmd.Parameters.AddWithValue("@n_factura", alta_facturas_A_clientes_tpv.n_fact.Text)
        ' n_cliente gets the same ID_CLI value that the calling methods later copy into codcli.
        cmd.Parameters.AddWithValue("@n_cliente", alta_facturas_A_clientes_tpv.ID_CLI.Text)
        ' The seller is stored twice, as the Nvend text in vendedor and the codcam text in
        ' n_vendedor.
        cmd.Parameters.AddWithValue("@n_vendedor", codcam.Text)
    End Sub

    ''' <summary>
    ''' Resets the sale to no customer. Balances and total become "0,00", customer code and discount
    ''' become "0", and ncli and Ncliente get the "none" word chosen by idioma: "Ninguno" for "1"
    ''' and any unlisted value, "Aucun" for "2", "None" for "3".
    ''' </summary>
    Sub cliente_Defecto()

        scli.Text = "0,00"
        scli_reg.Text = "0,00"
        total.Text = "0,00"
        Select Case My.Settings.idioma
            Case "1"
                ncli.Text = "Ninguno"
                codcli.Text = "0"
                Ncliente.Text = "Ninguno"
                ndto.Text = "0"
            Case "2"
                ncli.Text = "Aucun"
                codcli.Text = "0"
                Ncliente.Text = "Aucun"
                ndto.Text = "0"
            Case "3"
                ncli.Text = "None"
                codcli.Text = "0"
                Ncliente.Text = "None"
                ndto.Text = "0"
            Case Else
                ncli.Text = "Ninguno"
                codcli.Text = "0"
                Ncliente.Text = "Ninguno"
                ndto.Text = "0"
        End Select
    End Sub
End Class
