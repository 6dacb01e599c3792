' Keeps pairs of price boxes on the listart form in step with the tax rate held in iva. When the
' user leaves one box of a pair, its partner is recalculated: a box with a tax-inclusive amount
' (pc, tpc and cpc prefixes) pairs with a net amount (ps, tps and cps prefixes). Net to gross adds
' iva percent of the net amount. Gross to net divides by divisor_iva, a form field that each of
' those handlers first refreshes from iva. KeyPress handlers on the tps, tpc, cps and cpc boxes
' send each keystroke to Modsolonumeros.SoloNumeros and drop it when that returns 0. Three check
' boxes attach or detach tab pages of Precio, and Button5 opens posventcommod as a modal dialog
' for the article code in cod.
Imports System.Data.OleDb
Imports KNet.Controllers.BasicIO
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class listart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after pc4 passes validation as focus leaves it, and turns the gross price into net in
    ''' ps4. Example with iva 21: pc4 5 gives 5 / 1.21 = 4.1322..., shown as 4.13. Setting ps4.Text
    ''' from code raises TextChanged, not Validated, so ps4_Validated does not fire in reply and the
    ''' pair cannot loop.
    ''' </summary>
    Private Sub TextBox5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc4.Validated
        ' A blank box becomes 0 and is written back so CDbl gets a number. Any other text CDbl
        ' cannot read, or a blank iva, raises an InvalidCastException, and no handler in this
        ' class catches it.
        If pc4.Text = "" Then
            pc4.Text = "0"
        End If
        ' divisor_iva is 1 plus the rate over 100: iva 21 gives 1.21 and iva 4 gives 1.04,
        ' under any culture and for a rate with decimals.
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ' Two-place rounding is why a round trip can only come close to the start. Typing 4.13
        ' back into ps4 gives 4.13 + 0.8673 = 4.9973, shown as 5.
        ps4.Text = Math.Round(CDbl(pc4.Text) / divisor_iva, 2)

    End Sub

    ''' <summary>
    ''' Same gross-to-net step for pc5 into ps5. divisor_iva is recomputed on every call, so a
    ''' change made to iva since the last call is picked up here.
    ''' </summary>
    Private Sub TextBox7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc5.Validated
        If pc5.Text = "" Then
            pc5.Text = "0"
        End If
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ps5.Text = Math.Round(CDbl(pc5.Text) / divisor_iva, 2)
    End Sub

    ''' <summary>
    ''' Same step for pc6 into ps6. Example with iva 10: pc6 11 gives 11 / 1.1 = 10.
    ''' </summary>
    Private Sub TextBox9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc6.Validated
        If pc6.Text = "" Then
            pc6.Text = "0"
        End If
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ' The division needs divisor_iva to be nonzero. It is zero only when iva holds -100, and
        ' then the result is infinity rather than an exception.
        ps6.Text = Math.Round(CDbl(pc6.Text) / divisor_iva, 2)

    End Sub

    ''' <summary>
    ''' Same step for pc7 into ps7, with the blank-to-zero rule applied before CDbl.
    ''' </summary>
    Private Sub TextBox11_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc7.Validated
        If pc7.Text = "" Then
            pc7.Text = "0"
        End If
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ps7.Text = Math.Round(CDbl(pc7.Text) / divisor_iva, 2)

    End Sub

    ''' <summary>
    ''' Same step for pc8 into ps8.
    ''' </summary>
    Private Sub TextBox13_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc8.Validated
        If pc8.Text = "" Then
            pc8.Text = "0"
        End If
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ps8.Text = Math.Round(CDbl(pc8.Text) / divisor_iva, 2)
    End Sub

    ''' <summary>
    ''' Same step for pc9 into ps9. Example with iva 4: pc9 10.40 gives 10.40 / 1.04 = 10.
    ''' </summary>
    Private Sub TextBox15_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc9.Validated
        If pc9.Text = "" Then
            pc9.Text = "0"
        End If
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ps9.Text = Math.Round(CDbl(pc9.Text) / divisor_iva, 2)
    End Sub

    ''' <summary>
    ''' Net to gross for ps2 into pc2: the amount plus iva percent of it, which equals the amount
    ''' times 1 + iva/100. Example with iva 21: ps2 10 gives 10 + 10/100*21 = 12.1. These
    ''' net-to-gross handlers read iva directly and leave divisor_iva unchanged.
    ''' </summary>
    Private Sub ps2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps2.Validated
        If ps2.Text = "" Then
            ps2.Text = "0"
        End If
        ' Math.Round without a MidpointRounding argument sends an exact half to the even digit,
        ' and the Double result is turned into text using the current culture's decimal separator.
        pc2.Text = Math.Round((CDbl(ps2.Text)) + ((CDbl(ps2.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub
    ''' <summary>
    ''' Same net-to-gross step for ps3 into pc3.
    ''' </summary>
    Private Sub ps3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps3.Validated
        If ps3.Text = "" Then
            ps3.Text = "0"
        End If
        pc3.Text = Math.Round((CDbl(ps3.Text)) + ((CDbl(ps3.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    ''' <summary>
    ''' TextBox5_Validated also writes ps4, but only a user edit followed by leaving ps4 runs this
    ''' handler and recomputes pc4 from it.
    ''' </summary>
    Private Sub ps4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps4.Validated
        If ps4.Text = "" Then
            ps4.Text = "0"
        End If
        pc4.Text = Math.Round((CDbl(ps4.Text)) + ((CDbl(ps4.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    ''' <summary>
    ''' Same step for ps7 into pc7. Example with iva 10: 7.50 gives 7.5 + 0.75 = 8.25.
    ''' </summary>
    Private Sub ps7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps7.Validated
        If ps7.Text = "" Then
            ps7.Text = "0"
        End If
        pc7.Text = Math.Round((CDbl(ps7.Text)) + ((CDbl(ps7.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    ''' <summary>
    ''' Same step for ps8 into pc8.
    ''' </summary>
    Private Sub ps8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps8.Validated
        If ps8.Text = "" Then
            ps8.Text = "0"
        End If
        pc8.Text = Math.Round((CDbl(ps8.Text)) + ((CDbl(ps8.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    ''' <summary>
    ''' Same step for ps9 into pc9.
    ''' </summary>
    Private Sub ps9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps9.Validated
        If ps9.Text = "" Then
            ps9.Text = "0"
        End If
        pc9.Text = Math.Round((CDbl(ps9.Text)) + ((CDbl(ps9.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    ''' <summary>
    ''' Same step for ps5 into pc5; a blank ps5 gives pc5 0.
    ''' </summary>
    Private Sub ps5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps5.Validated
        If ps5.Text = "" Then
            ps5.Text = "0"
        End If
        pc5.Text = Math.Round((CDbl(ps5.Text)) + ((CDbl(ps5.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    ''' <summary>
    ''' Same step for ps6 into pc6.
    ''' </summary>
    Private Sub ps6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps6.Validated
        If ps6.Text = "" Then
            ps6.Text = "0"
        End If
        pc6.Text = Math.Round((CDbl(ps6.Text)) + ((CDbl(ps6.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub



    ''' <summary>
    ''' While CheckBox2 is checked, TabPage2 sits inside the Precio tab control; unchecking it takes
    ''' the page out of the tab strip. Setting Parent to Nothing detaches the page without disposing
    ''' it, so its controls keep their values, and checking the box again adds it back as the last
    ''' tab.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged


        If CheckBox2.Checked = True Then
            Me.TabPage2.Parent = Me.Precio
        Else
            Me.TabPage2.Parent = Nothing

        End If

    End Sub
    ''' <summary>
    ''' Same show-or-hide rule for TabPage3, driven by CheckBox3.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            Me.TabPage3.Parent = Me.Precio
        Else
            Me.TabPage3.Parent = Nothing

        End If
    End Sub
    ''' <summary>
    ''' Same show-or-hide rule for TabPage4, driven by CheckBox4.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            Me.TabPage4.Parent = Me.Precio
        Else
            Me.TabPage4.Parent = Nothing

        End If
    End Sub

    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click


    End Sub

    Private Sub TextBox37_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cant_ingre.TextChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button6.Enabled = True
    End Sub

    ''' <summary>
    ''' Refreshes posventcommod through actualizar_ventcomb, then copies the current article code
    ''' from cod into its idart box before showing it. ShowDialog blocks this form until that dialog
    ''' closes.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        posventcommod.actualizar_ventcomb()
        posventcommod.idart.Text = cod.Text
        posventcommod.ShowDialog()
    End Sub

    Private Sub posicion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles posicion.TextChanged

    End Sub

    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click

    End Sub

    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label43.Click
    End Sub

    Private Sub c6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c6.TextChanged

    End Sub


    ''' <summary>
    ''' Keystroke filter. The character code goes to Modsolonumeros.SoloNumeros, and a return of 0
    ''' means reject, so e.Handled = True keeps the TextBox from inserting the character. A nonzero
    ''' return is not written back into e.KeyChar, so the call only decides accept or reject.
    ''' </summary>
    Private Sub tps1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps1.KeyPress

        ' Asc gives the character's code as an Integer, and CShort narrows it to the Short that
        ' SoloNumeros takes.
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If

    End Sub


    Private Sub tps1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tps1.TextChanged

    End Sub

    ''' <summary>
    ''' Same keystroke filter for tps2.
    ''' </summary>
    Private Sub tps2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps2.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' The tpc boxes get the same filter. Every handler in this run is identical except for the box
    ''' it is wired to, so a change to the rule has to be repeated in each one.
    ''' </summary>
    Private Sub tpc3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc3.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for tpc4.
    ''' </summary>
    Private Sub tpc4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc4.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub tpc5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc5.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for tpc6.
    ''' </summary>
    Private Sub tpc6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc6.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub tpc7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc7.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for tpc8.
    ''' </summary>
    Private Sub tpc8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc8.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub tpc9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc9.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for tps3, continuing the tps boxes begun with tps1 and tps2.
    ''' </summary>
    Private Sub tps3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps3.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub tps4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps4.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for tps5.
    ''' </summary>
    Private Sub tps5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps5.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub tps6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps6.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for tps7.
    ''' </summary>
    Private Sub tps7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps7.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub tps8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps8.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for tps9.
    ''' </summary>
    Private Sub tps9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps9.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for tpc1.
    ''' </summary>
    Private Sub tpc1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc1.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub
    Private Sub tpc2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc2.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub


    ''' <summary>
    ''' Same numeric keystroke filter for the cps boxes. Text pasted into a box does not raise
    ''' KeyPress, so the Validated handlers can still receive text CDbl cannot read.
    ''' </summary>
    Private Sub cps1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps1.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub cps1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cps1.TextChanged

    End Sub

    Private Sub cps2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps2.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for cps3.
    ''' </summary>
    Private Sub cps3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps3.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub cps4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps4.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for cps5.
    ''' </summary>
    Private Sub cps5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps5.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub cps6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps6.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for cps7.
    ''' </summary>
    Private Sub cps7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps7.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub cps8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps8.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for cps9.
    ''' </summary>
    Private Sub cps9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps9.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' The cpc boxes get the same filter, starting here with cpc1.
    ''' </summary>
    Private Sub cpc1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc1.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub cpc1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpc1.TextChanged

    End Sub

    Private Sub cpc2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc2.KeyPress


        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for cpc3.
    ''' </summary>
    Private Sub cpc3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc3.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub cpc4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc4.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for cpc5.
    ''' </summary>
    Private Sub cpc5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc5.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub cpc6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc6.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for cpc7.
    ''' </summary>
    Private Sub cpc7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc7.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub cpc8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc8.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same filter for cpc9.
    ''' </summary>
    Private Sub cpc9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc9.KeyPress

        Dim keyascii As Short = CShort(Asc(e.KeyChar))

        keyascii = Modsolonumeros.SoloNumeros(keyascii)

        If keyascii = 0 Then

            e.Handled = True

        End If
    End Sub

    Private Sub tps1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps1.Validated
        ' As with ps2 to ps9, a blank tps1 is turned into 0 first, so CDbl has a number to
        ' convert.
        If tps1.Text = "" Then
            tps1.Text = "0"
        End If
        ' Net tps1 into gross tpc1. Example with iva 10: 25 + 25/100*10 = 27.5. Setting tpc1.Text
        ' from code does not run tpc1_Validated, so tps1 is not rewritten.
        tpc1.Text = Math.Round((CDbl(tps1.Text)) + ((CDbl(tps1.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' Same net-to-gross step for tps2 into tpc2.
    ''' </summary>
    Private Sub tps2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps2.Validated
        If tps2.Text = "" Then
            tps2.Text = "0"
        End If
        tpc2.Text = Math.Round((CDbl(tps2.Text)) + ((CDbl(tps2.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub
    ''' <summary>
    ''' Same step for tps3 into tpc3.
    ''' </summary>
    Private Sub tps3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps3.Validated
        If tps3.Text = "" Then
            tps3.Text = "0"
        End If
        tpc3.Text = Math.Round((CDbl(tps3.Text)) + ((CDbl(tps3.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' Same step for tps4 into tpc4.
    ''' </summary>
    Private Sub tps4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps4.Validated
        If tps4.Text = "" Then
            tps4.Text = "0"
        End If
        tpc4.Text = Math.Round((CDbl(tps4.Text)) + ((CDbl(tps4.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub
    ''' <summary>
    ''' Same step for tps5 into tpc5.
    ''' </summary>
    Private Sub tps5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps5.Validated
        If tps5.Text = "" Then
            tps5.Text = "0"
        End If
        tpc5.Text = Math.Round((CDbl(tps5.Text)) + ((CDbl(tps5.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' Same step for tps6 into tpc6.
    ''' </summary>
    Private Sub tps6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps6.Validated
        If tps6.Text = "" Then
            tps6.Text = "0"
        End If
        tpc6.Text = Math.Round((CDbl(tps6.Text)) + ((CDbl(tps6.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' Same step for tps7 into tpc7.
    ''' </summary>
    Private Sub tps7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps7.Validated
        If tps7.Text = "" Then
            tps7.Text = "0"
        End If
        tpc7.Text = Math.Round((CDbl(tps7.Text)) + ((CDbl(tps7.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' Same step for tps8 into tpc8.
    ''' </summary>
    Private Sub tps8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps8.Validated
        If tps8.Text = "" Then
            tps8.Text = "0"
        End If
        tpc8.Text = Math.Round((CDbl(tps8.Text)) + ((CDbl(tps8.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' Same step for tps9 into tpc9. Example with iva 21: 1 gives 1 + 0.21 = 1.21.
    ''' </summary>
    Private Sub tps9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps9.Validated
        If tps9.Text = "" Then
            tps9.Text = "0"
        End If
        tpc9.Text = Math.Round((CDbl(tps9.Text)) + ((CDbl(tps9.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub

    ''' <summary>
    ''' Net price cps1 to tax-inclusive cpc1, with the same formula and the same
    ''' blank-to-zero step. cps2 to cps9 follow.
    ''' </summary>
    Private Sub cps1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps1.Validated
        If cps1.Text = "" Then
            cps1.Text = "0"
        End If
        ' Example with iva 4: cps1 50 gives 50 + 50/100*4 = 52. With iva 0 the gross equals the
        ' net, rounded to two places.
        cpc1.Text = Math.Round((CDbl(cps1.Text)) + ((CDbl(cps1.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' cps2 into cpc2.
    ''' </summary>
    Private Sub cps2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps2.Validated

        If cps2.Text = "" Then
            cps2.Text = "0"
        End If
        cpc2.Text = Math.Round((CDbl(cps2.Text)) + ((CDbl(cps2.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' cps3 into cpc3.
    ''' </summary>
    Private Sub cps3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps3.Validated
        If cps3.Text = "" Then
            cps3.Text = "0"
        End If
        cpc3.Text = Math.Round((CDbl(cps3.Text)) + ((CDbl(cps3.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' cps4 into cpc4.
    ''' </summary>
    Private Sub cps4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps4.Validated
        If cps4.Text = "" Then
            cps4.Text = "0"
        End If
        cpc4.Text = Math.Round((CDbl(cps4.Text)) + ((CDbl(cps4.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' cps5 into cpc5.
    ''' </summary>
    Private Sub cps5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps5.Validated

        If cps5.Text = "" Then
            cps5.Text = "0"
        End If
        cpc5.Text = Math.Round((CDbl(cps5.Text)) + ((CDbl(cps5.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' cps6 into cpc6.
    ''' </summary>
    Private Sub cps6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps6.Validated
        If cps6.Text = "" Then
            cps6.Text = "0"
        End If
        cpc6.Text = Math.Round((CDbl(cps6.Text)) + ((CDbl(cps6.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' cps7 into cpc7.
    ''' </summary>
    Private Sub cps7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps7.Validated
        If cps7.Text = "" Then
            cps7.Text = "0"
        End If
        cpc7.Text = Math.Round((CDbl(cps7.Text)) + ((CDbl(cps7.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' cps8 into cpc8.
    ''' </summary>
    Private Sub cps8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps8.Validated
        If cps8.Text = "" Then
            cps8.Text = "0"
        End If
        cpc8.Text = Math.Round((CDbl(cps8.Text)) + ((CDbl(cps8.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub
    ''' <summary>
    ''' cps9 into cpc9, the last of the cps boxes.
    ''' </summary>
    Private Sub cps9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps9.Validated
        If cps9.Text = "" Then
            cps9.Text = "0"
        End If
        cpc9.Text = Math.Round((CDbl(cps9.Text)) + ((CDbl(cps9.Text) / 100) * CDbl(iva.Text)), 2)


    End Sub

    Private Sub tpc1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpc1.TextChanged

    End Sub

    ''' <summary>
    ''' Tax-inclusive tpc1 back to net tps1, with the same divisor as pc4.
    ''' </summary>
    Private Sub tpc1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc1.Validated
        ' The divisor is set before the blank check. Either order gives the same result, since the
        ' check touches only tpc1 and the divisor depends only on iva.
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ' A blank tpc1 is written back as 0, so CDbl has a number to convert.
        If tpc1.Text = "" Then
            tpc1.Text = "0"
        End If
        ' Example with iva 21: tpc1 12.10 gives 10, and tpc1 1 gives 0.8264..., shown as 0.83.
        tps1.Text = Math.Round(CDbl(tpc1.Text) / divisor_iva, 2)
    End Sub

    ''' <summary>
    ''' Gross tpc2 back to net tps2, with the same divisor and blank-to-zero step as tpc1.
    ''' </summary>
    Private Sub tpc2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpc2.Validated
        divisor_iva = 1 + CDbl(iva.Text) / 100
        If tpc2.Text = "" Then
            tpc2.Text = "0"
        End If
        ' Setting tps2.Text here does not raise tps2_Validated, so tpc2 keeps the value the user
        ' typed.
        tps2.Text = Math.Round(CDbl(tpc2.Text) / divisor_iva, 2)
    End Sub

End Class
