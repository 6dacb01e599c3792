''' <summary>
''' Entry form for a new ingredient: code and description, nine rows of paired net (psN) and gross
''' (pcN) prices, nine stock and nine minimum-stock boxes, a warn checkbox and a picture. Leaving
''' either box of a row recomputes the other from the rate in iva, so the pairs are linked through
''' Validated events rather than TextChanged. Numeric boxes filter keystrokes through SoloNumeros,
''' and empty boxes are set back to "0" on leaving so the CDbl conversions have text to read.
''' Button2 trims the prices and passes the code and chosen image path to Form1.Guardar_ingrediente.
''' It then clears the entry fields for the next ingredient, while Button4 hides the form and
''' returns to Form1.
''' </summary>
Public Class altaingredientes
    Private Sub altaingredientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Asc gives the key's character code, and SoloNumeros decides whether it may pass. A result of
    ''' 0 marks the key as handled, so the character never reaches ps1. The same pattern repeats for
    ''' every numeric box below.
    ''' </summary>
    Private Sub ps1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ps1.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ps1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ps1.TextChanged

    End Sub

    Private Sub pc1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc1.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only the exact strings "0,00", "0" and "" count as zero here, so "0.00" or "00" leave the
    ''' box white. No other pc box has this check. It also runs when ps1_Validated or Button2 writes
    ''' pc1, so a computed or reset value of 0 turns pc1 light coral.
    ''' </summary>
    Private Sub pc1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc1.TextChanged

        If pc1.Text = "0,00" Or pc1.Text = "0" Or pc1.Text = "" Then
            pc1.BackColor = Color.LightCoral
        Else
            pc1.BackColor = Color.White

        End If


    End Sub

    ''' <summary>
    ''' Handler names such as TextBox1 to TextBox16 do not match the boxes they serve: this one
    ''' filters ps2. The Handles clause on each method is what binds it to its box, so search by
    ''' clause, not by name.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ps2.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ps2.TextChanged

    End Sub

    ''' <summary>
    ''' Filters pc2, which has no TextChanged handler in this form.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc2.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

 
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ps3.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ps3.TextChanged

    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc3.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc3.TextChanged

    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ps4.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ps4.TextChanged

    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc4.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc4.TextChanged

    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ps5.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If

    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ps5.TextChanged

    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc5.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc5.TextChanged

    End Sub

    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ps6.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ps6.TextChanged

    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc6.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc6.TextChanged

    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ps7.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ps7.TextChanged

    End Sub

    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc7.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc7.TextChanged

    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ps8.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ps8.TextChanged

    End Sub

    Private Sub TextBox13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc8.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc8.TextChanged

    End Sub

    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ps9.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ps9.TextChanged

    End Sub

    Private Sub TextBox15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pc9.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc9.TextChanged

    End Sub

    ''' <summary>
    ''' Recomputes all nine gross prices from their net prices as net + net/100 × rate: 10 at 21
    ''' gives 10 + 0.1 × 21 = 12.1. Unlike the per-row Validated handlers, the results are not
    ''' rounded, so 8.26 at 21 shows 9.9946. The method has no Handles clause, so nothing in this
    ''' file attaches it to an event.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each CDbl throws if its box is empty or not a number. Because the exception leaves the
        ' method at that line, the rows after the failing one keep their old gross values.
        pc1.Text = CDbl(ps1.Text) + ((CDbl(ps1.Text) / 100) * CDbl(iva.Text))
        pc2.Text = CDbl(ps2.Text) + ((CDbl(ps2.Text) / 100) * CDbl(iva.Text))
        pc3.Text = CDbl(ps3.Text) + ((CDbl(ps3.Text) / 100) * CDbl(iva.Text))
        pc4.Text = CDbl(ps4.Text) + ((CDbl(ps4.Text) / 100) * CDbl(iva.Text))
        pc5.Text = CDbl(ps5.Text) + ((CDbl(ps5.Text) / 100) * CDbl(iva.Text))
        pc6.Text = CDbl(ps6.Text) + ((CDbl(ps6.Text) / 100) * CDbl(iva.Text))
        pc7.Text = CDbl(ps7.Text) + ((CDbl(ps7.Text) / 100) * CDbl(iva.Text))
        pc8.Text = CDbl(ps8.Text) + ((CDbl(ps8.Text) / 100) * CDbl(iva.Text))
        pc9.Text = CDbl(ps9.Text) + ((CDbl(ps9.Text) / 100) * CDbl(iva.Text))


    End Sub

    ''' <summary>
    ''' Runs when pc1 loses focus after validation. Writing ps1.Text from here raises ps1's
    ''' TextChanged but not its Validated, so the two handlers of a row do not trigger each other in
    ''' a loop.
    ''' </summary>
    Private Sub pc1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc1.Validated
        ' An empty box becomes "0" first so the CDbl below has a number to read instead of
        ' throwing.
        If pc1.Text = "" Then
            pc1.Text = "0"
        End If
        ' iva is an editable combo, so its text is whatever was typed or picked. CDbl reads the
        ' rate in the current culture, as the article screens do: "5,5" gives the divisor 1,055,
        ' and text that is not a number throws.
        ' Gross to net: 12.10 with VAT at 21 gives 12.10 / 1.21 = 10.00. Round trip: 10.00 gross
        ' gives 8.26 net, and 8.26 net gives 9.99 gross, so retyping a derived value can move the
        ' other one by a cent.
        ps1.Text = Math.Round(CDbl(pc1.Text) / (1 + CDbl(iva.Text) / 100), 2)

    End Sub

    ''' <summary>
    ''' Net to gross for row 1: 8.26 at 21 gives 8.26 + 0.0826 × 21 = 9.9946, rounded to 9.99.
    ''' Writing pc1.Text runs pc1_TextChanged, so a net of 0 produces "0" and turns pc1 light coral.
    ''' </summary>
    Private Sub ps1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps1.Validated
        If ps1.Text = "" Then
            ps1.Text = "0"
        End If
        ' Math.Round to two digits uses round-half-to-even by default, and the Double result is
        ' turned into text in the current culture when assigned to Text.
        pc1.Text = Math.Round(CDbl(ps1.Text) + ((CDbl(ps1.Text) / 100) * CDbl(iva.Text)), 2)


    End Sub

    ''' <summary>
    ''' Row 2 of the gross-to-net rule traced in pc1_Validated. The handlers for pc3 to pc9 below
    ''' have the same shape, each bound to its box by its Handles clause.
    ''' </summary>
    Private Sub TextBox1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc2.Validated
        If pc2.Text = "" Then
            pc2.Text = "0"
        End If
        ' Double division does not throw: a rate of -100 makes the divisor 0, and the net price
        ' becomes infinite instead of raising an error.
        ps2.Text = Math.Round(CDbl(pc2.Text) / (1 + CDbl(iva.Text) / 100), 2)

    End Sub

    Private Sub TextBox3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc3.Validated
        If pc3.Text = "" Then
            pc3.Text = "0"
        End If
        ps3.Text = Math.Round(CDbl(pc3.Text) / (1 + CDbl(iva.Text) / 100), 2)
    End Sub

    Private Sub TextBox5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc4.Validated
        If pc4.Text = "" Then
            pc4.Text = "0"
        End If
        ps4.Text = Math.Round(CDbl(pc4.Text) / (1 + CDbl(iva.Text) / 100), 2)
    End Sub

    Private Sub TextBox7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc5.Validated
        If pc5.Text = "" Then
            pc5.Text = "0"
        End If
        ps5.Text = Math.Round(CDbl(pc5.Text) / (1 + CDbl(iva.Text) / 100), 2)
    End Sub

    Private Sub TextBox9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc6.Validated
        If pc6.Text = "" Then
            pc6.Text = "0"
        End If
        ps6.Text = Math.Round(CDbl(pc6.Text) / (1 + CDbl(iva.Text) / 100), 2)
    End Sub

    Private Sub TextBox11_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc7.Validated
        If pc7.Text = "" Then
            pc7.Text = "0"
        End If
        ps7.Text = Math.Round(CDbl(pc7.Text) / (1 + CDbl(iva.Text) / 100), 2)
    End Sub

    Private Sub TextBox13_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc8.Validated
        If pc8.Text = "" Then
            pc8.Text = "0"
        End If
        ps8.Text = Math.Round(CDbl(pc8.Text) / (1 + CDbl(iva.Text) / 100), 2)
    End Sub

    Private Sub TextBox15_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc9.Validated
        If pc9.Text = "" Then
            pc9.Text = "0"
        End If
        ps9.Text = Math.Round(CDbl(pc9.Text) / (1 + CDbl(iva.Text) / 100), 2)
    End Sub

    ''' <summary>
    ''' Net to gross for row 2, with the same formula and rounding as ps1_Validated. The ps handlers
    ''' below appear in the order ps3, ps4, ps7, ps8, ps9, ps5, ps6. Order has no effect, since each
    ''' one only reads and writes its own row plus iva.
    ''' </summary>
    Private Sub ps2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps2.Validated
        If ps2.Text = "" Then
            ps2.Text = "0"
        End If
        pc2.Text = Math.Round(CDbl(ps2.Text) + ((CDbl(ps2.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub

    Private Sub ps3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps3.Validated
        If ps3.Text = "" Then
            ps3.Text = "0"
        End If
        pc3.Text = Math.Round(CDbl(ps3.Text) + ((CDbl(ps3.Text) / 100) * CDbl(iva.Text)), 2)

    End Sub

    Private Sub ps4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps4.Validated
        If ps4.Text = "" Then
            ps4.Text = "0"
        End If
        pc4.Text = Math.Round(CDbl(ps4.Text) + ((CDbl(ps4.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    Private Sub ps7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps7.Validated
        If ps7.Text = "" Then
            ps7.Text = "0"
        End If
        pc7.Text = Math.Round(CDbl(ps7.Text) + ((CDbl(ps7.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    Private Sub ps8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps8.Validated
        If ps8.Text = "" Then
            ps8.Text = "0"
        End If
        pc8.Text = Math.Round(CDbl(ps8.Text) + ((CDbl(ps8.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    Private Sub ps9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps9.Validated
        If ps9.Text = "" Then
            ps9.Text = "0"
        End If
        pc9.Text = Math.Round(CDbl(ps9.Text) + ((CDbl(ps9.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    Private Sub ps5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps5.Validated
        If ps5.Text = "" Then
            ps5.Text = "0"
        End If
        pc5.Text = Math.Round(CDbl(ps5.Text) + ((CDbl(ps5.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub

    Private Sub ps6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps6.Validated
        If ps6.Text = "" Then
            ps6.Text = "0"
        End If
        pc6.Text = Math.Round(CDbl(ps6.Text) + ((CDbl(ps6.Text) / 100) * CDbl(iva.Text)), 2)
    End Sub


    ''' <summary>
    ''' Lets the user pick an image, writes a reduced copy next to it and shows that copy in
    ''' PictureBox1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim indexpunto As Integer
        ' idioma chooses the text: "1" Spanish, "2" French, "3" English, and any other value falls
        ' back to Spanish. The error message below and the help in Button19 use the same mapping.
        Select Case My.Settings.idioma

            Case "1"
                OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico|Archivos de PNG|*.png"
            Case "2"
                OpenFileDialog1.Filter = "Fichiers JPG|*.jpg|Fichiers BMP|*.bmp|Fichiers GIF|*.gif|Fichiers d'icônes|*.ico|Fichiers PNG|*.png"
            Case "3"
                OpenFileDialog1.Filter = "Jpg Files|*.jpg|Bmp Files|*.bmp|Gif Files|*.gif|Icon Files|*.ico|PNG Files|*.png"
            Case Else
                OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico|Archivos de PNG|*.png"
        End Select

        ' Sets only the starting folder, Resources\Imagenes under the program folder. The user can
        ' still browse to a file anywhere.
        OpenFileDialog1.InitialDirectory = Application.StartupPath + "\Resources\Imagenes\"

        ' Cancel leaves the picture and its path as they were.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            ' The picked file is shown first at 45 by 45 and is replaced by the reduced copy once
            ' that copy is saved.
            PictureBox1.Load(OpenFileDialog1.FileName())
            PictureBox1.Width = 45
            PictureBox1.Height = 45
            ' Form1.resizeImage produces the image that is written out as the mini copy and
            ' reloaded below.
            imagenred.Image = Form1.resizeImage(OpenFileDialog1.FileName)
            Label1.Text = OpenFileDialog1.FileName
            indexpunto = Len(Label1.Text)
            ' The first four characters from the end are taken as the extension: "C:\img\cola.jpg"
            ' has length 15, so Mid(1, 11) gives "C:\img\cola" and Mid(12, …) gives ".jpg". The
            ' result is "C:\img\colamini.jpg". This split matches the three-letter extensions
            ' offered in the filter.
            nom2.Text = Mid(Label1.Text, 1, indexpunto - 4) & "mini" & Mid(Label1.Text, indexpunto - 3, indexpunto)
            ' The copy is written beside the original file. Any exception from the load, resize or
            ' save lands in the Catch and shows the localized message instead.
            imagenred.Image.Save(nom2.Text)
            PictureBox1.Load(nom2.Text)
           
        Catch ex As Exception

            Select Case My.Settings.idioma

                Case "1"
                    MsgBox("No se cargo la imagen")
                Case "2"
                    MsgBox("Pas de charge image")
                Case "3"
                    MsgBox("No image charge")
                Case Else
                    MsgBox("No se cargo la imagen")
            End Select
        End Try
        ' Runs after a failed load too, so once OK was pressed Label1 shows the chosen path either
        ' way. OpenFileDialog1.FileName, which Button2 passes to the save, is likewise the
        ' original file and not the mini copy.
        Label1.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Hides instead of closing, so the typed values stay and appear again if this same instance is
    ''' shown later. cod is disabled here as Button2 also does.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        cod.Enabled = False
        Me.Hide()
        Form1.Show()


    End Sub

    ''' <summary>
    ''' Among the stock boxes, only stock and stockm get key filtering and empty-to-zero handling in
    ''' this form. The other eight of each are only reset by Button2.
    ''' </summary>
    Private Sub TextBox1_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles stock.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stock.TextChanged

    End Sub

    ''' <summary>
    ''' Saves the ingredient and readies the form for the next one.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        cod.Enabled = False

        ' Cuts each price text to its first nine characters without rounding: "123456,789" becomes
        ' "123456,78". Setting Text here does not raise Validated, so the paired box keeps the
        ' value computed earlier. The cuts run before the save call.
        If Len(ps1.Text) > 9 Then
            ps1.Text = Mid(ps1.Text, 1, 9)
        End If
        If Len(ps2.Text) > 9 Then
            ps2.Text = Mid(ps2.Text, 1, 9)
        End If
        If Len(ps3.Text) > 9 Then
            ps3.Text = Mid(ps3.Text, 1, 9)
        End If
        If Len(ps4.Text) > 9 Then
            ps4.Text = Mid(ps4.Text, 1, 9)
        End If
        If Len(ps5.Text) > 9 Then
            ps5.Text = Mid(ps5.Text, 1, 9)
        End If
        If Len(ps6.Text) > 9 Then
            ps6.Text = Mid(ps6.Text, 1, 9)
        End If
        If Len(ps7.Text) > 9 Then
            ps7.Text = Mid(ps7.Text, 1, 9)
        End If
        If Len(ps8.Text) > 9 Then
            ps8.Text = Mid(ps8.Text, 1, 9)
        End If
        If Len(ps9.Text) > 9 Then
            ps9.Text = Mid(ps9.Text, 1, 9)
        End If
        If Len(pc1.Text) > 9 Then
            pc1.Text = Mid(pc1.Text, 1, 9)
        End If
        If Len(pc2.Text) > 9 Then
            pc2.Text = Mid(pc2.Text, 1, 9)
        End If
        If Len(pc3.Text) > 9 Then
            pc3.Text = Mid(pc3.Text, 1, 9)
        End If
        If Len(pc4.Text) > 9 Then
            pc4.Text = Mid(pc4.Text, 1, 9)
        End If
        If Len(pc5.Text) > 9 Then
            pc5.Text = Mid(pc5.Text, 1, 9)
        End If
        If Len(pc6.Text) > 9 Then
            pc6.Text = Mid(pc6.Text, 1, 9)
        End If
        If Len(pc7.Text) > 9 Then
            pc7.Text = Mid(pc7.Text, 1, 9)
        End If
        If Len(pc8.Text) > 9 Then
            pc8.Text = Mid(pc8.Text, 1, 9)
        End If
        If Len(pc9.Text) > 9 Then
            pc9.Text = Mid(pc9.Text, 1, 9)
        End If


        ' An empty Ncod is filled with "0" before the save.
        If Ncod.Text = "" Then
            Ncod.Text = "0"
        End If

        ' Only the internal code and the image path are passed. CInt throws if cod does not hold a
        ' number; then none of the reset below runs and the form keeps its values.
        Form1.Guardar_ingrediente(CInt(cod.Text), OpenFileDialog1.FileName)

        ' Resetting desc to empty turns it light coral through desc_TextChanged. Setting pc1 to
        ' "0" does the same through pc1_TextChanged, so both are marked as needing input again.
        ' iva is not reset, so the rate carries over to the next entry.
        Ncod.Text = ""
        desc.Text = ""
        ps1.Text = "0"
        ps2.Text = "0"
        ps3.Text = "0"
        ps4.Text = "0"
        ps5.Text = "0"
        ps6.Text = "0"
        ps7.Text = "0"
        ps8.Text = "0"
        ps9.Text = "0"
        pc1.Text = "0"
        pc2.Text = "0"
        pc3.Text = "0"
        pc4.Text = "0"
        pc5.Text = "0"
        pc6.Text = "0"
        pc7.Text = "0"
        pc8.Text = "0"
        pc9.Text = "0"

        ' All nine stock and all nine minimum-stock boxes go back to zero, not only the two with
        ' key filtering.
        stock.Text = "0"
        stock2.Text = "0"
        stock3.Text = "0"
        stock4.Text = "0"
        stock5.Text = "0"
        stock6.Text = "0"
        stock7.Text = "0"
        stock8.Text = "0"
        stock9.Text = "0"
        stockm.Text = "0"
        stockm2.Text = "0"
        stockm3.Text = "0"
        stockm4.Text = "0"
        stockm5.Text = "0"
        stockm6.Text = "0"
        stockm7.Text = "0"
        stockm8.Text = "0"
        stockm9.Text = "0"
        avisar.Checked = False




        ' Clearing the dialog's FileName keeps the next save, if no new picture is chosen, from
        ' reusing this picture's path.
        Label1.Text = "---"
        PictureBox1.Image = Nothing
        OpenFileDialog1.FileName = ""

        ' cod is refilled from Form1.ulting only after the save call has returned.
        cod.Text = Form1.ulting


    End Sub

    
    ''' <summary>
    ''' Each picture button passes one box and this form to entrdat.entdatos with 0 as the third
    ''' argument. PictureBox5 to PictureBox13 map to ps1 to ps9 in order. For the gross prices the
    ''' numbering runs the other way: PictureBox22 down to PictureBox14 map to pc1 to pc9.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        entrdat.entdatos(Ncod, Me, 0)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        entrdat.entdatos(desc, Me, 0)
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        entrdat.entdatos(stock, Me, 0)
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        entrdat.entdatos(ps1, Me, 0)
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        entrdat.entdatos(ps2, Me, 0)
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        entrdat.entdatos(ps3, Me, 0)
    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        entrdat.entdatos(ps4, Me, 0)
    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        entrdat.entdatos(ps5, Me, 0)
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        entrdat.entdatos(ps6, Me, 0)
    End Sub

    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        entrdat.entdatos(ps7, Me, 0)
    End Sub

    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        entrdat.entdatos(ps8, Me, 0)
    End Sub

    Private Sub PictureBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        entrdat.entdatos(ps9, Me, 0)
    End Sub

    Private Sub PictureBox22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox22.Click
        entrdat.entdatos(pc1, Me, 0)
    End Sub

    Private Sub PictureBox21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox21.Click
        entrdat.entdatos(pc2, Me, 0)
    End Sub

    Private Sub PictureBox20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox20.Click
        entrdat.entdatos(pc3, Me, 0)
    End Sub

    Private Sub PictureBox19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox19.Click
        entrdat.entdatos(pc4, Me, 0)
    End Sub

    Private Sub PictureBox18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox18.Click
        entrdat.entdatos(pc5, Me, 0)
    End Sub

    Private Sub PictureBox17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox17.Click
        entrdat.entdatos(pc6, Me, 0)
    End Sub

    Private Sub PictureBox16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox16.Click
        entrdat.entdatos(pc7, Me, 0)
    End Sub

    Private Sub PictureBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        entrdat.entdatos(pc8, Me, 0)
    End Sub

    Private Sub PictureBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        entrdat.entdatos(pc9, Me, 0)
    End Sub

    ''' <summary>
    ''' Empty becomes "0" when leaving the box; unlike the price boxes, nothing else is recomputed.
    ''' </summary>
    Private Sub stock_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles stock.Validated
        If stock.Text = "" Then
            stock.Text = "0"
        End If

    End Sub

    Private Sub stockm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles stockm.KeyPress
        Dim kasc As Short = Asc(e.KeyChar)
        kasc = SoloNumeros(kasc)                          ' función solo números
        If kasc = 0 Then
            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Same empty-to-"0" rule for the first minimum-stock box.
    ''' </summary>
    Private Sub stockm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles stockm.Validated
        If stockm.Text = "" Then
            stockm.Text = "0"
        End If
    End Sub


    ''' <summary>
    ''' Clicking the picture is the only place in this form that re-enables cod, which Button2 and
    ''' Button4 disable.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        cod.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the title and text of the shared Ayuda form in the language chosen by idioma, using
    ''' the same mapping as Button1. ShowDialog is modal, so this form waits until the help is
    ''' closed.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click

        Select Case My.Settings.idioma
            Case "1"
                Ayuda.tema.Text = "¿ Como crear nuevos Ingredientes ?"
                Ayuda.explicacion.Text = "Si se desea controlar el stock ó utilizar articulos combinados ( tipo licor 43 con cocacola ) se utilizan los ingredientes. Si se habilita la opcion ‘Todos los Articulos crean Ingrediente’ en ‘Configuracion’ -> ‘Opciones’ -> Pestaña ‘Automatizaciones’ al dar de alta cada articulo se crea un ingrediente con el mismo nombre automaticamente. Y se indica que descuente una unidad por unidad de articulo vendido. Otra opcion es crear los ingredientes manualmente e introducir los ingredientes y cantidades a descontar por articulo." & vbNewLine & vbNewLine & "Codigo Interno: Es el ID del Ingrediente en la tabla de Ingredientes de la base de datos. Campo no modificable ya que es automatico." & vbNewLine & vbNewLine & "Codigo: No es obligatorio su uso. Se puede utilizar para introducir una refencia del Ingrediente heredada, por ejemplo, de un anterior programa de gestion / venta." & vbNewLine & vbNewLine & "Descripcion: Descripcion del ingrediente que se muestra en los botones de venta cuando se combina un articulo con ese Ingrediente y siempre que se haga referencia al mismo." & vbNewLine & vbNewLine & "Seleccionar Imagen: Opcionalmente tambien se puede introducir una imagen al boton del ingrediente. Haciendo clic en ‘Seleccionar Imagen’ aparecera un explorador que le permitirá buscar la imagen, D-TPV se encargará de reducirla al tamaño del boton." & vbNewLine & vbNewLine & "Tipo de IVA: puede seleccionar el tipo de IVA para el ingrediente" & vbNewLine & vbNewLine & "Stock: Cada local tiene su propio stock y al consumir ingredientes / articulos descuenta siempre del stock de su local. Aunque se puede modificar el stock a traves de otros menus, cuando se da da del alta el ingrediente se puede definir un stock inicial por local." & vbNewLine & vbNewLine & "Stock Minimo: Cada local tiene su propio stock minimo. Al alcanzar el stock minimo se avisará del stock con alertas. " & vbNewLine & vbNewLine & "Avisar: Seleccionar esta opcion si se desea que el sistema avise cuando se llegue al stock minimo." & vbNewLine & vbNewLine & " Para mas informacion consulte el Manual de Usuario Online"
            Case "2"
                Ayuda.tema.Text = "Comment créer de nouveaux ingrédients?"
                Ayuda.explicacion.Text = "Si vous voulez contrôler le stock ou les articles utilisés combinés ingrédients (type 43 alcool et de coke) sont utilisés en activant l'option« Tous les objets créés ingrédient »dans« Paramètres »-.>« Options » -> onglet 'Automatisation' de s'enrôler chaque ingrédient est automatiquement créé avec le même nom Y ont indiqué que les remises d'une unité par unité de produit vendu Une autre option consiste à créer les ingrédients manuellement et saisissez les ingrédients et les quantités à déduire.. par article. " & vbNewLine & vbNewLine & "Code interne:. L'ID de l'ingrédient dans la base de données de la table d'ingrédients Campo immuable parce qu'elle est automatique." & vbNewLine & vbNewLine & "Code: Pas nécessaire. Utilisation peut être utilisés pour introduire des ingrédients refencia hérité, par exemple, à partir d'une gestion / vente du programme précédent." & vbNewLine & vbNewLine & ". Description: Description de l'ingrédient qui est affiché sur les boutons lorsque combiné vente d'un article à cet ingrédient et chaque fois il est fait référence à elle" & vbNewLine & vbNewLine & "Select Image:. Option, vous pouvez également insérer une image pour le bouton de l'ingrédient cliquant sur 'Select Image' apparaît un navigateur qui vous permet de rechercher l'image, D-POS est responsable de la réduction de la taille du bouton. " & vbNewLine & vbNewLine & "type de fiscalité: Vous pouvez sélectionner le type de TVA pour l'ingrédient" & vbNewLine & vbNewLine & "Stock: Chaque magasin dispose de son propre stock et à consommer des ingrédients / articles chaque fois que les réductions des stocks de ses Locaux cependant. peuvent modifier l'action par d'autres menus, lorsque la décharge da da ingrédient peut définir un stock initial localement »." & vbNewLine & vbNewLine & "Stock minimum:. Chaque magasin dispose de son propre stock minimum Après avoir atteint le stock minimum de stock seront informés des alertes." & vbNewLine & vbNewLine & "Warn: Sélectionnez cette option si vous voulez que le système pour indiquer quand il stock atteint le minimum " & vbNewLine & vbNewLine & "Pour plus d'informations, voir le manuel d'utilisation en ligne"
            Case "3"
                Ayuda.tema.Text = "How to create new ingredients?"
                Ayuda.explicacion.Text = "If you want to control the stock or used items combined (type 43 liquor and coke) ingredients are used. Enabling the option 'All Items created Ingredient' in 'Settings' -> 'Options' -> Tab 'Automation' to enlist each ingredient item is created automatically with the same name. Y indicated that discounts a unit per unit of item sold. Another option is to create the ingredients manually and enter the ingredients and amounts to be deducted per article. " & vbNewLine & vbNewLine & "Internal Code: The ID of the ingredient in the ingredients table database. Campo unchangeable because it is automatic." & vbNewLine & vbNewLine & "Code: Not required use. Can be used to introduce Ingredient refencia inherited, for example, from a previous program management / sale." & vbNewLine & vbNewLine & "Description: Description of the ingredient that is displayed on the buttons when combined selling an article with that ingredient and whenever reference is made to it." & vbNewLine & vbNewLine & "Select Image: Optionally you can also insert an image to the button of the ingredient. Clicking 'Select Image' appear a browser that allows you to search the image, D-POS is responsible for reducing the size of the button. " & vbNewLine & vbNewLine & "Type of Tax: You can select the type of VAT for the ingredient" & vbNewLine & vbNewLine & "Stock: Each store has its own stock and to consume ingredients / items whenever the stock discounts its premises. Though can modify the stock through other menus, when discharge da da ingredient can define an initial stock locally. " & vbNewLine & vbNewLine & "Stock Minimum: Each store has its own minimum stock. Upon reaching the minimum stock of stock will be notified with alerts." & vbNewLine & vbNewLine & "Warn: Select this option if you want the system to indicate when it stock reaches the minimum. " & vbNewLine & vbNewLine & "For more information see the User Manual Online"
            Case Else
                Ayuda.tema.Text = "¿ Como crear nuevos Ingredientes ?"
                Ayuda.explicacion.Text = "Si se desea controlar el stock ó utilizar articulos combinados ( tipo licor 43 con cocacola ) se utilizan los ingredientes. Si se habilita la opcion ‘Todos los Articulos crean Ingrediente’ en ‘Configuracion’ -> ‘Opciones’ -> Pestaña ‘Automatizaciones’ al dar de alta cada articulo se crea un ingrediente con el mismo nombre automaticamente. Y se indica que descuente una unidad por unidad de articulo vendido. Otra opcion es crear los ingredientes manualmente e introducir los ingredientes y cantidades a descontar por articulo." & vbNewLine & vbNewLine & "Codigo Interno: Es el ID del Ingrediente en la tabla de Ingredientes de la base de datos. Campo no modificable ya que es automatico." & vbNewLine & vbNewLine & "Codigo: No es obligatorio su uso. Se puede utilizar para introducir una refencia del Ingrediente heredada, por ejemplo, de un anterior programa de gestion / venta." & vbNewLine & vbNewLine & "Descripcion: Descripcion del ingrediente que se muestra en los botones de venta cuando se combina un articulo con ese Ingrediente y siempre que se haga referencia al mismo." & vbNewLine & vbNewLine & "Seleccionar Imagen: Opcionalmente tambien se puede introducir una imagen al boton del ingrediente. Haciendo clic en ‘Seleccionar Imagen’ aparecera un explorador que le permitirá buscar la imagen, D-TPV se encargará de reducirla al tamaño del boton." & vbNewLine & vbNewLine & "Tipo de IVA: puede seleccionar el tipo de IVA para el ingrediente" & vbNewLine & vbNewLine & "Stock: Cada local tiene su propio stock y al consumir ingredientes / articulos descuenta siempre del stock de su local. Aunque se puede modificar el stock a traves de otros menus, cuando se da da del alta el ingrediente se puede definir un stock inicial por local." & vbNewLine & vbNewLine & "Stock Minimo: Cada local tiene su propio stock minimo. Al alcanzar el stock minimo se avisará del stock con alertas. " & vbNewLine & vbNewLine & "Avisar: Seleccionar esta opcion si se desea que el sistema avise cuando se llegue al stock minimo." & vbNewLine & vbNewLine & " Para mas informacion consulte el Manual de Usuario Online"
        End Select

        Ayuda.ShowDialog()

    End Sub

    ''' <summary>
    ''' Light coral marks an empty description. Any text, even a single space, turns the box white
    ''' again.
    ''' </summary>
    Private Sub desc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles desc.TextChanged
        If desc.Text = "" Then
            desc.BackColor = Color.LightCoral

        Else
            desc.BackColor = Color.White

        End If


    End Sub
End Class
