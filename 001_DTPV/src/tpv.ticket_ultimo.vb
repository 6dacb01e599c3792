' Prints a duplicate of a stored sales ticket on a single page. The print-page handler takes the
' ticket number from ultitick.id_t, reads the header row from the tickets table and the line rows
' from L_tickets, and draws everything at fixed coordinates. Both queries use the shared
' Form1.dbCon connection, which is closed and reopened before each one, and the header reader is
' closed before the line reader opens. Labels follow My.Settings.idioma, and
' My.Settings.impr_ticket_enri chooses between a wide and a narrow column layout.
Imports System.IO            'libreria para escribir en archivos txt 
Imports System.Data.OleDb    'libreria oledb para conexion con percom
Imports System.Drawing.Text
Imports MySql.Data.MySqlClient

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

#Region "Codigo a parte impresion de los dato en la impresora"


    ''' <summary>
    ''' Draws the whole duplicate in one call and ends with HasMorePages set to False, so anything
    ''' placed below the page bounds is cut off. Header rows use hard-coded Y values from 20 to 165.
    ''' Item rows start at r and advance 15 units each, so the length of the ticket decides how far
    ''' down the total lands.
    ''' </summary>
    Public Sub prt_PrintPage_ult_tick(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim fecha As String

        ' fin_ticket stays True. Comparing impr_ticket_enri against it is the same as testing that
        ' the setting is True, so each ElseIf below is the enriched-layout branch.
        Dim fin_ticket As Boolean = True
        Dim comand As MySqlCommand
        ' Holds the ticket's importe_total. If no header row matches, it stays 0 and the total
        ' line prints 0.
        Dim hor_act As Double
        Dim Xpro As Integer
        Dim yline As Single = e.MarginBounds.Top
        ' Three fonts are used: 8 pt regular for body rows (also referenced by printFont), 9 pt
        ' bold for the title and total, and 6 pt for the footer. All three are disposed at the
        ' end.
        Dim Font As New Font("Arial", 8, FontStyle.Regular)
        Dim printFont As Font = Font
        Dim lineHeight As Single = printFont.GetHeight(e.Graphics)
        Dim Font_t As New Font("Arial", 9, FontStyle.Bold)
        Dim Font_final As New Font("Arial", 6, FontStyle.Regular)
        Dim pagina As Boolean = True

        Dim dr As MySqlCommand
        Dim dr4, dr5 As MySqlDataReader
        Dim r As Integer

        ' The shared connection is closed and opened again, so the query starts from a freshly
        ' opened connection whatever its earlier state. If Open throws, Form1.Conexion is called
        ' instead.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try

        Try

        Catch ex As MySqlException
            MsgBox(ex.Message)
            Form1.insertar_notificacion(" Error " & ex.Message)
            Form1.gestion_de_error(ex.Message)
            pagina = False
        End Try

        dr = New MySqlCommand
        dr.Connection = Form1.dbCon
        ' The ticket number is bound as a parameter from the text of ultitick.id_t rather than
        ' concatenated into the SQL.
        dr.CommandText = "SELECT * FROM `tickets` WHERE `n_ticket`=@n_ticket;"
        dr.Parameters.AddWithValue("@n_ticket", ultitick.id_t.Text)
        dr.CommandType = CommandType.Text


        dr4 = dr.ExecuteReader
        ' Each matching header row is drawn at the same fixed Y positions. If several rows share
        ' the number, they overprint one another, and hor_act keeps the last row's total.
        While dr4.Read

            hor_act = dr4("importe_total")

            Dim id As String = dr4("n_ticket")

            printFont = Font
            lineHeight = printFont.GetHeight(e.Graphics)

            ' idioma "1" uses the label text from opciones.txt_ticket, "2" French and "3" English.
            ' Any other value falls back to the same output as "1", and every language switch
            ' below follows this pattern.
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString(opciones.txt_ticket.Text & " " & id, Font_t, System.Drawing.Brushes.Black, 10, 20)
                Case "2"
                    e.Graphics.DrawString("Numéro de billet:" & id, Font_t, System.Drawing.Brushes.Black, 10, 20)
                Case "3"
                    e.Graphics.DrawString("Ticket Number: " & id, Font_t, System.Drawing.Brushes.Black, 10, 20)
                Case Else
                    e.Graphics.DrawString(opciones.txt_ticket.Text & " " & id, Font_t, System.Drawing.Brushes.Black, 10, 20)

            End Select
            yline = yline + Font_t.GetHeight(e.Graphics)
            yline = yline + lineHeight
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString(dr4("local") & " - Tpv Nº " & dr4("tpv"), printFont, System.Drawing.Brushes.Black, 10, 35)
                Case "2"
                    e.Graphics.DrawString(dr4("local") & " - POS " & dr4("tpv"), printFont, System.Drawing.Brushes.Black, 10, 35)
                Case "3"
                    e.Graphics.DrawString(dr4("local") & "- POS No." & dr4("tpv"), printFont, System.Drawing.Brushes.Black, 10, 35)
                Case Else
                    e.Graphics.DrawString(dr4("local") & " - Tpv Nº " & dr4("tpv"), printFont, System.Drawing.Brushes.Black, 10, 35)
            End Select


            yline = yline + lineHeight


            e.Graphics.DrawString(dr4("fecha") & " " & dr4("hora"), printFont, System.Drawing.Brushes.Black, 10, 50)
            yline = yline + lineHeight
            e.Graphics.DrawString(nempresa.Text, printFont, System.Drawing.Brushes.Black, 10, 65)
            yline = yline + lineHeight
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("NIF: " & nif.Text, printFont, System.Drawing.Brushes.Black, 10, 80)
                Case "2"
                    e.Graphics.DrawString("Document d'identité: " & nif.Text, printFont, System.Drawing.Brushes.Black, 10, 80)
                Case "3"
                    e.Graphics.DrawString("Idenfity Card: " & nif.Text, printFont, System.Drawing.Brushes.Black, 10, 80)
                Case Else
                    e.Graphics.DrawString("NIF: " & nif.Text, printFont, System.Drawing.Brushes.Black, 10, 80)
            End Select

            yline = yline + lineHeight
            e.Graphics.DrawString(direccion.Text & " " & ciudad.Text, printFont, System.Drawing.Brushes.Black, 10, 95)
            yline = yline + lineHeight
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("Telefono: " & telefono.Text, printFont, System.Drawing.Brushes.Black, 10, 110)
                    yline = yline + lineHeight
                    e.Graphics.DrawString("Le atendio: " & dr4("vendedor"), printFont, System.Drawing.Brushes.Black, 10, 125)
                    ' Each language has its own placeholder customer name ("Ninguno", "Aucun",
                    ' "None"). When the stored customer equals that word, the ticket shows a cash
                    ' sale instead of a name.
                    If dr4("cliente") = "Ninguno" Then
                        e.Graphics.DrawString("Cliente: Contado", printFont, System.Drawing.Brushes.Black, 10, 140)
                    Else
                        e.Graphics.DrawString("Cliente: " & dr4("cliente"), printFont, System.Drawing.Brushes.Black, 10, 140)
                    End If
                Case "2"
                    e.Graphics.DrawString("Téléphone: " & telefono.Text, printFont, System.Drawing.Brushes.Black, 10, 110)
                    yline = yline + lineHeight
                    e.Graphics.DrawString("Vendeur: " & dr4("vendedor"), printFont, System.Drawing.Brushes.Black, 10, 125)
                    If dr4("cliente") = "Aucun" Then
                        e.Graphics.DrawString("Client: Cash", printFont, System.Drawing.Brushes.Black, 10, 140)
                    Else
                        e.Graphics.DrawString("Client: " & dr4("cliente"), printFont, System.Drawing.Brushes.Black, 10, 140)
                    End If
                Case "3"

                    e.Graphics.DrawString("Phone:" & telefono.Text, printFont, System.Drawing.Brushes.Black, 10, 110)
                    yline = yline + lineHeight
                    e.Graphics.DrawString("Vendor:" & dr4("vendedor"), printFont, System.Drawing.Brushes.Black, 10, 125)
                    If dr4("Cliente") = "None" Then
                        e.Graphics.DrawString("Client: Cash", printFont, System.Drawing.Brushes.Black, 10, 140)
                    Else
                        e.Graphics.DrawString("Client:" & dr4("cliente"), printFont, System.Drawing.Brushes.Black, 10, 140)
                    End If

                Case Else
                    e.Graphics.DrawString("Telefono: " & telefono.Text, printFont, System.Drawing.Brushes.Black, 10, 110)
                    yline = yline + lineHeight
                    e.Graphics.DrawString("Le atendio: " & dr4("vendedor"), printFont, System.Drawing.Brushes.Black, 10, 125)
                    If dr4("cliente") = "Ninguno" Then
                        e.Graphics.DrawString("Cliente: Contado", printFont, System.Drawing.Brushes.Black, 10, 140)

                    Else
                        e.Graphics.DrawString("Cliente: " & dr4("cliente"), printFont, System.Drawing.Brushes.Black, 10, 140)
                    End If
            End Select
        End While
        ' The header reader must be closed before the second query runs on the same connection. A
        ' MySqlConnection allows only one open reader at a time.
        dr4.Close()
        dr4 = Nothing
        Form1.dbCon.Close()
        yline = yline + lineHeight
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("Articulo", printFont, System.Drawing.Brushes.Black, 10, 165)
            Case "2"
                e.Graphics.DrawString("Produit", printFont, System.Drawing.Brushes.Black, 10, 165)
            Case "3"
                e.Graphics.DrawString("Item", printFont, System.Drawing.Brushes.Black, 10, 165)
            Case Else
                e.Graphics.DrawString("Articulo", printFont, System.Drawing.Brushes.Black, 10, 165)
        End Select
        ' r is the Y position of the first item row. In the enriched layout it becomes 205, which
        ' leaves an extra 15 units below the column header.
        r = 190
        Select Case My.Settings.idioma
            Case "1"
                ' Non-enriched layout: quantity header at X 250, amount header at X 330, and a
                ' rule from X 5 to 160. Enriched layout: the headers move to X 175 and 210, and
                ' the rule runs to X 270.
                If Not My.Settings.impr_ticket_enri Then

                    e.Graphics.DrawString("Cant", printFont, System.Drawing.Brushes.Black, 250, 165)
                    e.Graphics.DrawString("Importe", printFont, System.Drawing.Brushes.Black, 330, 165)
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 185, 160, 185)

                ElseIf My.Settings.impr_ticket_enri = fin_ticket Then

                    e.Graphics.DrawString("Cant", printFont, System.Drawing.Brushes.Black, 175, 165)
                    e.Graphics.DrawString("Importe", printFont, System.Drawing.Brushes.Black, 210, 165)
                    r = r + 15
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 185, 270, 185)
                End If
            Case "2"
                If Not My.Settings.impr_ticket_enri Then
                    e.Graphics.DrawString("Quantité", printFont, System.Drawing.Brushes.Black, 250, 165)
                    e.Graphics.DrawString("Montant", printFont, System.Drawing.Brushes.Black, 330, 165)
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 185, 160, 185)

                ElseIf My.Settings.impr_ticket_enri = fin_ticket Then
                    e.Graphics.DrawString("Quantité", printFont, System.Drawing.Brushes.Black, 175, 165)
                    e.Graphics.DrawString("Montant", printFont, System.Drawing.Brushes.Black, 210, 165)
                    r = r + 15
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 185, 270, 185)

                End If
            Case "3"
                If Not My.Settings.impr_ticket_enri Then
                    e.Graphics.DrawString("Qty", printFont, System.Drawing.Brushes.Black, 250, 165)
                    e.Graphics.DrawString("Amount", printFont, System.Drawing.Brushes.Black, 330, 165)
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 185, 160, 185)

                ElseIf My.Settings.impr_ticket_enri = fin_ticket Then

                    e.Graphics.DrawString("Qty", printFont, System.Drawing.Brushes.Black, 175, 165)
                    e.Graphics.DrawString("Amount", printFont, System.Drawing.Brushes.Black, 210, 165)
                    r = r + 15
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 185, 270, 185)
                End If
            Case Else
                If Not My.Settings.impr_ticket_enri Then
                    e.Graphics.DrawString("Cant", printFont, System.Drawing.Brushes.Black, 250, 165)
                    e.Graphics.DrawString("Importe", printFont, System.Drawing.Brushes.Black, 330, 165)
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 185, 160, 185)

                ElseIf My.Settings.impr_ticket_enri = fin_ticket Then
                    e.Graphics.DrawString("Cant", printFont, System.Drawing.Brushes.Black, 175, 165)
                    e.Graphics.DrawString("Importe", printFont, System.Drawing.Brushes.Black, 210, 165)
                    r = r + 15
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 185, 270, 185)

                End If
        End Select


        fecha = Format(Now.Date, "yyyy/MM/dd")

        ' The connection is reset the same way as before the header query before L_tickets is
        ' read.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try

        Try

        Catch ex As MySqlException
            MsgBox(ex.Message)
            Form1.insertar_notificacion(" Error " & ex.Message)
            Form1.gestion_de_error(ex.Message)
            pagina = False
        End Try

        dr = New MySqlCommand
        comand = New MySqlCommand
        dr.Connection = Form1.dbCon
        dr.CommandText = "SELECT * FROM L_tickets where n_ticket = @n_ticket"
        dr.Parameters.AddWithValue("@n_ticket", ultitick.id_t.Text)
        dr.CommandType = CommandType.Text


        Try
        Catch ex As MySqlException
            MsgBox(ex.Message)
            Form1.insertar_notificacion(" Error " & ex.Message)
            Form1.gestion_de_error(ex.Message)
        End Try
        dr5 = dr.ExecuteReader
        ' Each line row produces a description, a quantity, an amount, and optionally a serial tag
        ' row. Each row moves r down 15, or 30 when a tag is printed.
        While dr5.Read

            ' Rows with an empty num_art get an "-> " prefix before being cut to 14 characters, so
            ' only 11 characters of description remain. For example, "Cafe con leche grande"
            ' prints as "-> Cafe con le".
            If dr5("num_art") = "" Then
                e.Graphics.DrawString(Mid("-> " & dr5("desc_art"), 1, 14), printFont, System.Drawing.Brushes.Black, 10, r)
            Else
                e.Graphics.DrawString(Mid(dr5("desc_art"), 1, 14), printFont, System.Drawing.Brushes.Black, 10, r)
            End If


            ' The quantity column sits at X 270 in the normal layout and at X 195 in the enriched
            ' layout. Both positions lie just right of the matching header.
            If Not My.Settings.impr_ticket_enri Then
                e.Graphics.DrawString(dr5("num_art"), printFont, System.Drawing.Brushes.Black, 270, r)
            ElseIf My.Settings.impr_ticket_enri = fin_ticket Then
                e.Graphics.DrawString(dr5("num_art"), printFont, System.Drawing.Brushes.Black, 195, r)
            End If


            If Not My.Settings.impr_ticket_enri Then

                ' Xpro roughly right-aligns the amount by moving left about 6 to 7 px per
                ' character beyond 4. For example, "12,50" has 5 characters, which is case 1, so
                ' Xpro is 349. Lengths under 4 use the 4-character position, and lengths over 8
                ' leave Xpro at its previous value, which is 0 on the first row.
                Select Case Len(dr5("total_importe")) - 4
                    Case Is <= 0
                        Xpro = 355
                    Case 1
                        Xpro = 349
                    Case 2
                        Xpro = 342
                    Case 3
                        Xpro = 335
                    Case 4
                        Xpro = 330
                End Select

            Else
                If My.Settings.impr_ticket_enri = fin_ticket Then
                    ' The enriched table uses the same length steps as the normal table, shifted
                    ' 130 units left. For example, "12,50" gives case 1, so Xpro is 219.
                    Select Case Len(dr5("total_importe")) - 4
                        Case Is <= 0
                            Xpro = 225
                        Case 1
                            Xpro = 219
                        Case 2
                            Xpro = 212
                        Case 3
                            Xpro = 205
                        Case 4
                            Xpro = 200
                    End Select
                End If
            End If


            e.Graphics.DrawString(dr5("total_importe"), printFont, System.Drawing.Brushes.Black, Xpro, r)
            r = r + 15
            ' A non-zero tag_Serie is printed in brackets on its own row under the item, and that
            ' row gets its own 15-unit step.
            If dr5("tag_Serie") <> 0 Then
                e.Graphics.DrawString("[" & dr5("tag_serie") & "]", printFont, System.Drawing.Brushes.Black, 10, r)
                r = r + 15
            End If

        End While
        dr5.Close()
        ' Adds a blank 15-unit gap between the last item and the total line.
        r = r + 15
        If Not My.Settings.impr_ticket_enri Then

            ' The grand total uses the same length rule on CStr(hor_act), but each position sits
            ' 10 units further left than the item amounts. For example, 125.75 converts to a
            ' 6-character string, so case 2 gives 332 (197 in the enriched layout). The string
            ' form, and so its length, depends on the current culture's number formatting. Lengths
            ' over 8 keep the Xpro left from the last item row.
            Select Case Len(CStr(hor_act)) - 4
                Case Is <= 0
                    Xpro = 345
                Case 1
                    Xpro = 339
                Case 2
                    Xpro = 332
                Case 3
                    Xpro = 325
                Case 4
                    Xpro = 320
            End Select

        Else
            If My.Settings.impr_ticket_enri = fin_ticket Then
                Select Case Len(CStr(hor_act)) - 4
                    Case Is <= 0
                        Xpro = 210
                    Case 1
                        Xpro = 204
                    Case 2
                        Xpro = 197
                    Case 3
                        Xpro = 190
                    Case 4
                        Xpro = 185
                End Select
            End If
        End If
        ' The bold label is drawn at X 10 and the amount on the same row at Xpro. A long label
        ' could reach into the amount's position.
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("TOTAL IMPORTE:", Font_t, System.Drawing.Brushes.Black, 10, r)
            Case "2"
                e.Graphics.DrawString("MONTANT TOTAL:", Font_t, System.Drawing.Brushes.Black, 10, r)
            Case "3"
                e.Graphics.DrawString("TOTAL AMOUNT: ", Font_t, System.Drawing.Brushes.Black, 10, r)
            Case Else
                e.Graphics.DrawString("TOTAL IMPORTE:", Font_t, System.Drawing.Brushes.Black, 10, r)
        End Select

        ' The total is followed by the currency symbol taken from Form1.simbolo_moneda.
        e.Graphics.DrawString(hor_act & " " & Form1.simbolo_moneda.Text, Font_t, System.Drawing.Brushes.Black, Xpro, r)
        ' Advances r by 35 in total after the bold total line before the tax note.
        r = r + 20
        r = r + 15
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("Iva Incluido ", printFont, System.Drawing.Brushes.Black, 10, r)
            Case "2"
                e.Graphics.DrawString("TVA incluse ", printFont, System.Drawing.Brushes.Black, 10, r)
            Case "3"
                e.Graphics.DrawString("VAT included", printFont, System.Drawing.Brushes.Black, 10, r)
            Case Else
                e.Graphics.DrawString("Iva Incluido ", printFont, System.Drawing.Brushes.Black, 10, r)
        End Select
        r = r + 20
        Select Case My.Settings.idioma
            Case "1"
                ' The banner marks the printout as a copy of an earlier ticket rather than a new
                ' sale.
                e.Graphics.DrawString("---> ---> DUPLICADO DE TICKET <--- <---", Font_t, System.Drawing.Brushes.Black, 10, r)
            Case "2"
                e.Graphics.DrawString("---> --->    COPIE BILLET    <--- <---", Font_t, System.Drawing.Brushes.Black, 10, r)
            Case "3"
                e.Graphics.DrawString("---> ---> DUPLICATE TICKET <--- <---", Font_t, System.Drawing.Brushes.Black, 10, r)
            Case Else
                e.Graphics.DrawString("---> ---> DUPLICADO DE TICKET <--- <---", Font_t, System.Drawing.Brushes.Black, 10, r)
        End Select

        r = r + 20


        ' The footer in the 6 pt font shows the text of Form1.ver.
        e.Graphics.DrawString("D-TPV " & Form1.ver.Text, Font_final, System.Drawing.Brushes.Black, 10, r)
        r = r + 15
        e.Graphics.DrawString("Contoso Systems - www.contoso.example", Font_final, System.Drawing.Brushes.Black, 8, r)
        ' A lone dot 150 units below the footer makes the drawn content extend that far past the
        ' last text line.
        r = r + 150
        e.Graphics.DrawString(".", Font_final, System.Drawing.Brushes.Black, 10, r)
        r = r + 10
        e.HasMorePages = False
        ' printFont refers to Font, so disposing these three releases every font created here.
        ' None of them can be used after this point.
        Font.Dispose()
        Font_t.Dispose()
        Font_final.Dispose()
    End Sub

#End Region
End Class
