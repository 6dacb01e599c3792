' Prints a gift receipt for the current sale: a PrintPage handler draws the shop details, the
' ticket's item lines and a footer on one page, and puts placeholders where prices and the total
' would go. The header text comes from the form's controls, in the language picked by
' My.Settings.idioma. The item lines are read through Form1.dbCon from a MySQL table named after
' the terminal, session and ticket numbers. A single running y position, posicion_y, carries the
' layout down the page, so each block lands where the blocks before it left off.
' My.Settings.impr_ticket_enri chooses between a layout with columns at 175/210, which ends with a
' barcode of the ticket's identifiers, and a wide layout with columns at 250/330.
Imports MySql.Data.MySqlClient
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole receipt each time the print event is raised. It sets HasMorePages to False
    ''' at the end, so a long ticket is never split across pages.
    ''' </summary>
    Private Sub prt_PrintPage_regalo(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim posicion_altura_y As Single = e.MarginBounds.Top
        Dim Font9 As New Font("Arial", 8, FontStyle.Regular)
        Dim FontPeq As New Font("Arial", 6, FontStyle.Regular)
        ' The ticket number shown in the header comes from the Nticket control. Nticket also forms
        ' part of the line table name and of the barcode text further down.
        Dim num_ticket As String = Nticket.Text
        Dim posicion_y As Integer

        ' The logo is drawn only when impri_image holds exactly "1". In that case PictureBox3 must
        ' hold an image, because its Width is read unconditionally.
        If Me.impri_image.Text = "1" Then ' Imprimir imagenes?
            Dim anchura_imagen As Integer = PictureBox3.Image.Width
            Dim altura_imagen As Integer = PictureBox3.Image.Height
            If Me.impri_image_200.Text <> "1" Then ' Imprimir imagenes?
                ' Centring over a 270-wide area uses the drawn width, so a 100-wide image gives
                ' PosX = (270 - 100) / 2 = 85.
                Dim PosX As Integer = (270 - 100) / 2
                e.Graphics.DrawImage(PictureBox3.Image, PosX, 10, 100, 100)
            Else
                ' For the 200-wide variant, PosX = (270 - 200) / 2 = 35. The image is stretched to
                ' 200 by 100 whatever its own size.
                Dim PosX As Integer = (270 - 200) / 2
                e.Graphics.DrawImage(PictureBox3.Image, PosX, 10, 200, 100)
            End If
            ' The text starts below the drawn height of 100, so the shop name is at y = 120.
            posicion_y = 100 + 20
        Else
            ' Without a logo the shop name starts near the top, at y = 10 instead of 120.
            posicion_y = 10
        End If
        Dim tipoLetra As Font
        tipoLetra = Font9
        Dim altura As Single
        altura = tipoLetra.GetHeight(e.Graphics)
        Dim Font11bold As New Font("Arial", 9, FontStyle.Bold)
        Dim Font6 As New Font("Arial", 5, FontStyle.Regular)
        ' The shop name is the only header line in the bold 9-point font; every later header line
        ' uses the 8-point tipoLetra.
        e.Graphics.DrawString(Me.nempresa.Text, Font11bold, Brushes.Black, 10, posicion_y)
        posicion_altura_y += Font11bold.GetHeight(e.Graphics)
        ' Header lines are spaced a fixed 15 units apart, whatever the font height measured into
        ' altura.
        posicion_y = posicion_y + 15
        posicion_altura_y += altura

        ' Cases "1", "2" and "3" give Spanish, French and English labels. Any other value falls
        ' back to the Spanish labels, but takes the ticket-number label from opciones.txt_ticket.
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & Me.Ntpv.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Now.ToString, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                e.Graphics.DrawString("Ticket Regalo Nº: " & num_ticket, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("NIF: " & Me.nif.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Me.direccion.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Me.ciudad.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("TFNO: " & Me.telefono.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("Le atendio: " & Me.Nvend.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                ' A customer control that still holds the Spanish placeholder word prints as a
                ' cash sale. The French and English branches compare against their own words,
                ' "Aucun" and "None".
                If Me.ncli.Text = "Ninguno" Then
                    e.Graphics.DrawString("Cliente: Contado", tipoLetra, Brushes.Black, 10, posicion_y)
                Else
                    e.Graphics.DrawString("Cliente: " & Me.ncli.Text & " " & Me.APEL_CLI.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                End If
            Case "2"
                e.Graphics.DrawString(Form1.Local.Text & " - POS: " & Me.Ntpv.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Now.ToString, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                e.Graphics.DrawString("Numéro de billet: " & num_ticket, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("Document d'identité: " & Me.nif.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Me.direccion.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Me.ciudad.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("Téléphone: " & Me.telefono.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("Vendeur: " & Me.Nvend.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                ' Only the literal "Aucun" counts as no customer here. A Spanish "Ninguno" left in
                ' ncli would print as a customer name.
                If Me.ncli.Text = "Aucun" Then
                    e.Graphics.DrawString("Client: Cash", tipoLetra, Brushes.Black, 10, posicion_y)
                Else
                    e.Graphics.DrawString("Client: " & Me.ncli.Text & " " & Me.APEL_CLI.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                End If
            Case "3"
                e.Graphics.DrawString(Form1.Local.Text & "- POS No." & Me.Ntpv.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Now.ToString, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                e.Graphics.DrawString("Ticket Number:" & num_ticket, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("Identify Card" & Me.nif.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Me.direccion.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Me.ciudad.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("Phone:" & Me.telefono.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("Vendor:" & Me.Nvend.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                ' The English branch treats the literal "None" as no customer.
                If Me.ncli.Text = "None" Then
                    e.Graphics.DrawString("Client: Cash", tipoLetra, Brushes.Black, 10, posicion_y)
                Else
                    e.Graphics.DrawString("Client:" & Me.ncli.Text & " " & Me.APEL_CLI.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                End If
            Case Else

                e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & Me.Ntpv.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Now.ToString, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                ' The ticket label here is whatever text the options form currently holds,
                ' followed by a space and the number.
                e.Graphics.DrawString(opciones.txt_ticket.Text & " " & num_ticket, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("NIF: " & Me.nif.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Me.direccion.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString(Me.ciudad.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("TFNO: " & Me.telefono.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                posicion_altura_y += altura
                e.Graphics.DrawString("Le atendio: " & Me.Nvend.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
                If Me.ncli.Text = "Ninguno" Then
                    e.Graphics.DrawString("Cliente: Contado", tipoLetra, Brushes.Black, 10, posicion_y)
                Else
                    e.Graphics.DrawString("Cliente: " & Me.ncli.Text & " " & Me.APEL_CLI.Text, tipoLetra, Brushes.Black, 10, posicion_y)
                End If

        End Select


        ' A 35-unit gap separates the customer line from the column headings.
        posicion_y = posicion_y + 35
        posicion_altura_y += altura
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("Articulo", tipoLetra, Brushes.Black, 10, posicion_y)
                ' With impr_ticket_enri False, headings sit at x 250 and 330 and the rule is drawn
                ' through the heading row from x 5 to 160. With True, headings sit at 175 and 210,
                ' and the rule is drawn one line lower, from 5 to 270.
                Select Case My.Settings.impr_ticket_enri ''si imprimo ticket enriquecido
                    Case False
                        e.Graphics.DrawString("Cant", tipoLetra, Brushes.Black, 250, posicion_y)
                        e.Graphics.DrawString("Importe", tipoLetra, Brushes.Black, 330, posicion_y)
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 160, posicion_y)
                    Case True
                        e.Graphics.DrawString("Cant", tipoLetra, Brushes.Black, 175, posicion_y)
                        e.Graphics.DrawString("Importe", tipoLetra, Brushes.Black, 210, posicion_y)
                        posicion_y = posicion_y + 15
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 270, posicion_y)
                End Select
            Case "2"
                e.Graphics.DrawString("Produit", tipoLetra, Brushes.Black, 10, posicion_y)
                Select Case My.Settings.impr_ticket_enri ''si imprimo ticket enriquecido
                    Case False
                        e.Graphics.DrawString("Quantité", tipoLetra, Brushes.Black, 250, posicion_y)
                        e.Graphics.DrawString("Montant", tipoLetra, Brushes.Black, 330, posicion_y)
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 160, posicion_y)
                    Case True
                        e.Graphics.DrawString("Quantité", tipoLetra, Brushes.Black, 175, posicion_y)
                        e.Graphics.DrawString("Montant", tipoLetra, Brushes.Black, 210, posicion_y)
                        posicion_y = posicion_y + 15
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 270, posicion_y)
                End Select
            Case "3"
                e.Graphics.DrawString("Item", tipoLetra, Brushes.Black, 10, posicion_y)
                Select Case My.Settings.impr_ticket_enri ''si imprimo ticket enriquecido
                    Case False
                        e.Graphics.DrawString("Qty", tipoLetra, Brushes.Black, 250, posicion_y)
                        e.Graphics.DrawString("Amount", tipoLetra, Brushes.Black, 330, posicion_y)
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 160, posicion_y)
                    Case True
                        e.Graphics.DrawString("Qty", tipoLetra, Brushes.Black, 175, posicion_y)
                        e.Graphics.DrawString("Amount", tipoLetra, Brushes.Black, 210, posicion_y)
                        posicion_y = posicion_y + 15
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 270, posicion_y)
                End Select
            Case Else
                e.Graphics.DrawString("Articulo", tipoLetra, Brushes.Black, 10, posicion_y)
                Select Case My.Settings.impr_ticket_enri ''si imprimo ticket enriquecido
                    Case False
                        e.Graphics.DrawString("Cant", tipoLetra, Brushes.Black, 250, posicion_y)
                        e.Graphics.DrawString("Importe", tipoLetra, Brushes.Black, 330, posicion_y)
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 160, posicion_y)
                    Case True
                        e.Graphics.DrawString("Cant", tipoLetra, Brushes.Black, 175, posicion_y)
                        e.Graphics.DrawString("Importe", tipoLetra, Brushes.Black, 210, posicion_y)
                        posicion_y = posicion_y + 15
                        e.Graphics.DrawLine(Pens.Black, 5, posicion_y, 270, posicion_y)
                End Select
        End Select

        ' The first item row starts 15 units below the heading row, or below the rule in the
        ' 175/210 layout.
        posicion_y = posicion_y + 15
        Dim a_Tabla As String
        Select Case Form1.conn.Text
            Case "1"
                a_Tabla = "l_tickets_Apar"
            Case "2"
                a_Tabla = "l_tickets_apar"
        End Select

        ' The shared connection is closed first so that the following Open starts from a closed
        ' state. If Open throws, control falls back to Form1.Conexion.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try

        Dim conexion_ok As Boolean
        Try
        Catch myerror As MySqlException
            MsgBox(myerror.Message)

            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            conexion_ok = False
        End Try

        ' Each ticket's lines live in their own table. For example, Ntpv "1", Nsesion "5" and
        ' Nticket "42" give temp_linea_1_5_42.
        Dim nombretabla As String = "temp_linea_" & Me.Ntpv.Text & "_" & Me.Nsesion.Text & "_" & Me.Nticket.Text
        Dim CommandSQL As New MySqlCommand
        Dim RD As IDataReader
        CommandSQL.Connection = Form1.dbCon
        ' Doubling any backtick keeps the whole name inside one quoted identifier, so control text
        ' cannot close the quote.
        CommandSQL.CommandText = "SELECT * FROM `" & nombretabla.Replace("`", "``") & "`"
        CommandSQL.CommandType = CommandType.Text
        Try
            ' If the query fails, the error is shown, logged through Form1 and RD stays Nothing.
            ' The loop below then prints no rows.
            RD = CommandSQL.ExecuteReader
        Catch myerror As Exception
            MsgBox(myerror.Message)

            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
        End Try


        ' If the ticket's table or the connection is unavailable, no item lines are printed.
        Dim desc As Integer
        Dim imp_producto As Double
        Dim imp_producto_trasl As Double
        Dim tot_dto As Double
        ' Posx_imp is the x of the amount column: 215 in the impr_ticket_enri layout, 330
        ' otherwise. Later steps may move it for the paid amount.
        Dim Posx_imp As Integer = If(My.Settings.impr_ticket_enri, 215, 330)

        While RD IsNot Nothing AndAlso RD.Read
            ' A row with an empty CANT prints as a sub-line: "-> " plus the first 23 characters of
            ' the article name, 26 characters in all. Ordinary rows show up to 29 characters of
            ' the name.
            If RD.Item("CANT") = "" Then
                e.Graphics.DrawString(Mid("-> " & RD.Item("articulo"), 1, 26), tipoLetra, Brushes.Black, 10, posicion_y)
            Else
                e.Graphics.DrawString(Mid(RD.Item("articulo"), 1, 29), tipoLetra, Brushes.Black, 10, posicion_y)
            End If

            Select Case My.Settings.impr_ticket_enri ''si imprimo ticket enriquecido - imprimir cantidad
                Case False
                    ' The quantity is drawn at x 270 in the wide layout, or 195 in the other, just
                    ' past each layout's heading.
                    e.Graphics.DrawString(RD.Item("cant"), tipoLetra, Brushes.Black, 270, posicion_y)
                Case True
                    e.Graphics.DrawString(RD.Item("cant"), tipoLetra, Brushes.Black, 195, posicion_y)
            End Select
            Posx_imp = If(My.Settings.impr_ticket_enri, 215, 330)
            ' A gift receipt hides prices, so every row shows "??????" in the amount column at x
            ' 215, or 330 in the wide layout.
            e.Graphics.DrawString("??????", tipoLetra, Brushes.Black, Posx_imp, posicion_y)

            ' For a discounted row, desc keeps the largest whole-number line discount seen so far.
            ' tot_dto adds imp_sin_dto minus importe, and imp_producto adds the pre-discount
            ' amount. For example, imp_sin_dto 10 and importe 8 add 2 to tot_dto and 10 to
            ' imp_producto.
            If RD.Item("dto_linea") <> "0" Then
                If Int(RD.Item("dto_linea")) > desc Then desc = Int(RD.Item("dto_linea"))
                imp_producto_trasl = CDbl(RD.Item("imp_sin_dto")) - CDbl(RD.Item("importe"))
                tot_dto = tot_dto + imp_producto_trasl
                imp_producto_trasl = 0
                imp_producto = imp_producto + CDbl(RD.Item("imp_sin_dto"))

            Else
                ' A row without a line discount adds its importe unchanged to imp_producto.
                imp_producto = imp_producto + CDbl(RD.Item("importe"))

            End If
            ' Each row takes 15 units. A row with a non-zero tag_Serie takes another 15 for its
            ' series shown in brackets below the name.
            posicion_y = posicion_y + 15
            If RD.Item("tag_Serie") <> 0 Then
                e.Graphics.DrawString("[" & RD.Item("tag_serie") & "]", tipoLetra, Brushes.Black, 10, posicion_y)
                posicion_y = posicion_y + 15
            End If

        End While
        ' The reader is closed here so the shared connection can run another command later.
        If RD IsNot Nothing Then RD.Close()

        posicion_y = posicion_y + 15
        ' This writes back to the form. When dto is larger than a non-zero ndto, ndto is raised to
        ' dto before the test below.
        If CDbl(Me.dto.Text) > CDbl(Me.ndto.Text) And Me.ndto.Text <> "0" Then Me.ndto.Text = Me.dto.Text

        ' When ndto is not "0", the layout gains 25 units before the total line. Nothing is drawn
        ' in that space.
        If Me.ndto.Text <> "0" Then
            Select Case My.Settings.idioma
                Case "1"
                Case "2"
                Case "3"
                Case Else
            End Select

            Dim num As String
            Dim num2 As String
            Dim sumPuntos As Boolean
            Dim recount As Integer
            Dim longitud As Integer
            num = CDbl(Me.total.Text) - CDbl(Me.imp_sdto.Text)
            recount = 0
            longitud = Len(Int(num))
            Dim i As Integer
            For i = 1 To longitud
                Dim c As String = Mid(num, i, 1)
                If c = "," Or sumPuntos Then
                    If c <> "" And c <> " " Then
                        recount = recount + 1
                        sumPuntos = True
                        num2 = num2 & c
                    Else
                    End If
                Else
                End If
            Next
            If recount = 2 Then num = num & "0"
            If recount = 1 Then num = num & "00"
            If recount = 0 Then num = num & ",00"
            posicion_y = posicion_y + 25
        Else
        End If

        ' When any row had a line discount, a further 25 units of space come before the total
        ' line.
        If desc <> 0 Then
            Dim num As String
            Dim num2 As String
            Dim sumPuntos As Boolean
            Dim recount As Integer
            Dim longitud As Integer
            num = tot_dto
            recount = 0
            longitud = Len(Int(num))
            Dim i As Integer
            For i = 1 To longitud
                Dim c As String = Mid(num, i, 1)
                If c = "," Or sumPuntos Then
                    If c <> "" And c <> " " Then
                        recount = recount + 1
                        sumPuntos = True
                        num2 = num2 & c
                    Else
                    End If
                Else
                End If
            Next
            If recount = 2 Then num = num & "0"
            If recount = 1 Then num = num & "00"
            If recount = 0 Then num = num & ",00"
            posicion_y = posicion_y + 25
        Else
        End If

        ' The total line prints the word for "gift" in place of an amount, at Posx_imp. That is
        ' 215, or 330 in the wide layout.
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("TOTAL IMPORTE:", Font11bold, Brushes.Black, 10, posicion_y)
                e.Graphics.DrawString("Regalo", Font11bold, Brushes.Black, Posx_imp, posicion_y)
                posicion_y = posicion_y + 20
            Case "2"
                e.Graphics.DrawString("MONTANT TOTAL:", Font11bold, Brushes.Black, 10, posicion_y)
                e.Graphics.DrawString("Cadeau", Font11bold, Brushes.Black, Posx_imp, posicion_y)

                posicion_y = posicion_y + 20
            Case "3"
                e.Graphics.DrawString("TOTAL AMOUNT: ", Font11bold, Brushes.Black, 10, posicion_y)
                e.Graphics.DrawString("Gift", Font11bold, Brushes.Black, Posx_imp, posicion_y)

                posicion_y = posicion_y + 20
            Case Else
                e.Graphics.DrawString("TOTAL IMPORTE:", Font11bold, Brushes.Black, 10, posicion_y)
                e.Graphics.DrawString("Regalo", Font11bold, Brushes.Black, Posx_imp, posicion_y)

                posicion_y = posicion_y + 20
        End Select

        ' The paid amount is printed only when cantidad holds text. Its Text is padded in place,
        ' so the form control itself changes.
        If Me.cantidad.Text <> "" Then
            Dim num2 As String
            Dim sumPuntos As Boolean
            Dim recount As Integer
            Dim longitud As Integer
            recount = 0
            longitud = Len(Int(cantidad.Text))
            Dim i As Integer
            For i = 1 To longitud
                Dim c As String = Mid(cantidad.Text, i, 1)
                ' recount counts the comma and every scanned character after it. The result
                ' decides the padding: 2 means one decimal, so "0" is appended; 1 means a bare
                ' comma, so "00" is appended; 0 means no comma, so ",00" is appended. For example,
                ' a fully scanned "12,5" gives recount 2 and becomes "12,50".
                If c = "," Or sumPuntos Then
                    If c <> "" And c <> " " Then
                        recount = recount + 1
                        sumPuntos = True
                        num2 = num2 & c
                    Else
                    End If
                Else
                End If
            Next
            If recount = 2 Then cantidad.Text = cantidad.Text & "0"
            If recount = 1 Then cantidad.Text = cantidad.Text & "00"
            If recount = 0 Then cantidad.Text = cantidad.Text & ",00"

            Select Case My.Settings.impr_ticket_enri ''si imprimo ticket enriquecido - imprimir cantidad
                Case False
                    ' The amount is moved left as its text grows so that it stays roughly
                    ' right-aligned. "12,50" has length 5, giving case 1 and x 339 (or 204).
                    ' Lengths outside 4 to 8 keep the x already in Posx_imp.
                    Select Case Len(cantidad.Text) - 4
                        Case 0
                            Posx_imp = 345
                        Case 1
                            Posx_imp = 339
                        Case 2
                            Posx_imp = 332
                        Case 3
                            Posx_imp = 325
                        Case 4
                            Posx_imp = 320
                    End Select
                Case True
                    Select Case Len(cantidad.Text) - 4
                        Case 0
                            Posx_imp = 210
                        Case 1
                            Posx_imp = 204
                        Case 2
                            Posx_imp = 197
                        Case 3
                            Posx_imp = 190
                        Case 4
                            Posx_imp = 185
                    End Select
            End Select
            ' The padded amount is followed by the currency symbol taken from Form1, drawn in the
            ' bold font.
            e.Graphics.DrawString(cantidad.Text & " " & Form1.simbolo_moneda.Text, Font11bold, Brushes.Black, Posx_imp, posicion_y)
            posicion_y = posicion_y + 20
            Dim num1 As String
            num1 = -Math.Round(CDbl(Me.total.Text) - CDbl(Me.cantidad.Text), 2)
            recount = 0
            sumPuntos = False
            longitud = Len(Int(num1))

            Dim i2 As Integer
            For i2 = 1 To longitud
                Dim c As String = Mid(num1, i2, 1)
                If c = "," Or sumPuntos Then
                    If c <> "" And c <> " " Then
                        recount = recount + 1
                        sumPuntos = True
                        num2 = num2 & c
                    Else
                    End If
                Else
                End If
            Next
            If recount = 2 Then num1 = num1 & "0"
            If recount = 1 Then num1 = num1 & "00"
            If recount = 0 Then num1 = num1 & ",00"

            Select Case My.Settings.impr_ticket_enri ''si imprimo ticket enriquecido - imprimir cantidad
                Case False
                    Select Case Len(num1) - 4
                        Case 0
                            Posx_imp = 345
                        Case 1
                            Posx_imp = 339
                        Case 2
                            Posx_imp = 332
                        Case 3
                            Posx_imp = 325
                        Case 4
                            Posx_imp = 320
                    End Select
                Case True
                    Select Case Len(num1) - 4
                        Case 0
                            Posx_imp = 210
                        Case 1
                            Posx_imp = 204
                        Case 2
                            Posx_imp = 197
                        Case 3
                            Posx_imp = 190
                        Case 4
                            Posx_imp = 185
                    End Select
            End Select
            posicion_y = posicion_y + 20

        End If

        Dim aiva As String
        aiva = Form1.tipo_iva_indice(CInt(My.Settings.iva_defecto) + 1)

        posicion_y = posicion_y + 5

        posicion_y = posicion_y + 15
        ' Each of the eight footer lines tp1 to tp8 is printed only if it is non-empty. An empty
        ' line takes no vertical space.
        If My.Settings.tp1 <> "" Then
            e.Graphics.DrawString(My.Settings.tp1, tipoLetra, Brushes.Black, 5, posicion_y)
            posicion_y = posicion_y + 15
        Else
        End If
        If My.Settings.tp2 <> "" Then
            e.Graphics.DrawString(My.Settings.tp2, tipoLetra, Brushes.Black, 5, posicion_y)
            posicion_y = posicion_y + 15
        Else
        End If
        If My.Settings.tp3 <> "" Then
            e.Graphics.DrawString(My.Settings.tp3, tipoLetra, Brushes.Black, 5, posicion_y)
            posicion_y = posicion_y + 15
        Else
        End If
        If My.Settings.tp4 <> "" Then
            e.Graphics.DrawString(My.Settings.tp4, tipoLetra, Brushes.Black, 5, posicion_y)
            posicion_y = posicion_y + 15
        Else
        End If
        If My.Settings.tp5 <> "" Then
            e.Graphics.DrawString(My.Settings.tp5, tipoLetra, Brushes.Black, 5, posicion_y)
            posicion_y = posicion_y + 15
        Else
        End If
        If My.Settings.tp6 <> "" Then
            e.Graphics.DrawString(My.Settings.tp6, tipoLetra, Brushes.Black, 5, posicion_y)
            posicion_y = posicion_y + 15
        Else
        End If
        If My.Settings.tp7 <> "" Then
            e.Graphics.DrawString(My.Settings.tp7, tipoLetra, Brushes.Black, 5, posicion_y)
            posicion_y = posicion_y + 15
        Else
        End If
        If My.Settings.tp8 <> "" Then
            e.Graphics.DrawString(My.Settings.tp8, tipoLetra, Brushes.Black, 5, posicion_y)
            posicion_y = posicion_y + 15
        Else
        End If

        ' The program name and Form1.ver appear in the 5-point font below the footer lines.
        e.Graphics.DrawString("D-TPV v." & Form1.ver.Text, Font6, Brushes.Black, 9, posicion_y)
        posicion_y = posicion_y + 10
        Select Case My.Settings.impr_ticket_enri ''si imprimo ticket enriquecido - imprimir cantidad
            Case False
                ' In the wide layout, a single "." is drawn 150 units further down, so the printed
                ' area reaches that far below the footer.
                posicion_y = posicion_y + 150
                e.Graphics.DrawString(".", Font6, Brushes.Black, 100, posicion_y)
            Case True


                Dim cod_local As String = Me.Nlocal.Text
                Dim cod_tpv As String = Me.Ntpv.Text
                Dim cod_tirada As String = Me.Nsesion.Text
                Dim cod_ticket As String = Me.Nticket.Text
                ' Zero-padding gives each part a fixed width: terminal 2, session 4, ticket 7.
                ' Longer values stay as they are, and the local code is not padded. For example,
                ' local "3", terminal "1", session "5" and ticket "42" give "30100050000042".
                Do While Len(cod_tpv) < 2
                    cod_tpv = "0" & cod_tpv
                Loop
                Do While Len(cod_tirada) < 4
                    cod_tirada = "0" & cod_tirada
                Loop
                Do While Len(cod_ticket) < 7
                    cod_ticket = "0" & cod_ticket
                Loop


                Dim tipo_codigo As BarCode128.eTipoDeCódigo128
                Dim barCode As New BarCode128
                barCode.GenerarBarrasImpresora(cod_local + cod_tpv + cod_tirada + cod_ticket, tipo_codigo, -1, 2, 10, 250, False, "System", 4)
                ' Dibuja en la impresora las barras del codigo de barras
                Dim altura_punto As Integer = 25  'me define la altura de las barras en el ticket
                ' Each stroke moves x by 1.2 while the pens are 2 wide. Neighbouring strokes
                ' therefore overlap, and a white stroke paints over the edge of the black one
                ' before it.
                Dim paso_trazo As Object = 1.2   ' me controla el ancho de las barras lineas
                ' The bars start 5 units below the version line, at x 20, and are 25 units tall.
                Dim y_barras As Integer = (posicion_y + 5)
                Dim x_inicio As Single = 20
                Dim x_trazo As Single                               ' me dibuja las barras lineas del codigo de barra
                Dim digito, trazo As Short
                x_trazo = x_inicio
                Dim penBlanco As New Pen(Color.White, 2)
                Dim penNegro As New Pen(Color.Black, 2)
                ' The bars are drawn from the digits of etiquetas.patron_barras, which is expected to be
                ' filled by the call above. Digits in odd positions draw black strokes and digits
                ' in even positions draw white ones, with the digit giving the stroke count. For
                ' example, "2113" draws 2 black, 1 white, 1 black and 3 white. A non-digit reads
                ' as 0 and draws nothing.

                For digito = 1 To Len(etiquetas.patron_barras)
                    For trazo = 1 To CShort(Val(Mid(etiquetas.patron_barras, digito, 1)))
                        If digito Mod 2 = 0 Then
                            e.Graphics.DrawLine(penBlanco, x_trazo, y_barras, x_trazo, y_barras + altura_punto)
                        Else
                            e.Graphics.DrawLine(penNegro, x_trazo, y_barras, x_trazo, y_barras + altura_punto)
                        End If
                        x_trazo = CSng(x_trazo + paso_trazo)
                    Next trazo
                Next digito
                ' The pens are created per page, so they are disposed here once the bars are
                ' drawn.
                penBlanco.Dispose()
                penNegro.Dispose()

                ' The human-readable code is printed 40 units down, below the 25-unit bars, at x
                ' 80.
                posicion_y = posicion_y + 40
                e.Graphics.DrawString(cod_local + cod_tpv + cod_tirada + cod_ticket, tipoLetra, Brushes.Black, 80, posicion_y)
        End Select
        posicion_y = posicion_y + 10

        ' The fonts are created on every call and released at the end. tipoLetra refers to Font9
        ' and is not used after this point.
        Font9.Dispose()
        FontPeq.Dispose()
        Font11bold.Dispose()
        Font6.Dispose()
        ' No further PrintPage call follows for this document, so anything positioned past the
        ' page's bottom edge is not printed.
        e.HasMorePages = False
    End Sub

End Class
