''' <summary>
''' Pages through the offers in Form1.ofertas_vip ten at a time and opens one of them in
''' Ofertas_vip. cargar_pag clamps the requested page into 1..page count, which is at least 1 even
''' with no offers. It copies only that slice into a clone of the table and binds it; for example,
''' 23 offers give 3 pages, and page 3 shows rows 20 to 22. Button3 and Button4 step one page back
''' or forward and are disabled at either end. Button1 copies the selected row's fields into
''' Ofertas_vip, sets the quantity to 1 and shows it modally.
''' </summary>
Public Class Listado_de_ofertas_vip
    Private Const POR_PAGINA As Integer = 10
    Private pag As Integer = 1

    ' Shows page n of the offers that Form1.PostData_list_ofertas left.
    Public Sub cargar_pag(ByVal n As Integer)
        Dim total As Integer = Form1.ofertas_vip.Rows.Count
        Dim paginas As Integer = Math.Max(1, Math.Ceiling(total / POR_PAGINA))
        pag = Math.Min(Math.Max(n, 1), paginas)
        Dim t As DataTable = Form1.ofertas_vip.Clone
        For i As Integer = (pag - 1) * POR_PAGINA To Math.Min(pag * POR_PAGINA, total) - 1
            t.ImportRow(Form1.ofertas_vip.Rows(i))
        Next
        DataGrid1.DataSource = t
        pagina.Text = pag & " / " & paginas
        Button3.Enabled = pag > 1
        Button4.Enabled = pag < paginas
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        cargar_pag(pag - 1)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        cargar_pag(pag + 1)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If DataGrid1.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRowView = DataGrid1.CurrentRow.DataBoundItem
        With Ofertas_vip
            .id.Text = r("id").ToString
            .titulo_1.Text = r("titulo").ToString
            .descripcion.Text = r("descripcion").ToString
            .condiciones.Text = r("condiciones").ToString
            .precio_normal.Text = r("precio_normal").ToString
            .precio_oferta.Text = r("precio_oferta").ToString
            .descuento.Text = r("descuento").ToString
            .simbolo.Text = r("simbolo").ToString
            .vipis.Text = r("vipis").ToString
            .cardis.Text = r("cardis").ToString
            .f_inicio.Text = r("f_inicio").ToString
            .f_fin.Text = r("f_fin").ToString
            .cantidad.Text = "1"
        End With
        Ofertas_vip.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
