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

' == prestado de parte 2: IVAs.reclamado_por / respuesta (IVAs.vb aun fuera de la compilacion) ==
' The caller (listart's VAT button) gets the picked rate's code minus one, as IVAs.vb answers it.
Partial Public Class IVAs
    Public reclamado_por As System.Windows.Forms.Form = Me
    Public respuesta As String

    Private Sub DataGrid4_CellDoubleClick_p1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 OrElse reclamado_por Is Me Then Exit Sub
        respuesta = CStr(CInt(DataGrid4.Rows(e.RowIndex).Cells(0).Value) - 1)
        reclamado_por = Me
        Me.Hide()
    End Sub
End Class
