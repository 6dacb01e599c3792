Imports MySql.Data.MySqlClient
''' <summary>
''' Edits the family whose code familias puts in cod; Timer1 loads it once the window is up.
''' </summary>
Public Class listfam

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        cargar()
    End Sub

    ''' <summary>Shows the stored description, group and tax type of the family in cod.</summary>
    Sub cargar()
        Dim t As New DataTable
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString), cmd As New MySqlCommand("SELECT descripcion, grupo, iva FROM familias WHERE id = @id", con)
            cmd.Parameters.AddWithValue("@id", cod.Text)
            Call New MySqlDataAdapter(cmd).Fill(t)
        End Using
        If t.Rows.Count = 0 Then Exit Sub
        desc.Text = t.Rows(0)("descripcion").ToString
        grupo.SelectedIndex = -1
        For i As Integer = 0 To grupo.Items.Count - 1
            If Val(grupo.Items(i)) = Val(t.Rows(0)("grupo").ToString) Then grupo.SelectedIndex = i
        Next
        If Val(t.Rows(0)("iva").ToString) < iva.Items.Count Then iva.SelectedIndex = Val(t.Rows(0)("iva").ToString)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If desc.Text = "" Then
            MsgBox("Introduzca Descripcion de la Familia, por favor")
            Exit Sub
        End If
        Using con As New MySqlConnection(Form1.dbCon.ConnectionString), cmd As New MySqlCommand("UPDATE familias SET descripcion = @d, grupo = @g, iva = @i WHERE id = @id", con)
            cmd.Parameters.AddWithValue("@id", cod.Text)
            cmd.Parameters.AddWithValue("@d", desc.Text)
            cmd.Parameters.AddWithValue("@g", CStr(Val(grupo.Text)))
            cmd.Parameters.AddWithValue("@i", CStr(iva.SelectedIndex))
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
        Form1.llenarfamilias()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
