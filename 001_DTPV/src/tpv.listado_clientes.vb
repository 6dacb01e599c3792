' Prints the customer list with balances through a print-page handler that draws every page at
' fixed coordinates. Each call draws a header in the language chosen by My.Settings.idioma,
' reopens the shared Form1 connection, runs one SELECT over the clientes table and draws a row per
' customer until the page fills. The class field fila_listado_clientes carries the row where the
' next page resumes between calls. It is set when a page fills and cleared after the last row,
' which is also when the footer is drawn. Each page re-reads the table from its first row and
' skips the rows already printed.
Imports MySql.Data.MySqlClient

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zero means no page is pending: the loop skips nothing, and the final HasMorePages check asks
    ''' for no further page.
    ''' </summary>
    Private fila_listado_clientes As Integer = 0 ' customer row (from 1) that the next page starts with
    ''' <summary>
    ''' PrintPage handler for the customer list. Each page is drawn with fixed coordinates; the
    ''' rows end at y 730 and the customers left go on, under the same header, on the next page.
    ''' </summary>
    Private Sub prt_listado_clientes(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim posicion As Single = e.MarginBounds.Top
        Dim x As Integer

        ' The three fonts built on each call are disposed at fin_pagina, which both the last page
        ' and a page that stops early reach.
        Dim subfuente As New Font("Arial", 8, FontStyle.Regular)

        Dim titulo As String

        ' Settings value "1" and any unrecognised value give the Spanish title; "2" and "3" give
        ' the French and English titles.
        Select Case My.Settings.idioma
            Case "1"
                titulo = "Listado de Usuarios y saldos"
            Case "2"
                titulo = "Liste des membres et des soldes"
            Case "3"
                titulo = "List of Members and balances"
            Case Else
                titulo = "Listado de Usuarios y saldos"
        End Select
        Dim alturasubrayado1 As Single = subfuente.GetHeight(e.Graphics)
        Dim negrita As New Font("Arial", 9, FontStyle.Bold)
        Dim lineitems As New Font("Arial", 5, FontStyle.Regular)
        ' Header lines use fixed y positions from 20 to 125, 15 apart, and do not depend on the
        ' page margins.
        e.Graphics.DrawString(titulo, negrita, Brushes.Black, 10, 20)
        posicion = posicion + negrita.GetHeight(e.Graphics)

        posicion = posicion + alturasubrayado1
        ' Each case draws the same seven header lines and the same four column headings with
        ' different labels, so a layout change has to be repeated in all four cases.
        Select Case My.Settings.idioma
            Case "1"
                '        '' Fila 20 Local y TPV en Castellano
                e.Graphics.DrawString("Local Nº " + Nlocal.Text + " - Tpv Nº " + Ntpv.Text, subfuente, Brushes.Black, 10, 35)
                posicion = posicion + alturasubrayado1
                '        '' Fila 30 Fecha y Hora  en Castellano
                e.Graphics.DrawString("Fecha = " & Now.ToString, subfuente, Brushes.Black, 10, 50)
                posicion = posicion + alturasubrayado1
                '        '' Fila 40 Empresa 
                e.Graphics.DrawString("Empresa = " & nempresa.Text, subfuente, Brushes.Black, 10, 65)
                posicion = posicion + alturasubrayado1
                '        '' Fila 50 NIF
                e.Graphics.DrawString("NIF = " & nif.Text, subfuente, Brushes.Black, 10, 80)
                posicion = posicion + alturasubrayado1
                '        '' Fila 60 Direccion en Castellano
                e.Graphics.DrawString(direccion.Text, subfuente, Brushes.Black, 10, 95)
                posicion = posicion + alturasubrayado1

                e.Graphics.DrawString("Telefono = " & telefono.Text, subfuente, Brushes.Black, 10, 110)
                posicion = posicion + alturasubrayado1

                e.Graphics.DrawString("Realizado por = " & Nvend.Text, subfuente, Brushes.Black, 10, 125)

                ' Starting x at 125, the y of the last header line, puts the print timestamp at
                ' 140 and the column headings at 155.
                x = 125
                x = x + 15
                e.Graphics.DrawString(Now.ToString, subfuente, Brushes.Black, 10, x)
                x = x + 15

                ' Headings sit at x 10, 30, 170 and 200, the same columns the customer rows use
                ' below.
                e.Graphics.DrawString("ID", lineitems, Brushes.Black, 10, x)
                e.Graphics.DrawString(Mid("Nombre y Apellidos", 1, 30), lineitems, Brushes.Black, 30, x)
                e.Graphics.DrawString("Saldo", lineitems, Brushes.Black, 170, x)
                e.Graphics.DrawString("S. Reg.", lineitems, Brushes.Black, 200, x)
            Case "2"
                '        '' Fila 20 Local y TPV 
                e.Graphics.DrawString("Local: " + Nlocal.Text + " - POS: " + Ntpv.Text, subfuente, Brushes.Black, 10, 35)
                posicion = posicion + alturasubrayado1
                '        '' Fila 30 Fecha y Hora   
                e.Graphics.DrawString("Date: " & Now.ToString, subfuente, Brushes.Black, 10, 50)
                posicion = posicion + alturasubrayado1
                '        '' Fila 40 Empresa 
                e.Graphics.DrawString("Société:" & nempresa.Text, subfuente, Brushes.Black, 10, 65)
                posicion = posicion + alturasubrayado1
                '        '' Fila 50 NIF
                e.Graphics.DrawString("Document d'identité: " & nif.Text, subfuente, Brushes.Black, 10, 80)
                posicion = posicion + alturasubrayado1
                '        '' Fila 60 Direccion
                e.Graphics.DrawString(direccion.Text, subfuente, Brushes.Black, 10, 95)
                posicion = posicion + alturasubrayado1

                e.Graphics.DrawString("Telephone: " & telefono.Text, subfuente, Brushes.Black, 10, 110)
                posicion = posicion + alturasubrayado1

                e.Graphics.DrawString("Réalisé par: " & Nvend.Text, subfuente, Brushes.Black, 10, 125)
                x = 125
                x = x + 15
                e.Graphics.DrawString(Now.ToString, subfuente, Brushes.Black, 10, x)
                x = x + 15

                e.Graphics.DrawString("ID", lineitems, Brushes.Black, 10, x)
                e.Graphics.DrawString(Mid("Nom et Prénom", 1, 30), lineitems, Brushes.Black, 30, x)
                e.Graphics.DrawString("Saldo", lineitems, Brushes.Black, 170, x)
                e.Graphics.DrawString("S. Reg.", lineitems, Brushes.Black, 200, x)


            Case "3"
                e.Graphics.DrawString("Shop No." + Nlocal.Text + " - Tpv No." + Ntpv.Text, subfuente, Brushes.Black, 10, 35)
                posicion = posicion + alturasubrayado1
                '        '' Fila 30 Fecha y Hora
                e.Graphics.DrawString("Date: " & Now.ToString, subfuente, Brushes.Black, 10, 50)
                posicion = posicion + alturasubrayado1
                '        '' Fila 40 Empresa 
                e.Graphics.DrawString("Company: " & nempresa.Text, subfuente, Brushes.Black, 10, 65)
                posicion = posicion + alturasubrayado1
                '        '' Fila 50 NIF
                e.Graphics.DrawString("Identify Card: " & nif.Text, subfuente, Brushes.Black, 10, 80)
                posicion = posicion + alturasubrayado1
                '        '' Fila 60 Direccion
                e.Graphics.DrawString(direccion.Text, subfuente, Brushes.Black, 10, 95)
                posicion = posicion + alturasubrayado1
                e.Graphics.DrawString("Phone: " & telefono.Text, subfuente, Brushes.Black, 10, 110)
                posicion = posicion + alturasubrayado1

                e.Graphics.DrawString("Made by: " & Nvend.Text, subfuente, Brushes.Black, 10, 125)
                x = 125
                x = x + 15
                e.Graphics.DrawString(Now.ToString, subfuente, Brushes.Black, 10, x)
                x = x + 15

                e.Graphics.DrawString("ID ", lineitems, Brushes.Black, 10, x)
                e.Graphics.DrawString(Mid("Full Name ", 1, 30), lineitems, Brushes.Black, 30, x)
                e.Graphics.DrawString("Saldo", lineitems, Brushes.Black, 170, x)
                e.Graphics.DrawString("S. Reg.", lineitems, Brushes.Black, 200, x)
            Case Else
                e.Graphics.DrawString("Local Nº " + Nlocal.Text + " - Tpv Nº " + Ntpv.Text, subfuente, Brushes.Black, 10, 35)
                posicion = posicion + alturasubrayado1
                '        '' Fila 30 Fecha y Hora  en Castellano
                e.Graphics.DrawString("Fecha = " & Now.ToString, subfuente, Brushes.Black, 10, 50)
                posicion = posicion + alturasubrayado1
                '        '' Fila 40 Empresa 
                e.Graphics.DrawString("Empresa = " & nempresa.Text, subfuente, Brushes.Black, 10, 65)
                posicion = posicion + alturasubrayado1
                '        '' Fila 50 NIF
                e.Graphics.DrawString("NIF = " & nif.Text, subfuente, Brushes.Black, 10, 80)
                posicion = posicion + alturasubrayado1
                '        '' Fila 60 Direccion en Castellano
                e.Graphics.DrawString(direccion.Text, subfuente, Brushes.Black, 10, 95)
                posicion = posicion + alturasubrayado1

                e.Graphics.DrawString("Telefono = " & telefono.Text, subfuente, Brushes.Black, 10, 110)
                posicion = posicion + alturasubrayado1

                e.Graphics.DrawString("Realizado por = " & Nvend.Text, subfuente, Brushes.Black, 10, 125)

                x = 125
                x = x + 15
                e.Graphics.DrawString(Now.ToString, subfuente, Brushes.Black, 10, x)
                x = x + 15

                e.Graphics.DrawString("ID", lineitems, Brushes.Black, 10, x)
                e.Graphics.DrawString(Mid("Nombre y Apellidos", 1, 30), lineitems, Brushes.Black, 30, x)
                e.Graphics.DrawString("Saldo", lineitems, Brushes.Black, 170, x)
                e.Graphics.DrawString("S. Reg.", lineitems, Brushes.Black, 200, x)
        End Select

        ' The first customer row goes at y 170, 15 below the headings.
        x = x + 15

        ' Closing first lets Open start from a closed state. If Open throws for any reason,
        ' Form1.Conexion is called instead.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try

        Try

        Catch EX1 As MySqlException

            MsgBox(EX1.Message)
            Form1.insertar_notificacion(" Error " + EX1.Message)
            Form1.gestion_de_error(EX1.Message)

        End Try

        Dim tabla As String
        tabla = "clientes"

        Dim mihoja As New MySqlCommand
        mihoja.Connection = Form1.dbCon
        ' The query has no ORDER BY, so rows come in whatever order the server returns them, and
        ' page continuation counts rows in that order on every call.
        mihoja.CommandText = "SELECT id,nombre,apellidos,saldo,saldo_regalo FROM " & tabla & ";"
        mihoja.CommandType = CommandType.Text

        ' DR1 stays Nothing when ExecuteReader fails. The loop below then draws no rows, and the
        ' page ends with the footer.
        Dim DR1 As IDataReader = Nothing
        Try
            DR1 = mihoja.ExecuteReader()
        Catch EX1 As Exception

            MsgBox(EX1.Message)
            Form1.insertar_notificacion(" Error " + EX1.Message)
            Form1.gestion_de_error(EX1.Message)

        End Try
        Try

        ' Rows are numbered from 1 as they are read, matching how fila_listado_clientes is stored.
        Dim fila_cliente As Integer = 0
        While DR1 IsNot Nothing AndAlso DR1.Read()
            fila_cliente = fila_cliente + 1
            ' Rows already printed on earlier pages are still read but skipped. With
            ' fila_listado_clientes at 0, nothing is skipped.
            If fila_cliente < fila_listado_clientes Then Continue While
            ' Rows are 10 apart starting at y 170, so a page holds rows at 170 through 720, which
            ' is 56 customers. On row 57, x is 730: 57 is stored and the page ends without drawing
            ' that row. On the next call rows 1 to 56 are skipped, and row 57 is drawn first at y
            ' 170.
            If x >= 730 Then
                fila_listado_clientes = fila_cliente
                e.HasMorePages = True
                Exit While
            End If
            e.Graphics.DrawString(DR1.Item("id"), lineitems, Brushes.Black, 10, x)
            ' Name and surname are joined with a space and cut to at most 50 characters.
            e.Graphics.DrawString(Mid(DR1.Item("nombre") & " " & DR1.Item("apellidos"), 1, 50), lineitems, Brushes.Black, 30, x)
            ' Balance values go to DrawString as the reader returns them, without any number
            ' formatting.
            e.Graphics.DrawString(DR1.Item("saldo"), lineitems, Brushes.Black, 170, x)
            e.Graphics.DrawString(DR1.Item("saldo_regalo"), lineitems, Brushes.Black, 200, x)

            x = x + 10
        End While

        Finally
        ' The reader and the connection are closed on every page, which is why each call reopens
        ' the connection before querying.
        If DR1 IsNot Nothing Then DR1.Close()

        Form1.dbCon.Close()
        End Try
        ' A page that stopped early skips the reset and the footer, so only the last page carries
        ' the footer.
        If e.HasMorePages Then GoTo fin_pagina
        ' Clearing the row here makes the final HasMorePages check false, and a later print run
        ' starts again from the first customer.
        fila_listado_clientes = 0

        ' uso un final de listado para dar salto en el software de impresion  termial...

        x = x + 10

        ' The footer shows the program label followed by the text of Form1.ver, placed 10 below
        ' the last row.
        e.Graphics.DrawString("D-TPV " & Form1.ver.Text, lineitems, Brushes.Black, 10, x)
        x = x + 10
        x = x + 10
        e.Graphics.DrawString("Contoso Systems - www.contoso.example", lineitems, Brushes.Black, 8, x)
        ' The lone dot 150 units below the footer makes the drawn content extend that far past the
        ' footer text.
        x = x + 150
        e.Graphics.DrawString(".", lineitems, Brushes.Black, 10, x)
        x = x + 10

fin_pagina:
        subfuente.Dispose()
        negrita.Dispose()
        lineitems.Dispose()

        ' A next page is requested while customers are left.
        e.HasMorePages = fila_listado_clientes > 0


    End Sub

End Class
