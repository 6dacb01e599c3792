Partial Public Class pago_fraccionado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TextBox1 to TextBox15 hold the instalments in order. TextBoxN is written only when the
    ''' chosen count is N or more.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox2 is the last instalment when the count is "2" and an equal share for any higher
    ''' count.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox8 takes the remainder for a count of 8 and an equal share for counts 9 to 15.
    ''' </summary>
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox13 takes the remainder for 13 and an equal share for 14 and 15.
    ''' </summary>
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox15 is written only for a count of "15", and then it takes the remainder.
    ''' </summary>
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the purchase total as text. It is parsed again for every instalment written.
    ''' </summary>
    Friend WithEvents tot_compra As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the instalment count as text. It is compared as a string, not a number.
    ''' </summary>
    Friend WithEvents n_partes As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs on both checking and unchecking, since the checkbox state is never read. Toggling again
    ''' just rewrites the same values. Nothing is recalculated when the total or the count changes
    ''' until the box is toggled.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged


        ' The match is exact text. Only "2" through "15" do anything. An empty count, "1", " 3" or
        ' "03" leaves every box untouched. Boxes above the chosen count are never cleared, so
        ' going from 5 to 3 leaves TextBox4 and TextBox5 showing the old fifths.
        Select Case n_partes.Text
            ' Each Case recomputes the shared quotient in every box and again inside the
            ' remainder, so all N−1 equal shares and the remainder use the same rounded value.
            Case "2"
                ' Dividing a String by an Integer relies on late-bound conversion. The total is
                ' parsed as a Double using the current culture, so a non-numeric or empty total
                ' throws InvalidCastException here. The rounded Double is then turned back into
                ' text in that same culture.
                TextBox1.Text = Math.Round(tot_compra.Text / 2, 2)
                ' The "* 1" is the count minus one shares taken away: 20 split in 2 gives 10, and
                ' 20 − 10 × 1 = 10.
                TextBox2.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 2, 2) * 1, 2)
            Case "3"
                ' Every instalment but the last gets the same rounded share, and the last takes what
                ' remains, so the shares add back to the total. For example, 100 split in 3 gives
                ' 33.33, 33.33 and 33.34. A total of 100.02 split in 3 gives 33.34 three times, which is
                ' 100.02 and matches.
                TextBox1.Text = Math.Round(tot_compra.Text / 3, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 3, 2)
                ' The outer Math.Round removes the floating-point residue of the subtraction: 10
                ' split in 3 gives 3.33, 3.33 and 10 − 6.66, shown as 3.34.
                TextBox3.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 3, 2) * 2, 2)
            ' 10 split in 4 gives 2.5 four times. The Double prints as "2.5", with no trailing
            ' zero.
            Case "4"
                TextBox1.Text = Math.Round(tot_compra.Text / 4, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 4, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 4, 2)
                ' The multiplier is the count minus one in every case, here 3 for the three equal
                ' shares above it.
                TextBox4.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 4, 2) * 3, 2)
            Case "5"
                ' Math.Round with two digits rounds a true midpoint to the even cent, not always
                ' up.
                TextBox1.Text = Math.Round(tot_compra.Text / 5, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 5, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 5, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 5, 2)
                ' 12.34 / 5 = 2.468 rounds to 2.47 for four boxes, and TextBox5 gets 12.34 − 9.88
                ' = 2.46, one cent less.
                TextBox5.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 5, 2) * 4, 2)
            Case "6"
                ' Signs carry through: a total of -100 in 6 gives -16.67 five times and -16.65.
                TextBox1.Text = Math.Round(tot_compra.Text / 6, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 6, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 6, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 6, 2)
                TextBox5.Text = Math.Round(tot_compra.Text / 6, 2)
                ' 100 split in 6 gives 16.67 five times (83.35) and 16.65 in TextBox6.
                TextBox6.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 6, 2) * 5, 2)
            Case "7"
                ' A total of 0 gives 0 in every box.
                TextBox1.Text = Math.Round(tot_compra.Text / 7, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 7, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 7, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 7, 2)
                TextBox5.Text = Math.Round(tot_compra.Text / 7, 2)
                TextBox6.Text = Math.Round(tot_compra.Text / 7, 2)
                ' 100 split in 7 gives 14.29 six times (85.74) and 14.26 in TextBox7.
                TextBox7.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 7, 2) * 6, 2)
            Case "8"
                TextBox1.Text = Math.Round(tot_compra.Text / 8, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 8, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 8, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 8, 2)
                TextBox5.Text = Math.Round(tot_compra.Text / 8, 2)
                TextBox6.Text = Math.Round(tot_compra.Text / 8, 2)
                TextBox7.Text = Math.Round(tot_compra.Text / 8, 2)
                ' An exact split leaves nothing to absorb: 100 in 8 gives 12.5 in all eight, and
                ' 100 − 87.5 = 12.5.
                TextBox8.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 8, 2) * 7, 2)
            Case "9"
                TextBox1.Text = Math.Round(tot_compra.Text / 9, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 9, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 9, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 9, 2)
                TextBox5.Text = Math.Round(tot_compra.Text / 9, 2)
                TextBox6.Text = Math.Round(tot_compra.Text / 9, 2)
                TextBox7.Text = Math.Round(tot_compra.Text / 9, 2)
                TextBox8.Text = Math.Round(tot_compra.Text / 9, 2)
                ' The last share can also be the largest: 100 in 9 gives 11.11 eight times (88.88)
                ' and 11.12.
                TextBox9.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 9, 2) * 8, 2)
            Case "10"
                TextBox1.Text = Math.Round(tot_compra.Text / 10, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 10, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 10, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 10, 2)
                TextBox5.Text = Math.Round(tot_compra.Text / 10, 2)
                TextBox6.Text = Math.Round(tot_compra.Text / 10, 2)
                TextBox7.Text = Math.Round(tot_compra.Text / 10, 2)
                TextBox8.Text = Math.Round(tot_compra.Text / 10, 2)
                TextBox9.Text = Math.Round(tot_compra.Text / 10, 2)
                ' Small totals work the same way: 0.99 in 10 gives 0.099, rounded to 0.1, nine
                ' times (0.9), and TextBox10 gets 0.09.
                TextBox10.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 10, 2) * 9, 2)

            Case "11"
                TextBox1.Text = Math.Round(tot_compra.Text / 11, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 11, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 11, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 11, 2)
                TextBox5.Text = Math.Round(tot_compra.Text / 11, 2)
                TextBox6.Text = Math.Round(tot_compra.Text / 11, 2)
                TextBox7.Text = Math.Round(tot_compra.Text / 11, 2)
                TextBox8.Text = Math.Round(tot_compra.Text / 11, 2)
                TextBox9.Text = Math.Round(tot_compra.Text / 11, 2)
                TextBox10.Text = Math.Round(tot_compra.Text / 11, 2)
                ' 100 in 11 gives 9.09 ten times (90.9). The last is 9.1, shown without its
                ' trailing zero.
                TextBox11.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 11, 2) * 10, 2)
            Case "12"
                TextBox1.Text = Math.Round(tot_compra.Text / 12, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 12, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 12, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 12, 2)
                TextBox5.Text = Math.Round(tot_compra.Text / 12, 2)
                TextBox6.Text = Math.Round(tot_compra.Text / 12, 2)
                TextBox7.Text = Math.Round(tot_compra.Text / 12, 2)
                TextBox8.Text = Math.Round(tot_compra.Text / 12, 2)
                TextBox9.Text = Math.Round(tot_compra.Text / 12, 2)
                TextBox10.Text = Math.Round(tot_compra.Text / 12, 2)
                TextBox11.Text = Math.Round(tot_compra.Text / 12, 2)
                ' 100 in 12 gives 8.33 eleven times (91.63) and 8.37 for TextBox12.
                TextBox12.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 12, 2) * 11, 2)
            Case "13"
                TextBox1.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox5.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox6.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox7.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox8.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox9.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox10.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox11.Text = Math.Round(tot_compra.Text / 13, 2)
                TextBox12.Text = Math.Round(tot_compra.Text / 13, 2)
                ' 100 in 13 gives 7.69 twelve times (92.28) and 7.72 for TextBox13.
                TextBox13.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 13, 2) * 12, 2)
            Case "14"
                TextBox1.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox5.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox6.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox7.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox8.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox9.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox10.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox11.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox12.Text = Math.Round(tot_compra.Text / 14, 2)
                TextBox13.Text = Math.Round(tot_compra.Text / 14, 2)
                ' 100 in 14 gives 7.14 thirteen times (92.82) and 7.18 for TextBox14, four cents
                ' above the rest.
                TextBox14.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 14, 2) * 13, 2)
            ' Fifteen is the highest count with a case, matching the fifteen instalment boxes.
            Case "15"
                TextBox1.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox2.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox3.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox4.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox5.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox6.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox7.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox8.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox9.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox10.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox11.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox12.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox13.Text = Math.Round(tot_compra.Text / 15, 2)
                TextBox14.Text = Math.Round(tot_compra.Text / 15, 2)
                ' 100 gives 6.67 fourteen times (93.38) and 6.62 for TextBox15, five cents below
                ' the others, since the remainder holds the rounding of all fourteen shares.
                TextBox15.Text = Math.Round(tot_compra.Text - Math.Round(tot_compra.Text / 15, 2) * 14, 2)
        End Select
    End Sub

    ''' <summary>
    ''' The handler body is empty, so typing into TextBox2 changes no other instalment. The text is
    ''' overwritten the next time CheckBox1 is toggled for a count of 2 or more.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

End Class
