Imports System.Drawing.Printing

Partial Public Class dise_tarj
    Inherits System.Windows.Forms.Form

    ' Invoice field -> (label, show/hide item, font combo, size combo, My.Settings key), for the
    ' "Factura" menu and the customer phone and address entries of the "Cliente" menu.
    Private Function campos_f() As Object()()
        ' A new array is built on each call, and the handlers find the row by comparing its
        ' references with the sender. Index 4 is the suffix joined to visi_, t_fuen_ and
        ' tama_fuen_ to form setting names, so "n_fact" gives visi_n_fact, t_fuen_n_fact and
        ' tama_fuen_n_fact.
        Return New Object()() {
            New Object() {Fecha_hora, ToolStripMenuItem2f, ToolStripComboBox2f, ToolStripComboBox1f, "fecha_hora"},
            New Object() {n_fact, ToolStripMenuItem1f, ToolStripComboBox3f, ToolStripComboBox4f, "n_fact"},
            New Object() {loc_tpv, ToolStripMenuItem3f, ToolStripComboBox5f, ToolStripComboBox6f, "loc"},
            New Object() {com_mes, ToolStripMenuItem4f, ToolStripComboBox7f, ToolStripComboBox8f, "mesa"},
            New Object() {n_comen, ToolStripMenuItem6f, ToolStripComboBox9, ToolStripComboBox10, "n_comen"},
            New Object() {telefono_cliente, ToolStripMenuItem3c, ToolStripComboBox5c, ToolStripComboBox6c, "telefono_cli"},
            New Object() {direccion_cliente, ToolStripMenuItem4c, ToolStripComboBox7c, ToolStripComboBox8c, "direcc_cli"}}
    End Function

    ' Same toggle as the company and customer items: check mark, label and visi_ setting together.
    Private Sub visibilidad_f_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2f.Click, ToolStripMenuItem1f.Click, ToolStripMenuItem3f.Click, ToolStripMenuItem4f.Click, ToolStripMenuItem6f.Click
        ' The two customer rows never match here, because their items are not in this Handles
        ' list; ToolStripMenuItem3c_Click and ToolStripMenuItem4c_Click toggle them.
        For Each c As Object() In campos_f()
            If c(1) Is sender Then
                ' The row holds Object values, so Checked, Visible and Font are resolved by late
                ' binding at run time.
                c(1).Checked = Not c(1).Checked
                c(0).Visible = c(1).Checked
                ' The setting name is built from the suffix, such as visi_loc; a suffix with no
                ' setting of that name makes this indexer throw.
                My.Settings("visi_" & c(4)) = c(1).Checked
            End If
        Next
        ' Saved once after the loop, whether or not a row matched.
        My.Settings.Save()
    End Sub

    ' Same rule as the other font and size boxes: index 0 is ignored, the setting is saved first.
    Private Sub fuente_f_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripComboBox2f.SelectedIndexChanged, ToolStripComboBox1f.SelectedIndexChanged, ToolStripComboBox3f.SelectedIndexChanged, ToolStripComboBox4f.SelectedIndexChanged, ToolStripComboBox5f.SelectedIndexChanged, ToolStripComboBox6f.SelectedIndexChanged, ToolStripComboBox7f.SelectedIndexChanged, ToolStripComboBox8f.SelectedIndexChanged, ToolStripComboBox9.SelectedIndexChanged, ToolStripComboBox10.SelectedIndexChanged, ToolStripComboBox6c.SelectedIndexChanged, ToolStripComboBox7c.SelectedIndexChanged, ToolStripComboBox8c.SelectedIndexChanged
        Dim combo As ToolStripComboBox = sender
        If combo.SelectedIndex = 0 Then Exit Sub
        For Each c As Object() In campos_f()
            ' Column 2 holds the face box and column 3 the size box, so picking in
            ' ToolStripComboBox3f sets t_fuen_n_fact and picking in ToolStripComboBox4f sets
            ' tama_fuen_n_fact.
            If c(2) Is sender Then My.Settings("t_fuen_" & c(4)) = combo.SelectedItem.ToString
            If c(3) Is sender Then My.Settings("tama_fuen_" & c(4)) = combo.SelectedItem.ToString
            ' Each handled box sits in exactly one row, so at most one label gets a new Font per
            ' change.
            If c(2) Is sender Or c(3) Is sender Then
                My.Settings.Save()
                Try
                    ' Both stored settings build the Font, so a new size keeps the stored face; a
                    ' size text that CSng cannot read throws, and the empty Catch leaves the
                    ' label's font as it was.
                    c(0).Font = New Drawing.Font(CStr(My.Settings("t_fuen_" & c(4))), CSng(My.Settings("tama_fuen_" & c(4))))
                Catch
                End Try
            End If
        Next
    End Sub

    Private Sub combo_f_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripComboBox1f.Click, ToolStripComboBox2f.Click, ToolStripComboBox3f.Click, ToolStripComboBox4f.Click, ToolStripComboBox5f.Click, ToolStripComboBox6f.Click, ToolStripComboBox7f.Click, ToolStripComboBox8f.Click, ToolStripComboBox9.Click, ToolStripComboBox10.Click, ToolStripComboBox7c.Click, ToolStripComboBox8c.Click
    End Sub

    ' "Cargar diseño": the list of saved layouts.
    Private Sub CargarDiseñoDeTarjetaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CargarDiseñoDeTarjetaToolStripMenuItem.Click
        Form1.llenardiseños()
    End Sub

    ' Print the company's account number after the total ("1") or not ("0"), as the invoice printouts read it.
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox2.CheckedChanged
        My.Settings.Impri_n_cuenta = If(CheckBox2.Checked, "1", "0")
        My.Settings.Save()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        ' Opens the drop-down on a click of the button itself.
        ToolStripButton4.ShowDropDown()
    End Sub

    Private Sub SeleccionarImpresoraDeFacturasToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SeleccionarImpresoraDeFacturasToolStripMenuItem.Click
        Dim pd As New PrintDialog
        If pd.ShowDialog() = DialogResult.OK Then
            ' Only the printer name is kept from the dialog.
            My.Settings.impresora_facturas = pd.PrinterSettings.PrinterName
            My.Settings.Save()
            impre.Text = My.Settings.impresora_facturas
        End If
    End Sub

    ' Test print of the layout (prt_PrintPage) on the invoice printer.
    Private Sub ImprimirPruebaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImprimirPruebaToolStripMenuItem.Click
        Dim prt As New PrintDocument()
        ' With no saved printer, the new PrintDocument keeps the system default printer.
        If My.Settings.impresora_facturas <> "" Then prt.PrinterSettings.PrinterName = My.Settings.impresora_facturas
        ' Each test print uses a fresh document with this single handler attached.
        AddHandler prt.PrintPage, AddressOf prt_PrintPage
        Try
            prt.Print()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
