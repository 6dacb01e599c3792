''' <summary>
''' Form for composing an invoice; it hands the real work to the tpv and Form1 forms, which open
''' customer dialogs and print, store and close the invoice. The inser_actu text box is a state flag
''' shared by the save and print buttons. With "I", a save calls tpv.guardar_Factura and then
''' switches the flag to "A". Every later save calls Form1.Modificar_Factura with n_fact instead, so
''' an invoice is stored once and then modified. Form1.modo_rellenar_dat_fact is raised before each
''' customer dialog opens.
''' </summary>
Public Class crear_factura

    ''' <summary>
    ''' Raises the fill flag, then shows f_ident modally; the flag is still set after the dialog
    ''' closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.modo_rellenar_dat_fact = True
        f_ident.ShowDialog()

    End Sub

    ''' <summary>
    ''' Fills altacliente with today's date as yyyy-MM-dd and the code from Form1.ultcli. The fill
    ''' flag stays raised only while that modal dialog is open.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form1.llenartipo_cliente()
        altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
        altacliente.ncod.Text = Form1.ultcli
        Form1.modo_rellenar_dat_fact = True

        altacliente.ShowDialog()
        Form1.modo_rellenar_dat_fact = False

    End Sub

    ''' <summary>
    ''' Hides the form rather than closing it, so its field values stay on the instance.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        tipo.Text = "N"

        Me.Hide()


    End Sub

    ''' <summary>
    ''' Printing is refused while no invoice printer is chosen. The placeholder text checked depends
    ''' on the language setting, and unknown settings are treated like "1".
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Select Case My.Settings.idioma
            Case "1"

                If tpv.impresora_facturas.Text = "" Or tpv.impresora_facturas.Text = "Ninguna" Then


                    MsgBox("Por favor, primero seleccione impresora")
                    Exit Sub

                End If
            Case "2"

                If tpv.impresora_facturas.Text = "" Or tpv.impresora_facturas.Text = "Aucun" Then


                    MsgBox("S'il vous plaît première imprimante select")
                    Exit Sub

                End If

            Case "3"

                If tpv.impresora_facturas.Text = "" Or tpv.impresora_facturas.Text = "None" Then


                    MsgBox("Please first select printer")
                    Exit Sub

                End If
            Case Else

                If tpv.impresora_facturas.Text = "" Or tpv.impresora_facturas.Text = "Ninguna" Then


                    MsgBox("Por favor, primero seleccione impresora")
                    Exit Sub

                End If

        End Select
        tpv.imprimir_Factura()

        ' After printing, the invoice is also stored, but only while the save button is enabled.
        ' It uses the same "I"/"A" switch as Button3.
        If Button3.Enabled = True Then
            Select Case inser_actu.Text
                Case "I"
                    tpv.guardar_Factura()
                    inser_actu.Text = "A"
                Case "A"

                    Form1.Modificar_Factura(n_fact.Text)


            End Select
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Select Case inser_actu.Text
            Case "I"
                tpv.guardar_Factura()

                inser_actu.Text = "A"
            Case "A"

                Form1.Modificar_Factura(n_fact.Text)


        End Select


    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim boton As String
        Select Case My.Settings.idioma
            Case "1"
                ' The flags vbOKCancel (1) and vbAbortRetryIgnore (2) add up to 3, the
                ' Yes/No/Cancel set, so the reply can be vbYes. vbDefaultButton2 preselects No.
                boton = MsgBox("¿Seguro que desea cerrar la Factura?", vbQuestion + vbOKCancel + vbDefaultButton2 + vbAbortRetryIgnore, "Confirmacion")
            Case "2"
                boton = MsgBox("Etes-vous sûr de vouloir fermer la facture?", vbQuestion + vbOKCancel + vbDefaultButton2 + vbAbortRetryIgnore, "Confirmation")
            Case "3"
                boton = MsgBox("Are you sure you want to close the bill?", vbQuestion + vbOKCancel + vbDefaultButton2 + vbAbortRetryIgnore, "Confirmation")
            Case Else
                boton = MsgBox("¿Seguro que desea cerrar la Factura?", vbQuestion + vbOKCancel + vbDefaultButton2 + vbAbortRetryIgnore, "Confirmacion")

        End Select

        ' Only Yes closes the invoice through Form1.cerrar_Factura; No or Cancel leaves it open.
        If boton = vbYes Then
            Form1.cerrar_Factura(n_fact.Text)
        Else
            Exit Sub
        End If


    End Sub

 
    Private Sub crear_factura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
