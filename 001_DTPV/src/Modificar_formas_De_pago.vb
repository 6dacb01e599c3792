''' <summary>
''' A form that edits one payment-method record. Three text boxes filter keystrokes through
''' SoloNumeros. The save button checks the description and code, turns radio buttons and check
''' boxes into string flags in the public fields, and writes everything with a parameterized UPDATE
''' over Form1's shared connection. It then has Form1 refill its payment-method list and hides
''' itself. Because both buttons hide the form instead of closing it, the same instance and its
''' field values remain.
''' </summary>
Public Class modificar_formas_De_pago
    ''' <summary>
    ''' These are assigned only in the save handler, so while the form is hidden they hold the
    ''' values from the last successful save.
    ''' </summary>
    Public tipo_de_aplazamiento, recibos_por_defecto, dias_aplazados, plazos, importe_Aplazado, pagado_al_vencimiento, pago_metalico As String

    Private Sub modificar_formas_De_pago_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles d_apla.KeyPress
        ' SoloNumeros maps the key code, and a result of 0 marks the key as rejected. Setting
        ' Handled then stops the character from reaching the box.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_apla.TextChanged

    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n_plazos.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_plazos.TextChanged

    End Sub

    Private Sub i_apla_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles i_apla.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If


    End Sub

    Private Sub fp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp.TextChanged
    End Sub

    'este es el de guardar.

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' An empty description shows a message in the language chosen by My.Settings.idioma: "1"
        ' Spanish, "2" French, "3" English, and any other value Spanish. Nothing is saved.
        If fp.Text = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Por favor introduzca una descripcion.")
                Case "2"
                    MsgBox("S'il vous plaît entrer une description.")
                Case "3"
                    MsgBox("Please enter a description.")
                Case Else
                    MsgBox("Por favor introduzca una descripcion.")
            End Select
        Else
            Dim var As String
            var = cod_fp.Text

            ' Strips up to three leading zeros, expecting a four-character code. For example,
            ' "0042" becomes "042" and then "42", "0100" becomes "100", and "0000" is rejected on
            ' its fourth step. A code that does not start with "0" is used unchanged as the ID.
            If Mid(var, 1, 1) = "0" Then
                var = Mid(var, 2, 3)

                If Mid(var, 1, 1) = "0" Then
                    var = Mid(var, 2, 2)

                    If Mid(var, 1, 1) = "0" Then
                        var = Mid(var, 2, 1)

                        If Mid(var, 1, 1) = "0" Then

                            Select Case My.Settings.idioma
                                Case "1"
                                    MsgBox("Introduzca un codigo de Forma de Pago valido")
                                Case "2"
                                    MsgBox("Entrez un code valide Méthode de paiement")
                                Case "3"
                                    MsgBox("Enter a code valid Payment Method")
                                Case Else
                                    MsgBox("Introduzca un codigo de Forma de Pago valido")
                            End Select
                            Exit Sub
                        End If
                    End If
                End If
            Else
            End If
            ' The first radio button gives "1" and anything else "2". The receipts choice below
            ' follows the same 1/2 convention.
            If (t_apla_1.Checked = True) Then
                tipo_de_aplazamiento = "1"
            Else
                tipo_de_aplazamiento = "2"
            End If
            If (r_p_def_1.Checked = True) Then
                recibos_por_defecto = "1"
            Else
                recibos_por_defecto = "2"
            End If
            ' The text values are taken exactly as typed and may be empty. The key filter limits
            ' what can be typed but not what is pasted.
            dias_aplazados = d_apla.Text
            plazos = n_plazos.Text
            importe_Aplazado = i_apla.Text
            ' The check boxes are stored as "1"/"0", unlike the 1/2 radio flags above.
            If (pag_al_ven.Checked = True) Then
                pagado_al_vencimiento = "1"
            Else
                pagado_al_vencimiento = "0"
            End If
            If (p_metalico.Checked = True) Then
                pago_metalico = "1"
            Else
                pago_metalico = "0"
            End If
            ' Closing first means Open is never called on a connection that is already open.
            If (Not Form1.dbCon Is Nothing) Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()
            Dim cmd1 As New MySql.Data.MySqlClient.MySqlCommand
            Try
            ' Every value, including the ID from the stripped code, is bound as a parameter rather
            ' than concatenated into the SQL.
            cmd1.CommandText = "update Formas_De_pago set descripcion= @descripcion, tipo_de_aplazamiento = @tipo_de_aplazamiento, recibos_por_defecto = @recibos_por_defecto, dias_aplazados = @dias_aplazados,  plazos = @plazos" & _
                            ", importe_Aplazado = @importe_Aplazado, pagado_al_vencimiento = @pagado_al_vencimiento, pago_metalico = @pago_metalico Where ID = @ID"
            cmd1.Parameters.AddWithValue("@descripcion", fp.Text)
            cmd1.Parameters.AddWithValue("@tipo_de_aplazamiento", tipo_de_aplazamiento)
            cmd1.Parameters.AddWithValue("@recibos_por_defecto", recibos_por_defecto)
            cmd1.Parameters.AddWithValue("@dias_aplazados", dias_aplazados)
            cmd1.Parameters.AddWithValue("@plazos", plazos)
            cmd1.Parameters.AddWithValue("@importe_Aplazado", importe_Aplazado)
            cmd1.Parameters.AddWithValue("@pagado_al_vencimiento", pagado_al_vencimiento)
            cmd1.Parameters.AddWithValue("@pago_metalico", pago_metalico)
            cmd1.Parameters.AddWithValue("@ID", var)
            cmd1.CommandType = CommandType.Text
            cmd1.Connection = Form1.dbCon
            cmd1.ExecuteNonQuery()
            Finally
                ' The command is disposed and the connection closed even if the update throws. The
                ' exception still propagates, so the success message and the list refresh are
                ' skipped.
                cmd1.Dispose()
                Form1.dbCon.Close()
            End Try

            ' Shown once ExecuteNonQuery returns, whether or not any row matched the ID.
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Cambios Guardados")
                Case "2"
                    MsgBox("Changements sauvegardés")
                Case "3"
                    MsgBox("Changes Saved")
                Case Else
                    MsgBox("Cambios Guardados")
            End Select

            ' Refreshing Form1's list before hiding lets it show the edited description.
            Form1.llenar_formas_depago_formas_de_pago()
            Me.Hide()
        End If

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Cancel hides the form without saving, and the public fields keep their earlier values.
        Me.Hide()
    End Sub


End Class
