''' <summary>
''' mod_Art_cod_bar: deleting the article shown, and the first family row (its colour, the label
''' rf1 that repeats it, nfam with its number).
''' </summary>
Partial Public Class mod_Art_cod_bar
    Inherits Form

    ''' <summary>Deletes the article shown (cod) after a confirmation, then closes the screen.</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If cod.Text = "" Then Exit Sub
        If MessageBox.Show("¿Esta seguro de que desea Eliminar el Articulo " & desc.Text & " con ID " & cod.Text & " ?", "D-TPV - Eliminación de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Form1.tabla_sql("DELETE FROM articulos WHERE id = @id", "@id", Val(cod.Text))
        Me.Hide()
    End Sub

    Private Sub fam1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles fam1.SelectedIndexChanged
        If fam1.SelectedIndex = 0 Then
            fam1.BackColor = Color.LightCoral
        Else
            fam1.BackColor = Color.White
        End If
    End Sub

    Private Sub fam1_TextChanged(sender As Object, e As EventArgs) Handles fam1.TextChanged
        rf1.Text = fam1.Text
    End Sub

    Private Sub rf1_Click(sender As Object, e As EventArgs) Handles rf1.Click

    End Sub

    Private Sub s1_Click(sender As Object, e As EventArgs) Handles s1.Click
        nfam.Text = Val(fam1.Text)
    End Sub
End Class
