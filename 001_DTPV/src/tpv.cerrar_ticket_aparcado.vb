' Closes a parked ticket on the sales form: it fills in default customer values, writes one row to
' a ticket table chosen by Form1.conn and one summary row to Tickets_apar, then resets the form
' for the next sale. Both inserts use the shared Form1.dbCon connection, which is closed and
' reopened before each write, with Form1.Conexion called if opening throws. The payment amounts
' come from the metalico form, and the amount in impp is added to the second payment field when
' that field is positive, otherwise to the first. After the writes, it copies the current totals
' into the a-prefixed fields, checks or opens the session, takes the next ticket number from
' Form1.ultticket and identifies the seller through entrdat or from the logged-in user.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    Sub cerrar_ticket_apar()

        Dim cmd_s_t As New MySqlCommand
        Dim fechacobro, hora As String
        Dim actualizar, actualizar_c_res As String
        Dim tabla_aparcados, tabla_tickets As String
        Dim imp_fp1, imp_fp2 As String

        ' An empty or "---" customer code becomes "0", so @cliente in both inserts and the reset
        ' at the end always deal with a code value.
        If codcli.Text = "" Or codcli.Text = "---" Then
            codcli.Text = "0"
        End If

        ' Blank or placeholder customer names for the current language are replaced with that
        ' language's cash-sale name before they are stored. After the inserts the placeholder is
        ' written back, and then Ncliente is emptied, so the next call maps it again.
        Select Case My.Settings.idioma

            Case "1" 'Español
                '*****************************
                If Ncliente.Text = "" Or Ncliente.Text = "Ninguno" Or Ncliente.Text = "Por defecto" Then
                    Ncliente.Text = "Contado"
                End If

            Case "2" 'Frances

                If Ncliente.Text = "" Or Ncliente.Text = "Aucun" Or Ncliente.Text = "Par défaut" Then
                    Ncliente.Text = "Cash"
                End If

            Case "3" 'Ingles

                If Ncliente.Text = "" Or Ncliente.Text = "None" Or Ncliente.Text = "Default" Then
                    Ncliente.Text = "Cash"
                End If

            Case Else 'Español

                If Ncliente.Text = "" Or Ncliente.Text = "Ninguno" Or Ncliente.Text = "Por defecto" Then
                    Ncliente.Text = "Contado"
                End If
        End Select

        'Construyo variables para formar el campo tiempo de la tabla tickets
        fechacobro = Format(Now.Date, "yyyy/MM/dd")
        tabla_aparcados = "Tickets_apar"

        ' Only the values "1" and "2" choose a target table; any other value leaves tabla_tickets
        ' unset.
        Select Case Form1.conn.Text

            Case "1" '-serv- 

                tabla_tickets = "tickets"

            Case "2" '-local-

                tabla_tickets = "tickets_temp"

        End Select

        '*****************************
        Dim ahora As DateTime = Now
        ' Each time part is padded to two digits. For example, 9:05:07 gives Hour "9", which
        ' becomes "09", and tiempo becomes "09:05:07".
        hora = ahora.Hour.ToString
        Dim minutos As String = ahora.Minute.ToString
        Dim segundos As String = ahora.Second.ToString

        If Len(hora) = 1 Then
            hora = "0" & hora
        End If

        If Len(minutos) = 1 Then
            minutos = "0" & minutos
        End If

        If Len(segundos) = 1 Then
            segundos = "0" & segundos
        End If

        Dim tiempo As String = hora & ":" & minutos & ":" & segundos

        '*****************************************************************
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        ' If Open throws, Form1.Conexion is called instead, and the insert below then runs on
        ' whatever Form1.dbCon holds.
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try

        ' impfp2.Text is compared with 0 through a late-bound conversion. Example: impfp1 "10",
        ' impfp2 "5", impp "2" gives fp1 "10" and fp2 "7". In the else branch, impfp1 "10" and
        ' impp "2" give fp1 "12", and fp2 is written as the literal '0'. importe_devuelto is the
        ' literal '0' in both statements.
        If metalico.impfp2.Text > 0 Then

            actualizar = "INSERT INTO " & tabla_tickets & "(nombre_cliente,comedor,mesa,N_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_devuelto,importe_total,tipo) values(@nombre_cliente,@comedor,@mesa,@N_ticket,@local,@tpv,@sesion,@vendedor,@cliente,@f_pago,@fecha,@hora,@fp1,@fp2,'0',@importe_total,@tipo)"
            imp_fp1 = metalico.impfp1.Text
            imp_fp2 = CStr(CDbl(metalico.impfp2.Text) + CDbl(metalico.impp.Text))

        Else

            actualizar = "INSERT INTO " & tabla_tickets & "(nombre_cliente,comedor,mesa,N_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_devuelto,importe_total,tipo) values(@nombre_cliente,@comedor,@mesa,@N_ticket,@local,@tpv,@sesion,@vendedor,@cliente,@f_pago,@fecha,@hora,@fp1,'0','0',@importe_total,@tipo)"
            imp_fp1 = CStr(CDbl(metalico.impfp1.Text) + CDbl(metalico.impp.Text))
            imp_fp2 = "0"

        End If

        Dim cmd As New MySqlCommand
        cmd.CommandText = actualizar
        cmd.CommandType = CommandType.Text
        cmd.Connection = Form1.dbCon
        ' Mid keeps only the first 120 characters of name plus surname. Ncliente has already been
        ' normalised by the language switch above.
        cmd.Parameters.AddWithValue("@nombre_cliente", Mid(Ncliente.Text & " " & APEL_CLI.Text, 1, 120))
        cmd.Parameters.AddWithValue("@comedor", comedor.Text)
        cmd.Parameters.AddWithValue("@mesa", nmesa.Text)
        cmd.Parameters.AddWithValue("@N_ticket", Nticket.Text)
        cmd.Parameters.AddWithValue("@local", Nlocal.Text)
        cmd.Parameters.AddWithValue("@tpv", Ntpv.Text)
        cmd.Parameters.AddWithValue("@sesion", Nsesion.Text)
        cmd.Parameters.AddWithValue("@vendedor", codcam.Text)
        cmd.Parameters.AddWithValue("@cliente", codcli.Text)
        cmd.Parameters.AddWithValue("@f_pago", formapago.Text)
        cmd.Parameters.AddWithValue("@fecha", fechacobro)
        cmd.Parameters.AddWithValue("@hora", tiempo)
        cmd.Parameters.AddWithValue("@fp1", imp_fp1)
        ' @fp2 is added only when the SQL text contains it. In the else branch imp_fp2 is "0" and
        ' the statement has no @fp2, so the parameter is skipped.
        If imp_fp2 <> "0" Or actualizar.Contains("@fp2") Then
            cmd.Parameters.AddWithValue("@fp2", imp_fp2)
        End If
        cmd.Parameters.AddWithValue("@importe_total", total.Text)
        cmd.Parameters.AddWithValue("@tipo", tipooperacion.Text)
        cmd.ExecuteNonQuery()

        Form1.dbCon.Close()

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        ' The connection is reopened for the second insert, with the same Conexion fallback as the
        ' first.
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try

        'actualizo ticket resumen
        actualizar_c_res = "INSERT INTO " & tabla_aparcados & "(cliente,n_cliente,comedor,mesa,ticket,tpv,sesion,vendedor,hora,importe) values(@cliente,@n_cliente,@comedor,@mesa,@ticket,@tpv,@sesion,@vendedor,@hora,@importe)"

        ' The summary row stores Nvend in vendedor, while the ticket row used codcam. It also
        ' stores Ncliente without the surname, and total.Text as the amount.
        Dim cmd_c_res As New MySqlCommand
        cmd_c_res.CommandText = actualizar_c_res
        cmd_c_res.CommandType = CommandType.Text
        cmd_c_res.Connection = Form1.dbCon
        cmd_c_res.Parameters.AddWithValue("@cliente", codcli.Text)
        cmd_c_res.Parameters.AddWithValue("@n_cliente", Ncliente.Text)
        cmd_c_res.Parameters.AddWithValue("@comedor", comedor.Text)
        cmd_c_res.Parameters.AddWithValue("@mesa", nmesa.Text)
        cmd_c_res.Parameters.AddWithValue("@ticket", Nticket.Text)
        cmd_c_res.Parameters.AddWithValue("@tpv", Ntpv.Text)
        cmd_c_res.Parameters.AddWithValue("@sesion", Nsesion.Text)
        cmd_c_res.Parameters.AddWithValue("@vendedor", Nvend.Text)
        cmd_c_res.Parameters.AddWithValue("@hora", tiempo)
        cmd_c_res.Parameters.AddWithValue("@importe", total.Text)
        cmd_c_res.ExecuteNonQuery()
        Form1.dbCon.Close()

        ' The a-prefixed fields receive the current values before the current ones are reset.
        ' ascli is the sum of scli and scli_reg, so "3,50" and "1,00" add to 4.5 under a
        ' comma-decimal culture, since CDbl uses the current culture.
        ascli.Text = CStr(CDbl(scli.Text) + CDbl(scli_reg.Text))
        scli.Text = "0,00"
        scli_reg.Text = "0,00"
        atotal.Text = total.Text
        total.Text = "0,00"
        ancli.Text = ncli.Text

        ' The per-language "none" placeholders are restored in both name fields, along with the
        ' label text for the occasional price.
        Select Case My.Settings.idioma

            Case "1" 'Español
                '*****************************
                ncli.Text = "Ninguno"
                Ncliente.Text = "Ninguno"
                la_tarifa_puntual.Text = "Tarifa Puntual"

            Case "2" 'Frances

                ncli.Text = "Aucun"
                Ncliente.Text = "Aucun"
                la_tarifa_puntual.Text = "Tarifs occasionnel"

            Case "3" 'Ingles

                ncli.Text = "None"
                Ncliente.Text = "None"
                la_tarifa_puntual.Text = "Puntual Price"

            Case Else 'Español

                ncli.Text = "Ninguno"
                Ncliente.Text = "Ninguno"
                la_tarifa_puntual.Text = "Tarifa Puntual"

        End Select

        ' The metalico amounts are zeroed so the next close does not add to leftover values in the
        ' fp1 and fp2 sums.
        andto.Text = ndto.Text
        ndto.Text = "0"
        codcli.Text = "0"
        metalico.impfp1.Text = "0"
        metalico.impfp2.Text = "0"
        metalico.impe.Text = "0"
        metalico.saldo_reg.Text = "0"

        ' If Ntpv has no open session, abrir_sesion is called and the check is repeated. If there
        ' is still no open session, Nsesion keeps its previous value.
        If Form1.tiene_sesion_Abierta(Ntpv.Text) = True Then
            Nsesion.Text = Form1.n_d_sesion
        Else
            Form1.abrir_sesion(Ntpv.Text)

            If Form1.tiene_sesion_Abierta(Ntpv.Text) = True Then
                Nsesion.Text = Form1.n_d_sesion
            End If
        End If

        descuento_aplicado = False
        vueltas.Text = "0"

        APEL_CLI.Text = "" ' limpio apellido cliente
        d_t.Text = "0" 'limpio descuento en total venta
        DNI_CLI.Text = "" ' limpio dni cliente
        DIRECC_CLI.Text = "" ' limpio direccion cliente
        ' Ncliente ends up empty here, overriding the placeholder set above. An empty name is one
        ' of the cases the next call turns into the cash-sale name.
        Ncliente.Text = ""

        ' The ticket number for the next sale comes from Form1.ultticket. Nticket is used for both
        ' N_ticket and ticket in the inserts.
        Nticket.Text = Form1.ultticket()
        GroupBox1.Visible = True ' hago visible el panel que contiene los datos del cliente

        tarifa_puntual = ""

        'Miro si tengo ide de camarero
        If ide_cama.Text <> "1" Then

            '*****************************
            Select Case My.Settings.idioma

                Case "1" 'Español
                    '*****************************
                    entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"


                Case "2" 'Frances
                    entrdat.Label1.Text = "Vendor ID - glisser la carte ou clé de votre numéro"

                Case "3" 'Ingles
                    entrdat.Label1.Text = "Vendor ID - swipe the card or key in your number"


                Case Else 'Español
                    entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"


            End Select
            ' When ide_cama is not "1", the seller is asked for through entrdat, with the label
            ' text chosen by language. This form is passed in so the entry can return its data.
            entrdat.entdatos(nt, Me, 1) 'abro entrada de datos

        Else

            'si ide_cama.Text = 1
            codcam.Text = Form1.ID_Usuario ' pongo el id del vendedor en la columna vendedor

            '*****************************
            Select Case My.Settings.idioma

                Case "1" 'Español
                    '*****************************
                    Nvend.Text = Form1.N_usuario ' nombre del vendedor
                    N_usuario = Form1.N_usuario ' nombre del vendedor

                Case "2" 'Frances
                    Nvend.Text = Form1.N_usuario ' nombre del vendedor
                    N_usuario = Form1.N_usuario ' nombre del vendedor

                Case "3" 'Ingles
                    Nvend.Text = Form1.N_usuario ' nombre del vendedor
                    N_usuario = Form1.N_usuario ' nombre del vendedor

                    '*****************************
                Case Else

                    Nvend.Text = Form1.N_usuario ' nombre del vendedor
                    N_usuario = Form1.N_usuario ' nombre del vendedor

            End Select
            ' When cod_bar_s is "1", the barcode reader's text box gets focus and the dialog is
            ' shown modally, so this method returns only after that dialog closes. All four
            ' language cases above set the same seller name values.
            If cod_bar_s.Text = "1" Then

                LECT_COD_BARRAS.TextBox1.Focus()
                LECT_COD_BARRAS.ShowDialog()

            End If

        End If

    End Sub

End Class
