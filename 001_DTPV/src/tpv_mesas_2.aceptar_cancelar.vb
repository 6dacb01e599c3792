' Accept copies the chosen dining room and table into the tpv and Carta_Virtual forms after saving
' a changed guest count; cancel skips that; both clear the selection and hide the form.
Partial Public Class tpv_mesas_2
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If N_comensales.Text <> com_def.Text Then
            ' The count is saved only when it is non-empty and a table is chosen, with "-" meaning
            ' no table.
            If N_comensales.Text <> "" And mesa.Text <> "-" Then
                Form1.guardarcomensales_temp(mesa.Text, N_comensales.Text)
            End If
        End If

        tpv.comedor.Text = comedor.Text
        tpv.nmesa.Text = mesa.Text

        Carta_Virtual.comedor.Text = comedor.Text
        Carta_Virtual.nmesa.Text = mesa.Text


        reset_mesas()
        comedor.Text = "-"
        mesa.Text = "-"
        N_comensales.Text = "0"
        com_def.Text = "0"
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        reset_mesas()
        comedor.Text = "-"
        mesa.Text = "-"
        N_comensales.Text = "0"
        com_def.Text = "0"
        Me.Hide()

    End Sub
End Class
