''' <summary>
''' Cobro de un ticket: impt es el total, impe lo entregado e impp lo que queda por pagar (negativo:
''' el cambio). Button1 cobra en metalico; Button2 cobra con el saldo del cliente y el resto con la
''' segunda forma de pago (fp2).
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
