''' <summary>
''' Vouchers: redeem one on the current ticket (a negative line for its amount; the voucher is
''' marked used) or make a voucher for a ticket (vale_X_ticket).
''' </summary>
Public Class vales

    Private Sub vales_Load(sender As Object, e As EventArgs) Handles Me.Load
        fecha.Text = Format(Now, "yyyy-MM-dd")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim t = Form1.tabla_sql("SELECT importe_total, fecha FROM vales WHERE n_vale = @n AND usado = '0' AND anulado = '0'", "@n", n_vale.Text)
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
        Form1.tabla_sql("UPDATE vales SET usado = '1' WHERE n_vale = @n", "@n", n_vale.Text)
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
