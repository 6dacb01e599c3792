' Copies each edit of cant_ingre straight into tpv.cantpri, and when the lote box becomes checked,
' has Form1 show the batch grid for the code in cod; unchecking does nothing.
Partial Public Class datosarttemp
    Inherits System.Windows.Forms.Form

    Private Sub cant_ingre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cant_ingre.TextChanged
        tpv.cantpri.Text = cant_ingre.Text
    End Sub

    Private Sub lote_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lote.CheckedChanged
        If lote.Checked Then
            Form1.showgrid_lote_temp_art(cod.Text)
        End If
    End Sub

End Class
