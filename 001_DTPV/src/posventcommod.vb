Imports MySql.Data.MySqlClient
''' <summary>
''' Dialog that returns a position from 1 to 17 in pos. Every button either writes pos or hides the
''' form, so the caller reads pos.Text after the dialog is hidden. Hide keeps the instance and its
''' control values.
''' </summary>
Public Class posventcommod


    ''' <summary>
    ''' Both this handler and posventcomb_Load below handle MyBase.Load, and both are empty, so
    ''' loading the form does nothing of its own. Within this file, the button texts and pictures
    ''' change only when actualizar_ventcomb is called.
    ''' </summary>
    Private Sub posventcommod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' art34 is the Cancelar button. It clears pos and hides the form, so no position clicked
    ''' before it is returned.
    ''' </summary>
    Private Sub art34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art34.Click
        Me.pos.Text = ""
        Me.Hide()
    End Sub



    ''' <summary>
    ''' Each artN button writes its own number N into pos. The number is fixed by the handler, not
    ''' taken from the ingredient shown on the button.
    ''' </summary>
    Private Sub art1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art1.Click
        ' Each handler overwrites pos.Text rather than adding to it. If several position buttons
        ' are clicked before Aceptar, only the number of the last one clicked is returned.
        Me.pos.Text = "1"
    End Sub

    Private Sub art2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art2.Click
        ' Numbers are written as strings. A caller that needs an Integer must convert pos.Text,
        ' and the empty string that Cancelar leaves has no number to convert.
        Me.pos.Text = "2"
    End Sub

    Private Sub art3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art3.Click
        Me.pos.Text = "3"
    End Sub

    Private Sub art4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art4.Click
        Me.pos.Text = "4"
    End Sub

    Private Sub art5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art5.Click
        Me.pos.Text = "5"
    End Sub

    Private Sub art6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art6.Click
        Me.pos.Text = "6"
    End Sub

    Private Sub art7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art7.Click
        Me.pos.Text = "7"
    End Sub

    Private Sub art8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art8.Click
        Me.pos.Text = "8"
    End Sub

    Private Sub art9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art9.Click
        Me.pos.Text = "9"
    End Sub

    Private Sub art10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art10.Click
        ' From art10 upward the written value has two characters, still matching the number in the
        ' control's name. A caller must read the whole of pos.Text.
        Me.pos.Text = "10"
    End Sub

    Private Sub art11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art11.Click
        Me.pos.Text = "11"
    End Sub

    Private Sub art12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art12.Click
        Me.pos.Text = "12"
    End Sub

    Private Sub art13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art13.Click
        Me.pos.Text = "13"
    End Sub

    Private Sub art14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art14.Click
        Me.pos.Text = "14"
    End Sub

    Private Sub art15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art15.Click
        Me.pos.Text = "15"
    End Sub

    Private Sub art16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art16.Click
        Me.pos.Text = "16"
    End Sub

    Private Sub art17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art17.Click
        ' art17 is the highest position. Within this file pos is only ever set to "1" through
        ' "17", or to the empty string by Cancelar.
        Me.pos.Text = "17"
    End Sub

    ''' <summary>
    ''' Button1 is Aceptar. It only hides the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Aceptar does not touch pos. Because Hide keeps the instance, pos still holds the value
        ' from an earlier showing of the dialog when no position is clicked this time. Only
        ' Cancelar empties it.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' This is a second empty handler on the same Load event. It runs alongside posventcommod_Load
    ''' and adds nothing.
    ''' </summary>
    Private Sub posventcomb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


