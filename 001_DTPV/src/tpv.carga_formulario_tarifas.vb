' Builds a per-family sales report in the art_vend list view, sets up the sales screen when the
' form loads, and keeps the active tariff in step with the clock. imprimir_venta_art_general nests
' three readers on three of Form1's shared connections (dbCon2 for families, dbCon3 for articles,
' dbCon for ticket lines), because a MySqlConnection holds only one open reader at a time.
' Timer1_Tick checks Form1.ex_excep when the date changes, then calls cargar_tarifa_excepcion or
' cargar_tarifa_dia_hora when the weekday or hour changes; both write dto, ntarifa and nfamilia.
' The family buttons can add a fixed-price line for the family through añadir_linea, then load
' that family's articles.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Drawing.Printing

Imports System.Net.Mail


Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills art_vend.listview1 with a header row per family, a row per article of that family sold
    ''' between fechalistados1 and fechalistados2, then a family total row and a separator row. An
    ''' article belongs to every family named in any of its ten family columns, so it can appear
    ''' under several families and be counted in each total.
    ''' </summary>
    Sub imprimir_venta_art_general()

        ' Per-article sums over its ticket lines, reset to zero for each article read from
        ' dataReader3.
        Dim acum_cant As Integer
        Dim acum_precio As Double

        Dim v_decc As String

        Dim nombre_art As String

        ' Per-family sums of the article rows written, cleared after each family total row.
        Dim total_cantidad As Integer
        Dim total_precio As Double
        Dim linea As ListViewItem
        Dim cod_familia As String

        Dim cod_articulo As String

        ' Rows go straight into the list view of the art_vend form, which is emptied first so a
        ' rerun does not append to an old report.
        Dim art As art_vend = art_vend
        art.listview1.Items.Clear()

        ' Closing before Open keeps Open from throwing when an earlier call left the shared
        ' connection open.
        If Form1.dbCon2 IsNot Nothing Then
            Form1.dbCon2.Close()
        End If

        Form1.dbCon2.Open()

        ''''abro familia
        Dim command2 As MySqlCommand
        Dim dataReader2 As IDataReader

        command2 = New MySqlCommand
        command2.Connection = Form1.dbCon2
        command2.CommandText = "SELECT * FROM Familias"


        Try
            dataReader2 = command2.ExecuteReader
        Catch

            MsgBox("Error")
            ''aqui capturo la excepcion!
            Exit Sub
        End Try

        'recorremos todos los registros MIENTRAS

        Do While dataReader2.Read = True

            ' The family id fills the first column; the header label follows My.Settings.idioma,
            ' and setting "3" reads the column "description" instead of "descripcion".
            cod_familia = dataReader2.Item("id")

            If My.Settings.idioma = "1" Then
                v_decc = " FAMILIA : " & dataReader2.Item("descripcion")
            ElseIf My.Settings.idioma = "2" Then
                v_decc = " FAMILLE : " & dataReader2.Item("descripcion")
            ElseIf My.Settings.idioma = "3" Then
                v_decc = " FAMILY : " & dataReader2.Item("description")
            Else
                v_decc = " FAMILIA : " & dataReader2.Item("descripcion")
            End If


            'creamos el ListViewItem que contendr?nuestros datos
            linea = New ListViewItem(cod_familia)


            'creamos los subitems que necesitemos
            linea.SubItems.Add(v_decc)
            'a?dimos el ListViewItem al ListView
            art.listview1.Items.Add(linea)


            ''''''aqui abro y seleccion en todos los articulos de esa familia e imprimo 

            If Form1.dbCon3 IsNot Nothing Then
                ' dbCon3 is closed and reopened once per family, because its article reader is
                ' closed at the end of each family.
                Form1.dbCon3.Close()
            End If

            Form1.dbCon3.Open()

            Dim command3 As MySqlCommand
            Dim dataReader3 As IDataReader
            command3 = New MySqlCommand
            command3.Connection = Form1.dbCon3
            ' The one @fam value is compared against all ten family columns.
            command3.CommandText = "SELECT id FROM articulos where (familia = @fam) or (familia2 = @fam) or (familia3 = @fam) or (familia4 = @fam) or (familia5 = @fam) or (familia6 = @fam) or (familia7 = @fam) or (familia8 = @fam) or (familia9 = @fam) or (familia10 = @fam)"
            command3.Parameters.AddWithValue("@fam", cod_familia)

            Try
                dataReader3 = command3.ExecuteReader
            Catch ex As Exception

                ' Before leaving, the handler closes what is open from the inside out: the article
                ' connection, then the family reader and its connection.
                MsgBox("Error " & ex.ToString)
                ''aqui capturo la excepcion!
                Form1.dbCon3.Close()
                dataReader2.Close()
                Form1.dbCon2.Close()
                Exit Sub
            End Try


            Do While dataReader3.Read = True

                ' VB converts the text "0" to the number 0 when it assigns to these numeric
                ' variables.
                acum_cant = "0"
                acum_precio = "0"

                cod_articulo = dataReader3.Item("id")
                If Form1.dbCon IsNot Nothing Then
                    Form1.dbCon.Close()
                End If


                Try
                    ' If the connection cannot be opened, Form1.Conexion is called and the query
                    ' then runs on Form1.dbCon.
                    Form1.dbCon.Open()
                Catch
                    Form1.Conexion()
                End Try

                Dim command As MySqlCommand
                Dim dataReader As IDataReader
                command = New MySqlCommand
                command.Connection = Form1.dbCon

                ' The dates are passed as the text of the two date boxes, and BETWEEN includes
                ' both end dates.
                command.CommandText = "SELECT * FROM L_Tickets where (fecha between @fecha1 And @fecha2) and (cod_art = @cod_art)"
                command.Parameters.AddWithValue("@fecha1", art.fechalistados1.Text)
                command.Parameters.AddWithValue("@fecha2", art.fechalistados2.Text)
                command.Parameters.AddWithValue("@cod_art", cod_articulo)
                Try
                    dataReader = command.ExecuteReader
                Catch

                    MsgBox("Error")
                    ''aqui capturo la excepcion!
                    Form1.dbCon.Close()
                    dataReader3.Close()
                    Form1.dbCon3.Close()
                    dataReader2.Close()
                    Form1.dbCon2.Close()
                    Exit Sub
                End Try

                Dim art_precio As Double
                Dim art_cant As Integer

                Do While dataReader.Read = True

                    ' Val turns text with no leading number into 0 instead of throwing. Each
                    ' line's precio_CIVA is added once. For example, lines with num_art 2 and 3
                    ' and precio_CIVA 4 and 6 give acum_cant 5 and acum_precio 10.
                    art_cant = Val(dataReader.Item("num_art"))

                    art_precio = dataReader.Item("precio_CIVA")
                    ' nombre_art keeps the description of the last line read for the article.
                    nombre_art = dataReader.Item("desc_Art")

                    acum_cant = acum_cant + art_cant
                    acum_precio = acum_precio + art_precio
                Loop
                dataReader.Close()
                dataReader = Nothing

                Form1.dbCon.Close()

                ' An article is listed only when its summed quantity is positive, so one whose
                ' lines cancel out or net negative is left out of the rows and the totals.
                If acum_cant > 0 Then
                    linea = New ListViewItem(cod_articulo)
                    linea.SubItems.Add(nombre_art)
                    linea.SubItems.Add(acum_cant)
                    linea.SubItems.Add(acum_precio)
                    art.listview1.Items.Add(linea)
                    total_cantidad = total_cantidad + acum_cant
                    total_precio = total_precio + acum_precio
                Else
                    'sin articulos 1 dia
                End If

                ' art_cant is cleared so the value read for one article does not carry into the
                ' next article.
                cod_articulo = ""
                art_cant = 0
                art_precio = 0
                nombre_art = ""

            Loop
            dataReader3.Close()
            dataReader3 = Nothing

            Form1.dbCon3.Close()

            ' "--" in the first column marks rows that are not articles.
            linea = New ListViewItem("--")
            If My.Settings.idioma = "1" Then
                linea.SubItems.Add("TOTAL FAMILIA")
            ElseIf My.Settings.idioma = "2" Then
                linea.SubItems.Add("FAMILLE TOTAL")
            ElseIf My.Settings.idioma = "3" Then
                linea.SubItems.Add("TOTAL FAMILY")
            Else
                linea.SubItems.Add("TOTAL FAMILIA")
            End If

            linea.SubItems.Add(total_cantidad)
            linea.SubItems.Add(total_precio)
            art.listview1.Items.Add(linea)

            ' Cleared so that the next family's total counts only its own articles.
            total_cantidad = 0
            total_precio = 0

            linea = New ListViewItem("--")
            linea.SubItems.Add("------------------------------")
            linea.SubItems.Add("-----")
            linea.SubItems.Add("-----")

            art.listview1.Items.Add(linea)

        Loop

        dataReader2.Close()
        dataReader2 = Nothing

        Form1.dbCon2.Close()

        ' Only the local reference is dropped; the art_vend form and its filled list keep their
        ' contents.
        art = Nothing

    End Sub
    ''' <summary>
    ''' Hides the nine family-id boxes, puts the logo on seven family buttons, rebuilds the family
    ''' buttons, identifies the seller and starts with no client selected. If ide_cama is not "1",
    ''' the entrdat prompt asks for the seller; otherwise the user already known to Form1 becomes
    ''' the seller.
    ''' </summary>
    Private Sub tpv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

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


        ' Each Load produces a new Image, so each family button gets its own image object instead
        ' of sharing the one PictureBox1 last showed.
        PictureBox1.Load(AppPath + "\logomini.jpg")
        fam1.Image = PictureBox1.Image
        PictureBox1.Load(AppPath + "\logomini.jpg")
        fam2.Image = PictureBox1.Image
        PictureBox1.Load(AppPath + "\logomini.jpg")
        fam3.Image = PictureBox1.Image
        PictureBox1.Load(AppPath + "\logomini.jpg")
        fam4.Image = PictureBox1.Image
        PictureBox1.Load(AppPath + "\logomini.jpg")
        fam5.Image = PictureBox1.Image
        PictureBox1.Load(AppPath + "\logomini.jpg")
        fam6.Image = PictureBox1.Image
        PictureBox1.Load(AppPath + "\logomini.jpg")
        fam7.Image = PictureBox1.Image

        reset_familias()
        actualizar_familias()


        If ide_cama.Text <> "1" Then

            If My.Settings.idioma = "1" Then
                ' The prompt text is set before entdatos is called, so the entry dialog shows it
                ' in the current language.
                entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
            ElseIf My.Settings.idioma = "2" Then
                entrdat.Label1.Text = "Vendor ID - glisser la carte ou clé de votre numéro"
            ElseIf My.Settings.idioma = "3" Then
                entrdat.Label1.Text = "Vendor ID - swipe the card or key in your number"
            Else
                entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
            End If

            entrdat.entdatos(Me.nt, Me, 1)
        Else

            ' All three language branches do the same thing: copy Form1's user into the seller
            ' fields.
            Me.codcam.Text = Form1.ID_Usuario

            If My.Settings.idioma = "1" Then
                Me.Nvend.Text = Form1.N_usuario
                Me.N_usuario = Form1.N_usuario
            ElseIf My.Settings.idioma = "2" Then
                Me.Nvend.Text = Form1.N_usuario
                Me.N_usuario = Form1.N_usuario
            Else
                Me.Nvend.Text = Form1.N_usuario
                Me.N_usuario = Form1.N_usuario
            End If

        End If

        If My.Settings.idioma = "1" Then
            Ncliente.Text = "Ninguno"
            ncli.Text = "Ninguno"
        ElseIf My.Settings.idioma = "2" Then
            Ncliente.Text = "Aucun"
            ncli.Text = "Aucun"
        ElseIf My.Settings.idioma = "3" Then
            Ncliente.Text = "None"
            ncli.Text = "None"
        Else
            Ncliente.Text = "Ninguno"
            ncli.Text = "Ninguno"
        End If

        ' The client code goes back to "0" and the client's surname, address and ID number are
        ' cleared, in line with the "none" name shown above.
        codcli.Text = "0"
        APEL_CLI.Text = ""
        DIRECC_CLI.Text = ""
        DNI_CLI.Text = ""

    End Sub

   

    ''' <summary>
    ''' Runs on every timer tick. It refreshes the status clock, refreshes the exception flag when
    ''' the calendar date changes, and reloads the tariff when the weekday or hour differs from the
    ''' values last stored in d_semana and h_dia.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ToolStripStatusLabel1.Text = Now

        Dim day_dia As String
        Dim day_fecha_act As String = Format(Now, "yyyy-MM-dd")


        ' VB turns the DayOfWeek value into its number as text, "0" for Sunday through "6" for
        ' Saturday. The check below makes Sunday "7", so Monday to Sunday run 1 to 7.
        day_dia = Now.DayOfWeek
        ' The hour is text with no padding, for example "9" or "17", and must match the
        ' tramo_horario values stored in the tariff tables.
        Dim day_hora As String = Now.Hour

        If day_dia = "0" Then
            day_dia = "7"
        End If

        ' fecha.Text holds the last date checked, so the exception lookup runs once per date and
        ' not on every tick.
        If day_fecha_act <> fecha.Text Then
            fecha.Text = day_fecha_act
            'excepcion
            Dim ex_existe = Form1.ex_excep(Me.fecha.Text, Form1.ntpv.Text)
            ' A count greater than zero from Form1.ex_excep for this date and terminal switches
            ' tariff loading to the exceptions table.
            If ex_existe > 0 Then
                'hoy hay una excpcion con el tpv

                excepcion = True
            Else
                excepcion = False
            End If
        Else

        End If

        ''controlamos que el tpv y usuario esten activos
        If Form1.ntpv.Text = "---" Then
            ' Leaving here skips the d_semana and h_dia update, so once a terminal is set the next
            ' tick sees a change and loads the tariff.
            Exit Sub
        End If

        If excepcion = True Then
            If day_dia <> Me.d_semana.Text Or day_hora <> h_dia.Text Then
                ' The date in fecha.Text is passed as the dia argument, because exceptions are
                ' matched by date, not by weekday.
                cargar_tarifa_excepcion(Form1.ntpv.Text, fecha.Text, day_hora)
            Else

            End If
        Else
            If day_dia <> Me.d_semana.Text Or day_hora <> h_dia.Text Then
                cargar_tarifa_dia_hora(Form1.ntpv.Text, day_dia, day_hora)
            Else

            End If

        End If

        ' Stored after loading, so later ticks in the same weekday and hour do not reload the
        ' tariff.
        d_semana.Text = day_dia
        h_dia.Text = day_hora
    End Sub

    ''' <summary>
    ''' Reads the terminal's own table, named T_tarifas_ plus the terminal, for the given weekday
    ''' and hour. The table name is built into the SQL text because identifiers cannot be
    ''' parameters. Each matching row overwrites dto, ntarifa and nfamilia, so the last row wins,
    ''' and no match leaves the previous values in place.
    ''' </summary>
    Private Sub cargar_tarifa_dia_hora(ByVal tpv As String, ByVal dia As String, ByVal hora As String)
        Dim correcto As Boolean
        Dim TablaTrabajo = "T_tarifas_" & tpv

        ' Accepts a raw DayOfWeek value as well, turning Sunday's 0 into the 7 the tables use.
        If dia = "0" Then
            dia = "7"
        End If

        If Form1.dbCon3 IsNot Nothing Then
            Form1.dbCon3.Close()
        End If

        Try
            Form1.dbCon3.Open()
        Catch
            Form1.Conexion()

        End Try

        Try
        Catch myerror As MySqlException


            MsgBox(myerror.Message)
            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            correcto = False
        End Try


        ' Create DataReader object. 

        Dim MyCommand3 As MySqlCommand
        Dim dataReader9 As IDataReader

        MyCommand3 = New MySqlCommand
        MyCommand3.Connection = Form1.dbCon3

        MyCommand3.CommandText = "SELECT * FROM " & TablaTrabajo & " where dia_semana = @dia and tramo_horario = @hora;"
        MyCommand3.Parameters.AddWithValue("@dia", dia)
        MyCommand3.Parameters.AddWithValue("@hora", hora)
        MyCommand3.CommandType = CommandType.Text

        dataReader9 = MyCommand3.ExecuteReader

        Try
            While dataReader9.Read


                Try
                    ' A dto value that cannot be converted to text, such as a database null, falls
                    ' back to "0" without losing the rest of the row.
                    Me.dto.Text = dataReader9.Item("dto")
                Catch

                    Me.dto.Text = "0"

                End Try

                Dim v_tarifa As String = dataReader9.Item("tarifa")
                Dim v_familia As String = dataReader9.Item("familia")
                Me.ntarifa.Text = v_tarifa
                Me.nfamilia.Text = v_familia


            End While

        Catch ex As Exception
            ' A read error is only logged through Form1.insertar_notificacion, and the reader and
            ' connection are closed afterwards anyway.
            Form1.insertar_notificacion(" Error " & ex.Message)
        End Try

        dataReader9.Close()
        dataReader9 = Nothing

        Form1.dbCon3.Close()


    End Sub

    ''' <summary>
    ''' Looks up the exceptions table by date, terminal and hour on Form1.dbCon. Only the first
    ''' matching row is applied, and no match leaves dto, ntarifa and nfamilia unchanged.
    ''' </summary>
    Private Sub cargar_tarifa_excepcion(ByVal tpv As String, ByVal dia As String, ByVal hora As String)
        Dim correcto As Boolean
        Dim TablaTrabajo = "excepciones"

        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()

        End Try

        Try
        Catch myerror As MySqlException


            MsgBox(myerror.Message)
            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            correcto = False
        End Try


        ' Create DataReader object. 

        Dim MyCommand4 As MySqlCommand
        Dim dataReader4 As IDataReader

        MyCommand4 = New MySqlCommand
        MyCommand4.Connection = Form1.dbCon

        MyCommand4.CommandText = "SELECT * FROM " & TablaTrabajo & " where fecha = @fecha and tpv = @tpv and tramo_horario = @hora;"
        MyCommand4.Parameters.AddWithValue("@fecha", dia)
        MyCommand4.Parameters.AddWithValue("@tpv", tpv)
        MyCommand4.Parameters.AddWithValue("@hora", hora)
        MyCommand4.CommandType = CommandType.Text

        dataReader4 = MyCommand4.ExecuteReader

        If dataReader4.Read() Then


            Me.dto.Text = dataReader4.Item("dto")
            Me.ntarifa.Text = dataReader4.Item("tarifa")
            Me.nfamilia.Text = dataReader4.Item("familia")
        End If

        dataReader4.Close()
        dataReader4 = Nothing

        Form1.dbCon.Close()


    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox5.KeyPress
        ' Replaces every typed character, which blocks keyboard typing in TextBox1, TextBox2 and
        ' TextBox5.
        e.KeyChar = ""
    End Sub

    Private Sub TextBox1_SystemColorsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.SystemColorsChanged

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' When t_pu1 is "1", adds a line for the family itself, coded "fcu" plus the family id and
    ''' priced at imp_pu1 times the quantity. It then moves the article pages back to page 1 and
    ''' loads the family's articles. The empty Catch quietly swallows any error in the handler,
    ''' including a failed article load.
    ''' </summary>
    Private Sub fam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam1.Click
        Try
            If t_pu1.Text = "1" Then
                Pu.Visible = True


                ' A lone minus becomes "-1", so pressing minus and then the family adds a line of
                ' minus one unit.
                If cantidad.Text = "-" Then
                    cantidad.Text = "-1"
                End If

                ' An empty or "0" quantity counts as one unit. Adding 0 forces imp_pu1's text into
                ' a number, so a quantity of "3" and a price of "2" give 6 for both price
                ' arguments.
                If cantidad.Text = "" Or cantidad.Text = "0" Then
                    añadir_linea("fcu" & idfam1.Text, fam1.Text, "1", 1 * (imp_pu1.Text + 0), grupo_f1.Text, iv_f1.Text, "0", "0", 1 * (imp_pu1.Text + 0), "0", "0", "0", "0")
                Else
                    Try
                        añadir_linea("fcu" & idfam1.Text, fam1.Text, cantidad.Text, cantidad.Text * (imp_pu1.Text + 0), grupo_f1.Text, iv_f1.Text, "0", "0", cantidad.Text * (imp_pu1.Text + 0), "0", "0", "0", "0")
                    Catch ex As Exception
                        MsgBox("Error " & ex.Message)
                    End Try
                End If

            Else
                Pu.Visible = False
                ''no a?ado nada
            End If
            Npagart.Text = "1"

            ' grupo takes this family's sales group here; the optional family line above takes it
            ' from grupo_f1 directly.
            grupo.Text = grupo_f1.Text


            ' Npagart was just set to "1", so on the first page the back button is always disabled
            ' and the next button enabled.
            If Npagart.Text = "1" Then
                antart.Enabled = False
            End If

            sigart.Enabled = True

            actualizar_articulos(idfam1.Text)
        Catch
        End Try           
    End Sub

    ''' <summary>
    ''' Does the same as fam1_Click using the second family's controls, but has no outer Try, so a
    ''' conversion error in the quantity or price leaves the handler as an exception.
    ''' </summary>
    Private Sub fam2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam2.Click
        If t_pu2.Text = "1" Then
            Pu.Visible = True

            If cantidad.Text = "-" Then
                cantidad.Text = "-1"
            End If

            If cantidad.Text = "" Or cantidad.Text = "0" Then
                añadir_linea("fcu" & idfam2.Text, fam2.Text, "1", 1 * (imp_pu2.Text + 0), grupo_f2.Text, iv_f2.Text, "0", "0", 1 * (imp_pu2.Text + 0), "0", "0", "0", "0")

            Else
                añadir_linea("fcu" & idfam2.Text, fam2.Text, cantidad.Text, cantidad.Text * (imp_pu2.Text + 0), grupo_f2.Text, iv_f2.Text, "0", "0", cantidad.Text * (imp_pu2.Text + 0), "0", "0", "0", "0")
            End If

        Else
            Pu.Visible = False
            ''no a?ado nada
        End If
        Npagart.Text = "1"

        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If

        grupo.Text = grupo_f2.Text

        sigart.Enabled = True


        actualizar_articulos(idfam2.Text)


    End Sub

End Class
