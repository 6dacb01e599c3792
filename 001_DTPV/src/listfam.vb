''' <summary>
''' Edits the family whose code familias puts in cod; Timer1 loads it once the window is up.
''' </summary>
Public Class listfam

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        cargar()
    End Sub

    ''' <summary>Shows the stored description, group and tax type of the family in cod.</summary>
    Sub cargar()
        Dim t = Form1.tabla_sql("SELECT descripcion, grupo, iva FROM familias WHERE id = @id", "@id", cod.Text)
        If t.Rows.Count = 0 Then Exit Sub
        desc.Text = t.Rows(0)("descripcion").ToString
        grupo.SelectedIndex = -1
        For i As Integer = 0 To grupo.Items.Count - 1
            If Val(grupo.Items(i)) = Val(t.Rows(0)("grupo").ToString) Then grupo.SelectedIndex = i
        Next
        If Val(t.Rows(0)("iva").ToString) < iva.Items.Count Then iva.SelectedIndex = Val(t.Rows(0)("iva").ToString)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If desc.Text = "" Then
            MsgBox("Introduzca Descripcion de la Familia, por favor")
            Exit Sub
        End If
        Form1.tabla_sql("UPDATE familias SET descripcion = @d, grupo = @g, iva = @i WHERE id = @id", "@id", cod.Text, "@d", desc.Text, "@g", CStr(Val(grupo.Text)), "@i", CStr(iva.SelectedIndex))
        Form1.llenarfamilias()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
