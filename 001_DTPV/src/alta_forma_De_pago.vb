' Collects a new payment method on this form, saves it as one row of the formas_de_pago table
' through Form1's shared MySQL connection, and then asks Form1 to reload its payment-method list.
' The three numeric text boxes pass each keystroke to SoloNumeros. Button5 checks the description,
' turns the option controls into text codes, inserts the row and hides the form. Button6 hides the
' form without saving.
Imports MySql.Data.MySqlClient
Public Class alta_forma_De_pago
    ''' <summary>
    ''' These public fields hold the codes built by the last save attempt. The two radio-based codes
    ''' are "1" or "2", and the two check-box codes are "1" or "0". The three numeric fields copy
    ''' the box text as typed, so an empty box is stored as an empty string.
    ''' </summary>
    Public tipo_de_aplazamiento As String
    Public recibos_por_defecto As String
    Public dias_aplazados As String
    Public plazos As String
    Public importe_Aplazado As String
    Public pagado_al_vencimiento As String
    Public pago_metalico As String


    Private Sub n_plazos_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles n_plazos.KeyPress
        ' Asc gives the key's character code. When SoloNumeros returns 0 the key is refused,
        ' because Handled = True stops it from reaching the text box. i_apla and d_apla are
        ' guarded the same way.
        Dim numero As Short = CShort(Asc(e.KeyChar))
        numero = SoloNumeros(numero)
        If numero = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub n_plazos_TextChanged(sender As System.Object, e As System.EventArgs) Handles n_plazos.TextChanged

    End Sub

    Private Sub i_apla_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles i_apla.KeyPress
        Dim numero As Short = CShort(Asc(e.KeyChar))
        numero = SoloNumeros(numero)
        If numero = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub i_apla_TextChanged(sender As System.Object, e As System.EventArgs) Handles i_apla.TextChanged

    End Sub

    Private Sub d_apla_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles d_apla.KeyPress
        Dim numero As Short = CShort(Asc(e.KeyChar))
        numero = SoloNumeros(numero)
        If numero = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub d_apla_TextChanged(sender As System.Object, e As System.EventArgs) Handles d_apla.TextChanged

    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' Hiding keeps the form instance and everything typed into it, so reopening the form shows
        ' the earlier entries.
        Me.Hide()
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim myCommand As MySqlCommand

        ' Only an empty description blocks saving. Setting "1" and any unknown idioma value fall
        ' back to the Spanish message, "2" shows French and "3" shows English.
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

            Exit Sub
        End If


        ' The first radio option of each pair is stored as "1" and the other as "2". For example,
        ' choosing r_p_def_1 gives recibos_por_defecto = "1".
        If t_apla_1.Checked = True Then
            tipo_de_aplazamiento = "1"
        Else
            tipo_de_aplazamiento = "2"
        End If

        If r_p_def_1.Checked = True Then
            recibos_por_defecto = "1"
        Else
            recibos_por_defecto = "2"
        End If

        dias_aplazados = d_apla.Text
        plazos = n_plazos.Text
        importe_Aplazado = i_apla.Text

        If pag_al_ven.Checked = True Then
            pagado_al_vencimiento = "1"
        Else
            pagado_al_vencimiento = "0"
        End If

        If p_metalico.Checked = True Then
            pago_metalico = "1"
        Else
            pago_metalico = "0"
        End If


        ' The shared connection is closed first because MySqlConnection.Open throws if the
        ' connection is already open.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        Try
        Form1.dbCon.Open()
        myCommand = New MySqlCommand


        ' Named parameters carry every value, including the free-text description, so user input
        ' is never spliced into the SQL text.
        myCommand.CommandText = "INSERT INTO formas_de_pago(descripcion,tipo_de_aplazamiento,recibos_por_defecto,dias_aplazados,plazos,importe_Aplazado,pagado_al_vencimiento,pago_metalico) values(@descripcion,@tipo_de_aplazamiento,@recibos_por_defecto,@dias_aplazados,@plazos,@importe_Aplazado,@pagado_al_vencimiento,@pago_metalico)"
        myCommand.Parameters.AddWithValue("@descripcion", fp.Text)
        myCommand.Parameters.AddWithValue("@tipo_de_aplazamiento", tipo_de_aplazamiento)
        myCommand.Parameters.AddWithValue("@recibos_por_defecto", recibos_por_defecto)
        myCommand.Parameters.AddWithValue("@dias_aplazados", dias_aplazados)
        myCommand.Parameters.AddWithValue("@plazos", plazos)
        myCommand.Parameters.AddWithValue("@importe_Aplazado", importe_Aplazado)
        myCommand.Parameters.AddWithValue("@pagado_al_vencimiento", pagado_al_vencimiento)
        myCommand.Parameters.AddWithValue("@pago_metalico", pago_metalico)
        myCommand.CommandType = CommandType.Text
        myCommand.Connection = Form1.dbCon
        myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            Form1.dbCon.Close()
            If myCommand IsNot Nothing Then
                myCommand.Dispose()
            End If
        End Try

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

        ' Form1 rebuilds its payment-method list so the new row appears there, and only then is
        ' this form hidden.
        Call Form1.llenar_formas_depago_formas_de_pago()
        Me.Hide()
    End Sub

    Private Sub alta_forma_De_pago_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
