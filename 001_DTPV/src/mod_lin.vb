''' <summary>
''' Changes description, quantity and amount of the selected line of the current ticket.
''' </summary>
Public Class mod_lin

    ''' <summary>
    ''' Rejects a non-numeric quantity or amount before anything is written, so the update below
    ''' only sees numbers that IsNumeric accepts.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(cant.Text) Or Not IsNumeric(importe.Text) Then
            MsgBox("Cantidad e importe deben ser números", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Each ticket has its own lines table, named from tpv's terminal, session and ticket
        ' numbers. The name is joined into the SQL text, not passed as a parameter.
        Dim tabla As String = "temp_linea_" & tpv.Ntpv.Text & "_" & tpv.Nsesion.Text & "_" & tpv.Nticket.Text
        ' The row changed is the one whose id is in the first cell of tpv's current grid row.
        Form1.tabla_sql("UPDATE " & tabla & " SET articulo = @a, cant = @c, importe = @i WHERE id = @id", "@a", Desc.Text, "@c", cant.Text, "@i", importe.Text, "@id", tpv.DataGridView1.CurrentRow.Cells(0).Value)
        Hide() : DialogResult = DialogResult.OK
        tpv.actualizar_ticket()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Hide() : DialogResult = DialogResult.OK
    End Sub
End Class
