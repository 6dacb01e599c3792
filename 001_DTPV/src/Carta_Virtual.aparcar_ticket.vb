' Parks the current ticket by copying its lines from a per-ticket temporary table into the
' parked-lines table, replacing any lines already parked under that ticket number, and then
' dropping the temporary table. It uses three connections on Form1, closing each one before
' reopening it. The remaining handlers open the dining-room, identification and waiter-entry
' dialogs. Waiter entry resolves a number or card through nt_TextChanged and fills the waiter
' fields that later go on every parked line.
Imports MySql.Data.MySqlClient
Partial Public Class Carta_Virtual
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when the delete, the copy and the drop all complete. Returns False if a
    ''' connection fails to open or the delete fails, closing connections and reporting through
    ''' MsgBox and Form1.gestion_de_error.
    ''' </summary>
    Function pasar_lineas_temporales_A_aparcado() As Boolean


        Dim tabla_lineas_apar As String
        Dim correcto As Boolean

        ' Blank or placeholder customer fields are rewritten on the form itself, so the form shows
        ' the same values that get stored: code "0" and name "Contado".
        If codcli.Text = "" Or codcli.Text = "---" Then codcli.Text = "0"

        If Ncliente.Text = "" Or Ncliente.Text = "Ninguno" Then Ncliente.Text = "Contado"


        Dim fecha As String
        fecha = Format(Now.Date, "yyyy/MM/dd")

        ' The table name differs only in letter case depending on Form1.conn, which matters where
        ' table names are case-sensitive.
        Select Case Form1.conn.Text
            Case "1"
                tabla_lineas_apar = "l_tickets_Apar"

            Case "2"
                tabla_lineas_apar = "l_tickets_apar"

        End Select


        Dim hora As String

        Dim Ho As String
        Dim mi As String
        Dim se As String
        Dim ahora As DateTime = Now
        Ho = ahora.Hour.ToString
        mi = ahora.Minute.ToString
        se = ahora.Second.ToString


        ' Manual zero padding, e.g. 9:5:3 becomes "09:05:03", giving the same fixed-width time as
        ' the date string above.
        If Len(Ho) = 1 Then Ho = "0" + Ho
        If Len(mi) = 1 Then mi = "0" + mi
        If Len(se) = 1 Then se = "0" + se
        hora = Ho + ":" + mi + ":" + se

        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()

        Try
            Form1.dbCon.Open()
            correcto = True
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            correcto = False
        End Try
        If Not correcto Then Return False


        ' Table names cannot be query parameters, so the name is concatenated. With Ntpv "1",
        ' Nsesion "5" and Nticket "20" it becomes temp_linea_1_5_20.
        Dim nom_tab_lineas = "temp_linea_" + Ntpv.Text + "_" + Nsesion.Text + "_" + Nticket.Text

        Dim mysqlcom As New MySqlCommand
        Dim mysqlcom3 As New MySqlCommand

        mysqlcom.Connection = Form1.dbCon

        mysqlcom.CommandText = "SELECT * FROM " & nom_tab_lineas

        mysqlcom.CommandType = CommandType.Text

        If Not Form1.dbCon2 Is Nothing Then Form1.dbCon2.Close()

        If Not Form1.dbCon3 Is Nothing Then Form1.dbCon3.Close()

        ' Separate connections are needed because the reader keeps dbCon busy until it closes. The
        ' inserts run on dbCon2 and the delete runs on dbCon3.
        Try
            Form1.dbCon2.Open()
            Form1.dbCon3.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            Form1.dbCon.Close()
            Form1.dbCon2.Close()
            Return False
        End Try


        Try


            ' Deleting first makes re-parking the same ticket number replace its lines instead of
            ' duplicating them.
            Dim comando_cadena As String = "DELETE FROM " + tabla_lineas_apar + " WHERE n_ticket = @n_ticket;"

            Dim mysqlcom2 As New MySqlCommand

            mysqlcom2.CommandText = comando_cadena
            mysqlcom2.CommandType = CommandType.Text
            mysqlcom2.Connection = Form1.dbCon3
            mysqlcom2.Parameters.AddWithValue("@n_ticket", Nticket.Text)

            mysqlcom2.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
            Form1.gestion_de_error(ex.ToString)
            Form1.dbCon.Close()
            Form1.dbCon2.Close()
            Form1.dbCon3.Close()
            Return False
        End Try


        Dim Reader As IDataReader = Nothing
        Try
        Reader = mysqlcom.ExecuteReader()


        While (Reader.Read())

            ' The precio_SIVA, dto and TOTAL_IMPORTE_SDTO columns are always '0'. Both precio_CIVA
            ' and TOTAL_IMPORTE receive the temporary line's importe.
            Dim comando_cadena As String = "INSERT INTO " + tabla_lineas_apar + "(comedor,mesa,N_ticket,cod_art,desc_Art,num_Art,Cod_cliente,Nombre_cliente,fecha,hora,Cod_Camarero,Nombre_camarero,tarifa,precio_SIVA,precio_CIVA,dto,TOTAL_IMPORTE_SDTO,TOTAL_IMPORTE,grupo) " _
              + "values( @comedor,@mesa,@n_ticket,@cod_art,@desc_art,@num_art," _
              + "@cod_cliente,@nombre_cliente,@fecha,@hora,@cod_camarero,@nombre_camarero,@tarifa,'0'," _
              + "@precio_civa,'0','0',@total_importe,@grupo )"

            ' A fresh command per row keeps AddWithValue from piling duplicate parameters onto one
            ' command.
            mysqlcom3 = New MySqlCommand

            mysqlcom3.CommandText = comando_cadena
            mysqlcom3.CommandType = CommandType.Text
            mysqlcom3.Connection = Form1.dbCon2

            mysqlcom3.Parameters.AddWithValue("@comedor", comedor.Text)
            mysqlcom3.Parameters.AddWithValue("@mesa", nmesa.Text)
            mysqlcom3.Parameters.AddWithValue("@n_ticket", Nticket.Text)
            mysqlcom3.Parameters.AddWithValue("@cod_art", Reader("cod_Articulo").ToString)
            mysqlcom3.Parameters.AddWithValue("@desc_art", Reader("articulo").ToString)
            mysqlcom3.Parameters.AddWithValue("@num_art", Reader("cant").ToString)
            mysqlcom3.Parameters.AddWithValue("@cod_cliente", codcli.Text)
            mysqlcom3.Parameters.AddWithValue("@nombre_cliente", Ncliente.Text)
            mysqlcom3.Parameters.AddWithValue("@fecha", fecha)
            mysqlcom3.Parameters.AddWithValue("@hora", hora)
            mysqlcom3.Parameters.AddWithValue("@cod_camarero", codcam.Text)
            mysqlcom3.Parameters.AddWithValue("@nombre_camarero", Nvend.Text)
            mysqlcom3.Parameters.AddWithValue("@tarifa", ntarifa.Text)
            mysqlcom3.Parameters.AddWithValue("@precio_civa", Reader("importe").ToString)
            mysqlcom3.Parameters.AddWithValue("@total_importe", Reader("importe").ToString)
            mysqlcom3.Parameters.AddWithValue("@grupo", Reader("grupo").ToString)

            mysqlcom3.ExecuteNonQuery()

        End While

        ' The reader must close before the DROP, since both use dbCon.
        Reader.Close()

        Dim comando_cadena2 As String
        comando_cadena2 = "drop table " + nom_tab_lineas + ";"
        mysqlcom3 = New MySqlCommand
        mysqlcom3.CommandText = comando_cadena2
        mysqlcom3.CommandType = CommandType.Text
        mysqlcom3.Connection = Form1.dbCon
        mysqlcom3.ExecuteNonQuery()



        Finally
            ' This Try has no Catch, so an exception during the copy or drop passes to the caller
            ' after these closes.
            If Reader IsNot Nothing Then Reader.Close()
            Form1.dbCon.Close()
            Form1.dbCon2.Close()
            Form1.dbCon3.Close()
        End Try
        Return True

    End Function


    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click

        ' Refreshes the dining rooms before the modal dialog opens, so it shows current data.
        tpv_mesas_2.reset_comedores()
        tpv_mesas_2.actualizar_comedores()
        tpv_mesas_2.ShowDialog()


    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click

        f_ident.ShowDialog()

    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
        ' nt is passed as the target control. Any change to its text runs nt_TextChanged below.
        entrdat.entdatos(Me.nt, Me, 1)


    End Sub

    ' The waiter typed or read in nt (number or card) serves this order and is stored on its lines.
    Private Sub nt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nt.TextChanged
        ' Clearing nt raises TextChanged again, and this empty check ends that second call.
        If nt.Text = "" Then Exit Sub
        ' The single parameter @n matches either the waiter id or the card number. LIMIT 1 keeps
        ' only the first row if both match different waiters.
        Dim t = Form1.tabla_sql("SELECT id, nombre FROM camareros WHERE id = @n OR n_tarjeta = @n LIMIT 1", "@n", nt.Text)
        nt.Text = ""
        If t.Rows.Count = 0 Then
            MsgBox("Vendedor no encontrado", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' n_usuario is set to the same name as Nvend.
        codcam.Text = t.Rows(0)("id").ToString : Nvend.Text = t.Rows(0)("nombre").ToString : n_usuario = Nvend.Text
    End Sub

End Class
