''' <summary>
''' Closes this form, resets the sale to the default customer, then either asks for vendor
''' identification through the data-entry form or, when ide_cama is "1", assigns a default vendor
''' and may open the barcode reader.
''' </summary>
Public Class comsal

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Hide()
        tpv.cliente_Defecto()
        ' Any ide_cama value other than "1" requires vendor identification.
        If tpv.ide_cama.Text <> "1" Then
            ' The prompt is Spanish for "1", French for "2" and English for "3", with Spanish for
            ' any other value.
            Select Case My.Settings.idioma
                Case "1"
                    entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
                Case "2"
                    entrdat.Label1.Text = "Vendor ID - glisser la carte ou clé de votre numéro"
                Case "3"
                    entrdat.Label1.Text = "Vendor ID - swipe the card or key in your number"
                Case Else
                    entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
            End Select
            entrdat.entdatos(tpv.nt, tpv, 1)
        Else
            ' With no vendor identified, the vendor code is set to "0".
            tpv.codcam.Text = "0"
            Select Case My.Settings.idioma
                Case "1"
                    tpv.Nvend.Text = "Defecto"
                    tpv.N_usuario = "Defecto"
                Case "2"
                    tpv.Nvend.Text = "Par défaut"
                    tpv.N_usuario = "Par défaut"
                Case "3"
                    tpv.Nvend.Text = "Default"
                    tpv.N_usuario = "Default"
                Case Else
                    tpv.Nvend.Text = "Defecto"
                    tpv.N_usuario = "Defecto"
            End Select
            ' The barcode reader opens only when cod_bar_s is "1", and ShowDialog blocks until it
            ' closes.
            If tpv.cod_bar_s.Text = "1" Then
                LECT_COD_BARRAS.TextBox1.Focus()
                LECT_COD_BARRAS.ShowDialog()
            End If


        End If
    End Sub
End Class
