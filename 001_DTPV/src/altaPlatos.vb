' A form for editing the ingredients of a dish: it hands saving to Form1's routine, lets the user
' pick an ingredient row from DataGrid4, and deletes that row from the ingredientes_platos table
' over Form1's shared MySQL connection. Every grid click handler copies the first cell of the
' clicked row into the seleccionado label. The delete button reads that label back, treating "-"
' as no selection, then resets it and asks Form1 to redraw the grid.
Imports MySql.Data
Imports MySql.Data.MySqlClient.MySqlConnection
Imports System.Data.OleDb
Public Class altaPlatos

    Private Sub altaPlatos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ComboBox12_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox12.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged

    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' Hide keeps this form instance alive, so it can be shown again with its controls as they
        ' were.
        Me.Hide()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click


        ' Saving is done entirely by Form1's routine; this button only triggers it.
        Form1.Guardar_ingre_plato()



    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cant.KeyPress
        Dim Key As Short

        Key = Asc(e.KeyChar)

        ' SoloNumeros returns 0 for a rejected key, and marking the event handled keeps that
        ' character out of the cant box.
        Key = SoloNumeros(Key)

        If Key = 0 Then e.Handled = True
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles cant.TextChanged

    End Sub

    Private Sub DataGrid4_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick

        Dim id As Object
        ' A header click reports RowIndex -1, and this guard stops Rows(-1) from being read.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim cadena As Object = Me.DataGrid4.Rows(e.RowIndex).Cells(0).Value


        ' A row whose first cell reads as empty text leaves the current selection unchanged.
        If cadena.ToString = "" Then
            Exit Sub
        End If

        id = Me.DataGrid4.Rows(e.RowIndex).Cells(0).Value

        ' Str puts a leading space before non-negative numbers, so id 12 shows as " 12", and
        ' Button6 sends that text unchanged as @id.
        seleccionado.Text = Str(id)

    End Sub

    ''' <summary>
    ''' Same selection logic as CellClick, repeated for content clicks and double clicks so each of
    ''' these gestures selects the row.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick

        Dim id As Object
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim cadena As Object = Me.DataGrid4.Rows(e.RowIndex).Cells(0).Value


        If cadena.ToString = "" Then
            Exit Sub
        End If

        id = Me.DataGrid4.Rows(e.RowIndex).Cells(0).Value

        seleccionado.Text = Str(id)

    End Sub

    Private Sub DataGrid4_CellContentDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick

        Dim id As Object
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim cadena As Object = Me.DataGrid4.Rows(e.RowIndex).Cells(0).Value


        If cadena.ToString = "" Then
            Exit Sub
        End If

        id = Me.DataGrid4.Rows(e.RowIndex).Cells(0).Value

        seleccionado.Text = Str(id)

    End Sub

    Private Sub DataGrid4_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick

        Dim id As Object
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim cadena As Object = Me.DataGrid4.Rows(e.RowIndex).Cells(0).Value


        If cadena.ToString = "" Then
            Exit Sub
        End If

        id = Me.DataGrid4.Rows(e.RowIndex).Cells(0).Value

        seleccionado.Text = Str(id)
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Dim STR As String
        Dim cmd As MySql.Data.MySqlClient.MySqlCommand


        ' "-" is the no-selection marker that is set again after each delete.
        If seleccionado.Text = "-" Then
            MsgBox("Seleccione Ingrediente de la lista", MsgBoxStyle.OkOnly)
        Else

            ' The shared connection is closed first so that Open runs on a closed connection.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If

            Try
                Form1.dbCon.Open()
            Catch myerror As MySql.Data.MySqlClient.MySqlException
                MsgBox(myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                ' If the connection fails, the message is shown and passed to Form1's error
                ' handler, and nothing is deleted.
                Exit Sub
            End Try

            STR = "DELETE FROM ingredientes_platos WHERE id = @id;"

            cmd = New MySql.Data.MySqlClient.MySqlCommand
            cmd.CommandText = STR
            cmd.CommandType = CommandType.Text
            ' The id is bound as a parameter rather than joined into the SQL text.
            cmd.Parameters.AddWithValue("@id", seleccionado.Text)
            cmd.Connection = Form1.dbCon
            cmd.ExecuteNonQuery()

            seleccionado.Text = "-"
            ' The grid is redrawn so the deleted row no longer appears in it.
            Form1.showgrid_ingredientes_plato()
        End If
    End Sub
End Class
