Partial Class Form1
    ' Members of Form1 for clients and loyalty.
    Public ofertas_vip As New DataTable

    Private Sub menu_clientes()
        Dim items() As String = {"Clientes", "Identificar Cliente", "Canjeo de Puntos", "Ver Saldo", "Recargas Gratuitas", "Asistencias", "Diseño de Tarjeta de Cliente", "Correo a Clientes", "Buscar Cliente MelroTro"}
        For Each t As String In items
            Dim it As New ToolStripMenuItem(t)
            AddHandler it.Click, AddressOf menu_clientes_Click
            ClientesMenu.DropDownItems.Add(it)
        Next
        iniciar_lector()
    End Sub

    ' Starts the reader and loads its search database, before any identification or enrolment.
    Sub iniciar_lector()
        Try
            NSDK.NSDK_Ini()
            cmdLoadDB_Click()
        Catch ex As Exception
            insertar_notificacion("Lector de huellas: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Routes by the clicked item's caption, so each Case string must match the text in
    ''' menu_clientes character for character; an item whose caption matches no Case does nothing.
    ''' </summary>
    Private Sub menu_clientes_Click(sender As Object, e As EventArgs)
        Select Case CType(sender, ToolStripMenuItem).Text
            Case "Clientes"
                ' Reloads the active-client list before the form appears, so it shows the current
                ' table rather than an earlier search.
                llenarclientes_nuevo()
                Clientes.Show()
            Case "Canjeo de Puntos"
                showgridart_Canjeo()
                canjeO_puntos.Show()
            Case "Identificar Cliente"
                f_ident.ShowDialog()
            Case "Ver Saldo"
                versaldo.Show()
            Case "Recargas Gratuitas"
                recargas_gratuitas.Show()
            Case "Asistencias"
                Asistencias.MOSTRAR()
            Case "Diseño de Tarjeta de Cliente"
                dise_tarj2.Show()
            Case "Correo a Clientes"
                correo.Show()
            Case "Buscar Cliente MelroTro"
                ' Its offers go to the till's ticket: the till opens first.
                If Not tpv.Visible Then abrir_tpv()
                Buscar_Cliente_MelroTro.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Base query for the client grid; callers append their own WHERE and ORDER BY, so it must stay
    ''' free of those clauses.
    ''' </summary>
    Private Const SQL_LISTA_CLIENTES As String = "SELECT id AS ID, CONCAT(nombre,' ',apellidos) AS Nombre, telefono AS Telefono, email AS Email, N_Tarjeta AS Tarjeta, saldo AS Saldo, saldo_regalo AS Saldo_Regalo, puntos AS Puntos FROM clientes"

    Sub llenarclientes_nuevo()
        Clientes.DataGrid4.DataSource = tabla_sql(SQL_LISTA_CLIENTES & " WHERE activo='1' ORDER BY id")
    End Sub

    Sub showgridbus_list_clie(ByVal que As String, ByVal inac As String)
        ' One term is tried against every text field with wildcards and, unchanged, against the id
        ' read as text; "12" finds id 12 and any client whose phone, card, etc. contains 12.
        Dim sql As String = SQL_LISTA_CLIENTES & " WHERE (nombre LIKE @q OR apellidos LIKE @q OR telefono LIKE @q OR email LIKE @q OR N_Tarjeta LIKE @q OR dni LIKE @q OR CAST(id AS CHAR) = @id)"
        ' Only the value "1" lets inactive clients through; any other value, including empty,
        ' keeps the active-only filter.
        If inac <> "1" Then sql = sql & " AND activo='1'"
        Clientes.DataGrid4.DataSource = tabla_sql(sql & " ORDER BY id", "@q", "%" & que & "%", "@id", que)
    End Sub

    Sub llenarclientes_correo()
        correo.DataGrid1.DataSource = tabla_sql("SELECT CONCAT(nombre,' ',apellidos) AS Nombre, email AS Email FROM clientes WHERE email <> '' AND activo='1' ORDER BY id")
    End Sub

    Sub showgridbus_cli_f_iden(ByVal que As String)
        busqu_cli.DataGrid1.DataSource = tabla_sql("SELECT id AS ID, nombre AS Nombre, apellidos AS Apellidos, telefono AS Telefono FROM clientes WHERE CONCAT(nombre,' ',apellidos) LIKE @q OR telefono LIKE @q OR email LIKE @q ORDER BY id", "@q", "%" & que & "%")
    End Sub

    Sub showgridbusid_f_iden(ByVal que As String)
        ' Val turns non-numeric input into 0, so a typed name here looks only for id 0.
        busqu_cli.DataGrid1.DataSource = tabla_sql("SELECT id AS ID, nombre AS Nombre, apellidos AS Apellidos, telefono AS Telefono FROM clientes WHERE id = @id", "@id", Val(que))
    End Sub

    Function ultcli() As String
        ' Next id after the highest one; an empty table yields IFNULL's 0, so the first client
        ' gets "1".
        Return CStr(CInt(valor_sql("SELECT IFNULL(MAX(id),0) FROM clientes")) + 1)
    End Function

    Function ulttipcli() As String
        Return CStr(CInt(valor_sql("SELECT IFNULL(MAX(id),0) FROM tipo_cliente")) + 1)
    End Function

    Function ex_TAR_cli(ByVal tarjeta As String) As Integer
        ' Returns how many clients already have this card number; any value above 0 means the card
        ' is taken.
        Return CInt(valor_sql("SELECT COUNT(*) FROM clientes WHERE N_Tarjeta = @t", "@t", tarjeta))
    End Function

    Function ex_dni_cli(ByVal dni As String) As Integer
        Return CInt(valor_sql("SELECT COUNT(*) FROM clientes WHERE dni = @d", "@d", dni))
    End Function

    ' Client types: the list's index is the type's id; 0 is "no type", which altacliente refuses.
    Private Sub llenar_tipos_en(ByVal combo As ComboBox)
        combo.Items.Clear()
        combo.Items.Add("Seleccione Tipo")
        ' Rows come in id order, and the loop relies on that to place each description at the
        ' index equal to its id.
        For Each r As DataRow In tabla_sql("SELECT id, descripcion FROM tipo_cliente WHERE id > 0 ORDER BY id").Rows
            ' Pads with blank entries over gaps in the ids; with ids 1 and 3 the list is
            ' placeholder, type 1, "", type 3, so SelectedIndex 3 means type id 3.
            While combo.Items.Count < r("id")
                combo.Items.Add("")
            End While
            combo.Items.Add(r("descripcion"))
        Next
        ' Starts on the placeholder, index 0.
        combo.SelectedIndex = 0
    End Sub

    Sub llenartipo_cliente()
        llenar_tipos_en(altacliente.Tcli)
        llenar_tipos_en(listclie.Tcli)
    End Sub

    Sub llenartipo_cliente_importacion()
        llenar_tipos_en(Importar_desde_Excel.Tcli)
    End Sub

    Sub llenartipocli()
        tipcli.DataGrid1.DataSource = tabla_sql("SELECT id AS ID, descripcion AS Descripcion FROM tipo_cliente ORDER BY id")
    End Sub

    Sub llenarformas_de_pago()
        ' Both combos share one query result; column 1 is taken as the description and the table's
        ' own order is kept.
        Dim dt As DataTable = tabla_sql("SELECT * FROM formas_de_pago")
        For Each combo As ComboBox In {altacliente.f_pago, listclie.f_pago}
            combo.Items.Clear()
            For Each r As DataRow In dt.Rows
                ' Only the description goes in, so the code is found again by name through
                ' busqu_forma_pago_clie_nombre.
                combo.Items.Add(r(1))
            Next
        Next
    End Sub

    Private Sub llenar_paises_en(ByVal combo As ComboBox)
        combo.Items.Clear()
        For Each r As DataRow In tabla_sql("SELECT * FROM paises").Rows
            combo.Items.Add(r(1))
        Next
    End Sub

    Sub llenar_paises_alta_cliente()
        llenar_paises_en(altacliente.pais)
    End Sub

    Sub llenar_paises_list_cliente()
        llenar_paises_en(listclie.pais)
    End Sub

    ' Code-to-name lookups (country, province, payment method) of the client form.
    Sub busqu_pais_alta_Clie(ByVal cod As String)
        ' When the query yields Nothing, the name box is cleared instead of keeping a stale name.
        altacliente.pais.Text = CStr(If(valor_sql("SELECT descripcion FROM paises WHERE id = @c", "@c", cod), ""))
    End Sub

    Sub busqu_pais_clie_nombre(ByVal nombre As String)
        ' The reverse lookup falls back to "0000" when no country has this exact name.
        altacliente.cod_pais.Text = CStr(If(valor_sql("SELECT id FROM paises WHERE descripcion = @n", "@n", nombre), "0000"))
    End Sub

    Sub busqu_prov_alta_Clie(ByVal cod As String)
        altacliente.prov.Text = CStr(If(valor_sql("SELECT descripcion FROM provincias WHERE id = @c", "@c", cod), ""))
    End Sub

    Sub busqu_prov_clie_nombre(ByVal nombre As String)
        altacliente.cod_prov.Text = CStr(If(valor_sql("SELECT id FROM provincias WHERE descripcion = @n", "@n", nombre), "0000"))
    End Sub

    Sub busqu_forma_pago_alta_Clie(ByVal cod As String)
        altacliente.f_pago.Text = CStr(If(valor_sql("SELECT descripcion FROM formas_de_pago WHERE id = @c", "@c", cod), ""))
    End Sub

    Sub busqu_forma_pago_clie_nombre(ByVal nombre As String)
        altacliente.cod_fp.Text = CStr(If(valor_sql("SELECT id FROM formas_de_pago WHERE descripcion = @n", "@n", nombre), "0000"))
    End Sub

    Sub Guardar_cliente(ByVal id As String, ByVal foto As String)
        With altacliente
            Dim imagen As Byte() = Nothing
            ' The photo is read only if the path exists; otherwise a null image is stored, while
            ' the path still goes to filename.
            If IO.File.Exists(foto) Then imagen = IO.File.ReadAllBytes(foto)
            ' A new client always starts with balance 0 and points 0. The type and tariff are
            ' stored as combo indexes clamped to 0 when nothing is selected (-1). A gift balance
            ' of "12,50" is stored as 12.5. The extra-data text is stored as UTF-8 bytes.
            valor_sql("INSERT INTO clientes (id,nombre,apellidos,telefono,email,direccion,pais,provincia,forma_de_pago,fechaalta,tipo_cliente,dni,N_Tarjeta,password,UserFIR,imagen,filename,FECHA_NACIMIENTO,activo,saldo,saldo_regalo,puntos,datos_adicionales,N_CUENTA,tarifa_defecto) " &
                "VALUES (@id,@nombre,@apellidos,@telefono,@email,@direccion,@pais,@provincia,@fp,@fechaalta,@tipo,@dni,@tarjeta,@password,@fir,@imagen,@filename,@fnac,@activo,0,@regalo,0,@datos,@cuenta,@tarifa)",
                "@id", Val(id), "@nombre", .nombrealta.Text, "@apellidos", .apellidosalta.Text, "@telefono", .telefonoalta.Text,
                "@email", .emailalta.Text, "@direccion", .direccion.Text, "@pais", .cod_pais.Text, "@provincia", .cod_prov.Text,
                "@fp", .cod_fp.Text, "@fechaalta", .faltaalta.Text, "@tipo", Math.Max(.Tcli.SelectedIndex, 0), "@dni", .DNI.Text,
                "@tarjeta", .ntarjeta.Text, "@password", .pw1.Text, "@fir", If(.HUELLA_FIR, ""), "@imagen", imagen, "@filename", foto,
                "@fnac", fecha_nacimiento_guardar(.F_NACIMIENTO.Text), "@activo", If(.CheckBox1.Checked, "1", "0"),
                "@regalo", Val(Replace(.saldo_regalo.Text, ",", ".")), "@datos", System.Text.Encoding.UTF8.GetBytes(.dat_adi.Text),
                "@cuenta", .NCUENTA.Text, "@tarifa", Math.Max(.tarifa.SelectedIndex, 0))
        End With
    End Sub

    ' The date is typed yyyy/MM/dd in the form and stored dd/MM/yyyy, as cargar_datos reads it.
    Function fecha_nacimiento_guardar(ByVal f As String) As String
        ' Anything shorter than ten characters, including empty, is stored as 01/01/1900.
        If Len(f) < 10 Then Return "01/01/1900"
        ' "1985/03/07": characters 9-10 give 07, 6-7 give 03, 1-4 give 1985, so the result is
        ' "07/03/1985".
        Return Mid(f, 9, 2) & "/" & Mid(f, 6, 2) & "/" & Mid(f, 1, 4)
    End Function

    ' The reader's database file lives in the fingerprint folder of the server in use (datcon).
    Private Function archivo_huellas() As String
        ' Server 2's folder is used only when conn reads "2"; the file name carries the database
        ' name, e.g. huellas_<nbd>.fdb.
        Return IO.Path.Combine(If(conn.Text = "2", rut_serv2.Text, rut_serv.Text), "huellas_" & nbd.Text & ".fdb")
    End Function

    Sub cmdLoadDB_Click()
        ' With no file yet, nothing is loaded and the reader keeps whatever it holds;
        ' cmdSaveDB_Click creates the file later.
        If IO.File.Exists(archivo_huellas) Then
            NSDK.NSDK_LoadDB(archivo_huellas)
        End If
    End Sub

    Sub cmdSaveDB_Click()
        NSDK.NSDK_SaveDB(archivo_huellas)
    End Sub

    Sub ActInfoDB()
        ' Reports the reader's current count as a notification rather than in a form.
        insertar_notificacion("Huellas registradas: " & NSDK.NSDK_GetNumDB())
    End Sub

    ' Returns the gift that the day's free-recharge rule gives.
    Function realizar_recarga(ByVal codigo As String, ByVal cliente As String, ByVal id_usuario As String, ByVal usuario As String, ByVal importe As String, ByVal tpv As String, ByVal local As String) As Double
        ' The comma becomes a point so Val reads "25,50" as 25.5; Val stops at the first character
        ' it cannot read, so text gives 0.
        Dim imp As Double = Val(Replace(importe, ",", "."))
        Dim regalo As Double = 0
        Dim ahora As DateTime = Now
        ' recargas_gratuitas stores the days as ID 1 (Monday) to 7 (Sunday) and the amounts as text.
        Dim conf As DataTable = tabla_sql("SELECT * FROM CONF_rec_Grat WHERE ID = @id", "@id", (CInt(ahora.DayOfWeek) + 6) Mod 7 + 1)
        If conf.Rows.Count > 0 Then
            Dim r As DataRow = conf.Rows(0)
            ' Hours are compared as text, which orders correctly only while h_desde and h_hasta
            ' are zero-padded HH:mm like this value.
            Dim hora As String = Format(ahora, "HH:mm")
            Dim cada As Double = Val(Replace(r("cada_x_euros"), ",", "."))
            ' The bonus applies only when the day's rule is in use, the time lies within its
            ' window, both ends included, and the step is positive, which also keeps the division
            ' off zero.
            If r("en_uso") = "1" And hora >= r("h_desde") And hora <= r("h_hasta") And cada > 0 Then
                ' Whole steps only: 25 € with a step of 10 and a gift of 2 gives Int(2.5) * 2 = 4.
                regalo = Int(imp / cada) * Val(Replace(r("imp_rec_grat"), ",", "."))
            End If
        End If
        ' The client's balance and gift balance both grow by the amounts given back to the caller;
        ' the second statement logs the same figures with the till, shop and user.
        valor_sql("UPDATE clientes SET saldo = saldo + @imp, saldo_regalo = saldo_regalo + @regalo WHERE id = @id", "@imp", imp, "@regalo", regalo, "@id", Val(codigo))
        valor_sql("INSERT INTO recargas (id_cliente,cliente,id_usuario,usuario,importe,regalo,tpv,local,fecha) VALUES (@id,@cliente,@idu,@usu,@imp,@regalo,@tpv,@local,@fecha)",
            "@id", Val(codigo), "@cliente", cliente, "@idu", id_usuario, "@usu", usuario, "@imp", imp, "@regalo", regalo, "@tpv", tpv, "@local", local, "@fecha", ahora)
        Return regalo
    End Function

    Sub showgridart_Canjeo()
        canjeO_puntos.DataGrid3.DataSource = tabla_sql("SELECT ID, DESCRIPCION AS Descripcion, REFERENCIA AS Referencia, COSTE_PUNTOS AS Puntos FROM ARTICULOS_PUNTOS ORDER BY ID")
    End Sub

    ' Takes the redeemed points off (pr = points left) and records the redemption.
    Sub anotar_Canjeo(ByVal id_cliente As Integer)
        With canjeO_puntos
            ' Sets points to the remaining value the form computed in pr, rather than subtracting,
            ' so pr must already be balance minus cost.
            valor_sql("UPDATE clientes SET puntos = @pr WHERE id = @id", "@pr", Val(.pr.Text), "@id", id_cliente)
            ' The log keeps the article, the quantity and the total points spent (tcp) for the
            ' same client and moment.
            valor_sql("INSERT INTO canjeos (id_cliente,id_articulo,descripcion,cantidad,puntos,fecha) VALUES (@id,@art,@desc,@cant,@puntos,@fecha)",
                "@id", id_cliente, "@art", Val(.cart.Text), "@desc", .dart.Text, "@cant", Val(.nart.Text), "@puntos", Val(.tcp.Text), "@fecha", Now)
        End With
    End Sub

    Sub llenardiseños2()
        dise_tarj2.disenos.Items.Clear()
        For Each r As DataRow In tabla_sql("SELECT id, nombre FROM disenos_tarjeta ORDER BY id").Rows
            dise_tarj2.disenos.Items.Add(r("id") & " - " & r("nombre"))
        Next
    End Sub

    ' A layout keeps the position, visibility and font of each field of the card.
    Function datos_diseno2() As String
        Dim s As New System.Text.StringBuilder
        For Each c As Control In {dise_tarj2.Nombre, dise_tarj2.Apellidos, dise_tarj2.id_cliente, dise_tarj2.n_socio, dise_tarj2.f_alta, dise_tarj2.email, dise_tarj2.telefono, dise_tarj2.t_cliente, dise_tarj2.empresa, dise_tarj2.establecimiento, dise_tarj2.Codigo_barras_n_socio}
            ' One line per field as name;left;top;visible;font;size, e.g.
            ' "Nombre;10;20;1;Arial;9.75"; the invariant culture keeps the size's decimal point a
            ' "." whatever the system locale.
            s.Append(c.Name & ";" & c.Left & ";" & c.Top & ";" & If(c.Visible, "1", "0") & ";" & c.Font.Name & ";" & c.Font.Size.ToString(Globalization.CultureInfo.InvariantCulture) & vbLf)
        Next
        Return s.ToString
    End Function

    Sub nuevODISENO2()
        valor_sql("INSERT INTO disenos_tarjeta (nombre, datos) VALUES (@n, @d)", "@n", dise_tarj2.N_N_DISE.Text, "@d", datos_diseno2())
        ' The new design's id is read back as the highest id, which assumes no other insert came
        ' in between.
        dise_tarj2.id_d_t.Text = CStr(valor_sql("SELECT MAX(id) FROM disenos_tarjeta"))
        dise_tarj2.n_d_t.Text = dise_tarj2.N_N_DISE.Text
    End Sub

    Sub guardardiseno2(ByVal id As String)
        ' Overwrites only the layout; the design keeps its name.
        valor_sql("UPDATE disenos_tarjeta SET datos = @d WHERE id = @id", "@d", datos_diseno2(), "@id", Val(id))
    End Sub

    ReadOnly Property identificador_vip As String
        Get
            Return My.Settings.identificador_melrotro
        End Get
    End Property

    ReadOnly Property contraseña_vip As String
        Get
            Return My.Settings.contrasena_melrotro
        End Get
    End Property

    ' Posts the XML to the loyalty service (My.Settings.url_melrotro); Nothing when it does not answer OK.
    Function enviar_vip(ByVal xml As String, ByVal url As String) As XDocument
        Try
            Dim wc As New Net.WebClient
            wc.Headers(Net.HttpRequestHeader.ContentType) = "text/xml; charset=utf-8"
            wc.Encoding = System.Text.Encoding.UTF8
            Dim doc As XDocument = XDocument.Parse(wc.UploadString(url, xml))
            ' Any reply whose root lacks a resultado element equal to "OK" counts as failure, like
            ' a network or parse error.
            If doc.Root.Element("resultado") Is Nothing OrElse doc.Root.Element("resultado").Value <> "OK" Then Return Nothing
            Return doc
        Catch ex As Exception
            insertar_notificacion("MelroTro: " & ex.Message)
            Return Nothing
        End Try
    End Function

    ' Leaves the offers received in ofertas_vip.
    Function PostData_list_ofertas(ByVal xml As String, ByVal url As String) As Boolean
        Dim doc As XDocument = enviar_vip(xml, url)
        If doc Is Nothing Then Return False
        ' A fresh table replaces the previous offers only after a valid reply; on failure the
        ' earlier offers stay.
        ofertas_vip = New DataTable
        For Each campo As String In {"id", "titulo", "descripcion", "condiciones", "precio_normal", "precio_oferta", "descuento", "simbolo", "vipis", "cardis", "f_inicio", "f_fin"}
            ofertas_vip.Columns.Add(campo)
        Next
        For Each o As XElement In doc.Root.Descendants("oferta")
            Dim r As DataRow = ofertas_vip.NewRow
            For Each col As DataColumn In ofertas_vip.Columns
                ' All columns are text; an offer missing an element leaves that cell DBNull.
                If o.Element(col.ColumnName) IsNot Nothing Then r(col.ColumnName) = o.Element(col.ColumnName).Value
            Next
            ofertas_vip.Rows.Add(r)
        Next
        Return True
    End Function

    ' Puts the card user's data in Buscar_Cliente_MelroTro.
    Function PostData_usuario_vip(ByVal xml As String, ByVal url As String) As Boolean
        Dim doc As XDocument = enviar_vip(xml, url)
        If doc Is Nothing OrElse doc.Root.Element("usuario") Is Nothing Then Return False
        Dim u As XElement = doc.Root.Element("usuario")
        With Buscar_Cliente_MelroTro
            ' Each of these child elements must be present; a missing one throws here, outside
            ' enviar_vip's error handling.
            .nombre.Text = u.Element("nombre").Value
            .apellidos.Text = u.Element("apellidos").Value
            .dni.Text = u.Element("dni").Value
            .vipis.Text = u.Element("vipis").Value
            .cardis.Text = u.Element("cardis").Value
        End With
        Return True
    End Function
    ' Attendance: finds the client by card and shows it; with no client, id is left empty.
    Sub identificacion_cliente_TARJETA_Asistencia(ByVal tarjeta As String)
        ' LEFT JOINs keep clients without a type or province; the province id is compared as text
        ' because clientes stores it as text. The @t <> '' test keeps an empty card from matching
        ' clients with no card.
        Dim dt As DataTable = tabla_sql("SELECT c.*, IFNULL(t.descripcion,'') AS tipo, IFNULL(p.descripcion,'') AS nprov FROM clientes c LEFT JOIN tipo_cliente t ON t.id = c.tipo_cliente LEFT JOIN provincias p ON CAST(p.id AS CHAR) = c.provincia WHERE c.N_Tarjeta = @t AND @t <> ''", "@t", tarjeta)
        With Asistencias
            ' Cleared first, so a failed lookup leaves no earlier client's id behind;
            ' añadir_asistencia would then record id 0.
            .id.Text = ""
            If dt.Rows.Count = 0 Then
                .TARJ_DESC.Visible = True
                Exit Sub
            End If
            Dim r As DataRow = dt.Rows(0)
            .id.Text = r("id")
            .nombre.Text = r("nombre")
            .apellidos.Text = r("apellidos")
            .email.Text = r("email")
            .telefono.Text = r("telefono")
            .f_nacimiento.Text = r("FECHA_NACIMIENTO")
            .provincia.Text = r("nprov")
            .t_cliente.Text = r("tipo")
            .activo.Text = If(r("activo") = "1", "Activo", "No activo")
            .PictureBox1.Image = Nothing
            ' The old picture is dropped above so a client with no photo does not show the
            ' previous one.
            If Not IsDBNull(r("imagen")) Then Bytes_imagen(r("imagen"), r("id"), .PictureBox1)
            .GroupBox1.Visible = True
        End With
    End Sub

    ' Counts the attendances (a_d1..a_d7, Monday to Sunday) and the paid entries (e_D1..e_D7) of the month.
    Sub Sacar_Datos_asistencias_cliente(ByVal id As String, ByVal ano As String, ByVal mes As String)
        ' Empty year or month means the current one.
        If ano = "" Then ano = Now.Year
        If mes = "" Then mes = Now.Month
        ' WEEKDAY counts Monday as 0 and Sunday as 6, so d indexes the label arrays directly; SUM
        ' of the comparison counts the paid entries.
        Dim dt As DataTable = tabla_sql("SELECT WEEKDAY(fecha) AS d, COUNT(*) AS a, SUM(entrada = '1') AS e FROM asistencias WHERE id_cliente = @id AND YEAR(fecha) = @y AND MONTH(fecha) = @m GROUP BY WEEKDAY(fecha)", "@id", Val(id), "@y", Val(ano), "@m", Val(mes))
        With Asistencias
            Dim a() As Label = {.a_d1, .a_D2, .a_d3, .a_d4, .a_d5, .a_d6, .a_d7}
            Dim en() As Label = {.e_D1, .e_D2, .e_d3, .e_d4, .e_D5, .e_d6, .e_D7}
            Dim ta As Integer = 0, te As Integer = 0
            For i As Integer = 0 To 6
                ' Days without attendances return no row, so every label is reset to 0 first.
                a(i).Text = "0" : en(i).Text = "0"
            Next
            For Each r As DataRow In dt.Rows
                a(r("d")).Text = r("a") : en(r("d")).Text = r("e")
                ' Month totals are summed from the same rows as the per-day labels.
                ta += r("a") : te += r("e")
            Next
            .t_a.Text = ta
            .t_e.Text = te
        End With
    End Sub

    Sub añadir_asistencia()
        ' Date and time go in separate columns; entrada records whether the entry was paid, from
        ' pagar_Entrada.
        valor_sql("INSERT INTO asistencias (id_cliente, fecha, hora, entrada) VALUES (@id, @f, @h, @e)",
            "@id", Val(Asistencias.id.Text), "@f", Now.Date, "@h", Format(Now, "HH:mm:ss"), "@e", If(Asistencias.pagar_Entrada, "1", "0"))
    End Sub
End Class
