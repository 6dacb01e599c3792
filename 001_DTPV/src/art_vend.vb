' Lets the user pick a point-of-sale filter, a second list entry and a date range, then hands
' those choices to Form1 routines to build the sold-items listing in DataGrid4, which can be
' exported or printed. Choosing in ComboBox1 repopulates or resets usuarioslistados, and Button1
' passes both selected indexes to Form1.showgridart_vend before export and print are enabled. The
' date boxes reject typed keys and take their text only from the MC1 and MC2 calendars. Button4
' snapshots the grid and its counts into fields, then PrintDocument calls prt_PrintPage once per
' page, with f and paginas carrying position across calls until both are reset after Print
' returns.
Imports System.Drawing.Printing
Public Class art_vend

    ''' <summary>
    ''' f is the next grid row to print and survives between PrintPage calls, so each page resumes
    ''' where the previous one stopped; c is the column loop counter.
    ''' </summary>
    Dim f, c, ft, ct As Integer
    ''' <summary>
    ''' Filas and Columnas hold the row and column counts captured when printing starts; being
    ''' Object, comparisons such as f &lt; Filas are resolved at run time.
    ''' </summary>
    Dim Filas As Object
    Dim Columnas As Object
    Dim datgr As DataGridView
    ''' <summary>
    ''' Page number shown in the footer; starts at 1, grows by one each time another page follows,
    ''' and is set back to 1 after Print returns.
    ''' </summary>
    Dim paginas As Integer = 1

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Index 0 is the catch-all choice; any other index is passed to Form1.llenartpv_art_vend
        ' to refill the second list, otherwise the list is reduced to a single localized "all"
        ' entry.
        If ComboBox1.SelectedIndex <> 0 Then
            Form1.llenartpv_art_vend(ComboBox1.SelectedIndex)
        Else
            usuarioslistados.Items.Clear()
            ' idioma "1", "2" and "3" select Spanish, French and English text; any other value
            ' falls back to Spanish, the same pattern used for every localized string here.
            Select Case My.Settings.idioma
                Case "1"
                    usuarioslistados.Items.Add("Todas las TPV")
                Case "2"
                    usuarioslistados.Items.Add("Tous les POS")
                Case "3"
                    usuarioslistados.Items.Add("All POS")
                Case Else
                    usuarioslistados.Items.Add("Todas las TPV")
            End Select
            ' Selecting the only entry makes Button1 send 0 as the second index.
            usuarioslistados.SelectedIndex = 0
        End If
    End Sub

    Private Sub fechalistados1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        ' The calendar is shown on click and hidden again when it loses focus, acting as a
        ' drop-down date picker.
        MC1.Visible = True

    End Sub

    Private Sub fechalistados1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress
        ' Replacing the key with Chr(0) discards every typed character, so the box text can only
        ' come from the calendar.
        e.KeyChar = Chr(0)
    End Sub


    Private Sub fechalistados1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistados1.TextChanged

    End Sub


    Private Sub fechalistados2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistados2.Click

        MC2.Visible = True

    End Sub

    Private Sub fechalistados2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados2.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub usuarioslistados_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles usuarioslistados.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub MC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged

        ' e.Start is the first date of the selection; the fixed yyyy-MM-dd pattern keeps the text
        ' independent of regional date settings.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")

    End Sub

    Private Sub MC2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged

        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")

    End Sub

    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = Chr(0)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Export and print stay disabled until a listing has been requested, so they never act on
        ' an unfilled grid.
        Form1.showgridart_vend(ComboBox1.SelectedIndex, usuarioslistados.SelectedIndex)
        Button5.Enabled = True
        Button4.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Hide keeps the form instance and its field values alive for the next time it is shown.
        Me.Hide()
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TableN As New DataTable
        TableN.Columns.Add("ID", Type.GetType("System.String"))
        TableN.Columns.Add("Desc", Type.GetType("System.String"))
        Dim filan As DataRow
        filan = TableN.NewRow()
        filan.Item(0) = "20"
        filan.Item(1) = "20"
        TableN.Rows.Add(filan)

        Dim ts As New DataGridTableStyle
        ts.MappingName = TableN.ToString

        DataGrid4.DataSource = TableN
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Form1.Exportar(DataGrid4)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Printing stops with a message when the invoice printer setting is empty or equals the
        ' "none" word of the current language.
        Select Case My.Settings.idioma
            Case "1"
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "Ninguna" Then
                    MsgBox("Por favor, primero seleccione impresora", ,)
                    Exit Sub
                End If
            Case "2"
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "Aucun" Then
                    MsgBox("S'il vous plaît première imprimante, sélectionnez", ,)
                    Exit Sub
                End If
            Case "3"
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "None" Then
                    MsgBox("Please first select printer", ,)
                    Exit Sub
                End If
            Case Else
                If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "Ninguna" Then
                    MsgBox("Por favor, primero seleccione impresora", ,)
                    Exit Sub
                End If
        End Select

        ' PrintPage reads these fields rather than recomputing counts, so the row and column
        ' totals stay fixed for the whole print job.
        datgr = DataGrid4
        Filas = datgr.RowCount
        Columnas = datgr.ColumnCount

        Dim doc As New PrintDocument()
        doc.PrinterSettings.PrinterName = My.Settings.impresora_facturas
        ' PrintDocument raises PrintPage repeatedly until the handler sets HasMorePages to False.
        AddHandler doc.PrintPage, AddressOf prt_PrintPage
        ' Print runs the whole page loop before returning; any failure, for example an unavailable
        ' printer, is shown as a message instead of stopping the form.
        Try
            ' Printing of Doc
            doc.Print()
        Catch ex As Exception
            ' If Any Exceptions occur means some problem with printing like Printer is offline..
            MsgBox(ex.ToString)
        End Try
        ' Resetting here lets the next print start again at the first row and page 1.
        f = 0
        paginas = 1

    End Sub

    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim row As String() = Nothing
        ' TopMargin gathers font heights while the header is drawn but is later replaced by the
        ' fixed value 175, so the table always starts at the same height; h is never assigned, so
        ' adding it changes nothing.
        Dim TopMargin As Single = e.MarginBounds.Top
        Dim LeftMargin As Single = e.MarginBounds.Left
        Dim h As Single
        Dim pg As System.Drawing.Image

        Dim coords As New System.Drawing.PointF
        Dim Font As System.Drawing.Font
        Dim Font2 As System.Drawing.Font
        Dim Font3 As System.Drawing.Font

        Font2 = New System.Drawing.Font("Arial", 14, System.Drawing.FontStyle.Bold)
        Font3 = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)
        Dim aw As Integer
        Dim dw As Integer
        Dim dc As Integer

        Try
            ' Any failure loading the logo from the startup folder is swallowed, leaving pg as
            ' Nothing so the logo is skipped; disposing it after drawing releases the file.
            pg = System.Drawing.Image.FromFile(System.Windows.Forms.Application.StartupPath & "\logotipo2.jpg")
        Catch
        End Try
        coords.X = 15
        coords.Y = 15
        If pg IsNot Nothing Then e.Graphics.DrawImage(pg, coords)
        If pg IsNot Nothing Then pg.Dispose()

        Select Case My.Settings.idioma
            Case "1"
                ' Coordinates are in page units, hundredths of an inch by default for printing, so
                ' the title sits at 1.3 in by 1.2 in.
                e.Graphics.DrawString("D-TPV - Listado de Articulos Vendidos", Font2, System.Drawing.Brushes.Black, 130, 120)
            Case "2"
                e.Graphics.DrawString("D-TPV - Liste des produits vendus", Font2, System.Drawing.Brushes.Black, 130, 120)
            Case "3"
                e.Graphics.DrawString("D-TPV - List of items sold", Font2, System.Drawing.Brushes.Black, 130, 120)
            Case Else
                e.Graphics.DrawString("D-TPV - Listado de Articulos Vendidos", Font2, System.Drawing.Brushes.Black, 130, 120)
        End Select

        TopMargin = TopMargin + (Font2.GetHeight(e.Graphics)) 'largura da fonte   
        TopMargin = TopMargin + h    'Ad the last height Of the control Then + Space"

        Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular)
        ' Company details are read from the empresa form and stacked at x 500, moving down 15
        ' units per line from y 35 to 80.
        e.Graphics.DrawString(empresa.nempresa.Text, Font, System.Drawing.Brushes.Black, 500, 35) 'DrawString(Text in facturas As string , Name of font As font, Drawing Brush As Brush, X Axis As Single, Y Axis As Single)
        TopMargin = TopMargin + (Font.GetHeight(e.Graphics)) 'largura da fonte   
        TopMargin = TopMargin + h    'Ad the last height Of the control Then + Space"

        e.Graphics.DrawString(empresa.nif.Text, Font, System.Drawing.Brushes.Black, 500, 50)
        TopMargin = TopMargin + (Font.GetHeight(e.Graphics)) 'largura da fonte   
        TopMargin = TopMargin + h    'Ad the last height Of the control Then + Space"

        e.Graphics.DrawString(empresa.direccion.Text, Font, System.Drawing.Brushes.Black, 500, 65)
        TopMargin = TopMargin + (Font.GetHeight(e.Graphics)) 'largura da fonte   
        TopMargin = TopMargin + h    'Ad the last height Of the control Then + Space"

        e.Graphics.DrawString(empresa.telefono.Text, Font, System.Drawing.Brushes.Black, 500, 80)
        TopMargin = TopMargin + (Font.GetHeight(e.Graphics)) 'largura da fonte   
        TopMargin = TopMargin + h    'Ad the last height Of the control Then + Space"

        aw = 0
        dw = 175
        TopMargin = 175
        dc = 10

        ' Column widths are fixed: 30 after column 0, 300 after column 1, 70 after column 2, and
        ' 80 after every later one; with four columns the headers start at x 10, 40, 340 and 410.
        For c = 0 To Columnas - 1
            e.Graphics.DrawString(datgr.Columns.Item(c).Name, Font3, System.Drawing.Brushes.Black, dc, TopMargin)

            If c = 0 Then
                dc = dc + 30
            ElseIf c = 1 Then
                dc = dc + 300
            ElseIf c = 2 Then
                dc = dc + 70
            Else
                dc = dc + 80
            End If

        Next

        TopMargin = TopMargin + (Font.GetHeight(e.Graphics))
        dw = dw + 15
        dc = 10
        row = Nothing
        ' Rows are drawn until the grid is exhausted or the next line would start at y 1020 or
        ' lower, leaving room for the footer at y 1085.
        Do While f < Filas And TopMargin < 1020

            For c = 0 To Columnas - 1
                ' The same width steps as the header keep each cell under its column name; dc is
                ' set back to 10 after each row.
                e.Graphics.DrawString(datgr.Item(c, f).Value, Font, System.Drawing.Brushes.Black, dc, TopMargin)

                If c = 0 Then
                    dc = dc + 30
                ElseIf c = 1 Then
                    dc = dc + 300
                ElseIf c = 2 Then
                    dc = dc + 70
                Else
                    dc = dc + 80
                End If
            Next

            TopMargin = TopMargin + (Font.GetHeight(e.Graphics))


            aw = aw + 1
            dw = dw + 15
            row = Nothing
            dc = 10
            ' Advancing the field rather than a local counter is what lets the next page continue
            ' from this row.
            f = f + 1

        Loop


        TopMargin = TopMargin + h   'passagem de dado
        TopMargin = TopMargin + h    'salto de linha

        Select Case My.Settings.idioma
            Case "1"
                ' The footer repeats on every page with the print time, the two filter dates as
                ' typed in the boxes, and the current page number.
                e.Graphics.DrawString("Informe Generado por D-TPV el dia: " + Now.ToString + " - Filtro de busqueda desde el " + fechalistados1.Text + " hasta el " + fechalistados2.Text + " - Pag. " + CStr(paginas), Font, Brushes.Black, 10, 1085)
            Case "2"
                e.Graphics.DrawString("Rapport généré D-TPV  e la journée:" + Now.ToString + " - Filtrer la recherche de la " + fechalistados1.Text + " jusqu'à ce que " + fechalistados2.Text + " - Page " + CStr(paginas), Font, Brushes.Black, 10, 1085)
            Case "3"
                e.Graphics.DrawString("Report Generated by D-TPV day:" + Now.ToString + "- Filter search from the" + fechalistados1.Text + "to" + fechalistados2.Text + "- Pag" + CStr(paginas), Font, Brushes.Black, 10, 1085)
            Case Else
                e.Graphics.DrawString("Informe Generado por D-TPV el dia: " + Now.ToString + " - Filtro de busqueda desde el " + fechalistados1.Text + " hasta el " + fechalistados2.Text + " - Pag. " + CStr(paginas), Font, Brushes.Black, 10, 1085)
        End Select
        TopMargin = TopMargin + (Font.GetHeight(e.Graphics)) 'largura da fonte   
        TopMargin = TopMargin + h    'Ad the last height Of the control Then + Space"
        ' Rows left over mean another page: for example, if 60 of 100 rows fit, f is 60,
        ' HasMorePages becomes True, paginas becomes 2 and the handler runs again starting at row
        ' 60.
        If f < Filas Then

            e.HasMorePages = True
            paginas += 1
        Else
            e.HasMorePages = False

        End If

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub art_vend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
