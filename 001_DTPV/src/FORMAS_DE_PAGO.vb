''' <summary>
''' The list of payment methods. A screen that wants one sets reclamado_por to itself, fills the
''' list with Form1.llenar_formas_depago_formas_de_pago, presets respuesta and opens it with
''' ShowDialog: a double-click (or Aceptar) on a row puts its code, four digits, in respuesta and
''' closes. Opened from the menu (reclamado_por is itself) it lists, adds and modifies them.
''' </summary>
Public Class FORMAS_DE_PAGO
    Public reclamado_por As Form = Me
    Public respuesta As String
    Public a_modificar As String = ""
    Public desc_a_modificar As String

    Private Sub DataGrid4_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If e.RowIndex < 0 Then Exit Sub
        a_modificar = Convert.ToString(DataGrid4.Rows(e.RowIndex).Cells(0).Value).Trim
        desc_a_modificar = Convert.ToString(DataGrid4.Rows(e.RowIndex).Cells(1).Value).Trim
    End Sub

    Private Sub DataGrid4_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex >= 0 Then elegir(e.RowIndex)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DataGrid4.CurrentRow IsNot Nothing Then elegir(DataGrid4.CurrentRow.Index)
    End Sub

    ''' <summary>
    ''' Answers only a caller that set reclamado_por; then reclamado_por goes back to Me, so the
    ''' caller is answered once.
    ''' </summary>
    Private Sub elegir(ByVal fila As Integer)
        Dim o As String = Convert.ToString(DataGrid4.Rows(fila).Cells(0).Value).Trim
        If o = "" Or reclamado_por Is Me Then Exit Sub
        respuesta = o.PadLeft(4, "0"c)
        reclamado_por = Me
        Me.Hide()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        alta_forma_De_pago.cod_fp.Text = Form1.siguiente_codigo("formas_de_pago", 4)
        alta_forma_De_pago.ShowDialog()
    End Sub

    ''' <summary>
    ''' The row's stored values ("1"/"2" deferral type and default receipts, "1"/"0" flags) set
    ''' the edit screen's options.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If a_modificar = "" Or DataGrid4.CurrentRow Is Nothing Then
            MsgBox("Seleccione Forma de Pago a Modificar")
            Exit Sub
        End If
        Dim c As DataGridViewCellCollection = DataGrid4.CurrentRow.Cells
        With modificar_formas_De_pago
            .cod_fp.Text = a_modificar.PadLeft(4, "0"c)
            .fp.Text = desc_a_modificar
            .t_apla_1.Checked = Convert.ToString(c(2).Value) = "1"
            .t_apla_2.Checked = Not .t_apla_1.Checked
            .r_p_def_1.Checked = Convert.ToString(c(3).Value) = "1"
            .r_p_def_2.Checked = Not .r_p_def_1.Checked
            .d_apla.Text = Convert.ToString(c(4).Value)
            .n_plazos.Text = Convert.ToString(c(5).Value)
            .i_apla.Text = Convert.ToString(c(6).Value)
            .pag_al_ven.Checked = Convert.ToString(c(7).Value) = "1"
            .p_metalico.Checked = Convert.ToString(c(8).Value) = "1"
            .ShowDialog()
        End With
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
