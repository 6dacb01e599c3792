Imports MySql.Data.MySqlClient

Public Class consola

    'func para enviar comando
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        introducir_comando()
    End Sub
    'func para salir
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Hides rather than closes, so the form and its accumulated log remain available if it is
        ' shown again.
        Me.Hide()
    End Sub
    'gestion eventos de teclado
    Private Sub comando_KeyPress(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles comando.KeyPress
        ' Character 13 is the carriage return sent by Enter; it runs the same routine as Button1,
        ' and other keys type into the box normally.
        If (e.KeyChar = Convert.ToChar(13)) Then 'tecla enter
            introducir_comando()
        Else

        End If
    End Sub
    Private Sub introducir_comando()
        ' The typed command is echoed with a timestamp and "<-", while replies use "->", so the
        ' log alternates input and output lines.
        TextBox2.Text = TextBox2.Text + vbCrLf + Now().ToString + " <- " + comando.Text
        'compruebo si el comando introducido es alguno de los existentes
        Select Case comando.Text
            Case "ayuda"
                TextBox2.Text = TextBox2.Text + vbCrLf + Now().ToString + " -> Listado de Comandos"
                TextBox2.Text = TextBox2.Text + vbCrLf + " - numero serie = Obtener el numero de serie "
                TextBox2.Text = TextBox2.Text + vbCrLf + " - numero maquina = Obtener el numero de maquina "
                TextBox2.Text = TextBox2.Text + vbCrLf + " - servidor principal = Obtener el servidor principal "
                TextBox2.Text = TextBox2.Text + vbCrLf + " - pass servidor principal = Obtener el password del servidor principal "
            Case "numero serie"
                ' Replies read stored application settings and append them unchanged.
                TextBox2.Text = TextBox2.Text + vbCrLf + Now().ToString + " -> El numero de serie es: " + My.Settings.n_serie
            Case "numero maquina"
                TextBox2.Text = TextBox2.Text + vbCrLf + Now().ToString + " -> El numero de maquina es: " + My.Settings.maquina
            Case "servidor principal"
                TextBox2.Text = TextBox2.Text + vbCrLf + Now().ToString + " -> El servidor principal es: " + My.Settings.ip_servidor_principal
            Case "pass servidor principal"
                TextBox2.Text = TextBox2.Text + vbCrLf + Now().ToString + " -> El password del servidor principal es: " + My.Settings.pass_servidor_principal
            Case Else
                TextBox2.Text = TextBox2.Text + vbCrLf + Now().ToString + " -> Comando desconocido. Escriba 'ayuda' para instrucciones"
        End Select
        ' The input is cleared after every command, known or not, ready for the next entry.
        comando.Text = ""
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Replaces the character of each key pressed in the log box before the box handles it.
        e.KeyChar = ""
    End Sub
End Class
