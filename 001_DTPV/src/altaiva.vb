''' <summary>
''' New tax type: code (next free, from tipos_de_iva) and its rate.
''' </summary>
Public Class altaiva

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(tipo_iva.Text) Then
            MsgBox("Introduzca el Tipo de IVA, por favor")
            Exit Sub
        End If
        Form1.tabla_sql("INSERT INTO tipos_de_iva (ID, tipo) VALUES (@id, @t)", "@id", cod.Text, "@t", tipo_iva.Text)
        Form1.llenar_ivas_ivas()
        tipo_iva.Text = ""
        cod.Text = Form1.ultiva()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
