''' <summary>
''' alta_articulo: price, margin and VAT boxes, pickers (family position, supplier, VAT, image,
''' ingredient) and the barcode and reference checks.
''' </summary>
Partial Public Class alta_articulo
    Inherits System.Windows.Forms.Form

    ''' <summary>Price boxes take digits and the decimal comma only, as the tps/cps boxes do.</summary>
    Private Sub precios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ps1.KeyPress, ps2.KeyPress, ps3.KeyPress, ps4.KeyPress, ps5.KeyPress, ps6.KeyPress, _
            ps7.KeyPress, ps8.KeyPress, ps9.KeyPress, pc1.KeyPress, pc2.KeyPress, pc3.KeyPress, _
            pc4.KeyPress, pc5.KeyPress, pc6.KeyPress, pc7.KeyPress, pc8.KeyPress, pc9.KeyPress, _
            psp.KeyPress, pcp.KeyPress, cod_prove.KeyPress
        Dim Tecla As Short = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)
        If Tecla = 0 Then e.Handled = True
    End Sub

    ''' <summary>The supplier is picked from the list (or Button17), not typed.</summary>
    Private Sub prove_KeyPress(sender As Object, e As KeyPressEventArgs) Handles prove.KeyPress
        e.Handled = True
    End Sub

    Private Sub sin_accion(sender As Object, e As EventArgs) Handles Beneficio.TextChanged, c1.TextChanged, CheckBox5.CheckedChanged, Label1.Click, Label5.Click, Label72.Click, _
            PictureBox1.Click, TabPage1.Click, imagenred.Click, nfam.Click, Button19.Click, pcp.TextChanged, _
            psp.TextChanged, referencia.TextChanged, ps1.TextChanged, ps2.TextChanged, ps3.TextChanged, ps4.TextChanged, _
            ps5.TextChanged, ps6.TextChanged, ps7.TextChanged, ps8.TextChanged, ps9.TextChanged, pc1.TextChanged, _
            pc2.TextChanged, pc3.TextChanged, pc4.TextChanged, pc5.TextChanged, pc6.TextChanged, pc7.TextChanged, _
            pc8.TextChanged, pc9.TextChanged

    End Sub

    ''' <summary>Price with VAT from the price without it: net + net / 100 * rate, to cents.</summary>
    Private Sub con_iva(ByVal ps As TextBox, ByVal pc As TextBox)
        If ps.Text = "" Then ps.Text = "0"
        pc.Text = Form1.poner_ceros_importes(Math.Round(CDbl(ps.Text) + CDbl(ps.Text) / 100 * CDbl(iva.Text), 2))
    End Sub

    ''' <summary>Price without VAT from the price with it: gross / (1 + rate / 100), to cents.</summary>
    Private Sub sin_iva(ByVal pc As TextBox, ByVal ps As TextBox)
        If pc.Text = "" Then pc.Text = "0"
        ps.Text = Form1.poner_ceros_importes(Math.Round(CDbl(pc.Text) / (1 + CDbl(iva.Text) / 100), 2))
    End Sub

    Private Sub ps1_Validated(sender As Object, e As EventArgs) Handles ps1.Validated
        con_iva(ps1, pc1)
    End Sub

    Private Sub pc1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles pc1.Validating
        sin_iva(pc1, ps1)
    End Sub

    Private Sub pc_Validated(sender As Object, e As EventArgs) Handles pc2.Validated, pc3.Validated, pc4.Validated, pc5.Validated, pc6.Validated, pc7.Validated, _
            pc8.Validated, pc9.Validated
        Dim pc As TextBox = sender
        sin_iva(pc, Form1.control_por_nombre(Me, "ps" & Mid(pc.Name, 3)))
    End Sub

    ''' <summary>
    ''' The cost price without VAT gives the cost with VAT, the sale price (cost plus the margin
    ''' percent) and the sale price with VAT.
    ''' </summary>
    Private Sub psp_Validated(sender As Object, e As EventArgs) Handles psp.Validated
        con_iva(psp, pcp)
        Beneficio_Validated(sender, e)
    End Sub

    Private Sub pcp_Validated(sender As Object, e As EventArgs) Handles pcp.Validated
        sin_iva(pcp, psp)
        Beneficio_Validated(sender, e)
    End Sub

    ''' <summary>A margin change only moves the sale prices, and only when there is a cost price.</summary>
    Private Sub Beneficio_Validated(sender As Object, e As EventArgs) Handles Beneficio.Validated
        If psp.Text = "" OrElse CDbl(psp.Text) = 0 Then Exit Sub
        If Beneficio.Text = "" Then Beneficio.Text = "0"
        ps1.Text = Form1.poner_ceros_importes(Math.Round(CDbl(psp.Text) + CDbl(psp.Text) / 100 * CDbl(Beneficio.Text), 2))
        con_iva(ps1, pc1)
    End Sub

    ''' <summary>A new VAT rate keeps the prices without VAT and recomputes those with it.</summary>
    Private Sub iva_SelectedIndexChanged(sender As Object, e As EventArgs) Handles iva.SelectedIndexChanged
        ' The designer sets the rate while it is still building the form.
        If Not Created Then Exit Sub
        con_iva(psp, pcp)
        For n = 1 To 9
            For Each par In {({"ps", "pc"}), ({"tps", "tpc"}), ({"cps", "cpc"})}
                con_iva(Form1.control_por_nombre(Me, par(0) & n), Form1.control_por_nombre(Me, par(1) & n))
            Next
        Next
    End Sub

    ''' <summary>An empty combination quantity counts as none.</summary>
    Private Sub c_Validated(sender As Object, e As EventArgs) Handles c1.Validated, c2.Validated, c3.Validated, c4.Validated, c5.Validated, c6.Validated, _
            c7.Validated, c8.Validated, c9.Validated, c10.Validated, c11.Validated, c12.Validated, _
            c13.Validated, c14.Validated, c15.Validated, c16.Validated, c17.Validated
        If sender.Text = "" Then sender.Text = "0"
    End Sub

    Private Sub cant_ingre_2_TextChanged(sender As Object, e As EventArgs) Handles cant_ingre_2.TextChanged
        If cant_ingre_2.Text = "" Then cant_ingre_2.Text = "1"
    End Sub

    ''' <summary>The supplier list follows the code typed or picked, and the code follows the list.</summary>
    Private Sub cod_prove_TextChanged(sender As Object, e As EventArgs) Handles cod_prove.TextChanged
        For i = 1 To prove.Items.Count - 1
            If Val(prove.Items(i)) = Val(cod_prove.Text) Then prove.SelectedIndex = i
        Next
    End Sub

    Private Sub prove_SelectedIndexChanged(sender As Object, e As EventArgs) Handles prove.SelectedIndexChanged
        If prove.SelectedIndex > 0 Then cod_prove.Text = Format(Val(prove.Text), "000000")
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        proveedores.reclamado_por = Me
        Form1.llenar_PROVEEDORES()
        proveedores.respuesta = cod_prove.Text
        proveedores.ShowDialog()
        cod_prove.Text = proveedores.respuesta
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        IVAs.reclamado_por = Me
        Form1.llenar_ivas_ivas()
        IVAs.respuesta = iva.SelectedIndex
        IVAs.ShowDialog()
        iva.SelectedIndex = IVAs.respuesta
    End Sub

    ''' <summary>The article's picture: PictureBox1 shows it, imagenred a reduced copy, Label1 its path.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico|Archivos de PNG|*.png"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        PictureBox1.Load(OpenFileDialog1.FileName)
        imagenred.Image = Form1.resizeImage(OpenFileDialog1.FileName)
        Label1.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>The picture for quality screens (TabPage6): imagen_calidad_red shows it, rut_img_calidad its path.</summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico|Archivos de PNG|*.png"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        imagen_calidad_red.Load(OpenFileDialog1.FileName)
        rut_img_calidad.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>A new ingredient is added at the end of the ingredient lists once it is saved.</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim nuevo As Integer = Form1.ulting
        altaingredientes.cod.Text = nuevo
        altaingredientes.ShowDialog()
        If Form1.ulting > nuevo Then
            For Each c In {ingre_1, ingre_2, ingre_3, ingre_4, ingre_5, ingre_6, ingre_7, ingre_8, ingre_9}
                c.Items.Add(nuevo & " - " & altaingredientes.desc.Text)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The Seleccionar buttons, one per family row: posarticulo shows that family's grid and hands
    ''' the chosen page and position back to the row named in n_familia.
    ''' </summary>
    Private Sub elegir_posicion(ByVal n As String, ByVal fam As ComboBox)
        n_familia = n
        nfam.Text = Val(fam.Text)
        posarticulo.INCIAR_TODO()
        posarticulo.ShowDialog()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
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

    ''' <summary>A barcode or reference another article already has is told on leaving the box.</summary>
    Private Sub codigo_de_barras_Validated(sender As Object, e As EventArgs) Handles codigo_de_barras.Validated
        If codigo_de_barras.Text <> "" AndAlso Form1.ex_codigo_barras(codigo_de_barras.Text) > 0 Then
            Select Case My.Settings.idioma
                Case "2"
                    MsgBox("Il existe déjà un produit avec code à barres que")
                Case "3"
                    MsgBox("There is already an article with this barcode")
                Case Else
                    MsgBox("Ya existe un Articulo con ese Codigo de Barras")
            End Select
        End If
    End Sub

    Private Sub referencia_Validated(sender As Object, e As EventArgs) Handles referencia.Validated
        If referencia.Text <> "" AndAlso Form1.ex_referencia(referencia.Text) > 0 Then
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
End Class
