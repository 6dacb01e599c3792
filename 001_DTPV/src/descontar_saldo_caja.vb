''' <summary>
''' Cash taken from the drawer: amount and concept; the drawer's balance becomes balance - amount.
''' </summary>
Public Class descontar_saldo_caja

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(TextBox1.Text) OrElse CDbl(TextBox1.Text) <= 0 Then
            MsgBox("Introduzca un importe mayor que cero", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Hide() : DialogResult = DialogResult.OK
        tpv.descontar_saldo_a_caja(TextBox1.Text, TextBox2.Text, CStr(Math.Round(CDbl(saldo.Text) - CDbl(TextBox1.Text), 2)))
        TextBox1.Text = "" : TextBox2.Text = ""
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Hide() : DialogResult = DialogResult.OK
    End Sub
End Class
