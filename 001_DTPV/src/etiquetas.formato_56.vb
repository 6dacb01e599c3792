' Prints one page of price labels in a grid of four columns by fourteen rows, taking article ids
' from valor starting at id_valor. For each id it opens the shared Form1.dbCon connection, reads
' the matching Articulos row, and draws the description, the price with the currency symbol and a
' barcode into the next column. The cell drawn is chosen by columna, which cycles 1 to 4, and each
' column keeps its own vertical position. id_valor survives between calls, so each page carries on
' from the previous one, and HasMorePages depends on whether another id follows.
Imports D_TPV.Form1
Imports MySql.Data.MySqlClient
Partial Public Class etiquetas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The text is read as a number and added to every starting y position, so it must hold digits.
    ''' </summary>
    Friend WithEvents M_sup As System.Windows.Forms.Label
    ''' <summary>
    ''' The text is read as a number and added to all four column x positions.
    ''' </summary>
    Friend WithEvents m_izq As System.Windows.Forms.Label
    ''' <summary>
    ''' The text is read as a number and added to a cell's y position after its barcode part,
    ''' setting the gap before the next row.
    ''' </summary>
    Friend WithEvents seo_entr_eti As System.Windows.Forms.Label

    ''' <summary>
    ''' Article ids to print, read in order from index id_valor; printing stops at the first entry
    ''' that equals Nothing (an empty string also compares equal) or at the end of the array.
    ''' </summary>
    Public valor() As String
    ''' <summary>
    ''' Index of the next id in valor; it is not reset in this handler, so a second page resumes
    ''' where the first stopped.
    ''' </summary>
    Dim id_valor As Integer
    ''' <summary>
    ''' Digit string read one character at a time as run widths: odd positions are drawn black and
    ''' even positions white.
    ''' </summary>
    Public patron_barras As String ' para el codigo de barras
    ''' <summary>
    ''' Barcode object used for codes exactly 13 characters long, scaled to 1 before drawing.
    ''' </summary>
    Private ean13 As ean13

    ''' <summary>
    ''' It has no Handles clause, so it runs only when attached to a PrintDocument's PrintPage event
    ''' with AddHandler; each call draws at most 56 ids.
    ''' </summary>
    Private Sub prt_PrintPage56(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim yPos As Single = e.MarginBounds.Top
        Dim leftMargin As Single = e.MarginBounds.Left

        ' Of these fonts, printFont_1 writes the barcode digits, printFont_3 writes the
        ' description and printFont_4 writes the price.
        Dim printFont_1 As System.Drawing.Font = New System.Drawing.Font("Arial", 6, System.Drawing.FontStyle.Regular)
        Dim printFont_2 As System.Drawing.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
        Dim printFont_3 As System.Drawing.Font = New System.Drawing.Font("Arial", 6, System.Drawing.FontStyle.Bold)
        Dim printFont_4 As System.Drawing.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Bold)

        Dim pos_x As Integer
        Dim pos_x2 As Integer
        Dim pos_x3 As Integer
        Dim pos_x4 As Integer
        Dim pos_y As Integer
        Dim pos_y2 As Integer
        Dim pos_y3 As Integer
        Dim pos_y4 As Integer

        ' Columns sit 210 units apart. With m_izq at 5, they start at x 15, 225, 435 and 645, and
        ' all four start at y 10 plus M_sup.
        pos_x = 10 + Int(m_izq.Text)
        pos_y = 10 + Int(M_sup.Text)
        pos_x2 = 220 + Int(m_izq.Text)
        pos_y2 = 10 + Int(M_sup.Text)
        pos_x3 = 430 + Int(m_izq.Text)
        pos_y3 = 10 + Int(M_sup.Text)
        pos_x4 = 640 + Int(m_izq.Text)
        pos_y4 = 10 + Int(M_sup.Text)

        Dim j As Integer
        Dim columna As Integer = 1

        ' j counts ids rather than drawn labels, so an id with no matching row uses up a turn but
        ' leaves no gap in the grid.
        For j = 0 To 55 ' son cuatro columnas por 14 filas = 56 etiquetas por hoja

            Try
                ' Reading past the end of valor, or a valor that is Nothing, throws here and is
                ' caught, which ends the page the same way as a Nothing entry.
                If valor(id_valor) = Nothing Then
                    Exit For
                End If
            Catch ex As Exception
                Exit For
            End Try


            ' The connection is closed and reopened for every id, so each query starts from a
            ' closed connection.
            If Form1.dbCon Is Nothing = False Then Form1.dbCon.Close()
            Dim resultado As Boolean
            Try
                Form1.dbCon.Open()
            Catch myerror As MySqlException
                MsgBox(myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                resultado = False
                ' Cancelling the event stops the whole print job, not just this label.
                e.Cancel = True
                Exit For
            End Try

            Dim sSQL As String

            Dim comando As New MySqlCommand
            Dim cmd As New MySqlCommand
            Dim reader As IDataReader

            sSQL = "Articulos"

            comando.Connection = Form1.dbCon
            comando.CommandText = "SELECT * FROM " & sSQL & " where id = @id;"
            ' The id is passed as a parameter rather than joined into the SQL text.
            comando.Parameters.AddWithValue("@id", valor(id_valor))
            comando.CommandType = CommandType.Text

            Try
                reader = comando.ExecuteReader
            Catch myerror As MySqlException
                MsgBox(myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                Form1.dbCon.Close()
                e.Cancel = True
                Exit For
            End Try
            ' If the id matches several rows, each row fills the next cell in turn; if it matches
            ' none, nothing is drawn.
            Do While reader.Read

                Select Case columna

                    Case 1

                        columna += 1
                        ' Only the first 30 characters of the description are drawn at the top of
                        ' the cell.
                        e.Graphics.DrawString(Mid(reader.Item("descripcion"), 1, 30), printFont_3, Brushes.Black, pos_x, pos_y)
                        ' The price is drawn 10 right and 50 below the cell's top and does not
                        ' move pos_y, so it always sits at the same offset.
                        e.Graphics.DrawString(reader.Item("pc1") & " " & Form1.simbolo_moneda.Text, printFont_4, Brushes.Black, pos_x + 10, pos_y + 50)

                        pos_y = pos_y + 10

                        Try
                            ' Codes longer than 13 characters get no barcode, only the spacing; 13
                            ' characters go to ean13; shorter codes, including empty ones, draw
                            ' the bar pattern.
                            If Len(reader.Item("codigo_de_barras")) > 13 Then
                                pos_y = pos_y + Int(seo_entr_eti.Text)
                            ElseIf Len(reader.Item("codigo_de_barras")) <> 13 Then
                                Dim CB128 As New BarCode128

                                ' The arguments are fixed values; the bars below are drawn only
                                ' from patron_barras.
                                CB128.GenerarBarrasImpresora(reader.Item("codigo_de_barras"), _
                                                       BarCode128.eTipoDeCódigo128.Auto, _
                                                       -1, 2, 10, 250, False, "System", 4)

                                Dim ax As Single
                                ' Every bar line is 32 units tall, starting from the cell's
                                ' current y.
                                Dim alto_barra As Integer = 32

                                ' Each drawn line moves ax one unit right, so the pattern's width
                                ' equals the sum of its digits.
                                Dim ancho_barra As Object = 1

                                ' The top y is fixed before drawing so that every line in the
                                ' pattern starts at the same height.
                                Dim pos_y_2 As Integer = pos_y
                                ax = pos_x

                                Dim myPen As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.White, 1)  'valor 0
                                Dim myPen_ = New System.Drawing.Pen(System.Drawing.Color.Black, 1)         'valor 1
                                Dim px As Short

                                ' Bars are drawn from patron_barras, not from CB128. Each line is 32
                                ' units tall and each step moves one unit right. A non-digit
                                ' character gives Val 0 and draws nothing.
                                For px = 1 To Len(patron_barras)

                                    Dim py As Short

                                    ' For example, "211" draws black lines at ax and ax+1, a white
                                    ' line at ax+2 and a black line at ax+3, four units wide in
                                    ' all.
                                    For py = 1 To Val(Mid(patron_barras, px, 1))
                                        If (px Mod 2 = 0) Then
                                            e.Graphics.DrawLine(myPen, ax, pos_y_2, ax, pos_y_2 + alto_barra)
                                        Else
                                            e.Graphics.DrawLine(myPen_, ax, pos_y_2, ax, pos_y_2 + alto_barra)
                                        End If

                                        ax = ax + ancho_barra
                                    Next

                                Next
                                myPen.Dispose()
                                myPen_.Dispose()

                                ' The gap is added before the code text is drawn, so the text
                                ' lands at the old y plus seo_entr_eti minus 10. With pos_y at 20
                                ' and a gap of 60, the bars cover y 20 to 52 and the text sits at
                                ' y 70.
                                pos_y = pos_y + Int(seo_entr_eti.Text)
                                e.Graphics.DrawString(reader.Item("codigo_de_barras"), printFont_1, Brushes.Black, pos_x, pos_y - 10)
                            Else
                                ' The 13-character code is passed on, and ean13 is then drawn with
                                ' its top-left corner at the cell's current position.
                                CreateEan13(reader.Item("codigo_de_barras"))
                                ean13.Scale = 1
                                ean13.DrawEan13Barcode_estrecho(e.Graphics, New System.Drawing.Point(pos_x, pos_y))
                                pos_y = pos_y + Int(seo_entr_eti.Text)
                            End If
                        Catch
                        End Try
                        ' The empty Catch above means that an exception in the barcode part skips
                        ' the rest of that part, but this step still runs. A cell therefore moves
                        ' down 10 + seo_entr_eti + 30 in total; with a gap of 60, the next row
                        ' starts 100 lower.
                        pos_y = pos_y + 30

                    ' Columns 2 to 4 repeat column 1 exactly, using their own x and y variables.
                    Case 2

                        columna += 1
                        e.Graphics.DrawString(Mid(reader.Item("descripcion"), 1, 30), printFont_3, Brushes.Black, pos_x2, pos_y2)
                        e.Graphics.DrawString(reader.Item("pc1") & " " & Form1.simbolo_moneda.Text, printFont_4, Brushes.Black, pos_x2 + 10, pos_y2 + 50)

                        pos_y2 = pos_y2 + 10

                        Try
                            If Len(reader.Item("codigo_de_barras")) > 13 Then
                                pos_y2 = pos_y2 + Int(seo_entr_eti.Text)
                            ElseIf Len(reader.Item("codigo_de_barras")) <> 13 Then
                                Dim CB128 As New BarCode128

                                CB128.GenerarBarrasImpresora(reader.Item("codigo_de_barras"), _
                                                            BarCode128.eTipoDeCódigo128.Auto, _
                                                            -1, 2, 10, 250, False, "System", 4)

                                Dim ax As Single
                                Dim alto_barra As Integer = 32

                                Dim ancho_barra As Object = 1

                                Dim pos_y_2 As Integer = pos_y2
                                ax = pos_x2

                                Dim myPen As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.White, 1)  'valor 0
                                Dim myPen_ = New System.Drawing.Pen(System.Drawing.Color.Black, 1)         'valor 1
                                Dim px As Short

                                For px = 1 To Len(patron_barras)
                                    Dim py As Short
                                    For py = 1 To Val(Mid(patron_barras, px, 1))
                                        If (px Mod 2 = 0) Then
                                            e.Graphics.DrawLine(myPen, ax, pos_y_2, ax, pos_y_2 + alto_barra)
                                        Else
                                            e.Graphics.DrawLine(myPen_, ax, pos_y_2, ax, pos_y_2 + alto_barra)
                                        End If

                                        ax = ax + ancho_barra
                                    Next
                                Next
                                myPen.Dispose()
                                myPen_.Dispose()

                                pos_y2 = pos_y2 + Int(seo_entr_eti.Text)
                                e.Graphics.DrawString(reader.Item("codigo_de_barras"), printFont_1, Brushes.Black, pos_x2, pos_y2 - 10)
                            Else
                                CreateEan13(reader.Item("codigo_de_barras"))
                                ean13.Scale = 1
                                ean13.DrawEan13Barcode_estrecho(e.Graphics, New System.Drawing.Point(pos_x2, pos_y2))
                                pos_y2 = pos_y2 + Int(seo_entr_eti.Text)
                            End If
                        Catch
                        End Try
                        pos_y2 = pos_y2 + 30

                    Case 3

                        columna += 1
                        e.Graphics.DrawString(Mid(reader.Item("descripcion"), 1, 30), printFont_3, Brushes.Black, pos_x3, pos_y3)
                        e.Graphics.DrawString(reader.Item("pc1") & " " & Form1.simbolo_moneda.Text, printFont_4, Brushes.Black, pos_x3 + 10, pos_y3 + 50)

                        pos_y3 = pos_y3 + 10

                        Try
                            If Len(reader.Item("codigo_de_barras")) > 13 Then
                                pos_y3 = pos_y3 + Int(seo_entr_eti.Text)
                            ElseIf Len(reader.Item("codigo_de_barras")) <> 13 Then
                                Dim CB128 As New BarCode128

                                CB128.GenerarBarrasImpresora(reader.Item("codigo_de_barras"), _
                                                           BarCode128.eTipoDeCódigo128.Auto, _
                                                           -1, 2, 10, 250, False, "System", 4)

                                Dim ax As Single
                                Dim alto_barra As Integer = 32

                                Dim ancho_barra As Object = 1

                                Dim pos_y_2 As Integer = pos_y3
                                ax = pos_x3

                                Dim myPen As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.White, 1)  'valor 0
                                Dim myPen_ = New System.Drawing.Pen(System.Drawing.Color.Black, 1)         'valor 1
                                Dim px As Short

                                For px = 1 To Len(patron_barras)

                                    Dim py As Short
                                    For py = 1 To Val(Mid(patron_barras, px, 1))
                                        If (px Mod 2 = 0) Then
                                            e.Graphics.DrawLine(myPen, ax, pos_y_2, ax, pos_y_2 + alto_barra)
                                        Else
                                            e.Graphics.DrawLine(myPen_, ax, pos_y_2, ax, pos_y_2 + alto_barra)
                                        End If
                                        ax = ax + ancho_barra
                                    Next
                                Next
                                myPen.Dispose()
                                myPen_.Dispose()

                                pos_y3 = pos_y3 + Int(seo_entr_eti.Text)
                                e.Graphics.DrawString(reader.Item("codigo_de_barras"), printFont_1, Brushes.Black, pos_x3, pos_y3 - 10)
                            Else
                                CreateEan13(reader.Item("codigo_de_barras"))
                                ean13.Scale = 1
                                ean13.DrawEan13Barcode_estrecho(e.Graphics, New System.Drawing.Point(pos_x3, pos_y3))
                                pos_y3 = pos_y3 + Int(seo_entr_eti.Text)
                            End If
                        Catch
                        End Try
                        pos_y3 = pos_y3 + 30

                    Case 4

                        ' Column 4 resets columna, so the next row goes back to column 1.
                        columna = 1
                        e.Graphics.DrawString(Mid(reader.Item("descripcion"), 1, 30), printFont_3, Brushes.Black, pos_x4, pos_y4)
                        e.Graphics.DrawString(reader.Item("pc1") & " " & Form1.simbolo_moneda.Text, printFont_4, Brushes.Black, pos_x4 + 10, pos_y4 + 50)

                        pos_y4 = pos_y4 + 10

                        Try
                            If Len(reader.Item("codigo_de_barras")) > 13 Then
                                pos_y4 = pos_y4 + Int(seo_entr_eti.Text)
                            ElseIf Len(reader.Item("codigo_de_barras")) <> 13 Then
                                Dim CB128 As New BarCode128

                                CB128.GenerarBarrasImpresora(reader.Item("codigo_de_barras"), _
                                                            BarCode128.eTipoDeCódigo128.Auto, _
                                                            -1, 2, 10, 250, False, "System", 4)

                                Dim ax As Single
                                Dim alto_barra As Integer = 32

                                Dim ancho_barra As Object = 1

                                Dim pos_y_2 As Integer = pos_y4
                                ax = pos_x4

                                Dim myPen As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.White, 1)
                                Dim myPen_ = New System.Drawing.Pen(System.Drawing.Color.Black, 1)
                                Dim px As Short

                                For px = 1 To Len(patron_barras)

                                    Dim py As Short
                                    For py = 1 To Val(Mid(patron_barras, px, 1))
                                        If (px Mod 2 = 0) Then
                                            e.Graphics.DrawLine(myPen, ax, pos_y_2, ax, pos_y_2 + alto_barra)
                                        Else
                                            e.Graphics.DrawLine(myPen_, ax, pos_y_2, ax, pos_y_2 + alto_barra)
                                        End If
                                        ax = ax + ancho_barra
                                    Next

                                Next
                                myPen.Dispose()
                                myPen_.Dispose()

                                pos_y4 = pos_y4 + Int(seo_entr_eti.Text)
                                e.Graphics.DrawString(reader.Item("codigo_de_barras"), printFont_1, Brushes.Black, pos_x4, pos_y4 - 10)
                            Else
                                CreateEan13(reader.Item("codigo_de_barras"))
                                ean13.Scale = 1
                                ean13.DrawEan13Barcode_estrecho(e.Graphics, New System.Drawing.Point(pos_x4, pos_y4))
                                pos_y4 = pos_y4 + Int(seo_entr_eti.Text)
                            End If
                        Catch
                        End Try
                        pos_y4 = pos_y4 + 30

                End Select
            Loop
            ' The reader and connection are closed before the next id, because the next pass opens
            ' the connection again.
            reader.Close()
            Form1.dbCon.Close()

            ' The index advances once per id, even when no row was found.
            id_valor += 1
        Next

        ' The next unprinted id decides whether another page follows; an index past the end throws
        ' and is caught, which also ends the job.
        Try
            If valor(id_valor) = Nothing Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If
        Catch
            e.HasMorePages = False
        End Try

        ' The fonts are created on each call and disposed at its end, so no font outlives the
        ' page.
        printFont_1.Dispose()
        printFont_2.Dispose()
        printFont_3.Dispose()
        printFont_4.Dispose()

    End Sub

End Class
