Imports MySql.Data.MySqlClient
''' <summary>
''' Vouchers: redeem one on the current ticket (a negative line for its amount; the voucher is
''' marked used) or make a voucher for a ticket (vale_X_ticket).
''' </summary>
Public Class vales

    Private Sub vales_Load(sender As Object, e As EventArgs) Handles Me.Load
        fecha.Text = Format(Now, "yyyy-MM-dd")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim t As New DataTable
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString), cmd As New MySqlCommand("SELECT importe_total, fecha FROM vales WHERE n_vale = @n AND usado = '0' AND anulado = '0'", con)
            cmd.Parameters.AddWithValue("@n", n_vale.Text)
            Call New MySqlDataAdapter(cmd).Fill(t)
        End Using
        If t.Rows.Count = 0 Then
            MsgBox("El vale no existe o ya está usado", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If t.Rows(0)("fecha").ToString < fecha.Text Then
            MsgBox("El vale está caducado", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim importe As String = Form1.poner_ceros_importes(-CDbl(t.Rows(0)("importe_total")))
        tpv.añadir_linea("VALE" & n_vale.Text, "Vale Nº " & n_vale.Text, "1", importe, tpv.grupo.Text, "0", "0", "0", importe)
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString), cmd As New MySqlCommand("UPDATE vales SET usado = '1' WHERE n_vale = @n", con)
            cmd.Parameters.AddWithValue("@n", n_vale.Text)
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
        Hide()
        tpv.actualizar_ticket()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The voucher is saved and printed with the number it opens with.
        vale_X_ticket.n_vale.Text = Form1.ultvale()
        vale_X_ticket.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Hide()
    End Sub
End Class
