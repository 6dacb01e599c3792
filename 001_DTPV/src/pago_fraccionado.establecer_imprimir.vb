' Collects up to fifteen partial payment amounts in numbered text boxes, totals them, and prints
' one ticket per part. When CheckBox2 changes state, blank boxes are set to "0" and their sum is
' written to s_partes. Button7 walks the first n_partes boxes in order and passes each amount, the
' shared Descripcion text and the part number to tpv.imprimir_tickets_fraccionados. Picture box
' clicks pass a text box and this form to entrdat.entdatos. Closing the form puts every amount and
' total back to "0" and disables Button7.
Partial Public Class pago_fraccionado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In this part of the class the label is only written once, when it is reset to "0" as the
    ''' form closes.
    ''' </summary>
    Friend WithEvents imp_pendiente As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs on every change of the check state, both checking and unchecking, and recomputes the
    ''' total from scratch each time.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Blanks become "0" before summing because CDbl on an empty string throws, and the boxes
        ' keep the "0" afterwards. Text that is not numeric still makes CDbl throw.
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
        If TextBox15.Text = "" Then
            TextBox15.Text = "0"
        End If


        ' All fifteen boxes are added, TextBox6 last, and the Double result is written back as
        ' text. For example, "12" in TextBox1, "8" in TextBox2 and the rest blank gives "20".
        s_partes.Text = CDbl(TextBox1.Text) + CDbl(TextBox2.Text) + CDbl(TextBox3.Text) + CDbl(TextBox4.Text) + CDbl(TextBox5.Text) + CDbl(TextBox7.Text) + CDbl(TextBox8.Text) + CDbl(TextBox9.Text) + CDbl(TextBox10.Text) + CDbl(TextBox11.Text) + CDbl(TextBox12.Text) + CDbl(TextBox13.Text) + CDbl(TextBox14.Text) + CDbl(TextBox15.Text) + CDbl(TextBox6.Text)


    End Sub
    'END IMPORTES: TOTAL DE LA COMPRA MIENTRAS SE VA PAGANDO


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' modo is an Integer, yet the Case labels below are strings. Visual Basic converts them
        ' for the comparison, so part 1 matches "1".
        Dim modo, n_parfacciona As Integer
        Dim import_pagos As String

        ' Int converts the text to a number and drops the fraction, so "3" or "3.7" both give
        ' three passes. A value of 0 runs no passes, and blank text throws.
        For n_parfacciona = 1 To Int(n_partes.Text)
            modo = n_parfacciona
            Select Case modo
                Case "1"
                    import_pagos = TextBox1.Text
                Case "2"
                    import_pagos = TextBox2.Text
                Case "3"
                    import_pagos = TextBox3.Text
                Case "4"
                    import_pagos = TextBox4.Text
                Case "5"
                    import_pagos = TextBox5.Text
                Case "6"
                    import_pagos = TextBox6.Text
                Case "7"
                    import_pagos = TextBox7.Text
                Case "8"
                    import_pagos = TextBox8.Text
                Case "9"
                    import_pagos = TextBox9.Text
                Case "10"
                    import_pagos = TextBox10.Text
                Case "11"
                    import_pagos = TextBox11.Text
                Case "12"
                    import_pagos = TextBox12.Text
                Case "13"
                    import_pagos = TextBox13.Text
                Case "14"
                    import_pagos = TextBox14.Text
                Case "15"
                    import_pagos = TextBox15.Text
            End Select
            ' One call per part, with part numbers starting at 1. For example, n_partes "2" gives
            ' calls with (TextBox1.Text, Descripcion.Text, 1) and then (TextBox2.Text,
            ' Descripcion.Text, 2).
            tpv.imprimir_tickets_fraccionados(import_pagos, Descripcion.Text, n_parfacciona)
        Next


    End Sub

    Private Sub PictureBox31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox31.Click
        ' Each picture box hands its matching control to entrdat.entdatos together with this form
        ' and 0. PictureBox31 pairs with Descripcion, and PictureBoxN pairs with TextBoxN for N
        ' from 3 to 15.
        entrdat.entdatos(Descripcion, Me, 0)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        entrdat.entdatos(TextBox3, Me, 0)

    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        entrdat.entdatos(TextBox4, Me, 0)

    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        entrdat.entdatos(TextBox5, Me, 0)

    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        entrdat.entdatos(TextBox6, Me, 0)

    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        entrdat.entdatos(TextBox7, Me, 0)

    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        entrdat.entdatos(TextBox8, Me, 0)

    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        entrdat.entdatos(TextBox9, Me, 0)

    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        entrdat.entdatos(TextBox10, Me, 0)

    End Sub

    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        entrdat.entdatos(TextBox11, Me, 0)

    End Sub

    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        entrdat.entdatos(TextBox12, Me, 0)

    End Sub

    Private Sub PictureBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        entrdat.entdatos(TextBox13, Me, 0)

    End Sub

    Private Sub PictureBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        entrdat.entdatos(TextBox14, Me, 0)

    End Sub

    Private Sub PictureBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        entrdat.entdatos(TextBox15, Me, 0)

    End Sub

    ''' <summary>
    ''' Every field the other handlers read or write is reset, so the amounts and totals show "0" if
    ''' this instance is shown again.
    ''' </summary>
    Private Sub pago_fraccionado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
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
        tot_compra.Text = "0"
        s_partes.Text = "0"
        imp_pendiente.Text = "0"
        ' Nothing in this part of the class enables Button7 again.
        Button7.Enabled = False
    End Sub

    ''' <summary>
    ''' The handler is empty, so nothing in this part runs when the form loads.
    ''' </summary>
    Private Sub pago_fraccionado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
