' A quantity dialog for adding a VIP offer to the sale on the tpv form. The up and down buttons
' change the quantity, and it is kept at 1 or more. On confirm, Button1 works out the offer and
' normal totals and the vipis and cardis amounts. It adds these amounts to tpv's running counters,
' copies the client data from Buscar_Cliente_MelroTro, adds a sale line and hides the dialog.
Imports MySql.Data
Imports System
Imports KNet
Imports System.Management
Imports MySql.Data.MySqlClient
Public Class Ofertas_vip
    Private Sub Ofertas_vip_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Cancel does the same reset as a confirm, so the next showing starts at quantity 1.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        cantidad.Text = "1"
        antart.Enabled = False
        Me.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim d1, dnormal, cardisV, vipisV As String
        Dim iva As String
        ' For quantity 3 at offer price 7,50, d1 is 22,5, which Form1.poner_ceros_importes then
        ' reformats.
        d1 = Int(cantidad.Text) * CDbl(precio_oferta.Text)
        d1 = Form1.poner_ceros_importes(d1)
        dnormal = Int(cantidad.Text) * CDbl(precio_normal.Text)
        dnormal = Form1.poner_ceros_importes(dnormal)
        vipisV = Int(cantidad.Text) * CDbl(vipis.Text)
        cardisV = Int(cantidad.Text) * CDbl(cardis.Text)
        'Cuidado se le pasa el indice de la tabla
        iva = Form1.tipo_iva_indice(CInt(My.Settings.iva_defecto) + 1)
        Dim desc As String

        ' When the symbol is not "%", this stores the percentage taken off the normal
        ' price. For example, 7,50 against 10,00 gives 25.
        If simbolo.Text = "%" Then desc = descuento.Text Else desc = 100 - (100 * CDbl(precio_oferta.Text)) / (CDbl(precio_normal.Text))

        ' These add to tpv's totals instead of replacing them, so several offers in one sale build
        ' up.
        tpv.L_vipis.Text = Int(tpv.L_vipis.Text) + Int(vipisV)
        tpv.l_cardis.Text = Int(tpv.l_cardis.Text) + Int(cardisV)

        ' Each confirmed offer appends one oferta element with its id and quantity to the text
        ' kept on tpv.
        tpv.l_ofertas_Cantidades.Text = tpv.l_ofertas_Cantidades.Text + " <oferta> <id_oferta>" + id.Text + "</id_oferta> <cantidad>" + cantidad.Text + "</cantidad> </oferta> "

        tpv.L_ID_USU_VIPIS.Text = Buscar_Cliente_MelroTro.n_tarjeta.Text
        tpv.l_Nombre_Apellidos_VIPIS.Text = Buscar_Cliente_MelroTro.nombre.Text + " " + Buscar_Cliente_MelroTro.apellidos.Text
        tpv.l_ant_cardis.Text = Buscar_Cliente_MelroTro.cardis.Text
        tpv.l_ant_vipis.Text = Buscar_Cliente_MelroTro.vipis.Text
        ' Here d1 is the charged total and dnormal is the total before the discount.
        tpv.añadir_linea("VOC-" + id.Text, titulo_1.Text, cantidad.Text, d1, "0", iva, "0", desc, dnormal, "0", "0", "0", "0")
        cantidad.Text = "1"
        antart.Enabled = False
        Me.Hide()

    End Sub

    Private Sub sigart_Click(sender As Object, e As EventArgs) Handles sigart.Click
        cantidad.Text = Int(cantidad.Text) + 1
        antart.Enabled = True
    End Sub

    Private Sub antart_Click(sender As Object, e As EventArgs) Handles antart.Click
        ' The button turns off at 1, so this decrement never takes the quantity below 1.
        cantidad.Text = Int(cantidad.Text) - 1
        If cantidad.Text = "1" Then antart.Enabled = False
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
