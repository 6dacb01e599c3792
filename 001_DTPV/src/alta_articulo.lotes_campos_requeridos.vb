' Handles lot-line editing and required-field cues on the article entry form. Double-clicking a
' row of DataGrid4 copies its lot ID, article ID, description and quantity into id_lote, id_Art,
' desc_art and cant_Art. Button26 then writes the edited quantity back to the lotes table through
' the shared Form1.dbCon connection, reloads the grid and resets those fields to their "-"
' placeholders. The remaining handlers limit MR to digits and recolour fam1, desc and Button6 so
' unfilled required inputs stand out.
Imports MySql.Data.MySqlClient

Partial Public Class alta_articulo
    Inherits System.Windows.Forms.Form

    Private Sub DataGrid4_CellContentDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick
        If e.RowIndex < 0 Then
            '-1 se pulsa en el nombre de la columna en vez de una celda
            Exit Sub
        Else
            Dim id_lote_fila As Object = _
                DataGrid4.Rows(e.RowIndex).Cells(0).Value
            ' A row with no lot ID, such as an empty row, is ignored, so the fields keep their
            ' current selection.
            If id_lote_fila Is Nothing OrElse id_lote_fila.ToString = "" Then
                Exit Sub
            End If
            ' Columns are read by position: 0 is the lot ID, 1 the article ID, 2 the description
            ' and 3 the quantity. Reordering the grid's columns would load the wrong fields.
            id_lote.Text = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            id_Art.Text = DataGrid4.Rows(e.RowIndex).Cells(1).Value
            desc_art.Text = DataGrid4.Rows(e.RowIndex).Cells(2).Value
            cant_Art.Text = DataGrid4.Rows(e.RowIndex).Cells(3).Value
        End If
    End Sub

    '==========
    'SELECCION DE LINEAS
    Private Sub DataGrid4_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        ' This repeats the content double-click logic, so a double-click anywhere in the cell
        ' selects the line, not only a double-click on its content.
        If e.RowIndex < 0 Then
            '-1 se pulsa en el nombre de la columna en vez de una celda
            Exit Sub
        Else
            Dim id_lote_fila As Object = _
                DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If id_lote_fila Is Nothing OrElse id_lote_fila.ToString = "" Then
                Exit Sub
            End If
            id_lote.Text = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            id_Art.Text = DataGrid4.Rows(e.RowIndex).Cells(1).Value
            desc_art.Text = DataGrid4.Rows(e.RowIndex).Cells(2).Value
            cant_Art.Text = DataGrid4.Rows(e.RowIndex).Cells(3).Value
        End If

    End Sub
    Private Sub Button26_Click(sender As System.Object, e As System.EventArgs) Handles Button26.Click
        ' id_lote holds "-" while no line is selected, which is the state it returns to after each
        ' update.
        If id_lote.Text = "-" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione el Linea a Modificar")
                Case "2"
                    MsgBox("Sélectionnez l'élément à supprimer")
                Case "3"
                    MsgBox("Select the item to delete")
                Case Else
                    MsgBox("Seleccione el Linea a Eliminar")
            End Select
        Else
            Dim id As String
            id = id_lote.Text
            ' The update runs only when the user answers Yes; answering No leaves the database and
            ' fields untouched.
            If MessageBox.Show("¿Esta seguro de que desea Modificar la cantidad de la linea " & desc_art.Text & " con ID " & id_Art.Text & " del lote ?", "D-TPV - Modificación de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

                ' dbCon is shared with other forms. Closing it first avoids the exception Open
                ' raises on a connection that is already open.
                If Form1.dbCon IsNot Nothing Then
                    Form1.dbCon.Close()
                End If
                Try
                    Form1.dbCon.Open()
                Catch ex As MySqlException
                    MsgBox(ex.Message)
                    ' If the connection can't be opened, the update is abandoned and the selected
                    ' line stays in the fields.
                    Exit Sub
                End Try
                ' The quantity and lot ID are sent as parameters rather than being concatenated
                ' into the SQL text.
                Dim SqlQuery As String = "update lotes set cant_articulo_lote=@cant where id = @id;"
                Dim myCommand As New MySqlCommand
                myCommand.CommandText = SqlQuery
                myCommand.Parameters.AddWithValue("@cant", cant_Art.Text)
                myCommand.Parameters.AddWithValue("@id", id)
                myCommand.CommandType = CommandType.Text
                myCommand.Connection = Form1.dbCon
                Try
                    myCommand.ExecuteNonQuery()
                Finally
                    Form1.dbCon.Close()
                    myCommand.Dispose()
                End Try
                ' Reloading the grid for the article in cod shows the new quantity. Clearing the
                ' fields then forces a fresh selection before the next edit.
                Form1.showgrid_lote_alta_art(cod.Text)
                id_lote.Text = "-"
                id_Art.Text = "-"
                desc_art.Text = "-"
                cant_Art.Text = ""
            Else
            End If
        End If

    End Sub

    Private Sub MR_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MR.KeyPress
        Dim NumKeyAscii As Short
        NumKeyAscii = Asc(e.KeyChar)
        ' A zero result from Modsolonumeros.SoloNumeros marks the key as rejected. Setting Handled
        ' keeps that character out of MR.
        NumKeyAscii = Modsolonumeros.SoloNumeros(NumKeyAscii)
        If NumKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub fam1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles fam1.SelectedIndexChanged
        ' Index 0 counts as no family chosen, so the list is tinted to flag the required field.
        If fam1.SelectedIndex = 0 Then
            fam1.BackColor = Color.LightCoral
        Else
            fam1.BackColor = Color.White
        End If
    End Sub

    Private Sub desc_TextChanged(sender As Object, e As System.EventArgs) Handles desc.TextChanged
        ' An empty description is tinted light coral until text is typed.
        If desc.Text = "" Then
            desc.BackColor = Color.LightCoral
        Else
            desc.BackColor = Color.White
        End If
    End Sub

    Private Sub pag_TextChanged(sender As Object, e As System.EventArgs) Handles pag.TextChanged
        ' Button6 stays red until both pag and pos have text. The same test in pos_TextChanged
        ' lets an edit to either box update it.
        If pag.Text <> "" And pos.Text <> "" Then
            Button6.ForeColor = Color.Black
        Else
            Button6.ForeColor = Color.Red
        End If
    End Sub

    Private Sub pos_TextChanged(sender As Object, e As System.EventArgs) Handles pos.TextChanged
        If pag.Text <> "" And pos.Text <> "" Then
            Button6.ForeColor = Color.Black
        Else
            Button6.ForeColor = Color.Red
        End If
    End Sub

    Private Sub Label130_Click(sender As System.Object, e As System.EventArgs)

    End Sub
End Class
