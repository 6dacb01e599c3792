Imports MySql.Data.MySqlClient
''' <summary>
''' Adds stock to the ingredient of one article (the article just saved by alta_articulo) in the
''' shop held in nlocal, and writes the history row, as Añadir_Stock_cb does by barcode.
''' </summary>
Public Class añadir_estock_ref_desc
    ''' <summary>
    ''' "0" means no ingredient. Button1_Click refuses to touch stock while this holds "0" or "".
    ''' </summary>
    Dim id_ing As String = "0"

    Sub carga_Datos_Art(ByVal id As String)
        ' The fields are reset before the lookup, so an id with no article leaves desc at "-" and
        ' id_ing at "0".
        id_ing = "0"
        desc.Text = "-"
        cantidad.Text = ""
        Dim t = Form1.tabla_sql("SELECT * FROM articulos WHERE id = @id;", "@id", id)
        If t.Rows.Count > 0 Then
            desc.Text = t.Rows(0)("descripcion")
            id_ing = t.Rows(0)("ingrediente").ToString
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty quantity counts as one unit.
        If cantidad.Text = "" Then cantidad.Text = "1"
        If id_ing = "" Or id_ing = "0" Then
            MsgBox("El articulo no tiene ingrediente asociado para el stock")
            Exit Sub
        End If
        Dim columna As String = "stock"
        ' Shops 2 to 9 use their own column, so nlocal "5" gives stock5. The Len check keeps the
        ' column name to one character, and "1", "10" or empty text fall back to stock.
        If nlocal.Text >= "2" And nlocal.Text <= "9" And Len(nlocal.Text) = 1 Then columna = "stock" & nlocal.Text
        ' A separate connection built from the shared connection string, so Form1.dbCon is not
        ' opened or closed here.
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString), cmd As New MySqlCommand()
            con.Open()
            cmd.Connection = con
            cmd.CommandText = "SELECT descripcion, " & columna & " FROM ingredientes WHERE id = @id;"
            cmd.Parameters.AddWithValue("@id", id_ing)
            Dim descripcion_ingrediente As String = ""
            Dim stock As String = "0"
            Using reader = cmd.ExecuteReader()
                ' If no ingredient matches, stock stays "0" and the description stays empty, and
                ' the UPDATE below matches no row.
                While reader.Read()
                    descripcion_ingrediente = reader(0).ToString
                    stock = reader(1).ToString
                End While
            End Using
            ' A NULL stock reads as "" and counts as zero.
            If stock = "" Then stock = "0"
            cmd.CommandText = "UPDATE ingredientes SET " & columna & " = @valor WHERE id = @id;"
            ' The new stock is old plus quantity: stock 12 and cantidad 3 write "15". CDbl throws
            ' on quantity text that is not a number.
            cmd.Parameters.AddWithValue("@valor", CStr(CDbl(stock) + CDbl(cantidad.Text)))
            cmd.ExecuteNonQuery()
            ' Cleared because the INSERT adds @id again with the same command.
            cmd.Parameters.Clear()
            cmd.CommandText = "INSERT INTO Incrementos_De_Stock (id_ingrediente, nombre_ingrediente, cantidad_incrementada_ingrediente, local, fecha) VALUES (@id, @nombre, @cantidad, @local, @fecha)"
            cmd.Parameters.AddWithValue("@id", id_ing)
            cmd.Parameters.AddWithValue("@nombre", descripcion_ingrediente)
            cmd.Parameters.AddWithValue("@cantidad", cantidad.Text)
            cmd.Parameters.AddWithValue("@local", nlocal.Text)
            ' Only the date is stored, with no time.
            cmd.Parameters.AddWithValue("@fecha", Format(Now.Date, "yyyy-MM-dd"))
            cmd.ExecuteNonQuery()
        End Using
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
