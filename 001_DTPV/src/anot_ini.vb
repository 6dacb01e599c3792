''' <summary>
''' The session's opening note: the money in the drawer, which becomes the drawer's balance.
''' </summary>
Public Class anot_ini

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(TextBox1.Text) Then
            MsgBox("Introduzca un importe", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Hide() : DialogResult = DialogResult.OK
        tpv.Nsesion.Text = Form1.n_d_sesion
        tpv.ESTABLECER_saldo_a_caja(TextBox1.Text, "Saldo inicial", TextBox1.Text)
    End Sub
End Class
