''' <summary>
''' The amount counted in the drawer at the cash count, which compares it with what there should be.
''' </summary>
Public Class intro_imp_caja

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(TextBox1.Text) Then
            MsgBox("Introduzca un importe", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Hide() : DialogResult = DialogResult.OK
    End Sub
End Class
