''' <summary>
''' Looks up a customer card with the MelroTro service and, once a card is found, lets the user open
''' its offer list. Typing is blocked in n_tarjeta, so the field changes only from code, such as the
''' Button1 handler. Each change to n_tarjeta posts a UsuarioConsultar request, and Button2 is
''' enabled only after that lookup succeeds. Button2 posts OfertasListado and shows the offer
''' dialog. Button3 and closing the form reset the fields.
''' </summary>
Public Class Buscar_Cliente_MelroTro

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' Disabling Button2 first means offers need a new successful lookup.
        Button2.Enabled = False
        nombre.Text = "Sin Datos"
        apellidos.Text = "Sin Datos"
        dni.Text = "Sin Datos"
        vipis.Text = "Sin Datos"
        cardis.Text = "Sin Datos"
        ' Clearing n_tarjeta fires TextChanged, which exits on empty text, so no request is sent.
        n_tarjeta.Text = ""


        Me.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        entrdat.entdatos(n_tarjeta, Me, 3)
    
    End Sub

    Private Sub Buscar_Cliente_MelroTro_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Repeats the Button3 reset so a reopened form shows no earlier customer's data.
        Button2.Enabled = False

        nombre.Text = "Sin Datos"
        apellidos.Text = "Sin Datos"
        dni.Text = "Sin Datos"
        vipis.Text = "Sin Datos"
        cardis.Text = "Sin Datos"
        n_tarjeta.Text = ""

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        'Respuesta de buscar ofertas ************************
        Dim xml As String = "<?xml version=""1.0"" encoding=""UTF-8""?> <ws-v1c> <login>" + Form1.identificador_vip + "</login> <pass><![CDATA[" + Form1.contraseña_vip + "]]></pass> <comando nombre=""OfertasListado"" /> </ws-v1c>"
        Dim resp_vip As Boolean

        resp_vip = Form1.PostData_list_ofertas(xml, My.Settings.url_melrotro)

        ' The dialog opens only when the post reports success, and it starts at page 1.
        If resp_vip = True Then

            Listado_de_ofertas_vip.cargar_pag(1)
            Listado_de_ofertas_vip.ShowDialog()
        Else
            MsgBox("Error en la recuperacion de datos con MelroTro")

        End If

    End Sub

    Private Sub n_tarjeta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles n_tarjeta.KeyPress
        ' Replacing every key with Chr(0) stops manual typing.
        e.KeyChar = Chr(0)

    End Sub

    Private Sub n_tarjeta_TextChanged(sender As Object, e As EventArgs) Handles n_tarjeta.TextChanged
        ' Resets leave the text empty, and this check keeps them from querying the service.
        If n_tarjeta.Text = "" Then Exit Sub
        'Answer of the user search ************************
        Dim xml As String = "<?xml version=""1.0"" encoding=""UTF-8""?> <ws-v1c> <login>" + Form1.identificador_vip + "</login> <pass><![CDATA[" + Form1.contraseña_vip + "]]></pass> <comando nombre=""UsuarioConsultar"" > <tarjeta>" + n_tarjeta.Text + "</tarjeta> </comando> </ws-v1c>"
        ' Button2 follows the latest lookup: enabled on success, disabled with a message on
        ' failure.
        If Form1.PostData_usuario_vip(xml, My.Settings.url_melrotro) Then
            Button2.Enabled = True
        Else
            Button2.Enabled = False
            MsgBox("Tarjeta no encontrada en MelroTro")
        End If

    End Sub
End Class
