' Prints the current sale as a receipt from a PrintPage handler of the tpv form. The handler reads
' the header, totals and payment data directly from the form's controls, from Form1 and from
' My.Settings. It reads the item rows through a MySqlCommand on one of Form1's two connections,
' which is opened just before the query and closed once the rows are read. Every row is drawn at a
' fixed x and at the running posicion_y, so each block depends on the blocks above it having moved
' the cursor. While printing, the handler can write back into ndto.Text and cantidad.Text.
' liberar_recursos_ticket disposes the fonts and pens on the cancel paths and at the normal end.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.Odbc
Imports System.String
Imports System.Drawing.Printing

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole receipt on one page. posicion_y is the vertical cursor and moves down about
    ''' 15 units per text row. Item lines come from the per-ticket table
    ''' temp_linea_&lt;tpv&gt;_&lt;session&gt;_&lt;ticket&gt;. Text is picked by
    ''' My.Settings.idioma: "1" Spanish, "2" French, "3" English, anything else Spanish.
    ''' </summary>
    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' The reader is opened on cmd only after the connection check passes, is read to its end
        ' in the While loop, and is closed before the connection.
        Dim dato As System.Data.IDataReader
        Dim cmd As MySqlCommand
        ' posicion_y is the only vertical position used for drawing, and every block below adds to
        ' it after its rows, so moving or removing a block shifts everything after it.
        Dim posicion_y As Integer
        Dim inicio_pag As Single

        Dim fuente As Font
        Dim fuente8 As System.Drawing.Font
        Dim fuente6 As System.Drawing.Font
        Dim nombre_tabla As String


        Dim nom_tabl As String
        Dim retorno As Single

        retorno = e.MarginBounds.Top

        'INICIO DE CUESTION DE LA CABECERA DEL TICKET

        inicio_pag = e.MarginBounds.Left ''punto de inicio de página de impresión'''
        'cuerpo del ticket
        fuente8 = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        fuente6 = New System.Drawing.Font("Arial", 6, FontStyle.Regular)

        ' codcc holds the ticket number text shown in the header row, while the barcode at the end
        ' reads Nticket.Text again on its own.
        Dim codcc As String = Nticket.Text

        ' codigo128 is never assigned in this handler, so the barcode call receives the default
        ' value of its enum type.
        Dim codigo128 As BarCode128.eTipoDeCódigo128

        ' Only the text "1" in impri_image prints the logo; any other value, including empty,
        ' starts the text at 10 with no image.
        If impri_image.Text = "1" Then
            Dim anchonom As Integer
            Dim altonom As Integer

            ' With the logo enabled, PictureBox3 must hold an image, since its Width and Height
            ' are read here before anything is drawn.
            anchonom = PictureBox3.Image.Width
            altonom = PictureBox3.Image.Height
            ' impri_image_200 set to "1" stretches the logo to 200 by 100, and any other value
            ' draws it 100 by 100; both start 10 below the top, so the height is the same in both
            ' cases.
            If Not impri_image_200.Text = "1" Then
                ' Centres by the drawn width inside 270 units. For example, the 100-wide
                ' drawing starts at x 85.
                Dim Xcentrada As Integer = CInt(((270 - 100)) / 2)
                e.Graphics.DrawImage(PictureBox3.Image, Xcentrada, 10, 100, 100)
            Else

                ' Same centring as the 100-wide case: (270 - 200) / 2 gives x 35.
                Dim Xcentrada As Integer = CInt(((270 - 200)) / 2)
                e.Graphics.DrawImage(PictureBox3.Image, Xcentrada, 10, 200, 100)


            End If

            ' Text starts 20 below the drawn height of 100, which puts the first row at 120.
            posicion_y = 100 + 20
        Else
            posicion_y = 10
        End If

        ' fuente is the 8-point Arial created above; every plain row uses it, while the company
        ' name and the total, paid and change rows use the bold fuente4.
        fuente = fuente8
        Dim prt_altura As Single = fuente.GetHeight(e.Graphics)

        Dim fuente4 As Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold) '' negrita
        ' fuCab, the 5-point font, is used only for the version line and for the dot at the foot
        ' of the page.
        Dim fuCab As Font = New System.Drawing.Font("Arial", 5, FontStyle.Regular) '' requete pequeña'''''

        ' The company name is the first row, drawn in bold at the cursor chosen by the logo test.
        e.Graphics.DrawString(nempresa.Text, fuente4, Brushes.Black, 10, posicion_y) ''nombre de la empresa

        'titulo empresa'''''''''''''''
        retorno += fuente4.GetHeight(e.Graphics)
        posicion_y += 15
        retorno += prt_altura

        ' Each language branch draws the same header rows in the same order: local and terminal,
        ' current date and time, ticket number, tax number, address, city, phone, seller and
        ' client. Eight of them move the cursor by 15; the client row does not, and the 35 added
        ' after the Select covers it.
        Select Case My.Settings.idioma

            Case Is = "1"

                e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & Ntpv.Text, fuente, Brushes.Black, 10, posicion_y) ''nombre del corner y del proveedor
                posicion_y += 15
                retorno += prt_altura

                ' Now.ToString formats the print time with the current culture, so the date order
                ' follows the machine's regional settings.
                e.Graphics.DrawString(Now.ToString, fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15
                ' Spanish and the default case take the ticket label from opciones.txt_ticket,
                ' while French and English use fixed text.
                e.Graphics.DrawString(opciones.txt_ticket.Text + " " & codcc, fuente, Brushes.Black, 10, posicion_y) ''numero de tique
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("NIF: " + nif.Text, fuente, Brushes.Black, 10, posicion_y) 'prl nif
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString(direccion.Text, fuente, Brushes.Black, 10, posicion_y) 'prm direcion
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString(ciudad.Text, fuente, Brushes.Black, 10, posicion_y) 'prn ciudad
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("TFNO: " + telefono.Text, fuente, Brushes.Black, 10, posicion_y) 'prn Telefono
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("Le atendio: " + Nvend.Text, fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15

                ' Each language compares ncli.Text with its own word: "Ninguno" here, "Aucun" in
                ' French and "None" in English. Only an exact match prints the cash-client row;
                ' any other text prints the client's name and surname from ncli and APEL_CLI.
                If ncli.Text = "Ninguno" Then
                    e.Graphics.DrawString("Cliente: Contado", fuente, Brushes.Black, 10, posicion_y)
                Else
                    e.Graphics.DrawString("Cliente: " + ncli.Text + " " + APEL_CLI.Text, fuente, Brushes.Black, 10, posicion_y)
                End If

            Case Is = "2"

                e.Graphics.DrawString(Form1.Local.Text & " - POS: " & Ntpv.Text, fuente, Brushes.Black, 10, posicion_y) ''nombre del corner y del proveedor
                posicion_y += 15
                retorno += prt_altura

                e.Graphics.DrawString(Now.ToString, fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15
                e.Graphics.DrawString("Numéro de billet: " + codcc, fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("Document d'identité: " + nif.Text, fuente, Brushes.Black, 10, posicion_y) 'prl nif
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString(direccion.Text, fuente, Brushes.Black, 10, posicion_y) 'prm direcion
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString(ciudad.Text, fuente, Brushes.Black, 10, posicion_y) 'prn ciudad
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("Téléphone: " + telefono.Text, fuente, Brushes.Black, 10, posicion_y) 'prn Telefono
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("Vendeur: " + Nvend.Text, fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15

                If ncli.Text = "Aucun" Then
                    e.Graphics.DrawString("Client: Cash", fuente, Brushes.Black, 10, posicion_y)
                Else
                    e.Graphics.DrawString("Client: " + ncli.Text + " " + APEL_CLI.Text, fuente, Brushes.Black, 10, posicion_y)
                End If

            Case Is = "3"

                e.Graphics.DrawString(Form1.Local.Text & "- POS No." & Ntpv.Text, fuente, Brushes.Black, 10, posicion_y) ''nombre del corner y del proveedor
                posicion_y += 15
                retorno += prt_altura

                e.Graphics.DrawString(Now.ToString, fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15
                e.Graphics.DrawString("Ticket Number:" + codcc, fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15
                retorno += prt_altura

                e.Graphics.DrawString("Identify Card" + nif.Text, fuente, Brushes.Black, 10, posicion_y) 'prl niF
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString(direccion.Text, fuente, Brushes.Black, 10, posicion_y) 'prm direcion
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString(ciudad.Text, fuente, Brushes.Black, 10, posicion_y) 'prn ciudad
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("Phone:" + telefono.Text, fuente, Brushes.Black, 10, posicion_y) 'prn Telefono
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("Vendor:" + Nvend.Text, fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15

                If ncli.Text = "None" Then
                    e.Graphics.DrawString("Client: Cash", fuente, Brushes.Black, 10, posicion_y)

                Else
                    e.Graphics.DrawString("Client:" + ncli.Text + " " + APEL_CLI.Text, fuente, Brushes.Black, 10, posicion_y)

                End If


            Case Else

                e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & Ntpv.Text, fuente, Brushes.Black, 10, posicion_y) ''nombre del corner y del proveedor
                posicion_y += 15
                retorno += prt_altura

                e.Graphics.DrawString(Now.ToString, fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15
                e.Graphics.DrawString(opciones.txt_ticket.Text + " " & codcc, fuente, Brushes.Black, 10, posicion_y) ''numero de tique
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("NIF: " + nif.Text, fuente, Brushes.Black, 10, posicion_y) 'prl nif
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString(direccion.Text, fuente, Brushes.Black, 10, posicion_y) 'prm direcion
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString(ciudad.Text, fuente, Brushes.Black, 10, posicion_y) 'prn ciudad
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("TFNO: " + telefono.Text, fuente, Brushes.Black, 10, posicion_y) 'prn Telefono
                posicion_y += 15
                retorno += prt_altura
                e.Graphics.DrawString("Le atendio: " + Nvend.Text, fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15

                If ncli.Text = "Ninguno" Then
                    e.Graphics.DrawString("Cliente: Contado", fuente, Brushes.Black, 10, posicion_y)
                Else
                    e.Graphics.DrawString("Cliente: " + ncli.Text + " " + APEL_CLI.Text, fuente, Brushes.Black, 10, posicion_y)
                End If

        End Select

        ' This gap of 35 covers the client row's 15 plus 20 of space before the column headings.
        posicion_y += 35
        retorno += prt_altura

        '' PASO AL CUERPO DE LA FACTURA O TICKET ''''

        Select Case My.Settings.idioma

            Case Is = "1"
                e.Graphics.DrawString("Articulo", fuente, Brushes.Black, 10, posicion_y)
                ' impr_ticket_enri picks one of two layouts. False puts quantity at 250 and amount
                ' at 330, with the rule drawn at the heading's own y from 5 to 160. True puts them
                ' at 175 and 210, moves down one row and draws the rule from 5 to 270. The same
                ' flag decides the x of item quantities, amounts and totals later on.
                Select Case My.Settings.impr_ticket_enri
                    Case Is = False
                        e.Graphics.DrawString("Cant", fuente, Brushes.Black, 250, posicion_y)
                        e.Graphics.DrawString("Importe", fuente, Brushes.Black, 330, posicion_y)
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 160, posicion_y)

                    Case Is = True
                        e.Graphics.DrawString("Cant", fuente, Brushes.Black, 175, posicion_y)
                        e.Graphics.DrawString("Importe", fuente, Brushes.Black, 210, posicion_y)
                        posicion_y += 15
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 270, posicion_y)
                End Select

            Case Is = "2"
                e.Graphics.DrawString("Produit", fuente, Brushes.Black, 10, posicion_y)
                Select Case My.Settings.impr_ticket_enri
                    Case Is = False
                        e.Graphics.DrawString("Quantité", fuente, Brushes.Black, 250, posicion_y)
                        e.Graphics.DrawString("Montant", fuente, Brushes.Black, 330, posicion_y)
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 160, posicion_y)

                    Case Is = True
                        e.Graphics.DrawString("Quantité", fuente, Brushes.Black, 175, posicion_y)
                        e.Graphics.DrawString("Montant", fuente, Brushes.Black, 210, posicion_y)
                        posicion_y += 15
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 270, posicion_y)
                End Select

            Case Is = "3"
                e.Graphics.DrawString("Item", fuente, Brushes.Black, 10, posicion_y)
                Select Case My.Settings.impr_ticket_enri
                    Case Is = False
                        e.Graphics.DrawString("Qty", fuente, Brushes.Black, 250, posicion_y)
                        e.Graphics.DrawString("Amount", fuente, Brushes.Black, 330, posicion_y)
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 160, posicion_y)

                    Case Is = True
                        e.Graphics.DrawString("Qty", fuente, Brushes.Black, 175, posicion_y)
                        e.Graphics.DrawString("Amount", fuente, Brushes.Black, 210, posicion_y)
                        posicion_y += 15
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 270, posicion_y)
                End Select

            Case Else
                e.Graphics.DrawString("Articulo", fuente, Brushes.Black, 10, posicion_y)
                Select Case My.Settings.impr_ticket_enri
                    Case Is = False
                        e.Graphics.DrawString("Cant", fuente, Brushes.Black, 250, posicion_y)
                        e.Graphics.DrawString("Importe", fuente, Brushes.Black, 330, posicion_y)
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 160, posicion_y)

                    Case Is = True
                        e.Graphics.DrawString("Cant", fuente, Brushes.Black, 175, posicion_y)
                        e.Graphics.DrawString("Importe", fuente, Brushes.Black, 210, posicion_y)
                        posicion_y += 15
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 270, posicion_y)
                End Select

        End Select

        ' One more row of 15 separates the headings from the first item row.
        posicion_y += 15

        Select Case Form1.conn.Text
            Case Is = "1"
                nom_tabl = "l_tickets_Apar"

            Case Is = "2"
                nom_tabl = "l_tickets_apar"

        End Select


        ' cmd is created before the connection is picked, so its Connection stays Nothing unless
        ' an Open below succeeds; the check after the Try relies on that.
        cmd = New MySqlCommand()

        Try
            Try

                ' The connection dbCon6 is used only when the server text is none of the three
                ' spellings of localhost, op_line is "1" and server2 is not empty; otherwise dbCon
                ' is used. The same test is repeated after the loop to close the same connection.
                ' VB's And evaluates every operand, so all of these values are read in either
                ' case.
                If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                    ' Closing first lets Open run even when the connection was left open, since
                    ' opening an already open MySqlConnection throws. If dbCon6 is Nothing, the
                    ' Open below throws and the inner Catch takes over.
                    If Not Form1.dbCon6 Is Nothing Then
                        Form1.dbCon6.Close()
                    End If

                    Form1.dbCon6.Open()
                    ' Connection is assigned only after Open returns, so a failed Open leaves
                    ' cmd.Connection as Nothing.
                    cmd.Connection = Form1.dbCon6

                Else


                    If Not Form1.dbCon Is Nothing Then
                        Form1.dbCon.Close()
                    End If

                    Form1.dbCon.Open()
                    cmd.Connection = Form1.dbCon

                End If

            Catch EXc As Exception

                ' Any failure while choosing or opening a connection is shown in a message box,
                ' logged through Form1.insertar_notificacion and Form1.gestion_de_error, and
                ' followed by a call to Form1.Conexion; printing then stops at the Nothing check
                ' below.
                MsgBox(EXc.Message)
                Form1.insertar_notificacion(" Error " + EXc.Message)
                Form1.gestion_de_error(EXc.Message)
                Form1.Conexion()

            End Try

        Catch EX As MySqlException
            ' The inner Catch takes every Exception, so this outer handler only sees a
            ' MySqlException thrown from inside that inner Catch block.
            MsgBox(EX.Message)
            Form1.insertar_notificacion(" Error " + EX.Message)
            Form1.gestion_de_error(EX.Message)

        End Try

        ' With no open connection there are no item rows to draw, so the fonts are disposed and
        ' e.Cancel cancels the print job.
        If cmd.Connection Is Nothing Then
            liberar_recursos_ticket(fuente8, fuente6, fuente4, fuCab)
            e.Cancel = True
            Exit Sub
        End If

        ' For example, Ntpv "3", Nsesion "12" and Nticket "45" give temp_linea_3_12_45; the empty
        ' string in the middle adds nothing.
        nombre_tabla = "temp_linea_" + "" + Ntpv.Text + "_" + Nsesion.Text + "_" + Nticket.Text

        ' Doubling each backtick keeps the whole name inside one quoted identifier, so a name a`b
        ' becomes `a``b`. A table that does not exist makes ExecuteReader fail below.
        cmd.CommandText = "SELECT * FROM `" + nombre_tabla.Replace("`", "``") + "`"
        cmd.CommandType = CommandType.Text


        Try
            ' A query error closes the connection, disposes the fonts and cancels the job, in the
            ' same way as a failed connection.
            dato = cmd.ExecuteReader()
        Catch EX As MySqlException
            MsgBox(EX.Message)
            Form1.insertar_notificacion(" Error " + EX.Message)
            Form1.gestion_de_error(EX.Message)
            cmd.Connection.Close()
            liberar_recursos_ticket(fuente8, fuente6, fuente4, fuCab)
            e.Cancel = True
            Exit Sub
        End Try

        ' Like all VB locals, descuento and the running totals below start at 0, False or Nothing,
        ' so the loop can add to them without setting them first.
        Dim descuento As Double

        Dim j As Integer
        Dim ax As String
        Dim nueva_m As Integer
        Dim palabra2 As String
        Dim o As Boolean
        Dim con_dec3 As Integer
        Dim nuevo3 As String

        Dim max_dto As Integer
        Dim nuevo4 As String
        Dim nueva_m2 As Integer
        Dim j2 As Integer
        Dim ax2 As String
        Dim o2 As Boolean
        Dim palabra3 As String

        Dim con_dec4 As Integer
        Dim nueva_m3 As Integer
        Dim j3 As Integer
        Dim j4 As Integer
        Dim ax3 As String
        Dim o3 As Boolean
        Dim palabra4 As String

        ' total_ahorrado sums imp_sin_dto minus importe over the discounted lines, and
        ' Importe_sin_dto sums the amount each line had before its line discount.
        Dim Importe_ahorro As Double
        Dim total_ahorrado As Double

        Dim Importe_sin_dto As Double

        ' cada_pun is the x of the current right-aligned amount. It is shared by item rows, the
        ' total, the paid amount and the change, so a length that matches no case keeps the value
        ' set for the amount before it.
        Dim cada_pun As Integer

        ' Each row of the per-ticket table becomes one printed line, plus a second line when it
        ' has a series tag. Rows come in the order the server returns them, since the query has no
        ' ORDER BY.
        While dato.Read

            ' An empty CANT prints the line with a leading arrow and cuts it to 26 characters,
            ' which leaves 23 for the name; other lines keep the first 29 characters of articulo.
            If dato("CANT") = "" Then
                e.Graphics.DrawString(Mid("-> " & dato("articulo"), 1, 26), fuente, Brushes.Black, 10, posicion_y) '''''nombre del articulo o servicio
            Else
                e.Graphics.DrawString(Mid(dato("articulo"), 1, 29), fuente, Brushes.Black, 10, posicion_y) '''''nombre del articulo o servicio
            End If

            ' The quantity goes at 270 in one layout and 195 in the other, drawn as the column's
            ' text without formatting.
            Select Case My.Settings.impr_ticket_enri
                Case Is = False
                    e.Graphics.DrawString(dato("cant"), fuente, Brushes.Black, 270, posicion_y) '''''''cantidad o servicios (columna cant)
                Case Is = True
                    e.Graphics.DrawString(dato("cant"), fuente, Brushes.Black, 195, posicion_y) '''''''cantidad o servicios (columna cant)
            End Select


            Select Case My.Settings.impr_ticket_enri

                Case Is = False

                    ' Right-aligns the amount by its length. For example, "1,50" (length 4)
                    ' goes to x 355, and "12,50" goes to 349. A shorter length takes 355; a length
                    ' over 8 matches no case and keeps the previous x, which is 0 on the first row.
                    Select Case Len(dato("Importe")) - 4
                        Case Is <= 0
                            cada_pun = 355
                        Case 1
                            cada_pun = 349
                        Case 2
                            cada_pun = 342
                        Case 3
                            cada_pun = 335
                        Case 4
                            cada_pun = 330

                    End Select

                Case Is = True

                    Select Case Len(dato("Importe")) - 4
                        Case Is <= 0
                            cada_pun = 225
                        Case 1
                            cada_pun = 219
                        Case 2
                            cada_pun = 212
                        Case 3
                            cada_pun = 205
                        Case 4
                            cada_pun = 200

                    End Select

            End Select


            ' The amount is drawn as stored in Importe, at the x chosen by its length, on the same
            ' row as the name and quantity.
            e.Graphics.DrawString(dato("Importe"), fuente, Brushes.Black, cada_pun, posicion_y) '''''''''importe de la linea

            ' Only lines whose dto_linea text is not exactly "0" count as discounted.
            ' descuento keeps the largest discount seen, so a line at 0,5 % counts as 0,5.
            If dato("dto_linea") <> "0" Then
                ' CDbl reads dto_linea with the current culture, so the values must use its
                ' decimal separator; a line at 15 after one at 10 raises descuento to 15.
                If CDbl(dato("dto_linea")) > descuento Then
                    descuento = CDbl(dato("dto_linea"))

                End If

                ' For a line with imp_sin_dto 10 and importe 8,5, the saving is 1,5, which is
                ' added to total_ahorrado.
                Importe_ahorro = CDbl(dato("imp_sin_dto")) - CDbl(dato("importe"))
                total_ahorrado += Importe_ahorro

                Importe_ahorro = 0
                Importe_sin_dto += CDbl(dato("imp_sin_dto")) ''Este es el total sin ningún tipo de descuento de linea


            Else
                Importe_sin_dto += CDbl(dato("importe")) 'ESTO ME TOMA EL IMPORTE SIN DESCUENTO DE LAS LINEAS QUE NO TIENEN DESCUENTO

            End If

            ' The cursor moves down after every item row, whatever its content.
            posicion_y += 15

            ' A nonzero tag_Serie adds a row in square brackets under the item at x 10; for
            ' example, a tag of 123 prints [123].
            If dato("tag_Serie") <> 0 Then

                e.Graphics.DrawString("[" & dato("tag_serie") & "]", fuente, Brushes.Black, 10, posicion_y)
                posicion_y += 15
            End If

        End While
        ' The reader is closed first, then the same connection the query used is closed; the empty
        ' Catch swallows any error while closing, so the rest of the receipt still prints.
        dato.Close()
        Try
            If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_line = "1" And Form1.server2.Text <> "" Then
                Form1.dbCon6.Close()

            Else

                Form1.dbCon.Close()
            End If


        Catch
        End Try

        posicion_y += 15

        ' When the ticket-wide dto is larger than the current ndto and ndto is not "0", ndto takes
        ' dto's text, so dto "15" and ndto "10" print 15 %. The change stays in ndto.Text after
        ' printing. An ndto of "0" is never replaced, and the discount block below is then
        ' skipped.
        If CDbl(dto.Text) > CDbl(ndto.Text) And Not ndto.Text = "0" Then
            ndto.Text = dto.Text
        End If

        ' The discount block prints three rows: the amount before discount from imp_sdto, the
        ' percentage from ndto and the saved amount worked out below.
        If Not ndto.Text = "0" Then

            Select Case My.Settings.idioma

                Case Is = "1"
                    e.Graphics.DrawString("Importe sin Descuento: " + imp_sdto.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Dto: " + ndto.Text + " %", fuente, Brushes.Black, 10, posicion_y) ''descuento porcentual
                    posicion_y += 15

                Case Is = "2"
                    e.Graphics.DrawString("Montant sans appliquer Rabais: " + imp_sdto.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Rabais: " + ndto.Text + " %", fuente, Brushes.Black, 10, posicion_y) ''descuento porcentual
                    posicion_y += 15

                Case Is = "3"
                    e.Graphics.DrawString("Without Discount Amount: " + imp_sdto.Text + "" + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Discount: " + ndto.Text + " %", fuente, Brushes.Black, 10, posicion_y) ''descuento porcentual
                    posicion_y += 15
                Case Else
                    e.Graphics.DrawString("Importe sin Descuento: " + imp_sdto.Text + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Dto: " + ndto.Text + " %", fuente, Brushes.Black, 10, posicion_y) ''descuento porcentual
                    posicion_y += 15
            End Select

            ' The strings are converted to numbers using the current culture. The result is
            ' imp_sdto minus total, the amount saved by the discount.
            nuevo3 = imp_sdto.Text - total.Text
            con_dec3 = 0
            nueva_m = (Len(Int(nuevo3)))

            For j = 1 To nueva_m

                ax = Mid(nuevo3, j, 1)

                If ax = "," Or o = True Then

                    If Not ax = "" And Not ax = " " Then

                        con_dec3 = con_dec3 + 1
                        o = True
                        palabra2 += ax

                    Else

                    End If

                Else


                End If

            Next

            If con_dec3 = 2 Then
                nuevo3 = nuevo3 + "0"
            End If

            If con_dec3 = 1 Then
                nuevo3 = nuevo3 + "00"
            End If

            If con_dec3 = 0 Then
                nuevo3 = nuevo3 + ",00"
            End If

            ' Math.Round to two digits uses round-half-to-even by default, so a saving of 0,125
            ' prints as 0,12.
            Select Case My.Settings.idioma
                Case Is = "1"
                    e.Graphics.DrawString("Importe Ahorrado: " & Math.Round(CDbl(nuevo3), 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)

                Case Is = "2"
                    e.Graphics.DrawString("Montant épargné: " & Math.Round(CDbl(nuevo3), 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)


                Case Is = "3"
                    e.Graphics.DrawString("Amount Saved: " & Math.Round(CDbl(nuevo3), 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)


                Case Else
                    e.Graphics.DrawString("Importe Ahorrado: " & Math.Round(CDbl(nuevo3), 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)


            End Select

            ' A gap of 25 instead of 15 separates this block from the next.
            posicion_y += 25

        Else

        End If


        ' The block shows when some line had a discount, however small.
        If descuento <> 0 Then

            ' descuento is printed with & and so in the current culture's number format, for
            ' example 12,5 in a culture that uses a comma.
            Select Case My.Settings.idioma

                Case Is = "1"

                    e.Graphics.DrawString("   ----- >   Descuentos de Lineas   < -----", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Dto Maximo: " & descuento & " %", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15

                Case Is = "2"
                    e.Graphics.DrawString("   ----- > Rabais sur les lignes   < -----", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Rabais maximum: " & descuento & " %", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15

                Case Is = "3"
                    e.Graphics.DrawString("-----> Discounts Lines <-----", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Maximum Discount: " & descuento & " %", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15

                Case Else
                    e.Graphics.DrawString("   ----- >   Descuentos de Lineas   < -----", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Dto Maximo: " & descuento & " %", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
            End Select


            nuevo4 = total_ahorrado
            max_dto = 0

            nueva_m2 = Len((Int(nuevo4)))
            For j2 = 1 To nueva_m2

                ax2 = Mid(nuevo4, j2, 1)

                If ax2 = "," Or o2 = True Then

                    If Not ax2 = "" And Not ax2 = " " Then

                        max_dto = max_dto + 1
                        o2 = True

                        palabra3 += ax2

                    Else

                    End If

                Else


                End If

            Next

            If max_dto = 2 Then
                nuevo4 = nuevo4 + "0"
            End If

            If max_dto = 1 Then
                nuevo4 = nuevo4 + "00"
            End If

            If max_dto = 0 Then
                nuevo4 = nuevo4 + ",00"
            End If

            Select Case My.Settings.idioma
                Case Is = "1"
                    ' The second row prints Importe_sin_dto, the sum before line discounts built
                    ' in the loop, rounded to two digits.
                    e.Graphics.DrawString("Importe Ahorrado en Dto. de Lineas: " & Math.Round(CDbl(nuevo4), 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Importe sin Dto. de Lineas: " & Math.Round(Importe_sin_dto, 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)


                Case Is = "2"
                    e.Graphics.DrawString("Montant épargné en ligne discount: " & Math.Round(CDbl(nuevo4), 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Montant sans appliquer de rabais: " & Math.Round(Importe_sin_dto, 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)


                Case Is = "3"
                    e.Graphics.DrawString("Amount Saved on line discount:" & Math.Round(CDbl(nuevo4), 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("No-line discount Amount:" & Math.Round(Importe_sin_dto, 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)


                Case Else
                    e.Graphics.DrawString("Montant épargné en ligne discount: " & Math.Round(CDbl(nuevo4), 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Montant Sans rabais de lignes: " & Math.Round(Importe_sin_dto, 2) & " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)

            End Select

            posicion_y += 25

        Else

        End If

        ' The six loyalty rows print only when L_ID_USU_VIPIS has text. Their values come directly
        ' from the form's labels, and the last row is followed by a gap of 25.
        If L_ID_USU_VIPIS.Text <> "" Then

            e.Graphics.DrawString("Usuario MelroTro Nº: " + L_ID_USU_VIPIS.Text, fuente, Brushes.Black, 10, posicion_y)
            posicion_y += 15
            e.Graphics.DrawString(l_Nombre_Apellidos_VIPIS.Text, fuente, Brushes.Black, 10, posicion_y)
            posicion_y += 15
            e.Graphics.DrawString("Sus Vipis antes de esta compra: " + l_ant_vipis.Text, fuente, Brushes.Black, 10, posicion_y)
            posicion_y += 15
            e.Graphics.DrawString("Sus Cardis antes de esta compra: " + l_ant_cardis.Text, fuente, Brushes.Black, 10, posicion_y)
            posicion_y += 15
            e.Graphics.DrawString("Vipis obtenidos en esta compra: " + L_vipis.Text, fuente, Brushes.Black, 10, posicion_y)
            posicion_y += 15
            e.Graphics.DrawString("Cardis obtenidos en esta compra: " + l_cardis.Text, fuente, Brushes.Black, 10, posicion_y)
            posicion_y += 25
        End If


        Dim imp_sald As String 'suma de scli y scli_reg para saldo final

        ' scli and scli_reg are converted with CDbl, so both must hold numbers in the current
        ' culture; their sum goes through Form1.poner_ceros_importes before printing.
        imp_sald = Form1.poner_ceros_importes(CDbl(scli.Text) + CDbl(scli_reg.Text))

        Select Case My.Settings.idioma

            Case Is = "1"
                ' The balance row is skipped only when imp_sald is exactly "0,00"; any other text,
                ' such as "0.00", still prints it.
                If Not imp_sald = "0,00" Then
                    e.Graphics.DrawString("Saldo: " + imp_sald + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 20
                End If
                ' Points rows need usa_puntos "1" and a client whose ncli text is neither
                ' "Ninguno" nor "Contado"; punto_ob and n_punt are printed as they are.
                If My.Settings.usa_puntos = "1" And Not ncli.Text = "Ninguno" And Not ncli.Text = "Contado" Then
                    e.Graphics.DrawString("Consiguio " + punto_ob.Text + " Puntos con su compra actual", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Saldo Actual: " + n_punt.Text + " Puntos", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 20

                End If

            Case Is = "2"

                If Not imp_sald = "0,00" Then
                    e.Graphics.DrawString("Solde du compte: " + imp_sald + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 20
                End If
                If My.Settings.usa_puntos = "1" And Not ncli.Text = "Aucun" And Not ncli.Text = "Cash" Then
                    e.Graphics.DrawString(punto_ob.Text + " points avec votre achat aujourd'hui", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Solde du compte maintenant: " + n_punt.Text + " Points", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 20

                End If

            Case Is = "3"
                If Not imp_sald = "0,00" Then
                    e.Graphics.DrawString("Balance: " + imp_sald + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)

                    posicion_y += 20
                End If
                If My.Settings.usa_puntos = "1" And Not ncli.Text = "None" And Not ncli.Text = "Cash" Then
                    e.Graphics.DrawString("GOT " + punto_ob.Text + " Points with your purchase now", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Current Balance:" + n_punt.Text + " Points", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 20

                End If

            Case Else
                If Not imp_sald = "0,00" Then
                    e.Graphics.DrawString("Saldo: " + imp_sald + " " + Form1.simbolo_moneda.Text, fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 20
                End If
                If My.Settings.usa_puntos = "1" And Not ncli.Text = "Ninguno" And Not ncli.Text = "Contado" Then
                    e.Graphics.DrawString("Consiguio " + punto_ob.Text + " Puntos con su compra actual", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 15
                    e.Graphics.DrawString("Saldo Actual: " + n_punt.Text + " Puntos", fuente, Brushes.Black, 10, posicion_y)
                    posicion_y += 20

                End If

        End Select


        ' The total is right-aligned by its length, like the item amounts, but these cases match
        ' only lengths 4 to 8 exactly. "12,50" (length 5) goes to 339 or 204. A length under 4 or
        ' over 8 keeps cada_pun from the last item row, or 0 when the ticket had no rows.
        Select Case My.Settings.impr_ticket_enri

            Case Is = False

                Select Case Len((total.Text)) - 4

                    Case 0
                        cada_pun = 345
                    Case 1
                        cada_pun = 339
                    Case 2
                        cada_pun = 332
                    Case 3
                        cada_pun = 325
                    Case 4
                        cada_pun = 320

                End Select

            Case Is = True

                Select Case Len((total.Text)) - 4

                    Case 0
                        cada_pun = 210
                    Case 1
                        cada_pun = 204
                    Case 2
                        cada_pun = 197
                    Case 3
                        cada_pun = 190
                    Case 4
                        cada_pun = 185

                End Select

        End Select


        Select Case My.Settings.idioma

            Case Is = "1"
                ' The total label and amount use the bold 9-point font, and the cursor then moves
                ' by 20.
                e.Graphics.DrawString("TOTAL IMPORTE:", fuente4, Brushes.Black, 10, posicion_y)

            Case Is = "2"
                e.Graphics.DrawString("MONTANT TOTAL:", fuente4, Brushes.Black, 10, posicion_y)

            Case Is = "3"
                e.Graphics.DrawString("TOTAL AMOUNT: ", fuente4, Brushes.Black, 10, posicion_y)

            Case Else
                e.Graphics.DrawString("TOTAL IMPORTE:", fuente4, Brushes.Black, 10, posicion_y)


        End Select

        ' total.Text is printed unchanged, followed by Form1.simbolo_moneda, at the x picked from
        ' its length.
        e.Graphics.DrawString(total.Text + " " + Form1.simbolo_moneda.Text, fuente4, Brushes.Black, cada_pun, posicion_y) ''total general de todas las lineas sumado
        posicion_y += 20
        '_______________________________

        If Not cantidad.Text = "" Then


            ' This block runs only when cantidad has text. Its padding steps write back into
            ' cantidad.Text, so the text box keeps any suffix added here after printing.
            con_dec4 = 0
            nueva_m3 = (Len(Int(cantidad.Text)))


            For j3 = 1 To nueva_m3

                ax3 = Mid(cantidad.Text, j3, 1)

                If ax3 = "," Or o3 = True Then

                    If Not ax3 = "" And Not ax3 = " " Then

                        con_dec4 = con_dec4 + 1
                        o3 = True
                        palabra4 += ax3

                    Else

                    End If

                Else


                End If

            Next

            If con_dec4 = 2 Then
                cantidad.Text = cantidad.Text + "0"
            End If

            If con_dec4 = 1 Then
                cantidad.Text = cantidad.Text + "00"
            End If

            If con_dec4 = 0 Then
                cantidad.Text = cantidad.Text + ",00"

            End If

            ' The paid amount takes its x from its own length, using the same table as the total.
            Select Case My.Settings.impr_ticket_enri

                Case Is = False

                    Select Case Len((cantidad.Text)) - 4

                        Case 0
                            cada_pun = 345
                        Case 1
                            cada_pun = 339
                        Case 2
                            cada_pun = 332
                        Case 3
                            cada_pun = 325
                        Case 4
                            cada_pun = 320

                    End Select

                Case Is = True

                    Select Case Len((cantidad.Text)) - 4

                        Case 0
                            cada_pun = 210
                        Case 1
                            cada_pun = 204
                        Case 2
                            cada_pun = 197
                        Case 3
                            cada_pun = 190
                        Case 4
                            cada_pun = 185

                    End Select

            End Select


            Select Case My.Settings.idioma

                Case Is = "1"
                    e.Graphics.DrawString("IMPORTE ENTREGADO:", fuente4, Brushes.Black, 10, posicion_y)

                Case Is = "2"
                    e.Graphics.DrawString("MONTANT PAYÉ:", fuente4, Brushes.Black, 10, posicion_y)

                Case Is = "3"
                    e.Graphics.DrawString("AMOUNT PAID: ", fuente4, Brushes.Black, 10, posicion_y)

                Case Else
                    e.Graphics.DrawString("IMPORTE ENTREGADO:", fuente4, Brushes.Black, 10, posicion_y)

            End Select

            e.Graphics.DrawString(cantidad.Text + " " + Form1.simbolo_moneda.Text, fuente4, Brushes.Black, cada_pun, posicion_y) ''este es el cuadro donde introduces la cantidad que te dan antes de cerrar ticket
            posicion_y += 20

            Dim imp_ret As String

            ' Arithmetic on the two texts converts them with the current culture. For total 12,50
            ' and paid 20 the difference is -7,5, negated to 7,5, and Math.Round keeps at most two
            ' decimals. The Double result is stored as text in imp_ret.
            imp_ret = -Math.Round(total.Text - cantidad.Text, 2)

            con_dec4 = 0
            ' o3 and con_dec4 are shared with the scan of cantidad above, so both are reset before
            ' imp_ret is scanned.
            o3 = False
            nueva_m3 = (Len(Int(imp_ret)))


            For j4 = 1 To nueva_m3

                ax3 = Mid(imp_ret, j4, 1)

                If ax3 = "," Or o3 = True Then

                    If Not ax3 = "" And Not ax3 = " " Then

                        con_dec4 = con_dec4 + 1
                        o3 = True
                        palabra4 += ax3

                    Else

                    End If

                Else


                End If

            Next

            If con_dec4 = 2 Then
                imp_ret = imp_ret + "0"
            End If

            If con_dec4 = 1 Then
                imp_ret = imp_ret + "00"
            End If

            If con_dec4 = 0 Then
                imp_ret = imp_ret + ",00"

            End If

            ' The change is aligned with the same length table as the total and the paid amount.
            Select Case My.Settings.impr_ticket_enri

                Case Is = False

                    Select Case Len((imp_ret)) - 4

                        Case 0
                            cada_pun = 345
                        Case 1
                            cada_pun = 339
                        Case 2
                            cada_pun = 332
                        Case 3
                            cada_pun = 325
                        Case 4
                            cada_pun = 320

                    End Select

                Case Is = True

                    Select Case Len((imp_ret)) - 4

                        Case 0
                            cada_pun = 210
                        Case 1
                            cada_pun = 204
                        Case 2
                            cada_pun = 197
                        Case 3
                            cada_pun = 190
                        Case 4
                            cada_pun = 185

                    End Select

            End Select

            Select Case My.Settings.idioma

                Case Is = "1"
                    e.Graphics.DrawString("VUELTAS:", fuente4, Brushes.Black, 10, posicion_y)

                Case Is = "2"
                    e.Graphics.DrawString("Remboursement:", fuente4, Brushes.Black, 10, posicion_y)

                Case Is = "3"
                    e.Graphics.DrawString("COIN RETURN: ", fuente4, Brushes.Black, 10, posicion_y)

                Case Else
                    e.Graphics.DrawString("VUELTAS:", fuente4, Brushes.Black, 10, posicion_y)

            End Select

            ' The change row ends the payment block, with a further 20 below it.
            e.Graphics.DrawString(imp_ret + " " + Form1.simbolo_moneda.Text, fuente4, Brushes.Black, cada_pun, posicion_y) ''el cuadro a la derecha con las vueltas
            posicion_y += 20


        End If
        Dim tip_iv As String
        tip_iv = Form1.tipo_iva_indice(CInt(My.Settings.iva_defecto) + 1)

        ' A small gap of 5 comes before the tax-included line, which is indented with spaces
        ' rather than drawn at a larger x.
        posicion_y += 5

        Select Case My.Settings.idioma
            Case Is = "1"
                e.Graphics.DrawString("                         IVA INCLUIDO", fuente, Brushes.Black, 10, posicion_y)
            Case Is = "2"
                e.Graphics.DrawString("                         TVA INCLUS", fuente, Brushes.Black, 10, posicion_y)
            Case Is = "3"
                e.Graphics.DrawString("                         VAT INCLUDED", fuente, Brushes.Black, 10, posicion_y)
            Case Else
                e.Graphics.DrawString("                         IVA INCLUIDO", fuente, Brushes.Black, 10, posicion_y)
        End Select

        posicion_y += 15

        ' Eight optional footer lines, tp1 to tp8, print at x 5 in order. Each one prints and
        ' moves the cursor only when its setting is not empty, so blank settings leave no gap.
        If Not My.Settings.tp1 = "" Then
            e.Graphics.DrawString(My.Settings.tp1, fuente, Brushes.Black, 5, posicion_y)
            posicion_y += 15
        Else

        End If

        If Not My.Settings.tp2 = "" Then
            e.Graphics.DrawString(My.Settings.tp2, fuente, Brushes.Black, 5, posicion_y)
            posicion_y += 15
        Else

        End If

        If Not My.Settings.tp3 = "" Then
            e.Graphics.DrawString(My.Settings.tp3, fuente, Brushes.Black, 5, posicion_y)
            posicion_y += 15
        Else

        End If

        If Not My.Settings.tp4 = "" Then
            e.Graphics.DrawString(My.Settings.tp4, fuente, Brushes.Black, 5, posicion_y)
            posicion_y += 15
        Else

        End If

        If Not My.Settings.tp5 = "" Then
            e.Graphics.DrawString(My.Settings.tp5, fuente, Brushes.Black, 5, posicion_y)
            posicion_y += 15
        Else

        End If

        If Not My.Settings.tp6 = "" Then
            e.Graphics.DrawString(My.Settings.tp6, fuente, Brushes.Black, 5, posicion_y)
            posicion_y += 15
        Else

        End If

        If Not My.Settings.tp7 = "" Then
            e.Graphics.DrawString(My.Settings.tp7, fuente, Brushes.Black, 5, posicion_y)
            posicion_y += 15
        Else

        End If

        If Not My.Settings.tp8 = "" Then
            e.Graphics.DrawString(My.Settings.tp8, fuente, Brushes.Black, 5, posicion_y)
            posicion_y += 15
        Else

        End If

        ' The version line uses Form1.ver and the 5-point font, and moves the cursor by only 10.
        e.Graphics.DrawString("D-TPV v." + Form1.ver.Text, fuCab, Brushes.Black, 10, posicion_y)
        posicion_y += 10

        Select Case My.Settings.impr_ticket_enri

            Case Is = False

                ' Without the barcode layout, the cursor jumps 150 and a single dot is drawn
                ' there, so the printed area reaches 150 units past the version line.
                posicion_y += 150

                e.Graphics.DrawString(".", fuCab, Brushes.Black, 100, posicion_y)

            Case Is = True

                'SE IMPRIME EL CODIGO DE BARRAS
                Dim ne_l As String = Nlocal.Text

                ' The barcode text joins Nlocal as it is with Ntpv, Nsesion and Nticket,
                ' left-padded with zeros to 2, 4 and 7 characters. For Nlocal "1", Ntpv "3",
                ' Nsesion "12" and Nticket "45", it is 1030012000045. Longer values are kept
                ' whole, so the code grows instead of being cut.
                Dim ne_t As String = Ntpv.Text
                Dim ne_ses As String = Nsesion.Text
                Dim nt As String = Nticket.Text


                While Len(ne_t) < 2

                    ne_t = "0" + ne_t

                End While

                While Len(ne_ses) < 4

                    ne_ses = "0" + ne_ses

                End While

                While Len(nt) < 7

                    nt = "0" + nt

                End While

                Dim codBarras As New BarCode128

                ' The strokes below are drawn from etiquetas.patron_barras, and nothing returned
                ' by this call is used here.
                codBarras.GenerarBarrasImpresora(ne_l + ne_t + ne_ses + nt, codigo128, -1, 2, 10, 250, False, "System", 4)

                'cuadrados


                Dim alto_barras As Integer = 25
                ' paso_trazo is typed Object, so each x_trazo += paso_trazo is resolved at run
                ' time. It moves x by 1.2 per stroke while each pen is 2 wide, so neighbouring
                ' strokes overlap by 0.8.
                Dim paso_trazo As Object = 1.2 'tamaño de cada cuadrado
                ' y_barras is fixed once, 5 below the cursor, so every stroke shares the same top
                ' and bottom.
                Dim y_barras As Integer = posicion_y + 5
                Dim x_trazo As Single = 20

                Dim penBlanco As New Pen(Color.White, 2)
                Dim penNegro As New Pen(Color.Black, 2)
                Dim digito As Short
                Dim trazo As Short

                ' Each character of etiquetas.patron_barras is read as a count of strokes. Characters
                ' at odd positions draw black strokes and even positions draw white ones. For
                ' example, "21" draws black at x 20 and 21.2, then white at 22.4. Val gives 0
                ' for a non-digit, so such a character draws nothing.
                For digito = 1 To Len(etiquetas.patron_barras)

                    For trazo = 1 To Val(Mid(etiquetas.patron_barras, digito, 1))

                        If digito Mod 2 = 0 Then
                            ' Every stroke is 25 units tall (alto_barras), starting 5 below the
                            ' cursor.
                            e.Graphics.DrawLine(penBlanco, x_trazo, y_barras, x_trazo, y_barras + alto_barras)
                        Else
                            e.Graphics.DrawLine(penNegro, x_trazo, y_barras, x_trazo, y_barras + alto_barras)
                        End If

                        x_trazo += paso_trazo

                    Next

                Next
                ' Both pens are disposed as soon as the strokes are drawn, before the code text is
                ' printed.
                liberar_recursos_ticket(penBlanco, penNegro)
                'fin cuadrados

                posicion_y += 40

                ' The readable code is drawn at x 80, 40 below the cursor, which clears the bars
                ' that end 30 below it.
                e.Graphics.DrawString(ne_l + ne_t + ne_ses + nt, fuente, Brushes.Black, 80, posicion_y)

        End Select

        posicion_y += 10

        ' HasMorePages set to False ends the job after this page, so rows past the page bottom are
        ' not carried to another page.
        e.HasMorePages = False

        ' The fonts are disposed here on the normal path, and on the two cancel paths above.
        liberar_recursos_ticket(fuente8, fuente6, fuente4, fuCab)

    End Sub

    ''' <summary>
    ''' Disposes each argument in order and skips Nothing entries, so callers can pass any mix of
    ''' fonts and pens; a call with no arguments does nothing.
    ''' </summary>
    Private Shared Sub liberar_recursos_ticket(ByVal ParamArray objetos() As IDisposable)
        For Each obj As IDisposable In objetos
            If obj IsNot Nothing Then obj.Dispose()
        Next
    End Sub


End Class
