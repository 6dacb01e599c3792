''' <summary>
''' Changes the rate of the tax type that IVAs put in cod.
''' </summary>
Public Class Modificar_IVA

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(tipo_iva.Text) Then
            MsgBox("Introduzca el Tipo de IVA, por favor")
            Exit Sub
        End If
        Form1.tabla_sql("UPDATE tipos_de_iva SET tipo = @t WHERE ID = @id", "@id", cod.Text, "@t", tipo_iva.Text)
        Form1.llenar_ivas_ivas()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
