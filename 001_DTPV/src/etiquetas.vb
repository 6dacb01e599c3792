' Draws pages of article labels for a Windows Forms print job, five labels across and up to 65
' entries per page. The PrintPage handler walks the form-level list valor from the shared index
' id_valor and loads each article row from the Articulos table over Form1.dbCon. For each row it
' draws the description, the pc1 value with Form1.simbolo_moneda, and a barcode chosen by the
' code's length: EAN-13 through CreateEan13 and the ean13 member, Code128 through BarCode128 and
' the patron_barras string, or none. This handler only advances id_valor and never resets it, so
' each later PrintPage call resumes at the next entry, and the starting index has to be set before
' the job begins.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing


Partial Public Class etiquetas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per printed page. It prints up to 65 entries of valor, starting at id_valor, then
    ''' sets e.HasMorePages to ask for another page while valor still has an entry at id_valor.
    ''' Setting e.Cancel on a database error cancels the whole job.
    ''' </summary>
    Private Sub prt_PrintPage65(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs)

        Dim y As Single = e.MarginBounds.Top
        Dim x As Single = e.MarginBounds.Left
        Dim i, x_linea, y_linea As Integer
        Dim Fuente6 As Font = New Font("Arial", 6, FontStyle.Regular)
        Dim Fuente9 As Font = New Font("Arial", 9, FontStyle.Bold)
        Dim Fuente6_bold As Font = New Font("Arial", 6, FontStyle.Bold)
        Dim Fuente18 As Font = New Font("Arial", 18, FontStyle.Bold)
        Dim linea As Integer
        Dim resultado As Boolean
        ' Column left edges are 155 units apart and shifted by the m_izq text, which must be
        ' numeric because Int converts it outside any Try. With "15" the five columns start at 55,
        ' 210, 365, 520 and 675.
        Dim x_fila_1 As Integer = 40 + Int(m_izq.Text)
        ' Each column keeps its own running y, starting 30 below the M_sup offset. Columns
        ' therefore grow independently, and a column only moves down when a label is drawn in it.
        Dim y_fila_1 As Integer = 30 + Int(M_sup.Text)
        Dim x_fila_2 As Integer = 195 + Int(m_izq.Text)
        Dim y_fila_2 As Integer = 30 + Int(M_sup.Text)
        Dim x_fila_3 As Integer = 350 + Int(m_izq.Text)
        Dim y_fila_3 As Integer = 30 + Int(M_sup.Text)
        Dim x_fila_4 As Integer = 505 + Int(m_izq.Text)
        Dim y_fila_4 As Integer = 30 + Int(M_sup.Text)
        Dim x_fila_5 As Integer = 660 + Int(m_izq.Text)
        Dim y_fila_5 As Integer = 30 + Int(M_sup.Text)
        ' linea is the column that receives the next row read. It runs 1 to 5 and wraps, so labels
        ' fill the page left to right, row by row, and 65 single-row entries make 13 full rows.
        linea = 1
        ' The loop counts entries of valor, not labels. An id with no matching row draws nothing
        ' and does not advance linea, while an id with several rows draws several labels.
        For i = 0 To 64 Step 1

            Try
                ' Ends the page when the current entry equals Nothing (the default of its type) or
                ' reading it throws, for example when id_valor runs past the end of valor.
                If valor(id_valor) = Nothing Then
                    Exit For
                End If
            Catch ex As Exception
                Exit For
            End Try

            ' The connection is closed and reopened for each entry, so every query runs on a
            ' freshly opened connection; it is closed again once the reader is done.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If

            Try
                ' If opening fails, the message is shown and passed to Form1.gestion_de_error, and
                ' e.Cancel stops the print job before anything else is drawn for this entry.
                Form1.dbCon.Open()
            Catch myerror As MySql.Data.MySqlClient.MySqlException

                MsgBox(myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                resultado = False
                e.Cancel = True
                Exit For
            End Try

            Dim tabla As String = "Articulos"
            Dim micon As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
            Dim Mitabla As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
            micon.Connection = Form1.dbCon

            ' Only the id is sent as a parameter; the table name is the fixed string above, giving
            ' SELECT * FROM Articulos where id = @id;.
            micon.CommandText = "SELECT * FROM " & tabla & " where id" & " = " & "@id" & ";"
            micon.Parameters.AddWithValue("@id", valor(id_valor))
            micon.CommandType = CommandType.Text
            ' da stays Nothing if ExecuteReader throws; the Exit For in that Catch keeps the loop
            ' from reading it.
            Dim da As IDataReader = Nothing
            Try
                ' If the query fails, the connection is closed here and the job cancelled, because
                ' Exit For skips the normal close after the reader.
                da = micon.ExecuteReader()
            Catch myerror As MySql.Data.MySqlClient.MySqlException
                MsgBox(myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                Form1.dbCon.Close()
                e.Cancel = True
                Exit For
            End Try

            While da.Read()
                ' The five cases are identical apart from the column coordinates they use and
                ' move. Cases 1 to 4 increment linea, and case 5 resets it to 1.
                Select Case linea
                    Case 1
                        linea = linea + 1

                        ' Descriptions longer than 30 characters are cut to their first 30 so they
                        ' stay within a column about 155 units wide.
                        e.Graphics.DrawString(Mid(CStr(da.Item("descripcion")), 1, 30), Fuente6_bold, Brushes.Black, x_fila_1, y_fila_1)
                        ' The pc1 value and currency symbol are drawn 55 below the label top and
                        ' 10 to the right, in 18-point bold, under the barcode area.
                        e.Graphics.DrawString(da.Item("pc1") & " " & Form1.simbolo_moneda.Text, Fuente18, Brushes.Black, x_fila_1 + 10, y_fila_1 + 55)
                        ' The barcode area starts 10 below the description line. The label then
                        ' grows by seo_entr_eti and a further 31, so with seo_entr_eti at 60 each
                        ' label in this column takes 101 units.
                        y_fila_1 = y_fila_1 + 10
                        ' SABER SI EL CODIGO ES EAN13 O CODE128
                        Try

                            ' Codes longer than 13 characters get no barcode, only the same
                            ' seo_entr_eti of vertical space, so rows stay aligned. Exactly 13
                            ' characters go to EAN-13, and anything shorter, including an empty
                            ' code, goes to Code128.
                            If Len((da.Item("codigo_de_barras"))) > 13 Then
                                y_fila_1 = y_fila_1 + Int(seo_entr_eti.Text)

                            Else

                                If Len((da.Item("codigo_de_barras"))) <> 13 Then
                                    ' new 06/02/2015
                                    Dim codigo128 As BarCode128 = New BarCode128
                                    ' Any value this call returns is not used; the drawing below
                                    ' reads the form's patron_barras string.
                                    codigo128.GenerarBarrasImpresora(da.Item("codigo_de_barras"), 0, -1, 2, 10, 250, False, "System", 4)
                                    ' The bars are drawn from the digit string in patron_barras. Each
                                    ' digit is a run of that many 1-unit lines, 32 high, black at
                                    ' odd positions and white at even ones. For example, "213"
                                    ' gives 2 black, 1 white and 3 black lines, 6 units wide in
                                    ' all.
                                    Dim altura1 As Integer = 32
                                    ' suma2 is the step in x after each 1-unit line, so the
                                    ' barcode is as many units wide as the sum of the digits in
                                    ' patron_barras.
                                    Dim suma2 As Object = 1
                                    ' Bars start at the column's current y, which already includes
                                    ' the 10-unit offset below the description, and run 32 units
                                    ' down.
                                    Dim y_linea2 As Integer = y_fila_1
                                    Dim x_linea2 As Single = x_fila_1
                                    Dim blanco1 As New System.Drawing.Pen(System.Drawing.Color.White, 1)
                                    Dim negro1 As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
                                    Dim j1 As Short
                                    Dim k1 As Short
                                    ' recorre cada digito de la cadena
                                    For j1 = 1 To Len(patron_barras) Step 1
                                        ' separa cada digito y lo pasa a valor numerico para dibujar las varrasnegras
                                        For k1 = 1 To Val(Mid(patron_barras, j1, 1)) Step 1
                                            'si el numero de grafico esvpar , le hago una rallla en blanco
                                            If j1 Mod 2 = 0 Then
                                                e.Graphics.DrawLine(blanco1, x_linea2, y_linea2, x_linea2, y_linea2 + altura1)
                                            Else
                                                'en caso de impar hago una raya negra
                                                e.Graphics.DrawLine(negro1, x_linea2, y_linea2, x_linea2, y_linea2 + altura1)
                                            End If
                                            x_linea2 = x_linea2 + suma2
                                        Next
                                    Next
                                    ' The readable code is drawn at label top plus seo_entr_eti,
                                    ' while the bars span from 10 to 42 below the top. A value of
                                    ' 42 or more keeps the text clear of the bars; 30 would put
                                    ' the text 12 units up into them.
                                    y_fila_1 = y_fila_1 + Int(seo_entr_eti.Text)
                                    e.Graphics.DrawString(da.Item("codigo_de_barras"), Fuente6, Brushes.Black, x_fila_1, y_fila_1 - 10)
                                    ' The pens are created for each Code128 label and released
                                    ' here. If drawing throws first, the empty Catch below skips
                                    ' these calls.
                                    blanco1.Dispose()
                                    negro1.Dispose()
                                Else
                                    'si la longitud es igual a 13 tengo que pasar ha dibujar el ean13
                                    '24/09/2014
                                    CreateEan13(da.Item("codigo_de_barras"))
                                    ' CreateEan13 is called first with the code, then the ean13
                                    ' member draws at scale 1 from the column's current x and y,
                                    ' just below the description.
                                    Me.ean13.Scale = 1
                                    Me.ean13.DrawEan13Barcode_estrecho(e.Graphics, New Point(x_fila_1, y_fila_1))
                                    y_fila_1 = y_fila_1 + Int(seo_entr_eti.Text)
                                End If
                            End If
                        Catch
                        End Try

                        ' Runs after the Try, so the column still moves down by 31 even when
                        ' barcode drawing throws and the empty Catch swallows it. If the throw
                        ' came before the seo_entr_eti step, that label ends up shorter.
                        y_fila_1 = y_fila_1 + 31

                    ' Column 2 repeats column 1's steps using x_fila_2 and y_fila_2.
                    Case 2
                        linea = linea + 1

                        e.Graphics.DrawString(Mid(CStr(da.Item("descripcion")), 1, 30), Fuente6_bold, Brushes.Black, x_fila_2, y_fila_2)
                        e.Graphics.DrawString(da.Item("pc1") & " " & Form1.simbolo_moneda.Text, Fuente18, Brushes.Black, x_fila_2 + 10, y_fila_2 + 55)
                        y_fila_2 = y_fila_2 + 10
                        ' SABER SI EL CODIGO ES EAN13 O CODE128
                        Try

                            If Len((da.Item("codigo_de_barras"))) > 13 Then
                                y_fila_2 = y_fila_2 + Int(seo_entr_eti.Text)

                            Else

                                If Len((da.Item("codigo_de_barras"))) <> 13 Then
                                    ' new 06/02/2015
                                    Dim codigo128 As BarCode128 = New BarCode128
                                    codigo128.GenerarBarrasImpresora(da.Item("codigo_de_barras"), 0, -1, 2, 10, 250, False, "System", 4)
                                    Dim altura1 As Integer = 32
                                    Dim suma2 As Object = 1
                                    Dim y_linea2 As Integer = y_fila_2
                                    Dim x_linea2 As Single = x_fila_2
                                    Dim blanco1 As New System.Drawing.Pen(System.Drawing.Color.White, 1)
                                    Dim negro1 As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
                                    Dim j1 As Short
                                    Dim k1 As Short
                                    ' recorre cada digito de la cadena
                                    For j1 = 1 To Len(patron_barras) Step 1
                                        ' separa cada digito y lo pasa a valor numerico para dibujar las varrasnegras
                                        For k1 = 1 To Val(Mid(patron_barras, j1, 1)) Step 1
                                            'si el numero de grafico esvpar , le hago una rallla en blanco
                                            If j1 Mod 2 = 0 Then
                                                e.Graphics.DrawLine(blanco1, x_linea2, y_linea2, x_linea2, y_linea2 + altura1)
                                            Else
                                                'en caso de impar hago una raya negra
                                                e.Graphics.DrawLine(negro1, x_linea2, y_linea2, x_linea2, y_linea2 + altura1)
                                            End If
                                            x_linea2 = x_linea2 + suma2
                                        Next
                                    Next
                                    y_fila_2 = y_fila_2 + Int(seo_entr_eti.Text)
                                    e.Graphics.DrawString(da.Item("codigo_de_barras"), Fuente6, Brushes.Black, x_fila_2, y_fila_2 - 10)
                                    blanco1.Dispose()
                                    negro1.Dispose()
                                Else
                                    'si la longitud es igual a 13 tengo que pasar ha dibujar el ean13
                                    '24/09/2014
                                    CreateEan13(da.Item("codigo_de_barras"))
                                    Me.ean13.Scale = 1
                                    Me.ean13.DrawEan13Barcode_estrecho(e.Graphics, New Point(x_fila_2, y_fila_2))
                                    y_fila_2 = y_fila_2 + Int(seo_entr_eti.Text)
                                End If
                            End If
                        Catch
                        End Try
                        y_fila_2 = y_fila_2 + 31

                    ' Column 3 repeats the same steps using x_fila_3 and y_fila_3.
                    Case 3
                        linea = linea + 1

                        e.Graphics.DrawString(Mid(CStr(da.Item("descripcion")), 1, 30), Fuente6_bold, Brushes.Black, x_fila_3, y_fila_3)
                        e.Graphics.DrawString(da.Item("pc1") & " " & Form1.simbolo_moneda.Text, Fuente18, Brushes.Black, x_fila_3 + 10, y_fila_3 + 55)
                        y_fila_3 = y_fila_3 + 10
                        ' SABER SI EL CODIGO ES EAN13 O CODE128
                        Try

                            If Len((da.Item("codigo_de_barras"))) > 13 Then
                                y_fila_3 = y_fila_3 + Int(seo_entr_eti.Text)

                            Else

                                If Len((da.Item("codigo_de_barras"))) <> 13 Then
                                    ' new 06/02/2015
                                    Dim codigo128 As BarCode128 = New BarCode128
                                    codigo128.GenerarBarrasImpresora(da.Item("codigo_de_barras"), 0, -1, 2, 10, 250, False, "System", 4)
                                    Dim altura1 As Integer = 32
                                    Dim suma2 As Object = 1
                                    Dim y_linea2 As Integer = y_fila_3
                                    Dim x_linea2 As Single = x_fila_3
                                    Dim blanco1 As New System.Drawing.Pen(System.Drawing.Color.White, 1)
                                    Dim negro1 As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
                                    Dim j1 As Short
                                    Dim k1 As Short
                                    ' recorre cada digito de la cadena
                                    For j1 = 1 To Len(patron_barras) Step 1
                                        ' separa cada digito y lo pasa a valor numerico para dibujar las varrasnegras
                                        For k1 = 1 To Val(Mid(patron_barras, j1, 1)) Step 1
                                            'si el numero de grafico esvpar , le hago una rallla en blanco
                                            If j1 Mod 2 = 0 Then
                                                e.Graphics.DrawLine(blanco1, x_linea2, y_linea2, x_linea2, y_linea2 + altura1)
                                            Else
                                                'en caso de impar hago una raya negra
                                                e.Graphics.DrawLine(negro1, x_linea2, y_linea2, x_linea2, y_linea2 + altura1)
                                            End If
                                            x_linea2 = x_linea2 + suma2
                                        Next
                                    Next
                                    y_fila_3 = y_fila_3 + Int(seo_entr_eti.Text)
                                    e.Graphics.DrawString(da.Item("codigo_de_barras"), Fuente6, Brushes.Black, x_fila_3, y_fila_3 - 10)
                                    blanco1.Dispose()
                                    negro1.Dispose()
                                Else
                                    'si la longitud es igual a 13 tengo que pasar ha dibujar el ean13
                                    '24/09/2014
                                    CreateEan13(da.Item("codigo_de_barras"))
                                    Me.ean13.Scale = 1
                                    Me.ean13.DrawEan13Barcode_estrecho(e.Graphics, New Point(x_fila_3, y_fila_3))
                                    y_fila_3 = y_fila_3 + Int(seo_entr_eti.Text)
                                End If
                            End If
                        Catch
                        End Try
                        y_fila_3 = y_fila_3 + 31

                    ' Column 4 repeats the same steps using x_fila_4 and y_fila_4.
                    Case 4
                        linea = linea + 1

                        e.Graphics.DrawString(Mid(CStr(da.Item("descripcion")), 1, 30), Fuente6_bold, Brushes.Black, x_fila_4, y_fila_4)
                        e.Graphics.DrawString(da.Item("pc1") & " " & Form1.simbolo_moneda.Text, Fuente18, Brushes.Black, x_fila_4 + 10, y_fila_4 + 55)
                        y_fila_4 = y_fila_4 + 10
                        ' SABER SI EL CODIGO ES EAN13 O CODE128
                        Try

                            If Len((da.Item("codigo_de_barras"))) > 13 Then
                                y_fila_4 = y_fila_4 + Int(seo_entr_eti.Text)

                            Else

                                If Len((da.Item("codigo_de_barras"))) <> 13 Then
                                    ' new 06/02/2015
                                    Dim codigo128 As BarCode128 = New BarCode128
                                    codigo128.GenerarBarrasImpresora(da.Item("codigo_de_barras"), 0, -1, 2, 10, 250, False, "System", 4)
                                    Dim altura1 As Integer = 32
                                    Dim suma2 As Object = 1
                                    Dim y_linea2 As Integer = y_fila_4
                                    Dim x_linea2 As Single = x_fila_4
                                    Dim blanco1 As New System.Drawing.Pen(System.Drawing.Color.White, 1)
                                    Dim negro1 As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
                                    Dim j1 As Short
                                    Dim k1 As Short
                                    ' recorre cada digito de la cadena
                                    For j1 = 1 To Len(patron_barras) Step 1
                                        ' separa cada digito y lo pasa a valor numerico para dibujar las varrasnegras
                                        For k1 = 1 To Val(Mid(patron_barras, j1, 1)) Step 1
                                            'si el numero de grafico esvpar , le hago una rallla en blanco
                                            If j1 Mod 2 = 0 Then
                                                e.Graphics.DrawLine(blanco1, x_linea2, y_linea2, x_linea2, y_linea2 + altura1)
                                            Else
                                                'en caso de impar hago una raya negra
                                                e.Graphics.DrawLine(negro1, x_linea2, y_linea2, x_linea2, y_linea2 + altura1)
                                            End If
                                            x_linea2 = x_linea2 + suma2
                                        Next
                                    Next
                                    y_fila_4 = y_fila_4 + Int(seo_entr_eti.Text)
                                    e.Graphics.DrawString(da.Item("codigo_de_barras"), Fuente6, Brushes.Black, x_fila_4, y_fila_4 - 10)
                                    blanco1.Dispose()
                                    negro1.Dispose()
                                Else
                                    'si la longitud es igual a 13 tengo que pasar ha dibujar el ean13
                                    '24/09/2014
                                    CreateEan13(da.Item("codigo_de_barras"))
                                    Me.ean13.Scale = 1
                                    Me.ean13.DrawEan13Barcode_estrecho(e.Graphics, New Point(x_fila_4, y_fila_4))
                                    y_fila_4 = y_fila_4 + Int(seo_entr_eti.Text)
                                End If
                            End If
                        Catch
                        End Try
                        y_fila_4 = y_fila_4 + 31

                    ' In the last column linea goes back to 1, so the next row read starts again
                    ' at column 1, one label height lower there.
                    Case 5
                        linea = 1

                        e.Graphics.DrawString(Mid(CStr(da.Item("descripcion")), 1, 30), Fuente6_bold, Brushes.Black, x_fila_5, y_fila_5)
                        e.Graphics.DrawString(da.Item("pc1") & " " & Form1.simbolo_moneda.Text, Fuente18, Brushes.Black, x_fila_5 + 10, y_fila_5 + 55)
                        y_fila_5 = y_fila_5 + 10
                        ' SABER SI EL CODIGO ES EAN13 O CODE128
                        Try

                            If Len((da.Item("codigo_de_barras"))) > 13 Then
                                y_fila_5 = y_fila_5 + Int(seo_entr_eti.Text)

                            Else

                                If Len((da.Item("codigo_de_barras"))) <> 13 Then
                                    ' new 06/02/2015
                                    Dim codigo128 As BarCode128 = New BarCode128
                                    codigo128.GenerarBarrasImpresora(da.Item("codigo_de_barras"), 0, -1, 2, 10, 250, False, "System", 4)
                                    Dim altura1 As Integer = 32
                                    Dim suma2 As Object = 1
                                    Dim y_linea2 As Integer = y_fila_5
                                    Dim x_linea2 As Single = x_fila_5
                                    Dim blanco1 As New System.Drawing.Pen(System.Drawing.Color.White, 1)
                                    Dim negro1 As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
                                    Dim j1 As Short
                                    Dim k1 As Short
                                    ' recorre cada digito de la cadena
                                    For j1 = 1 To Len(patron_barras) Step 1
                                        ' separa cada digito y lo pasa a valor numerico para dibujar las varrasnegras
                                        For k1 = 1 To Val(Mid(patron_barras, j1, 1)) Step 1
                                            'si el numero de grafico esvpar , le hago una rallla en blanco
                                            If j1 Mod 2 = 0 Then
                                                e.Graphics.DrawLine(blanco1, x_linea2, y_linea2, x_linea2, y_linea2 + altura1)
                                            Else
                                                'en caso de impar hago una raya negra
                                                e.Graphics.DrawLine(negro1, x_linea2, y_linea2, x_linea2, y_linea2 + altura1)
                                            End If
                                            x_linea2 = x_linea2 + suma2
                                        Next
                                    Next
                                    y_fila_5 = y_fila_5 + Int(seo_entr_eti.Text)
                                    e.Graphics.DrawString(da.Item("codigo_de_barras"), Fuente6, Brushes.Black, x_fila_5, y_fila_5 - 10)
                                    blanco1.Dispose()
                                    negro1.Dispose()
                                Else
                                    'si la longitud es igual a 13 tengo que pasar ha dibujar el ean13
                                    '24/09/2014
                                    CreateEan13(da.Item("codigo_de_barras"))
                                    Me.ean13.Scale = 1
                                    Me.ean13.DrawEan13Barcode_estrecho(e.Graphics, New Point(x_fila_5, y_fila_5))
                                    y_fila_5 = y_fila_5 + Int(seo_entr_eti.Text)
                                End If
                            End If
                        Catch
                        End Try
                        y_fila_5 = y_fila_5 + 31

                End Select
            End While
            ' The reader is closed before the connection, so the next entry's query can run on the
            ' reopened connection.
            da.Close()

            Form1.dbCon.Close()
            ' id_valor moves on once per entry, matched or not, and keeps its value after this
            ' call, which is how the next page continues where this one stopped.
            id_valor = id_valor + 1
        Next i

        Try
            ' Repeats the loop's test on the first entry not printed: another page is requested
            ' only when that entry holds a value. If reading past the end of valor throws, the
            ' Catch ends the job.
            If valor(id_valor) = Nothing Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If

        Catch
            e.HasMorePages = False

        End Try

        ' The four fonts are created on every page and disposed here, after all drawing is done.
        Fuente6.Dispose()
        Fuente9.Dispose()
        Fuente6_bold.Dispose()
        Fuente18.Dispose()

    End Sub

End Class
