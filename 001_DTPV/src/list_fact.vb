' Lists invoices filtered by shop, terminal, client and a flag, then totals the listed invoices.
' ComboBox1 drives the terminal list through Form1.llenartpv_listfact, and the client list is
' loaded from the clientes table when the form loads. Button1 hands the filters to
' Form1.showgridfact and then totals DataGrid4's rows. Every query shares Form1.dbCon, which is
' closed and reopened before each use. The date boxes are read-only and are filled only from the
' MC1 and MC2 calendars.
Imports MySql.Data.MySqlClient
Public Class list_fact

    ''' <summary>
    ''' Choosing a specific shop rebuilds the terminals for that shop, while choosing "all" reduces
    ''' the terminal list to a single language-dependent "all" entry.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Index 0 is the "all" entry. Any other shop is passed on as its id (the number its
        ' entry starts with).
        If ComboBox1.SelectedIndex <> 0 Then

            ' Val reads only the leading digits, so an entry "12 Centro" passes 12.
            Form1.llenartpv_listfact(Val(ComboBox1.Text))

        Else
            ' The list is cleared first so that switching back to "all" repeatedly never stacks
            ' duplicate entries.
            usuarioslistados.Items.Clear()

            'Comprobacion idioma de la aplicacion

            Select Case My.Settings.idioma

                ' idioma "1", "2" and "3" pick Spanish, French and English; any other value falls
                ' back to the Spanish label.
                Case "1"  'Idioma español

                    usuarioslistados.Items.Add("Todas las TPV")

                Case "2"  'Idioma frances

                    usuarioslistados.Items.Add("Tous les POS")

                Case "3"  'Idioma ingles

                    usuarioslistados.Items.Add("All POS")

                Case Else   'Idioma defecto

                    usuarioslistados.Items.Add("Todas las TPV")

            End Select

            ' Index 0 is selected so the terminal list always has a selection, since the search
            ' passes the chosen terminal.
            usuarioslistados.SelectedIndex = 0

        End If

    End Sub

    ' Evento producido al cargar
    Private Sub listarqueos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load applies the same "all terminals" reset as the shop handler, then fills the clients;
        ' ComboBox1 is not filled here.
        usuarioslistados.Items.Clear()

        'Comprobacion idioma de la aplicacion

        Select Case My.Settings.idioma

            Case "1"  'Idioma español

                usuarioslistados.Items.Add("Todas las TPV")

            Case "2"  'Idioma frances

                usuarioslistados.Items.Add("Tous les POS")

            Case "3"  'Idioma ingles

                usuarioslistados.Items.Add("All POS")

            Case Else   'Idioma defecto

                usuarioslistados.Items.Add("Todas las TPV")

        End Select


        ' With the label selected, Val(usuarioslistados.Text) in Button1 yields 0, because the
        ' label starts with no digits.
        usuarioslistados.SelectedIndex = 0

        llenar_clientes()

    End Sub

    Private Sub vendedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles vendedor.KeyPress
        ' Replacing the key with ChrW(0) discards typed input, so this box changes only through
        ' its dropdown.
        e.KeyChar = Microsoft.VisualBasic.ChrW(0)
    End Sub

    Private Sub fechalistados1_Click(sender As Object, e As EventArgs) Handles fechalistados1.Click
        ' The calendar stays open until it loses focus (see MC1_LostFocus).
        MC1.Visible = True
    End Sub

    Private Sub fechalistados1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fechalistados1.KeyPress
        ' Typing is blocked here too, so the date text can only come from MC1.
        e.KeyChar = Microsoft.VisualBasic.ChrW(0)
    End Sub

    Private Sub fechalistados1_TextChanged(sender As Object, e As EventArgs) Handles fechalistados1.TextChanged

    End Sub

    Private Sub fechalistados2_Click(sender As Object, e As EventArgs) Handles fechalistados2.Click
        MC2.Visible = True
    End Sub

    Private Sub fechalistados2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fechalistados2.KeyPress
        e.KeyChar = Microsoft.VisualBasic.ChrW(0)
    End Sub

    Private Sub usuarioslistados_KeyPress(sender As Object, e As KeyPressEventArgs) Handles usuarioslistados.KeyPress
        e.KeyChar = Microsoft.VisualBasic.ChrW(0)
    End Sub

    Private Sub MC1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MC1.DateChanged
        ' e.Start is the first day of the picked range, written as a dash-separated four-digit
        ' year, two-digit month and two-digit day.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MC2.DateChanged
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = Microsoft.VisualBasic.ChrW(0)
    End Sub
    ''' <summary>
    ''' Rebuilds the client list: the language-dependent "all" entry at index 0, then one entry per
    ''' clientes row. Button1 passes the selected text, so a client is identified by its displayed
    ''' name.
    ''' </summary>
    Public Sub llenar_clientes()

        vendedor.Items.Clear()


        'Comprobacion idioma de la aplicacion

        Select Case My.Settings.idioma

            Case "1"  'Idioma español

                vendedor.Items.Add("Todos los Clientes")

            Case "2"  'Idioma frances

                vendedor.Items.Add("Tous les clients")

            Case "3"  'Idioma ingles

                vendedor.Items.Add("All Clients")

            Case Else   'Idioma defecto

                vendedor.Items.Add("Todos los Clientes")

        End Select


        vendedor.SelectedIndex = 0


        ' The shared connection is closed before Open, because MySqlConnection.Open throws if the
        ' connection is already open.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()


        Dim vendedores As IDataReader
        Dim com As MySqlCommand
        com = New MySqlCommand
        com.Connection = Form1.dbCon
        com.CommandText = "SELECT * FROM clientes"
        com.CommandType = CommandType.Text

        Try

            ' If the query fails, the error is shown and the list keeps only the "all" entry.
            vendedores = com.ExecuteReader()
        Catch
            MsgBox("Error " & Err.Description)
            Form1.dbCon.Close()
            Exit Sub
        End Try


        Do While vendedores.Read()

            ' Name and surname are joined with one space, so nombre "A" and apellidos "B" give "A
            ' B".
            vendedor.Items.Add(vendedores("nombre") & " " & vendedores("apellidos"))

        Loop

        vendedores = Nothing
        Form1.dbCon.Close()

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The shop and terminal are passed as their ids ("Todos" and "Todas las TPV" give 0), the
        ' client as its displayed text, and the checkbox as a CheckState rather than a Boolean.
        Form1.showgridfact(Val(ComboBox1.Text), Val(usuarioslistados.Text), vendedor.SelectedItem.ToString, CheckBox1.CheckState)

        ' Button2 becomes usable only after a search has filled the grid.
        Button2.Enabled = True

        sacar_totales()

    End Sub

    ''' <summary>
    ''' Treats column 0 of each grid row as an invoice ID, looks that ID up in facturas, and sums
    ''' its base, VAT and amount. The labels are reset to "0" first, so an empty grid shows zeros.
    ''' </summary>
    Private Sub sacar_totales()
        Dim i As Integer
        Dim contador As Integer
        Dim total As Double
        Dim base As Double
        Dim iva As Double

        totfac.Text = "0"
        totbi.Text = "0"
        totii.Text = "0"
        toti.Text = "0"


        ' RowCount is kept as a String; the comparison and the loop bound convert it back to a
        ' number.
        Dim cant As String = DataGrid4.RowCount

        If cant = 0 Then

            Exit Sub

        End If

        ' These refresh calls run only when the grid has rows, once per totals pass and before the
        ' per-row queries.
        Modtick.llenarlocales()
        Modtick.llenar_cliente()
        Modtick.llenar_vendedores()

        Form1.llenartpv_mod()

        ' Each row runs its own query on a freshly reopened connection.
        For i = 0 To cant - 1

            Dim id As Object
            Dim valido As Boolean

            id = DataGrid4.Rows(i).Cells(0).Value
            valido = True

            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()

            End If
            ' Abre la conexión con la Base de Datos

            ' Crear el objeto Comando para ejecutar sentencias SQL


            Try
                Form1.dbCon.Open()
            Catch ex As MySqlException
                ' Si se produce un error, mostrar mensaje
                MsgBox(ex.Message)

                valido = False
                ' Leaving here skips the label updates, so the labels keep the "0" set above.
                Exit Sub
            End Try

            Dim com As New MySqlCommand
            com.Connection = Form1.dbCon
            com.CommandText = "SELECT * FROM `facturas` WHERE `ID`=@id;"
            com.Parameters.AddWithValue("@id", id)
            com.CommandType = CommandType.Text


            Dim lector_factura As IDataReader
            lector_factura = com.ExecuteReader()
            Do While lector_factura.Read()

                base = base + lector_factura("base_imponible")
                iva = iva + lector_factura("importe_iva")
                total = total + lector_factura("importe")
                ' contador counts the matching facturas rows, not the grid rows: an ID with no
                ' invoice adds nothing, and three rows that each match one invoice give 3.
                contador = contador + 1

            Loop

        Next

        ' The numbers are converted to text implicitly, using the current culture's number format.
        totfac.Text = contador
        totbi.Text = base
        totii.Text = iva
        toti.Text = total


        Form1.dbCon.Close()
    End Sub

    Private Sub DataGrid4_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellClick


    End Sub

    Private Sub DataGrid4_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick

    End Sub

    Private Sub DataGrid4_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick

    End Sub

    Private Sub DataGrid4_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Hide keeps the form instance, so the chosen filters and the grid remain when it is shown
        ' again.
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub
End Class
