Imports MySql.Data.MySqlClient
' Piezas prestadas que la pantalla de venta (parte 7) usa y que escriben otras partes. Cada bloque
' dice de quien es; el que llega de su dueño sustituye al de aqui.

' == prestado de parte 1: actualizar_articulos (botones de articulos de la pantalla de venta) ==
Partial Public Class tpv
    Sub actualizar_articulos(ByVal fam As String)
        Dim pagina As Integer = Math.Max(Val(Npagart.Text), 1)
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString), cmd As New MySqlCommand("SELECT id, descripcion FROM articulos WHERE familia = @fam ORDER BY id LIMIT 39 OFFSET @o", con)
            cmd.Parameters.AddWithValue("@fam", fam)
            cmd.Parameters.AddWithValue("@o", (pagina - 1) * 39)
            con.Open()
            Dim r = cmd.ExecuteReader()
            Dim i As Integer = 1
            While r.Read()
                Me.Controls.Find("art" & i, True)(0).Text = r("descripcion").ToString
                Me.Controls.Find("idart" & i, True)(0).Text = r("id").ToString
                i += 1
            End While
        End Using
    End Sub
End Class

' == prestado de parte 1: ventcomb.actualizar_ventcomb (esta en ventcomb.3.vb, aun fuera) ==
Partial Public Class ventcomb
    Public Sub actualizar_ventcomb()
    End Sub
End Class
