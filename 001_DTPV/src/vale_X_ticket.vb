' Turns chosen lines of an earlier sales ticket into a printed voucher and a stored voucher
' record. Entering a ticket code splits it into shop, till, session and ticket number.
' cargar_dat_ticket then loads the ticket header into the form, and llenar_ltickect lists the
' ticket's lines with a tick column. Button3_Click sums the ticked lines and returns their
' quantities to stock through reponer_scan, then prints through enviar_impi and prt_PrintPage and
' finally saves with guardar_vale. Every query runs on Form1's shared connections, which each
' method closes and reopens for itself. The tick column's name, chosen by the language setting,
' must match the name Button3_Click looks up.
Imports MySql.Data.MySqlClient
Public Class vale_X_ticket
    ''' <summary>
    ''' Button3_Click fills valor, valor_P_o and valor_f_d in step, one index per ticked row,
    ''' holding the article code, the quantity and the line total. Ticked rows are packed from index
    ''' 0, so slots past the ticked count stay empty.
    ''' </summary>
    Public valor() As String
    Public valor_P_o() As String
    Public valor_f_d() As String
    Public valor_f_h() As String
    ''' <summary>
    ''' Sum of the ticked line totals. It is shown in importe_vale, encoded in the barcode and saved
    ''' as the voucher amount.
    ''' </summary>
    Dim importetot As Double
    Dim id_valor As Integer

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The field is cleared first, so entering the same code again still changes the text and
        ' fires n_cb_ticket_TextChanged; the empty-text event that the clearing itself raises does
        ' nothing.
        n_cb_ticket.Text = ""
        ' Numbers mode is on only for this one entry call and is switched off again afterwards.
        entrdat.modo_numeros = True
        entrdat.entdatos(n_cb_ticket, Me, 0)
        entrdat.modo_numeros = False
    End Sub

    Private Sub n_cb_ticket_TextChanged(sender As System.Object, e As System.EventArgs) Handles n_cb_ticket.TextChanged
        If n_cb_ticket.Text <> "" Then
            ' Fixed positions in the code: character 1 is the shop, 2 and 3 the till, 4 to 7 the
            ' session, and 9 to 15 the ticket; character 8 is skipped. For example,
            ' 103002510001234 gives shop 1, till 03, session 0025 and ticket 0001234.
            local.Text = Mid(n_cb_ticket.Text, 1, 1)
            ntpv.Text = Mid(n_cb_ticket.Text, 2, 2)
            session.Text = Mid(n_cb_ticket.Text, 4, 4)

            n_ticket.Text = Mid(n_cb_ticket.Text, 9, 7)
            ' A code shorter than 9 characters leaves n_ticket empty, and nothing is loaded. Int
            ' drops leading zeros, so ticket 0001234 is looked up as 1234. The header loads before
            ' the lines.
            If n_ticket.Text <> "" Then
                ' The till read from the code is also used as a filter, because cargar_dat_ticket
                ' and llenar_ltickect both read ntpv.Text.
                cargar_dat_ticket(Int(n_ticket.Text))
                llenar_ltickect()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the lines of the ticket, matched on n_ticket and tpv as the header query is, as two
    ''' tills can hand out the same ticket number.
    ''' </summary>
    Sub llenar_ltickect()
        ' Whatever state the shared connection is in, it is closed and then opened fresh, so a
        ' reader left open elsewhere cannot block this query.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        ' The data source and the columns are cleared before the fill, so reloading never adds a
        ' second tick column next to the one left from the previous ticket.
        DataGrid4.DataSource = Nothing
        DataGrid4.Columns.Clear()

        Dim cmd As New MySqlCommand
        cmd.Connection = Form1.dbCon
        cmd.CommandText = "SELECT cod_Art,num_art,desc_art,total_importe FROM L_tickets where (n_ticket = @ticket) and (tpv = @tpv);"
        ' Both values pass through Int, so a till of 03 and a ticket of 0001234 become 3 and 1234,
        ' the forms the stored rows are compared against.
        cmd.Parameters.AddWithValue("@ticket", CStr(Int(n_ticket.Text)))
        cmd.Parameters.AddWithValue("@tpv", CStr(Int(ntpv.Text)))
        cmd.CommandType = CommandType.Text
        cmd.Connection = Form1.dbCon
        Dim da As New MySqlDataAdapter(cmd)
        Dim ds As New DataSet
        da.Fill(ds)
        DataGrid4.DataSource = ds.Tables(0).DefaultView
        Dim CheckColumn As New DataGridViewCheckBoxColumn
        With CheckColumn
            ' The column Name set here is the key Button3_Click uses to read the tick for the same
            ' language. DataGridView column-name lookup ignores case, so "seleccion" there finds
            ' "Seleccion".
            Select Case My.Settings.idioma
                Case "1"
                    .HeaderText = "Seleccionar"
                    .Name = "Seleccion"
                Case "2"
                    .HeaderText = "Sélectionnez"
                    .Name = "Sélection"
                Case "3"
                    .HeaderText = "Select"
                    .Name = "Selection"
                Case Else
                    .HeaderText = "Seleccionar"
                    .Name = "Seleccion"
            End Select
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .FlatStyle = FlatStyle.Standard
            .CellTemplate = New DataGridViewCheckBoxCell
            With .CellTemplate.Style
                .BackColor = Color.Beige
            End With
        End With
        ' Insertion at index 0 puts the tick column before the four queried columns, which are
        ' still reached by name.
        DataGrid4.Columns.Insert(0, CheckColumn)

        da = Nothing
        ds = Nothing

        Form1.dbCon.Close()
    End Sub
    ''' <summary>
    ''' Called with the ticket number after Int has dropped its leading zeros. The header values are
    ''' written into the form controls, and the till filter is the same one llenar_ltickect uses.
    ''' </summary>
    Sub cargar_dat_ticket(ByVal ticket As String)
        Dim ok As Boolean
        If ticket = "" Then
            Exit Sub
        End If
        ' The combos are refilled before the header is read, because the stored vendedor and
        ' cliente values are used as list positions. Position 0 holds the language default, and
        ' database rows follow from 1 in query order, so a stored 3 selects the third row returned
        ' from camareros or Clientes.
        llenar_cliente()
        llenar_vendedores()
        ok = True
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            ok = False
            Exit Sub
        End Try

        Dim cmd As New MySqlCommand
        cmd.Connection = Form1.dbCon
        cmd.CommandText = "SELECT * FROM `tickets` WHERE (n_ticket=@ticket) and (tpv = @tpv);"
        cmd.Parameters.AddWithValue("@ticket", ticket)
        cmd.Parameters.AddWithValue("@tpv", CStr(Int(ntpv.Text)))
        cmd.CommandType = CommandType.Text
        Dim dr As IDataReader
        dr = cmd.ExecuteReader()
        ' If several header rows match, the last one read sets the fields. If none match, the
        ' fields keep the previous ticket's values.
        While dr.Read()
            Try
                ' A value outside the list throws, and the empty Catch leaves the combo with
                ' whatever selection it had after the refill.
                vendedor.SelectedIndex = (Val(dr.Item("vendedor")))
            Catch
            End Try
            Try
                cliente.SelectedIndex = (Val(dr.Item("cliente")))
            Catch
            End Try
            formapago.Text = dr.Item("f_pago")
            fecha.Text = dr.Item("fecha")
            hora.Text = dr.Item("hora")
            imp_tot.Text = dr.Item("importe_total")
        End While
        dr.Close()

        dr = Nothing

        Form1.dbCon.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' The form is hidden rather than closed, so it keeps its state for the next use; detaching
        ' the grid keeps it from showing the old lines.
        DataGrid4.DataSource = Nothing
        Me.Hide()
    End Sub

    Private Sub vale_X_ticket_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Reads the stock of ingredient id and writes back stock plus cant. The read runs on dbCon3
    ''' and the update on dbCon2, and the reader is closed before the update runs. If several rows
    ''' match, the last stock value read is the one used.
    ''' </summary>
    Sub reponer_scan(ByVal id As String, ByVal cant As Double)
        Dim cmd As New MySqlCommand
        Dim cmd6 As New MySqlCommand
        Dim cmd5 As New MySqlCommand
        Dim dr As IDataReader
        Dim ver_stock As String
        Dim sql5 As String
        If Form1.dbCon3 IsNot Nothing Then
            Form1.dbCon3.Close()
        End If

        If Form1.dbCon2 IsNot Nothing Then
            Form1.dbCon2.Close()
        End If

        Try
            Form1.dbCon3.Open()
            Form1.dbCon2.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            ' If either connection fails to open, the message is shown and also passed to Form1's
            ' error handler, and no stock is changed.
            Form1.gestion_de_error(myerror.Message)
            Exit Sub
        End Try
        cmd6.Connection = Form1.dbCon3
        cmd6.CommandText = "SELECT * FROM ingredientes where id = @id;"
        cmd6.Parameters.AddWithValue("@id", id)
        cmd6.CommandType = CommandType.Text
        dr = cmd6.ExecuteReader()
        While dr.Read()
            ' stock is read as a number and held as a String, then turned back into a Double
            ' below. For example, a stock of 10 with cant 2 writes "12".
            ver_stock = CDbl(dr.Item("stock"))
        End While
        dr.Close()

        sql5 = "update ingredientes set stock = @stock where id = @id;"
        cmd5 = New MySqlCommand
        cmd5.CommandText = sql5
        cmd5.CommandType = CommandType.Text
        cmd5.Connection = Form1.dbCon2
        ' The new stock is computed here in the program from the value read above, not by the
        ' database, so the result rests on the earlier read.
        cmd5.Parameters.AddWithValue("@stock", CStr(CDbl(ver_stock) + cant))
        cmd5.Parameters.AddWithValue("@id", id)
        cmd5.ExecuteNonQuery()
        Form1.dbCon3.Close()
        Form1.dbCon2.Close()

    End Sub


    Sub llenar_cliente()
        ' The language default goes in first so that it sits at index 0, which the stored client
        ' number 0 refers to in cargar_dat_ticket.
        cliente.Items.Clear()
        Select Case My.Settings.idioma
            Case "1"
                cliente.Items.Add("Contado")
            Case "2"
                cliente.Items.Add("Cash")
            Case "3"
                cliente.Items.Add("Cash")
            Case Else
                cliente.Items.Add("Contado")
        End Select
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim cmd As New MySqlCommand
        Dim dr As IDataReader
        cmd.Connection = Form1.dbCon
        cmd.CommandText = "SELECT * FROM Clientes"
        cmd.CommandType = CommandType.Text
        Try
            ' If the query fails, the message is shown and the method returns with only the
            ' default entry in the list.
            dr = cmd.ExecuteReader()
        Catch
            MsgBox("Error " + Err.Description)
            Return
        End Try
        While dr.Read()
            ' Clients are added in the order the query returns them, and that order decides which
            ' index each stored client number selects.
            cliente.Items.Add(dr.Item("nombre"))
        End While
        dr = Nothing
        Form1.dbCon.Close()
    End Sub

    Sub llenar_vendedores()
        ' Like llenar_cliente, but for camareros. Index 0 is the language default, and stored
        ' vendedor numbers count from there.
        vendedor.Items.Clear()
        Select Case My.Settings.idioma
            Case "1"
                vendedor.Items.Add("Defecto")
            Case "2"
                vendedor.Items.Add("Par défaut")
            Case "3"
                vendedor.Items.Add("Default")
            Case Else
                vendedor.Items.Add("Defecto")
        End Select
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim cmd As New MySqlCommand
        Dim dr As IDataReader
        cmd.Connection = Form1.dbCon
        cmd.CommandText = "SELECT * FROM camareros"
        cmd.CommandType = CommandType.Text
        Try
            dr = cmd.ExecuteReader()
        Catch
            MsgBox("Error " + Err.Description)
            Return
        End Try
        While dr.Read()
            vendedor.Items.Add(dr.Item("nombre"))
        End While
        dr = Nothing
        Form1.dbCon.Close()
    End Sub

    Private Sub fechalistados2_Click(sender As System.Object, e As System.EventArgs) Handles fechalistados2.Click
        ' The date box is filled only from the calendar. Clicking it shows MC2, and selecting a
        ' date writes the text.
        MC2.Visible = True
    End Sub

    Private Sub fechalistados2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados2.KeyPress
        ' Every typed key is replaced with Chr(0), so the box cannot be typed into and its text
        ' comes only from the calendar handlers.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub fechalistados2_TextChanged(sender As System.Object, e As System.EventArgs) Handles fechalistados2.TextChanged

    End Sub

    Private Sub MC2_DateChanged(sender As System.Object, e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        ' The yyyy-MM-dd text is the valid-until date that gets printed and saved in vales.fecha.
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateSelected(sender As System.Object, e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateSelected
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_LostFocus(sender As Object, e As System.EventArgs) Handles MC2.LostFocus
        ' The calendar hides as soon as it loses focus, so picking a date and then clicking
        ' elsewhere closes it.
        MC2.Visible = False
    End Sub


    ''' <summary>
    ''' Builds and issues the voucher. It needs a valid-until date, sums the ticked lines, returns
    ''' their quantities to stock, formats the amount, prints, and then saves.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim x As Integer
        Dim cuenta_letras As Integer
        Dim str_total As String
        Dim punto As Boolean
        Dim letra As String
        Dim contador As Integer
        Dim largo As Integer
        Dim i As Integer
        If DataGrid4.RowCount < 0 Then
            Exit Sub
        End If
        ' With no valid-until date the method stops before any stock is changed or anything is
        ' printed.
        If fechalistados2.Text = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Introduzca Fecha Valido Hasta")
                Case "2"
                    MsgBox("Entrez valide jusqu'à la date")
                Case "3"
                    MsgBox("Enter Valid Until Date")
                Case Else
                    MsgBox("Introduzca Fecha Valido Hasta")
            End Select
            Exit Sub
        End If
        ' The string "0" is converted to the Double 0, so the sum starts empty on every press.
        importetot = "0"
        ' The arrays are sized for every row, ticked or not; contador counts only the ticked rows
        ' and decides where each one is stored.
        ReDim valor(DataGrid4.RowCount - 1)
        ReDim valor_P_o(DataGrid4.RowCount - 1)
        ReDim valor_f_d(DataGrid4.RowCount - 1)
        ReDim valor_f_h(DataGrid4.RowCount - 1)
        For x = 0 To DataGrid4.RowCount - 1
            ' The four branches do the same work and differ only in the tick column name, which
            ' has to match the name llenar_ltickect gave it for that language.
            Select Case My.Settings.idioma
                Case "1"
                    If DataGrid4.Rows(x).Cells("seleccion").Value = True Then
                        valor(contador) = DataGrid4.Rows(x).Cells("cod_art").Value
                        valor_P_o(contador) = DataGrid4.Rows(x).Cells("num_art").Value
                        valor_f_d(contador) = DataGrid4.Rows(x).Cells("total_importe").Value
                        ' The line total is kept as a String and converted to Double as it is
                        ' added. For example, ticked totals of 4,5 and 8 give 12.5.
                        importetot += valor_f_d(contador)
                        ' Stock is returned while the rows are scanned, before anything is printed
                        ' or saved, so those updates are already done if a later step fails. The
                        ' article code is passed as the ingredient id and the quantity as the
                        ' amount to add.
                        reponer_scan(valor(contador), valor_P_o(contador))
                        contador += 1
                    Else
                    End If
                Case "2"
                    If DataGrid4.Rows(x).Cells("Sélection").Value = True Then
                        valor(contador) = DataGrid4.Rows(x).Cells("cod_art").Value
                        valor_P_o(contador) = DataGrid4.Rows(x).Cells("num_art").Value
                        valor_f_d(contador) = DataGrid4.Rows(x).Cells("total_importe").Value
                        importetot += valor_f_d(contador)
                        reponer_scan(valor(contador), valor_P_o(contador))
                        contador += 1
                    Else
                    End If
                Case "3"
                    If DataGrid4.Rows(x).Cells("Selection").Value = True Then
                        valor(contador) = DataGrid4.Rows(x).Cells("cod_art").Value
                        valor_P_o(contador) = DataGrid4.Rows(x).Cells("num_art").Value
                        valor_f_d(contador) = DataGrid4.Rows(x).Cells("total_importe").Value
                        importetot += valor_f_d(contador)
                        reponer_scan(valor(contador), valor_P_o(contador))
                        contador += 1
                    Else
                    End If
                Case Else
                    If DataGrid4.Rows(x).Cells("seleccion").Value = True Then
                        valor(contador) = DataGrid4.Rows(x).Cells("cod_art").Value
                        valor_P_o(contador) = DataGrid4.Rows(x).Cells("num_art").Value
                        valor_f_d(contador) = DataGrid4.Rows(x).Cells("total_importe").Value
                        importetot += valor_f_d(contador)
                        reponer_scan(valor(contador), valor_P_o(contador))
                        contador += 1
                    Else
                    End If
            End Select
        Next
        ' Counts the decimal separator and every character after it in the amount text as the
        ' current culture writes it. Both , and . are accepted as the separator.
        largo = Len(CStr(importetot))
        For i = 1 To largo
            letra = Mid(importetot, i, 1)
            If letra = "," Or letra = "." Or punto = True Then
                If letra <> "" And letra <> " " Then
                    cuenta_letras += 1
                    punto = True
                    str_total = str_total & letra
                End If
            End If
        Next

        importe_vale.Text = importetot
        ' Brings the amount to two decimals: 12,5 counts 2 and gets "0" added to make 12,50, while
        ' 12 counts 0 and gets ",00" to make 12,00. An amount such as 12,55 counts 3 and stays as
        ' it is.
        If cuenta_letras = 2 Then
            importe_vale.Text = importe_vale.Text & "0"
        End If
        If cuenta_letras = 1 Then
            importe_vale.Text = importe_vale.Text & "00"
        End If
        If cuenta_letras = 0 Then
            importe_vale.Text = importe_vale.Text & ",00"
        End If
        ' Printing runs before saving, so the voucher is printed with the number n_vale shows now,
        ' and guardar_vale saves that same number before moving n_vale on.
        id_valor = 0
        enviar_impi()
        guardar_vale()
    End Sub
    ''' <summary>
    ''' PrintDocument.Print raises PrintPage for each page before it returns. prt_PrintPage draws
    ''' one page, so the whole voucher is printed before guardar_vale runs.
    ''' </summary>
    Sub enviar_impi()
        Dim prt As New System.Drawing.Printing.PrintDocument ' llamamos a la impresora
        AddHandler prt.PrintPage, AddressOf prt_PrintPage
        prt.Print() 'imprimir
    End Sub
    ''' <summary>
    ''' Stores the voucher as unused and not cancelled. The shop, till, session and seller come from
    ''' the tpv form, not from the scanned ticket, and fecha is the valid-until date.
    ''' </summary>
    Sub guardar_vale()
        Dim sql5 As String
        Dim cmd5 As New MySqlCommand
        Dim tablap As String = "vales"

        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        sql5 = "INSERT INTO " & tablap & "(n_vale,local,tpv,sesion,vendedor,cliente,fecha,importe_total,usado,anulado)" &
        " values( @n_vale,@local,@tpv,@sesion,@vendedor,@cliente,@fecha,@importe_total,'0','0')"
        cmd5 = New MySqlCommand
        cmd5.CommandText = sql5
        cmd5.CommandType = CommandType.Text
        cmd5.Connection = Form1.dbCon
        cmd5.Parameters.AddWithValue("@n_vale", n_vale.Text)
        cmd5.Parameters.AddWithValue("@local", tpv.Nlocal.Text)
        cmd5.Parameters.AddWithValue("@tpv", tpv.Ntpv.Text)
        cmd5.Parameters.AddWithValue("@sesion", tpv.Nsesion.Text)
        cmd5.Parameters.AddWithValue("@vendedor", tpv.codcam.Text)
        cmd5.Parameters.AddWithValue("@cliente", cliente.Text)
        cmd5.Parameters.AddWithValue("@fecha", fechalistados2.Text)
        ' The amount is saved as the culture-formatted text of the unpadded Double, not as the
        ' importe_vale text with its added zeros.
        cmd5.Parameters.AddWithValue("@importe_total", CStr(importetot))
        cmd5.ExecuteNonQuery()
        vales.Hide()
        Me.Hide()
        tpv.Show()
        ' The next voucher number is fetched only after the insert, so n_vale already shows the
        ' following number the next time this form is used.
        n_vale.Text = Form1.ultvale()
    End Sub

    ''' <summary>
    ''' Draws the voucher from top to bottom. conta is the vertical cursor in page units and starts
    ''' at 10, or at 120 when a logo is printed. Each header line adds 15 and the client line adds
    ''' 35. With no logo the title sits at 10, the client at 130 and the total at 185.
    ''' </summary>
    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim aceptar As Boolean = True
        Dim conta As Integer
        Dim fon_nor As System.Drawing.Font
        Dim fon_mini As System.Drawing.Font
        Dim fon_mediano As System.Drawing.Font
        Dim fon_peque As System.Drawing.Font
        Dim y As Single
        Dim x As Single
        Dim altura_de_fila As Single
        Dim codigo As String
        Dim fecha_texto As String

        Dim cod_local As String
        Dim importe_digitos As String
        Dim cod_tpv As String
        Dim num_vale As String
        Dim cod_sesion As String

        Dim codigobarras As String
        Dim posicion As Single
        Dim letranum As Short

        Dim i As Integer
        Dim con_i As Integer

        Dim posicionY1 As Integer

        Dim altura As Integer
        Dim anchura As Integer

        Dim posy As Integer
        Dim posx As Integer

        Dim strNombreImagen As String

        Dim sinLineas As System.Drawing.Pen
        Dim conLineas As System.Drawing.Pen

        Dim numero As Integer
        Dim indice As Object
        Dim caracter As Short
        Dim tipo_codigo As BarCode128.eTipoDeCódigo128

        Dim posicion_codigo_barra As String

        Dim ticket As String
        y = e.MarginBounds.Top
        x = e.MarginBounds.Left
        fon_nor = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        codigo = n_vale.Text

        ' Text starts 20 below the drawn height of 100, whatever the logo's own height, and the
        ' logo is centred by its drawn width.
        If tpv.impri_image.Text = "1" Then
            anchura = tpv.PictureBox3.Image.Width
            altura = tpv.PictureBox3.Image.Height

            If tpv.impri_image_200.Text <> "1" Then
                ' The page is taken as 270 wide, so the 100-wide logo starts at x 85 and the
                ' 200-wide one at x 35.
                posx = (270 - 100) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, posx, 10, 100, 100)
            Else
                posy = (270 - 200) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, posy, 10, 200, 100)
            End If
            conta = 100 + 20
        Else
            conta = 10
        End If

        fon_mini = fon_nor 'fuente mini
        altura_de_fila = (fon_mini.GetHeight(e.Graphics)) 'altura de cada fila
        fon_mediano = New System.Drawing.Font("Arial", 9, FontStyle.Bold) 'fuente mediana
        fon_peque = New System.Drawing.Font("Arial", 5, FontStyle.Regular) 'fuente pequeña


        Select Case My.Settings.idioma 'español
            Case "1"
                e.Graphics.DrawString("Vale Nº: " & codigo, fon_mediano, System.Drawing.Brushes.Black, 10, conta)
                y += (fon_mediano.GetHeight(e.Graphics))
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString(Form1.Local.Text & " - " & "Tpv Nº " & tpv.Ntpv.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString(Now.ToString, fon_mini, System.Drawing.Brushes.Black, 10, conta)  'ENVIA DATOS DE FECHA
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString(tpv.nempresa.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString("NIF: " & tpv.nif.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString(tpv.direccion.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString("TFNO: " & tpv.telefono.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString("Le atendio: " & tpv.Nvend.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                ' Only the exact text "Ninguno" is printed as cash. Any other selection prints the
                ' client's name as it appears.
                If cliente.Text = "Ninguno" Then
                    e.Graphics.DrawString("Cliente: Contado", fon_mini, System.Drawing.Brushes.Black, 10, conta)
                Else
                    e.Graphics.DrawString("Cliente: " & cliente.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                End If
                conta = conta + 35
            Case "2" 'francés

                e.Graphics.DrawString("Numéro de Coupon: " & codigo, fon_mediano, System.Drawing.Brushes.Black, 10, conta)
                y += (fon_mediano.GetHeight(e.Graphics))
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString(Form1.Local.Text & " - POS " & tpv.Ntpv.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString(Now.ToString, fon_mini, System.Drawing.Brushes.Black, 10, conta)  'ENVIA DATOS DE FECHA
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString(tpv.nempresa.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString("NIF: " & tpv.nif.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString(tpv.direccion.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString("Telephone: " & tpv.telefono.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString("Vendeur: " & tpv.Nvend.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                If cliente.Text = "Aucun" Then
                    e.Graphics.DrawString("Client: Cash", fon_mini, System.Drawing.Brushes.Black, 10, conta)
                Else
                    e.Graphics.DrawString("Client: " & cliente.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                End If

                conta = conta + 35

            Case "3" 'inglés
                e.Graphics.DrawString("Voucher No." & codigo, fon_mediano, System.Drawing.Brushes.Black, 10, conta)
                y += (fon_mediano.GetHeight(e.Graphics))
                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString(Form1.Local.Text & "- POS No." & tpv.Ntpv.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString(Now.ToString, fon_mini, System.Drawing.Brushes.Black, 10, conta) 'ENVIA DATOS DE FECHA
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString(tpv.nempresa.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)

                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString("Identify Card: " & tpv.nif.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString(tpv.direccion.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString("Phone:" & tpv.telefono.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)

                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString("Vendor:" & tpv.Nvend.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                If cliente.Text = "None" Then
                    e.Graphics.DrawString("Client: Cash", fon_mini, System.Drawing.Brushes.Black, 10, conta)
                Else
                    e.Graphics.DrawString("Client:" & cliente.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                End If
                conta = conta + 35
            Case Else
                e.Graphics.DrawString("Vale Nº: " & codigo, fon_mediano, System.Drawing.Brushes.Black, 10, conta)
                y += (fon_mediano.GetHeight(e.Graphics))
                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString(Form1.Local.Text & " - " & "Tpv Nº " & tpv.Ntpv.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)

                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString(Now.ToString, fon_mini, System.Drawing.Brushes.Black, 10, conta)  'ENVIA DATOS DE FECHA
                conta = conta + 15
                y += altura_de_fila
                e.Graphics.DrawString(tpv.nempresa.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)

                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString("NIF: " & tpv.nif.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString(tpv.direccion.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString("TFNO: " & tpv.telefono.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)

                conta = conta + 15
                y += altura_de_fila

                e.Graphics.DrawString("Le atendio: " & tpv.Nvend.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                conta = conta + 15
                If cliente.Text = "Ninguno" Then
                    e.Graphics.DrawString("Cliente: Contado", fon_mini, System.Drawing.Brushes.Black, 10, conta)
                Else
                    e.Graphics.DrawString("Cliente: " & cliente.Text, fon_mini, System.Drawing.Brushes.Black, 10, conta)
                End If
                conta = conta + 35
        End Select
        '''obtiene fecha
        conta += 5 'suma un margen alto a la cabecera
        fecha_texto = Format(Now.Date, "yyyy/MM/dd")
        conta = conta + 15 'da un margen al texto 
        Select Case My.Settings.idioma 'texto en el idioma seleccionado
            Case "1"
                e.Graphics.DrawString("TOTAL IMPORTE VALE:", fon_mediano, Brushes.Black, 10, conta) 'texto de importe total

                ' The amount is the two-decimal text from Button3_Click, drawn at x 180 on the
                ' same line as its label.
                e.Graphics.DrawString(importe_vale.Text & " " & Form1.simbolo_moneda.Text, fon_mediano, Brushes.Black, 180, conta) 'imprime el importe total

                conta = conta + 20 'da un margen al texto importe
                conta += 5
                e.Graphics.DrawString("             VALIDO HASTA: " & fechalistados2.Text, fon_mini, Brushes.Black, 10, conta)

                conta = conta + 25 'da un margen al texto 
                e.Graphics.DrawString("               GRACIAS POR SU VISITA", fon_mini, Brushes.Black, 10, conta)
                conta = conta + 25
            Case "2"
                e.Graphics.DrawString("CUPONE MONTANT TOTAL:", fon_mediano, Brushes.Black, 10, conta) 'texto de importe total

                e.Graphics.DrawString(importe_vale.Text & " " & Form1.simbolo_moneda.Text, fon_mediano, Brushes.Black, 180, conta) 'imprime el importe total

                conta = conta + 20 'da un margen al texto importe
                conta += 5
                e.Graphics.DrawString("             VALABLE JUSQU'AU: " & fechalistados2.Text, fon_mini, Brushes.Black, 10, conta)

                conta = conta + 25 'da un margen al texto 
                e.Graphics.DrawString("               MERCI DE VOTRE VISITE", fon_mini, Brushes.Black, 10, conta)
                conta = conta + 25
            Case "3"
                e.Graphics.DrawString("TOTAL AMOUNT VOUCHER:", fon_mediano, Brushes.Black, 10, conta) 'texto de importe total

                e.Graphics.DrawString(importe_vale.Text & "" & Form1.simbolo_moneda.Text, fon_mediano, Brushes.Black, 180, conta) 'imprime el importe total

                conta = conta + 20 'da un margen al texto importe
                conta += 5
                e.Graphics.DrawString("Valid:" & fechalistados2.Text, fon_mini, Brushes.Black, 10, conta)

                conta = conta + 25 'da un margen al texto 
                e.Graphics.DrawString("THANKS FOR YOUR VISIT", fon_mini, Brushes.Black, 10, conta)
                conta = conta + 25
            Case Else
                e.Graphics.DrawString("TOTAL IMPORTE VALE:", fon_mediano, Brushes.Black, 10, conta) 'texto de importe total
                e.Graphics.DrawString(importe_vale.Text & " " & Form1.simbolo_moneda.Text, fon_mediano, Brushes.Black, 180, conta) 'imprime el importe total
                conta = conta + 20 'da un margen al texto importe
                conta += 5
                e.Graphics.DrawString("             VALIDO HASTA: " & fechalistados2.Text, fon_mini, Brushes.Black, 10, conta)
                conta = conta + 25 'da un margen al texto 
                e.Graphics.DrawString("               GRACIAS POR SU VISITA", fon_mini, Brushes.Black, 10, conta)
                conta = conta + 25
        End Select
        e.Graphics.DrawString("D-TPV v." & Form1.ver.Text, fon_peque, Brushes.Black, 40, conta)

        conta = conta + 10 'espacio entre textos
        ' Case aceptar is Case True. When the setting is off, a single dot is drawn 150 further
        ' down, so the drawn page reaches that far. When it is on, a barcode and its digits are
        ' drawn.
        Select Case My.Settings.impr_ticket_enri
            Case False
                conta += 150
                e.Graphics.DrawString(".", fon_peque, Brushes.Black, 100, conta)
            Case aceptar

                cod_local = tpv.Nlocal.Text 'datos del local
                cod_tpv = tpv.Ntpv.Text 'datos del tpv
                cod_sesion = tpv.Nsesion.Text 'datos de session
                ' num_vale comes from n_vale before guardar_vale moves it on, so it matches the
                ' printed number.
                num_vale = Int(n_vale.Text) 'numero de vale sin ceros a la izquierda
                importe_digitos = Replace(importetot, ".", "") 'quita el punto al precio total
                importe_digitos = Replace(importe_digitos, ",", "") 'quita la coma en el precio total

                ' Each field is padded with leading zeros but never cut. For example, shop 1, till
                ' 3, session 25, voucher 7 and amount 12.5 give 01, 03, 0025, 0007 and 00125, and
                ' together 01030025000700125. Longer values widen their field and move the fields
                ' after it.
                While Len(cod_local) < 2 'si el local está por debajo de dos digitos
                    cod_local = "0" & cod_local
                End While

                While Len(cod_tpv) < 2 'si el tpv está por debajo de dos digitos
                    cod_tpv = "0" & cod_tpv
                End While

                While Len(cod_sesion) < 4 'si el session está por debajo de 4 digitos
                    cod_sesion = "0" & cod_sesion
                End While

                While Len(num_vale) < 4 'si el vale esta por debajo de 4 digitos
                    num_vale = "0" & num_vale
                End While

                While Len(importe_digitos) < 5 'si el precio total esta por debajo de 5 digitos
                    importe_digitos = "0" & importe_digitos
                End While
                Dim BC As New BarCode128 'declara el método para generar el código de barras
                BC.GenerarBarrasImpresora(cod_local & cod_tpv & cod_sesion & num_vale & importe_digitos, tipo_codigo, -1, 2, 10, 250, False, "System", 4)

                numero = 25
                indice = 1
                ' The bars start 5 below the cursor at x 10. Each one is 25 high, and every line
                ' moves x along by 1.
                posicionY1 = conta + 5
                posicion = 10

                sinLineas = New System.Drawing.Pen(System.Drawing.Color.White, 2)  'dibuja las líneas
                conLineas = New System.Drawing.Pen(System.Drawing.Color.Black, 2)  'dibuja las líneas

                ' Each digit of etiquetas.patron_barras is a run width. Odd positions draw black
                ' lines and even positions draw white lines. For example, a pattern starting 21
                ' draws black at x 10 and 11, then white at 12.
                For letranum = 1 To Len(etiquetas.patron_barras)
                    For caracter = 1 To Val(Mid(etiquetas.patron_barras, letranum, 1)) 'el dígito indica el ancho de la barra
                        If letranum Mod 2 = 0 Then 'posición par: espacio en blanco
                            e.Graphics.DrawLine(sinLineas, posicion, posicionY1, posicion, posicionY1 + numero)
                        Else 'posición impar: barra negra
                            e.Graphics.DrawLine(conLineas, posicion, posicionY1, posicion, posicionY1 + numero) 'dibuja una linea negra
                        End If
                        posicion += indice 'se le suma uno a la posición x de la línea
                    Next
                Next
                ' The digits are printed 40 below the cursor, just under the 25-high bars that
                ' start 5 below it.
                conta += 40
                e.Graphics.DrawString(cod_local & cod_tpv & cod_sesion & num_vale & importe_digitos, fon_mini, Brushes.Black, 50, conta)

        End Select
        conta += 10
        ' A voucher is always one page, so printing ends after this call.
        e.HasMorePages = False
    End Sub

    Private Sub DataGrid4_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick

    End Sub
End Class
