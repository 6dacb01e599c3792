''' <summary>
''' Handles its base class's Load event with a handler that runs no code.
''' </summary>
Public Class alta_Factura_cliente_gestion

    Private Sub alta_Factura_cliente_gestion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
