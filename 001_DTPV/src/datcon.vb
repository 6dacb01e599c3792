''' <summary>
''' Lets the user enter database name, user, password, server address and shared path for a main and
''' a local server. Saving stores them in My.Settings, copies them into matching fields on Form1,
''' calls Form1.conectar, then passes each saved value to Form1.insertar_Configuracion under its own
''' key name. A second button toggles masking on both password boxes.
''' </summary>
Public Class datcon

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        My.Settings.n_bd = nbd.Text
        Form1.nbd.Text = nbd.Text
        My.Settings.pass_servidor_principal = pass.Text
        Form1.password.Text = pass.Text
        My.Settings.pass_Servidor_local = pass2.Text
        Form1.password2.Text = pass2.Text
        Form1.usu_prin.Text = usu_prin.Text
        Form1.usu_loc.Text = usu_loc.Text
        My.Settings.usuario_principal = usu_prin.Text
        My.Settings.usuario_local = usu_loc.Text
        My.Settings.ip_servidor_principal = serv.Text
        Form1.server.Text = serv.Text
        My.Settings.ip_servidor_local = serv2.Text
        Form1.server2.Text = serv2.Text
        My.Settings.ruta_comp_servidor_principal = rut.Text
        Form1.rut_serv.Text = rut.Text
        My.Settings.ruta_comp_servidor_local = rut2.Text
        Form1.rut_serv2.Text = rut2.Text
        ' Persists the settings so they survive a restart; the assignments above alone last only
        ' for this session.
        My.Settings.Save()
        Form1.conectar()

        Form1.insertar_Configuracion("pass_p.dp", My.Settings.pass_servidor_principal, True)
        Form1.insertar_Configuracion("server_p.dp", My.Settings.ip_servidor_principal, True)
        Form1.insertar_Configuracion("usu_p.dp", My.Settings.usuario_principal, True)
        Form1.insertar_Configuracion("n_bd.dp", My.Settings.n_bd, True)
        Form1.insertar_Configuracion("rut_hue_p.dp", My.Settings.ruta_comp_servidor_principal, True)

        Form1.insertar_Configuracion("pass_l.dp", My.Settings.pass_Servidor_local, True)
        Form1.insertar_Configuracion("server_l.dp", My.Settings.ip_servidor_local, True)
        Form1.insertar_Configuracion("usu_l.dp", My.Settings.usuario_local, True)
        Form1.insertar_Configuracion("rut_hue_l.dp", My.Settings.ruta_comp_servidor_local, True)

        ' Hiding rather than closing keeps this instance and its typed values for the next Show.
        Me.Hide()

    End Sub


    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles passl.TextChanged

    End Sub

    Private Sub datcon_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub rut_TextChanged(sender As Object, e As EventArgs) Handles rut.TextChanged

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Setting vbNullChar removes masking; each box flips on its own state, so two boxes that
        ' differ stay opposite.
        If pass.PasswordChar = "*" Then
            pass.PasswordChar = vbNullChar
        Else
            pass.PasswordChar = "*"
        End If

        If pass2.PasswordChar = "*" Then
            pass2.PasswordChar = vbNullChar
        Else
            pass2.PasswordChar = "*"
        End If
    End Sub
End Class
