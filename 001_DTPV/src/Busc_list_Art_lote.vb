''' <summary>
''' Looks up articles by description and adds the chosen one, with a quantity, to the lot of the
''' article open in listart (lotes.id_lote = listart.cod).
''' </summary>
Public Class Busc_list_Art_lote

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DataGrid1.DataSource = Form1.tabla_sql("SELECT id AS ID, descripcion AS Descripcion FROM articulos WHERE descripcion LIKE @q ORDER BY id", "@q", "%" & que.Text & "%")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If DataGrid1.CurrentRow Is Nothing Then
            MsgBox("Seleccione el Articulo")
            Exit Sub
        End If
        If cantidad.Text = "" Then cantidad.Text = "1"
        Form1.tabla_sql("INSERT INTO lotes (id_lote, id_articulo, descripcion, cant_articulo_lote) VALUES (@lote, @art, @desc, @cant)", "@lote", listart.cod.Text, "@art", CStr(DataGrid1.CurrentRow.Cells(0).Value), "@desc", CStr(DataGrid1.CurrentRow.Cells(1).Value), "@cant", cantidad.Text)
        Form1.showgrid_lote_list_art(listart.cod.Text)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
