' Recalculates and shows the price variations of a stock-exchange style price screen.
' mostrar_grupos fills eight groups of up to ten articles and writes their ids into labels; Timer2
' reads those ids back, loads each article's limits and passes them to calculo_Ventas, which sums
' recent ticket sales and raises or lowers pb_imp_vari. Timer1 redraws the groups every ten ticks,
' and Timer2 sets CUENTA to 10 so the redraw follows a revision. Every method closes and reopens
' the shared connection Form1.dbCon2 instead of expecting it open, and Timer4 switches the header
' animation between Timer3 and Timer5.
Imports MySql.Data.MySqlClient
Imports System.Data

Partial Public Class pantalla_bolsa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only sales inside the last tiempo minutes count, e.g. tiempo "30" keeps a line sold 20
    ''' minutes ago and skips one sold 45 minutes ago. Any exception in the Try below is swallowed,
    ''' so a failed query or update leaves pb_imp_vari as it was.
    ''' </summary>
    Public Sub calculo_Ventas(ByVal id As String, ByVal precio_act As String, ByVal pr_min As String, ByVal pr_max As String, ByVal min_ven As String, ByVal max_ven As String, ByVal cant_var As String, ByVal tiempo As String)
        If id = "" Then Exit Sub
        If Form1.dbCon2 IsNot Nothing Then
            Form1.dbCon2.Close()
        End If
        Form1.dbCon2.Open()
        '_________________________________________________________________________________
        'Checker de Tickets en tiempos
        Dim dbcmd8 As New MySqlCommand
        dbcmd8.Connection = Form1.dbCon2


        Dim dia2 As Date = Now.Date
        dia2 = dia2.AddDays(-1)
        ' Dates as the till writes them in l_tickets (tpv.pasar_lineas_finales.vb).
        Dim texto1 As String = Format(dia2, "yyyy/MM/dd")
        Dim texto2 As String = Format(Now.Date, "yyyy/MM/dd")
        ' Only yesterday's and today's lines are fetched; the tiempo filter in the loop then
        ' narrows them down.
        dbcmd8.CommandText = "SELECT * FROM `l_tickets` WHERE (cod_art = @cod_art) and (local = @local)  and (fecha between @desde And @hasta) "
        dbcmd8.Parameters.AddWithValue("@cod_art", id)
        dbcmd8.Parameters.AddWithValue("@local", tpv.Nlocal.Text)
        dbcmd8.Parameters.AddWithValue("@desde", texto1)
        dbcmd8.Parameters.AddWithValue("@hasta", texto2)
        dbcmd8.CommandType = CommandType.Text
        Dim totvendias As Integer
        Dim dr8 As IDataReader

        Dim fecha_ult As Date
        Dim tiempo_as As String

        Dim ahora As Date
        Try
            dr8 = dbcmd8.ExecuteReader()
            Do While dr8.Read()
                ' The date and time columns are joined as text and converted to Date with the
                ' current culture, and ahora is built the same way, so both parse alike.
                fecha_ult = dr8.Item("fecha") & " " & dr8.Item("hora")
                ahora = Date.Now.Date & " " & Now.TimeOfDay.ToString
                '--------------------------------------------------------------------------
                tiempo_as = Form1.sTiempo_minutos(fecha_ult, ahora)
                ' Int truncates the text values, so "30.9" compares as 30.
                If Int(tiempo_as) <= Int(tiempo) Then
                    Try
                        ' A line whose num_art cannot be converted is skipped instead of ending
                        ' the revision.
                        totvendias = totvendias + Int(dr8.Item("num_art"))
                    Catch ex As Exception

                    End Try
                End If
            Loop
            ' Closing the connection also ends the reader; it is reopened before the update.
            Form1.dbCon2.Close()

            ' If min_ven is not below max_ven, both branches can run on the same total: the price
            ' first falls and then rises by cant_var.
            If totvendias <= Int(min_ven) Then
                ' precio_act is a String: "-" converts both sides to numbers, while "+" on two
                ' Strings would join them ("0.5" + "0.1" gives "0.50.1"), so the rise converts first.
                precio_act = precio_act - cant_var
                ' Clamp example: price 0.50, cant_var 0.10, pr_min 0.45 gives 0.40, which is
                ' raised back to 0.45.
                If CDbl(precio_act) < CDbl(pr_min) Then
                    precio_act = pr_min
                End If
            End If

            If totvendias >= Int(max_ven) Then
                ' Example: totvendias 8 with max_ven 5, price 0.50 and cant_var 0.10 gives 0.60,
                ' cut to pr_max when that is lower.
                precio_act = CDbl(precio_act) + CDbl(cant_var)
                If CDbl(precio_act) > CDbl(pr_max) Then
                    precio_act = pr_max
                End If
            End If
            '------------------------------------------------------------------------
            If Form1.dbCon2 IsNot Nothing Then
                Form1.dbCon2.Close()
            End If
            Form1.dbCon2.Open()
            '=========================================================================================================
            If id = "1" Then
            End If
            ' Only the variation is stored; mostrar_grupos adds it to pc1 when it displays the
            ' price.
            Dim sSQl As String = "update articulos set pb_imp_vari = @precio Where ID = @id"

            Dim dbCmd As New MySqlCommand
            dbCmd.CommandText = sSQl
            dbCmd.Parameters.AddWithValue("@precio", CDbl(precio_act))
            dbCmd.Parameters.AddWithValue("@id", id)
            dbCmd.CommandType = CommandType.Text
            dbCmd.Connection = Form1.dbCon2
            dbCmd.ExecuteNonQuery()

            Form1.dbCon2.Close()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shows pc1 to pc4 in turn, one image per tick; any other value of numero_imagen resets it to
    ''' 0 without changing the image, so the next tick shows pc1.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Try

            Select Case numero_imagen
                Case 0
                    Me.cabecero_bolsa.Image = configuracion_bolsa.pc1.Image
                    numero_imagen = numero_imagen + 1
                Case 1
                    Me.cabecero_bolsa.Image = configuracion_bolsa.pc2.Image
                    numero_imagen = numero_imagen + 1
                Case 2
                    Me.cabecero_bolsa.Image = configuracion_bolsa.pc3.Image
                    numero_imagen = numero_imagen + 1
                Case 3
                    Me.cabecero_bolsa.Image = configuracion_bolsa.pc4.Image
                    numero_imagen = 0

                Case Else
                    numero_imagen = 0
            End Select
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Treats hora1 as the end of a countdown: at or after hora1 it restores the normal screen,
    ''' otherwise it shows the time left as minutes:seconds.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        'VERIFICADOR DE TIEMPO EN CRACK

        Try


            Dim doff_set As Integer
            doff_set = DateDiff(DateInterval.Second, hora1, Now)
            ' Ending turns off the en_Crack setting and configuration entry 31, swaps Timer5 back
            ' to Timer3 and sets CUENTA to 10 so the next Timer1 tick redraws the groups.
            If doff_set >= 0 Then
                My.Settings.en_Crack = "0"
                Form1.UPDATE_CONFIGURACION("0", 31)
                Me.Timer4.Enabled = False
                Me.Timer3.Enabled = True
                Me.Timer5.Enabled = False
                Me.StatusStrip1.BackColor = Color.White
                Me.ToolStripStatusLabel2.ForeColor = Color.Black
                Me.FECHA_HORA.ForeColor = Color.Black
                Me.Panel10.Visible = False
                CUENTA = 10

                la_revisando = False
                seg_crack = 0
            Else
                Try
                    Me.Panel10.Visible = True

                    hora2 = Now
                    ' The difference is negative before hora1, so the minus sign is dropped to
                    ' show the time left.
                    Dim off_set As String = DateDiff(DateInterval.Minute, hora1, hora2)
                    off_set = Replace(off_set, "-", "")



#Region "hacia atras la mostracion"
                    ' Going back from hora1 by the counted minutes leaves only the remaining
                    ' seconds, e.g. 3 whole minutes counted and now 20 seconds before that point
                    ' shows "03:20".
                    Dim guar_hora As Date = hora1.AddMinutes(-off_set)
                    Dim off_set2 As String = DateDiff(DateInterval.Second, guar_hora, hora2)
                    off_set2 = Replace(off_set2, "-", "")


                    While Len(off_set) < 2
                        off_set = "0" & off_set
                    End While
                    While Len(off_set2) < 2
                        off_set2 = "0" & off_set2
                    End While
                    ' Dark red marks the last two minutes and red the final minute.
                    If off_set = "01" Then
                        Me.HORA_CRACK.ForeColor = Color.DarkRed
                    ElseIf off_set = "00" Then
                        Me.HORA_CRACK.ForeColor = Color.Red
                    Else
                        Me.HORA_CRACK.ForeColor = Color.Black
                    End If


                    Me.HORA_CRACK.Text = off_set & ":" & off_set2

#End Region

                Catch ex As Exception
                    Form1.insertar_notificacion("ERROR EN TIMER 4 CRACK " & ex.ToString & " Seg. " & seg_crack)
                End Try
                ' seg_crack counts countdown ticks and is reported in the error notifications.
                seg_crack = seg_crack + 1
            End If

        Catch ex As Exception
            Form1.insertar_notificacion("Error en Timer 4 fuera - crack & " & ex.ToString & " Seg. " & seg_crack)


        End Try
    End Sub

    ''' <summary>
    ''' Shows pcr1 to pcr4 in turn, the counterpart of Timer3 while the countdown runs.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick

        Select Case numero_imagen_crack
            Case 0
                Me.cabecero_bolsa.Image = configuracion_bolsa.pcr1.Image
                numero_imagen_crack = numero_imagen_crack + 1
            Case 1
                Me.cabecero_bolsa.Image = configuracion_bolsa.pcr2.Image
                numero_imagen_crack = numero_imagen_crack + 1
            Case 2
                Me.cabecero_bolsa.Image = configuracion_bolsa.pcr3.Image
                numero_imagen_crack = numero_imagen_crack + 1
            Case 3
                Me.cabecero_bolsa.Image = configuracion_bolsa.pcr4.Image
                numero_imagen_crack = 0

        End Select

    End Sub

    Private Sub pantalla_bolsa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FECHA_HORA.Text = Format(Now, "dd/MM/yyyy HH:mm:ss")
        ' Groups are filled before Timer2 starts, since Timer2 takes the article ids from the
        ' labels this fills.
        mostrar_grupos()
        Timer1.Enabled = True
        Timer2.Enabled = True
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the eight groups: group N lists (up to ten) the articles whose "Grupo Bolsa" or
    ''' "Grupo Bolsa adicional" is N, each with its price (pc1) plus its exchange variation.
    ''' </summary>
    Public Sub mostrar_grupos()
        If Form1.dbCon2 IsNot Nothing Then
            Form1.dbCon2.Close()
        End If
        Form1.dbCon2.Open()
        For g As Integer = 1 To 8
            ' Controls.Find searches nested containers and takes the first match; a missing
            ' control raises an error.
            Me.Controls.Find("gr" & g & "_desc", True)(0).Text = "Grupo " & g
            ' ORDER BY id with LIMIT 10 fixes which ten articles appear when a group has more.
            Dim cmd As New MySqlCommand("SELECT id, descripcion, pc1 + pb_imp_vari AS precio FROM articulos WHERE pb_grupo = @g OR pb_grupo2 = @g ORDER BY id LIMIT 10", Form1.dbCon2)
            cmd.Parameters.AddWithValue("@g", g)
            Dim arts As New DataTable
            arts.Load(cmd.ExecuteReader())
            For k As Integer = 1 To 10
                Dim art As Control = Me.Controls.Find("gr" & g & "_art" & k, True)(0)
                Dim id As Control = Me.Controls.Find("gr" & g & "_id_" & k, True)(0)
                Dim precio As Control = Me.Controls.Find("gr" & g & "_precio_" & k, True)(0)
                If k <= arts.Rows.Count Then
                    art.Text = arts.Rows(k - 1)("descripcion")
                    id.Text = arts.Rows(k - 1)("id")
                    precio.Text = Form1.poner_ceros_importes(arts.Rows(k - 1)("precio").ToString)
                Else
                    art.Text = ""
                    id.Text = ""
                    precio.Text = ""
                End If
                ' Unused slots are blanked and hidden; the id label is only blanked, and that
                ' empty text is what makes Timer2 skip the slot.
                art.Visible = k <= arts.Rows.Count
                precio.Visible = k <= arts.Rows.Count
            Next
        Next
        Form1.dbCon2.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The clock every second; the prices again every ten seconds.
        FECHA_HORA.Text = Format(Now, "dd/MM/yyyy HH:mm:ss")
        ' Timer2 sets CUENTA to 10, so the next tick reaches 11 and redraws at once instead of
        ' waiting ten ticks.
        CUENTA = CUENTA + 1
        If CUENTA >= 10 Then
            CUENTA = 0
            Try
                mostrar_grupos()
            Catch ex As Exception
                Form1.insertar_notificacion("Error en Timer 1 bolsa " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each article on the screen is revised with its first rate's settings; an article shown in
        ' two groups is revised twice.
        If revisando Then Exit Sub
        revisando = True
        Try
            If Form1.dbCon2 IsNot Nothing Then
                Form1.dbCon2.Close()
            End If
            Form1.dbCon2.Open()
            Dim datos As New List(Of String())
            For g As Integer = 1 To 8
                For k As Integer = 1 To 10
                    Dim id As String = Me.Controls.Find("gr" & g & "_id_" & k, True)(0).Text
                    If id = "" Then Continue For
                    ' Only tarifa 1 is read; an article without such a row gets no revision.
                    Dim cmd As New MySqlCommand("SELECT minimo, maximo, umin, umax, imp_vari, t FROM articulos_bolsa WHERE id_articulo = @id AND tarifa = 1", Form1.dbCon2)
                    cmd.Parameters.AddWithValue("@id", id)
                    Dim rdr As MySqlDataReader = cmd.ExecuteReader()
                    If rdr.Read() Then
                        datos.Add(New String() {id, rdr("minimo").ToString, rdr("maximo").ToString, rdr("umin").ToString, rdr("umax").ToString, rdr("imp_vari").ToString, rdr("t").ToString})
                    End If
                    ' Each reader is closed before the next command runs on the same connection.
                    rdr.Close()
                Next
            Next
            ' Settings are all collected first, because calculo_Ventas closes and reopens dbCon2
            ' on every call.
            For Each d In datos
                ' The current variation is read again for each revision.
                Dim actual As New MySqlCommand("SELECT pb_imp_vari FROM articulos WHERE id = @id", Form1.dbCon2)
                actual.Parameters.AddWithValue("@id", d(0))
                If Form1.dbCon2.State <> ConnectionState.Open Then Form1.dbCon2.Open()
                ' d holds id, minimo, maximo, umin, umax, imp_vari and t, in the order
                ' calculo_Ventas takes them.
                id_Art = d(0) : precio_Actual = actual.ExecuteScalar().ToString : precio_min = d(1) : precio_max = d(2)
                min_vend = d(3) : max_vend = d(4) : cantidad_variacion = d(5) : tiempo = d(6)
                ' The connection is closed here because calculo_Ventas closes and reopens it
                ' itself.
                Form1.dbCon2.Close()
                calculo_Ventas(id_Art, precio_Actual, precio_min, precio_max, min_vend, max_vend, cantidad_variacion, tiempo)
            Next
            CUENTA = 10
        Catch ex As Exception
            Form1.insertar_notificacion("Error en Timer 2 bolsa " & ex.Message)
        End Try
        revisando = False
    End Sub

End Class
