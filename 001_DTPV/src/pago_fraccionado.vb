' Splits a total into parts: the user picks 2 or 3 parts, types amounts into numbered text boxes
' (directly or through `entrdat.entdatos`), and the form tracks the remaining difference.
' `Button36` and `Button33` set `n_partes` and show only the rows that count, zeroing the rest.
' Any change to `tot_compra` or `s_partes` recomputes `imp_pendiente` as their rounded difference.
' The change to `imp_pendiente` then decides whether `Button7` is enabled. `Button8` zeroes
' everything and hides the form for later reuse.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class pago_fraccionado
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' `s_partes` is a label, so only code changes its text, and each change recomputes
    ''' `imp_pendiente`.
    ''' </summary>
    Friend WithEvents s_partes As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' `Button7` is enabled only while `imp_pendiente` is below 1, and `Button8` turns it off
    ''' again.
    ''' </summary>
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Descripcion As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox31 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Rows are offset by one: `Label4` goes with `TextBox3` and `PictureBox3`, and so on up to
    ''' `Label16` with `TextBox15`. This shows row 3 and hides rows 4 to 15, and every box from
    ''' `TextBox3` to `TextBox15` is reset to "0". Row 3 starts empty, and hidden rows keep no old
    ''' amount. `TextBox1` and `TextBox2` are left as typed.
    ''' </summary>
    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        n_partes.Text = "3"
        Label4.Visible = True
        TextBox3.Visible = True
        PictureBox3.Visible = True
        TextBox3.Text = "0"
        Label5.Visible = False
        TextBox4.Visible = False
        PictureBox4.Visible = False
        TextBox4.Text = "0"
        Label6.Visible = False
        TextBox5.Visible = False
        PictureBox5.Visible = False
        TextBox5.Text = "0"
        Label7.Visible = False
        TextBox6.Visible = False
        PictureBox6.Visible = False
        TextBox6.Text = "0"
        Label8.Visible = False
        TextBox7.Visible = False
        PictureBox7.Visible = False
        TextBox7.Text = "0"
        Label9.Visible = False
        TextBox8.Visible = False
        PictureBox8.Visible = False
        TextBox8.Text = "0"
        Label10.Visible = False
        TextBox9.Visible = False
        PictureBox9.Visible = False
        TextBox9.Text = "0"
        Label11.Visible = False
        TextBox10.Visible = False
        PictureBox10.Visible = False
        TextBox10.Text = "0"
        Label12.Visible = False
        TextBox11.Visible = False
        PictureBox11.Visible = False
        TextBox11.Text = "0"
        Label13.Visible = False
        TextBox12.Visible = False
        PictureBox12.Visible = False
        TextBox12.Text = "0"
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub

    Private Sub tot_compra_Click(sender As Object, e As EventArgs) Handles tot_compra.Click

    End Sub

    ''' <summary>
    ''' An empty total is replaced by "0" before `CDbl`, which throws on empty or non-numeric text
    ''' and reads the decimal separator from the current culture. Writing "0" back raises this event
    ''' again, and the nested run computes the same result. For example, 100 and 99.5 give "0.5".
    ''' </summary>
    Private Sub tot_compra_TextChanged(sender As Object, e As EventArgs) Handles tot_compra.TextChanged
        If tot_compra.Text = "" Then
            tot_compra.Text = "0"
        End If
        If s_partes.Text = "" Then
            s_partes.Text = "0"
        End If
        ' `Math.Round` with two digits rounds exact midpoints to the even digit. The Double result
        ' is turned into text by implicit conversion in the current culture.
        imp_pendiente.Text = Math.Round(CDbl(tot_compra.Text) - CDbl(s_partes.Text), 2)
    End Sub

    Private Sub s_partes_Click(sender As Object, e As EventArgs) Handles s_partes.Click

    End Sub

    ''' <summary>
    ''' This mirrors `tot_compra_TextChanged`, so the difference stays current whichever of the two
    ''' values changes first. Filling in an empty `tot_compra` here also fires that handler.
    ''' </summary>
    Private Sub s_partes_TextChanged(sender As Object, e As EventArgs) Handles s_partes.TextChanged
        If tot_compra.Text = "" Then
            tot_compra.Text = "0"
        End If
        If s_partes.Text = "" Then
            s_partes.Text = "0"
        End If
        imp_pendiente.Text = Math.Round(CDbl(tot_compra.Text) - CDbl(s_partes.Text), 2)
    End Sub

    Private Sub imp_pendiente_Click(sender As Object, e As EventArgs) Handles imp_pendiente.Click

    End Sub

    Private Sub imp_pendiente_TextChanged(sender As Object, e As EventArgs) Handles imp_pendiente.TextChanged
        ' The test is "below 1", not zero: a remainder of 0.5 enables `Button7`, and so does a
        ' negative one when the parts exceed the total. Text that is not a number makes `CDbl`
        ' throw here.
        If CDbl(imp_pendiente.Text) < 1 Then
            Button7.Enabled = True
        Else
            Button7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This resets every amount box, including the rows that are hidden.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        TextBox1.Text = "0"
        TextBox2.Text = "0"
        TextBox3.Text = "0"
        TextBox4.Text = "0"
        TextBox5.Text = "0"
        TextBox6.Text = "0"
        TextBox7.Text = "0"
        TextBox8.Text = "0"
        TextBox9.Text = "0"
        TextBox10.Text = "0"
        TextBox11.Text = "0"
        TextBox12.Text = "0"
        TextBox13.Text = "0"
        TextBox14.Text = "0"
        TextBox15.Text = "0"

        ' Setting `tot_compra` to "0" first recomputes against the old `s_partes`. Setting
        ' `s_partes` to "0" then yields 0, which enables `Button7` through
        ' `imp_pendiente_TextChanged`.
        tot_compra.Text = "0"
        s_partes.Text = "0"
        imp_pendiente.Text = "0"
        ' This must come after the resets above, because the recomputation to 0 has just enabled
        ' `Button7`.
        Button7.Enabled = False
        ' `Hide` keeps the instance with its zeroed fields, so showing it again starts from a
        ' clean state.
        Me.Hide()
    End Sub


    ''' <summary>
    ''' This hides row 3 as well, so only the first two rows remain. It sets `n_partes` to "2" and
    ''' zeroes `TextBox3` to `TextBox15`, leaving the first two amounts as typed.
    ''' </summary>
    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        n_partes.Text = "2"
        Label4.Visible = False
        TextBox3.Visible = False
        PictureBox3.Visible = False
        TextBox3.Text = "0"
        Label5.Visible = False
        TextBox4.Visible = False
        PictureBox4.Visible = False
        TextBox4.Text = "0"
        Label6.Visible = False
        TextBox5.Visible = False
        PictureBox5.Visible = False
        TextBox5.Text = "0"
        Label7.Visible = False
        TextBox6.Visible = False
        PictureBox6.Visible = False
        TextBox6.Text = "0"
        Label8.Visible = False
        TextBox7.Visible = False
        PictureBox7.Visible = False
        TextBox7.Text = "0"
        Label9.Visible = False
        TextBox8.Visible = False
        PictureBox8.Visible = False
        TextBox8.Text = "0"
        Label10.Visible = False
        TextBox9.Visible = False
        PictureBox9.Visible = False
        TextBox9.Text = "0"
        Label11.Visible = False
        TextBox10.Visible = False
        PictureBox10.Visible = False
        TextBox10.Text = "0"
        Label12.Visible = False
        TextBox11.Visible = False
        PictureBox11.Visible = False
        TextBox11.Text = "0"
        Label13.Visible = False
        TextBox12.Visible = False
        PictureBox12.Visible = False
        TextBox12.Text = "0"
        Label14.Visible = False
        TextBox13.Visible = False
        PictureBox13.Visible = False
        TextBox13.Text = "0"
        Label15.Visible = False
        TextBox14.Visible = False
        PictureBox14.Visible = False
        TextBox14.Text = "0"
        Label16.Visible = False
        TextBox15.Visible = False
        PictureBox15.Visible = False
        TextBox15.Text = "0"
    End Sub


    ''' <summary>
    ''' The pairing is crossed here: `PictureBox2` sends `TextBox1`, and `PictureBox1` sends
    ''' `TextBox2`. The call passes the target box, this form and 0 to `entdatos` on the default
    ''' `entrdat` instance.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        My.Forms.entrdat.entdatos(TextBox1, Me, 0)
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        My.Forms.entrdat.entdatos(TextBox2, Me, 0)
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
