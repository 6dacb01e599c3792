' Prints shelf labels for articles from the Articulos table, up to sixteen per page in two
' columns, and handles the form's controls for print margins and for queuing articles.
' prt_PrintPage walks the valor list from the current id_valor, reads each article's row over
' Form1.dbCon, and draws its maker, description, unit price, offer dates, a bar pattern from
' patron_barras and a large price. Even id_valor values go to the right column and odd ones to the
' left, and each column has its own vertical cursors. Page continuation relies on id_valor keeping
' its value between PrintPage calls. The track bars feed the margin text boxes that prt_PrintPage
' reads, and save them to My.Settings on validation.
Imports System.Drawing.Font
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing


Partial Public Class etiquetas
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents n_veces_Añadir As System.Windows.Forms.TextBox
    Friend WithEvents id_Art_para_Añadir As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Offer start and end dates for each label, indexed by id_valor like valor. The offer line
    ''' prints only when both entries are set, and a missing array or an index out of range is
    ''' swallowed, so the label prints without that line.
    ''' </summary>
    Public valor_f_d() As String
    Public valor_f_h() As String

    ''' <summary>
    ''' Handles one page: draws up to 16 labels starting from the current id_valor, then sets
    ''' HasMorePages from whether valor has an entry at the next index. For each label it reopens
    ''' Form1.dbCon, queries the article by id, draws every returned row, and closes the reader and
    ''' the connection.
    ''' </summary>
    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim ypos As Single = e.MarginBounds.Top
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim m_izq1 As Integer
        Dim px1 As Integer
        Dim px2 As Integer
        Dim px3 As Integer
        Dim py1 As Integer
        Dim py2 As Integer
        Dim py3 As Integer
        Dim m_izq1pp As Integer
        Dim conexion_ok As Boolean
        Dim print_font_7 As Font = New Font("Arial", 8, System.Drawing.FontStyle.Regular)
        Dim print_font_8 As Font = New Font("Arial", 9, System.Drawing.FontStyle.Bold)
        Dim print_font_9 As Font = New Font("Arial", 10, System.Drawing.FontStyle.Bold)
        Dim print_font_9n As Font = New Font("Arial", 32, System.Drawing.FontStyle.Bold)
        Dim print_font_ean As Font = New Font("ean-13", 24, System.Drawing.FontStyle.Regular)


        Dim x As Integer
        Dim y2 As Integer
        Dim x2 As Integer


        ' Margin offsets come from the M_sup and m_izq text boxes, which the track bars keep in
        ' sync. With m_izq = 10 and M_sup = 5, left text starts at (60, 8) with its price at (240,
        ' 45), and right text starts at (460, 8) with its price at (640, 45).
        m_izq1 = 50 + Int(m_izq.Text)
        m_izq1pp = 3 + Int(M_sup.Text)
        px1 = 230 + Int(m_izq.Text)
        py1 = 40 + Int(M_sup.Text)
        px2 = 630 + Int(m_izq.Text)
        py2 = 40 + Int(M_sup.Text)
        px3 = 450 + Int(m_izq.Text)
        py3 = 3 + Int(M_sup.Text)

        ' Sixteen slots, alternating columns by the parity of id_valor, give eight rows of two
        ' labels. id_valor advances once per slot even when no row is found or the connection
        ' fails, so that entry is skipped and not retried.
        For x = 0 To 15
            Dim codigo_e13 As String

            'a partir de aki sí qe piya currelo.
            Try
                ' An empty entry in valor, or an index past its end (caught), stops filling this
                ' page; the check after the loop then ends the job.
                If valor(id_valor) = Nothing Then
                    Exit For
                End If
            Catch
                Exit For
            End Try

            ' The shared connection is closed before each Open, because opening a connection that
            ' is already open throws.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If


            Try     'aki he quitado el control de tablas. lo pongo pa reescribirlo y enterarme de na.
                ' If opening fails, the error is shown and logged and conexion_ok stays False. No
                ' reader is created, so the While below draws nothing for this slot.
                Form1.dbCon.Open()
                conexion_ok = True
            Catch ex As MySqlException
                MsgBox(ex.Message)
                Form1.gestion_de_error(ex.Message)
                conexion_ok = False
            End Try

            Dim myTabla = "Articulos"
            Dim comando_articulo As New MySqlCommand
            Dim sQuery As New MySqlCommand
            sQuery.Connection = Form1.dbCon

            ' Only the fixed table name is concatenated; the id is passed as a parameter.
            sQuery.CommandText = "SELECT * FROM " & myTabla & " where id = @id;"
            sQuery.Parameters.AddWithValue("@id", valor(id_valor))
            sQuery.CommandType = CommandType.Text
            Dim miTablaArt As IDataReader = Nothing
            Try 'lo pongo as+ tb pa reescribirlo y enterarme de na
                If conexion_ok Then miTablaArt = sQuery.ExecuteReader()
            Catch ex As MySqlException
                MsgBox(ex.Message)
                Form1.gestion_de_error(ex.Message)
            End Try


            ' The reader is Nothing when the connection or query failed, which skips drawing. Each
            ' matching row is drawn in turn into the same column.
            While miTablaArt IsNot Nothing AndAlso miTablaArt.Read()
                Dim unidad_m_a = "la Unidad a "
                Dim Pc_final_a_mostrar As Double

                ' Unit price is the override in valor_P_o for this slot if set, otherwise Pc1,
                ' divided by unidades_o_medida and rounded to two places. An override of 3 with
                ' unidades_o_medida 1.5 shows 2. Any exception while reading the override falls
                ' back to Pc1.
                Try
                    If Not valor_P_o(id_valor) = Nothing Then
                        Pc_final_a_mostrar = Math.Round(CDbl(valor_P_o(id_valor)) / CDbl(miTablaArt("unidades_o_medida")), 2)
                    Else
                        Pc_final_a_mostrar = Math.Round(CDbl(miTablaArt("Pc1")) / CDbl(miTablaArt("unidades_o_medida")), 2)
                    End If
                Catch
                    Pc_final_a_mostrar = Math.Round(CDbl(miTablaArt("Pc1")) / CDbl(miTablaArt("unidades_o_medida")), 2)
                End Try

                ' An even id_valor draws in the right column (px3/py3 for text, px2/py2 for the
                ' price). An odd one draws in the left column (m_izq1/m_izq1pp for text, px1/py1
                ' for the price). The two branches repeat the same steps with different
                ' coordinates, so any layout change must be made in both.
                If id_valor Mod 2 = 0 Then
                    e.Graphics.DrawString(miTablaArt("Fabricante"), print_font_8, System.Drawing.Brushes.Black, px3, py3)
                    py3 += 20
                    e.Graphics.DrawString(miTablaArt("descripcion"), print_font_9, System.Drawing.Brushes.Black, px3, py3)
                    py3 += 20
                    e.Graphics.DrawString(miTablaArt("unidades_o_medida") & " " & miTablaArt("unidad_medida"), print_font_7, System.Drawing.Brushes.Black, px3, py3)
                    py3 += 20
                    ' An unrecognised unidad_medida keeps the default set at the top of the row,
                    ' so it reads as a price per unit.
                    Select Case miTablaArt("unidad_medida")
                        Case "Unidad/es"
                            unidad_m_a = "la Unidad a "
                        Case "Ltr/s"
                            unidad_m_a = "el Litro a "
                        Case "Kg/s"
                            unidad_m_a = "el Kilo a "
                    End Select
                    ' The unit price is concatenated as a Double, so it uses the culture's decimal
                    ' separator and has no padding.
                    e.Graphics.DrawString("Le sale " & unidad_m_a & Pc_final_a_mostrar & " " & Form1.simbolo_moneda.Text, print_font_7, System.Drawing.Brushes.Black, px3, py3)
                    py3 += 20

                    Try
                        ' Both dates must be set for the offer line. The cursor is not advanced
                        ' after it, so the bars start 15 units below where the offer line begins,
                        ' whether or not it is drawn.
                        If Not valor_f_d(id_valor) = Nothing And Not valor_f_h(id_valor) = Nothing Then
                            e.Graphics.DrawString("Oferta del " & valor_f_d(id_valor) & " al " & valor_f_h(id_valor), print_font_7, System.Drawing.Brushes.Black, px3, py3)
                        End If
                    Catch ex As Exception
                    End Try

                    py3 = py3 + 5


                    Dim imagen_barcode As New BarCode128

                    ' The loop below reads the bar widths from patron_barras, not from
                    ' imagen_barcode.
                    imagen_barcode.GenerarBarrasImpresora(miTablaArt("codigo_de_barras"), BarCode128.eTipoDeCódigo128.CodABC, -1, 2, 10, 250, False, "System", 4) 'ancho modifcado


                    ' Each pattern unit moves x by 1 while the pen is 2 wide, so neighbouring
                    ' lines overlap. Bars are 18 units tall and start 10 units below the text
                    ' cursor.
                    Dim alto_barra As Integer = 18
                    Dim ancho_barra As Object = 1
                    Dim y_barras As Integer = py3 + 10
                    Dim px As Single = px3
                    Dim m1pen As New Pen(System.Drawing.Color.White, 2)
                    Dim Pen_Negro As New Pen(System.Drawing.Color.Black, 2)
                    Dim J As Short
                    Dim K As Short

                    ' Each character of patron_barras is a run width in 1-unit steps. Odd positions draw
                    ' black and even positions white, so "2112" draws 2 black, 1 white, 1 black, 2
                    ' white. A non-digit gives Val 0 and draws nothing.
                    For J = 1 To Len(patron_barras)
                        For K = 1 To Val(Mid(patron_barras, J, 1))
                            If J Mod 2 = 0 Then e.Graphics.DrawLine(m1pen, px, y_barras, px, y_barras + alto_barra) Else e.Graphics.DrawLine(Pen_Negro, px, y_barras, px, y_barras + alto_barra)
                            px = px + ancho_barra
                        Next K
                    Next J
                    m1pen.Dispose()
                    Pen_Negro.Dispose()

                    ' Moves below the bars to print the bar code digits as text.
                    py3 = py3 + 25
                    e.Graphics.DrawString(miTablaArt("codigo_de_barras"), print_font_7, System.Drawing.Brushes.Black, px3, py3)
                    py3 = py3 + 10
                    Dim Pc_o_f As String
                    ' The large price uses the same choice of override or Pc1 as the unit price,
                    ' without the division. The rounded Double is stored as text, so its format
                    ' follows the current culture's decimal separator, and the padding below looks
                    ' for a comma.
                    Try
                        If Not valor_P_o(id_valor) = Nothing Then
                            Pc_o_f = Math.Round(CDbl(valor_P_o(id_valor)), 2)
                        Else
                            Pc_o_f = Math.Round(CDbl(miTablaArt("pc1")), 2)
                        End If
                    Catch
                        Pc_o_f = Math.Round(CDbl(miTablaArt("pc1")), 2)
                    End Try

                    Dim xi As Integer = 0
                    Dim Character As String = ""
                    Dim Length As Integer = 0
                    Dim n_decimal As Integer = 0
                    Dim numero_de_decimales As Boolean = False
                    Dim devolver_cadena_de_decimales As String = ""
                    ' The scan covers only the first Length characters, where Length is the digit
                    ' count of the integer part. n_decimal counts characters from the first comma
                    ' within that span and selects how much padding is appended.
                    Length = (Len(Int(Pc_o_f)))

                    For xi = 1 To Length
                        Character = Mid(Pc_o_f, xi, 1)
                        If Character = "," Or numero_de_decimales = True Then
                            If Character <> "" And Character <> " " Then
                                n_decimal += 1
                                numero_de_decimales = True
                                devolver_cadena_de_decimales &= Character

                            Else

                            End If
                        Else


                        End If
                    Next

                    If n_decimal = 2 Then Pc_o_f = Pc_o_f & "0"
                    If n_decimal = 1 Then Pc_o_f = Pc_o_f & "00"
                    If n_decimal = 0 Then Pc_o_f = Pc_o_f & ",00"

                    Dim px_final_pvp As Integer
                    Dim lenght2 As Integer

                    ' lenght2 is the number of characters beyond four, and each extra character
                    ' moves the price further left so its right end stays roughly in place. For
                    ' "5,00" lenght2 is 0 and x is px2 - 5; for "12,00" it is 1 and x is px2 - 10.
                    ' Any other value leaves px_final_pvp at 0, the left edge.
                    lenght2 = Len(Pc_o_f) - 4

                    Select Case lenght2
                        Case 0
                            px_final_pvp = px2 - 5
                        Case 1
                            px_final_pvp = px2 - 10
                        Case 2
                            px_final_pvp = px2 - 15
                        Case 3
                            px_final_pvp = px2 - 35
                        Case 4
                            px_final_pvp = px2 - 45
                    End Select

                    e.Graphics.DrawString(Pc_o_f & " " & Form1.simbolo_moneda.Text, print_font_9n, System.Drawing.Brushes.Black, px_final_pvp, py2) 'muestra el pvp de momento
                    ' The text cursor advances 20 × 4 + 5 + 25 + 10 + 26 = 146 per label, the same
                    ' step as the price cursor, so text and price rows stay aligned down the page.
                    py2 = py2 + 146
                    py3 = py3 + 26
                Else
                    ' Left column: the same sequence as the right one, advancing m_izq1pp for text
                    ' and py1 for the price.
                    e.Graphics.DrawString(miTablaArt("Fabricante"), print_font_8, System.Drawing.Brushes.Black, m_izq1, m_izq1pp)
                    m_izq1pp = m_izq1pp + 20
                    e.Graphics.DrawString(miTablaArt("descripcion"), print_font_9, System.Drawing.Brushes.Black, m_izq1, m_izq1pp)
                    m_izq1pp += 20
                    e.Graphics.DrawString(miTablaArt("unidades_o_medida") & " " & miTablaArt("unidad_medida"), print_font_7, System.Drawing.Brushes.Black, m_izq1, m_izq1pp)
                    m_izq1pp += 20
                    'aquí el de la unidad de medida: 
                    Select Case miTablaArt("unidad_medida")
                        Case "Unidad/es"
                            unidad_m_a = "la Unidad a "
                        Case "Ltr/s"
                            unidad_m_a = "el Litro a "
                        Case "Kg/s"
                            unidad_m_a = "el Kilo a "
                    End Select
                    e.Graphics.DrawString("Le sale " & unidad_m_a & Pc_final_a_mostrar & " " & Form1.simbolo_moneda.Text, print_font_7, System.Drawing.Brushes.Black, m_izq1, m_izq1pp)
                    m_izq1pp += 20

                    Try
                        If Not valor_f_d(id_valor) = Nothing And Not valor_f_h(id_valor) = Nothing Then
                            e.Graphics.DrawString("Oferta del " & valor_f_d(id_valor) & " al " & valor_f_h(id_valor), print_font_7, System.Drawing.Brushes.Black, m_izq1, m_izq1pp)
                        End If
                    Catch ex As Exception
                    End Try

                    m_izq1pp += 5


                    Dim imagen_barcode As New BarCode128

                    imagen_barcode.GenerarBarrasImpresora(miTablaArt("codigo_de_barras"), BarCode128.eTipoDeCódigo128.CodABC, -1, 2, 10, 250, False, "System", 4) 'ancho modifcado


                    Dim alto_barra As Integer = 18
                    Dim ancho_barra As Object = 1
                    Dim y_barras As Integer = m_izq1pp + 10
                    Dim px As Single = m_izq1
                    Dim m1pen As New Pen(System.Drawing.Color.White, 2)
                    Dim Pen_Negro As New Pen(System.Drawing.Color.Black, 2)
                    Dim J As Short
                    Dim K As Short

                    For J = 1 To Len(patron_barras)
                        For K = 1 To Val(Mid(patron_barras, J, 1))
                            If J Mod 2 = 0 Then e.Graphics.DrawLine(m1pen, px, y_barras, px, y_barras + alto_barra) Else e.Graphics.DrawLine(Pen_Negro, px, y_barras, px, y_barras + alto_barra)
                            px = px + ancho_barra
                        Next K
                    Next J
                    m1pen.Dispose()
                    Pen_Negro.Dispose()

                    m_izq1pp = m_izq1pp + 25
                    e.Graphics.DrawString(miTablaArt("codigo_de_barras"), print_font_7, System.Drawing.Brushes.Black, m_izq1, m_izq1pp)
                    m_izq1pp = m_izq1pp + 10
                    Dim Pc_o_f As String
                    Try
                        If Not valor_P_o(id_valor) = Nothing Then
                            Pc_o_f = Math.Round(CDbl(valor_P_o(id_valor)), 2)
                        Else
                            Pc_o_f = Math.Round(CDbl(miTablaArt("pc1")), 2)
                        End If
                    Catch
                        Pc_o_f = Math.Round(CDbl(miTablaArt("pc1")), 2)
                    End Try

                    Dim xi As Integer = 0
                    Dim Character As String = ""
                    Dim Length As Integer = 0
                    Dim numero_decimal As Integer = 0
                    Dim numero_de_decimales As Boolean = False
                    Dim devolver_cadena_de_decimales As String = ""
                    Length = (Len(Int(Pc_o_f)))

                    For xi = 1 To Length
                        Character = Mid(Pc_o_f, xi, 1)
                        If Character = "," Or numero_de_decimales = True Then
                            If Character <> "" And Character <> " " Then
                                numero_decimal += 1
                                numero_de_decimales = True
                                devolver_cadena_de_decimales &= Character

                            Else

                            End If
                        Else


                        End If
                    Next

                    If numero_decimal = 2 Then Pc_o_f = Pc_o_f & "0"
                    If numero_decimal = 1 Then Pc_o_f = Pc_o_f & "00"
                    If numero_decimal = 0 Then Pc_o_f = Pc_o_f & ",00"

                    Dim px_final_pvp As Integer
                    Dim lenght2 As Integer

                    lenght2 = Len(Pc_o_f) - 4

                    ' The left price column shifts less for longer prices than the right one: 20
                    ' and 25 instead of 35 and 45 for three and four extra characters.
                    Select Case lenght2
                        Case 0
                            px_final_pvp = px1 - 5
                        Case 1
                            px_final_pvp = px1 - 10
                        Case 2
                            px_final_pvp = px1 - 15
                        Case 3
                            px_final_pvp = px1 - 20
                        Case 4
                            px_final_pvp = px1 - 25
                    End Select

                    e.Graphics.DrawString(Pc_o_f & " " & Form1.simbolo_moneda.Text, print_font_9n, System.Drawing.Brushes.Black, px_final_pvp, py1) 'muestra el pvp de momento
                    py1 = py1 + 146
                    m_izq1pp = m_izq1pp + 26

                End If


            End While


            ' The reader and the connection are closed for each slot before the next iteration
            ' reopens the connection.
            If miTablaArt IsNot Nothing Then miTablaArt.Close()
            Form1.dbCon.Close()


            ' id_valor is not reset in this method, so the next PrintPage call resumes at the
            ' following entry.
            id_valor += 1

        Next

        ' More pages are requested only when valor has a non-empty entry at the next index; an
        ' index past the end counts as finished.
        Try
            If valor(id_valor) = Nothing Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If
        Catch
            e.HasMorePages = False
        End Try

        ' Fonts are created for each page and released here once the page is drawn.
        print_font_7.Dispose()
        print_font_8.Dispose()
        print_font_9.Dispose()
        print_font_9n.Dispose()
        print_font_ean.Dispose()

    End Sub

    ''' <summary>
    ''' Loads cod into a new ean13 object: every character except the last becomes CountryCode and
    ''' the last becomes ChecksumDigit, with the other codes left empty. For "1234567890128",
    ''' CountryCode is "123456789012" and ChecksumDigit is "8".
    ''' </summary>
    Private Sub CreateEan13(ByVal cod As String)

        ean13 = New ean13()
        ean13.CountryCode = Mid$(cod, 1, Len(cod) - 1)
        ean13.ManufacturerCode = ""
        ean13.ProductCode = ""
        If Len(Mid$(cod, Len(cod), 1)) > 0 Then
            ean13.ChecksumDigit = Mid$(cod, Len(cod), 1)
        End If
    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, so the instance and its public arrays remain for the
    ''' next use.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Scroll and ValueChanged only copy the value into M_sup, which prt_PrintPage reads; saving to
    ''' My.Settings waits for Validated.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        M_sup.Text = TrackBar1.Value
    End Sub

    ''' <summary>
    ''' On leaving the track bar, the value is written to the m_sup setting and saved, so the top
    ''' margin persists across runs.
    ''' </summary>
    Private Sub TrackBar1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Validated
        M_sup.Text = TrackBar1.Value
        My.Settings.m_sup = TrackBar1.Value
        My.Settings.Save()
    End Sub

    Private Sub TrackBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged
        M_sup.Text = TrackBar1.Value
    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        m_izq.Text = TrackBar2.Value
    End Sub

    ''' <summary>
    ''' Left margin: saved to the m_izq setting the same way TrackBar1 saves the top margin.
    ''' </summary>
    Private Sub TrackBar2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar2.Validated
        m_izq.Text = TrackBar2.Value
        My.Settings.m_izq = TrackBar2.Value
        My.Settings.Save()
    End Sub

    Private Sub TrackBar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.ValueChanged
        m_izq.Text = TrackBar2.Value
    End Sub

    Private Sub DataGrid5_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid5.CellContentClick

    End Sub

    ''' <summary>
    ''' TrackBar3 stores its value in seo_entr_eti and its setting the same way. Its Scroll handler
    ''' is empty, so the text box updates through ValueChanged.
    ''' </summary>
    Private Sub TrackBar3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar3.Validated
        seo_entr_eti.Text = TrackBar3.Value
        My.Settings.seo_entr_eti = TrackBar3.Value
        My.Settings.Save()
    End Sub

    Private Sub TrackBar3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.ValueChanged
        seo_entr_eti.Text = TrackBar3.Value
    End Sub

    Private Sub TrackBar3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll

    End Sub

    ''' <summary>
    ''' Each radio button sets Panel1's visibility from its own state, so when both fire, the
    ''' handler that runs last decides.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            Panel1.Visible = True
        Else
            Panel1.Visible = False
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            Panel1.Visible = True
        Else
            Panel1.Visible = False
        End If
    End Sub

    Private Sub etiquetas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Queues the article id n_veces_Añadir times through Form1.añadir_a_lista_impresion. A count
    ''' of zero or less adds nothing, and the id text is passed on as typed.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Int(n_veces_Añadir.Text) > 0 Then
            For i As Integer = 1 To Int(n_veces_Añadir.Text)
                Form1.añadir_a_lista_impresion(id_Art_para_Añadir.Text)
            Next
        Else

        End If


    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub
End Class
