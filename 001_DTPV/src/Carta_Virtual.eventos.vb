' Handles the events of a touch order screen that builds one ticket line by line. Family buttons
' can add a fixed-price line and reload the article list, article buttons load an article, and a
' quantity panel turns unit price times quantity into the line passed to añadir_linea. Grid clicks
' store the chosen line id in seleccion, which the delete button then removes from the ticket's
' per-terminal temporary tables. A password toggle sets desbloqueado and enables or disables the
' exit and other buttons. Parking a ticket writes it to the ticket table and to Tickets_apar,
' resets client and payment fields, and fetches the next ticket number; every database step closes
' and reopens the shared Form1.dbCon.
Imports MySql.Data.MySqlClient
Partial Public Class Carta_Virtual
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the family's t_pu flag is "1", a line with code "fcu" plus the family id, quantity "1"
    ''' and the family's price is added. imp_pu3.Text + 0 converts the text to a Double with the
    ''' current culture, so "3,50" gives 3.5; non-numeric text throws. The article list then
    ''' restarts at page 1, so the previous-page button is disabled and the next-page button
    ''' enabled.
    ''' </summary>
    Private Sub fam3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam3.Click
        If t_pu3.Text = "1" Then
            Pu.Visible = True
            añadir_linea("fcu" & idfam3.Text, fam3.Text, "1", 1 * (imp_pu3.Text + 0), grupo_f3.Text)
        Else
            Pu.Visible = False
        End If
        Npagart.Text = "1"
        grupo.Text = grupo_f3.Text
        If Npagart.Text = "1" Then antart.Enabled = False
        sigart.Enabled = True
        actualizar_articulos(idfam3.Text)
    End Sub

    ''' <summary>
    ''' Same flow as fam3_Click, reading the controls with suffix 4.
    ''' </summary>
    Private Sub fam4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam4.Click
        If t_pu4.Text = "1" Then
            Pu.Visible = True
            añadir_linea("fcu" & idfam4.Text, fam4.Text, "1", 1 * (imp_pu4.Text + 0), grupo_f4.Text)
        Else
            Pu.Visible = False
        End If
        Npagart.Text = "1"
        grupo.Text = grupo_f4.Text
        If Npagart.Text = "1" Then antart.Enabled = False
        sigart.Enabled = True
        actualizar_articulos(idfam4.Text)
    End Sub

    ''' <summary>
    ''' Same flow for the family in slot 5.
    ''' </summary>
    Private Sub fam5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam5.Click
        If t_pu5.Text = "1" Then
            Pu.Visible = True
            añadir_linea("fcu" & idfam5.Text, fam5.Text, "1", 1 * (imp_pu5.Text + 0), grupo_f5.Text)
        Else
            Pu.Visible = False
        End If
        Npagart.Text = "1"
        grupo.Text = grupo_f5.Text
        If Npagart.Text = "1" Then antart.Enabled = False
        sigart.Enabled = True
        actualizar_articulos(idfam5.Text)
    End Sub

    ''' <summary>
    ''' Same flow for the family in slot 6.
    ''' </summary>
    Private Sub fam6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam6.Click
        If t_pu6.Text = "1" Then
            Pu.Visible = True
            añadir_linea("fcu" & idfam6.Text, fam6.Text, "1", 1 * (imp_pu6.Text + 0), grupo_f6.Text)
        Else
            Pu.Visible = False
        End If
        Npagart.Text = "1"
        grupo.Text = grupo_f6.Text
        If Npagart.Text = "1" Then antart.Enabled = False
        sigart.Enabled = True
        actualizar_articulos(idfam6.Text)
    End Sub

    ''' <summary>
    ''' Same flow for the family in slot 7.
    ''' </summary>
    Private Sub fam7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam7.Click
        If t_pu7.Text = "1" Then
            Pu.Visible = True
            añadir_linea("fcu" & idfam7.Text, fam7.Text, "1", 1 * (imp_pu7.Text + 0), grupo_f7.Text)
        Else
            Pu.Visible = False
        End If
        Npagart.Text = "1"
        grupo.Text = grupo_f7.Text
        If Npagart.Text = "1" Then antart.Enabled = False
        sigart.Enabled = True
        actualizar_articulos(idfam7.Text)
    End Sub

    ''' <summary>
    ''' Same flow for the family in slot 8.
    ''' </summary>
    Private Sub fam8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam8.Click
        If t_pu8.Text = "1" Then
            Pu.Visible = True
            añadir_linea("fcu" & idfam8.Text, fam8.Text, "1", 1 * (imp_pu8.Text + 0), grupo_f8.Text)
        Else
            Pu.Visible = False
        End If
        Npagart.Text = "1"
        grupo.Text = grupo_f8.Text
        If Npagart.Text = "1" Then antart.Enabled = False
        sigart.Enabled = True
        actualizar_articulos(idfam8.Text)
    End Sub

    ''' <summary>
    ''' Same flow for the family in slot 9.
    ''' </summary>
    Private Sub fam9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam9.Click
        If t_pu9.Text = "1" Then
            Pu.Visible = True
            añadir_linea("fcu" & idfam9.Text, fam9.Text, "1", 1 * (imp_pu9.Text + 0), grupo_f9.Text)
        Else
            Pu.Visible = False
        End If
        Npagart.Text = "1"
        grupo.Text = grupo_f9.Text
        If Npagart.Text = "1" Then antart.Enabled = False
        sigart.Enabled = True
        actualizar_articulos(idfam9.Text)
    End Sub


    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles idart7.Click

    End Sub

    ''' <summary>
    ''' The article's id is kept in the label idart1, and cargar_Datos_art loads that article's data
    ''' from it.
    ''' </summary>
    Private Sub art1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art1.Click
        cargar_Datos_art(idart1.Text)

    End Sub

    Private Sub Carta_Virtual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The idfam labels only store family ids for the click handlers, so they are hidden from
        ' the user.
        idfam1.Visible = False
        idfam2.Visible = False
        idfam3.Visible = False
        idfam4.Visible = False
        idfam5.Visible = False
        idfam6.Visible = False
        idfam7.Visible = False
        idfam8.Visible = False
        idfam9.Visible = False

        Form1.llenaringtpvdatart()
        ToolStripStatusLabel1.Text = Now
        ' PictureBox.Load reads the file again on each call, so each family button gets its own
        ' Image object rather than sharing one.
        PictureBox1.Load("c:\logomini.jpg")
        fam1.Image = PictureBox1.Image
        PictureBox1.Load("c:\logomini.jpg")
        fam2.Image = PictureBox1.Image
        PictureBox1.Load("c:\logomini.jpg")
        fam3.Image = PictureBox1.Image
        PictureBox1.Load("c:\logomini.jpg")
        fam4.Image = PictureBox1.Image
        PictureBox1.Load("c:\logomini.jpg")
        fam5.Image = PictureBox1.Image
        PictureBox1.Load("c:\logomini.jpg")
        fam6.Image = PictureBox1.Image
        PictureBox1.Load("c:\logomini.jpg")
        fam7.Image = PictureBox1.Image

        ' The family buttons are reset first and then filled by actualizar_familias.
        reset_familias()
        actualizar_familias()
        ' Unless ide_cama is "1", the seller must identify through the entrdat dialog, which gets
        ' nt as its target; otherwise the default seller with code "0" is used.
        If ide_cama.Text <> "1" Then
            entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
            entrdat.entdatos(nt, Me, 1)
        Else
            codcam.Text = "0"
            Nvend.Text = "Defecto"
            n_usuario = "Defecto"
        End If
        ' A new ticket starts with no client: code "0", name "Ninguno" and empty surname, address
        ' and id fields.
        Ncliente.Text = "Ninguno"
        codcli.Text = "0"
        ncli.Text = "Ninguno"
        APEL_CLI.Text = ""
        DIRECC_CLI.Text = ""
        DNI_CLI.Text = ""


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Leaving is only allowed with an empty grid, so no unsaved lines are left on the ticket.
        If DataGridView1.RowCount = 0 Then
            Form1.MODO_TPV = False
            ' CERRANDO_TICKET is true only while Form1.Conexion runs, and Conexion is only called
            ' when conn is "2".
            Form1.CERRANDO_TICKET = True
            If Form1.conn.Text = "2" Then Form1.Conexion()
            Form1.CERRANDO_TICKET = False
            Form1.modo_Carta = False
            Me.Hide()
            Form1.Show()
        Else
            MsgBox("Atencion !! Cierre el ticket o aparquelo antes de Salir", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Comando, Comando2 As MySqlCommand
        Dim sqls, tabla_temporal, tabla_temporal2 As String
        If seleccion = "" Then
            MsgBox("Por favor seleccione una linea de la lista")
        Else
            ' Lines live in a table named per terminal, session and ticket; Ntpv 1, Nsesion 5,
            ' Nticket 20 gives temp_linea_1_5_20. Table names cannot be parameters, so only the id
            ' is bound.
            tabla_temporal = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
            ' Closing first keeps Open from throwing on a connection that is already open.
            If Form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()
            sqls = "delete from " & tabla_temporal & " where id = @id"
            Comando = New MySqlCommand
            Comando.CommandText = sqls
            Comando.CommandType = CommandType.Text
            Comando.Connection = Form1.dbCon
            Comando.Parameters.AddWithValue("@id", seleccion)
            Comando.ExecuteNonQuery()
            Form1.dbCon.Close()

            ' The ticket view is refreshed after the line is removed and before the scan table is
            ' touched.
            actualizar_ticket()

            ' The matching row is also removed from the scan table of the same ticket.
            tabla_temporal2 = "temp_scan_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
            If Form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()
            sqls = "delete from " & tabla_temporal2 & " where id = @id"
            Comando2 = New MySqlCommand
            Comando2.CommandText = sqls
            Comando2.CommandType = CommandType.Text
            Comando2.Connection = Form1.dbCon
            Comando2.Parameters.AddWithValue("@id", seleccion)
            ' Errors from this delete are swallowed, so a missing scan table or row does not stop
            ' the handler.
            Try
                Comando2.ExecuteNonQuery()
            Catch

            End Try

            Form1.dbCon.Close()

        End If
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' RowIndex is -1 for the header row, which holds no line id.
        If e.RowIndex < 0 Then
            Exit Sub
        Else
            ' The first cell holds the line id that Button2 deletes.
            seleccion = DataGridView1.Rows(e.RowIndex).Cells(0).Value
        End If
    End Sub

    ''' <summary>
    ''' Same selection rule as CellClick, so either click event picks the row.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        Else
            seleccion = DataGridView1.Rows(e.RowIndex).Cells(0).Value
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Closing the quantity panel sets the quantity back to 1 for the next article.
        GroupBox1.Visible = False
        cant_ext.Text = "1"
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Int truncates the current text before adding one; non-numeric text throws.
        cant_ext.Text = Int(cant_ext.Text) + 1
    End Sub

    Private Sub cant_ext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cant_ext.TextChanged
        Dim sp As String
        Dim comas As Boolean
        Dim n_comas As Integer
        Dim nuevo As String
        Dim nuevo_n As String
        Dim Long1 As Integer
        Dim i As Integer
        ' This test is outside the Try, so a non-numeric quantity throws here. Below 2 the
        ' decrement button is disabled, so it cannot take the quantity under 1.
        If Int(cant_ext.Text) < 2 Then
            Button4.Enabled = False
        Else
            Button4.Enabled = True
        End If
        Try
            ' Unit price times whole quantity, rounded to two decimals: precio "2,5" and quantity
            ' 3 give 7,5.
            precio_final.Text = Math.Round(precio.Text * Int(cant_ext.Text), 2)
            sp = precio_final.Text
            Long1 = Len(Int(sp))
            For i = 1 To Long1
                nuevo = Mid(sp, i, 1)
                If nuevo = "," Or comas = True Then
                    If nuevo <> "" And nuevo <> " " Then
                        n_comas = n_comas + 1
                        comas = True
                        nuevo_n = nuevo_n + nuevo
                    End If
                Else
                End If
            Next
            If n_comas = 2 Then sp = sp & "0"
            If n_comas = 1 Then sp = sp & "00"
            If n_comas = 0 Then sp = sp & ",00"
        Catch

        End Try
        ' This write replaces the rounded value set at the start of the Try.
        precio_final.Text = sp
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Button4 is disabled below quantity 2, so clicks through it leave the quantity at least
        ' 1.
        cant_ext.Text = Int(cant_ext.Text) - 1

    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        ' The line takes the code and description shown in datosarttemp, the quantity from
        ' cant_ext and the total price of the panel, not the unit price.
        añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, cant_ext.Text, precio_final.Text, grupo.Text)
        GroupBox1.Visible = False
        ' Setting the text raises cant_ext_TextChanged, which works out the price again for
        ' quantity 1.
        cant_ext.Text = "1"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' While locked, the entrdat dialog asks for the password and writes it into pass_metido,
        ' whose TextChanged handler does the check. While unlocked, the click locks the system
        ' straight away.
        If desbloqueado = False Then
            entrdat.entdatos(pass_metido, Me, 0)
        Else
            Button14.Enabled = False
            Button22.Enabled = False
            Button1.Enabled = False
            Button7.Enabled = False
            MsgBox("Sistema Bloqueado")
            desbloqueado = False
        End If
    End Sub

    Private Sub pass_metido_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pass_metido.TextChanged
        If pass_metido.Text <> "" Then
            ' The typed text is compared with the pass_cv setting, and the four buttons follow the
            ' result.
            If pass_metido.Text = My.Settings.pass_cv Then
                Button14.Enabled = True
                Button22.Enabled = True
                Button1.Enabled = True
                Button7.Enabled = True
                desbloqueado = True
            Else
                MsgBox("Sistema Bloqueado")
                Button14.Enabled = False
                Button22.Enabled = False
                Button1.Enabled = False
                Button7.Enabled = False
                desbloqueado = False
            End If
            ' Clearing the field fires TextChanged again, and the outer test ignores that empty
            ' pass.
            pass_metido.Text = ""
        Else

        End If
    End Sub

    Private Sub aparcar_boton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aparcar_boton.Click
        Dim salir As String
        ' An empty grid does nothing. Only a Yes answer parks the ticket, and No and Cancel are
        ' the same.
        If DataGridView1.RowCount > 0 Then
            salir = MsgBox("¿Seguro que desea Finalizar su pedido ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton2, "Confirmacion")
            If salir = MsgBoxResult.Yes Then
                ' Parking records no payment method, so formapago is cleared before the ticket row
                ' is written.
                formapago.Text = ""
                ' If moving the lines to the parked table fails, the header is not written and the
                ' ticket stays open.
                If Not pasar_lineas_temporales_A_aparcado() Then Exit Sub
                cerrar_ticket_apar()
                actualizar_ticket()
            End If

        Else
        End If

    End Sub

    Public Sub cerrar_ticket_apar()

        Dim comandodos As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqls As String
        Dim fechactual As String
        Dim horact As String
        Dim min As String
        Dim sg As String
        Dim fecha As Date
        Dim tabla_tickets As String
        Dim tabla_t_temporal As String
        Dim imp_fp1 As String
        Dim imp_fp2 As String
        ' An empty or "---" client code is stored as "0", and an empty or "Ninguno" name as
        ' "Contado".
        If codcli.Text = "" Or codcli.Text = "---" Then
            codcli.Text = "0"
        End If
        If Ncliente.Text = "" Or Ncliente.Text = "Ninguno" Then
            Ncliente.Text = "Contado"
        End If

        fecha = Now()
        fechactual = Format(fecha.Date, "yyyy/MM/dd")


        tabla_t_temporal = "Tickets_apar"
        ' conn "1" writes to tickets and conn "2" to tickets_temp.
        Select Case Form1.conn.Text
            Case "1"
                tabla_tickets = "tickets"
            Case "2"
                tabla_tickets = "tickets_temp"
        End Select


        horact = fecha.Hour.ToString

        min = fecha.Minute.ToString

        sg = fecha.Second.ToString

        ' Each part is padded to two digits, so 9:05:07 becomes "09:05:07".
        If Len(horact) = 1 Then horact = "0" & horact
        If Len(min) = 1 Then min = "0" & min
        If Len(sg) = 1 Then sg = "0" & sg
        Dim hora As String = horact & ":" & min & ":" & sg
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        ' The amount in impp is added to the second payment when that one is above zero, otherwise
        ' to the first. impfp1 "10", impfp2 "0" and impp "2" give fp1 "12" and fp2 "0".
        If metalico.impfp2.Text > 0 Then
            imp_fp1 = metalico.impfp1.Text
            imp_fp2 = CStr(CDbl(metalico.impfp2.Text) + CDbl(metalico.impp.Text))
        Else
            imp_fp1 = CStr(CDbl(metalico.impfp1.Text) + CDbl(metalico.impp.Text))
            imp_fp2 = "0"
        End If
        ' The returned amount is always stored as '0', and the other values are bound as
        ' parameters.
        sqls = "INSERT INTO " + tabla_tickets + "(comedor,mesa,N_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_devuelto,importe_total,tipo) values( @comedor,@mesa,@n_ticket,@local,@tpv,@sesion,@vendedor,@cliente,@f_pago,@fecha,@hora,@fp1,@fp2,'0',@total,@tipo )"
        comandodos = New MySql.Data.MySqlClient.MySqlCommand
        comandodos.CommandText = sqls
        comandodos.CommandType = CommandType.Text
        comandodos.Connection = Form1.dbCon
        comandodos.Parameters.AddWithValue("@comedor", comedor.Text)
        comandodos.Parameters.AddWithValue("@mesa", nmesa.Text)
        comandodos.Parameters.AddWithValue("@n_ticket", Nticket.Text)
        comandodos.Parameters.AddWithValue("@local", Nlocal.Text)
        comandodos.Parameters.AddWithValue("@tpv", Ntpv.Text)
        comandodos.Parameters.AddWithValue("@sesion", Nsesion.Text)
        comandodos.Parameters.AddWithValue("@vendedor", codcam.Text)
        comandodos.Parameters.AddWithValue("@cliente", codcli.Text)
        comandodos.Parameters.AddWithValue("@f_pago", formapago.Text)
        comandodos.Parameters.AddWithValue("@fecha", fechactual)
        comandodos.Parameters.AddWithValue("@hora", hora)
        comandodos.Parameters.AddWithValue("@fp1", imp_fp1)
        comandodos.Parameters.AddWithValue("@fp2", imp_fp2)
        comandodos.Parameters.AddWithValue("@total", total.Text)
        comandodos.Parameters.AddWithValue("@tipo", tipooperacion.Text)
        comandodos.ExecuteNonQuery()
        Form1.dbCon.Close()
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        ' The parked list stores the client name and seller name, while the ticket row above
        ' stores the client and seller codes.
        sqls = "INSERT INTO " + tabla_t_temporal + "(cliente,n_cliente,comedor,mesa,ticket,tpv,sesion,vendedor,hora,importe) values( @cliente,@n_cliente,@comedor,@mesa,@ticket,@tpv,@sesion,@vendedor,@hora,@importe )"
        comandodos = New MySql.Data.MySqlClient.MySqlCommand
        comandodos.CommandText = sqls
        comandodos.CommandType = CommandType.Text
        comandodos.Connection = Form1.dbCon
        comandodos.Parameters.AddWithValue("@cliente", codcli.Text)
        comandodos.Parameters.AddWithValue("@n_cliente", Ncliente.Text)
        comandodos.Parameters.AddWithValue("@comedor", comedor.Text)
        comandodos.Parameters.AddWithValue("@mesa", nmesa.Text)
        comandodos.Parameters.AddWithValue("@ticket", Nticket.Text)
        comandodos.Parameters.AddWithValue("@tpv", Ntpv.Text)
        comandodos.Parameters.AddWithValue("@sesion", Nsesion.Text)
        comandodos.Parameters.AddWithValue("@vendedor", Nvend.Text)
        comandodos.Parameters.AddWithValue("@hora", hora)
        comandodos.Parameters.AddWithValue("@importe", total.Text)
        comandodos.ExecuteNonQuery()
        Form1.dbCon.Close()


        ' Totals, client and payment fields are cleared so the next ticket starts empty.
        total.Text = "0,00"
        ncli.Text = "Ninguno"
        scli.Text = "0,00"
        Ncliente.Text = "Ninguno"
        codcli.Text = "0"
        metalico.impfp1.Text = "0"
        metalico.impfp2.Text = "0"
        metalico.impe.Text = "0"
        ' The current session number is reused if it is open; otherwise one is opened and checked
        ' again, and Nsesion keeps its old value if that check still fails.
        If Form1.tiene_sesion_Abierta(Ntpv.Text) = True Then
            Nsesion.Text = Form1.n_d_sesion
        Else
            Form1.abrir_sesion(Ntpv.Text)
            If Form1.tiene_sesion_Abierta(Ntpv.Text) = True Then
                Nsesion.Text = Form1.n_d_sesion
            End If
        End If
        APEL_CLI.Text = ""
        DNI_CLI.Text = ""
        DIRECC_CLI.Text = ""
        Ncliente.Text = ""
        ' The next ticket number comes from Form1.ultticket, so later temporary table names use
        ' the new number.
        Nticket.Text = Form1.ultticket()
    End Sub


End Class