#Region ""
    ''' <summary>
    ''' Fills the 17 position buttons from listart's combi1..combi17 boxes, one query per position,
    ''' all on the shared Form1.dbCon. The connection is reopened at the start and closed at the
    ''' end. Every button is set back to its "Posicion N" text with no picture before the
    ''' lookups.
    ''' </summary>
    Sub actualizar_ventcomb()
        ' conectado records whether Open succeeded. It decides whether the seventeen lookups run
        ' at all.
        Dim conectado As Boolean
        ' One buffer serves every lookup. It is overwritten by each row's imagen column and is
        ' only passed on to Form1.Bytes_imagen.
        Dim bytes_bin As Byte()

        ' SelectedIndex is an Integer, so each box gets its string form. With nothing selected
        ' that is "-1", never "", so the checks below still run their queries, using -1 as the id.
        ingpos1.Text = listart.combi1.SelectedIndex
        ingpos2.Text = listart.combi2.SelectedIndex
        ingpos3.Text = listart.combi3.SelectedIndex
        ingpos4.Text = listart.combi4.SelectedIndex
        ingpos5.Text = listart.combi5.SelectedIndex
        ingpos6.Text = listart.combi6.SelectedIndex
        ingpos7.Text = listart.combi7.SelectedIndex
        ingpos8.Text = listart.combi8.SelectedIndex
        ingpos9.Text = listart.combi9.SelectedIndex
        ingpos10.Text = listart.combi10.SelectedIndex
        ingpos11.Text = listart.combi11.SelectedIndex
        ingpos12.Text = listart.combi12.SelectedIndex
        ingpos13.Text = listart.combi13.SelectedIndex
        ingpos14.Text = listart.combi14.SelectedIndex
        ingpos15.Text = listart.combi15.SelectedIndex
        ingpos16.Text = listart.combi16.SelectedIndex
        ' Position numbers line up across three sets of controls: combiN on listart feeds ingposN,
        ' and ingposN selects the ingredient shown on artN. For example, if combi3 has its fifth
        ' entry selected, SelectedIndex is 4, ingpos3.Text becomes "4", and the row with id 4
        ' labels art3.
        ingpos17.Text = listart.combi17.SelectedIndex
        ' Set before Open so that only the Catch below can turn it False.
        conectado = True

        ' n is incremented before it is used, so the first button in the array gets 1 and the last
        ' gets 17.
        Dim n As Integer = 0
        ' The order of this array fixes the numbering. Swapping two entries would swap their
        ' "Posicion" labels while the lookups below still write to the buttons by name.
        For Each boton As Button In New Button() {art1, art2, art3, art4, art5, art6, art7, art8, art9, art10, art11, art12, art13, art14, art15, art16, art17}
            n += 1
            boton.Text = "Posicion " & n
            ' Clearing the picture here stops an image from an earlier call staying on a button
            ' whose lookup this time finds no row or no usable imagen. Visible is not reset, so a
            ' button made visible by an earlier call stays visible.
            boton.Image = Nothing
        Next

        ' Closing first lets Open run without error when the connection was left open. The Nothing
        ' check guards only Close; Open below still needs dbCon to exist.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch myerror As MySqlException
            ' The driver's error text is shown to the user. The method then stops, leaving all 17
            ' buttons with their "Posicion N" texts and no pictures.
            MsgBox(myerror.Message)
            conectado = False
        End Try
        ' When Open fails, no command is built and no reader is opened.
        If Not conectado Then Exit Sub

        Dim instruccion_sql As MySqlCommand
        ' A single command object serves all seventeen lookups. Each block resets its text,
        ' parameters and type before executing.
        instruccion_sql = New MySqlCommand()
        instruccion_sql.Connection = Form1.dbCon
        ' datos is declared once and reassigned by each block. It is set to Nothing after each
        ' Close, so a block that is skipped never sees a reader left over from an earlier one.
        Dim datos As IDataReader
        ' The index taken from listart is what is sent as @id. When no row matches, the loop body
        ' never runs, so art1 keeps the "Posicion 1" text and no picture set above.
        If ingpos1.Text <> "" Then
            ' SELECT * brings back every column, but only descripcion, imagen and filename are
            ' read by name below.
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            ' The command is reused for all 17 lookups. Without clearing, a second @id would be
            ' added to the same command.
            instruccion_sql.Parameters.Clear()
            ' The value is passed as the text of the box, for example "4", not as an Integer.
            instruccion_sql.Parameters.AddWithValue("@id", ingpos1.Text)
            ' The same command type is set again in every block, so each block stands on its own
            ' if the others change.
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader()
            ' The id is expected to match one row. If several did, the last one read sets the
            ' button.
            While datos.Read()
                ' This assignment is outside the Try, so a NULL descripcion is not caught here.
                art1.Text = datos("descripcion")
                ' The Try covers the byte cast, the call to Bytes_imagen and copying the picture.
                ' A failure in any of these leaves art1 with its description and whatever Image it
                ' had before, which after the reset above is none.
                Try
                    ' A NULL imagen fails this cast and the empty Catch drops the error. The
                    ' button then shows the description without a picture, but is still made
                    ' visible.
                    bytes_bin = datos("imagen")
                    ' PictureBox1 is hidden and serves only as the place Bytes_imagen writes to.
                    ' Its Image is put on the button straight away, before the next lookup writes
                    ' there again.
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art1.Image = Me.PictureBox1.Image
                Catch
                End Try
                ' Visible is set only inside the loop, so a button whose id matches no row keeps
                ' the visibility it had before this call.
                art1.Visible = True
            End While
            ' MySQL allows only one open reader per connection, so each reader must be closed
            ' before the next ExecuteReader on dbCon.
            datos.Close()
            datos = Nothing
        Else
        End If
        ' This block repeats the position 1 steps for ingpos2 and art2. It runs only after the
        ' position 1 reader has been closed, because the connection is shared.
        If ingpos2.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos2.Text)
            instruccion_sql.CommandType = CommandType.Text
            ' ExecuteReader without parentheses is the same method call in Visual Basic. The
            ' blocks differ here only in spelling.
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art2.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art2.Image = Me.PictureBox1.Image
                Catch
                End Try
                art2.Visible = True
            End While
            ' This reader must be closed here too, or the ExecuteReader for position 3 on the same
            ' dbCon would fail.
            datos.Close()
            datos = Nothing
        Else
        End If
        ' For example, if combi3 has its fifth entry selected, SelectedIndex is 4 and this block
        ' fetches the row with id 4 for art3.
        If ingpos3.Text <> "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos3.Text)
            instruccion_sql.CommandType = CommandType.Text
            ' Parameters were cleared just above, so this reader sees only the @id taken from
            ' ingpos3.
            datos = instruccion_sql.ExecuteReader()
            While datos.Read()
                art3.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art3.Image = Me.PictureBox1.Image
                Catch
                End Try
                ' A row whose imagen cannot be read still makes art3 visible, showing only its
                ' description.
                art3.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If

        ' Position 4 follows the same steps. Its result depends only on ingpos4, not on what the
        ' earlier blocks found.
        If ingpos4.Text <> "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos4.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader()
            While datos.Read()
                art4.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art4.Image = Me.PictureBox1.Image
                Catch
                End Try
                art4.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If

        ' For position 5, if combi5 has its first entry selected, SelectedIndex is 0 and the query
        ' asks for id 0.
        If ingpos5.Text <> "" Then

            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos5.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art5.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    ' PictureBox1 is written again by every block, so its picture must be copied
                    ' to art5 before the next lookup runs.
                    Me.art5.Image = Me.PictureBox1.Image
                Catch
                End Try
                art5.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' Positions 6 to 17 repeat the same sequence, changing only the ingpos box read and the
        ' art button written.
        If ingpos6.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos6.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art6.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art6.Image = Me.PictureBox1.Image
                Catch
                End Try
                art6.Visible = True
            End While
            ' Each Close frees the connection for the next block's reader.
            datos.Close()
            datos = Nothing
        Else
        End If
        If ingpos7.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos7.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art7.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art7.Image = Me.PictureBox1.Image
                Catch
                End Try
                art7.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' Position 8 is looked up independently. A missing row here does not affect positions 9 to
        ' 17.
        If ingpos8.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos8.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art8.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art8.Image = Me.PictureBox1.Image
                Catch
                End Try
                art8.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' ingpos9 always holds some text after the assignments at the top, so this check passes
        ' and a query is sent.
        If ingpos9.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos9.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art9.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art9.Image = Me.PictureBox1.Image
                Catch
                End Try
                art9.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' Position 10 reads ingpos10, which combi10 filled.
        If ingpos10.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos10.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art10.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art10.Image = Me.PictureBox1.Image
                Catch
                End Try
                art10.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' Each of these blocks only reads from dbCon and never writes to the database.
        If ingpos11.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos11.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art11.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art11.Image = Me.PictureBox1.Image
                Catch
                End Try
                art11.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' Position 12 uses the same query text. Only the @id value changes from block to block.
        If ingpos12.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos12.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art12.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art12.Image = Me.PictureBox1.Image
                Catch
                End Try
                art12.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' Position 13 follows the same pattern.
        If ingpos13.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos13.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art13.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art13.Image = Me.PictureBox1.Image
                Catch
                End Try
                art13.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' Position 14 follows the same pattern.
        If ingpos14.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos14.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art14.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art14.Image = Me.PictureBox1.Image
                Catch
                End Try
                art14.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' Position 15 follows the same pattern.
        If ingpos15.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos15.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art15.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art15.Image = Me.PictureBox1.Image
                Catch
                End Try
                art15.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' Position 16 follows the same pattern.
        If ingpos16.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos16.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader
            While datos.Read()
                art16.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art16.Image = Me.PictureBox1.Image
                Catch
                End Try
                art16.Visible = True
            End While
            datos.Close()
            datos = Nothing
        Else
        End If
        ' Position 17 is the last lookup. After its reader is closed, the method closes the shared
        ' connection.
        If ingpos17.Text <> "" Then
            instruccion_sql.CommandText = "SELECT * FROM `ingredientes` WHERE id = @id;"
            instruccion_sql.Parameters.Clear()
            instruccion_sql.Parameters.AddWithValue("@id", ingpos17.Text)
            instruccion_sql.CommandType = CommandType.Text
            datos = instruccion_sql.ExecuteReader()
            ' If several rows matched, the last one read would set art17's text and picture.
            While datos.Read()
                art17.Text = datos("descripcion")
                Try
                    bytes_bin = datos("imagen")
                    Form1.Bytes_imagen(bytes_bin, datos("filename"), Me.PictureBox1)
                    Me.art17.Image = Me.PictureBox1.Image
                Catch
                End Try
                art17.Visible = True
            End While
            datos.Close()
            ' Clearing datos here matches the other blocks. Nothing reads it again before the
            ' connection is closed.
            datos = Nothing
        Else
        End If
        ' Reached only if no lookup threw. An exception earlier leaves the connection open.
        Form1.dbCon.Close()
    End Sub
#End Region
End Class
