Public Class Control_pago_Cash_Cube
    Dim CAMBIO As Boolean
    ''' <summary>
    ''' Running amount taken from the last PAYSTATUS reply, in hundredths of the displayed unit.
    ''' Timer1_Tick compares each new reply against it, and it goes back to 0 in RESET_DATOS so the
    ''' next payment starts counting from zero.
    ''' </summary>
    Dim IMPORTE As Integer = 0
    ''' <summary>
    ''' Closes the device session without finishing the sale. It sends ENDPAY and then
    ''' RELEASEDEVICE, and only clears and hides the form if both are confirmed. If either step
    ''' fails, Timer1 stays enabled and polling goes on.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim respuesta As String
        respuesta = tpv.Enviar_comando_con_respuesta_cas_cube("ENDPAY")
        ' Mid skips the first character of the reply and compares the next eight. A reply such as
        ' "xENDPAY;1..." passes, and anything else counts as a failed collection.
        If Mid(respuesta, 2, 8) <> "ENDPAY;1" Then
            MsgBox("Error de cobro")
        Else
            ' RELEASEDEVICE is only sent once ENDPAY has been confirmed.
            respuesta = tpv.Enviar_comando_con_respuesta_cas_cube("RELEASEDEVICE")
            If Mid(respuesta, 2, 15) <> "RELEASEDEVICE;1" Then
                MsgBox("Error de cobro")
            Else
                Timer1.Enabled = False
                RESET_DATOS()
                TopMost = False
                Hide()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Called from Timer1_Tick once the device reports action "3". The caller has already stopped
    ''' Timer1, so a failed ENDPAY or RELEASEDEVICE leaves the form shown with no polling.
    ''' </summary>
    Sub PAGO_REALIZADO()
        Dim respuesta As String
        respuesta = tpv.Enviar_comando_con_respuesta_cas_cube("ENDPAY")
        If Mid(respuesta, 2, 8) <> "ENDPAY;1" Then
            MsgBox("Error de cobro")
        Else
            respuesta = tpv.Enviar_comando_con_respuesta_cas_cube("RELEASEDEVICE")
            If Mid(respuesta, 2, 15) <> "RELEASEDEVICE;1" Then
                MsgBox("Error de cobro")
            Else
                ' The inserted amount must be copied to tpv.cantidad before RESET_DATOS, because
                ' RESET_DATOS sets IMP_INGRE back to "0,00".
                tpv.cantidad.Text = IMP_INGRE.Text
                tpv.btn_cerrar_Ticket()
                RESET_DATOS()
                TopMost = False
                Hide()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Polls the device once per tick with PAYSTATUS and pulls out the first five ";"-terminated
    ''' fields. Each field needs its own trailing ";": if one is missing, its variable stays Nothing
    ''' and largo_pantalla keeps the previous field's length.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim respuesta As String
        Dim IMPO As String
        Dim contador, longitud, largo_total, largo_pantalla As Integer
        Dim letra, estado, accion, cantidad_entrante, num_caja_reiclado, reset_TUBO As String


        respuesta = tpv.Enviar_comando_con_respuesta_cas_cube("PAYSTATUS")
        largo_total = Len(respuesta)
        ' Drops the first and last character of the reply. A reply shorter than two characters
        ' gives Mid a negative length, which it rejects with an exception. Example:
        ' "XA;3;0;250;50;Y" (15 chars) becomes "A;3;0;250;50;".
        respuesta = Mid(respuesta, 2, largo_total - 2)
        longitud = Len(respuesta)

        For contador = 1 To longitud

            letra = Mid(respuesta, contador, 1)
            ' The GoTo leaves the loop at the first ";". With "A;3;0;250;50;" that is position 2,
            ' so largo_pantalla is 1 and estado is "A".
            If letra = ";" Then
                largo_pantalla = contador - 1
                estado = Mid(respuesta, 1, largo_pantalla)
                GoTo sigue1
            End If
        Next
sigue1:

        ' Keeps what follows the ";" just found. Continuing the example: Mid(respuesta, 3, 13 - 1
        ' - 1) gives "3;0;250;50;". The later blocks repeat this, giving accion "3", reset_TUBO
        ' "0", cantidad_entrante "250" and num_caja_reiclado "50".
        respuesta = Mid(respuesta, largo_pantalla + 2, longitud - largo_pantalla - 1)
        longitud = Len(respuesta)

        For contador = 1 To longitud

            letra = Mid(respuesta, contador, 1)
            If letra = ";" Then
                largo_pantalla = contador - 1
                accion = Mid(respuesta, 1, largo_pantalla)
                GoTo sigue2
            End If
        Next
sigue2:

        respuesta = Mid(respuesta, largo_pantalla + 2, longitud - largo_pantalla - 1)
        longitud = Len(respuesta)

        For contador = 1 To longitud

            letra = Mid(respuesta, contador, 1)
            If letra = ";" Then
                largo_pantalla = contador - 1
                reset_TUBO = Mid(respuesta, 1, largo_pantalla)
                GoTo sigue3
            End If
        Next
sigue3:

        respuesta = Mid(respuesta, largo_pantalla + 2, longitud - largo_pantalla - 1)
        longitud = Len(respuesta)

        For contador = 1 To longitud

            letra = Mid(respuesta, contador, 1)
            If letra = ";" Then
                largo_pantalla = contador - 1
                cantidad_entrante = Mid(respuesta, 1, largo_pantalla)
                GoTo sigue4
            End If
        Next
sigue4:

        respuesta = Mid(respuesta, largo_pantalla + 2, longitud - largo_pantalla - 1)
        longitud = Len(respuesta)

        For contador = 1 To longitud

            letra = Mid(respuesta, contador, 1)
            If letra = ";" Then
                largo_pantalla = contador - 1
                num_caja_reiclado = Mid(respuesta, 1, largo_pantalla)
                GoTo sigue5
            End If
        Next
sigue5:

        ' The string amount is compared numerically with IMPORTE. The screen is updated, and one
        ' unit is added to a denomination counter, only when the amount has changed since the
        ' previous tick.
        If cantidad_entrante <> IMPORTE Then
            IMPORTE = cantidad_entrante
            ' The amount is shown divided by 100. Example: "250" becomes 2.5 before formatting.
            IMP_INGRE.Text = Form1.poner_ceros_importes(cantidad_entrante / 100)
            ' Codes are in hundredths of each counter's unit. For instance, "50" raises M_6, whose
            ' TextChanged multiplies by 0,5, and "500" raises B_1, which multiplies by 5. An
            ' unlisted code changes the amount but no counter.
            Select Case num_caja_reiclado

                Case "1"
                    ' Writing the incremented count back to Text fires m_1_TextChanged, which
                    ' recomputes that line's amount.
                    m_1.Text = Int(m_1.Text) + 1

                Case "2"
                    M_2.Text = Int(M_2.Text) + 1

                Case "5"
                    M_3.Text = Int(M_3.Text) + 1

                Case "10"
                    M_4.Text = Int(M_4.Text) + 1

                Case "20"
                    M_5.Text = Int(M_5.Text) + 1

                Case "50"
                    M_6.Text = Int(M_6.Text) + 1

                Case "100"
                    M_7.Text = Int(M_7.Text) + 1

                Case "200"
                    M_8.Text = Int(M_8.Text) + 1

                Case "500"
                    B_1.Text = Int(B_1.Text) + 1

                Case "1000"
                    B_2.Text = Int(B_2.Text) + 1

                Case "2000"
                    B_3.Text = Int(B_3.Text) + 1

                Case "5000"
                    B_4.Text = Int(B_4.Text) + 1

                Case "10000"
                    B_5.Text = Int(B_5.Text) + 1

                Case "20000"
                    B_6.Text = Int(B_6.Text) + 1

                Case "50000"
                    B_7.Text = Int(B_7.Text) + 1
            End Select
        End If
        ' Timer1 is stopped before PAGO_REALIZADO so that no further tick polls the device while
        ' the sale is being closed. Any other action value leaves polling running.
        If accion = "3" Then
            Timer1.Enabled = False
            PAGO_REALIZADO()
        Else


        End If

    End Sub
    ''' <summary>
    ''' Each Text assignment fires the matching TextChanged handler, so the per-denomination amounts
    ''' recompute from zero. Setting IMP_INGRE also recomputes IMP_PEN, which is then overwritten
    ''' with "0,00".
    ''' </summary>
    Public Sub RESET_DATOS()
        m_1.Text = "0"
        M_2.Text = "0"
        M_3.Text = "0"
        M_4.Text = "0"
        M_5.Text = "0"
        M_6.Text = "0"
        M_7.Text = "0"
        M_8.Text = "0"
        B_1.Text = "0"
        B_2.Text = "0"
        B_3.Text = "0"
        B_4.Text = "0"
        B_5.Text = "0"
        B_6.Text = "0"
        B_7.Text = "0"
        IMP_INGRE.Text = "0,00"
        IMP_PEN.Text = "0,00"
        IMPORTE = 0
    End Sub
    
    Private Sub m_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_1.TextChanged
        ' The count text is multiplied by a string factor, which VB converts to a number using the
        ' current culture. That conversion only reads "0,01" as one hundredth when the decimal
        ' separator is a comma. Example: 3 coins give 0.03.
        iM_M_1.Text = Form1.poner_ceros_importes(m_1.Text * "0,01")
    End Sub

    Private Sub M_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_2.TextChanged
        iM_M_2.Text = Form1.poner_ceros_importes(M_2.Text * "0,02")
    End Sub

    Private Sub M_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_3.TextChanged
        iM_M_3.Text = Form1.poner_ceros_importes(M_3.Text * "0,05")
    End Sub

    Private Sub M_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_4.TextChanged
        iM_M_4.Text = Form1.poner_ceros_importes(M_4.Text * "0,1")
    End Sub

    Private Sub M_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_5.TextChanged
        iM_M_5.Text = Form1.poner_ceros_importes(M_5.Text * "0,2")
    End Sub

    Private Sub M_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_6.TextChanged
        iM_M_6.Text = Form1.poner_ceros_importes(M_6.Text * "0,5")
    End Sub

    Private Sub M_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_7.TextChanged
        iM_M_7.Text = Form1.poner_ceros_importes(M_7.Text * "1")
    End Sub
    Private Sub M_8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_8.TextChanged
        iM_M_8.Text = Form1.poner_ceros_importes(M_8.Text * "2")
    End Sub
    Private Sub B_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_1.TextChanged
        iM_B_1.Text = Form1.poner_ceros_importes(B_1.Text * "5")
    End Sub

    Private Sub B_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_2.TextChanged
        iM_B_2.Text = Form1.poner_ceros_importes(B_2.Text * "10")
    End Sub

    Private Sub B_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_3.TextChanged
        iM_B_3.Text = Form1.poner_ceros_importes(B_3.Text * "20")
    End Sub

    Private Sub B_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_4.TextChanged
        iM_B_4.Text = Form1.poner_ceros_importes(B_4.Text * "50")
    End Sub

    Private Sub B_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_5.TextChanged
        iM_B_5.Text = Form1.poner_ceros_importes(B_5.Text * "100")
    End Sub

    Private Sub B_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_6.TextChanged
        iM_B_6.Text = Form1.poner_ceros_importes(B_6.Text * "200")
    End Sub

    Private Sub B_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_7.TextChanged
        iM_B_7.Text = Form1.poner_ceros_importes(B_7.Text * "500")
    End Sub

    Private Sub IMP_INGRE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMP_INGRE.TextChanged
        ' Pending amount is the total minus what has been inserted, both converted from text.
        ' Example: a total of 10,00 with 2,50 inserted leaves 7,5 to format.
        IMP_PEN.Text = Form1.poner_ceros_importes(imp_total.Text - IMP_INGRE.Text)
    End Sub

End Class
