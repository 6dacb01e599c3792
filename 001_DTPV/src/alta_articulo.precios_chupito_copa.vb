Imports MySql.Data.MySqlClient

Partial Public Class alta_articulo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Which keys pass is decided inside SoloNumeros, which every box in this part calls, while the
    ''' Handles clause decides which box is filtered at all. Changing SoloNumeros therefore changes
    ''' every price box at once, but a price box that no KeyPress handler names accepts any typed
    ''' character.
    ''' </summary>
    Private Sub tps2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps2.KeyPress
        ' Asc gives the character's code in the current ANSI code page. Only typed characters pass
        ' through this filter; pasted text and text set from code do not, so the Validated
        ' handlers can still receive non-numeric input.
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        ' The returned value only decides whether the key is kept. A nonzero result is not written
        ' back to e.KeyChar, so the original character is what gets inserted.
        KeyAscii = SoloNumeros(KeyAscii)
        ' Zero means reject: setting Handled stops the TextBox from inserting the character. Every
        ' KeyPress handler below follows this same pattern for its own box.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' tpc3 is the with-tax side of the third pair. Whatever this filter lets through is what
    ''' tpc3_Validated later divides by the rate to fill tps3.
    ''' </summary>
    Private Sub tpc3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc3.KeyPress
        ' For a character from a single-byte code page, Asc gives a value from 0 to 255, so
        ' narrowing it to Int16 with CShort cannot overflow for those keys.
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            ' Handled suppresses only this one keystroke. Text already in tpc3 is left as it is,
            ' so a value that arrived another way stays until the user edits it.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Control keys such as Backspace also raise KeyPress and come through here. Whether they still
    ''' work in tpc4 depends on SoloNumeros returning a nonzero value for them.
    ''' </summary>
    Private Sub tpc4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc4.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' tpc5 is paired with tps5. Each of the two Validated handlers for this pair overwrites the
    ''' other box.
    ''' </summary>
    Private Sub tpc5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc5.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc6.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc7.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc8.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc9.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' tps3 is the without-tax side of the third pair. Its filtered text is what tps3_Validated
    ''' multiplies by the rate to fill tpc3.
    ''' </summary>
    Private Sub tps3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps3.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub tps4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps4.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub tps5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps5.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub tps6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps6.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub tps7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps7.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub tps8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps8.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub tps9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps9.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub tpc1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc1.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub tpc2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc2.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' cps1 starts a second group of boxes, cps1 to cps9 with cpc1 to cpc9. They pair by number in
    ''' the same way as the tps and tpc boxes, and each has its own copy of this keystroke filter.
    ''' </summary>
    Private Sub cps1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps1.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub cps1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cps1.TextChanged

    End Sub

    Private Sub cps2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps2.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cps3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps3.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub cps4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps4.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub cps5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps5.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cps6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps6.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cps7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps7.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cps8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps8.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cps9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps9.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' cpc1 is the with-tax side of the first cps/cpc pair. cpc1_Validated reads the text this
    ''' filter allowed and writes the result into cps1.
    ''' </summary>
    Private Sub cpc1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc1.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub cpc1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpc1.TextChanged

    End Sub

    Private Sub cpc2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc2.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cpc3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc3.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub cpc4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc4.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cpc5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc5.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cpc6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc6.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cpc7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc7.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cpc8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc8.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    Private Sub cpc9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc9.KeyPress
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Validated is raised only when focus leaves the box and validation succeeds. Setting
    ''' tpc1.Text here doesn't raise tpc1's own Validated, so the two handlers never call each other
    ''' in a loop.
    ''' </summary>
    Private Sub tps1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps1.Validated
        ' Adds the rate as a percentage: tps1 = 10 with iva "21" gives 10 + 0.1 * 21 = 12.1. The
        ' result is not rounded, unlike the reverse direction, so CStr may show more than two
        ' decimals. If tps1 or iva is empty or not a number, nothing is computed and tpc1 keeps
        ' its old text.
        If IsNumeric(tps1.Text) AndAlso IsNumeric(iva.Text) Then tpc1.Text = CStr(CDbl(tps1.Text) + ((CDbl(tps1.Text) / 100) * CDbl(iva.Text)))
    End Sub

    ''' <summary>
    ''' Worked with iva "10": tps2 = 5 gives 5 + 0.05 * 10 = 5.5 in tpc2. iva "0" copies the price
    ''' unchanged, and a negative rate lowers it.
    ''' </summary>
    Private Sub tps2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps2.Validated
        ' AndAlso short-circuits, so CDbl is reached only after both texts pass IsNumeric. A
        ' conversion error from an empty or non-numeric box cannot be raised here.
        If IsNumeric(tps2.Text) AndAlso IsNumeric(iva.Text) Then tpc2.Text = CStr(CDbl(tps2.Text) + ((CDbl(tps2.Text) / 100) * CDbl(iva.Text)))
    End Sub

    ''' <summary>
    ''' Validated runs each time focus leaves tps3, even if its text did not change, so just tabbing
    ''' through tps3 rewrites tpc3. Worked with iva 21: typing 20 in tpc3 gives tps3 = 16.53, and
    ''' then passing through tps3 turns tpc3 into 16.53 * 1.21 = 20.0013.
    ''' </summary>
    Private Sub tps3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps3.Validated
        If IsNumeric(tps3.Text) AndAlso IsNumeric(iva.Text) Then tpc3.Text = CStr(CDbl(tps3.Text) + ((CDbl(tps3.Text) / 100) * CDbl(iva.Text)))
    End Sub

    ''' <summary>
    ''' These handlers read iva only when their own box loses focus. Worked with iva "4": tps4 = 2.5
    ''' gives 2.5 + 0.025 * 4 = 2.6, and tpc4 keeps that result until tps4 or tpc4 loses focus
    ''' again.
    ''' </summary>
    Private Sub tps4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps4.Validated
        If IsNumeric(tps4.Text) AndAlso IsNumeric(iva.Text) Then tpc4.Text = CStr(CDbl(tps4.Text) + ((CDbl(tps4.Text) / 100) * CDbl(iva.Text)))
    End Sub

    ''' <summary>
    ''' Worked with iva 21: tps5 = 19.99 gives 19.99 + 0.1999 * 21, about 24.1879, which is written
    ''' to tpc5 without rounding.
    ''' </summary>
    Private Sub tps5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps5.Validated
        If IsNumeric(tps5.Text) AndAlso IsNumeric(iva.Text) Then tpc5.Text = CStr(CDbl(tps5.Text) + ((CDbl(tps5.Text) / 100) * CDbl(iva.Text)))
    End Sub

    ''' <summary>
    ''' IsNumeric and CDbl both follow the current regional settings for decimal and group
    ''' separators, so the same typed text can be read as different numbers on machines with
    ''' different settings.
    ''' </summary>
    Private Sub tps6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps6.Validated
        If IsNumeric(tps6.Text) AndAlso IsNumeric(iva.Text) Then tpc6.Text = CStr(CDbl(tps6.Text) + ((CDbl(tps6.Text) / 100) * CDbl(iva.Text)))
    End Sub

    ''' <summary>
    ''' CStr also formats with the current culture, so tpc7 shows the result with the machine's own
    ''' decimal separator, not necessarily the one the user typed.
    ''' </summary>
    Private Sub tps7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps7.Validated
        If IsNumeric(tps7.Text) AndAlso IsNumeric(iva.Text) Then tpc7.Text = CStr(CDbl(tps7.Text) + ((CDbl(tps7.Text) / 100) * CDbl(iva.Text)))
    End Sub

    ''' <summary>
    ''' A negative price that reaches the box by pasting still passes IsNumeric. Worked with iva 21:
    ''' tps8 = -10 gives -10 + (-0.1 * 21) = -12.1.
    ''' </summary>
    Private Sub tps8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps8.Validated
        If IsNumeric(tps8.Text) AndAlso IsNumeric(iva.Text) Then tpc8.Text = CStr(CDbl(tps8.Text) + ((CDbl(tps8.Text) / 100) * CDbl(iva.Text)))
    End Sub

    ''' <summary>
    ''' The result is re-formatted through CDbl and CStr, so leading zeros vanish. With iva "0", a
    ''' typed 012 in tps9 puts 12 in tpc9.
    ''' </summary>
    Private Sub tps9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps9.Validated
        If IsNumeric(tps9.Text) AndAlso IsNumeric(iva.Text) Then tpc9.Text = CStr(CDbl(tps9.Text) + ((CDbl(tps9.Text) / 100) * CDbl(iva.Text)))
    End Sub

    ''' <summary>
    ''' This uses the same formula as the tps handlers, applied to the cps/cpc pair.
    ''' </summary>
    Private Sub cps1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps1.Validated
        ' Worked with iva 21: cps1 = 1.5 gives 1.5 + 0.015 * 21 = 1.815 in cpc1. Going back from
        ' cpc1 gives Math.Round(1.815 / 1.21, 2) = 1.5.
        If IsNumeric(cps1.Text) AndAlso IsNumeric(iva.Text) Then cpc1.Text = CStr(CDbl(cps1.Text) + ((CDbl(cps1.Text) / 100) * CDbl(iva.Text)))
    End Sub

    Private Sub cps2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps2.Validated
        ' The two groups share only iva. A price entered in cps2 never changes tps2 or tpc2, and
        ' the reverse is also true.
        If IsNumeric(cps2.Text) AndAlso IsNumeric(iva.Text) Then cpc2.Text = CStr(CDbl(cps2.Text) + ((CDbl(cps2.Text) / 100) * CDbl(iva.Text)))
    End Sub

    Private Sub cps3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps3.Validated
        ' Validated follows Validating, so if Validating is cancelled for cps3, focus stays in the
        ' box and this handler does not run.
        If IsNumeric(cps3.Text) AndAlso IsNumeric(iva.Text) Then cpc3.Text = CStr(CDbl(cps3.Text) + ((CDbl(cps3.Text) / 100) * CDbl(iva.Text)))
    End Sub

    Private Sub cps4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps4.Validated
        ' If focus moves to a control whose CausesValidation is False, Validating and Validated
        ' are not raised for cps4, and cpc4 is not updated at that moment.
        If IsNumeric(cps4.Text) AndAlso IsNumeric(iva.Text) Then cpc4.Text = CStr(CDbl(cps4.Text) + ((CDbl(cps4.Text) / 100) * CDbl(iva.Text)))
    End Sub

    Private Sub cps5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps5.Validated
        If IsNumeric(cps5.Text) AndAlso IsNumeric(iva.Text) Then cpc5.Text = CStr(CDbl(cps5.Text) + ((CDbl(cps5.Text) / 100) * CDbl(iva.Text)))
    End Sub

    Private Sub cps6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps6.Validated
        If IsNumeric(cps6.Text) AndAlso IsNumeric(iva.Text) Then cpc6.Text = CStr(CDbl(cps6.Text) + ((CDbl(cps6.Text) / 100) * CDbl(iva.Text)))
    End Sub

    Private Sub cps7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps7.Validated
        If IsNumeric(cps7.Text) AndAlso IsNumeric(iva.Text) Then cpc7.Text = CStr(CDbl(cps7.Text) + ((CDbl(cps7.Text) / 100) * CDbl(iva.Text)))
    End Sub

    Private Sub cps8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps8.Validated
        If IsNumeric(cps8.Text) AndAlso IsNumeric(iva.Text) Then cpc8.Text = CStr(CDbl(cps8.Text) + ((CDbl(cps8.Text) / 100) * CDbl(iva.Text)))
    End Sub

    Private Sub cps9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps9.Validated
        If IsNumeric(cps9.Text) AndAlso IsNumeric(iva.Text) Then cpc9.Text = CStr(CDbl(cps9.Text) + ((CDbl(cps9.Text) / 100) * CDbl(iva.Text)))
    End Sub

    Private Sub tpc1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpc1.TextChanged

    End Sub

    ''' <summary>
    ''' Converts a price with tax back to the price without tax by dividing by 1 plus the rate. This
    ''' is the inverse of the tps handlers. Every tpc and cpc handler repeats this with its own
    ''' pair.
    ''' </summary>
    Private Sub tpc1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc1.Validated
        ' The divisor is computed as 1 plus the rate divided by 100, so it holds under any culture
        ' and for any rate, such as "21" giving 1.21.
        ' Rounded to two decimals with Math.Round's default midpoint rule, which rounds a tie to
        ' the even digit, so 0.125 becomes 0.12. For example, tpc1 = 121 with iva "21" gives 121 /
        ' 1.21 = 100. Because of the rounding, values don't always convert back exactly: tpc1 = 10
        ' gives tps1 = 8.26, and 8.26 sent forward gives 9.9946.
        If IsNumeric(tpc1.Text) AndAlso IsNumeric(iva.Text) Then tps1.Text = CStr(Math.Round(CDbl(tpc1.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub

    ''' <summary>
    ''' Worked with iva "10": tpc2 = 5.5 gives 5.5 / 1.1, which in floating point may not be exactly
    ''' 5. The two-decimal rounding makes tps2 show 5.
    ''' </summary>
    Private Sub tpc2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc2.Validated
        If IsNumeric(tpc2.Text) AndAlso IsNumeric(iva.Text) Then tps2.Text = CStr(Math.Round(CDbl(tpc2.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub

    ''' <summary>
    ''' Worked with iva "4": tpc3 = 2.6 gives 2.6 / 1.04 = 2.5 in tps3.
    ''' </summary>
    Private Sub tpc3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc3.Validated
        If IsNumeric(tpc3.Text) AndAlso IsNumeric(iva.Text) Then tps3.Text = CStr(Math.Round(CDbl(tpc3.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub

    ''' <summary>
    ''' Worked with iva 21: tpc4 = 1 gives 1 / 1.21 = 0.8264..., which is stored in tps4 as 0.83.
    ''' </summary>
    Private Sub tpc4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc4.Validated
        If IsNumeric(tpc4.Text) AndAlso IsNumeric(iva.Text) Then tps4.Text = CStr(Math.Round(CDbl(tpc4.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub

    ''' <summary>
    ''' Very small prices can round away. Worked with iva 21: 0.01 gives 0.00826, which becomes
    ''' 0.01, but 0.005 gives 0.00413, which becomes 0, so tps5 shows 0.
    ''' </summary>
    Private Sub tpc5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc5.Validated
        If IsNumeric(tpc5.Text) AndAlso IsNumeric(iva.Text) Then tps5.Text = CStr(Math.Round(CDbl(tpc5.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    Private Sub tpc6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc6.Validated
        If IsNumeric(tpc6.Text) AndAlso IsNumeric(iva.Text) Then tps6.Text = CStr(Math.Round(CDbl(tpc6.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    ''' <summary>
    ''' With iva "0" the divisor is 1 and only the rounding applies, so tpc7 = 3.456 puts 3.46 in
    ''' tps7.
    ''' </summary>
    Private Sub tpc7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc7.Validated
        If IsNumeric(tpc7.Text) AndAlso IsNumeric(iva.Text) Then tps7.Text = CStr(Math.Round(CDbl(tpc7.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    ''' <summary>
    ''' Math.Round works on the Double value and does not depend on culture. Only the CStr that
    ''' follows makes the shown text depend on regional settings.
    ''' </summary>
    Private Sub tpc8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc8.Validated
        If IsNumeric(tpc8.Text) AndAlso IsNumeric(iva.Text) Then tps8.Text = CStr(Math.Round(CDbl(tpc8.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    Private Sub tpc9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc9.Validated

        ' Each box of the pair overwrites the other when it loses focus. If the user edits both
        ' tps9 and tpc9, the value in the box that lost focus last decides both.
        If IsNumeric(tpc9.Text) AndAlso IsNumeric(iva.Text) Then tps9.Text = CStr(Math.Round(CDbl(tpc9.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    ''' <summary>
    ''' This is the same tax removal as the tpc handlers, applied to the cpc/cps pair, with the same
    ''' divisor.
    ''' </summary>
    Private Sub cpc1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc1.Validated

        ' Worked with iva "10": cpc1 = 3 gives 3 / 1.1 = 2.7272..., which becomes 2.73 in cps1.
        ' Sending that forward gives 2.73 + 0.273 = 3.003, not 3.
        If IsNumeric(cpc1.Text) AndAlso IsNumeric(iva.Text) Then cps1.Text = CStr(Math.Round(CDbl(cpc1.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub

    Private Sub cpc2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc2.Validated
        If IsNumeric(cpc2.Text) AndAlso IsNumeric(iva.Text) Then cps2.Text = CStr(Math.Round(CDbl(cpc2.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    ''' <summary>
    ''' Tabbing through cpc3 without editing still rewrites cps3 rounded. Worked with iva 21: cps3 =
    ''' 3.333 gives cpc3 = 4.03293, and then leaving cpc3 gives cps3 = 3.33.
    ''' </summary>
    Private Sub cpc3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc3.Validated
        If IsNumeric(cpc3.Text) AndAlso IsNumeric(iva.Text) Then cps3.Text = CStr(Math.Round(CDbl(cpc3.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    Private Sub cpc4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc4.Validated
        If IsNumeric(cpc4.Text) AndAlso IsNumeric(iva.Text) Then cps4.Text = CStr(Math.Round(CDbl(cpc4.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    ''' <summary>
    ''' The rounding keeps only the cps side to two decimals. The matching cpc box keeps whatever
    ''' the user typed, so the shown pair can differ by a fraction of a cent from an exact rate.
    ''' </summary>
    Private Sub cpc5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc5.Validated
        If IsNumeric(cpc5.Text) AndAlso IsNumeric(iva.Text) Then cps5.Text = CStr(Math.Round(CDbl(cpc5.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    Private Sub cpc6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc6.Validated

        If IsNumeric(cpc6.Text) AndAlso IsNumeric(iva.Text) Then cps6.Text = CStr(Math.Round(CDbl(cpc6.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    Private Sub cpc7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc7.Validated
        ' An iva text that passes IsNumeric, but whose value makes 1 + rate / 100 equal zero,
        ' leaves no finite quotient, and the result written to cps7 is not a number that the
        ' forward handler can turn back.
        If IsNumeric(cpc7.Text) AndAlso IsNumeric(iva.Text) Then cps7.Text = CStr(Math.Round(CDbl(cpc7.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    Private Sub cpc8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc8.Validated
        If IsNumeric(cpc8.Text) AndAlso IsNumeric(iva.Text) Then cps8.Text = CStr(Math.Round(CDbl(cpc8.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub


    Private Sub cpc9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc9.Validated
        ' Math.Round with no MidpointRounding argument uses banker's rounding. That applies to the
        ' cps side here exactly as it does to the tps side.
        If IsNumeric(cpc9.Text) AndAlso IsNumeric(iva.Text) Then cps9.Text = CStr(Math.Round(CDbl(cpc9.Text) / (1 + CDbl(iva.Text) / 100), 2))

    End Sub


    ''' <summary>
    ''' Hide keeps the form instance and its entered prices. Showing it again returns the same
    ''' values rather than a blank form.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Hide does not raise FormClosing or FormClosed. Clicking the button takes focus from the
        ' current price box, so with the default CausesValidation that box's Validated handler
        ' runs before this Click and updates its partner.
        Me.Hide()
    End Sub

End Class
