' Raises the stored selling prices of every article with one VAT type by a percentage typed by the
' user, then recomputes each matching VAT-inclusive price from the new selling price. The first
' button checks two radio buttons and passes the combo box index as the VAT type to the update
' method, then asks Form1 to reload its article list. The update method reads the matching rows
' through Form1.dbCon2 and writes each change through Form1.dbCon, because the open reader keeps
' the first connection busy until the loop ends. Key handlers limit what can be typed into the
' percentage box and the two combo boxes, and the second button only hides the form.
Imports MySql.Data.MySqlClient
Public Class Incremento_de_precio
    Public INCREMENTAR As Boolean
    Public decimales As Integer
    ''' <summary>
    ''' Shared by all eighteen UPDATE statements; each statement gets a fresh command object, so no
    ''' parameters carry over from one statement to the next.
    ''' </summary>
    Dim cm As MySqlCommand
    Dim sql As String

    Private Sub Incremento_de_precio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Expects a_incrementar to hold a percentage that converts to a number, and compares tipo with
    ''' the iva column, so a call with "2" touches only rows whose iva is 2. Each row is processed
    ''' in turn: the progress display is updated, then price levels 1 to 9 are raised and saved,
    ''' then the per-row connection is closed.
    ''' </summary>
    Public Sub incrementar_precio_articulos_tipo_iva(ByVal tipo As String)

        ' A blank box ends the method before any connection is touched, so nothing is updated and
        ' no message is shown.
        If a_incrementar.Text.Trim() = "" Then
            Exit Sub
        End If
        ' The progress maximum is Form1.ultart() minus one, while the bar value is later set from
        ' each row's id, so the bar tracks ids rather than the number of rows read.
        artitot.Text = (Form1.ultart() - 1)
        Panel3.Visible = True
        ProgressBar2.Visible = True
        ProgressBar2.Maximum = Int(artitot.Text)
        Dim dr As IDataReader

        ' Closing and then reopening puts dbCon2 into a freshly opened state even if an earlier
        ' operation left it open.
        If (Form1.dbCon2 IsNot Nothing) Then
            Form1.dbCon2.Close()
        End If
        Form1.dbCon2.Open()

        Dim cmd As New MySqlCommand
        Dim precio As Double
        Dim precio2 As Double
        cmd.Connection = Form1.dbCon2
        cmd.CommandText = "SELECT * FROM `articulos` where iva = @tipo;"
        cmd.Parameters.AddWithValue("@tipo", tipo)
        cmd.CommandType = CommandType.Text


        ' The reader holds dbCon2 until that connection is closed after the loop, which is why
        ' every write in the loop goes through dbCon instead.
        dr = cmd.ExecuteReader

        While dr.Read
            artiact.Text = dr.Item("id")
            Try
                ' A value above Maximum throws; the empty Catch leaves the bar where it was and
                ' lets the row be processed anyway.
                ProgressBar2.Value = Int(artiact.Text)
            Catch

            End Try

            ' Repaints the labels and bar during the loop, since the form gets no other chance to
            ' paint until the method returns.
            Me.Refresh()
            ' dbCon is closed and reopened for every row and closed again once the row's updates
            ' are done.
            If (Form1.dbCon IsNot Nothing) Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()



            ' The nine blocks for ps1 to ps9 are alike apart from the column: a selling price
            ' stored as exactly "0" or as an empty string is skipped together with its pc column,
            ' and any other value is raised and written back.
            If CStr(dr.Item("ps1")) <> "0" And CStr(dr.Item("ps1")) <> "" Then
                ' Example: ps1 of 20 and 10 in the box gives 20 + (20 / 100) * 10 = 22, rounded to
                ' two decimals. The box text is converted to a number implicitly in the
                ' multiplication.
                precio = Math.Round((CDbl(dr.Item("ps1")) + (CDbl(dr.Item("ps1")) / 100) * a_incrementar.Text), 2)

                ' The rounded price passes through Form1.poner_ceros_importes before it is stored,
                ' and the same is done to the VAT-inclusive price below.
                precio = Form1.poner_ceros_importes(precio)
                sql = "update articulos set ps1 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio)
                ' The row is matched by its ID, so each UPDATE changes only the article that the
                ' reader is positioned on.
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()



                ' Selecting the row's iva value as an index makes listart.iva.Text the VAT
                ' percentage used next, so that value must be a valid index into that list. The
                ' combo is left showing the type of the last row processed.
                listart.iva.SelectedIndex = Int(dr.Item("iva"))

                ' The pc price is built from the new selling price, not from the old pc value:
                ' with 22 and a VAT text of 21 it is 22 + (22 / 100) * 21 = 26.62.
                precio2 = Math.Round((precio + (precio / 100) * listart.iva.Text), 2)
                precio2 = Form1.poner_ceros_importes(precio2)
                ' Written after the ps update because it depends on the freshly computed precio;
                ' moving it earlier would base pc on the previous level's price.
                sql = "update articulos set pc1 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio2)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

            Else
            End If
            ' Second price level, with the same skip rule, formula and rounding as the first,
            ' writing ps2 and then pc2.
            If CStr(dr.Item("ps2")) <> "0" And CStr(dr.Item("ps2")) <> "" Then
                precio = Math.Round((CDbl(dr.Item("ps2")) + (CDbl(dr.Item("ps2")) / 100) * a_incrementar.Text), 2)


                precio = Form1.poner_ceros_importes(precio)

                sql = "update articulos set ps2 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

                ' listart.iva is set again for each level even though the row's iva value is the
                ' same for all nine.
                listart.iva.SelectedIndex = Int(dr.Item("iva"))
                precio2 = Math.Round((precio + (precio / 100) * listart.iva.Text), 2)
                precio2 = Form1.poner_ceros_importes(precio2)
                sql = "update articulos set pc2 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio2)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

            Else
            End If

            ' Third price level. Each level reads its own ps column from the reader, so an earlier
            ' level's update never feeds into this one.
            If CStr(dr.Item("ps3")) <> "0" And CStr(dr.Item("ps3")) <> "" Then
                precio = Math.Round((CDbl(dr.Item("ps3")) + (CDbl(dr.Item("ps3")) / 100) * a_incrementar.Text), 2)

                precio = Form1.poner_ceros_importes(precio)

                sql = "update articulos set ps3 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()


                listart.iva.SelectedIndex = Int(dr.Item("iva"))

                precio2 = Math.Round((precio + (precio / 100) * listart.iva.Text), 2)
                precio2 = Form1.poner_ceros_importes(precio2)
                sql = "update articulos set pc3 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio2)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

            Else
            End If
            ' Fourth level, writing ps4 and then pc4.
            If CStr(dr.Item("ps4")) <> "0" And CStr(dr.Item("ps4")) <> "" Then
                precio = Math.Round((CDbl(dr.Item("ps4")) + (CDbl(dr.Item("ps4")) / 100) * a_incrementar.Text), 2)


                precio = Form1.poner_ceros_importes(precio)

                sql = "update articulos set ps4 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()


                listart.iva.SelectedIndex = Int(dr.Item("iva"))

                precio2 = Math.Round((precio + (precio / 100) * listart.iva.Text), 2)
                precio2 = Form1.poner_ceros_importes(precio2)
                sql = "update articulos set pc4 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio2)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

            Else
            End If
            ' Fifth level, writing ps5 and then pc5.
            If CStr(dr.Item("ps5")) <> "0" And CStr(dr.Item("ps5")) <> "" Then
                precio = Math.Round((CDbl(dr.Item("ps5")) + (CDbl(dr.Item("ps5")) / 100) * a_incrementar.Text), 2)


                precio = Form1.poner_ceros_importes(precio)

                sql = "update articulos set ps5 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

                listart.iva.SelectedIndex = Int(dr.Item("iva"))

                precio2 = Math.Round((precio + (precio / 100) * listart.iva.Text), 2)
                precio2 = Form1.poner_ceros_importes(precio2)
                sql = "update articulos set pc5 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio2)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

            Else
            End If
            ' Sixth level, writing ps6 and then pc6.
            If CStr(dr.Item("ps6")) <> "0" And CStr(dr.Item("ps6")) <> "" Then
                precio = Math.Round((CDbl(dr.Item("ps6")) + (CDbl(dr.Item("ps6")) / 100) * a_incrementar.Text), 2)


                precio = Form1.poner_ceros_importes(precio)

                sql = "update articulos set ps6 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()


                listart.iva.SelectedIndex = Int(dr.Item("iva"))

                precio2 = Math.Round((precio + (precio / 100) * listart.iva.Text), 2)
                precio2 = Form1.poner_ceros_importes(precio2)
                sql = "update articulos set pc6 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio2)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

            Else
            End If
            ' Seventh level, writing ps7 and then pc7.
            If CStr(dr.Item("ps7")) <> "0" And CStr(dr.Item("ps7")) <> "" Then
                precio = Math.Round((CDbl(dr.Item("ps7")) + (CDbl(dr.Item("ps7")) / 100) * a_incrementar.Text), 2)

                precio = Form1.poner_ceros_importes(precio)

                sql = "update articulos set ps7 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

                listart.iva.SelectedIndex = Int(dr.Item("iva"))

                precio2 = Math.Round((precio + (precio / 100) * listart.iva.Text), 2)
                precio2 = Form1.poner_ceros_importes(precio2)
                sql = "update articulos set pc7 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio2)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()


            Else
            End If
            ' Eighth level, writing ps8 and then pc8.
            If CStr(dr.Item("ps8")) <> "0" And CStr(dr.Item("ps8")) <> "" Then
                precio = Math.Round((CDbl(dr.Item("ps8")) + (CDbl(dr.Item("ps8")) / 100) * a_incrementar.Text), 2)


                precio = Form1.poner_ceros_importes(precio)

                sql = "update articulos set ps8 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

                listart.iva.SelectedIndex = Int(dr.Item("iva"))

                precio2 = Math.Round((precio + (precio / 100) * listart.iva.Text), 2)
                precio2 = Form1.poner_ceros_importes(precio2)
                sql = "update articulos set pc8 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio2)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

            Else
            End If
            ' Ninth and last level, writing ps9 and then pc9.
            If CStr(dr.Item("ps9")) <> "0" And CStr(dr.Item("ps9")) <> "" Then
                precio = Math.Round((CDbl(dr.Item("ps9")) + (CDbl(dr.Item("ps9")) / 100) * a_incrementar.Text), 2)

                precio = Form1.poner_ceros_importes(precio)

                sql = "update articulos set ps9 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()

                listart.iva.SelectedIndex = Int(dr.Item("iva"))

                precio2 = Math.Round((precio + (precio / 100) * listart.iva.Text), 2)
                precio2 = Form1.poner_ceros_importes(precio2)
                sql = "update articulos set pc9 = @precio Where ID = @id"
                cm = New MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@precio", precio2)
                cm.Parameters.AddWithValue("@id", dr.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = Form1.dbCon
                cm.ExecuteNonQuery()


            Else
            End If
            ' Leaves dbCon closed, so the reopen at the start of the next row starts from a closed
            ' connection.
            Form1.dbCon.Close()
        End While
        ' Only the bar is hidden; Panel3 stays visible and shows the finishing text set next.
        ProgressBar2.Visible = False

        ' idioma "1" gives Spanish, "2" French and "3" English, and any other value falls back to
        ' Spanish; the message box below follows the same mapping.
        Select Case My.Settings.idioma
            Case "1"
                texto_arti.Text = "Articulos Actualizados"
            Case "2"
                texto_arti.Text = "Produits mis à jour"
            Case "3"
                texto_arti.Text = "Updated Items"
            Case Else
                texto_arti.Text = "Articulos Actualizados"

        End Select


        ' Closing dbCon2 ends the reader together with the connection once every row has been
        ' processed.
        Form1.dbCon2.Close()
        Select Case My.Settings.idioma
            Case "1"
                MsgBox("Proceso Finalizado.", vbInformation)
            Case "2"
                MsgBox("Processus terminé.", vbInformation)
            Case "3"
                MsgBox("Process Completed.", vbInformation)

            Case Else
                MsgBox("Proceso Finalizado.", vbInformation)

        End Select

    End Sub

    ''' <summary>
    ''' Prices change only when both RadioButton1 and RadioButton3 are checked; any other
    ''' combination skips straight to the reload.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton1.Checked = True Then
            If RadioButton3.Checked = True Then
                ' SelectedIndex is an Integer converted to the String parameter, so the list
                ' position becomes the iva value searched for, and -1 is passed when nothing is
                ' selected.
                incrementar_precio_articulos_tipo_iva(ComboBox1.SelectedIndex)
            Else
            End If
        Else
        End If
        ' Runs whether or not any prices were changed, so Form1's article list is refreshed after
        ' every click.
        Form1.llenararticulos_nuevo()
    End Sub

    ''' <summary>
    ''' SoloNumeros receives the character code and returns 0 for a key it rejects. Setting Handled
    ''' then keeps that key out of the box.
    ''' </summary>
    Private Sub a_incrementar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles a_incrementar.KeyPress

        Dim KeyAscii As Short
        KeyAscii = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub a_incrementar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a_incrementar.TextChanged

    End Sub

    Private Sub fam1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fam1.KeyPress
        ' Replaces each typed character with the null character so that typing puts no text into
        ' fam1.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub fam1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam1.SelectedIndexChanged

    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Same blocking for ComboBox1, so the VAT type can only be chosen from the list and its
        ' SelectedIndex always comes from a selection.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Hiding keeps the form instance and its controls' values, so the next time it is shown
        ' the previous percentage and choices are still there.
        Me.Hide()
    End Sub
End Class
