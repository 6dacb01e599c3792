' Refreshes the open ticket from its temporary line table, which is named by terminal, session and
' ticket number, and fills invoice lines from the same table. actualizar_ticket first reprices
' every timed line, meaning one whose article text starts with "[", by the minutes elapsed. It
' reads through Form1.dbCon6_2 or dbCon3 while it writes through dbCon6 or dbCon, so the reader's
' connection stays busy. It then reloads the grid and sums its amount columns. The chosen
' connection pair depends on whether the server is remote, op_line is "1" and a second server is
' set.
Imports MySql.Data.MySqlClient

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    Public Sub actualizar_ticket()
        Dim ds As DataSet
        Dim simbol_importe As Integer = 0
        Dim pun_simbol_importe As String
        Dim simbol_importe_ok As Boolean = False
' A failed grid fill jumps back here, so the table name is rebuilt and every connection is
' reopened on each retry.
inicio:
        Dim tabla = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
        Dim mycon As New MySql.Data.MySqlClient.MySqlCommand
        Try
            ' The same five-part test picks the remote or local connection everywhere below, and
            ' TextBox4 turns light cyan while the remote pair is in use.
            If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                If Not Form1.dbCon6_2 Is Nothing Then
                    Form1.dbCon6_2.Close()
                End If
                Form1.dbCon6_2.Open()
                mycon.Connection = Form1.dbCon6_2
                TextBox4.BackColor = Color.LightCyan
            Else
                If Not Form1.dbCon3 Is Nothing Then
                    Form1.dbCon3.Close()
                End If
                Form1.dbCon3.Open()
                mycon.Connection = Form1.dbCon3
                TextBox4.BackColor = Color.White
            End If
        Catch err As Exception
            Form1.Conexion()
        End Try

        ' Only timed lines are selected, because their article text keeps the "[" prefix after
        ' each repricing.
        mycon.CommandText = "SELECT * FROM `" & tabla & "` WHERE Articulo LIKE '[%';"
        mycon.CommandType = CommandType.Text
        Dim dataReader As IDataReader
        Try
            dataReader = mycon.ExecuteReader()
            Do While dataReader.Read()
                Dim ID As String = dataReader.Item("id")
                Dim cod_articulo As String = dataReader.Item("cod_Articulo")
                Dim nombre_corto As String = dataReader.Item("Articulo")
                Dim precio_corto As String = CDbl(dataReader.Item("importe")) / CDbl(dataReader.Item("cant"))
                Dim horas As String = sacar_h_desde(nombre_corto)
                Dim hora_ahora As String
                Dim ahora As DateTime = Now
                Dim min As String = ahora.Minute
                If Len(min) = 1 Then min = "0" & min
                Dim hora As String = ahora.Hour
                If Len(hora) = 1 Then hora = "0" & hora
                hora_ahora = hora & ":" & min
                ' Counts the minutes from the start time to the current "HH:mm" time.
                Dim minutos As Int32 = DateDiff("n", horas, hora_ahora)
                ' Handles a stay that crosses midnight, for example 23:50 to 00:10 gives -1420,
                ' plus 1440 makes 20.
                If minutos < 0 Then minutos = minutos + 1440
                ' Loads the article's data into datosarttemp, where the free and minimum minutes
                ' below are read.
                solo_sacar_Dat_art(cod_articulo)
                Dim minutos_gratis As Int32 = CInt(datosarttemp.min_gratu.Text)
                Dim minutos_minimos As Int32 = CInt(datosarttemp.min_min.Text)
                minutos = minutos - minutos_gratis
                ' With 30 elapsed, 10 free and a minimum of 15, this gives 20 billed minutes,
                ' which is 2.00 at 0.1 per minute.
                If minutos < minutos_minimos Then minutos = minutos_minimos
                Dim nuevo_importe As String = precio_corto * minutos
                nuevo_importe = Form1.poner_ceros_importes(nuevo_importe)
                Dim cuenta_mod As New MySqlCommand
                Try
                    If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                        If Not Form1.dbCon6 Is Nothing Then
                            Form1.dbCon6.Close()
                        End If
                        Form1.dbCon6.Open()
                        cuenta_mod.Connection = Form1.dbCon6
                        TextBox4.BackColor = Color.LightCyan
                    Else
                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If
                        Form1.dbCon.Open()
                        cuenta_mod.Connection = Form1.dbCon
                        TextBox4.BackColor = Color.White
                    End If
                Catch err As Exception
                    Form1.Conexion()
                End Try

                cuenta_mod.CommandText = "update " & tabla & " set articulo = @articulo, cant= @cant, importe = @importe Where ID = @id"
                ' The new text keeps the start time in the first bracket and adds the current time
                ' and the description, so the line still matches the "[" filter.
                cuenta_mod.Parameters.AddWithValue("@articulo", "[" & horas & "][" & hora_ahora & "] " & datosarttemp.desc.Text)
                cuenta_mod.Parameters.AddWithValue("@cant", minutos)
                cuenta_mod.Parameters.AddWithValue("@importe", nuevo_importe)
                cuenta_mod.Parameters.AddWithValue("@id", ID)
                cuenta_mod.CommandType = System.Data.CommandType.Text
                cuenta_mod.ExecuteNonQuery()
                ' The write connection is closed after each row and reopened at the top of the
                ' next iteration.
                If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                    Form1.dbCon6.Close()
                Else
                    Form1.dbCon.Close()
                End If

            Loop
        Catch
        End Try
        If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
            Form1.dbCon6_2.Close()
        Else
            Form1.dbCon3.Close()
        End If


        Dim sCon As New MySqlCommand
        Try
            If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                If Not Form1.dbCon6 Is Nothing Then
                    Form1.dbCon6.Close()
                End If
                Form1.dbCon6.Open()
                sCon.Connection = Form1.dbCon6
                TextBox4.BackColor = Color.LightCyan
            Else
                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                Form1.dbCon.Open()
                sCon.Connection = Form1.dbCon
                TextBox4.BackColor = Color.White
            End If
        Catch err As Exception
            Form1.Conexion()
        End Try

        ' Column order matters, because the code below reads by index: 3 is importe, 4 is
        ' impr_coci, 5 is Cod_Articulo and 6 is mr.
        sCon.CommandText = "SELECT ID,Articulo,Cant,Importe,impr_coci,Cod_Articulo,mr FROM " & tabla
        sCon.CommandType = CommandType.Text
        Dim sda As New MySqlDataAdapter(sCon)
        ds = New DataSet()
        Try
            sda.Fill(ds)
        Catch ex As Exception
            ' A failed fill calls reintento and restarts the whole method, so it keeps repeating
            ' until a fill succeeds.
            reintento()
            GoTo inicio
        End Try
        DataGridView1.DataSource = ds.Tables(0).DefaultView
        ' A width of 1 hides the technical columns while they stay readable by index below (Windows
        ' turns it into the minimum width, Mono refuses less, so the ID column gets its minimum).
        DataGridView1.Columns(0).Width = DataGridView1.Columns(0).MinimumWidth
        DataGridView1.Columns(1).Width = 145
        DataGridView1.Columns(2).Width = 32
        DataGridView1.Columns(3).Width = 45
        ' Any error from setting the widths of columns 4 to 6 is ignored.
        Try
            DataGridView1.Columns(4).Width = 5
        Catch
        End Try
        Try
            DataGridView1.Columns(5).Width = 5
        Catch
        End Try
        Try
            DataGridView1.Columns(6).Width = 5
        Catch
        End Try

        t_mr.Text = "0"
        total.Text = "0,00"
        hay_Art_coci.Text = "0"
        Dim cant As Int32 = DataGridView1.RowCount - 1
        For i As Int32 = 0 To cant
            ' Running sums go through the labels' text, and CDbl reads them with the current
            ' culture, as the "0,00" start value relies on a comma decimal separator.
            total.Text = CDbl(total.Text) + CDbl(DataGridView1(3, i).Value)
            t_mr.Text = CDbl(t_mr.Text) + CDbl(DataGridView1(6, i).Value)
        Next
        ' An error while adding column 4 stops that sum but keeps what has been added so far.
        Try
            For j As Int32 = 0 To cant
                hay_Art_coci.Text = CDbl(hay_Art_coci.Text) + CDbl(DataGridView1(4, j).Value)
            Next
        Catch
        End Try

        ' Counts the comma and every non-blank character after it to pad the total to two
        ' decimals. For example "12,5" counts 2 and becomes "12,50", "12" counts 0 and becomes
        ' "12,00", and "12,50" counts 3 and stays unchanged.
        Dim total_texto As String = total.Text
        Dim longitud_total As Integer = Len(total_texto)
        For jj As Integer = 1 To longitud_total
            Dim simbol As String = Mid(total_texto, jj, 1)
            If simbol = "," Or simbol_importe_ok = True Then
                If simbol <> "" And simbol <> " " Then
                    simbol_importe = simbol_importe + 1
                    simbol_importe_ok = True
                    pun_simbol_importe = pun_simbol_importe & simbol
                Else

                End If
            Else

            End If
        Next
        If simbol_importe = 2 Then total_texto = total_texto & "0"
        If simbol_importe = 1 Then total_texto = total_texto & "00"
        If simbol_importe = 0 Then total_texto = total_texto & ",00"

        ' Sorting by ID descending puts the newest line first, and it is done only when the grid
        ' has more than one row.
        If DataGridView1.Rows.Count > 1 Then
            DataGridView1.Sort(DataGridView1.Columns("ID"), System.ComponentModel.ListSortDirection.Descending)
        Else

        End If

        total.Text = total_texto
        GroupBox1.Visible = False
        If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
            Form1.dbCon6.Close()
        Else
            Form1.dbCon.Close()
        End If
        ' Clears the quantity entry and moves focus to Button19, ready for the next input.
        cantidad.Text = ""
        Button19.Select()
    End Sub

    ''' <summary>
    ''' Loads the ticket's lines into the invoice form, always through Form1.dbCon, and fills in its
    ''' total, base amount and VAT fields.
    ''' </summary>
    Public Sub actualizar_lineas_factura()
        Dim ds As DataSet
