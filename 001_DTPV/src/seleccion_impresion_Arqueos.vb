''' <summary>
''' Choice of a closed session to reprint its cash count (tpv.Imprimir_arqueo_re reads from here the
''' session, the shop, the till, the shop's description and the deviation).
''' </summary>
Public Class seleccion_impresion_Arqueos
    Public _nsesion As String = ""

    Private Sub seleccion_impresion_Arqueos_Load(sender As Object, e As EventArgs) Handles Me.Load
        DataGrid1.DataSource = Form1.tabla_sql("SELECT id, local, tpv, fecha_apertura, fecha_cierre, hora_cierre FROM sesiones WHERE abierta = '0' ORDER BY id DESC")
    End Sub

    Private Sub DataGrid1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim f = DataGrid1.Rows(e.RowIndex)
        _nsesion = f.Cells(0).Value.ToString
        sesion_arqueo.Text = _nsesion
        ellocal_.Text = f.Cells(1).Value.ToString
        latpv_.Text = f.Cells(2).Value.ToString
        Form1.fecha_de_arqueo_reimprimido = f.Cells(4).Value.ToString
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If _nsesion = "" Then
            MsgBox("Seleccione una sesión", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        tpv.sesion_arqueo.Text = _nsesion
        tpv.sacar_ventas_sesion()
        tpv.Imprimir_arqueo_re()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Hide()
    End Sub
End Class
