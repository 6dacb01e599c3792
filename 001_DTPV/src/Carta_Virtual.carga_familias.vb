' Loads the menu families of the current page from MySQL into nine fixed family buttons, handles
' clicks on the first two, and creates two scratch tables for the current ticket.
' actualizar_familias fills hidden labels for each slot (id, group, single-charge flag and price),
' and the click handlers read those labels to add a charge line and load that family's articles.
' Every method uses the shared Form1.dbCon connection, closing it before opening it and again when
' done. reintento names its tables from the terminal, session and ticket labels, so those labels
' must already hold real values.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Printing
Imports System.Management
Partial Public Class Carta_Virtual
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the line table and the scan table for the ticket shown on the form. It can be called
    ''' again: when a table already exists, its CREATE throws, the empty Catch swallows the error,
    ''' and the ALTERs after it are skipped.
    ''' </summary>
    Public Sub reintento()
        ' "---" and "----" are the placeholders shown when no ticket is open. If any one of the
        ' three labels still shows either placeholder, no table is created.
        Dim sin_ticket As Boolean = Nticket.Text = "---" Or Nsesion.Text = "---" Or Ntpv.Text = "---" Or Nticket.Text = "----" Or Nsesion.Text = "----" Or Ntpv.Text = "----"
        If sin_ticket = True Then

        Else
            ' For example, terminal 2, session 15 and ticket 7 give temp_linea_2_15_7, so each
            ' open ticket gets its own table.
            Dim temp_linea As String = "temp_linea_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
            ' The connection is closed before it is opened because Open on a connection that is
            ' already open throws.
            If Form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()
            Try
                ' The table starts with only the auto-increment key. Each data column is added by
                ' a separate ALTER after it.
                Dim consulta As String = "CREATE TABLE `" & Form1.nbd.Text & "`.`" & temp_linea & "` (  `id` int(11) NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"
                Dim comm As New MySqlCommand()
                comm.CommandText = consulta
                comm.CommandType = CommandType.Text
                comm.Connection = Form1.dbCon
                comm.ExecuteNonQuery()
                ' Every column is varchar with default 0, so codes, quantities and amounts are
                ' stored as text and must be converted by whoever reads them.
                consulta = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & temp_linea & "` ADD COLUMN `Cod_Articulo`  varchar(10) NULL DEFAULT 0;"
                comm = New MySqlCommand()
                comm.CommandText = consulta
                comm.CommandType = CommandType.Text
                comm.Connection = Form1.dbCon
                comm.ExecuteNonQuery()
                consulta = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & temp_linea & "` ADD COLUMN `Articulo`  varchar(30) NULL DEFAULT 0;"
                comm = New MySqlCommand()
                comm.CommandText = consulta
                comm.CommandType = CommandType.Text
                comm.Connection = Form1.dbCon
                comm.ExecuteNonQuery()
                consulta = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & temp_linea & "` ADD COLUMN `Cant` varchar(10) NULL DEFAULT 0;"
                comm = New MySqlCommand()
                comm.CommandText = consulta
                comm.CommandType = CommandType.Text
                comm.Connection = Form1.dbCon
                comm.ExecuteNonQuery()
                consulta = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & temp_linea & "` ADD COLUMN `Importe` varchar(10) NULL DEFAULT 0;"
                comm = New MySqlCommand()
                comm.CommandText = consulta
                comm.CommandType = CommandType.Text
                comm.Connection = Form1.dbCon
                comm.ExecuteNonQuery()
                consulta = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & temp_linea & "` ADD COLUMN `grupo` varchar(5) NULL DEFAULT 0;"
                comm = New MySqlCommand()
                comm.CommandText = consulta
                comm.CommandType = CommandType.Text
                comm.Connection = Form1.dbCon
                comm.ExecuteNonQuery()
            Catch
            End Try
            ' The connection is closed after the line table, then reopened for the scan table.
            ' This keeps the open-then-close pattern of each block.
            Form1.dbCon.Close()
            ' The scan table uses the same terminal_session_ticket suffix as the line table, so
            ' the two tables for one ticket share a suffix.
            Dim temp_scan As String = "temp_scan_" & Ntpv.Text & "_" & Nsesion.Text & "_" & Nticket.Text
            If Form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()
            Try
                Dim consulta As String = "CREATE TABLE `" & Form1.nbd.Text & "`.`" & temp_scan & "` (  `id` int(11) NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"
                Dim comm As New MySqlCommand()
                comm.CommandText = consulta
                comm.CommandType = CommandType.Text
                comm.Connection = Form1.dbCon
                comm.ExecuteNonQuery()
                ' In this table the code is `Cod` and the quantity is lowercase `cant`. These
                ' names differ from the line table's `Cod_Articulo` and `Cant`, so queries must
                ' match each table's own spelling.
                consulta = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & temp_scan & "` ADD COLUMN `Cod`  varchar(10) NULL DEFAULT 0;"
                comm = New MySqlCommand()
                comm.CommandText = consulta
                comm.CommandType = CommandType.Text
                comm.Connection = Form1.dbCon
                comm.ExecuteNonQuery()
                consulta = "ALTER TABLE `" & Form1.nbd.Text & "`.`" & temp_scan & "` ADD COLUMN `cant`  varchar(30) NULL DEFAULT 0;"
                comm = New MySqlCommand()
                comm.CommandText = consulta
                comm.CommandType = CommandType.Text
                comm.Connection = Form1.dbCon
                comm.ExecuteNonQuery()
            Catch
            End Try
            ' The connection is left closed, the same way every method here leaves it.
            Form1.dbCon.Close()

        End If
    End Sub
    ''' <summary>
    ''' Reacts to a click on family slot 1, using the id, group and charge labels that
    ''' actualizar_familias filled for that slot.
    ''' </summary>
    Private Sub fam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam1.Click
        ' When the family has the single-charge flag, a ticket line for the family itself is added
        ' first and Pu is shown. Otherwise Pu is hidden.
        If t_pu1.Text = "1" Then
            Pu.Visible = True
            ' The code is "fcu" plus the family id, and the quantity is "1". The amount relies on
            ' late-bound conversion: imp_pu1 "4" plus 0 gives 4, and "1" times 4 gives 4. A
            ' non-numeric price makes this line throw.
            añadir_linea("fcu" & idfam1.Text, fam1.Text, "1", "1" * (imp_pu1.Text + 0), grupo_f1.Text)
        Else
            Pu.Visible = False
        End If
        ' Choosing a family always restarts its articles at page one.
        Npagart.Text = "1"
        ' grupo is set here from grupo_f1, after the charge line has already taken its group from
        ' the same label.
        grupo.Text = grupo_f1.Text
        ' On page one there is no previous article page, so the back button is disabled and the
        ' next-page button is enabled.
        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If

        sigart.Enabled = True

        ' The family id from the hidden label decides which articles are shown next.
        actualizar_articulos(idfam1.Text)

    End Sub
    ''' <summary>
    ''' Same flow as fam1_Click, but for slot 2 and its labels.
    ''' </summary>
    Private Sub fam2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam2.Click
        If t_pu2.Text = "1" Then
            Pu.Visible = True
            ' The charge line is added before grupo.Text is set from grupo_f2, so it takes its
            ' group directly from grupo_f2.
            añadir_linea("fcu" & idfam2.Text, fam2.Text, "1", "1" * (imp_pu2.Text + 0), grupo_f2.Text)
        Else
            Pu.Visible = False
        End If
        ' Article paging restarts at page one, as in fam1_Click.
        Npagart.Text = "1"

        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If
        grupo.Text = grupo_f2.Text
        sigart.Enabled = True

        actualizar_articulos(idfam2.Text)

    End Sub
    ''' <summary>
    ''' Fills the family buttons for the page in Npagfam. Rows come from the familias table, and
    ''' each row's posicion column chooses which of the nine slots it fills.
    ''' </summary>
    Private Sub actualizar_familias()
        ' reset_familias runs first. Each slot is then set only when a row names its position.
        reset_familias()
        Dim corr As Boolean = True
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim carta_virtual_familias As IDataReader
        Try

        Catch ex As MySqlException
            MsgBox(ex.Message)
            Form1.gestion_de_error(ex.Message)
            corr = False
        End Try
        ' The page number is passed as a parameter rather than joined into the SQL text.
        Dim comm As New MySqlCommand
        comm.Connection = Form1.dbCon
        comm.CommandText = "SELECT * FROM `familias` WHERE pagina = @pagina;"
        comm.Parameters.AddWithValue("@pagina", Npagfam.Text)
        comm.CommandType = CommandType.Text
        ' The reader holds Form1.dbCon until the Finally block closes it. Any code that uses the
        ' same connection during the loop would find it busy.
        carta_virtual_familias = comm.ExecuteReader
        Try
        ' If two rows share a posicion, the later one overwrites the slot. A posicion other than
        ' "1" to "9" matches no Case and is ignored.
        While carta_virtual_familias.Read
            Dim arraybytes As Byte()
            Dim posicion As String = carta_virtual_familias.Item("posicion")
            Select Case posicion
                Case "1"
                    fam1.Text = carta_virtual_familias.Item("descripcion")
                    Try
                        ' When imagen is null or not a byte array, the cast throws and the empty
                        ' Catch leaves the button's current image unchanged.
                        arraybytes = DirectCast(carta_virtual_familias.Item("imagen"), Byte())
                        ' Form1.Bytes_imagen puts the picture into PictureBox1, which serves as
                        ' scratch space. The button then takes PictureBox1.Image, so all slots
                        ' pass through the same box one after another.
                        Form1.Bytes_imagen(arraybytes, carta_virtual_familias.Item("filename"), Me.PictureBox1)
                        fam1.Image = PictureBox1.Image
                    Catch

                    End Try
                    Try
                        ' A missing group is tolerated, and grupo_f1 keeps its previous text.
                        grupo_f1.Text = carta_virtual_familias.Item("grupo")
                    Catch ex2 As Exception

                    End Try
                    ' The id is read outside any Try. If it cannot be converted, the exception
                    ' leaves the loop through Finally, fam1 stays as it was, and later rows are
                    ' not loaded.
                    idfam1.Text = carta_virtual_familias.Item("id")
                    ' The button is made visible only after its id label is set, so the click
                    ' handler never sees a visible slot without an id.
                    fam1.Visible = True
                    Try
                        ' The price is copied only when cobro_unico is "1". Otherwise imp_pu1
                        ' keeps its earlier text, which fam1_Click ignores because t_pu1 is not
                        ' "1".
                        t_pu1.Text = carta_virtual_familias.Item("cobro_unico") : If t_pu1.Text = "1" Then imp_pu1.Text = carta_virtual_familias.Item("precio_c_iva")
                    Catch

                    End Try
                ' Slots 2 to 9 repeat the slot 1 steps with their own button and labels.
                Case "2"
                    fam2.Text = carta_virtual_familias.Item("descripcion")
                    Try
                        arraybytes = DirectCast(carta_virtual_familias.Item("imagen"), Byte())
                        Form1.Bytes_imagen(arraybytes, carta_virtual_familias.Item("filename"), Me.PictureBox1)
                        fam2.Image = PictureBox1.Image
                    Catch

                    End Try
                    Try
                        grupo_f2.Text = carta_virtual_familias.Item("grupo")
                    Catch ex2 As Exception

                    End Try
                    idfam2.Text = carta_virtual_familias.Item("id")
                    fam2.Visible = True
                    Try
                        t_pu2.Text = carta_virtual_familias.Item("cobro_unico") : If t_pu2.Text = "1" Then imp_pu2.Text = carta_virtual_familias.Item("precio_c_iva")
                    Catch

                    End Try
                Case "3"
                    fam3.Text = carta_virtual_familias.Item("descripcion")
                    Try
                        arraybytes = DirectCast(carta_virtual_familias.Item("imagen"), Byte())
                        Form1.Bytes_imagen(arraybytes, carta_virtual_familias.Item("filename"), Me.PictureBox1)
                        fam3.Image = PictureBox1.Image
                    Catch

                    End Try
                    Try
                        grupo_f3.Text = carta_virtual_familias.Item("grupo")
                    Catch ex2 As Exception

                    End Try
                    idfam3.Text = carta_virtual_familias.Item("id")
                    fam3.Visible = True
                    Try
                        t_pu3.Text = carta_virtual_familias.Item("cobro_unico") : If t_pu3.Text = "1" Then imp_pu3.Text = carta_virtual_familias.Item("precio_c_iva")
                    Catch

                    End Try
                Case "4"
                    fam4.Text = carta_virtual_familias.Item("descripcion")
                    Try
                        arraybytes = DirectCast(carta_virtual_familias.Item("imagen"), Byte())
                        Form1.Bytes_imagen(arraybytes, carta_virtual_familias.Item("filename"), Me.PictureBox1)
                        fam4.Image = PictureBox1.Image
                    Catch

                    End Try
                    Try
                        grupo_f4.Text = carta_virtual_familias.Item("grupo")
                    Catch ex2 As Exception

                    End Try
                    idfam4.Text = carta_virtual_familias.Item("id")
                    fam4.Visible = True
                    Try
                        t_pu4.Text = carta_virtual_familias.Item("cobro_unico") : If t_pu4.Text = "1" Then imp_pu4.Text = carta_virtual_familias.Item("precio_c_iva")
                    Catch

                    End Try
                Case "5"
                    fam5.Text = carta_virtual_familias.Item("descripcion")
                    Try
                        arraybytes = DirectCast(carta_virtual_familias.Item("imagen"), Byte())
                        Form1.Bytes_imagen(arraybytes, carta_virtual_familias.Item("filename"), Me.PictureBox1)
                        fam5.Image = PictureBox1.Image
                    Catch

                    End Try
                    Try
                        grupo_f5.Text = carta_virtual_familias.Item("grupo")
                    Catch ex2 As Exception

                    End Try
                    idfam5.Text = carta_virtual_familias.Item("id")
                    fam5.Visible = True
                    Try
                        t_pu5.Text = carta_virtual_familias.Item("cobro_unico") : If t_pu5.Text = "1" Then imp_pu5.Text = carta_virtual_familias.Item("precio_c_iva")
                    Catch

                    End Try
                Case "6"
                    fam6.Text = carta_virtual_familias.Item("descripcion")
                    Try
                        arraybytes = DirectCast(carta_virtual_familias.Item("imagen"), Byte())
                        Form1.Bytes_imagen(arraybytes, carta_virtual_familias.Item("filename"), Me.PictureBox1)
                        fam6.Image = PictureBox1.Image
                    Catch

                    End Try
                    Try
                        grupo_f6.Text = carta_virtual_familias.Item("grupo")
                    Catch ex2 As Exception

                    End Try
                    idfam6.Text = carta_virtual_familias.Item("id")
                    fam6.Visible = True
                    Try
                        t_pu6.Text = carta_virtual_familias.Item("cobro_unico") : If t_pu6.Text = "1" Then imp_pu6.Text = carta_virtual_familias.Item("precio_c_iva")
                    Catch

                    End Try
                Case "7"
                    fam7.Text = carta_virtual_familias.Item("descripcion")
                    Try
                        arraybytes = DirectCast(carta_virtual_familias.Item("imagen"), Byte())
                        Form1.Bytes_imagen(arraybytes, carta_virtual_familias.Item("filename"), Me.PictureBox1)
                        fam7.Image = PictureBox1.Image
                    Catch

                    End Try
                    Try
                        grupo_f7.Text = carta_virtual_familias.Item("grupo")
                    Catch ex2 As Exception

                    End Try
                    idfam7.Text = carta_virtual_familias.Item("id")
                    fam7.Visible = True
                    Try
                        t_pu7.Text = carta_virtual_familias.Item("cobro_unico") : If t_pu7.Text = "1" Then imp_pu7.Text = carta_virtual_familias.Item("precio_c_iva")
                    Catch

                    End Try
                Case "8"
                    fam8.Text = carta_virtual_familias.Item("descripcion")
                    Try
                        arraybytes = DirectCast(carta_virtual_familias.Item("imagen"), Byte())
                        Form1.Bytes_imagen(arraybytes, carta_virtual_familias.Item("filename"), Me.PictureBox1)
                        fam8.Image = PictureBox1.Image
                    Catch

                    End Try
                    Try
                        grupo_f8.Text = carta_virtual_familias.Item("grupo")
                    Catch ex2 As Exception

                    End Try
                    idfam8.Text = carta_virtual_familias.Item("id")
                    fam8.Visible = True
                    Try
                        t_pu8.Text = carta_virtual_familias.Item("cobro_unico") : If t_pu8.Text = "1" Then imp_pu8.Text = carta_virtual_familias.Item("precio_c_iva")
                    Catch

                    End Try
                Case "9"
                    fam9.Text = carta_virtual_familias.Item("descripcion")
                    Try
                        arraybytes = DirectCast(carta_virtual_familias.Item("imagen"), Byte())
                        Form1.Bytes_imagen(arraybytes, carta_virtual_familias.Item("filename"), Me.PictureBox1)
                        fam9.Image = PictureBox1.Image
                    Catch

                    End Try
                    Try
                        grupo_f9.Text = carta_virtual_familias.Item("grupo")
                    Catch ex2 As Exception

                    End Try
                    idfam9.Text = carta_virtual_familias.Item("id")
                    fam9.Visible = True
                    Try
                        t_pu9.Text = carta_virtual_familias.Item("cobro_unico") : If t_pu9.Text = "1" Then imp_pu9.Text = carta_virtual_familias.Item("precio_c_iva")
                    Catch

                    End Try
            End Select

        End While
        Finally
        ' The reader is closed before the connection, also when a row throws. Closing the
        ' connection while the reader is still open would leave the reader pointing at a closed
        ' connection.
        carta_virtual_familias.Close()
        ' Only the reference is cleared. The reader was already closed on the line above.
        carta_virtual_familias = Nothing
        ' The shared connection is closed even when a row throws, so the next method that opens it
        ' does not find it left open.
        Form1.dbCon.Close()
        End Try
    End Sub
End Class
