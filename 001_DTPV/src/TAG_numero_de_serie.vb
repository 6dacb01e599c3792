''' <summary>
''' Choice of the serial number (TAG) of the article being sold: id_tag is its id in TAGS_Numeros
''' and id_tag_m the number; the sale marks it as sold.
''' </summary>
Public Class TAG_numero_de_serie

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, DataGrid1.CellDoubleClick
        If DataGrid1.CurrentRow Is Nothing Then
            MsgBox("Seleccione un número de serie", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        id_tag.Text = DataGrid1.CurrentRow.Cells(0).Value.ToString
        id_tag_m.Text = DataGrid1.CurrentRow.Cells(2).Value.ToString
        Hide() : DialogResult = DialogResult.OK
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        id_tag.Text = "0" : id_tag_m.Text = "0"
        Hide() : DialogResult = DialogResult.OK
    End Sub
End Class
