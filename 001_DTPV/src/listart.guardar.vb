' Handles the save button of an article entry form in a single fixed sequence: it fills empty
' numbered boxes with "0", cuts numbered boxes to nine characters, then calls
' Form1.Modificar_articulo with the article code and the image choice. Depending on a setting and
' on CheckBox18, it also makes further Form1 calls. It then resets the entry controls and hides
' the form. The form's controls are the only state involved, so the hidden instance keeps the
' reset values for the next entry.
Partial Public Class listart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' There is no early exit. If cod.Text is not numeric, CInt throws before any Form1 call, and
    ''' the reset and hide never run, so the typed values stay on screen.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Empty ps and pc boxes become "0" before the Form1 calls run. These boxes are not passed
        ' as arguments, so their values are reachable only through the form.
        If ps1.Text = "" Then ps1.Text = "0"
        If ps2.Text = "" Then ps2.Text = "0"
        If ps3.Text = "" Then ps3.Text = "0"
        If ps4.Text = "" Then ps4.Text = "0"
        If ps5.Text = "" Then ps5.Text = "0"
        If ps6.Text = "" Then ps6.Text = "0"
        If ps7.Text = "" Then ps7.Text = "0"
        If ps8.Text = "" Then ps8.Text = "0"
        If ps9.Text = "" Then ps9.Text = "0"
        If pc1.Text = "" Then pc1.Text = "0"
        If pc2.Text = "" Then pc2.Text = "0"
        If pc3.Text = "" Then pc3.Text = "0"
        If pc4.Text = "" Then pc4.Text = "0"
        If pc5.Text = "" Then pc5.Text = "0"
        If pc6.Text = "" Then pc6.Text = "0"
        If pc7.Text = "" Then pc7.Text = "0"
        If pc8.Text = "" Then pc8.Text = "0"
        If pc9.Text = "" Then pc9.Text = "0"

        ' Mid is 1-based, so Mid(text, 1, 9) keeps the first nine characters: "1234567,89" becomes
        ' "1234567,8". Because ps and pc were defaulted first, each ends up holding between 1 and
        ' 9 characters.
        If Len(ps1.Text) > 9 Then ps1.Text = Mid(ps1.Text, 1, 9)
        If Len(ps2.Text) > 9 Then ps2.Text = Mid(ps2.Text, 1, 9)
        If Len(ps3.Text) > 9 Then ps3.Text = Mid(ps3.Text, 1, 9)
        If Len(ps4.Text) > 9 Then ps4.Text = Mid(ps4.Text, 1, 9)
        If Len(ps5.Text) > 9 Then ps5.Text = Mid(ps5.Text, 1, 9)
        If Len(ps6.Text) > 9 Then ps6.Text = Mid(ps6.Text, 1, 9)
        If Len(ps7.Text) > 9 Then ps7.Text = Mid(ps7.Text, 1, 9)
        If Len(ps8.Text) > 9 Then ps8.Text = Mid(ps8.Text, 1, 9)
        If Len(ps9.Text) > 9 Then ps9.Text = Mid(ps9.Text, 1, 9)

        If Len(pc1.Text) > 9 Then pc1.Text = Mid(pc1.Text, 1, 9)
        If Len(pc2.Text) > 9 Then pc2.Text = Mid(pc2.Text, 1, 9)
        If Len(pc3.Text) > 9 Then pc3.Text = Mid(pc3.Text, 1, 9)
        If Len(pc4.Text) > 9 Then pc4.Text = Mid(pc4.Text, 1, 9)
        If Len(pc5.Text) > 9 Then pc5.Text = Mid(pc5.Text, 1, 9)
        If Len(pc6.Text) > 9 Then pc6.Text = Mid(pc6.Text, 1, 9)
        If Len(pc7.Text) > 9 Then pc7.Text = Mid(pc7.Text, 1, 9)
        If Len(pc8.Text) > 9 Then pc8.Text = Mid(pc8.Text, 1, 9)
        If Len(pc9.Text) > 9 Then pc9.Text = Mid(pc9.Text, 1, 9)


        ' The tps, tpc, cps and cpc boxes are only truncated, not defaulted, so an empty one stays
        ' empty.
        If Len(tps1.Text) > 9 Then tps1.Text = Mid(tps1.Text, 1, 9)
        If Len(tps2.Text) > 9 Then tps2.Text = Mid(tps2.Text, 1, 9)
        If Len(tps3.Text) > 9 Then tps3.Text = Mid(tps3.Text, 1, 9)
        If Len(tps4.Text) > 9 Then tps4.Text = Mid(tps4.Text, 1, 9)
        If Len(tps5.Text) > 9 Then tps5.Text = Mid(tps5.Text, 1, 9)
        If Len(tps6.Text) > 9 Then tps6.Text = Mid(tps6.Text, 1, 9)
        If Len(tps7.Text) > 9 Then tps7.Text = Mid(tps7.Text, 1, 9)
        If Len(tps8.Text) > 9 Then tps8.Text = Mid(tps8.Text, 1, 9)
        If Len(tps9.Text) > 9 Then tps9.Text = Mid(tps9.Text, 1, 9)

        If Len(tpc1.Text) > 9 Then tpc1.Text = Mid(tpc1.Text, 1, 9)
        If Len(tpc2.Text) > 9 Then tpc2.Text = Mid(tpc2.Text, 1, 9)
        If Len(tpc3.Text) > 9 Then tpc3.Text = Mid(tpc3.Text, 1, 9)
        If Len(tpc4.Text) > 9 Then tpc4.Text = Mid(tpc4.Text, 1, 9)
        If Len(tpc5.Text) > 9 Then tpc5.Text = Mid(tpc5.Text, 1, 9)
        If Len(tpc6.Text) > 9 Then tpc6.Text = Mid(tpc6.Text, 1, 9)
        If Len(tpc7.Text) > 9 Then tpc7.Text = Mid(tpc7.Text, 1, 9)
        If Len(tpc8.Text) > 9 Then tpc8.Text = Mid(tpc8.Text, 1, 9)
        If Len(tpc9.Text) > 9 Then tpc9.Text = Mid(tpc9.Text, 1, 9)

        If Len(cps1.Text) > 9 Then cps1.Text = Mid(cps1.Text, 1, 9)
        If Len(cps2.Text) > 9 Then cps2.Text = Mid(cps2.Text, 1, 9)
        If Len(cps3.Text) > 9 Then cps3.Text = Mid(cps3.Text, 1, 9)
        If Len(cps4.Text) > 9 Then cps4.Text = Mid(cps4.Text, 1, 9)
        If Len(cps5.Text) > 9 Then cps5.Text = Mid(cps5.Text, 1, 9)
        If Len(cps6.Text) > 9 Then cps6.Text = Mid(cps6.Text, 1, 9)
        If Len(cps7.Text) > 9 Then cps7.Text = Mid(cps7.Text, 1, 9)
        If Len(cps8.Text) > 9 Then cps8.Text = Mid(cps8.Text, 1, 9)
        If Len(cps9.Text) > 9 Then cps9.Text = Mid(cps9.Text, 1, 9)

        If Len(cpc1.Text) > 9 Then cpc1.Text = Mid(cpc1.Text, 1, 9)
        If Len(cpc2.Text) > 9 Then cpc2.Text = Mid(cpc2.Text, 1, 9)
        If Len(cpc3.Text) > 9 Then cpc3.Text = Mid(cpc3.Text, 1, 9)
        If Len(cpc4.Text) > 9 Then cpc4.Text = Mid(cpc4.Text, 1, 9)
        If Len(cpc5.Text) > 9 Then cpc5.Text = Mid(cpc5.Text, 1, 9)
        If Len(cpc6.Text) > 9 Then cpc6.Text = Mid(cpc6.Text, 1, 9)
        If Len(cpc7.Text) > 9 Then cpc7.Text = Mid(cpc7.Text, 1, 9)
        If Len(cpc8.Text) > 9 Then cpc8.Text = Mid(cpc8.Text, 1, 9)
        If Len(cpc9.Text) > 9 Then cpc9.Text = Mid(cpc9.Text, 1, 9)

        ' These two boxes get the "0" default but no length limit.
        If min_min.Text = "" Then min_min.Text = "0"
        If min_gratu.Text = "" Then min_gratu.Text = "0"

        ' If no file was picked, Label1's current text is sent with "No"; otherwise the picked
        ' path is sent with "Si".
        If OpenFileDialog1.FileName = "" Then Form1.Modificar_articulo(CInt(cod.Text), Label1.Text, "No") Else Form1.Modificar_articulo(CInt(cod.Text), OpenFileDialog1.FileName, "Si")

        ' The setting is compared as the string "1", so any other stored value skips this call.
        ' ingre_1's index is passed as a number, while DR's index is passed as text via CStr.
        If My.Settings.automatizar_crear_ingrediente = "1" Then Form1.Modificar_ingrediente_MD_DR(ingre_1.SelectedIndex, MR.Text, CStr(DR.SelectedIndex))

        ' After the extra call, all nine pbt rows go back to their defaults and the box is
        ' unticked, so the next save skips this branch unless it is ticked again.
        If CheckBox18.Checked = True Then
            Form1.Modificar_articulo_bolsa_mod(CInt(cod.Text))
            pbt1min.Text = "0,00" : pbt2min.Text = "0,00" : pbt3min.Text = "0,00" : pbt4min.Text = "0,00" : pbt5min.Text = "0,00" : pbt6min.Text = "0,00" : pbt7min.Text = "0,00" : pbt8min.Text = "0,00" : pbt9min.Text = "0,00"
            pbt1max.Text = "0,00" : pbt2max.Text = "0,00" : pbt3max.Text = "0,00" : pbt4max.Text = "0,00" : pbt5max.Text = "0,00" : pbt6max.Text = "0,00" : pbt7max.Text = "0,00" : pbt8max.Text = "0,00" : pbt9max.Text = "0,00"
            ' Each row gets Umin 5, Umax 10 and T 10, while the amount boxes get "0,00", written
            ' with a comma as the decimal separator.
            pbt1Umin.Text = "5" : pbt2Umin.Text = "5" : pbt3Umin.Text = "5" : pbt4Umin.Text = "5" : pbt5Umin.Text = "5" : pbt6Umin.Text = "5" : pbt7Umin.Text = "5" : pbt8Umin.Text = "5" : pbt9Umin.Text = "5"
            pbt1Umax.Text = "10" : pbt2Umax.Text = "10" : pbt3Umax.Text = "10" : pbt4Umax.Text = "10" : pbt5Umax.Text = "10" : pbt6Umax.Text = "10" : pbt7Umax.Text = "10" : pbt8Umax.Text = "10" : pbt9Umax.Text = "10"
            pbt1T.Text = "10" : pbt2T.Text = "10" : pbt3T.Text = "10" : pbt4T.Text = "10" : pbt5T.Text = "10" : pbt6T.Text = "10" : pbt7T.Text = "10" : pbt8T.Text = "10" : pbt9T.Text = "10"
            pbt1imp_vari.Text = "0,00" : pbt2imp_vari.Text = "0,00" : pbt3imp_vari.Text = "0,00" : pbt4imp_vari.Text = "0,00" : pbt5imp_vari.Text = "0,00" : pbt6imp_vari.Text = "0,00" : pbt7imp_vari.Text = "0,00" : pbt8imp_vari.Text = "0,00" : pbt9imp_vari.Text = "0,00"
            pbt1cr.Text = "0,00" : pbt2cr.Text = "0,00" : pbt3cr.Text = "0,00" : pbt4cr.Text = "0,00" : pbt5cr.Text = "0,00" : pbt6cr.Text = "0,00" : pbt7cr.Text = "0,00" : pbt8cr.Text = "0,00" : pbt9cr.Text = "0,00"
            pb_grupo.SelectedIndex = 0
            pb_grupo.SelectedIndex = 0
            CheckBox18.Checked = False
        End If

        ' From here on, the controls return to blank or first-item values. Setting SelectedIndex =
        ' 0 throws ArgumentOutOfRangeException on any combo box that has no items.
        POS.Text = ""
        PAG.Text = ""
        pos2.Text = ""
        pag2.Text = ""
        pos3.Text = ""
        pag3.Text = ""
        pos4.Text = ""
        pag4.Text = ""
        pos5.Text = ""
        pag5.Text = ""
        pos6.Text = ""
        pag6.Text = ""
        pos7.Text = ""
        pag7.Text = ""
        pos8.Text = ""
        pag8.Text = ""
        pos9.Text = ""
        pag9.Text = ""
        pos10.Text = ""
        pag10.Text = ""

        medida.Text = "1"
        Unidades.Checked = True
        Fabricante.Text = ""
        fam1.SelectedIndex = 0
        fam2.SelectedIndex = 0
        fam3.SelectedIndex = 0
        fam4.SelectedIndex = 0
        fam5.SelectedIndex = 0
        fam6.SelectedIndex = 0
        fam7.SelectedIndex = 0
        fam8.SelectedIndex = 0
        fam9.SelectedIndex = 0
        fam10.SelectedIndex = 0
        CheckBox16.Checked = False
        ingre_1.SelectedIndex = 0
        cant_ingre.Text = "1"
        ingre_2.SelectedIndex = 0
        cant_ingre_2.Text = "1"
        ingre_3.SelectedIndex = 0
        cant_ingre_3.Text = "1"
        ingre_4.SelectedIndex = 0
        cant_ingre_4.Text = "1"
        ingre_5.SelectedIndex = 0
        cant_ingre_5.Text = "1"
        ingre_6.SelectedIndex = 0
        cant_ingre_6.Text = "1"
        ingre_7.SelectedIndex = 0
        cant_ingre_7.Text = "1"
        ingre_8.SelectedIndex = 0
        cant_ingre_8.Text = "1"
        ingre_9.SelectedIndex = 0
        cant_ingre_9.Text = "1"
        ' Clearing FileName makes the next save take the "No" branch unless a file is picked
        ' again.
        OpenFileDialog1.FileName = ""
        descripcion_alta.Text = ""
        imagen_calidad_red.Image = Nothing

        ' A later save with no file picked sends "---" unless Label1 has been changed before then.
        Label1.Text = "---"
        mostrar_carta.Checked = False

        ' Hide keeps this instance and its controls, so the values just reset are what appear when
        ' the form is shown again.
        Me.Hide()

    End Sub
End Class
