Public Class versaldo

    ''' <summary>
    ''' Only hides the form, which stays loaded for reuse.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Me.Hide()
    End Sub

    ''' <summary>
    ''' Fingerprint lookup. The form hides first, and the payment method and operation type are set
    ''' before ident_huella runs, so it runs with the operation marked "Comprobacion". The check ends
    ''' when the lookup returns, whether it found the client or not.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()

        tpv.formapago.Text = "---"
        tpv.tipooperacion.Text = "Comprobacion"
        tpv.ident_huella()
        tpv.tipooperacion.Text = "Venta" : tpv.formapago.Text = ""

    End Sub

    ''' <summary>
    ''' Card lookup, with the same setup and end as the fingerprint button.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()

        tpv.formapago.Text = "---"
        tpv.tipooperacion.Text = "Comprobacion"
        tpv.ident_tarj()
        tpv.tipooperacion.Text = "Venta" : tpv.formapago.Text = ""
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
