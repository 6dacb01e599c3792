' Adds to the partial tpv form a PrintPage handler that lays out an order ticket, and a method
' that prints a ticket with an amount, description and number. The handler reads the header values
' from form controls and labels them in the language set by My.Settings.idioma. It then reads rows
' from a per-ticket MySQL table named from Ntpv, Nsesion and Nticket, using the shared Form1.dbCon
' connection, which it closes and reopens first. The impr_ticket_enri setting chooses between two
' column layouts and two trailers. imprimir_tickets_fraccionados stores its arguments in class
' fields before printing.
Imports System.Data.OleDb
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.Web
Imports System.Net.Mail
Imports System.Management
Imports KNet


Partial Public Class tpv
    Inherits System.Windows.Forms.Form

#Region "Printdocument page print imprimir ticket"

    ''' <summary>
    ''' Draws the whole ticket on one page at x = 10, stepping down by the vertical position held in
    ''' lineasiguientes rather than by the page margins.
    ''' </summary>
    Private Sub prt_Print_art_coci(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Dim lineasiguientes As Integer
        Dim resultado As Boolean
        Dim ticket As String

        Dim verticalOffset As Single = e.MarginBounds.Top
        Dim Font = New Font("Arial", 8, FontStyle.Regular)
        Dim Font2 = New Font("Arial", 6, FontStyle.Regular)

        ticket = Nticket.Text
        Dim LinePrint = Font
        Dim LineHeight = LinePrint.GetHeight(e.Graphics)
        Dim fnegrita = New Font("Arial", 9, FontStyle.Bold)
        Dim Font3 = New Font("Arial", 5, FontStyle.Regular)

        ' lineasiguientes starts at 0, so the header lines fall at y = 15, 30, 45, 60, 75, then
        ' 105 (90 is left blank) and 120, and the column headings at 155.
        lineasiguientes = lineasiguientes + 15
        verticalOffset += LineHeight
        e.Graphics.DrawString(Form1.Local.Text & " - " & "Tpv Nº " & Ntpv.Text, LinePrint,
                              System.Drawing.Brushes.Black, 10, lineasiguientes)
        lineasiguientes = lineasiguientes + 15
        verticalOffset += LineHeight
        e.Graphics.DrawString(Now.ToString, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
        lineasiguientes = lineasiguientes + 15
        ' Idioma "2" prints French labels and "3" prints English ones; "1" and any other value
        ' take the Spanish labels, and the ticket label comes from opciones.txt_ticket.
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString(opciones.txt_ticket.Text & " " & ticket, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case "2"
                e.Graphics.DrawString("Numéro de ticket: " & ticket, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case "3"
                e.Graphics.DrawString("Ticket Number:" & ticket, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case Else
                e.Graphics.DrawString(opciones.txt_ticket.Text & " " & ticket, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
        End Select
        lineasiguientes = lineasiguientes + 15
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("Comedor / Mesa Nº: " & comedor.Text & " / " & nmesa.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case "2"
                e.Graphics.DrawString("Salle à manger / Tableau N º: " & comedor.Text & " / " & nmesa.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case "3"
                e.Graphics.DrawString("Dining Room / Table No:" & comedor.Text & "/" & nmesa.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case Else
                e.Graphics.DrawString("Comedor / Mesa Nº: " & comedor.Text & " / " & nmesa.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)

        End Select
        lineasiguientes = lineasiguientes + 15
        verticalOffset += LineHeight
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("NIF: " & nif.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case "2"
                e.Graphics.DrawString("Document d'identité: " & nif.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case "3"
                e.Graphics.DrawString("Identify Card:" & nif.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case Else
                e.Graphics.DrawString("NIF: " & nif.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)

        End Select
        lineasiguientes = lineasiguientes + 15
        verticalOffset += LineHeight
        lineasiguientes = lineasiguientes + 15
        verticalOffset += LineHeight
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("Vendedor: " & Nvend.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case "2"
                e.Graphics.DrawString("Vendeur: " & Nvend.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case "3"
                e.Graphics.DrawString("Vendor: " & Nvend.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case Else
                e.Graphics.DrawString("Vendedor: " & Nvend.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)

        End Select
        lineasiguientes = lineasiguientes + 15
        Select Case My.Settings.idioma
            Case "1"
                ' When the customer field holds that language's placeholder word ("Ninguno",
                ' "Aucun" or "None"), a cash-customer line replaces the name and surname.
                If ncli.Text = "Ninguno" = True Then
                    e.Graphics.DrawString("Cliente: Contado", LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
                Else
                    e.Graphics.DrawString("Cliente: " & ncli.Text & " " & APEL_CLI.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
                End If
            Case "2"
                If ncli.Text = "Aucun" = True Then
                    e.Graphics.DrawString("Client: Cash", LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
                Else
                    e.Graphics.DrawString("Cliente: " & ncli.Text & " " & APEL_CLI.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
                End If
            Case "3"
                If ncli.Text = "None" = True Then
                    e.Graphics.DrawString("Client: Cash", LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
                Else
                    e.Graphics.DrawString("Client:" & ncli.Text & " " & APEL_CLI.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
                End If
            Case Else
                If ncli.Text = "Ninguno" = True Then
                    e.Graphics.DrawString("Cliente: Contado", LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
                Else
                    e.Graphics.DrawString("Cliente: " & ncli.Text & " " & APEL_CLI.Text, LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
                End If

        End Select
        ' A 35-unit gap separates the customer line from the column headings.
        lineasiguientes = lineasiguientes + 35
        verticalOffset += LineHeight


        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("Articulo", LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case "2"
                e.Graphics.DrawString("Produit", LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case "3"
                e.Graphics.DrawString("Item", LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Case Else
                e.Graphics.DrawString("Articulo", LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
        End Select

        ' In the plain layout, the quantity heading sits at x = 250 and the rule (x 5 to 160) is
        ' drawn at the headings' own y. In the other layout, the heading sits at x = 175 and the
        ' rule (x 5 to 270) goes 15 units below the headings.
        If My.Settings.impr_ticket_enri = False Then
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("Cant", LinePrint, System.Drawing.Brushes.Black, 250, lineasiguientes)
                Case "2"
                    e.Graphics.DrawString("Quantité", LinePrint, System.Drawing.Brushes.Black, 250, lineasiguientes)
                Case "3"
                    e.Graphics.DrawString("Qty", LinePrint, System.Drawing.Brushes.Black, 250, lineasiguientes)
                Case Else
                    e.Graphics.DrawString("Cant", LinePrint, System.Drawing.Brushes.Black, 250, lineasiguientes)

            End Select
            e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, lineasiguientes, 160, lineasiguientes)
        ElseIf My.Settings.impr_ticket_enri = True Then
            Select Case My.Settings.idioma
                Case "1"
                    e.Graphics.DrawString("Cant", LinePrint, System.Drawing.Brushes.Black, 175, lineasiguientes)
                Case "2"
                    e.Graphics.DrawString("Quantité", LinePrint, System.Drawing.Brushes.Black, 175, lineasiguientes)
                Case "3"
                    e.Graphics.DrawString("Qty", LinePrint, System.Drawing.Brushes.Black, 175, lineasiguientes)
                Case Else
                    e.Graphics.DrawString("Cant", LinePrint, System.Drawing.Brushes.Black, 175, lineasiguientes)
            End Select
            lineasiguientes = lineasiguientes + 15
            e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, lineasiguientes, 270, lineasiguientes)
        End If

        lineasiguientes = lineasiguientes + 5
        Dim fecha As String
        fecha = Format(Now.Date, "yyyy/MM/dd")

        Dim tabla_temp As String
        Select Case Form1.conn.Text
            Case "1"
                tabla_temp = "l_tickets_Apar"
            Case "2"
                tabla_temp = "l_tickets_apar"
        End Select

        'Conectamos a la DB
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try
        Try

        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            resultado = False
        End Try
        'Creamos las variables para las tablas temporales de las distintas pestañas de mesas
        Dim temporal_linea_impresion As String

        ' With Ntpv "1", Nsesion "12" and Nticket "345", the table is temp_linea_1_12_345.
        ' Doubling any backtick keeps the name inside one quoted identifier.
        temporal_linea_impresion = ("temp_linea_" & Ntpv.Text() & "_" & Nsesion.Text() & "_" & Nticket.Text())
        Dim da As New MySqlCommand
        da.Connection = Form1.dbCon
        ' Only lines flagged impr_coci = '1' are read and printed.
        da.CommandText = "SELECT * FROM `" & temporal_linea_impresion.Replace("`", "``") & "` where impr_coci ='1'"
        da.CommandType = CommandType.Text
        Dim cargadatagrid As MySqlDataReader = Nothing
        ' If the query fails, the error is shown, logged through insertar_notificacion and passed
        ' to gestion_de_error. The reader then stays Nothing, so the page prints with the header
        ' only.
        Try
            cargadatagrid = da.ExecuteReader
        Catch myerror As Exception
            MsgBox(myerror.Message)
            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
        End Try
        If cargadatagrid IsNot Nothing Then
        Try
        While cargadatagrid.Read
            ' A row with an empty quantity is drawn as an indented "-> " sub-line cut to 26
            ' characters, which leaves 23 for the article text. Other rows show the first 29
            ' characters of the article.
            If cargadatagrid("CANT") = "" Then
                e.Graphics.DrawString(((Mid(("-> " & cargadatagrid("articulo")), 1, 26))), LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            Else
                e.Graphics.DrawString((Mid((cargadatagrid("articulo")), 1, 29)), LinePrint, System.Drawing.Brushes.Black, 10, lineasiguientes)
            End If

            ' Quantities land 20 units right of their heading in each layout (250 → 270, 175 →
            ' 195).
            If My.Settings.impr_ticket_enri = False Then
                e.Graphics.DrawString(cargadatagrid("cant"), LinePrint, System.Drawing.Brushes.Black, 270, lineasiguientes)
            ElseIf My.Settings.impr_ticket_enri = True Then
                e.Graphics.DrawString(cargadatagrid("cant"), LinePrint, System.Drawing.Brushes.Black, 195, lineasiguientes)
            End If
            lineasiguientes = lineasiguientes + 15
        End While
        Finally
            ' Closing the reader in Finally frees the shared connection for later commands even if
            ' drawing a row throws.
            cargadatagrid.Close()
        End Try
        End If

        lineasiguientes = lineasiguientes + 15
        ' In the plain layout, a dot in the 5-point font is drawn 165 units (15 + 150) below the
        ' last row, at x = 100.
        If My.Settings.impr_ticket_enri = False Then
            lineasiguientes = lineasiguientes + 150
            e.Graphics.DrawString(".", Font3, System.Drawing.Brushes.Black, 100, lineasiguientes)
        ElseIf My.Settings.impr_ticket_enri = True Then
            Dim nticket_aux As String
            Dim nlin_coma_aux As String
            Dim nsesio_aux As String
            Dim nlocal_aux As String
            nlocal_aux = Nlocal.Text
            nlin_coma_aux = Ntpv.Text
            nsesio_aux = Nsesion.Text
            nticket_aux = Nticket.Text
            ' The three values are left-padded with zeros to widths 2, 4 and 7, for example "3" →
            ' "03", "12" → "0012" and "345" → "0000345". Longer values are left unchanged. Nlocal
            ' is copied without padding.
            Do While Len(nlin_coma_aux) < 2
                nlin_coma_aux = "0" + nlin_coma_aux
            Loop
            Do While Len(nsesio_aux) < 4
                nsesio_aux = "0" + nsesio_aux
            Loop
            Do While Len(nticket_aux) < 7
                nticket_aux = "0" + nticket_aux
            Loop
        End If

        lineasiguientes = lineasiguientes + 10
        ' Setting HasMorePages to False ends the print job after this page. The fonts are disposed
        ' only after all drawing is done.
        e.HasMorePages = False
        Font.Dispose()
        Font2.Dispose()
        fnegrita.Dispose()
        Font3.Dispose()

    End Sub
#End Region

    ''' <summary>
    ''' Creates a new PrintDocument on every call, so the handler is attached once per document. The
    ''' document prints on the default printer settings.
    ''' </summary>
    Public Sub imprimir_tickets_fraccionados(ByVal importe, ByVal descripcion, ByVal numero)
        Dim prt_doc As New PrintDocument
        ' The amount, description and number go into class fields because a PrintPage handler
        ' receives only sender and the event arguments. They must be set before Print is called.
        N_numero_ticket_impr = numero
        importe_ticket_impr = importe
        descripcion_ticket_impr = descripcion
        AddHandler prt_doc.PrintPage, AddressOf prt_Print_ticket_fraccionado
        prt_doc.Print()
    End Sub

End Class
