' Handles the card-design form's menu actions: saving a new design, enabling and running the save
' of an existing design, and toggling the member-number barcode. Messages and the "none"
' placeholder depend on My.Settings.idioma, where "1", "2" and "3" give Spanish, French and
' English and any other value falls back to Spanish. Form1 does the actual creating, listing and
' saving of designs.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows.Controls
Partial Public Class dise_tarj2
    Inherits System.Windows.Forms.Form

    Private Sub GuardarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GuardarToolStripMenuItem.Click
      
        ' Every branch stops on an empty N_N_DISE and only the message language differs; Exit Sub
        ' keeps Form1 from being called.
        Select Case My.Settings.idioma
            Case "1"
                If N_N_DISE.Text = "" Then
                    MsgBox("Introduzca nombre para el nuevo diseño de Tarjeta de Cliente")
                    Exit Sub
                End If
            Case "2"
                If N_N_DISE.Text = "" Then
                    MsgBox("Entrez le nom de la clientèle, nouveau design")
                    Exit Sub
                End If
            Case "3"
                If N_N_DISE.Text = "" Then
                    MsgBox("Enter name for the new design Customer Card")
                    Exit Sub
                End If
            Case Else
                If N_N_DISE.Text = "" Then
                    MsgBox("Introduzca nombre para el nuevo diseño de Tarjeta de Cliente")
                    Exit Sub
                End If


        End Select
        ' Creation runs before the list refill, so the refilled list can include the new design.
        Form1.nuevODISENO2()
        Form1.llenardiseños2()
    End Sub

    Private Sub n_d_t_Click(sender As Object, e As EventArgs) Handles n_d_t.Click
        ' The save item is enabled only when n_d_t is neither empty nor the current language's
        ' "none" word. For example, with idioma "3", "None" disables it, but "Ninguno" enables it.
        ' This check runs only when n_d_t is clicked.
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

    Private Sub GuardarDiseñoDeTarjetaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarDiseñoDeTarjetaToolStripMenuItem.Click
        ' Hands Form1 the text of id_d_t, which identifies the design to save.
        Form1.guardardiseno2(id_d_t.Text)
    End Sub

    Private Sub CodigoDeBarrasDelNºDeSocioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CodigoDeBarrasDelNºDeSocioToolStripMenuItem.Click
        ' The check mark and barcode visibility flip together, and the setting is stored as CStr's
        ' "True" or "False". Save persists it immediately.
        If CodigoDeBarrasDelNºDeSocioToolStripMenuItem.Checked = True Then
            CodigoDeBarrasDelNºDeSocioToolStripMenuItem.Checked = False
            Codigo_barras_n_socio.Visible = False
            My.Settings.visi_c_b_ns = CStr(False)
        Else
            CodigoDeBarrasDelNºDeSocioToolStripMenuItem.Checked = True
            Codigo_barras_n_socio.Visible = True
            My.Settings.visi_c_b_ns = CStr(True)
        End If
        My.Settings.Save()
    End Sub
End Class
