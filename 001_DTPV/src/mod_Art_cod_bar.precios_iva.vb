' Keeps pairs of price boxes on this form in step with the tax rate held in ComboBox1. In each
' row, one box holds a net price (ps, tps, cps) and its partner holds that price with the rate
' added (pc, tpc, cpc). Validating cps4 to cps9 adds the rate into the matching cpc box.
' Validating a tpc or cpc box divides the rate back out into its tps or cps partner. The combo
' handler rebuilds every gross box in all three groups from its net box, and Button4 sets rf1 to a
' dash and hides the form.
Partial Public Class mod_Art_cod_bar
    Inherits System.Windows.Forms.Form

#Region "TEXTBOX"

    'CONTABILIZAR CON IGIC
    Private Sub cps4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps4.Validated
        If Not IsNumeric(cps4.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        ' Division and multiplication run left to right, so this is net + (net / 100) * rate. Net
        ' 100 at rate 7 gives 107. An empty or non-numeric rate or net value computes nothing and
        ' cpc4 keeps its text. Writing cpc4.Text does not raise cpc4's Validated, which
        ' follows only a focus change, so the pair does not recompute back and forth.
        cpc4.Text = CDbl(cps4.Text) + CDbl(cps4.Text) / 100 * Me.ComboBox1.Text
    End Sub

    ''' <summary>
    ''' Same forward step as cps4, from cps5 into cpc5: net 50 at rate 7 gives 50 + 0.5 * 7 = 53.5.
    ''' </summary>
    Private Sub cps5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps5.Validated
        If Not IsNumeric(cps5.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        cpc5.Text = CDbl(cps5.Text) + CDbl(cps5.Text) / 100 * Me.ComboBox1.Text
    End Sub

    ''' <summary>
    ''' Row 6 of the same forward step; when either text is not a number, the guard leaves cpc6
    ''' untouched.
    ''' </summary>
    Private Sub cps6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps6.Validated
        If Not IsNumeric(cps6.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        cpc6.Text = CDbl(cps6.Text) + CDbl(cps6.Text) / 100 * Me.ComboBox1.Text
    End Sub

    Private Sub cps7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps7.Validated
        If Not IsNumeric(cps7.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        cpc7.Text = CDbl(cps7.Text) + CDbl(cps7.Text) / 100 * Me.ComboBox1.Text
    End Sub

    Private Sub cps8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps8.Validated
        If Not IsNumeric(cps8.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        cpc8.Text = CDbl(cps8.Text) + CDbl(cps8.Text) / 100 * Me.ComboBox1.Text
    End Sub

    ''' <summary>
    ''' Last forward handler in the group. The rate is read from ComboBox1 on every call, so each
    ''' result uses whatever rate is showing at that moment.
    ''' </summary>
    Private Sub cps9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps9.Validated
        If Not IsNumeric(cps9.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        cpc9.Text = CDbl(cps9.Text) + CDbl(cps9.Text) / 100 * Me.ComboBox1.Text
    End Sub

    'PRECIO UNIDAD TEXT y CONTABILIZAR CON IGIC

    Private Sub tpc1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpc1.TextChanged

    End Sub

    ''' <summary>
    ''' Reverse step for the unit price: a gross value typed in tpc1 is turned back into its net
    ''' value in tps1.
    ''' </summary>
    Private Sub tpc1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc1.Validated
        ' Both checks run before any arithmetic. An empty tpc1 or a blank rate therefore leaves
        ' tps1 as it was instead of raising a conversion error.
        If Not IsNumeric(tpc1.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        ' The divisor is 1 plus the rate over 100, taken from the rate as a number just as the
        ' forward formulas do, so the two directions agree. At rate 7, 107 / 1.07 gives back
        ' 100, the net value the forward step turned into 107.
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        ' Mid keeps at most the first 20 characters of the quotient's text, cutting it and never
        ' rounding.
        tps1.Text = Mid(tpc1.Text / divisor_iva, 1, 20)
    End Sub

    ''' <summary>
    ''' Same reverse step for row 2. divisor_iva is assigned again here before it is used, so a
    ''' value left by another handler never reaches this result.
    ''' </summary>
    Private Sub tpc2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc2.Validated
        If Not IsNumeric(tpc2.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        ' tpc2.Text is a String divided by a Double, so it is converted to a number implicitly,
        ' and the quotient becomes text again for Mid. At rate 7, 214 gives 200, up to
        ' floating-point rounding.
        tps2.Text = Mid(tpc2.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub tpc3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc3.Validated
        If Not IsNumeric(tpc3.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        tps3.Text = Mid(tpc3.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub tpc4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc4.Validated
        If Not IsNumeric(tpc4.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        tps4.Text = Mid(tpc4.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub tpc5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc5.Validated
        If Not IsNumeric(tpc5.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        tps5.Text = Mid(tpc5.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub tpc6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc6.Validated
        If Not IsNumeric(tpc6.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        tps6.Text = Mid(tpc6.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub tpc7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc7.Validated
        If Not IsNumeric(tpc7.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        tps7.Text = Mid(tpc7.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub tpc8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc8.Validated
        If Not IsNumeric(tpc8.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        tps8.Text = Mid(tpc8.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub tpc9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc9.Validated
        If Not IsNumeric(tpc9.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        tps9.Text = Mid(tpc9.Text / divisor_iva, 1, 20)
    End Sub

    ''' <summary>
    ''' The cpc to cps pair does the same reverse step for the purchase amounts. Because cps4 to
    ''' cps9 also compute cpc from cps, those rows convert in both directions. Each conversion
    ''' starts from whichever box the user has just left.
    ''' </summary>
    Private Sub cpc1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc1.Validated
        If Not IsNumeric(cpc1.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        cps1.Text = Mid(cpc1.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub cpc2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc2.Validated
        If Not IsNumeric(cpc2.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        cps2.Text = Mid(cpc2.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub cpc3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc3.Validated
        If Not IsNumeric(cpc3.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        cps3.Text = Mid(cpc3.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub cpc4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc4.Validated
        If Not IsNumeric(cpc4.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        cps4.Text = Mid(cpc4.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub cpc5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc5.Validated
        If Not IsNumeric(cpc5.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        cps5.Text = Mid(cpc5.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub cpc6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc6.Validated
        If Not IsNumeric(cpc6.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        cps6.Text = Mid(cpc6.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub cpc7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc7.Validated
        If Not IsNumeric(cpc7.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        cps7.Text = Mid(cpc7.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub cpc8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc8.Validated
        If Not IsNumeric(cpc8.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        cps8.Text = Mid(cpc8.Text / divisor_iva, 1, 20)
    End Sub

    Private Sub cpc9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc9.Validated
        If Not IsNumeric(cpc9.Text) OrElse Not IsNumeric(Me.ComboBox1.Text) Then Exit Sub
        divisor_iva = 1 + CDbl(Me.ComboBox1.Text) / 100
        cps9.Text = Mid(cpc9.Text / divisor_iva, 1, 20)
    End Sub

#End Region

    '#####################################################################################################################################

#Region "BUTTON"

    ''' <summary>
    ''' Hides the form rather than closing it, so the form instance and the values in its boxes
    ''' remain when it is shown again. rf1 is set to "-" before the form is hidden.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.rf1.Text = "-"
        Me.Hide()
    End Sub

#End Region

#Region "COMBO BOX"

    ''' <summary>
    ''' Carries no Handles clause, so this declaration alone does not bind it to ComboBox1's event.
    ''' It recomputes every gross box from its net box at the rate now in ComboBox1.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        '               PRECIO COMPRA               PRECIO COMPRA 
        pc1.Text = CDbl(ps1.Text) + CDbl(ps1.Text) / 100 * Me.ComboBox1.Text
        ' Repeats the forward formula of the Validated handlers, but without their IsNumeric
        ' guard. An empty or non-numeric net box, or rate, makes the conversion throw. The lines
        ' after the failing one do not run, so some gross boxes update and the rest keep their old
        ' text.
        pc2.Text = CDbl(ps2.Text) + CDbl(ps2.Text) / 100 * Me.ComboBox1.Text
        pc3.Text = CDbl(ps3.Text) + CDbl(ps3.Text) / 100 * Me.ComboBox1.Text
        pc4.Text = CDbl(ps4.Text) + CDbl(ps4.Text) / 100 * Me.ComboBox1.Text
        pc5.Text = CDbl(ps5.Text) + CDbl(ps5.Text) / 100 * Me.ComboBox1.Text
        pc6.Text = CDbl(ps6.Text) + CDbl(ps6.Text) / 100 * Me.ComboBox1.Text
        pc7.Text = CDbl(ps7.Text) + CDbl(ps7.Text) / 100 * Me.ComboBox1.Text
        pc8.Text = CDbl(ps8.Text) + CDbl(ps8.Text) / 100 * Me.ComboBox1.Text
        pc9.Text = CDbl(ps9.Text) + CDbl(ps9.Text) / 100 * Me.ComboBox1.Text

        '                 PRECIO UNIDAD               PRECIO UNIDAD 
        tpc1.Text = CDbl(tps1.Text) + CDbl(tps1.Text) / 100 * Me.ComboBox1.Text
        ' Assigning tpc2.Text here raises TextChanged but not Validated. The reverse step into
        ' tps2 therefore does not run, and the net box stays the source of the value.
        tpc2.Text = CDbl(tps2.Text) + CDbl(tps2.Text) / 100 * Me.ComboBox1.Text
        tpc3.Text = CDbl(tps3.Text) + CDbl(tps3.Text) / 100 * Me.ComboBox1.Text
        tpc4.Text = CDbl(tps4.Text) + CDbl(tps4.Text) / 100 * Me.ComboBox1.Text
        tpc5.Text = CDbl(tps5.Text) + CDbl(tps5.Text) / 100 * Me.ComboBox1.Text
        tpc6.Text = CDbl(tps6.Text) + CDbl(tps6.Text) / 100 * Me.ComboBox1.Text
        tpc7.Text = CDbl(tps7.Text) + CDbl(tps7.Text) / 100 * Me.ComboBox1.Text
        tpc8.Text = CDbl(tps8.Text) + CDbl(tps8.Text) / 100 * Me.ComboBox1.Text
        tpc9.Text = CDbl(tps9.Text) + CDbl(tps9.Text) / 100 * Me.ComboBox1.Text

        '           CONTABILIZAR COMPRA  CON IGIC             CONTABILIZAR COMPRA CON IGIC 
        cpc1.Text = CDbl(cps1.Text) + CDbl(cps1.Text) / 100 * Me.ComboBox1.Text
        ' Worked example for this group: with cps2 at 100, choosing rate 3 gives cpc2 103, and
        ' switching to 7 gives 107. Each value is computed from the unchanged net box, never from
        ' the previous gross value, so rate changes do not compound.
        cpc2.Text = CDbl(cps2.Text) + CDbl(cps2.Text) / 100 * Me.ComboBox1.Text
        cpc3.Text = CDbl(cps3.Text) + CDbl(cps3.Text) / 100 * Me.ComboBox1.Text
        cpc4.Text = CDbl(cps4.Text) + CDbl(cps4.Text) / 100 * Me.ComboBox1.Text
        cpc5.Text = CDbl(cps5.Text) + CDbl(cps5.Text) / 100 * Me.ComboBox1.Text
        cpc6.Text = CDbl(cps6.Text) + CDbl(cps6.Text) / 100 * Me.ComboBox1.Text
        cpc7.Text = CDbl(cps7.Text) + CDbl(cps7.Text) / 100 * Me.ComboBox1.Text
        cpc8.Text = CDbl(cps8.Text) + CDbl(cps8.Text) / 100 * Me.ComboBox1.Text
        ' Last assignment. If every line above succeeded, all 27 gross boxes now reflect the
        ' current rate.
        cpc9.Text = CDbl(cps9.Text) + CDbl(cps9.Text) / 100 * Me.ComboBox1.Text

    End Sub

#End Region

End Class
