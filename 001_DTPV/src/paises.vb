''' <summary>
''' The list of countries. A screen that wants a country sets reclamado_por to itself, fills the
''' list with Form1.llenar_paises_paises, presets respuesta and opens it with ShowDialog: a
''' double-click (or Aceptar) on a row puts its code, four digits ("0007"), in respuesta and
''' closes. Opened from the menu (reclamado_por is itself) it lists, adds and modifies countries.
''' </summary>
Public Class paises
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
        alta_pais.cod_pais.Text = Form1.siguiente_codigo("paises", 4)
        alta_pais.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If a_modificar = "" Then
            MsgBox("Seleccione Pais a Modificar")
            Exit Sub
        End If
        modificar_pais.cod_pais.Text = a_modificar.PadLeft(4, "0"c)
        modificar_pais.pais.Text = desc_a_modificar
        modificar_pais.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
