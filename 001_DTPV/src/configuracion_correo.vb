''' <summary>
''' Saves the SMTP server, port, user, password and credential flag to My.Settings when a server is
''' typed and Val of the port is positive, then enables correo's send button; Button2 hides the form
''' without saving.
''' </summary>
Public Class configuracion_correo
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If servi_smpt.Text = "" Or Val(port_smpt.Text) <= 0 Then
            MsgBox("Introduzca servidor y puerto SMTP")
            Exit Sub
        End If
        My.Settings.smpt_serv = servi_smpt.Text
        My.Settings.smpt_port = port_smpt.Text
        My.Settings.smpt_usu = usu_smpt.Text
        My.Settings.smpt_pass = pass_smpt.Text
        My.Settings.necesita_credencial = CheckBox1.Checked
        My.Settings.Save()
        correo.btnEnviar.Enabled = True
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
