Imports MySql.Data.MySqlClient
''' <summary>
''' Manages product families listed in DataGrid4. A click on a row stores the chosen family ID and
''' description in public fields. The add, modify, delete, export and import actions read those
''' fields, then open other forms or delete the row through the MySQL connection held by Form1. When
''' another form has claimed this one, a double-click on a row returns the zero-padded ID through
''' respuesta and hides the form.
''' </summary>
Public Class familias
    ''' <summary>
    ''' Holds the form that has claimed this one as a picker, and defaults to Me. While it equals
    ''' Me, a double-click sends nothing back. Any other value makes the next row double-click fill
    ''' respuesta. The double-click handlers then set it back to Me, so each claim gets at most one
    ''' answer.
    ''' </summary>
    Public reclamado_por As Form = Me 'Al cargar este form decir al reclamado por que soy yo mismo este form'
    ''' <summary>
    ''' Four-digit, zero-padded ID of the family picked by double-click. It is set only when
    ''' reclamado_por is another form, and the caller can read it once this form has hidden.
    ''' </summary>
    Public respuesta As String
    ''' <summary>
    ''' Trimmed ID of the last clicked row. An empty string means nothing is selected yet; the
    ''' modify and delete actions check for that before doing anything else.
    ''' </summary>
    Public a_modificar As String = ""
    ''' <summary>
    ''' Trimmed description of the last clicked row, always set together with a_modificar.
    ''' </summary>
    Public desc_a_modificar As String

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        'NUEVO FAMILIA'
        Form1.llenargrupos()
        Form1.llenar_ivas_ventanas()
        Try
            ' Preselects the IVA entry whose index is kept as text in Form1.index_iva_d. If the
            ' text is not numeric or the index is out of range, the exception is swallowed and the
            ' current selection stays.
            altafamilia.iva.SelectedIndex = Int(Form1.index_iva_d.Text)
        Catch
        End Try

        ' The proposed code comes from Form1.ultfam. ShowDialog blocks until the dialog closes.
        altafamilia.cod.Text = Form1.ultfam
        altafamilia.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        'MODIFICAR FAMILIA'
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Familia a Modificar")
                Case "2"
                    MsgBox("Sélectionnez la famille pour le changement ")
                Case "3"
                    MsgBox("Select Family to Change")
                Case Else
                    MsgBox("Seleccione Familia a Modificar")
            End Select
        Else
            ' Unlike the add path, this SelectedIndex assignment is not inside a Try, so a
            ' non-numeric or out-of-range index_iva_d raises an exception here.
            Form1.llenar_ivas_ventanas()
            listfam.iva.SelectedIndex = Int(Form1.index_iva_d.Text)
            Form1.llenargrupos_list_fam()
            ' listfam receives only the ID; its Timer1 is enabled just before the modal show.
            listfam.cod.Text = a_modificar
            ' Limit check. Each language compares n_max_fam against its own word for no limit
            ' ("Ilimitado", "Illimité", "Unlimited"). Otherwise the number in altafamilia.cod is
            ' compared with altafamilia.n_max_fam. For example, cod "25" against max "20" gives 25
            ' > 20, so the message appears and listfam is never opened, while cod "20" passes.
            Select Case My.Settings.idioma 'Control desabilitación ->
                Case "1"
                    If altafamilia.n_max_fam.Text <> "Ilimitado" Then
                        If Int(altafamilia.cod.Text) > Int(altafamilia.n_max_fam.Text) Then
                            MsgBox("Alcanzo el Numero maximo de Familias." + vbCrLf + "Si desea Aumentar sus capacidades adquiera una version superior de su D-TPV." + vbCrLf + "Pongase en contacto con Velnenix.")
                            Exit Sub
                        End If
                    Else
                    End If
                Case "2"
                    If altafamilia.n_max_fam.Text <> "Illimité" Then
                        If Int(altafamilia.cod.Text) > Int(altafamilia.n_max_fam.Text) Then
                            MsgBox("Atteint le nombre maximum de familles." + vbCrLf + "Si vous voulez augmenter votre capacité d'acquérir une version supérieure de son D-TPV." + vbCrLf + "S'il vous plaît contacter Velnenix.")
                            Exit Sub
                        End If
                    Else
                    End If
                Case "3"
                    If altafamilia.n_max_fam.Text <> "Unlimited" Then
                        If Int(altafamilia.cod.Text) > Int(altafamilia.n_max_fam.Text) Then
                            MsgBox("reached the maximum number of families." + vbCrLf + "If you want to increase your capacity to acquire a superior version of its D-TPV." + vbCrLf + "Please contact Velnenix.")
                            Exit Sub
                        End If
                    Else
                    End If
                Case Else
                    If altafamilia.n_max_fam.Text <> "Ilimitado" Then
                        If Int(altafamilia.cod.Text) > Int(altafamilia.n_max_fam.Text) Then
                            MsgBox("Alcanzo el Numero maximo de Familias." + vbCrLf + "Si desea Aumentar sus capacidades adquiera una version superior de su D-TPV." + vbCrLf + "Pongase en contacto con Velnenix.")
                            Exit Sub
                        End If
                    Else
                    End If
            End Select
            ' Reached only when no limit was hit. The timer is switched on before ShowDialog
            ' because the show blocks this handler until listfam closes.
            listfam.Timer1.Enabled = True
            listfam.ShowDialog()
        End If
    End Sub

    Private Sub DataGrid4_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        ' e.RowIndex is -1 for the column header, which is ignored.
        If e.RowIndex < 0 Then
        Else
            ' Cells(0) holds the ID and Cells(1) the description. A blank ID cell leaves the
            ' previous selection unchanged.
            Dim obj As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If obj.ToString = "" Then
            Else
                obj = DataGrid4.Rows(e.RowIndex).Cells(0).Value
                ' Str puts a leading space before non-negative numbers, hence the Trim that
                ' follows; for example, 7 becomes " 7" and then "7".
                a_modificar = Str(obj)
                a_modificar = a_modificar.Trim
                desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
                desc_a_modificar = desc_a_modificar.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same selection logic as CellClick, so a click on the cell or on its content updates
    ''' a_modificar and desc_a_modificar alike.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If e.RowIndex < 0 Then
        Else
            Dim obj As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If obj.ToString = "" Then
            Else
                obj = DataGrid4.Rows(e.RowIndex).Cells(0).Value
                a_modificar = Str(obj)
                a_modificar = a_modificar.Trim
                desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
                desc_a_modificar = desc_a_modificar.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click does not set a_modificar; it only answers a form that has claimed this one.
    ''' </summary>
    Private Sub DataGrid4_CellContentDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick
        If e.RowIndex < 0 Then
        Else
            Dim obj As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If obj.ToString = "" Then
            Else
                obj = DataGrid4.Rows(e.RowIndex).Cells(0).Value
                'ENVIAMOS AL REGISTROS EL ID SELECIONADO'
                'Esto se hace en el caso de que este formulario haya sido reclamado por el registro'
                If reclamado_por Is Me Then
                    'No me han reclamado, así que no envio nada'
                Else
                    'Cojo el OBJ transformado a str'
                    respuesta = Str(obj)
                    ' Example: ID 7 gives " 7" from Str, then "7" after Trim, and the loop pads it
                    ' to "0007". An ID such as 12345 already has more than four characters and is
                    ' left as it is.
                    respuesta = respuesta.Trim
                    While Len(respuesta) < 4
                        respuesta = "0" + respuesta
                    End While
                    ' Resetting reclamado_por before hiding means a later double-click, without a
                    ' new claim, sends nothing.
                    reclamado_por = Me
                    ' Hide rather than Close keeps this instance alive, so the caller can still
                    ' read respuesta.
                    Hide()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors CellContentDoubleClick, so a double-click anywhere in the row gives the same answer.
    ''' </summary>
    Private Sub DataGrid4_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 Then
        Else
            Dim obj As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If obj.ToString = "" Then
            Else
                obj = DataGrid4.Rows(e.RowIndex).Cells(0).Value
                'ENVIAMOS AL REGISTROS EL ID SELECIONADO'
                'Esto se hace en el caso de que este formulario haya sido reclamado por el registro'
                If reclamado_por Is Me Then
                    'No me han reclamado, así que no envio nada'
                Else
                    'Cojo el OBJ transformado a str'
                    respuesta = Str(obj)
                    respuesta = respuesta.Trim
                    While Len(respuesta) < 4
                        respuesta = "0" + respuesta
                    End While
                    reclamado_por = Me
                    Hide()
                End If
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        'Boton BORRAR'
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Familia a Eliminar")
                Case "2"
                    MsgBox("Sélectionnez la famille de suppression")
                Case "3"
                    MsgBox("Select Family to Remove")
                Case Else
                    MsgBox("Seleccione Familia a Eliminar")
            End Select
        Else
            ' m is padded to four digits only for the confirmation text, so "7" is shown as
            ' "0007". The DELETE is bound to the unpadded a_modificar.
            Dim m As String = a_modificar
            Do While Len(m) < 4
                m = "0" + m
            Loop
            Select Case My.Settings.idioma
                Case "1"
                    ' Choosing No exits without touching the database.
                    If MessageBox.Show("¿Esta seguro de que desea eliminar la Familia con ID " & m & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        ' The shared connection is closed first, so Open starts from a closed
                        ' state whether or not it was left open.
                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If
                        Try
                            ' A MySqlException on open shows its message and stops the delete
                            ' before any command is built. Other exception types are not caught
                            ' here.
                            Form1.dbCon.Open()
                        Catch myerror As MySqlException
                            MsgBox(myerror.Message) ' se caso não consiga abrir, exibe a mensagem de erro
                            Exit Sub
                        End Try
                        Dim sql_borrar As String
                        Dim cmdBorrar As MySqlCommand
                        sql_borrar = "DELETE FROM Familias WHERE id = @id;"
                        cmdBorrar = New MySqlCommand
                        cmdBorrar.CommandText = sql_borrar
                        ' The ID is bound as a parameter rather than spliced into the SQL text.
                        cmdBorrar.Parameters.AddWithValue("@id", a_modificar)
                        cmdBorrar.CommandType = CommandType.Text
                        cmdBorrar.Connection = Form1.dbCon
                        ' ExecuteNonQuery returns the number of affected rows, which is discarded
                        ' here, so the success message appears even when no row matched.
                        cmdBorrar.ExecuteNonQuery()
                        MsgBox("Datos Borrados.")
                        ' Closed again, so the shared connection is not left open after the
                        ' delete.
                        Form1.dbCon.Close()

                    Else
                        Exit Sub
                    End If
                Case "2"
                    ' French branch, with the same steps as the Spanish one and French texts.
                    If MessageBox.Show("Etes-vous sûr que vous voulez supprimer de la famille avec l'ID " & m & " ?", "D-TPV - Suppression des données", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If
                        Try
                            Form1.dbCon.Open()
                        Catch myerror As MySqlException
                            MsgBox(myerror.Message) ' se caso não consiga abrir, exibe a mensagem de erro
                            Exit Sub
                        End Try
                        Dim sql_borrar As String
                        Dim cmdBorrar As MySqlCommand
                        sql_borrar = "DELETE FROM Familias WHERE id = @id;"
                        cmdBorrar = New MySqlCommand
                        cmdBorrar.CommandText = sql_borrar
                        cmdBorrar.Parameters.AddWithValue("@id", a_modificar)
                        cmdBorrar.CommandType = CommandType.Text
                        cmdBorrar.Connection = Form1.dbCon
                        cmdBorrar.ExecuteNonQuery()
                        MsgBox("Supprimé des données.")
                        Form1.dbCon.Close()

                    Else
                        Exit Sub
                    End If
                Case "3"
                    ' English branch, with the same steps and English texts.
                    If MessageBox.Show("Are you sure you want to delete the Family with ID " & m & " ?", "D-TPV - Deleting data ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If
                        Try
                            Form1.dbCon.Open()
                        Catch myerror As MySqlException
                            MsgBox(myerror.Message) ' se caso não consiga abrir, exibe a mensagem de erro
                            Exit Sub
                        End Try
                        Dim sql_borrar As String
                        Dim cmdBorrar As MySqlCommand
                        sql_borrar = "DELETE FROM familias WHERE id = @id;"
                        cmdBorrar = New MySqlCommand
                        cmdBorrar.CommandText = sql_borrar
                        cmdBorrar.Parameters.AddWithValue("@id", a_modificar)
                        cmdBorrar.CommandType = CommandType.Text
                        cmdBorrar.Connection = Form1.dbCon
                        cmdBorrar.ExecuteNonQuery()
                        MsgBox("deleted data.")
                        Form1.dbCon.Close()
                    Else
                        Exit Sub
                    End If
                Case Else
                    ' Fallback for any other language value, identical to the Spanish branch.
                    If MessageBox.Show("¿Esta seguro de que desea eliminar la Familia con ID " & m & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If
                        Try
                            Form1.dbCon.Open()
                        Catch myerror As MySqlException
                            MsgBox(myerror.Message) ' se caso não consiga abrir, exibe a mensagem de erro
                            Exit Sub
                        End Try
                        Dim sql_borrar As String
                        Dim cmdBorrar As MySqlCommand
                        sql_borrar = "DELETE FROM Familias WHERE id = @id;"
                        cmdBorrar = New MySqlCommand
                        cmdBorrar.CommandText = sql_borrar
                        cmdBorrar.Parameters.AddWithValue("@id", a_modificar)
                        cmdBorrar.CommandType = CommandType.Text
                        cmdBorrar.Connection = Form1.dbCon
                        cmdBorrar.ExecuteNonQuery()
                        MsgBox("Datos Borrados.")
                        Form1.dbCon.Close()

                    Else
                        Exit Sub
                    End If
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Hides instead of closing, so a_modificar and desc_a_modificar keep their values for the next
    ''' time the form is shown.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        'BOTON CERRAR'
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Same as Button1 except that llenar_ivas_ventanas is not called, so the IVA list holds
    ''' whatever was loaded before.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        'Añadir' opcion menu'
        Form1.llenargrupos()
        Try
            altafamilia.iva.SelectedIndex = Int(Form1.index_iva_d.Text)
        Catch
        End Try

        altafamilia.cod.Text = Form1.ultfam
        altafamilia.ShowDialog()
    End Sub

    ''' <summary>
    ''' Right-click add, with the same steps as ToolStripMenuItem1.
    ''' </summary>
    Private Sub Añadir_Click(sender As System.Object, e As System.EventArgs) Handles Añadir.Click
        'ANADIR OPCION CLICK DERECHO'
        Form1.llenargrupos()
        Try
            altafamilia.iva.SelectedIndex = Int(Form1.index_iva_d.Text)
        Catch
        End Try

        altafamilia.cod.Text = Form1.ultfam
        altafamilia.ShowDialog()
    End Sub

    ''' <summary>
    ''' Menu modify. Unlike Button2, it neither refreshes the IVA lists nor runs the family limit
    ''' check before opening listfam.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        'MODIFICAR' opcion menu'
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Familia a Modificar")
                Case "2"
                    MsgBox("Sélectionnez la famille de modification")
                Case "3"
                    MsgBox("Select Family to Change")
                Case Else
                    MsgBox("Seleccione Familia a Modificar")
            End Select
        Else
            ' Not wrapped in a Try, so a non-numeric or out-of-range index_iva_d raises an
            ' exception.
            listfam.iva.SelectedIndex = Int(Form1.index_iva_d.Text)
            Form1.llenargrupos_list_fam()
            listfam.cod.Text = a_modificar
            listfam.Timer1.Enabled = True
            listfam.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Right-click modify, with the same steps as ToolStripMenuItem2.
    ''' </summary>
    Private Sub Modificar_Click(sender As System.Object, e As System.EventArgs) Handles Modificar.Click
        'MODIFICAR CLICK DERECHO'
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Familia a Modificar")
                Case "2"
                    MsgBox("Sélectionnez la famille de modification")
                Case "3"
                    MsgBox("Select Family to Change")
                Case Else
                    MsgBox("Seleccione Familia a Modificar")
            End Select
        Else
            listfam.iva.SelectedIndex = Int(Form1.index_iva_d.Text)
            Form1.llenargrupos_list_fam()
            listfam.cod.Text = a_modificar
            listfam.Timer1.Enabled = True
            listfam.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Export order: Form1.llenarfamilias_TOTAL_nuevo runs first, then DataGrid4 is passed to
    ''' Exportar_esp_familias, and Form1.llenarfamilias runs last.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        'EXPORTAR A EXCEL'
        Form1.llenarfamilias_TOTAL_nuevo()
        Form1.Exportar_esp_familias(DataGrid4)
        Form1.llenarfamilias()
    End Sub

    ''' <summary>
    ''' Menu version of Button5, making the same three calls in the same order.
    ''' </summary>
    Private Sub ExportarAExcelTOTALToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportarAExcelTOTALToolStripMenuItem.Click
        'EXPORTAR A EXCEL'
        Form1.llenarfamilias_TOTAL_nuevo()
        Form1.Exportar_esp_familias(DataGrid4)
        Form1.llenarfamilias()
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        ' Opens the Excel import dialog modally; nothing in this handler reloads the grid
        ' afterwards.
        Importar_Familias_desde_Excel.ShowDialog()
    End Sub

    Private Sub ImportarDesdeExcelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImportarDesdeExcelToolStripMenuItem.Click
        ' Menu version of Button7.
        Importar_Familias_desde_Excel.ShowDialog()
    End Sub

    ''' <summary>
    ''' The Load handler does nothing; all state here is set by the click handlers.
    ''' </summary>
    Private Sub familias_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Menu delete, with the same flow as Button3: pad the ID for display, confirm, reopen the
    ''' connection, delete by the raw ID, then close.
    ''' </summary>
    Private Sub EliminarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EliminarToolStripMenuItem.Click
        'Boton BORRAR'
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Familia a Eliminar")
                Case "2"
                    MsgBox("Sélectionnez la famille de suppression")
                Case "3"
                    MsgBox("Select Family to Remove")
                Case Else
                    MsgBox("Seleccione Familia a Eliminar")
            End Select
        Else
            ' The padded copy is only for the message; a_modificar itself is not changed.
            Dim m As String = a_modificar
            Do While Len(m) < 4
                m = "0" + m
            Loop
            Select Case My.Settings.idioma
                Case "1"
                    ' Only a Yes answer reaches the database; No exits the handler.
                    If MessageBox.Show("¿Esta seguro de que desea eliminar la Familia con ID " & m & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If
                        Try
                            ' If opening fails with a MySqlException, its message is shown and the
                            ' handler exits before any delete.
                            Form1.dbCon.Open()
                        Catch myerror As MySqlException
                            MsgBox(myerror.Message) ' se caso não consiga abrir, exibe a mensagem de erro
                            Exit Sub
                        End Try
                        Dim sql_borrar As String
                        Dim cmdBorrar As MySqlCommand
                        sql_borrar = "DELETE FROM Familias WHERE id = @id;"
                        cmdBorrar = New MySqlCommand
                        cmdBorrar.CommandText = sql_borrar
                        ' Bound to the unpadded ID, the same value that the row click stored.
                        cmdBorrar.Parameters.AddWithValue("@id", a_modificar)
                        cmdBorrar.CommandType = CommandType.Text
                        cmdBorrar.Connection = Form1.dbCon
                        ' The affected row count is ignored, so the confirmation is shown even if
                        ' the row was already gone.
                        cmdBorrar.ExecuteNonQuery()
                        MsgBox("Datos Borrados.")
                        Form1.dbCon.Close()

                    Else
                        Exit Sub
                    End If
                Case "2"
                    ' French branch, with the same steps as the Spanish one.
                    If MessageBox.Show("Etes-vous sûr que vous voulez supprimer de la famille avec l'ID " & m & " ?", "D-TPV - Suppression des données", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If
                        Try
                            Form1.dbCon.Open()
                        Catch myerror As MySqlException
                            MsgBox(myerror.Message) ' se caso não consiga abrir, exibe a mensagem de erro
                            Exit Sub
                        End Try
                        Dim sql_borrar As String
                        Dim cmdBorrar As MySqlCommand
                        sql_borrar = "DELETE FROM Familias WHERE id = @id;"
                        cmdBorrar = New MySqlCommand
                        cmdBorrar.CommandText = sql_borrar
                        cmdBorrar.Parameters.AddWithValue("@id", a_modificar)
                        cmdBorrar.CommandType = CommandType.Text
                        cmdBorrar.Connection = Form1.dbCon
                        cmdBorrar.ExecuteNonQuery()
                        MsgBox("Supprimé des données.")
                        Form1.dbCon.Close()

                    Else
                        Exit Sub
                    End If
                Case "3"
                    ' English branch, with the same steps.
                    If MessageBox.Show("Are you sure you want to delete the Family with ID " & m & " ?", "D-TPV - Deleting data ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If
                        Try
                            Form1.dbCon.Open()
                        Catch myerror As MySqlException
                            MsgBox(myerror.Message) ' se caso não consiga abrir, exibe a mensagem de erro
                            Exit Sub
                        End Try
                        Dim sql_borrar As String
                        Dim cmdBorrar As MySqlCommand
                        sql_borrar = "DELETE FROM familias WHERE id = @id;"
                        cmdBorrar = New MySqlCommand
                        cmdBorrar.CommandText = sql_borrar
                        cmdBorrar.Parameters.AddWithValue("@id", a_modificar)
                        cmdBorrar.CommandType = CommandType.Text
                        cmdBorrar.Connection = Form1.dbCon
                        cmdBorrar.ExecuteNonQuery()
                        MsgBox("deleted data.")
                        Form1.dbCon.Close()
                    Else
                        Exit Sub
                    End If
                Case Else
                    ' Fallback for any other language value, identical to the Spanish branch.
                    If MessageBox.Show("¿Esta seguro de que desea eliminar la Familia con ID " & m & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If
                        Try
                            Form1.dbCon.Open()
                        Catch myerror As MySqlException
                            MsgBox(myerror.Message) ' se caso não consiga abrir, exibe a mensagem de erro
                            Exit Sub
                        End Try
                        Dim sql_borrar As String
                        Dim cmdBorrar As MySqlCommand
                        sql_borrar = "DELETE FROM Familias WHERE id = @id;"
                        cmdBorrar = New MySqlCommand
                        cmdBorrar.CommandText = sql_borrar
                        cmdBorrar.Parameters.AddWithValue("@id", a_modificar)
                        cmdBorrar.CommandType = CommandType.Text
                        cmdBorrar.Connection = Form1.dbCon
                        cmdBorrar.ExecuteNonQuery()
                        MsgBox("Datos Borrados.")
                        Form1.dbCon.Close()

                    Else
                        Exit Sub
                    End If
            End Select

        End If
    End Sub
End Class
