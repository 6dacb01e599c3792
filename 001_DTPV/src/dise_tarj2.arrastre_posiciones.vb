' Lets the user lay out the fields of a card on a form by dragging them with the mouse, and
' reloads their saved layout. On load, AsignarEventos walks the control tree and attaches drag and
' hover handlers, and the font lists are filled with installed font names. Control_MouseDown
' records the grab offset in DX and DY, which Control_MouseMove then reads. cargar_posiciones
' applies stored coordinates, visibility, fonts and the invoice printer name from My.Settings. The
' menu click toggles a field's visibility and writes it back to the same settings.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Web
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class dise_tarj2
    Inherits System.Windows.Forms.Form

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub Panel1_Resize(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dise_tarj_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Handlers are attached before the font lists are filled, so every control present at load
        ' can be dragged.
        AsignarEventos(Me)
        ' The font lists hold the installed fonts.
        Dim fuentes() As String = New Text.InstalledFontCollection().Families.Select(Function(f) f.Name).ToArray
        For Each c As Object() In campos()
            c(2).Items.AddRange(fuentes)
        Next

    End Sub


    ''' <summary>
    ''' The pointer position is relative to the control, so DX and DY hold where inside the control
    ''' it was grabbed. Control_MouseMove uses them to keep that point under the pointer.
    ''' </summary>
    Private Sub Control_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        DX = e.X
        DY = e.Y
        ' Bringing the control to the front keeps it above overlapping fields while it is dragged.
        DirectCast(sender, Control).BringToFront()

    End Sub
    ''' <summary>
    ''' Toggles the resizable-border style bit of a control's native window, and forces the frame to
    ''' be redrawn. Any failure in the Win32 calls is swallowed, leaving the control unchanged.
    ''' </summary>
    Private Sub CambiarEstilo(ByVal aControl As Control)

        Try

            Dim lEstilo As Integer = GetWindowLong(aControl.Handle.ToInt32, GWL_STYLE)

            ' If the bit is set, XOR clears it. Otherwise OR sets it, so each call flips the
            ' border.
            If (lEstilo And WS_THICKFRAME) = WS_THICKFRAME Then
                lEstilo = lEstilo Xor WS_THICKFRAME
            Else
                lEstilo = lEstilo Or WS_THICKFRAME
            End If

            SetWindowLong(aControl.Handle.ToInt32, GWL_STYLE, lEstilo)
            ' The flags keep position, size and z-order unchanged. Only the frame is redrawn so
            ' the style change becomes visible.
            SetWindowPos(aControl.Handle.ToInt32, Me.Handle.ToInt32, 0, 0, 0, 0, SWP_DRAWFRAME Or SWP_NOMOVE Or SWP_NOSIZE Or SWP_NOZORDER)
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Shifts the control by how far the pointer has moved from the grab point. Example: with DX =
    ''' 10 and e.X = 25, Left grows by 15. After the move the pointer is again about 10 pixels
    ''' inside, so the offset holds for later events.
    ''' </summary>
    Private Sub Control_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Left Then
            DirectCast(sender, Control).Left = e.X + DirectCast(sender, Control).Left - DX
            DirectCast(sender, Control).Top = e.Y + DirectCast(sender, Control).Top - DY
        End If
    End Sub

    ''' <summary>
    ''' Restores the saved layout: identifier texts, then positions, visibility, fonts, the font
    ''' lists and finally the printer name.
    ''' </summary>
    Sub cargar_posiciones()


        id_d_t.Text = My.Settings.id_d_t
        n_d_t.Text = My.Settings.n_d_T

        ' Both coordinates must be non-empty for a position to apply. If either is empty, the
        ' control keeps its designer location. Int converts the stored text, so "120.7" gives 120.
        If My.Settings.nom_x <> "" And My.Settings.nom_y <> "" Then
            Me.Nombre.Location = New Point(Int(My.Settings.nom_x), Int(My.Settings.nom_y))
        Else
        End If
        If My.Settings.apell_x <> "" And My.Settings.apell_y <> "" Then
            Me.Apellidos.Location = New Point(Int(My.Settings.apell_x), Int(My.Settings.apell_y))
        Else
        End If
        If My.Settings.id_cli_x <> "" And My.Settings.id_cli_y <> "" Then
            Me.id_cliente.Location = New Point(Int(My.Settings.id_cli_x), Int(My.Settings.id_cli_y))
        Else
        End If
        If My.Settings.n_soc_x <> "" And My.Settings.n_soc_y <> "" Then
            Me.n_socio.Location = New Point(Int(My.Settings.n_soc_x), Int(My.Settings.n_soc_y))
        Else
        End If
        If My.Settings.f_alta_x <> "" And My.Settings.f_alta_y <> "" Then
            Me.f_alta.Location = New Point(Int(My.Settings.f_alta_x), Int(My.Settings.f_alta_y))
        Else
        End If
        If My.Settings.email_x <> "" And My.Settings.email_y <> "" Then
            Me.email.Location = New Point(Int(My.Settings.email_x), Int(My.Settings.email_y))
        Else
        End If
        If My.Settings.tele_x <> "" And My.Settings.tele_y <> "" Then
            Me.telefono.Location = New Point(Int(My.Settings.tele_x), Int(My.Settings.tele_y))
        Else
        End If
        If My.Settings.t_cli_x <> "" And My.Settings.t_cli_y <> "" Then
            Me.t_cliente.Location = New Point(Int(My.Settings.t_cli_x), Int(My.Settings.t_cli_y))
        Else
        End If
        If My.Settings.empre_x <> "" And My.Settings.empre_y <> "" Then
            Me.empresa.Location = New Point(Int(My.Settings.empre_x), Int(My.Settings.empre_y))
        Else
        End If
        If My.Settings.esta_x <> "" And My.Settings.esta_y <> "" Then
            Me.establecimiento.Location = New Point(Int(My.Settings.esta_x), Int(My.Settings.esta_y))
        Else
        End If
        If My.Settings.c_b_ns_x <> "" And My.Settings.c_b_ns_y <> "" Then
            Me.Codigo_barras_n_socio.Location = New Point(Int(My.Settings.c_b_ns_x), Int(My.Settings.c_b_ns_y))
        Else
        End If

        ' si no etsa definido que no se muestre nada
        Try
            Me.Nombre.Visible = My.Settings.visi_nom
            Me.ToolStripMenuItem2.Checked = My.Settings.visi_nom
        Catch
        End Try
        Try
            Me.Apellidos.Visible = My.Settings.visi_apell
            Me.ToolStripMenuItem1.Checked = My.Settings.visi_apell
        Catch
        End Try
        Try
            Me.id_cliente.Visible = My.Settings.visi_id_cli
            Me.ToolStripMenuItem3.Checked = My.Settings.visi_id_cli
        Catch
        End Try
        Try
            Me.n_socio.Visible = My.Settings.visi_n_soc
            Me.ToolStripMenuItem4.Checked = My.Settings.visi_n_soc
        Catch
        End Try
        Try
            Me.f_alta.Visible = My.Settings.visi_f_alta
            Me.ToolStripMenuItem5.Checked = My.Settings.visi_f_alta
        Catch
        End Try
        Try
            Me.email.Visible = My.Settings.visi_email
            Me.ToolStripMenuItem6.Checked = My.Settings.visi_email
        Catch
        End Try
        Try
            Me.telefono.Visible = My.Settings.visi_tele
            Me.ToolStripMenuItem15.Checked = My.Settings.visi_tele
        Catch
        End Try
        Try
            Me.t_cliente.Visible = My.Settings.visi_t_cli
            Me.ToolStripMenuItem8.Checked = My.Settings.visi_t_cli
        Catch
        End Try
        Try
            Me.empresa.Visible = My.Settings.visi_empre
            Me.ToolStripMenuItem23.Checked = My.Settings.visi_empre
        Catch
        End Try
        Try
            Me.establecimiento.Visible = My.Settings.visi_esta
            Me.ToolStripMenuItem10.Checked = My.Settings.visi_esta
        Catch
        End Try
        ' Evento de visibilidad del c_b n_socio
        Try
            Me.Codigo_barras_n_socio.Visible = My.Settings.visi_c_b_ns
            Me.CodigoDeBarrasDelNºDeSocioToolStripMenuItem.Checked = My.Settings.visi_c_b_ns
        Catch
        End Try

        ' Cargarr la fuentes y sus tamaños
        Try
            ' A font that cannot be built, for example from an unknown name or a size of zero,
            ' leaves the field's current font in place.
            Me.Nombre.Font = New Font(My.Settings.t_fuen_nom, My.Settings.tama_fuen_nom)
        Catch ex As Exception
        End Try
        Try
            Me.Apellidos.Font = New Font(My.Settings.t_fuen_apell, My.Settings.tama_fuen_apell)
        Catch ex As Exception
        End Try
        Try
            Me.id_cliente.Font = New Font(My.Settings.t_fuen_id_cli, My.Settings.tama_fuen_id_cli)
        Catch ex As Exception
        End Try
        Try
            Me.n_socio.Font = New Font(My.Settings.t_fuen_n_soc, My.Settings.tama_fuen_n_soc)
        Catch ex As Exception
        End Try
        Try
            Me.f_alta.Font = New Font(My.Settings.t_fuen_f_alta, My.Settings.tama_fuen_f_alta)
        Catch ex As Exception
        End Try
        Try
            Me.email.Font = New Font(My.Settings.t_fuen_email, My.Settings.tama_fuen_email)
        Catch ex As Exception
        End Try
        Try
            Me.telefono.Font = New Font(My.Settings.t_fuen_tele, My.Settings.tama_fuen_tele)
        Catch ex As Exception
        End Try
        Try
            Me.t_cliente.Font = New Font(My.Settings.t_fuen_t_cli, My.Settings.tama_fuen_t_cli)
        Catch ex As Exception
        End Try
        Try
            Me.empresa.Font = New Font(My.Settings.t_fuen_empre, My.Settings.tama_fuen_empre)
        Catch ex As Exception
        End Try
        Try
            Me.establecimiento.Font = New Font(My.Settings.t_fuen_esta, My.Settings.tama_fuen_esta)
        Catch ex As Exception
        End Try
        ' The font and size lists show each field's loaded font and size.
        For Each c As Object() In campos()
            c(3).Text = CStr(c(0).Font.Size)
            c(2).Text = c(0).Font.Name
        Next
        ' An empty printer setting shows "none" in the language chosen by idioma. Codes other than
        ' "1", "2" and "3" fall back to the Spanish text.
        Try
            '------------- impresora de facturas
            If My.Settings.impresora_facturas <> "" Then
                Me.impre.Text = My.Settings.impresora_facturas
            Else
                Select Case My.Settings.idioma
                    Case "1"
                        Me.impre.Text = "Ninguna"
                    Case "2"
                        Me.impre.Text = "Aucun"
                    Case "3"
                        Me.impre.Text = "None"
                    Case Else
                        Me.impre.Text = "Ninguna"
                End Select
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Shows the hovered control's name and its current location as "X,Y" in the status area.
    ''' </summary>
    Private Sub Control_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)

        lblStatus.Text = "Control: " & DirectCast(sender, Control).Name
        coord.Text = DirectCast(sender, Control).Location.X & "," & DirectCast(sender, Control).Location.Y

    End Sub

    ''' <summary>
    ''' Recursive, so controls nested inside panels also become draggable. The three excluded names
    ''' are skipped together with all their children, because the recursion is inside the If.
    ''' </summary>
    Private Sub AsignarEventos(ByVal elControl As Control)

        For Each aControl As Control In elControl.Controls
            If aControl.Name <> "cmdSalir" _
            And aControl.Name <> "PictureBox1" _
            And aControl.Name <> "Label1" Then

                AddHandler aControl.MouseDown, AddressOf Control_MouseDown
                AddHandler aControl.MouseMove, AddressOf Control_MouseMove
                AddHandler aControl.MouseEnter, AddressOf Control_MouseEnter
                ' coord is overwritten for each visited control, so after the walk it shows the
                ' last one reached.
                coord.Text = aControl.Location.X & "," & aControl.Location.Y
                AsignarEventos(aControl)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Flips the check mark, the field's visibility and the stored flag together, so
    ''' cargar_posiciones restores the same state next time.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click


        If ToolStripMenuItem2.Checked = True Then
            ToolStripMenuItem2.Checked = False
            Me.Nombre.Visible = False
            My.Settings.visi_nom = False
        Else
            ToolStripMenuItem2.Checked = True
            Me.Nombre.Visible = True
            My.Settings.visi_nom = True
        End If
        ' Saving right away persists the change even if the form is closed without another save.
        My.Settings.Save()

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only ever sets the check mark. It does not change any field or setting.
        ToolStripMenuItem4.Checked = True
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripMenuItem5.Checked = True
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox1_SystemColorsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles fondo.Paint

    End Sub

    Private Sub Nombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nombre.Click

    End Sub

End Class
