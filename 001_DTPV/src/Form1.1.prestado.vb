Imports MySql.Data.MySqlClient

''' <summary>
''' Form1 members owned by other parts that the articles screens call (minimal versions; the lead
''' reconciles them with the owners').
''' </summary>
Partial Class Form1

    ' parte 2
    Function ulting() As Integer
        Using con As New MySqlConnection(dbCon.ConnectionString), cmd As New MySqlCommand("SELECT IFNULL(MAX(id), 0) + 1 FROM ingredientes", con)
            con.Open()
            Return CInt(cmd.ExecuteScalar())
        End Using
    End Function

    ' parte 2
    Sub Guardar_ingrediente(ByVal cod As String, ByVal archivo As String)
        Using con As New MySqlConnection(dbCon.ConnectionString), cmd As New MySqlCommand("INSERT INTO ingredientes (id, descripcion) VALUES (@id, @d)", con)
            con.Open()
            cmd.Parameters.AddWithValue("@id", cod)
            cmd.Parameters.AddWithValue("@d", altaingredientes.desc.Text)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
