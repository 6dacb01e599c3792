' Makes sure per-ticket scratch tables exist in the MySQL database whenever the ticket number
' shown on the form changes. The handler picks one of two shared connections on Form1 and creates
' a line table named from the terminal, session and ticket numbers, then adds its columns. When
' stock control is on it also creates a matching scan table, then closes the connections and calls
' actualizar_escan and actualizar_ticket. Every DDL error is swallowed, so an existing table or
' column does not stop the handler, and Form1.Conexion() is the recovery step whenever opening or
' closing a connection fails.
Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    Private Sub Nticket_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nticket.TextChanged

        ' If any of the three numbers still shows a placeholder of three or four dashes, the
        ' ticket is not yet identified and nothing is created; without this check a table name
        ' containing dashes would be built.
        If Nticket.Text = "---" Or Nsesion.Text = "---" Or Ntpv.Text = "---" Or Nticket.Text = "----" Or Nsesion.Text = "----" Or Ntpv.Text = "----" Then

            Exit Sub

        End If

        Dim nomtemp As String

        Dim sSQLCmd As String
        Dim dbComand As New MySqlCommand

        ' For terminal 1, session 5 and ticket 12 this gives temp_linea_1_5_12. The same three
        ' values always map to the same table, which is why the creation below may meet a table
        ' that already exists.
        nomtemp = "temp_linea_" + Ntpv.Text + "_" + Nsesion.Text + "_" + Nticket.Text

        Try

            Try

                ' The second connection dbCon6 is used only when the server is not local, op_line
                ' is "1" and a second server name is given. The comparison is case-sensitive, so
                ' only these three spellings count as local, and TextBox4 turns light cyan to show
                ' this path was taken.
                If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then

                    ' Closing first means Open does not meet a connection left open by earlier
                    ' code.
                    If Not Form1.dbCon6 Is Nothing Then

                        Form1.dbCon6.Close()

                    End If

                    Form1.dbCon6.Open()

                    dbComand.Connection = Form1.dbCon6
                    TextBox4.BackColor = Color.LightCyan

                Else

                    If Not Form1.dbCon Is Nothing Then

                        Form1.dbCon.Close()

                    End If

                    Form1.dbCon.Open()

                    dbComand.Connection = Form1.dbCon
                    TextBox4.BackColor = Color.White

                End If

            Catch ex As Exception

                ' If opening fails, the connections are rebuilt and the same test again picks
                ' which one the command uses.
                Form1.Conexion()

                If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                    dbComand.Connection = Form1.dbCon6
                Else
                    dbComand.Connection = Form1.dbCon
                End If
                ' Conexion makes new, closed connections: the chosen one is opened here.
                dbComand.Connection.Open()

            End Try

        Catch ex As Exception

            ' If the retry also fails, the connections are rebuilt once more and the handler
            ' carries on; the DDL below then fails inside its own Try blocks and is ignored.
            Form1.Conexion()

        End Try

        Try

            ' CREATE gives the table only its id key. If the table already exists this statement
            ' throws, and the catch below skips the next five ALTERs, so those five columns are
            ' left untouched.
            sSQLCmd = "CREATE TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` (" & _
"  `id` int(11) NULL AUTO_INCREMENT," & _
"  PRIMARY KEY (`id`)" & _
") ENGINE=InnoDB;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

            ' Every added column is text with a default of 0, so codes, quantities and amounts are
            ' stored as strings.
            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `Cod_Articulo`  varchar(10) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `Articulo`  varchar(40) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `Cant` varchar(10) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `Importe` varchar(10) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `Iva` varchar(10) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        ' Each later column sits in its own Try. On an existing table that lacks the column, it is
        ' added; where the column is already present, MySQL rejects the duplicate and the error is
        ' ignored without affecting the columns that follow.
        Try

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `grupo` varchar(5) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        Try

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `impr_coci` varchar(5) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        Try

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `dto_linea` varchar(5) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        Try

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `imp_sin_dto` varchar(10) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        Try

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `ID_Tag_serie` varchar(5) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        Try

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `Tag_serie` varchar(25) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        Try

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `MR` varchar(10) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        Try

            sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtemp & "` " & _
"ADD COLUMN `DR` varchar(10) NULL DEFAULT 0;"

            dbComand.CommandText = sSQLCmd
            dbComand.CommandType = CommandType.Text
            dbComand.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        ' dbCon is closed here even when the line table was built on dbCon6, which stays open
        ' until the final block.
        Form1.dbCon.Close()

        ' The scan table is made only when stock control is enabled; for the example above it is
        ' named temp_scan_1_5_12.
        If My.Settings.controlar_stock = "1" Then

            Dim nomtempscan As String

            nomtempscan = "temp_scan_" + Ntpv.Text + "_" + Nsesion.Text + "_" + Nticket.Text

            If Not Form1.dbCon Is Nothing Then

                Form1.dbCon.Close()

            End If
            Try

                ' If opening fails, Conexion rebuilds the connections and the create below still
                ' runs, with any error there swallowed.
                Form1.dbCon.Open()

            Catch ex As Exception

                Form1.Conexion()

            End Try

            Try

                ' Unlike the line table, all three statements here share one Try. An existing scan
                ' table therefore makes CREATE throw, and its Cod and cant columns are not added.
                ' Each statement uses a fresh command bound to dbCon, not to the connection chosen
                ' earlier.
                sSQLCmd = "CREATE TABLE `" & Form1.nbd.Text & "`.`" & nomtempscan & "` (" & _
        "  `id` int(11) NULL AUTO_INCREMENT," & _
        "  PRIMARY KEY (`id`)" & _
        ") ENGINE=InnoDB;"
                Dim dbComand4 As New MySqlCommand
                dbComand4.CommandText = sSQLCmd
                dbComand4.CommandType = CommandType.Text
                dbComand4.Connection = Form1.dbCon
                dbComand4.ExecuteNonQuery()

                sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtempscan & "` " & _
"ADD COLUMN `Cod`  varchar(10) NULL DEFAULT 0;"
                dbComand4 = New MySqlCommand
                dbComand4.CommandText = sSQLCmd
                dbComand4.CommandType = CommandType.Text
                dbComand4.Connection = Form1.dbCon
                dbComand4.ExecuteNonQuery()

                sSQLCmd = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nomtempscan & "` " & _
"ADD COLUMN `cant`  varchar(30) NULL DEFAULT 0;"
                dbComand4 = New MySqlCommand
                dbComand4.CommandText = sSQLCmd
                dbComand4.CommandType = CommandType.Text
                dbComand4.Connection = Form1.dbCon
                dbComand4.ExecuteNonQuery()

            Catch ex As Exception

            End Try

        Else
        End If

        ' Closes whichever connection the earlier test chose to open, and dbCon, which the scan
        ' table may have opened.
        Try

            If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then

                Form1.dbCon6.Close()
                Form1.dbCon.Close()

            Else

                Form1.dbCon.Close()

            End If

        Catch ex As Exception

            ' A failure while closing rebuilds the connections instead of stopping the handler.
            Form1.Conexion()

        End Try

        ' Both refreshes run on every pass that gets past the placeholder check, after the tables
        ' have been created or extended.
        actualizar_escan()
        actualizar_ticket()

    End Sub

End Class
