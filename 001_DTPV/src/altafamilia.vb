Imports MySql.Data.MySqlClient
''' <summary>
''' New family: code (next free, from familias), description, group and tax type.
''' </summary>
Public Class altafamilia

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If desc.Text = "" Then
            MsgBox("Introduzca Descripcion de la Familia, por favor")
            Exit Sub
        End If
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString), cmd As New MySqlCommand("INSERT INTO familias (id, descripcion, grupo, iva) VALUES (@id, @d, @g, @i)", con)
            cmd.Parameters.AddWithValue("@id", cod.Text)
            cmd.Parameters.AddWithValue("@d", desc.Text)
            cmd.Parameters.AddWithValue("@g", CStr(Val(grupo.Text)))
            cmd.Parameters.AddWithValue("@i", CStr(iva.SelectedIndex))
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
        Form1.llenarfamilias()
        desc.Text = ""
        cod.Text = Form1.ultfam
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
