Imports MySql.Data.MySqlClient
''' <summary>
''' Header of a client document (albaranes_de_clientes) with its lines (lineas_albaranes_de_clientes). The list screen fills the
''' combos, the number and the dates before ShowDialog.
''' </summary>
Public Class modificar_albaran_de_clientes

    ''' <summary>
    ''' Started by the list screen before ShowDialog: loads the header of the document in cod_pedido and serie.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Turning the timer off first makes each start give a single load. The list screen enables
        ' it again for the next document.
        Timer1.Enabled = False
        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
        ' The shared connection is closed and reopened, so this read starts on a fresh open
        ' whatever state other screens left it in.
        Form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM albaranes_de_clientes WHERE numero_albaran = @n AND serie_albaran = @s", Form1.dbCon)
        cmd.Parameters.AddWithValue("@n", cod_pedido.Text)
        ' The series is matched by the combo's position as text, not by what it shows: the third
        ' entry is sent as "2".
        cmd.Parameters.AddWithValue("@s", CStr(serie.SelectedIndex))
        Dim r As IDataReader = cmd.ExecuteReader()
        ' With no matching row, every field keeps what the list screen or an earlier load put
        ' there.
        If r.Read() Then
            fechalistados1.Text = Format(r("Fecha"), "yyyy-MM-dd")
            ' A NULL fecha_Envio leaves the second date box as it was.
            If Not IsDBNull(r("fecha_Envio")) Then fechalistados2.Text = Format(r("fecha_Envio"), "yyyy-MM-dd")
            ' Combos are matched by the code at the start of each entry, the same code
            ' Button4_Click saves back.
            seleccionar(cli, r("codigo_cliente").ToString)
            seleccionar(F_PAGO, r("codigo_forma_de_pago").ToString)
            seleccionar(loc, r("codigo_local").ToString)
            seleccionar(div, r("codigo_divisa").ToString)
            referencia_del_pedido.Text = r("referencia_pedido").ToString
            expedicion.Text = r("expedicion").ToString
            observaciones.Text = r("observaciones").ToString
            condiciones.Text = r("Ccondiciones").ToString
            detalles_envio.Text = r("detalles_envio").ToString
            portes.Text = r("portes").ToString
            albaran_valorado.Text = r("albaran_valorado").ToString
        End If
        r.Close()
        Form1.dbCon.Close()
    End Sub

    Private Sub seleccionar(ByVal combo As ComboBox, ByVal codigo As String)
        ' Entry 0 is never compared, so it can't be chosen here. With no match the selection stays
        ' as it was, and with two matching entries the later one wins.
        For i As Integer = 1 To combo.Items.Count - 1
            If codigo_de(combo.Items(i).ToString) = codigo Then combo.SelectedIndex = i
        Next
    End Sub

    ' The code of a combo entry is the text before its first space ("3 Ana Ruiz" gives "3").
    Private Function codigo_de(ByVal texto As String) As String
        Dim p As Integer = InStr(texto, " ")
        ' With no space the whole text is the code ("12" gives "12"). A leading space gives p = 1
        ' and an empty code.
        If p = 0 Then Return texto
        Return Mid(texto, 1, p - 1)
    End Function

    Private Sub fechalistados_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles fechalistados1.KeyPress, fechalistados2.KeyPress, total_sin.KeyPress, total_con.KeyPress
        ' Replacing the character with ChrW(0) makes the box ignore typing, so these four boxes
        ' change only from code.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'new line
        linea_de_pedido_de_clientes.proviene_de = "Mod_Albaran"
        linea_de_pedido_de_clientes.n_pedido.Text = cod_pedido.Text
        linea_de_pedido_de_clientes.ShowDialog()
        ' ShowDialog blocks until the line form closes, so the grid is refilled only after the new
        ' line has been saved or dropped.
        Form1.llenar_lineas_mod_albaran_de_Clientes(cod_pedido.Text, serie.SelectedIndex)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'modify the selected line
        If DataGrid4.CurrentRow Is Nothing Then
            MsgBox("Seleccione la Linea a Modificar")
            Exit Sub
        End If
        ' The line id comes from the grid's first column. Timer1 is enabled before ShowDialog so
        ' the line form's load runs once its dialog is up, as this form's own Timer1 does.
        modificar_linea_de_albaran_de_cliente.id_linea.Text = DataGrid4.CurrentRow.Cells(0).Value.ToString
        modificar_linea_de_albaran_de_cliente.n_pedido.Text = cod_pedido.Text
        modificar_linea_de_albaran_de_cliente.Timer1.Enabled = True
        modificar_linea_de_albaran_de_cliente.ShowDialog()
        Form1.llenar_lineas_mod_albaran_de_Clientes(cod_pedido.Text, serie.SelectedIndex)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'delete the selected line
        If DataGrid4.CurrentRow Is Nothing Then
            MsgBox("Seleccione la Linea a Eliminar")
            Exit Sub
        End If
        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
        Form1.dbCon.Open()
        Dim cmd As New MySqlCommand("DELETE FROM lineas_albaranes_de_clientes WHERE ID = @id", Form1.dbCon)
        ' Deletion goes by the line's ID in the grid's first column, with no confirmation asked
        ' first.
        cmd.Parameters.AddWithValue("@id", DataGrid4.CurrentRow.Cells(0).Value)
        cmd.ExecuteNonQuery()
        Form1.dbCon.Close()
        ' The grid is refilled from the database, so it no longer shows the deleted line.
        Form1.llenar_lineas_mod_albaran_de_Clientes(cod_pedido.Text, serie.SelectedIndex)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'save the header
        If cli.SelectedIndex <= 0 Then
            MsgBox("Por favor seleccione un Cliente.")
            Exit Sub
        End If
        ' The check looks at the grid, not the database, for at least one line.
        If DataGrid4.RowCount = 0 Then
            MsgBox("Por favor introduzca al menos una Linea.")
            Exit Sub
        End If
        ' The name is the text after the code and one space: "3 Ana Ruiz" gives code "3" of length
        ' 1, so Mid starts at 3 and yields "Ana Ruiz".
        Dim nombre As String = Mid(cli.Text, Len(codigo_de(cli.Text)) + 2)
        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
        Form1.dbCon.Open()
        Dim cmd As New MySqlCommand("UPDATE albaranes_de_clientes SET codigo_cliente=@codigo_cliente,cliente=@cliente,codigo_divisa=@codigo_divisa,codigo_forma_de_pago=@codigo_forma_de_pago,codigo_local=@codigo_local,referencia_pedido=@referencia_pedido,expedicion=@expedicion,observaciones=@observaciones,Ccondiciones=@ccondiciones,detalles_envio=@detalles_envio,portes=@portes,albaran_valorado=@albaran_valorado,Fecha=@fecha,fecha_Envio=@fecha_envio,Importe=@importe WHERE numero_albaran=@numero_albaran AND serie_albaran=@serie_albaran", Form1.dbCon)
        With cmd.Parameters
            .AddWithValue("@numero_albaran", cod_pedido.Text)
            .AddWithValue("@serie_albaran", CStr(serie.SelectedIndex))
            .AddWithValue("@codigo_cliente", codigo_de(cli.Text))
            .AddWithValue("@cliente", nombre)
            ' For the optional combos, no selection or entry 0 is saved as an empty code.
            .AddWithValue("@codigo_divisa", If(div.SelectedIndex > 0, codigo_de(div.Text), ""))
            .AddWithValue("@codigo_forma_de_pago", If(F_PAGO.SelectedIndex > 0, codigo_de(F_PAGO.Text), ""))
            .AddWithValue("@codigo_local", If(loc.SelectedIndex > 0, codigo_de(loc.Text), ""))
            .AddWithValue("@referencia_pedido", referencia_del_pedido.Text)
            .AddWithValue("@expedicion", expedicion.Text)
            .AddWithValue("@observaciones", observaciones.Text)
            .AddWithValue("@ccondiciones", condiciones.Text)
            .AddWithValue("@detalles_envio", detalles_envio.Text)
            .AddWithValue("@portes", portes.Text)
            .AddWithValue("@albaran_valorado", albaran_valorado.Text)
            ' Dates go as their yyyy-MM-dd text, and the amount as the text of total_con.
            .AddWithValue("@fecha", fechalistados1.Text)
            .AddWithValue("@fecha_envio", fechalistados2.Text)
            .AddWithValue("@importe", total_con.Text)
        End With
        cmd.ExecuteNonQuery()
        Form1.dbCon.Close()
        ' The list is refilled before hiding. Hide keeps this instance and its fields for the next
        ' ShowDialog.
        Form1.llenar_albaranes_de_clientes()
        Me.Hide()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Hide()
    End Sub
End Class
