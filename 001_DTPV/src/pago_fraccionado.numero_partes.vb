Partial Public Class pago_fraccionado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label4 to Label16 are thirteen labels, one for each optional field. Each count handler
    ''' toggles LabelN+1 together with TextBoxN and PictureBoxN, so Label4 goes with field 3 and
    ''' Label16 with field 15. Keep that offset of one when adding or moving a block.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs when focus leaves TextBox1 after validation passes. Only TextBox1 and TextBox2
    ''' recompute s_partes, so edits in fields 3 to 15 show in the total only after focus leaves one
    ''' of those two.
    ''' </summary>
    Private Sub TextBox1_Validated(sender As Object, e As EventArgs) Handles TextBox1.Validated
        ' Blank fields become "0" before the sum, because CDbl of an empty string cannot yield a
        ' number. Every field from 1 to 15 is checked, hidden ones included, since all fifteen are
        ' summed below.
        If TextBox1.Text = "" Then
            ' Assigning Text here rewrites the field being left, so a blank first field shows "0"
            ' afterwards instead of staying empty. Only an exactly empty string is replaced. Text
            ' such as a single space or a letter passes this check, and CDbl then throws an
            ' InvalidCastException out of this handler before s_partes is written, so the old
            ' total stays on screen.
            TextBox1.Text = "0"
        End If

        ' Fields 1 and 2 are never hidden or cleared by any count button, so they keep what the
        ' user typed across count changes. Only fields 3 to 15 are reset by those handlers.
        If TextBox2.Text = "" Then
            TextBox2.Text = "0"
        End If
        ' Fields 3 to 15 normally already hold "0" because every count button writes it. This
        ' check matters mainly when the user has cleared a visible field by hand before leaving
        ' field 1 or 2.
        If TextBox3.Text = "" Then
            TextBox3.Text = "0"
        End If
        If TextBox4.Text = "" Then
            TextBox4.Text = "0"
        End If
        If TextBox5.Text = "" Then
            TextBox5.Text = "0"
        End If
        ' TextBox6 is checked here in sequence even though it is added last in the sum. Any field
        ' that stays in the sum must also stay in this list, or a blank value in it makes CDbl
        ' fail.
        If TextBox6.Text = "" Then
            TextBox6.Text = "0"
        End If
        If TextBox7.Text = "" Then
            TextBox7.Text = "0"
        End If
        If TextBox8.Text = "" Then
            TextBox8.Text = "0"
        End If
        If TextBox9.Text = "" Then
            TextBox9.Text = "0"
        End If
        If TextBox10.Text = "" Then
            TextBox10.Text = "0"
        End If
        If TextBox11.Text = "" Then
            TextBox11.Text = "0"
        End If
        If TextBox12.Text = "" Then
            TextBox12.Text = "0"
        End If
        If TextBox13.Text = "" Then
            TextBox13.Text = "0"
        End If
        If TextBox14.Text = "" Then
            TextBox14.Text = "0"
        End If

        ' TextBox15 is the last field, so after this point no field is blank when the sum runs.
        If TextBox15.Text = "" Then
            ' CDbl and CStr follow the current culture. With a comma decimal separator, "12,5"
            ' reads as 12.5 and the total is written back as "50,5" rather than "50.5". In such a
            ' culture a dot is taken as a group separator, so "12.5" reads as 125.
            TextBox15.Text = "0"
        End If

        ' Hidden fields are still added, so this total is only right while every hidden field
        ' holds "0", which each part-count button ensures. For example, four parts of 10, 12.5,
        ' 7.5 and 20 plus eleven hidden zeros give 50. The order of the terms (TextBox6 comes
        ' last) does not change the sum.
        s_partes.Text = CStr(CDbl(TextBox1.Text) + CDbl(TextBox2.Text) + CDbl(TextBox3.Text) + CDbl(TextBox4.Text) + CDbl(TextBox5.Text) + CDbl(TextBox7.Text) + CDbl(TextBox8.Text) + CDbl(TextBox9.Text) + CDbl(TextBox10.Text) + CDbl(TextBox11.Text) + CDbl(TextBox12.Text) + CDbl(TextBox13.Text) + CDbl(TextBox14.Text) + CDbl(TextBox15.Text) + CDbl(TextBox6.Text))
    End Sub
    ''' <summary>
    ''' Button41 selects four parts. The button numbers do not follow the counts: 41→4, 39→5, 38→6,
    ''' 44→7, 43→8, 42→9, 3→10, 2→11, 1→12, 6→13, 5→14, 4→15.
    ''' </summary>
    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        ' Set before the fields are changed. Nothing in this handler reads it back, so the order
        ' does not matter here.
        n_partes.Text = "4"
        '3
        Label4.Visible = True
        ' Each optional field is three controls that are shown or hidden together: its label, its
        ' text box and its picture box. Every count handler sets all three alike, so a label never
        ' shows beside a hidden box.
        TextBox3.Visible = True
        PictureBox3.Visible = True
        ' Visible fields are also reset, so picking a count again clears amounts already typed in
        ' fields 3 to 15.
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = False
        ' Switching from nine parts, with 15 typed in field 8, down to four parts turns field 8
        ' into a hidden "0". That 15 leaves the total at the next refresh. A hidden text box
        ' cannot take focus, so the "0" stays until a count button shows the field again.
        TextBox5.Visible = False
        PictureBox5.Visible = False
        TextBox5.Text = "0"
        '6
        Label7.Visible = False
        TextBox6.Visible = False
        PictureBox6.Visible = False
        TextBox6.Text = "0"
        '7
        Label8.Visible = False
        TextBox7.Visible = False
        PictureBox7.Visible = False
        TextBox7.Text = "0"
        '8
        Label9.Visible = False
        TextBox8.Visible = False
        PictureBox8.Visible = False
        TextBox8.Text = "0"
        '9
        Label10.Visible = False
        TextBox9.Visible = False
        PictureBox9.Visible = False
        TextBox9.Text = "0"
        '10
        Label11.Visible = False
        TextBox10.Visible = False
        PictureBox10.Visible = False
        TextBox10.Text = "0"
        '11
        Label12.Visible = False
        TextBox11.Visible = False
        PictureBox11.Visible = False
        TextBox11.Text = "0"
        '12
        Label13.Visible = False
        TextBox12.Visible = False
        PictureBox12.Visible = False
        TextBox12.Text = "0"
        '13
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        '14
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        ' The handler ends without touching s_partes, so the total on screen is stale until field
        ' 1 or 2 loses focus. For example, with 10, 20 and 30 in fields 1 to 3, s_partes shows 60.
        ' Choosing four parts sets field 3 to "0" but still shows 60, and leaving field 1 then
        ' gives 30.
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Five parts: fields 3 to 5 shown, 6 to 15 hidden, and all of 3 to 15 reset to "0".
    ''' </summary>
    Private Sub Button39_Click(sender As Object, e As EventArgs) Handles Button39.Click
        ' Five is fields 1 and 2 plus the three blocks 3 to 5 made visible below. If focus is in
        ' field 1 or 2 when this button is clicked, that field's Validated handler runs first,
        ' since the button takes focus before Click is raised (with the default CausesValidation).
        ' It therefore sums the old amounts before this handler zeroes fields 3 to 15.
        n_partes.Text = "5"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = False
        TextBox6.Visible = False
        PictureBox6.Visible = False
        TextBox6.Text = "0"
        '7
        Label8.Visible = False
        TextBox7.Visible = False
        PictureBox7.Visible = False
        TextBox7.Text = "0"
        '8
        Label9.Visible = False
        TextBox8.Visible = False
        PictureBox8.Visible = False
        TextBox8.Text = "0"
        '9
        Label10.Visible = False
        TextBox9.Visible = False
        PictureBox9.Visible = False
        TextBox9.Text = "0"
        '10
        Label11.Visible = False
        TextBox10.Visible = False
        PictureBox10.Visible = False
        TextBox10.Text = "0"
        '11
        Label12.Visible = False
        TextBox11.Visible = False
        PictureBox11.Visible = False
        TextBox11.Text = "0"
        '12
        Label13.Visible = False
        TextBox12.Visible = False
        PictureBox12.Visible = False
        TextBox12.Text = "0"
        '13
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        '14
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Six parts: fields 3 to 6 shown, 7 to 15 hidden, and all of 3 to 15 reset to "0".
    ''' </summary>
    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        ' Six is fields 1 and 2 plus blocks 3 to 6. In every handler the text put in n_partes
        ' equals two plus the number of blocks set to True.
        n_partes.Text = "6"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = True
        TextBox6.Visible = True
        PictureBox6.Visible = True
        TextBox6.Text = "0"
        '7
        Label8.Visible = False
        TextBox7.Visible = False
        PictureBox7.Visible = False
        TextBox7.Text = "0"
        '8
        Label9.Visible = False
        TextBox8.Visible = False
        PictureBox8.Visible = False
        TextBox8.Text = "0"
        '9
        Label10.Visible = False
        TextBox9.Visible = False
        PictureBox9.Visible = False
        TextBox9.Text = "0"
        '10
        Label11.Visible = False
        TextBox10.Visible = False
        PictureBox10.Visible = False
        TextBox10.Text = "0"
        '11
        Label12.Visible = False
        TextBox11.Visible = False
        PictureBox11.Visible = False
        TextBox11.Text = "0"
        '12
        Label13.Visible = False
        TextBox12.Visible = False
        PictureBox12.Visible = False
        TextBox12.Text = "0"
        '13
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        '14
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Seven parts: fields 3 to 7 shown, 8 to 15 hidden, and all of 3 to 15 reset to "0".
    ''' </summary>
    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        ' Seven parts shows blocks 3 to 7. Moving from six to seven would only need block 7
        ' flipped, but each handler writes all thirteen blocks outright. The result then never
        ' depends on which count was chosen before.
        n_partes.Text = "7"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = True
        TextBox6.Visible = True
        PictureBox6.Visible = True
        TextBox6.Text = "0"
        '7
        Label8.Visible = True
        TextBox7.Visible = True
        PictureBox7.Visible = True
        TextBox7.Text = "0"
        '8
        Label9.Visible = False
        TextBox8.Visible = False
        PictureBox8.Visible = False
        TextBox8.Text = "0"
        '9
        Label10.Visible = False
        TextBox9.Visible = False
        PictureBox9.Visible = False
        TextBox9.Text = "0"
        '10
        Label11.Visible = False
        TextBox10.Visible = False
        PictureBox10.Visible = False
        TextBox10.Text = "0"
        '11
        Label12.Visible = False
        TextBox11.Visible = False
        PictureBox11.Visible = False
        TextBox11.Text = "0"
        '12
        Label13.Visible = False
        TextBox12.Visible = False
        PictureBox12.Visible = False
        TextBox12.Text = "0"
        '13
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        '14
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Eight parts: fields 3 to 8 shown, 9 to 15 hidden, and all of 3 to 15 reset to "0".
    ''' </summary>
    Private Sub Button43_Click(sender As Object, e As EventArgs) Handles Button43.Click
        ' Eight parts shows blocks 3 to 8. For example, 12.5 typed into each of fields 1 to 8
        ' gives a total of 100 at the next refresh, while the seven hidden zeros add nothing.
        n_partes.Text = "8"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = True
        TextBox6.Visible = True
        PictureBox6.Visible = True
        TextBox6.Text = "0"
        '7
        Label8.Visible = True
        TextBox7.Visible = True
        PictureBox7.Visible = True
        TextBox7.Text = "0"
        '8
        Label9.Visible = True
        TextBox8.Visible = True
        PictureBox8.Visible = True
        TextBox8.Text = "0"
        '9
        Label10.Visible = False
        TextBox9.Visible = False
        PictureBox9.Visible = False
        TextBox9.Text = "0"
        '10
        Label11.Visible = False
        TextBox10.Visible = False
        PictureBox10.Visible = False
        TextBox10.Text = "0"
        '11
        Label12.Visible = False
        TextBox11.Visible = False
        PictureBox11.Visible = False
        TextBox11.Text = "0"
        '12
        Label13.Visible = False
        TextBox12.Visible = False
        PictureBox12.Visible = False
        TextBox12.Text = "0"
        '13
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        '14
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Nine parts: fields 3 to 9 shown, 10 to 15 hidden, and all of 3 to 15 reset to "0".
    ''' </summary>
    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        ' Nine parts shows blocks 3 to 9. The switch from shown to hidden moves down one block per
        ' count, so the first hidden label is Label(count+2): here Label11, which belongs to field
        ' 10.
        n_partes.Text = "9"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = True
        TextBox6.Visible = True
        PictureBox6.Visible = True
        TextBox6.Text = "0"
        '7
        Label8.Visible = True
        TextBox7.Visible = True
        PictureBox7.Visible = True
        TextBox7.Text = "0"
        '8
        Label9.Visible = True
        TextBox8.Visible = True
        PictureBox8.Visible = True
        TextBox8.Text = "0"
        '9
        Label10.Visible = True
        TextBox9.Visible = True
        PictureBox9.Visible = True
        TextBox9.Text = "0"
        '10
        Label11.Visible = False
        TextBox10.Visible = False
        PictureBox10.Visible = False
        TextBox10.Text = "0"
        '11
        Label12.Visible = False
        TextBox11.Visible = False
        PictureBox11.Visible = False
        TextBox11.Text = "0"
        '12
        Label13.Visible = False
        TextBox12.Visible = False
        PictureBox12.Visible = False
        TextBox12.Text = "0"
        '13
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        '14
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Ten parts: fields 3 to 10 shown, 11 to 15 hidden, and all of 3 to 15 reset to "0".
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Ten parts shows blocks 3 to 10. Label11 is the last label shown and Label12, for field
        ' 11, the first hidden. n_partes receives the two-character text "10".
        n_partes.Text = "10"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = True
        TextBox6.Visible = True
        PictureBox6.Visible = True
        TextBox6.Text = "0"
        '7
        Label8.Visible = True
        TextBox7.Visible = True
        PictureBox7.Visible = True
        TextBox7.Text = "0"
        '8
        Label9.Visible = True
        TextBox8.Visible = True
        PictureBox8.Visible = True
        TextBox8.Text = "0"
        '9
        Label10.Visible = True
        TextBox9.Visible = True
        PictureBox9.Visible = True
        TextBox9.Text = "0"
        '10
        Label11.Visible = True
        TextBox10.Visible = True
        PictureBox10.Visible = True
        TextBox10.Text = "0"
        '11
        Label12.Visible = False
        TextBox11.Visible = False
        PictureBox11.Visible = False
        TextBox11.Text = "0"
        '12
        Label13.Visible = False
        TextBox12.Visible = False
        PictureBox12.Visible = False
        TextBox12.Text = "0"
        '13
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        '14
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Eleven parts: fields 3 to 11 shown, 12 to 15 hidden, and all of 3 to 15 reset to "0".
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Eleven parts leaves four blocks hidden, fields 12 to 15. Each of them is written "0"
        ' below so that it adds nothing to s_partes.
        n_partes.Text = "11"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = True
        TextBox6.Visible = True
        PictureBox6.Visible = True
        TextBox6.Text = "0"
        '7
        Label8.Visible = True
        TextBox7.Visible = True
        PictureBox7.Visible = True
        TextBox7.Text = "0"
        '8
        Label9.Visible = True
        TextBox8.Visible = True
        PictureBox8.Visible = True
        TextBox8.Text = "0"
        '9
        Label10.Visible = True
        TextBox9.Visible = True
        PictureBox9.Visible = True
        TextBox9.Text = "0"
        '10
        Label11.Visible = True
        TextBox10.Visible = True
        PictureBox10.Visible = True
        TextBox10.Text = "0"
        '11
        Label12.Visible = True
        TextBox11.Visible = True
        PictureBox11.Visible = True
        TextBox11.Text = "0"
        '12
        Label13.Visible = False
        TextBox12.Visible = False
        PictureBox12.Visible = False
        TextBox12.Text = "0"
        '13
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        '14
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Twelve parts: fields 3 to 12 shown, 13 to 15 hidden, and all of 3 to 15 reset to "0".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Twelve parts leaves three hidden blocks, fields 13 to 15, each with its label, text box
        ' and picture box set to False and its text to "0".
        n_partes.Text = "12"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = True
        TextBox6.Visible = True
        PictureBox6.Visible = True
        TextBox6.Text = "0"
        '7
        Label8.Visible = True
        TextBox7.Visible = True
        PictureBox7.Visible = True
        TextBox7.Text = "0"
        '8
        Label9.Visible = True
        TextBox8.Visible = True
        PictureBox8.Visible = True
        TextBox8.Text = "0"
        '9
        Label10.Visible = True
        TextBox9.Visible = True
        PictureBox9.Visible = True
        TextBox9.Text = "0"
        '10
        Label11.Visible = True
        TextBox10.Visible = True
        PictureBox10.Visible = True
        TextBox10.Text = "0"
        '11
        Label12.Visible = True
        TextBox11.Visible = True
        PictureBox11.Visible = True
        TextBox11.Text = "0"
        '12
        Label13.Visible = True
        TextBox12.Visible = True
        PictureBox12.Visible = True
        TextBox12.Text = "0"
        '13
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        '14
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Thirteen parts: fields 3 to 13 shown, 14 and 15 hidden, and all of 3 to 15 reset to "0".
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Thirteen parts leaves only fields 14 and 15 hidden. Label15 and Label16 are the labels
        ' turned off.
        n_partes.Text = "13"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = True
        TextBox6.Visible = True
        PictureBox6.Visible = True
        TextBox6.Text = "0"
        '7
        Label8.Visible = True
        TextBox7.Visible = True
        PictureBox7.Visible = True
        TextBox7.Text = "0"
        '8
        Label9.Visible = True
        TextBox8.Visible = True
        PictureBox8.Visible = True
        TextBox8.Text = "0"
        '9
        Label10.Visible = True
        TextBox9.Visible = True
        PictureBox9.Visible = True
        TextBox9.Text = "0"
        '10
        Label11.Visible = True
        TextBox10.Visible = True
        PictureBox10.Visible = True
        TextBox10.Text = "0"
        '11
        Label12.Visible = True
        TextBox11.Visible = True
        PictureBox11.Visible = True
        TextBox11.Text = "0"
        '12
        Label13.Visible = True
        TextBox12.Visible = True
        PictureBox12.Visible = True
        TextBox12.Text = "0"
        '13
        Label14.Visible = True
        TextBox13.Visible = True
        PictureBox13.Visible = True
        TextBox13.Text = "0"
        '14
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Fourteen parts: fields 3 to 14 shown, only field 15 hidden, and all of 3 to 15 reset to "0".
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Fourteen parts hides just one block: Label16, TextBox15 and PictureBox15. All other
        ' optional fields are shown and zeroed.
        n_partes.Text = "14"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = True
        TextBox6.Visible = True
        PictureBox6.Visible = True
        TextBox6.Text = "0"
        '7
        Label8.Visible = True
        TextBox7.Visible = True
        PictureBox7.Visible = True
        TextBox7.Text = "0"
        '8
        Label9.Visible = True
        TextBox8.Visible = True
        PictureBox8.Visible = True
        TextBox8.Text = "0"
        '9
        Label10.Visible = True
        TextBox9.Visible = True
        PictureBox9.Visible = True
        TextBox9.Text = "0"
        '10
        Label11.Visible = True
        TextBox10.Visible = True
        PictureBox10.Visible = True
        TextBox10.Text = "0"
        '11
        Label12.Visible = True
        TextBox11.Visible = True
        PictureBox11.Visible = True
        TextBox11.Text = "0"
        '12
        Label13.Visible = True
        TextBox12.Visible = True
        PictureBox12.Visible = True
        TextBox12.Text = "0"
        '13
        Label14.Visible = True
        TextBox13.Visible = True
        PictureBox13.Visible = True
        TextBox13.Text = "0"
        '14
        Label15.Visible = True
        TextBox14.Visible = True
        PictureBox14.Visible = True
        TextBox14.Text = "0"
        '15
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Fifteen parts is the largest count: every field is shown and none is hidden. The reset to
    ''' "0" still clears fields 3 to 15.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Fifteen fields exist, so a count above this would need new fields, labels and picture
        ' boxes as well as a new block in every handler.
        n_partes.Text = "15"
        '3
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        '4
        Label5.Visible = True
        TextBox4.Visible = True
        PictureBox4.Visible = True
        TextBox4.Text = "0"
        '5
        Label6.Visible = True
        TextBox5.Visible = True
        PictureBox5.Visible = True
        TextBox5.Text = "0"
        '6
        Label7.Visible = True
        TextBox6.Visible = True
        PictureBox6.Visible = True
        TextBox6.Text = "0"
        '7
        Label8.Visible = True
        TextBox7.Visible = True
        PictureBox7.Visible = True
        TextBox7.Text = "0"
        '8
        Label9.Visible = True
        TextBox8.Visible = True
        PictureBox8.Visible = True
        TextBox8.Text = "0"
        '9
        Label10.Visible = True
        TextBox9.Visible = True
        PictureBox9.Visible = True
        TextBox9.Text = "0"
        '10
        Label11.Visible = True
        TextBox10.Visible = True
        PictureBox10.Visible = True
        TextBox10.Text = "0"
        '11
        Label12.Visible = True
        TextBox11.Visible = True
        PictureBox11.Visible = True
        TextBox11.Text = "0"
        '12
        Label13.Visible = True
        TextBox12.Visible = True
        PictureBox12.Visible = True
        TextBox12.Text = "0"
        '13
        Label14.Visible = True
        TextBox13.Visible = True
        PictureBox13.Visible = True
        TextBox13.Text = "0"
        '14
        Label15.Visible = True
        TextBox14.Visible = True
        PictureBox14.Visible = True
        TextBox14.Text = "0"
        '15
        Label16.Visible = True
        TextBox15.Visible = True
        PictureBox15.Visible = True
        ' Because even this count zeroes fields 3 to 15, amounts have to be typed after the count
        ' is chosen. Only fields 1 and 2 keep their values through a count change.
        TextBox15.Text = "0"
    End Sub
    ''' <summary>
    ''' Same work as TextBox1_Validated, so leaving either of the first two fields refreshes the
    ''' total. A change to the fill-in or the sum must be made in both handlers, or the total will
    ''' depend on which field was left.
    ''' </summary>
    Private Sub TextBox2_Validated(sender As Object, e As EventArgs) Handles TextBox2.Validated
        ' Leaving field 2 fills the same blanks, field 1 included, so a blank field 1 shows "0"
        ' once the user moves on from field 2 even if field 1 was never entered.
        If TextBox1.Text = "" Then
            TextBox1.Text = "0"
        End If

        If TextBox2.Text = "" Then
            TextBox2.Text = "0"
        End If
        If TextBox3.Text = "" Then
            TextBox3.Text = "0"
        End If
        If TextBox4.Text = "" Then
            TextBox4.Text = "0"
        End If
        If TextBox5.Text = "" Then
            TextBox5.Text = "0"
        End If
        If TextBox6.Text = "" Then
            TextBox6.Text = "0"
        End If
        If TextBox7.Text = "" Then
            TextBox7.Text = "0"
        End If
        If TextBox8.Text = "" Then
            TextBox8.Text = "0"
        End If
        If TextBox9.Text = "" Then
            TextBox9.Text = "0"
        End If
        If TextBox10.Text = "" Then
            TextBox10.Text = "0"
        End If
        If TextBox11.Text = "" Then
            TextBox11.Text = "0"
        End If
        If TextBox12.Text = "" Then
            TextBox12.Text = "0"
        End If
        If TextBox13.Text = "" Then
            TextBox13.Text = "0"
        End If
        If TextBox14.Text = "" Then
            TextBox14.Text = "0"
        End If
        ' The fill-ins may run in any order, but all fifteen must finish before the addition. A
        ' single empty field left unfilled would make CDbl throw, and s_partes would keep its
        ' previous value.
        If TextBox15.Text = "" Then
            TextBox15.Text = "0"
        End If
        ' Identical to the sum in TextBox1_Validated and carries the same rule: hidden fields
        ' count and must hold "0".
        s_partes.Text = CStr(CDbl(TextBox1.Text) + CDbl(TextBox2.Text) + CDbl(TextBox3.Text) + CDbl(TextBox4.Text) + CDbl(TextBox5.Text) + CDbl(TextBox7.Text) + CDbl(TextBox8.Text) + CDbl(TextBox9.Text) + CDbl(TextBox10.Text) + CDbl(TextBox11.Text) + CDbl(TextBox12.Text) + CDbl(TextBox13.Text) + CDbl(TextBox14.Text) + CDbl(TextBox15.Text) + CDbl(TextBox6.Text))
    End Sub
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

    End Sub
End Class
