' Searches the stock through Form1 using the text in que, and prints the rows of DataGrid5 as a
' paged report. Button2 checks that a printer is configured. It then stores the grid and its row
' and column counts in fields, builds a PrintDocument wired to prt_PrintPage and prints. Each call
' of prt_PrintPage draws one page, starting from the row index kept in f, and asks for another
' page while rows remain. f carries the position from page to page and is set back to 0 once Print
' returns.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Public Class cons_stock

    ''' <summary>
    ''' Index of the next grid row to print, kept between page calls; 0 means no row of the current
    ''' job has been printed yet.
    ''' </summary>
    Private f As Integer
    Private c As Integer
    Private ft As Integer
    Private ct As Integer
    ''' <summary>
    ''' Row and column counts of datgr, taken when printing starts; they are declared without a
    ''' type, so they are Object.
    ''' </summary>
    Private Filas
    Private Columnas
    Private datgr As DataGridView


    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button22.Click

        ' Hands the search text to Form1, which does the actual search.
        Form1.showgridbus_compro_stock(que.Text)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button4.Click
        ' Hides the form instead of closing it, so the instance and its grid content stay
        ' available.
        Me.Hide()

    End Sub



    Private Sub prt_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Static keeps the page number across calls; it is reset to 1 only at the start of a job,
        ' when f is still 0.
        Static pagenumber As Integer = 1
        If f = 0 Then pagenumber = 1

        Dim yPos As Single = e.MarginBounds.Top
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single
        Dim position As PointF
        position = New PointF()

        Dim f1 As Font = New Font("Arial", 14, FontStyle.Bold)  'Para el titulo
        Dim f8 As Font = New Font("Arial", 8, FontStyle.Bold)  'Negrita 8

        Dim imagenLogo As Image = Nothing
        ' The logo is read from the application folder on every page; if loading fails, the header
        ' is drawn without it.
        Try
            imagenLogo = Image.FromFile(Application.StartupPath & "\logotipo2.jpg")
        Catch

        End Try


        position.X = 15
        position.Y = 15

        If imagenLogo IsNot Nothing Then
            e.Graphics.DrawImage(imagenLogo, position)
            ' Disposed right after drawing because it is loaded again for each page.
            imagenLogo.Dispose()
        End If


        ' The title follows the language setting "1", "2" or "3"; any other value gets the Spanish
        ' title.
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("D-TPV - Listado de Stock", f1, Brushes.Black, 130, 120)
            Case "2"
                e.Graphics.DrawString("D-TPV - Liste de Stock'", f1, Brushes.Black, 130, 120)
            Case "3"
                e.Graphics.DrawString("D-TPV - Stock Listing", f1, Brushes.Black, 130, 120)
            Case Else
                e.Graphics.DrawString("D-TPV - Listado de Stock", f1, Brushes.Black, 130, 120)
        End Select


        yPos = yPos + (f1.GetHeight(e.Graphics))

        yPos = yPos + topMargin

        Dim f10 As Font = New Font("Arial", 8, FontStyle.Regular)

        ' Company details go at fixed positions: x 500, with y at 35, 50, 65 and 80.
        e.Graphics.DrawString(Form1.empresa.nempresa.Text, f10, Brushes.Black, 500, 35)

        yPos = yPos + (f10.GetHeight(e.Graphics))

        yPos = yPos + topMargin

        e.Graphics.DrawString(Form1.empresa.nif.Text, f10, Brushes.Black, 500, 50)

        yPos = yPos + (f10.GetHeight(e.Graphics))

        yPos = yPos + topMargin
        e.Graphics.DrawString(Form1.empresa.direccion.Text, f10, Brushes.Black, 500, 65)

        yPos = yPos + (f10.GetHeight(e.Graphics))

        yPos = yPos + topMargin
        e.Graphics.DrawString(Form1.empresa.telefono.Text, f10, Brushes.Black, 500, 80)

        yPos = yPos + (f10.GetHeight(e.Graphics))
        yPos = yPos + topMargin

        Dim count As Integer = 0
        Dim filaY As Integer = 175

        ' Column headings always start at a fixed y of 175, whatever height the header text above
        ' takes.
        yPos = 175

        Dim left As Integer = 10

        ' Column x positions build up from 10: after column 0 they add 30 (40), after column 1
        ' they add 270 (310), then 50 each (360, 410, and so on).
        For c = 0 To (Columnas - 1)
            e.Graphics.DrawString(datgr.Columns(c).Name, f8, Brushes.Black, left, yPos)

            If c = 0 Then
                left = left + 30
            ElseIf c = 1 Then
                left = left + 270
            ElseIf c = 2 Then
                left = left + 50
            Else
                left = left + 50
            End If
        Next

        yPos = yPos + f10.GetHeight(e.Graphics)

        filaY = filaY + 15
        left = 10


        Dim lines As String() = Nothing

        ' Rows are printed until every row is done or yPos reaches 1020; a row that starts just
        ' below 1020 is still drawn in full, and each row moves down one font height.
        While f < Filas And yPos < 1020
            For c = 0 To (Columnas - 1)

                e.Graphics.DrawString(datgr.Item(c, f).Value, f10, Brushes.Black, left, yPos)


                If c = 0 Then
                    left = left + 30
                ElseIf c = 1 Then
                    left = left + 270
                ElseIf c = 2 Then
                    left = left + 50
                Else
                    left = left + 50
                End If

            Next

            yPos = yPos + f10.GetHeight(e.Graphics)

            count = count + 1
            filaY = filaY + 15
            lines = Nothing
            ' Resets the x position so the next row starts again in column 0.
            left = 10

            ' Moves the shared cursor forward, so the next page picks up from this row.
            f = f + 1

        End While

        yPos = yPos + topMargin
        yPos = yPos + topMargin


        Select Case My.Settings.idioma
            Case "1"
                ' The footer sits at a fixed y of 1085 and shows the current time and the page
                ' number.
                e.Graphics.DrawString("Informe Generado por D-TPV el dia: " & Now.ToString & " - Pag. " & pagenumber, f10, Brushes.Black, 10, 1085)
            Case "2"
                e.Graphics.DrawString("Rapport généré par le POS D-day: " & Now.ToString & " - Page " & pagenumber, f10, Brushes.Black, 10, 1085)
            Case "3"
                e.Graphics.DrawString("Report Generated by D-TPV day:" & Now.ToString & "- Pag" & pagenumber, f10, Brushes.Black, 10, 1085)
            Case Else
                e.Graphics.DrawString("Informe Generado por D-TPV el dia: " & Now.ToString & " - Pag. " & pagenumber, f10, Brushes.Black, 10, 1085)
        End Select

        yPos = yPos + (f10.GetHeight(e.Graphics))
        yPos = yPos + topMargin

        ' Asks for another page while rows remain and moves the page counter on for the next call.
        If f < Filas Then
            e.HasMorePages = True
            pagenumber = pagenumber + 1
        Else
            e.HasMorePages = False
        End If

        f1.Dispose()
        f8.Dispose()
        f10.Dispose()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button2.Click
        Select Case My.Settings.idioma
            Case "1"
                ' Printing stops with a message if the printer setting is empty or holds the
                ' "none" word for the current language.
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "Ninguna" Then
                    MsgBox("Por favor, primero seleccione impresora")
                    Exit Sub
                End If
            Case "2"
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "Aucun" Then
                    MsgBox("S'il vous plaît première imprimante select")
                    Exit Sub
                End If
            Case "3"
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "None" Then
                    MsgBox("Please first select printer")
                    Exit Sub
                End If
            Case Else
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "Ninguna" Then
                    MsgBox("Por favor, primero seleccione impresora")
                    Exit Sub
                End If
        End Select

        ' The grid and its counts are stored in fields because prt_PrintPage reads them on every
        ' page.
        datgr = Me.DataGrid5

        Filas = datgr.RowCount
        Columnas = datgr.ColumnCount

        Dim prt As New PrintDocument
        prt.PrinterSettings.PrinterName = My.Settings.impresora_facturas
        ' A new PrintDocument is made on each click, so the handler is attached once per job.
        AddHandler prt.PrintPage, AddressOf prt_PrintPage
        Try
            prt.Print()
        Catch ex As Exception
            ' Any print failure is shown to the user as the full exception text.
            MsgBox(ex.ToString)
        End Try
        ' Setting the cursor back to 0 makes the next job start at the first row and on page 1.
        f = 0

    End Sub


    Private Sub cons_stock_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub


    Private Sub que_TextChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles que.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button1.Click

        ' Sends the search text to a different Form1 search method, then clears the box.
        Form1.showgridbus_compro_stock_cb(que.Text)
        que.Text = ""
    End Sub



End Class
