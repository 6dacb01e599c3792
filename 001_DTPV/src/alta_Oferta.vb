''' <summary>
''' Runs the screen for entering offers. The user picks a family and then an article, and sets a
''' date range through two pop-up calendars. Each of two price pairs is kept in step: when one field
''' is validated, its partner is recomputed from the percentage in iva. Saving, filling the article
''' list and refreshing the offers grid are all passed to Form1, which also owns the shared dbCon
''' connection. Clicking a grid row reads that offer and its article from MySQL into mod_oferta and
''' shows that form modally.
''' </summary>
Public Class alta_Oferta


    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles familia.KeyPress
        ' Setting the typed character to empty discards what the user types, so the family can
        ' only be chosen from the list.
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles familia.SelectedIndexChanged
        ' The form loads nothing itself; every family change is handed to
        ' Form1.Llenar_art_fam_oferta.
        Form1.Llenar_art_fam_oferta()
    End Sub

    Private Sub fechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.Click
        ' The calendar opens on click and closes again in MC2_LostFocus; the text box only
        ' receives a value through MC2_DateChanged.
        MC2.Visible = True
    End Sub

    Private Sub fechalistados2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.TextChanged
    End Sub

    Private Sub fechalistados1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados2.KeyPress
        ' Typing is blocked here as well, so both date boxes hold only text written by the
        ' calendars or by the grid loader.
        e.KeyChar = ""
    End Sub

    Private Sub fechalistados1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub MC1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' The yyyy-MM-dd pattern gives a four-digit year and a zero-padded month and day; the grid
        ' loader writes the same pattern into mod_oferta.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        ' Hiding the calendar on focus loss lets it act as a drop-down without a close button.
        MC2.Visible = False
    End Sub

    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub ps1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ps1.TextChanged

    End Sub

    Private Sub ps1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ps1.Validated

        ' An empty box becomes "0" first, because CDbl("") would throw.
        If ps1.Text = "" Then
            ps1.Text = "0"
        End If

        ' This adds the iva percentage to the price and rounds to two decimals. For example, ps1
        ' 10 and iva 21 give 10 + (10 / 100) * 21 = 12.1. A non-numeric iva text makes CDbl throw.
        pc1.Text = Math.Round(CDbl(ps1.Text) + ((CDbl(ps1.Text) / 100) * (CDbl(iva.Text))), 2)

    End Sub

    Private Sub pc1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc1.TextChanged

    End Sub

    Private Sub pc1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pc1.Validated
        ' An empty box is set to "0" so the division below has a number to work with.
        If pc1.Text = "" Then
            pc1.Text = "0"
        End If

        Dim iv As String


        ' iv is declared as a String, so the factor becomes text here and is turned back into a
        ' number by CDbl on the next line. With iva 21 the factor is 1.21.
        iv = 1 + CDbl(iva.Text) / 100

        ' This reverses the ps1 calculation. For example, pc1 12.10 divided by 1.21 gives 10,
        ' rounded to two decimals.
        ps1.Text = Math.Round(CDbl(pc1.Text) / CDbl(iv), 2)

    End Sub

    Private Sub pso1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pso1.TextChanged

    End Sub

    Private Sub pso1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pso1.Validated
        ' A blank box becomes "0" before conversion, in the same way as for ps1.
        If pso1.Text = "" Then
            pso1.Text = "0"
        End If

        ' This pair is the one the grid loader fills from precio_oferta (pso1) and precio_oferta_c
        ' (pco1). The formula is the same as for ps1 to pc1.
        pco1.Text = Math.Round(CDbl(pso1.Text) + ((CDbl(pso1.Text) / 100) * (CDbl(iva.Text))), 2)
    End Sub

    Private Sub pco1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pco1.TextChanged

    End Sub

    Private Sub pco1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles pco1.Validated
        ' A blank box becomes "0" before conversion, in the same way as for pc1.
        If pco1.Text = "" Then
            pco1.Text = "0"
        End If

        Dim iv As String


        ' Same divisor as pc1.
        iv = 1 + CDbl(iva.Text) / 100

        ' This is the inverse of pso1_Validated. With iva 21, a pco1 of 24.20 gives a pso1 of 20.
        pso1.Text = Math.Round(CDbl(pco1.Text) / CDbl(iv), 2)
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles articulo.KeyPress
        ' Typing is discarded, so the article can only be picked from the list.
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles articulo.SelectedIndexChanged
        ' Every article change is handed to Form1.Llenar_dar_art_oferta.
        Form1.Llenar_dar_art_oferta()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The form is hidden, not closed, so this instance and its field values stay alive for the
        ' next time it is shown.
        Me.Hide()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' Blank offer prices are forced to "0" before Form1.altaoferta runs, because a blank field
        ' skips its Validated recalculation if the user never leaves it.
        If pco1.Text = "" Then
            pco1.Text = "0"
        End If

        If pso1.Text = "" Then
            pso1.Text = "0"
        End If

        ' The grid refresh runs only after altaoferta has returned.
        Form1.altaoferta()
        Form1.showgrid_ofertas()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' This only reloads the grid through Form1; nothing is saved.
        Form1.showgrid_ofertas()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        ' A header click gives a row index of -1, and no offer row sits at that index.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 0 holds the offer id. Rows where it is blank are ignored.
        If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
        Dim id_oferta As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        Dim exito As Boolean = True

        ' The shared connection is closed first so that Open starts from a closed state, whatever
        ' earlier code left behind.
        If Not (Form1.dbCon Is Nothing) Then Form1.dbCon.Close()
        Try
            Form1.dbCon.Open()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' If the connection fails, the message is shown and passed to Form1.gestion_de_error,
            ' and the handler stops before touching mod_oferta.
            MsgBox(ex.Message)
            Form1.gestion_de_error(ex.Message)
            exito = False
            Exit Sub
        End Try

        ' mod_oferta is reset before loading, so if no offer row is found it shows these
        ' placeholders rather than the previously opened offer.
        With mod_oferta
            .ID_art.Text = "-"
            .nom_art.Text = "-"
            .pso1.Text = "0"
            .pco1.Text = "0"
            .fechalistados1.Text = ""
            .fechalistados2.Text = ""
            .id_o.Text = ""
        End With


        Dim Cmd23 As New MySql.Data.MySqlClient.MySqlCommand()


        Cmd23.Connection = Form1.dbCon
        ' The id is sent as a parameter, not joined into the SQL text.
        Cmd23.CommandText = "SELECT * FROM `ofertas` WHERE `ID`=@id;"
        Cmd23.Parameters.AddWithValue("@id", id_oferta)

        Cmd23.CommandType = CommandType.Text


        Dim dr As IDataReader = Cmd23.ExecuteReader()
        ' Each row that is read overwrites the fields. If several rows match, the last one wins;
        ' if none match, the placeholders remain.
        While dr.Read()

            mod_oferta.id_o.Text = dr("id")
            mod_oferta.ID_art.Text = dr("id_Art")

            mod_oferta.nom_art.Text = dr("art")

            ' The date is parsed with CDate and then written in the same yyyy-MM-dd pattern the
            ' calendars use.
            Dim FechaDesdeOferta = CDate(dr("fecha_desde"))
            mod_oferta.fechalistados1.Text = Format(FechaDesdeOferta, "yyyy-MM-dd")

            Dim FechaHastaOferta = CDate(dr("fecha_hasta"))
            mod_oferta.fechalistados2.Text = Format(FechaHastaOferta, "yyyy-MM-dd")


            ' The prices are copied as stored. No Validated event fires here, so they are not
            ' recalculated against iva.
            mod_oferta.pso1.Text = dr("precio_oferta")
            mod_oferta.pco1.Text = dr("precio_oferta_c")


        End While
        ' The connection is closed and reopened so the article query starts on a fresh connection.
        Form1.dbCon.Close()

        If Not (Form1.dbCon Is Nothing) Then Form1.dbCon.Close()
        Form1.dbCon.Open()

        Dim Cmd2 As New MySql.Data.MySqlClient.MySqlCommand()

        Cmd2.Connection = Form1.dbCon

        Cmd2.CommandText = "SELECT * FROM Articulos where id = @id;"
        ' The article id comes from the text box that was just filled. It is "-" when no offer row
        ' matched.
        Cmd2.Parameters.AddWithValue("@id", mod_oferta.ID_art.Text)
        Cmd2.CommandType = CommandType.Text

        'Try statement is used to catch any error occurs 
        'during data load process 

        Dim dtr As IDataReader

        Try


            dtr = Cmd2.ExecuteReader()

        Catch

            ' If the article query fails, the error is shown and mod_oferta is never opened.
            MsgBox("Error " & Err.Description)


            Exit Sub

        End Try

        While dtr.Read()
            Try

                ' The stored iva value is used as a position in the mod_oferta.iva list, not
                ' matched against the item text. An index outside the list throws. The empty Catch
                ' swallows that error and leaves the earlier selection in place.
                mod_oferta.iva.SelectedIndex = Val(dtr("iva"))


            Catch err As Exception

            End Try

        End While

        dtr = Nothing

        Form1.dbCon.Close()

        ' ShowDialog blocks until mod_oferta closes. This is reached only when both queries have
        ' run without error.
        mod_oferta.ShowDialog()


    End Sub

    ''' <summary>
    ''' Same loading steps as DataGrid4_CellClick. Not wired to the grid: every click raises
    ''' CellClick, which already opens the offer, and a second handler would open it again.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub
        ' The same guards as in CellClick apply: header rows and rows with a blank id are ignored.
        If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
        Dim id_oferta As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        Dim exito As Boolean = True

        If Not (Form1.dbCon Is Nothing) Then Form1.dbCon.Close()
        Try
            Form1.dbCon.Open()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MsgBox(ex.Message)
            Form1.gestion_de_error(ex.Message)
            exito = False
            Exit Sub
        End Try

        ' The fields are reset before loading, as in CellClick, so a missing offer leaves
        ' placeholders.
        With mod_oferta
            .ID_art.Text = "-"
            .nom_art.Text = "-"
            .pso1.Text = "0"
            .pco1.Text = "0"
            .fechalistados1.Text = ""
            .fechalistados2.Text = ""
            .id_o.Text = ""
        End With


        Dim Cmd23 As New MySql.Data.MySqlClient.MySqlCommand()


        Cmd23.Connection = Form1.dbCon
        Cmd23.CommandText = "SELECT * FROM `ofertas` WHERE `ID`=@id;"
        Cmd23.Parameters.AddWithValue("@id", id_oferta)

        Cmd23.CommandType = CommandType.Text


        Dim dr As IDataReader = Cmd23.ExecuteReader()
        While dr.Read()

            mod_oferta.id_o.Text = dr("id")
            mod_oferta.ID_art.Text = dr("id_Art")

            mod_oferta.nom_art.Text = dr("art")

            Dim FechaDesdeOferta = CDate(dr("fecha_desde"))
            mod_oferta.fechalistados1.Text = Format(FechaDesdeOferta, "yyyy-MM-dd")

            Dim FechaHastaOferta = CDate(dr("fecha_hasta"))
            mod_oferta.fechalistados2.Text = Format(FechaHastaOferta, "yyyy-MM-dd")


            mod_oferta.pso1.Text = dr("precio_oferta")
            mod_oferta.pco1.Text = dr("precio_oferta_c")


        End While
        Form1.dbCon.Close()

        If Not (Form1.dbCon Is Nothing) Then Form1.dbCon.Close()
        Form1.dbCon.Open()

        Dim Cmd2 As New MySql.Data.MySqlClient.MySqlCommand()

        Cmd2.Connection = Form1.dbCon

        Cmd2.CommandText = "SELECT * FROM Articulos where id = @id;"
        Cmd2.Parameters.AddWithValue("@id", mod_oferta.ID_art.Text)
        Cmd2.CommandType = CommandType.Text

        'Try statement is used to catch any error occurs 
        'during data load process 

        Dim dtr As IDataReader

        Try


            dtr = Cmd2.ExecuteReader()

        Catch

            MsgBox("Error " & Err.Description)


            Exit Sub

        End Try

        While dtr.Read()
            Try

                ' The stored iva value is used as a list index, and an out-of-range value is
                ' silently ignored.
                mod_oferta.iva.SelectedIndex = Val(dtr("iva"))


            Catch err As Exception

            End Try

        End While

        dtr = Nothing
        Form1.dbCon.Close()


        mod_oferta.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same loading steps as DataGrid4_CellClick. Not wired to the grid: every click raises
    ''' CellClick, which already opens the offer, and a second handler would open it again.
    ''' </summary>
    Private Sub DataGrid4_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub
        ' A blank id in column 0 ends the handler before any connection is opened.
        If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
        Dim id_oferta As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        Dim exito As Boolean = True

        If Not (Form1.dbCon Is Nothing) Then Form1.dbCon.Close()
        Try
            Form1.dbCon.Open()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MsgBox(ex.Message)
            Form1.gestion_de_error(ex.Message)
            exito = False
            Exit Sub
        End Try

        With mod_oferta
            .ID_art.Text = "-"
            .nom_art.Text = "-"
            .pso1.Text = "0"
            .pco1.Text = "0"
            .fechalistados1.Text = ""
            .fechalistados2.Text = ""
            .id_o.Text = ""
        End With


        Dim Cmd23 As New MySql.Data.MySqlClient.MySqlCommand()


        Cmd23.Connection = Form1.dbCon
        Cmd23.CommandText = "SELECT * FROM `ofertas` WHERE `ID`=@id;"
        Cmd23.Parameters.AddWithValue("@id", id_oferta)

        Cmd23.CommandType = CommandType.Text


        Dim dr As IDataReader = Cmd23.ExecuteReader()
        While dr.Read()

            mod_oferta.id_o.Text = dr("id")
            mod_oferta.ID_art.Text = dr("id_Art")

            mod_oferta.nom_art.Text = dr("art")

            Dim FechaDesdeOferta = CDate(dr("fecha_desde"))
            mod_oferta.fechalistados1.Text = Format(FechaDesdeOferta, "yyyy-MM-dd")

            Dim FechaHastaOferta = CDate(dr("fecha_hasta"))
            mod_oferta.fechalistados2.Text = Format(FechaHastaOferta, "yyyy-MM-dd")


            mod_oferta.pso1.Text = dr("precio_oferta")
            mod_oferta.pco1.Text = dr("precio_oferta_c")


        End While
        Form1.dbCon.Close()

        If Not (Form1.dbCon Is Nothing) Then Form1.dbCon.Close()
        Form1.dbCon.Open()

        Dim Cmd2 As New MySql.Data.MySqlClient.MySqlCommand()

        Cmd2.Connection = Form1.dbCon

        Cmd2.CommandText = "SELECT * FROM Articulos where id = @id;"
        Cmd2.Parameters.AddWithValue("@id", mod_oferta.ID_art.Text)
        Cmd2.CommandType = CommandType.Text

        'Try statement is used to catch any error occurs 
        'during data load process 

        Dim dtr As IDataReader

        Try


            dtr = Cmd2.ExecuteReader()

        Catch

            MsgBox("Error " & Err.Description)


            Exit Sub

        End Try

        While dtr.Read()
            Try

                ' As in the other loaders, the stored value selects by position in mod_oferta.iva.
                mod_oferta.iva.SelectedIndex = Val(dtr("iva"))


            Catch err As Exception

            End Try

        End While

        dtr = Nothing
        Form1.dbCon.Close()

        mod_oferta.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same loading steps as DataGrid4_CellClick. Not wired to the grid: every click raises
    ''' CellClick, which already opens the offer, and a second handler would open it again.
    ''' </summary>
    Private Sub DataGrid4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub
        ' The row and id checks match the other three loaders.
        If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
        Dim id_oferta As Object = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        Dim exito As Boolean = True

        If Not (Form1.dbCon Is Nothing) Then Form1.dbCon.Close()
        Try
            Form1.dbCon.Open()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MsgBox(ex.Message)
            Form1.gestion_de_error(ex.Message)
            exito = False
            Exit Sub
        End Try

        With mod_oferta
            .ID_art.Text = "-"
            .nom_art.Text = "-"
            .pso1.Text = "0"
            .pco1.Text = "0"
            .fechalistados1.Text = ""
            .fechalistados2.Text = ""
            .id_o.Text = ""
        End With


        Dim Cmd23 As New MySql.Data.MySqlClient.MySqlCommand()


        Cmd23.Connection = Form1.dbCon
        Cmd23.CommandText = "SELECT * FROM `ofertas` WHERE `ID`=@id;"
        Cmd23.Parameters.AddWithValue("@id", id_oferta)

        Cmd23.CommandType = CommandType.Text


        Dim dr As IDataReader = Cmd23.ExecuteReader()
        While dr.Read()

            mod_oferta.id_o.Text = dr("id")
            mod_oferta.ID_art.Text = dr("id_Art")

            mod_oferta.nom_art.Text = dr("art")

            Dim FechaDesdeOferta = CDate(dr("fecha_desde"))
            mod_oferta.fechalistados1.Text = Format(FechaDesdeOferta, "yyyy-MM-dd")

            Dim FechaHastaOferta = CDate(dr("fecha_hasta"))
            mod_oferta.fechalistados2.Text = Format(FechaHastaOferta, "yyyy-MM-dd")


            mod_oferta.pso1.Text = dr("precio_oferta")
            mod_oferta.pco1.Text = dr("precio_oferta_c")


        End While
        Form1.dbCon.Close()

        If Not (Form1.dbCon Is Nothing) Then Form1.dbCon.Close()
        Form1.dbCon.Open()

        Dim Cmd2 As New MySql.Data.MySqlClient.MySqlCommand()

        Cmd2.Connection = Form1.dbCon

        Cmd2.CommandText = "SELECT * FROM Articulos where id = @id;"
        Cmd2.Parameters.AddWithValue("@id", mod_oferta.ID_art.Text)
        Cmd2.CommandType = CommandType.Text

        'Try statement is used to catch any error occurs 
        'during data load process 

        Dim dtr As IDataReader

        Try


            dtr = Cmd2.ExecuteReader()

        Catch

            MsgBox("Error " & Err.Description)


            Exit Sub

        End Try

        While dtr.Read()
            Try

                ' A failed index assignment is swallowed, and the previous iva selection stays.
                mod_oferta.iva.SelectedIndex = Val(dtr("iva"))


            Catch err As Exception

            End Try

        End While

        dtr = Nothing
        Form1.dbCon.Close()

        ' The dialog opens only after both readers have been consumed and the connection closed.
        mod_oferta.ShowDialog()
    End Sub

  

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The lect_cod_bar_ofertas form opens modally, so this form waits until it closes.
        lect_cod_bar_ofertas.ShowDialog()

    End Sub

    Private Sub alta_Oferta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Changing iva does not recompute any price here. Prices only update when one of the price
    ''' fields is validated again.
    ''' </summary>
    Private Sub iva_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles iva.SelectedIndexChanged

    End Sub
End Class
