' A customer lookup dialog. The search button passes the text in que to one of two Form1 grid
' searches, and clicking a grid row reads that customer from the clientes table into the cod,
' nombre, apellidos and telefono boxes over Form1's shared dbCon connection. Button1 hands the
' chosen code and full name to Form1.CodeSearch, then hides this form and f_ident and clears the
' fields. Button2 clears the fields and hides both forms without handing anything over. A cod
' value of "0" marks that no customer is chosen.
Imports MySql.Data.MySqlClient
Public Class busqu_cli

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click


        ' RadioButton1 picks which Form1 search runs, and both get the raw text from que.
        If RadioButton1.Checked = True Then
            Form1.showgridbus_cli_f_iden(que.Text)
        Else
            Form1.showgridbusid_f_iden(que.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs the lookup for the clicked row, on a click, a click on cell content and a double
    ''' click of either. A click on cell content raises both CellClick and CellContentClick, so the
    ''' query runs twice with the same result.
    ''' </summary>
    Private Sub DataGrid1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellClick, DataGrid1.CellContentClick, DataGrid1.CellContentDoubleClick, DataGrid1.CellDoubleClick
        Dim isConOpen As Boolean

        ' Clicks on the header row give a RowIndex of -1, and Rows(-1) would throw.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' get the client id from the selected row
        Dim selection = Me.DataGrid1.Rows(e.RowIndex).Cells(0).Value

        ' A row whose first cell has no id, such as a blank row, has nothing to look up.
        If selection Is Nothing OrElse selection.ToString = "" Then
            Exit Sub
        End If
        Dim id_cliente = Me.DataGrid1.Rows(e.RowIndex).Cells(0).Value

        Dim selectCommand As MySql.Data.MySqlClient.MySqlCommand, results As MySql.Data.MySqlClient.MySqlDataReader

        ' This flag is cleared only when Open fails, so the query runs only on an open connection.
        isConOpen = True

        ' ensure connection is indeed closed
        If Not Form1.dbCon Is Nothing Then
            ' Closing first keeps Open from failing when the connection shared with Form1 was left
            ' open.
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            isConOpen = False
        End Try
        If Not isConOpen Then
            Exit Sub
        End If

        selectCommand = New MySql.Data.MySqlClient.MySqlCommand
        selectCommand.Connection = Form1.dbCon
        selectCommand.CommandText = "SELECT * FROM `clientes` WHERE `ID`=@id;"
        ' The id is bound as a parameter, so the cell value never becomes part of the SQL text.
        selectCommand.Parameters.AddWithValue("@id", id_cliente)
        selectCommand.CommandType = CommandType.Text
        results = selectCommand.ExecuteReader

        Try
            ' If no row matches, the boxes keep their old values. If several match, the last row
            ' read wins.
            While results.Read
                Me.cod.Text = results("id")
                Me.nombre.Text = results("nombre")
                Me.apellidos.Text = results("apellidos")
                Me.telefono.Text = results("telefono")

            End While
        Finally
            ' The reader is closed before the connection, and this runs even if reading a field
            ' throws, so dbCon is free for the next click.
            results.Close()
            selectCommand.Dispose()
            Form1.dbCon.Close()
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A code that is neither empty nor the reset value "0" is taken as a chosen customer.
        If Me.cod.Text <> "" AndAlso Me.cod.Text <> "0" Then

            ' CodeSearch gets the code, then nombre and apellidos joined by one space, then the
            ' code again.
            Form1.CodeSearch(cod.Text, Me.nombre.Text + " " + Me.apellidos.Text, Me.cod.Text)
            Me.Hide()
            f_ident.Hide()


        Else

            ' The idioma setting picks the language: "1" gives Spanish, "2" French and "3"
            ' English, and any other value falls back to Spanish.
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione usuario")
                Case "2"
                    MsgBox("Sélectionner un utilisateur")
                Case "3"
                    MsgBox("Select User")
                Case Else
                    MsgBox("Seleccione usuario")
            End Select
            Exit Sub
        End If

        ' The fields are reset so the next opening starts empty, with cod back to "0", which
        ' Button1 rejects.
        que.Text = ""
        cod.Text = "0"
        nombre.Text = ""
        apellidos.Text = ""
        telefono.Text = ""
        DataGrid1.DataSource = Nothing
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        que.Text = ""
        cod.Text = "0"
        nombre.Text = ""
        apellidos.Text = ""
        telefono.Text = ""
        DataGrid1.DataSource = Nothing
        Me.Hide()
        f_ident.Hide()
    End Sub

    Private Sub busqu_cli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub que_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles que.TextChanged

    End Sub
End Class
