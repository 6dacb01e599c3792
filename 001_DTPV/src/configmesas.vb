''' <summary>
''' Form for managing dining rooms (comedores), backed by the MySQL connection shared on
''' Form1.dbCon. The left-hand fields collect a description for a new room, which Form1.nuevocomedor
''' handles. Clicking or double-clicking a row in DataGrid2 looks up that ID in the `comedores`
''' table, fills the edit fields and enables guardep. Pressing guardep hands the edit to
''' Form1.guardarcomedor. Each lookup closes the shared connection, reopens it, reads, and closes it
''' again, so no open state is kept between events.
''' </summary>
Public Class configmesas
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty description blocks creation; the warning language follows My.Settings.idioma,
        ' where "1" is Spanish, "2" French, "3" English, and any other value falls back to
        ' Spanish.
        If descdepartamento.Text = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Introduzca Descripdion del Comedor, por favor")
                Case "2"
                    MsgBox("Entrez le Descripdion à manger, s'il vous plaît")
                Case "3"
                    MsgBox("Enter the Dining Descripdion, please")
                Case Else
                    MsgBox("Introduzca Descripdion del Comedor, por favor")
            End Select

        Else
            Form1.nuevocomedor()
            ' Both entry fields are cleared after the call returns, so the next room starts from
            ' empty fields.
            coddepartamento.Text = ""
            descdepartamento.Text = ""
        End If
    End Sub

    Private Sub DataGrid2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid2.CellClick
        ' Clicks on the column header arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' 0: estoy en la primera columna. 1 etoy en la segunda
        ' e.RowIndex Con esto controlo la fila en la que estoy
        Dim aux As Object
        aux = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        ' Column 0 holds the room ID; a row whose first cell turns into empty text has nothing to
        ' look up.
        If aux.ToString = "" Then
            Exit Sub
        End If

        Dim id As Object
        Dim conectado As Boolean

        id = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        conectado = True
        ' The connection is shared with Form1, so it is closed first; opening a connection that is
        ' already open raises an error.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        ' Only MySqlException is caught here; on failure the message is shown and the edit fields
        ' keep their previous values.
        Try
            Form1.dbCon.Open()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MsgBox(ex.Message)
            conectado = False
            Exit Sub
        End Try
        Dim comando As MySql.Data.MySqlClient.MySqlCommand
        comando = New MySql.Data.MySqlClient.MySqlCommand
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM `comedores` WHERE `ID`=@id;"
        ' Str turns a numeric ID such as 7 into " 7", with a leading space for the sign. The value
        ' travels as a parameter, not as part of the SQL text.
        comando.Parameters.AddWithValue("@id", Str(id))
        comando.CommandType = CommandType.Text
        Dim reader As System.Data.IDataReader = comando.ExecuteReader()
        ' Each returned row overwrites the edit fields, so if several rows matched, the last one
        ' read would be the one shown. guardep is enabled only once a row has been loaded.
        While (reader.Read())
            Try
                coddepartamenton.Text = reader("ID")
                descdepartamenton.Text = reader("descripcion")
                guardep.Enabled = True
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' Leaving here skips the Close below; the Close at the start of the next lookup
                ' resets the shared connection.
                Exit Sub
            End Try
        End While
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Same lookup as CellClick. Clicking on cell content raises both events, so this query runs a
    ''' second time with the same ID.
    ''' </summary>
    Private Sub DataGrid2_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid2.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' 0: estoy en la primera columna. 1 etoy en la segunda
        ' e.RowIndex Con esto controlo la fila en la que estoy
        Dim aux As Object
        aux = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        If aux.ToString = "" Then
            Exit Sub
        End If

        Dim id As Object
        Dim conectado As Boolean

        id = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        conectado = True
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MsgBox(ex.Message)
            conectado = False
            Exit Sub
        End Try
        Dim comando As MySql.Data.MySqlClient.MySqlCommand
        comando = New MySql.Data.MySqlClient.MySqlCommand
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM `comedores` WHERE `ID`=@id;"
        comando.Parameters.AddWithValue("@id", Str(id))
        comando.CommandType = CommandType.Text
        Dim reader As System.Data.IDataReader = comando.ExecuteReader()
        While (reader.Read())
            Try
                coddepartamenton.Text = reader("ID")
                descdepartamenton.Text = reader("descripcion")
                guardep.Enabled = True
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        End While
        Form1.dbCon.Close()
    End Sub

    Private Sub guardep_Click(sender As Object, e As EventArgs) Handles guardep.Click
        ' Saving checks the edit description, not the new-entry one, so a loaded room cannot be
        ' saved with a blank description.
        If descdepartamenton.Text = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Introduzca Descripcion del comedor, por favor")
                Case "2"
                    MsgBox("Entrez Description de la chambre, s'il vous plaît")
                Case "3"
                    MsgBox("Enter Description of room, please")
                Case Else
                    MsgBox("Introduzca Descripcion del comedor, por favor")
            End Select
        Else
            Form1.guardarcomedor()
        End If
    End Sub

    ''' <summary>
    ''' Double-click handlers repeat the same lookup, so the edit fields load however the row is
    ''' picked.
    ''' </summary>
    Private Sub DataGrid2_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid2.CellContentDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' 0: estoy en la primera columna. 1 etoy en la segunda
        ' e.RowIndex Con esto controlo la fila en la que estoy
        Dim aux As Object
        aux = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        If aux.ToString = "" Then
            Exit Sub
        End If

        Dim id As Object
        Dim conectado As Boolean

        id = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        conectado = True
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MsgBox(ex.Message)
            conectado = False
            Exit Sub
        End Try
        Dim comando As MySql.Data.MySqlClient.MySqlCommand
        comando = New MySql.Data.MySqlClient.MySqlCommand
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM `comedores` WHERE `ID`=@id;"
        comando.Parameters.AddWithValue("@id", Str(id))
        comando.CommandType = CommandType.Text
        Dim reader As System.Data.IDataReader = comando.ExecuteReader()
        While (reader.Read())
            Try
                coddepartamenton.Text = reader("ID")
                descdepartamenton.Text = reader("descripcion")
                guardep.Enabled = True
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        End While
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Same lookup again for a double-click anywhere in the cell, including outside its content.
    ''' </summary>
    Private Sub DataGrid2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid2.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' 0: estoy en la primera columna. 1 etoy en la segunda
        ' e.RowIndex Con esto controlo la fila en la que estoy
        Dim aux As Object
        aux = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        If aux.ToString = "" Then
            Exit Sub
        End If

        Dim id As Object
        Dim conectado As Boolean

        id = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        conectado = True
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MsgBox(ex.Message)
            conectado = False
            Exit Sub
        End Try
        Dim comando As MySql.Data.MySqlClient.MySqlCommand
        comando = New MySql.Data.MySqlClient.MySqlCommand
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM `comedores` WHERE `ID`=@id;"
        comando.Parameters.AddWithValue("@id", Str(id))
        comando.CommandType = CommandType.Text
        Dim reader As System.Data.IDataReader = comando.ExecuteReader()
        While (reader.Read())
            Try
                coddepartamenton.Text = reader("ID")
                descdepartamenton.Text = reader("descripcion")
                guardep.Enabled = True
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        End While
        Form1.dbCon.Close()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Hide keeps the form instance, so field values and guardep's enabled state remain when it
        ' is shown again.
        Me.Hide()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        ' The new-entry description box is passed to entrdat.entdatos along with this form and 0.
        entrdat.entdatos(descdepartamento, Me, 0)
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        ' Same call as PictureBox5, but targeting the edit description box of the loaded room.
        entrdat.entdatos(descdepartamenton, Me, 0)
    End Sub

    Private Sub configmesas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
