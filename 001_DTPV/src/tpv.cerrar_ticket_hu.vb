' Closes the current sale on the point-of-sale form and records cash-drawer openings, each by
' inserting one row into MySQL through the shared connection Form1.dbCon. cerrar_ticket_hu fills
' in defaults for the customer code and name, then writes the ticket row with payment amounts read
' from the metalico form. It then copies the current totals into the "previous sale" fields,
' resets the form, makes sure a session is open and fetches the next ticket number.
' guardar_apertura_de_cajon logs a drawer opening for the current vendor. Both end by identifying
' the next vendor, either through entrdat or from the logged-in user held in Form1.
Imports MySql.Data.MySqlClient
Imports System.Xml.XPath
Imports System.Runtime.InteropServices
Imports System
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Math
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of steps matters here: the INSERT reads total, codcli, nmesa and the metalico
    ''' amounts before the reset further down clears them, and Nticket is replaced only after the
    ''' insert and the invoice lookup have used it.
    ''' </summary>
    Public Sub cerrar_ticket_hu()
        Dim dbComand As New MySqlCommand
        Dim dia As String
        Dim hora As String
        Dim minutos As String
        Dim segundos As String
        Dim tabla As String

        ' An empty or "---" customer code is stored as "0", the same value the reset below puts
        ' back.
        If IIf(codcli.Text = "" Or codcli.Text = "---", True, False) Then
            codcli.Text = "0"
        End If
        ' For the active language, an empty customer name or one of its listed placeholder names
        ' is replaced by that language's cash-customer name before saving. Language codes other
        ' than 1–3 use the Spanish texts.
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


        ' One captured instant feeds both the date and the time columns, so they always agree. The
        ' date is formatted as yyyy/MM/dd.
        Dim ahora As DateTime = Now
        dia = Format(ahora.Date, "yyyy/MM/dd")
        ' Form1.conn chooses the target table: "1" writes to tickets and "2" writes to
        ' tickets_temp.
        Select Case Form1.conn.Text
            Case "1"
                tabla = "tickets"
            Case "2"
                tabla = "tickets_temp"
        End Select

        ' Hour, minute and second become strings and are left-padded to two digits. For example,
        ' 9:05:07 (stored as 9, 5, 7) becomes "09:05:07".
        hora = ahora.Hour
        minutos = ahora.Minute
        segundos = ahora.Second
        If Len(hora) = 1 Then
            hora = "0" + hora
        End If
        If Len(minutos) = 1 Then

            minutos = "0" + minutos
        End If
        If Len(segundos) = 1 Then

            segundos = "0" + segundos
        End If
        Dim hora1 As String = hora + ":" + minutos + ":" + segundos 'hora del apunte

        ' The connection is closed and reopened so the insert starts on a freshly opened
        ' connection. If Open throws, Form1.Conexion is called instead.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch ex As Exception
            Form1.Conexion()
        End Try

        'cuando anyada formas de pago
        If formapago.Text = "" Then
            ' If no payment method has been chosen yet, the esc_f_pago dialog is shown modally so
            ' the insert can read formapago.
            esc_f_pago.ShowDialog()
        End If
        Dim CONSULTA As String
        Dim importe_fp2 As String

        'REGISTRAR VENTA 
        CONSULTA = "INSERT INTO " & tabla & "(nombre_cliente,comedor,mesa,N_ticket,local,tpv,sesion,vendedor,cliente,f_pago,f_pago_2,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_devuelto,importe_total,tipo,saldo_regalo,mr) " & _
"values(@nombre_cliente,@comedor,@mesa,@n_ticket,@local,@tpv,@sesion,@vendedor,@cliente,@f_pago,@f_pago_2,@fecha,@hora,@importe_fp1,@importe_fp2,@importe_devuelto,@importe_total,@tipo,@saldo_regalo,@mr)"
        ' When a second payment exists, its stored amount is impfp2 plus impp, rounded to two
        ' decimals. For example, 10.5 and 2.25 give 12.75. Otherwise "0" is stored.
        If metalico.impfp2.Text > 0 Then
            importe_fp2 = CStr(Math.Round(CDbl(metalico.impfp2.Text) + CDbl(metalico.impp.Text), 2))
        Else
            importe_fp2 = "0"
        End If


        dbComand = New MySqlCommand
        dbComand.CommandText = CONSULTA
        dbComand.CommandType = System.Data.CommandType.Text
        dbComand.Connection = Form1.dbCon
        ' First name and surname are joined with a space, and Mid keeps at most 120 characters.
        dbComand.Parameters.AddWithValue("@nombre_cliente", Mid((Ncliente.Text + " " + APEL_CLI.Text), 1, 120))
        dbComand.Parameters.AddWithValue("@comedor", comedor.Text)
        dbComand.Parameters.AddWithValue("@mesa", nmesa.Text)
        dbComand.Parameters.AddWithValue("@n_ticket", Nticket.Text)
        dbComand.Parameters.AddWithValue("@local", Nlocal.Text)
        dbComand.Parameters.AddWithValue("@tpv", Ntpv.Text)
        dbComand.Parameters.AddWithValue("@sesion", Nsesion.Text)
        dbComand.Parameters.AddWithValue("@vendedor", codcam.Text)
        dbComand.Parameters.AddWithValue("@cliente", codcli.Text)
        dbComand.Parameters.AddWithValue("@f_pago", formapago.Text)
        dbComand.Parameters.AddWithValue("@f_pago_2", metalico.fp2.Text)
        dbComand.Parameters.AddWithValue("@fecha", dia)
        dbComand.Parameters.AddWithValue("@hora", hora1)
        ' The first-payment amount and the total are parsed with CDbl and rounded to two decimals.
        ' The returned change is always stored as "0".
        dbComand.Parameters.AddWithValue("@importe_fp1", CStr(Math.Round(CDbl(metalico.impfp1.Text), 2)))
        dbComand.Parameters.AddWithValue("@importe_fp2", importe_fp2)
        dbComand.Parameters.AddWithValue("@importe_devuelto", "0")
        dbComand.Parameters.AddWithValue("@importe_total", CStr(Math.Round(CDbl(total.Text), 2)))
        dbComand.Parameters.AddWithValue("@tipo", tipooperacion.Text)
        dbComand.Parameters.AddWithValue("@saldo_regalo", CStr(saldo_regalo_venta))
        dbComand.Parameters.AddWithValue("@mr", t_mr.Text)
        dbComand.ExecuteNonQuery()
        ' When Form1.ex_Fact returns -1 for this ticket number, the payment method of the invoice
        ' shown in alta_facturas_A_clientes_tpv is updated. Any error there is swallowed, so the
        ' sale stays recorded.
        If Form1.ex_Fact(Nticket.Text) = -1 Then
            Try
                Form1.Modificar_F_pago_Factura(alta_facturas_A_clientes_tpv.n_fact.Text, formapago.Text)
            Catch

            End Try
        End If


        ' For the previous-sale display, the customer balance and gift balance are summed into
        ' ascli. The current balance and total fields are then reset to "0,00".
        ascli.Text = CDbl(scli.Text) + CDbl(scli_reg.Text)
        scli.Text = "0,00"
        scli_reg.Text = "0,00"
        atotal.Text = total.Text
        total.Text = "0,00"
        ancli.Text = ncli.Text

        ' Customer labels go back to the language's "none" text, and the one-off tariff label is
        ' restored.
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
        ' Discount and points are first copied into andto and anpto. Then discount, table, dining
        ' room, points, customer code and the metalico amounts are zeroed so the next ticket
        ' starts empty.
        descuento_aplicado = False
        andto.Text = ndto.Text
        nmesa.Text = "0"
        comedor.Text = "0"
        ndto.Text = "0"
        anpto.Text = n_punt.Text
        npto.Text = "0"
        punto_ob.Text = "0"
        n_punt.Text = "0"
        t_mr.Text = ""
        codcli.Text = "0"
        metalico.impfp1.Text = "0"
        metalico.impfp2.Text = "0"
        metalico.impe.Text = "0"
        metalico.saldo_reg.Text = "0"
        tarifa_puntual = ""
        t_mr.Text = ""
        ' The connection is closed after the insert. The session check and the ticket number
        ' lookup below go through Form1's own methods.
        Form1.dbCon.Close()

        d_t.Text = "0"



        'Comprueba que exista una sesion abierta

        If Form1.tiene_sesion_Abierta(Ntpv.Text) = True Then
            Nsesion.Text = Form1.n_d_sesion
        Else
            'si coge la sesion, se le pide abrir un cajon
            Form1.abrir_sesion(Ntpv.Text)
            'revisamos si puede entrar
            If Form1.tiene_sesion_Abierta(Ntpv.Text) = True Then
                Nsesion.Text = Form1.n_d_sesion
            End If
        End If


        vueltas.Text = "0"

        APEL_CLI.Text = ""
        DNI_CLI.Text = ""
        DIRECC_CLI.Text = ""
        Ncliente.Text = ""
        ' The next ticket number is read from Form1.ultticket only after the previous ticket has
        ' been saved.
        Nticket.Text = Form1.ultticket()

        GroupBox1.Visible = True
        ' When usar_display is "1", the just-closed total (atotal) is sent to the customer display
        ' under a 20-character header in the active language.
        Select Case My.Settings.idioma

            Case "1"
                If My.Settings.usar_display = "1" Then
                    Form1.escribir_lineas_total("   IMPORTE  TOTAL   ", atotal.Text)
                End If

            Case "2"
                If My.Settings.usar_display = "1" Then
                    Form1.escribir_lineas_total("    MONTANT TOTAL   ", atotal.Text)
                End If

            Case "3"
                If My.Settings.usar_display = "1" Then
                    Form1.escribir_lineas_total("        TOTAL       ", atotal.Text)
                End If

            Case Else
                If My.Settings.usar_display = "1" Then
                    Form1.escribir_lineas_total("   IMPORTE  TOTAL   ", atotal.Text)
                End If

        End Select


        ' Unless ide_cama is "1", the vendor must identify through entrdat with a prompt in the
        ' active language. Otherwise, the logged-in user from Form1 becomes the vendor, and when
        ' cod_bar_s is "1" the barcode reader dialog opens with focus on its text box.
        If ide_cama.Text <> "1" Then

            'pedir numero de vendedor.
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
            entrdat.entdatos(nt, Me, 1)
        Else

            codcam.Text = Form1.ID_Usuario
            ' Every language branch assigns the same values.
            Select Case My.Settings.idioma

                Case "1"
                    Nvend.Text = Form1.N_usuario
                    N_usuario = Form1.N_usuario
                Case "2"
                    Nvend.Text = Form1.N_usuario
                    N_usuario = Form1.N_usuario
                Case "3"
                    Nvend.Text = Form1.N_usuario
                    N_usuario = Form1.N_usuario
                Case Else
                    Nvend.Text = Form1.N_usuario
                    N_usuario = Form1.N_usuario
            End Select
            If cod_bar_s.Text = "1" Then
                Form1.LECT_COD_BARRAS.TextBox1.Focus()
                Form1.LECT_COD_BARRAS.ShowDialog()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Logs one drawer opening for this terminal and vendor with the current date and time, then
    ''' prompts for or sets the next vendor the same way cerrar_ticket_hu does.
    ''' </summary>
    Public Sub guardar_apertura_de_cajon()
        Dim dbComand As New MySqlCommand
        Dim ahora As DateTime = Now
        Dim dia As String = Format(ahora.Date, "yyyy/MM/dd")

        ' The time is padded to hh:mm:ss exactly as in cerrar_ticket_hu.
        Dim hora As String = ahora.Hour
        Dim minutos As String = ahora.Minute
        Dim segundos As String = ahora.Second

        If Len(hora) = 1 Then
            hora = "0" + hora
        End If
        If Len(minutos) = 1 Then

            minutos = "0" + minutos
        End If
        If Len(segundos) = 1 Then

            segundos = "0" + segundos
        End If
        Dim hora1 As String = hora + ":" + minutos + ":" + segundos 'hora del apunte

        ' The connection is closed and reopened as before, falling back to Form1.Conexion if Open
        ' throws.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch ex As Exception
            Form1.Conexion()
        End Try

        Dim CONSULTA As String

        CONSULTA = "INSERT INTO apertura_de_cajon (local,tpv,id_vendedor,vendedor,fecha,hora) values(@local,@tpv,@id_vendedor,@vendedor,@fecha,@hora)"


        dbComand = New MySqlCommand
        dbComand.CommandText = CONSULTA
        dbComand.CommandType = System.Data.CommandType.Text
        dbComand.Connection = Form1.dbCon
        ' The vendor is stored both as a code (codcam) and a name (Nvend), taken before the vendor
        ' identification below can change them.
        dbComand.Parameters.AddWithValue("@local", Nlocal.Text)
        dbComand.Parameters.AddWithValue("@tpv", Ntpv.Text)
        dbComand.Parameters.AddWithValue("@id_vendedor", codcam.Text)
        dbComand.Parameters.AddWithValue("@vendedor", Nvend.Text)
        dbComand.Parameters.AddWithValue("@fecha", dia)
        dbComand.Parameters.AddWithValue("@hora", hora1)
        dbComand.ExecuteNonQuery()
        ' The connection is closed before vendor identification, which may open modal dialogs.
        Form1.dbCon.Close()
        If ide_cama.Text <> "1" Then

            'pedir numero de vendedor.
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
                Case "3"
                    Nvend.Text = Form1.N_usuario
                    N_usuario = Form1.N_usuario
                Case Else
                    Nvend.Text = Form1.N_usuario
                    N_usuario = Form1.N_usuario
            End Select
            If cod_bar_s.Text = "1" Then
                Form1.LECT_COD_BARRAS.TextBox1.Focus()
                Form1.LECT_COD_BARRAS.ShowDialog()
            End If
        End If


    End Sub


End Class
