' Keeps the lines of the ticket being rung up in a MySQL table whose name comes from the terminal,
' session and ticket numbers shown on the form, and mirrors that table into the grid with a
' running total. When the ticket number changes, the table is created if missing; with stock
' control on, a matching scan table is created too. añadir_linea inserts a line, or, when grouping
' of equal lines is enabled, first lets existe_cod_art_en_lineas add the new quantity and amount
' onto an existing line with the same code. Every path ends in actualizar_ticket, which rereads
' the table, sums the amounts and formats the total with two decimals. Each method closes and
' reopens Form1's shared dbCon before using it.
Imports MySql.Data.MySqlClient
Partial Public Class Carta_Virtual
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one article to the current ticket's line table and refreshes the grid; the values go in
    ''' as parameters, while the database and table names are concatenated into the SQL.
    ''' </summary>
    Public Sub añadir_linea(cod As String, articulo As String, cantidad As String, importe As String, grupo As String)

        Dim nuevo_c As MySqlCommand
        Dim nuevo_s As String
        ' For terminal 1, session 5 and ticket 23 this gives temp_linea_1_5_23, the same name
        ' Nticket_TextChanged used when creating the table.
        Dim nom_tab_lineas As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text

        ' When grouping is on, the lookup merges into an existing line, refreshes the grid and
        ' sets existia_art_en_lineas to True, so the insert below is skipped.
        If (My.Settings.agrupar_lineas_iguales = "1") Then existe_cod_art_en_lineas(cod, articulo, cantidad, importe)

        If existia_art_en_lineas Then Exit Sub


        ' Closing first means Open does not fail on a connection that a previous method left open.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Try
            nuevo_s = _
                    "INSERT INTO " & Form1.nbd.Text & "." & nom_tab_lineas & "(Cod_Articulo,Articulo,cant,importe,grupo) values( @cod,@articulo,@cantidad,@importe,@grupo)"

            nuevo_c = New MySqlCommand
            nuevo_c.CommandText = nuevo_s
            nuevo_c.CommandType = CommandType.Text
            nuevo_c.Connection = Form1.dbCon
            nuevo_c.Parameters.AddWithValue("@cod", cod)
            nuevo_c.Parameters.AddWithValue("@articulo", articulo)
            nuevo_c.Parameters.AddWithValue("@cantidad", cantidad)
            nuevo_c.Parameters.AddWithValue("@importe", importe)
            nuevo_c.Parameters.AddWithValue("@grupo", grupo)
            nuevo_c.ExecuteNonQuery()
        Catch

            nuevo_s = _
                    "INSERT INTO " & Form1.nbd.Text & "." & nom_tab_lineas & "(Cod_Articulo,Articulo,cant,importe) values( @cod,@articulo,@cantidad,@importe)"

            nuevo_c = New MySqlCommand
            nuevo_c.CommandText = nuevo_s
            nuevo_c.CommandType = CommandType.Text
            nuevo_c.Connection = Form1.dbCon
            nuevo_c.Parameters.AddWithValue("@cod", cod)
            nuevo_c.Parameters.AddWithValue("@articulo", articulo)
            nuevo_c.Parameters.AddWithValue("@cantidad", cantidad)
            nuevo_c.Parameters.AddWithValue("@importe", importe)
            nuevo_c.ExecuteNonQuery()

        End Try
        Form1.dbCon.Close()
        actualizar_ticket()
    End Sub

    ''' <summary>
    ''' Prepares the line table for the ticket now shown, then displays its contents.
    ''' </summary>
    Private Sub Nticket_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Nticket.TextChanged

        ' The dash values mean the terminal, session or ticket is not set yet, so no table is
        ' created for a partial name.
        If Nticket.Text = "---" Or Nsesion.Text = "---" Or Ntpv.Text = "---" Or Nticket.Text = "----" Or Nsesion.Text = "----" Or Ntpv.Text = "----" Then Exit Sub

        Dim nuevo_c As MySqlCommand
        Dim nuevo_s As String
        Dim nom_tab_lineas As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text


        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()

        ' If the CREATE fails, for instance because the table already exists, control jumps to the
        ' empty Catch and the remaining ALTERs are skipped, leaving the existing table as it is.
        ' Each column is text defaulting to 0, so quantities and amounts are stored as strings.
        Try
            nuevo_s = "CREATE TABLE `" & Form1.nbd.Text & "`.`" & nom_tab_lineas & "` (  `id` int(11) NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"

            nuevo_c = New MySqlCommand
            nuevo_c.CommandText = nuevo_s
            nuevo_c.CommandType = CommandType.Text
            nuevo_c.Connection = Form1.dbCon
            nuevo_c.ExecuteNonQuery()

            'crear columnas
            nuevo_s = _
                "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nom_tab_lineas & "` ADD COLUMN `Cod_Articulo`  varchar(10) NULL DEFAULT 0;"
            nuevo_c = New MySqlCommand
            nuevo_c.CommandText = nuevo_s
            nuevo_c.CommandType = CommandType.Text
            nuevo_c.Connection = Form1.dbCon
            nuevo_c.ExecuteNonQuery()

            nuevo_s = _
                "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nom_tab_lineas & "` ADD COLUMN `Articulo`  varchar(40) NULL DEFAULT 0;"
            nuevo_c = New MySqlCommand
            nuevo_c.CommandText = nuevo_s
            nuevo_c.CommandType = CommandType.Text
            nuevo_c.Connection = Form1.dbCon
            nuevo_c.ExecuteNonQuery()

            nuevo_s = _
                "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nom_tab_lineas & "` ADD COLUMN `Cant` varchar(10) NULL DEFAULT 0;"
            nuevo_c = New MySqlCommand
            nuevo_c.CommandText = nuevo_s
            nuevo_c.CommandType = CommandType.Text
            nuevo_c.Connection = Form1.dbCon
            nuevo_c.ExecuteNonQuery()

            nuevo_s = _
                "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nom_tab_lineas & "` ADD COLUMN `Importe` varchar(10) NULL DEFAULT 0;"
            nuevo_c = New MySqlCommand
            nuevo_c.CommandText = nuevo_s
            nuevo_c.CommandType = CommandType.Text
            nuevo_c.Connection = Form1.dbCon
            nuevo_c.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        ' grupo is added in its own Try so that an existing table lacking it still receives the
        ' column; if the column is already there, the error is ignored.
        Try
            nuevo_s = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nom_tab_lineas & "` ADD COLUMN `grupo` varchar(5) NULL DEFAULT 0;"
            nuevo_c = New MySqlCommand
            nuevo_c.CommandText = nuevo_s
            nuevo_c.CommandType = CommandType.Text
            nuevo_c.Connection = Form1.dbCon
            nuevo_c.ExecuteNonQuery()
        Catch

        End Try
        Form1.dbCon.Close()
        ' With stock control on, a scan table with Cod and cant columns is created under the same
        ' naming scheme, again ignoring any failure.
        If My.Settings.controlar_stock = "1" Then

            Dim nom_tab_scan As String = "temp_scan_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()
            Try
                nuevo_s = "CREATE TABLE `" & Form1.nbd.Text & "`.`" & nom_tab_scan & "` (  `id` int(11) NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"

                nuevo_c = New MySqlCommand
                nuevo_c.CommandText = nuevo_s
                nuevo_c.CommandType = CommandType.Text
                nuevo_c.Connection = Form1.dbCon
                nuevo_c.ExecuteNonQuery()

                nuevo_s = _
                    "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nom_tab_scan & "` ADD COLUMN `Cod`  varchar(10) NULL DEFAULT 0;"
                nuevo_c = New MySqlCommand
                nuevo_c.CommandText = nuevo_s
                nuevo_c.CommandType = CommandType.Text
                nuevo_c.Connection = Form1.dbCon
                nuevo_c.ExecuteNonQuery()

                nuevo_s = _
                    "ALTER TABLE `" & Form1.nbd.Text & "`.`" & nom_tab_scan & "` ADD COLUMN `cant`  varchar(30) NULL DEFAULT 0;"
                nuevo_c = New MySqlCommand
                nuevo_c.CommandText = nuevo_s
                nuevo_c.CommandType = CommandType.Text
                nuevo_c.Connection = Form1.dbCon
                nuevo_c.ExecuteNonQuery()

            Catch

            End Try
        Else

        End If
        Form1.dbCon.Close()
        actualizar_ticket()

    End Sub

    ''' <summary>
    ''' The answer is returned through existia_art_en_lineas rather than a return value, and the
    ''' line's amount grows by imp_art, so importe holds the line total, not a unit price.
    ''' </summary>
    Public Sub existe_cod_art_en_lineas(ByVal cod_art As String, ByVal art As String, ByVal cant_Art As String, ByVal imp_art As String) 'busca si en las lineas aun no guardadas ya hay un articulo con el mismo codigo, y si lo hay, suma la cantidad a la existente
        existia_art_en_lineas = False
        Dim c As String = ""
        Dim id As String = ""
        Dim Importe As String = ""
        Dim C2 As String = ""
        Dim m As String = ""
        Dim contar_comas As Integer
        Dim car As String
        Dim y As Boolean
        Dim m2 As String
        Dim t2 As Integer
        Dim encontrado As Boolean = False

        Dim nom_tab_lineas As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text


        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim comando As New MySqlCommand
        comando.Connection = Form1.dbCon

        ' This table name carries no database prefix, so the lookup and the later update depend on
        ' the connection's default database, unlike the inserts, which qualify the name with
        ' Form1.nbd.Text.
        comando.CommandText = "SELECT * FROM `" & nom_tab_lineas & "` WHERE `cod_articulo`=@cod_art;"
        comando.Parameters.AddWithValue("@cod_art", cod_art)
        comando.CommandType = CommandType.Text
        Dim lector As IDataReader = comando.ExecuteReader
        ' If several lines share the code, each row read overwrites the previous values, so the
        ' last row returned is the one updated.
        While lector.Read = True
            c = lector("cant")
            Importe = lector("importe")
            id = lector("id")
            encontrado = True
        End While
        lector.Close()
        lector = Nothing


        ' encontrado stays False when no line with this code was found.
        If encontrado Then
            ' The update runs on the second connection, dbCon2, while dbCon stays open until the
            ' end of the method.
            If Not Form1.dbCon2 Is Nothing Then
                Form1.dbCon2.Close()
            End If
            Form1.dbCon2.Open()

            ' Example: existing 2,50 plus new 1,25 gives 3.75, which becomes the string "3,75"
            ' under a culture whose decimal separator is a comma.
            m = Math.Round(CDbl(Importe) + CDbl(imp_art), 2)
            t2 = Len(m)
            ' Counts the characters from the first comma onward, the comma included: "3,5" gives
            ' 2, "3,75" gives 3 and "3" gives 0.
            For i As Integer = 1 To t2
                car = Mid$(m, i, 1)
                If car = "," Or y = True Then
                    If car <> "" And car <> " " Then
                        contar_comas = contar_comas + 1
                        y = True
                        m2 = m2 & car
                    Else

                    End If
                Else

                End If
            Next


            ' Pads to two decimals: "3,5" becomes "3,50" and "3" becomes "3,00". Without a comma
            ' separator, for instance with a period, the count stays 0 and ",00" is appended.
            If contar_comas = 2 Then m = m & "0"
            If contar_comas = 1 Then m = m & "00"
            If contar_comas = 0 Then m = m & ",00"

            ' An empty quantity on either side counts as 1, so adding an empty quantity to an
            ' empty stored one gives 2.
            If cant_Art = "" Then
                cant_Art = "1"
            End If
            If c = "" Then
                c = "1"
            End If
            C2 = Math.Round(CDbl(c) + CDbl(cant_Art), 2)


            Dim comando2 As New MySqlCommand
            comando2.CommandText = "update " & nom_tab_lineas & " set cant= @cant, importe = @importe Where ID = @id"
            comando2.Parameters.AddWithValue("@cant", C2)
            comando2.Parameters.AddWithValue("@importe", m)
            comando2.Parameters.AddWithValue("@id", id)
            comando2.CommandType = CommandType.Text
            comando2.Connection = Form1.dbCon2
            comando2.ExecuteNonQuery()
            Form1.dbCon2.Close()

            ' The grid is refreshed before the flag is set, so añadir_linea only has to skip its
            ' insert.
            actualizar_ticket()
            existia_art_en_lineas = True
        Else
            existia_art_en_lineas = False
        End If
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the line table, recalculates the total and hides GroupBox1.
    ''' </summary>
    Public Sub actualizar_ticket() ' ACTUALIZAR EL CONTENIDO DEL TICKET //////////////////////////////////////////////////////

        Dim c8 As Boolean = False
        Dim C9 As Integer
        Dim da As MySqlDataAdapter
