' Fills this form's ingredient buttons from the positions selected in the datosarttemp form.
' actualizar_ventcomb first runs reset_articulos and copies seventeen combo box indexes into the
' ingpos text boxes. It then opens one of two MySQL connections held by Form1 and looks up one
' ingredientes row per position. Each row found supplies a button's caption, image and stored id,
' and makes that button visible. The connection chosen at the start is closed again in the Finally
' block. art34 only hides the form, so its controls keep their state until the next refresh.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Management
Imports KNet.Wpf.SlideKeyboard
Imports MySql.Data.MySqlClient

Partial Public Class ventcomb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes the seventeen art buttons for the current selections in datosarttemp. All
    ''' positions share one command object and are handled in order 1 to 17.
    ''' </summary>
    Public Sub actualizar_ventcomb()
        ' Runs first because the lookups below only overwrite buttons whose row is found. Any
        ' button without a match keeps whatever reset_articulos left on it.
        reset_articulos()

        ' SelectedIndex is an Integer, so Text receives its string form: index 3 gives "3", and a
        ' combo box with nothing selected gives "-1". That string is later bound as @id, so the
        ' index value itself is what gets matched against the id column.
        ingpos1.Text = datosarttemp.ComboBox3.SelectedIndex
        ingpos2.Text = datosarttemp.ComboBox4.SelectedIndex
        ingpos3.Text = datosarttemp.ComboBox5.SelectedIndex
        ingpos4.Text = datosarttemp.ComboBox6.SelectedIndex
        ingpos5.Text = datosarttemp.ComboBox7.SelectedIndex
        ingpos6.Text = datosarttemp.ComboBox8.SelectedIndex
        ingpos7.Text = datosarttemp.ComboBox9.SelectedIndex
        ingpos8.Text = datosarttemp.ComboBox10.SelectedIndex
        ingpos9.Text = datosarttemp.ComboBox11.SelectedIndex
        ' From position 10 on, the mapping runs backwards through the combo boxes: ingpos10 reads
        ' ComboBox20 and ingpos17 reads ComboBox13. Changing the layout of datosarttemp means
        ' checking this order.
        ingpos10.Text = datosarttemp.ComboBox20.SelectedIndex
        ingpos11.Text = datosarttemp.ComboBox19.SelectedIndex
        ingpos12.Text = datosarttemp.ComboBox18.SelectedIndex
        ingpos13.Text = datosarttemp.ComboBox17.SelectedIndex
        ingpos14.Text = datosarttemp.ComboBox16.SelectedIndex
        ingpos15.Text = datosarttemp.ComboBox15.SelectedIndex
        ingpos16.Text = datosarttemp.ComboBox14.SelectedIndex
        ingpos17.Text = datosarttemp.ComboBox13.SelectedIndex

        'IMÁGENES ARTICULOS SECCION INGREDIENTES
        Dim sentencia2 As New MySqlCommand, rd2 As IDataReader, btm() As Byte
        ' Chooses dbCon6 only when all of these hold: the server name is none of the three listed
        ' spellings of localhost, op_vent is "1", and server2 is filled in. Anything else falls
        ' back to dbCon. VB's And evaluates every operand, so all parts are read each time. The
        ' same test is repeated in the Finally block, so both copies must change together.
        If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_vent = "1" And Form1.server2.Text <> "" Then
            ' Closing first keeps the Open below from failing on a connection left open elsewhere,
            ' because an ADO.NET connection throws when Open is called while it is already open.
            If Not Form1.dbCon6 Is Nothing Then Form1.dbCon6.Close()
            Form1.dbCon6.Open()
            sentencia2.Connection = Form1.dbCon6
            ' The light cyan background tells the user that the lookups came through dbCon6.
            Me.BackColor = Color.LightCyan
        Else
            ' Same close-then-open step as above, applied to the default connection.
            If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
            Form1.dbCon.Open()
            sentencia2.Connection = Form1.dbCon
            ' A white background marks the default dbCon connection.
            Me.BackColor = Color.White
        End If
        ' Everything that uses the open connection sits inside this Try, so the Finally block
        ' closes the connection even when a query or a field conversion throws. Open itself runs
        ' before the Try.
        Try
        ' Each of the seventeen blocks has this same shape and differs only in which ingpos, art
        ' and idart controls it uses.
        If ingpos1.Text <> "" Then
            ' The query is parameterized, so the position string is passed as data and never
            ' spliced into the SQL text.
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            ' The command object is reused for every position. Clearing drops the previous @id;
            ' without it, a second parameter with the same name would be added.
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos1.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            ' If several rows share the id, each one overwrites the button in turn and the last
            ' row read wins. If none match, the loop body never runs and the button is left as it
            ' was.
            Do While rd2.Read()
                art1.Text = rd2("descripcion")
                ' The image column is read as a byte array and decoded by Form1.Bytes_imagen into
                ' PictureBox1, which serves as a shared scratch control for every position before
                ' the picture is copied to the button. If the image is missing or cannot be
                ' converted, the empty Catch skips it, and the caption, visibility and id are
                ' still set.
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art1.Image = PictureBox1.Image
                Catch
                End Try
                ' Visibility and the stored id are set only for rows actually returned.
                art1.Visible = True
                ' Stores the row's id as text in idart1, next to the caption shown on art1.
                idart1.Text = rd2("id")
            Loop
            ' The reader must be closed before the next ExecuteReader on the same connection,
            ' because a MySQL connection allows only one open reader at a time.
            rd2.Close()
            ' Setting rd2 to Nothing stops the Finally block from closing it a second time. If a
            ' later block throws while its reader is open, rd2 still refers to that reader, and
            ' Finally closes it.
            rd2 = Nothing
        Else

        End If

        ' Positions 2 to 17 repeat the steps of position 1 with their own controls.
        If ingpos2.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos2.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art2.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art2.Image = PictureBox1.Image
                Catch
                End Try
                art2.Visible = True
                idart2.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos3.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos3.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art3.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art3.Image = PictureBox1.Image
                Catch
                End Try
                art3.Visible = True
                idart3.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos4.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos4.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art4.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art4.Image = PictureBox1.Image
                Catch
                End Try
                art4.Visible = True
                idart4.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos5.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos5.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art5.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art5.Image = PictureBox1.Image
                Catch
                End Try
                art5.Visible = True
                idart5.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos6.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos6.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art6.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art6.Image = PictureBox1.Image
                Catch
                End Try
                art6.Visible = True
                idart6.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos7.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos7.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art7.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art7.Image = PictureBox1.Image
                Catch
                End Try
                art7.Visible = True
                idart7.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos8.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos8.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art8.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art8.Image = PictureBox1.Image
                Catch
                End Try
                art8.Visible = True
                idart8.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos9.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos9.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art9.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art9.Image = PictureBox1.Image
                Catch
                End Try
                art9.Visible = True
                idart9.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        ' Position 10 uses the value copied from ComboBox20, the first of the reversed mappings.
        If ingpos10.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos10.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art10.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art10.Image = PictureBox1.Image
                Catch
                End Try
                art10.Visible = True
                idart10.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos11.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos11.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art11.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art11.Image = PictureBox1.Image
                Catch
                End Try
                art11.Visible = True
                idart11.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos12.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos12.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art12.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art12.Image = PictureBox1.Image
                Catch
                End Try
                art12.Visible = True
                idart12.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos13.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos13.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art13.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art13.Image = PictureBox1.Image
                Catch
                End Try
                art13.Visible = True
                idart13.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos14.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos14.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art14.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art14.Image = PictureBox1.Image
                Catch
                End Try
                art14.Visible = True
                idart14.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos15.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos15.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art15.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art15.Image = PictureBox1.Image
                Catch
                End Try
                art15.Visible = True
                idart15.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        If ingpos16.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos16.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art16.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art16.Image = PictureBox1.Image
                Catch
                End Try
                art16.Visible = True
                idart16.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If

        ' Position 17 is the last lookup; the Finally block follows it.
        If ingpos17.Text <> "" Then
            sentencia2.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            sentencia2.Parameters.Clear()
            sentencia2.Parameters.AddWithValue("@id", ingpos17.Text)
            sentencia2.CommandType = CommandType.Text
            rd2 = sentencia2.ExecuteReader()
            Do While rd2.Read()
                art17.Text = rd2("descripcion")
                Try
                    btm = rd2("imagen")
                    Form1.Bytes_imagen(btm, rd2("id"), PictureBox1)
                    art17.Image = PictureBox1.Image
                Catch
                End Try
                art17.Visible = True
                idart17.Text = rd2("id")
            Loop
            rd2.Close()
            rd2 = Nothing
        Else

        End If
        Finally
        ' Closes a reader left open when an exception interrupted one of the blocks. After a
        ' normal run, rd2 is already Nothing here.
        If rd2 IsNot Nothing Then rd2.Close()
        ' Re-evaluates the connection test from the start of the method so that the connection
        ' closed is the same one that was opened.
        If Form1.server.Text <> "Localhost" And Form1.server.Text <> "localhost" And Form1.server.Text <> "LOCALHOST" And My.Settings.op_vent = "1" And Form1.server2.Text <> "" Then
            Form1.dbCon6.Close()
        Else
            Form1.dbCon.Close()
        End If
        End Try

    End Sub
    
    ''' <summary>
    ''' Load fires only the first time the form is shown, not on later showings after a Hide.
    ''' </summary>
    Private Sub ventcomb_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Gives the tpv form's quantity box a default of "1" only when it is empty, so a quantity
        ' already entered is kept.
        If tpv.cantidad.Text = "" Then tpv.cantidad.Text = "1"
    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, so the instance and its buttons survive and the next
    ''' showing reuses them. Their contents change only when actualizar_ventcomb runs again.
    ''' </summary>
    Private Sub art34_Click_1(sender As System.Object, e As System.EventArgs) Handles art34.Click
        Me.Hide()
    End Sub

End Class
