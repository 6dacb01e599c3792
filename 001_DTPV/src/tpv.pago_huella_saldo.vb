' Handles paying a point-of-sale ticket from a customer's stored balance and opens the customer's
' recharge and balance dialogs prefilled from the form's customer fields. finalizar_pago_huella
' applies the pending discount and checks the total against the regular plus gift balance. It
' either hands the uncovered amount to the metalico dialog, or debits the balance through
' actualizar_saldo, moves the ticket lines to final and calls cerrar_ticket_hu. Balances live both
' in the clientes table and in the scli and scli_reg text boxes, and both update methods write the
' table and then copy the new values back into the boxes. Amounts travel as text and are converted
' with CDbl.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Math
Imports KNet
Imports System.Data
Imports System.Data.SqlClient
Imports System
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prefills the recharge dialog with the current customer and balances, hides entrdat, sets its
    ''' caption for the configured language, then shows the recharge dialog modally.
    ''' </summary>
    Sub cont_rec()

        recargartpv.TextBox1.Text = ""
        recargartpv.cliente.Text = ncli.Text & " " & APEL_CLI.Text
        recargartpv.saldo.Text = scli.Text
        recargartpv.s_regalo.Text = scli_reg.Text
        ' The total is the sum of both balances, e.g. 12.5 and 3 give 15.5; CDbl throws if either
        ' box is not numeric.
        recargartpv.s_total.Text = CDbl(scli.Text) + CDbl(scli_reg.Text)
        recargartpv.codigo.Text = codcli.Text
        entrdat.Opacity = 0
        entrdat.ShowInTaskbar = False
        Select Case My.Settings.idioma
            Case "1"
                entrdat.Label1.Text = "Introduccion de datos"
            Case "2"
                entrdat.Label1.Text = "Enregistrement de données"
            Case "3"
                entrdat.Label1.Text = "Data introduction"
            Case Else
                entrdat.Label1.Text = "Introduccion de datos"
        End Select
        TextBox1.Text = ""
        recargartpv.ShowDialog()
    End Sub

    Sub cont_compo()


        comsal.cliente.Text = ncli.Text & " " & APEL_CLI.Text
        ' Unlike cont_rec, the combined balance here is rounded to two decimals before it is
        ' shown.
        comsal.saldo.Text = Math.Round(CDbl(scli.Text) + CDbl(scli_reg.Text), 2)
        comsal.codigo.Text = codcli.Text
        entrdat.Opacity = 0
        entrdat.ShowInTaskbar = False
        comsal.ShowDialog()

    End Sub

    Sub ident_huella()

        Dim usu As String
        usu = Form1.UserIdentify(NSDK.NDSK_GetHuella)

    End Sub

    Sub finalizar_pago_huella()

        comprobar_tipo_cliente()

        entrdat.Opacity = 0
        entrdat.ShowInTaskbar = False
        ' This is a text comparison, so only the exact string "0" counts as a zero balance.
        If scli.Text = "0" And scli_reg.Text = "0" And Not modo_domi.Text = "1" Then
            entrdat.Opacity = 0
            entrdat.ShowInTaskbar = False
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("El saldo del cliente es Cero", MsgBoxStyle.Information)
                Case "2"
                    MsgBox("Le solde du client est nul", MsgBoxStyle.Information)
                Case "3"
                    MsgBox("The customer's balance is zero", MsgBoxStyle.Information)
                Case Else
                    MsgBox("El saldo del cliente es Cero", MsgBoxStyle.Information)
            End Select
            fpago.Hide()

            ' With no balance, the form falls back to customer code "0" and the localized "none"
            ' name, and the ticket is left open.
            Select Case My.Settings.idioma
                Case "1"
                    Me.Ncliente.Text = "Ninguno"
                    Me.codcli.Text = "0"
                    Me.ncli.Text = "Ninguno"
                    Me.APEL_CLI.Text = ""
                    Me.DIRECC_CLI.Text = ""
                    Me.DNI_CLI.Text = ""
                Case "2"
                    Me.Ncliente.Text = "Aucun"
                    Me.codcli.Text = "0"
                    Me.ncli.Text = "Aucun"
                    Me.APEL_CLI.Text = ""
                    Me.DIRECC_CLI.Text = ""
                    Me.DNI_CLI.Text = ""
                Case "3"
                    Me.Ncliente.Text = "None"
                    Me.codcli.Text = "0"
                    Me.ncli.Text = "None"
                    Me.APEL_CLI.Text = ""
                    Me.DIRECC_CLI.Text = ""
                    Me.DNI_CLI.Text = ""
                Case Else
                    Me.Ncliente.Text = "Ninguno"
                    Me.codcli.Text = "0"
                    Me.ncli.Text = "Ninguno"
                    Me.APEL_CLI.Text = ""
                    Me.DIRECC_CLI.Text = ""
                    Me.DNI_CLI.Text = ""
            End Select
            Exit Sub

        ElseIf CDbl(dto.Text) > CDbl(ndto.Text) Then

            Me.ndto.Text = Me.dto.Text

        End If
        ' descuento_aplicado stops a second call from discounting the same ticket again; imp_sdto
        ' keeps the pre-discount amount.
        If Not ndto.Text = "0" And Not Me.descuento_aplicado Then

            imp_sdto.Text = total.Text
            ' Example: total 50 with ndto 10 gives 50 - 5 = 45.
            total.Text = Math.Round(CDbl(total.Text) - (CDbl(total.Text) * CDbl(Me.ndto.Text) / 100), 2)
            descuento_aplicado = True

        Else

        End If

        If Not modo_domi.Text = "1" Then

            ' The total is compared with both balances together, which lets actualizar_saldo draw
            ' on the gift balance without going negative.
            If CDbl(total.Text) > (CDbl(scli.Text) + CDbl(scli_reg.Text)) Then

                Select Case My.Settings.idioma
                    Case "1"
                        MsgBox("Saldo de Cliente Insuficiente", MsgBoxStyle.Information)
                    Case "2"
                        MsgBox("Le solde du client est insuffisant pour payer le billet", MsgBoxStyle.Information)
                    Case "3"
                        MsgBox("Insufficient Customer Balance", MsgBoxStyle.Information)
                    Case Else
                        MsgBox("Saldo de Cliente Insuficiente", MsgBoxStyle.Information)

                End Select

                metalico.fp1.Text = "Fidelizacion"
                metalico.impfp1.Text = Me.scli.Text

                If Not scli_reg.Text = "0" Then

                    metalico.saldo_reg.Visible = True
                    metalico.mas.Visible = True
                    metalico.saldo_reg.Text = Me.scli_reg.Text

                Else

                End If

                metalico.impt.Text = Math.Round(CDbl(total.Text), 2)
                metalico.impe.Text = Math.Round(CDbl(scli.Text) + CDbl(scli_reg.Text), 2)
                ' Amount still owed after both balances, e.g. total 60, regular 30 and gift 20
                ' give impe 50 and impp 10.
                metalico.impp.Text = Math.Round(CDbl(total.Text) - (CDbl(Me.scli.Text) + CDbl(Me.scli_reg.Text)), 2)
                metalico.codcli.Text = codcli.Text
                metalico.cli.Text = Ncliente.Text

                metalico.Button2.Visible = True
                metalico.Button1.Visible = False

                metalico.RadioButton1.Visible = True
                metalico.RadioButton2.Visible = True
                metalico.RadioButton1.Checked = True
                metalico.fp2.Text = "Contado"
                metalico.fp2.Visible = True
                metalico.impfp2.Visible = True
                ' On this path no balance is debited here and the ticket is not closed by this
                ' method; the code returns after the dialog closes.
                metalico.ShowDialog()

                fpago.Hide()
                Exit Sub
            Else

                ' Both shares are reset before actualizar_saldo sets them, and the check below
                ' must run after that call.
                saldo_normal_venta = 0
                saldo_regalo_venta = 0
                actualizar_saldo()
                pasar_lineas_temporales_Afinales(False)
                If My.Settings.controlar_stock = "1" Then
                    pasar_scan_temporales_Afinales()
                End If
                ' If no gift balance was used, the whole total is shown as the first payment
                ' amount; otherwise only the regular share is shown.
                If saldo_regalo_venta = 0 Then
                    metalico.impfp1.Text = Math.Round(CDbl(total.Text), 2)
                Else
                    metalico.impfp1.Text = saldo_normal_venta
                End If

                cerrar_ticket_hu()

            End If

        Else

            ' With modo_domi set to "1", no balance check or debit takes place, and the full total
            ' is recorded as the first payment.
            pasar_lineas_temporales_Afinales(False)
            If My.Settings.controlar_stock = "1" Then
                pasar_scan_temporales_Afinales()

            End If
            metalico.impfp1.Text = Math.Round(CDbl(total.Text), 2)
            cerrar_ticket_hu()

        End If

    End Sub

    Private Sub descontar_scandillao()


    End Sub

    ''' <summary>
    ''' Debits the ticket total from the customer's balances, writes them to clientes and mirrors
    ''' them into scli and scli_reg.
    ''' </summary>
    Sub actualizar_saldo()

        Dim comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim nuevo_saldo As Double
        Dim nuevo_saldo_regalo As Double
        Dim consulta As String

        ' Regular balance is spent first. If it covers the total (ties included), the gift balance
        ' stays untouched. Otherwise regular drops to 0 and the gift balance pays the rest.
        ' Example: regular 30, gift 20, total 40 gives nuevo_saldo 0, nuevo_saldo_regalo 10, regular share 30 and gift
        ' share 10.
        If CDbl(scli.Text) >= CDbl(total.Text) Then

            nuevo_saldo_regalo = scli_reg.Text
            Me.saldo_normal_venta = CDbl(total.Text)
            Me.saldo_regalo_venta = CDbl("0")
            ' The text operands are converted to Double by the subtraction before rounding, e.g.
            ' 30 - 12.345 gives 17.66.
            nuevo_saldo = Math.Round(scli.Text - total.Text, 2)

        Else
            ' The caller checks the combined balance first, so nuevo_saldo_regalo is not negative on that path.
            nuevo_saldo_regalo = Math.Round((scli_reg.Text - (total.Text - scli.Text)), 2)
            nuevo_saldo = CDbl("0")
            Me.saldo_normal_venta = CDbl(scli.Text)
            Me.saldo_regalo_venta = CDbl(total.Text - scli.Text)
        End If

        ' The shared connection is closed and reopened. If dbCon is Nothing, Open throws and the
        ' Catch falls back to Form1.Conexion.
        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()

        Try

            Form1.dbCon.Open()

        Catch

            Form1.Conexion()

        End Try

        ' The customer row is matched on ID using the code held in codcli.
        consulta = "update clientes set saldo= @saldo, saldo_regalo = @saldo_regalo Where ID = @id"

        comando = New MySql.Data.MySqlClient.MySqlCommand()
        comando.CommandText = consulta
        comando.CommandType = CommandType.Text
        comando.Connection = Form1.dbCon
        comando.Parameters.AddWithValue("@saldo", nuevo_saldo)
        comando.Parameters.AddWithValue("@saldo_regalo", nuevo_saldo_regalo)
        comando.Parameters.AddWithValue("@id", codcli.Text)

        comando.ExecuteNonQuery()
        ' Copying the stored values back keeps later balance checks on this form in step with the
        ' table.
        scli.Text = nuevo_saldo
        scli_reg.Text = nuevo_saldo_regalo

        Form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Uses up the customer's entire balance: both balances go to zero and the current amounts
    ''' become the sale shares.
    ''' </summary>
    Sub actualizar_saldo_meta()
        Dim comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim nuevo_saldo As Double
        Dim nuevo_saldo_regalo As Double
        Dim consulta As String

        nuevo_saldo_regalo = 0

        ' Example: regular 30 and gift 20 give shares 30 and 20, and both columns are stored as 0.
        Me.saldo_normal_venta = CDbl(scli.Text)
        Me.saldo_regalo_venta = CDbl(scli_reg.Text)
        nuevo_saldo = CDbl("0")

        ' Same connection handling as actualizar_saldo: close if present, then reopen or fall back
        ' to Form1.Conexion.
        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()

        Try

            Form1.dbCon.Open()

        Catch

            Form1.Conexion()

        End Try

        consulta = "update clientes set saldo= @saldo, saldo_regalo = @saldo_regalo Where ID = @id"
        comando = New MySql.Data.MySqlClient.MySqlCommand()
        comando.CommandText = consulta
        comando.CommandType = CommandType.Text
        comando.Connection = Form1.dbCon
        comando.Parameters.AddWithValue("@saldo", nuevo_saldo)
        comando.Parameters.AddWithValue("@saldo_regalo", nuevo_saldo_regalo)
        comando.Parameters.AddWithValue("@id", codcli.Text)

        comando.ExecuteNonQuery()
        scli.Text = nuevo_saldo
        scli_reg.Text = nuevo_saldo_regalo

        Form1.dbCon.Close()

    End Sub
End Class
