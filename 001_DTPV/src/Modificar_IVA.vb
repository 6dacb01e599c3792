Imports MySql.Data.MySqlClient
''' <summary>
''' Changes the rate of the tax type that IVAs put in cod.
''' </summary>
Public Class Modificar_IVA

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(tipo_iva.Text) Then
            MsgBox("Introduzca el Tipo de IVA, por favor")
            Exit Sub
        End If
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString), cmd As New MySqlCommand("UPDATE tipos_de_iva SET tipo = @t WHERE ID = @id", con)
            cmd.Parameters.AddWithValue("@id", cod.Text)
            cmd.Parameters.AddWithValue("@t", tipo_iva.Text)
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
        Form1.llenar_ivas_ivas()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
