' Fills a grid of seventeen position buttons with the description and picture of rows from the
' ingredientes table in MySQL. actualizar_ventcomb copies seventeen combo box selections from
' alta_articulo into the ingpos fields and resets every button. It then opens the connection
' shared through Form1 and runs one parameterised query per non-empty field, reusing a single
' command object. Picture bytes go through Form1.Bytes_imagen into PictureBox1, whose image is
' then copied onto the matching button. Clicking a position button writes its number into pos, and
' two buttons hide the form instead of closing it.
Imports MySql.Data.MySqlClient
Public Class posventcomb
    ''' <summary>
    ''' Hide keeps this form instance and its filled buttons in memory, so their state is still
    ''' there when the form is shown again; Close would dispose a non-modal form.
    ''' </summary>
    Private Sub art34_Click(sender As Object, e As EventArgs) Handles art34.Click
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Each position button writes its own slot number into pos as text: art1 gives "1", art17
    ''' gives "17". The number matches the N of that button's ingposN field and of its reset label
    ''' "Posicion N".
    ''' </summary>
    Private Sub art1_Click(sender As Object, e As EventArgs) Handles art1.Click
        pos.Text = "1"
    End Sub
    Private Sub art2_Click(sender As Object, e As EventArgs) Handles art2.Click
        pos.Text = "2"
    End Sub
    Private Sub art3_Click(sender As Object, e As EventArgs) Handles art3.Click
        pos.Text = "3"
    End Sub
    Private Sub art4_Click(sender As Object, e As EventArgs) Handles art4.Click
        pos.Text = "4"
    End Sub
    Private Sub art5_Click(sender As Object, e As EventArgs) Handles art5.Click
        pos.Text = "5"
    End Sub
    Private Sub art6_Click(sender As Object, e As EventArgs) Handles art6.Click
        pos.Text = "6"
    End Sub
    Private Sub art7_Click(sender As Object, e As EventArgs) Handles art7.Click
        pos.Text = "7"
    End Sub
    Private Sub art8_Click(sender As Object, e As EventArgs) Handles art8.Click
        pos.Text = "8"
    End Sub
    Private Sub art9_Click(sender As Object, e As EventArgs) Handles art9.Click
        pos.Text = "9"
    End Sub
    Private Sub art10_Click(sender As Object, e As EventArgs) Handles art10.Click
        pos.Text = "10"
    End Sub
    Private Sub art11_Click(sender As Object, e As EventArgs) Handles art11.Click
        pos.Text = "11"
    End Sub
    Private Sub art12_Click(sender As Object, e As EventArgs) Handles art12.Click
        pos.Text = "12"
    End Sub
    Private Sub art13_Click(sender As Object, e As EventArgs) Handles art13.Click
        pos.Text = "13"
    End Sub
    Private Sub art14_Click(sender As Object, e As EventArgs) Handles art14.Click
        pos.Text = "14"
    End Sub
    Private Sub art15_Click(sender As Object, e As EventArgs) Handles art15.Click
        pos.Text = "15"
    End Sub
    Private Sub art16_Click(sender As Object, e As EventArgs) Handles art16.Click
        pos.Text = "16"
    End Sub
    Private Sub art17_Click(sender As Object, e As EventArgs) Handles art17.Click
        pos.Text = "17"
    End Sub


    ''' <summary>
    ''' Same effect as art34: the form is hidden, not closed, so the buttons keep what the last
    ''' refresh put on them.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Hide()

    End Sub

    
    Private Sub posventcomb_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Refills all seventeen buttons from the current combo selections of alta_articulo, so it must
    ''' run after those selections change, because the buttons otherwise keep the results of the
    ''' previous call. Form1.dbCon must already refer to a connection object, and on a normal return
    ''' the method leaves it closed.
    ''' </summary>
    Public Sub actualizar_ventcomb()

        ' SelectedIndex is an Integer turned into text, so the field holds the zero-based position
        ' of the chosen item, for example "2" for the third entry or "-1" with nothing selected.
        ' That number, not the item's text, later becomes @id in the query.
        ingpos1.Text = alta_articulo.ComboBox3.SelectedIndex
        ingpos2.Text = alta_articulo.ComboBox4.SelectedIndex
        ingpos3.Text = alta_articulo.ComboBox5.SelectedIndex
        ingpos4.Text = alta_articulo.ComboBox6.SelectedIndex
        ingpos5.Text = alta_articulo.ComboBox7.SelectedIndex
        ingpos6.Text = alta_articulo.ComboBox8.SelectedIndex
        ingpos7.Text = alta_articulo.ComboBox9.SelectedIndex
        ingpos8.Text = alta_articulo.ComboBox10.SelectedIndex
        ingpos9.Text = alta_articulo.ComboBox11.SelectedIndex
        ' From the tenth field on, the combo numbers run backwards: ingpos10 takes ComboBox20 and
        ' ingpos17 takes ComboBox13. Keep this pairing when adding or moving slots.
        ingpos10.Text = alta_articulo.ComboBox20.SelectedIndex
        ingpos11.Text = alta_articulo.ComboBox19.SelectedIndex
        ingpos12.Text = alta_articulo.ComboBox18.SelectedIndex
        ingpos13.Text = alta_articulo.ComboBox17.SelectedIndex
        ingpos14.Text = alta_articulo.ComboBox16.SelectedIndex
        ingpos15.Text = alta_articulo.ComboBox15.SelectedIndex
        ingpos16.Text = alta_articulo.ComboBox14.SelectedIndex
        ingpos17.Text = alta_articulo.ComboBox13.SelectedIndex

        ' Every button starts again as designed ("Posicion N", no picture), so a slot with no
        ' matching row shows no ingredient from an earlier fill.
        Dim n As Integer = 0
        ' The array order fixes the numbering, because n is raised before use: art1 gets "Posicion
        ' 1" and art17 gets "Posicion 17". Visible is not touched here, so a button hidden earlier
        ' stays hidden unless a row is found for it.
        For Each boton As Button In New Button() {art1, art2, art3, art4, art5, art6, art7, art8, art9, art10, art11, art12, art13, art14, art15, art16, art17}
            n += 1
            boton.Text = "Posicion " & n
            boton.Image = Nothing
        Next

        ' conectado records whether Open succeeded. The Catch only handles MySqlException, so
        ' other exception types raised by Open reach the caller.
        Dim conectado As Boolean = True
        ' The connection is shared through Form1, so it may still be open from other code. Closing
        ' it first means Open always starts from a closed connection, since opening a connection
        ' that is already open throws.
        If Form1.dbCon IsNot Nothing Then Form1.dbCon.Close()
        Try
            Form1.dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            conectado = False
        End Try
        ' Returning here skips every lookup, so after a failed Open the buttons show only the
        ' plain "Posicion N" labels from the reset.
        If Not conectado Then Exit Sub
        ' One command object serves all seventeen lookups. Each block replaces its text and
        ' parameters before running it.
        Dim instruccion_sql As New MySqlCommand
        instruccion_sql.Connection = Form1.dbCon

        ' The query is skipped only for an empty field. Because the field was just filled from an
        ' Integer, it holds digits, "-1" included, and the query then looks for a row whose id
        ' equals that number.
        If Not ingpos1.Text = "" Then
          
            ' The id is bound through @id, so the value travels as a parameter and is not spliced
            ' into the SQL text.
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            ' AddWithValue passes the field's String, so the id column is compared with text such
            ' as "4", and the server does the conversion.
            instruccion_sql.Parameters.AddWithValue("@id", ingpos1.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            ' The reader is forward-only: each Read moves to the next row and returns False after
            ' the last one.
            datos = instruccion_sql.ExecuteReader
            ' With no row for the id the loop body never runs, and the button keeps the
            ' "Posicion N" text set above. With several rows the last one wins.
            While (datos.Read())

                ' The description is assigned before the guarded picture code, so it still appears
                ' when the picture cannot be read or shown.
                art1.Text = datos("descripcion")
                Try
                    ' A NULL imagen comes back as DBNull, which cannot be cast to Byte(). The
                    ' empty Catch then leaves the button with no picture but the new
                    ' description.
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    ' Bytes_imagen receives the raw bytes, the stored file name and PictureBox1,
                    ' and the next line reads PictureBox1.Image. PictureBox1 therefore acts as a
                    ' shared scratch control for all seventeen slots.
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    ' The blocks run one after another, so each slot copies its own picture here
                    ' before a later block loads another one into PictureBox1.
                    art1.Image = PictureBox1.Image
                Catch
                End Try
                ' Visible is set only when a row is read, so a slot whose id matches no row keeps
                ' whatever Visible value it had before.
                art1.Visible = True

            End While
            ' The reader must be closed before the next block calls ExecuteReader, because MySQL
            ' Connector/NET allows only one open reader per connection and would otherwise throw.
            datos.Close()
            datos = Nothing
        Else

        End If
        ' This block repeats the first one for ingpos2 and art2. The seventeen blocks differ only
        ' in their field and button, so a change made to one has to be made to all of them.
        If Not ingpos2.Text = "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            ' Clearing is required because the command is reused. Without it, this block would add
            ' a second @id next to the one left from the first block.
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos2.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art2.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    ' If the cast or the decoding throws, the next line is skipped, and art2 gets
                    ' no picture from this row.
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art2.Image = PictureBox1.Image
                Catch
                End Try
                art2.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos3.Text = "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos3.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art3.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art3.Image = PictureBox1.Image
                Catch
                End Try
                art3.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If

        ' Each block is independent, so an empty or unmatched field in one slot does not stop the
        ' later slots from being looked up.
        If Not ingpos4.Text = "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos4.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art4.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art4.Image = PictureBox1.Image
                Catch
                End Try
                art4.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos5.Text = "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos5.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art5.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art5.Image = PictureBox1.Image
                Catch
                End Try
                art5.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos6.Text = "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos6.Text)
            instruccion_sql.CommandType = CommandType.Text
            ' datos is declared inside each If, so every block works only with the reader it
            ' opened itself.
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art6.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art6.Image = PictureBox1.Image
                Catch
                End Try
                art6.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos7.Text = "" Then


            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos7.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art7.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art7.Image = PictureBox1.Image
                Catch
                End Try
                art7.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos8.Text = "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos8.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art8.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art8.Image = PictureBox1.Image
                Catch
                End Try
                art8.Visible = True

            End While
            datos.Close()
            ' Setting the variable to Nothing only drops the reference. It is Close, on the line
            ' before, that frees the connection for the next query.
            datos = Nothing
        Else

        End If
        If Not ingpos9.Text = "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos9.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art9.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art9.Image = PictureBox1.Image
                Catch
                End Try
                art9.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If


        ' ingpos10 was filled from ComboBox20, not ComboBox12, following the reversed pairing at
        ' the top of the method.
        If Not ingpos10.Text = "" Then


            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos10.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art10.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art10.Image = PictureBox1.Image
                Catch
                End Try
                art10.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos11.Text = "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos11.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art11.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art11.Image = PictureBox1.Image
                Catch
                End Try
                art11.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos12.Text = "" Then


            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos12.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art12.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art12.Image = PictureBox1.Image
                Catch
                End Try
                art12.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos13.Text = "" Then


            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos13.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art13.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art13.Image = PictureBox1.Image
                Catch
                End Try
                art13.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos14.Text = "" Then


            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos14.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art14.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art14.Image = PictureBox1.Image
                Catch
                End Try
                art14.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos15.Text = "" Then


            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos15.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art15.Text = datos("descripcion")
                ' When several rows share the id, this body runs once per row. The button ends
                ' with the last row's description but with the picture of the last row whose
                ' picture could be read.
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art15.Image = PictureBox1.Image
                Catch
                End Try
                art15.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        If Not ingpos16.Text = "" Then


            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos16.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art16.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art16.Image = PictureBox1.Image
                Catch
                End Try
                art16.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        ' The last slot reads ingpos17, which was filled from ComboBox13.
        If Not ingpos17.Text = "" Then


            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos17.Text)
            instruccion_sql.CommandType = CommandType.Text
            Dim datos As IDataReader
            datos = instruccion_sql.ExecuteReader
            While (datos.Read())

                art17.Text = datos("descripcion")
                Try
                    Dim img As Byte() = DirectCast(datos("imagen"), Byte())
                    Form1.Bytes_imagen(img, datos("filename"), PictureBox1)
                    art17.Image = PictureBox1.Image
                Catch
                End Try
                art17.Visible = True

            End While
            datos.Close()
            datos = Nothing
        Else

        End If
        ' The connection is closed only after the seventeenth reader is closed. The next call of
        ' this method closes and reopens it at its start.
        Form1.dbCon.Close()
    End Sub

  
End Class