a:
        Dim nom_tab_lineas As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim logcomand As New MySqlCommand

        logcomand.Connection = Form1.dbCon
        logcomand.CommandText = "SELECT ID,Articulo,Cant,Importe FROM " & nom_tab_lineas
        logcomand.CommandType = CommandType.Text
        logcomand.Connection = Form1.dbCon
        da = New MySqlDataAdapter(logcomand)
        Dim ds As New DataSet
        Try
            da.Fill(ds)
        Catch
            ' After any Fill failure, reintento is called and control jumps back to label a, which
            ' rebuilds the table name and reopens the connection; this repeats with no limit until
            ' Fill succeeds.
            reintento()
            GoTo a
        End Try

        ' The SELECT fixes the column order ID, Articulo, Cant, Importe, and the widths set by
        ' index below rely on it.
        DataGridView1.DataSource = ds.Tables(0).DefaultView


        ' At its minimum width (Windows turns 1 into it, Mono refuses less) the ID column is
        ' practically hidden, but it still exists for the sort by ID below.
        DataGridView1.Columns(0).Width = DataGridView1.Columns(0).MinimumWidth
        DataGridView1.Columns(1).Width = 145
        DataGridView1.Columns(2).Width = 32
        DataGridView1.Columns(3).Width = 45
        total.Text = "0,00"

        C9 = DataGridView1.RowCount - 1
        Dim y As Integer
        For y = 0 To C9

            ' Adds column 3 (Importe) of each row into the text of total, parsing that text back
            ' with CDbl each time, so amounts must be in the current culture's format.
            total.Text = CDbl(total.Text) + CDbl(DataGridView1(3, y).Value)
        Next

        Dim C2 As String = total.Text

        Dim car As String
        Dim C3 As Integer
        Dim c2a As String
        Dim t As Integer
        ' The same comma counting and padding as in existe_cod_art_en_lineas: a total of 7.5 shows
        ' as "7,5" and is padded to "7,50".
        t = Len(C2)
        For i As Integer = 1 To t
            car = Mid$(C2, i, 1)
            If car = "," Or c8 = True Then
                If car <> "" And car <> " " Then
                    C3 = C3 + 1
                    c8 = True
                    c2a = c2a & car
                Else

                End If
            Else

            End If
        Next

        If C3 = 2 Then C2 = C2 & "0"
        If C3 = 1 Then C2 = C2 & "00"
        If C3 = 0 Then C2 = C2 & ",00"
        'ordenar para mostrar el ultimo añadido arriba
        If DataGridView1.Rows.Count > 1 Then

            ' With a single row there is nothing to reorder, so the sort only runs for two or more
            ' rows.
            DataGridView1.Sort(DataGridView1.Columns("ID"), System.ComponentModel.ListSortDirection.Descending)
        Else

        End If


        total.Text = C2

        GroupBox1.Visible = False
        Form1.dbCon.Close()
    End Sub


End Class
