' Keeps net and gross price boxes in step, using the rate typed in iva, across three rows of nine
' boxes: ps/pc, tps/tpc and cps/cpc. In each pair the s box holds the net price and the c box the
' gross. When a gross box in the tpc or cpc rows is validated, its handler divides by the shared
' field divisor_iva to refill the matching net box. ComboBox1_SelectedIndexChanged_1 goes the
' other way and rebuilds every gross box from its net box. Each handler sets divisor_iva itself
' before using it, so the handlers need no call order between them.
Partial Public Class listart
    Inherits System.Windows.Forms.Form


    Private Sub tpc3_Validated(sender As Object, e As System.EventArgs) Handles tpc3.Validated
        ' Both boxes are tested because CDbl and the division would fail on text that is not a
        ' number. IsNumeric is False for an empty box too, so clearing a field leaves its partner
        ' untouched. OrElse skips the second test once the first one fails.
        If Not IsNumeric(tpc3.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        ' The divisor is 1 plus the rate over 100, taken from the rate as a number, so rate 4
        ' gives 1.04 and rate 21 gives 1.21.
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ' Gross divided by one plus the rate gives the net price. For example, 12,10 at rate 21
        ' gives 12,10 / 1,21 = 10,00. If the box holds text that is not a number, nothing is
        ' computed and the net box keeps its old value.
        tps3.Text = Math.Round(tpc3.Text / divisor_iva, 2)
    End Sub
    ''' <summary>
    ''' Same steps as tpc3_Validated, for the next box of the row. The handlers up to tpc9 and from
    ''' cpc1 to cpc9 differ only in which gross and net boxes they pair.
    ''' </summary>
    Private Sub tpc4_Validated(sender As Object, e As System.EventArgs) Handles tpc4.Validated
        If Not IsNumeric(tpc4.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        ' The divisor is recomputed on every call rather than reused, so a rate changed since the
        ' last validation is picked up.
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ' The text in tpc4 is converted to a number implicitly under the current culture, and the
        ' rounded result is written back formatted the same way.
        tps4.Text = Math.Round(tpc4.Text / divisor_iva, 2)
    End Sub
    Private Sub tpc5_Validated(sender As Object, e As System.EventArgs) Handles tpc5.Validated
        If Not IsNumeric(tpc5.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        tps5.Text = Math.Round(tpc5.Text / divisor_iva, 2)
    End Sub
    Private Sub tpc6_Validated(sender As Object, e As System.EventArgs) Handles tpc6.Validated
        If Not IsNumeric(tpc6.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        tps6.Text = Math.Round(tpc6.Text / divisor_iva, 2)
    End Sub
    Private Sub tpc7_Validated(sender As Object, e As System.EventArgs) Handles tpc7.Validated
        If Not IsNumeric(tpc7.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        tps7.Text = Math.Round(tpc7.Text / divisor_iva, 2)
    End Sub
    Private Sub tpc8_Validated(sender As Object, e As System.EventArgs) Handles tpc8.Validated
        If Not IsNumeric(tpc8.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        tps8.Text = Math.Round(tpc8.Text / divisor_iva, 2)
    End Sub
    Private Sub tpc9_Validated(sender As Object, e As System.EventArgs) Handles tpc9.Validated
        If Not IsNumeric(tpc9.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        tps9.Text = Math.Round(tpc9.Text / divisor_iva, 2)
    End Sub
    ''' <summary>
    ''' The cpc row repeats the tpc pattern for all nine boxes and writes into the cps boxes.
    ''' </summary>
    Private Sub cpc1_Validated(sender As Object, e As System.EventArgs) Handles cpc1.Validated
        If Not IsNumeric(cpc1.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        cps1.Text = Math.Round(cpc1.Text / divisor_iva, 2)
    End Sub
    Private Sub cpc2_Validated(sender As Object, e As System.EventArgs) Handles cpc2.Validated
        If Not IsNumeric(cpc2.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        cps2.Text = Math.Round(cpc2.Text / divisor_iva, 2)
    End Sub
    Private Sub cpc3_Validated(sender As Object, e As System.EventArgs) Handles cpc3.Validated
        If Not IsNumeric(cpc3.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        cps3.Text = Math.Round(cpc3.Text / divisor_iva, 2)
    End Sub
    Private Sub cpc4_Validated(sender As Object, e As System.EventArgs) Handles cpc4.Validated
        If Not IsNumeric(cpc4.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        cps4.Text = Math.Round(cpc4.Text / divisor_iva, 2)
    End Sub
    Private Sub cpc5_Validated(sender As Object, e As System.EventArgs) Handles cpc5.Validated
        If Not IsNumeric(cpc5.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        cps5.Text = Math.Round(cpc5.Text / divisor_iva, 2)
    End Sub
    Private Sub cpc6_Validated(sender As Object, e As System.EventArgs) Handles cpc6.Validated
        If Not IsNumeric(cpc6.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        cps6.Text = Math.Round(cpc6.Text / divisor_iva, 2)
    End Sub
    Private Sub cpc7_Validated(sender As Object, e As System.EventArgs) Handles cpc7.Validated
        If Not IsNumeric(cpc7.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        cps7.Text = Math.Round(cpc7.Text / divisor_iva, 2)
    End Sub
    Private Sub cpc8_Validated(sender As Object, e As System.EventArgs) Handles cpc8.Validated
        If Not IsNumeric(cpc8.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        cps8.Text = Math.Round(cpc8.Text / divisor_iva, 2)
    End Sub
    Private Sub cpc9_Validated(sender As Object, e As System.EventArgs) Handles cpc9.Validated
        If Not IsNumeric(cpc9.Text) OrElse Not IsNumeric(iva.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(iva.Text) / 100
        cps9.Text = Math.Round(cpc9.Text / divisor_iva, 2)
    End Sub
    ''' <summary>
    ''' Hide keeps this form instance and its box values alive, so showing it again brings back what
    ''' was entered.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Adds the rate to each of the 27 net prices in turn. There is no IsNumeric guard here, so
    ''' every net box and iva must hold a number for the method to finish.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged_1(sender As System.Object, e As System.EventArgs)

        ' Net plus net over 100 times the rate equals net times (1 + rate / 100). For example, 10
        ' at rate 21 gives 10 + 0,10 × 21 = 12,10, and the back-conversion turns that into 12,10 /
        ' 1,21 = 10,00 again. Math.Round rounds halves to the nearest even digit.
        pc1.Text = Math.Round(ps1.Text + ((ps1.Text / 100) * iva.Text), 2)
        pc2.Text = Math.Round(ps2.Text + ((ps2.Text / 100) * iva.Text), 2)
        pc3.Text = Math.Round(ps3.Text + ((ps3.Text / 100) * iva.Text), 2)
        pc4.Text = Math.Round(ps4.Text + ((ps4.Text / 100) * iva.Text), 2)
        pc5.Text = Math.Round(ps5.Text + ((ps5.Text / 100) * iva.Text), 2)
        pc6.Text = Math.Round(ps6.Text + ((ps6.Text / 100) * iva.Text), 2)
        pc7.Text = Math.Round(ps7.Text + ((ps7.Text / 100) * iva.Text), 2)
        pc8.Text = Math.Round(ps8.Text + ((ps8.Text / 100) * iva.Text), 2)
        pc9.Text = Math.Round(ps9.Text + ((ps9.Text / 100) * iva.Text), 2)

        ' Setting Text on the tpc boxes does not by itself raise their Validated event, so the net
        ' boxes are not recomputed from these rounded values.
        tpc1.Text = Math.Round(tps1.Text + ((tps1.Text / 100) * iva.Text), 2)
        tpc2.Text = Math.Round(tps2.Text + ((tps2.Text / 100) * iva.Text), 2)
        tpc3.Text = Math.Round(tps3.Text + ((tps3.Text / 100) * iva.Text), 2)
        tpc4.Text = Math.Round(tps4.Text + ((tps4.Text / 100) * iva.Text), 2)
        tpc5.Text = Math.Round(tps5.Text + ((tps5.Text / 100) * iva.Text), 2)
        tpc6.Text = Math.Round(tps6.Text + ((tps6.Text / 100) * iva.Text), 2)
        tpc7.Text = Math.Round(tps7.Text + ((tps7.Text / 100) * iva.Text), 2)
        tpc8.Text = Math.Round(tps8.Text + ((tps8.Text / 100) * iva.Text), 2)
        tpc9.Text = Math.Round(tps9.Text + ((tps9.Text / 100) * iva.Text), 2)


        ' The rows are filled in the order ps, tps, cps. A failure partway through leaves the
        ' earlier rows updated and the later ones as they were.
        cpc1.Text = Math.Round(cps1.Text + ((cps1.Text / 100) * iva.Text), 2)
        cpc2.Text = Math.Round(cps2.Text + ((cps2.Text / 100) * iva.Text), 2)
        cpc3.Text = Math.Round(cps3.Text + ((cps3.Text / 100) * iva.Text), 2)
        cpc4.Text = Math.Round(cps4.Text + ((cps4.Text / 100) * iva.Text), 2)
        cpc5.Text = Math.Round(cps5.Text + ((cps5.Text / 100) * iva.Text), 2)
        cpc6.Text = Math.Round(cps6.Text + ((cps6.Text / 100) * iva.Text), 2)
        cpc7.Text = Math.Round(cps7.Text + ((cps7.Text / 100) * iva.Text), 2)
        cpc8.Text = Math.Round(cps8.Text + ((cps8.Text / 100) * iva.Text), 2)
        cpc9.Text = Math.Round(cps9.Text + ((cps9.Text / 100) * iva.Text), 2)
    End Sub

End Class
