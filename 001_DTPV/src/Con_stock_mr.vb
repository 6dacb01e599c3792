''' <summary>
''' Prints the rows of the DataGrid5 grid as a multi-page stock report, or hands the grid to an
''' export routine. Button2 checks that an invoice printer is set, records the grid and its row and
''' column counts in fields, and starts a PrintDocument. Its PrintPage handler draws one page per
''' call. The row cursor f is shared across those calls: each page starts drawing at f, and another
''' page is requested while rows remain. Button2 resets f to zero after Print returns, so the next
''' job starts from the first row.
''' </summary>
Public Class Con_stock_mr

    ''' <summary>
    ''' f is the next grid row to draw and survives between PrintPage calls; c is the column counter
    ''' for both drawing loops.
    ''' </summary>
    Dim f, c, ft, ct As Integer
    Private Filas, Columnas
    ''' <summary>
    ''' Footer page number, reset to 1 for each print job and increased whenever another page is
    ''' requested.
    ''' </summary>
    Dim pagina As Integer = 1
    Private datgr As DataGridView

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hands the grid to the export routine on Form1.
        Form1.Exportar(DataGrid5)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The placeholder word that means "no printer" and the warning text depend on the language
        ' setting; any other setting value falls back to the Spanish check.
        Select Case My.Settings.idioma
            Case "1"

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


        ' PrintPage reads these stored counts rather than the grid's live counts, so the grid
        ' should not change during printing.
        datgr = DataGrid5
        Filas = datgr.RowCount
        Columnas = datgr.ColumnCount
        Dim prt As New Printing.PrintDocument
        prt.PrinterSettings.PrinterName = My.Settings.impresora_facturas
        pagina = 1
        ' Print raises PrintPage repeatedly until HasMorePages is false, and any exception it
        ' throws is shown as text.
        AddHandler prt.PrintPage, AddressOf prt_PrintPage
        Try
            prt.Print()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' This runs after the Try block whatever happens, so a failed job still leaves the next
        ' one starting at row 0.
        f = 0
    End Sub

    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim yPos As Single = e.MarginBounds.Top
        Dim leftMargin As Single = e.MarginBounds.Left

        Dim points As PointF = New PointF

        Dim Font As New System.Drawing.Font("Arial", 14, System.Drawing.FontStyle.Bold)
        Dim Font_title As New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)

        Dim h As Single

        Dim campos As String()

        Dim imp As System.Drawing.Image = Nothing

        ' If the logo file is missing or unreadable, the page is printed without it.
        Try
            imp = System.Drawing.Image.FromFile(Application.StartupPath & "\logotipo2.jpg")
        Catch ex As Exception

        End Try

        points.X = 15
        points.Y = 15

        If imp IsNot Nothing Then
            e.Graphics.DrawImage(imp, points)
        End If

        e.Graphics.DrawString("D-TPV - Stock de M.R.", Font, Brushes.Black, 130, 120)

        ' h is zero here, so these additions only add font heights, and yPos is overwritten with
        ' 175 before the table is drawn.
        yPos += Font.GetHeight(e.Graphics)
        yPos += h

        Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular)


        ' The company details come from text boxes on the empresa form and are drawn at fixed
        ' positions on the right of the page.
        e.Graphics.DrawString(empresa.nempresa.Text, Font, System.Drawing.Brushes.Black, 500, 35)
        yPos += Font.GetHeight(e.Graphics)
        yPos += h

        e.Graphics.DrawString(empresa.nif.Text, Font, System.Drawing.Brushes.Black, 500, 50)
        yPos += Font.GetHeight(e.Graphics)
        yPos += h

        e.Graphics.DrawString(empresa.direccion.Text, Font, System.Drawing.Brushes.Black, 500, 65)
        yPos += Font.GetHeight(e.Graphics)
        yPos += h

        e.Graphics.DrawString(empresa.telefono.Text, Font, System.Drawing.Brushes.Black, 500, 80)
        yPos += Font.GetHeight(e.Graphics)
        yPos += h


        Dim contador As Integer = 0
        Dim medy As Integer = 175
        ' The column headers always start at 175.
        yPos = 175
        Dim medx As Integer = 10

        ' Each column's x position is a fixed width chosen by column index. For example, column 3
        ' starts at 10+20+50+50=130 and column 4 at 270; every column past index 12 adds 60.
        For c = 0 To Columnas - 1
            e.Graphics.DrawString(datgr.Columns(c).Name, Font_title, System.Drawing.Brushes.Black, medx, yPos)

            If c = 0 Then
                medx += 20
            ElseIf c = 1 Then
                medx += 50
            ElseIf c = 2 Then
                medx += 50
            ElseIf c = 3 Then
                medx += 140
            ElseIf c = 4 Then
                medx += 60
            ElseIf c = 5 Then
                medx += 80
            ElseIf c = 6 Then
                medx += 120
            ElseIf c = 7 Then
                medx += 100
            ElseIf c = 8 Then
                medx += 100
            ElseIf c = 9 Then
                medx += 55
            ElseIf c = 10 Then
                medx += 135
            ElseIf c = 11 Then
                medx += 135
            ElseIf c = 12 Then
                medx += 90
            Else
                medx += 60
            End If

        Next c

        yPos += Font.GetHeight(e.Graphics)
        medy += 15
        medx = 10
        campos = Nothing
        ' Rows are drawn until the grid runs out or yPos reaches 730. Because f keeps its value, a
        ' later page resumes with the row after the last one drawn.
        Do While (f < Filas) And (yPos < 730)
            For c = 0 To Columnas - 1
                Try
                    e.Graphics.DrawString(datgr.Item(c, f).Value, Font, System.Drawing.Brushes.Black, medx, yPos)
                Catch
                End Try
                ' A cell that can't be drawn is left blank; the column still advances.
                If c = 0 Then
                    medx += 20
                ElseIf c = 1 Then
                    medx += 50
                ElseIf c = 2 Then
                    medx += 50
                ElseIf c = 3 Then
                    medx += 140
                ElseIf c = 4 Then
                    medx += 60
                ElseIf c = 5 Then
                    medx += 80
                ElseIf c = 6 Then
                    medx += 120
                ElseIf c = 7 Then
                    medx += 100
                ElseIf c = 8 Then
                    medx += 100
                ElseIf c = 9 Then
                    medx += 55
                ElseIf c = 10 Then
                    medx += 135
                ElseIf c = 11 Then
                    medx += 135
                ElseIf c = 12 Then
                    medx += 90
                Else
                    medx += 60
                End If
            Next c
            yPos += Font.GetHeight(e.Graphics)
            contador += 1
            medy += 15
            campos = Nothing
            medx = 10
            f += 1
        Loop

        ' The footer is always drawn at y=1125, wherever the table ends.
        e.Graphics.DrawString("Informe Generado por D-TPV el dia: " + Now.ToString + " - Pag. " & pagina, Font, Brushes.Black, 10, 1125)
        yPos += Font.GetHeight(e.Graphics)
        yPos += h

        ' While rows remain, another PrintPage call is requested and the footer page number
        ' advances.
        If f < Filas Then
            e.HasMorePages = True
            pagina += 1
        Else
            e.HasMorePages = False
        End If


    End Sub

End Class
