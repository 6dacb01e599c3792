' Fills the tpv form's nine family buttons for the family page whose number is shown in Npagfam.
' The method first clears the slots through reset_familias() and reopens the connection held by
' Form1. It then reads every row of the familias table for that page and routes each row to a slot
' by its posicion column. Each slot gets a caption, an image decoded by Form1.Bytes_imagen, group,
' VAT and id values, and an optional single-charge price. The reader and the shared connection are
' closed when reading ends.
Imports MySql.Data.MySqlClient

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slots are filled only by matching rows, so a position with no row keeps what
    ''' reset_familias() left. Each slot uses its own set of controls with the same suffix, for
    ''' example fam3, grupo_f3, iv_f3, idfam3, t_pu3 and imp_pu3 for position 3.
    ''' </summary>
    Private Sub actualizar_familias()
        reset_familias()
        Dim conectado = True
        ' Closing first and then opening means the query always runs on a connection opened in
        ' this call, whatever state earlier code left it in.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            ' When Open throws, including when dbCon is Nothing, control falls to Form1.Conexion()
            ' instead of leaving the method.
            Form1.dbCon.Open()
        Catch
            Form1.Conexion()
        End Try
        Try
        Catch ex As MySqlException
            MsgBox(ex.Message)
            Form1.insertar_notificacion(" Error " + ex.Message)
            Form1.gestion_de_error(ex.Message)
            conectado = False


        End Try

        Dim cmdDB As New MySqlCommand
        Dim reader As MySqlDataReader
        Dim posicion_familia As String
        cmdDB.Connection = Form1.dbCon
        cmdDB.CommandText = "SELECT * FROM `familias` WHERE pagina = @pagina;"
        ' The page number is passed as a string taken straight from the Npagfam text.
        cmdDB.Parameters.AddWithValue("@pagina", Npagfam.Text)
        cmdDB.CommandType = CommandType.Text
        ' ExecuteReader runs before the Try, so the Finally that closes the reader and connection
        ' covers only the reading loop.
        reader = cmdDB.ExecuteReader()
        Try
        While reader.Read()
            Dim arraybytes As Byte() = Nothing

            ' posicion is compared as text, so only the exact values "1" to "9" reach a slot; any
            ' other value, such as "10", matches no Case and the row is skipped. If two rows share
            ' a position, the one read later overwrites the earlier one's captions and values.
            posicion_familia = reader("posicion")
            Select Case posicion_familia
                Case "1"
                    fam1.Text = reader("descripcion")
                    Try
                        ' A NULL imagen makes this cast fail. The Catch logs the row id, the
                        ' button keeps its previous image, and the rest of the row still loads.
                        arraybytes = CType(reader("imagen"), Byte())
                        ' PictureBox1 acts as a scratch target. Clearing it first means that if
                        ' Bytes_imagen leaves it empty, fam1 receives no image rather than the
                        ' picture decoded for an earlier row.
                        PictureBox1.Image = Nothing
                        Form1.Bytes_imagen(arraybytes, reader("id"), PictureBox1)
                        fam1.Image = PictureBox1.Image
                    Catch e As Exception
                        Form1.insertar_notificacion("Error cargando imagen FAMILIA ID: " & reader("id") & " Desc. error: " & e.ToString)
                    End Try
                    Try
                        ' Any failure reading grupo, such as a NULL value, is ignored, and
                        ' grupo_f1 keeps its earlier text.
                        grupo_f1.Text = reader("grupo")
                    Catch ss As Exception
                    End Try

                    ' Unlike grupo, a NULL iva or id is not caught here. The exception leaves the
                    ' method, and the Finally below still closes the reader and connection.
                    iv_f1.Text = reader("iva")
                    idfam1.Text = reader("id")
                    ' Visible is set only after the caption, image, group, VAT and id steps. A row
                    ' whose iva or id read fails therefore never makes fam1 visible.
                    fam1.Visible = True
                    Try


                        ' The price is copied only when cobro_unico reads as "1". For example, a
                        ' row with cobro_unico 0 sets t_pu1 to "0" and leaves imp_pu1 unchanged.
                        ' Errors on either column are swallowed, so a NULL here does not stop the
                        ' row.
                        t_pu1.Text = reader("cobro_unico")
                        If t_pu1.Text = "1" Then
                            imp_pu1.Text = reader("precio_c_iva")
                        End If

                    Catch

                    End Try

                ' Positions 2 to 9 repeat the steps of position 1 with their own numbered
                ' controls, so a change to how one slot loads has to be made in all nine.
                Case "2"
                    fam2.Text = reader("descripcion")

                    Try
                        arraybytes = CType(reader("imagen"), Byte())
                        PictureBox1.Image = Nothing
                        Form1.Bytes_imagen(arraybytes, reader("id"), PictureBox1)
                        fam2.Image = PictureBox1.Image
                    Catch e As Exception
                        Form1.insertar_notificacion("Error cargando imagen FAMILIA ID: " & reader("id") & " Desc. error: " & e.ToString)
                    End Try

                    Try
                        grupo_f2.Text = reader("grupo")
                    Catch ss As Exception
                    End Try

                    iv_f2.Text = reader("iva")
                    idfam2.Text = reader("id")
                    fam2.Visible = True
                    Try


                        t_pu2.Text = reader("cobro_unico")
                        If t_pu2.Text = "1" Then
                            imp_pu2.Text = reader("precio_c_iva")
                        End If

                    Catch

                    End Try

                Case "3"
                    fam3.Text = reader("descripcion")

                    Try
                        ' As in every slot, the image step is wrapped on its own, so a bad picture
                        ' for family 3 never blocks its caption, VAT or id.
                        arraybytes = CType(reader("imagen"), Byte())
                        PictureBox1.Image = Nothing
                        Form1.Bytes_imagen(arraybytes, reader("id"), PictureBox1)
                        fam3.Image = PictureBox1.Image
                    Catch e As Exception
                        Form1.insertar_notificacion("Error cargando imagen FAMILIA ID: " & reader("id") & " Desc. error: " & e.ToString)
                    End Try

                    Try
                        grupo_f3.Text = reader("grupo")
                    Catch ss As Exception
                    End Try

                    iv_f3.Text = reader("iva")
                    idfam3.Text = reader("id")
                    fam3.Visible = True
                    Try


                        t_pu3.Text = reader("cobro_unico")
                        If t_pu3.Text = "1" Then
                            imp_pu3.Text = reader("precio_c_iva")

                        End If

                    Catch

                    End Try

                Case "4"
                    fam4.Text = reader("descripcion")

                    Try
                        arraybytes = CType(reader("imagen"), Byte())
                        PictureBox1.Image = Nothing
                        Form1.Bytes_imagen(arraybytes, reader("id"), PictureBox1)
                        fam4.Image = PictureBox1.Image
                    Catch e As Exception
                        Form1.insertar_notificacion("Error cargando imagen FAMILIA ID: " & reader("id") & " Desc. error: " & e.ToString)
                    End Try

                    Try
                        grupo_f4.Text = reader("grupo")
                    Catch ss As Exception
                    End Try

                    iv_f4.Text = reader("iva")
                    idfam4.Text = reader("id")
                    fam4.Visible = True
                    Try


                        t_pu4.Text = reader("cobro_unico")
                        ' When t_pu4 is not "1", imp_pu4 still shows whatever an earlier load or
                        ' reset put there.
                        If t_pu4.Text = "1" Then
                            imp_pu4.Text = reader("precio_c_iva")

                        End If

                    Catch

                    End Try

                Case "5"
                    fam5.Text = reader("descripcion")

                    Try
                        arraybytes = CType(reader("imagen"), Byte())
                        PictureBox1.Image = Nothing
                        Form1.Bytes_imagen(arraybytes, reader("id"), PictureBox1)
                        fam5.Image = PictureBox1.Image
                    Catch e As Exception
                        Form1.insertar_notificacion("Error cargando imagen FAMILIA ID: " & reader("id") & " Desc. error: " & e.ToString)
                    End Try

                    Try
                        grupo_f5.Text = reader("grupo")
                    Catch ss As Exception
                    End Try

                    iv_f5.Text = reader("iva")
                    idfam5.Text = reader("id")
                    fam5.Visible = True

                    Try

                        t_pu5.Text = reader("cobro_unico")
                        If t_pu5.Text = "1" Then
                            imp_pu5.Text = reader("precio_c_iva")

                        End If

                    Catch

                    End Try


                ' The shared PictureBox1 is reused for each slot, so after the loop it holds
                ' whatever the last image step put there.
                Case "6"
                    fam6.Text = reader("descripcion")


                    Try
                        arraybytes = CType(reader("imagen"), Byte())
                        PictureBox1.Image = Nothing
                        Form1.Bytes_imagen(arraybytes, reader("id"), PictureBox1)
                        fam6.Image = PictureBox1.Image

                    Catch e As Exception
                        Form1.insertar_notificacion("Error cargando imagen FAMILIA ID: " & reader("id") & " Desc. error: " & e.ToString)
                    End Try

                    Try
                        grupo_f6.Text = reader("grupo")
                    Catch ss As Exception
                    End Try

                    iv_f6.Text = reader("iva")
                    idfam6.Text = reader("id")
                    fam6.Visible = True

                    Try

                        t_pu6.Text = reader("cobro_unico")
                        If t_pu6.Text = "1" Then
                            imp_pu6.Text = reader("precio_c_iva")

                        End If

                    Catch

                    End Try

                Case "7"
                    fam7.Text = reader("descripcion")

                    Try
                        arraybytes = CType(reader("imagen"), Byte())
                        PictureBox1.Image = Nothing
                        Form1.Bytes_imagen(arraybytes, reader("id"), PictureBox1)
                        fam7.Image = PictureBox1.Image
                    Catch e As Exception
                        Form1.insertar_notificacion("Error cargando imagen FAMILIA ID: " & reader("id") & " Desc. error: " & e.ToString)
                    End Try

                    Try
                        grupo_f7.Text = reader("grupo")
                    Catch ss As Exception
                    End Try

                    ' iva and id are read without their own Try, unlike grupo and cobro_unico, so
                    ' a failure here ends the whole loop rather than just this slot.
                    iv_f7.Text = reader("iva")
                    idfam7.Text = reader("id")
                    fam7.Visible = True
                    Try


                        t_pu7.Text = reader("cobro_unico")
                        If t_pu7.Text = "1" Then
                            imp_pu7.Text = reader("precio_c_iva")
                        End If
                    Catch

                    End Try
                Case "8"
                    fam8.Text = reader("descripcion")

                    Try
                        arraybytes = CType(reader("imagen"), Byte())
                        PictureBox1.Image = Nothing
                        Form1.Bytes_imagen(arraybytes, reader("id"), PictureBox1)
                        fam8.Image = PictureBox1.Image
                    Catch e As Exception
                        Form1.insertar_notificacion("Error cargando imagen FAMILIA ID: " & reader("id") & " Desc. error: " & e.ToString)
                    End Try

                    Try
                        grupo_f8.Text = reader("grupo")
                    Catch ss As Exception
                    End Try

                    iv_f8.Text = reader("iva")
                    idfam8.Text = reader("id")
                    fam8.Visible = True
                    Try


                        t_pu8.Text = reader("cobro_unico")
                        If t_pu8.Text = "1" Then
                            imp_pu8.Text = reader("precio_c_iva")
                        End If
                    Catch

                    End Try
                ' Position 9 is the last slot handled, so a page shows at most nine families
                ' however many rows the query returns.
                Case "9"
                    fam9.Text = reader("descripcion")

                    Try
                        arraybytes = CType(reader("imagen"), Byte())
                        PictureBox1.Image = Nothing
                        Form1.Bytes_imagen(arraybytes, reader("id"), PictureBox1)
                        fam9.Image = PictureBox1.Image
                    Catch e As Exception
                        Form1.insertar_notificacion("Error cargando imagen FAMILIA ID: " & reader("id") & " Desc. error: " & e.ToString)
                    End Try

                    Try
                        grupo_f9.Text = reader("grupo")
                    Catch ss As Exception
                    End Try

                    iv_f9.Text = reader("iva")
                    idfam9.Text = reader("id")
                    fam9.Visible = True
                    Try


                        t_pu9.Text = reader("cobro_unico")
                        If t_pu9.Text = "1" Then
                            imp_pu9.Text = reader("precio_c_iva")
                        End If

                    Catch

                    End Try
            
            End Select
        End While
        Finally
        ' The reader is closed before the connection. MySqlConnection allows only one open reader,
        ' so leaving it open would make later commands on Form1.dbCon fail.
        reader.Close()
        reader = Nothing
        ' The shared connection is left closed on every path that reaches the Finally, so later
        ' users must open it again, as this method does at its start.
        Form1.dbCon.Close()
        End Try

    End Sub


End Class
