' Handles the sales-price entry on the listart form, where each price appears twice: ps boxes hold
' the amount without VAT and pc boxes hold it with VAT, using the rate typed in iva. Key filters
' on every ps and pc box drop characters that SoloNumeros maps to 0. Leaving pc1, pc2 or pc3
' recomputes the matching ps box, and leaving ps1 recomputes pc1. The multiplier goes through the
' divisor_iva field, so each pc handler refreshes it from iva before using it. A separate lookup
' uses the shared Form1.dbCon connection to copy an article id into cod from its barcode.
Imports MySql.Data.MySqlClient
Partial Public Class listart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting Parent to Nothing takes the three pages out of their tab control, so they stay
    ''' hidden until code gives them a Parent again.
    ''' </summary>
    Private Sub listart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TabPage29.Parent = Nothing
        TabPage30.Parent = Nothing
        TabPage31.Parent = Nothing

    End Sub

    ''' <summary>
    ''' The same filter sits on ps1 to ps9 and pc1 to pc9: a key is swallowed when SoloNumeros
    ''' returns 0, and any other result lets it through unchanged.
    ''' </summary>
    Private Sub ps1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ps1.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ps1_TextChanged(sender As Object, e As EventArgs) Handles ps1.TextChanged

    End Sub

    Private Sub pc1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pc1.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pc1_TextChanged(sender As Object, e As EventArgs) Handles pc1.TextChanged

    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ps2.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles ps2.TextChanged

    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pc2.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets cod to the id of the article whose barcode equals codi, or leaves cod as it was when no
    ''' row matches.
    ''' </summary>
    Sub buscar_id_cd(codi As String)

        ' Open fails on a connection that is already open, so it is closed first to make sure Open
        ' starts from a closed state.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim objcmdd As New MySqlCommand

        objcmdd.Connection = Form1.dbCon
        objcmdd.CommandText = "SELECT * FROM `articulos` WHERE `codigo_de_barras`=@codi;"
        ' The barcode is sent as a parameter value and is never pasted into the SQL text.
        objcmdd.Parameters.AddWithValue("@codi", codi)
        objcmdd.CommandType = CommandType.Text

        Dim drs As IDataReader
        drs = objcmdd.ExecuteReader
        ' Each matching row overwrites cod, so when several articles share a barcode the last row
        ' read is the one kept.
        While drs.Read
            cod.Text = drs("id")
        End While
        ' Closing the shared connection here leaves it closed for the next caller, which must open
        ' it again, as this method does.
        Form1.dbCon.Close()

    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles pc2.TextChanged

    End Sub


    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ps3.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles ps3.TextChanged

    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pc3.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles pc3.TextChanged

    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ps4.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles ps4.TextChanged

    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pc4.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles pc4.TextChanged

    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ps5.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles ps5.TextChanged

    End Sub

    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pc5.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles pc5.TextChanged

    End Sub

    Private Sub TextBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ps6.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles ps6.TextChanged

    End Sub

    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pc6.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles pc6.TextChanged

    End Sub

    Private Sub TextBox12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ps7.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles ps7.TextChanged

    End Sub

    Private Sub TextBox11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pc7.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles pc7.TextChanged

    End Sub

    Private Sub TextBox14_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ps8.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles ps8.TextChanged

    End Sub

    Private Sub TextBox13_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pc8.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles pc8.TextChanged

    End Sub

    Private Sub TextBox16_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ps9.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles ps9.TextChanged

    End Sub

    Private Sub TextBox15_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pc9.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)

        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles pc9.TextChanged

    End Sub

    ''' <summary>
    ''' Runs when focus leaves pc1 and recomputes the price without VAT from the price with it.
    ''' </summary>
    Private Sub pc1_Validated(sender As Object, e As EventArgs) Handles pc1.Validated
        If pc1.Text = "" Then
            pc1.Text = "0"
        End If
        ' The multiplier is 1 plus the VAT rate over 100, taken from the rate as a number, so VAT
        ' 21 gives 1.21 and VAT 4 gives 1.04.
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ' The text becomes a number for the division, then is rounded to two decimals. For
        ' example, pc1 = 121 with iva = 21 gives 121 / 1.21 = 100, and pc1 = 10 with iva = 21
        ' gives 8.264..., shown as 8.26.
        ps1.Text = Math.Round(pc1.Text / divisor_iva, 2)



    End Sub

    ''' <summary>
    ''' Goes the other way from pc1_Validated and adds VAT to the price without it.
    ''' </summary>
    Private Sub ps1_Validated(sender As Object, e As EventArgs) Handles ps1.Validated

        ' An empty box becomes "0", so the arithmetic below always has a number to convert.
        If ps1.Text = "" Then
            ps1.Text = "0"
        End If
        ' The division makes the right operand numeric, so + adds instead of joining text. For
        ' example, ps1 = 100 with iva = 21 gives 100 + 21 = 121. Rounding happens in both
        ' directions, so going back and forth can move the last cent: ps1 = 8.26 gives 9.9946,
        ' shown as 9.99, not the 10 typed earlier in pc1.
        pc1.Text = Math.Round(ps1.Text + ps1.Text / 100 * iva.Text, 2)
    End Sub

    ''' <summary>
    ''' Same conversion as pc1_Validated, applied to the second price pair. No handler shown here
    ''' runs the other way, from ps2 back to pc2.
    ''' </summary>
    Private Sub TextBox1_Validated(sender As Object, e As EventArgs) Handles pc2.Validated
        If pc2.Text = "" Then
            pc2.Text = "0"
        End If
        ' Rebuilt from iva on every exit, so a change to the rate applies the next time pc2 is
        ' left.
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ps2.Text = Math.Round(pc2.Text / divisor_iva, 2)


    End Sub

    ''' <summary>
    ''' Third price pair, handled like pc2: pc3 updates ps3, and only in that direction.
    ''' </summary>
    Private Sub TextBox3_Validated(sender As Object, e As EventArgs) Handles pc3.Validated
        If pc3.Text = "" Then
            pc3.Text = "0"
        End If
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ' An empty pc3 was set to "0" above, so ps3 becomes 0.
        ps3.Text = Math.Round(pc3.Text / divisor_iva, 2)
    End Sub
End Class
