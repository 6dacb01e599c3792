''' <summary>
''' Changes or deletes the offer alta_Oferta loads into it (id_o): its dates and offer prices.
''' </summary>
Public Class mod_oferta

    Private Sub fechalistados1_Click(sender As Object, e As EventArgs) Handles fechalistados1.Click
        ' Clicking the date box shows its calendar. MC1_LostFocus hides it again once focus moves
        ' away.
        MC1.Visible = True
    End Sub

    Private Sub fechalistados2_Click(sender As Object, e As EventArgs) Handles fechalistados2.Click
        MC2.Visible = True
    End Sub

    Private Sub MC1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MC1.DateChanged
        ' e.Start is the first day picked. This yyyy-MM-dd text is what IsDate and CDate in
        ' Button1_Click later parse.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MC2.DateChanged
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_LostFocus(sender As Object, e As EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub MC2_LostFocus(sender As Object, e As EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

    ''' <summary>Net to gross with the picked tax rate, as alta_Oferta does.</summary>
    Private Sub pso1_Validated(sender As Object, e As EventArgs) Handles pso1.Validated
        ' An empty box becomes "0" so CDbl below does not throw on "".
        If pso1.Text = "" Then pso1.Text = "0"
        ' Gross is net plus iva percent of it: 10 with iva 21 gives 10 + 0.1 × 21 = 12.1. Val
        ' yields 0 for non-numeric iva text, which leaves the price unchanged.
        pco1.Text = Math.Round(CDbl(pso1.Text) + ((CDbl(pso1.Text) / 100) * (Val(iva.Text))), 2)
    End Sub

    Private Sub pco1_Validated(sender As Object, e As EventArgs) Handles pco1.Validated
        If pco1.Text = "" Then pco1.Text = "0"
        ' This is the inverse of pso1_Validated: 12.1 / (1 + 21 / 100) = 10.
        pso1.Text = Math.Round(CDbl(pco1.Text) / (1 + Val(iva.Text) / 100), 2)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsDate(fechalistados1.Text) Or Not IsDate(fechalistados2.Text) Then
            MsgBox("Seleccione las fechas de la Oferta")
            Exit Sub
        End If
        ' Parameters are matched by name, so their order here need not follow the SQL. Both prices
        ' go as the text typed.
        Form1.tabla_sql("UPDATE ofertas SET fecha_desde = @d, fecha_hasta = @h, precio_oferta = @ps, precio_oferta_C = @pc WHERE ID = @id", "@id", id_o.Text, "@d", CDate(fechalistados1.Text), "@h", CDate(fechalistados2.Text), "@ps", pso1.Text, "@pc", pco1.Text)
        Form1.showgrid_ofertas()
        Me.Hide()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Any answer but Yes leaves the offer in place.
        If MessageBox.Show("¿Esta seguro de que desea eliminar la Oferta con ID " & id_o.Text & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> DialogResult.Yes Then Exit Sub
        Form1.tabla_sql("DELETE FROM ofertas WHERE ID = @id", "@id", id_o.Text)
        ' The offers grid is refilled before hiding, so the deleted row is gone when the list
        ' shows again.
        Form1.showgrid_ofertas()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
