''' <summary>
''' Payment of a ticket: impt is the total, impe what was handed over and impp what is left to pay
''' (negative: the change). Button1 charges in cash; Button2 charges the client's balance and the
''' rest with the second payment method (fp2).
''' </summary>
Public Class metalico

    Private Sub metalico_Load(sender As Object, e As EventArgs) Handles Me.Load
        fp2.Visible = False : impfp2.Visible = False : mas.Visible = False : saldo_reg.Visible = False
        RadioButton1.Visible = False : RadioButton2.Visible = False
    End Sub

    Private Sub impe_TextChanged(sender As Object, e As EventArgs) Handles impe.TextChanged, impt.TextChanged
        If IsNumeric(impe.Text) And IsNumeric(impt.Text) Then impp.Text = Form1.poner_ceros_importes(Math.Round(CDbl(impt.Text) - CDbl(impe.Text), 2))
    End Sub

    Private Sub RadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
        fp2.Text = If(RadioButton2.Checked, RadioButton2.Text, "Contado")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(impe.Text) OrElse CDbl(impe.Text) < CDbl(impt.Text) Then
            MsgBox("El importe entregado no cubre el total", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Hide() : DialogResult = DialogResult.OK
        tpv.cantidad.Text = impe.Text
        tpv.btn_cerrar_Ticket()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Hide() : DialogResult = DialogResult.OK
        tpv.actualizar_saldo_meta()
        tpv.pasar_lineas_temporales_Afinales(True)
        tpv.cerrar_ticket_hu()
        Button1.Visible = True : Button2.Visible = False
        fp2.Visible = False : impfp2.Visible = False : mas.Visible = False : saldo_reg.Visible = False
        RadioButton1.Visible = False : RadioButton2.Visible = False
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Hide() : DialogResult = DialogResult.OK
    End Sub
End Class
