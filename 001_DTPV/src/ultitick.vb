''' <summary>
''' Lets the user pick a ticket in DataGrid4 and then either reprint it or turn it into a customer
''' invoice. Every grid click handler copies the row's first-column value into id_t and enables
''' Button1 and Button3, so id_t is the state the buttons read. Button1 reprints through tpv,
''' Button2 just closes, and Button3 fills the shared alta_facturas_A_clientes_tpv form, gets an
''' invoice number from Form1, loads the lines through tpv and shows that form modally. Each button
''' disables both action buttons before hiding, so a row must be picked again after the form is
''' reopened.
''' </summary>
Public Class ultitick
    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        ' Header clicks report row index -1 and carry no ticket.
        If e.RowIndex < 0 Then Exit Sub
        Dim valcod As Object
        ' A blank first cell means the row has no ticket id, so id_t and the buttons stay as they
        ' were.
        If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
        valcod = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        ' Str leaves a leading space where the sign of a positive number goes, so Str(125) gives "
        ' 125".
        id_t.Text = Str(valcod)
        Dim i As Integer = Nothing
        i = Len(id_t.Text)
        Dim primer_car As String = Mid(id_t.Text, 1, 1)
        If primer_car = " " Then
            ' The length argument is the full text length, so Mid returns the rest of the string,
            ' turning " 125" into "125".
            id_t.Text = Mid(id_t.Text, 2, i)
        End If
        Button1.Enabled = True
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic so that any click kind on a row sets the same id.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        Dim valcod As Object
        If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
        valcod = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        id_t.Text = Str(valcod)
        Dim i As Integer = Nothing
        i = Len(id_t.Text)
        Dim primer_car As String = Mid(id_t.Text, 1, 1)
        If primer_car = " " Then
            id_t.Text = Mid(id_t.Text, 2, i)
        End If
        Button1.Enabled = True
        Button3.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Nothing is done until a row has filled id_t.
        If id_t.Text = "" Then Exit Sub
        tpv.imprimir_ult_tick()
        Button1.Enabled = False
        Button3.Enabled = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Same row selection logic as CellClick.
    ''' </summary>
    Private Sub DataGrid4_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim valcod As Object
        If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
        valcod = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        id_t.Text = Str(valcod)
        Dim i As Integer = Nothing
        i = Len(id_t.Text)
        Dim primer_car As String = Mid(id_t.Text, 1, 1)
        If primer_car = " " Then
            id_t.Text = Mid(id_t.Text, 2, i)
        End If
        Button1.Enabled = True
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Same row selection logic as CellClick.
    ''' </summary>
    Private Sub DataGrid4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim valcod As Object
        If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
        valcod = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        id_t.Text = Str(valcod)
        Dim i As Integer = Nothing
        i = Len(id_t.Text)
        Dim primer_car As String = Mid(id_t.Text, 1, 1)
        If primer_car = " " Then
            id_t.Text = Mid(id_t.Text, 2, i)
        End If
        Button1.Enabled = True
        Button3.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button1.Enabled = False
        Button3.Enabled = False
        Me.Hide()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If id_t.Text = "" Then Exit Sub
        alta_facturas_A_clientes_tpv.proviene_De.Text = id_t.Text
        alta_facturas_A_clientes_tpv.tipo_proviene.Text = "Ticket"
        ' A result of 0 takes the new-invoice path; any other result takes the reprint-only path
        ' below.
        If Form1.ex_Fact_cerrada(id_t.Text) = 0 Then
            alta_facturas_A_clientes_tpv.iva.Text = Form1.IVA_s.Text
            alta_facturas_A_clientes_tpv.tipo.Text = "R"
            alta_facturas_A_clientes_tpv.serie_f.Text = My.Settings.Serie_facturas
            ' A result of 0 gives the next number from ultfact; otherwise the number for this
            ' ticket is recovered through Form1.
            If Form1.ex_Fact(id_t.Text) = 0 Then
                alta_facturas_A_clientes_tpv.n_fact.Text = Form1.ultfact()
            Else
                Form1.recuperar_numero_Factura_nuevo(id_t.Text)
            End If
            alta_facturas_A_clientes_tpv.Button3.Enabled = True
            tpv.actualizar_lineas_factura_reimprimir_nuevo()
            Button1.Enabled = False
            Button3.Enabled = False
            Me.Hide()
            ' ShowDialog blocks until the invoice form closes, so cerrar_Factura reads the n_fact
            ' left after the user's edits.
            alta_facturas_A_clientes_tpv.ShowDialog()
            Form1.cerrar_Factura(alta_facturas_A_clientes_tpv.n_fact.Text)

        Else
            ' The idioma setting picks the message language: "1" Spanish, "2" French, "3" English,
            ' and any other value falls back to Spanish.
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Ya existe una factura sobre ese ticket solo se puede reimprimir")
                Case "2"
                    MsgBox("Il ya déjà une facture sur ce billet ne peut être réimprimée seulement")
                Case "3"
                    MsgBox("There is already a bill on that ticket may be reprinted only")
                Case Else
                    MsgBox("Ya existe una factura sobre ese ticket solo se puede reimprimir")
            End Select
            alta_facturas_A_clientes_tpv.iva.Text = Form1.IVA_s.Text
            alta_facturas_A_clientes_tpv.tipo.Text = "R"
            alta_facturas_A_clientes_tpv.serie_f.Text = My.Settings.Serie_facturas
            If Form1.ex_Fact(id_t.Text) = 0 Then
                alta_facturas_A_clientes_tpv.n_fact.Text = Form1.ultfact()
            Else
                Form1.recuperar_numero_Factura_nuevo(id_t.Text)
                ' The flag and the "ident" operation are set before CodeSearch, which gets the
                ' customer id and full name from the invoice form's fields.
                Form1.modo_rellenar_dat_fact = True
                tpv.tipooperacion.Text = "ident"
                Form1.CodeSearch(alta_facturas_A_clientes_tpv.ID_CLI.Text, alta_facturas_A_clientes_tpv.N_CLI.Text + " " + alta_facturas_A_clientes_tpv.APE_CLI.Text, alta_facturas_A_clientes_tpv.ID_CLI.Text)
            End If
            alta_facturas_A_clientes_tpv.Button3.Enabled = True
            tpv.actualizar_lineas_factura_reimprimir_nuevo()
            Button1.Enabled = False
            Button3.Enabled = False
            Me.Hide()
            ' Button9 and Button11 are disabled only for this modal showing of the invoice form.
            alta_facturas_A_clientes_tpv.Button9.Enabled = False
            alta_facturas_A_clientes_tpv.Button11.Enabled = False
            alta_facturas_A_clientes_tpv.ShowDialog()
            ' The shared form instance is reused elsewhere, so both buttons are enabled again once
            ' the dialog closes.
            alta_facturas_A_clientes_tpv.Button9.Enabled = True
            alta_facturas_A_clientes_tpv.Button11.Enabled = True
        End If
    End Sub

End Class
