Imports MySql.Data.MySqlClient
''' <summary>
''' Edits one saved ticket. Tickets_ventas_de_clientes and list_fact fill the lists (their
''' positions are the stored local, tpv, vendedor and cliente numbers), copy the ticket's header
''' into the boxes, then call llenar_ltickect before ShowDialog.
''' </summary>
Public Class Modtick

    ' Position 0 holds "0"; position n is the row with ID n.
    Private Sub llenar_por_id(ByVal combo As ComboBox, ByVal sql As String, ByVal columna As String)
        combo.Items.Clear()
        combo.Items.Add("0")
        If Not Form1.dbCon2 Is Nothing Then Form1.dbCon2.Close()
        Form1.dbCon2.Open()
        Try
            Dim r As IDataReader = New MySqlCommand(sql, Form1.dbCon2).ExecuteReader()
            While r.Read()
                ' Gaps in the IDs are filled with the position number as text, so IDs 1 and 4 give
                ' "0", the first name, "2", "3", then the fourth name. This needs rows in
                ' ascending ID order, which each caller's SQL asks for.
                While combo.Items.Count < CInt(r("ID"))
                    combo.Items.Add(CStr(combo.Items.Count))
                End While
                combo.Items.Add(r(columna).ToString)
            End While
            r.Close()
        Catch ex As MySqlException
            Form1.insertar_notificacion(" Error " & ex.Message)
        End Try
        Form1.dbCon2.Close()
    End Sub

    Sub llenarlocales()
        llenar_por_id(local, "SELECT * FROM locales ORDER BY ID", "descripcion")
    End Sub

    Sub llenar_cliente()
        ' CONCAT joins first name and surnames into the column read as nombre.
        llenar_por_id(cliente, "SELECT ID, CONCAT(nombre, ' ', apellidos) AS nombre FROM clientes ORDER BY ID", "nombre")
    End Sub

    Sub llenar_vendedores()
        llenar_por_id(vendedor, "SELECT * FROM camareros ORDER BY ID", "nombre")
    End Sub

    Sub llenar_ltickect()
        If Not Form1.dbCon2 Is Nothing Then Form1.dbCon2.Close()
        Form1.dbCon2.Open()
        Dim t As New DataTable
        Dim cmd As New MySqlCommand("SELECT ID, cod_art, desc_art, num_art, Precio_CIVA, iva_art, total_importe FROM l_tickets WHERE n_ticket = @n ORDER BY ID", Form1.dbCon2)
        cmd.Parameters.AddWithValue("@n", nticket.Text)
        ' The rows are copied into the DataTable, so the grid keeps them after the connection
        ' closes.
        t.Load(cmd.ExecuteReader())
        Form1.dbCon2.Close()
        DataGrid1.DataSource = t
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only the total is checked; the other amounts and fields go to the database as typed.
        If Not IsNumeric(imp_tot.Text) Then
            MsgBox("Introduzca un importe valido.")
            Exit Sub
        End If
        If Not Form1.dbCon2 Is Nothing Then Form1.dbCon2.Close()
        Form1.dbCon2.Open()
        ' nombre_cliente is set first, so it reads the ticket's client as it was before this change.
        Dim cmd As New MySqlCommand("UPDATE tickets SET nombre_cliente=IFNULL(@nombre, IF(cliente > 0, @contado, nombre_cliente)), local=@local, tpv=@tpv, sesion=@sesion, vendedor=@vendedor, cliente=@cliente, f_pago=@f_pago, fecha=@fecha, hora=@hora, importe_entregado_fp1=@entregado, importe_devuelto=@devuelto, importe_total=@total, tipo=@tipo WHERE N_ticket=@n", Form1.dbCon2)
        With cmd.Parameters
            ' Lists are saved as their positions, the same numbers the loader puts in
            ' SelectedIndex.
            .AddWithValue("@local", CStr(local.SelectedIndex))
            .AddWithValue("@tpv", CStr(tpv.SelectedIndex))
            .AddWithValue("@sesion", nsesion.Text)
            .AddWithValue("@vendedor", CStr(vendedor.SelectedIndex))
            .AddWithValue("@cliente", CStr(cliente.SelectedIndex))
            ' Position 0 means no client: @nombre is then NULL, so the ticket keeps its old name
            ' unless it had a client, in which case it gets the cash-sale name.
            .AddWithValue("@nombre", If(cliente.SelectedIndex > 0, cliente.Text, CObj(DBNull.Value)))
            .AddWithValue("@contado", "Contado ") ' the name the till gives a sale with no client
            .AddWithValue("@f_pago", fpago.Text)
            ' CDate reads the date in the current culture, and it is rewritten as year/month/day.
            .AddWithValue("@fecha", Format(CDate(fecha.Text), "yyyy/MM/dd"))
            .AddWithValue("@hora", hora.Text)
            .AddWithValue("@entregado", imp_entre.Text)
            .AddWithValue("@devuelto", imp_dev.Text)
            .AddWithValue("@total", imp_tot.Text)
            .AddWithValue("@tipo", tipo.Text)
            .AddWithValue("@n", nticket.Text)
        End With
        cmd.ExecuteNonQuery()
        Form1.dbCon2.Close()
        ' Form1.refrescar_ticket gets the ticket number only after the connection is closed.
        Form1.refrescar_ticket(nticket.Text)
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel hides the dialog without writing anything.
        Me.Hide()
    End Sub
End Class
