' Computes tax-inclusive prices from the matching base price boxes, and shows or hides extra price
' tabs, for an item being added. Each psN box, once validated, fills its pcN partner with the base
' plus the percentage held in iva, rounded to two decimals and passed through
' Form1.poner_ceros_importes. The iva box is read only at each validation, so changing it later
' leaves prices already computed as they were. CheckBox2 to CheckBox4 attach or detach TabPage2 to
' TabPage4 from Precio, and the quantity box is kept from being left empty.
Partial Public Class alta_articulo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An emptied box is first set to "0" so CDbl has a number to read; with 10 in ps2 and 21 in
    ''' iva the result is 10 + (10 / 100) × 21 = 12.1. Text that CDbl cannot read, in either box,
    ''' raises an exception instead.
    ''' </summary>
    Private Sub ps2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps2.Validated
        If ps2.Text = "" Then ps2.Text = "0"
        pc2.Text = Math.Round((CDbl(ps2.Text) + ((CDbl(ps2.Text) / 100) * CDbl(iva.Text))), 2)
        pc2.Text = Form1.poner_ceros_importes(pc2.Text)

    End Sub

    ''' <summary>
    ''' Same rule as ps2, applied to pc3; the ps4 to ps9 handlers repeat it for their own pc boxes.
    ''' </summary>
    Private Sub ps3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps3.Validated
        If ps3.Text = "" Then ps3.Text = "0"
        pc3.Text = Math.Round((CDbl(ps3.Text) + ((CDbl(ps3.Text) / 100) * CDbl(iva.Text))), 2)
        pc3.Text = Form1.poner_ceros_importes(pc3.Text)

    End Sub

    Private Sub ps4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps4.Validated
        If ps4.Text = "" Then ps4.Text = "0"
        pc4.Text = Math.Round((CDbl(ps4.Text) + ((CDbl(ps4.Text) / 100) * CDbl(iva.Text))), 2)
        pc4.Text = Form1.poner_ceros_importes(pc4.Text)
        pc4.Text = Form1.poner_ceros_importes(pc4.Text)
    End Sub

    Private Sub ps7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps7.Validated
        If ps7.Text = "" Then ps7.Text = "0"
        pc7.Text = Math.Round((CDbl(ps7.Text) + ((CDbl(ps7.Text) / 100) * CDbl(iva.Text))), 2)
        pc7.Text = Form1.poner_ceros_importes(pc7.Text)

    End Sub

    Private Sub ps8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps8.Validated
        If ps8.Text = "" Then ps8.Text = "0"
        pc8.Text = Math.Round((CDbl(ps8.Text) + ((CDbl(ps8.Text) / 100) * CDbl(iva.Text))), 2)
        pc8.Text = Form1.poner_ceros_importes(pc8.Text)

    End Sub

    Private Sub ps9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps9.Validated
        If ps9.Text = "" Then ps9.Text = "0"
        pc9.Text = Math.Round((CDbl(ps9.Text) + ((CDbl(ps9.Text) / 100) * CDbl(iva.Text))), 2)
        pc9.Text = Form1.poner_ceros_importes(pc9.Text)

    End Sub

    Private Sub ps5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps5.Validated
        If ps5.Text = "" Then ps5.Text = "0"
        pc5.Text = Math.Round((CDbl(ps5.Text) + ((CDbl(ps5.Text) / 100) * CDbl(iva.Text))), 2)
        pc5.Text = Form1.poner_ceros_importes(pc5.Text)

    End Sub

    Private Sub ps6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps6.Validated
        If ps6.Text = "" Then ps6.Text = "0"
        pc6.Text = Math.Round((CDbl(ps6.Text) + ((CDbl(ps6.Text) / 100) * CDbl(iva.Text))), 2)
        pc6.Text = Form1.poner_ceros_importes(pc6.Text)

    End Sub

    ''' <summary>
    ''' Setting Parent to Precio adds the page as a tab, and Nothing removes it, but the page object
    ''' keeps its controls and their values, so they come back when the box is checked again.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            TabPage2.Parent = Precio
        Else
            TabPage2.Parent = Nothing
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            TabPage3.Parent = Precio
        Else
            TabPage3.Parent = Nothing
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            TabPage4.Parent = Precio
        Else
            TabPage4.Parent = Nothing
        End If
    End Sub

    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click

    End Sub

    ''' <summary>
    ''' An empty quantity becomes "1"; assigning Text fires this handler once more, but the box is
    ''' no longer empty, so it stops there.
    ''' </summary>
    Private Sub TextBox37_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cant_ingre.TextChanged
        If cant_ingre.Text = "" Then cant_ingre.Text = "1"
    End Sub
End Class
