''' <summary>
''' Choice of how the ticket is charged when it is closed.
''' </summary>
Public Class fpago

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The form is hidden and marked OK before metalico opens, so this choice screen is gone
        ' while the payment dialog shows.
        Hide() : DialogResult = DialogResult.OK
        tpv.formapago.Text = "Contado"
        ' impt, impe and impfp1 all start from the same padded total, so a cash sale opens as
        ' exactly paid.
        metalico.impt.Text = Form1.poner_ceros_importes(tpv.total.Text)
        metalico.impe.Text = metalico.impt.Text
        metalico.impfp1.Text = metalico.impt.Text
        metalico.fp1.Text = "Contado"
        metalico.cli.Text = tpv.Ncliente.Text
        metalico.codcli.Text = tpv.codcli.Text
        metalico.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Hide() : DialogResult = DialogResult.OK
        tpv.formapago.Text = ""
        esc_f_pago.ShowDialog()
        ' formapago is cleared before esc_f_pago opens. If it is still empty afterwards, no method
        ' was chosen and the ticket is left open.
        If tpv.formapago.Text = "" Then Exit Sub
        metalico.impfp1.Text = tpv.total.Text
        metalico.impp.Text = "0"
        ' The temporary lines are moved to their final form before the ticket is closed.
        tpv.pasar_lineas_temporales_Afinales(False)
        tpv.cerrar_ticket_me()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        tpv.formapago.Text = "Tarjeta"
        tpv.finalizar_pago_huella()
        Hide() : DialogResult = DialogResult.OK
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Hide() : DialogResult = DialogResult.OK
        ' The split-payment dialog gets the ticket total as its purchase total before it opens.
        pago_fraccionado.tot_compra.Text = tpv.total.Text
        pago_fraccionado.ShowDialog()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Hide() : DialogResult = DialogResult.OK
    End Sub
End Class
