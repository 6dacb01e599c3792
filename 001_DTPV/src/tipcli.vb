''' <summary>
''' Saves a customer type entered on this form through Form1, refreshes Form1's customer-type lists,
''' and loads a clicked grid row back into the fields so it can be edited.
''' </summary>
Public Class tipcli
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If descripcion.Text = "" Then
            MsgBox("Introduzca la descripcion del tipo de cliente")
            Exit Sub
        End If
        ' An existing id has its description overwritten rather than a second row added; Val turns
        ' non-numeric code text into 0.
        Form1.valor_sql("INSERT INTO tipo_cliente (id, descripcion) VALUES (@id, @d) ON DUPLICATE KEY UPDATE descripcion = @d", "@id", Val(cod.Text), "@d", descripcion.Text)
        descripcion.Text = ""
        Form1.llenartipocli()
        cod.Text = Form1.ulttipcli()
        Form1.llenartipo_cliente()
    End Sub

    Private Sub DataGrid1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid1.CellClick
        ' Header clicks report row index -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        cod.Text = DataGrid1.Rows(e.RowIndex).Cells(0).Value
        descripcion.Text = DataGrid1.Rows(e.RowIndex).Cells(1).Value
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
