' Event handlers for a form that edits a customer-card layout. The load handler opens the shared
' Form1.dbCon connection and reads one row of table D_TAR. It copies every column into
' My.Settings, saves them and then calls cargar_posiciones. Creating and saving whole designs is
' handed to Form1 methods. The remaining handlers each change one on-form field, either its
' visibility or its font. Each of them writes the control and the matching setting together and
' saves the settings straight away, so My.Settings is the state every handler shares.
Imports MySql.Data.MySqlClient
Partial Public Class dise_tarj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the design chosen in disenos. It resets the connection, queries by ID, writes all
    ''' columns into settings and closes the connection on every path that gets past the open step.
    ''' </summary>
    Private Sub CargarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CargarToolStripMenuItem.Click

        Dim conex As Boolean = True

        ' A connection left open from an earlier call is closed so that Open below starts fresh.
        ' When dbCon is Nothing, Open throws NullReferenceException instead; the generic catch
        ' shows it and clears conex.
        If Form1.dbCon Is Nothing = False Then

            Form1.dbCon.Close()

        End If


        ' Both catch branches clear conex, so a failed open shows one message and leaves the
        ' method at the check below before any command is built.
        Try

            Form1.dbCon.Open()

        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            conex = False
        Catch ex As Exception
            MsgBox(ex.Message)
            conex = False
        End Try

        If conex = False Then Exit Sub


        Dim dbCmd As New MySqlCommand

        dbCmd.Connection = Form1.dbCon

        dbCmd.CommandText = "SELECT * FROM `D_TAR` WHERE `ID`=@id;"
        ' The ID is the list position of the selection, as text. For example, the third item has
        ' index 2 and queries ID "2", so list order must match table IDs. If no row matches, the
        ' loop body never runs and the settings stay unchanged.
        dbCmd.Parameters.AddWithValue("@id", CStr(disenos.SelectedIndex))

        dbCmd.CommandType = CommandType.Text



        Try

            ' Every row read overwrites the same settings and calls cargar_posiciones again, so
            ' when several rows match, the last one read is what remains.
            Dim reader As IDataReader = dbCmd.ExecuteReader()

            While reader.Read()

                Try


                    ' ID and name go to settings and to the two text boxes. The id_d_t box is what
                    ' the save-design handler later passes to Form1.guardardiseno.
                    My.Settings.id_d_t = reader.Item("ID")
                    My.Settings.n_d_T = reader.Item("NOMBRE")
                    id_d_t.Text = My.Settings.id_d_t
                    n_d_t.Text = My.Settings.n_d_T
                    ' Each printed element has five columns: visibility, font family, font size, X
                    ' and Y. The size goes through Val, so text such as "12abc" yields 12 and
                    ' non-numeric text yields 0 instead of throwing. The other columns rely on
                    ' implicit conversion, so a DBNull or unconvertible value throws into the
                    ' inner catch.
                    My.Settings.visi_empre = reader.Item("VISI_empre")
                    My.Settings.t_fuen_empre = reader.Item("T_FUEN_empre")
                    My.Settings.tama_fuen_empre = Val(reader.Item("TAMA_FUEN_empre"))
                    My.Settings.empre_x = reader.Item("empre_X")
                    My.Settings.empre_y = reader.Item("empre_Y")
                    '---------------------------------------------------------------
                    My.Settings.visi_cif_empre = reader.Item("VISI_cif_empre")
                    ' Company tax-ID block, same five-column pattern as the block above.
                    My.Settings.t_fuen_cif_empre = reader.Item("T_FUEN_cif_empre")
                    My.Settings.tama_fuen_cif_empre = Val(reader.Item("TAMA_FUEN_cif_empre"))
                    My.Settings.cif_empre_x = reader.Item("cif_empre_X")
                    My.Settings.cif_empre_y = reader.Item("cif_empre_Y")

                    '-----------------------------------------------------------

                    My.Settings.visi_telefono_empre = reader.Item("VISI_tele_empre")
                    ' Company phone block; column names differ in case from the setting names,
                    ' which does not matter for the lookup by name.
                    My.Settings.t_fuen_telefono_empre = reader.Item("T_FUEN_tele_empre")
                    My.Settings.tama_fuen_telefono_empre = Val(reader.Item("TAMA_FUEN_tele_empre"))
                    My.Settings.telefono_empre_x = reader.Item("tele_Empre_X")
                    My.Settings.telefono_empre_y = reader.Item("tele_Empre_Y")

                    '-----------------------------------------------------------

                    My.Settings.visi_direcc_empre = reader.Item("VISI_direcc_Empre")
                    My.Settings.t_fuen_direcc_empre = reader.Item("T_FUEN_direcc_empre")
                    My.Settings.tama_fuen_direcc_empre = Val(reader.Item("TAMA_FUEN_direcc_empre"))
                    My.Settings.direcc_empre_x = reader.Item("direcc_empre_X")
                    My.Settings.direcc_empre_y = reader.Item("direcc_empre_Y")

                    '---------------------------------------------------------

                    My.Settings.visi_nom_cli = reader.Item("VISI_nom_cli")
                    ' Customer name block; these settings are also written by the name visibility
                    ' toggle and the two name font combos further down.
                    My.Settings.t_fuen_nom_cli = reader.Item("T_FUEN_nom_cli")
                    My.Settings.tama_fuen_nom_cli = Val(reader.Item("TAMA_FUEN_nom_cli"))
                    My.Settings.nombre_cli_x = reader.Item("nom_cli_X")
                    My.Settings.Nombre_cli_y = reader.Item("nom_cli_Y")


                    '-----------------------------------------------------------

                    My.Settings.visi_cif_clie = reader.Item("VISI_cif_cli")
                    ' Customer tax-ID block, shared with the tax-ID toggle and font combos below.
                    My.Settings.t_fuen_cif_clie = reader.Item("T_FUEN_cif_cli")
                    My.Settings.tama_fuen_cif_clie = Val(reader.Item("TAMA_FUEN_cif_cli"))
                    My.Settings.cif_clie_x = reader.Item("cif_cli_X")
                    My.Settings.cif_clie_y = reader.Item("cif_cli_Y")


                    '-----------------------------------------------------------

                    My.Settings.visi_telefono_cli = reader.Item("VISI_TELE_cli")
                    ' Customer phone block, shared with the phone toggle and font combo below.
                    My.Settings.t_fuen_telefono_cli = reader.Item("T_FUEN_TELE_cli")
                    My.Settings.tama_fuen_telefono_cli = Val(reader.Item("TAMA_FUEN_TELE_cli"))
                    My.Settings.telefono_cli_x = reader.Item("TELE_cli_X")
                    My.Settings.telefono_cli_y = reader.Item("TELE_cli_Y")

                    '-----------------------------------------------------------

                    My.Settings.visi_direcc_cli = reader.Item("VISI_direcc_CLI")
                    ' Customer address block, shared with the address visibility toggle below.
                    My.Settings.t_fuen_direcc_cli = reader.Item("T_FUEN_direcc_CLI")
                    My.Settings.tama_fuen_direcc_cli = Val(reader.Item("TAMA_FUEN_direcc_CLI"))
                    My.Settings.direcc_cli_x = reader.Item("direcc_CLI_X")
                    My.Settings.direcc_cli_y = reader.Item("direcc_CLI_Y")

                    '-----------------------------------------------------------------

                    My.Settings.visi_fecha_hora = reader.Item("VISI_fecha")
                    My.Settings.t_fuen_fecha_hora = reader.Item("T_FUEN_fecha")
                    My.Settings.tama_fuen_fecha_hora = Val(reader.Item("TAMA_FUEN_fecha"))
                    My.Settings.fecha_hora_x = reader.Item("fecha_X")
                    My.Settings.fecha_hora_y = reader.Item("fecha_Y")

                    '------------------------------------------------------------------

                    My.Settings.visi_n_fact = reader.Item("VISI_n_fact")
                    My.Settings.t_fuen_n_fact = reader.Item("T_FUEN_n_fact")
                    My.Settings.tama_fuen_n_fact = Val(reader.Item("TAMA_FUEN_n_fact"))
                    My.Settings.n_fact_x = reader.Item("n_fact_X")
                    My.Settings.n_fact_y = reader.Item("n_fact_Y")

                    '------------------------------------------------------------------

                    My.Settings.visi_loc = reader.Item("VISI_loc")
                    My.Settings.t_fuen_loc = reader.Item("T_FUEN_loc")
                    My.Settings.tama_fuen_loc = Val(reader.Item("TAMA_FUEN_loc"))
                    My.Settings.loc_x = reader.Item("loc_X")
                    My.Settings.loc_y = reader.Item("loc_Y")

                    '-----------------------------------------------------------------

                    My.Settings.visi_mesa = reader.Item("VISI_mesa")
                    My.Settings.t_fuen_mesa = reader.Item("T_FUEN_mesa")
                    My.Settings.tama_fuen_mesa = Val(reader.Item("TAMA_FUEN_mesa"))
                    My.Settings.mesa_x = reader.Item("mesa_X")
                    My.Settings.mesa_y = reader.Item("mesa_Y")

                    '-----------------------------------------------------------

                    My.Settings.visi_n_comen = reader.Item("VISI_n_comen")
                    My.Settings.t_fuen_n_comen = reader.Item("T_FUEN_n_comen")
                    My.Settings.tama_fuen_n_comen = Val(reader.Item("TAMA_FUEN_n_comen"))
                    My.Settings.n_comen_x = reader.Item("n_comen_X")
                    My.Settings.n_comen_y = reader.Item("n_comen_Y")

                    ' Settings are saved only after every field of the row has been assigned, and
                    ' cargar_posiciones is called after that save.
                    My.Settings.Save()
                    cargar_posiciones()

                Catch ex As Exception
                    ' A failure on any column shows its message, closes the reader and connection,
                    ' and leaves at once. Later rows are not read, and values already assigned in
                    ' this row stay in memory unsaved.
                    MessageBox.Show(ex.Message)
                    reader.Close()
                    Form1.dbCon.Close()
                    Exit Sub
                End Try

            End While

        Catch ex As Exception
            ' The outer catch covers failures of ExecuteReader and Read themselves; the connection
            ' is still closed below.
            MessageBox.Show(ex.Message)
        End Try


        Form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Creates a new design. An empty N_N_DISE shows a prompt in the language chosen by idioma: "1"
    ''' Spanish, "2" French, "3" English, and anything else Spanish. Otherwise Form1.nuevODISENO
    ''' runs and then Form1.llenardiseños.
    ''' </summary>
    Private Sub GuardarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarToolStripMenuItem.Click


        If N_N_DISE.Text = "" Then


            Select Case My.Settings.idioma

                Case "1"

                    MsgBox("Introduzca nombre para el nuevo diseño de Tarjeta de Cliente")

                Case "2"

                    MsgBox("Entrez le nom de la clientèle, nouveau design")

                Case "3"

                    MsgBox("Enter name for the new design Customer Card")

                Case Else

                    MsgBox("Introduzca nombre para el nuevo diseño de Tarjeta de Cliente")

            End Select


        Else

            Form1.nuevODISENO()

            Form1.llenardiseños()

        End If


    End Sub

    ''' <summary>
    ''' Enables the save-design item only when n_d_t holds a design name. Both an empty box and the
    ''' placeholder word of the current language count as no name, e.g. "Aucun" when idioma is "2".
    ''' This runs on click, not on text change, so the item's state reflects the text at the last
    ''' click.
    ''' </summary>
    Private Sub n_d_t_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_d_t.Click
        Select Case My.Settings.idioma

            Case "1"
                If n_d_t.Text = "Ninguno" Or n_d_t.Text = "" Then
                    GuardarDiseñoDeTarjetaToolStripMenuItem.Enabled = False

                Else
                    GuardarDiseñoDeTarjetaToolStripMenuItem.Enabled = True

                End If

            Case "2"
                If n_d_t.Text = "Aucun" Or n_d_t.Text = "" Then
                    GuardarDiseñoDeTarjetaToolStripMenuItem.Enabled = False

                Else
                    GuardarDiseñoDeTarjetaToolStripMenuItem.Enabled = True

                End If

            Case "3"

                If n_d_t.Text = "None" Or n_d_t.Text = "" Then
                    GuardarDiseñoDeTarjetaToolStripMenuItem.Enabled = False

                Else
                    GuardarDiseñoDeTarjetaToolStripMenuItem.Enabled = True

                End If


            Case Else
                If n_d_t.Text = "Ninguno" Or n_d_t.Text = "" Then
                    GuardarDiseñoDeTarjetaToolStripMenuItem.Enabled = False

                Else
                    GuardarDiseñoDeTarjetaToolStripMenuItem.Enabled = True

                End If

        End Select


    End Sub

    ''' <summary>
    ''' Saves under the ID shown in id_d_t, which the load handler set; an ID typed or left there by
    ''' other code is used as is.
    ''' </summary>
    Private Sub GuardarDiseñoDeTarjetaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarDiseñoDeTarjetaToolStripMenuItem.Click
        Form1.guardardiseno(id_d_t.Text)

    End Sub

    ''' <summary>
    ''' Empty click handlers; the combos that change fonts act in their SelectedIndexChanged
    ''' handlers instead.
    ''' </summary>
    Private Sub ToolStripComboBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3.Click

    End Sub

    Private Sub ToolStripComboBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox4.Click

    End Sub

    Private Sub ToolStripComboBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox5.Click

    End Sub

    Private Sub ToolStripComboBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox6.Click


    End Sub

    Private Sub ToolStripComboBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox8.Click


    End Sub

    ''' <summary>
    ''' Toggles the customer name field. The menu check mark, the control's Visible and the setting
    ''' are flipped together and saved on every click. They stay in step only if they agree before
    ''' the first click.
    ''' </summary>
    Private Sub ToolStripMenuItem2c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2c.Click
        If ToolStripMenuItem2c.Checked = True Then
            ToolStripMenuItem2c.Checked = False
            nom_apel_cli.Visible = False
            My.Settings.visi_nom_cli = False
        Else
            ToolStripMenuItem2c.Checked = True
            nom_apel_cli.Visible = True
            My.Settings.visi_nom_cli = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Same toggle for the customer tax-ID field and its visibility setting.
    ''' </summary>
    Private Sub ToolStripMenuItem1c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1c.Click
        If ToolStripMenuItem1c.Checked = True Then
            ToolStripMenuItem1c.Checked = False
            cif_cli.Visible = False
            My.Settings.visi_cif_clie = False
        Else
            ToolStripMenuItem1c.Checked = True
            cif_cli.Visible = True
            My.Settings.visi_cif_clie = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Same toggle for the customer phone field.
    ''' </summary>
    Private Sub ToolStripMenuItem3c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3c.Click
        If ToolStripMenuItem3c.Checked = True Then
            ToolStripMenuItem3c.Checked = False
            telefono_cliente.Visible = False
            My.Settings.visi_telefono_cli = False
        Else
            ToolStripMenuItem3c.Checked = True
            telefono_cliente.Visible = True
            My.Settings.visi_telefono_cli = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Same toggle for the customer address field.
    ''' </summary>
    Private Sub ToolStripMenuItem4c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4c.Click
        If ToolStripMenuItem4c.Checked = True Then
            ToolStripMenuItem4c.Checked = False
            direccion_cliente.Visible = False
            My.Settings.visi_direcc_cli = False


        Else
            ToolStripMenuItem4c.Checked = True
            direccion_cliente.Visible = True
            My.Settings.visi_direcc_cli = True

        End If
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Empty click handler; the work is done on selection change.
    ''' </summary>
    Private Sub ToolStripComboBox2c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2c.Click

    End Sub

    ''' <summary>
    ''' Sets the font family of the customer name. Index 0 is ignored, so only entries from position
    ''' 1 on change anything. The font is rebuilt from the new family plus the stored size, e.g. a
    ''' size of "10" becomes 10.0F through CSng. If building the font throws, such as for a size of
    ''' 0, the empty catch keeps the old font while the new family stays saved.
    ''' </summary>
    Private Sub ToolStripComboBox2c_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2c.SelectedIndexChanged

        If ToolStripComboBox2c.SelectedIndex <> 0 Then
            My.Settings.t_fuen_nom_cli = ToolStripComboBox2c.SelectedItem.ToString
            My.Settings.Save()
            Try
                nom_apel_cli.Font = New Drawing.Font(My.Settings.t_fuen_nom_cli, CSng(My.Settings.tama_fuen_nom_cli))
            Catch

            End Try
        End If
    End Sub

    Private Sub ToolStripComboBox1c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1c.Click
    End Sub

    ''' <summary>
    ''' Sets the font size of the customer name from the item's text. It pairs with the family combo
    ''' above: each combo writes one half and rebuilds the font from both settings.
    ''' </summary>
    Private Sub ToolStripComboBox1c_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1c.SelectedIndexChanged

        If ToolStripComboBox1c.SelectedIndex <> 0 Then
            My.Settings.tama_fuen_nom_cli = ToolStripComboBox1c.SelectedItem.ToString
            My.Settings.Save()
            Try
                nom_apel_cli.Font = New Drawing.Font(My.Settings.t_fuen_nom_cli, CSng(My.Settings.tama_fuen_nom_cli))
            Catch

            End Try
        Else

        End If
    End Sub

    Private Sub ToolStripComboBox3c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3c.Click
    End Sub

    ''' <summary>
    ''' Font family for the customer tax-ID field; index 0 ignored, and a failed font keeps the old
    ''' one while the setting stays saved.
    ''' </summary>
    Private Sub ToolStripComboBox3c_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3c.SelectedIndexChanged

        If ToolStripComboBox3c.SelectedIndex <> 0 Then
            My.Settings.t_fuen_cif_clie = ToolStripComboBox3c.SelectedItem.ToString
            My.Settings.Save()
            Try
                cif_cli.Font = New Drawing.Font(My.Settings.t_fuen_cif_clie, CSng(My.Settings.tama_fuen_cif_clie))
            Catch

            End Try
        End If
    End Sub

    Private Sub ToolStripComboBox4c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox4c.Click
    End Sub

    ''' <summary>
    ''' Font size for the customer tax-ID field, rebuilt together with the stored family.
    ''' </summary>
    Private Sub ToolStripComboBox4c_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox4c.SelectedIndexChanged
        If ToolStripComboBox4c.SelectedIndex <> 0 Then
            My.Settings.tama_fuen_cif_clie = ToolStripComboBox4c.SelectedItem.ToString
            My.Settings.Save()
            Try
                cif_cli.Font = New Drawing.Font(My.Settings.t_fuen_cif_clie, CSng(My.Settings.tama_fuen_cif_clie))
            Catch

            End Try
        Else

        End If
    End Sub

    Private Sub ToolStripComboBox5c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox5c.Click
    End Sub

    ''' <summary>
    ''' Font family for the customer phone field, combined with its stored size in the same way.
    ''' </summary>
    Private Sub ToolStripComboBox5c_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox5c.SelectedIndexChanged
        If ToolStripComboBox5c.SelectedIndex <> 0 Then
            My.Settings.t_fuen_telefono_cli = ToolStripComboBox5c.SelectedItem.ToString
            My.Settings.Save()
            Try
                telefono_cliente.Font = New Drawing.Font(My.Settings.t_fuen_telefono_cli, CSng(My.Settings.tama_fuen_telefono_cli))
            Catch

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Empty click handler.
    ''' </summary>
    Private Sub ToolStripComboBox6c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox6c.Click
    End Sub


End Class
