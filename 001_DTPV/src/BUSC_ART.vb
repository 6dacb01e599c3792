''' <summary>
''' Article search by description or reference; the chosen one is sold on the sales screen.
''' </summary>
Public Class BUSC_ART

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DataGrid1.DataSource = Form1.tabla_sql("SELECT id, referencia, descripcion FROM articulos WHERE descripcion LIKE @b OR referencia LIKE @b ORDER BY descripcion", "@b", "%" & TextBox1.Text & "%")
    End Sub

    Private Sub DataGrid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Hide() : DialogResult = DialogResult.OK
        tpv.cargar_Datos_art(DataGrid1.Rows(e.RowIndex).Cells(0).Value.ToString, "tpv")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Hide() : DialogResult = DialogResult.OK
    End Sub
End Class
