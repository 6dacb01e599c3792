' Keeps pairs of price boxes on this form in step: each box named with pc holds a price with the
' rate from ComboBox1 added, and its ps partner holds the same price without it. The KeyPress
' handlers pass each typed character to Modsolonumeros.SoloNumeros and drop it when that returns
' 0. The Validated handlers run when focus leaves a box; they turn an empty box into 0, then
' rewrite the partner box. The pc and ps boxes convert in both directions, while the tps and cps
' boxes here only write toward tpc and cpc. Each pc handler recomputes the shared divisor_iva from
' ComboBox1 just before using it, so no call order between handlers matters. Three check boxes add
' or remove tab pages of the Precio control, and Button5 opens the posventcommod dialog for the
' current article code.
Imports MySql.Data.MySqlClient
Partial Public Class mod_Art_cod_bar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters keystrokes for pc8. Setting Handled keeps the TextBox from inserting the character,
    ''' so only characters the helper accepts reach the box from the keyboard.
    ''' </summary>
    Private Sub TextBox13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc8.KeyPress

        ' Asc passes the character's code to SoloNumeros, and a result of 0 is taken as a
        ' rejection.
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Empty; pc8 is converted on Validated instead, so nothing happens while its text is changing.
    ''' </summary>
    Private Sub TextBox13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc8.TextChanged

    End Sub

    ''' <summary>
    ''' Same keystroke filter as pc8, applied to ps9 even though the method name says otherwise.
    ''' </summary>
    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ps9.KeyPress

        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps9.TextChanged

    End Sub

    ''' <summary>
    ''' Same keystroke filter, bound to pc9.
    ''' </summary>
    Private Sub TextBox15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc9.KeyPress

        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc9.TextChanged

    End Sub

    ''' <summary>
    ''' Runs once focus has left pc1 and validation passed, and turns the price with the rate into
    ''' the price without it by dividing by divisor_iva.
    ''' </summary>
    Private Sub pc1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc1.Validated

        ' An empty box becomes 0 before any CDbl call, so the conversion below has a number to
        ' read; with 0 the partner box also ends up 0.
        If pc1.Text = "" Then
            pc1.Text = "0"
        End If


        ' The divisor is 1 plus the rate over 100, taken from the rate as a number as
        ' ps1_Validated does, so a rate of 21 gives 1.21.
        divisor_iva = 1 + CDbl(ComboBox1.Text) / 100
        ' Worked example: pc1 = 121 and rate 21 give 121 / 1.21 = 100. The quotient becomes text,
        ' and Mid keeps at most its first 20 characters, so a long fraction such as 10 / 1.21 is
        ' cut rather than rounded to cents. With rate 0 the divisor is 1 and ps1 simply copies
        ' pc1.
        ps1.Text = Mid(CDbl(pc1.Text) / CDbl(divisor_iva), 1, 20)


    End Sub

    ''' <summary>
    ''' Reverse of pc1_Validated: writes pc1 from ps1 by adding the rate as a percentage of the
    ''' price without it.
    ''' </summary>
    Private Sub ps1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps1.Validated
        If ps1.Text = "" Then
            ps1.Text = "0"
        End If

        ' Worked example: ps1 = 100 and rate 21 give 100 + 100 / 100 * 21 = 121. The Double goes
        ' into Text by implicit conversion with no Mid cut, so all of its digits are kept. Setting
        ' Text from code does not raise Validated, so pc1_Validated does not run again on this
        ' value.
        pc1.Text = CDbl(ps1.Text) + (CDbl(ps1.Text) / 100 * CDbl(ComboBox1.Text))

    End Sub

    ''' <summary>
    ''' Row 2 of the pc-to-ps conversion, writing ps2 from pc2. Because divisor_iva is recomputed
    ''' here, a rate changed in ComboBox1 since the last conversion is picked up.
    ''' </summary>
    Private Sub TextBox1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc2.Validated
        If pc2.Text = "" Then
            pc2.Text = "0"
        End If


        ' ComboBox1 must hold text that CDbl can read in the current culture; the same holds for
        ' every conversion in this file.
        divisor_iva = 1 + CDbl(ComboBox1.Text) / 100
        ps2.Text = Mid(CDbl(pc2.Text) / CDbl(divisor_iva), 1, 20)

    End Sub

    ''' <summary>
    ''' Row 3 of the same conversion, from pc3 into ps3.
    ''' </summary>
    Private Sub TextBox3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc3.Validated
        If pc3.Text = "" Then
            pc3.Text = "0"
        End If


        divisor_iva = 1 + CDbl(ComboBox1.Text) / 100
        ps3.Text = Mid(CDbl(pc3.Text) / CDbl(divisor_iva), 1, 20)

    End Sub

    ''' <summary>
    ''' Row 4, from pc4 into ps4.
    ''' </summary>
    Private Sub TextBox5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc4.Validated
        If pc4.Text = "" Then
            pc4.Text = "0"
        End If


        divisor_iva = 1 + CDbl(ComboBox1.Text) / 100
        ps4.Text = Mid(CDbl(pc4.Text) / CDbl(divisor_iva), 1, 20)

    End Sub

    ''' <summary>
    ''' Row 5, from pc5 into ps5.
    ''' </summary>
    Private Sub TextBox7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc5.Validated
        If pc5.Text = "" Then
            pc5.Text = "0"
        End If


        divisor_iva = 1 + CDbl(ComboBox1.Text) / 100
        ps5.Text = Mid(CDbl(pc5.Text) / CDbl(divisor_iva), 1, 20)


    End Sub

    ''' <summary>
    ''' Row 6, from pc6 into ps6.
    ''' </summary>
    Private Sub TextBox9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc6.Validated
        If pc6.Text = "" Then
            pc6.Text = "0"
        End If


        divisor_iva = 1 + CDbl(ComboBox1.Text) / 100
        ps6.Text = Mid(CDbl(pc6.Text) / CDbl(divisor_iva), 1, 20)

    End Sub

    ''' <summary>
    ''' Row 7, from pc7 into ps7.
    ''' </summary>
    Private Sub TextBox11_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc7.Validated
        If pc7.Text = "" Then
            pc7.Text = "0"
        End If

        divisor_iva = 1 + CDbl(ComboBox1.Text) / 100
        ps7.Text = Mid(CDbl(pc7.Text) / CDbl(divisor_iva), 1, 20)

    End Sub

    ''' <summary>
    ''' Row 8, from pc8 into ps8; pc8 also has the keystroke filter near the top of the file.
    ''' </summary>
    Private Sub TextBox13_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc8.Validated
        If pc8.Text = "" Then
            pc8.Text = "0"
        End If


        divisor_iva = 1 + CDbl(ComboBox1.Text) / 100
        ps8.Text = Mid(CDbl(pc8.Text) / CDbl(divisor_iva), 1, 20)

    End Sub

    ''' <summary>
    ''' Row 9, from pc9 into ps9, closing the nine pc handlers.
    ''' </summary>
    Private Sub TextBox15_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc9.Validated
        If pc9.Text = "" Then
            pc9.Text = "0"
        End If

        divisor_iva = 1 + CDbl(ComboBox1.Text) / 100
        ps9.Text = Mid(CDbl(pc9.Text) / CDbl(divisor_iva), 1, 20)

    End Sub

    ''' <summary>
    ''' Row 2 counterpart of ps1_Validated, writing pc2 from ps2 with the same percentage formula.
    ''' </summary>
    Private Sub ps2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps2.Validated
        If ps2.Text = "" Then
            ps2.Text = "0"
        End If

        pc2.Text = CDbl(ps2.Text) + (CDbl(ps2.Text) / 100 * CDbl(ComboBox1.Text))

    End Sub

    ''' <summary>
    ''' Row 3, from ps3 into pc3.
    ''' </summary>
    Private Sub ps3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps3.Validated
        If ps3.Text = "" Then
            ps3.Text = "0"
        End If

        pc3.Text = CDbl(ps3.Text) + (CDbl(ps3.Text) / 100 * CDbl(ComboBox1.Text))

    End Sub

    ''' <summary>
    ''' Row 4, from ps4 into pc4.
    ''' </summary>
    Private Sub ps4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps4.Validated
        If ps4.Text = "" Then
            ps4.Text = "0"
        End If

        pc4.Text = CDbl(ps4.Text) + (CDbl(ps4.Text) / 100 * CDbl(ComboBox1.Text))

    End Sub


    ''' <summary>
    ''' Row 7, from ps7 into pc7; these handlers run on each box's own event, so their order in the
    ''' file has no effect.
    ''' </summary>
    Private Sub ps7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps7.Validated
        If ps7.Text = "" Then
            ps7.Text = "0"
        End If

        pc7.Text = CDbl(ps7.Text) + (CDbl(ps7.Text) / 100 * CDbl(ComboBox1.Text))


    End Sub

    ''' <summary>
    ''' Row 8, from ps8 into pc8.
    ''' </summary>
    Private Sub ps8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps8.Validated
        If ps8.Text = "" Then
            ps8.Text = "0"
        End If

        pc8.Text = CDbl(ps8.Text) + (CDbl(ps8.Text) / 100 * CDbl(ComboBox1.Text))

    End Sub

    ''' <summary>
    ''' Row 9, from ps9 into pc9.
    ''' </summary>
    Private Sub ps9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps9.Validated
        If ps9.Text = "" Then
            ps9.Text = "0"
        End If

        pc9.Text = CDbl(ps9.Text) + (CDbl(ps9.Text) / 100 * CDbl(ComboBox1.Text))

    End Sub

    ''' <summary>
    ''' Row 5, from ps5 into pc5.
    ''' </summary>
    Private Sub ps5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps5.Validated
        If ps5.Text = "" Then
            ps5.Text = "0"
        End If

        pc5.Text = CDbl(ps5.Text) + (CDbl(ps5.Text) / 100 * CDbl(ComboBox1.Text))

    End Sub

    ''' <summary>
    ''' Row 6, from ps6 into pc6.
    ''' </summary>
    Private Sub ps6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps6.Validated
        If ps6.Text = "" Then
            ps6.Text = "0"
        End If

        pc6.Text = CDbl(ps6.Text) + (CDbl(ps6.Text) / 100 * CDbl(ComboBox1.Text))


    End Sub

    ''' <summary>
    ''' Shows TabPage2 in the Precio control while the box is checked and takes it out when cleared.
    ''' The page object stays referenced by the form, so values typed into its boxes survive being
    ''' hidden.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        If CheckBox2.Checked = True Then
            ' Setting Parent adds the page to Precio's controls after the pages already there, so
            ' the tab order follows the order in which the boxes are checked.
            TabPage2.Parent = Precio
        Else
            ' Clearing Parent removes the page from Precio without disposing it.
            TabPage2.Parent = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Same show-and-hide rule for TabPage3.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            TabPage3.Parent = Precio
        Else
            TabPage3.Parent = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same show-and-hide rule for TabPage4.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            TabPage4.Parent = Precio
        Else
            TabPage4.Parent = Nothing
        End If
    End Sub

    Private Sub Label28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label28.Click

    End Sub

    ''' <summary>
    ''' Empty handler bound to cant_ingre, not to a box of the name it carries.
    ''' </summary>
    Private Sub TextBox37_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cant_ingre.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the posventcommod form for the article shown in cod.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Runs before idart is set and before the dialog opens, so the dialog's refresh happens
        ' with whatever idart held before.
        posventcommod.actualizar_ventcomb()
        posventcommod.idart.Text = cod.Text

        ' ShowDialog is modal, so this handler returns only after the dialog is closed.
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
    ''' Same keystroke filter as the pc and ps boxes, applied to tps1. The tps, tpc, cps and cpc
    ''' boxes below each repeat it, one handler per control.
    ''' </summary>
    Private Sub tps1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps1.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tps1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps1.TextChanged

    End Sub

    Private Sub tps2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps2.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Filter for tpc3; the tpc boxes are filtered even though no handler here writes them back
    ''' into tps.
    ''' </summary>
    Private Sub tpc3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc3.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc4.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc5.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc6.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc7.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc8.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc9.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tps3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps3.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tps4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps4.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tps5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps5.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tps6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps6.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tps7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps7.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tps8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps8.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub


    Private Sub tps9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tps9.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Filter for tpc1, placed after the tps handlers.
    ''' </summary>
    Private Sub tpc1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc1.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tpc2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpc2.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Filter for cps1, starting the cps boxes.
    ''' </summary>
    Private Sub cps1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps1.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Empty; cps1 is converted on Validated.
    ''' </summary>
    Private Sub cps1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps1.TextChanged

    End Sub

    Private Sub cps2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps2.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cps3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps3.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cps4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps4.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cps5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps5.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cps6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps6.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cps7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps7.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cps8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps8.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cps9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cps9.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Filter for cpc1, starting the cpc boxes.
    ''' </summary>
    Private Sub cpc1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc1.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Empty; cpc1 is only written by cps1_Validated.
    ''' </summary>
    Private Sub cpc1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc1.TextChanged

    End Sub

    Private Sub cpc2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc2.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cpc3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc3.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cpc4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc4.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cpc5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc5.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cpc6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc6.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cpc7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc7.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cpc8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc8.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cpc9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpc9.KeyPress
        If Modsolonumeros.SoloNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Writes tpc1 from tps1 with the same percentage formula as ps1_Validated. No handler in this
    ''' file converts tpc back into tps, so an edit typed into tpc1 stays until tps1 is next
    ''' validated.
    ''' </summary>
    Private Sub tps1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps1.Validated
        If tps1.Text = "" Then
            tps1.Text = "0"
        End If

        ' Worked example: tps1 = 50 and rate 10 give 50 + 50 / 100 * 10 = 55.
        tpc1.Text = CDbl(tps1.Text) + (CDbl(tps1.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Row 2, from tps2 into tpc2.
    ''' </summary>
    Private Sub tps2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps2.Validated
        If tps2.Text = "" Then
            tps2.Text = "0"
        End If
        tpc2.Text = CDbl(tps2.Text) + (CDbl(tps2.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Row 3, from tps3 into tpc3.
    ''' </summary>
    Private Sub tps3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps3.Validated
        If tps3.Text = "" Then
            tps3.Text = "0"
        End If
        tpc3.Text = CDbl(tps3.Text) + (CDbl(tps3.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Row 4, from tps4 into tpc4.
    ''' </summary>
    Private Sub tps4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps4.Validated
        If tps4.Text = "" Then
            tps4.Text = "0"
        End If
        tpc4.Text = CDbl(tps4.Text) + (CDbl(tps4.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Row 5, from tps5 into tpc5.
    ''' </summary>
    Private Sub tps5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps5.Validated
        If tps5.Text = "" Then
            tps5.Text = "0"
        End If
        tpc5.Text = CDbl(tps5.Text) + (CDbl(tps5.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Row 6, from tps6 into tpc6.
    ''' </summary>
    Private Sub tps6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps6.Validated
        If tps6.Text = "" Then
            tps6.Text = "0"
        End If
        tpc6.Text = CDbl(tps6.Text) + (CDbl(tps6.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Row 7, from tps7 into tpc7.
    ''' </summary>
    Private Sub tps7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps7.Validated
        If tps7.Text = "" Then
            tps7.Text = "0"
        End If
        tpc7.Text = CDbl(tps7.Text) + (CDbl(tps7.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Row 8, from tps8 into tpc8.
    ''' </summary>
    Private Sub tps8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps8.Validated
        If tps8.Text = "" Then
            tps8.Text = "0"
        End If
        tpc8.Text = CDbl(tps8.Text) + (CDbl(tps8.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Row 9, from tps9 into tpc9.
    ''' </summary>
    Private Sub tps9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tps9.Validated
        If tps9.Text = "" Then
            tps9.Text = "0"
        End If
        tpc9.Text = CDbl(tps9.Text) + (CDbl(tps9.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Same one-way rule for the cps boxes: cpc1 is rewritten from cps1 each time focus leaves
    ''' cps1.
    ''' </summary>
    Private Sub cps1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps1.Validated
        If cps1.Text = "" Then
            cps1.Text = "0"
        End If
        ' An empty cps1 was set to 0 above, so cpc1 becomes 0 whatever it held before.
        cpc1.Text = CDbl(cps1.Text) + (CDbl(cps1.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Row 2, from cps2 into cpc2.
    ''' </summary>
    Private Sub cps2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps2.Validated
        If cps2.Text = "" Then
            cps2.Text = "0"
        End If
        cpc2.Text = CDbl(cps2.Text) + (CDbl(cps2.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

    ''' <summary>
    ''' Row 3, from cps3 into cpc3; with rate 21, cps3 = 10 gives 10 + 2.1 = 12.1.
    ''' </summary>
    Private Sub cps3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cps3.Validated
        If cps3.Text = "" Then
            cps3.Text = "0"
        End If
        cpc3.Text = CDbl(cps3.Text) + (CDbl(cps3.Text) / 100 * CDbl(ComboBox1.Text))
    End Sub

End Class
