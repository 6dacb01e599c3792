''' <summary>
''' Edits the business details shown on the point of sale and picks a logo image for it. The save
''' button checks five required fields and then writes the values through Form1's two update
''' methods. The other button runs the same check and only hides the form. Each icon opens on-screen
''' entry through entrdat.entdatos for one text box. The logo button loads a picture, shrinks it to
''' 100x100 or 200x100 depending on CheckBox2, saves a "mini" copy beside the original and shows
''' that copy. The two checkboxes store print flags in My.Settings and in Form1's configuration, and
''' copy them into tpv.
''' </summary>
Public Class empresa

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Or does not short-circuit, so all five boxes are tested; ciudad and n_cuenta are not
        ' required and may be saved empty.
        If nempresa.Text = "" Or nif.Text = "" Or email.Text = "" Or direccion.Text = "" Or telefono.Text = "" Then
            ' Languages "1", "2" and "3" get their own text, and any other value falls back to the
            ' same message as "1".
            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Por favor rellene todos los datos")
                Case Is = "2"
                    MsgBox("S'il vous plaît remplir toutes les données")
                Case Is = "3"
                    MsgBox("Please complete all data")
                Case Else
                    MsgBox("Por favor rellene todos los datos")
            End Select
        Else
            ' n_cuenta goes only to update_empresa; update_empresa_iad takes the other six values
            ' in the same order.
            Form1.update_empresa(nempresa.Text, nif.Text, direccion.Text, telefono.Text, email.Text, ciudad.Text, n_cuenta.Text)
            Form1.update_empresa_iad(nempresa.Text, nif.Text, direccion.Text, telefono.Text, email.Text, ciudad.Text)
            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Guardado")
                Case Is = "2"
                    MsgBox("Sauvé")
                Case Is = "3"
                    MsgBox("Saved")
                Case Else
                    MsgBox("Guardado")
            End Select
        End If
      
    End Sub
   
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If nempresa.Text = "" Or nif.Text = "" Or email.Text = "" Or direccion.Text = "" Or telefono.Text = "" Then
            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Por favor rellene todos los datos")
                Case Is = "2"
                    MsgBox("S'il vous plaît remplir toutes les données")
                Case Is = "3"
                    MsgBox("Please complete all data")
                Case Else
                    MsgBox("Por favor rellene todos los datos")
            End Select
        Else
            ' Hiding keeps the form instance and its typed values for the next time it is shown.
            Me.Hide()
        End If
        
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' Every field icon uses this same call, passing the target text box, this form and 0.
        entrdat.entdatos(nempresa, Me, 0)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        entrdat.entdatos(nif, Me, 0)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        entrdat.entdatos(direccion, Me, 0)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        entrdat.entdatos(telefono, Me, 0)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Select Case My.Settings.idioma
            Case Is = "1"
                OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"
            Case Is = "2"
                OpenFileDialog1.Filter = "Fichiers Jpg|*.jpg|Fichiers Bmp|*.bmp|Fichiers Gif|*.gif|Fichiers d'icônes|*.ico"
            Case Is = "3"
                OpenFileDialog1.Filter = "Jpg Files|*.jpg|Bmp Files|*.bmp|Gif Files|*.gif|Icon Files|*.ico"
            Case Else
                OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"
        End Select

        ' Cancelling the dialog leaves the preview, labels and saved files untouched.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim tamanyo As Integer

        Try
            Label6.Text = OpenFileDialog1.FileName
            PictureBox4.Load(OpenFileDialog1.FileName)

            ' The size follows the same CheckBox2 flag that CheckBox2_CheckedChanged stores as
            ' impr_imagen_200: unchecked gives a square 100x100 and checked gives a wide 200x100.
            If CheckBox2.Checked = False Then
                imagenred.Width = 100
                imagenred.Height = 100

                PictureBox4.Width = 100
                PictureBox4.Height = 100

                imagenred.Image = Form1.resizeImage_100(OpenFileDialog1.FileName)
            Else
                imagenred.Width = 200
                imagenred.Height = 100

                PictureBox4.Width = 200
                PictureBox4.Height = 100

                imagenred.Image = Form1.resizeImage_200_x_100(OpenFileDialog1.FileName)
            End If


            Label6.Text = OpenFileDialog1.FileName
            tamanyo = Len(Label6.Text)

            ' The code assumes a dot plus three letters at the end. For example, "C:\logo.jpg" has
            ' length 11, Mid(1, 7) gives "C:\logo" and Mid from position 8 gives ".jpg", which
            ' yields "C:\logomini.jpg".
            nom2.Text = Mid(Label6.Text, 1, tamanyo - 4) & "mini" & Mid(Label6.Text, tamanyo - 3, tamanyo)
            imagenred.Image.Save(nom2.Text)

            ' The preview then shows the resized copy instead of the original file.
            PictureBox4.Load(nom2.Text)
        Catch ex As Exception
            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("No se cargo la imagen")
                Case Is = "2"
                    MsgBox("Pas de charge image")
                Case Is = "3"
                    MsgBox("No image charge")
                Case Else
                    MsgBox("No se cargo la imagen")
            End Select
            'agregar el codigo de error
            Form1.gestion_de_error(ex.ToString)
        End Try

        ' This runs after both success and failure, so imagenred ends up 200x100 even when the
        ' square size was chosen.
        imagenred.Width = 200
        imagenred.Height = 100

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim tmp As String

        If CheckBox1.Checked = True Then
            tmp = "1"
        Else
            tmp = "0"
        End If

        ' The flag is stored as the string "1" or "0" and saved at once. It is then written
        ' through Form1 under "impr_ima.dp" and copied into tpv.impri_image. The handler also runs
        ' when code changes Checked, not only on a click.
        My.Settings.impr_imagen = tmp
        My.Settings.Save()

        Form1.insertar_Configuracion("impr_ima.dp", My.Settings.impr_imagen, True)
        tpv.impri_image.Text = tmp
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim tmp As String

        If CheckBox2.Checked = True Then
            tmp = "1"
        Else
            tmp = "0"
        End If

        ' This mirrors CheckBox1 for the 200-wide image flag, using the key "impr_ima_200.dp" and
        ' tpv.impri_image_200.
        My.Settings.impr_imagen_200 = tmp
        My.Settings.Save()

        Form1.insertar_Configuracion("impr_ima_200.dp", My.Settings.impr_imagen_200, True)
        tpv.impri_image_200.Text = tmp
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        entrdat.entdatos(email, Me, 0)
    End Sub

    ''' <summary>
    ''' Nothing runs on load, so the checkboxes are not set from My.Settings here.
    ''' </summary>
    Private Sub empresa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        entrdat.entdatos(ciudad, Me, 0)
    End Sub
End Class
