' Prints product labels for a 60x40 format, one label per printed page, from a print-page handler.
' Each call reads the article id at valor(id_valor), loads that row from the MySQL Articulos table
' over the shared form1.dbCon connection, and draws the description, a barcode and the price. The
' barcode drawing depends on the code length: EAN-13 for 13 characters, BarCode128 bars for other
' lengths up to 13, and none above 13. Page-to-page state lives in id_valor, which each printed
' page advances before HasMorePages is set from the next entry.
Imports MySql.Data.MySqlClient
Partial Public Class etiquetas
    Inherits System.Windows.Forms.Form

#Region "montar etiquetas"

#End Region

    ''' <summary>
    ''' Runs once per page; the margin text boxes, not MarginBounds, position the drawing.
    ''' </summary>
    Private Sub prt_PrintPage60x40(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim y As Integer
        Dim x As Integer
        Dim tipo_codigo As BarCode128.eTipoDeCódigo128
        Dim topMargin As Single = e.MarginBounds.Top
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim sufont As New Font("Arial", 6, FontStyle.Regular)
        Dim tinyfont As New Font("Arial", 9, FontStyle.Bold)
        Dim smallfont As New Font("Arial", 10, FontStyle.Bold)
        Dim fuente_precio As New Font("Arial", 16, FontStyle.Bold)
        Dim codebar As New Font("ean-13", 24, FontStyle.Regular)
        Dim izquierda As Integer
        Dim superior As Integer


        ' Offsets come from the margin text boxes; text that is not numeric makes Int throw here,
        ' outside any Try.
        izquierda = CInt(Int(m_izq.Text))
        superior = CInt(Int(M_sup.Text))

        Dim hay_etiqueta As Boolean
        ' Any exception reading valor(id_valor), such as an index past the end, counts as no label
        ' left to print.
        Try
            hay_etiqueta = valor(id_valor) <> Nothing
        Catch ex As Exception
            hay_etiqueta = False
        End Try

        If hay_etiqueta Then
            ' The shared connection is closed and reopened so each page starts its query on a
            ' freshly opened connection.
            If form1.dbCon IsNot Nothing Then
                form1.dbCon.Close()
            End If
            Try
                form1.dbCon.Open()
            Catch myerror As MySqlException
                MsgBox(myerror.Message)
                form1.gestion_de_error(myerror.Message)
                ' Cancelling stops the whole print job, not only this page.
                e.Cancel = True
                Exit Sub
            End Try
            Dim tabla As String
            Dim consulta As String
            Dim reader As IDataReader
            Dim command As New MySqlCommand
            Dim comand As New MySqlCommand
            tabla = "Articulos"
            Try
                consulta = "SELECT * FROM " & tabla & " where id = @id;"
                command.Connection = form1.dbCon
                command.CommandText = consulta
                command.Parameters.AddWithValue("@id", valor(id_valor))
                command.CommandType = CommandType.Text
                reader = command.ExecuteReader
            Catch myerror As MySqlException
                MsgBox(myerror.Message)
                form1.gestion_de_error(myerror.Message)
                form1.dbCon.Close()
                e.Cancel = True
                Exit Sub
            End Try
            While reader.Read
                e.Graphics.DrawString(Mid(reader.Item("descripcion"), 1, 30), smallfont, Brushes.Black, izquierda, superior)
                ' Codes longer than 13 characters get no barcode; the position just moves down by
                ' the label spacing.
                If Len(reader.Item("codigo_de_barras")) > 13 Then
                    superior = superior + Int(Me.seo_entr_eti.Text)
                ElseIf Len(reader.Item("codigo_de_barras")) <> 13 Then
                    Dim generador As New BarCode128

                    ' The loop below draws from patron_barras, a string of digits giving bar
                    ' widths.
                    generador.GenerarBarrasImpresora(reader.Item("codigo_de_barras"), tipo_codigo, -1, 2, 10, 250, False, "System", 4)
                    Dim altura_barcode As Integer = 32
                    Dim ancho_barra As Object = 1
                    Dim inicio_y As Integer = superior + 35
                    Dim posicion_x As Single = izquierda + 30
                    Dim pluma_blanca As New Pen(Color.White, 1)
                    Dim pluma_negra As New Pen(Color.Black, 1)
                    'dibujamos el código de barras debajo del nombre del producto
                    For bucle As Int16 = 1 To Len(patron_barras)
                        For barra As Int16 = 1 To Val(Mid(patron_barras, bucle, 1))
                            'impar -> si
                            If bucle Mod 2 = 0 Then
                                e.Graphics.DrawLine(pluma_blanca, posicion_x, inicio_y, posicion_x, inicio_y + altura_barcode)
                            Else
                                e.Graphics.DrawLine(pluma_negra, posicion_x, inicio_y, posicion_x, inicio_y + altura_barcode)
                            End If
                            posicion_x = posicion_x + ancho_barra
                        Next
                    Next
                    pluma_blanca.Dispose()
                    pluma_negra.Dispose()

                    e.Graphics.DrawString(reader.Item("codigo_de_barras"), sufont, Brushes.Black, izquierda + 35, superior + 70)
                Else


                    ' Codes of exactly 13 characters use the EAN-13 drawer at scale 1.
                    Me.CreateEan13(reader.Item("codigo_de_barras"))
                    Me.ean13.Scale = 1
                    ean13.DrawEan13Barcode(e.Graphics, New Point(izquierda + 45, superior + 20))
                End If
                Dim texto_precio As String
                ' A per-label price in valor_P_o overrides the pc1 column; a missing or
                ' non-numeric override falls back to pc1.
                Try
                    If valor_P_o(id_valor) <> Nothing Then
                        ' The rounded Double becomes text in the current culture, and the loop
                        ' below expects a comma as the decimal separator.
                        texto_precio = Math.Round(CDbl(valor_P_o(id_valor)), 2)
                    Else
                        texto_precio = Math.Round(CDbl(reader.Item("pc1")), 2)
                    End If
                Catch
                    texto_precio = Math.Round(CDbl(reader.Item("pc1")), 2)
                End Try
                Dim posicion As Integer = 0
                Dim caracter As String = ""
                Dim longitud As Integer = 0
                Dim contador As Integer = 0
                Dim coma As Boolean = False
                Dim result As String = ""

                longitud = Len(texto_precio)
                ' contador counts the comma plus every character after it. "12,5" gives 2, so "0"
                ' is appended to make "12,50"; "12" gives 0, so ",00" is appended.
                For posicion = 1 To longitud
                    caracter = Mid(texto_precio, posicion, 1)

                    If caracter = "," Or coma = True Then
                        If caracter <> "" And caracter <> " " Then
                            contador = contador + 1
                            coma = True
                            result = result & caracter
                        Else
                        End If
                    Else
                    End If
                Next

                If contador = 2 Then
                    texto_precio = texto_precio & "0"
                End If

                If contador = 1 Then
                    texto_precio = texto_precio & "00"
                End If

                If contador = 0 Then
                    texto_precio = texto_precio & ",00"
                End If

                ' Longer prices start further left, 2 units per extra character: "12,50" has
                ' length 5, so x is 76. Other lengths leave x at 0.
                Select Case Len(texto_precio)
                    Case 4
                        x = 78
                    Case 5
                        x = 76
                    Case 6
                        x = 74
                    Case 7
                        x = 72
                    Case 8
                        x = 70
                End Select

                ' x is an absolute position and does not include the izquierda offset.
                e.Graphics.DrawString(texto_precio & " " & form1.simbolo_moneda.Text, fuente_precio, Brushes.Black, x, superior + 90)
                ' Each further row read for the id is drawn below the previous one.
                superior = superior + Int(Me.seo_entr_eti.Text)
                superior = superior + 15
            End While

            'cerramos las conecciones
            reader.Close()
            form1.dbCon.Close()
            ' The index only advances after a label was printed, so the next page reads the
            ' following entry.
            id_valor = id_valor + 1
        End If


        Try
            ' Ending the job also happens when reading the next entry throws.
            If valor(id_valor) = Nothing Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If
        Catch ex As Exception
            e.HasMorePages = False
        End Try

        ' The fonts are created on every call, so they are disposed on every page.
        sufont.Dispose()
        tinyfont.Dispose()
        smallfont.Dispose()
        fuente_precio.Dispose()
        codebar.Dispose()

    End Sub
End Class
