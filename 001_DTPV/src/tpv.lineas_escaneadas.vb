' Moves a ticket's scanned lines between three stores: a per-ticket temp table named from the
' Ntpv, Nsesion and Nticket fields, the shared apar_scan table, and the stock columns of
' ingredientes. One procedure applies the temp rows to stock and drops the table. Another copies
' them into apar_scan and drops the table, and the third copies apar_scan rows back into the
' current temp table, deletes them and calls actualizar_escan. Each procedure reads through
' Form1.dbCon and writes through Form1.dbCon2, because a MySQL connection cannot run other
' commands while one of its readers is open.
Imports System.Drawing.Printing
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Text.Encoding


Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies every row of this ticket's temp table to ingredient stock for the shop location in
    ''' Nlocal, then drops the temp table. A failed connection or any other error shows its message
    ''' and ends the procedure, so rows after it stay unapplied and the table is not dropped.
    ''' </summary>
    Sub pasar_scan_temporales_Afinales()
        Try
            ' Resets the shared connection before use. If Open throws for any reason, including
            ' dbCon being Nothing, the bare Catch falls back to Form1.Conexion.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch
                Form1.Conexion()
            End Try


            Dim conectado As Boolean

            Try

            Catch myerror As MySqlException
                MsgBox(myerror.Message)

                Form1.insertar_notificacion(" Error " + myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                conectado = False

            End Try

            Dim dataread As IDataReader
            Dim dataread2 As IDataReader

            Dim sql_principal As String
            ' The name is built by concatenation, so the three fields must hold the current ticket
            ' when this runs. For example, Ntpv "1", Nsesion "12" and Nticket "305" give
            ' temp_scan_1_12_305.
            Dim tabla_p As String = "temp_scan_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text

            Dim dbcmd As New MySqlCommand

            Dim dbcmd2 As New MySqlCommand
            Dim dbcmd3 As New MySqlCommand

            dbcmd.Connection = Form1.dbCon

            dbcmd.CommandText = "SELECT * FROM " & tabla_p
            dbcmd.CommandType = CommandType.Text
            If Not Form1.dbCon2 Is Nothing Then
                Form1.dbCon2.Close()
            End If

            ' Only a MySqlException is handled here. It closes dbCon and leaves before anything is
            ' read, so no stock changes and the temp table stays. Other exception types go to the
            ' outer Catch.
            Try
                Form1.dbCon2.Open()
            Catch myerror As MySqlException
                MsgBox(myerror.Message)

                Form1.insertar_notificacion(" Error " + myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                Form1.dbCon.Close()
                Exit Sub


            End Try

            dataread = dbcmd.ExecuteReader()

            Dim dato As String
            ' Each temp row carries an ingredient id in cod and a quantity in cant, and is applied
            ' on its own as a read followed by an update.
            While dataread.Read




                ' dbCon3 is closed and reopened on every row for the stock lookup. If it fails to
                ' open, rows already applied keep their new stock and the temp table is not
                ' dropped.
                If Not Form1.dbCon3 Is Nothing Then
                    Form1.dbCon3.Close()
                End If

                Try
                    Form1.dbCon3.Open()
                Catch myerror As MySqlException
                    MsgBox(myerror.Message)

                    Form1.insertar_notificacion(" Error " + myerror.Message)
                    Form1.gestion_de_error(myerror.Message)
                    Form1.dbCon.Close()
                    Form1.dbCon2.Close()
                    Exit Sub

                End Try

                dbcmd3.Connection = Form1.dbCon3

                dbcmd3.CommandText = "SELECT * FROM ingredientes where id = @id;"
                ' dbcmd3 is reused on every row, so its old @id must be removed first, or a second
                ' @id parameter would be added.
                dbcmd3.Parameters.Clear()
                dbcmd3.Parameters.AddWithValue("@id", dataread("cod"))

                dbcmd3.CommandType = CommandType.Text

                dataread2 = dbcmd3.ExecuteReader



                ' Nlocal picks the stock column: "1" uses stock, and "2" through "9" use stock2
                ' through stock9. Only these nine texts have a Case.
                Select Case Nlocal.Text

                    Case "1"
                        While dataread2.Read
                            ' A NULL stock makes CDbl throw, which ends the whole procedure
                            ' through the outer Catch. If several rows match, the last one read is
                            ' kept.
                            dato = CDbl(dataread2("stock"))

                            If dato = "" Then
                                dato = "0"
                            End If


                        End While
                        ' The lookup reader is closed before the update is built, so dbCon3 has no
                        ' reader left open when the next row reopens it.
                        dataread2.Close()


                        ' The new value is the current stock minus cant, written with the
                        ' invariant culture so the decimal separator is always a period. For
                        ' example, stock 10.5 and cant 2 store '8.5', and stock 1 with cant 3
                        ' stores '-2', because nothing stops stock going negative.
                        sql_principal = "update ingredientes set stock = '" & (CDbl(dato) - CDbl(dataread("cant"))).ToString(System.Globalization.CultureInfo.InvariantCulture) & "' where id = @id;"

                    ' Cases "2" to "9" follow the same steps as case "1", each against its own
                    ' stockN column.
                    Case "2"
                        While dataread2.Read
                            dato = CDbl(dataread2("stock2"))

                            If dato = "" Then
                                dato = "0"
                            End If


                        End While
                        dataread2.Close()


                        sql_principal = "update ingredientes set stock2 = '" & (CDbl(dato) - CDbl(dataread("cant"))).ToString(System.Globalization.CultureInfo.InvariantCulture) & "' where id = @id;"

                    Case "3"
                        While dataread2.Read
                            dato = CDbl(dataread2("stock3"))

                            If dato = "" Then
                                dato = "0"
                            End If


                        End While
                        dataread2.Close()


                        sql_principal = "update ingredientes set stock3 = '" & (CDbl(dato) - CDbl(dataread("cant"))).ToString(System.Globalization.CultureInfo.InvariantCulture) & "' where id = @id;"

                    Case "4"
                        While dataread2.Read
                            dato = CDbl(dataread2("stock4"))

                            If dato = "" Then
                                dato = "0"
                            End If


                        End While
                        dataread2.Close()


                        sql_principal = "update ingredientes set stock4 = '" & (CDbl(dato) - CDbl(dataread("cant"))).ToString(System.Globalization.CultureInfo.InvariantCulture) & "' where id = @id;"


                    Case "5"
                        While dataread2.Read
                            dato = CDbl(dataread2("stock5"))

                            If dato = "" Then
                                dato = "0"
                            End If


                        End While
                        dataread2.Close()


                        sql_principal = "update ingredientes set stock5 = '" & (CDbl(dato) - CDbl(dataread("cant"))).ToString(System.Globalization.CultureInfo.InvariantCulture) & "' where id = @id;"


                    Case "6"
                        While dataread2.Read
                            dato = CDbl(dataread2("stock6"))

                            If dato = "" Then
                                dato = "0"
                            End If


                        End While
                        dataread2.Close()


                        sql_principal = "update ingredientes set stock6 = '" & (CDbl(dato) - CDbl(dataread("cant"))).ToString(System.Globalization.CultureInfo.InvariantCulture) & "' where id = @id;"


                    Case "7"
                        While dataread2.Read
                            dato = CDbl(dataread2("stock7"))

                            If dato = "" Then
                                dato = "0"
                            End If


                        End While
                        dataread2.Close()


                        sql_principal = "update ingredientes set stock7 = '" & (CDbl(dato) - CDbl(dataread("cant"))).ToString(System.Globalization.CultureInfo.InvariantCulture) & "' where id = @id;"

                    Case "8"
                        While dataread2.Read
                            dato = CDbl(dataread2("stock8"))

                            If dato = "" Then
                                dato = "0"
                            End If


                        End While
                        dataread2.Close()


                        sql_principal = "update ingredientes set stock8 = '" & (CDbl(dato) - CDbl(dataread("cant"))).ToString(System.Globalization.CultureInfo.InvariantCulture) & "' where id = @id;"

                    Case "9"
                        While dataread2.Read
                            dato = CDbl(dataread2("stock9"))

                            If dato = "" Then
                                dato = "0"
                            End If


                        End While
                        dataread2.Close()


                        sql_principal = "update ingredientes set stock9 = '" & (CDbl(dato) - CDbl(dataread("cant"))).ToString(System.Globalization.CultureInfo.InvariantCulture) & "' where id = @id;"

                End Select

                ' The update needs a fresh @id because it is a new command. It runs on dbCon2
                ' because dbCon is still held by the reader over the temp table.
                Dim dbcmd5 As New MySqlCommand

                dbcmd5.CommandText = sql_principal
                dbcmd5.Parameters.AddWithValue("@id", dataread("cod"))

                dbcmd5.CommandType = CommandType.Text

                dbcmd5.Connection = Form1.dbCon2
                dbcmd5.ExecuteNonQuery()

            End While

            ' The reader must be closed before dbCon can run the DROP. Each row's update has
            ' already executed by itself, with no transaction around them.
            dataread.Close()

            sql_principal = "drop table " & tabla_p & ";"

            Dim dbcmd6 As New MySqlCommand

            dbcmd6.CommandText = sql_principal

            dbcmd6.CommandType = CommandType.Text

            dbcmd6.Connection = Form1.dbCon
            dbcmd6.ExecuteNonQuery()


            Form1.dbCon.Close()

            Form1.dbCon2.Close()

        Catch myerror As Exception
            MsgBox(myerror.Message)

            Form1.insertar_notificacion(" Error " + myerror.Message)
            Form1.gestion_de_error(myerror.Message)

        End Try


    End Sub


    ''' <summary>
    ''' Parks the current ticket: each temp row is copied into apar_scan, tagged with the terminal,
    ''' session and ticket fields, and then the temp table is dropped. There is no outer Try, so an
    ''' error after the connection handling reaches the caller, with some rows possibly already
    ''' copied and the temp table still present.
    ''' </summary>
    Sub pasar_scan_temporales_A_aparcado()
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try


        Dim conectado As Boolean
        Try

        Catch myerror As MySqlException
            MsgBox(myerror.Message)

            Form1.insertar_notificacion(" Error " + myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            conectado = False
        End Try

        Dim dataread As IDataReader


        Dim sql_principal As String

        Dim tabla_p As String = "temp_scan_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text


        Dim dbcmd As New MySqlCommand
        Dim dbcmd2 As New MySqlCommand
        Dim dbcmd3 As New MySqlCommand

        dbcmd.Connection = Form1.dbCon

        dbcmd.CommandText = "SELECT * FROM " & tabla_p
        dbcmd.CommandType = CommandType.Text
        If Not Form1.dbCon2 Is Nothing Then
            Form1.dbCon2.Close()
        End If

        Try
            Form1.dbCon2.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)

            Form1.insertar_notificacion(" Error " + myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            Form1.dbCon.Close()
            Exit Sub


        End Try

        dataread = dbcmd.ExecuteReader()

        Dim dato As String
        While dataread.Read
            ' cod and cant go through CStr, so a NULL in either column throws at that point and
            ' stops the copy.
            sql_principal = "insert into apar_scan (tpv,sesion,ticket,cod,cant) values (@tpv,@sesion,@ticket,@cod,@cant);"


            Dim dbcmd5 As New MySqlCommand

            dbcmd5.CommandText = sql_principal
            dbcmd5.Parameters.AddWithValue("@tpv", Ntpv.Text)
            dbcmd5.Parameters.AddWithValue("@sesion", Nsesion.Text)
            dbcmd5.Parameters.AddWithValue("@ticket", Nticket.Text)
            dbcmd5.Parameters.AddWithValue("@cod", CStr(dataread("cod")))
            dbcmd5.Parameters.AddWithValue("@cant", CStr(dataread("cant")))

            dbcmd5.CommandType = CommandType.Text

            dbcmd5.Connection = Form1.dbCon2
            dbcmd5.ExecuteNonQuery()

        End While
        ' The DROP runs only after every row has been inserted and the reader is closed, so a
        ' failed insert leaves the temp table in place.
        dataread.Close()

        sql_principal = "drop table " & tabla_p

        Dim dbcmd6 As New MySqlCommand

        dbcmd6.CommandText = sql_principal

        dbcmd6.CommandType = CommandType.Text

        dbcmd6.Connection = Form1.dbCon
        dbcmd6.ExecuteNonQuery()


        Form1.dbCon.Close()

        Form1.dbCon2.Close()

    End Sub

    ''' <summary>
    ''' Restores parked lines for ticket id_Tick into the temp table of the current Ntpv, Nsesion
    ''' and Nticket. That table must already exist with cod and cant columns, because it is not
    ''' created here.
    ''' </summary>
    Sub pasar_scan__aparcado_a_temporales(ByVal id_Tick As String)
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try


        Dim conectado As Boolean
        Try

        Catch myerror As MySqlException
            MsgBox(myerror.Message)

            Form1.insertar_notificacion(" Error " + myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            conectado = False
        End Try

        Dim dataread As IDataReader


        Dim sql_principal As String

        Dim tabla_p As String = "temp_scan_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text


        Dim dbcmd As New MySqlCommand
        Dim dbcmd2 As New MySqlCommand
        Dim dbcmd3 As New MySqlCommand

        dbcmd.Connection = Form1.dbCon

        ' The filter uses only the ticket column, so parked rows with that ticket number are taken
        ' whatever their tpv and sesion values.
        dbcmd.CommandText = "SELECT * FROM apar_scan where ticket= @ticket;"
        dbcmd.Parameters.AddWithValue("@ticket", id_Tick)
        dbcmd.CommandType = CommandType.Text
        If Not Form1.dbCon2 Is Nothing Then
            Form1.dbCon2.Close()
        End If

        Try
            Form1.dbCon2.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)

            Form1.insertar_notificacion(" Error " + myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            Form1.dbCon.Close()
            Exit Sub


        End Try

        dataread = dbcmd.ExecuteReader()

        While dataread.Read
            ' The target is named from the current fields, not from id_Tick. With Nticket "310"
            ' and id_Tick "305", the parked rows of 305 go into temp_scan_<tpv>_<sesion>_310.
            sql_principal = "insert into " & tabla_p & " (cod,cant) values (@cod,@cant);"


            Dim dbcmd5 As New MySqlCommand

            dbcmd5.CommandText = sql_principal
            dbcmd5.Parameters.AddWithValue("@cod", CStr(dataread("cod")))
            dbcmd5.Parameters.AddWithValue("@cant", CStr(dataread("cant")))

            dbcmd5.CommandType = CommandType.Text

            dbcmd5.Connection = Form1.dbCon2
            dbcmd5.ExecuteNonQuery()

        End While
        dataread.Close()

        ' The parked rows are deleted only after all of them have been copied, so a failed insert
        ' leaves them in apar_scan. Rows copied before the failure would then be copied again on a
        ' retry.
        sql_principal = "DELETE FROM apar_scan WHERE ticket = @ticket;"

        Dim dbcmd6 As New MySqlCommand

        dbcmd6.CommandText = sql_principal
        dbcmd6.Parameters.AddWithValue("@ticket", id_Tick)

        dbcmd6.CommandType = CommandType.Text

        dbcmd6.Connection = Form1.dbCon
        dbcmd6.ExecuteNonQuery()


        Form1.dbCon.Close()

        Form1.dbCon2.Close()

        ' actualizar_escan is called only after the copy and delete have finished and both
        ' connections are closed.
        actualizar_escan()
    End Sub

    ''' <summary>
    ''' Returns five characters starting at the second one (Mid is 1-based). For example, "[12:30]"
    ''' gives "12:30". A shorter text yields whatever characters exist from position 2 onward. No
    ''' return type is declared, so the result is typed Object.
    ''' </summary>
    Public Function sacar_h_desde(ByVal desc As String)

        Return Mid(desc, 2, 5)
    End Function

End Class
