' Lists supplier delivery notes and lets the user add, modify or delete them. Clicking a grid row
' stores that note's code and description in shared fields. The modify and delete handlers refuse
' to run until a row has been clicked. Add and modify fill a dialog form's lookup lists and lines
' through Form1's fill routines, then show it modally. Delete removes the note's lines and then
' its header inside one transaction, and reloads the list afterwards.
Imports MySql.Data.MySqlClient

Public Class Albaranes_a_proveedores
    Public reclamado_por As Form = Me
    Public respuesta_desc As String
    Public respuesta_ref As String
    Public respuesta_precio_sin_iva As String
    Public respuesta_tipo_iva As String
    Public respuesta_id As String
    ''' <summary>
    ''' An empty string means no note is selected; Modify and Delete check for it, and a successful
    ''' delete sets it back to empty.
    ''' </summary>
    Public a_modificar As String = ""
    Public desc_a_modificar As String

    ''' <summary>
    ''' Sets the new note's code from Form1.ultalbaran before loading lines, because the lines are
    ''' looked up by that textbox's text; ShowDialog blocks here until the dialog closes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, ToolStripMenuItem1.Click
        Form1.llenar_proveedores_alta_albaran_a_prove()
        alta_albaran_a_proveedores.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
        Form1.llenar_formas_de_pago_Alta_albaran_prove()

        alta_albaran_a_proveedores.cod_albaran.Text = Form1.ultalbaran
        Form1.llenar_locales_Alta_albaran_prove()
        Form1.llenar_divisAS_alta_albaran_prove()
        Form1.llenar_lineas_albaran_A_PROVEEDORES(alta_albaran_a_proveedores.cod_albaran.Text)
        alta_albaran_a_proveedores.ShowDialog()

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Header clicks give RowIndex -1 and are ignored; a row with an empty first cell also leaves
    ''' the previous selection in place.
    ''' </summary>
    Private Sub DataGrid4_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        Dim cod As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If (cod Is Nothing OrElse cod.ToString = "") Then
            Exit Sub
        End If
        ' Str puts a leading space before a non-negative number, so Trim is needed; for example 42
        ' becomes " 42" and then "42".
        a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
        a_modificar = a_modificar.Trim
        desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        desc_a_modificar = desc_a_modificar.Trim

    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic, so clicking a cell's content also records the selection.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        Dim cod As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If (cod Is Nothing OrElse cod.ToString = "") Then
            Exit Sub
        End If
        a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
        a_modificar = a_modificar.Trim
        desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        desc_a_modificar = desc_a_modificar.Trim
    End Sub

    Private Sub DataGrid4_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick

    End Sub

    ''' <summary>
    ''' The code is written before the lines are loaded because the loader reads it from the
    ''' textbox; Timer1 is enabled before ShowDialog so it runs while the dialog is open.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click, ToolStripMenuItem2.Click
        If (a_modificar = "") Then
            MsgBox("Seleccione Albaran a Modificar")
            Exit Sub
        End If
        Modificar_Albaran_a_Proveedores.cod_albaran.Text = a_modificar
        Form1.llenar_proveedores_mod_albaran_a_prove()
        Modificar_Albaran_a_Proveedores.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
        Form1.llenar_formas_de_pago_mod_albaran_prove()
        Form1.llenar_locales_mod_albaran_prove()
        Form1.llenar_divisAS_mod_albaran_prove()
        Form1.llenar_lineas_mod_albaran_A_PROVEEDORES(Modificar_Albaran_a_Proveedores.cod_albaran.Text)
        Modificar_Albaran_a_Proveedores.Timer1.Enabled = True
        Modificar_Albaran_a_Proveedores.ShowDialog()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click, Eliminar.Click, EliminarToolStripMenuItem.Click
        If (a_modificar = "") Then
            MsgBox("Seleccione Albaran a Eliminar")
            Exit Sub
        End If

        ' Only a Yes answer reaches the database; No leaves both the data and the selection
        ' unchanged.
        If (MessageBox.Show("¿Esta seguro de que desea eliminar el albaran Nº " & a_modificar & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes) Then
            ' Closing first means Open always starts from a closed connection, whatever state
            ' earlier code left it in.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If

            Form1.dbCon.Open()

            Dim trans As MySqlTransaction = Nothing
            Try
                trans = Form1.dbCon.BeginTransaction()

            ' The lines are deleted before the header, and the same @cod value matches
            ' codigo_albaran in the lines table and id in the header table.
            Dim sql As String = "DELETE FROM lineas_albaranes_a_proveedores WHERE codigo_albaran= @cod;"

            Dim dbcomand As MySqlCommand = New MySqlCommand()

            dbcomand.CommandText = sql
            dbcomand.CommandType = CommandType.Text
            dbcomand.Connection = Form1.dbCon
            dbcomand.Parameters.AddWithValue("@cod", a_modificar)

            dbcomand.ExecuteNonQuery()


            sql = "DELETE FROM albaranes_a_proveedores WHERE id = @cod;"

            dbcomand = New MySqlCommand()

            dbcomand.CommandText = sql
            dbcomand.CommandType = CommandType.Text
            dbcomand.Connection = Form1.dbCon
            dbcomand.Parameters.AddWithValue("@cod", a_modificar)

            dbcomand.ExecuteNonQuery()

            ' The commit makes both deletes permanent together; clearing the selection afterwards
            ' means another delete needs a new row click.
            trans.Commit()
            MsgBox("Datos eliminados")
            a_modificar = ""
            Catch myerror As MySqlException
                ' A rollback happens only if the transaction was started and the connection is
                ' still open; the selection is kept so the user can retry.
                If trans IsNot Nothing AndAlso Form1.dbCon.State = ConnectionState.Open Then trans.Rollback()
                MsgBox(myerror.Message)
            Finally
                ' The connection is closed on both success and failure, before the list is
                ' reloaded.
                Form1.dbCon.Close()
            End Try

            ' The list is reloaded whether the delete succeeded or failed.
            Form1.llenar_albaranes_A_PROVEEDORES()

        Else

            Exit Sub
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Opciones.Opening

    End Sub

    ''' <summary>
    ''' Context menu entry that prepares and opens the add dialog exactly as Button1 does.
    ''' </summary>
    Private Sub Añadir_Click(sender As Object, e As EventArgs) Handles Añadir.Click
        Form1.llenar_proveedores_alta_albaran_a_prove()
        alta_albaran_a_proveedores.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
        Form1.llenar_formas_de_pago_Alta_albaran_prove()

        alta_albaran_a_proveedores.cod_albaran.Text = Form1.ultalbaran
        Form1.llenar_locales_Alta_albaran_prove()
        Form1.llenar_divisAS_alta_albaran_prove()
        Form1.llenar_lineas_albaran_A_PROVEEDORES(alta_albaran_a_proveedores.cod_albaran.Text)
        alta_albaran_a_proveedores.ShowDialog()
    End Sub

    ''' <summary>
    ''' Context menu entry that performs the same steps as Button2, including the selection check.
    ''' </summary>
    Private Sub Modificar_Click(sender As Object, e As EventArgs) Handles Modificar.Click
        If (a_modificar = "") Then
            MsgBox("Seleccione Albaran a Modificar")
            Exit Sub
        End If
        Modificar_Albaran_a_Proveedores.cod_albaran.Text = a_modificar
        Form1.llenar_proveedores_mod_albaran_a_prove()
        Modificar_Albaran_a_Proveedores.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
        Form1.llenar_formas_de_pago_mod_albaran_prove()
        Form1.llenar_locales_mod_albaran_prove()
        Form1.llenar_divisAS_mod_albaran_prove()
        Form1.llenar_lineas_mod_albaran_A_PROVEEDORES(Modificar_Albaran_a_Proveedores.cod_albaran.Text)
        Modificar_Albaran_a_Proveedores.Timer1.Enabled = True
        Modificar_Albaran_a_Proveedores.ShowDialog()
    End Sub
End Class
