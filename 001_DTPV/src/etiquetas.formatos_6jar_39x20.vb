' Prints article labels from the Articulos table in two layouts, each a PrintPage handler that
' starts at the entry of valor at id_valor and moves id_valor forward. For each entry the handler
' reopens Form1.dbCon and reads the row with that id. It draws the description, a barcode chosen
' by the code's length (Code 128 bars below 13 characters, EAN-13 at exactly 13, none above 13)
' and a price padded to two decimals with Form1's currency symbol. The 6jar layout fills up to six
' labels per page and the 39x20 layout one. Both set HasMorePages from whether valor still holds
' an entry at id_valor, so id_valor carries the position from one page call to the next.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Font
Imports System.Windows.Forms
Imports System.Drawing.Text
Imports System.Drawing.Color

Partial Public Class etiquetas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-entry price overrides, indexed by id_valor in step with valor. An empty or Nothing slot,
    ''' a missing array, an index past its end or a non-numeric text all fall back to the row's pc1
    ''' column.
    ''' </summary>
    Public valor_P_o() As String

    ''' <summary>
    ''' Draws up to six labels down one page, one per entry of valor, starting at id_valor.
    ''' </summary>
    Private Sub prt_PrintPage6jar(ByVal sender As Object, ByVal e As _
                                   System.Drawing.Printing.PrintPageEventArgs)
        ' Print the content.
        Dim yPos As Single = e.MarginBounds.Top
        Dim xPos As Single = e.MarginBounds.Left

        Dim font6 = New System.Drawing.Font("Arial", 6, FontStyle.Regular)         ' vale 9.75 para 1 mm
        Dim font9 = New System.Drawing.Font("Arial", 9, FontStyle.Bold)         ' vale 14us para 1 mm
        Dim font12 = New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        Dim font40 = New System.Drawing.Font("Arial", 32, FontStyle.Bold)
        Dim ventasFont = New System.Drawing.Font("ean-13", 24, FontStyle.Regular)

        ' The 250 shift moves the barcode column right of the page edge. The description is drawn
        ' a further 120 to the right, and the price sits at a fixed x that the m_izq offset does
        ' not move.
        Dim pri_izquierda As Integer = 250 + Int(m_izq.Text)
        Dim pri_superior As Integer = Int(M_sup.Text)
        Dim cont As Integer = 0
        ' cont counts entries consumed, not labels drawn. An id with no matching row still uses
        ' one of the six slots.
        While cont <= 5

            Try
                ' Any exception while reading the entry, such as an index past the end of valor,
                ' ends the page the same way an empty entry does.
                If valor(id_valor) = Nothing Then
                    Exit While
                End If
            Catch
                Exit While
            End Try
            ' Closing first lets Open succeed even if an earlier page left the connection open,
            ' since ADO.NET's Open throws on an already open connection.
            If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
            Dim result As Boolean

            Try
                Form1.dbCon.Open()
            Catch myerror As MySql.Data.MySqlClient.MySqlException

                MsgBox(myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                result = False
                ' Exit Sub leaves HasMorePages at its default of false, so a failed connection
                ' ends the print job after this page.
                Exit Sub
            End Try
            Dim tablita As String = "Articulos"
            Dim myAdapter As New MySql.Data.MySqlClient.MySqlCommand
            Dim myCommand As New MySql.Data.MySqlClient.MySqlCommand
            myAdapter.Connection = Form1.dbCon
            myAdapter.CommandText = "SELECT * FROM " & tablita & " where id = @id;"
            ' The id is sent as a parameter, so its value is never pasted into the SQL text.
            myAdapter.Parameters.AddWithValue("@id", valor(id_valor))
            myAdapter.CommandType = CommandType.Text
            Dim datareader As System.Data.IDataReader
            'Executo el comndo, que es un datareader
            Try
                datareader = myAdapter.ExecuteReader
            Catch myerror As MySql.Data.MySqlClient.MySqlException
                MsgBox(myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                Form1.dbCon.Close()
                Exit Sub
            End Try

            While datareader.Read()

                e.Graphics.DrawString(Mid(datareader!descripcion, 1, 30), font12, Brushes.Black, pri_izquierda + 120, pri_superior + 20)


                ' A code longer than 13 characters gets no barcode, but the label is pushed down
                ' one extra label pitch, so the price for that row is drawn lower.
                If Len(datareader!codigo_de_barras) > 13 Then

                    pri_superior = pri_superior + Int(seo_entr_eti.Text)

                Else

                    If Len(datareader!codigo_de_barras) <> 13 Then

                        Dim barCod As New BarCode128
                        Dim codigo_128A As BarCode128.eTipoDeCódigo128
                        ' codigo_128A is never assigned, so the call receives the enum's default
                        ' value. The call comes before the loop below that reads patron_barras.
                        barCod.GenerarBarrasImpresora(datareader!codigo_de_barras, codigo_128A, -1, 2, 10, 250, False, "System", 4)
                        Dim alturaBarrasCod As Integer = 32
                        ' Each width unit steps 1.2 pixels while the pen is 2 wide, so
                        ' neighbouring lines overlap. For example, 80 units give a symbol 96
                        ' pixels wide.
                        Dim distanciaBarras As Object = 1.2
                        Dim posY As Integer = pri_superior + 5
                        Dim posX As Single = pri_izquierda

                        Dim lapizB As New Pen(White, 2) 'lapiz blanco
                        Dim lapizN As New Pen(Black, 2) 'lapiz negro

                        ' patron_barras is read as a run of digit widths. Odd positions draw black, even
                        ' positions white, and each unit moves distanciaBarras pixels to the
                        ' right. A non-digit counts as width 0. For example, "211" draws two black
                        ' units, one white and one black.
                        For j As Int16 = 1 To Len(patron_barras)

                            For k As Int16 = 1 To Val(Mid(patron_barras, j, 1))

                                If j Mod 2 = 0 Then
                                    e.Graphics.DrawLine(lapizB, posX, posY, posX, posY + alturaBarrasCod) 'Pintamos la linea blanca
                                Else
                                    e.Graphics.DrawLine(lapizN, posX, posY, posX, posY + alturaBarrasCod) 'Pintamos la linea negra
                                End If

                                posX += distanciaBarras

                            Next k

                        Next j
                        lapizB.Dispose()
                        lapizN.Dispose()
                        ' The human-readable code goes at +40, just under the bars, which run from
                        ' +5 to +37.
                        e.Graphics.DrawString(datareader!codigo_de_barras, font6, Brushes.Black, pri_izquierda, pri_superior + 40)

                    Else

                        CreateEan13(datareader!codigo_de_barras)
                        Me.ean13.Scale = Convert.ToSingle((1))

                        Me.ean13.DrawEan13Barcode_estrecho_espaciado(e.Graphics, New Point(pri_izquierda - 10, pri_superior))

                    End If

                End If
                Dim precio_venta_peso As String

                Try
                    ' Comparing a String to Nothing in VB treats Nothing as an empty string, so an
                    ' empty override also falls back to pc1.
                    If valor_P_o(id_valor) <> Nothing Then
                        precio_venta_peso = Math.Round(CDbl(valor_P_o(id_valor)), 2)
                    Else
                        precio_venta_peso = Math.Round(CDbl(datareader!pc1), 2)
                    End If

                Catch

                    precio_venta_peso = Math.Round(CDbl(datareader!pc1), 2)

                End Try

                '============================
                Dim v As Integer = 0
                Dim x As String = ""
                Dim longitud As Integer = 0
                Dim decimal_final As Integer = 0
                Dim paso As Boolean = False
                Dim s_decimal As String = ""

                ' Counts the characters from the first comma to the end, comma included. "12,5"
                ' gives 2 and becomes "12,50". "12,55" gives 3 and stays as it is. "12" gives 0
                ' and becomes "12,00".
                longitud = Len(precio_venta_peso)
                For v = 1 To longitud
                    x = Mid(precio_venta_peso, v, 1)
                    If x = "," Or paso = True Then

                        If x <> "" And x <> " " Then
                            decimal_final = decimal_final + 1
                            paso = True
                            s_decimal = s_decimal & x
                        Else
                        End If
                    Else
                    End If
                Next

                '============================

                If decimal_final = 2 Then precio_venta_peso = precio_venta_peso & "0"
                If decimal_final = 1 Then precio_venta_peso = precio_venta_peso & "00"
                If decimal_final = 0 Then precio_venta_peso = precio_venta_peso & ",00"

                Dim pri_izquierda_precio As Integer

                ' The fixed x moves left as the price gets longer. "1,50" has length 4, so case 0
                ' gives 695. "1234,50" has length 7, so case 3 gives 665. A length outside 4 to 8
                ' matches no case and leaves the x at 0.
                Select Case Len(precio_venta_peso) - 4
                    Case 0
                        pri_izquierda_precio = 695
                    Case 1
                        pri_izquierda_precio = 690
                    Case 2
                        pri_izquierda_precio = 685
                    Case 3
                        pri_izquierda_precio = 665
                    Case 4
                        pri_izquierda_precio = 655
                End Select
                e.Graphics.DrawString(precio_venta_peso & " " & Form1.simbolo_moneda.Text, font40, Brushes.Black, pri_izquierda_precio, pri_superior)
                ' Pitch between labels is the text of seo_entr_eti plus 15. pri_superior is local,
                ' so the layout restarts at M_sup on every page.
                pri_superior = pri_superior + Int(seo_entr_eti.Text)
                ' válido para códigos inferiores a 13 números(4 bues)        
                pri_superior = pri_superior + 15
                '================================
            End While


            ' The reader is closed before its connection. id_valor advances even when the id
            ' matched no row, so a missing article is skipped rather than retried.
            datareader.Close()
            Form1.dbCon.Close()
            id_valor = id_valor + 1

            cont += 1

        End While
        ' After the loop, id_valor points at the first entry not yet printed. Another page is
        ' requested only if that entry exists, and an out-of-range index counts as none.
        Try

            If valor(id_valor) = Nothing Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If

        Catch
            e.HasMorePages = False
            Exit Try
        End Try

        ' Fonts are disposed here only on the normal path. The Exit Sub branches above leave
        ' before this point.
        font6.Dispose()
        font9.Dispose()
        font12.Dispose()
        font40.Dispose()
        ventasFont.Dispose()

    End Sub

    ''' <summary>
    ''' Draws a single small label per page from the entry at id_valor: description on top, barcode
    ''' below it, price underneath.
    ''' </summary>
    Private Sub prt_PrintPage39x20(ByVal sender As Object, ByVal e As _
                               System.Drawing.Printing.PrintPageEventArgs)

        ' Print the content.
        Dim yPos As Single = e.MarginBounds.Top
        Dim xPos As Single = e.MarginBounds.Left

        Dim font6 = New System.Drawing.Font("Arial", 6, FontStyle.Regular)         ' vale 9.75 para 1 mm
        Dim font9 = New System.Drawing.Font("Arial", 9, FontStyle.Bold)         ' vale 14us para 1 mm
        Dim font6b = New System.Drawing.Font("Arial", 6, FontStyle.Bold)
        Dim font9b = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Dim ventasFont = New System.Drawing.Font("ean-13", 24, FontStyle.Regular)


        Dim pri_izquierda As Integer = Int(m_izq.Text)
        Dim pri_superior As Integer = Int(M_sup.Text)

        Try

            If valor(id_valor) = Nothing Then
                ' With no entry left, the jump skips the query and the id_valor increment and goes
                ' straight to setting HasMorePages, which then comes out false.
                GoTo otro_sitio
            End If

        Catch

            GoTo otro_sitio

        End Try

        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
        Dim result As Boolean

        Try
            Form1.dbCon.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException

            MsgBox(myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            result = False
            Exit Sub
        End Try
        Dim tablita As String = "Articulos"
        Dim myAdapter As New MySql.Data.MySqlClient.MySqlCommand
        Dim myCommand As New MySql.Data.MySqlClient.MySqlCommand
        myAdapter.Connection = Form1.dbCon
        myAdapter.CommandText = "SELECT * FROM " & tablita & " where id = @id;"
        myAdapter.Parameters.AddWithValue("@id", valor(id_valor))
        myAdapter.CommandType = CommandType.Text
        Dim datareader As System.Data.IDataReader
        'Executo el comndo, que es un datareader
        Try
            datareader = myAdapter.ExecuteReader
        Catch myerror As MySql.Data.MySqlClient.MySqlException

            MsgBox(myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            Form1.dbCon.Close()
            Exit Sub

        End Try
        While datareader.Read()
            ' The description starts at the margin corner. The barcode is placed 15 lower and the
            ' price 70 lower, all within one label.
            e.Graphics.DrawString(Mid(datareader!descripcion, 1, 30), font6b, Brushes.Black, pri_izquierda, pri_superior)

            If Len(datareader!codigo_de_barras) > 13 Then

                pri_superior = pri_superior + Int(seo_entr_eti.Text)

            Else

                If Len(datareader!codigo_de_barras) <> 13 Then

                    Dim barCod As New BarCode128
                    Dim codigo_128A As BarCode128.eTipoDeCódigo128
                    barCod.GenerarBarrasImpresora(datareader!codigo_de_barras, codigo_128A, -1, 2, 10, 250, False, "System", 4)
                    Dim alturaBarrasCod As Integer = 32
                    ' Same decoding of patron_barras as in the 6jar layout, but with a 1 pixel
                    ' step and 1 pixel pens. The result is narrower bars that do not overlap.
                    Dim distanciaBarras As Object = 1
                    Dim posY As Integer = pri_superior + 15
                    Dim posX As Single = pri_izquierda

                    Dim lapizB As New Pen(White, 1) 'lapiz blanco
                    Dim lapizN As New Pen(Black, 1) 'lapiz negro

                    For j As Int16 = 1 To Len(patron_barras)

                        For k As Int16 = 1 To Val(Mid(patron_barras, j, 1))

                            If j Mod 2 = 0 Then
                                e.Graphics.DrawLine(lapizB, posX, posY, posX, posY + alturaBarrasCod) 'Pintamos la linea blanca
                            Else
                                e.Graphics.DrawLine(lapizN, posX, posY, posX, posY + alturaBarrasCod) 'Pintamos la linea negra
                            End If

                            posX += distanciaBarras

                        Next k

                    Next j
                    lapizB.Dispose()
                    lapizN.Dispose()
                    ' The barcode text is placed at +45, under bars that run from +15 to +47.
                    e.Graphics.DrawString(datareader!codigo_de_barras, font6, Brushes.Black, pri_izquierda, pri_superior + 45)

                Else

                    CreateEan13(datareader!codigo_de_barras)
                    Me.ean13.Scale = Convert.ToSingle((1))

                    ' Exactly 13 characters takes the EAN-13 path, here with the narrow variant
                    ' drawn 15 below the description.
                    Me.ean13.DrawEan13Barcode_estrecho(e.Graphics, New Point(pri_izquierda, pri_superior + 15))

                End If

            End If

            '============================
            Dim precio_venta_peso As String

            Try
                ' Same fallback as the 6jar layout: an empty, missing or non-numeric override uses
                ' pc1.
                If valor_P_o(id_valor) <> Nothing Then
                    precio_venta_peso = Math.Round(CDbl(valor_P_o(id_valor)), 2)
                Else
                    precio_venta_peso = Math.Round(CDbl(datareader!pc1), 2)
                End If

            Catch

                precio_venta_peso = Math.Round(CDbl(datareader!pc1), 2)

            End Try

            '============================

            Dim v As Integer = 0
            Dim x As String = ""
            Dim longitud As Integer = 0
            Dim decimal_final As Integer = 0
            Dim paso As Boolean = False
            Dim s_decimal As String = ""

            ' Same padding as the 6jar layout: count from the comma, then append "0", "00" or
            ' ",00" so two decimals always show.
            longitud = Len(precio_venta_peso)
            For v = 1 To longitud
                x = Mid(precio_venta_peso, v, 1)

                If x = "," Or paso = True Then

                    If x <> "" And x <> " " Then
                        decimal_final = decimal_final + 1
                        paso = True
                        s_decimal = s_decimal & x
                    Else
                    End If
                Else
                End If
            Next

            '============================

            If decimal_final = 2 Then precio_venta_peso = precio_venta_peso & "0"
            If decimal_final = 1 Then precio_venta_peso = precio_venta_peso & "00"
            If decimal_final = 0 Then precio_venta_peso = precio_venta_peso & ",00"

            Dim pri_izquierda_precio As Integer

            ' Smaller label, so the x offsets are smaller: "1,50" goes to 73 and "99,50" to 71. A
            ' length outside 4 to 8 leaves the x at 0.
            Select Case Len(precio_venta_peso) - 4
                Case 0
                    pri_izquierda_precio = 73
                Case 1
                    pri_izquierda_precio = 71
                Case 2
                    pri_izquierda_precio = 69
                Case 3
                    pri_izquierda_precio = 67
                Case 4
                    pri_izquierda_precio = 65
            End Select
            e.Graphics.DrawString(precio_venta_peso & " " & Form1.simbolo_moneda.Text, font9b, Brushes.Black, pri_izquierda_precio, pri_superior + 70)
            ' The position only matters if the reader returns more than one row, since each page
            ' prints a single entry.
            pri_superior = pri_superior + Int(seo_entr_eti.Text)


            ' válido para códigos inferiores a 13 números(4 bues)        
            pri_superior = pri_superior + 15


        End While

        datareader.Close()
        Form1.dbCon.Close()

        ' Exactly one entry is consumed per page, whether or not its id matched a row.
        id_valor = id_valor + 1


otro_sitio:


        Try

            ' id_valor now names the next entry. A value there requests another page, and an empty
            ' slot or an exception stops printing.
            If valor(id_valor) = Nothing Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If

        Catch
            e.HasMorePages = False
            Exit Try
        End Try

        font6.Dispose()
        font9.Dispose()
        font6b.Dispose()
        font9b.Dispose()
        ventasFont.Dispose()

    End Sub

End Class
