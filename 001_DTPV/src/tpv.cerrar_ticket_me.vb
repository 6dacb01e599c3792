' Closes the current sale on the point-of-sale form and prepares the form for the next one. It
' fills in default customer values, asks for a payment method if none is set, and writes one
' ticket row through the MySQL connection owned by Form1. The amounts come from the metalico form.
' The last sale's customer, total, discount and points are copied into the "previous" fields
' before the working fields are cleared. The method then gets an open session and the next ticket
' number from Form1, and finally identifies the vendor, either by a prompt or from the logged-in
' user.
Imports MySql.Data.MySqlClient
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    '----para tarifa puntual
    '----para tarifa puntual

    Sub cerrar_ticket_me()
        Dim comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim hora As String, minutos, segundos, horas As Integer
        Dim minutos_texto As String
        Dim cons_s As String
        Dim imp_fp2, imp_total As String
        ' An empty or "---" customer code is stored as "0" so the cliente column always gets a
        ' value.
        If codcli.Text = "" Or codcli.Text = "---" Then
            codcli.Text = "0"
        End If
        ' The per-language placeholder names become the cash-customer name. Any unrecognised
        ' language value falls back to the Spanish texts.
        Select Case My.Settings.idioma
            Case "1"
                If Ncliente.Text = "" Or Ncliente.Text = "Ninguno" Or Ncliente.Text = "Por defecto" Then
                    Ncliente.Text = "Contado"
                End If
            Case "2"
                If Ncliente.Text = "" Or Ncliente.Text = "Aucun" Or Ncliente.Text = "Par défaut" Then
                    Ncliente.Text = "Cash"
                End If
            Case "3"
                If Ncliente.Text = "" Or Ncliente.Text = "None" Or Ncliente.Text = "Default" Then
                    Ncliente.Text = "Cash"
                End If
            Case Else
                If Ncliente.Text = "" Or Ncliente.Text = "Ninguno" Or Ncliente.Text = "Por defecto" Then
                    Ncliente.Text = "Contado"
                End If
        End Select


        Dim fecha As Date = Now
        ' In .NET custom formats the "/" is replaced by the current culture's date separator, so
        ' the stored text follows the machine's settings.
        Dim fecha_f As String = Format(fecha.Date, "yyyy/MM/dd")


        Dim tabla As String
        ' Setting "1" writes to tickets and "2" writes to tickets_temp.
        Select Case Form1.conn.Text
            Case "1"
                tabla = "tickets"
            Case "2"
                tabla = "tickets_temp"
        End Select

        ' Builds an HH:mm:ss string by zero-padding each part, for example 9h 5m 3s becomes
        ' "09:05:03".
        horas = fecha.Hour
        hora = horas.ToString
        minutos = fecha.Minute
        minutos_texto = minutos.ToString
        segundos = fecha.Second
        Dim segundos_texto = segundos.ToString
        If Len(hora) = 1 Then hora = "0" & hora
        If Len(minutos_texto) = 1 Then minutos_texto = "0" & minutos_texto
        If Len(segundos_texto) = 1 Then segundos_texto = "0" & segundos_texto
        Dim h = hora & ":" & minutos_texto & ":" & segundos_texto
        ' The shared connection is closed and reopened. If Open throws, which includes the case
        ' where dbCon is Nothing, Form1.Conexion is called instead.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try

        ' A blank or single-space payment method or operation type opens the payment dialog
        ' modally before the insert.
        If formapago.Text = "" Or formapago.Text = " " Or tipooperacion.Text = "" Or tipooperacion.Text = " " Then
            esc_f_pago.ShowDialog()
        End If
        ' The text is compared with 0 through VB's implicit conversion. With a second payment
        ' amount, that amount is bound and the total is passed as displayed. Otherwise the second
        ' amount is the literal '0' and the total is rounded to two decimals. importe_devuelto is
        ' '0' in both statements.
        If metalico.impfp2.Text > 0 Then
            cons_s = "INSERT INTO " & tabla & "(nombre_cliente,comedor,mesa,N_ticket,local,tpv,sesion,vendedor,cliente,f_pago,f_pago_2,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_devuelto,importe_total,tipo,saldo_regalo,mr) values( @nombre_cliente,@comedor,@mesa,@n_ticket,@local,@tpv,@sesion,@vendedor,@cliente,@f_pago,@f_pago_2,@fecha,@hora,@imp_fp1,@imp_fp2,'0',@imp_total,@tipo,@saldo_regalo,@mr)"
            imp_fp2 = Math.Round(CDbl(metalico.impfp2.Text), 2)
            imp_total = total.Text
        Else
            cons_s = "INSERT INTO " & tabla & "(nombre_cliente,comedor,mesa,N_ticket,local,tpv,sesion,vendedor,cliente,f_pago,f_pago_2,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_devuelto,importe_total,tipo,saldo_regalo,mr) values( @nombre_cliente,@comedor,@mesa,@n_ticket,@local,@tpv,@sesion,@vendedor,@cliente,@f_pago,@f_pago_2,@fecha,@hora,@imp_fp1,'0','0',@imp_total,@tipo,@saldo_regalo,@mr)"
            imp_fp2 = "0"
            imp_total = Math.Round(CDbl(total.Text), 2)
        End If
        comando = New MySql.Data.MySqlClient.MySqlCommand
        comando.CommandText = cons_s
        comando.CommandType = CommandType.Text
        ' Name and surname are joined with a space and cut to the first 120 characters.
        comando.Parameters.AddWithValue("@nombre_cliente", Mid(Ncliente.Text & " " & APEL_CLI.Text, 1, 120))
        comando.Parameters.AddWithValue("@comedor", comedor.Text)
        comando.Parameters.AddWithValue("@mesa", nmesa.Text)
        comando.Parameters.AddWithValue("@n_ticket", Nticket.Text)
        comando.Parameters.AddWithValue("@local", Nlocal.Text)
        comando.Parameters.AddWithValue("@tpv", Ntpv.Text)
        comando.Parameters.AddWithValue("@sesion", Nsesion.Text)
        comando.Parameters.AddWithValue("@vendedor", codcam.Text)
        comando.Parameters.AddWithValue("@cliente", codcli.Text)
        comando.Parameters.AddWithValue("@f_pago", formapago.Text)
        comando.Parameters.AddWithValue("@f_pago_2", metalico.fp2.Text)
        comando.Parameters.AddWithValue("@fecha", fecha_f)
        comando.Parameters.AddWithValue("@hora", h)
        comando.Parameters.AddWithValue("@imp_fp1", CStr(Math.Round(CDbl(metalico.impfp1.Text), 2)))
        comando.Parameters.AddWithValue("@imp_fp2", imp_fp2)
        comando.Parameters.AddWithValue("@imp_total", imp_total)
        comando.Parameters.AddWithValue("@tipo", tipooperacion.Text)
        comando.Parameters.AddWithValue("@saldo_regalo", metalico.saldo_reg.Text)
        comando.Parameters.AddWithValue("@mr", t_mr.Text)
        comando.Connection = Form1.dbCon
        comando.ExecuteNonQuery()
        ' When ex_Fact returns -1 for this ticket number, the invoice's payment method is updated.
        ' Any exception there is swallowed by the empty Catch.
        If Form1.ex_Fact(Nticket.Text) = -1 Then
            Try
                Form1.Modificar_F_pago_Factura(alta_facturas_A_clientes_tpv.n_fact.Text, formapago.Text)
            Catch
            End Try
        End If
        ' The previous customer name is saved before ncli is reset, so ancli can show it
        ' afterwards.
        Dim ant_cli As String = ncli.Text
        Select Case My.Settings.idioma
            Case "1"
                ncli.Text = "Ninguno"
                Ncliente.Text = "Ninguno"
                la_tarifa_puntual.Text = "Tarifa Puntual"
            Case "2"
                ncli.Text = "Aucun"
                Ncliente.Text = "Aucun"
                la_tarifa_puntual.Text = "Tarifs occasionnel"
            Case "3"
                ncli.Text = "None"
                Ncliente.Text = "None"
                la_tarifa_puntual.Text = "Puntual Price"
            Case Else
                ncli.Text = "Ninguno"
                Ncliente.Text = "Ninguno"
                la_tarifa_puntual.Text = "Tarifa Puntual"
        End Select
        ' The previous balance is the sum of the two balances, for example 5,00 + 2,50 gives 7,5.
        ' CDbl parses using the current culture, which matches the comma-decimal reset values.
        ascli.Text = CDbl(scli.Text) + CDbl(scli_reg.Text)
        scli.Text = "0,00"
        scli_reg.Text = "0,00"
        ' The total, discount and points are copied to their "previous" fields before each is
        ' reset.
        atotal.Text = total.Text
        total.Text = "0,00"
        ancli.Text = ant_cli
        andto.Text = ndto.Text
        nmesa.Text = "0"
        comedor.Text = "0"
        ndto.Text = "0"
        anpto.Text = n_punt.Text
        npto.Text = "0"
        punto_ob.Text = "0"
        n_punt.Text = "0"
        '----para tarifa puntual
        descuento_aplicado = False
        '----para tarifa puntual
        codcli.Text = "0"
        '----para tarifa puntual
        tarifa_puntual = ""
        '----para tarifa puntual
        t_mr.Text = ""

        metalico.impfp1.Text = "0"
        metalico.impfp2.Text = "0"
        d_t.Text = "0"
        metalico.saldo_reg.Text = "0"
        ' vueltas takes the negated impp amount before impp is reset a few lines below.
        vueltas.Text = -metalico.impp.Text
        ' The connection is closed before the session calls. If no session is open, one is opened
        ' and checked again. If it is still not open, Nsesion keeps its old value.
        Form1.dbCon.Close()
        If Form1.tiene_sesion_Abierta(Ntpv.Text) = True Then
            Nsesion.Text = Form1.n_d_sesion
        Else
            Form1.abrir_sesion(Ntpv.Text)
            If Form1.tiene_sesion_Abierta(Ntpv.Text) = True Then
                Nsesion.Text = Form1.n_d_sesion
            End If
        End If
        metalico.impp.Text = "0,00"
        APEL_CLI.Text = ""
        DNI_CLI.Text = ""
        DIRECC_CLI.Text = ""
        Ncliente.Text = ""
        ' The next ticket number is fetched only after the insert, so the new row is already
        ' counted.
        Nticket.Text = Form1.ultticket()
        GroupBox1.Visible = True
        ' Unless ide_cama is "1", the vendor must identify through entrdat with a localized
        ' prompt. Otherwise the logged-in user is taken. All three language branches below assign
        ' the same values.
        If ide_cama.Text <> "1" Then
            Select Case My.Settings.idioma
                Case "1"
                    entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
                Case "2"
                    entrdat.Label1.Text = "Vendor ID - Glisser la carte ou clé de votre numéro"
                Case "3"
                    entrdat.Label1.Text = "Vendor ID - swipe the card or key in your number"
                Case Else
                    entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
            End Select
            entrdat.entdatos(nt, Me, 1)
        Else
            codcam.Text = Form1.ID_Usuario
            Select Case My.Settings.idioma
                Case "1"
                    Nvend.Text = Form1.N_usuario
                    N_usuario = Form1.N_usuario
                Case "2"
                    Nvend.Text = Form1.N_usuario
                    N_usuario = Form1.N_usuario
                Case Else
                    Nvend.Text = Form1.N_usuario
                    N_usuario = Form1.N_usuario
            End Select

            ' When cod_bar_s is "1", the barcode reader opens modally with focus on its input box.
            If cod_bar_s.Text = "1" Then
                LECT_COD_BARRAS.TextBox1.Focus()
                LECT_COD_BARRAS.ShowDialog()
            End If
        End If

    End Sub


End Class
