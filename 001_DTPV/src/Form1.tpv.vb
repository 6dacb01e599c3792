Imports System.IO.Ports

' Members of Form1 that the sales screen uses: sessions, ticket numbers, voucher and
' invoice, customer display, cash notes and drawer openings, tags and the sales screen's menu.
Partial Class Form1
    Public CERRANDO_TICKET As Boolean
    Public MODO_TPV As Boolean
    Public n_d_sesion As String = "0"
    Public reim_a_mano As Boolean
    Public totventas_a_mano As String = "0"
    Public fecha_de_arqueo_reimprimido As String = ""
    Private _dise_per As New TextBox

    Public ReadOnly Property dise_per As TextBox
        Get
            _dise_per.Text = My.Settings.dise_per
            Return _dise_per
        End Get
    End Property

    Friend ReadOnly Property LECT_COD_BARRAS As LECT_COD_BARRAS
        Get
            Return My.Forms.LECT_COD_BARRAS
        End Get
    End Property

    Private Sub menu_tpv()
        Dim items As New List(Of ToolStripMenuItem) From {
            New ToolStripMenuItem("Pantalla de venta", Nothing, Sub() abrir_tpv()),
            New ToolStripMenuItem("Anotaciones de caja", Nothing, Sub() list_anot_caja.Show()),
            New ToolStripMenuItem("Aperturas de cajón", Nothing, Sub() abrir_aperturas_cajon()),
            New ToolStripMenuItem("Reimprimir arqueo", Nothing, Sub() seleccion_impresion_Arqueos.Show())}
        TPVMenu.DropDownItems.AddRange(items.ToArray())
    End Sub

    ''' <summary>
    ''' Opens the sales screen on this shop and till (1 when not set): its open session (opened with
    ''' its opening note when there is none), the next ticket number, the company data for the ticket
    ''' and the till settings the screen reads from its hidden fields.
    ''' </summary>
    Sub abrir_tpv()
        If Nlocal.Text = "" Then Nlocal.Text = "1"
        If ntpv.Text = "" Then ntpv.Text = "1"
        Dim t = tpv
        t.Nlocal.Text = Nlocal.Text
        t.Ntpv.Text = ntpv.Text
        ' The family buttons load AppPath & "\logomini.jpg", shipped with the program (DTPV.vbproj).
        t.AppPath = IO.Path.GetDirectoryName(GetType(tpv).Assembly.Location)
        If Not tiene_sesion_Abierta(ntpv.Text) Then abrir_sesion(ntpv.Text)
        t.Nsesion.Text = n_d_sesion
        t.Nticket.Text = ultticket()
        For Each f As DataRow In tabla_sql("SELECT empresa, nif, direccion, telefono, ciudad FROM empresa WHERE id = 1").Rows
            t.nempresa.Text = f(0).ToString : t.nif.Text = f(1).ToString : t.direccion.Text = f(2).ToString : t.telefono.Text = f(3).ToString : t.ciudad.Text = f(4).ToString
        Next
        t.dto.Text = "0"
        Dim serv_bolsa As Boolean = False
        For Each f As DataRow In tabla_sql("SELECT tarifa, eur_punto, dto_vip, serv_bolsa FROM tpv WHERE id = @t", "@t", Val(ntpv.Text)).Rows
            t.ntarifa.Text = f(0).ToString : t.euros_para_punto.Text = f(1).ToString : t.dto.Text = f(2).ToString
            serv_bolsa = f(3).ToString = "1"
        Next
        With My.Settings
            t.tiene_Cajon.Text = .cajon_conectado
            t.puerto_cajon.Text = .Puerto_cajon
            t.imprimir_Ticket_Aut.Text = .impr_ticket_auto
            t.impr_arqueo_auto.Text = .impr_arqueo_auto
            t.tiene_impre_coci.Text = .tiene_impre_cocina
            t.impri_Auto_tick_coci.Text = .impr_cocina_Auto
            t.n_impre_coci.Text = .impresora_cocina
            t.ide_cama.Text = .no_ident_cama_tpv
            t.modo_domi.Text = .modo_domiciliacion
            t.impresora_facturas.Text = .impresora_facturas
            t.tipo_impresora_facturas.Text = .tipo_impr_fact
            t.obli_factura.Text = .obligatoria_factura
            t.cod_bar_s.Text = .cod_barr_def
            t.impri_image.Text = .impr_imagen
            t.impri_image_200.Text = .impr_imagen_200
        End With
        t.Button34.Enabled = My.Settings.usa_puntos = "1" : t.Button61.Enabled = t.Button34.Enabled
        t.Button37.Enabled = conn.Text = "2"
        t.Button20.Enabled = My.Settings.usar_boton_impri_ticket = "1"
        t.no_imprimir_Este_ticket.Text = "0"
        t.tipooperacion.Text = "Venta"
        t.Show()
        t.actualizar_ticket()
        ' The till that is the exchange server shows the exchange screen for its shop's sales.
        If serv_bolsa Then pantalla_bolsa.Show()
    End Sub

#Region "sesiones"
    ''' <summary>
    ''' True when this tpv of this local has an open session; its number is left in n_d_sesion.
    ''' </summary>
    Function tiene_sesion_Abierta(ByVal tpv As String) As Boolean
        Dim r = valor_sql("SELECT id FROM sesiones WHERE local = @l AND tpv = @t AND abierta = '1' ORDER BY id DESC LIMIT 1", "@l", Nlocal.Text, "@t", tpv)
        If r Is Nothing Then Return False
        n_d_sesion = r.ToString
        Return True
    End Function

    ''' <summary>
    ''' Opens a new session for the tpv and asks for its opening note (the cash in the drawer).
    ''' </summary>
    Sub abrir_sesion(ByVal tpv As String)
        valor_sql("INSERT INTO sesiones (local, tpv, fecha_apertura, hora_apertura, vendedor, abierta) VALUES (@l, @t, @f, @h, @v, '1')",
                  "@l", Nlocal.Text, "@t", tpv, "@f", Format(Now, "yyyy/MM/dd"), "@h", Format(Now, "HH:mm:ss"), "@v", ID_Usuario)
        tiene_sesion_Abierta(tpv)
        anot_ini.TextBox1.Text = "0"
        If My.Settings.no_mos_anot_ini <> "1" AndAlso anot_ini.ShowDialog() = DialogResult.OK Then
            My.Forms.tpv.Nsesion.Text = n_d_sesion
            My.Forms.tpv.ESTABLECER_saldo_a_caja(anot_ini.TextBox1.Text, "Saldo inicial", anot_ini.TextBox1.Text)
        End If
    End Sub

    ''' <summary>
    ''' Closes a session (after its cash count).
    ''' </summary>
    Sub cerrar_sesion(ByVal sesion As String)
        valor_sql("UPDATE sesiones SET abierta = '0', fecha_cierre = @f, hora_cierre = @h WHERE id = @id",
                  "@f", Format(Now, "yyyy/MM/dd"), "@h", Format(Now, "HH:mm:ss"), "@id", sesion)
    End Sub
#End Region

#Region "numeros"
    Function ultticket() As String
        Return CStr(CLng(If(valor_sql("SELECT GREATEST(IFNULL((SELECT MAX(N_ticket + 0) FROM tickets), 0), IFNULL((SELECT MAX(ticket + 0) FROM tickets_apar), 0))"), 0)) + 1)
    End Function

    Function ultvale() As String
        Return CStr(CLng(If(valor_sql("SELECT MAX(n_vale + 0) FROM vales"), 0)) + 1)
    End Function

    Function ultfact() As String
        Return CStr(CLng(If(valor_sql("SELECT MAX(n_factura + 0) FROM Facturas"), 0)) + 1)
    End Function

    ''' <summary>
    ''' -1 (True) when the ticket already has an invoice, 0 when not.
    ''' </summary>
    Function ex_Fact(ByVal ticket As String) As Integer
        Return If(CLng(valor_sql("SELECT COUNT(*) FROM Facturas WHERE ticket = @t", "@t", ticket)) > 0, -1, 0)
    End Function

    Function ex_Fact_cerrada(ByVal ticket As String) As Integer
        Return If(CLng(valor_sql("SELECT COUNT(*) FROM Facturas WHERE ticket = @t AND estado = 'Cerrada'", "@t", ticket)) > 0, -1, 0)
    End Function

    Function sacar_numero_Factura(ByVal ticket As String) As String
        Return CStr(If(valor_sql("SELECT n_factura FROM Facturas WHERE ticket = @t ORDER BY id DESC LIMIT 1", "@t", ticket), ""))
    End Function

    Sub recuperar_numero_Factura_nuevo(ByVal ticket As String)
        alta_facturas_A_clientes_tpv.n_fact.Text = sacar_numero_Factura(ticket)
    End Sub

    Sub anular_Factura(ByVal n_fact As String)
        valor_sql("UPDATE Facturas SET estado = 'Anulada' WHERE n_factura = @n", "@n", n_fact)
    End Sub

    Sub Modificar_F_pago_Factura(ByVal n_fact As String, ByVal f_pago As String)
        valor_sql("UPDATE Facturas SET f_pago = @f WHERE n_factura = @n", "@f", f_pago, "@n", n_fact)
    End Sub

    Function ex_excep(ByVal fecha As String, ByVal tpv As String) As Integer
        Return CInt(valor_sql("SELECT COUNT(*) FROM excepciones WHERE fecha = @f AND tpv = @t", "@f", fecha, "@t", tpv))
    End Function
#End Region

#Region "ventas"
    ' Amounts are stored as text ("27,28"): each is summed as a number.
    Sub SACAR_vENTAS_MES()
        estado.Text = "Ventas del mes: " & poner_ceros_importes(CStr(If(valor_sql("SELECT SUM(REPLACE(importe_total, ',', '.') + 0) FROM tickets WHERE anulado <> '1' AND fecha LIKE @m", "@m", Format(Now, "yyyy/MM") & "%"), 0)))
    End Sub

    Sub SACAR_vENTAS_dia()
        estado.Text &= " - Ventas del día: " & poner_ceros_importes(CStr(If(valor_sql("SELECT SUM(REPLACE(importe_total, ',', '.') + 0) FROM tickets WHERE anulado <> '1' AND fecha = @d", "@d", Format(Now, "yyyy/MM/dd")), 0)))
    End Sub

    ''' <summary>
    ''' Adds the points of a sale to the client: one point per euros_para_punto of the total.
    ''' </summary>
    Sub introducir_puntos(ByVal cliente As String, ByVal total As String)
        Dim e As Double = Val(Replace(tpv.euros_para_punto.Text, ",", "."))
        If e <= 0 Then Exit Sub
        valor_sql("UPDATE clientes SET puntos = puntos + @p WHERE id = @id", "@p", Int(CDbl(total) / e), "@id", cliente)
    End Sub

    ' The client the fingerprint was enrolled under goes to the till as a card read does, by its code
    ' only (a card number equal to that code is another client's).
    Function UserIdentify(ByVal huella As String) As String
        Dim id As String = NSDK.NDSK_IdentifyUser(huella, 5)
        If id <> "" Then
            tpv.poner_cliente(id, False)
        ElseIf huella <> "" Then
            MsgBox("Cliente no encontrado", MsgBoxStyle.Exclamation)
        End If
        Return id
    End Function

    ' True only when the service answers OK, as the other PostData_* calls read it.
    Function PostData_CompraRegistrar(ByVal datos As String, ByVal url As String) As Boolean
        Return enviar_vip(datos, url) IsNot Nothing
    End Function

    ''' <summary>
    ''' The ingredient lists of datosarttemp (ingre_1 to 9 and the combination positions ComboBox3 to
    ''' 20 but 12): index 0 is "no ingredient", then the ingredients by id, as the articles store them.
    ''' </summary>
    Sub llenaringtpvdatart()
        Dim t = tabla_sql("SELECT descripcion FROM ingredientes ORDER BY id")
        Dim listas = Enumerable.Range(1, 9).Select(Function(i) "ingre_" & i).Concat(Enumerable.Range(3, 18).Where(Function(i) i <> 12).Select(Function(i) "ComboBox" & i))
        For Each n In listas
            Dim c = CType(datosarttemp.Controls.Find(n, True)(0), ComboBox)
            c.Items.Clear()
            c.Items.Add("-")
            For Each f As DataRow In t.Rows
                c.Items.Add(f(0).ToString)
            Next
        Next
    End Sub
#End Region

#Region "visor de cliente"
    ''' <summary>
    ''' The customer display: two lines of 20 characters sent to the serial port Puerto_visor.
    ''' </summary>
    Private Sub visor(ByVal linea1 As String, ByVal linea2 As String)
        Try
            Using p As New SerialPort(If(My.Settings.Puerto_visor = "", "COM1", My.Settings.Puerto_visor), 9600, Parity.None, 8, StopBits.One)
                p.Open()
                p.Write(Chr(12) & Microsoft.VisualBasic.Left(linea1.PadRight(20), 20) & Microsoft.VisualBasic.Left(linea2.PadRight(20), 20))
            End Using
        Catch ex As Exception
            gestion_de_error("Visor: " & ex.Message)
        End Try
    End Sub

    Sub escribir_lineas(ByVal articulo As String, ByVal cantidad As String, ByVal importe As String, ByVal total As String)
        visor(Microsoft.VisualBasic.Left(cantidad & " " & articulo, 12).PadRight(12) & importe.PadLeft(8), "TOTAL" & total.PadLeft(15))
    End Sub

    Sub escribir_lineas_texto(ByVal linea1 As String, ByVal linea2 As String)
        visor(linea1, linea2)
    End Sub

    Sub escribir_lineas_total(ByVal linea1 As String, ByVal total As String)
        visor(linea1, total.PadLeft(20))
    End Sub
#End Region

#Region "caja"
    Private Function saldo_caja_actual() As String
        Return CStr(If(valor_sql("SELECT saldo_caja FROM anotaciones_de_caja WHERE local = @l AND tpv = @t ORDER BY id DESC LIMIT 1", "@l", Nlocal.Text, "@t", tpv.Ntpv.Text), "0"))
    End Function

    Sub show_anotacion_act_caja()
        anot_ini.TextBox1.Text = saldo_caja_actual()
    End Sub

    Sub show_anotacion_añadir_caja()
        añadir_saldo_caja.saldo.Text = saldo_caja_actual()
    End Sub

    Sub show_anotacion_descontar_caja()
        descontar_saldo_caja.saldo.Text = saldo_caja_actual()
    End Sub

    Sub showgrid_anotaciones_caja()
        ' An empty "desde" box lists from the first day (VB's Replace would turn it into NULL).
        list_anot_caja.DataGrid4.DataSource = tabla_sql("SELECT id, tipo_movimiento, descripcion, importe, fecha, hora, local, tpv, sesion, saldo_caja FROM anotaciones_de_caja WHERE fecha BETWEEN @d AND @h ORDER BY id",
            "@d", list_anot_caja.fechalistados1.Text.Replace("-", "/"), "@h", Replace(If(list_anot_caja.fechalistados2.Text = "", "9999/12/31", list_anot_caja.fechalistados2.Text), "-", "/"))
    End Sub

    Sub abrir_aperturas_cajon()
        aperturas_cajon.ComboBox1.Items.Clear()
        aperturas_cajon.ComboBox1.Items.Add("Todos los Locales")
        For Each f As DataRow In tabla_sql("SELECT descripcion FROM locales ORDER BY id").Rows
            aperturas_cajon.ComboBox1.Items.Add(f(0).ToString)
        Next
        aperturas_cajon.ComboBox1.SelectedIndex = 0
        aperturas_cajon.Show()
    End Sub

    Sub llenartpv_list_apert(ByVal local As Integer)
        aperturas_cajon.usuarioslistados.Items.Clear()
        aperturas_cajon.usuarioslistados.Items.Add("Todas las TPV")
        For Each f As DataRow In tabla_sql("SELECT DISTINCT tpv FROM apertura_de_cajon WHERE local = @l ORDER BY tpv", "@l", local).Rows
            aperturas_cajon.usuarioslistados.Items.Add(f(0).ToString)
        Next
        aperturas_cajon.usuarioslistados.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Drawer openings between the two dates; index 0 of each list means all.
    ''' </summary>
    Sub showgrid_aper(ByVal local As Integer, ByVal tpv As Integer, ByVal vendedor As Integer)
        Dim a = aperturas_cajon
        ' An empty "desde" box lists from the first day, as in showgrid_anotaciones_caja.
        a.DataGrid4.DataSource = tabla_sql("SELECT id, local, tpv, id_vendedor, vendedor, fecha, hora FROM apertura_de_cajon WHERE fecha BETWEEN @d AND @h" &
            " AND (@l = 0 OR local = @l) AND (@t = 0 OR tpv = @tt) AND (@v = 0 OR vendedor = @vt) ORDER BY id",
            "@d", a.fechalistados1.Text.Replace("-", "/"), "@h", Replace(If(a.fechalistados2.Text = "", "9999/12/31", a.fechalistados2.Text), "-", "/"),
            "@l", local, "@t", tpv, "@tt", a.usuarioslistados.Text, "@v", vendedor, "@vt", a.vendedor.Text)
    End Sub
#End Region

#Region "tags"
    Function ex_tag_en_art(ByVal cod As String) As Integer
        Return CInt(valor_sql("SELECT COUNT(*) FROM tags_numeros WHERE ID_articulo = @a AND Vendido <> '1'", "@a", cod))
    End Function

    Sub showgridbus_tpv_tag()
        TAG_numero_de_serie.DataGrid1.DataSource = tabla_sql("SELECT ID, ID_articulo, N_TAG_Serie FROM tags_numeros WHERE ID_articulo = @a AND Vendido <> '1' ORDER BY ID", "@a", datosarttemp.cod.Text)
    End Sub

    Sub guardartag_numero(ByVal id As String, ByVal tag As String, ByVal vendido As String)
        valor_sql("UPDATE tags_numeros SET N_TAG_Serie = @tag, Vendido = @v WHERE ID = @id", "@tag", tag, "@v", vendido, "@id", id)
    End Sub
#End Region
End Class
