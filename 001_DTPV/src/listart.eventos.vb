''' <summary>
''' listart: typing an article's code (cod) loads it into the screen for editing, so changing the
''' code pages from one article to another; position pickers per family row, picture, checks.
''' </summary>
Partial Public Class listart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the article with this id into the fields Form1.Modificar_articulo saves back. A code
    ''' with no article leaves the screen as it was. Form1.abrir_listart reloads it on each opening.
    ''' </summary>
    Friend Sub cod_TextChanged(sender As Object, e As EventArgs) Handles cod.TextChanged
        ' Val reads only the leading number, so a blank or non-numeric code gives 0 and stops here
        ' before any query, while "12abc" loads article 12.
        If Val(cod.Text) = 0 Then Exit Sub
        Dim t = Form1.tabla_sql("SELECT * FROM articulos WHERE id = @id", "@id", Val(cod.Text))
        ' Because this runs on every change, typing 123 digit by digit loads article 1, then 12,
        ' then 123, each where it exists, and fields from an earlier match stay until a later one
        ' replaces them.
        If t.Rows.Count = 0 Then Exit Sub
        Dim fila = t.Rows(0)
        desc.Text = fila("descripcion").ToString
        descripcion_alta.Text = fila("descripcion_alta").ToString
        codigo_de_barras.Text = fila("codigo_de_barras").ToString
        referencia.Text = fila("referencia").ToString
        Fabricante.Text = fila("fabricante").ToString
        medida.Text = fila("unidades_o_medida").ToString
        ' The stored iva is used as a list position, not a rate, so it must be below
        ' iva.Items.Count for SelectedIndex to accept it.
        iva.SelectedIndex = Val(fila("iva").ToString)
        psp.Text = Form1.poner_ceros_importes(fila("psp").ToString)
        pcp.Text = Form1.poner_ceros_importes(fila("pcp").ToString)
        beneficio.Text = Form1.poner_ceros_importes(fila("beneficio").ToString)
        ' The supplier number is padded to six digits: 42 shows as 000042.
        cod_prove.Text = Format(Val(fila("proveedor").ToString), "000000")
        ref_prove.Text = fila("ref_proveedor").ToString
        min_min.Text = fila("minutos_minimos").ToString
        min_gratu.Text = fila("minutos_gratis").ToString
        fam1.Text = fila("familia") & " "
        PAG.Text = fila("pagina").ToString
        POS.Text = fila("posicion").ToString
        ' Rows 2 to 10 are found by name, familiaN/paginaN/posicionN in the row and famN/pagN/posN
        ' on the form, so a renamed column or control breaks this loop; row 1 is set above because
        ' its names have no suffix.
        For n = 2 To 10
            Form1.control_por_nombre(Me, "fam" & n).Text = fila("familia" & n) & " "
            Form1.control_por_nombre(Me, "pag" & n).Text = fila("pagina" & n).ToString
            Form1.control_por_nombre(Me, "pos" & n).Text = fila("posicion" & n).ToString
        Next
        ' For n = 3 this fills ps3, pc3, tps3, tpc3, cps3 and cpc3 from the columns of the same
        ' names.
        For n = 1 To 9
            For Each campo In {"ps", "pc", "tps", "tpc", "cps", "cpc"}
                Form1.control_por_nombre(Me, campo & n).Text = Form1.poner_ceros_importes(fila(campo & n).ToString)
            Next
            ' Ingredient 1's columns and quantity box have no suffix, the others end in _n: n = 1
            ' reads "ingrediente", n = 4 reads "ingrediente_4". The combo is always named "ingre_"
            ' & n.
            Dim sufijo As String = If(n = 1, "", "_" & n)
            Dim ingre As ComboBox = Form1.control_por_nombre(Me, "ingre_" & n)
            ' An index at or past the item count is skipped, so that combo keeps the selection it
            ' already had, possibly from the previous article.
            If Val(fila("ingrediente" & sufijo).ToString) < ingre.Items.Count Then ingre.SelectedIndex = Val(fila("ingrediente" & sufijo).ToString)
            Form1.control_por_nombre(Me, "cant_ingre" & sufijo).Text = fila("cant_ingrediente" & sufijo).ToString
        Next
        ' A flag is checked only when its column reads "1"; any other value, and a null, which
        ' gives "", unchecks it.
        CheckBox5.Checked = fila("imprimir_cocina").ToString = "1"
        mostrar_carta.Checked = fila("mostrar_carta").ToString = "1"
        tari_minutos.Checked = fila("tarificacion_minutos").ToString = "1"
        CheckBox1.Checked = fila("activo").ToString = "1"
        CheckBox19.Checked = fila("promo3x2").ToString = "1"
        cant_promo3x2.Text = fila("cant_promo3x2").ToString
        CheckBox20.Checked = fila("lote").ToString = "1"
        CheckBox21.Checked = fila("pirotecnia").ToString = "1"
        MR.Text = fila("mr").ToString
        DR.SelectedIndex = Val(fila("dr").ToString)
        Label1.Text = fila("filename").ToString
        ' Clearing FileName means a picture picked while another article was shown is not carried
        ' over to this one.
        OpenFileDialog1.FileName = ""
        ' The picture is cleared first so an article with a null imagen does not keep showing the
        ' previous one.
        PictureBox1.Image = Nothing
        If Not IsDBNull(fila("imagen")) Then Form1.Bytes_imagen(CType(fila("imagen"), Byte()), Label1.Text, PictureBox1)
        Form1.showgrid_lote_list_art(cod.Text)
    End Sub

    ''' <summary>Leaving the barcode box on another article's barcode opens that article.</summary>
    Private Sub codigo_de_barras_Validated(sender As Object, e As EventArgs) Handles codigo_de_barras.Validated
        If codigo_de_barras.Text <> "" Then buscar_id_cd(codigo_de_barras.Text)
    End Sub

    ''' <summary>A reference another article already has is told on leaving the box.</summary>
    Private Sub referencia_Validated(sender As Object, e As EventArgs) Handles referencia.Validated
        If referencia.Text = "" Then Exit Sub
        ' The current id is excluded so the article's own reference is not counted. The check only
        ' warns; the text stays in the box.
        If CInt(Form1.valor_sql("SELECT COUNT(*) FROM articulos WHERE referencia = @r AND id <> @id", "@r", referencia.Text, "@id", Val(cod.Text))) > 0 Then
            Select Case My.Settings.idioma
                Case "2"
                    MsgBox("Il existe déjà un produit avec cette référence")
                Case "3"
                    MsgBox("There is already an article with that reference")
                Case Else
                    MsgBox("Ya existe un Articulo con esa Referencia")
            End Select
        End If
    End Sub

    Private Sub pcp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pcp.KeyPress
        ' Same key filter as the tps and cps boxes: a key SoloNumeros turns into 0 is dropped.
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)
        If Tecla = 0 Then e.Handled = True
    End Sub

    Private Sub pcp_TextChanged(sender As Object, e As EventArgs) Handles pcp.TextChanged

    End Sub

    ''' <summary>The first family's Seleccionar turns black once its page and position are set.</summary>
    Private Sub PAG_POS_TextChanged(sender As Object, e As EventArgs) Handles PAG.TextChanged, POS.TextChanged
        ' Both boxes share this handler, so a change to either re-evaluates; a blank in either
        ' turns the button red.
        If PAG.Text <> "" And POS.Text <> "" Then
            Button16.ForeColor = Color.Black
        Else
            Button16.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>A new picture for the article; Guardar saves it when OpenFileDialog1 holds a file.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico|Archivos de PNG|*.png"
        ' Cancelling clears FileName even after an earlier pick, so the picture already shown is
        ' no longer the one held for saving.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then
            OpenFileDialog1.FileName = ""
            Exit Sub
        End If
        PictureBox1.Load(OpenFileDialog1.FileName)
        ' PictureBox1 shows the file at full size, while imagenred holds the copy made by
        ' resizeImage.
        imagenred.Image = Form1.resizeImage(OpenFileDialog1.FileName)
        Label1.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' The Seleccionar buttons, one per family row: posarticulomod shows that family's grid and
    ''' hands the chosen page and position back to the row named in n_familia.
    ''' </summary>
    Private Sub elegir_posicion(ByVal n As String, ByVal fam As ComboBox)
        ' n_familia is form state that posarticulomod reads to know which row gets the result, so
        ' it must be set before the dialog opens. Val keeps only the leading number of the family
        ' text, so the trailing space added on load is ignored: "3 " gives 3.
        n_familia = n
        nfam.Text = Val(fam.Text)
        ' The grid is prepared before ShowDialog, which blocks here until the picker closes.
        posarticulomod.INCIAR_TODO()
        posarticulomod.ShowDialog()
    End Sub

    ''' <summary>
    ''' Button numbers do not follow row order: Button16 is row 1, Button7 row 2, Button11 row 4,
    ''' Button9 row 6 and Button15 row 10.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        elegir_posicion("1", fam1)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        elegir_posicion("2", fam2)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        elegir_posicion("3", fam3)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        elegir_posicion("4", fam4)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        elegir_posicion("5", fam5)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        elegir_posicion("6", fam6)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        elegir_posicion("7", fam7)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        elegir_posicion("8", fam8)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        elegir_posicion("9", fam9)
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        elegir_posicion("10", fam10)
    End Sub
End Class
