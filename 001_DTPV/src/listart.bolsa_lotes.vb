' Handlers on the listart form that manage the lines of a lot and show or hide two price tab
' pages. Key filters on the pbt*imp_vari and pbt*cr boxes drop any key for which SoloNumeros
' returns 0. Clicks on DataGrid4 copy the chosen row into id_lote, id_Art, desc_art and cant_Art.
' Button33 then deletes that lot line and Button32 writes its edited quantity, both through the
' shared Form1.dbCon connection. Each button then reloads the grid with
' Form1.showgrid_lote_list_art(cod.Text) and resets the fields, where "-" in id_lote means no line
' is selected.
Imports MySql.Data.MySqlClient
Partial Public Class listart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asc turns the typed character into its code, which SoloNumeros maps; a result of 0 sets
    ''' e.Handled so the TextBox never receives the key, while any other result lets the original
    ''' key through unchanged.
    ''' </summary>
    Private Sub pbt3imp_vari_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt3imp_vari.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Same filter as pbt3imp_vari; every imp_vari and cr box has its own copy, so changing which
    ''' keys are accepted means editing every handler or only SoloNumeros.
    ''' </summary>
    Private Sub pbt4imp_vari_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt4imp_vari.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt5imp_vari_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt5imp_vari.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt6imp_vari_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt6imp_vari.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt7imp_vari_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt7imp_vari.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt8imp_vari_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt8imp_vari.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt9imp_vari_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt9imp_vari.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' The cr boxes from pbt1cr to pbt9cr use the identical filter, including pbt1cr and pbt2cr,
    ''' which have no imp_vari counterpart here.
    ''' </summary>
    Private Sub pbt1cr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt1cr.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt2cr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt2cr.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt3cr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt3cr.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt4cr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt4cr.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt5cr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt5cr.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt6cr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt6cr.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt7cr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt7cr.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt8cr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt8cr.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    Private Sub pbt9cr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pbt9cr.KeyPress
        Dim Asc1 As Short
        Asc1 = Asc(e.KeyChar)
        Asc1 = SoloNumeros(Asc1)
        If Asc1 = 0 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Assigning Precio as Parent puts TabPage31 back among Precio's pages, and assigning Nothing
    ''' takes it out, so the checkbox alone decides whether the page is visible.
    ''' </summary>
    Private Sub CheckBox20_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20.CheckedChanged
        If CheckBox20.Checked = True Then
            With TabPage31
                .Parent = Precio
            End With
        Else
            With TabPage31
                .Parent = Nothing
            End With
        End If
        ' The lot grid is reloaded on both checking and unchecking, always for the article code
        ' currently in cod.
        Form1.showgrid_lote_list_art(cod.Text)
    End Sub
    ''' <summary>
    ''' ShowDialog blocks this handler until the search window is closed.
    ''' </summary>
    Private Sub Button34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button34.Click
        Busc_list_Art_lote.ShowDialog()
    End Sub
    ''' <summary>
    ''' Fills the selection fields from the clicked row; the id column is read first so an empty row
    ''' cannot overwrite the "-" marker.
    ''' </summary>
    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        ' Header cells report RowIndex -1, and indexing Rows with it would throw.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim id_lote_fila As Object
        id_lote_fila = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        ' A row whose first cell is empty, such as the grid's blank new row, is ignored, so the
        ' previous selection stays in place.
        If id_lote_fila Is Nothing OrElse id_lote_fila.ToString = "" Then
            Exit Sub
        End If
        ' Relies on the grid column order being lot id, article id, description and quantity; the
        ' delete and update buttons read these four fields, so a change to the grid layout must be
        ' matched here and in the three handlers below.
        id_lote.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(0).Value, String)
        id_Art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(1).Value, String)
        desc_art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(2).Value, String)
        cant_Art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(3).Value, String)
    End Sub
    ''' <summary>
    ''' Duplicate of the CellClick logic; a click on cell content can raise both events, which just
    ''' writes the same four values twice.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim id_lote_fila As Object
        id_lote_fila = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If id_lote_fila Is Nothing OrElse id_lote_fila.ToString = "" Then
            Exit Sub
        End If
        id_lote.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(0).Value, String)
        id_Art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(1).Value, String)
        desc_art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(2).Value, String)
        cant_Art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(3).Value, String)
    End Sub
    ''' <summary>
    ''' Double-clicking content selects the row the same way, so the selection does not depend on
    ''' which mouse event fires.
    ''' </summary>
    Private Sub DataGrid4_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim id_lote_fila As Object
        id_lote_fila = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If id_lote_fila Is Nothing OrElse id_lote_fila.ToString = "" Then
            Exit Sub
        End If
        id_lote.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(0).Value, String)
        id_Art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(1).Value, String)
        desc_art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(2).Value, String)
        cant_Art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(3).Value, String)
    End Sub
    ''' <summary>
    ''' Fourth copy of the row-to-fields mapping, kept identical to the ones above.
    ''' </summary>
    Private Sub DataGrid4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim id_lote_fila As Object
        id_lote_fila = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If id_lote_fila Is Nothing OrElse id_lote_fila.ToString = "" Then
            Exit Sub
        End If
        id_lote.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(0).Value, String)
        id_Art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(1).Value, String)
        desc_art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(2).Value, String)
        cant_Art.Text = CType(DataGrid4.Rows(e.RowIndex).Cells(3).Value, String)
    End Sub
    ''' <summary>
    ''' Deletes the selected lot line after a Yes/No confirmation.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button33.Click
        ' "-" is the value the fields are reset to after each delete or update, so a row has to be
        ' clicked again before another action.
        If id_lote.Text = "-" Then

            ' Message language comes from My.Settings.idioma; any value other than "1", "2" or "3"
            ' falls back to the Spanish text.
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione el Linea a Eliminar")
                Case "2"
                    MsgBox("Sélectionnez l'élément à supprimer")

                Case "3"
                    MsgBox("Select the item to delete")
                Case Else
                    MsgBox("Seleccione el Linea a Eliminar")
            End Select

            Exit Sub
        Else
            ' The lot id is taken from id_lote, column 0 of the clicked row; id_Art and desc_art
            ' only feed the confirmation text.
            Dim id As String = id_lote.Text
            If MessageBox.Show("¿Esta seguro de que desea eliminar la linea " + desc_art.Text + " con ID " + id_Art.Text + " del lote ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes Then
                ' The shared connection is closed before opening, so Open starts from a closed
                ' state even if an earlier operation left it open.
                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                ' When opening fails the error is shown and the handler returns before any command
                ' runs, so the selection fields stay filled.
                Try
                    Form1.dbCon.Open()
                Catch ex As MySqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                ' The id goes in as the @id parameter rather than being joined into the SQL text.
                Dim del As String = "DELETE FROM lotes WHERE id = @id;"
                Dim cmd_del As New MySqlCommand
                cmd_del.CommandText = del
                cmd_del.CommandType = CommandType.Text
                cmd_del.Connection = Form1.dbCon
                cmd_del.Parameters.AddWithValue("@id", id)
                ' Finally closes the connection and disposes the command even when ExecuteNonQuery
                ' throws; the exception still leaves the handler, so the message, refresh and
                ' reset below are skipped.
                Try
                    cmd_del.ExecuteNonQuery()
                Finally
                    Form1.dbCon.Close()
                    cmd_del.Dispose()
                End Try
                ' The affected row count is not read, so this message appears whenever the command
                ' ran without an exception.
                MsgBox("Datos Borrados.")
                ' Refreshing before clearing the fields means the grid no longer lists the deleted
                ' line once the selection is reset.
                Form1.showgrid_lote_list_art(cod.Text)
                id_lote.Text = "-"
                id_Art.Text = "-"
                desc_art.Text = "-"
                ' The quantity field is reset to an empty string, while the other three get the
                ' "-" marker.
                cant_Art.Text = ""
            Else

            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the quantity currently typed in cant_Art to the selected lot line, following the same
    ''' selection check, confirmation and connection handling as the delete button.
    ''' </summary>
    Private Sub Button32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button32.Click
        If id_lote.Text = "-" Then
            ' Uses the same language choice by My.Settings.idioma with the Spanish fallback as the
            ' delete button.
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
            Exit Sub
        Else
            Dim id As String = id_lote.Text
            If MessageBox.Show("¿Esta seguro de que desea Modificar la cantidad de la linea " + desc_art.Text + " con ID " + id_Art.Text + " del lote ?", "D-TPV - Modificación de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes Then
                If Not Form1.dbCon Is Nothing Then
                    Form1.dbCon.Close()
                End If
                Try
                    Form1.dbCon.Open()
                Catch ex As MySqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                ' Only cant_articulo_lote changes; the row is matched by the lot id held in
                ' id_lote.
                Dim sql_lote As String = "update lotes set cant_articulo_lote=@cant where id = @id;"

                Dim cmd_lote As New MySqlCommand
                cmd_lote.CommandText = sql_lote
                cmd_lote.CommandType = CommandType.Text
                cmd_lote.Connection = Form1.dbCon
                ' The value is the text of cant_Art as it stands, so the user edits it after
                ' clicking a row and before pressing the button.
                cmd_lote.Parameters.AddWithValue("@cant", cant_Art.Text)
                cmd_lote.Parameters.AddWithValue("@id", id)
                ' As with delete, Finally releases the connection and command, and an exception
                ' from the update skips the refresh and reset.
                Try
                    cmd_lote.ExecuteNonQuery()
                Finally
                    Form1.dbCon.Close()
                    cmd_lote.Dispose()
                End Try

                ' No confirmation message is shown after the update; the reloaded grid is the only
                ' sign that it took effect.
                Form1.showgrid_lote_list_art(cod.Text)
                id_lote.Text = "-"
                id_Art.Text = "-"
                desc_art.Text = "-"
                cant_Art.Text = ""
            Else

            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows or hides TabPage30 in Precio in the same way as CheckBox20, but does not reload the
    ''' lot grid.
    ''' </summary>
    Private Sub CheckBox21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox21.CheckedChanged
        If CheckBox21.Checked = True Then
            With TabPage30
                .Parent = Precio
            End With
        Else
            With TabPage30
                .Parent = Nothing
            End With
        End If
    End Sub

    Private Sub CheckBox19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox19.CheckedChanged

    End Sub
    Private Sub tpc9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpc9.TextChanged

    End Sub
End Class
