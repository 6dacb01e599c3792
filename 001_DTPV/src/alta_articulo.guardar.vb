' Validates, saves and then clears a new-article entry form when Button2 is clicked, and opens a
' related dialog from Button5. Button2_Click first normalises the numeric text boxes by cutting
' them to nine characters and filling empty ones with "0,00". It then checks the description,
' barcode and reference, and stops with a message if any check fails; the message language comes
' from My.Settings.idioma. When every check passes it may register an ingredient, calls
' Form1.Guardar_articulo, optionally passes the pbt values on and opens the stock dialog, and
' finally resets every field and takes the next code from Form1.ultart. State is shared through
' Form1, My.Settings and the default instances of the other forms.
Partial Public Class alta_articulo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in a fixed order: trimming and defaulting happen before any validation, so
    ''' they stay applied to the form even when a later check exits early. Validation order is
    ''' description, then barcode, then reference; only when all pass is anything saved, and only
    ''' after saving are the fields reset.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' cod is refreshed from Form1.ultart on every click, so any code typed or left over in the
        ' box is replaced before saving and before it can be copied into an empty referencia.
        cod.Text = Form1.ultart


        ' Each of these boxes is cut to its first nine characters with Mid; for example
        ' "1234,56789" (ten characters) becomes "1234,5678". Text of nine characters or fewer,
        ' including an empty box whose Len is 0, is left unchanged.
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

            ' psp and pcp get the same nine-character cut. The tps, tpc, cps and cpc boxes below
            ' are cut too but, unlike ps, pc, psp and pcp, are not given a default when empty.
            If Len(psp.Text) > 9 Then
                psp.Text = Mid(psp.Text, 1, 9)
            End If
            If Len(pcp.Text) > 9 Then
                pcp.Text = Mid(pcp.Text, 1, 9)
            End If


            If Len(tps1.Text) > 9 Then
                tps1.Text = Mid(tps1.Text, 1, 9)
            End If
            If Len(tps2.Text) > 9 Then
                tps2.Text = Mid(tps2.Text, 1, 9)
            End If
            If Len(tps3.Text) > 9 Then
                tps3.Text = Mid(tps3.Text, 1, 9)
            End If
            If Len(tps4.Text) > 9 Then
                tps4.Text = Mid(tps4.Text, 1, 9)
            End If
            If Len(tps5.Text) > 9 Then
                tps5.Text = Mid(tps5.Text, 1, 9)
            End If
            If Len(tps6.Text) > 9 Then
                tps6.Text = Mid(tps6.Text, 1, 9)
            End If
            If Len(tps7.Text) > 9 Then
                tps7.Text = Mid(tps7.Text, 1, 9)
            End If
            If Len(tps8.Text) > 9 Then
                tps8.Text = Mid(tps8.Text, 1, 9)
            End If
            If Len(tps9.Text) > 9 Then
                tps9.Text = Mid(tps9.Text, 1, 9)
            End If
            If Len(tpc1.Text) > 9 Then
                tpc1.Text = Mid(tpc1.Text, 1, 9)
            End If
            If Len(tpc2.Text) > 9 Then
                tpc2.Text = Mid(tpc2.Text, 1, 9)
            End If
            If Len(tpc3.Text) > 9 Then
                tpc3.Text = Mid(tpc3.Text, 1, 9)
            End If
            If Len(tpc4.Text) > 9 Then
                tpc4.Text = Mid(tpc4.Text, 1, 9)
            End If
            If Len(tpc5.Text) > 9 Then
                tpc5.Text = Mid(tpc5.Text, 1, 9)
            End If
            If Len(tpc6.Text) > 9 Then
                tpc6.Text = Mid(tpc6.Text, 1, 9)
            End If
            If Len(tpc7.Text) > 9 Then
                tpc7.Text = Mid(tpc7.Text, 1, 9)
            End If
            If Len(tpc8.Text) > 9 Then
                tpc8.Text = Mid(tpc8.Text, 1, 9)
            End If
            If Len(tpc9.Text) > 9 Then
                tpc9.Text = Mid(tpc9.Text, 1, 9)
            End If
            If Len(cps1.Text) > 9 Then
                cps1.Text = Mid(cps1.Text, 1, 9)
            End If
            If Len(cps2.Text) > 9 Then
                cps2.Text = Mid(cps2.Text, 1, 9)
            End If
            If Len(cps3.Text) > 9 Then
                cps3.Text = Mid(cps3.Text, 1, 9)
            End If
            If Len(cps4.Text) > 9 Then
                cps4.Text = Mid(cps4.Text, 1, 9)
            End If
            If Len(cps5.Text) > 9 Then
                cps5.Text = Mid(cps5.Text, 1, 9)
            End If
            If Len(cps6.Text) > 9 Then
                cps6.Text = Mid(cps6.Text, 1, 9)
            End If
            If Len(cps7.Text) > 9 Then
                cps7.Text = Mid(cps7.Text, 1, 9)
            End If
            If Len(cps8.Text) > 9 Then
                cps8.Text = Mid(cps8.Text, 1, 9)
            End If
            If Len(cps9.Text) > 9 Then
                cps9.Text = Mid(cps9.Text, 1, 9)
            End If

            If Len(cpc1.Text) > 9 Then
                cpc1.Text = Mid(cpc1.Text, 1, 9)
            End If
            If Len(cpc2.Text) > 9 Then
                cpc2.Text = Mid(cpc2.Text, 1, 9)
            End If
            If Len(cpc3.Text) > 9 Then
                cpc3.Text = Mid(cpc3.Text, 1, 9)
            End If
            If Len(cpc4.Text) > 9 Then
                cpc4.Text = Mid(cpc4.Text, 1, 9)
            End If
            If Len(cpc5.Text) > 9 Then
                cpc5.Text = Mid(cpc5.Text, 1, 9)
            End If
            If Len(cpc6.Text) > 9 Then
                cpc6.Text = Mid(cpc6.Text, 1, 9)
            End If
            If Len(cpc7.Text) > 9 Then
                cpc7.Text = Mid(cpc7.Text, 1, 9)
            End If
            If Len(cpc8.Text) > 9 Then
                cpc8.Text = Mid(cpc8.Text, 1, 9)
            End If
            If Len(cpc9.Text) > 9 Then
                cpc9.Text = Mid(cpc9.Text, 1, 9)
            End If


        ' This runs after the cut, so a box the user left empty ends up as "0,00" with a comma as
        ' the decimal separator, the same text the reset block later writes back.
        If ps1.Text = "" Then
            ps1.Text = "0,00"
        End If
        If ps2.Text = "" Then
            ps2.Text = "0,00"
        End If
        If ps3.Text = "" Then
            ps3.Text = "0,00"
        End If
        If ps4.Text = "" Then
            ps4.Text = "0,00"
        End If
        If ps5.Text = "" Then
            ps5.Text = "0,00"
        End If
        If ps6.Text = "" Then
            ps6.Text = "0,00"
        End If
        If ps7.Text = "" Then
            ps7.Text = "0,00"
        End If
        If ps8.Text = "" Then
            ps8.Text = "0,00"
        End If
        If ps9.Text = "" Then
            ps9.Text = "0,00"
        End If

        If pc1.Text = "" Then
            pc1.Text = "0,00"
        End If
        If pc2.Text = "" Then
            pc2.Text = "0,00"
        End If
        If pc3.Text = "" Then
            pc3.Text = "0,00"
        End If
        If pc4.Text = "" Then
            pc4.Text = "0,00"
        End If
        If pc5.Text = "" Then
            pc5.Text = "0,00"
        End If
        If pc6.Text = "" Then
            pc6.Text = "0,00"
        End If
        If pc7.Text = "" Then
            pc7.Text = "0,00"
        End If
        If pc8.Text = "" Then
            pc8.Text = "0,00"
        End If
        If pc9.Text = "" Then
            pc9.Text = "0,00"
        End If

        If pcp.Text = "" Then
            pcp.Text = "0,00"
        End If
        If psp.Text = "" Then
            psp.Text = "0,00"
        End If

        ' Beneficio gets the same empty default but is not cut to nine characters like the boxes
        ' above.
        If Beneficio.Text = "" Then
            Beneficio.Text = "0,00"
        End If


        ' With an empty description nothing is saved and the form is not reset; only a message is
        ' shown. Language codes "1", "2" and "3" pick the text, and any other setting falls back
        ' to the same text as "1".
        If desc.Text = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Introduzca descripcion")
                Case "2"
                    MsgBox("Entrez une description")
                Case "3"
                    MsgBox("Enter description")
                Case Else
                    MsgBox("Introduzca descripcion")
            End Select

        Else

            ' The barcode is checked only when one was entered; an empty barcode skips the lookup
            ' and goes straight on to the reference check.
            If codigo_de_barras.Text <> "" Then


                ' Any result greater than zero from Form1.ex_codigo_barras is treated as a
                ' duplicate, so the handler exits before min_min, min_gratu or the reference are
                ' touched and nothing is saved.
                If Form1.ex_codigo_barras(codigo_de_barras.Text) > 0 Then

                    Select Case My.Settings.idioma
                        Case "1"
                            MsgBox("Ya existe un Articulo con ese Codigo de Barras")
                        Case "2"
                            MsgBox("Il existe déjà un produit avec code à barres que")
                        Case "3"
                            MsgBox("There is already an article with this barcode")
                        Case Else
                            MsgBox("Ya existe un Articulo con ese Codigo de Barras")
                    End Select


                    Exit Sub
                End If
            Else

            End If

            ' Empty values in these two boxes become "0" rather than "0,00".
            If min_min.Text = "" Then
                min_min.Text = "0"
            End If
            If min_gratu.Text = "" Then
                min_gratu.Text = "0"
            End If

            ' An empty reference takes the article code, so after this step the reference is empty
            ' only if cod.Text itself is empty, and the duplicate check below then runs against
            ' the code.
            If referencia.Text = "" Then
                referencia.Text = cod.Text
            End If

            If referencia.Text <> "" Then
                ' Same rule as for the barcode: a count above zero from Form1.ex_referencia aborts
                ' the save, and the reference may by then already hold the copied code.
                If Form1.ex_referencia(referencia.Text) > 0 Then

                    Select Case My.Settings.idioma
                        Case "1"
                            MsgBox("Ya existe un Articulo con esa Referencia")
                        Case "2"
                            MsgBox("Il existe déjà un produit avec cette référence")
                        Case "3"
                            MsgBox("There is already an article with that reference")
                        Case Else
                            MsgBox("Ya existe un Articulo con esa Referencia")
                    End Select


                    Exit Sub
                End If
            Else

            End If

            ' When this setting is "1", an ingredient is registered before the article is saved,
            ' using the value from Form1.ulting as its code and the article's description as its
            ' text.
            If My.Settings.automatizar_crear_ingrediente = "1" Then
                altaingredientes.cod.Text = Form1.ulting

                altaingredientes.desc.Text = desc.Text
                ' OpenFileDialog1.FileName is passed here and to Guardar_articulo below, so both
                ' calls receive the same file name held by this form's dialog.
                Form1.Guardar_ingrediente(altaingredientes.cod.Text, OpenFileDialog1.FileName)

                ' The new entry is appended to ingre_1 as "code - description", then selected by
                ' using the numeric value of the code as a list index (code "12" selects index
                ' 12), and its quantity is set to "1". Because this happens before
                ' Guardar_articulo, those boxes already hold these values when it is called.
                ingre_1.Items.Add(altaingredientes.cod.Text + " - " + desc.Text)
                ingre_1.SelectedIndex = Val(altaingredientes.cod.Text)
                cant_ingre.Text = "1"

            Else

            End If

            ' Saving happens only here, after every check has passed, with the code taken from
            ' Form1.ultart at the top of the handler.
            Form1.Guardar_articulo(cod.Text, OpenFileDialog1.FileName)

            ' Form1.Modificar_articulo_bolsa_Alta is called while the pbt boxes still hold what
            ' the user entered. The lines after it put them back to their starting values and
            ' clear CheckBox7, so the next article starts with the option off.
            If CheckBox7.Checked = True Then
                Form1.Modificar_articulo_bolsa_Alta(cod.Text)
                'Ahora iniciamamos las variables de la bolsa
                pbt1min.Text = "0,00"
                pbt2min.Text = "0,00"
                pbt3min.Text = "0,00"
                pbt4min.Text = "0,00"
                pbt5min.Text = "0,00"
                pbt6min.Text = "0,00"
                pbt7min.Text = "0,00"
                pbt8min.Text = "0,00"
                pbt9min.Text = "0,00"

                pbt1max.Text = "0,00"
                pbt2max.Text = "0,00"
                pbt3max.Text = "0,00"
                pbt4max.Text = "0,00"
                pbt5max.Text = "0,00"
                pbt6max.Text = "0,00"
                pbt7max.Text = "0,00"
                pbt8max.Text = "0,00"
                pbt9max.Text = "0,00"

                ' The Umin, Umax and T boxes start at the whole numbers "5", "10" and "10", while
                ' the other pbt boxes start at "0,00".
                pbt1Umin.Text = "5"
                pbt2Umin.Text = "5"
                pbt3Umin.Text = "5"
                pbt4Umin.Text = "5"
                pbt5Umin.Text = "5"
                pbt6Umin.Text = "5"
                pbt7Umin.Text = "5"
                pbt8Umin.Text = "5"
                pbt9Umin.Text = "5"

                pbt1Umax.Text = "10"
                pbt2Umax.Text = "10"
                pbt3Umax.Text = "10"
                pbt4Umax.Text = "10"
                pbt5Umax.Text = "10"
                pbt6Umax.Text = "10"
                pbt7Umax.Text = "10"
                pbt8Umax.Text = "10"
                pbt9Umax.Text = "10"

                pbt1T.Text = "10"
                pbt2T.Text = "10"
                pbt3T.Text = "10"
                pbt4T.Text = "10"
                pbt5T.Text = "10"
                pbt6T.Text = "10"
                pbt7T.Text = "10"
                pbt8T.Text = "10"
                pbt9T.Text = "10"

                pbt1imp_vari.Text = "0,00"
                pbt2imp_vari.Text = "0,00"
                pbt3imp_vari.Text = "0,00"
                pbt4imp_vari.Text = "0,00"
                pbt5imp_vari.Text = "0,00"
                pbt6imp_vari.Text = "0,00"
                pbt7imp_vari.Text = "0,00"
                pbt8imp_vari.Text = "0,00"
                pbt9imp_vari.Text = "0,00"

                pbt1cr.Text = "0,00"
                pbt2cr.Text = "0,00"
                pbt3cr.Text = "0,00"
                pbt4cr.Text = "0,00"
                pbt5cr.Text = "0,00"
                pbt6cr.Text = "0,00"
                pbt7cr.Text = "0,00"
                pbt8cr.Text = "0,00"
                pbt9cr.Text = "0,00"

                ' Index 0 is selected here, so both lists must hold at least one item when this
                ' runs.
                pb_grupo.SelectedIndex = 0
                pb_grupo2.SelectedIndex = 0
                CheckBox7.Checked = False

            End If

            ' With this setting "1", the stock dialog receives the current value of Form1.Nlocal
            ' and is loaded by the new code. ShowDialog blocks, so the reset below waits until
            ' that dialog closes, and cod still holds the saved code while it is open.
            If My.Settings.alta_Stock_Alta = "1" Then
                añadir_estock_ref_desc.nlocal.Text = Form1.Nlocal.Text
                añadir_estock_ref_desc.carga_Datos_Art(cod.Text)
                añadir_estock_ref_desc.ShowDialog()

            End If


            ' From here the form is returned to its starting state for the next article. The
            ' numeric boxes are written as "0,00", so they pass the empty checks above unchanged
            ' on the next save.
            referencia.Text = ""
            desc.Text = ""
            ps1.Text = "0,00"
            ps2.Text = "0,00"
            ps3.Text = "0,00"
            ps4.Text = "0,00"
            ps5.Text = "0,00"
            ps6.Text = "0,00"
            ps7.Text = "0,00"
            ps8.Text = "0,00"
            ps9.Text = "0,00"

            pc1.Text = "0,00"
            pc2.Text = "0,00"
            pc3.Text = "0,00"
            pc4.Text = "0,00"
            pc5.Text = "0,00"
            pc6.Text = "0,00"
            pc7.Text = "0,00"
            pc8.Text = "0,00"
            pc9.Text = "0,00"

            CheckBox5.Checked = False



            psp.Text = "0,00"
            pcp.Text = "0,00"

            Beneficio.Text = "0,00"

            ref_prove.Text = ""
            ' The supplier code resets to six zeros and the supplier label to a prompt in the
            ' current language, with the same fallback to the language "1" text.
            cod_prove.Text = "000000"

            Select Case My.Settings.idioma
                Case "1"
                    prove.Text = "Seleccione Proveedor"

                Case "2"
                    prove.Text = "Sélectionnez Fournisseur"

                Case "3"
                    prove.Text = "Select Provider"

                Case Else
                    prove.Text = "Seleccione Proveedor"

            End Select

            tps1.Text = "0,00"
            tps2.Text = "0,00"
            tps3.Text = "0,00"
            tps4.Text = "0,00"
            tps5.Text = "0,00"
            tps6.Text = "0,00"
            tps7.Text = "0,00"
            tps8.Text = "0,00"
            tps9.Text = "0,00"
            tpc1.Text = "0,00"
            tpc2.Text = "0,00"
            tpc3.Text = "0,00"
            tpc4.Text = "0,00"
            tpc5.Text = "0,00"
            tpc6.Text = "0,00"
            tpc7.Text = "0,00"
            tpc8.Text = "0,00"
            tpc9.Text = "0,00"
            cps1.Text = "0,00"
            cps2.Text = "0,00"
            cps3.Text = "0,00"
            cps4.Text = "0,00"
            cps5.Text = "0,00"
            cps6.Text = "0,00"
            cps7.Text = "0,00"
            cps8.Text = "0,00"
            cps9.Text = "0,00"

            cpc1.Text = "0,00"
            cpc2.Text = "0,00"
            cpc3.Text = "0,00"
            cpc4.Text = "0,00"
            cpc5.Text = "0,00"
            cpc6.Text = "0,00"
            cpc7.Text = "0,00"
            cpc8.Text = "0,00"
            cpc9.Text = "0,00"

            ' The pos and pag boxes are cleared to empty text, not to zero.
            pos.Text = ""
            pag.Text = ""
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

            ' medida returns to "1" and the Unidades option is checked again.
            medida.Text = "1"
            Unidades.Checked = True

            Fabricante.Text = ""

            ' Like the other lists reset with SelectedIndex = 0, each fam list needs at least one
            ' item, or setting the index fails.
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

            codigo_de_barras.Text = ""

            descripcion_alta.Text = ""


            ' Clearing the image and setting its label and path text back to "---" leaves no
            ' picture from the previous article.
            imagen_calidad_red.Image = Nothing
            Label1.Text = "---"
            rut_img_calidad.Text = "---"

            ' Every ingredient list goes back to its first entry with quantity "1", including
            ' ingre_1, which may just have been pointed at the new ingredient.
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


            tari_minutos.Checked = False
            min_min.Text = "0"
            min_gratu.Text = "0"

            MR.Text = "0"
            DR.SelectedIndex = 0

            CheckBox8.Checked = False
            CheckBox9.Checked = False

            CheckBox10.Checked = False


            CheckBox2.Checked = False
            CheckBox7.Checked = False
            mostrar_carta.Checked = False
            PictureBox1.Image = Nothing
            ' Emptying the dialog's file name keeps this article's image file from being passed to
            ' the next save.
            OpenFileDialog1.FileName = ""



            ' The next code is fetched only after saving, so the form shows whatever Form1.ultart
            ' returns once this article has been stored. Form1.llenararticulos_nuevo is then
            ' called with no arguments.
            cod.Text = Form1.ultart
            Form1.llenararticulos_nuevo()
            ' RadioButton3 checked gives "0" and any other state gives "1"; this string is the
            ' only argument passed to Form1.showgridbus_alta_tag.
            Dim filtro_vendido As String
            If RadioButton3.Checked = True Then
                filtro_vendido = "0"
            Else
                filtro_vendido = "1"
            End If
            Form1.showgridbus_alta_tag(filtro_vendido)

        End If

    End Sub

    ''' <summary>
    ''' posventcomb is refreshed first, then given the current article code, then shown modally, so
    ''' this handler returns only after that dialog closes.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        posventcomb.actualizar_ventcomb()
        posventcomb.idart.Text = cod.Text
        posventcomb.ShowDialog()
    End Sub

    Private Sub posicion_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label31_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub Label43_Click(sender As Object, e As EventArgs) Handles Label43.Click
    End Sub

    Private Sub c6_TextChanged(sender As Object, e As EventArgs) Handles c6.TextChanged

    End Sub

    ''' <summary>
    ''' Filters keystrokes in tps1 only. No other box in this code has such a filter, so for the
    ''' rest only the nine-character cut in Button2_Click limits their text.
    ''' </summary>
    Private Sub tps1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tps1.KeyPress

        Dim Tecla As Int16
        ' Asc returns the character code, which is stored in an Int16 and passed through
        ' SoloNumeros; the value that comes back decides the outcome.
        Tecla = Asc(e.KeyChar)
        Tecla = SoloNumeros(Tecla)
        ' A result of 0 marks the key as handled, so the character never reaches the box. Any
        ' other result lets the original keystroke through, since Tecla is not written back to
        ' e.KeyChar.
        If Tecla = 0 Then e.Handled = True


    End Sub

    Private Sub tps1_TextChanged(sender As Object, e As EventArgs) Handles tps1.TextChanged

    End Sub

End Class
