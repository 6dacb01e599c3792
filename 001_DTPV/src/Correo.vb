' Composes and sends a plain-text email from a form. Addresses typed or picked from a grid go into
' the blind copy list, the cc and cco boxes fill the copy and blind copy lists, and files the user
' picks become attachments. The SMTP server, port and optional credentials come from application
' settings. The send button runs enviar_emais, which parses the main address box into mensaje.Bcc
' and then calls SendMail to fill in the rest of the same MailMessage and send it. Activation
' checks that a server is set before sending is enabled.
Imports System.Net.Mail

Public Class correo
    Private obj As SmtpClient
    Private Attachment As Attachment
    Private Mailmsg As New MailMessage
    ''' <summary>
    ''' Kept for the form's lifetime and reused on every send, so each send clears or disposes what
    ''' the previous one left in its recipient and attachment collections.
    ''' </summary>
    Private mensaje As New MailMessage
    ''' <summary>
    ''' Set when activation has opened the configuration dialog by itself, so it is opened only
    ''' once; Button1 resets it when the form is hidden.
    ''' </summary>
    Private configuracion_pedida As Boolean

    Sub enviar_emais()
        ProgressBar1.Visible = True
        Dim total As Integer

        total = Len(txtEmail.Text)
        ' There is one progress step per character, so an empty box gives a maximum of zero and
        ' the loop does not run.
        ProgressBar1.Maximum = total

        Dim i As Integer
        Dim cadena As String
        Dim inicio As Integer
        Dim letras As Integer
        Dim caracter As String

        inicio = 1

        ' Bcc is cleared here and not in SendMail, because SendMail adds the cco addresses to the
        ' same collection after this parse.
        mensaje.Bcc.Clear()

        For i = 1 To total

            caracter = Mid(txtEmail.Text, i, 1)

            If caracter = ";" Then
                cadena = Mid(txtEmail.Text, inicio, letras)
                ' Empty pieces (a leading ";" or ";;") and malformed addresses throw here. Empty
                ' pieces are skipped without notice; a malformed address is reported and skipped.
                Try
                    mensaje.Bcc.Add(cadena)
                Catch ex As Exception
                    If cadena.Trim() <> "" Then MsgBox(cadena & ": " & ex.Message)
                End Try
                inicio = i + 1
                letras = 0
            Else
                ' The final character closes the last piece without a ";", hence letras + 1 to
                ' include it. A text ending in ";" has already added its last piece in the branch
                ' above.
                If (i = total) Then
                    cadena = Mid(txtEmail.Text, inicio, letras + 1)
                    Try
                        mensaje.Bcc.Add(cadena)
                    Catch ex As Exception
                        If cadena.Trim() <> "" Then MsgBox(cadena & ": " & ex.Message)
                    End Try
                Else
                    letras = letras + 1
                End If
            End If
            ProgressBar1.Value = i
            ProgressBar1.Refresh()
        Next

        ' The idioma setting picks the message language, and any unknown code falls back to
        ' Spanish.
        Select Case My.Settings.idioma
            Case "1"
                Label8.Text = "Espere por favor ..."
            Case "2"
                Label8.Text = "S'il vous plaît patienter ..."
            Case "3"
                Label8.Text = "Please wait ..."
            Case Else
                Label8.Text = "Espere por favor ..."
        End Select

        SendMail()
        ProgressBar1.Visible = False

    End Sub
    ''' <summary>
    ''' Completes mensaje and sends it synchronously. A malformed From, cc or cco address, an
    ''' unreadable attachment path or an SMTP failure ends the whole send and is shown only in
    ''' Label8, unlike the per-address reporting in enviar_emais.
    ''' </summary>
    Sub SendMail()
        Try

            With mensaje
                .From = New MailAddress(correo_desde.Text)
                .Subject = txtSubject.Text
                .Body = txtBody.Text
                .IsBodyHtml = False
                .Priority = System.Net.Mail.MailPriority.Normal
            End With
            mensaje.CC.Clear()
            For Each destino As String In cc.Text.Split(";"c)
                If destino.Trim() <> "" Then mensaje.CC.Add(destino.Trim())
            Next
            For Each destino As String In cco.Text.Split(";"c)
                If destino.Trim() <> "" Then mensaje.Bcc.Add(destino.Trim())
            Next
            ' Attachments from the previous send are disposed before the collection is cleared,
            ' and each listed path is then attached again.
            For Each adjunto As System.Net.Mail.Attachment In mensaje.Attachments
                adjunto.Dispose()
            Next
            mensaje.Attachments.Clear()
            For Each archivo As ListViewItem In lvArchivos.Items
                mensaje.Attachments.Add(New System.Net.Mail.Attachment(archivo.Text))
            Next
            ' A new client is built from the current settings for each send and disposed when the
            ' block ends.
            Using smtp As New System.Net.Mail.SmtpClient()
            smtp.Host = My.Settings.smpt_serv
            smtp.Port = My.Settings.smpt_port
            ' Credentials are attached only when the setting asks for them, and then only over an
            ' encrypted connection (STARTTLS). Otherwise the client uses its defaults.
            If My.Settings.necesita_credencial = True Then
                smtp.EnableSsl = True
                smtp.Credentials = New Net.NetworkCredential(My.Settings.smpt_usu, My.Settings.smpt_pass)
            End If
            smtp.Send(mensaje)
            End Using
            Select Case My.Settings.idioma
                Case "1"
                    Label8.Text = "Mensaje Enviado satisfactoriamente"
                Case "2"
                    Label8.Text = "Message envoyé avec succès"
                Case "3"
                    Label8.Text = "Message sent successfully"
                Case Else
                    Label8.Text = "Mensaje Enviado satisfactoriamente"
            End Select

        Catch ex As Exception
            Label8.Text = "ERROR: " & ex.Message

        End Try

    End Sub

    Private Sub btnEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviar.Click
        enviar_emais()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing the flag lets the next activation prompt for configuration again if the server
        ' is still empty.
        configuracion_pedida = False
        Me.Hide()
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Try
            dim f as new OpenFileDialog
            If f.ShowDialog = DialogResult.OK Then
            Dim IT As New ListViewItem
            IT.Text = f.FileName
            lvArchivos.Items.Add(IT)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminar.Click
        Try
            Dim MiItem As New ListViewItem
            For Each MiItem In lvArchivos.SelectedItems
                MiItem.Remove()
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Visible = True
        TextBox2.Visible = True
        Button3.Visible = True
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Only the address is used as From in SendMail; the display name is saved and shown in
        ' correo_de but not put on the message.
        My.Settings.correo_desde = TextBox2.Text
        My.Settings.nombre_correo_desde = TextBox1.Text
        My.Settings.Save()
        correo_desde.Text = TextBox2.Text
        correo_de.Text = TextBox1.Text

        TextBox1.Visible = False
        TextBox2.Visible = False
        Button3.Visible = False
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Shows the picker: the grid, the correos box that collects clicked addresses, and
        ' Button9, which copies every address.
        Form1.llenarclientes_correo()
        correos.Visible = True
        DataGrid1.Visible = True
        Button9.Visible = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        txtEmail.Text = txtEmail.Text & correos.Text
    End Sub

    Private Sub DataGrid1_CellClick(ByVal sender As Object,
                                    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

            Dim Valor = DataGrid1.Rows(e.RowIndex).Cells(1).Value

            ' Toggles the address in correos. Starting from "", clicking a then b gives ";a;b".
            ' Deselecting a runs Replace(";a;b;", ";a;", ";") = ";b;", and trimming the last ";"
            ' leaves ";b". A click in another column takes the removal branch, which changes
            ' nothing when the value is absent.
            If (DataGrid1.Rows(e.RowIndex).Cells(1).Selected) Then
                correos.Text = correos.Text & ";" & Valor
            Else
                Dim resto As String = Replace(correos.Text & ";", ";" & Valor & ";", ";")
                correos.Text = resto.Substring(0, resto.Length - 1)
            End If

    End Sub

    Private Sub DataGrid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid1.CellContentClick

    End Sub

    Private Sub DataGrid1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGrid1.SelectionChanged


    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        cc.Text = cc.Text & correos.Text
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        cco.Text = cco.Text & correos.Text
    End Sub

    Private Sub correo_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' An empty server setting disables sending. The flag keeps the modal dialog from
            ' reopening when the form is activated again after that dialog closes.
            If My.Settings.smpt_serv = "" Then
                btnEnviar.Enabled = False
                If Not configuracion_pedida Then
                    configuracion_pedida = True
                    configuracion_correo.ShowDialog()
                End If
            Else
                btnEnviar.Enabled = True
            End If
        Catch
        End Try

    End Sub

    Private Sub correo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button8_Click_1(sender As Object, e As EventArgs) Handles Button8.Click
        ' Loads the saved settings into the dialog's fields so it opens showing the current
        ' configuration.
        configuracion_correo.servi_smpt.Text = My.Settings.smpt_serv
        configuracion_correo.port_smpt.Text = My.Settings.smpt_port
        configuracion_correo.usu_smpt.Text = My.Settings.smpt_usu
        configuracion_correo.pass_smpt.Text = My.Settings.smpt_pass

        If My.Settings.necesita_credencial = True Then
            configuracion_correo.CheckBox1.Checked = True
        Else
            configuracion_correo.CheckBox1.Checked = False
        End If


        configuracion_correo.ShowDialog()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim i As Integer
        Dim filas As Integer
        Dim email As Object
        filas = DataGrid1.RowCount
        If filas = 0 Then

            Exit Sub
        End If

        ' Appends the column 1 value of every row, each preceded by ";". Blank values are skipped,
        ' and the parser in enviar_emais ignores the leading empty piece.
        For i = 0 To filas - 1
            email = DataGrid1.Rows(i).Cells(1).Value
            If email.ToString <> "" Then
                txtEmail.Text = txtEmail.Text & ";" & email
            End If
        Next
    End Sub
End Class
