' Builds a new purchase order to a supplier: the user chooses supplier, currency, payment method
' and premises, adds order lines through separate dialogs, and then either saves the order header
' or discards the order. Each code box's TextChanged handler strips leading zeros from a
' fixed-width code and asks Form1 to look it up. Each combo's SelectedIndexChanged handler looks
' up by name, or resets the code to its all-zero placeholder, so code and name stay in step. Lines
' are stored in lineas_pedidos_a_proveedores under the order code, and the grid selection is kept
' in a_modificar for editing and deleting. Saving inserts one row into pedidos_a_proveedores;
' exiting without saving deletes the stored lines.
Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient

Public Class alta_pedido_a_proveedores

    ''' <summary>
    ''' Form that asked for this one. It defaults to the form itself and is public, so the calling
    ''' code can replace it before showing the form.
    ''' </summary>
    Public reclamado_por As System.Windows.Forms.Form = Me
    Public respuesta_desc, respuesta_ref, respuesta_precio_sin_iva, respuesta_tipo_iva, respuesta_id As String
    ''' <summary>
    ''' Trimmed id of the grid row last clicked in DataGrid4. An empty string means no line is
    ''' selected, and both the edit and delete buttons check for that before they act.
    ''' </summary>
    Public a_modificar As String = ""
    ''' <summary>
    ''' Trimmed description from column 1 of the selected grid row. It is set together with
    ''' a_modificar.
    ''' </summary>
    Public desc_a_modificar As String

    ''' <summary>
    ''' Every typed character is replaced with ChrW(0), which swallows the key. The order code can
    ''' therefore only be set by code and never by typing.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cod_pedido.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_pedido.TextChanged

    End Sub

    Private Sub alta_pedido_a_proveedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Opens the dialog that adds a line to this order. The order code is copied into the dialog
    ''' first, and the article list is filled before the dialog is shown.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Linea_de_Pedido_a_Proveedores.n_pedido.Text = cod_pedido.Text
        Form1.llenar_articulos_alta_linea_pedido_prove()

        ' proviene_de holds a language-specific word for "new". Spanish "Alta" is used for setting
        ' 1 and for any unknown setting, and "Nouveau" for setting 2.
        Select Case My.Settings.idioma
            Case "1"
                Linea_de_Pedido_a_Proveedores.proviene_de = "Alta"
            Case "2"
                Linea_de_Pedido_a_Proveedores.proviene_de = "Nouveau"
            Case Else
                Linea_de_Pedido_a_Proveedores.proviene_de = "Alta"
        End Select
        ' ShowDialog is modal, so this handler does not return until the line dialog closes.
        Linea_de_Pedido_a_Proveedores.ShowDialog()

    End Sub

    ''' <summary>
    ''' Looks up the supplier only when the code box holds exactly six characters and is not the
    ''' "000000" placeholder. Any other length, or the placeholder itself, resets the supplier combo
    ''' to its prompt text and disables Panel1.
    ''' </summary>
    Private Sub cod_prove_TextChanged(sender As Object, e As EventArgs) Handles cod_prove.TextChanged

        ' For example, "00045" has five characters and only resets the combo. "000045" goes on to
        ' the lookup.
        If Len(cod_prove.Text) = 6 And cod_prove.Text <> "000000" Then
            Dim codigo = cod_prove.Text

            ' Leading zeros are peeled off one level at a time. For example, "000045" becomes
            ' "00045", then "0045", then "045", then "45", and the check for a leading "1"-to-"9"
            ' digit stops the stripping there. "100000" has no leading zero and is passed on
            ' unchanged.
            If (Mid(codigo, 1, 1) = "0") Then
                codigo = Mid(codigo, 2, 5)
                If (Mid(codigo, 1, 1) = "0") Then
                    codigo = Mid(codigo, 2, 4)
                    If (Mid(codigo, 1, 1) = "0") Then
                        codigo = Mid(codigo, 2, 3)
                        If (Mid(codigo, 1, 1) = "0") Then
                            If (Mid(codigo, 1, 1) = "0") Then
                                codigo = Mid(codigo, 2, 2)
                                If (Mid(codigo, 1, 1) = "0") Then
                                    codigo = Mid(codigo, 2, 1)
                                    If (Mid(codigo, 1, 1) = "0") Then
                                        Select Case My.Settings.idioma
                                            Case "1"
                                                MsgBox("Introduzca un codigo de Proveedor valido")
                                            Case "2"
                                                MsgBox("Entrez un code de vendeur valide")
                                            Case Else
                                                MsgBox("Introduzca un codigo de Proveedor valido")
                                        End Select
                                        Panel1.Enabled = False
                                        Return

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Panel1 is enabled only after a valid six-character code has been reduced to its
            ' number. The number without leading zeros is what Form1 uses to search for the
            ' supplier.
            Panel1.Enabled = True
            Form1.busqu_provee_alta_pedido_prove(codigo)


        Else

            ' The prompt text written here must match the text that prove_SelectedIndexChanged
            ' compares against for the same language. Otherwise, choosing the prompt would be
            ' treated as a supplier name.
            Select Case My.Settings.idioma
                Case "1"
                    prove.Text = "Seleccione Proveedor"
                Case "2"
                    prove.Text = "Sélectionnez Fournisseur"
                Case Else
                    prove.Text = "Seleccione Proveedor"
            End Select
            Panel1.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Choosing a real supplier name hands it to Form1 for a lookup by name. Choosing the
    ''' language's prompt text instead sets the code to "000000", which makes cod_prove_TextChanged
    ''' reset the combo and disable Panel1. Any exception from the lookup is caught and ignored, so
    ''' the form stays open.
    ''' </summary>
    Private Sub prove_SelectedIndexChanged(sender As Object, e As EventArgs) Handles prove.SelectedIndexChanged
        Try
            Select Case My.Settings.idioma
                Case "1"
                    If prove.Text <> "Seleccione Proveedor" Then
                        Form1.busqu_pedido_prove_provee_nombre(prove.Text)
                    Else
                        ' This is the all-zero placeholder. The save button later rejects it with
                        ' "please select supplier".
                        cod_prove.Text = "000000"
                    End If
                Case "2"
                    If prove.Text <> "Sélectionnez Fournisseur" Then
                        Form1.busqu_pedido_prove_provee_nombre(prove.Text)
                    Else
                        cod_prove.Text = "000000"
                    End If
                Case Else
                    If prove.Text <> "Seleccione Proveedor" Then
                        Form1.busqu_pedido_prove_provee_nombre(prove.Text)
                    Else
                        cod_prove.Text = "000000"
                    End If
            End Select

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Opens the supplier picker as a modal dialog and writes its answer back into the code box.
    ''' That assignment fires cod_prove_TextChanged, which runs the same lookup as typing the code.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        proveedores.reclamado_por = Me
        Form1.llenar_PROVEEDORES()
        ' respuesta is preset to the placeholder before the dialog opens. Closing the picker
        ' without choosing therefore leaves "000000", which resets the supplier selection.
        proveedores.respuesta = "000000"
        proveedores.ShowDialog()
        cod_prove.Text = proveedores.respuesta
    End Sub

    ''' <summary>
    ''' Clicking the order-date box shows calendar MC1. The date can only be chosen there, because
    ''' the KeyPress handler below swallows typed input.
    ''' </summary>
    Private Sub fechalistados1_Click(sender As Object, e As EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    ''' <summary>
    ''' Replacing the key with ChrW(0) discards it, so the order date cannot be typed.
    ''' </summary>
    Private Sub fechalistados1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fechalistados1.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub fechalistados1_TextChanged(sender As Object, e As EventArgs) Handles fechalistados1.TextChanged

    End Sub

    Private Sub fechalistados2_Click(sender As Object, e As EventArgs) Handles fechalistados2.Click
        MC2.Visible = True
    End Sub

    ''' <summary>
    ''' Replacing the key with ChrW(0) discards it, so the reception date cannot be typed.
    ''' </summary>
    Private Sub fechalistados2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fechalistados2.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub MC1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MC1.DateChanged
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MC2.DateChanged
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MC2.DateSelected
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    ''' <summary>
    ''' The calendar hides itself as soon as it loses focus, so it acts as a drop-down for
    ''' fechalistados2.
    ''' </summary>
    Private Sub MC2_LostFocus(sender As Object, e As EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

    Private Sub MC1_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MC1.DateSelected
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_LostFocus(sender As Object, e As EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    ''' <summary>
    ''' Works like the supplier code box, but for a four-character currency code with "0000" as the
    ''' placeholder. For example, "0012" becomes "012" and then "12" before it is passed to
    ''' Form1.busqu_div_pedido_prove. Any other length, or the placeholder, does nothing here.
    ''' </summary>
    Private Sub COD_DIV_TextChanged(sender As Object, e As EventArgs) Handles COD_DIV.TextChanged

        If Len(COD_DIV.Text) = 4 And COD_DIV.Text <> "0000" Then
            Dim codigo = COD_DIV.Text

            If (Mid(codigo, 1, 1) = "0") Then
                codigo = Mid(codigo, 2, 3)
                If (Mid(codigo, 1, 1) = "0") Then
                    codigo = Mid(codigo, 2, 2)
                    If (Mid(codigo, 1, 1) = "0") Then
                        codigo = Mid(codigo, 2, 1)
                        If (Mid(codigo, 1, 1) = "0") Then
                            Select Case My.Settings.idioma
                                Case "1"
                                    MsgBox("Introduzca un codigo de divisa valido")
                                Case "2"
                                    MsgBox("Entrez un code devise valide")
                                Case Else
                                    MsgBox("Introduzca un codigo de divisa valido")
                            End Select
                            Return


                        End If
                    End If
                End If
            End If

            ' Only the value without leading zeros reaches the lookup. Returning early above skips
            ' the lookup after the message.
            Form1.busqu_div_pedido_prove(codigo)


        End If
    End Sub

    ''' <summary>
    ''' The currency name is looked up when a real name is chosen. Choosing the prompt text resets
    ''' COD_DIV to "0000", which the save button refuses. Exceptions from the lookup are swallowed.
    ''' </summary>
    Private Sub div_SelectedIndexChanged(sender As Object, e As EventArgs) Handles div.SelectedIndexChanged
        Try
            Select Case My.Settings.idioma
                Case "1"
                    If div.Text <> "Seleccione Divisa" Then
                        Form1.busqu_div_pedido_prove_nombre(div.Text)
                    Else
                        COD_DIV.Text = "0000"
                    End If
                Case "2"
                    If div.Text <> "Sélectionnez Devise" Then
                        Form1.busqu_div_pedido_prove_nombre(div.Text)
                    Else
                        COD_DIV.Text = "0000"
                    End If
                Case Else
                    If div.Text <> "Seleccione Divisa" Then
                        Form1.busqu_div_pedido_prove_nombre(div.Text)
                    Else
                        COD_DIV.Text = "0000"
                    End If
            End Select

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Currency picker. respuesta is preset to "0000" so that cancelling leaves no currency chosen,
    ''' and writing the answer into COD_DIV triggers COD_DIV_TextChanged.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        divisas.reclamado_por = Me
        Form1.llenar_divisas_divisa_Cuadro()
        divisas.respuesta = "0000"
        divisas.ShowDialog()
        COD_DIV.Text = divisas.respuesta
    End Sub

    ''' <summary>
    ''' Same four-character zero-stripping as the currency box, applied to the payment-method code.
    ''' For example, "0007" becomes "7" before it goes to Form1.busqu_f_p_pedido_provee.
    ''' </summary>
    Private Sub COD_F_PAGO_TextChanged(sender As Object, e As EventArgs) Handles COD_F_PAGO.TextChanged

        If Len(COD_F_PAGO.Text) = 4 And COD_F_PAGO.Text <> "0000" Then
            Dim codigo = COD_F_PAGO.Text

            If (Mid(codigo, 1, 1) = "0") Then
                codigo = Mid(codigo, 2, 3)
                If (Mid(codigo, 1, 1) = "0") Then
                    codigo = Mid(codigo, 2, 2)
                    If (Mid(codigo, 1, 1) = "0") Then
                        codigo = Mid(codigo, 2, 1)
                        If (Mid(codigo, 1, 1) = "0") Then
                            Select Case My.Settings.idioma
                                Case "1"
                                    MsgBox("Introduzca un codigo de Forma de Pago Valido.")
                                Case "2"
                                    MsgBox("Entrez un code valide le formulaire de paiement.")
                                Case Else
                                    MsgBox("Introduzca un codigo de Forma de Pago Valido.")
                            End Select
                            Return


                        End If
                    End If
                End If
            End If

            Form1.busqu_f_p_pedido_provee(codigo)


        End If
    End Sub

    ''' <summary>
    ''' The French prompt compared here is "Paiement Sélectionnez", which differs in word order from
    ''' the other prompts. It must match whatever text the combo shows for it to be recognised as
    ''' the prompt.
    ''' </summary>
    Private Sub F_PAGO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles F_PAGO.SelectedIndexChanged
        Try
            Select Case My.Settings.idioma
                Case "1"
                    If F_PAGO.Text <> "Seleccione Forma de Pago" Then
                        Form1.busqu_f_p_pedido_provee_nombre(F_PAGO.Text)
                    Else
                        COD_F_PAGO.Text = "0000"
                    End If
                Case "2"
                    If F_PAGO.Text <> "Paiement Sélectionnez" Then
                        Form1.busqu_f_p_pedido_provee_nombre(F_PAGO.Text)
                    Else
                        COD_F_PAGO.Text = "0000"
                    End If
                Case Else
                    If F_PAGO.Text <> "Seleccione Forma de Pago" Then
                        Form1.busqu_f_p_pedido_provee_nombre(F_PAGO.Text)
                    Else
                        COD_F_PAGO.Text = "0000"
                    End If
            End Select

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Payment-method picker, following the same preset, modal, write-back pattern as the supplier
    ''' and currency pickers.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        FORMAS_DE_PAGO.reclamado_por = Me
        Form1.llenar_formas_depago_formas_de_pago()
        FORMAS_DE_PAGO.respuesta = "0000"
        FORMAS_DE_PAGO.ShowDialog()
        COD_F_PAGO.Text = FORMAS_DE_PAGO.respuesta
    End Sub

    ''' <summary>
    ''' Leaving without saving asks for confirmation. On Yes, it deletes every line stored under
    ''' this order code, because no header row in pedidos_a_proveedores has been written for it yet,
    ''' and then hides the form. Answering No leaves everything as it was. The three language
    ''' branches differ only in the prompt text.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Select Case My.Settings.idioma
            Case "1"

                If MessageBox.Show("¿Esta seguro de que desea salir sin guardar el Pedido?", "D-TPV - Confirmacion", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then

                    ' The shared connection is closed before Open, so Open does not fail when the
                    ' connection was left open elsewhere.
                    If Not Form1.dbCon Is Nothing Then
                        Form1.dbCon.Close()
                    End If

                    Form1.dbCon.Open()

                    ' The command is parameterised on codigo_pedido, so every line of this order
                    ' is removed in one statement, however many lines it has.
                    Dim Str As String = "DELETE FROM lineas_pedidos_a_proveedores WHERE codigo_pedido= @codigo_pedido;"
                    Dim Command As New MySqlCommand
                    Command.CommandText = Str
                    Command.Parameters.AddWithValue("@codigo_pedido", cod_pedido.Text)
                    Command.CommandType = CommandType.Text
                    Command.Connection = Form1.dbCon
                    Command.ExecuteNonQuery()


                    Form1.dbCon.Close()
                    ' The form is hidden rather than closed, so the same instance, with its field
                    ' values, is what gets shown again.
                    Me.Hide()
                Else

                End If
            Case "2"

                If MessageBox.Show("Etes-vous sûr de vouloir quitter sans sauvegarder l'Ordre?", "D-TPV - Confirmation", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then

                    If Not Form1.dbCon Is Nothing Then
                        Form1.dbCon.Close()
                    End If

                    Form1.dbCon.Open()

                    Dim Str As String = "DELETE FROM lineas_pedidos_a_proveedores WHERE codigo_pedido= @codigo_pedido;"
                    Dim Command As New MySqlCommand
                    Command.CommandText = Str
                    Command.Parameters.AddWithValue("@codigo_pedido", cod_pedido.Text)
                    Command.CommandType = CommandType.Text
                    Command.Connection = Form1.dbCon
                    Command.ExecuteNonQuery()


                    Form1.dbCon.Close()
                    Me.Hide()
                Else

                End If
            Case Else
                If MessageBox.Show("¿Esta seguro de que desea salir sin guardar el Pedido?", "D-TPV - Confirmacion", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then

                    If Not Form1.dbCon Is Nothing Then
                        Form1.dbCon.Close()
                    End If

                    Form1.dbCon.Open()

                    Dim Str As String = "DELETE FROM lineas_pedidos_a_proveedores WHERE codigo_pedido= @codigo_pedido;"
                    Dim Command As New MySqlCommand
                    Command.CommandText = Str
                    Command.Parameters.AddWithValue("@codigo_pedido", cod_pedido.Text)
                    Command.CommandType = CommandType.Text
                    Command.Connection = Form1.dbCon
                    Command.ExecuteNonQuery()


                    Form1.dbCon.Close()
                    Me.Hide()
                Else

                End If
        End Select


    End Sub

    ''' <summary>
    ''' Four-character premises code handled like the currency code. For example, "0003" becomes "3"
    ''' before Form1.busqu_local_pedido_prove. The save button does not require a premises to be
    ''' chosen.
    ''' </summary>
    Private Sub cod_loc_TextChanged(sender As Object, e As EventArgs) Handles cod_loc.TextChanged

        If Len(cod_loc.Text) = 4 And cod_loc.Text <> "0000" Then
            Dim codigo = cod_loc.Text

            If (Mid(codigo, 1, 1) = "0") Then
                codigo = Mid(codigo, 2, 3)
                If (Mid(codigo, 1, 1) = "0") Then
                    codigo = Mid(codigo, 2, 2)
                    If (Mid(codigo, 1, 1) = "0") Then
                        codigo = Mid(codigo, 2, 1)
                        If (Mid(codigo, 1, 1) = "0") Then
                            Select Case My.Settings.idioma
                                Case "1"
                                    MsgBox("Introduzca un codigo de Local valido")
                                Case "2"
                                    MsgBox("Entrez un code valide local")
                                Case Else
                                    MsgBox("Introduzca un codigo de Local valido")
                            End Select

                            Return


                        End If
                    End If
                End If
            End If

            Form1.busqu_local_pedido_prove(codigo)


        End If
    End Sub

    ''' <summary>
    ''' A real premises name is looked up by name, and choosing the prompt resets cod_loc to "0000".
    ''' Exceptions are swallowed.
    ''' </summary>
    Private Sub loc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles loc.SelectedIndexChanged
        Try
            Select Case My.Settings.idioma
                Case "1"
                    If loc.Text <> "Seleccione Local" Then
                        Form1.busqu_loc_pedido_prove_nombre(loc.Text)
                    Else
                        cod_loc.Text = "0000"
                    End If
                Case "2"
                    If loc.Text <> "Sélectionnez Local" Then
                        Form1.busqu_loc_pedido_prove_nombre(loc.Text)
                    Else
                        cod_loc.Text = "0000"
                    End If
                Case Else
                    If loc.Text <> "Seleccione Local" Then
                        Form1.busqu_loc_pedido_prove_nombre(loc.Text)
                    Else
                        cod_loc.Text = "0000"
                    End If
            End Select

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Premises picker. Form1.showgrid2 fills the list before Locales is shown modally, and the
    ''' preset "0000" is written back if the user cancels.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Locales.reclamado_por = Me
        Form1.showgrid2()
        Locales.respuesta = "0000"
        Locales.ShowDialog()
        cod_loc.Text = Locales.respuesta
    End Sub

    ''' <summary>
    ''' Records which line is selected for the edit and delete buttons. Clicks on the header row
    ''' come with RowIndex -1 and are ignored, as are rows whose first cell is empty, such as the
    ''' blank new-entry row.
    ''' </summary>
    Private Sub DataGrid4_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellClick

        If e.RowIndex < 0 Then
            Return
        End If

        ' OrElse short-circuits, so ToString is never called on a Nothing value.
        If DataGrid4.Rows(e.RowIndex).Cells(0).Value Is Nothing OrElse DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then
            Return
        End If


        Dim id As New Object
        id = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        ' Str puts a leading space before non-negative numbers, which is why the value is trimmed.
        ' For example, id 15 gives " 15" and then "15".
        a_modificar = Str(id)
        a_modificar = a_modificar.Trim
        desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        desc_a_modificar = desc_a_modificar.Trim

    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic, so clicking directly on a cell's content also updates the
    ''' selection.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If e.RowIndex < 0 Then
            Return
        End If

        If DataGrid4.Rows(e.RowIndex).Cells(0).Value Is Nothing OrElse DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then
            Return
        End If


        Dim id As New Object
        id = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        a_modificar = Str(id)
        a_modificar = a_modificar.Trim
        desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        desc_a_modificar = desc_a_modificar.Trim
    End Sub

    ''' <summary>
    ''' Opens the line-edit dialog for the selected line. If nothing has been clicked, a_modificar
    ''' is still empty and only a message is shown.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Linea a Modificar")
                Case "2"
                    MsgBox("Sélectionnez la ligne à modifier")
                Case "3"
                    MsgBox("Select Line to Edit")
                Case Else
                    MsgBox("Seleccione Linea a Modificar")
            End Select

        Else
            ' The order code and line id are pushed into the dialog's controls before it is shown.
            ' ShowDialog blocks, so anything set after it would only take effect once the dialog
            ' has closed.
            modificar_linea_de_pedido_a_proveedores.n_pedido.Text = cod_pedido.Text
            modificar_linea_de_pedido_a_proveedores.id_linea.Text = a_modificar
            modificar_linea_de_pedido_a_proveedores.proviene_de = "Alta"
            modificar_linea_de_pedido_a_proveedores.Timer1.Enabled = True
            modificar_linea_de_pedido_a_proveedores.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected order line after confirmation, then reloads the grid from the database.
    ''' If no line is selected, only a prompt appears.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Dim id_borrar As String

        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione el Linea a Eliminar")
                Case "2"
                    MsgBox("Select Line supprimer")
                Case "3"
                    MsgBox("Select Line to Delete")
                Case Else
                    MsgBox("Seleccione el Linea a Eliminar")
            End Select

        Else
            id_borrar = a_modificar

            ' Pads the id with leading zeros to four characters. For example, "7" becomes "0007",
            ' while "12345" is left unchanged.
            While Len(id_borrar) < 4
                id_borrar = "0" & id_borrar
            End While

            Select Case My.Settings.idioma
                Case "1"

                    If MessageBox.Show("¿Esta seguro de que desea eliminar la linea?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then

                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If

                        Form1.dbCon.Open()

                        ' The row is deleted by its line id, a_modificar, so only the selected
                        ' line is removed and not the whole order.
                        Dim Str As String = "DELETE FROM lineas_pedidos_a_proveedores WHERE id = @id;"
                        Dim Command As New MySqlCommand
                        Command.CommandText = Str
                        Command.Parameters.AddWithValue("@id", a_modificar)
                        Command.CommandType = CommandType.Text
                        Command.Connection = Form1.dbCon
                        Command.ExecuteNonQuery()
                        MsgBox("Datos Borrados.")

                        Form1.dbCon.Close()
                        ' The grid is refilled only after the connection has been closed, so it
                        ' shows the table as it is without the deleted row.
                        Form1.llenar_lineas_pedido_A_PROVEEDORES(cod_pedido.Text)
                    Else

                    End If
                Case "2"

                    If MessageBox.Show("Etes-vous sûr de vouloir supprimer la ligne?", "D-TPV - Suppression des données", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then

                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If

                        Form1.dbCon.Open()

                        Dim Str As String = "DELETE FROM lineas_pedidos_a_proveedores WHERE id = @id;"
                        Dim Command As New MySqlCommand
                        Command.CommandText = Str
                        Command.Parameters.AddWithValue("@id", a_modificar)
                        Command.CommandType = CommandType.Text
                        Command.Connection = Form1.dbCon
                        Command.ExecuteNonQuery()
                        MsgBox("supprimé des données.")

                        Form1.dbCon.Close()
                        Form1.llenar_lineas_pedido_A_PROVEEDORES(cod_pedido.Text)
                    Else

                    End If
                Case "3"

                    If MessageBox.Show("Are you sure you want to delete the line?", "D-TPV - Deleting data", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then

                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If

                        Form1.dbCon.Open()

                        Dim Str As String = "DELETE FROM lineas_pedidos_a_proveedores WHERE id = @id;"
                        Dim Command As New MySqlCommand
                        Command.CommandText = Str
                        Command.Parameters.AddWithValue("@id", a_modificar)
                        Command.CommandType = CommandType.Text
                        Command.Connection = Form1.dbCon
                        Command.ExecuteNonQuery()
                        MsgBox("deleted data.")

                        Form1.dbCon.Close()
                        Form1.llenar_lineas_pedido_A_PROVEEDORES(cod_pedido.Text)
                    Else

                    End If
                Case Else
                    If MessageBox.Show("¿Esta seguro de que desea eliminar la linea?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then

                        If Not Form1.dbCon Is Nothing Then
                            Form1.dbCon.Close()
                        End If

                        Form1.dbCon.Open()

                        Dim Str As String = "DELETE FROM lineas_pedidos_a_proveedores WHERE id = @id;"
                        Dim Command As New MySqlCommand
                        Command.CommandText = Str
                        Command.Parameters.AddWithValue("@id", a_modificar)
                        Command.CommandType = CommandType.Text
                        Command.Connection = Form1.dbCon
                        Command.ExecuteNonQuery()
                        MsgBox("Datos Borrados.")

                        Form1.dbCon.Close()
                        Form1.llenar_lineas_pedido_A_PROVEEDORES(cod_pedido.Text)
                    Else

                    End If
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Saves the order header. The grid must contain at least one row, and payment method, currency
    ''' and supplier are checked against their placeholders in that order, stopping at the first one
    ''' missing. The codes are then stripped of leading zeros, and one row is inserted. Finally the
    ''' form is hidden and the order list in Form1 is reloaded.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click


        ' An empty grid skips all saving and shows the "add an item" message instead.
        If DataGrid4.RowCount > 0 Then
            Dim cmd As New MySqlCommand
            Dim cod_prove_totaldos As String
            Select Case My.Settings.idioma
                Case "1"

                    If COD_F_PAGO.Text = "0000" Then
                        MsgBox("Por favor seleccione Forma de Pago.")
                        Return
                    End If
                    If COD_DIV.Text = "0000" Then
                        MsgBox("Por favor seleccione Divisa.")
                        Return
                    End If
                    If cod_prove.Text = "000000" Then
                        MsgBox("Por favor seleccione Proveedor.")
                        Return
                    End If
                Case "2"
                    If COD_F_PAGO.Text = "0000" Then
                        MsgBox("S'il vous plaît Sélectionnez paiement.")
                        Return
                    End If
                    If COD_DIV.Text = "0000" Then
                        MsgBox("S'il vous plaît sélectionnez Devise.")
                        Return
                    End If
                    If cod_prove.Text = "000000" Then
                        MsgBox("S'il vous plaît sélectionner fournisseur.")
                        Return
                    End If
                Case "3"
                    If COD_F_PAGO.Text = "0000" Then
                        MsgBox("Please Select payment.")
                        Return
                    End If
                    If COD_DIV.Text = "0000" Then
                        MsgBox("Please select Currency.")
                        Return
                    End If
                    If cod_prove.Text = "000000" Then
                        MsgBox("Please select Provider.")
                        Return
                    End If
                Case Else
                    If COD_F_PAGO.Text = "0000" Then
                        MsgBox("Por favor seleccione Forma de Pago.")
                        Return
                    End If
                    If COD_DIV.Text = "0000" Then
                        MsgBox("Por favor seleccione Divisa.")
                        Return
                    End If
                    If cod_prove.Text = "000000" Then
                        MsgBox("Por favor seleccione Proveedor.")
                        Return
                    End If
            End Select


            ' Supplier-code zero-stripping for the insert. For example, "000045" becomes "45". The
            ' placeholder "000000" has already been rejected above.
            cod_prove_totaldos = cod_prove.Text

            If (Mid(cod_prove_totaldos, 1, 1) = "0") Then
                cod_prove_totaldos = Mid(cod_prove_totaldos, 2, 5)
                If (Mid(cod_prove_totaldos, 1, 1) = "0") Then
                    cod_prove_totaldos = Mid(cod_prove_totaldos, 2, 4)
                    If (Mid(cod_prove_totaldos, 1, 1) = "0") Then
                        cod_prove_totaldos = Mid(cod_prove_totaldos, 2, 3)
                        If (Mid(cod_prove_totaldos, 1, 1) = "0") Then
                            cod_prove_totaldos = Mid(cod_prove_totaldos, 2, 2)
                            Try
                                ' This compares against the number 0 rather than the string "0",
                                ' so the character is converted to a number. The Catch turns any
                                ' conversion failure into "0".
                                If (Mid(cod_prove_totaldos, 1, 1) = 0) Then
                                    cod_prove_totaldos = Mid(cod_prove_totaldos, 2, 1)
                                    If (Mid(cod_prove_totaldos, 1, 1) = 0) Then
                                        cod_prove_totaldos = "0"
                                    End If
                                End If
                            Catch
                                cod_prove_totaldos = "0"
                            End Try

                        End If
                    End If
                End If
            End If

            ' Currency and payment codes are reduced the same way. For example, "0012" becomes
            ' "12". A code made only of zeros ends as "0".
            Dim cod_divisa As String = COD_DIV.Text

            If (Mid(cod_divisa, 1, 1) = "0") Then
                cod_divisa = Mid(cod_divisa, 2, 3)
                If (Mid(cod_divisa, 1, 1) = "0") Then
                    cod_divisa = Mid(cod_divisa, 2, 2)
                    If (Mid(cod_divisa, 1, 1) = "0") Then
                        cod_divisa = Mid(cod_divisa, 2, 1)
                        If (Mid(cod_divisa, 1, 1) = "0") Then
                            cod_divisa = "0"
                        End If
                    End If
                End If
            End If


            Dim cod_pago As String = COD_F_PAGO.Text

            If (Mid(cod_pago, 1, 1) = "0") Then
                cod_pago = Mid(cod_pago, 2, 3)
                If (Mid(cod_pago, 1, 1) = "0") Then
                    cod_pago = Mid(cod_pago, 2, 2)
                    If (Mid(cod_pago, 1, 1) = "0") Then
                        cod_pago = Mid(cod_pago, 2, 1)
                        If (Mid(cod_pago, 1, 1) = "0") Then
                            cod_pago = "0"
                        End If
                    End If
                End If
            End If


            ' The premises code is not validated above, so its placeholder "0000" reaches this
            ' point and is stored as "0".
            Dim cod_local As String = cod_loc.Text

            If (Mid(cod_local, 1, 1) = "0") Then
                cod_local = Mid(cod_local, 2, 3)
                If (Mid(cod_local, 1, 1) = "0") Then
                    cod_local = Mid(cod_local, 2, 2)
                    If (Mid(cod_local, 1, 1) = "0") Then
                        cod_local = Mid(cod_local, 2, 1)
                        If (Mid(cod_local, 1, 1) = "0") Then
                            cod_local = "0"
                        End If
                    End If
                End If
            End If


            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If

            Form1.dbCon.Open()
            ' The status columns Recibido, Albaran and Factura are written as the literal 'No' for
            ' every new order. All other values come from parameters, and @id is the order code
            ' that the lines were stored under.
            cmd.CommandText = "INSERT INTO pedidos_a_proveedores (id,codigo_proveedor,proveedor,codigo_divisa," & _
                "codigo_forma_de_pago,codigo_local,referencia_pedido,expedicion,observaciones,Ccondiciones,detalles_envio,portes," & _
                "albara_valorado,Fecha,Fecha_recepcion,Recibido,Albaran,Factura,Importe) values(@id,@codigo_proveedor," & _
                "@proveedor,@codigo_divisa,@codigo_forma_de_pago," & _
                "@codigo_local,@referencia_pedido,@expedicion," & _
                "@observaciones," & _
                "@condiciones,@detalles_envio,@portes," & _
                "@albara_valorado,@fecha,@fecha_recepcion,'No','No','No',@importe)"
            cmd.Parameters.AddWithValue("@id", cod_pedido.Text)
            cmd.Parameters.AddWithValue("@codigo_proveedor", cod_prove_totaldos)
            cmd.Parameters.AddWithValue("@proveedor", prove.Text)
            cmd.Parameters.AddWithValue("@codigo_divisa", cod_divisa)
            cmd.Parameters.AddWithValue("@codigo_forma_de_pago", cod_pago)
            cmd.Parameters.AddWithValue("@codigo_local", cod_local)
            cmd.Parameters.AddWithValue("@referencia_pedido", referencia_del_pedido.Text)
            cmd.Parameters.AddWithValue("@expedicion", expedicion.Text)
            cmd.Parameters.AddWithValue("@observaciones", observaciones.Text)
            cmd.Parameters.AddWithValue("@condiciones", condiciones.Text)
            cmd.Parameters.AddWithValue("@detalles_envio", detalles_envio.Text)
            cmd.Parameters.AddWithValue("@portes", portes.Text)
            cmd.Parameters.AddWithValue("@albara_valorado", albaran_valorado.Text)
            cmd.Parameters.AddWithValue("@fecha", fechalistados1.Text)
            cmd.Parameters.AddWithValue("@fecha_recepcion", fechalistados2.Text)
            ' The amount is taken as the text of total_sin, exactly as displayed.
            cmd.Parameters.AddWithValue("@importe", total_sin.Text)

            cmd.CommandType = CommandType.Text
            cmd.Connection = Form1.dbCon
            cmd.ExecuteNonQuery()

            Form1.dbCon.Close()

            Select Case My.Settings.idioma
                Case "1"

                    MsgBox("Datos Guardados")
                Case "2"

                    MsgBox("Données sauvegardées")
                Case "3"

                    MsgBox("Data Saved")
                Case Else

                    MsgBox("Datos Guardados")
            End Select

            ' The form is hidden before Form1 reloads the order list, so the refreshed list
            ' includes the new header row.
            Me.Hide()

            Form1.llenar_pedidos_A_PROVEEDORES()

        Else

            Select Case My.Settings.idioma
                Case "1"

                    MsgBox("Introduzca algun articulo al pedido")
                Case "2"

                    MsgBox("S'il vous plaît entrer un peu de produit sur ​​commande")
                Case "3"

                    MsgBox("Enter any item to order")
                Case Else

                    MsgBox("Introduzca algun articulo al pedido")
            End Select

        End If

    End Sub

    Private Sub total_sin_TextChanged(sender As Object, e As EventArgs) Handles total_sin.TextChanged

    End Sub
End Class
