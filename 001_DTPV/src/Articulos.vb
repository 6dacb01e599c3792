''' <summary>
''' The article picker. The caller sets reclamado_por to itself, fills the list with
''' Form1.llenararticulos_nuevo, presets the answers and sets ORIGEN ("CLIENTES" for sales
''' documents, "PROVEEDOR" for purchases) before ShowDialog. A double-click (or Aceptar) on a
''' row gives back its id, description, reference, price without VAT (the sale price ps1, or the
''' purchase price psp when ORIGEN is "PROVEEDOR") and its VAT type (the index into the iva
''' lists), and closes. Closing without a choice leaves the preset answers.
''' </summary>
Public Class Articulos
    Public reclamado_por As Form = Me
    Public ORIGEN As String = ""
    Public respuesta_id As String
    Public respuesta_desc As String
    Public respuesta_ref As String
    Public respuesta_precio_sin_iva As String
    Public respuesta_tipo_iva As String

    Private Sub DataGrid4_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex >= 0 Then elegir(e.RowIndex)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DataGrid4.CurrentRow IsNot Nothing Then elegir(DataGrid4.CurrentRow.Index)
    End Sub

    ''' <summary>
    ''' Grid columns as Form1.llenararticulos_nuevo selects them: id, referencia, descripcion,
    ''' ps1, psp, iva.
    ''' </summary>
    Private Sub elegir(ByVal fila As Integer)
        Dim c As DataGridViewCellCollection = DataGrid4.Rows(fila).Cells
        If Convert.ToString(c(0).Value) = "" Or reclamado_por Is Me Then Exit Sub
        respuesta_id = Convert.ToString(c(0).Value)
        respuesta_ref = Convert.ToString(c(1).Value)
        respuesta_desc = Convert.ToString(c(2).Value)
        If ORIGEN = "PROVEEDOR" Then
            respuesta_precio_sin_iva = Convert.ToString(c(4).Value)
        Else
            respuesta_precio_sin_iva = Convert.ToString(c(3).Value)
        End If
        respuesta_tipo_iva = Convert.ToString(c(5).Value)
        reclamado_por = Me
        Me.Hide()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
