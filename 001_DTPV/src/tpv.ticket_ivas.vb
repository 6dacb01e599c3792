Imports System.Drawing.Printing
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports System.Web
Imports System.Security.Cryptography
Imports System
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Imaging
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

#Region "Impresion mejorada"
    ''' <summary>
    ''' PrintPage handler that draws the whole receipt in one pass. Vertical placement follows at;
    ''' each drawn line advances it by 15 to 35. The sale lines are read live from the ticket's
    ''' temporary table while printing.
    ''' </summary>
    Private Sub prt_PrintPage_ivas(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'con_productos n datos del cliente
        Dim Ypos As Double = e.MarginBounds.Top
        ' fuente_1 is the 8-point body font. Through fnt_pendiente it draws the header, the column
        ' headings, the sale lines, the balances and the footer texts. It is disposed at the end
        ' of the handler together with fnt and fntx.
        Dim fuente_1 As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim fuente_2 As Font = New Font("Arial", 7, FontStyle.Regular)
        ' The ticket number is copied once at the start, and the ticket heading of every language
        ' branch reads it from this copy.
        Dim num_tick As String = Nticket.Text
        Dim fnt_pendiente As Font
        ' imp_real holds one discounted line's saving only long enough to add it to imp_dto_total.
        ' It is set back to 0 right after.
        Dim imp_real As Double
        ' imp_dto_total is the sum, over discounted lines, of imp_sin_dto minus importe. It is
        ' printed as the amount saved by line discounts.
        Dim imp_dto_total As Double
        Dim imp_dto_total_linea As Double
        ' dto_total starts at 0 and only rises when a line's dto_linea is higher. It stays 0 when
        ' no line is discounted, and the whole savings block is then skipped.
        Dim dto_total As Double
        ' Seven gross accumulators, one per iva bucket "0" to "6". As Doubles they start at 0, so
        ' a bucket with no lines keeps 0 and fails its "> 0" test in the tax section.
        Dim imp_pro_iva0 As Double
        Dim imp_pro_iva1 As Double
        Dim imp_pro_iva2 As Double
        Dim imp_pro_iva3 As Double
        Dim imp_pro_iva4 As Double
        Dim imp_pro_iva5 As Double
        Dim imp_pro_iva6 As Double
        ' IVA is a String. The divisor 1 + rate/100 is stored as text in the current culture and
        ' converted back to a number when the bucket total is divided by it.
        Dim IVA As String
        Dim desp_iva As String
        ' mate_total_sin_iva keeps the formatted taxable base as text. It is printed directly, and
        ' converted back to a number when the tax is worked out as gross minus base.
        Dim mate_total_sin_iva As String
        Dim suma_decimales As String
        ' inicio marks that the discount scan has met its comma. Once True it stays True, so every
        ' later character in the scanned range is counted as a decimal.
        Dim inicio As Boolean = False
        ' coma is the matching flag for the paid-amount scan and the change scan. Because it is
        ' shared, it has to be reset between them.
        Dim coma As Boolean = False
        Dim valida_carga As Boolean
        Dim dto_total_txt As String
        ' at is the running vertical position in page units for every element of the receipt. It
        ' starts at 10 without a logo, or 120 with one, and only grows.
        Dim at As Integer

        ' When impri_image is "1", PictureBox3 must hold an image, since its size is read here.
        If Me.impri_image.Text = "1" Then
            Dim al200 As Integer = Me.PictureBox3.Image.Width
            Dim ai200 As Integer = Me.PictureBox3.Image.Height
            ' Any value of impri_image_200 other than "1", including an empty one, selects the
            ' 100x100 square logo. "1" selects the 200x100 wide logo.
            If Not impri_image_200.Text = "1" Then
                ' The left offset centres the drawn width in a 270-wide strip, e.g. width
                ' 100 gives 85. The image is drawn at 100 or 200 wide, whatever its own width.
                Dim m_ancho As Integer = CInt((270 - 100) / 2)
                ' DrawImage with an explicit width and height scales the picture into a 100x100
                ' box at x 85, y 10. A picture that is not square is stretched to fit.
                e.Graphics.DrawImage(PictureBox3.Image, m_ancho, 10, 100, 100)
            Else
                ' (270 - 200) / 2 = 35, so the wide logo spans x 35 to 235 inside the 270-wide
                ' strip.
                Dim m_ancho200 As Integer = CInt((270 - 200) / 2)
                e.Graphics.DrawImage(PictureBox3.Image, m_ancho200, 10, 200, 100)
            End If
            ' Text starts 20 below the 100 the image is drawn at, whatever its own height.
            at = 100 + 20 ''suma el alto del logo para empezar a escribir los datos
        Else
            ' Without a logo, the company name starts at y 10, the same top the logo would use.
            at = 10
        End If

        ' fnt_pendiente refers to the same Font object as fuente_1, not a copy. Disposing fuente_1
        ' at the end therefore also ends fnt_pendiente.
        fnt_pendiente = fuente_1
        Dim fuente_altura As Single
        ' The height of the 8-point font is measured on the printer's own Graphics, so the value
        ' depends on the device resolution.
        fuente_altura = fnt_pendiente.GetHeight(e.Graphics)
        Dim fnt As Font
        ' The bold 9-point font is used for the company name, the total, the amount paid and the
        ' change, so the key figures stand out.
        fnt = New Font("Arial", 9, FontStyle.Bold)

        Dim fntx As Font
        ' The 5-point font is used for the tax breakdown, the version stamp and the trailing dot.
        fntx = New Font("Arial", 5, FontStyle.Regular)

        'empresa
        e.Graphics.DrawString(Me.nempresa.Text, fnt, Brushes.Black, 10, at)

        Ypos += fnt.GetHeight(e.Graphics)


        ' Each header row is 15 units below the previous one, starting with the row under the
        ' company name.
        at = at + 15

        Ypos += fuente_altura
        ' idioma "1" is Spanish, "2" French and "3" English. Any other value falls back to the
        ' Spanish texts, and every later language switch follows the same rule.
        Dim idi21 As String = My.Settings.idioma
        ' Spanish header, in order: local and POS number, date, ticket number, NIF, address, city,
        ' phone, seller and customer. Every row is placed at the current at and then moves it down
        ' 15.
        If idi21 = "1" Then
            '23-03-2018 ponemos local antes de la tpv y numero de tpv
            e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & ntpv.Text, fnt_pendiente, Brushes.Black, 10, at)
            at = at + 15
            Ypos += fuente_altura
            'fecha
            e.Graphics.DrawString(Date.Now.ToString, fnt_pendiente, Brushes.Black, 10, at)
            at = at + 15
            'tiket
            e.Graphics.DrawString(opciones.txt_ticket.Text & " " & num_tick, fnt_pendiente, Brushes.Black, 10, at)
            at = at + 15
            Ypos += fuente_altura
            'nif
            e.Graphics.DrawString("NIF: " & Me.nif.Text, fnt_pendiente, Brushes.Black, 10, at)
            at = at + 15
            Ypos += fuente_altura
            ' The address and the city print bare, without a label, each on its own 15-unit row.
            e.Graphics.DrawString(Me.direccion.Text, fnt_pendiente, Brushes.Black, 10, at)
            at = at + 15
            Ypos += fuente_altura
            e.Graphics.DrawString(Me.ciudad.Text, fnt_pendiente, Brushes.Black, 10, at)
            at = at + 15
            Ypos += fuente_altura
            e.Graphics.DrawString("TFNO: " & Me.telefono.Text, fnt_pendiente, Brushes.Black, 10, at)
            at = at + 15
            Ypos += fuente_altura
            e.Graphics.DrawString("Le atendio: " & Me.Nvend.Text, fnt_pendiente, Brushes.Black, 10, at)
            at = at + 15
            ' The walk-in customer is detected by the literal shown in ncli for this language:
            ' "Ninguno", "Aucun" or "None". A different placeholder prints as a named customer.
            If Me.ncli.Text = "Ninguno" Then
                e.Graphics.DrawString("Cliente: Contado", fnt_pendiente, Brushes.Black, 10, at)
            Else
                ' A named customer prints first name and surname joined by one space. With an
                ' empty APEL_CLI only the first name is visible.
                e.Graphics.DrawString("Cliente: " & ncli.Text & " " & APEL_CLI.Text, fnt_pendiente, Brushes.Black, 10, at)
            End If

            ' The extra 35 leaves a gap between the header block and the article heading.
            at = at + 35
            Ypos += fuente_altura
            ' at is not moved after this heading, so the quantity and amount headings drawn next
            ' share its row.
            e.Graphics.DrawString("Articulo", fnt_pendiente, Brushes.Black, 10, at)
        Else
            ' The French header follows the same row order as the Spanish one. The ticket row uses
            ' a fixed "Numéro de billet" label instead of the opciones prefix.
            If idi21 = "2" Then
                '23-03-2018 ponemos local antes de la tpv y numero de tpv
                e.Graphics.DrawString(Form1.Local.Text & " - POS: " & ntpv.Text, fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
                Ypos += fuente_altura
                'fecha
                e.Graphics.DrawString(Date.Now.ToString, fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
                ' tiket
                e.Graphics.DrawString("Numéro de billet: " & num_tick, fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
                Ypos += fuente_altura
                ' NIF
                e.Graphics.DrawString("Document d'identité: " & Me.nif.Text, fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15

                Ypos += fuente_altura
                'Direccion
                e.Graphics.DrawString(Me.direccion.Text, fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
                Ypos += fuente_altura
                e.Graphics.DrawString(Me.ciudad.Text, fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
                Ypos += fuente_altura
                'telefono
                e.Graphics.DrawString("Téléphone: " & Me.telefono.Text, fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
                Ypos += fuente_altura
                'nomnbre vendedor
                e.Graphics.DrawString("Vendeur: " & Me.Nvend.Text, fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
                ' Only the exact text "Aucun" prints as a cash sale in French. "Ninguno" would
                ' print as a named customer here.
                If Me.ncli.Text = "Aucun" Then
                    e.Graphics.DrawString("Client: Cash", fnt_pendiente, Brushes.Black, 10, at)
                Else
                    e.Graphics.DrawString("Client: " & ncli.Text & " " & APEL_CLI.Text, fnt_pendiente, Brushes.Black, 10, at)
                End If

                at = at + 35
                Ypos += fuente_altura
                e.Graphics.DrawString("Produit", fnt_pendiente, Brushes.Black, 10, at)
            Else
                ' The English header uses the same row order, with fixed English labels and "None"
                ' as the walk-in placeholder.
                If idi21 = "3" Then
                    '23-03-2018 ponemos local antes de la tpv y numero de tpv
                    e.Graphics.DrawString(Form1.Local.Text & "- POS No." & ntpv.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    'fecha
                    e.Graphics.DrawString(Date.Now.ToString, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    ' tiket
                    e.Graphics.DrawString("Ticket Number:" & num_tick, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    ' NIF
                    e.Graphics.DrawString("Identify Card: " & Me.nif.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15

                    Ypos += fuente_altura
                    'Direccion
                    e.Graphics.DrawString(Me.direccion.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    e.Graphics.DrawString(Me.ciudad.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    'telefono
                    e.Graphics.DrawString("Phone:" & Me.telefono.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    'nomnbre vendedor
                    e.Graphics.DrawString("Vendor:" & Me.Nvend.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    ' Only the exact text "None" prints as a cash sale in English.
                    If Me.ncli.Text = "None" Then
                        e.Graphics.DrawString("Client: Cash", fnt_pendiente, Brushes.Black, 10, at)
                    Else
                        e.Graphics.DrawString("Client:" & ncli.Text & " " & APEL_CLI.Text, fnt_pendiente, Brushes.Black, 10, at)
                    End If

                    at = at + 35
                    Ypos += fuente_altura
                    e.Graphics.DrawString("Item", fnt_pendiente, Brushes.Black, 10, at)
                Else
                    '23-03-2018 ponemos local antes de la tpv y numero de tpv
                    e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & ntpv.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    'fecha
                    e.Graphics.DrawString(Date.Now.ToString, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    'tiket
                    e.Graphics.DrawString(opciones.txt_ticket.Text & " " & num_tick, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    'nif
                    e.Graphics.DrawString("NIF: " & Me.nif.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    e.Graphics.DrawString(Me.direccion.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    e.Graphics.DrawString(Me.ciudad.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    e.Graphics.DrawString("TFNO: " & Me.telefono.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    Ypos += fuente_altura
                    e.Graphics.DrawString("Le atendio: " & Me.Nvend.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    If Me.ncli.Text = "Ninguno" Then
                        e.Graphics.DrawString("Cliente: Contado", fnt_pendiente, Brushes.Black, 10, at)
                    Else
                        e.Graphics.DrawString("Cliente: " & ncli.Text & " " & APEL_CLI.Text, fnt_pendiente, Brushes.Black, 10, at)
                    End If

                    at = at + 35
                    Ypos += fuente_altura
                    e.Graphics.DrawString("Articulo", fnt_pendiente, Brushes.Black, 10, at)
                End If
            End If
        End If


        ' The language setting is read again for the column headings. Every section of the receipt
        ' consults My.Settings.idioma on its own.
        Dim idi23 As String = My.Settings.idioma

        If idi23 = "1" Then
            ' impr_ticket_enri picks the layout. False uses wide columns at 250 and 330 with the
            ' rule on the heading line. True uses the narrow 270-wide layout at 175 and 210 with
            ' the rule 15 below.
            Dim impri_enri8 As Boolean = My.Settings.impr_ticket_enri
            If impri_enri8 = False Then
                e.Graphics.DrawString("Cant", fnt_pendiente, Brushes.Black, 250, at)
                e.Graphics.DrawString("Importe", fnt_pendiente, Brushes.Black, 330, at)
                ' In the wide layout the rule is drawn at the headings' own y, x 5 to 160, so it
                ' runs along the top edge of the heading text rather than below it.
                e.Graphics.DrawLine(Pens.Black, 5, at, 160, at)
            Else
                If impri_enri8 = True Then
                    e.Graphics.DrawString("Cant", fnt_pendiente, Brushes.Black, 175, at)
                    e.Graphics.DrawString("Importe", fnt_pendiente, Brushes.Black, 210, at)
                    ' In the narrow layout at moves down 15 before the rule, so the rule sits
                    ' under the headings and spans x 5 to 270.
                    at = at + 15
                    e.Graphics.DrawLine(Pens.Black, 5, at, 270, at)
                End If
            End If

        Else
            ' French column headings, with the same two layouts and x positions as the Spanish
            ' ones.
            If idi23 = "2" Then
                Dim impri_enri As Boolean = My.Settings.impr_ticket_enri
                If impri_enri = False Then
                    e.Graphics.DrawString("Quantité", fnt_pendiente, Brushes.Black, 250, at)
                    e.Graphics.DrawString("Montant", fnt_pendiente, Brushes.Black, 330, at)
                    e.Graphics.DrawLine(Pens.Black, 5, at, 160, at)
                Else
                    If impri_enri = True Then
                        e.Graphics.DrawString("Quantité", fnt_pendiente, Brushes.Black, 175, at)
                        e.Graphics.DrawString("Montant", fnt_pendiente, Brushes.Black, 210, at)
                        at = at + 15
                        e.Graphics.DrawLine(Pens.Black, 5, at, 270, at)
                    End If
                End If

                'Cant		Importe 
                'Quantité	Montant
                'Qty		Amount
                'Cant		Importe
            Else
                ' English column headings, again with the same two layouts and x positions.
                If idi23 = "3" Then
                    Dim impri_enri4 As Boolean = My.Settings.impr_ticket_enri
                    If impri_enri4 = False Then
                        e.Graphics.DrawString("Qty", fnt_pendiente, Brushes.Black, 250, at)
                        e.Graphics.DrawString("Amount", fnt_pendiente, Brushes.Black, 330, at)
                        e.Graphics.DrawLine(Pens.Black, 5, at, 160, at)
                    Else
                        If impri_enri4 = True Then
                            e.Graphics.DrawString("Qty", fnt_pendiente, Brushes.Black, 175, at)
                            e.Graphics.DrawString("Amount", fnt_pendiente, Brushes.Black, 210, at)
                            at = at + 15
                            e.Graphics.DrawLine(Pens.Black, 5, at, 270, at)
                        End If
                    End If

                Else
                    ' Any other idioma value draws the Spanish "Cant" and "Importe" headings.
                    Dim impri_enri As Boolean = My.Settings.impr_ticket_enri
                    If impri_enri = False Then
                        e.Graphics.DrawString("Cant", fnt_pendiente, Brushes.Black, 250, at)
                        e.Graphics.DrawString("Importe", fnt_pendiente, Brushes.Black, 330, at)
                        e.Graphics.DrawLine(Pens.Black, 5, at, 160, at)
                    Else
                        If impri_enri = True Then
                            e.Graphics.DrawString("Cant", fnt_pendiente, Brushes.Black, 175, at)
                            e.Graphics.DrawString("Importe", fnt_pendiente, Brushes.Black, 210, at)
                            at = at + 15
                            e.Graphics.DrawLine(Pens.Black, 5, at, 270, at)
                        End If
                    End If

                End If


            End If
        End If

        ' The first sale line starts 15 below the headings row in the wide layout. In the narrow
        ' layout it starts 15 below the rule, that is 30 below the headings.
        at = at + 15
        Dim tic As String
        Dim concx As String
        concx = Form1.conn.Text
        ' conn "1" and "2" give the same table name in different letter case. Any other value
        ' leaves tic unassigned.
        If concx = "1" Then
            tic = "l_tickets_Apar"
        Else
            If concx = "2" Then
                tic = "l_tickets_apar"


            End If
        End If
        ' The command is created without a connection. One of the two shared Form1 connections is
        ' attached in the Try that follows.
        Dim cmd77 As MySqlCommand = New MySqlCommand
        Try
            ' dbCon6 is used only when the server is not localhost in any of these three
            ' spellings, op_line is "1" and server2 is set. Otherwise dbCon is used. The
            ' connection is closed and reopened so the reader starts on a fresh open connection.
            If Not Form1.server.Text = "Localhost" And Not Form1.server.Text = "localhost" And Not Form1.server.Text = "LOCALHOST" And My.Settings.op_line = "1" And Not Form1.server2.Text = "" Then
                ' When dbCon6 is Nothing, Close is skipped, but the Open on the next line then
                ' throws and control goes to the Catch.
                If Not Form1.dbCon6 Is Nothing Then
                    Form1.dbCon6.Close()
                End If
                Form1.dbCon6.Open()
                cmd77.Connection = Form1.dbCon6
            Else
                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                ' Form1.dbCon is the connection used for localhost, when op_line is not "1", or
                ' when server2 is empty.
                Form1.dbCon.Open()
                cmd77.Connection = Form1.dbCon
            End If
        Catch ex As Exception
            ' If opening fails, the error is reported and Form1.Conexion is called instead of
            ' aborting, and cmd77 may be left without a connection.
            MsgBox(ex.Message)
            ' The message is passed to both Form1.insertar_notificacion and
            ' Form1.gestion_de_error, prefixed with " Error " for the notification.
            Form1.insertar_notificacion(" Error " & ex.Message)
            Form1.gestion_de_error(ex.Message)
            ' Form1.Conexion is called so the form can re-establish its connections. The command
            ' keeps whatever connection, if any, was attached before the failure.
            Form1.Conexion()
        End Try
        ' dbReader3 starts as Nothing. It stays Nothing when ExecuteReader throws, and the While
        ' test below relies on that.
        Dim dbReader3 As IDataReader
        Try
        Catch MySqlException As MySql.Data.MySqlClient.MySqlException
            MsgBox(MySqlException.Message)
            Form1.insertar_notificacion(" Error " & MySqlException.Message)
            Form1.gestion_de_error(MySqlException.Message)
            valida_carga = False
        End Try

        ' Each ticket's lines live in their own table named temp_linea_<tpv>_<session>_<ticket>,
        ' e.g. tpv 1, session 12, ticket 345 gives temp_linea_1_12_345.
        Dim buscaridventa As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
        ' Backticks inside the name are doubled, so no part of the name can end the quoted
        ' identifier.
        cmd77.CommandText = "SELECT * FROM `" & buscaridventa.Replace("`", "``") & "`"
        ' The query is plain text that reads every column of the ticket's line table.
        cmd77.CommandType = CommandType.Text
        Try
            ' If cmd77 has no open connection or the table does not exist, ExecuteReader throws
            ' and the Catch below reports the error.
            dbReader3 = cmd77.ExecuteReader
        Catch MySqlException As Exception
            MsgBox(MySqlException.Message)
            Form1.insertar_notificacion(" Error " & MySqlException.Message)
            Form1.gestion_de_error(MySqlException.Message)


        End Try

        ' The reader is opened inside the Try above; if the ticket table or the connection is
        ' unavailable, no sale lines are printed.
        Dim imp_enr_cant As Integer
        While dbReader3 IsNot Nothing AndAlso dbReader3.Read()

            ' An empty CANT marks a sub-line. It gets a "-> " prefix and is cut to 26 characters,
            ' leaving 23 for the article, against 29 for a normal line.
            If dbReader3("CANT") = "" Then
                ' A sub-line such as "Extra queso" prints as "-> Extra queso". Only the first 26
                ' characters of the prefixed text are kept.
                e.Graphics.DrawString(Mid("-> " & dbReader3("articulo"), 1, 26), fnt_pendiente, Brushes.Black, 10, at)
            Else
                ' Mid keeps at most 29 characters. For example, "Pantalon vaquero azul oscuro
                ' talla 42" prints as "Pantalon vaquero azul oscuro ".
                e.Graphics.DrawString(Mid(dbReader3("articulo"), 1, 29), fnt_pendiente, Brushes.Black, 10, at)
            End If


            ' The iva column holds a bucket index "0" to "6", not a percentage. Each line's
            ' importe is added to its bucket. A line with any other value is printed but counted
            ' in no tax bucket.
            Select Case dbReader3.Item("iva")
                Case "0"
                    ' importe is converted implicitly to Double and added to the bucket. For
                    ' example, two lines with iva "1" at 12,10 and 8,90 leave imp_pro_iva1 at 21.
                    imp_pro_iva0 += dbReader3.Item("importe")
                Case "1"
                    imp_pro_iva1 += dbReader3.Item("importe")
                Case "2"
                    imp_pro_iva2 += dbReader3.Item("importe")
                Case "3"
                    imp_pro_iva3 += dbReader3.Item("importe")
                Case "4"
                    imp_pro_iva4 += dbReader3.Item("importe")
                Case "5"
                    imp_pro_iva5 += dbReader3.Item("importe")
                Case "6"
                    imp_pro_iva6 += dbReader3.Item("importe")
            End Select


            ' Quantity x positions (270 or 195) must stay in step with the column headings drawn
            ' above.
            Dim impri_enri5 As Boolean = My.Settings.impr_ticket_enri
            If impri_enri5 = False Then
                ' In the wide layout the quantity prints at x 270, under the "Cant" heading at
                ' 250.
                e.Graphics.DrawString(dbReader3.Item("cant"), fnt_pendiente, Brushes.Black, 270, at)
            Else
                If impri_enri5 = True Then
                    ' In the narrow layout the quantity prints at x 195, under the heading at 175.
                    e.Graphics.DrawString(dbReader3.Item("cant"), fnt_pendiente, Brushes.Black, 195, at)
                End If
            End If

            Dim impri_enri As Boolean = My.Settings.impr_ticket_enri
            If impri_enri = False Then
                ' The amount is right-aligned by picking its x from the text length. Len - 4 is
                ' the number of integer digits beyond one, assuming a "d,dd" format: "5,00" gives
                ' 0 and x 355, "12,50" gives 1 and x 349. Each extra digit moves it about 6 to 7
                ' units left.
                Select Case Len(dbReader3("Importe")) - 4
                    Case Is <= 0
                        ' The quoted number is converted to the Integer imp_enr_cant on
                        ' assignment, so imp_enr_cant receives 355.
                        imp_enr_cant = "355"
                    Case "1"
                        imp_enr_cant = "349"
                    Case "2"
                        imp_enr_cant = "342"
                    Case "3"
                        imp_enr_cant = "335"
                    Case "4"
                        imp_enr_cant = "330"
                    ' Amounts longer than 8 characters match no case and keep the x chosen for the
                    ' previous amount. For the first line that x is 0.
                    Case Else
                End Select
            Else
                If impri_enri = True Then
                    ' Narrow-layout amounts use the same length rule from a base of 225. For
                    ' example, "12,50" has length 5, so the case is 1 and x is 219.
                    Select Case Len(dbReader3("Importe")) - 4
                        Case Is <= 0
                            imp_enr_cant = "225"
                        Case "1"
                            imp_enr_cant = "219"
                        Case "2"
                            imp_enr_cant = "212"
                        Case "3"
                            imp_enr_cant = "205"
                        Case "4"
                            imp_enr_cant = "200"
                        Case Else
                    End Select
                End If
            End If

            ' The amount is drawn as the text read from the row, at the x chosen above and the
            ' current line's y.
            e.Graphics.DrawString(dbReader3("Importe"), fnt_pendiente, Brushes.Black, imp_enr_cant, at)
            ' Only lines with a line discount feed the savings. The saving is imp_sin_dto minus
            ' importe, e.g. 10 before and 8 after saves 2.
            If Not dbReader3.Item("dto_linea") = "0" Then
                ' dto_total tracks the highest line discount, so a line at 0,5 % counts as 0,5.
                If CDbl(dbReader3.Item("dto_linea")) > dto_total Then
                    ' The highest discount seen so far is kept, so lines at 5 and 15 leave
                    ' dto_total at 15.
                    dto_total = CDbl(dbReader3.Item("dto_linea"))
                End If

                ' Both columns are converted to Double for the subtraction. For example,
                ' imp_sin_dto 10 and importe 8 give 2.
                imp_real = dbReader3.Item("imp_sin_dto") - dbReader3.Item("importe")
                imp_dto_total += imp_real
                imp_real = 0
                ' imp_dto_total_linea ends as the ticket total before line discounts. Discounted
                ' lines add their pre-discount price and the others add their importe.
                imp_dto_total_linea += dbReader3.Item("imp_sin_dto")
            Else
                ' Undiscounted lines add their importe as it stands, since it already equals their
                ' price without discount.
                imp_dto_total_linea += dbReader3.Item("importe")
            End If

            ' Each sale line takes one 15-unit row.
            at = at + 15
            ' A non-zero tag_serie adds a bracketed serial line under the article and moves down
            ' another 15.
            If Not dbReader3.Item("tag_Serie") = 0 Then
                ' The serial number prints in square brackets at x 10 on its own row, for example
                ' "[123456]".
                e.Graphics.DrawString("[" & dbReader3.Item("tag_serie") & "]", fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
            End If

        End While
        ' Close the reader before its connection. The server test below must match the one used
        ' when opening, so the same connection is closed.
        If dbReader3 IsNot Nothing Then dbReader3.Close()

        Try
            ' This test repeats the one used when opening, so the connection that was opened is
            ' the one that is closed.
            If Not Form1.server.Text = "Localhost" And Not Form1.server.Text = "localhost" And Not Form1.server.Text = "LOCALHOST" And My.Settings.op_line = "1" And Not Form1.server2.Text = "" Then
                Form1.dbCon6.Close()
            Else
                Form1.dbCon.Close()
            End If
        Catch
            ' A failure while closing is not shown to the user. Form1.Conexion is called instead.
            Form1.Conexion()
        End Try
        'nueva venta
        at = at + 15
        Dim idi25 As String = My.Settings.idioma
        ' Global discount line. It is drawn only when ndto holds something other than "0", and it
        ' then takes one 15-unit row.
        If idi25 = "1" Then

            ' Only the literal "0" hides the global discount. "0,00" would still print.
            If Not ndto.Text = "0" Then
                ' For example, ndto "10" prints "Dto: 10 %".
                e.Graphics.DrawString("Dto: " & ndto.Text & " %", fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
            Else

            End If
        Else

            If idi25 = "2" Then
                If Not ndto.Text = "0" Then
                    e.Graphics.DrawString("Rabais: " & ndto.Text & " %", fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                Else

                End If
            Else
                If idi25 = "3" Then
                    If Not ndto.Text = "0" Then
                        ' The English label has no space before the percent sign, so "10" prints
                        ' "Discount: 10%".
                        e.Graphics.DrawString("Discount: " & ndto.Text & "%", fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 15
                    Else

                    End If
                Else
                    ' Unknown languages print the Spanish "Dto:" label.
                    If Not ndto.Text = "0" Then
                        e.Graphics.DrawString("Dto: " & ndto.Text & " %", fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 15
                    Else

                    End If

                End If
            End If
        End If

        ' The savings block prints only when some line had a discount.
        If Not dto_total = 0 Then '' si ha habido dto por linea pone el total de dto

            Dim idi31 As String = My.Settings.idioma
            If idi31 = "1" Then
                e.Graphics.DrawString("   ----- >   Descuentos de Lineas   < -----", fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
                ' dto_total is joined as text in the current culture. For example, 15 prints "Dto
                ' Maximo: 15 %".
                e.Graphics.DrawString("Dto Maximo: " & dto_total & " %", fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
            Else
                If idi31 = "2" Then
                    e.Graphics.DrawString("   ----- >   Rabais in lignes   < -----", fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    e.Graphics.DrawString("Rabais maximales: " & dto_total & " %", fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                Else
                    If idi31 = "3" Then
                        e.Graphics.DrawString("-----> Discounts Lines <-----", fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("Maximum Discount: " & dto_total & " %", fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 15
                    Else
                        e.Graphics.DrawString("   ----- >   Descuentos de Lineas   < -----", fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("Dto Maximo: " & dto_total & " %", fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 15
                    End If

                End If
            End If


            'B nueva parada

            dto_total_txt = imp_dto_total
            ' contador_coma2 counts the comma and the characters after it within the scanned
            ' range, and it decides how many zeros are appended below.
            Dim contador_coma2 As Integer
            ' The scan covers only the first Len(Int(value)) characters and counts characters from
            ' a decimal comma onward. A count of 0 appends ",00", so 3 becomes "3,00". The same
            ' pattern is repeated for the paid amount and the change.
            Dim longitud_dto As Integer = Len(Int(dto_total_txt))
            Dim caracter As String
            For i = 1 To longitud_dto
                caracter = Mid(dto_total_txt, i, 1)

                If caracter = "," Or inicio = True Then
                    If Not caracter = "" And Not caracter = " " Then
                        contador_coma2 = contador_coma2 + 1
                        ' After the first comma, every later non-blank character in the range is
                        ' counted and copied into suma_decimales.
                        inicio = True
                        suma_decimales = suma_decimales & caracter
                    Else
                    End If
                Else
                End If
            Next
            ' A count of 2 means a comma and one digit, so one "0" completes two decimals. A count
            ' of 1 means the comma alone, so "00" is appended.
            If contador_coma2 = 2 Then
                dto_total_txt = dto_total_txt & "0"

            End If
            If contador_coma2 = 1 Then
                dto_total_txt = dto_total_txt & "00"

            End If
            If contador_coma2 = 0 Then
                dto_total_txt = dto_total_txt & ",00"

            End If
            'E fin de parada
            Dim idi41 As String = My.Settings.idioma
            If idi41 = "1" Then
                ' The padded text is converted back to Double and rounded to two decimals, so the
                ' printed saving follows the current culture's number format and is followed by
                ' the currency symbol.
                e.Graphics.DrawString("Importe Ahorrado en Dto. de Lineas: " & Math.Round(CDbl(dto_total_txt), 2) & " " & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
                ' The pre-discount ticket total is rounded to two decimals and printed after the
                ' saving.
                e.Graphics.DrawString("Importe sin Dto. de Lineas: " & Math.Round(imp_dto_total_linea, 2) & " " & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)

            Else
                If idi41 = "2" Then
                    e.Graphics.DrawString("Montant épargné en ligne Rabais: " & Math.Round(CDbl(dto_total_txt), 2) & " " & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    e.Graphics.DrawString("Montant Sans la remise de lignes: " & Math.Round(imp_dto_total_linea, 2) & " " & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)
                Else
                    If idi41 = "3" Then
                        ' The English lines join the amount and the currency symbol with no space
                        ' between them.
                        e.Graphics.DrawString("Amount saved in Discount of lines:" & Math.Round(CDbl(dto_total_txt), 2) & "" & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("Amount Without Discount of lines:" & Math.Round(imp_dto_total_linea, 2) & "" & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)
                    Else
                        e.Graphics.DrawString("Importe Ahorrado en Dto. de Lineas: " & Math.Round(CDbl(dto_total_txt), 2) & " " & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("Importe sin Dto. de Lineas: " & Math.Round(imp_dto_total_linea, 2) & " " & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)

                    End If
                End If
            End If

            ' The second savings line does not move at on its own, so this 25 puts the next block
            ' below it.
            at = at + 25

        Else
        End If


        ' Customer balance and loyalty points, each chosen by the same idioma rule as the rest of
        ' the receipt.
        Dim idi61 As String = My.Settings.idioma
        If idi61 = "1" Then
            ' The balance is hidden only when it reads exactly "0" or "0,00".
            If scli.Text <> "0" And scli.Text <> "0,00" Then
                ' The balance prints exactly as shown in scli, followed by the currency symbol,
                ' and takes a 20-unit row.
                e.Graphics.DrawString("Saldo: " & scli.Text & " " & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)
                at = at + 20

            Else
            End If
            ' Points are printed only when usa_puntos is "1" and the customer is not one of this
            ' language's placeholder names.
            If My.Settings.usa_puntos = "1" And Not ncli.Text = "Ninguno" And Not ncli.Text = "Contado" Then
                ' punto_ob holds the points earned on this sale and n_punt the resulting balance.
                ' Both print as their text.
                e.Graphics.DrawString("Consiguio " & Me.punto_ob.Text & " Puntos con su compra actual", fnt_pendiente, Brushes.Black, 10, at)
                at = at + 15
                e.Graphics.DrawString("Saldo Actual: " & Me.n_punt.Text & " Puntos", fnt_pendiente, Brushes.Black, 10, at)
                at = at + 20
            Else
            End If

        Else
            If idi61 = "2" Then
                If scli.Text <> "0" And scli.Text <> "0,00" Then
                    e.Graphics.DrawString("Solde du compte: " & scli.Text & " " & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 20
                Else
                End If
                ' The French check skips points for "Aucun" and "Cash", so a walk-in sale shows no
                ' points lines.
                If My.Settings.usa_puntos = "1" And Not ncli.Text = "Aucun" And Not ncli.Text = "Cash" Then
                    e.Graphics.DrawString(Me.punto_ob.Text & " points avec votre achat aujourd'hui", fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 15
                    e.Graphics.DrawString("Solde courant: " & Me.n_punt.Text & " points", fnt_pendiente, Brushes.Black, 10, at)
                    at = at + 20
                Else
                End If

            Else
                If idi61 = "3" Then
                    If scli.Text <> "0" And scli.Text <> "0,00" Then
                        e.Graphics.DrawString("Balance: " & scli.Text & " " & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 20
                    Else
                    End If
                    ' The English check skips points for "None" and "Cash".
                    If My.Settings.usa_puntos = "1" And Not ncli.Text = "None" And Not ncli.Text = "Cash" Then
                        e.Graphics.DrawString("GOT " & Me.punto_ob.Text & " Points with your purchase now", fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("Current Balance: " & Me.n_punt.Text & " Points", fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 20
                    Else
                    End If
                Else
                    If Not scli.Text = "0" And Not scli.Text = "0,00" Then
                        e.Graphics.DrawString("Saldo: " & scli.Text & " " & Form1.simbolo_moneda.Text, fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 20

                    Else
                    End If
                    ' The fallback uses the Spanish placeholders "Ninguno" and "Contado".
                    If My.Settings.usa_puntos = "1" And Not ncli.Text = "Ninguno" And Not ncli.Text = "Contado" Then
                        e.Graphics.DrawString("Consiguio " & Me.punto_ob.Text & " Puntos con su compra actual", fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("Saldo Actual: " & Me.n_punt.Text & " Puntos", fnt_pendiente, Brushes.Black, 10, at)
                        at = at + 20
                    Else
                    End If


                End If
            End If
        End If
        Dim impri_enri2 As Boolean = My.Settings.impr_ticket_enri
        If impri_enri2 = False Then
            ' The total uses the same length-based alignment as the line amounts, with offsets 10
            ' further left for the bold 9-point font. "25,90" gives 339 in the wide layout.
            Select Case Len(total.Text) - 4
                Case Is <= 0
                    imp_enr_cant = "345"
                Case "1"
                    imp_enr_cant = "339"
                Case "2"
                    imp_enr_cant = "332"
                Case "3"
                    imp_enr_cant = "325"
                Case "4"
                    imp_enr_cant = "320"
                Case Else
            End Select
        Else
            If impri_enri2 = True Then
                ' Narrow-layout total offsets run from 210. For example, "25,90" gives 204.
                Select Case Len(total.Text) - 4
                    Case Is <= 0
                        imp_enr_cant = "210"
                    Case "1"
                        imp_enr_cant = "204"
                    Case "2"
                        imp_enr_cant = "197"
                    Case "3"
                        imp_enr_cant = "190"
                    Case "4"
                        imp_enr_cant = "185"
                    Case Else
                End Select
            End If
        End If
        Dim idi63 As String = My.Settings.idioma
        If idi63 = "1" Then
            ' The total label is drawn at x 10 and the amount at the computed x on the same row.
            e.Graphics.DrawString("TOTAL IMPORTE:", fnt, Brushes.Black, 10, at)
        Else
            If idi63 = "2" Then
                e.Graphics.DrawString("Montant TOTAL:", fnt, Brushes.Black, 10, at)
            Else
                If idi63 = "3" Then
                    e.Graphics.DrawString("TOTAL AMOUNT: ", fnt, Brushes.Black, 10, at)
                Else
                    e.Graphics.DrawString("TOTAL IMPORTE:", fnt, Brushes.Black, 10, at)
                End If

            End If
        End If

        ' The total prints as total.Text, a space and the currency symbol, in the bold font. The
        ' row then advances 20.
        e.Graphics.DrawString(total.Text & " " & Form1.simbolo_moneda.Text, fnt, Brushes.Black, imp_enr_cant, at)
        at = at + 20


        ' An empty amount paid skips both the paid and the change lines.
        If cantidad.Text <> "" Then
            Dim con_coma As Integer
            ' cantidad.Text must be numeric here. Int converts it to a number, and a non-numeric
            ' text raises an exception that leaves the handler.
            Dim lon As Integer = Len(Int(cantidad.Text))
            Dim venta As String
            For i = 1 To lon
                venta = Mid(cantidad.Text, i, 1)
                If venta = "," Or coma = True Then
                    If Not venta = "" And Not venta = " " Then
                        con_coma = con_coma + 1
                        coma = True
                        suma_decimales = suma_decimales & venta
                    Else
                    End If
                Else
                End If
            Next
            If con_coma = 2 Then
                ' This writes the padded value back into cantidad.Text, so the form's control
                ' changes as a side effect of printing, e.g. "20" becomes "20,00".
                cantidad.Text = cantidad.Text & "0"
            End If
            ' A count of 1 means the text ends right after the comma, so "00" is appended.
            If con_coma = 1 Then
                cantidad.Text = cantidad.Text & "00"
            End If
            If con_coma = 0 Then
                cantidad.Text = cantidad.Text & ",00"
            End If
            ' The amount paid is aligned with the same offset tables as the total, using the
            ' length of the padded text.
            Dim impri_enri3 As Boolean = My.Settings.impr_ticket_enri
            If impri_enri3 = False Then
                Select Case Len(cantidad.Text) - 4
                    Case Is <= 0
                        imp_enr_cant = "345"
                    Case "1"
                        imp_enr_cant = "339"
                    Case "2"
                        imp_enr_cant = "332"
                    Case "3"
                        imp_enr_cant = "325"
                    Case "4"
                        imp_enr_cant = "320"
                    Case Else
                End Select
            Else
                If impri_enri3 = True Then
                    Select Case Len(cantidad.Text) - 4
                        Case Is <= 0
                            imp_enr_cant = "210"
                        Case "1"
                            imp_enr_cant = "204"
                        Case "2"
                            imp_enr_cant = "197"
                        Case "3"
                            imp_enr_cant = "190"
                        Case "4"
                            imp_enr_cant = "185"
                        Case Else
                    End Select
                End If
            End If


            Dim idi64 As String = My.Settings.idioma
            If idi64 = "1" Then
                ' The paid label is drawn at x 10, with the amount at the computed x on the same
                ' row.
                e.Graphics.DrawString("IMPORTE ENTREGADO:", fnt, Brushes.Black, 10, at)
            Else
                If idi64 = "2" Then
                    e.Graphics.DrawString("MONTANT PAYÉ:", fnt, Brushes.Black, 10, at)
                Else
                    If idi64 = "3" Then
                        e.Graphics.DrawString("AMOUND PAID:", fnt, Brushes.Black, 10, at)
                    Else
                        e.Graphics.DrawString("IMPORTE ENTREGADO:", fnt, Brushes.Black, 10, at)
                    End If

                End If
            End If
            ' The amount paid prints in bold with the currency symbol, and the row advances 20.
            e.Graphics.DrawString(cantidad.Text & " " & Form1.simbolo_moneda.Text, fnt, Brushes.Black, imp_enr_cant, at)
            at = at + 20
            ' Change is paid minus total, rounded to 2 decimals, e.g. total 17,50 and paid 20
            ' gives 2,5. The subtraction converts both text boxes to Double under the current
            ' culture, and the result is negative when less than the total was paid.
            Dim cantidad_dev As String = -Math.Round(total.Text - cantidad.Text, 2)
            ' con_coma_dev counts comma and decimal characters of the change text, in the same way
            ' as the earlier scans.
            Dim con_coma_dev As Integer
            ' coma is still True from the paid-amount scan and must be reset here. Otherwise every
            ' character of the change would be counted as a decimal.
            coma = False
            Dim lon_d As Integer = Len(Int(cantidad_dev))
            Dim devuelta As String
            For i = 1 To lon_d
                devuelta = Mid(cantidad_dev, i, 1)
                If devuelta = "," Or coma = True Then
                    If Not devuelta = "" And Not devuelta = " " Then
                        con_coma_dev = con_coma_dev + 1
                        coma = True
                        suma_decimales = suma_decimales & devuelta
                    Else
                    End If
                Else
                End If
            Next
            ' The change text is padded with the same rule as the paid amount: a count of 2 adds
            ' "0", 1 adds "00", 0 adds ",00".
            If con_coma_dev = 2 Then
                cantidad_dev = cantidad_dev & "0"
            End If
            If con_coma_dev = 1 Then
                cantidad_dev = cantidad_dev & "00"
            End If
            If con_coma_dev = 0 Then
                cantidad_dev = cantidad_dev & ",00"
            End If

            Dim impri_enri4 As Boolean = My.Settings.impr_ticket_enri
            If impri_enri4 = False Then
                ' The change is aligned with the same offset tables, using the length of the
                ' padded change text.
                Select Case Len(cantidad_dev) - 4
                    Case Is <= 0
                        imp_enr_cant = "345"
                    Case "1"
                        imp_enr_cant = "339"
                    Case "2"
                        imp_enr_cant = "332"
                    Case "3"
                        imp_enr_cant = "325"
                    Case "4"
                        imp_enr_cant = "320"
                    Case Else
                End Select
            Else
                If impri_enri4 = True Then
                    Select Case Len(cantidad_dev) - 4
                        Case Is <= 0
                            imp_enr_cant = "210"
                        Case "1"
                            imp_enr_cant = "204"
                        Case "2"
                            imp_enr_cant = "197"
                        Case "3"
                            imp_enr_cant = "190"
                        Case "4"
                            imp_enr_cant = "185"
                        Case Else
                    End Select
                End If
            End If

            Dim idi65 As String = My.Settings.idioma
            If idi65 = "1" Then
                ' The change label is drawn at x 10, with the amount at the computed x on the same
                ' row.
                e.Graphics.DrawString("VUELTAS:", fnt, Brushes.Black, 10, at)
            Else
                If idi65 = "2" Then
                    e.Graphics.DrawString("Remboursement:", fnt, Brushes.Black, 10, at)
                Else
                    If idi65 = "3" Then
                        e.Graphics.DrawString("COIN RETURN:", fnt, Brushes.Black, 10, at)

                    Else
                        e.Graphics.DrawString("VUELTAS:", fnt, Brushes.Black, 10, at)

                    End If
                End If
            End If
            ' The change prints in bold with the currency symbol, followed by a 20-unit step.
            e.Graphics.DrawString(cantidad_dev & " " & Form1.simbolo_moneda.Text, fnt, Brushes.Black, imp_enr_cant, at)
            at = at + 20
        End If

        ' A 5-unit gap separates the payment block from the tax breakdown.
        at = at + 5


        ' Tax buckets are offset by one: bucket 0 takes its rate from Form1.tipo_iva_indice(1),
        ' bucket 1 from index 2, up to bucket 6 from index 7. Keep this mapping in step with the
        ' iva values stored on the lines.
        If imp_pro_iva0 > 0 Then
            ' The rate text for bucket 0 is read from Form1.tipo_iva_indice, and it prints exactly
            ' as stored in the labels.
            Dim iva_indice As String = Form1.tipo_iva_indice(1)
            ' desp_iva holds the rate padded to two digits. For example, "4" gives "04", and "21"
            ' stays "21".
            If Len(iva_indice) = 1 Then
                desp_iva = "0" & iva_indice
            Else
                desp_iva = iva_indice
            End If


            ' The divisor is 1 plus the rate over 100, so "4" gives 1.04 and "21" gives 1.21.
            IVA = 1 + CDbl(iva_indice) / 100
            ' The base is the gross amount divided by 1,rate, e.g. 121 / 1,21 = 100,00.
            mate_total_sin_iva = Form1.poner_ceros_importes(Math.Round(imp_pro_iva0 / IVA, 2))
            Dim idi68 As String = My.Settings.idioma
            If idi68 = "1" Then
                ' The base line prints the rate, the rounded base and the currency symbol in the
                ' 5-point font.
                e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                at = at + 15
                ' The tax is gross minus the rounded base rather than base times rate, so base
                ' plus tax always equals the bucket's gross, e.g. 121 - 100 = 21,00.
                e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva0 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                ' Each printed bucket takes 15 for the base line plus 20 after the tax line.
                at = at + 20
            Else
                If idi68 = "2" Then
                    e.Graphics.DrawString("Assiette fiscale " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                    at = at + 15
                    e.Graphics.DrawString("Impôt " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva0 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                    at = at + 20
                Else
                    If idi68 = "3" Then
                        e.Graphics.DrawString("VAT base" & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("VAT " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva0 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 20
                    Else
                        e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva0 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 20

                    End If
                End If
            End If
        End If

        ' Bucket 1 takes its rate from index 2. Unlike bucket 0, its 20-unit step comes once after
        ' the language branches rather than inside each of them.
        If imp_pro_iva1 > 0 Then
            Dim iva_indice As String = Form1.tipo_iva_indice(2)
            If Len(iva_indice) = 1 Then
                desp_iva = "0" & iva_indice
            Else
                desp_iva = iva_indice
            End If
            IVA = 1 + CDbl(iva_indice) / 100
            mate_total_sin_iva = Form1.poner_ceros_importes(Math.Round(imp_pro_iva1 / IVA, 2))

            Dim idi69 As String = My.Settings.idioma
            If idi69 = "1" Then
                e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                at = at + 15
                e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva1 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
            Else
                If idi69 = "2" Then
                    e.Graphics.DrawString("Assiette fiscale " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                    at = at + 15
                    e.Graphics.DrawString("Impôt  " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva1 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                Else
                    If idi69 = "3" Then
                        e.Graphics.DrawString("VAT base" & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("VAT " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva1 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                    Else
                        e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva1 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)

                    End If


                End If
            End If

            ' This shared step gives bucket 1 the same 15 + 20 spacing as bucket 0.
            at = at + 20
        End If


        ' Bucket 2 takes its rate from index 3. It follows the same base, tax and spacing pattern.
        If imp_pro_iva2 > 0 Then
            Dim iva_indice As String = Form1.tipo_iva_indice(3)
            If Len(iva_indice) = 1 Then
                desp_iva = "0" & iva_indice
            Else
                desp_iva = iva_indice
            End If


            IVA = 1 + CDbl(iva_indice) / 100
            mate_total_sin_iva = Form1.poner_ceros_importes(Math.Round(imp_pro_iva2 / IVA, 2))
            Dim idi70 As String = My.Settings.idioma
            If idi70 = "1" Then
                e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                at = at + 15
                e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva2 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
            Else
                If idi70 = "2" Then
                    e.Graphics.DrawString("Assiette fiscale " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                    at = at + 15
                    e.Graphics.DrawString("Impôt " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva2 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                Else
                    If idi70 = "3" Then
                        e.Graphics.DrawString("VAT base" & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("VAT " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva2 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)

                    Else

                        e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva2 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)

                    End If

                End If
            End If

            at = at + 20
        End If


        ' Bucket 3 takes its rate from index 4.
        If imp_pro_iva3 > 0 Then
            Dim iva_indice As String = Form1.tipo_iva_indice(4)
            If Len(iva_indice) = 1 Then
                desp_iva = "0" & iva_indice
            Else
                desp_iva = iva_indice
            End If
            IVA = 1 + CDbl(iva_indice) / 100
            mate_total_sin_iva = Form1.poner_ceros_importes(Math.Round(imp_pro_iva3 / IVA, 2))
            Dim idi71 As String = My.Settings.idioma
            If idi71 = "1" Then
                e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                at = at + 15
                e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva3 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
            Else
                If idi71 = "2" Then
                    e.Graphics.DrawString("Assiette fiscale " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                    at = at + 15
                    e.Graphics.DrawString("Impôt " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva3 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                Else
                    If idi71 = "3" Then
                        e.Graphics.DrawString("VAT base " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("VAT " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva3 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)

                    Else
                        e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva3 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)

                    End If

                End If
            End If

            at = at + 20
        End If


        ' Bucket 4 takes its rate from index 5.
        If imp_pro_iva4 > 0 Then
            Dim iva_indice As String = Form1.tipo_iva_indice(5)
            If Len(iva_indice) = 1 Then
                desp_iva = "0" & iva_indice
            Else
                desp_iva = iva_indice
            End If


            IVA = 1 + CDbl(iva_indice) / 100
            mate_total_sin_iva = Form1.poner_ceros_importes(Math.Round(imp_pro_iva4 / IVA, 2))
            Dim idi72 As String = My.Settings.idioma
            If idi72 = "1" Then
                e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                at = at + 15
                e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva4 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
            Else
                If idi72 = "2" Then
                    e.Graphics.DrawString("Assiette fiscale " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                    at = at + 15
                    e.Graphics.DrawString("Impôt " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva4 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                Else
                    If idi72 = "3" Then
                        e.Graphics.DrawString("VAT base " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("VAT " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva4 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                    Else
                        e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva4 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)

                    End If

                End If
            End If

            at = at + 20
        End If

        ' Bucket 5 takes its rate from index 6. It is computed like the others but without the
        ' padded desp_iva copy.
        If imp_pro_iva5 > 0 Then
            Dim iva_indice As String = Form1.tipo_iva_indice(6)
            IVA = 1 + CDbl(iva_indice) / 100
            mate_total_sin_iva = Form1.poner_ceros_importes(Math.Round(imp_pro_iva5 / IVA, 2))
            Dim idi73 As String = My.Settings.idioma
            If idi73 = "1" Then
                e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                at = at + 15
                e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva5 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
            Else
                If idi73 = "2" Then
                    e.Graphics.DrawString("Assiette fiscale " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                    at = at + 15
                    e.Graphics.DrawString("Impôt " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva5 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                Else
                    If idi73 = "3" Then
                        e.Graphics.DrawString("VAT base " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("VAT " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva5 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)

                    Else
                        e.Graphics.DrawString("Base Imponible IVA " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
                        at = at + 15
                        e.Graphics.DrawString("IVA " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva5 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)

                    End If

                End If
            End If

            at = at + 20
        End If


        ' Bucket 6 takes its rate from index 7. Its base and tax are computed like the other
        ' buckets.
        If imp_pro_iva6 > 0 Then
            Dim iva_indice As String = Form1.tipo_iva_indice(7)
            IVA = 1 + CDbl(iva_indice) / 100
            mate_total_sin_iva = Form1.poner_ceros_importes(Math.Round(imp_pro_iva6 / IVA, 2))
            ' This bucket is labelled IGIC in every language, unlike the other buckets, which
            ' follow idioma.
            e.Graphics.DrawString("Base Imponible IGIC " & iva_indice & " % = " & mate_total_sin_iva & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
            at = at + 15
            e.Graphics.DrawString("IGIC " & iva_indice & " % = " & Form1.poner_ceros_importes(Math.Round(imp_pro_iva6 - mate_total_sin_iva, 2)) & " " & Form1.simbolo_moneda.Text, fntx, Brushes.Black, 10, at)
            at = at + 20
        End If
        ' Together with the next line, this leaves 20 units between the tax breakdown and the
        ' footer texts.
        at = at + 5

        at = at + 15
        ' Footer texts tp1 to tp8 print in order. Empty ones are skipped without leaving a gap.
        If Not My.Settings.tp1 = "" Then
            ' Footer texts start at x 5, 5 units left of the body text, and take 15 each.
            e.Graphics.DrawString(My.Settings.tp1, fnt_pendiente, Brushes.Black, 5, at)
            at = at + 15
        Else
        End If
        If Not My.Settings.tp2 = "" Then
            e.Graphics.DrawString(My.Settings.tp2, fnt_pendiente, Brushes.Black, 5, at)
            at = at + 15
        Else
        End If
        If Not My.Settings.tp3 = "" Then
            e.Graphics.DrawString(My.Settings.tp3, fnt_pendiente, Brushes.Black, 5, at)
            at = at + 15
        Else
        End If
        If Not My.Settings.tp4 = "" Then
            e.Graphics.DrawString(My.Settings.tp4, fnt_pendiente, Brushes.Black, 5, at)
            at = at + 15
        Else
        End If
        If Not My.Settings.tp5 = "" Then
            e.Graphics.DrawString(My.Settings.tp5, fnt_pendiente, Brushes.Black, 5, at)
            at = at + 15
        Else
        End If
        If Not My.Settings.tp6 = "" Then
            e.Graphics.DrawString(My.Settings.tp6, fnt_pendiente, Brushes.Black, 5, at)
            at = at + 15
        Else
        End If
        If Not My.Settings.tp7 = "" Then
            e.Graphics.DrawString(My.Settings.tp7, fnt_pendiente, Brushes.Black, 5, at)
            at = at + 15
        Else
        End If
        If Not My.Settings.tp8 = "" Then
            e.Graphics.DrawString(My.Settings.tp8, fnt_pendiente, Brushes.Black, 5, at)
            at = at + 15
        Else
        End If

        ' The version stamp uses the 5-point font so it stays small under the footer.
        e.Graphics.DrawString("D-TPV v." & Form1.ver.Text, fntx, Brushes.Black, 10, at)


        ' The version stamp gets a 10-unit row.
        at = at + 10


        ' In the wide layout no barcode is drawn. A dot 150 further down extends the printed area
        ' past the last text.
        Dim idi84 As Boolean = My.Settings.impr_ticket_enri
        If idi84 = False Then
            ' With no barcode, at jumps 150 so the trailing dot lands well below the version
            ' stamp.
            at = at + 150
            ' The dot is drawn in the 5-point font at x 100.
            e.Graphics.DrawString(".", fntx, Brushes.Black, 100, at)
        Else
            If idi84 = True Then

                ' The barcode number is built from the local, POS, session and ticket text boxes.
                ' Only the last three are padded, so the local part keeps its own length.
                Dim local2 As String = Nlocal.Text
                Dim ticpv2 As String = Ntpv.Text
                Dim ticsesion2 As String = Nsesion.Text
                Dim ticnumero2 As String = Nticket.Text


                ' Barcode parts are zero-padded to fixed widths: tpv 2, session 4, ticket 7. Local
                ' "1", tpv "3", session "25" and ticket "481" give "10300250000481". Longer values
                ' are not truncated and lengthen the code.
                While Len(ticpv2) < 2
                    ticpv2 = "0" & ticpv2

                End While
                While Len(ticsesion2) < 4
                    ticsesion2 = "0" & ticsesion2

                End While
                While Len(ticnumero2) < 7
                    ticnumero2 = "0" & ticnumero2

                End While

                Dim b As BarCode128
                Dim r As BarCode128.eTipoDeCódigo128

                ' r is never assigned, so the default value of the enum is passed as the code
                ' type.
                b = New BarCode128
                ' GenerarBarrasImpresora receives the same joined string that is printed in
                ' readable form under the bars.
                b.GenerarBarrasImpresora(local2 & ticpv2 & ticsesion2 & ticnumero2, r, -1, 2, 10, 250, False, "System", 4)

                ' Each bar is 25 units high.
                Dim altura_cart As Integer = 25
                ' paso_trazo is an Object holding 1,2. It is added to the Single x_trazo through
                ' late binding at each step.
                Dim paso_trazo As Object = 1.2
                ' The bars start 5 below the current at.
                Dim ypos_cart As Integer = at + 5
                ' The first bar is drawn at x 20.
                Dim x_trazo As Single = 20.0F
                Dim lapiz_blanco As New Pen(Color.White, 2)
                ' Both pens are 2 units wide while the step is 1,2, so neighbouring strokes
                ' overlap by 0,8. A stroke drawn later covers the right edge of the one before it.
                Dim lapiz_negro As New Pen(Color.Black, 2)
                ' The bars are drawn from etiquetas.patron_barras, not from b. Each digit is a run of
                ' 1,2-unit bars, black at odd positions and white at even ones. "312" draws 3,6
                ' black, 1,2 white, then 2,4 black, starting at x 20.
                For inMayor As Short = 1 To Len(etiquetas.patron_barras)
                    ' Val of a non-digit character is 0, so such a character draws nothing but
                    ' still switches the black/white parity.
                    For inMenor As Short = 1 To Val(Mid(etiquetas.patron_barras, inMayor, 1))
                        ' The parity of the digit's position picks the pen: odd positions draw
                        ' black and even positions draw white.
                        If inMayor Mod 2 = 0 Then
                            e.Graphics.DrawLine(lapiz_blanco, x_trazo, ypos_cart, x_trazo, ypos_cart + altura_cart)
                        Else
                            e.Graphics.DrawLine(lapiz_negro, x_trazo, ypos_cart, x_trazo, ypos_cart + altura_cart)
                        End If
                        ' x advances 1,2 after each stroke, so a digit n makes its bar n x 1,2
                        ' units wide.
                        x_trazo = x_trazo + paso_trazo


                    Next


                Next

                ' The pens were created in this handler and are disposed here once all bars are
                ' drawn.
                lapiz_blanco.Dispose()
                lapiz_negro.Dispose()
                ' The human-readable code is printed 40 below the bar top, clear of the 25-high
                ' bars drawn from at + 5.
                at = at + 40
                ' The readable barcode number is drawn at x 80 in the 8-point font.
                e.Graphics.DrawString(local2 & ticpv2 & ticsesion2 & ticnumero2, fnt_pendiente, Brushes.Black, 80, at)
            End If

        End If

        ' The final 10-unit step leaves at just past the last element drawn.
        at = at + 10
        ' fnt_pendiente is the same object as fuente_1, so these four calls release every font
        ' created by the handler.
        fuente_1.Dispose()
        fuente_2.Dispose()
        fnt.Dispose()
        fntx.Dispose()
        ' The whole receipt is drawn on one page. Anything below the page bottom is not printed on
        ' a second page.
        e.HasMorePages = False

    End Sub
#End Region


End Class
