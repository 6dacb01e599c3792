''' <summary>
''' Finds the article of an offer by its barcode and picks its family and the article in alta_Oferta.
''' </summary>
Public Class lect_cod_bar_ofertas

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter triggers the search, so a scanner that ends each code with Enter searches at once.
        If e.KeyChar = Chr(13) Then Button1.PerformClick()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' When several articles share a barcode, the first row returned is used.
        Dim t = Form1.tabla_sql("SELECT id, familia FROM articulos WHERE codigo_de_barras = @c", "@c", TextBox1.Text)
        If t.Rows.Count = 0 Then
            MsgBox("No existe ningun Articulo con ese Codigo de Barras")
            Exit Sub
        End If
        With alta_Oferta
            For i As Integer = 0 To .familia.Items.Count - 1
                ' Items are matched by the leading number of their text. The last match wins, and
                ' no match leaves the selection unchanged.
                If Val(.familia.Items(i)) = Val(t.Rows(0)("familia").ToString) Then .familia.SelectedIndex = i
            Next
            For i As Integer = 0 To .articulo.Items.Count - 1
                If Val(.articulo.Items(i)) = Val(t.Rows(0)("id").ToString) Then .articulo.SelectedIndex = i
            Next
        End With
        ' The box is cleared for the next scan only after a match. On a miss, the text stays so it
        ' can be corrected.
        TextBox1.Text = ""
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
