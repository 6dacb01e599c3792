''' <summary>
''' The list of provinces of the country in cod_pais (all of them when it holds no country). A
''' screen that wants one sets reclamado_por to itself, puts the country code in cod_pais,
''' presets respuesta and opens it with ShowDialog; the list fills itself through
''' Form1.llenar_provincias_provincias when it shows. A double-click (or Aceptar) on a row puts
''' its code, four digits, in respuesta and closes.
''' </summary>
Public Class Provincias
    Public reclamado_por As Form = Me
    Public respuesta As String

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

    Private Sub Provincias_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Form1.llenar_provincias_provincias()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ALTA_PROVINCIA.cod_prov.Text = Form1.siguiente_codigo("provincias", 4)
        If Val(cod_pais.Text) > 0 Then ALTA_PROVINCIA.cod_pais.Text = cod_pais.Text
        ALTA_PROVINCIA.ShowDialog()
        Form1.llenar_provincias_provincias()
    End Sub

    Private Sub cod_pais_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_pais.TextChanged
        If Me.Visible Then Form1.llenar_provincias_provincias()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
