Imports MySql.Data.MySqlClient
Imports System.Net.Sockets
Imports System.Drawing.Printing

' Closing and charging, Cash Cube, drawer, parked tickets, the temporary tables, session totals
' and the handlers of the sales screen's buttons.
Partial Public Class tpv

#Region "cierre y cobro"
    Private Function hay_lineas() As Boolean
        If DataGridView1.RowCount = 0 Then
            MsgBox("No hay lineas en el ticket", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    Private Sub cerrar_Ticket_Click(sender As Object, e As EventArgs) Handles cerrar_Ticket.Click
        If Not hay_lineas() Then Exit Sub
        aplicar_dto_ticket()
        fpago.ShowDialog()
    End Sub

    ''' <summary>
    ''' The ticket discount (ndto %) on the total when charging, once only; imp_sdto keeps the total
    ''' without discount (the printed ticket shows both). As in the payment with balance.
    ''' </summary>
    Sub aplicar_dto_ticket()
        If ndto.Text <> "0" And Not descuento_aplicado Then
            imp_sdto.Text = total.Text
            total.Text = Math.Round(CDbl(total.Text) - (CDbl(total.Text) * CDbl(ndto.Text) / 100), 2)
            descuento_aplicado = True
        End If
    End Sub

    ''' <summary>
    ''' Closes a ticket paid in cash: cantidad holds the amount handed over; the change goes to vueltas.
    ''' </summary>
    Public Sub btn_cerrar_Ticket()
        formapago.Text = If(formapago.Text = "", "Contado", formapago.Text)
        metalico.impt.Text = Form1.poner_ceros_importes(total.Text)
        metalico.impe.Text = cantidad.Text
        metalico.impp.Text = CStr(Math.Round(CDbl(total.Text) - CDbl(cantidad.Text), 2))
        metalico.impfp1.Text = total.Text
        pasar_lineas_temporales_Afinales(True)
        cerrar_ticket_me()
    End Sub

    Private Sub Button65_Click(sender As Object, e As EventArgs) Handles Button65.Click
        If Not hay_lineas() Then Exit Sub
        aplicar_dto_ticket()
        formapago.Text = "Contado"
        cantidad.Text = total.Text
        btn_cerrar_Ticket()
    End Sub

    Private Sub boton_apar_ticket_Click(sender As Object, e As EventArgs) Handles boton_apar_ticket.Click
        If Not hay_lineas() Then Exit Sub
        cerrar_ticket_apar()
    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        no_imprimir_Este_ticket.Text = If(no_imprimir_Este_ticket.Text = "1", "0", "1")
        Button29.BackColor = If(no_imprimir_Este_ticket.Text = "1", Color.Red, SystemColors.Control)
    End Sub

    ' A duplicate of the last ticket closed at this till (not a parked or voided one).
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim u = Form1.tabla_sql("SELECT N_ticket FROM tickets t WHERE tpv = @t AND local = @l AND anulado <> '1' AND NOT EXISTS (SELECT 1 FROM tickets_apar a WHERE a.ticket = t.N_ticket AND a.anulado <> '1') ORDER BY id DESC LIMIT 1", "@t", Ntpv.Text, "@l", Nlocal.Text)
        If u.Rows.Count = 0 Then Exit Sub
        ultitick.id_t.Text = u.Rows(0)(0).ToString
        imprimir_ult_tick()
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Dim d As New PrintDialog
        d.PrinterSettings = New PrinterSettings
        If d.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim pd As New PrintDocument()
        pd.PrinterSettings.PrinterName = d.PrinterSettings.PrinterName
        AddHandler pd.PrintPage, AddressOf prt_PrintPage_ult_tick
        pd.Print()
    End Sub

    Private Sub Button68_Click(sender As Object, e As EventArgs) Handles Button68.Click
        If Not hay_lineas() Then Exit Sub
        Dim r As String = Enviar_comando_con_respuesta_cas_cube("STARTPAY;" & CStr(CLng(Math.Round(CDbl(total.Text) * 100))))
        If Mid(r, 2, 10) <> "STARTPAY;1" Then
            MsgBox("Error de cobro")
            Exit Sub
        End If
        formapago.Text = "Contado"
        Control_pago_Cash_Cube.imp_total.Text = Form1.poner_ceros_importes(total.Text)
        Control_pago_Cash_Cube.RESET_DATOS()
        Control_pago_Cash_Cube.Timer1.Enabled = True
        Control_pago_Cash_Cube.Show()
    End Sub

    ''' <summary>
    ''' A command to the Cash Cube machine (TCP, address and port from the settings) and its answer,
    ''' framed between STX and ETX.
    ''' </summary>
    Public Function Enviar_comando_con_respuesta_cas_cube(ByVal comando As String) As String
        Try
            Using c As New TcpClient(My.Settings.ip_cash_cube, CInt(My.Settings.puerto_cash_cube))
                c.ReceiveTimeout = 5000
                Dim s = c.GetStream()
                Dim b = System.Text.Encoding.ASCII.GetBytes(Chr(2) & comando & Chr(3))
                s.Write(b, 0, b.Length)
                Dim r As New System.Text.StringBuilder
                Do
                    Dim n = s.ReadByte()
                    If n < 0 Then Exit Do
                    r.Append(Chr(n))
                    If n = 3 Then Exit Do
                Loop
                Return r.ToString
            End Using
        Catch ex As Exception
            Form1.gestion_de_error("Cash Cube: " & ex.Message)
            Return ""
        End Try
    End Function
#End Region

#Region "articulos"
    ''' <summary>
    ''' Article buttons of family fam on page Npagart: each article goes to the button of its
    ''' position (art1..art39) by any of its six family/page/position sets.
    ''' </summary>
    Sub actualizar_articulos(ByVal fam As String)
        id_fam = fam
        reset_articulos()
        For i As Integer = 1 To 39
            Controls.Find("idart" & i, True)(0).Text = ""
        Next
        Dim sql As String = ""
        For Each k As String In {"", "2", "3", "4", "5", "6"}
            sql &= If(sql = "", "", " UNION ALL ") & "SELECT id, descripcion, imagen, filename, posicion" & k & " AS pos FROM articulos WHERE familia" & k & " = @f AND pagina" & k & " = @p"
        Next
        For Each f As DataRow In Form1.tabla_sql(sql, "@f", Val(fam), "@p", Val(Npagart.Text)).Rows
            Dim pos As Integer = CInt(f("pos"))
            If pos < 1 Or pos > 39 Then Continue For
            Dim b = Controls.Find("art" & pos, True)(0)
            b.Text = f("descripcion").ToString : b.Visible = True
            Controls.Find("idart" & pos, True)(0).Text = f("id").ToString
            If Not IsDBNull(f("imagen")) Then
                Try
                    PictureBox1.Image = Nothing
                    Form1.Bytes_imagen(CType(f("imagen"), Byte()), f("filename").ToString, PictureBox1)
                    CType(b, Button).Image = PictureBox1.Image
                Catch
                End Try
            End If
        Next
    End Sub
#End Region

#Region "botones de la pantalla"
    ''' <summary>
    ''' Invitation: the next line is priced at zero (turned off once added, see cargar_Datos_art).
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        en_invitacion.Text = If(en_invitacion.Text = "1", "0", "1")
        Button5.BackColor = If(en_invitacion.Text = "1", Color.Red, Color.Transparent)
    End Sub

    Private Sub Button8_Click_1(sender As Object, e As EventArgs) Handles Button8.Click
        versaldo.Show()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If codcli.Text = "" Or codcli.Text = "0" Then
            MsgBox("Seleccione antes un cliente", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Clientes.Show()
        Clientes.cargar_datos(codcli.Text)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Clientes.ToolStripMenuItem1.PerformClick()
    End Sub

    ''' <summary>
    ''' Cash client: the ticket is left without a client.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        codcli.Text = "0" : ncli.Text = "Ninguno" : Ncliente.Text = "Ninguno"
        APEL_CLI.Text = "" : DNI_CLI.Text = "" : DIRECC_CLI.Text = "" : tel_cli.Text = ""
        scli.Text = "0,00" : scli_reg.Text = "0,00"
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        ident_tarj()
    End Sub

    ''' <summary>
    ''' The client typed or read from the card (ntc: card number or code) goes to the ticket.
    ''' </summary>
    Private Sub ntc_TextChanged(sender As Object, e As EventArgs) Handles ntc.TextChanged
        If ntc.Text = "" Then Exit Sub
        Dim n As String = ntc.Text
        ntc.Text = ""
        poner_cliente(n, True)
    End Sub

    ''' <summary>
    ''' The client with code n, or card number n (por_tarjeta), goes to the ticket; in a balance check
    ''' (versaldo) only the balance is shown.
    ''' </summary>
    Sub poner_cliente(ByVal n As String, ByVal por_tarjeta As Boolean)
        Dim t = Form1.tabla_sql("SELECT id, nombre, apellidos, dni, direccion, telefono, saldo, saldo_regalo, puntos, tipo_cliente FROM clientes WHERE " & If(por_tarjeta, "(N_Tarjeta = @n OR id = @n)", "id = @n") & " AND activo = '1' LIMIT 1", "@n", n)
        If t.Rows.Count = 0 Then
            MsgBox("Cliente no encontrado", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim c = t.Rows(0)
        If tipooperacion.Text = "Comprobacion" Then
            MsgBox(c("nombre") & " " & c("apellidos") & vbCrLf & "Saldo: " & Form1.poner_ceros_importes(c("saldo")) & " + " & Form1.poner_ceros_importes(c("saldo_regalo")) & " " & Form1.simbolo_moneda.Text, MsgBoxStyle.Information)
            Exit Sub
        End If
        codcli.Text = c("id").ToString : ncli.Text = c("nombre").ToString : Ncliente.Text = ncli.Text
        APEL_CLI.Text = c("apellidos").ToString : DNI_CLI.Text = c("dni").ToString
        DIRECC_CLI.Text = c("direccion").ToString : tel_cli.Text = c("telefono").ToString
        scli.Text = Form1.poner_ceros_importes(c("saldo")) : scli_reg.Text = Form1.poner_ceros_importes(c("saldo_regalo"))
        tcli.Text = c("tipo_cliente").ToString
    End Sub

    ''' <summary>
    ''' The "Ultimo Ticket" box repeats the previous ticket's data (total, change, client, balance
    ''' and discount) that the closing leaves in atotal, vueltas, ancli, ascli and andto.
    ''' </summary>
    Private Sub ultimo_ticket_TextChanged(sender As Object, e As EventArgs) Handles atotal.TextChanged, vueltas.TextChanged, ancli.TextChanged, ascli.TextChanged, andto.TextChanged
        atotal2.Text = atotal.Text : vueltas2.Text = vueltas.Text : ancli2.Text = ancli.Text : ascli2.Text = ascli.Text : andto2.Text = andto.Text
    End Sub

    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        Imprimir_list_clientes()
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        Dim t As Type = Type.GetType("D_TPV.Asistencias")
        If t Is Nothing Then
            MsgBox("Pantalla no disponible: Asistencias")
            Exit Sub
        End If
        CType(Activator.CreateInstance(t), Form).Show()
    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        If codcli.Text = "" Or codcli.Text = "0" Then
            MsgBox("Seleccione antes un cliente", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        MsgBox(ncli.Text & " " & APEL_CLI.Text & vbCrLf & "Puntos: " & Form1.tabla_sql("SELECT puntos FROM clientes WHERE id = @id", "@id", codcli.Text).Rows(0)(0).ToString, MsgBoxStyle.Information)
    End Sub

    Private Sub Button61_Click(sender As Object, e As EventArgs) Handles Button61.Click
        canjeO_puntos.Show()
    End Sub

    Private Sub Button67_Click(sender As Object, e As EventArgs) Handles Button67.Click
        recargas_gratuitas.Show()
    End Sub

    Private Sub Button63_Click(sender As Object, e As EventArgs) Handles Button63.Click
        Cons_stock.Show()
    End Sub

    ''' <summary>
    ''' Gift ticket of the current ticket (no amounts).
    ''' </summary>
    Private Sub Button62_Click(sender As Object, e As EventArgs) Handles Button62.Click
        If Not hay_lineas() Then Exit Sub
        Dim pd As New PrintDocument()
        AddHandler pd.PrintPage, AddressOf prt_PrintPage_regalo
        pd.Print()
    End Sub

    ''' <summary>
    ''' Rates keypad: the one-off rate (1 to 9) applies to the lines added until the ticket is closed
    ''' or the default rate is chosen again.
    ''' </summary>
    Private Sub tarifa_Click(sender As Object, e As EventArgs) Handles Button54.Click, Button41.Click, Button40.Click, Button57.Click, Button56.Click, Button55.Click, Button60.Click, Button59.Click, Button58.Click
        tarifa_puntual = CType(sender, Button).Text
        la_tarifa_puntual.Text = "Tarifa " & tarifa_puntual
    End Sub

    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        tarifa_puntual = ""
        la_tarifa_puntual.Text = "Tarifa Puntual"
    End Sub

    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        Form1.conn.Text = "1"
        Form1.Conexion()
        Try
            Form1.dbCon.Open()
            Form1.dbCon.Close()
            Button37.Enabled = False
        Catch ex As Exception
            Form1.conn.Text = "2"
            Form1.Conexion()
            MsgBox("No se puede conectar con el servidor principal: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
#End Region

#Region "cajon"
    ''' <summary>
    ''' Opens the cash drawer: through its serial port (puerto_cajon) or, with no port, the one wired
    ''' to the receipt printer (PrintDocument2); records the opening when asked to.
    ''' </summary>
    Sub abrir_cajon()
        If puerto_cajon.Text = "" Then
            PrintDocument2.Print()
        Else
            Try
                Using p As New IO.Ports.SerialPort(puerto_cajon.Text)
                    p.Open()
                    p.Write(Chr(27) & "p" & Chr(0) & Chr(25) & Chr(250))
                End Using
            Catch ex As Exception
                Form1.gestion_de_error("Cajon: " & ex.Message)
            End Try
        End If
        If My.Settings.guardar_Aperturas_cajon = "1" Then guardar_apertura_de_cajon()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        abrir_cajon()
    End Sub
#End Region

#Region "tickets aparcados y ultimos"
    ''' <summary>
    ''' Last tickets of this till (the number in the first column) to reprint one.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ultitick.DataGrid4.DataSource = Form1.tabla_sql("SELECT CAST(N_ticket AS UNSIGNED) AS Ticket, fecha AS Fecha, hora AS Hora, nombre_cliente AS Cliente, f_pago AS Forma_Pago, importe_total AS Importe FROM tickets WHERE tpv = @t AND local = @l AND anulado <> '1' ORDER BY id DESC LIMIT 50", "@t", Ntpv.Text, "@l", Nlocal.Text)
        ultitick.Show()
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        showgrid2()
        listtickapar.Show()
    End Sub

    ''' <summary>
    ''' Recalls a parked ticket as the current one: its lines stay in its temporary table
    ''' (temp_linea_tpv_sesion_ticket); parked in another session, they move to the current session's.
    ''' It is no longer parked and its provisional tickets row is removed (closing saves it).
    ''' </summary>
    Public Sub pasar_lineas_aparcadas_A_temporales(ByVal ticket As String)
        reintento()
        Dim s = Form1.tabla_sql("SELECT sesion FROM tickets_apar WHERE ticket = @t AND tpv = @v ORDER BY id DESC LIMIT 1", "@t", ticket, "@v", Ntpv.Text)
        Dim sesion_apar As String = If(s.Rows.Count = 0, Nsesion.Text, s.Rows(0)(0).ToString)
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString)
            con.Open()
            Dim cmd As MySqlCommand
            If sesion_apar <> Nsesion.Text Then
                Dim antigua As String = "temp_linea_" & Ntpv.Text & "_" & sesion_apar & "_" & ticket
                Dim cols As String = "Cod_Articulo,Articulo,Cant,Importe,grupo,iva,impr_coci,dto_linea,imp_sin_dto,ID_TAG_serie,Tag_Serie,mr,dr"
                Try
                    Call New MySqlCommand("INSERT INTO temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & ticket & " (" & cols & ") SELECT " & cols & " FROM " & antigua, con).ExecuteNonQuery()
                    Call New MySqlCommand("DROP TABLE " & antigua, con).ExecuteNonQuery()
                Catch ex As Exception
                    Form1.gestion_de_error(ex.Message)
                End Try
            End If
            ' The virtual menu parks its lines in l_tickets_apar (and drops its temporary table): they come
            ' back here, marked for the kitchen as their article is.
            cmd = New MySqlCommand("INSERT INTO temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & ticket & " (Cod_Articulo,Articulo,Cant,Importe,grupo,impr_coci) SELECT l.cod_art,l.desc_Art,l.num_Art,l.TOTAL_IMPORTE,l.grupo,IFNULL(a.imprimir_cocina,'0') FROM l_tickets_apar l LEFT JOIN articulos a ON a.id = l.cod_art WHERE l.n_ticket = @t ORDER BY l.id; DELETE FROM l_tickets_apar WHERE n_ticket = @t", con)
            cmd.Parameters.AddWithValue("@t", ticket)
            cmd.ExecuteNonQuery()
            cmd = New MySqlCommand("UPDATE tickets_apar SET anulado = '1' WHERE ticket = @t", con)
            cmd.Parameters.AddWithValue("@t", ticket)
            cmd.ExecuteNonQuery()
            cmd = New MySqlCommand("DELETE FROM tickets WHERE N_ticket = @t AND tpv = @v AND local = @l", con)
            cmd.Parameters.AddWithValue("@t", ticket)
            cmd.Parameters.AddWithValue("@v", Ntpv.Text)
            cmd.Parameters.AddWithValue("@l", Nlocal.Text)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Parked tickets (neither recalled nor voided) of this till.
    ''' </summary>
    Public Sub showgrid2()
        listtickapar.DataGrid4.DataSource = Form1.tabla_sql("SELECT CAST(ticket AS UNSIGNED) AS Ticket, n_cliente AS Cliente, mesa AS Mesa, vendedor AS Vendedor, hora AS Hora, importe AS Importe FROM tickets_apar WHERE tpv = @t AND anulado <> '1' ORDER BY id", "@t", Ntpv.Text)
    End Sub
#End Region

#Region "tablas temporales"
    ''' <summary>
    ''' Creates the current ticket's lines table when missing (the failed read is retried).
    ''' </summary>
    Public Sub reintento()
        If Nticket.Text = "---" Or Nsesion.Text = "---" Or Ntpv.Text = "---" Then Exit Sub
        Dim tabla As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString)
            con.Open()
            Call New MySqlCommand("CREATE TABLE IF NOT EXISTS `" & tabla & "` (`id` int(11) NOT NULL AUTO_INCREMENT, `Cod_Articulo` varchar(20) DEFAULT '0', `Articulo` varchar(120) DEFAULT '', `Cant` varchar(10) DEFAULT '0', `Importe` varchar(12) DEFAULT '0', `grupo` varchar(5) DEFAULT '0', `iva` varchar(5) DEFAULT '0', `impr_coci` varchar(2) DEFAULT '0', `dto_linea` varchar(10) DEFAULT '0', `imp_sin_dto` varchar(12) DEFAULT '0', `ID_TAG_serie` varchar(20) DEFAULT '0', `Tag_Serie` varchar(60) DEFAULT '0', `mr` varchar(12) DEFAULT '0', `dr` varchar(12) DEFAULT '0', PRIMARY KEY (`id`)) ENGINE=InnoDB", con).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' With the 3x2 promotion, every third unit of the same article costs nothing.
    ''' </summary>
    Sub revisar_promo3x2_cod_art_en_lineas(ByVal cod As String, ByVal articulo As String, ByVal cantidad As String, ByVal importe As String, ByVal grupo As String, ByVal iva As String, ByVal impri_coci As String, ByVal dto_linea As String, ByVal imp_sin_dto As String, ByVal id_tag_serie As String, ByVal tag_serie As String, ByVal MR As String, ByVal DR As String)
        Dim tabla As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
        Dim hay As Double = CDbl(Form1.valor_sql("SELECT IFNULL(SUM(cant), 0) FROM " & tabla & " WHERE Cod_Articulo = @c", "@c", cod))
        If Int((hay + CDbl(cantidad)) / 3) > Int(hay / 3) Then
            añadir_linea_tras_promo3x2(cod, "(3x2) " & articulo, "1", "0", grupo, iva, impri_coci, dto_linea, "0", id_tag_serie, tag_serie, MR, DR)
        End If
    End Sub

    Sub comprobar_tipo_cliente()
        If codcli.Text = "" Or codcli.Text = "0" Then Exit Sub
        Dim t = Form1.tabla_sql("SELECT saldo, saldo_regalo FROM clientes WHERE id = @id", "@id", codcli.Text)
        If t.Rows.Count > 0 Then
            scli.Text = t.Rows(0)("saldo").ToString
            scli_reg.Text = t.Rows(0)("saldo_regalo").ToString
        End If
    End Sub

    Private Sub prt_PrintArqueo_ver(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        prt_PrintArqueo(sender, e)
    End Sub
#End Region

#Region "lineas"
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        seleccion = DataGridView1.Rows(e.RowIndex).Cells(0).Value.ToString
        control_borrar_VOC = Microsoft.VisualBasic.Left(DataGridView1.Rows(e.RowIndex).Cells(1).Value.ToString, 4)
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        DataGridView1_CellClick(sender, e)
        Button24.PerformClick()
    End Sub

    Private Sub Button2_Click_borrar(sender As Object, e As EventArgs) Handles Button2.Click
        If seleccion = "" Then
            MsgBox("Por favor seleccione una linea de la lista")
            Exit Sub
        End If
        Form1.tabla_sql("DELETE FROM temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text & " WHERE id = @id", "@id", seleccion)
        seleccion = ""
        actualizar_ticket()
    End Sub

    Private Sub Button64_Click(sender As Object, e As EventArgs) Handles Button64.Click
        Form1.tabla_sql("DELETE FROM temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text)
        actualizar_ticket()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        entrdat.Label1.Text = "Descuento (%) de la siguiente linea"
        entrdat.entdatos(d_temp, Me, 1)
    End Sub

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        entrdat.Label1.Text = "Descuento (%) del ticket"
        entrdat.entdatos(ndto, Me, 1)
    End Sub

    Private Sub ndto_TextChanged_(sender As Object, e As EventArgs) Handles ndto.TextChanged
        ndto_TextChanged(sender, e)
    End Sub

    Private Sub teclado_Click(sender As Object, e As EventArgs) Handles Button38.Click, Button39.Click, Button42.Click, Button43.Click, Button44.Click, Button45.Click, Button47.Click, Button48.Click, Button49.Click, Button53.Click, Button52.Click, Button50.Click
        If cantidad.Text = "1" Then cantidad.Text = ""
        cantidad.Text &= CType(sender, Button).Text
    End Sub

    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click, Button46.Click
        cantidad.Text = "1"
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        cont_rec()
    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        vales.Show()
    End Sub
#End Region

#Region "vendedor"
    ''' <summary>
    ''' The seller number (or card) typed in nt identifies who sells.
    ''' </summary>
    Private Sub nt_TextChanged(sender As Object, e As EventArgs) Handles nt.TextChanged
        If nt.Text = "" Then Exit Sub
        Dim t = Form1.tabla_sql("SELECT id, nombre FROM camareros WHERE id = @n OR n_tarjeta = @n LIMIT 1", "@n", nt.Text)
        If t.Rows.Count > 0 Then
            codcam.Text = t.Rows(0)("id").ToString
            Nvend.Text = t.Rows(0)("nombre").ToString
            N_usuario = Nvend.Text
        Else
            MsgBox("Vendedor no encontrado", MsgBoxStyle.Exclamation)
        End If
        nt.Text = ""
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
        entrdat.entdatos(nt, Me, 1)
    End Sub
#End Region

#Region "sesion"
    ''' <summary>
    ''' Totals of session sesion_arqueo (tickets not voided), summed as the ticket list sums them:
    ''' f_pago Contado (or a cash payment method) counts as cash except recharges; Tarjeta and Huella
    ''' (loyalty) carry in fp1 what was paid from the balance and in fp2 what was paid in cash; other
    ''' payment methods count as credit card. Invitations by type; recharges (free ones too) of this
    ''' till since the session opened; the session's invoices by payment method.
    ''' </summary>
    Public Sub sacar_ventas_sesion()
        Dim s As String = sesion_arqueo.Text
        Dim metalico_fp As New List(Of String) From {"Contado"}
        For Each f As DataRow In Form1.tabla_sql("SELECT descripcion FROM formas_de_pago WHERE pago_metalico = '1'").Rows
            metalico_fp.Add(f(0).ToString)
        Next
        Dim n As Integer, cont, tarj, hue, tc, inv, sreg As Double
        For Each f As DataRow In Form1.tabla_sql("SELECT f_pago, tipo, importe_entregado_fp1, importe_entregado_fp2, importe_total, saldo_regalo FROM tickets WHERE sesion = @s AND anulado <> '1'", "@s", s).Rows
            n += 1
            Dim fp1 As Double = Val(Replace(f("importe_entregado_fp1").ToString, ",", "."))
            Dim fp2 As Double = Val(Replace(f("importe_entregado_fp2").ToString, ",", "."))
            Select Case f("f_pago").ToString
                Case "Tarjeta"
                    tarj += fp1 : cont += fp2
                Case "Huella"
                    hue += fp1 : cont += fp2
                Case Else
                    If metalico_fp.Contains(f("f_pago").ToString) Then
                        If f("tipo").ToString <> "Recarga" Then cont += fp1
                    Else
                        tc += fp1
                    End If
            End Select
            If f("tipo").ToString = "Invitacion" Then inv += Val(Replace(f("importe_total").ToString, ",", "."))
            sreg += Val(Replace(f("saldo_regalo").ToString, ",", "."))
        Next
        totti.Text = n
        totvc.Text = Math.Round(cont, 2)
        totvt.Text = Math.Round(tarj, 2)
        totvh.Text = Math.Round(hue, 2)
        totc.Text = Math.Round(tc, 2)
        toti.Text = Math.Round(inv, 2)
        tot_sal_reg.Text = Math.Round(sreg, 2)
        Dim r = Form1.tabla_sql("SELECT IFNULL(SUM(r.importe), 0), IFNULL(SUM(r.regalo), 0) FROM recargas r JOIN sesiones x ON x.id = @s" &
            " WHERE r.tpv = x.tpv AND r.local = x.local AND r.fecha >= CONCAT(REPLACE(x.fecha_apertura, '/', '-'), ' ', x.hora_apertura)" &
            " AND (x.fecha_cierre IS NULL OR r.fecha <= CONCAT(REPLACE(x.fecha_cierre, '/', '-'), ' ', x.hora_cierre))", "@s", s).Rows(0)
        totr.Text = Math.Round(CDbl(r(0)), 2)
        totrg.Text = Math.Round(CDbl(r(1)), 2)
        sum_cont_rec.Text = Math.Round(cont + CDbl(r(0)), 2)
        Dim fc, ft, ff As Integer, ic, it, iff As Double
        For Each f As DataRow In Form1.tabla_sql("SELECT IFNULL(t.f_pago, ''), f.importe FROM facturas f LEFT JOIN tickets t ON t.N_ticket = f.ticket WHERE f.sesion = @s AND f.estado <> 'Anulada'", "@s", s).Rows
            Dim imp As Double = Val(Replace(f(1).ToString, ",", "."))
            Select Case f(0).ToString
                Case "Tarjeta", "Huella"
                    ff += 1 : iff += imp
                Case Else
                    If metalico_fp.Contains(f(0).ToString) Then
                        fc += 1 : ic += imp
                    Else
                        ft += 1 : it += imp
                    End If
            End Select
        Next
        totfact.Text = fc + ft + ff
        n_fact_c.Text = fc : imp_fact_cont.Text = Math.Round(ic, 2)
        n_fact_TC.Text = ft : imp_fact_TC.Text = Math.Round(it, 2)
        n_fact_f.Text = ff : imp_fact_fide.Text = Math.Round(iff, 2)
    End Sub

    ' Prints the open session's totals and the drawer's balance without closing the session.
    Private Sub Button66_Click(sender As Object, e As EventArgs) Handles Button66.Click
        sesion_arqueo.Text = Nsesion.Text
        sacar_ventas_sesion()
        Form1.show_anotacion_act_caja()
        Imprimir_arqueo_ver()
    End Sub

    ''' <summary>
    ''' Cash count: session totals, money counted (if intro_imp_caja), printing the count, closing
    ''' the session and opening the next one.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If DataGridView1.RowCount > 0 Then
            MsgBox("Cierre antes el ticket en curso", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        sesion_arqueo.Text = Nsesion.Text
        sacar_ventas_sesion()
        ' The drawer's balance (opening note and cash notes) that the cash error subtracts.
        Form1.show_anotacion_act_caja()
        If My.Settings.intro_imp_caja = "1" Then intro_imp_caja.ShowDialog()
        Imprimir_arqueo()
        Form1.cerrar_sesion(Nsesion.Text)
        Form1.abrir_sesion(Ntpv.Text)
        If Form1.tiene_sesion_Abierta(Ntpv.Text) Then Nsesion.Text = Form1.n_d_sesion
        Nticket.Text = Form1.ultticket()
    End Sub
#End Region
End Class
