' Adds a sale line or a scanned code to per-ticket MySQL tables named from the till, session and
' ticket labels, then refreshes the ticket screen and, if enabled, the customer display.
' añadir_linea can first hand off to grouping and 3x2-promo checks, then inserts using whichever
' of Form1's two connections the server settings select. It falls back to inserts with ever fewer
' columns so that older table layouts still accept the line, and retries once more after
' reintento. añadir_scan creates the missing line and scan tables when its insert fails, then
' jumps back to try again. ident_tarj sets a language-dependent prompt and opens the entrdat
' data-entry dialog for reading a customer card.
Imports MySql.Data.MySqlClient
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one line to the current ticket's line table. Every value arrives as a string and is
    ''' stored as given. The four optional trailing values default to "0" when the caller omits
    ''' them.
    ''' </summary>
    Sub añadir_linea(ByVal cod As String, ByVal articulo As String, ByVal cantidad As String, ByVal importe As String, ByVal grupo As String, ByVal iva As String, ByVal impri_coci As String, ByVal dto_linea As String, ByVal imp_sin_dto As String, Optional ByVal id_tag_serie As String = "0", Optional ByVal tag_serie As String = "0", Optional ByVal MR As String = "0", Optional ByVal DR As String = "0")
        Dim reintentado As Boolean = False

        ' The table name is derived from the three labels. For example, Ntpv "1", Nsesion "12" and
        ' Nticket "305" give temp_linea_1_12_305.
        Dim Tabla As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text

        ' Only when grouping is switched on (setting "1") is existe_cod_art_en_lineas asked about
        ' the same article. The result is read through the form-level flag existia_art_en_lineas
        ' below.
        If My.Settings.agrupar_lineas_iguales = "1" Then
            existe_cod_art_en_lineas(cod, articulo, cantidad, importe)


        End If

        ' Both the setting and the promo3x2 checkbox on datosarttemp must be on. The checkbox
        ' alone does nothing when the setting is not "1".
        If My.Settings.usar_promo3x2 = "1" And datosarttemp.promo3x2.Checked = True Then

            revisar_promo3x2_cod_art_en_lineas(cod, articulo, cantidad, importe, grupo, iva, impri_coci, dto_linea, imp_sin_dto, id_tag_serie, tag_serie, MR, DR)

        End If
        ' When the flag is True, no row is inserted and nothing is refreshed here. The flag is
        ' reset first so that the next call starts from False.
        If existia_art_en_lineas = True Then


            existia_art_en_lineas = False

            ' actualizar caso que ya exista ese articulo en la tabla aumentamos la cantidad y el importe

            Exit Sub
        End If

' The single retry jumps back to this label. Connection selection and every insert attempt
' therefore run again from the start.
inserto_:
        ' The command gets a connection only if Open succeeds below. The fallback inserts copy
        ' whatever connection it holds at that point.
        Dim dbCom As New MySqlCommand

        Try

            ' The second connection dbCon6 is used only when all three hold: server is not one of
            ' the three exact casings of localhost, op_line is "1", and server2 is not empty. A
            ' value such as "LocalHost" counts as remote. TextBox4 turns light cyan to show this
            ' choice.
            If Not Form1.server.Text = "Localhost" And Not Form1.server.Text = "localhost" And Not Form1.server.Text = "LOCALHOST" And My.Settings.op_line = "1" And Not Form1.server2.Text = "" Then
                ' The connection is closed before it is opened so that Open is not called on a
                ' connection that is already open.
                If Not Form1.dbCon6 Is Nothing Then
                    Form1.dbCon6.Close()
                End If
                Form1.dbCon6.Open()
                dbCom.Connection = Form1.dbCon6
                Me.TextBox4.BackColor = Color.LightCyan
            Else
                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                Form1.dbCon.Open()
                dbCom.Connection = Form1.dbCon
                Me.TextBox4.BackColor = Color.White
            End If


        Catch ex As Exception
            ' If opening throws, the catch calls Form1.Conexion, and dbCom keeps no connection.
            ' Every insert below then fails, and control ends in the retry branch.
            Form1.Conexion()

        End Try
        Dim sQuery As String
        Try
            ' The table name is concatenated into the SQL, while all row values go through
            ' parameters. This first attempt writes all thirteen columns.
            sQuery = "INSERT INTO " & Tabla & " (Cod_Articulo,Articulo,cant,importe,grupo,iva,impr_coci,dto_linea,imp_sin_dto,ID_TAG_serie,Tag_Serie,mr,dr) values(@cod,@articulo,@cantidad,@importe,@grupo,@iva,@impri_coci,@dto_linea,@imp_sin_dto,@id_tag_serie,@tag_serie,@mr,@dr)"

            dbCom.CommandText = sQuery
            dbCom.CommandType = CommandType.Text
            dbCom.Parameters.AddWithValue("@cod", cod)
            dbCom.Parameters.AddWithValue("@articulo", articulo)
            dbCom.Parameters.AddWithValue("@cantidad", cantidad)
            dbCom.Parameters.AddWithValue("@importe", importe)
            dbCom.Parameters.AddWithValue("@grupo", grupo)
            dbCom.Parameters.AddWithValue("@iva", iva)
            dbCom.Parameters.AddWithValue("@impri_coci", impri_coci)
            dbCom.Parameters.AddWithValue("@dto_linea", dto_linea)
            dbCom.Parameters.AddWithValue("@imp_sin_dto", imp_sin_dto)
            dbCom.Parameters.AddWithValue("@id_tag_serie", id_tag_serie)
            dbCom.Parameters.AddWithValue("@tag_serie", tag_serie)
            dbCom.Parameters.AddWithValue("@mr", MR)
            dbCom.Parameters.AddWithValue("@dr", DR)

            dbCom.ExecuteNonQuery()


        Catch ex As Exception


            ' Every fallback uses the connection the first attempt used. This step drops
            ' ID_TAG_serie, Tag_Serie, mr and dr, so those values are not stored.
            Dim conexion As MySqlConnection = dbCom.Connection
            Try
                sQuery = "INSERT INTO " & Tabla & " (Cod_Articulo,Articulo,cant,importe,grupo,iva,impr_coci,dto_linea,imp_sin_dto) values(@cod,@articulo,@cantidad,@importe,@grupo,@iva,@impri_coci,@dto_linea,@imp_sin_dto)"

                ' Each fallback builds a new command, so its parameter list holds only the names
                ' its own statement uses.
                dbCom = New MySqlCommand

                dbCom.CommandText = sQuery
                dbCom.CommandType = CommandType.Text
                dbCom.Connection = conexion
                dbCom.Parameters.AddWithValue("@cod", cod)
                dbCom.Parameters.AddWithValue("@articulo", articulo)
                dbCom.Parameters.AddWithValue("@cantidad", cantidad)
                dbCom.Parameters.AddWithValue("@importe", importe)
                dbCom.Parameters.AddWithValue("@grupo", grupo)
                dbCom.Parameters.AddWithValue("@iva", iva)
                dbCom.Parameters.AddWithValue("@impri_coci", impri_coci)
                dbCom.Parameters.AddWithValue("@dto_linea", dto_linea)
                dbCom.Parameters.AddWithValue("@imp_sin_dto", imp_sin_dto)
                dbCom.ExecuteNonQuery()


            Catch ex2 As Exception

                Try

                    ' Seven columns, without dto_linea and imp_sin_dto. A line table built by
                    ' añadir_scan has exactly Cod_Articulo, Articulo, Cant, Importe, Iva, grupo
                    ' and impr_coci. For such a table the first two inserts fail on unknown
                    ' columns and this one succeeds.
                    sQuery = "INSERT INTO " & Tabla & " (Cod_Articulo,Articulo,cant,importe,grupo,iva,impr_coci) values(@cod,@articulo,@cantidad,@importe,@grupo,@iva,@impri_coci)"

                    dbCom = New MySqlCommand

                    dbCom.CommandText = sQuery
                    dbCom.CommandType = CommandType.Text
                    dbCom.Connection = conexion
                    dbCom.Parameters.AddWithValue("@cod", cod)
                    dbCom.Parameters.AddWithValue("@articulo", articulo)
                    dbCom.Parameters.AddWithValue("@cantidad", cantidad)
                    dbCom.Parameters.AddWithValue("@importe", importe)
                    dbCom.Parameters.AddWithValue("@grupo", grupo)
                    dbCom.Parameters.AddWithValue("@iva", iva)
                    dbCom.Parameters.AddWithValue("@impri_coci", impri_coci)
                    dbCom.ExecuteNonQuery()


                Catch ex25 As Exception
                    Try

                        ' Drops impr_coci as well, for tables that lack the kitchen-print column.
                        sQuery = "INSERT INTO " & Tabla & " (Cod_Articulo,Articulo,cant,importe,grupo,iva) values(@cod,@articulo,@cantidad,@importe,@grupo,@iva)"

                        dbCom = New MySqlCommand

                        dbCom.CommandText = sQuery
                        dbCom.CommandType = CommandType.Text
                        dbCom.Connection = conexion
                        dbCom.Parameters.AddWithValue("@cod", cod)
                        dbCom.Parameters.AddWithValue("@articulo", articulo)
                        dbCom.Parameters.AddWithValue("@cantidad", cantidad)
                        dbCom.Parameters.AddWithValue("@importe", importe)
                        dbCom.Parameters.AddWithValue("@grupo", grupo)
                        dbCom.Parameters.AddWithValue("@iva", iva)
                        dbCom.ExecuteNonQuery()


                    Catch ex26 As Exception

                        Try

                            ' Drops iva as well, keeping code, name, quantity, amount and group.
                            sQuery = "INSERT INTO " & Tabla & " (Cod_Articulo,Articulo,cant,importe,grupo) values(@cod,@articulo,@cantidad,@importe,@grupo)"

                            dbCom = New MySqlCommand

                            dbCom.CommandText = sQuery
                            dbCom.CommandType = CommandType.Text
                            dbCom.Connection = conexion
                            dbCom.Parameters.AddWithValue("@cod", cod)
                            dbCom.Parameters.AddWithValue("@articulo", articulo)
                            dbCom.Parameters.AddWithValue("@cantidad", cantidad)
                            dbCom.Parameters.AddWithValue("@importe", importe)
                            dbCom.Parameters.AddWithValue("@grupo", grupo)
                            dbCom.ExecuteNonQuery()


                        Catch ex3 As Exception

                            Try

                                ' The last and smallest layout: only code, article, quantity and
                                ' amount.
                                sQuery = "INSERT INTO " & Tabla & " (Cod_Articulo,Articulo,cant,importe) values(@cod,@articulo,@cantidad,@importe)"

                                dbCom = New MySqlCommand

                                dbCom.CommandText = sQuery
                                dbCom.CommandType = CommandType.Text
                                dbCom.Connection = conexion
                                dbCom.Parameters.AddWithValue("@cod", cod)
                                dbCom.Parameters.AddWithValue("@articulo", articulo)
                                dbCom.Parameters.AddWithValue("@cantidad", cantidad)
                                dbCom.Parameters.AddWithValue("@importe", importe)
                                dbCom.ExecuteNonQuery()


                            Catch ex4 As Exception
                                ' reintentado allows only one reintento and jump back. If every insert
                                ' fails a second time, the method goes on without a line stored.
                                If reintentado = False Then
                                    reintento()
                                    reintentado = True
                                    GoTo inserto_
                                End If

                            End Try

                        End Try
                    End Try
                End Try


            End Try

        End Try


        ' The same server test as above is evaluated again, so the connection that gets closed is
        ' the branch chosen at open time, as long as those settings have not changed meanwhile.
        If Not Form1.server.Text = "Localhost" And Not Form1.server.Text = "localhost" And Not Form1.server.Text = "LOCALHOST" And My.Settings.op_line = "1" And Not Form1.server2.Text = "" Then
            Form1.dbCon6.Close()
        Else
            Form1.dbCon.Close()
        End If

        ' The ticket is refreshed even when every insert failed twice. The display call that
        ' follows reads total.Text only after this refresh.
        actualizar_ticket()
        ' With the display setting "1", the article, quantity, amount and current total go to
        ' Form1.escribir_lineas.
        If My.Settings.usar_display = "1" Then

            Form1.escribir_lineas(articulo, cantidad, importe, total.Text)

        End If
    End Sub

    ''' <summary>
    ''' Inserts one line with all thirteen columns. It skips the grouping check, the 3x2 check and
    ''' the fallback layouts, so an insert error propagates to the caller.
    ''' </summary>
    Sub añadir_linea_tras_promo3x2(ByVal cod As String, ByVal articulo As String, ByVal cantidad As String, ByVal importe As String, ByVal grupo As String, ByVal iva As String, ByVal impri_coci As String, ByVal dto_linea As String, ByVal imp_sin_dto As String, Optional ByVal id_tag_serie As String = "0", Optional ByVal tag_serie As String = "0", Optional ByVal MR As String = "0", Optional ByVal DR As String = "0")

        Dim Tabla As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text

        Dim dbCom As New MySqlCommand

        Try

            If Not Form1.server.Text = "Localhost" And Not Form1.server.Text = "localhost" And Not Form1.server.Text = "LOCALHOST" And My.Settings.op_line = "1" And Not Form1.server2.Text = "" Then
                If Not Form1.dbCon6 Is Nothing Then
                    Form1.dbCon6.Close()
                End If
                Form1.dbCon6.Open()
                dbCom.Connection = Form1.dbCon6
                Me.TextBox4.BackColor = Color.LightCyan
            Else
                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                Form1.dbCon.Open()
                dbCom.Connection = Form1.dbCon
                Me.TextBox4.BackColor = Color.White
            End If


        Catch ex As Exception
            Form1.Conexion()

        End Try
        Dim sQuery As String
        ' Only the full-column layout is tried. A table lacking any of these columns makes
        ' ExecuteNonQuery throw.
        sQuery = "INSERT INTO " & Tabla & " (Cod_Articulo,Articulo,cant,importe,grupo,iva,impr_coci,dto_linea,imp_sin_dto,ID_TAG_serie,Tag_Serie,mr,dr) values(@cod,@articulo,@cantidad,@importe,@grupo,@iva,@impri_coci,@dto_linea,@imp_sin_dto,@id_tag_serie,@tag_serie,@mr,@dr)"

        dbCom.CommandText = sQuery
        dbCom.CommandType = CommandType.Text
        dbCom.Parameters.AddWithValue("@cod", cod)
        dbCom.Parameters.AddWithValue("@articulo", articulo)
        dbCom.Parameters.AddWithValue("@cantidad", cantidad)
        dbCom.Parameters.AddWithValue("@importe", importe)
        dbCom.Parameters.AddWithValue("@grupo", grupo)
        dbCom.Parameters.AddWithValue("@iva", iva)
        dbCom.Parameters.AddWithValue("@impri_coci", impri_coci)
        dbCom.Parameters.AddWithValue("@dto_linea", dto_linea)
        dbCom.Parameters.AddWithValue("@imp_sin_dto", imp_sin_dto)
        dbCom.Parameters.AddWithValue("@id_tag_serie", id_tag_serie)
        dbCom.Parameters.AddWithValue("@tag_serie", tag_serie)
        dbCom.Parameters.AddWithValue("@mr", MR)
        dbCom.Parameters.AddWithValue("@dr", DR)

        dbCom.ExecuteNonQuery()


        ' Only Form1.dbCon is closed at this point, whichever connection the test above opened.
        Form1.dbCon.Close()

        actualizar_ticket()
        If My.Settings.usar_display = "1" Then

            Form1.escribir_lineas(articulo, cantidad, importe, total.Text)

        End If

    End Sub
    ''' <summary>
    ''' Stores a scanned code and its quantity in the ticket's scan table, creating the tables if
    ''' the first insert fails.
    ''' </summary>
    Sub añadir_scan(ByVal cod As String, ByVal cant As String)
' The label sits before the table name and the reconnect, so a jump back rebuilds both from the
' current labels.
inserto_:
        Dim Tabla As String = "temp_scan_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text

        ' Scans always use Form1.dbCon, with no check for the second server.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch ex As Exception
            Form1.Conexion()

        End Try

        ' *************** Añadir linea ****************************
        Dim sQuery As String = "INSERT INTO " & Form1.nbd.Text & "." & Tabla & "(cod,cant) values(@cod,@cant)"


        ' The table is qualified with the database name from Form1.nbd, so the insert does not
        ' depend on the connection's default database.
        Dim dbCom As New MySqlCommand


        dbCom.CommandText = sQuery
        dbCom.CommandType = CommandType.Text
        dbCom.Connection = Form1.dbCon
        dbCom.Parameters.AddWithValue("@cod", cod)
        dbCom.Parameters.AddWithValue("@cant", cant)
        Try
            ' On success the connection is closed here and control skips the whole catch block.
            dbCom.ExecuteNonQuery()
            Form1.dbCon.Close()
        Catch ex As Exception
            ' If any of the three labels reads "---" or "----", the method returns at once. It
            ' creates no tables and does not call actualizar_escan.
            If Nticket.Text = "---" Or Nsesion.Text = "---" Or Ntpv.Text = "---" Or Nticket.Text = "----" Or Nsesion.Text = "----" Or Ntpv.Text = "----" Then
                Exit Sub
            End If
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch ex2 As Exception
                Form1.Conexion()

            End Try


            ' The ticket's sale-line table, in the layout of the tills that made it before the
            ' later columns. Any error in this block is swallowed (the table usually exists).
            ' Execution then continues to the scan table's creation.
            Dim Tabla_lineas As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
            Try

                ' If the line table already exists, CREATE TABLE throws. Control then jumps to the
                ' outer catch, and every ALTER in this block is skipped.
                sQuery = "CREATE TABLE `" & Form1.nbd.Text & "`.`" & Tabla_lineas & "` (  `id` int(11) NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"



                dbCom = New MySqlCommand

                dbCom.CommandText = sQuery
                dbCom.CommandType = CommandType.Text
                dbCom.Connection = Form1.dbCon
                dbCom.ExecuteNonQuery()

                ' Each column is added as nullable varchar with default 0, so amounts and
                ' quantities are kept as text.
                sQuery = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & Tabla_lineas & "` ADD COLUMN `Cod_Articulo`  varchar(10) NULL DEFAULT 0;"

                dbCom = New MySqlCommand

                dbCom.CommandText = sQuery
                dbCom.CommandType = CommandType.Text
                dbCom.Connection = Form1.dbCon
                dbCom.ExecuteNonQuery()

                sQuery = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & Tabla_lineas & "` ADD COLUMN `Articulo`  varchar(30) NULL DEFAULT 0;"

                dbCom = New MySqlCommand

                dbCom.CommandText = sQuery
                dbCom.CommandType = CommandType.Text
                dbCom.Connection = Form1.dbCon
                dbCom.ExecuteNonQuery()

                sQuery = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & Tabla_lineas & "` ADD COLUMN `Cant` varchar(10) NULL DEFAULT 0;"

                dbCom = New MySqlCommand

                dbCom.CommandText = sQuery
                dbCom.CommandType = CommandType.Text
                dbCom.Connection = Form1.dbCon
                dbCom.ExecuteNonQuery()


                sQuery = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & Tabla_lineas & "` ADD COLUMN `Importe` varchar(10) NULL DEFAULT 0;"

                dbCom = New MySqlCommand

                dbCom.CommandText = sQuery
                dbCom.CommandType = CommandType.Text
                dbCom.Connection = Form1.dbCon
                dbCom.ExecuteNonQuery()

                sQuery = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & Tabla_lineas & "` ADD COLUMN `Iva` varchar(10) NULL DEFAULT 0;"

                dbCom = New MySqlCommand

                dbCom.CommandText = sQuery
                dbCom.CommandType = CommandType.Text
                dbCom.Connection = Form1.dbCon
                dbCom.ExecuteNonQuery()


                ' grupo and impr_coci each have their own try, so a failure on one does not stop
                ' the other.
                Try

                    sQuery = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & Tabla_lineas & "` ADD COLUMN `grupo` varchar(5) NULL DEFAULT 0;"

                    dbCom = New MySqlCommand

                    dbCom.CommandText = sQuery
                    dbCom.CommandType = CommandType.Text
                    dbCom.Connection = Form1.dbCon
                    dbCom.ExecuteNonQuery()
                Catch

                End Try

                Try

                    sQuery = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & Tabla_lineas & "` ADD COLUMN `impr_coci` varchar(5) NULL DEFAULT 0;"

                    dbCom = New MySqlCommand

                    dbCom.CommandText = sQuery
                    dbCom.CommandType = CommandType.Text
                    dbCom.Connection = Form1.dbCon
                    dbCom.ExecuteNonQuery()
                Catch ex3 As Exception

                End Try


            Catch ex3 As Exception

            End Try

            ' The connection is closed and reopened before the scan table is built.
            Form1.dbCon.Close()
            Dim Tabla2 As String = "temp_scan_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch ex2 As Exception
                Form1.Conexion()

            End Try


            Try

                ' The scan table starts with only an auto-increment id key. cod and cant are added
                ' as separate ALTER statements.
                sQuery = "CREATE TABLE `" & Form1.nbd.Text & "`.`" & Tabla2 & "` (  `id` int(11) NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"


                Dim dbCom2 As New MySqlCommand

                dbCom2.CommandText = sQuery
                dbCom2.CommandType = CommandType.Text
                dbCom2.Connection = Form1.dbCon
                dbCom2.ExecuteNonQuery()

                sQuery = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & Tabla2 & "` ADD COLUMN `Cod`  varchar(10) NULL DEFAULT 0;"


                dbCom2 = New MySqlCommand

                dbCom2.CommandText = sQuery
                dbCom2.CommandType = CommandType.Text
                dbCom2.Connection = Form1.dbCon
                dbCom2.ExecuteNonQuery()

                sQuery = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & Tabla2 & "` ADD COLUMN `cant`  varchar(30) NULL DEFAULT 0;"

                dbCom2 = New MySqlCommand

                dbCom2.CommandText = sQuery
                dbCom2.CommandType = CommandType.Text
                dbCom2.Connection = Form1.dbCon
                dbCom2.ExecuteNonQuery()


                ' After the table is created, control jumps back to retry the insert. If that
                ' insert fails again, CREATE TABLE now throws because the table exists, the catch
                ' swallows it, and the loop stops after one retry.
                GoTo inserto_

            Catch ex3 As Exception

            End Try


            ' This point is reached when table creation failed, so the scan is not stored.
            Form1.dbCon.Close()


        End Try


        ' Runs after a successful insert and after a failed recovery alike. Only the
        ' placeholder-label exit skips it.
        actualizar_escan()
    End Sub
    ''' <summary>
    ''' rc is untyped and goes through CBool. A nonzero number such as 5 shows "Error:5", while zero
    ''' shows nothing.
    ''' </summary>
    Private Sub Err(ByVal rc)
        If CBool(rc) Then MsgBox("Error:" & rc)
    End Sub
    ''' <summary>
    ''' Fills the prompt label on entrdat in the configured language, then opens its data entry with
    ''' ntc and mode 2.
    ''' </summary>
    Sub ident_tarj()
        ' Setting "1" is Spanish, "2" French and "3" English. Any other value falls back to the
        ' Spanish text.
        Select Case My.Settings.idioma
            Case "1"
                entrdat.Label1.Text = "IDENTIFICACION DE CLIENTE- Pase la Tarjeta o teclee su numero"
            Case "2"
                entrdat.Label1.Text = "ID client-glisser la carte ou clé de votre numéro"
            Case "3"
                entrdat.Label1.Text = "Customer ID-swipe the card or key in your number"
            Case Else
                entrdat.Label1.Text = "IDENTIFICACION DE CLIENTE- Pase la Tarjeta o teclee su numero"

        End Select
        ' The second argument is the calling form: this till form normally, or Carta_Virtual when
        ' Form1.modo_Carta is set.
        If Not Form1.modo_Carta Then
            entrdat.entdatos(ntc, Me, 2)
        Else
            entrdat.entdatos(ntc, Carta_Virtual, 2)
        End If
    End Sub
End Class
