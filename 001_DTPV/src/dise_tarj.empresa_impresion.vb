' Lets the user lay out and style the fields of a printed document on this form, stores that
' layout in My.Settings, and prints it. Menu toggles and combo boxes write each field's
' visibility, font family and font size to settings straight away, then rebuild the on-screen
' control's font from the stored pair. Field positions are copied to settings only by
' guardar_Cambios, when the user confirms on closing. prt_PrintPage reads all three kinds of
' setting back and draws each visible control's current text at its saved position, so moves that
' were not saved never reach the printout. Positions and sizes are kept as strings and converted
' with CSng wherever they are used.
Imports System.Drawing.Printing

Partial Public Class dise_tarj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current Location of all thirteen layout controls into their X and Y settings as
    ''' strings, then persists them with a single Save. prt_PrintPage converts them back with CSng,
    ''' so a control sitting at (120, 45) is stored as "120" and "45" and later drawn at 120.0,
    ''' 45.0.
    ''' </summary>
    Private Sub guardar_Cambios()

        My.Settings.empre_x = Me.empresa.Location.X.ToString()
        My.Settings.empre_y = Me.empresa.Location.Y.ToString()
        My.Settings.cif_empre_x = Me.cif_empre.Location.X.ToString()
        My.Settings.cif_empre_y = Me.cif_empre.Location.Y.ToString()
        My.Settings.telefono_empre_x = Me.telefono_empre.Location.X.ToString()
        My.Settings.telefono_empre_y = Me.telefono_empre.Location.Y.ToString()
        My.Settings.direcc_empre_x = Me.direcc_empre.Location.X.ToString()
        My.Settings.direcc_empre_y = Me.direcc_empre.Location.Y.ToString()
        My.Settings.nombre_cli_x = Me.nom_apel_cli.Location.X.ToString()
        My.Settings.Nombre_cli_y = Me.nom_apel_cli.Location.Y.ToString()
        My.Settings.cif_clie_x = Me.cif_cli.Location.X.ToString()
        My.Settings.cif_clie_y = Me.cif_cli.Location.Y.ToString()
        My.Settings.direcc_cli_x = Me.direccion_cliente.Location.X.ToString()
        My.Settings.direcc_cli_y = Me.direccion_cliente.Location.Y.ToString()
        My.Settings.telefono_cli_x = Me.telefono_cliente.Location.X.ToString()
        My.Settings.telefono_cli_y = Me.telefono_cliente.Location.Y.ToString()
        My.Settings.fecha_hora_x = Me.Fecha_hora.Location.X.ToString()
        My.Settings.fecha_hora_y = Me.Fecha_hora.Location.Y.ToString()
        My.Settings.n_fact_x = Me.n_fact.Location.X.ToString()
        My.Settings.n_fact_y = Me.n_fact.Location.Y.ToString()
        My.Settings.loc_x = Me.loc_tpv.Location.X.ToString()
        My.Settings.loc_y = Me.loc_tpv.Location.Y.ToString()
        My.Settings.mesa_x = Me.com_mes.Location.X.ToString()
        My.Settings.mesa_y = Me.com_mes.Location.Y.ToString()
        My.Settings.n_comen_x = Me.n_comen.Location.X.ToString()
        My.Settings.n_comen_y = Me.n_comen.Location.Y.ToString()
        My.Settings.Save()

    End Sub

    Private Sub ToolStripComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.Click
      
    End Sub
    Private Sub ToolStripComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripComboBox1.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Index 0 is skipped, so picking the first entry changes neither the setting nor the font.
        ' Any other item's text becomes the size setting: picking "14" stores "14", and the font
        ' below is built at 14 points in the saved family.
        If Not Me.ToolStripComboBox1.SelectedIndex = 0 Then
            My.Settings.tama_fuen_empre = Me.ToolStripComboBox1.SelectedItem.ToString()
            My.Settings.Save()

            ' The size is saved before the font is built, so it stays stored even if CSng cannot
            ' convert it or the Font constructor rejects the family or size. The empty Catch then
            ' leaves the preview font as it was, but prt_PrintPage will read the same stored
            ' value.
            Try
                empresa.Font = New System.Drawing.Font(My.Settings.t_fuen_empre, CSng(My.Settings.tama_fuen_empre))
            Catch
            End Try

        Else
        End If
    End Sub
    Private Sub ToolStripComboBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.Click

    End Sub
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        ' Same pattern as the size box, but for the family. The chosen name is stored and combined
        ' with the stored size, so the preview shows both saved values together; index 0 again
        ' changes nothing.
        If Not Me.ToolStripComboBox2.SelectedIndex = 0 Then
            My.Settings.t_fuen_empre = Me.ToolStripComboBox2.SelectedItem.ToString()
            My.Settings.Save()

            Try
                Me.empresa.Font = New System.Drawing.Font(My.Settings.t_fuen_empre, CSng(My.Settings.tama_fuen_empre))
            Catch
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Disposes each font passed in and skips Nothing entries. prt_PrintPage relies on this,
    ''' because its font variables are still Nothing when an exception stops their creation partway
    ''' through.
    ''' </summary>
    Private Sub liberar_Fuentes(ByVal ParamArray fuentes() As Font)
        For Each f As Font In fuentes
            If f IsNot Nothing Then f.Dispose()
        Next
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Draws one page. For each field whose visi_ setting is True, it draws that control's current
    ''' Text in black, using the font from its t_fuen_ and tama_fuen_ settings, at the X and Y
    ''' stored by guardar_Cambios rather than the control's present location.
    ''' </summary>
    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)


        ' verticalOffset starts at the top margin and grows by each drawn field's font height plus
        ' lineSpacing. lineSpacing is not assigned here, so it adds 0. The drawing coordinates
        ' themselves come only from the settings.
        Dim verticalOffset As Single = e.MarginBounds.Top
        Dim lineSpacing As Single
        Dim leftOffset As Single = e.MarginBounds.Left

        Dim fontempresa, fontcif_empre, fonttelefono_empre, fontdirecc_empre, fontnom_cli, fontcif_cli, fonttelefono_cli, fontdirecc_cli, fontfecha_hora, fontn_fact, fontloc, fontmesa, fontn_comen As Font
        ' All thirteen fonts are built before anything is drawn, including those for hidden
        ' fields. A size setting that CSng cannot convert, for any field, therefore makes the
        ' handler throw before drawing. The Finally block still disposes whatever fonts were
        ' created.
        Try
        fontempresa = New Font(My.Settings.t_fuen_empre, CSng(My.Settings.tama_fuen_empre))
        fontcif_empre = New Font(My.Settings.t_fuen_cif_empre, CSng(My.Settings.tama_fuen_cif_empre))
        fonttelefono_empre = New Font(My.Settings.t_fuen_telefono_empre, CSng(My.Settings.tama_fuen_telefono_empre))
        fontdirecc_empre = New Font(My.Settings.t_fuen_direcc_empre, CSng(My.Settings.tama_fuen_direcc_empre))


        fontnom_cli = New Font(My.Settings.t_fuen_nom_cli, CSng(My.Settings.tama_fuen_nom_cli))
        fontcif_cli = New Font(My.Settings.t_fuen_cif_clie, CSng(My.Settings.tama_fuen_cif_clie))
        fonttelefono_cli = New Font(My.Settings.t_fuen_telefono_cli, CSng(My.Settings.tama_fuen_telefono_cli))
        fontdirecc_cli = New Font(My.Settings.t_fuen_direcc_cli, CSng(My.Settings.tama_fuen_direcc_cli))


        fontfecha_hora = New Font(My.Settings.t_fuen_fecha_hora, CSng(My.Settings.tama_fuen_fecha_hora))

        fontn_fact = New Font(My.Settings.t_fuen_n_fact, CSng(My.Settings.tama_fuen_n_fact))
        fontloc = New Font(My.Settings.t_fuen_loc, CSng(My.Settings.tama_fuen_loc))
        fontmesa = New Font(My.Settings.t_fuen_mesa, CSng(My.Settings.tama_fuen_mesa))
        fontn_comen = New Font(My.Settings.t_fuen_n_comen, CSng(My.Settings.tama_fuen_n_comen))


        ' Positions are absolute, so fields are not stacked one under another. Two fields saved at
        ' the same X and Y print on top of each other.
        If My.Settings.visi_empre = True Then
            e.Graphics.DrawString(Me.empresa.Text, fontempresa, Brushes.Black, CSng(My.Settings.empre_x), CSng(My.Settings.empre_y))
            verticalOffset += fontempresa.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If

        If My.Settings.visi_cif_empre = True Then
            e.Graphics.DrawString(Me.cif_empre.Text, fontcif_empre, Brushes.Black, CSng(My.Settings.cif_empre_x), CSng(My.Settings.cif_empre_y))
            verticalOffset += fontcif_empre.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If
        If My.Settings.visi_telefono_empre = True Then
            e.Graphics.DrawString(Me.telefono_empre.Text, fonttelefono_empre, Brushes.Black, CSng(My.Settings.telefono_empre_x), CSng(My.Settings.telefono_empre_y))
            verticalOffset += fonttelefono_empre.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If
        If My.Settings.visi_direcc_empre = True Then
            e.Graphics.DrawString(Me.direcc_empre.Text, fontdirecc_empre, Brushes.Black, CSng(My.Settings.direcc_empre_x), CSng(My.Settings.direcc_empre_y))
            verticalOffset += fontdirecc_empre.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If

        '---------------------- Nombre cliente---------------------------------------------------------

        If My.Settings.visi_nom_cli = True Then
            ' The X and Y for this field come from nombre_cli_x and Nombre_cli_y, the same pair
            ' guardar_Cambios writes from nom_apel_cli.
            e.Graphics.DrawString(Me.nom_apel_cli.Text, fontnom_cli, Brushes.Black, CSng(My.Settings.nombre_cli_x), CSng(My.Settings.Nombre_cli_y))
            verticalOffset += fontnom_cli.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If

        If My.Settings.visi_cif_clie = True Then
            e.Graphics.DrawString(Me.cif_cli.Text, fontcif_cli, Brushes.Black, CSng(My.Settings.cif_clie_x), CSng(My.Settings.cif_clie_y))
            verticalOffset += fontcif_cli.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If
        If My.Settings.visi_telefono_cli = True Then
            e.Graphics.DrawString(Me.telefono_cliente.Text, fonttelefono_cli, Brushes.Black, CSng(My.Settings.telefono_cli_x), CSng(My.Settings.telefono_cli_y))
            verticalOffset += fonttelefono_cli.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If
        If My.Settings.visi_direcc_cli = True Then
            e.Graphics.DrawString(Me.direccion_cliente.Text, fontdirecc_cli, Brushes.Black, CSng(My.Settings.direcc_cli_x), CSng(My.Settings.direcc_cli_y))
            verticalOffset += fontdirecc_cli.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If

        '---------------------------------------------------------------------------------------------------------

        '----------------------------------------- fecha y hora ------------------------------

        If My.Settings.visi_fecha_hora = True Then
            e.Graphics.DrawString(Me.Fecha_hora.Text, fontfecha_hora, Brushes.Black, CSng(My.Settings.fecha_hora_x), CSng(My.Settings.fecha_hora_y))
            verticalOffset += fontfecha_hora.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If

        '------------------------------------------------------------------------------------------------
        '------------------------------------------- Numero factura ------------------------
        If My.Settings.visi_n_fact = True Then
            e.Graphics.DrawString(Me.n_fact.Text, fontn_fact, Brushes.Black, CSng(My.Settings.n_fact_x), CSng(My.Settings.n_fact_y))
            verticalOffset += fontn_fact.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If

        '---------------------------------------------------------------------------------------------
        '------------------------------------ localizacion del TPV -------------------------------------
        If My.Settings.visi_loc = True Then
            e.Graphics.DrawString(Me.loc_tpv.Text, fontloc, Brushes.Black, CSng(My.Settings.loc_x), CSng(My.Settings.loc_y))
            verticalOffset += fontloc.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If

        '-------------------------------------------------------------------------------------------------

        '------------------------------------------Mesa----------------------------------------
        If My.Settings.visi_mesa = True Then
            e.Graphics.DrawString(Me.com_mes.Text, fontmesa, Brushes.Black, CSng(My.Settings.mesa_x), CSng(My.Settings.mesa_y))
            verticalOffset += fontmesa.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If
        '----------------------------------------------------------------------------------------
        '------------------------------- numero de comensales -------------------------------
        If My.Settings.visi_n_comen = True Then
            e.Graphics.DrawString(Me.n_comen.Text, fontn_comen, Brushes.Black, CSng(My.Settings.n_comen_x), CSng(My.Settings.n_comen_y))
            verticalOffset += fontn_comen.GetHeight(e.Graphics)
            verticalOffset += lineSpacing
        End If

        ' Only one page is produced. A field whose saved Y lies below the page is not carried onto
        ' a second page.
        e.HasMorePages = False
        Finally
            ' Runs even when font creation or drawing throws, so every font created up to that
            ' point is released before the exception leaves the handler.
            liberar_Fuentes(fontempresa, fontcif_empre, fonttelefono_empre, fontdirecc_empre, fontnom_cli, fontcif_cli, fonttelefono_cli, fontdirecc_cli, fontfecha_hora, fontn_fact, fontloc, fontmesa, fontn_comen)
        End Try

    End Sub
    ''' <summary>
    ''' Asks whether to keep the new field positions before hiding the designer, in the language
    ''' chosen by the idioma setting. "1" shows Spanish, "2" French, "3" English, and any other
    ''' value falls back to the Spanish text.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        With My.Settings


            Select Case .idioma


                Case "1"
                    ' Yes saves positions and hides the form. No hides it without calling
                    ' guardar_Cambios, so the settings keep the old positions while the controls
                    ' stay where they were moved. Cancel does nothing and leaves the form open.
                    Select Case MessageBox.Show("¿Desea guardar los cambios en la posicion de los campos?", "D-TPV", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        Case Windows.Forms.DialogResult.No
                            ' Hide rather than Close keeps this form instance, so its controls
                            ' keep their current locations if it is shown again.
                            Me.Hide()
                        Case Windows.Forms.DialogResult.Yes
                            guardar_Cambios()
                            Me.Hide()

                        Case Windows.Forms.DialogResult.Cancel


                    End Select
                Case "2"
                    Select Case MessageBox.Show("Voulez-vous enregistrer les modifications dans la position des champs?", "D-TPV", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        Case Windows.Forms.DialogResult.No
                            Me.Hide()
                        Case Windows.Forms.DialogResult.Yes
                            guardar_Cambios()
                            Me.Hide()

                        Case Windows.Forms.DialogResult.Cancel

                    End Select
                Case "3"
                    Select Case MessageBox.Show("Do you want to save the changes in the position of the fields?", "D-TPV", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        Case Windows.Forms.DialogResult.No
                            Me.Hide()
                        Case Windows.Forms.DialogResult.Yes
                            guardar_Cambios()
                            Me.Hide()

                        Case Windows.Forms.DialogResult.Cancel

                    End Select
                Case Else
                    Select Case MessageBox.Show("¿Desea guardar los cambios en la posicion de los campos?", "D-TPV", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        Case Windows.Forms.DialogResult.No
                            Me.Hide()
                        Case Windows.Forms.DialogResult.Yes
                            guardar_Cambios()
                            Me.Hide()

                        Case Windows.Forms.DialogResult.Cancel

                    End Select

            End Select
        End With


    End Sub
    ''' <summary>
    ''' Flips the menu check, the visibility of cif_empre and visi_cif_empre together so all three
    ''' stay in step, then saves at once. prt_PrintPage reads the same flag, so hiding the field
    ''' here also leaves it off the printout.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Me.ToolStripMenuItem1.Checked = True Then
            Me.ToolStripMenuItem1.Checked = False
            Me.cif_empre.Visible = False
            My.Settings.visi_cif_empre = False
        Else
            Me.ToolStripMenuItem1.Checked = True
            Me.cif_empre.Visible = True
            My.Settings.visi_cif_empre = True
        End If
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Size box for cif_empre. It stores the chosen text and rebuilds the preview font from the
    ''' stored family and size; index 0 is ignored and conversion failures are swallowed.
    ''' </summary>
    Private Sub ToolStripComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        If Not Me.ToolStripComboBox4.SelectedIndex = 0 Then
            My.Settings.tama_fuen_cif_empre = Me.ToolStripComboBox4.SelectedItem.ToString()
            My.Settings.Save()


            Try

                cif_empre.Font = New System.Drawing.Font(My.Settings.t_fuen_cif_empre, CSng(My.Settings.tama_fuen_cif_empre))

            Catch
            End Try

        Else
        End If
    End Sub
    ''' <summary>
    ''' Family box for cif_empre. It pairs with ToolStripComboBox4, and each box reads the other's
    ''' stored value when it builds the font.
    ''' </summary>
    Private Sub ToolStripComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3.SelectedIndexChanged
        If Not Me.ToolStripComboBox3.SelectedIndex = 0 Then
            My.Settings.t_fuen_cif_empre = Me.ToolStripComboBox3.SelectedItem.ToString()
            My.Settings.Save()

            Try

                cif_empre.Font = New System.Drawing.Font(My.Settings.t_fuen_cif_empre, CSng(My.Settings.tama_fuen_cif_empre))

            Catch
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same toggle pattern for telefono_empre and visi_telefono_empre. The change is saved
    ''' immediately rather than waiting for the close prompt.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If Me.ToolStripMenuItem3.Checked = True Then
            Me.ToolStripMenuItem3.Checked = False
            Me.telefono_empre.Visible = False
            My.Settings.visi_telefono_empre = False
        Else
            Me.ToolStripMenuItem3.Checked = True
            Me.telefono_empre.Visible = True
            My.Settings.visi_telefono_empre = True
        End If
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Family box for telefono_empre. The family is stored first, then combined with
    ''' tama_fuen_telefono_empre; if either value is unusable, the preview font stays unchanged.
    ''' </summary>
    Private Sub ToolStripComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox5.SelectedIndexChanged
        If Not Me.ToolStripComboBox5.SelectedIndex = 0 Then
            My.Settings.t_fuen_telefono_empre = Me.ToolStripComboBox5.SelectedItem.ToString()
            My.Settings.Save()
            Try
                Me.telefono_empre.Font = New System.Drawing.Font(My.Settings.t_fuen_telefono_empre, CSng(My.Settings.tama_fuen_telefono_empre))
            Catch
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Size box for telefono_empre. Picking "10", for example, stores "10" and builds a 10-point
    ''' font in the stored family.
    ''' </summary>
    Private Sub ToolStripComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox6.SelectedIndexChanged
        If Not Me.ToolStripComboBox6.SelectedIndex = 0 Then
            My.Settings.tama_fuen_telefono_empre = Me.ToolStripComboBox6.SelectedItem.ToString()
            My.Settings.Save()
            Try
                telefono_empre.Font = New System.Drawing.Font(My.Settings.t_fuen_telefono_empre, CSng(My.Settings.tama_fuen_telefono_empre))
            Catch
            End Try
        Else
        End If
    End Sub
    ''' <summary>
    ''' Same toggle pattern for direcc_empre and visi_direcc_empre, keeping the check mark, the
    ''' control and the print flag in agreement.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If Me.ToolStripMenuItem4.Checked = True Then
            Me.ToolStripMenuItem4.Checked = False
            Me.direcc_empre.Visible = False
            My.Settings.visi_direcc_empre = False
        Else
            Me.ToolStripMenuItem4.Checked = True
            Me.direcc_empre.Visible = True
            My.Settings.visi_direcc_empre = True
        End If
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Size box for direcc_empre. It pairs with ToolStripComboBox7, and the size is saved even when
    ''' the font cannot be built.
    ''' </summary>
    Private Sub ToolStripComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox8.SelectedIndexChanged
        If Not Me.ToolStripComboBox8.SelectedIndex = 0 Then
            My.Settings.tama_fuen_direcc_empre = Me.ToolStripComboBox8.SelectedItem.ToString()
            My.Settings.Save()
            Try
                direcc_empre.Font = New System.Drawing.Font(My.Settings.t_fuen_direcc_empre, CSng(My.Settings.tama_fuen_direcc_empre))
            Catch
            End Try
        Else
        End If
    End Sub
    ''' <summary>
    ''' Family box for direcc_empre. It combines the new family with the stored size and ignores
    ''' index 0, like every other font box on this form.
    ''' </summary>
    Private Sub ToolStripComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox7.SelectedIndexChanged
        If Not Me.ToolStripComboBox7.SelectedIndex = 0 Then
            My.Settings.t_fuen_direcc_empre = Me.ToolStripComboBox7.SelectedItem.ToString()
            My.Settings.Save()

            Try
                direcc_empre.Font = New System.Drawing.Font(My.Settings.t_fuen_direcc_empre, CSng(My.Settings.tama_fuen_direcc_empre))
            Catch
            End Try
        End If
    End Sub

End Class
