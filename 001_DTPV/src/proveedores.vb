''' <summary>
''' The list of suppliers. A screen that wants one sets reclamado_por to itself, fills the list
''' with Form1.llenar_PROVEEDORES, presets respuesta and opens it with ShowDialog: a double-click
''' (or Aceptar) on a row puts its code, six digits ("000007"), in respuesta and closes.
''' </summary>
Public Class proveedores
    Public reclamado_por As Form = Me
    Public respuesta As String

    Private Sub DataGrid4_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex >= 0 Then elegir(e.RowIndex)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DataGrid4.CurrentRow IsNot Nothing Then elegir(DataGrid4.CurrentRow.Index)
    End Sub

    Private Sub elegir(ByVal fila As Integer)
        Dim o As String = Convert.ToString(DataGrid4.Rows(fila).Cells(0).Value).Trim
        If o = "" Or reclamado_por Is Me Then Exit Sub
        respuesta = o.PadLeft(6, "0"c)
        reclamado_por = Me
        Me.Hide()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