inicio:
        Dim tabla = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch err As Exception
            Form1.Conexion()
        End Try

        Dim sCon As New MySqlCommand
        sCon.Connection = Form1.dbCon
        sCon.CommandText = "SELECT ID,Articulo,cant,importe,grupo FROM " & tabla
        sCon.CommandType = CommandType.Text
        sCon.Connection = Form1.dbCon
        Dim sda As New MySqlDataAdapter(sCon)
        ds = New DataSet()
        Try
            sda.Fill(ds)
        Catch
            reintento()
            ' As in actualizar_ticket, a failed fill calls reintento and restarts from the table
            ' name until it succeeds.
            GoTo inicio
        End Try
        alta_facturas_A_clientes_tpv.DataGridView1.DataSource = ds.Tables(0).DefaultView
        alta_facturas_A_clientes_tpv.DataGridView1.Columns(0).Width = 5
        alta_facturas_A_clientes_tpv.DataGridView1.Columns(1).Width = 355
        alta_facturas_A_clientes_tpv.DataGridView1.Columns(2).Width = 132
        alta_facturas_A_clientes_tpv.DataGridView1.Columns(3).Width = 145
        alta_facturas_A_clientes_tpv.imp_sdto.Text = "0,00"
        alta_facturas_A_clientes_tpv.total.Text = "0,00"

        Dim cant As Int32 = alta_facturas_A_clientes_tpv.DataGridView1.RowCount - 1
        ' Sums column 3, importe, into the invoice total, going through the label text as the
        ' ticket total does.
        For i As Int32 = 0 To cant
            alta_facturas_A_clientes_tpv.total.Text = CDbl(alta_facturas_A_clientes_tpv.total.Text) + CDbl(alta_facturas_A_clientes_tpv.DataGridView1(3, i).Value)
        Next

        If alta_facturas_A_clientes_tpv.total.Text = "" Then alta_facturas_A_clientes_tpv.total.Text = "0"
        ' The formatted total is also copied to imp_sdto as the starting amount.
        alta_facturas_A_clientes_tpv.total.Text = Form1.poner_ceros_importes(alta_facturas_A_clientes_tpv.total.Text)
        alta_facturas_A_clientes_tpv.imp_sdto.Text = alta_facturas_A_clientes_tpv.total.Text

        Dim b_imp, t_iva As String
        ' Pads a one-digit VAT rate so it can follow "1,": "4" becomes "1,04" and "21" becomes
        ' "1,21".
        If Len(alta_facturas_A_clientes_tpv.iva.Text) = 1 Then
            t_iva = "0" & alta_facturas_A_clientes_tpv.iva.Text
        Else
            t_iva = alta_facturas_A_clientes_tpv.iva.Text
        End If
        b_imp = "1," & t_iva
        ' Takes the base out of a VAT-inclusive total, for example 121 / 1,21 gives 100, and the
        ' VAT is then 121 - 100 = 21. Both are rounded to two decimals.
        alta_facturas_A_clientes_tpv.base_i.Text = Math.Round(CDbl(alta_facturas_A_clientes_tpv.total.Text) / CDbl(b_imp), 2)
        alta_facturas_A_clientes_tpv.imp_iva.Text = Math.Round(CDbl(alta_facturas_A_clientes_tpv.total.Text) - CDbl(alta_facturas_A_clientes_tpv.base_i.Text), 2)

        Form1.dbCon.Close()
    End Sub
End Class
