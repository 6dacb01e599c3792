' Prints two kinds of receipt from the point-of-sale form through System.Drawing.Printing page
' handlers. The handler wired to PrintDocument2 draws one timestamped line recording a cash drawer
' opening. The other draws a single-item ticket: a header built from form controls and Form1
' fields, column headings placed by the impr_ticket_enri setting, one item row from
' descripcion_ticket_impr and importe_ticket_impr, a total, the VAT description and footer lines.
' Labels follow My.Settings.idioma, and every element sits at a fixed coordinate. Both handlers
' end the job after one page and dispose the fonts they create.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Web
Imports System.Math

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------
    '---------------------FUNCION IMPIRMIR TIKCET FRACIONADO----------------------

    'Declaracion de variables

    '-----------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------
    ' FUNCION ABRIR CAJON 

    Private Sub prt_Print_ABRIR2(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument2.PrintPage

        'declaramos las fuentes a utilizar

        Dim printFont2 As System.Drawing.Font


        'definimos las dimensiones del area a imprimir, dejando margenes ejemplos no utilice decimales

        Dim yPos As Single = e.MarginBounds.Top
        Dim leftMargin As Single = e.MarginBounds.Left


        printFont2 = New Font("Arial", 8, FontStyle.Regular)


        ' font2 refers to the same Font object as printFont2, so the Dispose call at the end of
        ' the handler releases the font used for drawing.
        Dim font2 As Font = printFont2

        yPos += font2.GetHeight(e.Graphics)

        'seleccionar idioma

        Select Case My.Settings.idioma
            ' Only "2" changes the wording; "1", "3" and any other value print the same Spanish
            ' text, always at the fixed point (10, 10) rather than inside the page margins.
            Case "1"
                e.Graphics.DrawString(" Apertura de Cajon: " & Now.ToString, font2, System.Drawing.Brushes.Black, 10, 10)
            Case "2"
                e.Graphics.DrawString(" Ouverture Cajon:" & Now.ToString, font2, System.Drawing.Brushes.Black, 10, 10)
            Case "3"
                e.Graphics.DrawString(" Apertura de Cajon: " & Now.ToString, font2, System.Drawing.Brushes.Black, 10, 10)
            Case Else
                e.Graphics.DrawString(" Apertura de Cajon: " & Now.ToString, font2, System.Drawing.Brushes.Black, 10, 10)
        End Select
        ' Setting HasMorePages to False makes this the only page, so each drawer print job emits a
        ' single line.
        e.HasMorePages = False
        printFont2.Dispose()



    End Sub
    '--------------------------------------
    'FACTURA:

    Private Sub prt_Print_ticket_fraccionado(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' Filled near the end of the method from Form1.tipo_iva_indice and printed after the total
        ' as the VAT description.
        Dim valor_razon_iva As String

        'declaramos las fuentes a utilizar

        Dim printFont8 As System.Drawing.Font
        Dim printFont9 As System.Drawing.Font
        '-----------------------------------------------
        Dim printFont10 As System.Drawing.Font
        '---------------------------------------------

        'definimos las dimensiones del area a imprimir, dejando margenes ejemplos no utilice decimales

        Dim yPos As Single = e.MarginBounds.Top
        Dim leftMargin As Single = e.MarginBounds.Left

        '---------------------------------------------------------------

        printFont8 = New Font("Arial", 8, FontStyle.Regular)
        Dim numero_txt As String
        ' The ticket number joins the Nticket control text and N_numero_ticket_impr with a hyphen;
        ' for example, "12" and "3" give "12-3".
        numero_txt = Nticket.Text + "-" + N_numero_ticket_impr


        Dim font8 As Font = printFont8
        ' The height is measured against the printer's Graphics, so it reflects the device
        ' resolution rather than the screen's.
        Dim fontHeight8 As Single = font8.GetHeight(e.Graphics)
        'PARA EL TEXTO D-TPV
        printFont9 = New Font("Arial", 9, FontStyle.Bold)
        '---------------------------------------------------------
        printFont10 = New Font("Arial", 5, FontStyle.Regular)
        '-------------------------------------------------
        Select Case My.Settings.idioma
            ' Header rows are drawn at fixed y positions 20, 35, 50 and so on up to 155, each 15
            ' units apart. Changing a font size will not move them, so any new row needs its own
            ' coordinate.
            Case "1" 'factura en español
                ' In the Spanish and default cases, the title text comes from txt_ticket on the
                ' opciones form. The French and English cases use hard-coded titles instead.
                e.Graphics.DrawString(My.Forms.opciones.txt_ticket.Text + " " + numero_txt, printFont9, System.Drawing.Brushes.Black, 10, 20)
                yPos += printFont9.GetHeight(e.Graphics)

                yPos += fontHeight8


                ' The shop name and, later, the version text are read from Form1. Terminal,
                ' company, NIF, address, phone, seller and client come from this form's own
                ' controls.
                e.Graphics.DrawString(Form1.Local.Text + " - Tpv Nº " + Ntpv.Text, font8, System.Drawing.Brushes.Black, 10, 35)

                yPos += fontHeight8

                e.Graphics.DrawString("Fecha: " + Now.ToString, font8, System.Drawing.Brushes.Black, 10, 50)

                yPos += fontHeight8

                e.Graphics.DrawString("Empresa: " + nempresa.Text, font8, System.Drawing.Brushes.Black, 10, 65)

                yPos += fontHeight8

                e.Graphics.DrawString("NIF: " + nif.Text, font8, System.Drawing.Brushes.Black, 10, 80)
                yPos += fontHeight8

                e.Graphics.DrawString(direccion.Text, font8, System.Drawing.Brushes.Black, 10, 95)
                yPos += fontHeight8

                e.Graphics.DrawString("Telefono: " + telefono.Text, font8, System.Drawing.Brushes.Black, 10, 110)
                yPos += fontHeight8

                e.Graphics.DrawString("Le atendio: " + Nvend.Text, font8, System.Drawing.Brushes.Black, 10, 125)

                ' The cash-customer test compares ncli.Text with the word for "none" in the active
                ' language: "Ninguno" here, "Aucun" in French, "None" in English. Any other text
                ' is printed as the client's name, so "Ninguno" under English settings prints
                ' "Client:Ninguno".
                If ncli.Text = "Ninguno" Then
                    e.Graphics.DrawString("Cliente: Contado", font8, System.Drawing.Brushes.Black, 10, 140)
                Else
                    e.Graphics.DrawString("Cliente: " + ncli.Text, font8, System.Drawing.Brushes.Black, 10, 140)
                End If
                yPos += fontHeight8

                e.Graphics.DrawString("Articulo", font8, System.Drawing.Brushes.Black, 10, 155)

            ' French labels use the same coordinates as the Spanish header, so only the strings
            ' differ.
            Case "2"
                e.Graphics.DrawString("Numéro du billet:" + numero_txt, printFont9, System.Drawing.Brushes.Black, 10, 20)
                yPos += printFont9.GetHeight(e.Graphics)

                yPos += fontHeight8


                e.Graphics.DrawString(Form1.Local.Text + " - POS: " + Ntpv.Text, font8, System.Drawing.Brushes.Black, 10, 35)
                yPos += fontHeight8

                e.Graphics.DrawString("Date: " + Now.ToString, font8, System.Drawing.Brushes.Black, 10, 50)
                yPos += fontHeight8

                e.Graphics.DrawString("Société: " + nempresa.Text, font8, System.Drawing.Brushes.Black, 10, 65)
                yPos += fontHeight8

                e.Graphics.DrawString("Document d'identité: " + nif.Text, font8, System.Drawing.Brushes.Black, 10, 80)
                yPos += fontHeight8

                e.Graphics.DrawString(direccion.Text, font8, System.Drawing.Brushes.Black, 10, 95)
                yPos += fontHeight8

                e.Graphics.DrawString("Téléphone: " + telefono.Text, font8, System.Drawing.Brushes.Black, 10, 110)
                yPos += fontHeight8

                e.Graphics.DrawString("Vendeur: " + Nvend.Text, font8, System.Drawing.Brushes.Black, 10, 125)

                If ncli.Text = "Aucun" Then
                    e.Graphics.DrawString("Client: Cash", font8, System.Drawing.Brushes.Black, 10, 140)
                Else
                    e.Graphics.DrawString("Client: " + ncli.Text, font8, System.Drawing.Brushes.Black, 10, 140)
                End If
                yPos += fontHeight8
                e.Graphics.DrawString("Produit", font8, System.Drawing.Brushes.Black, 10, 155)
            ' English labels omit the space after each colon, unlike the other languages.
            Case "3"

                e.Graphics.DrawString("Ticket No." + numero_txt, printFont9, System.Drawing.Brushes.Black, 10, 20)
                yPos += printFont9.GetHeight(e.Graphics)

                yPos += fontHeight8


                e.Graphics.DrawString(Form1.Local.Text + "- POS No." + Ntpv.Text, font8, System.Drawing.Brushes.Black, 10, 35)
                yPos += fontHeight8

                e.Graphics.DrawString("Date:" + Now.ToString, font8, System.Drawing.Brushes.Black, 10, 50)
                yPos += fontHeight8

                e.Graphics.DrawString("Company:" + nempresa.Text, font8, System.Drawing.Brushes.Black, 10, 65)
                yPos += fontHeight8

                e.Graphics.DrawString("Identifiy Card:" + nif.Text, font8, System.Drawing.Brushes.Black, 10, 80)
                yPos += fontHeight8

                e.Graphics.DrawString(direccion.Text, font8, System.Drawing.Brushes.Black, 10, 95)
                yPos += fontHeight8

                e.Graphics.DrawString("Phone:" + telefono.Text, font8, System.Drawing.Brushes.Black, 10, 110)
                yPos += fontHeight8

                e.Graphics.DrawString("Vendor:" + Nvend.Text, font8, System.Drawing.Brushes.Black, 10, 125)

                If ncli.Text = "None" Then
                    e.Graphics.DrawString("Client: Cash", font8, System.Drawing.Brushes.Black, 10, 140)
                Else
                    e.Graphics.DrawString("Client:" + ncli.Text, font8, System.Drawing.Brushes.Black, 10, 140)
                End If
                yPos += fontHeight8

                e.Graphics.DrawString("Item", font8, System.Drawing.Brushes.Black, 10, 155)
            ' Any idioma value other than "1" to "3" falls back to a copy of the Spanish header,
            ' so a ticket always gets a full header.
            Case Else
                e.Graphics.DrawString(My.Forms.opciones.txt_ticket.Text + " " + numero_txt, printFont9, System.Drawing.Brushes.Black, 10, 20)
                yPos += printFont9.GetHeight(e.Graphics)

                yPos += fontHeight8


                e.Graphics.DrawString(Form1.Local.Text + " - Tpv Nº " + Ntpv.Text, font8, System.Drawing.Brushes.Black, 10, 35)

                yPos += fontHeight8

                e.Graphics.DrawString("Fecha: " + Now.ToString, font8, System.Drawing.Brushes.Black, 10, 50)

                yPos += fontHeight8

                e.Graphics.DrawString("Empresa: " + nempresa.Text, font8, System.Drawing.Brushes.Black, 10, 65)

                yPos += fontHeight8

                e.Graphics.DrawString("NIF: " + nif.Text, font8, System.Drawing.Brushes.Black, 10, 80)
                yPos += fontHeight8

                e.Graphics.DrawString(direccion.Text, font8, System.Drawing.Brushes.Black, 10, 95)
                yPos += fontHeight8

                e.Graphics.DrawString("Telefono: " + telefono.Text, font8, System.Drawing.Brushes.Black, 10, 110)
                yPos += fontHeight8

                e.Graphics.DrawString("Le atendio: " + Nvend.Text, font8, System.Drawing.Brushes.Black, 10, 125)

                If ncli.Text = "Ninguno" Then
                    e.Graphics.DrawString("Cliente: Contado", font8, System.Drawing.Brushes.Black, 10, 140)
                Else
                    e.Graphics.DrawString("Cliente: " + ncli.Text, font8, System.Drawing.Brushes.Black, 10, 140)
                End If
                yPos += fontHeight8

                e.Graphics.DrawString("Articulo", font8, System.Drawing.Brushes.Black, 10, 155)
        End Select


        'Fin imprimir cabecera

        'imprimimos columnas del ticket
        Select Case My.Settings.idioma 'pregunto por el lenguaje 
            ' A second pass over the same language setting draws the quantity and amount headings
            ' at y 175 and a separator line at y 195.
            Case "1" 'idioma español
                ' With impr_ticket_enri False, the headings sit at x 250 and 330 and the separator
                ' runs from x 5 to 160. With True, they move to x 175 and 225 and the line runs to
                ' x 270.
                If My.Settings.impr_ticket_enri = False Then
                    'si es FALSE, no imprime con enri.
                    e.Graphics.DrawString("Cant", font8, System.Drawing.Brushes.Black, 250, 175)

                    e.Graphics.DrawString("Importe", font8, System.Drawing.Brushes.Black, 330, 175)

                    'Imprimimos linea separadora de columnas
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 195, 160, 195)
                ElseIf My.Settings.impr_ticket_enri = True Then
                    e.Graphics.DrawString("Cant", font8, System.Drawing.Brushes.Black, 175, 175)

                    e.Graphics.DrawString("Importe", font8, System.Drawing.Brushes.Black, 225, 175)

                    'Imprimimos linea separadora de columnas
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 195, 270, 195)
                End If
            ' French uses the same positions as Spanish for each layout.
            Case "2" 'idiioma francés
                If My.Settings.impr_ticket_enri = False Then
                    'si es FALSE, no imprime con enri.
                    e.Graphics.DrawString("Quantité", font8, System.Drawing.Brushes.Black, 250, 175)

                    e.Graphics.DrawString("Montant", font8, System.Drawing.Brushes.Black, 330, 175)

                    'Imprimimos linea separadora de columnas
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 195, 160, 195)
                ElseIf My.Settings.impr_ticket_enri = True Then
                    e.Graphics.DrawString("Quantité", font8, System.Drawing.Brushes.Black, 175, 175)

                    e.Graphics.DrawString("Montant", font8, System.Drawing.Brushes.Black, 225, 175)

                    'Imprimimos linea separadora de columnas
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 195, 270, 195)
                End If
            ' English uses the same positions as Spanish for each layout.
            Case "3" 'idiioma inglés
                If My.Settings.impr_ticket_enri = False Then
                    'si es FALSE, no imprime con enri.
                    e.Graphics.DrawString("Qty", font8, System.Drawing.Brushes.Black, 250, 175)

                    e.Graphics.DrawString("Amount", font8, System.Drawing.Brushes.Black, 330, 175)

                    'Imprimimos linea separadora de columnas
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 195, 160, 195)
                ElseIf My.Settings.impr_ticket_enri = True Then
                    e.Graphics.DrawString("Qty", font8, System.Drawing.Brushes.Black, 175, 175)

                    e.Graphics.DrawString("Amount", font8, System.Drawing.Brushes.Black, 225, 175)

                    'Imprimimos linea separadora de columnas
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 195, 270, 195)
                End If
            ' The default case repeats the Spanish column headings for unrecognised language
            ' values.
            Case Else
                If My.Settings.impr_ticket_enri = False Then
                    'si es FALSE, no imprime con enri.
                    e.Graphics.DrawString("Cant", font8, System.Drawing.Brushes.Black, 250, 175)

                    e.Graphics.DrawString("Importe", font8, System.Drawing.Brushes.Black, 330, 175)

                    'Imprimimos linea separadora de columnas
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 195, 160, 195)
                ElseIf My.Settings.impr_ticket_enri = True Then
                    e.Graphics.DrawString("Cant", font8, System.Drawing.Brushes.Black, 175, 175)

                    e.Graphics.DrawString("Importe", font8, System.Drawing.Brushes.Black, 225, 175)

                    'Imprimimos linea separadora de columnas
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, 195, 270, 195)
                End If
        End Select



        'fin imprimir columnas del ticket

        'Imprimir lista de articulos

        Dim ycant As Integer 'ubicacion cantidad articulo
        ' The item row starts at y 180, between the heading row at 175 and the separator at 195.
        ycant = 180


        Dim today_txt As String
        today_txt = Format(Now.Date, "yyyy/MM/dd")
        ' Mid keeps at most the first 14 characters of the description, so a 20-character name
        ' prints only its first 14. Shorter names print in full.
        e.Graphics.DrawString(Mid(descripcion_ticket_impr, 1, 14), font8, System.Drawing.Brushes.Black, 10, ycant)
        ' The quantity is always the literal "1", because the ticket carries exactly one item with
        ' amount importe_ticket_impr. The quantity and amount use x 270 and 355 in both column
        ' layouts.
        e.Graphics.DrawString("1", font8, System.Drawing.Brushes.Black, 270, ycant)
        e.Graphics.DrawString(importe_ticket_impr, font8, System.Drawing.Brushes.Black, 355, ycant)
        ' Moves down 15 units, from 180 to 195, for the total row.
        ycant = ycant + 15

        ' The total is drawn in the bold 9-point font and repeats importe_ticket_impr, because the
        ' single item is the whole ticket.
        Select Case My.Settings.idioma 'pregunto por el lenguaje 
            Case "1" 'idioma español
                'imprimir la linea de columna Total:

                e.Graphics.DrawString("TOTAL IMPORTE: " + importe_ticket_impr, printFont9, System.Drawing.Brushes.Black, 10, ycant)


                'fin linea columna totales
            Case "2" 'idioma francés
                'imprimir la linea de columna Total:

                e.Graphics.DrawString("MONTANT TOTAL: " + importe_ticket_impr, printFont9, System.Drawing.Brushes.Black, 10, ycant)


                'fin linea columna totales
            Case "3" 'idioma ingles
                'imprimir la linea de columna Total:

                e.Graphics.DrawString("TOTAL AMOUNT: " + importe_ticket_impr, printFont9, System.Drawing.Brushes.Black, 10, ycant)


                'fin linea columna totales
            Case Else
                'imprimir la linea de columna Total:

                e.Graphics.DrawString("TOTAL IMPORTE: " + importe_ticket_impr, printFont9, System.Drawing.Brushes.Black, 10, ycant)


                'fin linea columna totales
        End Select
        ' A 20-unit step, from 195 to 215, leaves room for the taller bold total line before the
        ' VAT text.
        ycant = ycant + 20

        'IMPRIMOS LA DESCRIPCION DEL TIPO DE IVA

        valor_razon_iva = Form1.tipo_iva_indice(CInt(My.Settings.iva_defecto) + 1)

        ' Only the label before the VAT description is localised; the description itself is
        ' printed as stored.
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("Iva Incluido " + valor_razon_iva, font8, System.Drawing.Brushes.Black, 10, ycant)
            Case "2"
                e.Graphics.DrawString("TVA incluse " + valor_razon_iva, font8, System.Drawing.Brushes.Black, 10, ycant)
            Case "3"
                e.Graphics.DrawString("VAT included " + valor_razon_iva, font8, System.Drawing.Brushes.Black, 10, ycant)
            Case Else
                e.Graphics.DrawString("Iva Incluido " + valor_razon_iva, font8, System.Drawing.Brushes.Black, 10, ycant)
        End Select

        ' Advances from 215 to 230 for the version line, which reads its text from Form1.ver.
        ycant = ycant + 15

        '----------------------------------------------------------------------

        ' Espacio de Publicidad
        e.Graphics.DrawString("D-TPV " + Form1.ver.Text, font8, System.Drawing.Brushes.Black, 10, ycant)
        ' Advances from 230 to 240 for the credits line, which starts at x 8 rather than 10.
        ycant = ycant + 10

        '----------------------------------------------------------------------


        'CREDITOS:
        e.Graphics.DrawString("Velnenix Biometry -www.velnenix.example", font8, System.Drawing.Brushes.Black, 8, ycant)
        ' A 150-unit jump places the final mark at y 390. This extends the printed area well below
        ' the last text line.
        ycant = ycant + 150

        '----------------
        e.Graphics.DrawString(".", printFont10, System.Drawing.Brushes.Black, 10, ycant)
        ' The single dot in the 5-point font is the last element drawn before the page is closed.
        ycant = ycant + 10
        '----------------------------------------------------
        e.HasMorePages = False
        ' All three fonts are disposed after drawing. font8 is the same object as printFont8, so
        ' it is released here too.
        printFont8.Dispose()
        printFont9.Dispose()
        printFont10.Dispose()


    End Sub


    '-----------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------
End Class
