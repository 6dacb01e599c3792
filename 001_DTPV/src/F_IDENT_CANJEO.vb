''' <summary>
''' Button1 looks the client up by the typed card number and Button2 by a fingerprint read through
''' NSDK, and both hand the result to elegir. A found row fills canjeO_puntos, putting the id in
''' both ids and socio and the points in both puntos and pd, then clears this screen and hides it.
''' Nothing leaves the screen open with "Cliente no encontrado". Button4 only hides the screen, and
''' Button3 is hidden on every load.
''' </summary>
Public Class F_IDENT_CANJEO
    ' Identifies the redeeming client by card or fingerprint and passes their points to canjeO_puntos.
    Private Sub elegir(ByVal r As DataRow)
        If r Is Nothing Then
            resultado.Text = "Cliente no encontrado"
            Exit Sub
        End If
        With canjeO_puntos
            .ids.Text = r("id").ToString
            .nombre.Text = r("nombre").ToString
            .apellidos.Text = r("apellidos").ToString
            .socio.Text = r("id").ToString
            .tarjeta.Text = r("N_Tarjeta").ToString
            .puntos.Text = r("puntos").ToString
            .pd.Text = r("puntos").ToString
        End With
        resultado.Text = ""
        tarjeta.Text = ""
        Me.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        elegir(f_ident.identificar_tarjeta(tarjeta.Text))
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        elegir(f_ident.identificar_huella(NSDK.NDSK_GetHuella()))
    End Sub

    Private Sub F_IDENT_CANJEO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Button3.Visible = False
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
