' Prints a customer invoice on an A5 page. It draws a header, then a table of items split into
' groups with one subtotal per group, then a block with the discount, tax base, tax and grand
' total. Field values come from the invoice form, from this form and from Form1. The item lines
' come from MySQL: the group list is read on one connection, and each group's lines are read on a
' second connection while the first reader stays open. The language setting picks the label texts.
' Page breaks depend on the two class fields, which keep their values between PrintPage calls, and
' on the group query returning its rows in the same order each time.
Imports System.Drawing.Printing
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System
Imports System.IO.Ports
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports Microsoft.Win32


Partial Public Class tpv
    Inherits System.Windows.Forms.Form

#Region "Imprimir ticket_nuevo2"

    ''' <summary>
    ''' Where a designed invoice that runs past one page goes on: the group, counted from 1, and
    ''' how many of its lines the pages before printed. imprimir_Factura sets both to 0 before
    ''' each invoice.
    ''' </summary>
    Dim grupo_sigue, lineas_sigue As Integer

    ''' <summary>
    ''' PrintPage handler for the A5 invoice, drawn from the values already on the invoice form
    ''' and this form. Header fields go at absolute X/Y positions from My.Settings. Item lines
    ''' start at a fixed height and flow downward, group by group, onto further pages when they
    ''' pass 720. The totals block starts at a fixed height on the last page.
    ''' </summary>
    Private Sub prt_PrintFactura_A5_per_nuevo(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim posY As Single = e.MarginBounds.Top
        Dim alto As Single
        Dim total_t_impot As Double
        Dim FuenteEstandart As font
        Dim FuenteEstandart_mini As font
        Dim FuenteEstandart_pie As font

        ' The item table, the subtotals and the totals use 8-point Arial. The version footer uses
        ' 5-point Arial. Neither font comes from the settings.
        FuenteEstandart_mini = New Font("Arial", 8, FontStyle.Regular)
        FuenteEstandart_pie = New Font("Arial", 5, FontStyle.Regular)
        ' FuenteEstandart is the same Font object as the 8-point one. Changing this size changes
        ' the captions, item rows, subtotals and totals block together.
        FuenteEstandart = FuenteEstandart_mini

        Dim FuenteEmpresa As Font
        Dim FuenteCif_empre As font
        Dim Fuente_telefono_empre As font
        Dim FuenteDireco_empre As font
        Dim FuenteNCli As font
        Dim FuenteCif_cli As font
        Dim Fuente_telefono_cli As font
        Dim FuenteDireco_cli As font
        Dim FuenteFecha_hora As font
        Dim FuenteN_Fact As font
        Dim FuenteLocal As font
        Dim FuenteMesa As font
        Dim FuenteN_comen As font


        Dim T_topes As String

        With alta_facturas_A_clientes_tpv

        ' The series and the number are joined with a slash, so series "A" and number "15" give
        ' "A/15". Every language's invoice-number label appends this text right after its colon.
        T_topes = .serie_f.Text & "/" & .n_fact.Text


        ' Each header font is built from two settings: a family name and a size, which CSng
        ' converts. If the size setting holds text that is not numeric, this throws before
        ' anything is drawn on the page.
        FuenteEmpresa = New Font(My.Settings.t_fuen_empre, CSng(My.Settings.tama_fuen_empre))
        FuenteCif_empre = New Font(My.Settings.t_fuen_cif_empre, CSng(My.Settings.tama_fuen_cif_empre))
        Fuente_telefono_empre = New Font(My.Settings.t_fuen_telefono_empre, CSng(My.Settings.tama_fuen_telefono_empre))
        FuenteDireco_empre = New Font(My.Settings.t_fuen_direcc_empre, CSng(My.Settings.tama_fuen_direcc_empre))
        FuenteNCli = New Font(My.Settings.t_fuen_nom_cli, CSng(My.Settings.tama_fuen_nom_cli))
        FuenteCif_cli = New Font(My.Settings.t_fuen_cif_clie, CSng(My.Settings.tama_fuen_cif_clie))
        Fuente_telefono_cli = New Font(My.Settings.t_fuen_telefono_cli, CSng(My.Settings.tama_fuen_telefono_cli))
        FuenteDireco_cli = New Font(My.Settings.t_fuen_direcc_cli, CSng(My.Settings.tama_fuen_direcc_cli))
        FuenteFecha_hora = New Font(My.Settings.t_fuen_fecha_hora, CSng(My.Settings.tama_fuen_fecha_hora))
        FuenteN_Fact = New Font(My.Settings.t_fuen_n_fact, CSng(My.Settings.tama_fuen_n_fact))
        FuenteLocal = New Font(My.Settings.t_fuen_loc, CSng(My.Settings.tama_fuen_loc))
        FuenteMesa = New Font(My.Settings.t_fuen_mesa, CSng(My.Settings.tama_fuen_mesa))
        FuenteN_comen = New Font(My.Settings.t_fuen_n_comen, CSng(My.Settings.tama_fuen_n_comen))


        ' Each company field is drawn only when its visi_ flag is True, at its own x/y from the
        ' settings, so any field can be moved or hidden without affecting the others. The texts
        ' come from controls on this form.
        If My.Settings.visi_empre = True Then
            e.Graphics.DrawString(nempresa.Text, FuenteEmpresa, Brushes.Black, CSng(My.Settings.empre_x), CSng(My.Settings.empre_y))
            posY += FuenteEmpresa.GetHeight(e.Graphics)
            posY += alto
        End If
        If My.Settings.visi_cif_empre = True Then
            e.Graphics.DrawString(nif.Text, FuenteCif_empre, Brushes.Black, CSng(My.Settings.cif_empre_x), CSng(My.Settings.cif_empre_y))
            posY += FuenteCif_empre.GetHeight(e.Graphics)
            posY += alto
        End If
        If My.Settings.visi_telefono_empre = True Then
            e.Graphics.DrawString(telefono.Text, Fuente_telefono_empre, Brushes.Black, CSng(My.Settings.telefono_empre_x), CSng(My.Settings.telefono_empre_y))
            posY += Fuente_telefono_empre.GetHeight(e.Graphics)
            posY += alto
        End If
        If My.Settings.visi_direcc_empre = True Then
            e.Graphics.DrawString(direccion.Text, FuenteDireco_empre, Brushes.Black, CSng(My.Settings.direcc_empre_x), CSng(My.Settings.direcc_empre_y))
            posY += FuenteDireco_empre.GetHeight(e.Graphics)
            posY += alto
        End If

        'NOM CLI
        '*************************************************************************************************************
        '*************************************************************************************************************
        '*************************************************************************************************************
        Select Case My.Settings.idioma
            ' The client block is repeated per language. The branches differ only in the word that
            ' means "no client".
            Case "1"

                ' When ncli on this form shows "Ninguno", the whole client block is left out. The
                ' match is exact, so it works only when ncli was filled in the same language as
                ' the active setting.
                If ncli.Text = "Ninguno" Then
                Else
                    If My.Settings.visi_nom_cli = True Then
                        ' The client name is N_CLI and APE_CLI joined by one space. Like the other
                        ' client fields, it comes from the invoice form; only the no-client test
                        ' reads this form's ncli.
                        e.Graphics.DrawString(.N_CLI.Text & " " & .APE_CLI.Text, FuenteNCli, Brushes.Black, CSng(My.Settings.nombre_cli_x), CSng(My.Settings.Nombre_cli_y))
                        posY += FuenteNCli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_cif_clie = True Then
                        e.Graphics.DrawString(.DNI_CLI.Text, FuenteCif_cli, Brushes.Black, CSng(My.Settings.cif_clie_x), CSng(My.Settings.cif_clie_y))
                        posY += FuenteCif_cli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_telefono_cli = True Then
                        e.Graphics.DrawString(.tel_cli.Text, Fuente_telefono_cli, Brushes.Black, CSng(My.Settings.telefono_cli_x), CSng(My.Settings.telefono_cli_y))
                        posY += Fuente_telefono_cli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_direcc_cli = True Then
                        e.Graphics.DrawString(.DIRECC_CLI.Text, FuenteDireco_cli, Brushes.Black, CSng(My.Settings.direcc_cli_x), CSng(My.Settings.direcc_cli_y))
                        posY += FuenteDireco_cli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                End If

                '******************************************************************************************************************
            Case "2"
                ' In French the no-client word is "Aucun". The fields drawn and their positions
                ' are the same as in Spanish.
                If ncli.Text = "Aucun" Then
                Else
                    If My.Settings.visi_nom_cli = True Then
                        e.Graphics.DrawString(.N_CLI.Text & " " & .APE_CLI.Text, FuenteNCli, Brushes.Black, CSng(My.Settings.nombre_cli_x), CSng(My.Settings.Nombre_cli_y))
                        posY += FuenteNCli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_cif_clie = True Then
                        e.Graphics.DrawString(.DNI_CLI.Text, FuenteCif_cli, Brushes.Black, CSng(My.Settings.cif_clie_x), CSng(My.Settings.cif_clie_y))
                        posY += FuenteCif_cli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_telefono_cli = True Then
                        e.Graphics.DrawString(.tel_cli.Text, Fuente_telefono_cli, Brushes.Black, CSng(My.Settings.telefono_cli_x), CSng(My.Settings.telefono_cli_y))
                        posY += Fuente_telefono_cli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_direcc_cli = True Then
                        e.Graphics.DrawString(.DIRECC_CLI.Text, FuenteDireco_cli, Brushes.Black, CSng(My.Settings.direcc_cli_x), CSng(My.Settings.direcc_cli_y))
                        posY += FuenteDireco_cli.GetHeight(e.Graphics)
                        posY += alto

                    End If
                End If
            Case "3"
                ' In English the no-client word is "None". The four client fields use the same
                ' settings positions as in the other languages.
                If ncli.Text = "None" Then
                Else
                    If My.Settings.visi_nom_cli = True Then
                        e.Graphics.DrawString(.N_CLI.Text & " " & .APE_CLI.Text, FuenteNCli, Brushes.Black, CSng(My.Settings.nombre_cli_x), CSng(My.Settings.Nombre_cli_y))
                        posY += FuenteNCli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_cif_clie = True Then
                        e.Graphics.DrawString(.DNI_CLI.Text, FuenteCif_cli, Brushes.Black, CSng(My.Settings.cif_clie_x), CSng(My.Settings.cif_clie_y))
                        posY += FuenteCif_cli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_telefono_cli = True Then
                        e.Graphics.DrawString(.tel_cli.Text, Fuente_telefono_cli, Brushes.Black, CSng(My.Settings.telefono_cli_x), CSng(My.Settings.telefono_cli_y))
                        posY += Fuente_telefono_cli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_direcc_cli = True Then
                        e.Graphics.DrawString(.DIRECC_CLI.Text, FuenteDireco_cli, Brushes.Black, CSng(My.Settings.direcc_cli_x), CSng(My.Settings.direcc_cli_y))
                        posY += FuenteDireco_cli.GetHeight(e.Graphics)
                        posY += alto
                    End If

                End If
            ' Any idioma value other than "1", "2" or "3", including an empty one, falls back to
            ' the Spanish no-client test.
            Case Else
                If ncli.Text = "Ninguno" Then
                Else
                    If My.Settings.visi_nom_cli = True Then
                        e.Graphics.DrawString(.N_CLI.Text & " " & .APE_CLI.Text, FuenteNCli, Brushes.Black, CSng(My.Settings.nombre_cli_x), CSng(My.Settings.Nombre_cli_y))
                        posY += FuenteNCli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_cif_clie = True Then
                        e.Graphics.DrawString(.DNI_CLI.Text, FuenteCif_cli, Brushes.Black, CSng(My.Settings.cif_clie_x), CSng(My.Settings.cif_clie_y))
                        posY += FuenteCif_cli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                    If My.Settings.visi_telefono_cli = True Then
                        e.Graphics.DrawString(.tel_cli.Text, Fuente_telefono_cli, Brushes.Black, CSng(My.Settings.telefono_cli_x), CSng(My.Settings.telefono_cli_y))
                        posY += Fuente_telefono_cli.GetHeight(e.Graphics)
                        posY += alto

                    End If

                    If My.Settings.visi_direcc_cli = True Then
                        e.Graphics.DrawString(.DIRECC_CLI.Text, FuenteDireco_cli, Brushes.Black, CSng(My.Settings.direcc_cli_x), CSng(My.Settings.direcc_cli_y))
                        posY += FuenteDireco_cli.GetHeight(e.Graphics)
                        posY += alto
                    End If
                End If
        End Select


        'FECHA HORA
        '*************************************************************************************************************
        '*************************************************************************************************************
        '*************************************************************************************************************

        If My.Settings.visi_fecha_hora = True Then
            ' The printed date and time is the moment of printing, in the current culture's
            ' default format. It is not a date stored with the invoice, so printing the same
            ' invoice again shows the new time.
            e.Graphics.DrawString(Now.ToString, FuenteFecha_hora, Brushes.Black, CSng(My.Settings.fecha_hora_x), CSng(My.Settings.fecha_hora_y))
            posY += FuenteFecha_hora.GetHeight(e.Graphics)
            posY += alto
        End If


        'NUM FATURA
        '*************************************************************************************************************
        '*************************************************************************************************************
        '*************************************************************************************************************
        Select Case My.Settings.idioma
            ' Invoice number, shop/terminal, table and diner count share one language switch. Each
            ' field still has its own visibility flag and position.
            Case "1"

                If My.Settings.visi_n_fact = True Then
                    e.Graphics.DrawString("Factura Nº:" & T_topes, FuenteN_Fact, Brushes.Black, CSng(My.Settings.n_fact_x), CSng(My.Settings.n_fact_y))
                    posY += FuenteN_Fact.GetHeight(e.Graphics)
                    posY += alto
                End If

                'LOCAL
                If My.Settings.visi_loc = True Then
                    ' The shop name comes from Form1 and the terminal number from this form's
                    ' Ntpv. For example, shop "Centro" and terminal "2" print "Centro - Tpv Nº 2".
                    e.Graphics.DrawString(Form1.Local.Text & " " & "- Tpv" & " Nº " & Ntpv.Text, FuenteLocal, Brushes.Black, CSng(My.Settings.loc_x), CSng(My.Settings.loc_y))
                    posY += FuenteLocal.GetHeight(e.Graphics)
                    posY += alto
                End If

                'MESA
                If My.Settings.visi_mesa = True Then
                    ' The table is shown as dining room and table joined by a slash, both from the
                    ' invoice form, e.g. "Mesa: 1/12".
                    e.Graphics.DrawString("Mesa:" & " " & .comedor.Text & "/" & .mesa.Text, FuenteMesa, Brushes.Black, CSng(My.Settings.mesa_x), CSng(My.Settings.mesa_y))
                    posY += FuenteMesa.GetHeight(e.Graphics)
                    posY += alto
                End If

                'CANT COMENSALES
                If My.Settings.visi_n_comen = True Then
                    ' The diner count is printed exactly as typed on the invoice form. An empty
                    ' box prints only the label.
                    e.Graphics.DrawString("Nº Comensales: " & .n_comen.Text, FuenteN_comen, Brushes.Black, CSng(My.Settings.n_comen_x), CSng(My.Settings.n_comen_y))
                    posY += FuenteN_comen.GetHeight(e.Graphics)
                    posY += alto
                End If


            Case "2"

                If My.Settings.visi_n_fact = True Then
                    ' The French labels use the same positions and fonts as the Spanish ones. Only
                    ' the texts change.
                    e.Graphics.DrawString("N ° de facture:" & T_topes, FuenteN_Fact, Brushes.Black, CSng(My.Settings.n_fact_x), CSng(My.Settings.n_fact_y))
                    posY += FuenteN_Fact.GetHeight(e.Graphics)
                    posY += alto
                End If

                'LOCAL
                If My.Settings.visi_loc = True Then
                    e.Graphics.DrawString(Form1.Local.Text & " " & "- POS:" & " " & Ntpv.Text, FuenteLocal, Brushes.Black, CSng(My.Settings.loc_x), CSng(My.Settings.loc_y))
                    posY += FuenteLocal.GetHeight(e.Graphics)
                    posY += alto
                End If

                'MESA
                If My.Settings.visi_mesa = True Then
                    e.Graphics.DrawString("Table:" & " " & .comedor.Text & "/" & .mesa.Text, FuenteMesa, Brushes.Black, CSng(My.Settings.mesa_x), CSng(My.Settings.mesa_y))
                    posY += FuenteMesa.GetHeight(e.Graphics)
                    posY += alto
                End If

                'CANT COMENSALES
                If My.Settings.visi_n_comen = True Then
                    e.Graphics.DrawString("Nombre de Diners: " & .n_comen.Text, FuenteN_comen, Brushes.Black, CSng(My.Settings.n_comen_x), CSng(My.Settings.n_comen_y))
                    posY += FuenteN_comen.GetHeight(e.Graphics)
                    posY += alto
                End If

            Case "3"

                If My.Settings.visi_n_fact = True Then
                    ' The English labels are also drawn at the settings positions, so longer label
                    ' texts can run into neighbouring fields.
                    e.Graphics.DrawString("Invoice Number:" & T_topes, FuenteN_Fact, Brushes.Black, CSng(My.Settings.n_fact_x), CSng(My.Settings.n_fact_y))
                    posY += FuenteN_Fact.GetHeight(e.Graphics)
                    posY += alto
                End If

                'LOCAL
                If My.Settings.visi_loc = True Then
                    e.Graphics.DrawString(Form1.Local.Text & "- POS No." & Ntpv.Text, FuenteLocal, Brushes.Black, CSng(My.Settings.loc_x), CSng(My.Settings.loc_y))
                    posY += FuenteLocal.GetHeight(e.Graphics)
                    posY += alto
                End If

                'MESA
                If My.Settings.visi_mesa = True Then
                    e.Graphics.DrawString("Table:" & .comedor.Text & "/" & .mesa.Text, FuenteMesa, Brushes.Black, CSng(My.Settings.mesa_x), CSng(My.Settings.mesa_y))
                    posY += FuenteMesa.GetHeight(e.Graphics)
                    posY += alto
                End If

                'CANT COMENSALES
                If My.Settings.visi_n_comen = True Then
                    e.Graphics.DrawString("No. diners:" & .n_comen.Text, FuenteN_comen, Brushes.Black, CSng(My.Settings.n_comen_x), CSng(My.Settings.n_comen_y))
                    posY += FuenteN_comen.GetHeight(e.Graphics)
                    posY += alto
                End If



            ' Any other language value prints the Spanish labels, so an unset idioma still
            ' produces a complete header.
            Case Else

                If My.Settings.visi_n_fact = True Then
                    e.Graphics.DrawString("Factura Nº:" & T_topes, FuenteN_Fact, Brushes.Black, CSng(My.Settings.n_fact_x), CSng(My.Settings.n_fact_y))
                    posY += FuenteN_Fact.GetHeight(e.Graphics)
                    posY += alto
                End If


                'LOCAL
                If My.Settings.visi_loc = True Then
                    e.Graphics.DrawString(Form1.Local.Text & " " & "- Tpv" & " Nº " & Ntpv.Text, FuenteLocal, Brushes.Black, CSng(My.Settings.loc_x), CSng(My.Settings.loc_y))
                    posY += FuenteLocal.GetHeight(e.Graphics)
                    posY += alto
                End If

                'MESA
                If My.Settings.visi_mesa = True Then
                    e.Graphics.DrawString("Mesa:" & " " & .comedor.Text & "/" & .mesa.Text, FuenteMesa, Brushes.Black, CSng(My.Settings.mesa_x), CSng(My.Settings.mesa_y))
                    posY += FuenteMesa.GetHeight(e.Graphics)
                    posY += alto
                End If
                'CANT COMENSALES
                If My.Settings.visi_n_comen = True Then
                    e.Graphics.DrawString("Nº Comensales: " & .n_comen.Text, FuenteN_comen, Brushes.Black, CSng(My.Settings.n_comen_x), CSng(My.Settings.n_comen_y))
                    posY += FuenteN_comen.GetHeight(e.Graphics)
                    posY += alto

                End If

        End Select


        Dim FuenteDesarg As Font
        Dim FuenteDesarg_tpv As Font
        ' The 9-point bold font is used only for the grand total line. The 5-point font is used
        ' only for the final dot.
        FuenteDesarg = New Font("Arial", 9, FontStyle.Bold)
        FuenteDesarg_tpv = New Font("Arial", 5, FontStyle.Regular)
        Dim posy_art As Integer
        Dim posy_articulo As Integer
        posy_art = 195 'PosY art
        ' posy_articulo is the y of the next group caption. Because it is a local, every page,
        ' including continuation pages, starts its first caption at 155.
        posy_articulo = 155  'PosY detalle articulos

        Dim class_tablename As String
        Dim nombre_bd As String
        Dim tabla_table_temp As String

        ' The main connection is closed first if it exists, so that Open starts from a closed
        ' state. Any failure to open, including dbCon being Nothing, falls back to Form1.Conexion.
        If Form1.dbCon Is Nothing Then
        Else
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch ex As Exception
            Form1.Conexion()
        End Try

        ' All rows of grupo are read with no ORDER BY, and each page runs the query again. Page
        ' breaks record groups by their position in the result, so the server must return the same
        ' order on every page.
        class_tablename = "grupo"
        Dim tabla_table As String
        tabla_table = class_tablename

        Dim cmd As New MySqlCommand

        ' This reader stays open on dbCon for the whole group loop. A MySqlConnection serves one
        ' open reader at a time, so each group's lines are read on dbCon2.
        cmd.Connection = Form1.dbCon

        cmd.CommandText = "SELECT * FROM " & tabla_table & ";"
        cmd.CommandType = CommandType.Text

        Dim reader As IDataReader = cmd.ExecuteReader

        ' n_grupo is the 1-based position of the current group row on this page. n_linea is the
        ' 1-based position of a line within its group. Both are locals and start again from 0 on
        ' each page.
        Dim n_grupo, n_linea As Integer
        While reader.Read()
            ' A long invoice goes on on the next page: the groups printed on earlier pages are
            ' passed over, and a group whose caption and first line no longer fit starts the next.
            n_grupo += 1 : n_linea = 0
            ' Groups finished on earlier pages are skipped. The first page has grupo_sigue 0, so
            ' nothing is skipped there. The group a page stopped in is not skipped, so its caption
            ' is printed again at the top of the next page.
            If n_grupo < grupo_sigue Then Continue While
            ' For example, a caption at 680 puts its rule at 700 and its first line at 705, which
            ' still passes the 705 test, so it is printed. A caption at 695 would put its first
            ' line at 720, so the page breaks before the caption. lineas_sigue 0 records that none
            ' of this group's lines were printed.
            If posy_articulo > 680 Then grupo_sigue = n_grupo : lineas_sigue = 0 : e.HasMorePages = True : Exit While

            ' The caption row puts the group name at x 10 and the column headings at 320, 380 and
            ' 440. Then the row moves 20 down and a rule is drawn from x 10 to 560. Coordinates
            ' are in the printer Graphics' default unit, hundredths of an inch.
            Select Case My.Settings.idioma
                Case "1"
                    posY += alto
                    e.Graphics.DrawString(reader("descripcion"), FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_articulo)
                    e.Graphics.DrawString("Cant", FuenteEstandart, System.Drawing.Brushes.Black, 320, posy_articulo)
                    e.Graphics.DrawString("Unidad", FuenteEstandart, System.Drawing.Brushes.Black, 380, posy_articulo)
                    e.Graphics.DrawString("Importe", FuenteEstandart, System.Drawing.Brushes.Black, 440, posy_articulo)
                    posy_articulo += 20

                    e.Graphics.DrawLine(Pens.Black, 10, posy_articulo, 560, posy_articulo)
                Case "2"
                    posY += alto
                    e.Graphics.DrawString(reader("descripcion"), FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_articulo)
                    e.Graphics.DrawString("Quantité", FuenteEstandart, System.Drawing.Brushes.Black, 320, posy_articulo)
                    e.Graphics.DrawString("Unité", FuenteEstandart, System.Drawing.Brushes.Black, 380, posy_articulo)
                    e.Graphics.DrawString("Montant", FuenteEstandart, System.Drawing.Brushes.Black, 440, posy_articulo)
                    posy_articulo += 20

                    e.Graphics.DrawLine(Pens.Black, 10, posy_articulo, 560, posy_articulo)
                Case "3"
                    posY += alto
                    ' The English branch reads the grupo column "description", while the other
                    ' branches read "descripcion". The table must have the column the chosen
                    ' language asks for.
                    e.Graphics.DrawString(reader("description"), FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_articulo)
                    e.Graphics.DrawString("Qty", FuenteEstandart, System.Drawing.Brushes.Black, 320, posy_articulo)
                    e.Graphics.DrawString("Unity", FuenteEstandart, System.Drawing.Brushes.Black, 380, posy_articulo)
                    e.Graphics.DrawString("Amount", FuenteEstandart, System.Drawing.Brushes.Black, 440, posy_articulo)
                    posy_articulo += 20

                    e.Graphics.DrawLine(Pens.Black, 10, posy_articulo, 560, posy_articulo)

                Case Else
                    posY += alto
                    e.Graphics.DrawString(reader("descripcion"), FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_articulo)
                    e.Graphics.DrawString("Cant", FuenteEstandart, System.Drawing.Brushes.Black, 320, posy_articulo)
                    e.Graphics.DrawString("Unidad", FuenteEstandart, System.Drawing.Brushes.Black, 380, posy_articulo)
                    e.Graphics.DrawString("Importe", FuenteEstandart, System.Drawing.Brushes.Black, 440, posy_articulo)
                    posy_articulo += 20

                    e.Graphics.DrawLine(Pens.Black, 10, posy_articulo, 560, posy_articulo)

            End Select

            ' The first item line starts 5 below the rule. For example, caption at 155, rule at
            ' 175, first line at 180.
            posy_art = posy_articulo + 5

            Dim hora_mes_pag As String
            hora_mes_pag = Format(Now.Date, "yyyy/MM/dd")

            Dim verif_conm As String

            verif_conm = Form1.conn.Text

            Select Case verif_conm
                Case "1"

                    nombre_bd = "l_tickets_Apar"


                Case "2"

                    nombre_bd = "l_tickets_apar"

            End Select

            ' The temporary line table is named from this form's terminal, session and ticket
            ' numbers. For example, terminal 2, session 7 and ticket 31 give temp_linea_2_7_31.
            tabla_table_temp = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text

            Dim cmdb3 As New MySqlCommand

            ' dbCon2 is closed if it exists and is opened again for every group, then closed after
            ' that group's lines. Unlike dbCon, this Open has no Try around it.
            If Form1.dbCon2 Is Nothing Then
            Else
                Form1.dbCon2.Close()
            End If
            Form1.dbCon2.Open()

            cmdb3.Connection = Form1.dbCon2

            '.....................
            Select Case alta_facturas_A_clientes_tpv.tipo.Text
                ' Type "N" reads from the temporary table (columns articulo, cant, importe). Type
                ' "R" reads L_tickets for the ticket in ultitick.id_t (columns Desc_art, num_art,
                ' total_importe). Only these two types set a query.
                Case "N"

                    cmdb3.CommandText = "SELECT * FROM " & tabla_table_temp & " where grupo = @grupo;"
                    ' The group id from the grupo row is passed as text in a parameter. Only lines
                    ' whose grupo column matches it belong to this group.
                    cmdb3.Parameters.AddWithValue("@grupo", reader("id").ToString())
                Case "R"
                    cmdb3.CommandText = "SELECT ID,Desc_art,num_art,total_importe FROM L_tickets where (n_ticket = @n_ticket) and (grupo = @grupo);"
                    cmdb3.Parameters.AddWithValue("@n_ticket", ultitick.id_t.Text)
                    cmdb3.Parameters.AddWithValue("@grupo", reader("id").ToString())
            End Select


            cmdb3.CommandType = CommandType.Text

            Dim reader4 As IDataReader = cmdb3.ExecuteReader
            While reader4.Read()
                ' The lines of this group printed on the page before count in its subtotal only.
                n_linea += 1
                ' total_t_impot is a local that starts at 0 on each page. Lines skipped here must
                ' still add their amount, or a group split across pages would show only the second
                ' page's part in its subtotal. The amount column follows the type: importe for
                ' "N", total_importe for "R". For example, lineas_sigue 36 adds the first 36
                ' amounts silently, and the 37th line is printed at the top.
                If n_grupo = grupo_sigue And n_linea <= lineas_sigue Then total_t_impot += Math.Round(CDbl(reader4(If(.tipo.Text = "N", "importe", "total_importe"))), 2) : Continue While
                ' A group whose caption is at 155 fits lines at 180, 195 and so on up to 705: 36
                ' lines. The 37th would be at 720 and triggers the break. n_linea - 1 counts every
                ' line of the group printed on all pages so far, so a second break in the same
                ' group resumes at the right line.
                If posy_art > 705 Then grupo_sigue = n_grupo : lineas_sigue = n_linea - 1 : e.HasMorePages = True : Exit While

                '--------------
                Select Case alta_facturas_A_clientes_tpv.tipo.Text
                    Case "N"
                        ' A line with an empty quantity is drawn with a "-> " prefix. Mid keeps 30
                        ' characters including the prefix, so such lines show at most 27
                        ' characters of the article, and other lines show 30.
                        If reader4("CANT") = "" Then

                            e.Graphics.DrawString(Mid("-> " & reader4("articulo"), 1, 30), FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                        Else
                            e.Graphics.DrawString(Mid(reader4("articulo"), 1, 30), FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                        End If

                        ' The quantity is printed at x 340 exactly as stored, without any number
                        ' formatting.
                        e.Graphics.DrawString(reader4("cant"), FuenteEstandart, System.Drawing.Brushes.Black, 340, posy_art)

                        Dim posXpre As Integer
                        posXpre = 445

                        Dim prec_t As String
                        ' The amount is kept as text for display. The subtotal adds it through
                        ' CDbl, which parses with the current culture, rounded to 2 decimals.
                        prec_t = reader4("importe")
                        'comprobamos si preci_t tine coma
                        total_t_impot += Math.Round(CDbl(prec_t), 2)

                        '////////////////////////////////////////////////////////////////////////////////////////////
                        Dim IntPos As Integer = 0
                        Dim tok_t As String = ""
                        Dim IntTamCadena As Integer = 0
                        IntTamCadena = Len(Int(prec_t))
                        Dim cont_comas As Integer = 0
                        Dim coma_detec As Boolean = False
                        Dim dec_part As String = ""


                        ' The scan counts the comma and every non-space character after it, within
                        ' the first Len(Int(prec_t)) characters. For example, a scanned "12,5"
                        ' counts 2, "12," counts 1, and "12" counts 0.
                        For IntPos = 1 To IntTamCadena
                            tok_t = Mid(prec_t, IntPos, 1)
                            If (tok_t = "," Or coma_detec = True) Then
                                If (tok_t <> "" And tok_t <> " ") Then

                                    cont_comas += 1
                                    coma_detec = True
                                    dec_part += tok_t

                                Else
                                End If
                            Else
                            End If
                        Next
                        ' Padding by count: 2 (one decimal) adds "0" to give "12,50"; 1 (bare
                        ' comma) adds "00"; 0 (no comma) adds ",00" to give "12,00". Any count of
                        ' 3 or more leaves the text as it is.
                        If cont_comas = 2 Then
                            prec_t += "0"

                        End If
                        If cont_comas = 1 Then
                            prec_t += "00"

                        End If
                        If cont_comas = 0 Then
                            prec_t += ",00"

                        End If

                        '********************************************************************************************
                        '******************************************************************************************
                        '******************************************************************************************
                        'aqui calculamos el precio por unidad!!
                        Dim prec_unit As String
                        Dim cant As String
                        cant = reader4("cant")
                        If cant <> "" Then
                            ' Dividing the padded text by the quantity converts it to a number
                            ' using the current culture. The result is rounded and then turned
                            ' back into text. For example, "10,00" and quantity "4" give 2.5,
                            ' which in a comma culture becomes "2,5" and is then padded to "2,50".
                            ' Arrow lines have no quantity, so they get no unit price.
                            prec_unit = Math.Round(prec_t / CDbl(reader4("cant")), 2)

                            '////////////////////////////////////////////////////////////////////////////////////////////
                            Dim IntPos2 As Integer = 0
                            Dim tok_t2 As String = ""
                            Dim IntTamCadena2 As Integer = 0
                            IntTamCadena2 = Len(Int(prec_unit))
                            Dim cont_comas2 As Integer = 0
                            Dim coma_detec2 As Boolean = False
                            Dim dec_part2 As String = ""


                            ' The unit price is padded with the same comma count as the amount, so
                            ' both columns show two decimals.
                            For IntPos2 = 1 To IntTamCadena2
                                tok_t2 = Mid(prec_unit, IntPos2, 1)
                                If (tok_t2 = "," Or coma_detec2 = True) Then
                                    If (tok_t2 <> "" And tok_t2 <> " ") Then

                                        cont_comas2 += 1
                                        coma_detec2 = True
                                        dec_part2 += tok_t2

                                    Else
                                    End If
                                Else
                                End If
                            Next
                            If cont_comas2 = 2 Then
                                prec_unit += "0"

                            End If
                            If cont_comas2 = 1 Then
                                prec_unit += "00"

                            End If
                            If cont_comas2 = 0 Then
                                prec_unit += ",00"

                            End If
                            '******************************************************************************************
                            '******************************************************************************************
                            '******************************************************************************************

                            Dim posXunit As Integer

                            ' Unit prices are right-aligned by choosing the x from the text
                            ' length. "2,50" goes at 393 and "12,50" at 387; each extra character
                            ' moves the text about 6 to the left, down to 370 at 8 characters.
                            ' Longer text matches no case, so posXunit keeps its default of 0.
                            Select Case Len(prec_unit) - 4
                                Case 0
                                    posXunit = 393
                                Case 1
                                    posXunit = 387
                                Case 2
                                    posXunit = 380
                                Case 3
                                    posXunit = 375
                                Case 4
                                    posXunit = 370

                            End Select

                            e.Graphics.DrawString(prec_unit, FuenteEstandart, System.Drawing.Brushes.Black, posXunit, posy_art)

                        Else
                        End If
                        '%%%%%%%%%%%%

                        Select Case Len(prec_t) - 4
                            ' The amount is right-aligned the same way, e.g. "2,50" at 468 and
                            ' "1234,50" at 450. Text longer than 8 characters matches no case and
                            ' keeps the starting value of 445.
                            Case 0
                                posXpre = 468
                            Case 1
                                posXpre = 462
                            Case 2
                                posXpre = 455
                            Case 3
                                posXpre = 450
                            Case 4
                                posXpre = 445

                        End Select
                        e.Graphics.DrawString(prec_t, FuenteEstandart, System.Drawing.Brushes.Black, posXpre, posy_art)

                        ' Item rows are 15 apart. This step is what the 705 test checks before
                        ' drawing the next line.
                        posy_art = posy_art + 15

                    Case "R"
                        ' The "R" branch repeats the "N" layout with the L_tickets columns:
                        ' Num_art for the arrow test and quantity, desc_Art for the text, and
                        ' total_importe for the amount.
                        If reader4("Num_art") = "" Then

                            e.Graphics.DrawString(Mid("-> " & reader4("desc_Art"), 1, 30), FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                        Else
                            e.Graphics.DrawString(Mid(reader4("desc_Art"), 1, 30), FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                        End If

                        e.Graphics.DrawString(reader4("Num_art"), FuenteEstandart, System.Drawing.Brushes.Black, 340, posy_art)

                        Dim posXpre2 As Integer
                        posXpre2 = 445

                        Dim prec_t2 As String
                        prec_t2 = reader4("total_importe")
                        'comprobamos si preci_t tine coma
                        total_t_impot += Math.Round(CDbl(prec_t2), 2)

                        '////////////////////////////////////////////////////////////////////////////////////////////
                        Dim IntPos As Integer = 0
                        Dim tok_t As String = ""
                        Dim IntTamCadena As Integer = 0
                        IntTamCadena = Len(Int(prec_t2))
                        Dim cont_comas As Integer = 0
                        Dim coma_detec As Boolean = False
                        Dim dec_part As String = ""


                        Dim num_art As String
                        num_art = reader4("num_art")

                        '********************************************************************************************
                        '******************************************************************************************
                        '******************************************************************************************
                        'aqui calculamos el precio por unidad!!
                        Dim prec_unit As String
                        If num_art <> "" Then
                            ' Here the unit price is computed from the amount before it is padded.
                            ' The result is the same as dividing the padded text. For example, "9"
                            ' and quantity "2" give "4,5", which is padded to "4,50".
                            prec_unit = Math.Round(prec_t2 / CDbl(reader4("num_art")), 2)

                            '////////////////////////////////////////////////////////////////////////////////////////////
                            Dim IntPos2 As Integer = 0
                            Dim tok_t2 As String = ""
                            Dim IntTamCadena2 As Integer = 0
                            IntTamCadena2 = Len(Int(prec_unit))
                            Dim cont_comas2 As Integer = 0
                            Dim coma_detec2 As Boolean = False
                            Dim dec_part2 As String = ""


                            For IntPos2 = 1 To IntTamCadena2
                                tok_t2 = Mid(prec_unit, IntPos2, 1)
                                If (tok_t2 = "," Or coma_detec2 = True) Then
                                    If (tok_t2 <> "" And tok_t2 <> " ") Then

                                        cont_comas2 += 1
                                        coma_detec2 = True
                                        dec_part2 += tok_t2

                                    Else
                                    End If
                                Else
                                End If
                            Next
                            If cont_comas2 = 2 Then
                                prec_unit += "0"

                            End If
                            If cont_comas2 = 1 Then
                                prec_unit += "00"

                            End If
                            If cont_comas2 = 0 Then
                                prec_unit += ",00"

                            End If
                            '******************************************************************************************
                            '******************************************************************************************
                            '******************************************************************************************

                            Dim posXunit As Integer

                            Select Case Len(prec_unit) - 4
                                Case 0
                                    posXunit = 393
                                Case 1
                                    posXunit = 387
                                Case 2
                                    posXunit = 380
                                Case 3
                                    posXunit = 375
                                Case 4
                                    posXunit = 370

                            End Select
                            e.Graphics.DrawString(prec_unit, FuenteEstandart, System.Drawing.Brushes.Black, posXunit, posy_art)
                        Else
                        End If

                        'AQUI ACABA EL PRECIO POR UNIDAD
                        '******************************************************************************************
                        'AQUI EMPIEZA EL IMPORTE TOTAL PRODUCTO

                        For IntPos = 1 To IntTamCadena
                            tok_t = Mid(prec_t2, IntPos, 1)
                            If (tok_t = "," Or coma_detec = True) Then
                                If (tok_t <> "" And tok_t <> " ") Then

                                    cont_comas += 1
                                    coma_detec = True
                                    dec_part += tok_t

                                Else
                                End If
                            Else
                            End If
                        Next
                        If cont_comas = 2 Then
                            prec_t2 += "0"

                        End If
                        If cont_comas = 1 Then
                            prec_t2 += "00"

                        End If
                        If cont_comas = 0 Then
                            prec_t2 += ",00"

                        End If
                        '********************************************************************************************
                        '******************************************************************************************
                        '******************************************************************************************

                        Select Case Len(prec_t2) - 4
                            Case 0
                                posXpre2 = 468
                            Case 1
                                posXpre2 = 462
                            Case 2
                                posXpre2 = 455
                            Case 3
                                posXpre2 = 450
                            Case 4
                                posXpre2 = 445

                        End Select
                        e.Graphics.DrawString(prec_t2, FuenteEstandart, System.Drawing.Brushes.Black, posXpre2, posy_art)
                        posy_art = posy_art + 15
                End Select


            End While
            ' The line reader and dbCon2 are closed before the next group opens them again, so
            ' each group starts with a fresh connection.
            reader4.Close()
            reader4 = Nothing
            Form1.dbCon2.Close()
            ' When the lines stopped for a page break, the group loop ends without drawing a
            ' subtotal. A split group's subtotal appears only on the page with its last line.
            If e.HasMorePages Then Exit While

            Dim prec_t3 As String
            ' The subtotal is turned into text in the current culture and padded like the line
            ' amounts. An empty group sums to 0, giving "0" and then "0,00".
            prec_t3 = total_t_impot

            '////////////////////////////////////////////////////////////////////////////////////////////
            Dim IntPos3 As Integer = 0
            Dim tok_t3 As String = ""
            Dim IntTamCadena3 As Integer = 0
            IntTamCadena3 = Len(Int(prec_t3))
            Dim cont_comas3 As Integer = 0
            Dim coma_detec3 As Boolean = False
            Dim dec_part3 As String = ""


            For IntPos3 = 1 To IntTamCadena3
                tok_t3 = Mid(prec_t3, IntPos3, 1)
                If (tok_t3 = "," Or coma_detec3 = True) Then
                    If (tok_t3 <> "" And tok_t3 <> " ") Then

                        cont_comas3 += 1
                        coma_detec3 = True
                        dec_part3 += tok_t3

                    Else
                    End If
                Else
                End If
            Next
            If cont_comas3 = 2 Then
                prec_t3 += "0"

            End If
            If cont_comas3 = 1 Then
                prec_t3 += "00"

            End If
            If cont_comas3 = 0 Then
                prec_t3 += ",00"

            End If

            ' The subtotal goes at x 60, right below the group's last line. For example, three
            ' lines at 180, 195 and 210 put the subtotal at 225, followed by Form1's currency
            ' symbol.
            e.Graphics.DrawString(CStr("Sub Total " & reader("descripcion") & " = " & prec_t3 & " " & Form1.simbolo_moneda.Text), FuenteEstandart, System.Drawing.Brushes.Black, 60, posy_art)

            ' Resetting the sum keeps each group's subtotal separate. The next caption goes 20
            ' below the subtotal, e.g. at 245.
            total_t_impot = 0
            posy_articulo = posy_art + 20

        End While
        reader.Close()
        ' Both connections end the page closed, whether the loop finished or stopped for a page
        ' break.
        Form1.dbCon.Close()
        ' The totals go on the last page only.
        If e.HasMorePages Then Exit Sub

        ' The discount, tax and total block starts at a fixed 735, below the last item line.
        posy_art = 720
        posy_art = posy_art + 15

        ' When this form's dto is larger than ndto and ndto is not "0", ndto is overwritten with
        ' dto. The form keeps that value after printing. For example, dto 10 and ndto 5 print
        ' "10%". When ndto is "0", it is left alone.
        If CDbl(dto.Text) > CDbl(ndto.Text) And ndto.Text <> "0" Then

            ndto.Text = dto.Text
        End If


        Select Case My.Settings.idioma
            Case "1"

                ' Only the exact text "0" hides the discount line. Any other value in ndto is
                ' printed with a percent sign.
                If ndto.Text <> "0" Then
                    e.Graphics.DrawString("Dto: " & ndto.Text & "%", FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                    posy_art = posy_art + 15
                End If

                ' The tax base and tax are taken as text from the invoice form. Nothing here
                ' recomputes them from the printed lines or subtotals.
                e.Graphics.DrawString("Base Imponible: " & .base_i.Text & " " & Form1.simbolo_moneda.Text, FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                posy_art = posy_art + 15
                e.Graphics.DrawString("Iva (" & .iva.Text & " %): " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)

            Case "2"
                If ndto.Text <> "0" Then
                    e.Graphics.DrawString("Rabais: " & ndto.Text & "%", FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                    posy_art = posy_art + 15
                End If
                e.Graphics.DrawString("Assiette fiscale: " & .base_i.Text & " " & Form1.simbolo_moneda.Text, FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                posy_art = posy_art + 15
                e.Graphics.DrawString("Impôt (" & .iva.Text & " %): " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)

            Case "3"
                If ndto.Text <> "0" Then
                    e.Graphics.DrawString("Discount:" & ndto.Text & "%", FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                    posy_art = posy_art + 15
                End If
                ' The English labels are joined to their values without a separating space.
                e.Graphics.DrawString("Taxable" & .base_i.Text & "" & Form1.simbolo_moneda.Text, FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                posy_art = posy_art + 15
                e.Graphics.DrawString("VAT (" & .iva.Text & "%) " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
            Case Else
                If ndto.Text <> "0" Then
                    e.Graphics.DrawString("Dto: " & ndto.Text & "%", FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                    posy_art = posy_art + 15
                End If
                e.Graphics.DrawString("Base Imponible: " & .base_i.Text & " " & Form1.simbolo_moneda.Text, FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
                posy_art = posy_art + 15
                e.Graphics.DrawString("Iva (" & .iva.Text & " %): " & .imp_iva.Text & " " & Form1.simbolo_moneda.Text, FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)


        End Select
        ' With a discount, the rows fall at 735 (discount), 750 (base), 765 (tax) and 780 (total).
        ' Without one, base, tax and total move up to 735, 750 and 765.
        posy_art = posy_art + 15
        Dim prec_total As String
        ' The grand total comes from the invoice form's total box. It is padded with the same
        ' comma rule as the line amounts.
        prec_total = .total.Text
        '////////////////////////////////////////////////////////////////////////////////////////////
        Dim IntPos4 As Integer = 0
        Dim tok_t4 As String = ""
        Dim IntTamCadena4 As Integer = 0
        IntTamCadena4 = Len(Int(prec_total))
        Dim cont_comas4 As Integer = 0
        Dim coma_detec4 As Boolean = False
        Dim dec_part4 As String = ""


        ' The same character scan as the amounts: a bare comma gets "00", one decimal gets "0",
        ' and no comma gets ",00".
        For IntPos4 = 1 To IntTamCadena4
            tok_t4 = Mid(prec_total, IntPos4, 1)
            If (tok_t4 = "," Or coma_detec4 = True) Then
                If (tok_t4 <> "" And tok_t4 <> " ") Then

                    cont_comas4 += 1
                    coma_detec4 = True
                    dec_part4 += tok_t4

                Else
                End If
            Else
            End If
        Next
        If cont_comas4 = 2 Then
            prec_total += "0"

        End If
        If cont_comas4 = 1 Then
            prec_total += "00"

        End If
        If cont_comas4 = 0 Then
            prec_total += ",00"

        End If
        '****************************************************************
        Select Case My.Settings.idioma
            Case "1"
                ' Only the grand total uses the 9-point bold font; the rows above it use 8-point
                ' regular.
                e.Graphics.DrawString("TOTAL IMPORTE: " & prec_total & " " & Form1.simbolo_moneda.Text, FuenteDesarg, System.Drawing.Brushes.Black, 10, posy_art)
            Case "2"
                e.Graphics.DrawString("MONTANT TOTAL: " & prec_total & " " & Form1.simbolo_moneda.Text, FuenteDesarg, System.Drawing.Brushes.Black, 10, posy_art)
            Case "3"
                e.Graphics.DrawString("TOTAL AMOUNT: " & prec_total & " " & Form1.simbolo_moneda.Text, FuenteDesarg, System.Drawing.Brushes.Black, 10, posy_art)

            Case Else
                e.Graphics.DrawString("TOTAL IMPORTE: " & prec_total & " " & Form1.simbolo_moneda.Text, FuenteDesarg, System.Drawing.Brushes.Black, 10, posy_art)
        End Select



        posy_art = posy_art + 15
        Dim n_cuenta_boolean As String
        ' The bank account line is printed only when Impri_n_cuenta is the text "1". The number
        ' comes from the empresa form.
        n_cuenta_boolean = My.Settings.Impri_n_cuenta
        '---------------------------------------------------------
        'Mostramos el numero de cuenta.
        If n_cuenta_boolean = "1" Then
            e.Graphics.DrawString(empresa.n_cuenta.Text, FuenteEstandart, System.Drawing.Brushes.Black, 10, posy_art)
            posy_art = posy_art + 15
        End If

        ' The version footer uses the 5-point font, 15 below the total, or below the account line
        ' when that is printed.
        e.Graphics.DrawString(("D-TPV " & Form1.ver.Text), FuenteEstandart_pie, System.Drawing.Brushes.Black, 10, posy_art)
        posy_art = posy_art + 10

        'AQUI SE LE DA AL PAPEL EL MARGEN CORTE.

        posy_art = posy_art + 150
        ' The dot is drawn 160 below the footer line. It is the last mark on the page.
        e.Graphics.DrawString(("."), FuenteDesarg_tpv, System.Drawing.Brushes.Black, 10, posy_art)
        posy_art = posy_art + 10

        ' This was the last page.
        e.HasMorePages = False

        ' dbCon2 is closed again as the last step on the page that prints the totals.
        Form1.dbCon2.Close()
        End With
    End Sub
#End Region
End Class
