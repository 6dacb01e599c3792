Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data
''' <summary>
''' Copies a fixed set of tables from a main MySQL server to a local one, table by table.
''' Button1_Click first truncates each local table and then, with the progress bar restarted, reads
''' every row from the main server and inserts it locally. Image columns make a round trip:
''' Bytes_imagen writes the bytes to a file in c:\infoDtpv\img_temp and loads it into PictureBox1,
''' imagen_Bytes reads that file back, and UpdateBD stores the bytes on dbCon3. The connection
''' fields are shared by all of these methods: dbCon reads the main server, dbCon2 writes locally,
''' dbCon3 is a second local connection, and dbCon4 is a second reader on the main server. The form
''' is hidden rather than closed, so these fields persist between showings.
''' </summary>
Public Class COPIA_SEGURIDAD
    ''' <summary>
    ''' constr2 and constr3 are built from the same local settings, so dbCon2 and dbCon3 reach the
    ''' same local database through separate connections.
    ''' </summary>
    Dim constr, constr2, constr3, nombreimagen As String
    ''' <summary>
    ''' The four connections are recreated on every click. dbCon (constr) is the reader on the main
    ''' server and dbCon2 (constr2) is the writer on the local one. dbCon3 (constr3, local) is
    ''' reserved for UpdateBD and the rate-table inserts. dbCon4 (constr, main) reads the rate table
    ''' while dbCon still holds a reader.
    ''' </summary>
    Dim dbCon As New MySqlConnection
    Dim dbCon2 As New MySqlConnection
    Dim dbCon3 As New MySqlConnection
    Dim dbCon4 As New MySqlConnection
    ''' <summary>
    ''' Holds the raw image bytes of the row being copied, cast from its imagen column.
    ''' </summary>
    Dim imagen As Byte()
    ''' <summary>
    ''' Holds the bytes read back from the temporary file by imagen_Bytes; these, not imagen, are
    ''' what UpdateBD stores.
    ''' </summary>
    Private imagenByte As Byte()
    Dim ms As Object
    Dim pathTemporal As String

    ''' <summary>
    ''' Runs the whole copy in two phases. The first truncates every local table, with the bar
    ''' climbing from 3 to 90. The second restarts at 3 and refills each table from the main server.
    ''' Every transfer pass follows the same shape: open dbCon and dbCon2, read with cmd2, insert
    ''' each row on dbCon2, close both. A reader that fails to open shows a message and ends the
    ''' handler, leaving that table and every later one as the truncate phase left them.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cmd2 As MySqlCommand
        ' One reader variable per table pass. rdr2 is reused for both familias and mesas, since
        ' each pass sets its reader to Nothing before the next.
        Dim rdr As IDataReader
        Dim rdr2 As IDataReader
        Dim rdr3, rdr4, rdr5, rdr6 As IDataReader
        Dim rdr7, rdr8, rdr9, rdr10, rdr11 As IDataReader
        Dim rdr28, rdr30 As IDataReader
        Dim rdr31, rdr32 As IDataReader
        Dim cmd As MySqlCommand
        Dim cmdins As MySqlCommand
        ' The rows are copied as SQL text: numbers read from the main server go into it with a
        ' point, as the server reads them, whatever the regional decimal separator.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        ' The Try spans the whole handler, so its Finally restores the culture whether the handler
        ' ends normally, through an Exit Sub, or with an exception from an insert.
        Try

        ' Connection strings are built from Form1 text boxes. The main and local servers use the
        ' same database name, taken from nbd.
        constr = "server=" & Form1.server.Text & ";uid=" & Form1.usu_prin.Text & ";password=" & Form1.password.Text & ";database=" & Form1.nbd.Text
        constr2 = "server=" & Form1.server2.Text & ";uid=" & Form1.usu_loc.Text & ";password=" & Form1.password2.Text & ";database=" & Form1.nbd.Text
        constr3 = "server=" & Form1.server2.Text & ";uid=" & Form1.usu_loc.Text & ";password=" & Form1.password2.Text & ";database=" & Form1.nbd.Text

        Panel2.Visible = False

        dbCon = New MySqlConnection(constr)
        dbCon2 = New MySqlConnection(constr2)
        dbCon3 = New MySqlConnection(constr3)
        ' dbCon4 reuses the main-server string because the rate-table pass needs a second reader
        ' there while rdr10 keeps dbCon busy. MySQL Connector allows only one open reader per
        ' connection.
        dbCon4 = New MySqlConnection(constr)

        ' The bar runs from 0 to 100. Each step sets porctabla.Text and then assigns that text to
        ' pbt.Value through implicit conversion, so the label and the bar always show the same
        ' number.
        pbt.Maximum = 100
        pbt.Minimum = 0

        ' Both connections stay open for the whole truncate phase. They are closed after the first
        ' transfer pass and reopened for each pass after it.
        dbCon.Open()
        dbCon2.Open()

        cmd = New MySqlCommand
        cmd2 = New MySqlCommand

        Panel1.Visible = True

        Dim sql As String

        ' Truncate phase: every local table is emptied on dbCon2 before any copy, so the copied
        ' rows, which keep their main-server ids, do not collide with old ones.
        Label4.Text = "Reseteando Tabla local: "
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "3"
        pbt.Value = porctabla.Text
        Tabla.Text = "Camareros"
        ' TRUNCATE runs on dbCon2 with no Try. If a local table is missing, the exception ends the
        ' whole handler before anything is copied.
        sql = "Truncate Table camareros"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()
        Application.DoEvents()
        pbt.Refresh()
        ' Steps 6, 9 and 12 only advance the bar; no table work happens between them.
        porctabla.Text = "6"
        pbt.Value = porctabla.Text
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "9"
        pbt.Value = porctabla.Text
        pbt.Refresh()
        porctabla.Text = "12"
        pbt.Value = porctabla.Text

        Tabla.Text = "Familias"
        sql = "Truncate Table FAMILIAS"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "15"
        pbt.Value = porctabla.Text
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "18"
        pbt.Value = porctabla.Text
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "21"
        pbt.Value = porctabla.Text
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "24"
        pbt.Value = porctabla.Text

        pbt.Refresh()
        porctabla.Text = "27"
        pbt.Value = porctabla.Text
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "30"
        pbt.Value = porctabla.Text

        Tabla.Text = "excepciones"
        sql = "Truncate Table excepciones"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "33"
        pbt.Value = porctabla.Text



        Tabla.Text = "ingredientes"
        sql = "Truncate Table ingredientes"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "36"
        pbt.Value = porctabla.Text

        Tabla.Text = "Articulos"
        sql = "Truncate Table Articulos"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "39"
        pbt.Value = porctabla.Text

        Tabla.Text = "TPV"
        sql = "Truncate Table TPV"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()

        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "42"
        pbt.Value = porctabla.Text

        Tabla.Text = "locales"
        sql = "Truncate Table locales"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()


        ' Unlike the other tables, the rate table for terminal ntpv is dropped, because the
        ' transfer phase recreates it with CREATE TABLE. The empty Catch lets the run continue
        ' when the table does not exist yet.
        Try
            sql = "drop Table t_Tarifas_" & Form1.ntpv.Text
            cmdins = New MySqlCommand
            cmdins.CommandText = sql
            cmdins.CommandType = CommandType.Text
            cmdins.Connection = dbCon2
            cmdins.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "45"
        pbt.Value = porctabla.Text

        Tabla.Text = "comedores"
        sql = "Truncate Table comedores"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "48"
        pbt.Value = porctabla.Text

        Tabla.Text = "mesas"
        sql = "Truncate Table mesas"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "51"
        pbt.Value = porctabla.Text

        Tabla.Text = "CONFIGURACION"
        sql = "Truncate Table CONFIGURACION"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()

        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "54"
        pbt.Value = porctabla.Text

        ' D_TAR only changes the label here; no local statement is run for it in this phase.
        Tabla.Text = "D_TAR"
        pbt.Refresh()
        porctabla.Text = "57"
        pbt.Value = porctabla.Text
        Application.DoEvents()


        pbt.Refresh()
        porctabla.Text = "60"
        pbt.Value = porctabla.Text

        Application.DoEvents()



        pbt.Refresh()
        porctabla.Text = "63"
        pbt.Value = porctabla.Text
        ' Bar steps 57 to 63 and 66 to 75 surround only the empresa and reservas truncates; the
        ' remaining steps advance without table work.
        Tabla.Text = "empresa"
        sql = "Truncate Table empresa"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()

        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "66"
        pbt.Value = porctabla.Text

        pbt.Refresh()
        porctabla.Text = "69"
        pbt.Value = porctabla.Text
        Application.DoEvents()


        pbt.Refresh()
        porctabla.Text = "72"
        pbt.Value = porctabla.Text

        pbt.Refresh()
        porctabla.Text = "75"
        pbt.Value = porctabla.Text


        Tabla.Text = "reservas"
        sql = "Truncate Table reservas"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()

        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "78"
        pbt.Value = porctabla.Text

        Tabla.Text = "ofertas"
        sql = "Truncate Table ofertas"
        cmdins = New MySqlCommand
        cmdins.CommandText = sql
        cmdins.CommandType = CommandType.Text
        cmdins.Connection = dbCon2
        cmdins.ExecuteNonQuery()

        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "81"
        pbt.Value = porctabla.Text

        pbt.Refresh()
        porctabla.Text = "84"
        pbt.Value = porctabla.Text
        Application.DoEvents()


        pbt.Refresh()
        porctabla.Text = "87"
        pbt.Value = porctabla.Text

        pbt.Refresh()
        porctabla.Text = "90"
        pbt.Value = porctabla.Text

        ' Transfer phase: the bar restarts at 3 and the Tabla label names the table being copied.
        Label4.Text = "Transfiriendo Tabla: "
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "3"
        pbt.Value = porctabla.Text
        Tabla.Text = "Camareros"
        ' cmd2 is the single SELECT command on dbCon for every pass; only its CommandText changes,
        ' and its parameters are cleared after the rate-table pass.
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM camareros"
        cmd2.CommandType = CommandType.Text
        ' If the reader cannot be opened, the message shows Err.Description, both connections are
        ' closed, and Exit Sub still runs the outer Finally.
        Try
            rdr = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try
        Do While rdr.Read
            Dim fechaalta, sql9 As String

            ' fechaalta is formatted as zero-padded year-month-day text, which MySQL accepts for a
            ' date column. It is bound on its own below rather than through the name loop.
            fechaalta = Format(rdr.Item("fechaalta"), "yyyy-MM-dd")

            sql = "INSERT INTO " & _
            "camareros(id,nombre,apellidos,telefono,EMAIL,fechaalta,usuario,password,n_tarjeta,filename,activo,encargado,gestion) " & _
            "values( ?id,?nombre,?apellidos,?telefono,?email,?fechaalta,?usuario,?password,?n_tarjeta,?filename,?activo,?encargado,?gestion )"
            Dim cmd0 As MySqlCommand = New MySqlCommand

            cmd0.CommandText = sql
            cmd0.CommandType = CommandType.Text
            cmd0.Connection = dbCon2
            ' Every other column is bound by name as the ToString of the source value. A NULL
            ' column therefore arrives as an empty string rather than NULL. The parameter names
            ' must match the ?placeholders in sql exactly.
            For Each campo As String In New String() {"id", "nombre", "apellidos", "telefono", "email", "usuario", "password", "n_tarjeta", "filename", "activo", "encargado", "gestion"}
                cmd0.Parameters.AddWithValue("?" & campo, rdr.Item(campo).ToString)
            Next
            cmd0.Parameters.AddWithValue("?fechaalta", fechaalta)

            ' The insert has no Try, so one failing camareros row ends the whole handler with its
            ' exception.
            cmd0.ExecuteNonQuery()

            ' The image step has its own empty Catch. A row whose imagen is NULL fails the CType
            ' to Byte() and simply keeps its row without an image.
            Try
                imagen = Nothing
                ' The file name is unique per table and id: id 7 gives IMAGEN_cam_7.JPG in the
                ' temporary folder that Bytes_imagen writes to.
                nombreimagen = "IMAGEN_cam_" & rdr.Item("id") & ".JPG"

                imagen = CType(rdr.Item("imagen"), Byte())
                ' Bytes_imagen writes the bytes to c:\infoDtpv\img_temp\ plus nombreimagen, and
                ' the path built below has to match that location, because imagen_Bytes reads the
                ' same file back.
                Bytes_imagen(imagen, nombreimagen, PictureBox1)

                Application.DoEvents()
                pbt.Refresh()
                ms = PictureBox1.Image
                Dim archivo As String
                archivo = "c:\infoDtpv\img_temp\" & nombreimagen
                If archivo = "---" Then
                    GoTo e1
                End If
                imagenByte = imagen_Bytes(archivo)
                ' The UPDATE binds imagenByte to ?archivo through UpdateBD on dbCon3. sql9
                ' receives either the affected row count as text or the error message.
                sql9 = UpdateBD("UPDATE camareros SET imagen = ?archivo WHERE id='" & rdr.Item("ID") & "'", imagenByte)
                ' The temporary file is removed once its bytes have been stored.
                If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
                archivo = "---"

            Catch
            End Try
e1:
        Loop
        ' Closing both connections after the pass frees dbCon for the next SELECT; the reader
        ' itself is only dropped, not closed.
        rdr = Nothing
        dbCon.Close()
        dbCon2.Close()
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "6"
        pbt.Value = porctabla.Text
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "9"

        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "12"
        pbt.Value = porctabla.Text
        Tabla.Text = "Familias"


        ' The same open, read, insert and close cycle is repeated for each table that follows.
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM familias"
        cmd2.CommandType = CommandType.Text
        Try
            rdr2 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try

        ' Familias copies 11 columns by parameter and then its image, with the fam prefix in the
        ' temporary file name.
        Do While rdr2.Read
            Dim sql_ins As String = "INSERT INTO " & _
          "FAMILIAS(id,Cod_Barr_especial,grupo,cobro_unico, precio_c_IVA,precio_s_IVA,codigo,DESCRIPCION,pagina,posicion,filename) " & _
          "values( ?id,?cod_barr_Especial,?grupo,?cobro_unico,?precio_c_IVA,?precio_s_IVA,?codigo,?descripcion,?pagina,?posicion,?filename)"
            cmdins = New MySqlCommand
            cmdins.CommandText = sql_ins
            cmdins.CommandType = CommandType.Text
            cmdins.Connection = dbCon2
            For Each campo As String In New String() {"id", "cod_barr_Especial", "grupo", "cobro_unico", "precio_c_IVA", "precio_s_IVA", "codigo", "descripcion", "pagina", "posicion", "filename"}
                cmdins.Parameters.AddWithValue("?" & campo, rdr2.Item(campo).ToString)
            Next
            cmdins.ExecuteNonQuery()
            ' A failure in the image step, including a NULL imagen, is swallowed and the loop
            ' moves to the next family.
            Try
                nombreimagen = "IMAGEN_fam_" & rdr2.Item("id") & ".JPG"
                imagen = CType(rdr2.Item("imagen"), Byte())
                Bytes_imagen(imagen, nombreimagen, PictureBox1)
                Application.DoEvents()
                pbt.Refresh()
                ms = PictureBox1.Image
                Dim archivo As String
                archivo = "c:\infoDtpv\img_temp\" & nombreimagen
                If archivo = "---" Then
                    GoTo e4
                End If
                imagenByte = imagen_Bytes(archivo)

                UpdateBD("UPDATE FAMILIAS SET imagen = ?archivo WHERE id='" & rdr2.Item("ID") & "'", imagenByte)
                If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
            Catch

            End Try
e4:


        Loop

        rdr2 = Nothing
        dbCon.Close()
        dbCon2.Close()
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "15"
        pbt.Value = porctabla.Text
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "30"
        pbt.Value = porctabla.Text
        Tabla.Text = "Excepciones"
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM excepciones"
        cmd2.CommandType = CommandType.Text
        Try
            rdr3 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try
        Do While rdr3.Read

            Dim fechaalta As String
            ' Only fecha is formatted. The other values are pasted into the SQL as quoted
            ' literals, and MySQL converts them to the column types on insert.
            fechaalta = Format(rdr3.Item("fecha"), "yyyy-MM-dd")
            sql = "INSERT INTO " & _
            "excepciones (id,fecha,tpv,Tramo_Horario,Tarifa,familia,dto) " & _
            "values( '" & rdr3.Item("id") & "','" & fechaalta & "','" & _
            rdr3.Item("tpv") & "','" & rdr3.Item("tramo_horario") & "','" & rdr3.Item("tarifa") & "','" & rdr3.Item("familia") & "','" & rdr3.Item("dto") & "' )"
            Dim cmdtgr As MySqlCommand
            cmdtgr = New MySqlCommand
            cmdtgr.CommandText = sql
            cmdtgr.CommandType = CommandType.Text
            cmdtgr.Connection = dbCon2

            ' No Try surrounds this insert, so a failing excepciones row ends the handler.
            cmdtgr.ExecuteNonQuery()

        Loop
        rdr3 = Nothing
        dbCon.Close()
        dbCon2.Close()
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "33"
        pbt.Value = porctabla.Text
        Tabla.Text = "Ingredientes"
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM ingredientes"
        cmd2.CommandType = CommandType.Text
        Try
            rdr4 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try
        Do While rdr4.Read
            Dim sql_ins As String = "INSERT INTO " & _
          "ingredientes(id,stock_minimo,avisar,codigo,DESCRIPCION,ps1,ps2,ps3,ps4,ps5,ps6,ps7,ps8,ps9,pc1,pc2,pc3,pc4,pc5,pc6,pc7,pc8,pc9,stock,filename) " & _
          "values( ?id,?stock_minimo,?avisar,?codigo,?descripcion,?ps1,?ps2,?ps3,?ps4,?ps5,?ps6,?ps7,?ps8,?ps9,?pc1,?pc2,?pc3,?pc4,?pc5,?pc6,?pc7,?pc8,?pc9,?stock,?filename )"
            cmdins = New MySqlCommand
            cmdins.CommandText = sql_ins
            cmdins.CommandType = CommandType.Text
            cmdins.Connection = dbCon2
            ' The 25 names here must match the placeholders in sql_ins one to one. A column name
            ' missing from the source row makes rdr4.Item throw and ends the handler.
            For Each campo As String In New String() {"id", "stock_minimo", "avisar", "codigo", "descripcion", "ps1", "ps2", "ps3", "ps4", "ps5", "ps6", "ps7", "ps8", "ps9", "pc1", "pc2", "pc3", "pc4", "pc5", "pc6", "pc7", "pc8", "pc9", "stock", "filename"}
                cmdins.Parameters.AddWithValue("?" & campo, rdr4.Item(campo).ToString)
            Next
            cmdins.ExecuteNonQuery()

            Try

                imagen = Nothing
                nombreimagen = "IMAGEN_ing_" & rdr4.Item("id") & ".JPG"
                imagen = CType(rdr4.Item("imagen"), Byte())
                Bytes_imagen(imagen, nombreimagen, PictureBox1)
                Application.DoEvents()
                pbt.Refresh()
                ms = PictureBox1.Image
                Dim archivo As String
                archivo = "c:\infoDtpv\img_temp\" & nombreimagen
                If archivo = "---" Then
                    GoTo e5
                End If
                imagenByte = imagen_Bytes(archivo)
                UpdateBD("UPDATE ingredientes SET imagen = ?archivo WHERE id='" & rdr4.Item("ID") & "'", imagenByte)
                If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
            Catch ex As Exception

            End Try
e5:
        Loop

        rdr4 = Nothing
        dbCon.Close()
        dbCon2.Close()
        Application.DoEvents()
        pbt.Refresh()

        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "39"
        pbt.Value = porctabla.Text
        ' Tabla.Refresh repaints the label at once, since no DoEvents runs before the long
        ' articulos pass starts.
        Tabla.Text = "Articulos ... Espere por favor ......."
        Tabla.Refresh()

        ' ex_dat shows the id of each article as it is copied; it is hidden again after the pass.
        ex_dat.Visible = True


        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM Articulos"
        cmd2.CommandType = CommandType.Text
        Try
            rdr5 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try
        Do While rdr5.Read
            ' This per-row Try hands any failure to Form1.gestion_de_error and continues with the
            ' next article, so one bad row does not stop the pass as it does for the earlier
            ' tables.
            Try

                ex_dat.Text = rdr5.Item("ID")
                Dim sql_ins As String
                ' The column list and the values list are matched by position only: adding or
                ' removing a column means editing both lists at the same place. The values are
                ' quoted literals taken from rdr5.
                sql_ins = "INSERT INTO " & _
                "articulos(" & _
                "descripcion_Alta," & _
                "id," & _
                "Fabricante," & _
                "unidad_medida," & _
                "unidades_o_medida," & _
                "codigo_de_barras," & _
                "codigo," & _
                "DESCRIPCION," & _
                "pagina," & _
                "posicion," & _
                "familia," & _
                "pagina2," & _
                "posicion2," & _
                "familia2," & _
                "pagina3," & _
                "posicion3," & _
                "familia3," & _
                "pagina4," & _
                "posicion4," & _
                "familia4," & _
                "pagina5," & _
                "posicion5," & _
                "familia5," & _
                "pagina6," & _
                "posicion6," & _
                "familia6," & _
                "pagina7," & _
                "posicion7," & _
                "familia7," & _
                "pagina8," & _
                "posicion8," & _
                "familia8," & _
                "pagina9," & _
                "posicion9," & _
                "familia9," & _
                "pagina10," & _
                "posicion10," & _
                "familia10," & _
                "ps1," & _
                "ps2," & _
                "ps3," & _
                "ps4," & _
                "ps5," & _
                "ps6," & _
                "ps7," & _
                "ps8," & _
                "ps9," & _
                "pc1," & _
                "pc2," & _
                "pc3," & _
                "pc4," & _
                "pc5," & _
                "pc6," & _
                "pc7," & _
                "pc8," & _
                "pc9," & _
                "ingpos1," & _
                "ingpos2," & _
                "ingpos3," & _
                "ingpos4," & _
                "ingpos5," & _
                "ingpos6," & _
                "ingpos7," & _
                "ingpos8," & _
                "ingpos9," & _
                "ingpos10," & _
                "ingpos11," & _
                "ingpos12," & _
                "ingpos13," & _
                "ingpos14," & _
                "ingpos15," & _
                "ingpos16," & _
                "ingpos17," & _
                "ingcant1," & _
                "ingcant2," & _
                "ingcant3," & _
                "ingcant4," & _
                "ingcant5," & _
                "ingcant6," & _
                "ingcant7," & _
                "ingcant8," & _
                "ingcant9," & _
                "ingcant10," & _
                "ingcant11," & _
                "ingcant12," & _
                "ingcant13," & _
                "ingcant14," & _
                "ingcant15," & _
                "ingcant16," & _
                "ingcant17," & _
                "combinable," & _
                "tps1," & _
                "tps2," & _
                "tps3," & _
                "tps4," & _
                "tps5," & _
                "tps6," & _
                "tps7," & _
                "tps8," & _
                "tps9," & _
                "tpc1," & _
                "tpc2," & _
                "tpc3," & _
                "tpc4," & _
                "tpc5," & _
                "tpc6," & _
                "tpc7," & _
                "tpc8," & _
                "tpc9," & _
                "chupito," & _
                "cps1," & _
                "cps2," & _
                "cps3," & _
                "cps4," & _
                "cps5," & _
                "cps6," & _
                "cps7," & _
                "cps8," & _
                "cps9," & _
                "cpc1," & _
                "cpc2," & _
                "cpc3," & _
                "cpc4," & _
                "cpc5," & _
                "cpc6," & _
                "cpc7," & _
                "cpc8," & _
                "cpc9," & _
                "copa," & _
                "ingrediente," & _
                "cant_ingrediente," & _
                "iva," & _
                "activo," & _
                "filename" & _
                ") values( '" & rdr5.Item("descripcion_Alta") & "','" & rdr5.Item("id") & "','" & _
                rdr5.Item("Fabricante") & "','" & rdr5.Item("unidad_medida") & "','" & rdr5.Item("unidades_o_medida") & "','" & _
                rdr5.Item("codigo_de_barras") & "','" & rdr5.Item("codigo") & "','" & rdr5.Item("descripcion") & "','" & _
                rdr5.Item("pagina") & "','" & rdr5.Item("posicion") & "','" & rdr5.Item("familia") & "','" & _
                rdr5.Item("pagina2") & "','" & rdr5.Item("posicion2") & "','" & rdr5.Item("familia2") & "','" & _
                rdr5.Item("pagina3") & "','" & rdr5.Item("posicion3") & "','" & rdr5.Item("familia3") & "','" & _
                rdr5.Item("pagina4") & "','" & rdr5.Item("posicion4") & "','" & rdr5.Item("familia4") & "','" & _
                rdr5.Item("pagina5") & "','" & rdr5.Item("posicion5") & "','" & rdr5.Item("familia5") & "','" & _
                rdr5.Item("pagina6") & "','" & rdr5.Item("posicion6") & "','" & rdr5.Item("familia6") & "','" & _
                rdr5.Item("pagina7") & "','" & rdr5.Item("posicion7") & "','" & rdr5.Item("familia7") & "','" & _
                rdr5.Item("pagina8") & "','" & rdr5.Item("posicion8") & "','" & rdr5.Item("familia8") & "','" & _
                rdr5.Item("pagina9") & "','" & rdr5.Item("posicion9") & "','" & rdr5.Item("familia9") & "','" & _
                rdr5.Item("pagina10") & "','" & rdr5.Item("posicion10") & "','" & rdr5.Item("familia10") & "','" & _
                rdr5.Item("ps1") & "','" & rdr5.Item("ps2") & "','" & rdr5.Item("ps3") & "','" & _
                rdr5.Item("ps4") & "','" & rdr5.Item("ps5") & "','" & rdr5.Item("ps6") & "','" & _
                rdr5.Item("ps7") & "','" & rdr5.Item("ps8") & "','" & rdr5.Item("ps9") & "','" & _
                rdr5.Item("pc1") & "','" & rdr5.Item("pc2") & "','" & rdr5.Item("pc3") & "','" & _
                rdr5.Item("pc4") & "','" & rdr5.Item("pc5") & "','" & rdr5.Item("pc6") & "','" & _
                rdr5.Item("pc7") & "','" & rdr5.Item("pc8") & "','" & rdr5.Item("pc9") & "','" & _
                rdr5.Item("ingpos1") & "','" & rdr5.Item("ingpos2") & "','" & rdr5.Item("ingpos3") & "','" & _
                rdr5.Item("ingpos4") & "','" & rdr5.Item("ingpos5") & "','" & rdr5.Item("ingpos6") & "','" & _
                rdr5.Item("ingpos7") & "','" & rdr5.Item("ingpos8") & "','" & rdr5.Item("ingpos9") & "','" & _
                rdr5.Item("ingpos10") & "','" & rdr5.Item("ingpos11") & "','" & rdr5.Item("ingpos12") & "','" & _
                rdr5.Item("ingpos13") & "','" & rdr5.Item("ingpos14") & "','" & rdr5.Item("ingpos15") & "','" & _
                rdr5.Item("ingpos16") & "','" & rdr5.Item("ingpos17") & "','" & rdr5.Item("ingcant1") & "','" & rdr5.Item("ingcant2") & "','" & rdr5.Item("ingcant3") & "','" & rdr5.Item("ingcant4") & "','" & _
                rdr5.Item("ingcant5") & "','" & rdr5.Item("ingcant6") & "','" & rdr5.Item("ingcant7") & "','" & _
                rdr5.Item("ingcant8") & "','" & rdr5.Item("ingcant9") & "','" & rdr5.Item("ingcant10") & "','" & _
                rdr5.Item("ingcant11") & "','" & rdr5.Item("ingcant12") & "','" & rdr5.Item("ingcant13") & "','" & _
                rdr5.Item("ingcant14") & "','" & rdr5.Item("ingcant15") & "','" & rdr5.Item("ingcant16") & "','" & _
                rdr5.Item("ingcant17") & "','" & rdr5.Item("combinable") & "','" & rdr5.Item("tps1") & "','" & _
                rdr5.Item("tps2") & "','" & rdr5.Item("tps3") & "','" & rdr5.Item("tps4") & "','" & _
                rdr5.Item("tps5") & "','" & rdr5.Item("tps6") & "','" & rdr5.Item("tps7") & "','" & _
                rdr5.Item("tps8") & "','" & rdr5.Item("tps9") & "','" & rdr5.Item("tpc1") & "','" & _
                rdr5.Item("tpc2") & "','" & rdr5.Item("tpc3") & "','" & rdr5.Item("tpc4") & "','" & _
                rdr5.Item("tpc5") & "','" & rdr5.Item("tpc6") & "','" & rdr5.Item("tpc7") & "','" & _
                rdr5.Item("tpc8") & "','" & rdr5.Item("tpc9") & "','" & rdr5.Item("chupito") & "','" & _
                rdr5.Item("cps1") & "','" & rdr5.Item("cps2") & "','" & rdr5.Item("cps3") & "','" & _
                rdr5.Item("cps4") & "','" & rdr5.Item("cps5") & "','" & rdr5.Item("cps6") & "','" & _
                rdr5.Item("cps7") & "','" & rdr5.Item("cps8") & "','" & rdr5.Item("cps9") & "','" & _
                rdr5.Item("cpc1") & "','" & rdr5.Item("cpc2") & "','" & rdr5.Item("cpc3") & "','" & _
                rdr5.Item("cpc4") & "','" & rdr5.Item("cpc5") & "','" & rdr5.Item("cpc6") & "','" & _
                rdr5.Item("cpc7") & "','" & rdr5.Item("cpc8") & "','" & rdr5.Item("cpc9") & "','" & rdr5.Item("copa") & "','" & _
                rdr5.Item("ingrediente") & "','" & rdr5.Item("cant_ingrediente") & "','" & rdr5.Item("iva") & "','" & _
                rdr5.Item("activo") & "','" & rdr5.Item("filename") & "')"

                Dim cmdart As MySqlCommand
                cmdart = New MySqlCommand
                cmdart.CommandText = sql_ins
                cmdart.CommandType = CommandType.Text
                cmdart.Connection = dbCon2
                cmdart.ExecuteNonQuery()


                ' The image step is nested so that an image failure is passed to
                ' Form1.insertar_notificacion with the article id, while the article row itself
                ' stays inserted.
                Try

                    imagen = Nothing
                    nombreimagen = "IMAGEN_articulo_" & rdr5.Item("id") & ".JPG"
                    imagen = CType(rdr5.Item("imagen"), Byte())
                    ' This call has its own Try so that its failure is reported with a
                    ' Bytes_imagen prefix in the message.
                    Try
                        Bytes_imagen(imagen, nombreimagen, PictureBox1)
                    Catch ex As Exception
                        Form1.insertar_notificacion("Error importando articulo id " & rdr5.Item("id") & " Desc. error: " & "Bytes_imagen - " & ex.ToString)
                    End Try

                    pbt.Refresh()
                    ms = PictureBox1.Image
                    Dim archivo As String
                    archivo = "c:\infoDtpv\img_temp\" & nombreimagen
                    If archivo = "---" Then
                        GoTo e6
                    End If
                    ' imagen_Bytes returns Nothing when the file cannot be read, and that Nothing
                    ' is what reaches UpdateBD.
                    imagenByte = imagen_Bytes(archivo)
                    UpdateBD("UPDATE articulos SET imagen = ?archivo WHERE id='" & rdr5.Item("ID") & "'", imagenByte)

                Catch ex As Exception
                    Form1.insertar_notificacion("Error importando articulo id " & rdr5.Item("id") & " Desc. error: " & ex.ToString)
                End Try
            Catch ex As Exception
                Form1.gestion_de_error(ex.ToString)
            End Try

' e6 is the jump target that ends one loop iteration.
e6:

        Loop
        rdr5 = Nothing
        dbCon.Close()
        dbCon2.Close()
        ' PictureBox1 is hidden once the passes that load images are finished.
        ex_dat.Visible = False
        PictureBox1.Visible = False
        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "42"
        pbt.Value = porctabla.Text
        Tabla.Text = "TPV's tarifas ... espere por favor ..."
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM tpv"
        cmd2.CommandType = CommandType.Text
        Try
            rdr6 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try
        ' The tpv table is copied in full: every terminal row, with three columns bound as text.
        Do While rdr6.Read
            Dim ins_sql As String = "INSERT INTO " & _
              "tpv (id,n_local, descripcion) " & _
              "values(?id,?n_local,?descripcion)"
            cmdins = New MySqlCommand
            cmdins.CommandText = ins_sql
            cmdins.CommandType = CommandType.Text
            cmdins.Connection = dbCon2
            For Each campo As String In New String() {"id", "n_local", "descripcion"}
                cmdins.Parameters.AddWithValue("?" & campo, rdr6.Item(campo).ToString)
            Next
            cmdins.ExecuteNonQuery()
        Loop
        rdr6 = Nothing
        dbCon.Close()
        dbCon2.Close()
        Application.DoEvents()
        porctabla.Text = "45"
        pbt.Value = porctabla.Text
        Tabla.Text = "Locales ... espere por favor ..."
        pbt.Refresh()
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM locales"
        cmd2.CommandType = CommandType.Text
        Try
            rdr7 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try
        ' locales is copied with two columns bound by name.
        Do While rdr7.Read
            Dim sql_ins As String = "INSERT INTO " & _
                "locales (id,descripcion) " & _
                "values(?id,?descripcion)"
            cmdins = New MySqlCommand
            cmdins.CommandText = sql_ins
            cmdins.CommandType = CommandType.Text
            cmdins.Connection = dbCon2
            For Each campo As String In New String() {"id", "descripcion"}
                cmdins.Parameters.AddWithValue("?" & campo, rdr7.Item(campo).ToString)
            Next
            cmdins.ExecuteNonQuery()
        Loop
        rdr7 = Nothing
        dbCon.Close()
        dbCon2.Close()


        ' Rate-table pass: the per-terminal table t_tarifas_ plus id is rebuilt for the terminal
        ' named in Form1.ntpv and filled from the main server.
        porctabla.Text = "46"
        pbt.Value = porctabla.Text
        Tabla.Text = "TPV's tarifas ... espere por favor ..."
        pbt.Refresh()
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        ' The filter is bound as ?id, so the outer loop runs once per tpv row whose id matches
        ' ntpv. With no match, no rate table is created or copied.
        cmd2.CommandText = "SELECT * FROM tpv where id = ?id"
        cmd2.Parameters.AddWithValue("?id", Form1.ntpv.Text)
        cmd2.CommandType = CommandType.Text
        Try
            rdr10 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try
        Do While rdr10.Read
            Dim id_tpv As String
            ' The id read here, not the text box, gives the table name in the CREATE, the SELECT
            ' and the INSERT below.
            id_tpv = rdr10.Item("id")
            Try
                ' The table starts with only an auto-increment id key, and the five ALTERs then
                ' add its columns. If the CREATE fails, for example because the table already
                ' exists, the Catch skips every ALTER.
                sql = "CREATE TABLE `t_tarifas_" & id_tpv _
                & "` (  `id` int(11) NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"

                Dim cmdtgr As MySqlCommand
                cmdtgr = New MySqlCommand
                cmdtgr.CommandText = sql
                cmdtgr.CommandType = CommandType.Text
                cmdtgr.Connection = dbCon2

                cmdtgr.ExecuteNonQuery()

                sql = "ALTER TABLE `t_tarifas_" & id_tpv _
                & "` ADD COLUMN `Dia_Semana` varchar(20) NULL DEFAULT 0;"
                cmdtgr = New MySqlCommand
                cmdtgr.CommandText = sql
                cmdtgr.CommandType = CommandType.Text
                cmdtgr.Connection = dbCon2

                cmdtgr.ExecuteNonQuery()


                sql = "ALTER TABLE `t_tarifas_" & id_tpv _
                & "` ADD COLUMN `Tramo_horario` varchar(20) NULL DEFAULT 0;"
                cmdtgr = New MySqlCommand
                cmdtgr.CommandText = sql
                cmdtgr.CommandType = CommandType.Text
                cmdtgr.Connection = dbCon2

                cmdtgr.ExecuteNonQuery()

                sql = "ALTER TABLE `t_tarifas_" & id_tpv _
                & "` ADD COLUMN `tarifa` varchar(10) NULL DEFAULT 0;"
                cmdtgr = New MySqlCommand
                cmdtgr.CommandText = sql
                cmdtgr.CommandType = CommandType.Text
                cmdtgr.Connection = dbCon2

                cmdtgr.ExecuteNonQuery()

                sql = "ALTER TABLE `t_tarifas_" & id_tpv _
                & "` ADD COLUMN `familia` varchar(10) NULL DEFAULT 0;"
                cmdtgr = New MySqlCommand
                cmdtgr.CommandText = sql
                cmdtgr.CommandType = CommandType.Text
                cmdtgr.Connection = dbCon2

                cmdtgr.ExecuteNonQuery()

                sql = "ALTER TABLE `t_tarifas_" & id_tpv _
                & "` ADD COLUMN `dto` varchar(10) NULL DEFAULT 0;"
                cmdtgr = New MySqlCommand
                cmdtgr.CommandText = sql
                cmdtgr.CommandType = CommandType.Text
                cmdtgr.Connection = dbCon2

                cmdtgr.ExecuteNonQuery()
            Catch ex As Exception
            End Try


            ' Close on a connection that is not open has no effect, so closing first lets Open
            ' succeed on both the first and a later pass of the outer loop.
            If Not dbCon3 Is Nothing Then dbCon3.Close()
            dbCon3.Open()
            If Not dbCon4 Is Nothing Then dbCon4.Close()
            dbCon4.Open()
            ' cmd is used only here, so the SELECT on dbCon4 does not touch cmd2, which still owns
            ' rdr10 on dbCon.
            cmd.Connection = dbCon4
            cmd.CommandText = "SELECT * FROM t_Tarifas_" & id_tpv
            cmd.CommandType = CommandType.Text
            Try
                ' On failure the message is shown and all four connections are closed before
                ' leaving, including the two rate-table connections opened just above.
                rdr11 = cmd.ExecuteReader
            Catch
                MsgBox("Error " & Err.Description)
                dbCon3.Close()
                dbCon4.Close()
                dbCon.Close()
                dbCon2.Close()
                Exit Sub
            End Try
            Do While rdr11.Read
                ' Each source rate row is rebuilt as a quoted INSERT into the same-named local
                ' table and run on dbCon3.
                sql = "INSERT INTO " & _
                "t_Tarifas_" & id_tpv & "(id,Dia_Semana,Tramo_Horario,Tarifa,familia,dto) " & _
                "values( '" & rdr11.Item("id") & "','" & rdr11.Item("dia_Semana") & "','" & _
                rdr11.Item("tramo_horario") & "','" & rdr11.Item("tarifa") & "','" & rdr11.Item("familia") & "','" & rdr11.Item("dto") & "' )"

                Dim cmdtgr As MySqlCommand
                cmdtgr = New MySqlCommand
                cmdtgr.CommandText = sql
                cmdtgr.CommandType = CommandType.Text
                cmdtgr.Connection = dbCon3

                cmdtgr.ExecuteNonQuery()

            Loop
            rdr11 = Nothing
            dbCon3.Close()
            dbCon4.Close()
        Loop
        rdr10 = Nothing
        ' Removes the ?id parameter so that the shared cmd2 carries no stale parameter into the
        ' SELECTs that follow.
        cmd2.Parameters.Clear()
        dbCon.Close()
        dbCon2.Close()


        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "48"
        pbt.Value = porctabla.Text
        Tabla.Text = "Comedores"
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM Comedores"
        cmd2.CommandType = CommandType.Text
        Try
            rdr8 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try
        Do While rdr8.Read
            Dim sql_ins As String = "INSERT INTO " & _
                                "comedores (id,descripcion) " & _
                                "values(?id,?descripcion)"
            cmdins = New MySqlCommand
            cmdins.CommandText = sql_ins
            cmdins.CommandType = CommandType.Text
            cmdins.Connection = dbCon2
            For Each campo As String In New String() {"id", "descripcion"}
                cmdins.Parameters.AddWithValue("?" & campo, rdr8.Item(campo).ToString)
            Next
            cmdins.ExecuteNonQuery()
        Loop
        rdr8 = Nothing
        dbCon.Close()
        dbCon2.Close()

        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "51"
        pbt.Value = porctabla.Text
        Tabla.Text = "Mesas"
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM mesas"
        cmd2.CommandType = CommandType.Text
        Try
            ' rdr2 is reused here after the familias pass released it.
            rdr2 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try
        Do While rdr2.Read
            Dim sql_ins As String = "INSERT INTO " & _
                                "mesas (id,n_comedor, n_mesa,descripcion,n_comensales) " & _
                                "values(?id,?n_comedor,?n_mesa,?descripcion,?n_comensales)"
            cmdins = New MySqlCommand
            cmdins.CommandText = sql_ins
            cmdins.CommandType = CommandType.Text
            cmdins.Connection = dbCon2
            ' The five mesas columns are bound as text by name, exactly like the other
            ' parameter-bound tables.
            For Each campo As String In New String() {"id", "n_comedor", "n_mesa", "descripcion", "n_comensales"}
                cmdins.Parameters.AddWithValue("?" & campo, rdr2.Item(campo).ToString)
            Next
            cmdins.ExecuteNonQuery()
        Loop
        rdr2 = Nothing
        dbCon.Close()
        dbCon2.Close()

        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "54"
        pbt.Value = porctabla.Text
        Tabla.Text = "Configuracion"
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM configuracion"
        cmd2.CommandType = CommandType.Text
        Try
            rdr9 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub
        End Try
        Do While rdr9.Read
            Dim sql_ins As String = "INSERT INTO " & _
          "CONFIGURACION(id,VALOR) " & _
          "values( ?id,?valor)"
            cmdins = New MySqlCommand
            cmdins.CommandText = sql_ins
            cmdins.CommandType = CommandType.Text
            cmdins.Connection = dbCon2
            ' configuracion is copied as id and valor pairs.
            For Each campo As String In New String() {"id", "valor"}
                cmdins.Parameters.AddWithValue("?" & campo, rdr9.Item(campo).ToString)
            Next
            cmdins.ExecuteNonQuery()


        Loop

        rdr9 = Nothing
        dbCon.Close()
        dbCon2.Close()

        Application.DoEvents()
        pbt.Refresh()
        porctabla.Text = "57"
        pbt.Value = porctabla.Text
        Tabla.Text = "Diseño de Factura"

        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM d_tar"
        cmd2.CommandType = CommandType.Text
        ' Here a reader that fails to open only shows the message; there is no Exit Sub.
        Try
            rdr28 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
        End Try
        ' The connections are closed inside this Try, after the read loop finishes.
        Try
            Do While rdr28.Read

            Loop

            rdr28 = Nothing
            dbCon.Close()
            dbCon2.Close()
        Catch
        End Try


        Application.DoEvents()
        porctabla.Text = "63"
        pbt.Value = porctabla.Text
        Tabla.Text = "Empresa"
        pbt.Refresh()
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        ' Only the empresa row whose ID is '1' is selected, so at most that one company row is
        ' copied.
        cmd2.CommandText = "SELECT * FROM empresa WHERE ID ='1'"
        cmd2.CommandType = CommandType.Text
        Try
            rdr30 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub

        End Try
        Do While rdr30.Read
            ' A concatenated insert with file_name and file is tried first. On any failure, a
            ' parameter insert without those two columns is tried next. If that also fails, the
            ' row is skipped silently.
            Try


                Dim sql_ins As String = "INSERT INTO " & _
                "empresa (id,empresa,nif,direccion,telefono,file_name,file,email) " & _
                "values( '" & rdr30.Item("id") & "','" & rdr30.Item("empresa") & "','" & rdr30.Item("nif") & "','" & _
                rdr30.Item("direccion") & "','" & rdr30.Item("telefono") & "','" & rdr30.Item("file_name") & "','" & _
                rdr30.Item("file") & "','" & rdr30.Item("email") & "')"
                cmdins = New MySqlCommand
                cmdins.CommandText = sql_ins
                cmdins.CommandType = CommandType.Text
                cmdins.Connection = dbCon2
                cmdins.ExecuteNonQuery()

            Catch

                Try


                    Dim sql_ins As String = "INSERT INTO " & _
                  "empresa (id,empresa,nif,direccion,telefono,email) " & _
                  "values( ?id,?empresa,?nif,?direccion,?telefono,?email)"
                    cmdins = New MySqlCommand
                    cmdins.CommandText = sql_ins
                    cmdins.CommandType = CommandType.Text
                    cmdins.Connection = dbCon2
                    For Each campo As String In New String() {"id", "empresa", "nif", "direccion", "telefono", "email"}
                        cmdins.Parameters.AddWithValue("?" & campo, rdr30.Item(campo).ToString)
                    Next
                    cmdins.ExecuteNonQuery()

                Catch


                End Try
            End Try
        Loop

        rdr30 = Nothing
        dbCon.Close()
        dbCon2.Close()
        Application.DoEvents()
        porctabla.Text = "69"
        pbt.Value = porctabla.Text
        Tabla.Text = "Reservas"
        pbt.Refresh()
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM reservas"
        cmd2.CommandType = CommandType.Text
        Try
            rdr31 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub

        End Try
        Do While rdr31.Read
            Dim fecha As String

            ' fecha is formatted as year-month-day. hora is bound as the plain ToString of its
            ' value.
            fecha = Format(rdr31.Item("fecha"), "yyyy-MM-dd")

            Dim sql_ins As String = "INSERT INTO " & _
           "reservas(id,local,cod_cliente,nombre_cliente,apellidos_cliente,telefono_cliente,comedor,mesa,comensales,fecha,hora,comentarios) " & _
           "values( ?id,?local,?cod_cliente,?nombre_cliente,?apellidos_cliente,?telefono_cliente,?comedor,?mesa,?comensales,?fecha,?hora,?comentarios )"
            ' Failed reservas rows are reported to Form1.insertar_notificacion with their id, and
            ' the pass continues.
            Try
                Dim cmdtgr As MySqlCommand
                cmdtgr = New MySqlCommand
                cmdtgr.CommandText = sql_ins
                cmdtgr.CommandType = CommandType.Text
                cmdtgr.Connection = dbCon2
                For Each campo As String In New String() {"id", "local", "cod_cliente", "nombre_cliente", "apellidos_cliente", "telefono_cliente", "comedor", "mesa", "comensales", "hora", "comentarios"}
                    cmdtgr.Parameters.AddWithValue("?" & campo, rdr31.Item(campo).ToString)
                Next
                cmdtgr.Parameters.AddWithValue("?fecha", fecha)
                cmdtgr.ExecuteNonQuery()

            Catch ex As Exception
                Form1.insertar_notificacion("Error importando reserva id " & rdr31.Item("id") & " Desc. error: " & ex.ToString)
            End Try
        Loop
        rdr31 = Nothing
        dbCon.Close()
        dbCon2.Close()

        Application.DoEvents()
        porctabla.Text = "72"
        pbt.Value = porctabla.Text
        Tabla.Text = "Ofertas"
        pbt.Refresh()
        dbCon.Open()
        dbCon2.Open()
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM ofertas"
        cmd2.CommandType = CommandType.Text
        Try
            rdr32 = cmd2.ExecuteReader
        Catch
            MsgBox("Error " & Err.Description)
            dbCon.Close()
            dbCon2.Close()
            Exit Sub

        End Try
        Do While rdr32.Read
            Dim fecha_desde, fecha_hasta As String

            ' Both offer dates are formatted the same way as the other date columns and then bound
            ' after the name loop.
            fecha_desde = Format(rdr32.Item("fecha_desde"), "yyyy-MM-dd")
            fecha_hasta = Format(rdr32.Item("fecha_hasta"), "yyyy-MM-dd")


            Dim sql_ins As String = "INSERT INTO " & _
           "Ofertas(ID,art,ID_art,fecha_desde,fecha_hasta,precio_oferta,precio_oferta_C) " & _
           "values( ?id,?art,?id_art,?fecha_desde,?fecha_hasta,?precio_oferta,?precio_oferta_c )"
            Try
                Dim cmdtgr As MySqlCommand
                cmdtgr = New MySqlCommand
                cmdtgr.CommandText = sql_ins
                cmdtgr.CommandType = CommandType.Text
                cmdtgr.Connection = dbCon2
                For Each campo As String In New String() {"id", "art", "id_art", "precio_oferta", "precio_oferta_c"}
                    cmdtgr.Parameters.AddWithValue("?" & campo, rdr32.Item(campo).ToString)
                Next
                cmdtgr.Parameters.AddWithValue("?fecha_desde", fecha_desde)
                cmdtgr.Parameters.AddWithValue("?fecha_hasta", fecha_hasta)
                cmdtgr.ExecuteNonQuery()

            Catch ex As Exception
                ' As with reservas, a failed offer row is reported with its id and skipped.
                Form1.insertar_notificacion("Error importando oferta id " & rdr32.Item("id") & " Desc. error: " & ex.ToString)
            End Try
        Loop

        rdr32 = Nothing
        dbCon.Close()
        dbCon2.Close()
        ' Panel3 replaces Panel1 only when every pass has run to the end without an Exit Sub or an
        ' escaping exception.
        Panel3.Visible = True
        Panel1.Visible = False

        Finally
            ' Restores the culture saved at the start, so the rest of the application keeps its
            ' regional formatting.
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub
    ''' <summary>
    ''' Runs an UPDATE whose ?archivo placeholder receives Data, on a freshly reopened dbCon3. It
    ''' returns the affected row count as text: "1" when the WHERE id matched one row, "0" when it
    ''' matched none. Errors are passed to Form1.insertar_notificacion and their message is
    ''' returned. The Finally closes dbCon3, so no caller may hold a reader or need an open dbCon3
    ''' across this call.
    ''' </summary>
    Public Function UpdateBD(ByVal Sql As String, ByVal Data() As Byte) As String

        Try

            ' Closing before opening lets repeated calls open the connection without first
            ' checking its state.
            If Not dbCon3 Is Nothing Then dbCon3.Close()
            dbCon3.Open()

            Dim cmd As MySqlCommand = New MySqlCommand(Sql, dbCon3)
            cmd.Parameters.AddWithValue("?archivo", Data)
            Return cmd.ExecuteNonQuery.ToString

        Catch ex As Exception
            Form1.insertar_notificacion("Error actualizando imagen Desc. error: " & ex.ToString)
            Return ex.Message

        Finally
            dbCon3.Close()

        End Try

    End Function
    ''' <summary>
    ''' Reads the whole file at Path into a new byte array. A file of 2048 bytes gives an array with
    ''' upper bound 2047, because VB array declarations take the upper bound rather than the length.
    ''' If the file is missing or unreadable, the Catch falls through and the function returns
    ''' Nothing.
    ''' </summary>
    Public Function imagen_Bytes(ByVal Path As String) As Byte()

        Dim FILE_NAME As String = Path
        Try
            Dim LStreamReader As IO.FileStream = New IO.FileStream(FILE_NAME, System.IO.FileMode.Open, IO.FileAccess.Read)
            Dim LBinaryReader(LStreamReader.Length - 1) As Byte
            ' A single Read call fills the array, and the stream is then closed.
            LStreamReader.Read(LBinaryReader, 0, LStreamReader.Length)
            LStreamReader.Close()
            Return LBinaryReader
        Catch ex As Exception

        Finally

        End Try

    End Function
    ''' <summary>
    ''' Writes Bin to a file in c:\infoDtpv\img_temp under nombre and displays it in picture. The
    ''' Catch swallows every error, so callers notice a failure only when imagen_Bytes then finds no
    ''' file.
    ''' </summary>
    Public Sub Bytes_imagen(ByVal Bin As Byte(), ByVal nombre As String, ByVal picture As PictureBox)

        Dim F As IO.FileStream
        Dim FILE_NAME As String = "c:\infoDtpv\img_temp\" & nombre
        Try
            ' FileMode.CreateNew throws if the file already exists, so any earlier copy is deleted
            ' first.
            If IO.File.Exists(FILE_NAME) Then IO.File.Delete(FILE_NAME)
            Dim LStreamWriter As IO.FileStream = New IO.FileStream(FILE_NAME, IO.FileMode.CreateNew)
            LStreamWriter.Write(Bin, 0, Bin.Length)
            LStreamWriter.Close()
            LStreamWriter = Nothing
            ' picture.Load reads the file from disk, so the displayed image is the file just
            ' written.
            picture.Load(FILE_NAME)

            If F IsNot Nothing Then F.Close()
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Cancelling every close request keeps the form and its fields alive; Button2 and Button3 hide
    ''' it instead.
    ''' </summary>
    Private Sub COPIA_SEGURIDAD_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
    End Sub

    Private Sub COPIA_SEGURIDAD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Hides the form without disposing it.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Same as Button3: the form is hidden and can be shown again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub


    Private Sub Panel2_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub
End Class
