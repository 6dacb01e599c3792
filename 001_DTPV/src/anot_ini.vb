''' <summary>
''' The money in the drawer: typed as the session's opening note (Form1.abrir_sesion writes it as
''' the drawer's balance) or shown by "Ver Saldo Caja", where Aceptar writes nothing.
''' </summary>
Public Class anot_ini

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(TextBox1.Text) Then
            MsgBox("Introduzca un importe", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Hide() : DialogResult = DialogResult.OK
    End Sub
End Class
