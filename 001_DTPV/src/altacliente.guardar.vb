' Runs the new-customer form. The picture buttons open the shared entrdat entry form to fill
' single fields, and Button4 captures a fingerprint through NSDK. Button1 checks the name, card
' number and customer type, then uses Form1 to check that the card and DNI are not already taken,
' then checks the password pair, and saves through Form1.Guardar_cliente. After saving, it may
' open the recargar balance dialog and copy the customer into two invoice forms. It then clears
' the fields, saves the database and reloads Form1's customer list. Button1 stays disabled until a
' fingerprint is captured or CheckBox2 is ticked, unless settings turn fingerprints off.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Image


Partial Public Class altacliente
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Each of these handlers passes its target field and this form to entrdat.entdatos with
        ' mode 0, so the typed value goes back into that field; the vendor prompt further down
        ' uses mode 1 instead.
        entrdat.entdatos(nombrealta, Me, 0)

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        entrdat.entdatos(apellidosalta, Me, 0)
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        entrdat.entdatos(telefonoalta, Me, 0)
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        entrdat.entdatos(emailalta, Me, 0)

    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        ' The mask is set just before the shared entrdat form opens and cleared right after, so
        ' only password entry is hidden and later fields typed through entrdat show plain text.
        entrdat.TextBox1.PasswordChar = "*"
        entrdat.entdatos(pw1, Me, 0)
        entrdat.TextBox1.PasswordChar = ""

    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        entrdat.TextBox1.PasswordChar = "*"
        entrdat.entdatos(pw2, Me, 0)
        entrdat.TextBox1.PasswordChar = ""

    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        entrdat.entdatos(ntarjeta, Me, 0)

    End Sub

    Private Sub Tcli_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tcli.KeyPress
        ' Discards each typed character, so Tcli cannot be typed into and its value can only come
        ' from picking an item.
        e.KeyChar = ""
    End Sub

    Private Sub Tcli_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tcli.SelectedIndexChanged
        ' Index 0 counts as "no type chosen", and Button1 refuses to save with it, so that state
        ' is shown in coral until another item is picked.
        If Tcli.SelectedIndex = 0 Then
            Tcli.BackColor = Color.LightCoral

        Else
            Tcli.BackColor = Color.White


        End If

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and the first one that fails shows its message and exits without
    ''' saving. My.Settings.idioma picks the language: "1" Spanish, "2" French, "3" English, and
    ''' anything else falls back to Spanish.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim foto_cli As String
        Dim confirmabanco As String
        Dim Msgidioma As String
        If nombrealta.Text = "" Then

            Msgidioma = My.Settings.idioma
            If Msgidioma = "1" Then
                MsgBox("Por favor introduzca el nombre de cliente")
            Else
                If Msgidioma = "2" Then
                    MsgBox("S'il vous plaît entrez le nom du client")
                Else
                    If Msgidioma = "3" Then
                        MsgBox("Please enter the customer name")
                    Else
                        'es valor por defecto
                        MsgBox("Por favor introduzca el nombre de cliente")
                    End If
                End If

            End If
            Exit Sub
        End If
        If ntarjeta.Text = "" Then
            ' With no card number, the customer code is used, left-padded with zeros to six
            ' characters, so code "42" becomes card "000042". A code of six or more characters is
            ' kept as it is.
            ntarjeta.Text = ncod.Text
            While Len(ntarjeta.Text) < 6
                ntarjeta.Text = "0" & ntarjeta.Text
            End While
        End If
        If ntarjeta.Text = "" Then
            Msgidioma = My.Settings.idioma
            If Msgidioma = "1" Then
                MsgBox("Por favor introduzca el numero de tarjeta del cliente, si no dispone de tarjeta de cliente introduzca su Codigo de cliente ó DNI.")
            Else
                If Msgidioma = "2" Then
                    MsgBox("S'il vous plaît entrez le numéro de la carte bancaire du client")
                Else
                    If Msgidioma = "3" Then
                        MsgBox("Please enter the customer's credit card number")
                    Else
                        'es valor por defecto
                        MsgBox("Por favor introduzca el numero de tarjeta del cliente, si no dispone de tarjeta de cliente introduzca su Codigo de cliente ó DNI.")
                    End If
                End If

            End If
            Exit Sub
        End If
        If Tcli.SelectedIndex = 0 Then

            Msgidioma = My.Settings.idioma
            If Msgidioma = "1" Then
                MsgBox("Por favor introduzca el Tipo del cliente")
            Else
                If Msgidioma = "2" Then
                    MsgBox("S'il vous plaît entrez le type de client")
                Else
                    If Msgidioma = "3" Then
                        MsgBox("Please enter the customer type")
                    Else
                        'es valor por defecto
                        MsgBox("Por favor introduzca el Tipo del cliente")
                    End If
                End If

            End If
            Exit Sub
        End If


        ' Underscore, percent and question mark characters are removed before the card number is
        ' checked for duplicates and saved, so the number that is checked is the one that is
        ' stored.
        ntarjeta.Text = Replace(ntarjeta.Text, "_", "")
        ntarjeta.Text = Replace(ntarjeta.Text, "%", "")
        ntarjeta.Text = Replace(ntarjeta.Text, "?", "")

        If Form1.ex_TAR_cli(ntarjeta.Text) > 0 Then
            Msgidioma = My.Settings.idioma
            If Msgidioma = "1" Then
                MsgBox("Ya existe un cliente con ese Nº de Tarjeta")
            Else
                If Msgidioma = "2" Then
                    MsgBox("Il ya déjà un client avec le numéro de carte")
                Else
                    If Msgidioma = "3" Then
                        MsgBox("There is already a customer with the Card Number")
                    Else
                        'es valor por defecto
                        MsgBox("Ya existe un cliente con ese Nº de Tarjeta")
                    End If
                End If

            End If
            Exit Sub
        End If
        ' Because And does not short-circuit, ex_dni_cli runs even for an empty DNI, but only a
        ' non-empty DNI can block the save.
        If Form1.ex_dni_cli(DNI.Text) > 0 And DNI.Text <> "" Then
            Msgidioma = My.Settings.idioma
            If Msgidioma = "1" Then
                MsgBox("Ya existe un cliente con ese Nº CIF/NIF")
            Else
                If Msgidioma = "2" Then
                    MsgBox("Il ya déjà un client avec qui canet identité")
                Else
                    If Msgidioma = "3" Then
                        MsgBox("There is already a customer with that Idenfify Card")
                    Else
                        'es valor por defecto
                        MsgBox("Ya existe un cliente con ese Nº CIF/NIF")
                    End If
                End If

            End If
            Exit Sub
        End If
        ' With no image chosen in the file dialog, the label shows a default path and the customer
        ' is saved with the default logo file name.
        If OpenFileDialog1.FileName = "" Then
            Label11.Text = "c:\logomini.jpg"
            foto_cli = "logomini.jpg"
        Else
            foto_cli = OpenFileDialog1.FileName
        End If
        If pw1.Text = "" Then

            Msgidioma = My.Settings.idioma
            If Msgidioma = "1" Then
                ' OkCancel (1) plus AbortRetryIgnore (2) add up to 3, the Yes/No/Cancel button
                ' set. Only Yes saves with a blank password; No or Cancel exits and leaves the
                ' form filled in.
                confirmabanco = MsgBox("¿Seguro que desea dejar en blanco el password de ese cliente ?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Confirmacion")

            Else
                If Msgidioma = "2" Then
                    confirmabanco = MsgBox("Etes-vous sûr de vouloir laisser vide le mot de passe de ce client?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Confirmation")


                Else
                    If Msgidioma = "3" Then
                        confirmabanco = MsgBox("Are you sure you want to leave blank the password of that customer?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Confirmation")

                    Else
                        'es valor por defecto
                        confirmabanco = MsgBox("¿Seguro que desea dejar en blanco el password de ese cliente ?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Confirmacion")

                    End If
                End If

            End If

            If confirmabanco = MsgBoxResult.Yes Then

                Form1.Guardar_cliente(ncod.Text, foto_cli)
            Else
                Exit Sub
            End If


        Else
            ' The repeat field is compared only when a password was entered, so a blank pw1 skips
            ' this check whatever pw2 holds.
            If pw1.Text <> pw2.Text Then

                Msgidioma = My.Settings.idioma
                If Msgidioma = "1" Then
                    MsgBox("Los passwords no coinciden")
                Else
                    If Msgidioma = "2" Then
                        MsgBox("Les mots de passe ne correspondent pas")
                    Else
                        If Msgidioma = "3" Then
                            MsgBox("The passwords do not match")
                        Else
                            'es valor por defecto
                            MsgBox("Los passwords no coinciden")
                        End If
                    End If

                End If
                Exit Sub
            End If
            Form1.Guardar_cliente(Val(ncod.Text), foto_cli)

        End If

        ' The balance top-up dialog opens only outside direct-debit mode and when the
        ' no_rec_saldo_Alta setting is not "1". It starts at a zero balance written with a decimal
        ' comma. ShowDialog blocks, so the reset below waits until it closes.
        If My.Settings.modo_domiciliacion = False Then
            If My.Settings.no_rec_saldo_Alta <> "1" Then


                recargar.cliente.Text = nombrealta.Text
                recargar.saldo.Text = "0,00"
                recargar.codigo.Text = ncod.Text

                recargar.ShowDialog()
            End If
        End If

        ' When Form1 is filling invoice data, the new customer's code, surname, DNI, address and
        ' name are copied into both invoice forms so they can use the customer just created.
        If Form1.modo_rellenar_dat_fact = True Then
            crear_factura.ID_CLI.Text = ncod.Text
            crear_factura.APE_CLI.Text = apellidosalta.Text
            crear_factura.DNI_CLI.Text = DNI.Text
            crear_factura.DIRECC_CLI.Text = direccion.Text
            crear_factura.N_CLI.Text = nombrealta.Text

            alta_facturas_A_clientes_tpv.ID_CLI.Text = ncod.Text
            alta_facturas_A_clientes_tpv.APE_CLI.Text = apellidosalta.Text
            alta_facturas_A_clientes_tpv.DNI_CLI.Text = DNI.Text
            alta_facturas_A_clientes_tpv.DIRECC_CLI.Text = direccion.Text
            alta_facturas_A_clientes_tpv.N_CLI.Text = nombrealta.Text
        End If
        ' Every field goes back to its starting value so the next customer starts clean: code
        ' fields "0000", the birth date placeholder "1900/01/01", an empty fingerprint and no
        ' photo.
        HUELLA_FIR = ""
        ncod.Text = ""
        nombrealta.Text = ""
        apellidosalta.Text = ""
        emailalta.Text = ""
        cod_pais.Text = "0000"
        cod_prov.Text = "0000"
        cod_fp.Text = "0000"
        pw1.Text = ""
        pw2.Text = ""
        direccion.Text = ""
        ntarjeta.Text = ""
        tarifa.SelectedIndex = 0
        telefonoalta.Text = ""
        dat_adi.Text = ""
        Label11.Text = "---"
        NCUENTA.Text = ""
        saldo_regalo.Text = "0"
        DNI.Text = ""
        F_NACIMIENTO.Text = "1900/01/01"
        CheckBox2.Enabled = True
        CheckBox2.Checked = False
        ' With fingerprints in use, Button1 is disabled again until Button4 captures a fingerprint
        ' or CheckBox2 is ticked.
        If My.Settings.no_usa_huella <> "1" Then
            Button1.Enabled = False
        Else
            Button1.Enabled = True
        End If

        ' The database is saved first, and only then does ncod take the value from Form1.ultcli,
        ' ready for the next customer, before the form hides.
        Form1.cmdSaveDB_Click()
        PictureBox1.Image = Nothing
        ncod.Text = Form1.ultcli()
        Me.Hide()
        ' When stpv is "1" and tpv.ide_cama is not "1", the entrdat prompt reopens as a vendor
        ' identification step in the chosen language, writing into tpv.nt with tpv as owner and
        ' mode 1. stpv is reset afterwards, so this happens only once per flag.
        If stpv.Text = "1" Then
            If tpv.ide_cama.Text = "1" Then 'siguiente escaner
            Else 'abrir ventana de comprobación
                Select Case My.Settings.idioma
                    Case "1" 'Español
                        entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
                    Case "2" 'Frances
                        entrdat.Label1.Text = "Vendor ID - glisser la carte ou clé de votre numéro"
                    Case "3" 'Ingles
                        entrdat.Label1.Text = "Vendor ID - swipe the card or key in your number"
                    Case Else 'Español por defecto
                        entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"

                End Select

                entrdat.entdatos(tpv.nt, tpv, 1)

            End If
        Else

        End If
        stpv.Text = "0"
        'Recargar lista de clientes
        Form1.llenarclientes_nuevo()
    End Sub

    ''' <summary>
    ''' Captures a fingerprint and registers it under the current customer code. ncod.Text is
    ''' converted to Integer, so a non-numeric code raises an error here.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim cliente As Integer
        Dim firma As String

        HUELLA_FIR = ""
        cliente = ncod.Text
        ' The captured data is kept in HUELLA_FIR whether or not it registers, and Text1 is set to
        ' the code plus one only when NSDK_AddFIR returns 0.
        firma = NSDK.NSDK_GetUserFIR()
        HUELLA_FIR = firma
        'firma leida correctamente
        If firma <> "" Then
            'nos guardamos la firma.
            If NSDK.NSDK_AddFIR(firma, cliente) = 0 Then
                Text1.Text = cliente + 1
            End If
        End If
        ' Button1 is enabled and Form1.ActInfoDB runs even when no fingerprint was read or
        ' registering it failed.
        Button1.Enabled = True
        Form1.ActInfoDB()
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Ticking CheckBox2 lets the customer be saved without a fingerprint, and unticking it
        ' disables saving again.
        If CheckBox2.Checked = True Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
    End Sub

    Private Sub altacliente_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub altacliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load only re-enables CheckBox2. Button1's starting state is left as it was, for example
        ' as the last save set it.
        CheckBox2.Enabled = True
    End Sub
End Class
