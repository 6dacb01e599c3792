' Draws one page of an A5 customer invoice each time the print system raises PrintPage, and is
' called again while HasMorePages is True. Header items take their fonts, positions and visibility
' from My.Settings. The body lists invoice lines grouped by the rows of the grupo table, and each
' group ends with a subtotal. The last page adds discount, tax base, VAT, total and a version
' footer. Groups are read on Form1.dbCon and lines on Form1.dbCon2, while the class fields
' grupo_sigue and lineas_sigue tell each page where to resume.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports System.Management
Imports System.Data.OleDb
Imports D_TPV.cls_tactil
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Security.AccessControl
Imports System.Threading.Thread
Imports System.Web
Imports System.EventArgs
Imports D_TPV.cls_separar_notas
Imports System.Object

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrintPage handler for the A5 customer invoice. It draws the company and customer header,
    ''' groups and lines, going on to further pages past y 720, then discount, tax base, VAT and
    ''' total on the last page. It reads from both the invoice form and the database.
    ''' </summary>
    Private Sub prt_PrintFactura_A5_per(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Extra gap added to yPos after each printed header item; at 0, yPos grows only by the
        ' font heights.
        Dim lines As Single = 0
        ' yPos starts at the top margin and grows by the height of each header item drawn, but
        ' every header item is placed by its own settings coordinates, so the order of the blocks
        ' below does not change the layout.
        Dim yPos As Single = e.MarginBounds.Top

        Dim fuente As Font
        Dim textFont0 As Font
        ' 8-point Arial regular, used through fuente, draws group captions, column titles, item
        ' lines, subtotals and the totals block, except the bold TOTAL line.
        textFont0 = New Font("Arial", 8, FontStyle.Regular)

        Dim bfont As Font
        ' 5-point font used only for the D-TPV version footer.
        bfont = New Font("Arial", 5, FontStyle.Regular)
        fuente = textFont0


        Dim cadena As String
        ' Inside this block, names with a leading dot (customer data, series, number, table,
        ' diners, tipo, base, VAT, total) come from the invoice form alta_facturas_A_clientes_tpv;
        ' names without one, such as nempresa, nif, ncli, dto, ndto, Ntpv, Nsesion and Nticket,
        ' are controls of this tpv form.
        With alta_facturas_A_clientes_tpv

            ' Series and number are joined by a slash for the invoice-number label, e.g. series
            ' "A" and number "15" give "A/15".
            cadena = .serie_f.Text + "/" + .n_fact.Text

            'agregamos los objetos que que se van a imprimir
            Dim textfontNombreEmpre As Font = New Font(My.Settings.t_fuen_empre, CType(My.Settings.tama_fuen_empre, Single))
            ' Each header font is built from a family name and a size held in My.Settings, with
            ' the size converted to Single. These fonts, like every other font created here, are
            ' passed to liberar_recursos_ticket at fin_pagina on every page.
            Dim textfontCifEmpre As Font = New Font(My.Settings.t_fuen_cif_empre, CType(My.Settings.tama_fuen_cif_empre, Single))
            Dim textfontTelefonoEmpre As Font = New Font(My.Settings.t_fuen_telefono_empre, CType(My.Settings.tama_fuen_telefono_empre, Single))
            Dim textfontDirec As Font = New Font(My.Settings.t_fuen_direcc_empre, CType(My.Settings.tama_fuen_direcc_empre, Single))
            'cliente
            Dim textfontNombreCli As Font = New Font(My.Settings.t_fuen_nom_cli, CType(My.Settings.tama_fuen_nom_cli, Single))
            Dim textfontCifCli As Font = New Font(My.Settings.t_fuen_cif_clie, CType(My.Settings.tama_fuen_cif_clie, Single))
            Dim textfontTelefonoCli As Font = New Font(My.Settings.t_fuen_telefono_cli, CType(My.Settings.tama_fuen_telefono_cli, Single))
            Dim textfontDirecCli As Font = New Font(My.Settings.t_fuen_direcc_cli, CType(My.Settings.tama_fuen_direcc_cli, Single))
            Dim textFontgFechaHora As Font = New Font(My.Settings.t_fuen_fecha_hora, CType(My.Settings.tama_fuen_fecha_hora, Single))
            Dim textFontNfact As Font = New Font(My.Settings.t_fuen_n_fact, CType(My.Settings.tama_fuen_n_fact, Single))
            Dim textFontLocal As Font = New Font(My.Settings.t_fuen_loc, CType(My.Settings.tama_fuen_loc, Single))
            Dim textFontMesa As Font = New Font(My.Settings.t_fuen_mesa, CType(My.Settings.tama_fuen_mesa, Single))
            Dim textFontnComen As Font = New Font(My.Settings.t_fuen_n_comen, CType(My.Settings.tama_fuen_n_comen, Single))

            'agregamos datos empresa
            If My.Settings.visi_empre = True Then

                ' Company name, NIF, phone and address each print only when their visi_ setting is
                ' True, at the absolute x/y stored for that item, so hiding one leaves the others
                ' in place.
                e.Graphics.DrawString(nempresa.Text, textfontNombreEmpre, Brushes.Black, My.Settings.empre_x, My.Settings.empre_y)

                yPos = yPos + textfontNombreEmpre.GetHeight(e.Graphics)
                yPos = yPos + lines
            End If

            If My.Settings.visi_cif_empre = True Then

                e.Graphics.DrawString(nif.Text, textfontCifEmpre, Brushes.Black, My.Settings.cif_empre_x, My.Settings.cif_empre_y)

                yPos = yPos + textfontCifEmpre.GetHeight(e.Graphics)
                yPos = yPos + lines
            End If

            If My.Settings.visi_telefono_empre = True Then

                e.Graphics.DrawString(telefono.Text, textfontTelefonoEmpre, Brushes.Black, My.Settings.telefono_empre_x, My.Settings.telefono_empre_y)

                yPos = yPos + textfontTelefonoEmpre.GetHeight(e.Graphics)
                yPos = yPos + lines
            End If

            If My.Settings.visi_direcc_empre = True Then

                e.Graphics.DrawString(direccion.Text, textfontDirec, Brushes.Black, My.Settings.direcc_empre_x, My.Settings.direcc_empre_y)

                yPos = yPos + textfontDirec.GetHeight(e.Graphics)
                yPos = yPos + lines
            End If

            'agregamos datos cliente
            Select Case My.Settings.idioma

                ' The customer block is skipped when ncli shows the "no customer" word of the
                ' current language: "Ninguno" for "1" and any unlisted value, "Aucun" for "2",
                ' "None" for "3". The four branches draw the same four items and differ only in
                ' that word.
                Case "1"
                    If ncli.Text = "Ninguno" Then
                    Else

                        ' Customer name and surname, DNI, phone and address are read from the
                        ' invoice form, and each one prints only when its own visi_ setting is
                        ' True; the name is the first name and surname joined by one space.
                        If My.Settings.visi_nom_cli = True Then
                            e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, textfontNombreCli, Brushes.Black, My.Settings.nombre_cli_x, My.Settings.Nombre_cli_y)

                            yPos = yPos + textfontNombreCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_cif_clie = True Then
                            e.Graphics.DrawString(.DNI_CLI.Text, textfontCifCli, Brushes.Black, My.Settings.cif_clie_x, My.Settings.cif_clie_y)

                            yPos = yPos + textfontCifCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_telefono_cli = True Then
                            e.Graphics.DrawString(.tel_cli.Text, textfontTelefonoCli, Brushes.Black, My.Settings.telefono_cli_x, My.Settings.telefono_cli_y)

                            yPos = yPos + textfontTelefonoCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_direcc_cli = True Then
                            e.Graphics.DrawString(.DIRECC_CLI.Text, textfontDirecCli, Brushes.Black, My.Settings.direcc_cli_x, My.Settings.direcc_cli_y)

                            yPos = yPos + textfontDirecCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If
                    End If
                Case "2"
                    If ncli.Text = "Aucun" Then
                    Else

                        If My.Settings.visi_nom_cli = True Then
                            e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, textfontNombreCli, Brushes.Black, My.Settings.nombre_cli_x, My.Settings.Nombre_cli_y)

                            yPos = yPos + textfontNombreCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_cif_clie = True Then
                            e.Graphics.DrawString(.DNI_CLI.Text, textfontCifCli, Brushes.Black, My.Settings.cif_clie_x, My.Settings.cif_clie_y)

                            yPos = yPos + textfontCifCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_telefono_cli = True Then
                            e.Graphics.DrawString(.tel_cli.Text, textfontTelefonoCli, Brushes.Black, My.Settings.telefono_cli_x, My.Settings.telefono_cli_y)

                            yPos = yPos + textfontTelefonoCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_direcc_cli = True Then
                            e.Graphics.DrawString(.DIRECC_CLI.Text, textfontDirecCli, Brushes.Black, My.Settings.direcc_cli_x, My.Settings.direcc_cli_y)

                            yPos = yPos + textfontDirecCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If
                    End If
                Case "3"
                    If ncli.Text = "None" Then
                    Else

                        If My.Settings.visi_nom_cli = True Then
                            e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, textfontNombreCli, Brushes.Black, My.Settings.nombre_cli_x, My.Settings.Nombre_cli_y)

                            yPos = yPos + textfontNombreCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_cif_clie = True Then
                            e.Graphics.DrawString(.DNI_CLI.Text, textfontCifCli, Brushes.Black, My.Settings.cif_clie_x, My.Settings.cif_clie_y)

                            yPos = yPos + textfontCifCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_telefono_cli = True Then
                            e.Graphics.DrawString(.tel_cli.Text, textfontTelefonoCli, Brushes.Black, My.Settings.telefono_cli_x, My.Settings.telefono_cli_y)

                            yPos = yPos + textfontTelefonoCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_direcc_cli = True Then
                            e.Graphics.DrawString(.DIRECC_CLI.Text, textfontDirecCli, Brushes.Black, My.Settings.direcc_cli_x, My.Settings.direcc_cli_y)

                            yPos = yPos + textfontDirecCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If
                    End If
                ' Any idioma other than "2" or "3" lands here and behaves exactly like "1".
                Case Else

                    If ncli.Text = "Ninguno" Then
                    Else

                        If My.Settings.visi_nom_cli = True Then
                            e.Graphics.DrawString(.N_CLI.Text + " " + .APE_CLI.Text, textfontNombreCli, Brushes.Black, My.Settings.nombre_cli_x, My.Settings.Nombre_cli_y)

                            yPos = yPos + textfontNombreCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_cif_clie = True Then
                            e.Graphics.DrawString(.DNI_CLI.Text, textfontCifCli, Brushes.Black, My.Settings.cif_clie_x, My.Settings.cif_clie_y)

                            yPos = yPos + textfontCifCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_telefono_cli = True Then
                            e.Graphics.DrawString(.tel_cli.Text, textfontTelefonoCli, Brushes.Black, My.Settings.telefono_cli_x, My.Settings.telefono_cli_y)

                            yPos = yPos + textfontTelefonoCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If

                        If My.Settings.visi_direcc_cli = True Then
                            e.Graphics.DrawString(.DIRECC_CLI.Text, textfontDirecCli, Brushes.Black, My.Settings.direcc_cli_x, My.Settings.direcc_cli_y)

                            yPos = yPos + textfontDirecCli.GetHeight(e.Graphics)
                            yPos = yPos + lines
                        End If
                    End If
            End Select

            If My.Settings.visi_fecha_hora = True Then

                ' Prints the moment of printing, not an invoice date, formatted by Now.ToString in
                ' the current culture; each page of a long invoice stamps its own time because the
                ' header is drawn on every page.
                e.Graphics.DrawString(Now.ToString, textFontgFechaHora, Brushes.Black, My.Settings.fecha_hora_x, My.Settings.fecha_hora_y)

                yPos = yPos + textFontgFechaHora.GetHeight(e.Graphics)
                yPos = yPos + lines
            End If
            If My.Settings.visi_n_fact = True Then
                ' Only the label text depends on the language; position and font are the same in
                ' every branch.
                Select Case My.Settings.idioma
                    Case "1"
                        e.Graphics.DrawString("Factura Nº:" + cadena, textFontNfact, Brushes.Black, My.Settings.n_fact_x, My.Settings.n_fact_y)
                    Case "2"
                        e.Graphics.DrawString("Numéro de facture:" + cadena, textFontNfact, Brushes.Black, My.Settings.n_fact_x, My.Settings.n_fact_y)
                    Case "3"
                        e.Graphics.DrawString("Invoice Number: " + cadena, textFontNfact, Brushes.Black, My.Settings.n_fact_x, My.Settings.n_fact_y)
                    Case Else
                        e.Graphics.DrawString("Factura Nº:" + cadena, textFontNfact, Brushes.Black, My.Settings.n_fact_x, My.Settings.n_fact_y)
                End Select

                yPos = yPos + textFontNfact.GetHeight(e.Graphics)
                yPos = yPos + lines
            End If

            ' Shop name from Form1.Local with the terminal number from Ntpv, then dining
            ' room/table and diner count, each behind its own visi_ flag. Only the label wording
            ' changes between languages.
            Select Case My.Settings.idioma
                Case "1"
                    If My.Settings.visi_loc = True Then
                        e.Graphics.DrawString(Form1.Local.Text + " - Tpv Nº " + Ntpv.Text, textFontLocal, Brushes.Black, My.Settings.loc_x, My.Settings.loc_y)

                        yPos = yPos + textFontLocal.GetHeight(e.Graphics)
                        yPos = yPos + lines

                    End If

                    If My.Settings.visi_mesa = True Then
                        ' Dining room and table are joined by a slash, e.g. comedor "2" and mesa
                        ' "5" print "Mesa: 2/5".
                        e.Graphics.DrawString("Mesa: " + .comedor.Text + "/" + .mesa.Text, textFontMesa, Brushes.Black, My.Settings.mesa_x, My.Settings.mesa_y)

                        yPos = yPos + textFontMesa.GetHeight(e.Graphics)
                        yPos = yPos + lines
                    End If

                    If My.Settings.visi_n_comen = True Then
                        e.Graphics.DrawString("Nº Comensales: " + .n_comen.Text, textFontnComen, Brushes.Black, My.Settings.n_comen_x, My.Settings.n_comen_y)

                        yPos = yPos + textFontnComen.GetHeight(e.Graphics)
                        yPos = yPos + lines
                    End If
                Case "2"
                    If My.Settings.visi_loc = True Then
                        e.Graphics.DrawString(Form1.Local.Text + " - POS: " + Ntpv.Text, textFontLocal, Brushes.Black, My.Settings.loc_x, My.Settings.loc_y)

                        yPos = yPos + textFontLocal.GetHeight(e.Graphics)
                        yPos = yPos + lines

                    End If

                    If My.Settings.visi_mesa = True Then
                        e.Graphics.DrawString("Table: " + .comedor.Text + "/" + .mesa.Text, textFontMesa, Brushes.Black, My.Settings.mesa_x, My.Settings.mesa_y)

                        yPos = yPos + textFontMesa.GetHeight(e.Graphics)
                        yPos = yPos + lines
                    End If

                    If My.Settings.visi_n_comen = True Then
                        e.Graphics.DrawString("Nombre de Diners: " + .n_comen.Text, textFontnComen, Brushes.Black, My.Settings.n_comen_x, My.Settings.n_comen_y)

                        yPos = yPos + textFontnComen.GetHeight(e.Graphics)
                        yPos = yPos + lines
                    End If
                Case "3"
                    If My.Settings.visi_loc = True Then
                        e.Graphics.DrawString(Form1.Local.Text + "- POS No." + Ntpv.Text, textFontLocal, Brushes.Black, My.Settings.loc_x, My.Settings.loc_y)

                        yPos = yPos + textFontLocal.GetHeight(e.Graphics)
                        yPos = yPos + lines

                    End If

                    If My.Settings.visi_mesa = True Then
                        e.Graphics.DrawString("Table:" + .comedor.Text + "/" + .mesa.Text, textFontMesa, Brushes.Black, My.Settings.mesa_x, My.Settings.mesa_y)

                        yPos = yPos + textFontMesa.GetHeight(e.Graphics)
                        yPos = yPos + lines
                    End If

                    If My.Settings.visi_n_comen = True Then
                        e.Graphics.DrawString("No. diners:" + .n_comen.Text, textFontnComen, Brushes.Black, My.Settings.n_comen_x, My.Settings.n_comen_y)

                        yPos = yPos + textFontnComen.GetHeight(e.Graphics)
                        yPos = yPos + lines
                    End If
                Case Else
                    If My.Settings.visi_loc = True Then
                        e.Graphics.DrawString(Form1.Local.Text + " - Tpv Nº " + Ntpv.Text, textFontLocal, Brushes.Black, My.Settings.loc_x, My.Settings.loc_y)

                        yPos = yPos + textFontLocal.GetHeight(e.Graphics)
                        yPos = yPos + lines

                    End If

                    If My.Settings.visi_mesa = True Then
                        e.Graphics.DrawString("Mesa: " + .comedor.Text + "/" + .mesa.Text, textFontMesa, Brushes.Black, My.Settings.mesa_x, My.Settings.mesa_y)

                        yPos = yPos + textFontMesa.GetHeight(e.Graphics)
                        yPos = yPos + lines
                    End If

                    If My.Settings.visi_n_comen = True Then
                        e.Graphics.DrawString("Nº Comensales: " + .n_comen.Text, textFontnComen, Brushes.Black, My.Settings.n_comen_x, My.Settings.n_comen_y)

                        yPos = yPos + textFontnComen.GetHeight(e.Graphics)
                        yPos = yPos + lines
                    End If
            End Select

            'escribimos el detalle de la factura
            Dim font2 As Font

            ' Bold 9-point Arial is used only for the TOTAL line.
            font2 = New Font("Arial", 9, FontStyle.Bold)
            Dim ffont2 As Font
            ' 5-point font used only for the single dot drawn at the very end.
            ffont2 = New Font("Arial", 5, FontStyle.Regular)
            Dim numLinea, LinvertBranco As Int32

            numLinea = 195

            ' numLinea is the y of the next item line and LinvertBranco the y of the next group
            ' caption. Every page's body starts at 155, below the header area.
            LinvertBranco = 155
            Dim guardado As Boolean
            ' dbCon is closed first because opening an already open MySqlConnection throws.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                ' Any failure to open, including dbCon being Nothing, falls back to
                ' Form1.Conexion(), which must leave dbCon open for the group query below.
                Form1.dbCon.Open()
            Catch
                Form1.Conexion()
            End Try
            Try
            Catch ex As MySqlException
                MsgBox(ex.Message)
                Form1.insertar_notificacion(" Error " + ex.Message)
                Form1.gestion_de_error(ex.Message)
                guardado = False

            End Try
            ' Running sum of the current group's line amounts, each rounded to two decimals. It is
            ' local, so it restarts at 0 on every page, which is why lines of a resumed group that
            ' were printed on the page before are added back further down.
            Dim al_importes As Double
            ' posic_unita is declared once per page and set only for unit-price texts of 4 to 8
            ' characters; other lengths reuse the last value set on this page, or 0.
            Dim posic_unita As Int32

            Dim tabla As String = "grupo"

            Dim cmd As New MySqlCommand
            Dim reader As IDataReader

            cmd.Connection = Form1.dbCon
            ' Each row of grupo is one group. The rows come back with no ORDER BY and resuming
            ' counts them by position, so their order must stay the same from one page to the
            ' next.
            cmd.CommandText = "SELECT * FROM " & tabla & ";"
            cmd.CommandType = CommandType.Text

            ' The group reader stays open on dbCon through the whole body and is closed in the
            ' Finally below, so no other reader may run on dbCon until then.
            reader = cmd.ExecuteReader

            ' n_grupo is the 1-based position of the current group row and n_linea the 1-based
            ' position of the line within that group; both are compared with grupo_sigue and
            ' lineas_sigue.
            Dim n_grupo, n_linea As Integer
            Try
            ' The Finally below closes the group reader whether the loop ends normally, breaks for
            ' a new page or throws.
            While reader.Read = True
                ' A long invoice goes on on the next page: the groups printed on earlier pages
                ' are passed over, and a group whose caption and first line no longer fit
                ' starts the next.
                n_grupo += 1 : n_linea = 0
                ' For the first page, grupo_sigue must be at most 1 and lineas_sigue 0, otherwise
                ' earlier groups and lines are passed over. This method changes them only when it
                ' breaks a page.
                If n_grupo < grupo_sigue Then Continue While
                ' A caption must start at 680 or above: a caption at 680 puts its rule at 700 and
                ' its first line at 705, which still passes the 705 test below. A caption at 685
                ' moves the whole group to the next page with none of its lines marked as done.
                If LinvertBranco > 680 Then grupo_sigue = n_grupo : lineas_sigue = 0 : e.HasMorePages = True : Exit While
                ' Caption row: the group name at x 10 and column titles at 320, 380 and 440, then
                ' a rule 20 lower from x 10 to 560. Item values go at 340 (quantity), 370 to 393
                ' (unit price) and 445 to 468 (amount).
                Select Case My.Settings.idioma
                    Case "1"
                        yPos = yPos + lines
                        e.Graphics.DrawString(reader.Item("descripcion"), fuente, Brushes.Black, 10, LinvertBranco)
                        e.Graphics.DrawString("Cant", fuente, Brushes.Black, 320, LinvertBranco)
                        e.Graphics.DrawString("Unidad", fuente, Brushes.Black, 380, LinvertBranco)
                        e.Graphics.DrawString("Importe", fuente, Brushes.Black, 440, LinvertBranco)
                        LinvertBranco = LinvertBranco + 20

                        e.Graphics.DrawLine(Pens.Black, 10, LinvertBranco, 560, LinvertBranco)
                    Case "2"
                        yPos = yPos + lines
                        e.Graphics.DrawString(reader.Item("descripcion"), fuente, Brushes.Black, 10, LinvertBranco)
                        e.Graphics.DrawString("Quantité", fuente, Brushes.Black, 320, LinvertBranco)
                        e.Graphics.DrawString("Unité", fuente, Brushes.Black, 380, LinvertBranco)
                        e.Graphics.DrawString("Montant", fuente, Brushes.Black, 440, LinvertBranco)
                        LinvertBranco = LinvertBranco + 20

                        e.Graphics.DrawLine(Pens.Black, 10, LinvertBranco, 560, LinvertBranco)
                    Case "3"

                        yPos = yPos + lines
                        e.Graphics.DrawString(reader.Item("description"), fuente, Brushes.Black, 10, LinvertBranco)
                        e.Graphics.DrawString("Qty", fuente, Brushes.Black, 320, LinvertBranco)
                        e.Graphics.DrawString("Unity", fuente, Brushes.Black, 380, LinvertBranco)
                        e.Graphics.DrawString("Amount", fuente, Brushes.Black, 440, LinvertBranco)
                        LinvertBranco = LinvertBranco + 20

                        e.Graphics.DrawLine(Pens.Black, 10, LinvertBranco, 560, LinvertBranco)
                    Case Else

                        yPos = yPos + lines
                        e.Graphics.DrawString(reader.Item("descripcion"), fuente, Brushes.Black, 10, LinvertBranco)
                        e.Graphics.DrawString("Cant", fuente, Brushes.Black, 320, LinvertBranco)
                        e.Graphics.DrawString("Unidad", fuente, Brushes.Black, 380, LinvertBranco)
                        e.Graphics.DrawString("Importe", fuente, Brushes.Black, 440, LinvertBranco)
                        LinvertBranco = LinvertBranco + 20

                        e.Graphics.DrawLine(Pens.Black, 10, LinvertBranco, 560, LinvertBranco)
                End Select

                ' Items start 5 below the caption rule, which is 25 below the caption, so a
                ' caption at 155 puts the first line at 180.
                numLinea = LinvertBranco + 5
                Dim t_venci, fecha_v As String

                fecha_v = Format(Now.Date, "yyyy/MM/dd")

                'comprobamos los que son tickets restaurante
                If Form1.conn.Text = "1" Then
                    t_venci = "l_tickets_Apar"
                ElseIf Form1.conn.Text = "2" Then
                    t_venci = "l_tickets_apar"
                End If

                ' Name of the per-ticket line table, built from the terminal, session and ticket
                ' numbers: Ntpv "1", Nsesion "4" and Nticket "27" give temp_linea_1_4_27. Only the
                ' "N" query reads it.
                Dim tabla_linea_tickets As String = "temp_linea_" + Ntpv.Text + "_" + Nsesion.Text + "_" + Nticket.Text

                Dim cmdd As New MySqlCommand
                Dim reader2 As IDataReader
                ' Lines are read on a second connection because the group reader is still open on
                ' dbCon, and a MySQL connection serves one open reader at a time. dbCon2 is not
                ' opened here, so it must already be open, and it is closed only after the last
                ' page.
                cmdd.Connection = Form1.dbCon2

                ' "N" reads the temporary line table (columns articulo, cant, importe); "R" reads
                ' L_tickets for the ticket in ultitick.id_t (columns Desc_art, num_art,
                ' total_importe). Both filter on the current group's id, passed as text.
                Select Case alta_facturas_A_clientes_tpv.tipo.Text
                    Case "N"
                        cmdd.CommandText = "SELECT * FROM " & tabla_linea_tickets & " where grupo = @grupo;"
                        cmdd.Parameters.AddWithValue("@grupo", reader.Item("id").ToString)
                    Case "R"
                        cmdd.CommandText = "SELECT ID,Desc_art,num_art,total_importe FROM L_tickets where (n_ticket = @n_ticket) and (grupo = @grupo);"
                        cmdd.Parameters.AddWithValue("@n_ticket", ultitick.id_t.Text)
                        cmdd.Parameters.AddWithValue("@grupo", reader.Item("id").ToString)
                End Select

                cmdd.CommandType = CommandType.Text

                reader2 = cmdd.ExecuteReader
                ' reader2 is closed in its own Finally before the next group row is read, which
                ' leaves dbCon2 free for that group's query.
                Try
                While reader2.Read = True
                    ' The lines of this group printed on the page before count in its subtotal only.
                    n_linea += 1
                    If n_grupo = grupo_sigue And n_linea <= lineas_sigue Then al_importes += Math.Round(CDbl(reader2.Item(If(.tipo.Text = "N", "importe", "total_importe"))), 2) : Continue While
                    ' A line whose y is past 705 starts the next page. lineas_sigue records the
                    ' lines already drawn, so this line is the first one drawn there. Leaving here
                    ' also skips this group's subtotal on the current page.
                    If numLinea > 705 Then grupo_sigue = n_grupo : lineas_sigue = n_linea - 1 : e.HasMorePages = True : Exit While

                    Select Case alta_facturas_A_clientes_tpv.tipo.Text
                        Case "N"
                            ' A line with an empty quantity is drawn with a "-> " prefix and gets
                            ' no unit price. The name, prefix included, is cut to its first 30
                            ' characters.
                            If reader2.Item("CANT") = "" Then
                                e.Graphics.DrawString(Mid("-> " & reader2.Item("articulo"), 1, 30), fuente, Brushes.Black, 10, numLinea)
                            Else
                                e.Graphics.DrawString(Mid(reader2.Item("articulo"), 1, 30), fuente, Brushes.Black, 10, numLinea)

                            End If

                            e.Graphics.DrawString(reader2.Item("cant"), fuente, Brushes.Black, 340, numLinea)

                            Dim posic As Int32 = 445 'Para separar de tal manera que la separación sea la misma con cualquier precio
                            Dim Lpos As String

                            Lpos = reader2.Item("importe")

                            ' The subtotal adds the amount rounded to two decimals, while the
                            ' amount printed below is the raw text with only padding added.
                            al_importes = al_importes + Math.Round(CType(Lpos, Double), 2)

                            Dim lOne, lposit, lThree As Int32
                            Dim lTW, lDot As String
                            Dim lwitch As Boolean
                            lposit = 0
                            lDot = ""
                            lOne = 0
                            lThree = 0
                            lwitch = False

                            lTW = ""
                            ' Pads the amount to two decimals. The scan covers the first
                            ' Len(Int(Lpos)) characters and counts from the first comma on, the
                            ' comma included, skipping spaces. When the comma lies within the
                            ' scan, "12,5" counts 2 and gets "0" (giving "12,50"), "12," counts 1
                            ' and gets "00", and "12" counts 0 and gets ",00". Three or more leave
                            ' the text unchanged. Only a comma counts as a decimal separator, so
                            ' "12.5" becomes "12.5,00".
                            lOne = Len(Int(Lpos))
                            For lposit = 1 To lOne
                                lDot = Mid(Lpos, lposit, 1)
                                If lDot = "," Or lwitch = True Then
                                    If lDot <> "" And lDot <> " " Then
                                        lThree = lThree + 1
                                        lwitch = True
                                        lTW = lTW & lDot

                                    Else

                                    End If
                                Else
                                End If
                            Next lposit
                            If lThree = 2 Then
                                Lpos = Lpos & "0"
                            End If
                            If lThree = 1 Then
                                Lpos = Lpos & "00"
                            End If
                            If lThree = 0 Then
                                Lpos = Lpos & ",00"
                            End If

                            Dim pos_ct_unita As String

                            ' With a quantity, the unit price is the amount divided by the
                            ' quantity and rounded to two decimals. Where the decimal separator is
                            ' a comma, amount "7,50" and quantity "3" give 2.5, shown as "2,5" and
                            ' padded to "2,50".
                            pos_ct_unita = reader2.Item("cant")
                            If pos_ct_unita <> "" Then

                                Dim Lpos_unita As String

                                Lpos_unita = Math.Round(Lpos / CDbl(reader2.Item("cant")), 2)

                                Dim lOne_unita, lposit_unita, lThree_unita As Int32
                                Dim lTW_unita, lDot_unita As String
                                Dim lwitch_unita As Boolean
                                lposit_unita = 0
                                lDot_unita = ""
                                lOne_unita = 0
                                lThree_unita = 0
                                lwitch_unita = False

                                lTW_unita = ""
                                lOne_unita = Len(Int(Lpos_unita))
                                For lposit_unita = 1 To lOne_unita
                                    lDot_unita = Mid(Lpos_unita, lposit_unita, 1)
                                    If lDot_unita = "," Or lwitch_unita = True Then
                                        If lDot_unita <> "" And lDot_unita <> " " Then
                                            lThree_unita = lThree_unita + 1
                                            lwitch_unita = True
                                            lTW_unita = lTW_unita & lDot_unita

                                        Else

                                        End If
                                    Else
                                    End If
                                Next lposit_unita
                                If lThree_unita = 2 Then
                                    Lpos_unita = Lpos_unita & "0"
                                End If
                                If lThree_unita = 1 Then
                                    Lpos_unita = Lpos_unita & "00"
                                End If
                                If lThree_unita = 0 Then
                                    Lpos_unita = Lpos_unita & ",00"
                                End If

                                ' The x of the unit price depends on its text length, which
                                ' right-aligns it under the unit column: 4 characters ("2,50") at
                                ' 393, down to 8 characters at 370.
                                Select Case Len(Lpos_unita)
                                    Case 4
                                        posic_unita = 393
                                    Case 5
                                        posic_unita = 387
                                    Case 6
                                        posic_unita = 380
                                    Case 7
                                        posic_unita = 375
                                    Case 8
                                        posic_unita = 370
                                End Select

                                e.Graphics.DrawString(Lpos_unita, fuente, Brushes.Black, posic_unita, numLinea)
                            Else

                            End If

                            ' The x of the amount depends on its text length: "12,50" (5
                            ' characters) goes to 462 and "1234,50" (7) to 450. Lengths outside 4
                            ' to 8 keep the default 445.
                            Select Case Len(Lpos)
                                Case 4
                                    posic = 468
                                Case 5
                                    posic = 462
                                Case 6
                                    posic = 455
                                Case 7
                                    posic = 450
                                Case 8
                                    posic = 445

                            End Select

                            e.Graphics.DrawString(Lpos, fuente, Brushes.Black, posic, numLinea)

                            ' Each item line takes 15 points, which the 705 test above depends on.
                            numLinea = numLinea + 15
                        ' "R" lines follow the same layout as "N" with their own column names. The
                        ' unit price here is taken from the unpadded amount, which gives the same
                        ' value where the comma is the decimal separator, since padding only
                        ' appends zeros.
                        Case "R"
                            If reader2.Item("Num_art") = "" Then
                                e.Graphics.DrawString(Mid("-> " & reader2.Item("desc_Art"), 1, 30), fuente, Brushes.Black, 10, numLinea)
                            Else
                                e.Graphics.DrawString(Mid(reader2.Item("desc_Art"), 1, 30), fuente, Brushes.Black, 10, numLinea)

                            End If

                            e.Graphics.DrawString(reader2.Item("Num_art"), fuente, Brushes.Black, 340, numLinea)

                            Dim posic As Int32 = 445 'Para separar de tal manera que la separación sea la misma con cualquier precio
                            Dim Lpos As String

                            Lpos = reader2.Item("total_importe")

                            al_importes = al_importes + Math.Round(CType(Lpos, Double), 2)

                            Dim lOne, lposit, lThree As Int32
                            Dim lTW, lDot As String
                            Dim lwitch As Boolean
                            lposit = 0
                            lDot = ""
                            lOne = 0
                            lThree = 0
                            lwitch = False

                            lTW = ""
                            lOne = Len(Int(Lpos))

                            Dim pos_ct_unita As String

                            ' Num_art takes the place of cant: when it is empty, the line is drawn
                            ' with the "-> " prefix and gets no unit price.
                            pos_ct_unita = reader2.Item("num_art")

                            If pos_ct_unita <> "" Then

                                Dim Lpos_unita As String

                                Lpos_unita = Math.Round(Lpos / CDbl(reader2.Item("num_art")), 2)

                                Dim lOne_unita, lposit_unita, lThree_unita As Int32
                                Dim lTW_unita, lDot_unita As String
                                Dim lwitch_unita As Boolean
                                lposit_unita = 0
                                lDot_unita = ""
                                lOne_unita = 0
                                lThree_unita = 0
                                lwitch_unita = False

                                lTW_unita = ""
                                lOne_unita = Len(Int(Lpos_unita))
                                For lposit_unita = 1 To lOne_unita
                                    lDot_unita = Mid(Lpos_unita, lposit_unita, 1)
                                    If lDot_unita = "," Or lwitch_unita = True Then
                                        If lDot_unita <> "" And lDot_unita <> " " Then
                                            lThree_unita = lThree_unita + 1
                                            lwitch_unita = True
                                            lTW_unita = lTW_unita & lDot_unita

                                        Else

                                        End If
                                    Else
                                    End If
                                Next lposit_unita
                                If lThree_unita = 2 Then
                                    Lpos_unita = Lpos_unita & "0"
                                End If
                                If lThree_unita = 1 Then
                                    Lpos_unita = Lpos_unita & "00"
                                End If
                                If lThree_unita = 0 Then
                                    Lpos_unita = Lpos_unita & ",00"
                                End If

                                Select Case Len(Lpos_unita)
                                    Case 4
                                        posic_unita = 393
                                    Case 5
                                        posic_unita = 387
                                    Case 6
                                        posic_unita = 380
                                    Case 7
                                        posic_unita = 375
                                    Case 8
                                        posic_unita = 370
                                End Select

                                e.Graphics.DrawString(Lpos_unita, fuente, Brushes.Black, posic_unita, numLinea)
                            Else

                            End If

                            ' The amount is padded here, after the unit price, by the same
                            ' comma-count rule used for "N" lines.
                            For lposit = 1 To lOne
                                lDot = Mid(Lpos, lposit, 1)
                                If lDot = "," Or lwitch = True Then
                                    If lDot <> "" And lDot <> " " Then
                                        lThree = lThree + 1
                                        lwitch = True
                                        lTW = lTW & lDot

                                    Else

                                    End If
                                Else
                                End If
                            Next
                            If lThree = 2 Then
                                Lpos = Lpos & "0"
                            End If
                            If lThree = 1 Then
                                Lpos = Lpos & "00"
                            End If
                            If lThree = 0 Then
                                Lpos = Lpos & ",00"
                            End If
                            Select Case Len(Lpos)
                                Case 4
                                    posic = 468
                                Case 5
                                    posic = 462
                                Case 6
                                    posic = 455
                                Case 7
                                    posic = 450
                                Case 8
                                    posic = 445

                            End Select

                            e.Graphics.DrawString(Lpos, fuente, Brushes.Black, posic, numLinea)
                            numLinea = numLinea + 15

                    End Select

                End While

                Finally
                    reader2.Close()
                End Try
                reader2 = Nothing
                ' A page break inside the line loop also leaves the group loop, so the partial
                ' group gets no subtotal on this page; its subtotal is printed on the next page
                ' and covers all its lines.
                If e.HasMorePages Then Exit While

                Dim Lpos_sub As String

                ' The group sum is turned into text in the current culture and then padded like
                ' the line amounts, e.g. 12.5 becomes "12,50" where the decimal separator is a
                ' comma.
                Lpos_sub = al_importes

                Dim lOnesub, lpositsub, lThreesub As Int32
                Dim lTWsub, lDotsub As String
                Dim lwitchsub As Boolean
                lpositsub = 0
                lDotsub = ""
                lOnesub = 0
                lThreesub = 0
                lwitchsub = False

                lTWsub = ""
                lOnesub = Len(Int(Lpos_sub))
                For lpositsub = 1 To lOnesub
                    lDotsub = Mid(Lpos_sub, lpositsub, 1)
                    If lDotsub = "," Or lwitchsub = True Then
                        If lDotsub <> "" And lDotsub <> " " Then
                            lThreesub = lThreesub + 1
                            lwitchsub = True
                            lTWsub = lTWsub & lDotsub

                        Else

                        End If
                    Else
                    End If
                Next lpositsub
                If lThreesub = 2 Then
                    Lpos_sub = Lpos_sub & "0"
                End If
                If lThreesub = 1 Then
                    Lpos_sub = Lpos_sub & "00"
                End If
                If lThreesub = 0 Then
                    Lpos_sub = Lpos_sub & ",00"
                End If

                ' Subtotal at x 60 on the next line position: "Sub Total", the group name, "=",
                ' the padded sum and Form1.simbolo_moneda. The wording is the same in every
                ' language.
                e.Graphics.DrawString("Sub Total " & reader.Item("descripcion") & " = " & Lpos_sub & " " & Form1.simbolo_moneda.Text, fuente, Brushes.Black, 60, numLinea)

                ' Reset so the next group's subtotal starts from zero; the next caption goes 20
                ' below the subtotal. Lines at 180, 195 and 210 put the subtotal at 225 and the
                ' next caption at 245.
                al_importes = 0
                LinvertBranco = numLinea + 20

            End While

            Finally
                reader.Close()
            End Try
            ' The totals go on the last page only, at 735, below the last item line.
            If e.HasMorePages Then GoTo fin_pagina
            ' The totals block starts at a fixed y, whatever space the lines used: 720 plus 15
            ' puts it at 735, below the last possible item line at 705 and its 15 points.
            numLinea = 720

            numLinea = numLinea + 15

            ' When dto is larger than ndto and ndto is not "0", this form's ndto control is
            ' overwritten with dto and keeps that value after printing: dto "10" and ndto "5"
            ' leave ndto at "10". An ndto of "0" is never changed. Both texts must convert to
            ' Double.
            If CType(dto.Text, Double) > CType(ndto.Text, Double) And ndto.Text <> "0" Then
                ndto.Text = dto.Text
            End If

            Select Case My.Settings.idioma
                Case "1"
                    ' The discount line appears only when ndto is not the text "0". Base and VAT
                    ' always print, taken as shown on the invoice form and not recomputed from the
                    ' printed lines.
                    If ndto.Text <> "0" Then
                        e.Graphics.DrawString("Dto: " & ndto.Text & "%", fuente, Brushes.Black, 10, numLinea)
                        numLinea = numLinea + 15

                    End If
                    e.Graphics.DrawString("Base Imponible: " & .base_i.Text & " " & Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, numLinea)
                    numLinea = numLinea + 15

                    e.Graphics.DrawString("Iva (" & .iva.Text & " %): " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, numLinea)
                    numLinea = numLinea + 15
                Case "2"
                    If ndto.Text <> "0" Then
                        e.Graphics.DrawString("Rabais: " & ndto.Text & "%", fuente, Brushes.Black, 10, numLinea)
                        numLinea = numLinea + 15

                    End If
                    e.Graphics.DrawString("Assiette fiscale: " & .base_i.Text & " " & Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, numLinea)
                    numLinea = numLinea + 15

                    e.Graphics.DrawString("Impôt (" & .iva.Text & " %): " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, numLinea)
                    numLinea = numLinea + 15
                Case "3"
                    If ndto.Text <> "0" Then
                        e.Graphics.DrawString("Discount:" & ndto.Text & "%", fuente, Brushes.Black, 10, numLinea)
                        numLinea = numLinea + 15

                    End If
                    e.Graphics.DrawString("Taxable: " & .base_i.Text & "" & Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, numLinea)
                    numLinea = numLinea + 15

                    e.Graphics.DrawString("VAT (" & .iva.Text & "%):" & .imp_iva.Text & "" & Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, numLinea)
                    numLinea = numLinea + 15
                Case Else
                    If ndto.Text <> "0" Then
                        e.Graphics.DrawString("Dto: " & ndto.Text & "%", fuente, Brushes.Black, 10, numLinea)
                        numLinea = numLinea + 15

                    End If
                    e.Graphics.DrawString("Base Imponible: " & .base_i.Text & " " & Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, numLinea)
                    numLinea = numLinea + 15

                    e.Graphics.DrawString("Iva (" & .iva.Text & " %): " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, numLinea)
                    numLinea = numLinea + 15
            End Select

            Dim Str_acum As String

            ' The total is the invoice form's total text, padded to two decimals by the same comma
            ' rule as the line amounts; it is not the sum of the printed subtotals.
            Str_acum = .total.Text

            Dim lOne_total, lposit_total, lThree_total As Int32
            Dim lTW_total, lDot_total As String
            Dim lwitch_total As Boolean
            lposit_total = 0
            lDot_total = ""
            lOne_total = 0
            lThree_total = 0
            lwitch_total = False

            lTW_total = ""
            lOne_total = Len(Int(Str_acum))
            For lposit_total = 1 To lOne_total
                lDot_total = Mid(Str_acum, lposit_total, 1)
                If lDot_total = "," Or lwitch_total = True Then
                    If lDot_total <> "" And lDot_total <> " " Then
                        lThree_total = lThree_total + 1
                        lwitch_total = True
                        lTW_total = lTW_total & lDot_total

                    Else

                    End If
                Else
                End If
            Next lposit_total
            If lThree_total = 2 Then
                Str_acum = Str_acum & "0"
            End If
            If lThree_total = 1 Then
                Str_acum = Str_acum & "00"
            End If
            If lThree_total = 0 Then
                Str_acum = Str_acum & ",00"
            End If

            Select Case My.Settings.idioma
                Case "1"
                    ' The TOTAL line uses bold 9-point Arial, and the 20-point step after it
                    ' allows for the larger font.
                    e.Graphics.DrawString("TOTAL IMPORTE: " & Str_acum & " " & Form1.simbolo_moneda.Text, font2, Brushes.Black, 10, numLinea)

                Case "2"
                    e.Graphics.DrawString("MONTANT TOTAL: " & Str_acum & " " & Form1.simbolo_moneda.Text, font2, Brushes.Black, 10, numLinea)
                Case "3"
                    e.Graphics.DrawString("TOTAL AMOUNT: " & Str_acum & "" & Form1.simbolo_moneda.Text, font2, Brushes.Black, 10, numLinea)
                Case Else
                    e.Graphics.DrawString("TOTAL IMPORTE: " & Str_acum & " " & Form1.simbolo_moneda.Text, font2, Brushes.Black, 10, numLinea)
            End Select

            numLinea = numLinea + 20

            ' Version footer in 5-point text from Form1.ver. With no discount, base is at 735, VAT
            ' at 750, total at 765, the footer at 785 and the closing dot at 945; a discount line
            ' moves each of these down 15.
            e.Graphics.DrawString("D-TPV " & Form1.ver.Text, bfont, Brushes.Black, 10, numLinea)
            numLinea = numLinea + 10

            numLinea = numLinea + 150

            ' A single dot in 5-point text, 160 below the version line.
            e.Graphics.DrawString(".", ffont2, Brushes.Black, 10, numLinea)

            numLinea = numLinea + 10
            ' This was the last page.
            e.HasMorePages = False

            ' Only dbCon2, used for the line queries, is closed here, after the last page. dbCon is
            ' left open.
            Form1.dbCon2.Close()
' Both the page-break path, reached through the GoTo, and the last page arrive here.
fin_pagina:
            ' All 17 fonts created in this method go to liberar_recursos_ticket on every page.
            ' fuente is the same object as textFont0, so it is passed only once.
            liberar_recursos_ticket(textfontNombreEmpre, textfontCifEmpre, textfontTelefonoEmpre, textfontDirec, textfontNombreCli, textfontCifCli, textfontTelefonoCli, textfontDirecCli,
                                   textFontgFechaHora, textFontNfact, textFontLocal, textFontMesa, textFontnComen, textFont0, bfont, font2, ffont2)
        End With
    End Sub

End Class
