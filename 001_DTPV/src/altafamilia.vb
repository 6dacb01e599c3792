''' <summary>
''' New family: code (next free, from familias), description, group and tax type.
''' </summary>
Public Class altafamilia

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If desc.Text = "" Then
            MsgBox("Introduzca Descripcion de la Familia, por favor")
            Exit Sub
        End If
        ' Val turns a group text with no leading number into 0, and the tax type stored is the
        ' combo's position, which is -1 when nothing is selected.
        Form1.tabla_sql("INSERT INTO familias (id, descripcion, grupo, iva) VALUES (@id, @d, @g, @i)", "@id", cod.Text, "@d", desc.Text, "@g", CStr(Val(grupo.Text)), "@i", CStr(iva.SelectedIndex))
        Form1.llenarfamilias()
        desc.Text = ""
        ' The form stays open, with the next code from Form1.ultfam ready for another entry.
        cod.Text = Form1.ultfam
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
