' Handles several buttons on the point-of-sale form and records manual cash entries with a printed
' receipt. The line-edit button loads one row from a per-ticket temporary table into the mod_lin
' dialog, the paging buttons move the article grid between pages 1 and 9, and the invoice buttons
' fill alta_facturas_A_clientes_tpv from the ticket and customer fields before showing it.
' añadir_saldo_a_caja inserts an 'Entrada' row, stores the title, amount and concept in the shared
' fields titulo_c, importe_c and concepto_c, and then calls imprimir_cosa. That method's PrintPage
' handler, prt_Printcosa, reads those fields and clears them after drawing.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs seleccion to hold the id of a ticket line, otherwise it shows a prompt in the language
    ''' from My.Settings.idioma ("1", "2", "3", anything else falls back to Spanish). When
    ''' control_borrar_VOC is "VOC-" the amount cannot be edited. Otherwise the row's articulo, cant
    ''' and importe are copied into mod_lin, which is then shown modally.
    ''' </summary>
    Private Sub Button24_Click(sender As System.Object, e As System.EventArgs) Handles Button24.Click
        If seleccion = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Por favor seleccione una linea de la lista")
                Case "2"
                    MsgBox("S'il vous plaît sélectionnez une ligne dans la liste")
                Case "3"
                    MsgBox("Please select a line from the list")
                Case Else
                    MsgBox("Por favor seleccione una linea de la lista")
            End Select

        Else
            If control_borrar_VOC = "VOC-" Then
                MsgBox("No se puede modificar el importe de una Oferta MelroTro")
            Else
                Dim lector_linea As IDataReader
                Dim buscar_linea As New MySqlCommand
                ' Identifiers cannot be query parameters, so the table name is concatenated and
                ' only the id is parameterised; e.g. TPV 2, session 15, ticket 300 gives
                ' temp_linea_2_15_300.
                Dim tabla_lineas As String = "temp_linea_" + Ntpv.Text + "_" + Nsesion.Text + "_" + Nticket.Text
                Try
                    ' Uses dbCon6 only when the server text is not one of the three exact
                    ' spellings of localhost, op_line is "1" and server2 is filled, so "LocalHost"
                    ' counts as remote; TextBox4 turns light cyan or white to show which
                    ' connection was picked.
                    If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                        ' Closing first means Open is not called on a connection that is already
                        ' open, which MySqlConnection rejects with an exception.
                        If Form1.dbCon6 Is Nothing = False Then Form1.dbCon6.Close()
                        Form1.dbCon6.Open()
                        buscar_linea.Connection = Form1.dbCon6
                        TextBox4.BackColor = Color.LightCyan
                    Else
                        If Form1.dbCon Is Nothing = False Then Form1.dbCon.Close()
                        Form1.dbCon.Open()
                        buscar_linea.Connection = Form1.dbCon
                        TextBox4.BackColor = Color.White
                    End If


                Catch : Form1.Conexion()


                End Try

                buscar_linea.CommandText = "SELECT * FROM " & tabla_lineas & " where id = @id;"
                buscar_linea.Parameters.AddWithValue("@id", seleccion)

                ' Any query failure is reported and logged through Form1.gestion_de_error, and the
                ' method returns before mod_lin is shown.
                Try
                    lector_linea = buscar_linea.ExecuteReader()
                Catch ex As Exception
                    MsgBox("Error " & ex.ToString)
                    Form1.gestion_de_error(ex.ToString)
                    Return
                End Try
                ' If several rows share the id the last one wins; if none match, mod_lin keeps
                ' whatever text it already held.
                While lector_linea.Read


                    mod_lin.Desc.Text = lector_linea.Item("articulo")
                    mod_lin.cant.Text = lector_linea.Item("cant")
                    mod_lin.importe.Text = lector_linea.Item("importe")

                End While
                lector_linea.Close()
                lector_linea = Nothing

                ' Repeats the selection test from above so the same connection that was opened is
                ' the one closed.
                If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                    Form1.dbCon6.Close()
                Else
                    Form1.dbCon.Close()
                End If

                ' ShowDialog blocks until mod_lin closes, so Focus only runs afterwards.
                mod_lin.ShowDialog()
                mod_lin.Focus()


            End If
        End If
    End Sub

    Private Sub Button23_Click(sender As System.Object, e As System.EventArgs) Handles Button23.Click
        BUSC_ART.ShowDialog()
    End Sub

    ''' <summary>
    ''' Val turns non-numeric page text into 0, so an empty page box advances to 1; reaching page 9
    ''' disables this button, making 9 the last page.
    ''' </summary>
    Private Sub sigart_Click(sender As System.Object, e As System.EventArgs) Handles sigart.Click
        reset_articulos()
        Npagart.Text = Val(Npagart.Text) + 1
        antart.Enabled = True
        If Npagart.Text = "9" Then
            sigart.Enabled = False
        End If
        antart.Enabled = True
        actualizar_articulos(id_fam)
    End Sub

    ''' <summary>
    ''' Mirror of the next-page handler: reaching page 1 disables the previous button and the next
    ''' button is always re-enabled; the grid is cleared and reloaded for the current family id_fam.
    ''' </summary>
    Private Sub antart_Click(sender As System.Object, e As System.EventArgs) Handles antart.Click
        reset_articulos()
        Npagart.Text = Val(Npagart.Text) - 1
        antart.Enabled = True
        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If
        sigart.Enabled = True
        actualizar_articulos(id_fam)
    End Sub

    ''' <summary>
    ''' Opens the invoice dialog for the current ticket with the invoice lines loaded first, then
    ''' dated today and linked back to the ticket through proviene_De and tipo_proviene.
    ''' </summary>
    Private Sub Button6_Click_1(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ''facturas
        alta_facturas_A_clientes_tpv.iva.Text = Form1.IVA_s.Text
        actualizar_lineas_factura_nuevo()
        alta_facturas_A_clientes_tpv.tipo.Text = "N"
        ' The dialog receives the date as text in yyyy-MM-dd form, e.g. 2024-03-07, rather than a
        ' DateTime.
        alta_facturas_A_clientes_tpv.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
        alta_facturas_A_clientes_tpv.comedor.Text = comedor.Text
        alta_facturas_A_clientes_tpv.mesa.Text = nmesa.Text
        alta_facturas_A_clientes_tpv.serie_f.Text = My.Settings.Serie_facturas

        cargar_n_comensales_mesa_temp_nuevo(nmesa.Text)

        ' A result of 0 from Form1.ex_Fact puts the dialog in insert mode ("I") with the number
        ' from Form1.ultfact; any other result selects update mode ("A") and the existing number
        ' is fetched instead.
        If Form1.ex_Fact(Nticket.Text) = 0 Then
            alta_facturas_A_clientes_tpv.inser_actu.Text = "I"
            alta_facturas_A_clientes_tpv.n_fact.Text = Form1.ultfact

        Else
            alta_facturas_A_clientes_tpv.inser_actu.Text = "A"
            Form1.recuperar_numero_Factura_nuevo(Nticket.Text)

        End If
        alta_facturas_A_clientes_tpv.ID_CLI.Text = codcli.Text
        alta_facturas_A_clientes_tpv.APE_CLI.Text = APEL_CLI.Text
        alta_facturas_A_clientes_tpv.DNI_CLI.Text = DNI_CLI.Text
        alta_facturas_A_clientes_tpv.DIRECC_CLI.Text = DIRECC_CLI.Text
        alta_facturas_A_clientes_tpv.N_CLI.Text = Ncliente.Text
        alta_facturas_A_clientes_tpv.proviene_De.Text = Nticket.Text
        alta_facturas_A_clientes_tpv.tipo_proviene.Text = "Ticket"
        alta_facturas_A_clientes_tpv.Button9.Enabled = True
        alta_facturas_A_clientes_tpv.ShowDialog()
    End Sub
    ''' <summary>
    ''' Forced invoice path: always insert mode with Form1.ultfact as the number. It loads lines
    ''' through actualizar_lineas_factura instead of the _nuevo variant, sets no date, type or
    ''' source ticket, and enables Button3 rather than Button9.
    ''' </summary>
    Sub alta_facturas_a_clientes_obligatoria()
        alta_facturas_A_clientes_tpv.iva.Text = Form1.IVA_s.Text
        actualizar_lineas_factura()
        alta_facturas_A_clientes_tpv.inser_actu.Text = "I"

        alta_facturas_A_clientes_tpv.comedor.Text = comedor.Text
        alta_facturas_A_clientes_tpv.mesa.Text = nmesa.Text
        alta_facturas_A_clientes_tpv.serie_f.Text = My.Settings.Serie_facturas
        alta_facturas_A_clientes_tpv.n_fact.Text = Form1.ultfact
        alta_facturas_A_clientes_tpv.ID_CLI.Text = codcli.Text
        alta_facturas_A_clientes_tpv.APE_CLI.Text = APEL_CLI.Text
        alta_facturas_A_clientes_tpv.DNI_CLI.Text = DNI_CLI.Text
        alta_facturas_A_clientes_tpv.DIRECC_CLI.Text = DIRECC_CLI.Text
        alta_facturas_A_clientes_tpv.N_CLI.Text = Ncliente.Text
        alta_facturas_A_clientes_tpv.Button3.Enabled = True
        alta_facturas_A_clientes_tpv.ShowDialog()
    End Sub

    ''' <summary>
    ''' The split-payment dialog receives the ticket total as display text.
    ''' </summary>
    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click

        pago_fraccionado.tot_compra.Text = total.Text
        pago_fraccionado.ShowDialog()

    End Sub

    Private Sub Label18_Click(sender As System.Object, e As System.EventArgs) Handles grupo_f3.Click

    End Sub

    ''' <summary>
    ''' Form1 prepares the annotation dialog before it is shown modally; the add-balance button
    ''' below follows the same pattern.
    ''' </summary>
    Private Sub Button25_Click(sender As System.Object, e As System.EventArgs) Handles Button25.Click
        Form1.show_anotacion_act_caja()
        anot_ini.ShowDialog()
    End Sub

    Private Sub Button26_Click(sender As System.Object, e As System.EventArgs) Handles Button26.Click
        Form1.show_anotacion_añadir_caja()
        añadir_saldo_caja.ShowDialog()
    End Sub
    ''' <summary>
    ''' Records a cash entry for this local, TPV and session. It opens Form1.dbCon, inserts the row
    ''' with parameters, closes the connection, then sets the receipt fields and prints unless
    ''' no_imp_ano_caja is "1". Amounts arrive as strings and are passed to MySQL unchanged. Any
    ''' exception inside the insert block is shown in a message box.
    ''' </summary>
    Sub añadir_saldo_a_caja(ByVal importe As String, ByVal descripcion As String, ByVal total As String)
        Dim tabla As String = "anotaciones_de_caja"
        Dim fecha As String
        Dim hora_completa As String
        Dim hora As String
        Dim minuto As String
        Dim segundo As String
        Dim comando As MySqlCommand

        ' Reading Now once keeps the stored date and time consistent even across midnight.
        Dim ahora As DateTime = Now
        fecha = Format(ahora.Date, "yyyy/MM/dd")
        hora = ahora.Hour.ToString
        minuto = ahora.Minute.ToString
        segundo = ahora.Second.ToString
        ' Pads each part to two digits, e.g. 9:5:3 becomes 09:05:03.
        If Len(hora) = 1 Then hora = "0" + hora
        If Len(minuto) = 1 Then minuto = "0" + minuto
        If Len(segundo) = 1 Then segundo = "0" + segundo
        hora_completa = hora & ":" & minuto & ":" & segundo

        If Form1.dbCon Is Nothing = False Then Form1.dbCon.Close()
        Try
            Form1.dbCon.Open()
        Catch : Form1.Conexion()


        End Try

        Try
            ' The database name from Form1.nbd qualifies the table, and the movement type is the
            ' fixed literal 'Entrada'.
            Dim orden_sql As String = "INSERT INTO " + Form1.nbd.Text + "." + tabla + " (tipo_movimiento,descripcion,importe,fecha,hora,local,tpv,sesion,saldo_caja) values " + "( 'Entrada'" + ",@descripcion,@importe,@fecha,@hora,@local,@tpv,@sesion,@saldo_caja)"

            comando = New MySqlCommand

            comando.CommandText = orden_sql
            comando.CommandType = CommandType.Text
            comando.Connection = Form1.dbCon
            comando.Parameters.AddWithValue("@descripcion", descripcion)
            comando.Parameters.AddWithValue("@importe", importe)
            comando.Parameters.AddWithValue("@fecha", fecha)
            comando.Parameters.AddWithValue("@hora", hora_completa)
            comando.Parameters.AddWithValue("@local", Nlocal.Text)
            comando.Parameters.AddWithValue("@tpv", Ntpv.Text)
            comando.Parameters.AddWithValue("@sesion", Nsesion.Text)
            comando.Parameters.AddWithValue("@saldo_caja", total)

            comando.ExecuteNonQuery()

            Form1.dbCon.Close()

            Select Case My.Settings.idioma
                Case "1"
                    titulo_c = "Saldo de Caja Añadido"

                Case "2"
                    titulo_c = "Solde de trésorerie Ajouté"

                Case "3"
                    titulo_c = "Added Cash Balance"

                Case Else
                    titulo_c = "Saldo de Caja Añadido"
            End Select

            ' These shared fields carry the data to prt_Printcosa, which runs inside Print and
            ' clears them after drawing.
            importe_c = importe
            concepto_c = descripcion
            If My.Settings.no_imp_ano_caja <> "1" Then
                imprimir_cosa()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Prints one copy; PrintDocument.Print raises PrintPage through prt_Printcosa before
    ''' returning.
    ''' </summary>
    Sub imprimir_cosa()
        Dim pd As New PrintDocument()
        AddHandler pd.PrintPage, AddressOf prt_Printcosa
        pd.Print()

    End Sub
    ''' <summary>
    ''' Sets hay_nuevo_saldo_regalo from the text flag, where only "Si" gives True. It prints
    ''' Int(n_copias) copies, e.g. "2" gives two prints, and clears the shared receipt fields only
    ''' after the last copy, so every copy shows the same data.
    ''' </summary>
    Sub imprimir_cosa_a_alguien(Optional ByVal hay_Saldo_regalo As String = "No")

        Dim pd As New PrintDocument()
        hay_nuevo_saldo_regalo = False
        If hay_Saldo_regalo = "Si" Then
            hay_nuevo_saldo_regalo = True
        End If


        AddHandler pd.PrintPage, AddressOf prt_Printcosa_a_alguien
        For i As Object = 1 To Int(opciones.n_copias.Text)
            pd.Print()
        Next
        titulo_c = ""
        importe_c = ""
        concepto_c = ""
        cantidad_c = ""
        a_aquien_c = ""
        importe_n_saldo_c = ""
    End Sub
    ''' <summary>
    ''' Draws the cash-entry receipt using start_i as the running vertical position. Without a logo
    ''' the header lines land at 25, 40, 55, 70, 85, 100 and 115, the title at 135, the concept and
    ''' amount at 150, the internal-document note at 175 and the version at 200.
    ''' </summary>
    Private Sub prt_Printcosa(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim line As Single = e.MarginBounds.Top
        Dim font As Font = New Font("Arial", 8, FontStyle.Regular)

        Dim imgWidth As Integer
        Dim imgHeight As Integer
        Dim posicion As Integer
        Dim posicionx As Integer
        Dim start_i As Integer


        ' The logo is drawn only when impri_image holds "1"; its source size is read, but it is
        ' scaled to a fixed box.
        If impri_image.Text = "1" Then


            imgWidth = PictureBox3.Image.Width
            imgHeight = PictureBox3.Image.Height

            If impri_image_200.Text <> "1" Then
                ' The logo is centred on a 270-unit width using its drawn width, e.g. 100
                ' wide gives (270-100)/2 = 85. It is drawn at 100x100, or 200x100 when
                ' impri_image_200 is "1".
                posicionx = (270 - 100) / 2
                e.Graphics.DrawImage(PictureBox3.Image, posicionx, 10, 100, 100)

            Else
                ' Same centring for the 200-wide logo: (270-200)/2 = 35.
                posicion = (270 - 200) / 2
                e.Graphics.DrawImage(PictureBox3.Image, posicion, 10, 200, 100)
            End If
            ' Text starts 20 units below the drawn height of 100.
            start_i = 100 + 20
        Else
            ' Without a logo the text starts near the top; the +15 below puts the first line at 25
            ' (or 135 with a logo).
            start_i = 10
        End If
        Dim fuente As Font = font
        Dim height As Single = fuente.GetHeight(e.Graphics)

        Dim font2 As New Font("Arial", 9, FontStyle.Bold)


        Dim fuentepeque As New Font("Arial", 5, FontStyle.Regular)
        start_i = start_i + 15
        line += height

        ' All four branches use the same positions and fonts; only the labels change, and any
        ' unknown language code prints the Spanish layout.
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString(Form1.Local.Text + " - Tpv Nº " + Ntpv.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(Now.ToString, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(nempresa.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("NIF: " + nif.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(direccion.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("TFNO: " + telefono.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("Realizado por: " + Nvend.Text, fuente, Brushes.Black, 10, start_i)
                ' The +5 here and the +15 below leave a 20-unit gap before the bold title.
                start_i = start_i + 5
                Dim actual As String = Format(Now.Date, "yyyy/MM/dd")
                start_i = start_i + 15
                e.Graphics.DrawString(titulo_c, font2, Brushes.Black, 10, start_i)
                line += font2.GetHeight(e.Graphics)
                start_i = start_i + 15
                e.Graphics.DrawString(concepto_c, font2, Brushes.Black, 10, start_i)
                ' The amount and currency symbol share the concept's row, right of it at x = 180.
                e.Graphics.DrawString(importe_c + " " + Form1.simbolo_moneda.Text, font2, Brushes.Black, 180, start_i)

                start_i = start_i + 25
                e.Graphics.DrawString("               Documento Interno", fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 25

            Case "2"
                e.Graphics.DrawString(Form1.Local.Text + " - POS: " + Ntpv.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(Now.ToString, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(nempresa.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("Numéro d'identification TVA: " + nif.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(direccion.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("Telephone: " + telefono.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("Vendeur: " + Nvend.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 5
                Dim actual As String = Format(Now.Date, "yyyy/MM/dd")
                start_i = start_i + 15
                e.Graphics.DrawString(titulo_c, font2, Brushes.Black, 10, start_i)
                line += font2.GetHeight(e.Graphics)
                start_i = start_i + 15
                e.Graphics.DrawString(concepto_c, font2, Brushes.Black, 10, start_i)
                e.Graphics.DrawString(importe_c + " " + Form1.simbolo_moneda.Text, font2, Brushes.Black, 180, start_i)

                start_i = start_i + 25
                e.Graphics.DrawString("               Document interne", fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 25


            Case "3"
                e.Graphics.DrawString(Form1.Local.Text + "- POS No." + Ntpv.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(Now.ToString, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(nempresa.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("Identify Card: " + nif.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(direccion.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("Phone:" + telefono.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("Made by:" + Nvend.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 5
                Dim actual As String = Format(Now.Date, "yyyy/MM/dd")
                start_i = start_i + 15
                e.Graphics.DrawString(titulo_c, font2, Brushes.Black, 10, start_i)
                line += font2.GetHeight(e.Graphics)
                start_i = start_i + 15
                e.Graphics.DrawString(concepto_c, font2, Brushes.Black, 10, start_i)
                e.Graphics.DrawString(importe_c + " " + Form1.simbolo_moneda.Text, font2, Brushes.Black, 180, start_i)

                start_i = start_i + 25
                e.Graphics.DrawString("internal document", fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 25


            Case Else
                e.Graphics.DrawString(Form1.Local.Text + " - Tpv Nº " + Ntpv.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(Now.ToString, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(nempresa.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("NIF: " + nif.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString(direccion.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("TFNO: " + telefono.Text, fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 15
                line += height
                e.Graphics.DrawString("Realizado por: " + Nvend.Text, fuente, Brushes.Black, 10, start_i)

                start_i = start_i + 5
                Dim actual As String = Format(Now.Date, "yyyy/MM/dd")
                start_i = start_i + 15
                e.Graphics.DrawString(titulo_c, font2, Brushes.Black, 10, start_i)
                line += font2.GetHeight(e.Graphics)
                start_i = start_i + 15
                e.Graphics.DrawString(concepto_c, font2, Brushes.Black, 10, start_i)
                e.Graphics.DrawString(importe_c + " " + Form1.simbolo_moneda.Text, font2, Brushes.Black, 180, start_i)

                start_i = start_i + 25
                e.Graphics.DrawString("               Documento Interno", fuente, Brushes.Black, 10, start_i)
                start_i = start_i + 25
        End Select

        ' The program version is printed in 5-point type, indented to x = 40.
        e.Graphics.DrawString("D-TPV v." + Form1.ver.Text, fuentepeque, Brushes.Black, 40, start_i)
        start_i = start_i + 10

        ' When impr_ticket_enri is False a dot is drawn and 40 more units are added below the
        ' version line.
        If My.Settings.impr_ticket_enri = False Then
            e.Graphics.DrawString(".", fuentepeque, Brushes.Black, 100, start_i)
            start_i = start_i + 40
        End If

        start_i = start_i + 10

        ' Clearing here means a later PrintPage without new values prints an empty title, concept
        ' and amount.
        titulo_c = ""
        importe_c = ""
        concepto_c = ""
        ' The receipt always fits on one page.
        e.HasMorePages = False

        ' fuente refers to the same object as font, so disposing font covers both.
        font.Dispose()
        font2.Dispose()
        fuentepeque.Dispose()

    End Sub
End Class
