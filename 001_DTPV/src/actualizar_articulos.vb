Imports MySql.Data.MySqlClient

''' <summary>
''' Fills the 39 article buttons of a sales screen (artN with idartN beside it) with the articles of
''' a family on the page shown in Npagart. An article can sit in up to ten families (familia,
''' familia2..familia10), each with its own page and position, as alta_articulo stores them.
''' </summary>
Friend Module actualizar_articulos_pantalla
    Sub cargar_articulos_en(ByVal pantalla As Form, ByVal fam As String, ByVal pagina As String)
        Dim sql As String = ""
        For i As Integer = 1 To 10
            Dim n As String = If(i = 1, "", CStr(i))
            If sql <> "" Then sql &= " UNION ALL "
            sql &= "SELECT id, descripcion, imagen, filename, posicion" & n & " AS pos FROM articulos WHERE familia" & n & " = @fam AND pagina" & n & " = @pagina"
        Next
        Dim imagen As New PictureBox
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString), cmd As New MySqlCommand(sql, con)
            cmd.Parameters.AddWithValue("@fam", fam)
            cmd.Parameters.AddWithValue("@pagina", pagina)
            con.Open()
            Using reader = cmd.ExecuteReader()
                While reader.Read()
                    Dim pos As Integer = Val(reader("pos").ToString)
                    If pos < 1 Or pos > 39 Then Continue While
                    Dim boton As Control = pantalla.Controls.Find("art" & pos, True)(0)
                    boton.Text = reader("descripcion").ToString
                    pantalla.Controls.Find("idart" & pos, True)(0).Text = reader("id").ToString
                    boton.Visible = True
                    ' Articles without a picture keep the blank button reset left.
                    If Not IsDBNull(reader("imagen")) Then
                        Try
                            Form1.Bytes_imagen(CType(reader("imagen"), Byte()), reader("filename").ToString, imagen)
                            CType(boton, ButtonBase).Image = imagen.Image
                        Catch ex As Exception
                            Form1.insertar_notificacion("Error cargando imagen ARTICULO ID: " & reader("id") & " Desc. error: " & ex.Message)
                        End Try
                    End If
                End While
            End Using
        End Using
    End Sub
End Module

Partial Public Class tpv
    ''' <summary>The family's articles on page Npagart; sigart/antart page through id_fam.</summary>
    Sub actualizar_articulos(ByVal fam As String)
        id_fam = fam
        reset_articulos()
        cargar_articulos_en(Me, fam, Npagart.Text)
    End Sub
End Class
