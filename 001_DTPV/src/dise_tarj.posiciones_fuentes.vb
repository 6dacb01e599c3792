' Restores a design form's layout from My.Settings and lets the user adjust it. cargar_posiciones
' moves each field label to its saved X,Y position, applies its saved visibility and font, and
' shows the saved printer name. AsignarEventos walks the control tree and attaches mouse handlers,
' so hovering a control shows its name and current coordinates. The visibility menu items mirror
' the same settings that cargar_posiciones reads, and the company-name toggle saves its change at
' once. cargar_fuentes fills the font pickers from the fonts installed on the machine.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports MySql.Data.MySqlClient
Partial Public Class dise_tarj
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Applies four groups of saved settings in a fixed order: positions, then visibility with the
    ''' matching menu check marks, then fonts, then the printer label. Each visibility, font and
    ''' printer step has its own Try, so a failure in one step leaves that control as the designer
    ''' set it and the rest still load.
    ''' </summary>
    Sub cargar_posiciones()

        ' The two text boxes show the saved identifier values as they are, with no conversion.
        id_d_t.Text = My.Settings.id_d_t
        n_d_t.Text = My.Settings.n_d_T

        ' A label moves only when both coordinates are non-empty. Otherwise it keeps its designer
        ' position. Int floors the numeric value before CInt, so a saved "120.7","45" places the
        ' label at (120, 45). The position blocks have no Try, so a non-numeric value raises an
        ' error out of this method.
        If My.Settings.empre_x <> "" And My.Settings.empre_y <> "" Then
            Me.empresa.Location = New Point(CInt(Int(My.Settings.empre_x)), CInt(Int(My.Settings.empre_y)))
        Else

        End If

        If My.Settings.cif_empre_x <> "" And My.Settings.cif_empre_y <> "" Then
            cif_empre.Location = New Point(CInt(Int(My.Settings.cif_empre_x)), CInt(Int(My.Settings.cif_empre_y)))
        Else

        End If

        If My.Settings.telefono_empre_x <> "" And My.Settings.telefono_empre_y <> "" Then
            telefono_empre.Location = New Point(CInt(Int(My.Settings.telefono_empre_x)), CInt(Int(My.Settings.telefono_empre_y)))
        Else

        End If

        If My.Settings.direcc_empre_x <> "" And My.Settings.direcc_empre_y <> "" Then
            direcc_empre.Location = New Point(CInt(Int(My.Settings.direcc_empre_x)), CInt(Int(My.Settings.direcc_empre_y)))
        Else

        End If


        If My.Settings.nombre_cli_x <> "" And My.Settings.Nombre_cli_y <> "" Then
            nom_apel_cli.Location = New Point(CInt(Int(My.Settings.nombre_cli_x)), CInt(Int(My.Settings.Nombre_cli_y)))
        Else

        End If

        If My.Settings.cif_clie_x <> "" And My.Settings.cif_clie_y <> "" Then
            cif_cli.Location = New Point(CInt(Int(My.Settings.cif_clie_x)), CInt(Int(My.Settings.cif_clie_y)))
        Else

        End If

        If My.Settings.direcc_cli_x <> "" And My.Settings.direcc_cli_y <> "" Then
            direccion_cliente.Location = New Point(CInt(Int(My.Settings.direcc_cli_x)), CInt(Int(My.Settings.direcc_cli_y)))
        Else

        End If

        If My.Settings.telefono_cli_x <> "" And My.Settings.telefono_cli_y <> "" Then
            telefono_cliente.Location = New Point(CInt(Int(My.Settings.telefono_cli_x)), CInt(Int(My.Settings.telefono_cli_y)))
        Else

        End If

        If My.Settings.fecha_hora_x <> "" And My.Settings.fecha_hora_y <> "" Then
            Fecha_hora.Location = New Point(CInt(Int(My.Settings.fecha_hora_x)), CInt(Int(My.Settings.fecha_hora_y)))
        Else

        End If

        If My.Settings.n_fact_x <> "" And My.Settings.n_fact_y <> "" Then
            n_fact.Location = New Point(CInt(Int(My.Settings.n_fact_x)), CInt(Int(My.Settings.n_fact_y)))
        Else

        End If

        If My.Settings.loc_x <> "" And My.Settings.loc_y <> "" Then
            loc_tpv.Location = New Point(CInt(Int(My.Settings.loc_x)), CInt(Int(My.Settings.loc_y)))
        Else

        End If

        If My.Settings.mesa_x <> "" And My.Settings.mesa_y <> "" Then
            com_mes.Location = New Point(CInt(Int(My.Settings.mesa_x)), CInt(Int(My.Settings.mesa_y)))
        Else

        End If
        If My.Settings.n_comen_x <> "" And My.Settings.n_comen_y <> "" Then
            n_comen.Location = New Point(CInt(Int(My.Settings.n_comen_x)), CInt(Int(My.Settings.n_comen_y)))
        Else

        End If


        ' Each Try sets the label's Visible and its menu item's Checked from the same boolean
        ' setting. The two then agree, which the toggle handlers rely on when they read Checked to
        ' decide the new state.
        Try
            Me.empresa.Visible = My.Settings.visi_empre
            ToolStripMenuItem2.Checked = My.Settings.visi_empre
        Catch

        End Try

        Try
            cif_empre.Visible = My.Settings.visi_cif_empre
            ToolStripMenuItem1.Checked = My.Settings.visi_cif_empre
        Catch

        End Try

        Try
            telefono_empre.Visible = My.Settings.visi_telefono_empre
            ToolStripMenuItem3.Checked = My.Settings.visi_telefono_empre
        Catch

        End Try

        Try
            direcc_empre.Visible = My.Settings.visi_direcc_empre
            ToolStripMenuItem4.Checked = My.Settings.visi_direcc_empre
        Catch

        End Try
        Try
            nom_apel_cli.Visible = My.Settings.visi_nom_cli
            ToolStripMenuItem2c.Checked = My.Settings.visi_nom_cli
        Catch

        End Try

        Try
            cif_cli.Visible = My.Settings.visi_cif_clie
            ToolStripMenuItem1c.Checked = My.Settings.visi_cif_clie
        Catch

        End Try

        Try
            telefono_cliente.Visible = My.Settings.visi_telefono_cli
            ToolStripMenuItem3c.Checked = My.Settings.visi_telefono_cli
        Catch

        End Try

        Try
            direccion_cliente.Visible = My.Settings.visi_direcc_cli
            ToolStripMenuItem4c.Checked = My.Settings.visi_direcc_cli
        Catch

        End Try
        Try
            Fecha_hora.Visible = My.Settings.visi_fecha_hora
            ToolStripMenuItem2f.Checked = My.Settings.visi_fecha_hora
        Catch

        End Try

        Try
            n_fact.Visible = My.Settings.visi_n_fact
            ToolStripMenuItem1f.Checked = My.Settings.visi_n_fact
        Catch

        End Try

        Try
            loc_tpv.Visible = My.Settings.visi_loc
            ToolStripMenuItem3f.Checked = My.Settings.visi_loc
        Catch

        End Try

        Try
            com_mes.Visible = My.Settings.visi_mesa
            ToolStripMenuItem4f.Checked = My.Settings.visi_mesa
        Catch

        End Try
        Try
            n_comen.Visible = My.Settings.visi_n_comen
            ToolStripMenuItem6f.Checked = My.Settings.visi_n_comen
        Catch

        End Try

        ' New Font takes the saved family name and a size converted with CSng. If the size is zero
        ' or negative, or cannot be converted, the call throws. The catch then leaves the label's
        ' current font in place.
        Try
            Me.empresa.Font = New Font(My.Settings.t_fuen_empre, CSng(My.Settings.tama_fuen_empre))
        Catch ex As Exception

        End Try

        Try
            cif_empre.Font = New Font(My.Settings.t_fuen_cif_empre, CSng(My.Settings.tama_fuen_cif_empre))
        Catch ex As Exception

        End Try

        Try
            telefono_empre.Font = New Font(My.Settings.t_fuen_telefono_empre, CSng(My.Settings.tama_fuen_telefono_empre))
        Catch ex As Exception

        End Try

        Try
            direcc_empre.Font = New Font(My.Settings.t_fuen_direcc_empre, CSng(My.Settings.tama_fuen_direcc_empre))
        Catch ex As Exception

        End Try
        Try
            nom_apel_cli.Font = New Font(My.Settings.t_fuen_nom_cli, CSng(My.Settings.tama_fuen_nom_cli))
        Catch ex As Exception

        End Try

        Try
            cif_cli.Font = New Font(My.Settings.t_fuen_cif_clie, CSng(My.Settings.tama_fuen_cif_clie))
        Catch ex As Exception

        End Try

        Try
            telefono_cliente.Font = New Font(My.Settings.t_fuen_telefono_cli, CSng(My.Settings.tama_fuen_telefono_cli))
        Catch ex As Exception

        End Try

        Try
            direccion_cliente.Font = New Font(My.Settings.t_fuen_direcc_cli, CSng(My.Settings.tama_fuen_direcc_cli))
        Catch ex As Exception

        End Try
        Try
            Fecha_hora.Font = New Font(My.Settings.t_fuen_fecha_hora, CSng(My.Settings.tama_fuen_fecha_hora))
        Catch ex As Exception

        End Try

        Try
            n_fact.Font = New Font(My.Settings.t_fuen_n_fact, CSng(My.Settings.tama_fuen_n_fact))
        Catch ex As Exception

        End Try

        Try
            loc_tpv.Font = New Font(My.Settings.t_fuen_loc, CSng(My.Settings.tama_fuen_loc))
        Catch ex As Exception

        End Try

        Try
            com_mes.Font = New Font(My.Settings.t_fuen_mesa, CSng(My.Settings.tama_fuen_mesa))
        Catch ex As Exception

        End Try
        Try
            n_comen.Font = New Font(My.Settings.t_fuen_n_comen, CSng(My.Settings.tama_fuen_n_comen))
        Catch ex As Exception

        End Try


        ' A saved printer name is shown as stored. An empty setting shows a localized word
        ' instead.
        Try
            If My.Settings.impresora_facturas <> "" Then
                impre.Text = My.Settings.impresora_facturas

            Else


                ' The language setting is compared as the strings "1", "2" and "3". Any other
                ' value, including empty, falls back to the same Spanish text as "1".
                Select Case My.Settings.idioma
                    Case "1"
                        impre.Text = "Ninguna"

                    Case "2"
                        impre.Text = "Aucun"

                    Case "3"
                        impre.Text = "None"

                    Case Else
                        impre.Text = "Ninguna"

                End Select
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Shows the hovered control's name and its Location relative to its parent, written as "X,Y",
    ''' for example "120,45".
    ''' </summary>
    Private Sub Control_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        lblStatus.Text = "Control: " + CType(sender, Control).Name
        coord.Text = (CStr(CType(sender, Control).Location.X) + ",") & CStr(CType(sender, Control).Location.Y)
    End Sub

    ''' <summary>
    ''' Recursively attaches the drag and hover handlers to every descendant of the given control.
    ''' Controls named cmdSalir, PictureBox1 or Label1 are skipped, and the recursion sits inside
    ''' the same If, so their children get no handlers either.
    ''' </summary>
    Private Sub AsignarEventos(ByVal elControl As Control)
        ' Asignamos eventos a cada control del formulario
        For Each unControl As Control In elControl.Controls
            If unControl.Name <> "cmdSalir" And unControl.Name <> "PictureBox1" And unControl.Name <> "Label1" Then
                ' PictureBox no reacciona ante eventos del mouse.
                AddHandler unControl.MouseDown, AddressOf Control_MouseDown
                AddHandler unControl.MouseMove, AddressOf Control_MouseMove
                AddHandler unControl.MouseEnter, AddressOf Control_MouseEnter
                ' coord is overwritten for each visited control, so after the walk it holds the
                ' location of the last control handled.
                coord.Text = (CStr(unControl.Location.X) + ",") & CStr(unControl.Location.Y)
                ' Recursing after the handlers are added gives nested containers and their
                ' children the same behaviour as top-level controls.
                AsignarEventos(unControl)
                ' Procedimiento recursivo para asignar eventos a los subcontroles
                ' también; quedan asignados al FormDrag.
            End If
        Next
    End Sub

    ''' <summary>
    ''' Flips the check mark, the company label's visibility and visi_empre together, so the menu,
    ''' the form and the stored setting stay in step.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click

        If ToolStripMenuItem2.Checked = True Then
            ToolStripMenuItem2.Checked = False
            Me.empresa.Visible = False
            My.Settings.visi_empre = False
        Else
            ToolStripMenuItem2.Checked = True
            Me.empresa.Visible = True
            My.Settings.visi_empre = True
        End If
        ' Saving at once persists the choice, so the next call to cargar_posiciones restores the
        ' same visibility.
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Only sets the check mark. It changes neither the address label's visibility nor
    ''' visi_direcc_empre.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs)

        ToolStripMenuItem4.Checked = True

    End Sub

    ''' <summary>
    ''' Replacing the typed character with ChrW(0) discards the keystroke, so the combo box text
    ''' cannot be typed in.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' anula la entrada de texto
        e.KeyChar = ChrW(0)

    End Sub

    Private Sub ComboBox1_SystemColorsChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Panel2_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles fondo.Paint

    End Sub

    Private Sub Nombre_Click(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Reads the installed font families once and adds each family name to thirteen toolbar combo
    ''' boxes, so every picker lists the same fonts in the same order. Only ToolStripComboBox2 is
    ''' cleared beforehand. The other lists keep whatever items they already hold.
    ''' </summary>
    Sub cargar_fuentes()

        ToolStripComboBox2.Items.Clear()

        ' InstalledFontCollection reflects the fonts on the machine running the program. The names
        ' offered here, and so the names later saved, can differ between computers.
        Dim families() As FontFamily = New Text.InstalledFontCollection().Families
        ' Mostramos las fuentes instaladas
        For Each FuenteSys As FontFamily In families
            ' Family names are stored as plain strings, the same form that cargar_posiciones
            ' passes to New Font.
            ToolStripComboBox2.Items.Add(FuenteSys.Name)
            ToolStripComboBox3.Items.Add(FuenteSys.Name)
            ToolStripComboBox5.Items.Add(FuenteSys.Name)
            ToolStripComboBox7.Items.Add(FuenteSys.Name)
            ToolStripComboBox2c.Items.Add(FuenteSys.Name)
            ToolStripComboBox3c.Items.Add(FuenteSys.Name)
            ToolStripComboBox5c.Items.Add(FuenteSys.Name)
            ToolStripComboBox7c.Items.Add(FuenteSys.Name)
            ToolStripComboBox2f.Items.Add(FuenteSys.Name)
            ToolStripComboBox3f.Items.Add(FuenteSys.Name)
            ToolStripComboBox5f.Items.Add(FuenteSys.Name)
            ToolStripComboBox7f.Items.Add(FuenteSys.Name)
            ToolStripComboBox9.Items.Add(FuenteSys.Name)
        Next
    End Sub

    Private Sub Nombre_Move(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The toolbar button delegates all saving to guardar_Cambios.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        guardar_Cambios()
    End Sub
End Class
