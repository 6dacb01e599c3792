' Manages a grid of currencies read from the `divisas` table and lets the user pick, add, edit or
' delete one. Single clicks on a grid row store that row's ID and description in shared fields,
' and the edit and delete buttons act on those fields. When another form has set reclamado_por
' before showing this form, a double click instead returns the zero-padded ID in respuesta and
' hides the form. Database work goes through the shared Form1.dbCon connection, which each action
' closes, reopens and closes again.
Imports MySql.Data.MySqlClient
Public Class divisas
    ''' <summary>
    ''' Marks who is waiting for a picked currency. Being equal to Me means nobody is, so double
    ''' clicks only select. Every path that hides the form resets it to Me, so a caller must set it
    ''' again before each pick.
    ''' </summary>
    Public reclamado_por As Form = Me
    ''' <summary>
    ''' Picked ID handed back to the calling form, trimmed and left-padded with zeros to at least
    ''' four characters.
    ''' </summary>
    Public respuesta As String
    ''' <summary>
    ''' ID of the row last clicked, kept unpadded. An empty string means nothing is selected, and
    ''' the edit and delete actions refuse to run in that case.
    ''' </summary>
    Public a_modificar As String = ""
    ''' <summary>
    ''' Description of the selected row, trimmed; used only in the delete confirmation text.
    ''' </summary>
    Public desc_a_modificar As String
    Public simb_a_modificar As String

    Private Sub divisas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Closes the picker without returning anything. It resets reclamado_por so that a later double
    ''' click is not taken as an answer to an old request.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        reclamado_por = Me
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Records the clicked row as the current selection. Clicks on the header row, whose RowIndex
    ''' is -1, and on rows with an empty first cell, such as the new-row placeholder, are ignored.
    ''' </summary>
    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim validacion As Object
        validacion = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If validacion.ToString = "" Then
            Exit Sub

        End If

        Dim dato As Object

        dato = DataGrid4.Rows(e.RowIndex).Cells(0).Value

        ' Str puts a leading space in front of a positive number, so an ID of 7 becomes " 7", and
        ' Trim turns it into "7".
        a_modificar = Str(dato)
        a_modificar = a_modificar.Trim

        desc_a_modificar = CType(DataGrid4.Rows(e.RowIndex).Cells(1).Value, String)
        desc_a_modificar = desc_a_modificar.Trim

    End Sub

    ''' <summary>
    ''' Same selection logic as CellClick. Both events fire when the content of a cell is clicked,
    ''' so the fields are simply written twice with the same values.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim validacion As Object
        validacion = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If validacion.ToString = "" Then
            Exit Sub

        End If

        Dim dato As Object

        dato = DataGrid4.Rows(e.RowIndex).Cells(0).Value

        a_modificar = Str(dato)
        a_modificar = a_modificar.Trim

        desc_a_modificar = CType(DataGrid4.Rows(e.RowIndex).Cells(1).Value, String)
        desc_a_modificar = desc_a_modificar.Trim

    End Sub

    ''' <summary>
    ''' Answers a pending pick request with the double-clicked row's ID. It does not update
    ''' a_modificar or desc_a_modificar.
    ''' </summary>
    Private Sub DataGrid4_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim validacion As Object
        validacion = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If validacion.ToString = "" Then
            Exit Sub

        End If

        Dim dato As Object
        dato = DataGrid4.Rows(e.RowIndex).Cells(0).Value

        ' Without a waiting caller the double click does nothing more, which keeps the form open
        ' for plain browsing.
        If reclamado_por Is Me Then
            Exit Sub
        End If
        respuesta = Str(dato)
        respuesta = respuesta.Trim

        ' Left-pads to four characters. For example, "7" becomes "0007", while "12345" stays
        ' unchanged.
        While Len(respuesta) < 4
            respuesta = "0" & respuesta
        End While

        ' The reset comes before Hide, so the caller that resumes after Hide sees the request as
        ' already answered.
        reclamado_por = Me
        Me.Hide()
    End Sub

    Private Sub DataGrid4_CellContextMenuStripChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContextMenuStripChanged

    End Sub

    ''' <summary>
    ''' Duplicate of the content double-click handler, so a double click anywhere in a cell returns
    ''' the ID, not only on its content.
    ''' </summary>
    Private Sub DataGrid4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim validacion As Object
        validacion = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If validacion.ToString = "" Then
            Exit Sub

        End If
        Dim dato As Object
        dato = DataGrid4.Rows(e.RowIndex).Cells(0).Value

        If reclamado_por Is Me Then
            Exit Sub
        End If
        respuesta = Str(dato)
        respuesta = respuesta.Trim

        While Len(respuesta) < 4
            respuesta = "0" & respuesta
        End While

        reclamado_por = Me
        Me.Hide()
    End Sub

    Private Sub DataGrid4_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellEndEdit

    End Sub

    ''' <summary>
    ''' Loads the selected currency into MODIFICAR_DIVISA and opens it as a modal dialog. It is
    ''' shared by the button and the menu item.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click, ToolStripMenuItem2.Click
        Dim lector As IDataReader
        Dim comando As MySqlCommand

        ' Every branch runs the same empty-selection check and differs only in message language;
        ' an unknown setting falls back to the Spanish text.
        Select Case My.Settings.idioma
            Case "1"
                If a_modificar = "" Then MsgBox("Seleccione Divisa a Modificar") : Exit Sub
            Case "2"
                If a_modificar = "" Then MsgBox("Sélectionnez la devise que vous souhaitez changer") : Exit Sub
            Case "3"
                If a_modificar = "" Then MsgBox("Select currency to Change") : Exit Sub
            Case Else
                If a_modificar = "" Then MsgBox("Seleccione Divisa a Modificar") : Exit Sub
        End Select

        'tenemos que rellenar los datos del modificar
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        ' The connection is closed first and then reopened, so the handler starts from a fresh
        ' open connection whatever state earlier code left it in.
        Form1.dbCon.Open()

        comando = New MySqlCommand()
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM `divisas` WHERE `ID`=@id;"
        ' The unpadded ID is sent as a parameter, so the value is never spliced into the SQL text.
        comando.Parameters.AddWithValue("@id", a_modificar)
        comando.CommandType = CommandType.Text
        lector = comando.ExecuteReader()

        ' Only the first returned row is used; Exit While stops after filling the dialog once. If
        ' no row matches, the dialog opens with whatever its fields already held.
        While lector.Read
            With MODIFICAR_DIVISA

                .div.Text = lector("descripcion")

                ' The code shown to the user is padded to four digits, while the query above used
                ' the unpadded ID.
                .cod_div.Text = a_modificar
                While Len(.cod_div.Text) < 4
                    .cod_div.Text = "0" & .cod_div.Text
                End While

                .simbolo_divisa.Text = lector("simbolo")

            End With
            Exit While
        End While
        lector.Close()
        lector = Nothing

        ' The connection is closed before the modal dialog opens, so the dialog's own code finds
        ' it free.
        Form1.dbCon.Close()

        MODIFICAR_DIVISA.ShowDialog()

    End Sub

    ''' <summary>
    ''' Takes the value from Form1.ultdiv, pads it to four characters, shows it in alta_divisa's
    ''' code field and opens that form modally.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripMenuItem1.Click
        Dim siguiente As String = Form1.ultdiv()

        While Len(siguiente) < 4
            siguiente = "0" & siguiente
        End While

        alta_divisa.cod_div.Text = siguiente

        alta_divisa.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes the selected currency after a Yes/No confirmation in the configured language.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click, EliminarToolStripMenuItem.Click
        Select Case My.Settings.idioma
            Case "1"
                If a_modificar = "" Then MsgBox("Seleccione Divisa a Eliminar") : Exit Sub
            Case "2"
                If a_modificar = "" Then MsgBox("Choisissez la divise pour supprimer") : Exit Sub
            Case "3"
                If a_modificar = "" Then MsgBox("Select currency to Delete") : Exit Sub
            Case Else
                If a_modificar = "" Then MsgBox("Seleccione Divisa a Eliminar") : Exit Sub
        End Select

        ' The padded copy appears only in the confirmation text; the DELETE statement uses the raw
        ' a_modificar.
        Dim parsear_codigo As String = a_modificar

        While Len(parsear_codigo) < 4
            parsear_codigo = "0" & parsear_codigo
        End While

        ' The four branches run identical database steps and differ only in the text of their
        ' messages. Case Else repeats case "1".
        Select Case My.Settings.idioma
            Case "1"
                If MessageBox.Show("¿Esta seguro de que desea eliminar " & desc_a_modificar & " con ID " & parsear_codigo & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    If Form1.dbCon IsNot Nothing Then
                        Form1.dbCon.Close()
                    End If

                    ' If the connection cannot be opened, the MySQL error is shown and nothing is
                    ' deleted.
                    Try
                        Form1.dbCon.Open()
                    Catch ex As MySql.Data.MySqlClient.MySqlException
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try

                    Dim queryDeleteDivisa As String = "DELETE FROM divisas WHERE id = @id;"
                    Dim command2 As New MySqlCommand()
                    command2.CommandText = queryDeleteDivisa
                    command2.Parameters.AddWithValue("@id", a_modificar)
                    command2.CommandType = CommandType.Text
                    command2.Connection = Form1.dbCon
                    ' The number of affected rows is not checked, so the success message also
                    ' appears when no row matched.
                    command2.ExecuteNonQuery()

                    MsgBox("Datos Borrados.")
                    Form1.dbCon.Close()
                Else
                End If
            Case "2"
                If MessageBox.Show("Etes-vous sûr que vous voulez supprimer " & desc_a_modificar & "  ID con " & parsear_codigo & " ?", "D-TPV - Suppression des données", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    If Form1.dbCon IsNot Nothing Then
                        Form1.dbCon.Close()
                    End If

                    Try
                        Form1.dbCon.Open()
                    Catch ex As MySql.Data.MySqlClient.MySqlException
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try

                    Dim queryDeleteDivisa As String = "DELETE FROM divisas WHERE id = @id;"
                    Dim command2 As New MySqlCommand()
                    command2.CommandText = queryDeleteDivisa
                    command2.Parameters.AddWithValue("@id", a_modificar)
                    command2.CommandType = CommandType.Text
                    command2.Connection = Form1.dbCon
                    command2.ExecuteNonQuery()

                    MsgBox("Supprimé des données.")
                    Form1.dbCon.Close()
                Else
                End If
            Case "3"
                If MessageBox.Show("Are you sure you want to delete " & desc_a_modificar & " with ID " & parsear_codigo & "?", "D-TPV - Deleting data", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    If Form1.dbCon IsNot Nothing Then
                        Form1.dbCon.Close()
                    End If

                    Try
                        Form1.dbCon.Open()
                    Catch ex As MySql.Data.MySqlClient.MySqlException
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try

                    Dim queryDeleteDivisa As String = "DELETE FROM divisas WHERE id = @id;"
                    Dim command2 As New MySqlCommand()
                    command2.CommandText = queryDeleteDivisa
                    command2.Parameters.AddWithValue("@id", a_modificar)
                    command2.CommandType = CommandType.Text
                    command2.Connection = Form1.dbCon
                    command2.ExecuteNonQuery()

                    MsgBox("deleted data.")
                    Form1.dbCon.Close()
                Else
                End If

            ' Fallback for any other language setting, using the Spanish prompts.
            Case Else
                If MessageBox.Show("¿Esta seguro de que desea eliminar " & desc_a_modificar & " con ID " & parsear_codigo & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    If Form1.dbCon IsNot Nothing Then
                        Form1.dbCon.Close()
                    End If

                    Try
                        Form1.dbCon.Open()
                    Catch ex As MySql.Data.MySqlClient.MySqlException
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try

                    Dim queryDeleteDivisa As String = "DELETE FROM divisas WHERE id = @id;"
                    Dim command2 As New MySqlCommand()
                    command2.CommandText = queryDeleteDivisa
                    command2.Parameters.AddWithValue("@id", a_modificar)
                    command2.CommandType = CommandType.Text
                    command2.Connection = Form1.dbCon
                    command2.ExecuteNonQuery()

                    MsgBox("Datos Borrados.")
                    Form1.dbCon.Close()
                Else
                End If
        End Select

    End Sub
End Class
