' Handles part of a client sign-up form: choosing a photo and saving a smaller copy, printing a
' client card, and keeping the country code and country name in step. A photo is loaded, resized
' to 200 by 200 through Form1, saved next to the original with "mini" added to its name, and shown
' from that saved copy. Printing fills ntarjeta before the print job starts, because the PrintPage
' handler reads it for the barcode and the number printed under it. The cod_pais and pais handlers
' drive each other, using Form1 lookups and the paises dialog. Every user message is picked by
' My.Settings.idioma: "1" Spanish, "2" French, "3" English, and any other value falls back to
' Spanish.
Partial Public Class altacliente
    Inherits System.Windows.Forms.Form

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim i As Integer
        Select Case My.Settings.idioma
            Case "1"
                ' The filter text is chosen by language, but every branch offers the same four
                ' extensions in the same order.
                OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"
            Case "2"
                OpenFileDialog1.Filter = "Fichiers JPG|*.jpg|Fichiers BMP|*.bmp|Fichiers GIF|*.gif|Fichiers d'icônes|*.ico"
            Case "3"
                OpenFileDialog1.Filter = "Jpg Files|*.jpg|Bmp Files|*.bmp|Gif Files|*.gif|Icon Files|*.ico"
            Case Else
                OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"
        End Select

        ' If the dialog is cancelled, nothing is loaded and the earlier path is kept.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            ' The steps run in this order: load the original to check that it opens, build the 200
            ' by 200 image, record the full path, then save and reload the small copy. A failure
            ' at any step skips the remaining steps and shows the message in the Catch.
            PictureBox1.Load(OpenFileDialog1.FileName)
            PictureBox1.Width = 200
            PictureBox1.Height = 200
            imagenred.Image = Form1.resizeImage_200_x_200(OpenFileDialog1.FileName)
            Label11.Text = OpenFileDialog1.FileName

            i = Len(Label11.Text)
            ' Inserts "mini" before the last four characters, which are taken to be the dot and a
            ' three-letter extension. Example: "C:\f\foto.jpg" has length 13, giving "C:\f\foto" +
            ' "mini" + ".jpg" = "C:\f\fotomini.jpg". Mid$ stops at the end of the string, so a
            ' length of i from position i-3 still returns only four characters.
            nom2.Text = Mid$(Label11.Text, 1, i - 4) & "mini" & Mid$(Label11.Text, i - 3, i)
            imagenred.Image.Save(nom2.Text)
            PictureBox1.Load(nom2.Text) 'label11 contiene el nombre del archivo con la ruta completa  
        Catch ex As Exception
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("No se cargo la imagen")
                Case "2"
                    MsgBox("Pas de charge image")
                Case "3"
                    MsgBox("No image charge")
                Case Else
                    MsgBox("No se cargo la imagen")
            End Select
        End Try
        ' Label11 is set again after the Try, so it holds the chosen path even when loading or
        ' saving failed.
        Label11.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Closing the form clears HUELLA_FIR and hides the form instead of disposing it. Form1 is
        ' shown again unless stpv is "1", and stpv is then reset to "0" for the next time the form
        ' opens.
        HUELLA_FIR = ""
        Me.Hide()

        If stpv.Text = "1" Then
        Else
            Form1.Show()
        End If

        stpv.Text = "0"
    End Sub

    Private Sub ncod_TextChanged(sender As Object, e As EventArgs) Handles ncod.TextChanged

    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        entrdat.entdatos(DNI, Me, 0)
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        entrdat.entdatos(direccion, Me, 0)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        ' An empty printer setting or "Ninguna" counts as no printer, and nothing is printed.
        If My.Settings.impresora = "" Or My.Settings.impresora = "Ninguna" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Por favor, primero seleccione impresora")
                Case "2"
                    MsgBox("S'il vous plaît première imprimante select")
                Case "3"
                    MsgBox("Please first select printer")
                Case Else '1
                    MsgBox("Por favor, primero seleccione impresora")
            End Select

        Else
            ' The card number is filled only when empty. It copies the client code and pads it on
            ' the left with zeros to six characters. Example: "42" becomes "000042". A code of six
            ' or more characters is left as it is.
            If ntarjeta.Text = "" Then
                ntarjeta.Text = ncod.Text
                While Len(ntarjeta.Text) < 6
                    ntarjeta.Text = "0" & ntarjeta.Text
                End While
            End If

            Dim prt As New Printing.PrintDocument() 'crea un nuevo trabajo de impresion
            prt.PrinterSettings.PrinterName = My.Settings.impresora 'selecciona la impresora
            ' A new PrintDocument is created on each click, so the handler is attached only once
            ' per job. Print raises PrintPage, and the handler ends the job after one page.
            AddHandler prt.PrintPage, AddressOf prt_PrintPage 'asigna el codigo para imprimir la pagina
            Try
                prt.Print() 'empezará trabajo de impresión.
            Catch ex As Exception
                MsgBox(ex.ToString) 'se muestra un mensaje si no hay impresora o algo por el estilo
            End Try
        End If

    End Sub

    Private Sub prt_PrintPage(sender As Object, e As Printing.PrintPageEventArgs)

        ' Figure out where to start printing the abstract.
        ' Set the vertical position to start at the top of the
        ' printable area.
        Dim I As Integer
        Dim vertical_pos As Single = e.MarginBounds.Top
        Dim left_pos As Single = e.MarginBounds.Left

        ' Each font is built in its own Try. If a font name or size from the settings is not
        ' valid, that font stays Nothing. The DrawString that uses it then throws inside its own
        ' Try, so only that field is left off the card.
        Dim font_nom As Font
        Try
            font_nom = New Font(My.Settings.t_fuen_nom, My.Settings.tama_fuen_nom)
        Catch ex As Exception

        End Try

        Dim font_ap As Font
        Try
            font_ap = New Font(My.Settings.t_fuen_apell, My.Settings.tama_fuen_apell)
        Catch ex As Exception

        End Try

        Dim objFont_cod As Font
        Try
            objFont_cod = New Font(My.Settings.t_fuen_id_cli, My.Settings.tama_fuen_id_cli)
        Catch ex As Exception

        End Try

        ' Only the membership-number font has defaults: an empty or "0" size becomes "10" and an
        ' empty name becomes "Arial". Both are written back into My.Settings.
        If My.Settings.tama_fuen_n_soc = "" Or My.Settings.tama_fuen_n_soc = "0" Then My.Settings.tama_fuen_n_soc = "10"

        If My.Settings.t_fuen_n_soc = "" Then My.Settings.t_fuen_n_soc = "Arial"

        Dim font_n_soc As Font
        Try
            font_n_soc = New Font(My.Settings.t_fuen_n_soc, My.Settings.tama_fuen_n_soc)
        Catch ex As Exception

        End Try

        Dim font_f_alta As Font
        Try
            font_f_alta = New Font(My.Settings.t_fuen_f_alta, My.Settings.tama_fuen_f_alta)
        Catch ex As Exception

        End Try

        Dim font_email As Font
        Try
            font_email = New Font(My.Settings.t_fuen_email, My.Settings.tama_fuen_email)
        Catch ex As Exception

        End Try

        Dim font_tele As Font
        Try
            font_tele = New Font(My.Settings.t_fuen_tele, My.Settings.tama_fuen_tele)
        Catch ex As Exception

        End Try

        Dim font_tipo As Font
        Try
            font_tipo = New Font(My.Settings.t_fuen_t_cli, My.Settings.tama_fuen_t_cli)
        Catch ex As Exception

        End Try

        Dim font_empre As Font
        Try
            font_empre = New Font(My.Settings.t_fuen_empre, My.Settings.tama_fuen_empre)
        Catch ex As Exception

        End Try

        Dim font_esta As Font
        Try
            font_esta = New Font(My.Settings.t_fuen_esta, My.Settings.tama_fuen_esta)
        Catch ex As Exception

        End Try

        Try
            ' Each field is printed only when its visi_ setting is on. Its position comes from its
            ' own x and y settings, so fields are placed independently of each other and of the
            ' page margins.
            If My.Settings.visi_nom Then
                e.Graphics.DrawString(Me.nombrealta.Text, font_nom, Brushes.Black, My.Settings.nom_x, _
                                      My.Settings.nom_y)


                vertical_pos += font_nom.GetHeight(e.Graphics)

                vertical_pos += I
            End If
        Catch ex As Exception

        End Try

        Try
            If My.Settings.visi_apell Then
                e.Graphics.DrawString(Me.apellidosalta.Text, font_ap, Brushes.Black, My.Settings.apell_x, _
                                      My.Settings.apell_y)


                vertical_pos += font_ap.GetHeight(e.Graphics)

                vertical_pos += I
            End If
        Catch ex As Exception

        End Try

        Try

            If My.Settings.visi_id_cli Then
                e.Graphics.DrawString(ncod.Text, objFont_cod, Brushes.Black, My.Settings.id_cli_x, _
                                      My.Settings.id_cli_y)
                vertical_pos += objFont_cod.GetHeight(e.Graphics)
                vertical_pos += I
            End If
        Catch ex As Exception

        End Try


        Try

        Catch ex As Exception

        End Try

        Try
            If My.Settings.visi_f_alta Then
                e.Graphics.DrawString(faltaalta.Text, font_f_alta, Brushes.Black, My.Settings.f_alta_x, _
                                      My.Settings.f_alta_y)
                vertical_pos += font_f_alta.GetHeight(e.Graphics)

                vertical_pos += I
            End If
        Catch ex As Exception

        End Try


        Try
            If My.Settings.visi_email Then
                e.Graphics.DrawString(emailalta.Text, font_email, Brushes.Black, My.Settings.email_x, _
                                      My.Settings.email_y)
                vertical_pos += font_email.GetHeight(e.Graphics)

                vertical_pos += I
            End If
        Catch ex As Exception

        End Try


        Try
            If My.Settings.visi_tele Then
                e.Graphics.DrawString(telefonoalta.Text, font_tele, Brushes.Black, My.Settings.tele_x, _
                                      My.Settings.tele_y)
                vertical_pos += font_tele.GetHeight(e.Graphics)

                vertical_pos += I
            End If
        Catch ex As Exception

        End Try


        Try
            If My.Settings.visi_empre Then
                ' The company name and the store name are read from controls on other forms, tpv
                ' and Form1, not from this form.
                e.Graphics.DrawString(tpv.nempresa.Text, font_empre, Brushes.Black, My.Settings.empre_x, _
                                      My.Settings.empre_y)
                vertical_pos += font_empre.GetHeight(e.Graphics)

                vertical_pos += I
            End If
        Catch ex As Exception

        End Try

        Try
            If My.Settings.visi_esta Then
                e.Graphics.DrawString(Form1.Local.Text, font_esta, Brushes.Black, My.Settings.esta_x, _
                                      My.Settings.esta_y)
                vertical_pos += font_esta.GetHeight(e.Graphics)

                vertical_pos += I
            End If
        Catch ex As Exception

        End Try


        If My.Settings.visi_c_b_ns = True Then

            Dim cod As New BarCode128
            Dim tipo As BarCode128.eTipoDeCódigo128
            ' The barcode is built from the padded card number in ntarjeta. The drawing loop below
            ' then reads its bar widths from etiquetas.patron_barras.
            cod.GenerarBarrasImpresora(ntarjeta.Text, tipo, -1, 2, 10, 250, False, "System", 4)

            Dim largo, y As Integer
            Dim paso As Object
            Dim lenX, ccc As Short
            Dim unidades As Single

            ' Largo de las barras del código de barras
            largo = 16 * 2
            paso = 1

            y = CInt(My.Settings.c_b_ns_y) 'posición "y" de inicio del código de barras en la hoja
            ' The x position is a Single because it moves one unit per line while the bars are
            ' drawn.
            unidades = CSng(My.Settings.c_b_ns_x) 'posición "x" de inicio del código de barras en la hoja
            unidades = unidades
            ' Algunas variables útiles

            Dim lapiz_b As New Pen(System.Drawing.Color.White, 1)
            Dim lapiz_n As New Pen(System.Drawing.Color.Black, 1)



            ' Each digit of etiquetas.patron_barras is a run of 1-unit-wide lines: odd positions draw
            ' black and even positions draw white, and x moves one unit per line. Example: "211"
            ' gives two black lines, one white, then one black, four units in all.
            For lenX = 1 To Len(etiquetas.patron_barras)
                For ccc = 1 To Val(Mid(etiquetas.patron_barras, lenX, 1))

                    If lenX Mod 2 = 0 Then

                        e.Graphics.DrawLine(lapiz_b, unidades, y, unidades, y + largo)

                    Else
                        e.Graphics.DrawLine(lapiz_n, unidades, y, unidades, y + largo)
                    End If
                    unidades += paso
                Next

            Next

            ' The card number is printed in the n_soc font, starting at the barcode's left x and
            ' 30 units below the barcode's top y.
            e.Graphics.DrawString(ntarjeta.Text, font_n_soc, Brushes.Black, CSng(My.Settings.c_b_ns_x), CDbl(My.Settings.c_b_ns_y) + 30)
            lapiz_b.Dispose()
            lapiz_n.Dispose()

        Else
        End If

        ' Fonts that failed to build are Nothing, so each font is checked before Dispose.
        For Each f As Font In New Font() {font_nom, font_ap, objFont_cod, font_n_soc, font_f_alta, font_email, font_tele, font_tipo, font_empre, font_esta}
            If f IsNot Nothing Then f.Dispose()
        Next

        ' The card is always a single page.
        e.HasMorePages = False
    End Sub

    Private Sub n_max_tarifas_Click(sender As Object, e As EventArgs) Handles n_max_cli.Click

    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub tAB1_Click(sender As Object, e As EventArgs) Handles tAB1.Click

    End Sub


    Private Sub cod_pais_TextChanged(sender As Object, e As EventArgs) Handles cod_pais.TextChanged
        Dim codigo As String

        ' A four-character code other than "0000" loses up to three leading zeros before the
        ' lookup. Example: "0034" becomes "34", and "0724" becomes "724". Any other length, or
        ' "0000", resets the country and province to their prompts and turns off province entry.
        If Len(cod_pais.Text) = 4 And cod_pais.Text <> "0000" Then
            codigo = cod_pais.Text

            If Mid(codigo, 1, 1) = "0" Then
                codigo = Mid(codigo, 2, 3)

                If Mid(codigo, 1, 1) = "0" Then
                    codigo = Mid(codigo, 2, 2)

                    If Mid(codigo, 1, 1) = "0" Then
                        codigo = Mid(codigo, 2, 1)

                        If Mid(codigo, 1, 1) = "0" Then

                            Select Case My.Settings.idioma
                                Case "1"
                                    MsgBox("Introduzca un codigo de pais valido")
                                Case "2"
                                    MsgBox("Entrez un code de pays valide")
                                Case "3"
                                    MsgBox("Enter a valid country code")
                                Case Else '1
                                    MsgBox("Introduzca un codigo de pais valido")
                            End Select

                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' The lookup is given the trimmed code, not the four-character text.
            Form1.busqu_pais_alta_Clie(codigo)

        Else
            Select Case My.Settings.idioma
                Case "1"
                    pais.Text = "Seleccione Pais"
                    prov.Enabled = False
                    BUS_PRO.Enabled = False
                    ' Province entry stays off and its code stays at "0000" until a valid country
                    ' code is entered.
                    cod_prov.Text = "0000"
                    prov.Text = "Seleccione Provincia"
                Case "2"
                    pais.Text = "Sélectionnez pays"
                    prov.Enabled = False
                    BUS_PRO.Enabled = False
                    cod_prov.Text = "0000"
                    prov.Text = "Sélectionnez Région"
                Case "3"
                    pais.Text = "Select Country"
                    prov.Enabled = False
                    BUS_PRO.Enabled = False
                    cod_prov.Text = "0000"
                    prov.Text = "Select Province"
                Case Else '1
                    pais.Text = "Seleccione Pais"
                    prov.Enabled = False
                    BUS_PRO.Enabled = False
                    cod_prov.Text = "0000"
                    prov.Text = "Seleccione Provincia"
            End Select
        End If
    End Sub

    Private Sub pais_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pais.KeyPress
        ' Each typed character is replaced with a null character, so the country text changes only
        ' when an item is selected from the list.
        e.KeyChar = ""
    End Sub

    Private Sub pais_SelectedIndexChanged(sender As Object, e As EventArgs) Handles pais.SelectedIndexChanged
        Try
            Select Case My.Settings.idioma
                Case "1"

                    ' The prompt text is compared in the current language, so it must match the
                    ' prompt that cod_pais_TextChanged writes for that language. Otherwise the
                    ' prompt itself would be looked up as a country name.
                    If pais.Text <> "Seleccione Pais" Then
                        Form1.busqu_pais_clie_nombre(pais.Text)
                    Else
                        ' Setting cod_pais to "0000" also raises cod_pais_TextChanged, which
                        ' resets the country and province a second time in its Else branch.
                        cod_pais.Text = "0000"
                        cod_prov.Enabled = False
                        prov.Enabled = False
                        BUS_PRO.Enabled = False
                        cod_prov.Text = "0000"
                        prov.Text = "Seleccione Provincia"
                    End If
                Case "2"

                    If pais.Text <> "Sélectionnez pays" Then
                        Form1.busqu_pais_clie_nombre(pais.Text)
                    Else
                        cod_pais.Text = "0000"
                        cod_prov.Enabled = False
                        prov.Enabled = False
                        BUS_PRO.Enabled = False
                        cod_prov.Text = "0000"
                        prov.Text = "Sélectionner Région"
                    End If
                Case "3"

                    If pais.Text <> "Select Country" Then
                        Form1.busqu_pais_clie_nombre(pais.Text)
                    Else
                        cod_pais.Text = "0000"
                        cod_prov.Enabled = False
                        prov.Enabled = False
                        BUS_PRO.Enabled = False
                        cod_prov.Text = "0000"
                        prov.Text = "Select Province"
                    End If
                Case Else '1

                    If pais.Text <> "Seleccione Pais" Then
                        Form1.busqu_pais_clie_nombre(pais.Text)
                    Else
                        cod_pais.Text = "0000"
                        cod_prov.Enabled = False
                        prov.Enabled = False
                        BUS_PRO.Enabled = False
                        cod_prov.Text = "0000"
                        prov.Text = "Seleccione Provincia"
                    End If
            End Select

        Catch
        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The dialog is told which form opened it, and its country list is filled before it is
        ' shown.
        paises.reclamado_por = Me
        Form1.llenar_paises_paises()
        ' respuesta is preset to "0000", so closing the dialog without a choice sets cod_pais to
        ' "0000". That change raises cod_pais_TextChanged, which resets the country and province
        ' prompts.
        paises.respuesta = "0000"
        paises.ShowDialog()
        cod_pais.Text = paises.respuesta
    End Sub
End Class
