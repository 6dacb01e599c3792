''' <summary>
''' Recharges the balance of the ticket's client from the sales screen; prints the receipt.
''' </summary>
Public Class recargartpv

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(TextBox1.Text) OrElse CDbl(TextBox1.Text) <= 0 Then
            MsgBox("Introduzca un importe mayor que cero", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If codigo.Text = "" Or codigo.Text = "0" Then
            MsgBox("Seleccione antes un cliente", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The value returned by realizar_recarga is shown, added to s_regalo and decides what the
        ' receipt prints.
        n_s_regalo.Text = Form1.poner_ceros_importes(Form1.realizar_recarga(codigo.Text, cliente.Text, Form1.ID_Usuario, Form1.N_usuario, TextBox1.Text, Form1.ntpv.Text, Form1.Nlocal.Text))
        ' The new balance is the shown balance plus the amount: 10.00 plus 5.00 gives 15.
        Dim nuevo As Double = CDbl(saldo.Text) + CDbl(TextBox1.Text)
        s_regalo.Text = Form1.poner_ceros_importes(CDbl(s_regalo.Text) + CDbl(n_s_regalo.Text))
        tpv.scli.Text = nuevo
        tpv.scli_reg.Text = s_regalo.Text
        ' The tpv fields set here are what imprimir_cosa_a_alguien prints.
        tpv.titulo_c = "Recarga de saldo"
        tpv.concepto_c = "Recarga"
        tpv.importe_c = TextBox1.Text
        tpv.a_aquien_c = cliente.Text
        tpv.importe_n_saldo_c = nuevo
        Hide() : DialogResult = DialogResult.OK
        ' "Si" is passed only when the returned value is above zero.
        tpv.imprimir_cosa_a_alguien(If(CDbl(n_s_regalo.Text) > 0, "Si", "No"))
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Closing without recharging also reports OK.
        Hide() : DialogResult = DialogResult.OK
    End Sub
End Class
