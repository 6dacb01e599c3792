''' <summary>
''' A filter dialog that gathers search choices and passes them to Form1.showgrid4. The choices are
''' a shop, a terminal, a vendor, a client and a check box. The date boxes can't be typed into:
''' clicking one shows a month calendar, which writes the chosen day into the box as yyyy-MM-dd and
''' hides when it loses focus. Load and the shop combo fill the terminal list, and llenar_vendedores
''' fills the vendor list from the camareros table. The search button works out the client code,
''' calls showgrid4 and Tickets_ventas_de_clientes.sacar_totales in that order, and then hides the
''' dialog.
''' </summary>
Public Class Filtro_busqueda_ALBARANES_TICKETS_de_clientes

    Private Sub fechalistados1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress
        ' Setting KeyChar to ChrW(0) swallows every key, so the box's text only ever comes from
        ' calendar MC1 in yyyy-MM-dd form.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub fechalistados1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.TextChanged

    End Sub

    Private Sub fechalistados2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistados2.Click
        MC2.Visible = True
    End Sub

    Private Sub fechalistados2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados2.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub usuarioslistados_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles usuarioslistados.KeyPress
        ' Swallowing keys keeps the terminal list to its own items, so Val of its text stays a
        ' valid id or 0.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub MC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' DateChanged also fires while the user moves through the calendar, so the box follows the
        ' highlighted day and not only a confirmed one.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateSelected
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        ' Hiding on focus loss closes the calendar as soon as the user clicks elsewhere.
        MC2.Visible = False
    End Sub

    Private Sub MC1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateSelected
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub


    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Index 0 is the "all shops" entry. Any other entry passes the leading number of its text,
        ' so "12 Centro" gives 12.
        If ComboBox1.SelectedIndex <> 0 Then
            Form1.llenartpv_list(Val(ComboBox1.Text))
        Else
            usuarioslistados.Items.Clear()

            ' Values "1", "2" and "3" choose Spanish, French and English, and any other value
            ' falls back to Spanish.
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

            ' Selecting the single "all" entry makes Val(usuarioslistados.Text) give 0 in the
            ' search.
            usuarioslistados.SelectedIndex = 0

        End If
    End Sub


    ''' <summary>
    ''' Puts a localized "all" entry at index 0, then each nombre from camareros in reader order.
    ''' The index passed to showgrid4 is therefore 0 for all vendors, and otherwise the row's
    ''' position plus one.
    ''' </summary>
    Sub llenar_vendedores()

        vendedor.Items.Clear()
        Select Case My.Settings.idioma
            Case "1"
                vendedor.Items.Add("Todos los Vendedores")
            Case "2"
                vendedor.Items.Add("Tous les vendeurs")
            Case "3"
                vendedor.Items.Add("All Vendors")
            Case Else
                vendedor.Items.Add("Todos los Vendedores")
        End Select

        vendedor.SelectedIndex = 0

        ' Opening an already open connection throws, so the shared connection is closed first.
        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
        Form1.dbCon.Open()
        Dim miComando As MySql.Data.MySqlClient.MySqlCommand
        miComando = New MySql.Data.MySqlClient.MySqlCommand
        miComando.Connection = Form1.dbCon
        miComando.CommandText = "SELECT * FROM camareros"
        miComando.CommandType = System.Data.CommandType.Text
        Dim dr As IDataReader
        Try
            dr = miComando.ExecuteReader
        Catch
            ' On a query error the list keeps only the "all" entry.
            MsgBox("Error " & Err.Description)

            Exit Sub
        End Try

        While dr.Read
            vendedor.Items.Add(dr.Item("nombre"))
        End While

        dr = Nothing

        Form1.dbCon.Close()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        realizar_busqueda_filtrada()
    End Sub


    Sub realizar_busqueda_filtrada()
        Dim largo As Integer
        Dim i As Integer
        Dim cadena2 As String
        Dim codigo_cliente As String
        ' The client code is the selected item's text up to its first space, so "125 ABC" gives
        ' "125". Index 0 sends "0" for all clients.
        If Me.cliente.SelectedIndex > 0 Then
            largo = Len(Me.cliente.SelectedItem.ToString)
            For i = 1 To largo
                cadena2 = Mid(Me.cliente.SelectedItem.ToString, i, 1)
                If cadena2 = " " Then
                    Dim largo2 As Integer = i - 1
                    codigo_cliente = Mid(Me.cliente.SelectedItem.ToString, 1, largo2)
                    Exit For
                End If
            Next
        Else
            codigo_cliente = "0"
        End If

        ' The shop and terminal are passed as their ids (the "all" entries give 0), the vendor
        ' list by position. CBool of CheckState gives True for both Checked and Indeterminate.
        Form1.showgrid4(Val(ComboBox1.Text), Val(usuarioslistados.Text), vendedor.SelectedIndex, codigo_cliente, CBool(CheckBox1.CheckState))
        ' Totals are recomputed only after showgrid4 has refilled the grid.
        Tickets_ventas_de_clientes.sacar_totales()

        ' Hiding instead of closing keeps the instance and its choices for the next time it is
        ' shown.
        Me.Hide()


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Cancel hides the dialog without searching and leaves the current choices in place.
        Me.Hide()
    End Sub

    Private Sub Filtro_busqueda_ALBARANES_TICKETS_de_clientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load runs on the first showing. Because both buttons only hide the form, the lists are
        ' built once here.
        usuarioslistados.Items.Clear()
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

        usuarioslistados.SelectedIndex = 0

        Me.llenar_vendedores()

    End Sub
End Class
