' Builds and manages one customer invoice at a point of sale. A date box is filled only from a
' pop-up calendar, and other buttons open modal forms for customer identity and new customers. The
' total is recalculated from the pre-discount amount and the discount whenever either changes. The
' shared inser_actu flag ("I" or "A") and the enabled state of Button9 decide whether printing or
' saving inserts the invoice or updates the record named by n_fact. Most other work is delegated
' to tpv and Form1.
Imports System.Security.Cryptography
Imports System.Net.Mail

Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Drawing.Color
Imports System.Text.Encoding

Public Class alta_facturas_A_clientes_tpv

    ''' <summary>
    ''' Clicking the date box opens the calendar; MC1 is hidden again when it loses focus.
    ''' </summary>
    Private Sub fechalistados1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress
        ' Replacing every typed key with a null character discards it, so the date can only come
        ' from the calendar in yyyy-MM-dd form.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub fechalistados1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.TextChanged

    End Sub


    Private Sub MC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' Both DateChanged and DateSelected write the same text, so browsing and clicking a day
        ' each update the box; e.Start is the first selected day.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateSelected
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The flag on Form1 is set before the modal f_ident window opens, and unlike Button3 it is
        ' not cleared afterwards.
        Form1.modo_rellenar_dat_fact = True
        f_ident.ShowDialog() 'mostrar la otra ventana
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'crear cliente
        Form1.llenartipo_cliente()
        altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
        ' The new customer's code is proposed from Form1.ultcli before the form opens.
        altacliente.ncod.Text = Form1.ultcli()
        Form1.modo_rellenar_dat_fact = True
        ' ShowDialog blocks until the customer form closes, so the flag stays True exactly for the
        ' lifetime of that dialog.
        altacliente.ShowDialog()
        Form1.modo_rellenar_dat_fact = False
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Marks the invoice type as "N", locks Panel1 and hides the form without disposing it, so
        ' its contents remain for the next Show.
        tipo.Text = "N"
        Panel1.Enabled = False
        Me.Hide()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ' A blank printer box, or the word for "none" in the selected language, stops printing
        ' before anything is saved; unknown languages fall back to the Spanish check.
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

        ' The invoice is printed first and saved afterwards, only while Button9 is still enabled.
        tpv.imprimir_Factura()

        ' An enabled Button9 marks unsaved changes; both Button9 and Button10 disable it after
        ' saving, so a later print does not save twice.
        If Me.Button9.Enabled = True Then
            Select Case inser_actu.Text
                Case "I"
                    ' The first save inserts and switches inser_actu to "A", so later saves update
                    ' the record named by n_fact instead of inserting a duplicate.
                    tpv.guardar_Factura()
                    inser_actu.Text = "A"
                Case "A"
                    Form1.Modificar_Factura(n_fact.Text)
            End Select
            Me.Button9.Enabled = False
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Select Case inser_actu.Text
            Case "I"
                ' Saving without printing uses the _nuevo variants of the same insert-then-update
                ' pattern.
                tpv.guardar_Factura_nuevo()
                inser_actu.Text = "A"
            Case "A"
                Form1.Modificar_Factura_nuevo(n_fact.Text)
        End Select
        Me.Button9.Enabled = False
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim respuesta As String
        Select Case My.Settings.idioma
            Case "1"
                respuesta = MsgBox("¿Seguro que desea cerrar la Factura?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton2, "Confirmacion")
            Case "2"
                respuesta = MsgBox("Etes-vous sûr de vouloir fermer la facture?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton2, "Confirmation")
            Case "3"
                respuesta = MsgBox("Are you sure you want to close the bill?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton2, "Confirmation")
            Case Else
                respuesta = MsgBox("¿Seguro que desea cerrar la Factura?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton2, "Confirmacion")
        End Select
        ' Only Yes closes the invoice; No and Cancel both leave it unchanged.
        If respuesta = vbYes Then

            Form1.cerrar_Factura(n_fact.Text)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub comedor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles comedor.Click

    End Sub

    Private Sub comedor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comedor.TextChanged
        ' A value of "0" hides the field together with its label; any other value, including
        ' empty, shows both.
        If comedor.Text = "0" Then
            comedor.Visible = False
            l_comedor.Visible = False
        Else
            comedor.Visible = True
            l_comedor.Visible = True
        End If
    End Sub

    Private Sub mesa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mesa.Click

    End Sub

    Private Sub mesa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mesa.TextChanged
        If mesa.Text = "0" Then
            mesa.Visible = False
            l_mesa.Visible = False
        Else
            mesa.Visible = True
            l_mesa.Visible = True
        End If
    End Sub

    Private Sub n_comen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles n_comen.Click

    End Sub

    Private Sub n_comen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles n_comen.TextChanged
        If n_comen.Text = "0" Then
            n_comen.Visible = False
            l_n_comen.Visible = False
        Else
            n_comen.Visible = True
            l_n_comen.Visible = True
        End If
    End Sub

    Private Sub alta_facturas_A_clientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

    End Sub

    Private Sub dto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dto.TextChanged
        Dim total_s As String
        Dim i, pos, dec, esp As Integer
        ' With an empty discount the total is left as it was; a non-numeric discount or amount
        ' makes CDbl throw.
        If dto.Text <> "" Then
            ' Net total equals amount minus amount × discount / 100. For example, 100 with 15
            ' gives 85.
            total.Text = Form1.poner_ceros_importes(CStr(CDbl(imp_sdto.Text) - (CDbl(imp_sdto.Text) * CDbl(dto.Text)) / 100))
            total_s = total.Text
            dec = Len(total_s)
            ' esp ends as the position of the first comma, or 0 when there is none.
            For i = 1 To dec
                If Mid(total_s, i, 1) = "," Then
                    esp = i
                    Exit For
                End If
            Next i
            ' dec - esp is the number of characters after the comma, so this branch runs when
            ' there are three or more decimals.
            If dec - esp > 2 Then
                ' pos takes only the third decimal. With
                ' "8,12678", esp = 2 and pos = 6.
                pos = Mid(total_s, esp + 3, 1)
                If pos >= 5 Then
                    ' Rounds up. "8,12678" becomes 8,13678, then is cut to "8,13". The comma
                    ' literal and search assume a culture that writes decimals with a comma.
                    total.Text = CStr(CDbl(total.Text) + CDbl("0,01"))
                    total.Text = Mid(total.Text, 1, InStr(total.Text, ",") + 2)
                ElseIf esp = 0 Then
                    'no hay coma no redondeo
                Else
                    ' Rounds down by truncation. "8,12378" (esp = 2) is cut to its first four
                    ' characters, "8,12".
                    total.Text = Mid(total.Text, 1, esp + 2)
                End If
            Else
                'no hacemos nada es correcto
            End If
        Else

        End If
    End Sub

    Private Sub dto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dto.Validated

    End Sub

    Private Sub imp_sdto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imp_sdto.Click

    End Sub

    Private Sub imp_sdto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imp_sdto.TextChanged
        Dim total_s As String
        Dim i, pos, dec, esp As Integer
        ' The same calculation and rounding as in dto_TextChanged runs here, so the total follows
        ' changes to either the amount or the discount.
        If dto.Text <> "" Then
            total.Text = Form1.poner_ceros_importes(CStr(CDbl(imp_sdto.Text) - (CDbl(imp_sdto.Text) * CDbl(dto.Text)) / 100))
            total_s = total.Text
            dec = Len(total_s)
            For i = 1 To dec
                If Mid(total_s, i, 1) = "," Then
                    esp = i
                    Exit For
                End If
            Next i
            If dec - esp > 2 Then
                pos = Mid(total_s, esp + 3, 1)
                If pos >= 5 Then
                    total.Text = CStr(CDbl(total.Text) + CDbl("0,01"))
                    total.Text = Mid(total.Text, 1, InStr(total.Text, ",") + 2)
                ElseIf esp = 0 Then
                    'no hay coma no redondeo
                Else
                    total.Text = Mid(total.Text, 1, esp + 2)
                End If
            Else
                'no hacemos nada es correcto
            End If
        Else

        End If
    End Sub

End Class
