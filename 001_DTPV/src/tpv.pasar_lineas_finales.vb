' Moves a finished sale from its per-ticket temporary MySQL table into the final ticket-lines
' table, and loads one article's ingredient and mr/dr values. pasar_lineas_temporales_Afinales
' runs in a fixed order: it fills in the client defaults, opens the drawer, adds points and prints
' the customer and kitchen tickets, then copies each temporary line into the final table, posts
' any offer data as XML, clears the card labels and finally drops the temporary table. It shares
' Form1's connections: dbCon or dbCon6 read and drop the temporary table, dbCon2 runs the inserts
' and dbCon3 the delete. Each connection is closed and reopened before use.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Point
Imports System.Drawing.Bitmap
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D.GraphicsPath
Imports System.Drawing.Color
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Net.NetworkInformation
Imports System.Management
Imports System.Text
Imports System.IO.DirectoryInfo
Imports System.IO.FileInfo
Imports System.IO.Path
Imports System.Math

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the articulos row whose ID equals id and copies its ingrediente, cant_ingrediente,
    ''' mr and dr columns into the form fields. An empty id does nothing. With no matching row the
    ''' four fields keep their previous values, and with several rows the last one read wins. If the
    ''' connection cannot open, the error is shown and logged and the fields are left untouched.
    ''' </summary>
    Public Sub cargar_Datos_ing_Art(id As String)


        If id = "" Then
        Else
            Dim MySql_open As Boolean = True
            ' The connection is closed first because Open on a connection that is already open
            ' throws, so it always starts from a closed state whatever the previous caller left.
            If Form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch myerror As MySqlException
                MsgBox(myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                MySql_open = False
                Exit Sub
            End Try
            Dim comando As New MySqlCommand
            comando.Connection = Form1.dbCon
            comando.CommandText = "SELECT * FROM `articulos` WHERE `ID`=@id;"
            comando.CommandType = CommandType.Text
            comando.Parameters.AddWithValue("@id", id)
            Dim reader As IDataReader
            reader = comando.ExecuteReader
            Try
                While reader.Read
                    id_ing = reader("ingrediente")
                    cant_ing = reader("cant_ingrediente")
                    mr_Art_lot = reader("mr")
                    dr_Art_lot = reader("dr")
                End While
            Finally
                ' The Finally block closes the reader and the connection even when a column read
                ' fails, for example on a missing column.
                reader.Close()
                Form1.dbCon.Close()
            End Try
            reader = Nothing

        End If

    End Sub
    ''' <summary>
    ''' ABRIR_EL_cAJON lets the caller skip opening the drawer even when the terminal has one
    ''' (tiene_Cajon = "1").
    ''' </summary>
    Public Sub pasar_lineas_temporales_Afinales(ABRIR_EL_cAJON As Boolean)

        ' "0" is the no-client code, and the points step below tests against it. A blank or "---"
        ' code therefore never earns points.
        If codcli.Text = "" Or codcli.Text = "---" Then
            codcli.Text = "0"
        End If

        ' A placeholder client name in the language set by idioma is replaced by that language's
        ' cash-sale name. Any idioma other than "2" or "3" uses the same names as "1".
        Dim idioma As String = My.Settings.idioma
        If idioma = "1" Then
            If Ncliente.Text = "" Or Ncliente.Text = "Ninguno" Or Ncliente.Text = "Por defecto" Then
                Ncliente.Text = "Contado"
            End If
        ElseIf idioma = "2" Then
            If Ncliente.Text = "" Or Ncliente.Text = "Aucun" Or Ncliente.Text = "Par défaut" Then
                Ncliente.Text = "Cash"
            End If
        ElseIf idioma = "3" Then
            If Ncliente.Text = "" Or Ncliente.Text = "None" Or Ncliente.Text = "Default" Then
                Ncliente.Text = "Cash"
            End If
        Else
            If Ncliente.Text = "" Or Ncliente.Text = "Ninguno" Or Ncliente.Text = "Por defecto" Then
                Ncliente.Text = "Contado"
            End If
        End If

        If tiene_Cajon.Text = "1" And ABRIR_EL_cAJON = True Then
            abrir_cajon()
        End If


        If codcli.Text <> "0" And My.Settings.usa_puntos = "1" Then
            ' Points are credited on total.Text, before the lines are moved, so they depend on the
            ' displayed total and not on the saved lines.
            Form1.introducir_puntos(codcli.Text, total.Text)
        End If

        If imprimir_Ticket_Aut.Text = "1" And no_imprimir_Este_ticket.Text = "0" Then
            imprimir_ticket()
        End If
        ' With a kitchen printer and automatic printing, the lines marked for the kitchen print there.
        ' The slip prints only when some line goes to the kitchen.
        If tiene_impre_coci.Text = "1" And impri_Auto_tick_coci.Text = "1" AndAlso Form1.tabla_sql("SELECT id FROM temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text & " WHERE impr_coci = '1' LIMIT 1").Rows.Count > 0 Then
            ' The kitchen query runs only after both flags are "1", because AndAlso short-circuits
            ' on the And result to its left. prt_Print_art_coci draws the pages on the printer
            ' named in n_impre_coci.
            Dim pd_coci As New System.Drawing.Printing.PrintDocument()
            pd_coci.PrinterSettings.PrinterName = n_impre_coci.Text
            AddHandler pd_coci.PrintPage, AddressOf prt_Print_art_coci
            pd_coci.Print()
        End If


        Dim fechaActual As String 'formatear la hora 
        Dim horaActual As Integer
        Dim minutoActual As Integer
        Dim segundoActual As Integer
        Dim horaa As String
        Dim minuto As String
        Dim segundo As String
        Dim mitabla_tickets As String

        ' One Now snapshot feeds both the date and the time, so every line of the ticket gets the
        ' same stamp, even across midnight.
        Dim fecha_albaran As Date = Now
        ' In a custom format the "/" becomes the current culture's date separator, so the stored
        ' text follows the machine's regional settings.
        fechaActual = Format(fecha_albaran.Date, "yyyy/MM/dd") 'coger la fecha actual

        Dim conexion As String = Form1.conn.Text
        ' Connection mode "1" writes to L_tickets and mode "2" to L_tickets_temp. Every delete and
        ' insert below uses the chosen name.
        If conexion = "1" Then
            mitabla_tickets = "L_tickets"
        ElseIf conexion = "2" Then
            mitabla_tickets = "L_tickets_temp"
        End If

        horaActual = fecha_albaran.Hour 'obtener hora actual
        horaa = horaActual.ToString
        minutoActual = fecha_albaran.Minute 'obtener minutos
        minuto = minutoActual.ToString
        segundoActual = fecha_albaran.Second 'obtener segundos
        segundo = segundoActual.ToString

        ' Each part is padded to two digits. For example, 9:05:07 gives "9", "5", "7", which
        ' become "09", "05", "07".
        If Len(horaa) = 1 Then 'formatearla
            horaa = "0" & horaa
        End If

        If Len(minuto) = 1 Then
            minuto = "0" & minuto
        End If
        If Len(segundo) = 1 Then 'formatearla
            segundo = "0" & segundo
        End If

        ' With the example above, hora becomes "09:05:07", the same text as an HH:mm:ss format.
        Dim hora As String = horaa & ":" & minuto & ":" & segundo 'unir horas y minutos

        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        ' If dbCon cannot open, Form1.Conexion() is called in its place. The connection is closed
        ' and opened again further down before it is used.
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try

        Dim MySql_open As Boolean

        Try
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            MySql_open = False
        End Try

        Dim mi_tabla_temporal_lineas As String

        ' The temporary table is named from terminal, session and ticket. For example, terminal 1,
        ' session 3 and ticket 45 give temp_linea_1_3_45, the same name the kitchen check builds.
        mi_tabla_temporal_lineas = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text


        Dim leer_lineas As New MySqlCommand
        Dim comando_insert_tablas_originales As New MySqlCommand


        ' Lines are read over dbCon6 only when the server is not local (in one of three
        ' spellings), the online option is "1" and a second server is set. The light cyan box
        ' marks that mode. The same test is repeated twice further down and must stay identical, so
        ' the drop runs on the connection that was opened.
        If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
            If Form1.dbCon6 IsNot Nothing Then
                Form1.dbCon6.Close()
            End If
            Form1.dbCon6.Open()

            leer_lineas.Connection = Form1.dbCon6
            TextBox4.BackColor = Color.LightCyan
        Else


            If Form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()

            leer_lineas.Connection = Form1.dbCon
            TextBox4.BackColor = Color.White
        End If

        leer_lineas.CommandText = "SELECT * FROM " & mi_tabla_temporal_lineas
        leer_lineas.CommandType = CommandType.Text

        ' The inserts and the delete get their own connections because a MySQL connection with an
        ' open data reader cannot run other commands until that reader is closed.
        If Form1.dbCon2 IsNot Nothing Then
            Form1.dbCon2.Close()
        End If
        Form1.dbCon2.Open()
        If Form1.dbCon3 IsNot Nothing Then
            Form1.dbCon3.Close()
        End If
        Form1.dbCon3.Open()

        Dim reader_lineas As IDataReader

        ' This reader stays open for the whole copy loop and is closed only after the last line.
        reader_lineas = leer_lineas.ExecuteReader
        Try

            Dim delete_Ultima_linea_Afinales As String
            ' Existing final lines for this ticket, shop and terminal are deleted before the
            ' insert. Processing the same ticket again therefore replaces its lines instead of
            ' duplicating them.
            delete_Ultima_linea_Afinales = "DELETE FROM " & mitabla_tickets & " WHERE (n_ticket = @n_ticket) and (local = @local) and (tpv = @tpv);"
            Dim comando_delete_Ultima_linea_Afinales As New MySqlCommand
            comando_delete_Ultima_linea_Afinales.CommandText = delete_Ultima_linea_Afinales
            comando_delete_Ultima_linea_Afinales.CommandType = CommandType.Text
            comando_delete_Ultima_linea_Afinales.Parameters.AddWithValue("@n_ticket", Nticket.Text)
            comando_delete_Ultima_linea_Afinales.Parameters.AddWithValue("@local", Nlocal.Text)
            comando_delete_Ultima_linea_Afinales.Parameters.AddWithValue("@tpv", Ntpv.Text)

            comando_delete_Ultima_linea_Afinales.Connection = Form1.dbCon3
            comando_delete_Ultima_linea_Afinales.ExecuteNonQuery()

        Catch ex As Exception
            ' A failed delete is shown and logged, but the copy still goes ahead.
            MsgBox(ex.ToString)
            Form1.gestion_de_error(ex.ToString)
        End Try

        ' Set when a line fails both inserts or the tag step. It keeps the temporary table from
        ' being dropped.
        Dim lineas_con_error As Boolean = False
        While reader_lineas.Read
            Try
                Dim comando_insert_lineas As String
                Try
                    ' precio_SIVA is always stored as '0', and @importe fills both precio_CIVA and
                    ' TOTAL_IMPORTE. Every reader value is passed as text through ToString.
                    comando_insert_lineas = "INSERT INTO " & mitabla_tickets & "(N_ticket,cod_art,desc_Art,num_Art,Cod_cliente,Nombre_cliente,fecha,hora,Cod_Camarero,Nombre_camarero,tarifa,precio_SIVA,precio_CIVA,dto,TOTAL_IMPORTE_SDTO,TOTAL_IMPORTE,grupo,iva_art,id_tag_serie,tag_serie,local,mr,dr,tpv) " &
                        "values(@n_ticket,@cod_art,@desc_art,@num_art,@cod_cliente,@nombre_cliente,@fecha,@hora,@cod_camarero,@nombre_camarero," &
                        "@tarifa,'0',@importe,@dto,@importe_sdto,@importe,@grupo,@iva,@id_tag_serie,@tag_serie,@local,@mr," &
                        "@dr,@tpv" &
                        ")"
                    comando_insert_tablas_originales = New MySqlCommand
                    comando_insert_tablas_originales.CommandText = comando_insert_lineas
                    comando_insert_tablas_originales.CommandType = CommandType.Text
                    comando_insert_tablas_originales.Parameters.AddWithValue("@n_ticket", Nticket.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@cod_art", reader_lineas("cod_Articulo").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@desc_art", reader_lineas("articulo").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@num_art", reader_lineas("cant").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@cod_cliente", codcli.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@nombre_cliente", Ncliente.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@fecha", fechaActual)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@hora", hora)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@cod_camarero", codcam.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@nombre_camarero", Nvend.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@tarifa", ntarifa.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@importe", reader_lineas("importe").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@dto", reader_lineas("dto_linea").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@importe_sdto", reader_lineas("imp_sin_dto").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@grupo", reader_lineas("grupo").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@iva", reader_lineas("iva").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@id_tag_serie", reader_lineas("id_tag_serie").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@tag_serie", reader_lineas("Tag_Serie").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@local", Nlocal.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@mr", reader_lineas("mr").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@dr", reader_lineas("dr").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@tpv", Ntpv.Text)

                    comando_insert_tablas_originales.Connection = Form1.dbCon2
                    comando_insert_tablas_originales.ExecuteNonQuery()

                Catch ex As Exception

                    ' The retry leaves out local, mr and dr and stores '0' for dto and
                    ' TOTAL_IMPORTE_SDTO, so the line is still saved without those values.
                    Form1.gestion_de_error(ex.ToString)
                    comando_insert_lineas = "INSERT INTO " & mitabla_tickets & "(N_ticket,cod_art,desc_Art,num_Art,Cod_cliente,Nombre_cliente,fecha,hora,Cod_Camarero,Nombre_camarero,tarifa,precio_SIVA,precio_CIVA,dto,TOTAL_IMPORTE_SDTO,TOTAL_IMPORTE,grupo,iva_art,id_tag_serie,tag_serie,tpv) " &
                       "values(@n_ticket,@cod_art,@desc_art,@num_art,@cod_cliente,@nombre_cliente,@fecha,@hora,@cod_camarero,@nombre_camarero," &
                       "@tarifa,'0',@importe,'0','0',@importe,@grupo,@iva,@id_tag_serie,@tag_serie,@tpv)"

                    comando_insert_tablas_originales = New MySqlCommand
                    comando_insert_tablas_originales.CommandText = comando_insert_lineas
                    comando_insert_tablas_originales.CommandType = CommandType.Text
                    comando_insert_tablas_originales.Parameters.AddWithValue("@n_ticket", Nticket.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@cod_art", reader_lineas("cod_Articulo").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@desc_art", reader_lineas("articulo").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@num_art", reader_lineas("cant").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@cod_cliente", codcli.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@nombre_cliente", Ncliente.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@fecha", fechaActual)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@hora", hora)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@cod_camarero", codcam.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@nombre_camarero", Nvend.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@tarifa", ntarifa.Text)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@importe", reader_lineas("importe").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@grupo", reader_lineas("grupo").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@iva", reader_lineas("iva").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@id_tag_serie", reader_lineas("id_tag_serie").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@tag_serie", reader_lineas("Tag_Serie").ToString)
                    comando_insert_tablas_originales.Parameters.AddWithValue("@tpv", Ntpv.Text)

                    comando_insert_tablas_originales.Connection = Form1.dbCon2
                    comando_insert_tablas_originales.ExecuteNonQuery()

                End Try
                ' A serial tag is recorded only when both its id and its value are not "0". The
                ' tag call then receives "1" as its third argument.
                If reader_lineas("id_tag_serie") <> "0" And reader_lineas("Tag_Serie") <> "0" Then
                    Form1.guardartag_numero(reader_lineas("id_tag_serie"), reader_lineas("Tag_Serie"), "1")

                End If

            Catch ex As Exception

                ' Reached when the retry insert or the tag step throws. The line is logged and the
                ' loop moves on to the next one.
                Form1.gestion_de_error(ex.ToString)
                lineas_con_error = True

            End Try
        End While

        ' The reader is closed here, after the loop and before the drop, because the drop may run
        ' on the same connection.
        reader_lineas.Close()

        If l_ofertas_Cantidades.Text <> "" Then

            Dim mi_texto As String
            ' The offer lines in l_ofertas_Cantidades are inserted into the XML exactly as they
            ' are, between the card number and the closing comando tag. The password goes inside
            ' CDATA so special characters do not break the XML.
            mi_texto = "<?xml version=""1.0"" encoding=""UTF-8""?>" &
                " <ws-v1c>" &
                " <login>" & Form1.identificador_vip & "</login>" &
                " <pass><![CDATA[" & Form1.contraseña_vip & "]]></pass>" &
                " <comando nombre=""CompraRegistrar"" >" &
                " <tarjeta>" & L_ID_USU_VIPIS.Text & "</tarjeta> " &
                l_ofertas_Cantidades.Text &
                "  </comando>" &
                " </ws-v1c>"

            ' A failed post only shows a message. Nothing is queued, so the offer data is not sent
            ' again later.
            If Form1.PostData_CompraRegistrar(mi_texto, My.Settings.url_melrotro) Then

            Else
                MsgBox("Error en el envio de datos a MelroTro")

            End If
        Else

        End If

        ' The card and offer labels are cleared whether or not the post succeeded, leaving the
        ' next sale with no card data.
        L_vipis.Text = "0"
        l_cardis.Text = "0"
        l_ofertas_Cantidades.Text = ""
        L_ID_USU_VIPIS.Text = ""
        l_Nombre_Apellidos_VIPIS.Text = ""
        l_ant_cardis.Text = ""
        l_ant_vipis.Text = ""
        ' A line that could not be saved keeps the temporary table, so it is not lost.
        If lineas_con_error Then
            leer_lineas.Connection.Close()
            Form1.dbCon2.Close()
            Form1.dbCon3.Close()
            Exit Sub
        End If
        Dim comando_borrar_tabla_temporal As New MySqlCommand

        Try
            ' This must match the earlier test so the drop runs on the same server the lines were
            ' read from.
            If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                If Form1.dbCon6 IsNot Nothing Then
                    Form1.dbCon6.Close()
                End If
                Form1.dbCon6.Open()

                comando_borrar_tabla_temporal.Connection = Form1.dbCon6
                TextBox4.BackColor = Color.LightCyan
            Else


                If Form1.dbCon IsNot Nothing Then
                    Form1.dbCon.Close()
                End If
                Form1.dbCon.Open()

                comando_borrar_tabla_temporal.Connection = Form1.dbCon

                TextBox4.BackColor = Color.White
            End If

        Catch
            ' If the connection cannot be reopened, the other connections are closed and
            ' Conexion() is called. The method then leaves without dropping, so the temporary
            ' table stays in place.
            Form1.dbCon2.Close()
            Form1.dbCon3.Close()
            Form1.Conexion()
            Exit Sub

        End Try


        ' The drop runs only after every line was saved without error, so a failed line never
        ' loses its source row.
        comando_borrar_tabla_temporal.CommandText = "drop table " & mi_tabla_temporal_lineas & ";"
        comando_borrar_tabla_temporal.CommandType = CommandType.Text

        If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
            comando_borrar_tabla_temporal.ExecuteNonQuery()
            Form1.dbCon6.Close()
        Else
            comando_borrar_tabla_temporal.ExecuteNonQuery()
            Form1.dbCon.Close()
        End If

        ' The insert and delete connections are closed last, after the drop has finished.
        Form1.dbCon2.Close()
        Form1.dbCon3.Close()

    End Sub

End Class
